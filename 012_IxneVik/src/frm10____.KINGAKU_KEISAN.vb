Partial Public Class frm10売上登録
    ' TODO issue 6: KINGAKU_KEISAN computes the running totals of the slip; only its declaration is here.
    Private Function KINGAKU_KEISAN() As Boolean
        Return False
    End Function
End Class
