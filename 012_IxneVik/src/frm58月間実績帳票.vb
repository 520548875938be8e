' Prepares the monthly-results report form for whichever report is named in SYS_PRINT_MODE, then
' either waits for the user or prints and closes at once. The Load handler first lays out panels,
' radio buttons and combo boxes for that report. It then builds a query listing the year-months
' that have data in the report's source table. It runs that query through MSTDB and fills the
' start and end month combos from the shared SYS_EIGYO_YM array. Last, it runs report-specific
' start-up actions and scales button images and layout when SYS_BAI_RITSU is not 1.
Option Explicit On

Imports System
Imports System.Text.RegularExpressions

Imports Microsoft.VisualBasic
Imports AxOposCashChanger_CCO

Imports ADODB

Partial Public Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each report follows the same order: a common reset, a per-report layout that may build
    ''' strSQL, a shared layout pass for the account-list reports, the month-list fill, and
    ''' auto-output. Later passes deliberately override panel visibility set by earlier ones, so a
    ''' layout change for one report must be checked against all later Select blocks.
    ''' </summary>
    Private Sub frm58月間実績帳票_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            '画面初期設定（共通）
            SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
            ' The caller's form name is kept in SYS_FORM_NAME_SAV2 before SYS_FORM_NAME is pointed
            ' at this form, so the previous screen's name is not lost.
            SYS_FORM_NAME = Me.Name
            ' Writes a start marker to the trace log, named by the report title; the trailing 0 is
            ' passed through to TraceOut unchanged.
            TraceOut("■■" & SYS_PRINT_MODE & "<開始>■■", 0)

            '■画面初期表示（開く）時処理
            lblTITLE.Text = SYS_PRINT_MODE
            lblERRMSG.Text = ""
            ' Calls the lblBAI1 click handler directly with the Load arguments, so its work runs
            ' once before any per-report layout below.
            lblBAI1_Click(sender, e)

            Dim strSQL As String
            strSQL = ""

            ' Test-only checkboxes are shown only when system setting row 9 carries the literal
            ' "TEST"; any other value hides them.
            If M_SYSF_TB(9).PARA1 = "TEST" Then
                chkTEST.Visible = True
                chkTOPSIZE.Visible = True
            Else
                chkTEST.Visible = False
                chkTOPSIZE.Visible = False
            End If

            '画面初期化
            pnlKUBUN.Visible = False
            ' Every optional panel is hidden first, so each report case below only has to show the
            ' panels it uses.
            radHIDUKE.Visible = False
            pnlKIKAN.Visible = False
            pnlDATE.Visible = False
            pnlKURIKOSHI.Visible = False
            pnlSHISETSU.Visible = False

            ' pnlDATE2 and pnlKUBUN at top 43 form the default layout; the day-based reports hide
            ' pnlDATE2 and several cases move or hide pnlKUBUN.
            pnlDATE2.Visible = True

            pnlKUBUN.Visible = True
            pnlKUBUN.Top = 43
            ' intSTART stays 1 while the controls are being configured and is reset to 0 only
            ' after the month combos are filled, just before auto-output.
            intSTART = 1
            ' インクリメントの為先頭初期値１
            SYS_PRINT_PAPER_MUKI = "横"
            ' Default landscape page with 35 data rows and the row counter starting at 1; ＯＴＣ月別売上
            ' overrides the row count to 36.
            PRT_PRTDATA_GYOSU = 35
            PRT_PRTDATA_CNT = 1

            '帳票毎の抽出区分
            Select Case SYS_PRINT_MODE
                ' The single-day reports use pnlDATE alone, relabelled as business-day selection
                ' and defaulted to the current business date.
                Case "レジ日計表（A4版）"
                    '当日日付
                    radNENGETSU.Text = "営業日指定"
                    pnlDATE.Top = 90
                    pnlDATE.Left = 28
                    pnlDATE.Width = 560
                    ' SYS_EDATE is read as an 8-character yyyyMMdd string; characters 1-4, 5-6 and
                    ' 7-8 are joined with slashes so CDate can parse it, e.g. yyyyMMdd becomes
                    ' yyyy/MM/dd.
                    txtDATE1.Value = CDate(Mid(SYS_EDATE, 1, 4) & "/" & Mid(SYS_EDATE, 5, 2) & "/" & Mid(SYS_EDATE, 7, 2))
                    ' Hiding pnlDATE2 leaves only one date picker, so these reports take a single
                    ' day rather than a range.
                    pnlDATE2.Visible = False
                Case "店舗会計明細"
                    '当日日付
                    radNENGETSU.Text = "営業日指定"
                    pnlDATE.Top = 90
                    pnlDATE.Left = 28
                    pnlDATE.Width = 560
                    txtDATE1.Value = CDate(Mid(SYS_EDATE, 1, 4) & "/" & Mid(SYS_EDATE, 5, 2) & "/" & Mid(SYS_EDATE, 7, 2))
                    pnlDATE2.Visible = False
                Case "診療費売上一覧", "受付順患者一覧", "請求順患者一覧"
                    '当日日付
                    radNENGETSU.Text = "営業日指定"
                    pnlDATE.Top = 90
                    pnlDATE.Left = 28
                    pnlDATE.Width = 560
                    txtDATE1.Value = CDate(Mid(SYS_EDATE, 1, 4) & "/" & Mid(SYS_EDATE, 5, 2) & "/" & Mid(SYS_EDATE, 7, 2))
                    pnlDATE2.Visible = False
                Case "調剤売上一覧"
                    '当日日付
                    radNENGETSU.Text = "営業日指定"
                    pnlDATE.Top = 90
                    pnlDATE.Left = 28
                    pnlDATE.Width = 560
                    txtDATE1.Value = CDate(Mid(SYS_EDATE, 1, 4) & "/" & Mid(SYS_EDATE, 5, 2) & "/" & Mid(SYS_EDATE, 7, 2))
                    ' Unlike the other single-day reports, this one keeps pnlDATE2 visible and
                    ' adds the export button.
                    btnEXPORT.Visible = True
                Case "未収金一覧"
                    '作成年月
                    pnlDATE.Top = 90
                    pnlKIKAN.Top = 90
                    ' Each month query takes the first six characters (yyyyMM) of the date column,
                    ' groups to one row per month and sorts newest first. SQL Server uses
                    ' SUBSTRING; the other engine uses Mid with bracketed column names.
                    If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
                        strSQL += "SELECT SUBSTRING(D0010, 1, 6) As YM"       ' 業務日付
                        strSQL += "  FROM D_UREG"
                        strSQL += " Group By SUBSTRING(D0010, 1, 6)"
                        strSQL += " Order By SUBSTRING(D0010, 1, 6) DESC"
                    Else
                        strSQL += "SELECT Mid([D0010], 1, 6) As YM"       ' 業務日付
                        strSQL += "  FROM D_UREG"
                        strSQL += " Group By Mid([D0010], 1, 6)"
                        strSQL += " Order By Mid([D0010], 1, 6) DESC"
                    End If
                    btnEXPORT.Visible = True

                    '現在と、現在日付から１～６ヶ月前の月末を表示する
                    cmbYYMM_MATSU.Items.Clear()
                    ' The month-end choices are "現在" (index 0, the default) followed by the six
                    ' previous months counted back from the PC clock, each formatted as yyyy年MM月
                    ' plus 末.
                    cmbYYMM_MATSU.Items.Add("現在")
                    ' DateAdd moves by whole months from Now, so the list shifts whenever the
                    ' clock crosses into a new month.
                    cmbYYMM_MATSU.Items.Add(DateAdd(DateInterval.Month, -1, Now()).ToString("yyyy年MM月") & "末")
                    cmbYYMM_MATSU.Items.Add(DateAdd(DateInterval.Month, -2, Now()).ToString("yyyy年MM月") & "末")
                    cmbYYMM_MATSU.Items.Add(DateAdd(DateInterval.Month, -3, Now()).ToString("yyyy年MM月") & "末")
                    cmbYYMM_MATSU.Items.Add(DateAdd(DateInterval.Month, -4, Now()).ToString("yyyy年MM月") & "末")
                    cmbYYMM_MATSU.Items.Add(DateAdd(DateInterval.Month, -5, Now()).ToString("yyyy年MM月") & "末")
                    cmbYYMM_MATSU.Items.Add(DateAdd(DateInterval.Month, -6, Now()).ToString("yyyy年MM月") & "末")
                    cmbYYMM_MATSU.SelectedIndex = 0

                Case "売掛金一覧"
                    pnlKUBUN.Visible = True
                    pnlSHISETSU.Top = 33
                    pnlKUBUN.Top = 80
                    pnlDATE.Top = 127
                    pnlKIKAN.Top = 127

                    pnlSHISETSU.Visible = True
                    cmbSHISETSU.Items.Clear()
                    cmbSHISETSU.Items.Add("全て")
                    ' The facility combo always starts with "全て" at index 0, so a facility at
                    ' M_SSET_TB row i appears at combo index i+1. If M_SSET_GETALL fails, only
                    ' "全て" is offered.
                    If M_SSET_GETALL("", "") = True Then
                        For i As Integer = 0 To M_SSET_CNT - 1
                            cmbSHISETSU.Items.Add(CStr(M_SSET_TB(i).D0010) & " " & M_SSET_TB(i).D0020)
                        Next
                    End If
                    ' Selecting index 0 defaults the report to all facilities.
                    cmbSHISETSU.SelectedIndex = 0
                    If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
                        strSQL += "SELECT SUBSTRING(D0010, 1, 6) As YM"       ' 業務日付
                        strSQL += "  FROM D_UREG"
                        strSQL += " Group By SUBSTRING(D0010, 1, 6)"
                        strSQL += " Order By SUBSTRING(D0010, 1, 6) DESC"
                    Else
                        strSQL += "SELECT Mid([D0010], 1, 6) As YM"       ' 業務日付
                        strSQL += "  FROM D_UREG"
                        strSQL += " Group By Mid([D0010], 1, 6)"
                        strSQL += " Order By Mid([D0010], 1, 6) DESC"
                    End If
                    btnEXPORT.Visible = True
                Case "患者売上一覧"
                    pnlKUBUN.Visible = True
                    pnlSHISETSU.Top = 33
                    pnlKUBUN.Top = 33
                    pnlDATE.Top = 80
                    pnlKIKAN.Top = 80

                    ' 患者売上一覧 reuses the stacked layout but hides the facility panel, so pnlKUBUN
                    ' moves up to 33.
                    pnlSHISETSU.Visible = False
                    If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
                        strSQL += "SELECT SUBSTRING(D0010, 1, 6) As YM"       ' 業務日付
                        strSQL += "  FROM D_UREG"
                        strSQL += " Group By SUBSTRING(D0010, 1, 6)"
                        strSQL += " Order By SUBSTRING(D0010, 1, 6) DESC"
                    Else
                        strSQL += "SELECT Mid([D0010], 1, 6) As YM"       ' 業務日付
                        strSQL += "  FROM D_UREG"
                        strSQL += " Group By Mid([D0010], 1, 6)"
                        strSQL += " Order By Mid([D0010], 1, 6) DESC"
                    End If
                    btnEXPORT.Visible = True
                Case "クレジット一覧"
                    pnlKUBUN.Visible = True
                    pnlKUBUN.Top = 43
                    pnlDATE.Top = 90
                    pnlKIKAN.Top = 90

                    If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
                        strSQL += "SELECT SUBSTRING(D0010, 1, 6) As YM"       ' 業務日付
                        strSQL += "  FROM D_DRANONOR"
                        strSQL += " Group By SUBSTRING(D0010, 1, 6)"
                        strSQL += " Order By SUBSTRING(D0010, 1, 6) DESC"
                    Else
                        strSQL += "SELECT Mid([D0010], 1, 6) As YM"       ' 業務日付
                        strSQL += "  FROM D_DRANONOR"
                        strSQL += " Group By Mid([D0010], 1, 6)"
                        strSQL += " Order By Mid([D0010], 1, 6) DESC"
                    End If
                    ' The stored print range is preset to the single current business day; the
                    ' user's later choices can replace it.
                    SYS_PRINT_SDATE = SYS_EDATE
                    SYS_PRINT_EDATE = SYS_EDATE
                Case "ＱＲコード決済一覧"
                    pnlKUBUN.Visible = True
                    pnlKUBUN.Top = 43
                    pnlDATE.Top = 90
                    pnlKIKAN.Top = 90
                    If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
                        strSQL += "SELECT SUBSTRING(D0010, 1, 6) As YM"       ' 業務日付
                        strSQL += "  FROM D_QRPY"
                        strSQL += " Group By SUBSTRING(D0010, 1, 6)"
                        strSQL += " Order By SUBSTRING(D0010, 1, 6) DESC"
                    Else
                        strSQL += "SELECT Mid([D0010], 1, 6) As YM"       ' 業務日付
                        strSQL += "  FROM D_QRPY"
                        strSQL += " Group By Mid([D0010], 1, 6)"
                        strSQL += " Order By Mid([D0010], 1, 6) DESC"
                    End If
                Case "キャッシュレス一覧"
                    pnlKUBUN.Visible = True
                    pnlKUBUN.Top = 43
                    pnlDATE.Top = 90
                    pnlKIKAN.Top = 90

                    ' System setting row 75 selects the source table for the month list: "2" or
                    ' "3" read D_VCAT, any other value reads D_UREG.
                    If M_SYSF_TB(75).PARA1 = "2" Or M_SYSF_TB(75).PARA1 = "3" Then
                        If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
                            strSQL += "SELECT SUBSTRING(D0010, 1, 6) As YM"       ' 業務日付
                            strSQL += "  FROM D_VCAT"
                            strSQL += " Group By SUBSTRING(D0010, 1, 6)"
                            strSQL += " Order By SUBSTRING(D0010, 1, 6) DESC"
                        Else
                            strSQL += "SELECT Mid([D0010], 1, 6) As YM"       ' 業務日付
                            strSQL += "  FROM D_VCAT"
                            strSQL += " Group By Mid([D0010], 1, 6)"
                            strSQL += " Order By Mid([D0010], 1, 6) DESC"
                        End If

                    Else
                        If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
                            strSQL += "SELECT SUBSTRING(D0010, 1, 6) As YM"       ' 業務日付
                            strSQL += "  FROM D_UREG"
                            strSQL += " Group By SUBSTRING(D0010, 1, 6)"
                            strSQL += " Order By SUBSTRING(D0010, 1, 6) DESC"
                        Else
                            strSQL += "SELECT Mid([D0010], 1, 6) As YM"       ' 業務日付
                            strSQL += "  FROM D_UREG"
                            strSQL += " Group By Mid([D0010], 1, 6)"
                            strSQL += " Order By Mid([D0010], 1, 6) DESC"
                        End If
                    End If
                    btnEXPORT.Visible = True
                    SYS_PRINT_SDATE = SYS_EDATE
                    SYS_PRINT_EDATE = SYS_EDATE
                Case "現金出納帳"
                    pnlKUBUN.Visible = False
                    ' 現金出納帳 works by month only. The carry-over panel takes the top slot, and the
                    ' period panel is placed 43 pixels below it with its end-month part hidden.
                    radNENGETSU.Checked = True
                    pnlKURIKOSHI.Top = 43
                    pnlKURIKOSHI.Left = 28
                    pnlKURIKOSHI.Width = 475
                    pnlKURIKOSHI.Visible = True

                    pnlKIKAN.Visible = True
                    ' Positioning is relative to pnlKURIKOSHI.Top, so moving the carry-over panel
                    ' also moves the period panel.
                    pnlKIKAN.Top = pnlKURIKOSHI.Top + 43
                    pnlNENGETSU_TO.Visible = False
                    pnlDATE.Visible = False
                    pnlSHISETSU.Visible = False

                    If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
                        strSQL += "SELECT SUBSTRING(D0010, 1, 6) As YM"       ' 業務日付
                        strSQL += "  FROM D_NIPO"
                        strSQL += " Group By SUBSTRING(D0010, 1, 6)"
                        strSQL += " Order By SUBSTRING(D0010, 1, 6) DESC"
                    Else
                        strSQL += "SELECT Mid([D0010], 1, 6) As YM"       ' 業務日付
                        strSQL += "  FROM D_NIPO"
                        strSQL += " Group By Mid([D0010], 1, 6)"
                        strSQL += " Order By Mid([D0010], 1, 6) DESC"
                    End If
                    btnEXPORT.Visible = True

                ' These four monthly reports share the D_URIF month list. The nested Select adds
                ' only per-report extras.
                Case "月間実績集計", "売上仕入月報", "仕入月報", "売上入金管理表"
                    pnlKUBUN.Visible = False
                    pnlKIKAN.Visible = True
                    pnlKIKAN.Top = 43

                    If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
                        strSQL += "SELECT SUBSTRING(D0010, 1, 6) As YM"       ' 業務日付
                        strSQL += "  FROM D_URIF"
                        strSQL += " Group By SUBSTRING(D0010, 1, 6)"
                        strSQL += " Order By SUBSTRING(D0010, 1, 6) DESC"
                    Else
                        strSQL += "SELECT Mid([D0010], 1, 6) As YM"       ' 業務日付
                        strSQL += "  FROM D_URIF"
                        strSQL += " Group By Mid([D0010], 1, 6)"
                        strSQL += " Order By Mid([D0010], 1, 6) DESC"
                    End If

                    '帳票毎の結果出力区分
                    Select Case SYS_PRINT_MODE
                        Case "売上入金管理表"
                            btnEXPORT.Visible = True

                        Case "仕入月報"

                            ' 仕入部門設定内容
                            If M_BSKB_GETALL() = True AndAlso M_BSKB_CNT > 0 Then

                                ' The aggregation-category filter appears only when M_BSKB_GETALL
                                ' succeeds and returns at least one row. With no categories the
                                ' panel stays hidden, and index 0 "全て" maps category row i to
                                ' combo index i+1.
                                lblSHISETSU.Text = "集計区分"

                                cmbSHISETSU.Items.Clear()
                                cmbSHISETSU.Items.Add("全て")
                                For i As Integer = 0 To M_BSKB_CNT - 1
                                    cmbSHISETSU.Items.Add(M_BSKB_TB(i).D0020)
                                Next
                                cmbSHISETSU.SelectedIndex = 0
                                pnlSHISETSU.Top = 85
                                pnlSHISETSU.Visible = True
                            End If

                    End Select

                Case "ＯＴＣ月別売上"

                    ' This report fits 36 rows per page instead of the default 35.
                    PRT_PRTDATA_GYOSU = 36

                    pnlKIKAN.Visible = True
                    pnlKIKAN.Top = 40

                    pnlKUBUN.Visible = True
                    pnlKUBUN.Top = 80
                    ' The radio buttons are reused as "全て" (default), "部門指定" and "分類指定" filters,
                    ' repositioned left to right. radTOUJITSU is hidden because it has no role
                    ' here.
                    radTOUJITSU.Visible = False
                    radALL.Text = "全て"
                    radALL.Left = 160
                    radALL.Visible = True
                    radALL.Checked = True
                    radNENGETSU.Text = "部門指定"
                    radNENGETSU.Left = 230
                    radHIDUKE.Text = "分類指定"
                    radHIDUKE.Left = 330
                    radHIDUKE.Visible = True

                    pnlSHISETSU.Visible = False
                    pnlSHISETSU.Top = 120

                    btnEXPORT.Visible = True

                    ' The period label is renamed to a start month and given the test checkbox's
                    ' font.
                    Label5.Text = "集計開始年月"
                    Label5.Font = chkTEST.Font

                    If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
                        strSQL += "SELECT SUBSTRING(D0010, 1, 6) As YM"       ' 業務日付
                        strSQL += "  FROM D_URIF"
                        ' The month list is limited to rows whose D0010 is on or after
                        ' OTCZAI_KAISHI, compared as strings; this case uses the variable as it
                        ' currently stands.
                        strSQL += " WHERE D0010 >= '" & OTCZAI_KAISHI & "'"
                        strSQL += " Group By SUBSTRING(D0010, 1, 6)"
                        strSQL += " Order By SUBSTRING(D0010, 1, 6) DESC"
                    Else
                        strSQL += "SELECT Mid([D0010], 1, 6) As YM"       ' 業務日付
                        strSQL += "  FROM D_URIF"
                        strSQL += " WHERE D0010 >= '" & OTCZAI_KAISHI & "'"
                        strSQL += " Group By Mid([D0010], 1, 6)"
                        strSQL += " Order By Mid([D0010], 1, 6) DESC"
                    End If


                Case "ＯＴＣ管理表", "ＯＴＣ値引管理表"

                    pnlKUBUN.Visible = False
                    pnlKIKAN.Visible = True
                    pnlKIKAN.Top = 43

                    btnEXPORT.Visible = True
                    radTOUJITSU.Text = "当月"

                    ' The OTC stock start date is taken from system setting row 82 when it holds a
                    ' valid date. Otherwise it falls back to row 83 when that is a valid date,
                    ' else it stays empty. Either way it is normalised to yyyyMMdd.
                    OTCZAI_KAISHI = ""
                    If M_SYSF_TB(82).PARA1 = "" Then
                        If M_SYSF_TB(83).PARA1 <> "" Then
                            If IsDate(M_SYSF_TB(83).PARA1) = True Then
                                OTCZAI_KAISHI = CDate(M_SYSF_TB(83).PARA1).ToString("yyyyMMdd")
                            End If
                        End If
                    Else
                        If IsDate(M_SYSF_TB(82).PARA1) = True Then
                            OTCZAI_KAISHI = CDate(M_SYSF_TB(82).PARA1).ToString("yyyyMMdd")
                        ElseIf M_SYSF_TB(83).PARA1 <> "" Then
                            If IsDate(M_SYSF_TB(83).PARA1) = True Then
                                OTCZAI_KAISHI = CDate(M_SYSF_TB(83).PARA1).ToString("yyyyMMdd")
                            End If
                        End If
                    End If

                    ' An empty start date leaves strSQL empty, so the month combos are not filled
                    ' below and the report cannot be produced.
                    If OTCZAI_KAISHI <> "" Then

                        '年月

                        If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
                            strSQL += "SELECT SUBSTRING(D0010, 1, 6) As YM"       ' 業務日付
                            strSQL += "  FROM D_URIF"
                            ' yyyyMMdd strings of equal length sort in date order, so the string
                            ' comparison against D0010 works as a date lower bound.
                            strSQL += " WHERE D0010 >= '" & OTCZAI_KAISHI & "'"
                            strSQL += " Group By SUBSTRING(D0010, 1, 6)"
                            strSQL += " Order By SUBSTRING(D0010, 1, 6) DESC"
                        Else
                            strSQL += "SELECT Mid([D0010], 1, 6) As YM"       ' 業務日付
                            strSQL += "  FROM D_URIF"
                            strSQL += " WHERE D0010 >= '" & OTCZAI_KAISHI & "'"
                            strSQL += " Group By Mid([D0010], 1, 6)"
                            strSQL += " Order By Mid([D0010], 1, 6) DESC"
                        End If


                        '仕入部門設定内容
                        If M_BSKB_GETALL() = True AndAlso M_BSKB_CNT > 0 Then

                            lblSHISETSU.Text = "集計区分"

                            cmbSHISETSU.Items.Clear()
                            cmbSHISETSU.Items.Add("全て")
                            For i As Integer = 0 To M_BSKB_CNT - 1
                                cmbSHISETSU.Items.Add(M_BSKB_TB(i).D0020)
                            Next
                            cmbSHISETSU.SelectedIndex = 0

                            pnlSHISETSU.Top = 85
                            pnlSHISETSU.Visible = True
                        End If

                    Else
                        '使用不可への処理
                        btnEXPORT.Enabled = False
                        ' Without a start date, export, print and preview are all disabled and the
                        ' reason is shown in lblERRMSG.
                        btnPRINT.Enabled = False
                        btnPREVIEW.Enabled = False
                        lblERRMSG.Text = "ＯＴＣ在庫管理の期首日付が未設定です。"
                    End If

                ' The facility panel is reused as a supplier picker and pnlDATE as a from-to
                ' period. The period and category panels are hidden.
                Case "ＯＴＣ仕入先別集計表"

                    ' ラベル名
                    lblSHISETSU.Text = "仕入先"
                    lblDATE.Text = "集計期間"

                    ' ラベルWidth変更
                    '   以下の場合,
                    '       pnlSHISETSU→仕入先名選択
                    '       pnlDATE → 集計期間(～)
                    pnlSHISETSU.Top = 33
                    pnlSHISETSU.Visible = True
                    pnlDATE.Top = 80
                    pnlDATE.Visible = True
                    pnlDATE2.Visible = True
                    pnlKUBUN.Visible = False
                    pnlKIKAN.Visible = False

                    cmbSHISETSU.Items.Clear()
                    ' Supplier entries are shown as code, a space, then name, after "全て" at index
                    ' 0, so supplier row i is at combo index i+1.
                    cmbSHISETSU.Items.Add("全て")
                    ' 仕入先マスタを取得する
                    If M_SIRE_GETALL() = True Then
                        For i As Integer = 0 To M_SIRE_CNT - 1
                            cmbSHISETSU.Items.Add(CStr(M_SIRE_TB(i).D0010) & " " & M_SIRE_TB(i).D0020)
                        Next
                    End If
                    cmbSHISETSU.SelectedIndex = 0
                    If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
                        strSQL += "SELECT SUBSTRING(D0010, 1, 6) As YM"       ' 業務日付
                        strSQL += "  FROM D_UREG"
                        strSQL += " Group By SUBSTRING(D0010, 1, 6)"
                        strSQL += " Order By SUBSTRING(D0010, 1, 6) DESC"
                    Else
                        strSQL += "SELECT Mid([D0010], 1, 6) As YM"       ' 業務日付
                        strSQL += "  FROM D_UREG"
                        strSQL += " Group By Mid([D0010], 1, 6)"
                        strSQL += " Order By Mid([D0010], 1, 6) DESC"
                    End If

                ' pnlKUBUN is relabelled here as an extraction filter: radTOUJITSU means rows with
                ' results, and radNENGETSU means all.
                Case "ポイント実績表"
                    ' ラベル名
                    lblKUBUN.Text = "抽出区分"
                    radTOUJITSU.Text = "実績有り"
                    radNENGETSU.Text = "全て"

                    ' ラベルWidth変更
                    '   抽出区分を表示する
                    '   以下の場合,
                    '       pnlKUBUN→全て  実績有り
                    '       pnlDATE → 集計期間(～)
                    pnlKUBUN.Top = 33
                    pnlKUBUN.Visible = True
                    lblDATE.Text = "集計期間"
                    pnlDATE.Top = 80
                    pnlDATE.Visible = True
                    pnlDATE2.Visible = True
                    pnlSHISETSU.Visible = False
                    pnlKIKAN.Visible = False

                    ' 最小日付と最大日付 カレンダー范囲の設定
                    Dim strMIN_D0010F As String
                    ' The date pickers are bounded by the earliest and latest D0010 in D_UPNT, and
                    ' both default to today's date when no row is read.
                    Dim strMAX_D0010T As String

                    ' 実績登録ファイル(ポイント実績)の対象日付範囲を取得する
                    RS_D_UPNT = MSTDB.Execute("SELECT MIN(D0010) AS D0010F, MAX(D0010) AS D0010T FROM D_UPNT")
                    ' MIN
                    strMIN_D0010F = Now().ToString("yyyyMMdd")
                    ' MAX
                    strMAX_D0010T = strMIN_D0010F
                    ' A NULL aggregate turns the bound into an empty string; the recordset is
                    ' closed before the bounds are applied to the pickers.
                    With RS_D_UPNT
                        If .EOF = False Then
                            If IsDBNull(.Fields("D0010F").Value) = True Then
                                strMIN_D0010F = "" : Else : strMIN_D0010F = .Fields("D0010F").Value
                            End If
                            If IsDBNull(.Fields("D0010T").Value) = True Then
                                strMAX_D0010T = "" : Else : strMAX_D0010T = .Fields("D0010T").Value
                            End If
                        End If
                        .Close()
                    End With
                    'MIN
                    txtDATE1.MinDate = CDate(Mid(strMIN_D0010F, 1, 4) & "/" & Mid(strMIN_D0010F, 5, 2) & "/" & Mid(strMIN_D0010F, 7, 2))
                    'MAX
                    txtDATE1.MaxDate = CDate(Mid(strMAX_D0010T, 1, 4) & "/" & Mid(strMAX_D0010T, 5, 2) & "/" & Mid(strMAX_D0010T, 7, 2))
                    ' 最小
                    txtDATE2.MinDate = txtDATE1.MinDate
                    ' 最大
                    txtDATE2.MaxDate = txtDATE1.MaxDate

                    ' This report builds no month query, so the month combos are left as they are.
                    btnEXPORT.Visible = True
                    btnEXPORT.Enabled = True

                Case "企画実績集計表"
                    ' ラベル名
                    lblSHISETSU.Text = "企　　画"
                    lblDATE.Text = "集計期間"
                    ' The facility panel, its label and its combo are widened so that the longer
                    ' plan entries fit.
                    pnlSHISETSU.Width = 555
                    Label12.Width = 400
                    cmbSHISETSU.Width = 396
                    ' ラベルWidth変更
                    '   以下の場合,
                    '       pnlSHISETSU→企画名選択
                    '       pnlDATE → 集計期間(～)
                    pnlSHISETSU.Top = 33
                    pnlSHISETSU.Visible = True
                    pnlDATE.Top = 80
                    pnlDATE.Visible = True
                    pnlDATE2.Visible = True
                    pnlKUBUN.Visible = False
                    pnlKIKAN.Visible = False

                    cmbSHISETSU.Items.Clear()
                    cmbSHISETSU.Items.Add("全て")
                    ' 企画マスタを取得する
                    If M_KIK1_GETALL("") = True Then
                        For i As Integer = 0 To M_KIK1_CNT - 1

                            Dim strKIKAKU As String
                            strKIKAKU = ""
                            ' The plan code is right-padded with spaces and cut to exactly 10
                            ' characters, so names line up, e.g. a code of K01 becomes "【 K01"
                            ' plus seven spaces, then " 】" and the name.
                            strKIKAKU += "【 " & Strings.Left(M_KIK1_TB(i).D0010 & Strings.Space(10), 10) & " 】"
                            strKIKAKU += M_KIK1_TB(i).D0020

                            cmbSHISETSU.Items.Add(strKIKAKU)
                        Next
                    End If
                    cmbSHISETSU.SelectedIndex = 0
                    ' SEL_SHISETSU is reset to -1 after the plan list is rebuilt.
                    SEL_SHISETSU = -1

                    If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
                        strSQL += "SELECT SUBSTRING(D0010, 1, 6) As YM"       ' 業務日付
                        strSQL += "  FROM D_UREG"
                        strSQL += " Group By SUBSTRING(D0010, 1, 6)"
                        strSQL += " Order By SUBSTRING(D0010, 1, 6) DESC"
                    Else
                        strSQL += "SELECT Mid([D0010], 1, 6) As YM"       ' 業務日付
                        strSQL += "  FROM D_UREG"
                        strSQL += " Group By Mid([D0010], 1, 6)"
                        strSQL += " Order By Mid([D0010], 1, 6) DESC"
                    End If

                Case "日別調剤報酬", "時間帯別実績"
                    pnlKUBUN.Visible = False
                    pnlKIKAN.Visible = True
                    pnlKIKAN.Top = 43

                    If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
                        ' These reports take their months from DM_RZPT column D0060 rather than
                        ' D0010.
                        strSQL += "SELECT SUBSTRING(D0060, 1, 6) As YM"       ' 業務日付
                        strSQL += "  FROM DM_RZPT"
                        strSQL += " Group By SUBSTRING(D0060, 1, 6)"
                        strSQL += " Order By SUBSTRING(D0060, 1, 6) DESC"
                    Else
                        strSQL += "SELECT Mid([D0060], 1, 6) As YM"       ' 業務日付
                        strSQL += "  FROM DM_RZPT"
                        strSQL += " Group By Mid([D0060], 1, 6)"
                        strSQL += " Order By Mid([D0060], 1, 6) DESC"
                    End If

                Case "保険種別別実績", "薬剤師別実績", "医療機関別実績", "年齢・性別実績"
                    pnlKUBUN.Visible = False
                    pnlKIKAN.Visible = True
                    pnlKIKAN.Top = 43

                    If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
                        strSQL += "SELECT SUBSTRING(D0060, 1, 6) As YM"       ' 業務日付
                        strSQL += "  FROM DM_RZPT"
                        strSQL += " Group By SUBSTRING(D0060, 1, 6)"
                        strSQL += " Order By SUBSTRING(D0060, 1, 6) DESC"
                    Else
                        strSQL += "SELECT Mid([D0060], 1, 6) As YM"       ' 業務日付
                        strSQL += "  FROM DM_RZPT"
                        strSQL += " Group By Mid([D0060], 1, 6)"
                        strSQL += " Order By Mid([D0060], 1, 6) DESC"
                    End If

                Case "入出庫一覧表"
                    pnlKUBUN.Visible = True
                    pnlSHISETSU.Top = 33
                    pnlSHISETSU.Visible = True
                    lblSHISETSU.Text = "出力内容"
                    cmbSHISETSU.Items.Clear()
                    cmbSHISETSU.Items.Add("全て")
                    cmbSHISETSU.Items.Add("入庫")
                    cmbSHISETSU.Items.Add("出庫")
                    ' The output-content combo is fixed at index 0 "全て", 1 "入庫" and 2 "出庫".
                    cmbSHISETSU.SelectedIndex = 0

                    pnlKUBUN.Top = 80
                    pnlDATE.Top = 127
                    pnlKIKAN.Top = 127

                    If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
                        strSQL += "SELECT SUBSTRING(D0020, 1, 6) As YM"       ' 業務日付
                        strSQL += "  FROM D_IOSU"
                        strSQL += " Group By SUBSTRING(D0020, 1, 6)"
                        strSQL += " Order By SUBSTRING(D0020, 1, 6) DESC"
                    Else
                        ' The month column for this table is D0020, and the non-SQL Server form is
                        ' written without brackets.
                        strSQL += "SELECT Mid(D0020, 1, 6) As YM"       ' 業務日付
                        strSQL += "  FROM D_IOSU"
                        strSQL += " Group By Mid(D0020, 1, 6)"
                        strSQL += " Order By Mid(D0020, 1, 6) DESC"
                    End If
                    btnEXPORT.Visible = True
            End Select

            '帳票設定
            Select Case SYS_PRINT_MODE
                ' For these account-list reports the radio buttons are rearranged into three
                ' choices: radTOUJITSU, radHIDUKE and radNENGETSU. 未収金一覧 also adds radALL as a
                ' fourth choice and widens Label3.
                Case "未収金一覧", "売掛金一覧", "クレジット一覧", "ＱＲコード決済一覧", "キャッシュレス一覧", "患者売上一覧", "入出庫一覧表"
                    '販売日優先・実施日優先・操作者との住み分け
                    radTOUJITSU.Left = 150
                    radHIDUKE.Visible = True
                    radHIDUKE.Left = 230
                    radNENGETSU.Left = 325
                    If SYS_PRINT_MODE = "未収金一覧" Then
                        radALL.Visible = True
                        radALL.Left = 420
                        '各最大横幅へ
                        Label3.Width = 360

                    End If
                    '未来の操作なしに設定
                    txtDATE1.MaxDate = Now()

                    '入出庫一覧表のとき、開始終了月を出す
                    If SYS_PRINT_MODE = "入出庫一覧表" Then
                        ' Only 入出庫一覧表 in this group shows the end-month picker; the rest choose a
                        ' single month.
                        pnlNENGETSU_TO.Visible = True
                    Else
                        pnlNENGETSU_TO.Visible = False
                    End If
            End Select

            '対象年月の一覧を格納
            If Not strSQL = "" Then

                ' intCNT counts the returned month rows and doubles as the next free slot in the
                ' shared SYS_EIGYO_YM array.
                Dim intCNT As Integer
                intCNT = 0
                ' The query result is read once, front to back, and closed at the end, so
                ' SYS_EIGYO_YM holds the months newest first.
                With MSTDB.Execute(strSQL)
                    Do Until .EOF
                        Dim WK_YM As String
                        WK_YM = .Fields("YM").Value
                        ' Each yyyyMM value is turned into display text, e.g. yyyyMM becomes
                        ' yyyy年MM月.
                        SYS_EIGYO_YM(intCNT) = Mid(WK_YM, 1, 4) & "年" & Mid(WK_YM, 5, 2) & "月"
                        intCNT = intCNT + 1
                        .MoveNext()
                    Loop
                    .Close()
                End With
                ' SYS_EIGYO_CNT holds the number of stored months and bounds every later read of
                ' SYS_EIGYO_YM.
                SYS_EIGYO_CNT = intCNT

                cmbYYMM1.Items.Clear()
                For i As Integer = 0 To SYS_EIGYO_CNT - 1
                    cmbYYMM1.Items.Add(SYS_EIGYO_YM(i))
                Next
                ' With no months found, the start combo is left empty with no selection instead of
                ' being given index 0, which would not exist.
                If SYS_EIGYO_CNT = 0 Then
                    cmbYYMM1.SelectedIndex = -1
                Else
                    cmbYYMM1.SelectedIndex = 0
                End If

                cmbYYMM2.Items.Clear()
                If SYS_EIGYO_CNT = 0 Then
                    cmbYYMM2.SelectedIndex = -1
                Else
                    ' The end combo gets only the newest month, taken from slot 0 thanks to the
                    ' descending sort.
                    cmbYYMM2.Items.Add(SYS_EIGYO_YM(0))
                    cmbYYMM2.SelectedIndex = 0
                End If

            End If

            '帳票起動時処理
            intSTART = 0
            '自動出力
            Select Case SYS_PRINT_MODE
                ' In auto mode these reports print at once through the print button's handler and
                ' then close the form, so no user input is taken.
                Case "レジ日計表（A4版）", "店舗会計明細", "受付順患者一覧", "請求順患者一覧"
                    If SYS_PRINT_AUTO = True Then
                        btnPRINT_Click(sender, e)
                        Call Close()
                    End If
                ' These reports choose one month, so the end-month picker is hidden even if an
                ' earlier block showed it.
                Case "ＯＴＣ管理表", "ＯＴＣ値引管理表", "日別調剤報酬", "時間帯別実績", "売上入金管理表", "ＯＴＣ月別売上"
                    pnlNENGETSU_TO.Visible = False
                Case "現金出納帳"
                    ' The carry-over amount is computed only after the month list is loaded and
                    ' intSTART is back to 0.
                    Call KURIKOSHI_KINGAKU()
                Case "保険種別別実績", "薬剤師別実績", "医療機関別実績", "年齢・性別実績"
                    pnlNENGETSU_TO.Visible = True
            End Select

            ' At a scale factor other than 1, the four button images are enlarged with bicubic
            ' interpolation and the whole form is resized relative to frm00MAIN.
            If SYS_BAI_RITSU <> 1 Then
                btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                btnEXPORT.Image = Magnify(btnEXPORT.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                btnPRINT.Image = Magnify(btnPRINT.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                btnPREVIEW.Image = Magnify(btnPREVIEW.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)

                '拡大処理
                Call resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
            End If

        Catch ex As Exception
            ' Any exception in the load sequence is reported with the form and method name, and
            ' the form stays open in whatever state it had reached.
            ERROR_MESSAGE("frm58月間実績帳票", "frm58月間実績帳票_Load", ex.Message)
        End Try
    End Sub

End Class
