' Maintains per-facility patient records for accounts receivable. Load fills the facility dropdown
' from M_SSET_TB, and choosing a facility loads DM_KNJA_TB into the list. Typing a code or
' clicking a row runs btnHYOJI_Click, which loads the shared DM_KNJA record and picks an edit
' mode, shown as the text of lblUPDKBN. btnUPDATE_Click checks the input, copies the screen into
' DM_KNJA, writes four balances through M_KZAN_INS, picks an insert or update call from lblUPDKBN
' and lblKARI, and then reloads the list. Moves, removals and CSV import run in a frm01BACKFORM
' dialog set up through shared SYS_ variables. SYS_FORM_NAME is saved at load and restored at
' close.
Imports System.Drawing.Drawing2D

Public Class frm85MNT_売掛患者

    ''' <summary>
    ''' Set to 1 only while Load rebuilds cmbSISETSU, so that cmbSISETSU_SelectedIndexChanged
    ''' returns at once instead of loading patients for an intermediate selection. It is set back to
    ''' 0 afterwards.
    ''' </summary>
    Private START_KBN As Integer = 0

    '------------------------------------------------------------------------------------------
    ' 機能      : フォームロード制御
    '
    ' 返り値    : なし
    '
    ' 機能説明  : フォームロード制御
    '
    ' 備考      :
    '------------------------------------------------------------------------------------------
    Private Sub frm85MNT_患者_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any exception in the load steps goes to ERROR_MESSAGE, and the remaining steps are
        ' skipped. Controls after the failing step keep their designer state.
        Try
            '基本フォーム
            If SYS_BAI_RITSU <> 1.0 Then
                'ボタン画像サイズ調整
                btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
                btnDELETE.Image = Magnify(btnDELETE.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
                btnUPDATE.Image = Magnify(btnUPDATE.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
                btnTSUIKA.Image = Magnify(btnTSUIKA.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
                btnHENKO.Image = Magnify(btnHENKO.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
                btnIDOU.Image = Magnify(btnIDOU.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)

                'リサイズ
                resizeForm(My.Forms.frm00MAIN, Me, Me.Height, Me.Width)
            End If

            'デバッグ出力
            TraceOut("【" & Me.Name & "】開始", 0)

            'システムステータス前の値退避
            SYS_FORM_NAME_SAV2 = SYS_FORM_NAME

            'システムステータスセット
            SYS_FORM_NAME = Me.Name

            'オートシンクONか？
            If M_SYSF_TB(15).PARA1 = "1" Then
                '常に手前に表示する
                Me.TopMost = True
            End If


            ' When M_SYSF_TB(232).PARA4 is "1", pnlKOUFURI is shown. Otherwise it is hidden and
            ' pnlKAKEZAN is moved up to its Top, so no empty gap is left.
            If M_SYSF_TB(232).PARA4 = "1" Then
                pnlKOUFURI.Visible = True
            Else
                pnlKOUFURI.Visible = False
                pnlKAKEZAN.Top = pnlKOUFURI.Top
            End If

            'エラーメッセージクリア
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

            '画面項目クリア
            Call GAMEN_CLEAR()

            ' Clearing the items and setting SelectedIndex can raise SelectedIndexChanged, which
            ' is why the guard flag goes up before the list is touched.
            START_KBN = 1
            '施設プルダウン
            cmbSISETSU.Items.Clear()
            ' Items are added in M_SSET_TB order with none skipped. Because of that,
            ' cmbSISETSU.SelectedIndex is used directly as an index into M_SSET_TB by the
            ' selection, update and move handlers. If M_SSET_GETALL returns False, the dropdown
            ' stays empty.
            If M_SSET_GETALL("", "") = True Then
                For i As Integer = 0 To M_SSET_CNT - 1 Step 1
                    ' Each item is built as the code padded to three digits, then "【個別】" when
                    ' D0120 is "1" or a single space otherwise, then the D0020 name, then a member
                    ' count when KENSU is positive. For example, code 7 with KENSU 12 gives "007",
                    ' a space, the name and "（所属 12人）".
                    Dim sSISETSU As String = M_SSET_TB(i).D0010.ToString("D3")
                    If M_SSET_TB(i).D0120 = "1" Then
                        sSISETSU &= "【個別】"
                    Else
                        sSISETSU &= " "
                    End If
                    sSISETSU &= M_SSET_TB(i).D0020
                    If M_SSET_TB(i).KENSU > 0 Then
                        sSISETSU &= "（所属 " & M_SSET_TB(i).KENSU & "人）"
                    End If
                    cmbSISETSU.Items.Add(sSISETSU)
                Next
            End If
            ' No facility is preselected, so the patient list stays empty until the user picks
            ' one.
            cmbSISETSU.SelectedIndex = -1

            START_KBN = 0

            ' The code entry stays hidden until a facility is chosen.
            ' cmbSISETSU_SelectedIndexChanged makes txtCODE visible after a successful load.
            lblCODE.Text = ""
            txtCODE.Visible = False

            ' GAMEN_CLEAR just made btnHYOJI visible; it is hidden again here until a facility is
            ' selected.
            btnHYOJI.Visible = False

            ' An empty ContextMenu replaces the text box's default edit menu, so right-clicking
            ' the code box offers no cut or paste items.
            txtCODE.ContextMenu = New ContextMenu()

            'TOOLTIP設定
            ToolTip1.SetToolTip(txtNAME, "")

            ' PARA3 is read as eight characters: characters 1–4, 5–6 and 7–8 are joined with
            ' slashes, so YYYYMMDD becomes YYYY/MM/DD for CDate below.
            Dim sSTARTDATE As String
            sSTARTDATE = Mid(M_SYSF_TB(282).PARA3, 1, 4) & "/" & Mid(M_SYSF_TB(282).PARA3, 5, 2) & "/" & Mid(M_SYSF_TB(282).PARA3, 7, 2)

            ' DateDiff with DateInterval.Month counts month boundaries crossed, not full months. A
            ' start in month 1 and today in month 3 gives 2, so the panel is still shown; today in
            ' month 4 gives 3 and hides it. If CDate cannot parse the string, the Catch handles
            ' it.
            If DateDiff(DateInterval.Month, CDate(sSTARTDATE), Now()) > 2 Then
                '運用開始日から２か月たっていれば
                pnlKAKEZAN.Visible = False
            Else
                ' The four closing labels come from M_SYSF_TB(293).PARA1–PARA4. btnHYOJI_Click and
                ' btnUPDATE_Click pass these label texts as keys to M_KZAN_GET and M_KZAN_INS.
                ' They are set only in this branch, but those methods read them whether or not the
                ' panel is visible.
                lblSTARTDATE.Text = "売掛管理で運用開始日(" & sSTARTDATE & ")"
                lblSIME1.Text = M_SYSF_TB(293).PARA1
                lblSIME2.Text = M_SYSF_TB(293).PARA2
                lblSIME3.Text = M_SYSF_TB(293).PARA3
                lblSIME4.Text = M_SYSF_TB(293).PARA4
                pnlKAKEZAN.Visible = True
            End If

        Catch ex As Exception
            'エラー処理
            Call ERROR_MESSAGE(Me.Name, "frm72MNT_BUMON_Load", ex.Message)
        End Try
    End Sub
    '------------------------------------------------------------------------------------------
    ' 機能      : フォームクローズ制御
    '
    ' 返り値    : なし
    '
    ' 機能説明  : フォームクローズ制御
    '
    ' 備考      :
    '------------------------------------------------------------------------------------------
    Private Sub ME_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        'デバッグ出力
        TraceOut("【" & Me.Name & "】終了", 0)

        'システムステータス復元
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2

    End Sub
    '------------------------------------------------------------------------------------------
    ' 機能      : キー押下処理制御
    '
    ' 返り値    : なし
    '
    ' 機能説明  : キー押下処理制御
    '
    ' 備考      :
    '------------------------------------------------------------------------------------------
    Private Sub frm85MNT_患者_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Each key goes to the same handler as its button and is gated on that button's
        ' visibility, so the keyboard cannot run an action the screen currently hides.
        Select Case (e.KeyData)
            Case Keys.Escape
                '入力パネル表示中
                If Panel1.Visible = True Then
                    ' With the edit panel open, Escape cancels the edit; with it closed, Escape
                    ' closes the form. From an open edit, two presses therefore close the form.
                    Call btnCANCEL_Click(sender, e)
                Else
                    Call btnCLOSE_Click(sender, e)
                End If
            Case Keys.F8
                ' F8 runs the facility move only when btnIDOU is shown, which btnHYOJI_Click
                ' allows only in the "変更" mode.
                If btnIDOU.Visible Then
                    Call btnIDOU_Click(sender, e)
                End If
            Case Keys.F9
                ' F9 runs the removal dialog under the same rule, since btnDELETE is shown
                ' together with btnIDOU.
                If btnDELETE.Visible Then
                    Call btnDELETE_Click(sender, e)
                End If
            ' F12 and keypad + run the update only while an edit is open.
            Case Keys.F12, Keys.Add
                If Panel1.Visible Then
                    Call btnUPDATE_Click(sender, e)
                End If
        End Select
    End Sub
    '------------------------------------------------------------------------------------------
    ' 機能      : 画面初期化処理
    '
    ' 返り値    : なし
    '
    ' 機能説明  : 画面を初期状態にする
    '
    ' 備考      :
    '------------------------------------------------------------------------------------------
    Private Sub GAMEN_CLEAR()
        ' Returns the screen to code entry: the code is editable, the show/close/import buttons
        ' are back, and the edit panel is hidden. The facility selection and the list are left as
        ' they are. Load, cancel and each successful move or removal call this.
        txtCODE.ReadOnly = False
        btnHYOJI.Visible = True
        btnCLOSE.Visible = True
        btnCSVIMP.Visible = True
        txtCODE.Text = ""
        lblUPDKBN.Text = ""
        ' btnUPDATE_Click chooses its save path from this label's text, so the text must be
        ' cleared between records.
        lblUPDKBN.Visible = False

        txtNAME.Text = ""
        btnIDOU.Visible = False
        btnDELETE.Visible = False
        ' Hiding Panel1 also switches Escape back to closing the form and stops F12 and keypad +
        ' from saving.
        Panel1.Visible = False

        'エラーメッセージクリア
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

    End Sub
    '------------------------------------------------------------------------------------------
    ' 機能      : 施設プルダウン変更処理
    '
    ' 返り値    : なし
    '
    ' 機能説明  : 選択した施設の患者一覧を表示する
    '
    ' 備考      :
    '------------------------------------------------------------------------------------------
    Private Sub cmbSISETSU_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSISETSU.SelectedIndexChanged
        ' Skips the load while Form Load is filling the dropdown.
        If START_KBN = 1 Then Exit Sub
        ' SelectedIndex is -1 when nothing is chosen; it is used below as an index into M_SSET_TB,
        ' so that value must not reach the lookup.
        If cmbSISETSU.SelectedIndex < 0 Then Exit Sub
        ' Any open edit is closed before the facility's patients are reloaded.
        Panel1.Visible = False

        ' Loads the patients of the selected facility code, passed as a string, for today's date
        ' in yyyy/MM/dd form, into DM_KNJA_TB and DM_KNJA_CNT, which ICHIRAN_HYOUJI reads. When it
        ' returns False the list is not rebuilt and keeps its previous rows.
        If DM_KNJA_GETALL("SSET", CStr(M_SSET_TB(cmbSISETSU.SelectedIndex).D0010), Now.ToString("yyyy/MM/dd"), "") = True Then
            Call ICHIRAN_HYOUJI()
            txtCODE.Text = ""
            lblCODE.Visible = False
            txtCODE.Visible = True
            txtCODE.Focus()
            btnHYOJI.Visible = True
        End If
        ' These lines run whatever the load result. They restore the controls that btnHYOJI_Click
        ' hid, because btnUPDATE_Click and the dialogs also call this handler to refresh the
        ' screen.
        txtCODE.ReadOnly = False
        btnCSVIMP.Visible = True
        btnCLOSE.Visible = True
    End Sub
    '------------------------------------------------------------------------------------------
    ' 機能      : 一覧表示処理
    '
    ' 返り値    : なし
    '
    ' 機能説明  : 一覧を表示する
    '
    ' 備考      :
    '------------------------------------------------------------------------------------------
    Private Sub ICHIRAN_HYOUJI()

        'リストビュー　フルロウセレクト
        lvwICHIRAN.FullRowSelect = True

        '一覧クリア
        lvwICHIRAN.Items.Clear()

        ' Adds one row per DM_KNJA_TB entry, in table order, to a cleared list. Row index
        ' therefore equals table index, which lvwICHIRAN_Click relies on. The columns are a blank,
        ' the code D0010, the name D0030, and a mark.
        For ii As Integer = 0 To DM_KNJA_CNT - 1 Step 1

            Dim sKATURIKUMI As String = ""
            ' The mark is empty when D0300, the bank code shown in txtBANK, is empty. Otherwise it
            ' is "〇" when the D0290 flag behind chkBANK is "1", and "●" for any other value.
            If DM_KNJA_TB(ii).D0300 <> "" Then
                If DM_KNJA_TB(ii).D0290 = "1" Then
                    sKATURIKUMI = "〇"
                Else
                    sKATURIKUMI = "●"
                End If
            End If

            lvwICHIRAN.Items.Add(New ListViewItem(New String() {New String(""), New String(CStr(DM_KNJA_TB(ii).D0010)), New String(DM_KNJA_TB(ii).D0030), New String(sKATURIKUMI)}))

            '削除済みは背景色変更
            If DM_KNJA_TB(ii).D0050 <> "" Then
                ' Items(ii) is the row just added, because the list was cleared first. Rows with a
                ' non-empty D0050 are shaded; btnHYOJI_Click uses the same field to open the
                ' record with its names read-only.
                lvwICHIRAN.Items(ii).BackColor = Color.LightGray
            Else
                lvwICHIRAN.Items(ii).BackColor = Color.White
            End If

        Next

    End Sub
    '------------------------------------------------------------------------------------------
    ' 機能      : 表示ボタン処理
    '
    ' 返り値    : なし
    '
    ' 機能説明  : 入力情報を表示する
    '
    ' 備考      :
    '------------------------------------------------------------------------------------------
    Private Sub btnHYOJI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHYOJI.Click

        ' The checks run in order: facility chosen, code present, numeric, non-zero, then outside
        ' the reserved range. Each failure beeps, shows a message, refocuses the code and exits
        ' before any control changes.
        Try
            'エラーメッセージクリア
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

            'エラーチェック
            '施設チェック
            If cmbSISETSU.SelectedIndex < 0 Then
                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "施設を選んでください。", True)
                txtCODE.Focus()
                Exit Sub
            End If
            If txtCODE.Text = "" Then
                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "患者コードが未入力です。", True)
                txtCODE.Focus()
                Exit Sub
            End If
            ' IsNumeric is checked first so that the CInt conversions below do not throw on text
            ' that is not a number.
            If IsNumeric(txtCODE.Text) = False Then
                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "患者コードが不正です。", True)
                txtCODE.Focus()
                Exit Sub
            End If
            ' Codes that convert to zero, such as "000", are rejected.
            If CInt(txtCODE.Text) = 0 Then
                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "患者コードが不正です。", True)
                txtCODE.Focus()
                Exit Sub
            End If

            ' Both bounds are strict, so codes 999001 through 999999 are refused, while 999000 and
            ' 1000000 pass.
            If CInt(txtCODE.Text) > 999000 And CInt(txtCODE.Text) < 1000000 Then
                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "施設購入は操作できません。", True)
                txtCODE.Focus()
                Exit Sub
            End If

            ' Each exit after this point resets the cursor: the wrong-facility exit, the Catch
            ' block, and the normal end.
            Me.Cursor = Cursors.WaitCursor

            ' While a record is open, the code is locked and the show/close/import buttons are
            ' hidden. btnCANCEL_Click, via GAMEN_CLEAR, or a save followed by the facility reload
            ' brings them back.
            txtCODE.ReadOnly = True
            btnHYOJI.Visible = False
            btnCLOSE.Visible = False
            btnCSVIMP.Visible = False

            ' When DM_KNJA_GET finds no record for the code with "別", the form enters the "新規登録"
            ' mode. Every input is blanked and the separate send address (radADKBN2) is forced,
            ' with radADKBN1 disabled.
            If DM_KNJA_GET(txtCODE.Text, "別") = False Then
                lblUPDKBN.Text = "新規登録"
                lblUPDKBN.Visible = True
                txtNAME.Text = ""
                txtNAME.Visible = True
                txtKANA1.Text = ""
                txtKANA1.Visible = True
                txtKANA2.Text = ""
                txtKANA2.Visible = True

                txtBIKO.Text = ""

                txtKAKEZAN1.Text = ""
                txtKAKEZAN2.Text = ""
                txtKAKEZAN3.Text = ""
                txtKAKEZAN4.Text = ""

                pnlSOUFUSAKI.Visible = True
                radADKBN1.Enabled = False
                radADKBN2.Checked = True

                lblYUBIN.Text = ""
                lblADDR1.Text = ""
                lblADDR2.Text = ""
                lblATENA.Text = ""

                txtYUBIN.Text = ""
                txtADDR1.Text = ""
                txtADDR2.Text = ""
                txtATENA.Text = ""

                chkBANK.Checked = False
                txtBANK.Text = ""
                lblBANKNAME.Text = ""
                txtSITEN.Text = ""
                lblSITENNAME.Text = ""
                txtSYUMOKU.Text = ""
                txtKOUZA.Text = ""
                txtYOKINSYA.Text = ""

                ' pnlKAKEZAN is moved to the send-address panel's Top, as it is in the blank-D0050
                ' branch below.
                pnlKAKEZAN.Top = pnlSOUFUSAKI.Top

                ' The add image is only a visual cue. btnUPDATE_Click picks its path from
                ' lblUPDKBN's text, not from the image.
                btnUPDATE.Image = btnTSUIKA.Image
                btnUPDATE.Visible = True
                btnIDOU.Visible = False
                btnDELETE.Visible = False
                lblKARI.Visible = False
                btnRESCOPY.Visible = False
            Else
                ' A record was found. D0120 = 0 gives "【新規登録】". D0270 equal to "2999/12/31" marks
                ' an active record, which opens as "変更" if its facility matches. Any other D0270
                ' gives "◆新規登録◆".
                If DM_KNJA.D0120 = 0 Then
                    lblUPDKBN.Text = "【新規登録】"
                    lblUPDKBN.Visible = True
                    btnUPDATE.Image = btnTSUIKA.Image
                    btnUPDATE.Visible = True
                    btnIDOU.Visible = False
                    btnDELETE.Visible = False
                Else
                    If DM_KNJA.D0270 = "2999/12/31" Then
                        '稼働中
                        If DM_KNJA.D0120 <> M_SSET_TB(cmbSISETSU.SelectedIndex).D0010 Then
                            ' The error shows the other facility as three digits; D0120 = 12
                            ' appears as "012".
                            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "この患者コードは別の施設に割り付いています（" & DM_KNJA.D0120.ToString("D3") & "）", True)
                            Me.Cursor = Cursors.Default
                            txtCODE.Focus()
                            Exit Sub
                        End If
                        lblUPDKBN.Text = "変更"
                        lblUPDKBN.Visible = True
                        btnUPDATE.Image = btnHENKO.Image
                        btnUPDATE.Visible = True
                        ' The move and removal buttons are placed at fixed Left positions 160 and
                        ' 290 and shown only in the "変更" mode.
                        btnIDOU.Left = 160
                        btnIDOU.Visible = True
                        btnDELETE.Left = 290
                        btnDELETE.Visible = True
                        lblKARI.Visible = True
                    Else
                        '履歴あり
                        lblUPDKBN.Text = "◆新規登録◆"
                        lblUPDKBN.Visible = True
                        lblKARI.Visible = True
                        btnUPDATE.Image = btnTSUIKA.Image
                        btnUPDATE.Visible = True
                        btnIDOU.Visible = False
                        btnDELETE.Visible = False
                    End If
                End If

                ' When D0050 is blank, the names are editable in text boxes. When D0050 is set,
                ' they appear only as labels and focus goes to the bank fields instead.
                If Trim(DM_KNJA.D0050) = "" Then
                    SPKBEEP(4)
                    Me.Cursor = Cursors.Default

                    txtNAME.Text = DM_KNJA.D0030
                    txtNAME.Visible = True
                    txtKANA1.Visible = True
                    txtKANA1.Text = DM_KNJA.D0020
                    lblKANA1.Text = DM_KNJA.D0020
                    txtKANA2.Visible = True
                    txtKANA2.Text = DM_KNJA.D0021
                    lblKANA2.Text = DM_KNJA.D0021

                    txtBIKO.Text = DM_KNJA.D0350

                    ' Balances are read by patient code and each closing label. The "#" format
                    ' turns a zero balance into an empty string, so zero shows as a blank box.
                    txtKAKEZAN1.Text = M_KZAN_GET(CInt(txtCODE.Text), lblSIME1.Text).ToString("#")
                    txtKAKEZAN2.Text = M_KZAN_GET(CInt(txtCODE.Text), lblSIME2.Text).ToString("#")
                    txtKAKEZAN3.Text = M_KZAN_GET(CInt(txtCODE.Text), lblSIME3.Text).ToString("#")
                    txtKAKEZAN4.Text = M_KZAN_GET(CInt(txtCODE.Text), lblSIME4.Text).ToString("#")

                    pnlKAKEZAN.Top = pnlSOUFUSAKI.Top

                    pnlSOUFUSAKI.Visible = True
                    ' With the names editable, the send address is forced to the separate option
                    ' and radADKBN1 is disabled; the address labels are blanked below.
                    radADKBN1.Enabled = False
                    radADKBN2.Checked = True

                    lblYUBIN.Text = ""
                    lblADDR1.Text = ""
                    lblADDR2.Text = ""
                    lblATENA.Text = ""

                    txtYUBIN.Text = DM_KNJA.D0180
                    txtADDR1.Text = DM_KNJA.D0190
                    txtADDR2.Text = DM_KNJA.D0200
                    txtATENA.Text = DM_KNJA.D0210

                    ' When D0290 is "1", chkBANK is checked, and its CheckedChanged handler
                    ' updates the box's caption.
                    If DM_KNJA.D0290 = "1" Then
                        chkBANK.Checked = True
                    Else
                        chkBANK.Checked = False
                    End If
                    txtBANK.Text = DM_KNJA.D0300
                    txtSITEN.Text = DM_KNJA.D0310
                    txtSYUMOKU.Text = DM_KNJA.D0320
                    txtKOUZA.Text = DM_KNJA.D0330
                    txtYOKINSYA.Text = DM_KNJA.D0340

                Else
                    ' The text boxes are hidden but still filled, because btnUPDATE_Click checks
                    ' and saves txtNAME, txtKANA1 and txtKANA2 whichever branch was taken.
                    txtNAME.Visible = False
                    txtNAME.Text = DM_KNJA.D0030
                    lblNAME.Text = DM_KNJA.D0030
                    txtKANA1.Visible = False
                    txtKANA1.Text = DM_KNJA.D0020
                    lblKANA1.Text = DM_KNJA.D0020
                    txtKANA2.Visible = False
                    txtKANA2.Text = DM_KNJA.D0021
                    lblKANA2.Text = DM_KNJA.D0021

                    txtBIKO.Text = DM_KNJA.D0350

                    txtKAKEZAN1.Text = M_KZAN_GET(CInt(txtCODE.Text), lblSIME1.Text).ToString("#")
                    txtKAKEZAN2.Text = M_KZAN_GET(CInt(txtCODE.Text), lblSIME2.Text).ToString("#")
                    txtKAKEZAN3.Text = M_KZAN_GET(CInt(txtCODE.Text), lblSIME3.Text).ToString("#")
                    txtKAKEZAN4.Text = M_KZAN_GET(CInt(txtCODE.Text), lblSIME4.Text).ToString("#")

                    pnlSOUFUSAKI.Visible = True
                    ' radADKBN1 is enabled here, and D0170 = "1" selects the separate address.
                    ' This matches how btnUPDATE_Click writes D0170 back.
                    radADKBN1.Enabled = True
                    If DM_KNJA.D0170 = "1" Then
                        radADKBN2.Checked = True
                    Else
                        radADKBN1.Checked = True
                    End If

                    ' The labels hold the registered postcode, address and name from D0070, D0080
                    ' and D0030. btnRESCOPY_Click copies them into the send-address boxes;
                    ' lblADDR2 is always empty.
                    lblYUBIN.Text = DM_KNJA.D0070
                    lblADDR1.Text = DM_KNJA.D0080
                    lblADDR2.Text = ""
                    lblATENA.Text = DM_KNJA.D0030

                    txtYUBIN.Text = DM_KNJA.D0180
                    txtADDR1.Text = DM_KNJA.D0190
                    txtADDR2.Text = DM_KNJA.D0200
                    txtATENA.Text = DM_KNJA.D0210

                    If DM_KNJA.D0290 = "1" Then
                        chkBANK.Checked = True
                    Else
                        chkBANK.Checked = False
                    End If
                    txtBANK.Text = DM_KNJA.D0300
                    txtSITEN.Text = DM_KNJA.D0310
                    txtSYUMOKU.Text = DM_KNJA.D0320
                    txtKOUZA.Text = DM_KNJA.D0330
                    txtYOKINSYA.Text = DM_KNJA.D0340

                    lblBANKNAME.Text = ""
                    lblSITENNAME.Text = ""

                    ' The bank name is looked up only when D0300 is numeric. The branch lookup
                    ' also needs a numeric D0310 and uses the bank code together with the branch
                    ' code as its key. A failed lookup leaves the name blank.
                    If IsNumeric(DM_KNJA.D0300) = True Then
                        M_BANK.D0010 = CInt(DM_KNJA.D0300)
                        If M_BANK_GET() = True Then
                            lblBANKNAME.Text = M_BANK.D0030
                        Else
                            lblBANKNAME.Text = ""
                        End If

                        If IsNumeric(DM_KNJA.D0310) = True Then
                            M_BSTN.D0010 = CInt(DM_KNJA.D0300)
                            M_BSTN.D0020 = CInt(DM_KNJA.D0310)
                            If M_BSTN_GET() = True Then
                                lblSITENNAME.Text = M_BSTN.D0040
                            Else
                                lblSITENNAME.Text = ""
                            End If
                        End If

                    End If
                    ' This hides lblKARI for records with D0050 set, so btnUPDATE_Click passes
                    ' False as DM_KNJA_UPD's first argument for them.
                    lblKARI.Visible = False

                End If
            End If

            ' The panel is shown only after every field is filled. Any earlier exit leaves it
            ' hidden, which keeps F12 from saving.
            Panel1.Visible = True

            Me.Cursor = Cursors.Default

            ' In the read-only branch the name box is hidden, so focus starts at the bank code.
            If txtNAME.Visible = True Then
                txtNAME.Focus()
            Else
                txtBANK.Focus()
            End If

        Catch ex As Exception
            'エラー処理
            Me.Cursor = Cursors.Default
            ' The cursor is reset before the error is reported, so a failure does not leave the
            ' wait cursor on.
            Call ERROR_MESSAGE(Me.Name, "btnHYOJI_Click", ex.Message)
        End Try

    End Sub
    '------------------------------------------------------------------------------------------
    ' 機能      : 一覧リストクリック処理
    '
    ' 返り値    : なし
    '
    ' 機能説明  : 一覧リスト
    '
    ' 備考      :
    '------------------------------------------------------------------------------------------
    Private Sub lvwICHIRAN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwICHIRAN.Click
        Try
            ' A click on empty space selects nothing, and the handler returns.
            If lvwICHIRAN.SelectedItems.Count = 0 Then Exit Sub

            Dim iIDX As Integer = 0
            ' The row index is used directly as an index into DM_KNJA_TB, which holds only while
            ' the list shows exactly the rows ICHIRAN_HYOUJI added.
            iIDX = lvwICHIRAN.SelectedItems(0).Index
            txtCODE.Text = CStr(DM_KNJA_TB(iIDX).D0010)

            If txtCODE.Text <> "" Then
                ' Runs the same checks and loading as typing the code and pressing the show
                ' button.
                Call btnHYOJI_Click(sender, e)
            End If
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "lvwICHIRAN_KeyPress", ex.Message)
        End Try

    End Sub

    'コードテキスト 数字制限
    Private Sub txtCODE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCODE.KeyPress
        ' Enter runs the show button. Any other character outside 0–9 except backspace is dropped.
        If e.KeyChar = Microsoft.VisualBasic.Chr(Keys.Enter) Then
            e.Handled = True
            Call btnHYOJI_Click(sender, e)
        ElseIf ((e.KeyChar < "0"c) Or (e.KeyChar > "9"c)) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus from the name to the kana fields and then to the update button. Commas and
    ''' double quotes (Chr(34)) are dropped from the typed names.
    ''' </summary>
    Private Sub txtNAME_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNAME.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.Chr(Keys.Enter) Then
            e.Handled = True
            txtKANA1.Focus()
            Exit Sub
        End If
        If e.KeyChar = "," Or e.KeyChar = Chr(34) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same rule as txtNAME: Enter moves on to the given-name kana, and commas and double quotes
    ''' are refused.
    ''' </summary>
    Private Sub txtKANA1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKANA1.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.Chr(Keys.Enter) Then
            e.Handled = True
            txtKANA2.Focus()
            Exit Sub
        End If
        If e.KeyChar = "," Or e.KeyChar = Chr(34) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter from the last name field moves focus to the update button.
    ''' </summary>
    Private Sub txtKANA2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKANA2.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.Chr(Keys.Enter) Then
            e.Handled = True
            btnUPDATE.Focus()
            Exit Sub
        End If
        If e.KeyChar = "," Or e.KeyChar = Chr(34) Then
            e.Handled = True
        End If
    End Sub

    '------------------------------------------------------------------------------------------
    ' 機能      : 変更処理
    '
    ' 返り値    : なし
    '
    ' 機能説明  : 画面のデータをテーブルに登録する
    '
    ' 備考      :
    '------------------------------------------------------------------------------------------
    Private Sub btnUPDATE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUPDATE.Click
        'エラーメッセージクリア
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        '患者名
        If Trim(txtNAME.Text) = "" Then
            ' Names and kana must be non-blank after Trim. Each failure beeps and exits before
            ' DM_KNJA is changed.
            SPKBEEP(4)
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "患者名が未入力です。", True)
            Exit Sub
        End If

        'カナ名
        If Trim(txtKANA1.Text) = "" Then
            SPKBEEP(4)
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "カナ名（姓）が未入力です。", True)
            Exit Sub
        End If
        If Trim(txtKANA2.Text) = "" Then
            SPKBEEP(4)
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "カナ名（名）が未入力です。", True)
            Exit Sub
        End If

        ' Each balance is optional; an empty box passes, and only non-numeric text is rejected.
        If txtKAKEZAN1.Text <> "" Then
            If IsNumeric(txtKAKEZAN1.Text) = False Then
                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "売掛残１が不正です。", True)
                Exit Sub
            End If
        End If
        If txtKAKEZAN2.Text <> "" Then
            If IsNumeric(txtKAKEZAN2.Text) = False Then
                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "売掛残２が不正です。", True)
                Exit Sub
            End If
        End If
        If txtKAKEZAN3.Text <> "" Then
            If IsNumeric(txtKAKEZAN3.Text) = False Then
                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "売掛残３が不正です。", True)
                Exit Sub
            End If
        End If
        If txtKAKEZAN4.Text <> "" Then
            If IsNumeric(txtKAKEZAN4.Text) = False Then
                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "売掛残４が不正です。", True)
                Exit Sub
            End If
        End If

        ' Only the fields assigned below are overwritten. Every other field of the shared DM_KNJA
        ' record keeps the value btnHYOJI_Click loaded, such as D0050 or D0070.
        DM_KNJA.D0010 = CInt(txtCODE.Text)
        DM_KNJA.D0020 = txtKANA1.Text
        DM_KNJA.D0021 = txtKANA2.Text
        DM_KNJA.D0030 = txtNAME.Text
        DM_KNJA.D0350 = txtBIKO.Text
        ' The record is assigned to the facility selected in the dropdown.
        DM_KNJA.D0120 = M_SSET_TB(cmbSISETSU.SelectedIndex).D0010


        ' All four balances are written before the patient save and whatever its outcome. Each
        ' call passes the closing label as key and the raw box text, which may be empty.
        Call M_KZAN_INS(CInt(txtCODE.Text), lblSIME1.Text, txtKAKEZAN1.Text)
        Call M_KZAN_INS(CInt(txtCODE.Text), lblSIME2.Text, txtKAKEZAN2.Text)
        Call M_KZAN_INS(CInt(txtCODE.Text), lblSIME3.Text, txtKAKEZAN3.Text)
        Call M_KZAN_INS(CInt(txtCODE.Text), lblSIME4.Text, txtKAKEZAN4.Text)

        ' The separate address option writes D0170 = "1" with the four address fields. Otherwise
        ' D0170 = "0" and the fields are saved empty, even if the hidden boxes still hold text.
        If radADKBN2.Checked = True Then
            DM_KNJA.D0170 = "1"
            DM_KNJA.D0180 = txtYUBIN.Text
            DM_KNJA.D0190 = txtADDR1.Text
            DM_KNJA.D0200 = txtADDR2.Text
            DM_KNJA.D0210 = txtATENA.Text
        Else
            DM_KNJA.D0170 = "0"
            DM_KNJA.D0180 = ""
            DM_KNJA.D0190 = ""
            DM_KNJA.D0200 = ""
            DM_KNJA.D0210 = ""

        End If
        DM_KNJA.D0220 = "0"
        DM_KNJA.D0230 = "0"
        ' "2999/12/31" is the same value btnHYOJI_Click treats as active. A saved record whose
        ' D0120 matches the facility therefore opens as "変更" next time.
        DM_KNJA.D0270 = "2999/12/31"

        ' Saves the chkBANK state as "1" or "0"; ICHIRAN_HYOUJI reads this same field to pick "〇"
        ' or "●".
        If chkBANK.Checked = True Then
            DM_KNJA.D0290 = "1"
        Else
            DM_KNJA.D0290 = "0"
        End If
        DM_KNJA.D0300 = txtBANK.Text
        DM_KNJA.D0310 = txtSITEN.Text
        DM_KNJA.D0320 = txtSYUMOKU.Text
        DM_KNJA.D0330 = txtKOUZA.Text
        DM_KNJA.D0340 = txtYOKINSYA.Text

        '新規
        If lblUPDKBN.Text = "新規登録" Then
            ' Only a failed insert exits here; a failed update shows its message and still reaches
            ' the reload below.
            If DM_KNJA_INS() = False Then
                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "独自登録患者の登録に失敗しました。", True)
                Exit Sub
            End If
        Else
            If lblUPDKBN.Text = "【新規登録】" Then
                If DM_KNJA_UPD(False, "NEW") = False Then
                    SPKBEEP(4)
                    DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "患者の所属施設の設定に失敗しました。", True)
                End If
            Else
                Dim sSTR As String = ""
                If lblUPDKBN.Text = "◆新規登録◆" Then
                    sSTR = "NEW"
                End If

                If lblKARI.Visible = True Then
                    If DM_KNJA_UPD(True, sSTR) = False Then
                        SPKBEEP(4)
                        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "独自登録患者の変更に失敗しました。", True)
                    End If

                Else
                    If DM_KNJA_UPD(False, sSTR) = False Then
                        SPKBEEP(4)
                        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "患者の所属施設の設定に失敗しました。", True)
                    End If
                End If

            End If
        End If

        ' Reuses the facility handler to refresh the list; it hides Panel1 and, when the load
        ' succeeds, clears the code.
        Call cmbSISETSU_SelectedIndexChanged(sender, e)
        btnCLOSE.Visible = True
        btnCSVIMP.Visible = True

    End Sub
    '------------------------------------------------------------------------------------------
    ' 機能      : 異動ボタン処理
    '
    ' 返り値    : なし
    '
    ' 機能説明  : 異動処理を行う
    '
    ' 備考      :
    '------------------------------------------------------------------------------------------
    Private Sub btnIDOU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIDOU.Click

        ' The target facility is reset to 0, and the current facility code is stored in shared
        ' variables for the dialog to read.
        frm85MNT_患者_移動先施設 = 0
        frm85MNT_患者_現在施設 = M_SSET_TB(cmbSISETSU.SelectedIndex).D0010


        ' SYS_KAKE_RET is cleared first, so only an "OK" written during this dialog counts as
        ' success.
        SYS_KAKE_RET = ""
        SYS_KAKE_MODE = "施設移動"
        SYS_BLACKBACK_FORM = "frm85MNT_患者_移動"

        ' ShowDialog blocks until the dialog closes; the form named in SYS_BLACKBACK_FORM runs in
        ' the mode held in SYS_KAKE_MODE.
        Dim frm As New frm01BACKFORM
        frm.ShowDialog()

        'システムステータスセット
        SYS_FORM_NAME = Me.Name

        ' On "OK" the screen returns to code entry and the list is reloaded. Any other result
        ' leaves the open record on screen as it was.
        If SYS_KAKE_RET = "OK" Then
            GAMEN_CLEAR()
            txtCODE.Focus()

            '再表示
            Call cmbSISETSU_SelectedIndexChanged(sender, e)

        Else
            'キャンセル時
        End If

    End Sub
    '------------------------------------------------------------------------------------------
    ' 機能      : 削除ボタン処理
    '
    ' 返り値    : なし
    '
    ' 機能説明  : 削除処理を行う
    '
    ' 備考      :
    '------------------------------------------------------------------------------------------
    Private Sub btnDELETE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDELETE.Click

        ' Opens the same dialog form as the move, with only the mode changed to "施設退所".
        ' SYS_KAKE_RET is cleared first, as in btnIDOU_Click.
        SYS_KAKE_RET = ""
        SYS_KAKE_MODE = "施設退所"
        SYS_BLACKBACK_FORM = "frm85MNT_患者_移動"

        ' Blocks until the removal dialog closes.
        Dim frm As New frm01BACKFORM
        frm.ShowDialog()

        'システムステータスセット
        SYS_FORM_NAME = Me.Name

        ' As with the move, only "OK" clears the screen and reloads the facility's list.
        If SYS_KAKE_RET = "OK" Then
            GAMEN_CLEAR()
            txtCODE.Focus()
            '再表示
            Call cmbSISETSU_SelectedIndexChanged(sender, e)
        Else
            'キャンセル時
        End If

    End Sub
    '------------------------------------------------------------------------------------------
    ' 機能      : キャンセルボタン処理
    '
    ' 返り値    : なし
    '
    ' 機能説明  : キャンセル
    '
    ' 備考      :
    '------------------------------------------------------------------------------------------
    Private Sub btnCANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCANCEL.Click
        ' Drops the open record without saving and returns focus to code entry.
        Call GAMEN_CLEAR()
        txtCODE.Focus()
    End Sub

    '------------------------------------------------------------------------------------------
    ' 機能      : クローズボタン処理
    '
    ' 返り値    : なし
    '
    ' 機能説明  : クローズ
    '
    ' 備考      :
    '------------------------------------------------------------------------------------------
    Private Sub btnCLOSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCLOSE.Click
        ' Closing raises FormClosing, which restores SYS_FORM_NAME to the value saved at load.
        Me.Close()
    End Sub
    '------------------------------------------------------------------------------------------
    ' 機能      : CSVインポート処理制御
    '
    ' 返り値    : なし
    '
    ' 機能説明  : 施設患者をCSVから取り込む
    '
    ' 備考      :
    '------------------------------------------------------------------------------------------
    Private Sub btnCSVIMP_Click(sender As Object, e As EventArgs) Handles btnCSVIMP.Click
        ' The import settings are handed to the dialog through shared SYS_IMP_ variables. They
        ' must all be set before ShowDialog.
        Try
            SYS_IMP_TITLE = "施設患者インポート"
            SYS_IMP_SYSFKEY = 204

            ' ReDim with an upper bound of 8 creates indexes 0 to 8. Only 0 to 7 are filled below,
            ' so index 8 keeps its default value.
            SYS_IMP_KOMOKU_CNT = 8
            ReDim SYS_IMP_HABA(SYS_IMP_KOMOKU_CNT)
            ReDim SYS_IMP_KOMOKU(SYS_IMP_KOMOKU_CNT)

            SYS_IMP_HABA(0) = 0
            SYS_IMP_KOMOKU(0) = "施設コード"
            SYS_IMP_HABA(1) = 0
            SYS_IMP_KOMOKU(1) = "患者コード"
            SYS_IMP_HABA(2) = 0
            SYS_IMP_KOMOKU(2) = "患者カナ名"
            SYS_IMP_HABA(3) = 0
            SYS_IMP_KOMOKU(3) = "患者漢字名"
            SYS_IMP_HABA(4) = 0
            SYS_IMP_KOMOKU(4) = "郵便番号"
            SYS_IMP_HABA(5) = 0
            SYS_IMP_KOMOKU(5) = "住所１"
            SYS_IMP_HABA(6) = 0
            SYS_IMP_KOMOKU(6) = "住所２"
            SYS_IMP_HABA(7) = 0
            SYS_IMP_KOMOKU(7) = "宛名"

            ' The list is not reloaded after the import; imported rows appear only after the next
            ' facility selection.
            SYS_BLACKBACK_FORM = "frm94IMPORT"
            Dim frm As New frm01BACKFORM
            frm.ShowDialog()

        Catch ex As Exception
            'エラー処理
            Call ERROR_MESSAGE(Me.Name, "btnIMPORT_Click", ex.Message)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------
    ' 機能      : ラジオボタン変更処理制御
    '
    ' 返り値    : なし
    '
    ' 機能説明  : 変更処理
    '
    ' 備考      :
    '------------------------------------------------------------------------------------------
    Private Sub radADKBN1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radADKBN1.CheckedChanged
        ' Hides the send-address inputs and the copy button. The values stay in the boxes, and
        ' btnUPDATE_Click saves them empty while this option is selected.
        If radADKBN1.Checked = True Then
            txtYUBIN.Visible = False
            txtADDR1.Visible = False
            txtADDR2.Visible = False
            txtATENA.Visible = False
            btnRESCOPY.Visible = False

        End If
    End Sub

    '------------------------------------------------------------------------------------------
    ' 機能      : ラジオボタン変更処理制御
    '
    ' 返り値    : なし
    '
    ' 機能説明  : 変更処理
    '
    ' 備考      :
    '------------------------------------------------------------------------------------------
    Private Sub radADKBN2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radADKBN2.CheckedChanged
        ' Shows the send-address inputs and the copy button again for the separate-address option.
        If radADKBN2.Checked = True Then
            txtYUBIN.Visible = True
            txtADDR1.Visible = True
            txtADDR2.Visible = True
            txtATENA.Visible = True
            btnRESCOPY.Visible = True
        End If
    End Sub


    Private Sub chkBANK_CheckedChanged(sender As Object, e As EventArgs) Handles chkBANK.CheckedChanged
        ' The caption follows the check state, including when btnHYOJI_Click sets Checked in code.
        If chkBANK.Checked = True Then
            chkBANK.Text = "する"
        Else
            chkBANK.Text = "しない"
        End If

    End Sub

    ''' <summary>
    ''' On Enter with a code present, the bank name is cleared and then looked up, so a failed
    ''' lookup leaves it blank. Focus moves on either way. Any other character except digits and
    ''' backspace is dropped.
    ''' </summary>
    Private Sub txtBANK_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBANK.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.Chr(Keys.Enter) Then
            e.Handled = True
            If txtBANK.Text <> "" Then
                lblBANKNAME.Text = ""
                M_BANK.D0010 = CInt(txtBANK.Text)
                If M_BANK_GET() = True Then
                    lblBANKNAME.Text = M_BANK.D0030
                End If
            End If
            txtSITEN.Focus()
        ElseIf ((e.KeyChar < "0"c) Or (e.KeyChar > "9"c)) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtBANKNAME_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = Microsoft.VisualBasic.Chr(Keys.Enter) Then
            e.Handled = True
            txtSITEN.Focus()
        End If

    End Sub

    ''' <summary>
    ''' The branch name is looked up only when both the bank code and the branch code are present,
    ''' using both as the key.
    ''' </summary>
    Private Sub txtSITEN_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSITEN.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.Chr(Keys.Enter) Then
            e.Handled = True
            If txtBANK.Text <> "" Then
                If txtSITEN.Text <> "" Then
                    lblSITENNAME.Text = ""
                    M_BSTN.D0010 = CInt(txtBANK.Text)
                    M_BSTN.D0020 = CInt(txtSITEN.Text)
                    If M_BSTN_GET() = True Then
                        lblSITENNAME.Text = M_BSTN.D0040
                    End If
                End If
            End If
            txtSYUMOKU.Focus()
        ElseIf ((e.KeyChar < "0"c) Or (e.KeyChar > "9"c)) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtSITENNAME_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = Microsoft.VisualBasic.Chr(Keys.Enter) Then
            e.Handled = True
            txtSYUMOKU.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Only "1", "2" and backspace are accepted, plus Enter, which moves to the account number.
    ''' </summary>
    Private Sub txtSYUMOKU_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSYUMOKU.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.Chr(Keys.Enter) Then
            e.Handled = True
            txtKOUZA.Focus()
        ElseIf e.KeyChar <> "1"c And e.KeyChar <> "2"c And e.KeyChar <> vbBack Then
            e.Handled = True
        End If


    End Sub

    ''' <summary>
    ''' Only digits and backspace are accepted; Enter moves on to the holder name.
    ''' </summary>
    Private Sub txtKOUZA_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtKOUZA.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.Chr(Keys.Enter) Then
            e.Handled = True
            txtYOKINSYA.Focus()
        ElseIf ((e.KeyChar < "0"c) Or (e.KeyChar > "9"c)) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The holder name has no character filter; Enter only moves focus to the update button.
    ''' </summary>
    Private Sub txtYOKINSYA_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtYOKINSYA.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.Chr(Keys.Enter) Then
            e.Handled = True
            btnUPDATE.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Copies the registered-address labels into the send-address boxes. Only the read-only-name
    ''' branch of btnHYOJI_Click fills these labels; the other branches clear them, so the copy
    ''' gives empty boxes.
    ''' </summary>
    Private Sub btnRESCOPY_Click(sender As Object, e As EventArgs) Handles btnRESCOPY.Click
        txtYUBIN.Text = lblYUBIN.Text
        txtADDR1.Text = lblADDR1.Text
        txtADDR2.Text = lblADDR2.Text
        txtATENA.Text = lblATENA.Text
    End Sub

    ''' <summary>
    ''' Opens help with the screen title and the "H10_10" topic key.
    ''' </summary>
    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        Call HELP_GAMEN(lblTITLE.Text, "H10_10")
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub txtBANK_TextChanged(sender As Object, e As EventArgs) Handles txtBANK.TextChanged

    End Sub
End Class
