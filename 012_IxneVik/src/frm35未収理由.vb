Public Class frm35未収理由

    '-------------------------------------------------------------
    '未収理由：D_MISYU の処方せんの未収理由（DM_RZPT.D1120）と入金予定日（D1130）を設定する
    '保存したときだけ SYS_MISYU_RIYU = True（呼出元は D_MISYU を一覧に書き戻す）
    '-------------------------------------------------------------
    Private Sub frm35_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
        SYS_FORM_NAME = Me.Name
        If M_SYSF_TB(15).PARA1 = "1" Then Me.TopMost = True
        SYS_MISYU_RIYU = False
        lblKANJYA.Text = "患者：" & D_MISYU.KANJA & "　" & D_MISYU.KANNA
        lblSYOHOU.Text = "処方せん：" & D_MISYU.SYNUM & "　未収金：" & D_MISYU.MISYU.ToString("#,0")
        'これまでに使った理由を選択肢にする
        MISYU_RIYU_LIST(cmbRIYU)
        cmbRIYU.Text = D_MISYU.RIYU
        txtYOTEI.Text = D_MISYU.YOTEI
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        Me.ActiveControl = cmbRIYU
    End Sub

    Private Sub ME_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub

    Private Sub frm35_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyData
            Case Keys.Escape
                btnCANCEL_Click(sender, e)
            Case Keys.F12
                btnOK_Click(sender, e)
        End Select
    End Sub

    Private Sub btnOK_Click(sender As Object, e As System.EventArgs) Handles btnOK.Click
        Try
            Dim strYOTEI As String = MISYU_YOTEI_HENSYU(txtYOTEI.Text)
            If strYOTEI Is Nothing Then
                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "入金予定日が正しくありません。", True)
                txtYOTEI.Focus()
                Exit Sub
            End If
            PARAM_EXECUTE("UPDATE DM_RZPT SET D1120 = ?, D1130 = ? WHERE D0010 = ? AND D0020 = ?", cmbRIYU.Text, strYOTEI, CInt(Val(D_MISYU.KANJA)), D_MISYU.SYNUM)
            D_MISYU.RIYU = cmbRIYU.Text
            D_MISYU.YOTEI = strYOTEI
            SYS_MISYU_RIYU = True
            Me.Close()
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "btnOK_Click", ex.Message)
        End Try
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As System.EventArgs) Handles btnCANCEL.Click
        Me.Close()
    End Sub
End Class
