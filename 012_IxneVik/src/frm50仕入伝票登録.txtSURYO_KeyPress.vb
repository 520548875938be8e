Partial Public Class frm50仕入伝票登録
    ''' <summary>Enter takes the line's quantity (not 0) and moves to its unit cost; only digits pass.</summary>
    Private Sub txtSURYO_KeyPress(sender As Object, e As KeyPressEventArgs)
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        Dim W_GYO As Integer = Array.IndexOf(txtSURYO, sender)
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            If Not IsNumeric(txtSURYO(W_GYO).Text) OrElse CInt(txtSURYO(W_GYO).Text) = 0 Then
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "数量を入力してください", True)
                Exit Sub
            End If
            txtGENK2(W_GYO).Focus()
        ElseIf (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub
End Class
