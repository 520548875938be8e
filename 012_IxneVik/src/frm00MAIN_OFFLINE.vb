''' <summary>
''' The notice shown when the program cannot go online: no network at start (timOFFLINE), or the
''' central server does not know this user. Its caller ends the program when it closes.
''' </summary>
Public Class frm00MAIN_OFFLINE
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnYES As New System.Windows.Forms.Button
    Friend lblTITLE As New System.Windows.Forms.Label
    Friend lblMSG1 As New System.Windows.Forms.Label
    Friend lblMSG2 As New System.Windows.Forms.Label

    Public Sub New()
        Dim fntMSG As New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        lblTITLE.Font = fntMSG
        lblTITLE.BackColor = System.Drawing.Color.Red
        lblTITLE.ForeColor = System.Drawing.Color.White
        lblTITLE.SetBounds(0, 5, 580, 38)
        lblTITLE.Text = "　オフライン"
        lblMSG1.Font = fntMSG
        lblMSG1.SetBounds(24, 60, 540, 28)
        lblMSG1.Text = "サーバーに接続できないため、起動できません。"
        lblMSG2.Font = fntMSG
        lblMSG2.SetBounds(24, 92, 540, 28)
        lblMSG2.Text = "ネットワークの接続を確認して、もう一度起動してください。"
        btnYES.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        btnYES.Text = "了解"
        btnYES.SetBounds(229, 140, 120, 70)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(578, 230)
        Me.ControlBox = False
        Me.Controls.AddRange({lblTITLE, lblMSG1, lblMSG2, btnYES})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.AcceptButton = btnYES
        Me.Name = "frm00MAIN_OFFLINE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
    End Sub

    Private Sub frm00MAIN_OFFLINE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call TraceOut(lblMSG1.Text, 0)
    End Sub

    Private Sub btnYES_Click(sender As Object, e As EventArgs) Handles btnYES.Click
        Me.Close()
    End Sub
End Class
