' Builds and prints three kinds of receipt-printer output: a provisional-payment settlement slip,
' a sheet of system and terminal settings, and one copy of a credit card sales slip. Each routine
' first empties the shared report buffer with REPORT_CLEAR, appends lines through REPORT_WRITE,
' sets the shared PRT_DENKBN and hands the buffer to PRINTER_PRINT as its last step. Content comes
' from shared module state such as URIAGE_MAIN, M_RIYU, the PRT_NYUSYUKIN_ values, the M_SYSF_TB
' and D_CTRL_TB tables and the DRANONOR_ card results. Exceptions go to ERROR_MESSAGE and are not
' rethrown, so a failure before PRINTER_PRINT prints nothing.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Drawing.Printing

Partial Module mod30OTCレシート印刷

    '  途中精算レポート印刷処理
    Public Sub MAEGARI_SEISAN_REPORT_PRINT()


        Dim strPRINT_DATA As String


        Try

            ' Clearing comes first so that lines left from an earlier report are not printed with
            ' this one.
            REPORT_CLEAR()

            '取消 併売モード
            If URIAGE_MAIN.DELNO <> 0 Then
                ' Only one banner prints, checked in order: a non-zero DELNO wins over a non-empty
                ' HENNO, which wins over FLAG2 = "1".
                Call REPORT_WRITE(DELETE_MOJI, 1, "W", 0)        '-----（取消）-----
                Call REPORT_WRITE("", 1, "", 0)
                '返品モード
            ElseIf URIAGE_MAIN.HENNO <> "" Then
                Call REPORT_WRITE(IKKATU_MOJI, 1, "W", 0)
                Call REPORT_WRITE("", 1, "", 0)
            ElseIf URIAGE_MAIN.FLAG2 = "1" Then
                Call REPORT_WRITE(HENPIN_MOJI, 1, "W", 0)        '-----（返品）-----
                Call REPORT_WRITE("", 1, "", 0)
            End If

            Call REPORT_WRITE("仮払金精算", 1, "W", 0)
            Call REPORT_WRITE("", 0, "", 0)
            '取消/併売
            If URIAGE_MAIN.DELNO <> 0 Then
                ' The "0000" format pads the receipt number to four digits, so a DELNO of 12
                ' prints as 0012.
                Call REPORT_WRITE("取消元ﾚｼｰﾄNo  " & VB.Format(URIAGE_MAIN.DELNO, "0000").ToString, 1, "", 0)
                Call REPORT_WRITE("", 0, "", 0)
            End If

            Call REPORT_TENMEI()

            Call REPORT_WRITE("", 0, "", 0)

            Call REPORT_WRITE(KUGIRI_LINE, 1, "U", 0)

            ' The label starts with PRT_NYUSYUKIN_RIYU2, and the wrapped M_RIYU.D0030 text is
            ' appended to this same first line.
            strPRINT_DATA = "計上科目：" & PRT_NYUSYUKIN_RIYU2


            ' The text is split by its LenB result: above 44 it goes on three lines, above 22 on
            ' two, otherwise on one. Each later piece starts after the character length of the
            ' pieces already taken, so Mid resumes where LeftB stopped. Continuation lines are
            ' indented with ten spaces.
            If LenB(M_RIYU.D0030) > 22 * 2 Then
                Dim WKKOTEBAN1 As String
                Dim WKKOTEBAN2 As String
                Dim WKKOTEBAN3 As String
                WKKOTEBAN1 = LeftB(M_RIYU.D0030, 22)
                WKKOTEBAN2 = LeftB(Mid(M_RIYU.D0030, WKKOTEBAN1.Length + 1), 22)
                ' The third piece is all that is left after the first two, so a long value is not
                ' cut off but can run past the width of the first two lines.
                WKKOTEBAN3 = Mid(M_RIYU.D0030, (WKKOTEBAN1 + WKKOTEBAN2).Length + 1)
                strPRINT_DATA = strPRINT_DATA & WKKOTEBAN1
                Call REPORT_WRITE(strPRINT_DATA, 1, "", 0)
                strPRINT_DATA = Space(10) & WKKOTEBAN2
                Call REPORT_WRITE(strPRINT_DATA, 1, "", 0)
                strPRINT_DATA = Space(10) & WKKOTEBAN3
            ElseIf LenB(M_RIYU.D0030) > 22 Then
                Dim WKKOTEBAN1 As String
                Dim WKKOTEBAN2 As String
                WKKOTEBAN1 = LeftB(M_RIYU.D0030, 22)
                WKKOTEBAN2 = Mid(M_RIYU.D0030, WKKOTEBAN1.Length + 1)
                strPRINT_DATA = strPRINT_DATA & WKKOTEBAN1
                Call REPORT_WRITE(strPRINT_DATA, 1, "", 0)
                strPRINT_DATA = Space(10) & WKKOTEBAN2
            Else
                strPRINT_DATA = strPRINT_DATA & M_RIYU.D0030
            End If
            ' Every branch leaves its last (or only) line in strPRINT_DATA, and this single call
            ' prints it.
            Call REPORT_WRITE(strPRINT_DATA, 1, "", 0)

            strPRINT_DATA = "摘　　要："

            ' Wraps the remarks text with the same three-way split and ten-space indent used for
            ' the account line above.
            If LenB(PRT_NYUSYUKIN_RMSG2) > 22 * 2 Then
                Dim WKKOTEBAN1 As String
                Dim WKKOTEBAN2 As String
                Dim WKKOTEBAN3 As String
                WKKOTEBAN1 = LeftB(PRT_NYUSYUKIN_RMSG2, 22)
                WKKOTEBAN2 = LeftB(Mid(PRT_NYUSYUKIN_RMSG2, WKKOTEBAN1.Length + 1), 22)
                WKKOTEBAN3 = Mid(PRT_NYUSYUKIN_RMSG2, (WKKOTEBAN1 + WKKOTEBAN2).Length + 1)
                strPRINT_DATA = strPRINT_DATA & WKKOTEBAN1
                Call REPORT_WRITE(strPRINT_DATA, 1, "", 0)
                strPRINT_DATA = Space(10) & WKKOTEBAN2
                Call REPORT_WRITE(strPRINT_DATA, 1, "", 0)
                strPRINT_DATA = Space(10) & WKKOTEBAN3
            ElseIf LenB(PRT_NYUSYUKIN_RMSG2) > 22 Then
                Dim WKKOTEBAN1 As String
                Dim WKKOTEBAN2 As String
                WKKOTEBAN1 = LeftB(PRT_NYUSYUKIN_RMSG2, 22)
                WKKOTEBAN2 = Mid(PRT_NYUSYUKIN_RMSG2, WKKOTEBAN1.Length + 1)
                strPRINT_DATA = strPRINT_DATA & WKKOTEBAN1
                Call REPORT_WRITE(strPRINT_DATA, 1, "", 0)
                strPRINT_DATA = Space(10) & WKKOTEBAN2
            Else
                strPRINT_DATA = strPRINT_DATA & PRT_NYUSYUKIN_RMSG2
            End If

            Call REPORT_WRITE(strPRINT_DATA, 1, "", 0)

            ' The "C" format uses the current culture's currency format.
            strPRINT_DATA = "仮払金額：" & PRT_NYUSYUKIN_KEI.ToString("C")
            Call REPORT_WRITE(strPRINT_DATA, 1, "", 0)
            '精算額
            strPRINT_DATA = "精算金額：" & SP00 & Space(11) & NUM_FORMAT(PRT_NYUSYUKIN_SEISAN, "###,###,##0", "\")
            Call REPORT_WRITE(strPRINT_DATA, 2, "", 0)

            strPRINT_DATA = "精算金額："

            Call REPORT_WRITE(strPRINT_DATA, 0, "H", 0)

            strPRINT_DATA = NUM_FORMAT(PRT_NYUSYUKIN_SEISAN, "###,###,##0", "\")

            Call REPORT_WRITE(strPRINT_DATA, 0, "RW", 0)
            Call REPORT_WRITE(KUGIRI_LINE, 1, "U", 0)
            ''　レシートＮｏ（本部にある場合は取得が必要）
            If URIAGE_MAIN.RESNO = 0 Then
                URIAGE_MAIN.RESNO = GET_RECEIPT_NO(1, False)
            End If
            ' SYS_RESNO is kept equal to the number printed on this slip.
            SYS_RESNO = URIAGE_MAIN.RESNO
            Call REPORT_RECEIPT(URIAGE_MAIN.RESNO, 1)
            Call REPORT_FOOTER(1)
            ' PRT_DENKBN must be set before PRINTER_PRINT. This report uses "7" and the other two
            ' use "9".
            PRT_DENKBN = "7"
            Call PRINTER_PRINT(PRT_DENKBN, "0", 0)

        Catch ex As Exception
            ERROR_MESSAGE("", "TSURISEN_REPORT_PRINT", ex.Message)
        End Try

    End Sub


    Public Sub KIHON_JYOUHOU_PRINT()

        Try
            Dim strPRINT_DATA As String
            ' Settings are read by fixed index from M_SYSF_TB: entry 1 holds the store code, 2 the
            ' store name and 54 the parent register number.
            Dim strSt As String = M_SYSF_TB(1).PARA1
            Dim strBatsu As String = M_SYSF_TB(2).PARA1
            Dim strORnum As String = M_SYSF_TB(53).PARA1
            Dim SyainNo As Short = SYS_POS_NO
            Dim strIPadr As String = SYS_MY_IPADDRESS
            Dim strKeitai As String
            ' CShort throws if entry 54 is not numeric, and the Catch below then stops the whole
            ' report. A register whose number equals that entry is labelled parent, and any other
            ' is labelled child.
            If SyainNo = CShort(M_SYSF_TB(54).PARA1) Then
                strKeitai = "【親レジ】"
            Else
                strKeitai = "【子レジ】"
            End If
            Dim strPCname As String = My.Computer.Name

            REPORT_CLEAR()

            strPRINT_DATA = "システム基本設定"
            Call REPORT_WRITE(strPRINT_DATA, 1, "2", 0)
            strPRINT_DATA = "店舗情報"
            Call REPORT_WRITE(strPRINT_DATA, 1, "", 0)
            strPRINT_DATA = "　店舗コード　：" & strSt
            Call REPORT_WRITE(strPRINT_DATA, 1, "", 0)
            strPRINT_DATA = "　店舗名称　　：" & strBatsu
            Call REPORT_WRITE(strPRINT_DATA, 1, "", 0)
            Call REPORT_WRITE("", 1, "", 0)
            strPRINT_DATA = "端末情報"
            Call REPORT_WRITE(strPRINT_DATA, 1, "", 0)
            strPRINT_DATA = "　レジNo. 　　：" & SyainNo & "  " & strKeitai
            Call REPORT_WRITE(strPRINT_DATA, 1, "", 0)
            strPRINT_DATA = "　ｺﾝﾋﾟｭｰﾀ名 　：" & strPCname
            Call REPORT_WRITE(strPRINT_DATA, 1, "", 0)
            strPRINT_DATA = "　IPアドレス　：" & strIPadr
            Call REPORT_WRITE(strPRINT_DATA, 1, "", 0)
            Call REPORT_WRITE("", 1, "", 0)

            ' Only a child register prints the parent section, which shows the address held in
            ' SYS_DBMGR_ADDR.
            If strKeitai = "【子レジ】" Then
                strPRINT_DATA = "親レジ情報"
                Call REPORT_WRITE(strPRINT_DATA, 1, "", 0)
                strPRINT_DATA = "　IPアドレス　：" & SYS_DBMGR_ADDR
                Call REPORT_WRITE(strPRINT_DATA, 1, "", 0)
                Call REPORT_WRITE("", 1, "", 0)
            End If

            ' The peripheral section appears only if setting 76 or setting 63 is not "0". Inside
            ' it, each device line depends on its own D_CTRL_TB entry.
            If M_SYSF_TB(76).PARA1 <> "0" Or M_SYSF_TB(63).PARA1 <> "0" Then
                strPRINT_DATA = "周辺機器接続情報"
                Call REPORT_WRITE(strPRINT_DATA, 1, "", 0)
                If D_CTRL_TB(102).D0040 = 1 Then
                    strPRINT_DATA = "　ｶｽﾀﾏﾃﾞｨｽﾌﾟﾚｲ：有"
                    Call REPORT_WRITE(strPRINT_DATA, 1, "", 0)
                End If
                ' A value of 1 prints one changer type and 2 prints the other. Any other value
                ' prints no changer line.
                If D_CTRL_TB(103).D0040 = 1 Then
                    strPRINT_DATA = "　釣銭機　　　：RAD+RT"
                    Call REPORT_WRITE(strPRINT_DATA, 1, "", 0)
                ElseIf D_CTRL_TB(103).D0040 = 2 Then
                    strPRINT_DATA = "　釣銭機　　　：RT単体"
                    Call REPORT_WRITE(strPRINT_DATA, 1, "", 0)
                End If
                If D_CTRL_TB(101).D0040 = 1 Then
                    strPRINT_DATA = "　INFOX端末   ：有"
                    Call REPORT_WRITE(strPRINT_DATA, 1, "", 0)
                End If
                Call REPORT_WRITE("", 1, "", 0)
            End If

            strPRINT_DATA = "PG Ver. " & SYS_AP_VERSION
            Call REPORT_WRITE(strPRINT_DATA, 1, "", 0)

            ' Unlike the settlement slip, this sheet always takes a fresh receipt number.
            SYS_RESNO = GET_RECEIPT_NO(1, False)
            Call REPORT_RECEIPT(SYS_RESNO, 1)
            Call REPORT_FOOTER(1)
            PRT_DENKBN = "9"
            Call PRINTER_PRINT(PRT_DENKBN, "0", 0)

        Catch ex As Exception
            ERROR_MESSAGE("", "KIHON_JYOUHOU_PRINT", ex.Message)
        End Try

    End Sub


    '   CreditCard 追加
    Public Sub CREDITCARD_URIAGE_REPORT_PRINT(ByVal strDENKBN As String)

        Try
            REPORT_CLEAR()

            Call REPORT_WRITE("クレジットカード売上票", 1, "", 0)
            Call REPORT_WRITE("CREDIT CARD SALES SLIP", 1, "", 0)

            ' strDENKBN "1", "2" or "3" picks the copy title. Any other value prints no title, but
            ' the rest of the slip is still built and printed.
            Select Case strDENKBN
                Case "1" '（顧客控え）
                    Call REPORT_WRITE("（お客様控用）", 1, "", 0)
                    Call REPORT_WRITE("CUSTOMER COPY", 1, "", 0)
                Case "2" '（カード会社控え）
                    Call REPORT_WRITE("（カード会社控用）", 1, "", 0)
                    Call REPORT_WRITE("CARD COMPANY　COPY", 1, "", 0)
                Case "3" '（加盟店控え）
                    Call REPORT_WRITE("（加盟店控用）", 1, "", 0)
                    Call REPORT_WRITE("MERCHANT COPY", 1, "", 0)
            End Select

            Call REPORT_WRITE("", 0, "", 0)
            Call REPORT_WRITE("加盟店名 MERCHANT", 1, "", 0)
            Call REPORT_WRITE(DRANONOR_ONSUCCESS_RET.Merchant, 1, "", 0)
            Call REPORT_WRITE("TEL " & DRANONOR_ONSUCCESS_RET.MerchantTel, 1, "", 0)

            Dim CasherName As String
            ' The name is converted to full-width, nine full-width spaces are put in front, and
            ' the rightmost nine characters are kept. A two-character name therefore gets seven
            ' leading spaces, and a name longer than nine characters loses its leading characters.
            CasherName = VB.Right((StrConv(Space(9), vbWide)) _
                                  & StrConv(SYS_TANTOU.D0020, vbWide), 9)
            Call REPORT_WRITE("担当者名 CLERK" & CasherName, 1, "", 0)
            Call REPORT_WRITE("", 1, "", 0)

            ' Right(…, 10) after only five spaces means short brands are not fully padded: "VISA"
            ' becomes "     VISA", nine characters.
            Call REPORT_WRITE("ｶｰﾄﾞ会社 " & _
                              "CARD CAMPANY " & VB.Right("     " & _
                               DRANONOR_ONSUCCESS_RET.CardBrand, 10) _
                              , 1, "", 0)
            Call REPORT_WRITE("ﾚｼｰﾄ番号 SLIP NO  " & DRANONOR_ONSUCCESS_RET.ReceiptNum, 1, "", 0)
            Call REPORT_WRITE("端末番号 TERM NO            " & DRANONOR_ONSUCCESS_RET.TermCode, 1, "", 0)
            ' Only the first 16 characters of RegistDate are printed.
            Call REPORT_WRITE("ご利用日 DATE   " & Left(DRANONOR_ONSUCCESS_RET.RegistDate, 16), 1, "", 0)
            Call REPORT_WRITE("会員番号 ACCT NO", 1, "", 0)
            Call REPORT_WRITE("            " & DRANONOR_ONSUCCESS_RET.Card, 1, "", 0)
            ' The first two characters and the next two are joined with a slash, so "2512" prints
            ' as 25/12.
            Call REPORT_WRITE("有効期限 EP.DATE           " & Mid(DRANONOR_ONSUCCESS_RET.Expire, 1, 2) & "/" & Mid(DRANONOR_ONSUCCESS_RET.Expire, 3, 2) _
                              , 1, "", 0)
            Call REPORT_WRITE("取引内容 TRAN TYPE          " & DRANONOR_JOB, 1, "", 0)
            ' A DRANONOR_METHOD other than 10, 61 or 80 prints no payment line.
            Select Case DRANONOR_METHOD
                Case 10
                    Call REPORT_WRITE("支払方法 PMT COND           一括", 1, "", 0)
                Case 61
                    Call REPORT_WRITE("支払方法 PMT COND           分割", 1, "", 0)

                    ' The count is right-aligned in four characters, so 3 prints as three spaces
                    ' followed by 3.
                    Call REPORT_WRITE("分割回数 INSTALLMENTS       " & _
                                      VB.Right("    " & DRANONOR_PTIMES, 4) _
                                      , 1, "", 0)
                Case 80
                    Call REPORT_WRITE("支払方法 PMT COND   リボルビング", 1, "", 0)
            End Select

            Call REPORT_WRITE("承認番号 APP CODE        " & DRANONOR_ONSUCCESS_RET.RefApproved, 1, "", 0)
            ' The AID is right-aligned in a 28-character field.
            Call REPORT_WRITE("AID" & VB.Right((Space(28)) & DRANONOR_ONSUCCESS_RET.AID, 28), 1, "", 0)

            Call REPORT_WRITE("", 1, "", 0)
            ' The amount is passed to NUM_FORMAT as a string, using the same mask as the
            ' settlement slip.
            Dim am As String = NUM_FORMAT(CStr(DRANONOR_AMOUNT), "###,###,##0", "\")
            Call REPORT_WRITE("ご利用金額 AMOUNT    " & am, 1, "", 0)

            Select Case strDENKBN
                Case "1" '（顧客控え）
                    Call REPORT_WRITE("", 1, "", 0)

                    Call REPORT_WRITE(Space(18) & "（お客様控用）", 1, "", 0)
                    Call REPORT_WRITE(Space(19) & "CUSTOMER COPY", 1, "", 0)
                Case "2" '（カード会社控え）
                    ' The signature area is printed only on the card company copy, and only when
                    ' the result's Signature flag is True.
                    If DRANONOR_ONSUCCESS_RET.Signature = True Then
                        Call REPORT_WRITE("", 1, "C", 0)
                        Call REPORT_WRITE("　ご署名　　SIGNATURE", 1, "", 0)
                        Call REPORT_WRITE("", 1, "", 0)
                        Call REPORT_WRITE("", 1, "", 0)
                    End If
                    Call REPORT_WRITE("", 1, "", 0)
                    Call REPORT_WRITE(Space(14) & "（カード会社控用）", 1, "", 0)
                    Call REPORT_WRITE(Space(14) & "CARD COMPANY　COPY", 1, "", 0)
                Case "3" '（加盟店控え）
                    Call REPORT_WRITE("", 1, "", 0)
                    Call REPORT_WRITE(Space(18) & "（加盟店控用）", 1, "", 0)
                    Call REPORT_WRITE(Space(19) & "MERCHANT COPY", 1, "", 0)

            End Select

            PRT_DENKBN = "9"
            ' Unlike the other reports, this one passes the copy code as the last argument. No
            ' receipt number or footer is added before printing.
            Call PRINTER_PRINT(PRT_DENKBN, "0", strDENKBN)

        Catch ex As Exception
            ERROR_MESSAGE("", "TSURISEN_REPORT_PRINT", ex.Message)
        End Try

    End Sub

End Module
