' Records one finished sale, or its reversal, in the database. It first works out a sign
' (SYS_FUGOU) from FLAG2 and DELNO, then inside one transaction writes payment rows to D_UTRI,
' item rows to D_UMEI, discount rows to D_UNEB, the slip header to D_URIF, cashless detail rows,
' point rows to D_UPNT, and updates to original slips, receivables and customer points. Everything
' is read from shared module state (URIAGE_MAIN, URIAGE_MEISAI, URIAGE_MAIN_TRI, URIAGE_NEBIKI,
' M_MIX1_TB), which must be filled before the call. Each output record is filled field by field in
' a shared variable and then handed to its insert routine. Any checked failure before COMMIT_TRANS
' rolls back and returns False. After the commit, D_UMEX rows are deleted or rebuilt, and failures
' there are only traced or caught without changing the result.
Partial Module mod10売上計上
    '********************************************************************************************
    '* 機能   : 各種DBへの売上登録処理
    '* 引数   :
    '*
    '* 戻り値 : True  - 成功  False - 失敗
    '*
    '* 機能説明 : 売上登録時の各種情報の登録処理
    '*
    '* 備考   :
    '*
    '********************************************************************************************
    Public Function URIAGE_DATA_TOUROKU() As Boolean

        ' Shared loop index for every array walk in the function; each For resets it, so no loop
        ' depends on its value from an earlier one.
        Dim PALA As Short               'レコード番号
        Dim Cnt1 As Integer
        ' Counts the D_UMEI rows actually written, giving them consecutive line numbers that skip
        ' deleted items and tax classes 5/6/7. After the commit it is reused as the payment index
        ' when D_UMEX amounts are split.
        Dim DelCnt As Short
        ' Taken once from Now so that a blank sale date and sale time come from the same instant.
        Dim SDATE1 As Date              '******** 2012/10/09
        Dim wSQL As String
        Dim Counter As Integer

        ' Starts as False and is set to True only at the very end of the Try block, so every GoTo
        ' EXIT_FUNCTION and the Catch path return False.
        URIAGE_DATA_TOUROKU = False

        Try

            URIAGE_WORKDATA_START()

            ' Index 801 - 790 evaluates to 11. When PARA2 of that setting holds a path to an
            ' existing file, the file is played through the MCI "play" command before the
            ' transaction starts. An empty or missing path plays nothing.
            If M_SYSF_TB(801 - 790).PARA2 <> "" Then
                If System.IO.File.Exists(M_SYSF_TB(801 - 790).PARA2) = True Then
                    Dim strSound As String
                    Dim SoundCnt As String
                    ' The path is wrapped in double quotes (Chr(34)) so that MCI reads a path
                    ' containing spaces as one argument; the return buffer passed in is empty and
                    ' is not read afterwards.
                    strSound = "play " & Chr(34) & M_SYSF_TB(801 - 790).PARA2 & Chr(34)
                    SoundCnt = ""
                    Call mciSendString(strSound, SoundCnt, 0, 0)
                End If
            End If

            Dim log02 As String : log02 = ""
            log02 = URIAGE_MEISAI(0).D1010

            ' The time is captured before the transaction, so a long insert sequence does not
            ' shift the recorded sale time.
            SDATE1 = Now
            TraceOut("売上データベース登録開始", 0)

            ' Everything from here to COMMIT_TRANS forms one transaction. Each checked failure
            ' below calls ROLLBACK_TRANS before jumping to EXIT_FUNCTION, so a partial slip is
            ' never left committed by those paths.
            BEGIN_TRANS()

            ' SYS_FUGOU is +1 or -1 and multiplies almost every amount and quantity written below.
            ' FLAG2 "0" gives +1 for a new slip (DELNO 0) and -1 for a cancel; any other FLAG2
            ' inverts both. Example: FLAG2 "1" with DELNO 0 gives -1, so an item KINGK of 500 is
            ' stored as -500.
            If URIAGE_MAIN.FLAG2 = "0" Then
                If URIAGE_MAIN.DELNO = 0 Then
                    SYS_FUGOU = +1
                Else
                    SYS_FUGOU = -1
                End If
            Else
                If URIAGE_MAIN.DELNO = 0 Then
                    SYS_FUGOU = -1
                Else
                    SYS_FUGOU = +1
                End If
            End If

            ' The header is stamped with the current business date, terminal and session from
            ' system state; D_URIF and every detail row copy these keys, so they must be set
            ' before any insert.
            URIAGE_MAIN.EDATE = SYS_EDATE
            URIAGE_MAIN.TRMNO = SYS_POS_NO
            URIAGE_MAIN.KAINO = SYS_KAISETSU
            ' A sale date already present in URIAGE_MAIN is kept as is. Only a blank one is
            ' filled, as an eight-digit yyyyMMdd string with a four-digit HHmm time.
            If URIAGE_MAIN.SDATE = "" Then
                URIAGE_MAIN.SDATE = SDATE1.ToString("yyyyMMdd")
                URIAGE_MAIN.STIME = SDATE1.ToString("HHmm")
            End If
            ' Always 1 here; D_URIF.D0110 multiplies it by the sign, so a reversal stores -1
            ' people.
            URIAGE_MAIN.NINZU = 1
            URIAGE_MAIN.TANTO = SYS_TANTOU.D0010

            ' nebikiflg becomes 1 only when there is exactly one payment line and its CODE is 9;
            ' it is written to D_URIF.D1070 and is 0 in every other case, including no payment
            ' lines.
            Dim nebikiflg As Integer : nebikiflg = 0
            If URIAGE_MAIN_TRI_CNT = 1 Then
                If URIAGE_MAIN_TRI(0).CODE = 9 Then
                    nebikiflg = 1
                End If
            End If

            'D_UTRI売上内訳テーブルへの書き込み
            For PALA = 0 To URIAGE_MAIN_TRI_CNT - 1
                ' One D_UTRI row per payment line, keyed by the header's date, terminal and slip
                ' number. With zero payment lines this loop writes nothing.
                D_UTRI.D0010 = URIAGE_MAIN.EDATE        '売上伝票日付
                D_UTRI.D0020 = URIAGE_MAIN.TRMNO        '売上伝票端末番号
                D_UTRI.D0030 = URIAGE_MAIN.RESNO        '売上伝票番号
                D_UTRI.D0040 = URIAGE_MAIN_TRI(PALA).CODE   '支払方法区分
                D_UTRI.D0045 = URIAGE_MAIN_TRI(PALA).KAKO   '過去　かけ
                D_UTRI.D0050 = "01"                         '通貨コード
                ' Amounts are signed here. D0055 follows the signed amount, so a zero amount gets
                ' -1. Example: KING 1000 with sign -1 gives D0060 -1000 and D0055 -1.
                D_UTRI.D0060 = URIAGE_MAIN_TRI(PALA).KING * SYS_FUGOU  '金額
                If D_UTRI.D0060 > 0 Then
                    D_UTRI.D0055 = 1
                Else
                    D_UTRI.D0055 = -1
                End If
                D_UTRI.D0070 = URIAGE_MAIN_TRI(PALA).KUBN   '区分　　
                D_UTRI.D0080 = URIAGE_MAIN_TRI(PALA).KAKE   'かけ
                ' A failed insert rolls back the whole slip and returns False.
                If D_UTRI_INS() = False Then
                    ROLLBACK_TRANS()
                    GoTo EXIT_FUNCTION
                End If
            Next PALA

            ' Extra code-9 payment rows are built only for a plain sale, one that is neither a
            ' cancel (DELNO 0) nor a bulk return (HENNO blank). They are built from items whose
            ' D0050 is 999.
            If (URIAGE_MAIN.DELNO = 0) And (URIAGE_MAIN.HENNO = "") Then
                Dim Hikaku1 As Integer
                Dim Hikaku2 As Integer
                Dim Hikaku4 As Integer
                Dim Hikaku5 As Integer

                ' Hikaku5 sums D1110, and Hikaku4 adds 1 for each positive D1110 and subtracts 1
                ' otherwise. Hikaku1 sums the part of D0270 that D1110 does not cover. Hikaku2
                ' only ever gets 0 added.
                Hikaku1 = 0
                Hikaku2 = 0
                Hikaku4 = 0
                Hikaku5 = 0
                For PALA = 0 To URIAGE_MEISAI_CNT - 1
                    If URIAGE_MEISAI(PALA).D0050 = 999 Then
                        '通常勘定の場合
                        If URIAGE_MEISAI(PALA).D0270 = URIAGE_MEISAI(PALA).D1110 Then
                            Hikaku5 = Hikaku5 + URIAGE_MEISAI(PALA).D1110
                            If URIAGE_MEISAI(PALA).D1110 > 0 Then
                                Hikaku4 = Hikaku4 + 1
                            Else
                                Hikaku4 = Hikaku4 - 1
                            End If
                        Else
                            ' Worked case: D0270 800 with D1110 300 adds 300 to Hikaku5, 1 to
                            ' Hikaku4 and 500 to Hikaku1. D0270 800 with D1110 0 adds 800 to
                            ' Hikaku1 only.
                            If URIAGE_MEISAI(PALA).D1110 = 0 Then
                                Hikaku1 = Hikaku1 + URIAGE_MEISAI(PALA).D0270
                                Hikaku2 = Hikaku2 + 0
                            Else
                                Hikaku5 = Hikaku5 + URIAGE_MEISAI(PALA).D1110
                                If URIAGE_MEISAI(PALA).D1110 > 0 Then
                                    Hikaku4 = Hikaku4 + 1
                                Else
                                    Hikaku4 = Hikaku4 - 1
                                End If
                                Hikaku1 = Hikaku1 + URIAGE_MEISAI(PALA).D0270 - URIAGE_MEISAI(PALA).D1110
                                Hikaku2 = Hikaku2 + 0
                            End If
                        End If
                    End If
                Next PALA
                ' Writes a code-9 row with D0045 0 for the D1110 total, negated after the sign.
                ' D0055 is set from Hikaku4 first and then replaced by +1 or -1 from the amount's
                ' sign. Example: Hikaku5 300 with sign +1 gives D0060 -300 and D0055 -1.
                If (Hikaku5 <> 0) Then
                    D_UTRI.D0010 = URIAGE_MAIN.EDATE        '売上伝票日付
                    D_UTRI.D0020 = URIAGE_MAIN.TRMNO        '売上伝票端末番号
                    D_UTRI.D0030 = URIAGE_MAIN.RESNO        '売上伝票番号
                    D_UTRI.D0040 = 9                        '支払方法区分
                    D_UTRI.D0045 = 0                        '過去　かけ
                    D_UTRI.D0050 = "01"                     '通貨コード
                    D_UTRI.D0055 = (Hikaku4 * SYS_FUGOU) * -1 '売・返・組・部数
                    D_UTRI.D0060 = (Hikaku5 * SYS_FUGOU) * -1 '金額
                    If D_UTRI.D0060 > 0 Then
                        D_UTRI.D0055 = +1
                    Else
                        D_UTRI.D0055 = -1
                    End If
                    D_UTRI.D0070 = "0"
                    D_UTRI.D0080 = "0"
                    If D_UTRI_INS() = False Then
                        ROLLBACK_TRANS()
                        GoTo EXIT_FUNCTION
                    End If
                End If

                ' Writes a second code-9 row with D0045 1 for the uncovered D0270 total. Because
                ' Hikaku2 stays 0, D0055 is always 0 here. Example: Hikaku1 500 with sign +1 gives
                ' D0060 -500.
                If (Hikaku1 <> 0) Then
                    D_UTRI.D0010 = URIAGE_MAIN.EDATE        '売上伝票日付
                    D_UTRI.D0020 = URIAGE_MAIN.TRMNO        '売上伝票端末番号
                    D_UTRI.D0030 = URIAGE_MAIN.RESNO        '売上伝票番号
                    D_UTRI.D0040 = 9                        '支払方法区分
                    D_UTRI.D0045 = 1                        '過去　かけ
                    D_UTRI.D0050 = "01"                     '通貨コード
                    D_UTRI.D0055 = (Hikaku2 * SYS_FUGOU) * -1       '売・返・組・部数
                    D_UTRI.D0060 = (Hikaku1 * SYS_FUGOU) * -1       '金額
                    D_UTRI.D0070 = "0"
                    D_UTRI.D0080 = "0"
                    If D_UTRI_INS() = False Then
                        ROLLBACK_TRANS()
                        GoTo EXIT_FUNCTION
                    End If
                End If
            End If

            '******** 2017/08/02 値引き削除フラグセット有りのデータの削除（除外）***** START *****
            DelCnt = 0
            ' DLSUU and DLKIN are cleared here and rebuilt in the item loop from items flagged
            ' DELFG "1". They are later stored unsigned in D_URIF.D0510 and D0520.
            URIAGE_MAIN.DLSUU = 0
            URIAGE_MAIN.DLKIN = 0
            ' Any item that carries both a facility code and a patient code is checked against the
            ' patient master DM_KNJA. When that record's D0120 is 0, the facility code is cleared
            ' and the case is traced. If the lookup returns False, the item is left unchanged.
            For PALA = 0 To URIAGE_MEISAI_CNT - 1
                If URIAGE_MEISAI(PALA).D1010 <> 0 And URIAGE_MEISAI(PALA).D1020 <> 0 Then
                    If DM_KNJA_GET(URIAGE_MEISAI(PALA).D1020, "") = True Then
                        If DM_KNJA.D0120 = 0 Then
                            TraceOut("◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆", 0)
                            TraceOut("施設に所属していないのに施設コードがセットされているものを修正", 0)
                            TraceOut("不正売掛データ RZPT=" & URIAGE_MEISAI(PALA).D1000 & ",施設=" & URIAGE_MEISAI(PALA).D1010 & ",患者=" & URIAGE_MEISAI(PALA).D1020, 0)
                            TraceOut("◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆", 0)
                            URIAGE_MEISAI(PALA).D1010 = 0
                        End If
                    End If
                End If
            Next PALA

            'D_UMEI売上明細テーブルへの書き込みループ
            TraceOut("1. SSETU:" & URIAGE_MAIN.SSETU & "  KANJA:" & URIAGE_MAIN.KANJA, 0)

            ' When the header has no facility yet, it takes facility and patient from the first
            ' item with a non-zero patient code. The traces before and after show whether this
            ' fallback fired.
            If URIAGE_MAIN.SSETU = 0 Then
                For PALA = 0 To URIAGE_MEISAI_CNT - 1
                    If URIAGE_MEISAI(PALA).D1020 <> 0 Then
                        URIAGE_MAIN.SSETU = URIAGE_MEISAI(PALA).D1010
                        URIAGE_MAIN.KANJA = URIAGE_MEISAI(PALA).D1020
                        Exit For
                    End If
                Next PALA
            End If
            TraceOut("2. SSETU:" & URIAGE_MAIN.SSETU & "  KANJA:" & URIAGE_MAIN.KANJA, 0)

            ' Running totals of item discounts by discount code. ReDim(10) allocates eleven zeroed
            ' slots, indices 0 to 10, so at most eleven distinct codes can be held; NEBCNT is the
            ' number of slots in use.
            Dim DWNEBCD() As Integer
            Dim DWNEBKN() As Integer
            ReDim DWNEBCD(10)
            ReDim DWNEBKN(10)
            Dim NEBCNT As Integer
            NEBCNT = 0
            For PALA = 0 To 9
                DWNEBCD(PALA) = 0
                DWNEBKN(PALA) = 0
            Next PALA
            ' MISYU and MISY2 collect the D0270 of prescription-linked rows during the item loop.
            ' They are then subtracted from URIA1/URIA2/URIA3 in the header, and stored as the
            ' receivable amounts.
            URIAGE_MAIN.MISYU = 0
            URIAGE_MAIN.MISY2 = 0  '消費税別記

            ' W_UMEI_TB collects a copy of every D_UMEI row inserted for this slip; W_UMEI_COUNT
            ' is its length and is reset for each registration.
            W_UMEI_COUNT = 0
            For PALA = 0 To URIAGE_MEISAI_CNT - 1
                ' Items flagged DELFG "1" are not written to D_UMEI. They only add one to DLSUU
                ' and their unsigned KINGK to DLKIN.
                If URIAGE_MEISAI(PALA).DELFG = "1" Then
                    URIAGE_MAIN.DLSUU = URIAGE_MAIN.DLSUU + 1
                    URIAGE_MAIN.DLKIN = URIAGE_MAIN.DLKIN + URIAGE_MEISAI(PALA).KINGK
                Else
                    ' Items with tax class 5, 6 or 7 are skipped entirely. They get no D_UMEI row,
                    ' no line number, no receivable total, no discount total and no M_ITEM update.
                    If URIAGE_MEISAI(PALA).D0110 <> "5" AndAlso URIAGE_MEISAI(PALA).D0110 <> "6" AndAlso URIAGE_MEISAI(PALA).D0110 <> "7" Then
                        '******** 2017/08/02 値引き削除フラグセット有りのデータの削除（除外）***** E N D *****
                        DelCnt = DelCnt + 1
                        D_UMEI.D0010 = URIAGE_MAIN.EDATE        '売上伝票日付
                        D_UMEI.D0020 = URIAGE_MAIN.TRMNO        '売上伝票端末番号
                        D_UMEI.D0030 = URIAGE_MAIN.RESNO        '売上伝票番号
                        D_UMEI.D0040 = DelCnt                  '売上明細行番号
                        D_UMEI.D0050 = URIAGE_MEISAI(PALA).D0050    '商品マスタコード
                        D_UMEI.D0060 = URIAGE_MEISAI(PALA).D0060    'JANコード
                        D_UMEI.D0070 = URIAGE_MEISAI(PALA).D0070    '商品名
                        ' Quantity and every money field below are multiplied by the sign. Codes,
                        ' names, unit and unit price (D0100) are copied unsigned.
                        D_UMEI.D0080 = URIAGE_MEISAI(PALA).D0080 * SYS_FUGOU '数量
                        D_UMEI.D0090 = URIAGE_MEISAI(PALA).D0090    '単位
                        D_UMEI.D0100 = URIAGE_MEISAI(PALA).D0100    '単価
                        D_UMEI.D0110 = URIAGE_MEISAI(PALA).D0110    '消費税区分

                        D_UMEI.D0115 = URIAGE_MEISAI(PALA).D0115    'VesIuItem12
                        D_UMEI.D0120 = URIAGE_MEISAI(PALA).D0120    'VesIuItem13
                        D_UMEI.D0130 = URIAGE_MEISAI(PALA).TANKB    '単価区分
                        D_UMEI.D0140 = URIAGE_MEISAI(PALA).KIKCD    '規制区分

                        D_UMEI.D0150 = URIAGE_MEISAI(PALA).KINGK * SYS_FUGOU         '今回伝票の金額(内税)
                        D_UMEI.D0160 = URIAGE_MEISAI(PALA).INTAX * SYS_FUGOU         '内消費税額
                        D_UMEI.D0170 = URIAGE_MEISAI(PALA).NEBCD                      '値引き種別
                        D_UMEI.D0180 = URIAGE_MEISAI(PALA).NEBKN * SYS_FUGOU         '値引き金額
                        ' The mixed-discount code and amount are copied only when MIXKT is
                        ' non-empty; otherwise they are stored as blank and 0.
                        If URIAGE_MEISAI(PALA).MIXKT <> "" Then
                            D_UMEI.D0190 = URIAGE_MEISAI(PALA).MIXCD                 '混合区分
                            D_UMEI.D0200 = URIAGE_MEISAI(PALA).MIXNE * SYS_FUGOU         '内値引金額
                        Else
                            D_UMEI.D0190 = ""                 '混合区分
                            D_UMEI.D0200 = 0            '内値引金額
                        End If
                        D_UMEI.D0210 = URIAGE_MEISAI(PALA).SYONE * SYS_FUGOU          '内消費税額
                        D_UMEI.D0220 = URIAGE_MEISAI(PALA).KINNB * SYS_FUGOU   '元伝票　金額
                        D_UMEI.D0230 = URIAGE_MEISAI(PALA).INTNB * SYS_FUGOU  '元伝票　内消費税額
                        D_UMEI.D0240 = URIAGE_MEISAI(PALA).D0240 * SYS_FUGOU    '原価　単価
                        D_UMEI.D0250 = URIAGE_MEISAI(PALA).D0250 * SYS_FUGOU    '原価　金額
                        D_UMEI.D0260 = URIAGE_MEISAI(PALA).D0260 * SYS_FUGOU    '非課税金額
                        D_UMEI.D0270 = URIAGE_MEISAI(PALA).D0270 * SYS_FUGOU    '非課税金額
                        ' For tax class "0" rows, a non-zero D0230 is treated as leftover data.
                        ' Both D0230 and the cost amount D0250 are cleared, and the reset is
                        ' traced.
                        If (D_UMEI.D0110 = "0") Then
                            If (D_UMEI.D0230 <> 0) Then
                                TraceOut("外税時の値引内内税をリセット", 0)
                                D_UMEI.D0230 = 0
                                D_UMEI.D0250 = 0
                            End If
                        End If

                        ' Facility and patient depend on D1000. A blank D1000 takes both from the
                        ' header. A set D1000 with a header facility but no header patient mixes
                        ' the header facility with the item patient. Otherwise the item's own
                        ' codes are used.
                        D_UMEI.D1000 = URIAGE_MEISAI(PALA).D1000    '処方箋または伝票№
                        If URIAGE_MEISAI(PALA).D1000 = "" Then
                            D_UMEI.D1010 = URIAGE_MAIN.SSETU
                            D_UMEI.D1020 = URIAGE_MAIN.KANJA
                        Else
                            If URIAGE_MAIN.SSETU <> 0 And URIAGE_MAIN.KANJA = 0 Then
                                D_UMEI.D1010 = URIAGE_MAIN.SSETU 'もともと施設コードを入れるところです（バックヤードに利用しない）    '施設コード
                                D_UMEI.D1020 = URIAGE_MEISAI(PALA).D1020  '患者コード
                            Else
                                D_UMEI.D1010 = URIAGE_MEISAI(PALA).D1010  'もともと施設コードを入れるところです（バックヤードに利用しない）    '施設コード
                                D_UMEI.D1020 = URIAGE_MEISAI(PALA).D1020  '患者コード
                            End If
                        End If
                        D_UMEI.D1030 = URIAGE_MAIN.KEIYM        '計上年月
                        D_UMEI.D1040 = URIAGE_MAIN.SEIYM        '請求年月
                        D_UMEI.D1050 = URIAGE_MAIN.HENKB        '返品区分
                        D_UMEI.D1060 = 0                        '返品時元伝票金額(税込み)
                        D_UMEI.D1070 = 0                        '返品時元伝票内消費税額
                        D_UMEI.D1080 = 0    '******** 2014/02/25           '施設ごと銘柄ごとの数量

                        D_UMEI.D1090 = "0"                      '***** 2010/05/01  消費税マイナス対応       '返品対象フラグ 0:返品対象 1:返品された 2:一括返品
                        D_UMEI.D1100 = "0"                      '返品済対象明細行№ 

                        D_UMEI.D1130 = URIAGE_MEISAI(PALA).D1130    '          'レセプト委託請求日付
                        ' For a row with a patient but no D1000, whose facility master M_SSET is
                        ' found, D1030 is recomputed by SHIMEBI_SANTEI from the slip date and
                        ' M_SSET.D0090. D1040 and D1130 then copy that value instead of the
                        ' header's.
                        If D_UMEI.D1020 <> 0 Then
                            If D_UMEI.D1000 = "" Then
                                If M_SSET_GET(D_UMEI.D1010) = True Then
                                    D_UMEI.D1030 = SHIMEBI_SANTEI(D_UMEI.D0010, M_SSET.D0090) '締日の曖昧設定の場合は締め日を算定する
                                    D_UMEI.D1040 = D_UMEI.D1030 '請求年月
                                    D_UMEI.D1130 = D_UMEI.D1030 '計上年月
                                End If
                            End If
                        End If
                        D_UMEI.D1140 = 0     '***** 2010/01/14
                        D_UMEI.D1150 = URIAGE_MEISAI(PALA).D1150        '保険種別   
                        D_UMEI.D1180 = URIAGE_MEISAI(PALA).D1180 * SYS_FUGOU '前回消費税
                        D_UMEI.D1190 = URIAGE_MEISAI(PALA).D1190 * SYS_FUGOU '今回額

                        ' Only for FLAG3 "0" on a non-cancel slip does the block read MSTDB2 to
                        ' fill D1180, D1190, D1270, and possibly the patient and insurance type.
                        ' Any exception inside is only traced, and the row is still inserted with
                        ' whatever was set before the failure.
                        If URIAGE_MAIN.FLAG3 = "0" And URIAGE_MAIN.DELNO = 0 Then
                            Try
                                TraceOut("読込み専用SQL実行開始", 0)
                                ' These values start at zero so that a missing row below leaves
                                ' them zero.
                                D_UMEI.D1180 = 0
                                D_UMEI.D1190 = 0
                                D_UMEI.D1270 = "" '**** 1.1.3.8
                                ' Rows without D1000 skip all lookups and keep D1180, D1190 and
                                ' D1270 at the cleared values.
                                If D_UMEI.D1000 <> "" Then

                                    '******** 2013/10/31 START
                                    If D_UMEI.D1020 = 0 Then
                                        '現金売りの場合には実在する患者コードかどうかをチェックする
                                        RS_DM_RZPT = MSTDB2.Execute("SELECT * FROM DM_RZPT WHERE D0020 = '" & Replace(D_UMEI.D1000, "'", "''") & "' AND D0190 = '0'")
                                        ' With no patient on the item, the prescription master row
                                        ' is found by number (D0020 = D1000) and D0190 '0', with
                                        ' single quotes doubled. The first row's D0010 becomes the
                                        ' patient code. It is also written back to URIAGE_MEISAI,
                                        ' so later loops see the code: the D_URIF.D1020 fallback,
                                        ' MISYU_URIAGE_KOUSIN and the facility receivable loop.
                                        If (RS_DM_RZPT.EOF = False) Then
                                            If D_UMEI.D1020 = 0 Then
                                                TraceOut("患者ＩＤ設定　" & URIAGE_MAIN.EDATE & "," & URIAGE_MAIN.TRMNO & "," & URIAGE_MAIN.RESNO & "," & D_UMEI.D1000, 0)
                                                D_UMEI.D1020 = CStr(RS_DM_RZPT.Fields("D0010").Value)
                                                URIAGE_MEISAI(PALA).D1020 = D_UMEI.D1020
                                            End If
                                            ' The insurance type is filled from D0030 only when
                                            ' the item has none and the column is not NULL; it is
                                            ' written back to the item as well.
                                            If D_UMEI.D1150 = "" AndAlso IsDBNull(RS_DM_RZPT.Fields("D0030").Value) = False Then
                                                TraceOut("保険種別設定　" & URIAGE_MAIN.EDATE & "," & URIAGE_MAIN.TRMNO & "," & URIAGE_MAIN.RESNO & "," & D_UMEI.D1000, 0)
                                                D_UMEI.D1150 = RS_DM_RZPT.Fields("D0030").Value     '保険種別   
                                                URIAGE_MEISAI(PALA).D1150 = D_UMEI.D1150
                                            End If
                                            ' D1270 comes from the master row, or is blank for
                                            ' NULL. Its value later decides whether D1210 is
                                            ' switched from "1" to "0".
                                            If (IsDBNull(RS_DM_RZPT.Fields("D1270").Value) = True) Then
                                                D_UMEI.D1270 = "" '**** 1.1.3.8
                                            Else
                                                D_UMEI.D1270 = RS_DM_RZPT.Fields("D1270").Value '**** 1.1.3.6
                                            End If
                                        End If

                                    Else
                                        '現金売りの場合には実在する患者コードかどうかをチェックする
                                        RS_DM_RZPT = MSTDB2.Execute("SELECT * FROM DM_RZPT WHERE D0020 = '" & Replace(D_UMEI.D1000, "'", "''") & "' AND D0010 = " & D_UMEI.D1020 & " AND D0190 = '0'")
                                        ' When the patient is already known, the lookup also
                                        ' requires D0010 to match it. So no patient code is
                                        ' written back, and only the insurance type and D1270 are
                                        ' filled.
                                        If (RS_DM_RZPT.EOF = False) Then
                                            If D_UMEI.D1150 = "" AndAlso IsDBNull(RS_DM_RZPT.Fields("D0030").Value) = False Then
                                                TraceOut("保険種別設定　" & URIAGE_MAIN.EDATE & "," & URIAGE_MAIN.TRMNO & "," & URIAGE_MAIN.RESNO & "," & D_UMEI.D1000, 0)
                                                D_UMEI.D1150 = RS_DM_RZPT.Fields("D0030").Value     '保険種別   
                                                URIAGE_MEISAI(PALA).D1150 = D_UMEI.D1150
                                            End If
                                            If (IsDBNull(RS_DM_RZPT.Fields("D1270").Value) = True) Then
                                                D_UMEI.D1270 = "" '**** 1.1.3.8
                                            Else
                                                D_UMEI.D1270 = RS_DM_RZPT.Fields("D1270").Value '**** 1.1.3.6
                                            End If
                                        End If
                                    End If
                                    '******** 2013/10/31 END
                                    RS_DM_RZPT.Close()

                                    ' Two reads on D_UMEI rows with D1090 '0' for the same
                                    ' prescription and patient. The first reads the row whose
                                    ' D0030 is 88888. The second sums every other row's
                                    ' D1180/D1190 and subtracts the sums from the first row's
                                    ' values.
                                    Dim RS_UMEI As ADODB.Recordset

                                    ' Takes D1180/D1190 from the first matching D0030 = 88888 row,
                                    ' with NULL read as 0. If there is no such row, both stay 0 as
                                    ' cleared above.
                                    wSQL = ""
                                    wSQL = wSQL & "SELECT D1180, D1190 FROM D_UMEI"
                                    wSQL = wSQL & " WHERE D0030 = 88888"
                                    wSQL = wSQL & "   AND D1090 = '0'"
                                    wSQL = wSQL & "   AND D1000 = '" & Replace(D_UMEI.D1000, "'", "''") & "'"
                                    wSQL = wSQL & "   AND D1020 =  " & D_UMEI.D1020

                                    RS_UMEI = MSTDB2.Execute(wSQL)

                                    If RS_UMEI.EOF = False Then
                                        If IsDBNull(RS_UMEI.Fields("D1180").Value) = True Then
                                            D_UMEI.D1180 = 0
                                        Else
                                            D_UMEI.D1180 = CInt(RS_UMEI.Fields("D1180").Value)
                                        End If
                                        If IsDBNull(RS_UMEI.Fields("D1190").Value) = True Then
                                            D_UMEI.D1190 = 0
                                        Else
                                            D_UMEI.D1190 = CInt(RS_UMEI.Fields("D1190").Value)
                                        End If
                                    End If
                                    RS_UMEI.Close()

                                    ' Example: a base D1180 of 1000, with other rows summing to
                                    ' 300, leaves D1180 at 700. The GROUP BY on the filtered keys
                                    ' yields at most one row, and NULL sums subtract nothing.
                                    wSQL = ""
                                    wSQL = wSQL & "SELECT SUM(D1180) AS S1180, SUM(D1190) AS S1190 FROM D_UMEI"
                                    wSQL = wSQL & " WHERE D0030 <> 88888"
                                    wSQL = wSQL & "   AND D1090 = '0'"
                                    wSQL = wSQL & "   AND D1000 = '" & Replace(D_UMEI.D1000, "'", "''") & "'"
                                    wSQL = wSQL & "   AND D1020 =  " & D_UMEI.D1020
                                    wSQL = wSQL & " GROUP BY D_UMEI.D1000, D_UMEI.D1020"

                                    RS_UMEI = MSTDB2.Execute(wSQL)

                                    If RS_UMEI.EOF = False Then
                                        If IsDBNull(RS_UMEI.Fields("S1180").Value) = False Then
                                            D_UMEI.D1180 = D_UMEI.D1180 - CInt(RS_UMEI.Fields("S1180").Value)
                                        End If
                                        If IsDBNull(RS_UMEI.Fields("S1190").Value) = False Then
                                            D_UMEI.D1190 = D_UMEI.D1190 - CInt(RS_UMEI.Fields("S1190").Value)
                                        End If
                                    End If
                                    RS_UMEI.Close()
                                End If

                                TraceOut("読込み専用SQL実行完了", 0)
                            Catch ex As Exception
                                ' The lookup error is only traced. Execution continues to the
                                ' insert with the partly filled D_UMEI values.
                                TraceOut("読込み専用SQL実行エラー", 0)
                            End Try
                        End If
                        '******** 2015/05/26 START
                        If D_UMEI.D1000 = "" Then
                            ' Rows without D1000 get fixed values. D1110 is the already signed
                            ' D0270, D1210 is "0", D1220 copies the item code D0050, and D1270
                            ' takes the slip date D0010. Rows with D1000 take D1110 (signed) and
                            ' the other fields from the item.
                            D_UMEI.D1110 = D_UMEI.D0270
                            D_UMEI.D1200 = ""
                            D_UMEI.D1210 = "0"
                            D_UMEI.D1220 = D_UMEI.D0050
                            D_UMEI.D1270 = D_UMEI.D0010     '**** 1.1.3.3 伝票単発ＣＯ用発送日付
                        Else
                            D_UMEI.D1110 = URIAGE_MEISAI(PALA).D1110 * SYS_FUGOU
                            D_UMEI.D1200 = URIAGE_MEISAI(PALA).D1200
                            D_UMEI.D1210 = URIAGE_MEISAI(PALA).D1210
                            D_UMEI.D1220 = URIAGE_MEISAI(PALA).D1220 '← ７月に追加
                        End If
                        ' Only a trace marker; the value 999 is not changed or rejected.
                        If D_UMEI.D1220 = 999 Then
                            TraceOut("D_UMEI.D1220 = 999", 0)
                        End If
                        '******** 2015/05/26 E N D

                        URIAGE_MAIN.GOUKN = 0
                        '******** 2019/09/17 START
                        If D_UMEI.D1270 <> "" Then
                            '★★★伝票単位発送確定日が自院伝票発刊日と同一ならば自動的に発送済(前訪問)にする
                            If D_UMEI.D0010 = D_UMEI.D1270 Then
                                ' A row whose D1270 equals its slip date D0010 has D1210 switched
                                ' from "1" to "0". Rows without D1000 already have D1210 "0" with
                                ' D1270 equal to D0010, so the switch matters only for
                                ' prescription rows.
                                If D_UMEI.D1210 = "1" Then '対象外
                                    D_UMEI.D1210 = "0" '前訪問に変更
                                End If
                            End If
                        End If
                        '******** 2019/09/17 END

                        If D_UMEI.D1000 <> "" Then
                            ' Prescription rows add their already signed D0270 to MISY2 when D1210
                            ' is "1", and to MISYU otherwise. Example: two rows of 500 with D1210
                            ' "0" and "1" give MISYU 500 and MISY2 500.
                            If D_UMEI.D1210 = "1" Then
                                URIAGE_MAIN.MISY2 = URIAGE_MAIN.MISY2 + D_UMEI.D0270
                            Else
                                URIAGE_MAIN.MISYU = URIAGE_MAIN.MISYU + D_UMEI.D0270
                            End If
                        End If

                        If D_UMEI.D1220 = 999 Then
                            TraceOut("**** D_UMEI.D1220 = 999", 0)
                        End If
                        TraceOut("D_UMEI_INS", 0)
                        ' A failed item insert rolls back every row written so far and returns
                        ' False.
                        If D_UMEI_INS() = False Then
                            ROLLBACK_TRANS()
                            GoTo EXIT_FUNCTION
                        End If

                        ' The copy is appended only after a successful insert, so W_UMEI_TB
                        ' matches the committed rows one for one.
                        ReDim Preserve W_UMEI_TB(W_UMEI_COUNT)
                        W_UMEI_TB(W_UMEI_COUNT) = D_UMEI
                        W_UMEI_COUNT = W_UMEI_COUNT + 1

                        If (D_UMEI.D1000 <> "") Then
                            ' Runs for each prescription row right after its insert and inside the
                            ' transaction. Two rows with the same prescription trigger it twice.
                            Call UMEI_MISYU_KOUSIN(D_UMEI.D1000, D_UMEI.D1020)
                        End If

                        '値引き集計
                        If URIAGE_MEISAI(PALA).NEBCD <> 0 Then
                            ' Discounts are totalled by code in first-seen order, still unsigned.
                            ' Example: NEBCD 3 (50), 5 (20), 3 (30) give slots 3:80 and 5:20 with
                            ' NEBCNT 2. The sign is applied only when the D_UNEB rows are written.
                            If NEBCNT = 0 Then
                                DWNEBCD(0) = URIAGE_MEISAI(PALA).NEBCD
                                DWNEBKN(0) = URIAGE_MEISAI(PALA).NEBKN
                                NEBCNT = 1
                            Else
                                Try
                                    For Counter = 0 To NEBCNT - 1
                                        If DWNEBCD(Counter) = URIAGE_MEISAI(PALA).NEBCD Then
                                            DWNEBKN(Counter) += URIAGE_MEISAI(PALA).NEBKN
                                            ' On a matching code, the jump leaves both the search
                                            ' loop and the Try, so the append below is skipped and
                                            ' the same code never takes two slots.
                                            GoTo EXIT_ROUTINE
                                        End If
                                    Next
                                    DWNEBCD(NEBCNT) = URIAGE_MEISAI(PALA).NEBCD
                                    DWNEBKN(NEBCNT) = URIAGE_MEISAI(PALA).NEBKN
                                    NEBCNT = NEBCNT + 1
                                Catch ex As Exception

                                End Try
                            End If
                        End If
