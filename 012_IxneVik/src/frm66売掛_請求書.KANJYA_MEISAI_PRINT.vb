Partial Public Class frm66売掛_請求書
    ''' <summary>
    ''' Prints the detail lines (D_KMEI_TB) of the patient on this invoice page, intGYOSU lines of
    ''' detail page mk_Page, as a grid 650 wide: date, item, quantity, amount and payment.
    ''' </summary>
    Private Sub KANJYA_MEISAI_PRINT(ByVal intLEFT As Integer, ByVal intTOP As Integer, ByVal intGYOSU As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Call KANJYA_MEISAI_WAKU(intLEFT, intTOP, intGYOSU, 650, e)
    End Sub

    ''' <summary>
    ''' The grid of KANJYA_MEISAI_PRINT, intHABA wide; the item column takes what the width adds.
    ''' </summary>
    Private Sub KANJYA_MEISAI_WAKU(ByVal intLEFT As Integer, ByVal intTOP As Integer, ByVal intGYOSU As Integer, ByVal intHABA As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim Str_Format As New System.Drawing.StringFormat
        Str_Format.Alignment = StringAlignment.Far
        Dim X As Integer = intLEFT
        Dim Y As Integer = intTOP
        ' Column edges: date 80, item up to the quantity, quantity 50, amount 90, payment 90.
        Dim X1 As Integer = X + 80
        Dim X4 As Integer = X + intHABA - 90
        Dim X3 As Integer = X4 - 90
        Dim X2 As Integer = X3 - 50
        Dim LGYOU As Integer = Y + 19 + 19 * intGYOSU

        e.Graphics.DrawLine(P1B, X, Y, X + intHABA, Y)
        For Each XX As Integer In New Integer() {X, X1, X2, X3, X4, X + intHABA}
            e.Graphics.DrawLine(P1B, XX, Y, XX, LGYOU)
        Next
        Y += 3
        e.Graphics.DrawString("日　付", F(8, "", ""), Brushes.Black, X + 15, Y)
        e.Graphics.DrawString("品　　名", F(8, "", ""), Brushes.Black, X1 + 10, Y)
        e.Graphics.DrawString("数量", F(8, "", ""), Brushes.Black, X2 + 10, Y)
        e.Graphics.DrawString("金　額", F(8, "", ""), Brushes.Black, X3 + 25, Y)
        e.Graphics.DrawString("入　金", F(8, "", ""), Brushes.Black, X4 + 25, Y)
        Y = intTOP + 19
        e.Graphics.DrawLine(P1B, X, Y, X + intHABA, Y)

        For i As Integer = 0 To intGYOSU - 1
            ' Detail page n starts at line (n - 1) * intGYOSU.
            Dim IDX As Integer = (mk_Page - 1) * intGYOSU + i
            If IDX > D_KMEI_CNT - 1 Then Exit For
            With D_KMEI_TB(IDX)
                Dim wDATE As String = .計上日付
                If Len(wDATE) = 8 Then wDATE = Mid(wDATE, 3, 2) & "/" & Mid(wDATE, 5, 2) & "/" & Mid(wDATE, 7, 2)
                e.Graphics.DrawString(wDATE, F(8, "", ""), Brushes.Black, X + 5, Y + 3)
                e.Graphics.DrawString(.明細名称, F(8, "", ""), Brushes.Black, X1 + 5, Y + 3)
                e.Graphics.DrawString(.商品数量.ToString("#,#"), F(8, "", ""), Brushes.Black, X3 - 5, Y + 3, Str_Format)
                e.Graphics.DrawString(.売掛金額.ToString("#,#"), F(8, "", ""), Brushes.Black, X4 - 5, Y + 3, Str_Format)
                e.Graphics.DrawString(.入金金額.ToString("#,#"), F(8, "", ""), Brushes.Black, X + intHABA - 5, Y + 3, Str_Format)
            End With
            Y += 19
            e.Graphics.DrawLine(P1B, X, Y, X + intHABA, Y)
        Next
        e.Graphics.DrawLine(P1B, X, LGYOU, X + intHABA, LGYOU)
    End Sub
End Class
