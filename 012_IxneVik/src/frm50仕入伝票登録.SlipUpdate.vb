' Handles entry, change, deletion and printing of slips on this form. Pressing Enter in the tax
' box completes the totals and picks the update, cancel and delete buttons. The update button then
' confirms through shared dialog globals and fills the D_SIRE header from the screen. It then
' inserts or updates that header, removes an edited slip's old detail and stock rows, and writes
' one D_SMEI row, plus an optional D_ZMEI row, for each filled line. INPUT_CLEAR resets the screen
' after every action. The detail toggles save the chosen mode in M_SYSF_TB(84), and the JAN code
' handlers drive keyboard movement between the rows.
Partial Public Class frm50仕入伝票登録
    Inherits System.Windows.Forms.Form

    Private Sub txtTAX_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTAXKEI.KeyPress
        ' Any keystroke first clears the status message. Enter finishes the totals, and any other
        ' key is limited to digits and backspace.
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        If e.KeyChar = Chr(13) Then
            e.Handled = True
            ' With no cost total, the totals are left as they are. A blank tax box under "外税" gets
            ' a computed tax. With any other tax class the total is the cost alone, and an entered
            ' tax is added as typed.
            If txtGENKAKEI.Text <> "" Then
                If txtTAXKEI.Text = "" Then
                    If cmbTAXKBN.Text = "外税" Then
                        ' The rate label loses its last character and the rest is read as a
                        ' percent. For example, cost 1000 with a label of "10%" gives 1000 * 10 /
                        ' 100 = 100 in the tax box and a total of 1,100.
                        txtTAXKEI.Text = CInt(txtGENKAKEI.Text) * CInt(Strings.Left(lblTAXRIT.Text, lblTAXRIT.Text.Length - 1)) / 100
                        lblGOUKEI.Text = (CInt(txtGENKAKEI.Text) + CInt(txtTAXKEI.Text)).ToString("#,0")
                    Else
                        lblGOUKEI.Text = CInt(txtGENKAKEI.Text).ToString("#,0")
                    End If
                Else
                    lblGOUKEI.Text = (CInt(txtGENKAKEI.Text) + CInt(txtTAXKEI.Text)).ToString("#,0")
                End If
            End If

            ' A blank mode box marks a new slip, so the update button takes the add image and
            ' delete stays hidden. Mode "1" marks an edit, so the update button takes the change
            ' image.
            If txtKUBUN.Text = "" Then
                btnUPDATE.Image = btnTSUIKA.Image
                btnCANCEL.Visible = True
                btnUPDATE.Visible = True
                btnDELETE.Visible = False
            ElseIf txtKUBUN.Text = "1" Then
                btnUPDATE.Image = btnHENKO.Image
                btnUPDATE.Visible = True
                btnCANCEL.Visible = True
                ' Delete is offered only when D_SIRE_DELREC.D0010 is 0.
                If D_SIRE_DELREC.D0010 = 0 Then
                    btnDELETE.Visible = True
                End If
            End If

            btnUPDATE.Focus()

        Else

            If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
                e.Handled = True
            End If

        End If
    End Sub

    Private Sub btnUPDATE_Click(sender As Object, e As EventArgs) Handles btnUPDATE.Click

        ' A True result from the date check stops the save before the confirmation appears.
        If DENPYO_DATE_CHECK(txtDENDT.Text) Then
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, ERROR_MESSAGE_DATA, True)
            Return
        End If

        ' The confirmation text travels in globals. The backdrop form is shown modally with
        ' SYS_BLACKBACK_FORM naming the dialog, and the answer is read back from frm92KAKUNIN_STS.
        frm92KAKUNIN_DEFAULT = "YES"

        frm92KAKUNIN_TITLE = "確認"
        If txtKUBUN.Text = "" Then
            frm92KAKUNIN_MSG1 = "この伝票を登録しますか？"
        Else
            frm92KAKUNIN_MSG1 = "この伝票を変更しますか？"
        End If
        frm92KAKUNIN_MSG2 = ""
        frm92KAKUNIN_MSG3 = ""
        SYS_BLACKBACK_FORM = "frm92KAKUNIN"
        Dim frm As New frm01BACKFORM
        frm.ShowDialog()

        If frm92KAKUNIN_STS = "YES" Then

            Dim W_KIJITU_FLAG As Integer
            Dim W_SQL As String
            Dim W_SQL2 As String = ""

            ' These statements must be built before D_SIRE is overwritten below; they run once the
            ' header update succeeds. The stock rows are matched on the
            ' slip's stored date, supplier and number, and those are then replaced by the edited
            ' values. The D0040 = 1 condition matches the value the stock rows are written with
            ' further down.
            If txtKUBUN.Text = "1" Then
                W_SQL = "DELETE FROM D_SMEI WHERE D0010 = " & D_SIRE.D0010
                W_SQL2 = ""
                W_SQL2 = W_SQL2 & "DELETE FROM D_ZMEI"
                W_SQL2 = W_SQL2 & " WHERE D0030 = '" & Replace(D_SIRE.D0020, "'", "''") & "'"
                W_SQL2 = W_SQL2 & "   AND D0040 =  1"
                W_SQL2 = W_SQL2 & "   AND D0090 =  " & D_SIRE.D0040
                W_SQL2 = W_SQL2 & "   AND D0100 = '" & Replace(D_SIRE.D0050, "'", "''") & "'"
            End If

            D_SIRE.D0020 = txtDENDT.Text
            ' D0025 keeps the first seven characters of the date, so "yyyy/MM/dd" becomes
            ' "yyyy/MM".
            D_SIRE.D0025 = Mid(D_SIRE.D0020, 1, 7)
            ' Kind indexes 0 to 3 map to codes 10, 20, 30 and 40. Index 3 stores supplier 0
            ' whatever the supplier combo shows.
            Select Case cmbDENKBN.SelectedIndex
                Case 0
                    D_SIRE.D0030 = 10
                    D_SIRE.D0040 = M_SIRE_TB(cmbSHIIRE.SelectedIndex).D0010
                Case 1
                    D_SIRE.D0030 = 20
                    D_SIRE.D0040 = M_SIRE_TB(cmbSHIIRE.SelectedIndex).D0010
                Case 2
                    D_SIRE.D0030 = 30
                    D_SIRE.D0040 = M_SIRE_TB(cmbSHIIRE.SelectedIndex).D0010
                Case 3
                    D_SIRE.D0030 = 40
                    D_SIRE.D0040 = 0
            End Select
            D_SIRE.D0050 = txtDENNO.Text
            ' In detail mode D0060 is taken from the item on the first row, or 0 if it is not
            ' found. Otherwise it comes from the department combo, and is 0 when nothing is
            ' selected.
            If picMEISAI_ON.Visible = True Then
                If M_ITEM_GET(txtJANCD(0).Text) Then
                    D_SIRE.D0060 = M_ITEM.D0070
                Else
                    D_SIRE.D0060 = 0
                End If
            Else
                If cmbBUMON.SelectedIndex = -1 Then
                    D_SIRE.D0060 = 0
                Else
                    D_SIRE.D0060 = M_BUMN_TB(cmbBUMON.SelectedIndex).D0010
                End If
            End If

            ' Kinds other than index 0 store negative amounts. For example, index 1 with cost 1000
            ' and tax 100 stores -1000, -100 and a total of -1100. Index 3 stores -1000, a tax of
            ' 0 and a total of -1000, because indexes above 2 never keep tax.
            W_KIJITU_FLAG = 1
            Select Case cmbDENKBN.SelectedIndex
                Case 1, 2, 3, 4
                    W_KIJITU_FLAG = -1
            End Select

            D_SIRE.D0070 = CInt(txtGENKAKEI.Text) * W_KIJITU_FLAG
            If cmbDENKBN.SelectedIndex > 2 OrElse txtTAXKEI.Text = "" Then
                D_SIRE.D0080 = 0
            Else
                D_SIRE.D0080 = CInt(txtTAXKEI.Text) * W_KIJITU_FLAG
            End If

            D_SIRE.D0090 = D_SIRE.D0070 + D_SIRE.D0080
            ' When system flag 81 has PARA2 = "1", the tax class and rate are stored as empty and
            ' 0, whatever the screen shows.
            If M_SYSF_TB(81).PARA2 = "1" Then
                D_SIRE.D0100 = ""
                D_SIRE.D0110 = 0
            Else
                If cmbTAXKBN.SelectedIndex < 0 Then
                    D_SIRE.D0100 = ""
                Else
                    D_SIRE.D0100 = cmbTAXKBN.SelectedIndex
                End If
                If lblTAXRIT.Text = "" Then
                    D_SIRE.D0110 = 0
                Else
                    D_SIRE.D0110 = Strings.Left(lblTAXRIT.Text, lblTAXRIT.Text.Length - 1)
                End If
            End If
            ' The save time is stamped in two formats, one with slashes and one with digits only.
            D_SIRE.D0120 = Now.ToString("yyyy/MM/dd")
            D_SIRE.D0130 = Now.ToString("yyyyMMdd")
            D_SIRE.D0140 = "1"
            D_SIRE.D0150 = "0"
            D_SIRE.D0160 = 0
            If picMEISAI_ON.Visible Then
                D_SIRE.D0170 = "1"
            Else
                D_SIRE.D0170 = "0"
            End If

            ' The reason text is written only for these three kind texts. For other kinds D0180
            ' keeps whatever D_SIRE already held.
            Select Case cmbDENKBN.Text
                Case "返品", "値引", "廃棄"
                    D_SIRE.D0180 = txtRIYU.Text
            End Select

            ' A failed insert or update shows an error and returns before any detail or stock rows
            ' are touched.
            If txtKUBUN.Text = "" Then
                If Not D_SIRE_INS() Then
                    Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "仕入データの登録に失敗しました", True)
                    Return
                End If
            ElseIf txtKUBUN.Text = "1" Then
                If Not D_SIRE_UPD() Then
                    Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "仕入データの変更に失敗しました", True)
                    Return
                End If
                ' The old detail and stock rows are removed only after the header update succeeds,
                ' and before the loop below writes them again. As a result an edit replaces the
                ' lines instead of adding to them.
                MSTDB.Execute(W_SQL)
                MSTDB.Execute(W_SQL2)
            End If

            For W_GYO = 0 To SYS_DENPYO_GYOSU - 1
                If txtJANCD(W_GYO).Text <> "" Then
                    D_SMEI.D0010 = D_SIRE.D0010
                    D_SMEI.D0020 = W_GYO + 1
                    D_SMEI.D0030 = txtJANCD(W_GYO).Text
                    D_SMEI.D0040 = 1
                    D_SMEI.D0050 = txtSURYO(W_GYO).Text
                    D_SMEI.D0060 = txtGENK2(W_GYO).Text
                    D_SMEI.D0070 = 0
                    D_SMEI.D0080 = lblZEIRT(W_GYO).Text

                    Call D_SMEI_INS()

                    ' Stock rows are written only when system entry 83 holds a date in PARA1, and
                    ' that date goes into D0010.
                    If IsDate(M_SYSF_TB(83).PARA1) Then
                        D_ZMEI.D0010 = M_SYSF_TB(83).PARA1
                        D_ZMEI.D0020 = D_SMEI.D0030
                        D_ZMEI.D0030 = D_SIRE.D0020
                        D_ZMEI.D0040 = 1
                        ' The sign of quantity and amount depends on the kind. Index 0 keeps the
                        ' quantity, while indexes 1 and 3 negate it. Index 2 stores quantity 0 and
                        ' an amount of unit cost × quantity, so quantity 5 at cost 200 gives 0 and
                        ' 1000.
                        Select Case cmbDENKBN.SelectedIndex
                            Case 0
                                D_ZMEI.D0050 = 1
                                D_ZMEI.D0060 = D_SMEI.D0050
                                D_ZMEI.D0070 = D_SMEI.D0060
                            Case 1
                                D_ZMEI.D0050 = 2
                                D_ZMEI.D0060 = D_SMEI.D0050 * -1
                                D_ZMEI.D0070 = D_SMEI.D0060
                            Case 2
                                D_ZMEI.D0050 = 3
                                D_ZMEI.D0060 = 0
                                D_ZMEI.D0070 = D_SMEI.D0060 * D_SMEI.D0050
                            Case 3
                                D_ZMEI.D0050 = 4
                                D_ZMEI.D0060 = D_SMEI.D0050 * -1
                                D_ZMEI.D0070 = D_SMEI.D0060
                        End Select
                        D_ZMEI.D0080 = Now.ToString("yyyyMMdd")
                        ' Slip date, flag 1, supplier and slip number are the same four values the
                        ' delete built before the header update matches on, so a later edit finds
                        ' these rows.
                        D_ZMEI.D0090 = D_SIRE.D0040
                        D_ZMEI.D0100 = D_SIRE.D0050
                        D_ZMEI.D0110 = 0
                        D_ZMEI.D0120 = SYS_EDATE
                        Call D_ZMEI_INS()
                    End If
                End If
            Next

            ' After the save the list is refreshed. The screen is cleared with "0", which keeps
            ' the kind and supplier selections for the next slip.
            Call SIIRE_DATA_HYOUJI()

            Call INPUT_CLEAR("0")

            txtKUBUN.Focus()

        End If

    End Sub

    ''' <summary>
    ''' Cancel clears with "1", which also resets the kind and supplier combos.
    ''' </summary>
    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click

        Call INPUT_CLEAR("1")

        txtKUBUN.Focus()

    End Sub

    ''' <summary>
    ''' Both modes empty the header fields and every detail row, hide the detail and total panels,
    ''' and set the update button back to the add image. Only "1" also returns the kind combo to its
    ''' first entry and clears the supplier selection.
    ''' </summary>
    Private Sub INPUT_CLEAR(Optional ByVal strCLEAR As String = "0")

        lblDENPYO.Visible = False
        cmbDENKBN.Visible = True
        txtKUBUN.ReadOnly = False
        txtKUBUN.BackColor = Color.White
        txtKUBUN.Text = ""
        cmbSHIIRE.Visible = True

        txtDENDT.ReadOnly = False
        txtDENDT.Text = ""
        txtDENDT.BackColor = Color.White

        txtDENNO.ReadOnly = False
        txtDENNO.Text = ""
        txtDENNO.BackColor = Color.White

        lblRKEY.Text = ""

        txtRIYU.Text = ""

        lblKUBUN1.BackColor = Color.AliceBlue
        lblKUBUN2.BackColor = Color.AliceBlue

        pnlDATE.Visible = False

        If strCLEAR = "1" Then
            txtKUBUN.Visible = True
            lblKUBUN1.Text = "空白：新規"
            lblKUBUN2.Visible = True
            cmbDENKBN.SelectedIndex = 0
            cmbSHIIRE.SelectedIndex = -1
        End If

        txtKUBUN.Visible = True
        txtDENDT.Visible = True
        txtDENNO.Visible = True
        lblDENPYO.Visible = True
        pnlHEADER.Visible = True

        For W_GYO = 0 To SYS_DENPYO_GYOSU - 1
            ' Row labels are renumbered from 1 on each clear.
            lblGYONO(W_GYO).Text = W_GYO + 1
            txtJANCD(W_GYO).Text = ""
            txtSURYO(W_GYO).Text = ""
            txtGENK2(W_GYO).Text = ""
            txtGEKIN(W_GYO).Text = ""
            txtBAIKA(W_GYO).Text = ""

            lblHINME(W_GYO).Text = ""
            lblBIKOU(W_GYO).Text = ""
            lblZEIKB(W_GYO).Text = ""
            lblZEIRT(W_GYO).Text = ""
        Next

        pnlMEISAI_ALL.Visible = False
        pnlGOUKEI.Visible = False

        Call SENTAKU_RESET()
        btnUPDATE.Image = btnTSUIKA.Image

        txtKUBUN.Focus()

    End Sub

    Private Sub btnDELETE_Click(sender As Object, e As EventArgs) Handles btnDELETE.Click
        ' Confirmation uses the same global-driven dialog as the save.
        frm92KAKUNIN_DEFAULT = "YES"
        frm92KAKUNIN_TITLE = "確認"
        frm92KAKUNIN_MSG1 = "この仕入伝票を取消しますか？"
        frm92KAKUNIN_MSG2 = ""
        frm92KAKUNIN_MSG3 = ""
        SYS_BLACKBACK_FORM = "frm92KAKUNIN"
        Dim frm As New frm01BACKFORM
        frm.ShowDialog()

        If frm92KAKUNIN_STS = "YES" Then
            ' The header is deleted by its key, date, supplier and number, and the detail rows are
            ' deleted after it. A failure on either step leaves a message and returns, so the form
            ' keeps its contents.
            If D_SIRE_DEL(D_SIRE.D0010, D_SIRE.D0020, D_SIRE.D0040, D_SIRE.D0050) Then
                If Not D_SMEI_DEL(D_SIRE.D0010) Then
                    lblERRMSG.Text = "伝票明細の削除に失敗しました"
                    Return
                End If
            Else
                lblERRMSG.Text = "伝票の削除に失敗しました"
                Return
            End If
        End If

        ' This point is reached both after a successful delete and when the confirmation is
        ' declined, so either way the list is refreshed and the screen fully reset.
        Call SIIRE_DATA_HYOUJI()

        Call INPUT_CLEAR("1")

        txtKUBUN.Focus()

    End Sub

    Private Sub btnPRINT_Click(sender As Object, e As EventArgs) Handles btnPRINT.Click
        Try

            ' Print settings are passed through globals that the print form opened below reads.
            txtKUBUN.Focus()

            SYS_PRINT_TITLE = "仕入伝票チェックリスト"
            SYS_PRINT_PAPER_SIZE = "A4"
            SYS_PRINT_PAPER_MUKI = "縦"
            SYS_PRINT_TITLE_ICHI = 0
            SYS_PRINT_HEADER = 1
            SYS_PRINT_KOUSU = 10
            SYS_PRINT_GYOHABA = 5
            SYS_PRINT_GYOMAX = 40
            ' ReDim sets upper bounds, so the column table holds indexes 0 to 10 and the row
            ' tables hold indexes 0 to 1000.
            ReDim SYS_PRINT_KOUTB(SYS_PRINT_KOUSU)
            ReDim SYS_PRINT_SEIGYO(1000)
            ReDim SYS_PRINT_GYOTB(1000, SYS_PRINT_KOUSU)

            SYS_PRINT_KOUTB(0).KNAME = "No." : SYS_PRINT_KOUTB(0).KSIZE = 15 : SYS_PRINT_KOUTB(0).KTYPE = 1
            SYS_PRINT_KOUTB(1).KNAME = "区分" : SYS_PRINT_KOUTB(1).KSIZE = 25 : SYS_PRINT_KOUTB(1).KTYPE = 0
            SYS_PRINT_KOUTB(2).KNAME = "仕入先" : SYS_PRINT_KOUTB(2).KSIZE = 150 : SYS_PRINT_KOUTB(2).KTYPE = 0
            SYS_PRINT_KOUTB(3).KNAME = "伝票日付" : SYS_PRINT_KOUTB(3).KSIZE = 60 : SYS_PRINT_KOUTB(3).KTYPE = 0
            SYS_PRINT_KOUTB(4).KNAME = "伝票番号" : SYS_PRINT_KOUTB(4).KSIZE = 60 : SYS_PRINT_KOUTB(4).KTYPE = 1
            SYS_PRINT_KOUTB(5).KNAME = "部門" : SYS_PRINT_KOUTB(5).KSIZE = 60 : SYS_PRINT_KOUTB(5).KTYPE = 0
            SYS_PRINT_KOUTB(6).KNAME = "原価金額" : SYS_PRINT_KOUTB(6).KSIZE = 60 : SYS_PRINT_KOUTB(6).KTYPE = 1
            SYS_PRINT_KOUTB(7).KNAME = "消費税額" : SYS_PRINT_KOUTB(7).KSIZE = 45 : SYS_PRINT_KOUTB(7).KTYPE = 1
            SYS_PRINT_KOUTB(8).KNAME = "合計金額" : SYS_PRINT_KOUTB(8).KSIZE = 60 : SYS_PRINT_KOUTB(8).KTYPE = 1
            ' Column 9 is left with no name and width 0.
            SYS_PRINT_KOUTB(9).KNAME = "" : SYS_PRINT_KOUTB(9).KSIZE = 0 : SYS_PRINT_KOUTB(9).KTYPE = 0

            SYS_BLACKBACK_FORM = "frm59帳票印刷"
            Dim frm As New frm01BACKFORM
            frm.ShowDialog()

        Catch ex As Exception
            ' Any exception during setup or printing is reported with the form and method name
            ' rather than thrown.
            ERROR_MESSAGE(Me.Name, "btnPRINT_Click", ex.Message)
        End Try
    End Sub

    Private Sub picMEISAI_OFF_Click(sender As Object, e As EventArgs) Handles picMEISAI_OFF.Click

        ' The detail mode cannot be switched while an existing slip is being edited (mode "1").
        If txtKUBUN.Text = "1" Then
            Exit Sub
        End If

        picMEISAI_ON.Visible = True
        pnlBUMON.Visible = False
        lblMEISAI.Text = "する"
        Call MEISAI_NYURYOKU(1)

        ' In detail mode the reason panel moves to the slip-number caption's left edge and widens
        ' to 390.
        pnlRIYU.Left = lblDENNO_T.Left
        pnlRIYU.Width = 390
        txtRIYU.Width = 380

        ' The chosen mode is saved to system entry 84. The entry is copied into slot 0 of the work
        ' table with a count of 1 before M_SYSF_UPD writes it.
        M_SYSF_TB(84).PARA1 = "1"
        W_SYSF_TB(0) = M_SYSF_TB(84)
        W_SYSF_CNT = 1
        M_SYSF_UPD(0)
        pnlGOUKEI.Top = 576
    End Sub

    Private Sub picMEISAI_ON_Click(sender As Object, e As EventArgs) Handles picMEISAI_ON.Click

        If txtKUBUN.Text = "1" Then
            Exit Sub
        End If

        picMEISAI_ON.Visible = False
        pnlBUMON.Visible = True
        lblMEISAI.Text = "しない"
        Call MEISAI_NYURYOKU(0)

        ' Without details the reason panel goes back to left 278 and width 350, and the totals
        ' panel moves up to where the detail panel starts.
        pnlRIYU.Left = 278
        pnlRIYU.Width = 350
        txtRIYU.Width = 340

        M_SYSF_TB(84).PARA1 = "0"
        W_SYSF_TB(0) = M_SYSF_TB(84)
        W_SYSF_CNT = 1
        M_SYSF_UPD(0)

        pnlGOUKEI.Top = pnlMEISAI_ALL.Top

    End Sub

    ''' <summary>
    ''' Finds the row whose JAN box raised the event and highlights only that box.
    ''' </summary>
    Private Sub txtJANCD_GotFocus(sender As Object, e As EventArgs)
        For W_GYO As Short = 0 To SYS_DENPYO_GYOSU - 1
            If txtJANCD(W_GYO).Equals(sender) Then
                txtJANCD(W_GYO).BackColor = SYS_ON_COLOR
                Exit For
            End If
        Next
    End Sub

    Private Sub txtJANCD_KeyPress(sender As Object, e As KeyPressEventArgs)
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        For W_GYO As Short = 0 To SYS_DENPYO_GYOSU - 1
            If txtJANCD(W_GYO).Equals(sender) Then
                Select Case e.KeyChar
                    ' Digits and backspace reach the box unchanged, and every other key not
                    ' handled below is swallowed.
                    Case "0"c To "9"c, ControlChars.Back
                        '何もしない
                    Case Chr(13)
                        e.Handled = True
                        lblERRMSG.Text = ""

                        txtJANCD(W_GYO).SelectAll()

                        ' A blank first row is refused. A blank later row ends line entry and
                        ' moves to the cost total when the kind text is "仕入", or to the update
                        ' button otherwise.
                        If txtJANCD(W_GYO).Text = "" Then
                            If W_GYO = 0 Then
                                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "１行目は必ず入力してください", True)
                                Exit Sub
                            Else
                                If cmbDENKBN.Text = "仕入" Then
                                    txtGENKAKEI.Focus()
                                Else
                                    btnUPDATE.Focus()
                                End If
                            End If
                        Else
                            ' Short codes are left-padded with zeros to 13 digits, so "4901"
                            ' becomes "0000000004901". Codes over 16 are cut to 16, and lengths 13
                            ' to 16 are kept.
                            If txtJANCD(W_GYO).Text.Length < 13 Then
                                txtJANCD(W_GYO).Text = Strings.Right("0000000000000" & txtJANCD(W_GYO).Text, 13)
                            ElseIf txtJANCD(W_GYO).Text.Length > 16 Then
                                txtJANCD(W_GYO).Text = Strings.Left(txtJANCD(W_GYO).Text, 16)
                            End If

                            ' If the code check fails, focus stays on the JAN box.
                            If Not JANCODE_CHECK(W_GYO, "GS1-RSS") Then
                                Exit Sub
                            End If

                            txtSURYO(W_GYO).Focus()
                        End If

                    ' "/" steps backward. On the first row it goes to the reason box for kinds
                    ' "20" and "40" and to the department combo for the rest; on later rows it
                    ' goes to the previous row.
                    Case "/"c
                        e.Handled = True
                        If W_GYO = 0 Then
                            Select Case SYS_DEN_KUBUN
                                Case "20", "40"
                                    txtRIYU.Focus()
                                Case Else
                                    cmbBUMON.Focus()
                            End Select
                        Else
                            txtJANCD(W_GYO - 1).Focus()
                        End If
                    Case Else
                        e.Handled = True
                End Select
                Exit For
            End If
        Next

    End Sub

End Class
