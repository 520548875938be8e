Partial Public Class frm60売掛_施設
    ' TODO issue 10: SAIKEISAN_SYORI recomputes a facility's balance; only its declaration is here.
    Private Sub SAIKEISAN_SYORI(ByVal strSIMEBI As String, ByVal intSISETSU As Integer)
    End Sub
End Class
