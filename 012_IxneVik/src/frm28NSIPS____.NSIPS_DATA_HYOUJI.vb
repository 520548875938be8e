Partial Public Class frm28NSIPS受信履歴
    ' TODO issue 7: NSIPS_DATA_HYOUJI lists the received NSIPS data; only its declaration is here.
    Private Sub NSIPS_DATA_HYOUJI()
    End Sub
End Class
