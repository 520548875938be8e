''' <summary>
''' Second dimming backdrop, for a dialog opened from a screen that frm01BACKFORM already shows: it
''' is keyed by SYS_BLACK1100_FORM, so SYS_BLACKBACK_FORM of the screen below stays as it is.
''' Like frm01BACKFORM it opens the named dialog from its timer and closes when that dialog returns.
''' </summary>
Public Class frm03BACKFRM2
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    Public Sub New()
        Me.components = New System.ComponentModel.Container()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1366, 768)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm03BACKFRM2"
        Me.Opacity = 0.6R
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frm03BACKFRM2"
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private Sub frm03BACKFRM2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call mod22Resize.Gamen_Resize(Me)
        Me.Top = 0
        Me.Left = frm00MAIN.Left
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Select Case (SYS_BLACK1100_FORM)
            Case "frm91KAKUNIN"
                Dim frm91確認 As New frm91確認
                frm91確認.ShowDialog()
            Case "frm63売掛_前月選択"
                Dim frm63売掛_前月選択 As New frm63売掛_前月選択
                frm63売掛_前月選択.ShowDialog()
            Case "frm66KAK_SEIKYU"
                Dim frm66売掛_請求書 As New frm66売掛_請求書
                frm66売掛_請求書.ShowDialog()
            Case "frm68KAK_NYUKIN"
                Dim frm68売掛_入金 As New frm68売掛_入金
                frm68売掛_入金.ShowDialog()
            Case "frm18ポイント会員登録"
                Dim frm18ポイント会員登録 As New frm18ポイント会員登録
                frm18ポイント会員登録.ShowDialog()
        End Select
        Me.Close()
    End Sub
End Class
