' Rebuilds detail rows and updates detail flags in D_UMEI, and writes marker files for other
' terminals, all through module-level state. D_UMEX_YOUKIDAI_SAKUSEI reads W_UMEI_TB and
' W_UMEI_COUNT and turns each row into one to three W_UME2_TB rows, taking D1180, D1190 and D1220
' from the matching D_UMEI row whose D0030 is 88888. It then sets W_UME2_COUNT, and M_SYSF_TB
' entries 251 and 286 choose how each amount is split. UMEI_MISYU_KOUSIN resets and then
' recomputes D1160 and D1170 in D_UMEI for one D1000 and D1020 pair. SIPSUP_ENTRY creates this
' terminal's entry file under SVR_DBM_PATH, and SIPSUP_WRIGHT turns the entry files of other
' terminals into sipsup files.
Partial Module mod10売上計上
    '**********************************************************
    '*
    '* 機能　W_UMEI_TBから端数調整明細を加えたW_UME2_TBを作成します
    '*
    '**********************************************************
    Public Sub D_UMEX_YOUKIDAI_SAKUSEI()

        Try
            Dim W_SQL As String
            Dim RS_UMEI As ADODB.Recordset
            Dim ci As Integer
            Dim j As Integer
            Dim l As Integer
            Dim n As Integer

            ' j is the write index into W_UME2_TB. It can move ahead of i because one input row
            ' may add up to two extra rows.
            j = 0

            For i = 0 To W_UMEI_COUNT - 1
                ' ci, n and l are reset for each input row. n holds the front amount split off and
                ' l the back amount, and ci marks that at least one split happened.
                ci = 0
                n = 0
                l = 0

                ' On the first pass this ReDim cuts W_UME2_TB down to one element, so the table is
                ' rebuilt from index 0. When W_UMEI_COUNT is 0 the array is left as it was and
                ' W_UME2_COUNT becomes 0.
                ReDim Preserve W_UME2_TB(j)
                W_UME2_TB(j) = W_UMEI_TB(i)

                ' D1220 starts out as D0050. It stays that way when no 88888 row is found and the
                ' later branches do not overwrite it.
                W_UME2_TB(j).D1220 = W_UME2_TB(j).D0050

                ' A row with an empty D1000 gets no lookup and no split and is written out as a
                ' single row with both amounts zeroed.
                If W_UME2_TB(j).D1000 = "" Then
                    W_UME2_TB(j).D1180 = 0
                    W_UME2_TB(j).D1190 = 0
                    j = j + 1
                Else

                    ' Only rows whose own D0030 is not 88888 are reloaded. A row that is itself
                    ' 88888 keeps its own D1180 and D1190.
                    If W_UME2_TB(j).D0030 <> 88888 Then
                        TraceOut("再計算前 D1180=" & W_UME2_TB(j).D1180 & " D1190=" & W_UME2_TB(j).D1190, 0)
                        ' The amounts are zeroed before the lookup, so a row with no matching
                        ' D_UMEI row goes on with zero in both.
                        W_UME2_TB(j).D1180 = 0
                        W_UME2_TB(j).D1190 = 0

                        W_SQL = ""
                        W_SQL = W_SQL & "SELECT * FROM D_UMEI"
                        W_SQL = W_SQL & " WHERE D0020 =  1"
                        W_SQL = W_SQL & "   AND D0030 =  88888"
                        ' Doubling the single quotes keeps a quote inside D1000 within the SQL
                        ' literal.
                        W_SQL = W_SQL & "   AND D1000 = '" & Replace(W_UME2_TB(j).D1000, "'", "''") & "'"
                        W_SQL = W_SQL & "   AND D1020 =  " & W_UME2_TB(j).D1020
                        W_SQL = W_SQL & "   AND D1090 = '0'"
                        ' This query goes through MSTDB2, while UMEI_MISYU_KOUSIN uses MSTDB. Only
                        ' the first returned row is read.
                        RS_UMEI = MSTDB2.Execute(W_SQL)
                        With RS_UMEI
                            If Not .EOF Then
                                If IsDBNull(.Fields("D0050").Value) = True Then
                                    W_UME2_TB(j).D1220 = 0
                                Else
                                    W_UME2_TB(j).D1220 = .Fields("D0050").Value
                                End If
                                If IsDBNull(.Fields("D1180").Value) = True Then
                                    W_UME2_TB(j).D1180 = 0
                                Else
                                    W_UME2_TB(j).D1180 = .Fields("D1180").Value
                                End If
                                If IsDBNull(.Fields("D1190").Value) = True Then
                                    W_UME2_TB(j).D1190 = 0
                                Else
                                    W_UME2_TB(j).D1190 = .Fields("D1190").Value
                                End If
                            End If
                            .Close()
                        End With
                        TraceOut("再計算後 D1180=" & W_UME2_TB(j).D1180 & " D1190=" & W_UME2_TB(j).D1190, 0)
                    End If

                    ' When PARA1 is "1", D1180 is split off as a front part and D1190 as a back
                    ' part. Any other value only maps D1150 to D1220 and never splits the row.
                    If M_SYSF_TB(251).PARA1 = "1" Then ' 円刻み-0.5-1.4,1.5-21.4
                        If M_SYSF_TB(286).PARA1 = RESECON_EM Then ' 1円単位
                            ' In this case the back amount is folded into the front, so only one
                            ' split can happen. For example, D1180 100 and D1190 50 give D1180 150
                            ' and D1190 0.
                            W_UME2_TB(j).D1180 = W_UME2_TB(j).D1180 + W_UME2_TB(j).D1190
                            W_UME2_TB(j).D1190 = 0
                        End If
                        If W_UME2_TB(j).D1180 <> 0 Then ' 前段
                            ' When the front amount equals the whole D0270, the row is not split
                            ' and only takes PARA2 as D1220.
                            If W_UME2_TB(j).D1180 = W_UME2_TB(j).D0270 Then ' 全額
                                W_UME2_TB(j).D1220 = M_SYSF_TB(251).PARA2
                            Else
                                ci = 1
                                n = W_UME2_TB(j).D1180
                                ' Taking the front part off here means the back test below
                                ' compares against the reduced D0270. For example, with D0270 1000
                                ' and D1180 300, the main row keeps 700 and n is 300.
                                W_UME2_TB(j).D0270 = W_UME2_TB(j).D0270 - W_UME2_TB(j).D1180
                                W_UME2_TB(j).D1220 = 1
                            End If
                        End If
                        If W_UME2_TB(j).D1190 <> 0 Then ' 後段
                            ' Continuing the example, a D1190 of 200 differs from 700, so l is 200
                            ' and the main row ends at 500. A D1190 equal to the remaining D0270
                            ' leaves the row whole.
                            If W_UME2_TB(j).D1190 <> W_UME2_TB(j).D0270 Then ' 全額以外
                                ci = 1
                                l = W_UME2_TB(j).D1190
                                W_UME2_TB(j).D0270 = W_UME2_TB(j).D0270 - W_UME2_TB(j).D1190
                            End If
                            ' This overwrites any D1220 set by the front block, including PARA2
                            ' from the whole-amount case.
                            If W_UME2_TB(j).D1150 = "6" Then ' 微収  
                                W_UME2_TB(j).D1220 = 2
                            Else
                                W_UME2_TB(j).D1220 = 1
                            End If
                        End If

                    Else    ' 円刻み-4.5-5.4,0.5-9.4
                        Select Case W_UME2_TB(j).D1150
                            Case "6" ' 微収  
                                W_UME2_TB(j).D1220 = 2
                            Case "7" ' 誤収  
                                W_UME2_TB(j).D1220 = 3
                            Case Else
                                W_UME2_TB(j).D1220 = 1
                        End Select
                    End If

                    ' The main row is now final. Any extra rows are copied from it, so they carry
                    ' its reduced D0270 until that field is overwritten.
                    j = j + 1
                    If ci = 1 Then
                        If n <> 0 Then ' 前段
                            ' The front extra row takes D1220 from PARA2, an empty D1150 and D0270
                            ' = n. In the example this gives rows of 500, 300 and 200.
                            ReDim Preserve W_UME2_TB(j)
                            W_UME2_TB(j) = W_UME2_TB(j - 1)
                            W_UME2_TB(j).D1220 = M_SYSF_TB(251).PARA2
                            W_UME2_TB(j).D1150 = ""
                            W_UME2_TB(j).D0270 = n
                            j = j + 1
                        End If
                        If l <> 0 Then ' 後段
                            ReDim Preserve W_UME2_TB(j)
                            ' Copying from j - 1 may take the front extra row. Only D1220, D1150
                            ' and D0270 differ from the main row, and all three are overwritten
                            ' here.
                            W_UME2_TB(j) = W_UME2_TB(j - 1)
                            W_UME2_TB(j).D1220 = M_SYSF_TB(251).PARA3
                            W_UME2_TB(j).D1150 = ""
                            W_UME2_TB(j).D0270 = l
                            j = j + 1
                        End If
                    End If
                End If
            Next i
            ' This is set only when the loop completes. An exception is passed on to the caller,
            ' since W_UME2_TB may already be partly rebuilt while W_UME2_COUNT keeps its earlier value.
            W_UME2_COUNT = j

        Catch ex As Exception
            TraceOut(ex.Message, 0)
            ' A bare Throw sends the original exception on with its stack trace after it has been
            ' logged.
            Throw
        End Try

    End Sub

    '**********************************************************
    '*
    '* 機能　D_UMEIデータ(未収データ)更新
    '*
    '**********************************************************
    Public Sub UMEI_MISYU_KOUSIN(ByVal RZPTNO As String, ByVal KANJYA As Integer)

        Try
            Dim W_SQL As String = ""
            Dim W_D_SEIKYU As Integer
            Dim W_JIMISYU As String
            Dim W_D_UMEI_D0220 As Integer = 0
            Dim W_D_UMEI_D0270 As Integer = 0
            Dim RS_D_UMEI2 As ADODB.Recordset

            ' Every D_UMEI row for this D1000 and D1020 is reset first, whatever its D0030 or
            ' D1090. A row that the later update does not reach therefore keeps D1160 '0' and
            ' D1170 0.
            W_SQL = ""
            W_SQL = W_SQL & "UPDATE D_UMEI SET"
            W_SQL = W_SQL & " D1160 = '0'"
            W_SQL = W_SQL & ",D1170 =  0"
            W_SQL = W_SQL & " WHERE D1000 =  '" & Replace(RZPTNO, "'", "''") & "'"
            W_SQL = W_SQL & "   AND D1020 =   " & KANJYA
            MSTDB.Execute(W_SQL)

            W_SQL = ""
            W_SQL = W_SQL & "SELECT * FROM D_UMEI"
            W_SQL = W_SQL & " WHERE D0030 =   88888"
            W_SQL = W_SQL & "   AND D1000 =  '" & Replace(RZPTNO, "'", "''") & "'"
            W_SQL = W_SQL & "   AND D1020 =   " & KANJYA
            W_SQL = W_SQL & "   AND D1090 =  '0'"
            RS_D_UMEI = MSTDB.Execute(W_SQL)

            With RS_D_UMEI
                If Not .EOF Then
                    ' D0270 of the 88888 row is the reference total for the comparison below, and
                    ' null counts as 0.
                    If IsDBNull(.Fields("D0270").Value) = True Then ' 請求額項目 削除　2020/03/16
                        W_D_SEIKYU = 0
                    Else
                        W_D_SEIKYU = .Fields("D0270").Value
                    End If
                    W_SQL = ""
                    ' Because of the GROUP BY on the filtered keys, the query returns at most one
                    ' row, which sums every row below 88888.
                    W_SQL = W_SQL & "SELECT D1000, D1020, SUM(D0220) AS S0220, SUM(D0270) AS S0270"
                    W_SQL = W_SQL & "  FROM D_UMEI"
                    W_SQL = W_SQL & " WHERE D0030 <   88888"
                    W_SQL = W_SQL & "   AND D1000 =  '" & Replace(RZPTNO, "'", "''") & "'"
                    W_SQL = W_SQL & "   AND D1020 =   " & KANJYA
                    W_SQL = W_SQL & "   AND D1090 =  '0'"
                    W_SQL = W_SQL & " GROUP BY D1000, D1020"
                    RS_D_UMEI2 = MSTDB.Execute(W_SQL)
                    With RS_D_UMEI2
                        If Not .EOF Then
                            If IsDBNull(.Fields("S0220").Value) = True Then
                                W_D_UMEI_D0220 = 0
                            Else
                                W_D_UMEI_D0220 = .Fields("S0220").Value
                            End If
                            If IsDBNull(.Fields("S0270").Value) = True Then
                                W_D_UMEI_D0270 = 0
                            Else
                                W_D_UMEI_D0270 = .Fields("S0270").Value
                            End If
                            ' For example, D0270 5000 on the 88888 row against sums of 3000 for
                            ' D0270 and 2000 for D0220 gives "1". Sums of 3000 and 1500 give "0".
                            If W_D_SEIKYU = W_D_UMEI_D0270 + W_D_UMEI_D0220 Then
                                W_JIMISYU = "1"
                            Else
                                W_JIMISYU = "0"
                            End If
                            ' The sum of D0270 is stored in D1170 of the 88888 row. When no rows
                            ' fall below 88888, this update is skipped and the reset values from
                            ' the start remain.
                            W_SQL = ""
                            W_SQL = W_SQL & "UPDATE D_UMEI"
                            W_SQL = W_SQL & "   SET D1160 = '" & W_JIMISYU & "'"
                            W_SQL = W_SQL & "   ,   D1170 =  " & W_D_UMEI_D0270
                            W_SQL = W_SQL & " WHERE D0030 =  88888"
                            W_SQL = W_SQL & "   AND D1000 = '" & Replace(RZPTNO, "'", "''") & "'"
                            W_SQL = W_SQL & "   AND D1020 =  " & KANJYA
                            W_SQL = W_SQL & "   AND D1090 = '0'"
                            MSTDB.Execute(W_SQL)

                        End If
                        ' The inner recordset is closed before the outer one, on both the found
                        ' and not-found paths.
                        .Close()
                    End With
                End If
                .Close()
            End With
            Exit Sub

        Catch ex As Exception
            TraceOut(ex.Message, 0)
            Throw
        End Try

    End Sub

    '***********************************************************
    '*                                                         *
    '* 機能 接続端末連携ファイル書込み(空ファイル作成タイプ)   *
    '*                                                         *
    '***********************************************************
    Public Sub SIPSUP_ENTRY()

        Dim wPATH As String

        '------< ONE-WAVE用端末ではない場合、連携ファイル書込み >--------------------------------
        If SYS_POS_NO <> 99 Then
            ' For example, SYS_POS_NO 3 gives entry3, then entry30.txt for an empty SYS_SUBPOS_NO
            ' and entry32.txt for sub "2". Position 99 writes nothing.
            wPATH = SVR_DBM_PATH & "\entry" & SYS_POS_NO
            ' The plain entry file without a sub suffix is removed each time, so only the suffixed
            ' name is left for SIPSUP_WRIGHT to read.
            If System.IO.File.Exists(wPATH & ".txt") Then           'entry?.txt削除 ADD 2022/02/16
                System.IO.File.Delete(wPATH & ".txt")
            End If
            If SYS_SUBPOS_NO = "" Then
                wPATH = wPATH & "0.txt"
            Else
                wPATH = wPATH & SYS_SUBPOS_NO & ".txt"
            End If                                                  'OneWave ADD 2022/02/16
            ' An existing file is left untouched. A new file holds the single character "1" in
            ' Shift_JIS, and any I/O error goes to the caller because this method has no handler.
            If System.IO.File.Exists(wPATH) = False Then            'entry1.txtが存在しない場合
                Dim sw As New System.IO.StreamWriter(wPATH, False, System.Text.Encoding.GetEncoding("shift_jis")) '新規作成・上書き
                sw.Write("1")
                sw.Close()
                TraceOut(wPATH, 0)
            End If
        End If

    End Sub
    Public Sub SIPSUP_WRIGHT()
        Try
            ' Nothing is written unless SVR_OYAKO_MODE is set and D_SYOHO_CNT is above zero.
            If SVR_OYAKO_MODE AndAlso D_SYOHO_CNT > 0 Then         '親子機モード < ONE-WAVE ADD 2022/02/15
                Dim files As System.IO.FileInfo()                   'サフィックス毎に対応 ADD 2022/02/17
                Dim fd As New System.IO.DirectoryInfo(SVR_DBM_PATH)
                ' Subfolders are searched too, so entry files anywhere below SVR_DBM_PATH count.
                files = fd.GetFiles("entry*.txt", System.IO.SearchOption.AllDirectories)
                For Each fileinfo As System.IO.FileInfo In files
                  Try
                    Dim wW As String
                    Dim wPOSNO As Short
                    Dim wSUBNO As String
                    ' This takes the last six characters, such as "12.txt", so one POS digit and
                    ' one sub character are expected. A non-digit POS character fails the Short
                    ' conversion and only that file is passed over.
                    wW = Right(fileinfo.FullName, 6)
                    wPOSNO = Mid(wW, 1, 1)
                    wSUBNO = Mid(wW, 2, 1)
                    ' An empty SYS_SUBPOS_NO is compared as "0", matching the name that
                    ' SIPSUP_ENTRY writes. This terminal's own entry file is therefore passed
                    ' over.
                    If SYS_POS_NO <> wPOSNO Or If(SYS_SUBPOS_NO = "", "0", SYS_SUBPOS_NO) <> wSUBNO Then
                        TraceOut("wPOSNO=" & wPOSNO & " wSUBNO=" & wSUBNO, 0)
                        Dim wPATH As String
                        wPATH = SVR_DBM_PATH & "\sipsup"
                        ' Sub "0" drops the suffix. For example, entry30.txt gives sipsup3.txt and
                        ' entry32.txt gives sipsup32.txt.
                        If wSUBNO = "0" Then
                            wPATH = wPATH & wPOSNO
                        Else
                            wPATH = wPATH & wPOSNO & wSUBNO
                        End If
                        wPATH = wPATH & ".txt"
                        ' As in SIPSUP_ENTRY, an existing sipsup file is not rewritten and a new
                        ' one holds "1".
                        If System.IO.File.Exists(wPATH) = False Then            'ファイルが存在しない場合
                            Dim sw As New System.IO.StreamWriter(wPATH, False, System.Text.Encoding.GetEncoding("shift_jis"))   '新規作成・上書き
                            sw.Write("1")
                            sw.Close()
                            TraceOut(wPATH, 0)
                        End If
                    End If
                  Catch exf As Exception
                    ' The error is logged with the file's full name and the loop moves on to the
                    ' next entry file.
                    TraceOut(fileinfo.FullName & " " & exf.Message, 0)
                  End Try
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub
End Module
