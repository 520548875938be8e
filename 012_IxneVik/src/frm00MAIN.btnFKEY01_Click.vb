Partial Public Class frm00MAIN
    ' TODO issue 4: btnFKEY01_Click, F1 of every menu; only its declaration is here.
    Private Sub btnFKEY01_Click(sender As Object, e As EventArgs)
    End Sub
End Class
