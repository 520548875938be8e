Partial Module mod57CashCommon
    ' TODO issue 14: SetKinsyuMai takes the counts per denomination from a cash-count list; only its declaration is here.
    Public Sub SetKinsyuMai(ByVal strCashList As String)
    End Sub
End Module
