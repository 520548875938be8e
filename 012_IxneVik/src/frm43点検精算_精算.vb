' Runs one register's end-of-day settlement. On load the form scales its button images, records
' itself as the current form name (restored on closing), calls D_UREG_UPD_SUBPOS(0), shows the
' parent/child panel, and reports the state of the register-opening record. The settle button, F12
' or keypad plus asks for confirmation first. It then stamps the settlement date, prints
' accounting reports and, on a parent machine only, runs store reports, daily records, stock data,
' journal data, old-data deletion, backup and upload, and finally closes with SYS_SEISAN_KEKKA set
' to KANRYO. State passes through module-level globals such as SYS_EDATE, SYS_POS_NO, SYS_KAISETSU
' and the D_UREG record buffer, so D_UREG_GET must fill the buffer before D_UREG_UPD writes it
' back.
Option Explicit On

Imports ADODB
Imports System.Drawing.Color

Imports System.Math
Imports System.Data.SqlClient
Imports System.Threading

Imports IxneVik.mod72MPOSDAT
Imports IxneVik.mod20COMMON

Public Class frm43点検精算_精算

    ' 精算
    Dim BLUE As System.Drawing.Color = System.Drawing.Color.LightSteelBlue

    Dim YELLOW As System.Drawing.Color = System.Drawing.Color.Yellow
    Dim WHITE As System.Drawing.Color = System.Drawing.Color.White

    ''' <summary>
    ''' Prepares the screen; any exception is reported through ERROR_MESSAGE and the form still
    ''' opens.
    ''' </summary>
    Private Sub frm43点検精算_精算_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try

            '-- 画面レイアウト変更
            If SYS_BAI_RITSU <> 1 Then
                ' Images and form size are rescaled only when the system scale factor differs from
                ' 1, so at scale 1 the designer layout is kept unchanged.
                btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                btnSEISAN.Image = Magnify(btnSEISAN.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                btnTERM.Image = Magnify(btnTERM.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                ' フォームリサイズ
                resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
            End If

            SYS_REGCHK_MODE = False

            ' バックアップ
            SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
            ' The caller's form name is kept in SYS_FORM_NAME_SAV2 so that ME_FormClosing can put
            ' it back however this form is closed.
            SYS_FORM_NAME = Me.Name

            ' Entry 70 is tested first, so when both settings are "1" the form is not kept on top;
            ' when neither is "1", TopMost keeps its designer value.
            If M_SYSF_TB(70).PARA2 = "1" Then
                ' 自動精算
                Me.TopMost = False

            ElseIf M_SYSF_TB(15).PARA1 = "1" Then
                ' 点検
                Me.TopMost = True

            End If

            ' 点検
            D_UREG_UPD_SUBPOS(0)

            ' The parent/child panel and the child-register button stay hidden unless parent/child
            ' mode is on with more than one POS.
            pnlOYAKO.Visible = False
            btnTERM.Visible = False

            If SVR_OYAKO_MODE Then
                If SVR_FUKUSU_POS > 1 Then
                    pnlOYAKO.Visible = True
                    lblREGNO.Text = SYS_POS_NO
                    ' Only a value of 0 counts as a child register; any other value shows the
                    ' parent label and the button that opens the child-register check.
                    If SYS_POS_OYA = 0 Then
                        lblOYAKO.Text = "子機"
                    Else
                        lblOYAKO.Text = "親機"
                        btnTERM.Visible = True
                    End If
                End If
            End If

            TraceOut("■■精算処理<開始>■■")
            ' SYS_EDATE is read as an eight-character yyyyMMdd string; characters 1-4, 5-6 and 7-8
            ' become year, month and day.
            lblEIGYOU.Text = Mid(SYS_EDATE, 1, 4) & "年" & Mid(SYS_EDATE, 5, 2) & "月" & Mid(SYS_EDATE, 7, 2) & "日"

            '-- ２点チェック
            lblSHIIRE_H.Visible = False
            lblSHIIRE.Visible = False

            ' D_UREG_GET fills the shared D_UREG buffer and returns True when a record exists; if
            ' it returns False, the label keeps its designer text.
            If D_UREG_GET(SYS_EDATE, SYS_POS_NO, SYS_KAISETSU) Then
                If D_UREG.D0030 = "" Then
                    ' レジ開設テーブル存在なし
                    lblARIDAKA.Text = "レジ開設無し"
                ElseIf D_UREG.D0105 = "" Then
                    ' 在高存在なし不一致 
                    lblARIDAKA.Text = "未登録"
                Else
                    lblARIDAKA.Text = "登録済"

                End If
            End If

            'レジコン稼働時処理（バックアップフォルダ確認）
            If System.IO.Directory.Exists(M_SYSF_TB(202).PARA1) = False Or
                System.IO.Directory.Exists(M_SYSF_TB(203).PARA1) = False Then
                TraceOut("バックアップフォルダの設定が不正です。")
            End If

            ' Passing an empty message clears the status line.
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "frm55SEISAN_Load", ex.Message)

        End Try

    End Sub
    ''' <summary>
    ''' Runs on every close, including the Me.Close calls in the cancel and settle handlers.
    ''' </summary>
    Private Sub ME_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub
    Private Sub frm43点検精算_精算_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Escape acts as cancel, F5 opens the child-register check, and F12 or keypad plus starts
        ' settlement. The KeyEventArgs is passed on as plain EventArgs.
        Select Case e.KeyData

            Case System.Windows.Forms.Keys.Escape
                ' 中止 クリア
                btnCANCEL_Click(sender, e)
            Case System.Windows.Forms.Keys.F5
                ' 営業指定 
                btnTERM_Click(sender, e)
            Case System.Windows.Forms.Keys.F12, System.Windows.Forms.Keys.Add
                ' ファンクションキー
                btnSEISAN_Click(sender, e)
            Case Else
        End Select

    End Sub
    ''' <summary>
    ''' Calls D_UREG_UPD_SUBPOS(1), the counterpart of the call with 0 made on load, and records
    ''' CANCEL as the outcome before closing.
    ''' </summary>
    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Try

            TraceOut("【中止】クリック")

            ' 点検
            D_UREG_UPD_SUBPOS(1)

            SYS_SEISAN_KEKKA = "CANCEL"
            ' 精算終了Exit処理へ
            Me.Close()

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "frm50SEISAN_A_btnCANCEL_Click", ex.Message)
        End Try

    End Sub

    Private Sub btnSEISAN_Click(sender As Object, e As EventArgs) Handles btnSEISAN.Click

        ' An empty After_KEKKA selects the plain success message at the end; otherwise its text is
        ' shown as a third message line.
        Dim After_KEKKA As String = ""

        Try

            TraceOut("【精算開始】クリック")
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

            ' 警告メッセージを表示
            frm92KAKUNIN_MSG1 = "営業日：" & Mid(SYS_EDATE, 1, 4) & "年" & Mid(SYS_EDATE, 5, 2) & "月" & Mid(SYS_EDATE, 7, 2) & "日　の精算を実行しますか？"
            frm92KAKUNIN_MSG2 = ""
            frm92KAKUNIN_MSG3 = ""

            TraceOut("■確認画面表示■")
            TraceOut(frm92KAKUNIN_MSG1)
            TraceOut(frm92KAKUNIN_MSG2)

            ' キーロック開放
            SPKBEEP(1)

            SYS_BLACKBACK_FORM = "frm92KAKUNIN"
            Dim BackDialog As New frm01BACKFORM
            BackDialog.ShowDialog()

            ' Only an answer of "NO" is treated as refusal; any other value left in
            ' frm92KAKUNIN_STS proceeds with settlement.
            If frm92KAKUNIN_STS = "NO" Then
                ' いいえ
                TraceOut("■いいえを選択")

                ' On refusal the buttons are shown again, using the same rule as AllEnabled(1).
                btnSEISAN.Visible = True
                btnCANCEL.Visible = True

                If SVR_OYAKO_MODE And SYS_POS_OYA = 1 Then
                    btnTERM.Visible = True
                End If

            Else
                ' はい
                TraceOut("■はいを選択")

                ' ボタン非表示
                AllEnabled(0)
                ' カーソルを砂時計
                Me.Cursor = Cursors.WaitCursor

                SYS_NSIPS_CHECK = 1

                ' メニュー本部連携
                If M_SYSF_TB(286).PARA2 = "1" Then

                    ' 親機
                    If SYS_SERVER_MODE Then
                        ' In server mode only POS 99 acting as parent writes the link file;
                        ' otherwise any parent does. The SYS_RSVR_ globals are set just before the
                        ' call, which takes no arguments. A False result does not stop settlement.
                        If SYS_POS_NO = 99 AndAlso SYS_POS_OYA = 1 Then
                            SYS_RSVR_KEIJO = 9
                            SYS_RSVR_EDATE = SYS_EDATE
                            SYS_RSVR_KAINO = SYS_KAISETSU
                            SYS_RSVR_POSNO = SYS_POS_NO
                            If RENKEI_FILE_WRITE() = False Then
                            End If

                        End If

                    Else
                        If SYS_POS_OYA = 1 Then
                            SYS_RSVR_KEIJO = 9
                            SYS_RSVR_EDATE = SYS_EDATE
                            SYS_RSVR_KAINO = SYS_KAISETSU
                            SYS_RSVR_POSNO = SYS_POS_NO
                            RENKEI_FILE_WRITE()

                        End If
                    End If

                End If

                ' 精算日付更新
                If D_UREG_GET(SYS_EDATE, SYS_POS_NO, SYS_KAISETSU) Then
                    ' The buffer loaded by D_UREG_GET is updated and saved first.
                    ' SEISAN_DATE_UPDATE(1) then stamps the date, time and staff into the same
                    ' buffer and saves it again.
                    D_UREG.D0010 = SYS_EDATE
                    D_UREG.D0025 = SYS_KAISETSU
                    D_UREG.D0150 = "0"       ' VOID件数
                    Call D_UREG_UPD()

                    ' On failure only the cancel button is left and the handler returns, so no
                    ' report, deletion or backup runs. If D_UREG_GET finds no record, this whole
                    ' block is skipped silently.
                    If SEISAN_DATE_UPDATE(1) = False Then
                        SPKBEEP(4)
                        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "精算日付更新に失敗しました。", True)
                        TraceOut("精算日付更新に失敗しました。")
                        AllEnabled(2)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If

                    TraceOut("精算日付更新")
                    lblKANRYO1.Visible = True
                    ' Sleep blocks the UI thread for one second so the completion label stays
                    ' visible.
                    System.Threading.Thread.Sleep(1000)

                End If


                ' The report period is the single business day, with both the from and to dates
                ' equal to SYS_EDATE.
                SYS_TENKEN_KUBUN = 2

                TENKEN_KIKAN_FROM = SYS_EDATE
                TENKEN_KIKAN_TO = TENKEN_KIKAN_FROM
                Dim BeforeKEKKA As String = ""

                ' Prints a report for the current register opening (TENKEN_KAISETSU) as slip type
                ' 2. The receipt number is recorded only when PRINTER_PRINT reports success, and
                ' the aggregation result is not checked.
                If M_SYSF_TB(3).PARA2 = "1" Then

                    TENKEN_KAISETSU = SYS_KAISETSU
                    If TENKEN_REPORT_SYUKEI_KAIKEI(BeforeKEKKA, TENKEN_KIKAN_FROM, TENKEN_KIKAN_TO,
                                                  SYS_POS_NO, TENKEN_KAISETSU) = False Then

                    End If

                    PRTHeaderData.DenpyouType = 2

                    SYS_RESNO = GET_RECEIPT_NO(1, False)
                    Call TENKEN_REPORT_KAIKEI()

                    If PRINTER_PRINT("8", "9", 0) Then
                        WRITE_RECEIPT_NO(1, "SAKUSEIPRT")
                    End If

                End If

                ' In parent/child mode with several POS units, a second report covering all
                ' openings is printed: the opening argument is empty, the slip type is 1 and the
                ' report number is 10. Both reports print when both conditions hold.
                If SVR_OYAKO_MODE AndAlso SVR_FUKUSU_POS > 1 Then

                    SYS_TENKEN_REPORT_NO = 10
                    SYS_TENKEN_REPORT_NAME = "レジ会計"
                    If TENKEN_REPORT_SYUKEI_KAIKEI(BeforeKEKKA, TENKEN_KIKAN_FROM, TENKEN_KIKAN_TO,
                                                  SYS_POS_NO, "") = False Then
                    End If

                    PRTHeaderData.DenpyouType = 1
                    SYS_RESNO = GET_RECEIPT_NO(1, False)
                    Call TENKEN_REPORT_KAIKEI()

                    If PRINTER_PRINT("8", "9", 0) Then
                        WRITE_RECEIPT_NO(1, "SAKUSEIPRT")
                    End If

                End If

                ' 親機の時処理実行
                If SYS_POS_OYA = 1 Then

                    ' Every step from here to the completion labels runs only on a parent
                    ' register; a child goes straight to setting KANRYO.
                    TraceOut("親レジのとき処理実行")

                    ' 店舗精算レポート印刷
                    TraceOut("店舗精算レポート印刷")
                    SEISAN_REPORT()

                    'レジ日報作成
                    D_REZEPT_INS(SYS_EDATE)
                    lblKANRYO2.Visible = True
                    ' DoEvents repaints the form so the new label appears before Sleep blocks the
                    ' thread.
                    System.Windows.Forms.Application.DoEvents()
                    System.Threading.Thread.Sleep(1000)

                    TraceOut("在庫データ作成")
                    '--------------------------------------------
                    '   在庫データ作成
                    '--------------------------------------------
                    Call ZAIKO_MEISAI_SAKUSEI("")


                    ' For each sales detail row of SYS_EDATE with D0030 below 88888 and D0270
                    ' above 0, the matching DM_RZPT row (joined on four keys) gets its own D0030
                    ' copied into D1280. Any exception is reported and settlement continues.
                    Try
                        Dim DB_SQL As String
                        DB_SQL = ""
                        DB_SQL += "SELECT"
                        DB_SQL += "  D_UMEI.D1000  AS S0020"
                        DB_SQL += ", D_UMEI.D1020  AS S0010"
                        DB_SQL += ", DM_RZPT.D0030 AS S0030"
                        DB_SQL += ", DM_RZPT.D1280 AS S1280"
                        DB_SQL += ", D_UMEI.D0270  AS S0180"
                        DB_SQL += "  FROM D_UMEI LEFT JOIN DM_RZPT"
                        DB_SQL += "   On (D_UMEI.D0270 = DM_RZPT.D0180)"
                        DB_SQL += "  And (D_UMEI.D1150 = DM_RZPT.D0030)"
                        DB_SQL += "  And (D_UMEI.D1000 = DM_RZPT.D0020)"
                        DB_SQL += "  And (D_UMEI.D1020 = DM_RZPT.D0010)"
                        DB_SQL += " WHERE D_UMEI.D0010 = '" & SYS_EDATE & "'"
                        DB_SQL += "   AND D_UMEI.D0030 <  88888"
                        DB_SQL += "   AND D_UMEI.D0270 >  0"
                        ' The shared RS_D_UMEI recordset is reused, and it is closed after the
                        ' loop.
                        RS_D_UMEI = MSTDB.Execute(DB_SQL)
                        With RS_D_UMEI
                            Do Until .EOF
                                If IsDBNull(.Fields("S0010").Value) Then
                                    ' A null S0010 becomes 0 and a null S0020 becomes an empty
                                    ' string before being used in the UPDATE.
                                    DM_RZPT.D0010 = 0
                                Else
                                    DM_RZPT.D0010 = .Fields("S0010").Value
                                End If
                                If IsDBNull(.Fields("S0020").Value) Then
                                    DM_RZPT.D0020 = ""
                                Else
                                    DM_RZPT.D0020 = .Fields("S0020").Value
                                End If
                                ' Because of the LEFT JOIN, a detail row with no matching DM_RZPT
                                ' row gives a null S0030, and no update is made for it.
                                If IsDBNull(.Fields("S0030").Value) Then
                                    DM_RZPT.D0030 = ""
                                Else
                                    DM_RZPT.D0030 = .Fields("S0030").Value
                                End If
                                ' The UPDATE matches on D0010, D0020, D0180 and D0030, so only the
                                ' joined DM_RZPT row gets the value.
                                If Not IsDBNull(.Fields("S0030").Value) Then
                                    DB_SQL = ""
                                    DB_SQL += "UPDATE DM_RZPT"
                                    ' Apostrophes are doubled because the values are built into
                                    ' the SQL text. S0180 is inserted unquoted as a number.
                                    DB_SQL += "   SET D1280 = '" & Replace(DM_RZPT.D0030, "'", "''") & "'"
                                    DB_SQL += " WHERE D0010 =  " & DM_RZPT.D0010
                                    DB_SQL += "   AND D0020 = '" & Replace(DM_RZPT.D0020, "'", "''") & "'"
                                    DB_SQL += "   AND D0180 =  " & .Fields("S0180").Value
                                    DB_SQL += "   AND D0030 = '" & Replace(DM_RZPT.D0030, "'", "''") & "'"

                                    MSTDB.Execute(DB_SQL)
                                End If
                                ' Without MoveNext the loop would never reach EOF.
                                .MoveNext()
                            Loop
                            .Close()
                        End With


                    Catch ex As Exception
                        ERROR_MESSAGE("", "D_TIDO_GETALL", ex.Message)
                    End Try

                    'レジ仕訳データ作成
                    If M_SYSF_TB(113).PARA4 = "1" Then
                        Try
                            TraceOut("■仕訳データ作成")
                            ' Journal data is built for the single day, then confirmed with the
                            ' date reformatted as yyyy/MM/dd. Both failures are only logged.
                            If NIPPOU_DATA_SAKUSEI(SYS_EDATE, SYS_EDATE) Then

                                If D_NIPO_INSALL(Mid(SYS_EDATE, 1, 4) & "/" & Mid(SYS_EDATE, 5, 2) & "/" & Mid(SYS_EDATE, 7, 2)) = False Then
                                    TraceOut("日次報告データの確定に失敗しました。")
                                End If
                            Else
                                TraceOut("日次報告データの作成に失敗しました。")
                            End If

                        Catch ex As Exception
                            TraceOut("仕訳データ作成エラー")

                        End Try
                    End If

                    Try
                        '--------------------------------------------
                        '   データ移動
                        '--------------------------------------------
                        TraceOut("■実績データ削除")
                        ' SEISAN_POS_DATDEL returns 0 only when an exception is thrown, so this
                        ' log line marks an error and not a skipped deletion.
                        If SEISAN_POS_DATDEL(SYS_EDATE) = 0 Then
                            TraceOut("ＤＢ実績データの削除に失敗しました。")

                        End If

                    Catch ex As Exception
                        TraceOut("ＤＢ実績データ削除エラー")

                    End Try

                    '--------------------------------------------
                    '   バックアップ
                    '--------------------------------------------
                    If SYS_DBM_TYPE <> SYS_DBM_SQLServer Then
                        Try
                            If DB_BACKUP() = False Then
                                TraceOut("ＤＢバックアップに失敗しました。")

                                ' ボタン表示
                                AllEnabled(2)
                                Call OPEN_MSTDB()
                            End If

                        Catch ex As Exception
                            TraceOut("ＤＢバックアップエラー")

                        End Try

                    End If

                    lblKANRYO3.Visible = True
                    System.Windows.Forms.Application.DoEvents()
                    System.Threading.Thread.Sleep(1000)

                    '--------------------------------------------
                    '   アップロード
                    '--------------------------------------------
                    If SYS_OFFLINE_MODE = False Then
                        If SYS_DBM_TYPE <> SYS_DBM_SQLServer Then
                            Try
                                ' Starts the upload executable from the Bin folder if it exists,
                                ' without waiting for it. Any exception is swallowed.
                                Dim FNAME As String = SYS_SYS_PATH & "\Bin\" & SYS_SYS_NAME & "up.exe"
                                If System.IO.File.Exists(FNAME) = True Then
                                    System.Diagnostics.Process.Start(FNAME, "")
                                End If
                            Catch ex As Exception

                            End Try

                        End If
                    End If

                    lblKANRYO4.Visible = True
                    System.Windows.Forms.Application.DoEvents()
                    System.Threading.Thread.Sleep(1000)

                End If
                ' 精算終了Exit処理へ
                SYS_SEISAN_KEKKA = "KANRYO"
                ' Code after Me.Close keeps running in this handler. With SYS_SEISAN_KEKKA just
                ' set to KANRYO, the non-empty branch below leaves only the cancel button shown.
                Me.Close()

                ' ボタン表示
                If SYS_SEISAN_KEKKA.Length = 0 Then
                    AllEnabled(1)
                Else
                    AllEnabled(2)
                End If

                ' カーソルを元に戻す
                Me.Cursor = Cursors.Default

                ' The final result dialog is shown through the same backing-form mechanism as the
                ' confirmation.
                If After_KEKKA = "" Then
                    ' sSEISAN_After_KEKKAが空と言うことは自動精算処理も無かった場合
                    TraceOut("精算処理が正常に終了しました。")

                    frm91KAKUNIN_TITLE = "確認"
                    frm91KAKUNIN_MSG1 = "精算処理が正常に終了しました。"
                    frm91KAKUNIN_MSG2 = ""
                    frm91KAKUNIN_MSG3 = ""
                Else
                    TraceOut("精算処理が終了しましたが、実行できなかった処理がありますので確認してください。")

                    frm91KAKUNIN_TITLE = "確認"
                    frm91KAKUNIN_MSG1 = "精算処理が終了しましたが、実行できなかった"
                    frm91KAKUNIN_MSG2 = "処理がありますので確認してください。"
                    frm91KAKUNIN_MSG3 = "※" & After_KEKKA
                End If


                ' キーロック開放
                SPKBEEP(1)
                SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                Dim BackDialog9 As New frm01BACKFORM
                BackDialog9.ShowDialog()

            End If

        Catch ex As Exception
            ' Any exception not caught by an inner block ends the handler here, and the error is
            ' reported.
            ERROR_MESSAGE(Me.Name, "Timer1_Tick", ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Works on the D_UREG buffer as last loaded, so the caller must run D_UREG_GET first. iniType
    ''' 0 clears the date, time and staff fields. Any other value stamps the current date
    ''' (yyyyMMdd), the time (HHmmss) and the SYS_TANTOU staff code. Returns True only when
    ''' D_UREG_UPD succeeds.
    ''' </summary>
    Public Function SEISAN_DATE_UPDATE(iniType As Integer) As Boolean

        SEISAN_DATE_UPDATE = False
        Try
            If iniType = 0 Then
                ' 初期化
                D_UREG.D0070 = ""
                D_UREG.D0080 = ""
                D_UREG.D0090 = 0
            Else
                D_UREG.D0070 = Format(Now, "yyyyMMdd")
                D_UREG.D0080 = Format(Now, "HHmmss")
                D_UREG.D0090 = SYS_TANTOU.D0010
            End If

            If D_UREG_UPD() = False Then
                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "精算日付の更新に失敗しました。", True)
                Exit Function
            End If

            SEISAN_DATE_UPDATE = True
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "SEISAN_DATE_UPDATE", ex.Message)
        End Try

        Exit Function
    End Function

    ''' <summary>
    ''' Calls REPORT_INJIFLAG_SYUTOKU first, then REPORT_ALL_PRINT with the R_ values. Settings 148
    ''' and 149 each open the monthly report form modally in auto-print mode with a different
    ''' SYS_PRINT_MODE. SYS_TENKEN_KAKUNIN is reset on both the success and the exception path, and
    ''' the function returns True only if nothing threw.
    ''' </summary>
    Private Function SEISAN_REPORT() As Boolean

        ' 精算モードの場合

        SEISAN_REPORT = False

        Try
            REPORT_INJIFLAG_SYUTOKU()
            REPORT_ALL_PRINT(R_TENPO, R_BUMON, R_PLU, R_JIKAN, R_WARI, R_POINT, R_JRNL)

            ' 日計精算確認後処理 ->  売上日計表集計
            ' 売上日計表(A4)
            If M_SYSF_TB(148).PARA1 = "1" Then
                SYS_PRINT_MODE = "レジ日計表（A4版）"
                SYS_PRINT_AUTO = True
                Dim frm As New frm58月間実績帳票
                frm.ShowDialog()
            End If

            '   会計明細
            If M_SYSF_TB(149).PARA1 = "1" Then
                SYS_PRINT_MODE = "店舗会計明細"
                SYS_PRINT_AUTO = True
                Dim frm As New frm58月間実績帳票
                frm.ShowDialog()
            End If


            SYS_TENKEN_KAKUNIN = 0
            SEISAN_REPORT = True

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "SEISAN_REPORT", ex.Message)
            SYS_TENKEN_KAKUNIN = 0
        End Try

        Exit Function
    End Function
    ''' <summary>
    ''' Deletes history older than a cutoff. The cutoff is the business day iEDay (yyyyMMdd) moved
    ''' back by the year count in setting 202 PARA3, or 2 if that is empty or not numeric, with the
    ''' day forced to 01. For example, with the default, a day in month M of year Y gives a cutoff
    ''' of year Y-2, month M, day 01.
    ''' </summary>
    Function SEISAN_POS_DATDEL(ByVal iEDay As String) As Integer

        SEISAN_POS_DATDEL = 0
        Dim DB_SQL As String
        Dim iETIME As String
        Dim iRTIME As String

        Try
            Dim DT1 As Date = iEDay.Substring(0, 4) & "/" & iEDay.Substring(4, 2) & "/" & iEDay.Substring(6, 2)
            Dim NO_DATA As Boolean = False

            ' When setting 200 PARA1 is empty, nothing is deleted, but the function still returns
            ' -1, the same as success.
            If M_SYSF_TB(200).PARA1.Length = 0 Then
                SEISAN_POS_DATDEL = -1
                Exit Function
            End If
            Dim Min_MMkaisu As Integer = 2

            If M_SYSF_TB(202).PARA3.Length <> 0 And IsNumeric(M_SYSF_TB(202).PARA3) Then
                Min_MMkaisu = M_SYSF_TB(202).PARA3
            End If

            iETIME = DateAdd(DateInterval.Year, Min_MMkaisu * (-1), DT1).ToString("yyyyMMdd")

            ' 営業日の範囲指定
            iETIME = Mid(iETIME, 1, 6) & "01"
            If 1 = 1 Then
                TraceOut("削除条件    営業日 < " & iETIME)
            End If
            ' Each table is trimmed on its own date column. D_URIF and D_UMEI are also trimmed on
            ' non-empty D1030 values, D_SIPS uses D2080, and DM_RZPT rows go only where D1080 is
            ' 0.
            MSTDB.Execute(" DELETE FROM D_URIF  WHERE D0010 < " & GetDat_MkSql(iETIME, 1))
            MSTDB.Execute(" DELETE FROM D_URIF  WHERE D1030 < " & GetDat_MkSql(iETIME, 1) & " AND D1030 <> ''")
            MSTDB.Execute(" DELETE FROM D_UMEI  WHERE D0010 < " & GetDat_MkSql(iETIME, 1))
            MSTDB.Execute(" DELETE FROM D_UMEI  WHERE D1030 < " & GetDat_MkSql(iETIME, 1) & " AND D1030 <> ''")
            MSTDB.Execute(" DELETE FROM D_KAIG  WHERE D0010 < " & GetDat_MkSql(iETIME, 1))
            MSTDB.Execute(" DELETE FROM D_KAKE  WHERE D0010 < " & GetDat_MkSql(iETIME, 1))
            MSTDB.Execute(" DELETE FROM D_UMX2  WHERE D0010 < " & GetDat_MkSql(iETIME, 1))
            MSTDB.Execute(" DELETE FROM D_UTRI  WHERE D0010 < " & GetDat_MkSql(iETIME, 1))
            MSTDB.Execute(" DELETE FROM D_UNEB  WHERE D0010 < " & GetDat_MkSql(iETIME, 1))
            MSTDB.Execute(" DELETE FROM D_UPNT  WHERE D0010 < " & GetDat_MkSql(iETIME, 1))
            MSTDB.Execute(" DELETE FROM D_UCRE  WHERE D0010 < " & GetDat_MkSql(iETIME, 1))
            MSTDB.Execute(" DELETE FROM D_FSEI  WHERE D0010 < " & GetDat_MkSql(iETIME, 1))
            MSTDB.Execute(" DELETE FROM D_UREG  WHERE D0010 < " & GetDat_MkSql(iETIME, 1))
            MSTDB.Execute(" DELETE FROM D_SIPS  WHERE D2080 < " & GetDat_MkSql(iETIME, 1))

            MSTDB.Execute(" DELETE FROM DM_RZPT WHERE D0060 < " & GetDat_MkSql(iETIME, 1) & " AND D1080 = 0")

            ' 日報データ
            iRTIME = DateAdd(DateInterval.Day, -7, Now).ToString(" yyyyMMdd")
            MSTDB.Execute(" DELETE FROM D_REPR  WHERE D0010 < " & GetDat_MkSql(iRTIME, 1))


            ' The cutoff is saved into setting 282 PARA3. It is copied into the one-row work table
            ' W_SYSF_TB, with W_SYSF_CNT set to 1, and written with M_SYSF_UPD.
            M_SYSF_TB(282).PARA3 = iETIME
            W_SYSF_TB(0) = M_SYSF_TB(282)

            W_SYSF_CNT = 1        '件数をセット
            Call M_SYSF_UPD(0)
            SEISAN_POS_DATDEL = -1


        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, " SEISAN_POS_DATDEL", ex.Message)

        End Try


    End Function

    ''' <summary>
    ''' Mode 0 hides all three buttons. Mode 1 shows cancel and settle, plus the child-register
    ''' button only on a parent in parent/child mode. Mode 2 shows only cancel, moved to the settle
    ''' button's position. Other values change nothing. DoEvents runs before and after so the change
    ''' is painted, focus moves to cancel when it is visible, and exceptions are ignored.
    ''' </summary>
    Private Sub AllEnabled(ByVal iMode As Integer)

        Try
            My.Application.DoEvents()
            Select Case iMode
                Case 0
                    btnCANCEL.Visible = False
                    btnSEISAN.Visible = False
                    btnTERM.Visible = False

                Case 1
                    btnCANCEL.Visible = True
                    btnSEISAN.Visible = True
                    If SVR_OYAKO_MODE And SYS_POS_OYA = 1 Then
                        btnTERM.Visible = True
                    End If

                Case 2
                    btnCANCEL.Visible = True
                    btnCANCEL.Left = btnSEISAN.Left
                    btnSEISAN.Visible = False
                    btnTERM.Visible = False

            End Select

            My.Application.DoEvents()

            If btnCANCEL.Visible Then
                btnCANCEL.Focus()
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click

        ' Opens help document H02_04.pdf, using the form title as its heading.
        HELP_GAMEN(Me.lblTITLE.Text, "H02_04.pdf")

    End Sub

    ''' <summary>
    ''' Shows the child-register check dialog through the backing form. F5 calls this handler
    ''' directly, whether or not btnTERM is visible.
    ''' </summary>
    Private Sub btnTERM_Click(sender As Object, e As EventArgs) Handles btnTERM.Click
        SYS_BLACKBACK_FORM = "frm43点検精算_子レジ確認"
        Dim BackDialog As New frm01BACKFORM
        BackDialog.ShowDialog()

    End Sub

    Private Sub Label13_Click(sender As Object, e As EventArgs)

    End Sub
End Class
