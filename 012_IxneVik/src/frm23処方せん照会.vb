' Runs the prescription inquiry screen. On load it records itself as the current form and scales
' the button images. It builds indexable arrays over the ten display rows and the fifty kana
' buttons, then deletes at most one D_UMEI row that matches the current date and runs the first
' refresh. The form name saved on load is restored on close, so the load and closing handlers must
' stay paired. Key handlers route Enter, F9, F12, Escape and a few other keys to the matching
' button click handlers, and the "." key opens a receipt-number filter instead.
Partial Public Class frm23処方せん照会
    Inherits Form

    ''' <summary>
    ''' Order matters here: the control arrays are built before they are cleared or recolored, the
    ''' startup D_UMEI cleanup runs before the first REFRESH_SYORI, and the refresh timer is
    ''' switched on only at the very end. Any exception jumps to ERROR_MESSAGE and skips every later
    ''' step, including the first refresh and the timer setting.
    ''' </summary>
    Private Sub frm23処方せん照会_Load(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The caller's form name is kept in SYS_FORM_NAME_SAV2 so the FormClosing handler can
            ' put it back. Opening a second form that also writes SAV2 before this one closes
            ' would overwrite the saved value.
            SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
            SYS_FORM_NAME = Name
            ' The form is kept on top only when system table entry 15 has PARA1 exactly "1"; any
            ' other value, including an empty one, leaves TopMost at its designer default.
            If M_SYSF_TB(15).PARA1 = "1" Then Me.TopMost = True

            '医事
            If SYS_GYOTAI = "医事" Then
                ' Only the three title-bar captions change for the 医事 business type; the rest of
                ' the layout is shared with the other business types.
                lblTTLBAR01.Text = "作成日"
                lblTTLBAR02.Text = "伝票番号"
                lblTTLBAR10.Text = "外入"
            End If

            ' ボタン絵の拡大処理
            btnSENTAKU.Image = Magnify(btnSENTAKU.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            btnCLOSE.Image = Magnify(btnCLOSE.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            btnMEMO.Image = Magnify(btnMEMO.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            lblSELKENSU.Image = Magnify(lblSELKENSU.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            ' The barcode label is shown only when the logged-in user ID equals this one fixed
            ' value; it is hidden for every other user.
            If SYS_USERID = "10165" Then
                lblBARCD.Visible = True
            Else
                lblBARCD.Visible = False
            End If

            ' グローバル変数の初期化
            intKAKO_KUBUN = 0

            '配列の作成とクリア処理
            Call HAIRETSU_SETTEI()
            ' HAIRETSU_SETTEI fills the control arrays and attaches click handlers with
            ' AddHandler. It must run only once per form instance, because a second call would
            ' attach each handler again and every click would then fire twice.
            Call HAIRETSU_CLEAR()
            Call HAIRETSU_COLOR_RESET()

            ' ステータスバーのクリア
            DSP_ERROR_MSG(StatusStrip1, _
                          lblERRMSG, _
                          "", _
                          True)

            ' The receipt-number input and the month and day inputs start empty, so no filter is
            ' carried over from an earlier use of this form.
            txtINDATA.Text = ""
            txtINMM.Text = ""
            txtINDD.Text = ""


            'グリッド検索年月キープ画面を初期位置に戻す为
            pnlYYMM.Top = 33
            pnlYYMM.Left = 6
            pnlYYMM.Visible = False

            '開発用でなければ入力欄は画面外に移動する
            If SYS_KAIHATSU_MODE = False Then
                ' Outside development mode the focus box is moved off the visible area but still
                ' receives focus on the next line, so typed input keeps arriving without showing
                ' the box.
                txtFOCUS.Top = 1000
            End If

            'フォーカスセット
            txtFOCUS.Focus()

            '初期描画時は当日照会にする为
            strSYOKAI_MODE = "当日"
            ' Sets the initial filter state: today's records, receipt panel shown, unpaid shown,
            ' and the paid and credit-sale indicators off. The pictures mirror strSYOKAI_MODE, so
            ' they must change together with it.
            picTODAY_ON.Visible = True      '当日
            picKAKO_ON.Visible = False      '過去
            pnlUKETSUKE.Visible = True      '受付
            picMISYU_ON.Visible = True      '未収
            picNYUKIN_ON.Visible = False    '入金済
            picURIKAKE_ON.Visible = False   '売掛済

            If SYS_SELF_MODE = True Then
                ' In self mode the guide panel covers a fixed 1366 by 768 area from the top-left
                ' corner. The guide text takes its prefix from PARA4 of system table entry 68.
                pnlSELF_MODE.Top = 0
                pnlSELF_MODE.Left = 0
                pnlSELF_MODE.Width = 1366
                pnlSELF_MODE.Height = 768
                pnlSELF_MODE.Visible = True
                lblGUIDE.Text = M_SYSF_TB(68).PARA4 & "のバーコードを読ませてください。"

                ' Image.FromFile throws if either GIF is missing from SYS_SLF_PATH. In that case
                ' control goes to the Catch block, and the first refresh and the timer setup are
                ' skipped.
                picUKETSUKE.Image = Image.FromFile(SYS_SLF_PATH & "\UKETSUKE.gif")
                picBC_READER.Image = Image.FromFile(SYS_SLF_PATH & "\BC_READER.gif")
            Else
                pnlSELF_MODE.Visible = False
            End If

            ' Gamen_Resize runs after the self-mode panel has its fixed size and visibility, so it
            ' sees the final set of visible controls.
            Call Gamen_Resize(Me)

            ' 自動表示中表示
            Call REFRESH_KUBUN_HYOUJI("自動表示中")

            TraceOut("frm25処方せん照会_Load", 0)
            ' Logs the refresh-check file path built from the server path and the terminal serial
            ' number; for example, serial 3 gives "...\sipsup3.txt".
            TraceOut("リフレッシュチェックファイル：" & SVR_DBM_PATH & "\sipsup" & SYS_POS_RENBAN & ".txt", 0)


            Dim strSQL As String
            Dim cmdSQL As ADODB.Command

            ' Selects D_UMEI rows for the date in SYS_EDATE whose D0030 lies strictly between
            ' 10000 and 20000, so 10000 and 20000 themselves are excluded. The inner join keeps
            ' only rows whose D1020 matches a DM_KNJA.D0010 with D0120 = 0.
            strSQL = ""
            strSQL = strSQL & "SELECT"
            strSQL = strSQL & "  D_UMEI.D0010"
            strSQL = strSQL & ", D_UMEI.D0020"
            strSQL = strSQL & ", D_UMEI.D0030"
            strSQL = strSQL & ", D_UMEI.D0040"
            strSQL = strSQL & ", D_UMEI.D1000"
            strSQL = strSQL & ", D_UMEI.D1010"
            strSQL = strSQL & ", D_UMEI.D1020"
            strSQL = strSQL & " From D_UMEI"
            strSQL = strSQL & " INNER Join DM_KNJA On D_UMEI.D1020 = DM_KNJA.D0010"

            'WHERE Start
            strSQL = strSQL & " WHERE D_UMEI.D0010 = ?"
            ' 患者メモ以外
            strSQL = strSQL & "   AND D_UMEI.D0030 > 10000"
            strSQL = strSQL & "   AND D_UMEI.D0030 < 20000"
            ' 正患者のみ
            strSQL = strSQL & "   AND DM_KNJA.D0120 = 0"

            ' The date is bound as a wide-string parameter of up to 255 characters instead of
            ' being pasted into the SQL text, so quotes in the value cannot alter the statement.
            cmdSQL = New ADODB.Command
            cmdSQL.ActiveConnection = MSTDB
            cmdSQL.CommandText = strSQL
            cmdSQL.Parameters.Append(cmdSQL.CreateParameter("D0010", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, SYS_EDATE))
            RS_D_UMEI = cmdSQL.Execute()

            With RS_D_UMEI
                ' Only the first returned row is read; there is no loop. At most one matching row
                ' is removed per load, even when several rows match.
                If .EOF = False Then
                    ' Each nullable column is copied into the D_UMEI structure, with NULL becoming
                    ' "" for the two string columns and 0 for the numeric ones, so the later
                    ' parameters never carry DBNull.
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        D_UMEI.D0010 = ""
                    Else
                        D_UMEI.D0010 = .Fields("D0010").Value
                    End If

                    If IsDBNull(.Fields("D0020").Value) = True Then
                        D_UMEI.D0020 = 0
                    Else
                        D_UMEI.D0020 = .Fields("D0020").Value
                    End If

                    If IsDBNull(.Fields("D0030").Value) = True Then
                        D_UMEI.D0030 = 0
                    Else
                        D_UMEI.D0030 = .Fields("D0030").Value
                    End If

                    If IsDBNull(.Fields("D0040").Value) = True Then
                        D_UMEI.D0040 = 0
                    Else
                        D_UMEI.D0040 = .Fields("D0040").Value
                    End If

                    If IsDBNull(.Fields("D1000").Value) = True Then
                        D_UMEI.D1000 = ""
                    Else
                        D_UMEI.D1000 = .Fields("D1000").Value
                    End If

                    If IsDBNull(.Fields("D1010").Value) = True Then
                        D_UMEI.D1010 = 0
                    Else
                        D_UMEI.D1010 = .Fields("D1010").Value
                    End If

                    If IsDBNull(.Fields("D1020").Value) = True Then
                        D_UMEI.D1020 = 0
                    Else
                        D_UMEI.D1020 = .Fields("D1020").Value
                    End If

                    ' The row is deleted by its four key columns D0010 to D0040, using the values
                    ' just read, so only that single record is removed.
                    strSQL = ""
                    strSQL = strSQL & "DELETE FROM D_UMEI"
                    strSQL = strSQL & " WHERE D0010 = ?"
                    strSQL = strSQL & "   AND D0020 = ?"
                    strSQL = strSQL & "   AND D0030 = ?"
                    strSQL = strSQL & "   AND D0040 = ?"

                    cmdSQL = New ADODB.Command
                    cmdSQL.ActiveConnection = MSTDB
                    cmdSQL.CommandText = strSQL
                    cmdSQL.Parameters.Append(cmdSQL.CreateParameter("D0010", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, D_UMEI.D0010))
                    cmdSQL.Parameters.Append(cmdSQL.CreateParameter("D0020", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , D_UMEI.D0020))
                    cmdSQL.Parameters.Append(cmdSQL.CreateParameter("D0030", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , D_UMEI.D0030))
                    cmdSQL.Parameters.Append(cmdSQL.CreateParameter("D0040", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , D_UMEI.D0040))
                    cmdSQL.Execute()

                    TraceOut("不正売掛データ強制削除", 0)
                    TraceOut(strSQL, 0)

                    ' After the delete, MISYU_URIAGE_KOUSIN is called with the patient key D1020
                    ' (the column joined to DM_KNJA.D0010) and D1000 from the deleted row.
                    MISYU_URIAGE_KOUSIN(D_UMEI.D1020, _
                                         D_UMEI.D1000)
                End If
                ' The recordset is closed whether or not a row was found, and the reference is
                ' released just below.
                .Close()
            End With

            RS_D_UMEI = Nothing

            '２０１７／５／２３ 未収金額が多すぎる場合、処方せんが表示できなくなる対応
            SYS_NYUDEL_D0010 = ""       '削除用KEYデータを解放
            SYS_NYUDEL_D0020 = 0        '削除用KEYデータを解放
            SYS_NYUDEL_D0030 = 0        '削除用KEYデータを解放
            SYS_NYUDEL_D0040 = 0        '削除用KEYデータを解放

            '起動時表示
            TraceOut("■■■■■ 起動処理（開始）■■■■■", 0)
            ' The four SYS_NYUDEL key values are reset just before this first refresh, so
            ' REFRESH_SYORI starts with them empty.
            Call REFRESH_SYORI()
            TraceOut("■■■■■ 起動処理（終了）■■■■■", 0)

            ' The periodic refresh check runs only outside self mode; in self mode the timer stays
            ' off.
            If SYS_SELF_MODE = True Then
                timKOUSIN_CHECK.Enabled = False
            Else
                timKOUSIN_CHECK.Enabled = True
            End If

        Catch ex As Exception
            ' Errors are reported through ERROR_MESSAGE with the form name, and the form stays
            ' open in whatever state it had reached.
            Call ERROR_MESSAGE(Name, _
                               "frm25処方せん照会_Load", _
                               ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every close attempt, including one that another handler later cancels.
    ''' </summary>
    Private Sub frm23処方せん照会_FormClosing(ByVal sender As Object, _
                                               ByVal e As System.Windows.Forms.FormClosingEventArgs) _
        Handles Me.FormClosing

        TraceOut("FormClosing", 0)

        ' Restores the form name saved during Load, so the shared SYS_FORM_NAME again names the
        ' calling form.
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub

    ''' <summary>
    ''' Enter key と "." キー押下時に実行
    ''' </summary>
    '''  クリック時の処理     処理フロー　btnSENTAKU_Click
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frm23処方せん照会_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        '############################################################
        'Enter key押下時
        '############################################################
        If e.KeyChar = Chr(Keys.Enter) Then
            ' Marking the key handled stops the Enter character from reaching the focused control,
            ' so the selection runs once.
            e.Handled = True

            ' The KeyPressEventArgs is passed on as plain EventArgs, so btnSENTAKU_Click sees the
            ' same call as a button click.
            Call btnSENTAKU_Click(sender, e)

            '############################################################
            '「.」key押下時（受付NOサーチへジャンプ）
            '############################################################
        ElseIf e.KeyChar = "."c Then
            e.Handled = True

            ' Exactly one of the four condition indicators is lit, the receipt-number one, and the
            ' condition panel is shown.
            picJYOEN0_ON.Visible = False
            picJYOEN1_ON.Visible = False
            picJYOEN2_ON.Visible = False
            picJYOEN3_ON.Visible = True

            pnlJYOKEN.Visible = True

            btnKENSAKU_KAIJO.Visible = True
            lblMSG1.Text = "当日のみ受付番号で絞込"

            'グリッド検索年月キープ画面を初期位置に戻す为
            pnlYYMM.Visible = False

            txtINDATA.Text = ""
            ' IME is switched off so that receipt numbers arrive as direct half-width input rather
            ' than through conversion.
            txtINDATA.ImeMode = Windows.Forms.ImeMode.Off
            txtINDATA.Focus()

            ' With KeyPreview off, the form's KeyPress and KeyDown handlers stop seeing keys typed
            ' into the focused control, so further "." or Enter keys go to txtINDATA. The
            ' form-level shortcuts stay inactive until KeyPreview is turned on again.
            Me.KeyPreview = False

        End If
    End Sub

    ''' <summary>
    ''' キーボードエスケープキーとＦ９ファンクションキーでの
    ''' 画面更新処理起動制御
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frm23処方せん照会_KeyDown(ByVal sender As Object, _
                                          ByVal e As System.Windows.Forms.KeyEventArgs) _
                                          Handles Me.KeyDown


        ' KeyData includes modifier flags, so these cases match only the bare key. Shift+Escape,
        ' for example, falls to Case Else and does nothing.
        Select Case e.KeyData
            Case Keys.Escape   '閉じる
                Call btnCLOSE_Click(sender, e)

            Case Keys.F9 '更新
                TraceOut("F9 KEY PUSH", 0)

                Call btnREFRESH_Click(sender, e)

            ' F12 and the keypad plus key run the same selection as Enter does in the KeyPress
            ' handler.
            Case Keys.F12       'Keypad-Enterと同じ
                Call btnSENTAKU_Click(sender, e)

            Case Keys.Add       'Add
                Call btnSENTAKU_Click(sender, e)

            ' The comma key moves down through btnDOWN_Click.
            Case Keys.Oemcomma ','
                Call btnDOWN_Click(sender, e)

            Case Else
                ' Only the Control and Alt flags and the Y key code are checked. Ctrl+Alt+Shift+Y
                ' therefore also triggers a refresh, because the Shift flag is not examined.
                If e.Control And e.Alt And e.KeyCode = Keys.Y Then
                    TraceOut("Ctrl + Alt + Y", 0)
                    Call btnREFRESH_Click(sender, e)
                End If

        End Select
    End Sub

    ''' <summary>
    ''' HELPメニュークリック時の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub picHELP_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles picHELP.Click
        ' Opens the help document for this screen, using the current title text as the first
        ' argument.
        Call HELP_GAMEN(lblTITLE.Text, "H01_50.pdf")
    End Sub

    ''' <summary>
    ''' Handles picSANT.Click, picMEMO.Click, lblKENSU.Click, lblBIKOU.Click, lblMISYU.Click, lblBADAY.Click, lblSEXKB.Click, lblHOKEN.Click, lblKANNA.Click, lblNAMKA.Click, lblNAMBK.Click, lblKANID.Click, lblUKENO.Click, lblCYODT.Click, lblKEIJO.Click
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub HAIRETSU_SETTEI()
        ' Any exception here is handled inside this routine, so the Load handler goes on to the
        ' clear and color-reset calls.
        Try

            '配列の作成
            ReDim lblCYODT(10)
            ' ReDim x(10) creates eleven slots, 0 through 10. Only 0 to 9 are filled, one per
            ' display row, so slot 10 stays Nothing in every row array.
            lblCYODT(0) = lblCYODT1
            lblCYODT(1) = lblCYODT2
            lblCYODT(2) = lblCYODT3
            lblCYODT(3) = lblCYODT4
            lblCYODT(4) = lblCYODT5
            lblCYODT(5) = lblCYODT6
            lblCYODT(6) = lblCYODT7
            lblCYODT(7) = lblCYODT8
            lblCYODT(8) = lblCYODT9
            lblCYODT(9) = lblCYODT10
            ReDim lblUKENO(10)
            lblUKENO(0) = lblUKENO1
            lblUKENO(1) = lblUKENO2
            lblUKENO(2) = lblUKENO3
            lblUKENO(3) = lblUKENO4
            lblUKENO(4) = lblUKENO5
            lblUKENO(5) = lblUKENO6
            lblUKENO(6) = lblUKENO7
            lblUKENO(7) = lblUKENO8
            lblUKENO(8) = lblUKENO9
            lblUKENO(9) = lblUKENO10
            ReDim lblKANID(10)
            lblKANID(0) = lblKANID1
            lblKANID(1) = lblKANID2
            lblKANID(2) = lblKANID3
            lblKANID(3) = lblKANID4
            lblKANID(4) = lblKANID5
            lblKANID(5) = lblKANID6
            lblKANID(6) = lblKANID7
            lblKANID(7) = lblKANID8
            lblKANID(8) = lblKANID9
            lblKANID(9) = lblKANID10
            ReDim lblNAMBK(10)
            lblNAMBK(0) = lblNAMBK1
            lblNAMBK(1) = lblNAMBK2
            lblNAMBK(2) = lblNAMBK3
            lblNAMBK(3) = lblNAMBK4
            lblNAMBK(4) = lblNAMBK5
            lblNAMBK(5) = lblNAMBK6
            lblNAMBK(6) = lblNAMBK7
            lblNAMBK(7) = lblNAMBK8
            lblNAMBK(8) = lblNAMBK9
            lblNAMBK(9) = lblNAMBK10
            ReDim lblNAMKA(10)
            lblNAMKA(0) = lblNAMKA1
            lblNAMKA(1) = lblNAMKA2
            lblNAMKA(2) = lblNAMKA3
            lblNAMKA(3) = lblNAMKA4
            lblNAMKA(4) = lblNAMKA5
            lblNAMKA(5) = lblNAMKA6
            lblNAMKA(6) = lblNAMKA7
            lblNAMKA(7) = lblNAMKA8
            lblNAMKA(8) = lblNAMKA9
            lblNAMKA(9) = lblNAMKA10
            ReDim lblKANNA(10)
            lblKANNA(0) = lblKANNA1
            lblKANNA(1) = lblKANNA2
            lblKANNA(2) = lblKANNA3
            lblKANNA(3) = lblKANNA4
            lblKANNA(4) = lblKANNA5
            lblKANNA(5) = lblKANNA6
            lblKANNA(6) = lblKANNA7
            lblKANNA(7) = lblKANNA8
            lblKANNA(8) = lblKANNA9
            lblKANNA(9) = lblKANNA10
            ReDim lblHOKEN(10)
            lblHOKEN(0) = lblHOKEN1
            lblHOKEN(1) = lblHOKEN2
            lblHOKEN(2) = lblHOKEN3
            lblHOKEN(3) = lblHOKEN4
            lblHOKEN(4) = lblHOKEN5
            lblHOKEN(5) = lblHOKEN6
            lblHOKEN(6) = lblHOKEN7
            lblHOKEN(7) = lblHOKEN8
            lblHOKEN(8) = lblHOKEN9
            lblHOKEN(9) = lblHOKEN10
            ReDim lblSEXKB(10)
            lblSEXKB(0) = lblSEXKB1
            lblSEXKB(1) = lblSEXKB2
            lblSEXKB(2) = lblSEXKB3
            lblSEXKB(3) = lblSEXKB4
            lblSEXKB(4) = lblSEXKB5
            lblSEXKB(5) = lblSEXKB6
            lblSEXKB(6) = lblSEXKB7
            lblSEXKB(7) = lblSEXKB8
            lblSEXKB(8) = lblSEXKB9
            lblSEXKB(9) = lblSEXKB10
            ReDim lblBADAY(10)
            lblBADAY(0) = lblBADAY1
            lblBADAY(1) = lblBADAY2
            lblBADAY(2) = lblBADAY3
            lblBADAY(3) = lblBADAY4
            lblBADAY(4) = lblBADAY5
            lblBADAY(5) = lblBADAY6
            lblBADAY(6) = lblBADAY7
            lblBADAY(7) = lblBADAY8
            lblBADAY(8) = lblBADAY9
            lblBADAY(9) = lblBADAY10
            ReDim lblMISYU(10)
            lblMISYU(0) = lblMISYU1
            lblMISYU(1) = lblMISYU2
            lblMISYU(2) = lblMISYU3
            lblMISYU(3) = lblMISYU4
            lblMISYU(4) = lblMISYU5
            lblMISYU(5) = lblMISYU6
            lblMISYU(6) = lblMISYU7
            lblMISYU(7) = lblMISYU8
            lblMISYU(8) = lblMISYU9
            lblMISYU(9) = lblMISYU10
            ReDim lblKENSU(10)
            lblKENSU(0) = lblKENSU1
            lblKENSU(1) = lblKENSU2
            lblKENSU(2) = lblKENSU3
            lblKENSU(3) = lblKENSU4
            lblKENSU(4) = lblKENSU5
            lblKENSU(5) = lblKENSU6
            lblKENSU(6) = lblKENSU7
            lblKENSU(7) = lblKENSU8
            lblKENSU(8) = lblKENSU9
            lblKENSU(9) = lblKENSU20
            ReDim lblKEIJO(10)
            lblKEIJO(0) = lblKEIJO1
            lblKEIJO(1) = lblKEIJO2
            lblKEIJO(2) = lblKEIJO3
            lblKEIJO(3) = lblKEIJO4
            lblKEIJO(4) = lblKEIJO5
            lblKEIJO(5) = lblKEIJO6
            lblKEIJO(6) = lblKEIJO7
            lblKEIJO(7) = lblKEIJO8
            lblKEIJO(8) = lblKEIJO9
            lblKEIJO(9) = lblKEIJO10
            ReDim lblBIKOU(10)
            lblBIKOU(0) = lblBIKOU1
            lblBIKOU(1) = lblBIKOU2
            lblBIKOU(2) = lblBIKOU3
            lblBIKOU(3) = lblBIKOU4
            lblBIKOU(4) = lblBIKOU5
            lblBIKOU(5) = lblBIKOU6
            lblBIKOU(6) = lblBIKOU7
            lblBIKOU(7) = lblBIKOU8
            lblBIKOU(8) = lblBIKOU9
            lblBIKOU(9) = lblBIKOU10

            '↓↓↓2016/05/09 添付メニュー追加-----------------------------------------------------
            ReDim pnlTECYO(10)
            pnlTECYO(0) = pnlTECYO1
            pnlTECYO(1) = pnlTECYO2
            pnlTECYO(2) = pnlTECYO3
            pnlTECYO(3) = pnlTECYO4
            pnlTECYO(4) = pnlTECYO5
            pnlTECYO(5) = pnlTECYO6
            pnlTECYO(6) = pnlTECYO7
            pnlTECYO(7) = pnlTECYO8
            pnlTECYO(8) = pnlTECYO9
            pnlTECYO(9) = pnlTECYO10

            ReDim picSANT(10)
            ' picSANT holds the attachment pictures picTECYO1 to picTECYO10, and the loop below
            ' wires them to picTECYO_Click.
            picSANT(0) = picTECYO1
            picSANT(1) = picTECYO2
            picSANT(2) = picTECYO3
            picSANT(3) = picTECYO4
            picSANT(4) = picTECYO5
            picSANT(5) = picTECYO6
            picSANT(6) = picTECYO7
            picSANT(7) = picTECYO8
            picSANT(8) = picTECYO9
            picSANT(9) = picTECYO10
            '↑↑↑2016/05/09 添付メニュー追加-----------------------------------------------------
            ReDim pnlMEMO(10)
            pnlMEMO(0) = pnlMEMO1
            pnlMEMO(1) = pnlMEMO2
            pnlMEMO(2) = pnlMEMO3
            pnlMEMO(3) = pnlMEMO4
            pnlMEMO(4) = pnlMEMO5
            pnlMEMO(5) = pnlMEMO6
            pnlMEMO(6) = pnlMEMO7
            pnlMEMO(7) = pnlMEMO8
            pnlMEMO(8) = pnlMEMO9
            pnlMEMO(9) = pnlMEMO10

            ReDim picMEMO(10)
            picMEMO(0) = picMEMO1
            picMEMO(1) = picMEMO2
            picMEMO(2) = picMEMO3
            picMEMO(3) = picMEMO4
            picMEMO(4) = picMEMO5
            picMEMO(5) = picMEMO6
            picMEMO(6) = picMEMO7
            picMEMO(7) = picMEMO8
            picMEMO(8) = picMEMO9
            picMEMO(9) = picMEMO10

            '配送情報-----------------------------------------------------
            ReDim lblSANT(10)
            ' The delivery labels get no click handler in the loop below; they are only filled
            ' into the array.
            lblSANT(0) = lblSANT1
            lblSANT(1) = lblSANT2
            lblSANT(2) = lblSANT3
            lblSANT(3) = lblSANT4
            lblSANT(4) = lblSANT5
            lblSANT(5) = lblSANT6
            lblSANT(6) = lblSANT7
            lblSANT(7) = lblSANT8
            lblSANT(8) = lblSANT9
            lblSANT(9) = lblSANT10

            '2017／6／16 2段目の拡大が終わらない
            ' LOOPをシフト
            Dim i As Integer = 0
            ' Each column shares one handler across all ten rows, so a handler must work out the
            ' clicked row from its sender. Index 10 is never wired up.
            Do Until i = 10 '読み込む行分繰り返す
                AddHandler lblCYODT(i).Click, AddressOf lblCYODT_Click
                AddHandler lblUKENO(i).Click, AddressOf lblUKENO_Click
                AddHandler lblKANID(i).Click, AddressOf lblKANID_Click
                AddHandler lblNAMBK(i).Click, AddressOf lblNAMBK_Click
                AddHandler lblNAMKA(i).Click, AddressOf lblNAMKA_Click
                AddHandler lblKANNA(i).Click, AddressOf lblKANNA_Click
                AddHandler lblHOKEN(i).Click, AddressOf lblHOKEN_Click
                AddHandler lblSEXKB(i).Click, AddressOf lblSEXKB_Click
                AddHandler lblBADAY(i).Click, AddressOf lblBADAY_Click
                AddHandler lblMISYU(i).Click, AddressOf lblMISYU_Click
                AddHandler lblKENSU(i).Click, AddressOf lblKENSU_Click
                AddHandler lblKEIJO(i).Click, AddressOf lblKEIJO_Click
                AddHandler lblBIKOU(i).Click, AddressOf lblBIKOU_Click
                AddHandler picSANT(i).Click, AddressOf picTECYO_Click
                AddHandler picMEMO(i).Click, AddressOf picMEMO_Click
                i = i + 1
            Loop

            ' The fifty kana buttons fill slots 0 to 49 of a 51-slot array, and slot 50 stays
            ' Nothing.
            ReDim btnKANA(50)
            btnKANA(0) = btnKANA01
            btnKANA(1) = btnKANA02
            btnKANA(2) = btnKANA03
            btnKANA(3) = btnKANA04
            btnKANA(4) = btnKANA05
            btnKANA(5) = btnKANA06
            btnKANA(6) = btnKANA07
            btnKANA(7) = btnKANA08
            btnKANA(8) = btnKANA09
            btnKANA(9) = btnKANA10
            btnKANA(10) = btnKANA11
            btnKANA(11) = btnKANA12
            btnKANA(12) = btnKANA13
            btnKANA(13) = btnKANA14
            btnKANA(14) = btnKANA15
            btnKANA(15) = btnKANA16
            btnKANA(16) = btnKANA17
            btnKANA(17) = btnKANA18
            btnKANA(18) = btnKANA19
            btnKANA(19) = btnKANA20
            btnKANA(20) = btnKANA21
            btnKANA(21) = btnKANA22
            btnKANA(22) = btnKANA23
            btnKANA(23) = btnKANA24
            btnKANA(24) = btnKANA25
            btnKANA(25) = btnKANA26
            btnKANA(26) = btnKANA27
            btnKANA(27) = btnKANA28
            btnKANA(28) = btnKANA29
            btnKANA(29) = btnKANA30
            btnKANA(30) = btnKANA31
            btnKANA(31) = btnKANA32
            btnKANA(32) = btnKANA33
            btnKANA(33) = btnKANA34
            btnKANA(34) = btnKANA35
            btnKANA(35) = btnKANA36
            btnKANA(36) = btnKANA37
            btnKANA(37) = btnKANA38
            btnKANA(38) = btnKANA39
            btnKANA(39) = btnKANA40
            btnKANA(40) = btnKANA41
            btnKANA(41) = btnKANA42
            btnKANA(42) = btnKANA43
            btnKANA(43) = btnKANA44
            btnKANA(44) = btnKANA45
            btnKANA(45) = btnKANA46
            btnKANA(46) = btnKANA47
            btnKANA(47) = btnKANA48
            btnKANA(48) = btnKANA49
            btnKANA(49) = btnKANA50

            ' Reuses i from the row loop; the For statement resets it to 0, so its earlier value
            ' of 10 has no effect here.
            For i = 0 To 49 '読み込む行分繰り返す
                AddHandler btnKANA(i).Click, AddressOf btnKANA_Click
            Next i

            'DB種別がSQLServerの場合はかなの濁点・半濁点のボタンの意味を追加する为
            If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
                ' On SQL Server, the last two kana buttons become the voiced and semi-voiced sound
                ' marks, and a dark background sets them apart from the ordinary kana keys.
                btnKANA(48).Text = "ﾞ"
                btnKANA(49).Text = "ﾟ"
                btnKANA(48).BackColor = Color.MidnightBlue
                btnKANA(49).BackColor = Color.MidnightBlue
            End If

        Catch ex As Exception
            Call ERROR_MESSAGE(Name, _
                              "HAIRETSU_SETTEI", _
                              ex.Message)
        End Try
    End Sub

End Class
