Partial Public Class frm10売上登録
    ' TODO issue 6: MISYUKIN_SELECT takes a prescription's unpaid amount into the slip; only its declaration is here.
    Private Sub MISYUKIN_SELECT(ByVal D_SYOHO_REC As D_SYOHO_REC)
    End Sub
End Class
