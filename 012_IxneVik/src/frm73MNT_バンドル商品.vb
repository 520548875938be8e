''' <summary>
''' Maintains the member items of bundle entries. At load, each M_MIX1 bundle is listed in
''' cmbBDL_CODE. Choosing one loads its M_MIX2 rows into lvwICHIRAN through ICHIRAN_HYOUJI. A code
''' is then typed, taken from a clicked row or returned by the search dialog, and btnHYOJI_Click
''' switches the detail panel into add or change mode. btnUPDATE_Click inserts or updates the row,
''' and btnDELETE_Click removes it after confirmation; both reload the list and return to code entry
''' through GAMEN_CLEAR, with the shared records M_MIX1 and M_MIX2 carrying the chosen bundle and
''' item between handlers.
''' </summary>
Public Class frm73MNT_バンドル商品
    ''' <summary>
    ''' Held at 1 while Load fills the controls, so the combo's selection handler ignores events
    ''' raised during filling.
    ''' </summary>
    Dim START_KBN As Integer = 0
    Dim strKIKAKU As String
    ''' <summary>
    ''' Index of the highlighted list row, -1 when none; it is reset whenever the list is rebuilt,
    ''' because an old index may no longer exist.
    ''' </summary>
    Dim SELIDX As Integer

    Private Sub frm73MNT_バンドル商品_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            'フォームのサイズ調整
            If SYS_BAI_RITSU <> 1 Then
                ' When the scale factor is not 1, every button image is enlarged by it with
                ' bicubic interpolation, and the form is resized relative to frm00MAIN.
                btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                btnDELETE.Image = Magnify(btnDELETE.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                btnUPDATE.Image = Magnify(btnUPDATE.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                btnTSUIKA.Image = Magnify(btnTSUIKA.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                btnHENKO.Image = Magnify(btnHENKO.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
            End If

            TraceOut("【" & Me.Name & "】開始", 0)
            ' The previous form name is kept before this form's name is stored as the current one.
            SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
            SYS_FORM_NAME = Me.Name
            START_KBN = 1

            ' The form stays on top only when row 15 of the system table has PARA1 set to "1".
            If M_SYSF_TB(15).PARA1 = "1" Then
                Me.TopMost = True
            End If

            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

            START_KBN = 1
            SELIDX = -1
            GAMEN_CLEAR()

            'コンボボックスのクリア
            cmbBDL_CODE.Items.Clear()

            ' Rows are added in the same order as M_MIX1_TB, so the combo's SelectedIndex later
            ' indexes M_MIX1_TB directly.
            If M_MIX1_GETALL() Then
                For I As Integer = 0 To M_MIX1_CNT - 1
                    Dim strBuff As String = ""

                    ' The eight-character D0080 and D0090 are split 4/2/2 with slashes, so
                    ' "12345678" becomes "1234/56/78", giving "start～end".
                    strBuff = strBuff & Mid(M_MIX1_TB(I).D0080, 1, 4) & "/" & Mid(M_MIX1_TB(I).D0080, 5, 2) & "/" & Mid(M_MIX1_TB(I).D0080, 7, 2) & "～"
                    strBuff = strBuff & Mid(M_MIX1_TB(I).D0090, 1, 4) & "/" & Mid(M_MIX1_TB(I).D0090, 5, 2) & "/" & Mid(M_MIX1_TB(I).D0090, 7, 2)

                    ' The code is padded with five spaces and cut to five characters, so "AB"
                    ' becomes "AB" plus three spaces and "ABCDEFG" becomes "ABCDE", keeping the
                    ' names aligned.
                    strBuff = strBuff & "【 " & Strings.Left(M_MIX1_TB(I).D0010 + Space(5), 5) & " 】"
                    strBuff = strBuff & M_MIX1_TB(I).D0020

                    cmbBDL_CODE.Items.Add(strBuff)
                Next
            End If

            txtCODE.Text = ""

            ' Selection events are accepted again only after the combo is filled; the empty
            ' ContextMenu replaces the text box's default right-click menu.
            START_KBN = 0
            txtCODE.ContextMenu = New System.Windows.Forms.ContextMenu
            START_KBN = 0
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "frm73MNT_バンドル商品_Load", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns to the code-entry state: the code is editable again, the detail panel and delete
    ''' button are hidden, and the add/change label is blanked.
    ''' </summary>
    Private Sub GAMEN_CLEAR()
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

    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCLOSE.Click

        Me.Close()

    End Sub

    Private Sub cmbBDL_CODE_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBDL_CODE.SelectedIndexChanged

        ' Skips selections made while Load is still running.
        If START_KBN = 1 Then
            Exit Sub
        End If

        If cmbBDL_CODE.SelectedIndex < 0 Then
            Exit Sub
        End If

        ' Works only because combo rows mirror M_MIX1_TB order.
        M_MIX1 = M_MIX1_TB(cmbBDL_CODE.SelectedIndex)

        '種別
        Select Case M_MIX1.D0030
            ' Type "1" hides Panel1 and two labels and widens Label14; type "2" shows them and
            ' narrows it; any other value only blanks the type text and keeps the previous layout.
            Case "1"
                lblBDL_KUBUN.Text = "ミックスマッチ"

                Panel1.Visible = False
                Label8.Visible = False
                Label35.Visible = False
                Label14.Left = 939
                Label14.Width = 70
            Case "2"       'セット
                lblBDL_KUBUN.Text = "セット"

                Panel1.Visible = True
                Label8.Visible = True
                Label35.Visible = True
                Label14.Left = 990
                Label14.Width = 19
            Case Else
                lblBDL_KUBUN.Text = ""

        End Select
        lblBDL_SUR.Text = M_MIX1.D0040
        lblBDL_KIN.Text = M_MIX1.D0050.ToString("#,0")

        '値引額と販売価格
        Select Case M_MIX1.D0060
            Case "1"  '販売価格
                lblBDL_KBN.Text = "販売価格"
            Case "2"  '値引額
                lblBDL_KBN.Text = "値引額"
            Case Else
                lblBDL_KBN.Text = ""
        End Select

        ' The list is redrawn only when retrieving this bundle's rows returns True.
        If M_MIX2_GETALL(M_MIX1.D0010) Then
            ICHIRAN_HYOUJI()
        End If

        ' Any pending edit is dropped, and the screen goes back to code entry for the newly chosen
        ' bundle.
        txtCODE.Text = ""
        lblCODE.Visible = False
        txtCODE.Visible = True
        btnHYOJI.Visible = True
        txtCODE.ReadOnly = False
        btnCLOSE.Visible = True
        pnlSYOHIN_KEY.Visible = True
        pnlSYOHIN_MEISAI.Visible = False
        txtCODE.Focus()

    End Sub

    Private Sub ICHIRAN_HYOUJI()

        '表示領域のCLEAR
        lvwICHIRAN.FullRowSelect = True
        lvwICHIRAN.Items.Clear()
        ' The rows are rebuilt, so the old highlight index is dropped.
        SELIDX = -1

        For I As Integer = 0 To M_MIX2_CNT - 1
            Dim strKIKAKU As String = ""


            '品揃No
            Select Case M_MIX1.D0030
                ' The 品揃No column is filled only for set bundles and left blank for every other
                ' type.
                Case "1"
                    strKIKAKU = ""
                Case "2"       'セット
                    strKIKAKU = M_MIX2_TB(I).D0030
                Case Else
                    strKIKAKU = ""
            End Select
            lvwICHIRAN.Items.Add(New ListViewItem(New String() {New String(M_MIX2_TB(I).SNAME), New String(M_MIX2_TB(I).BAIKA.ToString("#,0")), New String(strKIKAKU)}))

        Next

    End Sub

    Private Sub lvwICHIRAN_Click(sender As Object, e As EventArgs) Handles lvwICHIRAN.Click
        Try

            'リストボックスのカーソルがない場合は終了
            If lvwICHIRAN.SelectedItems.Count = 0 Then Exit Sub

            ' Only one row stays pink; the earlier one is restored to white first.
            If SELIDX >= 0 Then
                'SELECT元の行の色を戻す
                lvwICHIRAN.Items(SELIDX).BackColor = Drawing.Color.White
            End If
            SELIDX = lvwICHIRAN.SelectedItems(0).Index
            lvwICHIRAN.Items(SELIDX).BackColor = Drawing.Color.LightPink

            ' M_MIX2_TB(SELIDX) is valid because ICHIRAN_HYOUJI adds the rows in table order; the
            ' code is then shown as if entered by hand.
            txtCODE.Text = M_MIX2_TB(SELIDX).D0020
            btnHYOJI_Click(sender, e)


        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "lvwICHIRAN_KeyPress", ex.Message)
        End Try
    End Sub

    Private Sub btnKENSAKU_Click(sender As Object, e As EventArgs) Handles btnKENSAKU.Click
        ' The search screen opens inside frm01BACKFORM, chosen by name through globals, and
        ' returns its result in SYS_KANAKEY_RET and SYS_KANAKEY_VAL.
        SYS_BLACKBACK_FORM = "frm13商品検索"
        frm13KENSAKU_MODE = "売価単価"
        Dim frm As New frm01BACKFORM
        frm.ShowDialog()

        txtCODE.Focus()
        ' Only a search closed with Enter fills in the code and opens the detail.
        If SYS_KANAKEY_RET = "Enter" Then
            txtCODE.Text = SYS_KANAKEY_VAL

            btnHYOJI_Click(sender, e)
            txtSHINAZOROE.Focus()
        End If
    End Sub

    Private Sub btnHYOJI_Click(sender As Object, e As EventArgs) Handles btnHYOJI.Click

        Try
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

            If txtCODE.Text = "" Then
                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "商品コードが未入力です。", True)
                txtCODE.Focus()
                Exit Sub
            End If

            '対象商品の登録を確認する
            If Not M_MIX2_GET(M_MIX1.D0010, txtCODE.Text) Then
                '追加モード
                lblUPDKBN.Text = "追加"
                ' Add mode applies when this bundle has no row for the code; btnUPDATE_Click later
                ' reads this label text to pick insert or update.
                lblUPDKBN.Visible = True
                '商品存在チェック
                If Not M_ITEM_GET(txtCODE.Text) Then
                    SPKBEEP(4)
                    DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "商品コードが未登録です。", True)
                    txtCODE.Focus()
                    Exit Sub
                End If
                ' In add mode, the name and price come from the item master, which must hold the
                ' code.
                lblSNAME.Text = M_ITEM.D0020
                lblBAIKA.Text = M_ITEM.D0050.ToString("#,0")
                txtSHINAZOROE.Text = ""

                btnDELETE.Visible = False
                ' The update button borrows its picture from btnTSUIKA or btnHENKO to show which
                ' action it will perform.
                btnUPDATE.Image = btnTSUIKA.Image
            Else
                lblUPDKBN.Text = "変更"
                lblUPDKBN.Visible = True
                ' In change mode, the values come from M_MIX2 as filled by M_MIX2_GET.
                lblSNAME.Text = M_MIX2.SNAME
                lblBAIKA.Text = M_MIX2.BAIKA.ToString("#,0")
                txtSHINAZOROE.Text = M_MIX2.D0030

                btnDELETE.Visible = True
                btnUPDATE.Image = btnHENKO.Image
            End If

            ' The code stays locked and Close stays hidden until save, delete or cancel calls
            ' GAMEN_CLEAR.
            txtCODE.ReadOnly = True
            btnHYOJI.Visible = False
            btnCLOSE.Visible = False
            pnlSYOHIN_MEISAI.Visible = True
            txtSHINAZOROE.Focus()

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "btnHYOJI_Click", ex.Message)
        End Try

    End Sub

    Private Sub btnUPDATE_Click(sender As Object, e As EventArgs) Handles btnUPDATE.Click

        ' The 品揃No input is required and checked only for set bundles.
        If M_MIX1.D0030 = "2" Then
            If txtSHINAZOROE.Text = "" Then
                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "品揃えNoが未入力です。", True)
                Exit Sub
            End If

            ' IsNumeric accepts any numeric form, so "12" and "1.5" both pass.
            If Not IsNumeric(txtSHINAZOROE.Text) Then
                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "品揃えNoが不正です。", True)
                Exit Sub
            End If
        End If

        M_MIX2.D0010 = M_MIX1.D0010
        M_MIX2.D0020 = txtCODE.Text
        ' Non-set bundles always store "0" as 品揃No.
        If M_MIX1.D0030 = "2" Then
            M_MIX2.D0030 = txtSHINAZOROE.Text
        Else
            M_MIX2.D0030 = CStr(0)
        End If
        M_MIX2.D0040 = ""
        ' Insert or update follows the mode set by btnHYOJI_Click; on failure the panel stays open
        ' for retry.
        If lblUPDKBN.Text = "追加" Then
            If Not M_MIX2_INS() Then
                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "バンドル対象の商品の登録に失敗しました。", True)
                Exit Sub
            End If
        Else
            If Not M_MIX2_UPD() Then
                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "バンドル対象の商品の更新に失敗しました。", True)
                Exit Sub
            End If
        End If

        ' After saving, the list is reloaded from storage and the screen is cleared.
        If M_MIX2_GETALL(M_MIX1.D0010) Then
            ICHIRAN_HYOUJI()
        End If
        GAMEN_CLEAR()

    End Sub

    Private Sub btnDELETE_Click(sender As Object, e As EventArgs) Handles btnDELETE.Click
        ' The confirmation dialog is driven through globals, with "NO" as the default answer.
        frm92KAKUNIN_DEFAULT = "NO"
        frm92KAKUNIN_TITLE = "確認"
        frm92KAKUNIN_MSG1 = "この商品をバンドルの対象から削除しますか？"
        frm92KAKUNIN_MSG2 = ""
        SYS_BLACKBACK_FORM = "frm92KAKUNIN"
        Dim frm As New frm01BACKFORM
        frm.ShowDialog()
        ' Only an explicit "YES" deletes; the delete button is shown only in change mode, after
        ' M_MIX2 was loaded for the entered code.
        If frm92KAKUNIN_STS = "YES" Then
            If M_MIX2_DEL() Then
                If M_MIX2_GETALL(M_MIX1.D0010) Then
                    ICHIRAN_HYOUJI()
                End If
                GAMEN_CLEAR()
            Else
                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "バンドル対象商品の削除に失敗しました。", True)
            End If
        End If
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click

        ' Discards the entry without saving and returns to code entry.
        GAMEN_CLEAR()

    End Sub

    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        HELP_GAMEN(lblTITLE.Text, "H07_04")
    End Sub
End Class
