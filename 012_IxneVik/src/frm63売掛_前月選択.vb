' Lets the user pick one of two dates and hands the choice back through the shared variable
' frm63売掛_前月選択_RET. On load, three shared yyyyMMdd strings are shown as labels. Clicking an OFF
' picture shows only its ON marker. Confirming returns DATE2 or DATE3 according to the visible
' marker, while cancel or Escape returns "CANCEL".
Option Explicit On

Public Class frm63売掛_前月選択

    Private Sub frm63売掛_前月選択_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If SYS_BAI_RITSU <> 1 And SYS_BAI_RITSU <> 0.95 Then
            '--<<30_MAIN画面>>-----------------------------------
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            btnZENKURI.Image = Magnify(btnZENKURI.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            '------------------------------------------------------------
            Call resizeForm(frm00MAIN, Me, Me.Height, Me.Width) 'ADD 2018/06/04
        End If

        ' For example, "20240315" becomes "2024年03月15日"; a shorter string yields empty parts,
        ' because Mid returns "" past the end.
        lblCHOZAI.Text = Mid(frm63売掛_前月選択_DATE1, 1, 4) & "年" & Mid(frm63売掛_前月選択_DATE1, 5, 2) & "月" & Mid(frm63売掛_前月選択_DATE1, 7, 2) & "日"
        lblSHIME1.Text = Mid(frm63売掛_前月選択_DATE2, 1, 4) & "年" & Mid(frm63売掛_前月選択_DATE2, 5, 2) & "月" & Mid(frm63売掛_前月選択_DATE2, 7, 2) & "日"
        lblSHIME2.Text = Mid(frm63売掛_前月選択_DATE3, 1, 4) & "年" & Mid(frm63売掛_前月選択_DATE3, 5, 2) & "月" & Mid(frm63売掛_前月選択_DATE3, 7, 2) & "日"

    End Sub

    Private Sub frm63売掛_前月選択_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case (e.KeyData)
            Case Keys.Escape
                Call btnCLOSE_Click(sender, e)
            Case Keys.F9
                Call btnZENKURI_Click(sender, e)
        End Select
    End Sub
    Private Sub picSHIME1_OFF_Click(sender As Object, e As EventArgs) Handles picSHIME1_OFF.Click
        picSHIME1_ON.Visible = True
        picSHIME2_ON.Visible = False
    End Sub

    Private Sub picSHIME2_OFF_Click(sender As Object, e As EventArgs) Handles picSHIME2_OFF.Click
        picSHIME1_ON.Visible = False
        picSHIME2_ON.Visible = True
    End Sub

    Private Sub btnZENKURI_Click(sender As Object, e As EventArgs) Handles btnZENKURI.Click
        ' The ON markers' visibility is the only selection state, and SHIME1 is checked first.
        ' With neither shown, the form stays open and RET is left unchanged.
        If picSHIME1_ON.Visible = True Then
            frm63売掛_前月選択_RET = frm63売掛_前月選択_DATE2
        ElseIf picSHIME2_ON.Visible = True Then
            frm63売掛_前月選択_RET = frm63売掛_前月選択_DATE3
        Else
            lblERRMSG.Text = ""
            Exit Sub
        End If

        Me.Close()
    End Sub

    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        ' "CANCEL" is the value that marks a cancelled selection in RET.
        frm63売掛_前月選択_RET = "CANCEL"
        Me.Close()
    End Sub
End Class
