' Draws four printed pages for accounts-receivable billing onto the page graphics: an invoice
' first page, an invoice continuation page, a billing and payment check list, and a receivable
' balance check list. Each method starts from a caller-supplied top and left origin and moves a
' running vertical cursor, WTOP, down the page, using a Far-aligned StringFormat for right-aligned
' text. All of them read shared state: the closing-date selection SYS_KAKE_SIME_SELECT, the
' customer record KAKE_SSET, the settings table M_SYSF_TB, and the rows in SEIKYU_KNJA_TB with
' their count SEIKYU_KNJA_CNT. The two check lists page through the rows with m_Page and m_MaxPage
' at 40 rows per page, while the two invoice pages pass detail printing to MEISAI_PRINT with
' P1_GYO or P2_GYO. Each call of the invoice first page also increments and saves a serial number
' in the settings table.
Partial Public Class frm66売掛_請求書
    Inherits System.Windows.Forms.Form

    '請求書印刷
    Private Sub SEIKYU_SYO(ByVal intTOP As Integer, ByVal intLEFT As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Builds the first invoice page: title and closing date, a framed recipient block on the
        ' left, the total amount, an issuer block on the right chosen by KAKE_SSET.D0130, and then
        ' detail rows from a fixed offset. Each call increments and saves the stored invoice
        ' number, so every call uses up a new number.
        Dim targetString As New System.Drawing.StringFormat

        ' With Far alignment the x passed to DrawString is the right edge of the text, so every
        ' right-aligned column below is positioned by its right end.
        targetString.Alignment = StringAlignment.Far        '印刷項目を右詰めする時に必要

        Dim sD As String
        Dim WTOP As Integer
        Dim WLEFT As Integer

        WTOP = intTOP
        WLEFT = intLEFT

        e.Graphics.DrawString("請　求　書", F(16, "P"), Brushes.Black, WLEFT + 400, WTOP)

        Dim iD As Date

        ' A 7-character selection is treated as year and month: "/01" is appended, then one month
        ' is added and one day removed, which gives the last day of that month (the 28th or 29th
        ' for February). Any other length is parsed as a full date.
        If SYS_KAKE_SIME_SELECT.Length = 7 Then
            iD = CDate(SYS_KAKE_SIME_SELECT & "/01")
            iD = iD.AddMonths(1).AddDays(-1)
        Else
            iD = CDate(SYS_KAKE_SIME_SELECT)
        End If


        e.Graphics.DrawString(iD.ToString("yyyy年MM月dd日") & " 締切分", F(9), Brushes.Black, WLEFT + 400, WTOP + 30)

        Dim LO_LEFT As Integer
        Dim LO_TOP As Integer
        Dim RO_LEFT As Integer
        Dim RO_TOP As Integer

        ' Default frame starts 5 left of the origin and is 350 wide and 170 tall.
        LO_LEFT = WLEFT - 5     'x座標：左上開始位置
        LO_TOP = WTOP           'ｙ座標：左上開始位置

        RO_LEFT = LO_LEFT + 350 '枠線の幅
        RO_TOP = LO_TOP + 170   '枠線の高さ

        '-------------------------------------------------------------------------------------------
        '●DBデータ[系0230]抽出　共通項目の0:OFF/1:ONを保持 044 2014/01/16
        '-------------------------------------------------------------------------------------------
        With M_SYSF_TB(300)
            ' When PARA4 is set it is read as four 4-digit numbers. The first two are added to the
            ' default top-left, and the last two give the right and bottom edges measured from the
            ' origin. For example, "0010002003600180" gives left WLEFT-5+10, top WTOP+20, right
            ' WLEFT+360, bottom WTOP+180.
            If .PARA4 <> "" Then
                '位置・サイズの変換
                LO_LEFT = LO_LEFT + CInt(Mid(.PARA4, 1, 4))   'x座標：左上開始位置
                LO_TOP = LO_TOP + CInt(Mid(.PARA4, 5, 4))     'ｙ座標：左上開始位置
                RO_LEFT = WLEFT + CInt(Mid(.PARA4, 9, 4))     '枠線の幅
                RO_TOP = WTOP + CInt(Mid(.PARA4, 13, 4))      '枠線の高さ
            End If
            '枠線の有/無
            If .PARA1 = "1" Then
                '外枠
                e.Graphics.DrawLine(P1B, LO_LEFT, LO_TOP, RO_LEFT, LO_TOP)
                '外枠
                e.Graphics.DrawLine(P1B, LO_LEFT, RO_TOP, RO_LEFT, RO_TOP)
                '外枠
                e.Graphics.DrawLine(P1B, LO_LEFT, LO_TOP, LO_LEFT, RO_TOP)
                '外枠
                e.Graphics.DrawLine(P1B, RO_LEFT, LO_TOP, RO_LEFT, RO_TOP)
            End If
        End With

        ' Recipient lines start 20 below the title origin, inside the frame.
        WTOP = WTOP + 20

        ' Postal code line, followed by the two address lines D0040 and D0050, each 20 lower.
        sD = "〒" & KAKE_SSET.D0060
        e.Graphics.DrawString(sD, F(9), Brushes.Black, WLEFT + 10, WTOP)
        WTOP = WTOP + 25

        e.Graphics.DrawString(KAKE_SSET.D0040, F(9), Brushes.Black, WLEFT + 10, WTOP)
        WTOP = WTOP + 20
        e.Graphics.DrawString(KAKE_SSET.D0050, F(9), Brushes.Black, WLEFT + 10, WTOP)
        WTOP = WTOP + 20

        If KAKE_SSET.D0030.Length < 16 Then
            e.Graphics.DrawString(KAKE_SSET.D0030, F(11), Brushes.Black, WLEFT + 10, WTOP + 20)

        Else
            e.Graphics.DrawString(Mid(KAKE_SSET.D0030, 1, 20), F(11), Brushes.Black, WLEFT + 10, WTOP)
            e.Graphics.DrawString(Mid(KAKE_SSET.D0030, 21), F(11), Brushes.Black, WLEFT + 10, WTOP + 18)
        End If

        ' Right-aligned 10 inside the frame's right edge, so a PARA4 override of RO_LEFT moves
        ' this honorific and the underline below with it.
        e.Graphics.DrawString("御中", F(10), Brushes.Black, RO_LEFT - 10, WTOP + 20, targetString)

        WTOP = WTOP + 40

        e.Graphics.DrawLine(P1B, WLEFT + 10, WTOP, RO_LEFT - 10, WTOP)

        WTOP = WTOP + 5
        ' When D0020 differs from the printed name D0030, D0020 is added in small type beneath the
        ' underline.
        If KAKE_SSET.D0020 <> KAKE_SSET.D0030 Then
            e.Graphics.DrawString("( " & KAKE_SSET.D0020 & " 様分 )", F(7), Brushes.Black, WLEFT + 10, WTOP)
        End If

        WTOP = WTOP + 60

        '-------------------------------------------------------------------------------------------
        '●DBデータ[系0230]抽出　共通項目の請求書文面1,2を保持 2015/03/19
        '-------------------------------------------------------------------------------------------
        If M_SYSF_TB(294).PARA3 = "" And M_SYSF_TB(294).PARA4 = "" Then
            ' The default is written back into the shared table, so later calls see it as already
            ' set. It applies only when both lines are empty, so a message with only a second line
            ' keeps a blank first line.
            M_SYSF_TB(294).PARA3 = "下記金額をご請求いたします。"      '空欄の場合デフォルトを設定
        End If
        e.Graphics.DrawString(M_SYSF_TB(294).PARA3, F(10), Brushes.Black, WLEFT, WTOP)
        WTOP = WTOP + 17
        e.Graphics.DrawString(M_SYSF_TB(294).PARA4, F(10), Brushes.Black, WLEFT, WTOP)

        WTOP = WTOP + 20

        ' Empty two-cell box at the right edge, 50 wide per cell and 40 tall.
        e.Graphics.DrawLine(P1B, WLEFT + 550, WTOP, WLEFT + 650, WTOP)

        e.Graphics.DrawLine(P1B, WLEFT + 550, WTOP, WLEFT + 550, WTOP + 40)
        e.Graphics.DrawLine(P1B, WLEFT + 600, WTOP, WLEFT + 600, WTOP + 40)
        e.Graphics.DrawLine(P1B, WLEFT + 650, WTOP, WLEFT + 650, WTOP + 40)

        e.Graphics.DrawLine(P1B, WLEFT + 550, WTOP + 40, WLEFT + 650, WTOP + 40)

        ' UKIN starts at 0 and sums 売掛残高 over every row, not only one page's rows, so no rows
        ' gives 0. An Integer sum raises OverflowException if it goes past the Integer range.
        Dim UKIN As Integer

        For j As Integer = 0 To SEIKYU_KNJA_CNT - 1
            UKIN = UKIN + SEIKYU_KNJA_TB(j).売掛残高
        Next


        WTOP = WTOP + 9

        ' The "C" format uses the current culture's currency format, with a trailing "-" appended.
        ' The amount is right-aligned at x 340, inside the 350-wide rule drawn below it.
        e.Graphics.DrawString(UKIN.ToString("C") & "-", F(20), Brushes.Black, WLEFT + 340, WTOP, targetString)
        WTOP = WTOP + 12
        e.Graphics.DrawString("御請求額", F(11), Brushes.Black, WLEFT + 90, WTOP, targetString)

        WTOP = WTOP + 19

        e.Graphics.DrawLine(P1B, WLEFT, WTOP, WLEFT + 350, WTOP)

        ' The cursor returns to the origin for the issuer column, where every line is
        ' right-aligned at x 650.
        WTOP = intTOP

        Dim T1 As String
        ' The issue date comes from the clock at print time, not from the closing date.
        T1 = Now.ToString("yyyy年M月d日")

        e.Graphics.DrawString("発行日 " & T1, F(7), Brushes.Black, WLEFT + 650, WTOP, targetString)

        ' The counter in row 292 PARA1 is kept as text. It is parsed, incremented, stored back,
        ' copied into W_SYSF_TB slot 0 with a count of 1, and passed to M_SYSF_UPD(0) before
        ' printing. For example, "41" becomes "42" and prints as "No.0042". An empty PARA1 makes
        ' CInt throw.
        M_SYSF_TB(292).PARA1 = CStr(CInt(M_SYSF_TB(292).PARA1) + 1)
        W_SYSF_TB(0) = M_SYSF_TB(292)
        W_SYSF_CNT = 1
        M_SYSF_UPD(0)

        WTOP = WTOP + 16

        ' D4 pads to at least four digits; larger numbers print in full.
        e.Graphics.DrawString("No." & CInt(M_SYSF_TB(292).PARA1).ToString("D4"), F(8), Brushes.Black, WLEFT + 650, WTOP, targetString)

        ' D0130 = "2" takes the issuer details from rows 287, 288 and 246 and the seal line from
        ' 289 PARA3. Any other value uses rows 290, 291 and 245 and 289 PARA2. Both branches use
        ' the same layout.
        If KAKE_SSET.D0130 = "2" Then
            WTOP = WTOP + 40
            e.Graphics.DrawString("〒" & M_SYSF_TB(288).PARA3 & " " & M_SYSF_TB(287).PARA2, F(8), Brushes.Black, WLEFT + 650, WTOP, targetString)
            WTOP = WTOP + 16
            e.Graphics.DrawString(M_SYSF_TB(287).PARA3, F(8), Brushes.Black, WLEFT + 650, WTOP, targetString)
            WTOP = WTOP + 18
            '-------------------------------------------------------------------------------------------
            '●□電子印鑑イメージを読み取る
            '-------------------------------------------------------------------------------------------
            If System.IO.File.Exists(M_SYSF_TB(297).PARA4) = True Then
                e.Graphics.DrawString(M_SYSF_TB(287).PARA1, F(11), Brushes.Black, WLEFT + 640, WTOP, targetString)
                Using imageNew As Image = Image.FromFile(M_SYSF_TB(297).PARA4)
                    e.Graphics.DrawImage(imageNew, WLEFT + 635, WTOP - 10, imageNew.Width, imageNew.Height)
                End Using

            Else
                e.Graphics.DrawString(M_SYSF_TB(287).PARA1, F(11), Brushes.Black, WLEFT + 650, WTOP, targetString)
            End If


            '-------------------------------------------------------------------------------------------
            '●DBデータ[系0230]抽出　共通項目の社印を印字 037 2013/12/9
            '-------------------------------------------------------------------------------------------
            If M_SYSF_TB(289).PARA3 <> "" Then
                WTOP = WTOP + 18
                e.Graphics.DrawString(M_SYSF_TB(289).PARA3, F(10), Brushes.Black, WLEFT + 650, WTOP, targetString)
            End If

            WTOP = WTOP + 22

            ' The "TEL " prefix is written into the stored value itself, so later calls find it
            ' already present and do not add it again.
            If Mid(M_SYSF_TB(287).PARA4, 1, 3) <> "TEL" Then
                M_SYSF_TB(287).PARA4 = "TEL " & M_SYSF_TB(287).PARA4
            End If
            ' FAX is added only when its value is longer than one character. The combined line
            ' drops to size 8, and the telephone-only line prints at size 9.
            If M_SYSF_TB(246).PARA1.Length > 1 Then
                e.Graphics.DrawString(M_SYSF_TB(287).PARA4 & "  FAX " & M_SYSF_TB(246).PARA1, F(8), Brushes.Black, WLEFT + 650, WTOP, targetString)
            Else
                e.Graphics.DrawString(M_SYSF_TB(287).PARA4, F(9), Brushes.Black, WLEFT + 650, WTOP, targetString)
            End If

            '-------------------------------------------------------------------------------------------
            '●DBデータ[系0230]抽出　共通項目の請求振込先を表示するか確認。 099 2015/3/19
            '-------------------------------------------------------------------------------------------
            If M_SYSF_TB(294).PARA2 = "1" Then
                WTOP = WTOP + 30
                e.Graphics.DrawString("取引銀行　" & M_SYSF_TB(288).PARA1 & " " & M_SYSF_TB(288).PARA2, F(7), Brushes.Black, WLEFT + 650, WTOP, targetString)
                WTOP = WTOP + 16
                e.Graphics.DrawString("口座名義　" & M_SYSF_TB(288).PARA4, F(7), Brushes.Black, WLEFT + 650, WTOP, targetString)
            Else
                WTOP = WTOP + 46
            End If
        Else
            ' Same layout as the branch above, but drawn from rows 290 and 291.
            WTOP = WTOP + 40
            e.Graphics.DrawString("〒" & M_SYSF_TB(291).PARA3 & " " & M_SYSF_TB(290).PARA2, F(8), Brushes.Black, WLEFT + 650, WTOP, targetString)
            WTOP = WTOP + 16
            e.Graphics.DrawString(M_SYSF_TB(290).PARA3, F(8), Brushes.Black, WLEFT + 650, WTOP, targetString)
            WTOP = WTOP + 18
            '-------------------------------------------------------------------------------------------
            '●□電子印鑑イメージを読み取る
            '-------------------------------------------------------------------------------------------
            If System.IO.File.Exists(M_SYSF_TB(297).PARA4) = True Then
                e.Graphics.DrawString(M_SYSF_TB(290).PARA1, F(11), Brushes.Black, WLEFT + 640, WTOP, targetString)
                Using imageNew As Image = Image.FromFile(M_SYSF_TB(297).PARA4)
                    e.Graphics.DrawImage(imageNew, WLEFT + 635, WTOP - 10, imageNew.Width, imageNew.Height)
                End Using

            Else
                e.Graphics.DrawString(M_SYSF_TB(290).PARA1, F(11), Brushes.Black, WLEFT + 650, WTOP, targetString)
            End If

            '-------------------------------------------------------------------------------------------
            '●DBデータ[系0230]抽出　共通項目の社印を印字 037 2013/12/9
            '-------------------------------------------------------------------------------------------
            If M_SYSF_TB(289).PARA2 <> "" Then
                WTOP = WTOP + 18
                e.Graphics.DrawString(M_SYSF_TB(289).PARA2, F(10), Brushes.Black, WLEFT + 650, WTOP, targetString)
            End If

            WTOP = WTOP + 22

            ' Same in-place "TEL " prefixing, applied to row 290.
            If Mid(M_SYSF_TB(290).PARA4, 1, 3) <> "TEL" Then
                M_SYSF_TB(290).PARA4 = "TEL " & M_SYSF_TB(290).PARA4
            End If
            If M_SYSF_TB(245).PARA1.Length > 1 Then
                e.Graphics.DrawString(M_SYSF_TB(290).PARA4 & "  FAX " & M_SYSF_TB(245).PARA1, F(8), Brushes.Black, WLEFT + 650, WTOP, targetString)
            Else
                e.Graphics.DrawString(M_SYSF_TB(290).PARA4, F(9), Brushes.Black, WLEFT + 650, WTOP, targetString)
            End If

            '-------------------------------------------------------------------------------------------
            '●DBデータ[系0230]抽出　共通項目の請求振込先を表示するか確認。 099 2015/3/19
            '-------------------------------------------------------------------------------------------
            If M_SYSF_TB(294).PARA2 = "1" Then
                WTOP = WTOP + 30
                e.Graphics.DrawString("取引銀行　" & M_SYSF_TB(291).PARA1 & " " & M_SYSF_TB(291).PARA2, F(7), Brushes.Black, WLEFT + 650, WTOP, targetString)
                WTOP = WTOP + 16
                e.Graphics.DrawString("口座名義　" & M_SYSF_TB(291).PARA4, F(7), Brushes.Black, WLEFT + 650, WTOP, targetString)
            Else
                WTOP = WTOP + 46
            End If

        End If

        ' Details start at a fixed 279 below the origin, however far WTOP has moved, so the header
        ' block must fit above that point.
        MEISAI_PRINT(intLEFT, intTOP + 279, P1_GYO, e)

    End Sub

    '請求入金チェックリスト
    Private Sub SEIKYU_SYO_CHECK(ByVal intTOP As Integer, ByVal intLEFT As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Draws one page of the billing and payment check list, 40 rows per page, starting at
        ' index (m_Page-1)*40. For example, page 3 shows indexes 80 to 119, numbered 81 to 120.
        ' The loop stops early when rows run out, so m_Page must start at 1.
        Dim targetString As New System.Drawing.StringFormat

        targetString.Alignment = StringAlignment.Far        '印刷項目を右詰めする時に必要

        Dim WTOP As Integer
        Dim WLEFT As Integer

        WTOP = intTOP
        WLEFT = intLEFT

        e.Graphics.DrawString("請求入金チェックリスト", F(16, "P"), Brushes.Black, WLEFT, WTOP)

        Dim iD As Date

        ' Same closing-date rule as the invoice page.
        If SYS_KAKE_SIME_SELECT.Length = 7 Then
            iD = CDate(SYS_KAKE_SIME_SELECT & "/01")
            iD = iD.AddMonths(1).AddDays(-1)
        Else
            iD = CDate(SYS_KAKE_SIME_SELECT)
        End If

        e.Graphics.DrawString(iD.ToString("yyyy年MM月dd日") & " 締切分", F(9), Brushes.Black, WLEFT, WTOP + 30)

        WTOP = WTOP + 50

        e.Graphics.DrawLine(P1B, WLEFT, WTOP, WLEFT + 650, WTOP)

        Dim WGYO As Short
        ' Rows per page; also sets how many shading bands are tested.
        WGYO = 40

        '-------------------------------------------------------------------------------------------
        '●DBデータ[系0230]抽出　共通項目の1行おきか確認。 099 2015/3/19
        '-------------------------------------------------------------------------------------------
        If M_SYSF_TB(299).PARA3 = "1" Then
            For i As Short = 0 To WGYO - 1
                Dim SS As Integer
                SS = WTOP + 19 + (25 * i)
                If i Mod 2 = 1 Then
                    e.Graphics.FillRectangle(Brushes.AliceBlue, WLEFT, SS, 650, 25)
                End If
            Next
        End If

        WTOP = WTOP + 3
        e.Graphics.DrawString("No.", F(8), Brushes.Black, WLEFT + 8, WTOP)
        e.Graphics.DrawString("患者氏名", F(8), Brushes.Black, WLEFT + 40, WTOP)
        e.Graphics.DrawString("請求金額", F(8), Brushes.Black, WLEFT + 300, WTOP, targetString)
        e.Graphics.DrawString("入金金額", F(8), Brushes.Black, WLEFT + 380, WTOP, targetString)
        e.Graphics.DrawString("売掛残高", F(8), Brushes.Black, WLEFT + 460, WTOP, targetString)
        e.Graphics.DrawString("当月領収書数", F(8), Brushes.Black, WLEFT + 540, WTOP, targetString)
        e.Graphics.DrawString("過去領収書数", F(8), Brushes.Black, WLEFT + 620, WTOP, targetString)

        WTOP = WTOP + 14
        e.Graphics.DrawLine(P1B, WLEFT, WTOP, WLEFT + 650, WTOP)
        WTOP = WTOP + 2
        e.Graphics.DrawLine(P1B, WLEFT, WTOP, WLEFT + 650, WTOP)

        For iG As Short = 0 To WGYO - 1

            Dim IX As Integer
            IX = 0

            ' Global row index for this page slot; see the paging example above.
            IX = (m_Page - 1) * WGYO + iG

            If IX > SEIKYU_KNJA_CNT - 1 Then
                Exit For
            End If

            WTOP = WTOP + 5
            e.Graphics.DrawString(CStr(IX + 1), F(9), Brushes.Black, WLEFT + 30, WTOP - 1, targetString)
            e.Graphics.DrawString(SEIKYU_KNJA_TB(IX).D0030, F(10), Brushes.Black, WLEFT + 40, WTOP - 1)

            ' "#,#" prints zero as an empty string, so zero amounts and counts appear blank.
            e.Graphics.DrawString(SEIKYU_KNJA_TB(IX).売掛金額.ToString("#,#"), F(9), Brushes.Black, WLEFT + 300, WTOP, targetString)
            ' The payment column shows the previous month's payment plus this period's payment.
            e.Graphics.DrawString((SEIKYU_KNJA_TB(IX).前月入金 + SEIKYU_KNJA_TB(IX).入金金額).ToString("#,#"), F(9), Brushes.Black, WLEFT + 380, WTOP, targetString)
            e.Graphics.DrawString(SEIKYU_KNJA_TB(IX).売掛残高.ToString("#,#"), F(9), Brushes.Black, WLEFT + 460, WTOP, targetString)
            e.Graphics.DrawString(SEIKYU_KNJA_TB(IX).売掛件数.ToString("#,#"), F(9), Brushes.Black, WLEFT + 540, WTOP, targetString)
            e.Graphics.DrawString(SEIKYU_KNJA_TB(IX).売掛数２.ToString("#,#"), F(9), Brushes.Black, WLEFT + 620, WTOP, targetString)

            WTOP = WTOP + 18
            e.Graphics.DrawLine(P1B, WLEFT, WTOP, WLEFT + 650, WTOP)

        Next

        ' The page footer sits at a fixed y of 1100, whatever the origin.
        WTOP = 1100

        e.Graphics.DrawString(m_Page & " / " & m_MaxPage, F(9), Brushes.Black, WLEFT + 290, WTOP)

    End Sub

    '売掛残高チェックリスト
    Private Sub URIKAKE_ZAN_CHECK(ByVal intTOP As Integer, ByVal intLEFT As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Draws one page of the balance check list, 40 rows per page with the same paging as the
        ' check list above. Rows are grouped by consecutive equal D0030: the ID and name print
        ' only on a group's first row or on a page's first row, and a rule is drawn only at a
        ' group's end.
        Dim targetString As New System.Drawing.StringFormat

        targetString.Alignment = StringAlignment.Far        '印刷項目を右詰めする時に必要

        Dim WTOP As Integer
        Dim WLEFT As Integer

        WTOP = intTOP
        WLEFT = intLEFT

        e.Graphics.DrawString("売掛残高チェックリスト", F(16, "P"), Brushes.Black, WLEFT, WTOP)

        Dim iD As Date

        If SYS_KAKE_SIME_SELECT.Length = 7 Then
            iD = CDate(SYS_KAKE_SIME_SELECT & "/01")
            iD = iD.AddMonths(1).AddDays(-1)
        Else
            iD = CDate(SYS_KAKE_SIME_SELECT)
        End If

        Dim T1 As String
        ' The header joins the customer's D0010 and D0020, ten spaces, and the as-of date.
        T1 = KAKE_SSET.D0010 & " " & KAKE_SSET.D0020 & Space(10) & iD.ToString("yyyy年MM月dd日") & " 時点"

        e.Graphics.DrawString(T1, F(9), Brushes.Black, WLEFT, WTOP + 30)

        WTOP = WTOP + 50

        e.Graphics.DrawLine(P1B, WLEFT, WTOP, WLEFT + 650, WTOP)

        Dim WGYO As Short
        WGYO = 40

        '-------------------------------------------------------------------------------------------
        '●DBデータ[系0230]抽出　共通項目の1行おきか確認 099 2015/3/19
        '-------------------------------------------------------------------------------------------
        If M_SYSF_TB(299).PARA3 = "1" Then
            For i As Short = 0 To WGYO - 1
                Dim SS As Integer
                SS = WTOP + 19 + (25 * i)
                If i Mod 2 = 1 Then
                    e.Graphics.FillRectangle(Brushes.AliceBlue, WLEFT, SS, 650, 25)
                End If
            Next
        End If

        WTOP = WTOP + 3
        e.Graphics.DrawString("患者ID", F(8), Brushes.Black, WLEFT, WTOP)
        e.Graphics.DrawString("患者氏名", F(8), Brushes.Black, WLEFT + 100, WTOP)
        e.Graphics.DrawString("締　　日", F(8), Brushes.Black, WLEFT + 330, WTOP)
        e.Graphics.DrawString("請求金額", F(8), Brushes.Black, WLEFT + 490, WTOP, targetString)
        e.Graphics.DrawString("入金金額", F(8), Brushes.Black, WLEFT + 570, WTOP, targetString)
        e.Graphics.DrawString("売掛残高", F(8), Brushes.Black, WLEFT + 650, WTOP, targetString)

        WTOP = WTOP + 14
        e.Graphics.DrawLine(P1B, WLEFT, WTOP, WLEFT + 650, WTOP)
        WTOP = WTOP + 2
        e.Graphics.DrawLine(P1B, WLEFT, WTOP, WLEFT + 650, WTOP)

        For IGYO As Short = 0 To WGYO - 1

            Dim IX As Integer
            IX = 0

            IX = (m_Page - 1) * WGYO + IGYO

            If IX > SEIKYU_KNJA_CNT - 1 Then
                Exit For
            End If

            WTOP = WTOP + 5
            ' The first row of each page always repeats the ID and name, so a group that continues
            ' across pages is still labelled.
            If IGYO = 0 Then
                e.Graphics.DrawString(CStr(SEIKYU_KNJA_TB(IX).D0010), F(9), Brushes.Black, WLEFT, WTOP - 1)
                e.Graphics.DrawString(SEIKYU_KNJA_TB(IX).D0030, F(10), Brushes.Black, WLEFT + 100, WTOP - 1)

            Else
                If SEIKYU_KNJA_TB(IX).D0030 <> SEIKYU_KNJA_TB(IX - 1).D0030 Then
                    e.Graphics.DrawString(CStr(SEIKYU_KNJA_TB(IX).D0010), F(9), Brushes.Black, WLEFT, WTOP - 1)
                    e.Graphics.DrawString(SEIKYU_KNJA_TB(IX).D0030, F(10), Brushes.Black, WLEFT + 100, WTOP - 1)
                End If
            End If

            e.Graphics.DrawString(TEXT_TO_DATE(SEIKYU_KNJA_TB(IX).締日), F(9), Brushes.Black, WLEFT + 310, WTOP)
            e.Graphics.DrawString(SEIKYU_KNJA_TB(IX).売掛金額.ToString("#,#"), F(9), Brushes.Black, WLEFT + 490, WTOP, targetString)
            e.Graphics.DrawString((SEIKYU_KNJA_TB(IX).前月入金 + SEIKYU_KNJA_TB(IX).入金金額).ToString("#,#"), F(9), Brushes.Black, WLEFT + 570, WTOP, targetString)
            e.Graphics.DrawString(SEIKYU_KNJA_TB(IX).売掛残高.ToString("#,#"), F(9), Brushes.Black, WLEFT + 650, WTOP, targetString)

            WTOP = WTOP + 18

            ' A rule closes the last slot on the page and the last row overall. Because those
            ' cases are handled first, the Else branch runs only when IX+1 is still a valid row.
            If IGYO = WGYO - 1 Or IX = SEIKYU_KNJA_CNT - 1 Then
                e.Graphics.DrawLine(P1B, WLEFT, WTOP, WLEFT + 650, WTOP)
            Else
                If SEIKYU_KNJA_TB(IX).D0030 <> SEIKYU_KNJA_TB(IX + 1).D0030 Then
                    e.Graphics.DrawLine(P1B, WLEFT, WTOP, WLEFT + 650, WTOP)
                End If
            End If

        Next

        WTOP = 1100

        e.Graphics.DrawString(m_Page & " / " & m_MaxPage, F(9), Brushes.Black, WLEFT + 290, WTOP)

    End Sub

    Private Sub SEIKYU_SYO2(ByVal intTOP As Integer, ByVal intLEFT As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Continuation invoice page: the recipient name with "様" and a right-aligned "[ 続き ]"
        ' marker, then detail rows 50 below the origin using P2_GYO. It prints no total and does
        ' not touch the invoice number.
        Dim targetString As New System.Drawing.StringFormat

        targetString.Alignment = StringAlignment.Far        '印刷項目を右詰めする時に必要

        Dim WTOP As Integer
        Dim WLEFT As Integer

        WTOP = intTOP
        WLEFT = intLEFT

        WTOP = intTOP + 20

        e.Graphics.DrawString(KAKE_SSET.D0030 & " 様", F(11), Brushes.Black, WLEFT, WTOP)

        e.Graphics.DrawString("[ 続き ]", F(8), Brushes.Black, WLEFT + 650, WTOP, targetString)

        MEISAI_PRINT(intLEFT, intTOP + 50, P2_GYO, e)

    End Sub
End Class
