Partial Module mod57CashCommon
    ''' <summary>
    ''' Adds the counts of an OPOS cash-count list ("1000:3,2000:0,...", one side of ReadCashCounts'
    ''' ";") to GRY_DATA as "denomination,count," pairs, which the on-hand screen shows
    ''' (frmC1CTL在高照会.ZAIDAKA_HYOUJI).
    ''' </summary>
    Public Sub SetKinsyuMai(ByVal strCashList As String)
        For Each strITEM As String In strCashList.Split(","c)
            Dim strKV() As String = strITEM.Split(":"c)
            If strKV.Length = 2 Then
                GRY_DATA = GRY_DATA & strKV(0).Trim() & "," & strKV(1).Trim() & ","
            End If
        Next
    End Sub
End Module
