' Prints one page of the invoice detail table. It draws a ruled grid with a header row, then one
' 25-unit row per patient from SEIKYU_KNJA_TB, then a page counter near the bottom. The caller
' gives the top-left corner and the page's row count, and m_Page picks which patients fall on this
' page. Settings in M_SYSF_TB choose the row shading, the honorific and what the remarks column
' shows.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Drawing.Printing

Partial Public Class frm66売掛_請求書
    Inherits System.Windows.Forms.Form

    Private Sub MEISAI_PRINT(ByVal intLEFT As Integer, ByVal intTOP As Integer, ByVal intGYO As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim Str_Format As New System.Drawing.StringFormat
        Dim X As Integer = intLEFT
        Dim Y As Integer = intTOP

        ' Far alignment right-aligns the number columns against the x position given, which sits
        ' just left of each column's right rule.
        Str_Format.Alignment = StringAlignment.Far

        e.Graphics.DrawLine(P1B, X, Y, X + 650, Y)
        ' In shading mode every odd row gets a tinted band, and the per-row separator lines are
        ' not drawn further down.
        If mod74DBマスタ定義.M_SYSF_TB(299).PARA3 = "1" Then
            For i As Short = 0 To intGYO - 1
                Dim GYOU As Integer = Y + 19 + 25 * i
                If i Mod 2 = 1 Then
                    e.Graphics.FillRectangle(Brushes.AliceBlue, X, GYOU, 650, 25)
                End If
            Next
        End If
        ' The header takes 19 units (3 + 14 + 2) and each row takes 25 (7 + 18), so the vertical
        ' rules reach the bottom of the last row even when fewer patients remain.
        Dim LGYOU As Short = Y + 19 + 25 * intGYO
        e.Graphics.DrawLine(P1B, X, Y, X, LGYOU)
        e.Graphics.DrawLine(P1B, X + 31, Y, X + 31, LGYOU)
        e.Graphics.DrawLine(P1B, X + 250, Y, X + 250, LGYOU)
        e.Graphics.DrawLine(P1B, X + 310, Y, X + 310, LGYOU)
        e.Graphics.DrawLine(P1B, X + 400, Y, X + 400, LGYOU)
        e.Graphics.DrawLine(P1B, X + 650, Y, X + 650, LGYOU)

        Y += 3
        e.Graphics.DrawString("No.", F(8, "", ""), Brushes.Black, X + 8, Y)
        e.Graphics.DrawString("患　者　氏　名", F(8, "", ""), Brushes.Black, X + 100, Y)
        e.Graphics.DrawString("明細件数", F(8, "", ""), Brushes.Black, X + 255, Y)
        e.Graphics.DrawString("請求金額", F(8, "", ""), Brushes.Black, X + 330, Y)
        e.Graphics.DrawString("備　　考", F(8, "", ""), Brushes.Black, X + 500, Y)
        Y += 14

        e.Graphics.DrawLine(P1B, X, Y, X + 650, Y)
        Y += 2
        e.Graphics.DrawLine(P1B, X, Y, X + 650, Y)

        For i As Short = 0 To intGYO - 1
            Dim KNJIDX As Integer = 0
            If m_Page = 1 Then
                KNJIDX = i
            Else
                ' Page 1 holds P1_GYO rows and each later page holds P2_GYO. For example, with 20
                ' and 30, page 3 starts at index 20 + 30 = 50.
                KNJIDX = P1_GYO + (m_Page - 2) * P2_GYO + i
            End If
            ' Stops once the patient list runs out, leaving the rest of the grid blank.
            If KNJIDX > SEIKYU_KNJA_CNT - 1 Then Exit For
            Y += 7
            e.Graphics.DrawString(KNJIDX + 1, F(9, "", ""), Brushes.Black, X + 30, Y - 1, Str_Format)
            Dim str As String = SEIKYU_KNJA_TB(KNJIDX).D0030
            If mod74DBマスタ定義.M_SYSF_TB(247).PARA1 = "1" Then
                str &= "　様"
            End If
            e.Graphics.DrawString(str, F(11, "", ""), Brushes.Black, X + 40, Y - 1)
            ' With "#,#" a count of zero prints nothing, while "#,0" on the balance still prints
            ' "0".
            e.Graphics.DrawString(SEIKYU_KNJA_TB(KNJIDX).売掛件数.ToString("#,#"), F(10, "", ""), Brushes.Black, X + 305, Y, Str_Format)
            e.Graphics.DrawString(SEIKYU_KNJA_TB(KNJIDX).売掛残高.ToString("#,0"), F(10, "", ""), Brushes.Black, X + 395, Y, Str_Format)
            If mod74DBマスタ定義.M_SYSF_TB(299).PARA1 = "1" Then
                ' Remarks longer than 21 characters are split into two lines, 5 units above and
                ' below the row's text line.
                If SEIKYU_KNJA_TB(KNJIDX).病院名称.Length > 21 Then
                    e.Graphics.DrawString(Strings.Left(SEIKYU_KNJA_TB(KNJIDX).病院名称, 21), F(8, "", ""), Brushes.Black, X + 400, Y - 5)
                    e.Graphics.DrawString(Mid(SEIKYU_KNJA_TB(KNJIDX).病院名称, 22), F(8, "", ""), Brushes.Black, X + 400, Y + 5)
                Else
                    e.Graphics.DrawString(SEIKYU_KNJA_TB(KNJIDX).病院名称, F(8, "", ""), Brushes.Black, X + 400, Y)
                End If
            ElseIf mod74DBマスタ定義.M_SYSF_TB(299).PARA1 = "2" Then
                If SEIKYU_KNJA_TB(KNJIDX).D0350.Length > 21 Then
                    e.Graphics.DrawString(Strings.Left(SEIKYU_KNJA_TB(KNJIDX).D0350, 21), F(8, "", ""), Brushes.Black, X + 400, Y - 5)
                    e.Graphics.DrawString(Mid(SEIKYU_KNJA_TB(KNJIDX).D0350, 22), F(8, "", ""), Brushes.Black, X + 400, Y + 5)
                Else
                    e.Graphics.DrawString(SEIKYU_KNJA_TB(KNJIDX).D0350, F(8, "", ""), Brushes.Black, X + 400, Y)
                End If
            ElseIf mod74DBマスタ定義.M_SYSF_TB(299).PARA1 = "0" Then
                ' In mode "0" the remark comes from a lookup, and nothing is printed when the
                ' lookup fails.
                If D_KAKE_GET(SYS_KAKE_SIMEBI, KAKE_SSET.D0010, SEIKYU_KNJA_TB(KNJIDX).D0010) Then
                    e.Graphics.DrawString(D_KAKE.D0060, F(8, "", ""), Brushes.Black, X + 400, Y)
                End If
            End If
            Y += 18
            If mod74DBマスタ定義.M_SYSF_TB(299).PARA3 = "1" Then
            Else
                e.Graphics.DrawLine(P1B, X, Y, X + 650, Y)
            End If
        Next
        ' Closes the grid at LGYOU when rows ended early or when shading mode skipped the per-row
        ' lines.
        If Y < LGYOU Or mod74DBマスタ定義.M_SYSF_TB(299).PARA3 = "1" Then
            Y = LGYOU
            e.Graphics.DrawLine(P1B, X, Y, X + 650, Y)
        End If

        ' The page counter is always placed at a fixed height, whatever intTOP is.
        Y = 1100
        e.Graphics.DrawString(m_Page & " / " & m_MaxPage, F(9, "", ""), Brushes.Black, X + 290, Y)
    End Sub

End Class
