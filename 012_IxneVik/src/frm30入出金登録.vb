''' <summary>
''' Registers a register cash deposit (SYS_MODE 3) or withdrawal (SYS_MODE 4). When
''' SYS_NYUSYUKIN_TORIKESHI is 1 or 2, it instead cancels or reverses an earlier record that the
''' caller loaded into D_URIF. On a new entry, the user picks a reason code, which RIYU_CHECK_SYORI
''' checks against M_RIYU_TB; code "1" opens the advance-payment inputs through MAEGARI_MODE and
''' RIYU_CHECK_SYORI2, while deposit code "8" hands over to the receivable screens. In cancel modes,
''' timTORIKESHI fills the inputs from D_URIF after Load, asks for confirmation and calls
''' btnOK_Click itself. btnOK_Click runs GOUKEI_KEISAN to fill URIAGE_MAIN and URIAGE_MAIN_TRI, then
''' runs the cash-changer or payment-terminal dialogs, prints and stores the record. Module-level
''' globals carry all state in and out, and SYS_NYUSYUKIN_STS reports the outcome.
''' </summary>
Public Class frm30入出金登録

    ''↓↓↓追加2016/03/19↓↓↓
    Private intGOUKEI As Integer
    ''↑↑↑追加2016/03/19↑↑↑

    Private Sub frm30NYUSYUKIN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Any exception during setup is caught at the end and reported through ERROR_MESSAGE, so
        ' the form still opens with whatever was set up before the failure.
        Try
            ' Keeps the previous SYS_FORM_NAME in SYS_FORM_NAME_SAV2 so ME_FormClosing can put it
            ' back; while this form is open its own name is the current one.
            SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
            SYS_FORM_NAME = Me.Name       'フォーム名セット

            '20210318
            If M_SYSF_TB(15).PARA1 = "1" Then Me.TopMost = True

            ' Clears every input and label so nothing from a previous use of the shared globals
            ' shows through before the mode-specific setup below.
            cmbSINSEI.Text = ""
            txtCODE.Text = ""
            txtCODE2.Text = ""
            lblRIYU.Text = ""
            txtRIYU.Text = ""
            txtINDATA.Text = ""
            lblZEIKBN.Text = ""
            lvwRIYU.Items.Clear()

            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

            Dim SSETU As String, KANJA As String, KEIYM As String, SEIYM As String

            ' For a new registration the receipt buffer is reset, but the four URIAGE_MAIN fields
            ' the caller already set are kept: they are saved first, RECEIPT_BUFF_CLEAR runs, and
            ' then they are written back. In cancel modes the buffer is left exactly as the caller
            ' prepared it.
            If SYS_NYUSYUKIN_TORIKESHI = 0 Then
                SSETU = URIAGE_MAIN.SSETU
                KANJA = URIAGE_MAIN.KANJA
                KEIYM = URIAGE_MAIN.KEIYM
                SEIYM = URIAGE_MAIN.SEIYM

                RECEIPT_BUFF_CLEAR()

                URIAGE_MAIN.SSETU = SSETU
                URIAGE_MAIN.KANJA = KANJA
                URIAGE_MAIN.KEIYM = KEIYM
                URIAGE_MAIN.SEIYM = SEIYM
            End If

            ' The two tax categories match the D0110 codes "1" and "2" that RIYU_CHECK_SYORI turns
            ' into text when a reason code is accepted.
            cmbZEIKBN.Items.Clear()
            cmbZEIKBN.Items.Add("税込み")
            cmbZEIKBN.Items.Add("非課税")

            cmbZEIRIT.Items.Clear()
            cmbZEIRIT.Items.Add("10%")
            cmbZEIRIT.Items.Add(" 8%")

            Dim I As Integer

            lblTITLE.Text = "レジ"

            ' Only SYS_MODE 3 and 4 are handled; any other value leaves the title as just "レジ",
            ' the reason list empty and the print buttons as the designer set them.
            Select Case SYS_MODE
                Case 3                                 '入金

                    lblTITLE.Text &= "入金登録"
                    If SYS_NYUSYUKIN_TORIKESHI = 1 Then
                        lblTITLE.Text &= "（取消）"
                    End If

                    lblLISTHEAD.Text = "入金理由一覧"
                    lblRIYUTTL.Text = "入金理由"
                    lblRIYUTTL2.Text = "入金科目"

                    '入金科目取得
                    If M_RIYU_GETALL("3", "", 0) = True Then
                        If M_RIYU_CNT < 12 Then
                            lblLISTHEAD.Width = 440
                            lvwRIYU.Width = 440

                            For I = 0 To 10
                                If I < M_RIYU_CNT Then
                                    ' Each row holds a blank first column, the code D0020 and the
                                    ' name D0030. Row order must follow M_RIYU_TB order, because
                                    ' lvwRIYU_Click maps the clicked row index straight back to
                                    ' the table index.
                                    lvwRIYU.Items.Add(New ListViewItem((New String() {New String("".ToCharArray), New String(CStr(M_RIYU_TB(I).D0020).ToCharArray), New String(M_RIYU_TB(I).D0030.ToCharArray)})))
                                Else
                                    lvwRIYU.Items.Add(New ListViewItem((New String() {New String("".ToCharArray), New String("".ToCharArray), New String("".ToCharArray)})))
                                End If

                                ' Even rows are Lavender and odd rows White; lvwRIYU_Click repeats
                                ' this pattern when it restores the colours after a selection.
                                If I Mod 2 = 0 Then
                                    lvwRIYU.Items(I).BackColor = Color.Lavender
                                Else
                                    lvwRIYU.Items(I).BackColor = Color.White
                                End If
                            Next
                        Else
                            ' With 12 or more reasons, exactly M_RIYU_CNT rows are added at the
                            ' wider width 458, with no padding rows.
                            lblLISTHEAD.Width = 458
                            lvwRIYU.Width = 458

                            For I = 0 To M_RIYU_CNT - 1
                                lvwRIYU.Items.Add(New ListViewItem((New String() {New String("".ToCharArray), New String(CStr(M_RIYU_TB(I).D0020).ToCharArray), New String(M_RIYU_TB(I).D0030.ToCharArray)})))

                                If I Mod 2 = 0 Then
                                    lvwRIYU.Items(I).BackColor = Color.Lavender
                                Else
                                    lvwRIYU.Items(I).BackColor = Color.White
                                End If
                            Next
                        End If
                    End If

                    '印刷先選択ボタン
                    If M_SYSF_TB(117).PARA1 = "1" Then
                        ' The print-destination setting 117 chooses which ON picture is visible.
                        ' btnOK_Click later reads picPRINT2_ON.Visible to choose between slip
                        ' printing and NYUSYUKIN_REPORT_PRINT. The picPRINT*_OFF handlers change
                        ' and store this setting.
                        picPRINT1_ON.Visible = False
                        picPRINT2_ON.Visible = True
                    Else
                        picPRINT1_ON.Visible = True
                        picPRINT2_ON.Visible = False
                    End If


                ' Builds the withdrawal screen the same way as the deposit case, but with reason
                ' category "4" and print-destination setting 118.
                Case 4                                 '出金
                    lblTITLE.Text &= "出金登録"
                    If SYS_NYUSYUKIN_TORIKESHI = 1 Then
                        lblTITLE.Text &= "（取消）"
                    End If

                    lblLISTHEAD.Text = "出金理由一覧"
                    lblRIYUTTL.Text = "出金理由"
                    lblRIYUTTL2.Text = "出金科目"

                    '出金科目取得
                    If M_RIYU_GETALL("4", "", 0) = True Then
                        If M_RIYU_CNT < 12 Then
                            lblLISTHEAD.Width = 440
                            lvwRIYU.Width = 440

                            For I = 0 To 10
                                If I < M_RIYU_CNT Then
                                    lvwRIYU.Items.Add(New ListViewItem((New String() {New String("".ToCharArray), New String(CStr(M_RIYU_TB(I).D0020).ToCharArray), New String(M_RIYU_TB(I).D0030.ToCharArray)})))
                                Else
                                    lvwRIYU.Items.Add(New ListViewItem((New String() {New String("".ToCharArray), New String("".ToCharArray), New String("".ToCharArray)})))
                                End If

                                If I Mod 2 = 0 Then
                                    lvwRIYU.Items(I).BackColor = Color.Lavender
                                Else
                                    lvwRIYU.Items(I).BackColor = Color.White
                                End If
                            Next
                        Else
                            lblLISTHEAD.Width = 458
                            lvwRIYU.Width = 458

                            For I = 0 To M_RIYU_CNT - 1
                                lvwRIYU.Items.Add(New ListViewItem((New String() {New String("".ToCharArray), New String(CStr(M_RIYU_TB(I).D0020).ToCharArray), New String(M_RIYU_TB(I).D0030.ToCharArray)})))

                                If I Mod 2 = 0 Then
                                    lvwRIYU.Items(I).BackColor = Color.Lavender
                                Else
                                    lvwRIYU.Items(I).BackColor = Color.White
                                End If
                            Next
                        End If
                    End If

                    '印刷先選択ボタン
                    If M_SYSF_TB(118).PARA1 = "1" Then
                        picPRINT1_ON.Visible = False
                        picPRINT2_ON.Visible = True
                    Else
                        picPRINT1_ON.Visible = True
                        picPRINT2_ON.Visible = False
                    End If

            End Select

            ' Puts the default layout in place with the advance-payment controls hidden.
            ' MAEGARI_MODE(False) focuses txtINDATA, so focus is moved to txtCODE on the next
            ' line.
            MAEGARI_MODE(False)

            Me.ActiveControl = Me.txtCODE

            '-------------------------------------------------------timTORIKESHI
            If SYS_NYUSYUKIN_TORIKESHI Then
                '入金印字項目
                PRT_NYUSYUKIN_HOUHO = ""
                PRT_NYUSYUKIN_FDATE = ""

                ' In cancel modes, the payment method printed on the receipt comes from the first
                ' TORIKEY entry in use. The loop stops at that first entry whatever its code, so
                ' an unlisted code leaves PRT_NYUSYUKIN_HOUHO empty. The same block then enables
                ' timTORIKESHI to run the cancel flow once the form is up.
                For I = 0 To TORIKEY_CNT - 1
                    If TORIKEY(I).SIYO = 1 Then
                        Select Case TORIKEY(I).CODE
                            Case 1                                  '現金
                                PRT_NYUSYUKIN_HOUHO = "現金"
                                Exit For
                            Case 2                                  'クレジット
                                PRT_NYUSYUKIN_HOUHO = "クレジット"
                                Exit For
                            Case 4                                  '銀行振込
                                PRT_NYUSYUKIN_HOUHO = "銀行振込"
                                ' Bank transfer is the only method that also carries a date (FDAT)
                                ' onto the printout.
                                PRT_NYUSYUKIN_FDATE = TORIKEY(I).FDAT
                                Exit For
                            Case 6                                  '電子マネー
                                PRT_NYUSYUKIN_HOUHO = "電子マネー"
                                Exit For
                            Case 7                                  'QRコード
                                PRT_NYUSYUKIN_HOUHO = "ＱＲコード"
                                Exit For
                            Case Else
                                Exit For
                        End Select
                    End If
                Next

                '//////////////////////////////////　20190121
                timTORIKESHI.Enabled = True
            End If

            ' When the display scale factor is not 1, both button images are magnified by the
            ' factor and the whole form is resized relative to frm00MAIN.
            If SYS_BAI_RITSU <> 1 Then

                '取消ボタンのイメージ
                btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                '二度打ち防止
                btnOK.Image = Magnify(btnOK.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)

                Call resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
            End If

        Catch ex As Exception
            ' Errors here do not stop the form from opening; they are only reported.
            ERROR_MESSAGE(Me.Name, "frm30NYUSYUKIN_Load", ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Puts back the form name saved in Load. This runs on every way out, including the Me.Close
    ''' calls in btnOK_Click, btnCANCEL2_Click and URIKAKE_MODE.
    ''' </summary>
    Private Sub ME_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        SYS_FORM_NAME = SYS_FORM_NAME_SAV2

    End Sub

    ''' <summary>
    ''' Runs the cancel/reverse flow. Load enables it only when SYS_NYUSYUKIN_TORIKESHI is non-zero.
    ''' Because the work happens on the first tick after Load, the form is already on screen when
    ''' the confirmation dialog opens.
    ''' </summary>
    Private Sub timTORIKESHI_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timTORIKESHI.Tick

        ' Disabling the timer first keeps it from firing again while the modal dialogs below run
        ' their own message loop, which would otherwise start the flow twice.
        timTORIKESHI.Enabled = False

        '理由データ取出し
        txtCODE.Text = D_URIF.D0120             '取消理由

        ' The reason code and amount come from the original record in D_URIF, which the caller
        ' must have loaded before opening this form.
        txtINDATA.Text = D_URIF.D0440           '取消金額

        '理由取得
        If M_RIYU_GET(D_URIF.D0060, D_URIF.D0120) = True Then
            ' The reason name is looked up with D_URIF.D0060 as the category ("3" deposit or "4"
            ' withdrawal, as the Select below uses it) and D0120 as the code; if nothing matches,
            ' the label is left blank.
            lblRIYU.Text = M_RIYU.D0030
        Else
            lblRIYU.Text = ""
        End If

        '摘要取得
        D_TEKI.D0010 = D_URIF.D0010
        ' The memo record is keyed by the same three D_URIF fields that identify the original
        ' transaction. If none is found, the memo field stays empty.
        D_TEKI.D0050 = D_URIF.D0020
        D_TEKI.D0060 = D_URIF.D0030
        If D_TEKI_GET() = True Then
            txtRIYU.Text = D_TEKI.D0070
        Else
            txtRIYU.Text = ""
        End If

        '---------------------------------------------------確認
        frm92KAKUNIN_DEFAULT = "YES"
        '------------------------------1
        frm92KAKUNIN_TITLE = "確認"

        ' Mode 1 asks whether to cancel the receipt. Mode 2 asks whether to refund a deposit or to
        ' take back in a withdrawal, depending on the original category D0060; any other category
        ' leaves MSG1 as it was.
        If SYS_NYUSYUKIN_TORIKESHI = 1 Then
            frm92KAKUNIN_MSG1 = "このレシートを取消しますか？"

        ElseIf SYS_NYUSYUKIN_TORIKESHI = 2 Then
            Select Case D_URIF.D0060
                Case "3"                '入金
                    frm92KAKUNIN_MSG1 = "この入金額を返金しますか？"

                Case "4"                '出金
                    frm92KAKUNIN_MSG1 = "この出金額を入金しますか？"

            End Select
        End If

        ' The confirmation form name goes into SYS_BLACKBACK_FORM and frm01BACKFORM is shown
        ' modally; the user's answer is then read back from frm92KAKUNIN_STS.
        frm92KAKUNIN_MSG2 = ""
        frm92KAKUNIN_MSG3 = ""


        SYS_BLACKBACK_FORM = "frm92KAKUNIN"

        Dim frm As New frm01BACKFORM

        frm.ShowDialog()

        If frm92KAKUNIN_STS = "YES" Then

            ' Both print fields are cleared here because btnOK_Click fills them again from
            ' TORIKEY.
            PRT_NYUSYUKIN_HOUHO = ""
            PRT_NYUSYUKIN_FDATE = ""

            If SYS_NYUSYUKIN_TORIKESHI = 1 Then
                ' Mode 1 points DELNO at the original number D0030 and leaves HENNO empty. Mode 2
                ' sets DELNO to 0 and builds HENNO from D0010, D0020 and D0030 padded to four
                ' digits. For example, D0030 = 27 contributes "0027" at the end.
                URIAGE_MAIN.DELNO = CShort(D_URIF.D0030)
                URIAGE_MAIN.HENNO = ""

            ElseIf SYS_NYUSYUKIN_TORIKESHI = 2 Then
                URIAGE_MAIN.DELNO = 0
                URIAGE_MAIN.HENNO = D_URIF.D0010 & D_URIF.D0020 & D_URIF.D0030.ToString("D4")

            End If

            ' The current operator is recorded as the person handling the cancellation.
            URIAGE_MAIN.TANTO = SYS_TANTOU.D0010

            ' Calls the OK handler directly. Its input checks run only when
            ' SYS_NYUSYUKIN_TORIKESHI is 0, so the values filled in above go straight to
            ' GOUKEI_KEISAN.
            btnOK_Click(sender, e)

        Else

            ' Declining the confirmation closes the form with SYS_NYUSYUKIN_STS set to False.
            btnCANCEL2_Click(sender, e)

        End If

    End Sub

    ''' <summary>
    ''' Focus goes back to txtCODE first. Only the first selected row is used, even inside the loop.
    ''' When the advance-payment panel is showing (lblMEAGARI visible), the click chooses the
    ''' purpose code in txtCODE2; otherwise it chooses the main reason code.
    ''' </summary>
    Private Sub lvwRIYU_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwRIYU.Click

        txtCODE.Focus()

        Dim listItm As ListViewItem
        For Each listItm In lvwRIYU.SelectedItems
            If lblMEAGARI.Visible = True Then

                Dim SEL_ROW As Integer

                SEL_ROW = lvwRIYU.SelectedItems(0).Index

                ' Rows at or beyond M_RIYU_CNT are the blank padding rows added in Load, so clicks
                ' on them do nothing.
                If SEL_ROW < M_RIYU_CNT Then
                    ' The chosen purpose code is checked like a typed one; on failure the code is
                    ' selected for retyping and focus stays there.
                    txtCODE2.Text = M_RIYU_TB(SEL_ROW).D0020

                    If RIYU_CHECK_SYORI2() = False Then
                        txtCODE2.SelectAll()
                        Exit Sub
                    End If

                    txtRIYU.Focus()
                    txtRIYU.SelectAll()
                End If

            Else

                Dim SEL_ROW As Integer
                Dim I As Integer

                SEL_ROW = lvwRIYU.SelectedItems(0).Index

                If SEL_ROW < M_RIYU_CNT Then
                    ' The chosen row turns yellow and the other real rows get their stripe colours
                    ' back, so only one row is highlighted at a time.
                    For I = 0 To M_RIYU_CNT - 1
                        If I = SEL_ROW Then
                            lvwRIYU.Items(I).BackColor = Color.Yellow
                        ElseIf I Mod 2 = 0 Then
                            lvwRIYU.Items(I).BackColor = Color.Lavender
                        Else
                            lvwRIYU.Items(I).BackColor = Color.White
                        End If
                    Next

                    ' The code is copied into txtCODE and goes through the same check and
                    ' branching as pressing Enter in txtCODE_KeyPress.
                    txtCODE.Text = M_RIYU_TB(SEL_ROW).D0020

                    If RIYU_CHECK_SYORI() = False Then
                        txtCODE.SelectAll()
                        Exit Sub
                    End If
                    '仮配選択
                    If txtCODE.Text = "1" Then                    '理由コード一致
                        ' Code "1" switches to the advance-payment layout. MAEGARI_MODE focuses
                        ' txtRIYU, so focus is then moved on to the applicant combo.
                        MAEGARI_MODE(True)
                        cmbSINSEI.Focus()

                    ElseIf SYS_MODE = 3 And txtCODE.Text = "8" Then
                        ' Deposit code "8" hands over to the receivable screens. URIKAKE_MODE
                        ' closes this form unless the permission check fails; the focus calls
                        ' after it only matter in that case.
                        URIKAKE_MODE()
                        txtINDATA.Focus()
                        txtINDATA.SelectAll()

                    Else
                        ' Any other valid code uses the plain layout, which also clears txtRIYU,
                        ' and focus moves to the memo.
                        MAEGARI_MODE(False)
                        txtRIYU.Focus()
                    End If

                End If
            End If

        Next

    End Sub

    ''' <summary>
    ''' Wired to txtCODE.Click, not txtRIYU. Selecting the whole text means the next code typed
    ''' replaces the old one.
    ''' </summary>
    Private Sub txtRIYU_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCODE.Click

        txtCODE.SelectAll()

    End Sub

    ''' <summary>
    ''' Only digits and Backspace reach the box; every other key is swallowed. Codes are compared as
    ''' strings, so "1" and "01" are different codes.
    ''' </summary>
    Private Sub txtCODE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCODE.KeyPress

        '数字と、バックスペースキー以外の時は、イベントをキャンセルする
        Select Case e.KeyChar
            Case "0"c To "9"c, ChrW(Keys.Back)
            Case ChrW(Keys.Enter)

                ' Enter is marked handled so it does not beep or reach the box, then the same
                ' check-and-branch as a list click follows.
                e.Handled = True

                '理由検索
                If RIYU_CHECK_SYORI() = False Then
                    txtCODE.SelectAll()
                    Exit Sub
                End If
                '仮配選択
                If txtCODE.Text = "1" Then                    '理由コード一致
                    MAEGARI_MODE(True)
                    cmbSINSEI.Focus()

                ElseIf SYS_MODE = 3 And txtCODE.Text = "8" Then
                    URIKAKE_MODE()

                    txtINDATA.Focus()
                    txtINDATA.SelectAll()
                Else
                    MAEGARI_MODE(False)
                    txtRIYU.Focus()
                End If

            Case Else
                e.Handled = True

        End Select

    End Sub
    ''' <summary>
    ''' KUBUN True shows the advance-payment layout: the applicant panel at 141, and the reason
    ''' label, memo panel and amount panel each moved 91 pixels lower (132→223, 164→255, 255→345),
    ''' plus the settlement-date panel. False hides the advance controls and puts the others back.
    ''' Both paths clear txtRIYU.
    ''' </summary>
    Private Sub MAEGARI_MODE(ByVal KUBUN As Boolean)

        If KUBUN = True Then
            lblMEAGARI.Visible = True
            lblLINE.Visible = True

            pnlMAEBARAI.Top = 141
            pnlMAEBARAI.Visible = True
            cmbSINSEI.Items.Clear()
            ' The applicant list is filled with staff names (D0020) from M_TANT_GETALL(1).
            ' SelectedIndex −1 means no applicant is chosen until the user picks one.
            If M_TANT_GETALL(1) = True Then
                Dim I As Integer
                For I = 0 To M_TANT_CNT - 1
                    cmbSINSEI.Items.Add(M_TANT_TB(I).D0020)
                Next
            End If
            cmbSINSEI.SelectedIndex = -1

            lblRIYU.Top = 223
            lblRIYU.Visible = True

            Panel2.Top = 255
            Panel2.Visible = True

            pnlKINGAKU.Top = 345
            pnlKINGAKU.Visible = True

            pnlYOTEI.Top = 388
            pnlYOTEI.Visible = True

            lblRIYUTTL2.Text = "仮払い目的"

            txtRIYU.ReadOnly = False
            txtRIYU.Text = ""
            txtRIYU.Height = 85

            ' The settlement date starts today and can be set only from today up to 30 days ahead.
            dtpYOTEI.Value = Now
            dtpYOTEI.MinDate = Now
            dtpYOTEI.MaxDate = DateAdd(DateInterval.Day, 30, Now)

            ' Both callers move focus to cmbSINSEI right after this call, so this focus lasts only
            ' a moment.
            txtRIYU.Focus()
            txtRIYU.SelectAll()

        Else
            lblMEAGARI.Visible = False
            lblLINE.Visible = False
            pnlMAEBARAI.Visible = False

            lblRIYU.Top = 132
            lblRIYU.Visible = True

            Panel2.Top = 164
            Panel2.Visible = True

            pnlKINGAKU.Top = 255
            pnlKINGAKU.Visible = True

            ' The settlement-date panel is hidden in the plain layout, and txtINDATA_KeyPress then
            ' goes from amount straight to btnOK instead of the date.
            pnlYOTEI.Visible = False

            lblRIYUTTL2.Text = "摘　　要"

            txtRIYU.ReadOnly = False
            txtRIYU.Text = ""
            txtRIYU.Height = 85

            txtINDATA.Focus()
            txtINDATA.SelectAll()

        End If
    End Sub

    ''' <summary>
    ''' Opens the receivable flow for deposit code "8" and then closes this form without setting
    ''' SYS_NYUSYUKIN_STS. If SOUSA_KENGEN_CHECK(10) fails, it returns early and this form stays
    ''' open.
    ''' </summary>
    Private Sub URIKAKE_MODE()
        KAKE_SSET.D0010 = 0

        SYS_BLACKBACK_FORM = "frm11売掛_施設"

        If SOUSA_KENGEN_CHECK(10) = False Then
            Exit Sub
        End If
        ' With setting 239 on, a facility is picked first. KAKE_SSET.D0010 is zeroed before the
        ' dialog so that a value above zero afterwards shows a facility was chosen, and only then
        ' does the closing-date form frm65売掛_締日 open. With the setting off, the single
        ' frm60URIKAKE screen is used instead.
        If M_SYSF_TB(239).PARA1 = "1" Then

            'ルーチン条件
            KAKE_SSET.D0010 = 0
            SYS_BLACKBACK_FORM = "frm11売掛_施設"
            SYS_KAKE_MODE = "入金"

            Dim frm As New frm01BACKFORM
            frm.ShowDialog()

            If KAKE_SSET.D0010 > 0 Then

                SYS_KAKE_DISP = "売上計上日"
                Dim frm1 As New frm65売掛_締日
                frm1.ShowDialog()

            End If
        Else
            SYS_BLACKBACK_FORM = "frm60URIKAKE"
            SYS_KAKE_MODE = "入金"
            Dim frm As New frm01BACKFORM
            frm.ShowDialog()

        End If

        SYS_FORM_NAME = Me.Name       'フォーム名セット

        'レジ登録に戻る
        Me.Close()

    End Sub

    ''' <summary>
    ''' Every key is swallowed, so an applicant can only be chosen from the list and not typed.
    ''' Enter moves on to the purpose code.
    ''' </summary>
    Private Sub cmbSINSEI_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbSINSEI.KeyPress

        Select Case e.KeyChar
            Case ChrW(Keys.Enter)

                e.Handled = True

                txtCODE2.Focus()
                txtCODE2.SelectAll()

            Case Else
                e.Handled = True

        End Select

    End Sub
    ''' <summary>
    ''' Same digit filter as txtCODE. Enter checks the purpose code with RIYU_CHECK_SYORI2 and, if
    ''' it passes, moves to the memo.
    ''' </summary>
    Private Sub txtCODE2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCODE2.KeyPress

        '数字と、バックスペースキー以外の時は、イベントをキャンセルする
        Select Case e.KeyChar
            Case "0"c To "9"c, ChrW(Keys.Back)
            Case ChrW(Keys.Enter)

                e.Handled = True

                If RIYU_CHECK_SYORI2() = False Then
                    txtCODE2.SelectAll()
                    Exit Sub
                End If

                txtRIYU.Focus()
                txtRIYU.SelectAll()

            Case Else
                e.Handled = True

        End Select

    End Sub

    ''' <summary>
    ''' Returns True when txtCODE holds a usable reason code, and sets lblRIYU and the tax display
    ''' as it goes. Withdrawal code "1" is accepted without a table lookup and blanks lblRIYU. Other
    ''' codes must match M_RIYU_TB(I).D0020 as loaded by Load. Every outcome leaves through GOEXIT
    ''' with WK_HANTEI as the result.
    ''' </summary>
    Private Function RIYU_CHECK_SYORI() As Boolean

        Dim I As Integer
        Dim WK_HANTEI As Boolean

        WK_HANTEI = False

        ' Any earlier error message is cleared first, so a successful check leaves the status bar
        ' empty.
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        ' An empty code gets a mode-specific message. For a SYS_MODE other than 3 or 4, no case
        ' matches and the code goes on to the lookup.
        If txtCODE.Text = "" Then
            Select Case SYS_MODE
                Case 3
                    DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "入金科目を入力してください。", True)
                    txtCODE.Focus()
                    GoTo GOEXIT

                Case 4
                    DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "出金科目を入力してください。", True)
                    txtCODE.Focus()
                    GoTo GOEXIT

            End Select
        End If

        If SYS_MODE = 4 And txtCODE.Text = "1" Then
            lblRIYU.Text = ""
            WK_HANTEI = True

        Else
            For I = 0 To M_RIYU_CNT - 1
                '理由名称取得
                If M_RIYU_TB(I).D0020 = txtCODE.Text Then
                    lblRIYU.Text = M_RIYU_TB(I).D0030

                    ' When setting 115 equals SYS_KAIKEI_OFF, the tax label is hidden and no tax
                    ' display is shown.
                    If M_SYSF_TB(115).PARA1 = SYS_KAIKEI_OFF Then
                        lblZEIKBN.Visible = False
                    Else
                        ' D0130 "1" shows the editable tax panel, placed 5 pixels above the label.
                        ' Otherwise a read-only label is shown; for example, D0110 "1" with D0120
                        ' "10" gives "税込み（10%）".
                        If M_RIYU_TB(I).D0130 = "1" Then

                            lblZEIKBN.Visible = False
                            pnlZEIKBN.Visible = True
                            pnlZEIKBN.Top = lblZEIKBN.Top - 5

                            Select Case M_RIYU_TB(I).D0110
                                Case "1"    '税込み
                                    cmbZEIKBN.Text = "税込み"
                                    cmbZEIRIT.Visible = True
                                    ' The rate text is built from D0120, so D0120 "8" gives "8%".
                                    cmbZEIRIT.Text = "" & M_RIYU_TB(I).D0120 & "%"

                                Case "2"    '非課税

                                    cmbZEIKBN.Text = "非課税"
                                    cmbZEIRIT.Visible = False
                            End Select
                        Else
                            lblZEIKBN.Visible = True
                            pnlZEIKBN.Visible = False

                            Select Case M_RIYU_TB(I).D0110
                                Case "1"    '税込み
                                    lblZEIKBN.Text = "税込み（" & M_RIYU_TB(I).D0120 & "%）"
                                Case "2"    '非課税
                                    lblZEIKBN.Text = "非課税"
                                Case Else
                                    lblZEIKBN.Text = ""
                            End Select

                        End If
                    End If

                    ' Stops at the first matching code; any later duplicate code in the table is
                    ' never reached.
                    WK_HANTEI = True
                    GoTo GOEXIT
                End If
            Next

            ' Reached only when no table entry matches the code.
            Select Case SYS_MODE
                Case 3
                    DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "入金科目が登録されていません。", True)
                    txtCODE.Focus()
                    GoTo GOEXIT

                Case 4
                    DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "出金科目が登録されていません。", True)
                    txtCODE.Focus()
                    GoTo GOEXIT

            End Select
        End If


