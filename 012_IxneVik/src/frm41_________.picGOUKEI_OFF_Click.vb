Partial Public Class Frm41点検精算_現金在高
    ' TODO issue 5: picGOUKEI_OFF_Click switches the totals panel; only its declaration is here.
    Private Sub picGOUKEI_OFF_Click(sender As Object, e As EventArgs)
    End Sub
End Class
