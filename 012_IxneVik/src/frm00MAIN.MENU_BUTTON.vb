Partial Public Class frm00MAIN
    ' TODO issue 4: MENU_BUTTON draws each menu's captions; only its declaration is here.
    Private Sub MENU_BUTTON(ByVal strMENU As String)
    End Sub
End Class