GOEXIT:

        RIYU_CHECK_SYORI = WK_HANTEI

    End Function
    ''' <summary>
    ''' Checks the advance-payment purpose code in txtCODE2 against the same M_RIYU_TB. An empty
    ''' code is refused, and so is code "1", since an advance cannot be its own purpose. On a match
    ''' it overwrites lblRIYU with the purpose name, which is why GOUKEI_KEISAN reads lblRIYU before
    ''' calling this.
    ''' </summary>
    Private Function RIYU_CHECK_SYORI2() As Boolean

        Dim I As Integer
        Dim WK_HANTEI As Boolean

        WK_HANTEI = False

        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        If txtCODE2.Text = "" Then          '未入力
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "使用目的科目を入力してください。", True)
            txtCODE2.Focus()
        ElseIf txtCODE2.Text = "1" Then    '前借選択不可
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "前借は入力できません。", True)
            txtCODE2.Focus()
        Else
            For I = 0 To M_RIYU_CNT - 1

                '理由名称取得
                If M_RIYU_TB(I).D0020 = txtCODE2.Text Then
                    lblRIYU.Text = M_RIYU_TB(I).D0030
                    WK_HANTEI = True
                    GoTo GOEXIT
                End If
            Next
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "使用目的科目が登録されていません。", True)
            txtCODE2.Focus()
        End If

