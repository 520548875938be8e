Imports System.Net.NetworkInformation
Module mod02MACADDR
    Public MAC_ADDR() As String     'NIC MACADDRESS
    Public MAC_ADDR_CNT As Integer
    Public Sub GET_MACADDR()
        Dim ni As NetworkInterface
        Dim p As PhysicalAddress
        Dim ip As IPInterfaceProperties
        ' Order follows GetAllNetworkInterfaces; only adapters that are Up with a non-empty
        ' address count.
        Dim ninterfaces() As NetworkInterface = NetworkInterface.GetAllNetworkInterfaces()
        MAC_ADDR_CNT = 0
        For Each ni In ninterfaces
            'ネットワークアダプタが有効か調査する
            If ni.OperationalStatus =
                OperationalStatus.Up Then
                ip = ni.GetIPProperties()
                p = ni.GetPhysicalAddress
                If p.ToString <> "" Then

                    ' Grown before the skip check, so a skipped address leaves an unused last
                    ' slot, and old entries stay after the count resets; read only indices below
                    ' MAC_ADDR_CNT.
                    ReDim Preserve MAC_ADDR(MAC_ADDR_CNT)
                    '2022 11 02
                    Select Case p.ToString
                        Case "127.0.0.1"
                        Case "0.0.0.0"
                        Case "005345000000"
                        Case "33506F453030"
                        Case "505054503030"
                        Case "0000FFFFFFFF"
                        Case "204153594EFF"
                        Case "000000000000"
                        Case "00000000000000E0"
                        Case "020054554e01"      '2022 12 05 
                        Case "204153594eff"      '2023 02 10 64bit対応
                        Case "0000000000000000"
                        Case Else
                            MAC_ADDR(MAC_ADDR_CNT) = p.ToString
                            MAC_ADDR_CNT = MAC_ADDR_CNT + 1
                    End Select
                End If
            End If
        Next

    End Sub
End Module
