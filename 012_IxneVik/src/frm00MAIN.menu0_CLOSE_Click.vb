Partial Public Class frm00MAIN
    ' TODO issue 4: menu0_CLOSE_Click, F9 operator stop; only its declaration is here.
    Private Sub menu0_CLOSE_Click()
    End Sub
End Class
