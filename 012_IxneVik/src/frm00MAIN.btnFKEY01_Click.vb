Partial Public Class frm00MAIN
    ''' <summary>
    ''' F1 of every menu: 業務選択 レジ登録 (sales registration; the change fund is registered first
    ''' while the register is not open), レジ点検・精算 the レジ集計表 menu, 仕入・在庫管理 purchase
    ''' slips, 日報・仕訳 the daily report, 企画管理 promotions, 基礎情報設定 the basic settings and
    ''' 終　了 the end of the program.
    ''' </summary>
    Private Sub btnFKEY01_Click(sender As Object, e As EventArgs) Handles btnFKEY01.Click
        txtGYOMU.Focus()
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        If btnFKEY01.Text = "" Then Exit Sub

        If lblMENU_TITLE.Text <> "終　了" Then
            If SYS_TANTOU.D0010 = 0 Then
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "操作停止中です。操作開始を行ってください。", True)
                Exit Sub
            End If
        End If

        If JIKKOU = 1 Then Exit Sub
        JIKKOU = 1
        Call TraceOut("【" & btnFKEY01.Text & "】をクリック", 0)

        Select Case lblMENU_TITLE.Text
            Case "業務選択"
                Call EIGYOU_DATE_SYUTOKU()
                If SYS_EDATE_JYOTAI = "100" Then
                    Call SPKBEEP(4)
                    Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "昨日の精算が行われていません。精算を行ってください。", True)
                    Exit Select
                End If
                If SOUSA_KENGEN_CHECK(1) = False Then Exit Select
                ' Not open yet, or closed for the day: the change fund is registered first.
                If SYS_TSURISEN = "0" Or SYS_EDATE_JYOTAI = "990" Then
                    SYS_TSURISEN_KUBUN = ""
                    SYS_BLACKBACK_RET = ""
                    SYS_BLACKBACK_FORM = "frm04釣銭準備金登録"
                    Dim frmBACK As New frm01BACKFORM
                    frmBACK.ShowDialog()
                    SYS_FORM_NAME = Me.Name
                    Call EIGYOU_DATE_SYUTOKU()
                End If
                If SYS_TSURISEN = "1" Then
                    Dim frm10 As New frm10売上登録
                    frm10.ShowDialog()
                    SYS_FORM_NAME = Me.Name
                End If
                SYS_TANTOU = SYS_TANTOU_BACK
                Call EIGYOU_DATE_HYOUJI()
                Call HEADER_HYOUJI()
                Call MENU_BUTTON("業務選択")

            Case "レジ点検・精算"
                Call MENU_BUTTON("レジ集計表")

            Case "仕入・在庫管理"
                If SOUSA_KENGEN_CHECK(8) = False Then Exit Select
                SYS_BLACKBACK_FORM = "frm50仕入伝票登録"
                Dim frmBACK As New frm01BACKFORM
                frmBACK.ShowDialog()
                SYS_FORM_NAME = Me.Name
                SYS_TANTOU = SYS_TANTOU_BACK

            Case "日報・仕訳"
                Dim frm45 As New frm45日報
                frm45.ShowDialog()
                SYS_FORM_NAME = Me.Name

            Case "企画管理"
                SYS_BLACKBACK_FORM = "frm73MNT_企画"
                Dim frmBACK As New frm01BACKFORM
                frmBACK.ShowDialog()
                SYS_FORM_NAME = Me.Name

            Case "基礎情報設定"
                If SOUSA_KENGEN_CHECK(15) = False Then Exit Select
                SYS_BLACKBACK_FORM = "frm70MNT_KIHON"
                Dim frmBACK As New frm01BACKFORM
                frmBACK.ShowDialog()
                SYS_FORM_NAME = Me.Name
                SYS_TANTOU = SYS_TANTOU_BACK

            Case "終　了"
                frm92KAKUNIN_DEFAULT = "NO"
                frm92KAKUNIN_TITLE = "終了確認"
                frm92KAKUNIN_MSG1 = SYS_ProductName & "を終了します。"
                frm92KAKUNIN_MSG2 = "よろしいですか？"
                frm92KAKUNIN_MSG3 = ""
                SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                Dim xFrm As New frm01BACKFORM
                xFrm.ShowDialog()
                SYS_FORM_NAME = Me.Name
                If frm92KAKUNIN_STS = "YES" Then
                    Call TraceOut(SYS_ProductName & "終了", 0)
                    ' The helper programs (IxneVikcc, IxneVikns) end on their end files, as on 再起動.
                    SYS_RSVR_KEIJO = 9
                    Call RENKEI_FILE_WRITE()
                    Close()
                End If
        End Select

        JIKKOU = 0
    End Sub
End Class
