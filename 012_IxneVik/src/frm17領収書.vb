Public Class frm17領収書

    '-------------------------------------------------------------
    '領収書：宛名・金額・内消費税・但し書きを入れて領収書（RYOUSYU_PRINT）を印刷する
    '金額・消費税の初期値は直前の売上（KESSAI_KANRYOU_SYORI が RYOSYU_KIN／RYOSYU_TAX に残す値）
    '-------------------------------------------------------------
    Private Sub frm17_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
        SYS_FORM_NAME = Me.Name
        If M_SYSF_TB(15).PARA1 = "1" Then Me.TopMost = True
        txtATE.Text = RYOSYU_ATE
        txtKINGAKU.Text = If(RYOSYU_KIN > 0, CStr(RYOSYU_KIN), "")
        txtTAX.Text = CStr(RYOSYU_TAX)
        txtTADASHI.Text = RYOSYU_TADASHI
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        Me.ActiveControl = txtATE
    End Sub

    Private Sub ME_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub

    Private Sub frm17_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyData
            Case Keys.Escape
                btnCANCEL_Click(sender, e)
            Case Keys.F12
                btnOK_Click(sender, e)
        End Select
    End Sub

    Private Sub txtNUM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKINGAKU.KeyPress, txtTAX.KeyPress
        Select Case e.KeyChar
            Case "0"c To "9"c, Chr(Keys.Back)
            Case Else
                e.Handled = True
        End Select
    End Sub

    Private Sub btnOK_Click(sender As Object, e As System.EventArgs) Handles btnOK.Click
        Try
            If Not IsNumeric(txtKINGAKU.Text) OrElse CLng(txtKINGAKU.Text) <= 0 Then
                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "領収金額を入力してください。", True)
                txtKINGAKU.Focus()
                Exit Sub
            End If
            If txtTAX.Text = "" Then txtTAX.Text = "0"
            If Not IsNumeric(txtTAX.Text) OrElse CLng(txtTAX.Text) > CLng(txtKINGAKU.Text) Then
                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "消費税が正しくありません。", True)
                txtTAX.Focus()
                Exit Sub
            End If
            RYOSYU_ATE = txtATE.Text
            RYOSYU_KIN = CInt(txtKINGAKU.Text)
            RYOSYU_TAX = CInt(txtTAX.Text)
            RYOSYU_TADASHI = txtTADASHI.Text
            RYOSYU_DATE = Now.ToString("yyyy年MM月dd日")
            Call RYOUSYU_PRINT()
            Me.Close()
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "btnOK_Click", ex.Message)
        End Try
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As System.EventArgs) Handles btnCANCEL.Click
        Me.Close()
    End Sub
End Class
