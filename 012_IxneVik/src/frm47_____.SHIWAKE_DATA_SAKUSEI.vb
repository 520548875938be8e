Partial Public Class frm47日報_仕訳
    ' TODO issue 8: SHIWAKE_DATA_SAKUSEI writes the journal-entry file for the accounting package; only its declaration is here.
    Private Function SHIWAKE_DATA_SAKUSEI(ByVal strKAIKEI As String, ByVal strPATH As String) As Boolean
        Return False
    End Function
End Class
