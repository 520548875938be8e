Partial Public Class frm50仕入伝票登録
    ' TODO issue 9: txtJANCD_LostFocus; only its declaration is here.
    Private Sub txtJANCD_LostFocus(sender As Object, e As EventArgs)
    End Sub
End Class
