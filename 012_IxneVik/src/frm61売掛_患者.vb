' Lists the receivable balances of each account in one facility and one closing period, and lets
' the user pick one account or mark several to drive the detail, invoice, payment, carry-over and
' adjustment actions. Load scales the buttons, sets the mode from SYS_KAKE_MODE and SYS_KAKE_DISP,
' and fetches the rows into DM_KNJA_TB. It then calls ICHIRAN_HYOUJI, and only after that wires
' the kana buttons through HAIRETSU_SETTEI. ICHIRAN_HYOUJI copies matching rows into D2_KNJA_TB,
' whose indexes match the list view rows, and on an unfiltered pass rewrites this facility's
' D_KAKE rows. Selection state is kept in shared globals (KNJAIDX, KAKE_KNJA, KURIKOSHI, CHOSEI,
' SELKBN) for the action handlers to read.
Imports IxneVik.mod00MAIN
Imports IxneVik.mod20COMMON
Imports IxneVik.mod22Resize
Imports IxneVik.mod46売掛集計
Imports IxneVik.mod72MPOSDAT
Imports IxneVik.mod74DBマスタ定義
Imports IxneVik.mod76DBデータ定義
Imports IxneVik.mod78NSIPS
Partial Public Class frm61売掛_患者
    Inherits Form

