Partial Public Class frm50仕入伝票登録
    ''' <summary>
    ''' Enter takes the line's unit cost, works out the line amount and the slip's cost total, and
    ''' moves to the next line's code. Only digits and the decimal point pass.
    ''' </summary>
    Private Sub txtGENK2_KeyPress(sender As Object, e As KeyPressEventArgs)
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        Dim W_GYO As Integer = Array.IndexOf(txtGENK2, sender)
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            If Not IsNumeric(txtGENK2(W_GYO).Text) Then
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "原単価を入力してください", True)
                Exit Sub
            End If
            txtGEKIN(W_GYO).Text = CInt(Val(txtSURYO(W_GYO).Text) * Val(txtGENK2(W_GYO).Text))
            Dim W_KEI As Integer = 0
            For i As Integer = 0 To SYS_DENPYO_GYOSU - 1
                W_KEI += Val(txtGEKIN(i).Text)
            Next
            txtGENKAKEI.Text = W_KEI
            txtTAXKEI.Text = ""
            If W_GYO < SYS_DENPYO_GYOSU - 1 Then txtJANCD(W_GYO + 1).Focus() Else txtGENKAKEI.Focus()
        ElseIf (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> "."c And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub
End Class
