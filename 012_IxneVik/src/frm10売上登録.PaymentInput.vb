' Sales-entry payment and checkout logic for the register form. It works through shared arrays:
' SNEBKEY holds subtotal discounts, TORIKEY holds payment methods with their amounts and change,
' and URIAGE_MAIN holds sale totals. INPUT_SIHARAI_CODE selects a payment method and sets
' INPUT_MODE. The amount, count and rate entry functions then convert what was typed into an
' amount and pass it to SiharaiSyori, which books it against the remaining balance.
' KESSAI_KANRYOU_SYORI runs once payment is done: it prints receipts, can write a QR image, saves
' the sale and arms the return timer. Each function returns False when input is rejected or an
' exception is caught.
Imports System.IO
Partial Public Class frm10売上登録
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets or clears the subtotal discount in slot iNebiIndex. Setting is rejected when this
    ''' discount plus every other slot's NKIN exceeds URIAGE_MAIN.SHOTA. For example, SHOTA 1000,
    ''' other discounts 300 and a new 800 gives 1100, so it is refused. Cleared slots hold NKIN 0,
    ''' so they add nothing to later sums.
    ''' </summary>
    Private Function ShoNebiKeisan(ByVal iNebiIndex As Integer, ByVal iSiyoFlag As Short, ByVal iInData As Integer, ByVal iNebiKin As Integer) As Boolean
        ShoNebiKeisan = False
        Try
            If iSiyoFlag = 0 Then
                SNEBKEY(iNebiIndex).SIYO = 0
                SNEBKEY(iNebiIndex).IDAT = 0
                SNEBKEY(iNebiIndex).NKIN = 0
                DISP_ERRMSG("小計値引を解除しました。", "Error")
                Return True
            End If
            ' The slot being edited is skipped in the loop, so re-entering a discount replaces its
            ' old amount instead of counting it twice.
            Dim wGOUKEI As Integer = iNebiKin
            For i = 0 To SNEBKEY_CNT - 1
                If iNebiIndex <> i Then wGOUKEI = wGOUKEI + SNEBKEY(i).NKIN
            Next i
            If wGOUKEI > URIAGE_MAIN.SHOTA Then
                DISP_ERRMSG("小計値引金額の合計が値引対象金額を超えています", "Error")
                ' A refused discount also drops the screen back to input mode 0.
                INPUT_MODE = 0
                Exit Function
            End If
            SNEBKEY(iNebiIndex).SIYO = 1
            SNEBKEY(iNebiIndex).IDAT = iInData
            SNEBKEY(iNebiIndex).NKIN = iNebiKin
            Return True
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "ShoNebiKeisan", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Looks up the payment code in TORIKEY and checks the limits on combined payments. It then
    ''' chooses the next input mode from FLG1. A rate payment (FLG1 "2") is booked or cancelled here
    ''' straight away, with no further input. Returns False when the code is unknown or a limit is
    ''' hit.
    ''' </summary>
    Private Function INPUT_SIHARAI_CODE(ByVal iSiharaiCode As Short) As Boolean
        INPUT_SIHARAI_CODE = False
        Try
            Dim wSIYO As Short = 0
            Dim wINDEX As Integer = -1
            ' The matched entry is never added to wSIYO, so this counts only the other methods
            ' already in use. If the code appears more than once, the last match wins.
            For i As Short = 0 To TORIKEY_CNT - 1
                If TORIKEY(i).CODE = iSiharaiCode Then
                    wINDEX = i
                ElseIf TORIKEY(i).SIYO = 1 Then
                    wSIYO = wSIYO + 1
                End If
            Next i
            If wINDEX = -1 Then
                ' For an unknown code, every registered code and name is also written to the trace
                ' log.
                DISP_ERRMSG("このお支払コードは登録されていません：" & iSiharaiCode, "Error")
                For i As Short = 0 To TORIKEY_CNT - 1
                    TraceOut(TORIKEY(i).CODE & " " & TORIKEY(i).NAME, 0)
                Next
                Exit Function
            End If
            ' With three other methods already active, a fourth is refused. Re-selecting one of
            ' the three is still allowed.
            If wSIYO >= 3 Then
                DISP_ERRMSG("併用可能な決済は３種類までです。", "Error")
                Exit Function
            End If
            ' An active entry with FLG5 "1" cannot be entered a second time. Other active entries
            ' fall through, so they can be edited or cancelled.
            If TORIKEY(wINDEX).SIYO = 1 Then
                Select Case TORIKEY(wINDEX).FLG5
                    Case "1"
                        DISP_ERRMSG("売掛（売掛管理連動）は既に入力されています。", "Error")
                        Exit Function
                End Select
            End If
            ' INPUT_SIHARAI_IDX tells the later amount, count or rate entry which TORIKEY entry to
            ' update.
            INPUT_SIHARAI_IDX = wINDEX
            Select Case TORIKEY(wINDEX).FLG1
                Case "0"        '金種決済
                    INPUT_MODE = 1
                Case "1"        '商品券決済
                    INPUT_MODE = 2
                    ' For count-based payments, INPUT_KINGAKU is preloaded with the entry's unit
                    ' value (DATA).
                    INPUT_KINGAKU = TORIKEY(wINDEX).DATA
                Case "2"        '率決済
                    ' Selecting an active rate payment again cancels it. Otherwise DATA is used as
                    ' the percentage of URIA3, with integer division. For example, URIA3 12345 at
                    ' 10 gives 123450 \ 100 = 1234.
                    If TORIKEY(wINDEX).SIYO = 1 Then
                        If SiharaiSyori(wINDEX, 0, 0, 0) = False Then Exit Function
                    Else
                        If SiharaiSyori(wINDEX, 1, TORIKEY(wINDEX).DATA, (URIAGE_MAIN.URIA3 * TORIKEY(wINDEX).DATA) \ 100) = False Then Exit Function
                    End If
                Case "3"
                    INPUT_MODE = 3
            End Select
            Return True
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "GAMEN_MODE_SHIHARAI", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Amount entry. A value of -1 cancels the payment and returns to mode 0. Any other value is
    ''' passed as both the entered data and the amount. An entry of 0 reaches SiharaiSyori as 0,
    ''' which fills the remaining balance.
    ''' </summary>
    Private Function INPUT_SIHARAI_KIN(ByVal iSiharaiIndex As Short, ByVal iSiharaiKin As Long) As Boolean
        INPUT_SIHARAI_KIN = False
        Try
            If iSiharaiKin = -1 Then
                If SiharaiSyori(iSiharaiIndex, 0, 0, 0) = False Then Exit Function
                INPUT_MODE = 0
                Return True
            End If
            If SiharaiSyori(iSiharaiIndex, 1, iSiharaiKin, iSiharaiKin) = False Then Exit Function
            Return True
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "INPUT_SIHARAI_KIN", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Count entry. A count of 0 cancels the payment. Otherwise the amount is the count times the
    ''' entry's unit value, so 3 × 1000 gives 3000.
    ''' </summary>
    Private Function INPUT_SIHARAI_MAI(ByVal iSiharaiIndex As Short, ByVal iSiharaiMai As Long) As Boolean
        INPUT_SIHARAI_MAI = False
        Try
            Dim wSIYOFLG As Short
            If iSiharaiMai = 0 Then
                wSIYOFLG = 0
            Else
                wSIYOFLG = 1
            End If
            If SiharaiSyori(iSiharaiIndex, wSIYOFLG, iSiharaiMai, iSiharaiMai * TORIKEY(iSiharaiIndex).DATA) = False Then Exit Function
            Return True
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "INPUT_SIHARAI_MAI", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Rate entry. A rate of 0 cancels the payment. Otherwise the amount is URIA3 × rate \ 100,
    ''' truncated, so 9999 at 15% gives 1499.
    ''' </summary>
    Private Function INPUT_SIHARAI_RITU(ByVal iSiharaiIndex As Short, ByVal iSiharaiRitu As Long) As Boolean
        INPUT_SIHARAI_RITU = False
        Try
            Dim wSIYOFLG As Short
            If iSiharaiRitu = 0 Then
                wSIYOFLG = 0
            Else
                wSIYOFLG = 1
            End If
            If SiharaiSyori(iSiharaiIndex, wSIYOFLG, iSiharaiRitu, (URIAGE_MAIN.URIA3 * iSiharaiRitu) \ 100) = False Then Exit Function
            Return True
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "INPUT_SIHARAI_RITU", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Books or cancels one payment entry against the sale total URIA3 and fills in its SKIN
    ''' (amount applied) and TURI (change). The remaining balance is worked out fresh on each call
    ''' from the other entries. Passing iSiharaiKin 0 means "pay what is left".
    ''' </summary>
    Private Function SiharaiSyori(ByVal iSiharaiIndex As Integer, ByVal iSiyoFlag As Short, ByVal iInData As Integer, ByVal iSiharaiKin As Integer) As Boolean
        SiharaiSyori = False
        Try
            If iSiyoFlag = 0 Then
                ' Cancelling an entry that is not in use is treated as a missing value. The prompt
                ' shown depends on the current INPUT_MODE, and False is returned.
                If TORIKEY(iSiharaiIndex).SIYO = 0 Then
                    Select Case INPUT_MODE
                        Case 1
                            DISP_ERRMSG("お支払金額を入力してください。", "Error")
                        Case 2
                            DISP_ERRMSG("商品券枚数を入力してください。", "Error")
                        Case 3
                            DISP_ERRMSG("お支払率を入力してください。", "Error")
                    End Select
                    Exit Function
                End If
                TORIKEY(iSiharaiIndex).SIYO = 0
                TORIKEY(iSiharaiIndex).SKIN = 0
                TORIKEY(iSiharaiIndex).TURI = 0
                DISP_ERRMSG("決済を解除しました。", "Error")
                Return True
            End If
            ' Remaining balance is URIA3 minus the positive SKIN of every other entry. The current
            ' entry is excluded, so editing it replaces its old amount.
            Dim wZANKIN As Integer = URIAGE_MAIN.URIA3
            For i As Integer = 0 To TORIKEY_CNT - 1
                If TORIKEY(i).SKIN > 0 And i <> iSiharaiIndex Then wZANKIN -= TORIKEY(i).SKIN
            Next
            If iSiharaiKin = 0 Then
                ' Entry code 8 is limited by URIAGE_MAIN.CPNT1: it uses the smaller of the
                ' remainder and CPNT1, and asks for confirmation through the modal frm01BACKFORM
                ' dialog. The chosen value is stored in CPNT3 only after a YES.
                If TORIKEY(iSiharaiIndex).CODE = 8 Then
                    If wZANKIN < URIAGE_MAIN.CPNT1 Then
                        iSiharaiKin = wZANKIN
                        frm92KAKUNIN_MSG1 = "全額ポイントを使用しますか？"
                    Else
                        iSiharaiKin = URIAGE_MAIN.CPNT1
                        frm92KAKUNIN_MSG1 = "全ポイントを使用しますか？"
                    End If
                    frm92KAKUNIN_MSG2 = "　　使用ポイント：　" & iSiharaiKin
                    frm92KAKUNIN_MSG3 = ""
                    frm92KAKUNIN_DEFAULT = "YES"
                    frm92KAKUNIN_TITLE = "確認"
                    SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                    Dim wFORM As New frm01BACKFORM
                    wFORM.ShowDialog()
                    wFORM.Dispose()
                    If frm92KAKUNIN_STS = "NO" Then
                        ' On NO, the "/" key is sent to the form and nothing is booked.
                        SendKeys.Send("/")
                        Exit Function
                    End If
                    URIAGE_MAIN.CPNT3 = iSiharaiKin
                Else
                    iSiharaiKin = wZANKIN
                End If
            End If
            ' Entries with FLG2 "1" may not exceed the remainder, so overpayment is refused before
            ' any state changes.
            If wZANKIN < iSiharaiKin Then
                If TORIKEY(iSiharaiIndex).FLG2 = "1" Then
                    DISP_ERRMSG("このお支払コードは残額より大きい金額を入力できません。", "Error")
                    Exit Function
                End If
            End If
            TORIKEY(iSiharaiIndex).SIYO = 1
            If iSiharaiKin > wZANKIN Then
                ' With FLG4 "1", the full amount is kept as this entry's SKIN and the excess is
                ' taken as change from entries whose code is 1. For example, remainder 500, entry
                ' 800 and a code-1 SKIN of 1000 leave code-1 with SKIN 700 and TURI 300. If the
                ' code-1 SKIN is not larger than the excess, it is zeroed, and the part it cannot
                ' cover goes to URIAGE_MAIN.KINTR.
                If TORIKEY(iSiharaiIndex).FLG4 = "1" Then
                    Dim wTURI As Integer = iSiharaiKin - wZANKIN
                    TORIKEY(iSiharaiIndex).SKIN = iSiharaiKin
                    TORIKEY(iSiharaiIndex).TURI = 0
                    For i As Integer = 0 To TORIKEY_CNT - 1
                        If TORIKEY(i).CODE = 1 Then
                            If TORIKEY(i).SKIN > wTURI Then
                                TORIKEY(i).SKIN = TORIKEY(i).SKIN - wTURI
                                TORIKEY(i).TURI = wTURI
                            Else
                                URIAGE_MAIN.KINTR = wTURI - TORIKEY(i).SKIN
                                wZANKIN = iSiharaiKin
                                TORIKEY(i).TURI = TORIKEY(i).SKIN
                                TORIKEY(i).SKIN = 0
                            End If
                        End If
                    Next
                Else
                    ' Without FLG4, the entry covers only the remainder and the excess becomes its
                    ' own change. Remainder 1200 paid with 2000 gives SKIN 1200 and TURI 800.
                    TORIKEY(iSiharaiIndex).SKIN = wZANKIN
                    TORIKEY(iSiharaiIndex).TURI = iSiharaiKin - wZANKIN
                End If
            Else
                TORIKEY(iSiharaiIndex).SKIN = iSiharaiKin
                TORIKEY(iSiharaiIndex).TURI = 0
            End If
            If wZANKIN < iSiharaiKin And TORIKEY(iSiharaiIndex).FLG2 = "1" Then
                DISP_ERRMSG("このお支払コードは残額より大きい金額を入力できません。", "Error")
                Exit Function
            End If
            Return True
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "SiharaiSyori", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Finishes a fully paid sale. It locks the screen, prints dispensing receipts, optionally
    ''' writes the QR image, prints the sales receipt, saves the sale to the database, sets up the
    ''' receipt summary values, clears the receipt buffer and starts timMODORU to return to the next
    ''' sale. The QR step and the receipt-number step may assign SDATE, STIME and RESNO before the
    ''' save.
    ''' </summary>
    Private Function KESSAI_KANRYOU_SYORI() As Boolean
        KESSAI_KANRYOU_SYORI = False
        Try
            TraceOut("決済完了処理", 1)
            strGAMEN_MODE = "KANRYO"
            INPUT_MODE = 0
            lblERRMSG.Text = "更新中"

            btnKINOU09.Enabled = False
            DISP_GUID()
            ' Refresh repaints the disabled button and the updating message before the long
            ' printing and saving steps block the UI thread.
            Me.Refresh()

            '領収証印刷
            For i As Integer = 0 To URIAGE_MEISAI_CNT - 1
                ' Only detail lines whose D0050 is 1 or 999 can produce a receipt. The lookup key
                ' is D1020 with D1000.
                If URIAGE_MEISAI(i).D0050 = 1 Or URIAGE_MEISAI(i).D0050 = 999 Then
                    DM_RZPT_PRT = GET_SYOHOU_TABLE_VALID(URIAGE_MEISAI(i).D1020, URIAGE_MEISAI(i).D1000)
                    DM_RZPT_PRT.FUTAN = URIAGE_MEISAI(i).D1080
                    DM_RZPT_PRT.FUTA2 = URIAGE_MEISAI(i).D1085
                    If DM_KNJA_GET(URIAGE_MEISAI(i).D1020, "") = False Then
                        ' If DM_KNJA_GET fails, DM_KNJA.D0030 is set to a placeholder so printing
                        ' can go on.
                        DM_KNJA.D0030 = "?????"
                    End If
                    ' A receipt prints only on the last of consecutive lines sharing the same
                    ' D1000, and only when that line's D0270 is nonzero. For lines with D1000
                    ' values A, A, B, only the second A line and the B line can print.
                    Dim wL As Integer = 1
                    If i < URIAGE_MEISAI_CNT - 1 Then
                        If URIAGE_MEISAI(i).D1000 = URIAGE_MEISAI(i + 1).D1000 Then wL = 0
                    End If
                    If wL = 1 Then
                        If URIAGE_MEISAI(i).D0270 = 0 Then wL = 0
                    End If
                    If wL = 1 Then
                        ' When D1240 is nonzero, the differences of the four D122x/D121x pairs are
                        ' added into D0090. D1230 and D1240 are added into the totals before the
                        ' print decision.
                        If DM_RZPT_PRT.D1240 <> 0 Then
                            DM_RZPT_PRT.D0090 = DM_RZPT_PRT.D0090 + (DM_RZPT_PRT.D1220 - DM_RZPT_PRT.D1210)
                            DM_RZPT_PRT.D0090 = DM_RZPT_PRT.D0090 + (DM_RZPT_PRT.D1222 - DM_RZPT_PRT.D1212)
                            DM_RZPT_PRT.D0090 = DM_RZPT_PRT.D0090 + (DM_RZPT_PRT.D1224 - DM_RZPT_PRT.D1214)
                            DM_RZPT_PRT.D0090 = DM_RZPT_PRT.D0090 + (DM_RZPT_PRT.D1226 - DM_RZPT_PRT.D1216)
                            DM_RZPT_PRT.D0130 += DM_RZPT_PRT.D1230
                            DM_RZPT_PRT.D0140 += DM_RZPT_PRT.D1240
                            DM_RZPT_PRT.D0180 += DM_RZPT_PRT.D1240
                            DM_RZPT_PRT.KNAME = URIAGE_MEISAI(i).RCNAM
                            ' Printing happens only when the D0180 total is nonzero. PARA3 "1"
                            ' opens a preview and "2" prints; any other value prints nothing.
                            If DM_RZPT_PRT.D0180 <> 0 Then
                                If M_SYSF_TB(252).PARA4 <> "RS" Then    '"旧レセ"
                                    Select Case M_SYSF_TB(252).PARA3      '"領収印字有り"
                                        Case "1"    'プレビュー
                                            SYS_CHOZAIN_PRINT = "PREVIEW"
                                            frm25調剤領収証印刷.ShowDialog()
                                        Case "2"    '印刷
                                            SYS_CHOZAIN_PRINT = "PRINT"
                                            frm25調剤領収証印刷.ShowDialog()
                                    End Select
                                End If
                            End If
                        Else
                            If M_SYSF_TB(253).PARA1 = "1" Then     '自動釣銭計算
                                DM_RZPT_PRT.KNAME = URIAGE_MEISAI(i).RCNAM
                                If DM_RZPT_PRT.D0180 <> 0 Then
                                    ' When both settings match, the receipt is printed with
                                    ' URIAGE_RECEIPT_RYUSYU_PRINT_KEISEN instead of the frm25
                                    ' form.
                                    If M_SYSF_TB(252).PARA4 = "ﾚｼｰﾄ" And M_SYSF_TB(254).PARA2 = "1" Then       '計算書有か？
                                        URIAGE_RECEIPT_RYUSYU_PRINT_KEISEN()
                                    Else
                                        Select Case M_SYSF_TB(252).PARA3      '"領収印字有り"
                                            Case "1"    'プレビュー
                                                SYS_CHOZAIN_PRINT = "PREVIEW"
                                                frm25調剤領収証印刷.ShowDialog()
                                            Case "2"    '印刷
                                                SYS_CHOZAIN_PRINT = "PRINT"
                                                frm25調剤領収証印刷.ShowDialog()
                                        End Select
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Next
            'QRコード編集　非課税文書用
            Dim wQR_BARCODE_EDT As String
            If M_SYSF_TB(69).PARA1 = "1" Then       'QR出力有のとき
                ' Any previous QR image is deleted first, so a stale file is not reused when no
                ' new one is saved.
                File.Delete("C:\IxneVik\FIL\MENZEI_QR.png")
                ' The QR data needs a date, time and receipt number. Any that are still empty or 0
                ' are filled here, so they are the ones the sale is saved with.
                If URIAGE_MAIN.SDATE = "" Then
                    Dim DT As Date = Date.Now
                    URIAGE_MAIN.SDATE = DT.ToString("yyyyMMdd")
                    URIAGE_MAIN.STIME = DT.ToString("HHmm")
                End If
                If URIAGE_MAIN.RESNO = 0 Then URIAGE_MAIN.RESNO = GET_RECEIPT_NO(1, False)
                wQR_BARCODE_EDT = ""
                ' The header fields are Q1, the date, the time, 1, the POS number and the receipt
                ' number, each followed by a comma.
                wQR_BARCODE_EDT = wQR_BARCODE_EDT & "Q1,"
                wQR_BARCODE_EDT = wQR_BARCODE_EDT & URIAGE_MAIN.SDATE & ","
                wQR_BARCODE_EDT = wQR_BARCODE_EDT & URIAGE_MAIN.STIME & ","
                wQR_BARCODE_EDT = wQR_BARCODE_EDT & "1,"
                wQR_BARCODE_EDT = wQR_BARCODE_EDT & SYS_POS_NO & ","
                wQR_BARCODE_EDT = wQR_BARCODE_EDT & URIAGE_MAIN.RESNO & ","
                '非課税対象部門集計
                For i As Integer = 0 To M_BUMN_CNT - 1
                    ' The department totals are zeroed first, because M_BUMN_TB is shared and
                    ' would otherwise keep totals from an earlier sale.
                    M_BUMN_TB(i).SURYO = 0
                    M_BUMN_TB(i).KAKKU = 0
                Next
                For i As Integer = 0 To URIAGE_MEISAI_CNT - 1
                    For k As Integer = 0 To M_BUMN_CNT - 1
                        ' Each detail line's quantity and price are added to every department
                        ' whose D0010 equals the line's D0050.
                        If M_BUMN_TB(k).D0010 = URIAGE_MEISAI(i).D0050 Then '   部門コードが一致したかの判定
                            M_BUMN_TB(k).SURYO = M_BUMN_TB(k).SURYO + URIAGE_MEISAI(i).D0080 '数量
                            M_BUMN_TB(k).KAKKU = M_BUMN_TB(k).KAKKU + URIAGE_MEISAI(i).D0240 '価格
                        End If
                    Next
                Next
                '非課税部門について、価格が0以外の時、QR文字列に編集（数量0は1とする）
                For i As Integer = 0 To M_BUMN_CNT - 1
                    ' Only departments with D0050 "0" or "1" and a nonzero price total are added.
                    ' Each adds name, quantity (0 is sent as 1), price, a tax code ("3" for 8, "1"
                    ' for 10, nothing for other rates) and "1,0,0,".
                    If M_BUMN_TB(i).D0050 = "0" Or M_BUMN_TB(i).D0050 = "1" Then
                        If M_BUMN_TB(i).KAKKU <> 0 Then
                            If M_BUMN_TB(i).SURYO = 0 Then M_BUMN_TB(i).SURYO = 1
                            wQR_BARCODE_EDT = wQR_BARCODE_EDT & M_BUMN_TB(i).D0030 & ","
                            wQR_BARCODE_EDT = wQR_BARCODE_EDT & M_BUMN_TB(i).SURYO & ","
                            wQR_BARCODE_EDT = wQR_BARCODE_EDT & M_BUMN_TB(i).KAKKU & ","
                            Select Case M_BUMN_TB(i).D0070
                                Case 8
                                    wQR_BARCODE_EDT = wQR_BARCODE_EDT & "3,"     '　税区分
                                Case 10
                                    wQR_BARCODE_EDT = wQR_BARCODE_EDT & "1,"     '　税区分
                            End Select
                            wQR_BARCODE_EDT = wQR_BARCODE_EDT & "1,0,0,"
                        End If
                    End If
                Next
                Dim wQrBarcode As New DotNetBarcode
                wQrBarcode.Type = DotNetBarcode.Types.QRCode
                wQrBarcode.PrintCheckDigitChar = True
                ' The string is encoded as a 500 by 500 QR code and saved at the fixed path that
                ' was deleted above.
                wQrBarcode.Save(wQR_BARCODE_EDT, "C:\IxneVik\FIL\MENZEI_QR.png", 500, 500)
            End If

            Me.lblSYORI.Visible = True
            Application.DoEvents()
            ' In mode "S" no receipt is printed here; only a receipt number is taken if none is
            ' set yet.
            If SYS_POS_MODE <> "S" Then
                TraceOut("レシート印字データ生成", 1)
                URIAGE_RECEIPT_PRINT("")
            ElseIf URIAGE_MAIN.RESNO = 0 Then
                URIAGE_MAIN.RESNO = GET_RECEIPT_NO(1, False)
            End If
            SYS_NOUHINSYO_PRINT = ""

            If BACKGROUND_JIKKO = True Then
                TraceOut("バックグラウンド処理実行中　待機開始", 1)
                ' While the background job flag is set, the save waits a fixed 5 seconds first.
                System.Threading.Thread.Sleep(5000)
                TraceOut("バックグラウンド処理実行中　待機終了", 1)
            End If

            TraceOut("売上データ(DB)出力", 1)
            ' SYS_MSTDB_KOUSIN_ERR stays True on success and becomes False when
            ' URIAGE_DATA_TOUROKU fails, along with the error texts.
            SYS_MSTDB_KOUSIN_ERR = True
            If URIAGE_DATA_TOUROKU() = False Then
                SYS_MSTDB_ERR_MSG1 = "売上データ更新エラー"
                SYS_MSTDB_ERR_MSG2 = MSTDB_EX_MSG
                SYS_MSTDB_KOUSIN_ERR = False
            End If
            RYOSYU_RESNO = D_URIF.D0030
            ' The summary amount is URIA0 plus both taxes. Negative amounts or taxes are shown as
            ' 0, so a sale with URIA0 -500 and no tax gives a summary amount of 0.
            RYOSYU_TAX = URIAGE_MAIN.TAXG0B + URIAGE_MAIN.TAXG0A
            RYOSYU_KIN = URIAGE_MAIN.URIA0 + RYOSYU_TAX
            If RYOSYU_KIN < 0 Then RYOSYU_KIN = 0
            If RYOSYU_TAX < 0 Then RYOSYU_TAX = 0
            TraceOut("レシートバッファクリア", 1)
            RECEIPT_BUFF_CLEAR()

            SYS_TANTOU = SYS_TANTOU_BACK


            btnKINOU09.Enabled = True
            lblERRMSG.Text = ""
            If SYS_SUBDSPLAY_TORIKKESHI = "1" Then
                SYS_SUBDSPLAY_TORIKKESHI = ""
            End If
            lblSYORI.Visible = False
            ' The sub-display shows the payment screen (2) when FUTANKIN is positive, and the end
            ' screen (4) otherwise.
            If FUTANKIN > 0 Then
                SYS_SUBDSP_KUBUN = 2    'お預り用のユーザー画面
            Else
                SYS_SUBDSP_KUBUN = 4    '終了用のユーザー画面
            End If
            '次の処理開始のタイマーONの入力
            ' The self payment screens have shown the result, so self mode returns at once.
            If SYS_POS_MODE = "S" Then
                timMODORU.Interval = 500
            ElseIf M_SYSF_TB(19).PARA1 = "" Then    '未設定
                timMODORU.Interval = 20000
            ElseIf M_SYSF_TB(19).PARA1 = "0" Then   '表示しない
                timMODORU.Interval = 500
            Else
                ' The setting is read as seconds, so "5" gives 5000 ms. A non-numeric value makes
                ' CInt throw, which is caught, and the timer is not started.
                timMODORU.Interval = CInt(M_SYSF_TB(19).PARA1) * 1000
            End If
            timMODORU.Enabled = True
            Return True
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "KESSAI_KANRYOU_SYORI", ex.Message)
        End Try
    End Function

End Class
