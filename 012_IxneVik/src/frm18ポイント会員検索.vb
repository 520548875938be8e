' Drives a point-member search screen. On load it scales the button images, copies the legacy
' member records into the point-member table one time only, wires the ten result rows and fifty
' kana buttons to click handlers, and shows the first page. A row click goes through
' KANJYA_SENTAKU. That routine either selects the member, keeping it in POINT_KAIIN and switching
' the button set through DSP_PFKEY, or, while M_PMST_ASSYUKU is 1, merges the selected member into
' the clicked one. SYS_FORM_NAME is swapped on load and restored on close.
Imports System.Drawing.Drawing2D
Imports IxneVik.mod00MAIN
Imports IxneVik.mod20COMMON
Imports IxneVik.mod05COMMON
Imports IxneVik.mod70MPOSMST
Imports IxneVik.mod72MPOSDAT
Imports IxneVik.mod74DBマスタ定義
Imports IxneVik.mod78NSIPS
Imports IxneVik.mod22Resize

Partial Public Class frm18ポイント会員検索
    Inherits System.Windows.Forms.Form

    Public WithEvents Label7 As System.Windows.Forms.Label

    '会員を選択している場合、選択した会員
    Private Sub frm18ポイント会員検索_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Dim i As Integer
        ''*************************************************************************** 
        ''*　機能：フォームロード時処理　　　　　　　　　　　　　　　　　　　　　　*
        ''*　　　　その他の初期化処理を行ない、初期表示を行う　　　　　　　　　　　*
        ''*　返送値：なし　　　　　　　　　　　　　　　　　　　　　　　　　　　　　*
        ''*　備考：　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　*
        ''*************************************************************************** 
        '画面の初期処理
        lblTITLE.Text = frm18患者検索_KUBUN

        '解像度に合わせて画面の拡大処理
        If SYS_BAI_RITSU <> 1 Then
            ' When the scale factor is not 1, each button image is replaced by a bicubic-magnified
            ' copy and the form is resized against the main form. The spare images (btnPMSTADD1/2,
            ' btnCANCEL1/2, btnPOINT) are scaled as well, because DSP_PFKEY and KANJYA_SENTAKU
            ' later copy them onto the visible buttons and they must match in size.
            btnPMSTADD.Image = Magnify(btnPMSTADD.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            btnPMSTADD1.Image = Magnify(btnPMSTADD1.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            btnPMSTADD2.Image = Magnify(btnPMSTADD2.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            btnSYOKAI.Image = Magnify(btnSYOKAI.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            btnRIREKI.Image = Magnify(btnRIREKI.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            btnCANCEL1.Image = Magnify(btnCANCEL1.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            btnCANCEL2.Image = Magnify(btnCANCEL2.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            btnTOUGOU.Image = Magnify(btnTOUGOU.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            btnBARCDSET.Image = Magnify(btnBARCDSET.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            btnKAKUTEI.Image = Magnify(btnKAKUTEI.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            btnPOINT.Image = Magnify(btnPOINT.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)

            resizeForm(My.Forms.frm00MAIN, Me, Me.Height, Me.Width)
        End If
        ' Merge mode starts off. KANJYA_SENTAKU reads a value of 1 here as a merge waiting for its
        ' target.
        M_PMST_ASSYUKU = 0
        lblTOUGOU_MSG.Visible = False
        lblTOUGOU_MSG.Left = 428
        btnKAKUTEI.Image = btnPOINT.Image

        ' The legacy table is copied into the point-member table only while this system setting is
        ' not "1". The flag is set only after DM_KNJA_GETALL succeeds, so a failed read leaves it
        ' unset and the copy is tried again on the next load.
        If M_SYSF_TB(221).PARA3 <> "1" Then

            If DM_KNJA_GETALL("", "", "", "") = True Then

                ' The key is SYS_USERID, then "1", then the legacy id padded to ten digits, so id
                ' 123 becomes the user id followed by "1" and "0000000123". With a five-character
                ' user id, the "1" sits at position 6, the status position KANJYA_SENTAKU reads.
                For i = 0 To DM_KNJA_CNT - 1

                    'キー   
                    M_PMST.D0010 = SYS_USERID & "1" & (DM_KNJA_TB(i).D0010).ToString("D10")
                    '会員種類
                    M_PMST.D0020 = DM_KNJA_TB(i).D0030
                    '氏名
                    M_PMST.D0030 = DM_KNJA_TB(i).D0020 & " " & DM_KNJA_TB(i).D0021
                    '電話
                    M_PMST.D0040 = DM_KNJA_TB(i).D0040
                    '登録年月日
                    M_PMST.D0050 = DM_KNJA_TB(i).D0050

                    '有効期限
                    M_PMST.D0060 = DM_KNJA_TB(i).D0085
                    'ポイント計算区分
                    M_PMST.D0070 = DM_KNJA_TB(i).D0070

                    '住所1
                    If DM_KNJA_TB(i).D0080.Length <= 40 Then
                        ' The address is split into two 40-character fields using 1-based Mid. A
                        ' 55-character address puts characters 1 to 40 into D0080 and the
                        ' remaining 15 into D0090. An address of 40 or fewer characters leaves
                        ' D0090 empty.
                        M_PMST.D0080 = DM_KNJA_TB(i).D0080
                        M_PMST.D0090 = ""
                    Else
                        M_PMST.D0080 = Mid(DM_KNJA_TB(i).D0080, 1, 40)
                        M_PMST.D0090 = Mid(DM_KNJA_TB(i).D0080, 41)
                    End If

                    '登録端末
                    M_PMST.D0100 = ""
                    '登録店番
                    M_PMST.D0110 = ""
                    '現在ポイント数
                    M_PMST.D0120 = 0
                    '統合先会員ID
                    M_PMST.D0130 = ""
                    '誕生年
                    M_PMST.D0140 = ""
                    '誕生月日
                    M_PMST.D0150 = ""
                    'DB書き込み処理
                    Call M_PMST_INS()


                Next
                ' The setting is marked done and placed alone in the work table with a count of 1,
                ' so that M_SYSF_UPD(0) stores this single entry.
                M_SYSF_TB(221).PARA3 = "1"
                W_SYSF_TB(0) = M_SYSF_TB(221)
                W_SYSF_CNT = 1

                Call M_SYSF_UPD(0)

            End If

        End If

        ' The previous form name is kept here and put back by FormClosing, so the caller's name is
        ' current again once this screen closes.
        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
        SYS_FORM_NAME = Me.Name
        ' btnFOCUS is the control KANJYA_SENTAKU gives focus to after a row click. This moves it
        ' to top 1000.
        btnFOCUS.Top = 1000
        txtINDATA.Text = ""

        '画面項目をコントロールを配列にする。
        Call DSP_PFKEY("1")
        ' The row and kana arrays are built here. Every click handler indexes them, so this must
        ' run before the user can click anything.
        Call HAIRETSU_SETTEI()
        '前の会員情報を消す
        lblPAGE.Text = ""
        ' Paging restarts at page 1 with no selected member and an empty result count before the
        ' first display.
        intPAGE = 1
        intPAGE_MAX = 1
        POINT_KAIIN.D0010 = ""
        M_PMST_CNT = 0
        '初期表示
        Call KAIIN_GAMEN_EDIT()


        '前にエラーがあったらメッセージを消す
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        ' The shared registration mode starts as new registration. KANJYA_SENTAKU switches it to
        ' change once a member is picked.
        frm18会員登録_KUBUN = "登録"
    End Sub


    ''' <summary>
    ''' Puts back the form name saved in Load.
    ''' </summary>
    Private Sub frm18ポイント会員検索_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub


    ''' <summary>
    ''' KeyData includes the modifier keys, so Shift+F12, for example, matches no case. F8 and F9
    ''' act only while their button is visible, so the keyboard cannot fire a hidden action. F10 and
    ''' F11 do nothing.
    ''' </summary>
    Private Sub frm18ポイント会員検索_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ''*************************************************************************** 
        ''*　機能：キー処理　　　　　　　　　　　　　　　　　　　　　　　　　　　　　*
        ''*　　　　ESC:戻る                                                           *
        ''*　　　　F12:確定                                                           *
        ''*　返送値：なし　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　*
        ''*　備考：　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　*
        ''*************************************************************************** 
        Select Case e.KeyData
            Case Keys.Escape
                Call btnCANCEL_Click(sender, e)
            Case Keys.F8
                If btnTOUGOU.Visible = True Then
                    Call btnTOUGOU_Click(sender, e)
                End If
            Case Keys.F9
                If btnBARCDSET.Visible = True Then
                    Call btnBARCDSET_Click(sender, e)
                End If
            Case Keys.F12, Keys.Add
                Call btnKAKUTEI_Click(sender, e)

            Case Keys.F10

            Case Keys.F11

        End Select
    End Sub

    ''' <summary>
    ''' Sets the button layout for a screen state. Mode 1 means no selection, mode 2 means a member
    ''' is selected, mode 3 is a cancel state, and mode 4 is the merge-pending state. KUBUN is an
    ''' Integer compared with string literals, which VB converts when it compares them. Modes 1, 2
    ''' and 4 also turn merge mode off.
    ''' </summary>
    Private Sub DSP_PFKEY(ByVal KUBUN As Integer)
        ''*************************************************************************** 
        ''*　機能：PFキー表示処理　　　　　　　　　　　　　　　　　　　　　　　　　　*
        ''*　返送値：なし　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　*
        ''*　備考：　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　*
        ''*************************************************************************** 
        Select Case KUBUN
            Case "1"    '新規会員照会
                '選択会員情報
                pnlSEL_KAIIN.Visible = False
                btnPMSTADD.Image = btnPMSTADD1.Image
                btnCANCEL.Image = btnCANCEL1.Image
                btnPMSTADD.Visible = True
                btnBARCDSET.Visible = False
                btnTOUGOU.Visible = False
                btnKAKUTEI.Visible = False
                btnSYOKAI.Visible = False
                btnRIREKI.Visible = False
                M_PMST_ASSYUKU = 0
                lblTOUGOU_MSG.Visible = False
            Case "2"    '選択会員情報
                pnlSEL_KAIIN.Visible = True
                btnPMSTADD.Image = btnPMSTADD2.Image
                btnCANCEL.Image = btnCANCEL1.Image
                btnPMSTADD.Visible = True
                btnTOUGOU.Visible = True
                btnKAKUTEI.Visible = True
                btnSYOKAI.Visible = True
                btnRIREKI.Visible = True
                M_PMST_ASSYUKU = 0
                lblTOUGOU_MSG.Visible = False
                ' The barcode button is shown only when this system setting is "1". Otherwise its
                ' visibility stays as it was.
                If M_SYSF_TB(225).PARA1 = "1" Then
                    btnBARCDSET.Visible = True
                End If
            Case "3"    '取消し
                ' Mode 3 disables the barcode, merge and confirm buttons instead of hiding them,
                ' so they stay on screen but do not respond.
                btnPMSTADD.Visible = False
                btnCANCEL.Image = btnCANCEL1.Image
                btnSYOKAI.Visible = False
                btnRIREKI.Visible = False
                btnBARCDSET.Enabled = False
                btnTOUGOU.Enabled = False
                btnKAKUTEI.Enabled = False
            Case "4"    '統合入り
                '選択会員情報
                btnPMSTADD.Image = btnPMSTADD1.Image
                ' In merge mode only the cancel button stays visible, using its alternate image.
                btnCANCEL.Image = btnCANCEL2.Image
                btnPMSTADD.Visible = False
                btnBARCDSET.Visible = False
                btnTOUGOU.Visible = False
                btnKAKUTEI.Visible = False
                btnSYOKAI.Visible = False
                btnRIREKI.Visible = False
                M_PMST_ASSYUKU = 0
                lblTOUGOU_MSG.Visible = False
        End Select

    End Sub

    ''' <summary>
    ''' Shows the point image on the confirm button and the barcode button, then reloads the legacy
    ''' member table. The result of that load is not checked.
    ''' </summary>
    Private Sub KANJYA_KENSAKU()


        btnKAKUTEI.Image = btnPOINT.Image
        btnBARCDSET.Visible = True

        '初期表示
        DM_KNJA_GETALL("", "", "", "")
    End Sub


    Private Sub HAIRETSU_SETTEI()

        Dim i As Integer
        ' ReDim(10) creates eleven slots, but only 0 to 9 are filled. Index 10 stays Nothing, and
        ' every loop here stops at 9 so it never touches that slot.
        Try

            '::.会員名
            ReDim lblKANJYA(10)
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

            '::.会員名（カナ）
            ReDim lblKANA(10)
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

            '::.会員ID
            ReDim lblKANID(10)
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


            '::.電話番号
            ReDim lblTELNO(10)
            lblTELNO(0) = lblTELNO01
            lblTELNO(1) = lblTELNO02
            lblTELNO(2) = lblTELNO03
            lblTELNO(3) = lblTELNO04
            lblTELNO(4) = lblTELNO05
            lblTELNO(5) = lblTELNO06
            lblTELNO(6) = lblTELNO07
            lblTELNO(7) = lblTELNO08
            lblTELNO(8) = lblTELNO09
            lblTELNO(9) = lblTELNO10

            '::.バーコード
            ReDim picBARCD(10)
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

            ' All ten controls in a column share one handler. The handler finds the row by
            ' comparing sender with each array element.
            For i = 0 To 9
                AddHandler lblKANJYA(i).Click, AddressOf lblKANJYA_Click
                AddHandler lblKANA(i).Click, AddressOf lblKANA_Click
                AddHandler lblKANID(i).Click, AddressOf lblKANID_Click
                AddHandler lblTELNO(i).Click, AddressOf lblTELNO_Click
                AddHandler picBARCD(i).Click, AddressOf picBARCD_Click
            Next

            ' ReDim(50) gives 51 slots, and only 0 to 49 hold kana buttons. The handler loop below
            ' covers exactly those 50.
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
            ' Any failure while wiring is reported through ERROR_MESSAGE and not rethrown, so the
            ' form still opens.
            Call ERROR_MESSAGE(Me.Name, "HAIRETSU_SETTEI", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Carries no Handles clause and only the Escape and F12/Add mappings of the form's KeyDown.
    ''' </summary>
    Private Sub frm41ARIDAKA_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)

        ''*************************************************************************** 
        ''*　機能：キー処理　　　　　　　　　　　　　　　　　　　　　　　　　　　　　*
        ''*　　　　ESC:戻る                                                           *
        ''*　　　　F12:確定                                                           *
        ''*　返送値：なし　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　*
        ''*　備考：　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　*
        ''*************************************************************************** 
        Select Case e.KeyData
            Case Keys.Escape
                Call btnCANCEL_Click(sender, e)

            Case Keys.F12, Keys.Add
                Call btnKAKUTEI_Click(sender, e)

        End Select
    End Sub

    ''' <summary>
    ''' Scans the sale detail lines for the first one with a nonzero member code. It builds the same
    ''' user-id + "1" + ten-digit key used in Load.
    ''' </summary>
    Private Sub URIAGECHU_KANJYA()
        Dim KEY As String

        For i As Integer = 0 To URIAGE_MEISAI_CNT - 1
            '会員コードが入っている場合
            If URIAGE_MEISAI(i).D1020 <> 0 Then
                KEY = SYS_USERID & "1" & (URIAGE_MEISAI(i).D1020).ToString("D10")
                ' The scan stops at the first key M_PMST_GETALL finds. A code that is not found
                ' moves on to the next line.
                If M_PMST_GETALL("PKAY", KEY, False) = True Then
                    Exit For
                End If
            End If
        Next

    End Sub


    Private Sub lblKANJYA_Click(sender As Object, e As EventArgs)

        Dim i As Integer
        Try

            ' Matches the clicked label by reference, so exactly one row index reaches
            ' KANJYA_SENTAKU.
            For i = 0 To 9
                If lblKANJYA(i).Equals(sender) = True Then
                    Call KANJYA_SENTAKU(i)
                End If
            Next

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "lblKANJYA_Click", ex.Message)
        End Try
    End Sub

    Private Sub KANJYA_SENTAKU(i As Integer)
        Dim KEY As Integer
        btnFOCUS.Focus()
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)


        Try
            ' A blank name means an empty row, so the click is ignored. The table index is
            ' (intPAGE - 1) * 10 + i, so row 4 on page 3 maps to entry 24.
            If lblKANJYA(i).Text <> "" Then
                '*************************
                '追加削除ボタンを変更する。
                '*************************

                KEY = (intPAGE - 1) * 10 + i

                lblERRMSG.Text = ""
                ' D0160 holds the key of the member this one was merged into. Such a member cannot
                ' be selected: any current selection is cleared and the list is redrawn before the
                ' message is shown.
                If M_PMST_TB(KEY).D0160 <> "" Then
                    'この会員は統合されたのでアウト

                    Call DSP_PFKEY("1")
                    If M_PMST_SEL > -1 Then
                        M_PMST_TB(M_PMST_SEL).SELKB = ""
                    End If

                    M_PMST_SEL = -1
                    Call KAIIN_GAMEN_EDIT()

                    ' M_PMST_GET loads into the shared M_PMST, so the message can show that
                    ' member's D0020. If the lookup fails, the message falls back to the bare key.
                    If M_PMST_GET(M_PMST_TB(KEY).D0160, "") = True Then
                        lblERRMSG.Text = "この会員は " & M_PMST.D0020 & "(" & M_PMST_TB(KEY).D0160 & ") に統合済のため選択できません。"
                    Else
                        lblERRMSG.Text = "この会員は " & M_PMST_TB(KEY).D0160 & " に統合済のため選択できません。"
                    End If


                    Exit Sub
                End If

                ' In merge mode the clicked row becomes the target and the already selected
                ' POINT_KAIIN is the source, so the target cannot be the selected row itself.
                If M_PMST_ASSYUKU = 1 Then
                    '統合元の会員を選択中の場合

                    If M_PMST_SEL = KEY Then
                        lblERRMSG.Text = "選択中の会員は選ぶことができません。"
                        Exit Sub
                    End If

                    '統合先が入っている場合は統合済なのでアウトそれ以外はOK
                    If M_PMST_TB(KEY).D0160 <> "" Then
                        lblERRMSG.Text = "この会員は" & M_PMST_TB(KEY).D0160 & " に統合済です。"
                        Exit Sub
                    End If

                    ' The target takes the source's D0100 only when its own is blank.
                    TOGOU_KAIIN = M_PMST_TB(KEY)

                    If TOGOU_KAIIN.D0100 = "" Then
                        TOGOU_KAIIN.D0100 = POINT_KAIIN.D0100
                    End If

                    'ポイントを合算する
                    TOGOU_KAIIN.D0120 = (TOGOU_KAIIN.D0120) + (POINT_KAIIN.D0120)

                    '両方更新する
                    POINT_KAIIN.D0120 = 0
                    ' The source's points go onto the target and the source is zeroed: a target
                    ' with 150 and a source with 40 end at 190 and 0. The source's D0160 then
                    ' points at the target's key.
                    POINT_KAIIN.D0160 = TOGOU_KAIIN.D0010

                    '連結
                    M_PMST = POINT_KAIIN
                    ' Both records go through the shared M_PMST, source first and then target. If
                    ' the source write fails, nothing is stored. If the target write fails, the
                    ' source change has already been stored.
                    If M_PMST_UPD_RENKETSU() = False Then
                        lblERRMSG.Text = "会員コードの統合に失敗しました"
                        Exit Sub
                    End If


                    M_PMST = TOGOU_KAIIN
                    If M_PMST_UPD_RENKETSU() = False Then
                        lblERRMSG.Text = "会員コードの統合に失敗しました"
                        Exit Sub
                    End If


                    ' The list is reloaded with the search that is active, by phone or kana, from
                    ' txtINDATA. If neither indicator is visible, the list and M_PMST_CNT stay as
                    ' they were.
                    If picJYOEN0_ON.Visible = True Then

                        If M_PMST_GETALL("TELN", txtINDATA.Text, False) = True Then


                        End If

                    ElseIf picJYOEN1_ON.Visible = True Then
                        M_PMST_GETALL("KANA", txtINDATA.Text, False)
                    End If

                    intPAGE = 1
                    ' The page count rounds up: 23 results gives Ceiling(2.3) = 3 pages. The view
                    ' returns to page 1 and the screen leaves merge mode.
                    intPAGE_MAX = Math.Ceiling(M_PMST_CNT / 10)

                    Call KAIIN_GAMEN_EDIT()
                    Call DSP_PFKEY("1")
                    M_PMST_ASSYUKU = 0
                    lblTOUGOU_MSG.Visible = False

                    Exit Sub
                Else


                    ' Clicking the row that is already selected does nothing. Otherwise the old
                    ' row's SELKB mark is cleared before the new row is marked, so at most one
                    ' entry carries "1".
                    If M_PMST_SEL <> KEY Then
                        If M_PMST_SEL > -1 Then
                            M_PMST_TB(M_PMST_SEL).SELKB = ""
                        End If
                        'SELKB = 1　SELKEY
                        M_PMST_SEL = KEY
                        M_PMST_TB(KEY).SELKB = "1"
                        POINT_KAIIN = M_PMST_TB(KEY)
                        Call KAIIN_GAMEN_EDIT()

                        ''会員のステータスを取得する。データ位置は１ｽﾀｰﾄ
                        ''0:不使用
                        ''1:自社会員(自分でポイントを使用できる。)
                        ''2:システム会員
                        Select Case Mid(POINT_KAIIN.D0010, 6, 1)
                            Case "1"
                                btnPMSTADD.Visible = False
                            Case "2"
                                ' For a system member the first five key characters are compared
                                ' with SYS_USERID. The change image is set only when the key
                                ' carries this user's prefix.
                                If Mid(POINT_KAIIN.D0010, 1, 5) = SYS_USERID Then
                                    btnPMSTADD.Image = btnPMSTADD2.Image
                                    btnPMSTADD.Visible = True
                                Else
                                    btnPMSTADD.Visible = False
                                End If
                            Case Else
                                btnPMSTADD.Visible = False
                        End Select


                        '会員がシステム会員の場合
                        If Mid(POINT_KAIIN.D0010, 6, 1) = "2" Then
                            btnTOUGOU.Visible = True
                        Else
                            btnTOUGOU.Visible = False
                        End If


                        '::選択会員情報
                        lblKANA11.Text = lblKANA(i).Text
                        lblKANJYA11.Text = lblKANJYA(i).Text
                        lblTELNO11.Text = lblTELNO(i).Text
                        lblKANID11.Text = lblKANID(i).Text
                        lblPOINT.Text = POINT_KAIIN.D0120
                        picBARCD11.Visible = picBARCD(i).Visible
                        ' The selected panel is filled from the clicked row's labels before mode 2
                        ' sets the selected-member buttons.
                        Call DSP_PFKEY("2")

                        ' This tells the registration screen to edit this member and not create a
                        ' new one.
                        frm18会員登録_KUBUN = "変更"
                        Select Case frm18患者検索_KUBUN
                            Case "ポイント会員設定"
                                ' In the point-member setup mode, cancel takes the end image,
                                ' confirm is hidden, and the barcode button is shown regardless of
                                ' the setting DSP_PFKEY checked.
                                btnCANCEL.Image = btnEND.Image
                                btnKAKUTEI.Image = btnPOINT.Image
                                btnBARCDSET.Visible = True
                                btnKAKUTEI.Visible = False

                        End Select
                    End If
                End If
            End If

        Catch ex As Exception
            ' Errors are reported and swallowed, so a failure partway through can leave the
            ' selection or buttons only partly updated.
            Call ERROR_MESSAGE(Me.Name, "KANJYA_SENTAKU", ex.Message)
        End Try
    End Sub

End Class
