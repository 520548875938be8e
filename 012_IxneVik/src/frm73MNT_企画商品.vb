''' <summary>
''' Maintains the list of items (single products or bundles) attached to a chosen campaign, each
''' with a sale price and a sale period that must fall inside the campaign's dates. Load fills the
''' campaign combo, and choosing a campaign loads its rows into lvwICHIRAN. Entering a kind and
''' code, or clicking a row, looks the item up and opens the detail panel in add or change mode.
''' btnUPDATE or btnDELETE then writes the row, reloads the list and returns to key entry. START_KBN
''' mutes change handlers during setup, SELIDX tracks the highlighted row, and the shared records
''' M_KIK1 and M_KIK2 carry the current campaign and item between handlers.
''' </summary>
Public Class frm73MNT_企画商品
    ''' <summary>
    ''' Set to 1 while Load fills controls so that cmbKIKAKU_SelectedIndexChanged and
    ''' txtKUBUN_TextChanged return early, and set back to 0 once setup is done.
    ''' </summary>
    Dim START_KBN As Integer = 0
    Dim strKIKAKU As String
    ''' <summary>
    ''' Index of the list row painted pink, or -1 when none is. It is also used directly as an index
    ''' into M_KIK2_TB, which works because ICHIRAN_HYOUJI adds rows in table order.
    ''' </summary>
    Dim SELIDX As Integer
    Private Sub frm73MNT_企画商品_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            '▼ 定型処理

            '自動拡大
            If SYS_BAI_RITSU <> 1.0# Then
                ' Images and form size are scaled only when the system ratio differs from 1.0.
                ' btnTSUIKA and btnHENKO are scaled too because btnHYOJI_Click copies their images
                ' onto btnUPDATE to show add or change mode.
                btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                btnDELETE.Image = Magnify(btnDELETE.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                btnUPDATE.Image = Magnify(btnUPDATE.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                btnTSUIKA.Image = Magnify(btnTSUIKA.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                btnHENKO.Image = Magnify(btnHENKO.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
            End If

            '起動ログ出力
            TraceOut("【" & Me.Name & "】開始", 0)
            ' Keeps the previous active form name so ME_FormClosing can restore it. SYS_FORM_NAME
            ' points at this form while it is open.
            SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
            SYS_FORM_NAME = Me.Name

            START_KBN = 1

            '最前面表示Yes/Noを設定
            If M_SYSF_TB(15).PARA1 = "1" Then Me.TopMost = True

            'ステータスバー初期化
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

            START_KBN = 1

            ' No row is highlighted yet, so btnCANCEL_Click and lvwICHIRAN_Click will not try to
            ' repaint one.
            SELIDX = -1

            '画面初期化
            GAMEN_CLEAR()

            'コンボボックスにキーを設定する
            cmbKIKAKU.Items.Clear()

            ' The combo items are added in the same order as the rows of M_KIK1_TB, so
            ' cmbKIKAKU.SelectedIndex can later index M_KIK1_TB directly.
            If M_KIK1_GETALL("2") = True Then
                For I = 0 To M_KIK1_CNT - 1

                    Dim STR As String = ""
                    '企画期間
                    STR = Mid(M_KIK1_TB(I).D0030, 1, 4) & "/" & Mid(M_KIK1_TB(I).D0030, 5, 2) & "/" & Mid(M_KIK1_TB(I).D0030, 7, 2) & "～"
                    ' Each date field is split into its first four, next two and last two
                    ' characters with slashes between, and start and end are joined by ～.
                    STR = STR & Mid(M_KIK1_TB(I).D0040, 1, 4) & "/" & Mid(M_KIK1_TB(I).D0040, 5, 2) & "/" & Mid(M_KIK1_TB(I).D0040, 7, 2)

                    '企画コード
                    STR = STR & "【 " & Microsoft.VisualBasic.Left(M_KIK1_TB(I).D0010 & Space(10), 10) & " 】"

                    ' The code is padded with spaces and cut to exactly 10 characters so names
                    ' start at the same place. For example, A1 becomes A1 followed by eight spaces
                    ' inside the brackets.
                    STR = STR & M_KIK1_TB(I).D0020

                    'コンボボックスにプラスする
                    cmbKIKAKU.Items.Add(STR)

                Next

            End If

            txtKUBUN.Text = ""
            txtCODE.Text = ""

            ' Handlers are re-enabled here. Clearing and adding combo items selects nothing, so no
            ' campaign is loaded until the user picks one.
            START_KBN = 0

            ' Assigning an empty ContextMenu replaces the text box's default right-click edit
            ' menu.
            txtCODE.ContextMenu = New ContextMenu

            START_KBN = 0
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "frm72MNT_BUMON_Load", ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Restores the form name saved in Load.
    ''' </summary>
    Private Sub ME_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        TraceOut("【" & Me.Name & "】終了", 0)
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub
    ''' <summary>
    ''' Escape cancels the detail panel if it is open and otherwise closes the form. F9 deletes only
    ''' when btnDELETE is shown. F12 or numpad + saves only while the detail panel is open.
    ''' </summary>
    Private Sub frm85MNT_患者_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyData
            Case Keys.Escape
                If pnlSYOHIN_MEISAI.Visible = True Then
                    btnCANCEL_Click(sender, e)
                Else
                    btnCLOSE_Click(sender, e)
                End If
            Case Keys.F9
                If btnDELETE.Visible = True Then
                    btnDELETE_Click(sender, e)
                End If
            Case Keys.F12, Keys.Add
                If pnlSYOHIN_MEISAI.Visible = True Then
                    btnUPDATE_Click(sender, e)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Returns the screen to key entry: unlocks the key boxes, hides the detail panel and the
    ''' delete button, and blanks lblUPDKBN, which btnUPDATE_Click reads to choose insert or update.
    ''' txtKUBUN keeps its text so the next code is entered under the same kind.
    ''' </summary>
    Private Sub GAMEN_CLEAR()

        txtKUBUN.ReadOnly = False
        txtCODE.ReadOnly = False
        btnHYOJI.Visible = True
        btnCLOSE.Visible = True

        txtCODE.Text = ""
        lblUPDKBN.Text = ""
        lblUPDKBN.Visible = False
        btnDELETE.Visible = False

        pnlSYOHIN_MEISAI.Visible = False

        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

    End Sub

    Private Sub cmbKIKAKU_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbKIKAKU.SelectedIndexChanged

        ' Ignored while Load is still filling the combo.
        If START_KBN = 1 Then Exit Sub

        If cmbKIKAKU.SelectedIndex >= 0 Then

            '企画マスタテーブルにセットする
            M_KIK1 = M_KIK1_TB(cmbKIKAKU.SelectedIndex)

            ' MaxDate is widened first because DateTimePicker throws when MinDate is set above the
            ' current MaxDate. Without this, switching to a campaign that starts after the
            ' previous one ends would fail. The new minimum is then set before the new maximum.
            txtSDATE.MaxDate = CDate("2100/01/01")
            txtEDATE.MaxDate = CDate("2100/01/01")
            txtSDATE.MinDate = CDate(HUDUKE_HENSYU(M_KIK1.D0030))
            txtSDATE.MaxDate = CDate(HUDUKE_HENSYU(M_KIK1.D0040))
            txtEDATE.MinDate = CDate(HUDUKE_HENSYU(M_KIK1.D0030))
            txtEDATE.MaxDate = CDate(HUDUKE_HENSYU(M_KIK1.D0040))

            '企画対象商品マスタからデータを取得する

            If M_KIK2_GETALL(M_KIK1.D0010) = True Then

                ' Rebuilds the list from the rows loaded for the selected campaign code.
                ICHIRAN_HYOUJI()

            End If

            ' Resets the code entry area for the new campaign and hides both item panels until a
            ' code is displayed.
            txtCODE.Text = ""
            lblCODE.Visible = False
            txtCODE.Visible = True
            btnHYOJI.Visible = True
            txtCODE.ReadOnly = False
            btnCLOSE.Visible = True
            pnlSYOHIN_KEY.Visible = True
            pnlSYOHIN.Visible = False
            pnlSYOHIN_MEISAI.Visible = False

            txtKUBUN.Focus()

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds lvwICHIRAN from M_KIK2_TB. SELIDX is reset because the recreated rows carry no
    ''' highlight.
    ''' </summary>
    Private Sub ICHIRAN_HYOUJI()
        Dim STR As String
        Dim STR1 As String
        Dim KIDKBN As String

        lvwICHIRAN.FullRowSelect = True
        lvwICHIRAN.Items.Clear()
        SELIDX = -1
        For I = 0 To M_KIK2_CNT - 1

            STR = ""
            KIDKBN = M_KIK2_TB(I).D0015
            ' Maps the kind code to a column label. Any value other than 1, 2 or 3 shows blank.
            Select Case KIDKBN
                Case "1"
                    STR = "単品"
                Case "2"
                    STR = "ｾｯﾄ"
                Case "3"
                    STR = "ﾐｯｸｽ"
                Case Else
                    STR = ""
            End Select
            '企画期間
            STR1 = Mid(M_KIK2_TB(I).D0030, 1, 4) & "/" & Mid(M_KIK2_TB(I).D0030, 5, 2) & "/" & Mid(M_KIK2_TB(I).D0030, 7, 2)
            ' A one-day period shows a single yyyy/MM/dd. Otherwise only the end's MM/dd is
            ' appended after a dash, so the end year is not shown.
            If M_KIK2_TB(I).D0030 <> M_KIK2_TB(I).D0040 Then
                STR1 = STR1 & "-" & Mid(M_KIK2_TB(I).D0040, 5, 2) & "/" & Mid(M_KIK2_TB(I).D0040, 7, 2)
            End If
            ' The columns are kind, item name, BAIKA, D0050 and period. Both numbers use #,0, so
            ' 1500 shows as 1,500 with no decimals.
            lvwICHIRAN.Items.Add(New ListViewItem(New String() {New String(STR), New String(M_KIK2_TB(I).SNAME), New String(M_KIK2_TB(I).BAIKA.ToString("#,0")), New String(M_KIK2_TB(I).D0050.ToString("#,0")), New String(STR1)}))

        Next

    End Sub

    ''' <summary>
    ''' Kinds 1 and 2 relabel the code field and move and resize txtCODE so it fits beside the
    ''' label. Any other value hides pnlSYOHIN.
    ''' </summary>
    Private Sub txtKUBUN_TextChanged(sender As Object, e As EventArgs) Handles txtKUBUN.TextChanged

        If START_KBN = 1 Then Exit Sub

        Select Case txtKUBUN.Text
            Case "1"
                lblCODE_TITLE.Text = "商品コード"
                lblCODE_TITLE.Width = 108
                txtCODE.Left = 120
                txtCODE.Width = 190
                pnlSYOHIN.Visible = True
            Case "2"
                lblCODE_TITLE.Text = "バントルコード"
                lblCODE_TITLE.Width = 158
                txtCODE.Left = 170
                txtCODE.Width = 140
                pnlSYOHIN.Visible = True
            Case Else
                pnlSYOHIN.Visible = False
        End Select

    End Sub

    ''' <summary>
    ''' Checks in order: a campaign is chosen, the kind is filled in and is 1 or 2, and the code is
    ''' filled in. It then looks the code up in the master for that kind and finally decides between
    ''' add and change mode. The first failing check beeps, shows its message and stops.
    ''' </summary>
    Private Sub btnHYOJI_Click(sender As Object, e As EventArgs) Handles btnHYOJI.Click
        Try

            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

            If cmbKIKAKU.SelectedIndex < 0 Then
                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "企画を選んでください。", True)
                Exit Sub
            End If

            If txtKUBUN.Text = "" Then
                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "商品区分が未入力です。", True)
                txtKUBUN.Focus()
                Exit Sub
            End If

            Select Case txtKUBUN.Text
                Case "1", "2"

                Case Else
                    SPKBEEP(4)
                    DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "商品区分が不正です。", True)
                    txtKUBUN.Focus()
                    Exit Sub
            End Select

            If txtCODE.Text = "" Then
                SPKBEEP(4)
                Select Case txtKUBUN.Text
                    Case "1"
                        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "商品コードが未入力です。", True)
                    Case "2"
                        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "バンドルコードが未入力です。", True)
                End Select
                txtKUBUN.Focus()
                Exit Sub
            End If

            Select Case txtKUBUN.Text
                Case "1"
                    If M_ITEM_GET(txtCODE.Text) = False Then
                        SPKBEEP(4)
                        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "商品コードが未登録です。", True)
                        txtCODE.Focus()
                        Exit Sub
                    End If
                    '商品マスタをセットする
                    lblHINTTL.Text = "商品名"
                    ' Fills the detail labels from M_ITEM and hides the kind label, which only
                    ' applies to bundles.
                    lblSNAME.Text = M_ITEM.D0020
                    lblKUBUN.Visible = False
                    lblBAIKA.Text = M_ITEM.D0050.ToString("#,0")
                    lblKIKAN.Text = ""
                    lblKIKAN.Text &= Mid(M_ITEM.D0100, 1, 4) & "/" & Mid(M_ITEM.D0100, 5, 2) & "/" & Mid(M_ITEM.D0100, 7, 2) & " ～ "
                    lblKIKAN.Text &= Mid(M_ITEM.D0110, 1, 4) & "/" & Mid(M_ITEM.D0110, 5, 2) & "/" & Mid(M_ITEM.D0110, 7, 2)

                Case "2"
                    If M_MIX1_GET(txtCODE.Text) = False Then
                        SPKBEEP(4)
                        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "バンドルコードが未登録です。", True)
                        txtCODE.Focus()
                        Exit Sub
                    End If
                    'バンドルマスタをセットする
                    lblHINTTL.Text = "バンドル名"
                    lblSNAME.Text = M_MIX1.D0020
                    lblKUBUN.Visible = True
                    ' For a bundle, D0030 values 1 and 2 get labels. Any other value leaves the
                    ' label text from the previous display.
                    Select Case M_MIX1.D0030
                        Case "1"
                            lblKUBUN.Text = "ミックスマッチ"
                        Case "2"
                            lblKUBUN.Text = "セット"
                    End Select
                    lblBAIKA.Text = M_MIX1.D0050.ToString("#,0")
                    lblKIKAN.Text = ""
                    lblKIKAN.Text &= Mid(M_MIX1.D0080, 1, 4) & "/" & Mid(M_MIX1.D0080, 5, 2) & "/" & Mid(M_MIX1.D0080, 7, 2) & " ～ "
                    lblKIKAN.Text &=
                    Mid(M_MIX1.D0090, 1, 4) & "/" & Mid(M_MIX1.D0090, 5, 2) & "/" & Mid(M_MIX1.D0090, 7, 2)

            End Select

            ' If no row exists for this campaign, kind and code, the form opens in add mode: the
            ' price is blank and the period defaults to the whole campaign. Otherwise it opens in
            ' change mode with the stored price and period and shows the delete button.
            ' btnUPDATE_Click reads the mode from lblUPDKBN.
            If M_KIK2_GET(M_KIK1.D0010, txtKUBUN.Text, txtCODE.Text) = False Then
                lblUPDKBN.Text = "追加"
                lblUPDKBN.Visible = True
                txtHANBAI.Text = ""
                txtSDATE.Value = CDate(HUDUKE_HENSYU(M_KIK1.D0030))
                txtEDATE.Value = CDate(HUDUKE_HENSYU(M_KIK1.D0040))
                btnDELETE.Visible = False
                btnUPDATE.Image = btnTSUIKA.Image
            Else
                lblUPDKBN.Text = "変更"
                lblUPDKBN.Visible = True
                txtHANBAI.Text = M_KIK2.D0050
                txtSDATE.Value = CDate(HUDUKE_HENSYU(M_KIK2.D0030))
                txtEDATE.Value = CDate(HUDUKE_HENSYU(M_KIK2.D0040))
                btnDELETE.Visible = True
                btnUPDATE.Image = btnHENKO.Image
            End If

            ' Locks the key boxes so the saved row matches the displayed item. Show and close are
            ' hidden while the detail is open, and Escape then routes to cancel.
            txtKUBUN.ReadOnly = True
            txtCODE.ReadOnly = True
            btnHYOJI.Visible = False
            btnCLOSE.Visible = False
            pnlSYOHIN_MEISAI.Visible = True

            txtHANBAI.Focus()

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "btnHYOJI_Click", ex.Message)
        End Try

    End Sub
    '*************************************************************************
    'Subroutine     : lvwICHIRAN_Click
    '*************************************************************************
    Private Sub lvwICHIRAN_Click(sender As Object, e As EventArgs) Handles lvwICHIRAN.Click

        Try
            ' Unpaints the old row, paints the clicked one and copies its kind and code into the
            ' key boxes. Setting txtKUBUN fires its TextChanged layout change. The click then
            ' reuses the btnHYOJI_Click display path.
            If lvwICHIRAN.SelectedItems.Count <> 0 Then
                If SELIDX >= 0 Then
                    lvwICHIRAN.Items(SELIDX).BackColor = Color.White
                End If
                SELIDX = lvwICHIRAN.SelectedItems(0).Index
                lvwICHIRAN.Items(SELIDX).BackColor = Color.LightPink

                '選択された項目を指定する
                txtKUBUN.Text = M_KIK2_TB(SELIDX).D0015
                txtCODE.Text = M_KIK2_TB(SELIDX).D0020

                btnHYOJI_Click(sender, e)

            End If
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "lvwICHIRAN_KeyPress", ex.Message)
        End Try

    End Sub

    Private Sub txtKUBUN_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtKUBUN.KeyPress

        ' Enter moves on to the code box instead of being typed.
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            txtCODE.Focus()
        End If

    End Sub

    Private Sub txtCODE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCODE.KeyPress

        ' Enter in the code box runs the same display as the show button.
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            btnHYOJI_Click(sender, e)
        Else

            If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            End If
        End If

    End Sub

    Private Sub txtHANBAI_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtHANBAI.KeyPress

        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            txtSDATE.Focus()
        Else
            ' Only digits and backspace can be typed. Pasted text can still get in, which
            ' btnUPDATE_Click checks again.
            If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
                e.Handled = True
            End If
        End If


    End Sub
    Private Sub txtSDATE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSDATE.KeyPress

        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            txtEDATE.Focus()
        End If

    End Sub
    Private Sub txtEDATE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtEDATE.KeyPress

        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            btnUPDATE.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Validates the price and period, copies the screen into M_KIK2, inserts or updates according
    ''' to lblUPDKBN, then reloads the list and clears the screen. Any failure beeps, shows a
    ''' message and leaves the panel open.
    ''' </summary>
    Private Sub btnUPDATE_Click(sender As Object, e As EventArgs) Handles btnUPDATE.Click


        If txtHANBAI.Text = "" Then
            SPKBEEP(4)
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "販売価格が未入力です。", True)
            Exit Sub
        End If

        ' Like *[!0-9]* matches any non-digit character, so values IsNumeric accepts, such as
        ' 1,000, -5 or 1.5, are still rejected.
        If IsNumeric(txtHANBAI.Text) = False OrElse txtHANBAI.Text Like "*[!0-9]*" Then
            SPKBEEP(4)
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "販売価格が不正です。", True)
            Exit Sub
        End If

        ' Both pickers are already bounded by the campaign period, so only the order of start and
        ' end needs checking here.
        If txtSDATE.Value > txtEDATE.Value Then
            SPKBEEP(4)
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "販売期間が不正です。", True)
            Exit Sub
        End If

        ' The key comes from the selected campaign and the locked key boxes. D0060 is always
        ' written as 0, and D0070 gets the current time as yyyyMMddHHmmss.
        M_KIK2.D0010 = M_KIK1.D0010
        M_KIK2.D0015 = txtKUBUN.Text
        M_KIK2.D0020 = txtCODE.Text
        M_KIK2.D0030 = txtSDATE.Value.ToString("yyyyMMdd")
        M_KIK2.D0040 = txtEDATE.Value.ToString("yyyyMMdd")
        M_KIK2.D0050 = txtHANBAI.Text
        M_KIK2.D0060 = 0
        M_KIK2.D0070 = Now.ToString("yyyyMMddHHmmss")
        If lblUPDKBN.Text = "追加" Then
            '登録

            If M_KIK2_INS() = False Then
                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "企画対象の商品の登録に失敗しました。", True)
                Exit Sub
            End If

        Else
            '更新

            If M_KIK2_UPD() = False Then
                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "企画対象の商品の更新に失敗しました。", True)
                Exit Sub
            End If

        End If

        '全部企画対象の商品マスタから読み込む

        If M_KIK2_GETALL(M_KIK1.D0010) = True Then

            ICHIRAN_HYOUJI()

        End If

        '初期画面遷移

        GAMEN_CLEAR()

    End Sub
    ''' <summary>
    ''' The confirmation dialog is opened through frm01BACKFORM by naming it in SYS_BLACKBACK_FORM.
    ''' Its texts and default answer are passed in globals, and the answer is read back from
    ''' frm92KAKUNIN_STS. Any answer other than YES leaves everything unchanged.
    ''' </summary>
    Private Sub btnDELETE_Click(sender As Object, e As EventArgs) Handles btnDELETE.Click

        frm92KAKUNIN_DEFAULT = "NO"
        frm92KAKUNIN_TITLE = "確認"
        frm92KAKUNIN_MSG1 = "この商品を企画から削除しますか？"
        frm92KAKUNIN_MSG2 = ""
        SYS_BLACKBACK_FORM = "frm92KAKUNIN"
        Dim f As New frm01BACKFORM
        f.ShowDialog()

        If frm92KAKUNIN_STS = "YES" Then

            '削除

            If M_KIK2_DEL() = True Then

                '全部企画対象の商品マスタから読み込む

                If M_KIK2_GETALL(M_KIK1.D0010) = True Then

                    ICHIRAN_HYOUJI()

                End If

                '初期画面遷移

                GAMEN_CLEAR()

            Else

                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "企画商品マスタの削除に失敗しました。", True)

            End If

        End If

    End Sub
    ''' <summary>
    ''' Removes the row highlight, resets to key entry and puts the cursor back on the kind box.
    ''' </summary>
    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click

        If SELIDX >= 0 Then
            lvwICHIRAN.Items(SELIDX).BackColor = Color.White
            SELIDX = -1
        End If

        '初期画面遷移

        GAMEN_CLEAR()

        txtKUBUN.Focus()

    End Sub
    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCLOSE.Click
        Me.Close()
    End Sub

    '*************************************************************************
    'Subroutine     : btnKENSAKU_Click
    '*************************************************************************
    Private Sub btnKENSAKU_Click(sender As Object, e As EventArgs) Handles btnKENSAKU.Click

        ' Only kind 1 opens the search dialog, hosted by frm01BACKFORM. Focus goes to txtCODE
        ' first, so a cancelled search leaves the user at the code box. When SYS_KANAKEY_RET is
        ' Enter, the chosen code is filled in and displayed immediately.
        Select Case txtKUBUN.Text
            Case "1"

                SYS_BLACKBACK_FORM = "frm13商品検索"
                frm13KENSAKU_MODE = "売価単価"
                Dim f As New frm01BACKFORM
                f.ShowDialog()
                txtCODE.Focus()
                If SYS_KANAKEY_RET = "Enter" Then
                    txtCODE.Text = SYS_KANAKEY_VAL
                    btnHYOJI_Click(sender, e)
                    txtHANBAI.Focus()
                End If

            Case "2"

        End Select

    End Sub

    '*************************************************************************
    'Subroutine     : picHELP_Click
    'Function       : Help表示
    '*************************************************************************
    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        ' Opens help using the form title and the key H07_02.
        HELP_GAMEN(Me.lblTITLE.Text, "H07_02")
    End Sub
End Class