#Region "フォームロード処理"
    ''' <summary>
    ''' The steps run in order: scaling, mode text, the facility totals, the list, the kana buttons,
    ''' and last the adjustment button. Any exception along the way stops the remaining steps.
    ''' </summary>
    Private Sub frm61売掛_患者_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The images are magnified and the form resized only for ratios other than 1.0 and
            ' 0.95. For example, 1.25 passes 1.25 to Magnify for each of the ten button images
            ' before resizeForm adjusts the layout.
            If SYS_BAI_RITSU = 1.0 Or SYS_BAI_RITSU = 0.95 Then
            Else
                Me.btnCLOSE.Image = Magnify(Me.btnCLOSE.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnPRINT.Image = Magnify(Me.btnPRINT.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnSIMEBI.Image = Magnify(Me.btnSIMEBI.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)          '①締め
                Me.btnKURIKOSHI.Image = Magnify(Me.btnKURIKOSHI.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)    '②繰越
                Me.btnMEISAI.Image = Magnify(Me.btnMEISAI.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)          '③明細
                Me.btnSEIKYU.Image = Magnify(Me.btnSEIKYU.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)          '④請求
                Me.btnNYUKIN.Image = Magnify(Me.btnNYUKIN.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)          '⑤入金
                Me.btnCHOSEI.Image = Magnify(Me.btnCHOSEI.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnKURIKOSHI_ADD.Image = Magnify(Me.btnKURIKOSHI_ADD.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnKURIKOSHI_DEL.Image = Magnify(Me.btnKURIKOSHI_DEL.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
            End If

            ' TopMost is forced on only when PARA1 of system flag 15 is "1"; otherwise the form
            ' keeps its designer value.
            If M_SYSF_TB(15).PARA1 = "1" Then
                Me.TopMost = True
            Else
            End If

            ' Payment mode hides the closing-date, carry-over, detail, invoice and adjustment
            ' buttons. The adjustment button's Visible is assigned again at the end of Load,
            ' whatever the mode.
            If SYS_KAKE_MODE = "入金" Then '売掛入金
                Me.lblSETSUMEI.Text = "患者を選んで【売掛入金】を押してください。"
                Me.lblTITLE.Text = "売掛入金／患者選択"
                Me.btnSIMEBI.Visible = False
                Me.btnKURIKOSHI.Visible = False
                Me.btnMEISAI.Visible = False
                Me.btnSEIKYU.Visible = False
                Me.btnCHOSEI.Visible = False
            Else '売掛明細
                Me.lblSETSUMEI.Text = "患者を選んで【売掛明細】【請求書印刷】又は【売掛入金】を押してください。"
            End If
            ' Other handlers call btnFOCUS.Focus() to pull focus off the clicked control. It is
            ' placed at Top 1000 here and again at the end of Load.
            Me.btnFOCUS.Top = 1000

            Me.lblDISP.Text = SYS_KAKE_DISP
            ' Panel2 is shown at start only when the display basis is 売上計上日. The search button
            ' also toggles it.
            If SYS_KAKE_DISP = "売上計上日" Then
                Me.Panel2.Visible = True
            Else
                Me.Panel2.Visible = False
            End If


            ' The payment button is available only on terminals numbered below 90.
            If SYS_POS_NO < 90 Then
                Me.btnNYUKIN.Visible = True
            Else
                Me.btnNYUKIN.Visible = False
            End If

            ' The status strip message area starts with an empty message.
            DSP_ERROR_MSG(Me.StatusStrip1, Me.lblERRMSG, "", True)

            Me.lblSCODE.Text = KAKE_SSET.D0010
            Me.lblSNAME.Text = KAKE_SSET.D0020
            ' Facilities with D0120 = "1" get 【個別】 appended to their name.
            If KAKE_SSET.D0120 = "1" Then
                Me.lblSNAME.Text += "　【個別】"
            End If
            Me.lblNINZU.Text = KAKE_SSET.NINZU
            ' The "#,#" format gives "1,234,567" for 1234567 but an empty string for 0, which is
            ' why btnCLOSE_Click turns blank labels back into "0".
            Me.lblKIN2.Text = KAKE_SSET.S1010.ToString("#,#")
            Me.lblKIN3.Text = KAKE_SSET.S1020.ToString("#,#")
            Me.lblKIN4.Text = KAKE_SSET.S1030.ToString("#,#")
            Me.lblSIMEYM.Text = SYS_KAKE_SIME_SELECT


            ' The list is built only when the fetch for this period and facility returns True.
            ' picDISP_ON.Visible is passed along as a flag.
            If DM_KNJA_GETALL_URIKAKE(SYS_KAKE_SIMEBI, KAKE_SSET.D0010, Me.picDISP_ON.Visible, SYS_KAKE_SIME_SELECT) Then
                ICHIRAN_HYOUJI()
            End If

            '配列設定
            Call HAIRETSU_SETTEI()

            ' The adjustment button appears only when the selected closing month is more than two
            ' month boundaries before today: a difference of 3 shows it, and 2 hides it. A label
            ' that CDate cannot read raises an exception, which the Catch reports.
            If DateDiff(DateInterval.Month, CDate(Me.lblSIMEYM.Text), Now) > 2 Then
                Me.btnCHOSEI.Visible = True
            Else
                Me.btnCHOSEI.Visible = False
            End If

            Me.btnFOCUS.Top = 1000

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "frm60URIKAKE_Load", ex.Message)
        End Try
    End Sub

#End Region
    ''' <summary>
    ''' Fills btnKANA with the 50 kana buttons and attaches btnKANA_Click to each one. Running it
    ''' twice would attach a second handler, so each click would then search twice.
    ''' </summary>
    Private Sub HAIRETSU_SETTEI()

        Try
            ' ReDim with upper bound 50 gives 51 slots. Slot 50 stays Nothing, which is why every
            ' loop over btnKANA stops at 49.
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

            For idx As Integer = 0 To 49
                AddHandler btnKANA(idx).Click, AddressOf btnKANA_Click
            Next

            ' Only for SQL Server do slots 48 and 49 become the ﾞ and ﾟ keys. btnKANA_Click still
            ' treats indexes 48 and 49 specially whatever their text, and it ignores any button
            ' whose text is empty.
            Select Case SYS_DBM_TYPE
                Case SYS_DBM_SQLServer
                    btnKANA(48).Text = "ﾞ"
                    btnKANA(49).Text = "ﾟ"
                    btnKANA(48).BackColor = Color.MidnightBlue
                    btnKANA(49).BackColor = Color.MidnightBlue

            End Select


        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "HAIRETSU_SETTEI", ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' An empty search box shows Panel2 and lists every row. That full pass also rewrites D_KAKE.
    ''' Text in the box hides Panel2, runs picFUKUSU_ON_Click, and lists only names starting with
    ''' the text.
    ''' </summary>
    Private Sub btnKENSAKU_Click(sender As Object, e As EventArgs) Handles btnKENSAKU.Click
        btnFOCUS.Focus()

        If Me.txtINDATA.Text = "" Then
            Me.txtINDATA.Text = ""
            Me.Panel2.Visible = True
        Else
            Me.Panel2.Visible = False
            Call picFUKUSU_ON_Click(sender, e)
        End If

        ICHIRAN_HYOUJI(Me.txtINDATA.Text)
    End Sub

    ''' <summary>
    ''' Clearing the filter lists all rows, and so also triggers the D_KAKE rewrite inside
    ''' ICHIRAN_HYOUJI.
    ''' </summary>
    Private Sub btnZENHYOUJI_Click(sender As Object, e As EventArgs) Handles btnZENHYOUJI.Click
        Me.txtINDATA.Text = ""
        ICHIRAN_HYOUJI(Me.txtINDATA.Text)
    End Sub

    ''' <summary>
    ''' The clicked button is found by reference among slots 0 to 49, and its index decides whether
    ''' the key replaces the search text or appends a sound mark.
    ''' </summary>
    Private Sub btnKANA_Click(sender As Object, e As EventArgs)

        Dim Fx As String

        btnFOCUS.Focus()

        For Idx As Integer = 0 To 49

            If btnKANA(Idx).Equals(sender) = True Then
                If btnKANA(Idx).Text <> "" Then

                    Select Case Idx
                        ' The voiced mark is appended only when the current text compares inside
                        ' ｶ–ｺ, ｻ–ｿ, ﾀ–ﾄ or ﾊ–ﾎ. For example, "ｶ" becomes "ｶﾞ" and the search runs
                        ' again, while "ｱ" is left unchanged with no search.
                        Case 48
                            Fx = Me.txtINDATA.Text
                            If (Fx >= "ｶ" And Fx <= "ｺ") OrElse (Fx >= "ｻ" And Fx <= "ｿ") OrElse (Fx >= "ﾀ" And Fx <= "ﾄ") OrElse (Fx >= "ﾊ" And Fx <= "ﾎ") Then
                                Me.txtINDATA.Text += btnKANA(Idx).Text
                                Me.txtINDATA.SelectionStart = Me.txtINDATA.Text.Length
                                Me.txtINDATA.SelectionLength = 0
                                btnKENSAKU_Click(sender, e)
                            End If
                            Exit For

                        Case 49
                            ' The semi-voiced mark needs exactly one character in ﾊ–ﾎ: "ﾊ" becomes
                            ' "ﾊﾟ", but "ﾊﾞ" or "ｶ" is ignored.
                            If Me.txtINDATA.Text.Length = 1 Then
                                Fx = Me.txtINDATA.Text
                                If (Fx >= "ﾊ" And Fx <= "ﾎ") Then
                                    Me.txtINDATA.Text += btnKANA(Idx).Text
                                    Me.txtINDATA.SelectionStart = Me.txtINDATA.Text.Length
                                    Me.txtINDATA.SelectionLength = 0
                                    btnKENSAKU_Click(sender, e)
                                End If
                            End If
                            Exit For

                        ' Any other kana key replaces the whole search text with its own character
                        ' before searching, so searches never chain plain kana.
                        Case Else
                            Me.txtINDATA.Text = btnKANA(Idx).Text
                            Me.txtINDATA.SelectionStart = Me.txtINDATA.Text.Length
                            Me.txtINDATA.SelectionLength = 0
                            btnKENSAKU_Click(sender, e)
                            Exit For
                    End Select

                End If
            End If
        Next
    End Sub


    ''' <summary>
    ''' Each shortcut runs its button handler only when that button is enabled. F3, F7, F8 and F9
    ''' also require the button to be visible, while F4, F10 and F11 check only Enabled.
    ''' </summary>
    Private Sub frm62売掛_患者_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyData

            Case Keys.Escape
                btnCLOSE_Click(sender, e)
            Case Keys.F3
                If Me.btnCHOSEI.Enabled = True And Me.btnCHOSEI.Visible = True Then btnCHOSEI_Click(sender, e)
            Case Keys.F4
                If Me.btnPRINT.Enabled = True Then btnPRINT_Click(sender, e)
            Case Keys.F7
                If Me.btnSIMEBI.Enabled = True And Me.btnSIMEBI.Visible = True Then btnSIMEBI_Click(sender, e)
            Case Keys.F8
                If Me.btnKURIKOSHI.Enabled = True And Me.btnKURIKOSHI.Visible = True Then btnKURIKOSHI_Click(sender, e)
            Case Keys.F9
                If Me.btnMEISAI.Enabled = True And Me.btnMEISAI.Visible = True Then btnMEISAI_Click(sender, e)
            Case Keys.F10
                If Me.btnSEIKYU.Enabled = True Then btnSEIKYU_Click(sender, e)
            Case Keys.F11
                If Me.btnNYUKIN.Enabled = True Then btnNYUKIN_Click(sender, e)
        End Select
    End Sub


    ''' <summary>
    ''' Rebuilds D2_KNJA_TB and the list view from DM_KNJA_TB. strKANA is a name prefix, and empty
    ''' means every row.
    ''' </summary>
    Private Sub ICHIRAN_HYOUJI(Optional ByVal strKANA As String = "")

        Me.lvwICHIRAN.FullRowSelect = True
        Me.lvwICHIRAN.Items.Clear()

        Dim idxd As Integer

        ' D2_KNJA_TB gets one slot more than DM_KNJA_CNT. D2_KNJA_CNT, not the array length, tells
        ' how many slots are filled.
        ReDim D2_KNJA_TB(DM_KNJA_CNT)
        idxd = 0

        For idx As Integer = 0 To DM_KNJA_CNT - 1
            ' SELSEQ keeps each shown row's index in DM_KNJA_TB, filtered or not, so the
            ' payment, detail and closing-date handlers write back to that row.
            If strKANA = "" Then
                D2_KNJA_TB(idxd) = DM_KNJA_TB(idx)
                D2_KNJA_TB(idxd).SELSEQ = idx
                idxd += 1
            Else
                ' The prefix is matched against the first strKANA.Length characters of D0020. For
                ' example, "ﾀ" matches names starting with ﾀ, and "ｶﾞ" compares two characters. A
                ' name shorter than the prefix never matches.
                If Mid(DM_KNJA_TB(idx).D0020, 1, strKANA.Length) = strKANA Then
                    D2_KNJA_TB(idxd) = DM_KNJA_TB(idx)
                    D2_KNJA_TB(idxd).SELSEQ = idx
                    idxd += 1
                End If
            End If
        Next
        D2_KNJA_CNT = idxd

        Dim KRT_CODE As String
        Dim KRT_NAME As String
        Dim HYOUJI As String
        For idx As Integer = 0 To D2_KNJA_CNT - 1

            KRT_CODE = D2_KNJA_TB(idx).D0030
            KRT_NAME = ""

            ' D0010 values from 999000 to 999999 inclusive are shown as ******** and skip the
            ' remark lookup. For example, 999500 is masked, and 1200 is shown as "1200".
            If D2_KNJA_TB(idx).D0010 < 999000 Or D2_KNJA_TB(idx).D0010 > 999999 Then   '999000～999999用
                KRT_NAME = D2_KNJA_TB(idx).D0010.ToString
            Else
                KRT_NAME = "********"
            End If

            HYOUJI = ""
            If D2_KNJA_TB(idx).D0290 = "1" Then HYOUJI = "〇"

            ' Row N of the list view is D2_KNJA_TB(N), which lvwICHIRAN_Click relies on. Zero
            ' amounts show blank because of "#,#", and 〇 marks D0290 = "1".
            Me.lvwICHIRAN.Items.Add(New ListViewItem(New String() {
                        "", (idx + 1).ToString,
                        KRT_CODE, KRT_NAME,
                        D2_KNJA_TB(idx).売掛件数.ToString("#,#"),
                        D2_KNJA_TB(idx).売掛金額.ToString("#,#"),
                        D2_KNJA_TB(idx).入金金額.ToString("#,#"),
                        D2_KNJA_TB(idx).売掛残高.ToString("#,#"),
                        D2_KNJA_TB(idx).過去残高.ToString("#,#"),
                        HYOUJI}))
            ' The remark is read from D_KAKE before the delete below, so the re-inserted rows keep
            ' it. Masked rows keep an empty remark.
            D2_KNJA_TB(idx).COMENT = ""
            If KRT_NAME <> "********" Then
                If D_KAKE_GET(SYS_KAKE_SIMEBI, KAKE_SSET.D0010, KRT_NAME) = True Then
                    D2_KNJA_TB(idx).COMENT = D_KAKE.D0060 '備考設定
                End If
            End If

        Next

        '画面のレベルから比較する場合、以下の処理を追記

        ' A kana filter lists only part of the facility, so its rows are not written back.
        If strKANA <> "" Then Exit Sub

        Dim SQLSTR As String

        ' D_KAKE rows with D0020 = '2' for this period and facility are replaced by the rows now
        ' listed. A failed delete is ignored, and the inserts still run.
        Try
            'D_KAKE の削除
            SQLSTR = ""
            ' The period is quoted with doubled apostrophes, while the facility code is written
            ' unquoted as a number.
            SQLSTR += "DELETE FROM D_KAKE"
            SQLSTR += " WHERE D0010 = '" & Replace(SYS_KAKE_SIMEBI, "'", "''") & "'"
            SQLSTR += "   AND D0020 = '2'"
            SQLSTR += "   AND D0030 =  " & KAKE_SSET.D0010
            MSTDB.Execute(SQLSTR)
        Catch ex As Exception
        End Try

        '以下画面のレコードをコピー
        For idxd = 0 To D2_KNJA_CNT - 1
            Try
                ' Only rows with a non-zero balance are inserted, so a zero-balance row loses its
                ' D_KAKE record and its remark. A failed insert is reported, and the loop moves on
                ' to the next row.
                If D2_KNJA_TB(idxd).売掛残高 <> 0 Then
                    SQLSTR = ""
                    SQLSTR += "INSERT INTO D_KAKE"
                    SQLSTR += "(D0010"
                    SQLSTR += ",D0020"
                    SQLSTR += ",D0030"
                    SQLSTR += ",D0040"
                    SQLSTR += ",D0050"
                    SQLSTR += ",D0060"
                    SQLSTR += ")"
                    SQLSTR += " VALUES "
                    SQLSTR += "('" & Replace(SYS_KAKE_SIMEBI, "'", "''") & "'"
                    SQLSTR += ",'2'"
                    SQLSTR += ", " & KAKE_SSET.D0010
                    SQLSTR += ", " & D2_KNJA_TB(idxd).D0010
                    SQLSTR += ", " & D2_KNJA_TB(idxd).売掛残高
                    SQLSTR += ",'" & Replace(D2_KNJA_TB(idxd).COMENT, "'", "''") & "'"
                    SQLSTR += ")"
                    MSTDB.Execute(SQLSTR)
                End If
            Catch ex As Exception
                ERROR_MESSAGE("", "", ex.Message)
            End Try
        Next

    End Sub

    ''' <summary>
    ''' The three totals are written back into KAKE_SSET before closing. Labels left blank by the
    ''' zero formatting become "0" first, so CInt has a number to convert.
    ''' </summary>
    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCLOSE.Click
        If Me.lblKIN2.Text = "" Then Me.lblKIN2.Text = "0"
        If Me.lblKIN3.Text = "" Then Me.lblKIN3.Text = "0"
        If Me.lblKIN4.Text = "" Then Me.lblKIN4.Text = "0"

        KAKE_SSET.S1010 = CInt(Me.lblKIN2.Text)
        KAKE_SSET.S1020 = CInt(Me.lblKIN3.Text)
        KAKE_SSET.S1030 = CInt(Me.lblKIN4.Text)

        Me.Close()
    End Sub


    '選択処理
    Private Sub lvwICHIRAN_Click(sender As Object, e As EventArgs) Handles lvwICHIRAN.Click
        ' A click with nothing selected makes SelectedItems(0) throw. The Catch reports this and
        ' the form state is left unchanged.
        Try
            btnFOCUS.Focus()
            Dim idx As Integer
            idx = Me.lvwICHIRAN.SelectedItems(0).Index

            'インデックスチェック
            If idx >= D2_KNJA_CNT Then
                ' Rows beyond D2_KNJA_CNT have no matching D2_KNJA_TB entry and are ignored.
                Exit Sub
            End If


            ' With picFUKUSU_ON hidden, one row is selected at a time. Its index and a copy of its
            ' record go into KNJAIDX and KAKE_KNJA, and every other row is repainted white.
            If Me.picFUKUSU_ON.Visible = False Then
                KNJAIDX = idx
                KAKE_KNJA = D2_KNJA_TB(KNJAIDX)

                '画面内容参照画面に戻したとき数字が消えるため、再セット
                KAKE_KNJA.売掛金額 = D2_KNJA_TB(KNJAIDX).売掛金額
                KAKE_KNJA.入金金額 = D2_KNJA_TB(KNJAIDX).入金金額

                For rowIdx As Integer = 0 To D2_KNJA_CNT - 1
                    If rowIdx = KNJAIDX Then
                        Me.lvwICHIRAN.Items(rowIdx).BackColor = Color.LightPink '選択色
                    Else
                        Me.lvwICHIRAN.Items(rowIdx).BackColor = Color.White '選択色
                    End If
                Next

                ' Only the 売上計上日 basis enables the action buttons from the row's figures. Any
                ' other basis enables only the detail button.
                If SYS_KAKE_DISP = "売上計上日" Then
                    Me.btnMEISAI.Enabled = True
                    ' The invoice button needs a positive 売掛金額, so a row with 0 or a negative
                    ' amount cannot be invoiced.
                    If D2_KNJA_TB(idx).売掛金額 > 0 Then
                        Me.btnSEIKYU.Enabled = True

                    Else
                        Me.btnSEIKYU.Enabled = False

                    End If
                    Me.btnSIMEBI.Enabled = True
                    ' KURIKOSHI and CHOSEI are cleared on every selection and set to 1 only by the
                    ' D_KAIG lookups below. A stale flag from the previous row cannot carry over.
                    KURIKOSHI = 0
                    CHOSEI = 0
                    ' A non-zero balance enables carry-over, payment and adjustment, each showing
                    ' its ADD image.
                    If D2_KNJA_TB(idx).売掛残高 <> 0 Then
                        Me.btnKURIKOSHI.Enabled = True
                        Me.btnKURIKOSHI.Image = Me.btnKURIKOSHI_ADD.Image

                        Me.btnNYUKIN.Enabled = True


                        Me.btnCHOSEI.Enabled = True
                        Me.btnCHOSEI.Image = Me.btnCHOSEI_ADD.Image

                    Else
                        ' With a zero balance, the buttons stay disabled unless an existing D_KAIG
                        ' record is found. In that case the button is re-enabled with its DEL
                        ' image, and its flag and amount are set.
                        Me.btnKURIKOSHI.Enabled = False

                        Me.btnKURIKOSHI.Image = Me.btnKURIKOSHI_ADD.Image

                        Me.btnNYUKIN.Enabled = False

                        Me.btnCHOSEI.Enabled = False
                        Me.btnCHOSEI.Image = Me.btnCHOSEI_ADD.Image

                        ' The key fields are filled before each D_KAIG_GET: the period, the
                        ' facility, the selected D0010, and 1000 for the carry-over lookup or 3000
                        ' for the adjustment lookup.
                        D_KAIG.D0010 = SYS_KAKE_SIMEBI
                        D_KAIG.D0020 = KAKE_SSET.D0010
                        D_KAIG.D0030 = KAKE_KNJA.D0010
                        D_KAIG.D0040 = 1000
                        If D_KAIG_GET() = True Then
                            Me.btnKURIKOSHI.Enabled = True
                            Me.btnKURIKOSHI.Image = Me.btnKURIKOSHI_DEL.Image
                            KURIKOSHI = 1
                            KURIKOSHI_GAKU = D_KAIG.D0090
                        End If

                        D_KAIG.D0010 = SYS_KAKE_SIMEBI
                        D_KAIG.D0020 = KAKE_SSET.D0010
                        D_KAIG.D0030 = KAKE_KNJA.D0010
                        D_KAIG.D0040 = 3000
                        If D_KAIG_GET() = True Then
                            Me.btnCHOSEI.Enabled = True
                            Me.btnCHOSEI.Image = Me.btnCHOSEI_DEL.Image
                            CHOSEI = 1
                            CHOSEI_GAKU = D_KAIG.D0090
                        End If
                    End If
                Else
                    Me.btnMEISAI.Enabled = True
                    Me.btnSEIKYU.Enabled = False
                    Me.btnSIMEBI.Enabled = False
                    Me.btnKURIKOSHI.Enabled = False
                    Me.btnNYUKIN.Enabled = False
                    Me.btnCHOSEI.Enabled = False
                End If
            Else
                ' With picFUKUSU_ON shown, each click toggles the row's SELKBN between "" and "1"
                ' and its colour. Invoice and payment stay enabled even if no row remains marked.
                Me.btnSEIKYU.Enabled = True
                Me.btnNYUKIN.Enabled = True


                If D2_KNJA_TB(idx).SELKBN = "" Then
                    D2_KNJA_TB(idx).SELKBN = "1"
                    Me.lvwICHIRAN.Items(idx).BackColor = Color.LightPink '選択色
                Else
                    D2_KNJA_TB(idx).SELKBN = ""
                    Me.lvwICHIRAN.Items(idx).BackColor = Color.White '選択色
                End If
            End If

        Catch ex As Exception
            ' Errors here are reported under the label lvwICHIRAN_KeyPress.
            ERROR_MESSAGE(Me.Name, "lvwICHIRAN_KeyPress", ex.Message)
        End Try
    End Sub


End Class
