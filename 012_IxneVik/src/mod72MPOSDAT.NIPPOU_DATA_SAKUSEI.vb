' Builds daily report rows for one date, or for an inclusive date range, in the module's shared
' report buffer. D_NIPO_COUNT is reset first. Next come grouped sales queries handed to
' URIAGE_DATA_SET, then deposit and withdrawal slips, then cash-on-hand rows, then purchase,
' return and transfer rows, and finally W_NIPO_ASSYUKU. Each row is staged in the shared D_NIPO
' record and passed to NIPPOU_TBL_SET. The cash totals scan D_NIPO_TB, so that step must come
' after the sales and deposit steps. Any exception is reported through ERROR_MESSAGE and makes the
' function return False.
Imports ADODB

Partial Module mod72MPOSDAT
    '-------------------------------------------------------------------------------
    '　機能：日報データ作成（同一日付の一括作成
    '　引数：処理日付（自）
    '　　　：処理日付（至）
    '　戻値：True:正常終了、False:異常終了
    '-------------------------------------------------------------------------------
    Public Function NIPPOU_DATA_SAKUSEI(ByVal W_NDATE1 As String, ByVal W_NDATE2 As String) As Boolean
        ' Holds the summary name from D_TEKI.D0070. It is assigned only when both dates are equal,
        ' because the range query does not select that column.
        Dim WRIYU As String
        Dim PROC_NAME As String
        Dim SQLStmt As String
        Dim SQLStmt2 As String
        ' Carries D_URIF.D1010, the account code, for the current deposit or withdrawal row.
        Dim W_URIAGE_GNO As Integer
        ' Carries D_URIF.D0120, the denomination code, which is also the second key for
        ' M_RIYU_GET.
        Dim W_URIAGE_JNO As Integer
        ' Carries D_UTRI.D0040, the partner code, used for the M_TORI lookup and as D_NIPO.D0020.
        Dim W_URIAGE_TSU As Integer
        Dim I As Integer
        ' Theoretical cash balance: change fund plus cash sales plus deposits minus withdrawals.
        Dim W_KARI_KIN As Integer
        ' Register cash (D_UREG.D0100) minus the theoretical balance. A negative value means the
        ' register holds less than expected.
        Dim W_KASI_KIN As Integer
        ' Sum of D0090 plus D0095 over buffered rows labelled 現金売上 or 現金返金.
        Dim KIN_PLUS As Integer
        ' Sum of D0090 over buffered rows labelled 現金入金.
        Dim GIN_PLUS As Integer
        ' Sum of D0090 over buffered rows labelled 現金出金.
        Dim GIN_MINUS As Integer

        ' Starts at False so that any path ending in the Catch block reports failure.
        NIPPOU_DATA_SAKUSEI = False
        ' Passed to ERROR_MESSAGE so the log shows which procedure failed.
        PROC_NAME = "NIPPOU_DATA_SAKUSEI"

        Try
            ' The dates are concatenated into quoted SQL literals, so embedded quotes are doubled.
            ' Both dates are treated the same way, so the later equality checks between them still
            ' hold.
            W_NDATE1 = Replace(W_NDATE1, "'", "''")
            W_NDATE2 = Replace(W_NDATE2, "'", "''")

            '-------------------------------------------------------------------------------
            ' 日報データ作成（同一日付の一括作成
            '-------------------------------------------------------------------------------
            D_NIPO_COUNT = 0

            '------------------------
            '売上データセット
            '------------------------
            SQLStmt = ""
            ' First sales query: sums D0100, D0110 and D0120 of D_UMX2 per combination of the
            ' grouping columns, for every D0050 except 3.
            SQLStmt += "SELECT"
            SQLStmt += "  D_UMEX.D0050      AS S0050"
            SQLStmt += ", D_UMEX.D0060      AS S0060"

            ' When system setting 113 has PARA2 = "1", D0070 is added to the SELECT. The matching
            ' GROUP BY addition below must stay in step, or the query would select a column that
            ' is neither grouped nor aggregated.
            If M_SYSF_TB(113).PARA2 = "1" Then '2020/01/31_障害№045対応 START
                SQLStmt += ", D_UMEX.D0070      AS S0070"
            End If '2020/01/31_障害№045対応 END

            ' The SELECT columns here and the GROUP BY list after the WHERE clause must name the
            ' same columns.
            SQLStmt += ", D_UMEX.D0090      AS S0090"
            SQLStmt += ", D_UMEX.D0130      AS S0130"
            SQLStmt += ", D_UMEX.D0150      AS S0150"
            SQLStmt += ", SUM(D_UMEX.D0100) As S0100"
            SQLStmt += ", SUM(D_UMEX.D0110) As S0110"
            SQLStmt += ", SUM(D_UMEX.D0120) As S0120"

            SQLStmt += "  FROM D_UMX2 AS D_UMEX"

            '処理区分 = 1 列車売上

            If W_NDATE1 = W_NDATE2 Then
                ' A single date uses equality; a range uses inclusive bounds on both ends.
                SQLStmt = SQLStmt & " WHERE D_UMEX.D0010 =  '" & W_NDATE1 & "'"
            Else
                SQLStmt = SQLStmt & " WHERE D_UMEX.D0010 >= '" & W_NDATE1 & "'"
                SQLStmt = SQLStmt & "   AND D_UMEX.D0010 <= '" & W_NDATE2 & "'"
            End If
            ' D0050 = 3 is left out here because the second query collects those rows with a
            ' coarser grouping.
            SQLStmt += "   AND D_UMEX.D0050 <> 3"   '2019/02/05_支払マスター（領収書等）対応
            SQLStmt += " GROUP BY D_UMEX.D0050, D_UMEX.D0060"
            If M_SYSF_TB(113).PARA2 = "1" Then '2020/01/31_障害№045対応 START
                SQLStmt += ", D_UMEX.D0070"
            End If '2020/01/31_障害№045対応 END
            SQLStmt += ", D_UMEX.D0090, D_UMEX.D0130, D_UMEX.D0150"

            ' The open recordset and the start date go to URIAGE_DATA_SET, which consumes the
            ' grouped rows.
            Call URIAGE_DATA_SET(MSTDB.Execute(SQLStmt), W_NDATE1)

            '------------------------
            '売上データセット（EK対応）20170210
            '------------------------
            '支払マスター（領収書等）の合計として表示する 2019/02/05_支払マスター（領収書等）対応
            SQLStmt = ""
            ' Second sales query, for D0050 = 3 only. D0130 is neither selected nor grouped, so
            ' rows that differ only in D0130 collapse into one total.
            SQLStmt += "SELECT"
            SQLStmt += "  D_UMEX.D0050      AS S0050"
            SQLStmt += ", D_UMEX.D0060      AS S0060"

            If M_SYSF_TB(113).PARA2 = "1" Then '2020/01/31_障害№045対応 START
                SQLStmt += ", D_UMEX.D0070      AS S0070"
            End If '2020/01/31_障害№045対応 END

            '2019/02/05_支払マスター（領収書等）対応 START
            SQLStmt += ", D_UMEX.D0090      AS S0090"
            '2019/02/05_支払マスター（領収書等）対応 END
            SQLStmt += ", D_UMEX.D0150      AS S0150"
            ' The same three sums as the first query, so URIAGE_DATA_SET can read both recordsets
            ' with the same column names.
            SQLStmt += ", SUM(D_UMEX.D0100) As S0100"
            SQLStmt += ", SUM(D_UMEX.D0110) As S0110"
            SQLStmt += ", SUM(D_UMEX.D0120) As S0120"

            SQLStmt += "  FROM D_UMX2 AS D_UMEX"

            '処理区分 = 9 経理売上単品
            If W_NDATE1 = W_NDATE2 Then
                ' The date filter is built the same way as in the first query.
                SQLStmt = SQLStmt & " WHERE D_UMEX.D0010 =  '" & W_NDATE1 & "'"
            Else
                SQLStmt = SQLStmt & " WHERE D_UMEX.D0010 >= '" & W_NDATE1 & "'"
                SQLStmt = SQLStmt & "   AND D_UMEX.D0010 <= '" & W_NDATE2 & "'"
            End If
            SQLStmt = SQLStmt & "   AND D_UMEX.D0050 =  3"   '2017/03/23 EK対応
            ' Unlike the first query, the whole GROUP BY head is written in each branch. D0070 is
            ' grouped only when it was selected under the same setting.
            If M_SYSF_TB(113).PARA2 = "1" Then '2020/01/31_障害№045対応 START
                SQLStmt += " GROUP BY D_UMEX.D0050, D_UMEX.D0060, D_UMEX.D0070"
            Else
                SQLStmt += " GROUP BY D_UMEX.D0050, D_UMEX.D0060"
            End If '2020/01/31_障害№045対応 END
            ' D0090 and D0150 complete the grouping and match the SELECT list of this query.
            SQLStmt += ", D_UMEX.D0090, D_UMEX.D0150"

            ' The D0050 = 3 totals go through the same routine after the other categories.
            Call URIAGE_DATA_SET(MSTDB.Execute(SQLStmt), W_NDATE1)

            ' Trace marker for the start of the deposit and withdrawal step.
            TraceOut("■■入金／出金", 0)

            '------------------------
            '入金出金データセット
            '------------------------
            '処理区分 = 3 入金 ,処理区分 = 4 出金
            If W_NDATE1 = W_NDATE2 Then
                ' For a single date, individual slips are read with department, reason and summary
                ' name. For a range, D0440 is summed per category, partner, denomination and
                ' account, and D0020, D0030 and D0070 are left out. The loop below relies on that
                ' difference.
                SQLStmt = ""
                SQLStmt += "Select D_URIF.D0010"
                SQLStmt += ", D_URIF.D0020"        '部門ＣＤ
                SQLStmt += ", D_URIF.D0030"        '理由ＣＤ
                SQLStmt += ", D_URIF.D0060"        '処理区分
                SQLStmt += ", D_URIF.D0120"        '金種ＣＤ
                SQLStmt += ", D_URIF.D0440"        '現在数
                SQLStmt += ", D_URIF.D1010"        '勘定科目Ｃｄ
                SQLStmt += ", D_UTRI.D0040"        '取引先ＣＤ
                SQLStmt += ", D_TEKI.D0070"        '摘要名
                ' Each slip must have a matching D_UTRI row on date, department and reason. D_TEKI
                ' is left-joined, so a missing summary gives NULL rather than dropping the slip.
                SQLStmt += "  FROM (D_URIF INNER JOIN D_UTRI"
                SQLStmt += "    On (D_URIF.D0030 = D_UTRI.D0030)"
                SQLStmt += "   And (D_URIF.D0020 = D_UTRI.D0020)"
                SQLStmt += "   And (D_URIF.D0010 = D_UTRI.D0010))"
                SQLStmt += "  LEFT JOIN D_TEKI On (D_URIF.D0030 = D_TEKI.D0060) And (D_URIF.D0020 = D_TEKI.D0050) And (D_URIF.D0010 = D_TEKI.D0010)"
                If W_NDATE1 = W_NDATE2 Then
                    SQLStmt = SQLStmt & " WHERE D_URIF.D0010 =  '" & W_NDATE1 & "'"
                Else
                    SQLStmt = SQLStmt & " WHERE D_URIF.D0010 >= '" & W_NDATE1 & "'"
                    SQLStmt = SQLStmt & "   AND D_URIF.D0010 <= '" & W_NDATE2 & "'"
                End If
                ' Keeps processing categories 3 and 4. The remaining conditions restrict the
                ' result to slips whose D0080 is '0' and D0090 is 0.
                SQLStmt = SQLStmt & "   AND (D_URIF.D0060 = '3' OR D_URIF.D0060 = '4')"
                SQLStmt = SQLStmt & "   AND (D_URIF.D0080 = '0')" '入出金別伝票ＮＯ = 0 の伝票
                SQLStmt = SQLStmt & "   AND (D_URIF.D0090 =  0 )"  '0:通常、1:復活、2:キャンセル
                ' Rows are ordered by category, partner, denomination and then amount.
                SQLStmt += " ORDER BY D_URIF.D0060, D_UTRI.D0040, D_URIF.D0120, D_URIF.D0440"
            Else
                ' The range variant aggregates the amounts, so it reads S0440 instead of D0440.
                SQLStmt = ""
                SQLStmt += "Select "
                SQLStmt += "  D_URIF.D0060"      '処理区分
                SQLStmt += ", D_URIF.D0120"      '金種ＣＤ
                SQLStmt += ", SUM(D_URIF.D0440) AS S0440"   '現在数
                SQLStmt += ", D_URIF.D1010"      '勘定科目Ｃｄ
                SQLStmt += ", D_UTRI.D0040"      '取引先ＣＤ
                SQLStmt += "  FROM (D_URIF INNER JOIN D_UTRI"
                SQLStmt += "    On (D_URIF.D0030 = D_UTRI.D0030)"
                SQLStmt += "   And (D_URIF.D0020 = D_UTRI.D0020)"
                SQLStmt += "   And (D_URIF.D0010 = D_UTRI.D0010))"
                SQLStmt += "  LEFT JOIN D_TEKI On (D_URIF.D0030 = D_TEKI.D0060) And (D_URIF.D0020 = D_TEKI.D0050) And (D_URIF.D0010 = D_TEKI.D0010)"
                SQLStmt = SQLStmt & " WHERE D_URIF.D0010 >= '" & W_NDATE1 & "'"
                SQLStmt = SQLStmt & "   AND D_URIF.D0010 <= '" & W_NDATE2 & "'"
                SQLStmt = SQLStmt & "   AND (D_URIF.D0060 = '3' OR D_URIF.D0060 = '4')"
                SQLStmt = SQLStmt & "   AND (D_URIF.D0080 = '0')" '入出金別伝票ＮＯ = 0 の伝票
                SQLStmt = SQLStmt & "   AND (D_URIF.D0090 =  0 )"  '0:通常、1:復活、2:キャンセル
                ' Every non-aggregated selected column appears in the GROUP BY, so D0440 is summed
                ' per distinct key.
                SQLStmt += " GROUP BY D_URIF.D0060, D_UTRI.D0040, D_URIF.D0120, D_URIF.D1010"
                SQLStmt += " ORDER BY D_URIF.D0060, D_UTRI.D0040, D_URIF.D0120, D_URIF.D1010"
            End If

            ' RS_D_URIF is a shared recordset. The purchase step reuses it later, and the Catch
            ' block closes it if it is still open.
            RS_D_URIF = MSTDB.Execute(SQLStmt)
            With RS_D_URIF
                Do Until RS_D_URIF.EOF
                    ' Reset on each row so that a NULL column yields 0 instead of the previous
                    ' row's value.
                    W_URIAGE_GNO = 0
                    W_URIAGE_JNO = 0
                    W_URIAGE_TSU = 0
                    ' Department and reason exist only in the single-date result. In range mode
                    ' both are set to 0.
                    If W_NDATE1 = W_NDATE2 Then
                        If IsDBNull(.Fields("D0020").Value) Then
                            D_URIF.D0020 = 0
                        Else
                            D_URIF.D0020 = .Fields("D0020").Value
                        End If
                        If IsDBNull(.Fields("D0030").Value) Then
                            D_URIF.D0030 = 0
                        Else
                            D_URIF.D0030 = .Fields("D0030").Value
                        End If
                    Else
                        D_URIF.D0020 = 0
                        D_URIF.D0030 = 0
                    End If
                    ' The category is kept as a string here. Later it is compared with 3 and 4
                    ' through D_NIPO.D0025.
                    If IsDBNull(.Fields("D0060").Value) Then
                        D_URIF.D0060 = ""
                    Else
                        D_URIF.D0060 = .Fields("D0060").Value
                    End If
                    If IsDBNull(.Fields("D0120").Value) Then
                        W_URIAGE_JNO = 0
                    Else
                        ' The denomination code becomes D_NIPO.D0030 and is the second key for the
                        ' reason lookup.
                        W_URIAGE_JNO = .Fields("D0120").Value
                    End If
                    If IsDBNull(.Fields("D1010").Value) Then
                        W_URIAGE_GNO = 0
                    Else
                        ' The account code is used only for category 3 with denomination 8.
                        W_URIAGE_GNO = .Fields("D1010").Value
                    End If
                    If IsDBNull(.Fields("D0040").Value) Then
                        W_URIAGE_TSU = 0
                    Else
                        ' The partner code decides D0015 and keys the partner-name lookup.
                        W_URIAGE_TSU = .Fields("D0040").Value
                    End If
                    ' D0070 is not in the range query, so reading it there would fail. It is read
                    ' only for a single date.
                    If W_NDATE1 = W_NDATE2 Then
                        If IsDBNull(.Fields("D0070").Value) Then
                            WRIYU = ""
                        Else
                            WRIYU = .Fields("D0070").Value
                        End If
                    End If

                    ' Every row is dated with the start date, including rows aggregated over a
                    ' range.
                    D_NIPO.D0010 = W_NDATE1
                    ' Partner 1 gives D0015 = 1; any other partner, for example 5, gives 10.
                    If W_URIAGE_TSU = 1 Then
                        D_NIPO.D0015 = 1
                    Else
                        D_NIPO.D0015 = 10
                    End If
                    D_NIPO.D0020 = W_URIAGE_TSU
                    D_NIPO.D0025 = D_URIF.D0060
                    D_NIPO.D0030 = W_URIAGE_JNO
                    D_NIPO.D0035 = 0
                    D_NIPO.D0038 = 0
                    D_NIPO.D0040 = 0
                    D_NIPO.D0050 = D_URIF.D0020
                    D_NIPO.D0060 = D_URIF.D0030
                    ' A row is written only when M_RIYU has an entry for this category and
                    ' denomination. Otherwise NIPPOU_TBL_SET is skipped for this slip.
                    If M_RIYU_GET(D_NIPO.D0025, D_NIPO.D0030) Then
                        D_NIPO.D0070 = ""
                        '2016/04/26 UPD START
                        M_TORI.D0010 = W_URIAGE_TSU
                        If M_TORI_GET() Then
                            D_NIPO.D0070 = M_TORI.D0020
                        End If
                        '2016/04/26 UPD E N D
                        D_NIPO.D0080 = M_RIYU.D0030
                        ' D0085 gets a value only in the category 3, denomination 8 case below.
                        D_NIPO.D0085 = ""
                        ' Only for category 3 with denomination 8 is the account code copied into
                        ' D0040 and its name fetched through M_SSET_GET. D0040 was reset to 0
                        ' above, so every other row keeps 0.
                        If D_NIPO.D0025 = 3 Then
                            If D_NIPO.D0030 = 8 Then
                                D_NIPO.D0040 = W_URIAGE_GNO
                                If M_SSET_GET(W_URIAGE_GNO) Then
                                    D_NIPO.D0085 = M_SSET.D0020
                                Else
                                    D_NIPO.D0085 = ""
                                End If
                            End If
                        End If

                        If W_NDATE1 = W_NDATE2 Then
                            ' No DBNull check is made here, so a NULL amount makes CLng throw and
                            ' the function returns False through the Catch block.
                            D_NIPO.D0090 = CLng(.Fields("D0440").Value)
                        Else
                            D_NIPO.D0090 = CLng(.Fields("S0440").Value)
                        End If
                        ' Deposit and withdrawal rows carry the whole amount in D0090 and 0 in
                        ' D0095.
                        D_NIPO.D0095 = 0

                        '出入金部門科目
                        '把握方法 現金(1)／預金(2)
                        '税率変更日（月日）
                        '学校給食区分
                        '消費税区分
                        '入金の場合
                        '入金/出金区分   [入金]入金 [出金]出金
                        '入金/出金区分   入金/出金、消費税区分に
                        '消費税対象外に設定（初期値1）
                        Select Case D_NIPO.D0025
                            ' For deposits, D0100 to D0115 come from M_TORI record 1 and D0120 to
                            ' D0135 from the reason master. For withdrawals the two sources are
                            ' swapped. D0180 to D0195 follow the same swap.
                            Case 3
                                '売上部門情報取得
                                M_TORI.D0010 = 1
                                ' Setting M_TORI.D0010 to 1 replaces the partner key looked up
                                ' earlier. D0070 already holds that partner's name.
                                If M_TORI_GET() Then
                                    D_NIPO.D0100 = M_TORI.D0110
                                    ' When record 1 has no D0110, D0105 falls back to the partner
                                    ' name and D0110 and D0115 are blanked.
                                    If M_TORI.D0110 = "" Then
                                        D_NIPO.D0105 = D_NIPO.D0070
                                        D_NIPO.D0110 = ""
                                        D_NIPO.D0115 = ""
                                    Else
                                        D_NIPO.D0105 = M_TORI.D0120
                                        D_NIPO.D0110 = M_TORI.D0130
                                        D_NIPO.D0115 = M_TORI.D0140
                                    End If
                                End If
                                D_NIPO.D0120 = M_RIYU.D0070
                                ' When the reason master has no D0080, the reason name copied into
                                ' D_NIPO.D0080 is used instead.
                                If M_RIYU.D0080 = "" Then
                                    D_NIPO.D0125 = D_NIPO.D0080
                                Else
                                    D_NIPO.D0125 = M_RIYU.D0080
                                End If
                                D_NIPO.D0130 = M_RIYU.D0090
                                D_NIPO.D0135 = M_RIYU.D0100
                                D_NIPO.D0180 = "0"
                                D_NIPO.D0185 = 0
                                D_NIPO.D0190 = M_RIYU.D0110
                                D_NIPO.D0195 = M_RIYU.D0120
                                '出金の場合
                                '出金科目
                                '把握方法
                                '税率変更日（月日）
                                '学校給食区分
                                '消費税区分
                            Case 4
                                ' For withdrawals, this side is filled from the reason master with
                                ' the same fallback on an empty D0080.
                                D_NIPO.D0100 = M_RIYU.D0070
                                If M_RIYU.D0080 = "" Then
                                    D_NIPO.D0105 = D_NIPO.D0080
                                Else
                                    D_NIPO.D0105 = M_RIYU.D0080
                                End If
                                D_NIPO.D0110 = M_RIYU.D0090
                                D_NIPO.D0115 = M_RIYU.D0100
                                D_NIPO.D0180 = M_RIYU.D0110
                                D_NIPO.D0185 = M_RIYU.D0120
                                '売上部門情報取得
                                M_TORI.D0010 = 1
                                ' Record 1 of M_TORI fills the other side. Here the empty-value
                                ' test is on D0120.
                                If M_TORI_GET() Then
                                    D_NIPO.D0120 = M_TORI.D0110
                                    If M_TORI.D0120 = "" Then
                                        D_NIPO.D0125 = D_NIPO.D0070
                                        D_NIPO.D0130 = ""
                                        D_NIPO.D0135 = ""
                                    Else
                                        D_NIPO.D0125 = M_TORI.D0120
                                        D_NIPO.D0130 = M_TORI.D0130
                                        D_NIPO.D0135 = M_TORI.D0140
                                    End If
                                End If
                                D_NIPO.D0190 = "0"
                                D_NIPO.D0195 = 0
                        End Select
                        '摘要情報
                        D_NIPO.D0100 = ""
                        D_NIPO.D0110 = ""
                        D_NIPO.D0120 = ""
                        D_NIPO.D0130 = ""

                        D_NIPO.D0140 = "3" 'Ｅｋ

                        ' Without an account, D0150 takes the summary name. With an account, D0130
                        ' takes the account zero-padded to three digits (7 becomes "007"), D0135
                        ' takes its name, and D0150 is left empty.
                        If D_NIPO.D0040 = 0 Then
                            D_NIPO.D0150 = WRIYU
                        Else
                            D_NIPO.D0130 = D_NIPO.D0040.ToString("D3")
                            D_NIPO.D0135 = D_NIPO.D0085
                            D_NIPO.D0150 = ""
                        End If

                        '消費税
                        D_NIPO.D0160 = "0"
                        D_NIPO.D0170 = ""

                        ' The label gets 入金 or 出金 appended. A partner named 現金 therefore yields
                        ' 現金入金 or 現金出金, which are the labels the cash totals below match on.
                        Select Case D_NIPO.D0025
                            Case 3
                                D_NIPO.D0070 += "入金"
                            Case 4
                                D_NIPO.D0070 += "出金"
                        End Select

                        ' D0220 is copied from system setting 115, PARA1.
                        D_NIPO.D0220 = M_SYSF_TB(115).PARA1 '2019/02/05_支払マスター（領収書等）対応
                        ' Appends the staged row. D_NIPO is not cleared between slips, so any
                        ' field not assigned above carries over from the previous slip.
                        Call NIPPOU_TBL_SET()
                    Else
                        D_NIPO.D0080 = "????"
                        D_NIPO.D0085 = ""
                    End If
                    ' Advances the recordset. Unmatched slips also reach this point, so the loop
                    ' always moves forward.
                    .MoveNext()
                Loop

                ' The With block keeps a reference to the recordset it opened, so this closes the
                ' deposit recordset.
                .Close()
            End With

            ' Trace marker for the cash reconciliation step.
            TraceOut("■■過不足の計算", 0)
            '過不足の計算 ==============================================
            KIN_PLUS = 0    '現金売上
            GIN_PLUS = 0    '銀行入金
            GIN_MINUS = 0   '出金
            D_NIPO.D0015 = 9
            ' Scans every row buffered so far by its D0070 label. Rows that match none of the four
            ' labels do not affect the totals.
            For I = 0 To D_NIPO_COUNT - 1
                Select Case D_NIPO_TB(I).D0070
                    Case "現金売上", "現金返金"
                        ' Cash sales include D0095 as well as D0090. Deposits and withdrawals use
                        ' D0090 alone.
                        KIN_PLUS = KIN_PLUS + D_NIPO_TB(I).D0090 + D_NIPO_TB(I).D0095
                    Case "現金入金"
                        GIN_PLUS = GIN_PLUS + D_NIPO_TB(I).D0090                     '入金のみ
                    Case "現金出金"
                        GIN_MINUS = GIN_MINUS + D_NIPO_TB(I).D0090
                End Select
            Next
            '取引基本部門読込
            M_TORI.D0010 = 1
            ' Reloads M_TORI with record 1, so it holds that record whatever the loops above
            ' looked up.
            Call M_TORI_GET()

            SQLStmt = ""
            ' Sums the register figures over the date or range. The aggregate query returns one
            ' row even when nothing matches, with NULL sums.
            SQLStmt += "Select"
            SQLStmt += " SUM(D0060) As S0060"           'つり銭準備金
            SQLStmt += ",SUM(D0100) As S0100"           '銀行入金前
            SQLStmt += ",SUM(D0110) As S0110"           '銀行入金額
            SQLStmt += ",SUM(D0120) As S0120"           '銀行入金後
            SQLStmt += ",SUM(D0130) As S0130"           '現金過不足

            SQLStmt += "  FROM D_UREG"
            If W_NDATE1 = W_NDATE2 Then
                SQLStmt = SQLStmt & " WHERE D0010 =  '" & W_NDATE1 & "'"
            Else
                SQLStmt = SQLStmt & " WHERE D0010 >= '" & W_NDATE1 & "'"
                SQLStmt = SQLStmt & "   AND D0010 <= '" & W_NDATE2 & "'"
            End If
            RS_D_UREG = MSTDB.Execute(SQLStmt)

            With RS_D_UREG
                ' NULL sums become 0 before use, so an empty period gives zero balances rather
                ' than an exception.
                If Not .EOF Then

                    'つり銭準備金
                    If IsDBNull(.Fields("S0060").Value) Then
                        D_UREG.D0060 = 0
                    Else
                        D_UREG.D0060 = CStr(.Fields("S0060").Value)
                    End If
                    '銀行入金前
                    If IsDBNull(.Fields("S0100").Value) Then
                        D_UREG.D0100 = 0
                    Else
                        D_UREG.D0100 = CStr(.Fields("S0100").Value)
                    End If
                    '銀行入金額
                    If IsDBNull(.Fields("S0110").Value) Then
                        D_UREG.D0110 = 0
                    Else
                        D_UREG.D0110 = CStr(.Fields("S0110").Value)
                    End If
                    '銀行入金後
                    If IsDBNull(.Fields("S0120").Value) Then
                        D_UREG.D0120 = 0
                    Else
                        D_UREG.D0120 = CStr(.Fields("S0120").Value)
                    End If
                    '現金過不足
                    If IsDBNull(.Fields("S0130").Value) Then
                        D_UREG.D0130 = 0
                    Else
                        D_UREG.D0130 = CStr(.Fields("S0130").Value)
                    End If

                    ' Example: a change fund of 30000, cash sales of 120000, deposits of 5000 and
                    ' withdrawals of 8000 give 147000.
                    W_KARI_KIN = D_UREG.D0060 + KIN_PLUS + GIN_PLUS - GIN_MINUS
                    ' Example: register cash of 146500 against a theoretical 147000 gives -500.
                    W_KASI_KIN = D_UREG.D0100 - W_KARI_KIN

                    ' For a range, the summed change fund is replaced by the earliest day's value,
                    ' using the first row in D0010 order. The theoretical balance is then
                    ' recomputed, cash on hand becomes that balance plus the earlier difference,
                    ' and the carry-over becomes cash minus the summed bank deposit. Example:
                    ' 147000 + (-500) = 146500, and 146500 - 100000 = 46500.
                    If W_NDATE1 <> W_NDATE2 Then            'W_NDATE1<>W_NDATE2以外なら銀行入金額のみ翌日（月）に計上
                        D_NIPO.D0090 = 0
                        SQLStmt = ""
                        SQLStmt += "SELECT * FROM D_UREG"
                        SQLStmt = SQLStmt & " WHERE D0010 >= '" & W_NDATE1 & "'"
                        SQLStmt = SQLStmt & "   AND D0010 <= '" & W_NDATE2 & "'"
                        SQLStmt += " ORDER BY D0010"
                        ' RS_D_UREG now points to the detail recordset. The outer With still
                        ' refers to the summary recordset, so its .Close() below still closes that
                        ' one.
                        RS_D_UREG = MSTDB.Execute(SQLStmt)
                        With RS_D_UREG
                            If Not .EOF Then
                                If IsDBNull(.Fields("D0060").Value) Then
                                    D_UREG.D0060 = 0
                                Else
                                    D_UREG.D0060 = CStr(.Fields("D0060").Value)
                                End If
                                W_KARI_KIN = D_UREG.D0060 + KIN_PLUS + GIN_PLUS - GIN_MINUS
                                D_UREG.D0100 = W_KARI_KIN + W_KASI_KIN
                                D_UREG.D0120 = D_UREG.D0100 - D_UREG.D0110
                            End If
                            .Close()
                        End With
                        ' In range mode, the shortage or overage shown is the difference computed
                        ' from the summed figures.
                        D_UREG.D0130 = W_KASI_KIN
                    End If

                    '現金在高
                    Call D_NIPO_CLEAR()
                    D_NIPO.D0010 = W_NDATE1     '処理日付
                    D_NIPO.D0015 = 9
                    D_NIPO.D0020 = 9
                    D_NIPO.D0070 = "現金在高"
                    D_NIPO.D0160 = "1"
                    D_NIPO.D0170 = ""

                    ' D0030 numbers the cash rows from 1 to 9 in a fixed order.
                    D_NIPO.D0030 = 1            'つり銭準備金
                    D_NIPO.D0080 = "つり銭準備金"
                    D_NIPO.D0090 = D_UREG.D0060
                    Call D_NIPO_SIWAKE_EDIT(9)
                    Call NIPPOU_TBL_SET()

                    D_NIPO.D0030 = 2            '現金売上
                    D_NIPO.D0080 = "現金売上"
                    ' These rows reuse the totals computed in the scan above.
                    D_NIPO.D0090 = KIN_PLUS
                    Call NIPPOU_TBL_SET()

                    D_NIPO.D0030 = 3
                    D_NIPO.D0080 = "入金合計"
                    D_NIPO.D0090 = GIN_PLUS
                    Call NIPPOU_TBL_SET()

                    D_NIPO.D0030 = 4
                    D_NIPO.D0080 = "出金合計"
                    D_NIPO.D0090 = GIN_MINUS
                    Call NIPPOU_TBL_SET()

                    D_NIPO.D0030 = 5
                    D_NIPO.D0080 = "理論在高"
                    ' The theoretical balance: the earliest day's fund in range mode, the summed
                    ' fund for a single date.
                    D_NIPO.D0090 = W_KARI_KIN
                    Call NIPPOU_TBL_SET()

                    D_NIPO.D0030 = 6
                    D_NIPO.D0080 = "現金在高"
                    ' The register cash figure, which was recomputed in range mode.
                    D_NIPO.D0090 = D_UREG.D0100
                    Call NIPPOU_TBL_SET()

                    D_NIPO.D0030 = 7            '現金過不足
                    D_NIPO.D0080 = "現金過不足"
                    ' The register's own shortage or overage for a single date. In range mode it
                    ' is the computed difference.
                    D_NIPO.D0090 = D_UREG.D0130
                    Call D_NIPO_SIWAKE_EDIT(9)
                    Call NIPPOU_TBL_SET()

                    D_NIPO.D0030 = 8
                    D_NIPO.D0080 = "銀行入金"
                    ' Summed bank deposits for the date or range.
                    D_NIPO.D0090 = D_UREG.D0110
                    Call D_NIPO_SIWAKE_EDIT(9)
                    Call NIPPOU_TBL_SET()

                    D_NIPO.D0030 = 9
                    ' The carry-over label depends only on whether the two dates are equal.
                    If W_NDATE1 = W_NDATE2 Then
                        D_NIPO.D0080 = "翌日繰越"
                    Else
                        D_NIPO.D0080 = "翌月繰越"
                    End If
                    ' For a single date, this is the register's own D0120 sum; in range mode, the
                    ' recomputed value.
                    D_NIPO.D0090 = D_UREG.D0120
                    Call D_NIPO_SIWAKE_EDIT(9)
                    Call NIPPOU_TBL_SET()

                End If
                .Close()
            End With

            '仕入・返品データセット
            '----------------------------
            '仕入、返品、値引、調整、廃棄
            '----------------------------
            SQLStmt2 = ""
            ' Inner query: sums the three amount columns of D_SIRE per category, supplier and
            ' department, for rows dated by D0130 whose D0140 is '1'.
            SQLStmt2 += "SELECT"
            SQLStmt2 += " D0030"     '処理区分
            SQLStmt2 += ",D0040"     '取引先ＣＤ
            SQLStmt2 += ",D0060"     '部門ＣＤ
            SQLStmt2 += ",SUM(D0070) As T0070"
            SQLStmt2 += ",SUM(D0080) As T0080"
            SQLStmt2 += ",SUM(D0090) As T0090"

            SQLStmt2 += "  FROM  D_SIRE"
            '処理区分 = 1 仕入
            If W_NDATE1 = W_NDATE2 Then
                SQLStmt2 = SQLStmt2 & " WHERE D0130 =  '" & W_NDATE1 & "'"
            Else
                SQLStmt2 = SQLStmt2 & " WHERE D0130 >= '" & W_NDATE1 & "'"
                SQLStmt2 = SQLStmt2 & "   AND D0130 <= '" & W_NDATE2 & "'"
            End If
            SQLStmt2 += "   AND D0140 = '1'"
            SQLStmt2 += " GROUP BY"
            SQLStmt2 += " D0030"
            SQLStmt2 += ",D0040"
            SQLStmt2 += ",D0060"

            ' Outer query: wraps the grouped rows and left-joins supplier and department names.
            ' Rows with no master entry still appear, with NULL names that become empty strings.
            SQLStmt = ""
            SQLStmt += "SELECT"
            SQLStmt += " C_SIRE.D0030"          '処理区分
            SQLStmt += ",C_SIRE.D0040"          '取引先ＣＤ
            SQLStmt += ",C_SIRE.D0060"          '部門ＣＤ
            SQLStmt += ",C_SIRE.T0070"          '仕入数
            SQLStmt += ",C_SIRE.T0080"          '仕入額（掛）
            SQLStmt += ",C_SIRE.T0090"          '仕入額（現金）
            SQLStmt += ",M_SIRE.D0020      As SIRNA"    '取引先名称
            SQLStmt += ",M_BUMN.D0030      As BMNNA" '部門名称
            ' The grouped query becomes the derived table C_SIRE. The parentheses group the two
            ' left joins pairwise.
            SQLStmt = SQLStmt & "  FROM (( " & SQLStmt2 & " ) AS C_SIRE"
            SQLStmt += "  LEFT JOIN M_SIRE On C_SIRE.D0040 = M_SIRE.D0010 )"
            SQLStmt += "  LEFT JOIN M_BUMN On C_SIRE.D0060 = M_BUMN.D0010"
            SQLStmt += " ORDER BY C_SIRE.D0060"
            ' The shared RS_D_URIF is reused here. The deposit recordset was already closed above.
            RS_D_URIF = MSTDB.Execute(SQLStmt)
            With RS_D_URIF
                Do Until .EOF
                    If IsDBNull(.Fields("D0030").Value) Then
                        D_SIRE.D0030 = 0
                    Else
                        D_SIRE.D0030 = .Fields("D0030").Value
                    End If
                    If IsDBNull(.Fields("D0040").Value) Then
                        D_SIRE.D0040 = 0
                    Else
                        D_SIRE.D0040 = .Fields("D0040").Value
                    End If
                    If IsDBNull(.Fields("D0060").Value) Then
                        D_SIRE.D0060 = 0
                    Else
                        D_SIRE.D0060 = .Fields("D0060").Value
                    End If
                    If IsDBNull(.Fields("T0070").Value) Then
                        D_SIRE.D0070 = 0
                    Else
                        D_SIRE.D0070 = .Fields("T0070").Value
                    End If
                    If IsDBNull(.Fields("T0080").Value) Then
                        D_SIRE.D0080 = 0
                    Else
                        D_SIRE.D0080 = .Fields("T0080").Value
                    End If
                    If IsDBNull(.Fields("T0090").Value) Then
                        D_SIRE.D0090 = 0
                    Else
                        D_SIRE.D0090 = .Fields("T0090").Value
                    End If
                    If IsDBNull(.Fields("BMNNA").Value) Then
                        D_SIRE.BMNNA = ""
                    Else
                        D_SIRE.BMNNA = .Fields("BMNNA").Value
                    End If
                    If IsDBNull(.Fields("SIRNA").Value) Then
                        D_SIRE.SIRNA = ""
                    Else
                        D_SIRE.SIRNA = .Fields("SIRNA").Value
                    End If

                    ' Each purchase row starts from a cleared record, unlike the cash rows.
                    Call D_NIPO_CLEAR()
                    D_NIPO.D0010 = W_NDATE1             '処理日付
                    D_NIPO.D0015 = 20
                    ' In these rows D0030 holds the department, D0040 the supplier and D0050 the
                    ' category. The deposit rows use these fields differently.
                    D_NIPO.D0030 = D_SIRE.D0060         '部門ＣＤ
                    D_NIPO.D0035 = 0
                    D_NIPO.D0040 = D_SIRE.D0040         '取引先ＣＤ
                    D_NIPO.D0050 = D_SIRE.D0030         '処理区分
                    D_NIPO.D0060 = 0
                    D_NIPO.D0080 = D_SIRE.BMNNA         '部門名称
                    D_NIPO.D0085 = ""
                    ' The cash amount goes to D0090 and the credit amount to D0095.
                    D_NIPO.D0090 = D_SIRE.D0090
                    D_NIPO.D0095 = D_SIRE.D0080
                    D_NIPO.D0100 = ""
                    D_NIPO.D0110 = ""
                    D_NIPO.D0120 = ""
                    D_NIPO.D0130 = ""
                    D_NIPO.D0140 = "0"
                    D_NIPO.D0150 = ""

                    '消費税
                    D_NIPO.D0160 = "0"
                    D_NIPO.D0170 = ""

                    ' The category sets the account code and label. Categories 20, 30, 40 and 50
                    ' negate both amounts, so a return of 1200 in cash is written as -1200, while
                    ' 10 and 51 stay positive. Any other category gets no code or label here.
                    Select Case D_SIRE.D0030
                        Case 10
                            ' The string converts to the integer 510.
                            D_NIPO.D0020 = CInt("510") '科目ＣＤ
                            D_NIPO.D0070 = "仕入"
                            D_NIPO.D0038 = 0
                            ' The supplier name is appended to the department name after a
                            ' full-width space.
                            D_NIPO.D0080 += "　" & D_SIRE.SIRNA
                            D_NIPO.D0105 = ""
                            D_NIPO.D0115 = ""
                            D_NIPO.D0125 = ""
                            D_NIPO.D0135 = ""

                        Case 20
                            D_NIPO.D0020 = CInt("520") '科目ＣＤ
                            D_NIPO.D0070 = "返品"
                            D_NIPO.D0038 = 0
                            D_NIPO.D0080 += "　" & D_SIRE.SIRNA
                            D_NIPO.D0090 = D_NIPO.D0090 * -1
                            D_NIPO.D0095 = D_NIPO.D0095 * -1

                        Case 30
                            D_NIPO.D0020 = CInt("530") '科目ＣＤ
                            D_NIPO.D0070 = "値引"
                            D_NIPO.D0038 = 0
                            D_NIPO.D0080 += "　" & D_SIRE.SIRNA
                            D_NIPO.D0090 = D_NIPO.D0090 * -1
                            D_NIPO.D0095 = D_NIPO.D0095 * -1

                        ' Disposal sets D0038 to 2 and adds no supplier name to the label.
                        Case 40
                            D_NIPO.D0020 = CInt("540") '科目ＣＤ
                            D_NIPO.D0070 = "廃棄"
                            D_NIPO.D0038 = 2
                            D_NIPO.D0090 = D_NIPO.D0090 * -1
                            D_NIPO.D0095 = D_NIPO.D0095 * -1

                        Case 50
                            D_NIPO.D0020 = CInt("550") '科目ＣＤ
                            D_NIPO.D0070 = "移動振出"
                            D_NIPO.D0038 = 1
                            ' Transfers look up the code in D0040 through M_TENP_GET. When it is
                            ' found, that name goes into D0085.
                            If M_TENP_GET(D_NIPO.D0040, 0) Then
                                D_NIPO.D0085 = M_TENP.D0020
                            End If
                            D_NIPO.D0090 = D_NIPO.D0090 * -1
                            D_NIPO.D0095 = D_NIPO.D0095 * -1
                        ' Incoming transfers keep positive amounts, the opposite of outgoing
                        ' transfers under 50.
                        Case 51
                            D_NIPO.D0020 = CInt("551") '科目ＣＤ
                            D_NIPO.D0070 = "移動受入"
                            D_NIPO.D0038 = 1
                            If M_TENP_GET(D_NIPO.D0040, 0) Then
                                D_NIPO.D0085 = M_TENP.D0020
                            End If
                    End Select

                    ' Every purchase row is appended, including rows whose category matched no
                    ' case.
                    Call NIPPOU_TBL_SET()
                    .MoveNext()
                Loop
                ' Closes the purchase recordset, so the Catch block below finds it closed on
                ' success.
                .Close()
            End With

            '-------------------
            ' 日報データの集約作成
            '-------------------
            Call W_NIPO_ASSYUKU()

            ' Set only after every step, including W_NIPO_ASSYUKU, has returned without throwing.
            NIPPOU_DATA_SAKUSEI = True

        Catch ex As Exception
            ' Reports the exception message together with the procedure name; the function result
            ' stays False.
            ERROR_MESSAGE("", PROC_NAME, ex.Message)
            ' Closes RS_D_URIF when it is assigned and still open. Checking the state first means
            ' a recordset that was already closed is not closed a second time.
            If RS_D_URIF IsNot Nothing AndAlso RS_D_URIF.State <> ObjectStateEnum.adStateClosed Then RS_D_URIF.Close()
        End Try
    End Function
End Module
