''' <summary>
''' Stocktaking by phone (仕入・在庫管理 F6): the phone's counts arrive as a CSV file of lines
''' "JAN code,count"; 読込 adds them to the counted stock D_TANA as frm94IMPORT's
''' 棚卸データインポート does, and frm54OTC棚卸 confirms them.
''' </summary>
Public Class frm57スマホで棚卸
    Inherits System.Windows.Forms.Form
    Friend txtFILE As New TextBox With {.Left = 20, .Top = 20, .Width = 420}
    Friend WithEvents btnYOMIKOMI As New Button With {.Left = 450, .Top = 18, .Width = 90, .Text = "読込"}
    Friend WithEvents btnCLOSE As New Button With {.Left = 550, .Top = 18, .Width = 90, .Text = "閉じる"}
    Friend lblERRMSG As New Label With {.Left = 20, .Top = 55, .Width = 620}

    Public Sub New()
        Text = "スマホで棚卸" : Width = 680 : Height = 130 : StartPosition = FormStartPosition.CenterScreen
        Controls.AddRange(New Control() {txtFILE, btnYOMIKOMI, btnCLOSE, lblERRMSG})
        txtFILE.Text = SYS_FIL_PATH & "\TANAOROSHI.csv"
    End Sub

    Private Sub btnYOMIKOMI_Click(sender As Object, e As EventArgs) Handles btnYOMIKOMI.Click
        If Not System.IO.File.Exists(txtFILE.Text) Then
            lblERRMSG.Text = "棚卸データのファイルがありません"
            Exit Sub
        End If
        Dim intNO As Integer = 0
        If D_TANA_GETALL(0) AndAlso D_TANA_CNT > 0 Then intNO = D_TANA_TB(D_TANA_CNT - 1).D0010
        Dim intKEN As Integer = 0
        For Each strLINE As String In System.IO.File.ReadAllLines(txtFILE.Text, System.Text.Encoding.Default)
            Dim strCSV() As String = strLINE.Split(","c)
            If strCSV.Length < 2 OrElse Not IsNumeric(strCSV(1)) Then Continue For
            intNO += 1
            D_TANA.D0010 = intNO
            D_TANA.D0020 = Trim(strCSV(0))
            If D_TANA.D0020.Length < 13 Then D_TANA.D0020 = Strings.Right("0000000000000" & D_TANA.D0020, 13)
            D_TANA.D0030 = CInt(strCSV(1))
            D_TANA.D0040 = Now.ToString("yyyyMMdd")
            D_TANA.D0050 = Now.ToString("HHmmss")
            D_TANA.D0060 = "0"
            D_TANA.D0070 = ""
            D_TANA.D0080 = 0
            If D_TANA_INS() Then intKEN += 1
        Next
        lblERRMSG.Text = intKEN & " 件読み込みました"
    End Sub

    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCLOSE.Click
        Me.Close()
    End Sub
End Class
