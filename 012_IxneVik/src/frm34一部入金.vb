Public Class frm34一部入金

    Private Sub frm34一部入金_Load(sender As Object, e As EventArgs) Handles Me.Load
        If SYS_BAI_RITSU <> 1 Then
            btnNYUKIN.Image = Magnify(btnNYUKIN.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)

            resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
        End If

        lblERRMSG.Text = ""
        lblMISYU.Text = (D_SYOHO.FUTAN + D_SYOHO.TEHEN).ToString("#,0")
        txtINDATA.Text = ""

        Me.ActiveControl = txtINDATA

        If M_SYSF_TB(17).PARA1 = "1" Then
            picTENKEY.Visible = True
            ' The keypad opens from the timer after Load, once the form is shown.
            timSTART.Enabled = True
        Else
            picTENKEY.Visible = False
            timSTART.Enabled = False
        End If


    End Sub

    Private Sub btnNO_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        frm34ICHIBU_RET = "CANCEL"
        TraceOut("CALCELクリック", 0)

        Me.Close()
    End Sub

    Private Sub btnYES_Click(sender As Object, e As EventArgs) Handles btnNYUKIN.Click

        If txtINDATA.Text = "" Then
            lblERRMSG.Text = "入金額を入力してください。"
            Exit Sub
        End If

        If IsNumeric(txtINDATA.Text) = False Then
            lblERRMSG.Text = "入金額が不正です。"
            Exit Sub
        End If

        ' CInt rounds, so an entry such as "0.4" counts as zero.
        If CInt(txtINDATA.Text) = 0 Then
            lblERRMSG.Text = "入金額を入力してください。"
            Exit Sub
        End If

        '過剰入金の警告をかける
        If (D_SYOHO.FUTAN + D_SYOHO.TEHEN) < CInt(txtINDATA.Text) Then
            frm92KAKUNIN_TITLE = "確認"
            frm92KAKUNIN_MSG1 = "入金額が未収金額を超えています。"
            frm92KAKUNIN_MSG2 = "過剰入金しますか？"
            frm92KAKUNIN_MSG3 = ""

            SYS_BLACKBACK_FORM = "frm92KAKUNIN"

            Dim frmFORM As New frm01BACKFORM
            frmFORM.ShowDialog()

            ' Only "NO" stops here; any other answer goes on to record the overpayment.
            If frm92KAKUNIN_STS = "NO" Then Exit Sub
        End If

        '未収金額　フル
        '入金額　60,000

        'D_SYOHO.FUTAN 40,000
        'D_SYOHO.TEHEN 20,000
        'D_SYOHO.FUTA2 残額

        TraceOut("入金実行クリック", 0)

        TraceOut("未収金額　" & (D_SYOHO.FUTAN + D_SYOHO.TEHEN), 0)
        TraceOut("入金金額　" & txtINDATA.Text, 0)

        ' Remaining is owed minus paid, worked out before FUTAN changes: 40,000 + 20,000 owed and
        ' 50,000 paid gives 10,000, and an overpayment makes it negative.
        D_SYOHO.FUTA2 = D_SYOHO.FUTAN + D_SYOHO.TEHEN - CInt(txtINDATA.Text)

        ' Keeps FUTAN + TEHEN equal to the amount paid: 50,000 - 20,000 = 30,000.
        D_SYOHO.FUTAN = CInt(txtINDATA.Text) - D_SYOHO.TEHEN

        frm34ICHIBU_RET = "OK"
        Me.Close()

    End Sub

    Private Sub picTENKEY_Click(sender As Object, e As EventArgs) Handles picTENKEY.Click
        SYS_TENKEY_KBN = ""
        SYS_TENKEY_MSG = "入金額を入力してください。"

        SYS_BLACKBACK_FORM = "frm96テンキーボード"

        SYS_TENKEY_VAL = ""

        Dim frmFORM As New frm01BACKFORM
        frmFORM.ShowDialog()

        'テンキー入力値を取得
        If SYS_TENKEY_RET = "Enter" Then
            txtINDATA.Text = SYS_TENKEY_VAL
            btnNYUKIN.Focus()

        End If

    End Sub

    Private Sub timSTART_Tick(sender As Object, e As EventArgs) Handles timSTART.Tick
        ' Disabled first so the keypad opens only once, since ShowDialog keeps processing timer
        ' ticks.
        timSTART.Enabled = False

        picTENKEY_Click(sender, e)
    End Sub

    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click

        HELP_GAMEN(lblTITLE.Text, "H01_53.pdf")

    End Sub

End Class
