' Reads, adds, rewrites and deletes purchase slip rows in the D_SIRE table through the shared
' connection MSTDB, building each SQL statement as text. Results flow through module-level state:
' D_SIRE_GET fills the single-record buffer D_SIRE, D_SIRE_GETALL fills the array D_SIRE_TB and
' the count D_SIRE_CNT, and D_SIRE_INS and D_SIRE_UPD write from D_SIRE. D_SIRE_UPD matches on
' D_SIRE.D0010, so that field must first be set by D_SIRE_GET, D_SIRE_INS or the caller. Text
' values pass through D_SIRE_SQLSTR before being quoted. Each public method reports failures
' through ERROR_MESSAGE and returns False instead of throwing.
Partial Module mod72MPOSDAT
    '---------------------------------------------------------------------------
    '   機能：D_SIRE(仕入ファイル)SELECT関数
    '   引数：strSIRCD      - (INP ) 仕入先CD
    '       ：strDENDT      - (INP ) 伝票日付
    '       ：strDENNO      - (INP ) 伝票番号
    '   戻値：True          - 該当データ有り
    '       ：False         - 該当データ無し、エラー
    '---------------------------------------------------------------------------
    Public Function D_SIRE_GET(ByVal strSIRCD As Integer, ByVal strDENDT As String, ByVal strDENNO As String) As Boolean

        ' The result stays False when no row matches or when any step throws; only a row that is
        ' found and fully copied sets it True.
        D_SIRE_GET = False

        Try

            Dim wkstrSQL As String = ""

            wkstrSQL = wkstrSQL & "Select * FROM D_SIRE"
            ' Looks up one slip by slip date (D0020), supplier code (D0040) and slip number
            ' (D0050); the text keys are quote-escaped before being wrapped in single quotes.
            wkstrSQL = wkstrSQL & " WHERE D0020 = '" & D_SIRE_SQLSTR(strDENDT) & "'"
            ' strSIRCD is an Integer despite its prefix, so it is written unquoted: for 123 the
            ' clause reads "AND D0040 =  123".
            wkstrSQL = wkstrSQL & "   AND D0040 =  " & CStr(strSIRCD)
            wkstrSQL = wkstrSQL & "   AND D0050 = '" & D_SIRE_SQLSTR(strDENNO) & "'"
            ' Only rows whose D0150 is '0' are found, so a slip with any other D0150 value reads
            ' as not found here.
            wkstrSQL = wkstrSQL & "   AND D0150 = '0'"

            ' RS_D_SIRE is the module-level recordset shared with the other methods, so each call
            ' replaces whatever it held before.
            RS_D_SIRE = MSTDB.Execute(wkstrSQL)

            With RS_D_SIRE

                ' Only the current (first) row is copied, even if several rows match the keys;
                ' with no row, D_SIRE keeps its previous contents and the function returns False.
                If .EOF = False Then
                    ' Every column follows the same rule: a database NULL becomes "" for text
                    ' fields and 0 for numeric ones, so D_SIRE never receives DBNull.
                    If IsDBNull(RS_D_SIRE.Fields("D0010").Value) = True Then
                        D_SIRE.D0010 = ""
                    Else
                        D_SIRE.D0010 = CStr(RS_D_SIRE.Fields("D0010").Value)
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0020").Value) = True Then
                        D_SIRE.D0020 = ""
                    Else
                        D_SIRE.D0020 = RS_D_SIRE.Fields("D0020").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0025").Value) = True Then
                        D_SIRE.D0025 = ""
                    Else
                        D_SIRE.D0025 = RS_D_SIRE.Fields("D0025").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0030").Value) = True Then
                        D_SIRE.D0030 = 0
                    Else
                        D_SIRE.D0030 = RS_D_SIRE.Fields("D0030").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0040").Value) = True Then
                        D_SIRE.D0040 = 0
                    Else
                        D_SIRE.D0040 = RS_D_SIRE.Fields("D0040").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0050").Value) = True Then
                        D_SIRE.D0050 = ""
                    Else
                        D_SIRE.D0050 = RS_D_SIRE.Fields("D0050").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0060").Value) = True Then
                        D_SIRE.D0060 = 0
                    Else
                        D_SIRE.D0060 = RS_D_SIRE.Fields("D0060").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0070").Value) = True Then
                        D_SIRE.D0070 = 0
                    Else
                        D_SIRE.D0070 = RS_D_SIRE.Fields("D0070").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0080").Value) = True Then
                        D_SIRE.D0080 = 0
                    Else
                        D_SIRE.D0080 = RS_D_SIRE.Fields("D0080").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0090").Value) = True Then
                        D_SIRE.D0090 = 0
                    Else
                        D_SIRE.D0090 = RS_D_SIRE.Fields("D0090").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0100").Value) = True Then
                        D_SIRE.D0100 = ""
                    Else
                        D_SIRE.D0100 = RS_D_SIRE.Fields("D0100").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0110").Value) = True Then
                        D_SIRE.D0110 = 0
                    Else
                        D_SIRE.D0110 = RS_D_SIRE.Fields("D0110").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0120").Value) = True Then
                        D_SIRE.D0120 = ""
                    Else
                        D_SIRE.D0120 = RS_D_SIRE.Fields("D0120").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0130").Value) = True Then
                        D_SIRE.D0130 = ""
                    Else
                        D_SIRE.D0130 = RS_D_SIRE.Fields("D0130").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0140").Value) = True Then
                        D_SIRE.D0140 = ""
                    Else
                        D_SIRE.D0140 = RS_D_SIRE.Fields("D0140").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0150").Value) = True Then
                        D_SIRE.D0150 = ""
                    Else
                        D_SIRE.D0150 = RS_D_SIRE.Fields("D0150").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0160").Value) = True Then
                        D_SIRE.D0160 = 0
                    Else
                        D_SIRE.D0160 = RS_D_SIRE.Fields("D0160").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0170").Value) = True Then
                        D_SIRE.D0170 = ""
                    Else
                        D_SIRE.D0170 = RS_D_SIRE.Fields("D0170").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0180").Value) = True Then
                        D_SIRE.D0180 = ""
                    Else
                        D_SIRE.D0180 = RS_D_SIRE.Fields("D0180").Value
                    End If

                    ' Set only after every column has been copied, so a conversion failure in any
                    ' field leaves the result False with D_SIRE partly overwritten.
                    D_SIRE_GET = True

                End If

                ' The recordset is closed on both the found and the not-found paths once copying
                ' is done.
                .Close()

            End With

        Catch ex As Exception
            ' Both a missing row and an error return False; only the error path also shows
            ' ex.Message through ERROR_MESSAGE.
            ERROR_MESSAGE("", "D_SIRE_GET", ex.Message)
        End Try

    End Function
    '---------------------------------------------------------------------------
    '   機能：D_SIRE(仕入ファイル)SELECT関数
    '   引数：strKUBUN    - (INP ) 0:登録日,1:伝票日付,2:納品日付+取引区分(10,20,30)
    '       ：strDENDT    - (INP ) 伝票日付
    '       ：strSIRE     - (INP ) 仕入先CD
    '       ：strDELDSP   - (INP ) 伝票非表示
    '   戻値：True          - 正常終了
    '       ：False         - エラー
    '---------------------------------------------------------------------------
    Public Function D_SIRE_GETALL(ByVal strKUBUN As Integer, ByVal strDENDT As String, _
                                  Optional ByVal strSIRE As Integer = 0, Optional ByVal strDELDSP As String = "1") As Boolean

        Dim wkstrSQL As String

        Dim rsCNT As Short

        ' True means the query ran and D_SIRE_TB and D_SIRE_CNT were refreshed, even when zero
        ' rows came back.
        D_SIRE_GETALL = False

        Try

            wkstrSQL = ""
            wkstrSQL = wkstrSQL & "SELECT * FROM D_SIRE"


            ' strKUBUN picks the filter: 0 uses the registration date D0130 (or the last-update
            ' date D0140 for the fixed keyword), 1 the slip date D0020, and 2 the delivery date
            ' D0025 with transaction type and supplier. The clauses appended after this Select
            ' start with AND, so they rely on one of these cases having opened the WHERE clause.
            Select Case strKUBUN

                Case 0
                    ' The keyword "本日登録分" must match exactly and selects rows whose D0140 equals
                    ' SYS_EDATE. Any other text is taken as a date with one separator character at
                    ' positions 5 and 8, which are cut out: "YYYY/MM/DD" becomes "YYYYMMDD" before
                    ' it is compared with D0130. A shorter string yields a shorter or empty key
                    ' rather than an error, because Mid returns "" past the end.
                    If strDENDT = "本日登録分" Then
                        wkstrSQL = wkstrSQL & " WHERE D0140 = '" & SYS_EDATE & "'"
                    Else
                        '期間を指定している場合
                        wkstrSQL = wkstrSQL & " WHERE D0130 = '" & D_SIRE_SQLSTR(Mid(strDENDT, 1, 4) & Mid(strDENDT, 6, 2) & Mid(strDENDT, 9, 2)) & "'"


                    End If

                Case 1
                    ' The slip date is compared exactly as passed, with no separator stripping,
                    ' unlike case 0.
                    wkstrSQL = wkstrSQL & " WHERE D0020 = '" & D_SIRE_SQLSTR(strDENDT) & "'"

                Case 2
                    wkstrSQL = wkstrSQL & " WHERE D0025 = '" & D_SIRE_SQLSTR(strDENDT) & "'"
                    ' Case 2 keeps only transaction types 10, 20 and 30 for one supplier; if the
                    ' optional strSIRE is left at its default 0, the clause becomes "AND D0040 =
                    ' 0".
                    wkstrSQL = wkstrSQL & "   AND ( D0030 = 10 OR D0030 = 20 OR D0030 = 30 )"
                    wkstrSQL = wkstrSQL & "   AND D0040 =  " & CStr(strSIRE)


            End Select


            ' Only the value "0" adds these filters, and a row must then have D0150 = '0' and a
            ' non-empty D0130. The default "1" and any other value return rows with any D0150 and
            ' with empty D0130 too.
            If strDELDSP = "0" Then
                wkstrSQL = wkstrSQL & "   AND D0150 = '0'"
                wkstrSQL = wkstrSQL & "   AND D0130 <> ''"
            End If
            ' Sorting by record number makes D_SIRE_TB come out in ascending D0010 order.
            wkstrSQL = wkstrSQL & " ORDER BY D0010"

            RS_D_SIRE = MSTDB.Execute(wkstrSQL)

            With RS_D_SIRE

                ' rsCNT is both the next array index and the final row count. As a Short it
                ' overflows past 32767 rows, which throws into the Catch below and leaves
                ' D_SIRE_CNT unchanged.
                rsCNT = 0
                Do Until .EOF

                    ' The array grows by one element per row while keeping earlier rows, so after
                    ' n rows its upper bound is n-1. With no rows it is never resized and still
                    ' holds the previous call's data, so callers must bound loops by D_SIRE_CNT,
                    ' not by the array length.
                    ReDim Preserve D_SIRE_TB(rsCNT)

                    ' NULL columns map to "" or 0 exactly as in D_SIRE_GET, column for column.
                    If IsDBNull(RS_D_SIRE.Fields("D0010").Value) = True Then
                        D_SIRE_TB(rsCNT).D0010 = ""
                    Else
                        D_SIRE_TB(rsCNT).D0010 = CStr(RS_D_SIRE.Fields("D0010").Value)
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0020").Value) = True Then
                        D_SIRE_TB(rsCNT).D0020 = ""
                    Else
                        D_SIRE_TB(rsCNT).D0020 = RS_D_SIRE.Fields("D0020").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0025").Value) = True Then
                        D_SIRE_TB(rsCNT).D0025 = ""
                    Else
                        D_SIRE_TB(rsCNT).D0025 = RS_D_SIRE.Fields("D0025").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0030").Value) = True Then
                        D_SIRE_TB(rsCNT).D0030 = 0
                    Else
                        D_SIRE_TB(rsCNT).D0030 = RS_D_SIRE.Fields("D0030").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0040").Value) = True Then
                        D_SIRE_TB(rsCNT).D0040 = 0
                    Else
                        D_SIRE_TB(rsCNT).D0040 = RS_D_SIRE.Fields("D0040").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0050").Value) = True Then
                        D_SIRE_TB(rsCNT).D0050 = ""
                    Else
                        D_SIRE_TB(rsCNT).D0050 = RS_D_SIRE.Fields("D0050").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0060").Value) = True Then
                        D_SIRE_TB(rsCNT).D0060 = 0
                    Else
                        D_SIRE_TB(rsCNT).D0060 = RS_D_SIRE.Fields("D0060").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0070").Value) = True Then
                        D_SIRE_TB(rsCNT).D0070 = 0
                    Else
                        D_SIRE_TB(rsCNT).D0070 = RS_D_SIRE.Fields("D0070").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0080").Value) = True Then
                        D_SIRE_TB(rsCNT).D0080 = 0
                    Else
                        D_SIRE_TB(rsCNT).D0080 = RS_D_SIRE.Fields("D0080").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0090").Value) = True Then
                        D_SIRE_TB(rsCNT).D0090 = 0
                    Else
                        D_SIRE_TB(rsCNT).D0090 = RS_D_SIRE.Fields("D0090").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0100").Value) = True Then
                        D_SIRE_TB(rsCNT).D0100 = ""
                    Else
                        D_SIRE_TB(rsCNT).D0100 = RS_D_SIRE.Fields("D0100").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0110").Value) = True Then
                        D_SIRE_TB(rsCNT).D0110 = 0
                    Else
                        D_SIRE_TB(rsCNT).D0110 = RS_D_SIRE.Fields("D0110").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0120").Value) = True Then
                        D_SIRE_TB(rsCNT).D0120 = ""
                    Else
                        D_SIRE_TB(rsCNT).D0120 = RS_D_SIRE.Fields("D0120").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0130").Value) = True Then
                        D_SIRE_TB(rsCNT).D0130 = ""
                    Else
                        D_SIRE_TB(rsCNT).D0130 = RS_D_SIRE.Fields("D0130").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0140").Value) = True Then
                        D_SIRE_TB(rsCNT).D0140 = ""
                    Else
                        D_SIRE_TB(rsCNT).D0140 = RS_D_SIRE.Fields("D0140").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0150").Value) = True Then
                        D_SIRE_TB(rsCNT).D0150 = ""
                    Else
                        D_SIRE_TB(rsCNT).D0150 = RS_D_SIRE.Fields("D0150").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0160").Value) = True Then
                        D_SIRE_TB(rsCNT).D0160 = 0
                    Else
                        D_SIRE_TB(rsCNT).D0160 = RS_D_SIRE.Fields("D0160").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0170").Value) = True Then
                        D_SIRE_TB(rsCNT).D0170 = ""
                    Else
                        D_SIRE_TB(rsCNT).D0170 = RS_D_SIRE.Fields("D0170").Value
                    End If

                    If IsDBNull(RS_D_SIRE.Fields("D0180").Value) = True Then
                        D_SIRE_TB(rsCNT).D0180 = ""
                    Else
                        D_SIRE_TB(rsCNT).D0180 = RS_D_SIRE.Fields("D0180").Value
                    End If

                    ' Incremented only after the row is fully copied. The count is published to
                    ' D_SIRE_CNT after the loop, so an exception mid-loop leaves D_SIRE_CNT at its
                    ' earlier value while D_SIRE_TB may already be partly overwritten.
                    rsCNT = rsCNT + 1

                    .MoveNext()

                Loop
                .Close()

                'レコード数セット
                D_SIRE_CNT = rsCNT

            End With

            D_SIRE_GETALL = True

        Catch ex As Exception
            ERROR_MESSAGE("mod72MPOSDAT", "D_SIRE_GETALL", ex.Message)
        End Try

    End Function
    '---------------------------------------------------------------------------
    '   機能：D_SIRE(仕入ファイル)INSERT関数
    '   引数：NON
    '   戻値：True          - 正常終了
    '       ：False         - エラー
    '---------------------------------------------------------------------------
    Public Function D_SIRE_INS() As Boolean

        ' On success D_SIRE.D0010 is also updated to the new record number, so a following
        ' D_SIRE_UPD targets the inserted row.
        D_SIRE_INS = False

        Try

            Dim wkstrSQL As String = ""

            wkstrSQL = ""
            ' D0010 is left out of the column list so the database supplies it; every other field
            ' comes from the D_SIRE buffer, which the caller must fill beforehand.
            wkstrSQL = wkstrSQL & "INSERT INTO D_SIRE"
            wkstrSQL = wkstrSQL & "(D0020"   '伝票日付
            wkstrSQL = wkstrSQL & ",D0025"   '納品日付
            wkstrSQL = wkstrSQL & ",D0030"   '取引区分
            wkstrSQL = wkstrSQL & ",D0040"   '仕入先CD
            wkstrSQL = wkstrSQL & ",D0050"   '伝票番号
            wkstrSQL = wkstrSQL & ",D0060"   '訂正回数
            wkstrSQL = wkstrSQL & ",D0070"   '取消区分
            wkstrSQL = wkstrSQL & ",D0080"   '照合済区分
            wkstrSQL = wkstrSQL & ",D0090"   '入力区分
            wkstrSQL = wkstrSQL & ",D0100"   '登録パターン
            wkstrSQL = wkstrSQL & ",D0110"   '伝票単位値引額
            wkstrSQL = wkstrSQL & ",D0120"   'ﾒｰｶｰ返品伝票no
            wkstrSQL = wkstrSQL & ",D0130"   '登録日付
            wkstrSQL = wkstrSQL & ",D0140"   '最終更新日付
            wkstrSQL = wkstrSQL & ",D0150"   '非表示区分
            wkstrSQL = wkstrSQL & ",D0160"   'チェックマーク
            wkstrSQL = wkstrSQL & ",D0170"   '伝票合計額
            wkstrSQL = wkstrSQL & ",D0180"   '伝票消費税額
            wkstrSQL = wkstrSQL & ")"
            wkstrSQL = wkstrSQL & " VALUES "
            ' The order of VALUES must stay aligned with the column list above. Text fields are
            ' quote-escaped and single-quoted; numeric ones go in through CStr without quotes.
            wkstrSQL = wkstrSQL & "('" & D_SIRE_SQLSTR(D_SIRE.D0020) & "'"                  '伝票日付
            wkstrSQL = wkstrSQL & ",'" & D_SIRE_SQLSTR(D_SIRE.D0025) & "'"                  '納品日付
            wkstrSQL = wkstrSQL & ", " & CStr(D_SIRE.D0030)                  '取引区分
            wkstrSQL = wkstrSQL & ", " & CStr(D_SIRE.D0040)                  '仕入先CD
            wkstrSQL = wkstrSQL & ",'" & D_SIRE_SQLSTR(D_SIRE.D0050) & "'"                  '伝票番号
            wkstrSQL = wkstrSQL & ", " & CStr(D_SIRE.D0060)                  '訂正回数
            wkstrSQL = wkstrSQL & ", " & CStr(D_SIRE.D0070)                  '取消区分
            wkstrSQL = wkstrSQL & ", " & CStr(D_SIRE.D0080)                  '照合済区分
            wkstrSQL = wkstrSQL & ", " & CStr(D_SIRE.D0090)                  '入力区分
            wkstrSQL = wkstrSQL & ",'" & D_SIRE_SQLSTR(D_SIRE.D0100) & "'"                  ' 登録パターン
            wkstrSQL = wkstrSQL & ", " & CStr(D_SIRE.D0110)                  '伝票単位値引額
            wkstrSQL = wkstrSQL & ",'" & D_SIRE_SQLSTR(D_SIRE.D0120) & "'"                  'ﾒｰｶｰ返品伝票no
            wkstrSQL = wkstrSQL & ",'" & D_SIRE_SQLSTR(D_SIRE.D0130) & "'"                  '登録日付
            wkstrSQL = wkstrSQL & ",'" & D_SIRE_SQLSTR(D_SIRE.D0140) & "'"                  '最終更新日付
            wkstrSQL = wkstrSQL & ",'" & D_SIRE_SQLSTR(D_SIRE.D0150) & "'"                  '非表示区分
            wkstrSQL = wkstrSQL & ",'" & CStr(D_SIRE.D0160) & "'"                  'チェックマーク
            wkstrSQL = wkstrSQL & ",'" & D_SIRE_SQLSTR(D_SIRE.D0170) & "'"                  '伝票額
            wkstrSQL = wkstrSQL & ",'" & D_SIRE_SQLSTR(D_SIRE.D0180) & "'"                  '伝票消費税額
            wkstrSQL = wkstrSQL & ")"

            ' No transaction is opened, so the inserted row stays in the table even if reading
            ' back its number fails below and the function returns False.
            MSTDB.Execute(wkstrSQL)

            'レコード追加時、新たに振られた番号を取得
            wkstrSQL = "SELECT MAX(D0010) As MAXVAL FROM D_SIRE"

            ' The inserted row's number is read back as the table's largest D0010, relying on
            ' newly assigned numbers being the highest.
            RS_D_SIRE = MSTDB.Execute(wkstrSQL)
            ' After this, the buffer identifies the saved row for D_SIRE_UPD or D_SIRE_DEL.
            D_SIRE.D0010 = RS_D_SIRE.Fields("MAXVAL").Value
            RS_D_SIRE.Close()

            D_SIRE_INS = True

        Catch ex As Exception
            ERROR_MESSAGE("", "D_SIRE_INS", ex.Message)
        End Try

    End Function
    '---------------------------------------------------------------------------
    '   機能：D_SIRE(仕入ファイル)UPDATE関数
    '   引数：NON
    '   戻値：True          - 正常終了
    '       ：False         - エラー
    '---------------------------------------------------------------------------
    Public Function D_SIRE_UPD() As Boolean

        ' Rewrites every column of the row identified by D_SIRE.D0010 from the D_SIRE buffer, so
        ' fields the caller does not mean to change must still hold their loaded values.
        D_SIRE_UPD = False

        Try

            Dim wkstrSQL As String = ""

            wkstrSQL = ""
            wkstrSQL = wkstrSQL & "UPDATE D_SIRE"
            wkstrSQL = wkstrSQL & "   SET D0020 = '" & D_SIRE_SQLSTR(D_SIRE.D0020) & "'"    '伝票日付
            wkstrSQL = wkstrSQL & "     , D0025 = '" & D_SIRE_SQLSTR(D_SIRE.D0025) & "'"    '納品日付
            wkstrSQL = wkstrSQL & "     , D0030 =  " & CStr(D_SIRE.D0030)    '取引区分
            wkstrSQL = wkstrSQL & "     , D0040 =  " & CStr(D_SIRE.D0040)    '仕入先CD
            wkstrSQL = wkstrSQL & "     , D0050 = '" & D_SIRE_SQLSTR(D_SIRE.D0050) & "'"    '伝票番号
            wkstrSQL = wkstrSQL & "     , D0060 =  " & CStr(D_SIRE.D0060)    '訂正回数
            wkstrSQL = wkstrSQL & "     , D0070 =  " & CStr(D_SIRE.D0070)    '取消区分
            wkstrSQL = wkstrSQL & "     , D0080 =  " & CStr(D_SIRE.D0080)    '照合済区分
            wkstrSQL = wkstrSQL & "     , D0090 =  " & CStr(D_SIRE.D0090)    '入力区分
            wkstrSQL = wkstrSQL & "     , D0100 = '" & D_SIRE_SQLSTR(D_SIRE.D0100) & "'"    ' 登録パターン
            wkstrSQL = wkstrSQL & "     , D0110 =  " & CStr(D_SIRE.D0110)    '伝票単位値引額
            wkstrSQL = wkstrSQL & "     , D0120 = '" & D_SIRE_SQLSTR(D_SIRE.D0120) & "'"    'ﾒｰｶｰ返品伝票no
            wkstrSQL = wkstrSQL & "     , D0130 = '" & D_SIRE_SQLSTR(D_SIRE.D0130) & "'"    '登録日付
            wkstrSQL = wkstrSQL & "     , D0140 = '" & D_SIRE_SQLSTR(D_SIRE.D0140) & "'"    '最終更新日付
            wkstrSQL = wkstrSQL & "     , D0150 = '" & D_SIRE_SQLSTR(D_SIRE.D0150) & "'"    '非表示区分
            wkstrSQL = wkstrSQL & "     , D0160 =  " & CStr(D_SIRE.D0160)    'チェックマーク
            wkstrSQL = wkstrSQL & "     , D0170 = '" & D_SIRE_SQLSTR(D_SIRE.D0170) & "'"    '伝票合計額
            wkstrSQL = wkstrSQL & "     , D0180 = '" & D_SIRE_SQLSTR(D_SIRE.D0180) & "'"    '伝票消費税額
            ' Only D0010 identifies the row, and this statement never changes D0010 itself. If no
            ' row has that number, the UPDATE changes nothing and the function still returns True.
            wkstrSQL = wkstrSQL & " WHERE D0010 =  " & CStr(D_SIRE.D0010)

            MSTDB.Execute(wkstrSQL)

            D_SIRE_UPD = True

        Catch ex As Exception
            ERROR_MESSAGE("", "D_SIRE_UPD", ex.Message)
        End Try

    End Function
    '---------------------------------------------------------------------------
    '   機能：D_SIRE(仕入ファイル)DELETE関数
    '   引数：intRECNO      - (INP ) レコード番号
    '       ：intDENDT      - (INP ) 伝票日付
    '       ：intSIIRE      - (INP ) 仕入先CD
    '       ：intDENNO      - (INP ) 伝票番号
    '   戻値：True          - 正常終了
    '       ：False         - エラー
    '---------------------------------------------------------------------------
    Public Function D_SIRE_DEL(ByVal intRECNO As Integer, ByVal intDENDT As String, ByVal intSIIRE As Integer, ByVal intDENNO As String) As Boolean

        ' Removes a slip together with its related rows in D_SMEI and D_ZMEI; the three DELETEs
        ' run inside one transaction and are committed together.
        D_SIRE_DEL = False

        Try

            ' The transaction opens before any statement, so a failure in any of the three DELETEs
            ' rolls back all of them.
            MSTDB.BeginTrans()

            Dim wkstrSQL As String = ""

            wkstrSQL = ""
            wkstrSQL = wkstrSQL & "DELETE FROM D_SIRE"
            ' intRECNO is the slip's D0010 record number, the same key that D_SIRE_UPD uses.
            wkstrSQL = wkstrSQL & " WHERE D0010 = " & intRECNO

            MSTDB.Execute(wkstrSQL)

            wkstrSQL = ""
            ' D_SMEI rows are tied to the slip by the same D0010 record number.
            wkstrSQL = wkstrSQL & "DELETE FROM D_SMEI"
            wkstrSQL = wkstrSQL & " WHERE D0010 = " & intRECNO

            MSTDB.Execute(wkstrSQL)

            wkstrSQL = ""
            ' D_ZMEI rows are matched by slip date, supplier code and slip number in its own
            ' columns D0030, D0090 and D0100, not by record number; the text keys are
            ' quote-escaped.
            wkstrSQL = wkstrSQL & "DELETE FROM D_ZMEI"
            wkstrSQL = wkstrSQL & " WHERE D0030 = '" & D_SIRE_SQLSTR(intDENDT) & "'"
            wkstrSQL = wkstrSQL & "   AND D0090 =  " & CStr(intSIIRE)
            wkstrSQL = wkstrSQL & "   AND D0100 = '" & D_SIRE_SQLSTR(intDENNO) & "'"

            MSTDB.Execute(wkstrSQL)

            ' Commit happens only after all three DELETEs succeed. A DELETE that matches no rows
            ' is not an error, so a slip that is already gone still returns True.
            MSTDB.CommitTrans()


            D_SIRE_DEL = True

        Catch ex As Exception
            ' Undoes any DELETEs that already ran, so D_SIRE, D_SMEI and D_ZMEI are left as they
            ' were before the call.
            MSTDB.RollbackTrans()

            ERROR_MESSAGE("", "D_SIRE_DEL", ex.Message)
        End Try

    End Function
    '---------------------------------------------------------------------------
    '   機能：SQL文字列リテラル用に引用符をエスケープ
    '   引数：strVAL        - (INP ) 値
    '   戻値：エスケープ後の値
    '---------------------------------------------------------------------------
    Private Function D_SIRE_SQLSTR(ByVal strVAL As String) As String

        ' Doubles every single quote so the value can sit inside a SQL string literal: A'B becomes
        ' A''B, which the database reads back as A'B. Values written as numbers through CStr do
        ' not pass through here.
        Return Replace(strVAL, "'", "''")

    End Function

End Module
