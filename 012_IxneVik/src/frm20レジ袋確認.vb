''' <summary>
''' A confirmation form for adding up to four kinds of bag to the current sale. On load it shows a
''' panel only for each slot that has a configured label and a numeric value in system table entries
''' 88 and 89. The twelve quantity buttons store the chosen count of 0 to 3 per slot in the
''' intFUKURO fields. Reset clears those fields, and the F12 or numeric-keypad plus keys run the
''' confirm handler. Confirming copies each slot with a count above zero into the last sale-detail
''' row, sets frm20レジ袋確認_HYOUJI to "1" and closes the form.
''' </summary>
Public Class frm20レジ袋確認

    ''' <summary>
    ''' Per-slot quantities for slots 1 to 4, each 0 (nothing chosen), 1, 2 or 3. The quantity
    ''' buttons set them, reset zeroes them, and the confirm handler reads them.
    ''' </summary>
    Dim intFUKURO1 As Integer = 0
    Dim intFUKURO2 As Integer = 0
    Dim intFUKURO3 As Integer = 0
    Dim intFUKURO4 As Integer = 0
    ''' <summary>
    ''' Scales the confirm button image and the form when the display ratio is not 1, then shows or
    ''' hides each slot's panel.
    ''' </summary>
    Private Sub frm20レジ袋確認_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If SYS_BAI_RITSU <> 1 Then
            btnKAKUTEI.Image = Magnify(btnKAKUTEI.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
        End If

        ' A slot is shown only when its label in entry 88 is non-empty and its value in entry 89
        ' is numeric. If PARA1 is "" or its value is not numeric, panel 1 is hidden and its
        ' buttons cannot be used.
        If M_SYSF_TB(88).PARA1 <> "" And IsNumeric(M_SYSF_TB(89).PARA1) Then
            btnFUKURO1.Text = M_SYSF_TB(88).PARA1 & vbNewLine & "\" & M_SYSF_TB(89).PARA1
            ' Each visible slot moves the confirm button to that panel's Top, so after all four
            ' checks it sits at the last visible panel. For example, with slots 1 and 2 valid and
            ' 3 and 4 hidden, it ends at pnlFUKURO2.Top. If no slot is valid, the button keeps its
            ' designer position.
            btnKAKUTEI.Top = pnlFUKURO1.Top
        Else
            pnlFUKURO1.Visible = False
        End If

        If M_SYSF_TB(88).PARA2 <> "" And IsNumeric(M_SYSF_TB(89).PARA2) Then
            btnFUKURO2.Text = M_SYSF_TB(88).PARA2 & vbNewLine & "\" & M_SYSF_TB(89).PARA2
            btnKAKUTEI.Top = pnlFUKURO2.Top
        Else
            pnlFUKURO2.Visible = False
        End If

        If M_SYSF_TB(88).PARA3 <> "" And IsNumeric(M_SYSF_TB(89).PARA3) Then
            btnFUKURO3.Text = M_SYSF_TB(88).PARA3 & vbNewLine & "\" & M_SYSF_TB(89).PARA3
            btnKAKUTEI.Top = pnlFUKURO3.Top
        Else
            pnlFUKURO3.Visible = False
        End If

        If M_SYSF_TB(88).PARA4 <> "" And IsNumeric(M_SYSF_TB(89).PARA4) Then
            btnFUKURO4.Text = M_SYSF_TB(88).PARA4 & vbNewLine & "\" & M_SYSF_TB(89).PARA4
            btnKAKUTEI.Top = pnlFUKURO4.Top
        Else
            pnlFUKURO4.Visible = False
        End If

        ' The form height and the reset button are placed relative to the confirm button's final
        ' Top. If btnKAKUTEI.Top is 300, the form becomes 430 high and btnRESET.Top becomes 249.
        Me.Height = btnKAKUTEI.Top + 130
        btnRESET.Top = btnKAKUTEI.Top - 51


    End Sub

    '確定ボタン押下
    Private Sub btn_btnKAKUTEI(sender As Object, e As EventArgs) Handles btnKAKUTEI.Click
        ' Each slot is written only when its quantity is above zero and the department code in
        ' entry 87 PARA2 passes BUMON_CHECK. The code, label (entry 88), quantity and value (entry
        ' 89) go into row URIAGE_MEISAI_CNT - 1, so at least one detail row must already exist.
        Try

            ''レジ袋１
            If intFUKURO1 > 0 Then

                'レジ袋部門登録がされている場合のみ計上
                If BUMON_CHECK(M_SYSF_TB(87).PARA2) = True Then
                    ' Each slot writes its own fixed code string into D0060 of the same row.
                    URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D0060 = "2029600000010"
                    URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D0070 = M_SYSF_TB(88).PARA1
                    URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D0080 = intFUKURO1    '売上数量
                    URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D0090 = M_SYSF_TB(89).PARA1
                End If
            End If


            ''レジ袋２
            If intFUKURO2 > 0 Then

                'レジ袋部門登録がされている場合のみ計上
                If BUMON_CHECK(M_SYSF_TB(87).PARA2) = True Then
                    URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D0060 = "2029600000027"
                    URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D0070 = M_SYSF_TB(88).PARA2
                    URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D0080 = intFUKURO2    '売上数量
                    URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D0090 = M_SYSF_TB(89).PARA2
                End If
            End If


            ''レジ袋３
            If intFUKURO3 > 0 Then

                'レジ袋部門登録がされている場合のみ計上
                If BUMON_CHECK(M_SYSF_TB(87).PARA2) = True Then
                    URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D0060 = "2029600000034"
                    URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D0070 = M_SYSF_TB(88).PARA3
                    URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D0080 = intFUKURO3   '売上数量
                    URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D0090 = M_SYSF_TB(89).PARA3
                End If
            End If

            ''レジ袋４
            If intFUKURO4 > 0 Then

                'レジ袋部門登録がされている場合のみ計上
                If BUMON_CHECK(M_SYSF_TB(87).PARA2) = True Then
                    URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D0060 = "2029600000041"
                    URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D0070 = M_SYSF_TB(88).PARA4
                    URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D0080 = intFUKURO4   '売上数量
                    URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D0090 = M_SYSF_TB(89).PARA4
                End If
            End If

            ' This flag is set only on a completed confirm, so closing the form any other way
            ' leaves it unchanged for the caller.
            frm20レジ袋確認_HYOUJI = "1"
            Me.Close()

        Catch ex As Exception
            ' Any exception, such as the row index being -1 when no detail row exists, is reported
            ' here, and the form then stays open because Close is skipped.
            Call ERROR_MESSAGE("", "btn_btnKAKUTEI", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The three buttons in a group act as a toggle set, and each button's colour is the only
    ''' record of whether it is chosen. LightSteelBlue means not chosen and LightPink means chosen.
    ''' Pressing an unchosen button marks it, clears its two siblings and sets the slot quantity.
    ''' Pressing the chosen one again returns the quantity to 0.
    ''' </summary>
    Private Sub btnMAISU11_Click(sender As Object, e As EventArgs) Handles btnMAISU11.Click
        ' Focus goes back to the confirm button after every press.
        btnKAKUTEI.Focus()
        If btnMAISU11.BackColor = Color.LightSteelBlue Then
            btnMAISU11.BackColor = Color.LightPink
            btnMAISU12.BackColor = Color.LightSteelBlue
            btnMAISU13.BackColor = Color.LightSteelBlue
            intFUKURO1 = 1
        Else
            btnMAISU11.BackColor = Color.LightSteelBlue
            intFUKURO1 = 0
        End If
    End Sub

    ''' <summary>
    ''' Same toggle for slot 1 with quantity 2. For example, pressing 11 then 12 leaves only 12 pink
    ''' and intFUKURO1 = 2, and pressing 12 again sets it to 0.
    ''' </summary>
    Private Sub btnMAISU12_Click(sender As Object, e As EventArgs) Handles btnMAISU12.Click
        btnKAKUTEI.Focus()
        If btnMAISU12.BackColor = Color.LightSteelBlue Then
            btnMAISU11.BackColor = Color.LightSteelBlue
            btnMAISU12.BackColor = Color.LightPink
            btnMAISU13.BackColor = Color.LightSteelBlue
            intFUKURO1 = 2
        Else
            btnMAISU12.BackColor = Color.LightSteelBlue
            intFUKURO1 = 0
        End If

    End Sub

    Private Sub btnMAISU13_Click(sender As Object, e As EventArgs) Handles btnMAISU13.Click
        btnKAKUTEI.Focus()
        If btnMAISU13.BackColor = Color.LightSteelBlue Then
            btnMAISU11.BackColor = Color.LightSteelBlue
            btnMAISU12.BackColor = Color.LightSteelBlue
            btnMAISU13.BackColor = Color.LightPink
            intFUKURO1 = 3
        Else
            btnMAISU13.BackColor = Color.LightSteelBlue
            intFUKURO1 = 0
        End If
    End Sub

    ''' <summary>
    ''' Slot 2 group. It follows the same colour-keyed toggle rules as slot 1 but writes intFUKURO2.
    ''' </summary>
    Private Sub btnMAISU21_Click(sender As Object, e As EventArgs) Handles btnMAISU21.Click
        btnKAKUTEI.Focus()
        If btnMAISU21.BackColor = Color.LightSteelBlue Then
            btnMAISU21.BackColor = Color.LightPink
            btnMAISU22.BackColor = Color.LightSteelBlue
            btnMAISU23.BackColor = Color.LightSteelBlue
            intFUKURO2 = 1
        Else
            btnMAISU21.BackColor = Color.LightSteelBlue
            intFUKURO2 = 0
        End If
    End Sub

    Private Sub btnMAISU22_Click(sender As Object, e As EventArgs) Handles btnMAISU22.Click
        btnKAKUTEI.Focus()
        If btnMAISU22.BackColor = Color.LightSteelBlue Then
            btnMAISU21.BackColor = Color.LightSteelBlue
            btnMAISU22.BackColor = Color.LightPink
            btnMAISU23.BackColor = Color.LightSteelBlue
            intFUKURO2 = 2
        Else
            btnMAISU22.BackColor = Color.LightSteelBlue
            intFUKURO2 = 0
        End If
    End Sub

    Private Sub btnMAISU23_Click(sender As Object, e As EventArgs) Handles btnMAISU23.Click
        btnKAKUTEI.Focus()
        If btnMAISU23.BackColor = Color.LightSteelBlue Then
            btnMAISU21.BackColor = Color.LightSteelBlue
            btnMAISU22.BackColor = Color.LightSteelBlue
            btnMAISU23.BackColor = Color.LightPink
            intFUKURO2 = 3
        Else
            btnMAISU23.BackColor = Color.LightSteelBlue
            intFUKURO2 = 0
        End If
    End Sub

    ''' <summary>
    ''' Slot 3 group, writing intFUKURO3 with quantities 1 to 3.
    ''' </summary>
    Private Sub btnMAISU31_Click(sender As Object, e As EventArgs) Handles btnMAISU31.Click
        btnKAKUTEI.Focus()
        If btnMAISU31.BackColor = Color.LightSteelBlue Then
            btnMAISU31.BackColor = Color.LightPink
            btnMAISU32.BackColor = Color.LightSteelBlue
            btnMAISU33.BackColor = Color.LightSteelBlue
            intFUKURO3 = 1
        Else
            btnMAISU31.BackColor = Color.LightSteelBlue
            intFUKURO3 = 0
        End If
    End Sub

    Private Sub btnMAISU32_Click(sender As Object, e As EventArgs) Handles btnMAISU32.Click
        btnKAKUTEI.Focus()
        If btnMAISU32.BackColor = Color.LightSteelBlue Then
            btnMAISU31.BackColor = Color.LightSteelBlue
            btnMAISU32.BackColor = Color.LightPink
            btnMAISU33.BackColor = Color.LightSteelBlue
            intFUKURO3 = 2
        Else
            btnMAISU32.BackColor = Color.LightSteelBlue
            intFUKURO3 = 0
        End If
    End Sub

    Private Sub btnMAISU33_Click(sender As Object, e As EventArgs) Handles btnMAISU33.Click
        btnKAKUTEI.Focus()
        If btnMAISU33.BackColor = Color.LightSteelBlue Then
            btnMAISU31.BackColor = Color.LightSteelBlue
            btnMAISU32.BackColor = Color.LightSteelBlue
            btnMAISU33.BackColor = Color.LightPink
            intFUKURO3 = 3
        Else
            btnMAISU33.BackColor = Color.LightSteelBlue
            intFUKURO3 = 0
        End If
    End Sub

    ''' <summary>
    ''' Slot 4 group, writing intFUKURO4 with quantities 1 to 3.
    ''' </summary>
    Private Sub btnMAISU41_Click(sender As Object, e As EventArgs) Handles btnMAISU41.Click
        btnKAKUTEI.Focus()
        If btnMAISU41.BackColor = Color.LightSteelBlue Then
            btnMAISU41.BackColor = Color.LightPink
            btnMAISU42.BackColor = Color.LightSteelBlue
            btnMAISU43.BackColor = Color.LightSteelBlue
            intFUKURO4 = 1
        Else
            btnMAISU41.BackColor = Color.LightSteelBlue
            intFUKURO4 = 0
        End If
    End Sub

    Private Sub btnMAISU42_Click(sender As Object, e As EventArgs) Handles btnMAISU42.Click
        btnKAKUTEI.Focus()
        If btnMAISU42.BackColor = Color.LightSteelBlue Then
            btnMAISU41.BackColor = Color.LightSteelBlue
            btnMAISU42.BackColor = Color.LightPink
            btnMAISU43.BackColor = Color.LightSteelBlue
            intFUKURO4 = 2
        Else
            btnMAISU42.BackColor = Color.LightSteelBlue
            intFUKURO4 = 0
        End If
    End Sub

    Private Sub btnMAISU43_Click(sender As Object, e As EventArgs) Handles btnMAISU43.Click
        btnKAKUTEI.Focus()
        If btnMAISU43.BackColor = Color.LightSteelBlue Then
            btnMAISU41.BackColor = Color.LightSteelBlue
            btnMAISU42.BackColor = Color.LightSteelBlue
            btnMAISU43.BackColor = Color.LightPink
            intFUKURO4 = 3
        Else
            btnMAISU43.BackColor = Color.LightSteelBlue
            intFUKURO4 = 0
        End If
    End Sub

    ''' <summary>
    ''' Numeric-keypad plus and F12 call the confirm handler directly with these key arguments, so
    ''' they follow the same path as clicking the button.
    ''' </summary>
    Private Sub frm20レジ袋確認_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyData

            ''テンキー「+」・F12で商品計上実行
            Case Keys.Add, Keys.F12
                btn_btnKAKUTEI(sender, e)

        End Select

    End Sub

    ''' <summary>
    ''' Sets every slot quantity to 0 and turns all twelve buttons back to the unchosen colour. Both
    ''' must be reset together, because the toggle handlers decide the next action from the colour
    ''' alone.
    ''' </summary>
    Private Sub btnRESET_Click(sender As Object, e As EventArgs) Handles btnRESET.Click
        btnKAKUTEI.Focus()
        intFUKURO1 = 0
        intFUKURO2 = 0
        intFUKURO3 = 0
        intFUKURO4 = 0
        btnMAISU11.BackColor = Color.LightSteelBlue
        btnMAISU12.BackColor = Color.LightSteelBlue
        btnMAISU13.BackColor = Color.LightSteelBlue
        btnMAISU21.BackColor = Color.LightSteelBlue
        btnMAISU22.BackColor = Color.LightSteelBlue
        btnMAISU23.BackColor = Color.LightSteelBlue
        btnMAISU31.BackColor = Color.LightSteelBlue
        btnMAISU32.BackColor = Color.LightSteelBlue
        btnMAISU33.BackColor = Color.LightSteelBlue
        btnMAISU41.BackColor = Color.LightSteelBlue
        btnMAISU42.BackColor = Color.LightSteelBlue
        btnMAISU43.BackColor = Color.LightSteelBlue

    End Sub

    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click

    End Sub
End Class
