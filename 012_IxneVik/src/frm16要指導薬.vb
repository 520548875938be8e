''' <summary>
''' Shows a confirmation dialog for one product, filling its labels from the shared
''' frm16YOUSIDOU_HINMEI, frm16YOUSIDOU_KUBUN and frm16YOUSIDOU_BUNSYO values, which must be set
''' before it opens. Clicking the two print pictures toggles picPRINT_ON's visibility, and that
''' visibility is the print choice. OK and Cancel write frm16YOUSIDOU_RET and frm16YOUSIDOU_PRINT,
''' then close the form. Closing restores SYS_FORM_NAME from the value saved on load.
''' </summary>
Public Class frm16要指導薬

    '=====================================================================
    '機能      :ロード
    '
    '返り値    :なし
    '
    '機能説明  :①初期表示
    '
    '=====================================================================
    Private Sub frm16YOUSIDOU_Load(sender As Object, e As EventArgs) Handles Me.Load

        '倍率が1以外の場合のみ拡大処理をする
        If SYS_BAI_RITSU <> 1 Then

            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            btnOK.Image = Magnify(btnOK.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)


            resizeForm(My.Forms.frm00MAIN, Me, Me.Height, Me.Width)

        End If

        ' Saved here so FormClosing can put the previous form name back.
        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
        SYS_FORM_NAME = Me.Name

        lblHENMEI.Text = frm16YOUSIDOU_HINMEI

        ' Each label starts at the previous label's Left plus Width, so they read as one line.
        lblWA.Left = lblHENMEI.Left + lblHENMEI.Width
        lblKUBUN.Left = lblWA.Left + lblWA.Width

        ' Any other code leaves lblKUBUN.Text as set in the designer.
        Select Case frm16YOUSIDOU_KUBUN

            Case "1"
                lblKUBUN.Text = "要指導医薬品"
            Case "2"
                lblKUBUN.Text = "第１類医薬品"
            Case "3"
                lblKUBUN.Text = "濫用等のおそれのある医薬品"

        End Select

        ' Placed after the Select so it follows the chosen category's label width.
        lblDESU.Left = lblKUBUN.Left + lblKUBUN.Width
        If Not frm16YOUSIDOU_BUNSYO = "" Then
            '説明文書がある場合
            Panel1.Visible = True
        Else
            '説明文書がない場合
            Panel1.Visible = False
        End If

    End Sub

    Private Sub ME_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
        Return

    End Sub

    Private Sub picPRINT_ON_Click(sender As Object, e As EventArgs) Handles picPRINT_ON.Click

        '印刷画像を変更
        picPRINT_ON.Visible = False

    End Sub

    Private Sub picPRINT_OFF_Click(sender As Object, e As EventArgs) Handles picPRINT_OFF.Click

        '印刷画像を変更
        picPRINT_ON.Visible = True

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        frm16YOUSIDOU_RET = "OK"

        ' A visible ON picture means print: clicking it once hides it and gives "0".
        If picPRINT_ON.Visible = True Then
            frm16YOUSIDOU_PRINT = "1"
        Else
            frm16YOUSIDOU_PRINT = "0"
        End If

        Me.Close()

    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        frm16YOUSIDOU_RET = "CANCEL"

        ' Cancel always reports no printing, whatever the picture shows.
        frm16YOUSIDOU_PRINT = "0"

        Me.Close()

    End Sub
End Class
