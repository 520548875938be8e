''' <summary>
''' The yes/no prompt. In: frm92KAKUNIN_TITLE, frm92KAKUNIN_MSG1 to MSG3, frm92KAKUNIN_DEFAULT
''' ("YES" or "NO": the button that Enter takes) and frm92KAKUNIN_LEFT (left edge, 0 centres the
''' prompt). Out: frm92KAKUNIN_STS, "YES" or "NO"; ESC and closing answer "NO".
''' </summary>
Public Class frm92選択
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnYES As New System.Windows.Forms.Button
    Friend WithEvents btnNO As New System.Windows.Forms.Button
    Friend lblTITLE As New System.Windows.Forms.Label
    Friend lblMSG1 As New System.Windows.Forms.Label
    Friend lblMSG2 As New System.Windows.Forms.Label
    Friend lblMSG3 As New System.Windows.Forms.Label
    Friend Panel1 As New System.Windows.Forms.Panel

    Public Sub New()
        Dim fntMSG As New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel1.BackColor = System.Drawing.Color.SeaGreen
        Me.Panel1.SetBounds(0, 5, 580, 38)
        Me.lblTITLE.Font = fntMSG
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.SetBounds(16, 5, 540, 28)
        Me.Panel1.Controls.Add(Me.lblTITLE)
        Dim n As Integer = 0
        For Each lbl As System.Windows.Forms.Label In {lblMSG1, lblMSG2, lblMSG3}
            lbl.Font = fntMSG
            lbl.SetBounds(44, 56 + 30 * n, 520, 28)
            n += 1
        Next
        Me.btnYES.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnYES.Text = "はい"
        Me.btnYES.SetBounds(154, 156, 120, 70)
        Me.btnNO.Font = Me.btnYES.Font
        Me.btnNO.Text = "いいえ"
        Me.btnNO.SetBounds(304, 156, 120, 70)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(578, 248)
        Me.ControlBox = False
        Me.Controls.AddRange({Panel1, lblMSG1, lblMSG2, lblMSG3, btnYES, btnNO})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm92選択"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.TopMost = True
    End Sub

    Private Sub frm92選択_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If SYS_BAI_RITSU <> 1 Then
            resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
        End If
        If frm92KAKUNIN_LEFT <> 0 Then
            Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
            Me.Left = frm92KAKUNIN_LEFT
        End If
        SYS_FORM_NAME_SAVE = SYS_FORM_NAME
        SYS_FORM_NAME = Me.Name
        frm92KAKUNIN_STS = "NO"
        lblTITLE.Text = frm92KAKUNIN_TITLE
        lblMSG1.Text = frm92KAKUNIN_MSG1
        lblMSG2.Text = frm92KAKUNIN_MSG2
        lblMSG3.Text = frm92KAKUNIN_MSG3
        For Each strMSG As String In {frm92KAKUNIN_MSG1, frm92KAKUNIN_MSG2, frm92KAKUNIN_MSG3}
            If strMSG <> "" Then Call TraceOut(strMSG, 0)
        Next
        If frm92KAKUNIN_DEFAULT = "YES" Then
            Me.AcceptButton = btnYES
            Me.ActiveControl = btnYES
        Else
            Me.AcceptButton = btnNO
            Me.ActiveControl = btnNO
        End If
    End Sub

    Private Sub frm92選択_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then btnNO.PerformClick()
    End Sub

    Private Sub btnYES_Click(sender As Object, e As EventArgs) Handles btnYES.Click
        Call TraceOut("【はい】をクリック", 0)
        frm92KAKUNIN_STS = "YES"
        SYS_FORM_NAME = SYS_FORM_NAME_SAVE
        Me.Close()
    End Sub

    Private Sub btnNO_Click(sender As Object, e As EventArgs) Handles btnNO.Click
        Call TraceOut("【いいえ】をクリック", 0)
        frm92KAKUNIN_STS = "NO"
        SYS_FORM_NAME = SYS_FORM_NAME_SAVE
        Me.Close()
    End Sub
End Class
