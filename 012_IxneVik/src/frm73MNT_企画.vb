''' <summary>
''' Maintains the M_KIK1 master: a list view shows every record that M_KIK1_GETALL loads, and an
''' edit panel adds, changes or deletes one record chosen by its code. Typing a code and pressing
''' Enter or the show button, or clicking a list row, runs btnHYOJI_Click, which looks the code up
''' with M_KIK1_GET and opens the panel in add or change mode. The text of lblUPDKBN records that
''' mode for the update handler. Saving or deleting writes through M_KIK1_INS, M_KIK1_UPD or
''' M_KIK1_DEL, after which KIKAKU_HYOUJI reloads the list and GAMEN_RESET closes the panel. List
''' rows are built in M_KIK1_TB order, and the row click relies on that order to map a row index to
''' a record.
''' </summary>
Public Class frm73MNT_企画
    ''' <summary>
    ''' Load sets this to 0, and each successful insert, update or delete sets it to 1.
    ''' </summary>
    Private KOUSIN_FLAG As Integer = 0      '更新管理値 0;操作なし 1;更新あり
    Private SELECT_IDX As Integer = 0       'セレクトインデックス格納
    Private START_FLG As Integer = 0        '開始フラグ
    ''' <summary>
    ''' btnHYOJI_Click empties both search fields, and SYOHIN_HYOUJI branches on KENSAKU_KBN.
    ''' </summary>
    Private KENSAKU_KBN As String = ""      '検索区分
    Private KENSAKU_KEY As String = ""      '検索キー
    Private Sub frm73MNT_企画_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' Button images and the form layout are scaled only when the system scale factor
            ' differs from 1.
            If SYS_BAI_RITSU <> 1 Then
                btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                btnDELETE.Image = Magnify(btnDELETE.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                btnUPDATE.Image = Magnify(btnUPDATE.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                btnTSUIKA.Image = Magnify(btnTSUIKA.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                btnHENKO.Image = Magnify(btnHENKO.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
            End If
            btnFOCUS.Top = 2000

            'トレースログ書込
            TraceOut("【" & Me.Name & "】開始", 0)

            'フォームIDの設定
            SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
            SYS_FORM_NAME = Me.Name

            ' The form stays on top only when PARA1 of system table entry 15 is "1".
            If M_SYSF_TB(15).PARA1 = "1" Then
                Me.TopMost = True
            End If

            '項目初期化
            Call DSP_ERROR_MSG(Me.StatusStrip1, lblERRMSG, "", True)

            'マスタテーブル読込
            Call M_BUMN_GETALL("")

            ' Starts with no change recorded, so KOUSIN_FLAG becomes 1 only after a write made in
            ' this session.
            KOUSIN_FLAG = 0

            'ディスプレイ初期化
            Call GAMEN_RESET()
            Call KIKAKU_HYOUJI()
            ' Runs after the list is filled. It clears the edit controls again and also hides the
            ' delete button and the mode label, which GAMEN_RESET does not touch.
            Call GAMEN_CLEAR()
            Me.ActiveControl = txtKIKAKU_CODE
            ' Assigning an empty ContextMenu replaces the text box's default right-click menu, so
            ' right-clicking the code box shows no items.
            txtKIKAKU_CODE.ContextMenu = New ContextMenu
        Catch oExcept As Exception
            Call ERROR_MESSAGE(Me.Name, "frm73MNT_企画_Load", oExcept.Message)
        End Try
    End Sub

    Private Sub frm73MNT_企画_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        txtKIKAKU_CODE.Focus()      'ATOK対策
    End Sub

    Private Sub GAMEN_CLEAR()

        txtKIKAKU_CODE.ReadOnly = False
        btnHYOJI.Visible = True
        txtKIKAKU_CODE.Text = ""
        txtKIKAKU_CODE.Focus()
        lblUPDKBN.Text = ""
        lblUPDKBN.Visible = False
        txtKIKAKU_NAME.Text = ""
        btnDELETE.Visible = False
        pnlKIKAKU.Visible = False
        'ステータスバーをクリア
        Call DSP_ERROR_MSG(Me.StatusStrip1, lblERRMSG, "", True)
    End Sub

    ''' <summary>
    ''' Rebuilds the whole list from a fresh M_KIK1_GETALL read. Any exception is caught with no
    ''' message, so a failure can leave the list partly filled.
    ''' </summary>
    Private Sub KIKAKU_HYOUJI()
        Try

            Dim i As Integer
            Dim kDATE_F As String
            Dim kDATE_T As String


            '表示前に再検索
            Call M_KIK1_GETALL("")

            '====================================================================================================================
            '　一覧表示
            '====================================================================================================================

            lvwMasterList.Items.Clear()

            For i = 0 To M_KIK1_CNT - 1

                ' Start and end are stored as eight characters and shown split by slashes as
                ' 4-2-2. For example, "12345678" is shown as "1234/56/78".
                kDATE_F = Mid(M_KIK1_TB(i).D0030, 1, 4) & "/" & Mid(M_KIK1_TB(i).D0030, 5, 2) & "/" & Mid(M_KIK1_TB(i).D0030, 7, 2)
                kDATE_T = Mid(M_KIK1_TB(i).D0040, 1, 4) & "/" & Mid(M_KIK1_TB(i).D0040, 5, 2) & "/" & Mid(M_KIK1_TB(i).D0040, 7, 2)

                ' The first column is left blank. Row i holds M_KIK1_TB(i), and
                ' lvwMasterList_Click depends on that match.
                lvwMasterList.Items.Add(New ListViewItem(New String() {New String(CType("", Char())),
                                                               New String(CType(M_KIK1_TB(i).D0010, Char())),
                                                               New String(CType(M_KIK1_TB(i).D0020, Char())),
                                                               New String(CType(kDATE_F, Char())),
                                                               New String(CType(kDATE_T, Char()))
                                                              }))
            Next i


            btnHYOJI.Visible = True
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Opens the edit panel for the code in txtKIKAKU_CODE. The code box is locked while the panel
    ''' is open, so the record key cannot change under an edit. A False result from M_KIK1_GET means
    ''' add mode, and True means change mode.
    ''' </summary>
    Private Sub btnHYOJI_Click(sender As Object, e As EventArgs) Handles btnHYOJI.Click
        Try
            lblERRMSG.Text = ""
            txtKIKAKU_CODE.ReadOnly = True
            btnHYOJI.Visible = False

            ' START_FLG is set to 1 and then back to 0 straight away, so its value is 0 after this
            ' block.
            START_FLG = 1
            M_ITEM_CNT = 0
            START_FLG = 0
            KENSAKU_KBN = ""
            KENSAKU_KEY = ""
            'new 新規モード　変更モードの指定
            If M_KIK1_GET(txtKIKAKU_CODE.Text) = False Then
                Call TraceOut("新規モード　KEY=" & txtKIKAKU_CODE.Text, 0)
                lblUPDKBN.Text = "追　加"
                txtKIKAKU_NAME.Text = ""
                ' In add mode, both period dates default to the current date and time.
                txtKIKAKU_SDATE.Value = Now
                txtKIKAKU_EDATE.Value = Now
                txtKIKAKU_KUBUN.Text = ""
                pnlWARIBIKI.Visible = False
                pnlKIKAKU.Visible = True
                ' The update button shows the add image in add mode and the change image in change
                ' mode.
                btnUPDATE.Image = btnTSUIKA.Image
                btnDELETE.Visible = False
                txtKIKAKU_NAME.Focus()
            Else
                Call TraceOut("変更モード　KEY=" & txtKIKAKU_CODE.Text, 0)
                lblUPDKBN.Text = "変　更"
                ' Change mode fills the panel from M_KIK1 after the lookup succeeds.
                txtKIKAKU_NAME.Text = M_KIK1.D0020
                ' Stored eight-character dates are turned into year-month-day text with 年, 月 and 日
                ' between the parts. For example, "12345678" becomes "1234年56月78日".
                txtKIKAKU_SDATE.Text = Mid(M_KIK1.D0030, 1, 4) & "年" & Mid(M_KIK1.D0030, 5, 2) & "月" & Mid(M_KIK1.D0030, 7, 2) & "日"
                txtKIKAKU_EDATE.Text = Mid(M_KIK1.D0040, 1, 4) & "年" & Mid(M_KIK1.D0040, 5, 2) & "月" & Mid(M_KIK1.D0040, 7, 2) & "日"
                ' Setting this text fires txtKIKAKU_KUBUN_TextChanged, which clears the discount
                ' box when the value is "1". The discount is therefore assigned after this line,
                ' below.
                txtKIKAKU_KUBUN.Text = M_KIK1.D0050
                ' For any value other than "1" or "2", the discount panel stays as TextChanged
                ' left it.
                Select Case txtKIKAKU_KUBUN.Text
                    Case "1"
                        pnlWARIBIKI.Visible = True
                        txtKIKAKU_WARIBIKI.Text = M_KIK1.D0060
                    Case "2"
                        pnlWARIBIKI.Visible = False
                End Select
                btnUPDATE.Image = btnHENKO.Image
                btnDELETE.Visible = True
                pnlKIKAKU.Visible = True
                txtKIKAKU_NAME.Focus()
            End If
        Catch ex As Exception
            Call ERROR_MESSAGE("btnHYOJI_Click", "", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the screen to code entry: it unlocks the code box, hides the panel, restores white
    ''' row colours and clears the code, name and message. The delete button and the date fields are
    ''' left as they were.
    ''' </summary>
    Private Sub GAMEN_RESET()
        Try
            Dim I As Int16
            txtKIKAKU_CODE.ReadOnly = False
            btnHYOJI.Visible = True
            lvwMasterList.Enabled = True
            ' The loop walks M_KIK1_CNT rows, so it expects the list to hold at least that many
            ' items. An exception here skips the rest of the reset without any message.
            For I = 0 To M_KIK1_CNT - 1
                lvwMasterList.Items.Item(I).BackColor = Color.White
            Next I
            txtKIKAKU_CODE.Text = ""
            txtKIKAKU_NAME.Text = ""
            pnlKIKAKU.Visible = False
            txtKIKAKU_CODE.Focus()
            lblERRMSG.Text = ""
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Selecting a row loads that record's code and opens it exactly as the show button does.
    ''' </summary>
    Private Sub lvwMasterList_Click(sender As Object, e As EventArgs) Handles lvwMasterList.Click
        Try

            If lvwMasterList.SelectedItems.Count = 0 Then
                Exit Sub
            End If

            Dim RecNo As Int16
            RecNo = lvwMasterList.SelectedItems(0).Index

            Dim I As Int16


            For I = 0 To M_KIK1_CNT - 1
                lvwMasterList.Items.Item(I).BackColor = Color.White
            Next I
            ' Only the clicked row is highlighted, after every row is repainted white.
            lvwMasterList.Items.Item(RecNo).BackColor = Color.LightPink


            ' The row index is used directly as the index into M_KIK1_TB. This works only while
            ' the list order matches the table loaded by KIKAKU_HYOUJI.
            txtKIKAKU_CODE.Text = M_KIK1_TB(RecNo).D0010

            Call btnHYOJI_Click(sender, e)

        Catch ex As Exception
            Call SPKBEEP(5)
            lblERRMSG.Text = "処理に失敗しました。"
            Call TraceOut(Me.FindForm.ToString & " " & ex.Message, 0)
        End Try
    End Sub


    ''' <summary>
    ''' Enter in the code box works like the show button. Handled stops the key from reaching the
    ''' box.
    ''' </summary>
    Private Sub txtKEYDATA_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtKIKAKU_CODE.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            btnHYOJI_Click(sender, e)
        End If
    End Sub

    Private Sub txtNAME_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtKIKAKU_NAME.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            txtKIKAKU_SDATE.Focus()
        ElseIf e.KeyChar = "," Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtSDATE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtKIKAKU_SDATE.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            txtKIKAKU_EDATE.Focus()
        End If
    End Sub
    Private Sub txtEDATE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtKIKAKU_EDATE.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            txtKIKAKU_KUBUN.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus according to the value: "1" goes to the discount box and "2" goes to the
    ''' update button. Any other text, such as "12", leaves focus where it is. Only 1, 2 and
    ''' Backspace can be typed.
    ''' </summary>
    Private Sub txtKIKAKU_KUBUN_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtKIKAKU_KUBUN.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            Select Case txtKIKAKU_KUBUN.Text
                Case "1"
                    txtKIKAKU_WARIBIKI.Focus()
                Case "2"
                    btnUPDATE.Focus()
            End Select
        ElseIf e.KeyChar = "1"c Or e.KeyChar = "2"c Or e.KeyChar = vbBack Then
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The discount panel is shown, with an empty discount, only when the value is exactly "1". It
    ''' is hidden for any other text.
    ''' </summary>
    Private Sub txtKIKAKU_KUBUN_TextChanged(sender As Object, e As EventArgs) Handles txtKIKAKU_KUBUN.TextChanged
        pnlWARIBIKI.Visible = False
        Select Case txtKIKAKU_KUBUN.Text
            Case "1"
                pnlWARIBIKI.Visible = True
                txtKIKAKU_WARIBIKI.Text = ""
        End Select
    End Sub
    Private Sub txtKIKAKU_WARIBIKI_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtKIKAKU_WARIBIKI.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            btnUPDATE.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Only the "KANA" search does any work, and it stops when M_ITEM_GET_KANA returns False. With
    ''' an empty KENSAKU_KBN, as btnHYOJI_Click leaves it, nothing happens.
    ''' </summary>
    Private Sub SYOHIN_HYOUJI()
        Try


            Select Case KENSAKU_KBN
                Case "KANA"
                    If M_ITEM_GET_KANA(KENSAKU_KEY, 0) = False Then
                        Exit Sub

                    End If
                Case "BUMON"
            End Select


        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Column widths are locked: the new width is reset to the current one and the change is
    ''' cancelled.
    ''' </summary>
    Private Sub lvwMasterList_ColumnWidthChanging(sender As Object, e As ColumnWidthChangingEventArgs) Handles lvwMasterList.ColumnWidthChanging
        e.NewWidth = Me.lvwMasterList.Columns(e.ColumnIndex).Width
        e.Cancel = True
    End Sub

    Private Sub btnCLOSE2_Click(sender As Object, e As EventArgs) Handles btnCLOSE2.Click


        'ディスプレイ初期化
        Call GAMEN_RESET()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs the checks in order and stops at the first failure, which beeps and shows a message.
    ''' The code checks apply only in add mode, because the code is fixed in change mode.
    ''' </summary>
    Private Sub btnKIKAKU_UPDATE_Click(sender As Object, e As EventArgs) Handles btnUPDATE.Click
        Try
            lblERRMSG.Text = ""

            '■入力チェック

            'new ０．新規追加なら必須チェック
            If lblUPDKBN.Text = "追　加" Then
                If Trim(txtKIKAKU_CODE.Text) = "" Then
                    Call SPKBEEP(5)
                    lblERRMSG.Text = "企画コードが未入力です。"
                    txtKIKAKU_CODE.Focus()
                    Exit Sub
                ElseIf Trim(txtKIKAKU_CODE.Text).Length < 5 Then
                    Call SPKBEEP(5)
                    lblERRMSG.Text = "企画コードは５桁以上伝で設定してください。"
                    txtKIKAKU_CODE.Focus()
                    Exit Sub
                End If
            End If
            M_KIK1.D0010 = txtKIKAKU_CODE.Text

            '企画名称　必須チェック
            If Trim(txtKIKAKU_NAME.Text) = "" Then
                Call SPKBEEP(5)
                lblERRMSG.Text = "企画名称が未入力です。"
                Exit Sub
            ElseIf LenB(txtKIKAKU_NAME.Text) > 40 Then
                Call SPKBEEP(5)
                lblERRMSG.Text = "企画名称が全角２０文字を超えています。"
                Exit Sub
            End If
            M_KIK1.D0020 = txtKIKAKU_NAME.Text.Replace("'", "''")

            '販売期間（開始）　必須チェック
            If Trim(txtKIKAKU_SDATE.Text) = "" Then
                Call SPKBEEP(5)
                lblERRMSG.Text = "販売期間の開始日が未入力です。"
                Exit Sub
            ElseIf IsDate(txtKIKAKU_SDATE.Text) = False Then
                Call SPKBEEP(5)
                lblERRMSG.Text = "販売期間の開始日が不正です。"
                Exit Sub
            End If
            ' The date text is parsed with CDate and stored as eight characters in the order
            ' yyyyMMdd.
            M_KIK1.D0030 = Format(CDate(txtKIKAKU_SDATE.Text).ToString("yyyyMMdd"), "")

            '販売期間（終了）　必須チェック
            If Trim(txtKIKAKU_EDATE.Text) = "" Then
                Call SPKBEEP(5)
                lblERRMSG.Text = "販売期間の終了日が未入力です。"
                Exit Sub
            ElseIf IsDate(txtKIKAKU_EDATE.Text) = False Then
                Call SPKBEEP(5)
                lblERRMSG.Text = "販売期間の終了日が不正です。"
                Exit Sub
            End If
            M_KIK1.D0040 = Format(CDate(txtKIKAKU_EDATE.Text).ToString("yyyyMMdd"), "")

            '販売期間　関係チェック
            If txtKIKAKU_EDATE.Value < txtKIKAKU_SDATE.Value Then
                Call SPKBEEP(5)
                lblERRMSG.Text = "販売期間の開始日と終了日の関係が不正です。"
                Exit Sub
            End If

            ' The record is filled in full here from the controls. These are the values saved, so
            ' the assignments made during the checks above do not reach the write.
            M_KIK1.D0010 = txtKIKAKU_CODE.Text
            M_KIK1.D0020 = txtKIKAKU_NAME.Text
            M_KIK1.D0030 = txtKIKAKU_SDATE.Value.ToString("yyyyMMdd")
            M_KIK1.D0040 = txtKIKAKU_EDATE.Value.ToString("yyyyMMdd")
            ' The category is always saved as "2", the discount as 0 and D0070 as empty, whatever
            ' was typed into the category and discount boxes.
            M_KIK1.D0050 = "2"
            M_KIK1.D0060 = 0
            M_KIK1.D0070 = ""

            ' The mode label text set by btnHYOJI_Click decides between insert and update.
            If lblUPDKBN.Text = "追　加" Then
                If M_KIK1_INS() = False Then
                    Call SPKBEEP(5)
                    lblERRMSG.Text = "企画マスタの追加に失敗しました。"
                    Exit Sub
                Else
                    ' After a successful write, the list is reloaded before the reset. This way
                    ' GAMEN_RESET repaints rows that match the new table.
                    KOUSIN_FLAG = 1
                    Call KIKAKU_HYOUJI()
                    Call GAMEN_RESET()
                End If
            Else
                If M_KIK1_UPD() = False Then
                    Call SPKBEEP(5)
                    lblERRMSG.Text = "企画マスタの変更に失敗しました。"
                    Exit Sub
                Else
                    KOUSIN_FLAG = 1
                    Call KIKAKU_HYOUJI()
                    Call GAMEN_RESET()
                End If
            End If

        Catch ex As Exception
            Call SPKBEEP(5)
            lblERRMSG.Text = "処理に失敗しました。"
            Call TraceOut(Me.Name & " " & ex.Message, 0)
        End Try
    End Sub

    Private Sub btnKIKAKU_CALCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Call GAMEN_RESET()
    End Sub

    ''' <summary>
    ''' Asks for confirmation before deleting the record whose code is in the locked code box.
    ''' </summary>
    Private Sub btnDELETE_Click(sender As Object, e As EventArgs) Handles btnDELETE.Click
        Try
            lblERRMSG.Text = ""

            ' The confirmation text and default answer are passed through shared variables. The
            ' answer is read from frm92KAKUNIN_STS after the modal window closes.
            frm92KAKUNIN_DEFAULT = "NO"
            frm92KAKUNIN_TITLE = "確認"
            frm92KAKUNIN_MSG1 = "この企画を削除しますか？"
            frm92KAKUNIN_MSG2 = ""
            frm92KAKUNIN_MSG3 = ""

            SYS_BLACKBACK_FORM = "frm92KAKUNIN"
            Dim frm As New frm01BACKFORM
            frm.ShowDialog()
            ' SYS_FORM_NAME is set back to this form after the modal flow returns.
            SYS_FORM_NAME = Me.Name     '保険

            '企画削除処理
            If frm92KAKUNIN_STS = "YES" Then
                M_KIK1.D0010 = txtKIKAKU_CODE.Text
                If M_KIK1_DEL() = True Then
                    KOUSIN_FLAG = 1
                    Call KIKAKU_HYOUJI()
                    Call GAMEN_RESET()
                Else
                    Call SPKBEEP(5)
                    lblERRMSG.Text = "企画の削除に失敗しました。"
                End If
            End If

        Catch ex As Exception
            Call SPKBEEP(5)
            lblERRMSG.Text = "処理に失敗しました。"
            Call TraceOut(Me.Name & " " & ex.Message, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Sets Me.Name from SYS_FORM_NAME, which Load set to this form's name, and then opens the next
    ''' form modally.
    ''' </summary>
    Private Sub btnSYOHIN1_Click(sender As Object, e As EventArgs)
        Me.Name = SYS_FORM_NAME
        SYS_BLACKBACK_FORM = "frm73MNT_企画商品"
        Dim frm As New frm03BACKFRM2
        frm.ShowDialog()
    End Sub

    Private Sub btnSYOHIN2_Click(sender As Object, e As EventArgs)

        Me.Name = SYS_FORM_NAME
        Dim frm As New frm73MNT_企画商品
        frm.ShowDialog()
    End Sub

    Private Sub btnSYOHIN3_Click(sender As Object, e As EventArgs)

        Me.Name = SYS_FORM_NAME
        Dim frm As New frm73MNT_企画商品
        frm.ShowDialog()
    End Sub

    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        ' Opens help with the form title and the topic id "H07_01".
        HELP_GAMEN(Me.lblTITLE.Text, "H07_01")
    End Sub
End Class
