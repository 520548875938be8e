' Product-maintenance form code: the user types or pastes a product code, or clicks a row in the
' list, and the code is checked, normalised and used to fill the detail panel. The panel is filled
' either as a new record or from the existing record that M_ITEM_GET loads into M_ITEM.
' GAMEN_CLEAR and MEISAI_HYOJI_SYORI switch between two states. In the code-entry state txtCODE is
' editable and the action buttons show; in the detail state txtCODE is read-only, those buttons
' hide and Panel1 shows. SELIDX holds the highlighted list row, shared by the list click handler
' and the clear routine, with -1 meaning none. The KeyPress handlers move Enter through the fields
' in a fixed order and filter typed characters per field.
Partial Public Class frm74MNT_商品
    Inherits Form

    '****************************************************************************************
    '*  機能      :  画面項目のクリア
    '*  返り値    :  
    '*  備考（作成/更新：更新内容）
    '*            :  2015/11/06
    '*==========================================================================================
    Private Sub GAMEN_CLEAR()
        '初期処理
        txtCODE.ReadOnly = False
        btnHYOJI.Visible = True
        btnINST_ADD.Visible = True
        btnPRINT.Visible = True
        btnBCLIST.Visible = True
        btnSELFMEDI.Visible = True
        btnCLOSE.Visible = True
        btnIMPORT.Visible = True 'CSVインポート
        btnEXPORT.Visible = True 'CSVエクスポート

        lblCD.Text = ""
        ' The highlight reset is wrapped because SELIDX can point past the rows of a list that has
        ' since been rebuilt; any error here is swallowed so the rest of the clear still runs.
        Try
            If SELIDX <> -1 Then
                lvwICHIRAN.Items(SELIDX).BackColor = Color.White
            End If
        Catch ex As Exception

        End Try
        ' Resetting to -1 stops the next list click from trying to un-highlight a row that no
        ' longer applies.
        SELIDX = -1
        btnCLOSE.Visible = True

        txtCODE.Text = ""
        txtCODE.Focus()
        lblUPDKBN.Text = ""
        lblUPDKBN.Visible = False
        txtNAME.Text = ""
        btnDELETE.Visible = False
        Panel1.Visible = False
        btnJAN_HENKO.Visible = False

        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

    End Sub
    '****************************************************************************************
    '*  機能      :  一覧を表示する
    '*  返り値    :  
    '*  備考（作成/更新：更新内容）
    '*            :  2015/11/06
    '*==========================================================================================
    Private Sub ICHIRAN_HYOUJI()
        '一覧描画

        lvwICHIRAN.FullRowSelect = True
        ' Rows are added in table order from index 0, so a row's index equals its M_ITEM_TB index;
        ' lvwICHIRAN_Click depends on this mapping.
        lvwICHIRAN.Items.Clear()

        For CNT As Integer = 0 To M_ITEM_CNT - 1
            Dim W_CHECKDIGIT As String = ""
            Dim W_NONMAIL As String = ""
            Dim W_CODE As String = M_ITEM_TB(CNT).D0010
            ' This compares yyyyMMdd text as strings, which orders correctly while both sides are
            ' 8-digit dates. An end value earlier than today appends "*", otherwise a space, so
            ' every code gets the same extra width.
            If M_ITEM_TB(CNT).D0110 < Now.ToString("yyyyMMdd") Then
                W_CODE = W_CODE & "*"
            Else
                W_CODE = W_CODE & " "
            End If
            ' The second character of D0090 fills the check-digit column unless it is "0".
            ' Elsewhere D0090 is read by position into the four txtKINOU boxes.
            If Mid(M_ITEM_TB(CNT).D0090, 2, 1) <> "0" Then
                W_CHECKDIGIT = Mid(M_ITEM_TB(CNT).D0090, 2, 1)
            End If
            If Mid(M_ITEM_TB(CNT).D0090, 3, 1) = "1" Then
                W_NONMAIL = "〇"
            End If

            ' The first column is always blank. SURYO uses format "#", which gives an empty cell
            ' for zero rather than "0".
            lvwICHIRAN.Items.Add(New ListViewItem(New String() {New String(CType("", Char())), New String(CType(W_CODE, Char())), New String(CType(M_ITEM_TB(CNT).D0020, Char())), New String(CType(M_ITEM_TB(CNT).D0070.ToString, Char())), New String(CType(W_CHECKDIGIT, Char())), New String(CType(W_NONMAIL, Char())), New String(CType(M_ITEM_TB(CNT).SURYO.ToString("#"), Char()))}))
        Next
        ' Format "#,#" turns 1234 into "1,234" and 0 into an empty label.
        lblKENSU.Text = M_ITEM_CNT.ToString("#,#")

    End Sub

    ''' <summary>
    ''' Both this button and Enter in txtCODE arrive here, and both pass 0 so the typed code gets
    ''' padded.
    ''' </summary>
    Private Sub btnHYOJI_Click(sender As Object, e As EventArgs) Handles btnHYOJI.Click
        '表示ボタン押下時、または明細をダブりクリックでのデータ表示

        Call MEISAI_HYOJI_SYORI(0)

    End Sub

    ''' <summary>
    ''' intKUBUN 0 means a typed code that is padded or truncated; 1 means a code taken from the
    ''' list, which is used exactly as stored.
    ''' </summary>
    Private Sub MEISAI_HYOJI_SYORI(intKUBUN As Integer)

        Try
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

            If txtCODE.Text = "" Then
                'メッセージを表示 
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "商品コードが未入力です。", True)
                txtCODE.Focus()
                Exit Sub
            End If

            If IsNumeric(txtCODE.Text) = False Then
                'メッセージを表示 
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "商品コードは数字で設定してください。", True)
                txtCODE.Focus()
                Exit Sub
            End If
            ' IsNumeric also accepts text such as "0.4"; CLng rounds it to 0, so it is rejected
            ' here as well as all-zero codes.
            If CLng(txtCODE.Text) = 0 Then
                'メッセージを表示 
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "商品コードが不正です。", True)
                txtCODE.Focus()
                Exit Sub
            End If
            If intKUBUN = 0 Then
                ' Short codes are left-padded to 13 digits, e.g. "123" becomes "0000000000123".
                ' Codes of 14 to 16 characters are kept, and longer ones are cut to the first 16.
                If txtCODE.Text.Length < 13 Then
                    txtCODE.Text = Strings.Right("0000000000000" & txtCODE.Text, 13)
                ElseIf txtCODE.Text.Length > 16 Then
                    txtCODE.Text = Strings.Left(txtCODE.Text, 16)
                End If
            End If

            lblCD.Text = CALC_CHECK_DIGIT(txtCODE.Text)

            ' When the computed digit equals the last character, the label is cleared. Otherwise
            ' the code is still accepted if it already exists in the master; if it does not, an
            ' error is shown and lblCD keeps the computed digit on screen.
            If lblCD.Text = Strings.Right(txtCODE.Text, 1) Then
                lblCD.Text = ""
            Else
                If M_ITEM_GET(txtCODE.Text) = False Then
                    'メッセージを表示 
                    Call SPKBEEP(4)
                    Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "チェックディジットが違います。", True)
                    txtCODE.Focus()
                    Exit Sub
                End If
            End If

            ' Validation has passed, so from here the form switches into the detail state that
            ' GAMEN_CLEAR later undoes.
            Me.Cursor = Cursors.WaitCursor
            lblMSG1.Visible = False

            txtCODE.ReadOnly = True
            btnHYOJI.Visible = False
            btnINST_ADD.Visible = False
            btnCLOSE.Visible = False
            btnPRINT.Visible = False
            btnBCLIST.Visible = False
            btnSELFMEDI.Visible = False
            btnIMPORT.Visible = False 'CSVインポート
            btnEXPORT.Visible = False 'CSVエクスポート

            ' On a miss the name and kana are blanked so values from an earlier lookup cannot
            ' prefill this new record.
            If SVR_S_SYOHIN_GET(txtCODE.Text) Then
                S_SYOHIN_TOROKU = 1
            Else
                S_SYOHIN_TOROKU = 0
                S_SYOHIN.itmname = ""
                S_SYOHIN.itmkana = ""
            End If

            ' False selects the new-record branch. The other branch reads the fields of M_ITEM as
            ' loaded by this call.
            If M_ITEM_GET(txtCODE.Text) = False Then 'データがない場合
                lblUPDKBN.Text = "新規登録"
                ' lblMSG1 appears only when the other lookup supplied a name, marking that the
                ' name below was prefilled.
                If S_SYOHIN.itmname <> "" Then
                    lblMSG1.Visible = True
                End If
                lblUPDKBN.Visible = True

                txtNAME.Text = S_SYOHIN.itmname
                txtKANA.Text = S_SYOHIN.itmkana
                txtBAIKA.Text = ""
                txtTEIKA.Text = ""
                pnlBAIKA2.Visible = True
                txtGENKA.Text = ""
                Try
                    cmbBUMON.SelectedIndex = -1
                    lblZEIRITSU.Text = ""
                Catch ex As Exception

                End Try
                cmbBUNRUI.SelectedIndex = 0
                txtKINOU01.Text = "0"
                txtKINOU02.Text = "0"
                txtKINOU03.Text = "0"
                txtKINOU04.Text = "0"
                txtSETSUMEI.Text = ""
                txtBARA.Text = ""
                lblBARAMEI.Text = ""
                txtIRISU.Text = ""
                txtHAKO.Text = ""
                lblHAKOMEI.Text = ""
                lblIRISU.Text = ""
                ' Supplier index 0 is an entry placed before the table rows, so table row CNT maps
                ' to combo index CNT + 1.
                cmbSHIIRE.SelectedIndex = 0

                If frm74MNT_JAN <> "" Then
                    For CNT As Integer = 0 To M_SIRE_CNT - 1
                        If M_SIRE_TB(CNT).D0010 = frm74MNT_SIR Then
                            cmbSHIIRE.SelectedIndex = CNT + 1
                            Exit For
                        End If
                    Next

                End If
                txtHACHUTEN.Text = ""
                txtHACHUSU.Text = ""

                txtBIKOU.Text = ""

                ' New records get today as start and a fixed far-future end date.
                dtpSDATE.Value = Now.ToString("yyyy/MM/dd")
                dtpEDATE.Value = "2099/12/31"

                ' The update button's image is swapped to show whether saving adds a record or
                ' changes one.
                btnUPDATE.Image = btnTSUIKA.Image

                btnDELETE.Visible = False
                pnlSIYOUBI.Visible = False

            Else                            'データがある場合
                lblUPDKBN.Text = "変更"
                ' A non-empty D0200 replaces D0050 in memory and is then emptied, so txtBAIKA
                ' shows the D0200 value.
                If M_ITEM.D0200 <> "" Then
                    M_ITEM.D0050 = M_ITEM.D0200
                    M_ITEM.D0200 = ""
                End If
                lblUPDKBN.Visible = True

                txtNAME.Text = M_ITEM.D0020
                txtKANA.Text = M_ITEM.D0040
                txtBAIKA.Text = M_ITEM.D0050
                txtTEIKA.Text = M_ITEM.D0240
                ' Format "F" shows two decimals, e.g. 12.5 as "12.50".
                txtGENKA.Text = M_ITEM.D0060.ToString("F")
                Dim I1 As Integer
                ' Unlike the supplier combo, the department combo index equals the table index
                ' with no offset.
                For I1 = 0 To M_BUMN_CNT - 1
                    If M_BUMN_TB(I1).D0010 = M_ITEM.D0070 Then
                        cmbBUMON.SelectedIndex = I1
                        Exit For
                    End If
                Next
                '未設定なら最初の1件目
                '取得できなければ最初の1件目
                If M_ITEM.D0075 = 0 Then
                    cmbBUNRUI.SelectedIndex = 0
                Else
                    ' Three classification levels form a cascade. Each level is looked up only
                    ' when the level above was found and its own key is non-zero, and a found
                    ' level is selected by setting the combo text to code and name. When an upper
                    ' level falls back to index 0, the deeper combos are left untouched.
                    If M_BRUI_GET(M_ITEM.D0075) = False Then
                        cmbBUNRUI.SelectedIndex = 0
                    Else
                        cmbBUNRUI.Text = M_BRUI.D0010 & " " & M_BRUI.D0020
                        If M_ITEM.D0076 = 0 Then
                            cmbBUNRUI2.SelectedIndex = 0
                        Else
                            If M_BRU2_GET(M_ITEM.D0075, M_ITEM.D0076) = False Then
                                cmbBUNRUI2.SelectedIndex = 0
                            Else
                                cmbBUNRUI2.Text = M_BRU2.D0020 & " " & M_BRU2.D0030
                                If M_ITEM.D0078 = 0 Then
                                    cmbBUNRUI3.SelectedIndex = 0
                                Else
                                    If M_BRU3_GET(M_ITEM.D0075, M_ITEM.D0076, M_ITEM.D0078) = False Then
                                        cmbBUNRUI3.SelectedIndex = 0
                                    Else
                                        cmbBUNRUI3.Text = M_BRU3.D0030 & " " & M_BRU3.D0040
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                ' Mid returns an empty string for positions past the end, so a short D0090 leaves
                ' the later boxes blank rather than failing.
                txtKINOU01.Text = Mid(M_ITEM.D0090, 1, 1)
                txtKINOU02.Text = Mid(M_ITEM.D0090, 2, 1)
                txtKINOU03.Text = Mid(M_ITEM.D0090, 3, 1)
                txtKINOU04.Text = Mid(M_ITEM.D0090, 4, 1)
                txtSETSUMEI.Text = M_ITEM.D0220
                txtBARA.Text = M_ITEM.D0210
                lblBARAMEI.Text = ""
                ' The name is read from W_ITEM after M_ITEM_GET2 succeeds, leaving the loaded
                ' record in M_ITEM intact; on failure the label stays empty.
                If M_ITEM_GET2(M_ITEM.D0210) = True Then
                    lblBARAMEI.Text = W_ITEM.D0020
                End If
                txtIRISU.Text = M_ITEM.D0160
                Dim I2 As Integer
                If M_ITEM.D0150 = "" Then
                    cmbSHIIRE.SelectedIndex = 0
                Else
                    For I2 = 0 To M_SIRE_CNT - 1
                        If M_SIRE_TB(I2).D0010 = M_ITEM.D0150 Then
                            cmbSHIIRE.SelectedIndex = I2 + 1
                            Exit For
                        End If
                    Next
                End If
                txtHACHUTEN.Text = M_ITEM.D0180
                txtHACHUSU.Text = M_ITEM.D0190
                txtHAKO.Text = M_ITEM.D0170
                If M_ITEM.D0170 = "" Then
                    lblHAKOMEI.Text = ""
                    lblIRISU.Text = ""
                Else
                    If M_ITEM_GET2(M_ITEM.D0170) = True Then
                        lblHAKOMEI.Text = W_ITEM.D0020
                        lblIRISU.Text = W_ITEM.D0160
                    End If
                End If

                txtBIKOU.Text = M_ITEM.D0230

                ' Only the value 1 ticks the box; any other value clears it.
                If M_ITEM.D0250 = 1 Then
                    chkJYOGAI.Checked = True
                Else
                    chkJYOGAI.Checked = False
                End If

                ' D0100 and D0110 are cut as yyyyMMdd into yyyy/MM/dd text for the pickers. Text
                ' that does not form a date ends in the Catch below, which clears the screen.
                dtpSDATE.Value = Mid(M_ITEM.D0100, 1, 4) & "/" & Mid(M_ITEM.D0100, 5, 2) & "/" & Mid(M_ITEM.D0100, 7, 2)
                dtpEDATE.Value = Mid(M_ITEM.D0110, 1, 4) & "/" & Mid(M_ITEM.D0110, 5, 2) & "/" & Mid(M_ITEM.D0110, 7, 2)

                ' The cutoff is one year before today, as yyyyMMdd text, compared with ">" in the
                ' query.
                Dim D0030 = DateAdd(DateInterval.Year, -1, Now).ToString("yyyyMMdd")

                Dim SQLWHERE As String = ""
                SQLWHERE = SQLWHERE & "SELECT MAX(D0010) AS NDATE, SUM(D0080) AS SURYO"
                SQLWHERE = SQLWHERE & "  FROM D_UMEI"
                SQLWHERE = SQLWHERE & " WHERE D0010 > '" & D0030 & "'"
                ' Single quotes in the code are doubled so it fits inside the SQL string literal.
                SQLWHERE = SQLWHERE & "   AND D0060 = '" & Replace(M_ITEM.D0010, "'", "''") & "'"
                ' D0060 is fixed in WHERE, so grouping on it yields at most one row holding the
                ' latest date and the total quantity.
                SQLWHERE = SQLWHERE & " GROUP BY D0060"

                RS_D_UMEI = MSTDB.Execute(SQLWHERE)

                lblSURYO.Text = ""
                btnRIREKI.Visible = False
                With RS_D_UMEI
                    If Not .EOF Then
                        ' MAX and SUM can come back as DBNull, and each is mapped to an empty or
                        ' zero value before use.
                        If IsDBNull(.Fields("NDATE").Value) Then
                            D_UMEI.D0010 = ""
                        Else
                            D_UMEI.D0010 = .Fields("NDATE").Value  'String
                        End If
                        If D_UMEI.D0010 <> "" Then
                            lblSAISYU1.Text = Mid(D_UMEI.D0010, 1, 4) & "/" & Mid(D_UMEI.D0010, 5, 2) & "/" & Mid(D_UMEI.D0010, 7, 2)
                        End If
                        If IsDBNull(.Fields("SURYO").Value) Then
                            D_UMEI.D0080 = 0
                        Else
                            D_UMEI.D0080 = .Fields("SURYO").Value  'Integer
                        End If
                        ' A zero total leaves the quantity label blank and the history button
                        ' hidden.
                        If D_UMEI.D0080 = 0 Then
                        Else
                            lblSURYO.Text = D_UMEI.D0080
                            btnRIREKI.Visible = True
                        End If
                    End If
                    ' The recordset is closed whether or not a row was returned.
                    .Close()
                End With
                btnUPDATE.Image = btnHENKO.Image

                btnDELETE.Visible = True


                lblSAISYU1.Text = M_ITEM.D0130
                lblSAISYU2.Text = M_ITEM.D0140
                pnlSIYOUBI.Visible = True

                btnJAN_HENKO.Visible = True

            End If

            ' The BAIHEN values are reset for both branches, so a new record never carries pending
            ' values from the previous display.
            M_ITEM.BAIHEN_HDATE = ""
            M_ITEM.BAIHEN_BAIKA = 0
            M_ITEM.BAIHEN_TEIKA = 0
            M_ITEM.BAIHEN_GENKA = 0
            lblBAIHEN_DATE.Text = ""
            btnBAIHEN.Visible = False
            If lblUPDKBN.Text = "変更" Then
                ' D0260 must split on "<>" into exactly four parts, e.g. "X<>100<>120<>80" gives
                ' date text "X", BAIKA 100, TEIKA 120 and GENKA 80. Any other count leaves the
                ' date empty.
                Dim SPLWK As String() = Split(M_ITEM.D0260, "<>")
                If SPLWK.Length = 4 Then
                    M_ITEM.BAIHEN_HDATE = SPLWK(0)
                    M_ITEM.BAIHEN_BAIKA = SPLWK(1)
                    M_ITEM.BAIHEN_TEIKA = SPLWK(2)
                    M_ITEM.BAIHEN_GENKA = SPLWK(3)
                    lblBAIHEN_DATE.Text = M_ITEM.BAIHEN_HDATE
                Else
                    M_ITEM.BAIHEN_HDATE = ""
                End If
                ' The button shows for every existing record, even when D0260 did not parse.
                btnBAIHEN.Visible = True
            End If
            Panel1.Visible = True

            Me.Cursor = Cursors.Default

            txtNAME.Focus()


        Catch ex As Exception
            ' Any failure restores the cursor and returns to the entry state. The error is
            ' reported under the button handler's name whatever the caller was.
            Me.Cursor = Cursors.Default
            Call GAMEN_CLEAR()

            Call ERROR_MESSAGE(Name, "btnHYOJI_Click", ex.Message)
        End Try

    End Sub

    Private Sub btnINST_ADD_Click(sender As Object, e As EventArgs) Handles btnINST_ADD.Click
        'インストア追加の場合
        Dim W_code As String

        Try
            If txtCODE.Text = "" Then
                'メッセージを表示 
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "商品コードが未入力です。", True)
                txtCODE.Focus()
                Exit Sub
            End If

            If IsNumeric(txtCODE.Text) = False Then
                'メッセージを表示 
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "商品コードは数字で設定してください。", True)
                txtCODE.Focus()
                Exit Sub
            End If
            If CLng(txtCODE.Text) = 0 Then
                'メッセージを表示 
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "商品コードが不正です。", True)
                txtCODE.Focus()
                Exit Sub
            End If
            ' Ten digits is the most that fits after the two-digit prefix in a 13-digit code.
            If txtCODE.Text.Length > 10 Then
                'メッセージを表示 
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "インストア追加ボタンを使用する場合は10桁以下で設定してください。", True)
                txtCODE.Focus()
                Exit Sub
            Else
                '13桁のコードを編集（CD=0で設定）
                W_code = "20" & Strings.Right("0000000000" & txtCODE.Text, 10)
                Dim SUM As String
                SUM = CALC_CHECK_DIGIT(W_code & "0")
                txtCODE.Text = W_code & SUM & ""
                ' The built code is 13 characters long, so the display routine neither pads nor
                ' truncates it and its check digit matches.
                btnHYOJI_Click(sender, e)
            End If


        Catch ex As Exception

            Call ERROR_MESSAGE(Name, "btnINST_ADD_Click", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The detail panel stays filled, but the code becomes editable and the mode label and button
    ''' image switch to new registration; delete and this button are hidden.
    ''' </summary>
    Private Sub btnJAN_HENKO_Click(sender As Object, e As EventArgs) Handles btnJAN_HENKO.Click
        'JANコード変更ボタン押下時

        txtCODE.ReadOnly = False
        txtCODE.Focus()
        txtCODE.SelectAll()
        lblUPDKBN.Text = "新規登録"
        btnUPDATE.Image = btnTSUIKA.Image

        btnDELETE.Visible = False
        btnJAN_HENKO.Visible = False

    End Sub

    Private Sub lvwICHIRAN_Click(sender As Object, e As EventArgs) Handles lvwICHIRAN.Click
        'リストビュークリック

        Try
            If lvwICHIRAN.SelectedItems.Count = 0 Then
                Exit Sub
            End If
            ' The previous highlight is cleared before SELIDX moves to the clicked row.
            If SELIDX <> -1 Then lvwICHIRAN.Items(SELIDX).BackColor = Color.White

            SELIDX = lvwICHIRAN.SelectedItems(0).Index

            lvwICHIRAN.Items(SELIDX).BackColor = Color.LightPink
            ' Relies on list rows matching M_ITEM_TB order. Passing 1 keeps the stored code
            ' unpadded.
            txtCODE.Text = M_ITEM_TB(SELIDX).D0010
            If txtCODE.Text <> "" Then
                Call MEISAI_HYOJI_SYORI(1)
            End If


        Catch ex As Exception

            Call ERROR_MESSAGE(Name, "lvwICHIRAN_KeyPress", ex.Message)
        End Try

    End Sub

    Private Sub txtCODE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCODE.KeyPress
        'エンターキー押下時、コピペ貼り付け対応

        If e.KeyChar = vbCr Then
            e.Handled = True
            btnHYOJI_Click(sender, e) '表示ボタンが押されたと同じ動き
            Exit Sub
        ElseIf e.KeyChar <> Chr(3) Then
            If e.KeyChar <> Chr(22) Then
                If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
                    e.Handled = True
                End If
            End If
        End If

    End Sub

    Private Sub txtNAME_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNAME.KeyPress
        'エンター押下時の動き
        If e.KeyChar = vbCr Then
            e.Handled = True '動作音の回避
            txtKANA.Focus() '次へ
            Exit Sub
        End If

        ' Only typed comma and double-quote are blocked; text pasted with Ctrl+V is not filtered
        ' here.
        If e.KeyChar = "," Or e.KeyChar = """" Then     '入力不可文字
            e.Handled = True
        End If

    End Sub

    Private Sub txtKANA_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtKANA.KeyPress
        'エンター押下時の動き
        If e.KeyChar = vbCr Then
            e.Handled = True '動作音の回避
            txtBAIKA.Focus() '次へ
            Exit Sub
        End If
        If e.KeyChar = "," Or e.KeyChar = """" Then     '入力不可文字
            e.Handled = True
        End If

    End Sub

    Private Sub txtBAIKA_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBAIKA.KeyPress
        'エンター押下時の動き

        If e.KeyChar = vbCr Then
            e.Handled = True '動作音の回避
            ' Enter goes to txtTEIKA only while pnlBAIKA2 is visible, otherwise straight to
            ' txtGENKA.
            If pnlBAIKA2.Visible = True Then
                txtTEIKA.Focus() '次へ
            Else
                txtGENKA.Focus() '次へ
            End If
            Exit Sub
        End If

        ' A minus is allowed at any position, so text such as "1-2" can be typed.
        If e.KeyChar < "0"c Or e.KeyChar > "9"c Then
            If Not e.KeyChar = vbBack Then 'BackSpaceキーは除外
                If Not e.KeyChar = "-" Then '－キーは除外
                    e.Handled = True
                End If
            End If
        End If

    End Sub

    Private Sub txtTEIKA_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTEIKA.KeyPress
        'エンター押下時の動き

        If e.KeyChar = vbCr Then
            e.Handled = True '動作音の回避
            txtGENKA.Focus() '次へ
            Exit Sub
        End If

        ' Only digits and Backspace are accepted, with no minus or decimal point.
        If e.KeyChar < "0"c Or e.KeyChar > "9"c Then
            If Not e.KeyChar = vbBack Then 'BackSpaceキーは除外
                e.Handled = True
            End If
        End If

    End Sub

    Private Sub txtGENKA_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtGENKA.KeyPress

        If e.KeyChar = vbCr Then
            e.Handled = True '動作音の回避
            cmbBUMON.Focus() '次へ
            Exit Sub
        End If

        ' A decimal point is allowed here, matching the two-decimal display used when a record is
        ' loaded.
        If e.KeyChar < "0"c Or e.KeyChar > "9"c Then
            If Not e.KeyChar = vbBack Then
                If Not e.KeyChar = "." Then
                    e.Handled = True
                End If
            End If
        End If

    End Sub

    Private Sub cmbBUMON_GotFocus(sender As Object, e As EventArgs) Handles cmbBUMON.GotFocus

        ' Opening the list on focus means Enter from txtGENKA lands in an already dropped-down
        ' department list.
        cmbBUMON.DroppedDown = True

    End Sub
    Private Sub cmbBUMON_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbBUMON.KeyPress

        If e.KeyChar = vbCr Then
            e.Handled = True '動作音の回避
            cmbBUNRUI.Focus() '次へ
            Exit Sub
        End If

        ' Digits and Backspace are accepted for typing into the department combo; other characters
        ' are blocked.
        If e.KeyChar < "0"c Or e.KeyChar > "9"c Then
            If Not e.KeyChar = vbBack Then
                e.Handled = True
            End If
        End If

    End Sub

End Class
