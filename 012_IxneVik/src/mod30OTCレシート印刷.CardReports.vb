' Builds card, payment-app and receipt text lines and sends them to the printer, and holds the
' field-formatting helpers those lines use. Each slip routine follows the same order: REPORT_CLEAR
' empties the report buffer, REPORT_WRITE adds lines in print order, then the module-level
' PRT_DENKBN is set to "9" and PRINTER_PRINT is called with the copy number. The header and footer
' routines (store name, invoice block, receipt number, POS/staff/time line) only append lines;
' they leave clearing and printing to their caller. Values come from shared module state and the
' M_SYSF_TB settings table. Centering and the right- or left-justified fixed-width fields come
' from REPORT_CENTERING, RightB and the MOJI_/SUJI_ helpers.
Partial Module mod30OTCレシート印刷

    '================================================================================
    'クレジット売上票印刷
    '================================================================================
    Public Sub CREDITCARD_URIAGE_REPORT_PRINT_P400(ByVal strDENKBN As String)
        Try
            ' The buffer must be emptied first, or lines from an earlier slip would print again
            ' above this one.
            Call REPORT_CLEAR()

            Dim strKINGAKU As String = ""
            Dim strTEXT As String = "　　　　クレジットカード売上票"
            REPORT_WRITE(strTEXT, 1)

            strTEXT = "" : REPORT_WRITE(strTEXT)
            strTEXT = "加盟店名　XXXXXXXXXXXXXXXXXXXXXXXX" : REPORT_WRITE(strTEXT, 1)
            strTEXT = "電話番号　XXXXXXXXXXXXXX" : REPORT_WRITE(strTEXT, 1)
            strTEXT = "" : REPORT_WRITE(strTEXT, 1)
            strTEXT = "ｶｰﾄﾞ会社　XXXXXXXXXXXXXXXXXXXXXXXX" : REPORT_WRITE(strTEXT, 1)

            strTEXT = "伝票番号　99999" : REPORT_WRITE(strTEXT, 1)
            strTEXT = "端末番号　99999-999-99999" : REPORT_WRITE(strTEXT, 1)
            strTEXT = "ご利用日　2XXX/01/29 15:32:44" : REPORT_WRITE(strTEXT, 1)
            strTEXT = "ｶｰﾄﾞ番号　XXXXXXXXXXXXXXXXXXXXXXXX" : REPORT_WRITE(strTEXT, 1)

            strTEXT = "IC" : REPORT_WRITE(strTEXT, 1, "R")
            strTEXT = "有効期限　XX/XX" : REPORT_WRITE(strTEXT, 1)

            strTEXT = "取引内容  売上" : REPORT_WRITE(strTEXT, 1)

            ' The payment-method line depends on the shared DRANONOR_METHOD code; any value other
            ' than 10, 61 or 80 prints no method line at all.
            Select Case DRANONOR_METHOD
                Case 10
                    strTEXT = "支払方法  一括" : REPORT_WRITE(strTEXT, 1)
                Case 61
                    strTEXT = "支払方法  分割" : REPORT_WRITE(strTEXT, 1)
                    strTEXT = "分割回数  3" : REPORT_WRITE(strTEXT, 1)
                Case 80
                    strTEXT = "支払方法  リボルビング" : REPORT_WRITE(strTEXT, 1)
            End Select

            strTEXT = "商品区分  0990" : REPORT_WRITE(strTEXT, 1)
            strTEXT = "処理通番  999999" : REPORT_WRITE(strTEXT, 1)
            strTEXT = "承認番号  999999" : REPORT_WRITE(strTEXT, 1)

            strKINGAKU = NUM_FORMAT(DRANONOR_AMOUNT, "###,###,##0")
            strKINGAKU = "12,320"
            ' The label goes on its own line and the amount follows on a separate line written in
            ' "RW" mode.
            strTEXT = "ご利用金額" : REPORT_WRITE(strTEXT, 1)
            REPORT_WRITE(strKINGAKU, 1, "RW")
            ' strDENKBN picks which copy is printed: "1" adds the card-application lines and the
            ' customer-copy banner, "2" adds the card-company copy text, and "3" adds the merchant
            ' copy text. Any other value prints only the common body.
            Select Case strDENKBN
                Case "1"
                    strTEXT = "ARC00 ATC00586 C00" : REPORT_WRITE(strTEXT, 1)
                    strTEXT = "A00000002501" : REPORT_WRITE(strTEXT, 1)
                    strTEXT = "AMERICAN EXPRESS" : REPORT_WRITE(strTEXT, 1)
                    strTEXT = "CARDNET" : REPORT_WRITE(strTEXT, 1)
                    strTEXT = "　　　　■■■お客様控え■■■" : REPORT_WRITE(strTEXT, 1)
                    '■■■お客様控え■■■
                Case "2"

                    ' The signature block and its blank writing lines appear only on copy "2", and
                    ' only when the success result reports that a signature is needed.
                    If DRANONOR_ONSUCCESS_RET.Signature Then
                        strTEXT = "" : REPORT_WRITE(strTEXT, 1, "C")
                        strTEXT = "　ご署名　　SIGNATURE" : REPORT_WRITE(strTEXT, 1)
                        strTEXT = "" : REPORT_WRITE(strTEXT, 1)
                        strTEXT = "" : REPORT_WRITE(strTEXT, 1)
                    End If

                    strTEXT = "" : REPORT_WRITE(strTEXT, 1)

                    strTEXT = Space(14) & "（カード会社控用）" : REPORT_WRITE(strTEXT, 1)
                    strTEXT = Space(14) & "CARD COMPANY　COPY" : REPORT_WRITE(strTEXT, 1)
                Case "3"   '加盟店控
                    strTEXT = "" : REPORT_WRITE(strTEXT, 1)
                    strTEXT = Space(18) & "（加盟店控用）" : REPORT_WRITE(strTEXT, 1)
                    strTEXT = Space(19) & "MERCHANT COPY" : REPORT_WRITE(strTEXT, 1)

            End Select

            PRT_DENKBN = "9"
            ' CInt throws on a non-numeric strDENKBN. The Catch below then reports the error, and
            ' nothing is sent to the printer.
            Call PRINTER_PRINT(PRT_DENKBN, "0", CInt(strDENKBN))

        Catch ex As Exception
            Call ERROR_MESSAGE("", "TSURISEN_REPORT_PRINT", ex.Message)
        End Try
    End Sub

    'スターペイ支払返金請求票印刷
    Public Sub STARPAY_URIAGE_REPORT_PRINT(ByVal strDENKBN As String)
        Try
            Call REPORT_CLEAR()

            Dim strKINGAKU As String
            Dim strTEXT As String
            ' frm36StarPay_KUBUN picks which result object supplies each field: the pay result for
            ' "支払" and the refund result for "返金". Any other value prints only the blank line,
            ' copy label and store name before printing.
            If frm36StarPay_KUBUN = "支払" Then
                strTEXT = STARPAY_PAY_RESULT.TradeType & "　支払票"
                REPORT_WRITE(strTEXT, 1, "W")
            ElseIf frm36StarPay_KUBUN = "返金" Then
                strTEXT = STARPAY_REFUND_RESULT.TradeType & "　返金票"
                REPORT_WRITE(strTEXT, 1, "W")
            End If
            strTEXT = ""
            REPORT_WRITE(strTEXT, 1)

            ' Only copies "1" and "2" get a right-side copy label. The copy number is still passed
            ' to PRINTER_PRINT at the end.
            Select Case strDENKBN
                Case "1"
                    strTEXT = "（お客様控）" : REPORT_WRITE(strTEXT, 1, "R")
                Case "2"
                    strTEXT = "（加盟店控）" : REPORT_WRITE(strTEXT, 1, "R")
            End Select

            ' A long store text is printed under its label on a separate line. A short one is
            ' right-justified into a 24-wide field after the label, so RightB keeps only the last
            ' 24 units of the space-padded text.
            If LenB(STARPAY_SIGNIN_RESULT.ReceiptInfo) > 20 Then
                strTEXT = "加盟店名" : REPORT_WRITE(strTEXT, 1)
                REPORT_WRITE(STARPAY_SIGNIN_RESULT.ReceiptInfo, 1, "R")
            Else
                strTEXT = "加盟店名" & RightB(Space(24) & STARPAY_SIGNIN_RESULT.ReceiptInfo, 24)
                REPORT_WRITE(strTEXT, 1)
            End If
            If frm36StarPay_KUBUN = "支払" Then
                Dim strTradeTime As String = ""
                ' TradeTime is sliced by position as yyyyMMddHHmmss into yyyy/MM/dd HH:mm:ss. A
                ' shorter value gives empty pieces from Mid, so only the separators remain.
                strTradeTime &= Mid(STARPAY_PAY_RESULT.TradeTime, 1, 4) & "/"
                strTradeTime &= Mid(STARPAY_PAY_RESULT.TradeTime, 5, 2) & "/"
                strTradeTime &= Mid(STARPAY_PAY_RESULT.TradeTime, 7, 2) & " "
                strTradeTime &= Mid(STARPAY_PAY_RESULT.TradeTime, 9, 2) & ":"
                strTradeTime &= Mid(STARPAY_PAY_RESULT.TradeTime, 11, 2) & ":"
                strTradeTime &= Mid(STARPAY_PAY_RESULT.TradeTime, 13, 2) & ""
                ' The value is right-justified in a 22-wide field, which is 2 less than the 24
                ' used after the shorter labels.
                strTEXT = "ご利用日時" & RightB(Space(22) & strTradeTime, 22) : REPORT_WRITE(strTEXT, 1)
                strTEXT = "企業ｺｰﾄﾞ" & RightB(Space(24) & STARPAY_SIGNIN_RESULT.EntCode, 24) : REPORT_WRITE(strTEXT, 1)
                strTEXT = "店舗ｺｰﾄﾞ" & RightB(Space(24) & STARPAY_SIGNIN_RESULT.ShopCode, 24) : REPORT_WRITE(strTEXT, 1)
                strTEXT = "端末　　" & RightB(Space(24) & STARPAY_SIGNIN_RESULT.DeviceNo, 24) : REPORT_WRITE(strTEXT, 1)
                strTEXT = "区分　　" & RightB(Space(24) & "支払", 24) : REPORT_WRITE(strTEXT, 1)
                ' A trade number under 24 characters fits beside its label. A longer one moves to
                ' its own line so it is not cut off by the 24-wide RightB field. If OutTradeNo is
                ' Nothing, .Length throws and the Catch reports it.
                If STARPAY_PAY_RESULT.OutTradeNo.Length < 24 Then
                    strTEXT = "取引番号" & RightB(Space(24) & STARPAY_PAY_RESULT.OutTradeNo, 24) : REPORT_WRITE(strTEXT, 1)
                Else
                    strTEXT = "取引番号" : REPORT_WRITE(strTEXT, 1)
                    REPORT_WRITE(STARPAY_PAY_RESULT.OutTradeNo, 1, "R")
                End If
                strTEXT = "ご利用金額"
                REPORT_WRITE(strTEXT, 1)
                ' A blank line separates the label from the large "RW" amount line.
                REPORT_WRITE("", 1)
                strKINGAKU = NUM_FORMAT(STARPAY_PAY_RESULT.OrderAmount, "###,###,##0")
                REPORT_WRITE(strKINGAKU, 1, "RW")
                ' The pay slip ends with TradeNo written in "B" mode with 0 as the second
                ' argument. The refund slip has no such line.
                REPORT_WRITE(STARPAY_PAY_RESULT.TradeNo, 0, "B")
            ElseIf frm36StarPay_KUBUN = "返金" Then
                ' RefundTime is printed as received, with no reformatting, unlike TradeTime in the
                ' pay branch.
                strTEXT = "ご返金日時" & RightB(Space(22) & STARPAY_REFUND_RESULT.RefundTime, 22) : REPORT_WRITE(strTEXT, 1)
                strTEXT = "企業ｺｰﾄﾞ" & RightB(Space(24) & STARPAY_SIGNIN_RESULT.EntCode, 24) : REPORT_WRITE(strTEXT, 1)
                strTEXT = "店舗ｺｰﾄﾞ" & RightB(Space(24) & STARPAY_SIGNIN_RESULT.ShopCode, 24) : REPORT_WRITE(strTEXT, 1)
                strTEXT = "端末　　" & RightB(Space(24) & STARPAY_SIGNIN_RESULT.DeviceNo, 24) : REPORT_WRITE(strTEXT, 1)
                strTEXT = "区分　　" & RightB(Space(24) & "返金", 24) : REPORT_WRITE(strTEXT, 1)
                If STARPAY_REFUND_RESULT.OutTradeNo.Length < 24 Then
                    strTEXT = "取引番号" & RightB(Space(24) & STARPAY_REFUND_RESULT.OutTradeNo, 24) : REPORT_WRITE(strTEXT, 1)
                Else
                    strTEXT = "取引番号" : REPORT_WRITE(strTEXT, 1)
                    REPORT_WRITE(STARPAY_REFUND_RESULT.OutTradeNo, 1, "R")
                End If
                ' The refund slip shows both the original order amount inline and the refunded
                ' amount as a large line below its own label.
                strKINGAKU = NUM_FORMAT(STARPAY_REFUND_RESULT.OrderAmount, "###,###,##0")
                strTEXT = "ご利用金額" & RightB(Space(22) & strKINGAKU, 22) : REPORT_WRITE(strTEXT, 1)

                strTEXT = "ご返金金額"
                REPORT_WRITE(strTEXT, 1)
                REPORT_WRITE("", 1)
                strKINGAKU = NUM_FORMAT(STARPAY_REFUND_RESULT.RefundAmount, "###,###,##0")
                REPORT_WRITE(strKINGAKU, 1, "RW")
            End If
            PRT_DENKBN = "9"
            Call PRINTER_PRINT(PRT_DENKBN, "0", CInt(strDENKBN))
        Catch ex As Exception
            Call ERROR_MESSAGE("", "STARPAY_URIAGE_REPORT_PRINT", ex.Message)
        End Try
    End Sub


    '================================================================================
    '店名印字
    '================================================================================
    Public Sub REPORT_TENMEI()
        Dim strTEXT As String

        strTEXT = SYS_TENPONAME
        ' CInt throws if SYS_TENPOCODE is not numeric, and this routine has no handler, so the
        ' exception reaches the caller. A code of 0 prints the name alone.
        If CInt(SYS_TENPOCODE) <> 0 Then
            strTEXT = SYS_TENPOCODE & " " & SYS_TENPONAME
        End If

        REPORT_WRITE(strTEXT, 1)
    End Sub

    '================================================================================
    '店名印字
    '================================================================================
    Public Sub REPORT_TENMEI_AND_ADDR()

        Dim strTEXT As String = ""

        '事業者印字
        If M_SYSF_TB(72).PARA4 <> "1" Then
            'センタリング処理を追加
            If Not M_SYSF_TB(74).PARA2 = "0" Then
                strTEXT = REPORT_CENTERING(M_SYSF_TB(2).PARA1, "WM")
                REPORT_WRITE(strTEXT, 1, "WM")
            End If
        End If

        REPORT_WRITE("", 1)

        ' VB's And evaluates every operand, so URIAGE_MAIN_TRI(0) is read even when the first two
        ' tests fail. The whole invoice and extra-line block is skipped unless all three tests
        ' pass.
        If URIAGE_MAIN.FLAG2 = "0" And URIAGE_MAIN.DELNO = 0 And Not URIAGE_MAIN_TRI(0).CODE = 3 Then '返品時は書かない

            '適格請求書（インボイス対応）
            If M_SYSF_TB(2).PARA2 <> "" Then
                strTEXT = REPORT_CENTERING(M_SYSF_TB(2).PARA2, "")
                REPORT_WRITE(strTEXT)
            End If

            If M_SYSF_TB(2).PARA3 <> "" Then
                strTEXT = REPORT_CENTERING(M_SYSF_TB(2).PARA3, "")
                REPORT_WRITE(strTEXT)
            End If

            If M_SYSF_TB(2).PARA4 <> "" Then
                strTEXT = REPORT_CENTERING(M_SYSF_TB(2).PARA4, "")
                REPORT_WRITE(strTEXT)
            End If

            ' Both registration lines depend on PARA2 being set. PARA1 is printed even if empty,
            ' in "s" mode, and the number line uses "S" mode.
            If M_SYSF_TB(26).PARA2 <> "" Then '＞適格請求書番号(発行事業者 登録番号)制度対応マスタ
                '適格請求書　適格請求書発行事業者の登録番号　T+数字１３桁
                strTEXT = "適格請求書　" & M_SYSF_TB(26).PARA1
                REPORT_WRITE(strTEXT, 0, "s")
                '発行事業者　登録番号：T+数字１３桁
                strTEXT = "発行事業者　登録番号：" & M_SYSF_TB(26).PARA2
                REPORT_WRITE(strTEXT, 0, "S")
            End If

            ' iniLINE records whether any of the four optional lines printed, so a single trailing
            ' blank line is added only in that case.
            Dim iniLINE As Integer = 0
            If M_SYSF_TB(123).PARA1 <> "" Then
                REPORT_WRITE(M_SYSF_TB(123).PARA1)
                iniLINE = 1
            End If
            If M_SYSF_TB(123).PARA2 <> "" Then
                REPORT_WRITE(M_SYSF_TB(123).PARA2)
                iniLINE = 1
            End If
            If M_SYSF_TB(123).PARA3 <> "" Then
                REPORT_WRITE(M_SYSF_TB(123).PARA3)
                iniLINE = 1
            End If
            If M_SYSF_TB(123).PARA4 <> "" Then
                REPORT_WRITE(M_SYSF_TB(123).PARA4)
                iniLINE = 1
            End If

            If iniLINE = 1 Then REPORT_WRITE("")

        End If

    End Sub


    '================================================================================
    'センタリング
    '================================================================================
    Public Function REPORT_CENTERING(ByVal strTEXT As String, ByVal strMODE As String) As String
        ' Centering happens only when M_SYSF_TB(74).PARA4 is "1"; otherwise the text comes back
        ' unchanged.
        If Not M_SYSF_TB(74).PARA4 = "1" Then
            Return strTEXT
        End If

        Dim strRET As String
        Dim iniKETA As Integer = 0
        ' The field width depends on the mode: "WM" uses the narrower set, and any other mode uses
        ' the wider one. Both are keyed on M_SYSF_TB(70).PARA3. An unlisted value leaves the width
        ' at 0, which never exceeds the text length, so the text is returned as is.
        Select Case strMODE
            Case "WM"
                Select Case M_SYSF_TB(70).PARA3
                    Case "48" : iniKETA = 27
                    Case "58" : iniKETA = 28
                    Case "80" : iniKETA = 36
                End Select
            Case Else
                Select Case M_SYSF_TB(70).PARA3
                    Case "48" : iniKETA = 32
                    Case "58" : iniKETA = 36
                    Case "80" : iniKETA = 48
                End Select
        End Select
        Dim iniMOJI As Integer = LenB(strTEXT)
        ' Example: width 32 and a length of 10 gives 31 > 10, so (32-10)\2 = 11 leading spaces are
        ' added. Text that is one short of the width or longer gets no padding.
        If iniKETA - 1 > iniMOJI Then
            strRET = Space((iniKETA - iniMOJI) \ 2) & strTEXT
        Else
            strRET = strTEXT
        End If

        Return strRET
    End Function

    '================================================================================
    'レシートNO印字
    '================================================================================
    Public Sub REPORT_RECEIPT(Optional ByVal RESNO As Short = 0, Optional ByVal KUBUN As Integer = 1)
        Dim strTEXT As String

        If SYS_TENKEN_PRINT = 0 Then
            ' A receipt number of 0 prints nothing. Nothing prints either while SYS_TENKEN_PRINT
            ' is nonzero.
            If Not RESNO = 0 Then

                ' The "S" plus sub-POS prefix is added only for the SQL Server database type with
                ' a sub-POS number other than "" or "0". Format pads the number to four digits, so
                ' 7 becomes "0007", and the result is right-justified to 32.
                If SYS_DBM_TYPE = SYS_DBM_SQLServer And SYS_SUBPOS_NO <> "" And SYS_SUBPOS_NO <> "0" Then
                    strTEXT = SP00 & Space(5) & MOJI_HAN_HENSYU(("S" & SYS_SUBPOS_NO & "  ﾚｼｰﾄNo " & Format(RESNO, "0000")), 32, "R")
                    REPORT_WRITE(strTEXT, KUBUN)
                Else
                    strTEXT = SP00 & Space(5) & MOJI_HAN_HENSYU(("ﾚｼｰﾄNo " & Format(RESNO, "0000")), 32, "R")

                    REPORT_WRITE(strTEXT, KUBUN)
                End If

            End If

        End If
    End Sub

    '================================================================================
    'レシートフッダー項目印字
    '================================================================================
    Public Sub REPORT_FOOTER(Optional ByVal KUBUN As Integer = 1)
        Dim strTEXT As String = ""

        If SYS_TENKEN_PRINT = 0 Then
            strTEXT = ""
            ' The footer line is built from the POS number, a space, the staff name, SP00, and the
            ' current time as yy/MM/dd HH:mm. A "_" line is then written after it.
            strTEXT = strTEXT & NUM_FORMAT(CStr(SYS_POS_NO), "0", "") & Space(1)
            ' The name is widened and padded with wide spaces before Left, so it always takes
            ' exactly 8 characters, and a longer name is cut to 8.
            strTEXT = strTEXT & Left(StrConv(SYS_TANTOU.D0020, VbStrConv.Wide, 0) & StrConv(Space(9), VbStrConv.Wide, 0), 8)
            strTEXT = strTEXT & SP00 & Format(Now, "yy/MM/dd HH:mm")
            REPORT_WRITE(strTEXT, KUBUN)
            REPORT_WRITE("_", KUBUN)
        End If
    End Sub

    '================================================================================
    '全角変換（左寄せ時スペース埋）
    '================================================================================
    Public Function MOJI_ZEN_HENSYU(ByRef strMOJI As String, ByRef iniKETA As Integer, Optional ByRef strRIGHT As String = "") As String
        If strRIGHT = "R" Then
            ' Padding is added before StrConv, so the spaces are widened too. "R" keeps the last
            ' iniKETA characters, which right-justifies the text and cuts a long one from the
            ' left; any other value left-justifies it and cuts from the right.
            MOJI_ZEN_HENSYU = Right(StrConv(Space(iniKETA) & strMOJI, VbStrConv.Wide, 0), iniKETA)
        Else
            MOJI_ZEN_HENSYU = Left(StrConv(strMOJI & Space(iniKETA), VbStrConv.Wide, 0), iniKETA)
        End If
    End Function

    '================================================================================
    '半角変換（左寄せ時スペース埋）
    '================================================================================
    Public Function MOJI_HAN_HENSYU(ByRef strMOJI As String, ByRef iniKETA As Integer, Optional ByRef strRIGHT As String = "") As String

        If strRIGHT = "R" Then
            ' Example: "ﾚｼｰﾄNo 0007" with width 32 and "R" becomes 21 spaces followed by the 11
            ' characters. Without "R" the text is padded on the right instead, and text longer
            ' than the width loses its tail.
            MOJI_HAN_HENSYU = Right(Space(iniKETA) & strMOJI, iniKETA)
        Else
            MOJI_HAN_HENSYU = Left(strMOJI & Space(iniKETA), iniKETA)
        End If

    End Function

    '================================================================================
    '数字変換
    '================================================================================
    Public Function SUJI_HENSYU(ByRef Suji As Integer, ByRef Keta As Short) As String
        ' The NUM_FORMAT result is right-justified into Keta characters. If it is longer than
        ' Keta, its leading characters are dropped.
        SUJI_HENSYU = Right(Space(Keta) & NUM_FORMAT(CStr(Suji), "#,###,###,##0", ""), Keta)
    End Function

End Module
