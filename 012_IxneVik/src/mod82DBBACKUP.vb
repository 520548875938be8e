''' <summary>
''' Backs up the master database and the electronic journal files, then reopens the database. It
''' closes the database first. For type "mdb" it compacts the file into a temporary file and swaps
''' it in. It then copies the file into an upload folder, zips that folder, and copies it again to a
''' date-stamped backup, keeping the last ten. Journal .ejf files are copied with xcopy, and
''' journals whose name stamp is more than seven years old are deleted. It returns True only if no
''' exception escapes the inner handlers and OPEN_MSTDB succeeds; the outer Catch does not reopen
''' the database.
''' </summary>
Module mod82DBBACKUP
    Function DB_BACKUP() As Boolean
        Dim blnRtn = False
        Try
            'マスターのクローズ
            CLOSE_MSTDB()
            'DB圧縮
            If SYS_DBM_TYPE = "mdb" Then
                ' Any exception from creating the JetEngine object is swallowed here, and the
                ' backup continues with the uncompacted file.
                Try
                    Dim objJOx As New JRO.JetEngine
                    TraceOut("ＤＢの修復／最適化開始", 0)
                    '旧ＤＢの圧縮
                    Try
                        ' The original file is deleted only after CompactDatabase returns, and the
                        ' compacted temporary file then takes its name. If any of these steps
                        ' fails, a leftover temporary file is removed.
                        objJOx.CompactDatabase(MSTDB_CONNECT, MSTDB_TEMP_CONNECT)
                        System.IO.File.Delete(MSTDB_FILE)
                        System.IO.File.Move(MSTDB_TEMP_FILE, MSTDB_FILE)
                        TraceOut("ＤＢの修復／最適化終了", 0)
                    Catch ex As Exception
                        If System.IO.File.Exists(MSTDB_TEMP_FILE) Then
                            System.IO.File.Delete(MSTDB_TEMP_FILE)
                        End If
                        TraceOut("ＤＢの修復／最適化失敗( " & ex.Message & ")", 0)
                    End Try
                Catch ex As Exception
                End Try
            End If
            ' Staging is best-effort: any error while creating folders, copying or zipping is
            ' swallowed. The old zip is deleted first because ZipFile.CreateFromDirectory throws
            ' IOException when the destination already exists. Passing False for
            ' includeBaseDirectory puts the file at the zip root, with entry names encoded as
            ' Shift_JIS.
            Try
                If Not System.IO.Directory.Exists(SYS_UPL_PATH) Then
                    System.IO.Directory.CreateDirectory(SYS_UPL_PATH)
                End If
                If Not System.IO.Directory.Exists(SYS_UPL_PATH & "\" & SYS_DBM_NAME) Then
                    System.IO.Directory.CreateDirectory(SYS_UPL_PATH & "\" & SYS_DBM_NAME)
                End If
                System.IO.File.Copy(SVR_DBM_PATH & "\" & SYS_DBM_NAME & "." & SYS_DBM_TYPE, SYS_UPL_PATH & "\" & SYS_DBM_NAME & "\" & SYS_DBM_NAME & "." & SYS_DBM_TYPE, True)
                TraceOut("COPY " & SVR_DBM_PATH & "\" & SYS_DBM_NAME & "." & SYS_DBM_TYPE & " → " & SYS_UPL_PATH & "\" & SYS_DBM_NAME & "\" & SYS_DBM_NAME & "." & SYS_DBM_TYPE, 0)
                If System.IO.File.Exists(SYS_UPL_PATH & "\" & SYS_DBM_NAME & ".zip") Then 'コメントアウトしてもok
                    System.IO.File.Delete(SYS_UPL_PATH & "\" & SYS_DBM_NAME & ".zip")
                End If
                System.IO.Compression.ZipFile.CreateFromDirectory(SYS_UPL_PATH & "\" & SYS_DBM_NAME, SYS_UPL_PATH & "\" & SYS_DBM_NAME & ".zip", System.IO.Compression.CompressionLevel.Optimal, False, System.Text.Encoding.GetEncoding("shift_jis"))
            Catch ex As Exception
            End Try

            Dim BakPath As String
            '圧縮ＤＢバックアップ
            TraceOut("ＤＢのバックアップ", 0)
            SYS_BACKUP_PATH = M_SYSF_TB(202).PARA1
            ' If the configured folder is missing, the code falls back to SVR_SYS_PATH\BUP\DB,
            ' creating each level.
            If Not System.IO.Directory.Exists(SYS_BACKUP_PATH) Then
                TraceOut("ＤＢ保存フォルダの設定が正しくありません。（" & SYS_BACKUP_PATH & "）", 0)
                SYS_BACKUP_PATH = SVR_SYS_PATH & "\BUP"
                If Not System.IO.Directory.Exists(SYS_BACKUP_PATH) Then
                    System.IO.Directory.CreateDirectory(SYS_BACKUP_PATH)
                End If
                SYS_BACKUP_PATH = SYS_BACKUP_PATH & "\DB"
                If Not System.IO.Directory.Exists(SYS_BACKUP_PATH) Then
                    System.IO.Directory.CreateDirectory(SYS_BACKUP_PATH)
                End If
            End If
            ' One backup file per day: a second run on the same day overwrites that day's copy,
            ' because Copy is called with overwrite True.
            SYS_BACKUP_FILE = (SYS_DBM_NAME & "_" & Format(Now, "yyyyMMdd") & "." & SYS_DBM_TYPE)
            BakPath = SYS_BACKUP_PATH & "\" & SYS_BACKUP_FILE
            System.IO.File.Copy(SVR_DBM_PATH & "\" & SYS_DBM_NAME & "." & SYS_DBM_TYPE, BakPath, True)
            TraceOut("ＤＢのバックアップ===>" & BakPath, 0)
            '１０世代管理
            Dim lineAry1() As String = System.IO.Directory.GetFiles(SYS_BACKUP_PATH, "ixnevik*", System.IO.SearchOption.AllDirectories)
            If lineAry1.Length > 10 Then
                For i As Integer = 0 To lineAry1.Length - 11
                    System.IO.File.Delete(lineAry1(i))
                Next
            End If

            '電子ジャーナルバックアップ (コピーのみ)
            TraceOut("電子ジャーナルのバックアップ", 0)
            SYS_BACKUP_PATH = M_SYSF_TB(203).PARA1
            If Not System.IO.Directory.Exists(SYS_BACKUP_PATH) Then
                TraceOut("電子ジャーナル保存フォルダの設定が正しくありません。（" & SYS_BACKUP_PATH & "）", 0)
                ' Unlike the database branch, the fallback appends \JNL to the missing path
                ' itself. CreateDirectory then creates every missing level of that path.
                SYS_BACKUP_PATH = SYS_BACKUP_PATH & "\JNL"
                If Not System.IO.Directory.Exists(SYS_BACKUP_PATH) Then
                    System.IO.Directory.CreateDirectory(SYS_BACKUP_PATH)
                End If
            End If

            ' /D copies only files newer than the existing destination copies, /Y suppresses
            ' overwrite prompts, /C continues after errors and /I treats the destination as a
            ' folder. The output is read to the end before WaitForExit so that a full output pipe
            ' cannot stall cmd.
            Dim p As System.Diagnostics.Process = System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo() With {.FileName = System.Environment.GetEnvironmentVariable("ComSpec"),
                                                                                             .RedirectStandardInput = True,
                                                                                             .RedirectStandardOutput = True,
                                                                                             .UseShellExecute = False,
                                                                                             .CreateNoWindow = True,
                                                                                             .Arguments = "/c xcopy /d /Y /C /I """ & SYS_JNL_PATH & "\*.ejf"" """ & SYS_BACKUP_PATH & """"})
            Console.WriteLine(p.StandardOutput.ReadToEnd())
            p.WaitForExit()
            Dim YYYYMMDD As String
            YYYYMMDD = Format(DateAdd(DateInterval.Year, -7, Now), "yyyyMMdd")
            Dim Files() As String = System.IO.Directory.GetFiles(SYS_JNL_PATH, "*.ejf", System.IO.SearchOption.TopDirectoryOnly)
            For i As Integer = 0 To Files.Length - 1
                ' Right(...,14) followed by Left(...,8) takes the eight characters before the last
                ' six of the path. This matches a name ending in a yyyyMMdd stamp, two more
                ' characters and ".ejf", and these fixed-width digit strings compare correctly as
                ' text. The loop stops at the first file not older than the cutoff and relies on
                ' GetFiles listing names in ascending stamp order.
                If Left(Right(Files(i), 14), 8) >= YYYYMMDD Then
                    Exit For
                End If
                System.IO.File.Delete(Files(i))
            Next

            Dim process2 As New System.Diagnostics.Process
            ' Reuses Process p with new StartInfo and starts it again. /s includes subfolders, /h
            ' includes hidden and system files, /r overwrites read-only files, and /d and /y act
            ' as above.
            With p
                .StartInfo.FileName = Environment.GetEnvironmentVariable("ComSpec")
                .StartInfo.UseShellExecute = False
                .StartInfo.RedirectStandardOutput = True
                .StartInfo.RedirectStandardInput = False
                .StartInfo.CreateNoWindow = True
                .StartInfo.Arguments = "xcopy """ & SYS_JNL_PATH & "\*.ejf"" """ & SYS_BACKUP_PATH & """ /s /h /r /d /y"
                .Start()
            End With

            'xcopy /s
            'と書けば、サブディレクトリ下のファイルも対象となります。
            'filterというディレクトリの下にサブディレクトリが存在する
            'ときは、そのサブディレクトリを対象とする時に指定します。
            'xcopy /s *.* c:\Temp\Test1\Test2 D:\filter
            '以上を実行すれば、*.*ファイルをTestという名前のディレクトリにコピーできます。
            'ただし、"/s"と指定したときにはサブディレクトリも含めてコピーの対象とします。
            Dim results As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            p.Close()

            Console.WriteLine(results)

            'DB再オープン
            If Not OPEN_MSTDB() Then
                Exit Function
            End If
            blnRtn = True
        Catch ex As Exception
            ' Any exception that escapes is reported through ERROR_MESSAGE, and the function
            ' returns False.
            ERROR_MESSAGE("", "DB_BACKUP", ex.Message)
        End Try

        Return blnRtn
    End Function
End Module
