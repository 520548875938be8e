''' <summary>
''' The "transaction not finished" (処理未了) notice that frm37Fenrador, frm37Vescaセルフ決済 and
''' frm38Stera show after the terminal reported an unfinished transaction (detail 801-803, or 403 in
''' development mode). The terminal alone knows whether the money moved, so the cashier checks its
''' screen or slip and answers: 決済済み sets frm37Fenrador_RET to "KANRYO" (the caller then closes
''' as completed), 未決済 leaves it as it is (the caller offers a retry).
''' </summary>
Public Class frm37Vesca処理未了
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTITLE As New Label
    Friend WithEvents lblMSG1 As New Label
    Friend WithEvents lblMSG2 As New Label
    Friend WithEvents lblERRMSG As New Label
    Friend WithEvents btnKANRYO As New Button
    Friend WithEvents btnMIKANRYO As New Button

    Public Sub New()
        Me.FormBorderStyle = FormBorderStyle.None
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(640, 300)
        Me.BackColor = Color.White
        Me.KeyPreview = True
        Me.Font = New Font("MS UI Gothic", 14.0!)
        lblTITLE.SetBounds(0, 0, 640, 50)
        lblTITLE.BackColor = Color.DarkOrange
        lblTITLE.ForeColor = Color.White
        lblTITLE.TextAlign = ContentAlignment.MiddleCenter
        lblMSG1.SetBounds(20, 70, 600, 30)
        lblMSG2.SetBounds(20, 105, 600, 30)
        lblERRMSG.SetBounds(20, 145, 600, 60)
        lblERRMSG.ForeColor = Color.Red
        btnKANRYO.SetBounds(80, 220, 220, 60)
        btnMIKANRYO.SetBounds(340, 220, 220, 60)
        Me.Controls.AddRange({lblTITLE, lblMSG1, lblMSG2, lblERRMSG, btnKANRYO, btnMIKANRYO})
    End Sub

    Private Sub frm37Vesca処理未了_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TraceForm("START", Me)
        lblTITLE.Text = "処理未了"
        lblMSG1.Text = "決済端末の取引が完了したか確認できませんでした。"
        lblMSG2.Text = "端末の画面・控えで決済されたかを確認してください。"
        lblERRMSG.Text = D_VCAT.ERRDE & " " & D_VCAT.MESGE
        btnKANRYO.Text = "決済済み"
        btnMIKANRYO.Text = "未決済"
        SPKBEEP(4)
    End Sub

    Private Sub frm37Vesca処理未了_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        TraceForm("END", Me)
    End Sub

    Private Sub btnKANRYO_Click(sender As Object, e As EventArgs) Handles btnKANRYO.Click
        TraceOut("処理未了：決済済み", 0)
        frm37Fenrador_RET = "KANRYO"
        Me.Close()
    End Sub

    Private Sub btnMIKANRYO_Click(sender As Object, e As EventArgs) Handles btnMIKANRYO.Click
        TraceOut("処理未了：未決済", 0)
        Me.Close()
    End Sub

    Private Sub frm37Vesca処理未了_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyData = Keys.Escape Then btnMIKANRYO_Click(sender, e)
    End Sub
End Class
