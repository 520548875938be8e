''' <summary>
''' Maintains the bundle records held in the M_MIX1 master: the form lists every record, lets the
''' user pick or type a code, and then adds, changes or deletes that record. Load resets the screen
''' and fills the list through KIKAKU_HYOUJI. Pressing Enter in the code box or clicking a row runs
''' btnHYOJI_Click, which looks the code up with M_MIX1_GET and opens the entry panel in add mode if
''' the code is not found and in change mode if it is. The mode lives only in lblUPDKBN's text,
''' which btnKIKAKU_UPDATE_Click reads later to choose between insert and update. After a successful
''' save or delete, the list is reloaded, GAMEN_RESET returns the screen to code entry, and
''' KOUSIN_FLAG is set to 1.
''' </summary>
Public Class frm73MNT_バンドル


    '共通
    '----
    Dim KOUSIN_FLAG As Integer = 0      '0:更新無 1:更新有
    Dim SELECT_IDX As Integer = 0

    Dim START_FLG As Integer = 0
    ''' <summary>
    ''' Selects the lookup SYOHIN_HYOUJI runs, together with KENSAKU_KEY; btnHYOJI_Click clears both
    ''' to empty before every lookup.
    ''' </summary>
    Dim KENSAKU_KBN As String = ""
    Dim KENSAKU_KEY As String = ""

    '画面ロード
    '-----------
    Private Sub frm73MNT_バンドル_Load(sender As Object, e As EventArgs) _
        Handles MyBase.Load
        Try
            ' When the system scale factor is not 1, each button image is enlarged by that factor
            ' with bicubic interpolation and the form is resized against frm00MAIN; at a factor of
            ' 1 nothing is rescaled.
            If SYS_BAI_RITSU <> 1 Then
                btnKIKAKU_CALCEL.Image = Magnify(btnKIKAKU_CALCEL.Image, SYS_BAI_RITSU, Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                btnDELETE.Image = Magnify(btnDELETE.Image, SYS_BAI_RITSU, Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                btnKIKAKU_UPDATE.Image = Magnify(btnKIKAKU_UPDATE.Image, SYS_BAI_RITSU, Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                btnTSUIKA.Image = Magnify(btnTSUIKA.Image, SYS_BAI_RITSU, Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                btnHENKO.Image = Magnify(btnHENKO.Image, SYS_BAI_RITSU, Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Call resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
            End If

            btnFOCUS.Top = 2000 'フォーカス設定用

            Call TraceOut("【" & Me.Name & "】開始", 0)

            ' The previous current-form name is saved before this form records itself as current;
            ' btnDELETE_Click sets SYS_FORM_NAME back to this form after its confirmation dialog
            ' closes.
            SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
            SYS_FORM_NAME = Me.Name
            ' If parameter 1 of system setting entry 15 is "1", the form stays above other
            ' windows.
            If M_SYSF_TB(15).PARA1 = "1" Then Me.TopMost = True

            'メッセージクリア
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

            '部門マスタ読込み
            Call M_BUMN_GETALL("")
            ' KOUSIN_FLAG starts at 0 on every load; only a successful save or delete sets it to
            ' 1.
            KOUSIN_FLAG = 0

            ' The order is reset, then fill the list, then clear. GAMEN_CLEAR also blanks and
            ' hides the mode label and hides the delete button, which GAMEN_RESET leaves
            ' untouched.
            Call GAMEN_RESET()
            Call KIKAKU_HYOUJI()

            Call GAMEN_CLEAR()

            '初期フォーカス
            Me.ActiveControl = txtBDL_CODE
            ' An empty ContextMenu replaces the text box's built-in right-click menu, so
            ' right-clicking the code box offers no commands.
            txtBDL_CODE.ContextMenu = New ContextMenu

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "frm73MNT_バンドル_Load", ex.Message)
        End Try
    End Sub

    '画面クローズ
    '------------
    Private Sub frm73MNT_バンドル_FormClosing(sender As Object, _
        e As FormClosingEventArgs) Handles MyBase.FormClosing
        Me.txtBDL_CODE.Focus()
    End Sub

    '画面初期化
    '-----------
    Private Sub GAMEN_CLEAR()
        ' Puts the screen into plain code-entry state. Unlike GAMEN_RESET, it does not touch row
        ' colours or the close button, but it does hide the mode label and the delete button.
        Me.txtBDL_CODE.ReadOnly = False
        Me.btnHYOJI.Visible = True   '表示ボタン
        Me.txtBDL_CODE.Text = ""             'バンドルコード
        Me.txtBDL_CODE.Focus()
        Me.lblUPDKBN.Text = ""               '処理区分
        Me.lblUPDKBN.Visible = False
        Me.txtBDL_NAME.Text = ""          'バンドル名称
        Me.btnDELETE.Visible = False         '削除ボタン
        Me.pnlKIKAKU.Visible = False
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
    End Sub

    '一覧表示
    '-----------
    Private Sub KIKAKU_HYOUJI()

        ' Reloads every M_MIX1 record and rebuilds the list from scratch. Any exception is
        ' swallowed, so the list keeps whatever rows were added before the failure.
        Try
            'ミックスマッチマスタ読込み
            Call M_MIX1_GETALL()
            '一覧クリア
            Me.lvwMasterList.Items.Clear()

            Dim WK_STDATE As String
            Dim WK_EDATE As String
            Dim WK_KBNM As String

            ' Each record becomes one row, in table order: an empty first column, code, name,
            ' start date, end date and kind label. Because row index equals table index,
            ' lvwMasterList_Click can use a row's index directly into M_MIX1_TB.
            For I As Integer = 0 To M_MIX1_CNT - 1

                ' Dates are stored as eight-character yyyyMMdd strings and are cut with Mid into
                ' yyyy/MM/dd for display.
                WK_STDATE = Mid(M_MIX1_TB(I).D0080, 1, 4) + "/" + Mid(M_MIX1_TB(I).D0080, 5, 2) + "/" + Mid(M_MIX1_TB(I).D0080, 7, 2)
                WK_EDATE = Mid(M_MIX1_TB(I).D0090, 1, 4) + "/" + Mid(M_MIX1_TB(I).D0090, 5, 2) + "/" + Mid(M_MIX1_TB(I).D0090, 7, 2)

                WK_KBNM = ""
                ' A kind code of "1" displays as MIX and "2" as SET; any other value leaves the
                ' column blank.
                Select Case M_MIX1_TB(I).D0030
                    Case "1"
                        WK_KBNM = "MIX"
                    Case "2"
                        WK_KBNM = "SET"
                End Select

                '一覧セット
                Me.lvwMasterList.Items.Add(New ListViewItem(New String() _
                {New String(CType("", Char())), _
               New String(CType(M_MIX1_TB(I).D0010.ToString, Char())), _
               New String(CType(M_MIX1_TB(I).D0020, Char())), _
               New String(CType(WK_STDATE, Char())), _
               New String(CType(WK_EDATE, Char())), _
               New String(CType(WK_KBNM, Char()))
               }))

            Next
            Me.btnHYOJI.Visible = True

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs from the show button, from Enter in the code box and from a list click. It locks the
    ''' code box and hides the show and close buttons until GAMEN_RESET restores them.
    ''' </summary>
    Private Sub btnHYOJI_Click(sender As Object, e As EventArgs) _
        Handles btnHYOJI.Click

        Try
            Me.lblERRMSG.Text = ""

            '一覧更新
            Me.txtBDL_CODE.ReadOnly = True
            Me.btnHYOJI.Visible = False
            Me.btnCLOSE.Visible = False


            START_FLG = 1
            M_ITEM_CNT = 0
            START_FLG = 0

            KENSAKU_KBN = ""
            KENSAKU_KEY = ""

            ' On a False result the code does not exist and add mode starts; on True the found
            ' record's fields are read from M_MIX1.
            If M_MIX1_GET(Me.txtBDL_CODE.Text) = False Then

                Call TraceOut("新規モード　KEY=" + Me.txtBDL_CODE.Text, 0)

                '新規モード
                Me.lblUPDKBN.Text = "追　加"
                Me.txtBDL_NAME.Text = ""

                ' In add mode both date pickers default to the current moment.
                Me.txtBDL_SDATE.Value = Now
                Me.txtBDL_EDATE.Value = Now

                Me.txtBDL_KUBUN.Text = ""
                Me.txtBDL_SUR.Text = ""
                Me.txtBDL_KIN.Text = ""
                Me.txtBDL_KBN.Text = ""

                Me.pnlKIKAKU.Visible = True
                ' The update button borrows the add button's image in add mode and the change
                ' button's image in change mode, and the delete button appears only in change
                ' mode.
                Me.btnKIKAKU_UPDATE.Image = btnTSUIKA.Image
                Me.btnDELETE.Visible = False



                Me.txtBDL_NAME.Focus()

            Else

                Call TraceOut("変更モード　KEY=" + Me.txtBDL_CODE.Text, 0)

                '変更・削除モード
                Me.lblUPDKBN.Text = "変　更"

                Me.txtBDL_NAME.Text = M_MIX1.D0020     'バンドル名称

                ' The stored yyyyMMdd value is rewritten as yyyy年MM月dd日 and assigned to the
                ' picker's Text, so the picker must parse it back into a date.
                Me.txtBDL_SDATE.Text = Mid(M_MIX1.D0080, 1, 4) + "年" + _
                                                     Mid(M_MIX1.D0080, 5, 2) + "月" + _
                                                     Mid(M_MIX1.D0080, 7, 2) + "日"

                Me.txtBDL_EDATE.Text = Mid(M_MIX1.D0090, 1, 4) + "年" + _
                                                     Mid(M_MIX1.D0090, 5, 2) + "月" + _
                                                     Mid(M_MIX1.D0090, 7, 2) + "日"

                ' Kind, quantity, amount and amount kind are shown exactly as stored.
                Me.txtBDL_KUBUN.Text = M_MIX1.D0030
                Me.txtBDL_SUR.Text = M_MIX1.D0040
                Me.txtBDL_KIN.Text = M_MIX1.D0050
                Me.txtBDL_KBN.Text = M_MIX1.D0060

                Me.btnKIKAKU_UPDATE.Image = btnHENKO.Image
                Me.btnDELETE.Visible = True

                Me.pnlKIKAKU.Visible = True

                Me.txtBDL_NAME.Focus()

            End If


        Catch ex As Exception
            Call ERROR_MESSAGE("btnHYOJI_Click", "", ex.Message)
            Exit Sub

        End Try


    End Sub

    '画面リセット
    '------------
    Private Sub GAMEN_RESET()

        ' Used after a save, a delete or a cancel. Exceptions end the method silently, leaving any
        ' remaining steps undone.
        Try
            Me.txtBDL_CODE.ReadOnly = False
            Me.btnHYOJI.Visible = True   '表示ボタン
            Me.btnCLOSE.Visible = True   '閉じるボタン
            Me.lvwMasterList.Enabled = True

            ' The loop runs over M_MIX1_CNT rows, relying on the list holding one row per record
            ' as KIKAKU_HYOUJI builds it.
            For I As Int16 = 0 To M_MIX1_CNT - 1
                lvwMasterList.Items(I).BackColor = Color.White
            Next

            Me.txtBDL_CODE.Text = ""             'バンドルコード
            Me.txtBDL_NAME.Text = ""          'バンドル名称
            Me.pnlKIKAKU.Visible = False
            Me.txtBDL_CODE.Focus()

            Me.lblERRMSG.Text = ""

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    '一覧選択
    '---------
    Private Sub lvwMasterList_Click(sender As Object, e As EventArgs) _
        Handles lvwMasterList.Click
        Try
            ' A click that leaves no row selected does nothing.
            If lvwMasterList.SelectedItems.Count = 0 Then
            Else

                Dim idx As Int16

                idx = Me.lvwMasterList.SelectedItems(0).Index

                ' All rows are reset to white before the chosen row is painted pink, so at most
                ' one row stays highlighted.
                For I As Int16 = 0 To M_MIX1_CNT - 1
                    lvwMasterList.Items(I).BackColor = Color.White
                Next

                lvwMasterList.Items(idx).BackColor = Color.LightPink

                ' The row's code is copied into the code box and the normal lookup runs, exactly
                ' as if the user had typed the code and pressed Enter.
                Me.txtBDL_CODE.Text = M_MIX1_TB(idx).D0010
                Call btnHYOJI_Click(sender, e)

            End If

        Catch ex As Exception
            Call SPKBEEP(5)
            Me.lblERRMSG.Text = "処理に失敗しました。"
            Call TraceOut(Me.FindForm.ToString + " " + ex.Message, 0)

        End Try

    End Sub

    Private Sub txtKEYDATA_KeyPress(sender As Object, e As KeyPressEventArgs) _
        Handles txtBDL_CODE.KeyPress

        ' e.Handled consumes the Enter key so the text box does not receive it. KeyPressEventArgs
        ' derives from EventArgs, so e can be passed straight to the click handler.
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            Call btnHYOJI_Click(sender, e)
        End If

    End Sub
    ''' <summary>
    ''' Enter moves to the start date, and comma keystrokes are discarded so a comma cannot be typed
    ''' into the name.
    ''' </summary>
    Private Sub txtNAME_KeyPress(sender As Object, e As KeyPressEventArgs) _
        Handles txtBDL_NAME.KeyPress

        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True

            Me.txtBDL_SDATE.Focus()
            Exit Sub

        End If
        If e.KeyChar = "," Then
            e.Handled = True
        End If

    End Sub
    ''' <summary>
    ''' Enter moves through the fields in order: start date, end date, then kind.
    ''' </summary>
    Private Sub txtSDATE_KeyPress(sender As Object, e As KeyPressEventArgs) _
        Handles txtBDL_SDATE.KeyPress

        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            Me.txtBDL_EDATE.Focus()
        End If

    End Sub
    Private Sub txtEDATE_KeyPress(sender As Object, e As KeyPressEventArgs) _
        Handles txtBDL_EDATE.KeyPress

        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True

            Me.txtBDL_KUBUN.Focus()

        End If

    End Sub
    ''' <summary>
    ''' On Enter, kind "1" moves on to quantity and kind "2" goes straight to the update button; any
    ''' other value leaves focus where it is. Apart from Enter, only the keys 1, 2 and Backspace are
    ''' accepted.
    ''' </summary>
    Private Sub txtKIKAKU_KUBUN_KeyPress(sender As Object, e As KeyPressEventArgs)

        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True

            Select Case (Me.txtBDL_KUBUN.Text)
                Case "1"
                    Me.txtBDL_SUR.Focus()
                    Exit Sub

                Case "2"
                    Me.btnKIKAKU_UPDATE.Focus()
                    Exit Sub

            End Select

            Exit Sub

        End If

        If (e.KeyChar <> "1"c And e.KeyChar <> "2"c And e.KeyChar <> vbBack) Then
            e.Handled = True
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Enter moves from quantity to amount, and from amount to the update button.
    ''' </summary>
    Private Sub txtBDL_SUR1_KeyPress(sender As Object, e As KeyPressEventArgs) _
        Handles txtBDL_SUR.KeyPress

        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True

            Me.txtBDL_KIN.Focus()
            Exit Sub

        End If

    End Sub
    Private Sub txtBDL_KIN1_KeyPress(sender As Object, e As KeyPressEventArgs) _
        Handles txtBDL_KIN.KeyPress

        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True

            Me.btnKIKAKU_UPDATE.Focus()
        End If

    End Sub
    ''' <summary>
    ''' When KENSAKU_KBN is "KANA", items are looked up by KENSAKU_KEY through M_ITEM_GET_KANA; all
    ''' exceptions are swallowed.
    ''' </summary>
    Private Sub SYOHIN_HYOUJI()

        Try
            If (KENSAKU_KBN = "KANA") Then

                If M_ITEM_GET_KANA(KENSAKU_KEY, 0) = False Then
                End If

            ElseIf (KENSAKU_KBN = "BUMON") Then

            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Column resizing is blocked by resetting the new width to the current width and cancelling
    ''' the change.
    ''' </summary>
    Private Sub lvwMasterList_ColumnWidthChanging(sender As Object, e As ColumnWidthChangingEventArgs) _
        Handles lvwMasterList.ColumnWidthChanging
        e.NewWidth = lvwMasterList.Columns(e.ColumnIndex).Width
        e.Cancel = True
    End Sub

    '更新
    '----
    Private Sub btnKIKAKU_UPDATE_Click(sender As Object, e As EventArgs) _
        Handles btnKIKAKU_UPDATE.Click

        ' Checks run in a fixed order and stop at the first failure, which beeps and shows a
        ' message in lblERRMSG. After all checks pass, M_MIX1 is filled and either inserted or
        ' updated according to the mode label.
        Try


            Me.lblERRMSG.Text = ""
            ' The code is checked only in add mode; in change mode the code box is read-only and
            ' holds the existing code.
            If (Me.lblUPDKBN.Text = "追　加") Then

                'バンドルコードチェック
                If Trim(Me.txtBDL_CODE.Text) = "" Then
                    Call SPKBEEP(5)
                    Me.lblERRMSG.Text = "バンドルコードが未入力です。"
                    Me.txtBDL_CODE.Focus()
                    Exit Sub
                End If
                ' The length is measured after trimming, so a code with six characters, such as
                ' "123456", is rejected, while surrounding spaces do not count toward the limit.
                If Trim(Me.txtBDL_CODE.Text).Length > 5 Then
                    Call SPKBEEP(5)
                    Me.lblERRMSG.Text = "バンドルコードは５桁以内で設定してください。"
                    Me.txtBDL_CODE.Focus()
                    Exit Sub
                End If

            End If

            M_MIX1.D0010 = Me.txtBDL_CODE.Text

            '名称
            If Trim(Me.txtBDL_NAME.Text) = "" Then
                Call SPKBEEP(5)
                Me.lblERRMSG.Text = "バンドル名称が未入力です。"
                Exit Sub
            End If

            ' Going by the message, LenB counts a full-width character as two, so a limit of 40
            ' allows 20 full-width or 40 half-width characters.
            If LenB(txtBDL_NAME.Text) > 40 Then
                Call SPKBEEP(5)
                Me.lblERRMSG.Text = "バンドル名称が全角２０文字を超えています。"
                Exit Sub
            End If

            M_MIX1.D0020 = Me.txtBDL_NAME.Text.Replace("'", "''")

            '開始日
            If Trim(Me.txtBDL_SDATE.Text) = "" Then
                Call SPKBEEP(5)
                Me.lblERRMSG.Text = "販売期間の開始日が未入力です。"
                Exit Sub

            End If

            ' The picker's text must parse as a date before it is converted to a yyyyMMdd string.
            If IsDate(Me.txtBDL_SDATE.Text) = False Then
                Call SPKBEEP(5)
                Me.lblERRMSG.Text = "販売期間の開始日が不正です。"
                Exit Sub
            End If
            M_MIX1.D0080 = Format(CDate(txtBDL_SDATE.Text).ToString("yyyyMMdd"))      '売上開始日付

            '終了日
            If Trim(Me.txtBDL_EDATE.Text) = "" Then
                Call SPKBEEP(5)
                Me.lblERRMSG.Text = "販売期間の終了日が未入力です。"
                Exit Sub

            End If

            If IsDate(Me.txtBDL_EDATE.Text) = False Then
                Call SPKBEEP(5)
                Me.lblERRMSG.Text = "販売期間の終了日が不正です。"
                Exit Sub
            End If

            M_MIX1.D0090 = Format(CDate(txtBDL_EDATE.Text).ToString("yyyyMMdd"))      '売上終了日付

            ' The comparison is strict, so an end date equal to the start date is accepted.
            If Me.txtBDL_EDATE.Value < Me.txtBDL_SDATE.Value Then

                Call SPKBEEP(5)
                Me.lblERRMSG.Text = "販売期間の開始日と終了日の関係が不正です。"
                Exit Sub

            End If

            'バンドル区分----------

            If (Me.txtBDL_KUBUN.Text <> "1") And (Me.txtBDL_KUBUN.Text <> "2") Then
                Call SPKBEEP(5)
                Me.lblERRMSG.Text = "バンドル区分が不正です。"
                Exit Sub
            End If

            ' Quantity and amount must both be present and numeric. IsNumeric accepts values such
            ' as "2.5", which CInt later rounds to 2, and a value too large for Integer makes CInt
            ' throw, which the outer handler reports as a general failure.
            If (Me.txtBDL_SUR.Text = "") Then
                Call SPKBEEP(5)
                Me.lblERRMSG.Text = "成立数量を設定してください。"
                Exit Sub
            End If

            If (IsNumeric(Me.txtBDL_SUR.Text) = False) Then
                Call SPKBEEP(5)
                Me.lblERRMSG.Text = "成立数量が不正です。"
                Exit Sub
            End If

            If (Me.txtBDL_KIN.Text = "") Then
                Call SPKBEEP(5)
                Me.lblERRMSG.Text = "成立金額を設定してください。"
                Exit Sub
            End If

            If (IsNumeric(Me.txtBDL_KIN.Text) = False) Then
                Call SPKBEEP(5)
                Me.lblERRMSG.Text = "成立金額が不正です。"
                Exit Sub
            End If


            ' When Panel1 is visible, the amount kind must be "1" or "2"; when it is hidden, the
            ' amount kind is forced to "1".
            If Panel1.Visible = True Then
                If (Me.txtBDL_KBN.Text <> "1" And Me.txtBDL_KBN.Text <> "2") Then
                    Call SPKBEEP(5)
                    Me.lblERRMSG.Text = "金額区分が不正です。"
                    Exit Sub
                End If
            Else
                Me.txtBDL_KBN.Text = "1"
            End If

            ' Every field is written from the controls. D0070 is always 0, and both dates come
            ' from the pickers' Value as yyyyMMdd strings.
            M_MIX1.D0010 = Me.txtBDL_CODE.Text   'コード
            M_MIX1.D0020 = Me.txtBDL_NAME.Text '名称
            M_MIX1.D0030 = Me.txtBDL_KUBUN.Text        '区分
            M_MIX1.D0040 = CInt(Me.txtBDL_SUR.Text)     '数量
            M_MIX1.D0050 = CInt(Me.txtBDL_KIN.Text)     '成立金額
            M_MIX1.D0060 = CInt(Me.txtBDL_KBN.Text)   '金額区分
            M_MIX1.D0070 = 0                            '予備
            M_MIX1.D0080 = Me.txtBDL_SDATE.Value.ToString("yyyyMMdd")
            M_MIX1.D0090 = Me.txtBDL_EDATE.Value.ToString("yyyyMMdd")

            ' If insert or update returns False, a failure message is shown and the panel stays
            ' open so the user can retry.
            If (Me.lblUPDKBN.Text = "追　加") Then
                If M_MIX1_INS() = False Then
                    Call SPKBEEP(5)
                    Me.lblERRMSG.Text = "バンドルコードの追加に失敗しました。"
                    Exit Sub
                End If
            Else
                If M_MIX1_UPD() = False Then
                    Call SPKBEEP(5)
                    Me.lblERRMSG.Text = "バンドルコードの変更に失敗しました。"
                    Exit Sub
                End If
            End If

            KOUSIN_FLAG = 1

            '一覧更新
            Call KIKAKU_HYOUJI()

            Call GAMEN_RESET()

        Catch ex As Exception
            Call SPKBEEP(5)
            Me.lblERRMSG.Text = "処理に失敗しました。"
            Call TraceOut(Me.FindForm.ToString + " " + ex.Message, 0)
        End Try

    End Sub

    '更新中止
    '--------
    Private Sub btnKIKAKU_CALCEL_Click(sender As Object, e As EventArgs) _
        Handles btnKIKAKU_CALCEL.Click

        ' Discards the panel's edits and returns to code entry without saving anything.
        Call GAMEN_RESET()

    End Sub

    '削除
    '----
    Private Sub btnDELETE_Click(sender As Object, e As EventArgs) _
        Handles btnDELETE.Click

        ' Confirmation uses the frm92KAKUNIN globals: the dialog is shown inside frm01BACKFORM,
        ' selected through SYS_BLACKBACK_FORM, and only a result of "YES" proceeds with the
        ' delete.
        Try

            Me.lblERRMSG.Text = ""

            ' The confirmation dialog's default answer is NO.
            frm92KAKUNIN_DEFAULT = "NO"
            frm92KAKUNIN_TITLE = "確認"
            frm92KAKUNIN_MSG1 = "このバンドルコードを削除しますか？"
            frm92KAKUNIN_MSG2 = ""
            frm92KAKUNIN_MSG3 = ""

            SYS_BLACKBACK_FORM = "frm92KAKUNIN"
            Dim F As New frm01BACKFORM
            F.ShowDialog()
            SYS_FORM_NAME = Me.Name

            If frm92KAKUNIN_STS = "YES" Then

                ' The code alone identifies the record to delete.
                M_MIX1.D0010 = Me.txtBDL_CODE.Text

                ' On success, the same refresh as after a save runs; on failure, a message is
                ' shown and the panel stays open.
                If (M_MIX1_DEL()) Then
                    KOUSIN_FLAG = 1

                    '一覧更新
                    Call KIKAKU_HYOUJI()

                    Call GAMEN_RESET()

                Else
                    Call SPKBEEP(5)
                    Me.lblERRMSG.Text = "バンドルコードの削除に失敗しました。"

                End If

            Else
            End If

        Catch ex As Exception
            Call SPKBEEP(5)
            Me.lblERRMSG.Text = "処理に失敗しました。"
            Call TraceOut(Me.FindForm.ToString + " " + ex.Message, 0)
        End Try

    End Sub

    '画面閉じる
    '----------
    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) _
        Handles btnCLOSE.Click
        Me.Close()
    End Sub

    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click

    End Sub

    Private Sub pnlKIKAKU_Paint(sender As Object, e As PaintEventArgs) Handles pnlKIKAKU.Paint

    End Sub

    Private Sub Label15_Click(sender As Object, e As EventArgs) Handles Label15.Click

    End Sub

    Private Sub Label38_Click(sender As Object, e As EventArgs) Handles lblSUR_TTL.Click

    End Sub

    ''' <summary>
    ''' The quantity label follows the kind: "1" shows 成立数量, "2" shows 品揃え数, and any other value
    ''' blanks the label.
    ''' </summary>
    Private Sub txtBDL_KUBUN_TextChanged(sender As Object, e As EventArgs) Handles txtBDL_KUBUN.TextChanged
        Select Case Me.txtBDL_KUBUN.Text
            Case "1"
                lblSUR_TTL.Text = "成立数量"

            Case "2"
                lblSUR_TTL.Text = "品揃え数"

            Case Else
                lblSUR_TTL.Text = ""

        End Select
    End Sub

    ''' <summary>
    ''' Opens help for this screen, using its title and the topic key H07_03.
    ''' </summary>
    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        Call HELP_GAMEN(Me.lblTITLE.Text, "H07_03")
    End Sub
End Class
