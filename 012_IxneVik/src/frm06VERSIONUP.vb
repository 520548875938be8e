' Walks the user through downloading, unpacking and preparing a new program version, with the form
' itself acting as a small wizard. Next starts a one-shot timer, and its tick does the whole
' download, extract and database copy on the UI thread. The global SYS_VARSION_UP flag is set only
' when the update succeeds and the form closes. SYS_FORM_NAME is swapped on load and restored on
' closing so the caller's form name comes back.
Option Strict Off
Option Explicit On

Public Class frm06VERSIONUP

    ''' <summary>
    ''' Set to 0 on load and never read elsewhere in this form.
    ''' </summary>
    Private VERUP_PAGE As Integer

    ''' <summary>
    ''' ロード時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub frm06VERSIONUP_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        '倍率変更
        If Not SYS_BAI_RITSU = 1 Then
            '戻るボタン
            btnBACK.Image = Magnify(btnBACK.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            '進むボタン
            btnNEXT.Image = Magnify(btnNEXT.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            '終了ボタン
            btnEND.Image = Magnify(btnEND.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)

            'リサイズ
            resizeForm(frm00MAIN, Me, Height, Width)
        End If


        ' Keeps the previous active form name so ME_FormClosing can put it back, whichever button
        ' closes the form.
        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
        SYS_FORM_NAME = Me.Name

        If SYS_CompanyName = SYS_CompanyName_JALRAVIA Then
            lblProdact.Text = "KPOS UPDATE"
        End If

        lblMSG1.Text = SYS_ProductName & "の新しいプログラムが存在します。"
        VERUP_PAGE = 0
        Panel1.Visible = False
        btnFOCUS.Top = 500
        Me.ActiveControl = btnFOCUS

        ' In server mode outside development mode, the update starts immediately with no user
        ' click.
        If SYS_KAIHATSU_MODE = False Then
            If SYS_SERVER_MODE = True Then
                btnNEXT_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub frm06VERSIONUP_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyData
            'ESC
            Case Keys.Escape
                ' Escape means cancel while Back is shown, but after a successful update only End
                ' is visible, so it finishes instead.
                If btnBACK.Visible = True Then
                    Call btnBACK_Click(sender, e)
                ElseIf btnEND.Visible = True Then
                    Call btnEND_Click(sender, e)
                End If
            'F12（決定）
            Case Keys.F12
                ' F12 is ignored once Next is disabled, so a running or failed update cannot be
                ' started twice.
                If btnNEXT.Enabled = True AndAlso btnNEXT.Visible = True Then
                    Call btnNEXT_Click(sender, e)
                End If
        End Select
    End Sub

    Private Sub ME_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2

    End Sub

    Private Sub btnNEXT_Click(sender As Object, e As EventArgs) Handles btnNEXT.Click
        lblMSG1.Text = SYS_ProductName & "をアップデートしています。"
        lblMSG2.Visible = False
        lblProgressMSG.Text = ""
        Panel1.Visible = True
        btnBACK.Visible = False
        ' Disabling Next before the timer starts stops the update being triggered again while it
        ' runs.
        btnNEXT.Enabled = False

        ' The work is deferred to Timer1_Tick so this handler returns first and the progress panel
        ' can paint.
        Timer1.Enabled = True
    End Sub

    Private Sub btnBACK_Click(sender As Object, e As EventArgs) Handles btnBACK.Click
        Call TraceOut("◆アップデートを中止しました。", 0)
        Me.Close()

    End Sub

    ''' <summary>
    ''' タイマー処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Turning the timer off first makes the tick run exactly once per Next press.
        Timer1.Enabled = False
        ProgressBar1.Value = 0
        SYS_RSVR_KEIJO = 9
        Call RENKEI_FILE_WRITE()

        M_SYSF_TB(286).PARA2 = "0"

        ' Eleven passes, one second each, with the progress bar stepped after every pass. Work
        ' happens only on passes 0 (download), 5 (extract) and 8 (database copy); the rest only
        ' pause.
        For I As Integer = 0 To 10
            ' Lets the labels and progress bar repaint, since everything here blocks the UI
            ' thread.
            System.Windows.Forms.Application.DoEvents()

            Select Case I
                Case 0
                    '新しいシステムダウンロード
                    lblProgressMSG.Text = "新しいシステムをダウンロードしています。"
                    Dim C1 As New System.Net.WebClient
                    Try


                        Call TraceOut("UPDKBN:" & M_ONPOSUSR.UPDKBN, 0)
                        Call TraceOut("UPDATE MAIN SERVER DOWNLOAD", 0)
                        ' Each product tries a different server first: ＯＮレジ uses SYS_FTPSVR1 then
                        ' SYS_FTPSVR2, and ＫＰＯＳ uses them the other way round.
                        Select Case SYS_ProductName
                            Case "ＯＮレジ"
                                C1.DownloadFile(SYS_FTPSVR1 & "update/IxneVik" & M_ONPOSUSR.UPDKBN & "/" & SYS_VARUP_FILENAME, SYS_UPD_PATH & "\Down\" & SYS_VARUP_FILENAME)
                                C1.Dispose()
                            Case "ＫＰＯＳ"
                                C1.DownloadFile(SYS_FTPSVR2 & "update/KPOS" & M_ONPOSUSR.UPDKBN & "/" & SYS_VARUP_FILENAME, SYS_UPD_PATH & "\Down\" & SYS_VARUP_FILENAME)
                                C1.Dispose()
                        End Select
                        Call TraceOut("DOWNLOAD 完了", 0)

                    Catch ex As Exception
                        Call TraceOut(ex.Message, 0)
                        Call TraceOut("DOWNLOAD 失敗", 0)

                        Try

                            Call TraceOut("UPDATE SUB SERVER DOWNLOAD", 0)

                            Select Case SYS_ProductName
                                Case "ＯＮレジ"
                                    C1.DownloadFile(SYS_FTPSVR2 & "update/IxneVik" & M_ONPOSUSR.UPDKBN & "/" & SYS_VARUP_FILENAME, SYS_UPD_PATH & "\Down\" & SYS_VARUP_FILENAME)
                                    C1.Dispose()
                                Case "ＫＰＯＳ"
                                    C1.DownloadFile(SYS_FTPSVR1 & "update/KPOS" & M_ONPOSUSR.UPDKBN & "/" & SYS_VARUP_FILENAME, SYS_UPD_PATH & "\Down\" & SYS_VARUP_FILENAME)
                                    C1.Dispose()
                            End Select
                            Call TraceOut("DOWNLOAD 完了", 0)

                        Catch ex1 As Exception
                            ' Both servers failed, so the form shows the failure and lets Back
                            ' close it. Exit Sub skips the rest of the loop, so nothing is
                            ' extracted.
                            C1.Dispose()
                            Call TraceOut("◆ダウンロード失敗", 0)
                            btnBACK.Visible = True
                            lblMSG1.Text = SYS_ProductName & "のバージョンアップに失敗しました。"
                            lblMSG2.Text = "ファイアウォールの設定等を確認してください。"
                            lblMSG2.Visible = True
                            Panel1.Visible = False
                            btnBACK.Visible = True

                            btnNEXT.Enabled = False
                            btnBACK.Left = btnNEXT.Left

                            Exit Sub
                        End Try
                    End Try
                    Call TraceOut("◆ダウンロード完了", 0)

                Case 5
                    Try
                        '新しいシステムの解凍
                        lblProgressMSG.Text = "ダウンロードファイルを解凍しています。"

                        Dim strDOWN As String = SYS_SYS_PATH & "\UPD\Down"

                        ' ZipFile.ExtractToDirectory throws if a target file already exists, so
                        ' any folder left by an earlier run is removed first.
                        If System.IO.Directory.Exists(strDOWN & "\" & SYS_SYS_NAME) Then
                            System.IO.Directory.Delete((strDOWN & "\" & SYS_SYS_NAME), True)
                        End If
                        ' Entry names are decoded as Shift_JIS so Japanese file names in the
                        ' archive come out correctly.
                        System.IO.Compression.ZipFile.ExtractToDirectory(strDOWN & "\" & SYS_VARUP_FILENAME, strDOWN & "\" & SYS_SYS_NAME, System.Text.Encoding.GetEncoding("shift_jis"))
                        ' The archive is deleted only after extraction succeeds; if extraction
                        ' throws, it is left in place.
                        System.IO.File.Delete((strDOWN & "\" & SYS_VARUP_FILENAME))

                        Call TraceOut("◆ダウンロード解凍完了", 0)
                    Catch ex As Exception
                        Call ERROR_MESSAGE("frm06VERSIONUP", "Timer1", ex.Message)
                        lblMSG1.Text = SYS_ProductName & "のバージョンアップに失敗しました。"
                        Panel1.Visible = False
                        btnBACK.Visible = True
                        btnNEXT.Enabled = False
                        btnBACK.Left = btnNEXT.Left
                        Exit Sub
                    End Try

                Case 8
                    '新しいシステムへコピー
                    lblProgressMSG.Text = "データベースを移行しています。"

                    Dim strNEW_DB As String = SYS_SYS_PATH & "\UPD\Down\" & SYS_SYS_NAME & "\DB"
                    ' The current database is copied only when the new package has a DB folder.
                    ' Otherwise this step does nothing and raises no error.
                    If System.IO.Directory.Exists(strNEW_DB) Then

                        ' Overwrites the package's database with the live one, so existing data
                        ' goes into the new version.
                        System.IO.File.Copy(SYS_SYS_PATH & "\DB\" & SYS_SYS_NAME & ".accdb", strNEW_DB & "\" & SYS_SYS_NAME & ".accdb", True)
                        Call TraceOut("◆ＤＢコピー完了", 0)
                        Call TraceOut("◆ＤＢ移行完了", 0)

                    End If

            End Select

            System.Threading.Thread.Sleep(1000)

            ProgressBar1.PerformStep()
        Next

        ' In server mode there is no end screen: the flag is set and the form closes, leaving
        ' setup to run at the end of startup.
        If SYS_SERVER_MODE = True Then
            '起動の最後にバージョンアップのセットアップを行う
            SYS_VARSION_UP = True
            Me.Close()
            Exit Sub
        End If

        lblMSG1.Text = SYS_ProductName & "をバージョンアップしました。"
        lblMSG2.Text = "終了をクリックすると自動的に再起動します。" & vbCrLf & SYS_ProductName & "の画面を表示するまでしばらくお待ちください。"
        lblMSG2.Visible = True
        Panel1.Visible = False
        btnBACK.Visible = False
        ' End takes the place of Next, the only button left after success.
        btnEND.Top = btnNEXT.Top
        btnEND.Left = btnNEXT.Left

        btnNEXT.Visible = False
        btnEND.Visible = True

    End Sub

    Private Sub btnEND_Click(sender As Object, e As EventArgs) Handles btnEND.Click
        ' Tells the caller the update is ready to be applied; closing also restores SYS_FORM_NAME.
        SYS_VARSION_UP = True
        Me.Close()

    End Sub

End Class
