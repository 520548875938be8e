''' <summary>
''' The globals of mod00MAIN.vb that the form uses and 012's mod00MAIN lacks (mod00MAIN.vb stays out of the
''' build: 012's mod00MAIN, which TraceOut, OPEN_MSTDB and NSIPS_WATCH_MAIN read, holds the rest).
''' </summary>
Module mod01ONRegins

    Public SYS_EDATE_TEST As String             ' 日付操作有
    ''' <summary>
    ''' Until assigned, this holds Date.MinValue, so code that compares against it sees the earliest
    ''' possible time.
    ''' </summary>
    Public SVR_UPL_TIM As Date           ' BACKUP開始時刻
    Public SVR_UPL_KBN As Integer = 0                     ' ＳＶＲ　更新区分 0...未処理　1...対象　2...処理中

End Module
