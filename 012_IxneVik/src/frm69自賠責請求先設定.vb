''' <summary>
''' Edits the company, contact person and amount settings of the record held in the shared D_JBAI
''' structure. Load checks whether that record already exists in table D_JBAI to choose insert or
''' update mode, fills the company combo and lists the matching DM_RZPT rows. The user assigns rows
''' to a group by clicking one of three group buttons and then a list row; each assignment is
''' written to DM_RZPT at once, and the point total and row count for the form's group are
''' recomputed. The update button validates the inputs and inserts a new D_JBSK company or D_JBST
''' person when one is typed rather than picked. It then inserts or updates D_JBAI and reports OK
''' through SYS_JBAI_KEKKA. The shared arrays D_JBSK_TB, D_JBST_TB and DM_RZPT_TB are indexed by
''' combo and list positions, so those controls must keep the order in which the arrays were loaded.
''' </summary>
Public Class frm69自賠責請求先設定

    ''' <summary>
    ''' Group value picked by btnGR1, btnGR2 or btnGR3 ("0", "1" or "2") that waits to be applied to
    ''' the next clicked list row; an empty string means no group is pending, and lvwICHIRAN_Click
    ''' resets it after use.
    ''' </summary>
    Dim strGROUP As String = ""

    Private Sub frm69自賠責請求先設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            '自賠責での報酬明細表の印字　共通項目
            If M_SYSF_TB(250).PARA1 = "1" Then
                ' picPRINT_ON is shown only when entry 250 of M_SYSF_TB has PARA1 "1"; the two
                ' picture click handlers at the end of the form flip and store that same flag.
                Me.picPRINT_ON.Visible = True
            Else
                Me.picPRINT_ON.Visible = False
            End If
            '---------------------------

            Me.lblSIMEBI.Text = SYS_JBAI_SIMEBI

            ' These controls show D_JBAI as it stands when the form opens; the database read below
            ' refreshes D_JBAI's fields but not these controls, and lblGROUP later decides which
            ' rows count toward the group totals.
            Me.lblGROUP.Text = D_JBAI.D0025
            Me.lblKNAME.Text = D_JBAI.KNAME
            Me.txtCHOZAI.Text = D_JBAI.D0040
            Me.lblKENSU.Text = D_JBAI.KENSU

            ' A stored D0050 of 0 is treated as unset: the text box then takes entry 284's PARA2
            ' as a whole number, and if that value is not numeric the text box is left as it was.
            If D_JBAI.D0050 = 0 Then
                If IsNumeric(M_SYSF_TB(284).PARA2) Then
                    Me.txtBUNSYO.Text = CInt(M_SYSF_TB(284).PARA2)
                End If
            Else
                Me.txtBUNSYO.Text = D_JBAI.D0050
            End If

            ' The per-point price defaults to 10 and is replaced by entry 285's PARA2 when that
            ' value trims to a number; for example, a PARA2 of " 12 " makes the label read
            ' （１点12円）.
            Dim iTANKA As Integer = 10
            If IsNumeric(M_SYSF_TB(285).PARA2.Trim) Then
                iTANKA = M_SYSF_TB(285).PARA2.Trim
            End If
            Me.lblTANKA.Text = "（１点" & iTANKA & "円）"

            ' Items are added in D_JBSK_TB order, so a combo index is also an index into
            ' D_JBSK_TB; cmbKAISYA_SelectedIndexChanged and btnKOSIN_Click both rely on that.
            Me.cmbKAISYA.Items.Clear()
            If D_JBSK_GETALL() Then
                Dim j As Integer
                For j = 0 To D_JBSK_CNT - 1
                    Me.cmbKAISYA.Items.Add(D_JBSK_TB(j).D0020)
                Next
            End If

            ' btnFOCUS is moved down to Top 1000 and receives focus at the start of
            ' btnKOSIN_Click, which takes focus off the control being edited before the inputs are
            ' read.
            btnFOCUS.Top = 1000

            Dim SQL As String
            Dim RecordsAffected As Object

            SQL = ""
            SQL = SQL & "SELECT * FROM D_JBAI "
            ' The lookup keys are D0010, D0020 and D0025; only D0010 is quoted, so D0020 and D0025
            ' go into the SQL text as numbers.
            SQL = SQL & " WHERE D0010 = '" & Replace(D_JBAI.D0010, "'", "''") & "'"
            SQL = SQL & "   AND D0020 =  " & D_JBAI.D0020
            SQL = SQL & "   AND D0025 =  " & D_JBAI.D0025

            '自賠コードがあるか確認
            RS_D_JBAI = MSTDB.Execute(SQL, RecordsAffected)

            With RS_D_JBAI
                ' No match sets lblMODE to 新規登録 and a match sets it to 変更; btnKOSIN_Click chooses
                ' insert or update from this label text, so the strings must stay identical in
                ' both places.
                If .EOF Then
                    '無かったら新規登録
                    Me.lblMODE.Text = "新規登録"
                    Me.lblMODE.BackColor = Color.Red
                Else
                    '有ったら変更
                    Me.lblMODE.Text = "変更"
                    Me.lblMODE.BackColor = Color.Blue

                    '必要なレコードデータを持たせる
                    If IsDBNull(.Fields("D0010").Value) Then
                        D_JBAI.D0010 = ""
                    Else
                        D_JBAI.D0010 = .Fields("D0010").Value
                    End If
                    If IsDBNull(.Fields("D0020").Value) Then
                        D_JBAI.D0020 = 0
                    Else
                        D_JBAI.D0020 = .Fields("D0020").Value
                    End If

                    If IsDBNull(.Fields("D0025").Value) Then
                        D_JBAI.D0025 = 0
                    Else
                        D_JBAI.D0025 = .Fields("D0025").Value
                    End If

                    If IsDBNull(.Fields("D0030").Value) Then
                        D_JBAI.D0030 = 0
                    Else
                        D_JBAI.D0030 = .Fields("D0030").Value
                    End If

                    If IsDBNull(.Fields("D0040").Value) Then
                        D_JBAI.D0040 = 0
                    Else
                        D_JBAI.D0040 = .Fields("D0040").Value
                    End If

                    If IsDBNull(.Fields("D0050").Value) Then
                        D_JBAI.D0050 = 0
                    Else
                        D_JBAI.D0050 = .Fields("D0050").Value
                    End If

                    If IsDBNull(.Fields("D0060").Value) Then
                        D_JBAI.D0060 = ""
                    Else
                        D_JBAI.D0060 = .Fields("D0060").Value
                    End If

                    ' The stored D0030 is resolved to a D_JBST row, and that row's D0020 to a
                    ' D_JBSK row, so the saved company and person names appear in the combos.
                    If D_JBST_GET(D_JBAI.D0030) Then
                        If D_JBSK_GET(D_JBST.D0020) Then
                            Me.cmbKAISYA.Text = D_JBSK.D0020
                        End If
                        Me.cmbTANTOU.Text = D_JBST.D0030
                    End If
                End If

                .Close()
            End With


            SQL = ""
            SQL = SQL & "SELECT * FROM DM_RZPT "
            SQL = SQL & " WHERE DM_RZPT.D0030 = '" & "4" & "'"
            SQL = SQL & "   AND DM_RZPT.D0010 = " & D_JBAI.D0020
            ' Rows are limited to D0030 '4', to D0010 equal to D_JBAI.D0020, and to a D0060 whose
            ' first six characters equal characters 1–4 followed by 6–7 of SYS_JBAI_SIMEBI,
            ' skipping its fifth character.
            SQL = SQL & "   AND MID(DM_RZPT.D0060,1,6) = '" & Replace(Mid(SYS_JBAI_SIMEBI, 1, 4) & Mid(SYS_JBAI_SIMEBI, 6, 2), "'", "''") & "'"

            RS_DM_RZPT = MSTDB.Execute(SQL, RecordsAffected)

            Dim iGROUP As Integer
            Dim i As Integer

            iGROUP = 0

            With RS_DM_RZPT
                i = 0
                Do Until .EOF
                    ' The array grows by one element per row through ReDim Preserve; when no rows
                    ' come back it is not resized, and a DM_RZPT_CNT of 0 keeps the later loops
                    ' from reading it.
                    ReDim Preserve DM_RZPT_TB(i)

                    If IsDBNull(.Fields("D0010").Value) Then
                        DM_RZPT_TB(i).D0010 = 0
                    Else
                        DM_RZPT_TB(i).D0010 = .Fields("D0010").Value
                    End If

                    If IsDBNull(.Fields("D0020").Value) Then
                        DM_RZPT_TB(i).D0020 = ""
                    Else
                        DM_RZPT_TB(i).D0020 = .Fields("D0020").Value
                    End If

                    ' D0060 is converted to an integer and later cut with Mid into four, two and
                    ' two characters, so a value of 12345678 appears in the list as 1234/56/78.
                    If IsDBNull(.Fields("D0060").Value) Then
                        DM_RZPT_TB(i).D0060 = 0
                    Else
                        DM_RZPT_TB(i).D0060 = CInt(.Fields("D0060").Value)
                    End If

                    If IsDBNull(.Fields("D0065").Value) Then
                        DM_RZPT_TB(i).D0065 = 0
                    Else
                        DM_RZPT_TB(i).D0065 = CStr(.Fields("D0065").Value)
                    End If

                    If IsDBNull(.Fields("D0130").Value) Then
                        DM_RZPT_TB(i).D0130 = 0
                    Else
                        DM_RZPT_TB(i).D0130 = .Fields("D0130").Value
                    End If

                    If IsDBNull(.Fields("D1290").Value) Then
                        DM_RZPT_TB(i).D1290 = 0
                    Else
                        DM_RZPT_TB(i).D1290 = .Fields("D1290").Value
                    End If

                    If DM_RZPT_TB(i).D1290 = D_JBAI.D0025 Then
                        iGROUP = iGROUP + DM_RZPT_TB(i).D0130
                    End If

                    i = i + 1
                    .MoveNext()
                Loop
                DM_RZPT_CNT = i
                .Close()
            End With
            RS_DM_RZPT = Nothing
            Me.lvwICHIRAN.Items.Clear()

            For i = 0 To DM_RZPT_CNT - 1
                ' Column index 4 holds D1290 and is the SubItem that lvwICHIRAN_Click rewrites;
                ' D0130 is shown with thousands separators, so 1200 appears as 1,200.
                Me.lvwICHIRAN.Items.Add(New ListViewItem(New String() {New String(""),
                                                                  New String(Mid(DM_RZPT_TB(i).D0060, 1, 4) & "/" & Mid(DM_RZPT_TB(i).D0060, 5, 2) & "/" & Mid(DM_RZPT_TB(i).D0060, 7, 2)),
                                                                  New String(DM_RZPT_TB(i).D0065.ToString),
                                                                  New String(DM_RZPT_TB(i).D0130.ToString("#,0")),
                                                                  New String(DM_RZPT_TB(i).D1290.ToString)}))

                ' A NULL D1290 was loaded as 0, so during loading this writes an explicit 0 back
                ' to each such row, keyed by D0010 and D0020.
                If DM_RZPT_TB(i).D1290 = 0 Then
                    SQL = ""
                    SQL = SQL & "UPDATE DM_RZPT"
                    SQL = SQL & "   SET D1290 =  0"
                    SQL = SQL & " WHERE D0010 =  " & DM_RZPT_TB(i).D0010
                    SQL = SQL & "   AND D0020 = '" & Replace(DM_RZPT_TB(i).D0020, "'", "''") & "'"

                    Debug.WriteLine("D0190 SQL = " & SQL)

                    MSTDB.Execute(SQL, RecordsAffected)
                End If
            Next

            ' With exactly one row the group buttons are hidden; with zero rows or several rows
            ' they stay visible.
            If DM_RZPT_CNT = 1 Then
                Me.btnGR1.Visible = False
                Me.btnGR2.Visible = False
                Me.btnGR3.Visible = False
            End If

        Catch ex As Exception
            ' A load error is shown and btnKOSIN is disabled so that a partly loaded form cannot
            ' be saved; the form stays open so it can be cancelled.
            lblERRMSG.Text = ex.Message
            Me.btnKOSIN.Enabled = False

        End Try
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        ' The result is left in the shared SYS_JBAI_KEKKA; nothing this form has already written
        ' is undone, including group assignments that lvwICHIRAN_Click has stored.
        SYS_JBAI_KEKKA = "CANCEL"
        Me.Close()
    End Sub

    Private Sub btnKAISYA_MODE_Click(sender As Object, e As EventArgs) Handles btnKAISYA_MODE.Click

        ' The button caption holds the mode: while it reads 追加, btnKOSIN_Click uses the combo
        ' selection, and any other caption makes it validate and insert the typed company.
        ' Switching to 検索 clears the typed company, postal code and address.
        If btnKAISYA_MODE.Text = "追加" Then
            btnKAISYA_MODE.Text = "検索"

            Me.txtKAISYA.Text = ""
            Me.txtYUBIN.Text = ""
            Me.txtJYUSYO.Text = ""

            Me.pnlKAISYA_DATA.Visible = False

        Else
            btnKAISYA_MODE.Text = "追加"

            Me.pnlKAISYA_DATA.Visible = True

        End If
    End Sub

    Private Sub btnTANTOU_MODE_Click(sender As Object, e As EventArgs) Handles btnTANTOU_MODE.Click

        ' The same caption-as-state toggle applies to the person: 追加 means the cmbTANTOU selection
        ' is used; otherwise txtTANTOU is checked and inserted.
        If btnTANTOU_MODE.Text = "追加" Then
            btnTANTOU_MODE.Text = "検索"

            Me.txtTANTOU.Text = ""

            Me.pnlTANTO_DATA.Visible = False

        Else
            btnTANTOU_MODE.Text = "追加"

            Me.pnlTANTO_DATA.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' The checks run in a fixed order and stop at the first missing value, leaving its message in
    ''' lblERRMSG and the form open. The company is resolved before the person because a newly
    ''' inserted person takes D_JBSK.D0010 as its D0020, and D_JBAI is filled only after both are
    ''' resolved.
    ''' </summary>
    Private Sub btnKOSIN_Click(sender As Object, e As EventArgs) Handles btnKOSIN.Click
        btnFOCUS.Focus()

        lblERRMSG.Text = ""

        Try
            If Me.btnKAISYA_MODE.Text = "追加" Then
                '会社名が設定されてません
                If Me.cmbKAISYA.SelectedIndex < 0 Then
                    lblERRMSG.Text = "会社名を設定してください。"
                    Exit Sub
                End If
            Else
                '会社名が設定されてません
                If Me.txtKAISYA.Text = "" Then
                    lblERRMSG.Text = "会社名を設定してください。"
                    Exit Sub
                End If
                '郵便番号が設定されてません
                If Me.txtYUBIN.Text = "" Then
                    lblERRMSG.Text = "郵便番号を設定してください。"
                    Exit Sub
                End If
                '住所が設定されてません
                If Me.txtJYUSYO.Text = "" Then
                    lblERRMSG.Text = "住所を設定してください。"
                    Exit Sub
                End If
            End If

            If Me.btnTANTOU_MODE.Text = "追加" Then
                '所属／担当者が設定されてません
                If Me.cmbTANTOU.SelectedIndex < 0 Then
                    lblERRMSG.Text = "所属／担当者を設定してください。"
                    Exit Sub
                End If
            Else
                '所属／担当者が設定されてません
                If Me.txtTANTOU.Text = "" Then
                    lblERRMSG.Text = "所属／担当者を設定してください。"
                    Exit Sub
                End If
            End If

            '調剤報酬額が設定されてません
            If Me.txtCHOZAI.Text = "" Then
                lblERRMSG.Text = "調剤報酬額を設定してください。"
                Exit Sub
            End If

            '文書代が設定されてません
            If Me.txtBUNSYO.Text = "" Then
                lblERRMSG.Text = "文書代を設定してください。"
                Exit Sub
            End If

            Dim SQL As String
            Dim RecordsAffected As Object

            If Me.btnKAISYA_MODE.Text = "追加" Then
                '会社マスタ更新
                D_JBSK = D_JBSK_TB(cmbKAISYA.SelectedIndex)
            Else
                ' An exact name match in D_JBSK stops the save, so this path never inserts a
                ' company name that is already there.
                SQL = "SELECT * FROM D_JBSK WHERE D0020 = '" & Replace(txtKAISYA.Text, "'", "''") & "'"

                Debug.WriteLine("会社検索 SQL = " & SQL)

                RS_D_JBSK = MSTDB.Execute(SQL, RecordsAffected)

                With RS_D_JBSK
                    'すでに登録済み
                    If Not .EOF Then
                        lblERRMSG.Text = "この会社名は登録済みです。"
                        .Close()
                        Exit Sub
                    End If

                    .Close()
                End With

                SQL = "SELECT MAX(D0010) AS PKEY FROM D_JBSK"

                RS_D_JBSK = MSTDB.Execute(SQL, RecordsAffected)

                Dim iMAX As Integer

                With RS_D_JBSK
                    If Not .EOF Then
                        If IsDBNull(.Fields("PKEY").Value) Then
                            iMAX = 0
                        Else
                            iMAX = .Fields("PKEY").Value
                        End If

                        ' The new key is one above the current maximum D0010, or 1 when the table
                        ' is empty and MAX returns NULL; for example, a maximum of 7 gives key 8.
                        D_JBSK.D0010 = iMAX + 1
                        D_JBSK.D0020 = Me.txtKAISYA.Text
                        D_JBSK.D0030 = Me.txtYUBIN.Text
                        D_JBSK.D0040 = Me.txtJYUSYO.Text

                        SQL = ""
                        SQL = SQL & "INSERT INTO D_JBSK"
                        SQL = SQL & "(D0010"
                        SQL = SQL & ",D0020"
                        SQL = SQL & ",D0030"
                        SQL = SQL & ",D0040"
                        SQL = SQL & ")"
                        SQL = SQL & " VALUES "
                        SQL = SQL & "( " & D_JBSK.D0010
                        SQL = SQL & ",'" & Replace(D_JBSK.D0020, "'", "''") & "'"           '会社名    
                        SQL = SQL & ",'" & Replace(D_JBSK.D0030, "'", "''") & "'"           '郵便番号    
                        SQL = SQL & ",'" & Replace(D_JBSK.D0040, "'", "''") & "'"           '住所    
                        SQL = SQL & ")"

                        Debug.WriteLine("会社登録 SQL = " & SQL)

                        MSTDB.Execute(SQL, RecordsAffected)
                    End If

                    .Close()
                End With
            End If

            ' cmbTANTOU was filled from D_JBST_TB in cmbKAISYA_SelectedIndexChanged, so its index
            ' maps into that array in the same way.
            If Me.btnTANTOU_MODE.Text = "追加" Then
                '所属／担当者マスタ更新
                D_JBST = D_JBST_TB(cmbTANTOU.SelectedIndex)
            Else
                '存在確認
                SQL = "SELECT * FROM D_JBST WHERE D0030 = '" & Replace(txtTANTOU.Text, "'", "''") & "'"
                Debug.WriteLine("所属／担当者検索	 SQL = " & SQL)

                ' The duplicate check matches D0030 across the whole D_JBST table, not only the
                ' rows that belong to the chosen company.
                RS_D_JBST = MSTDB.Execute(SQL, RecordsAffected)

                With RS_D_JBST
                    If Not .EOF Then
                        lblERRMSG.Text = "この担当者は登録済みです。"
                        .Close()
                        Exit Sub
                    End If

                    .Close()
                End With

                '所属／担当者マスタに登録
                SQL = "SELECT MAX(D0010) AS PKEY FROM D_JBST"

                Debug.WriteLine("所属／担当者採番 SQL = " & SQL)

                RS_D_JBST = MSTDB.Execute(SQL, RecordsAffected)

                Dim iMAX As Integer

                With RS_D_JBST
                    If Not .EOF Then
                        If IsDBNull(.Fields("PKEY").Value) Then
                            iMAX = 0
                        Else
                            iMAX = .Fields("PKEY").Value
                        End If

                        ' Key numbering follows the company step, using the maximum D0010 plus one
                        ' or 1 for an empty table; D0020 links the person to the company picked or
                        ' inserted above.
                        D_JBST.D0010 = iMAX + 1
                        D_JBST.D0020 = D_JBSK.D0010
                        D_JBST.D0030 = Me.txtTANTOU.Text

                        SQL = ""
                        SQL = SQL & "INSERT INTO D_JBST"
                        SQL = SQL & "(D0010"
                        SQL = SQL & ",D0020"
                        SQL = SQL & ",D0030"
                        SQL = SQL & ")"
                        SQL = SQL & " VALUES "
                        SQL = SQL & "( " & D_JBST.D0010
                        SQL = SQL & ", " & D_JBST.D0020
                        SQL = SQL & ",'" & Replace(D_JBST.D0030, "'", "''") & "'"    '所属／担当者
                        SQL = SQL & ")"

                        Debug.WriteLine("所属／担当者登録 SQL = " & SQL)

                        MSTDB.Execute(SQL, RecordsAffected)

                    End If

                    .Close()
                End With
            End If

            ' D_JBAI takes the person key, the two amounts from the text boxes and the current row
            ' count, and D0060 is cleared; SEIKY and TANTO carry the company and person names
            ' alongside the key.
            D_JBAI.D0030 = D_JBST.D0010
            D_JBAI.D0040 = Me.txtCHOZAI.Text
            D_JBAI.D0050 = Me.txtBUNSYO.Text
            D_JBAI.D0060 = ""
            D_JBAI.KENSU = Me.lblKENSU.Text
            D_JBAI.SEIKY = D_JBSK.D0020
            D_JBAI.TANTO = D_JBST.D0030


            ' The mode comes from the label text set in Load; a failed insert or update leaves the
            ' form open with a message and leaves SYS_JBAI_KEKKA unchanged.
            Select Case lblMODE.Text

                Case "新規登録"
                    If D_JBAI_INS() = False Then
                        lblERRMSG.Text = "自賠責データの登録に失敗しました。"
                        Exit Sub
                    End If

                Case "変更"
                    If D_JBAI_UPD() = False Then
                        lblERRMSG.Text = "自賠責データの更新に失敗しました。"
                        Exit Sub
                    End If

            End Select

            ' OK is set only after the D_JBAI write has succeeded.
            SYS_JBAI_KEKKA = "OK"

            Me.Close()

        Catch ex As Exception
            lblERRMSG.Text = ex.Message

        End Try
    End Sub

    ''' <summary>
    ''' Shows the selected company's D0030 and D0040 and refills cmbTANTOU from D_JBST_GETALL, which
    ''' drops any earlier person selection, so the person has to be picked after the company.
    ''' </summary>
    Private Sub cmbKAISYA_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbKAISYA.SelectedIndexChanged
        Dim i As Integer

        i = cmbKAISYA.SelectedIndex
        Me.lblYUBIN.Text = D_JBSK_TB(i).D0030
        Me.lblJYUSYO.Text = D_JBSK_TB(i).D0040

        Me.cmbTANTOU.Items.Clear()
        If D_JBST_GETALL() Then
            For i = 0 To D_JBST_CNT - 1
                Me.cmbTANTOU.Items.Add(D_JBST_TB(i).D0030)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Each group button highlights itself in red, resets the other two to SteelBlue and sets the
    ''' pending group that the next list click applies.
    ''' </summary>
    Private Sub btnGR1_Click(sender As Object, e As EventArgs) Handles btnGR1.Click
        Me.btnGR1.BackColor = Color.Red
        Me.btnGR2.BackColor = Color.SteelBlue
        Me.btnGR3.BackColor = Color.SteelBlue

        strGROUP = "0"
    End Sub

    Private Sub btnGR2_Click(sender As Object, e As EventArgs) Handles btnGR2.Click
        Me.btnGR1.BackColor = Color.SteelBlue
        Me.btnGR2.BackColor = Color.Red
        Me.btnGR3.BackColor = Color.SteelBlue

        strGROUP = "1"
    End Sub

    Private Sub btnGR3_Click(sender As Object, e As EventArgs) Handles btnGR3.Click
        Me.btnGR1.BackColor = Color.SteelBlue
        Me.btnGR2.BackColor = Color.SteelBlue
        Me.btnGR3.BackColor = Color.Red

        strGROUP = "2"
    End Sub

    Private Sub lvwICHIRAN_Click(sender As Object, e As EventArgs) Handles lvwICHIRAN.Click
        ' Without a pending group a click does nothing, so a row is regrouped only right after a
        ' group button has been clicked.
        If strGROUP = "" Then Exit Sub

        Dim SQL As String
        Dim RecordsAffected As Object

        Dim i As Integer

        ' The ListView index equals the DM_RZPT_TB index because Load added the items in array
        ' order.
        i = Me.lvwICHIRAN.SelectedItems(0).Index

        Me.lvwICHIRAN.Items(i).SubItems(4).Text = strGROUP

        DM_RZPT_TB(i).D1290 = strGROUP

        ' Clearing the pending group and resetting the button colors means each assignment needs
        ' its own group-button click.
        strGROUP = ""

        Me.btnGR1.BackColor = Color.SteelBlue
        Me.btnGR2.BackColor = Color.SteelBlue
        Me.btnGR3.BackColor = Color.SteelBlue

        ' The new group is written to DM_RZPT immediately, keyed by D0010 and D0020, whether or
        ' not the user later saves or cancels.
        SQL = ""
        SQL = SQL & "UPDATE DM_RZPT"
        SQL = SQL & "   SET D1290 =  " & DM_RZPT_TB(i).D1290
        SQL = SQL & " WHERE D0010 =  " & DM_RZPT_TB(i).D0010
        SQL = SQL & "   AND D0020 = '" & Replace(DM_RZPT_TB(i).D0020, "'", "''") & "'"

        Debug.WriteLine("D1290 SQL = " & SQL)

        MSTDB.Execute(SQL, RecordsAffected)

        Dim iGROUP_Tensu As Integer
        Dim iGROUP_Kensu As Integer

        iGROUP_Tensu = 0
        iGROUP_Kensu = 0

        ' The totals are rebuilt over all rows whose D1290 text equals lblGROUP, which holds
        ' D_JBAI.D0025 from Load. For example, with lblGROUP 1 and rows with D0130 of 1200 in
        ' group 1, 800 in group 0 and 500 in group 1, txtCHOZAI becomes 1700 and lblKENSU becomes
        ' 2.
        For i = 0 To DM_RZPT_CNT - 1
            If DM_RZPT_TB(i).D1290.ToString = Me.lblGROUP.Text Then
                iGROUP_Tensu = iGROUP_Tensu + DM_RZPT_TB(i).D0130
                iGROUP_Kensu = iGROUP_Kensu + 1
            End If
        Next

        Me.txtCHOZAI.Text = iGROUP_Tensu
        Me.lblKENSU.Text = iGROUP_Kensu


    End Sub

    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        HELP_GAMEN(Me.lblTITLE.Text, "H06_01")
    End Sub

    Private Sub picPRINT_ON_Click(sender As Object, e As EventArgs) Handles picPRINT_ON.Click
        ' Clicking the visible ON image turns the flag off: entry 250's PARA1 becomes "0", that
        ' single entry is copied into W_SYSF_TB with W_SYSF_CNT set to 1, and M_SYSF_UPD(0) is
        ' called to store it.
        picPRINT_ON.Visible = False
        M_SYSF_TB(250).PARA1 = "0"
        W_SYSF_TB(0) = M_SYSF_TB(250)
        W_SYSF_CNT = 1
        M_SYSF_UPD(0)
    End Sub
    Private Sub picPRINT_OFF_Click(sender As Object, e As EventArgs) Handles picPRINT_OFF.Click
        ' Reverses picPRINT_ON_Click: it shows the ON image again and stores PARA1 "1" through the
        ' same one-entry work table.
        picPRINT_ON.Visible = True
        M_SYSF_TB(250).PARA1 = "1"
        W_SYSF_TB(0) = M_SYSF_TB(250)
        W_SYSF_CNT = 1
        M_SYSF_UPD(0)
    End Sub

    Private Sub lvwICHIRAN_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvwICHIRAN.SelectedIndexChanged

    End Sub
End Class
