Partial Public Class frm47日報_仕訳
    ''' <summary>
    ''' 仕訳データ作成：D_NIPO_SIWAKE_GETALL で読んだ日報の仕訳（D_NIPO_TB 0..D_NIPO_COUNT-1）を、会計ソフト strKAIKEI
    ''' （M_SYSF 113 PARA1）の取込形式で strPATH へ Shift-JIS で書く。借方 D0100-D0115（D0180/D0185 税）、
    ''' 貸方 D0120-D0135（D0190/D0195 税）、金額 D0090、消費税 D0095、摘要 D0150。
    ''' </summary>
    Private Function SHIWAKE_DATA_SAKUSEI(ByVal strKAIKEI As String, ByVal strPATH As String) As Boolean
        SHIWAKE_DATA_SAKUSEI = False
        Try
            Using SW As New System.IO.StreamWriter(strPATH, False, System.Text.Encoding.GetEncoding("shift_jis"))
                Select Case strKAIKEI
                    Case KAIKEI_MF
                        SW.WriteLine("取引No,取引日,借方勘定科目,借方補助科目,借方税区分,借方部門,借方金額(円),借方税額,貸方勘定科目,貸方補助科目,貸方税区分,貸方部門,貸方金額(円),貸方税額,摘要,仕訳メモ,タグ,MF仕訳タイプ,決算整理仕訳,作成日時,最終更新日時")
                    Case KAIKEI_FREE
                        SW.WriteLine("日付,伝票番号,決算整理仕訳,借方勘定科目,借方税区分,借方金額,借方税額,借方補助科目,貸方勘定科目,貸方税区分,貸方金額,貸方税額,貸方補助科目,摘要")
                    Case KAIKEI_JDL
                        SW.WriteLine("日付,伝票番号,借方科目コード,借方科目,借方補助コード,借方補助,貸方科目コード,貸方科目,貸方補助コード,貸方補助,金額,消費税,摘要")
                    Case KAIKEI_TKC
                        ' 関与先コード（M_SYSF 116 PARA2）を先頭に置く
                        SW.WriteLine(CSV_ITEM(M_SYSF_TB(116).PARA2))
                End Select
                For I As Integer = 0 To D_NIPO_COUNT - 1
                    With D_NIPO_TB(I)
                        Dim strDATE As String = HIDUKE_HENSYU(.D0010)
                        Dim strNO As String = CStr(I + 1)
                        Dim strKARI_ZEI As String = SHIWAKE_ZEI(.D0180, .D0185, "課税仕入")
                        Dim strKASI_ZEI As String = SHIWAKE_ZEI(.D0190, .D0195, "課税売上")
                        Dim strKARI_TAX As String = If(.D0180 = "1", CStr(.D0095), "0")
                        Dim strKASI_TAX As String = If(.D0190 = "1", CStr(.D0095), "0")
                        Dim V() As String
                        Select Case strKAIKEI
                            Case KAIKEI_YAYOI
                                V = {"2000", strNO, "", strDATE, .D0105, .D0115, "", strKARI_ZEI, CStr(.D0090), strKARI_TAX,
                                     .D0125, .D0135, "", strKASI_ZEI, CStr(.D0090), strKASI_TAX, .D0150, "", "", "0", "", "", "", "", "no"}
                            Case KAIKEI_MF
                                V = {strNO, strDATE, .D0105, .D0115, strKARI_ZEI, "", CStr(.D0090), strKARI_TAX,
                                     .D0125, .D0135, strKASI_ZEI, "", CStr(.D0090), strKASI_TAX, .D0150, "", "", "", "", "", ""}
                            Case KAIKEI_FREE
                                V = {strDATE, strNO, "", .D0105, strKARI_ZEI, CStr(.D0090), strKARI_TAX, .D0115,
                                     .D0125, strKASI_ZEI, CStr(.D0090), strKASI_TAX, .D0135, .D0150}
                            Case KAIKEI_TKC
                                V = {Mid(.D0010, 3, 6), strNO, .D0100, .D0110, .D0120, .D0130, CStr(.D0090), CStr(.D0095), .D0150}
                            Case Else
                                V = {strDATE, strNO, .D0100, .D0105, .D0110, .D0115, .D0120, .D0125, .D0130, .D0135, CStr(.D0090), CStr(.D0095), .D0150}
                        End Select
                        SW.WriteLine(String.Join(",", Array.ConvertAll(V, AddressOf CSV_ITEM)))
                    End With
                Next
            End Using
            SHIWAKE_DATA_SAKUSEI = True
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "SHIWAKE_DATA_SAKUSEI", ex.Message)
        End Try
    End Function

    ' 税区分：入力区分 "1" は課税（税込、税率%）、ほかは対象外
    Private Shared Function SHIWAKE_ZEI(ByVal strKUBUN As String, ByVal intRITSU As Integer, ByVal strKAZEI As String) As String
        If strKUBUN = "1" Then Return strKAZEI & "込" & intRITSU & "%"
        Return "対象外"
    End Function

    Private Shared Function CSV_ITEM(ByVal strVAL As String) As String
        Return """" & Replace(strVAL & "", """", """""") & """"
    End Function
End Class
