''' <summary>
''' What this program uses beside 012's modules: its two LAUREL globals (kept from mod00MAIN.vb, whose other globals are
''' 012's), the OPOS PowerNotify value and the texts of the OPOS power states. The result-code texts are 012's
''' OPOSCash_ResultCode / OPOSCash_ResultCodeExtended.
''' </summary>
Module mod01LAUREL
    ''' <summary>
    ''' レシカル釣銭機の状態(True: 開 , Flase:閉)
    ''' </summary>
    Public SYS_LBM_OPEN As Boolean
    ''' <summary>
    ''' レシカル釣銭機の回収モード(1: 有り , 0:なし)
    ''' </summary>
    Public SYS_LBM_KAISYU As Integer

    Public Const OPOS_PN_ENABLED As Integer = 1     'PowerNotify 電源通知あり（OPOS PN_ENABLED）

    Public Function CodePower(ByVal PowerState As Integer) As String
        Select Case PowerState
            Case 2000
                CodePower = "不明"
            Case 2001
                CodePower = "オンライン"
            Case 2002
                CodePower = "電源オフ"
            Case 2003
                CodePower = "オフライン"
            Case 2004
                CodePower = "電源オフ／オフライン"
            Case Else
                CodePower = PowerState.ToString
        End Select
    End Function
End Module
