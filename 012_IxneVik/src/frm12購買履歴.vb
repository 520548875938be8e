''' <summary>
''' Shows a purchase history list for the patient held in DM_KNJA or the point member held in
''' POINT_KAIIN, and lets the user copy one past line into the current sales detail array
''' URIAGE_MEISAI. On load the records are fetched into D_UMEI_KOBAI and a full copy is kept in
''' D_UMEI_KOBAI2. The date filter and the show-all button rebuild D_UMEI_KOBAI from that copy and
''' redraw the list. Row clicks toggle the SELKB flag on the matching array entry, and the first
''' marked entry is held in D_UMEI for the select button. Printing fills the shared SYS_PRINT_*
''' tables from whatever D_UMEI_KOBAI holds at that moment.
''' </summary>
Public Class frm12購買履歴

    Private Sub frm12購買履歴_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            ' When the display scale factor is not 1, the button images are enlarged by that
            ' factor and the form is resized against frm00MAIN; at 1 nothing is rescaled.
            If SYS_BAI_RITSU <> 1 Then
                btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                btnSENTAKU.Image = Magnify(btnSENTAKU.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)

                resizeForm(frm00MAIN, Me, Me.Height, Me.Width)

            End If

            '-----------------------------------------------------------------------
            '   初期処理
            '-----------------------------------------------------------------------
            btnSENTAKU.Enabled = False

            Dim i As Integer
            Dim WK_KNJNO As String

            '---------------------------------------------------------------------------------------
            '   該当画面に表示
            '---------------------------------------------------------------------------------------
            If SYS_PRINT_MODE = "患者" Then
                ' Only the exact value "患者" takes this branch; every other SYS_PRINT_MODE value is
                ' handled as the point member case below.
                lblTITLE.Text = "患者購買履歴"
                Label12.Text = "患者名"

                ' WK_KNJNO is the key later passed to D_UMEI_KOBAI_MEISAI, so it comes from
                ' DM_KNJA here and from POINT_KAIIN in the other branch.
                WK_KNJNO = DM_KNJA.D0010
                '----------------------------------------------------------------------------------------------------------------
                '   患者表示
                '----------------------------------------------------------------------------------------------------------------
                If (DM_KNJA.D0010 < 999000) Or (DM_KNJA.D0010 > 999999) Then
                    ' Numbers outside 999000–999999 show the record's own name fields; numbers
                    ' inside that range show the M_SSET name found through D0120 instead.
                    lblKANA.Text = DM_KNJA.D0020 & " " & DM_KNJA.D0021
                    lblKANJYA.Text = DM_KNJA.D0030
                Else
                    ' If M_SSET_GET returns False, both labels keep whatever text they had from
                    ' the designer.
                    If M_SSET_GET(DM_KNJA.D0120) = True Then
                        lblKANA.Text = "施設 " & DM_KNJA.D0120
                        lblKANJYA.Text = M_SSET.D0020
                    End If
                End If
            Else
                lblTITLE.Text = "ポイント会員購買履歴"
                Label12.Text = "会員名"

                WK_KNJNO = POINT_KAIIN.D0010
                lblKANA.Text = POINT_KAIIN.D0030
                lblKANJYA.Text = POINT_KAIIN.D0020
                ' Only member mode changes the select button's visibility; patient mode leaves it
                ' as designed, and in both modes it stays disabled until a row is marked.
                btnSENTAKU.Visible = True
            End If


            '-----------------------------------------------------------------------
            '   売上明細退避後、クリア
            '-----------------------------------------------------------------------
            lvwUriage.Items.Clear()

            ' Only a True result fills the list and sets the date range; otherwise the list stays
            ' empty and the pickers keep their defaults.
            If D_UMEI_KOBAI_MEISAI(WK_KNJNO) = True Then

                D_UMEI_KOBAI2_CNT = D_UMEI_KOBAI_CNT
                ' ReDim with upper bound D_UMEI_KOBAI2_CNT gives CNT+1 slots, and the loop fills
                ' slots 0 to CNT-1, so the backup keeps every fetched record for later filtering.
                ReDim D_UMEI_KOBAI2(D_UMEI_KOBAI2_CNT)

                For i = 0 To D_UMEI_KOBAI_CNT - 1
                    D_UMEI_KOBAI2(i) = D_UMEI_KOBAI(i)
                Next

                '-----------------------------------------------------------------------
                '   画面表示
                '-----------------------------------------------------------------------
                KOUBAI_RIREKI_HYOUJI()
                '-----------------------------------------------------------------------
                '   期間指定範囲セット
                '-----------------------------------------------------------------------
                Dim WK_INDEX As Integer
                ' Index of the last fetched record, used as the upper end of the date range.
                WK_INDEX = D_UMEI_KOBAI_CNT - 1

                ' D0010 is read as an eight-character yyyyMMdd string and rebuilt as yyyy/MM/dd so
                ' CDate can parse it.
                dtpKIKAN1.Value = CDate(Mid(D_UMEI_KOBAI(0).D0010, 1, 4) & "/" & Mid(D_UMEI_KOBAI(0).D0010, 5, 2) & "/" & Mid(D_UMEI_KOBAI(0).D0010, 7, 2))
                dtpKIKAN2.Value = CDate(Mid(D_UMEI_KOBAI(WK_INDEX).D0010, 1, 4) & "/" & Mid(D_UMEI_KOBAI(WK_INDEX).D0010, 5, 2) & "/" & Mid(D_UMEI_KOBAI(WK_INDEX).D0010, 7, 2))
                ' Both pickers get the same limits, from the first record's date to the last
                ' record's date, so the filter can only choose dates inside that span.
                dtpKIKAN1.MinDate = dtpKIKAN1.Value
                dtpKIKAN1.MaxDate = dtpKIKAN2.Value

                dtpKIKAN2.MinDate = dtpKIKAN1.Value
                dtpKIKAN2.MaxDate = dtpKIKAN2.Value

            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the list view from D_UMEI_KOBAI, one item per entry in array order; lvwUriage_Click
    ''' relies on item index matching array index.
    ''' </summary>
    Private Sub KOUBAI_RIREKI_HYOUJI()

        '------------------------------------------------------------------------------
        '   リストビュークリア
        '------------------------------------------------------------------------------
        lvwUriage.Items.Clear()
        btnSENTAKU.Enabled = False

        For i As Integer = 0 To D_UMEI_KOBAI_CNT - 1
            ' Clearing every SELKB matches the freshly added white rows, so no stale marks survive
            ' a filter or reset.
            D_UMEI_KOBAI(i).SELKB = "0"

            Dim WK_HIZUKE As String = ""
            WK_HIZUKE = WK_HIZUKE & Mid(D_UMEI_KOBAI(i).D0010, 1, 4) & "/"
            WK_HIZUKE = WK_HIZUKE & Mid(D_UMEI_KOBAI(i).D0010, 5, 2) & "/"
            WK_HIZUKE = WK_HIZUKE & Mid(D_UMEI_KOBAI(i).D0010, 7, 2)

            Dim WK_UCHISOTO As String = ""
            ' D0110 values "0", "1" and "2" show as 外, 内 and 非; any other value leaves the column
            ' blank.
            Select Case D_UMEI_KOBAI(i).D0110
                Case "0"
                    WK_UCHISOTO = "外"
                Case "1"
                    WK_UCHISOTO = "内"
                Case "2"
                    WK_UCHISOTO = "非"
            End Select

            Dim WK_Kingk As Integer

            ' Line amount is (D0090 − D0180) × D0080; for example 500, 50 and 3 give (500−50)×3 =
            ' 1350, shown as "1,350".
            WK_Kingk = (D_UMEI_KOBAI(i).D0090 - D_UMEI_KOBAI(i).D0180) * D_UMEI_KOBAI(i).D0080
            ' The first and last columns are blank; "#,#" prints an empty string when D0180 is
            ' zero, while "#,0" prints "0".
            lvwUriage.Items.Add(New ListViewItem(New String() {"",
                                                                WK_HIZUKE,
                                                                D_UMEI_KOBAI(i).D0070,
                                                                D_UMEI_KOBAI(i).D0090.ToString("#,0"),
                                                                D_UMEI_KOBAI(i).D0180.ToString("#,#"),
                                                                D_UMEI_KOBAI(i).D0080.ToString("#,0"),
                                                                WK_Kingk.ToString("#,0"),
                                                                WK_UCHISOTO,
                                                                ""}))
        Next

    End Sub
    ''' <summary>
    ''' Clears every mark and leaves frm12KOUBAI_KUBUN empty, unlike the "1" set by
    ''' btnSENTAKU_Click.
    ''' </summary>
    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        For i As Integer = 0 To D_UMEI_KOBAI_CNT - 1
            D_UMEI_KOBAI(i).SELKB = "0"
        Next

        frm12KOUBAI_KUBUN = ""

        Me.Close()

    End Sub

    ''' <summary>
    ''' Each click on a row toggles its mark (pink and SELKB "1", or white and "0"), so several rows
    ''' can be marked at once.
    ''' </summary>
    Private Sub lvwUriage_Click(sender As Object, e As EventArgs) Handles lvwUriage.Click
        Try
            '-----------------------------------------------------------------------
            '   選択変更
            '-----------------------------------------------------------------------
            If lvwUriage.SelectedItems.Count = 0 Then
            Else
                Dim WK_Index As Integer
                ' The list item index is used directly as the array index, which holds because
                ' KOUBAI_RIREKI_HYOUJI adds items in array order.
                WK_Index = lvwUriage.SelectedItems(0).Index

                If D_UMEI_KOBAI(WK_Index).SELKB = "0" Then
                    lvwUriage.Items(WK_Index).BackColor = Color.LightPink
                    D_UMEI_KOBAI(WK_Index).SELKB = "1"
                Else
                    lvwUriage.Items(WK_Index).BackColor = Color.White
                    D_UMEI_KOBAI(WK_Index).SELKB = "0"
                End If
            End If

            btnSENTAKU.Enabled = False
            '-----------------------------------------------------------------------
            '   選択変更
            '-----------------------------------------------------------------------
            For i As Integer = 0 To D_UMEI_KOBAI_CNT - 1
                ' Only the lowest-index marked entry goes into D_UMEI; with rows 1 and 3 marked,
                ' D_UMEI is row 1, and unmarking row 1 makes it row 3. With none marked the button
                ' is disabled and D_UMEI keeps its previous value.
                If D_UMEI_KOBAI(i).SELKB = "1" Then
                    D_UMEI = D_UMEI_KOBAI(i)
                    btnSENTAKU.Enabled = True
                    Exit For

                End If
            Next
            btnCANCEL.Focus()

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "lvwICHIRAN_KeyPress", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Appends D_UMEI as a new line in the slot at URIAGE_MEISAI_CNT, so that slot must already
    ''' exist in the array.
    ''' </summary>
    Private Sub btnSENTAKU_Click(sender As Object, e As EventArgs) Handles btnSENTAKU.Click

        URIAGE_MEISAI(URIAGE_MEISAI_CNT).D0050 = D_UMEI.D0050
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).D0060 = D_UMEI.D0060
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).D0070 = D_UMEI.D0070
        ' The quantity field is set to 1 rather than copied from the history line.
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).D0080 = 1
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).D0090 = D_UMEI.D0090
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).D0100 = D_UMEI.D0100
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).D0110 = D_UMEI.D0110
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).D0115 = D_UMEI.D0115
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).D0120 = D_UMEI.D0120
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).TANKB = D_UMEI.D0130
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).KIKCD = D_UMEI.D0140
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).KINGK = D_UMEI.D0150
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).INTAX = D_UMEI.D0160
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).NEBCD = D_UMEI.D0170
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).NEBKN = D_UMEI.D0180
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).MIXCD = D_UMEI.D0190
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).MIXKT = ""
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).MIXNE = D_UMEI.D0200
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).SYONE = D_UMEI.D0210
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).KINNB = D_UMEI.D0220
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).INTNB = D_UMEI.D0230
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).D1000 = ""
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).D1010 = 0
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).D1020 = 0
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).D1030 = ""
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).D1040 = ""
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).D1050 = ""
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).D1060 = 0
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).D1070 = 0
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).D1080 = 0
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).D1090 = "0"
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).D1100 = "0"
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).D1130 = ""
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).D1150 = ""
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).D1200 = ""
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).D1210 = "0"
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).D1220 = D_UMEI.D0050
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).D1230 = 0
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).D1240 = 0
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).MIXKT = ""
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).RCNFG = "0"
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).DELFG = "0"
        ' INDEX records the line's own position in URIAGE_MEISAI.
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).INDEX = URIAGE_MEISAI_CNT
        URIAGE_MEISAI(URIAGE_MEISAI_CNT).RCNAM = ""

        ' Advancing the count after filling the slot makes the next call write to the following
        ' slot.
        URIAGE_MEISAI_CNT = URIAGE_MEISAI_CNT + 1

        ' Marks that a line was added before the form closes.
        frm12KOUBAI_KUBUN = "1"

        Me.Close()

    End Sub

    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        ' Opens the help document for this screen, passing the current title, which differs
        ' between the two modes.
        HELP_GAMEN(lblTITLE.Text, "H01_06.pdf")

    End Sub

    ''' <summary>
    ''' Rebuilds D_UMEI_KOBAI from the full backup, keeping records whose date lies within both
    ''' pickers' dates, inclusive, then redraws the list.
    ''' </summary>
    Private Sub btnSIBORI_Click(sender As Object, e As EventArgs) Handles btnSIBORI.Click

        Dim WK_CNT As Integer = 0

        For i As Integer = 0 To D_UMEI_KOBAI2_CNT - 1
            ' Both sides are eight-digit yyyyMMdd strings, so string comparison orders them the
            ' same way as the dates they spell.
            If D_UMEI_KOBAI2(i).D0010 >= dtpKIKAN1.Value.ToString("yyyyMMdd") And _
                D_UMEI_KOBAI2(i).D0010 <= dtpKIKAN2.Value.ToString("yyyyMMdd") Then
                D_UMEI_KOBAI(WK_CNT) = D_UMEI_KOBAI2(i)
                WK_CNT = WK_CNT + 1
            End If

        Next

        ' Entries past WK_CNT are left in the array but ignored, since every loop stops at
        ' D_UMEI_KOBAI_CNT.
        D_UMEI_KOBAI_CNT = WK_CNT
        KOUBAI_RIREKI_HYOUJI()
    End Sub

    ''' <summary>
    ''' Copies every backed-up record back and restores the full count, undoing any date filter.
    ''' </summary>
    Private Sub btnSUBETE_Click(sender As Object, e As EventArgs) Handles btnSUBETE.Click
        For i As Integer = 0 To D_UMEI_KOBAI2_CNT - 1
            D_UMEI_KOBAI(i) = D_UMEI_KOBAI2(i)
        Next
        D_UMEI_KOBAI_CNT = D_UMEI_KOBAI2_CNT
        KOUBAI_RIREKI_HYOUJI()
    End Sub

    ''' <summary>
    ''' Prints the rows currently in D_UMEI_KOBAI, so an active date filter also limits the
    ''' printout.
    ''' </summary>
    Private Sub btnPRINT_Click(sender As Object, e As EventArgs) Handles btnPRINT.Click
        '----------------------------------------------------------------------------------------------------
        '   必要な情報を作成
        '----------------------------------------------------------------------------------------------------
        Try
            Me.dtpKIKAN1.Focus()
            SYS_PRINT_TITLE = Me.lblTITLE.Text
            SYS_PRINT_PAPER_SIZE = "A4"
            SYS_PRINT_PAPER_MUKI = "縦"
            SYS_PRINT_HEADER = 1
            SYS_PRINT_KOUSU = 8
            SYS_PRINT_GYOHABA = 5
            SYS_PRINT_GYOMAX = 40

            ' Upper bounds equal to the counts give one spare slot: column slot 8 is unused, and
            ' row slot D_UMEI_KOBAI_CNT holds the total line.
            ReDim SYS_PRINT_KOUTB(SYS_PRINT_KOUSU)
            ReDim SYS_PRINT_SEIGYO(D_UMEI_KOBAI_CNT)
            ReDim SYS_PRINT_GYOTB(D_UMEI_KOBAI_CNT, SYS_PRINT_KOUSU)

            SYS_PRINT_KOUTB(0).KNAME = Me.lblMIDASHI1.Text    ' 項目名称
            ' The eight column widths add up to 550 dots.
            SYS_PRINT_KOUTB(0).KSIZE = 70                           ' 項目幅(ドット数)
            SYS_PRINT_KOUTB(0).KTYPE = 0                            ' タイプ(0:文字寄せ左 1:文字寄せ右)
            SYS_PRINT_KOUTB(1).KNAME = Me.lblMIDASHI2.Text    ' 項目名称
            SYS_PRINT_KOUTB(1).KSIZE = 220                          ' 項目幅(ドット数)
            SYS_PRINT_KOUTB(1).KTYPE = 0                            ' タイプ(0:文字寄せ左 1:文字寄せ右)
            SYS_PRINT_KOUTB(2).KNAME = Me.lblMIDASHI3.Text    ' 項目名称
            SYS_PRINT_KOUTB(2).KSIZE = 55                           ' 項目幅(ドット数)
            SYS_PRINT_KOUTB(2).KTYPE = 1                            ' タイプ(0:文字寄せ左 1:文字寄せ右)
            SYS_PRINT_KOUTB(3).KNAME = Me.lblMIDASHI4.Text    ' 項目名称
            SYS_PRINT_KOUTB(3).KSIZE = 40                           ' 項目幅(ドット数)
            SYS_PRINT_KOUTB(3).KTYPE = 1                            ' タイプ(0:文字寄せ左 1:文字寄せ右)
            SYS_PRINT_KOUTB(4).KNAME = Me.lblMIDASHI5.Text    ' 項目名称
            SYS_PRINT_KOUTB(4).KSIZE = 40                           ' 項目幅(ドット数)
            SYS_PRINT_KOUTB(4).KTYPE = 1                            ' タイプ(0:文字寄せ左 1:文字寄せ右)
            SYS_PRINT_KOUTB(5).KNAME = Me.lblMIDASHI6.Text    ' 項目名称
            SYS_PRINT_KOUTB(5).KSIZE = 55                           ' 項目幅(ドット数)
            SYS_PRINT_KOUTB(5).KTYPE = 1                            ' タイプ(0:文字寄せ左 1:文字寄せ右)
            SYS_PRINT_KOUTB(6).KNAME = Me.lblMIDASHI7.Text    ' 項目名称
            SYS_PRINT_KOUTB(6).KSIZE = 20                           ' 項目幅(ドット数)
            SYS_PRINT_KOUTB(6).KTYPE = 0                            ' タイプ(0:文字寄せ左 1:文字寄せ右)
            SYS_PRINT_KOUTB(7).KNAME = Me.lblMIDASHI8.Text    ' 項目名称
            SYS_PRINT_KOUTB(7).KSIZE = 50                           ' 項目幅(ドット数)
            SYS_PRINT_KOUTB(7).KTYPE = 0                            ' タイプ(0:文字寄せ左 1:文字寄せ右)

            Dim WK_ROW As Integer = 0
            Dim WK_SUMKINGK As Integer = 0

            For i As Integer = 0 To D_UMEI_KOBAI_CNT - 1
                '-----------------------------------------------------------------------
                '   各明細毎に作成
                '-----------------------------------------------------------------------
                Dim WK_HIZUKE As String = ""
                WK_HIZUKE = WK_HIZUKE & Mid(D_UMEI_KOBAI(i).D0010, 1, 4) & "/"
                WK_HIZUKE = WK_HIZUKE & Mid(D_UMEI_KOBAI(i).D0010, 5, 2) & "/"
                WK_HIZUKE = WK_HIZUKE & Mid(D_UMEI_KOBAI(i).D0010, 7, 2)

                Dim WK_UCHISOTO As String = ""

                Select Case D_UMEI_KOBAI(i).D0110
                    Case "0"
                        WK_UCHISOTO = "外"
                    Case "1"
                        WK_UCHISOTO = "内"
                    Case "2"
                        WK_UCHISOTO = "非"
                End Select

                Dim WK_Kingk As Integer
                WK_Kingk = (D_UMEI_KOBAI(i).D0090 - D_UMEI_KOBAI(i).D0180) * D_UMEI_KOBAI(i).D0080

                ' The total sums the same per-line amounts as the list view, for example 1350 +
                ' 200 = 1550.
                WK_SUMKINGK = WK_SUMKINGK + WK_Kingk

                SYS_PRINT_SEIGYO(i) = "L"
                SYS_PRINT_GYOTB(i, 0) = WK_HIZUKE
                SYS_PRINT_GYOTB(i, 1) = D_UMEI_KOBAI(i).D0070
                SYS_PRINT_GYOTB(i, 2) = D_UMEI_KOBAI(i).D0090.ToString("#,0")
                ' As on screen, a zero D0180 prints blank.
                SYS_PRINT_GYOTB(i, 3) = D_UMEI_KOBAI(i).D0180.ToString("#,#")
                SYS_PRINT_GYOTB(i, 4) = D_UMEI_KOBAI(i).D0080.ToString("#,0")
                SYS_PRINT_GYOTB(i, 5) = WK_Kingk.ToString("#,0")
                SYS_PRINT_GYOTB(i, 6) = WK_UCHISOTO
                SYS_PRINT_GYOTB(i, 7) = ""

                ' After the loop WK_ROW equals the record count; with no records it stays 0 and
                ' the total line becomes the only row.
                WK_ROW = i + 1

            Next

            ' The total line goes right after the detail rows; with three records it sits at row
            ' 3.
            SYS_PRINT_SEIGYO(WK_ROW) = "L"
            SYS_PRINT_GYOTB(WK_ROW, 0) = ""
            SYS_PRINT_GYOTB(WK_ROW, 1) = ""
            SYS_PRINT_GYOTB(WK_ROW, 2) = ""
            SYS_PRINT_GYOTB(WK_ROW, 3) = ""
            SYS_PRINT_GYOTB(WK_ROW, 4) = "合　計"
            SYS_PRINT_GYOTB(WK_ROW, 5) = WK_SUMKINGK.ToString("#,0")
            SYS_PRINT_GYOTB(WK_ROW, 6) = ""
            SYS_PRINT_GYOTB(WK_ROW, 7) = ""

            WK_ROW = WK_ROW + 1

            ' Row count includes the total line, so three records give SYS_PRINT_GYOSU = 4.
            SYS_PRINT_GYOSU = WK_ROW
            SYS_BLACKBACK_FORM = "frm59帳票印刷"

            Dim FORM1 As New frm01BACKFORM

            ' All SYS_PRINT_* values and SYS_BLACKBACK_FORM must be set before this modal dialog
            ' opens.
            FORM1.ShowDialog()

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "btnPRINT_Click", ex.Message)
        End Try

    End Sub
End Class
