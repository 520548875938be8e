' Lets the user choose which of twelve masters to move between the local tables and the
' distribution server, then runs the transfer row by row. Load builds parallel row arrays from the
' designer controls and reads the server's per-master update stamps into M_MSTUPD_TB. It then
' compares each stamp with the local one, so only enabled rows whose stamps differ start checked.
' The upload or download button walks rows 0 to 11 in a fixed order and stops at the first
' failure, while Timer1 refreshes a running count on the item row. Button1 instead rebuilds a
' chain's server tables through SQL statements passed to frm09IxneVikDB.
Imports System.Drawing.Drawing2D

Public Class frmA5マスタアップロード

    ''' <summary>
    ''' Row-indexed views of the twelve master rows: index n refers to the designer controls whose
    ''' names end in n, so lblNAME(n), lblCBOX(n), lblPCDT(n), lblSVDT(n) and chkUPLD(n) all belong
    ''' to one row. They stay Nothing until HAIRETSU_SAKUSEI fills them.
    ''' </summary>
    Dim lblNAME() As Label
    Dim lblCBOX() As Label
    Dim lblPCDT() As Label
    Dim lblSVDT() As Label
    ''' <summary>
    ''' Each row's checkbox both selects the master for a run and shows that row's status text (変更無,
    ''' 処理中, 完了, 失敗), so its Text is rewritten throughout a run.
    ''' </summary>
    Dim chkUPLD() As CheckBox

    ''' <summary>
    ''' Sets up the grid before the user acts: it scales the form, sets the wording for the current
    ''' mode, builds the row arrays, reads the server stamps, and then decides for each row whether
    ''' it is enabled and pre-checked.
    ''' </summary>
    Private Sub frmA5マスタアップロード_Load(sender As Object,
                                             e As EventArgs) Handles MyBase.Load
        '***************************************
        '*   ボタンの表示倍率
        '***************************************
        If SYS_BAI_RITSU <> 1 Then
            ' At a scale of exactly 1 the button images and the form size are left as designed.
            ' Otherwise both button images are enlarged by the same factor with bicubic
            ' interpolation, and resizeForm is given frm00MAIN, this form and its current height
            ' and width.
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            btnUPLORD.Image = Magnify(btnUPLORD.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
        End If

        ' Upload mode is tested first, so it wins when both mode flags hold. When neither holds,
        ' the designer title and label texts remain.
        If SYS_MST_UPLOAD = "1" Then
            lblTITLE.Text = "配信サーバへのマスタアップロード"
            Label41.Text = "アップロードするマスタを選択"
            pnlUPLOAD.Visible = True
            ' PARA3 of entry 264 selects which update-kind toggle is shown as on: "1" shows
            ' picUPDKBN2_ON, and any other value shows picUPDKBN1_ON. btnCANCEL_Click writes the
            ' same field back from the toggle state.
            If M_SYSF_TB(264).PARA3 = "1" Then
                picUPDKBN1_ON.Visible = False
                picUPDKBN2_ON.Visible = True
            Else
                picUPDKBN1_ON.Visible = True
                picUPDKBN2_ON.Visible = False
            End If
        ElseIf SYS_MST_DOWNLOAD = True Then
            lblTITLE.Text = "配信サーバからマスタダウンロード"
            Label41.Text = "ダウンロードするマスタを選択"
            pnlUPLOAD.Visible = False
        End If
        ' Must run before the row loop below, because that loop indexes the arrays. It also
        ' attaches chkUPLD_CheckedChanged, and that handler sets the order of the assignments in
        ' the loop.
        Call HAIRETSU_SAKUSEI()

        '
        'サーバの最終更新日を取得
        If M_MSTUPD_GET() = True Then
            ' The index order here sets which master each row shows, from updsysf in row 0 to
            ' updswak in row 11, matching the row order in UPLORD_SYORI and DOWNLORD_SYORI. If
            ' M_MSTUPD_GET returns False, the table keeps whatever it held before, and the server
            ' column is built from those values.
            M_MSTUPD_TB(0) = M_MSTUPD.updsysf
            M_MSTUPD_TB(1) = M_MSTUPD.updtant
            M_MSTUPD_TB(2) = M_MSTUPD.updbumn
            M_MSTUPD_TB(3) = M_MSTUPD.updbrui
            M_MSTUPD_TB(4) = M_MSTUPD.upditem
            M_MSTUPD_TB(5) = M_MSTUPD.updnebi
            M_MSTUPD_TB(6) = M_MSTUPD.updtori
            M_MSTUPD_TB(7) = M_MSTUPD.updpset
            M_MSTUPD_TB(8) = M_MSTUPD.updriyu
            M_MSTUPD_TB(9) = M_MSTUPD.updtenp
            M_MSTUPD_TB(10) = M_MSTUPD.updsire
            M_MSTUPD_TB(11) = M_MSTUPD.updswak
        End If

        ' Walks rows 0 to 11. The exit test comes after the increment, so the loop makes exactly
        ' twelve passes.
        Dim w_recno As Integer = 0
        Do While True
            ' M_CHAIN.CHAMUPD is read as one flag character per row, with character n+1 for row n.
            ' With "1101…", rows 0, 1 and 3 are set up for transfer and row 2 is greyed out. A
            ' string shorter than twelve characters leaves the remaining rows disabled, because
            ' Mid returns an empty string past the end.
            If Mid(M_CHAIN.CHAMUPD, w_recno + 1, 1) = "1" Then
                ' The local stamp comes from PARA1 of entry 265 plus the row index, so row 0 reads
                ' entry 265 and row 11 reads entry 276.
                lblPCDT(w_recno).Text = HIZUKE_HENSYU(M_SYSF_TB(265 + w_recno).PARA1)
                lblSVDT(w_recno).Text = HIZUKE_HENSYU(M_MSTUPD_TB(w_recno))
                ' The comparison uses the formatted text, so two stamps count as unchanged when
                ' their first fourteen characters format the same. Two empty stamps also compare
                ' equal and give 変更無.
                If lblPCDT(w_recno).Text = lblSVDT(w_recno).Text Then
                    ' Checked is set before Text because changing Checked raises
                    ' chkUPLD_CheckedChanged, which rewrites Text. Writing Text afterwards keeps
                    ' the label chosen here.
                    chkUPLD(w_recno).Checked = False
                    chkUPLD(w_recno).Text = "変更無"
                Else
                    ' A differing stamp pre-checks the row and labels it with the direction of the
                    ' current mode.
                    chkUPLD(w_recno).Checked = True
                    If SYS_MST_UPLOAD = "1" Then
                        chkUPLD(w_recno).Text = "アップロード"
                    ElseIf SYS_MST_DOWNLOAD = True Then
                        chkUPLD(w_recno).Text = "ダウンロード"
                    End If
                End If
            Else
                ' A row whose flag is not "1" is greyed across all four label columns, its dates
                ' are blanked and its checkbox is hidden, so the user cannot select it.
                lblNAME(w_recno).BackColor = Color.LightGray
                lblCBOX(w_recno).BackColor = Color.LightGray
                lblPCDT(w_recno).BackColor = Color.LightGray
                lblSVDT(w_recno).BackColor = Color.LightGray
                lblPCDT(w_recno).Text = ""
                lblSVDT(w_recno).Text = ""
                chkUPLD(w_recno).Visible = False
            End If
            w_recno += 1
            If w_recno > 11 Then Exit Do
        Loop

        ' Timer1 stays off until btnUPLORD_Click starts a run.
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Formats a 14-character stamp laid out as year, month, day, hour, minute and second, adding
    ''' slashes, a space and colons: "12345678901234" becomes "1234/56/78 90:12:34". Empty input, or
    ''' Nothing, which VB compares equal to "", returns "". A shorter string still gets every
    ''' separator because Mid returns "" past the end, so "1234" becomes "1234// ::". Characters
    ''' after the fourteenth are dropped.
    ''' </summary>
    Private Function HIZUKE_HENSYU(strDATETIME As String) As String
        HIZUKE_HENSYU = ""
        If strDATETIME <> "" Then
            HIZUKE_HENSYU = ""
            HIZUKE_HENSYU += Mid(strDATETIME, 1, 4) & "/"
            HIZUKE_HENSYU += Mid(strDATETIME, 5, 2) & "/"
            HIZUKE_HENSYU += Mid(strDATETIME, 7, 2) & " "
            HIZUKE_HENSYU += Mid(strDATETIME, 9, 2) & ":"
            HIZUKE_HENSYU += Mid(strDATETIME, 11, 2) & ":"
            HIZUKE_HENSYU += Mid(strDATETIME, 13, 2)
        End If
    End Function

    ''' <summary>
    ''' Maps the designer controls into the five row arrays and attaches one shared CheckedChanged
    ''' handler to all twelve checkboxes. ReDim(12) gives slots 0 to 12; only 0 to 11 are filled,
    ''' and every loop in the form stops at 11. Load calls it once; a second call would attach the
    ''' handler again, so each change would run it twice.
    ''' </summary>
    Private Sub HAIRETSU_SAKUSEI()
        Try
            ReDim lblNAME(12)
            lblNAME(0) = lblNAME0
            lblNAME(1) = lblNAME1
            lblNAME(2) = lblNAME2
            lblNAME(3) = lblNAME3
            lblNAME(4) = lblNAME4
            lblNAME(5) = lblNAME5
            lblNAME(6) = lblNAME6
            lblNAME(7) = lblNAME7
            lblNAME(8) = lblNAME8
            lblNAME(9) = lblNAME9
            lblNAME(10) = lblNAME10
            lblNAME(11) = lblNAME11

            ReDim lblPCDT(12)
            lblPCDT(0) = lblPCDT0
            lblPCDT(1) = lblPCDT1
            lblPCDT(2) = lblPCDT2
            lblPCDT(3) = lblPCDT3
            lblPCDT(4) = lblPCDT4
            lblPCDT(5) = lblPCDT5
            lblPCDT(6) = lblPCDT6
            lblPCDT(7) = lblPCDT7
            lblPCDT(8) = lblPCDT8
            lblPCDT(9) = lblPCDT9
            lblPCDT(10) = lblPCDT10
            lblPCDT(11) = lblPCDT11

            ReDim lblCBOX(12)
            lblCBOX(0) = lblCBOX0
            lblCBOX(1) = lblCBOX1
            lblCBOX(2) = lblCBOX2
            lblCBOX(3) = lblCBOX3
            lblCBOX(4) = lblCBOX4
            lblCBOX(5) = lblCBOX5
            lblCBOX(6) = lblCBOX6
            lblCBOX(7) = lblCBOX7
            lblCBOX(8) = lblCBOX8
            lblCBOX(9) = lblCBOX9
            lblCBOX(10) = lblCBOX10
            lblCBOX(11) = lblCBOX11

            ReDim lblSVDT(12)
            lblSVDT(0) = lblSVDT0
            lblSVDT(1) = lblSVDT1
            lblSVDT(2) = lblSVDT2
            lblSVDT(3) = lblSVDT3
            lblSVDT(4) = lblSVDT4
            lblSVDT(5) = lblSVDT5
            lblSVDT(6) = lblSVDT6
            lblSVDT(7) = lblSVDT7
            lblSVDT(8) = lblSVDT8
            lblSVDT(9) = lblSVDT9
            lblSVDT(10) = lblSVDT10
            lblSVDT(11) = lblSVDT11

            ReDim chkUPLD(12)
            chkUPLD(0) = chkUPLD0
            chkUPLD(1) = chkUPLD1
            chkUPLD(2) = chkUPLD2
            chkUPLD(3) = chkUPLD3
            chkUPLD(4) = chkUPLD4
            chkUPLD(5) = chkUPLD5
            chkUPLD(6) = chkUPLD6
            chkUPLD(7) = chkUPLD7
            chkUPLD(8) = chkUPLD8
            chkUPLD(9) = chkUPLD9
            chkUPLD(10) = chkUPLD10
            chkUPLD(11) = chkUPLD11
            ' The handler is attached here rather than through Handles, so it starts firing only
            ' after this point. The Checked assignments in Load's row loop therefore already raise
            ' it.
            For w_recno As Integer = 0 To 11
                AddHandler chkUPLD(w_recno).CheckedChanged, AddressOf chkUPLD_CheckedChanged
            Next
        Catch ex As Exception
            ' Any failure is reported through ERROR_MESSAGE with this form's name and the routine
            ' name, and Load carries on.
            ERROR_MESSAGE(Me.Name, "HAIRETSU_SAKUSEI", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the transfer for the current mode with Timer1 on, so the item row can show progress
    ''' while the run pumps messages. Both routines switch the timer off on each exit path, and it
    ''' is switched off again here after they return.
    ''' </summary>
    Private Sub btnUPLORD_Click(sender As Object, e As EventArgs) Handles btnUPLORD.Click
        Timer1.Enabled = True
        ' As in Load, upload is chosen first when both mode flags hold.
        If SYS_MST_UPLOAD = True Then
            Call UPLORD_SYORI()
        ElseIf SYS_MST_DOWNLOAD = True Then
            Call DOWNLORD_SYORI()
        End If
        Timer1.Enabled = False
        Exit Sub

    End Sub

    ''' <summary>
    ''' Processes the checked rows 0 to 11 in a fixed order. Each section records its table name in
    ''' SYS_UPLOAD_TBL, shows 処理中, pumps messages, reads the local master where needed and calls its
    ''' upload routine. A False from any upload marks that row 失敗, turns Timer1 off and ends the
    ''' whole run, so later checked rows keep their earlier text and are not sent.
    ''' </summary>
    Private Sub UPLORD_SYORI()
        '
        '------------------------------------------------------------
        'システムマスタのアップデート ※処理が一瞬なのでテーブル名等の再設定は一括のみ
        '------------------------------------------------------------
        If chkUPLD0.Checked = True Then
            ' SYS_UPLOAD_TBL holds the running row's displayed name; Timer1_Tick compares it with
            ' lblNAME4.Text to decide whether to show progress.
            SYS_UPLOAD_TBL = lblNAME0.Text           '更新テーブル名
            chkUPLD0.Text = "処理中"
            ' DoEvents lets the 処理中 label paint before the blocking upload call and lets any
            ' pending Timer1 tick run.
            System.Windows.Forms.Application.DoEvents()

            'Webサーバーへのデータをアップロード
            If SVR_SYSTEM_UPLORD() = False Then
                chkUPLD0.Text = "失敗"
                Timer1.Enabled = False
                Exit Sub
            End If
            ' After success, the local and server columns both show the value the upload left in
            ' SYS_UPLOAD_TIM, so the two columns match on screen.
            lblPCDT0.Text = HIZUKE_HENSYU(SYS_UPLOAD_TIM)           'アップロード時間
            lblSVDT0.Text = HIZUKE_HENSYU(SYS_UPLOAD_TIM)           'サーバー最終更新日時
            chkUPLD0.Text = "完了"
        End If

        '
        '------------------------------------------------------------
        '担当者マスタのアップロード
        '------------------------------------------------------------
        If chkUPLD1.Checked = True Then
            SYS_UPLOAD_TBL = lblNAME1.Text           '更新テーブル名
            chkUPLD1.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()

            '全担当者データを取得
            If M_TANT_GETALL(0) = True Then
                'Webサーバーへのデータをアップロード
                If SVR_SYAIN_UPLORD() = False Then
                    chkUPLD1.Text = "失敗"
                    Timer1.Enabled = False
                    Exit Sub
                End If
            End If
            ' The date and 完了 updates sit outside the read test. When M_TANT_GETALL returns False,
            ' the upload is skipped, yet the row is still stamped from SYS_UPLOAD_TIM and marked
            ' 完了.
            lblPCDT1.Text = HIZUKE_HENSYU(SYS_UPLOAD_TIM)           'アップロード時間
            lblSVDT1.Text = HIZUKE_HENSYU(SYS_UPLOAD_TIM)           'サーバー最終更新日時
            chkUPLD1.Text = "完了"
        End If

        '
        '------------------------------------------------------------
        '部門マスタのアップロード
        '------------------------------------------------------------
        If chkUPLD2.Checked = True Then
            SYS_UPLOAD_TBL = lblNAME2.Text           '更新テーブル名
            chkUPLD2.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()

            'Webサーバーへのデータをアップロード
            If M_BUMN_GETALL("") = True Then
                ' As with the staff row, a False from M_BUMN_GETALL skips the upload but not the
                ' stamps and the 完了 text below.
                If SVR_BUMON_UPLORD() = False Then
                    chkUPLD2.Text = "失敗"
                    Timer1.Enabled = False
                    Exit Sub
                End If
            End If
            lblPCDT2.Text = HIZUKE_HENSYU(SYS_UPLOAD_TIM)           'アップロード時間
            lblSVDT2.Text = HIZUKE_HENSYU(SYS_UPLOAD_TIM)           'サーバー最終更新日時
            chkUPLD2.Text = "完了"
        End If

        '
        '------------------------------------------------------------
        '分類マスタのアップロード
        '------------------------------------------------------------
        If chkUPLD3.Checked = True Then
            SYS_UPLOAD_TBL = lblNAME3.Text           '更新テーブル名
            chkUPLD3.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()

            'Webサーバーへのデータをアップロード
            If M_BRUI_GETALL(0) = True Then
                ' The classification row sends three tables in sequence, and each is sent only if
                ' its own read returns True. A failed upload in any of the three stops the run
                ' with this row marked 失敗. The row is marked 完了 once all three have been tried.
                If M_BUNRUI_UPLORD() = False Then
                    chkUPLD3.Text = "失敗"
                    Timer1.Enabled = False
                    Exit Sub
                End If
            End If
            ' The second and third reads do not depend on the first: each is tried even when an
            ' earlier read returned False.
            If M_BRU2_GETALL(0) = True Then
                If M_BUNSAI_UPLORD() = False Then
                    chkUPLD3.Text = "失敗"
                    Timer1.Enabled = False
                    Exit Sub
                End If
            End If
            If M_BRU3_GETALL(0, 0) = True Then
                If M_BUNSAX_UPLORD() = False Then
                    chkUPLD3.Text = "失敗"
                    Timer1.Enabled = False
                    Exit Sub
                End If
            End If
            lblPCDT3.Text = HIZUKE_HENSYU(SYS_UPLOAD_TIM)           'アップロード時間
            lblSVDT3.Text = HIZUKE_HENSYU(SYS_UPLOAD_TIM)           'サーバー最終更新日時
            chkUPLD3.Text = "完了"
        End If

        '
        '------------------------------------------------------------
        '商品マスタのアップロード
        '------------------------------------------------------------
        If chkUPLD4.Checked = True Then
            SYS_UPLOAD_TBL = lblNAME4.Text           '更新テーブル名
            chkUPLD4.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()
            'Webサーバーへのデータをアップロード
            If M_ITEM_GET_JYOKEN(0, 0, 0, "", False, "", "", 0) = True Then
                If M_SYOHIN_UPLORD() = False Then
                    chkUPLD4.Text = "失敗"
                    Timer1.Enabled = False
                    Exit Sub
                End If
                ' The item row reports a count instead of stamps and leaves both date columns
                ' unchanged. With an M_ITEM_CNT of 250 it reads "完了 250/250". When the read
                ' returns False, the row keeps 処理中.
                chkUPLD4.Text = "完了 " & CStr(M_ITEM_CNT) & "/" & CStr(M_ITEM_CNT)
            End If
        End If

        '
        '------------------------------------------------------------
        '値引割引マスタのアップロード
        '------------------------------------------------------------
        If chkUPLD5.Checked = True Then
            SYS_UPLOAD_TBL = lblNAME5.Text           '更新テーブル名

            ' Here DoEvents runs before the 処理中 text is set, so that change paints only at the
            ' next message pump.
            System.Windows.Forms.Application.DoEvents()
            chkUPLD5.Text = "処理中"
            ' For this row and the trade-type row, the stamps and 完了 are set only inside the
            ' read's True branch. A False read therefore leaves the row at 処理中, and the run
            ' continues.
            If M_NEBI_GETALL(0) = True Then
                'Webサーバーへのデータをアップロード
                If M_NEBIKI_UPLORD() = False Then
                    chkUPLD5.Text = "失敗"
                    Timer1.Enabled = False
                    Exit Sub
                End If
                lblPCDT5.Text = HIZUKE_HENSYU(SYS_UPLOAD_TIM)           'アップロード時間
                lblSVDT5.Text = HIZUKE_HENSYU(SYS_UPLOAD_TIM)           'サーバー最終更新日時
                chkUPLD5.Text = "完了"
            End If
        End If

        '
        '------------------------------------------------------------
        '取引区分マスタのアップロード
        '------------------------------------------------------------
        If chkUPLD6.Checked = True Then
            SYS_UPLOAD_TBL = lblNAME6.Text           '更新テーブル名

            chkUPLD6.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()
            If M_TORI_GETALL() = True Then
                'Webサーバーへのデータをアップロード
                If M_TORIHIKI_UPLORD() = False Then
                    chkUPLD6.Text = "失敗"
                    Timer1.Enabled = False
                    Exit Sub
                End If
                lblPCDT6.Text = HIZUKE_HENSYU(SYS_UPLOAD_TIM)           'アップロード時間
                lblSVDT6.Text = HIZUKE_HENSYU(SYS_UPLOAD_TIM)           'サーバー最終更新日時
                chkUPLD6.Text = "完了"
            End If
        End If

        '
        '------------------------------------------------------------
        'プリセットマスタのアップロード
        '------------------------------------------------------------
        If chkUPLD7.Checked = True Then
            SYS_UPLOAD_TBL = lblNAME7.Text           '更新テーブル名
            chkUPLD7.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()

            'Webサーバーへのデータをアップロード
            If M_PRESET_UPLORD() = False Then
                chkUPLD7.Text = "失敗"
                Timer1.Enabled = False
                Exit Sub
            End If
            lblPCDT7.Text = HIZUKE_HENSYU(SYS_UPLOAD_TIM)           'アップロード時間
            lblSVDT7.Text = HIZUKE_HENSYU(SYS_UPLOAD_TIM)           'サーバー最終更新日時
            chkUPLD7.Text = "完了"
        End If

        '
        '------------------------------------------------------------
        '理由マスタのアップロード
        '------------------------------------------------------------
        If chkUPLD8.Checked = True Then
            SYS_UPLOAD_TBL = lblNAME8.Text           '更新テーブル名
            chkUPLD8.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()
            ' M_RIYU_GETALL is given "", "ALL" and 0. As with the staff row, a False read skips
            ' the upload but still leads to stamps and 完了.
            If M_RIYU_GETALL("", "ALL", 0) = True Then
                'Webサーバーへのデータをアップロード
                If M_RIYU_UPLORD() = False Then
                    chkUPLD8.Text = "失敗"
                    Timer1.Enabled = False
                    Exit Sub
                End If
            End If
            lblPCDT8.Text = HIZUKE_HENSYU(SYS_UPLOAD_TIM)           'アップロード時間
            lblSVDT8.Text = HIZUKE_HENSYU(SYS_UPLOAD_TIM)           'サーバー最終更新日時
            chkUPLD8.Text = "完了"
        End If

        '
        '------------------------------------------------------------
        '店舗マスタのアップロード
        '------------------------------------------------------------
        If chkUPLD9.Checked = True Then
            SYS_UPLOAD_TBL = lblNAME9.Text           '更新テーブル名
            chkUPLD9.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()
            If M_TENP_GETALL("") = True Then
                'Webサーバーへのデータをアップロード
                If M_TENPO_UPLORD() = False Then
                    chkUPLD9.Text = "失敗"
                    Timer1.Enabled = False
                    Exit Sub
                End If
            End If
            lblPCDT9.Text = HIZUKE_HENSYU(SYS_UPLOAD_TIM)           'アップロード時間
            lblSVDT9.Text = HIZUKE_HENSYU(SYS_UPLOAD_TIM)           'サーバー最終更新日時
            chkUPLD9.Text = "完了"
        End If

        '
        '------------------------------------------------------------
        '仕入先マスタのアップロード
        '------------------------------------------------------------
        If chkUPLD10.Checked = True Then
            SYS_UPLOAD_TBL = lblNAME10.Text           '更新テーブル名
            chkUPLD10.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()
            If M_SIRE_GETALL() = True Then
                'Webサーバーへのデータをアップロード
                If M_SIIRE_UPLORD() = False Then
                    chkUPLD10.Text = "失敗"
                    Timer1.Enabled = False
                    Exit Sub
                End If
            End If
            lblPCDT10.Text = HIZUKE_HENSYU(SYS_UPLOAD_TIM)           'アップロード時間
            lblSVDT10.Text = HIZUKE_HENSYU(SYS_UPLOAD_TIM)           'サーバー最終更新日時
            chkUPLD10.Text = "完了"
        End If

        '
        '------------------------------------------------------------
        '仕訳マスタのアップロード
        '------------------------------------------------------------
        If chkUPLD11.Checked = True Then
            SYS_UPLOAD_TBL = lblNAME11.Text           '更新テーブル名
            chkUPLD11.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()
            If M_SWAK_GETALL() = True Then
                'Webサーバーへのデータをアップロード
                If M_SIWAKE_UPLORD() = False Then
                    chkUPLD11.Text = "失敗"
                    Timer1.Enabled = False
                    Exit Sub
                End If
            End If
            lblPCDT11.Text = HIZUKE_HENSYU(SYS_UPLOAD_TIM)           'アップロード時間
            lblSVDT11.Text = HIZUKE_HENSYU(SYS_UPLOAD_TIM)           'サーバー最終更新日時
            chkUPLD11.Text = "完了"
        End If

        ' Reached only when no checked row failed; the timer is switched off here as well as in
        ' btnUPLORD_Click.
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Follows the upload's row order in the download direction. Each checked row calls one server
    ''' fetch routine with no local read step, and any False marks the row 失敗, stops the timer and
    ''' ends the run. The date columns are not updated here. TraceOut logs the start and, only when
    ''' no row failed, the end, so a start line without an end line means the run stopped early.
    ''' </summary>
    Private Sub DOWNLORD_SYORI()
        '
        '
        Call TraceOut("◆◆◆配信サーバからのマスタ一括ダウンロード　開始◆◆◆", 0)

        '
        '------------------------------------------------------------
        'システムマスタのダウンロード
        '------------------------------------------------------------
        If chkUPLD0.Checked = True Then
            chkUPLD0.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()
            'Webサーバーから全件ダウンロード
            If SVR_SYSTEM_GETALL() = False Then
                chkUPLD0.Text = "失敗"
                Timer1.Enabled = False
                Exit Sub
            End If
            chkUPLD0.Text = "完了"
        End If

        '
        '------------------------------------------------------------
        '担当者情報マスタのダウンロード
        '------------------------------------------------------------
        If chkUPLD1.Checked = True Then
            chkUPLD1.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()
            'Webサーバーから全件ダウンロード
            If SVR_SYAIN_GETALL("") = False Then
                chkUPLD1.Text = "失敗"
                Timer1.Enabled = False
                Exit Sub
            End If
            chkUPLD1.Text = "完了"
        End If

        '
        '------------------------------------------------------------
        '部門マスタのダウンロード
        '------------------------------------------------------------
        If chkUPLD2.Checked = True Then
            chkUPLD2.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()
            'Webサーバーから全件ダウンロード
            If SVR_BUMON_GETALL() = False Then
                chkUPLD2.Text = "失敗"
                Timer1.Enabled = False
                Exit Sub
            End If
            chkUPLD2.Text = "完了"
        End If

        '
        '------------------------------------------------------------
        '分類マスタのダウンロード
        '------------------------------------------------------------
        If chkUPLD3.Checked = True Then
            chkUPLD3.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()
            If SVR_BUNRUI_GETALL() = False Then
                chkUPLD3.Text = "失敗"
                Timer1.Enabled = False
                Exit Sub
            End If
            chkUPLD3.Text = "完了"
        End If

        '
        '------------------------------------------------------------
        '商品マスタのダウンロード
        '------------------------------------------------------------
        If chkUPLD4.Checked = True Then
            chkUPLD4.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()
            'Webサーバーから全件ダウンロード
            If SVD_SYOHIN_GETALL("") = False Then
                chkUPLD4.Text = "失敗"
                Timer1.Enabled = False
                Exit Sub
            End If
            ' Unlike the upload path, the item row here shows "完了 " with a trailing space and no
            ' count.
            chkUPLD4.Text = "完了 "
        End If

        ' This row calls no DoEvents, so 処理中 may not paint before SVR_NEBIKI_GETALL returns.
        If chkUPLD5.Checked = True Then
            chkUPLD5.Text = "処理中"
            If SVR_NEBIKI_GETALL() = False Then
                chkUPLD5.Text = "失敗"
                Timer1.Enabled = False
                Exit Sub
            End If
            chkUPLD5.Text = "完了"
        End If

        '
        '------------------------------------------------------------
        '取引区分マスタのダウンロード
        '------------------------------------------------------------
        If chkUPLD6.Checked = True Then
            chkUPLD6.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()
            'Webサーバーからデータをダウンロード
            If SVR_TORIHIKI_GETALL() = False Then
                chkUPLD6.Text = "失敗"
                Timer1.Enabled = False
                Exit Sub
            End If
            chkUPLD6.Text = "完了"
        End If
        '
        '------------------------------------------------------------
        'プリセットマスタのダウンロード
        '------------------------------------------------------------
        If chkUPLD7.Checked = True Then
            chkUPLD7.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()
            'Webサーバーから全件ダウンロード
            If SVR_PRESET_GETALL() = False Then
                chkUPLD7.Text = "失敗"
                Timer1.Enabled = False
                Exit Sub
            End If
            chkUPLD7.Text = "完了"
        End If
        '
        '------------------------------------------------------------
        '理由マスタのダウンロード
        '------------------------------------------------------------
        If chkUPLD8.Checked = True Then
            chkUPLD8.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()
            'Webサーバーからデータをダウンロード
            If SVR_RIYU_GETALL() = False Then
                chkUPLD8.Text = "失敗"
                Timer1.Enabled = False
                Exit Sub
            End If
            chkUPLD8.Text = "完了"
        End If
        '
        '------------------------------------------------------------
        '店舗マスタのダウンロード
        '------------------------------------------------------------
        If chkUPLD9.Checked = True Then
            chkUPLD9.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()
            'Webサーバーからデータをダウンロード
            If SVR_TENPO_GETALL() = False Then
                chkUPLD9.Text = "失敗"
                Timer1.Enabled = False
                Exit Sub
            End If
            chkUPLD9.Text = "完了"
        End If
        '
        '------------------------------------------------------------
        '仕入先マスタのダウンロード
        '------------------------------------------------------------
        If chkUPLD10.Checked = True Then
            chkUPLD10.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()
            'Webサーバーからデータをダウンロード
            If SVR_SIIRE_GETALL() = False Then
                chkUPLD10.Text = "失敗"
                Timer1.Enabled = False
                Exit Sub
            End If
            chkUPLD10.Text = "完了"
        End If
        '
        '------------------------------------------------------------
        '仕訳マスタのダウンロード
        '------------------------------------------------------------
        If chkUPLD11.Checked = True Then
            chkUPLD11.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()
            'Webサーバーからデータをダウンロード
            If SVR_SIWAKE_GETALL() = False Then
                chkUPLD11.Text = "失敗"
                Timer1.Enabled = False
                Exit Sub
            End If
            chkUPLD11.Text = "完了"
        End If
        ' Written only if every checked row above succeeded.
        Call TraceOut("◆◆◆配信サーバからのマスタ一括ダウンロード　終了◆◆◆", 0)

        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Closes the form. In upload mode it first stores the update-kind toggle: PARA3 of entry 264
    ''' becomes "1" when picUPDKBN2_ON is visible and "0" otherwise, the same field Load reads to
    ''' choose the toggle. The entry is copied into slot 0 of W_SYSF_TB with W_SYSF_CNT set to 1 and
    ''' handed to M_SYSF_UPD(0). In download mode nothing is stored.
    ''' </summary>
    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        If SYS_MST_UPLOAD = "1" Then
            If picUPDKBN2_ON.Visible = True Then
                M_SYSF_TB(264).PARA3 = "1"
            Else
                M_SYSF_TB(264).PARA3 = "0"
            End If
            W_SYSF_TB(0) = M_SYSF_TB(264)
            W_SYSF_CNT = 1
            Call M_SYSF_UPD(0)
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shared by all twelve checkboxes. It finds the sender and sets its text to the mode's
    ''' direction when checked, or to an empty string when unchecked, so unchecking a 変更無 row leaves
    ''' a blank label. The loop always covers all twelve rows and does not stop at the match.
    ''' </summary>
    Private Sub chkUPLD_CheckedChanged(sender As Object, e As EventArgs)
        Dim w_recno As Integer = 0
        Do While True
            ' Controls compare by reference here, so only the checkbox that raised the event is
            ' relabelled.
            If chkUPLD(w_recno).Equals(sender) = True Then
                If chkUPLD(w_recno).Checked = True Then
                    If SYS_MST_UPLOAD = True Then
                        chkUPLD(w_recno).Text = "アップロード"
                    ElseIf SYS_MST_DOWNLOAD = True Then
                        chkUPLD(w_recno).Text = "ダウンロード"
                    End If
                Else
                    chkUPLD(w_recno).Text = ""
                End If
            End If
            w_recno += 1
            If w_recno > 11 Then Exit Do
        Loop
    End Sub

    ''' <summary>
    ''' While the item row is the current table, each tick rewrites its text as 処理中 plus
    ''' SYS_UPLOAD_CNT, showing whatever that shared value holds at that moment. Ticks run only when
    ''' messages are pumped, either by DoEvents or by the idle message loop. The DoEvents here
    ''' paints the new text at once.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If SYS_UPLOAD_TBL = lblNAME4.Text Then
            chkUPLD4.Text = "処理中 " & SYS_UPLOAD_CNT
            System.Windows.Forms.Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' The two OFF images act as a two-way switch: clicking either one shows its own ON image and
    ''' hides the other, so after any click exactly one ON image is visible.
    ''' </summary>
    Private Sub picUPDKBN1_OFF_Click(sender As Object, e As EventArgs) Handles picUPDKBN1_OFF.Click
        picUPDKBN1_ON.Visible = True
        picUPDKBN2_ON.Visible = False
    End Sub

    Private Sub picUPDKBN2_OFF_Click(sender As Object, e As EventArgs) Handles picUPDKBN2_OFF.Click
        picUPDKBN1_ON.Visible = False
        picUPDKBN2_ON.Visible = True
    End Sub

    ''' <summary>
    ''' Rebuilds master tables for the chain number typed in txtCHAIN through direct SQL. For each
    ''' checked row it reads the local master, deletes that chain's rows, then inserts every local
    ''' record, with each statement passed through MySQL_MODE and MySQL_SQL and a modal
    ''' frm09IxneVikDB. Rows 0 and 11 use the same upload routines as UPLORD_SYORI, and row 3 is not
    ''' handled.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Row 0 is sent before the chain number is checked, so it runs even when txtCHAIN does not
        ' hold a number.
        If chkUPLD0.Checked = True Then
            SYS_UPLOAD_TBL = lblNAME0.Text           '更新テーブル名
            chkUPLD0.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()

            'Webサーバーへのデータをアップロード
            If SVR_SYSTEM_UPLORD() = False Then
                chkUPLD0.Text = "失敗"
                Timer1.Enabled = False
                Exit Sub
            End If
            lblPCDT0.Text = HIZUKE_HENSYU(SYS_UPLOAD_TIM)           'アップロード時間
            lblSVDT0.Text = HIZUKE_HENSYU(SYS_UPLOAD_TIM)           'サーバー最終更新日時
            chkUPLD0.Text = "完了"
        End If
        Dim w_chain As Long
        ' Only a text that parses as a Long lets the SQL steps run. The statements below embed
        ' txtCHAIN.Text exactly as typed, as a bare number after WHERE chain = and as the first
        ' VALUES item.
        If Not Long.TryParse(txtCHAIN.Text, w_chain) Then Exit Sub
        '
        '------------------------------------------------------------
        '担当者情報マスタのローカル⇒サーバーへのデータアップロード
        '------------------------------------------------------------
        If chkUPLD1.Checked = True Then
            SYS_UPLOAD_TBL = lblNAME1.Text           '更新テーブル名
            chkUPLD1.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()

            '全担当者データを取得
            If M_TANT_GETALL(0) = True Then


                ' Each section clears the chain's rows first and then inserts one row per local
                ' record. A failure partway through leaves the server table with only the rows
                ' inserted so far.
                MySQL_MODE = "delete"
                MySQL_SQL = ""
                MySQL_SQL += "DELETE FROM M_TANT"
                MySQL_SQL += " WHERE chain =  " & txtCHAIN.Text
                frm09IxneVikDB.ShowDialog()
                ' The click continues only when MySQL_REC(0) equals MySQL_OK after the dialog
                ' closes. Otherwise the click ends with this row left at 処理中 and no later row
                ' processed.
                If MySQL_REC(0) <> MySQL_OK Then Exit Sub

                ' Runs one INSERT per record in M_TANT_TB, for indexes 0 to M_TANT_CNT - 1; an
                ' M_TANT_CNT of 0 runs none and leaves the chain's rows deleted. MySQL_MODE stays
                ' "delete" from the step above for these inserts.
                For w_recno As Integer = 0 To M_TANT_CNT - 1
                    MySQL_SQL = ""
                    MySQL_SQL += "INSERT INTO M_TANT"
                    MySQL_SQL += "( chain, D0010, D0020, D0025, D0030, D0040, D0050, D0060, D0070, D0080, D0090"
                    MySQL_SQL += ") VALUES "
                    ' The chain number leads every row. String columns are wrapped in single
                    ' quotes, while numeric ones are appended bare, which is why D0010 goes in
                    ' unquoted here.
                    MySQL_SQL += "( " & txtCHAIN.Text
                    MySQL_SQL += ", " & M_TANT_TB(w_recno).D0010
                    MySQL_SQL += ",'" & M_TANT_TB(w_recno).D0020 & "'"
                    MySQL_SQL += ",'" & M_TANT_TB(w_recno).D0025 & "'"
                    MySQL_SQL += ",'" & M_TANT_TB(w_recno).D0030 & "'"
                    MySQL_SQL += ",'" & M_TANT_TB(w_recno).D0040 & "'"
                    MySQL_SQL += ",'" & M_TANT_TB(w_recno).D0050 & "'"
                    MySQL_SQL += ",'" & M_TANT_TB(w_recno).D0060 & "'"
                    MySQL_SQL += ",'" & M_TANT_TB(w_recno).D0070 & "'"
                    MySQL_SQL += ",'" & M_TANT_TB(w_recno).D0080 & "'"
                    MySQL_SQL += ",'" & M_TANT_TB(w_recno).D0090 & "'"
                    MySQL_SQL += ")"
                    frm09IxneVikDB.ShowDialog()
                    If MySQL_REC(0) <> MySQL_OK Then Exit Sub
                Next
            End If
            chkUPLD1.Text = "完了"
        End If
        '
        '------------------------------------------------------------
        '部門マスタのアップデート
        '------------------------------------------------------------
        If chkUPLD2.Checked = True Then
            SYS_UPLOAD_TBL = lblNAME2.Text           '更新テーブル名
            chkUPLD2.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()

            If M_BUMN_GETALL("") = True Then
                MySQL_MODE = "delete"
                MySQL_SQL = ""
                MySQL_SQL += "DELETE FROM M_BUMN"
                MySQL_SQL += " WHERE chain =  " & txtCHAIN.Text
                ' The department rebuild follows the same delete-then-insert pattern and the same
                ' failure handling as the staff rows above.
                frm09IxneVikDB.ShowDialog()
                If MySQL_REC(0) <> MySQL_OK Then Exit Sub

                For w_recno As Integer = 0 To M_BUMN_CNT - 1
                    MySQL_SQL = ""
                    MySQL_SQL += "INSERT INTO M_BUMN"
                    ' Eighteen columns: chain first, then D0010, D0020, D0070 to D0100, D0150 and
                    ' D0160 appended bare, and the rest quoted.
                    MySQL_SQL += "( chain, D0010, D0020, D0030, D0035, D0040, D0050, D0060, D0070, D0080, D0090, D0100, D0110, D0120, D0130, D0140, D0150, D0160"
                    MySQL_SQL += ") VALUES "
                    MySQL_SQL += "( " & txtCHAIN.Text
                    MySQL_SQL += ", " & M_BUMN_TB(w_recno).D0010
                    MySQL_SQL += ", " & M_BUMN_TB(w_recno).D0020
                    MySQL_SQL += ",'" & M_BUMN_TB(w_recno).D0030 & "'"
                    MySQL_SQL += ",'" & M_BUMN_TB(w_recno).D0035 & "'"
                    MySQL_SQL += ",'" & M_BUMN_TB(w_recno).D0040 & "'"
                    MySQL_SQL += ",'" & M_BUMN_TB(w_recno).D0050 & "'"
                    MySQL_SQL += ",'" & M_BUMN_TB(w_recno).D0060 & "'"
                    MySQL_SQL += ", " & M_BUMN_TB(w_recno).D0070
                    MySQL_SQL += ", " & M_BUMN_TB(w_recno).D0080
                    MySQL_SQL += ", " & M_BUMN_TB(w_recno).D0090
                    MySQL_SQL += ", " & M_BUMN_TB(w_recno).D0100
                    MySQL_SQL += ",'" & M_BUMN_TB(w_recno).D0110 & "'"
                    MySQL_SQL += ",'" & M_BUMN_TB(w_recno).D0120 & "'"
                    MySQL_SQL += ",'" & M_BUMN_TB(w_recno).D0130 & "'"
                    MySQL_SQL += ",'" & M_BUMN_TB(w_recno).D0140 & "'"
                    MySQL_SQL += ", " & M_BUMN_TB(w_recno).D0150
                    MySQL_SQL += ", " & M_BUMN_TB(w_recno).D0160
                    MySQL_SQL += ")"
                    frm09IxneVikDB.ShowDialog()
                    If MySQL_REC(0) <> MySQL_OK Then Exit Sub
                Next
            End If
            chkUPLD2.Text = "完了"
        End If
        '
        '------------------------------------------------------------
        '商品マスタのアップロード
        '------------------------------------------------------------
        If chkUPLD4.Checked = True Then
            SYS_UPLOAD_TBL = lblNAME4.Text           '更新テーブル名
            chkUPLD4.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()
            'Webサーバーへのデータをアップロード
            If M_ITEM_GET_JYOKEN(0, 0, 0, "", False, "", "", 0) = True Then
                ' M_SYOHIN_UPLORD is called and its result ignored, so the items are sent through
                ' that routine and then rebuilt through SQL in the same click.
                M_SYOHIN_UPLORD()

                MySQL_MODE = "delete"
                MySQL_SQL = ""
                MySQL_SQL += "DELETE FROM M_ITEM"
                MySQL_SQL += " WHERE chain =  " & txtCHAIN.Text
                frm09IxneVikDB.ShowDialog()
                If MySQL_REC(0) <> MySQL_OK Then Exit Sub

                For w_recno As Integer = 0 To M_ITEM_CNT - 1
                    MySQL_SQL = ""
                    MySQL_SQL += "INSERT INTO M_ITEM"
                    MySQL_SQL += "( chain, D0010, D0020, D0030, D0040, D0050, D0060, D0070, D0075, D0076, D0078"
                    MySQL_SQL += ", D0080, D0090, D0100, D0110, D0120, D0150, D0160, D0170, D0180, D0190, D0210"
                    MySQL_SQL += ", D0220, D0230, D0240, D0250, D0260"
                    MySQL_SQL += ") VALUES "
                    MySQL_SQL += "( " & txtCHAIN.Text
                    MySQL_SQL += ",'" & M_ITEM_TB(w_recno).D0010 & "'"
                    MySQL_SQL += ",'" & M_ITEM_TB(w_recno).D0020 & "'"
                    MySQL_SQL += ",'" & M_ITEM_TB(w_recno).D0030 & "'"
                    ' Spaces are removed from D0040 before it is quoted: "AB 12" is stored as
                    ' "AB12". Replace drops every space, inside the value as well as at the ends.
                    Dim strITEMNO As String = M_ITEM_TB(w_recno).D0040
                    strITEMNO = strITEMNO.Replace(" ", "")
                    MySQL_SQL += ",'" & strITEMNO & "'"
                    MySQL_SQL += ", " & M_ITEM_TB(w_recno).D0050
                    MySQL_SQL += ", " & M_ITEM_TB(w_recno).D0060
                    MySQL_SQL += ",'" & M_ITEM_TB(w_recno).D0070 & "'"
                    MySQL_SQL += ",'" & M_ITEM_TB(w_recno).D0075 & "'"
                    MySQL_SQL += ",'" & M_ITEM_TB(w_recno).D0076 & "'"
                    MySQL_SQL += ",'" & M_ITEM_TB(w_recno).D0078 & "'"
                    MySQL_SQL += ",'" & M_ITEM_TB(w_recno).D0080 & "'"
                    MySQL_SQL += ",'" & M_ITEM_TB(w_recno).D0090 & "'"
                    MySQL_SQL += ",'" & M_ITEM_TB(w_recno).D0100 & "'"
                    MySQL_SQL += ",'" & M_ITEM_TB(w_recno).D0110 & "'"
                    MySQL_SQL += ",'" & M_ITEM_TB(w_recno).D0120 & "'"
                    MySQL_SQL += ",'" & M_ITEM_TB(w_recno).D0150 & "'"
                    MySQL_SQL += ",'" & M_ITEM_TB(w_recno).D0160 & "'"
                    MySQL_SQL += ",'" & M_ITEM_TB(w_recno).D0170 & "'"
                    MySQL_SQL += ",'" & M_ITEM_TB(w_recno).D0180 & "'"
                    MySQL_SQL += ",'" & M_ITEM_TB(w_recno).D0190 & "'"
                    MySQL_SQL += ",'" & M_ITEM_TB(w_recno).D0210 & "'"
                    MySQL_SQL += ",'" & M_ITEM_TB(w_recno).D0220 & "'"
                    MySQL_SQL += ",'" & M_ITEM_TB(w_recno).D0230 & "'"
                    MySQL_SQL += ", " & M_ITEM_TB(w_recno).D0240
                    ' The last two columns, D0250 and D0260, are always written as 0 rather than
                    ' taken from the record. The 26 columns listed after chain are matched by 24
                    ' record values plus these two literals.
                    MySQL_SQL += ", 0"
                    MySQL_SQL += ", 0"
                    MySQL_SQL += ")"
                    frm09IxneVikDB.ShowDialog()
                    If MySQL_REC(0) <> MySQL_OK Then Exit Sub
                Next
            End If
            ' Marked 完了 even when M_ITEM_GET_JYOKEN returns False and nothing was rebuilt.
            chkUPLD4.Text = "完了"
        End If
        '
        '------------------------------------------------------------
        '値引割引マスタのアップロード
        '------------------------------------------------------------
        If chkUPLD5.Checked = True Then
            SYS_UPLOAD_TBL = lblNAME5.Text           '更新テーブル名
            System.Windows.Forms.Application.DoEvents()
            chkUPLD5.Text = "処理中"
            If M_NEBI_GETALL(0) = True Then
                MySQL_MODE = "delete"
                MySQL_SQL = ""
                MySQL_SQL += "DELETE FROM M_NEBI"
                MySQL_SQL += " WHERE chain =  " & txtCHAIN.Text
                frm09IxneVikDB.ShowDialog()
                If MySQL_REC(0) <> MySQL_OK Then Exit Sub

                For w_recno As Integer = 0 To M_NEBI_CNT - 1
                    MySQL_SQL = ""
                    MySQL_SQL += "INSERT INTO M_NEBI"
                    MySQL_SQL += "( chain, D0010, D0020, D0030, D0040, D0050, D0060"
                    MySQL_SQL += ") VALUES "
                    MySQL_SQL += "( " & txtCHAIN.Text
                    ' D0010 is converted with CStr and appended bare, like D0020 and D0060.
                    MySQL_SQL += ", " & CStr(M_NEBI_TB(w_recno).D0010)
                    MySQL_SQL += ", " & M_NEBI_TB(w_recno).D0020
                    MySQL_SQL += ",'" & M_NEBI_TB(w_recno).D0030 & "'"
                    MySQL_SQL += ",'" & M_NEBI_TB(w_recno).D0040 & "'"
                    MySQL_SQL += ",'" & M_NEBI_TB(w_recno).D0050 & "'"
                    MySQL_SQL += ", " & M_NEBI_TB(w_recno).D0060
                    MySQL_SQL += ")"
                    frm09IxneVikDB.ShowDialog()
                    If MySQL_REC(0) <> MySQL_OK Then Exit Sub
                Next
                ' 完了 is set only when M_NEBI_GETALL returned True; otherwise the row stays at 処理中.
                chkUPLD5.Text = "完了"
            End If
        End If

        '
        '------------------------------------------------------------
        '取引区分マスタのアップロード
        '------------------------------------------------------------
        If chkUPLD6.Checked = True Then
            SYS_UPLOAD_TBL = lblNAME6.Text           '更新テーブル名
            chkUPLD6.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()
            If M_TORI_GETALL() = True Then
                ' From this row on, the rebuild is wrapped in Try. Here an exception is reported,
                ' and the click moves on to the next row with this one left at 処理中.
                Try
                    MySQL_MODE = "delete"
                    MySQL_SQL = ""
                    MySQL_SQL += "DELETE FROM M_TORI"
                    MySQL_SQL += " WHERE chain =  " & txtCHAIN.Text
                    frm09IxneVikDB.ShowDialog()
                    If MySQL_REC(0) <> MySQL_OK Then Exit Sub

                    For w_recno As Integer = 0 To M_TORI_CNT - 1
                        MySQL_SQL = ""
                        MySQL_SQL += "INSERT INTO M_TORI"
                        MySQL_SQL += "( chain, D0010, D0020, D0030, D0040, D0050, D0060, D0070, D0080, D0090, D0100, D0110, D0120, D0130, D0140"
                        MySQL_SQL += ") VALUES "
                        MySQL_SQL += "( " & txtCHAIN.Text
                        MySQL_SQL += ", " & M_TORI_TB(w_recno).D0010
                        MySQL_SQL += ",'" & M_TORI_TB(w_recno).D0020 & "'"
                        MySQL_SQL += ",'" & M_TORI_TB(w_recno).D0030 & "'"
                        MySQL_SQL += ",'" & M_TORI_TB(w_recno).D0040 & "'"
                        MySQL_SQL += ",'" & M_TORI_TB(w_recno).D0050 & "'"
                        MySQL_SQL += ",'" & M_TORI_TB(w_recno).D0060 & "'"
                        MySQL_SQL += ",'" & M_TORI_TB(w_recno).D0070 & "'"
                        MySQL_SQL += ",'" & M_TORI_TB(w_recno).D0080 & "'"
                        MySQL_SQL += ", " & M_TORI_TB(w_recno).D0090
                        MySQL_SQL += ",'" & M_TORI_TB(w_recno).D0100 & "'"
                        MySQL_SQL += ",'" & M_TORI_TB(w_recno).D0110 & "'"
                        MySQL_SQL += ",'" & M_TORI_TB(w_recno).D0120 & "'"
                        MySQL_SQL += ",'" & M_TORI_TB(w_recno).D0130 & "'"
                        MySQL_SQL += ",'" & M_TORI_TB(w_recno).D0140 & "'"
                        MySQL_SQL += ")"
                        frm09IxneVikDB.ShowDialog()
                        If MySQL_REC(0) <> MySQL_OK Then Exit Sub
                    Next
                    chkUPLD6.Text = "完了"
                Catch ex As Exception
                    ERROR_MESSAGE("mod92MYSQL", "M_TORI_UPLORD", ex.Message)
                End Try
            End If
        End If
        '
        '------------------------------------------------------------
        'プリセットマスタのアップデート
        '------------------------------------------------------------
        If chkUPLD7.Checked = True Then
            SYS_UPLOAD_TBL = lblNAME7.Text           '更新テーブル名
            chkUPLD7.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()
            ' Once M_PSET_GETALL2 returns True, the rows inserted come from M_PSET2_TB up to
            ' M_PSET2_CNT, not through M_PRESET_UPLORD as in UPLORD_SYORI.
            If M_PSET_GETALL2() = True Then
                Try
                    MySQL_MODE = "delete"
                    MySQL_SQL = ""
                    MySQL_SQL += "DELETE FROM M_PSET"
                    MySQL_SQL += " WHERE chain =  " & txtCHAIN.Text
                    frm09IxneVikDB.ShowDialog()
                    If MySQL_REC(0) <> MySQL_OK Then Exit Sub

                    For w_recno As Integer = 0 To M_PSET2_CNT - 1
                        ' From this row on, each insert sets MySQL_MODE to "insert" before its
                        ' statement.
                        MySQL_MODE = "insert"
                        MySQL_SQL = ""
                        MySQL_SQL += "INSERT INTO M_PSET"
                        MySQL_SQL += "( chain, D0010, D0020, D0030, D0040, D0050, D0060, D0070, D0080"
                        MySQL_SQL += ") VALUES "
                        MySQL_SQL += "( " & txtCHAIN.Text
                        MySQL_SQL += ", " & M_PSET2_TB(w_recno).D0010
                        MySQL_SQL += ", " & M_PSET2_TB(w_recno).D0020
                        MySQL_SQL += ", " & M_PSET2_TB(w_recno).D0030
                        MySQL_SQL += ",'" & M_PSET2_TB(w_recno).D0040 & "'"
                        MySQL_SQL += ",'" & M_PSET2_TB(w_recno).D0050 & "'"
                        MySQL_SQL += ",'" & M_PSET2_TB(w_recno).D0060 & "'"
                        MySQL_SQL += ",'" & M_PSET2_TB(w_recno).D0070 & "'"
                        MySQL_SQL += ",'" & M_PSET2_TB(w_recno).D0080 & "'"
                        MySQL_SQL += ")"
                        frm09IxneVikDB.ShowDialog()
                        If MySQL_REC(0) <> MySQL_OK Then Exit Sub
                    Next
                    chkUPLD7.Text = "完了"
                Catch ex As Exception
                    ERROR_MESSAGE("mod92MYSQL", "M_RIYU_UPLORD", ex.Message)
                    ' An exception here marks the row 失敗 and ends the click, unlike the trade-type
                    ' and reason rows, which continue.
                    chkUPLD7.Text = "失敗"
                    Exit Sub
                End Try
            End If
            ' Reached both after a successful rebuild and when M_PSET_GETALL2 returns False, so
            ' both cases show 完了.
            chkUPLD7.Text = "完了"
        End If

        '
        '------------------------------------------------------------
        '理由マスタのアップロード
        '------------------------------------------------------------
        If chkUPLD8.Checked = True Then
            SYS_UPLOAD_TBL = lblNAME8.Text           '更新テーブル名
            chkUPLD8.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()
            If M_RIYU_GETALL("", "ALL", 0) = True Then
                Try
                    MySQL_MODE = "delete"
                    MySQL_SQL = ""
                    MySQL_SQL += "DELETE FROM M_RIYU"
                    MySQL_SQL += " WHERE chain =  " & txtCHAIN.Text
                    frm09IxneVikDB.ShowDialog()
                    If MySQL_REC(0) <> MySQL_OK Then Exit Sub

                    For w_recno As Integer = 0 To M_RIYU_CNT - 1
                        MySQL_MODE = "insert"
                        MySQL_SQL = ""
                        MySQL_SQL += "INSERT INTO M_RIYU"
                        MySQL_SQL += "( chain, D0010, D0020, D0030, D0040, D0050, D0060, D0070, D0080, D0090, D0100, D0110, D0120, D0130"
                        MySQL_SQL += ") VALUES "
                        MySQL_SQL += "( " & txtCHAIN.Text
                        ' Here D0010 is quoted while D0020 and D0120 are bare, unlike most other
                        ' tables in this routine, whose D0010 goes in bare.
                        MySQL_SQL += ",'" & M_RIYU_TB(w_recno).D0010 & "'"
                        MySQL_SQL += ", " & M_RIYU_TB(w_recno).D0020
                        MySQL_SQL += ",'" & M_RIYU_TB(w_recno).D0030 & "'"
                        MySQL_SQL += ",'" & M_RIYU_TB(w_recno).D0040 & "'"
                        MySQL_SQL += ",'" & M_RIYU_TB(w_recno).D0050 & "'"
                        MySQL_SQL += ",'" & M_RIYU_TB(w_recno).D0060 & "'"
                        MySQL_SQL += ",'" & M_RIYU_TB(w_recno).D0070 & "'"
                        MySQL_SQL += ",'" & M_RIYU_TB(w_recno).D0080 & "'"
                        MySQL_SQL += ",'" & M_RIYU_TB(w_recno).D0090 & "'"
                        MySQL_SQL += ",'" & M_RIYU_TB(w_recno).D0100 & "'"
                        MySQL_SQL += ",'" & M_RIYU_TB(w_recno).D0110 & "'"
                        MySQL_SQL += ", " & M_RIYU_TB(w_recno).D0120
                        MySQL_SQL += ",'" & M_RIYU_TB(w_recno).D0130 & "'"
                        MySQL_SQL += ")"
                        frm09IxneVikDB.ShowDialog()
                        If MySQL_REC(0) <> MySQL_OK Then Exit Sub
                    Next
                    chkUPLD8.Text = "完了"
                Catch ex As Exception
                    ' The error is reported and the click continues with the next row, leaving
                    ' this one at 処理中.
                    ERROR_MESSAGE("mod92MYSQL", "M_RIYU_UPLORD", ex.Message)
                End Try
            End If
        End If
        '
        '------------------------------------------------------------
        '店舗マスタのアップロード
        '------------------------------------------------------------
        If chkUPLD9.Checked = True Then
            SYS_UPLOAD_TBL = lblNAME9.Text           '更新テーブル名
            chkUPLD9.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()
            If M_TENP_GETALL("") = True Then
                Try
                    MySQL_MODE = "delete"
                    MySQL_SQL = ""
                    MySQL_SQL += "DELETE FROM M_TENP"
                    MySQL_SQL += " WHERE chain =  " & txtCHAIN.Text
                    frm09IxneVikDB.ShowDialog()
                    If MySQL_REC(0) <> MySQL_OK Then Exit Sub

                    ' Five record columns follow chain: D0010 appended bare, and D0020 to D0050
                    ' quoted.
                    For w_recno As Integer = 0 To M_TENP_CNT - 1
                        MySQL_MODE = "insert"
                        MySQL_SQL = ""
                        MySQL_SQL += "INSERT INTO M_TENP"
                        MySQL_SQL += "( chain, D0010, D0020, D0030, D0040, D0050"
                        MySQL_SQL += ") VALUES "
                        MySQL_SQL += "( " & txtCHAIN.Text
                        MySQL_SQL += ", " & M_TENP_TB(w_recno).D0010
                        MySQL_SQL += ",'" & M_TENP_TB(w_recno).D0020 & "'"
                        MySQL_SQL += ",'" & M_TENP_TB(w_recno).D0030 & "'"
                        MySQL_SQL += ",'" & M_TENP_TB(w_recno).D0040 & "'"
                        MySQL_SQL += ",'" & M_TENP_TB(w_recno).D0050 & "'"
                        MySQL_SQL += ")"
                        frm09IxneVikDB.ShowDialog()
                        If MySQL_REC(0) <> MySQL_OK Then Exit Sub
                    Next
                Catch ex As Exception
                    ERROR_MESSAGE("mod92MYSQL", "M_RIYU_UPLORD", ex.Message)
                    chkUPLD9.Text = "失敗"
                    Exit Sub
                End Try
            End If
            ' As with presets, 完了 is also shown after a False read from M_TENP_GETALL.
            chkUPLD9.Text = "完了"
        End If
        '
        '------------------------------------------------------------
        '仕入先マスタのアップロード
        '------------------------------------------------------------
        If chkUPLD10.Checked = True Then
            SYS_UPLOAD_TBL = lblNAME10.Text           '更新テーブル名
            chkUPLD10.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()
            If M_SIRE_GETALL() = True Then
                Try
                    MySQL_MODE = "delete"
                    MySQL_SQL = ""
                    MySQL_SQL += "DELETE FROM M_SIRE"
                    MySQL_SQL += " WHERE chain =  " & txtCHAIN.Text
                    frm09IxneVikDB.ShowDialog()
                    If MySQL_REC(0) <> MySQL_OK Then Exit Sub

                    For w_recno As Integer = 0 To M_SIRE_CNT - 1
                        MySQL_MODE = "insert"
                        MySQL_SQL = ""
                        MySQL_SQL += "INSERT INTO M_SIRE"
                        MySQL_SQL += "( chain, D0010, D0020, D0030, D0031, D0032, D0040, D0041, D0042"
                        MySQL_SQL += ") VALUES "
                        MySQL_SQL += "( " & txtCHAIN.Text
                        ' Every supplier column except D0020 is appended bare.
                        MySQL_SQL += ", " & M_SIRE_TB(w_recno).D0010
                        MySQL_SQL += ",'" & M_SIRE_TB(w_recno).D0020 & "'"
                        MySQL_SQL += ", " & M_SIRE_TB(w_recno).D0030
                        MySQL_SQL += ", " & M_SIRE_TB(w_recno).D0031
                        MySQL_SQL += ", " & M_SIRE_TB(w_recno).D0032
                        MySQL_SQL += ", " & M_SIRE_TB(w_recno).D0040
                        MySQL_SQL += ", " & M_SIRE_TB(w_recno).D0041
                        MySQL_SQL += ", " & M_SIRE_TB(w_recno).D0042
                        MySQL_SQL += ")"
                        frm09IxneVikDB.ShowDialog()
                        If MySQL_REC(0) <> MySQL_OK Then Exit Sub
                    Next
                Catch ex As Exception
                    ERROR_MESSAGE("mod92MYSQL", "M_RIYU_UPLORD", ex.Message)
                    chkUPLD10.Text = "失敗"
                    Exit Sub
                End Try
            End If
            chkUPLD10.Text = "完了"
        End If

        '
        '------------------------------------------------------------
        '仕訳マスタのアップロード(252)
        '------------------------------------------------------------
        If chkUPLD11.Checked = True Then
            SYS_UPLOAD_TBL = lblNAME11.Text           '更新テーブル名
            chkUPLD11.Text = "処理中"
            System.Windows.Forms.Application.DoEvents()
            ' The journal row is not rebuilt through SQL. It uses M_SIWAKE_UPLORD with the same
            ' stamp and status handling as UPLORD_SYORI, including 完了 after a False read.
            If M_SWAK_GETALL() = True Then
                'Webサーバーへのデータをアップロード
                If M_SIWAKE_UPLORD() = False Then
                    chkUPLD11.Text = "失敗"
                    Timer1.Enabled = False
                    Exit Sub
                End If
            End If
            lblPCDT11.Text = HIZUKE_HENSYU(SYS_UPLOAD_TIM)           'アップロード時間
            lblSVDT11.Text = HIZUKE_HENSYU(SYS_UPLOAD_TIM)           'サーバー最終更新日時
            chkUPLD11.Text = "完了"
        End If
        ' Timer1 is switched off here too, as at the end of the other runs.
        Timer1.Enabled = False
        Exit Sub
    End Sub

End Class
