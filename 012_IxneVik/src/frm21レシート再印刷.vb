Public Class frm21レシート再印刷

    '-------------------------------------------------------------
    'レシート再印刷：再印刷するレシート番号を frm21レシートNo に返す
    '（印刷は呼出元が保存データ D_REPR から行う）
    '-------------------------------------------------------------
    Private Sub frm21_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
        SYS_FORM_NAME = Me.Name
        If M_SYSF_TB(15).PARA1 = "1" Then Me.TopMost = True
        frm21レシート再印刷_RET = "CANCEL"
        '直前のレシート番号を初期値にする
        txtRESNO.Text = If(SYS_RESNO > 0, CStr(SYS_RESNO), "")
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        Me.ActiveControl = txtRESNO
        txtRESNO.SelectAll()
    End Sub

    Private Sub ME_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub

    Private Sub frm21_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyData
            Case Keys.Escape
                btnCANCEL_Click(sender, e)
            Case Keys.Add, Keys.F12
                btnOK_Click(sender, e)
        End Select
    End Sub

    Private Sub txtRESNO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRESNO.KeyPress
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        Select Case e.KeyChar
            Case "0"c To "9"c, Chr(Keys.Back)
            Case Chr(Keys.Return)
                e.Handled = True
                btnOK_Click(sender, e)
            Case Else
                e.Handled = True
        End Select
    End Sub

    Private Sub btnOK_Click(sender As Object, e As System.EventArgs) Handles btnOK.Click
        If txtRESNO.Text = "" Or Not IsNumeric(txtRESNO.Text) Then
            SPKBEEP(4)
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "レシート番号を入力してください。", True)
            txtRESNO.Focus()
            Exit Sub
        End If
        frm21レシートNo = CInt(txtRESNO.Text)
        frm21レシート再印刷_RET = "OK"
        Me.Close()
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As System.EventArgs) Handles btnCANCEL.Click
        Me.Close()
    End Sub
End Class
