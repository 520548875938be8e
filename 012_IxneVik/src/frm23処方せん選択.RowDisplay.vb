' Fills a fixed grid of ten screen rows with records from D_SYOHO_TB, one page of ten at a time,
' and colours each row by the record's state. HAIRETSU_SETTEI must run first: it collects the
' designer controls into parallel arrays indexed by screen row and wires their click handlers, and
' every other routine here indexes those arrays. timSTART_Tick resets paging to page one and calls
' SYOHO_GAMEN_EDIT. That routine maps page and row to a record index, formats each field and
' passes colouring to GYO_COLOR, which paints through GYO_COLOR_SET. The state shared by these
' routines is intPAGE, intPAGE_MAX, D_SYOHO_CNT and D_SYOHO_TB; HAIRETSU_CLEAR and
' HAIRETSU_COLOR_RESET blank text or backgrounds without changing that state.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frm23処方せん選択
    Inherits System.Windows.Forms.Form

#Region "自動印刷タイマー"
    ''' <summary>
    ''' Switches the timer off first, so it runs once each time the timer is enabled. It restarts
    ''' paging at page one, sets the up/down button colours and enabled state, then draws the page.
    ''' SYOHO_GAMEN_EDIT sets Enabled again from intPAGE but never the colours, so the buttons keep
    ''' the colours chosen here.
    ''' </summary>
    Private Sub timSTART_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timSTART.Tick
        Try
            timSTART.Enabled = False

            intPAGE = 1
            ' Ten records per page, rounded up: 23 records gives Ceiling(2.3) = 3 pages and 20
            ' gives 2, while 0 records gives 0 pages, so the intPAGE = 1 branch below is taken.
            intPAGE_MAX = CInt(Math.Ceiling(D_SYOHO_CNT / 10))
            lblPAGE.Text = CStr(intPAGE) & " / " & CStr(intPAGE_MAX)

            '表示ページにより「↑」「↓」ボタンのON/OFF
            '---ページ数：１
            If intPAGE_MAX = 1 Then
                btnDOWN.ForeColor = Color.DimGray
                btnDOWN.BackColor = Color.Silver
                btnDOWN.Enabled = False
                btnUP.ForeColor = Color.DimGray
                btnUP.BackColor = Color.Silver
                btnUP.Enabled = False
                '---編集ページ
            ElseIf intPAGE = 1 Then
                btnDOWN.ForeColor = Color.Black
                btnDOWN.BackColor = Color.LightBlue
                btnDOWN.Enabled = True
                btnUP.ForeColor = Color.DimGray
                btnUP.BackColor = Color.Silver
                btnUP.Enabled = False
                '---編集ページ
            ElseIf intPAGE = intPAGE_MAX Then
                btnDOWN.ForeColor = Color.Black
                btnDOWN.BackColor = Color.LightBlue
                btnDOWN.Enabled = True
                btnUP.ForeColor = Color.DimGray
                btnUP.BackColor = Color.Silver
                btnUP.Enabled = False
                '---編集ページ
            Else
                btnDOWN.ForeColor = Color.Black
                btnDOWN.BackColor = Color.LightBlue
                btnDOWN.Enabled = True
                btnUP.ForeColor = Color.Black
                btnUP.BackColor = Color.LightBlue
                btnUP.Enabled = True
            End If

            '投薬明細表示
            SYOHO_GAMEN_EDIT()

        Catch ex As Exception
            ' Errors thrown inside SYOHO_GAMEN_EDIT also end up here, because that routine has no
            ' handler of its own. The timer stays off afterwards.
            Call ERROR_MESSAGE(System.Reflection.MethodBase.GetCurrentMethod.Name, "", ex.Message)
        End Try
    End Sub
#End Region

