' Starts the main program named by the per-company settings, first bringing local files up to date
' when needed. On load it picks paths and names from the assembly's company name and stores them
' in the shared SYS_ globals. It then branches on the command-line text kept in SYS_PARA_KBN. With
' no argument it may sync the Bin, IMG and LGO files from a server folder named in a settings
' file, then launches the main program and ends. With an argument it hands the work to timSTART:
' "UPDATE" copies downloaded files over the install before the relaunch, and "REBOOT" only waits;
' in both cases the process ends after the launch.
Imports System.IO
Imports System.Text
Imports System.Threading
Imports Microsoft.VisualBasic.FileIO

Public Class frm00MAIN

    Private Sub frm00MAIN_Load(sender As Object, e As EventArgs) Handles Me.Load

        SYS_CompanyName = My.Application.Info.CompanyName

        ' If the company name matches neither constant, no SYS_ path or name is set here, and
        ' every path built below uses whatever those globals already held.
        Select Case SYS_CompanyName

            Case SYS_CompanyName_RENNORIO

                SYS_ProductName = "ＯＮレジ"
                SYS_SYS_PATH = "C:\IxneVik"
                SYS_SYS_NAME = "IxneVik"
                SYS_DBM_NAME = "IxneVik"
                PROGRAM_NAME = "ONRUPD"

                Label1.Text = "IxneVik START"

            Case SYS_CompanyName_JALRAVIA

                SYS_ProductName = "ＫＰＯＳ"
                SYS_SYS_PATH = "C:\KPOS"
                SYS_SYS_NAME = "KPOS"
                SYS_DBM_NAME = "KPOS"
                PROGRAM_NAME = "KPOSUPD"

                Label1.Text = "KPOS START"

        End Select

        ' Command() returns the whole argument string, so "UPDATE" or "REBOOT" must be passed as
        ' the only text; any other value reaches the Case Else in timSTART_Tick and only
        ' relaunches.
        SYS_PARA_KBN = Command()

        If SYS_PARA_KBN = "" Then
            lblSAIKIDOU.Text = "起動中"
            Label2.Text = SYS_ProductName & "を起動しています。"
        Else
            Label2.Text = SYS_ProductName & "を再起動しています。"
        End If

        Dim strPATH As String = My.Application.Info.DirectoryPath

        ' Default log folder under the local install; it is replaced by a server-side LOG folder
        ' when the server settings file is used.
        SYS_LOG_PATH = SYS_SYS_PATH & "\LOG"

        If SYS_PARA_KBN = "" Then

            Dim strEXE_FILE As String = Reflection.Assembly.GetExecutingAssembly.Location

            Dim svrSETTING_FILE As String = SYS_SYS_PATH & "\" & "DBM" & "\" & SYS_SYS_NAME & ".txt"
            Dim strSETTING_FILE As String = SYS_SYS_PATH & "\" & "DBM" & "\start.txt"

            ' The server sync runs only when the server settings file exists and start.txt does
            ' not, so creating start.txt forces a plain local start.
            If System.IO.File.Exists(svrSETTING_FILE) And Not System.IO.File.Exists(strSETTING_FILE) Then

                Dim objFILE As New StreamReader(SYS_SYS_PATH & "\" & "DBM" & "\" & SYS_SYS_NAME & ".txt", Encoding.GetEncoding("shift_jis"))

                Dim strALL As String = objFILE.ReadToEnd
                objFILE.Close()   'ファイルを閉じる

                ' The file is split on commas, and the third field (index 2) is the server path;
                ' for example "a,b,\\srv\share,d,e,f" gives \\srv\share. With fewer than six
                ' fields, the load stops with the failure label showing and launches nothing.
                Dim sBUFF() As String = strALL.Split(","c)

                If sBUFF.Length < 6 Then
                    lblSAIKIDOU.Text = "起動失敗2"
                    lblSAIKIDOU.BackColor = Color.Red
                    lblSAIKIDOU.ForeColor = Color.White
                    Return
                End If

                SYS_SVR_PATH = sBUFF(2)
                SYS_LOG_PATH = SYS_SVR_PATH & "\" & SYS_SYS_NAME & "\LOG"

                '-------------------------------------------------------------------------------
                ' サーバ、再起動時、処理
                '-------------------------------------------------------------------------------
                Dim I As Integer
                I = 0

                While True

                    If System.IO.Directory.Exists(SYS_SVR_PATH) Then
                        Exit While
                    ElseIf I >= 10 Then
                        Exit While
                    End If

                    I = I + 1

                    Thread.Sleep(5000)

                End While

                TraceOut("サーバー構成" & SYS_ProductName & "起動処理", 0, 0)
                TraceOut(strEXE_FILE, 0, 0)
                TraceOut(svrSETTING_FILE, 0, 0)

                ' On failure the form stays open showing the error label, and the main program is
                ' not started.
                If Not SERVER_LOCAL_COPY() Then
                    Return
                End If

                Thread.Sleep(2000)

            End If

            Dim strEXE As String = SYS_SYS_PATH & "\" & "Bin" & "\" & SYS_SYS_NAME & ".exe"
            Dim strBAT As String = SYS_SYS_PATH & "\" & "Bin" & "\" & SYS_SYS_NAME & ".bat"

            ' A batch file of the same name takes priority over the executable when it exists.
            If System.IO.File.Exists(strBAT) Then
                Process.Start(strBAT)
            Else
                Process.Start(strEXE)
            End If

            ' The End statement that follows terminates the process at once, so Load never
            ' completes and the form is not left running.
            TraceOut(SYS_ProductName & "起動", 0, 0)

            End

        Else

            TraceOut(SYS_PARA_KBN & ":" & SYS_SYS_PATH, 0, 0)
            ' Deferring to the timer lets the form appear with its restart message before the
            ' blocking copy work begins.
            timSTART.Enabled = True

        End If

    End Sub

    Private Sub timSTART_Tick(sender As Object, e As EventArgs) Handles timSTART.Tick

        ' Disabled first so the tick body runs only once.
        timSTART.Enabled = False

        Try

            Select Case SYS_PARA_KBN

                Case "UPDATE"

                    TraceOut("更新ファイル　上書き開始", 0, 0)

                    Dim strDOWNLOAD As String = SYS_SYS_PATH & "\" & "UPD\Down\" & SYS_SYS_NAME
                    Dim strSYSTEM As String = SYS_SYS_PATH & "\"

                    If System.IO.Directory.Exists(Path.Combine(strDOWNLOAD, "Bin")) Then

                        ' Only top-level files of the downloaded Bin are copied, overwriting local
                        ' ones, and the two updater executables are skipped as in
                        ' SERVER_LOCAL_COPY.
                        For Each strFILE In System.IO.Directory.GetFiles(Path.Combine(strDOWNLOAD, "Bin"))

                            If Not System.IO.Path.GetFileName(strFILE) = "ONRUPD2.exe" And
                               Not System.IO.Path.GetFileName(strFILE) = "KPOSUPD2.exe" Then

                                System.IO.File.Copy(strFILE, strSYSTEM & "Bin\" & System.IO.Path.GetFileName(strFILE), True)
                                TraceOut(strFILE, 0, 0)

                            End If

                        Next

                    End If

                    '------------------------------------------------------------------------------------
                    '　Laurel関連のファイルコピー
                    '------------------------------------------------------------------------------------
                    If System.IO.Directory.Exists("C:\Laurel") AndAlso System.IO.Directory.Exists(Path.Combine(strDOWNLOAD, "Laurel")) Then

                        ' This runs only when both the fixed folder on drive C and the matching
                        ' download subfolder exist; files go into its BIN subfolder, which is
                        ' created if missing.
                        If Not System.IO.Directory.Exists("C:\Laurel\BIN") Then
                            System.IO.Directory.CreateDirectory("C:\Laurel\BIN")
                        End If

                        Dim strLAUREL As String = "C:\Laurel\"

                        For Each strFILE In System.IO.Directory.GetFiles(Path.Combine(strDOWNLOAD, "Laurel"))

                            System.IO.File.Copy(strFILE, strLAUREL & "Bin\" & System.IO.Path.GetFileName(strFILE), True)
                            TraceOut(strFILE, 0, 0)

                        Next

                    End If

                    TraceOut("更新ファイル　上書き完了", 0, 0)

                    TraceOut("Version.txt→Version.old", 0, 0)

                    ' Keeps the downloaded version.txt as version.old, then deletes the whole
                    ' download folder for this system. Any exception in this branch, such as a
                    ' missing version.txt, jumps to the Catch, so the relaunch below is skipped.
                    System.IO.File.Copy(SYS_SYS_PATH & "\" & "UPD\Down\version.txt",
                                        SYS_SYS_PATH & "\" & "UPD\Down\version.old", True)

                    ' ダウンロードフォルダ削除
                    System.IO.Directory.Delete(SYS_SYS_PATH & "\" & "UPD\Down\" & SYS_SYS_NAME, True)

                    TraceOut("バージョンアップ完了", 0, 0)

                    ' Waits 5 seconds between finishing the update and relaunching.
                    Thread.Sleep(5000)

                    TraceOut(SYS_ProductName & "再起動", 0, 0)

                Case "REBOOT"

                    Thread.Sleep(5000)

                    TraceOut(SYS_ProductName & "再起動", 0, 0)

                ' Any other argument value falls through to the relaunch with no wait.
                Case Else

            End Select

            ' Same launch rule as in the load: the batch file is used when present, otherwise the
            ' executable.
            Dim strEXE As String = SYS_SYS_PATH & "\" & "Bin" & "\" & SYS_SYS_NAME & ".exe"
            Dim strBAT As String = SYS_SYS_PATH & "\" & "Bin" & "\" & SYS_SYS_NAME & ".bat"

            If System.IO.File.Exists(strBAT) Then
                Process.Start(strBAT)
            Else
                Process.Start(strEXE)
            End If

        Catch ex As Exception

            ' After the error is reported, the End below still terminates the process.
            ERROR_MESSAGE("timSTART_Tick", ex.Message)

        End Try

        End

    End Sub

    ''' <summary>
    ''' Creates the folder only when it is absent; Directory.CreateDirectory also makes any missing
    ''' parent folders.
    ''' </summary>
    Public Function CREATE_DIRECTORY(ByVal strDIRECTORY As String) As Boolean

        If Not Directory.Exists(strDIRECTORY) Then
            Directory.CreateDirectory(strDIRECTORY)
        End If

    End Function

    ''' <summary>
    ''' Copies new or newer files from the server's Bin, IMG and LGO folders into the matching local
    ''' folders. It returns True only when all three passes finish, and it may replace SYS_SVR_PATH
    ''' with a folder the user picks.
    ''' </summary>
    Private Function SERVER_LOCAL_COPY() As Boolean

        ' Starts as False and becomes True only at the very end, so every early Return and the
        ' Catch report failure.
        SERVER_LOCAL_COPY = False

        Try

            If Not System.IO.Directory.Exists(SYS_SVR_PATH) Then

                ' Fallback when the server folder cannot be reached: the picker starts at the
                ' current path. If the user cancels, the error text appears and btnCANCEL is shown
                ' so the form can be closed.
                Dim fbd As New FolderBrowserDialog

                'ダイアログのタイトルを指定する
                fbd.Description = "フォルダを指定してください。"

                'ルートフォルダを指定する
                fbd.RootFolder = Environment.SpecialFolder.Desktop

                'デフォルトでフォルダを選択する
                fbd.SelectedPath = SYS_SVR_PATH

                'ダイアログを表示する
                If fbd.ShowDialog(Me) = DialogResult.OK Then

                    SYS_SVR_PATH = fbd.SelectedPath

                Else

                    Label2.Text = "サーバのパス " & SYS_SVR_PATH & " が無効なため起動できません。"
                    lblSAIKIDOU.Text = "サーバパスエラー"
                    lblSAIKIDOU.BackColor = Color.Red
                    lblSAIKIDOU.ForeColor = Color.White
                    btnCANCEL.Visible = True
                    Return SERVER_LOCAL_COPY

                End If

            End If

            ' The chosen server folder must contain a subfolder named after SYS_SYS_NAME.
            If Not System.IO.Directory.Exists(SYS_SVR_PATH & "\" & SYS_SYS_NAME) Then
                lblSAIKIDOU.Text = SYS_ProductName & "フォルダエラー"
                lblSAIKIDOU.BackColor = Color.Red
                lblSAIKIDOU.ForeColor = Color.White

                Return SERVER_LOCAL_COPY
            End If

            If System.IO.Directory.Exists(SYS_SVR_PATH & "\" & SYS_SYS_NAME & "\Bin") Then

                ' The search is recursive, but each destination uses only the file name, so files
                ' from server subfolders all land directly in the local Bin folder.
                Dim strBIN_FILES() As String = System.IO.Directory.GetFiles(SYS_SVR_PATH & "\" & SYS_SYS_NAME & "\Bin", "*", IO.SearchOption.AllDirectories)

                For I = 0 To strBIN_FILES.Length - 1

                    Dim strFILE_NAME As String = System.IO.Path.GetFileName(strBIN_FILES(I))

                    If strFILE_NAME = "ONRUPD2.exe" Or strFILE_NAME = "KPOSUPD2.exe" Then

                        TraceOut(strFILE_NAME & " SKIP", 0, 0)

                    Else

                        ' A file missing locally is always copied. Each copy has its own Try, so
                        ' one failed Bin file is logged and the loop continues.
                        If Not System.IO.File.Exists(SYS_SYS_PATH & "\Bin\" & strFILE_NAME) Then

                            TraceOut(strFILE_NAME & " NEW", 0, 0)

                            Try

                                System.IO.File.Copy(strBIN_FILES(I),
                                                    SYS_SYS_PATH & "\" & "Bin" & "\" & strFILE_NAME, True)

                            Catch ex As Exception

                                TraceOut("COPY ERROR:" & strFILE_NAME, 0, 0)

                            End Try

                        Else

                            Dim dtm_SVR_WRITE_Date As DateTime = System.IO.File.GetLastWriteTime(strBIN_FILES(I))
                            Dim dtm_SYS_WRITE_Date As DateTime = System.IO.File.GetLastWriteTime(SYS_SYS_PATH & "\" & "Bin" & "\" & strFILE_NAME)

                            ' Copies only when the server file is strictly newer; for example,
                            ' server 10:05 against local 10:00 copies, while equal or older times
                            ' keep the local file.
                            If dtm_SVR_WRITE_Date > dtm_SYS_WRITE_Date Then

                                TraceOut(strFILE_NAME & " " & CType(dtm_SYS_WRITE_Date, String) & "→" & CType(dtm_SVR_WRITE_Date, String), 0, 0)

                                Try
                                    System.IO.File.Copy(strBIN_FILES(I),
                                                        SYS_SYS_PATH & "\" & "Bin" & "\" & strFILE_NAME, True)
                                Catch ex As Exception

                                    TraceOut("COPY ERROR:" & strFILE_NAME, 0, 0)

                                End Try

                            End If

                        End If

                    End If

                Next

            End If

            ' Same rule as Bin but without a per-file Try, so a failed copy (for example, when the
            ' local IMG folder is missing) goes to the outer Catch, returns False and skips LGO.
            If System.IO.Directory.Exists(SYS_SVR_PATH & "\" & SYS_SYS_NAME & "\IMG") Then

                Dim strIMG_FILES() As String = System.IO.Directory.GetFiles(SYS_SVR_PATH & "\" & SYS_SYS_NAME & "\IMG", "*", IO.SearchOption.AllDirectories)

                For I = 0 To strIMG_FILES.Length - 1

                    Dim strFILE_NAME As String = System.IO.Path.GetFileName(strIMG_FILES(I))

                    If Not System.IO.File.Exists(SYS_SYS_PATH & "\" & "IMG" & "\" & strFILE_NAME) Then

                        TraceOut(strFILE_NAME & " NEW", 0, 0)
                        System.IO.File.Copy(strIMG_FILES(I),
                                            SYS_SYS_PATH & "\" & "IMG" & "\" & strFILE_NAME, True)

                    Else

                        Dim dtm_SVR_WRITE_Date As DateTime = System.IO.File.GetLastWriteTime(strIMG_FILES(I))
                        Dim dtm_SYS_WRITE_Date As DateTime = System.IO.File.GetLastWriteTime(SYS_SYS_PATH & "\" & "IMG" & "\" & strFILE_NAME)

                        If dtm_SVR_WRITE_Date > dtm_SYS_WRITE_Date Then

                            TraceOut(strFILE_NAME & " " & CType(dtm_SYS_WRITE_Date, String) & "→" & CType(dtm_SVR_WRITE_Date, String), 0, 0)
                            System.IO.File.Copy(strIMG_FILES(I),
                                            SYS_SYS_PATH & "\" & "IMG" & "\" & strFILE_NAME, True)

                        End If

                    End If

                Next

            End If

            ' LGO uses the same new-or-newer rule as IMG, and any failed copy also ends the whole
            ' method.
            If System.IO.Directory.Exists(SYS_SVR_PATH & "\" & SYS_SYS_NAME & "\LGO") Then

                Dim strLGO_FILES() As String = System.IO.Directory.GetFiles(SYS_SVR_PATH & "\" & SYS_SYS_NAME & "\LGO", "*", IO.SearchOption.AllDirectories)

                For I = 0 To strLGO_FILES.Length - 1

                    Dim strFILE_NAME As String = System.IO.Path.GetFileName(strLGO_FILES(I))

                    If Not System.IO.File.Exists(SYS_SYS_PATH & "\" & "LGO" & "\" & strFILE_NAME) Then

                        TraceOut(strFILE_NAME & " NEW", 0, 0)
                        System.IO.File.Copy(strLGO_FILES(I),
                                            SYS_SYS_PATH & "\" & "LGO" & "\" & strFILE_NAME, True)

                    Else

                        Dim dtm_SVR_WRITE_Date As DateTime = System.IO.File.GetLastWriteTime(strLGO_FILES(I))
                        Dim dtm_SYS_WRITE_Date As DateTime = System.IO.File.GetLastWriteTime(SYS_SYS_PATH & "\" & "LGO" & "\" & strFILE_NAME)

                        If dtm_SVR_WRITE_Date > dtm_SYS_WRITE_Date Then

                            TraceOut(strFILE_NAME & " " & CType(dtm_SYS_WRITE_Date, String) & "→" & CType(dtm_SVR_WRITE_Date, String), 0, 0)
                            System.IO.File.Copy(strLGO_FILES(I),
                                            SYS_SYS_PATH & "\" & "LGO" & "\" & strFILE_NAME, True)

                        End If

                    End If

                Next

            End If


            ' Reached only after all three passes complete without an unhandled exception.
            SERVER_LOCAL_COPY = True

        Catch ex As Exception

            ' Reports the error and returns False, so the caller returns without launching.
            ERROR_MESSAGE("SERVER_LOCAL_COPY", ex.Message)

        End Try
        Exit Function

    End Function

    ''' <summary>
    ''' Lets the user close the form after a sync error has left it open.
    ''' </summary>
    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click

        Me.Close()

    End Sub

End Class
