''' <summary>
''' Lets the operator pick a past receipt by business date, register number and receipt number,
''' checks it against the stored header, and hands the chosen keys back to the caller;
''' SYS_FORM_NAME_KUBUN switches the same form into a delivery-slip reprint mode. Enter in the day
''' box runs ICHIRAN_HYOUJI, which fills D_URIF_TB/D_URIF_CNT and draws one list row per record, so
''' list row N must stay table entry N for lvwREST_Click. btnOK_Click validates, writes
''' frm15HENPIN_EDATE/_POSNO/_RESNO and sets frm15HENPIN_RET to "OK" before closing; any other close
''' keeps the "CANCEL" set in Load. timAUTODEL feeds SYS_NYUDEL_* values through that same OK path
''' once.
''' </summary>
Public Class frm15返品

    '-------------------------------------------------------------
    'レシート返品・返金処理
    '-------------------------------------------------------------
    Private Sub frm15HENPIN_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim WK_iX As Integer

        ' Only a scale factor other than 1 enlarges the two button images and stretches the
        ' controls; at 1 the designer layout is used unchanged.
        If SYS_BAI_RITSU <> 1 Then '倍率１以外は、オブジェクトの拡大イメージを作る
            '取消し
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            'OK
            btnOK.Image = Magnify(btnOK.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)


            'フォーム内のコントロールを画面いっぱいに再配置する
            resizeForm(frm00MAIN, Me, Me.Height, Me.Width)

        End If


        'VESCA印刷ボタン
        If M_SYSF_TB(9).PARA1 = "TEST" Then
            ' The FENRADOR print button is shown only when system parameter 9 is "TEST".
            btnFENRADOR_PRT.Visible = True
        Else
            btnFENRADOR_PRT.Visible = False
        End If


        'ボタンショートカットヘルプ表示
        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
        ' The name saved into SYS_FORM_NAME_SAV2 just above is restored by ME_FormClosing, so
        ' these two assignments and that handler must stay paired.
        SYS_FORM_NAME = Me.Name

        '最前面に表示
        If M_SYSF_TB(15).PARA1 = "1" Then    'パラメタ１＝１の場合
            ' When parameter 15 is anything other than "1", TopMost is left at its designer value.
            Me.TopMost = True
        Else
        End If

        If SVR_FUKUSU_POS = 1 Then
            ' With SVR_FUKUSU_POS = 1 the panel is lifted to the top of lblKOUHD2, taking that
            ' header's place.
            Me.Panel2.Top = Me.lblKOUHD2.Top
        End If
        '****** ////////////////////////////////////////// *************************
        '****** ドキュメント画面長手名称の設定          ***
        '****** ////////////////////////////////////////// *************************
        lblTITLE.Text = SYS_FORM_NAME_KUBUN
        ' Only the two captions below are handled; any other value keeps the designer captions and
        ' all seven list columns.
        Select Case SYS_FORM_NAME_KUBUN

            Case "返品・返金"
                lblICHIRAN.Text = "一括返品・返金するレシートを選んでください。"
                lblHD1.Text = "レシート" & vbNewLine & "番号"
                lblHD2.Text = "レシート" & vbNewLine & "区分"
                lblKOUHD3.Text = "レシート番号"

            ' Reprint mode folds the header into one wide facility/patient column plus an amount,
            ' and hides the labels and lines of the dropped columns.
            Case "納品書再印刷"
                lblICHIRAN.Text = "再印刷する伝票番号を選んでください。"
                lblHD1.Text = "伝票番号"
                lblHD2.Text = "施　　設　／　患　　者"
                lblHD2.Font = lblHD4.Font
                lblHD4.Text = "金　　額"
                lblKOUHD3.Text = "伝票番号"
                lblHD2.Width = 496
                lblLINE2.Visible = False
                lblLINE3.Visible = False
                lblLINE4.Visible = False
                lblHD3.Visible = False
                Label5.Visible = False
                Label6.Visible = False
                ' The width 496 matches lblHD2 set above, so the list column lines up under its
                ' header.
                lvwREST.Columns(2).Width = 496
                lvwREST.Columns(2).TextAlign = HorizontalAlignment.Left
                lvwREST.Columns(3).Width = 115
                ' Columns are removed from the highest index down, so each RemoveAt leaves the
                ' indexes still to be removed unchanged; removing 4 first would shift the others
                ' and drop the wrong columns.
                lvwREST.Columns.RemoveAt(6)
                lvwREST.Columns.RemoveAt(5)
                lvwREST.Columns.RemoveAt(4)
        End Select


        ' The date boxes start at today's date and the register box at this terminal's number, so
        ' Enter through the boxes lists the current day on this register.
        txtEDATEY.Text = Now.ToString("yyyy")
        txtEDATEM.Text = Now.ToString("MM")
        txtEDATED.Text = Now.ToString("dd")
        txtPOSNO.Text = SYS_POS_NO
        txtRESNO.Text = ""
        txtKINGAKU.Text = ""

        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)                      'エラーメッセージクリア


        '呼出元戻し値を設定
        frm15HENPIN_RET = "CANCEL"


        '----------------------------------------------------------
        'コンテキストメニューを使用不能（制御文字などを使用不能になる）
        '----------------------------------------------------------
        txtEDATEY.ContextMenu = New ContextMenu
        txtEDATEM.ContextMenu = New ContextMenu
        txtEDATED.ContextMenu = New ContextMenu
        txtPOSNO.ContextMenu = New ContextMenu
        txtRESNO.ContextMenu = New ContextMenu

        '----------------------------------------------------------
        'ListView作成（白黒）
        '----------------------------------------------------------
        For WK_iX = 0 To 8
            ' Nine empty seven-cell rows give the list a striped look before any search;
            ' ICHIRAN_HYOUJI clears and rebuilds them.
            lvwREST.Items.Add(New ListViewItem(New String() {New String("".ToCharArray), New String("".ToCharArray), New String("".ToCharArray), New String("".ToCharArray), New String("".ToCharArray), New String("".ToCharArray), New String("".ToCharArray)}))

            ' Even rows are AliceBlue and odd rows white; the same striping rule is reused in
            ' ICHIRAN_HYOUJI and lvwREST_Click.
            If WK_iX Mod 2 = 0 Then
                lvwREST.Items(WK_iX).BackColor = Color.AliceBlue
            Else
                lvwREST.Items(WK_iX).BackColor = Color.White
            End If
        Next

        ' The cursor starts in the year box with its text selected, so typing replaces the
        ' prefilled year.
        Me.ActiveControl = txtEDATEY        '開始項目
        txtEDATEY.SelectionStart = 0
        txtEDATEY.SelectionLength = txtEDATEY.Text.Length

        '自動削除タイマー設定
        If SYS_NYUDEL_D0010 <> "" Then
            ' The timer starts only when SYS_NYUDEL_D0010 holds a value; its tick fills the boxes
            ' from the SYS_NYUDEL_* values and submits.
            timAUTODEL.Enabled = True
        End If

    End Sub

    Private Sub ME_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Restores the screen name saved in Load for whichever screen opened this form.
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub


    Private Sub frm15HENPIN_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' Escape closes without a result; the numeric-keypad plus key and F12 run the full OK
        ' validation as if the button was clicked.
        Select Case e.KeyData

            Case Keys.Escape   '戻る
                btnCANCEL_Click(sender, e)

            Case Keys.Add, Keys.F12     '決定
                btnOK_Click(sender, e)

        End Select

    End Sub

    Private Sub txtEDATEY_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEDATEY.KeyPress
        Try

            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)                      'エラーメッセージクリア

            Select Case e.KeyChar

                ' Digits fall through with Handled left False, so they are typed normally;
                ' Backspace below does the same.
                Case "0"c To "9"c        '入力キーが数字の場合

                Case Chr(Keys.Back)      'バックスペースキーが押された時
                Case Chr(Keys.Return)    '入力キーがEnterキーの場合

                    ' Enter is swallowed so it is not inserted, and focus moves to the month box
                    ' with its text selected.
                    e.Handled = True
                    txtEDATEM.Focus()
                    txtEDATEM.SelectAll()

                Case Else               '入力キーが数字以外の場合
                    e.Handled = True    '入力キーを無効にする

            End Select
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "txtRESNO_KeyPress", ex.Message)
        End Try

    End Sub
    Private Sub txtEDATEM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEDATEM.KeyPress
        Try

            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)                      'エラーメッセージクリア

            Select Case e.KeyChar

                Case "0"c To "9"c        '入力キーが数字の場合

                Case Chr(Keys.Back)      'バックスペースキーが押された時
                Case Chr(Keys.Return)    '入力キーがEnterキーの場合

                    e.Handled = True
                    txtEDATED.Focus()
                    txtEDATED.SelectAll()

                Case Else               '入力キーが数字以外の場合
                    e.Handled = True    '入力キーを無効にする

            End Select


        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "txtRESNO_KeyPress", ex.Message)
        End Try

    End Sub
    Private Sub txtEDATED_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEDATED.KeyPress
        Try

            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)                      'エラーメッセージクリア

            Select Case e.KeyChar

                Case "0"c To "9"c        '入力キーが数字の場合

                Case Chr(Keys.Back)      'バックスペースキーが押された時
                Case Chr(Keys.Return)    '入力キーがEnterキーの場合

                    e.Handled = True
                    '一覧表示
                    ICHIRAN_HYOUJI()

                    ' System parameter 54 decides the next stop after listing: "0" jumps straight
                    ' to the receipt number, anything else goes to the register number first.
                    If M_SYSF_TB(54).PARA1 = "0" Then   'パラメタです
                        txtRESNO.Focus()
                        txtRESNO.SelectAll()
                    Else
                        txtPOSNO.Focus()
                        txtPOSNO.SelectAll()
                    End If

                Case Else               '入力キーが数字以外の場合
                    e.Handled = True    '入力キーを無効にする

            End Select
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "txtRESNO_KeyPress", ex.Message)
        End Try

    End Sub
    Private Sub txtPOSNO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPOSNO.KeyPress

        Try
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)                  'エラーメッセージクリア

            Select Case e.KeyChar

                Case "0"c To "9"c, Chr(Keys.Back)

                Case "/"c           '「/」の場合
                    e.Handled = True
                    txtEDATEY.Focus()
                    txtEDATEY.SelectAll()

                Case Chr(Keys.Return)    '入力キーがEnterキーの場合

                    e.Handled = True
                    txtRESNO.Focus()
                    txtRESNO.SelectAll()

                Case Else               '入力キーが数字以外の場合
                    e.Handled = True    '入力キーを無効にする

            End Select

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "txtPOSNO_KeyPress", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the list for the entered business date and register, filling D_URIF_TB and
    ''' D_URIF_CNT as a side effect; lvwREST_Click and btnOK_Click rely on these rows matching the
    ''' table by index.
    ''' </summary>
    Private Sub ICHIRAN_HYOUJI()
        Dim wk_EDATE As String

        '営業日をチェック
        wk_EDATE = txtEDATEY.Text & "/" & txtEDATEM.Text & "/" & txtEDATED.Text

        ' The date is checked in "year/month/day" form, so a month such as 13 or an empty box
        ' stops here with a beep before the list is touched.
        If Not IsDate(wk_EDATE) Then                '日付ではない

            SPKBEEP(2)                           'ビープ音

            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "営業日が正しくありません。", True)
            txtEDATEY.Focus()
            txtEDATEY.SelectAll()
            Exit Sub
        End If

        '****** ************************************************* ******
        '****** 一覧表示処理
        '****** ************************************************* ******

        lvwREST.Items.Clear()

        lblERRMSG.Text = "■■■　読込み中　■■■"
        ' DoEvents lets the "loading" text paint before the lookup blocks the UI thread.
        Application.DoEvents()

        ' The checked date is reformatted to eight digits, so month "5" and day "3" become "05"
        ' and "03" in the key passed to the lookup.
        wk_EDATE = CDate(wk_EDATE).ToString("yyyyMMdd")

        ' An emptied register box falls back to this terminal's number, and the box shows that
        ' value afterwards.
        If txtPOSNO.Text = "" Then txtPOSNO.Text = SYS_POS_NO

        '------------------------------------------
        'レシート返品・返金の場合
        '------------------------------------------
        Select Case SYS_FORM_NAME_KUBUN

            Case "返品・返金"


                '指定された営業日のデータを取得
                If D_URIF_GETALL_HENPIN(wk_EDATE, txtPOSNO.Text, "") Then

                    ' The list is padded to at least nine rows: with 3 records rows 0 to 2 hold
                    ' data and rows 3 to 8 are blank; with 12 records all 12 rows hold data and
                    ' none are blank. If the lookup fails, the list stays empty with no padding.
                    Dim WK_MAX = D_URIF_CNT
                    If D_URIF_CNT < 9 Then
                        WK_MAX = 9
                    End If
                    For WK_iX = 0 To WK_MAX - 1

                        If WK_iX < D_URIF_CNT Then
                            Dim WK_kubun As String = ""
                            ' D0060 "0" shows as 返金 when D0070 is "1" and as 売上 otherwise; "3"
                            ' shows 入金, "4" shows 出金, and any other value leaves the category
                            ' blank.
                            Select Case D_URIF_TB(WK_iX).D0060

                                Case "0"
                                    If D_URIF_TB(WK_iX).D0070 = "1" Then    '返品
                                        WK_kubun = "返金"
                                        ' The sign flip is written into D_URIF_TB itself, so those
                                        ' rows list a negative amount, and lvwREST_Click later
                                        ' copies that negative amount into txtKINGAKU.
                                        D_URIF_TB(WK_iX).D0440 = D_URIF_TB(WK_iX).D0440 * -1
                                    Else
                                        WK_kubun = "売上"
                                    End If
                                    ' A blank name on a D0060 "0" row is replaced in the table,
                                    ' not only in the display.
                                    If D_URIF_TB(WK_iX).KNAME = "" Then D_URIF_TB(WK_iX).KNAME = "ＯＴＣ／部門入力"
                                Case "3"
                                    WK_kubun = "入金"
                                Case "4"
                                    WK_kubun = "出金"
                            End Select

                            Dim WK_BIKO As String
                            WK_BIKO = ""
                            ' D0080 is checked first, so a row flagged by both shows 取消済 only.
                            If D_URIF_TB(WK_iX).D0080 = "1" Then
                                WK_BIKO = "取消済"
                            ElseIf D_URIF_TB(WK_iX).D0085 = "1" Then
                                WK_BIKO = "返品済"    '一括返品済
                            End If

                            ' Cells are, in order: an empty first cell, D0030, category, amount
                            ' with thousands separators, KNAME, TRKBN and the note.
                            lvwREST.Items.Add(New ListViewItem(New String() {New String("".ToCharArray), New String(CStr(D_URIF_TB(WK_iX).D0030).ToCharArray), New String(WK_kubun.ToCharArray), New String(D_URIF_TB(WK_iX).D0440.ToString("#,0").ToCharArray), New String(D_URIF_TB(WK_iX).KNAME.ToCharArray), New String(D_URIF_TB(WK_iX).TRKBN.ToCharArray), New String(WK_BIKO.ToCharArray)}))

                            ' Rows with D0070 = "1" get red text in both modes.
                            If D_URIF_TB(WK_iX).D0070 = "1" Then
                                lvwREST.Items(WK_iX).ForeColor = Drawing.Color.Red
                            Else
                                lvwREST.Items(WK_iX).ForeColor = Drawing.Color.Black
                            End If

                            ' Rows flagged D0080 or D0085 are grey in place of the stripe colour;
                            ' lvwREST_Click repeats this rule when it recolours rows.
                            If D_URIF_TB(WK_iX).D0080 = "1" Or D_URIF_TB(WK_iX).D0085 = "1" Then
                                lvwREST.Items(WK_iX).BackColor = Color.LightGray
                            ElseIf WK_iX Mod 2 = 0 Then
                                lvwREST.Items(WK_iX).BackColor = Color.AliceBlue
                            Else
                                lvwREST.Items(WK_iX).BackColor = Color.White
                            End If

                        Else

                            lvwREST.Items.Add(New ListViewItem(New String() {New String("".ToCharArray), New String("".ToCharArray), New String("".ToCharArray), New String("".ToCharArray), New String("".ToCharArray), New String("".ToCharArray), New String("".ToCharArray)}))
                            If WK_iX Mod 2 = 0 Then
                                lvwREST.Items(WK_iX).BackColor = Color.AliceBlue
                            Else
                                lvwREST.Items(WK_iX).BackColor = Color.White
                            End If

                        End If

                    Next

                End If

            ' Reprint mode fills only four cells to match the four columns left by Load.
            Case "納品書再印刷"
                '指定された営業日のデータを取得
                If D_URIF_GETALL_NOUHIN(wk_EDATE, txtPOSNO.Text, "") Then

                    Dim WK_MAX = D_URIF_CNT
                    If D_URIF_CNT < 9 Then
                        WK_MAX = 9
                    End If
                    For WK_iX = 0 To WK_MAX - 1

                        If WK_iX < D_URIF_CNT Then
                            '設定マスタを取得
                            Dim WK_SETSU As String = ""

                            ' The first key is zero-padded to three digits, for example 7 becomes
                            ' "007", and the name from M_SSET is appended only when M_SSET_GET
                            ' finds it.
                            WK_SETSU = D_URIF_TB(WK_iX).D1010.ToString("D3")
                            If M_SSET_GET(D_URIF_TB(WK_iX).D1010) Then
                                WK_SETSU = WK_SETSU & " " & M_SSET.D0020
                            End If

                            ' Values strictly between 999000 and 999999 leave the patient part
                            ' out; both boundary values, and everything outside the range, append
                            ' the number and, if DM_KNJA_GET finds it, the name.
                            If D_URIF_TB(WK_iX).D1020 > 999000 And D_URIF_TB(WK_iX).D1020 < 999999 Then
                            Else
                                WK_SETSU = WK_SETSU & " / " & D_URIF_TB(WK_iX).D1020
                                If DM_KNJA_GET(D_URIF_TB(WK_iX).D1020, "") Then
                                    WK_SETSU = WK_SETSU & " " & DM_KNJA.D0030
                                End If
                            End If

                            lvwREST.Items.Add(New ListViewItem(New String() {New String("".ToCharArray), New String(CStr(D_URIF_TB(WK_iX).D0030).ToCharArray), New String(WK_SETSU.ToCharArray), New String(D_URIF_TB(WK_iX).D0440.ToString("#,0").ToCharArray)}))

                            If D_URIF_TB(WK_iX).D0070 = "1" Then
                                lvwREST.Items(WK_iX).ForeColor = Drawing.Color.Red
                            Else
                                lvwREST.Items(WK_iX).ForeColor = Drawing.Color.Black
                            End If

                            If D_URIF_TB(WK_iX).D0080 = "1" Or D_URIF_TB(WK_iX).D0085 = "1" Then
                                lvwREST.Items(WK_iX).BackColor = Color.LightGray
                            ElseIf WK_iX Mod 2 = 0 Then
                                lvwREST.Items(WK_iX).BackColor = Color.AliceBlue
                            Else
                                lvwREST.Items(WK_iX).BackColor = Color.White
                            End If

                        Else

                            lvwREST.Items.Add(New ListViewItem(New String() {New String("".ToCharArray), New String("".ToCharArray), New String("".ToCharArray), New String("".ToCharArray), New String("".ToCharArray)}))
                            If WK_iX Mod 2 = 0 Then
                                lvwREST.Items(WK_iX).BackColor = Color.AliceBlue
                            Else
                                lvwREST.Items(WK_iX).BackColor = Color.White
                            End If

                        End If

                    Next

                End If

        End Select


        ' Clearing the label removes the loading text once the list has been drawn, whether or not
        ' the lookup returned rows.
        lblERRMSG.Text = ""

    End Sub

    ''' <summary>
    ''' A click selects a record by list position; only positions below D_URIF_CNT map to table
    ''' entries, so padding rows are ignored.
    ''' </summary>
    Private Sub lvwREST_Click(sender As Object, e As System.EventArgs) Handles lvwREST.Click
        Try
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)                  'エラーメッセージクリア

            Dim WK_iRow As Integer

            txtRESNO.Text = ""
            txtKINGAKU.Text = ""
            ' The receipt and amount boxes are emptied before the selection check, so a click that
            ' selects nothing still clears them.
            If lvwREST.SelectedItems.Count = 0 Then Exit Sub

            WK_iRow = lvwREST.SelectedItems(0).Index()

            If WK_iRow < D_URIF_CNT Then

                ' The row turns yellow first; if one of the flag checks below exits, it stays
                ' yellow and the other rows keep their colours.
                lvwREST.Items(WK_iRow).BackColor = Drawing.Color.Yellow

                If D_URIF_TB(WK_iRow).D0080 = "1" Then
                    DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "このレシート番号は取消済です。", True)
                    txtRESNO.Focus()
                    Exit Sub
                End If

                If D_URIF_TB(WK_iRow).D0085 = "1" Then
                    DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "このレシート番号は一括返品済です。", True)
                    txtRESNO.Focus()
                    Exit Sub
                End If

                ' Filling both boxes from the clicked record lets the operator press OK without
                ' typing; a negated returns row puts its negative amount into txtKINGAKU.
                txtRESNO.Text = D_URIF_TB(WK_iRow).D0030
                txtKINGAKU.Text = D_URIF_TB(WK_iRow).D0440

                ' The clicked row becomes D_URIF, which the FENRADOR print button reads; btnOK_Click
                ' replaces it again through D_URIF_GET.
                D_URIF = D_URIF_TB(WK_iRow)

                txtRESNO.Focus()
                txtRESNO.SelectAll()

                ' Only table rows are recoloured: the selected row pink, the others grey or
                ' striped as when the list was drawn.
                For WK_iX = 0 To D_URIF_CNT - 1
                    If WK_iX = WK_iRow Then
                        lvwREST.Items(WK_iX).BackColor = Color.LightPink
                    Else
                        If D_URIF_TB(WK_iX).D0080 = "1" Or D_URIF_TB(WK_iX).D0085 = "1" Then
                            lvwREST.Items(WK_iX).BackColor = Color.LightGray
                        ElseIf WK_iX Mod 2 = 0 Then
                            lvwREST.Items(WK_iX).BackColor = Color.AliceBlue
                        Else
                            lvwREST.Items(WK_iX).BackColor = Color.White
                        End If
                    End If
                Next

            End If

        Catch ex As Exception
            ' Any error here is reported with empty form and method names.
            ERROR_MESSAGE("", "", ex.Message)
        End Try

    End Sub

    Private Sub txtRESNO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRESNO.KeyPress
        Try
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)                  'エラーメッセージクリア

            Select Case e.KeyChar

                Case "0"c To "9"c

                Case Chr(Keys.Back)

                Case "/"c           '「/」の場合
                    e.Handled = True
                    txtPOSNO.Focus()
                    txtPOSNO.SelectAll()

                Case Chr(Keys.Return)    '入力キーがEnterキーの場合

                    e.Handled = True

                    ' Enter on an empty receipt number sends focus back to the year box and never
                    ' runs the OK check.
                    If txtRESNO.Text = "" Then      '未入力の場合
                        txtEDATEY.Focus()
                        txtEDATEY.SelectAll()
                        Exit Sub
                    End If

                    txtKINGAKU.Focus()
                    txtKINGAKU.SelectAll()

                Case Else               '入力キーが数字以外の場合
                    e.Handled = True    '入力キーを無効にする

            End Select

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "txtRESNO_KeyPress", ex.Message)
        End Try

    End Sub

    Private Sub txtKINGAKU_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKINGAKU.KeyPress
        Try
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)                  'エラーメッセージクリア

            Select Case e.KeyChar

                Case "0"c To "9"c

                Case Chr(Keys.Back)

                Case "/"c           '「/」の場合
                    e.Handled = True
                    txtPOSNO.Focus()
                    txtPOSNO.SelectAll()

                Case Chr(Keys.Return)    '入力キーがEnterキーの場合
                    e.Handled = True
                    ' Enter moves focus to the OK button but does not press it, so a second Enter
                    ' or F12 is needed to submit.
                    btnOK.Focus()

                Case Else               '入力キーが数字以外の場合
                    e.Handled = True    '入力キーを無効にする

            End Select

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "txtRESNO_KeyPress", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and the first failure beeps, shows its message, focuses a box
    ''' and returns; the form closes only after every check passes and the results are written.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As System.EventArgs) Handles btnOK.Click
        Try

            Dim WK_EDATE As String

            '################################################################
            '取引が未開始の場合は待機
            '################################################################
            If D_UREG_GET_SUBPOS() = "0" Then
                ' When D_UREG_GET_SUBPOS returns "0", the method returns with no beep or message
                ' and the form stays open.
                Exit Sub
            End If

            '営業日の年をチェック
            If txtEDATEY.Text = "" Then

                SPKBEEP(4)                                  'ビープ音

                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "営業日を入力してください。", True)
                txtEDATEY.Focus()
                txtEDATEY.SelectAll()
                Exit Sub
            End If

            '営業日の月をチェック
            If txtEDATEM.Text = "" Then

                SPKBEEP(4)                                  'ビープ音

                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "営業日を入力してください。", True)
                txtEDATEM.Focus()
                txtEDATEM.SelectAll()
                Exit Sub
            End If

            '営業日の日をチェック
            If txtEDATED.Text = "" Then

                SPKBEEP(4)                                  'ビープ音

                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "営業日を入力してください。", True)
                txtEDATED.Focus()
                txtEDATED.SelectAll()
                Exit Sub
            End If

            ' Each part is left-padded and cut to width, so a month of "5" becomes "05"; unlike
            ' ICHIRAN_HYOUJI, the date is not checked for validity here.
            WK_EDATE = Microsoft.VisualBasic.Right("0000" & txtEDATEY.Text, 4) & Microsoft.VisualBasic.Right("00" & txtEDATEM.Text, 2) & Microsoft.VisualBasic.Right("00" & txtEDATED.Text, 2)

            '-------------------------------------------------------------------------
            '本日の場合
            '-------------------------------------------------------------------------
            Select Case SYS_FORM_NAME_KUBUN
                ' The same-day refusal applies only in return mode; reprint mode may pick a
                ' receipt from SYS_EDATE.
                Case "返品・返金"
                    If WK_EDATE = SYS_EDATE Then
                        SPKBEEP(4)                              'ビープ音
                        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "当日のレシート単位での返金・返品はレシート取消で行ってください。", True)
                        txtEDATED.Focus()
                        txtEDATED.SelectAll()
                        Exit Sub
                    End If
            End Select

            'レシート番号
            If txtRESNO.Text = "" Then      '未入力の場合

                SPKBEEP(4)                                  'ビープ音

                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "レシート番号を入力してください。", True)
                txtRESNO.Focus()
                txtRESNO.SelectAll()
                Exit Sub
            End If

            'レシートヘッダーの読込み
            If Not D_URIF_GET(txtRESNO.Text, WK_EDATE, txtPOSNO.Text) Then

                SPKBEEP(4)                                  'ビープ音

                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "レシート番号が見つかりません。", True)
                txtEDATEY.Focus()
                txtEDATEY.SelectAll()
                Exit Sub
            End If

            ' These four values are copied into URIAGE_MAIN before the flag checks below, so a
            ' receipt that is then refused still leaves them set.
            URIAGE_MAIN.SSETU = D_URIF.D1010
            URIAGE_MAIN.KANJA = D_URIF.D1020
            URIAGE_MAIN.KEIYM = D_URIF.D1030
            URIAGE_MAIN.SEIYM = D_URIF.D1040

            '返品伝票の場合
            If D_URIF.D0070 = "1" Then

                SPKBEEP(4)                                  'ビープ音

                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "このレシートは返品伝票です。", True)
                txtEDATEY.Focus()
                txtEDATEY.SelectAll()
                Exit Sub
            End If

            ' D0080 or D0085 set to "1" refuses a receipt already marked 取消済 or 返品済, the same
            ' flags that grey rows in the list.
            If D_URIF.D0080 = "1" Then

                SPKBEEP(4)                                  'ビープ音

                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "このレシート番号は取消済です。", True)
                txtEDATEY.Focus()
                txtEDATEY.SelectAll()
                Exit Sub
            End If

            If D_URIF.D0085 = "1" Then

                SPKBEEP(4)                                  'ビープ音

                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "このレシート番号は一括返品済です。", True)
                txtEDATEY.Focus()
                txtEDATEY.SelectAll()
                Exit Sub
            End If

            ' A non-zero D0090 or a non-empty D0095 refuses the receipt, with the messages shown
            ' below.
            If D_URIF.D0090 <> 0 Then

                SPKBEEP(4)                                  'ビープ音

                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "レシート取消伝票は取消すことができません。", True)
                txtEDATEY.Focus()
                txtEDATEY.SelectAll()
                Exit Sub
            End If
            If D_URIF.D0095 <> "" Then

                SPKBEEP(4)                                  'ビープ音

                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "レシート一括返品伝票は取消すことができません。", True)
                txtEDATEY.Focus()
                txtEDATEY.SelectAll()
                Exit Sub
            End If
            ' The typed amount must equal the stored D0440 exactly; an empty or non-numeric box
            ' makes CLng throw, which ends in the Catch below rather than in this message.
            If D_URIF.D0440 <> CLng(txtKINGAKU.Text) Then

                SPKBEEP(4)                                  'ビープ音

                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "登録されているデータと金額が一致しません。", True)
                txtKINGAKU.Focus()
                txtKINGAKU.SelectAll()
                Exit Sub
            End If

            '----------------------------------
            '患者再取得
            '----------------------------------
            NYUKIN_KNJA_CNT = 0
            ' The count is reset to zero first, so if D_UMEI_GET fails NYUKIN_KNJA_CNT stays 0
            ' while the array keeps whatever entries it already had.
            If D_UMEI_GET(txtRESNO.Text, WK_EDATE, txtPOSNO.Text) Then
                For WK_iX = 0 To URIAGE_MEISAI_CNT - 1
                    ' The array grows by one slot per detail line, keeping earlier entries, so
                    ' slot N always matches URIAGE_MEISAI(N).
                    ReDim Preserve NYUKIN_KNJA_TB(WK_iX)
                    NYUKIN_KNJA_TB(WK_iX).D0010 = URIAGE_MEISAI(WK_iX).D1020
                    NYUKIN_KNJA_TB(WK_iX).D0030 = ""
                    If DM_KNJA_GET(URIAGE_MEISAI(WK_iX).D1020, "") Then
                        NYUKIN_KNJA_TB(WK_iX).D0030 = DM_KNJA.D0030
                    End If
                    NYUKIN_KNJA_TB(WK_iX).売掛残高 = URIAGE_MEISAI(WK_iX).MIXNE
                Next
                NYUKIN_KNJA_CNT = URIAGE_MEISAI_CNT
            End If

            ' The caller reads these three keys together with frm15HENPIN_RET, so all of them are
            ' written before Close.
            frm15HENPIN_EDATE = WK_EDATE
            frm15HENPIN_POSNO = txtPOSNO.Text
            frm15HENPIN_RESNO = txtRESNO.Text

            '呼出元戻し値を設定
            frm15HENPIN_RET = "OK"

            '********************************************************************************************
            '***  呼出画面に戻る  ***********************************************************************
            '********************************************************************************************

            Me.Close()
            Exit Sub

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "btnOK_Click", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Closes without touching frm15HENPIN_RET, so the caller sees the "CANCEL" set in Load.
    ''' </summary>
    Private Sub btnCANCEL_Click(sender As Object, e As System.EventArgs) Handles btnCANCEL.Click

        '********************************************************************************************
        '***  呼出画面に戻る  ***********************************************************************
        '********************************************************************************************

        Me.Close()

    End Sub

    Private Sub picHELP_Click(sender As Object, e As System.EventArgs) Handles picHELP.Click
        ' Each mode opens its own help file; any other caption opens nothing.
        Select Case SYS_FORM_NAME_KUBUN

            Case "返品・返金"
                HELP_GAMEN(lblTITLE.Text, "H01_05.pdf")

            Case "納品書再印刷"
                HELP_GAMEN(lblTITLE.Text, "H01_15.pdf")

            Case Else
        End Select
    End Sub

    Private Sub timAUTODEL_Tick(sender As Object, e As System.EventArgs) Handles timAUTODEL.Tick
        ' The timer is switched off before anything else, so it fires only once per form load even
        ' if the OK check fails.
        timAUTODEL.Enabled = False
        ' SYS_NYUDEL_D0010 is read as eight characters: characters 1 to 4 for the year, 5 to 6 for
        ' the month and 7 to 8 for the day.
        txtEDATEY.Text = Mid(SYS_NYUDEL_D0010, 1, 4)
        txtEDATEM.Text = Mid(SYS_NYUDEL_D0010, 5, 2)
        txtEDATED.Text = Mid(SYS_NYUDEL_D0010, 7, 2)
        txtRESNO.Text = SYS_NYUDEL_D0030
        txtKINGAKU.Text = SYS_NYUDEL_D0040
        ' Submits through the normal OK path, so the filled values pass every check a typed entry
        ' would.
        btnOK_Click(sender, e)
    End Sub

    '伝票印刷処理
    Private Sub btnFENRADOR_PRT_Click(sender As Object, e As EventArgs) Handles btnFENRADOR_PRT.Click

        'レジ・日付・レシート番号セット
        D_VCAT.D0010 = D_URIF.D0010
        ' The three key fields are copied from whichever record D_URIF currently holds into D_VCAT
        ' before the lookup.
        D_VCAT.D0020 = D_URIF.D0020
        D_VCAT.D0030 = D_URIF.D0030

        'VESCA伝票情報を取得・印刷
        If D_VCAT_GET() = True Then
            ' Printing happens only when D_VCAT_GET returns True; otherwise the click does nothing
            ' and shows no message.
            Call CREDITCARD_URIAGE_REPORT_PRINT_P400("1")
        End If
    End Sub
End Class
