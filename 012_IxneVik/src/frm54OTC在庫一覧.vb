''' <summary>
''' OTC stock list (仕入・在庫管理 F13): each item's stock from the period start (M_SYSF_TB(83).PARA1)
''' to the chosen date through GENZAI_ZAIKO_GET, with cost and stock value.
''' </summary>
Public Class frm54OTC在庫一覧
    Inherits System.Windows.Forms.Form
    Friend txtDATE As New TextBox With {.Left = 20, .Top = 20, .Width = 110}
    Friend WithEvents btnHYOJI As New Button With {.Left = 140, .Top = 18, .Width = 90, .Text = "表示"}
    Friend WithEvents btnCLOSE As New Button With {.Left = 240, .Top = 18, .Width = 90, .Text = "閉じる"}
    Friend lblGOUKEI As New Label With {.Left = 350, .Top = 22, .Width = 300}
    Friend lvwZAIKO As New ListView With {.Left = 20, .Top = 55, .Width = 640, .Height = 420, .View = View.Details, .FullRowSelect = True}

    Public Sub New()
        Text = "OTC在庫一覧" : Width = 700 : Height = 530 : StartPosition = FormStartPosition.CenterScreen
        Controls.AddRange(New Control() {txtDATE, btnHYOJI, btnCLOSE, lblGOUKEI, lvwZAIKO})
        For Each h As String In {"ＪＡＮコード", "商品名", "在庫数", "原価", "在庫金額"}
            lvwZAIKO.Columns.Add(h, If(h = "商品名", 220, 100))
        Next
        txtDATE.Text = Now.ToString("yyyy/MM/dd")
    End Sub

    Private Sub frm54OTC在庫一覧_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        btnHYOJI_Click(sender, e)
    End Sub

    Private Sub btnHYOJI_Click(sender As Object, e As EventArgs) Handles btnHYOJI.Click
        lvwZAIKO.Items.Clear()
        lblGOUKEI.Text = ""
        If Not IsDate(M_SYSF_TB(83).PARA1) OrElse Not IsDate(txtDATE.Text) Then Exit Sub
        If GENZAI_ZAIKO_GET(CDate(M_SYSF_TB(83).PARA1).ToString("yyyyMMdd"), CDate(txtDATE.Text).ToString("yyyyMMdd")) = False Then Exit Sub
        Dim dblKEI As Double = 0
        For i As Integer = 0 To D_TZAI_CNT - 1
            With D_TZAI_TB(i)
                lvwZAIKO.Items.Add(New ListViewItem(New String() {.JANCD, .M0020, .ZAIKO.ToString("#,0"), .M0060.ToString("#,0.##"), (.ZAIKO * .M0060).ToString("#,0")}))
                dblKEI += .ZAIKO * .M0060
            End With
        Next
        lblGOUKEI.Text = D_TZAI_CNT & " 件　在庫金額 " & dblKEI.ToString("#,0")
    End Sub

    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCLOSE.Click
        Me.Close()
    End Sub
End Class