GOEXIT:

        RIYU_CHECK_SYORI2 = WK_HANTEI

    End Function

    ''' <summary>
    ''' Enter is marked handled so no line break enters the memo, and focus moves to the amount;
    ''' other keys pass through as free text.
    ''' </summary>
    Private Sub txtRIYU_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRIYU.KeyPress

        Select Case e.KeyChar
            Case ChrW(Keys.Enter)
                e.Handled = True

                txtINDATA.Focus()

        End Select

    End Sub
    ''' <summary>
    ''' Selecting all on click means a newly typed amount replaces the old one instead of being
    ''' added to it.
    ''' </summary>
    Private Sub txtINDATA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtINDATA.Click

        txtINDATA.SelectAll()

    End Sub

    ''' <summary>
    ''' Only digits and Backspace are typed normally. "." is the ten-thousand-yen key, "/" jumps
    ''' back to the reason code, and Enter moves forward.
    ''' </summary>
    Private Sub txtINDATA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtINDATA.KeyPress

        '数字と、バックスペースキー以外の時は、イベントをキャンセルする
        Select Case e.KeyChar
            Case "0"c To "9"c, ChrW(Keys.Back)
            Case "."c
                '////////////////////////////////////////////////////////万円キー表示
                If txtINDATA.Text <> "" Then
                    ' A non-empty amount of 1 to 4 digits gets four zeros added, so "3" becomes
                    ' "30000". At 5 digits or more the key is refused with a message and a beep.
                    ' On an empty box it does nothing.
                    If txtINDATA.TextLength < 5 Then
                        txtINDATA.Text &= "0000"
                        txtINDATA.SelectionStart = txtINDATA.TextLength
                    Else
                        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "入力値が５桁以上のため万券キーは無効です", True)
                        SPKBEEP(4)
                    End If
                End If
                e.Handled = True
            Case "/"c
                '''''商品選択へ行く
                e.Handled = True
                txtCODE.Focus()
                txtCODE.SelectAll()
            Case ChrW(Keys.Enter)
                e.Handled = True

                ' Without the advance panel, Enter checks the amount and goes to btnOK only if it
                ' passes; with the panel, it moves to the settlement date first.
                If lblMEAGARI.Visible = False Then
                    If INDATA_CHECK_SYORI() = True Then
                        btnOK.Focus()
                    End If
                Else
                    dtpYOTEI.Focus()
                End If
            Case Else
                e.Handled = True
        End Select

    End Sub
    ''' <summary>
    ''' Returns True only for an amount from 1 to 9,999,999: 10000000 is refused, and so are an
    ''' empty box and 0. The value is kept in intGOUKEI, which GOUKEI_KEISAN copies to
    ''' PRT_NYUSYUKIN_KEI.
    ''' </summary>
    Private Function INDATA_CHECK_SYORI() As Boolean

        Dim WK_HANTEI As Boolean

        WK_HANTEI = False

        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        If txtINDATA.Text = "" Then         '未入力

            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "金額を入力してください。", True)
            txtINDATA.Focus()

        Else
            intGOUKEI = CInt(txtINDATA.Text)
            If intGOUKEI > 9999999 Then
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "10,000,000円以上は登録できません。", True)
                txtINDATA.Focus()

            ElseIf intGOUKEI = 0 Then
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "金額を入力してください。", True)
                txtINDATA.Focus()

            Else
                WK_HANTEI = True

            End If
        End If

        INDATA_CHECK_SYORI = WK_HANTEI

    End Function

    ''' <summary>
    ''' Digits and Backspace still reach the date picker for editing. "/" goes back to the amount
    ''' and Enter goes to btnOK.
    ''' </summary>
    Private Sub dtpYOTEI_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtpYOTEI.KeyPress

        '数字と、バックスペースキー以外の時は、イベントをキャンセルする
        Select Case e.KeyChar
            Case "0"c To "9"c, ChrW(Keys.Back)
            Case "/"c
                e.Handled = True
                txtINDATA.Focus()
                txtINDATA.SelectAll()
            Case ChrW(Keys.Enter)
                e.Handled = True

                btnOK.Focus()

            Case Else
                e.Handled = True

        End Select

    End Sub
    ''' <summary>
    ''' Checks the amount and reason again, so the cancel path (where the timer filled the fields)
    ''' is checked too. It then fills the print fields and the URIAGE_MAIN header, and copies the
    ''' TORIKEY entries in use into URIAGE_MAIN_TRI. It returns False on any failed check or
    ''' exception.
    ''' </summary>
    Private Function GOUKEI_KEISAN() As Boolean

        Dim WK_HANTEI As Boolean
        Dim WK_DATE As Date

        WK_HANTEI = False

        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)


        Try

            ' One timestamp is taken up front so SDATE and STIME come from the same moment.
            WK_DATE = Date.Now

            '金額エラーチェック
            If INDATA_CHECK_SYORI() = False Then
                GoTo GOEXIT
            End If

            ''理由エラーチェック
            If RIYU_CHECK_SYORI() = False Then
                GoTo GOEXIT
            End If


            ' lblRIYU is read here, before RIYU_CHECK_SYORI2 below replaces it with the purpose
            ' name.
            PRT_NYUSYUKIN_RIYU = txtCODE.Text
            PRT_NYUSYUKIN_RMSG = lblRIYU.Text

            ' For advance code "1", the purpose code must also pass, and the applicant purpose
            ' text and settlement date are stored for printing.
            If txtCODE.Text = "1" Then
                If RIYU_CHECK_SYORI2() = False Then
                    GoTo GOEXIT
                End If

                PRT_NYUSYUKIN_RIYU2 = txtCODE2.Text
                PRT_NYUSYUKIN_RMSG2 = txtRIYU.Text
                PRT_NYUSYUKIN_SEISAN = dtpYOTEI.Value.ToString("yyyy/MM/dd")
            End If

            PRT_NYUSYUKIN_KEI = intGOUKEI

            '''''''''''''''''''''''''''データ移管
            URIAGE_MAIN.EDATE = SYS_EDATE
            URIAGE_MAIN.TRMNO = SYS_POS_NO
            URIAGE_MAIN.SDATE = WK_DATE.ToString("yyyyMMdd")
            URIAGE_MAIN.STIME = WK_DATE.ToString("HHmmss")

            ' FLAG1 stores the mode as text ("3" or "4"), and KYAKU stores the reason code.
            URIAGE_MAIN.FLAG1 = SYS_MODE & ""
            URIAGE_MAIN.FLAG2 = "0"
            URIAGE_MAIN.FLAG3 = "0"
            URIAGE_MAIN.TANTO = SYS_TANTOU.D0010

            URIAGE_MAIN.NINZU = 1

            URIAGE_MAIN.KYAKU = txtCODE.Text

            URIAGE_MAIN.HARAI = PRT_NYUSYUKIN_KEI

            Dim I As Short, II As Integer

            ' Only TORIKEY entries with SIYO 1 are copied, packed from index 0. For example, if
            ' entries 0 and 3 are in use they become URIAGE_MAIN_TRI(0) and (1), and the count is
            ' 2.
            I = 0

            '使用中の取引キーのみ登録する
            For II = 0 To TORIKEY_CNT - 1
                If TORIKEY(II).SIYO = 1 Then
                    URIAGE_MAIN_TRI(I).CODE = TORIKEY(II).CODE
                    URIAGE_MAIN_TRI(I).KING = TORIKEY(II).SKIN
                    URIAGE_MAIN_TRI(I).KUBN = TORIKEY(II).FLG3

                    I += 1
                End If
            Next

            URIAGE_MAIN_TRI_CNT = I


            WK_HANTEI = True

        Catch ex As Exception
            ' An exception leaves WK_HANTEI False, so btnOK_Click beeps and stops.
            ERROR_MESSAGE(Me.Name, "GOUKEI_KEISAN", ex.Message)

        End Try

GOEXIT:

        GOUKEI_KEISAN = WK_HANTEI

    End Function

    ''' <summary>
    ''' Steps in order: (1) return at once when D_UREG_GET_SUBPOS gives "0"; (2) check inputs, for
    ''' new entries only; (3) work out the payment method; (4) run GOUKEI_KEISAN; (5) run the
    ''' cash-changer or terminal dialogs; (6) print; (7) store the record; (8) close with
    ''' SYS_NYUSYUKIN_STS True. A cancel or failure in the device steps returns early, sometimes
    ''' closing the form with the status False.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        '2014/04/07
        If D_UREG_GET_SUBPOS() = "0" Then Exit Sub

        Dim I As Integer


        Try

            '新規登録時
            If SYS_NYUSYUKIN_TORIKESHI = 0 Then
                '入力チェック
                If txtCODE.Text = "" Then
                    DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "科目コードを入力してください。", True)
                    Exit Sub
                End If

                ' The numeric check comes before the table lookup. The failure message is built
                ' from lblLISTHEAD, so it names the deposit or withdrawal list.
                If IsNumeric(txtCODE.Text) = False Then
                    DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "科目コードが不正です。", True)
                    Exit Sub
                End If

                '未登録の時
                If M_RIYU_GET(SYS_MODE, txtCODE.Text) = False Then
                    DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "未登録の" & lblLISTHEAD.Text & "が入力されています。", True)
                    Exit Sub
                End If

                If txtCODE.Text = "1" Then
                    '入力チェック
                    If txtCODE2.Text = "" Then
                        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "科目コードを入力してください。", True)
                        Exit Sub
                    End If

                    If IsNumeric(txtCODE2.Text) = False Then
                        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "科目コードが不正です。", True)
                        Exit Sub
                    End If

                    '未登録の時
                    If M_RIYU_GET(SYS_MODE, txtCODE2.Text) = False Then
                        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "未登録の" & lblLISTHEAD.Text & "が入力されています。", True)
                        Exit Sub
                    End If

                End If

                ' A new entry is not accepted without a memo.
                If txtRIYU.Text = "" Then
                    DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "摘要を入力してください。", True)
                    Exit Sub
                End If

                If txtINDATA.Text = "" Then
                    DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "金額を入力してください。", True)
                    Exit Sub
                End If

                If IsNumeric(txtINDATA.Text) = False Then
                    DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "金額が不正です。", True)
                    Exit Sub
                End If

            End If


            '入金印字項目
            PRT_NYUSYUKIN_FDATE = ""

            ' A new entry is always recorded as cash. TORIKEY(0) is marked in use with code 1, the
            ' amount and FLG3 "1"; for example, an amount of 5000 gives TORIKEY(0).SKIN = 5000.
            If SYS_NYUSYUKIN_TORIKESHI = 0 Then
                PRT_NYUSYUKIN_HOUHO = "現金"

                TORIKEY(0).SIYO = 1
                TORIKEY(0).CODE = 1
                TORIKEY(0).SKIN = CInt(txtINDATA.Text)
                TORIKEY(0).FLG3 = "1"

            Else
                ' In cancel modes the method is read from the original keys. Each matching key
                ' overwrites the earlier one, so the last recognised key in use decides; Load's
                ' loop instead keeps the first.
                For I = 0 To TORIKEY_CNT - 1
                    If TORIKEY(I).SIYO = 1 Then
                        If TORIKEY(I).CODE = 1 Then
                            PRT_NYUSYUKIN_HOUHO = "現金"
                            PRT_NYUSYUKIN_FDATE = ""

                        ElseIf TORIKEY(I).CODE = 2 Then
                            PRT_NYUSYUKIN_HOUHO = "クレジット"

                        ElseIf TORIKEY(I).CODE = 4 Then
                            PRT_NYUSYUKIN_HOUHO = "銀行振込"
                            PRT_NYUSYUKIN_FDATE = TORIKEY(I).FDAT

                        ElseIf TORIKEY(I).CODE = 6 Then
                            PRT_NYUSYUKIN_HOUHO = "電子マネー"
                        ElseIf TORIKEY(I).CODE = 7 Then
                            PRT_NYUSYUKIN_HOUHO = "ＱＲコード"
                        End If

                    End If
                Next
            End If

            DM_KNJA_CNT = 0

            ' GOUKEI_KEISAN must run before the device steps, because they read URIAGE_MAIN_TRI,
            ' URIAGE_MAIN_TRI_CNT and PRT_NYUSYUKIN_KEI.
            If GOUKEI_KEISAN() = False Then
                SPKBEEP(4)
                Exit Sub
            End If

            URIAGE_MAIN.TEKYO = txtRIYU.Text

            PRT_NYUSYUKIN_RIYU = txtCODE.Text
            ' M_RIYU holds the result of the most recent M_RIYU_GET. For a new advance entry that
            ' is the txtCODE2 lookup; in cancel modes it is the timer's lookup.
            PRT_NYUSYUKIN_RMSG = M_RIYU.D0030

            ' For advance code "1" the purpose code, memo and settlement date are printed.
            ' Otherwise the second code is 0 and there is no settlement date.
            If PRT_NYUSYUKIN_RIYU = 1 Then
                PRT_NYUSYUKIN_RIYU2 = txtCODE2.Text
                PRT_NYUSYUKIN_RMSG2 = txtRIYU.Text
                PRT_NYUSYUKIN_SEISAN = dtpYOTEI.Value.ToString("yyyy/MM/dd")
            Else
                PRT_NYUSYUKIN_RIYU2 = 0
                PRT_NYUSYUKIN_RMSG2 = txtRIYU.Text
                PRT_NYUSYUKIN_SEISAN = ""
            End If

            PRT_NYUSYUKIN_KEI = CInt(txtINDATA.Text)

            ' The cash changer is used only when PRT_NYUSYUKIN_HOUHO is cash, setting 68 is on and
            ' SYS_TSURISENKI_OFFLINE is empty. Any other method goes to the per-key terminal
            ' cancellation loop below.
            Select Case PRT_NYUSYUKIN_HOUHO
                Case "現金"
                    If M_SYSF_TB(68).PARA1 = "1" And SYS_TSURISENKI_OFFLINE = "" Then
                        Select Case SYS_MODE
                            ' A new deposit takes cash in. If CashChanger_SNDFILE_CHECK is True,
                            ' the stock dialog is shown first. Then the self-service or attended
                            ' deposit screen opens, chosen by setting 68 PARA2; setting 67 PARA2
                            ' picks the D-series or C-series forms.
                            Case 3
                                If SYS_NYUSYUKIN_TORIKESHI = 0 Then
                                    If CashChanger_SNDFILE_CHECK() = True Then

                                        If M_SYSF_TB(67).PARA2 = "1" Then
                                            SYS_BLACKBACK_FORM = "frmD1LBM在高照会"
                                        Else
                                            SYS_BLACKBACK_FORM = "frmC1CTL在高照会"
                                        End If

                                        SYS_CASH_ENPTY_CHECK = True

                                        '入出区分
                                        SYS_NYUKIN_KBN = 4

                                        Dim frm As New frm01BACKFORM
                                        frm.ShowDialog()

                                    End If

                                    SYS_CTLTRM_KIN = PRT_NYUSYUKIN_KEI
                                    SYS_SYUKIN_HENKIN = PRT_NYUSYUKIN_KEI
                                    CCHEN_MODE = "1"

                                    If M_SYSF_TB(68).PARA2 = "1" Then
                                        If M_SYSF_TB(67).PARA2 = "1" Then
                                            Dim frm As New frmD4LBM入金セルフ
                                            frm.ShowDialog()
                                        Else
                                            Dim frm As New frmC4CTL入金セルフ
                                            frm.ShowDialog()
                                        End If
                                    Else
                                        If M_SYSF_TB(67).PARA2 = "1" Then
                                            SYS_BLACKBACK_FORM = "frmD2LBM入金"
                                        Else
                                            SYS_BLACKBACK_FORM = "frmC2CTL入金"
                                        End If

                                        Dim frm As New frm01BACKFORM
                                        frm.ShowDialog()

                                    End If

                                    ' Only "CANCEL" is tested here, and it leaves the form open so
                                    ' the user can retry or change the entry.
                                    If SYS_CTLTRM_RET = "CANCEL" Then
                                        Exit Sub
                                    End If

                                Else
                                    ' Cancelling a deposit pays the amount out through the
                                    ' withdrawal screen. CANCEL or ERROR closes the form with
                                    ' SYS_NYUSYUKIN_STS False.
                                    If CashChanger_SNDFILE_CHECK() = True Then

                                        If M_SYSF_TB(67).PARA2 = "1" Then
                                            SYS_BLACKBACK_FORM = "frmD1LBM在高照会"
                                        Else
                                            SYS_BLACKBACK_FORM = "frmC1CTL在高照会"
                                        End If

                                        SYS_CASH_ENPTY_CHECK = True

                                        '入出区分
                                        SYS_NYUKIN_KBN = 4

                                        Dim frm As New frm01BACKFORM
                                        frm.ShowDialog()

                                    End If


                                    '出金
                                    If M_SYSF_TB(67).PARA2 = "1" Then
                                        SYS_BLACKBACK_FORM = "frmD3LBM出金"
                                    Else
                                        SYS_BLACKBACK_FORM = "frmC3CTL出金"
                                    End If

                                    SYS_CTL_SYUKIN = ""
                                    SYS_SYUKIN_KUBUN = 0
                                    SYS_SYUKIN_MODE = "0"

                                    SYS_CTLTRM_KIN = PRT_NYUSYUKIN_KEI
                                    SYS_SYUKIN_HENKIN = PRT_NYUSYUKIN_KEI

                                    ' The result is cleared before the dialog so an old "CANCEL"
                                    ' or "ERROR" from an earlier run cannot be mistaken for this
                                    ' one.
                                    SYS_CTLTRM_RET = ""

                                    Dim frm1 As New frm01BACKFORM
                                    frm1.ShowDialog()

                                    If SYS_CTLTRM_RET = "CANCEL" Or SYS_CTLTRM_RET = "ERROR" Then
                                        SYS_NYUSYUKIN_STS = False
                                        Me.Close()
                                        Exit Sub
                                    End If

                                End If

                            ' A new withdrawal pays out. The optional stock check runs first, and
                            ' a CANCEL or ERROR from the payout closes the form with the status
                            ' False.
                            Case 4
                                If SYS_NYUSYUKIN_TORIKESHI = 0 Then
                                    If CashChanger_SNDFILE_CHECK() = True Then

                                        If M_SYSF_TB(67).PARA2 = "1" Then
                                            SYS_BLACKBACK_FORM = "frmD1LBM在高照会"
                                        Else
                                            SYS_BLACKBACK_FORM = "frmC1CTL在高照会"
                                        End If

                                        SYS_CASH_ENPTY_CHECK = True

                                        '入出区分
                                        SYS_NYUKIN_KBN = 4

                                        Dim frm As New frm01BACKFORM
                                        frm.ShowDialog()

                                    End If


                                    If M_SYSF_TB(67).PARA2 = "1" Then
                                        SYS_BLACKBACK_FORM = "frmD3LBM出金"
                                    Else
                                        SYS_BLACKBACK_FORM = "frmC3CTL出金"
                                    End If

                                    SYS_CTL_SYUKIN = ""
                                    SYS_SYUKIN_KUBUN = 0
                                    SYS_SYUKIN_MODE = "0"

                                    SYS_CTLTRM_KIN = PRT_NYUSYUKIN_KEI
                                    SYS_SYUKIN_HENKIN = PRT_NYUSYUKIN_KEI

                                    Dim frm1 As New frm01BACKFORM
                                    frm1.ShowDialog()

                                    If SYS_CTLTRM_RET = "CANCEL" Or SYS_CTLTRM_RET = "ERROR" Then
                                        SYS_NYUSYUKIN_STS = False
                                        Me.Close()
                                        Exit Sub
                                    End If

                                Else
                                    '取消の場合、残高がないよう
                                    If M_SYSF_TB(67).PARA2 = "1" Then
                                        ' Cancelling a withdrawal takes the cash back in. The
                                        ' stock dialog is shown every time here, without the
                                        ' CashChanger_SNDFILE_CHECK test.
                                        SYS_BLACKBACK_FORM = "frmD1LBM在高照会"
                                    Else
                                        SYS_BLACKBACK_FORM = "frmC1CTL在高照会"
                                    End If

                                    SYS_CASH_ENPTY_CHECK = True

                                    '入出区分
                                    SYS_NYUKIN_KBN = 4

                                    Dim frm As New frm01BACKFORM
                                    frm.ShowDialog()


                                    SYS_CTLTRM_KIN = PRT_NYUSYUKIN_KEI
                                    SYS_SYUKIN_HENKIN = PRT_NYUSYUKIN_KEI
                                    CCHEN_MODE = "1"

                                    If M_SYSF_TB(68).PARA2 = "1" Then
                                        If M_SYSF_TB(67).PARA2 = "1" Then
                                            Dim frm1 As New frmD4LBM入金セルフ
                                            frm1.ShowDialog()
                                        Else
                                            Dim frm1 As New frmC4CTL入金セルフ
                                            frm1.ShowDialog()
                                        End If
                                    Else
                                        If M_SYSF_TB(67).PARA2 = "1" Then
                                            SYS_BLACKBACK_FORM = "frmD2LBM入金"
                                        Else
                                            SYS_BLACKBACK_FORM = "frmC2CTL入金"
                                        End If

                                        Dim frm1 As New frm01BACKFORM
                                        frm1.ShowDialog()
                                    End If

                                    If SYS_CTLTRM_RET = "CANCEL" Or SYS_CTLTRM_RET = "ERROR" Then
                                        SYS_NYUSYUKIN_STS = False
                                        Me.Close()
                                        Exit Sub
                                    End If

                                End If

                        End Select

                    End If

                ' Walks the recorded payment keys and cancels each one on its terminal. For
                ' credit, setting 75 PARA1 picks the route: "1" uses D_DRANONOR with frm33pCAT,
                ' and "2" or "3" use D_VCAT with frm37Fenrador. The lookups are keyed by D_URIF
                ' D0010 and D0020 and by URIAGE_MAIN.DELNO.
                Case Else

                    For I = 0 To URIAGE_MAIN_TRI_CNT - 1

                        Select Case URIAGE_MAIN_TRI(I).CODE
                            Case 2
                                If M_SYSF_TB(75).PARA1 = "1" Then
                                    D_DRANONOR.D0010 = D_URIF.D0010
                                    D_DRANONOR.D0020 = D_URIF.D0020
                                    D_DRANONOR.D0030 = URIAGE_MAIN.DELNO

                                    ' With route "1", a missing terminal record skips the
                                    ' cancellation and the loop goes on. With routes "2" and "3",
                                    ' a missing record ends the handler.
                                    If D_DRANONOR_GET() = True Then
                                        TraceOut("dranoNor : 開始", 0)

                                        DRANONOR_AMOUNT = D_DRANONOR.D0040
                                        DRANONOR_JOB = "取消"
                                        DRANONOR_PRERECEIPT_NUM = D_DRANONOR.D0090

                                        SYS_BLACKBACK_FORM = "frm33pCAT"

                                        Dim frm As New frm01BACKFORM
                                        frm.ShowDialog()

                                        ' A cancelled terminal dialog returns without closing the
                                        ' form; success shows a result message through
                                        ' frm91KAKUNIN.
                                        If frm33pCAT_RET = "CANCEL" Then
                                            TraceOut("dranoNor : CANCEL", 0)
                                            Exit Sub
                                        Else

                                            TraceOut("dranoNor : 完了", 0)

                                            frm91KAKUNIN_TITLE = "結果"
                                            frm91KAKUNIN_MSG1 = "クレジット決済取消が完了しました。"
                                            frm91KAKUNIN_MSG2 = ""
                                            frm91KAKUNIN_MSG3 = ""


                                            SYS_BLACKBACK_FORM = "frm91KAKUNIN"

                                            Dim frm1 As New frm01BACKFORM
                                            frm1.ShowDialog()

                                        End If
                                    End If

                                ElseIf M_SYSF_TB(75).PARA1 = "2" Then
                                    D_VCAT.D0010 = D_URIF.D0010
                                    D_VCAT.D0020 = D_URIF.D0020
                                    D_VCAT.D0030 = URIAGE_MAIN.DELNO

                                    If D_VCAT_GET() = True Then

                                        TraceOut("Fenrador : 開始", 0)

                                        FENRADOR_KESSAI_MODE = "クレジット"
                                        FENRADOR_KESSAI_KINOU = "取消"

                                        FENRADOR_KESSAI_AMOUNT = D_VCAT.D0090
                                        FENRADOR_KESSAI_OTHERS = 0

                                        FENRADOR_KESSAI_SLIPNO = D_VCAT.D0130
                                        FENRADOR_KESSAI_DATE = D_VCAT.D0160

                                        ' The result is set to "CANCEL" beforehand, so a dialog
                                        ' that closes without setting it counts as cancelled.
                                        frm37Fenrador_RET = "CANCEL"

                                        SYS_BLACKBACK_FORM = "frm37Fenrador"

                                        Dim frm As New frm01BACKFORM
                                        frm.ShowDialog()

                                        If frm37Fenrador_RET = "CANCEL" Then
                                            TraceOut("Fenrador : CANCEL", 0)
                                            Exit Sub
                                        Else

                                            TraceOut("Fenrador : 完了", 0)

                                            frm91KAKUNIN_TITLE = "結果"
                                            frm91KAKUNIN_MSG1 = "クレジット決済取消が完了しました。"
                                            frm91KAKUNIN_MSG2 = ""
                                            frm91KAKUNIN_MSG3 = ""


                                            SYS_BLACKBACK_FORM = "frm91KAKUNIN"

                                            Dim frm1 As New frm01BACKFORM
                                            frm1.ShowDialog()

                                        End If
                                    Else
                                        TraceOut("Fenrador : CANCEL", 0)
                                        Exit Sub
                                    End If

                                ElseIf M_SYSF_TB(75).PARA1 = "3" Then
                                    D_VCAT.D0010 = D_URIF.D0010
                                    D_VCAT.D0020 = D_URIF.D0020
                                    D_VCAT.D0030 = URIAGE_MAIN.DELNO

                                    If D_VCAT_GET() = True Then

                                        TraceOut("Fenrador : 開始", 0)

                                        FENRADOR_KESSAI_MODE = "クレジット"
                                        FENRADOR_KESSAI_KINOU = "取消"

                                        FENRADOR_KESSAI_AMOUNT = D_VCAT.D0090
                                        FENRADOR_KESSAI_OTHERS = 0

                                        FENRADOR_KESSAI_SLIPNO = D_VCAT.D0130
                                        FENRADOR_KESSAI_DATE = D_VCAT.D0160

                                        frm37Fenrador_RET = "CANCEL"

                                        SYS_BLACKBACK_FORM = "frm37Fenrador"

                                        Dim frm As New frm01BACKFORM
                                        frm.ShowDialog()

                                        If frm37Fenrador_RET = "CANCEL" Then
                                            TraceOut("Fenrador : CANCEL", 0)
                                            Exit Sub

                                        Else

                                            TraceOut("Fenrador : 完了", 0)

                                            frm91KAKUNIN_TITLE = "結果"
                                            frm91KAKUNIN_MSG1 = "クレジット決済取消が完了しました。"
                                            frm91KAKUNIN_MSG2 = ""
                                            frm91KAKUNIN_MSG3 = ""


                                            SYS_BLACKBACK_FORM = "frm91KAKUNIN"

                                            Dim frm1 As New frm01BACKFORM
                                            frm1.ShowDialog()

                                        End If
                                    Else
                                        TraceOut("Fenrador : CANCEL", 0)
                                        Exit Sub
                                    End If
                                End If
                            ' E-money is not cancelled automatically; the user is asked whether it
                            ' was cancelled by hand on the device. Answering NO offers a cash
                            ' refund instead; declining that too ends the handler.
                            Case 6

                                frm92KAKUNIN_DEFAULT = "YES"

                                If M_SYSF_TB(75).PARA1 = "2" Or M_SYSF_TB(75).PARA1 = "3" Then
                                    frm92KAKUNIN_MSG1 = "電子マネー決済の取消はレジ連動できません。"
                                    frm92KAKUNIN_MSG2 = "Verifone端末で直接、取消操作を行ってください。"
                                    frm92KAKUNIN_MSG3 = "取消できましたか？"

                                Else
                                    frm92KAKUNIN_MSG1 = "電子マネーは決済取消できない場合があります。"
                                    frm92KAKUNIN_MSG2 = "取消できましたか？"
                                    frm92KAKUNIN_MSG3 = ""

                                End If


                                SYS_BLACKBACK_FORM = "frm92KAKUNIN"

                                Dim frm As New frm01BACKFORM
                                frm.ShowDialog()

                                If frm92KAKUNIN_STS = "NO" Then

                                    frm92KAKUNIN_MSG1 = "現金での返金に変更しますか。"
                                    frm92KAKUNIN_MSG2 = "（電子マネーでの支払は残ります）"
                                    frm92KAKUNIN_MSG3 = ""

                                    SYS_BLACKBACK_FORM = "frm92KAKUNIN"

                                    Dim frm1 As New frm01BACKFORM
                                    frm1.ShowDialog()

                                    If frm92KAKUNIN_STS = "YES" Then
                                        ' The cash refund marks FLAG2 and FLAG4 as "1", clears
                                        ' DELNO and builds HENNO the same way as mode 2 in the
                                        ' timer.
                                        URIAGE_MAIN.DELNO = 0
                                        URIAGE_MAIN.FLAG2 = "1"

                                        URIAGE_MAIN.FLAG4 = "1"

                                        URIAGE_MAIN.HENNO = D_URIF.D0010 & D_URIF.D0020 & D_URIF.D0030.ToString("D4")

                                        ' With a single payment key, that key becomes cash.
                                        ' Otherwise, if key 0 is already cash, the current e-money
                                        ' amount is moved into it and zeroed; if not, the current
                                        ' key is relabelled as cash.
                                        If URIAGE_MAIN_TRI_CNT = 1 Then
                                            URIAGE_MAIN_TRI(0).CODE = 1
                                            URIAGE_MAIN_TRI(0).NAME = "現金"
                                            URIAGE_MAIN_TRI(0).KUBN = "1"
                                            URIAGE_MAIN_TRI(0).KAKE = "0"

                                        Else
                                            If URIAGE_MAIN_TRI(0).CODE = 1 Then
                                                URIAGE_MAIN_TRI(0).KING += URIAGE_MAIN_TRI(I).KING
                                                URIAGE_MAIN_TRI(I).KING = "0"
                                            Else
                                                URIAGE_MAIN_TRI(I).CODE = 1
                                                URIAGE_MAIN_TRI(I).NAME = "現金"
                                                URIAGE_MAIN_TRI(I).KUBN = "1"
                                                URIAGE_MAIN_TRI(I).KAKE = "0"
                                            End If

                                        End If
                                    Else
                                        Exit Sub

                                    End If
                                End If

                            ' QR refunds run in two independent steps. Setting 77 "1" or "2"
                            ' refunds through frm36StarPay after a D_QRPY lookup. Setting 75 "2"
                            ' or "3" then also cancels on the frm37Fenrador terminal, so both can
                            ' run for one key.
                            Case 7
                                If M_SYSF_TB(77).PARA1 = "1" Or M_SYSF_TB(77).PARA1 = "2" Then
                                    D_QRPY.D0010 = D_URIF.D0010
                                    D_QRPY.D0020 = D_URIF.D0020
                                    D_QRPY.D0030 = URIAGE_MAIN.DELNO

                                    D_QRPY.D0110 = D_URIF.D0010
                                    D_QRPY.D0120 = D_URIF.D0020
                                    D_QRPY.D0130 = D_URIF.D0030

                                    If D_QRPY_GET() = True Then

                                        TraceOut("QRｺｰﾄﾞ決済 : 開始", 0)

                                        frm36StarPay_KUBUN = "返金"

                                        SYS_BLACKBACK_FORM = "frm36StarPay"

                                        Dim frm As New frm01BACKFORM
                                        frm.ShowDialog()

                                        If frm36StarPay_RET = "CANCEL" Then
                                            Exit Sub
                                        Else
                                            TraceOut("QRｺｰﾄﾞ決済 : 完了", 0)
                                        End If
                                    End If
                                End If

                                If M_SYSF_TB(75).PARA1 = "2" Then
                                    D_VCAT.D0010 = D_URIF.D0010
                                    D_VCAT.D0020 = D_URIF.D0020
                                    D_VCAT.D0030 = URIAGE_MAIN.DELNO

                                    If D_VCAT_GET() = True Then

                                        FENRADOR_KESSAI_MODE = "ＱＲコード"
                                        FENRADOR_KESSAI_KINOU = "取消"

                                        FENRADOR_KESSAI_AMOUNT = D_VCAT.D0090
                                        FENRADOR_KESSAI_OTHERS = 0

                                        FENRADOR_KESSAI_SLIPNO = D_VCAT.D0130
                                        FENRADOR_KESSAI_DATE = D_VCAT.D0160

                                        frm37Fenrador_RET = "CANCEL"

                                        SYS_BLACKBACK_FORM = "frm37Fenrador"

                                        Dim frm As New frm01BACKFORM
                                        frm.ShowDialog()

                                        If frm37Fenrador_RET = "CANCEL" Then
                                            TraceOut("Fenrador : CANCEL", 0)
                                            Exit Sub
                                        Else

                                            TraceOut("Fenrador : 完了", 0)
                                            frm91KAKUNIN_TITLE = "結果"
                                            frm91KAKUNIN_MSG1 = "ＱＲコード決済取消が完了しました。"
                                            frm91KAKUNIN_MSG2 = ""
                                            frm91KAKUNIN_MSG3 = ""

                                            SYS_BLACKBACK_FORM = "frm91KAKUNIN"

                                            Dim frm1 As New frm01BACKFORM
                                            frm1.ShowDialog()

                                        End If

                                    End If
                                ElseIf M_SYSF_TB(75).PARA1 = "3" Then
                                    D_VCAT.D0010 = D_URIF.D0010
                                    D_VCAT.D0020 = D_URIF.D0020
                                    D_VCAT.D0030 = URIAGE_MAIN.DELNO

                                    If D_VCAT_GET() = True Then

                                        FENRADOR_KESSAI_MODE = "ＱＲコード"
                                        FENRADOR_KESSAI_KINOU = "取消"

                                        FENRADOR_KESSAI_AMOUNT = D_VCAT.D0090
                                        FENRADOR_KESSAI_OTHERS = 0

                                        FENRADOR_KESSAI_SLIPNO = D_VCAT.D0130
                                        FENRADOR_KESSAI_DATE = D_VCAT.D0160

                                        frm37Fenrador_RET = "CANCEL"

                                        SYS_BLACKBACK_FORM = "frm37Fenrador"

                                        Dim frm As New frm01BACKFORM
                                        frm.ShowDialog()

                                        If frm37Fenrador_RET = "CANCEL" Then
                                            TraceOut("Fenrador : CANCEL", 0)
                                            Exit Sub
                                        Else

                                            TraceOut("Fenrador : 完了", 0)
                                            frm91KAKUNIN_TITLE = "結果"
                                            frm91KAKUNIN_MSG1 = "ＱＲコード決済取消が完了しました。"
                                            frm91KAKUNIN_MSG2 = ""
                                            frm91KAKUNIN_MSG3 = ""

                                            SYS_BLACKBACK_FORM = "frm91KAKUNIN"

                                            Dim frm1 As New frm01BACKFORM
                                            frm1.ShowDialog()

                                        End If

                                    End If
                                End If
                        End Select
                    Next
            End Select

            '印字レシートがレジ連動印字したとき
            If picPRINT2_ON.Visible = True Then

                ' A receipt number is drawn only if the buffer does not already have one.
                If URIAGE_MAIN.RESNO = 0 Then
                    URIAGE_MAIN.RESNO = GET_RECEIPT_NO(1, False)
                End If

                ' Slip printing gets its values through SYS_DEN_NAME and SYS_DEN_VAL1 to
                ' SYS_DEN_VALA, set per mode below before frm64納品書印刷 is shown.
                SYS_BLACKBACK_FORM = "frm64納品書印刷"
                SYS_CANCEL_KUBUN = 1

                Select Case SYS_MODE
                    Case 3                                 '入金
                        If SYS_NYUSYUKIN_TORIKESHI = 0 Then
                            SYS_DEN_NAME = "入金伝票"
                        Else
                            SYS_DEN_NAME = "入金伝票(取消)"
                        End If
                        SYS_DEN_VAL1 = SYS_TANTOU.D0020
                        SYS_DEN_VAL2 = lblRIYU.Text
                        SYS_DEN_VAL3 = ""
                        SYS_DEN_VAL4 = ""
                        SYS_DEN_VAL5 = txtRIYU.Text
                        SYS_DEN_VAL6 = ""
                        ' SYS_EDATE is sliced as four, two and two characters and joined with 年, 月
                        ' and 日.
                        SYS_DEN_VAL7 = Mid(SYS_EDATE, 1, 4) &
                                       "年" &
                                       Mid(SYS_EDATE, 5, 2) &
                                       "月" &
                                       Mid(SYS_EDATE, 7, 2) & "日"

                        ' The "#,#" format adds thousands separators, so 12345 prints as
                        ' "12,345円".
                        SYS_DEN_VAL8 = CInt(txtINDATA.Text).ToString("#,#") & "円"

                        SYS_DEN_VAL9 = ""
                        SYS_DEN_VALA = ""

                    Case 4                                 '出金

                        ' For an advance, the application slip shows the applicant, the business
                        ' date twice (VAL2 and VAL7), the settlement date, the purpose name
                        ' (lblRIYU holds it after RIYU_CHECK_SYORI2) and the memo.
                        If txtCODE.Text = "1" Then
                            SYS_DEN_NAME = "仮払金申請書"
                            SYS_DEN_VAL1 = cmbSINSEI.Text
                            SYS_DEN_VAL2 = Mid(SYS_EDATE, 1, 4) & "年" & Mid(SYS_EDATE, 5, 2) & "月" & Mid(SYS_EDATE, 7, 2) & "日"
                            SYS_DEN_VAL3 = dtpYOTEI.Value.ToString("yyyy年MM月dd日")
                            SYS_DEN_VAL4 = lblRIYU.Text
                            SYS_DEN_VAL5 = txtRIYU.Text
                            SYS_DEN_VAL6 = ""
                            SYS_DEN_VAL7 = SYS_DEN_VAL2
                            SYS_DEN_VAL8 = CInt(txtINDATA.Text).ToString("#,#") & "円"
                            SYS_DEN_VAL9 = ""
                            SYS_DEN_VALA = ""
                        Else
                            If SYS_NYUSYUKIN_TORIKESHI = 0 Then
                                SYS_DEN_NAME = "出金伝票"
                            Else
                                SYS_DEN_NAME = "出金伝票(取消)"
                            End If
                            SYS_DEN_VAL1 = SYS_TANTOU.D0020
                            SYS_DEN_VAL2 = lblRIYU.Text
                            SYS_DEN_VAL3 = ""
                            SYS_DEN_VAL4 = ""
                            SYS_DEN_VAL5 = txtRIYU.Text
                            SYS_DEN_VAL6 = ""
                            SYS_DEN_VAL7 = Mid(SYS_EDATE, 1, 4) &
                                           "年" &
                                           Mid(SYS_EDATE, 5, 2) &
                                           "月" &
                                           Mid(SYS_EDATE, 7, 2) & "日"
                            SYS_DEN_VAL8 = CInt(txtINDATA.Text).ToString("#,#") & "円"
                            SYS_DEN_VAL9 = ""
                            SYS_DEN_VALA = ""

                        End If

                End Select

                Dim FORM As New frm01BACKFORM
                FORM.ShowDialog()

            Else
                ' When the slip option is off, the printout is produced by NYUSYUKIN_REPORT_PRINT.
                NYUSYUKIN_REPORT_PRINT()

            End If

            '入金データ以外の時に登録
            If URIAGE_MAIN.KYAKU <> 101 Or URIAGE_MAIN.TEKYO <> "釣銭機エラー" Then
                ' On a storage failure a beep and a mode-specific message are shown in the status
                ' bar.
                If NYUSYUKKIN_DATA_TOUROKU() = False Then
                    SPKBEEP(4)

                    Select Case SYS_MODE
                        Case 3                                 '入金
                            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "入金登録データの更新に失敗しました。", True)

                        Case 4                                 '出金
                            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "出金登録データの更新に失敗しました。", True)

                    End Select

                End If

            End If

            ' Tells the caller the entry went through; the form then closes and ME_FormClosing
            ' restores the previous form name.
            SYS_NYUSYUKIN_STS = True

            Me.Close()

        Catch ex As Exception
            ' An exception here leaves the form open, with no status set by this handler.
            ERROR_MESSAGE(Me.Name, "btnOK_Click", ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Closes without registering anything, with SYS_NYUSYUKIN_STS False. timTORIKESHI_Tick also
    ''' calls this when the user declines the confirmation.
    ''' </summary>
    Private Sub btnCANCEL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCANCEL.Click

        SYS_NYUSYUKIN_STS = False

        Me.Close()

    End Sub

    ''' <summary>
    ''' Opens a help PDF chosen by mode, titled with the current screen title.
    ''' </summary>
    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click

        Select Case SYS_MODE
            Case 3
                HELP_GAMEN(lblTITLE.Text, "H01_01.pdf")
            Case 4
                HELP_GAMEN(lblTITLE.Text, "H01_02.pdf")

        End Select

    End Sub

    Private Sub txtCODE2_TextChanged(sender As Object, e As EventArgs) Handles txtCODE2.TextChanged

    End Sub

    ''' <summary>
    ''' Switches to the plain report printout and stores the choice in system setting 117 (deposit)
    ''' or 118 (withdrawal). The row is copied to W_SYSF_TB(0) with count 1, so M_SYSF_UPD writes
    ''' just that one row and Load uses it next time.
    ''' </summary>
    Private Sub picPRINT1_OFF_Click(sender As Object, e As EventArgs) Handles picPRINT1_OFF.Click

        picPRINT1_ON.Visible = True
        picPRINT2_ON.Visible = False
        Select Case SYS_MODE
            Case 3
                M_SYSF_TB(117).PARA1 = "0"
                W_SYSF_TB(0) = M_SYSF_TB(117)

            Case 4
                M_SYSF_TB(118).PARA1 = "0"
                W_SYSF_TB(0) = M_SYSF_TB(118)

        End Select
        W_SYSF_CNT = 1
        M_SYSF_UPD(0)

    End Sub
    ''' <summary>
    ''' Switches to slip printing (value "1") and stores it the same way as picPRINT1_OFF_Click.
    ''' </summary>
    Private Sub picPRINT2_OFF_Click(sender As Object, e As EventArgs) Handles picPRINT2_OFF.Click

        picPRINT1_ON.Visible = False
        picPRINT2_ON.Visible = True
        Select Case SYS_MODE
            Case 3
                M_SYSF_TB(117).PARA1 = "1"
                W_SYSF_TB(0) = M_SYSF_TB(117)

            Case 4
                M_SYSF_TB(118).PARA1 = "1"
                W_SYSF_TB(0) = M_SYSF_TB(118)

        End Select
        W_SYSF_CNT = 1
        M_SYSF_UPD(0)

    End Sub

    ''' <summary>
    ''' Once an applicant is picked, focus moves on to the purpose code.
    ''' </summary>
    Private Sub cmbSINSEI_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSINSEI.SelectedIndexChanged

        txtCODE2.Focus()


    End Sub

End Class
