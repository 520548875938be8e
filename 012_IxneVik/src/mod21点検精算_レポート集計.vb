' Declares one public integer variable that any code in the program can read or assign.
Option Strict Off
Option Explicit On
Imports ADODB
Imports Microsoft.VisualBasic
Partial Module mod21点検精算_レポート集計

    ''' <summary>
    ''' This value starts at zero until other code assigns it.
    ''' </summary>
    Public TENKEN_JISSEKI_SYUKEI_KUBUN As Integer = 0

End Module
