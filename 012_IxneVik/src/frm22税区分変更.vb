' Shows a dialog for choosing a tax category (0, 1 or 2) and a tax rate (8 or 10). Each choice is
' marked by making its "ON" picture visible. On load the form reads the current choice from the
' shared globals SYS_TAXHEN_KUBUN and SYS_TAXHEN_RITSU. OK writes the choice back to those globals
' and sets SYS_TAXHEN_RET to "OK", while Cancel sets only "CANCEL". The global form name is
' swapped on load and restored on closing.
Imports System.Drawing.Drawing2D

Public Class frm22税区分変更
    Private Sub frm22税区分変更_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Button images and the form are rescaled only when the scaling ratio differs from 1.
        If SYS_BAI_RITSU <> 1 Then
            btnOK.Image = Magnify(btnOK.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
        End If

        ' Keeps the previous form name so that ME_FormClosing can put it back when this dialog
        ' closes.
        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
        SYS_FORM_NAME = Me.Name

        If M_SYSF_TB(15).PARA1 = "1" Then
            TopMost = True
        End If

        ' Centres the form over frm00MAIN using integer division. For example, widths of 1000 and
        ' 400 give an offset of 300.
        Me.Left = frm00MAIN.Left + (frm00MAIN.Width - Me.Width) \ 2
        Me.Top = frm00MAIN.Top + (frm00MAIN.Height - Me.Height) \ 2

        picZEIKBN0_ON.Visible = False
        picZEIKBN1_ON.Visible = False
        picZEIKBN2_ON.Visible = False
        ' If the stored category is not 0, 1 or 2, no category mark is shown.
        If SYS_TAXHEN_KUBUN = 0 Then
            picZEIKBN0_ON.Visible = True
        ElseIf SYS_TAXHEN_KUBUN = 1 Then
            picZEIKBN1_ON.Visible = True
        ElseIf SYS_TAXHEN_KUBUN = 2 Then
            picZEIKBN2_ON.Visible = True
        End If

        picZEIRITSU1_ON.Visible = False
        picZEIRITSU2_ON.Visible = False
        If SYS_TAXHEN_RITSU = 8 Then
            picZEIRITSU1_ON.Visible = True
        ElseIf SYS_TAXHEN_RITSU = 10 Then
            picZEIRITSU2_ON.Visible = True
        End If
    End Sub

    Private Sub ME_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub

    ''' <summary>
    ''' The OFF pictures behave like radio buttons: clicking one shows only its own ON mark.
    ''' </summary>
    Private Sub picZEIKBN0_OFF_Click(sender As Object, e As EventArgs) Handles _
        picZEIKBN0_OFF.Click
        picZEIKBN0_ON.Visible = True
        picZEIKBN1_ON.Visible = False
        picZEIKBN2_ON.Visible = False
    End Sub

    Private Sub picZEIKBN1_OFF_Click(sender As Object, e As EventArgs) Handles _
        picZEIKBN1_OFF.Click
        picZEIKBN0_ON.Visible = False
        picZEIKBN1_ON.Visible = True
        picZEIKBN2_ON.Visible = False
    End Sub

    Private Sub picZEIKBN2_OFF_Click(sender As Object, e As EventArgs) Handles _
        picZEIKBN2_OFF.Click
        picZEIKBN0_ON.Visible = False
        picZEIKBN1_ON.Visible = False
        picZEIKBN2_ON.Visible = True
    End Sub

    Private Sub picZEIRITSU1_OFF_Click(sender As Object, e As EventArgs) Handles _
        picZEIRITSU1_OFF.Click

        picZEIRITSU1_ON.Visible = True
        picZEIRITSU2_ON.Visible = False
    End Sub

    Private Sub picZEIRITSU2_OFF_Click(sender As Object, e As EventArgs) Handles _
        picZEIRITSU2_OFF.Click

        picZEIRITSU1_ON.Visible = False
        picZEIRITSU2_ON.Visible = True
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles _
        btnOK.Click

        ' The visible ON mark is the selection. If none is visible, the category global keeps its
        ' old value.
        If picZEIKBN0_ON.Visible Then
            SYS_TAXHEN_KUBUN = "0"
        ElseIf picZEIKBN1_ON.Visible Then
            SYS_TAXHEN_KUBUN = "1"
        ElseIf picZEIKBN2_ON.Visible Then
            SYS_TAXHEN_KUBUN = "2"
        End If

        ' Category 2 forces the rate to 0 whatever rate is marked.
        If SYS_TAXHEN_KUBUN = "2" Then
            SYS_TAXHEN_RITSU = 0
        ElseIf picZEIRITSU1_ON.Visible Then
            SYS_TAXHEN_RITSU = 8
        ElseIf picZEIRITSU2_ON.Visible Then
            SYS_TAXHEN_RITSU = 10
        End If

        SYS_TAXHEN_RET = "OK"
        Me.Close()
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles _
        btnCANCEL.Click

        ' Cancel leaves the category and rate globals as they were.
        SYS_TAXHEN_RET = "CANCEL"
        Me.Close()
    End Sub

    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles _
      picHELP.Click

    End Sub

End Class
