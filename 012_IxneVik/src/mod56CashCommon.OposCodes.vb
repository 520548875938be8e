Partial Module mod56CashCommon
    Public Const OPOS_SUCCESS As Long = 0                       '/* 0 = 正常 */
    Public Const OPOS_E_BUSY As Long = 113                      '/* 113 = ビジー状態 */
End Module
