Partial Public Class frm50仕入伝票登録
    ' TODO issue 9: lblKENSK_Click; only its declaration is here.
    Private Sub lblKENSK_Click(sender As Object, e As EventArgs)
    End Sub
End Class
