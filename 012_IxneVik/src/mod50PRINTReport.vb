' Draws three kinds of printed page with GDI+ and holds the module-level data they read.
' CHOZAI_RYOSYUSYO_PRINT draws a ruled dispensing receipt from the P_ fields,
' CHOZAI_MEISAISYO_PRINT draws pages of P_MEISAI_TB rows, and OTC_RYOSYUSYO_PRINT draws receipt
' lines from PRT_DATA according to each line's control code. Each routine takes the
' PrintPageEventArgs of one page, so callers must fill the fields or tables before printing
' starts. Every call sets e.HasMorePages and moves a shared page counter (m_Page or
' PRT_PAGE_COUNT), so that counter must be set to its start value before the first page. In all
' three routines Xp holds the running vertical offset and is passed as the y coordinate, while Yp
' is the horizontal base passed as x.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.DateAndTime
Imports ADODB
Imports System.Drawing.Printing

Module mod50PRINTReport

    ' 売掛残チェックＲＳ
    Public RS_TENPO_KAIKEI As ADODB.Recordset
    ' 部門集計
    Public TENPO_KAIKEI(,) As Long
    ' グループ集計
    Public TENPO_GRPKEI() As Long
    Public TENPO_ALLKEI() As Long

    Public TENPO_URI_CHO_IDX As Integer
    Public TENPO_URI_OTC_IDX As Integer
    Public TENPO_SIR_CHO_IDX As Integer
    Public TENPO_SIR_OTC_IDX As Integer

    ''' <summary>
    ''' Shared paging state for the receipt and detail routines. m_Page is advanced once per printed
    ''' page, m_Size is the number of detail rows per page, and m_Pmax is the m_Page value of the
    ''' last detail page.
    ''' </summary>
    Public m_Page As Integer = 0
    Public m_Size As Integer = 0
    Public m_Pmax As Integer = 0
    Public m_Page_From As Integer = 0
    Public m_Page_To As Integer = 0
    ''' <summary>
    ''' One row of the detail statement. KUBUN is the category, printed only when it changes, KOMKU
    ''' is the item text and TENSU is the point value.
    ''' </summary>
    Public Structure P_MEISAI_REC
        Dim KUBUN As String
        Dim KOMKU As String
        Dim TENSU As Integer
    End Structure
    ''' <summary>
    ''' Header texts for the receipt: prescription and dispensing dates, then the pharmacy name and
    ''' three address lines, all drawn as given without formatting.
    ''' </summary>
    Public P_SDATE As String
    Public P_CDATE As String

    Public P_YNAME As String
    Public P_YADR1 As String
    Public P_YADR2 As String
    Public P_YADR3 As String

    Public P_KANID As String
    Public P_KNAME As String
    Public P_RYONO As String
    Public P_HDATE As String
    Public P_HOKEN As String
    Public P_FUTAN As String
    Public P_HONKA As String
    Public P_IRKKN As String
    Public P_IRDTR As String

    ''' <summary>
    ''' Point totals for the receipt row, printed with "#,0" and a point suffix. P_TENSU is drawn as
    ''' given and is not computed from the other four here.
    ''' </summary>
    Public P_TENGI As Integer
    Public P_TENYA As Integer
    Public P_TENZA As Integer
    Public P_TENTK As Integer
    Public P_TENSU As Integer

    ''' <summary>
    ''' Out-of-insurance amounts are drawn only when greater than zero, so a zero leaves the cell
    ''' blank.
    ''' </summary>
    Public P_HGAI1 As Integer
    Public P_HGAI2 As Integer
    Public P_WAKE1 As String
    Public P_WAKE2 As String
    Public P_WAKE3 As String
    Public P_WAKE4 As String

    ''' <summary>
    ''' Yen amounts for the totals block. P_KINF1 plus P_KINF2 gives the printed burden total, and
    ''' P_HARAI is the large amount-received figure.
    ''' </summary>
    Public P_KINT1 As Integer
    Public P_KINT2 As Integer
    Public P_KINF1 As Integer
    Public P_KINF2 As Integer
    Public P_HARAI As Integer
    Public P_HAKBN As String

    Public P_BARCD As String

    ''' <summary>
    ''' Detail rows read by CHOZAI_MEISAISYO_PRINT. Only indexes below P_MEISAI_CNT are drawn, so
    ''' the array may be larger than the count.
    ''' </summary>
    Public P_MEISAI_TB() As P_MEISAI_REC
    Public P_MEISAI_CNT As Integer

    Public Structure P_RECEPT_REC
        Dim HINME As String
        Dim SURYO As Integer
        Dim KINGA As Integer
        Dim ZEIKB As String
    End Structure

    Public P_RECEPT_TB() As P_RECEPT_REC
    Public P_RECEPT_CNT As Integer

    Public Structure SEIKYUSYO_REC
        Dim SCODE As String
        Dim SNAME As String
        Dim KCODE As String
        Dim KNAME As String
        Dim KUBUN As String
        Dim UDATE As String
        Dim UNAME As String
        Dim KINGA As Integer
        Dim NYUKN As Integer
        Dim BIKOU As String
    End Structure

    Public SEIKYUSYO() As SEIKYUSYO_REC
    Public SEIKYUSYO_CNT As Integer
    Public URIKAKE_MOTOCHO() As SEIKYUSYO_REC
    Public URIKAKE_MOTOCHO_CNT As Integer

    Public Structure MISYU_URIAGE_KEIJYO_TB
        Dim SHISETU As String
        Dim SHISETU_NM As String
        Dim KANJA_CODE As String
        Dim KANJA_KANJI As String
        Dim SYOHOUSEN_NO As String
        Dim GOUKEI_KINGAKU As Integer
        Dim RES_NO As Integer
    End Structure
    Public URIKAKE_SET_REC() As MISYU_URIAGE_KEIJYO_TB
    Public URIKAKE_SET_CNT As Integer
    Public MISYU_URIAGE_KEIJYO_REC() As MISYU_URIAGE_KEIJYO_TB
    Public MISYU_URIAGE_KEIJYO_CNT As Integer

    Public OLDKEY As Integer = 0
    Public OLDKEY2 As Integer = 0
    Public m_Psub As Integer = 0
    Public m_TopCount As Integer = 0
    Public m_NextCount As Integer = 0
    Public OLD_YOKOGRP As Integer = 0
    Public OLD_YOKOGRP_TOP As Integer = 0
    Public OLD_YOKOGRP_NEXT As Integer = 0

    '**************************************************
    '*    処方箋領収書印刷
    '**************************************************
    Public Sub CHOZAI_RYOSYUSYO_PRINT(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        ' With Far alignment the x coordinate passed to DrawString is the right edge of the text,
        ' so calls that use sf line up their values against a column rule at that x.
        Dim sf As New StringFormat
        sf.Alignment = StringAlignment.Far

        Dim intTOP As Integer = 0
        Dim intLEFT As Integer = 0
        ' Xp starts from intTOP and Yp from intLEFT plus 2. Despite the names, Xp is always passed
        ' as y and Yp as x.
        Dim Xp As Integer = intTOP
        Dim Yp As Integer = intLEFT + 2
        e.Graphics.DrawString("■領収書", F(12, "P"), Brushes.Black, intLEFT, Xp)
        e.Graphics.DrawString("処方：" & P_SDATE, F(7), Brushes.Black, Yp + 200, Xp, sf)
        e.Graphics.DrawString("調剤：" & P_CDATE, F(7), Brushes.Black, Yp + 200, Xp + 10, sf)

        e.Graphics.DrawString(P_YNAME, F(12, "P"), Brushes.Black, Yp + 450, Xp, sf)
        e.Graphics.DrawString(P_YADR1, F(7), Brushes.Black, Yp + 450, Xp + 18, sf)
        e.Graphics.DrawString(P_YADR2, F(7), Brushes.Black, Yp + 450, Xp + 28, sf)
        e.Graphics.DrawString(P_YADR3, F(7), Brushes.Black, Yp + 450, Xp + 38, sf)

        ' Each ruled block is 25 units tall, with a 10-unit label row over a 15-unit value row.
        ' Moving down 20 and then 29 between blocks leaves a 4-unit gap under each one.
        Xp += 20
        e.Graphics.DrawLine(P1B, Yp + 0, Xp, Yp + 0, Xp + 25)
        e.Graphics.DrawLine(P1B, Yp + 50, Xp, Yp + 50, Xp + 25)
        e.Graphics.DrawLine(P1B, Yp + 200, Xp, Yp + 200, Xp + 25)
        e.Graphics.DrawLine(P1B, Yp + 0, Xp, Yp + 200, Xp)
        e.Graphics.DrawLine(P1B, Yp + 0, Xp + 10, Yp + 200, Xp + 10)
        e.Graphics.DrawLine(P1B, Yp + 0, Xp + 25, Yp + 200, Xp + 25)

        e.Graphics.DrawString("患者番号", F(6), Brushes.Black, Yp + 5, Xp + 1)
        e.Graphics.DrawString("氏　　名", F(6), Brushes.Black, Yp + 100, Xp + 1)
        e.Graphics.DrawString(P_KANID, F(7), Brushes.Black, Yp + 45, Xp + 14, sf)
        e.Graphics.DrawString(P_KNAME, F(8), Brushes.Black, Yp + 60, Xp + 13)
        e.Graphics.DrawString("様", F(6), Brushes.Black, Yp + 185, Xp + 16)

        Xp += 29
        e.Graphics.DrawLine(P1B, Yp + 0, Xp, Yp + 0, Xp + 25)
        e.Graphics.DrawLine(P1B, Yp + 50, Xp, Yp + 50, Xp + 25)
        e.Graphics.DrawLine(P1B, Yp + 135, Xp, Yp + 135, Xp + 25)
        e.Graphics.DrawLine(P1B, Yp + 180, Xp, Yp + 180, Xp + 25)
        e.Graphics.DrawLine(P1B, Yp + 225, Xp, Yp + 225, Xp + 25)
        e.Graphics.DrawLine(P1B, Yp + 270, Xp, Yp + 270, Xp + 25)
        e.Graphics.DrawLine(P1B, Yp + 450, Xp, Yp + 450, Xp + 25)
        e.Graphics.DrawLine(P1B, Yp + 0, Xp, Yp + 450, Xp)
        e.Graphics.DrawLine(P1B, Yp + 0, Xp + 10, Yp + 450, Xp + 10)
        e.Graphics.DrawLine(P1B, Yp + 0, Xp + 25, Yp + 450, Xp + 25)

        e.Graphics.DrawString("領収書番号", F(6), Brushes.Black, Yp + 3, Xp + 1)
        e.Graphics.DrawString("発　行　日", F(6), Brushes.Black, Yp + 71, Xp + 1)
        e.Graphics.DrawString("費用区分", F(6), Brushes.Black, Yp + 140, Xp + 1)
        e.Graphics.DrawString("負担割合", F(6), Brushes.Black, Yp + 185, Xp + 1)
        e.Graphics.DrawString("本 ・ 家", F(6), Brushes.Black, Yp + 225, Xp + 1)
        e.Graphics.DrawString("処方箋発行医療機関・医師", F(6), Brushes.Black, Yp + 305, Xp + 1)

        e.Graphics.DrawString(P_RYONO, F(7), Brushes.Black, Yp + 45, Xp + 14, sf)
        e.Graphics.DrawString(P_HDATE, F(7), Brushes.Black, Yp + 52, Xp + 14)
        e.Graphics.DrawString(P_HOKEN, F(7), Brushes.Black, Yp + 147, Xp + 14)
        e.Graphics.DrawString(P_FUTAN, F(7), Brushes.Black, Yp + 190, Xp + 14)
        e.Graphics.DrawString(P_HONKA, F(7), Brushes.Black, Yp + 235, Xp + 14)
        ' Picks the layout of the issuer text by its LenB measure. Under 30 it prints on one line
        ' at size 7, under 40 on one line at size 6, and otherwise it prints the institution and
        ' doctor on two lines at Xp+10 and Xp+17. For example, a measure of 35 gives one line at
        ' size 6.
        If LenB(P_IRKKN + " " + P_IRDTR) < 30 Then
            e.Graphics.DrawString(P_IRKKN + " " + P_IRDTR, F(7), Brushes.Black, Yp + 275, Xp + 14)
        ElseIf LenB(P_IRKKN + " " + P_IRDTR) < 40 Then
            e.Graphics.DrawString(P_IRKKN + " " + P_IRDTR, F(6), Brushes.Black, Yp + 275, Xp + 14)
        Else
            e.Graphics.DrawString(P_IRKKN, F(6), Brushes.Black, Yp + 275, Xp + 10)
            e.Graphics.DrawString(P_IRDTR, F(6), Brushes.Black, Yp + 275, Xp + 17)
        End If

        Xp += 29
        e.Graphics.DrawLine(P1B, Yp + 0, Xp, Yp + 0, Xp + 25)
        e.Graphics.DrawLine(P1B, Yp + 50, Xp, Yp + 50, Xp + 25)
        e.Graphics.DrawLine(P1B, Yp + 130, Xp, Yp + 130, Xp + 25)
        e.Graphics.DrawLine(P1B, Yp + 210, Xp, Yp + 210, Xp + 25)
        e.Graphics.DrawLine(P1B, Yp + 290, Xp, Yp + 290, Xp + 25)
        e.Graphics.DrawLine(P1B, Yp + 370, Xp, Yp + 370, Xp + 25)
        e.Graphics.DrawLine(P1B, Yp + 450, Xp, Yp + 450, Xp + 25)
        e.Graphics.DrawLine(P1B, Yp + 0, Xp, Yp + 450, Xp)
        e.Graphics.DrawLine(P1B, Yp + 50, Xp + 10, Yp + 450, Xp + 10)
        e.Graphics.DrawLine(P1B, Yp + 0, Xp + 25, Yp + 450, Xp + 25)

        e.Graphics.DrawString("保　険", F(6), Brushes.Black, Yp + 11, Xp + 8)
        e.Graphics.DrawString("調剤技術料", F(6), Brushes.Black, Yp + 68, Xp + 1)
        e.Graphics.DrawString("薬学管理料", F(6), Brushes.Black, Yp + 148, Xp + 1)
        e.Graphics.DrawString("薬　剤　料", F(6), Brushes.Black, Yp + 228, Xp + 1)
        e.Graphics.DrawString("特定保険医療材料料", F(6), Brushes.Black, Yp + 290, Xp + 1)
        e.Graphics.DrawString("合計点数", F(6), Brushes.Black, Yp + 390, Xp + 1)

        e.Graphics.DrawString(P_TENGI.ToString("#,0") & " 点", F(7), Brushes.Black, Yp + 130, Xp + 14, sf)
        e.Graphics.DrawString(P_TENYA.ToString("#,0") & " 点", F(7), Brushes.Black, Yp + 210, Xp + 14, sf)
        e.Graphics.DrawString(P_TENZA.ToString("#,0") & " 点", F(7), Brushes.Black, Yp + 290, Xp + 14, sf)
        e.Graphics.DrawString(P_TENTK.ToString("#,0") & " 点", F(7), Brushes.Black, Yp + 370, Xp + 14, sf)
        e.Graphics.DrawString(P_TENSU.ToString("#,0") & " 点", F(7), Brushes.Black, Yp + 450, Xp + 14, sf)

        Xp += 29
        e.Graphics.DrawLine(P1B, Yp + 0, Xp, Yp + 0, Xp + 70)
        e.Graphics.DrawLine(P1B, Yp + 50, Xp, Yp + 50, Xp + 70)
        e.Graphics.DrawLine(P1B, Yp + 130, Xp, Yp + 130, Xp + 70)
        e.Graphics.DrawLine(P1B, Yp + 210, Xp, Yp + 210, Xp + 70)
        e.Graphics.DrawLine(P1B, Yp + 0, Xp, Yp + 210, Xp)
        e.Graphics.DrawLine(P1B, Yp + 50, Xp + 10, Yp + 210, Xp + 10)
        e.Graphics.DrawLine(P1B, Yp + 50, Xp + 25, Yp + 210, Xp + 25)
        ' P1B is a shared pen, so its DashStyle is switched to Dash only for the two dotted
        ' breakdown rules. It must be set back to Solid, or every later line drawn with it would
        ' come out dashed.
        P1B.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        e.Graphics.DrawLine(P1B, Yp + 50, Xp + 40, Yp + 210, Xp + 40)
        e.Graphics.DrawLine(P1B, Yp + 50, Xp + 55, Yp + 210, Xp + 55)
        P1B.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
        e.Graphics.DrawLine(P1B, Yp + 0, Xp + 70, Yp + 210, Xp + 70)

        e.Graphics.DrawString("保険外", F(6), Brushes.Black, Yp + 11, Xp + 28)
        e.Graphics.DrawString("負　担", F(6), Brushes.Black, Yp + 11, Xp + 38)
        e.Graphics.DrawString("評価療養・選定療養", F(6), Brushes.Black, Yp + 51, Xp + 1)
        e.Graphics.DrawString("そ　の　他", F(6), Brushes.Black, Yp + 148, Xp + 1)
        If P_HGAI1 > 0 Then e.Graphics.DrawString(P_HGAI1.ToString("#,0") & " 円", F(7), Brushes.Black, Yp + 130, Xp + 14, sf)
        If P_HGAI2 > 0 Then e.Graphics.DrawString(P_HGAI2.ToString("#,0") & " 円", F(7), Brushes.Black, Yp + 210, Xp + 14, sf)
        e.Graphics.DrawString("（内訳）", F(6), Brushes.Black, Yp + 47, Xp + 26)
        e.Graphics.DrawString("（内訳）", F(6), Brushes.Black, Yp + 127, Xp + 26)
        P_WAKE1 = "" : P_WAKE2 = ""
        P_WAKE3 = "" : P_WAKE4 = ""
        e.Graphics.DrawLine(P1B, Yp + 215, Xp + 0, Yp + 215, Xp + 40)
        e.Graphics.DrawLine(P1B, Yp + 250, Xp + 0, Yp + 250, Xp + 40)
        e.Graphics.DrawLine(P1B, Yp + 315, Xp + 0, Yp + 315, Xp + 40)
        e.Graphics.DrawLine(P1B, Yp + 380, Xp + 0, Yp + 380, Xp + 40)
        e.Graphics.DrawLine(P1B, Yp + 450, Xp + 0, Yp + 450, Xp + 40)
        e.Graphics.DrawLine(P1B, Yp + 215, Xp + 0, Yp + 450, Xp + 0)
        e.Graphics.DrawLine(P1B, Yp + 215, Xp + 10, Yp + 450, Xp + 10)
        e.Graphics.DrawLine(P1B, Yp + 215, Xp + 25, Yp + 380, Xp + 25)
        e.Graphics.DrawLine(P1B, Yp + 215, Xp + 40, Yp + 450, Xp + 40)
        e.Graphics.DrawString("保　険", F(6), Brushes.Black, Yp + 265, Xp + 1)
        e.Graphics.DrawString("保険外負担", F(6), Brushes.Black, Yp + 325, Xp + 1)
        e.Graphics.DrawString("負担金合計額", F(6), Brushes.Black, Yp + 390, Xp + 1)
        e.Graphics.DrawString("合　計", F(6), Brushes.Black, Yp + 218, Xp + 14)
        e.Graphics.DrawString(P_KINT1.ToString("#,0") & " 円", F(7), Brushes.Black, Yp + 315, Xp + 14, sf)
        e.Graphics.DrawString(P_KINT2.ToString("#,0") & " 円", F(7), Brushes.Black, Yp + 380, Xp + 14, sf)
        e.Graphics.DrawString("負担額", F(6), Brushes.Black, Yp + 218, Xp + 29)
        e.Graphics.DrawString(P_KINF1.ToString("#,0") & " 円", F(7), Brushes.Black, Yp + 315, Xp + 29, sf)
        e.Graphics.DrawString(P_KINF2.ToString("#,0") & " 円", F(7), Brushes.Black, Yp + 380, Xp + 29, sf)
        With e.Graphics
            Dim iKngk As Integer
            ' The total burden is not read from a field. It is the sum of the insurance and
            ' out-of-insurance burden amounts, so 1,200 and 300 print as 1,500.
            iKngk = P_KINF1 + P_KINF2
            .DrawString(iKngk.ToString("#,0") & " 円", F(7), Brushes.Black, Yp + 450, Xp + 29, sf)
        End With
        e.Graphics.DrawLine(P1B, Yp + 215, Xp + 42, Yp + 215, Xp + 70)
        e.Graphics.DrawLine(P1B, Yp + 250, Xp + 42, Yp + 250, Xp + 70)
        e.Graphics.DrawLine(P1B, Yp + 380, Xp + 42, Yp + 380, Xp + 96)
        e.Graphics.DrawLine(P1B, Yp + 450, Xp + 42, Yp + 450, Xp + 96)
        e.Graphics.DrawLine(P1B, Yp + 215, Xp + 42, Yp + 450, Xp + 42)
        e.Graphics.DrawLine(P1B, Yp + 215, Xp + 70, Yp + 380, Xp + 70)
        e.Graphics.DrawLine(P1B, Yp + 380, Xp + 96, Yp + 450, Xp + 96)
        e.Graphics.DrawString("領収額", F(6), Brushes.Black, Yp + 218, Xp + 52)
        e.Graphics.DrawString(P_HAKBN, F(7), Brushes.Black, Yp + 251, Xp + 43)
        ' The received amount is drawn large and right-aligned at Yp+362, leaving room for the yen
        ' mark that is right-aligned at Yp+380.
        e.Graphics.DrawString(P_HARAI.ToString("#,0"), F(14, "P"), Brushes.Black, Yp + 362, Xp + 50, sf)
        e.Graphics.DrawString("円", F(11), Brushes.Black, Yp + 380, Xp + 53, sf)
        e.Graphics.DrawString("領収印", F(6), Brushes.Black, Yp + 400, Xp + 65)
        e.Graphics.DrawString("※厚生労働省が定める診療報酬や薬価等には保険薬局", F(6), Brushes.Black, Yp + 0, Xp + 72)
        e.Graphics.DrawString("　等が仕入時に負担する消費税が反映されています。", F(6), Brushes.Black, Yp + 0, Xp + 82)
        ' Places the barcode for P_BARCD below the consumption-tax note, in the bottom-left area
        ' of the totals block.
        JAN_BARCODE_SAKUSEI(e, P_BARCD, Yp + 220, Xp + 72, 20, 1)
        e.Graphics.DrawString("　　　.", F(7), Brushes.Black, Yp + 450, Xp)
        ' Ends the print job when m_Page is 9. Any other value advances m_Page and asks for
        ' another page, so the same counter then drives CHOZAI_MEISAISYO_PRINT on the following
        ' pages.
        If m_Page = 9 Then
            e.HasMorePages = False
        Else
            m_Page = m_Page + 1
            e.HasMorePages = True
        End If

    End Sub

    '**************************************************
    '*    処方箋明細印刷
    '**************************************************
    Public Sub CHOZAI_MEISAISYO_PRINT(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim sf As New StringFormat
        sf.Alignment = StringAlignment.Far

        Dim intTOP As Integer = 0
        Dim intLEFT As Integer = 0
        Dim Xp As Integer = intTOP
        Dim Yp As Integer = intLEFT + 2

        ' A ja-JP culture with JapaneseCalendar makes the "gg yy" part of the issue-date format
        ' print the era name and the year within that era, not the Gregorian year.
        Dim JP_CULTURE As New System.Globalization.CultureInfo("ja-JP", True)
        JP_CULTURE.DateTimeFormat.Calendar = New System.Globalization.JapaneseCalendar
        e.Graphics.DrawString("■保険調剤明細書", F(12, "P"), Brushes.Black, intLEFT, Xp)
        e.Graphics.DrawString("発行：" & Now.ToString("gg yy-MM-dd", JP_CULTURE), F(7), Brushes.Black, Yp + 450, Xp, sf)
        e.Graphics.DrawString("調剤：" & P_CDATE, F(7), Brushes.Black, Yp + 450, Xp + 10, sf)
        e.Graphics.DrawLine(P1B, Yp + 150, Xp + 1, Yp + 150, Xp + 15)
        e.Graphics.DrawLine(P1B, Yp + 200, Xp + 1, Yp + 200, Xp + 15)
        e.Graphics.DrawLine(P1B, Yp + 350, Xp + 1, Yp + 350, Xp + 15)
        e.Graphics.DrawLine(P1B, Yp + 150, Xp + 1, Yp + 350, Xp + 1)
        e.Graphics.DrawLine(P1B, Yp + 150, Xp + 15, Yp + 350, Xp + 15)
        e.Graphics.DrawString("19571", F(7), Brushes.Black, Yp + 197, Xp + 4, sf)
        e.Graphics.DrawString("山田　太郎", F(7), Brushes.Black, Yp + 210, Xp + 4)
        e.Graphics.DrawString("様 ", F(6), Brushes.Black, Yp + 346, Xp + 5, sf)
        Xp += 20
        ' Frame height is a 14-unit header plus 12 units per row. With m_Size 20 it is 14 + 240 =
        ' 254, which matches the amount the row loop adds to Xp.
        Dim iLINE As Integer = 14 + 12 * m_Size
        e.Graphics.DrawLine(P1B, Yp + 0, Xp, Yp + 0, Xp + iLINE)
        e.Graphics.DrawLine(P1B, Yp + 55, Xp, Yp + 55, Xp + iLINE)
        e.Graphics.DrawLine(P1B, Yp + 400, Xp, Yp + 400, Xp + iLINE)
        e.Graphics.DrawLine(P1B, Yp + 450, Xp, Yp + 450, Xp + iLINE)
        e.Graphics.DrawLine(P1B, Yp + 0, Xp, Yp + 450, Xp)
        e.Graphics.DrawLine(P1B, Yp + 0, Xp + 10, Yp + 450, Xp + 10)
        e.Graphics.DrawLine(P1B, Yp + 0, Xp + iLINE, Yp + 450, Xp + iLINE)

        e.Graphics.DrawString("　区　分　", F(6), Brushes.Black, Yp + 3, Xp + 1)
        e.Graphics.DrawString("項　　　目", F(6), Brushes.Black, Yp + 197, Xp + 1)
        e.Graphics.DrawString("点　数", F(6), Brushes.Black, Yp + 412, Xp + 1)

        Xp += 14
        Dim K_KUBUN As String = ""
        Dim LNO As Integer
        ' Selects this page's slice of P_MEISAI_TB, which needs m_Page to be at least 2. With
        ' m_Size 20, m_Page 2 covers rows 0 to 19 and m_Page 3 covers rows 20 to 39. An m_Page of
        ' 1 would give negative indexes.
        For LNO = (m_Page - 2) * m_Size To (m_Page - 1) * m_Size - 1
            ' Rows past P_MEISAI_CNT are skipped, but Xp still advances below, so a short last
            ' page keeps the full frame height and the footer stays in the same place.
            If LNO < P_MEISAI_CNT Then
                ' K_KUBUN starts empty on every page, so the first row of each page always shows
                ' its category and only later rows with a repeated category leave it blank.
                If P_MEISAI_TB(LNO).KUBUN <> K_KUBUN Then
                    e.Graphics.DrawString(P_MEISAI_TB(LNO).KUBUN, F(7), Brushes.Black, Yp + 2, Xp)
                    K_KUBUN = P_MEISAI_TB(LNO).KUBUN
                End If
                e.Graphics.DrawString(P_MEISAI_TB(LNO).KOMKU, F(7), Brushes.Black, Yp + 57, Xp)
                ' The "#,#" format turns a zero TENSU into an empty string, so zero-point rows
                ' print no number.
                e.Graphics.DrawString(P_MEISAI_TB(LNO).TENSU.ToString("#,#"), F(7), Brushes.Black, Yp + 450, Xp, sf)
            End If
            Xp += 12
        Next

        Xp += 2
        e.Graphics.DrawString("ご不明な点がありましたらお問い合わせください。", F(7), Brushes.Black, Yp + 2, Xp)
        e.Graphics.DrawString(P_YNAME, F(8), Brushes.Black, Yp + 425, Xp, sf)
        ' Page numbers are shown as m_Page minus 1 over m_Pmax minus 1, so the first detail page,
        ' drawn at m_Page 2, reads 1.
        e.Graphics.DrawString((m_Page - 1) & "/" & (m_Pmax - 1), F(7), Brushes.Black, Yp + 430, Xp)
        e.Graphics.DrawString("　　　.", F(7), Brushes.Black, Yp + 450, Xp)
        ' On the last page m_Page goes back to 1 before the job ends, so the next print starts
        ' from a known value.
        If m_Page = m_Pmax Then
            m_Page = 1
            e.HasMorePages = False
        Else
            m_Page = m_Page + 1
            e.HasMorePages = True
        End If

    End Sub
    '**************************************************
    '*    OTC領収書印刷
    '**************************************************
    Public Sub OTC_RYOSYUSYO_PRINT(ByVal e As System.Drawing.Printing.PrintPageEventArgs _
                                 , Optional ByVal intTOP As Integer = 0, Optional ByVal intLEFT As Integer = 0)
        Dim PRTHGT As Short
        Dim PRTWID As Short
        Dim i As Integer
        Dim w_Count As Integer

        Dim KGYO As Integer
        Dim KGYO2 As Integer
        Try


            Dim sf As New StringFormat
            sf.Alignment = StringAlignment.Far

            '   1行 = 12
            KGYO = 24                 '商品名１～２ + 数量価格
            KGYO2 = 28                '商品名１～４ + 数量価格
            ' レシート印字１行のドット数
            PRTHGT = 94 + KGYO * KGYO2
            ' レシート印字幅
            If intLEFT = 0 Then
                ' The printable width depends on the paper width setting: 58 gives 200, 48 gives
                ' 185 and 80 gives 280. Any other setting leaves PRTWID at 0, and that value is
                ' then the anchor for right-aligned text and the size of scaled images.
                Select Case SYS_PRINT_WIDTH
                    Case 58
                        PRTWID = 200
                    Case 48
                        PRTWID = 185
                    Case 80
                        PRTWID = 280
                End Select
            Else
                ' A nonzero intLEFT switches to a fixed width of 400 instead of the roll-paper
                ' widths.
                PRTWID = 400
            End If

            Dim Xp As Integer = intTOP
            Dim Yp As Integer = intLEFT
            ' Reads PRT_PAGE_GYOSU lines for the current page. With 40 lines per page, page 2
            ' reads entries 40 to 79, and the loop stops early at the last entry, which is
            ' PRT_DATA_COUNT - 1.
            For i = 0 To PRT_PAGE_GYOSU - 1
                w_Count = (PRT_PAGE_COUNT - 1) * PRT_PAGE_GYOSU + i
                If w_Count > PRT_DATA_COUNT - 1 Then
                    Exit For
                End If
                ' 表示制御「n」「i」「NULL（明細）」該当しないものとする
                If PRT_DATA(w_Count).EJNFLG < 2 Then
                    ' Only entries with EJNFLG below 2 are drawn. Other entries take no space,
                    ' because the 12-unit line advance is inside this If.
                    Select Case PRT_DATA(w_Count).CNTROL
                        Case "D"
                            Dim ST1 As String = PRT_DATA(w_Count).PRTTXT
                            e.Graphics.DrawString(ST1, F(8), Brushes.Black, Yp, Xp)
                        Case "L"
                            If System.IO.File.Exists(SYS_LGO_PATH & "\" & M_SYSF_TB(72).PARA1) Then
                                Dim M_IMAGE As System.Drawing.Image
                                M_IMAGE = System.Drawing.Image.FromFile(SYS_LGO_PATH & "\" & M_SYSF_TB(72).PARA1)
                                ' Scales the logo to the width from Yp to PRTWID and keeps its
                                ' aspect ratio. For example, a 400×100 image at width 200 becomes
                                ' 50 tall. It is drawn at a fixed y of 2 rather than at Xp, and Xp
                                ' then moves by the height minus 20.
                                Dim M_W As Integer = M_IMAGE.Height * ((PRTWID - Yp) / M_IMAGE.Width)
                                e.Graphics.DrawImage(M_IMAGE, Yp, 2, PRTWID - Yp, M_W)
                                M_IMAGE.Dispose()
                                Xp += M_W - 20
                            End If
                        Case "LW"
                            ' The shifts in the cases below change the height of each line,
                            ' because 12 is always added after the Select. Here LW draws 4 units
                            ' higher and moves down a net 10 units.
                            Xp -= 4
                            e.Graphics.DrawString(PRT_DATA(w_Count).PRTTXT, F(10), Brushes.Black, Yp, Xp)
                            Xp += 2
                        Case ""
                            e.Graphics.DrawString(PRT_DATA(w_Count).PRTTXT, F(8), Brushes.Black, Yp, Xp)
                        ' The small font is moved down 4 units for drawing and then moved back, so
                        ' the line still takes the normal 12 units.
                        Case "s"
                            Xp += 4
                            e.Graphics.DrawString(PRT_DATA(w_Count).PRTTXT, F(6), Brushes.Black, Yp, Xp)
                            Xp -= 4
                        Case "S"
                            e.Graphics.DrawString(PRT_DATA(w_Count).PRTTXT, F(6), Brushes.Black, Yp, Xp)
                        Case "R"
                            ' 右寄せ
                            e.Graphics.DrawString(PRT_DATA(w_Count).PRTTXT, F(8), Brushes.Black, PRTWID, Xp, sf)
                        Case "W"
                            Xp += 4
                            e.Graphics.DrawString(PRT_DATA(w_Count).PRTTXT, F(12), Brushes.Black, Yp, Xp)
                        Case "WM"
                            Xp += 4
                            e.Graphics.DrawString(PRT_DATA(w_Count).PRTTXT, F(10), Brushes.Black, Yp, Xp)
                            Xp += 2
                        Case "H"
                            Xp += 2
                            e.Graphics.DrawString(PRT_DATA(w_Count).PRTTXT, F(8), Brushes.Black, Yp, Xp)
                        ' RW draws large text 14 units up, right-aligned at PRTWID, and moves a
                        ' net 2 units down. It overlaps the previous line, which puts the value on
                        ' the same line as that line's label.
                        Case "RW"
                            Xp -= 14
                            e.Graphics.DrawString(PRT_DATA(w_Count).PRTTXT, F(12), Brushes.Black, PRTWID, Xp, sf)
                            Xp += 4
                        ' U moves back 8 units in total, so the next line starts only 4 units
                        ' below this one.
                        Case "U"
                            Xp -= 4
                            e.Graphics.DrawString(PRT_DATA(w_Count).PRTTXT, F(8), Brushes.Black, Yp, Xp)
                            Xp -= 4
                        Case "C"
                            ' C uses its own 1-unit pen and disposes of it at once, leaving the
                            ' shared pen P1B unchanged.
                            Dim MyPen As New System.Drawing.Pen(System.Drawing.Color.Black, 1)
                            e.Graphics.DrawRectangle(MyPen, Yp + 5, Xp + 10, 180, 45)
                            MyPen.Dispose()
                        Case "B"
                            ' The barcode text comes from the line itself, and the line takes 22
                            ' units in total.
                            JAN_BARCODE_SAKUSEI(e, PRT_DATA(w_Count).PRTTXT, Yp + 10, Xp, 20, 1)
                            Xp += 10
                        Case "Q"
                            ' The code image is drawn only if its file exists. Up to three caption
                            ' lines from setting 79 are drawn, indented by 18 spaces, so they sit
                            ' to the right of the image.
                            If System.IO.File.Exists(SYS_LGO_PATH & "\" & M_SYSF_TB(79).PARA1) Then
                                Xp += 5
                                If M_SYSF_TB(79).PARA2 <> "" Then e.Graphics.DrawString(Space(18) & M_SYSF_TB(79).PARA2, F(8), Brushes.Black, Yp, Xp + 10)
                                If M_SYSF_TB(79).PARA3 <> "" Then e.Graphics.DrawString(Space(18) & M_SYSF_TB(79).PARA3, F(8), Brushes.Black, Yp, Xp + 22)
                                If M_SYSF_TB(79).PARA4 <> "" Then e.Graphics.DrawString(Space(18) & M_SYSF_TB(79).PARA4, F(8), Brushes.Black, Yp, Xp + 34)
                                Dim M_IMAGE As System.Drawing.Image
                                M_IMAGE = System.Drawing.Image.FromFile(SYS_LGO_PATH & "\" & M_SYSF_TB(79).PARA1)
                                Dim M_M As Integer, M_M2 As Integer
                                M_M = ((PRTWID - Yp) / 2)
                                M_M2 = M_M
                                ' The image size defaults to half the printable width when setting
                                ' 80 holds no number. Numeric values in PARA3 and PARA4 override
                                ' the width and height on their own, and Xp then moves by the
                                ' height used.
                                If IsNumeric(M_SYSF_TB(80).PARA3) Then M_M = CInt(M_SYSF_TB(80).PARA3)
                                If IsNumeric(M_SYSF_TB(80).PARA4) Then M_M2 = CInt(M_SYSF_TB(80).PARA4)
                                e.Graphics.DrawImage(M_IMAGE, Yp, Xp, M_M, M_M2)
                                M_IMAGE.Dispose()
                                Xp += M_M2
                            End If
                        Case "M"
                            If System.IO.File.Exists("C:\IxneVik\FIL\MENZEI_QR.png") Then
                                e.Graphics.DrawString("[ Smart Detax ]", F(9), Brushes.Black, Yp, Xp + 10)
                                e.Graphics.DrawString(" 免税手続き用ＱＲ", F(8), Brushes.Black, Yp, Xp + 22)
                                Dim M_IMAGE As System.Drawing.Image
                                M_IMAGE = System.Drawing.Image.FromFile("C:\IxneVik\FIL\MENZEI_QR.png")
                                Dim M_LEN As Integer
                                ' The image is square, half the printable width on each side, and
                                ' drawn 100 units to the right of Yp. With a width of 200 it is
                                ' 100 by 100 and moves Xp down 85.
                                M_LEN = ((PRTWID - Yp) / 2)
                                e.Graphics.DrawImage(M_IMAGE, (Yp + 100), Xp, M_LEN, M_LEN)
                                M_IMAGE.Dispose()
                                Xp += M_LEN - 15
                            End If
                        Case "RZ"
                            ' The image is drawn at its own pixel size, and Xp moves by its height
                            ' plus 50.
                            If System.IO.File.Exists(SYS_LGO_PATH & "\" & "調剤領収書W.gif") Then
                                Dim M_IMAGE As System.Drawing.Image
                                M_IMAGE = System.Drawing.Image.FromFile(SYS_LGO_PATH & "\" & "調剤領収書W.gif")
                                e.Graphics.DrawImage(M_IMAGE, Yp, Xp, CInt(M_IMAGE.Width), CInt(M_IMAGE.Height))
                                Xp += M_IMAGE.Height + 50
                                M_IMAGE.Dispose()
                                ' The image must be disposed before the delete, because
                                ' Image.FromFile keeps the file open until disposal. Deleting the
                                ' file means the image prints only once.
                                IO.File.Delete(SYS_LGO_PATH & "\" & "調剤領収書W.gif")
                            End If
                        Case Else
                            ' Codes longer than one character that no case above matched move the
                            ' line position by a number. "F20" moves down 20 units in total and
                            ' "B20" moves up 20 once the normal 12 is added back. A suffix that is
                            ' not a number makes CInt throw, which jumps to the Catch and skips
                            ' the page handling below.
                            If PRT_DATA(w_Count).CNTROL.Length > 1 Then
                                Select Case Mid(PRT_DATA(w_Count).CNTROL, 1, 1)
                                    Case "F" : Xp += CInt(Mid(PRT_DATA(w_Count).CNTROL, 2)) - 12
                                    Case "B" : Xp -= CInt(Mid(PRT_DATA(w_Count).CNTROL, 2)) + 12
                                End Select
                            End If
                    End Select
                    ' The normal 12-unit line height is added for every drawn entry, after any
                    ' case-specific shift.
                    Xp += 12
                End If
            Next

            ' 総行数計算
            PRT_PAGE_COUNT += 1

            ' 点検モード枠
            If M_SYSF_TB(71).PARA4 = "1" AndAlso SYS_TENKEN_PRINT = 0 Then
                ' In the inspection mode given by setting 71, a vertical rule just right of the
                ' print width marks the full height printed on this page.
                e.Graphics.DrawLine(P1B, PRTWID + 8, intTOP, PRTWID + 8, Xp)
            End If

            ' 印刷指示、印刷クリア
            If PRT_PAGE_COUNT > PRT_PAGE_MAX Then
                ' PRT_PAGE_COUNT is reset to 1 after the last page so that the next receipt starts
                ' again from its first line.
                e.HasMorePages = False
                PRT_PAGE_COUNT = 1
            Else
                e.HasMorePages = True
            End If
        Catch EX As Exception
            ' Any drawing or file error is reported through ERROR_MESSAGE. HasMorePages is not set
            ' on this path, and PRT_PAGE_COUNT may not have been advanced.
            ERROR_MESSAGE("", "OTC_RYOSYUSYO_PRINT", EX.Message)
        End Try
    End Sub


End Module
