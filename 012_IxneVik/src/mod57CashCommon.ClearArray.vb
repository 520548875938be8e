Partial Module mod57CashCommon
    ''' <summary>
    ''' Sets every count of a per-denomination array back to 0 (CashChanger_DepositCounting clears the
    ''' deposit and dispense counts before BeginDeposit).
    ''' </summary>
    Public Sub ClearArray(ByRef lngARRAY() As Long)
        If lngARRAY Is Nothing Then Exit Sub
        For i As Integer = 0 To UBound(lngARRAY)
            lngARRAY(i) = 0
        Next
    End Sub
End Module
