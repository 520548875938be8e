Partial Public Class frm59帳票印刷
    ' TODO issue 8: PRINT_SYUKEI totals the report; only its declaration is here.
    Private Sub PRINT_SYUKEI()
    End Sub
End Class
