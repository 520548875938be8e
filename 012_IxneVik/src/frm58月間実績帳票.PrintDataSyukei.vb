' Turns the form's date controls into an eight-digit yyyyMMdd start and end range and a condition
' heading, then runs the aggregation routine that matches SYS_PRINT_MODE. The first block fills
' SYS_PRINT_SDATE, SYS_PRINT_EDATE and SYS_PRINT_JYOKEN2. The dispatch after it reads those
' values, so the two blocks must run in that order. Some cases also set shared layout fields:
' SYS_PRINT_PAPER_MUKI, PRT_PRTDATA_GYOSU and PRT_PRTDATA_WIDTH. If a routine returns nonzero,
' SYS_PRINT_ERROR goes to lblERRMSG and the function returns False; an exception is passed to
' ERROR_MESSAGE and also gives False.
Partial Public Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The return value is set to False at the start, so every Exit Function and the Catch path
    ''' give False; only the line after the dispatch sets True.
    ''' </summary>
    Private Function PrintDataSyukei() As Boolean
        PrintDataSyukei = False

        Try
            ' m_Page is left at 0 at the start of every run.
            m_Page = 1 : m_Page = 0

            ' SYS_PRINT_TOP becomes 40 when chkTOPSIZE is checked and 60 when it is not.
            If chkTOPSIZE.Checked Then
                SYS_PRINT_TOP = 40
            Else
                SYS_PRINT_TOP = 60
            End If
            SYS_PRINT_JYOKEN1 = ""
            ' JYOKEN2 is reset to SYS_PRINT_TENMEI on each call, so the condition text below is
            ' added after it and does not pile up across runs.
            SYS_PRINT_JYOKEN2 = SYS_PRINT_TENMEI

            ' The date source is chosen in priority order: radTOUJITSU when pnlKUBUN is visible,
            ' then pnlKIKAN's month combos, then pnlDATE's pickers, then radALL. If none of these
            ' applies, SDATE and EDATE keep whatever values they held before this call.
            If pnlKUBUN.Visible And radTOUJITSU.Checked Then
                ' Both ends start at SYS_EDATE, a yyyyMMdd string, as the Mid slicing in the Case
                ' Else shows.
                SYS_PRINT_SDATE = SYS_EDATE
                SYS_PRINT_EDATE = SYS_EDATE
                Select Case SYS_PRINT_MODE
                    Case "ポイント実績表"
                        SYS_PRINT_JYOKEN2 += "集計日付 : " & txtDATE1.Text
                        SYS_PRINT_SDATE = txtDATE1.Value.ToString("yyyyMMdd")
                        SYS_PRINT_EDATE = SYS_PRINT_SDATE
                        ' If the end picker is not later than the start, the range is a single
                        ' day: a start on day 10 with an end on day 5 gives a range of day 10
                        ' only.
                        If txtDATE1.Value < txtDATE2.Value Then
                            SYS_PRINT_JYOKEN2 += "～" & txtDATE2.Text
                            SYS_PRINT_EDATE = txtDATE2.Value.ToString("yyyyMMdd")
                        End If
                    ' For these modes this branch only moves the radio buttons, caps txtDATE1 at
                    ' the current time and hides pnlNENGETSU_TO. No condition text is added, and
                    ' the range stays at SYS_EDATE.
                    Case "未収金一覧", "売掛金一覧", "クレジット一覧", "ＱＲコード決済一覧", "キャッシュレス一覧", "患者売上一覧"
                        radTOUJITSU.Left = 150
                        radHIDUKE.Visible = True
                        radHIDUKE.Left = 230 : radNENGETSU.Left = 325
                        If SYS_PRINT_MODE = "未収金一覧" Then
                            radALL.Visible = True : radALL.Left = 420
                            Label3.Width = 360
                        End If
                        txtDATE1.MaxDate = Now
                        pnlNENGETSU_TO.Visible = False

                    Case Else
                        ' Characters 1-4, 5-6 and 7-8 of SYS_EDATE are cut out to build the
                        ' "当日（…年…月…日）" text.
                        SYS_PRINT_JYOKEN2 += "集計日 : " &
                                                "当日（" & Mid(SYS_EDATE, 1, 4) & "年" &
                                                Mid(SYS_EDATE, 5, 2) & "月" & Mid(SYS_EDATE, 7, 2) & "日）"
                End Select
            Else
                If pnlKIKAN.Visible Then
                    SYS_PRINT_JYOKEN2 += "集計年月 : " & cmbYYMM1.Text
                    If pnlNENGETSU_TO.Visible Then
                        ' This compares strings, so "～" is added only when cmbYYMM2's text sorts
                        ' after cmbYYMM1's. The order is correct only when both texts have the
                        ' same fixed-width form.
                        If cmbYYMM1.Text < cmbYYMM2.Text Then
                            SYS_PRINT_JYOKEN2 += "～" & cmbYYMM2.Text
                        End If
                    End If
                    ' The start is the first day of cmbYYMM1's month. If the text plus "1日" cannot
                    ' be parsed by CDate, the exception goes to the Catch.
                    SYS_PRINT_SDATE = CDate(cmbYYMM1.Text & "1日").ToString("yyyyMMdd")
                    Dim BufDATE As Date : Dim BufMonth As Date
                    ' The end comes from cmbYYMM2 even when pnlNENGETSU_TO is hidden. The first of
                    ' that month plus one month minus one day gives the month's last day; for
                    ' example, April 1 becomes May 1 and then April 30.
                    BufDATE = CDate(cmbYYMM2.Text & "1日")
                    BufMonth = DateAdd(DateInterval.Month, 1, BufDATE)
                    SYS_PRINT_EDATE = DateAdd(DateInterval.Day, -1, BufMonth).ToString("yyyyMMdd")
                Else
                    If pnlDATE.Visible Then
                        SYS_PRINT_JYOKEN2 += "集計日付 : " & txtDATE1.Text
                        SYS_PRINT_SDATE = txtDATE1.Value.ToString("yyyyMMdd")
                        SYS_PRINT_EDATE = SYS_PRINT_SDATE
                        If txtDATE1.Value < txtDATE2.Value Then
                            SYS_PRINT_JYOKEN2 += "～" & txtDATE2.Text
                            SYS_PRINT_EDATE = txtDATE2.Value.ToString("yyyyMMdd")
                        End If
                    Else
                        If radALL.Checked Then
                            SYS_PRINT_JYOKEN2 += "集計年月 : 全て"
                            ' radALL uses a fixed span from 20000101 to 21000101 and ignores every
                            ' date control.
                            SYS_PRINT_SDATE = "20000101" : SYS_PRINT_EDATE = "21000101"
                        End If
                    End If
                End If
            End If

            ' Each case calls one aggregation routine and treats any nonzero return as failure.
            Select Case SYS_PRINT_MODE
                Case "レジ日計表（A4版）"
                    ' This mode calls no routine here; it only copies the range into
                    ' TENKEN_KIKAN_FROM and TENKEN_KIKAN_TO and sets portrait orientation.
                    TENKEN_KIKAN_FROM = SYS_PRINT_SDATE
                    TENKEN_KIKAN_TO = SYS_PRINT_EDATE
                    SYS_PRINT_PAPER_MUKI = "縦"

                Case "未収金一覧"
                    If radALL.Checked Then
                        ' The cutoff text from cmbYYMM_MATSU is added in parentheses, unless
                        ' JYOKEN2 already ends in a full-width closing parenthesis like the one
                        ' the Case Else text ends with.
                        If Microsoft.VisualBasic.Right(SYS_PRINT_JYOKEN2, 1) <> "）" Then
                            SYS_PRINT_JYOKEN2 += "（" & cmbYYMM_MATSU.Text & "）"
                        End If
                        ' When the cutoff text is "現在", D_KAIN_INS runs before the ALL
                        ' aggregation, so that routine sees its effects.
                        If cmbYYMM_MATSU.Text = "現在" Then D_KAIN_INS()
                        If 未収金一覧表_集計_ALL(SYS_PRINT_SDATE, SYS_PRINT_EDATE,
                                   "ALL", cmbYYMM_MATSU.Text) <> 0 Then
                            lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                        End If
                    Else
                        If 未収金一覧表_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE, "", "") <> 0 Then
                            lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                        End If
                    End If
                Case "店舗会計明細"
                    If 店舗会計明細表_集計(SYS_PRINT_SDATE) <> 0 Then
                        lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                    End If
                Case "調剤売上一覧", "診療費売上一覧"
                    If 調剤売上一覧表_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE) <> 0 Then
                        lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                    End If

                Case "売掛金一覧"
                    ' Portrait output with 53 lines per page is set here, and the same pair is
                    ' used by several cases below.
                    SYS_PRINT_PAPER_MUKI = "縦" : PRT_PRTDATA_GYOSU = 53
                    If 売掛金一覧表_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE, 0) <> 0 Then
                        lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                    End If
                Case "患者売上一覧"
                    SYS_PRINT_PAPER_MUKI = "縦" : PRT_PRTDATA_GYOSU = 53
                    If 患者売上一覧表_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE, 0) <> 0 Then
                        lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                    End If
                Case "クレジット一覧"
                    If クレジット一覧表_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE) <> 0 Then
                        lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                    End If
                Case "ＱＲコード決済一覧"
                    If ＱＲコード決済一覧表_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE) <> 0 Then
                        lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                    End If
                Case "キャッシュレス一覧"
                    ' The layout depends on system table entries. If PARA1 of entry 75 is "2" or
                    ' "3" and PARA2 of entry 80 is "1", the result is portrait, width 580, using
                    ' 集計２. If PARA1 is "2" or "3" otherwise, the width is 780 and the first
                    ' routine runs. Any other PARA1 value uses the portrait 580 path below.
                    If M_SYSF_TB(75).PARA1 = "2" Or M_SYSF_TB(75).PARA1 = "3" Then
                        If M_SYSF_TB(80).PARA2 = "1" Then
                            SYS_PRINT_PAPER_MUKI = "縦" : PRT_PRTDATA_GYOSU = 53
                            PRT_PRTDATA_WIDTH = 580
                            If キャッシュレス一覧表_集計２(SYS_PRINT_SDATE, SYS_PRINT_EDATE) <> 0 Then
                                lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                            End If
                        Else
                            PRT_PRTDATA_WIDTH = 780
                            If キャッシュレス一覧表_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE) <> 0 Then
                                lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                            End If
                        End If
                        ' Exit Select stops the two configured branches from also running the
                        ' default portrait path that follows.
                        Exit Select
                    End If
                    SYS_PRINT_PAPER_MUKI = "縦" : PRT_PRTDATA_GYOSU = 53
                    PRT_PRTDATA_WIDTH = 580
                    If キャッシュレス一覧表_集計２(SYS_PRINT_SDATE, SYS_PRINT_EDATE) <> 0 Then
                        lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                    End If

                Case "受付順患者一覧", "請求順患者一覧"
                    SYS_PRINT_PAPER_MUKI = "縦" : PRT_PRTDATA_GYOSU = 53
                    If 受付順患者一覧_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE) <> 0 Then
                        lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                    End If
                Case "現金出納帳"
                    SYS_PRINT_PAPER_MUKI = "縦" : PRT_PRTDATA_GYOSU = 53
                    If 現金出納帳_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE) <> 0 Then
                        lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                    End If

                Case "入金一覧"
                    If 入金一覧表_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE) <> 0 Then
                        lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                    End If

                Case "月間実績集計"
                    SYS_PRINT_PAPER_MUKI = "縦" : PRT_PRTDATA_GYOSU = 53
                    If 月次実績_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE) <> 0 Then
                        lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                    End If
                Case "売上仕入月報"
                    If 売上仕入月報_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE) <> 0 Then
                        lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                    End If
                Case "仕入月報"
                    Dim BufSHISETSU As Integer = 0
                    If pnlSHISETSU.Visible AndAlso cmbSHISETSU.SelectedIndex > 0 Then
                        ' SelectedIndex 0 means no filter, so BufSHISETSU stays 0. Item n maps to
                        ' M_BSKB_TB(n - 1), which assumes the combo items are listed in table
                        ' order.
                        BufSHISETSU = M_BSKB_TB(cmbSHISETSU.SelectedIndex - 1).D0010
                        SYS_PRINT_JYOKEN2 += Space(10) & "集計区分 ： " & cmbSHISETSU.Text
                    End If
                    If 仕入月報_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE, BufSHISETSU) <> 0 Then
                        lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                    End If

                Case "ＯＴＣ月別売上"
                    ' The end date is recalculated as one year after the start minus one day,
                    ' which overrides any end the user chose; for example, YYYY0401 gives the
                    ' following year's 0331.
                    Dim BufDATE As Date = DateAdd(DateInterval.Year, 1, CDate(Mid(SYS_PRINT_SDATE, 1, 4) & "/" &
                                          Mid(SYS_PRINT_SDATE, 5, 2) & "/" & Mid(SYS_PRINT_SDATE, 7, 2)))
                    SYS_PRINT_EDATE = DateAdd(DateInterval.Day, -1, BufDATE).ToString("yyyyMMdd")
                    If ＯＴＣ月別売上_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE) <> 0 Then
                        lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                    End If
                Case "ＯＴＣ管理表"
                    ' Because yyyyMMdd strings sort in date order, this moves the start up to
                    ' OTCZAI_KAISHI when the chosen start is earlier, provided OTCZAI_KAISHI uses
                    ' the same eight-digit format.
                    If OTCZAI_KAISHI > SYS_PRINT_SDATE Then
                        SYS_PRINT_SDATE = OTCZAI_KAISHI
                    End If
                    Dim BufSHISETSU As Integer = 0
                    If pnlSHISETSU.Visible AndAlso cmbSHISETSU.SelectedIndex > 0 Then
                        BufSHISETSU = M_BSKB_TB(cmbSHISETSU.SelectedIndex - 1).D0010
                        SYS_PRINT_JYOKEN2 += Space(10) & "集計区分 ： " & cmbSHISETSU.Text
                    End If
                    If ＯＴＣ管理表_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE, BufSHISETSU) <> 0 Then
                        lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                    End If
                Case "ＯＴＣ仕入先別集計表"
                    SYS_PRINT_PAPER_MUKI = "縦" : PRT_PRTDATA_GYOSU = 53
                    If OTCZAI_KAISHI > SYS_PRINT_SDATE Then
                        SYS_PRINT_SDATE = OTCZAI_KAISHI
                    End If
                    If ＯＴＣ仕入先別集計表_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE) <> 0 Then
                        lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                    End If

                Case "ＯＴＣ値引管理表"
                    If OTCZAI_KAISHI > SYS_PRINT_SDATE Then
                        SYS_PRINT_SDATE = OTCZAI_KAISHI
                    End If
                    Dim BufSHISETSU As Integer = 0
                    If pnlSHISETSU.Visible AndAlso cmbSHISETSU.SelectedIndex > 0 Then
                        BufSHISETSU = M_BSKB_TB(cmbSHISETSU.SelectedIndex - 1).D0010
                        SYS_PRINT_JYOKEN2 += Space(10) & "集計区分 ： " & cmbSHISETSU.Text
                    End If
                    If ＯＴＣ値引管理表_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE, BufSHISETSU) <> 0 Then
                        lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                    End If

                Case "企画実績集計表"
                    SYS_PRINT_PAPER_MUKI = "縦" : PRT_PRTDATA_GYOSU = 53
                    Dim BufOutput As String = ""
                    ' With "全て", the range is read again from the two pickers and BufOutput stays
                    ' empty. Otherwise JYOKEN2 goes back to just SYS_PRINT_TENMEI, dropping the
                    ' date text, and BufOutput is taken from M_KIK1_TB using the same
                    ' offset-by-one index.
                    If cmbSHISETSU.Text = "全て" Then
                        SYS_PRINT_SDATE = txtDATE1.Value.ToString("yyyyMMdd")
                        SYS_PRINT_EDATE = txtDATE2.Value.ToString("yyyyMMdd")
                    Else
                        SYS_PRINT_JYOKEN2 = SYS_PRINT_TENMEI
                        BufOutput = M_KIK1_TB(cmbSHISETSU.SelectedIndex - 1).D0010
                    End If
                    If 企画実績集計表_集計(BufOutput, SYS_PRINT_SDATE, SYS_PRINT_EDATE) <> 0 Then
                        lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                    End If

                Case "売上入金管理表"
                    If 売上入金管理表_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE) <> 0 Then
                        lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                    End If

                Case "日別調剤報酬"
                    ' This case and the month-based cases below pass the combo texts directly
                    ' instead of SDATE and EDATE.
                    If 日別調剤報酬実績_集計(cmbYYMM1.Text) <> 0 Then
                        lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                    End If

                Case "保険種別別実績"
                    If 保険種別別実績_集計(cmbYYMM1.Text, cmbYYMM2.Text) <> 0 Then
                        lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                    End If
                Case "薬剤師別実績"
                    If 薬剤師別実績_集計(cmbYYMM1.Text, cmbYYMM2.Text) <> 0 Then
                        lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                    End If
                Case "医療機関別実績"
                    If 医療機関別実績_集計(cmbYYMM1.Text, cmbYYMM2.Text) <> 0 Then
                        lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                    End If
                Case "時間帯別実績"
                    If 時間帯別実績_集計(cmbYYMM1.Text, cmbYYMM2.Text) <> 0 Then
                        lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                    End If
                Case "年齢・性別実績"
                    If 年齢別性別受付状況_集計(cmbYYMM1.Text, cmbYYMM2.Text) <> 0 Then
                        lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                    End If
                Case "ポイント実績表"
                    ' radTOUJITSU.Checked is passed along so the routine receives the same choice
                    ' that selected the picker range above.
                    If ポイント実績表_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE, radTOUJITSU.Checked) <> 0 Then
                        lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                    End If
                Case "入出庫一覧表"
                    ' The raw SelectedIndex is passed here, not a value looked up from M_BSKB_TB
                    ' as in the cases above.
                    If 入出庫一覧表_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE, cmbSHISETSU.SelectedIndex) <> 0 Then
                        lblERRMSG.Text = SYS_PRINT_ERROR : Exit Function
                    End If

            End Select

            ' This line is reached only when the selected routine returned 0 or the mode matched
            ' no case that fails.
            PrintDataSyukei = True

        Catch ex As Exception
            ' Any exception, including a failed CDate parse of the month combos, is reported with
            ' the form and method names, and the function returns False.
            Call ERROR_MESSAGE("frm58月間実績帳票", "PrintDataSyukei", ex.Message)
        End Try
    End Function

End Class
