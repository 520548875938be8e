Partial Module mod10売上計上
    '売上計上中の作業データ（計上ＳＱＬの控え）
    Private Const URIAGE_WORKDATA_FILE As String = "C:\IxneVik\FIL\URIAGE_WORKDATA.txt"

    ''' <summary>売上計上の開始：前回の作業データを消し、今回の伝票の作業データを始める。</summary>
    Public Sub URIAGE_WORKDATA_START()
        Try
            System.IO.File.WriteAllText(URIAGE_WORKDATA_FILE, "-- " & Now.ToString("yyyy/MM/dd HH:mm:ss") & " POS=" & SYS_POS_NO & vbCrLf)
        Catch ex As Exception
            TraceOut("URIAGE_WORKDATA_START ERROR " & ex.Message, 0)
        End Try
    End Sub
End Module
