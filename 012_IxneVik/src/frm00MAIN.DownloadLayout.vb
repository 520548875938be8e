' Part of the main form that handles startup and screen upkeep. It compares the server's
' per-master update stamps with the stamps kept in system-setting rows 265 to 276, and
' re-downloads each master that the chain allows and the server has newer. It also writes the
' operator's start and end usage log, fills the header labels, lays the function-key panels out in
' a grid, and greys or darkens the touch-menu buttons for the current screen state. The methods
' work through shared form-level state (M_MSTUPD, M_SYSF_TB, M_USELOG, M_CHAIN and the SYS_
' values) rather than through parameters and return values.
Partial Public Class frm00MAIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in two passes over the same twelve masters, all of it only when M_MSTUPD_GET succeeds.
    ''' The first pass traces a "label : server/local*" line only for masters whose stamps differ.
    ''' The second pass checks the flag at position n of M_CHAIN.CHAMUPD, which maps to system row
    ''' 264+n, and downloads that master if the flag is "1", the server stamp is not empty and the
    ''' server stamp is greater. For example, CHAMUPD "110000000000" limits the second pass to
    ''' system settings and staff.
    ''' </summary>
    Private Sub DOWNLORD_SYORI()
        If M_MSTUPD_GET() = True Then
            Dim stMSG1 As String = ""
            stMSG1 = "システム設定　　　　 : " & M_MSTUPD.updsysf & "/" & M_SYSF_TB(265).PARA1
            If M_MSTUPD.updsysf <> M_SYSF_TB(265).PARA1 Then
                stMSG1 = stMSG1 & "*"
                TraceOut(stMSG1, 0)
            End If
            stMSG1 = "担当者マスタ　　　　 : " & M_MSTUPD.updtant & "/" & M_SYSF_TB(266).PARA1
            If M_MSTUPD.updtant <> M_SYSF_TB(266).PARA1 Then
                stMSG1 = stMSG1 & "*"
                TraceOut(stMSG1, 0)
            End If
            stMSG1 = "部門Ｇ／部門マスタ　 : " & M_MSTUPD.updbumn & "/" & M_SYSF_TB(267).PARA1
            If M_MSTUPD.updbumn <> M_SYSF_TB(267).PARA1 Then
                stMSG1 = stMSG1 & "*"
                TraceOut(stMSG1, 0)
            End If
            stMSG1 = "大分類／細分類マスタ : " & M_MSTUPD.updbrui & "/" & M_SYSF_TB(268).PARA1
            If M_MSTUPD.updbrui <> M_SYSF_TB(268).PARA1 Then
                stMSG1 = stMSG1 & "*"
                TraceOut(stMSG1, 0)
            End If
            stMSG1 = "商品マスタ　　　　　 : " & M_MSTUPD.upditem & "/" & M_SYSF_TB(269).PARA1
            If M_MSTUPD.upditem <> M_SYSF_TB(269).PARA1 Then
                stMSG1 = stMSG1 & "*"
                TraceOut(stMSG1, 0)
            End If
            stMSG1 = "値引・割引マスタ　　 : " & M_MSTUPD.updnebi & "/" & M_SYSF_TB(270).PARA1
            If M_MSTUPD.updnebi <> M_SYSF_TB(270).PARA1 Then
                stMSG1 = stMSG1 & "*"
                TraceOut(stMSG1, 0)
            End If
            stMSG1 = "取引マスタ　　　　　 : " & M_MSTUPD.updtori & "/" & M_SYSF_TB(271).PARA1
            If M_MSTUPD.updtori <> M_SYSF_TB(271).PARA1 Then
                stMSG1 = stMSG1 & "*"
                TraceOut(stMSG1, 0)
            End If
            stMSG1 = "プリセットマスタ　　 : " & M_MSTUPD.updpset & "/" & M_SYSF_TB(272).PARA1
            If M_MSTUPD.updpset <> M_SYSF_TB(272).PARA1 Then
                stMSG1 = stMSG1 & "*"
                TraceOut(stMSG1, 0)
            End If
            stMSG1 = "理由マスタ　　　　　 : " & M_MSTUPD.updriyu & "/" & M_SYSF_TB(273).PARA1
            If M_MSTUPD.updriyu <> M_SYSF_TB(273).PARA1 Then
                stMSG1 = stMSG1 & "*"
                TraceOut(stMSG1, 0)
            End If
            stMSG1 = "店舗マスタ　　　　　 : " & M_MSTUPD.updtenp & "/" & M_SYSF_TB(274).PARA1
            If M_MSTUPD.updtenp <> M_SYSF_TB(274).PARA1 Then
                stMSG1 = stMSG1 & "*"
                TraceOut(stMSG1, 0)
            End If
            stMSG1 = "仕入先マスタ　　　　 : " & M_MSTUPD.updsire & "/" & M_SYSF_TB(275).PARA1
            If M_MSTUPD.updsire <> M_SYSF_TB(275).PARA1 Then
                stMSG1 = stMSG1 & "*"
                TraceOut(stMSG1, 0)
            End If
            stMSG1 = "仕訳マスタ　　　　　 : " & M_MSTUPD.updswak & "/" & M_SYSF_TB(276).PARA1
            If M_MSTUPD.updswak <> M_SYSF_TB(276).PARA1 Then
                stMSG1 = stMSG1 & "*"
                TraceOut(stMSG1, 0)
            End If

            ' The raw flag string is traced once, so a log shows why a master with a starred
            ' difference was or was not downloaded.
            TraceOut(M_CHAIN.CHAMUPD, 0)
            ' Mid returns an empty string when CHAMUPD is shorter than the position, so a short
            ' flag string simply leaves the later masters off.
            If Mid(M_CHAIN.CHAMUPD, 1, 1) = "1" Then
                If M_MSTUPD.updsysf <> "" Then
                    ' The comparison is between strings, not numbers, so stamps must share one
                    ' fixed width. For example, "10" > "9" is False, and such a master would never
                    ' refresh.
                    If M_MSTUPD.updsysf > M_SYSF_TB(265).PARA1 Then
                        If SVR_SYSTEM_GETALL() = True Then
                            ' The stored stamp moves forward only after the download reports
                            ' success. A failed download leaves the old stamp, so the same master
                            ' is tried again on the next run.
                            Call M_SYSF_UPD_MSTUPD(265, M_MSTUPD.updsysf)
                        End If
                    End If
                End If
            End If

            If Mid(M_CHAIN.CHAMUPD, 2, 1) = "1" Then
                If M_MSTUPD.updtant <> "" Then
                    If M_MSTUPD.updtant > M_SYSF_TB(266).PARA1 Then
                        ' Unlike most of the other downloads, the staff download receives the
                        ' current local stamp as an argument.
                        If SVR_SYAIN_GETALL(M_SYSF_TB(266).PARA1) = True Then
                            Call M_SYSF_UPD_MSTUPD(266, M_MSTUPD.updtant)
                        End If
                    End If
                End If
            End If

            If Mid(M_CHAIN.CHAMUPD, 3, 1) = "1" Then
                If M_MSTUPD.updbumn <> "" Then
                    If M_MSTUPD.updbumn > M_SYSF_TB(267).PARA1 Then
                        If SVR_BUMON_GETALL() = True Then
                            Call M_SYSF_UPD_MSTUPD(267, M_MSTUPD.updbumn)
                        End If
                    End If
                End If
            End If

            If Mid(M_CHAIN.CHAMUPD, 4, 1) = "1" Then
                If M_MSTUPD.updbrui <> "" Then
                    If M_MSTUPD.updbrui > M_SYSF_TB(268).PARA1 Then
                        If SVR_BUNRUI_GETALL() = True Then
                            Call M_SYSF_UPD_MSTUPD(268, M_MSTUPD.updbrui)
                        End If
                    End If
                End If
            End If

            If Mid(M_CHAIN.CHAMUPD, 5, 1) = "1" Then
                If M_MSTUPD.upditem <> "" Then
                    If M_MSTUPD.upditem > M_SYSF_TB(269).PARA1 Then
                        ' The item download likewise receives the local stamp held in row 269.
                        If SVD_SYOHIN_GETALL(M_SYSF_TB(269).PARA1) = True Then
                            Call M_SYSF_UPD_MSTUPD(269, M_MSTUPD.upditem)
                        End If
                    End If
                End If
            End If

            If Mid(M_CHAIN.CHAMUPD, 6, 1) = "1" Then
                If M_MSTUPD.updnebi <> "" Then
                    If M_MSTUPD.updnebi > M_SYSF_TB(270).PARA1 Then
                        If SVR_NEBIKI_GETALL() = True Then
                            Call M_SYSF_UPD_MSTUPD(270, M_MSTUPD.updnebi)
                        End If
                    End If
                End If
            End If

            If Mid(M_CHAIN.CHAMUPD, 7, 1) = "1" Then
                If M_MSTUPD.updtori <> "" Then
                    If M_MSTUPD.updtori > M_SYSF_TB(271).PARA1 Then
                        If SVR_TORIHIKI_GETALL() = True Then
                            Call M_SYSF_UPD_MSTUPD(271, M_MSTUPD.updtori)
                        End If
                    End If
                End If
            End If

            If Mid(M_CHAIN.CHAMUPD, 8, 1) = "1" Then
                If M_MSTUPD.updpset <> "" Then
                    If M_MSTUPD.updpset > M_SYSF_TB(272).PARA1 Then
                        If SVR_PRESET_GETALL() = True Then
                            Call M_SYSF_UPD_MSTUPD(272, M_MSTUPD.updpset)
                        End If
                    End If
                End If
            End If

            If Mid(M_CHAIN.CHAMUPD, 9, 1) = "1" Then
                If M_MSTUPD.updriyu <> "" Then
                    If M_MSTUPD.updriyu > M_SYSF_TB(273).PARA1 Then
                        If SVR_RIYU_GETALL() = True Then
                            Call M_SYSF_UPD_MSTUPD(273, M_MSTUPD.updriyu)
                        End If
                    End If
                End If
            End If

            If Mid(M_CHAIN.CHAMUPD, 10, 1) = "1" Then
                If M_MSTUPD.updtenp <> "" Then
                    If M_MSTUPD.updtenp > M_SYSF_TB(274).PARA1 Then
                        If SVR_TENPO_GETALL() = True Then
                            Call M_SYSF_UPD_MSTUPD(274, M_MSTUPD.updtenp)
                        End If
                    End If
                End If
            End If

            If Mid(M_CHAIN.CHAMUPD, 11, 1) = "1" Then
                If M_MSTUPD.updsire <> "" Then
                    If M_MSTUPD.updsire > M_SYSF_TB(275).PARA1 Then
                        If SVR_SIIRE_GETALL() = True Then
                            Call M_SYSF_UPD_MSTUPD(275, M_MSTUPD.updsire)
                        End If
                    End If
                End If
            End If

            If Mid(M_CHAIN.CHAMUPD, 12, 1) = "1" Then
                If M_MSTUPD.updswak <> "" Then
                    If M_MSTUPD.updswak > M_SYSF_TB(276).PARA1 Then
                        If SVR_SIWAKE_GETALL() = True Then
                            Call M_SYSF_UPD_MSTUPD(276, M_MSTUPD.updswak)
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub OFFNAVI_SERVER_LOGIN(KUBUN As String)
        Try
            Dim WorkVer() As String = SYS_AP_VERSION.Split(".")
            Dim wVERSION As String = ""
            ' This line needs SYS_AP_VERSION to have at least four dot-separated parts, with a
            ' numeric fourth part. Otherwise the exception goes to the Catch below and no log is
            ' written.
            wVERSION = WorkVer(0) & "." & WorkVer(1) & "." & WorkVer(2) & "." & CInt(WorkVer(3)).ToString("D2")

            Select Case KUBUN
                Case "LOGIN" '起動
                    ' The lookup key uses the operator ID from row 1 PARA2, padded to five digits
                    ' (12 becomes "00012"), together with the business date.
                    M_USELOG.USERID = CInt(M_SYSF_TB(1).PARA2).ToString("D5")
                    M_USELOG.USEDATE = SYS_EDATE
                    If M_USELOG_GET() = False Then
                        ' The record key joins the padded ID and SYS_EDATE, so each operator gets
                        ' one row per business date.
                        M_USELOG.USELOGKEY = CInt(M_SYSF_TB(1).PARA2).ToString("D5") & SYS_EDATE
                        M_USELOG.USERID = CInt(M_SYSF_TB(1).PARA2)
                        M_USELOG.USEDATE = SYS_EDATE
                        ' A new row starts with the current time as its start and an empty end,
                        ' which LOGOUT fills in later.
                        M_USELOG.USETIME = Now.ToString("yyyy/MM/dd HH:mm")
                        M_USELOG.USEEND = ""
                        M_USELOG.VERSION = wVERSION
                        If M_USELOG_INS() = False Then
                            TraceOut("起動ログ書き込み済み", 0)
                        End If
                    Else
                        ' When a row for today already exists, only the version is refreshed. The
                        ' original start time is kept.
                        M_USELOG.VERSION = wVERSION
                        If M_USELOG_UPD() = False Then
                            TraceOut("起動ログ書き込み済み", 0)
                        End If
                    End If

                Case "LOGOUT" '終了
                    M_USELOG.USERID = CInt(M_SYSF_TB(1).PARA2).ToString("D5")
                    M_USELOG.USEDATE = SYS_EDATE
                    M_USELOG.USEEND = Now.ToString("yyyy/MM/dd HH:mm")
                    M_USELOG.VERSION = wVERSION
                    ' A failed update is only traced. Closing continues either way.
                    If M_USELOG_UPD() = False Then
                        TraceOut("起動ログ書き込み失敗", 0)
                    End If
            End Select

        Catch ex As Exception
            ' Any failure, such as a non-numeric PARA2 or a short version string, is reported here
            ' instead of stopping startup or shutdown.
            ERROR_MESSAGE(Me.Name, "OFFNAVI_SERVER_LOGIN", ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Fills the header labels for shop, business date, opening number, POS number and operator
    ''' from the global SYS_ values and the system table.
    ''' </summary>
    Private Sub HEADER_HYOUJI()
        lblHEAD_TENPO.Text = SYS_TENPONAME
        If SYS_TSURISEN = "1" Then
            ' SYS_EDATE is read as eight characters: four for the year, then two for the month and
            ' two for the day.
            lblHEAD_EDATE.Text = Mid(SYS_EDATE, 1, 4) & "年" & Mid(SYS_EDATE, 5, 2) & "月" & Mid(SYS_EDATE, 7, 2) & "日"
            If M_SYSF_TB(3).PARA2 = "1" Then
                ' The label shows one more than SYS_KAISETSU (2 shows as "3"), and only when row 3
                ' PARA2 is "1".
                lblKAISETSU_NO.Text = SYS_KAISETSU + 1
            Else
                lblKAISETSU_NO.Text = ""
            End If
        Else
            '通常閉局時、サーバーモードなし時は、営業日と開設№は表示しない
            If SYS_SERVER_MODE = False Or M_SYSF_TB(286).PARA2 <> "1" Then
                ' In server mode with row 286 PARA2 set to "1", the date and number labels are
                ' left as they were, not cleared.
                lblHEAD_EDATE.Text = ""
                lblKAISETSU_NO.Text = ""
            End If
        End If
        ' The POS number is padded to two digits, so 5 shows as "05".
        lblHEAD_POSNO.Text = Format(SYS_POS_NO, "D2")
        ' In parent/child mode, a parent numbered below 90 gets " 親" and a parent numbered 90 or
        ' above gets no suffix. A child with sub number "0" gets " 子", and any other sub number
        ' appends "-S" and that number, e.g. "05-S2".
        If SVR_OYAKO_MODE = True Then
            If SYS_POS_OYA = "1" Then
                If SYS_POS_NO < 90 Then
                    lblHEAD_POSNO.Text = lblHEAD_POSNO.Text & " 親"
                End If
            ElseIf SYS_SUBPOS_NO = "0" Then
                lblHEAD_POSNO.Text = lblHEAD_POSNO.Text & " 子"
            Else
                lblHEAD_POSNO.Text = lblHEAD_POSNO.Text & "-S" & SYS_SUBPOS_NO
            End If
        End If
        ' When D0010 is "0", the operator label keeps whatever text it already had.
        If SYS_TANTOU.D0010 <> "0" Then '//訂正確認（社員マスタに社員番号がある場合）
            lblHEAD_OPENAME.Text = SYS_TANTOU.D0020
        End If
    End Sub
    ''' <summary>
    ''' Lays out a grid of 3 rows by intYOKO columns. The last cell, index intYOKO*3-1, holds the
    ''' back (ESC) panel, and every earlier cell shows the function-key panel with the same index.
    ''' With intYOKO = 4, panels 0 to 10 are shown and ESC sits at row 2, column 3. pnlFKEY indices
    ''' run from 0 to 19, so intYOKO must be 7 or less.
    ''' </summary>
    Private Sub BUTTON_ICHI(intYOKO As Integer)

        Dim cnt As Integer

        'ファンクションキー表示指定
        For cnt = 0 To 19
            ' All twenty panels are hidden first, so panels beyond this layout's cells stay hidden
            ' when the column count shrinks.
            pnlFKEY(cnt).Visible = False
        Next

        If intYOKO = 4 Then
            ' The notice picture appears only in the four-column layout, and the notice panel
            ' itself starts hidden in both cases.
            Panel4.Visible = True
            picOSHIRASE.Visible = True
            pnlOSHIRASE.Visible = False
        Else
            Panel4.Visible = False
            picOSHIRASE.Visible = False
            pnlOSHIRASE.Visible = False
        End If

        Dim nCNT As Integer '戻るボタン設置位置
        Dim nTATE As Integer
        Dim wTOP As Integer
        Dim wLEFT As Integer
        Dim wWIDTH As Integer

        'ファンクションキー表示指定
        nCNT = 0

        '下段は、戻るボタン、個数ボタンを表示
        wTOP = 103 * SYS_BAI_RITSU
        ' wWIDTH is used as the vertical pitch between rows, while wLEFT_WIDTH is the horizontal
        ' pitch. Both scale with SYS_BAI_RITSU.
        wWIDTH = 138 * SYS_BAI_RITSU
        wLEFT = 63 * SYS_BAI_RITSU
        Dim wLEFT_WIDTH As Integer = 145 * SYS_BAI_RITSU

        For nTATE = 0 To 2
            For nYOKO As Integer = 0 To intYOKO - 1
                If nCNT = intYOKO * 3 - 1 Then
                    ' At scale 1, cell (row 2, column 3) is placed at top 103+138*2 = 379 and left
                    ' 63+145*3 = 498.
                    pnlESC.Top = wTOP + wWIDTH * nTATE
                    pnlESC.Left = wLEFT + wLEFT_WIDTH * nYOKO
                Else
                    pnlFKEY(nCNT).Visible = True
                    pnlFKEY(nCNT).Top = wTOP + wWIDTH * nTATE
                    pnlFKEY(nCNT).Left = wLEFT + wLEFT_WIDTH * nYOKO
                End If
                ' nCNT counts every cell, including the ESC cell, so panel indices match
                ' row*intYOKO+column.
                nCNT = nCNT + 1
            Next
        Next

        ' pnlGNO takes a fourth row below the grid, at 103+138*3 = 517 when the scale is 1.
        pnlGNO.Top = wTOP + wWIDTH * 3

    End Sub

    '============================================
    '   機能：タッチメニュー　ボタン定義
    '   引数：KUBUN 表示/実行(1:変更の場合は{0}にすること)
    '   戻値：無し
    '============================================
    Private Sub TOUCH_MENU_ENABLUD(KUBUN As String)

        '起動を削除
        btnFKEY01.ForeColor = Color.Gray        '時計合わせ
        ' Every button is first set to grey, so each case below only darkens the buttons that
        ' state allows. Only the colour changes here; Enabled is never touched.
        btnFKEY02.ForeColor = Color.Gray        '自動釣銭機
        btnFKEY03.ForeColor = Color.Gray        '精算機Ｓ
        btnFKEY04.ForeColor = Color.Gray        '精算機ＣＣ
        btnFKEY05.ForeColor = Color.Gray       '取引中止
        btnFKEY06.ForeColor = Color.Gray       '電源ＯＦＦ
        btnFKEY07.ForeColor = Color.Gray       '初期設定
        btnFKEY08.ForeColor = Color.Gray       '各種開設
        btnFKEY09.ForeColor = Color.Gray       '操作開始・終了
        btnFKEY10.ForeColor = Color.Gray       'アプリ更新
        btnFKEY11.ForeColor = Color.Gray       '操作終了

        '操作開始/終了
        Select Case KUBUN
            ' "LOAD" and "START" leave every button grey and only set the caption, keeping
            ' whatever image btnFKEY09 already had. An unrecognised KUBUN leaves all buttons grey
            ' and the caption unchanged.
            Case "LOAD"                 '起動時（ログアウトへ）
                btnFKEY09.Text = "操作開始"
            Case "START"                '操作開始（ログアウトへ）
                btnFKEY09.Text = "操作開始"
            Case "REGCLS"               '操作終了（ログインへ）
                btnFKEY09.Text = "操作開始"
                ' In the closed state, the start button is the only dark one, and it shows the
                ' login picture.
                btnFKEY09.ForeColor = Color.Black
                btnFKEY09.Image = Me.picLOGIN.Image
            ' During business hours every button is dark, and btnFKEY09 switches to its stop
            ' caption and logoff picture.
            Case "EIGYO"                '開設画面で使用
                btnFKEY09.Text = "操作停止"
                btnFKEY09.Image = Me.picLOGOFF.Image
                btnFKEY01.ForeColor = Color.Black       '時計合わせ
                btnFKEY02.ForeColor = Color.Black       '自動釣銭機
                btnFKEY03.ForeColor = Color.Black       '精算機Ｓ
                btnFKEY04.ForeColor = Color.Black       '精算機ＣＣ
                btnFKEY05.ForeColor = Color.Black       '取引中止
                btnFKEY06.ForeColor = Color.Black       '電源ＯＦＦ
                btnFKEY07.ForeColor = Color.Black       '初期設定
                btnFKEY08.ForeColor = Color.Black       '各種開設
                btnFKEY09.ForeColor = Color.Black       '操作開始・終了
                btnFKEY10.ForeColor = Color.Black       'アプリ更新
                btnFKEY11.ForeColor = Color.Black       '操作終了

            ' This state matches "EIGYO" except that btnFKEY01 stays grey.
            Case "MISEISAN"
                btnFKEY09.Text = "操作停止"
                btnFKEY09.Image = Me.picLOGOFF.Image
                btnFKEY02.ForeColor = Color.Black       '自動釣銭機
                btnFKEY03.ForeColor = Color.Black       '精算機Ｓ
                btnFKEY04.ForeColor = Color.Black       '精算機ＣＣ
                btnFKEY05.ForeColor = Color.Black       '取引中止
                btnFKEY06.ForeColor = Color.Black       '電源ＯＦＦ
                btnFKEY07.ForeColor = Color.Black       '初期設定
                btnFKEY08.ForeColor = Color.Black       '各種開設
                btnFKEY09.ForeColor = Color.Black       '操作開始・終了
                btnFKEY10.ForeColor = Color.Black       'アプリ更新
                btnFKEY11.ForeColor = Color.Black       '操作終了
        End Select

    End Sub

End Class
