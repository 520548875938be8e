' Lists the entries of M_SSET_TB in lvwICHIRAN and lets the user act on one of them. Clicking a
' row records its index in SSTIDX and its record in KAKE_SSET, and enables buttons according to
' that row's amounts, so a row must be clicked before the button handlers run. The buttons hand
' work to other forms through shared globals: SYS_BLACK1100_FORM names the form that frm03BACKFRM2
' shows, and the KAKE_KNJA, NYUKIN_KNJA_TB and SEIKYU_KNJA_TB tables carry the data. After the
' patient, detail or payment dialogs return, the changed amounts are copied back into both
' M_SSET_TB and the list row, and SAIKEISAN_SYORI runs when S1010 or S1020 changed. Printing fills
' the SYS_PRINT_* tables from M_SSET_TB, and closing passes the chosen display mode to M_SYSF_UPD.
Partial Public Class frm60売掛_施設
    Inherits System.Windows.Forms.Form

    'frm60施設_売掛一覧

#Region " フォーム処理 "
    ''' <summary>
    ''' Rebuilds the list from the first M_SSET_CNT entries of M_SSET_TB. An entry whose D0120 is
    ''' "1" gets the 【個別】 suffix and a NINZU of 1. Any other entry gets its NINZU from
    ''' DM_KNJA_NINZU_GET, using D0010 and SYS_KAKE_SIME_SELECT. NINZU is written back into
    ''' M_SSET_TB, and btnPRINT_Click later prints that stored value.
    ''' </summary>
    Private Sub ICHIRAN_HYOUJI()

        lvwICHIRAN.FullRowSelect = True
        lvwICHIRAN.Items.Clear()

        For I As Integer = 0 To M_SSET_CNT - 1
            Dim SSET_NAME As String
            SSET_NAME = M_SSET_TB(I).D0020
            If M_SSET_TB(I).D0120 = "1" Then
                SSET_NAME &= "　【個別】"
                M_SSET_TB(I).NINZU = 1
            Else
                M_SSET_TB(I).NINZU = DM_KNJA_NINZU_GET(M_SSET_TB(I).D0010, SYS_KAKE_SIME_SELECT)
            End If

            ' Column 0 is left empty, so sub-items 5 to 8 hold S1010 to S1040; the button handlers
            ' update sub-items 5 to 7 by these positions. The "#" and "#,#" formats turn zero into
            ' an empty cell, and a value such as 1234567 becomes "1,234,567" with the culture's
            ' group separator.
            Dim MEISAI As New ListViewItem(New String() {New String(CType("", Char())),
                                                        New String(CType(M_SSET_TB(I).D0010.ToString, Char())), New String(CType(SSET_NAME, Char())),
                                                        New String(CType(M_SSET_TB(I).SIME, Char())),
                                                        New String(CType(M_SSET_TB(I).NINZU.ToString("#"), Char())),
                                                        New String(CType(M_SSET_TB(I).S1010.ToString("#,#"), Char())),
                                                        New String(CType(M_SSET_TB(I).S1020.ToString("#,#"), Char())),
                                                        New String(CType(M_SSET_TB(I).S1030.ToString("#,#"), Char())),
                                                        New String(CType(M_SSET_TB(I).S1040.ToString("#,#"), Char()))})
            lvwICHIRAN.Items.Add(MEISAI)

        Next I

    End Sub
    ''' <summary>
    ''' Builds the same rows as ICHIRAN_HYOUJI, then pads the list to at least seven rows and
    ''' highlights the row at SSTIDX.
    ''' </summary>
    Private Sub ICHIRAN_HYOUJI2()

        '一覧表示
        lvwICHIRAN.FullRowSelect = True
        lvwICHIRAN.Items.Clear()

        For I As Integer = 0 To M_SSET_CNT - 1
            Dim SSET_NAME As String
            SSET_NAME = M_SSET_TB(I).D0020
            If M_SSET_TB(I).D0120 = "1" Then
                SSET_NAME &= "　【個別】"
                M_SSET_TB(I).NINZU = 1
            Else
                M_SSET_TB(I).NINZU = DM_KNJA_NINZU_GET(M_SSET_TB(I).D0010, SYS_KAKE_SIME_SELECT)
            End If

            Dim MEISAI As New ListViewItem(New String() {New String(CType("", Char())),
                                                        New String(CType(M_SSET_TB(I).D0010.ToString, Char())), New String(CType(SSET_NAME, Char())),
                                                        New String(CType(M_SSET_TB(I).SIME, Char())),
                                                        New String(CType(M_SSET_TB(I).NINZU.ToString("#"), Char())),
                                                        New String(CType(M_SSET_TB(I).S1010.ToString("#,#"), Char())),
                                                        New String(CType(M_SSET_TB(I).S1020.ToString("#,#"), Char())),
                                                        New String(CType(M_SSET_TB(I).S1030.ToString("#,#"), Char())),
                                                        New String(CType(M_SSET_TB(I).S1040.ToString("#,#"), Char()))})
            lvwICHIRAN.Items.Add(MEISAI)

        Next I
        ' Pads with blank WhiteSmoke rows. For example, with M_SSET_CNT = 3 the loop adds rows 3
        ' to 6, which gives seven rows in all.
        If M_SSET_CNT < 7 Then
            For I As Integer = M_SSET_CNT To 6
                Dim MEISAI As New ListViewItem(New String() {New String(CType("", Char())),
                                                        New String(CType("", Char())), New String(CType("", Char())),
                                                        New String(CType("", Char())),
                                                        New String(CType("", Char())),
                                                        New String(CType("", Char())),
                                                        New String(CType("", Char()))})
                lvwICHIRAN.Items.Add(MEISAI)
                ' Items(I) is the row just added, because the rows are appended in order starting
                ' at index M_SSET_CNT.
                lvwICHIRAN.Items(I).BackColor = Color.WhiteSmoke
            Next I
        End If

        ' SSTIDX must already index an existing row, or this line throws.
        lvwICHIRAN.Items(SSTIDX).BackColor = Color.LightPink
        lvwICHIRAN.EnsureVisible(SSTIDX)

    End Sub

    ''' <summary>
    ''' Stores SYS_KAKE_DISP, the mode set by RadioButton1, in PARA1 of M_SYSF_TB(293). It then
    ''' copies that record into the one-entry W_SYSF_TB table and calls M_SYSF_UPD(0) before the
    ''' form closes.
    ''' </summary>
    Private Sub btnCLOSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCLOSE.Click


        M_SYSF_TB(293).PARA1 = SYS_KAKE_DISP
        W_SYSF_TB(0) = M_SYSF_TB(293)
        W_SYSF_CNT = 1
        M_SYSF_UPD(0)
        Me.Close()

    End Sub
    ''' <summary>
    ''' Makes the clicked row current for all button handlers. If no item is selected,
    ''' SelectedItems(0) throws and the Catch block reports the error.
    ''' </summary>
    Private Sub lvwICHIRAN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwICHIRAN.Click
        Try

            Dim WIDX As Integer
            Dim I As Integer

            lblERRMSG.Text = ""
            btnFOCUS.Focus()

            WIDX = lvwICHIRAN.SelectedItems(0).Index
            ' Clicks on the padding rows that ICHIRAN_HYOUJI2 adds are ignored, so SSTIDX only
            ' ever points at a real entry.
            If WIDX >= M_SSET_CNT Then Exit Sub

            SSTIDX = WIDX
            KAKE_SSET = M_SSET_TB(WIDX)

            ' Clears KAKE_KNJA.D0010 so no patient stays chosen from an earlier row.
            KAKE_KNJA.D0010 = 0
            lvwICHIRAN.Items(WIDX).BackColor = Color.LightPink
            ' Only the real rows are reset to white; the padding rows keep WhiteSmoke.
            For I = 0 To M_SSET_CNT - 1
                If I = WIDX Then

                Else
                    lvwICHIRAN.Items(I).BackColor = Color.White
                End If
            Next I

            btnSIMEBI.Enabled = True
            btnKANJYA.Enabled = True
            ' btnSEIKYU and btnCHECK need a positive S1010, and btnNYUKIN needs a positive S1030.
            ' btnKAKEZAN needs at least one nonzero amount among S1010 to S1040.
            If M_SSET_TB(WIDX).S1010 > 0 Then
                btnSEIKYU.Enabled = True
                btnCHECK.Enabled = True
            Else
                btnSEIKYU.Enabled = False
                btnCHECK.Enabled = False
            End If
            If M_SSET_TB(WIDX).S1030 > 0 Then
                btnNYUKIN.Enabled = True
            Else
                btnNYUKIN.Enabled = False
            End If

            If M_SSET_TB(WIDX).S1010 <> 0 Or M_SSET_TB(WIDX).S1020 <> 0 Or M_SSET_TB(WIDX).S1030 <> 0 Or M_SSET_TB(WIDX).S1040 <> 0 Then
                btnKAKEZAN.Enabled = True
            Else
                btnKAKEZAN.Enabled = False
            End If

            ' The image shows which dialog btnKANJYA_Click will open: the btnMEISAI image when
            ' D0120 is 1, which leads to frm62売掛_明細, otherwise the btnKANJYA2 image, which leads
            ' to frm61売掛_患者.
            If M_SSET_TB(WIDX).D0120 = 1 Then
                btnKANJYA.Image = btnMEISAI.Image
            Else
                btnKANJYA.Image = btnKANJYA2.Image
            End If


        Catch ex As Exception

            Call ERROR_MESSAGE(Me.Name, "lvwICHIRAN_KeyPress", ex.Message)

        End Try
    End Sub

#End Region

#Region " ボタン処理 "

    Private Sub btnKANJYA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKANJYA.Click


        btnFOCUS.Focus()
        ' An entry with D0120 = 1 opens the detail form directly; any other entry opens the
        ' patient list. Either dialog may change the amounts held in KAKE_SSET.
        If KAKE_SSET.D0120 = 1 Then
            Dim FRM62売掛_明細 As New frm62売掛_明細
            FRM62売掛_明細.ShowDialog()
        Else
            '患者一覧
            Dim FRM61売掛_患者 As New frm61売掛_患者
            FRM61売掛_患者.ShowDialog()
        End If
        ' The comparison must run before the copy-back below, because after it the two records
        ' would always match. SAIKEISAN_SYORI runs only when S1010 or S1020 changed.
        If M_SSET_TB(SSTIDX).S1010 <> KAKE_SSET.S1010 Or
                        M_SSET_TB(SSTIDX).S1020 <> KAKE_SSET.S1020 Then
            Call SAIKEISAN_SYORI(SYS_KAKE_SIMEBI, KAKE_SSET.D0010)
        End If
        ' Only S1010 to S1030 are copied back; S1040 and its list cell are left as they were.
        M_SSET_TB(SSTIDX).S1010 = KAKE_SSET.S1010
        M_SSET_TB(SSTIDX).S1020 = KAKE_SSET.S1020
        M_SSET_TB(SSTIDX).S1030 = KAKE_SSET.S1030

        ' Sub-items 5 to 7 are the S1010 to S1030 columns built in ICHIRAN_HYOUJI.
        lvwICHIRAN.Items(SSTIDX).SubItems(5).Text = KAKE_SSET.S1010.ToString("#,#")
        lvwICHIRAN.Items(SSTIDX).SubItems(6).Text = KAKE_SSET.S1020.ToString("#,#")
        lvwICHIRAN.Items(SSTIDX).SubItems(7).Text = KAKE_SSET.S1030.ToString("#,#")

    End Sub

    Private Sub btnNYUKIN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNYUKIN.Click

        btnFOCUS.Focus()

        ' All the payment work sits inside this check, so the handler does nothing when
        ' D_UREG_GET_SUBPOS returns "0". Otherwise SYS_EDATE_JYOTAI "100", "900" and "990" each
        ' block the payment with a message. Any other state leaves MSG1 empty and processing goes
        ' on.
        If D_UREG_GET_SUBPOS() <> "0" Then
            frm91KAKUNIN_TITLE = "エラー"
            frm91KAKUNIN_MSG1 = ""
            frm91KAKUNIN_MSG2 = ""
            frm91KAKUNIN_MSG3 = ""
            Select Case SYS_EDATE_JYOTAI
                Case "100"
                    frm91KAKUNIN_MSG1 = "レジが未精算です。"
                    frm91KAKUNIN_MSG2 = "レジを精算し、本日の開設後に入金してください。"
                Case "900"
                    frm91KAKUNIN_MSG1 = "レジが未開設です。レジを開設してください。"
                Case "990"
                    frm91KAKUNIN_MSG1 = "レジが精算済です。レジを開設してください。"
            End Select
            If frm91KAKUNIN_MSG1 <> "" Then
                SYS_BLACK1100_FORM = "frm91KAKUNIN"
                Dim FRM03 As New frm03BACKFRM2
                FRM03.ShowDialog()
                Exit Sub
            End If

            ' A zero S1030 stops the payment before any patient data is loaded.
            If KAKE_SSET.S1030 = 0 Then
                frm91KAKUNIN_TITLE = "エラー"
                frm91KAKUNIN_MSG1 = "売掛残高が無いので入金できません。"
                frm91KAKUNIN_MSG2 = SYS_DBMGR_ERROR1
                frm91KAKUNIN_MSG3 = SYS_DBMGR_ERROR2 & " "

                SYS_BLACK1100_FORM = "frm91KAKUNIN"
                Dim FRM03 As New frm03BACKFRM2
                FRM03.ShowDialog()
                Exit Sub
            End If

            SYS_SEIKYU_KBN = ""
            ' An entry with D0120 "1" is paid as one unit, with totals taken straight from
            ' KAKE_SSET and a count of 1.
            If KAKE_SSET.D0120 = "1" Then
                KAKE_KNJA.D0010 = 0
                KAKE_KNJA.売掛金額 = KAKE_SSET.S1010
                KAKE_KNJA.入金金額 = KAKE_SSET.S1020

                NYUKIN_KNJA_CNT = 1
            Else
                ' Other entries load every patient through DM_KNJA_GETALL_URIKAKE, mark each one
                ' with SELKBN "1", and add up the totals. For example, patients owing 1000 with
                ' 400 paid and owing 500 with 0 paid give 売掛金額 1500 and 入金金額 400. If the load
                ' returns False, the handler exits without a message.
                If DM_KNJA_GETALL_URIKAKE(SYS_KAKE_SIMEBI, KAKE_SSET.D0010, False, "", "") = True Then
                    KAKE_KNJA.D0010 = 0
                    KAKE_KNJA.売掛金額 = 0
                    KAKE_KNJA.入金金額 = 0
                    Dim I As Integer
                    Dim WIDX As Integer
                    WIDX = 0
                    For I = 0 To DM_KNJA_CNT - 1
                        ' The table grows by one element per patient, so its final length equals
                        ' NYUKIN_KNJA_CNT.
                        ReDim Preserve NYUKIN_KNJA_TB(WIDX)
                        NYUKIN_KNJA_TB(WIDX) = DM_KNJA_TB(I)
                        NYUKIN_KNJA_TB(WIDX).SELKBN = "1"
                        KAKE_KNJA.売掛金額 = KAKE_KNJA.売掛金額 + DM_KNJA_TB(I).売掛金額
                        KAKE_KNJA.入金金額 = KAKE_KNJA.入金金額 + DM_KNJA_TB(I).入金金額
                        WIDX = WIDX + 1
                    Next I
                    NYUKIN_KNJA_CNT = WIDX
                Else
                    Exit Sub
                End If
            End If
            ' frm03BACKFRM2 shows the form named in SYS_BLACK1100_FORM, which here is
            ' frm68KAK_NYUKIN.
            SYS_BLACK1100_FORM = "frm68KAK_NYUKIN"
            Dim FRM0 As New frm03BACKFRM2
            FRM0.ShowDialog()
            ' Amounts are read back only when the payment dialog set SYS_NYUKIN_RET to "OK". S1030
            ' is recomputed as the difference, so the example above gives 1500 - 400 = 1100.
            If SYS_NYUKIN_RET = "OK" Then
                KAKE_SSET.S1010 = KAKE_KNJA.売掛金額
                KAKE_SSET.S1020 = KAKE_KNJA.入金金額
                KAKE_SSET.S1030 = KAKE_KNJA.売掛金額 - KAKE_KNJA.入金金額
                ' The same recalculation and copy-back steps as in btnKANJYA_Click.
                If M_SSET_TB(SSTIDX).S1010 <> KAKE_SSET.S1010 Or
                            M_SSET_TB(SSTIDX).S1020 <> KAKE_SSET.S1020 Then
                    Call SAIKEISAN_SYORI(SYS_KAKE_SIMEBI, KAKE_SSET.D0010)
                End If
                M_SSET_TB(SSTIDX).S1010 = KAKE_SSET.S1010
                M_SSET_TB(SSTIDX).S1020 = KAKE_SSET.S1020
                M_SSET_TB(SSTIDX).S1030 = KAKE_SSET.S1030

                lvwICHIRAN.Items(SSTIDX).SubItems(5).Text = KAKE_SSET.S1010.ToString("#,#")
                lvwICHIRAN.Items(SSTIDX).SubItems(6).Text = KAKE_SSET.S1020.ToString("#,#")
                lvwICHIRAN.Items(SSTIDX).SubItems(7).Text = KAKE_SSET.S1030.ToString("#,#")
            End If
        End If

    End Sub
    Private Sub btnSEIKYU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSEIKYU.Click

        btnFOCUS.Focus()
        lblERRMSG.Text = ""

        ' SYS_SEIKYU_KBN is set before the checks, so it keeps "請求書" even when the handler exits
        ' early.
        SYS_SEIKYU_KBN = "請求書"
        If KAKE_SSET.S1030 = 0 Then
            frm91KAKUNIN_TITLE = "エラー"
            frm91KAKUNIN_MSG1 = "売掛残高が無いので選択できません。。"
            frm91KAKUNIN_MSG2 = ""
            frm91KAKUNIN_MSG3 = ""

            SYS_BLACK1100_FORM = "frm91KAKUNIN"
            Dim FRM03 As New frm03BACKFRM2
            FRM03.ShowDialog()
            Exit Sub
        End If
        ' An entry with D0120 "1" bills one row built from KAKE_SSET, including S1030 as 売掛残高, and
        ' opens frm66KAK_SEIKYU at once.
        If KAKE_SSET.D0120 = "1" Then
            KAKE_KNJA.D0010 = 0
            KAKE_KNJA.売掛金額 = KAKE_SSET.S1010
            KAKE_KNJA.入金金額 = KAKE_SSET.S1020
            KAKE_KNJA.売掛残高 = KAKE_SSET.S1030
            ReDim Preserve SEIKYU_KNJA_TB(0)
            SEIKYU_KNJA_TB(0) = KAKE_KNJA
            SEIKYU_KNJA_CNT = 1
            SYS_BLACK1100_FORM = "frm66KAK_SEIKYU"
            Dim FRM03 As New frm03BACKFRM2
            FRM03.ShowDialog()
            btnFOCUS.Focus()
            Exit Sub
        End If
        KAKE_KNJA.D0010 = 0
        ' SEIKYUTAISYO becomes True only when M_SYSF_TB(299).PARA2 is "1". It is passed to
        ' DM_KNJA_GETALL_URIKAKE together with SYS_KAKE_SIME_SELECT.
        Dim SEIKYUTAISYO As Boolean = False
        If KAKE_SSET.D0120 <> "1" Then
            If M_SYSF_TB(299).PARA2 = "1" Then
                SEIKYUTAISYO = True
            End If
        End If

        If DM_KNJA_GETALL_URIKAKE(SYS_KAKE_SIMEBI, KAKE_SSET.D0010, SEIKYUTAISYO, SYS_KAKE_SIME_SELECT, "") = True Then
            Dim WIDX As Integer
            WIDX = 0
            For I As Integer = 0 To DM_KNJA_CNT - 1
                ' Patients with a nonzero 売掛残高 are always billed.
                If DM_KNJA_TB(I).売掛残高 <> 0 Then
                    ReDim Preserve SEIKYU_KNJA_TB(WIDX)
                    SEIKYU_KNJA_TB(WIDX) = DM_KNJA_TB(I)
                    WIDX = WIDX + 1
                    Continue For
                End If
                ' When PARA2 is "1", zero-balance patients are billed too, except those whose
                ' D0010 lies from 999000 to 999999. For example, a zero balance with D0010 1200 is
                ' included, while one with D0010 999500 is skipped.
                If M_SYSF_TB(299).PARA2 = "1" Then
                    If DM_KNJA_TB(I).D0010 < 999000 Or DM_KNJA_TB(I).D0010 > 999999 Then
                        ReDim Preserve SEIKYU_KNJA_TB(WIDX)
                        SEIKYU_KNJA_TB(WIDX) = DM_KNJA_TB(I)

                        WIDX = WIDX + 1
                    End If
                End If

            Next I
            SEIKYU_KNJA_CNT = WIDX
            If KAKE_SSET.D0120 = "1" Then

                SEIKYU_KNJA_CNT = 1

            End If

            ' If no patient qualified, an error is shown and no billing form opens.
            If SEIKYU_KNJA_CNT = 0 Then
                frm91KAKUNIN_TITLE = "エラー"
                frm91KAKUNIN_MSG1 = "売掛金額が無いので選択できません。。"
                frm91KAKUNIN_MSG2 = ""
                frm91KAKUNIN_MSG3 = ""
                SYS_BLACK1100_FORM = "frm91KAKUNIN"
                Dim FRM03 As New frm03BACKFRM2
                FRM03.ShowDialog()
                Exit Sub
            End If
            SYS_BLACK1100_FORM = "frm66KAK_SEIKYU"
            Dim FRM0 As New frm03BACKFRM2
            FRM0.ShowDialog()
            btnFOCUS.Focus()

        End If

    End Sub
    ''' <summary>
    ''' RadioButton1 chooses the 売上計上日 display mode and enables btnKOUFURI and btnKOUFURI_NYUKIN.
    ''' Otherwise the mode is 調剤日 and both buttons are disabled. Either way the closing-date
    ''' selection is cleared, so the user must choose it again in the new mode.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked Then

            SYS_KAKE_DISP = "売上計上日"
            btnKOUFURI.Enabled = True
            btnKOUFURI_NYUKIN.Enabled = True
        Else
            SYS_KAKE_DISP = "調剤日"
            btnKOUFURI.Enabled = False
            btnKOUFURI_NYUKIN.Enabled = False

        End If
        cmbSIMEBI.SelectedIndex = -1
        cmbSIMEYM.Text = ""
    End Sub
#End Region

    Private Sub btnPRINT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPRINT.Click
        Try
            ' The condition line reads SYS_KAKE_SIMEBI as characters 1-4, 5-6 and 7-8 for year,
            ' month and day, so that value must be an eight-digit year-month-day string.
            SYS_PRINT_TITLE = "施設売掛一覧"

            '印刷用紙のサイズ(A4,B4,はがき等を指定)
            SYS_PRINT_PAPER_SIZE = "A4"

            '印刷用紙の向き(縦、横のどちらかを指定)
            SYS_PRINT_PAPER_MUKI = "縦"

            '前頁へのタイトル印刷設定(0:左、1:中央、2:右) MAX100字
            SYS_PRINT_TITLE_ICHI = 0

            '印刷タイトルのページ内表示位置
            SYS_PRINT_HEADER = 1

            '印刷項目数(最大50)
            SYS_PRINT_KOUSU = 7

            '印刷項目間隔
            SYS_PRINT_GYOHABA = 5

            '１ページの印刷行数
            SYS_PRINT_GYOMAX = 40

            '印刷条件へのタイトル印刷設定(0:左、1:中央、2:右) MAX100字
            SYS_PRINT_JOKEN = Space(5) & "締日区分：" & cmbSIMEBI.Text &
                        Space(5) & "請求日：" & Mid(SYS_KAKE_SIMEBI, 1, 4) & "年" & Mid(SYS_KAKE_SIMEBI, 5, 2) & "月" & Mid(SYS_KAKE_SIMEBI, 7, 2) & "日"
            ' KOUTB gets elements 0 to 7 for the seven columns. GYOTB and SEIGYO allow rows 0 to
            ' 1000, so M_SSET_CNT plus the closing row must fit in 1001 rows.
            ReDim SYS_PRINT_KOUTB(SYS_PRINT_KOUSU)
            '項目見出し(最大20文字)
            ReDim SYS_PRINT_SEIGYO(1000)
            ReDim SYS_PRINT_GYOTB(1000, SYS_PRINT_KOUSU)

            ' Columns 0 to 6 are laid out in the same order as the GYOTB cells filled below. The
            ' code column and the numeric columns use KTYPE 1, and the name column uses 0.
            SYS_PRINT_KOUTB(0).KNAME = "ｺｰﾄﾞ"
            SYS_PRINT_KOUTB(0).KSIZE = 25
            SYS_PRINT_KOUTB(0).KTYPE = 1

            SYS_PRINT_KOUTB(1).KNAME = "施設名称"
            SYS_PRINT_KOUTB(1).KSIZE = 200
            SYS_PRINT_KOUTB(1).KTYPE = 0

            SYS_PRINT_KOUTB(2).KNAME = "所属患者数"
            SYS_PRINT_KOUTB(2).KSIZE = 60
            SYS_PRINT_KOUTB(2).KTYPE = 1

            SYS_PRINT_KOUTB(3).KNAME = "売掛金額"
            SYS_PRINT_KOUTB(3).KSIZE = 60
            SYS_PRINT_KOUTB(3).KTYPE = 1

            SYS_PRINT_KOUTB(4).KNAME = "入金金額"
            SYS_PRINT_KOUTB(4).KSIZE = 60
            SYS_PRINT_KOUTB(4).KTYPE = 1

            SYS_PRINT_KOUTB(5).KNAME = "売掛残高"
            SYS_PRINT_KOUTB(5).KSIZE = 60
            SYS_PRINT_KOUTB(5).KTYPE = 1

            SYS_PRINT_KOUTB(6).KNAME = "過去売掛残高"
            SYS_PRINT_KOUTB(6).KSIZE = 60
            SYS_PRINT_KOUTB(6).KTYPE = 1

            Dim WIDX As Integer
            WIDX = 0
            For I As Integer = 0 To M_SSET_CNT - 1
                Dim SSET_NAME As String
                SSET_NAME = M_SSET_TB(I).D0020
                If M_SSET_TB(I).D0120 = "1" Then
                    SSET_NAME &= "　【個人】"
                End If

                ' Each entry takes one printed row marked "H" in SYS_PRINT_SEIGYO.
                SYS_PRINT_SEIGYO(WIDX) = "H"

                SYS_PRINT_GYOTB(WIDX, 0) = M_SSET_TB(I).D0010.ToString
                SYS_PRINT_GYOTB(WIDX, 1) = SSET_NAME
                ' NINZU comes from the last list build, so the list must have been shown before
                ' printing.
                SYS_PRINT_GYOTB(WIDX, 2) = M_SSET_TB(I).NINZU.ToString("#")
                SYS_PRINT_GYOTB(WIDX, 3) = M_SSET_TB(I).S1010.ToString("#,#")
                SYS_PRINT_GYOTB(WIDX, 4) = M_SSET_TB(I).S1020.ToString("#,#")
                SYS_PRINT_GYOTB(WIDX, 5) = M_SSET_TB(I).S1030.ToString("#,#")
                SYS_PRINT_GYOTB(WIDX, 6) = M_SSET_TB(I).S1040.ToString("#,#")

                WIDX = WIDX + 1
            Next I

            ' A closing "H" row with no cell data is added and counted. For example, five entries
            ' give SYS_PRINT_GYOSU = 6.
            SYS_PRINT_SEIGYO(WIDX) = "H"
            WIDX = WIDX + 1

            SYS_PRINT_GYOSU = WIDX

            '帳票印刷バックフォーム
            SYS_BLACKBACK_FORM = "frm59帳票印刷"

            Dim FRM0 As New frm01BACKFORM
            FRM0.ShowDialog()

        Catch ex As Exception
            ' Any failure while building the print tables is reported here, and no print form
            ' opens.
            Call ERROR_MESSAGE(Me.Name, "btnPRINT_Click", ex.Message)
        End Try

    End Sub

#Region " End of Class "
End Class
#End Region

#Region " End of NameSpace "
#End Region
