''' <summary>
''' Payables payment (opened from frm51買掛管理.btnSIHARAI with the supplier's month in D_SIIRESAKI):
''' the amount paid is added to the month's paid total in D_KKKE (D0010 month, D0020 supplier,
''' D0030 paid, D0050 date paid), which frm51 joins to the payables.
''' </summary>
Public Class frm52買掛支払
    Inherits System.Windows.Forms.Form
    Friend lblSIIRE As New Label With {.Left = 20, .Top = 20, .Width = 440}
    Friend lblZAN As New Label With {.Left = 20, .Top = 50, .Width = 440}
    Friend txtSIHARAI As New TextBox With {.Left = 20, .Top = 80, .Width = 150, .TextAlign = HorizontalAlignment.Right}
    Friend WithEvents btnTOUROKU As New Button With {.Left = 200, .Top = 78, .Width = 100, .Text = "登録"}
    Friend WithEvents btnCLOSE As New Button With {.Left = 310, .Top = 78, .Width = 100, .Text = "閉じる"}
    Friend lblERRMSG As New Label With {.Left = 20, .Top = 115, .Width = 440, .ForeColor = Color.Red}

    Public Sub New()
        Text = "買掛支払" : Width = 500 : Height = 190 : StartPosition = FormStartPosition.CenterScreen
        Controls.AddRange(New Control() {lblSIIRE, lblZAN, txtSIHARAI, btnTOUROKU, btnCLOSE, lblERRMSG})
        lblSIIRE.Text = D_SIIRESAKI.年月 & "  " & D_SIIRESAKI.仕入先コード & " " & D_SIIRESAKI.仕入先名
        lblZAN.Text = "買掛金額 " & D_SIIRESAKI.買掛金額.ToString("#,0") & "  支払済 " & D_SIIRESAKI.支払金額.ToString("#,0")
        txtSIHARAI.Text = D_SIIRESAKI.買掛金額 - D_SIIRESAKI.支払金額
    End Sub

    Private Sub btnTOUROKU_Click(sender As Object, e As EventArgs) Handles btnTOUROKU.Click
        If Not IsNumeric(txtSIHARAI.Text) OrElse CInt(txtSIHARAI.Text) = 0 Then
            lblERRMSG.Text = "支払金額を入力してください"
            Exit Sub
        End If
        Dim RS As ADODB.Recordset = PARAM_EXECUTE("SELECT D0030 FROM D_KKKE WHERE D0010 = ? AND D0020 = ?", D_SIIRESAKI.年月, D_SIIRESAKI.仕入先コード)
        Dim W_ARI As Boolean = Not RS.EOF
        RS.Close()
        D_KKKE.D0010 = D_SIIRESAKI.年月
        D_KKKE.D0020 = D_SIIRESAKI.仕入先コード
        D_KKKE.D0030 = D_SIIRESAKI.支払金額 + CInt(txtSIHARAI.Text)
        D_KKKE.D0040 = 1
        D_KKKE.D0050 = Now.ToString("yyyy/MM/dd")
        If Not If(W_ARI, D_KKKE_UPD(), D_KKKE_INS()) Then Exit Sub
        D_SIIRESAKI.支払金額 = D_KKKE.D0030
        Me.Close()
    End Sub

    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCLOSE.Click
        Me.Close()
    End Sub
End Class