' Reached after every written row, whether the item had a discount, matched an existing code, or
' was appended.
EXIT_ROUTINE:
                        '更新日・・・・・抹消例外単品購入(シャーエム等)・抹消時にｾｯﾄ　明細で値がある時は更新
                        If URIAGE_MEISAI(PALA).D0060 <> "" Then
                            ' Items with a non-empty JAN code set M_ITEM.D0130 to SYS_EDATE2 on
                            ' the MSTDB connection, for every M_ITEM row whose D0010 equals that
                            ' code; quotes are doubled in both values.
                            Dim wSQL1 As String
                            wSQL1 = ""
                            wSQL1 = wSQL1 & "UPDATE M_ITEM"
                            wSQL1 = wSQL1 & "   Set D0130 = '" & Replace(SYS_EDATE2, "'", "''") & "'"
                            wSQL1 = wSQL1 & " WHERE D0010 = '" & Replace(URIAGE_MEISAI(PALA).D0060, "'", "''") & "'"

                            MSTDB.Execute(wSQL1)

                        End If
                    End If '取引外以外
                End If ' 消費税区分(5:外税消費税外・6:内税専用消費税外・7:対象外取引)
            Next PALA
            TraceOut("D_UMEI END", 0)

            Dim PALA3 As Integer
            ' Writes one kind "1" D_UNEB row per distinct item discount code collected above, with
            ' the total signed here; none are written when NEBCNT is 0.
            For PALA3 = 0 To NEBCNT - 1
                D_UNEB.D0010 = URIAGE_MAIN.EDATE        '売上伝票日付
                D_UNEB.D0020 = URIAGE_MAIN.TRMNO        '売上伝票端末番号
                D_UNEB.D0030 = URIAGE_MAIN.RESNO        '売上伝票番号
                D_UNEB.D0040 = "1"                      '区分　1:単品値引き　2:全体値引き　3:混合値引き
                D_UNEB.D0050 = DWNEBCD(PALA3)                         'コード(区分が２の時は　0:万円未満４捨５入　1:小計　2:総合計　3:実支払額 区分が3の時はｺｰﾄﾞ　それ以外は0)
                D_UNEB.D0060 = DWNEBKN(PALA3) * SYS_FUGOU               '金額
                If D_UNEB_INS() = False Then
                    ROLLBACK_TRANS()
                    GoTo EXIT_FUNCTION
                End If

            Next

            'D_UNEB売上値引きテーブルの書き込み
            For PALA = 0 To 2
                ' Whole-slip discounts come from exactly three slots of URIAGE_NEBIKI, indices 0
                ' to 2. Each non-zero NGAKU becomes a kind "2" row keyed by KUBUN.
                If URIAGE_NEBIKI(PALA).NGAKU <> 0 Then
                    D_UNEB.D0010 = URIAGE_MAIN.EDATE        '売上伝票日付
                    D_UNEB.D0020 = URIAGE_MAIN.TRMNO        '売上伝票端末番号
                    D_UNEB.D0030 = URIAGE_MAIN.RESNO        '売上伝票番号
                    D_UNEB.D0040 = "2"                  '区分　1:単品値引き　2:全体値引き　3:混合値引き
                    D_UNEB.D0050 = URIAGE_NEBIKI(PALA).KUBUN          'コード(区分が２の時は　0:万円未満４捨５入　1:小計　2:総合計　3:実支払額 区分が3の時はｺｰﾄﾞ　それ以外は0)
                    D_UNEB.D0060 = URIAGE_NEBIKI(PALA).NGAKU * SYS_FUGOU         '金額
                    If D_UNEB_INS() = False Then
                        ROLLBACK_TRANS()
                        GoTo EXIT_FUNCTION
                    End If
                End If
            Next PALA

            'D_UNEB売上値引きテーブルの書き込みﾙｰﾌﾟ
            For PALA = 0 To M_MIX1_CNT - 1
                'D_UNEB売上値引きテーブルの書き込み
                If M_MIX1_TB(PALA).D0110 = 1 Then
                    ' Each mix entry whose D0110 is 1 becomes a kind "3" row keyed by its D0010,
                    ' with D0120 multiplied by the sign.
                    D_UNEB.D0010 = URIAGE_MAIN.EDATE        '売上伝票日付
                    D_UNEB.D0020 = URIAGE_MAIN.TRMNO        '売上伝票端末番号
                    D_UNEB.D0030 = URIAGE_MAIN.RESNO        '売上伝票番号
                    D_UNEB.D0040 = "3"                  '区分　1:単品値引き　2:全体値引き　3:混合値引き
                    D_UNEB.D0050 = M_MIX1_TB(PALA).D0010 'コード(区分が２の時は　0:万円未満４捨５入　1:小計　2:総合計　3:実支払額 区分が3の時はｺｰﾄﾞ　それ以外は0)
                    D_UNEB.D0060 = M_MIX1_TB(PALA).D0120 * SYS_FUGOU         '金額
                    If D_UNEB_INS() = False Then
                        ROLLBACK_TRANS()
                        GoTo EXIT_FUNCTION
                    End If
                End If
            Next

            'D_URIF(売上ファイルテーブル）の書き込み
            D_URIF.D0010 = URIAGE_MAIN.EDATE                '売上伝票日付
            ' The header reuses the keys already stamped on URIAGE_MAIN, so D_URIF matches the
            ' D_UTRI, D_UMEI and D_UNEB rows written above.
            D_URIF.D0020 = URIAGE_MAIN.TRMNO                '売上伝票端末番号
            ' KAINO is set from SYS_KAISETSU again just before it is copied into D0025.
            URIAGE_MAIN.KAINO = SYS_KAISETSU
            D_URIF.D0025 = URIAGE_MAIN.KAINO                '売上伝票端末番号
            D_URIF.D0030 = URIAGE_MAIN.RESNO                 '売上伝票番号
            D_URIF.D0040 = URIAGE_MAIN.SDATE                '販売日付
            D_URIF.D0050 = URIAGE_MAIN.STIME                '販売時刻
            D_URIF.D0060 = URIAGE_MAIN.FLAG1                '前回入金区分
            D_URIF.D0070 = URIAGE_MAIN.FLAG2                '売積区分
            D_URIF.D0080 = URIAGE_MAIN.FLAG3                '請求区分
            D_URIF.D0085 = URIAGE_MAIN.FLAG4                '***** 2010/05/01  消費税マイナス対応 
            ' DELNO and HENNO are stored as they are. After the commit, a non-zero D0090 decides
            ' whether D_UMEX rows are deleted or built.
            D_URIF.D0090 = URIAGE_MAIN.DELNO                '元伝票№
            D_URIF.D0095 = URIAGE_MAIN.HENNO               '一括返品№

            D_URIF.D0100 = URIAGE_MAIN.TANTO                '担当者名
            ' People and quantity are signed, the customer count KYAKU is not.
            D_URIF.D0110 = URIAGE_MAIN.NINZU * SYS_FUGOU    '人数
            D_URIF.D0120 = URIAGE_MAIN.KYAKU                '客数
            D_URIF.D0130 = URIAGE_MAIN.SURYO * SYS_FUGOU    '数量

            ' D0140 is the sale hour, raised by 24 when PARA1 of setting 801 - 768 = 33 sorts
            ' above the HHmm time as a string. Example: PARA1 "0500" and STIME "0230" give 2 + 24
            ' = 26. D0150 keeps the plain hour. A non-numeric STIME makes CInt throw into the
            ' outer Catch.
            D_URIF.D0140 = CInt((Microsoft.VisualBasic.Mid(URIAGE_MAIN.STIME, 1, 2)))
            If M_SYSF_TB(801 - 768).PARA1 > Mid(URIAGE_MAIN.STIME, 1, 4) Then
                D_URIF.D0140 = D_URIF.D0140 + 24
            End If
            D_URIF.D0150 = CInt(Microsoft.VisualBasic.Mid(URIAGE_MAIN.STIME, 1, 2))
            D_URIF.D0160 = SYS_SUBPOS_NO

            D_URIF.D0200 = URIAGE_MAIN.KCODE                '顧客コード
            D_URIF.D0210 = URIAGE_MAIN.CPNT1                '顧客パック区分
            D_URIF.D0220 = URIAGE_MAIN.CPNT2 * SYS_FUGOU    '顧客パックポイント
            D_URIF.D0225 = URIAGE_MAIN.CRITU                '顧客パック倍率
            D_URIF.D0230 = URIAGE_MAIN.CPNT3 * SYS_FUGOU    '顧客パック交換ポイント
            D_URIF.D0240 = 0                '************* 2013/03/05 START ********** 顧客パックマイナスポイント**********

            ' Taxable totals exclude the prescription receivables collected in the item loop.
            ' Example: URIA1 3000, MISYU 1000 and MISY2 500 with sign +1 give D0300 1500. D0350
            ' and D0400 follow the same rule from URIA2 and URIA3.
            D_URIF.D0300 = (URIAGE_MAIN.URIA1 - URIAGE_MAIN.MISYU - URIAGE_MAIN.MISY2) * SYS_FUGOU    '****** '外税のトータル（内税・非課税・出荷前未返品含まず）
            D_URIF.D0310 = URIAGE_MAIN.TANNB * SYS_FUGOU    '単品値引き
            D_URIF.D0320 = URIAGE_MAIN.MIXNB * SYS_FUGOU    '混合値引き
            D_URIF.D0330 = URIAGE_MAIN.SHONB * SYS_FUGOU    '小計値引き
            D_URIF.D0340 = URIAGE_MAIN.NEBTX * SYS_FUGOU    '値引時外税消費税額

            D_URIF.D0350 = (URIAGE_MAIN.URIA2 - URIAGE_MAIN.MISYU - URIAGE_MAIN.MISY2) * SYS_FUGOU    '****** 内税金額（非課税・出荷前未返品含まず）
            D_URIF.D0360 = URIAGE_MAIN.TTAI0A * SYS_FUGOU    '対象額 標準
            D_URIF.D0365 = URIAGE_MAIN.TTAI0B * SYS_FUGOU    '対象額 軽減
            D_URIF.D0366 = URIAGE_MAIN.TTAI0A1 * SYS_FUGOU    '対象額 標準
            D_URIF.D0367 = URIAGE_MAIN.TTAI0B1 * SYS_FUGOU    '対象額 軽減
            D_URIF.D0368 = URIAGE_MAIN.TTAI0A0 * SYS_FUGOU    '対象額 標準
            D_URIF.D0369 = URIAGE_MAIN.TTAI0B0 * SYS_FUGOU    '対象額 軽減
            ' RCUTI is added to both the standard and the reduced amount, and RCTAX to both tax
            ' fields below.
            D_URIF.D0370 = (URIAGE_MAIN.TTAI1A + URIAGE_MAIN.RCUTI) * SYS_FUGOU    '貸上額 標準
            D_URIF.D0375 = (URIAGE_MAIN.TTAI1B + URIAGE_MAIN.RCUTI) * SYS_FUGOU    '貸上額 軽減
            D_URIF.D0380 = URIAGE_MAIN.TAXG0A * SYS_FUGOU    '課税額 標準
            D_URIF.D0385 = URIAGE_MAIN.TAXG0B * SYS_FUGOU    '課税額 軽減
            D_URIF.D0386 = URIAGE_MAIN.TAXG0A1 * SYS_FUGOU    '課税額 標準
            D_URIF.D0387 = URIAGE_MAIN.TAXG0B1 * SYS_FUGOU    '課税額 軽減
            D_URIF.D0388 = URIAGE_MAIN.TAXG0A0 * SYS_FUGOU    '課税額 標準
            D_URIF.D0389 = URIAGE_MAIN.TAXG0B0 * SYS_FUGOU    '課税額 軽減
            D_URIF.D0390 = (URIAGE_MAIN.TAXG1A + URIAGE_MAIN.RCTAX) * SYS_FUGOU    '貸税額 標準
            D_URIF.D0395 = (URIAGE_MAIN.TAXG1B + URIAGE_MAIN.RCTAX) * SYS_FUGOU    '貸税額 軽減
            D_URIF.D0400 = (URIAGE_MAIN.URIA3 - URIAGE_MAIN.MISYU - URIAGE_MAIN.MISY2) * SYS_FUGOU    '非課税額（かけ時は馴染まない）

            '***** 2014/04/01 
            If (URIAGE_MAIN.RESNO > 10000) Then
                ' RESNO decides where the receivable goes. Above 10000, MISYU and MISY2 go to
                ' D0414/D0416 and D0410/D0412 are 0. Otherwise they go to D0410/D0412 and
                ' D0414/D0416 are 0.
                D_URIF.D0410 = 0 '未収金額再設定(内税分)
                D_URIF.D0412 = 0 '未収金額再設定(非課税分)
                D_URIF.D0414 = URIAGE_MAIN.MISYU * SYS_FUGOU '未収金額(内税分)
                D_URIF.D0416 = URIAGE_MAIN.MISY2 * SYS_FUGOU '未収金額(非課税分)
            Else
                D_URIF.D0410 = URIAGE_MAIN.MISYU * SYS_FUGOU ' 未収金額(内税分)
                D_URIF.D0412 = URIAGE_MAIN.MISY2 * SYS_FUGOU  '未収金額(非課税分)
                D_URIF.D0414 = 0 '未収金額再設定(内税分)
                D_URIF.D0416 = 0 '未収金額再設定(非課税分)
            End If
            D_URIF.D0418 = 0

            ' The total is taken from URIA3 without subtracting receivables. D0420 later serves as
            ' the comparison total for the payment sum and as the divisor when D_UMEX amounts are
            ' split.
            URIAGE_MAIN.GOUKN = URIAGE_MAIN.URIA3
            D_URIF.D0420 = URIAGE_MAIN.GOUKN * SYS_FUGOU    '合計金額
            D_URIF.D0430 = URIAGE_MAIN.KINTR * SYS_FUGOU    '釣銭額
            D_URIF.D0440 = URIAGE_MAIN.HARAI * SYS_FUGOU    '支払額

            D_URIF.D0500 = "0"                              '***** 2010/05/19  値引き復活不要なので０ｈで
            ' Deleted-item count and amount go to the header unsigned, as accumulated in the item
            ' loop.
            D_URIF.D0510 = URIAGE_MAIN.DLSUU                '***** 2010/05/19  値引き時数量
            D_URIF.D0520 = URIAGE_MAIN.DLKIN                '***** 2010/05/19  値引き時金額

            D_URIF.D1010 = URIAGE_MAIN.SSETU                '施設コード
            D_URIF.D1020 = URIAGE_MAIN.KANJA                '患者コード
            ' Without a header patient, the first item with a patient code is used. This includes
            ' codes written back from the prescription lookup during the item loop.
            If D_URIF.D1020 = 0 Then
                For PALA = 0 To URIAGE_MEISAI_CNT - 1
                    If URIAGE_MEISAI(PALA).D1020 <> 0 Then
                        D_URIF.D1020 = URIAGE_MEISAI(PALA).D1020
                        Exit For
                    End If
                Next PALA
            End If

            D_URIF.D1030 = URIAGE_MAIN.KEIYM                '計上年月
            D_URIF.D1040 = URIAGE_MAIN.SEIYM                '請求年月
            D_URIF.D1050 = URIAGE_MAIN.HENKB                '返品区分
            D_URIF.D1060 = URIAGE_MAIN.NHDEN                '納品伝票枚数　保険請求枚数
            D_URIF.D1070 = nebikiflg                        '値引きフラグ　１：単品値引き１件の場合
            ' The header insert is the last write whose failure is checked before the cashless
            ' rows; a failure rolls back the whole slip.
            If D_URIF_INSERT() = False Then
                ROLLBACK_TRANS()
                GoTo EXIT_FUNCTION
            End If
            '支払方法別(請求先別)かけ売上登録
            For PALA = 0 To URIAGE_MAIN_TRI_CNT - 1
                ' Payment lines with zero amount write no cashless detail. CODE 2, 6 and 7 are
                ' handled by the settings M_SYSF_TB(75) and (77), and a blank SYS_CASHLESS_OFFLINE
                ' selects the online branch. The results of the insert calls in this block neither
                ' roll back nor stop registration.
                If URIAGE_MAIN_TRI(PALA).KING <> 0 Then

                    Select Case URIAGE_MAIN_TRI(PALA).CODE
                        Case 2 'クレジットカード
                            ' M_SYSF_TB(75).PARA1 chooses the record: "1" writes D_DRANONOR from the
                            ' DRANONOR results, "2" and "3" write D_VCAT, and any other value writes
                            ' an empty D_DRANONOR with the current time.
                            If (M_SYSF_TB(75).PARA1 = "1") Then
                                ' Online card results come from the DRANONOR_ globals, which must
                                ' already hold this sale's terminal result. Mid from position 13
                                ' keeps the card string from its 13th character onward, so a
                                ' 16-character value leaves its last four characters.
                                If (SYS_CASHLESS_OFFLINE = "") Then
                                    D_DRANONOR.D0010 = URIAGE_MAIN.EDATE                        '売上伝票日付
                                    D_DRANONOR.D0020 = URIAGE_MAIN.TRMNO                        '売上伝票端末番号
                                    D_DRANONOR.D0030 = URIAGE_MAIN.RESNO                        '売上伝票番号
                                    D_DRANONOR.D0040 = URIAGE_MAIN_TRI(PALA).KING * SYS_FUGOU  '金額
                                    D_DRANONOR.D0050 = DRANONOR_JOB                                 'ジョブコード(文字列６)
                                    D_DRANONOR.D0060 = DRANONOR_METHOD                              '支払い区分(一括、分割、マルチ、ボーナス他)   
                                    D_DRANONOR.D0070 = DRANONOR_PTIMES                              '分割回数(文字列３)  
                                    D_DRANONOR.D0080 = DRANONOR_PRERECEIPT_NUM                      '(事前)問い合わせ番号(８ケタ)    
                                    D_DRANONOR.D0090 = DRANONOR_ONSUCCESS_RET.ReceiptNum            '確定電票番号(７ケタ)
                                    D_DRANONOR.D0100 = DRANONOR_ONSUCCESS_RET.RefApproved           '承認番号
                                    D_DRANONOR.D0110 = DRANONOR_ONSUCCESS_RET.RefForwarded          '信販コード(６ケタ)
                                    D_DRANONOR.D0120 = DRANONOR_ONSUCCESS_RET.RefForwardedName      '信販会社名
                                    D_DRANONOR.D0130 = Mid(DRANONOR_ONSUCCESS_RET.Card, 13)         'カード番号
                                    D_DRANONOR.D0140 = DRANONOR_ONSUCCESS_RET.Expire                '有効期間(MMYY)
                                    D_DRANONOR.D0150 = DRANONOR_ONSUCCESS_RET.CardBrand             '国際ブランド
                                    D_DRANONOR.D0160 = DRANONOR_ONSUCCESS_RET.RegistDate            '決済時刻
                                    If (DRANONOR_ONSUCCESS_RET.Signature = False) Then          '顧客サイン要求有無("True"or"False")
                                        D_DRANONOR.D0170 = "0"
                                    Else
                                        D_DRANONOR.D0170 = "1"
                                    End If
                                Else
                                    ' Offline card records carry only the keys, the signed amount
                                    ' and the current time formatted yyyy/MM/dd HH:mm:ss; every
                                    ' terminal field is blank or 0.
                                    D_DRANONOR.D0010 = URIAGE_MAIN.EDATE                        '売上伝票日付
                                    D_DRANONOR.D0020 = URIAGE_MAIN.TRMNO                        '売上伝票端末番号
                                    D_DRANONOR.D0030 = URIAGE_MAIN.RESNO                        '売上伝票番号
                                    D_DRANONOR.D0040 = URIAGE_MAIN_TRI(PALA).KING * SYS_FUGOU  '金額
                                    D_DRANONOR.D0050 = ""  'ジョブコード(文字列６)
                                    D_DRANONOR.D0060 = 0                            '支払い区分(一括、分割、マルチ、ボーナス他)   
                                    D_DRANONOR.D0070 = 0                            '分割回数(文字列３)  
                                    D_DRANONOR.D0080 = ""  '(事前)問い合わせ番号(８ケタ)    
                                    D_DRANONOR.D0090 = ""  '確定電票番号(７ケタ)
                                    D_DRANONOR.D0100 = ""  '承認番号
                                    D_DRANONOR.D0110 = ""  '信販コード(６ケタ)
                                    D_DRANONOR.D0120 = ""  '信販会社名
                                    D_DRANONOR.D0130 = "" 'カード番号
                                    D_DRANONOR.D0140 = ""  '有効期間(MMYY)
                                    D_DRANONOR.D0150 = ""  '国際ブランド

                                    D_DRANONOR.D0160 = Now.ToString("yyyy/MM/dd HH:mm:ss")           '決済時刻
                                    D_DRANONOR.D0170 = "0"
                                End If
                                If D_DRANONOR_INS() = False Then
                                End If
                            ElseIf (M_SYSF_TB(75).PARA1 = "2") Then
                                ' Online with setting "2", only the key fields are set. The rest
                                ' of D_VCAT keeps whatever the shared record already holds, except
                                ' that a D0050 of "ElectronicMoney" is blanked.
                                If (SYS_CASHLESS_OFFLINE = "") Then
                                    D_VCAT.D0010 = URIAGE_MAIN.EDATE                        '売上伝票日付
                                    D_VCAT.D0020 = URIAGE_MAIN.TRMNO                        '売上伝票端末番号
                                    D_VCAT.D0030 = URIAGE_MAIN.RESNO                        '売上伝票番号
                                    If (D_VCAT.D0050 = "ElectronicMoney") Then
                                        D_VCAT.D0050 = ""
                                    End If
                                Else
                                    '********* 1.1.3.16
                                    D_VCAT.D0010 = URIAGE_MAIN.EDATE                        '売上伝票日付
                                    ' Offline with setting "2", the record is filled with fixed
                                    ' values, with the paid amount HARAI placed in D0090.
                                    D_VCAT.D0020 = URIAGE_MAIN.TRMNO                        '売上伝票端末番号
                                    D_VCAT.D0030 = URIAGE_MAIN.RESNO                        '売上伝票番号
                                    D_VCAT.D0040 = "クレジット"
                                    D_VCAT.D0050 = ""                                         'ジョブコード(文字列６)
                                    D_VCAT.D0055 = "売上"
                                    D_VCAT.D0060 = 0                            '支払い区分(一括、分割、マルチ、ボーナス他)   
                                    D_VCAT.D0070 = 0                            '分割回数(文字列３)  
                                    D_VCAT.D0080 = ""  '(事前)問い合わせ番号(８ケタ)    
                                    D_VCAT.D0090 = URIAGE_MAIN.HARAI            '確定電票番号(７ケタ)
                                    D_VCAT.D0100 = ""  '承認番号
                                    D_VCAT.D0110 = ""  '信販コード(６ケタ)
                                    D_VCAT.D0120 = ""  '信販会社名
                                    D_VCAT.D0130 = "ｵﾌﾗｲﾝ"           'カード番号
                                    D_VCAT.D0140 = ""  '有効期間(MMYY)
                                    D_VCAT.D0150 = 10  '国際ブランド
                                    D_VCAT.D0160 = ""  '決済時刻
                                    D_VCAT.D0170 = ""
                                End If
                                If D_VCAT_INS() = False Then
                                End If
                            ElseIf (M_SYSF_TB(75).PARA1 = "3") Then
                                ' Online with setting "3", only the key fields are set, and unlike
                                ' setting "2", D0050 is kept as it is.
                                If (SYS_CASHLESS_OFFLINE = "") Then
                                    D_VCAT.D0010 = URIAGE_MAIN.EDATE                        '売上伝票日付
                                    D_VCAT.D0020 = URIAGE_MAIN.TRMNO                        '売上伝票端末番号
                                    D_VCAT.D0030 = URIAGE_MAIN.RESNO                        '売上伝票番号
                                Else
                                    '********* 1.1.3.16
                                    D_VCAT.D0010 = URIAGE_MAIN.EDATE                        '売上伝票日付
                                    D_VCAT.D0020 = URIAGE_MAIN.TRMNO                        '売上伝票端末番号
                                    D_VCAT.D0030 = URIAGE_MAIN.RESNO                        '売上伝票番号
                                    ' Offline with setting "3", the fixed values are written only
                                    ' for a non-cancel slip. For a cancel, just the keys change
                                    ' and the other fields keep their earlier contents.
                                    If URIAGE_MAIN.DELNO = 0 Then
                                        D_VCAT.D0040 = "クレジット"
                                        D_VCAT.D0050 = ""                                         'ジョブコード(文字列６)
                                        D_VCAT.D0055 = "売上"
                                        D_VCAT.D0060 = 0                            '支払い区分(一括、分割、マルチ、ボーナス他)   
                                        D_VCAT.D0070 = 0                            '分割回数(文字列３)  
                                        D_VCAT.D0080 = ""  '(事前)問い合わせ番号(８ケタ)    
                                        D_VCAT.D0090 = URIAGE_MAIN.HARAI            '確定電票番号(７ケタ)
                                        D_VCAT.D0100 = ""  '承認番号
                                        D_VCAT.D0110 = ""  '信販コード(６ケタ)
                                        D_VCAT.D0120 = ""  '信販会社名
                                        D_VCAT.D0130 = ""           'カード番号
                                        D_VCAT.D0140 = ""  '有効期間(MMYY)
                                        D_VCAT.D0150 = 10  '国際ブランド
                                        D_VCAT.D0160 = ""  '決済時刻
                                        D_VCAT.D0170 = ""
                                    End If
                                End If
                                If D_VCAT_INS() = False Then
                                End If
                            Else
                                D_DRANONOR.D0010 = URIAGE_MAIN.EDATE                        '売上伝票日付
                                D_DRANONOR.D0020 = URIAGE_MAIN.TRMNO                        '売上伝票端末番号
                                D_DRANONOR.D0030 = URIAGE_MAIN.RESNO                        '売上伝票番号
                                D_DRANONOR.D0040 = URIAGE_MAIN_TRI(PALA).KING * SYS_FUGOU  '金額
                                D_DRANONOR.D0050 = "" '                                  'ジョブコード(文字列６)
                                D_DRANONOR.D0060 = 0 '                                   '支払い区分(一括、分割、マルチ、ボーナス他)   
                                D_DRANONOR.D0070 = 0 '                                   '分割回数(文字列３)  
                                D_DRANONOR.D0080 = "" '(事前)問い合わせ番号(８ケタ)    
                                D_DRANONOR.D0090 = "" '                                  '確定電票番号(７ケタ)
                                D_DRANONOR.D0100 = "" '                                  '承認番号
                                D_DRANONOR.D0110 = "" '                                  '信販コード(６ケタ)
                                D_DRANONOR.D0120 = "" '                                  '信販会社名
                                D_DRANONOR.D0130 = "" '                                  'カード番号
                                D_DRANONOR.D0140 = "" '                                  '有効期間(MMYY)
                                D_DRANONOR.D0150 = "" '                                  '国際ブランド
                                D_DRANONOR.D0160 = Now.ToString("yyyy/MM/dd HH:mm:ss")   '決済時刻
                                D_DRANONOR.D0170 = "0"
                                If D_DRANONOR_INS() = False Then
                                End If
                            End If
                        Case 6 '電子マネー
                            ' Electronic money writes a D_VCAT row only under setting "2" or "3";
                            ' any other value of M_SYSF_TB(75).PARA1 writes nothing for code 6.
                            If (M_SYSF_TB(75).PARA1 = "2") Then
                                If (SYS_CASHLESS_OFFLINE = "") Then
                                    D_VCAT.D0010 = URIAGE_MAIN.EDATE                        '売上伝票日付
                                    D_VCAT.D0020 = URIAGE_MAIN.TRMNO                        '売上伝票端末番号
                                    D_VCAT.D0030 = URIAGE_MAIN.RESNO                        '売上伝票番号
                                Else
                                    '********* 1.1.3.16
                                    D_VCAT.D0010 = URIAGE_MAIN.EDATE                        '売上伝票日付
                                    D_VCAT.D0020 = URIAGE_MAIN.TRMNO                        '売上伝票端末番号
                                    D_VCAT.D0030 = URIAGE_MAIN.RESNO                        '売上伝票番号
                                    ' The payment time is stamped offline whether or not the slip
                                    ' is a cancel; the other fixed fields are set only when DELNO
                                    ' is 0.
                                    D_VCAT.D0160 = Now.ToString("yyyy/MM/dd HH:mm:ss")           '決済時刻

                                    If URIAGE_MAIN.DELNO = 0 Then
                                        D_VCAT.D0040 = "電子マネー"
                                        D_VCAT.D0050 = ""                                         'ジョブコード(文字列６)
                                        D_VCAT.D0055 = "売上"
                                        D_VCAT.D0060 = 0                            '支払い区分(一括、分割、マルチ、ボーナス他)   
                                        D_VCAT.D0070 = 0                            '分割回数(文字列３)  
                                        D_VCAT.D0080 = ""  '(事前)問い合わせ番号(８ケタ)    
                                        D_VCAT.D0090 = URIAGE_MAIN.HARAI            '確定電票番号(７ケタ)
                                        D_VCAT.D0100 = ""  '承認番号
                                        D_VCAT.D0110 = ""  '信販コード(６ケタ)
                                        D_VCAT.D0120 = ""  '信販会社名
                                        D_VCAT.D0130 = "ｵﾌﾗｲﾝ"           'カード番号
                                        D_VCAT.D0140 = ""  '有効期間(MMYY)
                                        D_VCAT.D0150 = 10  '国際ブランド
                                        D_VCAT.D0170 = ""
                                    End If
                                End If
                                If D_VCAT_INS() = False Then
                                End If
                            ElseIf (M_SYSF_TB(75).PARA1 = "3") Then
                                If (SYS_CASHLESS_OFFLINE = "") Then
                                    D_VCAT.D0010 = URIAGE_MAIN.EDATE                        '売上伝票日付
                                    D_VCAT.D0020 = URIAGE_MAIN.TRMNO                        '売上伝票端末番号
                                    D_VCAT.D0030 = URIAGE_MAIN.RESNO                        '売上伝票番号
                                    ' Under setting "3" the time is stamped in both the online and
                                    ' the offline branch.
                                    D_VCAT.D0160 = Now.ToString("yyyy/MM/dd HH:mm:ss")           '決済時刻
                                Else
                                    '********* 1.1.3.16
                                    D_VCAT.D0010 = URIAGE_MAIN.EDATE                        '売上伝票日付
                                    D_VCAT.D0020 = URIAGE_MAIN.TRMNO                        '売上伝票端末番号
                                    D_VCAT.D0030 = URIAGE_MAIN.RESNO                        '売上伝票番号
                                    D_VCAT.D0160 = Now.ToString("yyyy/MM/dd HH:mm:ss")           '決済時刻
                                    If URIAGE_MAIN.DELNO = 0 Then
                                        D_VCAT.D0040 = "電子マネー"
                                        D_VCAT.D0050 = ""                                         'ジョブコード(文字列６)
                                        D_VCAT.D0055 = "売上"
                                        D_VCAT.D0060 = 0                            '支払い区分(一括、分割、マルチ、ボーナス他)   
                                        D_VCAT.D0070 = 0                            '分割回数(文字列３)  
                                        D_VCAT.D0080 = ""  '(事前)問い合わせ番号(８ケタ)    
                                        D_VCAT.D0090 = URIAGE_MAIN.HARAI            '確定電票番号(７ケタ)
                                        D_VCAT.D0100 = ""  '承認番号
                                        D_VCAT.D0110 = ""  '信販コード(６ケタ)
                                        D_VCAT.D0120 = ""  '信販会社名
                                        D_VCAT.D0130 = "ｵﾌﾗｲﾝ"           'カード番号
                                        D_VCAT.D0140 = ""  '有効期間(MMYY)
                                        D_VCAT.D0150 = 10  '国際ブランド
                                        D_VCAT.D0170 = ""
                                    End If
                                End If
                                If D_VCAT_INS() = False Then
                                End If
                            End If
                        Case 7 'QRコード
                            ' QR payments can write two records. A D_QRPY row is written when
                            ' M_SYSF_TB(77) is "1" or "2" and the sale is online, and a D_VCAT row
                            ' separately depends on M_SYSF_TB(75). An offline sale gets no D_QRPY
                            ' row.
                            If (M_SYSF_TB(77).PARA1 = "1") Or (M_SYSF_TB(77).PARA1 = "2") Then
                                If (SYS_CASHLESS_OFFLINE = "") Then
                                    D_QRPY.D0010 = URIAGE_MAIN.EDATE                          '売上伝票日付
                                    D_QRPY.D0020 = URIAGE_MAIN.TRMNO                          '売上伝票端末番号
                                    D_QRPY.D0030 = URIAGE_MAIN.RESNO                          '売上伝票番号
                                    D_QRPY.D0040 = STARPAY_PAY_RESULT.TradeType  '決済手段
                                    D_QRPY.D0050 = STARPAY_PAY_RESULT.OutTradeNo '端末発番
                                    D_QRPY.D0060 = STARPAY_PAY_RESULT.TradeNo    '最大文字の長さ
                                    D_QRPY.D0070 = STARPAY_PAY_RESULT.TradeTime  '決済完了日時
                                    D_QRPY.D0080 = STARPAY_PAY_RESULT.BankType   '銀行区分
                                    D_QRPY.D0090 = URIAGE_MAIN_TRI(PALA).KING * SYS_FUGOU              '決済金額
                                    D_QRPY.D0100 = STARPAY_PAY_REQUEST.DeviceId  '登録端末
                                    ' On a cancel, D0110 to D0130 are not assigned and keep the
                                    ' shared record's earlier values.
                                    If URIAGE_MAIN.DELNO = 0 Then
                                        D_QRPY.D0110 = ""       '取消区分
                                        D_QRPY.D0120 = 0                            '支払い区分(一括、分割、マルチ、ボーナス他)   
                                        D_QRPY.D0130 = 0                            '分割回数(文字列３)  
                                    End If
                                    D_QRPY_INS()
                                End If
                            End If
                            If (M_SYSF_TB(75).PARA1 = "2") Then
                                If (SYS_CASHLESS_OFFLINE = "") Then
                                    D_VCAT.D0010 = URIAGE_MAIN.EDATE                        '売上伝票日付
                                    D_VCAT.D0020 = URIAGE_MAIN.TRMNO                        '売上伝票端末番号
                                    D_VCAT.D0030 = URIAGE_MAIN.RESNO                        '売上伝票番号
                                Else
                                    '********* 1.1.3.16
                                    D_VCAT.D0010 = URIAGE_MAIN.EDATE                        '売上伝票日付
                                    D_VCAT.D0020 = URIAGE_MAIN.TRMNO                        '売上伝票端末番号
                                    D_VCAT.D0030 = URIAGE_MAIN.RESNO                        '売上伝票番号
                                    D_VCAT.D0040 = "ＱＲコード"
                                    D_VCAT.D0050 = ""                                         'ジョブコード(文字列６)
                                    D_VCAT.D0055 = "売上"
                                    D_VCAT.D0060 = 0                            '支払い区分(一括、分割、マルチ、ボーナス他)   
                                    D_VCAT.D0070 = 0                            '分割回数(文字列３)  
                                    D_VCAT.D0080 = ""  '(事前)問い合わせ番号(８ケタ)    
                                    D_VCAT.D0090 = URIAGE_MAIN.HARAI            '確定電票番号(７ケタ)
                                    D_VCAT.D0100 = ""  '承認番号
                                    D_VCAT.D0110 = ""  '信販コード(６ケタ)
                                    D_VCAT.D0120 = ""  '信販会社名
                                    D_VCAT.D0130 = "ｵﾌﾗｲﾝ"           'カード番号
                                    D_VCAT.D0140 = ""  '有効期間(MMYY)
                                    D_VCAT.D0150 = 10  '国際ブランド
                                    D_VCAT.D0160 = ""  '決済時刻
                                    D_VCAT.D0170 = ""
                                End If
                                If D_VCAT_INS() = False Then
                                End If
                            ElseIf (M_SYSF_TB(75).PARA1 = "3") Then
                                If (SYS_CASHLESS_OFFLINE = "") Then
                                    D_VCAT.D0010 = URIAGE_MAIN.EDATE                        '売上伝票日付
                                    D_VCAT.D0020 = URIAGE_MAIN.TRMNO                        '売上伝票端末番号
                                    D_VCAT.D0030 = URIAGE_MAIN.RESNO                        '売上伝票番号
                                Else
                                    '********* 1.1.3.16
                                    D_VCAT.D0010 = URIAGE_MAIN.EDATE                        '売上伝票日付
                                    D_VCAT.D0020 = URIAGE_MAIN.TRMNO                        '売上伝票端末番号
                                    D_VCAT.D0030 = URIAGE_MAIN.RESNO                        '売上伝票番号
                                    D_VCAT.D0040 = "ＱＲコード"
                                    D_VCAT.D0050 = ""                                         'ジョブコード(文字列６)
                                    D_VCAT.D0055 = "売上"
                                    D_VCAT.D0060 = 0                            '支払い区分(一括、分割、マルチ、ボーナス他)   
                                    D_VCAT.D0070 = 0                            '分割回数(文字列３)  
                                    D_VCAT.D0080 = ""  '(事前)問い合わせ番号(８ケタ)    
                                    D_VCAT.D0090 = URIAGE_MAIN.HARAI            '確定電票番号(７ケタ)
                                    D_VCAT.D0100 = ""  '承認番号
                                    D_VCAT.D0110 = ""  '信販コード(６ケタ)
                                    D_VCAT.D0120 = ""  '信販会社名
                                    D_VCAT.D0130 = "ｵﾌﾗｲﾝ"           'カード番号
                                    D_VCAT.D0140 = ""  '有効期間(MMYY)
                                    D_VCAT.D0150 = 10  '国際ブランド
                                    D_VCAT.D0160 = ""  '決済時刻
                                    D_VCAT.D0170 = ""
                                End If
                                ' Called without checking the result, which has the same effect as
                                ' the empty If blocks used elsewhere in this Select.
                                D_VCAT_INS()
                            End If
                    End Select

                End If '金額0ではない時　退避
            Next PALA

            '元伝票の取消区分更新
            If URIAGE_MAIN.DELNO <> 0 Then
                ' A cancel marks its original slip DELNO through D_URIF_TORIKESHI; a failure rolls
                ' back the new slip too.
                TraceOut("元伝レシート取消区分更新", 0)
                If D_URIF_TORIKESHI(URIAGE_MAIN.DELNO) = False Then
                    ROLLBACK_TRANS()
                    GoTo EXIT_FUNCTION
                End If
            End If

            '一括返品伝票の場合
            If URIAGE_MAIN.HENNO <> "" Then
                '元伝票の一括返品区分と日時処理日付の埋め
                TraceOut("元伝一括返品区分更新", 0)
                ' A bulk return updates the original slip named by HENNO; a failure rolls back
                ' everything.
                If D_URIF_HENPIN(URIAGE_MAIN.HENNO) = False Then
                    ROLLBACK_TRANS()
                    GoTo EXIT_FUNCTION
                End If
            End If

            TraceOut("処方せんマスタの未収・入金情報更新", 0)

            '未収がある患者の前回伝票日・未収金回収日更新
            For PALA = 0 To URIAGE_MEISAI_CNT - 1
                ' Runs once per prescription-linked item, not once per prescription, and uses
                ' patient codes that may have been filled in during the item loop; the first
                ' failure rolls back.
                If URIAGE_MEISAI(PALA).D1000 <> "" Then
                    TraceOut(URIAGE_MEISAI(PALA).D1020 & "," & URIAGE_MEISAI(PALA).D1000, 0)
                    If MISYU_URIAGE_KOUSIN(URIAGE_MEISAI(PALA).D1020, URIAGE_MEISAI(PALA).D1000) = False Then
                        ROLLBACK_TRANS()
                        GoTo EXIT_FUNCTION
                    End If
                End If
            Next PALA

            '施設売掛
            If URIAGE_MAIN.SSETU <> 0 Then
                '請求時クレーム以外は全部対象
                For PALA = 0 To URIAGE_MEISAI_CNT - 1
                    ' Only when the header has a facility, for items with both a prescription and
                    ' a patient; the result of MISYU_URIKAKE_KEIJYO is not checked.
                    If URIAGE_MEISAI(PALA).D1000 <> "" And URIAGE_MEISAI(PALA).D1020 <> 0 Then
                        MISYU_URIKAKE_KEIJYO(URIAGE_MEISAI(PALA).D1020, URIAGE_MEISAI(PALA).D1000)
                    End If
                Next PALA
            End If

            '請求書在庫
            Call SIPSUP_WRIGHT()

            'D_UREGの売掛集計（施設分）
            If D_UREG_SEISAN_KAIJYO() = False Then
                ROLLBACK_TRANS()
                GoTo EXIT_FUNCTION
            End If

            ' With a customer code, the stored points change by (CPNT2 + CRTEN - CPNT3) × sign.
            ' Example: 10 + 5 - 20 with sign +1 gives -5, and a reversal of the same slip gives
            ' +5.
            If URIAGE_MAIN.KCODE <> "" Then
                Dim PalaP2 As Integer
                PalaP2 = (URIAGE_MAIN.CPNT2 + URIAGE_MAIN.CRTEN - URIAGE_MAIN.CPNT3) * SYS_FUGOU
                If M_PMST_UPD_POINT(URIAGE_MAIN.KCODE, PalaP2) = False Then
                    ROLLBACK_TRANS()
                    GoTo EXIT_FUNCTION
                End If

                ' Point rows copy their keys from D_URIF so they match the header. The kind is
                ' chosen by D0070 and D0080: a plain sale with both "0" uses "2", "1" or "6", and
                ' any other slip uses "5", "5" or "7".
                If URIAGE_MAIN.CPNT2 <> 0 Then
                    D_UPNT.D0010 = D_URIF.D0010
                    D_UPNT.D0020 = D_URIF.D0020
                    D_UPNT.D0030 = D_URIF.D0030
                    If D_URIF.D0070 = "0" And D_URIF.D0080 = "0" Then
                        D_UPNT.D0040 = "2"
                    Else
                        D_UPNT.D0040 = "5"
                    End If
                    D_UPNT.D0050 = ""
                    D_UPNT.D0060 = URIAGE_MAIN.CPNT2 * SYS_FUGOU
                    D_UPNT.D0070 = URIAGE_MAIN.KCODE
                    If D_UPNT_INS() = False Then
                        ROLLBACK_TRANS()
                        GoTo EXIT_FUNCTION
                    End If
                End If

                If URIAGE_MAIN.CRTEN <> 0 Then
                    D_UPNT.D0010 = D_URIF.D0010
                    D_UPNT.D0020 = D_URIF.D0020
                    D_UPNT.D0030 = D_URIF.D0030
                    If D_URIF.D0070 = "0" And D_URIF.D0080 = "0" Then
                        D_UPNT.D0040 = "1"
                    Else
                        D_UPNT.D0040 = "5"
                    End If
                    D_UPNT.D0050 = ""
                    D_UPNT.D0060 = URIAGE_MAIN.CRTEN * SYS_FUGOU
                    D_UPNT.D0070 = URIAGE_MAIN.KCODE
                    If D_UPNT_INS() = False Then
                        ROLLBACK_TRANS()
                        GoTo EXIT_FUNCTION
                    End If
                End If

                If URIAGE_MAIN.CPNT3 <> 0 Then
                    D_UPNT.D0010 = D_URIF.D0010
                    D_UPNT.D0020 = D_URIF.D0020
                    D_UPNT.D0030 = D_URIF.D0030
                    If D_URIF.D0070 = "0" And D_URIF.D0080 = "0" Then
                        D_UPNT.D0040 = "6"
                    Else
                        D_UPNT.D0040 = "7"
                    End If
                    D_UPNT.D0050 = ""
                    D_UPNT.D0060 = URIAGE_MAIN.CPNT3 * SYS_FUGOU
                    D_UPNT.D0070 = URIAGE_MAIN.KCODE
                    If D_UPNT_INS() = False Then
                        ROLLBACK_TRANS()
                        GoTo EXIT_FUNCTION
                    End If
                End If
            End If

            ' After this commit nothing is rolled back by the checked paths. Later failures in
            ' this function are only traced or caught.
            COMMIT_TRANS()

            ' A cancel slip deletes the D_UMEX rows of its original. D_URIF.D0030 is overwritten
            ' with the original number first, so afterwards D_URIF no longer holds this slip's own
            ' number.
            If D_URIF.D0090 <> 0 Then
                '修正伝票の場合には削除する
                TraceOut("D_UMEX DELETE D0010=" & D_URIF.D0010 & ",D0020=" & D_URIF.D0020 & ",D0030=" & D_URIF.D0090, 0)
                D_URIF.D0030 = D_URIF.D0090
                If D_UMX2_DEL() = False Then
                    TraceOut("D_UMEX DELETE ERROR", 0)
                End If
            Else

                ' D_UTRI_TB is rebuilt from the payment lines other than code 9, with signed
                ' amounts; KINWRK sums them.
                D_UTRI_CNT = 0
                Dim KINWRK As Integer
                KINWRK = 0
                For PALA = 0 To URIAGE_MAIN_TRI_CNT - 1
                    If URIAGE_MAIN_TRI(PALA).CODE <> 9 Then
                        ReDim Preserve D_UTRI_TB(D_UTRI_CNT)
                        D_UTRI_TB(D_UTRI_CNT).D0040 = URIAGE_MAIN_TRI(PALA).CODE
                        D_UTRI_TB(D_UTRI_CNT).D0045 = URIAGE_MAIN_TRI(PALA).KAKO
                        D_UTRI_TB(D_UTRI_CNT).D0060 = URIAGE_MAIN_TRI(PALA).KING * SYS_FUGOU
                        D_UTRI_TB(D_UTRI_CNT).ANBUN = 0
                        KINWRK = KINWRK + D_UTRI_TB(D_UTRI_CNT).D0060
                        D_UTRI_CNT = D_UTRI_CNT + 1
                    End If
                Next
                ' With no such lines, one zero-amount code-9 entry is added, so D_UTRI_CNT is
                ' always at least 1 for the split below.
                If D_UTRI_CNT = 0 Then
                    ReDim Preserve D_UTRI_TB(0)
                    D_UTRI_TB(0).D0040 = 9
                    D_UTRI_TB(0).D0045 = 0
                    D_UTRI_TB(0).D0060 = 0
                    D_UTRI_TB(0).ANBUN = 0
                    D_UTRI_CNT = 1
                End If

                ' A payment total that differs from D0420 is only traced. The split below still
                ' divides by D0420.
                If KINWRK <> D_URIF.D0420 Then
                    TraceOut("合計不一致" & D_URIF.D0010 & "," & D_URIF.D0020 & "," & D_URIF.D0030 & "," & D_URIF.D0420 & "/" & KINWRK, 0)
                End If

                ' Slips numbered 88888 get no D_UMEX rows. D_UMEX_YOUKIDAI_SAKUSEI runs before the
                ' loops that read W_UME2_TB and W_UME2_COUNT.
                If D_URIF.D0030 <> 88888 Then
                    Try
                        D_UMEX_YOUKIDAI_SAKUSEI()
                        ' With a single payment, each W_UME2_TB line becomes one D_UMEX row with
                        ' its full amount. D0080 is "1" for payment codes 3 and 9, D0070 becomes
                        ' "X" when D0060 is 1 without an insurance type, and rows with zero D0100
                        ' are not inserted.
                        If D_UTRI_CNT = 1 Then
                            For Cnt1 = 0 To W_UME2_COUNT - 1
                                D_UMEX.D0010 = D_URIF.D0010
                                D_UMEX.D0020 = D_URIF.D0020
                                D_UMEX.D0025 = D_URIF.D0025
                                D_UMEX.D0030 = D_URIF.D0030
                                D_UMEX.D0040 = W_UME2_TB(Cnt1).D0040
                                D_UMEX.D0050 = D_UTRI_TB(0).D0040
                                D_UMEX.D0060 = W_UME2_TB(Cnt1).D1220
                                D_UMEX.D0070 = W_UME2_TB(Cnt1).D1150
                                If D_UMEX.D0060 = 1 AndAlso D_UMEX.D0070 = "" Then
                                    D_UMEX.D0070 = "X"
                                End If
                                Select Case D_UMEX.D0050
                                    Case 3, 9
                                        D_UMEX.D0080 = "1"
                                    Case Else
                                        D_UMEX.D0080 = "0"
                                End Select
                                D_UMEX.D0090 = W_UME2_TB(Cnt1).D1210
                                D_UMEX.D0100 = W_UME2_TB(Cnt1).D0270
                                D_UMEX.D0110 = W_UME2_TB(Cnt1).D0080
                                D_UMEX.D0120 = W_UME2_TB(Cnt1).D0250 + W_UME2_TB(Cnt1).D0260
                                If W_UME2_TB(Cnt1).D0270 < 0 Then
                                    D_UMEX.D0130 = "1"
                                Else
                                    D_UMEX.D0130 = "0"
                                End If
                                D_UMEX.D0140 = ""
                                D_UMEX.D0150 = W_UME2_TB(Cnt1).D1010
                                D_UMEX.D0160 = W_UME2_TB(Cnt1).D1020
                                If D_UMEX.D0100 <> 0 Then
                                    D_UMX2_INS(0)
                                End If
                            Next
                        Else
                            ' With several payments, each line's amount and cost are split in
                            ' proportion to each payment's share of D0420, rounded by CInt; the
                            ' last payment gets the remainder. Example: D0270 1001 over payments
                            ' 600 and 400 with D0420 1000 gives CInt(600.6) = 601, then 1001 - 601
                            ' = 400.
                            For DelCnt = 0 To D_UTRI_CNT - 1
                                D_UTRI_TB(DelCnt).ANBUN = 0
                            Next
                            For Cnt1 = 0 To W_UME2_COUNT - 1
                                ' MOTO_KIN is the line's cost plus non-taxable amount, split
                                ' alongside D0270 with the same remainder rule.
                                Dim MOTO_KIN As Integer = W_UME2_TB(Cnt1).D0250 + W_UME2_TB(Cnt1).D0260
                                Dim SUM_D0100 As Integer = 0
                                Dim SUM_D0120 As Integer = 0
                                For DelCnt = 0 To D_UTRI_CNT - 1
                                    D_UMEX.D0010 = D_URIF.D0010
                                    D_UMEX.D0020 = D_URIF.D0020
                                    D_UMEX.D0025 = D_URIF.D0025
                                    D_UMEX.D0030 = D_URIF.D0030
                                    D_UMEX.D0040 = W_UME2_TB(Cnt1).D0040
                                    D_UMEX.D0050 = D_UTRI_TB(DelCnt).D0040
                                    D_UMEX.D0060 = W_UME2_TB(Cnt1).D1220
                                    D_UMEX.D0070 = W_UME2_TB(Cnt1).D1150
                                    If D_UMEX.D0060 = 1 AndAlso D_UMEX.D0070 = "" Then
                                        D_UMEX.D0070 = "X"
                                    End If
                                    Select Case D_UMEX.D0050
                                        Case 3, 9
                                            D_UMEX.D0080 = "1"
                                        Case Else
                                            D_UMEX.D0080 = "0"
                                    End Select
                                    D_UMEX.D0090 = W_UME2_TB(Cnt1).D1210
                                    ' The quantity is put only on the first payment's row, so
                                    ' summing D0110 over the rows of one line gives the line
                                    ' quantity once.
                                    If DelCnt = 0 Then
                                        D_UMEX.D0110 = W_UME2_TB(Cnt1).D0080
                                    Else
                                        D_UMEX.D0110 = 0
                                    End If
                                    ' The last payment takes whatever the earlier rounded shares
                                    ' left, so the rows of one line always add up exactly to D0270
                                    ' and MOTO_KIN.
                                    If DelCnt = D_UTRI_CNT - 1 Then
                                        D_UMEX.D0100 = W_UME2_TB(Cnt1).D0270 - SUM_D0100
                                        D_UMEX.D0120 = MOTO_KIN - SUM_D0120
                                    Else
                                        D_UMEX.D0100 = W_UME2_TB(Cnt1).D0270
                                        D_UMEX.D0120 = MOTO_KIN
                                        ' When D0420 is 0 every earlier share is 0, and the last
                                        ' payment takes the whole amount.
                                        If D_URIF.D0420 <> 0 Then
                                            D_UMEX.D0100 = CInt(W_UME2_TB(Cnt1).D0270 * D_UTRI_TB(DelCnt).D0060 / D_URIF.D0420)
                                            D_UMEX.D0120 = CInt(MOTO_KIN * D_UTRI_TB(DelCnt).D0060 / D_URIF.D0420)
                                        Else
                                            D_UMEX.D0100 = 0
                                            D_UMEX.D0120 = 0
                                        End If
                                        SUM_D0100 = SUM_D0100 + D_UMEX.D0100
                                        SUM_D0120 = SUM_D0120 + D_UMEX.D0120
                                        ' ANBUN sums the shares given to each payment except the
                                        ' last, whose remainder is not added.
                                        D_UTRI_TB(DelCnt).ANBUN = D_UTRI_TB(DelCnt).ANBUN + D_UMEX.D0100
                                    End If
                                    If W_UME2_TB(Cnt1).D0270 < 0 Then
                                        D_UMEX.D0130 = "1"
                                    Else
                                        D_UMEX.D0130 = "0"
                                    End If
                                    D_UMEX.D0140 = ""
                                    D_UMEX.D0150 = W_UME2_TB(Cnt1).D1010
                                    D_UMEX.D0160 = W_UME2_TB(Cnt1).D1020
                                    If D_UMEX.D0100 <> 0 Then
                                        D_UMX2_INS(0)
                                    End If
                                Next
                            Next
                        End If
                    Catch ex As Exception

                    End Try
                End If

            End If

            ' The shared master-update error flags and messages are cleared only on a successful
            ' run.
            SYS_MSTDB_KOUSIN_ERR = False
            SYS_MSTDB_ERR_MSG1 = ""
            SYS_MSTDB_ERR_MSG2 = ""

            ' Reached only when every checked step before the commit succeeded; the post-commit
            ' D_UMEX work cannot turn this back to False.
            URIAGE_DATA_TOUROKU = True
            TraceOut("売上登録終了", 0)

        Catch ex As Exception

            ' Any exception thrown in the Try, such as a failed conversion or a database error,
            ' rolls back, is reported through ERROR_MESSAGE and left in MSTDB_EX_MSG, and the
            ' result stays False.
            Call ROLLBACK_TRANS()
            Call ERROR_MESSAGE("", "URIAGE_DATA_TOUROKU", ex.Message)
            MSTDB_EX_MSG = "その他のエラー：" & ex.Message

        End Try

' Reached by every failure jump with False, and by the normal path after the Try, with True on
' success or False after the Catch.
EXIT_FUNCTION:

        Return URIAGE_DATA_TOUROKU

    End Function
End Module
