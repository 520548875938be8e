''' <summary>
''' Shows, prints and commits a daily or monthly report of cash movements, receivables and
''' purchases. Load fills the month list and the print column layout. A one-shot timer then runs the
''' first GAMEN_HYOUJI for the business end date, and the date button, month combo and daily/monthly
''' radio pair each set the shared range SYS_NDATE1–SYS_NDATE2 and call GAMEN_HYOUJI again.
''' GAMEN_HYOUJI turns the entries of D_NIPO_TB into list rows and, at the same index i, into rows
''' of the shared SYS_PRINT_GYOTB/SYS_PRINT_SEIGYO arrays used for printing, with GAMEN_TITLE_HYOUJI
''' inserting section headers into that sequence. Clicking a detail row maps it back to its
''' D_NIPO_TB entry for memo editing, and the confirm button commits one day, or each day of the
''' chosen month, through D_NIPO_INSALL.
''' </summary>
Public Class frm45日報
    ''' <summary>
    ''' Reentrancy guard: while it is 1, cmbNENGETSU_SelectedIndexChanged and
    ''' radNIKKEI_CheckedChanged return at once, so the index and text changes
    ''' radNIKKEI_CheckedChanged makes to the combo don't each trigger their own redisplay.
    ''' </summary>
    Private intSTART As Int32 = 0
    ''' <summary>
    ''' Becomes 1 once the cash in/out header row has been added; GAMEN_HYOUJI resets it before each
    ''' rebuild, so all D0015 = 1 groups share one header per display.
    ''' </summary>
    Private intGENKIN_TITLE As Int32 = 0
    ''' <summary>
    ''' Same once-per-rebuild flag for the header shared by the purchase codes 510 to 551.
    ''' </summary>
    Private intSHIIRE_TITLE As Int32 = 0

    ''' <summary>
    ''' Prepares the form but leaves the first data load to timSTART, which fires after Load has
    ''' returned.
    ''' </summary>
    Private Sub frm10NIPPO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            '--- 倍率対応 ---'
            If SYS_BAI_RITSU = 1 Then
            Else
                ' Button images are enlarged only when the scale factor SYS_BAI_RITSU is not 1; at
                ' 1 the designer images and form size are kept.
                btnCLOSE.Image = Magnify(btnCLOSE.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                btnPRINT.Image = Magnify(btnPRINT.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                btnKAKUTEI.Image = Magnify(btnKAKUTEI.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Call resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
            End If

            ' The previously active form name is saved here and put back by ME_FormClosing.
            SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
            SYS_FORM_NAME = Me.Name
            If M_SYSF_TB(15).PARA1 = "1" Then Me.TopMost = True

            ' btnFOCUS is moved out of view and given focus so no visible input control holds the
            ' focus; the other handlers refocus it the same way.
            btnFOCUS.Top = 2000
            btnFOCUS.Focus()
            lblERRMSG.Text = ""
            TraceOut("■■■■■　日次報告データ作成　開始　■■■■■", 0)

            ' SYS_EDATE is yyyyMMdd, e.g. 20240315 becomes 2024/03/15, the layout that CDate and
            ' the Mid(…,6,2) month slices in the other handlers expect.
            txtDATE.Text = Mid(SYS_EDATE, 1, 4) & "/" & Mid(SYS_EDATE, 5, 2) & "/" & Mid(SYS_EDATE, 7, 2)

            cmbNENGETSU.Items.Clear()
            Dim strSQL As String = ""
            ' The first six characters of D0010 in D_URIF are the year and month; the grouping
            ' uses SUBSTRING for SQL Server and Mid for the other database type, both giving
            ' distinct months newest first.
            If SYS_DBM_TYPE = "sqlserver" Then
                strSQL = "SELECT SUBSTRING(D0010,1,6) AS YM FROM D_URIF GROUP BY SUBSTRING(D0010,1,6) ORDER BY SUBSTRING(D0010,1,6) DESC"
            Else
                strSQL = "SELECT Mid([D0010],1,6) AS YM FROM D_URIF GROUP BY Mid([D0010],1,6) ORDER BY Mid([D0010],1,6) DESC"
            End If


            RS_D_URIF = MSTDB.Execute(strSQL)
            With RS_D_URIF
                Do While Not .EOF
                    Dim strYM As String
                    If IsDBNull(.Fields("YM").Value) = True Then
                        strYM = ""
                    Else
                        ' The value passes through CInt and back into the String, so 202403 stays
                        ' "202403"; a null month leaves an empty string and the item "年月".
                        strYM = CInt(.Fields("YM").Value)
                    End If
                    ' E.g. 202403 becomes 2024年03月; the handlers later take the year from
                    ' characters 1–4 and the month from characters 6–7 of this text, so this
                    ' layout must stay fixed.
                    cmbNENGETSU.Items.Add(Mid(strYM, 1, 4) & "年" & Mid(strYM, 5, 2) & "月")
                    .MoveNext()

                Loop
                .Close()
            End With
            ' The combo sits exactly where txtDATE is, and radNIKKEI_CheckedChanged shows only one
            ' of the two at a time.
            cmbNENGETSU.Top = txtDATE.Top
            cmbNENGETSU.Visible = False

            intSTART = 0
            If M_SYSF_TB(15).PARA1 = "1" Then Me.TopMost = True

            'ラベルプリンタで出力[A4] 
            '   項目        ラジオボタン[0:横 1:縦]]
            '               用紙サイズ　ＣＢ　Ａ４　Ａ３  Ａ５
            '   ヘッダー    [0:無 1:有]]
            '               タイトル位置　［0:左上 1:左下 2:中央下 3:右下 4:右上］
            '               印刷コメント　［１行５０文字　25行まで入力可　改行可］
            '               印刷項目
            '                   【項目名】　　【印刷】　　【幅】
            '                   項目１      　  0       0.00mm
            '                   項目２      　  1       0.00mm
            '                   項目３      　　 0      0.00mm
            '   ボディ      罫線　[有 無]
            '               印刷計
            SYS_PRINT_HEADER = 0            '0:無 1:有]]
            ' Six print columns with indices 0 to 5 are described below; KSIZE is the width and
            ' KTYPE 0 left-aligns, 1 right-aligns. GAMEN_HYOUJI and GAMEN_TITLE_HYOUJI write their
            ' rows into these same column indices.
            SYS_PRINT_KOUSU = 6             '印刷項目数
            SYS_PRINT_GYOHABA = 0
            SYS_PRINT_GYOMAX = 68           '１ページ最大行数
            ReDim SYS_PRINT_KOUTB(SYS_PRINT_KOUSU)
            ' Row index 0 to 200 by column; the row index i kept by GAMEN_HYOUJI addresses both
            ' this table and SYS_PRINT_SEIGYO.
            ReDim SYS_PRINT_GYOTB(200, SYS_PRINT_KOUSU)         '印刷内容
            ReDim SYS_PRINT_SEIGYO(200)                   '制御コード
            SYS_PRINT_KOUTB(0).KNAME = "区分"              '仮名称１
            SYS_PRINT_KOUTB(0).KSIZE = 80            'サイズ 
            SYS_PRINT_KOUTB(0).KTYPE = 0                    '0:左 1:右寄せ
            '
            SYS_PRINT_KOUTB(1).KNAME = "項目"              '仮名称１
            SYS_PRINT_KOUTB(1).KSIZE = 100            'サイズ 
            SYS_PRINT_KOUTB(1).KTYPE = 0                    '0:左 1:右寄せ

            ' Column 2 has no caption; headers and subtotals set it empty, and detail rows don't
            ' write it.
            SYS_PRINT_KOUTB(2).KNAME = ""  '仮名称１
            SYS_PRINT_KOUTB(2).KSIZE = 80            'サイズ 
            SYS_PRINT_KOUTB(2).KTYPE = 0                    '0:左 1:右寄せ
            '
            SYS_PRINT_KOUTB(3).KNAME = "金額"              '仮名称１
            SYS_PRINT_KOUTB(3).KSIZE = 60            'サイズ 
            SYS_PRINT_KOUTB(3).KTYPE = 1                    '0:左 1:右寄せ
            '
            SYS_PRINT_KOUTB(4).KNAME = "消費税"      '仮名称１
            SYS_PRINT_KOUTB(4).KSIZE = 50            'サイズ 
            SYS_PRINT_KOUTB(4).KTYPE = 1                    '0:左 1:右寄せ
            '
            SYS_PRINT_KOUTB(5).KNAME = "摘要"      '仮名称１
            SYS_PRINT_KOUTB(5).KSIZE = 300           'サイズ 
            SYS_PRINT_KOUTB(5).KTYPE = 0                    '0:左 1:右寄せ
            ' The first GAMEN_HYOUJI runs from timSTART_Tick, after Load has finished.
            timSTART.Enabled = True

        Catch ex As Exception
            ERROR_MESSAGE("", "frm10NIPPO_Load", ex.Message)
        End Try
    End Sub
    Private Sub ME_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Restores the name saved in Load, so the previous form is again the current one in
        ' SYS_FORM_NAME.
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub

    Private Sub timSTART_Tick(sender As Object, e As EventArgs) Handles timSTART.Tick
        ' Disabled first so the timer fires only once.
        timSTART.Enabled = False
        ' The first display is a single day: with both ends equal, GAMEN_HYOUJI and
        ' NIPO_DATE_EXECUTE use the one-parameter equality query.
        SYS_CALEN_DATE = SYS_EDATE
        SYS_NDATE1 = SYS_CALEN_DATE
        SYS_NDATE2 = SYS_CALEN_DATE
        GAMEN_HYOUJI()

    End Sub

    ''' <summary>
    ''' Opens the calendar dialog limited to M_SYSF_TB(282).PARA3 through SYS_EDATE, preset with the
    ''' date now shown.
    ''' </summary>
    Private Sub btnHENKOU_Click(sender As Object, e As EventArgs) Handles btnHENKOU.Click
        SYS_CALENDAR_MSG = SYS_CALENDAR_MSG4
        SYS_CALENDAR_FROM = M_SYSF_TB(282).PARA3
        SYS_CALENDAR_TO = SYS_EDATE
        ' txtDATE holds yyyy/MM/dd, so CDate parses it and the dialog receives yyyyMMdd in
        ' SYS_CALEN_DATE; the picked day comes back in the same variable.
        SYS_CALEN_DATE = CDate(txtDATE.Text).ToString("yyyyMMdd")
        SYS_BLACKBACK_FORM = "frm48日報_カレンダ"
        Dim frm As New frm01BACKFORM
        frm.ShowDialog()
        ' An empty SYS_CALEN_DATE after the dialog, or the day already shown, leaves the screen
        ' unchanged; otherwise both ends of the range become the picked day and the list is
        ' rebuilt.
        If SYS_CALEN_DATE <> "" Then
            If SYS_NDATE1 <> SYS_CALEN_DATE Then
                SYS_NDATE1 = SYS_CALEN_DATE
                SYS_NDATE2 = SYS_CALEN_DATE
                txtDATE.Text = Mid(SYS_CALEN_DATE, 1, 4) & "/" & Mid(SYS_CALEN_DATE, 5, 2) & "/" & Mid(SYS_CALEN_DATE, 7, 2)
                ' Condition line for the printout; the month combo writes its own 集計年月 wording
                ' instead.
                SYS_PRINT_JOKEN = "営業日：" & txtDATE.Text
                GAMEN_HYOUJI()
            End If
        End If

    End Sub

    Private Sub cmbNENGETSU_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNENGETSU.SelectedIndexChanged
        lblERRMSG.Text = ""

        Try
            ' Skipped while radNIKKEI_CheckedChanged is changing the combo itself.
            If intSTART = 1 Then Exit Sub
            ' In the item text 2024年03月, 年 is at position 5, so Mid 1,4 gives 2024 and Mid 6,2
            ' gives 03; NDATE1 becomes 20240301.
            SYS_NDATE1 = Mid(cmbNENGETSU.Text, 1, 4) & Mid(cmbNENGETSU.Text, 6, 2) & "01"
            ' Last day of the month as the 1st plus one month minus one day: 2024/02/01 becomes
            ' 2024/03/01, then 2024/02/29, giving 20240229.
            SYS_NDATE2 = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, CDate(Mid(cmbNENGETSU.Text, 1, 4) & "/" & Mid(cmbNENGETSU.Text, 6, 2) & "/01"))).ToString("yyyyMMdd")
            SYS_PRINT_JOKEN = "集計年月：" & Mid(cmbNENGETSU.Text, 1, 4) & "年" & Mid(cmbNENGETSU.Text, 6, 2) & "月"
            GAMEN_HYOUJI()

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "cmbNENGETSU_SelectedIndexChanged", ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Runs whenever radNIKKEI turns on or off, so this one handler covers switching in both
    ''' directions; radNIKKEI.Checked chooses daily or monthly.
    ''' </summary>
    Private Sub radNIKKEI_CheckedChanged(sender As Object, e As EventArgs) Handles radNIKKEI.CheckedChanged
        lblERRMSG.Text = ""

        Try
            If intSTART = 1 Then Exit Sub
            ' Holds off cmbNENGETSU_SelectedIndexChanged during the combo changes below, so the
            ' list is rebuilt only once, at the end.
            intSTART = 1
            If radNIKKEI.Checked = True Then
                lblSEL_TITLE.Text = "営業日"
                txtDATE.Visible = True
                ' Back in daily mode the range returns to the last day picked, SYS_CALEN_DATE.
                SYS_NDATE1 = SYS_CALEN_DATE
                SYS_NDATE2 = SYS_CALEN_DATE
                cmbNENGETSU.Visible = False
            Else
                lblSEL_TITLE.Text = "営業年月"
                txtDATE.Visible = False
                cmbNENGETSU.Visible = True
                cmbNENGETSU.SelectedIndex = 0

                ' The month range comes from the shown day, not from item 0: txtDATE 2024/03/15
                ' gives 20240301 to 20240331, and the combo text is then set to 2024年03月 to match.
                SYS_NDATE1 = Mid(txtDATE.Text, 1, 4) & Mid(txtDATE.Text, 6, 2) & "01"
                SYS_NDATE2 = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, CDate(Mid(txtDATE.Text, 1, 4) & "/" & Mid(txtDATE.Text, 6, 2) & "/01"))).ToString("yyyyMMdd")
                cmbNENGETSU.Text = Mid(SYS_NDATE1, 1, 4) & "年" & Mid(SYS_NDATE1, 5, 2) & "月"
            End If
            ' Released before GAMEN_HYOUJI so later picks in the combo redisplay again.
            intSTART = 0
            GAMEN_HYOUJI()


        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "radNIKKEI_CheckedChanged", ex.Message)
        End Try
    End Sub


    Private Sub frm45日報_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Shortcut keys run the same handlers as the buttons: Escape closes, F4 prints, F12 or
        ' keypad plus confirms.
        Select Case e.KeyData
            Case Keys.Escape
                Call btnCLOSE_Click(sender, e)
            Case Keys.F4
                Call btnPRINT_Click(sender, e)
            Case Keys.F12, Keys.Add
                Call btnKAKUTEI_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' Runs strSQL on MSTDB with positional ? parameters taken from the shared yyyyMMdd range.
    ''' </summary>
    Private Function NIPO_DATE_EXECUTE(strSQL As String) As ADODB.Recordset
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = MSTDB
        cmd.CommandText = strSQL
        ' NDATE1 is always bound; its declared size is at least 1, so an empty value still has a
        ' nonzero length.
        cmd.Parameters.Append(cmd.CreateParameter("NDATE1", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(SYS_NDATE1)), SYS_NDATE1))
        ' A second parameter is added only for a range. This matches GAMEN_HYOUJI, which writes
        ' one ? for a single day and two for a range, so the markers and parameters must stay in
        ' step.
        If SYS_NDATE1 <> SYS_NDATE2 Then
            cmd.Parameters.Append(cmd.CreateParameter("NDATE2", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(SYS_NDATE2)), SYS_NDATE2))
        End If
        Return cmd.Execute()
    End Function

    ''' <summary>
    ''' Rebuilds the list and the print rows for SYS_NDATE1–SYS_NDATE2, which callers set first.
    ''' </summary>
    Public Sub GAMEN_HYOUJI()
        Try
            lvwNIPOU.Items.Clear()
            lblERRMSG.Text = ""
            Dim strSQL As String = ""
            ' Sales data for the range is looked for in D_UREG and, if none is there, in D_URE2;
            ' only when both are empty does the screen report no data.
            strSQL = strSQL & "SELECT D0010 FROM D_UREG"
            If SYS_NDATE1 = SYS_NDATE2 Then
                strSQL = strSQL & " WHERE D0010 = ?"
            Else
                strSQL = strSQL & " WHERE D0010 >= ?"
                strSQL = strSQL & "   AND D0010 <= ?"
            End If

            RS_D_UREG = NIPO_DATE_EXECUTE(strSQL)
            If RS_D_UREG.EOF = True Then
                strSQL = ""
                strSQL = strSQL & "SELECT D0010 FROM D_URE2"
                If SYS_NDATE1 = SYS_NDATE2 Then
                    strSQL = strSQL & " WHERE D0010 = ?"
                Else
                    strSQL = strSQL & " WHERE D0010 >= ?"
                    strSQL = strSQL & "   AND D0010 <= ?"
                End If

                RS_D_UREG = NIPO_DATE_EXECUTE(strSQL)
                If RS_D_UREG.EOF = True Then
                    ' With nothing found, only the cash header is added at row 0 (when
                    ' intGENKIN_TITLE is 0). Print and confirm are disabled, and D_NIPO_COUNT = 0
                    ' also makes btnPRINT_Click and btnKAKUTEI_Click stop early.
                    Call GAMEN_TITLE_HYOUJI(0, 1, 1, "")
                    D_NIPO_COUNT = 0
                    lblERRMSG.Text = "表示するデータがありません"
                    btnPRINT.Enabled = False
                    btnKAKUTEI.Enabled = False
                    Exit Sub
                End If
            End If

            TraceOut("表示日付を変更　" & SYS_NDATE1 & "～" & SYS_NDATE2, 0)
            pnlSYUKEI.Visible = True
            ' DoEvents lets the progress panel paint before the work below runs.
            Application.DoEvents()

            Dim i As Int32
            Dim intSHOUHI As Int32 = 0

            ' Both header flags restart so each section header can appear once in this rebuild.
            intGENKIN_TITLE = 0
            intSHIIRE_TITLE = 0
            ' i is the shared row index: each row added to lvwNIPOU is written to
            ' SYS_PRINT_GYOTB/SYS_PRINT_SEIGYO at the same i before i moves on, so
            ' lvwNIPOU.Items(i) is the row just added and GAMEN_TITLE_HYOUJI can style row m = i.
            i = 0   '行数

            '--- 日報データの作成 ---'   
            If NIPPOU_DATA_SAKUSEI(SYS_NDATE1, SYS_NDATE2) = True Then

                ' On success the loop below reads D_NIPO_TB(0 .. D_NIPO_COUNT-1) as left by
                ' NIPPOU_DATA_SAKUSEI; on False the list stays empty and SYS_PRINT_GYOSU ends as
                ' 0.
                pnlSYUKEI.Visible = False

                If D_NIPO_COUNT = 0 Then
                    lblERRMSG.Text = "表示するデータがありません"
                    btnPRINT.Enabled = False
                    btnKAKUTEI.Enabled = False
                    Exit Sub
                End If
                btnPRINT.Enabled = True
                btnKAKUTEI.Enabled = True

                ' The group key (D0015, D0020, D0025) of the previous row; 0 in all three means no
                ' row yet.
                Dim intH1 As Int32 = 0      'ヘッダー１
                Dim intH2 As Int32 = 0      'ヘッダー２
                Dim intH3 As Int32 = 0      'ヘッダー３
                Dim strSHIYOU_KAMOKU As String = ""
                Dim strKUBUNNAME As String = ""
                ' Running sums of D0090 and D0095 for the current group, shown in its subtotal
                ' row.
                Dim intGENKIN_GOKEI As Int32 = 0
                Dim intSHIWAKE_GOKEI As Int32 = 0
                Dim intKINGAKU_KEI As Int32 = 0
                Dim intKEISAN As Int32 = 0
                Dim strTEKI As String = ""
                ' Example with rows keyed (1,1,1), (1,1,1), (1,2,1). Row 0 opens a group and adds
                ' the cash header at 0 and its detail at 1. Row 1 adds a detail at 2. Row 2
                ' changes D0020, which gives a subtotal at 3, a spacer at 4, no new header because
                ' intGENKIN_TITLE is already 1, and the detail at 5. After the loop come the
                ' subtotal at 6 and the closing blank row at 7.
                For xD As Int16 = 0 To D_NIPO_COUNT - 1
                    Try
                        ' A change in any of the three key fields ends the group: before this row
                        ' come a subtotal, a blank spacer and, if D0015 or D0020 changed, a
                        ' section header.
                        If D_NIPO_TB(xD).D0015 <> intH1 Or D_NIPO_TB(xD).D0020 <> intH2 Or D_NIPO_TB(xD).D0025 <> intH3 Then
                            ' No subtotal comes before the first group (intH1 0) or after a group
                            ' with D0015 = 9, whose case-9 header has no tax column.
                            If intH1 <> 0 And intH1 <> 9 Then
                                ' The #,0 format prints a zero amount as 0, while #,# leaves a
                                ' zero tax blank; 12345 becomes 12,345 in both.
                                lvwNIPOU.Items.Add(New ListViewItem(New String() {
                               New String(CType("", Char())),
                               New String(CType("", Char())),
                               New String(CType("【" & strKUBUNNAME & "　合計】", Char())),
                               New String(CType(intGENKIN_GOKEI.ToString("#,0"), Char())),
                               New String(CType(intSHIWAKE_GOKEI.ToString("#,#"), Char())),
                               New String(CType("", Char())),
                               New String(CType("", Char()))}))
                                '印刷要データ作成（明細行)
                                SYS_PRINT_SEIGYO(i) = "SL"                               '制御コード（H:ヘッダー  SL:線）
                                ' The print row marked SL carries the same subtotal. Its label is
                                ' in print column 1 but in list column 2, because list column 0
                                ' holds the row index and the list sits one column to the right.
                                SYS_PRINT_GYOTB(i, 0) = ""                               '区分
                                SYS_PRINT_GYOTB(i, 1) = "【" & strKUBUNNAME & "　合計】"
                                SYS_PRINT_GYOTB(i, 2) = ""                               '施設
                                SYS_PRINT_GYOTB(i, 3) = intGENKIN_GOKEI.ToString("#,0")  '金額
                                SYS_PRINT_GYOTB(i, 4) = intSHIWAKE_GOKEI.ToString("#,#") '消費
                                SYS_PRINT_GYOTB(i, 5) = ""                               '摘要

                                '背景色
                                lvwNIPOU.Items(i).UseItemStyleForSubItems = False
                                ' Label, amount, tax and memo cells are shaded blue;
                                ' UseItemStyleForSubItems must be False first or the per-cell
                                ' colors are ignored.
                                For xSUB As Int32 = 2 To 5
                                    lvwNIPOU.Items(i).SubItems(xSUB).ForeColor = Color.Black
                                    lvwNIPOU.Items(i).SubItems(xSUB).BackColor = Color.LightSteelBlue
                                Next
                                '--- 金額を加算 ---'
                                Select Case intH1
                                    Case 1  '売上(現金_入金)
                                        intKEISAN = intKINGAKU_KEI + intGENKIN_GOKEI + intSHIWAKE_GOKEI
                                    Case 2  '売上(現金_出金)
                                        intKEISAN = intKINGAKU_KEI - intGENKIN_GOKEI - intSHIWAKE_GOKEI
                                    Case 3  '仕入
                                        intKINGAKU_KEI = intKINGAKU_KEI + intGENKIN_GOKEI + intSHIWAKE_GOKEI
                                    Case 4  '仕入戻し
                                        intKEISAN = intKINGAKU_KEI - intGENKIN_GOKEI - intSHIWAKE_GOKEI
                                End Select

                                i = i + 1
                            End If
                            ' The sums restart for the new group before this row's amounts are
                            ' added below.
                            intGENKIN_GOKEI = 0
                            intSHIWAKE_GOKEI = 0

                            ' A blank spacer row separates groups, except at the very start when
                            ' nothing is listed yet.
                            If i > 0 Then
                                lvwNIPOU.Items.Add(New ListViewItem(New String() {
                               New String(CType("", Char()))}))

                                '印刷要データ作成（ヘッダー）
                                SYS_PRINT_SEIGYO(i) = "H"                               '制御コード（H:ヘッダー  SL:線）
                                SYS_PRINT_GYOTB(i, 0) = ""                               '区分
                                SYS_PRINT_GYOTB(i, 1) = ""                               '項目
                                SYS_PRINT_GYOTB(i, 2) = ""                               '施設
                                SYS_PRINT_GYOTB(i, 3) = ""                               '金額
                                SYS_PRINT_GYOTB(i, 4) = ""                               '消費
                                SYS_PRINT_GYOTB(i, 5) = ""                               '摘要

                                i = i + 1
                            End If

                            If D_NIPO_TB(xD).D0015 <> intH1 Or D_NIPO_TB(xD).D0020 <> intH2 Then
                                ' i moves on only when GAMEN_TITLE_HYOUJI reports that it added a
                                ' row, keeping list and print indices matched.
                                If GAMEN_TITLE_HYOUJI(i, D_NIPO_TB(xD).D0015, D_NIPO_TB(xD).D0020, D_NIPO_TB(xD).D0070) = True Then
                                    intSHOUHI = 0
                                    i = i + 1
                                End If
                            End If
                            intH1 = D_NIPO_TB(xD).D0015
                            intH2 = D_NIPO_TB(xD).D0020
                            intH3 = D_NIPO_TB(xD).D0025
                            intSHOUHI = D_NIPO_TB(xD).D0030
                            ' Only the first row of a group shows the category name D0070 in
                            ' column 1; the following rows get it blank in the Else branch.
                            strKUBUNNAME = D_NIPO_TB(xD).D0070
                            strSHIYOU_KAMOKU = D_NIPO_TB(xD).D0070
                            '--- 摘要を出力 ---'
                            strTEKI = D_NIPO_TB(xD).D0080


                        Else
                            ' Follow-on rows of a group have no category, so their print row gets
                            ' no H mark below.
                            strSHIYOU_KAMOKU = ""
                            If D_NIPO_TB(xD).D0030 <> intSHOUHI Then
                                strTEKI = D_NIPO_TB(xD).D0080
                                intSHOUHI = D_NIPO_TB(xD).D0030
                            Else
                                '--- 摘要を出力 ---'
                                strTEKI = D_NIPO_TB(xD).D0080
                            End If
                        End If
                        '金額を加算 ---'
                        intGENKIN_GOKEI = intGENKIN_GOKEI + D_NIPO_TB(xD).D0090
                        ' D0090 is summed as the amount and D0095 as the tax, the columns they
                        ' fill.
                        intSHIWAKE_GOKEI = intSHIWAKE_GOKEI + D_NIPO_TB(xD).D0095

                        Dim strTEKIYOU As String = D_NIPO_TB(xD).D0150
                        ' Column 5 shows the memo D0150, except for D0015 = 10 with D0020 = 3 (the
                        ' section whose header reads 施設) and for D0025 = 3 with D0030 = 8, which
                        ' show D0085.
                        If D_NIPO_TB(xD).D0015 = 10 And D_NIPO_TB(xD).D0020 = 3 Then
                            strTEKIYOU = D_NIPO_TB(xD).D0085
                        ElseIf D_NIPO_TB(xD).D0025 = 3 And D_NIPO_TB(xD).D0030 = 8 Then
                            strTEKIYOU = D_NIPO_TB(xD).D0085
                        End If

                        ' List columns: 0 is the D_NIPO_TB index xD that lvwNIPOU_Click reads
                        ' back, 1 the category, 2 the item, 3 the amount, 4 the tax, 5 the memo
                        ' and 6 the D0170 notice.
                        lvwNIPOU.Items.Add(New ListViewItem(New String() {
                           New String(CType(xD.ToString, Char())),
                           New String(CType(strSHIYOU_KAMOKU, Char())),
                           New String(CType(strTEKI, Char())),
                           New String(CType(D_NIPO_TB(xD).D0090.ToString("#,0"), Char())),
                           New String(CType(D_NIPO_TB(xD).D0095.ToString("#,#"), Char())),
                           New String(CType(strTEKIYOU, Char())),
                           New String(CType(D_NIPO_TB(xD).D0170, Char()))}))
                        ' A row that opens a group (non-empty category) is marked H for printing;
                        ' the others carry no control code.
                        If strSHIYOU_KAMOKU <> "" Then
                            SYS_PRINT_SEIGYO(i) = "H"                               '制御コード（H:ヘッダー  SL:線）
                        Else
                            SYS_PRINT_SEIGYO(i) = ""
                        End If
                        SYS_PRINT_GYOTB(i, 0) = strSHIYOU_KAMOKU                               '区分
                        SYS_PRINT_GYOTB(i, 1) = strTEKI                               '項目
                        SYS_PRINT_GYOTB(i, 3) = D_NIPO_TB(xD).D0090.ToString("#,0")  '金額
                        SYS_PRINT_GYOTB(i, 4) = D_NIPO_TB(xD).D0095.ToString("#,#") '消費
                        SYS_PRINT_GYOTB(i, 5) = strTEKIYOU                               '摘要

                        '背景色
                        lvwNIPOU.Items(i).UseItemStyleForSubItems = False
                        ' Shading by D0035: 1 shades columns 3–6, 2 shades columns 2–6, and any
                        ' other value leaves 2–6 white.
                        If D_NIPO_TB(xD).D0035 = 1 Then
                            For xSUB As Int32 = 3 To 6
                                lvwNIPOU.Items(i).SubItems(xSUB).ForeColor = Color.Black
                                lvwNIPOU.Items(i).SubItems(xSUB).BackColor = Color.LightSteelBlue
                            Next
                        ElseIf D_NIPO_TB(xD).D0035 = 2 Then
                            For xSUB As Int32 = 2 To 6
                                lvwNIPOU.Items(i).SubItems(xSUB).ForeColor = Color.Black
                                lvwNIPOU.Items(i).SubItems(xSUB).BackColor = Color.LightSteelBlue
                            Next
                        Else
                            For xSUB As Int32 = 2 To 6
                                lvwNIPOU.Items(i).SubItems(xSUB).ForeColor = Color.Black
                                lvwNIPOU.Items(i).SubItems(xSUB).BackColor = Color.White
                            Next
                        End If
                        ' In D0020 = 9 groups, rows whose D0030 is 7 are also pink in columns 2–4,
                        ' over the shading above.
                        Select Case D_NIPO_TB(xD).D0020
                            Case 9
                                If D_NIPO_TB(xD).D0030 = "7" Then
                                    For xSUB As Int32 = 2 To 4
                                        lvwNIPOU.Items(i).SubItems(xSUB).BackColor = Color.LightPink
                                    Next
                                End If
                        End Select

                        ' A row whose D0170 notice asks for a memo gets a red memo cell;
                        ' lvwNIPOU_Click resets it once a memo is entered.
                        If D_NIPO_TB(xD).D0170 = "摘要を入力してください" Then
                            lvwNIPOU.Items(i).SubItems(5).ForeColor = Color.White
                            lvwNIPOU.Items(i).SubItems(5).BackColor = Color.Red
                        End If

                    Catch ex As Exception
                        ' A failure on one row is reported and the loop goes on with the next row.
                        ERROR_MESSAGE("", "GAMEN_HYOUJI", ex.Message)
                    End Try
                    ' i advances once per detail row.
                    i = i + 1
                Next
                ' The last group's subtotal comes after the loop, under the same rule as inside
                ' it: none when intH1 is 0 (no rows) or 9.
                Select Case intH1
                    Case 0

                    Case 9

                    Case Else
                        lvwNIPOU.Items.Add(New ListViewItem(New String() {
                           New String(CType("", Char())),
                           New String(CType("", Char())),
                           New String(CType("【" & strKUBUNNAME & "　合計】", Char())),
                           New String(CType(intGENKIN_GOKEI.ToString("#,0"), Char())),
                           New String(CType(intSHIWAKE_GOKEI.ToString("#,#"), Char())),
                           New String(CType("", Char())),
                           New String(CType("", Char()))}))
                        '印刷要データ作成（明細行)
                        SYS_PRINT_SEIGYO(i) = "SL"                               '制御コード（H:ヘッダー  SL:線）
                        SYS_PRINT_GYOTB(i, 0) = ""                               '区分
                        SYS_PRINT_GYOTB(i, 1) = "【" & strKUBUNNAME & "　合計】"
                        SYS_PRINT_GYOTB(i, 2) = ""                               '施設
                        SYS_PRINT_GYOTB(i, 3) = intGENKIN_GOKEI.ToString("#,0")  '金額
                        SYS_PRINT_GYOTB(i, 4) = intSHIWAKE_GOKEI.ToString("#,#") '消費
                        SYS_PRINT_GYOTB(i, 5) = ""                               '摘要

                        '背景色
                        lvwNIPOU.Items(i).UseItemStyleForSubItems = False
                        For xSUB As Int32 = 2 To 5
                            lvwNIPOU.Items(i).SubItems(xSUB).ForeColor = Color.Black
                            lvwNIPOU.Items(i).SubItems(xSUB).BackColor = Color.LightSteelBlue
                        Next
                        i = i + 1
                End Select

                ' Every rebuild that reaches this point ends with a blank row marked H.
                lvwNIPOU.Items.Add(New ListViewItem(New String() {
                               New String(CType("", Char()))}))

                '印刷要データ作成（ヘッダー）
                SYS_PRINT_SEIGYO(i) = "H"                               '制御コード（H:ヘッダー  SL:線）
                SYS_PRINT_GYOTB(i, 0) = ""                               '区分
                SYS_PRINT_GYOTB(i, 1) = ""                               '項目
                SYS_PRINT_GYOTB(i, 2) = ""                               '施設
                SYS_PRINT_GYOTB(i, 3) = ""                               '金額
                SYS_PRINT_GYOTB(i, 4) = ""                               '消費
                SYS_PRINT_GYOTB(i, 5) = ""                               '摘要

                i = i + 1
            End If

            ' Tells printing how many rows of SYS_PRINT_GYOTB are filled; in the example at the
            ' loop it is 8.
            SYS_PRINT_GYOSU = i

            pnlSYUKEI.Visible = False

        Catch ex As Exception
            ERROR_MESSAGE("", "GAMEN_HYOUJI", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Adds a section header at list and print index m and returns True only when it added a row;
    ''' the caller passes m equal to the current item count, so Items(m) is the new row. strKUBUN
    ''' carries D0015, strKUBUN2 carries D0020, and SYS_NIPPOU_KUBUN is set for the section.
    ''' </summary>
    Public Function GAMEN_TITLE_HYOUJI(m As Int32, strKUBUN As Int32, strKUBUN2 As Int32, strKUBUNNAME As String) As Boolean
        Try
            ' Values not listed below add nothing and return False.
            Select Case strKUBUN
                Case 1
                    ' The cash in/out header appears once per rebuild however many D0015 = 1
                    ' groups follow, while SYS_NIPPOU_KUBUN still changes on each call.
                    If intGENKIN_TITLE = 0 Then
                        intGENKIN_TITLE = 1
                        lvwNIPOU.Items.Add(New ListViewItem(New String() {
                           New String(CType("", Char())),
                           New String(CType("区分", Char())),
                           New String(CType("項　　目", Char())),
                           New String(CType("金　　額", Char())),
                           New String(CType("消費税", Char())),
                           New String(CType("摘　　要", Char()))}))

                        '印刷要データ作成（明細行)
                        SYS_PRINT_SEIGYO(m) = "H"                               '制御コード（H:ヘッダー  SL:線）
                        ' In print, column 0 holds 現金入出金, while the list leaves column 0 blank and
                        ' shows 区分 in column 1, since list columns sit one to the right of print
                        ' columns.
                        SYS_PRINT_GYOTB(m, 0) = "現金入出金"                    '区分
                        SYS_PRINT_GYOTB(m, 1) = "項　　目"
                        SYS_PRINT_GYOTB(m, 2) = ""                               '施設
                        SYS_PRINT_GYOTB(m, 3) = "金　　額"                      '金額
                        SYS_PRINT_GYOTB(m, 4) = "消費税"                        '消費
                        SYS_PRINT_GYOTB(m, 5) = "摘　　要"                      '摘要
                        Dim xTI As Int32
                        lvwNIPOU.Items(m).UseItemStyleForSubItems = False
                        ' All six header cells are white on dark slate gray.
                        For xTI = 0 To 5
                            lvwNIPOU.Items(m).SubItems(xTI).ForeColor = Color.White
                            lvwNIPOU.Items(m).SubItems(xTI).BackColor = Color.DarkSlateGray
                        Next
                        GAMEN_TITLE_HYOUJI = True
                    End If
                    SYS_NIPPOU_KUBUN = strKUBUNNAME

                ' D0015 = 9 gets a header every time, without tax or memo captions, and fixes
                ' SYS_NIPPOU_KUBUN to 現金在高.
                Case 9
                    lvwNIPOU.Items.Add(New ListViewItem(New String() {
                           New String(CType("", Char())),
                           New String(CType("区分", Char())),
                           New String(CType("項　　目", Char())),
                           New String(CType("金　　額", Char())),
                           New String(CType("", Char())),
                           New String(CType("", Char()))}))

                    '印刷要データ作成（明細行)
                    SYS_PRINT_SEIGYO(m) = "H"                               '制御コード（H:ヘッダー  SL:線）
                    SYS_PRINT_GYOTB(m, 0) = "区分"                    '区分
                    SYS_PRINT_GYOTB(m, 1) = "項　　目"
                    SYS_PRINT_GYOTB(m, 2) = ""                               '施設
                    SYS_PRINT_GYOTB(m, 3) = "金　　額"                      '金額
                    SYS_PRINT_GYOTB(m, 4) = ""                        '消費
                    SYS_PRINT_GYOTB(m, 5) = ""                      '摘要
                    Dim xTI As Int32
                    lvwNIPOU.Items(m).UseItemStyleForSubItems = False
                    For xTI = 0 To 5
                        lvwNIPOU.Items(m).SubItems(xTI).ForeColor = Color.White
                        lvwNIPOU.Items(m).SubItems(xTI).BackColor = Color.DarkSlateGray
                    Next
                    GAMEN_TITLE_HYOUJI = True
                    SYS_NIPPOU_KUBUN = "現金在高"

                Case 10
                    ' For D0020 = 3 the last column is captioned 施設 and SYS_NIPPOU_KUBUN becomes
                    ' 売掛; other D0015 = 10 groups leave that caption empty and take the passed
                    ' name.
                    If strKUBUN2 = 3 Then
                        lvwNIPOU.Items.Add(New ListViewItem(New String() {
                               New String(CType("", Char())),
                               New String(CType("区分", Char())),
                               New String(CType("項　　目", Char())),
                               New String(CType("金　　額", Char())),
                               New String(CType("消費税", Char())),
                               New String(CType("施　　設", Char()))}))

                        '印刷要データ作成（明細行)
                        SYS_PRINT_SEIGYO(m) = "H"                               '制御コード（H:ヘッダー  SL:線）
                        SYS_PRINT_GYOTB(m, 0) = "区分"                          '区分
                        SYS_PRINT_GYOTB(m, 1) = "項　　目"
                        SYS_PRINT_GYOTB(m, 2) = ""                               '施設
                        SYS_PRINT_GYOTB(m, 3) = "金　　額"                      '金額
                        SYS_PRINT_GYOTB(m, 4) = "消費税"                        '消費
                        SYS_PRINT_GYOTB(m, 5) = "施　　設"                      '摘要
                        Dim xTI As Int32
                        lvwNIPOU.Items(m).UseItemStyleForSubItems = False
                        For xTI = 0 To 5
                            lvwNIPOU.Items(m).SubItems(xTI).ForeColor = Color.White
                            lvwNIPOU.Items(m).SubItems(xTI).BackColor = Color.DarkSlateGray
                        Next
                        GAMEN_TITLE_HYOUJI = True
                        SYS_NIPPOU_KUBUN = "売掛"
                    Else


                        lvwNIPOU.Items.Add(New ListViewItem(New String() {
                           New String(CType("", Char())),
                           New String(CType("区分", Char())),
                           New String(CType("項　　目", Char())),
                           New String(CType("金　　額", Char())),
                           New String(CType("消費税", Char())),
                           New String(CType("", Char()))}))

                        '印刷要データ作成（明細行)
                        SYS_PRINT_SEIGYO(m) = "H"                               '制御コード（H:ヘッダー  SL:線）
                        SYS_PRINT_GYOTB(m, 0) = "区分"                          '区分
                        SYS_PRINT_GYOTB(m, 1) = "項　　目"
                        SYS_PRINT_GYOTB(m, 2) = ""                               '施設
                        SYS_PRINT_GYOTB(m, 3) = "金　　額"                      '金額
                        SYS_PRINT_GYOTB(m, 4) = "消費税"                        '消費
                        SYS_PRINT_GYOTB(m, 5) = ""                      '摘要
                        Dim xTI As Int32
                        lvwNIPOU.Items(m).UseItemStyleForSubItems = False
                        For xTI = 0 To 5
                            lvwNIPOU.Items(m).SubItems(xTI).ForeColor = Color.White
                            lvwNIPOU.Items(m).SubItems(xTI).BackColor = Color.DarkSlateGray
                        Next
                        GAMEN_TITLE_HYOUJI = True
                        SYS_NIPPOU_KUBUN = strKUBUNNAME
                    End If


                Case 510, 520, 530, 540, 550, 551
                    ' All purchase codes share one header per rebuild, like the cash header, while
                    ' the section name still changes on each call.
                    If intSHIIRE_TITLE = 0 Then
                        intSHIIRE_TITLE = 1
                        lvwNIPOU.Items.Add(New ListViewItem(New String() {
                           New String(CType("", Char())),
                           New String(CType("区分", Char())),
                           New String(CType("仕入部門", Char())),
                           New String(CType("仕入金額", Char())),
                           New String(CType("消費税", Char())),
                           New String(CType("仕入先", Char()))}))
                        '印刷要データ作成（明細行)
                        SYS_PRINT_SEIGYO(m) = "H"                               '制御コード（H:ヘッダー  SL:線）
                        SYS_PRINT_GYOTB(m, 0) = "区分"                          '区分
                        SYS_PRINT_GYOTB(m, 1) = "仕入部門"
                        SYS_PRINT_GYOTB(m, 2) = ""                               '施設
                        SYS_PRINT_GYOTB(m, 3) = "仕入金額"                      '金額
                        SYS_PRINT_GYOTB(m, 4) = "消費税"                        '消費
                        SYS_PRINT_GYOTB(m, 5) = "仕入先"

                        lvwNIPOU.Items(m).UseItemStyleForSubItems = False
                        For xTI = 0 To 5
                            lvwNIPOU.Items(m).SubItems(xTI).ForeColor = Color.White
                            lvwNIPOU.Items(m).SubItems(xTI).BackColor = Color.DarkSlateGray
                        Next
                        GAMEN_TITLE_HYOUJI = True
                    End If
                    SYS_NIPPOU_KUBUN = strKUBUNNAME

            End Select
        Catch ex As Exception
            ' On error the result stays False unless True had already been set.
            ERROR_MESSAGE("", "", ex.Message)
        End Try


    End Function

    Private Sub btnPRINT_Click(sender As Object, e As EventArgs) Handles btnPRINT.Click
        '印刷ボタンクリック時の処理
        Try
            TraceOut("日次報告書印刷ボタンクリック", 0)
            lblERRMSG.Text = ""
            btnFOCUS.Focus()
            ' Nothing is printed when the last rebuild found no rows.
            If D_NIPO_COUNT = 0 Then
                lblERRMSG.Text = "印刷するデータがありません"
                Exit Sub
            End If
            ' Paper, orientation and title settings go through shared variables, and the print
            ' form named in SYS_BLACKBACK_FORM is opened through frm01BACKFORM, together with the
            ' rows GAMEN_HYOUJI left in SYS_PRINT_GYOTB.
            SYS_BLACKBACK_FORM = "frm59帳票印刷"
            ' The title follows the mode: monthly report when radTSUKIKEI is checked, daily report
            ' otherwise.
            If radTSUKIKEI.Checked = True Then
                SYS_PRINT_TITLE = "月次報告書"
            Else
                SYS_PRINT_TITLE = "日次報告書"
            End If
            SYS_PRINT_PAPER_SIZE = "A4"
            SYS_PRINT_PAPER_MUKI = "縦"
            SYS_PRINT_TITLE_ICHI = 340
            Dim frm As New frm01BACKFORM
            frm.ShowDialog()

        Catch ex As Exception
            ERROR_MESSAGE("", "btnPRINT_Click", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Commits report data through D_NIPO_INSALL after a yes/no confirmation, for the shown day in
    ''' daily mode or for each day of the selected month in monthly mode.
    ''' </summary>
    Private Sub btnKAKUTEI_Click(sender As Object, e As EventArgs) Handles btnKAKUTEI.Click
        '作成ボタンクリック時の処理
        Try
            TraceOut("確定ボタンクリック", 0)
            btnFOCUS.Focus()
            lblERRMSG.Text = ""
            If radNIKKEI.Checked = True Then
                '日計モード時
                If D_NIPO_COUNT = 0 Then
                    lblERRMSG.Text = "作成するデータがありません"
                    Exit Sub
                End If
                frm92KAKUNIN_DEFAULT = "YES"
                frm92KAKUNIN_TITLE = "確認"
                frm92KAKUNIN_MSG1 = txtDATE.Text & "のデータを確定しますか？"
                frm92KAKUNIN_MSG2 = ""
                frm92KAKUNIN_MSG3 = ""
                SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                Dim frm As New frm01BACKFORM
                frm.ShowDialog()
                ' SYS_FORM_NAME is set back to this form after the dialog.
                SYS_FORM_NAME = Me.Name
                If frm92KAKUNIN_STS = "YES" Then
                    ' D_NIPO_INSALL receives the date as yyyy/MM/dd, as in txtDATE; on False the
                    ' result dialog is skipped.
                    If D_NIPO_INSALL(txtDATE.Text) = False Then
                        'エラーメッセージの表示
                        lblERRMSG.Text = "日次報告データの作成に失敗しました。"
                        Exit Sub
                    End If
                    frm91KAKUNIN_TITLE = "結果"
                    frm91KAKUNIN_MSG1 = txtDATE.Text & "のデータを確定しました。"
                    frm91KAKUNIN_MSG2 = ""
                    frm91KAKUNIN_MSG3 = ""
                    ' The result message is shown through frm03BACKFRM2, with the form named in
                    ' SYS_BLACK1100_FORM.
                    SYS_BLACK1100_FORM = "frm91KAKUNIN"
                    Dim frm2 As New frm03BACKFRM2
                    frm2.ShowDialog()

                End If
            Else
                '月計モード時
                frm92KAKUNIN_DEFAULT = "YES"
                frm92KAKUNIN_TITLE = "確認"
                frm92KAKUNIN_MSG1 = cmbNENGETSU.Text & "のデータを一括確定しますか？"
                frm92KAKUNIN_MSG2 = ""
                frm92KAKUNIN_MSG3 = ""
                SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                Dim frm As New frm01BACKFORM
                frm.ShowDialog()
                SYS_FORM_NAME = Me.Name
                If frm92KAKUNIN_STS = "YES" Then
                    ' The progress panel used by GAMEN_HYOUJI shows 確定中 during the loop and is set
                    ' back to 集計中 afterwards.
                    lblSYUKEI.Text = "確　定　中"
                    pnlSYUKEI.Visible = True
                    Application.DoEvents()
                    Dim i As Int32
                    ' Day numbers 1 to 31 are tried and IsDate drops those that don't form a date
                    ' for the month, e.g. 30 and 31 for February.
                    For i = 1 To 31
                        If IsDate(cmbNENGETSU.Text & i & "日") = True Then
                            ' Each day is rebuilt alone with NIPPOU_DATA_SAKUSEI before it is
                            ' committed.
                            Dim strDATE As String = CDate(cmbNENGETSU.Text & i & "日").ToString("yyyyMMdd")
                            '--- 日報データの作成 ---'   
                            If NIPPOU_DATA_SAKUSEI(strDATE, strDATE) = True Then
                                '1件以上ある場合のみ処理を行う
                                If D_NIPO_COUNT > 9 Then
                                    '決算データの確定
                                    TraceOut("日次報告確定（" & strDATE & "）", 0)
                                    ' Only days whose D_NIPO_COUNT exceeds 9 are committed, with
                                    ' the date in the same yyyy/MM/dd form as daily mode; the
                                    ' first failed commit ends the month loop with an error
                                    ' message.
                                    If D_NIPO_INSALL(CDate(cmbNENGETSU.Text & i & "日").ToString("yyyy/MM/dd")) = False Then
                                        'エラーメッセージの表示
                                        lblERRMSG.Text = "日次報告データの作成に失敗しました。"
                                        Exit Sub
                                    End If
                                End If

                            End If

                        End If
                    Next
                    pnlSYUKEI.Visible = False
                    lblSYUKEI.Text = "集　計　中"

                    frm91KAKUNIN_TITLE = "結果"
                    frm91KAKUNIN_MSG1 = cmbNENGETSU.Text & "のデータを確定しました。"
                    frm91KAKUNIN_MSG2 = ""
                    frm91KAKUNIN_MSG3 = ""
                    SYS_BLACK1100_FORM = "frm91KAKUNIN"
                    Dim frm2 As New frm03BACKFRM2
                    frm2.ShowDialog()
                End If
            End If

        Catch ex As Exception
            ERROR_MESSAGE("", "btnSAKUSEI_Click", ex.Message)
        End Try

    End Sub
    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCLOSE.Click
        ' Closing passes through ME_FormClosing, which restores the previous form name.
        TraceOut("■■■■■　日次報告データ作成　終了　■■■■■", 0)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the memo dialog for a detail row and stores the change.
    ''' </summary>
    Private Sub lvwNIPOU_Click(sender As Object, e As EventArgs) Handles lvwNIPOU.Click
        '一覧クリック時の処理
        Try
            lblERRMSG.Text = ""
            btnFOCUS.Focus()
            If lvwNIPOU.SelectedItems.Count = 0 Then Exit Sub
            ' NIPO_SEL_GYO, NIPO_SEL_KUBUN and NIPO_SEL_NO carry the selection to the memo form.
            NIPO_SEL_GYO = lvwNIPOU.SelectedItems(0).Index
            NIPO_SEL_KUBUN = lvwNIPOU.SelectedItems(0).Text
            ' Column 0 is blank on headers, subtotals and spacers, so only detail rows, whose
            ' column 0 is their D_NIPO_TB index, get past here.
            If NIPO_SEL_KUBUN = "" Then
                lblERRMSG.Text = "このデータには摘要を入力できません"
                Exit Sub
            End If
            NIPO_SEL_NO = CInt(NIPO_SEL_KUBUN)
            ' D0140 = "0" marks an entry whose memo can't be edited.
            If D_NIPO_TB(NIPO_SEL_NO).D0140 = "0" Then
                lblERRMSG.Text = "このデータには摘要を入力できません"
                Exit Sub
            End If
            lvwNIPOU.Items(NIPO_SEL_GYO).UseItemStyleForSubItems = False
            ' Columns 0–2 stay yellow while the dialog is open.
            lvwNIPOU.Items(NIPO_SEL_GYO).SubItems(0).BackColor = Color.Yellow
            lvwNIPOU.Items(NIPO_SEL_GYO).SubItems(1).BackColor = Color.Yellow
            lvwNIPOU.Items(NIPO_SEL_GYO).SubItems(2).BackColor = Color.Yellow

            SYS_BLACKBACK_FORM = "frm46日報_摘要"
            Dim frm As New frm01BACKFORM
            frm.ShowDialog()


            ' List column 5 still shows the memo from before the dialog, so a difference from
            ' D0150 means the dialog changed it.
            If lvwNIPOU.Items(NIPO_SEL_GYO).SubItems(5).Text <> D_NIPO_TB(NIPO_SEL_NO).D0150 Then
                '摘要に変更があった場合
                If D_NIPO_TB(NIPO_SEL_NO).D0150 = "" Then
                    '摘要を消去
                    TraceOut("摘要を消去", 0)
                    ' An emptied memo is deleted; entries with D0140 2 or 3 are marked again as
                    ' needing a memo.
                    D_NIPO = D_NIPO_TB(NIPO_SEL_NO)
                    Call D_TEKI_DEL()
                    '背景色
                    If D_NIPO_TB(NIPO_SEL_NO).D0140 = "2" Or D_NIPO_TB(NIPO_SEL_NO).D0140 = "3" Then
                        lvwNIPOU.Items(NIPO_SEL_GYO).SubItems(5).ForeColor = Color.White
                        lvwNIPOU.Items(NIPO_SEL_GYO).SubItems(5).BackColor = Color.Red
                        lvwNIPOU.Items(NIPO_SEL_GYO).SubItems(6).Text = "摘要を入力してください"
                    End If
                Else
                    '摘要を追加または変更
                    TraceOut("摘要を追加又は変更 > " & D_NIPO_TB(NIPO_SEL_NO).D0150, 0)
                    D_NIPO = D_NIPO_TB(NIPO_SEL_NO)

                    ' The key fields D0010–D0060 and the new memo are copied into D_TEKI for the
                    ' insert or update.
                    D_TEKI.D0010 = D_NIPO.D0010
                    D_TEKI.D0020 = D_NIPO.D0020
                    D_TEKI.D0030 = D_NIPO.D0030
                    D_TEKI.D0040 = D_NIPO.D0040
                    D_TEKI.D0050 = D_NIPO.D0050
                    D_TEKI.D0060 = D_NIPO.D0060
                    D_TEKI.D0070 = D_NIPO.D0150

                    ' A previously blank memo cell means there is no memo row yet, so it is
                    ' inserted; otherwise it is updated.
                    If lvwNIPOU.Items(NIPO_SEL_GYO).SubItems(5).Text = "" Then
                        Call D_TEKI_INS()
                    Else
                        Call D_TEKI_UPD()
                    End If

                    lvwNIPOU.Items(NIPO_SEL_GYO).SubItems(5).ForeColor = Color.Black
                    lvwNIPOU.Items(NIPO_SEL_GYO).SubItems(5).BackColor = Color.White
                    lvwNIPOU.Items(NIPO_SEL_GYO).SubItems(6).Text = ""
                End If

                ' The whole list is rebuilt so sums and colors reflect the new memo.
                GAMEN_HYOUJI()

            End If

            ' Clears the highlight at the same row index, which after a rebuild is whichever row
            ' now sits there.
            lvwNIPOU.Items(NIPO_SEL_GYO).SubItems(0).BackColor = Color.White
            lvwNIPOU.Items(NIPO_SEL_GYO).SubItems(1).BackColor = Color.White
            lvwNIPOU.Items(NIPO_SEL_GYO).SubItems(2).BackColor = Color.White
            lvwNIPOU.Items(NIPO_SEL_GYO).SubItems(3).BackColor = Color.White
            lvwNIPOU.Items(NIPO_SEL_GYO).SubItems(4).BackColor = Color.White



        Catch ex As Exception
            ERROR_MESSAGE("", "lvwSNDDAT_Click", ex.Message)
        End Try

    End Sub

    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        HELP_GAMEN(lblTITLE.Text, "H04_01.pdf")
    End Sub

    Private Sub lvwNIPOU_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvwNIPOU.SelectedIndexChanged

    End Sub
End Class
