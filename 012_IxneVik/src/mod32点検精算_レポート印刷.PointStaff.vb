' Builds three fixed-width text reports from module-level data: point activity from PRTPointData,
' sales by staff from PRTTantouData, and sales by category from PRTBumonData, with totals taken
' from PRTTermData. Each procedure runs the same sequence: REPORT_CLEAR, REPORT_TITLE, a blank
' line, an optional store header, body lines through REPORT_WRT_CHG, then REPORT_RECEIPT and
' REPORT_FOOTER. Columns are right-aligned by prefixing Space(width - Len(text)), and Space throws
' on a negative argument, so a value wider than its column ends the report in the Catch. The staff
' report overwrites PRTTermData.Uriage, and the category report divides by that field, so the
' order in which the two are called changes the category shares.
Option Strict Off
Option Explicit On

Partial Module mod32点検精算_レポート印刷
    '------------------------------------------------------------------------------------
    ' 機能：ポイント状況レポート作成
    '------------------------------------------------------------------------------------
    Sub TENKEN_REPORT_POINT()
        ' Any exception, including one from an overflowing column, skips the remaining lines and
        ' the receipt and footer calls, and is passed to ERROR_MESSAGE with this procedure's name.
        Try

            Dim I_TOTAL_KAI As Integer
            Dim I_TOTAL_FUYOP As Integer

            Dim I_KUP_KAI As Integer
            Dim I_KUP_FUYOP As Integer

            Dim WK_LINE As String

            REPORT_CLEAR()

            REPORT_TITLE("ポイント状況")

            Call REPORT_WRITE("", 0, "", 0)
            '---------------------------------------------------------------
            '   ヘッダ部分を印字
            '---------------------------------------------------------------
            If SYS_TENKEN_PRINT = 0 Then

                Call REPORT_TENMEI()

                Call REPORT_WRITE("", 0, "", 0)
            End If


            WK_LINE = "ポイント付与" & Space(7) & SP21 & "回数" & Space(1) & SP22 & "ポイント"

            REPORT_WRT_CHG(WK_LINE, "")

            ' The count is right-aligned in 5 characters and the points in 6. A count of 12
            ' formats as "12" and gets Space(3), and 1,234 points formats as "1,234" and gets
            ' Space(1). Unlike the rows below, this row puts SP22 before the points column, as the
            ' heading line does.
            WK_LINE = "" & Space(2) & "来店ポイント" & "　　" & SP21 & Space(5 - Len(mod20COMMON.NUM_FORMAT(PRTPointData.RaiP_Kai, "##0", ""))) & mod20COMMON.NUM_FORMAT(PRTPointData.RaiP_Kai, "##0", "") & Space(3) & SP22 & Space(6 - Len(mod20COMMON.NUM_FORMAT(PRTPointData.RaiP_FuyoP, "##,##0", ""))) & mod20COMMON.NUM_FORMAT(PRTPointData.RaiP_FuyoP, "##,##0", "")
            REPORT_WRT_CHG(WK_LINE, "")

            WK_LINE = "" & Space(2) & "付与ポイント" & "　　" & SP21 & Space(5 - Len(mod20COMMON.NUM_FORMAT(PRTPointData.UriRaiP_Kai, "##0", ""))) & mod20COMMON.NUM_FORMAT(PRTPointData.UriRaiP_Kai, "##0", "") & Space(3) & Space(6 - Len(mod20COMMON.NUM_FORMAT(PRTPointData.UriRaiP_FuyoP, "##,##0", ""))) & mod20COMMON.NUM_FORMAT(PRTPointData.UriRaiP_FuyoP, "##,##0", "")
            REPORT_WRT_CHG(WK_LINE, "")

            ' Cancelled points are printed with their sign flipped, while the total below adds the
            ' stored value unchanged. A stored -50 prints here as 50 and lowers the total by 50.
            WK_LINE = "" & Space(2) & "付与取消ポイント" & SP21 & Space(5 - Len(mod20COMMON.NUM_FORMAT(PRTPointData.RTeisei1_Kai, "##0", ""))) & mod20COMMON.NUM_FORMAT(PRTPointData.RTeisei1_Kai, "##0", "") & Space(3) & Space(6 - Len(mod20COMMON.NUM_FORMAT((PRTPointData.RTeisei1_FuyoP * -1), "##,##0", ""))) & mod20COMMON.NUM_FORMAT((PRTPointData.RTeisei1_FuyoP * -1), "##,##0", "")
            REPORT_WRT_CHG(WK_LINE, "")

            WK_LINE = KUGIRI_LINE
            REPORT_WRT_CHG(WK_LINE, "")

            WK_LINE = "" & Space(2) & "強制加算ポイント" & SP21 & Space(5 - Len(mod20COMMON.NUM_FORMAT(PRTPointData.KPKasan_Kai, "##0", ""))) & mod20COMMON.NUM_FORMAT(PRTPointData.KPKasan_Kai, "##0", "") & Space(3) & Space(6 - Len(mod20COMMON.NUM_FORMAT(PRTPointData.KPKasan_FuyoP, "##,##0", ""))) & mod20COMMON.NUM_FORMAT(PRTPointData.KPKasan_FuyoP, "##,##0", "")
            REPORT_WRT_CHG(WK_LINE, "")

            ' The same sign flip applies here, so the printed forced-subtraction figure has the
            ' opposite sign of the amount the total uses.
            WK_LINE = "" & Space(2) & "強制減算ポイント" & SP21 & Space(5 - Len(mod20COMMON.NUM_FORMAT(PRTPointData.KPGenzan_Kai, "##0", ""))) & mod20COMMON.NUM_FORMAT(PRTPointData.KPGenzan_Kai, "##0", "") & Space(3) & Space(6 - Len(mod20COMMON.NUM_FORMAT((PRTPointData.KPGenzan_FuyoP * -1), "##,##0", ""))) & mod20COMMON.NUM_FORMAT((PRTPointData.KPGenzan_FuyoP * -1), "##,##0", "")
            REPORT_WRT_CHG(WK_LINE, "")

            WK_LINE = KUGIRI_LINE
            REPORT_WRT_CHG(WK_LINE, "")

            I_KUP_KAI = 0
            I_KUP_FUYOP = 0
            ' The counts of all five rows are added, including cancellations and forced
            ' subtractions. The points total uses the stored values, not the sign-flipped figures
            ' printed above.
            I_KUP_KAI = PRTPointData.UriRaiP_Kai + PRTPointData.RaiP_Kai + PRTPointData.KPKasan_Kai + PRTPointData.KPGenzan_Kai + PRTPointData.RTeisei1_Kai
            I_KUP_FUYOP = PRTPointData.UriRaiP_FuyoP + PRTPointData.RaiP_FuyoP + PRTPointData.KPKasan_FuyoP + PRTPointData.KPGenzan_FuyoP + PRTPointData.RTeisei1_FuyoP

            WK_LINE = "" & Space(2) & "付与ポイント合計" & SP21 & Space(5 - Len(mod20COMMON.NUM_FORMAT(I_KUP_KAI, "##0", ""))) & mod20COMMON.NUM_FORMAT(I_KUP_KAI, "##0", "") & Space(3) & Space(6 - Len(mod20COMMON.NUM_FORMAT(I_KUP_FUYOP, "##,##0", ""))) & mod20COMMON.NUM_FORMAT(I_KUP_FUYOP, "##,##0", "")
            REPORT_WRT_CHG(WK_LINE, "")

            REPORT_WRITE("", 0, "", 0)

            WK_LINE = "ポイント利用" & Space(7) & SP21 & "回数" & Space(1) & SP22 & "ポイント"
            REPORT_WRT_CHG(WK_LINE, "")

            WK_LINE = "" & Space(2) & "利用ポイント" & "　　" & SP21 & Space(5 - Len(mod20COMMON.NUM_FORMAT(PRTPointData.PKoushi_Kai, "##0", ""))) & mod20COMMON.NUM_FORMAT(PRTPointData.PKoushi_Kai, "##0", "") & Space(3) & Space(6 - Len(mod20COMMON.NUM_FORMAT(PRTPointData.PKoushi_FuyoP, "##,##0", ""))) & mod20COMMON.NUM_FORMAT(PRTPointData.PKoushi_FuyoP, "##,##0", "")
            REPORT_WRT_CHG(WK_LINE, "")

            WK_LINE = "" & Space(2) & "利用取消ポイント" & SP21 & Space(5 - Len(mod20COMMON.NUM_FORMAT(PRTPointData.RTeisei2_Kai, "##0", ""))) & mod20COMMON.NUM_FORMAT(PRTPointData.RTeisei2_Kai, "##0", "") & Space(3) & Space(6 - Len(mod20COMMON.NUM_FORMAT((PRTPointData.RTeisei2_FuyoP * -1), "##,##0", ""))) & mod20COMMON.NUM_FORMAT((PRTPointData.RTeisei2_FuyoP * -1), "##,##0", "")
            REPORT_WRT_CHG(WK_LINE, "")

            WK_LINE = KUGIRI_LINE
            REPORT_WRT_CHG(WK_LINE, "")

            I_TOTAL_KAI = 0
            I_TOTAL_FUYOP = 0

            ' The usage total follows the same rule: the stored RTeisei2_FuyoP is added, not the
            ' negated figure printed on its row.
            I_TOTAL_KAI = PRTPointData.PKoushi_Kai + PRTPointData.RTeisei2_Kai
            I_TOTAL_FUYOP = PRTPointData.PKoushi_FuyoP + PRTPointData.RTeisei2_FuyoP

            WK_LINE = "" & Space(2) & "利用ポイント合計" & SP21 & Space(5 - Len(mod20COMMON.NUM_FORMAT(I_TOTAL_KAI, "##0", ""))) & mod20COMMON.NUM_FORMAT(I_TOTAL_KAI, "##0", "") & Space(3) & Space(6 - Len(mod20COMMON.NUM_FORMAT(I_TOTAL_FUYOP, "##,##0", ""))) & mod20COMMON.NUM_FORMAT(I_TOTAL_FUYOP, "##,##0", "")
            REPORT_WRT_CHG(WK_LINE, "")

            REPORT_WRITE("", 0, "", 0)

            ' The new-member count is right-aligned in an 18-character field after SP00 instead of
            ' the 5-character count column.
            WK_LINE = "" & Space(2) & "新規入会件数" & SP00 & Space(18 - Len(mod20COMMON.NUM_FORMAT(PRTPointData.KShinki_Kai, "###,##0", ""))) & mod20COMMON.NUM_FORMAT(PRTPointData.KShinki_Kai, "###,##0", "")
            REPORT_WRT_CHG(WK_LINE, "")

            WK_LINE = ""
            REPORT_WRT_CHG(WK_LINE, "")

            ' SYS_RESNO is passed to REPORT_RECEIPT, and the receipt and footer are written after
            ' every body line, in that order.
            REPORT_RECEIPT(SYS_RESNO, 1)
            REPORT_FOOTER(1)

        Catch ex As Exception
            ERROR_MESSAGE("", "TENKEN_REPORT_POINT", ex.Message)
        End Try
    End Sub

    '------------------------------------------------------------------------------------
    ' 機能：担当者レポート作成
    '------------------------------------------------------------------------------------
    Sub TENKEN_REPORT_TANTOU()
        Try

            Dim WK_LINE As String

            Dim I_TANTOU As Short
            Dim KOMSER As Single
            KOMSER = 0

            REPORT_CLEAR()

            REPORT_TITLE("担当者別売上")

            Call REPORT_WRITE("", 0, "", 0)
            '---------------------------------------------------------------
            '   ヘッダ部分を印字
            '---------------------------------------------------------------
            If SYS_TENKEN_PRINT = 0 Then

                Call REPORT_TENMEI()

                Call REPORT_WRITE("", 0, "", 0)
            End If

            '---------------------------------------------------------------
            '   項目見出し
            '---------------------------------------------------------------
            WK_LINE = "コード 担当者名" & SP00 & Space(4) & "売上額" & Space(3) & "構成"
            REPORT_WRT_CHG(WK_LINE, "")

            WK_LINE = KUGIRI_LINE
            REPORT_WRT_CHG(WK_LINE, "")

            ' With no staff rows both loops are skipped, and PRTTermData.Uriage keeps whatever
            ' value it already had, which the total line then prints.
            If PRTTantouMeisaiCount > 0 Then

                ' Every staff code is printed at the width of the last row's code. Right(Space(8)
                ' & code, width) pads shorter codes and cuts longer ones from the left: at width
                ' 3, code 7 becomes "  7" and 1234 becomes "234".
                Dim I_Ketasu_TTns As Integer = CStr(PRTTantouData(PRTTantouMeisaiCount - 1).TantouCode).Length
                Dim KOMSERW As Single
                ' The shared term sales total is replaced with the sum of the staff rows.
                ' TENKEN_REPORT_BUNRUI divides by this field, so running this report first changes
                ' the category shares.
                PRTTermData.Uriage = 0
                '---------------------------------------------------------------
                '   明細印字　
                '---------------------------------------------------------------
                For I_TANTOU = 0 To PRTTantouMeisaiCount - 1
                    PRTTermData.Uriage += PRTTantouData(I_TANTOU).Uriage
                Next
                KOMSER = 0
                For I_TANTOU = 0 To PRTTantouMeisaiCount - 1
                    ' Shares are rounded to one decimal, half away from zero. The last row takes
                    ' 100 minus the sum of the rows before it, so the column adds to 100.0: three
                    ' rows of 1000 give 33.3, 33.3 and 33.4.
                    If I_TANTOU = PRTTantouMeisaiCount - 1 Then
                        KOMSERW = 100 - KOMSER
                    ElseIf PRTTermData.Uriage <> 0 Then
                        ' The division runs in Double and is narrowed to Single before it is
                        ' scaled by 100 and rounded.
                        KOMSERW = Math.Round(CSng(PRTTantouData(I_TANTOU).Uriage / PRTTermData.Uriage) * 100, 1, MidpointRounding.AwayFromZero)
                        KOMSER = KOMSER + KOMSERW
                    Else
                        KOMSERW = 0
                    End If

                    ' The amount is converted to Integer and right-aligned in 10 characters after
                    ' 15 spaces. The share is right-aligned in 6 characters and followed by a
                    ' percent sign.
                    Dim Uriage_Wk As Integer = PRTTantouData(I_TANTOU).Uriage
                    WK_LINE = SP00 & Right(Space(8) & PRTTantouData(I_TANTOU).TantouCode, I_Ketasu_TTns) & Space(1) & PRTTantouData(I_TANTOU).TantouMei
                    REPORT_WRT_CHG(WK_LINE, "")

                    WK_LINE = SP00 & Space(15) & Space(10 - Len(mod20COMMON.NUM_FORMAT(Uriage_Wk, "#,###,##0", ""))) & mod20COMMON.NUM_FORMAT(Uriage_Wk, "#,###,##0", "") & Space(6 - Len(Format(KOMSERW, "##0.0"))) & Format(KOMSERW, "##0.0") & "%"
                    REPORT_WRT_CHG(WK_LINE, "")

                Next
            End If
            WK_LINE = KUGIRI_LINE
            REPORT_WRT_CHG(WK_LINE, "")

            ' The total line prints the recomputed term total with a fixed "100.0%", not the sum
            ' of the share column.
            WK_LINE = "" & "合計" & SP00 & Space(11) & Space(10 - Len(mod20COMMON.NUM_FORMAT(PRTTermData.Uriage, "##,###,##0", ""))) & mod20COMMON.NUM_FORMAT(PRTTermData.Uriage, "##,###,##0", "") & Space(1) & "100.0%"
            REPORT_WRT_CHG(WK_LINE, "")

            REPORT_WRITE("", 0, "", 0)

            REPORT_RECEIPT(SYS_RESNO, 1)
            REPORT_FOOTER(1)

        Catch ex As Exception
            ERROR_MESSAGE("", "TENKEN_REPORT_Tantou", ex.Message)
        End Try
    End Sub

    '------------------------------------------------------------------------------------
    ' 機能：分類レポート作成
    '------------------------------------------------------------------------------------
    Sub TENKEN_REPORT_BUNRUI()
        Try

            Dim WK_LINE As String

            ' I_PRT holds one row's share as a Single. KOMSER accumulates the shares of every row
            ' except the last.
            Dim I_PRT As Single
            Dim I_PRTtmp As Short
            Dim KOMSER As Single
            KOMSER = 0

            REPORT_CLEAR()

            REPORT_TITLE("分類売上")

            Call REPORT_WRITE("", 0, "", 0)
            '---------------------------------------------------------------
            '   ヘッダ部分を印字
            '---------------------------------------------------------------
            If SYS_TENKEN_PRINT = 0 Then

                Call REPORT_TENMEI()

                Call REPORT_WRITE("", 0, "", 0)
            End If

            '---------------------------------------------------------------
            '   項目見出し
            '---------------------------------------------------------------
            WK_LINE = "分類名" & SP00 & Space(5) & "点数" & Space(4) & "売上額" & Space(3) & "構成"
            REPORT_WRT_CHG(WK_LINE, "")

            WK_LINE = KUGIRI_LINE
            REPORT_WRT_CHG(WK_LINE, "")

            ' Unlike the staff report, this report does not recompute the total. The divisor is
            ' PRTTermData.Uriage as earlier code left it.
            If PRTBumonMeisaiCount > 0 Then
                KOMSER = 0
                For I_PRTtmp = 0 To PRTBumonMeisaiCount - 1

                    ' The last category takes the remainder even when the rows do not add up to
                    ' PRTTermData.Uriage. Rows of 200 and 300 against a total of 1000 print 20.0%
                    ' and 80.0%.
                    If I_PRTtmp = PRTBumonMeisaiCount - 1 Then
                        I_PRT = 100 - KOMSER
                    ElseIf PRTTermData.Uriage <> 0 Then
                        ' The share is the gross Uriage over PRTTermData.Uriage, the same
                        ' amount that the amount column below prints.
                        I_PRT = Math.Round(CSng(PRTBumonData(I_PRTtmp).Uriage / PRTTermData.Uriage) * 100, 1, MidpointRounding.AwayFromZero)
                        KOMSER = KOMSER + I_PRT
                    Else
                        I_PRT = 0
                    End If

                    Dim Uriage_Wk As Integer = PRTBumonData(I_PRTtmp).Uriage
                    ' Category codes are zero-padded to 4 characters, and longer codes keep their
                    ' last four digits: 7 becomes "0007" and 12345 becomes "2345".
                    WK_LINE = "" & Right("0000" & PRTBumonData(I_PRTtmp).BumonCode, 4) & Space(1) & PRTBumonData(I_PRTtmp).BumonMeisyou
                    REPORT_WRT_CHG(WK_LINE, "")

                    ' On this line the points are right-aligned in 5 characters, the amount in 10
                    ' and the share in 6, followed by "%".
                    WK_LINE = "" & SP00 & Space(10) & SP00 & Space(5 - Len(mod20COMMON.NUM_FORMAT(PRTBumonData(I_PRTtmp).Tensuu, "###0", ""))) & mod20COMMON.NUM_FORMAT(PRTBumonData(I_PRTtmp).Tensuu, "###0", "") & Space(10 - Len(mod20COMMON.NUM_FORMAT(Uriage_Wk, "#,###,##0", ""))) & mod20COMMON.NUM_FORMAT(Uriage_Wk, "#,###,##0", "") & Space(6 - Len(Format(I_PRT, "##0.0"))) & Format(I_PRT, "##0.0") & "%"
                    REPORT_WRT_CHG(WK_LINE, "")
                Next I_PRTtmp
            End If

            WK_LINE = KUGIRI_LINE
            REPORT_WRT_CHG(WK_LINE, "")

            ' The total line prints PRTTermData.Tensuu and PRTTermData.Uriage directly, not sums
            ' of the printed rows, and always ends in "100.0%".
            WK_LINE = "" & "合計" & SP00 & Space(6) & Space(5 - Len(mod20COMMON.NUM_FORMAT(PRTTermData.Tensuu, "###0", ""))) & mod20COMMON.NUM_FORMAT(PRTTermData.Tensuu, "###0", "") & Space(10 - Len(mod20COMMON.NUM_FORMAT(PRTTermData.Uriage, "##,###,##0", ""))) & mod20COMMON.NUM_FORMAT(PRTTermData.Uriage, "##,###,##0", "") & Space(1) & "100.0%"
            REPORT_WRT_CHG(WK_LINE, "")

            REPORT_WRITE("", 0, "", 0)

            REPORT_RECEIPT(SYS_RESNO, 1)
            REPORT_FOOTER(1)

        Catch ex As Exception
            ' Any failure is reported under the label "TENKEN_REPORT_BUMON". Lines after the
            ' failure, the receipt and the footer are not written.
            ERROR_MESSAGE("", "TENKEN_REPORT_BUMON", ex.Message)
        End Try
    End Sub

End Module
