' Draws one page of a grouped monthly figures report onto the print surface supplied by a
' PrintPage event: a title block, column headings, detail rows, a subtotal row at each change of
' group key, a closing subtotal and a grand-total row. The rows for the page are the slice of
' PRT_URISHI picked by m_Page, and column positions are running sums of PRT_RETSU(n).RHABA widths.
' Subtotals build up in the shared PRT_URISHI_KEI record, and the grand total is read from
' PRT_URISHI_ZEN; both are zeroed at the start of every page. 売上仕入月報_小計計算 is called with the
' finished group key before each subtotal row is drawn. m_Page, m_Pmax, PRT_PRTDATA_CNT,
' PRT_PRTDATA_GYOSU and the PRT_RETSU layout must be set before the page is printed.
Imports System.Web.HttpUtility
Imports System.Drawing.Printing

Partial Public Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Draws a single page only. Which rows appear depends on m_Page, so the caller must set m_Page
    ''' for each page before this runs.
    ''' </summary>
    Public Sub 売上仕入月報_印刷(ByVal e As PrintPageEventArgs)

        ' Declared outside the Try block so that it keeps the last row index reached even if
        ' drawing fails.
        Dim DataIdx As Integer = 0

        Try
            Dim TA As New StringFormat
            ' Far alignment puts a string's right edge at the given X. Every numeric column uses
            ' this, so XP marks the right edge of the column being drawn.
            TA.Alignment = StringAlignment.Far

            Dim TP As Integer = SYS_PRINT_TOP
            Dim MLP As Integer = 50
            ' MLP and MRP are the left and right page margins. Every horizontal rule runs between
            ' them, and the timestamp and page number are right-aligned against MRP.
            Dim MRP As Integer = 1120

            Dim ST As Integer = 55 '開始行
            ' EN is the fixed Y position of the bottom rule drawn at the end of the page, whatever
            ' height the detail rows reached.
            Dim EN As Integer = 755

            Dim YP As Integer = TP
            Dim XP As Integer = MLP

            'タイトル部
            e.Graphics.DrawString("■" & SYS_PRINT_MODE, F(12), Brushes.Black, MLP, YP)
            ' The 3-unit drop lines up the smaller 9-point text with the 12-point title drawn
            ' beside it.
            e.Graphics.DrawString(SYS_PRINT_JYOKEN, F(9), Brushes.Black, 225, YP + 3)
            e.Graphics.DrawString(Format(Now, "yyyy/MM/dd HH:mm"), F(6), Brushes.Black, MRP, YP, TA)

            YP = YP + 22
            XP = MLP
            e.Graphics.DrawString(SYS_PRINT_JYOKEN2, F(9), Brushes.Black, XP, YP)
            '頁の表示
            e.Graphics.DrawString("PAGE " & m_Page & " / " & m_Pmax, F(7), Brushes.Black, MRP, YP, TA)

            ' The header band takes 22 + 18 = 40 units below TP before the first rule.
            YP = YP + 18
            e.Graphics.DrawLine(P1B, MLP, YP, MRP, YP)

            '項目名行
            YP = YP + 3
            ' Column headings start 10 units inside the left margin, the same indent used for the
            ' detail and total rows.
            XP = MLP + 10
            ' Index 0 of PRT_RETSU is never read. A column with an empty RNAME is skipped
            ' completely, and XP does not move past its width.
            For I As Integer = 1 To PRT_RETSU_CNT - 1
                If PRT_RETSU(I).RNAME <> "" Then
                    ' For a right-aligned heading, XP first moves to the column's right edge, the
                    ' text is drawn ending there, and then a 5-unit gap is added. For example, XP
                    ' 60 with RHABA 80 draws text ending at 140, and the next column starts at
                    ' 145.
                    If PRT_RETSU(I).RALGN = "R" Then
                        XP = XP + PRT_RETSU(I).RHABA
                        e.Graphics.DrawString(PRT_RETSU(I).RNAME, F(8), Brushes.Black, XP, YP - 1, TA) '右詰め時
                        XP = XP + 5
                    End If
                    ' A left-aligned heading is drawn from the current XP, and XP then moves by
                    ' the width alone, with no 5-unit gap.
                    If PRT_RETSU(I).RALGN = "L" Then
                        e.Graphics.DrawString(PRT_RETSU(I).RNAME, F(8), Brushes.Black, XP, YP - 1)  '左詰め時
                        XP = XP + PRT_RETSU(I).RHABA
                    End If
                End If
            Next

            ' The heading band is 3 + 12 units tall, framed by the rules above and below it.
            YP = YP + 12
            e.Graphics.DrawLine(P1B, MLP, YP, MRP, YP)

            '明細開始
            YP = YP + 4
            XP = MLP + 10

            ' OLDKEY takes the group key of the first row on this page, so a page that starts
            ' partway through a group does not print a subtotal before its first row.
            OLDKEY = PRT_URISHI((m_Page - 1) * PRT_PRTDATA_GYOSU).BGRP

            ' The running subtotal restarts on every page, so subtotals never carry over from the
            ' previous page.
            PRT_URISHI_KEI.URI1 = 0
            PRT_URISHI_KEI.URI2 = 0
            PRT_URISHI_KEI.URI3 = 0
            PRT_URISHI_KEI.SHI1 = 0
            PRT_URISHI_KEI.SHI2 = 0
            PRT_URISHI_KEI.SHI3 = 0

            PRT_URISHI_ZEN.URI1 = 0
            PRT_URISHI_ZEN.URI2 = 0
            PRT_URISHI_ZEN.URI3 = 0
            PRT_URISHI_ZEN.SHI1 = 0
            PRT_URISHI_ZEN.SHI2 = 0
            PRT_URISHI_ZEN.SHI3 = 0
            PRT_URISHI_ZEN.ZAI1 = 0
            PRT_URISHI_ZEN.GEN1 = 0
            PRT_URISHI_ZEN.ARA1 = 0

            OLDKEY = PRT_URISHI((m_Page - 1) * PRT_PRTDATA_GYOSU).BGRP
            ' The loop handles at most PRT_PRTDATA_GYOSU rows, fewer on the last page where the
            ' row count runs out.
            For I As Integer = 0 To PRT_PRTDATA_GYOSU - 1
                ' m_Page counts pages from 1, so page 1 starts at row 0 and page 2 at row 35.
                DataIdx = (m_Page - 1) * PRT_PRTDATA_GYOSU + I

                ' When the data runs out, DataIdx is stepped back to the last valid index.
                If DataIdx = PRT_PRTDATA_CNT Then
                    DataIdx = DataIdx - 1
                    Exit For
                End If

                ' A change of BGRP closes the previous group. The finished key goes to 売上仕入月報_小計計算
                ' first, and the subtotal row is drawn from PRT_URISHI_KEI after that call.
                If OLDKEY <> PRT_URISHI(DataIdx).BGRP Then
                    売上仕入月報_小計計算(OLDKEY)

                    e.Graphics.DrawLine(P1B, MLP, YP, MRP, YP)

                    YP = YP + 4

                    XP = MLP + 10
                    ' The label is placed 5 units past the right edge of column 1, which is where
                    ' a detail row's name text begins.
                    XP = XP + PRT_RETSU(1).RHABA + 5
                    e.Graphics.DrawString("調剤合計", F(8), Brushes.Black, XP, YP)
                    ' Adding the widths of columns 2 and 3 with no gap puts XP at the right edge
                    ' of column 3, where the first figure is right-aligned.
                    XP = XP + PRT_RETSU(2).RHABA
                    XP = XP + PRT_RETSU(3).RHABA
                    e.Graphics.DrawString(PRT_URISHI_KEI.URI1.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)
                    XP = XP + PRT_RETSU(4).RHABA + 5
                    e.Graphics.DrawString(PRT_URISHI_KEI.URI2.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)
                    XP = XP + PRT_RETSU(5).RHABA + 5
                    e.Graphics.DrawString(PRT_URISHI_KEI.RIT1.ToString("0.0"), F(8), Brushes.Black, XP, YP, TA)

                    XP = XP + PRT_RETSU(6).RHABA + 5
                    e.Graphics.DrawString(PRT_URISHI_KEI.URI3.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)
                    XP = XP + PRT_RETSU(7).RHABA + 5
                    e.Graphics.DrawString(PRT_URISHI_KEI.RIT2.ToString("0.0"), F(8), Brushes.Black, XP, YP, TA)

                    XP = XP + PRT_RETSU(8).RHABA + 5
                    e.Graphics.DrawString(PRT_URISHI_KEI.SHI1.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)
                    XP = XP + PRT_RETSU(9).RHABA + 5
                    e.Graphics.DrawString(PRT_URISHI_KEI.SHI2.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)
                    XP = XP + PRT_RETSU(10).RHABA + 5
                    e.Graphics.DrawString(PRT_URISHI_KEI.RIT3.ToString("0.0"), F(8), Brushes.Black, XP, YP, TA)
                    XP = XP + PRT_RETSU(11).RHABA + 5
                    e.Graphics.DrawString(PRT_URISHI_KEI.SHI3.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)
                    XP = XP + PRT_RETSU(12).RHABA + 5
                    e.Graphics.DrawString(PRT_URISHI_KEI.RIT4.ToString("0.0"), F(8), Brushes.Black, XP, YP, TA)

                    XP = XP + PRT_RETSU(13).RHABA + 5
                    e.Graphics.DrawString(PRT_URISHI_KEI.ZAI1.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)
                    XP = XP + PRT_RETSU(14).RHABA + 5
                    e.Graphics.DrawString(PRT_URISHI_KEI.RIT5.ToString("0.0"), F(8), Brushes.Black, XP, YP, TA)

                    XP = XP + PRT_RETSU(15).RHABA + 5
                    e.Graphics.DrawString(PRT_URISHI_KEI.GEN1.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)

                    XP = XP + PRT_RETSU(16).RHABA + 5
                    e.Graphics.DrawString(PRT_URISHI_KEI.ARA1.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)
                    XP = XP + PRT_RETSU(17).RHABA + 5
                    e.Graphics.DrawString(PRT_URISHI_KEI.RIT6.ToString("0.0"), F(8), Brushes.Black, XP, YP, TA)

                    YP = YP + 14
                    e.Graphics.DrawLine(P1B, MLP, YP, MRP, YP)

                    ' OLDKEY is moved to the new group before the current row is drawn, so that
                    ' row belongs to the new group's subtotal.
                    OLDKEY = PRT_URISHI(DataIdx).BGRP

                    ' Only the four fields that the detail rows add to are cleared here. The next
                    ' group's amounts then start from zero.
                    PRT_URISHI_KEI.URI1 = 0
                    PRT_URISHI_KEI.URI2 = 0
                    PRT_URISHI_KEI.SHI1 = 0
                    PRT_URISHI_KEI.SHI2 = 0
                End If

                ' A row's ratio is set to 0 when the divisor is zero, which prints as 0.0 instead
                ' of dividing by zero.
                If PRT_URISHI(DataIdx).URI2 = 0 Then
                    PRT_URISHI(DataIdx).RIT1 = 0
                Else
                    ' The ratio is a percentage. For example, URI1 300 and URI2 1200 give 300 /
                    ' 1200 * 100 = 25, printed as "25.0".
                    PRT_URISHI(DataIdx).RIT1 = PRT_URISHI(DataIdx).URI1 / PRT_URISHI(DataIdx).URI2 * 100
                End If

                If PRT_URISHI(DataIdx).SHI2 = 0 Then
                    PRT_URISHI(DataIdx).RIT3 = 0
                Else
                    PRT_URISHI(DataIdx).RIT3 = PRT_URISHI(DataIdx).SHI1 / PRT_URISHI(DataIdx).SHI2 * 100
                End If

                ' Each detail row takes 4 + 14 = 18 units of height.
                YP = YP + 4

                XP = MLP + 10
                XP = XP + PRT_RETSU(1).RHABA

                ' BUMN is right-aligned to the edge of column 1.
                e.Graphics.DrawString(PRT_URISHI(DataIdx).BUMN, F(8), Brushes.Black, XP, YP, TA)
                XP = XP + 5
                ' BNAM starts 5 units to the right of BUMN's edge. For example, with MLP 50 and
                ' column 1 width 40, BUMN ends at 100 and BNAM begins at 105.
                e.Graphics.DrawString(PRT_URISHI(DataIdx).BNAM, F(8), Brushes.Black, XP, YP)

                XP = XP + PRT_RETSU(2).RHABA
                XP = XP + PRT_RETSU(3).RHABA

                e.Graphics.DrawString(PRT_URISHI(DataIdx).URI1.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)
                XP = XP + PRT_RETSU(4).RHABA + 5
                e.Graphics.DrawString(PRT_URISHI(DataIdx).URI2.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)
                XP = XP + PRT_RETSU(5).RHABA + 5
                e.Graphics.DrawString(PRT_URISHI(DataIdx).RIT1.ToString("0.0"), F(8), Brushes.Black, XP, YP, TA)

                ' Columns 6 and 7 are left empty on detail rows, but XP must still step over them
                ' so that later figures line up under their headings.
                XP = XP + PRT_RETSU(6).RHABA + 5
                XP = XP + PRT_RETSU(7).RHABA + 5

                XP = XP + PRT_RETSU(8).RHABA + 5
                e.Graphics.DrawString(PRT_URISHI(DataIdx).SHI1.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)
                XP = XP + PRT_RETSU(9).RHABA + 5
                e.Graphics.DrawString(PRT_URISHI(DataIdx).SHI2.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)
                XP = XP + PRT_RETSU(10).RHABA + 5
                e.Graphics.DrawString(PRT_URISHI(DataIdx).RIT3.ToString("0.0"), F(8), Brushes.Black, XP, YP, TA)

                XP = XP + PRT_RETSU(11).RHABA + 5
                XP = XP + PRT_RETSU(12).RHABA + 5
                XP = XP + PRT_RETSU(13).RHABA + 5
                ' The "#,#" format prints nothing for a zero value. Elsewhere "#,0" prints 0, so a
                ' zero ZAI1 shows as a blank cell on detail rows only.
                e.Graphics.DrawString(PRT_URISHI(DataIdx).ZAI1.ToString("#,#"), F(8), Brushes.Black, XP, YP, TA)

                XP = XP + PRT_RETSU(14).RHABA + 5
                XP = XP + PRT_RETSU(15).RHABA + 5

                YP = YP + 14

                ' Only these four amounts are added from each row. The other subtotal fields shown
                ' on the subtotal rows are not added to in this loop.
                PRT_URISHI_KEI.URI1 += PRT_URISHI(DataIdx).URI1
                PRT_URISHI_KEI.URI2 += PRT_URISHI(DataIdx).URI2
                PRT_URISHI_KEI.SHI1 += PRT_URISHI(DataIdx).SHI1
                PRT_URISHI_KEI.SHI2 += PRT_URISHI(DataIdx).SHI2


            Next

            売上仕入月報_小計計算(OLDKEY)

            ' The group that was still open when the loop ended was passed to 売上仕入月報_小計計算 just
            ' above. Its subtotal is drawn here even if the page ended partway through the group.
            e.Graphics.DrawLine(P1B, MLP, YP, MRP, YP)

            YP = YP + 4

            XP = MLP + 10
            XP = XP + PRT_RETSU(1).RHABA + 5

            ' The closing subtotal after the loop is always labelled ＯＴＣ合計, while every subtotal
            ' drawn inside the loop is labelled 調剤合計.
            e.Graphics.DrawString("ＯＴＣ合計", F(8), Brushes.Black, XP, YP)
            XP = XP + PRT_RETSU(2).RHABA
            XP = XP + PRT_RETSU(3).RHABA
            e.Graphics.DrawString(PRT_URISHI_KEI.URI1.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)
            XP = XP + PRT_RETSU(4).RHABA + 5
            e.Graphics.DrawString(PRT_URISHI_KEI.URI2.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)
            XP = XP + PRT_RETSU(5).RHABA + 5
            e.Graphics.DrawString(PRT_URISHI_KEI.RIT1.ToString("0.0"), F(8), Brushes.Black, XP, YP, TA)

            XP = XP + PRT_RETSU(6).RHABA + 5
            e.Graphics.DrawString(PRT_URISHI_KEI.URI3.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)
            XP = XP + PRT_RETSU(7).RHABA + 5
            e.Graphics.DrawString(PRT_URISHI_KEI.RIT2.ToString("0.0"), F(8), Brushes.Black, XP, YP, TA)

            XP = XP + PRT_RETSU(8).RHABA + 5
            e.Graphics.DrawString(PRT_URISHI_KEI.SHI1.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)
            XP = XP + PRT_RETSU(9).RHABA + 5
            e.Graphics.DrawString(PRT_URISHI_KEI.SHI2.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)
            XP = XP + PRT_RETSU(10).RHABA + 5
            e.Graphics.DrawString(PRT_URISHI_KEI.RIT3.ToString("0.0"), F(8), Brushes.Black, XP, YP, TA)
            XP = XP + PRT_RETSU(11).RHABA + 5
            e.Graphics.DrawString(PRT_URISHI_KEI.SHI3.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)
            XP = XP + PRT_RETSU(12).RHABA + 5
            e.Graphics.DrawString(PRT_URISHI_KEI.RIT4.ToString("0.0"), F(8), Brushes.Black, XP, YP, TA)

            XP = XP + PRT_RETSU(13).RHABA + 5
            e.Graphics.DrawString(PRT_URISHI_KEI.ZAI1.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)
            XP = XP + PRT_RETSU(14).RHABA + 5
            e.Graphics.DrawString(PRT_URISHI_KEI.RIT5.ToString("0.0"), F(8), Brushes.Black, XP, YP, TA)

            XP = XP + PRT_RETSU(15).RHABA + 5
            e.Graphics.DrawString(PRT_URISHI_KEI.GEN1.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)

            XP = XP + PRT_RETSU(16).RHABA + 5
            e.Graphics.DrawString(PRT_URISHI_KEI.ARA1.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)
            XP = XP + PRT_RETSU(17).RHABA + 5
            e.Graphics.DrawString(PRT_URISHI_KEI.RIT6.ToString("0.0"), F(8), Brushes.Black, XP, YP, TA)

            YP = YP + 14
            e.Graphics.DrawLine(P1B, MLP, YP, MRP, YP)

            YP = YP + 4

            ' Each grand-total ratio is the percentage of two PRT_URISHI_ZEN fields, and it is set
            ' to 0 when the divisor is zero.
            If PRT_URISHI_ZEN.URI2 = 0 Then
                PRT_URISHI_ZEN.RIT1 = 0
            Else
                PRT_URISHI_ZEN.RIT1 = PRT_URISHI_ZEN.URI1 / PRT_URISHI_ZEN.URI2 * 100
            End If

            ' RIT2 uses the same numerator as RIT1 but divides by URI3 instead of URI2. For
            ' example, URI1 300 and URI3 600 give 50.0.
            If PRT_URISHI_ZEN.URI3 = 0 Then
                PRT_URISHI_ZEN.RIT2 = 0
            Else
                PRT_URISHI_ZEN.RIT2 = PRT_URISHI_ZEN.URI1 / PRT_URISHI_ZEN.URI3 * 100
            End If

            If PRT_URISHI_ZEN.SHI2 = 0 Then
                PRT_URISHI_ZEN.RIT3 = 0
            Else
                PRT_URISHI_ZEN.RIT3 = PRT_URISHI_ZEN.SHI1 / PRT_URISHI_ZEN.SHI2 * 100
            End If

            If PRT_URISHI_ZEN.SHI3 = 0 Then
                PRT_URISHI_ZEN.RIT4 = 0
            Else
                PRT_URISHI_ZEN.RIT4 = PRT_URISHI_ZEN.SHI1 / PRT_URISHI_ZEN.SHI3 * 100
            End If

            ' RIT5 and RIT6 divide by ZAI2 and ARA2. These fields are read here but never printed.
            If PRT_URISHI_ZEN.ZAI2 = 0 Then
                PRT_URISHI_ZEN.RIT5 = 0
            Else
                PRT_URISHI_ZEN.RIT5 = PRT_URISHI_ZEN.ZAI1 / PRT_URISHI_ZEN.ZAI2 * 100
            End If

            If PRT_URISHI_ZEN.ARA2 = 0 Then
                PRT_URISHI_ZEN.RIT6 = 0
            Else
                PRT_URISHI_ZEN.RIT6 = PRT_URISHI_ZEN.ARA1 / PRT_URISHI_ZEN.ARA2 * 100
            End If

            XP = MLP + 10
            XP = XP + PRT_RETSU(1).RHABA + 5
            ' The grand-total row uses the same column arithmetic as the subtotal rows, so all
            ' three total rows line up column by column.
            e.Graphics.DrawString("合　　計", F(8), Brushes.Black, XP, YP)
            XP = XP + PRT_RETSU(2).RHABA
            XP = XP + PRT_RETSU(3).RHABA
            e.Graphics.DrawString(PRT_URISHI_ZEN.URI1.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)
            XP = XP + PRT_RETSU(4).RHABA + 5
            e.Graphics.DrawString(PRT_URISHI_ZEN.URI2.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)
            XP = XP + PRT_RETSU(5).RHABA + 5
            e.Graphics.DrawString(PRT_URISHI_ZEN.RIT1.ToString("0.0"), F(8), Brushes.Black, XP, YP, TA)

            XP = XP + PRT_RETSU(6).RHABA + 5
            e.Graphics.DrawString(PRT_URISHI_ZEN.URI3.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)
            XP = XP + PRT_RETSU(7).RHABA + 5
            e.Graphics.DrawString(PRT_URISHI_ZEN.RIT2.ToString("0.0"), F(8), Brushes.Black, XP, YP, TA)

            XP = XP + PRT_RETSU(8).RHABA + 5
            e.Graphics.DrawString(PRT_URISHI_ZEN.SHI1.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)
            XP = XP + PRT_RETSU(9).RHABA + 5
            e.Graphics.DrawString(PRT_URISHI_ZEN.SHI2.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)
            XP = XP + PRT_RETSU(10).RHABA + 5
            e.Graphics.DrawString(PRT_URISHI_ZEN.RIT3.ToString("0.0"), F(8), Brushes.Black, XP, YP, TA)
            XP = XP + PRT_RETSU(11).RHABA + 5
            e.Graphics.DrawString(PRT_URISHI_ZEN.SHI3.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)
            XP = XP + PRT_RETSU(12).RHABA + 5
            e.Graphics.DrawString(PRT_URISHI_ZEN.RIT4.ToString("0.0"), F(8), Brushes.Black, XP, YP, TA)

            XP = XP + PRT_RETSU(13).RHABA + 5
            e.Graphics.DrawString(PRT_URISHI_ZEN.ZAI1.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)
            XP = XP + PRT_RETSU(14).RHABA + 5
            e.Graphics.DrawString(PRT_URISHI_ZEN.RIT5.ToString("0.0"), F(8), Brushes.Black, XP, YP, TA)

            XP = XP + PRT_RETSU(15).RHABA + 5
            e.Graphics.DrawString(PRT_URISHI_ZEN.GEN1.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)

            XP = XP + PRT_RETSU(16).RHABA + 5
            e.Graphics.DrawString(PRT_URISHI_ZEN.ARA1.ToString("#,0"), F(8), Brushes.Black, XP, YP, TA)
            XP = XP + PRT_RETSU(17).RHABA + 5
            e.Graphics.DrawString(PRT_URISHI_ZEN.RIT6.ToString("0.0"), F(8), Brushes.Black, XP, YP, TA)

            ' The bottom rule is always drawn at EN, however far down the rows reached.
            e.Graphics.DrawLine(P1B, MLP, EN, MRP, EN) '横線

        Catch ex As Exception
            ' Any exception ends drawing for this page and is reported together with the method
            ' name. Whatever was already drawn stays on the page.
            ERROR_MESSAGE("", "売上仕入月報_印刷", ex.Message)
        End Try
    End Sub

End Class
