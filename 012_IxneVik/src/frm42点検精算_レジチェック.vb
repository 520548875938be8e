''' <summary>
''' レジチェック（点検精算）：当営業日・当レジ・当開設（SYS_EDATE / SYS_POS_NO / SYS_KAISETSU）の売上レジを締め（精算日時・担当を
''' D_UREG へ）、この開設のレジ会計レポートを印刷する。REGI_CHECK_KUBUN が "精算" のときは、親レジで店舗精算レポート・
''' レジ日報・仕訳日報も作る（frm43点検精算_精算 と同じ手順）。結果は SYS_SEISAN_KEKKA（KANRYO / TSEIERR / CANCEL）。
''' </summary>
Public Class frm42点検精算_レジチェック
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTITLE As New Label With {.Dock = DockStyle.Top, .Height = 40, .TextAlign = ContentAlignment.MiddleCenter}
    Friend WithEvents lblEIGYOU As New Label With {.Left = 20, .Top = 60, .Width = 360}
    Friend WithEvents lblKAISETSU As New Label With {.Left = 20, .Top = 90, .Width = 360}
    Friend WithEvents lblERRMSG As New Label With {.Left = 20, .Top = 120, .Width = 360, .ForeColor = Color.Red}
    Friend WithEvents btnKAKUTEI As New Button With {.Left = 20, .Top = 160, .Width = 170, .Height = 50, .Text = "確定（F12）"}
    Friend WithEvents btnCANCEL As New Button With {.Left = 210, .Top = 160, .Width = 170, .Height = 50, .Text = "中止（Esc）"}

    Public Sub New()
        Me.Text = "レジチェック"
        Me.ClientSize = New Size(400, 230)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.KeyPreview = True
        Me.Controls.AddRange({lblTITLE, lblEIGYOU, lblKAISETSU, lblERRMSG, btnKAKUTEI, btnCANCEL})
    End Sub

    Private Sub frm42_Load(sender As Object, e As EventArgs) Handles Me.Load
        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
        SYS_FORM_NAME = Me.Name
        SYS_SEISAN_KEKKA = "CANCEL"
        lblTITLE.Text = If(REGI_CHECK_KUBUN = "精算", "レジ精算", "レジチェック")
        lblEIGYOU.Text = "営業日：" & Mid(SYS_EDATE, 1, 4) & "年" & Mid(SYS_EDATE, 5, 2) & "月" & Mid(SYS_EDATE, 7, 2) & "日"
        lblKAISETSU.Text = "レジ：" & SYS_POS_NO & "　開設：" & SYS_KAISETSU
        lblERRMSG.Text = ""
    End Sub

    Private Sub frm42_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub

    Private Sub frm42_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyData
            Case Keys.Escape : btnCANCEL_Click(sender, e)
            Case Keys.F12, Keys.Add : btnKAKUTEI_Click(sender, e)
        End Select
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        SYS_SEISAN_KEKKA = "CANCEL"
        Me.Close()
    End Sub

    Private Sub btnKAKUTEI_Click(sender As Object, e As EventArgs) Handles btnKAKUTEI.Click
        Try
            TraceOut("■■レジチェック<" & REGI_CHECK_KUBUN & ">■■")
            ' 売上レジの締め（精算日時・担当）
            If D_UREG_GET(SYS_EDATE, SYS_POS_NO, SYS_KAISETSU) = False Then
                lblERRMSG.Text = "レジ開設がありません。"
                SYS_SEISAN_KEKKA = "TSEIERR"
                Exit Sub
            End If
            D_UREG.D0070 = Format(Now, "yyyyMMdd")
            D_UREG.D0080 = Format(Now, "HHmmss")
            D_UREG.D0090 = SYS_TANTOU.D0010
            If D_UREG_UPD() = False Then
                lblERRMSG.Text = "精算日付の更新に失敗しました。"
                SYS_SEISAN_KEKKA = "TSEIERR"
                Exit Sub
            End If

            ' この開設のレジ会計レポート
            Dim strERR As String = ""
            SYS_TENKEN_KUBUN = 2
            SYS_TENKEN_REPORT_NO = 10
            SYS_TENKEN_REPORT_NAME = "レジ会計"
            TENKEN_KIKAN_FROM = SYS_EDATE
            TENKEN_KIKAN_TO = SYS_EDATE
            TENKEN_KAISETSU = SYS_KAISETSU
            If TENKEN_REPORT_SYUKEI_KAIKEI(strERR, TENKEN_KIKAN_FROM, TENKEN_KIKAN_TO, SYS_POS_NO, TENKEN_KAISETSU) Then
                PRTHeaderData.DenpyouType = 2
                SYS_RESNO = GET_RECEIPT_NO(1, False)
                Call TENKEN_REPORT_KAIKEI()
                If PRINTER_PRINT("8", "9", 0) Then
                    WRITE_RECEIPT_NO(1, "SAKUSEIPRT")
                End If
            End If

            ' 精算：親レジは店舗精算レポート・レジ日報・仕訳日報
            If REGI_CHECK_KUBUN = "精算" AndAlso SYS_POS_OYA = 1 Then
                REPORT_INJIFLAG_SYUTOKU()
                REPORT_ALL_PRINT(R_TENPO, R_BUMON, R_PLU, R_JIKAN, R_WARI, R_POINT, R_JRNL)
                SYS_TENKEN_KAKUNIN = 0
                D_REZEPT_INS(SYS_EDATE)
                If M_SYSF_TB(113).PARA4 = "1" Then
                    If NIPPOU_DATA_SAKUSEI(SYS_EDATE, SYS_EDATE) Then
                        D_NIPO_INSALL(HIDUKE_HENSYU(SYS_EDATE))
                    End If
                End If
            End If

            SYS_SEISAN_KEKKA = "KANRYO"
            Me.Close()
        Catch ex As Exception
            SYS_SEISAN_KEKKA = "TSEIERR"
            ERROR_MESSAGE(Me.Name, "btnKAKUTEI_Click", ex.Message)
        End Try
    End Sub
End Class
