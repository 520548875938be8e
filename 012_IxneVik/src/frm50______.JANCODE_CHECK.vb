Partial Public Class frm50仕入伝票登録
    ' TODO issue 9: JANCODE_CHECK checks the JAN code of a line; only its declaration is here.
    Private Function JANCODE_CHECK(ByVal intGYO As Short, ByVal strKUBUN As String) As Boolean
        Return False
    End Function
End Class
