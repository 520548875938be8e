Partial Module mod57CashCommon
    ' TODO issue 14: the deposit and dispense counts per denomination; only their declarations are here.
    Public mlngDepositCount() As Long
    Public mlngDispenseCount() As Long
End Module
