' Records one deposit or withdrawal slip, held in URIAGE_MAIN and its tender lines
' URIAGE_MAIN_TRI, as database rows inside a single transaction. The slip's sign (1 normal, -1
' correction) is fixed first and multiplies most written amounts. Rows are written in order:
' D_UTRI tender rows, receivable settlement rows in D_UMEI and D_KAKE, the D_URIF header, cashless
' logs chosen by tender code and M_SYSF_TB settings, a D_KARI row, then updates to the referenced
' slips and an optional D_TEKI note. Each record is a shared variable filled field by field before
' its insert routine is called with no arguments, so every fill must finish before its call.
Option Strict Off
Option Explicit On

Partial Module mod10売上計上

    ''' <summary>
    ''' Returns True only after COMMIT_TRANS has run; every checked step that fails calls
    ''' ROLLBACK_TRANS and leaves through Exit Function with the False set below, and the Catch
    ''' block rolls back in the same way. The caller must have filled URIAGE_MAIN, URIAGE_MAIN_TRI,
    ''' URIAGE_MAIN_TRI_CNT and the PRT_NYUSYUKIN_ values beforehand.
    ''' </summary>
    Public Function NYUSYUKKIN_DATA_TOUROKU() As Boolean
        ' The failure value is set first, so each early Exit Function below returns False without
        ' setting it again.
        NYUSYUKKIN_DATA_TOUROKU = False

        Try
            ' The time is read once, so SDATE and STIME come from the same instant even if the
            ' minute changes while the rows are being built.
            Dim OUTTIME As Date = Date.Now

            Call TraceOut("入出金データ登録開始", 0)

            ' Every insert, update and delete below belongs to this transaction until COMMIT_TRANS
            ' near the end, so a rollback at any step also undoes rows written before it.
            Call BEGIN_TRANS()

            ' A slip with no cancelled-slip number and no returned-slip number counts as normal.
            ' If either one is set, SYS_FUGOU becomes -1, so a tender amount of 1500 is written as
            ' -1500 and a count of 1 as -1. `And` evaluates both sides, which is harmless here
            ' because both sides are plain field reads.
            If URIAGE_MAIN.DELNO = 0 And URIAGE_MAIN.HENNO = "" Then '通常伝票
                SYS_FUGOU = 1
            Else
                SYS_FUGOU = -1 '訂正伝票
            End If

            ' These fields are set before any row is built because EDATE, TRMNO and RESNO are the
            ' shared key copied into every table written below.
            URIAGE_MAIN.EDATE = SYS_EDATE
            URIAGE_MAIN.TRMNO = SYS_POS_NO
            ' SDATE is an eight-digit year-month-day string and STIME a four-digit hour-minute
            ' string, both taken from OUTTIME.
            URIAGE_MAIN.SDATE = OUTTIME.ToString("yyyyMMdd")
            URIAGE_MAIN.STIME = OUTTIME.ToString("HHmm")

            ' Collects the unsigned total of the tender lines. It is written back to URIA3 only
            ' for FLAG1 "3" or "4".
            Dim uriage_sum As Integer = 0
            ' Only FLAG1 values "3" and "4" write D_UTRI rows. Any other value skips this block,
            ' writes no tender rows and leaves URIA3 as it was.
            Select Case URIAGE_MAIN.FLAG1

                Case "3"

                    uriage_sum = 0
                    ' One D_UTRI row is written per tender line. If URIAGE_MAIN_TRI_CNT is 0, the
                    ' loop does not run and URIA3 becomes 0.
                    For i As Integer = 0 To URIAGE_MAIN_TRI_CNT - 1

                        ' The sum uses KING before the sign is applied, so it stays positive on
                        ' correction slips.
                        uriage_sum = uriage_sum + URIAGE_MAIN_TRI(i).KING

                        D_UTRI.D0010 = URIAGE_MAIN.EDATE
                        D_UTRI.D0020 = URIAGE_MAIN.TRMNO
                        D_UTRI.D0030 = URIAGE_MAIN.RESNO
                        D_UTRI.D0040 = URIAGE_MAIN_TRI(i).CODE
                        D_UTRI.D0045 = 0
                        ' "03" marks rows that come from a FLAG1 "3" slip. The FLAG1 "4" branch
                        ' writes "04" instead.
                        D_UTRI.D0050 = "03"
                        ' The row count is +1 on a normal slip and -1 on a correction slip, so
                        ' totals taken over the table cancel when a slip is reversed.
                        D_UTRI.D0055 = 1 * SYS_FUGOU
                        ' The amount carries the slip sign. For example, a KING of 2000 on a
                        ' correction slip is stored as -2000.
                        D_UTRI.D0060 = URIAGE_MAIN_TRI(i).KING * SYS_FUGOU
                        D_UTRI.D0070 = URIAGE_MAIN_TRI(i).KUBN
                        D_UTRI.D0080 = "0"

                        ' Only tender code 4 carries the PRT_NYUSYUKIN_FDATE text in D0090, and
                        ' every other code stores an empty string. This assignment exists only in
                        ' the FLAG1 "3" branch.
                        If D_UTRI.D0040 = 4 Then
                            D_UTRI.D0090 = PRT_NYUSYUKIN_FDATE
                        Else
                            D_UTRI.D0090 = ""
                        End If


                        ' A failed insert undoes every row this call has already written,
                        ' including earlier D_UTRI rows from the same loop.
                        If D_UTRI_INS() = False Then
                            Call ROLLBACK_TRANS()
                            Exit Function
                        End If

                    Next

                    ' For example, lines of 1000 and 500 give URIA3 = 1500 whether SYS_FUGOU is 1
                    ' or -1.
                    URIAGE_MAIN.URIA3 = uriage_sum


                ' Same loop as the FLAG1 "3" branch with type code "04". D0090 is not assigned
                ' here, so the record keeps whatever value it last held.
                Case "4"


                    uriage_sum = 0
                    For i As Integer = 0 To URIAGE_MAIN_TRI_CNT - 1

                        uriage_sum = uriage_sum + URIAGE_MAIN_TRI(i).KING

                        D_UTRI.D0010 = URIAGE_MAIN.EDATE
                        D_UTRI.D0020 = URIAGE_MAIN.TRMNO
                        D_UTRI.D0030 = URIAGE_MAIN.RESNO
                        D_UTRI.D0040 = URIAGE_MAIN_TRI(i).CODE
                        D_UTRI.D0045 = 0
                        D_UTRI.D0050 = "04"
                        D_UTRI.D0055 = 1 * SYS_FUGOU
                        D_UTRI.D0060 = URIAGE_MAIN_TRI(i).KING * SYS_FUGOU
                        D_UTRI.D0070 = URIAGE_MAIN_TRI(i).KUBN
                        D_UTRI.D0080 = "0"

                        If D_UTRI_INS() = False Then
                            Call ROLLBACK_TRANS()
                            Exit Function
                        End If

                    Next

                    URIAGE_MAIN.URIA3 = uriage_sum

            End Select

            ' Reason code 8 spreads the paid amount HARAI across the open receivable rows in
            ' NYUKIN_KNJA_TB, in table order, and writes one D_UMEI line plus one D_KAKE change
            ' per open row.
            If PRT_NYUSYUKIN_RIYU = 8 Then

                ' Counts only the rows actually written, so D_UMEI.D0040 runs 1, 2, 3 with no
                ' gaps. For example, balances of 0, 5000, 0 and 3000 give line numbers 1 and 2.
                Dim NYUKIN_CNT As Integer = 0
                ' Starts from the unsigned HARAI and only ever decreases as rows take their share.
                Dim NYUKIN_GAKU As Integer = URIAGE_MAIN.HARAI

                For I As Integer = 0 To NYUKIN_KNJA_CNT - 1

                    ' Rows whose balance is already zero are skipped entirely: no D_UMEI line, no
                    ' D_KAKE change and no step in the line number.
                    If NYUKIN_KNJA_TB(I).売掛残高 <> 0 Then
                        NYUKIN_CNT = NYUKIN_CNT + 1


                        D_UMEI.D0010 = URIAGE_MAIN.EDATE
                        D_UMEI.D0020 = URIAGE_MAIN.TRMNO
                        D_UMEI.D0030 = URIAGE_MAIN.RESNO
                        D_UMEI.D0040 = NYUKIN_CNT
                        ' Each settlement line is written with the fixed item code 999, an empty
                        ' code field and the label "売掛入金", whatever the row.
                        D_UMEI.D0050 = 999
                        D_UMEI.D0060 = ""
                        D_UMEI.D0070 = "売掛入金"
                        D_UMEI.D0080 = 0
                        D_UMEI.D0090 = 0
                        D_UMEI.D0100 = 0
                        D_UMEI.D0110 = "2"
                        D_UMEI.D0115 = 0
                        D_UMEI.D0120 = "0000000000000000"


                        D_UMEI.D0130 = "0"
                        D_UMEI.D0140 = ""
                        D_UMEI.D0150 = 0
                        D_UMEI.D0160 = 0
                        D_UMEI.D0170 = 0
                        D_UMEI.D0180 = 0
                        D_UMEI.D0190 = ""
                        D_UMEI.D0200 = 0
                        D_UMEI.D0210 = 0
                        D_UMEI.D0220 = 0
                        D_UMEI.D0230 = 0
                        D_UMEI.D0240 = 0
                        D_UMEI.D0250 = 0
                        D_UMEI.D0260 = 0
                        D_UMEI.D0270 = 0
                        D_UMEI.D1000 = ""
                        ' These four fields tie the D_UMEI line to the same receivable row that
                        ' the D_KAKE key below addresses.
                        D_UMEI.D1010 = URIAGE_MAIN.SSETU
                        D_UMEI.D1020 = NYUKIN_KNJA_TB(I).D0010
                        D_UMEI.D1030 = URIAGE_MAIN.KEIYM
                        D_UMEI.D1040 = URIAGE_MAIN.SEIYM
                        D_UMEI.D1050 = ""


                        ' Each row takes the smaller of what is left and its balance. With HARAI
                        ' 10000 and balances 6000, 3000 and 5000, the lines are 6000, 3000 and
                        ' 1000, and 0 is left for any later row. A row reached after the amount is
                        ' used up gets a zero line, which is still inserted.
                        If NYUKIN_GAKU >= NYUKIN_KNJA_TB(I).売掛残高 Then
                            D_UMEI.D1060 = NYUKIN_KNJA_TB(I).売掛残高 * SYS_FUGOU
                        Else
                            D_UMEI.D1060 = NYUKIN_GAKU * SYS_FUGOU
                        End If

                        ' The remaining amount drops by the unsigned line amount, so the next row
                        ' sees what is left.
                        NYUKIN_GAKU = NYUKIN_GAKU - D_UMEI.D1060 * SYS_FUGOU

                        D_UMEI.D1070 = 0
                        D_UMEI.D1080 = 0
                        D_UMEI.D1090 = "0"
                        D_UMEI.D1100 = "0"
                        D_UMEI.D1110 = 0
                        ' Only the two-digit hour is stored, and it is read from the clock again
                        ' rather than from OUTTIME.
                        D_UMEI.D1120 = Now.ToString("HH")
                        D_UMEI.D1130 = URIAGE_MAIN.SEIYM
                        ' Stays blank unless PRT_NYUSYUKIN_FDATE holds a parseable date.
                        D_UMEI.D1200 = "" '20200705
                        ' IsDate is checked before CDate, so a non-date string leaves D1200 blank
                        ' instead of raising an exception that would roll back the whole slip.
                        If PRT_NYUSYUKIN_FDATE <> "" AndAlso IsDate(PRT_NYUSYUKIN_FDATE) Then
                            D_UMEI.D1200 = CDate(PRT_NYUSYUKIN_FDATE).ToString("yyyyMMdd")
                        End If

                        ' A failed line insert rolls back every row written so far, including
                        ' earlier settlement lines.
                        If D_UMEI_INS() = False Then
                            Call ROLLBACK_TRANS()
                            Exit Function
                        End If

                        ' The receivable row is located by SEIYM, the fixed kind "2", SSETU and
                        ' the row's own D0010, which are the same values put into D_UMEI above.
                        D_KAKE.D0010 = URIAGE_MAIN.SEIYM
                        D_KAKE.D0020 = "2"
                        D_KAKE.D0030 = URIAGE_MAIN.SSETU
                        D_KAKE.D0040 = NYUKIN_KNJA_TB(I).D0010

                        ' A line equal to the signed balance means the row is paid in full and is
                        ' deleted. For example, a 6000 line against a 6000 balance deletes the
                        ' row, and a 1000 line against 5000 updates it.
                        If D_UMEI.D1060 = NYUKIN_KNJA_TB(I).売掛残高 * SYS_FUGOU Then
                            Call D_KAKE_DEL() '売掛削除
                        Else
                            ' The new balance is the signed old balance minus the signed line.
                            ' With SYS_FUGOU 1, 5000 - 1000 = 4000. With SYS_FUGOU -1, a 6000
                            ' balance and a 4000 line give -6000 - (-4000) = -2000. A zero line
                            ' leaves the balance unchanged, for example 2000 - 0 = 2000.
                            D_KAKE.D0050 = NYUKIN_KNJA_TB(I).売掛残高 * SYS_FUGOU - D_UMEI.D1060
                            D_KAKE.D0060 = ""
                            Call D_KAKE_UPD() '売掛更新
                        End If

                    End If

                Next

            End If

            ' The header row is built after the D_UTRI and settlement rows. The D_KARI row further
            ' down copies its key and amount from this record, so it must be filled before that
            ' step.
            D_URIF.D0010 = URIAGE_MAIN.EDATE '営業日付
            D_URIF.D0020 = URIAGE_MAIN.TRMNO 'ﾚｼﾞ台番号
            ' SYS_KAISETSU is taken from system state, not from the slip.
            D_URIF.D0025 = SYS_KAISETSU
            D_URIF.D0030 = URIAGE_MAIN.RESNO 'レシート番号
            D_URIF.D0040 = URIAGE_MAIN.SDATE '日付
            D_URIF.D0050 = URIAGE_MAIN.STIME '時分
            D_URIF.D0060 = URIAGE_MAIN.FLAG1 'flag1
            D_URIF.D0070 = URIAGE_MAIN.FLAG2 'flag2
            D_URIF.D0080 = URIAGE_MAIN.FLAG3 'flag3
            D_URIF.D0085 = URIAGE_MAIN.FLAG4 'flag4
            D_URIF.D0090 = URIAGE_MAIN.DELNO '取消伝票
            D_URIF.D0095 = URIAGE_MAIN.HENNO '返品伝票
            D_URIF.D0100 = URIAGE_MAIN.TANTO '担当者
            ' The number of people carries the slip sign, while the customer count in D0120 is
            ' copied unsigned.
            D_URIF.D0110 = URIAGE_MAIN.NINZU * SYS_FUGOU '人数
            D_URIF.D0120 = URIAGE_MAIN.KYAKU '客数
            D_URIF.D0130 = 0 '取消戻し客数
            D_URIF.D0140 = 0 '返品戻し客数
            D_URIF.D0150 = 0 '取消戻し人数
            D_URIF.D0160 = SYS_SUBPOS_NO 'サブPOS番号
            D_URIF.D0200 = "" '起動時刻
            D_URIF.D0210 = 0 '読込順番号①
            D_URIF.D0220 = 0 '読込順番号②
            D_URIF.D0230 = 0 '読込順番号③
            D_URIF.D0240 = 0 '読込順番号④
            D_URIF.D0300 = 0 '領収書連番
            D_URIF.D0310 = 0 '納品書連番
            D_URIF.D0320 = 0 '請求書連番
            D_URIF.D0330 = 0 '予約ＳＥＱ
            D_URIF.D0340 = 0 '日計連番
            D_URIF.D0350 = 0 '未納区分
            D_URIF.D0360 = 0 '担当者コード
            D_URIF.D0370 = 0 '部課コード
            D_URIF.D0380 = 0 'おつり
            D_URIF.D0390 = 0 '割増金
            D_URIF.D0400 = 0 '割増率
            D_URIF.D0410 = 0 '売上消費税額
            D_URIF.D0412 = 0 '外税消費税額
            D_URIF.D0414 = 0 '内税消費税額
            D_URIF.D0416 = 0 '非課税外税消費税額
            D_URIF.D0418 = 0 '非課税内税消費税額
            D_URIF.D0420 = 0 '返品消費税額
            D_URIF.D0430 = 0 '取消消費税額
            ' The sales amount is HARAI with the slip sign applied, for example -3000 for a 3000
            ' correction slip.
            D_URIF.D0440 = URIAGE_MAIN.HARAI * SYS_FUGOU '売上
            D_URIF.D0500 = "0" '入金区分
            D_URIF.D0510 = 0 '入金順番号
            D_URIF.D0520 = 0 '入金ＳＥＱ
            D_URIF.D1010 = URIAGE_MAIN.SSETU
            D_URIF.D1020 = URIAGE_MAIN.KANJA '受診者
            D_URIF.D1030 = URIAGE_MAIN.KEIYM '契約期間
            D_URIF.D1040 = URIAGE_MAIN.SEIYM '請求期間
            D_URIF.D1050 = URIAGE_MAIN.HENKB '返金区分
            D_URIF.D1060 = "0" 'マーク
            D_URIF.D1070 = "0"

            ' If the header insert fails, the tender and settlement rows written earlier are
            ' rolled back with it.
            If D_URIF_INSERT() = False Then
                Call ROLLBACK_TRANS()
                Exit Function
            End If

            ' A second pass over the same tender lines writes the cashless payment logs.
            For i As Integer = 0 To URIAGE_MAIN_TRI_CNT - 1

                If URIAGE_MAIN_TRI(i).KING <> 0 Then  '売上金額が0円の場合にデータを作らない
                    ' Only tender codes 2, 6 and 7 write a log. Any other code produces no row in
                    ' this loop.
                    Select Case URIAGE_MAIN_TRI(i).CODE

                        ' For tender code 2, M_SYSF_TB(75).PARA1 selects the log. "1" writes
                        ' D_DRANONOR, "2" and "3" write D_VCAT, and any other value writes a D_DRANONOR
                        ' row with blank card fields.
                        Case 2
                            Select Case M_SYSF_TB(75).PARA1

                                Case "1"

                                    ' An empty SYS_CASHLESS_OFFLINE takes the online path, which
                                    ' copies the terminal results kept in the DRANONOR_ variables.
                                    ' Otherwise a row with blank card fields and the current time
                                    ' is written.
                                    If SYS_CASHLESS_OFFLINE = "" Then
                                        D_DRANONOR.D0010 = URIAGE_MAIN.EDATE                                    '営業日付
                                        D_DRANONOR.D0020 = URIAGE_MAIN.TRMNO                                    'ﾚｼﾞ台番号
                                        D_DRANONOR.D0030 = URIAGE_MAIN.RESNO                                    'レシート番号
                                        ' This log holds the signed amount of this tender line,
                                        ' not the slip total.
                                        D_DRANONOR.D0040 = URIAGE_MAIN_TRI(i).KING * SYS_FUGOU                  '代金額
                                        D_DRANONOR.D0050 = DRANONOR_JOB                                             'クレジット処理
                                        D_DRANONOR.D0060 = DRANONOR_METHOD                                          'プロダクト
                                        D_DRANONOR.D0070 = DRANONOR_PTIMES                                          '支払い方法
                                        D_DRANONOR.D0080 = DRANONOR_PRERECEIPT_NUM                                  '伝票番号
                                        D_DRANONOR.D0090 = DRANONOR_ONSUCCESS_RET.ReceiptNum                        '審査番号
                                        D_DRANONOR.D0100 = DRANONOR_ONSUCCESS_RET.RefApproved                       '確認番号
                                        D_DRANONOR.D0110 = DRANONOR_ONSUCCESS_RET.RefForwarded                      '加盟店番号
                                        D_DRANONOR.D0120 = DRANONOR_ONSUCCESS_RET.RefForwardedName                  '加盟店名
                                        ' Mid keeps the card text from the thirteenth character
                                        ' onward, and it returns an empty string when the text is
                                        ' shorter than that.
                                        D_DRANONOR.D0130 = Mid(DRANONOR_ONSUCCESS_RET.Card, 13)                     'カード番号
                                        D_DRANONOR.D0140 = DRANONOR_ONSUCCESS_RET.Expire                            '有効期限
                                        D_DRANONOR.D0150 = DRANONOR_ONSUCCESS_RET.CardBrand                         'カードブランド
                                        D_DRANONOR.D0160 = DRANONOR_ONSUCCESS_RET.RegistDate                        '読取日時
                                        ' The Boolean signature flag is stored as the text "0" or
                                        ' "1".
                                        If DRANONOR_ONSUCCESS_RET.Signature = False Then                        '署名の有無
                                            D_DRANONOR.D0170 = "0"
                                        Else
                                            D_DRANONOR.D0170 = "1"
                                        End If
                                    Else
                                        D_DRANONOR.D0010 = URIAGE_MAIN.EDATE                                    '営業日付
                                        D_DRANONOR.D0020 = URIAGE_MAIN.TRMNO                                    'ﾚｼﾞ台番号
                                        D_DRANONOR.D0030 = URIAGE_MAIN.RESNO                                    'レシート番号
                                        D_DRANONOR.D0040 = URIAGE_MAIN_TRI(i).KING * SYS_FUGOU                  '代金額
                                        D_DRANONOR.D0050 = ""                                                   'クレジット処理
                                        D_DRANONOR.D0060 = 0                                                    'プロダクト
                                        D_DRANONOR.D0070 = 0                                                    '支払い方法
                                        D_DRANONOR.D0080 = ""                                                   '伝票番号
                                        D_DRANONOR.D0090 = ""                                                   '審査番号
                                        D_DRANONOR.D0100 = ""                                                   '確認番号
                                        D_DRANONOR.D0110 = ""                                                   '加盟店番号
                                        D_DRANONOR.D0120 = ""                                                   '加盟店名
                                        D_DRANONOR.D0130 = ""                                                   'カード番号
                                        D_DRANONOR.D0140 = ""                                                   '有効期限
                                        D_DRANONOR.D0150 = ""                                                   'カードブランド
                                        ' Offline rows take the current clock time in place of a
                                        ' terminal read time.
                                        D_DRANONOR.D0160 = Now.ToString("yyyy/MM/dd HH:mm:ss")                  '読取日時
                                        D_DRANONOR.D0170 = "0"                                                  '署名の有無
                                    End If

                                    If D_DRANONOR_INS() = False Then
                                    End If

                                Case "2"

                                    ' Online, only the three key fields are set here, so every
                                    ' other D_VCAT field is whatever the record already holds when
                                    ' this runs. An "ElectronicMoney" value in D0050 is the only
                                    ' one cleared.
                                    If SYS_CASHLESS_OFFLINE = "" Then
                                        D_VCAT.D0010 = URIAGE_MAIN.EDATE                                    '営業日付
                                        D_VCAT.D0020 = URIAGE_MAIN.TRMNO                                    'ﾚｼﾞ台番号
                                        D_VCAT.D0030 = URIAGE_MAIN.RESNO                                    'レシート番号
                                        If D_VCAT.D0050 = "ElectronicMoney" Then
                                            D_VCAT.D0050 = ""
                                        End If
                                    Else
                                        ' オフライン時
                                        D_VCAT.D0010 = URIAGE_MAIN.EDATE                                    '営業日付
                                        D_VCAT.D0020 = URIAGE_MAIN.TRMNO                                    'ﾚｼﾞ台番号
                                        D_VCAT.D0030 = URIAGE_MAIN.RESNO                                    'レシート番号
                                        ' Offline rows use fixed texts. The amount D0090 is the
                                        ' slip's HARAI as is, without the sign and not the tender
                                        ' line's KING.
                                        D_VCAT.D0040 = "クレジット"                                         '支払い区分
                                        D_VCAT.D0050 = ""                                                   '取消区分
                                        D_VCAT.D0055 = "売上"                                               '取引タイプ
                                        D_VCAT.D0060 = 0                                                    '返品元伝票日付
                                        D_VCAT.D0070 = 0                                                    '返品元伝票№
                                        D_VCAT.D0080 = ""                                                   '取消元上伝票
                                        D_VCAT.D0090 = URIAGE_MAIN.HARAI                                    '代金額
                                        D_VCAT.D0100 = ""                                                   '可否結果コード
                                        D_VCAT.D0110 = ""                                                   '可否拒否コード
                                        D_VCAT.D0120 = ""                                                   '可否拒否メッセージ
                                        D_VCAT.D0130 = "ｵﾌﾗｲﾝ"                                             'M/E/O実行区分
                                        D_VCAT.D0140 = ""                                                   '端末RETRY回数
                                        ' Every offline D_VCAT row in this loop stores the fixed
                                        ' type 10 and the fixed texts "ｵﾌﾗｲﾝ" and "売上".
                                        D_VCAT.D0150 = 10                                                   '端末処理種別
                                        D_VCAT.D0160 = ""                                                   '端末処理結果の連番
                                        D_VCAT.D0170 = ""                                                   '端末取引通番
                                    End If

                                    If D_VCAT_INS() = False Then
                                    End If

                                ' Setting "3" writes exactly the same D_VCAT fields as setting
                                ' "2".
                                Case "3"

                                    If SYS_CASHLESS_OFFLINE = "" Then
                                        D_VCAT.D0010 = URIAGE_MAIN.EDATE                                    '営業日付
                                        D_VCAT.D0020 = URIAGE_MAIN.TRMNO                                    'ﾚｼﾞ台番号
                                        D_VCAT.D0030 = URIAGE_MAIN.RESNO                                    'レシート番号
                                        If D_VCAT.D0050 = "ElectronicMoney" Then
                                            D_VCAT.D0050 = ""
                                        End If
                                    Else
                                        ' オフライン時
                                        D_VCAT.D0010 = URIAGE_MAIN.EDATE                                    '営業日付
                                        D_VCAT.D0020 = URIAGE_MAIN.TRMNO                                    'ﾚｼﾞ台番号
                                        D_VCAT.D0030 = URIAGE_MAIN.RESNO                                    'レシート番号
                                        D_VCAT.D0040 = "クレジット"                                         '支払い区分
                                        D_VCAT.D0050 = ""                                                   '取消区分
                                        D_VCAT.D0055 = "売上"                                               '取引タイプ
                                        D_VCAT.D0060 = 0                                                    '返品元伝票日付
                                        D_VCAT.D0070 = 0                                                    '返品元伝票№
                                        D_VCAT.D0080 = ""                                                   '取消元上伝票
                                        D_VCAT.D0090 = URIAGE_MAIN.HARAI                                    '代金額
                                        D_VCAT.D0100 = ""                                                   '可否結果コード
                                        D_VCAT.D0110 = ""                                                   '可否拒否コード
                                        D_VCAT.D0120 = ""                                                   '可否拒否メッセージ
                                        D_VCAT.D0130 = "ｵﾌﾗｲﾝ"                                             'M/E/O実行区分
                                        D_VCAT.D0140 = ""                                                   '端末RETRY回数
                                        D_VCAT.D0150 = 10                                                   '端末処理種別
                                        D_VCAT.D0160 = ""                                                   '端末処理結果の連番
                                        D_VCAT.D0170 = ""                                                   '端末取引通番
                                    End If

                                    If D_VCAT_INS() = False Then
                                    End If

                                ' Any value other than "1", "2" or "3", an empty one included,
                                ' writes a D_DRANONOR row with blank card fields whether or not
                                ' the register is offline.
                                Case Else
                                    D_DRANONOR.D0010 = URIAGE_MAIN.EDATE                                    '営業日付
                                    D_DRANONOR.D0020 = URIAGE_MAIN.TRMNO                                    'ﾚｼﾞ台番号
                                    D_DRANONOR.D0030 = URIAGE_MAIN.RESNO                                    'レシート番号
                                    D_DRANONOR.D0040 = URIAGE_MAIN_TRI(i).KING * SYS_FUGOU                  '代金額
                                    D_DRANONOR.D0050 = ""                                                   'クレジット処理
                                    D_DRANONOR.D0060 = 0                                                    'プロダクト
                                    D_DRANONOR.D0070 = 0                                                    '支払い方法
                                    D_DRANONOR.D0080 = ""                                                   '伝票番号
                                    D_DRANONOR.D0090 = ""                                                   '審査番号
                                    D_DRANONOR.D0100 = ""                                                   '確認番号
                                    D_DRANONOR.D0110 = ""                                                   '加盟店番号
                                    D_DRANONOR.D0120 = ""                                                   '加盟店名
                                    D_DRANONOR.D0130 = ""                                                   'カード番号
                                    D_DRANONOR.D0140 = ""                                                   '有効期限
                                    D_DRANONOR.D0150 = ""                                                   'カードブランド
                                    D_DRANONOR.D0160 = Now.ToString("yyyy/MM/dd HH:mm:ss")                  '読取日時
                                    D_DRANONOR.D0170 = "0"                                                  '署名の有無

                                    If D_DRANONOR_INS() = False Then
                                    End If

                            End Select
                        ' Code 6 writes a D_VCAT row only when PARA1 is "2" or "3". Any other
                        ' value writes nothing for this line.
                        Case 6
                            Select Case M_SYSF_TB(75).PARA1

                                Case "2"

                                    ' Unlike the code 2 branch, the online path here leaves D0050
                                    ' as it is.
                                    If SYS_CASHLESS_OFFLINE = "" Then
                                        D_VCAT.D0010 = URIAGE_MAIN.EDATE                                    '営業日付
                                        D_VCAT.D0020 = URIAGE_MAIN.TRMNO                                    'ﾚｼﾞ台番号
                                        D_VCAT.D0030 = URIAGE_MAIN.RESNO                                    'レシート番号
                                    Else
                                        D_VCAT.D0010 = URIAGE_MAIN.EDATE                                    '営業日付
                                        D_VCAT.D0020 = URIAGE_MAIN.TRMNO                                    'ﾚｼﾞ台番号
                                        D_VCAT.D0030 = URIAGE_MAIN.RESNO                                    'レシート番号
                                        ' Offline rows for code 6 are marked with the payment kind
                                        ' "電子マネー". Every other field is filled the same way as the
                                        ' code 2 offline row.
                                        D_VCAT.D0040 = "電子マネー"                                         '支払い区分
                                        D_VCAT.D0050 = ""                                                   '取消区分
                                        D_VCAT.D0055 = "売上"                                               '取引タイプ
                                        D_VCAT.D0060 = 0                                                    '返品元伝票日付
                                        D_VCAT.D0070 = 0                                                    '返品元伝票№
                                        D_VCAT.D0080 = ""                                                   '取消元上伝票
                                        D_VCAT.D0090 = URIAGE_MAIN.HARAI                                    '代金額
                                        D_VCAT.D0100 = ""                                                   '可否結果コード
                                        D_VCAT.D0110 = ""                                                   '可否拒否コード
                                        D_VCAT.D0120 = ""                                                   '可否拒否メッセージ
                                        D_VCAT.D0130 = "ｵﾌﾗｲﾝ"                                             'M/E/O実行区分
                                        D_VCAT.D0140 = ""                                                   '端末RETRY回数
                                        D_VCAT.D0150 = 10                                                   '端末処理種別
                                        D_VCAT.D0160 = ""                                                   '端末処理結果の連番
                                        D_VCAT.D0170 = ""                                                   '端末取引通番
                                    End If

                                    If D_VCAT_INS() = False Then
                                    End If

                                Case "3"

                                    If SYS_CASHLESS_OFFLINE = "" Then
                                        D_VCAT.D0010 = URIAGE_MAIN.EDATE                                    '営業日付
                                        D_VCAT.D0020 = URIAGE_MAIN.TRMNO                                    'ﾚｼﾞ台番号
                                        D_VCAT.D0030 = URIAGE_MAIN.RESNO                                    'レシート番号
                                    Else
                                        D_VCAT.D0010 = URIAGE_MAIN.EDATE                                    '営業日付
                                        D_VCAT.D0020 = URIAGE_MAIN.TRMNO                                    'ﾚｼﾞ台番号
                                        D_VCAT.D0030 = URIAGE_MAIN.RESNO                                    'レシート番号
                                        D_VCAT.D0040 = "電子マネー"                                         '支払い区分
                                        D_VCAT.D0050 = ""                                                   '取消区分
                                        D_VCAT.D0055 = "売上"                                               '取引タイプ
                                        D_VCAT.D0060 = 0                                                    '返品元伝票日付
                                        D_VCAT.D0070 = 0                                                    '返品元伝票№
                                        D_VCAT.D0080 = ""                                                   '取消元上伝票
                                        D_VCAT.D0090 = URIAGE_MAIN.HARAI                                    '代金額
                                        D_VCAT.D0100 = ""                                                   '可否結果コード
                                        D_VCAT.D0110 = ""                                                   '可否拒否コード
                                        D_VCAT.D0120 = ""                                                   '可否拒否メッセージ
                                        D_VCAT.D0130 = "ｵﾌﾗｲﾝ"                                             'M/E/O実行区分
                                        D_VCAT.D0140 = ""                                                   '端末RETRY回数
                                        D_VCAT.D0150 = 10                                                   '端末処理種別
                                        D_VCAT.D0160 = ""                                                   '端末処理結果の連番
                                        D_VCAT.D0170 = ""                                                   '端末取引通番
                                    End If

                                    If D_VCAT_INS() = False Then
                                    End If

                            End Select
                        ' Code 7 runs two independent checks, so one tender line can produce both
                        ' a D_QRPY row and a D_VCAT row.
                        Case 7

                            ' A D_QRPY row is written when setting 77 is "1" or "2". It copies the
                            ' STARPAY_PAY_RESULT and STARPAY_PAY_REQUEST values held from the
                            ' payment.
                            If M_SYSF_TB(77).PARA1 = "1" Or M_SYSF_TB(77).PARA1 = "2" Then
                                D_QRPY.D0010 = URIAGE_MAIN.EDATE            '営業日付
                                D_QRPY.D0020 = URIAGE_MAIN.TRMNO            'ﾚｼﾞ台番号
                                D_QRPY.D0030 = URIAGE_MAIN.RESNO            'レシート番号
                                D_QRPY.D0040 = STARPAY_PAY_RESULT.TradeType 'TradeType
                                D_QRPY.D0050 = STARPAY_PAY_RESULT.OutTradeNo '決済要求ID
                                D_QRPY.D0060 = STARPAY_PAY_RESULT.TradeNo   '受信票番号
                                D_QRPY.D0070 = STARPAY_PAY_RESULT.TradeTime '支払い完了日時
                                D_QRPY.D0080 = STARPAY_PAY_RESULT.BankType  '支払機関
                                ' As with the D_DRANONOR rows, this amount is the signed tender
                                ' line amount.
                                D_QRPY.D0090 = URIAGE_MAIN_TRI(i).KING * SYS_FUGOU '代金額
                                D_QRPY.D0100 = STARPAY_PAY_REQUEST.DeviceId '端末
                                ' On a slip that cancels another one, D0110 to D0130 are not set
                                ' here and keep the values the record already holds.
                                If URIAGE_MAIN.DELNO = 0 Then
                                    D_QRPY.D0110 = ""
                                    D_QRPY.D0120 = 0
                                    D_QRPY.D0130 = 0
                                End If

                                Call D_QRPY_INS()
                            End If

                            ' This check depends only on setting 75, separately from setting 77
                            ' above. Values "2" and "3" fill the same fields.
                            If M_SYSF_TB(75).PARA1 = "2" Then
                                If SYS_CASHLESS_OFFLINE = "" Then
                                    D_VCAT.D0010 = URIAGE_MAIN.EDATE                                    '営業日付
                                    D_VCAT.D0020 = URIAGE_MAIN.TRMNO                                    'ﾚｼﾞ台番号
                                    D_VCAT.D0030 = URIAGE_MAIN.RESNO                                    'レシート番号
                                Else
                                    D_VCAT.D0010 = URIAGE_MAIN.EDATE                                    '営業日付
                                    D_VCAT.D0020 = URIAGE_MAIN.TRMNO                                    'ﾚｼﾞ台番号
                                    D_VCAT.D0030 = URIAGE_MAIN.RESNO                                    'レシート番号
                                    ' Offline QR rows are marked with the payment kind "ＱＲコード".
                                    ' Every other field is filled the same way as the other
                                    ' offline rows.
                                    D_VCAT.D0040 = "ＱＲコード"                                         '支払い区分
                                    D_VCAT.D0050 = ""                                                   '取消区分
                                    D_VCAT.D0055 = "売上"                                               '取引タイプ
                                    D_VCAT.D0060 = 0                                                    '返品元伝票日付
                                    D_VCAT.D0070 = 0                                                    '返品元伝票№
                                    D_VCAT.D0080 = ""                                                   '取消元上伝票
                                    D_VCAT.D0090 = URIAGE_MAIN.HARAI                                    '代金額
                                    D_VCAT.D0100 = ""                                                   '可否結果コード
                                    D_VCAT.D0110 = ""                                                   '可否拒否コード
                                    D_VCAT.D0120 = ""                                                   '可否拒否メッセージ
                                    D_VCAT.D0130 = "ｵﾌﾗｲﾝ"                                             'M/E/O実行区分
                                    D_VCAT.D0140 = ""                                                   '端末RETRY回数
                                    D_VCAT.D0150 = 10                                                   '端末処理種別
                                    D_VCAT.D0160 = ""                                                   '端末処理結果の連番
                                    D_VCAT.D0170 = ""                                                   '端末取引通番
                                End If

                                If D_VCAT_INS() = False Then
                                End If
                            ElseIf M_SYSF_TB(75).PARA1 = "3" Then
                                If SYS_CASHLESS_OFFLINE = "" Then
                                    D_VCAT.D0010 = URIAGE_MAIN.EDATE                                    '営業日付
                                    D_VCAT.D0020 = URIAGE_MAIN.TRMNO                                    'ﾚｼﾞ台番号
                                    D_VCAT.D0030 = URIAGE_MAIN.RESNO                                    'レシート番号
                                Else
                                    D_VCAT.D0010 = URIAGE_MAIN.EDATE                                    '営業日付
                                    D_VCAT.D0020 = URIAGE_MAIN.TRMNO                                    'ﾚｼﾞ台番号
                                    D_VCAT.D0030 = URIAGE_MAIN.RESNO                                    'レシート番号
                                    D_VCAT.D0040 = "ＱＲコード"                                         '支払い区分
                                    D_VCAT.D0050 = ""                                                   '取消区分
                                    D_VCAT.D0055 = "売上"                                               '取引タイプ
                                    D_VCAT.D0060 = 0                                                    '返品元伝票日付
                                    D_VCAT.D0070 = 0                                                    '返品元伝票№
                                    D_VCAT.D0080 = ""                                                   '取消元上伝票
                                    D_VCAT.D0090 = URIAGE_MAIN.HARAI                                    '代金額
                                    D_VCAT.D0100 = ""                                                   '可否結果コード
                                    D_VCAT.D0110 = ""                                                   '可否拒否コード
                                    D_VCAT.D0120 = ""                                                   '可否拒否メッセージ
                                    D_VCAT.D0130 = "ｵﾌﾗｲﾝ"                                             'M/E/O実行区分
                                    D_VCAT.D0140 = ""                                                   '端末RETRY回数
                                    D_VCAT.D0150 = 10                                                   '端末処理種別
                                    D_VCAT.D0160 = ""                                                   '端末処理結果の連番
                                    D_VCAT.D0170 = ""                                                   '端末取引通番
                                End If

                                Call D_VCAT_INS()
                            End If

                    End Select
                End If

            Next i

            ' Applies to FLAG1 "4" slips whose KYAKU is "1". With Option Strict Off, KYAKU is
            ' compared to the text "1" whatever its declared type.
            If URIAGE_MAIN.FLAG1 = "4" And URIAGE_MAIN.KYAKU = "1" Then

                ' A zero SYS_NYUSYUKIN_TORIKESHI inserts a new D_KARI row. Any other value deletes
                ' the row whose date, register and receipt match this slip.
                If SYS_NYUSYUKIN_TORIKESHI = 0 Then

                    ' The key fields come from the D_URIF record filled above, not straight from
                    ' URIAGE_MAIN, so that record must already be set.
                    D_KARI.営業日 = D_URIF.D0010 '営業日付
                    D_KARI.レジ番号 = D_URIF.D0020 'レジ番号
                    D_KARI.レシート番号 = D_URIF.D0030 'レシート番号
                    D_KARI.使用科目 = PRT_NYUSYUKIN_RIYU2 '使用科目
                    D_KARI.摘要 = PRT_NYUSYUKIN_RMSG2 '摘要
                    ' The amount is the signed D_URIF.D0440, so a correction slip stores a
                    ' negative value.
                    D_KARI.仮払金額 = D_URIF.D0440 '仮払金額 
                    D_KARI.仮払者 = SYS_TANTOU.D0010 '仮払者 
                    D_KARI.精算予定日 = PRT_NYUSYUKIN_SEISAN '精算予定日 
                    ' A new row starts with 精算区分 "0", an empty 精算日 and 精算金額 0. 摘要 and 摘要２ both
                    ' receive PRT_NYUSYUKIN_RMSG2.
                    D_KARI.精算区分 = "0" '精算区分 
                    D_KARI.精算日 = "" '精算日 
                    D_KARI.精算金額 = 0 '精算金額
                    D_KARI.取消区分 = "0" '取消区分 
                    D_KARI.摘要２ = PRT_NYUSYUKIN_RMSG2 '摘要２

                    If D_KARI_INS() = False Then
                        Call ROLLBACK_TRANS()
                        Exit Function
                    End If

                Else

                    ' Only the three key fields are set before the delete.
                    D_KARI.営業日 = D_URIF.D0010 '営業日付
                    D_KARI.レジ番号 = D_URIF.D0020 'レジ番号
                    D_KARI.レシート番号 = D_URIF.D0030 'レシート番号

                    If D_KARI_DEL() = False Then
                        Call ROLLBACK_TRANS()
                        Exit Function
                    End If

                End If

            End If

            '取消返品伝票回数更新処理
            If URIAGE_MAIN.DELNO <> 0 Then
                ' A non-zero DELNO means this slip cancels an earlier one. D_URIF_TORIKESHI
                ' receives that slip number, and its failure rolls back everything written so far.
                If D_URIF_TORIKESHI(URIAGE_MAIN.DELNO) = False Then
                    Call ROLLBACK_TRANS()
                    Exit Function
                End If
            End If

            If URIAGE_MAIN.HENNO <> "" Then
                ' A slip can carry both DELNO and HENNO, and in that case both referenced slips
                ' are updated, cancellation first.
                If D_URIF_HENPIN(URIAGE_MAIN.HENNO) = False Then
                    Call ROLLBACK_TRANS()
                    Exit Function
                End If
            End If

            '売上計上済みフラグ
            If D_UREG_SEISAN_KAIJYO() = False Then
                ' This runs after all slip rows are written. Its failure still undoes the whole
                ' slip.
                Call ROLLBACK_TRANS()
                Exit Function
            End If

            ' A note row is written only when TEKYO is not empty, under the same date, register
            ' and receipt key, with D0040 fixed at 0.
            If URIAGE_MAIN.TEKYO <> "" Then

                D_TEKI.D0010 = URIAGE_MAIN.EDATE
                D_TEKI.D0020 = URIAGE_MAIN.FLAG1
                D_TEKI.D0030 = URIAGE_MAIN.KYAKU
                D_TEKI.D0040 = 0
                D_TEKI.D0050 = URIAGE_MAIN.TRMNO
                D_TEKI.D0060 = URIAGE_MAIN.RESNO
                D_TEKI.D0070 = URIAGE_MAIN.TEKYO

                Call D_TEKI_INS()

            End If

            ' After the commit, no later step can undo the rows.
            Call COMMIT_TRANS()

            ' The shared error flag and messages are reset only after a successful commit. On
            ' failure paths they keep whatever values they had.
            SYS_MSTDB_KOUSIN_ERR = False
            SYS_MSTDB_ERR_MSG1 = ""
            SYS_MSTDB_ERR_MSG2 = ""

            ' The receipt buffers are cleared only after the commit. An early exit or exception
            ' leaves them as they were.
            Call RECEIPT_BUFF_CLEAR()

            ' The success value is set after the commit and before the closing trace.
            NYUSYUKKIN_DATA_TOUROKU = True

            Call TraceOut("入出金データ登録終了", 0)

        Catch ex As Exception

            ' Any exception raised between BEGIN_TRANS and the end of the Try block rolls back the
            ' open transaction. The function then returns the False set at the start.
            Call ROLLBACK_TRANS()

            Call ERROR_MESSAGE("", "NYUSYUKKIN_DATA_TOUROKU", ex.Message)
            ' MSTDB_EX_MSG gets the exception text after a fixed prefix. Unlike the success path,
            ' the SYS_MSTDB_ error fields are left untouched here.
            MSTDB_EX_MSG = "その他のエラー：" & ex.Message

        End Try

    End Function
End Module
