Partial Module mod57CashCommon
    ' The deposit and dispense counts per denomination, in the order of frm60_KINSYU (10000 down to 1).
    Public mlngDepositCount(9) As Long
    Public mlngDispenseCount(9) As Long
End Module
