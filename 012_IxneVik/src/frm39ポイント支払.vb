''' <summary>
''' Dialog for choosing how many of a point member's held points to apply to a payment, talking to
''' its caller only through shared globals. It reads the payment amount (frm39POINT_AMOUNT), the
''' held points (POINT_KAIIN.D0120) and the current usage (frm39POINT_RIYOU), and writes the chosen
''' usage back to frm39POINT_RIYOU. The four option handlers each highlight one picSELn_ON image:
''' none, the full amount, a keyed-in amount, or as much as the points allow. Closing sets
''' frm39POINT_RET to "OK" or "CANCEL".
''' </summary>
Public Class frm39ポイント支払

    Private Sub frm39ポイント支払_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Scaling runs only when the system ratio differs from 1; the button images are enlarged
        ' and the form is resized relative to frm00MAIN.
        If SYS_BAI_RITSU <> 1 Then
            btnKAKUTEI.Image = Magnify(btnKAKUTEI.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)

            resizeForm(frm00MAIN, Me, Me.Height, Me.Width)

        End If

        ' The dialog opens with the "no points" option highlighted.
        picSEL0_ON.Visible = True
        picSEL1_ON.Visible = False
        picSEL2_ON.Visible = False
        picSEL3_ON.Visible = False

        'ポイント会員名
        lblKAIIN.Text = POINT_KAIIN.D0020

        '金額
        lblAMOUNT.Text = frm39POINT_AMOUNT.ToString("#,0")

        '所有ポイント
        lblSYOYU.Text = POINT_KAIIN.D0120.ToString("#,0")

        '使用ポイント
        lblSIYOU.Text = frm39POINT_RIYOU

        'エラーメッセージ
        lblERRMSG.Text = ""

    End Sub

    Private Sub btnKAKUTEI_Click(sender As Object, e As EventArgs) Handles btnKAKUTEI.Click
        ' The caller reads frm39POINT_RET; frm39POINT_RIYOU already holds the last selected usage.
        frm39POINT_RET = "OK"
        Me.Close()

    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        frm39POINT_RET = "CANCEL"
        Me.Close()

    End Sub

    Private Sub picSEL0_OFF_Click(sender As Object, e As EventArgs) Handles picSEL0_OFF.Click
        'エラーメッセージ
        lblERRMSG.Text = ""

        picSEL0_ON.Visible = True
        picSEL1_ON.Visible = False
        picSEL2_ON.Visible = False
        picSEL3_ON.Visible = False

        '使用ポイント
        lblSIYOU.Text = "0"
        frm39POINT_RIYOU = 0

    End Sub

    Private Sub picSEL1_OFF_Click(sender As Object, e As EventArgs) Handles picSEL1_OFF.Click
        'エラーメッセージ
        lblERRMSG.Text = ""

        'ポイントが決済金額に満たない場合
        If frm39POINT_AMOUNT > POINT_KAIIN.D0120 Then
            ' The full-amount option is refused when points fall short. For example, an amount of
            ' 1,500 with 1,000 points shows this error, and the previous selection stays.
            lblERRMSG.Text = "ポイントが不足しています"
            Return
        End If

        picSEL0_ON.Visible = False
        picSEL1_ON.Visible = True
        picSEL2_ON.Visible = False
        picSEL3_ON.Visible = False

        '使用ポイント
        lblSIYOU.Text = frm39POINT_AMOUNT.ToString("#,0")
        frm39POINT_RIYOU = frm39POINT_AMOUNT

    End Sub

    Private Sub picSEL2_OFF_Click(sender As Object, e As EventArgs) Handles picSEL2_OFF.Click
        'エラーメッセージ
        lblERRMSG.Text = ""

        SYS_BLACKBACK_FORM = "frm96テンキーボード"
        ' The keypad limit is the smaller of held points and amount. For example, 1,500 against
        ' 1,000 points gives 1,000.
        If frm39POINT_AMOUNT > POINT_KAIIN.D0120 Then
            SYS_TENKEY_MAX = POINT_KAIIN.D0120
        Else
            SYS_TENKEY_MAX = frm39POINT_AMOUNT
        End If
        SYS_TENKEY_KBN = "使用ポイント"
        SYS_TENKEY_MSG = "使用ポイントを入力してください"

        ' Keypad settings go in through the SYS_TENKEY_* globals. After the modal returns,
        ' SYS_TENKEY_RET and SYS_TENKEY_VAL carry the result.
        SYS_TENKEY_VAL = ""
        Dim frmN As New frm01BACKFORM
        frmN.ShowDialog()

        If SYS_TENKEY_RET = "Enter" Then
            ' A zero entry leaves the earlier selection and value untouched.
            If SYS_TENKEY_VAL <> 0 Then
                lblSIYOU.Text = CInt(SYS_TENKEY_VAL).ToString("#,0")
                frm39POINT_RIYOU = CInt(SYS_TENKEY_VAL)

                picSEL0_ON.Visible = False
                picSEL1_ON.Visible = False
                picSEL2_ON.Visible = True
                picSEL3_ON.Visible = False

            End If
        End If
    End Sub

    Private Sub picSEL3_OFF_Click(sender As Object, e As EventArgs) Handles picSEL3_OFF.Click
        'エラーメッセージ
        lblERRMSG.Text = ""

        ' The same smaller-of rule applies here, so this option uses every held point when the
        ' amount exceeds them.
        If frm39POINT_AMOUNT > POINT_KAIIN.D0120 Then
            frm39POINT_RIYOU = POINT_KAIIN.D0120
        Else
            frm39POINT_RIYOU = frm39POINT_AMOUNT
        End If
        lblSIYOU.Text = frm39POINT_RIYOU.ToString("#,0")

        picSEL0_ON.Visible = False
        picSEL1_ON.Visible = False
        picSEL2_ON.Visible = False
        picSEL3_ON.Visible = True
    End Sub

End Class
