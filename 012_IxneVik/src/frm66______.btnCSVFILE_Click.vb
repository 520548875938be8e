Partial Public Class frm66売掛_請求書
    ' TODO issue 5: btnCSVFILE_Click writes the invoice CSV file; only its declaration is here.
    Private Sub btnCSVFILE_Click(sender As Object, e As EventArgs)
    End Sub
End Class
