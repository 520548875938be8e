' Renders one page of the daily register report onto the PrintPageEventArgs surface in up to three
' side-by-side columns, drawing the header and the column frame itself and handing each finished
' block of text to OTC_RYOSYUSYO_PRINT. Every block follows the same order: a builder fills the
' shared report image, PRT_PAGE_COUNT is reset to 1, PRT_PAGE_MAX is recomputed from
' PRT_DATA_COUNT and PRT_PAGE_GYOSU, and only then is the block printed at a vertical start and a
' column offset. Store accounting fills column one and can spill into column two. Cash-on-hand,
' department, PLU and optionally income blocks stack down column two through KYOKONN_GAGAKU. The
' expense-side sections, queried straight from the database, are gathered into one image for
' column three. Settings in M_SYSF_TB rows 70, 141 and 148 switch sections on and off and shift
' widths and offsets, and SYS_REPO_SYOKEI, W_UMEI_TB, W_UMEX_TB and PRT_GENKINZAI are left holding
' this run's values.
Partial Public Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Called once per printed page. A strPRTKBN of 0 draws the header, the rule and the column
    ''' frame; any other value skips straight to the content. Both Try blocks route exceptions to
    ''' ERROR_MESSAGE, so errors do not propagate to the caller.
    ''' </summary>
    Sub レジ日計表_印刷(ByVal e As System.Drawing.Printing.PrintPageEventArgs, Optional ByVal strPRTKBN As Integer = 0)

        Try
            Dim StrIn As String = ""
            Dim StrOut As String = ""

            ' Far alignment right-justifies the timestamp so that it ends at X0 instead of
            ' starting there.
            Dim strFormat As New StringFormat
            strFormat.Alignment = StringAlignment.Far

            ' X1 is the left X edge; X0 and Y0 are the right and bottom edges shared by the
            ' frame and all columns.
            Dim Y1 As Integer = 60          '検索条件Ｙ軸
            Dim X1 As Integer = 50          '左端Ｘ軸
            Dim X0 As Integer = 785          '右端Ｘ軸
            Dim Y0 As Integer = 1100          '下端Ｙ軸


            ' YP walks down the header: the title sits at 60, the second condition line at 82 (60
            ' + 22), and the horizontal rule and the top of the column frame at 100 (82 + 18).
            Dim YP As Integer = Y1
            If strPRTKBN = 0 Then
                '検索条件印刷**************************************
                e.Graphics.DrawString("■" & SYS_PRINT_MODE, F(12, "", ""), Brushes.Black, X1, YP) '帳票タイトル
                e.Graphics.DrawString(SYS_PRINT_JYOKEN, F(9, "", ""), Brushes.Black, 225, YP + 3) '条件タイトル
                e.Graphics.DrawString(Format(Now, "yyyy/MM/dd HH:mm"), F(6, "", ""), Brushes.Black, X0, YP, strFormat)
                YP += 22
                '２行目検索条件
                e.Graphics.DrawString(SYS_PRINT_JYOKEN2, F(9, "", ""), Brushes.Black, X1, YP) '条件タイトル
                YP += 18
                '下線印刷**********************************
                e.Graphics.DrawLine(P1B, X1, YP, X0, YP)
                e.Graphics.DrawLine(P1G, X1, YP, X1, Y0)
                ' Column separators sit at X1 plus multiples of SYS_TENKEN_WIDTH. The text offsets
                ' later passed to OTC_RYOSYUSYO_PRINT (55, 55 + width, 55 + 2 × width) therefore
                ' start 5 units right of each line, since X1 is 50.
                e.Graphics.DrawLine(P1G, X1 + SYS_TENKEN_WIDTH, YP, X1 + SYS_TENKEN_WIDTH, Y0)
                '項目区切り
                If M_SYSF_TB(148).PARA4 = "1" Then
                    e.Graphics.DrawLine(P1G, X1 + SYS_TENKEN_WIDTH * 2 + 40, YP, X1 + SYS_TENKEN_WIDTH * 2 + 40, Y0)
                Else
                    e.Graphics.DrawLine(P1G, X1 + SYS_TENKEN_WIDTH * 2, YP, X1 + SYS_TENKEN_WIDTH * 2, Y0)
                End If
                e.Graphics.DrawLine(P1G, X0, YP, X0, Y0)    '縦線
                e.Graphics.DrawLine(P1B, X1, Y0, X0, Y0)
                ' HasMorePages is only set inside the header branch; when strPRTKBN is nonzero
                ' this method does not touch it.
                e.HasMorePages = False
            End If


            '２ページ目以降
            If PRT_PAGE_COUNT > 1 Then
                If M_SYSF_TB(148).PARA4 = "1" Then
                    OTC_RYOSYUSYO_PRINT(e, 110, 95 + SYS_TENKEN_WIDTH * 2)
                Else
                    OTC_RYOSYUSYO_PRINT(e, 110, 55 + SYS_TENKEN_WIDTH * 2)  '商品行位置
                End If
                Exit Sub
            End If

            ' strSEARCH stays empty for every builder call below. The report number and name are
            ' set before the accounting aggregation runs.
            Dim strSEARCH As String = ""
            SYS_TENKEN_REPORT_NO = 20                                                                   '20:店舗会計
            SYS_TENKEN_REPORT_NAME = "店舗会計"
            Call TENKEN_REPORT_SYUKEI_KAIKEI(strSEARCH, SYS_PRINT_SDATE, SYS_PRINT_EDATE, StrIn, StrOut)  '日付、部門計集計
            Call TENKEN_REPORT_KAIKEI()                                                                 '日付、部門計印刷データ作成
            ' Every block repeats this reset before calling OTC_RYOSYUSYO_PRINT: PRT_PAGE_COUNT
            ' goes back to 1 and PRT_PAGE_MAX is recomputed from the rows just built. In VB the /
            ' operator yields a Double, so Ceiling rounds partial pages up; for example, 90 rows
            ' at 40 per page gives 3.
            PRT_PAGE_COUNT = 1                                                                          '印字行数カウンタ
            PRT_PAGE_MAX = Math.Ceiling(PRT_DATA_COUNT / PRT_PAGE_GYOSU)
            OTC_RYOSYUSYO_PRINT(e, 110, 55)                     '商品行位置（１ページ目）

            ' When the store-accounting rows need more than one page's worth, they are printed
            ' again into the second column at the same top (110), with PRT_PAGE_COUNT set to 2 for
            ' that call.
            If PRT_PAGE_MAX > 1 Then
                PRT_PAGE_COUNT = 2
                OTC_RYOSYUSYO_PRINT(e, 110, 55 + SYS_TENKEN_WIDTH)                '商品行位置（２ページ目）
            End If

            ' Resets the ten-entry cash table before totalling. KIN takes the change-machine
            ' setting from D_TURI_TB, while the four counters summed from register records below
            ' start at zero, as do the three overall totals.
            Call D_TURI_GET()
            For i As Integer = 0 To 9
                PRT_GENKINZAI(i).KIN = D_TURI_TB(i).D0010   '釣り機設定額set
                PRT_GENKINZAI(i).ARI = 0
                PRT_GENKINZAI(i).GIN = 0
                PRT_GENKINZAI(i).SLF = 0
                PRT_GENKINZAI(i).GI2 = 0   '2015/07/13
            Next
            PRT_GENKINZAI_KEI = 0
            PRT_GINKO_NYUKIN = 0
            PRT_YOKUJITSU_KEI = 0

            ' The For loop uses the shared SYS_POS_NO itself as its counter, so its value is saved
            ' in PSN here and put back after the loop. Without that, SYS_POS_NO would be left at
            ' 6.
            Dim PSN As Integer = SYS_POS_NO     '1990/6/1
            For SYS_POS_NO = 1 To 5

                ' Registers 1 to 5 are read for the start date only; a register with no record for
                ' that date is skipped and adds nothing.
                If D_UREG_GET(SYS_PRINT_SDATE, SYS_POS_NO, "") Then
                    If D_UREG.D0105 <> "" Then
                        ' D0105, D0115, D0185 and D0195 are each comma-separated lists whose first
                        ' ten items are added, index by index, into ARI, GIN, SLF and GI2. A list
                        ' with fewer than ten items, or an item CInt cannot convert, throws and
                        ' drops to the outer Catch, so the rest of the page is not printed.
                        Dim strGENKIN() As String = Split(D_UREG.D0105, ",")
                        For i As Integer = 0 To 9
                            PRT_GENKINZAI(i).ARI += CInt(strGENKIN(i))
                        Next i
                    End If
                    If D_UREG.D0115 <> "" Then
                        Dim strGENKIN() As String = Split(D_UREG.D0115, ",")
                        For i As Integer = 0 To 9
                            PRT_GENKINZAI(i).GIN += CInt(strGENKIN(i))
                        Next i
                    End If
                    If D_UREG.D0185 <> "" Then                    '2015/07/13
                        Dim strGENKIN() As String = Split(D_UREG.D0185, ",")
                        For i As Integer = 0 To 9
                            PRT_GENKINZAI(i).SLF += CInt(strGENKIN(i))
                        Next i
                    End If
                    If D_UREG.D0195 <> "" Then                    '2015/07/13
                        Dim strGENKIN() As String = Split(D_UREG.D0195, ",")
                        For i As Integer = 0 To 9
                            PRT_GENKINZAI(i).GI2 += CInt(strGENKIN(i))
                        Next i
                    End If
                    ' The three register totals accumulate across every register found for the
                    ' date.
                    PRT_GENKINZAI_KEI += D_UREG.D0100                           '現金在合計
                    PRT_GINKO_NYUKIN += D_UREG.D0110                            '2015/11/02
                    PRT_YOKUJITSU_KEI += D_UREG.D0120
                End If
            Next

            ' Second-column blocks start at 110 and are pushed down 14 units for each
            ' store-accounting row past 80, since that block's overflow was printed at the top of
            ' column two. With 90 rows the start is 110 + (90 − 80) × 14 = 250.
            Dim KYOKONN_GAGAKU As Integer = 110   '２行目収入計開始位置
            If PRT_DATA_COUNT > 80 Then
                KYOKONN_GAGAKU += ((PRT_DATA_COUNT - 80) * 14)
            End If

            ' The saved register number is restored before the column-two blocks are built.
            SYS_POS_NO = PSN                                            '1990/6/1

            ' PARA3 of row 148 selects the cash-on-hand block. "0" omits it, "2" prints it with
            ' the bank deposit total zeroed first, and any other value prints it with the summed
            ' deposit.
            If M_SYSF_TB(148).PARA3 <> "0" Then
                If M_SYSF_TB(148).PARA3 = "2" Then
                    PRT_GINKO_NYUKIN = 0    '2024/02/14
                End If
                Call GENKIN_ARIDAKA_REPORT_PRINT("1")
                PRT_PAGE_COUNT = 1
                PRT_PAGE_MAX = Math.Ceiling(PRT_DATA_COUNT / PRT_PAGE_GYOSU)
                OTC_RYOSYUSYO_PRINT(e, KYOKONN_GAGAKU, 55 + SYS_TENKEN_WIDTH)                '商品行位置（２ページ目）
                ' Each block moves the second column down by 12 units per row plus one 12-unit
                ' gap, so a 20-row block moves the next one down by 252.
                KYOKONN_GAGAKU += (PRT_DATA_COUNT * 12 + 12)
            End If

            ' The department block is always printed, either directly below the cash block or at
            ' the first second-column position when that block is off.
            Call TENKEN_REPORT_SYUKEI_BUMON(strSEARCH, SYS_PRINT_SDATE, SYS_PRINT_EDATE, "含む")           '日付、部門計集計
            Call TENKEN_REPORT_BUMON()                                                          '日付、部門計印刷データ作成
            PRT_PAGE_COUNT = 1                                                                  '印字行数カウンタ
            PRT_PAGE_MAX = Math.Ceiling(PRT_DATA_COUNT / PRT_PAGE_GYOSU)
            OTC_RYOSYUSYO_PRINT(e, KYOKONN_GAGAKU, 55 + SYS_TENKEN_WIDTH)                '商品行位置（２ページ目）
            KYOKONN_GAGAKU += (PRT_DATA_COUNT * 12 + 12)


            ' The PLU summary is printed only when PARA2 of row 148 is "1"; it stacks under the
            ' department block using the same advance.
            If M_SYSF_TB(148).PARA2 = "1" Then                    '2015/06/26
                Call TENKEN_REPORT_SYUKEI_PLU(strSEARCH, SYS_PRINT_SDATE, SYS_PRINT_EDATE, "含む", 0, 0)         'ＰＬＵ集計
                Call TENKEN_REPORT_PLU("0", 0)                                   'ＰＬＵ印刷データ作成
                PRT_PAGE_COUNT = 1                                                                  '印字行数カウンタ
                PRT_PAGE_MAX = Math.Ceiling(PRT_DATA_COUNT / PRT_PAGE_GYOSU)
                OTC_RYOSYUSYO_PRINT(e, KYOKONN_GAGAKU, 55 + SYS_TENKEN_WIDTH)                '商品行位置（２ページ目）
                KYOKONN_GAGAKU += (PRT_DATA_COUNT * 12 + 12)
            End If

            ' In the PARA4 "1" layout, the income section goes at the bottom of column two with
            ' its own heading and total. In the other layout, it is written later into the
            ' column-three image.
            If M_SYSF_TB(148).PARA4 = "1" Then                    '2015/06/26
                Call REPORT_CLEAR()                                   '店舗会計用に戻る  2015/10/14
                Call REPORT_WRITE("", 0, "", 0)                                       '印刷イメージ
                Call REPORT_WRITE("", 0, "", 0)                                       '印刷イメージ
                Call REPORT_WRITE("■■■　収　入　■■■", 0, "", 0)                                       '印刷イメージ
                Call REPORT_WRITE("", 0, "", 0)                                       '印刷イメージ

                ' SYS_REPO_SYOKEI is zeroed just before レジ日計表_収入, so the 収入計 line prints only what
                ' it holds after that call.
                SYS_REPO_SYOKEI = 0
                Call レジ日計表_収入(1)

                Call REPORT_WRITE("", 0, "", 0)                                       '印刷イメージ
                ' Right(Space(12) & text, 12) right-aligns the total in a 12-character field; for
                ' example, 1,234,567 gets three leading spaces.
                Call REPORT_WRITE("【 収入計 】" & Strings.Right(Space(12) & SYS_REPO_SYOKEI.ToString("#,0"), 12), 0, "", 0)    '印刷イメージ
                Call REPORT_WRITE("", 0, "", 0)                                       '印刷イメージ

                PRT_PAGE_COUNT = 1                                                                  '印字行数カウンタ
                PRT_PAGE_MAX = Math.Ceiling(PRT_DATA_COUNT / PRT_PAGE_GYOSU)
                ' No KYOKONN_GAGAKU advance follows, so this is the last block placed in column
                ' two.
                OTC_RYOSYUSYO_PRINT(e, KYOKONN_GAGAKU, 55 + SYS_TENKEN_WIDTH)                '商品行位置（２ページ目）

            End If

            '----------------------------------------------------
            '[D_UMEI 10-13]
            Dim strKBN As String

            ' Everything from here is built into a fresh report image for the third column. CInt
            ' on PARA3 of row 70 throws on non-numeric text, which the outer Catch handles before
            ' any section is built.
            SYS_PRINT_WIDTH = CInt(M_SYSF_TB(70).PARA3)
            Call SET_RECEIPT_SIZE(SYS_PRINT_WIDTH)
            Try
                ' Records the row count left by the column-two blocks before REPORT_CLEAR starts
                ' the column-three image.
                PRT_DATA_RIGHT_START = PRT_DATA_COUNT

                Dim strSQL As String = ""
                Dim LINE_A_U As String = ""
                Dim STR_WORK As String
                Dim SHOHINA As Short
                ' The print date is embedded in the SQL literals below with its single quotes
                ' doubled.
                Dim strSDATE As String = Replace(SYS_PRINT_SDATE, "'", "''")

                ' The shorter rule in the PARA4 "1" layout fits the third column, which starts 40
                ' units further right in that layout.
                If M_SYSF_TB(148).PARA4 = "1" Then                    '2015/06/26
                    LINE_A_U = "───────────────────────"
                Else
                    LINE_A_U = "──────────────────────────"
                End If

                Call REPORT_CLEAR()                                   '店舗会計用に戻る  2015/10/14

                If M_SYSF_TB(148).PARA4 = "1" Then   '2015/06/26
                    Call REPORT_WRITE("■■■　支　出　■■■", 0, "", 0)     '印刷イメージ
                    Call REPORT_WRITE("", 0, "", 0)     '印刷イメージ
                End If

                ' SYS_REPO_SYOKEI is reset here in both layouts and then collects each section's
                ' total below. In the PARA4 "1" layout it becomes the 支出計 figure.
                SYS_REPO_SYOKEI = 0
                Call REPORT_WRITE("本日のキャッシュレス決済", 0, "", 0)  '項目
                Call REPORT_WRITE("", 0, "", 0)     '印刷イメージ

                ' This subquery counts how many D_UMEI rows with a non-empty D1000 share each date
                ' and slip key (D0010, D0020, D0030). The HAVING clause keeps only the print date
                ' and D0030 values below 10000. KENSU lets the main loop tell single-row slips
                ' from ones with several linked rows.
                Dim strSQL類似品 As String = ""
                strSQL類似品 = ""
                strSQL類似品 += "Select D0010, D0020, D0030, COUNT(*) As KENSU"
                strSQL類似品 += "  FROM D_UMEI"
                strSQL類似品 += " WHERE D1000 <> ''"
                strSQL類似品 += " GROUP BY D0010, D0020, D0030"
                strSQL類似品 += " HAVING D0010 = '" & strSDATE & "' AND D0030 < 10000"


                ' Fetches cashless rows for the date: D_UTRI joined to its slip lines, sale
                ' header, patient name and the count subquery. Because M_TORI.D0080 is tested in
                ' WHERE, D_UTRI rows with no M_TORI match drop out despite the LEFT JOIN. Rows
                ' come ordered by D_UTRI.D0040, then DM_KNJA.D0020.
                strSQL = ""
                strSQL += "Select"
                strSQL += "  DM_KNJA.D0030 As S0010"
                strSQL += ", D_UMEI.D0050  As S0015"
                strSQL += ", D_UMEI.D1150  As S0020"
                strSQL += ", D_UMEI.D1200  As S0025"
                strSQL += ", D_UTRI.D0060  As S0030"  '2015/06/08項目余白
                ' The PARA4 "1" layout prints M_TORI.D0030 as the trailing label on each line; the
                ' other layout prints M_TORI.D0020.
                If M_SYSF_TB(148).PARA4 = "1" Then   '2015/06/26
                    strSQL += ", M_TORI.D0030  As S0040"
                Else
                    strSQL += ", M_TORI.D0020  As S0040"
                End If

                strSQL += ", C_UMEI2.D0010 AS S0110"
                strSQL += ", C_UMEI2.D0020 AS S0120"
                strSQL += ", C_UMEI2.D0030 AS S0130"
                strSQL += ", C_UMEI2.KENSU AS S0140"

                strSQL += "  FROM((((D_UTRI LEFT  JOIN M_TORI  On  D_UTRI.D0040 = M_TORI.D0010)"
                strSQL += "                INNER JOIN D_UMEI  On (D_UTRI.D0030 = D_UMEI.D0030) And (D_UTRI.D0020 = D_UMEI.D0020) And (D_UTRI.D0010 = D_UMEI.D0010))"
                strSQL += "                INNER JOIN D_URIF  On (D_UMEI.D0030 = D_URIF.D0030) And (D_UMEI.D0020 = D_URIF.D0020) And (D_UMEI.D0010 = D_URIF.D0010))"
                strSQL += "                LEFT  JOIN DM_KNJA On  D_UMEI.D1020 = DM_KNJA.D0010)"
                strSQL += "                LEFT  JOIN (" & strSQL類似品 & ") C_UMEI2 On (D_UTRI.D0030 = C_UMEI2.D0030) And (D_UTRI.D0020 = C_UMEI2.D0020) And (D_UTRI.D0010 = C_UMEI2.D0010)"  '2015/08/19

                strSQL += " WHERE D_UTRI.D0010 = '" & strSDATE & "'"
                strSQL += "   And M_TORI.D0080 = '2'"

                strSQL += "   And D_UMEI.D0040 =  1"
                strSQL += "   And D_URIF.D0080 = '0'"
                strSQL += "   And D_URIF.D0090 =  0"

                strSQL += " ORDER BY D_UTRI.D0040, DM_KNJA.D0020"


                RS_D_UTRI = MSTDB.Execute(strSQL)


                '2024/02/21
                If RS_D_UTRI.EOF = True Then
                    Call REPORT_WRITE("　　※該当なし", 0, "", 0)                        '印刷イメージ
                    Call REPORT_WRITE("", 0, "", 0)     '印刷イメージ
                    Call REPORT_WRITE("", 0, "", 0)  '項目
                Else
                    STR_WORK = ""
                    STR_WORK = "患者名　　　　 保険種別 調剤日　　金額 区分"
                    Call REPORT_WRT_CHG(STR_WORK, "")
                    Call REPORT_WRITE(LINE_A_U, 1, "U", 0)

                    ' SUM takes every row's S0030 amount exactly once, whichever of the three
                    ' print forms below the row uses.
                    Dim SUM As Integer = 0


                    With RS_D_UTRI
                        While .EOF = False

                            ' Each column is read with a DBNull check, so nulls become "" or 0
                            ' before formatting.
                            Dim SNAME As String
                            If IsDBNull(.Fields("S0010").Value) Then
                                SNAME = ""
                            Else
                                SNAME = .Fields("S0010").Value
                            End If

                            Dim SURYO As Integer
                            If IsDBNull(.Fields("S0015").Value) Then
                                SURYO = 0
                            Else
                                SURYO = .Fields("S0015").Value
                            End If

                            Dim SITEN As String
                            If IsDBNull(.Fields("S0020").Value) Then
                                SITEN = ""
                            Else
                                SITEN = .Fields("S0020").Value
                            End If

                            Dim STEKK As String
                            If IsDBNull(.Fields("S0025").Value) Then
                                STEKK = ""
                            Else
                                STEKK = .Fields("S0025").Value
                            End If

                            Dim STANKA As Integer
                            If IsDBNull(.Fields("S0030").Value) Then
                                STANKA = 0
                            Else
                                STANKA = .Fields("S0030").Value
                            End If

                            Dim SHOKI As String
                            If IsDBNull(.Fields("S0040").Value) Then
                                SHOKI = ""
                            Else
                                SHOKI = .Fields("S0040").Value
                            End If

                            Dim S0110 As String
                            If IsDBNull(.Fields("S0110").Value) Then
                                S0110 = ""
                            Else
                                S0110 = .Fields("S0110").Value
                            End If
                            Dim SBMN2 As String
                            If IsDBNull(.Fields("S0120").Value) Then
                                SBMN2 = ""
                            Else
                                SBMN2 = .Fields("S0120").Value
                            End If
                            Dim SHIN2 As String
                            If IsDBNull(.Fields("S0130").Value) Then
                                SHIN2 = ""
                            Else
                                SHIN2 = .Fields("S0130").Value
                            End If
                            Dim S0140 As String
                            If IsDBNull(.Fields("S0140").Value) Then
                                S0140 = ""
                            Else
                                S0140 = .Fields("S0140").Value
                            End If

                            ' There are three print forms. With no patient name, the row is an OTC
                            ' line titled with W_BUMN.D0030 (padded or cut to 20 bytes) when
                            ' M_BUMN_GET(SURYO) succeeds. A count of "1", or no subquery match,
                            ' prints one patient line. Otherwise the linked slip is re-read to
                            ' list each patient on it.
                            STR_WORK = ""
                            If SNAME = "" Then
                                If M_BUMN_GET(SURYO) Then
                                    STR_WORK += "ＯＴＣ（" & MidB(W_BUMN.D0030 & Space(20), 1, 20) & "）" & Space(1)
                                Else
                                    STR_WORK += "ＯＴＣ　　　　　　　　　　　　" & Space(1)
                                End If
                                ' Right(Space(8) & text, 7) right-aligns the value in 7
                                ' characters, so 12,345 gets one leading space. A formatted value
                                ' longer than 7 characters, such as 1,234,567, keeps only its last
                                ' 7.
                                STR_WORK += Strings.Right(Space(8) & STANKA.ToString("#,0"), 7)
                                STR_WORK += " " & SHOKI
                                Call REPORT_WRT_CHG(STR_WORK, "")
                            ElseIf S0140 = "1" Or (S0140 <> "1" And S0110 = "") Then  '2015/09/29
                                STR_WORK += LeftB(SNAME & Space(20), 18) & Space(1)
                                STR_WORK += 保険種別(SITEN)
                                ' The date is shown only when it differs from the print date and
                                ' is not empty; characters 5–6 and 7–8 become MM/DD. Otherwise,
                                ' six spaces keep the amount column aligned.
                                If STEKK <> SYS_PRINT_SDATE And STEKK <> "" Then
                                    STR_WORK += Mid(STEKK, 5, 2) & "/" & Mid(STEKK, 7, 2) & " "
                                Else
                                    STR_WORK += Space(6)
                                End If

                                STR_WORK += Strings.Right(Space(8) & STANKA.ToString("#,0"), 7)
                                STR_WORK += " " & SHOKI
                                Call REPORT_WRT_CHG(STR_WORK, "")
                            Else   '普通の処方箋に紐づく類似品
                                ' Re-reads every D_UMEI line of the slip named by the subquery
                                ' key, along with its patient name. The date is quoted and the two
                                ' numeric key parts pass through Val.
                                strSQL = ""
                                strSQL += "SELECT"            '2015/08/26
                                strSQL += "  DM_KNJA.D0030 As S0010"
                                strSQL += ", D_UMEI.D1150  As S0020"
                                strSQL += ", D_UMEI.D1200  As S0025"
                                strSQL += "  FROM D_UMEI INNER Join DM_KNJA On D_UMEI.D1020 = DM_KNJA.D0010"
                                strSQL += " WHERE D_UMEI.D0010 = '" & Replace(S0110, "'", "''") & "'"
                                strSQL += "   And D_UMEI.D0020 =  " & Val(SBMN2)
                                strSQL += "   And D_UMEI.D0030 =  " & Val(SHIN2)

                                RS_D_UMEI = MSTDB.Execute(strSQL)
                                With RS_D_UMEI
                                    Dim iSUMCNT As Integer = 0
                                    Dim SSNMCHK As String = ""
                                    Dim SNMB As String = ""
                                    Dim SNYU As String = ""
                                    While .EOF = False
                                        ' A null name, type or date is read as an empty string.
                                        If SSNMCHK <> Convert.ToString(.Fields("S0010").Value) Or SNMB <> Convert.ToString(.Fields("S0020").Value) Or SNYU <> Convert.ToString(.Fields("S0025").Value) Then
                                            SSNMCHK = Convert.ToString(.Fields("S0010").Value)
                                            SNMB = Convert.ToString(.Fields("S0020").Value)
                                            SNYU = Convert.ToString(.Fields("S0025").Value)
                                            STR_WORK = ""
                                            STR_WORK += LeftB(SSNMCHK & Space(20), 18) & Space(1)
                                            STR_WORK += 保険種別(SNMB)
                                            If SNYU <> SYS_PRINT_SDATE And SNYU <> "" Then
                                                STR_WORK += Mid(SNYU, 5, 2) & "/" & Mid(SNYU, 7, 2) & " "
                                            Else
                                                STR_WORK += Space(6)
                                            End If
                                            If iSUMCNT = 0 Then
                                                STR_WORK += Strings.Right(Space(8) & STANKA.ToString("#,0"), 7)
                                                STR_WORK += " " & SHOKI
                                                Call REPORT_WRT_CHG(STR_WORK, "")
                                            Else
                                                STR_WORK += "　 ↓"
                                                Call REPORT_WRT_CHG(STR_WORK, "")
                                            End If
                                        End If
                                        .MoveNext()
                                        ' iSUMCNT counts rows read, including collapsed ones, so
                                        ' every line printed after the first database row gets the
                                        ' ↓ mark.
                                        iSUMCNT += 1
                                    End While
                                    .Close()
                                End With
                            End If

                            SUM = SUM + STANKA

                            .MoveNext()
                        End While
                        .Close()
                    End With
                    Call REPORT_WRITE(LINE_A_U, 1, "U", 0)                             '項目見出し２

                    STR_WORK = ""
                    ' The total uses an 8-character right-aligned field, one wider than the 7 used
                    ' on detail lines.
                    STR_WORK += "合計" & Space(26)
                    STR_WORK += Strings.Right(Space(8) & SUM.ToString("#,0"), 8)
                    Call REPORT_WRT_CHG(STR_WORK, "")

                    Call REPORT_WRITE("", 0, "", 0)  '項目
                    SYS_REPO_SYOKEI += SUM

                End If
                '[D_UMEI 20-23]
                If M_SYSF_TB(141).PARA1 <> "0" Then             '1990/6/19        売掛金サマリーは設定0で印刷しない

                    Call REPORT_WRITE("本日の売掛金", 0, "", 0)  '項目

                    Call REPORT_WRITE("", 0, "", 0)     '印刷イメージ


                    strKBN = "2"        '対象区分（２        売掛金＝他日修正）
                    '売掛金集計用ＳＱＬ作成
                    strSQL = URIKAKE_DATA_TEKISEIKA(strKBN)             '2015/12/14
                    RS_D_UMEI = MSTDB.Execute(strSQL)

                    Dim SUMT As Integer = 0     '１処方箋調剤料
                    Dim SUMY As Integer = 0     '１明細行 + 調剤料合計
                    Dim ICNT As Integer = 0     '明細行数
                    Dim WSH As Integer = 0

                    With RS_D_UMEI
                        While .EOF = False

                            ' The column header and rule are printed only before the first row, so
                            ' an empty result shows just the 該当なし marker.
                            If ICNT = 0 Then                           '売掛項目見出し２
                                STR_WORK = "患者名　　　　 保険種別 　　金額 調剤日"
                                Call REPORT_WRT_CHG(STR_WORK, "")

                                Call REPORT_WRITE(LINE_A_U, 1, "U", 0)
                            End If

                            If IsDBNull(.Fields("S1010").Value) Then
                                W_UMEI.D1010 = 0
                            Else
                                W_UMEI.D1010 = .Fields("S1010").Value
                            End If

                            ' This is a control break on S1010. When the key changes from a
                            ' non-zero previous key, a subtotal line goes out: the key as three
                            ' digits (7 becomes 007), then its M_SSET name cut to 14 bytes, then
                            ' SUMT, which is also added to SUMY. WSH starts at 0, so the first key
                            ' prints no subtotal before its rows.
                            If W_UMEI.D1010 <> WSH Then
                                If WSH <> 0 Then

                                    Call REPORT_WRITE(LINE_A_U, 1, "U", 0)                             '項目見出し２

                                    STR_WORK = ""
                                    STR_WORK += WSH.ToString("D3") & Space(1)
                                    If M_SSET_GET(WSH) Then
                                        STR_WORK += MidB(M_SSET.D0020 + Space(14), 1, 14)
                                    Else
                                        STR_WORK += Space(14)
                                    End If
                                    STR_WORK += " 合計 "

                                    STR_WORK += Strings.Right(Space(8) & SUMT.ToString("#,0"), 8)
                                    Call REPORT_WRT_CHG(STR_WORK, "")
                                    SUMY += SUMT

                                    Call REPORT_WRITE(LINE_A_U, 1, "U", 0)                             '項目見出し２


                                End If
                                WSH = W_UMEI.D1010
                                SUMT = 0            'チェンジで一度クリア
                            End If


                            If IsDBNull(.Fields("S0030").Value) Then
                                W_UMEI.KNAME = ""
                            Else
                                W_UMEI.KNAME = .Fields("S0030").Value
                            End If

                            If IsDBNull(.Fields("S0270").Value) Then
                                W_UMEI.D0270 = 0
                            Else
                                W_UMEI.D0270 = .Fields("S0270").Value
                            End If
                            ' SUMT accumulates the current key's amounts and is zeroed at each key
                            ' change, after any subtotal is written.
                            SUMT += W_UMEI.D0270
                            If IsDBNull(.Fields("S1150").Value) Then            '2014/10/15
                                W_UMEI.D1150 = ""
                            Else
                                W_UMEI.D1150 = .Fields("S1150").Value
                            End If
                            If IsDBNull(.Fields("S1200").Value) Then            '2014/10/15
                                W_UMEI.D1200 = ""
                            Else
                                W_UMEI.D1200 = .Fields("S1200").Value
                            End If

                            STR_WORK = ""
                            STR_WORK += LeftB(W_UMEI.KNAME & Space(20), 18) & Space(1)
                            STR_WORK += 保険種別(W_UMEI.D1150)
                            STR_WORK += Strings.Right(Space(8) & W_UMEI.D0270.ToString("#,0"), 7)
                            ' Unlike the cashless lines, the date here follows the amount. It is
                            ' omitted entirely, not padded, when it equals the print date or is
                            ' empty.
                            If W_UMEI.D1200 <> SYS_PRINT_SDATE And W_UMEI.D1200 <> "" Then
                                STR_WORK += " " & Mid(W_UMEI.D1200, 5, 2) & "/" & Mid(W_UMEI.D1200, 7, 2)
                            End If
                            Call REPORT_WRT_CHG(STR_WORK, "")
                            ICNT += 1
                            .MoveNext()
                        End While
                        .Close()
                    End With
                    If ICNT = 0 Then                 '該当無し
                        Call REPORT_WRITE("　　※該当なし", 0, "", 0)
                        Call REPORT_WRITE("", 0, "", 0)
                        Call REPORT_WRITE("", 0, "", 0)
                    Else

                        ' The last key's subtotal is printed after the loop, because no further
                        ' key change triggers it inside. The section total SUMY follows.
                        Call REPORT_WRITE(LINE_A_U, 1, "U", 0)                             '項目見出し２

                        '１処方箋合計行の印刷
                        STR_WORK = ""
                        STR_WORK += WSH.ToString("D3") & Space(1)
                        If M_SSET_GET(WSH) Then
                            STR_WORK += MidB(M_SSET.D0020 + Space(20), 1, 14)
                        Else
                            STR_WORK += Space(14)
                        End If
                        STR_WORK += " 合計 "

                        STR_WORK += Strings.Right(Space(8) & SUMT.ToString("#,0"), 8)
                        Call REPORT_WRT_CHG(STR_WORK, "")
                        SUMY += SUMT

                        STR_WORK = ""
                        STR_WORK += "合計" & Space(20)
                        STR_WORK += Strings.Right(Space(8) & SUMY.ToString("#,0"), 8)
                        Call REPORT_WRT_CHG(STR_WORK, "")

                        Call REPORT_WRITE("", 0, "", 0)  '項目
                        SYS_REPO_SYOKEI += SUMY
                    End If
                End If

                '[D_UMEI 30-33]
                Call REPORT_WRITE("本日の未収金", 0, "", 0)  '項目
                Call REPORT_WRITE("", 0, "", 0)     '印刷イメージ

                ' Sums D_UMX2 amounts per patient (D0160) for the print date, where D0030 is 88888
                ' and D0090 is '0'. MAX picks one type value per group.
                strSQL = ""
                strSQL += "SELECT"                          '2015/06/30
                strSQL += "  SUM(D_UMX2.D0100) As T0270"    '売上数量
                strSQL += ", MAX(D_UMX2.D0070) As T1150"    '負担種別
                strSQL += ", D_UMX2.D0160      As T0160"    '被保険者番号
                strSQL += ", DM_KNJA.D0030     As T0030"    '漢字氏名
                strSQL += "  FROM D_UMX2 INNER Join DM_KNJA On D_UMX2.D0160 = DM_KNJA.D0010"
                strSQL += " WHERE D_UMX2.D0010 = '" & strSDATE & "'"
                strSQL += "   AND D_UMX2.D0030 =  88888"
                strSQL += "   AND D_UMX2.D0090 = '0'"
                strSQL += " GROUP BY D_UMX2.D0160, DM_KNJA.D0030, D_UMX2.D0010, D_UMX2.D0030, D_UMX2.D0090"


                RS_D_UMEI = MSTDB.Execute(strSQL)

                With RS_D_UMEI
                    SHOHINA = 0
                    Dim SUM As Integer
                    While .EOF = False

                        If IsDBNull(.Fields("T0270").Value) Then
                            SUM = 0
                        Else
                            SUM = .Fields("T0270").Value
                        End If

                        ' Patients whose sum is zero are dropped. Each kept row grows W_UMEI_TB by
                        ' one with ReDim Preserve, and W_UMEI_COUNT, not the array length, bounds
                        ' the print loop.
                        If SUM <> 0 Then
                            ReDim Preserve W_UMEI_TB(SHOHINA)

                            W_UMEI_TB(SHOHINA).D0270 = SUM
                            If IsDBNull(.Fields("T1150").Value) Then
                                W_UMEI_TB(SHOHINA).D1150 = ""
                            Else
                                W_UMEI_TB(SHOHINA).D1150 = .Fields("T1150").Value
                            End If
                            If IsDBNull(.Fields("T0030").Value) Then
                                W_UMEI_TB(SHOHINA).KNAME = ""
                            Else
                                W_UMEI_TB(SHOHINA).KNAME = .Fields("T0030").Value  ' T0030=漢字氏名
                            End If
                            If IsDBNull(.Fields("T0160").Value) Then
                                W_UMEI_TB(SHOHINA).D1020 = 0   '被保険者番号
                            Else
                                W_UMEI_TB(SHOHINA).D1020 = .Fields("T0160").Value '被保険者番号
                            End If
                            SHOHINA += 1
                        End If
                        .MoveNext()
                    End While
                    W_UMEI_COUNT = SHOHINA
                    .Close()
                End With
                If W_UMEI_COUNT = 0 Then                        '該当無し
                    Call REPORT_WRITE("　　※該当なし", 0, "", 0)  '項目
                    Call REPORT_WRITE("", 0, "", 0)     '印刷イメージ
                    Call REPORT_WRITE("", 0, "", 0)  '項目
                Else
                    STR_WORK = ""
                    STR_WORK = "患者名　　　　 保険種別 　　金額 調剤日"
                    Call REPORT_WRT_CHG(STR_WORK, "")

                    Call REPORT_WRITE(LINE_A_U, 1, "U", 0)

                    Dim TGK As Integer = 0
                    For SHOHINA = 0 To W_UMEI_COUNT - 1
                        STR_WORK = ""
                        STR_WORK += LeftB(W_UMEI_TB(SHOHINA).KNAME & Space(20), 18) & Space(1)
                        STR_WORK += 保険種別(W_UMEI_TB(SHOHINA).D1150)
                        STR_WORK += Strings.Right(Space(8) & W_UMEI_TB(SHOHINA).D0270.ToString("#,0"), 7)
                        Call REPORT_WRT_CHG(STR_WORK, "")
                        TGK = TGK + W_UMEI_TB(SHOHINA).D0270
                        '===========================================
                        Dim strNAME As String = ""
                        strSQL = ""
                        strSQL += "SELECT D0080 FROM D_KAIM"
                        strSQL += " WHERE D0010 = '" & strSDATE & "'"
                        strSQL += "   AND D0020 = '1'"
                        strSQL += "   AND D0030 =  " & W_UMEI_TB(SHOHINA).D1020
                        RS_D_KAIM = MSTDB.Execute(strSQL)
                        With RS_D_KAIM
                            If .EOF = False Then
                                If IsDBNull(.Fields("D0080").Value) Then
                                    strNAME = ""
                                Else
                                    strNAME = .Fields("D0080").Value
                                End If
                            End If
                            .Close()
                        End With

                        '２行折り返し項目名印刷
                        If Trim(strNAME) <> "" Then
                            If M_SYSF_TB(148).PARA4 = "1" Then
                                If LenB(strNAME) > 46 Then
                                    Call REPORT_WRT_CHG(MidB(strNAME, 1, 46), "")
                                    Call REPORT_WRT_CHG(MidB(strNAME, 47, 0), "")
                                Else
                                    Call REPORT_WRT_CHG(strNAME, "")
                                End If
                            ElseIf LenB(strNAME) > 52 Then
                                Call REPORT_WRT_CHG(MidB(strNAME, 1, 52), "")
                                Call REPORT_WRT_CHG(MidB(strNAME, 53, 0), "")
                            Else
                                Call REPORT_WRT_CHG(strNAME, "")
                            End If
                        End If
                    Next
                    Call REPORT_WRITE(LINE_A_U, 1, "U", 0)

                    STR_WORK = ""
                    STR_WORK += "合計" & Space(20)
                    STR_WORK += Strings.Right(Space(8) & TGK.ToString("#,0"), 8)
                    Call REPORT_WRT_CHG(STR_WORK, "")

                    Call REPORT_WRITE("", 0, "", 0)  '項目

                    SYS_REPO_SYOKEI += TGK
                End If


                ' In the layout other than PARA4 "1", income is written into the column-three
                ' image here, between the uncollected and withdrawal sections.
                If M_SYSF_TB(148).PARA4 <> "1" Then                    '2015/06/26
                    Call レジ日計表_収入(0)
                End If

                '[D_URIF 50-53]
                Call REPORT_WRITE("本日の出金", 0, "", 0)  '項目
                Call REPORT_WRITE("", 0, "", 0)     '印刷イメージ

                ' Fetches withdrawal slips for the date (D0060 '4') joined to their memo rows in
                ' D_TEKI on the date and both slip-number parts.
                strSQL = ""
                strSQL += "SELECT"
                strSQL += "  D_URIF.D0440"
                strSQL += ", D_TEKI.D0030"
                strSQL += ", D_TEKI.D0070"
                strSQL += "  FROM D_URIF INNER JOIN D_TEKI ON"
                strSQL += "      (D_URIF.D0010 = D_TEKI.D0010)"
                strSQL += "  AND (D_URIF.D0030 = D_TEKI.D0060)"
                strSQL += "  AND (D_URIF.D0020 = D_TEKI.D0050)"
                strSQL += " WHERE D_URIF.D0010 = '" & strSDATE & "'"
                strSQL += "   AND D_URIF.D0060 = '4'"
                strSQL += "   AND D_URIF.D0080 = '0'"
                strSQL += "   AND D_URIF.D0090 =  0"

                RS_D_UMEI = MSTDB.Execute(strSQL)             '1990/11/08

                Dim W As Integer = 0
                Dim PRT_DATA_KAIKEI As Integer = 0            '出金合計

                With RS_D_UMEI

                    Dim D0030 As Integer = 0
                    Dim D0440 As Integer = 0
                    Dim D0070 As String = ""
                    Do Until .EOF
                        ' W counts the rows printed. The header goes out before the first row, and
                        ' a zero count gives the 該当なし marker.
                        If W = 0 Then
                            STR_WORK = "出金理由／摘要　　　　　　　金額"
                            Call REPORT_WRT_CHG(STR_WORK, "")
                            Call REPORT_WRITE(LINE_A_U, 1, "U", 0)                             '項目見出し２
                        End If

                        If IsDBNull(.Fields("D0030").Value) Then
                            D0030 = 0
                        Else
                            D0030 = .Fields("D0030").Value
                        End If
                        If IsDBNull(.Fields("D0440").Value) Then
                            D0440 = 0
                        Else
                            D0440 = .Fields("D0440").Value
                        End If

                        If IsDBNull(.Fields("D0070").Value) Then
                            D0070 = ""
                        Else
                            D0070 = .Fields("D0070").Value
                        End If
                        STR_WORK = ""
                        ' The reason name comes from M_RIYU_GET with class "4" and the row's
                        ' D0030, padded or cut to 22 bytes. RightB then right-aligns the amount in
                        ' 10 bytes.
                        If M_RIYU_GET("4", D0030) Then
                            STR_WORK += LeftB(M_RIYU.D0030 & Space(22), 22)
                        Else
                            STR_WORK += Space(22)
                        End If
                        STR_WORK += (RightB(Space(10) & D0440.ToString("#,0"), 10))
                        ' The memo is placed by byte length. Under 11 bytes, it follows the amount
                        ' on the same line; 11 to 50 bytes moves it to its own line; 51 or more is
                        ' split after byte 50.
                        If LenB(D0070) < 11 Then
                            STR_WORK += Space(2) & D0070
                            Call REPORT_WRT_CHG(STR_WORK, "")
                        ElseIf LenB(D0070) < 51 Then  '２行目
                            Call REPORT_WRT_CHG(STR_WORK, "")
                            STR_WORK = D0070
                            Call REPORT_WRT_CHG(STR_WORK, "")
                        Else
                            Call REPORT_WRT_CHG(STR_WORK, "")
                            STR_WORK = MidB(D0070, 1, 50)
                            Call REPORT_WRT_CHG(STR_WORK, "")
                            STR_WORK = MidB(D0070, 51, 0)
                            Call REPORT_WRT_CHG(STR_WORK, "")
                        End If
                        PRT_DATA_KAIKEI += D0440
                        W += 1
                        .MoveNext()
                    Loop
                    .Close()
                End With
                If W = 0 Then                 '該当無し
                    Call REPORT_WRITE("　　※該当なし", 0, "", 0)
                    Call REPORT_WRITE("", 0, "", 0)
                    Call REPORT_WRITE("", 0, "", 0)
                Else
                    Call REPORT_WRITE(LINE_A_U, 1, "U", 0)                             '項目見出し２
                    STR_WORK = ""
                    STR_WORK += "合計" & Space(20)
                    STR_WORK += Strings.Right(Space(8) & PRT_DATA_KAIKEI.ToString("#,0"), 8)
                    Call REPORT_WRT_CHG(STR_WORK, "")
                    Call REPORT_WRITE("", 0, "", 0)  '項目
                    SYS_REPO_SYOKEI += PRT_DATA_KAIKEI
                End If

                '[D_UREG 88888]
                Call REPORT_WRITE("本日の返金", 0, "", 0)  '項目
                Call REPORT_WRITE("", 0, "", 0)     '印刷イメージ

                ' The inner query sums D0270 per slip key and patient (D1000, D1020) for the print
                ' date, with D0030 below 10000. The outer query keeps only groups whose sum is
                ' negative and whose sale header has D0080 '0' and D0090 0.
                Dim sSQLA As String = ""
                sSQLA += "SELECT"
                sSQLA += "  D_UMEI.D0010      AS S0010"
                sSQLA += ", D_UMEI.D0020      AS S0020"
                sSQLA += ", D_UMEI.D0030      AS S0030"
                sSQLA += ", SUM(D_UMEI.D0270) AS S0270"
                sSQLA += ", D_UMEI.D1000      AS S1000"
                sSQLA += ", D_UMEI.D1020      AS S1020"
                sSQLA += ", MAX(D_UMEI.D1150) As S1150"
                sSQLA += " From D_UMEI"
                sSQLA += " Where D_UMEI.D0010 = '" & strSDATE & "'"
                sSQLA += "   AND D_UMEI.D0030 < 10000"
                sSQLA += " Group By D_UMEI.D0010, D_UMEI.D0020, D_UMEI.D0030, D_UMEI.D1000, D_UMEI.D1020"

                strSQL = ""

                strSQL += "SELECT"
                strSQL += "  C_UMEI.S0270  AS T0270"
                strSQL += ", C_UMEI.S1020  AS T1020"
                strSQL += ", C_UMEI.S1150  AS T1150"
                strSQL += ", C_UMEI.S1000  AS T1000"
                strSQL += ", DM_KNJA.D0030 AS K0030"
                strSQL += "  FROM((" & sSQLA & ") C_UMEI INNER JOIN D_URIF On (C_UMEI.S0030 = D_URIF.D0030) And (C_UMEI.S0020 = D_URIF.D0020) And (C_UMEI.S0010 = D_URIF.D0010)) INNER JOIN DM_KNJA On C_UMEI.S1020 = DM_KNJA.D0010"
                strSQL += " WHERE C_UMEI.S0270 <  0"
                strSQL += "   AND D_URIF.D0080 = '0'"
                strSQL += "   AND D_URIF.D0090 =  0"

                RS_D_UMEI = MSTDB.Execute(strSQL)

                With RS_D_UMEI
                    ' ＤＢから取得し、データを作成
                    SHOHINA = 0
                    Do Until .EOF
                        ' Every returned row is kept, since the query already limits results to
                        ' negative sums. W_UMEI_TB is reused, and W_UMEI_COUNT is reassigned so
                        ' the uncollected entries are not printed again.
                        ReDim Preserve W_UMEI_TB(SHOHINA)
                        If IsDBNull(.Fields("T0270").Value) Then
                            W_UMEI_TB(SHOHINA).D0270 = 0
                        Else
                            W_UMEI_TB(SHOHINA).D0270 = .Fields("T0270").Value
                        End If

                        If IsDBNull(.Fields("T1020").Value) Then
                            W_UMEI_TB(SHOHINA).D1020 = 0
                        Else
                            W_UMEI_TB(SHOHINA).D1020 = .Fields("T1020").Value
                        End If
                        If IsDBNull(.Fields("T1150").Value) Then
                            W_UMEI_TB(SHOHINA).D1150 = ""
                        Else
                            W_UMEI_TB(SHOHINA).D1150 = .Fields("T1150").Value    '負担種別
                        End If
                        If IsDBNull(.Fields("T1000").Value) Then
                            W_UMEI_TB(SHOHINA).D1000 = ""
                        Else
                            W_UMEI_TB(SHOHINA).D1000 = .Fields("T1000").Value
                        End If
                        If IsDBNull(.Fields("K0030").Value) Then
                            W_UMEI_TB(SHOHINA).KNAME = ""
                        Else
                            W_UMEI_TB(SHOHINA).KNAME = .Fields("K0030").Value
                        End If
                        SHOHINA += 1
                        .MoveNext()
                    Loop
                    W_UMEI_COUNT = SHOHINA
                    .Close()
                End With

                If W_UMEI_COUNT = 0 Then                        '該当無し
                    Call REPORT_WRITE("　　※該当なし", 0, "", 0)  '項目
                    Call REPORT_WRITE("", 0, "", 0)     '印刷イメージ
                    Call REPORT_WRITE("", 0, "", 0)  '項目
                Else
                    STR_WORK = "返金理由／摘要　　　　　　　金額"
                    Call REPORT_WRT_CHG(STR_WORK, "")

                    Call REPORT_WRITE(LINE_A_U, 1, "U", 0)

                    Dim TGK As Integer = 0
                    Dim WK As Integer
                    For SHOHINA = 0 To W_UMEI_COUNT - 1
                        STR_WORK = ""
                        STR_WORK += LeftB(W_UMEI_TB(SHOHINA).KNAME & Space(20), 18) & Space(1)
                        STR_WORK += 保険種別(W_UMEI_TB(SHOHINA).D1150)
                        ' Refund amounts are negative in the data and printed as positive values:
                        ' −1,500 becomes 1,500. TGK and SYS_REPO_SYOKEI take the positive value.
                        WK = W_UMEI_TB(SHOHINA).D0270 * -1
                        STR_WORK += Strings.Right(Space(8) & WK.ToString("#,0"), 7)
                        Call REPORT_WRT_CHG(STR_WORK, "")
                        TGK += WK
                        Dim rs As ADODB.Recordset
                        ' Memo text is looked up in DM_RZPT by patient number and D1000. Under 50
                        ' bytes it prints on one line; otherwise it is split after byte 50. A
                        ' missing row or blank memo adds nothing.
                        rs = MSTDB.Execute("Select D1120 FROM DM_RZPT WHERE D0010 = " & W_UMEI_TB(SHOHINA).D1020 & " AND D0020 = '" & Replace(W_UMEI_TB(SHOHINA).D1000, "'", "''") & "'")
                        With rs
                            If .EOF = False Then
                                Dim D1120 As String
                                If Not IsDBNull(rs.Fields("D1120").Value) Then
                                    D1120 = rs.Fields("D1120").Value
                                    If Trim(D1120) <> "" Then
                                        If LenB(D1120) < 50 Then
                                            Call REPORT_WRT_CHG(D1120, "")
                                        Else
                                            Call REPORT_WRT_CHG(MidB(D1120, 1, 50), "")
                                            Call REPORT_WRT_CHG(MidB(D1120, 51, 0), "")
                                        End If
                                    End If
                                End If
                            End If
                            .Close()
                        End With
                    Next
                    Call REPORT_WRITE(LINE_A_U, 1, "U", 0)

                    STR_WORK = ""
                    STR_WORK += "合計" & Space(20)
                    STR_WORK += Strings.Right(Space(8) & TGK.ToString("#,0"), 8)
                    Call REPORT_WRT_CHG(STR_WORK, "")

                    Call REPORT_WRITE("", 0, "", 0)  '項目

                    SYS_REPO_SYOKEI += TGK
                End If


                '[D_UMEX]
                strSQL = ""
                strSQL += "SELECT"
                strSQL += "  D_UMX2.D0100  As T0100"
                strSQL += ", D_UMX2.D0070  As T0070"
                strSQL += ", D_UMX2.D0140  As T0140"
                strSQL += ", DM_KNJA.D0030 As KNAME"
                strSQL += " From D_UMX2 INNER Join DM_KNJA On D_UMX2.D0160 = DM_KNJA.D0010"
                strSQL += " WHERE D_UMX2.D0010 = '" & strSDATE & "'"
                strSQL += "   AND D_UMX2.D0030 =  88888"
                strSQL += "   AND D_UMX2.D0090 = '1'"

                RS_D_UMEI = MSTDB.Execute(strSQL)

                W_UMEX_CNT = 0
                Dim sumgk As Integer

                With RS_D_UMEI
                    ' ＤＢから取得し、データを作成
                    SHOHINA = 0
                    Do Until .EOF
                        ReDim Preserve W_UMEX_TB(SHOHINA)

                        If IsDBNull(.Fields("T0100").Value) Then
                            W_UMEX_TB(SHOHINA).D0100 = 0
                        Else
                            W_UMEX_TB(SHOHINA).D0100 = .Fields("T0100").Value
                        End If
                        If IsDBNull(.Fields("T0070").Value) Then
                            W_UMEX_TB(SHOHINA).D0070 = ""
                        Else
                            W_UMEX_TB(SHOHINA).D0070 = .Fields("T0070").Value    '保険種別
                        End If
                        If IsDBNull(.Fields("T0140").Value) Then
                            W_UMEX_TB(SHOHINA).D0140 = ""
                        Else
                            W_UMEX_TB(SHOHINA).D0140 = .Fields("T0140").Value   '備考
                        End If
                        If IsDBNull(.Fields("KNAME").Value) Then
                            W_UMEX_TB(SHOHINA).KNAME = ""
                        Else
                            W_UMEX_TB(SHOHINA).KNAME = .Fields("KNAME").Value
                        End If
                        SHOHINA += 1
                        .MoveNext()
                    Loop
                    W_UMEX_CNT = SHOHINA
                    .Close()
                End With

                ' The section prints only when the amounts sum to non-zero. Rows of +500 and −500
                ' together print nothing, not even a heading, and add nothing to SYS_REPO_SYOKEI.
                If W_UMEX_CNT > 0 Then
                    sumgk = 0
                    For SHOHINA = 0 To W_UMEX_CNT - 1 '処方箋情報
                        sumgk = sumgk + W_UMEX_TB(SHOHINA).D0100
                    Next
                    If sumgk <> 0 Then
                        Call REPORT_WRITE("過去未収変更の内訳", 0, "", 0)
                        Call REPORT_WRITE("※過去の負担金を本日変更（本日の売上に計上）", 0, "S", 0)  '項目

                        STR_WORK = "患者名　　　　 保険種別 　　金額"
                        Call REPORT_WRT_CHG(STR_WORK, "")
                        Call REPORT_WRITE(LINE_A_U, 1, "U", 0)

                        For SHOHINA = 0 To W_UMEX_CNT - 1 '処方箋情報
                            STR_WORK = ""
                            STR_WORK += LeftB(W_UMEX_TB(SHOHINA).KNAME & Space(20), 18) & Space(1)
                            STR_WORK += 保険種別(W_UMEX_TB(SHOHINA).D0070)
                            STR_WORK += Strings.Right(Space(8) & W_UMEX_TB(SHOHINA).D0100.ToString("#,0"), 7)
                            STR_WORK += " " & W_UMEX_TB(SHOHINA).D0140
                            Call REPORT_WRT_CHG(STR_WORK, "")
                        Next
                        Call REPORT_WRITE(LINE_A_U, 1, "U", 0)
                        STR_WORK = ""
                        STR_WORK += "合計" & Space(20)
                        STR_WORK += Strings.Right(Space(8) & sumgk.ToString("#,0"), 8)
                        Call REPORT_WRT_CHG(STR_WORK, "")
                        Call REPORT_WRITE("", 0, "", 0)  '項目
                        SYS_REPO_SYOKEI += sumgk
                    End If
                End If

                ' The expense total closes the column-three image only in the PARA4 "1" layout.
                If M_SYSF_TB(148).PARA4 = "1" Then                    '2015/06/26
                    Call REPORT_WRITE("", 0, "", 0)  '項目
                    Call REPORT_WRITE("【 支出計 】" & Strings.Right(Space(12) & SYS_REPO_SYOKEI.ToString("#,0"), 12), 0, "", 0)  '項目
                    Call REPORT_WRITE("", 0, "", 0)  '項目
                End If


            Catch ex As Exception
                ' An exception in any column-three section is reported here and execution
                ' continues below, so the rows built up to the failure are still printed.
                Call ERROR_MESSAGE("", "PrintDocument1_PrintPage レジ日計表（A4版）", ex.Message)
            End Try

            ' Column three is printed last, starting at 110 and at the third-column offset: 95 + 2
            ' × width in the PARA4 "1" layout, 55 + 2 × width otherwise, matching the separator
            ' drawn at the top.
            PRT_PAGE_COUNT = 1      '印字行数カウンタ
            PRT_PAGE_MAX = Math.Ceiling(PRT_DATA_COUNT / PRT_PAGE_GYOSU)
            If M_SYSF_TB(148).PARA4 = "1" Then
                OTC_RYOSYUSYO_PRINT(e, 110, 95 + SYS_TENKEN_WIDTH * 2)    '2015/06/26
            Else
                OTC_RYOSYUSYO_PRINT(e, 110, 55 + SYS_TENKEN_WIDTH * 2)      '商品行位置（１ページ目）
            End If

        Catch ex As Exception
            ' Failures outside the column-three Try end the page here, including those in the
            ' header, the register totals, columns one and two, or the row 70 conversion. Whatever
            ' was already drawn stays on the page.
            Call ERROR_MESSAGE("", "レジ日計表_印刷", ex.Message)
        End Try

    End Sub

End Class
