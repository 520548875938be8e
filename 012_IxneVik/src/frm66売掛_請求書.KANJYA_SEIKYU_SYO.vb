' Draws one page of a billing statement onto the print graphics. When m_Ryosyu is 1 it draws the
' receipt wording instead. The left column holds the addressee and the amount, taken from the row
' SEIKYU_KNJA_TB(m_Page - 1) and from the DM_KNJA record that DM_KNJA_GET loads. The right column
' restarts at the top and holds the issue date, a running number and a sender block built from
' M_SYSF_TB settings rows. The detail lines are handed to KANJYA_MEISAI_PRINT or
' KANJYA_MEISAI_PRINT_YOKO, and the page ends with either a tear-off receipt or a bordered message
' box. Along the way the method writes back into shared state: DM_KNJA fields, some M_SYSF_TB
' values, the saved counter in row 292 and RYOSYU_NO.
Partial Public Class frm66売掛_請求書
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' intTOP and intLEFT are the page origin, and every coordinate below is an offset from them.
    ''' w_top moves down as each line is drawn, and it is reset to intTOP once, when the right-hand
    ''' column starts.
    ''' </summary>
    Private Sub KANJYA_SEIKYU_SYO(intTOP As Integer, intLEFT As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' With far alignment, the x passed to DrawString is the right edge of the text, so every
        ' string drawn with sf ends at that x. The object is disposed at the very end of the
        ' method.
        Dim sf As StringFormat = New StringFormat
        sf.Alignment = StringAlignment.Far

        Dim w_top As Integer = intTOP
        Dim w_left As Integer = intLEFT

        w_top = intTOP
        If m_Ryosyu = 1 Then
            e.Graphics.DrawString("領　収　書", F(16, "P", ""), Brushes.Black, w_left + 400, w_top)
        Else
            e.Graphics.DrawString("請　求　書", F(16, "P", ""), Brushes.Black, w_left + 400, w_top) '20/10/28
        End If

        Dim W_DATE As DateTime
        ' A seven-character closing value is read as a year and month: the 1st of that month, plus
        ' one month, minus one day, gives the month's last day. April gives the 30th, and February
        ' gives the 28th or 29th. Any other length is converted as a full date.
        If SYS_KAKE_SIME_SELECT.Length = 7 Then
            W_DATE = CDate(SYS_KAKE_SIME_SELECT + "/01")
            W_DATE = W_DATE.AddMonths(1).AddDays(-1)
        Else
            W_DATE = CDate(SYS_KAKE_SIME_SELECT)
        End If
        e.Graphics.DrawString(W_DATE.ToString("yyyy年M月d日") & " 締切分", F(9, "", ""), Brushes.Black, w_left + 400, w_top + 30)

        ' The period range is printed only when row 293 PARA3 is "1" and the closing kind is
        ' month-end. It runs from the 1st of the W_DATE month to W_DATE.
        Select Case M_SYSF_TB(293).PARA3
            Case "1"
                Select Case SYS_KAKE_SIME_KUBUN
                    Case "月末"
                        e.Graphics.DrawString("（ " & W_DATE.ToString("yyyy年M月") & "1日 ～ " & W_DATE.ToString("yyyy年M月d日") & " ）", F(8, "", ""), Brushes.Black, w_left + 390, w_top + 50)
                End Select
        End Select
        Dim x_left As Integer
        Dim x_top As Integer
        Dim x_right As Integer
        Dim x_bottom As Integer

        ' The default frame is the addressee area, 355 wide and 170 tall, from intLEFT-5 to
        ' intLEFT+350.
        x_left = w_left - 5
        x_top = w_top
        x_right = w_left + 350
        x_bottom = w_top + 170

        ' PARA4 holds four 4-digit fields that are read at positions 1, 5, 9 and 13. The first two
        ' are added to the default start point, while the last two are measured from w_left/w_top
        ' themselves. For example, "0010002003600180" gives a start of (intLEFT+5, intTOP+20) and
        ' an end of (intLEFT+360, intTOP+180). A non-numeric field makes CInt throw.
        If M_SYSF_TB(300).PARA4 <> "" Then
            x_left = x_left + CInt(Mid(M_SYSF_TB(300).PARA4, 1, 4))             'x始点
            x_top = x_top + CInt(Mid(M_SYSF_TB(300).PARA4, 5, 4))             'y始点
            x_right = w_left + CInt(Mid(M_SYSF_TB(300).PARA4, 9, 4))          'x終点
            x_bottom = w_top + CInt(Mid(M_SYSF_TB(300).PARA4, 13, 4))         'y終点
        End If

        'ﾊﾟﾗﾒｰﾀ1 = 区切り線1
        If M_SYSF_TB(300).PARA1 = "1" Then
            ' The box is drawn only when row 300 PARA1 is "1". x_right is still used below to
            ' place the honorific and the rule, whether or not the box is drawn.
            e.Graphics.DrawLine(P1B, x_left, x_top, x_right, x_top)        '上
            e.Graphics.DrawLine(P1B, x_left, x_bottom, x_right, x_bottom)  '下
            e.Graphics.DrawLine(P1B, x_left, x_top, x_left, x_bottom)      '左
            e.Graphics.DrawLine(P1B, x_right, x_top, x_right, x_bottom)    '右
        End If

        ' When the row has a nonzero D0010 and DM_KNJA_GET returns True, the mailing fields in
        ' DM_KNJA are adjusted in place for the drawing below. When D0170 is "0", the postal code
        ' and address come from D0070/D0080, the second address line is cleared and the name comes
        ' from the billing row. Otherwise, only an empty D0210 is filled from the billing row. In
        ' every other case DM_KNJA is used exactly as it stands.
        If SEIKYU_KNJA_TB(m_Page - 1).D0010 <> 0 Then
            If DM_KNJA_GET(SEIKYU_KNJA_TB(m_Page - 1).D0010, "") Then
                If DM_KNJA.D0170 = "0" Then
                    DM_KNJA.D0180 = DM_KNJA.D0070
                    DM_KNJA.D0190 = DM_KNJA.D0080
                    DM_KNJA.D0200 = ""
                    DM_KNJA.D0210 = SEIKYU_KNJA_TB(m_Page - 1).D0030
                Else
                    If DM_KNJA.D0210 = "" Then
                        DM_KNJA.D0210 = SEIKYU_KNJA_TB(m_Page - 1).D0030
                    End If
                End If
            End If
        End If
        Dim intCNT As Integer = 0

        ' The second test holds only for a six-digit D0010 that starts with 999. For example,
        ' 999123 rebuilds as "999"&"123", which is equal, while 1234 rebuilds as 999234. In that
        ' case, or when KAKE_SSET.D0120 is 1, the addressee comes from KAKE_SSET with 御中.
        ' Otherwise it comes from DM_KNJA with 様.
        If KAKE_SSET.D0120 = 1 Or KAKE_KNJA.D0010 = CDbl("999" & Strings.Right(KAKE_KNJA.D0010.ToString, 3)) Then
            w_top = w_top + 20
            e.Graphics.DrawString("〒" & KAKE_SSET.D0060, F(9, "", ""), Brushes.Black, w_left + 10, w_top)
            w_top = w_top + 25
            e.Graphics.DrawString(KAKE_SSET.D0040, F(9, "", ""), Brushes.Black, w_left + 10, w_top)
            w_top = w_top + 20
            e.Graphics.DrawString(KAKE_SSET.D0050, F(9, "", ""), Brushes.Black, w_left + 10, w_top)
            w_top = w_top + 20
            ' A name shorter than 16 characters is drawn on one line, 20 lower. A longer name is
            ' cut into 20 characters plus the rest on a second line. A name of 16 to 20 characters
            ' therefore fits wholly on the first line, and the second line is empty.
            If KAKE_SSET.D0030.Length < 16 Then
                e.Graphics.DrawString(KAKE_SSET.D0030, F(11, "", ""), Brushes.Black, w_left + 10, w_top + 20)
            Else
                e.Graphics.DrawString(Mid(KAKE_SSET.D0030, 1, 20), F(11, "", ""), Brushes.Black, w_left + 10, w_top)
                e.Graphics.DrawString(Mid(KAKE_SSET.D0030, 21), F(11, "", ""), Brushes.Black, w_left + 10, w_top + 18)
            End If
            e.Graphics.DrawString("御中", F(10, "", ""), Brushes.Black, x_right - 10, w_top + 20, sf)

            w_top = w_top + 40
            e.Graphics.DrawLine(P1B, w_left + 10, w_top, x_right - 10, w_top)
            w_top = w_top + 5
            ' The "様分" note is printed only when D0020 differs from the addressee name D0030.
            If KAKE_SSET.D0020 <> KAKE_SSET.D0030 Then
                e.Graphics.DrawString("( " & KAKE_SSET.D0020 & " 様分 )", F(7, "", ""), Brushes.Black, w_left + 10, w_top)
            End If
        Else
            w_top = w_top + 20
            ' Row 244 PARA1 "0" hides the postal code and both address lines. w_top still advances
            ' by the same amounts, so the name and rule below stay in place. The postal code is
            ' split 3+4, so "1234567" prints as 〒123-4567.
            If M_SYSF_TB(244).PARA1 <> "0" Then
                If DM_KNJA.D0180 <> "" Then
                    e.Graphics.DrawString("〒" & Mid(DM_KNJA.D0180, 1, 3) & "-" & Mid(DM_KNJA.D0180, 4, 4), F(9, "", ""), Brushes.Black, w_left + 10, w_top)
                End If
            End If
            ' This splits a one-line address into two, but only when no second line exists yet.
            ' The cut is at the first half-width space, otherwise at the first full-width space,
            ' otherwise after character 25 when LenB exceeds 50. For example, "ABC DEF GHI"
            ' becomes "ABC" and "DEF GHI". The split is written back into DM_KNJA.
            If DM_KNJA.D0200 = "" Then
                Dim wrkSpl() As String = DM_KNJA.D0190.Split(New Char() {" "c})
                If wrkSpl.Length = 1 Then
                    Dim wrkSpl2() As String = DM_KNJA.D0190.Split(New Char() {"　"c})
                    If wrkSpl2.Length = 1 Then
                        If LenB(DM_KNJA.D0190) > 50 Then
                            DM_KNJA.D0200 = Mid(DM_KNJA.D0190, 26)
                            DM_KNJA.D0190 = Mid(DM_KNJA.D0190, 1, 25)
                        End If
                    Else
                        DM_KNJA.D0200 = Trim(Mid(DM_KNJA.D0190, wrkSpl2(0).Length + 1))
                        DM_KNJA.D0190 = wrkSpl2(0)
                    End If
                Else
                    DM_KNJA.D0200 = Trim(Mid(DM_KNJA.D0190, wrkSpl(0).Length + 1))
                    DM_KNJA.D0190 = wrkSpl(0)
                End If
            End If
            w_top = w_top + 25
            If M_SYSF_TB(244).PARA1 <> "0" Then
                e.Graphics.DrawString(DM_KNJA.D0190, F(9, "", ""), Brushes.Black, w_left + 10, w_top)
            End If
            w_top = w_top + 20
            If M_SYSF_TB(244).PARA1 <> "0" Then
                e.Graphics.DrawString(DM_KNJA.D0200, F(9, "", ""), Brushes.Black, w_left + 10, w_top)
            End If

            w_top = w_top + 20

            ' The same 16/20 rule as the KAKE_SSET branch is applied to the name in D0210.
            intCNT = DM_KNJA.D0210.Length

            If intCNT < 16 Then
                e.Graphics.DrawString(DM_KNJA.D0210, F(11, "", ""), Brushes.Black, w_left + 10, w_top + 20)
            Else
                e.Graphics.DrawString(Mid(DM_KNJA.D0210, 1, 20), F(11, "", ""), Brushes.Black, w_left + 10, w_top)
                e.Graphics.DrawString(Mid(DM_KNJA.D0210, 21), F(11, "", ""), Brushes.Black, w_left + 10, w_top + 18)
            End If
            e.Graphics.DrawString("様", F(10, "", ""), Brushes.Black, x_right - 10, w_top + 20, sf)

            w_top = w_top + 40
            e.Graphics.DrawLine(P1B, w_left + 10, w_top, x_right - 10, w_top)
            w_top = w_top + 5
            Dim W_RYOSYU_NO As String = ""
            ' The record number is zero-padded to ten digits, so 123 prints as 0000000123. A zero
            ' number adds nothing.
            If SEIKYU_KNJA_TB(m_Page - 1).D0010 <> 0 Then
                W_RYOSYU_NO = W_RYOSYU_NO & SEIKYU_KNJA_TB(m_Page - 1).D0010.ToString("D10")
            End If

            ' The usage note is appended only when D0170 is not "0" and the addressee name differs
            ' from the billing row's name. The parenthesised line is skipped when both parts are
            ' empty.
            If DM_KNJA.D0170 <> "0" Then
                If DM_KNJA.D0210 <> SEIKYU_KNJA_TB(m_Page - 1).D0030 Then
                    W_RYOSYU_NO = W_RYOSYU_NO & " " & SEIKYU_KNJA_TB(m_Page - 1).D0030 & "様 ご利用分　"  '会社以外
                End If
            End If

            If W_RYOSYU_NO <> "" Then
                e.Graphics.DrawString("( " & W_RYOSYU_NO & ")", F(9, "", ""), Brushes.Black, w_left + 10, w_top)
            End If
        End If
        ' Both branches add 97 to w_top in total, so the amount lands at the same height for a
        ' receipt and for an invoice.
        If m_Ryosyu = 1 Then
            w_top = w_top + 60
            e.Graphics.DrawString("下記金額を領収いたしました。", F(10, "", ""), Brushes.Black, w_left, w_top)
            w_top = w_top + 37
        Else
            ' When both message lines are empty, a default first line is written into the shared
            ' settings row, so it stays set for later pages.
            If M_SYSF_TB(294).PARA3 = "" And M_SYSF_TB(294).PARA4 = "" Then M_SYSF_TB(294).PARA3 = "下記金額をご請求いたします。"
            w_top = w_top + 60
            e.Graphics.DrawString(M_SYSF_TB(294).PARA3, F(10, "", ""), Brushes.Black, w_left, w_top)
            w_top = w_top + 17
            e.Graphics.DrawString(M_SYSF_TB(294).PARA4, F(10, "", ""), Brushes.Black, w_left, w_top)
            w_top = w_top + 20

        End If

        '請求金額
        w_top = w_top + 9
        Dim w_CNT As Integer = 0
        ' Row 299 PARA4 "1" prints the billed amount as is. Any other value prints the balance:
        ' billed 50000 less received 20000 prints 30000.
        If M_SYSF_TB(299).PARA4 = "1" Then
            w_CNT = SEIKYU_KNJA_TB(m_Page - 1).売掛金額
        Else
            w_CNT = SEIKYU_KNJA_TB(m_Page - 1).売掛金額 - SEIKYU_KNJA_TB(m_Page - 1).入金金額
        End If


        ' "C" formats w_CNT as currency in the current culture with a trailing "-". The text is
        ' right-aligned so that it ends at w_left+340.
        e.Graphics.DrawString(w_CNT.ToString("C") & "-", F(20, "", ""), Brushes.Black, w_left + 340, w_top, sf)
        w_top = w_top + 12
        If m_Ryosyu = 1 Then
            e.Graphics.DrawString("領収金額", F(11, "", ""), Brushes.Black, w_left + 90, w_top, sf)
        Else
            e.Graphics.DrawString("御請求額", F(11, "", ""), Brushes.Black, w_left + 90, w_top, sf)
        End If
        ' These three setting lines are placed relative to the amount line, 25 above to 5 below
        ' it, in the middle column.
        e.Graphics.DrawString(M_SYSF_TB(298).PARA1, F(9, "", ""), Brushes.Black, w_left + 390, w_top - 25)
        e.Graphics.DrawString(M_SYSF_TB(298).PARA2, F(9, "", ""), Brushes.Black, w_left + 390, w_top - 10)
        e.Graphics.DrawString(M_SYSF_TB(298).PARA3, F(9, "", ""), Brushes.Black, w_left + 390, w_top + 5)
        w_top = w_top + 19
        e.Graphics.DrawLine(P1B, w_left, w_top, w_left + 350, w_top)

        '左indent
        Dim w_indent As Integer = w_left
        ' The same row 293 setting that adds the period range also shifts the right-hand column
        ' 380 further right.
        If M_SYSF_TB(293).PARA3 = "1" Then
            w_indent = w_indent + 380
        End If

        'コメント印字
        w_top = intTOP
        ' For an invoice, today's date is used, unless row 294 PARA1 parses as a date strictly
        ' within 14 days of today. In that case the stored text is printed as written. For
        ' example, a date 10 days ago is used, and one 20 days ago is not. For a receipt, row 243
        ' PARA1 "1" prints PARA2 reformatted, and otherwise blanks are left to fill in by hand.
        Dim LRS As String = ""
        If m_Ryosyu = 0 Then
            LRS = Now.ToString("yyyy年M月d日")
            If IsDate(M_SYSF_TB(294).PARA1) Then
                Dim w_days As Integer = DateDiff(DateInterval.Day, CDate(M_SYSF_TB(294).PARA1), Now)
                If w_days < 15 And w_days > -15 Then
                    LRS = M_SYSF_TB(294).PARA1
                End If
            End If
        Else
            If M_SYSF_TB(243).PARA1 = "1" Then
                LRS = CDate(M_SYSF_TB(243).PARA2).ToString("yyyy年M月d日")
            Else
                LRS = "　　年 　月 　日"
            End If
        End If
        e.Graphics.DrawString("発行日 " & LRS, F(7, "", ""), Brushes.Black, w_indent + 650, w_top, sf)

        'No.次の番号
        M_SYSF_TB(292).PARA1 = CInt(M_SYSF_TB(292).PARA1) + 1
        W_SYSF_TB(0) = M_SYSF_TB(292)
        W_SYSF_CNT = 1
        M_SYSF_UPD(0)
        w_top = w_top + 16
        e.Graphics.DrawString("No." & CInt(M_SYSF_TB(292).PARA1).ToString("D4"), F(8, "", ""), Brushes.Black, w_indent + 650, w_top, sf)

        ' When D0130 is "2", the sender block is built from rows 287/288/246 and row 289 PARA3.
        ' Any other value uses rows 290/291/245, row 289 PARA2 and the registration lines.
        If KAKE_SSET.D0130 = "2" Then
            '会社
            w_top = w_top + 40
            e.Graphics.DrawString("〒" & M_SYSF_TB(288).PARA3 & " " & M_SYSF_TB(287).PARA2, F(8, "", ""), Brushes.Black, w_indent + 650, w_top, sf)
            w_top = w_top + 16
            e.Graphics.DrawString(M_SYSF_TB(287).PARA3, F(8, "", ""), Brushes.Black, w_indent + 650, w_top, sf)

            '電話
            w_top = w_top + 18  '20221102
            ' When the image file named in row 297 PARA4 exists, the name is shifted 10 left and
            ' the image is drawn at its own pixel size at w_left+635, not at w_indent. The image
            ' is disposed at once so the file is released.
            If System.IO.File.Exists(M_SYSF_TB(297).PARA4) Then
                e.Graphics.DrawString(M_SYSF_TB(287).PARA1, F(11, "", ""), Brushes.Black, w_indent + 640, w_top, sf)
                Dim img As Image = Image.FromFile(M_SYSF_TB(297).PARA4)
                e.Graphics.DrawImage(img, w_left + 635, w_top - 10, img.Width, img.Height)
                img.Dispose()
            Else
                e.Graphics.DrawString(M_SYSF_TB(287).PARA1, F(11, "", ""), Brushes.Black, w_indent + 650, w_top, sf)
            End If
            If M_SYSF_TB(289).PARA3 <> "" Then
                w_top = w_top + 18
                e.Graphics.DrawString(M_SYSF_TB(289).PARA3, F(10, "", ""), Brushes.Black, w_indent + 650, w_top, sf)
            End If
            w_top = w_top + 22
            ' The "TEL " prefix is written back into the settings row, so the test keeps later
            ' pages from adding it twice.
            If Mid(M_SYSF_TB(287).PARA4, 1, 3) <> "TEL" Then
                M_SYSF_TB(287).PARA4 = "TEL " + M_SYSF_TB(287).PARA4
            End If
            ' The FAX number is appended, in a smaller font, only when it is longer than one
            ' character.
            If M_SYSF_TB(246).PARA1.Length > 1 Then
                e.Graphics.DrawString(M_SYSF_TB(287).PARA4 & "  FAX " & M_SYSF_TB(246).PARA1, F(8, "", ""), Brushes.Black, w_indent + 650, w_top, sf)
            Else
                e.Graphics.DrawString(M_SYSF_TB(287).PARA4, F(9, "", ""), Brushes.Black, w_indent + 650, w_top, sf)
            End If

            '支払
            If m_Ryosyu = 0 Then
                If M_SYSF_TB(294).PARA2 = "1" Then
                    If M_SYSF_TB(288).PARA1 <> "" Then
                        w_top = w_top + 30
                        e.Graphics.DrawString("取引銀行　" & M_SYSF_TB(288).PARA1 & " " & M_SYSF_TB(288).PARA2, F(7, "", ""), Brushes.Black, w_indent + 650, w_top, sf)
                        w_top = w_top + 16
                        e.Graphics.DrawString("口座名義　" & M_SYSF_TB(288).PARA4, F(7, "", ""), Brushes.Black, w_indent + 650, w_top, sf)
                    Else
                        w_top = w_top + 46
                    End If
                Else
                    w_top = w_top + 46
                End If
            Else
                w_top = w_top + 46
            End If

        Else
            '農協
            w_top = w_top + 40
            e.Graphics.DrawString("〒" & M_SYSF_TB(291).PARA3 & " " & M_SYSF_TB(290).PARA2, F(8, "", ""), Brushes.Black, w_indent + 650, w_top, sf)
            w_top = w_top + 16
            e.Graphics.DrawString(M_SYSF_TB(290).PARA3, F(8, "", ""), Brushes.Black, w_indent + 650, w_top, sf) ' 20/10/28
            '電話
            w_top = w_top + 18
            ' This is the same image rule as the other sender block: the image's x is based on
            ' w_left, while the text is based on w_indent.
            If System.IO.File.Exists(M_SYSF_TB(297).PARA4) Then
                e.Graphics.DrawString(M_SYSF_TB(290).PARA1, F(11, "", ""), Brushes.Black, w_indent + 640, w_top, sf)
                Dim img As Image = Image.FromFile(M_SYSF_TB(297).PARA4)
                e.Graphics.DrawImage(img, w_left + 635, w_top - 10, img.Width, img.Height)
                img.Dispose()
            Else
                e.Graphics.DrawString(M_SYSF_TB(290).PARA1, F(11, "", ""), Brushes.Black, w_indent + 650, w_top, sf) ' 20/10/09
            End If

            If M_SYSF_TB(289).PARA2 <> "" Then
                w_top = w_top + 18
                e.Graphics.DrawString(M_SYSF_TB(289).PARA2, F(10, "", ""), Brushes.Black, w_indent + 650, w_top, sf) ' 20/10/28
            End If
            w_top = w_top + 22  ' 20221102
            ' The prefix is written back into row 290, the same as for row 287 above.
            If Mid(M_SYSF_TB(290).PARA4, 1, 3) <> "TEL" Then
                M_SYSF_TB(290).PARA4 = "TEL " + M_SYSF_TB(290).PARA4
            End If
            If M_SYSF_TB(245).PARA1.Length > 1 Then
                e.Graphics.DrawString(M_SYSF_TB(290).PARA4 & "  FAX " & M_SYSF_TB(245).PARA1, F(8, "", ""), Brushes.Black, w_indent + 650, w_top, sf)
            Else
                e.Graphics.DrawString(M_SYSF_TB(290).PARA4, F(9, "", ""), Brushes.Black, w_indent + 650, w_top, sf)
            End If
            '支払
            If m_Ryosyu = 0 Then
                If M_SYSF_TB(294).PARA2 = "1" Then
                    If M_SYSF_TB(291).PARA1 <> "" Then
                        w_top = w_top + 30
                        e.Graphics.DrawString("取引銀行　" & M_SYSF_TB(291).PARA1 & " " & M_SYSF_TB(291).PARA2, F(7, "", ""), Brushes.Black, w_indent + 650, w_top, sf)
                        w_top = w_top + 16
                        e.Graphics.DrawString("口座名義　" & M_SYSF_TB(291).PARA4, F(7, "", ""), Brushes.Black, w_indent + 650, w_top, sf)
                    Else
                        w_top = w_top + 46
                    End If
                Else
                    w_top = w_top + 46
                End If
            Else
                w_top = w_top + 46
            End If

            ' When a registration number exists, two right-aligned lines are printed. The one with
            ' the smaller LenB is padded with spaces and a final "." to the other's LenB. For
            ' example, LenB 20 against 30 adds 9 spaces and a period. Without the period,
            ' DrawString's default layout ignores trailing spaces and the padding would have no
            ' effect.
            If M_SYSF_TB(26).PARA2 <> "" Then
                Dim wsTOUROKU1 As String = "適格請求書　" & M_SYSF_TB(26).PARA1
                Dim wsTOUROKU2 As String = "発行事業者　登録番号：" & M_SYSF_TB(26).PARA2
                If LenB(wsTOUROKU1) > LenB(wsTOUROKU2) Then
                    wsTOUROKU2 = wsTOUROKU2 + Space(LenB(wsTOUROKU1) - LenB(wsTOUROKU2) - 1) & "."
                ElseIf LenB(wsTOUROKU1) < LenB(wsTOUROKU2) Then
                    wsTOUROKU1 = wsTOUROKU1 + Space(LenB(wsTOUROKU2) - LenB(wsTOUROKU1) - 1) & "."
                End If

                e.Graphics.DrawString(wsTOUROKU1, F(6, "G", ""), Brushes.Black, w_indent + 650, w_top + 30, sf)
                e.Graphics.DrawString(wsTOUROKU2, F(6, "G", ""), Brushes.Black, w_indent + 650, w_top + 40, sf)
            End If
        End If

        ' The page counter mk_Page/mk_MaxPage is drawn 105 below where the sender block ended. The
        ' detail lines then start 279 below intTOP. The row 293 setting picks the YOKO variant
        ' with 15 and w_indent, otherwise the plain one with 17 and w_left.
        If M_SYSF_TB(293).PARA3 = "1" Then
            If mk_Page = 1 Then
                e.Graphics.DrawString(mk_Page & "/" & mk_MaxPage, F(8, "", ""), Brushes.Black, w_indent + 640, w_top + 105, sf)
                KANJYA_MEISAI_PRINT_YOKO(intLEFT, intTOP + 279, 15, e)
            Else
                e.Graphics.DrawString(mk_Page & "/" & mk_MaxPage, F(8, "", ""), Brushes.Black, w_indent + 640, w_top + 105, sf)
                KANJYA_MEISAI_PRINT_YOKO(intLEFT, intTOP + 279, 15, e)
            End If
        Else
            If mk_Page = 1 Then
                e.Graphics.DrawString(mk_Page & "/" & mk_MaxPage, F(8, "", ""), Brushes.Black, w_left + 640, w_top + 105, sf)
                KANJYA_MEISAI_PRINT(intLEFT, intTOP + 279, 17, e)
            Else
                e.Graphics.DrawString(mk_Page & "/" & mk_MaxPage, F(8, "", ""), Brushes.Black, w_left + 640, w_top + 105, sf)
                KANJYA_MEISAI_PRINT(intLEFT, intTOP + 279, 17, e)
            End If
        End If

        ' With row 297 PARA3 "1", a dashed cut line is drawn 658 below the sender block and a
        ' receipt stub is drawn under it. Otherwise a titled box is drawn there. Setting DashStyle
        ' changes the shared pen P1D for any later use.
        If M_SYSF_TB(297).PARA3 = "1" Then
            Dim w_keori As Integer = w_top + 658
            w_top = w_keori
            P1D.DashStyle = Drawing2D.DashStyle.Dash
            e.Graphics.DrawLine(P1D, w_left, w_top, w_left + 650, w_top)
            '領収証
            w_top = w_top + 30
            e.Graphics.DrawString("領　収　書", F(16, "P", ""), Brushes.Black, w_left + 290, w_top)
            ' The record is fetched again and its return value is not checked. Only the D0170 "0"
            ' case resets the address fields here.
            DM_KNJA_GET(SEIKYU_KNJA_TB(m_Page - 1).D0010, "")
            If DM_KNJA.D0170 = "0" Then
                DM_KNJA.D0180 = DM_KNJA.D0070
                DM_KNJA.D0190 = DM_KNJA.D0080
                DM_KNJA.D0200 = ""
                DM_KNJA.D0210 = SEIKYU_KNJA_TB(m_Page - 1).D0030
            End If
            w_top = w_top + 30
            ' The name size steps down as its LenB grows: below 21 gives 16pt with two full-width
            ' spaces before 様, and 37 or more gives 11pt with no gap.
            intCNT = LenB(DM_KNJA.D0210)
            If intCNT < 21 Then
                e.Graphics.DrawString(DM_KNJA.D0210 & "　　様", F(16, "", ""), Brushes.Black, w_left + 10, w_top)
            ElseIf intCNT < 27 Then
                e.Graphics.DrawString(DM_KNJA.D0210 & "　様", F(16, "", ""), Brushes.Black, w_left + 10, w_top)
            ElseIf intCNT < 31 Then
                e.Graphics.DrawString(DM_KNJA.D0210 & " 様", F(14, "", ""), Brushes.Black, w_left + 10, w_top)
            ElseIf intCNT < 37 Then
                e.Graphics.DrawString(DM_KNJA.D0210 & " 様", F(12, "", ""), Brushes.Black, w_left + 10, w_top)
            Else
                e.Graphics.DrawString(DM_KNJA.D0210 & "様", F(11, "", ""), Brushes.Black, w_left + 10, w_top)
            End If
            w_top = w_top + 30
            e.Graphics.DrawLine(P1B, w_left, w_top, w_left + 350, w_top)
            w_top = w_top + 5

            If DM_KNJA.D0170 = "0" Then
                e.Graphics.DrawString("( " & SEIKYU_KNJA_TB(m_Page - 1).D0010.ToString("D10") & ")", F(9, "", ""), Brushes.Black, w_left + 10, w_top)
            Else
                e.Graphics.DrawString("( " & SEIKYU_KNJA_TB(m_Page - 1).D0010.ToString("D10") & " " & SEIKYU_KNJA_TB(m_Page - 1).D0030 & "様 ご利用分 )", F(9, "", ""), Brushes.Black, w_left + 10, w_top)
            End If
            w_top = w_top + 40
            e.Graphics.DrawString("以下の金額を領収致しました。( " & W_DATE.ToString("yyyy年M月d日") & " 締切分 )", F(9, "", ""), Brushes.Black, w_left, w_top)
            w_top = w_top + 17
            w_top = w_top + 20

            '請求金額
            w_top = w_top + 9
            ' The stub prints the billed amount 売掛金額 directly, whatever row 299 PARA4 holds.
            e.Graphics.DrawString(SEIKYU_KNJA_TB(m_Page - 1).売掛金額.ToString("C") & "-", F(20, "", ""), Brushes.Black, w_left + 340, w_top, sf)
            w_top = w_top + 12
            e.Graphics.DrawString("御領収額", F(11, "", ""), Brushes.Black, w_left + 90, w_top, sf)
            w_top = w_top + 19
            e.Graphics.DrawLine(P1B, w_left, w_top, w_left + 350, w_top)

            '発行日
            w_top = w_keori + 30
            e.Graphics.DrawString("発行日 　　　　　年　　月　　日", F(8, "", ""), Brushes.Black, w_left + 650, w_top, sf)
            '伝票番号
            RYOSYU_NO = GET_RECEIPT_NO(2, False)
            w_top = w_top + 16
            e.Graphics.DrawString("No." & RYOSYU_NO.ToString("D4"), F(8, "", ""), Brushes.Black, w_left + 650, w_top, sf)

            '農協
            w_top = w_top + 100
            e.Graphics.DrawString("〒" & M_SYSF_TB(291).PARA3 & " " & M_SYSF_TB(290).PARA2, F(8, "", ""), Brushes.Black, w_left + 650, w_top, sf)
            w_top = w_top + 16
            e.Graphics.DrawString(M_SYSF_TB(290).PARA3, F(8, "", ""), Brushes.Black, w_left + 650, w_top, sf) ' 20/10/28

            '電話
            w_top = w_top + 18
            If System.IO.File.Exists(M_SYSF_TB(297).PARA4) Then
                e.Graphics.DrawString(M_SYSF_TB(290).PARA1, F(11, "", ""), Brushes.Black, w_left + 640, w_top, sf) ' 20/10/09
                Dim img As Image = Image.FromFile(M_SYSF_TB(297).PARA4)
                e.Graphics.DrawImage(img, w_left + 635, w_top - 10, img.Width, img.Height)
                img.Dispose()
            Else
                e.Graphics.DrawString(M_SYSF_TB(290).PARA1, F(11, "", ""), Brushes.Black, w_left + 650, w_top, sf) ' 20/10/09
            End If

        Else
            ' The box hangs 20 below the title line. Its top, left and right sides are drawn
            ' first, and the bottom is drawn once the 200-unit height has been added.
            w_top = w_top + 655
            e.Graphics.DrawString(M_SYSF_TB(295).PARA1, F(11, "", ""), Brushes.Black, w_left + 10, w_top)
            w_top = w_top + 20
            e.Graphics.DrawLine(P1B, w_left, w_top, w_left + 650, w_top)
            e.Graphics.DrawLine(P1B, w_left, w_top, w_left, w_top + 200)
            e.Graphics.DrawLine(P1B, w_left + 650, w_top, w_left + 650, w_top + 200)

            ' An invoice prints five text lines from rows 295/296, and a receipt prints four from
            ' rows 296/297, at 20-unit steps.
            If m_Ryosyu = 0 Then
                e.Graphics.DrawString(M_SYSF_TB(295).PARA2, F(11, "", ""), Brushes.Black, w_left + 10, w_top + 10)
                e.Graphics.DrawString(M_SYSF_TB(295).PARA3, F(11, "", ""), Brushes.Black, w_left + 10, w_top + 30)
                e.Graphics.DrawString(M_SYSF_TB(295).PARA4, F(11, "", ""), Brushes.Black, w_left + 10, w_top + 50)
                e.Graphics.DrawString(M_SYSF_TB(296).PARA1, F(11, "", ""), Brushes.Black, w_left + 10, w_top + 70)
                e.Graphics.DrawString(M_SYSF_TB(296).PARA2, F(11, "", ""), Brushes.Black, w_left + 10, w_top + 90)
            Else
                e.Graphics.DrawString(M_SYSF_TB(296).PARA3, F(11, "", ""), Brushes.Black, w_left + 10, w_top + 10)
                e.Graphics.DrawString(M_SYSF_TB(296).PARA4, F(11, "", ""), Brushes.Black, w_left + 10, w_top + 30)
                e.Graphics.DrawString(M_SYSF_TB(297).PARA1, F(11, "", ""), Brushes.Black, w_left + 10, w_top + 50)
                e.Graphics.DrawString(M_SYSF_TB(297).PARA2, F(11, "", ""), Brushes.Black, w_left + 10, w_top + 70)
            End If
            w_top = w_top + 200
            e.Graphics.DrawLine(P1B, w_left, w_top, w_left + 650, w_top)
        End If
        ' sf is created in this method and is not passed anywhere that keeps it, so it is released
        ' here once all drawing is done.
        sf.Dispose()

    End Sub


End Class
