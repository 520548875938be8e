Partial Public Class frm00MAIN
    ' TODO issue 4: SETTEI_FILE_READ reads the parent/child file (a reader of the same format is in 011_ONRegicc/src/frm00MAIN.vb); only its declaration is here.
    Private Function SETTEI_FILE_READ(ByVal strFILENAME As String) As Boolean
        Return False
    End Function
End Class
