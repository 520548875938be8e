Partial Public Class frm26処方せん履歴
    ' TODO issue 7: InitializeComponentPart4, the last part of the designer layout; only its declaration is here.
    Private Sub InitializeComponentPart4()
    End Sub
End Class
