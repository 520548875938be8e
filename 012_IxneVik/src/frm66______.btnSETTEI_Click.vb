Partial Public Class frm66売掛_請求書
    ' TODO issue 5: btnSETTEI_Click opens the invoice settings; only its declaration is here.
    Private Sub btnSETTEI_Click(sender As Object, e As EventArgs)
    End Sub
End Class
