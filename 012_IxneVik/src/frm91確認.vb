''' <summary>
''' Shows a modal-style message dialog whose title and up to three message lines are read from
''' shared variables set before it opens. Non-empty lines are also passed to TraceOut. The caller's
''' form name is saved on load and restored when the YES button closes the form.
''' </summary>
Public Class frm91確認

    Private Sub frm91KAKUNIN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ''============================================================
        '' 倍率変更
        ''============================================================
        If SYS_BAI_RITSU <> 1 Then
            ' Scaling only runs when the scale factor differs from 1, resizing relative to
            ' frm00MAIN.
            btnYES.Image = Magnify(btnYES.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
        End If
        ' Only btnYES_Click restores this saved name.
        SYS_FORM_NAME_SAVE = SYS_FORM_NAME
        SYS_FORM_NAME = Me.Name

        ''常に手前に表示
        Me.TopMost = True
        ' Red header is chosen by exact title match.
        If frm91KAKUNIN_TITLE = "エラー" _
        Or frm91KAKUNIN_TITLE = "◆ 警 告 ◆" Then
            Me.Panel1.BackColor = Color.Red
            Me.BackColor = Color.White
        End If
        '' TITLE
        Me.lblTITLE.Text = frm91KAKUNIN_TITLE
        lblMSG1.Text = frm91KAKUNIN_MSG1
        lblMSG2.Text = frm91KAKUNIN_MSG2
        lblMSG3.Text = frm91KAKUNIN_MSG3
        lblERRMSG.Text = ""
        If frm91KAKUNIN_MSG1 <> "" Then
            Call TraceOut(frm91KAKUNIN_MSG1, 0)
        End If
        If frm91KAKUNIN_MSG2 <> "" Then
            Call TraceOut(frm91KAKUNIN_MSG2, 0)
        End If
        If frm91KAKUNIN_MSG3 <> "" Then
            Call TraceOut(frm91KAKUNIN_MSG3, 0)
        End If
        ' The link label appears only for this exact message text.
        If frm91KAKUNIN_MSG1 = "このパソコンは別のユーザーIDに登録されているため" Then
            Me.lblMACDEL.Visible = True
        Else
            Me.lblMACDEL.Visible = False
        End If

    End Sub


    Private Sub btnYES_Click(sender As Object, e As EventArgs) Handles btnYES.Click
        Call TraceOut("【了解】をクリック", 0)
        SYS_FORM_NAME = SYS_FORM_NAME_SAVE
        Me.Close()
    End Sub

    Private Sub lblMACDEL_Click(sender As Object, e As EventArgs) Handles lblMACDEL.Click
        Call M_ONPOSTRM_DEL()
    End Sub
End Class
