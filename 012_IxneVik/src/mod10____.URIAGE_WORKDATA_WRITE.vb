Partial Module mod10売上計上
    ' TODO issue 6: URIAGE_WORKDATA_WRITE records a posting statement; only its declaration is here.
    Public Sub URIAGE_WORKDATA_WRITE(ByVal strSQL As String)
    End Sub
End Module
