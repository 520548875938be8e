''' <summary>
''' Maintains the store master: on load every store is read with M_TENP_GETALL and listed by
''' ICHIRAN_HYOUJI. Entering or clicking a store code runs btnHYOJI_Click, which looks the code up
''' with M_TENP_GET and opens the edit panel in new or change mode, recording the mode in lblUPDKBN.
''' btnUPDATE_Click and btnDELETE_Click write through the shared M_TENP record, then reload the list
''' and clear the screen. SELIDX tracks the highlighted list row. SYS_MSTUPD_FLG records any
''' successful write, so closing the form can upload the master. SYS_FORM_NAME is saved on load and
''' restored on close, so those two events work as a pair.
''' </summary>
Public Class frm84MNT_店舗
    ''' <summary>
    ''' Index of the row highlighted in pink, or -1 for none; it indexes both lvwICHIRAN and
    ''' M_TENP_TB, which works because ICHIRAN_HYOUJI adds exactly one row per table entry in table
    ''' order.
    ''' </summary>
    Private SELIDX As Integer
#Region "コントロールのイベント"
    Private Sub frm84MNT_店舗_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Button images and form size are scaled only when the display ratio differs from 1.0,
            ' so the default layout is left untouched.
            If SYS_BAI_RITSU <> 1.0 Then
                Me.btnCANCEL.Image = Magnify(Me.btnCANCEL.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnDELETE.Image = Magnify(Me.btnDELETE.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnUPDATE.Image = Magnify(Me.btnUPDATE.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnTSUIKA.Image = Magnify(Me.btnTSUIKA.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnHENKO.Image = Magnify(Me.btnHENKO.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)

                Call resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
            End If

            Call TraceOut("【" & Me.Name & "】開始", 0)
            ' The previous form name is kept so ME_FormClosing can put it back when this screen
            ' closes.
            SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
            SYS_FORM_NAME = Me.Name
            If M_SYSF_TB(15).PARA1 = "1" Then
                Me.TopMost = True
            End If
            ' Reset on every open, so closing uploads only if this session actually saved or
            ' deleted a store.
            SYS_MSTUPD_FLG = False
            ' Set before GAMEN_CLEAR so it does not try to reset the colour of a row in a list
            ' that has not been filled yet.
            SELIDX = -1
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
            Call GAMEN_CLEAR()
            ' The second panel is shown only when the chain code is greater than zero.
            If M_CHAIN.CHACODE > 0 Then
                Panel2.Visible = True
            Else
                Panel2.Visible = False
            End If
            ' The list is filled only when loading succeeds; otherwise it stays empty.
            If M_TENP_GETALL("") = True Then
                Call ICHIRAN_HYOUJI()
            End If
            Me.ActiveControl = Me.txtCODE
            ' Assigning an empty context menu replaces the default right-click menu of the code
            ' box.
            Me.txtCODE.ContextMenu = New ContextMenu()
            Me.ToolTip1.SetToolTip(Me.txtNAME, "")
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "frm84MNT_関連店舗_Load", ex.Message)
        End Try
    End Sub

    Private Sub ME_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Call TraceOut("【" & Me.Name & "】終了", 0)
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub

    Private Sub frm84MNT_店舗_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Escape cancels the edit when the edit panel is open and closes the form otherwise. F9
        ' deletes only while the delete button is visible, which means an existing store is
        ' loaded. The numeric-pad plus key and F12 both save.
        Select Case e.KeyData
            Case Keys.Escape
                If Me.Panel1.Visible = True Then
                    Call btnCANCEL_Click(sender, e)
                Else
                    Call btnCLOSE_Click(sender, e)
                End If
            Case Keys.F9
                If Me.btnDELETE.Visible = True Then
                    Call btnDELETE_Click(sender, e)
                End If
            Case Keys.Add, Keys.F12
                Call btnUPDATE_Click(sender, e)
        End Select
    End Sub
#End Region

#Region "画面関数"
    Private Sub GAMEN_CLEAR()
        ' The bounds check guards against a stale SELIDX once the list has been rebuilt with fewer
        ' rows.
        If SELIDX > -1 AndAlso SELIDX < lvwICHIRAN.Items.Count Then lvwICHIRAN.Items(SELIDX).BackColor = Color.White

        Me.txtCODE.ReadOnly = False
        Me.btnHYOJI.Visible = True
        Me.txtCODE.Text = ""
        Me.txtCODE.Focus()
        Me.lblUPDKBN.Text = ""
        Me.lblUPDKBN.Visible = False
        Me.txtNAME.Text = ""
        Me.btnDELETE.Visible = False
        Me.Panel1.Visible = False
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
    End Sub
    Private Sub ICHIRAN_HYOUJI()
        Dim I As Integer

        lvwICHIRAN.FullRowSelect = True
        lvwICHIRAN.Items.Clear()
        ' Each row holds a blank first column, the store code and the store name, in table order.
        For I = 0 To M_TENP_CNT - 1
            lvwICHIRAN.Items.Add(New ListViewItem(New String() _
                {New String(CType("", Char())), _
                 New String(CType(CStr(M_TENP_TB(I).D0010), Char())), _
                 New String(CType(M_TENP_TB(I).D0020, Char()))}))
        Next I
    End Sub
#End Region
#Region "ボタン・リストボックスのイベント"
    Private Sub btnHYOJI_Click(sender As Object, e As EventArgs) Handles btnHYOJI.Click
        Try
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
            ' The empty check must come first, because CLng on an empty string throws. A code of
            ' zero is rejected separately. Any exception raised here is reported through
            ' ERROR_MESSAGE.
            If Me.txtCODE.Text = "" Then
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "店舗コードが未入力です。", True)
                Me.txtCODE.Focus()
                Exit Sub
            End If
            If CLng(Me.txtCODE.Text) = 0 Then
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "店舗コードが不正です。", True)
                Me.txtCODE.Focus()
                Exit Sub
            End If

            Me.txtCODE.ReadOnly = True
            Me.btnHYOJI.Visible = False
            Me.Panel1.Visible = True
            ' A failed lookup means new-registration mode. A hit fills the fields from M_TENP,
            ' which this branch reads as loaded by the lookup.
            If Not M_TENP_GET(CInt(Me.txtCODE.Text), 0) Then
                Me.lblUPDKBN.Text = "新規登録"
                Me.lblUPDKBN.Visible = True
                Me.txtNAME.Text = ""
                Me.txtRYAK.Text = ""
                Me.txtUSERID.Text = ""
                Me.lblUSERNAME.Text = ""
                Me.txtDISP.Text = ""
                ' The add icon marks the mode visually. btnUPDATE_Click decides between insert and
                ' update from the lblUPDKBN text, not from the image.
                Me.btnUPDATE.Image = Me.btnTSUIKA.Image
                Me.btnDELETE.Visible = False
            Else
                SELIDX = -1
                ' The whole table is scanned, pinking the matching row and resetting every other
                ' row to white. If a code occurred twice, SELIDX would end at the last match.
                For I As Integer = 0 To M_TENP_CNT - 1
                    If M_TENP_TB(I).D0010 = CDbl(Me.txtCODE.Text) Then
                        lvwICHIRAN.Items(I).BackColor = Color.LightPink
                        SELIDX = I
                    Else
                        lvwICHIRAN.Items(I).BackColor = Color.White
                    End If
                Next I

                Me.lblUPDKBN.Text = "変更"
                Me.lblUPDKBN.Visible = True
                Me.txtNAME.Text = M_TENP.D0020
                Me.txtRYAK.Text = M_TENP.D0030
                Me.txtUSERID.Text = ""
                Me.lblUSERNAME.Text = ""
                Me.txtPASSWORD.Text = ""
                ' User IDs are stored without an offset and shown with 10000 added; for example, a
                ' stored "25" appears as "10025". The password box is always cleared, so it must
                ' be typed again on each edit.
                If M_TENP.D0040 <> "" AndAlso IsNumeric(M_TENP.D0040) Then
                    Me.txtUSERID.Text = CStr(10000 + CDbl(M_TENP.D0040))
                    If W_ONPOSUSR_GET(M_TENP.D0040) Then
                        Me.lblUSERNAME.Text = W_ONPOSUSR.USERNAME
                    End If
                End If
                Me.txtDISP.Text = M_TENP.D0050
                Me.btnUPDATE.Image = Me.btnHENKO.Image
                Me.btnDELETE.Visible = True
            End If
            Me.txtNAME.Focus()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Call ERROR_MESSAGE(Me.Name, "btnHYOJI_Click", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Clicking a row copies its code into the code box and runs the same lookup as the display
    ''' button.
    ''' </summary>
    Private Sub lvwICHIRAN_Click(sender As Object, e As EventArgs) Handles lvwICHIRAN.Click
        Try
            If lvwICHIRAN.SelectedItems.Count = 0 Then
            Else
                SELIDX = lvwICHIRAN.SelectedItems.Item(0).Index
                Me.txtCODE.Text = CStr(M_TENP_TB(SELIDX).D0010)
                If Me.txtCODE.Text <> "" Then
                    Call btnHYOJI_Click(sender, e)
                End If
            End If
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "lvwICHIRAN_KeyPress", ex.Message)
        End Try
    End Sub

    Private Sub txtCODE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCODE.KeyPress
        ' Enter runs the lookup. Other keys pass only if they are digits or backspace; everything
        ' else is swallowed.
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            Call btnHYOJI_Click(sender, e)
            Exit Sub
        End If
        If e.KeyChar < "0"c Or "9"c < e.KeyChar Then
            If e.KeyChar <> vbBack Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtNAME_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNAME.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            Call Me.btnUPDATE.Focus()
            Exit Sub
        End If
        ' Commas and double quotes are blocked in the store name. Enter moves focus to the save
        ' button instead of saving.
        If e.KeyChar = "," Or e.KeyChar = """" Then
            e.Handled = True
        End If
    End Sub

    Private Sub btnUPDATE_Click(sender As Object, e As EventArgs) Handles btnUPDATE.Click
        If Trim(Me.txtNAME.Text) = "" Then
            Call SPKBEEP(4)
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "店舗名が未入力です。", True)
            Exit Sub
        End If
        ' The user ID is optional. When given, it must be numeric and at least 10000, and
        ' subtracting 10000 must give a registered user; for example, 10025 looks up "25". The
        ' typed password must also equal that user's stored password. Each failure stops the save
        ' with its own message.
        If Me.txtUSERID.Text <> "" Then 'ユーザー指定
            If IsNumeric(Me.txtUSERID.Text) Then
                Dim IDW As Integer = CInt(Me.txtUSERID.Text)

                If IDW < 10000 Then
                    Call SPKBEEP(4)
                    Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "ユーザーIDが不正です。", True)
                    Exit Sub
                End If
                If Not W_ONPOSUSR_GET(CStr(IDW - 10000)) Then
                    Call SPKBEEP(4)
                    Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "ユーザーIDが未登録です。", True)
                    Exit Sub
                End If
                If Me.txtPASSWORD.Text = "" Then
                    Call SPKBEEP(4)
                    Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "パスワードを入力してください。", True)
                    Exit Sub
                End If
                If Me.txtPASSWORD.Text <> W_ONPOSUSR.PASSWORD Then
                    Call SPKBEEP(4)
                    Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "パスワードが一致しません。", True)
                    Exit Sub
                End If
            Else
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "ユーザーIDが不正です。", True)
                Exit Sub
            End If
        End If
        ' The screen fields are copied into the shared M_TENP record before the insert or update
        ' reads it. The user ID is stored back without its 10000 offset.
        M_TENP.D0010 = CInt(Me.txtCODE.Text)
        M_TENP.D0020 = Me.txtNAME.Text
        M_TENP.D0030 = Me.txtRYAK.Text
        If Me.txtUSERID.Text = "" Then
            M_TENP.D0040 = ""
        Else
            M_TENP.D0040 = CStr(CInt(Me.txtUSERID.Text) - 10000)
        End If
        M_TENP.D0050 = Me.txtDISP.Text
        ' The insert or update path is chosen from the label text set by btnHYOJI_Click.
        If Me.lblUPDKBN.Text = "新規登録" Then
            If Not M_TENP_INS() Then
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "店舗の登録に失敗しました。", True)
                Exit Sub
            End If
        Else
            If Not M_TENP_UPD() Then
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "店舗の更新に失敗しました。", True)
                Exit Sub
            End If
        End If
        ' The change flag is set right after a successful write. The list is rebuilt and the
        ' screen cleared only if reloading succeeds; otherwise the edit panel stays as it is.
        SYS_MSTUPD_FLG = True
        If M_TENP_GETALL("") Then
            Call ICHIRAN_HYOUJI()
            Call GAMEN_CLEAR()
        End If
    End Sub
    Private Sub btnDELETE_Click(sender As Object, e As EventArgs) Handles btnDELETE.Click

        ' The confirmation dialog takes its settings from globals, with NO as the default answer,
        ' and is shown modally through frm01BACKFORM. The answer is then read back from
        ' frm92KAKUNIN_STS.
        frm92KAKUNIN_DEFAULT = "NO"
        frm92KAKUNIN_TITLE = "確認"
        frm92KAKUNIN_MSG1 = "この店舗を削除しますか？"
        frm92KAKUNIN_MSG2 = ""
        SYS_BLACKBACK_FORM = "frm92KAKUNIN"
        Dim W_BLACKFORM As New frm01BACKFORM
        W_BLACKFORM.ShowDialog()
        W_BLACKFORM.Dispose()
        If frm92KAKUNIN_STS = "YES" Then
            ' Deletion is keyed by the store code alone.
            M_TENP.D0010 = CInt(Me.txtCODE.Text)
            If M_TENP_DEL() Then
                SYS_MSTUPD_FLG = True
                If M_TENP_GETALL("") Then
                    Call ICHIRAN_HYOUJI()
                    Call GAMEN_CLEAR()
                End If
            Else
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "店舗マスタの削除に失敗しました。", True)
            End If
        End If
    End Sub
    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Call GAMEN_CLEAR()
    End Sub
    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCLOSE.Click
        ' An upload happens only when this session changed the master, uploading is enabled and a
        ' fresh reload succeeds. A failed upload is only logged, and the form closes either way.
        If SYS_MSTUPD_FLG AndAlso SYS_MST_UPLOAD AndAlso M_TENP_GETALL("") Then
            If M_TENPO_UPLORD() = False Then
                Call TraceOut("店舗マスタのアップロードに失敗しました", 0)
            Else
                Call TraceOut("店舗マスタをアップロードしました", 0)
            End If
        End If
        Me.Close()
    End Sub
#End Region

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        ' Opens help using the screen title and this screen's help topic key.
        Call HELP_GAMEN(lblTITLE.Text, "H10_12")
    End Sub
End Class
