Partial Public Class frm50仕入伝票登録
    ''' <summary>Item search for the line, as btnKENSAKU does in frm54OTC店間移動.</summary>
    Private Sub lblKENSK_Click(sender As Object, e As EventArgs)
        Dim W_GYO As Integer = Array.IndexOf(lblKENSK, sender)
        SYS_BLACKBACK_FORM = "frm13商品検索"
        frm13KENSAKU_MODE = "原価単価"
        Dim frm As New frm01BACKFORM
        frm.ShowDialog()
        If SYS_KANAKEY_RET = "Enter" Then
            txtJANCD(W_GYO).Text = SYS_KANAKEY_VAL
            txtJANCD(W_GYO).Focus()
            SendKeys.Send("{ENTER}")
        End If
    End Sub
End Class
