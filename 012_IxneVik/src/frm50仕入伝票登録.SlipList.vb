' Builds the slip detail grid at runtime, lists stored purchase slips for a chosen date, and
' switches the header into change mode when a slip is picked. Picking a date kind in cmbDATEKBN
' runs SET_DATE_TABLE, which fills cmbKEIJYO with distinct dates read from D_SIRE.
' SIIRE_DATA_HYOUJI then loads D_SIRE_TB through D_SIRE_GETALL, writes display strings and a sign
' into each entry and appends one lvwSIRDAT item per entry, so item i and D_SIRE_TB(i) stay paired
' for the click and color-reset code. START_FLG = 1 stops both refresh paths while it is set. Form
' shortcut keys call the button handlers, and the print, update and delete keys act only while
' their button or panel is visible.
Partial Public Class frm50仕入伝票登録
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates SYS_DENPYO_GYOSU rows of detail controls inside pnlDENMEI, copying position, size,
    ''' color, alignment and font from the designer template controls ending in _R. ReDim with an
    ''' upper bound of SYS_DENPYO_GYOSU gives each array indices 0 to SYS_DENPYO_GYOSU, and the loop
    ''' fills only 0 to SYS_DENPYO_GYOSU - 1, so the top slot stays Nothing.
    ''' </summary>
    Private Sub HAIRETSU_SETTEI()

        ReDim lblGYONO(SYS_DENPYO_GYOSU)
        ReDim txtJANCD(SYS_DENPYO_GYOSU)
        ReDim lblKENSK(SYS_DENPYO_GYOSU)
        ReDim txtSURYO(SYS_DENPYO_GYOSU)
        ReDim txtGENK2(SYS_DENPYO_GYOSU)
        ReDim txtGEKIN(SYS_DENPYO_GYOSU)
        ReDim txtBAIKA(SYS_DENPYO_GYOSU)
        ReDim lblHINME(SYS_DENPYO_GYOSU)
        ReDim lblBIKOU(SYS_DENPYO_GYOSU)
        ReDim lblZEIKB(SYS_DENPYO_GYOSU)
        ReDim lblZEIRT(SYS_DENPYO_GYOSU)

        ' Each row takes the template height minus one pixel, so the FixedSingle borders of
        ' neighboring rows overlap; with a 21-pixel template and 10 rows the panel is 200 pixels
        ' high.
        pnlDENMEI.Height = (lblGYONO_R.Height - 1) * SYS_DENPYO_GYOSU

        For i As Integer = 0 To SYS_DENPYO_GYOSU - 1

            ' SYS_HEIGHT1 is the top of the row's upper line and SYS_HEIGHT2 the top of its lower
            ' line; with a 21-pixel row template and a 20-pixel JAN box, row index 2 gives 20*2-1
            ' = 39 and 20*2+20-2 = 58.
            Dim SYS_HEIGHT1 As Short = (lblGYONO_R.Height - 1) * i - 1
            Dim SYS_HEIGHT2 As Short = (lblGYONO_R.Height - 1) * i + txtJANCD_R.Height - 2

            '***** 行数
            lblGYONO(i) = New System.Windows.Forms.Label()
            ' Control names carry the 1-based row number, while the array index is 0-based.
            lblGYONO(i).Name = "lblGYONO" & (i + 1).ToString
            lblGYONO(i).BackColor = Me.lblGYONO_R.BackColor
            lblGYONO(i).BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            lblGYONO(i).Top = SYS_HEIGHT1
            lblGYONO(i).Left = Me.lblGYONO_R.Left
            lblGYONO(i).Width = Me.lblGYONO_R.Width
            lblGYONO(i).Height = Me.lblGYONO_R.Height
            lblGYONO(i).Text = (i + 1)
            lblGYONO(i).TextAlign = Me.lblGYONO_R.TextAlign
            lblGYONO(i).Font = Me.lblGYONO_R.Font
            pnlDENMEI.Controls.Add(lblGYONO(i))

            '***** JANCD
            txtJANCD(i) = New System.Windows.Forms.TextBox()
            txtJANCD(i).Name = "txtJANCD" & (i + 1).ToString
            ' The JAN box takes SYS_OFF_COLOR instead of copying its template's color like the
            ' other columns do.
            txtJANCD(i).BackColor = SYS_OFF_COLOR
            txtJANCD(i).BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            txtJANCD(i).Top = SYS_HEIGHT1
            txtJANCD(i).Left = Me.txtJANCD_R.Left
            txtJANCD(i).Width = Me.txtJANCD_R.Width
            txtJANCD(i).Height = Me.txtJANCD_R.Height
            txtJANCD(i).Text = ""
            txtJANCD(i).TextAlign = Me.txtJANCD_R.TextAlign
            txtJANCD(i).Font = Me.txtJANCD_R.Font
            pnlDENMEI.Controls.Add(txtJANCD(i))

            '***** 検収日
            lblKENSK(i) = New System.Windows.Forms.Label()
            lblKENSK(i).Name = "lblKENSK" & (i + 1).ToString
            lblKENSK(i).BackColor = Me.lblKENSK_R.BackColor
            lblKENSK(i).BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            lblKENSK(i).Top = SYS_HEIGHT1
            lblKENSK(i).Left = Me.lblKENSK_R.Left
            lblKENSK(i).Width = Me.lblKENSK_R.Width
            lblKENSK(i).Height = Me.lblKENSK_R.Height
            lblKENSK(i).Text = Me.lblKENSK_R.Text
            lblKENSK(i).TextAlign = Me.lblKENSK_R.TextAlign
            lblKENSK(i).Font = Me.lblKENSK_R.Font
            pnlDENMEI.Controls.Add(lblKENSK(i))

            '***** SURYO
            txtSURYO(i) = New System.Windows.Forms.TextBox()
            txtSURYO(i).Name = "txtSURYO" & (i + 1).ToString
            txtSURYO(i).BackColor = Me.txtSURYO_R.BackColor
            txtSURYO(i).BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            txtSURYO(i).Top = SYS_HEIGHT1
            txtSURYO(i).Left = Me.txtSURYO_R.Left
            txtSURYO(i).Width = Me.txtSURYO_R.Width
            txtSURYO(i).Height = Me.txtSURYO_R.Height
            txtSURYO(i).Text = ""
            txtSURYO(i).TextAlign = Me.txtSURYO_R.TextAlign
            txtSURYO(i).Font = Me.txtSURYO_R.Font
            pnlDENMEI.Controls.Add(txtSURYO(i))

            '***** 原単価
            txtGENK2(i) = New System.Windows.Forms.TextBox()
            ' The cost price boxes sit in txtGENK2 but are named txtGENKA plus the row number,
            ' after their template, so a lookup by name must use the GENKA prefix.
            txtGENK2(i).Name = "txtGENKA" & (i + 1).ToString
            txtGENK2(i).BackColor = Me.txtGENKA_R.BackColor
            txtGENK2(i).BorderStyle = Me.txtGENKA_R.BorderStyle
            txtGENK2(i).Top = SYS_HEIGHT1
            txtGENK2(i).Left = Me.txtGENKA_R.Left
            txtGENK2(i).Width = Me.txtGENKA_R.Width
            txtGENK2(i).Height = Me.txtGENKA_R.Height
            txtGENK2(i).Text = ""
            txtGENK2(i).TextAlign = Me.txtGENKA_R.TextAlign
            txtGENK2(i).Font = Me.txtGENKA_R.Font
            pnlDENMEI.Controls.Add(txtGENK2(i))

            '***** 原価金額
            txtGEKIN(i) = New System.Windows.Forms.TextBox()
            txtGEKIN(i).Name = "txtGEKIN" & (i + 1).ToString
            txtGEKIN(i).BackColor = Me.txtGEKIN_R.BackColor
            txtGEKIN(i).BorderStyle = Me.txtGEKIN_R.BorderStyle
            txtGEKIN(i).Top = SYS_HEIGHT1
            txtGEKIN(i).Left = Me.txtGEKIN_R.Left
            txtGEKIN(i).Width = Me.txtGEKIN_R.Width
            txtGEKIN(i).Height = Me.txtGEKIN_R.Height
            txtGEKIN(i).Text = ""
            txtGEKIN(i).TextAlign = Me.txtGEKIN_R.TextAlign
            txtGEKIN(i).Font = Me.txtGEKIN_R.Font
            ' The cost amount box is read-only in every mode, not just in display mode.
            txtGEKIN(i).ReadOnly = True
            pnlDENMEI.Controls.Add(txtGEKIN(i))

            '***** 売価
            txtBAIKA(i) = New System.Windows.Forms.TextBox()
            txtBAIKA(i).Name = "txtBAIKA" & (i + 1).ToString
            txtBAIKA(i).BackColor = Me.txtBAIKA_R.BackColor
            txtBAIKA(i).BorderStyle = Me.txtBAIKA_R.BorderStyle
            txtBAIKA(i).Top = SYS_HEIGHT1
            txtBAIKA(i).Left = Me.txtBAIKA_R.Left
            txtBAIKA(i).Width = Me.txtBAIKA_R.Width
            txtBAIKA(i).Height = Me.txtBAIKA_R.Height
            txtBAIKA(i).Text = ""
            txtBAIKA(i).TextAlign = Me.txtBAIKA_R.TextAlign
            txtBAIKA(i).Font = Me.txtBAIKA_R.Font
            ' The selling price box is also read-only in every mode.
            txtBAIKA(i).ReadOnly = True
            pnlDENMEI.Controls.Add(txtBAIKA(i))

            '***** 品名
            lblHINME(i) = New System.Windows.Forms.Label()
            lblHINME(i).Name = "lblHINME" & (i + 1).ToString
            lblHINME(i).BackColor = Me.lblHINME_R.BackColor
            lblHINME(i).BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            ' Product name, remarks and tax rate go on the lower line (SYS_HEIGHT2); the other
            ' columns, tax class included, share the upper line.
            lblHINME(i).Top = SYS_HEIGHT2
            lblHINME(i).Left = Me.lblHINME_R.Left
            lblHINME(i).Width = Me.lblHINME_R.Width
            lblHINME(i).Height = Me.lblHINME_R.Height
            lblHINME(i).Text = ""
            lblHINME(i).TextAlign = Me.lblHINME_R.TextAlign
            lblHINME(i).Font = Me.lblHINME_R.Font
            pnlDENMEI.Controls.Add(lblHINME(i))

            '***** 備考欄
            lblBIKOU(i) = New System.Windows.Forms.Label()
            lblBIKOU(i).Name = "lblBIKOU" & (i + 1).ToString
            lblBIKOU(i).BackColor = Me.lblBIKOU_R.BackColor
            lblBIKOU(i).BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            lblBIKOU(i).Top = SYS_HEIGHT2
            lblBIKOU(i).Left = Me.lblBIKOU_R.Left
            lblBIKOU(i).Width = Me.lblBIKOU_R.Width
            lblBIKOU(i).Height = Me.lblBIKOU_R.Height
            lblBIKOU(i).Text = ""
            lblBIKOU(i).TextAlign = Me.lblBIKOU_R.TextAlign
            lblBIKOU(i).Font = Me.lblBIKOU_R.Font
            pnlDENMEI.Controls.Add(lblBIKOU(i))

            '***** 消費税区分
            lblZEIKB(i) = New System.Windows.Forms.Label()
            lblZEIKB(i).Name = "lblZEIKB" & (i + 1).ToString
            lblZEIKB(i).BackColor = Me.lblZEIKB_R.BackColor
            lblZEIKB(i).BorderStyle = Me.lblZEIKB_R.BorderStyle
            lblZEIKB(i).Top = SYS_HEIGHT1
            lblZEIKB(i).Left = Me.lblZEIKB_R.Left
            lblZEIKB(i).Width = Me.lblZEIKB_R.Width
            lblZEIKB(i).Height = Me.lblZEIKB_R.Height
            lblZEIKB(i).Text = ""
            lblZEIKB(i).TextAlign = Me.lblZEIKB_R.TextAlign
            lblZEIKB(i).Font = Me.lblZEIKB_R.Font
            pnlDENMEI.Controls.Add(lblZEIKB(i))

            '***** 消費税率
            lblZEIRT(i) = New System.Windows.Forms.Label()
            lblZEIRT(i).Name = "lblZEIRT" & (i + 1).ToString
            lblZEIRT(i).BackColor = Me.lblZEIRT_R.BackColor
            lblZEIRT(i).BorderStyle = Me.lblZEIRT_R.BorderStyle
            lblZEIRT(i).Top = SYS_HEIGHT2
            lblZEIRT(i).Left = Me.lblZEIRT_R.Left
            lblZEIRT(i).Width = Me.lblZEIRT_R.Width
            lblZEIRT(i).Height = Me.lblZEIRT_R.Height
            lblZEIRT(i).Text = ""
            lblZEIRT(i).TextAlign = Me.lblZEIRT_R.TextAlign
            lblZEIRT(i).Font = Me.lblZEIRT_R.Font
            pnlDENMEI.Controls.Add(lblZEIRT(i))

            ' In display mode the three input columns become read-only and no event handlers are
            ' attached. In other modes every row is wired to the same handler methods, which
            ' receive that row's control as sender.
            If SYS_DENPYO_MODE = "DSP" Then
                txtJANCD(i).ReadOnly = True
                txtSURYO(i).ReadOnly = True
                txtGENK2(i).ReadOnly = True
            Else
                AddHandler Me.txtJANCD(i).KeyPress, AddressOf Me.txtJANCD_KeyPress
                AddHandler Me.txtSURYO(i).KeyPress, AddressOf Me.txtSURYO_KeyPress
                AddHandler Me.txtGENK2(i).KeyPress, AddressOf Me.txtGENK2_KeyPress
                AddHandler Me.txtJANCD(i).GotFocus, AddressOf Me.txtJANCD_GotFocus
                AddHandler Me.txtSURYO(i).GotFocus, AddressOf Me.txtSURYO_GotFocus
                AddHandler Me.txtGENK2(i).GotFocus, AddressOf Me.txtGENK2_GotFocus
                AddHandler Me.txtJANCD(i).LostFocus, AddressOf Me.txtJANCD_LostFocus
                AddHandler Me.txtSURYO(i).LostFocus, AddressOf Me.txtSURYO_LostFocus
                AddHandler Me.txtGENK2(i).LostFocus, AddressOf Me.txtGENK2_LostFocus
                AddHandler Me.lblKENSK(i).Click, AddressOf Me.lblKENSK_Click
            End If

        Next i

    End Sub

    ''' <summary>
    ''' Restores SYS_FORM_NAME from SYS_FORM_NAME_SAV2 when the form closes.
    ''' </summary>
    Private Sub ME_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub

    ''' <summary>
    ''' Maps keys to buttons: Escape closes, F4 prints, numpad plus or F12 updates and F9 deletes.
    ''' The KeyEventArgs is passed on as the handlers' EventArgs.
    ''' </summary>
    Private Sub frm50仕入伝票登録_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyData
            Case Keys.Escape
                Call btnCLOSE_Click(sender, e)
            Case Keys.F4
                ' A shortcut must not reach a button the user cannot see, so each key checks
                ' visibility first.
                If btnPRINT.Visible = True Then
                    Call btnPRINT_Click(sender, e)
                End If
            Case Keys.Add, Keys.F12
                If pnlGOUKEI.Visible = True Then
                    Call btnUPDATE_Click(sender, e)
                End If
            Case Keys.F9
                If pnlGOUKEI.Visible = True Then
                    Call btnDELETE_Click(sender, e)
                End If
        End Select

    End Sub

    Private Sub picHELP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picHELP.Click

        ' Opens the help screen with the form title and the topic key H03_01.
        HELP_GAMEN(lblTITLE.Text, "H03_01")

    End Sub

    ''' <summary>
    ''' Rebuilds cmbKEIJYO and DATELIST from D_SIRE. Index 0 reads distinct non-empty D0130 values
    ''' and index 1 reads distinct D0020 values, newest first in both cases.
    ''' </summary>
    Private Sub SET_DATE_TABLE()

        Dim SW_STR As String
        Dim SW_IDX As Integer

        SW_STR = ""
        SW_IDX = cmbDATEKBN.SelectedIndex
        Select Case SW_IDX
            Case 0
                SW_STR = SW_STR & "SELECT D0130 FROM D_SIRE"
                SW_STR = SW_STR & " WHERE D0130 <> ''"
                SW_STR = SW_STR & " GROUP BY D0130"
                SW_STR = SW_STR & " ORDER BY D0130 DESC"
                cmbKEIJYO.Items.Clear()
                ' Today's date goes in first, as yyyy/MM/dd, so it is the default even when no
                ' records exist.
                cmbKEIJYO.Items.Add(Now.ToString("yyyy/MM/dd"))
            Case 1
                SW_STR = SW_STR & "SELECT D0020 FROM D_SIRE"
                SW_STR = SW_STR & " GROUP BY D0020"
                SW_STR = SW_STR & " ORDER BY D0020 DESC"
                cmbKEIJYO.Items.Clear()
        End Select

        RS_D_SIRE = MSTDB.Execute(SW_STR)
        Dim RS As ADODB.Recordset = RS_D_SIRE
        Dim レコード数 As Integer = 0
        Do While RS.EOF = False
            ' DATELIST grows by one slot for each record, so after the loop it holds exactly
            ' DATELIST_CNT entries in query order.
            ReDim Preserve DATELIST(レコード数)
            Select Case cmbDATEKBN.SelectedIndex
                Case 0
                    If IsDBNull(RS.Fields("D0130").Value) = True Then
                        DATELIST(レコード数) = ""
                    Else
                        DATELIST(レコード数) = RS.Fields("D0130").Value
                    End If
                    Select Case DATELIST(レコード数)
                        ' D0130 is compared with today in yyyyMMdd form, so a stored entry for
                        ' today is skipped instead of duplicating the item added above.
                        Case Now.ToString("yyyyMMdd")
                            '本日分は追加しない
                        Case Else
                            ' Turns an eight-character yyyyMMdd value into yyyy/MM/dd by joining
                            ' characters 1-4, 5-6 and 7-8 with slashes.
                            cmbKEIJYO.Items.Add(Mid(DATELIST(レコード数), 1, 4) & "/" & Mid(DATELIST(レコード数), 5, 2) & "/" & Mid(DATELIST(レコード数), 7, 2))
                    End Select

                Case 1
                    If IsDBNull(RS.Fields("D0020").Value) = True Then
                        DATELIST(レコード数) = ""
                    Else
                        DATELIST(レコード数) = RS.Fields("D0020").Value
                    End If
                    ' D0020 values are listed exactly as stored, with no reformatting.
                    cmbKEIJYO.Items.Add(DATELIST(レコード数))
            End Select
            レコード数 = レコード数 + 1
            RS.MoveNext()
        Loop
        DATELIST_CNT = レコード数
        RS.Close()
        RS = Nothing
        RS_D_SIRE = Nothing

        ' Clear left SelectedIndex at -1, so selecting item 0 raises
        ' cmbKEIJYO_SelectedIndexChanged and reloads the slip list. When the list is empty the
        ' setter throws and the exception is swallowed, leaving nothing selected.
        Try
            cmbKEIJYO.SelectedIndex = 0
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Relabels the date caption for the chosen date kind, then reloads dates and slips. Any index
    ''' other than 0 or 1 leaves everything as it is.
    ''' </summary>
    Private Sub cmbDATEKBN_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDATEKBN.SelectedIndexChanged

        If Me.START_FLG = 1 Then
            Exit Sub
        End If

        Select Case cmbDATEKBN.SelectedIndex
            Case 0
                lblKEIJYO.Text = "計上日付"

            Case 1
                lblKEIJYO.Text = "伝票日付"

            Case Else
                Exit Sub

        End Select

        ' The dates must be reloaded first, because SIIRE_DATA_HYOUJI filters on cmbKEIJYO.Text.
        SET_DATE_TABLE()

        Call SIIRE_DATA_HYOUJI()


    End Sub

    ''' <summary>
    ''' Reloads lvwSIRDAT for the date kind and date shown in the combos. It writes kind text,
    ''' partner name, department name, sign and formatted amounts back into each D_SIRE_TB entry,
    ''' and those fields are reused after a row is clicked.
    ''' </summary>
    Private Sub SIIRE_DATA_HYOUJI()

        Dim SW_BI As String

        Try

            If Me.START_FLG = 1 Then
                Exit Sub
            End If

            lvwSIRDAT.Items.Clear()

            ' The print condition is SYS_PRINT_TENMEI followed by the date kind and the date, for
            ' example the kind text, " : " and the chosen date.
            SYS_PRINT_JOKEN = SYS_PRINT_TENMEI & cmbDATEKBN.Text & " : " & cmbKEIJYO.Text

            SW_BI = cmbKEIJYO.Text

            'データ取得
            If D_SIRE_GETALL(cmbDATEKBN.SelectedIndex, SW_BI, 0, "1") = False Then
                Exit Sub
            End If

            If D_SIRE_CNT = 0 Then
                btnPRINT.Enabled = False
                Exit Sub
            End If

            btnPRINT.Enabled = True

            '一覧表示
            For i As Integer = 0 To D_SIRE_CNT - 1

                ' Maps the D0030 code to kind text: 10, 20, 30 and 40 each get a label, and any
                ' other code, 50 and 51 included, leaves the text empty.
                D_SIRE_TB(i).strDENKBN = ""
                Select Case D_SIRE_TB(i).D0030
                    Case 10
                        D_SIRE_TB(i).strDENKBN = "仕入"

                    Case 20
                        D_SIRE_TB(i).strDENKBN = "返品"

                    Case 30
                        D_SIRE_TB(i).strDENKBN = "値引"

                    Case 40
                        D_SIRE_TB(i).strDENKBN = "廃棄"

                End Select

                D_SIRE_TB(i).strSIRNAM = ""
                ' Codes 10, 20 and 30 look up D0040 in M_SIRE, and codes 50 and 51 look it up in
                ' M_TENP. Code 40 and unknown codes get no name, and a failed lookup also leaves
                ' the name empty.
                Select Case D_SIRE_TB(i).D0030
                    Case 10, 20, 30
                        If M_SIRE_GET(D_SIRE_TB(i).D0040) = True Then
                            D_SIRE_TB(i).strSIRNAM = M_SIRE.D0020
                        End If

                    Case 50, 51
                        If M_TENP_GET(D_SIRE_TB(i).D0040, 0) = True Then
                            D_SIRE_TB(i).strSIRNAM = M_TENP.D0020
                        End If

                End Select

                D_SIRE_TB(i).strBMNNAM = ""

                If M_BUMN_GET(D_SIRE_TB(i).D0060) = True Then
                    D_SIRE_TB(i).strBMNNAM = M_BUMN.D0035
                End If

                ' Codes 20, 30, 40 and 50 count as negative; code 51 stays positive.
                D_SIRE_TB(i).FUGO = 1
                Select Case D_SIRE_TB(i).D0030
                    Case 20, 30, 40, 50
                        D_SIRE_TB(i).FUGO = -1

                End Select
                ' The stored amount times the sign gives the display text, e.g. D0070 = 1234 with
                ' code 20 shows as -1,234. Format "#,0" shows zero as 0, but the tax uses "#,#",
                ' which shows zero as an empty string.
                D_SIRE_TB(i).strSIRKIN = (D_SIRE_TB(i).D0070 * D_SIRE_TB(i).FUGO).ToString("#,0")
                D_SIRE_TB(i).strSIRTAX = (D_SIRE_TB(i).D0080 * D_SIRE_TB(i).FUGO).ToString("#,#")
                D_SIRE_TB(i).strSIRKEI = (D_SIRE_TB(i).D0090 * D_SIRE_TB(i).FUGO).ToString("#,0")

                Dim strZEI As String = ""
                ' D0170 = "1" marks the reduced tax rate, shown as a circle in its own column.
                If D_SIRE_TB(i).D0170 = "1" Then '軽減税率対応（1:軽減）
                    strZEI = "〇"
                End If

                '取消状況チェック
                Dim SW_TORISTR As String = ""
                ' D0150 = "1" marks a cancel link: D0160 = 0 labels the slip as already cancelled,
                ' and any other D0160 labels it as the cancelling slip.
                If D_SIRE_TB(i).D0150 = "1" Then
                    If D_SIRE_TB(i).D0160 = 0 Then
                        SW_TORISTR = "取消済"
                    Else
                        SW_TORISTR = "取消伝票"
                    End If
                End If
                ' Columns are kind, partner name, D0020, D0050, total, reduced-rate mark and
                ' cancel status. Items are appended in table order after the clear above, so item
                ' i matches D_SIRE_TB(i).
                lvwSIRDAT.Items.Add(New ListViewItem(New String() {New String(D_SIRE_TB(i).strDENKBN), New String(D_SIRE_TB(i).strSIRNAM), New String(D_SIRE_TB(i).D0020), New String(D_SIRE_TB(i).D0050), New String(D_SIRE_TB(i).strSIRKEI), New String(strZEI), New String(SW_TORISTR)}))
                If D_SIRE_TB(i).FUGO = -1 Then
                    lvwSIRDAT.Items.Item(i).ForeColor = Color.Red
                Else
                    lvwSIRDAT.Items.Item(i).ForeColor = Color.Black
                End If

                ' This check runs last, so the final text color follows the formatted total,
                ' converted implicitly to a number and compared with zero, rather than the sign
                ' set just above.
                If D_SIRE_TB(i).strSIRKEI < 0 Then
                    lvwSIRDAT.Items.Item(i).ForeColor = Color.Red
                Else
                    lvwSIRDAT.Items.Item(i).ForeColor = Color.Black
                End If

                'クリアしていたら
                If D_SIRE_TB(i).D0150 = "1" And D_SIRE_TB(i).D0160 = 0 Then
                    lvwSIRDAT.Items.Item(i).BackColor = Color.LightGray
                Else
                    lvwSIRDAT.Items.Item(i).BackColor = Color.White
                End If
            Next

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "SIIRE_DATA_HYOUJI", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' On a new date, clears the input area, reloads the list and moves focus to the kind box.
    ''' </summary>
    Private Sub cmbKEIJYO_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKEIJYO.SelectedIndexChanged

        Call INPUT_CLEAR(1)

        Call SIIRE_DATA_HYOUJI()

        txtKUBUN.Focus()

    End Sub

    Private Sub btnCLOSE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCLOSE.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Loads the clicked slip for editing by copying D_SIRE_TB at the item's index into D_SIRE and
    ''' keeping that index in D_SIRE_SELIDX. This relies on list order matching table order.
    ''' </summary>
    Private Sub lvwSIRDAT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwSIRDAT.Click

        Try

            If lvwSIRDAT.SelectedItems.Count = 0 Then
                Exit Sub
            End If

            '選択状態：色付きの行
            Dim SW_LV_IDX As Integer = lvwSIRDAT.SelectedItems(0).Index

            D_SIRE_SELIDX = SW_LV_IDX
            D_SIRE = D_SIRE_TB(SW_LV_IDX)

            ' D0010 of D_SIRE_DELREC is reset before SET_HENKOU_DATA runs, because SET_HENKOU_MODE
            ' reads it to decide whether the delete button shows.
            D_SIRE_DELREC.D0010 = 0

            Call SET_HENKOU_DATA(cmbKEIJYO.Text)

            ' All row colors are reset before the pink highlight, so only the current choice stays
            ' pink.
            Call SENTAKU_RESET()

            lvwSIRDAT.Items.Item(SW_LV_IDX).BackColor = Color.LightPink

            txtJANCD(0).Focus()

        Catch ex As Exception
            ' Errors from this handler are logged under the name lvwICHIRAN_KeyPress.
            ERROR_MESSAGE(Me.Name, "lvwICHIRAN_KeyPress", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Restores every row's background to gray for cancelled originals and white for the rest,
    ''' indexing list items by their D_SIRE_TB position.
    ''' </summary>
    Private Sub SENTAKU_RESET()

        Try

            'クリアしていたら
            For i As Integer = 0 To D_SIRE_CNT - 1
                If D_SIRE_TB(i).D0150 = "1" And D_SIRE_TB(i).D0160 = 0 Then
                    lvwSIRDAT.Items.Item(i).BackColor = Color.LightGray
                Else
                    lvwSIRDAT.Items.Item(i).BackColor = Color.White
                End If
            Next

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "SENTAKU_RESET", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Locks the slip header for editing an existing slip: the combo choices are copied into text
    ''' boxes and the combos are hidden, and the kind, date and number boxes become gray and
    ''' read-only. An empty kind box hides the date panel and delete button; otherwise the date
    ''' panel shows, and delete shows only while D_SIRE_DELREC.D0010 is 0.
    ''' </summary>
    Private Sub SET_HENKOU_MODE()

        ' The combo text is copied before the combo is hidden, so the chosen kind stays visible.
        txtDENKBN.Text = cmbDENKBN.Text '伝区：行入力時）
        cmbDENKBN.Visible = False
        txtKUBUN.ReadOnly = True
        txtKUBUN.BackColor = Color.LightGray

        txtSHIIRE.Text = cmbSHIIRE.Text '仕入先
        cmbSHIIRE.Visible = False

        txtDENDT.ReadOnly = True
        txtDENDT.BackColor = Color.LightGray

        txtDENNO.ReadOnly = True
        txtDENNO.BackColor = Color.LightGray

        If txtKUBUN.Text = "" Then
            pnlDATE.Visible = False
            btnDELETE.Visible = False
            btnCANCEL.Visible = True
        Else
            pnlDATE.Visible = True
            btnCANCEL.Visible = True
            If D_SIRE_DELREC.D0010 = 0 Then
                btnDELETE.Visible = True
            Else
                btnDELETE.Visible = False
            End If
        End If

    End Sub


End Class
