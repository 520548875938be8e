' Collects the hardware addresses of network interfaces that are up into the shared MAC_ADDR
' array, counting them in MAC_ADDR_CNT; GET_MACADDR must run before either is read, and each run
' restarts the count at zero.
Imports System.Net.NetworkInformation


Module mod02MACADDR


    Public MAC_ADDR() As String     'MAC_ADDR取得
    Public MAC_ADDR_CNT As Integer     'MAC_ADDR取得
    Public Sub GET_MACADDR()
        ''NetworkInterface オブジェクト取得
        Dim niclist() As NetworkInterface = NetworkInterface.GetAllNetworkInterfaces()
        '＊＊＊＊＊ＭＡＣアドレス取得
        MAC_ADDR_CNT = 0
        For Each nclst In niclist
            '状態が動作中の場合
            If nclst.OperationalStatus = OperationalStatus.Up Then
                'IPアドレス・プロパティ
                nclst.GetIPProperties()
                'MACアドレス
                Dim nicADDR As PhysicalAddress = nclst.GetPhysicalAddress
                If nicADDR.ToString() <> "" Then
                    ' Resizing happens before the filter below, so a skipped address leaves one
                    ' spare Nothing slot at the end; readers should use only MAC_ADDR_CNT entries.
                    Array.Resize(MAC_ADDR, MAC_ADDR_CNT + 1)
                    Select Case nicADDR.ToString()
                        Case "127.0.0.1", "0.0.0.0", "005345000000", "33506F453030", "505054503030", "0000FFFFFFFF", "204153594EFF", "000000000000", "00000000000000E0", "020054554e01", "204153594eff", "0000000000000000"
                        Case Else
                            MAC_ADDR(MAC_ADDR_CNT) = nicADDR.ToString()
                            MAC_ADDR_CNT = MAC_ADDR_CNT + 1
                    End Select
                End If
            End If
        Next

    End Sub

End Module
