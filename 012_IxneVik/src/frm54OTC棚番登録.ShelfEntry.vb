' Manages shelf-location records for a form that serves two screens chosen by SYS_TANA_TITLE:
' registering item codes onto a shelf and tier, and correcting actual counts on a stocktake sheet.
' Entering a tier loads that shelf and tier's rows into the shared D_TBAN_TB array and D_TBAN_CNT
' count, which the list view mirrors. Entering a JAN code validates it against the item master
' and, in registration mode, inserts a new row at the end of the tier. Selecting a list row sets
' SELIDX, the shared index of the highlighted row that redraws and the move-down button depend on.
' JAN_CODE_CHECK must run before TANABAN_TOUROKU because the insert takes the item name from the
' M_ITEM record it loads, and closing rebuilds the month's department stock totals in D_BZAI.
Partial Public Class frm54OTC棚番登録
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter validates the tier, loads its rows and moves on to JAN entry; any other key that is
    ''' not a digit or Backspace is swallowed, so typed input is limited to digits and Backspace.
    ''' </summary>
    Private Sub txtTANADAN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTANADAN.KeyPress
        Try
            lblERRMSG.Text = ""
            lblERRMSG2.Text = ""

            'ENTERキーの時
            If e.KeyChar = ChrW(Keys.Enter) Then
                ' Marking Enter handled keeps it from reaching the text box as a character.
                e.Handled = True

                If txtTANADAN.Text = "" Then
                    lblERRMSG.Text = "棚段を入力してください。"
                    Exit Sub
                End If

                ' A tier must be one digit, and the only longer value let through is "99", and
                ' only while lblMODE2 is hidden; for example "12" is cleared with an error, while
                ' "99" passes when lblMODE2 is not shown.
                If txtTANADAN.Text.Length > 1 Then
                    If lblMODE2.Visible = True Then
                        txtTANADAN.Text = ""
                        lblERRMSG.Text = "棚段は１桁で入力してください。"
                        Exit Sub
                    Else
                        If txtTANADAN.Text <> "99" Then
                            txtTANADAN.Text = ""
                            lblERRMSG.Text = "棚段は１桁で入力してください。"
                            Exit Sub
                        End If
                    End If
                End If

                ' Clearing first means a failed load leaves an empty list rather than the previous
                ' tier's rows.
                lvwTanaDataList.Items.Clear()
                If D_TBAN_GETALL(txtTANABAN.Text, txtTANADAN.Text, 0) Then
                    For I = 0 To D_TBAN_CNT - 1
                        lvwTanaDataList_ADD(D_TBAN_TB(I), Color.White)
                    Next
                End If


                ' The entry panel opens with the reorder, move, stock-update and delete controls
                ' hidden, since no row is selected yet.
                txtJANCD.Text = ""
                pnlNAIYOU.Visible = True
                pnlSYOHIN.Visible = False

                btnDOWN.Visible = False
                btnUP.Visible = False
                pnlIDO.Visible = False
                btnZAIUPD.Visible = False
                btnDELETE.Visible = False

                pnlBUTTON.Visible = True
                txtJANCD.Focus()

            ElseIf (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> ChrW(Keys.Back) Then
                e.Handled = True
                Exit Sub
            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Steps the tier down by one and reloads; "1" or lower exits without reloading, and empty or
    ''' non-numeric text becomes "1", so "3" becomes "2" but "1" stays.
    ''' </summary>
    Private Sub btnTDAN_DWN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTDAN_DWN.Click
        If txtTANADAN.Text = "" Then
            txtTANADAN.Text = "1"
            GoTo SETFCS
        End If

        If IsNumeric(txtTANADAN.Text) AndAlso Val(txtTANADAN.Text) <= 1 Then Exit Sub

        If IsNumeric(txtTANADAN.Text) Then
            txtTANADAN.Text = CInt(txtTANADAN.Text) - 1
        Else
            txtTANADAN.Text = "1"
        End If

SETFCS:
        txtTANADAN.Focus()
        ' The synthetic Enter is picked up by txtTANADAN_KeyPress, which validates the new tier
        ' and reloads the list; focus is set first so the key reaches that box.
        SendKeys.Send("{ENTER}")
    End Sub

    ''' <summary>
    ''' Steps the tier up with no upper bound here; a two-digit result such as "10" is then rejected
    ''' by the tier validation, since only "99" with lblMODE2 hidden passes.
    ''' </summary>
    Private Sub btnTDAN_UP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTDAN_UP.Click
        If txtTANADAN.Text = "" Then
            txtTANADAN.Text = "1"
        ElseIf IsNumeric(txtTANADAN.Text) Then
            txtTANADAN.Text = CInt(txtTANADAN.Text) + 1
        Else
            txtTANADAN.Text = "1"
        End If

        txtTANADAN.Focus()
        SendKeys.Send("{ENTER}")
    End Sub

    ''' <summary>
    ''' Enter checks the JAN code against the item master and then either registers it on the
    ''' current shelf and tier or, in stocktake correction mode, prepares its actual-count edit;
    ''' other non-digit keys except Backspace are discarded.
    ''' </summary>
    Private Sub txtJANCD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJANCD.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            lblERRMSG.Text = ""
            lblERRMSG2.Text = ""

            If txtJANCD.Text = "" Then
                lblERRMSG.Text = "ＪＡＮコードを入力してください。"
                Exit Sub
            End If

            If JAN_CODE_CHECK() = False Then
                lblERRMSG.Text = "入力したＪＡＮコードは未登録です。"
                Exit Sub
            End If

            ' System setting 85 with PARA1 "1" turns on the duplicate-registration check; any
            ' other value skips it.
            If M_SYSF_TB(85).PARA1 = "1" Then
                '棚番に登録済のＪＡＮコードチェック
                If D_TBAN_JAN_CHECK(txtJANCD.Text) Then
                    lblERRMSG2.Text = "このＪＡＮコードは既に登録されています。"
                    Exit Sub
                End If
            End If

            Select Case SYS_TANA_TITLE
                Case "OTC棚番登録"

                    pnlSYOHIN.Visible = True

                    ' JAN_CODE_CHECK has just loaded M_ITEM, which TANABAN_TOUROKU reads for the
                    ' item name.
                    TANABAN_TOUROKU()
                    ' Read again, so the new row shows the item's theoretical stock (added, it holds 0)
                    If D_TBAN_GETALL(txtTANABAN.Text, txtTANADAN.Text, 0) Then lvwTanaDataList_HYOUJI()

                    txtJANCD.Text = ""


                Case "棚卸表実棚修正"

                    pnlSYOHIN.Visible = True

                    '画面項目セット(商品名、原価、部門名、仕入先名)
                    JAN_CODE_CHECK()

                    '棚卸日付のデータを読み込む
                    Dim STR_DATE As String
                    Dim TEMP As String
                    Dim HIDUKE As Date

                    '開始日付セット
                    HIDUKE = M_SYSF_TB(83).PARA1
                    ' The stock period runs from the date in system setting 83 to today, both
                    ' passed as yyyyMMdd strings.
                    STR_DATE = HIDUKE.ToString("yyyyMMdd")
                    '終了日付セット
                    TEMP = Now.ToString("yyyyMMdd")

                    ' When stock is found, its first row's ZAIKO replaces the 1 set by
                    ' JAN_CODE_CHECK in both the displayed book quantity and the editable quantity
                    ' box, so the user only types when the count differs.
                    If GENZAI_ZAIKO_GET(STR_DATE, TEMP, 0, txtJANCD.Text, "", 0, 0, "") Then
                        lblSURYO.Text = D_TZAI_TB(0).ZAIKO
                        txtSURYO.Text = D_TZAI_TB(0).ZAIKO
                    End If

                    pnlNAIYOU.Visible = True
                    pnlSYOHIN.Visible = True
                    pnlBUTTON.Visible = True

                    btnADD.Visible = False
                    btnDOWN.Visible = False
                    btnUP.Visible = False
                    pnlIDO.Visible = False
                    btnZAIUPD.Visible = False
                    btnDELETE.Visible = False

                    btnZAIUPD.Visible = True

                    txtSURYO.Focus()

            End Select

        ElseIf (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> ChrW(Keys.Back) Then
            e.Handled = True
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when the code resolves to an item master record; on success it fills the
    ''' item panel from M_ITEM, M_BUMN and M_SIRE and resets both quantity fields to 1, and any
    ''' exception leaves it False with no message.
    ''' </summary>
    Private Function JAN_CODE_CHECK() As Boolean
        JAN_CODE_CHECK = False
        Try

            If txtJANCD.Text = "" Then
                lblERRMSG.Text = "商品コードを入力してください。"
                Exit Function
            End If

            Dim KAKUNIN_JAN As String
            KAKUNIN_JAN = ""

            Select Case SYS_TANA_TITLE

                Case "OTC棚番登録"

                    KAKUNIN_JAN = txtJANCD.Text


                Case "棚卸表実棚修正"
                    ' In correction mode a row picked from the list hides txtJANCD and shows its
                    ' code in lblJANCD, so the code is read from whichever one is on screen.
                    If txtJANCD.Visible = True Then
                        KAKUNIN_JAN = txtJANCD.Text
                    Else
                        KAKUNIN_JAN = lblJANCD.Text
                    End If

                Case Else

            End Select

            ' Codes shorter than 13 characters are left-padded with zeros to 13, codes longer than
            ' 16 are cut to 16, and 13 to 16 stay as typed; "12345" becomes "0000000012345".
            If KAKUNIN_JAN.Length < 13 Then
                KAKUNIN_JAN = Strings.Right("0000000000000" & KAKUNIN_JAN, 13)
            ElseIf KAKUNIN_JAN.Length > 16 Then
                KAKUNIN_JAN = Strings.Left(KAKUNIN_JAN, 16)
            End If

            '商品マスター存在チェック
            If M_ITEM_GET(KAKUNIN_JAN) = False Then
                lblERRMSG.Text = "商品コードが商品マスタに登録されていません"
                Exit Function
            End If

            pnlSYOHIN.Visible = True

            lblHINMEI.Text = M_ITEM.D0020
            lblGENKA.Text = M_ITEM.D0060.ToString("#,0")
            lblBUMON.Text = M_ITEM.D0070

            ' Department and supplier labels show the code, followed by the name when the lookup
            ' succeeds.
            If M_BUMN_GET(M_ITEM.D0070) Then
                lblBUMON.Text += " " & M_BUMN.D0030
            End If

            lblSHIIRESAKI.Text = ""

            ' The supplier is looked up only when its code is numeric; otherwise the label stays
            ' blank.
            If IsNumeric(M_ITEM.D0150) Then
                lblSHIIRESAKI.Text = M_ITEM.D0150
                If M_SIRE_GET(M_ITEM.D0150) = True Then
                    lblSHIIRESAKI.Text += " " & M_SIRE.D0020
                End If
            End If

            lblSURYO.Text = CStr(1)
            txtSURYO.Text = CStr(1)

            JAN_CODE_CHECK = True

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Inserts one D_TBAN row for the typed JAN code at the end of the currently loaded shelf and
    ''' tier, then appends it to D_TBAN_TB and the list view only if the insert succeeds.
    ''' </summary>
    Private Sub TANABAN_TOUROKU()

        '連番
        Dim SQL_WORK As String
        '① 連番
        SQL_WORK = ""
        ' The serial number is the table-wide maximum plus one, so an empty table, where MAX
        ' returns NULL, yields 1.
        SQL_WORK = "SELECT MAX(D0010) AS M0010 FROM D_TBAN"

        Dim RS1 As ADODB.Recordset
        RS1 = MSTDB.Execute(SQL_WORK)

        If RS1.EOF Then
            D_TBAN.D0010 = 1
        Else
            If IsDBNull(RS1.Fields("M0010").Value) Then
                D_TBAN.D0010 = 0
            Else
                D_TBAN.D0010 = RS1.Fields("M0010").Value
            End If
            D_TBAN.D0010 += 1
        End If

        RS1.Close()
        RS1 = Nothing

        ' Same padding rule as JAN_CODE_CHECK, applied to the text box, so the stored code matches
        ' the one looked up.
        If txtJANCD.Text.Length < 13 Then
            D_TBAN.D0020 = Strings.Right("0000000000000" & txtJANCD.Text, 13)
        ElseIf txtJANCD.Text.Length > 16 Then
            D_TBAN.D0020 = Strings.Left(txtJANCD.Text, 16)
        Else
            D_TBAN.D0020 = txtJANCD.Text
        End If

        D_TBAN.D0030 = txtTANABAN.Text
        D_TBAN.D0040 = txtTANADAN.Text

        ' The position is one more than the last loaded row's, relying on D_TBAN_TB holding this
        ' shelf and tier with the highest position last; with positions 1, 2, 3 loaded the new row
        ' gets 4, and an empty tier starts at 1.
        If D_TBAN_CNT = 0 Then
            D_TBAN.D0050 = 1
        Else
            D_TBAN.D0050 = D_TBAN_TB(D_TBAN_CNT - 1).D0050 + 1
        End If

        ' All quantity fields start at zero for a new placement.
        D_TBAN.D0060 = 0
        D_TBAN.D0070 = 0
        D_TBAN.D0080 = 0
        D_TBAN.D0090 = 0
        D_TBAN.D0100 = 0

        D_TBAN.HINME = M_ITEM.D0020

        If D_TBAN_INS() Then


            ' ReDim to index D_TBAN_CNT grows the array by one slot, keeping the array and the
            ' count in step.
            ReDim Preserve D_TBAN_TB(D_TBAN_CNT)
            D_TBAN_TB(D_TBAN_CNT) = D_TBAN
            D_TBAN_CNT += 1

            lvwTanaDataList_ADD(D_TBAN, Color.White)

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the list from D_TBAN_TB, highlighting the row at SELIDX; with SELIDX at -1 no row
    ''' is highlighted.
    ''' </summary>
    Private Sub lvwTanaDataList_HYOUJI()
        lvwTanaDataList.Items.Clear()

        For I = 0 To D_TBAN_CNT - 1
            If I = SELIDX Then
                lvwTanaDataList_ADD(D_TBAN_TB(I), Color.LightPink)
            Else
                lvwTanaDataList_ADD(D_TBAN_TB(I), Color.White)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Adds one row whose first column is blank and whose further columns show shelf, tier,
    ''' position, JAN, name, count and actual count, giving the eight cells the click handler
    ''' recolours; UseItemStyleForSubItems is off so each cell takes COLKBN as its own background.
    ''' </summary>
    Private Sub lvwTanaDataList_ADD(ByVal W_TBAN As D_TBAN_REC, ByVal COLKBN As Color)

        Try
            Dim WKTXL As System.Windows.Forms.ListViewItem
            WKTXL = New System.Windows.Forms.ListViewItem("")
            WKTXL.UseItemStyleForSubItems = False

            Dim FONT As Font

            FONT = lvwTanaDataList.Font

            WKTXL.SubItems.Add(W_TBAN.D0030.ToString, Color.Black, COLKBN, FONT) '棚番
            WKTXL.SubItems.Add(W_TBAN.D0040.ToString, Color.Black, COLKBN, FONT) '棚段
            WKTXL.SubItems.Add(W_TBAN.D0050.ToString, Color.Black, COLKBN, FONT) '棚位置
            WKTXL.SubItems.Add(W_TBAN.D0020, Color.Black, COLKBN, FONT)          'ＪＡＮコード
            WKTXL.SubItems.Add(W_TBAN.HINME, Color.Black, COLKBN, FONT)          '品名
            WKTXL.SubItems.Add(W_TBAN.D0090.ToString, Color.Black, COLKBN, FONT) '棚卸数

            Select Case SYS_TANA_TITLE
                Case "OTC棚番登録"
                    ' In registration mode the actual-count column is left blank when D0080 is 0
                    ' or 1; any other value is shown.
                    If W_TBAN.D0080 = 0 Or W_TBAN.D0080 = 1 Then
                        WKTXL.SubItems.Add("", Color.Black, COLKBN, FONT)      '実棚数
                    Else
                        WKTXL.SubItems.Add(W_TBAN.D0080.ToString, Color.Black, COLKBN, FONT)   '実棚数
                    End If

                Case "棚卸表実棚修正"
                    ' In correction mode the actual count is blank when it equals the book count
                    ' D0090, so only corrected differences stand out.
                    If W_TBAN.D0090 = W_TBAN.D0100 Then
                        WKTXL.SubItems.Add("", Color.Black, COLKBN, FONT)      '実棚数
                    Else
                        WKTXL.SubItems.Add(W_TBAN.D0100.ToString, Color.Black, COLKBN, FONT)   '実棚数
                    End If

            End Select

            lvwTanaDataList.Items.Add(WKTXL)


        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Before closing, replaces the month's department stock totals: deletes the D_BZAI rows for
    ''' the month and inserts one per department from the totals M_BUMN_TANA_SYUKEI loads.
    ''' </summary>
    Private Sub btnCLOSE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCLOSE.Click

        '戻る
        Dim WK_DATE As String
        ' Characters 1 to 4 and 6 to 7 of the stocktake date label, for text shaped like
        ' yyyy/MM/dd, give the yyyyMM month key.
        WK_DATE = Mid(lblTANADATE.Text, 1, 4) & Mid(lblTANADATE.Text, 6, 2)

        D_BZAI_DEL(WK_DATE)
        If M_BUMN_TANA_SYUKEI("") Then
            For I = 0 To M_BUMN_CNT - 1
                D_BZAI.D0010 = WK_DATE
                D_BZAI.D0020 = M_BUMN_TB(I).D0010
                D_BZAI.D0030 = M_BUMN_TB(I).ZAIKO
                D_BZAI_INS()
            Next
        End If

        Me.Close()

    End Sub
    ''' <summary>
    ''' True puts the screen in header-entry mode, with the close button and function keys shown,
    ''' the detail panel hidden and the shelf box editable and focused; False reverses it.
    ''' </summary>
    Private Sub GAMEN_MODE(ByVal KUBUN As Boolean)

        btnCLOSE.Visible = KUBUN
        pnlPFKEY.Visible = KUBUN
        pnlNAIYOU.Visible = Not (KUBUN)

        txtTANABAN.ReadOnly = Not (KUBUN)
        txtTANABAN.ReadOnly = Not (KUBUN)

        If KUBUN = True Then
            txtTANABAN.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Highlights the clicked row, unhighlighting the previous one, and loads it into the detail
    ''' panel for update, move or delete according to the screen mode.
    ''' </summary>
    Private Sub lvwTanaDataList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwTanaDataList.Click
        Try
            If lvwTanaDataList.SelectedItems.Count = 0 Then
                Exit Sub
            End If

            ' A SELIDX beyond the array is reset to -1 so the unhighlight step below is skipped.
            If SELIDX > D_TBAN_TB.Length - 1 Then
                SELIDX = -1
            End If

            Dim STR_BAN As String
            Dim STR_DAN As String
            STR_BAN = txtTANABAN.Text
            STR_DAN = txtTANADAN.Text

            Dim i As Integer

            If SELIDX <> -1 Then
                ' Each row has eight cells from lvwTanaDataList_ADD, recoloured one by one because
                ' the item style is not applied to sub-items.
                For i = 0 To 7
                    lvwTanaDataList.Items.Item(SELIDX).SubItems.Item(i).BackColor = Color.White
                Next
            End If

            SELIDX = lvwTanaDataList.SelectedItems.Item(0).Index

            For i = 0 To 7
                lvwTanaDataList.Items.Item(SELIDX).SubItems.Item(i).BackColor = Color.LightPink
            Next

            Select Case SYS_TANA_TITLE
                Case "OTC棚番登録"

                    lblMODE2.Visible = False

                    '連番の取得
                    RENBAN = D_TBAN_TB(SELIDX).D0010
                    'ＪＡＮコード

                    txtJANCD.Text = D_TBAN_TB(SELIDX).D0020
                    'ｔｘｔ棚番

                    txtTANABAN.Text = D_TBAN_TB(SELIDX).D0030

                    'txt棚段
                    txtTANADAN.Text = D_TBAN_TB(SELIDX).D0040

                    ' The row's values go into the hidden text boxes as well as the labels, so
                    ' handlers that read txtJANCD, txtTANABAN and txtTANADAN see the selected row.
                    txtJANCD.Visible = False
                    txtTANABAN.Visible = False
                    txtTANADAN.Visible = False

                    lblJANCD.Text = D_TBAN_TB(SELIDX).D0020
                    lblTANABAN.Text = D_TBAN_TB(SELIDX).D0030
                    lblTANADAN.Text = D_TBAN_TB(SELIDX).D0040

                    lblTANAICHI.Text = D_TBAN_TB(SELIDX).D0050
                    pnlTANAICHI.Visible = True

                    ' Tier 99 turns the quantity area into an input for the destination tier,
                    ' hiding the book quantity and resizing txtSURYO.
                    If txtTANADAN.Text = "99" Then
                        lblJANCD.Text = D_TBAN_TB(SELIDX).D0020
                        lblTANABAN.Text = D_TBAN_TB(SELIDX).D0030
                        lblTANADAN.Text = D_TBAN_TB(SELIDX).D0040

                        lblAIKO1.Text = "移動先棚段"
                        lblSURYO.Visible = False
                        lblAIKO2.Visible = False
                        txtSURYO.Left = 94
                        txtSURYO.Width = 50

                        pnlSURYO.Visible = True

                    End If

                    JAN_CODE_CHECK()
                    '商品名
                    lblHINMEI.Text = D_TBAN_TB(SELIDX).HINME
                    '原価
                    lblGENKA.Text = D_TBAN_TB(SELIDX).GENKA.ToString("#,0")
                    '部門
                    lblBUMON.Text = D_TBAN_TB(SELIDX).BUMON

                    '更新モード

                    pnlNAIYOU.Visible = True
                    pnlSYOHIN.Visible = True
                    pnlBUTTON.Visible = True

                    ' For tier 99 rows the reorder, move and stock-update controls stay hidden and
                    ' the user types the destination; other tiers get reordering and move
                    ' controls.
                    If txtTANADAN.Text = "99" Then
                        txtSURYO.Text = ""

                        btnDOWN.Visible = False
                        btnUP.Visible = False
                        pnlIDO.Visible = False
                        btnZAIUPD.Visible = False

                        txtSURYO.Focus()

                    Else
                        btnDOWN.Visible = True
                        btnUP.Visible = True
                        txtIDO_BAN.Text = ""
                        txtIDO_DAN.Text = ""
                        pnlIDO.Visible = True
                        btnZAIUPD.Visible = True

                        txtJANCD.Focus()

                    End If

                    btnDELETE.Visible = True

                    ' When the selected row's shelf or tier differs from what was typed before the
                    ' click, the list is reloaded for that shelf and tier and SELIDX is found
                    ' again by the serial number RENBAN, since the row's index may change.
                    If STR_BAN <> txtTANABAN.Text Or
                        STR_DAN <> txtTANADAN.Text Then

                        lvwTanaDataList.Items.Clear()
                        If D_TBAN_GETALL(txtTANABAN.Text, txtTANADAN.Text, 0) Then
                            For I = 0 To D_TBAN_CNT - 1
                                If D_TBAN_TB(I).D0010 = RENBAN Then
                                    SELIDX = I
                                    lvwTanaDataList_ADD(D_TBAN_TB(I), Color.LightPink)
                                Else
                                    lvwTanaDataList_ADD(D_TBAN_TB(I), Color.White)
                                End If
                            Next
                        End If
                    End If


                ' Correction mode shows the row read-only: lblSURYO gets the book count D0090 and
                ' txtSURYO the editable actual count D0100.
                Case "棚卸表実棚修正"


                    lblMODE2.Visible = False
                    btnADD.Visible = False
                    txtJANCD.Visible = False
                    btnKENSAKU.Visible = False

                    lblTANABAN.Text = D_TBAN_TB(SELIDX).D0030
                    lblTANADAN.Text = D_TBAN_TB(SELIDX).D0040
                    lblTANAICHI.Text = D_TBAN_TB(SELIDX).D0050
                    lblJANCD.Text = D_TBAN_TB(SELIDX).D0020

                    ' JAN_CODE_CHECK reads lblJANCD here because txtJANCD was just hidden; the
                    ' name, cost, department and quantity fields it fills are then overwritten
                    ' with the row's own stored values.
                    JAN_CODE_CHECK()

                    lblHINMEI.Text = D_TBAN_TB(SELIDX).HINME
                    lblGENKA.Text = D_TBAN_TB(SELIDX).GENKA.ToString("#,0")
                    lblBUMON.Text = D_TBAN_TB(SELIDX).BUMON
                    lblSURYO.Text = D_TBAN_TB(SELIDX).D0090
                    txtSURYO.Text = D_TBAN_TB(SELIDX).D0100

                    pnlNAIYOU.Visible = True
                    pnlSYOHIN.Visible = True
                    pnlBUTTON.Visible = True

                    btnADD.Visible = False
                    btnDOWN.Visible = False
                    btnUP.Visible = False
                    pnlIDO.Visible = False
                    btnZAIUPD.Visible = True
                    btnDELETE.Visible = False

                    btnZAIUPD.Visible = True
                    txtSURYO.Focus()
            End Select

        Catch ex As Exception
            ERROR_MESSAGE(Name, "lvwICHIRAN_KeyPress", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Drops the selection and returns to header entry; in registration mode it restores the text
    ''' inputs, clears the tier and reloads the list for the shelf with 0 passed as the tier.
    ''' </summary>
    Private Sub btnCANCEL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCANCEL.Click
        lblERRMSG.Text = ""
        lblERRMSG2.Text = ""

        SELIDX = -1

        '表示更新
        lvwTanaDataList_HYOUJI()

        Select Case SYS_TANA_TITLE
            Case "OTC棚番登録"
                lblMODE2.Visible = True
                pnlTANAICHI.Visible = False
                txtTANABAN.Visible = True
                txtTANADAN.Visible = True
                txtJANCD.Visible = True

                '一覧クリア
                lvwTanaDataList.Items.Clear()
                SELIDX = -1

                If D_TBAN_GETALL(txtTANABAN.Text, 0, 0) Then
                    For I = 0 To D_TBAN_CNT - 1
                        lvwTanaDataList_ADD(D_TBAN_TB(I), Color.White)
                    Next
                End If

                txtTANADAN.Text = ""

                txtTANADAN.Focus()

            Case "棚卸表実棚修正"
                lblTANABAN.Text = ""
                lblTANADAN.Text = ""
                lblTANAICHI.Text = ""
                btnADD.Visible = True
        End Select

        btnDOWN.Visible = False
        btnUP.Visible = False
        pnlIDO.Visible = False
        btnZAIUPD.Visible = True
        btnDELETE.Visible = False

        btnZAIUPD.Visible = False

        GAMEN_MODE(True)

    End Sub

    ''' <summary>
    ''' Moves the selected row one place down by swapping its position number D0050 with the next
    ''' row's, both in D_TBAN and in D_TBAN_TB; the last row cannot move.
    ''' </summary>
    Private Sub btnDOWN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDOWN.Click
        If SELIDX >= D_TBAN_CNT - 1 Then
            Return
        End If

        ' Both database updates read positions before the array changes, so each sees the original
        ' values.
        D_TBAN_UPD(D_TBAN_TB(SELIDX + 1).D0010, D_TBAN_TB(SELIDX).D0050)
        D_TBAN_UPD(D_TBAN_TB(SELIDX).D0010, D_TBAN_TB(SELIDX + 1).D0050)

        Dim BACK_KEEP As Integer
        Dim NEXT_KEEP As Integer

        ' After the records swap, the positions are put back by slot so they stay ascending; if
        ' index 2 holds position 3 and index 3 position 4, the moved row ends at index 3 with
        ' position 4 and its neighbour at index 2 with 3.
        BACK_KEEP = D_TBAN_TB(SELIDX).D0050
        NEXT_KEEP = D_TBAN_TB(SELIDX + 1).D0050

        D_TBAN = D_TBAN_TB(SELIDX)
        D_TBAN_TB(SELIDX) = D_TBAN_TB(SELIDX + 1)
        D_TBAN_TB(SELIDX + 1) = D_TBAN

        D_TBAN_TB(SELIDX).D0050 = BACK_KEEP
        D_TBAN_TB(SELIDX + 1).D0050 = NEXT_KEEP

        ' SELIDX follows the moved row so the highlight and position label track it.
        SELIDX += 1

        lblTANAICHI.Text = D_TBAN_TB(SELIDX).D0050

        lvwTanaDataList.Items.Clear()
        For I = 0 To D_TBAN_CNT - 1
            If I = SELIDX Then
                lvwTanaDataList_ADD(D_TBAN_TB(I), Color.Pink)
            Else
                lvwTanaDataList_ADD(D_TBAN_TB(I), Color.White)
            End If

        Next
    End Sub

End Class
