' Moves rows between shared records (D_KAIG, D_KKKE, D_JBAI, D_UTRI) and the same-named tables
' over the MSTDB connection, by building SQL text from the record fields. Before a GET routine, a
' caller fills the key fields, or receives them as arguments; the routine then overwrites the
' record from the first matching row. INS, UPD and DEL routines read every value they need from
' the record the caller has filled. Text values are quoted with embedded single quotes doubled,
' and numbers are appended bare. Each routine catches any exception and hands its message to
' ERROR_MESSAGE rather than throwing. D_URIF_RCV1 is the only one that walks a table: it pairs
' D_URIF rows with their first D_UTRI line and writes reversing lines through D_UTRI_INS.
Partial Module mod72MPOSDAT
    ''' <summary>
    ''' Reverses each sale that is flagged for follow-up and not yet handled (D0420 &gt; 0, D0440 =
    ''' 0) when its first D_UTRI line is a return. Returns True only if the whole pass finishes
    ''' without an exception and every reversal line is written, including when nothing is flagged.
    ''' </summary>
    Public Function D_URIF_RCV1() As Boolean
        Dim bolRet As Boolean
        Dim strSQL As String
        Dim RS_D_URIF As ADODB.Recordset
        Dim udtD_URIF As D_URIF_REC

        Dim RS_D_UTRI As ADODB.Recordset
        Dim udtD_UTRI As D_UTRI_REC
        ' bolINS_NG records that at least one D_UTRI_INS call failed. It is never reset, so one
        ' failure anywhere in the pass makes the function return False even if every later row
        ' succeeds.
        Dim bolINS_NG As Boolean = False

        bolRet = False

        Try
            strSQL = ""
            ' Only rows with D0420 > 0 and D0440 = 0 are read. D0420 is kept in udtD_URIF so that
            ' it can later be written into D0440.
            strSQL = strSQL & "SELECT D0010, D0020, D0030, D0420, D0440 FROM D_URIF"
            strSQL = strSQL & " WHERE D0420 > 0"
            strSQL = strSQL & "   AND D0440 = 0"
            RS_D_URIF = MSTDB.Execute(strSQL)
            Do Until RS_D_URIF.EOF
                ' Null columns become an empty string or zero so the key values can be pasted into
                ' the SQL below. A null D0010 therefore matches only D_UTRI rows whose D0010 is
                ' the empty string.
                If IsDBNull(RS_D_URIF.Fields("D0010").Value) = True Then
                    udtD_URIF.D0010 = ""  'レジＩＤ
                Else
                    udtD_URIF.D0010 = RS_D_URIF.Fields("D0010").Value 'レジＩＤ
                End If
                If IsDBNull(RS_D_URIF.Fields("D0020").Value) = True Then
                    udtD_URIF.D0020 = 0  '日
                Else
                    udtD_URIF.D0020 = RS_D_URIF.Fields("D0020").Value  '日
                End If
                If IsDBNull(RS_D_URIF.Fields("D0030").Value) = True Then
                    udtD_URIF.D0030 = 0  '処理通番
                Else
                    udtD_URIF.D0030 = RS_D_URIF.Fields("D0030").Value  '処理通番
                End If
                If IsDBNull(RS_D_URIF.Fields("D0420").Value) = True Then
                    udtD_URIF.D0420 = 0  '検索番号
                Else
                    udtD_URIF.D0420 = RS_D_URIF.Fields("D0420").Value  '検索番号
                End If

                '　売上取引ファイルの更新
                strSQL = ""
                ' Reads the D_UTRI lines that share the current D_URIF row's three-part key
                ' (D0010, D0020, D0030). There is no ORDER BY, so the order of the returned lines
                ' is whatever the database gives.
                strSQL = strSQL & "SELECT * FROM D_UTRI"
                strSQL = strSQL & " WHERE D0010 = '" & Replace(udtD_URIF.D0010, "'", "''") & "'"
                strSQL = strSQL & "   AND D0020 =  " & udtD_URIF.D0020
                strSQL = strSQL & "   AND D0030 =  " & udtD_URIF.D0030
                RS_D_UTRI = MSTDB.Execute(strSQL)
                ' The body runs at most once, because the unconditional Exit Do at its end means
                ' only the first returned line is examined. An empty result skips straight to
                ' Close.
                Do Until RS_D_UTRI.EOF
                    If IsDBNull(RS_D_UTRI.Fields("D0010").Value) = True Then
                        udtD_UTRI.D0010 = ""  'レジＩＤ
                    Else
                        udtD_UTRI.D0010 = RS_D_UTRI.Fields("D0010").Value 'レジＩＤ
                    End If
                    If IsDBNull(RS_D_UTRI.Fields("D0020").Value) = True Then
                        udtD_UTRI.D0020 = 0  '日
                    Else
                        udtD_UTRI.D0020 = RS_D_UTRI.Fields("D0020").Value  '日
                    End If
                    If IsDBNull(RS_D_UTRI.Fields("D0030").Value) = True Then
                        udtD_UTRI.D0030 = 0  '処理通番
                    Else
                        udtD_UTRI.D0030 = RS_D_UTRI.Fields("D0030").Value  '処理通番
                    End If
                    If IsDBNull(RS_D_UTRI.Fields("D0040").Value) = True Then
                        udtD_UTRI.D0040 = 0  '連番
                    Else
                        udtD_UTRI.D0040 = RS_D_UTRI.Fields("D0040").Value  '連番
                    End If
                    If IsDBNull(RS_D_UTRI.Fields("D0045").Value) = True Then
                        udtD_UTRI.D0045 = 0  '付番
                    Else
                        udtD_UTRI.D0045 = RS_D_UTRI.Fields("D0045").Value  '付番
                    End If
                    If IsDBNull(RS_D_UTRI.Fields("D0050").Value) = True Then
                        udtD_UTRI.D0050 = ""  '商品管理ＩＤ
                    Else
                        udtD_UTRI.D0050 = RS_D_UTRI.Fields("D0050").Value  '商品管理ＩＤ
                    End If
                    If IsDBNull(RS_D_UTRI.Fields("D0055").Value) = True Then
                        udtD_UTRI.D0055 = 0  'バーコード敗戦番号
                    Else
                        udtD_UTRI.D0055 = RS_D_UTRI.Fields("D0055").Value  'バーコード敗戦番号
                    End If
                    If IsDBNull(RS_D_UTRI.Fields("D0060").Value) = True Then
                        udtD_UTRI.D0060 = 0  '個数
                    Else
                        udtD_UTRI.D0060 = RS_D_UTRI.Fields("D0060").Value  '個数
                    End If
                    ' D0070, D0080 and D0090 are held as strings in D_UTRI_REC, so a null becomes
                    ' an empty string rather than zero.
                    If IsDBNull(RS_D_UTRI.Fields("D0070").Value) = True Then
                        udtD_UTRI.D0070 = ""  '金額（合計）
                    Else
                        udtD_UTRI.D0070 = RS_D_UTRI.Fields("D0070").Value  '金額（合計）
                    End If
                    If IsDBNull(RS_D_UTRI.Fields("D0080").Value) = True Then
                        udtD_UTRI.D0080 = ""  '金額（課税の内数）
                    Else
                        udtD_UTRI.D0080 = RS_D_UTRI.Fields("D0080").Value  '金額（課税の内数）
                    End If
                    If IsDBNull(RS_D_UTRI.Fields("D0090").Value) = True Then
                        udtD_UTRI.D0090 = ""  '原単価
                    Else
                        udtD_UTRI.D0090 = RS_D_UTRI.Fields("D0090").Value  '原単価
                    End If

                    ' A line qualifies only when D0040 is 9 and D0060 is negative. For example,
                    ' D0040 = 9 with D0060 = -2 qualifies, while D0040 = 9 with D0060 = 0, or
                    ' D0040 = 1 with D0060 = -2, does not. A D_URIF row whose first line does not
                    ' qualify stays unmarked and is examined again on the next call.
                    If udtD_UTRI.D0040 = 9 And udtD_UTRI.D0060 < 0 Then
                        '　売上取引ファイルに返品データが存在している場合はデータを生成しない(06/09/04)
                        strSQL = ""
                        ' Copying D0420 into D0440 makes D0440 nonzero, because only rows with
                        ' D0420 > 0 are selected. The sale then drops out of the selection, so it
                        ' is reversed at most once. The mark is written only after the insert
                        ' succeeds and is not undone if a later step fails.
                        strSQL = strSQL & "UPDATE D_URIF SET D0440 = " & udtD_URIF.D0420
                        strSQL = strSQL & " WHERE D0010 = '" & Replace(udtD_URIF.D0010, "'", "''") & "'"
                        strSQL = strSQL & "   AND D0020 =  " & udtD_URIF.D0020
                        strSQL = strSQL & "   AND D0030 =  " & udtD_URIF.D0030

                        '　初期設定
                        D_UTRI = udtD_UTRI
                        D_UTRI.D0040 = 1                '　10/10/07
                        ' D0055 and the quantity D0060 are both negated. A read line with D0055 =
                        ' 5 and D0060 = -2 yields D0055 = -5 and D0060 = 2, while D0040 goes from
                        ' 9 to 1.
                        D_UTRI.D0055 = udtD_UTRI.D0055 * -1   '　13/04/18
                        D_UTRI.D0060 = udtD_UTRI.D0060 * -1
                        ' D0070 is fixed to the text "1" instead of keeping the value read from
                        ' the line.
                        D_UTRI.D0070 = "1"
                        ' The new line is written from the module-level D_UTRI. If that fails, the
                        ' sale stays unmarked for the next call, the pass goes on with the next sale
                        ' and ends with False.
                        If D_UTRI_INS() = False Then
                            bolINS_NG = True
                            Exit Do
                        End If
                        ' strSQL is local, so it still holds the D_URIF UPDATE text built above,
                        ' even though D_UTRI_INS ran in between.
                        MSTDB.Execute(strSQL)

                        '　売上取引外税集計ファイルの更新
                        strSQL = ""
                        ' Every D_UMX2 row with the same three-part key gets D0050 = 1 and D0080 =
                        ' '0'. This runs after the D_URIF mark, so an exception here leaves that
                        ' row marked while the Catch makes the function return False.
                        strSQL = strSQL & "UPDATE D_UMX2 SET D0050 = 1, D0080 = '0'"
                        strSQL = strSQL & " WHERE D0010 = '" & Replace(udtD_URIF.D0010, "'", "''") & "'"
                        strSQL = strSQL & "   AND D0020 =  " & udtD_URIF.D0020
                        strSQL = strSQL & "   AND D0030 =  " & udtD_URIF.D0030
                        MSTDB.Execute(strSQL)

                    End If
                    Exit Do
                Loop
                ' Closed before moving on, because RS_D_UTRI is assigned a new recordset for each
                ' D_URIF row.
                RS_D_UTRI.Close()

                RS_D_URIF.MoveNext()
            Loop

            RS_D_URIF.Close()

            ' Reached only when the outer recordset was walked to EOF without an exception.
            bolRet = Not bolINS_NG

        Catch ex As Exception
            '   エラーメッセージを通知する
            ERROR_MESSAGE("", "D_OLKN_UPD", ex.Message)
        End Try

        D_URIF_RCV1 = bolRet

    End Function

    ''' <summary>
    ''' Inserts one D_KAIG row built entirely from the shared D_KAIG record, which the caller must
    ''' fill first, keys included. D0010, D0050, D0060 and D0070 are quoted as text, while D0020 to
    ''' D0040, D0080 and D0090 are written as bare numbers. On failure the reported message includes
    ''' the full SQL text.
    ''' </summary>
    Public Function D_KAIG_INS() As Boolean
        Dim bolRet As Boolean
        Dim strSQL As String

        bolRet = False

        Try
            strSQL = ""
            strSQL = strSQL & "INSERT INTO D_KAIG"
            strSQL = strSQL & "(D0010"                 'レジＩＤ
            strSQL = strSQL & ",D0020"                 '日
            strSQL = strSQL & ",D0030"                 '処理通番
            strSQL = strSQL & ",D0040"                 '連番
            strSQL = strSQL & ",D0050"                 '　外字コード
            strSQL = strSQL & ",D0060"
            strSQL = strSQL & ",D0070"
            strSQL = strSQL & ",D0080"
            strSQL = strSQL & ",D0090"                 '展開データのチェックサム
            strSQL = strSQL & ")"
            strSQL = strSQL & " VALUES "
            strSQL = strSQL & "('" & Replace(D_KAIG.D0010, "'", "''") & "'"                '　レジＩＤ
            strSQL = strSQL & ", " & D_KAIG.D0020                   '　日
            strSQL = strSQL & ", " & D_KAIG.D0030                     '　処理通番
            strSQL = strSQL & ", " & D_KAIG.D0040                   '　連番
            strSQL = strSQL & ",'" & Replace(D_KAIG.D0050, "'", "''") & "'"                '　外字コード
            strSQL = strSQL & ",'" & Replace(D_KAIG.D0060, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(D_KAIG.D0070, "'", "''") & "'"
            strSQL = strSQL & ", " & D_KAIG.D0080
            strSQL = strSQL & ", " & D_KAIG.D0090                    '展開データのチェックサム
            strSQL = strSQL & ")"
            '修正(2013)
            MSTDB.Execute(strSQL)
            ' True only means the statement ran without an exception. A duplicate key or other
            ' database error surfaces as an exception and leaves False.
            bolRet = True

        Catch ex As Exception
            '   エラーメッセージを通知する
            ERROR_MESSAGE("mod72MPOSDAT", "D_KAIG_INS", strSQL & vbCrLf & ex.Message)
        End Try

        D_KAIG_INS = bolRet

    End Function

    ''' <summary>
    ''' Looks up a D_KAIG row by the four key fields already set in D_KAIG and, on a match,
    ''' overwrites every field of D_KAIG from that row. It returns True only when a row was found.
    ''' With no match, D_KAIG keeps the caller's values and False is returned, the same result as an
    ''' exception.
    ''' </summary>
    Public Function D_KAIG_GET() As Boolean
        Dim bolRet As Boolean
        Dim strSQL As String

        bolRet = False

        Try

            strSQL = ""
            strSQL = strSQL & "SELECT * FROM D_KAIG"
            strSQL = strSQL & " WHERE D0010 = '" & Replace(D_KAIG.D0010, "'", "''") & "'"          'レジＩＤ
            strSQL = strSQL & "   AND D0020 =  " & D_KAIG.D0020
            strSQL = strSQL & "   AND D0030 =  " & D_KAIG.D0030
            strSQL = strSQL & "   AND D0040 =  " & D_KAIG.D0040
            ' The recordset is held in the shared RS_D_KAIG rather than in a local, and it is
            ' closed on both the found and not-found paths.
            RS_D_KAIG = MSTDB.Execute(strSQL)
            With RS_D_KAIG
                ' Only the first returned row is read. Any further rows with the same four-part
                ' key are ignored.
                If .EOF = False Then

                    ' Null text columns become empty strings and null numeric columns become zero,
                    ' so the record never holds DBNull after a match.
                    If IsDBNull(.Fields("D0010").Value) Then
                        D_KAIG.D0010 = ""               'レジＩＤ
                    Else
                        D_KAIG.D0010 = .Fields("D0010").Value   'レジＩＤ
                    End If

                    If IsDBNull(.Fields("D0020").Value) Then
                        D_KAIG.D0020 = 0
                    Else
                        D_KAIG.D0020 = .Fields("D0020").Value
                    End If

                    If IsDBNull(.Fields("D0030").Value) Then
                        D_KAIG.D0030 = 0
                    Else
                        D_KAIG.D0030 = .Fields("D0030").Value
                    End If

                    If IsDBNull(.Fields("D0040").Value) Then
                        D_KAIG.D0040 = 0
                    Else
                        D_KAIG.D0040 = .Fields("D0040").Value
                    End If

                    If IsDBNull(.Fields("D0050").Value) Then
                        D_KAIG.D0050 = ""               '　外字コード
                    Else
                        D_KAIG.D0050 = .Fields("D0050").Value   '　外字コード
                    End If

                    If IsDBNull(.Fields("D0060").Value) Then
                        D_KAIG.D0060 = ""
                    Else
                        D_KAIG.D0060 = .Fields("D0060").Value
                    End If

                    If IsDBNull(.Fields("D0070").Value) Then
                        D_KAIG.D0070 = ""
                    Else
                        D_KAIG.D0070 = .Fields("D0070").Value
                    End If

                    If IsDBNull(.Fields("D0080").Value) Then
                        D_KAIG.D0080 = 0
                    Else
                        D_KAIG.D0080 = .Fields("D0080").Value
                    End If

                    If IsDBNull(.Fields("D0090").Value) Then
                        D_KAIG.D0090 = 0               '　展開データのチェックサム
                    Else
                        D_KAIG.D0090 = .Fields("D0090").Value   '　展開データのチェックサム
                    End If

                    bolRet = True
                End If
                .Close()
            End With

        Catch ex As Exception
            '   エラーメッセージを通知する
            ERROR_MESSAGE("", "D_KAIG_GET", ex.Message)
        End Try

        D_KAIG_GET = bolRet
    End Function

    ''' <summary>
    ''' Rewrites the five non-key columns D0050 to D0090 of the D_KAIG row matching the record's
    ''' four key fields. The affected row count is not checked, so an update that matches no row
    ''' still returns True.
    ''' </summary>
    Public Function D_KAIG_UPD() As Boolean
        Dim bolRet As Boolean
        Dim strSQL As String

        bolRet = False

        Try

            strSQL = ""
            strSQL = strSQL & "UPDATE D_KAIG"
            strSQL = strSQL & "   SET D0050 = '" & Replace(D_KAIG.D0050, "'", "''") & "'"
            strSQL = strSQL & "     , D0060 = '" & Replace(D_KAIG.D0060, "'", "''") & "'"
            strSQL = strSQL & "     , D0070 = '" & Replace(D_KAIG.D0070, "'", "''") & "'"
            strSQL = strSQL & "     , D0080 =  " & D_KAIG.D0080
            strSQL = strSQL & "     , D0090 =  " & D_KAIG.D0090
            strSQL = strSQL & " WHERE D0010 = '" & Replace(D_KAIG.D0010, "'", "''") & "'"          'レジＩＤ
            strSQL = strSQL & "   AND D0020 =  " & D_KAIG.D0020
            strSQL = strSQL & "   AND D0030 =  " & D_KAIG.D0030
            strSQL = strSQL & "   AND D0040 =  " & D_KAIG.D0040
            MSTDB.Execute(strSQL)

            bolRet = True

        Catch ex As Exception
            '   エラーメッセージを通知する
            ERROR_MESSAGE("", "D_KAIG_UPD", ex.Message)
        End Try

        D_KAIG_UPD = bolRet

    End Function

    ''' <summary>
    ''' Deletes every D_KAIG row matching all four key fields of the shared record. Like D_KAIG_UPD,
    ''' it returns True even when nothing matched.
    ''' </summary>
    Public Function D_KAIG_DEL() As Boolean
        Dim bolRet As Boolean
        Dim strSQL As String

        bolRet = False

        Try

            strSQL = ""
            strSQL = strSQL & "DELETE FROM D_KAIG"
            strSQL = strSQL & " WHERE D0010 = '" & Replace(D_KAIG.D0010, "'", "''") & "'"          'レジＩＤ
            strSQL = strSQL & "   AND D0020 =  " & D_KAIG.D0020
            strSQL = strSQL & "   AND D0030 =  " & D_KAIG.D0030
            strSQL = strSQL & "   AND D0040 =  " & D_KAIG.D0040
            MSTDB.Execute(strSQL)

            bolRet = True

        Catch ex As Exception
            '   エラーメッセージを通知する
            ERROR_MESSAGE("", "D_KAIG_DEL", ex.Message)
        End Try

        D_KAIG_DEL = bolRet

    End Function

    ''' <summary>
    ''' Inserts a D_KKKE row from the shared D_KKKE record, with D0010 and D0050 quoted as text and
    ''' D0020 to D0040 appended as numbers. The caller must fill all five fields first.
    ''' </summary>
    Public Function D_KKKE_INS() As Boolean
        Dim bolRet As Boolean
        Dim strSQL As String

        bolRet = False

        Try
            strSQL = ""
            strSQL = strSQL & "INSERT INTO D_KKKE"
            strSQL = strSQL & "(D0010"                 'レジＩＤ
            strSQL = strSQL & ",D0020"                 '日
            strSQL = strSQL & ",D0030"                 '処理通番
            strSQL = strSQL & ",D0040"                 '連番
            strSQL = strSQL & ",D0050"                 '　外字コード
            strSQL = strSQL & ")"
            strSQL = strSQL & " VALUES "
            strSQL = strSQL & "('" & Replace(D_KKKE.D0010, "'", "''") & "'"                '　レジＩＤ
            strSQL = strSQL & ", " & D_KKKE.D0020                   '　日
            strSQL = strSQL & ", " & D_KKKE.D0030                     '　処理通番
            strSQL = strSQL & ", " & D_KKKE.D0040                   '　連番
            strSQL = strSQL & ",'" & Replace(D_KKKE.D0050, "'", "''") & "'"                '　外字コード
            strSQL = strSQL & ")"
            MSTDB.Execute(strSQL)
            bolRet = True

        Catch ex As Exception
            '   エラーメッセージを通知する
            ERROR_MESSAGE("", "D_KKKE_INS", ex.Message)
        End Try

        D_KKKE_INS = bolRet
    End Function

    ''' <summary>
    ''' Sets D0030 on D_KKKE rows keyed only by D0010 and D0020. Every row sharing those two values
    ''' is changed regardless of D0040, and D0040 and D0050 are left as they were. No match still
    ''' returns True.
    ''' </summary>
    Public Function D_KKKE_UPD() As Boolean
        Dim bolRet As Boolean
        Dim strSQL As String

        bolRet = False

        Try

            strSQL = ""
            strSQL = strSQL & "UPDATE D_KKKE"
            strSQL = strSQL & "   SET D0030 =  " & D_KKKE.D0030        '処理通番
            strSQL = strSQL & " WHERE D0010 = '" & Replace(D_KKKE.D0010, "'", "''") & "'"          'レジＩＤ
            strSQL = strSQL & "   AND D0020 =  " & D_KKKE.D0020
            MSTDB.Execute(strSQL)

            bolRet = True

        Catch ex As Exception
            '   エラーメッセージを通知する
            ERROR_MESSAGE("", "D_KKKE_UPD", ex.Message)
        End Try

        D_KKKE_UPD = bolRet

    End Function

    ''' <summary>
    ''' Unlike D_KAIG_GET, this takes its key from the three arguments: strSIMEBI is matched as text
    ''' against D0010, intKANJYA against D0020 and intGROUP against D0025. On a match, the shared
    ''' D_JBAI record is filled from the first row and True is returned. Otherwise D_JBAI is left as
    ''' before and False is returned.
    ''' </summary>
    Public Function D_JBAI_GET(ByVal strSIMEBI As String, ByVal intKANJYA As Integer, ByVal intGROUP As Integer) As Boolean
        Dim bolRet As Boolean

        bolRet = False

        Try
            ' The text argument has its single quotes doubled inside the quoted literal, while the
            ' two integers are appended bare.
            RS_D_JBAI = MSTDB.Execute("SELECT * " _
                    & "FROM D_JBAI " _
                    & "WHERE D0010 = '" & Replace(strSIMEBI, "'", "''") & "'" _
                    & " AND D0020 = " & intKANJYA _
                    & " AND D0025 = " & intGROUP)
            With RS_D_JBAI
                If RS_D_JBAI.EOF = False Then

                    ' D0010 and D0060 are the only text columns here. Every other null column is
                    ' read as zero.
                    If IsDBNull(.Fields("D0010").Value) Then
                        D_JBAI.D0010 = ""
                    Else
                        D_JBAI.D0010 = .Fields("D0010").Value
                    End If

                    If IsDBNull(.Fields("D0020").Value) Then
                        D_JBAI.D0020 = 0
                    Else
                        D_JBAI.D0020 = .Fields("D0020").Value
                    End If

                    If IsDBNull(.Fields("D0025").Value) Then
                        D_JBAI.D0025 = 0
                    Else
                        D_JBAI.D0025 = .Fields("D0025").Value
                    End If

                    If IsDBNull(.Fields("D0030").Value) Then
                        D_JBAI.D0030 = 0
                    Else
                        D_JBAI.D0030 = .Fields("D0030").Value
                    End If

                    If IsDBNull(.Fields("D0040").Value) Then
                        D_JBAI.D0040 = 0
                    Else
                        D_JBAI.D0040 = .Fields("D0040").Value
                    End If

                    If IsDBNull(.Fields("D0050").Value) Then
                        D_JBAI.D0050 = 0
                    Else
                        D_JBAI.D0050 = .Fields("D0050").Value
                    End If

                    If IsDBNull(.Fields("D0060").Value) Then
                        D_JBAI.D0060 = ""
                    Else
                        D_JBAI.D0060 = .Fields("D0060").Value
                    End If
                    bolRet = True
                End If
                .Close()
            End With

        Catch ex As Exception
            '   エラーメッセージを通知する
            ERROR_MESSAGE("", "D_JBAI_GET", ex.Message)
        End Try

        D_JBAI_GET = bolRet

    End Function

    ''' <summary>
    ''' Inserts a D_JBAI row from all seven fields of the shared D_JBAI record. The caller must set
    ''' the three key fields too, since nothing here derives them.
    ''' </summary>
    Public Function D_JBAI_INS() As Boolean
        Dim bolRet As Boolean
        Dim strSQL As String

        bolRet = False

        Try
            strSQL = ""
            strSQL = strSQL & "INSERT INTO D_JBAI "
            strSQL = strSQL & "( D0010"
            strSQL = strSQL & ", D0020"
            strSQL = strSQL & ", D0025"
            strSQL = strSQL & ", D0030"
            strSQL = strSQL & ", D0040"
            strSQL = strSQL & ", D0050"
            strSQL = strSQL & ", D0060"
            strSQL = strSQL & ") VALUES "
            strSQL = strSQL & "( '" & Replace(D_JBAI.D0010, "'", "''") & "'"
            strSQL = strSQL & ",  " & D_JBAI.D0020
            strSQL = strSQL & ",  " & D_JBAI.D0025
            strSQL = strSQL & ",  " & D_JBAI.D0030
            strSQL = strSQL & ",  " & D_JBAI.D0040
            strSQL = strSQL & ",  " & D_JBAI.D0050
            strSQL = strSQL & ", '" & Replace(D_JBAI.D0060, "'", "''") & "'"
            strSQL = strSQL & ")"
            MSTDB.Execute(strSQL)
            bolRet = True

        Catch ex As Exception
            '   エラーメッセージを通知する
            ERROR_MESSAGE("", "D_JBAI_INS", ex.Message)
        End Try

        D_JBAI_INS = bolRet
    End Function

    ''' <summary>
    ''' Overwrites D0030 to D0060 of the D_JBAI row matching the record's three key fields, the same
    ''' key D_JBAI_GET uses. A GET, field change, UPD sequence therefore writes back to the row that
    ''' was read. No affected-row check is made, so a missing row still gives True.
    ''' </summary>
    Public Function D_JBAI_UPD() As Boolean
        Dim bolRet As Boolean
        Dim strSQL As String

        bolRet = False

        Try

            strSQL = ""
            strSQL = strSQL & "UPDATE D_JBAI"
            strSQL = strSQL & "   SET D0030 =  " & D_JBAI.D0030
            strSQL = strSQL & "     , D0040 =  " & D_JBAI.D0040
            strSQL = strSQL & "     , D0050 =  " & D_JBAI.D0050
            strSQL = strSQL & "     , D0060 = '" & Replace(D_JBAI.D0060, "'", "''") & "'"
            strSQL = strSQL & " WHERE D0010 = '" & Replace(D_JBAI.D0010, "'", "''") & "'"
            strSQL = strSQL & "   AND D0020 =  " & D_JBAI.D0020
            strSQL = strSQL & "   AND D0025 =  " & D_JBAI.D0025
            MSTDB.Execute(strSQL)

            bolRet = True

        Catch ex As Exception
            '   エラーメッセージを通知する
            ERROR_MESSAGE("", "D_JBAI_UPD", ex.Message)
        End Try

        D_JBAI_UPD = bolRet

    End Function

End Module
