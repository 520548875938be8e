' Asks the user to retry opening the master database or cancel, and reports the outcome through
' the shared flag SVR_DB_CLOSE_RESET, which is set True only after OPEN_MSTDB succeeds.
Imports System.Data.OleDb

Public Class frm43点検精算_精算完了
    Private Sub frm43点検精算_精算完了_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Images and layout are rescaled only when the shared scale factor is not 1.
        If SYS_BAI_RITSU <> 1 Then
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            btnDBOPEN.Image = Magnify(btnDBOPEN.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            Call resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
        End If
        Me.lblERRMSG.Text = ""
    End Sub
    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        SVR_DB_CLOSE_RESET = False
        Me.Close()
    End Sub


    Private Sub btnDBOPEN_Click(sender As Object, e As EventArgs) Handles btnDBOPEN.Click
        If OPEN_MSTDB() Then
            SVR_DB_CLOSE_RESET = True
            Me.Close()
            Exit Sub
        End If
        ' On failure the form stays open, so the user can retry or cancel.
        Me.lblERRMSG.Text = "ＤＢのオープンに失敗しました。"
    End Sub


End Class
