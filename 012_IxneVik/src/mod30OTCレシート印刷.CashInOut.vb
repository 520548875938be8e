' Prints two kinds of till slips: a receipt for a payment taken, and a slip for cash paid in or
' out of the register. Both routines follow the same order. They clear the report buffer with
' REPORT_CLEAR, append text lines through REPORT_WRITE, and attach a receipt number with
' REPORT_RECEIPT. They then set PRT_DENKBN and hand the buffer to PRINTER_PRINT. All content comes
' from module-level state such as RYOSYU_*, PRT_NYUSYUKIN_*, URIAGE_MAIN and the M_SYSF_TB
' settings table, so callers must fill that state before calling.
Imports System.Net.Http
Imports System.Web
Partial Module mod30OTCレシート印刷

    '-------------------------------------------------------------------------------
    '   機能：領収書印刷（日計）
    '  引数：なし
    ' 戻値：なし
    '-------------------------------------------------------------------------------
    Public Sub RYOUSYU_PRINT()
        Dim DT, TX, TX1, TX2 As String

        ' The receipt number is taken before the buffer is cleared and is printed later in the
        ' number line.
        RYOSYU_NO = GET_RECEIPT_NO(2, False)
        Call REPORT_CLEAR()

        '２ヶ所以上に出る場合釣銭・領収書Noのシーケンスがずれるので増やす
        If M_SYSF_TB(72).PARA2 = "1" _
        AndAlso M_SYSF_TB(72).PARA2 = "1" Then
            Call REPORT_WRITE("", 0, "L", 0)
        End If
        ' This number, not RYOSYU_NO, is what REPORT_RECEIPT receives at the end.
        SYS_RESNO = GET_RECEIPT_NO(1, False)

        'ID
        Call REPORT_WRITE("", 1, "", 0)

        '間隔 2019.4 INSERTED START
        TX = SP21 & "　　 領　収　書"
        Call REPORT_WRITE(TX, 1, "W", 0)
        '間隔 2019.4 INSERTED END

        Call REPORT_WRITE("", 1, "", 0)

        '相手先
        '2017/10 INSERTED START
        If RYOSYU_ATE = "" Then
            ' With no recipient, a blank space followed by 様 is printed so the name can be written
            ' in by hand.
            Call REPORT_WRITE(SP21 & "　　　　　　　　　　　　　　　様", 1, "", 0)
        Else
            '２行にわける
            If LenB(RYOSYU_ATE) < 29 Then
                '１行でおさまる
                Call REPORT_WRITE(SP21 & MidB(RYOSYU_ATE & Space(28), 1, 28) & "　様", 1, "", 0)
            Else
                '２行にぶんわけ
                Call REPORT_WRITE(SP21 & MidB(RYOSYU_ATE, 1, 28), 1, "", 0)
                ' Names with a LenB of 29 or more are split across two lines. The first line holds
                ' MidB positions 1–28; the second holds 29–56, padded so 様 follows a 28-wide
                ' field. For example, a LenB of 40 puts 1–28 on the first line and 29–40 plus
                ' padding on the second. Anything past 56 is not printed.
                Call REPORT_WRITE(SP21 & MidB(RYOSYU_ATE & Space(28), 29, 28) & "　様", 1, "", 0)
            End If
        End If
        '2017/10 INSERTED END

        'ヘッダー
        Call REPORT_WRITE(SP00 & KUGIRI_LINE, 1, "", 0)

        'ヘッダー
        Call REPORT_WRITE("", 1, "", 0)

        '領収金額
        Call REPORT_WRITE(SP21 & "領収額", 1, "", 0)
        ' The amount is formatted with NUM_FORMAT and then converted to full-width characters; a
        ' trailing "-" is appended on the next line.
        TX = SP21 & StrConv(NUM_FORMAT(RYOSYU_KIN, "##,###,##0", "\"), vbWide)
        Call REPORT_WRITE(TX & "-", 1, "W", 0)

        '区切り線
        Call REPORT_WRITE(SP21 & KUGIRI_LINE, 1, "", 0)

        '消費税
        If RYOSYU_TAX > 0 Then
            Call REPORT_WRITE(SP21 & "　　（　内消費税　" & NUM_FORMAT(RYOSYU_TAX, "#,###,##0", "\") & "　）", 1, "", 0)
        Else
            Call REPORT_WRITE(SP21 & "　　（　内消費税　           　　）", 1, "", 0)
            ' Zero or negative tax is forced to 0 here, which the revenue-stamp test below depends
            ' on.
            RYOSYU_TAX = 0
        End If

        '非課税
        If Not RYOSYU_TAXMSG = "" Then
            Call REPORT_WRITE(RYOSYU_TAXMSG, 1, "S", 0)
        End If

        'ヘッダー
        Call REPORT_WRITE("", 1, "", 0)

        '但書き （25行分）
        If RYOSYU_TADASHI = "" Then
            ' With no proviso text, an underscored blank is printed instead.
            Call REPORT_WRITE(SP21 & "　但し、＿＿＿＿＿＿＿＿＿＿＿＿", 1, "", 0)
        Else
            ' A proviso whose LenB is under 25 fits on one line; longer text prints its first 24
            ' MidB positions on this line.
            If LenB(RYOSYU_TADASHI) < 25 Then
                Call REPORT_WRITE(SP21 & "　但し、" & RYOSYU_TADASHI, 1, "", 0)
            Else
                Call REPORT_WRITE(SP21 & "　但し、" & MidB(RYOSYU_TADASHI, 1, 24), 1, "", 0)
                Call REPORT_WRITE(SP21 & "　" & MidB(RYOSYU_TADASHI, 25, 0), 1, "", 0)
            End If
        End If
        '文言
        Call REPORT_WRITE(SP21 & "　として上記正に領収致しました。", 1, "", 0)

        'ヘッダー
        Call REPORT_WRITE("", 1, "", 0)

        'レシート印刷
        DT = SP21 & "領収日　" & RYOSYU_DATE & ""
        ' The receipt number is zero-padded to four digits, so 7 becomes "0007".
        TX = SP21 & "領収書番号　" & Format(RYOSYU_NO, "0000") & "　　　"

        TX1 = SP21 & "　　　　　　　　　　　"
        TX2 = SP21 & "　　　　　　　　　　　"

        '2017/10 INSERTED START
        If M_SYSF_TB(97).PARA1 = "0" _
        Or M_SYSF_TB(97).PARA1 = "1" And RYOSYU_KIN - RYOSYU_TAX >= CInt(M_SYSF_TB(98).PARA1) Then
            ' The four box pieces are appended to the date, number and two padding lines so they
            ' stack as one box.
            DT = DT & "┌───┐"
            TX = TX & "│  印  │"
            TX1 = TX1 & "│  紙  │"
            TX2 = TX2 & "└───┘"
        End If
        '2017/10 INSERTED END

        Call REPORT_WRITE(DT, 1, "", 0)
        Call REPORT_WRITE(TX, 1, "", 0)
        Call REPORT_WRITE(TX1, 1, "", 0)
        Call REPORT_WRITE(TX2, 1, "", 0)

        '領収書名
        Call REPORT_WRITE(SP00 & M_SYSF_TB(2).PARA1, 1, "", 0)

        Call REPORT_WRITE(SP00 & M_SYSF_TB(2).PARA2, 0, "", 0)
        If Not M_SYSF_TB(2).PARA3 = "" Then
            Call REPORT_WRITE(SP00 & M_SYSF_TB(2).PARA3, 0, "", 0)
        End If
        If Not M_SYSF_TB(2).PARA4 = "" Then
            Call REPORT_WRITE(SP00 & M_SYSF_TB(2).PARA4, 0, "", 0)
        End If

        '住所
        If Not M_SYSF_TB(26).PARA2 = "" Then
            ' Both invoice-issuer lines appear only when a registration number is set in PARA2.
            TX = "　適格請求書　" & M_SYSF_TB(26).PARA1
            Call REPORT_WRITE(TX, 0, "s", 0)

            TX = "　発行事業者　登録番号：" & M_SYSF_TB(26).PARA2
            Call REPORT_WRITE(TX, 0, "S", 0)
        End If

        '担当
        Call REPORT_WRITE(SP21 & "　　　　　　　　　担当＿＿＿＿＿", 1, "", 0)
        Call REPORT_WRITE(SP21 & "※本票保管上のお願い", 1, "B", 0)

        Call REPORT_WRITE(SP21 & "財布・手帳等にはさんで保管戴く場", 1, "", 0)
        Call REPORT_WRITE(SP21 & "合は印刷面を内側に折って保管して", 1, "", 0)
        Call REPORT_WRITE(SP21 & "ください。", 1, "", 0)

        ' Attaches the number obtained earlier from GET_RECEIPT_NO(1, …).
        Call REPORT_RECEIPT(SYS_RESNO, 1)

        ' Slip class "6" marks this output as a receipt for PRINTER_PRINT.
        PRT_DENKBN = "6"
        Call PRINTER_PRINT(PRT_DENKBN, "0", 0)

    End Sub
    ''' <summary>
    ''' Prints a paid-in, paid-out or advance-payment slip from URIAGE_MAIN and the PRT_NYUSYUKIN_*
    ''' values. It then assigns a receipt number if none exists, opens the cash drawer and prints.
    ''' </summary>
    Public Sub NYUSYUKIN_REPORT_PRINT()
        Dim IP As Integer: Dim DT As String
        Dim DTS As String
        Dim WK1 As String
        Dim WK2 As String
        Dim WK3 As String
        Try
            Call REPORT_CLEAR()

            ' Only one header mark is printed. A cancellation (DELNO set) takes precedence over
            ' HENNO, which takes precedence over the FLAG2 return mark.
            If URIAGE_MAIN.DELNO <> 0 Then
                Call REPORT_WRITE(DELETE_MOJI, 1, "W", 0)
                Call REPORT_WRITE("", 0, "", 0)

            Else
                If URIAGE_MAIN.HENNO <> "" Then
                    Call REPORT_WRITE(IKKATU_MOJI, 1, "W", 0)
                    Call REPORT_WRITE("", 0, "", 0)

                Else
                    If URIAGE_MAIN.FLAG2 = "1" Then
                        Call REPORT_WRITE(HENPIN_MOJI, 1, "W", 0)
                        Call REPORT_WRITE("", 0, "", 0)

                    End If
                End If
            End If

            ' FLAG1 "4" with KYAKU 1 is labelled as an advance payment. Otherwise "3" means paid
            ' in, "4" means paid out, and any other value prints "？？".
            If URIAGE_MAIN.FLAG1 = "4" And URIAGE_MAIN.KYAKU = 1 Then
                DTS = "仮払"
            Else
                Select Case URIAGE_MAIN.FLAG1
                    Case "3"
                        DTS = "入金"
                    Case "4"
                        DTS = "出金"
                    Case Else
                        DTS = "？？"
                End Select
            End If

            Call REPORT_WRITE(DTS & "伝票", 1, "W", 0)

            Call REPORT_WRITE("", 0, "", 0)

            '取消伝票の場合、取消元レシートNoのセット
            If URIAGE_MAIN.DELNO <> 0 Then
                ' Cancelled slips show the original receipt number, padded to four digits.
                Call REPORT_WRITE("取消元ﾚｼｰﾄNo  " & Format(URIAGE_MAIN.DELNO, "0000"), 1, "", 0)
                Call REPORT_WRITE("", 0, "", 0)
            End If
            '店名表示
            Call REPORT_TENMEI()
            Call REPORT_WRITE("", 0, "", 0)

            Call REPORT_WRITE(KUGIRI_LINE, 1, "U", 0)
            If URIAGE_MAIN.FLAG1 = "3" And URIAGE_MAIN.KYAKU = 1 Then

                Call REPORT_WRITE(DTS & "理由：" & PRT_NYUSYUKIN_RIYU, 1, "", 0)
                ' Length and Mid count characters, so a 20-character note prints as 12 and then 8.
                ' Text past 24 characters is still printed on the second line.
                If PRT_NYUSYUKIN_RMSG.Length < 13 Then
                    Call REPORT_WRITE("　　　　　" & PRT_NYUSYUKIN_RMSG, 1, "", 0)
                Else
                    Call REPORT_WRITE("　　　　　" & Mid(PRT_NYUSYUKIN_RMSG, 1, 12), 1, "", 0)
                    Call REPORT_WRITE("　　　　　" & Mid(PRT_NYUSYUKIN_RMSG, 13), 1, "", 0)
                End If
                If PRT_NYUSYUKIN_RMSG2.Length < 13 Then
                    Call REPORT_WRITE("摘　　要：" & PRT_NYUSYUKIN_RMSG2, 1, "", 0)
                Else
                    Call REPORT_WRITE("摘　　要：" & Mid(PRT_NYUSYUKIN_RMSG2, 1, 12), 1, "", 0)
                    Call REPORT_WRITE("　　　　　" & Mid(PRT_NYUSYUKIN_RMSG2, 13), 1, "", 0)
                End If
            ElseIf URIAGE_MAIN.FLAG1 = "4" And URIAGE_MAIN.KYAKU = 1 Then

                WK1 = DTS & "理由：" & PRT_NYUSYUKIN_RIYU2
                '入出金(理由)取得
                If M_RIYU_GET("4", PRT_NYUSYUKIN_RIYU2) = True Then
                    ' Reason text over 24 LenB is split. LeftB takes the first part, and the rest
                    ' starts after WK2's character count, so no character is printed twice. The
                    ' rest goes on a second line indented by 10 spaces.
                    If LenB(M_RIYU.D0030) > 24 Then
                        WK2 = LeftB(M_RIYU.D0030, 24)
                        WK3 = Mid(M_RIYU.D0030, WK2.Length + 1)
                        WK1 = WK1 & WK2
                        Call REPORT_WRITE(WK1, 1, "", 0)
                        WK1 = Space(10) & WK3
                    Else
                        WK1 = WK1 & M_RIYU.D0030
                    End If
                    Call REPORT_WRITE(WK1, 1, "", 0)
                    Call REPORT_WRITE(DTS & "摘要：" & PRT_NYUSYUKIN_RMSG2, 1, "", 0)
                    Call REPORT_WRITE("精算予定：" & PRT_NYUSYUKIN_SEISAN, 1, "", 0)


                End If
            Else

                WK1 = DTS & "理由：" & PRT_NYUSYUKIN_RIYU & "　"
                ' This branch does not call M_RIYU_GET; it prints whatever M_RIYU already holds,
                ' so earlier code must have loaded the matching reason.
                If LenB(M_RIYU.D0030) > 24 Then
                    WK2 = LeftB(M_RIYU.D0030, 24)
                    WK3 = Mid(M_RIYU.D0030, WK2.Length + 1)
                    WK1 = WK1 & WK2
                    Call REPORT_WRITE(WK1, 1, "", 0)
                    WK1 = Space(10) & WK3
                Else
                    WK1 = WK1 & M_RIYU.D0030
                End If
                Call REPORT_WRITE(WK1, 1, "", 0)

                '2017.12 INSERTED START
                If Not PRT_NYUSYUKIN_RMSG2 = "" Then
                    If PRT_NYUSYUKIN_RMSG2.Length < 13 Then
                        Call REPORT_WRITE("摘　　要：" & PRT_NYUSYUKIN_RMSG2, 1, "", 0)

                    Else
                        Call REPORT_WRITE("摘　　要：" & Mid(PRT_NYUSYUKIN_RMSG2, 1, 12), 1, "", 0)
                        Call REPORT_WRITE("　　　　　" & Mid(PRT_NYUSYUKIN_RMSG2, 13), 1, "", 0)

                    End If
                End If

                '2017.12 INSERTED END

            End If
            ' Reason 8 on a paid-in slip adds the facility name and closing date. The name is
            ' split the same way at 20 LenB.
            If URIAGE_MAIN.FLAG1 = "3" AndAlso PRT_NYUSYUKIN_RIYU = 8 Then
                WK1 = "施設名称：" & KAKE_SSET.D0010 & "　"
                If LenB(KAKE_SSET.D0020) > 20 Then
                    WK2 = LeftB(KAKE_SSET.D0020, 20)
                    WK3 = Mid(KAKE_SSET.D0020, WK2.Length + 1)
                    WK1 = WK1 & WK2
                    Call REPORT_WRITE(WK1, 1, "", 0)
                    WK1 = Space(10) & WK3
                Else
                    WK1 = WK1 & KAKE_SSET.D0020
                End If
                Call REPORT_WRITE(WK1, 1, "", 0)

                If URIAGE_MAIN.DELNO <> 0 Then
                    ' For cancellations, the date comes from the first detail row. Characters 1–4,
                    ' 5–6 and 7–8 are joined with slashes.
                    Call REPORT_WRITE("締　　日：" & Mid(URIAGE_MEISAI(0).D1040, 1, 4) & "/" & Mid(URIAGE_MEISAI(0).D1040, 5, 2) & "/" & Mid(URIAGE_MEISAI(0).D1040, 7, 2), 1, "", 0)
                Else
                    Call REPORT_WRITE("締　　日：" & SYS_KAKE_SIME_SELECT, 1, "", 0)

                End If
            End If
            Call REPORT_WRITE(KUGIRI_LINE, 1, "U", 0)


            'レシート印刷
            Call REPORT_WRITE(DTS & "方法：" & PRT_NYUSYUKIN_HOUHO, 1, "", 0)
            If PRT_NYUSYUKIN_HOUHO = "銀行振込" Then
                Call REPORT_WRITE("振込日付：" & PRT_NYUSYUKIN_FDATE, 1, "", 0)
            End If
            Call REPORT_WRITE(DTS & "金額：" & SP00 & Space(11) & NUM_FORMAT(PRT_NYUSYUKIN_KEI, "###,###,##0", "\"), 2, "", 0)
            Call REPORT_WRITE("", 0, "", 0)
            Call REPORT_WRITE(DTS & "金額：", 0, "H", 0)
            Call REPORT_WRITE(NUM_FORMAT(PRT_NYUSYUKIN_KEI, "###,###,##0", "\"), 0, "RW", 0)

            Call REPORT_WRITE(KUGIRI_LINE, 1, "U", 0)

            ' The breakdown prints only when there are rows to show.
            If URIAGE_MAIN.FLAG1 = "3" AndAlso PRT_NYUSYUKIN_RIYU = 8 AndAlso NYUKIN_KNJA_CNT > 0 Then

                Call REPORT_WRITE("入金内訳：", 1, "", 0)
                ' When D0010 is 0, each selected row with a nonzero balance is listed with its own
                ' balance. Otherwise only row 0 is printed, carrying the slip total.
                If KAKE_KNJA.D0010 = 0 Then
                    For IP = 0 To NYUKIN_KNJA_CNT - 1
                        If NYUKIN_KNJA_TB(IP).SELKBN = "1" _
                        AndAlso NYUKIN_KNJA_TB(IP).売掛残高 <> 0 Then
                            DT = ""
                            ' Each row is a code padded or cut to 9 characters, then the first 7
                            ' characters of the name in full width, then the amount; for example,
                            ' code "123" becomes "123" plus 6 spaces.
                            DT = DT & Left(NYUKIN_KNJA_TB(IP).D0010 & Space(9), 9)
                            DT = DT & StrConv(Mid(NYUKIN_KNJA_TB(IP).D0030 & Space(10), 1, 7), vbWide)
                            DT = DT & NUM_FORMAT(NYUKIN_KNJA_TB(IP).売掛残高, "#,###,##0", "\")
                            Call REPORT_WRITE(DT, 1, "", 0)
                        End If
                    Next
                Else
                    DT = ""
                    DT = DT & Left(NYUKIN_KNJA_TB(0).D0010 & Space(9), 9)
                    DT = DT & StrConv(Mid(NYUKIN_KNJA_TB(0).D0030 & Space(10), 1, 7), vbWide)
                    DT = DT & NUM_FORMAT(PRT_NYUSYUKIN_KEI, "#,###,##0", "\")
                    Call REPORT_WRITE(DT, 1, "", 0)

                End If

                Call REPORT_WRITE(KUGIRI_LINE, 1, "U", 0)

            End If

            ' A number is assigned only when the slip has none, so reprinting a slip keeps its
            ' original number.
            If URIAGE_MAIN.RESNO = 0 Then
                URIAGE_MAIN.RESNO = GET_RECEIPT_NO(1, False)
            End If
            SYS_RESNO = URIAGE_MAIN.RESNO

            Call REPORT_RECEIPT(URIAGE_MAIN.RESNO, 1)

            Call REPORT_FOOTER(1)
            PRT_DENKBN = "7"
            ' The drawer opens before printing. If any earlier step throws, the Catch runs
            ' instead, and neither the drawer nor the printer is triggered.
            Call CASH_DRAWER_OPEN()
            Call PRINTER_PRINT(PRT_DENKBN, "0", 0)

        Catch ex As Exception
            ' Any failure is reported through ERROR_MESSAGE with the exception text and is not
            ' rethrown.
            Call ERROR_MESSAGE("", "TSURISEN_REPORT_PRINT", ex.Message)
        End Try
    End Sub
End Module
