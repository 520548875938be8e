Partial Public Class frm70MNT_KIHON
    ' TODO issue 11: btnKINOU_Click, the function-key buttons of the settings; only its declaration is here.
    Private Sub btnKINOU_Click(sender As Object, e As MouseEventArgs)
    End Sub
End Class
