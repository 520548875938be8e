Partial Module mod10売上計上
    ''' <summary>売上計上のＳＱＬ文を作業データに追記する（実行前に呼ばれる）。</summary>
    Public Sub URIAGE_WORKDATA_WRITE(ByVal strSQL As String)
        Try
            System.IO.File.AppendAllText(URIAGE_WORKDATA_FILE, strSQL & ";" & vbCrLf)
        Catch ex As Exception
            TraceOut("URIAGE_WORKDATA_WRITE ERROR " & ex.Message, 0)
        End Try
    End Sub
End Module
