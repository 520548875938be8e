' Rebuilds the stock-detail rows in D_ZMEI for one period or one posting date, optionally limited
' to one product code. It first deletes the rows an earlier run would have written for the same
' key. It then reads three sources in turn: sales lines (D_UMEI joined to D_URIF), purchase and
' return lines (D_SMEI joined to D_SIRE), and stock movements (D_IOSU). For each source row it
' fills the shared D_ZMEI record and writes it with D_ZMEI_INS. Bundled items are converted to
' their base code through M_ITEM_GET. Mode "0" keys everything on the period; any other mode keys
' on the posting date in strEND.
Partial Module mod72MPOSDAT

    '-------------------------------------------------------------------------------
    '　機能：在庫明細作成処理
    '　引数：strMODE      : (  0)期間指定
    '　　　：strSTART     : 処理開始日
    '　　　：strEND       : 処理終了日
    '　　　：strTDATE     : 登録日(nothing = 現在日付)
    '　　　：strKUBUN     : 商品区分（0:商品(無条件)、1:変更(Old→New)、2:変更(New→Old)
    '          strJANCD     : 対象ＪＡＮ(nothing = 全て)
    '　戻値：なし
    '-------------------------------------------------------------------------------
    Public Sub ZAIKO_MEISAI_SAKUSEI3(
                 ByVal strMODE As String,
                 ByVal strSTART As String,
                 ByVal strEND As String,
                 ByVal strTDATE As String,
                 ByVal strKUBUN As String,
                 Optional ByVal strJANCD As String = ""
                 )
        '-------------------------------------------------------------------------------
        Dim w_STARTDATE As String
        Dim w_ENDDATE As String
        Dim w_SQL As String
        Dim w_RecordsAffected As Object
        Dim w_EDATE As String
        Dim w_DENKB As String
        Dim w_KDATE As String
        Dim w_KUBUN As String
        Dim w_KAKUT As String

        ' Any failure in a delete, query or insert jumps to the Catch below, which reports it and
        ' returns; nothing in this method undoes statements already executed.
        Try
            '開始／終了日付を変換(yyyymmddに）
            w_STARTDATE = Replace(Mid(strSTART, 1, 4) & Mid(strSTART, 6, 2) & Mid(strSTART, 9, 2), "'", "''")
            ' The arguments are expected as yyyy/mm/dd; characters 1-4, 6-7 and 9-10 are joined,
            ' so "YYYY/MM/DD" becomes "YYYYMMDD", the form stored in D_UMEI.D0010 and the D0130
            ' columns queried below.
            w_ENDDATE = Replace(Mid(strEND, 1, 4) & Mid(strEND, 6, 2) & Mid(strEND, 9, 2), "'", "''")

            'Z明細 既存データ削除
            If strJANCD = "" Then
                ' Mode "0" removes rows by the unconverted start date, which is what each insert
                ' below writes to D0010, and keeps rows whose category D0040 is '0'.
                If strMODE = "0" Then
                    w_SQL = "DELETE FROM D_ZMEI" &
                            " WHERE D0010 = '" & Replace(strSTART, "'", "''") & "'" &
                            " AND D0040 <> '0'"
                    MSTDB.Execute(w_SQL, w_RecordsAffected)
                Else
                    ' Other modes remove by D0080, which every insert below fills with the source
                    ' posting date as yyyy/mm/dd, the same form as strEND; rows of every category,
                    ' including '0', go.
                    w_SQL = "DELETE FROM D_ZMEI" &
                            " WHERE D0080 = '" & Replace(strEND, "'", "''") & "'"
                    MSTDB.Execute(w_SQL, w_RecordsAffected)
                End If
            Else
                ' With a product code, the delete clears the rows of that code whose category is
                ' not '0', limited to the same date the mode deletes by above. Rows stored under a
                ' base code at the bundle step are matched only when that base code is passed.
                w_SQL = "DELETE FROM D_ZMEI" &
                        " WHERE D0020 = '" & Replace(strJANCD, "'", "''") & "'" &
                        " AND D0040 <> '0'" &
                        If(strMODE = "0", " AND D0010 = '" & Replace(strSTART, "'", "''") & "'", " AND D0080 = '" & Replace(strEND, "'", "''") & "'")
                MSTDB.Execute(w_SQL, w_RecordsAffected)
            End If

            '販売データ検索
            w_SQL = ""
            ' One result row per sale date and product: quantities and sale amounts are summed,
            ' and the highest cost of the group is kept as the unit cost.
            w_SQL = w_SQL & "SELECT"
            w_SQL = w_SQL & "  D_UMEI.D0060 AS JANCD"
            w_SQL = w_SQL & ", D_UMEI.D0010 AS EDATE"
            w_SQL = w_SQL & ", SUM(D_UMEI.D0080) AS SURYO"
            w_SQL = w_SQL & ", SUM(D_UMEI.D0270) AS BAIKA"
            w_SQL = w_SQL & ", MAX(D_UMEI.D0100) AS GENKA"
            ' Each sales line is matched to its header on all three of D0010, D0020 and D0030.
            w_SQL = w_SQL & "  FROM D_UMEI INNER Join D_URIF On (D_UMEI.D0030 = D_URIF.D0030) And (D_UMEI.D0020 = D_URIF.D0020) And (D_UMEI.D0010 = D_URIF.D0010)"
            ' D_UMEI.D0010 holds yyyymmdd, so it is compared with the converted dates, not the raw
            ' arguments.
            If strMODE = "0" Then
                '作成期間
                w_SQL = w_SQL & " WHERE D_UMEI.D0010 >= '" & w_STARTDATE & "'"
                w_SQL = w_SQL & "   AND D_UMEI.D0010 <= '" & w_ENDDATE & "'"
            Else
                '作成日付
                w_SQL = w_SQL & " WHERE D_UMEI.D0010 =  '" & w_ENDDATE & "'"
            End If
            If strJANCD <> "" Then
                '対象商品
                w_SQL = w_SQL & "   AND D_UMEI.D0060 = '" & Replace(strJANCD, "'", "''") & "'"
            End If
            w_SQL = w_SQL & "   AND D_URIF.D0080 = '0' AND D_URIF.D0090 = 0"
            ' Example: two lines of one code on one day with quantities 2 and 3 give a single row
            ' with SURYO 5.
            w_SQL = w_SQL & " GROUP BY D_UMEI.D0010, D_UMEI.D0060"
            ' Lines with an empty product code are dropped here, so no detail row is written
            ' without a code.
            w_SQL = w_SQL & " HAVING D_UMEI.D0060 <>''"
            RS_D_UMEI = MSTDB.Execute(w_SQL, w_RecordsAffected)
            With RS_D_UMEI
                Do Until .EOF
                    ' D0010 always gets the raw start argument, which is the key the mode "0"
                    ' delete uses on the next run.
                    D_ZMEI.D0010 = strSTART              '日付
                    If IsDBNull(.Fields("JANCD").Value) Then
                        D_ZMEI.D0020 = ""                    'ＪＡＮコード
                    Else
                        D_ZMEI.D0020 = .Fields("JANCD").Value    'ＪＡＮコード
                    End If
                    If IsDBNull(.Fields("EDATE").Value) Then
                        w_EDATE = ""
                    Else
                        w_EDATE = .Fields("EDATE").Value
                    End If
                    ' Reformats the yyyymmdd sale date with slashes; an empty or null date yields
                    ' "//".
                    D_ZMEI.D0030 = Mid(w_EDATE, 1, 4) & "/" & Mid(w_EDATE, 5, 2) & "/" & Mid(w_EDATE, 7, 2)     '日付
                    '現在庫区分
                    D_ZMEI.D0040 = 4                                                                            '【４：売上】
                    D_ZMEI.D0050 = 0                                                                            '伝区
                    If IsDBNull(.Fields("SURYO").Value) Then
                        D_ZMEI.D0060 = 0                                                                        '数量
                    Else
                        D_ZMEI.D0060 = .Fields("SURYO").Value                                                   '数量
                    End If
                    ' Sales reduce stock, so the summed quantity is stored negative: 5 sold
                    ' becomes -5.
                    D_ZMEI.D0060 = D_ZMEI.D0060 * -1                                                            '数量
                    If IsDBNull(.Fields("GENKA").Value) Then
                        D_ZMEI.D0070 = 0                                                                        'TANKA
                    Else
                        ' CInt rounds to the nearest whole number, halves going to the even one,
                        ' so a cost of 12.5 is stored as 12.
                        D_ZMEI.D0070 = CInt(.Fields("GENKA").Value)                                             'TANKA
                    End If
                    ' For a bundled item (D0210 set and D0160 numeric) the row is moved to the
                    ' D0210 code and converted to its units: with D0160 = 6, a quantity of -2 at
                    ' 600 becomes -12 at 100. The lookup uses the original code, before it is
                    ' replaced.
                    If M_ITEM_GET(D_ZMEI.D0020) = True Then
                        If M_ITEM.D0210 <> "" AndAlso IsNumeric(M_ITEM.D0160) = True Then               '合算品
                            D_ZMEI.D0020 = M_ITEM.D0210                     'ＪＡＮコード
                            D_ZMEI.D0060 = D_ZMEI.D0060 * CDbl(M_ITEM.D0160)
                            D_ZMEI.D0070 = D_ZMEI.D0070 / CDbl(M_ITEM.D0160)
                        End If
                    End If
                    ' This date is taken from the same sale date column the non-zero mode filters
                    ' on, so a rerun for that date finds these rows through the D0080 delete
                    ' above.
                    D_ZMEI.D0080 = Mid(w_EDATE, 1, 4) & "/" & Mid(w_EDATE, 5, 2) & "/" & Mid(w_EDATE, 7, 2)     '発生日付(区分が３の場合に必要（作成日付 - 発生日付）
                    D_ZMEI.D0090 = 0
                    D_ZMEI.D0100 = ""
                    If IsDBNull(.Fields("BAIKA").Value) Then
                        D_ZMEI.D0110 = 0                                                                        '原価金額(売上）
                    Else
                        ' Only sales rows carry an amount in D0110; the other two sources write 0.
                        D_ZMEI.D0110 = .Fields("BAIKA").Value                                                   '原価金額(売上）
                    End If
                    D_ZMEI.D0120 = SYS_EDATE                                    '作成日付
                    ' D_ZMEI is a single shared record; every field it uses is reassigned for each
                    ' source row before the insert, so values from an earlier row do not leak into
                    ' this one.
                    D_ZMEI_INS()

                    .MoveNext()
                Loop
                ' Closed before the same recordset variable is reused for the purchase query.
                .Close()
            End With

            '仕入／返品データ検索
            w_SQL = ""
            ' No grouping here: each purchase or return detail line becomes its own D_ZMEI row.
            w_SQL = w_SQL & "SELECT"
            w_SQL = w_SQL & "  D_SMEI.D0030 AS JANCD"
            w_SQL = w_SQL & ", D_SMEI.D0050 AS SURYO"
            w_SQL = w_SQL & ", D_SMEI.D0060 AS GENKA"
            w_SQL = w_SQL & ", D_SIRE.D0020 AS EDATE"
            w_SQL = w_SQL & ", D_SIRE.D0030 AS DENKB"
            w_SQL = w_SQL & ", D_SIRE.D0130 AS KDATE"
            w_SQL = w_SQL & "  FROM D_SMEI INNER Join D_SIRE On D_SMEI.D0010 = D_SIRE.D0010"
            If strMODE = "0" Then
                ' D_SIRE.D0020 is compared with the unconverted arguments, unlike the sales and
                ' movement queries, and is copied below into D0030 without reformatting.
                w_SQL = w_SQL & " WHERE D_SIRE.D0020 >= '" & Replace(strSTART, "'", "''") & "'"
                w_SQL = w_SQL & "   AND D_SIRE.D0020 <= '" & Replace(strEND, "'", "''") & "'"
            Else
                ' D_SIRE.D0130 is compared in yyyymmdd form and is the date later written to
                ' D0080, so the delete by D0080 matches these rows on a rerun.
                w_SQL = w_SQL & " WHERE D_SIRE.D0130 =  '" & w_ENDDATE & "'"
            End If
            If strJANCD <> "" Then
                w_SQL = w_SQL & "   AND D_SMEI.D0030 = '" & Replace(strJANCD, "'", "''") & "'"
            End If
            w_SQL = w_SQL & "   AND D_SIRE.D0140 = '1'"
            RS_D_UMEI = MSTDB.Execute(w_SQL, w_RecordsAffected)
            With RS_D_UMEI
                Do Until .EOF
                    D_ZMEI.D0010 = strSTART              '日付

                    If IsDBNull(.Fields("JANCD").Value) Then
                        D_ZMEI.D0020 = ""                    'ＪＡＮコード
                    Else
                        D_ZMEI.D0020 = .Fields("JANCD").Value    'ＪＡＮコード
                    End If
                    If IsDBNull(.Fields("EDATE").Value) Then
                        D_ZMEI.D0030 = ""
                    Else
                        D_ZMEI.D0030 = .Fields("EDATE").Value     '日付
                    End If
                    '現在庫区分
                    D_ZMEI.D0040 = 1                                                '【１：仕入／２：返品】
                    If IsDBNull(.Fields("SURYO").Value) Then
                        D_ZMEI.D0060 = 0                                                                        '数量
                    Else
                        D_ZMEI.D0060 = .Fields("SURYO").Value                '数量
                    End If
                    If IsDBNull(.Fields("DENKB").Value) Then
                        w_DENKB = ""
                    Else
                        w_DENKB = .Fields("DENKB").Value
                    End If
                    ' Slip kind "10" counts as an inflow; "20" and "40" are stored with D0050 = 2
                    ' and a negated quantity, so a return of 4 becomes -4. Other kinds leave D0050
                    ' as the previous row set it.
                    Select Case w_DENKB
                        Case "10"                                                   '仕入
                            D_ZMEI.D0050 = 1
                        Case "20"                                                   '返品
                            D_ZMEI.D0050 = 2
                            D_ZMEI.D0060 = D_ZMEI.D0060 * -1
                        Case "40"                                                   '委託精算返品
                            D_ZMEI.D0050 = 2
                            D_ZMEI.D0060 = D_ZMEI.D0060 * -1
                    End Select
                    If IsDBNull(.Fields("GENKA").Value) Then
                        D_ZMEI.D0070 = 0                                                                        'TANKA
                    Else
                        D_ZMEI.D0070 = CInt(.Fields("GENKA").Value)                '単価金額(売上）
                    End If
                    ' Same bundle conversion as for sales, applied after the return sign so a
                    ' negated quantity stays negative when multiplied.
                    If M_ITEM_GET(D_ZMEI.D0020) = True Then
                        If M_ITEM.D0210 <> "" AndAlso IsNumeric(M_ITEM.D0160) = True Then
                            D_ZMEI.D0020 = M_ITEM.D0210                     'ＪＡＮコード
                            D_ZMEI.D0060 = D_ZMEI.D0060 * CDbl(M_ITEM.D0160)
                            D_ZMEI.D0070 = D_ZMEI.D0070 / CDbl(M_ITEM.D0160)
                        End If
                    End If
                    If IsDBNull(.Fields("KDATE").Value) Then
                        w_KDATE = ""
                    Else
                        w_KDATE = .Fields("KDATE").Value
                    End If
                    ' Reformats the yyyymmdd D0130 value with slashes; it is the column the
                    ' non-zero mode selects by.
                    D_ZMEI.D0080 = Mid(w_KDATE, 1, 4) & "/" & Mid(w_KDATE, 5, 2) & "/" & Mid(w_KDATE, 7, 2)     '発生日付(区分が３の場合に必要（作成日付 - 発生日付）
                    D_ZMEI.D0090 = 0
                    D_ZMEI.D0100 = ""
                    D_ZMEI.D0110 = 0
                    D_ZMEI.D0120 = SYS_EDATE                                    '作成日付

                    ' Only the three slip kinds handled above are written; other kinds would carry
                    ' a stale D0050, and they are skipped here.
                    If w_DENKB = "10" OrElse w_DENKB = "20" OrElse w_DENKB = "40" Then            '商品売上のみ
                        D_ZMEI_INS()
                    End If

                    .MoveNext()
                Loop
                .Close()
            End With

            w_SQL = ""
            ' Stock movements: shelf in/out and transfers in/out, one D_ZMEI row per D_IOSU
            ' record.
            w_SQL = w_SQL & "SELECT"
            w_SQL = w_SQL & "  D0020      AS EDATE"
            w_SQL = w_SQL & ", D0040      AS KUBUN"
            w_SQL = w_SQL & ", D0030      AS JANCD"
            w_SQL = w_SQL & ", D0050      AS SURYO"
            w_SQL = w_SQL & ", D0090      AS DENNO"
            w_SQL = w_SQL & ", D0110      AS TENPO"
            w_SQL = w_SQL & ", D0120      AS TANKA"
            w_SQL = w_SQL & ", D0130      AS KAKUT"
            w_SQL = w_SQL & "  FROM D_IOSU"
            If strMODE = "0" Then
                w_SQL = w_SQL & " WHERE D0020 >= '" & w_STARTDATE & "'"
                w_SQL = w_SQL & "   AND D0020 <= '" & w_ENDDATE & "'"
            Else
                w_SQL = w_SQL & " WHERE D0130 =  '" & w_ENDDATE & "'"
            End If
            ' Zero-quantity movements are excluded, so every row written carries a quantity.
            w_SQL = w_SQL & "   AND D0050 <>  0"
            w_SQL = w_SQL & "   AND D0080 =  '1'"
            If strJANCD <> "" Then
                '対象商品
                w_SQL = w_SQL & "   AND D0030 = '" & Replace(strJANCD, "'", "''") & "'"
            End If
            ' A separate recordset from the one used for sales and purchases, closed at the end of
            ' its own loop.
            RS_D_IOSU = MSTDB.Execute(w_SQL, w_RecordsAffected)
            With RS_D_IOSU
                Do Until .EOF
                    D_ZMEI.D0010 = strSTART              '日付
                    If IsDBNull(.Fields("JANCD").Value) Then
                        D_ZMEI.D0020 = ""                    'ＪＡＮコード
                    Else
                        D_ZMEI.D0020 = .Fields("JANCD").Value    'ＪＡＮコード
                    End If
                    If IsDBNull(.Fields("EDATE").Value) Then
                        w_EDATE = ""
                    Else
                        w_EDATE = .Fields("EDATE").Value
                    End If
                    D_ZMEI.D0030 = Mid(w_EDATE, 1, 4) & "/" & Mid(w_EDATE, 5, 2) & "/" & Mid(w_EDATE, 7, 2)     '日付
                    '現在庫区分
                    If IsDBNull(.Fields("KUBUN").Value) Then
                        w_KUBUN = ""
                    Else
                        w_KUBUN = .Fields("KUBUN").Value
                    End If
                    ' Kinds "1" and "2" map to category 3 and kinds "4" and "5" to category 2,
                    ' with D0050 1 for in and 2 for out. Any other kind sets D0050 to an empty
                    ' value and leaves D0040 as the previous row set it.
                    Select Case w_KUBUN                                 '区分
                        Case "1"                                            '棚入
                            D_ZMEI.D0040 = 3
                            D_ZMEI.D0050 = 1
                        Case "2"                                            '棚出
                            D_ZMEI.D0040 = 3
                            D_ZMEI.D0050 = 2
                        Case "4"                                            '移動入
                            D_ZMEI.D0040 = 2
                            D_ZMEI.D0050 = 1
                        Case "5"                                            '移動出
                            D_ZMEI.D0040 = 2
                            D_ZMEI.D0050 = 2
                        Case Else                                           'その他
                            D_ZMEI.D0050 = ""
                    End Select
                    If IsDBNull(.Fields("SURYO").Value) Then
                        D_ZMEI.D0060 = 0                                                                        '数量
                    Else
                        ' The quantity is taken as stored; unlike sales and returns, no sign is
                        ' applied for the outgoing kinds.
                        D_ZMEI.D0060 = .Fields("SURYO").Value                                                   '数量
                    End If
                    If IsDBNull(.Fields("TANKA").Value) Then
                        D_ZMEI.D0070 = 0                                                                        'TANKA
                    Else
                        D_ZMEI.D0070 = CInt(.Fields("TANKA").Value)                                             'TANKA
                    End If
                    If M_ITEM_GET(D_ZMEI.D0020) = True Then
                        If M_ITEM.D0210 <> "" AndAlso IsNumeric(M_ITEM.D0160) = True Then
                            D_ZMEI.D0020 = M_ITEM.D0210                     'ＪＡＮコード
                            D_ZMEI.D0060 = D_ZMEI.D0060 * CDbl(M_ITEM.D0160)
                            D_ZMEI.D0070 = D_ZMEI.D0070 / CDbl(M_ITEM.D0160)
                        End If
                    End If
                    If IsDBNull(.Fields("KAKUT").Value) Then
                        w_KAKUT = ""
                    Else
                        w_KAKUT = .Fields("KAKUT").Value
                    End If
                    ' D0130 of D_IOSU is the column the non-zero mode filters on, reformatted with
                    ' slashes to match the D0080 delete.
                    D_ZMEI.D0080 = Mid(w_KAKUT, 1, 4) & "/" & Mid(w_KAKUT, 5, 2) & "/" & Mid(w_KAKUT, 7, 2)     '発生日付(区分が３の場合に必要（作成日付 - 発生日付）
                    If IsDBNull(.Fields("TENPO").Value) Then
                        D_ZMEI.D0090 = 0                                    '移動先
                    Else
                        ' Only movement rows fill the destination in D0090 and the source slip in
                        ' D0100; the other sources write 0 and an empty string.
                        D_ZMEI.D0090 = .Fields("TENPO").Value               '移動先
                    End If
                    If IsDBNull(.Fields("DENNO").Value) Then
                        D_ZMEI.D0100 = ""                                   '発生伝票
                    Else
                        D_ZMEI.D0100 = .Fields("DENNO").Value               '発生伝票
                    End If
                    D_ZMEI.D0110 = 0
                    D_ZMEI.D0120 = SYS_EDATE                                '作成日付
                    D_ZMEI_INS()
                    .MoveNext()
                Loop
                .Close()
            End With

        Catch ex As Exception
            ' Errors are passed on by message only; the sub returns normally, so callers cannot
            ' tell from a return value that the rebuild stopped part way.
            ERROR_MESSAGE("", "ZAIKO_MEISAI_SAKUSEI3", ex.Message)
        End Try
    End Sub

End Module
