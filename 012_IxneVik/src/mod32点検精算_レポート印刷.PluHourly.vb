' Prints three sales reports (PLU items by department, hourly sales, and discounts) from report
' arrays and counts that are already filled in when each routine runs. Each public routine follows
' the same sequence of shared REPORT_ calls: clear, title, optional store-name block, column
' header, detail rows, separator, total line, then REPORT_RECEIPT and REPORT_FOOTER to print.
' Numbers are right-aligned by padding with Space(width - Len(formatted value)). The PLU report
' resets and refills the shared PRTTermData record, and the hourly report's total line reads that
' same record instead of summing its own rows. Any exception is passed to ERROR_MESSAGE with the
' routine's name.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module mod32点検精算_レポート印刷
    '********************************************
    '*      点検・精算・中間集計・従業員締めﾚﾎﾟｰﾄ印字       *
    '********************************************

    '*****************************************************************************************
    '　関数名　：REPORT_PLU
    '　機能　　：PLU別レポートデータ印刷関数要求処理（点検・精算）
    '　備考　　：
    '*****************************************************************************************
    Public Sub TENKEN_REPORT_PLU(Optional ByRef iMODE As String = "0", Optional ByVal iNEBKBN As Integer = 0)
        ' Prints PLU rows grouped into runs of equal BumonCode, with a subtotal when the code
        ' changes and a grand total at the end. iMODE "0" means all departments; any other value
        ' is a department code printed as a header. When M_SYSF_TB(165).PARA1 is "1", a call with
        ' iNEBKBN = 0 writes the general-sales section without printing. A following nonzero call
        ' then appends the employee-discount section and prints both on one receipt.
        Dim strBuf As String
        Dim G_BumonBuf As PRTBumonBuf '部門データバッファー
        Dim sBunrui As String
        Dim i As Integer

        Try
            ' PRTTermData is reset on every call, so in the two-section mode the 合計 line covers
            ' only the current section.
            G_BumonBuf.Tensuu = 0
            G_BumonBuf.Waribiki = 0
            G_BumonBuf.Uriage = 0

            PRTTermData.Tensuu = 0
            PRTTermData.Nebiki = 0
            PRTTermData.Uriage = 0

            ' Only the first section clears the buffer and writes the title and header, so a
            ' nonzero iNEBKBN call appends to what the earlier call left.
            If iNEBKBN = 0 Then
                REPORT_CLEAR()
                REPORT_TITLE("OTC商品売上")

                REPORT_WRITE("", 0, "", 0)
                If SYS_TENKEN_PRINT = 0 Then                 'バックアップ印字？
                    '店名編集

                    REPORT_TENMEI()
                    REPORT_WRITE("", 0, "", 0)
                End If

                If iMODE <> "0" Then
                    ' Blanking the name on a failed lookup keeps a name left over from an earlier
                    ' M_BUMN_GET out of the header.
                    If M_BUMN_GET(CInt(iMODE)) = False Then
                        W_BUMN.D0030 = ""
                    End If
                    ' The code is zero-padded to three digits, for example iMODE "5" becomes
                    ' "005".
                    strBuf = Right("000" & iMODE, 3) & " " & W_BUMN.D0030
                    REPORT_WRT_CHG(strBuf, "")
                    REPORT_WRT_CHG("", "")
                End If
            End If

            If M_SYSF_TB(165).PARA1 = "1" Then

                If iNEBKBN = 0 Then

                    REPORT_WRT_CHG("※一般売上", "")
                    REPORT_WRT_CHG("", "")
                Else
                    REPORT_WRT_CHG("※従業員値引売上", "")
                    REPORT_WRT_CHG("", "")
                End If

            End If


            'ヘッダー　
            strBuf = "商品名称" & SP00 & Space(8) & "点数" & Space(8) & "売上"


            REPORT_WRT_CHG(strBuf, "")
            REPORT_WRT_CHG(KUGIRI_LINE, "")

            ' Each change of BumonCode closes a group, so rows must arrive ordered by BumonCode to
            ' get one subtotal per department. With no rows, only the header, separator and a zero
            ' total are written.
            If PRTPLUMeisaiCount > 0 Then
                sBunrui = CStr(PRTPLUData(0).BumonCode)

                For i = 0 To PRTPLUMeisaiCount - 1
                    ' 2004/11/17 ここから 追加
                    If CDbl(sBunrui) <> PRTPLUData(i).BumonCode Then
                        REPORT_WRT_CHG(KUGIRI_LINE, "")
                        If M_BUMN_GET(CInt(sBunrui)) = False Then
                            W_BUMN.D0030 = ""
                        End If
                        strBuf = ""
                        ' The subtotal is written for the group that just ended, before row i is
                        ' printed, and its buffer is cleared afterwards.
                        strBuf = "【 " & Right("000" & sBunrui, 3) & " " & W_BUMN.D0030 + "計 】"
                        REPORT_WRT_CHG(strBuf, "")

                        strBuf = Space(15) & SP00
                        ' The points column is 7 wide. For example, 1234 formats as "1,234" (5
                        ' characters) and gets 2 leading spaces.
                        strBuf = strBuf & Space(7 - Len(NUM_FORMAT(G_BumonBuf.Tensuu, "##,##0", ""))) & NUM_FORMAT(G_BumonBuf.Tensuu, "##,##0", "")
                        strBuf = strBuf & Space(10 - Len(NUM_FORMAT(G_BumonBuf.Uriage, "#,###,##0", ""))) & NUM_FORMAT(G_BumonBuf.Uriage, "#,###,##0", "")

                        REPORT_WRT_CHG(strBuf, "")
                        REPORT_WRT_CHG("", "")


                        sBunrui = CStr(PRTPLUData(i).BumonCode)
                        G_BumonBuf.Tensuu = 0
                        G_BumonBuf.Waribiki = 0
                        G_BumonBuf.Uriage = 0

                    End If
                    ' 2004/11/17 ここまで 追加

                    '商品名称
                    strBuf = ""
                    ' The name is cut with MidB to 36, 48 or 33 according to SYS_PRINT_WIDTH 58,
                    ' 80 or 48.
                    Select Case SYS_PRINT_WIDTH     'Mod By Series
                        Case 58
                            strBuf = MidB(PRTPLUData(i).PLUMeisyou, 1, 36)
                        Case 80
                            strBuf = MidB(PRTPLUData(i).PLUMeisyou, 1, 48)
                        Case 48
                            strBuf = MidB(PRTPLUData(i).PLUMeisyou, 1, 33)
                    End Select

                    ' If the cut name is shorter than the full name, the first part prints on its
                    ' own line and the rest starts on the next line. A name therefore takes at
                    ' most two lines.
                    If strBuf.Length < PRTPLUData(i).PLUMeisyou.Length() Then
                        REPORT_WRT_CHG(strBuf, "")
                        strBuf = Mid(PRTPLUData(i).PLUMeisyou, strBuf.Length() + 1)
                    End If

                    REPORT_WRT_CHG(strBuf, "")

                    'PLUコードは13桁に変更　2004.10.08
                    If PRTPLUData(i).PLUCode.Length > 13 Then
                        strBuf = Mid(PRTPLUData(i).PLUCode & Space(2), 1, 16) & SP00
                        strBuf = strBuf & Space(6 - Len(NUM_FORMAT(PRTPLUData(i).Tensuu, "#,##0", ""))) & NUM_FORMAT(PRTPLUData(i).Tensuu, "#,##0", "")
                        strBuf = strBuf & Space(10 - Len(NUM_FORMAT(PRTPLUData(i).Uriage, "#,###,##0", ""))) & NUM_FORMAT(PRTPLUData(i).Uriage, "#,###,##0", "")
                    Else
                        strBuf = Right("0000000000000" & PRTPLUData(i).PLUCode, 13) & SP00
                        strBuf = strBuf & Space(9 - Len(NUM_FORMAT(PRTPLUData(i).Tensuu, "##,##0", ""))) & NUM_FORMAT(PRTPLUData(i).Tensuu, "##,##0", "")
                        strBuf = strBuf & Space(10 - Len(NUM_FORMAT(PRTPLUData(i).Uriage, "#,###,##0", ""))) & NUM_FORMAT(PRTPLUData(i).Uriage, "#,###,##0", "")
                    End If

                    REPORT_WRT_CHG(strBuf, "")


                    'バッファに足しこみ
                    G_BumonBuf.Tensuu = G_BumonBuf.Tensuu + PRTPLUData(i).Tensuu
                    ' Nebiki is accumulated into the department and term totals but is not printed
                    ' in this report.
                    G_BumonBuf.Waribiki = G_BumonBuf.Waribiki + PRTPLUData(i).Nebiki
                    G_BumonBuf.Uriage = G_BumonBuf.Uriage + PRTPLUData(i).Uriage

                    PRTTermData.Tensuu = PRTTermData.Tensuu + PRTPLUData(i).Tensuu
                    PRTTermData.Nebiki = PRTTermData.Nebiki + PRTPLUData(i).Nebiki
                    PRTTermData.Uriage = PRTTermData.Uriage + PRTPLUData(i).Uriage

                Next i
                ' The group still open after the loop gets its subtotal here only when iMODE is
                ' "0". Otherwise the separator is followed directly by the 合計 line.
                REPORT_WRT_CHG(KUGIRI_LINE, "")

                If iMODE = "0" Then '全部門集計
                    If M_BUMN_GET(CInt(sBunrui)) = False Then
                        W_BUMN.D0030 = ""
                    End If
                    strBuf = "【 " & Right("000" & sBunrui, 3) & " " & W_BUMN.D0030 + "計 】"
                    REPORT_WRT_CHG(strBuf, "")

                    strBuf = Space(15) & SP00
                    strBuf = strBuf & Space(7 - Len(NUM_FORMAT(G_BumonBuf.Tensuu, "##,##0", ""))) & NUM_FORMAT(G_BumonBuf.Tensuu, "##,##0", "")
                    strBuf = strBuf & Space(10 - Len(NUM_FORMAT(G_BumonBuf.Uriage, "#,###,##0", ""))) & NUM_FORMAT(G_BumonBuf.Uriage, "#,###,##0", "")

                    REPORT_WRT_CHG(strBuf, "")
                    REPORT_WRT_CHG(KUGIRI_LINE, "")

                End If
            End If


            'トータル
            strBuf = ""
            ' The grand total uses PRTTermData, which holds only the rows summed during this call.
            strBuf = strBuf & "合計" & Space(11) & SP00
            strBuf = strBuf & Space(7 - Len(NUM_FORMAT(PRTTermData.Tensuu, "##,##0", ""))) & NUM_FORMAT(PRTTermData.Tensuu, "##,##0", "")
            strBuf = strBuf & Space(10 - Len(NUM_FORMAT(PRTTermData.Uriage, "#,###,##0", ""))) & NUM_FORMAT(PRTTermData.Uriage, "#,###,##0", "")

            REPORT_WRT_CHG(strBuf, "")

            REPORT_WRITE("", 0, "", 0)

            ' In the two-section mode the first section ends with a blank line and leaves the
            ' buffer unprinted. The second section, or the single section when the setting is off,
            ' prints and adds the footer.
            If M_SYSF_TB(165).PARA1 = "1" Then
                If iNEBKBN = 0 Then
                    REPORT_WRT_CHG("", "")
                Else
                    REPORT_RECEIPT(SYS_RESNO, 1)    '印刷
                    REPORT_FOOTER(1)       'フッタ
                End If
            Else
                REPORT_RECEIPT(SYS_RESNO, 1)    '印刷

                REPORT_FOOTER(1)       'フッタ
            End If

            Exit Sub

            'エラー
        Catch ex As Exception
            Call ERROR_MESSAGE("", "REPORT_PLU", ex.Message)
        End Try

    End Sub

    '*****************************************************************************************
    '　関数名　：REPORT_JIKAN
    '　機能　　：時間別レポートデータ印刷関数要求処理（点検・精算）
    '　備考　　：
    '*****************************************************************************************
    Public Sub TENKEN_REPORT_JIKAN()
        ' Prints one line per hour slot, in array order. The rows stop at the first entry whose
        ' JIKAN is blank.
        Dim strBuf As String
        Dim i As Short

        Try
            REPORT_CLEAR()

            REPORT_TITLE("時間帯売上")
            REPORT_WRITE("", 0, "", 0)
            If SYS_TENKEN_PRINT = 0 Then                 'バックアップ印字？
                '店名編集
                REPORT_TENMEI()
                REPORT_WRITE("", 0, "", 0)
            End If

            '　見出し編集
            strBuf = "時間帯" & Space(3) & "点数" & Space(3) & "人数" & Space(8) & SP22 & "売上"
            REPORT_WRT_CHG(strBuf, "")
            strBuf = KUGIRI_LINE
            REPORT_WRT_CHG(strBuf, "")

            For i = 0 To PRTJikanMeisaiCount - 1
                If Trim(PRTJikanData(i).JIKAN) = "" Then
                    Exit For
                End If

                ' Codes "88" and "99" are labelled rows with no points column, so their people
                ' count follows the label directly.
                If Trim(PRTJikanData(i).JIKAN) = "88" Then
                    strBuf = "自動売掛計上" & Space(1)
                ElseIf Trim(PRTJikanData(i).JIKAN) = "99" Then
                    strBuf = "自動未収計上" & Space(1)
                Else
                    ' CInt throws for a non-numeric JIKAN, and the Catch reports the error under
                    ' REPORT_JIKAN.
                    Dim iJikan As Integer = CInt(PRTJikanData(i).JIKAN)

                    '2016.07.01 時間帯フォーマット修正　23時以降は00時～03時にする
                    Select Case iJikan
                        Case Is > 23
                            ' Hours past 23 wrap to the next day. For example, 25 becomes 1, is
                            ' padded to " 1", and is widened by StrConv before "時" is added.
                            strBuf = StrConv(Right(Space(1) & CStr(iJikan - 24), 2), vbWide) & "時" & Space(1)
                        Case Else
                            strBuf = StrConv(Right(Space(1) & CStr(iJikan), 2), vbWide) & "時" & Space(1)
                    End Select
                    strBuf = strBuf & Space(6 - Len(NUM_FORMAT(PRTJikanData(i).Tensuu, "##,##0", ""))) & NUM_FORMAT(PRTJikanData(i).Tensuu, "##,##0", "")
                End If
                ' The people column (7 wide) and the sales column (12 wide) are appended for every
                ' row, labelled rows included.
                strBuf = strBuf & Space(7 - Len(NUM_FORMAT(PRTJikanData(i).Ninzuu, "##,##0", ""))) & NUM_FORMAT(PRTJikanData(i).Ninzuu, "##,##0", "")
                strBuf = strBuf & SP22
                strBuf = strBuf & Space(12 - Len(NUM_FORMAT(PRTJikanData(i).Uriage, "##,###,##0", ""))) & NUM_FORMAT(PRTJikanData(i).Uriage, "##,###,##0", "")

                '2013/03/01コピー箇所：43-45 修正内容：時間帯集計の列数を増やしたので以下の通り修正
                REPORT_WRT_CHG(strBuf, "")
            Next i
            '2013/03/01コピー箇所：43-45
            strBuf = KUGIRI_LINE
            REPORT_WRT_CHG(strBuf, "")

            '2013/03/01コピー箇所：50-57
            strBuf = "合計"   'PC版に合わせて
            strBuf = strBuf & Space(2)
            ' The totals are not recomputed from the rows above. They show whatever PRTTermData
            ' holds at this point, and the PLU report resets and refills Tensuu and Uriage in that
            ' record.
            strBuf = strBuf & Space(7 - Len(NUM_FORMAT(PRTTermData.Tensuu, "###,##0", ""))) & NUM_FORMAT(PRTTermData.Tensuu, "###,##0", "")
            strBuf = strBuf & Space(7 - Len(NUM_FORMAT(PRTTermData.Ninzuu, "###,##0", ""))) & NUM_FORMAT(PRTTermData.Ninzuu, "###,##0", "")
            strBuf = strBuf & SP22
            strBuf = strBuf & Space(12 - Len(NUM_FORMAT(PRTTermData.Uriage, "###,###,##0", ""))) & NUM_FORMAT(PRTTermData.Uriage, "###,###,##0", "")

            REPORT_WRT_CHG(strBuf, "")


            REPORT_WRITE("", 0, "", 0)

            REPORT_RECEIPT(SYS_RESNO, 1)    '印刷
            REPORT_FOOTER(1)        'フッタ

            Exit Sub

            'エラー
        Catch ex As Exception
            Call ERROR_MESSAGE("", "REPORT_JIKAN", ex.Message)
        End Try

    End Sub

    '*****************************************************************************************
    '　関数名　：REPORT_NEBIKI
    '　機能　　：値引・割引別レポートデータ印刷関数要求処理（点検・精算）
    '　備考　　：
    '*****************************************************************************************
    Public Sub TENKEN_REPORT_NEBIKI()
        ' Lists the discount entries in two lines each: a type label, a two-digit code and the
        ' name, then the count and amount. Each count and amount is added to local totals that are
        ' printed at the end.
        Dim i As Short
        Dim strBuf As String
        Dim iTENSUU As Integer
        Dim iNEBIKI As Integer

        Try
            REPORT_CLEAR()
            REPORT_TITLE("割引／値引")
            REPORT_WRITE("", 0, "", 0)

            If SYS_TENKEN_PRINT = 0 Then                 'バックアップ印字？
                '店名編集

                REPORT_TENMEI()
                REPORT_WRITE("", 0, "", 0)
            End If

            strBuf = "区分 ｺｰﾄﾞ名称" & SP21 & Space(5) & "回数" & Space(4) & SP22 & "値引額"
            REPORT_WRT_CHG(strBuf, "")

            '明細
            iTENSUU = 0 : iNEBIKI = 0

            ' The separator under the header is written only when rows exist. The one before the
            ' total is always written, so an empty list shows the header, one separator and zero
            ' totals.
            If PRTWARIMeisaiCount > 0 Then
                strBuf = KUGIRI_LINE
                REPORT_WRT_CHG(strBuf, "")

                For i = 0 To PRTWARIMeisaiCount - 1

                    '区分
                    Select Case PRTWARIData(i).KinouKBN
                        Case 1
                            strBuf = "単品"
                        Case 2
                            strBuf = "小計"
                        Case 3
                            strBuf = "ＭＭ"
                    End Select

                    ' The code is shown with at least two digits, for example 7 becomes "07",
                    ' while 123 stays "123".
                    strBuf = strBuf & Space(1) & CInt(PRTWARIData(i).WARICode).ToString("00")

                    ' SubStringB limits the name to 20 so that it fits on the label line.
                    strBuf = strBuf & Space(1) & SubStringB(PRTWARIData(i).WARIMeisyou, 20, 1)
                    REPORT_WRT_CHG(strBuf, "")
                    strBuf = ""
                    ' The second line is indented past the label columns so that the count and
                    ' amount line up under the header's 回数 and 値引額.
                    strBuf = strBuf & SP21 & SP22 & Space(18)
                    strBuf = strBuf & Space(4 - Len(NUM_FORMAT(PRTWARIData(i).Tensuu, "##0", ""))) & NUM_FORMAT(PRTWARIData(i).Tensuu, "##0", "") & Space(3)
                    strBuf = strBuf & Space(7 - Len(NUM_FORMAT(PRTWARIData(i).Waribiki, "###,##0", ""))) & NUM_FORMAT(PRTWARIData(i).Waribiki, "###,##0", "")
                    REPORT_WRT_CHG(strBuf, "")
                    ' The totals are kept in Integer variables and converted back with CStr for
                    ' NUM_FORMAT in the total line.
                    iTENSUU = iTENSUU + (PRTWARIData(i).Tensuu)
                    iNEBIKI = iNEBIKI + (PRTWARIData(i).Waribiki)
                Next i

            End If

            'トータル
            strBuf = KUGIRI_LINE
            REPORT_WRT_CHG(strBuf, "")

            strBuf = ""
            ' The total line uses the same 4-wide count and 7-wide amount columns as the detail
            ' lines, so the figures line up.
            strBuf = strBuf & SP21 & SP22 & Space(12) & "合計  "
            strBuf = strBuf & Space(4 - Len(NUM_FORMAT(CStr(iTENSUU), "##0", ""))) & NUM_FORMAT(CStr(iTENSUU), "##0", "") & Space(3)
            strBuf = strBuf & Space(7 - Len(NUM_FORMAT(CStr(iNEBIKI), "###,##0", ""))) & NUM_FORMAT(CStr(iNEBIKI), "###,##0", "")

            REPORT_WRT_CHG(strBuf, "")

            strBuf = ""
            REPORT_WRT_CHG(strBuf, "")

            ' This report always prints and adds the footer itself. It has no two-section mode.
            REPORT_RECEIPT(SYS_RESNO, 1)    '印刷
            REPORT_FOOTER(1)        'フッタ
            Exit Sub

            'エラー
        Catch ex As Exception
            Call ERROR_MESSAGE("", "REPORT_NEBIKI", ex.Message)
        End Try

    End Sub

End Module
