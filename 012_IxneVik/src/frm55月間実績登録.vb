' Lets the user pick a year and month, shows that month's stored budget figures and edits its
' actual figures. Choosing a year in cmbNEN fills cmbGETSU with months. The display button loads
' the month into M_YSAN and shows Panel1, hiding the selection controls. The update button checks
' the five entry boxes, writes them back into M_YSAN and calls M_YSAN_UPD_ZAIKO. Success, the
' cancel button or Escape returns the screen to selection mode through GAMEN_RESET. START_FLG is
' shared between YOSAN_NEN_SET and the year handler to mute change events while the year list is
' rebuilt.
Imports IxneVik.mod00MAIN
Imports IxneVik.mod05COMMON
Imports IxneVik.mod20COMMON
Imports IxneVik.mod70MPOSMST
Imports IxneVik.mod74DBマスタ定義

Public Class frm55月間実績登録
    ''' <summary>月間実績登録（予算管理表）</summary>
    ''' <remarks>
    ''' 作成日　2014/1/25 
    ''' </remarks>

    Private lblCODE() As Label
    Private lblNAME() As Label
    Private lblYOSAN() As Label
    Private txtZAIKO() As TextBox
    ''' <summary>
    ''' Set to 1 only while YOSAN_NEN_SET rebuilds cmbNEN, so cmbNEN_SelectedIndexChanged ignores
    ''' the events raised by clearing the list and resetting the selection.
    ''' </summary>
    Private START_FLG As Integer = 0

    '-----------------------------------------------------------------------------
    '機能：フォームロード処理
    '引数：sender　：コントロールのインスタンス
    '　　：e       ：イベントのデータ
    '戻値：無し
    '-----------------------------------------------------------------------------
    Private Sub frm55月末在庫_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '---------------------------
        '画面リサイズ
        '--------------------------- 
        If SYS_BAI_RITSU <> 1 Then
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            btnUPDATE.Image = Magnify(btnUPDATE.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            btnTSUIKA.Image = Magnify(btnTSUIKA.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            btnHENKO.Image = Magnify(btnHENKO.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)

            resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
        End If
        ' The previous form name is kept here and put back in ME_FormClosing, so the shared
        ' SYS_FORM_NAME names this form only while it is open.
        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
        SYS_FORM_NAME = Me.Name

        '--------------------------------
        '初期処理
        '--------------------------------
        lblERRMSG.Text = ""

        ' The entry panel starts hidden, so only the year/month selection is usable until
        ' btnHYOUJI_Click loads a month.
        Panel1.Visible = False

        YOSAN_NEN_SET()
        ' The count checked here is the one left by YOSAN_NEN_SET; when no year was found, the
        ' empty combo is explained by this message.
        If M_YSAN_NEN_CNT = 0 Then
            lblERRMSG.Text = "管理予算設定で管理する年度を登録してください"
        End If

    End Sub

    '-----------------------------------------------------------------------------
    '機能：フォームクローズ処理
    '引数：sender　：コントロールのインスタンス
    '　　：e       ：イベントのデータ
    '戻値：無し
    '-----------------------------------------------------------------------------
    Private Sub ME_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub

    '-----------------------------------------------------------------------------
    '機能：取扱説明書のイベント
    '引数：sender　：コントロールのインスタンス
    '　　：e       ：イベントのデータ
    '戻値：無し
    '-----------------------------------------------------------------------------
    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        HELP_GAMEN(Me.lblTITLE.Text, "H03_04")
    End Sub

    '-----------------------------------------------------------------------------
    '機能：キー入力処理
    '引数：sender　：コントロールのインスタンス
    '　　：e       ：イベントのデータ
    '戻値：無し
    '-----------------------------------------------------------------------------
    Private Sub frm55月末在庫_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        '-----------------------------------------------------------------------------
        Select Case e.KeyData
            Case Keys.Escape ' ESC  閉じる
                ' Escape first leaves entry mode without saving, and closes the form only when the
                ' panel is already hidden.
                If Panel1.Visible = True Then
                    btnCANCEL_Click(sender, e)
                    Exit Sub
                End If
                btnCLOSE_Click(sender, e)
            ' F12 and the numeric keypad plus key both run the same update as the update button.
            Case Keys.F12 ' F12  登録
                btnUPDATE_Click(sender, e)
            Case Keys.Add ' ＋  登録
                btnUPDATE_Click(sender, e)
            Case Else
                Exit Sub
        End Select
    End Sub

    '-----------------------------------------------------------------------------
    '機能：年度・月をセットする
    '引数：
    '戻値：
    '-----------------------------------------------------------------------------
    Private Sub YOSAN_NEN_SET()

        START_FLG = 1

        cmbNEN.Items.Clear()

        ' When M_YSAN_GET_NEN fails or returns no years, the combo stays empty. The empty branch
        ' just skips the loop.
        If M_YSAN_GET_NEN() Then
            If M_YSAN_NEN_CNT = 0 Then

            Else
                For ii As Integer = 0 To M_YSAN_NEN_CNT - 1
                    ' Items are added in the order of M_YSAN_NEN, so a combo index can be used
                    ' directly as an index into that array (see cmbNEN_SelectedIndexChanged).
                    cmbNEN.Items.Add(M_YSAN_NEN(ii) & "年")
                Next

            End If
        End If

        ' Leaves no year selected, so the user must pick one, and that pick is what loads the
        ' month list.
        cmbNEN.SelectedIndex = -1
        START_FLG = 0

    End Sub


    '-----------------------------------------------------------------------------
    '機能：閉じるボタン処理
    '引数：sender　：コントロールのインスタンス
    '　　：e       ：イベントのデータ
    '戻値：無し
    '-----------------------------------------------------------------------------
    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCLOSE.Click

        Me.Close()

    End Sub

    '-----------------------------------------------------------------------------
    '機能：コンボボックスの年度月を選択した際の処理
    '引数：sender　：コントロールのインスタンス
    '　　：e       ：イベントのデータ
    '戻値：なし
    '-----------------------------------------------------------------------------
    Private Sub cmbNEN_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNEN.SelectedIndexChanged

        '----------------------
        'データが選択された
        '----------------------

        '起動時は対象外
        If START_FLG = 1 Then
            Exit Sub
        End If

        ' Relies on the combo index matching the M_YSAN_NEN position. If the month lookup fails,
        ' cmbGETSU keeps its previous items.
        If M_YSAN_GET_TSUKI(M_YSAN_NEN(cmbNEN.SelectedIndex)) Then
            '月のコンボボックスをセットする
            cmbGETSU.Items.Clear()
            For ii As Integer = 0 To M_YSAN_TSUKI_CNT - 1
                cmbGETSU.Items.Add(M_YSAN_TSUKI(ii))
            Next

            ' Moves focus to the display button, ready for the user to choose a month and confirm.
            btnHYOUJI.Focus()

        End If

    End Sub

    ''' <summary>
    ''' Returns to selection mode: hides the entry panel, shows the selection controls again and
    ''' clears the error text. The chosen year and month stay selected, so the same month can be
    ''' redisplayed at once.
    ''' </summary>
    Private Sub GAMEN_RESET()

        Panel1.Visible = False
        cmbNEN.Visible = True
        cmbGETSU.Visible = True
        btnHYOUJI.Visible = True
        btnCLOSE.Visible = True
        lblERRMSG.Text = ""

    End Sub

    '-----------------------------------------------------------------------------
    '機能：更新対象のデータ表示ボタン処理
    '引数：sender　：コントロールのインスタンス
    '　　：e       ：イベントのデータ
    '戻値：無し
    '-----------------------------------------------------------------------------
    Private Sub btnHYOUJI_Click(sender As Object, e As EventArgs) Handles btnHYOUJI.Click

        '---------------------
        'ｴﾗｰｸﾘｱ
        '---------------------
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)


        ' Only the month text is passed to the lookup. On failure nothing on the screen changes
        ' and selection mode stays active.
        If M_YSAN_GET(cmbGETSU.Text) Then

            lblNEN.Text = cmbNEN.Text
            lblGETSU.Text = cmbGETSU.Text

            cmbNEN.Visible = False
            cmbGETSU.Visible = False

            ' The format "#,#" adds group separators, e.g. 1234567 shows as 1,234,567, while a
            ' value of 0 shows as an empty string. This is why btnUPDATE_Click turns empty boxes
            ' into "0".
            lblSEIKYU.Text = M_YSAN.D0140.ToString("#,#")               '売上・保険請求額
            lblURIAGE_Y1.Text = M_YSAN.D0040.ToString("#,#")            '売上予算・保険請求額
            lblURIAGE_Y2.Text = M_YSAN.D0050.ToString("#,#")            '売上予算・負担金額
            lblSIIRE_Y1.Text = M_YSAN.D0060.ToString("#,#")             '仕入予算・調剤
            lblSIIRE_Y2.Text = M_YSAN.D0070.ToString("#,#")             '仕入予算・ＯＴＣ
            lblZAIKO_Y1.Text = M_YSAN.D0080.ToString("#,#")             '在庫予算・調剤
            lblZAIKO_Y2.Text = M_YSAN.D0090.ToString("#,#")             '在庫予算・ＯＴＣ
            lblARARI_Y1.Text = M_YSAN.D0100.ToString("#,#")             '粗利予算・調剤
            lblARARI_Y2.Text = M_YSAN.D0110.ToString("#,#")             '粗利予算・ＯＴＣ
            ' The stored claim amount D0150 goes into an editable box, while D0140 above is
            ' display only.
            txtSEIKYU.Text = M_YSAN.D0150.ToString("#,#")               '売上・保険請求額
            ' The sales and gross-profit actual labels are always set to 0 here and are not read
            ' from M_YSAN.
            lblURIAGE1.Text = 0                                        '売上実績・保険請求額
            lblURIAGE2.Text = 0                                        '売上実績・負担金額
            txtZAIKO1.Text = M_YSAN.D0120.ToString("#,#")               '在庫実績・調剤
            txtZAIKO2.Text = M_YSAN.D0130.ToString("#,#")               '在庫実績・ＯＴＣ
            txtSIIRE1.Text = M_YSAN.D0160.ToString("#,#")          '仕入実績・調剤
            txtSIIRE2.Text = M_YSAN.D0170.ToString("#,#")          '仕入実績・ＯＴＣ
            lblARARI1.Text = 0
            lblARARI2.Text = 0
            ' From here the only ways back to selection mode are the cancel button, Escape, or a
            ' successful update, all of which go through GAMEN_RESET.
            Panel1.Visible = True
            txtZAIKO1.Focus()
            btnHYOUJI.Visible = False
            btnCLOSE.Visible = False

            Panel1.Visible = True
            txtZAIKO1.Focus()
            btnHYOUJI.Visible = False
            btnCLOSE.Visible = False


        End If

    End Sub

    '-----------------------------------------------------------------------------
    '機能：調剤在庫にて入力した際の処理
    '引数：sender　：コントロールのインスタンス
    '　　：e       ：イベントのデータ
    '戻値：無し
    '-----------------------------------------------------------------------------
    Private Sub txtZAIKO1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtZAIKO1.KeyPress
        '-------------------------------------------------
        'Enterキーを無効に
        '-------------------------------------------------

        If (e.KeyChar = ChrW(Keys.Return)) Then

            ' Marking the key handled stops Enter from reaching the text box; focus then moves on
            ' to the OTC stock box.
            e.Handled = True

            txtZAIKO2.Focus()

        ElseIf (e.KeyChar < "0"c Or "9"c < e.KeyChar) _
               And e.KeyChar <> vbBack Then

            ' Typed characters other than the digits 0–9 and backspace are discarded, so minus
            ' signs, commas and decimal points cannot be typed here.
            e.Handled = True

        End If

    End Sub

    '-----------------------------------------------------------------------------
    '機能：ＯＴＣ在庫にて入力した際の処理
    '引数：sender　：コントロールのインスタンス
    '　　：e       ：イベントのデータ
    '戻値：無し
    '-----------------------------------------------------------------------------
    Private Sub txtZAIKO2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtZAIKO2.KeyPress
        '-------------------------------------------------
        'Enterキーを無効に
        '-------------------------------------------------

        If (e.KeyChar = ChrW(Keys.Return)) Then

            e.Handled = True

            ' Enter in the last stock box moves focus to the update button, so the form can be
            ' filled and saved with the keyboard alone.
            btnUPDATE.Focus()

        ElseIf (e.KeyChar < "0"c Or "9"c < e.KeyChar) _
                And e.KeyChar <> vbBack Then

            e.Handled = True


        End If

    End Sub


    '-----------------------------------------------------------------------------
    '機能：更新ボタン処理
    '引数：sender　：コントロールのインスタンス
    '　　：e       ：イベントのデータ
    '戻値：無し
    '-----------------------------------------------------------------------------
    Private Sub btnUPDATE_Click(sender As Object, e As EventArgs) Handles btnUPDATE.Click

        '---------------------
        'ｴﾗｰｸﾘｱ
        '---------------------
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        '-------------
        '変換
        '------------
        If txtZAIKO1.Text = "" Then
            ' Empty boxes become "0" before checking, which also covers zero values that "#,#"
            ' displayed as empty, so such a value is stored again as 0.
            txtZAIKO1.Text = "0"
        End If
        If txtZAIKO2.Text = "" Then
            txtZAIKO2.Text = "0"
        End If

        If txtSEIKYU.Text = "" Then
            txtSEIKYU.Text = "0"
        End If
        If txtSIIRE1.Text = "" Then
            txtSIIRE1.Text = "0"
        End If
        If txtSIIRE2.Text = "" Then
            txtSIIRE2.Text = "0"
        End If

        '-------------
        '入力チェック
        '------------
        If txtZAIKO1.Text = "" Then
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "調剤在庫が未入力です。", True)
            Exit Sub
        End If

        If txtZAIKO2.Text = "" Then
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "ＯＴＣ在庫が未入力です。", True)
            Exit Sub
        End If

        ' IsNumeric guards the CInt conversions below; any non-numeric box stops the update with
        ' its own message and nothing is written to M_YSAN.
        If Not IsNumeric(txtZAIKO1.Text) Then
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "調剤在庫の入力値が不正です。", True)
            Exit Sub
        End If

        If Not IsNumeric(txtZAIKO2.Text) Then
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "ＯＴＣ在庫の入力値が不正です。", True)
            Exit Sub
        End If

        If Not IsNumeric(txtSEIKYU.Text) Then
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "保険機関請求額の入力値が不正です。", True)
            Exit Sub
        End If

        If Not IsNumeric(txtSIIRE1.Text) Then
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "調剤仕入の入力値が不正です。", True)
            Exit Sub
        End If

        If Not IsNumeric(txtSIIRE2.Text) Then
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "ＯＴＣ仕入の入力値が不正です。", True)
            Exit Sub
        End If

        ' CInt rounds fractional text to the nearest even integer, e.g. "12.5" becomes 12 and
        ' "13.5" becomes 14.
        M_YSAN.D0120 = CInt(txtZAIKO1.Text)     '在庫実績・調剤
        M_YSAN.D0130 = CInt(txtZAIKO2.Text)     '在庫実績・ＯＴＣ
        M_YSAN.D0150 = CInt(txtSEIKYU.Text)             '売上・保険請求額
        M_YSAN.D0160 = CInt(txtSIIRE1.Text)             '仕入実績・調剤
        M_YSAN.D0170 = CInt(txtSIIRE2.Text)             '仕入実績・ＯＴＣ

        ' Only a successful save leaves entry mode; on failure the panel stays open with the
        ' entered values so the user can retry.
        If M_YSAN_UPD_ZAIKO() Then
            GAMEN_RESET()
        End If
    End Sub


    ''' <summary>
    ''' Discards the edits: M_YSAN is only written in btnUPDATE_Click, so cancelling leaves it as
    ''' M_YSAN_GET loaded it.
    ''' </summary>
    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        GAMEN_RESET()
    End Sub

End Class
