' Lets the user pick one patient from a paged list of ten rows, in a mode given by
' frm18患者検索_KUBUN: point-member search, point-member setting, purchase history, or a mode whose
' name starts with 施設 that lists one facility's patients. Load first wires the row and kana-key
' control arrays, then fills the shared table DM_KNJA_TB and count DM_KNJA_CNT through
' KANJYA_KENSAKU, sets intPAGE and intPAGE_MAX, and calls KANJYA_GAMEN_EDIT. The filter pictures
' choose number, kana or birthday matching, and btnKENSAKU reloads the table with that filter and
' repeats the paging steps. A row click copies its table entry into the shared record KAKE_KNJA,
' which btnKAKUTEI then passes on according to the mode, while cancelling leaves KAKE_KNJA.D0010
' at 0.
Option Explicit On

Imports IxneVik.frm00MAIN
Imports System.IO.Directory
Imports System.IO.Path
Imports System.Windows.Forms

Partial Public Class frm18患者検索
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Header prompt above the list; its text is set per mode by KANJYA_KENSAKU and
    ''' btnKENSAKU_Click.
    ''' </summary>
    Public WithEvents lblHDMSG As System.Windows.Forms.Label

    Private Sub frm18患者検索_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Scaling runs only when the factor differs from 1; each button image is enlarged by
        ' SYS_BAI_RITSU before the form itself is resized against the main form.
        If SYS_BAI_RITSU <> 1 Then
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            btnBARCDSET.Image = Magnify(btnBARCDSET.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            btnKAKUTEI.Image = Magnify(btnKAKUTEI.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            btnPOINT.Image = Magnify(btnPOINT.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            btnRIREKI.Image = Magnify(btnRIREKI.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)

            resizeForm(My.Forms.frm00MAIN, Me, Me.Height, Me.Width)
        End If

        ' The previous form name is kept so ME_FormClosing can put it back when this dialog
        ' closes.
        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
        SYS_FORM_NAME = Me.Name
        ' The incoming patient id is saved here because KAKE_KNJA.D0010 is zeroed a few lines
        ' below.
        SYS_KANJYA_KENSAKU = KAKE_KNJA.D0010

        ' btnFOCUS serves only as the focus target used by KANJYA_SENTAKU.
        btnFOCUS.Top = 1000 'FOUCSの位置

        lblTITLE.Text = frm18患者検索_KUBUN
        txtINDATA.Text = ""
        txtINMM.Text = ""
        txtINDD.Text = ""

        ' The birthday panel is placed and hidden; only picJYOEN2_OFF_Click shows it.
        pnlYYMM.Top = 33
        pnlYYMM.Left = 6
        pnlYYMM.Visible = False

        ' Both action buttons stay disabled until KANJYA_SENTAKU accepts a non-blank row.
        btnBARCDSET.Enabled = False
        btnKAKUTEI.Enabled = False
        ' The control arrays must exist before KANJYA_KENSAKU and the row handlers index them.
        HAIRETSU_SETTEI()
        lblPAGE.Text = ""
        KANJYA_KENSAKU()
        intPAGE = 1                             '現在のページ初期化
        ' Ten rows per page, so e.g. 23 patients give Ceiling(2.3) = 3 pages, and 0 patients give
        ' 0 pages.
        intPAGE_MAX = Math.Ceiling(DM_KNJA_CNT / 10)    '最大ページ数
        ' Zeroing after the load makes btnKAKUTEI refuse to proceed until a row has been chosen.
        KAKE_KNJA.D0010 = 0
        ' Called only after the page counters are reset, so the list starts from page 1.
        KANJYA_GAMEN_EDIT()

        'ステータスバーメッセージ消去
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

    End Sub

    Private Sub ME_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Restores the form name saved in Load.
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub
    'まだ患者が選択されていない場合、予め患者データを幾つか読み出す。
    Private Sub KANJYA_KENSAKU()
        ' Loads the unfiltered list for the current mode; a mode name that matches no case and
        ' does not start with 施設 loads nothing, so DM_KNJA_CNT keeps whatever value it had.
        Dim strKUBUN As String
        strKUBUN = frm18患者検索_KUBUN
        Select Case strKUBUN
            ' Both point modes load every member with empty filter arguments and differ only in
            ' the prompt.
            Case "ポイント会員検索", "ポイント会員設定"

                btnKAKUTEI.Image = btnPOINT.Image
                btnBARCDSET.Visible = True

                If strKUBUN = "ポイント会員設定" Then
                    lblHDMSG.Text = "設定変更する会員を選んでください。"
                Else
                    lblHDMSG.Text = "ポイント加減する会員を選んでください。"
                End If

                'ポイント会員転送
                DM_KNJA_GETALL("", "", "", "")


            Case "患者購買履歴検索"

                ' Patients from the current sale details are gathered first, then
                ' DM_KNJA_KOUBAI_GETALL is called with empty filters.
                Call URIAGECHU_KANJYA() '売上中患者ぜんぶ転送

                btnBARCDSET.Visible = False '患者カード挿入時にイベントが走る。
                btnKAKUTEI.Image = btnRIREKI.Image
                lblHDMSG.Text = "表示する患者を選んでください。"

                '売上患者転送
                DM_KNJA_KOUBAI_GETALL("", "")

            Case Else

                ' Mid(...,1,2) tests the first two characters, so any mode name beginning with 施設
                ' lists the patients of the facility whose id is in KAKE_SSET.D0010.
                If Mid(frm18患者検索_KUBUN, 1, 2) = "施設" Then
                    lblHDMSG.Text = "売掛する患者を選んでください。"
                    btnBARCDSET.Visible = False '患者カード挿入時にイベントが走る。
                    '読み込み

                    DM_KNJA_GETALL("SSET", KAKE_SSET.D0010, "", "")

                End If

        End Select
    End Sub

    Private Sub HAIRETSU_SETTEI()
        Dim i As Integer

        Try

            ' ReDim (10) yields eleven slots, 0 to 10; only 0 to 9 are filled and every loop in
            ' this form stops at 9, so slot 10 stays Nothing.
            ReDim lblKANJYA(10) '配列ラベルKANJYA
            lblKANJYA(0) = lblKANJYA01
            lblKANJYA(1) = lblKANJYA02
            lblKANJYA(2) = lblKANJYA03
            lblKANJYA(3) = lblKANJYA04
            lblKANJYA(4) = lblKANJYA05
            lblKANJYA(5) = lblKANJYA06
            lblKANJYA(6) = lblKANJYA07
            lblKANJYA(7) = lblKANJYA08
            lblKANJYA(8) = lblKANJYA09
            lblKANJYA(9) = lblKANJYA10
            ReDim lblKANA(10) '配列ラベルKANA
            lblKANA(0) = lblKANA01
            lblKANA(1) = lblKANA02
            lblKANA(2) = lblKANA03
            lblKANA(3) = lblKANA04
            lblKANA(4) = lblKANA05
            lblKANA(5) = lblKANA06
            lblKANA(6) = lblKANA07
            lblKANA(7) = lblKANA08
            lblKANA(8) = lblKANA09
            lblKANA(9) = lblKANA10
            ReDim lblKANID(10) '配列ラベルKANID
            lblKANID(0) = lblKANID01
            lblKANID(1) = lblKANID02
            lblKANID(2) = lblKANID03
            lblKANID(3) = lblKANID04
            lblKANID(4) = lblKANID05
            lblKANID(5) = lblKANID06
            lblKANID(6) = lblKANID07
            lblKANID(7) = lblKANID08
            lblKANID(8) = lblKANID09
            lblKANID(9) = lblKANID10
            ReDim lblBDAY(10) '配列ラベルBDAY
            lblBDAY(0) = lblBDAY01
            lblBDAY(1) = lblBDAY02
            lblBDAY(2) = lblBDAY03
            lblBDAY(3) = lblBDAY04
            lblBDAY(4) = lblBDAY05
            lblBDAY(5) = lblBDAY06
            lblBDAY(6) = lblBDAY07
            lblBDAY(7) = lblBDAY08
            lblBDAY(8) = lblBDAY09
            lblBDAY(9) = lblBDAY10
            ReDim picBARCD(10) '配列ピクチャーBARCD
            picBARCD(0) = picBARCD01
            picBARCD(1) = picBARCD02
            picBARCD(2) = picBARCD03
            picBARCD(3) = picBARCD04
            picBARCD(4) = picBARCD05
            picBARCD(5) = picBARCD06
            picBARCD(6) = picBARCD07
            picBARCD(7) = picBARCD08
            picBARCD(8) = picBARCD09
            picBARCD(9) = picBARCD10

            ' Each column shares one handler across its ten controls; the handler finds the row by
            ' comparing the sender with the array entries.
            For i = 0 To 9
                AddHandler lblKANJYA(i).Click, AddressOf lblKANJYA_Click
                AddHandler lblKANA(i).Click, AddressOf lblKANA_Click
                AddHandler lblKANID(i).Click, AddressOf lblKANID_Click
                AddHandler lblBDAY(i).Click, AddressOf lblBDAY_Click
                AddHandler picBARCD(i).Click, AddressOf picBARCD_Click
            Next

            ' 51 slots, of which 0 to 49 hold the kana keys.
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

            For i = 0 To 49
                AddHandler btnKANA(i).Click, AddressOf btnKANA_Click
            Next


        Catch ex As Exception
            ' A failure part-way leaves later arrays unfilled or handlers unattached; the error is
            ' only reported.
            Call ERROR_MESSAGE(Me.Name, "HAIRETSU_SETTEI", ex.Message)
        End Try
    End Sub
    '画面キー設定
    Private Sub frm18患者検索_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' This handler sees keys only while KeyPreview is on, which the filter handlers switch off
        ' and btnKENSAKU_KAIJO_Click switches back on.
        Select Case e.KeyData
            Case Keys.Escape 'ESC
                btnCANCEL_Click(sender, e)
            ' F12 and the keypad plus both take the same confirm path as the button.
            Case Keys.F12, Keys.Add  '登録に対応
                btnKAKUTEI_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds DM_KNJA_TB from the sale detail lines: lines with patient id 0 and ids for which
    ''' DM_KNJA_GET returns False are skipped, and every other line appends a record. A patient on
    ''' three detail lines is appended three times. With no usable lines the count becomes 0 and the
    ''' table is left as it was.
    ''' </summary>
    Private Sub URIAGECHU_KANJYA()

        Dim idx As Integer
        Dim intCNT As Integer
        intCNT = 0
        For idx = 0 To URIAGE_MEISAI_CNT - 1

            If URIAGE_MEISAI(idx).D1020 = 0 Then Continue For

            If DM_KNJA_GET(URIAGE_MEISAI(idx).D1020, "") = False Then
                Continue For
            End If
            '売上明細中の患者を患者テーブルに追加
            ReDim Preserve DM_KNJA_TB(intCNT)
            ' The appended record is whatever KAKE_KNJA holds after the successful DM_KNJA_GET
            ' call.
            DM_KNJA_TB(intCNT) = KAKE_KNJA
            intCNT = intCNT + 1
        Next idx
        DM_KNJA_CNT = intCNT
    End Sub

    Private Sub lblKANJYA_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim idx As Integer
        Try
            For idx = 0 To 9
                ' Equals matches the exact control instance, so the index found is the row number
                ' 0 to 9 on the current page.
                If lblKANJYA(idx).Equals(sender) Then
                    KANJYA_SENTAKU(idx)
                End If
            Next
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "lblKANJYA_Click", ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Marks row i of the current page as selected and loads that patient into KAKE_KNJA.
    ''' </summary>
    Private Sub KANJYA_SENTAKU(ByVal i As Integer)
        Dim idx As Integer
        Dim k As Integer

        ' Moving focus to btnFOCUS first lets a control being edited raise its change event before
        ' the selection changes.
        Call btnFOCUS.Focus() 'フォーカスを外す(コントロールのChangeイベント発生のため)
        'ステータスバーメッセージ消去
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        Try
            ' All ten rows are reset to white first, so at most one row is highlighted.
            For idx = 0 To 9
                lblKANJYA(idx).BackColor = Color.White
                lblKANA(idx).BackColor = Color.White
                lblKANID(idx).BackColor = Color.White
                lblBDAY(idx).BackColor = Color.White
            Next

            ' A blank row only clears the highlight; KAKE_KNJA, DM_KNJA_SEL and the button states
            ' keep their previous values.
            If lblKANJYA(i).Text <> "" Then
                lblKANJYA(i).BackColor = Color.LightPink
                lblKANA(i).BackColor = Color.LightPink
                lblKANID(i).BackColor = Color.LightPink
                lblBDAY(i).BackColor = Color.LightPink
                ' Converts the on-page row to a table index, e.g. page 3, row 4 gives (3 - 1) * 10
                ' + 4 = 24.
                k = (intPAGE - 1) * 10 + i
                DM_KNJA_SEL = k

                KAKE_KNJA = DM_KNJA_TB(k)

                ' Enabled together with the selection, undoing the disabling done in Load.
                btnBARCDSET.Enabled = True
                btnKAKUTEI.Enabled = True
                'ボタン押せるように

            End If

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "KANJYA_SENTAKU", ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Same row lookup as lblKANJYA_Click, for the kana column.
    ''' </summary>
    Private Sub lblKANA_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim idx As Integer
        Try
            For idx = 0 To 9
                If lblKANA(idx).Equals(sender) Then
                    KANJYA_SENTAKU(idx)
                End If
            Next
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "lblKANA_Click", ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same row lookup, for the id column.
    ''' </summary>
    Private Sub lblKANID_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim idx As Integer
        Try
            For idx = 0 To 9
                If lblKANID(idx).Equals(sender) Then
                    KANJYA_SENTAKU(idx)
                End If
            Next
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "lblKANA_Click", ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same row lookup, for the birthday column.
    ''' </summary>
    Private Sub lblBDAY_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim idx As Integer
        Try
            For idx = 0 To 9
                If lblBDAY(idx).Equals(sender) Then
                    KANJYA_SENTAKU(idx)
                End If
            Next
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "lblKANA_Click", ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same row lookup, for the barcode pictures.
    ''' </summary>
    Private Sub picBARCD_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim idx As Integer
        Try
            For idx = 0 To 9
                If picBARCD(idx).Equals(sender) Then
                    KANJYA_SENTAKU(idx)
                End If
            Next
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "lblKANA_Click", ex.Message)
        End Try
    End Sub


    Private Sub btnCANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCANCEL.Click
        ' Zeroing means btnKAKUTEI's check, and anything reading KAKE_KNJA after the close, sees
        ' that no patient was chosen.
        KAKE_KNJA.D0010 = 0
        Me.Close()
    End Sub

    Private Sub btnKAKUTEI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKAKUTEI.Click
        ' D0010 is 0 when no row has been chosen since Load zeroed it.
        If KAKE_KNJA.D0010 = 0 Then
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "患者を選んでください。", True)
            Exit Sub
        End If

        Select Case frm18患者検索_KUBUN
            Case "ポイント会員検索"
                ' In point search a member without a D0160 value cannot be used; the form stays
                ' open and shows a message.
                If KAKE_KNJA.D0160 = "" Then
                    DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "バーコード情報を設定してください。", True)
                    Exit Sub
                End If
                ' The member's D0160 and D0130 are handed on through SYS_POINT_ID and SYS_POINT.
                SYS_POINT_ID = KAKE_KNJA.D0160
                SYS_POINT = KAKE_KNJA.D0130
                Me.Close()

            ' The selected patient is copied to DM_KNJA and the screen named in SYS_BLACKBACK_FORM
            ' is opened through frm01BACKFORM; this form closes only after that modal dialog
            ' returns.
            Case "患者購買履歴検索"
                SYS_BLACKBACK_FORM = "frm12購買履歴"
                SYS_PRINT_MODE = "患者"
                DM_KNJA = KAKE_KNJA
                Dim f01BACKFORM As New frm01BACKFORM
                f01BACKFORM.ShowDialog()
                Me.Close()

            ' Point setting and the facility modes simply close, leaving the chosen patient in
            ' KAKE_KNJA.
            Case Else

                Me.Close()

        End Select
    End Sub
    '"番号カナ切替"
    Private Sub picJYOEN0_OFF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picJYOEN0_OFF.Click
        'Vis切替
        picJYOEN0_ON.Visible = True
        ' At most one of the three ON pictures is made visible by these handlers; btnKENSAKU_Click
        ' reads which one is showing to decide the filter kind.
        picJYOEN1_ON.Visible = False
        picJYOEN2_ON.Visible = False
        pnlJYOKEN.Visible = True
        btnKENSAKU_KAIJO.Visible = True
        lblMSG1.Text = "患者番号で絞込"

        pnlYYMM.Visible = False
        txtINDATA.Text = ""
        ' Patient numbers are typed with the IME off, while kana mode switches it to Hiragana.
        txtINDATA.ImeMode = System.Windows.Forms.ImeMode.Off
        txtINDATA.Focus()
        ' With KeyPreview off, keys typed into the filter boxes no longer reach the form's
        ' KeyDown, so Esc, F12 and the keypad plus act as text input rather than cancel or
        ' confirm.
        Me.KeyPreview = False
        SYS_TENKEY_VAL = ""
        ' When KEYBORD_HYOUJI(0) returns True, the search runs at once with the just-cleared text.
        If KEYBORD_HYOUJI(0) = True Then
            Call btnKENSAKU_Click(sender, e)
        End If

    End Sub
    '"番号カナ切替"
    Private Sub picJYOEN1_OFF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picJYOEN1_OFF.Click
        picJYOEN0_ON.Visible = False
        picJYOEN1_ON.Visible = True
        picJYOEN2_ON.Visible = False
        pnlJYOKEN.Visible = True
        btnKENSAKU_KAIJO.Visible = True
        lblMSG1.Text = "カナ名で絞込"
        pnlYYMM.Visible = False
        txtINDATA.Text = ""
        txtINDATA.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        txtINDATA.Focus()
        Me.KeyPreview = False
        ' KANAKEY_SKIP is 1 only while btnKANA_Click calls this handler, which skips
        ' KEYBORD_HYOUJI(1) because that caller fills in the text and searches itself.
        If KANAKEY_SKIP = 0 Then
            If KEYBORD_HYOUJI(1) = True Then
                Call btnKENSAKU_Click(sender, e)
            End If
        End If
    End Sub
    '"番号カナ切替"
    Private Sub picJYOEN2_OFF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picJYOEN2_OFF.Click
        picJYOEN0_ON.Visible = False
        picJYOEN1_ON.Visible = False
        picJYOEN2_ON.Visible = True
        pnlJYOKEN.Visible = True
        btnKENSAKU_KAIJO.Visible = True
        lblMSG1.Text = "誕生日（月日）で絞込"

        ' Birthday mode uses the month and day boxes instead of txtINDATA.
        pnlYYMM.Visible = True
        txtINMM.Text = ""
        txtINDD.Text = ""
        txtINMM.Focus()
        Me.KeyPreview = False
        SYS_TENKEY_VAL = ""
        If KEYBORD_HYOUJI(2) = True Then
            Call btnKENSAKU_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Hides the filter, restores the form shortcuts, and reloads the unfiltered list for the mode
    ''' with paging reset to page 1.
    ''' </summary>
    Private Sub btnKENSAKU_KAIJO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKENSAKU_KAIJO.Click
        'Vis切替
        picJYOEN0_ON.Visible = False
        picJYOEN1_ON.Visible = False
        picJYOEN2_ON.Visible = False
        pnlJYOKEN.Visible = False
        btnKENSAKU_KAIJO.Visible = False
        Me.KeyPreview = True
        KANJYA_KENSAKU()
        intPAGE = 1                             '現在のページ初期化
        intPAGE_MAX = Math.Ceiling(DM_KNJA_CNT / 10)    '最大ページ数

        KANJYA_GAMEN_EDIT()
    End Sub

    Private Sub btnKENSAKU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKENSAKU.Click
        Dim strKUBUN As String
        Dim cmbbdat As String
        strKUBUN = frm18患者検索_KUBUN
        ' Each mode repeats the setup of KANJYA_KENSAKU but passes the filter kind KNJA, KANA or
        ' BDAY; if no ON picture is visible, nothing is loaded and only the paging is reset.
        Select Case strKUBUN
            Case "ポイント会員検索"

                btnKAKUTEI.Image = btnPOINT.Image
                btnBARCDSET.Visible = True

                lblHDMSG.Text = "ポイント加減する会員を選んでください。"

                If picJYOEN0_ON.Visible = True Then
                    Call DM_KNJA_GETALL("KNJA", txtINDATA.Text, "", "")
                ElseIf picJYOEN1_ON.Visible = True Then
                    Call DM_KNJA_GETALL("KANA", txtINDATA.Text, "", "")
                ElseIf picJYOEN2_ON.Visible = True Then
                    ' Builds an MMDD key by left-padding each box to two characters, e.g. month 3
                    ' and day 15 give 0315; an empty box yields just 0, and a three-digit entry
                    ' keeps its last two digits.
                    cmbbdat = Microsoft.VisualBasic.Right("0" & txtINMM.Text, 2) & Microsoft.VisualBasic.Right("0" & txtINDD.Text, 2)
                    Call DM_KNJA_GETALL("BDAY", cmbbdat, "", "")
                End If

            Case "ポイント会員設定"


                btnKAKUTEI.Image = btnPOINT.Image
                btnBARCDSET.Visible = True

                lblHDMSG.Text = "設定変更する会員を選んでください。"

                If picJYOEN0_ON.Visible = True Then
                    Call DM_KNJA_GETALL("KNJA", txtINDATA.Text, "", "")
                ElseIf picJYOEN1_ON.Visible = True Then
                    Call DM_KNJA_GETALL("KANA", txtINDATA.Text, "", "")
                ElseIf picJYOEN2_ON.Visible = True Then
                    cmbbdat = Microsoft.VisualBasic.Right("0" & txtINMM.Text, 2) & Microsoft.VisualBasic.Right("0" & txtINDD.Text, 2)
                    Call DM_KNJA_GETALL("BDAY", cmbbdat, "", "")
                End If

            Case "患者購買履歴検索"

                ' Sale-detail patients are gathered before the filtered purchase-history load, as
                ' in KANJYA_KENSAKU.
                URIAGECHU_KANJYA() '売上中患者ぜんぶ転送

                btnKAKUTEI.Image = btnRIREKI.Image
                lblHDMSG.Text = "表示する患者を選んでください。"

                If picJYOEN0_ON.Visible = True Then
                    Call DM_KNJA_KOUBAI_GETALL("KNJA", txtINDATA.Text)
                ElseIf picJYOEN1_ON.Visible = True Then
                    Call DM_KNJA_KOUBAI_GETALL("KANA", txtINDATA.Text)
                ElseIf picJYOEN2_ON.Visible = True Then
                    cmbbdat = Microsoft.VisualBasic.Right("0" & txtINMM.Text, 2) & Microsoft.VisualBasic.Right("0" & txtINDD.Text, 2)
                    Call DM_KNJA_KOUBAI_GETALL("BDAY", cmbbdat)
                End If


            Case Else

                ' Facility mode ignores the filter inputs and reloads the whole facility list.
                If Mid(frm18患者検索_KUBUN, 1, 2) = "施設" Then
                    lblHDMSG.Text = "売掛する患者を選んでください。"
                    btnBARCDSET.Visible = False
                    DM_KNJA_GETALL("SSET", KAKE_SSET.D0010, "", "")


                End If

        End Select

        ' Paging is reset after every search because the row count may have changed.
        intPAGE = 1                             '現在のページ初期化
        intPAGE_MAX = Math.Ceiling(DM_KNJA_CNT / 10)    '最大ページ数

        KANJYA_GAMEN_EDIT()
    End Sub

    ''' <summary>
    ''' An on-screen kana key switches to kana filtering and searches for its caption at once.
    ''' </summary>
    Private Sub btnKANA_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim idx As Integer
        For idx = 0 To 49
            If btnKANA(idx).Equals(sender) Then
                ' Keys with no caption do nothing.
                If btnKANA(idx).Text = "" Then Exit Sub
                ' Set around the call so picJYOEN1_OFF_Click does not call KEYBORD_HYOUJI(1); it
                ' is reset straight afterwards so that later mode switches still call it.
                KANAKEY_SKIP = 1
                Call picJYOEN1_OFF_Click(sender, e)
                KANAKEY_SKIP = 0
                txtINDATA.Text = btnKANA(idx).Text
                ' Caret placed after the inserted text.
                txtINDATA.SelectionStart = txtINDATA.Text.Length '文字列の最後に移動
                txtINDATA.SelectionLength = 0 '選択を解除する

                ' The search reads txtINDATA, so it must run after the caption has been copied in.
                Call btnKENSAKU_Click(sender, e)
                Exit For
            End If
        Next
    End Sub
End Class
