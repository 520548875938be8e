Partial Public Class frm00MAIN
    ' TODO issue 4: menu0_OPEN_Click, F9 operator start; only its declaration is here.
    Private Sub menu0_OPEN_Click()
    End Sub
End Class