#Region "配列"
    ''' <summary>
    ''' Must run before any other routine in this file, since the row arrays are filled only here.
    ''' </summary>
    Private Sub HAIRETSU_SETTEI()
        Try

            '処方日付
            ReDim lblCYODT(10)
            ' ReDim with an upper bound of 10 gives eleven slots, 0 to 10. Only 0 to 9 are filled,
            ' and every loop in this file stops at 9, so slot 10 stays Nothing.
            lblCYODT(0) = lblCYODT1
            lblCYODT(1) = lblCYODT2
            lblCYODT(2) = lblCYODT3
            lblCYODT(3) = lblCYODT4
            lblCYODT(4) = lblCYODT5
            lblCYODT(5) = lblCYODT6
            lblCYODT(6) = lblCYODT7
            lblCYODT(7) = lblCYODT8
            lblCYODT(8) = lblCYODT9
            lblCYODT(9) = lblCYODT10

            '受付番号
            ReDim lblUKENO(10)
            lblUKENO(0) = lblUKENO1
            lblUKENO(1) = lblUKENO2
            lblUKENO(2) = lblUKENO3
            lblUKENO(3) = lblUKENO4
            lblUKENO(4) = lblUKENO5
            lblUKENO(5) = lblUKENO6
            lblUKENO(6) = lblUKENO7
            lblUKENO(7) = lblUKENO8
            lblUKENO(8) = lblUKENO9
            lblUKENO(9) = lblUKENO10

            '患者ID
            ReDim lblKANID(10)
            lblKANID(0) = lblKANID1
            lblKANID(1) = lblKANID2
            lblKANID(2) = lblKANID3
            lblKANID(3) = lblKANID4
            lblKANID(4) = lblKANID5
            lblKANID(5) = lblKANID6
            lblKANID(6) = lblKANID7
            lblKANID(7) = lblKANID8
            lblKANID(8) = lblKANID9
            lblKANID(9) = lblKANID10

            '患者氏名
            ReDim lblNAMBK(10)
            lblNAMBK(0) = lblNAMBK1
            lblNAMBK(1) = lblNAMBK2
            lblNAMBK(2) = lblNAMBK3
            lblNAMBK(3) = lblNAMBK4
            lblNAMBK(4) = lblNAMBK5
            lblNAMBK(5) = lblNAMBK6
            lblNAMBK(6) = lblNAMBK7
            lblNAMBK(7) = lblNAMBK8
            lblNAMBK(8) = lblNAMBK9
            lblNAMBK(9) = lblNAMBK10

            '患者氏名(簡易)
            ReDim lblNAMKA(10)
            lblNAMKA(0) = lblNAMKA1
            lblNAMKA(1) = lblNAMKA2
            lblNAMKA(2) = lblNAMKA3
            lblNAMKA(3) = lblNAMKA4
            lblNAMKA(4) = lblNAMKA5
            lblNAMKA(5) = lblNAMKA6
            lblNAMKA(6) = lblNAMKA7
            lblNAMKA(7) = lblNAMKA8
            lblNAMKA(8) = lblNAMKA9
            lblNAMKA(9) = lblNAMKA10

            '患者ｶﾅ
            ReDim lblKANNA(10)
            lblKANNA(0) = lblKANNA1
            lblKANNA(1) = lblKANNA2
            lblKANNA(2) = lblKANNA3
            lblKANNA(3) = lblKANNA4
            lblKANNA(4) = lblKANNA5
            lblKANNA(5) = lblKANNA6
            lblKANNA(6) = lblKANNA7
            lblKANNA(7) = lblKANNA8
            lblKANNA(8) = lblKANNA9
            lblKANNA(9) = lblKANNA10

            '保険
            ReDim lblHOKEN(10)
            lblHOKEN(0) = lblHOKEN1
            lblHOKEN(1) = lblHOKEN2
            lblHOKEN(2) = lblHOKEN3
            lblHOKEN(3) = lblHOKEN4
            lblHOKEN(4) = lblHOKEN5
            lblHOKEN(5) = lblHOKEN6
            lblHOKEN(6) = lblHOKEN7
            lblHOKEN(7) = lblHOKEN8
            lblHOKEN(8) = lblHOKEN9
            lblHOKEN(9) = lblHOKEN10

            '性別
            ReDim lblSEXKB(10)
            lblSEXKB(0) = lblSEXKB1
            lblSEXKB(1) = lblSEXKB2
            lblSEXKB(2) = lblSEXKB3
            lblSEXKB(3) = lblSEXKB4
            lblSEXKB(4) = lblSEXKB5
            lblSEXKB(5) = lblSEXKB6
            lblSEXKB(6) = lblSEXKB7
            lblSEXKB(7) = lblSEXKB8
            lblSEXKB(8) = lblSEXKB9
            lblSEXKB(9) = lblSEXKB10

            '生年月日
            ReDim lblBADAY(10)
            lblBADAY(0) = lblBADAY1
            lblBADAY(1) = lblBADAY2
            lblBADAY(2) = lblBADAY3
            lblBADAY(3) = lblBADAY4
            lblBADAY(4) = lblBADAY5
            lblBADAY(5) = lblBADAY6
            lblBADAY(6) = lblBADAY7
            lblBADAY(7) = lblBADAY8
            lblBADAY(8) = lblBADAY9
            lblBADAY(9) = lblBADAY10

            '自己負担額
            ReDim lblMISYU(10)
            lblMISYU(0) = lblMISYU1
            lblMISYU(1) = lblMISYU2
            lblMISYU(2) = lblMISYU3
            lblMISYU(3) = lblMISYU4
            lblMISYU(4) = lblMISYU5
            lblMISYU(5) = lblMISYU6
            lblMISYU(6) = lblMISYU7
            lblMISYU(7) = lblMISYU8
            lblMISYU(8) = lblMISYU9
            lblMISYU(9) = lblMISYU10

            '計上
            ReDim lblKEIJO(10)
            lblKEIJO(0) = lblKEIJO1
            lblKEIJO(1) = lblKEIJO2
            lblKEIJO(2) = lblKEIJO3
            lblKEIJO(3) = lblKEIJO4
            lblKEIJO(4) = lblKEIJO5
            lblKEIJO(5) = lblKEIJO6
            lblKEIJO(6) = lblKEIJO7
            lblKEIJO(7) = lblKEIJO8
            lblKEIJO(8) = lblKEIJO9
            lblKEIJO(9) = lblKEIJO10


            '備考
            ReDim lblBIKOU(10)
            lblBIKOU(0) = lblBIKOU1
            lblBIKOU(1) = lblBIKOU2
            lblBIKOU(2) = lblBIKOU3
            lblBIKOU(3) = lblBIKOU4
            lblBIKOU(4) = lblBIKOU5
            lblBIKOU(5) = lblBIKOU6
            lblBIKOU(6) = lblBIKOU7
            lblBIKOU(7) = lblBIKOU8
            lblBIKOU(8) = lblBIKOU9
            lblBIKOU(9) = lblBIKOU10

            ' These panels get their background from GYO_COLOR_SET but no click handler.
            ReDim pnlTECYO(10)
            pnlTECYO(0) = pnlTECYO1
            pnlTECYO(1) = pnlTECYO2
            pnlTECYO(2) = pnlTECYO3
            pnlTECYO(3) = pnlTECYO4
            pnlTECYO(4) = pnlTECYO5
            pnlTECYO(5) = pnlTECYO6
            pnlTECYO(6) = pnlTECYO7
            pnlTECYO(7) = pnlTECYO8
            pnlTECYO(8) = pnlTECYO9
            pnlTECYO(9) = pnlTECYO10

            ReDim picSANT(10)
            ' picSANT is filled from the picTECYO controls. Its image and visibility are switched
            ' by SYOHO_GAMEN_EDIT, and its clicks go to picTECYO_Click.
            picSANT(0) = picTECYO1
            picSANT(1) = picTECYO2
            picSANT(2) = picTECYO3
            picSANT(3) = picTECYO4
            picSANT(4) = picTECYO5
            picSANT(5) = picTECYO6
            picSANT(6) = picTECYO7
            picSANT(7) = picTECYO8
            picSANT(8) = picTECYO9
            picSANT(9) = picTECYO10

            ReDim pnlMEMO(10)
            pnlMEMO(0) = pnlMEMO1
            pnlMEMO(1) = pnlMEMO2
            pnlMEMO(2) = pnlMEMO3
            pnlMEMO(3) = pnlMEMO4
            pnlMEMO(4) = pnlMEMO5
            pnlMEMO(5) = pnlMEMO6
            pnlMEMO(6) = pnlMEMO7
            pnlMEMO(7) = pnlMEMO8
            pnlMEMO(8) = pnlMEMO9
            pnlMEMO(9) = pnlMEMO10

            ReDim picMEMO(10)
            picMEMO(0) = picMEMO1
            picMEMO(1) = picMEMO2
            picMEMO(2) = picMEMO3
            picMEMO(3) = picMEMO4
            picMEMO(4) = picMEMO5
            picMEMO(5) = picMEMO6
            picMEMO(6) = picMEMO7
            picMEMO(7) = picMEMO8
            picMEMO(8) = picMEMO9
            picMEMO(9) = picMEMO10

            ' lblSANT only shows the count text next to the icon and gets no click handler.
            ReDim lblSANT(10)
            lblSANT(0) = lblSANT1
            lblSANT(1) = lblSANT2
            lblSANT(2) = lblSANT3
            lblSANT(3) = lblSANT4
            lblSANT(4) = lblSANT5
            lblSANT(5) = lblSANT6
            lblSANT(6) = lblSANT7
            lblSANT(7) = lblSANT8
            lblSANT(8) = lblSANT9
            lblSANT(9) = lblSANT10

            ' The same handler is attached to all ten controls of a column, so the clicked row can
            ' be told only from the sender argument. Each AddHandler adds another subscription, so
            ' running this method twice would make every click run its handler twice.
            For intLOOP As Integer = 0 To 9
                'ラベルのクリックイベント設定
                AddHandler lblCYODT(intLOOP).Click, AddressOf lblCYODT_Click
                AddHandler lblUKENO(intLOOP).Click, AddressOf lblUKENO_Click
                AddHandler lblKANID(intLOOP).Click, AddressOf lblKANID_Click
                AddHandler lblNAMBK(intLOOP).Click, AddressOf lblNAMBK_Click
                AddHandler lblNAMKA(intLOOP).Click, AddressOf lblNAMKA_Click
                AddHandler lblKANNA(intLOOP).Click, AddressOf lblKANNA_Click
                AddHandler lblHOKEN(intLOOP).Click, AddressOf lblHOKEN_Click
                AddHandler lblSEXKB(intLOOP).Click, AddressOf lblSEXKB_Click
                AddHandler lblBADAY(intLOOP).Click, AddressOf lblBADAY_Click
                AddHandler lblMISYU(intLOOP).Click, AddressOf lblMISYU_Click
                AddHandler lblKEIJO(intLOOP).Click, AddressOf lblKEIJO_Click
                AddHandler lblBIKOU(intLOOP).Click, AddressOf lblBIKOU_Click
                AddHandler picSANT(intLOOP).Click, AddressOf picTECYO_Click
                AddHandler picMEMO(intLOOP).Click, AddressOf picMEMO_Click

            Next
        Catch ex As Exception
            ' Reports the form name and a fixed routine name rather than the reflected method
            ' name.
            Call ERROR_MESSAGE(Me.Name(), "HAIRETSU_SETTEI", ex.Message)
        End Try
    End Sub
#End Region

#Region "未収一覧表編集処理"
    ''' <summary>
    ''' Draws the page in intPAGE. Each of the ten screen rows gets either a formatted record or
    ''' blanks, so rows left over from a fuller page are always overwritten. It has no Try block, so
    ''' a conversion failure stops drawing and reaches the caller's handler, and rows not yet
    ''' reached keep their old contents.
    ''' </summary>
    Private Sub SYOHO_GAMEN_EDIT()

        '表示ページにより「↑」「↓」ボタンのON/OFF
        '---一ページ目---
        If intPAGE = 1 Then
            btnUP.Enabled = False
        Else
            btnUP.Enabled = True
        End If
        '---最終ページ
        If intPAGE = intPAGE_MAX Then
            btnDOWN.Enabled = False
        Else
            btnDOWN.Enabled = True
        End If

        '10件単位で処方表示
        For intGYO_CNT As Integer = 0 To 9
            ' Page and row map to a record index: page 3, row 4 gives (3 - 1) * 10 + 4 = 24, the
            ' 25th record. Indexes at or past D_SYOHO_CNT fall to the Else branch and are blanked.
            Dim intDT_CNT = (intPAGE - 1) * 10 + intGYO_CNT
            If intDT_CNT < D_SYOHO_CNT Then
                Dim strCYODT As String      '調剤日付
                Dim strUKENO As String      '受付番号
                Dim strBADAY As String      '生年月日
                Dim strSEXKB As String      '性別
                Dim strYYYY As String

                '調剤日付
                strCYODT = ""
                ' CHDAT is read by fixed position: characters 1 to 4 are the year, 5 to 6 the
                ' month and 7 to 8 the day. The year line is added only when it differs from the
                ' current year, so dates in the current year show only month and day.
                strYYYY = Mid(D_SYOHO_TB(intDT_CNT).CHDAT, 1, 4)
                If strYYYY <> Now.ToString("yyyy") Then
                    strCYODT = strCYODT & Mid(D_SYOHO_TB(intDT_CNT).CHDAT, 1, 4) & "年  " & vbCrLf
                End If
                ' Month and day are padded to two characters: "03" becomes CInt 3, then " 3", then
                ' " 3月", while "12" stays "12". CInt throws if these positions hold non-numeric
                ' text.
                strCYODT = strCYODT & VB.Right(Space(1) & CInt(Mid(D_SYOHO_TB(intDT_CNT).CHDAT, 5, 2)), 2) & "月"
                strCYODT = strCYODT & VB.Right(Space(1) & CInt(Mid(D_SYOHO_TB(intDT_CNT).CHDAT, 7, 2)), 2) & "日"

                '受付番号
                strUKENO = D_SYOHO_TB(intDT_CNT).UKENO

                '生年月日
                strBADAY = ""
                ' The birth date always shows its year and, unlike the dispensing date, does not
                ' pad month or day, so "03" becomes "3月".
                strBADAY = strBADAY & Mid(D_SYOHO_TB(intDT_CNT).BADAY, 1, 4) & "年" & vbCrLf
                strBADAY = strBADAY & CInt(Mid(D_SYOHO_TB(intDT_CNT).BADAY, 5, 2)) & "月"
                strBADAY = strBADAY & CInt(Mid(D_SYOHO_TB(intDT_CNT).BADAY, 7, 2)) & "日"

                '性別
                strSEXKB = ""
                ' Only "1" and "2" map to a sex; any other value, blank included, shows 不明.
                Select Case D_SYOHO_TB(intDT_CNT).SEXKB
                    Case "1"
                        strSEXKB = "男"
                    Case "2"
                        strSEXKB = "女"
                    Case Else
                        strSEXKB = "不明"
                End Select

                '表示セット
                lblCYODT(intGYO_CNT).Text = strCYODT                        '調剤日付
                lblUKENO(intGYO_CNT).Text = strUKENO                        '受付番号
                lblKANID(intGYO_CNT).Text = D_SYOHO_TB(intDT_CNT).KANJA     '患者ID
                ' The standard name label is always cleared here; only the simple name and kana
                ' are filled from the record.
                lblNAMBK(intGYO_CNT).Text = ""                              '患者氏名
                lblNAMKA(intGYO_CNT).Text = D_SYOHO_TB(intDT_CNT).KANKA     '患者氏名(簡易)
                lblKANNA(intGYO_CNT).Text = D_SYOHO_TB(intDT_CNT).KANNA     '患者ｶﾅ
                '保険
                Select Case D_SYOHO_TB(intDT_CNT).HIYOU_KUBUN
                    Case "1"
                        lblHOKEN(intGYO_CNT).Text = "医保"
                    Case "2"
                        lblHOKEN(intGYO_CNT).Text = "国保"
                    Case "3"
                        lblHOKEN(intGYO_CNT).Text = "労災"
                    Case "4"
                        lblHOKEN(intGYO_CNT).Text = "自賠"
                    Case "5"
                        lblHOKEN(intGYO_CNT).Text = "公害"
                    Case "6"
                        lblHOKEN(intGYO_CNT).Text = "自費"
                    Case "7"
                        lblHOKEN(intGYO_CNT).Text = "介護"
                    Case "A"
                        lblHOKEN(intGYO_CNT).Text = "後高"
                    Case Else
                        lblHOKEN(intGYO_CNT).Text = ""
                End Select

                lblSEXKB(intGYO_CNT).Text = strSEXKB                        '性別
                lblBADAY(intGYO_CNT).Text = strBADAY                        '生年月日
                ' The "#,#" format groups thousands, so 12345 shows as "12,345" under a
                ' comma-grouping culture. It renders zero as an empty string, so a zero burden
                ' leaves the cell blank.
                lblMISYU(intGYO_CNT).Text = D_SYOHO_TB(intDT_CNT).FUTAN.ToString("#,#")  '負担額
                lblKEIJO(intGYO_CNT).Text = ""               '計上
                lblBIKOU(intGYO_CNT).Text = ""               '備考
                ' The remark is chosen in order: receivable setting first, then burden equal to
                ' paid, then the lock flag, else blank.
                If D_SYOHO_TB(intDT_CNT).SSETU > 0 Then
                    '割引がセットされているか？
                    If D_SYOHO_TB(intDT_CNT).SSTKB = "" Then
                        '売掛情報なし→マスタ情報をコピーする
                        If M_SSET_GET(D_SYOHO_TB(intDT_CNT).SSETU) Then
                            ' When SSTKB is blank, the master entry looked up by SSETU supplies
                            ' name and kind. These are written back into the record itself, so
                            ' later redraws of this record skip the lookup. If the lookup fails,
                            ' SSTKB stays blank and the row shows 売掛済み.
                            D_SYOHO_TB(intDT_CNT).SSTNA = M_SSET.D0020   '割引名称
                            D_SYOHO_TB(intDT_CNT).SSTKB = M_SSET.D0120   '割引区分
                        End If
                    End If
                    ' Only kind "1" shows the individual-receivable mark; any other value, blank
                    ' included, shows 売掛済み.
                    If D_SYOHO_TB(intDT_CNT).SSTKB = "1" Then
                        lblBIKOU(intGYO_CNT).Text = "【個別売掛】"
                    Else
                        lblBIKOU(intGYO_CNT).Text = "売掛済み"
                    End If

                    ' The name line is appended even when SSTNA is blank, which leaves only a
                    ' trailing line break.
                    lblBIKOU(intGYO_CNT).Text &= vbCrLf & D_SYOHO_TB(intDT_CNT).SSTNA   '割引名称

                    ' In the receivable branch the lock mark is added under the name instead of
                    ' replacing the text.
                    If D_SYOHO_TB(intDT_CNT).LOCK = "1" Then
                        lblBIKOU(intGYO_CNT).Text &= vbCrLf & "◆会計中◆"
                    End If
                ElseIf D_SYOHO_TB(intDT_CNT).FUTAN = D_SYOHO_TB(intDT_CNT).PAID Then
                    ' Zero burden with zero paid shows 負担金無し; any other equal pair counts as paid.
                    If D_SYOHO_TB(intDT_CNT).FUTAN = 0 Then
                        lblBIKOU(intGYO_CNT).Text = "負担金無し"
                    Else
                        lblBIKOU(intGYO_CNT).Text = "入金済み"      '自己負担額有り完済の場合
                    End If

                ElseIf D_SYOHO_TB(intDT_CNT).LOCK = "1" Then
                    '会計処理中
                    lblBIKOU(intGYO_CNT).Text = "◆会計中◆"
                Else
                    ' Covers an outstanding balance on an unlocked record.
                    lblBIKOU(intGYO_CNT).Text = ""
                End If
                '==== 2014/03/11wrt 特別対応
                If M_SYSF_TB(252).PARA1 = CStr(1) Then
                    ' Icon visibility depends only on system setting entry 252 having PARA1 "1".
                    ' The image and count below are still set when the icon is hidden.
                    picSANT(intGYO_CNT).Visible = True
                Else
                    picSANT(intGYO_CNT).Visible = False
                End If
                '=======================================

                '特定調剤の有り無し
                If D_SYOHO_TB(intDT_CNT).TEHEN <> 0 Then
                    '特定調剤数を取得し、画像とラベルに設定する
                    picSANT(intGYO_CNT).Image = picSANT_ON.Image
                    ' Positive counts get an explicit plus sign, so 2 shows "+2". Negative counts
                    ' keep the minus sign from the implicit conversion, so -1 shows "-1".
                    If D_SYOHO_TB(intDT_CNT).TEHEN > 0 Then
                        lblSANT(intGYO_CNT).Text = "+" & D_SYOHO_TB(intDT_CNT).TEHEN
                    Else
                        lblSANT(intGYO_CNT).Text = D_SYOHO_TB(intDT_CNT).TEHEN
                    End If
                Else
                    ' A zero count shows the off image and no number.
                    picSANT(intGYO_CNT).Image = picSANT_OFF.Image
                    lblSANT(intGYO_CNT).Text = ""
                End If
                ' The memo panel is shown whenever MRIYU holds any text; the text itself is not
                ' displayed here.
                If D_SYOHO_TB(intDT_CNT).MRIYU = "" Then
                    pnlMEMO(intGYO_CNT).Visible = False
                Else
                    pnlMEMO(intGYO_CNT).Visible = True    '処方履歴単位にメモ有無をアイコンで表示。
                End If
                '========================================================
                '行の背景色設定
                GYO_COLOR(intGYO_CNT, intDT_CNT)
            Else
                ' Rows past the last record are emptied and given Gainsboro, unlike
                ' HAIRETSU_CLEAR, which uses white. Icon images are not reset, only hidden.
                lblCYODT(intGYO_CNT).Text = ""
                lblUKENO(intGYO_CNT).Text = ""
                lblKANID(intGYO_CNT).Text = ""
                lblNAMBK(intGYO_CNT).Text = ""
                lblNAMKA(intGYO_CNT).Text = ""
                lblKANNA(intGYO_CNT).Text = ""
                lblHOKEN(intGYO_CNT).Text = ""
                lblSEXKB(intGYO_CNT).Text = ""
                lblBADAY(intGYO_CNT).Text = ""
                lblMISYU(intGYO_CNT).Text = ""
                lblKEIJO(intGYO_CNT).Text = ""
                lblBIKOU(intGYO_CNT).Text = ""
                picSANT(intGYO_CNT).Visible = False
                pnlMEMO(intGYO_CNT).Visible = False
                lblSANT(intGYO_CNT).Text = ""
                'デフォルト色セット
                GYO_COLOR_SET(intGYO_CNT, Color.Gainsboro)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Takes the screen row i and the record index j, and picks one colour by a fixed priority:
    ''' selected, locked, receivable setting, zero burden, otherwise white.
    ''' </summary>
    Private Sub GYO_COLOR(ByVal i As Integer, ByVal j As Integer)

        ' Selection is tested first, so a selected row stays salmon even when it is also locked or
        ' has a receivable setting.
        If D_SYOHO_TB(j).SELKB = "1" Then
            '===== 2016/02/15wrt 処方表示色をサーモンピンクに。
            GYO_COLOR_SET(i, Color.Salmon)
            '==========================================
        ElseIf D_SYOHO_TB(j).LOCK = "1" Then
            '会計処理中
            GYO_COLOR_SET(i, Color.Gray)
        ElseIf D_SYOHO_TB(j).SSETU > 0 Then
            '売掛情報有り
            GYO_COLOR_SET(i, lblKAKE.BackColor)  '未収額表示色に合わせる
        ElseIf D_SYOHO_TB(j).FUTAN = 0 Then
            ' With zero burden, PAID of 0 gives light gray. Any nonzero PAID, positive or
            ' negative, takes the light yellow branch.
            If D_SYOHO_TB(j).PAID = 0 Then
                '負担金無しかつ入金金額0の場合グレー
                GYO_COLOR_SET(i, Color.LightGray)
            Else
                '==== 2013/06/21wrt
                '全額戻ってきた
                GYO_COLOR_SET(i, Color.LightYellow)
                '==========================================================

            End If
        Else
            ' Every row with a nonzero burden and no earlier match is white, whether fully paid or
            ' still owing.
            GYO_COLOR_SET(i, Color.White)
        End If
    End Sub

    ''' <summary>
    ''' Paints the same colour on the fourteen controls of one row. The picture boxes and lblSANT
    ''' are not painted directly; only their panels pnlTECYO and pnlMEMO are.
    ''' </summary>
    Private Sub GYO_COLOR_SET(ByVal i As Integer, ByVal SET_COLOR As Color)
        lblCYODT(i).BackColor = SET_COLOR    '調剤日付
        lblUKENO(i).BackColor = SET_COLOR    '受付番号
        lblKANID(i).BackColor = SET_COLOR    '患者ID
        lblNAMBK(i).BackColor = SET_COLOR    '患者氏名
        lblNAMKA(i).BackColor = SET_COLOR    '患者氏名(簡易)
        lblKANNA(i).BackColor = SET_COLOR    '患者ｶﾅ
        lblHOKEN(i).BackColor = SET_COLOR    '保険
        lblSEXKB(i).BackColor = SET_COLOR    '性別
        lblBADAY(i).BackColor = SET_COLOR    '生年月日
        lblMISYU(i).BackColor = SET_COLOR    '未収額
        lblKEIJO(i).BackColor = SET_COLOR    '計上額
        lblBIKOU(i).BackColor = SET_COLOR    '備考
        pnlTECYO(i).BackColor = SET_COLOR    '特定調剤
        pnlMEMO(i).BackColor = SET_COLOR    'メモ
    End Sub

    ''' <summary>
    ''' Empties the text and hides the icons on all ten rows, then paints them white. It leaves
    ''' intPAGE and the records untouched, and any failure, such as arrays not yet filled by
    ''' HAIRETSU_SETTEI, is reported rather than thrown.
    ''' </summary>
    Private Sub HAIRETSU_CLEAR()
        Try
            ''処方一覧表分ループ
            For intLOOP As Integer = 0 To 9
                'ラベルのデータクリア
                lblCYODT(intLOOP).Text = "" '処方日付
                lblUKENO(intLOOP).Text = "" 'ＯＮ連番
                lblKANID(intLOOP).Text = "" '患者ID
                lblNAMBK(intLOOP).Text = "" '漢字氏名　標準
                lblNAMKA(intLOOP).Text = "" '漢字氏名　簡易
                lblKANNA(intLOOP).Text = "" '患者ｶﾅ
                lblHOKEN(intLOOP).Text = "" '保険
                lblSEXKB(intLOOP).Text = "" '性別
                lblBADAY(intLOOP).Text = "" '生年月日
                lblMISYU(intLOOP).Text = "" '未収額
                lblKEIJO(intLOOP).Text = "" '計上
                lblBIKOU(intLOOP).Text = ""
                picSANT(intLOOP).Visible = False
                pnlMEMO(intLOOP).Visible = False
                lblSANT(intLOOP).Text = ""
                '背景色を白で設定
                GYO_COLOR_SET(intLOOP, Color.White)
            Next
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name(), "HAIRETSU_CLEAR", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Resets only the backgrounds to white. Text and icons stay, so row colouring can be cleared
    ''' without redrawing the page.
    ''' </summary>
    Private Sub HAIRETSU_COLOR_RESET()
        Try
            '背景色を白で設定
            For intLOOP As Integer = 0 To 9
                GYO_COLOR_SET(intLOOP, Color.White)
            Next
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name(), "HAIRETSU_COLOR_RESET", ex.Message)
        End Try
    End Sub
#End Region

End Class
