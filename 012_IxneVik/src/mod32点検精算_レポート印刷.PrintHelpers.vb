' Builds and prints the inspection and settlement reports. TENKEN_REPORT_CHUBUN writes a
' mid-category sales report one line at a time through REPORT_WRT_CHG. REPORT_WRT_CHG passes each
' line to REPORT_WRITE with a second argument of 0 when SYS_TENKEN_KUBUN is 1 and 1 when it is 2,
' and writes nothing for any other value. PRINT_IKKATU sends print kind "8" to PRINTER_PRINT, and
' when the kubun is 1 it shows and then clears a printing message around the call through
' Dsp_inji40. SUJI_HENSYU and SubStringB cut or pad text to a fixed width, with SubStringB
' counting Shift-JIS bytes rather than characters, and most routines report exceptions through
' ERROR_MESSAGE instead of throwing them.
Partial Module mod32点検精算_レポート印刷
    Public Sub TENKEN_REPORT_CHUBUN(Optional ByRef iMODE As String = "0", Optional iNEBKBN As Integer = 0) '点検帳票（中分類）＆保守釣り銭追加

        Try
            '20110616 順番修正
            Dim strLINE As String
            Dim i As Short
            Dim iKINGAKU As Integer ' 2009/01/11
            Dim wSUM As Single
            Dim DPER As Single

            wSUM = 0

            '帳票クリア
            REPORT_CLEAR()

            'タイトル印字　中分類売上
            REPORT_TITLE("中分類売上")

            REPORT_WRITE("", 0, "", 0)
            'NEW  TEN MEI
            If SYS_TENKEN_PRINT = 0 Then
                REPORT_TENMEI()
                REPORT_WRITE("", 0, "", 0)
            End If

            strLINE = ""

            '条件入力 ?
            strLINE = "分類／中分類" & SP00 & Space(8) & "点数" & Space(2) & "売上額"
            REPORT_WRT_CHG(strLINE)
            REPORT_WRT_CHG(KUGIRI_LINE)

            If PRTBumonMeisaiCount > 0 Then
                Dim OLD_BUNRUI As Integer
                OLD_BUNRUI = 0
                wSUM = 0

                ' A group heading is written whenever BumonGCode differs from the previous
                ' record's code. Because OLD_BUNRUI starts at 0, a first record in group 0 gets no
                ' heading, and a group split across separate runs of records gets its heading
                ' again.
                For i = 0 To PRTBumonMeisaiCount - 1

                    ' Each record except the last gets its net share of the term total as a
                    ' percent rounded to one decimal, for example 300 of 900 gives 33.3. The last
                    ' record takes 100 minus the running sum so the shares add to exactly 100, and
                    ' if the term total is 0 that last share is 100.
                    If i <> PRTBumonMeisaiCount - 1 Then
                        If PRTTermData.Uriage = 0 Then
                            DPER = 0
                        Else
                            DPER = (PRTBumonData(i).Uriage - PRTBumonData(i).Waribiki) / PRTTermData.Uriage
                            DPER = Math.Round(DPER * 100, 1, MidpointRounding.AwayFromZero)
                            wSUM = wSUM + DPER
                        End If
                    Else
                        DPER = 100 - wSUM
                    End If

                    If PRTBumonData(i).BumonGCode = OLD_BUNRUI Then
                    Else
                        strLINE = ""
                        ' Zero-pads the group code to 4 digits, so 12 becomes "0012". Right keeps
                        ' only the last 4 characters, so a 5-digit code loses its leading digit.
                        strLINE = strLINE & Right("0000" & PRTBumonData(i).BumonGCode, 4)
                        ' The group name is added only when the lookup succeeds; otherwise the
                        ' heading is just the code.
                        If M_BRUI_GET(PRTBumonData(i).BumonGCode) = True Then
                            strLINE = strLINE & Space(1) & M_BRUI.D0020
                        End If
                        REPORT_WRT_CHG(strLINE)
                        OLD_BUNRUI = PRTBumonData(i).BumonGCode

                    End If
                    ' The printed amount is the gross Uriage, not Uriage minus Waribiki as used
                    ' for the share.
                    iKINGAKU = PRTBumonData(i).Uriage

                    strLINE = ""
                    strLINE = strLINE & Right(Space(4) & PRTBumonData(i).BumonCode, 4)
                    strLINE = strLINE & Space(1) & KAN_FORMAT(PRTBumonData(i).BumonMeisyou, 7 + (SP00.Length \ 2))
                    ' NUM_FORMAT returns exactly as many characters as its format, so each Space
                    ' here is 1. The amount is formatted in full instead, since NUM_FORMAT would cut
                    ' one wider than 7 (1,234,567 to 234,567); one space always parts it from the count.
                    strLINE = strLINE & Space(5 - Len(NUM_FORMAT(PRTBumonData(i).Tensuu, "###0", ""))) & NUM_FORMAT(PRTBumonData(i).Tensuu, "###0", "")
                    ' For example, 12,345 is 6 characters and gets 2 spaces, while 1,234,567 is 9
                    ' characters and Math.Max still gives it 1 space.
                    strLINE = strLINE & Space(Math.Max(1, 8 - Len(Format(iKINGAKU, "###,##0")))) & Format(iKINGAKU, "###,##0")

                    REPORT_WRT_CHG(strLINE)

                Next i

            End If
            REPORT_WRT_CHG(KUGIRI_LINE)

            strLINE = ""
            strLINE = strLINE & "合計" & SP00 & Space(7)
            ' With NUM_FORMAT returning its format's length, the count gets 11 - 7 = 4 leading
            ' spaces and the amount 10 - 10 = 0.
            strLINE = strLINE & Space(11 - Len(NUM_FORMAT(PRTTermData.Tensuu, "###,##0", ""))) & NUM_FORMAT(PRTTermData.Tensuu, "###,##0", "")
            strLINE = strLINE & Space(10 - Len(NUM_FORMAT(PRTTermData.Uriage, "##,###,##0", ""))) & NUM_FORMAT(PRTTermData.Uriage, "##,###,##0", "")
            REPORT_WRT_CHG(strLINE)

            '20110616 番号指定出力
            REPORT_WRITE("", 0, "", 0)
            ' Prints the receipt number held in SYS_RESNO below the totals.
            REPORT_RECEIPT(SYS_RESNO, 1)
            ' フッター部　出力 2011/03/31　追加
            REPORT_FOOTER(1)

            Exit Sub
        Catch ex As Exception
            ERROR_MESSAGE("", "TENKEN_REPORT_CHUBUN", ex.Message)
        End Try

    End Sub

    Public Function SUJI_HENSYU(ByRef Suji As Integer, ByRef Keta As Short) As String

        SUJI_HENSYU = ""

        Try

            ' Right-aligns the comma-formatted number in Keta characters and cuts from the left,
            ' so 1234567 with Keta 5 gives "4,567".
            SUJI_HENSYU = Right(Space(Keta) & Suji.ToString("#,0"), Keta)

        Catch ex As Exception
            ERROR_MESSAGE("", " SUJI_HENSYU", ex.Message)

        End Try

    End Function

    Public Sub Dsp_inji40(ByVal iniType As Integer)
        Try

            If iniType <> 0 Then
                frm00MAIN.lblERRMSG.Text = "印字中！" '2009/01/06 に変更
            Else
                frm00MAIN.lblERRMSG.Text = ""
            End If

            ' DoEvents lets the label repaint before the caller starts a print that may block the
            ' UI thread.
            System.Windows.Forms.Application.DoEvents()
        Catch ex As Exception
            ERROR_MESSAGE("", "Dsp_inji40", ex.Message)
        Finally
        End Try

    End Sub

    Public Sub PRINT_IKKATU()

        Try


            ' Only kubun 1 shows the printing message; kubun 2 prints silently, and any other
            ' value prints nothing.
            If SYS_TENKEN_KUBUN = 1 Then

                Call Dsp_inji40(1)

                PRT_DENKBN = "8"
                PRINTER_PRINT(PRT_DENKBN, "0", 0)

                Call Dsp_inji40(0)


            ElseIf SYS_TENKEN_KUBUN = 2 Then

                PRT_DENKBN = "8"
                PRINTER_PRINT(PRT_DENKBN, "0", 0)
            End If

        Catch ex As Exception
            ERROR_MESSAGE("", "PRINT_IKKATU", ex.Message)
        Finally
        End Try

    End Sub

    Public Function SubStringB(ByRef iString As String, iLen As Integer, Optional iMode As Integer = 0) As String
        ' バイト数指定により 文字を 分割する
        SubStringB = ""
        Try
            Dim out_str As String = ""
            Dim in_chars As Integer = 0
            '20110616 検索条件エラー
            If iString.Length = 0 Then
            Else
                Dim encoding_shiftjis As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift-jis")
                Dim bytes As Byte() = encoding_shiftjis.GetBytes(iString)
                ' Decodes one byte more than allowed and drops the last character, so a
                ' double-byte character crossing the limit is removed. For example, "あい" with iLen
                ' 3 decodes 4 bytes and returns "あ", and "abcde" with iLen 3 returns "abc".
                If bytes.Length > iLen Then
                    Dim buff As String = System.Text.Encoding.GetEncoding("shift-jis").GetString(bytes, 0, iLen + 1)
                    out_str = buff.Substring(0, buff.Length - 1)
                Else
                    out_str = iString
                End If
                ' The byte count of the result sets how much padding mode 1 adds.
                in_chars = System.Text.Encoding.GetEncoding("shift-jis").GetBytes(out_str).Length
            End If
            If iMode = 1 Then
                ' Pads with spaces up to iLen bytes, so "あ" with iLen 3 gets 1 space and an empty
                ' input becomes iLen spaces.
                out_str = out_str & Space(iLen - in_chars)
            End If
            SubStringB = out_str
            Return SubStringB
        Catch ex As Exception
            ERROR_MESSAGE("", "SubStringB", ex.Message)
        End Try
    End Function

    Public Sub REPORT_WRT_CHG(inpDate As String, Optional ByRef strCNTROL As String = "")

        Try

            ' The control string is passed on unchanged; only the second argument to REPORT_WRITE
            ' depends on the kubun.
            Select Case SYS_TENKEN_KUBUN

                Case 1 '20110616 テスト印刷指示を追加

                    If strCNTROL <> "" Then
                        REPORT_WRITE(inpDate, 0, strCNTROL, 0)
                    Else
                        '売上管理印刷
                        REPORT_WRITE(inpDate, 0, "", 0)
                    End If

                Case 2

                    If strCNTROL <> "" Then
                        REPORT_WRITE(inpDate, 1, strCNTROL, 0)
                    Else
                        '売上管理印刷
                        REPORT_WRITE(inpDate, 1, "", 0)
                    End If

            End Select

            Exit Sub
        Catch ex As Exception
            ERROR_MESSAGE("", "REPORT_WRT_CHG", ex.Message)
        End Try

    End Sub


    Public Function ChgInt(iText As String) As Integer

        ' Empty text gives 0. Otherwise CInt converts the text, rounding "2.5" to 2, and
        ' non-numeric text throws to the caller because nothing here catches it.
        If iText.Length = 0 Then
            ChgInt = 0
        Else
            ChgInt = CInt(iText)
        End If

    End Function


    Public Sub CSV_FILE_WRT(strKUBUN As String, strKOMOKU1 As String, strSUBKOMOKU2 As String, ByRef strKINGAKU1 As String, ByRef strKINGAKU2 As String)

        Try

            Select Case strKUBUN

                Case "OPEN"

                Case "WRITE"


                Case "CLOSE"
            End Select

            Exit Sub
        Catch ex As Exception
            ERROR_MESSAGE("", "CSV_FILE_WRT", ex.Message)
        End Try

    End Sub

End Module
