' Draws a one-page table of reception counts split into nine columns (eight age bands plus a
' total) and three rows (male, female, total), with each cell showing a count and a percentage.
' The method works down the page with a running Y: first the title and condition text, then the
' store and period line, the header grid, the age headings, the dotted dividers, the row labels
' and finally the figures. The numbers come from the SEI_NENREI_SYUKEI array and the header text
' from M_SYSF_TB and the two month combo boxes, so all of these must be filled before printing. It
' also sets the shared page counters and briefly changes the dash style of the shared pen P1G.
Partial Public Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form

    Public Sub 年齢別性別受付状況_印刷(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim M_StringFormat As New System.Drawing.StringFormat
        M_StringFormat.Alignment = StringAlignment.Far

        Dim YI As Integer = SYS_PRINT_TOP
        Dim XI As Integer = 50
        Dim YL As Integer = 56
        Dim XL As Integer = 100
        ' XPOS is the right edge of the table: 50 + 60 for the label column + 9 × 100 = 1010. The
        ' date and page text are right-aligned against it.
        Dim XPOS As Int16 = XI + 60 + XL * 9

        ' The page counters are fixed at 1 of 1, because the whole table is drawn in one pass.
        m_Page = 1
        m_Pmax = 1

        Dim Y As Integer
        Dim X As Integer

        Y = YI
        X = XI + 5

        e.Graphics.DrawString("■年齢別・性別受付状況", F(12, "", ""), Brushes.Black, XI, Y)
        e.Graphics.DrawString(SYS_PRINT_JYOKEN, F(9, "", ""), Brushes.Black, 225, Y + 3)
        e.Graphics.DrawString(Format(Now, "yyyy/MM/dd HH:mm"), F(6, "", ""), Brushes.Black, XPOS, Y, M_StringFormat)

        Y = Y + 22

        Dim S As String

        S = "店舗 ： "
        ' When the first setting is "00000" it is left out, so only the second entry's value
        ' follows the label.
        If M_SYSF_TB(1).PARA1 <> "00000" Then
            S = S + M_SYSF_TB(1).PARA1 + " "
        End If
        S = S + M_SYSF_TB(2).PARA1

        S = S + Space(20)
        S = S + "集計年月 ： " + cmbYYMM1.Text
        ' A single month prints alone, and a range "from ～ to" is printed only when the two
        ' selections differ.
        If cmbYYMM1.Text <> cmbYYMM2.Text Then
            S = S + " ～ " + cmbYYMM2.Text
        End If

        e.Graphics.DrawString(S, F(9, "", ""), Brushes.Black, XI, Y)
        e.Graphics.DrawString("PAGE " + CStr(m_Page) + " / " + CStr(m_Pmax), F(7, "", ""), Brushes.Black, XPOS, Y, M_StringFormat)

        Y = Y + 15
        e.Graphics.DrawLine(P1B, XI, Y, XPOS, Y)
        ' This diagonal crosses the 60-wide label cell, with the age heading above it and the sex
        ' heading below it.
        e.Graphics.DrawLine(P1B, XI, Y, XI + 60, Y + 20)

        ' YD is the bottom of the table: 22 below the header top plus YL (56), which leaves room
        ' for three rows spaced 18 apart.
        Dim YD As Int16 = Y + 22 + YL
        X = XI
        e.Graphics.DrawLine(P1B, X, Y, X, YD)
        X = X + 60
        e.Graphics.DrawLine(P1B, X, Y, X, YD)
        ' The eleven vertical lines fall at x = 50, 110, 210, …, 1010. The inner dividers are
        ' grey, and the ones at 910 and 1010 are black to set off the total column.
        X = X + XL
        e.Graphics.DrawLine(P1G, X, Y, X, YD)
        X = X + XL
        e.Graphics.DrawLine(P1G, X, Y, X, YD)
        X = X + XL
        e.Graphics.DrawLine(P1G, X, Y, X, YD)
        X = X + XL
        e.Graphics.DrawLine(P1G, X, Y, X, YD)
        X = X + XL
        e.Graphics.DrawLine(P1G, X, Y, X, YD)
        X = X + XL
        e.Graphics.DrawLine(P1G, X, Y, X, YD)
        X = X + XL
        e.Graphics.DrawLine(P1G, X, Y, X, YD)
        X = X + XL
        e.Graphics.DrawLine(P1B, X, Y, X, YD)
        X = X + XL
        e.Graphics.DrawLine(P1B, X, Y, X, YD)


        e.Graphics.DrawString("年齢", F(7, "", ""), Brushes.Black, XI + 35, Y + 2)
        e.Graphics.DrawString("性別", F(7, "", ""), Brushes.Black, XI + 5, Y + 10)

        Y = Y + 5

        ' Each heading starts at 135, 235, …, which is 25 into a column beginning at 110.
        X = XI - 15
        X = X + XL
        e.Graphics.DrawString("10歳未満", F(9, "", ""), Brushes.Black, X, Y)
        X = X + XL
        e.Graphics.DrawString(" 10歳代", F(9, "", ""), Brushes.Black, X, Y)
        X = X + XL
        e.Graphics.DrawString(" 20歳代", F(9, "", ""), Brushes.Black, X, Y)
        X = X + XL
        e.Graphics.DrawString(" 30歳代", F(9, "", ""), Brushes.Black, X, Y)
        X = X + XL
        e.Graphics.DrawString(" 40歳代", F(9, "", ""), Brushes.Black, X, Y)
        X = X + XL
        e.Graphics.DrawString(" 50歳代", F(9, "", ""), Brushes.Black, X, Y)
        X = X + XL
        e.Graphics.DrawString("60～74歳", F(9, "", ""), Brushes.Black, X, Y)
        X = X + XL
        e.Graphics.DrawString("75歳以上", F(9, "", ""), Brushes.Black, X, Y)
        X = X + XL
        e.Graphics.DrawString("合計人数", F(9, "", ""), Brushes.Black, X, Y)

        Y = Y + 15
        e.Graphics.DrawLine(P1B, XI, Y, XPOS, Y)
        e.Graphics.DrawLine(P1B, XI, Y + 2, XPOS, Y + 2)

        ' P1G is shared, so the dot style is reset to Solid after these lines. Without the reset,
        ' later grey lines such as the rule above the total row would also print dotted.
        P1G.DashStyle = Drawing2D.DashStyle.Dot

        ' These nine dividers, at 165, 265, …, 965, split each column into a count part and a
        ' percentage part.
        X = XI + 15
        X = X + XL
        e.Graphics.DrawLine(P1G, X, Y, X, YD)
        X = X + XL
        e.Graphics.DrawLine(P1G, X, Y, X, YD)
        X = X + XL
        e.Graphics.DrawLine(P1G, X, Y, X, YD)
        X = X + XL
        e.Graphics.DrawLine(P1G, X, Y, X, YD)
        X = X + XL
        e.Graphics.DrawLine(P1G, X, Y, X, YD)
        X = X + XL
        e.Graphics.DrawLine(P1G, X, Y, X, YD)
        X = X + XL
        e.Graphics.DrawLine(P1G, X, Y, X, YD)
        X = X + XL
        e.Graphics.DrawLine(P1G, X, Y, X, YD)
        X = X + XL
        e.Graphics.DrawLine(P1G, X, Y, X, YD)

        P1G.DashStyle = Drawing2D.DashStyle.Solid

        Y = Y + 6
        X = 65
        e.Graphics.DrawString("男性", F(9, "", ""), Brushes.Black, X, Y)
        e.Graphics.DrawString("女性", F(9, "", ""), Brushes.Black, X, Y + 18)

        e.Graphics.DrawLine(P1G, XI, Y + 32, XPOS, Y + 32)
        e.Graphics.DrawString("合計", F(9, "", ""), Brushes.Black, X, Y + 36)

        Dim I As Integer
        ' Row 0 is male, row 1 female and row 2 total, and column 8 is the total column.
        Dim T As Double = CDbl(SEI_NENREI_SYUKEI(2, 8))

        For I = 0 To 8
            ' X starts at 65, so the first count is right-aligned at 165 on the dotted divider.
            ' Its percentage sits at 207, just inside the column edge at 210.
            X = X + XL
            e.Graphics.DrawString(CStr(SEI_NENREI_SYUKEI(0, I)), F(9, "", ""), Brushes.Black, X, Y, M_StringFormat)
            ' Every percentage divides by SEI_NENREI_SYUKEI(2, 8), the total row's total column,
            ' so the male and female rows are shares of the grand total, not of their own row.
            ' When that total is zero, the percentage is printed as 0.0%.
            e.Graphics.DrawString((If(T = 0, 0.0, CDbl(SEI_NENREI_SYUKEI(0, I)) / T * 100)).ToString("#0.0") + "%", F(8, "", ""), Brushes.Black, X + 42, Y + 1, M_StringFormat)

            e.Graphics.DrawString(CStr(SEI_NENREI_SYUKEI(1, I)), F(9, "", ""), Brushes.Black, X, Y + 18, M_StringFormat)
            e.Graphics.DrawString((If(T = 0, 0.0, CDbl(SEI_NENREI_SYUKEI(1, I)) / T * 100)).ToString("#0.0") + "%", F(8, "", ""), Brushes.Black, X + 42, Y + 19, M_StringFormat)

            e.Graphics.DrawString(CStr(SEI_NENREI_SYUKEI(2, I)), F(9, "", ""), Brushes.Black, X, Y + 36, M_StringFormat)
            e.Graphics.DrawString((If(T = 0, 0.0, CDbl(SEI_NENREI_SYUKEI(2, I)) / T * 100)).ToString("#0.0") + "%", F(8, "", ""), Brushes.Black, X + 42, Y + 37, M_StringFormat)
        Next

        ' This closes the grid with the bottom border at YD.
        e.Graphics.DrawLine(P1B, XI, YD, XPOS, YD)

    End Sub

End Class
