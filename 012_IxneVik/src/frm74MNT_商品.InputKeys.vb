' Input handling for a record-maintenance form: keyboard navigation, keystroke filtering and
' cascading combo boxes. Enter moves focus along a fixed chain: cmbBUNRUI, then cmbBUNRUI2 and
' cmbBUNRUI3 when their panels are visible, txtKINOU01–04, txtIRISU, txtBARA when pnlBARA is
' visible, txtHACHUTEN, txtHACHUSU, cmbSHIIRE, txtHAKO when pnlHAKO is visible, txtBIKOU, the two
' date pickers, and finally btnUPDATE. The three category combos form a hierarchy. Changing one
' refills the next from the M_BRU2/M_BRU3 tables and preselects the row matching M_ITEM.D0076, so
' M_ITEM must already be loaded. cmbBUMON separately loads M_BUMN and shows its rate text in
' lblZEIRITSU.
Partial Public Class frm74MNT_商品
    Inherits System.Windows.Forms.Form

    Private Sub cmbBUMON_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBUMON.SelectedIndexChanged

        ' cmbBUMON positions map straight onto M_BUMN_TB with no placeholder offset, unlike the
        ' category combos. The label is only filled when M_BUMN_GET succeeds, after which M_BUMN
        ' is read.
        If M_BUMN_GET(M_BUMN_TB(cmbBUMON.SelectedIndex).D0010) Then
            lblZEIRITSU.Text = ""
            pnlBAIKA2.Visible = True

            Select Case M_BUMN.D0050
                Case "0"
                    lblZEIRITSU.Text = "外税 " & M_BUMN.D0070 & "%"
                Case "1"
                    lblZEIRITSU.Text = "内税 " & M_BUMN.D0070 & "%"
                Case "2"
                    lblZEIRITSU.Text = "非課税 " & M_BUMN.D0070 & "%"
            End Select
        Else
            lblZEIRITSU.Text = ""
        End If
    End Sub


    Private Sub cmbBUNRUI_GotFocus(sender As Object, e As EventArgs) Handles cmbBUNRUI.GotFocus

        ' Opening the list as soon as the combo gains focus means an Enter-driven walk through the
        ' form always shows the choices.
        cmbBUNRUI.DroppedDown = True

    End Sub

    Private Sub cmbBUNRUI_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbBUNRUI.KeyPress

        If e.KeyChar = ChrW(Keys.Enter) Then

            ' Marking Enter as handled stops the combo from also processing it. The focus jump to
            ' the next visible control then replaces the default behaviour.
            e.Handled = True

            If pnlBUNRUI2.Visible = True Then
                cmbBUNRUI2.Focus()
            Else
                txtKINOU01.Focus()
            End If
        End If

    End Sub

    Private Sub cmbBUNRUI_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBUNRUI.SelectedIndexChanged

        ' Item 0 is the placeholder, so choosing it hides both lower levels and nothing is loaded.
        If cmbBUNRUI.SelectedIndex = 0 Then

            pnlBUNRUI2.Visible = False
            pnlBUNRUI3.Visible = False

        Else

            pnlBUNRUI2.Visible = True

            ' The list is rebuilt with "設定しない" at position 0, so table row i always appears as
            ' item i + 1.
            cmbBUNRUI2.Items.Clear()
            cmbBUNRUI2.Items.Add("設定しない")

            ' Level 3 stays hidden here. The SelectedIndex assignments below raise
            ' cmbBUNRUI2_SelectedIndexChanged, which shows and fills it when a real row is chosen.
            pnlBUNRUI3.Visible = False

            ' The minus one undoes the placeholder offset. For example, selecting item 3 reads
            ' M_BRUI_TB(2).
            If M_BRU2_GETALL(M_BRUI_TB(cmbBUNRUI.SelectedIndex - 1).D0010) Then

                For i As Integer = 0 To M_BRU2_CNT - 1
                    cmbBUNRUI2.Items.Add(M_BRU2_TB(i).D0020 & " " & M_BRU2_TB(i).D0030)
                Next

                ' The placeholder is selected first, and the loop then moves to the first row
                ' whose D0020 equals M_ITEM.D0076. A match at i = 4 selects item 5, while no match
                ' leaves item 0 selected and level 3 hidden.
                cmbBUNRUI2.SelectedIndex = 0

                For i As Integer = 0 To M_BRU2_CNT - 1
                    If M_BRU2_TB(i).D0020 = M_ITEM.D0076 Then
                        cmbBUNRUI2.SelectedIndex = i + 1
                        Exit For
                    End If
                Next

            End If

        End If
    End Sub

    Private Sub cmbBUNRUI2_GotFocus(sender As Object, e As EventArgs) Handles cmbBUNRUI2.GotFocus

        cmbBUNRUI2.DroppedDown = True

    End Sub

    Private Sub cmbBUNRUI2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbBUNRUI2.KeyPress

        If e.KeyChar = ChrW(Keys.Enter) Then

            e.Handled = True

            If pnlBUNRUI3.Visible = True Then
                cmbBUNRUI3.Focus()
            Else
                txtKINOU01.Focus()
            End If
        End If

    End Sub

    Private Sub cmbBUNRUI2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBUNRUI2.SelectedIndexChanged

        If cmbBUNRUI2.SelectedIndex = 0 Then

            pnlBUNRUI3.Visible = False

        Else

            ' Any exception in this block is absorbed by the empty Catch, such as a negative table
            ' position when SelectedIndex is -1. The panel then stays visible with whatever items
            ' were added before the failure.
            Try

                pnlBUNRUI3.Visible = True

                cmbBUNRUI3.Items.Clear()
                cmbBUNRUI3.Items.Add("設定しない")

                ' Both keys come from the parent combos with the placeholder removed. Level 1 item
                ' 2 with level 2 item 3 reads M_BRUI_TB(1) and M_BRU2_TB(2).
                If M_BRU3_GETALL(M_BRUI_TB(cmbBUNRUI.SelectedIndex - 1).D0010, M_BRU2_TB(cmbBUNRUI2.SelectedIndex - 1).D0020) Then

                    For i As Integer = 0 To M_BRU3_CNT - 1
                        cmbBUNRUI3.Items.Add(M_BRU3_TB(i).D0030 & " " & M_BRU3_TB(i).D0040)
                    Next

                    cmbBUNRUI3.SelectedIndex = 0

                    For i As Integer = 0 To M_BRU3_CNT - 1
                        ' Level 3 is matched against the same M_ITEM.D0076 value used for level 2,
                        ' here compared with D0030.
                        If M_BRU3_TB(i).D0030 = M_ITEM.D0076 Then
                            cmbBUNRUI3.SelectedIndex = i + 1
                            Exit For
                        End If
                    Next

                End If

            Catch ex As Exception

            End Try

        End If
    End Sub


    Private Sub cmbBUNRUI3_GotFocus(sender As Object, e As EventArgs) Handles cmbBUNRUI3.GotFocus

        cmbBUNRUI3.DroppedDown = True

    End Sub

    Private Sub cmbBUNRUI3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbBUNRUI3.KeyPress

        If e.KeyChar = ChrW(Keys.Enter) Then

            e.Handled = True
            txtKINOU01.Focus()
        End If

    End Sub

    Private Sub txtKINOU01_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtKINOU01.KeyPress

        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            txtKINOU02.Focus()
            Return
        End If

        ' Only "0", "1" and backspace get through; a key such as "2" is discarded by setting
        ' Handled.
        If e.KeyChar < "0"c Or e.KeyChar > "1"c Then
            If e.KeyChar <> vbBack Then e.Handled = True
        End If

    End Sub

    Private Sub txtKINOU02_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtKINOU02.KeyPress

        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            txtKINOU03.Focus()
            Return
        End If

        ' This field accepts 0 through 3, unlike the neighbouring 0/1 fields.
        If e.KeyChar < "0"c Or e.KeyChar > "3"c Then
            If e.KeyChar <> vbBack Then e.Handled = True
        End If

    End Sub

    Private Sub txtKINOU03_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtKINOU03.KeyPress

        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            txtKINOU04.Focus()
            Return
        End If

        If e.KeyChar < "0"c Or e.KeyChar > "1"c Then
            If e.KeyChar <> vbBack Then e.Handled = True
        End If

    End Sub

    Private Sub txtKINOU04_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtKINOU04.KeyPress

        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            txtIRISU.Focus()
            Return
        End If

        If e.KeyChar < "0"c Or e.KeyChar > "1"c Then
            If e.KeyChar <> vbBack Then e.Handled = True
        End If

    End Sub

    Private Sub txtIRISU_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtIRISU.KeyPress

        If e.KeyChar = ChrW(Keys.Enter) Then

            e.Handled = True

            ' txtBARA is skipped while its panel is hidden, so focus never lands on an invisible
            ' box.
            If pnlBARA.Visible Then
                txtBARA.Focus()
            Else
                txtHACHUTEN.Focus()
            End If
            Return

        End If

        ' Digits and backspace only, so signs, decimal points and separators cannot be typed.
        If e.KeyChar < "0"c Or e.KeyChar > "9"c Then
            If e.KeyChar <> vbBack Then e.Handled = True
        End If

    End Sub

    Private Sub txtBARA_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBARA.KeyPress

        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            txtHACHUTEN.Focus()
            Return
        End If

        If e.KeyChar < "0"c Or e.KeyChar > "9"c Then
            If e.KeyChar <> vbBack Then e.Handled = True
        End If

    End Sub

    Private Sub txtHACHUTEN_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtHACHUTEN.KeyPress

        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            txtHACHUSU.Focus()
            Return
        End If

        If e.KeyChar < "0"c Or e.KeyChar > "9"c Then
            If e.KeyChar <> vbBack Then e.Handled = True
        End If

    End Sub

    Private Sub txtHACHUSU_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtHACHUSU.KeyPress

        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            cmbSHIIRE.Focus()
            Return
        End If

        If e.KeyChar < "0"c Or e.KeyChar > "9"c Then
            If e.KeyChar <> vbBack Then e.Handled = True
        End If

    End Sub

    Private Sub cmbSHIIRE_GotFocus(sender As Object, e As EventArgs) Handles cmbSHIIRE.GotFocus

        cmbSHIIRE.DroppedDown = True

    End Sub

    Private Sub cmbSHIIRE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbSHIIRE.KeyPress

        If e.KeyChar = ChrW(Keys.Enter) Then

            e.Handled = True

            If pnlHAKO.Visible = True Then
                txtHAKO.Focus()
            Else
                txtBIKOU.Focus()
            End If
            Exit Sub
        End If

        ' Every non-Enter character is swallowed, so typed characters never reach the combo's
        ' text.
        e.Handled = True

    End Sub

    Private Sub txtHAKO_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtHAKO.KeyPress

        ' No character filter here; any key other than Enter is typed as usual.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            txtBIKOU.Focus()
            Return
        End If

    End Sub

    Private Sub txtBIKOU_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBIKOU.KeyPress

        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            dtpSDATE.Focus()
            Return
        End If

    End Sub

    Private Sub dtpSDATE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dtpSDATE.KeyPress

        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            dtpEDATE.Focus()
            Return
        End If

        ' Only digits and backspace are passed on to the date picker's KeyPress handling.
        If e.KeyChar < "0"c Or e.KeyChar > "9"c Then
            If e.KeyChar <> vbBack Then e.Handled = True
        End If

    End Sub

    Private Sub dtpEDATE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dtpEDATE.KeyPress

        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            ' btnUPDATE is the last stop in the Enter chain.
            btnUPDATE.Focus()
            Return
        End If

        If e.KeyChar < "0"c Or e.KeyChar > "9"c Then
            If e.KeyChar <> vbBack Then e.Handled = True
        End If

    End Sub

End Class
