Partial Public Class frm58月間実績帳票
    ' TODO issue 8: 仕入月報_集計 aggregates the report; only its declaration is here.
    Public Function 仕入月報_集計(ByRef iSDay As String, ByRef iEDay As String, ByVal iKUBUN As Integer) As Integer
        Return 0
    End Function
End Class
