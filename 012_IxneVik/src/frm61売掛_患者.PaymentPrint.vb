' Handles the button and toggle clicks of the patient receivables list: detail and closing-date
' dialogs for the current row, payments and invoices for one row or a selected set, the display
' filter, and list printing. Two tables are kept in step. D2_KNJA_TB holds the rows at the same
' indexes as lvwICHIRAN items, with KNJAIDX as the current row, and each row's SELSEQ points to
' its copy in DM_KNJA_TB, which the footer totals and the printout read. Whether picFUKUSU_ON is
' visible is the single/multiple mode flag, and in multiple mode SELKBN = "1" marks a selected
' row. Message, payment and invoice dialogs are shown through frm03BACKFRM2 after
' SYS_BLACK1100_FORM is set to a form name, and results come back through shared variables such as
' KAKE_KNJA and SYS_NYUKIN_RET.
Partial Public Class frm61売掛_患者
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the detail dialog modally for row KNJAIDX. After it closes, whatever 売掛金額, 入金金額 and
    ''' 売掛残高 it leaves in KAKE_KNJA become that row's amounts in D2_KNJA_TB, the list and
    ''' DM_KNJA_TB, and then the footer is recounted.
    ''' </summary>
    Private Sub btnMEISAI_Click(sender As Object, e As EventArgs) Handles btnMEISAI.Click

        Dim WSSELSEQ As Integer
        Dim WSARRAY As Integer

        Dim frm As New frm62売掛_明細

        frm.ShowDialog()

        D2_KNJA_TB(KNJAIDX).売掛金額 = KAKE_KNJA.売掛金額
        D2_KNJA_TB(KNJAIDX).入金金額 = KAKE_KNJA.入金金額
        D2_KNJA_TB(KNJAIDX).売掛残高 = KAKE_KNJA.売掛残高

        ' "#,#" groups thousands and prints nothing for zero: 1234567 shows as "1,234,567", and 0
        ' leaves the cell blank.
        lvwICHIRAN.Items(KNJAIDX).SubItems(5).Text = KAKE_KNJA.売掛金額.ToString("#,#")
        lvwICHIRAN.Items(KNJAIDX).SubItems(6).Text = KAKE_KNJA.入金金額.ToString("#,#")
        lvwICHIRAN.Items(KNJAIDX).SubItems(7).Text = KAKE_KNJA.売掛残高.ToString("#,#")

        ' SELSEQ is the row's index in DM_KNJA_TB. Without this write-back, the footer totals and
        ' the printout, which read DM_KNJA_TB, would miss the change.
        WSSELSEQ = D2_KNJA_TB(KNJAIDX).SELSEQ
        DM_KNJA_TB(WSSELSEQ) = D2_KNJA_TB(KNJAIDX)


        'フッタ再集計
        KAKE_SSET.NINZU = 0
        KAKE_SSET.S1010 = 0
        KAKE_SSET.S1020 = 0
        KAKE_SSET.S1030 = 0

        ' The footer is rebuilt from all DM_KNJA_CNT rows rather than adjusted, so NINZU ends
        ' equal to DM_KNJA_CNT. For example, two rows with 売掛残高 3000 and 0 give S1030 = 3000 and
        ' NINZU = 2.
        For WSARRAY = 0 To DM_KNJA_CNT - 1
            KAKE_SSET.NINZU = KAKE_SSET.NINZU + 1
            KAKE_SSET.S1010 = KAKE_SSET.S1010 + DM_KNJA_TB(WSARRAY).売掛金額
            KAKE_SSET.S1020 = KAKE_SSET.S1020 + DM_KNJA_TB(WSARRAY).入金金額
            KAKE_SSET.S1030 = KAKE_SSET.S1030 + DM_KNJA_TB(WSARRAY).売掛残高
        Next

        lblNINZU.Text = KAKE_SSET.NINZU
        lblKIN2.Text = KAKE_SSET.S1010.ToString("#,#")
        lblKIN3.Text = KAKE_SSET.S1020.ToString("#,#")
        lblKIN4.Text = KAKE_SSET.S1030.ToString("#,#")

        btnFOCUS.Focus()

    End Sub

    ''' <summary>
    ''' Records a payment. In single mode it pays the current row through KAKE_KNJA. In multiple
    ''' mode it pays off the whole remaining balance of every selected row.
    ''' </summary>
    Private Sub btnNYUKIN_Click(sender As Object, e As EventArgs) Handles btnNYUKIN.Click

        Dim WSARRAY As Integer
        Dim WSSELSEQ As Integer
        Dim SQLSRT2 As String                  'SQL文 編集用
        Dim WSARRAY2 As Integer
        Dim WSBLKCNT As Integer


        btnFOCUS.Focus()

        ' A "0" result ends the handler with nothing done; all the work is in the Else branch.
        If D_UREG_GET_SUBPOS() = "0" Then

        Else
            frm91KAKUNIN_TITLE = "エラー"

            frm91KAKUNIN_MSG1 = ""
            frm91KAKUNIN_MSG2 = ""
            frm91KAKUNIN_MSG3 = ""
            ' Each of these three states sets a message and ends the handler after the message
            ' dialog. Any other state leaves MSG1 empty, and the payment goes ahead.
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
                Dim frm3 As New frm03BACKFRM2
                frm3.ShowDialog()

                Exit Sub

            End If

            ' Hidden picFUKUSU_ON means single mode, which refuses a row whose 売掛残高 is exactly 0.
            If picFUKUSU_ON.Visible = False Then
                If KAKE_KNJA.売掛残高 = 0 Then          '売掛残高不足 frm91KAKUNIN
                    frm91KAKUNIN_TITLE = "エラー"
                    frm91KAKUNIN_MSG1 = "売掛残高が無いので入金できません。"
                    frm91KAKUNIN_MSG2 = SYS_DBMGR_ERROR1
                    frm91KAKUNIN_MSG3 = SYS_DBMGR_ERROR2 & " "
                    SYS_BLACK1100_FORM = "frm91KAKUNIN"
                    Dim frm3 As New frm03BACKFRM2
                    frm3.ShowDialog()

                    Exit Sub

                End If
                ' The form name must be in SYS_BLACK1100_FORM before frm03BACKFRM2 is shown,
                ' because it is the only thing that differs between the message, payment and
                ' invoice calls here.
                SYS_BLACK1100_FORM = "frm68KAK_NYUKIN"
                Dim frm As New frm03BACKFRM2
                frm.ShowDialog()

                ' Only "OK" in SYS_NYUKIN_RET changes any amount. In single mode the handler ends
                ' at the Exit Sub below either way.
                If SYS_NYUKIN_RET = "OK" Then         '売掛入金額処理

                    KAKE_SSET.S1020 = KAKE_SSET.S1020 + KAKE_KNJA.入金金額
                    KAKE_SSET.S1030 = KAKE_SSET.S1030 - KAKE_KNJA.入金金額

                    ' "#,0" prints "0" for a zero total, where "#,#" would leave the label blank.
                    lblKIN3.Text = KAKE_SSET.S1020.ToString("#,0")
                    lblKIN4.Text = KAKE_SSET.S1030.ToString("#,0")

                    lvwICHIRAN.Items(KNJAIDX).SubItems(6).Text = KAKE_KNJA.入金金額.ToString("#,#")
                    lvwICHIRAN.Items(KNJAIDX).SubItems(7).Text = KAKE_KNJA.売掛残高.ToString("#,#")

                    D2_KNJA_TB(KNJAIDX).入金金額 = KAKE_KNJA.入金金額
                    D2_KNJA_TB(KNJAIDX).売掛残高 = KAKE_KNJA.売掛残高

                    ' The closing date has its single quotes doubled for the SQL literal, and the
                    ' numeric IDs go in unquoted. Any error from the update is reported, and the
                    ' screen keeps the new amounts either way.
                    Try
                        '         ***** ＤＢへの書き込み *****

                        SQLSRT2 = ""
                        ' Clears D0050 on the D_KAKE row matching the closing date, D0020 = '2',
                        ' KAKE_SSET.D0010 in D0030 and the paid row's D0010 in D0040.
                        SQLSRT2 = SQLSRT2 & "UPDATE D_KAKE"
                        SQLSRT2 = SQLSRT2 & "   SET D0050 =  0"
                        SQLSRT2 = SQLSRT2 & " WHERE D0010 = '" & Replace(SYS_KAKE_SIMEBI, "'", "''") & "'"
                        SQLSRT2 = SQLSRT2 & "   AND D0020 = '2'"
                        SQLSRT2 = SQLSRT2 & "   AND D0030 =  " & KAKE_SSET.D0010
                        SQLSRT2 = SQLSRT2 & "   AND D0040 =  " & KAKE_KNJA.D0010

                        MSTDB.Execute(SQLSRT2)

                    Catch ex As Exception
                        ERROR_MESSAGE(Me.Name, "btnNYUKIN_Click", ex.Message)
                    End Try


                    ' The same write-back and full recount as in btnMEISAI_Click, so DM_KNJA_TB
                    ' and the footer agree with the paid row.
                    WSSELSEQ = D2_KNJA_TB(KNJAIDX).SELSEQ
                    DM_KNJA_TB(WSSELSEQ) = D2_KNJA_TB(KNJAIDX)


                    'フッタ再集計
                    KAKE_SSET.NINZU = 0
                    KAKE_SSET.S1010 = 0
                    KAKE_SSET.S1020 = 0
                    KAKE_SSET.S1030 = 0

                    For WSARRAY2 = 0 To DM_KNJA_CNT - 1
                        KAKE_SSET.NINZU = KAKE_SSET.NINZU + 1
                        KAKE_SSET.S1010 = KAKE_SSET.S1010 + DM_KNJA_TB(WSARRAY2).売掛金額
                        KAKE_SSET.S1020 = KAKE_SSET.S1020 + DM_KNJA_TB(WSARRAY2).入金金額
                        KAKE_SSET.S1030 = KAKE_SSET.S1030 + DM_KNJA_TB(WSARRAY2).売掛残高
                    Next

                    lblNINZU.Text = KAKE_SSET.NINZU
                    lblKIN2.Text = KAKE_SSET.S1010.ToString("#,#")
                    lblKIN3.Text = KAKE_SSET.S1020.ToString("#,#")
                    lblKIN4.Text = KAKE_SSET.S1030.ToString("#,#")

                    btnFOCUS.Focus()


                End If
                Exit Sub
            End If

            ' In multiple mode, WSARRAY counts the selected rows copied into NYUKIN_KNJA_TB, and
            ' WSBLKCNT sums their 売掛金額 minus 入金金額.
            WSARRAY = 0
            WSBLKCNT = 0

            For WSARRAY2 = 0 To D2_KNJA_CNT - 1
                If D2_KNJA_TB(WSARRAY2).SELKBN = "1" Then

                    ' The array grows one slot per selected row, so it holds NYUKIN_KNJA_CNT rows.
                    ' With nothing selected, the count is 0 and the array is left untouched.
                    ReDim Preserve NYUKIN_KNJA_TB(WSARRAY)
                    NYUKIN_KNJA_TB(WSARRAY) = D2_KNJA_TB(WSARRAY2)

                    ' For example, selected rows charged 10000 with 4000 paid and charged 5000
                    ' with 5000 paid give WSBLKCNT = 6000 + 0 = 6000.
                    WSBLKCNT = WSBLKCNT + D2_KNJA_TB(WSARRAY2).売掛金額 - D2_KNJA_TB(WSARRAY2).入金金額
                    WSARRAY = WSARRAY + 1
                End If
            Next

            NYUKIN_KNJA_CNT = WSARRAY
            ' A zero total covers both no row selected and every selected row already paid. Either
            ' way, only the error dialog shows.
            If WSBLKCNT = 0 Then
                frm91KAKUNIN_TITLE = "エラー"
                frm91KAKUNIN_MSG1 = "売掛残高が無いので入金できません。"
                frm91KAKUNIN_MSG2 = SYS_DBMGR_ERROR1
                frm91KAKUNIN_MSG3 = SYS_DBMGR_ERROR2 & " "
                SYS_BLACK1100_FORM = "frm91KAKUNIN"
                Dim frm3 As New frm03BACKFRM2
                frm3.ShowDialog()

                Exit Sub
            End If

            ' The payment dialog gets the combined balance through KAKE_KNJA, which replaces the
            ' single-row values it held.
            KAKE_KNJA.D0010 = 0      '複数時は0
            KAKE_KNJA.売掛残高 = WSBLKCNT
            SYS_BLACK1100_FORM = "frm68KAK_NYUKIN"
            Dim frm2 As New frm03BACKFRM2
            frm2.ShowDialog()

            ' After OK, S1020 and S1030 are summed over every D2_KNJA_TB row, selected or not, as
            ' the loop passes each one.
            If SYS_NYUKIN_RET = "OK" Then         '売掛入金額処理複数

                KAKE_SSET.S1020 = 0
                KAKE_SSET.S1030 = 0

                For WSARRAY2 = 0 To D2_KNJA_CNT - 1
                    If D2_KNJA_TB(WSARRAY2).SELKBN = "1" Then
                        ' Each selected row is paid in full: 入金金額 4000 with 売掛残高 6000 becomes
                        ' 10000 and 0, and the balance cell then shows blank because of "#,#".
                        D2_KNJA_TB(WSARRAY2).入金金額 = D2_KNJA_TB(WSARRAY2).入金金額 + D2_KNJA_TB(WSARRAY2).売掛残高
                        D2_KNJA_TB(WSARRAY2).売掛残高 = 0

                        lvwICHIRAN.Items(WSARRAY2).SubItems(6).Text = D2_KNJA_TB(WSARRAY2).入金金額.ToString("#,#")
                        lvwICHIRAN.Items(WSARRAY2).SubItems(7).Text = D2_KNJA_TB(WSARRAY2).売掛残高.ToString("#,#")

                        Try
                            '         ***** ＤＢへの書き込み *****

                            SQLSRT2 = ""
                            SQLSRT2 = SQLSRT2 & "UPDATE D_KAKE"
                            SQLSRT2 = SQLSRT2 & "   SET D0050 =  0"
                            SQLSRT2 = SQLSRT2 & " WHERE D0010 = '" & Replace(SYS_KAKE_SIMEBI, "'", "''") & "'"
                            SQLSRT2 = SQLSRT2 & "   AND D0020 = '2'"
                            SQLSRT2 = SQLSRT2 & "   AND D0030 =  " & KAKE_SSET.D0010
                            ' The same UPDATE as the single-row case, keyed by each selected row's
                            ' own D0010. A failed row is reported, and the loop moves on to the
                            ' next.
                            SQLSRT2 = SQLSRT2 & "   AND D0040 =  " & D2_KNJA_TB(WSARRAY2).D0010

                            MSTDB.Execute(SQLSRT2)

                        Catch ex As Exception
                            ERROR_MESSAGE(Me.Name, "btnNYUKIN_Click", ex.Message)
                        End Try

                        ' The paid row goes back to DM_KNJA_TB through its SELSEQ, as in the
                        ' single-row path.
                        WSSELSEQ = D2_KNJA_TB(WSARRAY2).SELSEQ
                        DM_KNJA_TB(WSSELSEQ) = D2_KNJA_TB(WSARRAY2)

                    End If
                    KAKE_SSET.S1020 = KAKE_SSET.S1020 + D2_KNJA_TB(WSARRAY2).入金金額
                    KAKE_SSET.S1030 = KAKE_SSET.S1030 + D2_KNJA_TB(WSARRAY2).売掛残高
                Next

                lblKIN3.Text = KAKE_SSET.S1020.ToString("#,0")
                lblKIN4.Text = KAKE_SSET.S1030.ToString("#,0")

            End If
        End If


    End Sub

    '************************************************************************
    '　btnSEIKYU_Click　まとめて請求ボタンクリック
    '************************************************************************
    Private Sub btnSEIKYU_Click(sender As Object, e As EventArgs) Handles btnSEIKYU.Click

        Dim WSARRAY As Integer
        Dim WSBLKCNT As Integer

        btnFOCUS.Focus()
        lblERRMSG.Text = ""

        ' Set before either branch, so both the single and the multiple invoice dialogs see "請求書".
        SYS_SEIKYU_KBN = "請求書"

        ' In single mode the invoice table holds only KAKE_KNJA with a count of 1, and no balance
        ' check is made.
        If picFUKUSU_ON.Visible = False Then        '請求書は単一のみ
            ReDim Preserve SEIKYU_KNJA_TB(0)
            SEIKYU_KNJA_TB(0) = KAKE_KNJA
            SEIKYU_KNJA_CNT = 1
            SYS_BLACK1100_FORM = "frm66KAK_SEIKYU"
            Dim frm2 As New frm03BACKFRM2
            frm2.ShowDialog()

            btnFOCUS.Focus()
            Exit Sub
        End If

        WSBLKCNT = 0
        ' In multiple mode, a selected row with a nonzero 売掛残高 always goes into SEIKYU_KNJA_TB. A
        ' zero-balance row goes in only when M_SYSF_TB(299).PARA2 is "1" and its D0010 lies
        ' outside 999000 to 999999.
        For WSARRAY = 0 To D2_KNJA_CNT - 1
            If D2_KNJA_TB(WSARRAY).SELKBN = "1" Then
                If D2_KNJA_TB(WSARRAY).売掛残高 = 0 Then
                    If M_SYSF_TB(299).PARA2 = "1" Then
                        ' With PARA2 "1", a zero-balance row with D0010 12345 is included and one
                        ' with 999500 is skipped. With any other PARA2, both are skipped.
                        If D2_KNJA_TB(WSARRAY).D0010 < 999000 Or
                            D2_KNJA_TB(WSARRAY).D0010 > 999999 Then

                            ReDim Preserve SEIKYU_KNJA_TB(WSBLKCNT)
                            SEIKYU_KNJA_TB(WSBLKCNT) = D2_KNJA_TB(WSARRAY)
                            WSBLKCNT = WSBLKCNT + 1

                        End If
                    End If
                Else
                    ReDim Preserve SEIKYU_KNJA_TB(WSBLKCNT)
                    SEIKYU_KNJA_TB(WSBLKCNT) = D2_KNJA_TB(WSARRAY)
                    WSBLKCNT = WSBLKCNT + 1

                End If
            End If
        Next

        SEIKYU_KNJA_CNT = WSBLKCNT
        ' Reached when no row is selected or every selected row was filtered out above.
        If SEIKYU_KNJA_CNT = 0 Then
            frm91KAKUNIN_TITLE = "エラー"
            frm91KAKUNIN_MSG1 = "売掛金額が無いので選択できません。。"
            frm91KAKUNIN_MSG2 = ""
            frm91KAKUNIN_MSG3 = ""
            SYS_BLACK1100_FORM = "frm91KAKUNIN"
            Dim frm3 As New frm03BACKFRM2
            frm3.ShowDialog()
            Exit Sub
        End If

        SYS_BLACK1100_FORM = "frm66KAK_SEIKYU"
        ' KAKE_KNJA.D0010 becomes 0 only after the table is filled, so the table entries keep
        ' their own IDs.
        KAKE_KNJA.D0010 = 0      '複数時は0
        Dim frm As New frm03BACKFRM2
        frm.ShowDialog()


    End Sub

    ''' <summary>
    ''' Handles picDISP_OFF. It reloads the receivables with picDISP_ON's new visibility as the
    ''' filter flag, and redraws the list only when the load returns True.
    ''' </summary>
    Private Sub picPRINT_OFF_Click(sender As Object, e As EventArgs) Handles picDISP_OFF.Click
        picDISP_ON.Visible = True
        ' The flag is read from the picture's Visible property, so the property must change before
        ' this call. The picture is the only record of the filter state.
        If DM_KNJA_GETALL_URIKAKE(SYS_KAKE_SIMEBI, KAKE_SSET.D0010, picDISP_ON.Visible, SYS_KAKE_SIME_SELECT, "") Then

            ICHIRAN_HYOUJI("")

        End If

    End Sub

    Private Sub picDISP_ON_Click(sender As Object, e As EventArgs) Handles picDISP_ON.Click
        ' The reverse toggle: the same reload, with False as the flag.
        picDISP_ON.Visible = False               '消込済み件を表示しない（ゼロは表示）
        If DM_KNJA_GETALL_URIKAKE(SYS_KAKE_SIMEBI, KAKE_SSET.D0010, picDISP_ON.Visible, SYS_KAKE_SIME_SELECT, "") Then

            ICHIRAN_HYOUJI("")

        End If

    End Sub

    ''' <summary>
    ''' Enters multiple mode. Showing picFUKUSU_ON is what btnNYUKIN_Click and btnSEIKYU_Click test,
    ''' and the buttons that act on one row are hidden.
    ''' </summary>
    Private Sub picFUKUSU_OFF_Click(sender As Object, e As EventArgs) Handles picFUKUSU_OFF.Click

        Dim WSARRAY As Integer

        picFUKUSU_ON.Visible = True

        btnALL_SELECT.Visible = True
        btnSIMEBI.Visible = False
        btnKURIKOSHI.Visible = False
        btnMEISAI.Visible = False
        btnCHOSEI.Visible = False

        ' Every mode change clears all selections and row colours, so no row keeps a mark from
        ' before.
        For WSARRAY = 0 To D2_KNJA_CNT - 1
            D2_KNJA_TB(WSARRAY).SELKBN = ""
            lvwICHIRAN.Items(WSARRAY).BackColor = Color.White
        Next

    End Sub

    ''' <summary>
    ''' Returns to single mode; the reverse of picFUKUSU_OFF_Click, clearing selections the same
    ''' way.
    ''' </summary>
    Private Sub picFUKUSU_ON_Click(sender As Object, e As EventArgs) Handles picFUKUSU_ON.Click

        Dim WSARRAY As Integer

        picFUKUSU_ON.Visible = False            '締請求書発行のみ単一売掛のみ

        btnALL_SELECT.Visible = False
        btnSIMEBI.Visible = True
        btnKURIKOSHI.Visible = True
        btnMEISAI.Visible = True
        btnCHOSEI.Visible = True

        For WSARRAY = 0 To D2_KNJA_CNT - 1
            D2_KNJA_TB(WSARRAY).SELKBN = ""
            lvwICHIRAN.Items(WSARRAY).BackColor = Color.White
        Next

    End Sub

    ''' <summary>
    ''' The caption holds the state: "全て選択する" selects, any other caption deselects, and the caption
    ''' swaps on each click.
    ''' </summary>
    Private Sub btnALL_SELECT_Click(sender As Object, e As EventArgs) Handles btnALL_SELECT.Click

        Dim WSARRAY As Integer


        '一覧ワークリストの更新

        If btnALL_SELECT.Text = "全て選択する" Then
            btnALL_SELECT.Text = "全て選択しない"

            For WSARRAY = 0 To D2_KNJA_CNT - 1
                ' Any nonzero balance, negative ones included, selects the row. Zero rows get "0"
                ' here but "" when deselecting, and both count as unselected because only "1" is
                ' tested.
                If D2_KNJA_TB(WSARRAY).売掛残高 <> 0 Then
                    D2_KNJA_TB(WSARRAY).SELKBN = "1"
                    lvwICHIRAN.Items(WSARRAY).BackColor = Color.LightPink
                Else
                    D2_KNJA_TB(WSARRAY).SELKBN = "0"
                    lvwICHIRAN.Items(WSARRAY).BackColor = Color.White
                End If
            Next
            btnSEIKYU.Enabled = True
            btnNYUKIN.Enabled = True
        Else
            btnALL_SELECT.Text = "全て選択する"

            For WSARRAY = 0 To D2_KNJA_CNT - 1
                D2_KNJA_TB(WSARRAY).SELKBN = ""
                lvwICHIRAN.Items(WSARRAY).BackColor = Color.White
            Next
            ' Deselecting disables the invoice and payment buttons. Selecting enables them even
            ' when no row qualified.
            btnSEIKYU.Enabled = False
            btnNYUKIN.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Fills the shared print tables from DM_KNJA_TB, then shows frm59帳票印刷 through frm01BACKFORM
    ''' once SYS_BLACKBACK_FORM names it. Any exception is reported instead of printing.
    ''' </summary>
    Private Sub btnPRINT_Click(sender As Object, e As EventArgs) Handles btnPRINT.Click

        Dim WSARRAY As Integer
        Dim WSGYOSU As Integer
        Dim WSKMKMEI As String
        Dim WSKMKID As String

        Try

            SYS_PRINT_TITLE = "施設患者売掛一覧"
            SYS_PRINT_PAPER_SIZE = "A4"
            SYS_PRINT_PAPER_MUKI = "縦"

            SYS_PRINT_TITLE_ICHI = 0       '項目名の上部改行行数
            SYS_PRINT_HEADER = 1           '明細部ヘッダー行数
            SYS_PRINT_KOUSU = 8            'ヘッダー列数
            SYS_PRINT_GYOHABA = 5          '1行の行幅

            SYS_PRINT_GYOMAX = 40

            ' The date is taken from characters 1-4, 5-6 and 7-8 of SYS_KAKE_SIMEBI as year, month
            ' and day.
            SYS_PRINT_JOKEN = Space(5) & "請求先：[ " & lblSCODE.Text & " ] " & lblSNAME.Text & Space(5) & "請求日：" & Mid(SYS_KAKE_SIMEBI, 1, 4) & "年" & Mid(SYS_KAKE_SIMEBI, 5, 2) & "月" & Mid(SYS_KAKE_SIMEBI, 7, 2) & "日"


            ' Row tables take indexes 0 to 1000, so up to 1000 DM_KNJA_TB rows fit with the
            ' closing row. A 1001st row makes the closing row overflow, the Catch reports it, and
            ' no preview opens.
            ReDim SYS_PRINT_KOUTB(SYS_PRINT_KOUSU)          '項目数
            ReDim SYS_PRINT_SEIGYO(1000)
            ReDim SYS_PRINT_GYOTB(1000, SYS_PRINT_KOUSU)

            SYS_PRINT_KOUTB(0).KNAME = "No."
            SYS_PRINT_KOUTB(0).KSIZE = 25
            SYS_PRINT_KOUTB(0).KTYPE = 1
            SYS_PRINT_KOUTB(1).KNAME = "患者氏名"
            SYS_PRINT_KOUTB(1).KSIZE = 150
            SYS_PRINT_KOUTB(1).KTYPE = 0
            SYS_PRINT_KOUTB(2).KNAME = "患者ＩＤ"
            SYS_PRINT_KOUTB(2).KSIZE = 60
            SYS_PRINT_KOUTB(2).KTYPE = 1
            SYS_PRINT_KOUTB(3).KNAME = "件数"
            SYS_PRINT_KOUTB(3).KSIZE = 40
            SYS_PRINT_KOUTB(3).KTYPE = 1
            SYS_PRINT_KOUTB(4).KNAME = "売掛金額"
            SYS_PRINT_KOUTB(4).KSIZE = 60
            SYS_PRINT_KOUTB(4).KTYPE = 1
            SYS_PRINT_KOUTB(5).KNAME = "入金金額"
            SYS_PRINT_KOUTB(5).KSIZE = 60
            SYS_PRINT_KOUTB(5).KTYPE = 1
            SYS_PRINT_KOUTB(6).KNAME = "売掛残高"
            SYS_PRINT_KOUTB(6).KSIZE = 60
            SYS_PRINT_KOUTB(6).KTYPE = 1
            SYS_PRINT_KOUTB(7).KNAME = "過去売掛残高"
            SYS_PRINT_KOUTB(7).KSIZE = 60
            SYS_PRINT_KOUTB(7).KTYPE = 1


            WSGYOSU = 0
            For WSARRAY = 0 To DM_KNJA_CNT - 1
                WSKMKMEI = DM_KNJA_TB(WSARRAY).D0030
                WSKMKID = ""
                ' IDs 999000 to 999999 print as "********". Any other ID prints as its number, so
                ' 12345 prints "12345".
                If DM_KNJA_TB(WSARRAY).D0010 < 999000 Or
                    DM_KNJA_TB(WSARRAY).D0010 > 999999 Then      '一般患者一括表示は、IDを表示しない。
                    WSKMKID = DM_KNJA_TB(WSARRAY).D0010.ToString
                Else
                    WSKMKID = "********"
                End If
                ' Each data row is marked "H" and numbered from 1, so the third DM_KNJA_TB row
                ' prints as "3".
                SYS_PRINT_SEIGYO(WSGYOSU) = "H"
                SYS_PRINT_GYOTB(WSGYOSU, 0) = (WSARRAY + 1).ToString
                SYS_PRINT_GYOTB(WSGYOSU, 1) = WSKMKMEI
                SYS_PRINT_GYOTB(WSGYOSU, 2) = WSKMKID
                SYS_PRINT_GYOTB(WSGYOSU, 3) = DM_KNJA_TB(WSARRAY).売掛件数.ToString("#,#")
                SYS_PRINT_GYOTB(WSGYOSU, 4) = DM_KNJA_TB(WSARRAY).売掛金額.ToString("#,#")
                SYS_PRINT_GYOTB(WSGYOSU, 5) = DM_KNJA_TB(WSARRAY).入金金額.ToString("#,#")
                SYS_PRINT_GYOTB(WSGYOSU, 6) = DM_KNJA_TB(WSARRAY).売掛残高.ToString("#,#")
                SYS_PRINT_GYOTB(WSGYOSU, 7) = DM_KNJA_TB(WSARRAY).過去残高.ToString("#,#")

                WSGYOSU = WSGYOSU + 1
            Next
            ' One more "H" row, with no cells filled, closes the table and is counted, so 3
            ' patients give SYS_PRINT_GYOSU = 4.
            SYS_PRINT_SEIGYO(WSGYOSU) = "H"
            WSGYOSU = WSGYOSU + 1
            SYS_PRINT_GYOSU = WSGYOSU

            '印刷表示

            SYS_BLACKBACK_FORM = "frm59帳票印刷"
            Dim frm2 As New frm01BACKFORM
            frm2.ShowDialog()

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "btnPRINT_Click", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the closing-date dialog modally for row KNJAIDX and, after it closes, takes
    ''' SYS_KAKE_ZANGAKU as that row's 過去残高.
    ''' </summary>
    Private Sub btnSIMEBI_Click(sender As Object, e As EventArgs) Handles btnSIMEBI.Click

        Dim frm As New frm65売掛_締日

        frm.ShowDialog()

        ' The past balance from the closing-date dialog goes into DM_KNJA_TB at the row's SELSEQ
        ' and into column 8 of the list at KNJAIDX.
        DM_KNJA_TB(D2_KNJA_TB(KNJAIDX).SELSEQ).過去残高 = SYS_KAKE_ZANGAKU
        ' btnPRINT_Click reads 過去残高 from DM_KNJA_TB, so the next printout shows the new value. The
        ' D2_KNJA_TB copy of the row is left as it was.
        lvwICHIRAN.Items(KNJAIDX).SubItems(8).Text = SYS_KAKE_ZANGAKU.ToString("#,#")

    End Sub

End Class
