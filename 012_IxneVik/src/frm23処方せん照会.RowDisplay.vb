' Fills a fixed ten-row grid of parallel label and panel arrays with one page of entries from
' D_MISYU_TB, and sets the two paging buttons from intSYOKAI_PAGE and intSYOKAI_PAGE_MAX. Each row
' takes its remark text, icon, memo panel and background colour from the entry's status fields,
' and GYO_COLOR_SET is the single place that paints a row. Callers must set D_MISYU_TB,
' D_MISYU_CNT and the page numbers before calling MISYU_GAMEN_EDIT. HAIRETSU_CLEAR blanks every
' row, and HAIRETSU_COLOR_RESET only repaints rows white and leaves their text.
Option Strict On

Imports System
Imports System.Web
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32
Imports System.IO.Compression
Imports System.Net.Http

Partial Public Class frm23処方せん照会
    Inherits System.Windows.Forms.Form

#Region "< 共通処理 >"

    Private Sub MISYU_GAMEN_EDIT()
        ' Re-entry guard: a call made while a redraw is running returns at once. The flag is
        ' cleared again after the outer Try, so an exception caught there still releases it.
        If intMISYU_GETALL_KBN = 1 Then Exit Sub
        intMISYU_GETALL_KBN = 1

        lblPAGE.Text = intSYOKAI_PAGE & " / " & intSYOKAI_PAGE_MAX
        TraceOut("MISYU_GAMEN_EDIT " & lblPAGE.Text, 1)
        Try

            ' Disabled buttons are shown DimGray on Silver and enabled ones Black on LightBlue.
            ' With a single page, both buttons are disabled.
            If intSYOKAI_PAGE_MAX = 1 Then
                btnDOWN.ForeColor = Color.DimGray
                btnDOWN.BackColor = Color.Silver
                btnDOWN.Enabled = False

                btnUP.ForeColor = Color.DimGray
                btnUP.BackColor = Color.Silver
                btnUP.Enabled = False
            ElseIf intSYOKAI_PAGE_MAX = 1 Then
                btnDOWN.ForeColor = Color.DimGray
                btnDOWN.BackColor = Color.Silver
                btnDOWN.Enabled = False

                btnUP.ForeColor = Color.DimGray
                btnUP.BackColor = Color.Silver
                btnUP.Enabled = False
            ElseIf intSYOKAI_PAGE = 1 Then
                btnDOWN.ForeColor = Color.Black
                btnDOWN.BackColor = Color.LightBlue
                btnDOWN.Enabled = True

                btnUP.ForeColor = Color.DimGray
                btnUP.BackColor = Color.Silver
                btnUP.Enabled = False
            ElseIf intSYOKAI_PAGE = intSYOKAI_PAGE_MAX Then
                btnDOWN.ForeColor = Color.DimGray
                btnDOWN.BackColor = Color.Silver
                btnDOWN.Enabled = False

                btnUP.ForeColor = Color.Black
                btnUP.BackColor = Color.LightBlue
                btnUP.Enabled = True
            Else
                btnDOWN.ForeColor = Color.Black
                btnDOWN.BackColor = Color.LightBlue
                btnDOWN.Enabled = True

                btnUP.ForeColor = Color.Black
                btnUP.BackColor = Color.LightBlue
                btnUP.Enabled = True
            End If


            Dim intWk As Integer
            ' Logs a mismatch between D_MISYU_CNT and the array length, and swallows any error, so
            ' the check never stops the redraw.
            Try
                If (D_MISYU_CNT <> 0) Then
                    If D_MISYU_CNT <> D_MISYU_TB.Length Then
                        TraceOut("D_MISYU_TB UNMATCH " & D_MISYU_CNT & "<>" & D_MISYU_TB.Length, 0)
                    End If
                End If
            Catch ex As Exception

            End Try

            For ii As Integer = 0 To 9
                ' Maps grid row ii to a table index. For example, page 3, row 4 gives (3-1)*10+4 =
                ' 24.
                intWk = (intSYOKAI_PAGE - 1) * 10 + ii

                ' Rows past the last entry go to the Else branch, which blanks them and paints
                ' them Gainsboro.
                If intWk < D_MISYU_CNT Then


                    Dim CYODT_STRING As String = ""
                    Dim UKENO_STRING As String = ""
                    Dim SEXKB_STRING As String = ""
                    Dim BADAY_STRING As String = ""
                    Dim KANID_STRING As String = ""
                    Dim HOKEN_STRING As String = ""

                    Dim wkNOW_YEAR As String = Mid(D_MISYU_TB(intWk).CHDAT, 1, 4)
                    ' CHDAT is read as yyyyMMdd. A year line is added only when the year differs
                    ' from the current year.
                    If wkNOW_YEAR <> Now.ToString("yyyy") Then
                        CYODT_STRING = CYODT_STRING & Mid(D_MISYU_TB(intWk).CHDAT, 1, 4) & "年  " & vbCrLf
                    End If

                    ' Month and day are converted to numbers and right-aligned to width 2, so "03"
                    ' becomes " 3". The birth date below uses the same slices but without padding.
                    CYODT_STRING = CYODT_STRING & Microsoft.VisualBasic.Right(Space(1) & CStr(CInt(Mid(D_MISYU_TB(intWk).CHDAT, 5, 2))), 2) & "月"
                    CYODT_STRING = CYODT_STRING & Microsoft.VisualBasic.Right(Space(1) & CStr(CInt(Mid(D_MISYU_TB(intWk).CHDAT, 7, 2))), 2) & "日"
                    UKENO_STRING = D_MISYU_TB(intWk).UKENO
                    BADAY_STRING = ""
                    BADAY_STRING = BADAY_STRING & Mid(D_MISYU_TB(intWk).BADAY, 1, 4) & "年" & vbCrLf
                    BADAY_STRING = BADAY_STRING & CInt(Mid(D_MISYU_TB(intWk).BADAY, 5, 2)) & "月"
                    BADAY_STRING = BADAY_STRING & CInt(Mid(D_MISYU_TB(intWk).BADAY, 7, 2)) & "日"

                    SEXKB_STRING = ""
                    ' "1" is shown as male, "2" as female, and any other value as unknown.
                    Select Case D_MISYU_TB(intWk).SEXKB
                        Case "1"
                            SEXKB_STRING = "男"
                        Case "2"
                            SEXKB_STRING = "女"
                        Case Else
                            SEXKB_STRING = "不明"
                    End Select

                    lblCYODT(ii).Text = CYODT_STRING
                    lblUKENO(ii).Text = UKENO_STRING
                    lblKANID(ii).Text = CStr(KANJA_TEST(CInt(D_MISYU_TB(intWk).KANJA)))
                    lblNAMBK(ii).Text = ""
                    lblNAMKA(ii).Text = D_MISYU_TB(intWk).KANKA
                    lblKANNA(ii).Text = D_MISYU_TB(intWk).KANNA
                    lblSEXKB(ii).Text = SEXKB_STRING

                    lblBADAY(ii).Text = BADAY_STRING
                    ' "#,0" shows a zero as "0", while the "#,#" format on the booked total below
                    ' shows a zero as an empty label.
                    lblMISYU(ii).Text = D_MISYU_TB(intWk).MISYU.ToString("#,0")
                    lblHOKEN(ii).Text = ""
                    ' With exactly one record (MCNT1 = 1), the row shows HIYOU_KNAME and no count.
                    ' Otherwise the UKENO label set above is replaced by "----" and the count is
                    ' shown instead.
                    If D_MISYU_TB(intWk).MCNT1 = 1 Then
                        lblKENSU(ii).Text = ""
                        lblHOKEN(ii).Text = D_MISYU_TB(intWk).HIYOU_KNAME
                    Else
                        lblUKENO(ii).Text = "----"
                        lblKENSU(ii).Text = CStr(D_MISYU_TB(intWk).MCNT1)
                    End If

                    lblKEIJO(ii).Text = (D_MISYU_TB(intWk).PAID + D_MISYU_TB(intWk).KAKE).ToString("#,#")


                    ' Marks an entry settled on account when SSETU is positive and SSTAI equals
                    ' the fixed marker string.
                    If D_MISYU_TB(intWk).SSETU > 0 And D_MISYU_TB(intWk).SSTAI = "2999/12/31" Then
                        If D_MISYU_TB(intWk).SSTKB = "" Then
                            ' When SSTKB is still empty, M_SSET_GET is called. On success, the
                            ' name and kind are written back into the table entry, so later
                            ' redraws of that entry skip the lookup.
                            If M_SSET_GET(D_MISYU_TB(intWk).SSETU) = True Then
                                D_MISYU_TB(intWk).SSTNA = M_SSET.D0020
                                D_MISYU_TB(intWk).SSTKB = M_SSET.D0120
                            End If
                        End If
                        ' Kind "1" is labelled as an individual receivable, and any other kind as
                        ' already on account. The settlement name follows on a second line.
                        Select Case D_MISYU_TB(intWk).SSTKB
                            Case "1"
                                lblBIKOU(ii).Text = "【個別売掛】"
                            Case Else
                                lblBIKOU(ii).Text = "売掛済み"
                        End Select

                        lblBIKOU(ii).Text = lblBIKOU(ii).Text & vbCrLf & D_MISYU_TB(intWk).SSTNA
                        ' LOCK equal to MCNT1 marks the whole entry as in accounting. A smaller
                        ' positive LOCK marks it as partly in accounting.
                        If D_MISYU_TB(intWk).LOCK > 0 Then
                            If D_MISYU_TB(intWk).LOCK = D_MISYU_TB(intWk).MCNT1 Then
                                lblBIKOU(ii).Text = lblBIKOU(ii).Text & vbCrLf & "◆会計中◆"
                            Else
                                lblBIKOU(ii).Text = lblBIKOU(ii).Text & vbCrLf & "◆一部会計中◆"
                            End If
                        End If
                    Else

                        ' Paid in full (MISYU = PAID) takes precedence over lock state. A zero
                        ' amount is labelled as no charge, and anything else as paid.
                        If D_MISYU_TB(intWk).MISYU = D_MISYU_TB(intWk).PAID Then
                            If D_MISYU_TB(intWk).MISYU = 0 Then
                                lblBIKOU(ii).Text = "負担金無し"
                            Else
                                lblBIKOU(ii).Text = "入金済み"
                            End If
                        ElseIf D_MISYU_TB(intWk).LOCK > 0 Then
                            If D_MISYU_TB(intWk).LOCK = D_MISYU_TB(intWk).MCNT1 Then
                                lblBIKOU(ii).Text = "◆会計中◆"
                            Else
                                lblBIKOU(ii).Text = "◆一部会計中◆"
                            End If
                        Else
                            ' CHDAT is compared as a string against system setting 282, PARA3.
                            ' Earlier entries are labelled as before operation start with an
                            ' uncollected marker.
                            If D_MISYU_TB(intWk).CHDAT < M_SYSF_TB(282).PARA3 Then
                                lblBIKOU(ii).Text = "運用開始前" & vbCrLf & "◆未収計◆"
                            Else
                                lblBIKOU(ii).Text = ""
                            End If
                        End If
                    End If

                    ' The icon is visible only when setting 252, PARA1, is "1" and the entry is a
                    ' single record.
                    If M_SYSF_TB(252).PARA1 = "1" Then
                        If D_MISYU_TB(intWk).MCNT1 = 1 Then
                            picSANT(ii).Visible = True
                        Else
                            picSANT(ii).Visible = False
                        End If
                    Else
                        picSANT(ii).Visible = False

                    End If


                    ' A nonzero SANT2 switches the icon image on and shows the value with an
                    ' explicit sign, so 2 becomes "+2" and -1 stays "-1".
                    If D_MISYU_TB(intWk).SANT2 <> 0 Then
                        picSANT(ii).Image = picSANT_ON.Image
                        If D_MISYU_TB(intWk).SANT2 > 0 Then
                            lblSANT(ii).Text = "+" & CStr(D_MISYU_TB(intWk).SANT2)
                        Else
                            lblSANT(ii).Text = CStr(D_MISYU_TB(intWk).SANT2)
                        End If
                    Else
                        picSANT(ii).Image = picSANT_OFF.Image
                        lblSANT(ii).Text = ""
                    End If

                    ' This runs after the visibility choice above, so entries before the start
                    ' threshold always hide the icon, whatever the setting says.
                    If D_MISYU_TB(intWk).CHDAT < M_SYSF_TB(282).PARA3 Then
                        picSANT(ii).Visible = False
                    End If


                    ' The memo panel is shown only when RIYU holds text.
                    If D_MISYU_TB(intWk).RIYU = "" Then
                        pnlMEMO(ii).Visible = False
                    Else
                        pnlMEMO(ii).Visible = True
                    End If

                    ' Colours the row last, overriding the default background that the labels
                    ' received from earlier calls.
                    GYO_COLOR(ii, intWk)

                    TraceOut("GYOU=" & ii & " " & D_MISYU_TB(intWk).SYNUM, 1)
                Else
                    lblCYODT(ii).Text = ""
                    lblUKENO(ii).Text = ""
                    lblKANID(ii).Text = ""
                    lblNAMBK(ii).Text = ""
                    lblNAMKA(ii).Text = ""
                    lblKANNA(ii).Text = ""
                    lblHOKEN(ii).Text = ""
                    lblSEXKB(ii).Text = ""
                    lblBADAY(ii).Text = ""
                    lblMISYU(ii).Text = ""
                    lblKENSU(ii).Text = ""
                    lblKEIJO(ii).Text = ""
                    lblBIKOU(ii).Text = ""
                    GYO_COLOR_SET(ii, Color.Gainsboro)
                    picSANT(ii).Visible = False
                    lblSANT(ii).Text = ""
                    pnlMEMO(ii).Visible = False
                End If
            Next
            lblERRMSG.Text = ""
            ' An empty table leaves all ten rows blank and shows "no matching patient found".
            If D_MISYU_CNT = 0 Then
                intMISYU_GETALL_KBN = 0
                lblERRMSG.Text = "該当する患者が見つかりません。"
            End If
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "MISYU_GAMEN_EDIT", ex.Message)
        End Try
        intMISYU_GETALL_KBN = 0
    End Sub

    ''' <summary>
    ''' Picks the row colour in fixed precedence: selected (SELKB "1") gives Salmon, fully locked
    ''' gives Gray, settled (SSETU &gt; 0) gives lblKAKE's back colour. Only after those does it
    ''' compare FUTAN with PAID.
    ''' </summary>
    Private Sub GYO_COLOR(ByVal i As Integer, ByVal j As Integer)
        If D_MISYU_TB(j).SELKB = "1" Then
            GYO_COLOR_SET(i, Color.Salmon)
            Exit Sub
        End If
        If D_MISYU_TB(j).LOCK <> 0 And D_MISYU_TB(j).LOCK = D_MISYU_TB(j).MCNT1 Then
            GYO_COLOR_SET(i, Color.Gray)
            Exit Sub
        End If
        If D_MISYU_TB(j).SSETU > 0 Then
            GYO_COLOR_SET(i, lblKAKE.BackColor)
            Exit Sub
        End If

        ' With no charge, the row is LightGray if nothing was paid and LightYellow otherwise. With
        ' a charge, it is DarkKhaki when fully paid and White when not.
        If D_MISYU_TB(j).FUTAN = 0 Then
            If D_MISYU_TB(j).PAID = 0 Then
                GYO_COLOR_SET(i, Color.LightGray)
            Else
                GYO_COLOR_SET(i, Color.LightYellow)
            End If
        Else
            If D_MISYU_TB(j).FUTAN = D_MISYU_TB(j).PAID Then
                GYO_COLOR_SET(i, Color.DarkKhaki)
            Else
                GYO_COLOR_SET(i, Color.White)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Paints the thirteen text labels plus pnlTECYO and pnlMEMO of row i. picSANT and lblSANT are
    ''' not repainted.
    ''' </summary>
    Private Sub GYO_COLOR_SET(ByVal i As Integer, ByVal SET_COLOR As Color)
        lblCYODT(i).BackColor = SET_COLOR
        lblUKENO(i).BackColor = SET_COLOR
        lblKANID(i).BackColor = SET_COLOR
        lblNAMBK(i).BackColor = SET_COLOR
        lblNAMKA(i).BackColor = SET_COLOR
        lblKANNA(i).BackColor = SET_COLOR
        lblHOKEN(i).BackColor = SET_COLOR
        lblSEXKB(i).BackColor = SET_COLOR
        lblBADAY(i).BackColor = SET_COLOR
        lblMISYU(i).BackColor = SET_COLOR
        lblKENSU(i).BackColor = SET_COLOR
        lblKEIJO(i).BackColor = SET_COLOR
        lblBIKOU(i).BackColor = SET_COLOR

        pnlTECYO(i).BackColor = SET_COLOR
        pnlMEMO(i).BackColor = SET_COLOR

    End Sub

    ''' <summary>
    ''' Unlike the empty rows in MISYU_GAMEN_EDIT, which turn Gainsboro, cleared rows are painted
    ''' White.
    ''' </summary>
    Private Sub HAIRETSU_CLEAR()
        Try

            For ii As Integer = 0 To 9
                lblCYODT(ii).Text = ""
                lblUKENO(ii).Text = ""
                lblKANID(ii).Text = ""
                lblNAMBK(ii).Text = ""
                lblNAMKA(ii).Text = ""
                lblKANNA(ii).Text = ""
                lblHOKEN(ii).Text = ""
                lblSEXKB(ii).Text = ""
                lblBADAY(ii).Text = ""
                lblMISYU(ii).Text = ""
                lblKENSU(ii).Text = ""
                lblKEIJO(ii).Text = ""
                lblBIKOU(ii).Text = ""

                picSANT(ii).Visible = False
                pnlMEMO(ii).Visible = False
                lblSANT(ii).Text = ""

                GYO_COLOR_SET(ii, Color.White)
            Next
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "HAIRETSU_CLEAR", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Restores the white background on all ten rows and keeps their text, for example to drop the
    ''' selection colour.
    ''' </summary>
    Private Sub HAIRETSU_COLOR_RESET()
        Try
            For ii As Integer = 0 To 9
                GYO_COLOR_SET(ii, Color.White)
            Next
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "HAIRETSU_COLOR_RESET", ex.Message)
        End Try
    End Sub

#End Region

#Region "< 起動処理 >"


#End Region

End Class
