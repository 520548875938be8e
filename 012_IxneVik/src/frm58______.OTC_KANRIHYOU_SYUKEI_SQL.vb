Partial Public Class frm58月間実績帳票
    ' TODO issue 8: ＯＴＣ管理表_集計_SQL aggregates the report; only its declaration is here.
    Public Function ＯＴＣ管理表_集計_SQL(ByRef iSDay As String, ByRef iEDay As String, Optional ByVal iKUBUN As Integer = 0) As String
        Return ""
    End Function
End Class
