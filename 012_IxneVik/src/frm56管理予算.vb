''' <summary>
''' Management budget (基礎情報設定 F14): the monthly budgets of a year in M_YSAN (D0010 year, D0020
''' month 1-12, D0030 yyyy/MM; D0040-D0110 the budgets of sales, purchases, stock and gross profit,
''' dispensing / OTC, which frm58's 売上仕入月報 reads). A new year's twelve rows are written by
''' M_YSAN_INS, an existing year's by M_YSAN_UPD; frm55月間実績登録 adds the actuals to them.
''' </summary>
Public Class frm56管理予算
    Inherits System.Windows.Forms.Form
    Friend txtNENDO As New TextBox With {.Left = 20, .Top = 20, .Width = 80}
    Friend WithEvents btnHYOJI As New Button With {.Left = 110, .Top = 18, .Width = 90, .Text = "表示"}
    Friend WithEvents btnUPDATE As New Button With {.Left = 210, .Top = 18, .Width = 90, .Text = "登録"}
    Friend WithEvents btnCLOSE As New Button With {.Left = 310, .Top = 18, .Width = 90, .Text = "閉じる"}
    Friend grdYOSAN As New DataGridView With {.Left = 20, .Top = 55, .Width = 900, .Height = 330, .AllowUserToAddRows = False}

    Public Sub New()
        Text = "管理予算" : Width = 960 : Height = 440 : StartPosition = FormStartPosition.CenterScreen
        Controls.AddRange(New Control() {txtNENDO, btnHYOJI, btnUPDATE, btnCLOSE, grdYOSAN})
        For Each h As String In {"年月", "売上(調剤)", "売上(ＯＴＣ)", "仕入(調剤)", "仕入(ＯＴＣ)", "在庫(調剤)", "在庫(ＯＴＣ)", "粗利(調剤)", "粗利(ＯＴＣ)"}
            grdYOSAN.Columns.Add(h, h)
        Next
        grdYOSAN.Columns(0).ReadOnly = True
        txtNENDO.Text = Now.Year
    End Sub

    Private Sub frm56管理予算_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        btnHYOJI_Click(sender, e)
    End Sub

    Private Sub btnHYOJI_Click(sender As Object, e As EventArgs) Handles btnHYOJI.Click
        grdYOSAN.Rows.Clear()
        If Not IsNumeric(txtNENDO.Text) Then Exit Sub
        Call M_YSAN_GETALL(CInt(txtNENDO.Text))
        For i As Integer = 0 To 11
            If M_YSAN_CNT = 12 Then
                With M_YSAN_TB(i)
                    grdYOSAN.Rows.Add(.D0030, .D0040, .D0050, .D0060, .D0070, .D0080, .D0090, .D0100, .D0110)
                End With
            Else
                grdYOSAN.Rows.Add(txtNENDO.Text & "/" & (i + 1).ToString("00"), 0, 0, 0, 0, 0, 0, 0, 0)
            End If
        Next
    End Sub

    Private Sub btnUPDATE_Click(sender As Object, e As EventArgs) Handles btnUPDATE.Click
        If Not IsNumeric(txtNENDO.Text) Or grdYOSAN.Rows.Count <> 12 Then Exit Sub
        Dim blnARI As Boolean = M_YSAN_GETALL(CInt(txtNENDO.Text)) AndAlso M_YSAN_CNT = 12
        For i As Integer = 0 To 11
            Dim c As DataGridViewCellCollection = grdYOSAN.Rows(i).Cells
            If Not blnARI Then M_YSAN_TB(i) = New M_YSAN_REC With {.D0010 = CInt(txtNENDO.Text), .D0020 = i + 1, .D0030 = c(0).Value}
            With M_YSAN_TB(i)
                .D0040 = Val(c(1).Value) : .D0050 = Val(c(2).Value) : .D0060 = Val(c(3).Value) : .D0070 = Val(c(4).Value)
                .D0080 = Val(c(5).Value) : .D0090 = Val(c(6).Value) : .D0100 = Val(c(7).Value) : .D0110 = Val(c(8).Value)
            End With
            M_YSAN = M_YSAN_TB(i)
            If blnARI Then M_YSAN_UPD()
        Next
        If Not blnARI Then M_YSAN_INS()
    End Sub

    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCLOSE.Click
        Me.Close()
    End Sub
End Class
