''' <summary>
''' This program's own global; the other SYS_* globals, TraceOut and the CashChanger_* routines are 012's modules.
''' </summary>
Module mod01ONRegicc
    ''' <summary>
    ''' 不足有フラグ: the development-mode checkbox chkFUSOKU, taken before each status read.
    ''' </summary>
    Public SYS_FUSOKU As Boolean
End Module
