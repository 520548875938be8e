' Draws a one-page dispensing receipt for the current prescription record and sends it either to a
' print preview or straight to the printer, then closes the form. The Load handler picks the
' output from SYS_CHOZAIN_PRINT. Both paths first set printer, orientation and paper through
' SET_PAPER_SIZE and stop with a warning dialog if that fails. Each PrintPage event runs
' CHOZAI_RYOSYUSYO, which reads prescriber details from D_SIPS, builds date, insurance and
' receipt-number strings, then draws one of five layouts selected by M_SYSF_TB(286).PARA1. Every
' drawing helper adds the form-level PRT_LEFT and PRT_TOP offsets, which each layout sets before
' its first draw call.
Option Strict Off
Option Explicit On
Imports ADODB
Imports System
Imports System.Drawing
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic

Public Class frm25調剤領収証印刷
    '-----------------------------------------------------------------------------------------------------------------------------------
    Private m_currentPage As Integer = 0
    Private m_FromPage As Integer = 0
    Private m_ToPage As Integer = 0
    Private m_currentLine As Integer = 0
    '-----------------------------------------------------------------------------------------------------------------------------------
    Public PRT_TOP As Integer
    ''' <summary>
    ''' PRT_LEFT and PRT_TOP are page offsets added to every coordinate passed to PRINT_STRING,
    ''' PRINT_LINE, PRINT_TATE_LINE and PRINT_YOKO_LINE. CHOZAI_RYOSYUSYO overwrites both at the
    ''' start of each layout, so a layout's whole drawing shifts when only these two values change.
    ''' For example, with PRT_LEFT 120 an X of 300 lands at 420.
    ''' </summary>
    Public PRT_LEFT As Integer
    '***************************************************************************************
    '* レポート出力setup(INIT)
    '***************************************************************************************
    Private Sub frmREPORT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'プリントオブジェクトの実例（Font,Pen,Brushes）
        P1B.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
        ' Load sets up the pens, runs preview or print to completion and then closes the form, so
        ' the form only hosts the print components. Flat caps end solid lines at their given
        ' endpoints without extending past them, which keeps table borders from overshooting at
        ' corners.
        P1B.EndCap = System.Drawing.Drawing2D.LineCap.Flat
        P1B.StartCap = System.Drawing.Drawing2D.LineCap.Flat
        ' P1D is the pen the line helpers use when asked for style "D". Making it dashed here is
        ' what turns those calls into the dashed row separators of the PH and MI tables.
        P1D.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        '　横・縦指定
        PrintDocument1.DefaultPageSettings.Landscape = False

        ' Both calls block until they finish: the preview dialog is modal and PrintDocument.Print
        ' runs the whole job on this thread. Any other value of SYS_CHOZAIN_PRINT draws nothing,
        ' and the form just closes.
        If SYS_CHOZAIN_PRINT = "PREVIEW" Then
            Call btnPREVIEW_Click()
        ElseIf SYS_CHOZAIN_PRINT = "PRINT" Then
            Call btnPRINT_Click(sender, e)
        End If

        ' Close runs after either output has returned, including when output was skipped by a
        ' paper-size failure or ended in the warning dialog.
        Me.Close()
    End Sub
    '***************************************************************************************
    '* レポート出力：PREVIEW
    '***************************************************************************************
    Private Sub btnPREVIEW_Click()

        '2014.06.26  UPD START
        My.Application.DoEvents()

        ' Preview path: DoEvents lets pending window messages run before the wait cursor appears.
        ' The receipt itself is not drawn here; the preview dialog raises PrintPage, and that
        ' event draws it.
        Cursor = Cursors.WaitCursor

        '-------------------------------------------------------------------------------
        '   初期処理
        '-------------------------------------------------------------------------------
        m_currentPage = 0
        m_currentLine = -1

        '---------------------------------------------------------------------
        '   用紙設定情報
        '---------------------------------------------------------------------
        '用紙サイズ
        If M_SYSF_TB(252).PARA4 = "A4" Then
            ' Orientation follows the paper size alone: "A4" gives portrait (縦), and any other
            ' value, such as "A5" or "RS", gives landscape (横). The result goes into the shared
            ' SYS_PRINT_PAPER_MUKI, which SET_PAPER_SIZE reads directly, so it must be assigned
            ' before that call.
            SYS_PRINT_PAPER_MUKI = "縦"
        Else
            SYS_PRINT_PAPER_MUKI = "横"
        End If
        ' The printer name depends on SYS_POS_OYA: "1" uses M_SYSF_TB(252).PARA2, and anything
        ' else uses M_SYSF_TB(254).PARA1. The paper size comes from M_SYSF_TB(252).PARA4 in both
        ' cases. The direct-print path below always uses M_SYSF_TB(252).PARA2.
        If SYS_POS_OYA = "1" Then
            If SET_PAPER_SIZE(M_SYSF_TB(252).PARA2, M_SYSF_TB(252).PARA4, SYS_PRINT_PAPER_MUKI) = False Then
                ' On failure, the warning title and lines go into the shared frm91KAKUNIN_* values
                ' and SYS_BLACKBACK_FORM before the modal frm01BACKFORM is shown. MSG3 is set to
                ' an empty string so it holds no text from an earlier warning. Exit Sub skips the
                ' preview entirely.
                frm91KAKUNIN_TITLE = "警告"
                frm91KAKUNIN_MSG1 = "指定のプリンター又は用紙サイズが"
                frm91KAKUNIN_MSG2 = "見つかりません。"
                frm91KAKUNIN_MSG3 = ""
                SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                Dim frmBACK As New frm01BACKFORM()
                frmBACK.ShowDialog()
                Exit Sub
            End If
        Else
            If SET_PAPER_SIZE(M_SYSF_TB(254).PARA1, M_SYSF_TB(252).PARA4, SYS_PRINT_PAPER_MUKI) = False Then
                frm91KAKUNIN_TITLE = "警告"
                frm91KAKUNIN_MSG1 = "指定のプリンター又は用紙サイズが"
                frm91KAKUNIN_MSG2 = "見つかりません。"
                frm91KAKUNIN_MSG3 = ""
                SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                Dim frmBACK As New frm01BACKFORM()
                frmBACK.ShowDialog()
                Exit Sub
            End If
        End If

        'PRINT PREVIEW
        With PrintPreviewDialog1
            ' The dialog renders PrintDocument1 itself, raising BeginPrint and PrintPage when it
            ' builds the preview and again if the user prints from it. CHOZAI_RYOSYUSYO can
            ' therefore run more than once for one preview.
            .Document = PrintDocument1
            .ShowIcon = True
            .UseAntiAlias = True
            .StartPosition = FormStartPosition.CenterParent
            .SetBounds(0, 0, 850, 620)
            ' A zoom of 1.0 shows the page at 100 percent inside the 850 by 620 dialog.
            .PrintPreviewControl.Zoom = 1.0
        End With
        Try
            ' Exceptions raised while the preview is built or printed from the dialog are caught
            ' here, so they end in the warning dialog instead of propagating out of Load.
            PrintPreviewDialog1.ShowDialog(Me)

        Catch ex As Exception
            frm91KAKUNIN_TITLE = "警告"  '2902-5
            ' The exception message is split across the two message lines. Characters 1 to 40 go
            ' into MSG2 and the rest into MSG3, so a 55-character message gives 40 and 15. A
            ' message of 40 or fewer characters leaves MSG3 empty, because Mid returns an empty
            ' string when the start lies past the end.
            frm91KAKUNIN_MSG1 = "調剤領収書の印刷" + "に失敗しました。"
            frm91KAKUNIN_MSG2 = Mid(ex.Message, 1, 40)
            frm91KAKUNIN_MSG3 = Mid(ex.Message, 41)
            SYS_BLACKBACK_FORM = "frm91KAKUNIN"
            Dim frmBACK As New frm01BACKFORM()
            frmBACK.ShowDialog()
        End Try
        Cursor = System.Windows.Forms.Cursors.Default
        '2014.06.26  UPD E N D

    End Sub

    '***************************************************************************************
    '* レポート出力：PRINT
    '***************************************************************************************
    Private Sub btnPRINT_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        '2014.06.26  Add

        My.Application.DoEvents()

        ' Print path: the setup matches the preview, except that the printer is always
        ' M_SYSF_TB(252).PARA2 and there is no SYS_POS_OYA branch. The TraceOut here and the one
        ' after Print bracket the whole job.
        Cursor = Cursors.WaitCursor

        TraceOut("印刷クリック", 0)

        '-------------------------------------------------------------------------------
        '   初期処理
        '-------------------------------------------------------------------------------
        m_currentPage = 0
        m_currentLine = -1

        '-------------------------------------------------------------------------------
        '   REPORT出力(指示を出すのみ)
        '-------------------------------------------------------------------------------
        '---------------------------------------------------------------------
        '   用紙設定情報
        '---------------------------------------------------------------------
        '用紙サイズ
        If M_SYSF_TB(252).PARA4 = "A4" Then
            SYS_PRINT_PAPER_MUKI = "縦"
        Else
            SYS_PRINT_PAPER_MUKI = "横"
        End If

        ' A False result stops printing before anything is sent. It comes from no matching A4/A5
        ' entry in the driver's paper list, a size string other than A4, A5 or RS, or an exception
        ' inside SET_PAPER_SIZE.
        If SET_PAPER_SIZE(M_SYSF_TB(252).PARA2, M_SYSF_TB(252).PARA4, SYS_PRINT_PAPER_MUKI) = False Then
            frm91KAKUNIN_TITLE = "警告"
            frm91KAKUNIN_MSG1 = "指定のプリンター又は用紙サイズが"
            frm91KAKUNIN_MSG2 = "見つかりません。"
            frm91KAKUNIN_MSG3 = ""
            SYS_BLACKBACK_FORM = "frm91KAKUNIN"
            Dim frmBACK As New frm01BACKFORM()
            frmBACK.ShowDialog()
            Exit Sub
        End If

        Try
            ' Print sends the job to the selected printer immediately, with no print dialog. It
            ' raises PrintPage on this thread before returning, so an exception thrown while
            ' drawing also lands in the Catch below.
            PrintDocument1.Print()
        Catch ex As Exception
            frm91KAKUNIN_TITLE = "警告"   '2902-5
            frm91KAKUNIN_MSG1 = "調剤領収書の印刷" + "に失敗しました。"
            frm91KAKUNIN_MSG2 = Mid(ex.Message, 1, 40)
            frm91KAKUNIN_MSG3 = Mid(ex.Message, 41)
            SYS_BLACKBACK_FORM = "frm91KAKUNIN"
            Dim frmBACK As New frm01BACKFORM()
            frmBACK.ShowDialog()
        End Try

        ' This line sits after the Try block, so it is logged whether printing succeeded or
        ' failed.
        TraceOut("調剤領収証　印刷終了", 0)

        Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    '***************************************************************************************
    '* レポート出力：FORMAT設定
    '***************************************************************************************
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint

    End Sub

    '***************************************************************************************
    '* レポート出力：デザインDRAW
    '***************************************************************************************
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' Each page event goes straight to CHOZAI_RYOSYUSYO, which always marks this page as the
        ' last one.
        CHOZAI_RYOSYUSYO(sender, e)

    End Sub

    ''' <summary>
    ''' Draws the whole receipt onto one page. It first fixes the receipt number and loads
    ''' prescriber name and department from D_SIPS. It then fills the shared PRT_* strings (slash
    ''' dates, insurance type, burden rate, insured or family) and branches on M_SYSF_TB(286).PARA1
    ''' to one layout. Amounts come from DM_RZPT_PRT fields, the patient name from DM_KNJA, and the
    ''' shop name, address and phone lines from M_SYSF_TB(2) and M_SYSF_TB(3).
    ''' </summary>
    Private Sub CHOZAI_RYOSYUSYO(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim wrkReceiptno As String
        Dim w_Font As String
        Dim font12 As Font
        Dim font14 As Font
        Dim font16 As Font
        Dim font16S As Font
        Dim font24 As Font
        Dim fontM12 As Font
        Dim fontM14 As Font
        Dim fontM16 As Font
        Dim fontM16S As Font
        Dim fontM24 As Font

        Dim wrkRec As ADODB.Recordset

        Dim wrkHAYMD As String
        Dim wrkCHYMD As String
        Dim wrkTEL As String
        Dim wrkFAX As String

        Dim wStrCHUI As String  '2707-5

        '---2902 S

        If URIAGE_MAIN.RESNO = 0 Then URIAGE_MAIN.RESNO = GET_RECEIPT_NO(1, False)
        ' A number is fetched only while URIAGE_MAIN.RESNO is still 0, so later page events reuse
        ' the same value and never fetch a second one. The printed number joins SYS_EDATE,
        ' SYS_POS_NO and RESNO padded to four digits. RESNO 7 becomes 0007, while 12345 stays five
        ' digits, because D4 pads but never truncates.
        wrkReceiptno = SYS_EDATE & "-" & SYS_POS_NO & "-" & URIAGE_MAIN.RESNO.ToString("D4")

        '----2902 E

        w_Font = "ＭＳ Ｐ明朝"
        ' Sizes are in points, so font12 is 9 pt and font16S is 14 pt, all bold. Of this set, the
        ' SS and default layouts use font12, font16 and font16S; every other call passes its font
        ' in directly.
        font12 = New Font("ＭＳ ゴシック", 9, FontStyle.Bold)
        font14 = New Font("ＭＳ ゴシック", 10, FontStyle.Bold)
        font16 = New Font("ＭＳ ゴシック", 11, FontStyle.Bold)
        font16S = New Font("ＭＳ ゴシック", 14, FontStyle.Bold)
        font24 = New Font("ＭＳ ゴシック", 16, FontStyle.Bold)

        fontM12 = New Font(w_Font, 9, FontStyle.Bold)
        fontM14 = New Font(w_Font, 10, FontStyle.Bold)
        fontM16 = New Font(w_Font, 11, FontStyle.Bold)
        fontM16S = New Font(w_Font, 14, FontStyle.Bold)
        fontM24 = New Font(w_Font, 16, FontStyle.Bold)

        '-----------------------------------------------------------------------
        'DBアクセスーーーーーーーーー
        Dim SQLstring As String

        SQLstring = ""
        SQLstring = SQLstring & "SELECT * FROM " & "D_SIPS"
        SQLstring = SQLstring & " WHERE D2020 = ?"
        Dim wrkCmd As New ADODB.Command
        wrkCmd.ActiveConnection = MSTDB
        wrkCmd.CommandText = SQLstring
        ' The prescription key D0020 is bound to the single ? placeholder as a wide-string input
        ' parameter of up to 255 characters. The key value is therefore passed separately and not
        ' pasted into the SQL text.
        wrkCmd.Parameters.Append(wrkCmd.CreateParameter("D2020", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, DM_RZPT_PRT.D0020))
        wrkRec = wrkCmd.Execute()

        '処方医氏名、処方医科名がDBに存在すれば,設定
        DM_RZPT_PRT.DOCTR = ""
        ' Both prescriber fields are cleared first, so when no D_SIPS row matches they print as
        ' empty rather than carrying over values from the previous receipt.
        DM_RZPT_PRT.SINKA = ""

        With wrkRec
            ' Only the first matching row is read. A DBNull column becomes an empty string; any
            ' other Variant value is assigned to a String through the implicit conversion that
            ' Option Strict Off permits.
            If Not .EOF Then
                If IsDBNull(wrkRec.Fields("D2200").Value) Then
                    DM_RZPT_PRT.SINKA = ""
                Else
                    DM_RZPT_PRT.SINKA = wrkRec.Fields("D2200").Value
                End If
                If IsDBNull(wrkRec.Fields("D2250").Value) Then
                    DM_RZPT_PRT.DOCTR = ""
                Else
                    DM_RZPT_PRT.DOCTR = wrkRec.Fields("D2250").Value
                End If
            End If
        End With
        ' SYS_EDATE and D0060 are cut as 8-character year-month-day strings: Mid takes 4, 2 and 2
        ' characters and joins them with slashes, so "12345678" becomes "1234/56/78". A shorter
        ' string yields shorter or empty pieces, because Mid does not fail past the end.
        PRT_HADAT = Mid(SYS_EDATE, 1, 4) & "/" & Mid(SYS_EDATE, 5, 2) & "/" & Mid(SYS_EDATE, 7, 2)
        PRT_CHDAT = Mid(DM_RZPT_PRT.D0060, 1, 4) & "/" & Mid(DM_RZPT_PRT.D0060, 5, 2) & "/" & Mid(DM_RZPT_PRT.D0060, 7, 2)

        '-----------------------------------------------------------------------

        wrkHAYMD = EDIT_WAREKI(SYS_EDATE, 0, 0)
        ' The same two dates are also passed through EDIT_WAREKI. The EM, PH and MI layouts print
        ' these forms, while SS and the default layout print the slash forms built above.
        wrkCHYMD = EDIT_WAREKI(DM_RZPT_PRT.D0060, 0, 0)


        '2902-5
        PRT_HOKEN = ""
        ' The one-character cost code D0030 maps to a full insurance name. Any code not listed,
        ' including an empty one, leaves PRT_HOKEN empty and the cell prints blank. The EM layout
        ' replaces this value with short marks later on.
        Select Case DM_RZPT_PRT.D0030
            Case "1"
                PRT_HOKEN = "社保"
            Case "2"
                PRT_HOKEN = "国保"
            Case "3"
                PRT_HOKEN = "労災"
            Case "4"
                PRT_HOKEN = "自賠"
            Case "5"
                PRT_HOKEN = "公害"
            Case "6"
                PRT_HOKEN = "自費"
            Case "7"
                PRT_HOKEN = "介護"
            Case "A"
                PRT_HOKEN = "後期高齢者"
        End Select

        ' The burden rate prints as stored with a percent sign: D0040 "30" gives "30%".
        PRT_FUTAN = DM_RZPT_PRT.D0040 & "%"

        PRT_HONKA = ""
        ' D0050 "1" selects 本人 and "2" selects 家族. Any other value leaves PRT_HONKA empty.
        Select Case DM_RZPT_PRT.D0050
            Case "1"
                PRT_HONKA = "本人"
            Case "2"
                PRT_HONKA = "家族"
        End Select

        '   電話番号      20121001
        wrkTEL = ADD_TEXT_STRING("TEL", M_SYSF_TB(2).PARA4)
        ' wrkTEL and wrkFAX are used only by the EM layout (both) and the PH layout (wrkTEL only).
        ' SS and the default layout add their own TEL/FAX prefix to the raw numbers, and MI prints
        ' the raw numbers unchanged.
        wrkFAX = ADD_TEXT_STRING("FAX", M_SYSF_TB(3).PARA4)

        Dim sf As StringFormat
        sf = New StringFormat
        sf.Alignment = StringAlignment.Far

        ' The layout is chosen by comparing M_SYSF_TB(286).PARA1 with four constants. Any other
        ' value, including an empty one, falls through to the default layout at the end. Each
        ' branch declares its own wrkY, which VB allows because every Case block is a separate
        ' scope.
        Select Case M_SYSF_TB(286).PARA1

            Case RESECON_EM
                '------------------------------------------------------------------------------------------------------------
                '領収書のレイアウト調整
                PRT_TOP = 120   ' 120
                ' EM layout: the patient block sits top left, issue and prescriber lines top
                ' right, and a six-row grid of points and yen amounts below. All coordinates below
                ' are relative to (120, 120).
                PRT_LEFT = 120

                Call PRINT_STRING(e, "領収証", F(22, "M", ""), "LEFT", 90, 0, 30, 200)
                Call PRINT_STRING(e, wrkHAYMD & "　発行", F(10, "M", ""), "LEFT", 300, 0, 30, 250)

                Call PRINT_STRING(e, wrkCHYMD & "　調剤済", F(10, "M", ""), "LEFT", 300, 16, 30, 250)

                '      処方医：氏名(科目)　追加

                Call PRINT_STRING(e, "処方箋発行医療機関名：", F(10, "M", ""), "LEFT", 300, 32, 30, 200)

                ' The issuing institution's name prints only when M_IKKN_GET finds the D1050 code.
                ' Otherwise the line under its label stays empty.
                If M_IKKN_GET(DM_RZPT_PRT.D1050) Then
                    Call PRINT_STRING(e, M_IKKN.D0020, F(10, "M", ""), "LEFT", 320, 48, 30, 300)
                End If

                ' The department appears in parentheses only when one was found. Doctor X with
                ' department Y prints "処方医：X(Y)"; with no department it prints "処方医：X".
                If DM_RZPT_PRT.SINKA = "" Then
                    Call PRINT_STRING(e, "処方医：" & DM_RZPT_PRT.DOCTR, F(10, "M", ""), "LEFT", 300, 64, 30, 300)
                Else
                    Call PRINT_STRING(e, "処方医：" & DM_RZPT_PRT.DOCTR & "(" & DM_RZPT_PRT.SINKA & ")", F(10, "M", ""), "LEFT", 300, 64, 30, 300)
                End If

                '患者
                If DM_KNJA_GET(DM_RZPT_PRT.D0010, "") = False Then
                    ' When the patient lookup fails, visible placeholders replace both name
                    ' fields, so the receipt never shows whatever DM_KNJA held before.
                    DM_KNJA.D0020 = "--------------------"
                    DM_KNJA.D0030 = "？？？？？"
                End If

                ' This layout prints a short insurance mark: one character for the type, followed
                ' by 本 or 家 from D0050. D0030 "2" with D0050 "1" gives "国本", and codes 4 and 6
                ' both give 自. PRT_HOKEN is shared, so it keeps this short form after the page is
                ' drawn until the full name is rebuilt at the top of the next page.
                PRT_HOKEN = ""
                Select Case DM_RZPT_PRT.D0030
                    Case "1"
                        PRT_HOKEN = "社"
                    Case "2"
                        PRT_HOKEN = "国"
                    Case "3"
                        PRT_HOKEN = "労"
                    Case "4"
                        PRT_HOKEN = "自"
                    Case "5"
                        PRT_HOKEN = "公"
                    Case "6"
                        PRT_HOKEN = "自"
                    Case "7"
                        PRT_HOKEN = "介"
                    Case "A"
                        PRT_HOKEN = "後"
                End Select

                Select Case DM_RZPT_PRT.D0050
                    Case "1"
                        PRT_HOKEN = PRT_HOKEN & "本"
                    Case "2"
                        PRT_HOKEN = PRT_HOKEN & "家"
                End Select

                ' Patient block at x 0: rows at y 38, 60 and 82, each 20 high, stack the name
                ' reading, the name and the insurance mark above the grid that starts at y 105.
                Call PRINT_STRING(e, DM_KNJA.D0020, F(14, "M", ""), "LEFT", 0, 38, 20, 270)
                Call PRINT_STRING(e, DM_KNJA.D0030 & "様", F(14, "M", ""), "LEFT", 0, 60, 20, 270)
                Call PRINT_STRING(e, PRT_HOKEN, F(14, "M", ""), "LEFT", 0, 82, 20, 150)

                Dim wrkY As Integer
                ' All grid positions below are offsets from wrkY, so moving the whole table only
                ' requires changing this value.
                wrkY = 105
                Call PRINT_TATE_LINE(e, 1, wrkY, 132, 0, "")
                Call PRINT_TATE_LINE(e, 1, wrkY, 132, 105, "")
                Call PRINT_TATE_LINE(e, 1, wrkY, 132, 210, "")
                Call PRINT_TATE_LINE(e, 1, wrkY, 132, 315, "")
                ' The grid has six rows 22 high, from y 105 to 237. The borders at x 0, 105, 210,
                ' 315 and 570 run the full 132, but the one at 465 stops after 88. In the last two
                ' rows, the 領収金額 cell therefore spans from 315 to 570.
                Call PRINT_TATE_LINE(e, 1, wrkY, 88, 465, "")
                Call PRINT_TATE_LINE(e, 1, wrkY, 132, 570, "")

                ' Horizontal rules are drawn every 22 units, from wrkY to wrkY + 132, across the
                ' full width from 0 to 570.
                Call PRINT_YOKO_LINE(e, 1, 0, 570, wrkY, "")
                Call PRINT_YOKO_LINE(e, 1, 0, 570, wrkY + 22, "")
                Call PRINT_YOKO_LINE(e, 1, 0, 570, wrkY + 44, "")
                Call PRINT_YOKO_LINE(e, 1, 0, 570, wrkY + 66, "")
                Call PRINT_YOKO_LINE(e, 1, 0, 570, wrkY + 88, "")
                Call PRINT_YOKO_LINE(e, 1, 0, 570, wrkY + 110, "")
                Call PRINT_YOKO_LINE(e, 1, 0, 570, wrkY + 132, "")

                Call PRINT_STRING(e, "調剤技術料", F(11, "M", ""), "CENTER", 0, wrkY + 2, 20, 100)
                Call PRINT_STRING(e, "薬学管理料", F(11, "M", ""), "CENTER", 105, wrkY + 2, 20, 100)
                Call PRINT_STRING(e, "薬剤料", F(11, "M", ""), "CENTER", 210, wrkY + 2, 20, 100)
                Call PRINT_STRING(e, "特定保険医療材料料", F(11, "M", ""), "CENTER", 315, wrkY + 2, 20, 150)
                Call PRINT_STRING(e, "保険合計点", F(11, "M", ""), "CENTER", 470, wrkY + 2, 20, 100)

                ' Row two holds the four point values with thousands separators, so 1234 prints as
                ' "1,234点".
                Call PRINT_STRING(e, DM_RZPT_PRT.D0080.ToString("#,0") & "点", F(13, "M", ""), "CENTER", 0, wrkY + 25, 20, 100)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0090.ToString("#,0") & "点", F(13, "M", ""), "CENTER", 105, wrkY + 25, 20, 100)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0100.ToString("#,0") & "点", F(13, "M", ""), "CENTER", 210, wrkY + 25, 20, 100)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0110.ToString("#,0") & "点", F(13, "M", ""), "CENTER", 315, wrkY + 25, 20, 150)

                Dim wGOUKEI_TEN As Integer
                ' The insurance total is the plain sum of the four point fields, for example 120 +
                ' 45 + 300 + 0 = 465 printed as "465点". It is computed here, not read from the
                ' record.
                wGOUKEI_TEN = DM_RZPT_PRT.D0080 + DM_RZPT_PRT.D0090 + DM_RZPT_PRT.D0100 + DM_RZPT_PRT.D0110
                Call PRINT_STRING(e, wGOUKEI_TEN.ToString("#,0") & "点", F(13, "M", ""), "CENTER", 470, wrkY + 25, 20, 100)

                Call PRINT_STRING(e, "患者負担割", F(11, "M", ""), "CENTER", 0, wrkY + 47, 20, 100)
                Call PRINT_STRING(e, "定率負担金", F(11, "M", ""), "CENTER", 105, wrkY + 47, 20, 100)
                Call PRINT_STRING(e, "(請求調整額)", F(11, "M", ""), "CENTER", 210, wrkY + 47, 20, 100)
                Call PRINT_STRING(e, "評価療養・選定療養", F(11, "M", ""), "CENTER", 315, wrkY + 47, 20, 150)
                Call PRINT_STRING(e, "その他", F(11, "M", ""), "CENTER", 470, wrkY + 47, 20, 100)

                ' Row four holds the burden rate, the patient share D0140 and a fixed "0円"
                ' adjustment. D0120 is shown under both 評価療養・選定療養 and その他.
                Call PRINT_STRING(e, DM_RZPT_PRT.D0040 & "%", F(13, "M", ""), "CENTER", 0, wrkY + 70, 20, 100)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0140.ToString("#,0") & "円", F(13, "M", ""), "CENTER", 105, wrkY + 70, 20, 100)
                Call PRINT_STRING(e, "0円", F(13, "M", ""), "CENTER", 210, wrkY + 70, 20, 100)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0120.ToString("#,0") & "円", F(13, "M", ""), "CENTER", 315, wrkY + 70, 20, 150)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0120.ToString("#,0") & "円", F(13, "M", ""), "CENTER", 470, wrkY + 70, 20, 100)

                ' 前回未収金 and 今回未収金 print a fixed "0円". 請求金額 and 領収金額 both print D0180.
                Call PRINT_STRING(e, "前回未収金", F(11, "M", ""), "CENTER", 0, wrkY + 90, 20, 100)
                Call PRINT_STRING(e, "請求金額", F(11, "M", ""), "CENTER", 105, wrkY + 90, 20, 100)
                Call PRINT_STRING(e, "今回未収金", F(11, "M", ""), "CENTER", 210, wrkY + 90, 20, 100)
                ' 領収金額 gets a 250-wide box, so its label and the amount below it are centred
                ' across the merged cell from 315 to 565.
                Call PRINT_STRING(e, "領収金額", F(11, "M", ""), "CENTER", 315, wrkY + 90, 20, 250)

                Call PRINT_STRING(e, "0円", F(13, "M", ""), "CENTER", 0, wrkY + 113, 20, 100)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0180.ToString("#,0") & "円", F(13, "M", ""), "CENTER", 105, wrkY + 113, 20, 100)
                Call PRINT_STRING(e, "0円", F(13, "M", ""), "CENTER", 210, wrkY + 113, 20, 100)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0180.ToString("#,0") & "円", F(13, "M", ""), "CENTER", 315, wrkY + 113, 20, 250)

                ' The receipt number, shop lines and TEL/FAX sit at fixed y positions below the
                ' grid, independent of wrkY.
                Call PRINT_STRING(e, wrkReceiptno, F(8, "", ""), "LEFT", 0, 240, 15, 200)

                Call PRINT_STRING(e, M_SYSF_TB(2).PARA2, F(10, "M", ""), "LEFT", 210, 260, 15, 500)
                Call PRINT_STRING(e, M_SYSF_TB(2).PARA3, F(10, "M", ""), "LEFT", 210, 275, 15, 500)
                Call PRINT_STRING(e, M_SYSF_TB(2).PARA1, F(16, "M", ""), "LEFT", 210, 290, 25, 500)
                Call PRINT_STRING(e, wrkTEL, F(10, "M", ""), "LEFT", 210, 315, 15, 300)
                Call PRINT_STRING(e, wrkFAX, F(10, "M", ""), "LEFT", 360, 315, 15, 300)

                wStrCHUI = "※厚生労働省が定める診療報酬や薬価等には、医療機関等が仕入れ時に負担する消費税が反映されています。"
                ' The notice starts at x -50, which is 70 from the page edge when PRT_LEFT is 120.
                ' It gets a 700-wide box for the long sentence.
                Call PRINT_STRING(e, wStrCHUI, F(10, "PM", ""), "LEFT", -50, 350, 15, 700)

            Case RESECON_PH
                '領収書のレイアウト調整
                PRT_TOP = 20   ' 120
                ' PH layout: a points table and a tax table on the left, a yen table on the right,
                ' the received amount beneath it and the shop block at the bottom right. All of it
                ' is shifted by (100, 20).
                PRT_LEFT = 100


                Call PRINT_STRING(e, "領　　収　　証", F(18, "M", ""), "LEFT", 220, 0, 30, 200)
                Call PRINT_STRING(e, wrkHAYMD & "　発行", F(10, "M", ""), "LEFT", 490, 0, 30, 250)
                Call PRINT_STRING(e, wrkCHYMD & "　調剤済", F(10, "M", ""), "LEFT", 490, 16, 30, 250)

                '患者
                If DM_KNJA_GET(DM_RZPT_PRT.D0010, "") = False Then
                    DM_KNJA.D0020 = "--------------------"
                    DM_KNJA.D0030 = "？？？？？"
                End If
                ' An x of -40 moves the patient block 40 units left of PRT_LEFT, to 60 from the
                ' page edge. The patient number printed here also comes from DM_KNJA.
                Call PRINT_STRING(e, DM_KNJA.D0010, F(10, "M", ""), "LEFT", -40, 42, 20, 270)
                Call PRINT_STRING(e, DM_KNJA.D0020, F(10, "M", ""), "LEFT", -40, 66, 20, 270)
                Call PRINT_STRING(e, DM_KNJA.D0030 & " 様", F(14, "M", ""), "LEFT", -40, 90, 20, 270)

                Dim wrkY As Integer
                ' Points table with five rows 32 high. The rules at wrkY + 128 and + 130 form a
                ' double line above the total row, and the three vertical borders run the full 162
                ' to meet the closing rule.
                wrkY = 125
                Call PRINT_TATE_LINE(e, 1, wrkY, 162, 0, "")
                Call PRINT_TATE_LINE(e, 1, wrkY, 162, 150, "")
                Call PRINT_TATE_LINE(e, 1, wrkY, 162, 300, "")

                Call PRINT_YOKO_LINE(e, 1, 0, 300, wrkY, "")
                ' Separators between item rows use the dashed pen ("D"); the outer rules and the
                ' total rules stay solid.
                Call PRINT_YOKO_LINE(e, 1, 0, 300, wrkY + 32, "D")
                Call PRINT_YOKO_LINE(e, 1, 0, 300, wrkY + 64, "D")
                Call PRINT_YOKO_LINE(e, 1, 0, 300, wrkY + 96, "D")
                Call PRINT_YOKO_LINE(e, 1, 0, 300, wrkY + 128, "")
                Call PRINT_YOKO_LINE(e, 1, 0, 300, wrkY + 130, "")
                Call PRINT_YOKO_LINE(e, 1, 0, 300, wrkY + 162, "")

                Call PRINT_STRING(e, "調 剤 技 術 料", F(11, "M", ""), "CENTER", 0, wrkY + 10, 20, 150)
                Call PRINT_STRING(e, "薬 学 管 理 料", F(11, "M", ""), "CENTER", 0, wrkY + 42, 20, 150)
                Call PRINT_STRING(e, "薬　　剤　　料", F(11, "M", ""), "CENTER", 0, wrkY + 74, 20, 150)
                Call PRINT_STRING(e, "特定保険医療材料料", F(11, "M", ""), "CENTER", 0, wrkY + 106, 20, 150)
                Call PRINT_STRING(e, "合　　　計", F(11, "M", ""), "CENTER", 0, wrkY + 140, 20, 150)

                Dim wGOUKEI_TEN As Integer
                wGOUKEI_TEN = DM_RZPT_PRT.D0080 + DM_RZPT_PRT.D0090 + DM_RZPT_PRT.D0100 + DM_RZPT_PRT.D0110

                ' Points are right-aligned in a 140-wide box starting at x 150, so each ends 10
                ' units before the border at 300.
                Call PRINT_STRING(e, DM_RZPT_PRT.D0080.ToString("#,0") & "点", F(11, "M", ""), "RIGHT", 150, wrkY + 10, 20, 140)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0090.ToString("#,0") & "点", F(11, "M", ""), "RIGHT", 150, wrkY + 42, 20, 140)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0100.ToString("#,0") & "点", F(11, "M", ""), "RIGHT", 150, wrkY + 74, 20, 140)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0110.ToString("#,0") & "点", F(11, "M", ""), "RIGHT", 150, wrkY + 106, 20, 140)
                Call PRINT_STRING(e, wGOUKEI_TEN.ToString("#,0") & "点", F(11, "M", ""), "RIGHT", 150, wrkY + 140, 20, 140)

                ' The tax table starts at y 300. It has four rows whose values are always printed
                ' as a fixed "0円".
                wrkY = 300
                Call PRINT_TATE_LINE(e, 1, wrkY, 128, 0, "")
                Call PRINT_TATE_LINE(e, 1, wrkY, 128, 150, "")
                Call PRINT_TATE_LINE(e, 1, wrkY, 128, 300, "")

                Call PRINT_YOKO_LINE(e, 1, 0, 300, wrkY, "")
                Call PRINT_YOKO_LINE(e, 1, 0, 300, wrkY + 32, "D")
                Call PRINT_YOKO_LINE(e, 1, 0, 300, wrkY + 64, "D")
                Call PRINT_YOKO_LINE(e, 1, 0, 300, wrkY + 96, "D")
                Call PRINT_YOKO_LINE(e, 1, 0, 300, wrkY + 128, "")

                Call PRINT_STRING(e, "内 税 対 象 額", F(11, "M", ""), "CENTER", 0, wrkY + 10, 20, 150)
                Call PRINT_STRING(e, "非 課 税 対 象 額", F(11, "M", ""), "CENTER", 0, wrkY + 42, 20, 150)
                Call PRINT_STRING(e, "外 税 対 象 額", F(11, "M", ""), "CENTER", 0, wrkY + 74, 20, 150)
                Call PRINT_STRING(e, "外　　税　　額", F(11, "M", ""), "CENTER", 0, wrkY + 106, 20, 150)
                Call PRINT_STRING(e, "0円", F(11, "M", ""), "RIGHT", 150, wrkY + 10, 20, 140)
                Call PRINT_STRING(e, "0円", F(11, "M", ""), "RIGHT", 150, wrkY + 42, 20, 140)
                Call PRINT_STRING(e, "0円", F(11, "M", ""), "RIGHT", 150, wrkY + 74, 20, 140)
                Call PRINT_STRING(e, "0円", F(11, "M", ""), "RIGHT", 150, wrkY + 106, 20, 140)

                ' The receipt number sits just below the tax table, at wrkY + 130 = 430.
                Call PRINT_STRING(e, wrkReceiptno, F(8, "", ""), "LEFT", 0, wrkY + 130, 15, 200)

                wrkY = 125
                ' The right-hand yen table spans x 340 to 640 and has seven rows 32 high, from y
                ' 125 to 349. Labels fill 340–490, and amounts are right-aligned in 490–630.
                Call PRINT_TATE_LINE(e, 1, wrkY, 224, 340, "")
                Call PRINT_TATE_LINE(e, 1, wrkY, 224, 490, "")
                Call PRINT_TATE_LINE(e, 1, wrkY, 224, 640, "")

                Call PRINT_YOKO_LINE(e, 1, 340, 640, wrkY, "")
                Call PRINT_YOKO_LINE(e, 1, 340, 640, wrkY + 32, "D")
                Call PRINT_YOKO_LINE(e, 1, 340, 640, wrkY + 64, "D")
                Call PRINT_YOKO_LINE(e, 1, 340, 640, wrkY + 96, "D")
                Call PRINT_YOKO_LINE(e, 1, 340, 640, wrkY + 128, "D")
                Call PRINT_YOKO_LINE(e, 1, 340, 640, wrkY + 160, "D")
                Call PRINT_YOKO_LINE(e, 1, 340, 640, wrkY + 192, "D")
                Call PRINT_YOKO_LINE(e, 1, 340, 640, wrkY + 224, "")

                Call PRINT_STRING(e, "保険内合計金額", F(11, "M", ""), "CENTER", 340, wrkY + 10, 20, 150)
                Call PRINT_STRING(e, "患 者 負 担 割", F(11, "M", ""), "CENTER", 340, wrkY + 42, 20, 150)
                Call PRINT_STRING(e, "負　　担　　金", F(11, "M", ""), "CENTER", 340, wrkY + 74, 20, 150)
                Call PRINT_STRING(e, "保 険 外 金 額", F(11, "M", ""), "CENTER", 340, wrkY + 106, 20, 150)
                Call PRINT_STRING(e, "前 回 未 収 金", F(11, "M", ""), "CENTER", 340, wrkY + 138, 20, 150)
                Call PRINT_STRING(e, "請　求　金　額", F(11, "M", ""), "CENTER", 340, wrkY + 170, 20, 150)
                Call PRINT_STRING(e, "今 回 未 収 金", F(11, "M", ""), "CENTER", 340, wrkY + 202, 20, 150)

                Call PRINT_STRING(e, DM_RZPT_PRT.D0130.ToString("#,0") & "円", F(11, "M", ""), "RIGHT", 490, wrkY + 10, 20, 140)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0040 & "%", F(11, "M", ""), "RIGHT", 490, wrkY + 42, 20, 140)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0140.ToString("#,0") & "円", F(11, "M", ""), "RIGHT", 490, wrkY + 74, 20, 140)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0120.ToString("#,0") & "円", F(11, "M", ""), "RIGHT", 490, wrkY + 106, 20, 140)
                ' 前回未収金 and 今回未収金 are fixed at "0円", while 請求金額 and the received amount below both
                ' print D0180.
                Call PRINT_STRING(e, "0円", F(11, "M", ""), "RIGHT", 490, wrkY + 138, 20, 140)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0180.ToString("#,0") & "円", F(11, "M", ""), "RIGHT", 490, wrkY + 170, 20, 140)
                Call PRINT_STRING(e, "0円", F(11, "M", ""), "RIGHT", 490, wrkY + 202, 20, 140)

                wrkY = 365
                ' The received amount sits at y 365, with a rule 18 lower underlining both the
                ' label and the amount.
                Call PRINT_STRING(e, "領収金額", F(12, "M", ""), "LEFT", 375, wrkY, 18, 200)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0180.ToString("#,0") & " 円", F(13, "M", ""), "RIGHT", 480, wrkY, 18, 150)

                Call PRINT_YOKO_LINE(e, 1, 370, 640, wrkY + 18, "")

                Call PRINT_STRING(e, "以上、医療費として領収いたしました。", F(9, "PM", ""), "LEFT", 370, wrkY + 25, 15, 700)

                ' Shop lines are spaced 20 units apart from wrkY + 55, followed by the phone and
                ' the 印 mark on one line at + 115.
                Call PRINT_STRING(e, M_SYSF_TB(2).PARA2, F(10, "M", ""), "LEFT", 360, wrkY + 55, 15, 500)
                Call PRINT_STRING(e, M_SYSF_TB(2).PARA3, F(10, "M", ""), "LEFT", 360, wrkY + 75, 15, 500)
                Call PRINT_STRING(e, M_SYSF_TB(2).PARA1, F(10, "M", ""), "LEFT", 360, wrkY + 95, 15, 500)
                '      -----------------------------------------------------------

                Call PRINT_STRING(e, wrkTEL, F(10, "M", ""), "LEFT", 380, wrkY + 115, 15, 300)
                Call PRINT_STRING(e, "印", F(10, "M", ""), "LEFT", 600, wrkY + 115, 15, 30)

                Call PRINT_STRING(e, "※厚生労働省が定める診療報酬や薬価等には、医療機関等が仕入れ時に負担する消費税が反映されています。", F(9, "PM", ""), "LEFT", -10, wrkY + 135, 15, 700)

            Case RESECON_SS
                '領収書のレイアウト調整
                PRT_TOP = 50				'###########################　上下
                ' SS layout: boxes are drawn with PRINT_LINE between explicit endpoints and
                ' shifted by (70, 50). It matches the default layout except for the FUTA2 handling
                ' of the title and the received-amount box.
                PRT_LEFT = 70				'###########################　左右

                ' The 領収証No. cell takes characters 5–10 and 13–15 of D0020, so "ABCD123456XY789"
                ' gives "123456-789". The longer wrkReceiptno is printed separately above the
                ' table.
                PRT_RYONO = Mid(DM_RZPT_PRT.D0020, 5, 6) & "-" & Mid(DM_RZPT_PRT.D0020, 13, 3)
                ' A non-zero FUTA2 switches the title to お預かり証 and, further down, the received box
                ' to the お預額 form. Zero keeps the normal receipt.
                If DM_RZPT_PRT.FUTA2 = 0 Then
                    Call PRINT_STRING(e, "領　　　収　　　証", F(14, "", ""), "CENTER", 0, 0, 30, 700)
                Else
                    Call PRINT_STRING(e, "お　預　か　り　証", F(14, "", ""), "CENTER", 0, 0, 30, 700)
                End If

                Dim wrkY As Integer
                ' The patient box is 400 wide and 44 high: an 18-high header row, then the patient
                ' number right-aligned and the name followed by 様 at x 370.
                wrkY = 40
                Call PRINT_LINE(e, 2, 1, wrkY, 1, wrkY + 44)									'|Ｌ左
                Call PRINT_LINE(e, 1, 100, wrkY, 100, wrkY + 44)								'|左
                Call PRINT_LINE(e, 2, 400, wrkY, 400, wrkY + 44)								'|右

                Call PRINT_LINE(e, 2, 0, wrkY, 400, wrkY)										'―上
                Call PRINT_LINE(e, 1, 0, wrkY + 18, 400, wrkY + 18)							'―
                Call PRINT_LINE(e, 2, 0, wrkY + 44, 400, wrkY + 44)							'―下

                Call PRINT_STRING(e, "患者番号", F(9, "", ""), "CENTER", 5, wrkY + 4, 15, 95)
                Call PRINT_STRING(e, "氏　　名", F(9, "", ""), "CENTER", 110, wrkY + 4, 15, 290)

                ' This layout does not call DM_KNJA_GET. The name therefore comes from whatever
                ' DM_KNJA holds when the page is drawn, while the number comes from
                ' DM_RZPT_PRT.D0010.
                Call PRINT_STRING(e, DM_RZPT_PRT.D0010, F(9, "", ""), "RIGHT", 5, wrkY + 22, 27, 90)
                Call PRINT_STRING(e, DM_KNJA.D0030, F(11, "", ""), "LEFT", 110, wrkY + 22, 25, 290)
                Call PRINT_STRING(e, "様", F(11, "", ""), "LEFT", 370, wrkY + 22, 25, 240)

                ' wrkReceiptno is right-aligned across the full 700 width at y 82, between the
                ' patient box and the header table.
                Call PRINT_STRING(e, wrkReceiptno, font12, "RIGHT", 0, 82, 15, 700)

                'マシン番号
                wrkY = 100

                ' The header table at y 100 has six cells split at x 120, 260, 400, 500 and 600.
                ' Labels occupy the first 16 units, and values are centred at + 26.
                Call PRINT_LINE(e, 2, 1, wrkY, 1, wrkY + 44)								'|Ｌ左
                Call PRINT_LINE(e, 1, 120, wrkY, 120, wrkY + 44)								'|左
                Call PRINT_LINE(e, 1, 260, wrkY, 260, wrkY + 44)								'|左
                Call PRINT_LINE(e, 1, 400, wrkY, 400, wrkY + 44)								'|左
                Call PRINT_LINE(e, 1, 500, wrkY, 500, wrkY + 44)								'|左
                Call PRINT_LINE(e, 1, 600, wrkY, 600, wrkY + 44)								'|右
                Call PRINT_LINE(e, 2, 699, wrkY, 699, wrkY + 44)								'|Ｌ右

                Call PRINT_LINE(e, 2, 0, wrkY, 700, wrkY)										'―上
                Call PRINT_LINE(e, 1, 0, wrkY + 16, 700, wrkY + 18)							'―
                Call PRINT_LINE(e, 2, 0, wrkY + 44, 700, wrkY + 44)							'―下

                Call PRINT_STRING(e, "領収証No.", font12, "CENTER", 5, wrkY + 2, 15, 110)
                Call PRINT_STRING(e, "発　行　日", font12, "CENTER", 125, wrkY + 2, 15, 140)
                Call PRINT_STRING(e, "調　剤　日", font12, "CENTER", 265, wrkY + 2, 15, 140)
                Call PRINT_STRING(e, "費用区分", font12, "CENTER", 405, wrkY + 2, 15, 90)
                Call PRINT_STRING(e, "負担割合", font12, "CENTER", 505, wrkY + 2, 15, 90)
                Call PRINT_STRING(e, "本・家", font12, "CENTER", 605, wrkY + 2, 15, 90)

                Call PRINT_STRING(e, PRT_RYONO, font12, "CENTER", 5, wrkY + 26, 15, 110)
                Call PRINT_STRING(e, PRT_HADAT, font12, "CENTER", 125, wrkY + 26, 15, 140)
                Call PRINT_STRING(e, PRT_CHDAT, font12, "CENTER", 265, wrkY + 26, 15, 140)
                Call PRINT_STRING(e, PRT_HOKEN, font12, "CENTER", 405, wrkY + 26, 15, 90)
                Call PRINT_STRING(e, PRT_FUTAN, font12, "CENTER", 505, wrkY + 26, 15, 90)
                Call PRINT_STRING(e, PRT_HONKA, font12, "CENTER", 605, wrkY + 26, 15, 90)

                '行為毎費用
                wrkY = 160
                Call PRINT_LINE(e, 2, 1, wrkY, 1, wrkY + 44)								'|Ｌ左
                Call PRINT_LINE(e, 1, 80, wrkY, 80, wrkY + 44)								'|左
                Call PRINT_LINE(e, 1, 240, wrkY, 240, wrkY + 44)								'|左
                Call PRINT_LINE(e, 1, 400, wrkY, 400, wrkY + 44)								'|左
                Call PRINT_LINE(e, 1, 550, wrkY, 550, wrkY + 44)								'|右
                Call PRINT_LINE(e, 2, 699, wrkY, 699, wrkY + 44)								'|Ｌ右

                Call PRINT_LINE(e, 2, 0, wrkY, 700, wrkY)										'―上
                Call PRINT_LINE(e, 1, 80, wrkY + 16, 700, wrkY + 16)							'―
                Call PRINT_LINE(e, 2, 0, wrkY + 44, 700, wrkY + 44)							'―下

                Call PRINT_STRING(e, "保　険", font12, "CENTER", 5, wrkY + 15, 15, 70)
                Call PRINT_STRING(e, "調剤技術料", font12, "CENTER", 85, wrkY + 2, 15, 150)
                Call PRINT_STRING(e, "薬学管理料", font12, "CENTER", 245, wrkY + 2, 15, 150)
                Call PRINT_STRING(e, "薬剤料", font12, "CENTER", 405, wrkY + 2, 15, 140)
                Call PRINT_STRING(e, "特定保険医療材料料", font12, "CENTER", 555, wrkY + 2, 15, 140)

                ' The four point values are right-aligned in 150-wide boxes. The last two start at
                ' 395 and 545, so they end at 545 and 695, just inside the borders at 550 and 699.
                Call PRINT_STRING(e, DM_RZPT_PRT.D0080.ToString("#,0") & " 点", font12, "RIGHT", 85, wrkY + 26, 15, 150)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0090.ToString("#,0") & " 点", font12, "RIGHT", 245, wrkY + 26, 15, 150)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0100.ToString("#,0") & " 点", font12, "RIGHT", 395, wrkY + 26, 15, 150)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0110.ToString("#,0") & " 点", font12, "RIGHT", 545, wrkY + 26, 15, 150)

                wrkY = 220
                ' The lower section starts at y 220. The left block (0–380) lists out-of-insurance
                ' items, the right block (400–700) the totals, and both are 140 high.
                Call PRINT_LINE(e, 2, 0, wrkY, 380, wrkY)										'―上

                Call PRINT_STRING(e, "評価療養・選定療養", font12, "CENTER", 85, wrkY + 3, 15, 140)
                Call PRINT_STRING(e, "その他", font12, "CENTER", 235, wrkY + 3, 15, 140)
                Call PRINT_LINE(e, 1, 80, wrkY + 20, 380, wrkY + 20)							'―
                ' The amount beside その他 and the 容器代 line appear only when D0121 is non-zero. The
                ' その他 breakdown line appears only when D0122 is non-zero. A zero value leaves
                ' those cells blank.
                If DM_RZPT_PRT.D0121 <> 0 Then
                    Call PRINT_STRING(e, DM_RZPT_PRT.D0120.ToString("#,0") & " 円", font12, "RIGHT", 235, wrkY + 25, 15, 140)
                End If

                Call PRINT_LINE(e, 1, 80, wrkY + 44, 380, wrkY + 44)							'―

                Call PRINT_STRING(e, "保険外", font12, "CENTER", 5, wrkY + 55, 15, 70)
                Call PRINT_STRING(e, "負　担", font12, "CENTER", 5, wrkY + 70, 15, 70)
                Call PRINT_STRING(e, "(内訳)", font12, "LEFT", 85, wrkY + 49, 15, 140)
                Call PRINT_STRING(e, "(内訳)", font12, "LEFT", 235, wrkY + 49, 15, 140)
                If DM_RZPT_PRT.D0121 <> 0 Then
                    Call PRINT_STRING(e, "容器代", font12, "LEFT", 235, wrkY + 73, 15, 50)
                    Call PRINT_STRING(e, DM_RZPT_PRT.D0121.ToString("#,0") & " 円", font12, "RIGHT", 290, wrkY + 73, 15, 85)
                End If
                If DM_RZPT_PRT.D0122 <> 0 Then
                    Call PRINT_STRING(e, "その他", font12, "LEFT", 235, wrkY + 97, 15, 50)
                    Call PRINT_STRING(e, DM_RZPT_PRT.D0122.ToString("#,0") & " 円", font12, "RIGHT", 290, wrkY + 97, 15, 85)
                End If

                Call PRINT_LINE(e, 2, 0, wrkY + 140, 380, wrkY + 140)							'―下

                Call PRINT_LINE(e, 2, 1, wrkY, 1, wrkY + 140)									'|Ｌ左
                Call PRINT_LINE(e, 1, 80, wrkY, 80, wrkY + 140)								'|左
                Call PRINT_LINE(e, 1, 230, wrkY, 230, wrkY + 140)								'|左
                Call PRINT_LINE(e, 2, 379, wrkY, 379, wrkY + 140)								'|右

                Call PRINT_LINE(e, 2, 400, wrkY, 700, wrkY)
                Call PRINT_STRING(e, "保　険", font12, "CENTER", 485, wrkY + 3, 15, 100)
                Call PRINT_STRING(e, "保険外負担", font12, "CENTER", 595, wrkY + 3, 15, 100)
                Call PRINT_LINE(e, 1, 400, wrkY + 20, 700, wrkY + 20)							'―
                Call PRINT_STRING(e, "合　計", font12, "CENTER", 405, wrkY + 33, 15, 70)
                ' In the totals block, the insurance column shows D0130 and D0140, and the
                ' out-of-insurance column shows D0120 in both rows.
                Call PRINT_STRING(e, DM_RZPT_PRT.D0130.ToString("#,0") & " 円", font12, "RIGHT", 485, wrkY + 33, 15, 100)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0120.ToString("#,0") & " 円", font12, "RIGHT", 595, wrkY + 33, 15, 100)

                Call PRINT_LINE(e, 1, 400, wrkY + 60, 700, wrkY + 60)							'―
                Call PRINT_STRING(e, "負担額", font12, "CENTER", 405, wrkY + 73, 15, 70)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0140.ToString("#,0") & " 円", font12, "RIGHT", 485, wrkY + 73, 15, 100)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0120.ToString("#,0") & " 円", font12, "RIGHT", 595, wrkY + 73, 15, 100)

                ' The divider at x 590 stops at wrkY + 100. The bottom 40-high row is therefore
                ' one cell from 480 to 700, holding the large received or held amount in a
                ' 210-wide box from 485.
                Call PRINT_LINE(e, 1, 590, wrkY, 590, wrkY + 100)
                Call PRINT_LINE(e, 1, 400, wrkY + 100, 700, wrkY + 100)						'―
                If DM_RZPT_PRT.FUTA2 = 0 Then
                    Call PRINT_STRING(e, "領収額", font12, "CENTER", 405, wrkY + 105, 15, 70)
                    Call PRINT_STRING(e, "合　計", font12, "CENTER", 405, wrkY + 120, 15, 70)
                    Call PRINT_STRING(e, DM_RZPT_PRT.D0180.ToString("#,0") & " 円", font16S, "RIGHT", 485, wrkY + 103, 34, 210)
                Else

                    Dim wAZUKARI As Integer
                    ' wAZUKARI is the running total minus the amount already held. If it equals FUTAN,
                    ' only that one figure is printed. Otherwise both appear on two lines: D0180
                    ' 5000 and FUTA2 2000 give wAZUKARI 3000; with FUTAN 2500 this prints "3,000 円 _"
                    ' above "（ 今回 2,500 円 ）".
                    wAZUKARI = (DM_RZPT_PRT.D0180 - DM_RZPT_PRT.FUTA2)
                    Call PRINT_STRING(e, "お預額", font12, "CENTER", 405, wrkY + 105, 15, 70)
                    Call PRINT_STRING(e, "合　計", font12, "CENTER", 405, wrkY + 120, 15, 70)
                    If wAZUKARI = DM_RZPT_PRT.FUTAN Then
                        Call PRINT_STRING(e, DM_RZPT_PRT.FUTAN.ToString("#,0") & " 円", font16S, "RIGHT", 485, wrkY + 103, 34, 210)
                    Else
                        ' The two-line form uses the smaller font16 in the same 34-high box.
                        ' vbCrLf splits the lines, and the vertical centring of PRINT_STRING keeps
                        ' the pair centred.
                        Call PRINT_STRING(e, wAZUKARI.ToString("#,0") & " 円　_" & vbCrLf & "（ 今回　" & DM_RZPT_PRT.FUTAN.ToString("#,0") & " 円 ）", font16, "RIGHT", 485, wrkY + 103, 34, 210)
                    End If
                End If
                Call PRINT_LINE(e, 2, 400, wrkY + 140, 700, wrkY + 140)						'―下

                Call PRINT_LINE(e, 2, 401, wrkY, 401, wrkY + 140)								'|Ｌ左
                Call PRINT_LINE(e, 1, 480, wrkY, 480, wrkY + 140)								'|左
                Call PRINT_LINE(e, 2, 699, wrkY, 699, wrkY + 140)	'|Ｌ右

                Dim wrkstr As String
                ' The free text from M_SYSF_TB(84).PARA2 has trailing spaces removed. When it is
                ' not blank it gets a ※ prefix; when blank, an empty string is drawn and nothing
                ' shows.
                wrkstr = M_SYSF_TB(84).PARA2.TrimEnd
                If wrkstr <> "" Then
                    wrkstr = "※" & wrkstr
                End If

                Call PRINT_STRING(e, wrkstr, font12, "LEFT", 0, 372, 15, 700)
                Call PRINT_STRING(e, M_SYSF_TB(2).PARA2, font12, "LEFT", 400, 390, 15, 300)
                Call PRINT_STRING(e, M_SYSF_TB(2).PARA3, font12, "LEFT", 400, 405, 15, 300)
                Call PRINT_STRING(e, M_SYSF_TB(2).PARA1, F(11, "", ""), "LEFT", 410, 423, 20, 300)

                ' TEL is added only when the stored number does not already start with it:
                ' "012-345" prints as "TEL 012-345", while "TEL 012-345" prints unchanged. The FAX
                ' lines below follow the same rule.
                If Mid(M_SYSF_TB(2).PARA4, 1, 3) = "TEL" Then
                    Call PRINT_STRING(e, M_SYSF_TB(2).PARA4, font12, "LEFT", 400, 447, 15, 300)
                Else
                    Call PRINT_STRING(e, ("TEL" & " " & M_SYSF_TB(2).PARA4), font12, "LEFT", 400, 447, 15, 300)
                End If
                If Mid(M_SYSF_TB(3).PARA4, 1, 3) = "FAX" Then
                    Call PRINT_STRING(e, M_SYSF_TB(3).PARA4, font12, "LEFT", 550, 447, 15, 300)
                Else
                    Call PRINT_STRING(e, "FAX" & " " & M_SYSF_TB(3).PARA4, font12, "LEFT", 550, 447, 15, 300)
                End If

                ' The stamp box is drawn directly on Graphics, so PRT_LEFT and PRT_TOP are not
                ' added and it sits at page position 730, 443. The 領収印 label goes through
                ' PRINT_STRING and lands at 728, 455 with this layout's offsets.
                e.Graphics.DrawRectangle(P1B, 730, 443, 40, 40)
                Call PRINT_STRING(e, "領収印", font12, "LEFT", 658, 405, 15, 60)
            Case RESECON_MI
                '領収書のレイアウト調整
                PRT_TOP = 50				'###########################　上下
                ' MI layout: tables are drawn with PRINT_TATE_LINE and PRINT_YOKO_LINE and shifted
                ' by (70, 50). A received-amount grid sits on the right, and two notice lines sit
                ' at the bottom left.
                PRT_LEFT = 70				'###########################　左右		

                ' Here the table number joins the patient number, SYS_EDATE from its third
                ' character onward, and a fixed "-99". D0010 "000123" with SYS_EDATE "12345678"
                ' gives "000123-345678-99".
                PRT_RYONO = DM_RZPT_PRT.D0010 & "-" & Mid(SYS_EDATE, 3) & "-99"

                Call PRINT_STRING(e, "領　　　　収　　　　証", F(14, "PM", ""), "CENTER", 0, 0, 30, 650)

                Dim wrkY As Integer

                wrkY = 45
                ' The patient box is 390 wide, with vertical lines at 1, 120 and 390 and a header
                ' rule at + 16.
                Call PRINT_TATE_LINE(e, 1, wrkY, 44, 1, "")
                Call PRINT_TATE_LINE(e, 1, wrkY, 44, 120, "")
                Call PRINT_TATE_LINE(e, 1, wrkY, 44, 390, "")

                Call PRINT_YOKO_LINE(e, 1, 0, 390, wrkY, "")
                Call PRINT_YOKO_LINE(e, 1, 0, 390, wrkY + 16, "")
                Call PRINT_YOKO_LINE(e, 1, 0, 390, wrkY + 44, "")

                Call PRINT_STRING(e, "患者番号", F(9, "M", ""), "CENTER", 5, wrkY + 2, 15, 115)
                Call PRINT_STRING(e, "氏　　名", F(9, "M", ""), "CENTER", 110, wrkY + 2, 15, 290)

                Call PRINT_STRING(e, DM_RZPT_PRT.D0010, F(9, "M", ""), "RIGHT", 5, wrkY + 20, 27, 105)
                Call PRINT_STRING(e, DM_KNJA.D0030, F(11, "M", ""), "CENTER", 110, wrkY + 20, 25, 270)
                Call PRINT_STRING(e, "様", F(11, "M", ""), "LEFT", 365, wrkY + 22, 25, 240)

                'マシン番号
                wrkY = 100

                ' The header table is split at 120, 290, 440 and 550 and closed at 610. Unlike SS
                ' it has no dispensing-date column, and the issue date is printed as wrkHAYMD.
                Call PRINT_TATE_LINE(e, 1, wrkY, 44, 1, "")
                Call PRINT_TATE_LINE(e, 1, wrkY, 44, 120, "")
                Call PRINT_TATE_LINE(e, 1, wrkY, 44, 290, "")
                Call PRINT_TATE_LINE(e, 1, wrkY, 44, 440, "")
                Call PRINT_TATE_LINE(e, 1, wrkY, 44, 550, "")
                Call PRINT_TATE_LINE(e, 1, wrkY, 44, 610, "")

                Call PRINT_YOKO_LINE(e, 1, 0, 610, wrkY, "")
                Call PRINT_YOKO_LINE(e, 1, 0, 610, wrkY + 16, "")
                Call PRINT_YOKO_LINE(e, 1, 0, 610, wrkY + 44, "")

                Call PRINT_STRING(e, "領収証Ｎｏ", F(9, "M", ""), "CENTER", 5, wrkY + 2, 15, 110)
                Call PRINT_STRING(e, "発 行 年 月 日", F(9, "M", ""), "CENTER", 125, wrkY + 2, 15, 150)
                Call PRINT_STRING(e, "費用区分", F(9, "M", ""), "CENTER", 285, wrkY + 2, 15, 150)
                Call PRINT_STRING(e, "負担割合", F(9, "M", ""), "CENTER", 445, wrkY + 2, 15, 100)
                Call PRINT_STRING(e, "本・家", F(9, "M", ""), "CENTER", 550, wrkY + 2, 15, 60)

                Call PRINT_STRING(e, PRT_RYONO, F(9, "M", ""), "CENTER", 5, wrkY + 24, 15, 110)
                Call PRINT_STRING(e, wrkHAYMD, F(9, "M", ""), "CENTER", 125, wrkY + 24, 15, 150)
                Call PRINT_STRING(e, PRT_HOKEN, F(9, "M", ""), "LEFT", 295, wrkY + 24, 15, 150)
                Call PRINT_STRING(e, PRT_FUTAN, F(9, "M", ""), "CENTER", 445, wrkY + 24, 15, 100)
                Call PRINT_STRING(e, PRT_HONKA, F(9, "M", ""), "CENTER", 550, wrkY + 24, 15, 60)

                '行為毎費用
                wrkY = 155
                Call PRINT_TATE_LINE(e, 1, wrkY, 44, 1, "")
                Call PRINT_TATE_LINE(e, 1, wrkY, 44, 60, "")
                Call PRINT_TATE_LINE(e, 1, wrkY, 44, 175, "")
                Call PRINT_TATE_LINE(e, 1, wrkY, 44, 290, "")
                Call PRINT_TATE_LINE(e, 1, wrkY, 44, 405, "")
                Call PRINT_TATE_LINE(e, 1, wrkY, 44, 525, "")

                Call PRINT_YOKO_LINE(e, 1, 0, 525, wrkY, "")
                ' The middle rule starts at x 60, not 0, so the 保険 label cell on the left spans
                ' both rows.
                Call PRINT_YOKO_LINE(e, 1, 60, 525, wrkY + 16, "")
                Call PRINT_YOKO_LINE(e, 1, 0, 525, wrkY + 44, "")

                Call PRINT_STRING(e, "保　険", F(9, "M", ""), "CENTER", 0, wrkY + 15, 15, 60)
                Call PRINT_STRING(e, "調剤技術料", F(9, "M", ""), "CENTER", 60, wrkY + 2, 15, 120)
                Call PRINT_STRING(e, "薬学管理料", F(9, "M", ""), "CENTER", 175, wrkY + 2, 15, 120)
                Call PRINT_STRING(e, "薬剤料", F(9, "M", ""), "CENTER", 290, wrkY + 2, 15, 120)
                Call PRINT_STRING(e, "特定保険医療材料料", F(9, "M", ""), "CENTER", 400, wrkY + 2, 15, 130)

                Call PRINT_STRING(e, DM_RZPT_PRT.D0080.ToString("#,0") & " 点", F(9, "M", ""), "RIGHT", 70, wrkY + 24, 15, 100)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0090.ToString("#,0") & " 点", F(9, "M", ""), "RIGHT", 185, wrkY + 24, 15, 100)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0100.ToString("#,0") & " 点", F(9, "M", ""), "RIGHT", 300, wrkY + 24, 15, 100)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0110.ToString("#,0") & " 点", F(9, "M", ""), "RIGHT", 415, wrkY + 24, 15, 100)

                ' This fixed text sits right of the table border at 525 and always reports 0 yen
                ' outstanding.
                Call PRINT_STRING(e, "(未収金額：　　　　　0 円)", F(9, "PM", ""), "LEFT", 530, wrkY + 24, 15, 200)

                wrkY = 210
                ' The out-of-insurance block is 110 high. The dashed rules at + 65, + 80 and + 95
                ' form the breakdown lines under (内訳).
                Call PRINT_TATE_LINE(e, 1, wrkY, 110, 1, "")
                Call PRINT_TATE_LINE(e, 1, wrkY, 110, 60, "")
                Call PRINT_TATE_LINE(e, 1, wrkY, 110, 175, "")
                Call PRINT_TATE_LINE(e, 1, wrkY, 110, 290, "")

                Call PRINT_YOKO_LINE(e, 1, 0, 290, wrkY, "")
                Call PRINT_YOKO_LINE(e, 1, 60, 290, wrkY + 16, "")
                Call PRINT_YOKO_LINE(e, 1, 60, 290, wrkY + 50, "")
                Call PRINT_YOKO_LINE(e, 1, 60, 290, wrkY + 65, "D")
                Call PRINT_YOKO_LINE(e, 1, 60, 290, wrkY + 80, "D")
                Call PRINT_YOKO_LINE(e, 1, 60, 290, wrkY + 95, "D")
                Call PRINT_YOKO_LINE(e, 1, 0, 290, wrkY + 110, "")

                Call PRINT_STRING(e, "評価療養・選定療養", F(9, "PM", ""), "LEFT", 60, wrkY + 2, 15, 120)
                Call PRINT_STRING(e, "その他", F(9, "PM", ""), "CENTER", 180, wrkY + 2, 15, 100)
                ' Unlike the SS layout, this amount is shown whenever D0120 itself is non-zero.
                If DM_RZPT_PRT.D0120 <> 0 Then
                    Call PRINT_STRING(e, DM_RZPT_PRT.D0120.ToString("#,0") & " 円", F(9, "M", ""), "RIGHT", 150, wrkY + 25, 15, 140)
                End If

                Call PRINT_STRING(e, "保険外", F(9, "M", ""), "CENTER", 0, wrkY + 35, 15, 60)
                Call PRINT_STRING(e, "負　担", F(9, "M", ""), "CENTER", 0, wrkY + 50, 15, 60)
                Call PRINT_STRING(e, "(内訳)", F(9, "M", ""), "LEFT", 60, wrkY + 52, 15, 140)
                Call PRINT_STRING(e, "(内訳)", F(9, "M", ""), "LEFT", 175, wrkY + 52, 15, 140)
                If DM_RZPT_PRT.D0121 <> 0 Then
                    Call PRINT_STRING(e, "容器代", F(9, "M", ""), "LEFT", 175, wrkY + 67, 15, 50)
                    Call PRINT_STRING(e, DM_RZPT_PRT.D0121.ToString("#,0") & " 円", F(9, "M", ""), "RIGHT", 205, wrkY + 67, 15, 85)
                End If
                If DM_RZPT_PRT.D0122 <> 0 Then
                    Call PRINT_STRING(e, "その他", F(9, "M", ""), "LEFT", 175, wrkY + 82, 15, 50)
                    Call PRINT_STRING(e, DM_RZPT_PRT.D0122.ToString("#,0") & " 円", F(9, "M", ""), "RIGHT", 205, wrkY + 82, 15, 85)
                End If

                Call PRINT_TATE_LINE(e, 1, wrkY, 110, 340, "")
                Call PRINT_TATE_LINE(e, 1, wrkY, 110, 450, "")
                ' The divider at 560 stops at wrkY + 81, so the last row is one cell from 450 to
                ' 670. The received amount, 458 plus a 210-wide box, ends at 668 inside it.
                Call PRINT_TATE_LINE(e, 1, wrkY, 81, 560, "")
                Call PRINT_TATE_LINE(e, 1, wrkY, 110, 670, "")

                Call PRINT_YOKO_LINE(e, 1, 340, 670, wrkY, "")
                Call PRINT_YOKO_LINE(e, 1, 340, 670, wrkY + 27, "")
                Call PRINT_YOKO_LINE(e, 1, 340, 670, wrkY + 54, "")
                Call PRINT_YOKO_LINE(e, 1, 340, 670, wrkY + 81, "")
                Call PRINT_YOKO_LINE(e, 1, 340, 670, wrkY + 110, "")

                Call PRINT_STRING(e, "保　険", F(9, "M", ""), "CENTER", 450, wrkY + 8, 15, 110)
                Call PRINT_STRING(e, "保 険 外", F(9, "M", ""), "CENTER", 560, wrkY + 8, 15, 110)

                Call PRINT_STRING(e, "合　計", F(9, "M", ""), "CENTER", 340, wrkY + 35, 15, 110)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0130.ToString("#,0") & " 円", F(9, "M", ""), "RIGHT", 458, wrkY + 27, 30, 100)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0120.ToString("#,0") & " 円", F(9, "M", ""), "RIGHT", 568, wrkY + 27, 30, 100)

                Call PRINT_STRING(e, "負担額", F(9, "M", ""), "CENTER", 340, wrkY + 62, 15, 110)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0140.ToString("#,0") & " 円", F(9, "M", ""), "RIGHT", 458, wrkY + 54, 30, 100)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0120.ToString("#,0") & " 円", F(9, "M", ""), "RIGHT", 568, wrkY + 54, 30, 100)

                Call PRINT_STRING(e, "領収額", F(9, "M", ""), "CENTER", 340, wrkY + 83, 15, 110)
                Call PRINT_STRING(e, "合　計", F(9, "M", ""), "CENTER", 340, wrkY + 96, 15, 110)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0180.ToString("#,0") & " 円", F(12, "M", ""), "RIGHT", 458, wrkY + 82, 30, 210)

                ' The receipt number and the two notice lines sit at fixed positions under the
                ' tables, independent of wrkY.
                Call PRINT_STRING(e, wrkReceiptno, F(8, "", ""), "LEFT", 0, 320, 15, 200)
                Call PRINT_STRING(e, "１．本証に領収印のないものは無効です。", F(8, "M", ""), "LEFT", 0, 387, 15, 700)
                Call PRINT_STRING(e, "２．本証は再発行いたしませんのでご了承ください。", F(8, "M", ""), "LEFT", 0, 407, 15, 700)

                Call PRINT_STRING(e, M_SYSF_TB(2).PARA2, F(9, "M", ""), "LEFT", 300, 350, 15, 300)
                Call PRINT_STRING(e, M_SYSF_TB(2).PARA3, F(9, "M", ""), "LEFT", 300, 365, 15, 300)
                Call PRINT_STRING(e, M_SYSF_TB(2).PARA1, F(10, "M", ""), "LEFT", 310, 383, 20, 300)
                Call PRINT_STRING(e, M_SYSF_TB(2).PARA4, F(9, "M", ""), "LEFT", 300, 407, 15, 300)
                Call PRINT_STRING(e, M_SYSF_TB(3).PARA4, F(9, "M", ""), "LEFT", 450, 407, 15, 300)

                ' As in the SS layout, the 55-unit stamp box is drawn in raw page coordinates
                ' without the offsets. The 領収印 label, drawn through PRINT_STRING, lands at 676,
                ' 420.
                e.Graphics.DrawRectangle(P1B, 670, 400, 55, 55)

                Call PRINT_STRING(e, "領収印", F(9, "M", ""), "LEFT", 606, 370, 15, 60)
            Case Else              '20140301
                '領収書のレイアウト調整
                PRT_TOP = 50				'###########################　上下
                ' Default layout for any other layout code. It is the SS layout without the
                ' held-amount variant, so the title is always 領収証 and the bottom-right box always
                ' shows D0180.
                PRT_LEFT = 70				'###########################　左右

                PRT_RYONO = Mid(DM_RZPT_PRT.D0020, 5, 6) & "-" & Mid(DM_RZPT_PRT.D0020, 13, 3)
                Call PRINT_STRING(e, "領　　　収　　　証", F(14, "", ""), "CENTER", 0, 0, 30, 700)

                Dim wrkY As Integer

                wrkY = 40
                Call PRINT_LINE(e, 2, 1, wrkY, 1, wrkY + 44)									'|Ｌ左
                Call PRINT_LINE(e, 1, 100, wrkY, 100, wrkY + 44)								'|左
                Call PRINT_LINE(e, 2, 400, wrkY, 400, wrkY + 44)								'|右

                Call PRINT_LINE(e, 2, 0, wrkY, 400, wrkY)										'―上
                Call PRINT_LINE(e, 1, 0, wrkY + 18, 400, wrkY + 18)							'―
                Call PRINT_LINE(e, 2, 0, wrkY + 44, 400, wrkY + 44)							'―下

                Call PRINT_STRING(e, "患者番号", F(9, "", ""), "CENTER", 5, wrkY + 4, 15, 95)
                Call PRINT_STRING(e, "氏　　名", F(9, "", ""), "CENTER", 110, wrkY + 4, 15, 290)

                Call PRINT_STRING(e, DM_RZPT_PRT.D0010, F(9, "", ""), "RIGHT", 5, wrkY + 22, 27, 90)
                Call PRINT_STRING(e, DM_KNJA.D0030, F(11, "", ""), "LEFT", 110, wrkY + 22, 25, 290)
                Call PRINT_STRING(e, "様", F(11, "", ""), "LEFT", 370, wrkY + 22, 25, 240)

                Call PRINT_STRING(e, wrkReceiptno, font12, "RIGHT", 0, 82, 15, 700)

                'マシン番号
                wrkY = 100

                Call PRINT_LINE(e, 2, 1, wrkY, 1, wrkY + 44)									'|Ｌ左
                Call PRINT_LINE(e, 1, 120, wrkY, 120, wrkY + 44)								'|左
                Call PRINT_LINE(e, 1, 260, wrkY, 260, wrkY + 44)								'|左
                Call PRINT_LINE(e, 1, 400, wrkY, 400, wrkY + 44)								'|左
                Call PRINT_LINE(e, 1, 500, wrkY, 500, wrkY + 44)								'|左
                Call PRINT_LINE(e, 1, 600, wrkY, 600, wrkY + 44)								'|右
                Call PRINT_LINE(e, 2, 699, wrkY, 699, wrkY + 44)								'|Ｌ右

                Call PRINT_LINE(e, 2, 0, wrkY, 700, wrkY)										'―上
                Call PRINT_LINE(e, 1, 0, wrkY + 16, 700, wrkY + 18)							'―
                Call PRINT_LINE(e, 2, 0, wrkY + 44, 700, wrkY + 44)							'―下

                Call PRINT_STRING(e, "領収証No.", font12, "CENTER", 5, wrkY + 2, 15, 110)
                Call PRINT_STRING(e, "発　行　日", font12, "CENTER", 125, wrkY + 2, 15, 140)
                Call PRINT_STRING(e, "調　剤　日", font12, "CENTER", 265, wrkY + 2, 15, 140)
                Call PRINT_STRING(e, "費用区分", font12, "CENTER", 405, wrkY + 2, 15, 90)
                Call PRINT_STRING(e, "負担割合", font12, "CENTER", 505, wrkY + 2, 15, 90)
                Call PRINT_STRING(e, "本・家", font12, "CENTER", 605, wrkY + 2, 15, 90)

                Call PRINT_STRING(e, PRT_RYONO, font12, "CENTER", 5, wrkY + 26, 15, 110)
                Call PRINT_STRING(e, PRT_HADAT, font12, "CENTER", 125, wrkY + 26, 15, 140)
                Call PRINT_STRING(e, PRT_CHDAT, font12, "CENTER", 265, wrkY + 26, 15, 140)
                Call PRINT_STRING(e, PRT_HOKEN, font12, "CENTER", 405, wrkY + 26, 15, 90)
                Call PRINT_STRING(e, PRT_FUTAN, font12, "CENTER", 505, wrkY + 26, 15, 90)
                Call PRINT_STRING(e, PRT_HONKA, font12, "CENTER", 605, wrkY + 26, 15, 90)

                '行為毎費用
                wrkY = 160
                Call PRINT_LINE(e, 2, 1, wrkY, 1, wrkY + 44)									'|Ｌ左
                Call PRINT_LINE(e, 1, 80, wrkY, 80, wrkY + 44)								'|左
                Call PRINT_LINE(e, 1, 240, wrkY, 240, wrkY + 44)								'|左
                Call PRINT_LINE(e, 1, 400, wrkY, 400, wrkY + 44)								'|左
                Call PRINT_LINE(e, 1, 550, wrkY, 550, wrkY + 44)								'|右
                Call PRINT_LINE(e, 2, 699, wrkY, 699, wrkY + 44)								'|Ｌ右

                Call PRINT_LINE(e, 2, 0, wrkY, 700, wrkY)										'―上
                Call PRINT_LINE(e, 1, 80, wrkY + 16, 700, wrkY + 16)							'―
                Call PRINT_LINE(e, 2, 0, wrkY + 44, 700, wrkY + 44)							'―下

                Call PRINT_STRING(e, "保　険", font12, "CENTER", 5, wrkY + 15, 15, 70)
                Call PRINT_STRING(e, "調剤技術料", font12, "CENTER", 85, wrkY + 2, 15, 150)
                Call PRINT_STRING(e, "薬学管理料", font12, "CENTER", 245, wrkY + 2, 15, 150)
                Call PRINT_STRING(e, "薬剤料", font12, "CENTER", 405, wrkY + 2, 15, 140)
                Call PRINT_STRING(e, "特定保険医療材料料", font12, "CENTER", 555, wrkY + 2, 15, 140)

                Call PRINT_STRING(e, DM_RZPT_PRT.D0080.ToString("#,0") & " 点", font12, "RIGHT", 85, wrkY + 26, 15, 150)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0090.ToString("#,0") & " 点", font12, "RIGHT", 245, wrkY + 26, 15, 150)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0100.ToString("#,0") & " 点", font12, "RIGHT", 395, wrkY + 26, 15, 150)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0110.ToString("#,0") & " 点", font12, "RIGHT", 545, wrkY + 26, 15, 150)

                wrkY = 220
                Call PRINT_LINE(e, 2, 0, wrkY, 380, wrkY)										'―上

                Call PRINT_STRING(e, "評価療養・選定療養", font12, "CENTER", 85, wrkY + 3, 15, 140)
                Call PRINT_STRING(e, "その他", font12, "CENTER", 235, wrkY + 3, 15, 140)
                Call PRINT_LINE(e, 1, 80, wrkY + 20, 380, wrkY + 20)							'―
                If DM_RZPT_PRT.D0121 <> 0 Then
                    Call PRINT_STRING(e, DM_RZPT_PRT.D0120.ToString("#,0") & " 円", font12, "RIGHT", 235, wrkY + 25, 15, 140)
                End If

                Call PRINT_LINE(e, 1, 80, wrkY + 44, 380, wrkY + 44)							'―

                Call PRINT_STRING(e, "保険外", font12, "CENTER", 5, wrkY + 55, 15, 70)
                Call PRINT_STRING(e, "負　担", font12, "CENTER", 5, wrkY + 70, 15, 70)
                Call PRINT_STRING(e, "(内訳)", font12, "LEFT", 85, wrkY + 49, 15, 140)
                Call PRINT_STRING(e, "(内訳)", font12, "LEFT", 235, wrkY + 49, 15, 140)
                If DM_RZPT_PRT.D0121 <> 0 Then
                    Call PRINT_STRING(e, "容器代", font12, "LEFT", 235, wrkY + 73, 15, 50)
                    Call PRINT_STRING(e, DM_RZPT_PRT.D0121.ToString("#,0") & " 円", font12, "RIGHT", 290, wrkY + 73, 15, 85)
                End If
                If DM_RZPT_PRT.D0122 <> 0 Then
                    Call PRINT_STRING(e, "その他", font12, "LEFT", 235, wrkY + 97, 15, 50)
                    Call PRINT_STRING(e, DM_RZPT_PRT.D0122.ToString("#,0") & " 円", font12, "RIGHT", 290, wrkY + 97, 15, 85)
                End If

                Call PRINT_LINE(e, 2, 0, wrkY + 140, 380, wrkY + 140)							'―下

                Call PRINT_LINE(e, 2, 1, wrkY, 1, wrkY + 140)									'|Ｌ左
                Call PRINT_LINE(e, 1, 80, wrkY, 80, wrkY + 140)								'|左
                Call PRINT_LINE(e, 1, 230, wrkY, 230, wrkY + 140)								'|左
                Call PRINT_LINE(e, 2, 379, wrkY, 379, wrkY + 140)								'|右

                Call PRINT_LINE(e, 2, 400, wrkY, 700, wrkY)
                Call PRINT_STRING(e, "保　険", font12, "CENTER", 485, wrkY + 3, 15, 100)
                Call PRINT_STRING(e, "保険外負担", font12, "CENTER", 595, wrkY + 3, 15, 100)
                Call PRINT_LINE(e, 1, 400, wrkY + 20, 700, wrkY + 20)							'―
                Call PRINT_STRING(e, "合　計", font12, "CENTER", 405, wrkY + 33, 15, 70)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0130.ToString("#,0") & " 円", font12, "RIGHT", 485, wrkY + 33, 15, 100)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0120.ToString("#,0") & " 円", font12, "RIGHT", 595, wrkY + 33, 15, 100)

                Call PRINT_LINE(e, 1, 400, wrkY + 60, 700, wrkY + 60)							'―
                Call PRINT_STRING(e, "負担額", font12, "CENTER", 405, wrkY + 73, 15, 70)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0140.ToString("#,0") & " 円", font12, "RIGHT", 485, wrkY + 73, 15, 100)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0120.ToString("#,0") & " 円", font12, "RIGHT", 595, wrkY + 73, 15, 100)

                Call PRINT_LINE(e, 1, 590, wrkY, 590, wrkY + 100)
                Call PRINT_LINE(e, 1, 400, wrkY + 100, 700, wrkY + 100)						'―
                Call PRINT_STRING(e, "領収額", font12, "CENTER", 405, wrkY + 105, 15, 70)
                Call PRINT_STRING(e, "合　計", font12, "CENTER", 405, wrkY + 120, 15, 70)
                Call PRINT_STRING(e, DM_RZPT_PRT.D0180.ToString("#,0") & " 円", font16S, "RIGHT", 485, wrkY + 103, 34, 210)

                Call PRINT_LINE(e, 2, 400, wrkY + 140, 700, wrkY + 140)						'―下

                Call PRINT_LINE(e, 2, 401, wrkY, 401, wrkY + 140)								'|Ｌ左
                Call PRINT_LINE(e, 1, 480, wrkY, 480, wrkY + 140)								'|左
                Call PRINT_LINE(e, 2, 699, wrkY, 699, wrkY + 140)								'|Ｌ右


                Dim wk2 As String
                wk2 = M_SYSF_TB(84).PARA2.TrimEnd
                If wk2 <> "" Then
                    wk2 = "※" & wk2
                End If
                Call PRINT_STRING(e, wk2, font12, "LEFT", 0, 372, 15, 700)
                Call PRINT_STRING(e, M_SYSF_TB(2).PARA2, font12, "LEFT", 400, 390, 15, 300)
                Call PRINT_STRING(e, M_SYSF_TB(2).PARA3, font12, "LEFT", 400, 405, 15, 300)
                Call PRINT_STRING(e, M_SYSF_TB(2).PARA1, F(11, "", ""), "LEFT", 410, 423, 20, 300)

                If Mid(M_SYSF_TB(2).PARA4, 1, 3) = "TEL" Then
                    Call PRINT_STRING(e, M_SYSF_TB(2).PARA4, font12, "LEFT", 400, 447, 15, 300)
                Else
                    Call PRINT_STRING(e, "TEL" & " " & M_SYSF_TB(2).PARA4, font12, "LEFT", 400, 447, 15, 300)
                End If
                If Mid(M_SYSF_TB(3).PARA4, 1, 3) = "FAX" Then
                    Call PRINT_STRING(e, M_SYSF_TB(3).PARA4, font12, "LEFT", 550, 447, 15, 300)
                Else
                    Call PRINT_STRING(e, "FAX" & " " & M_SYSF_TB(3).PARA4, font12, "LEFT", 550, 447, 15, 300)
                End If
                e.Graphics.DrawRectangle(P1B, 730, 443, 40, 40)
                Call PRINT_STRING(e, "領収印", font12, "LEFT", 658, 405, 15, 60)
        End Select


        ' This marks the page as the last one, so one print or preview run produces exactly one
        ' page.
        e.HasMorePages = False

    End Sub

    '***************************************************************************************
    '* 行印刷：PRINT_STRING (STRING)
    '***************************************************************************************
    Public Sub PRINT_STRING(ByVal iPrintObj As PrintPageEventArgs, ByVal iPrintData As String, ByVal iFont As System.Drawing.Font, ByVal iAlignment As String, ByVal iPositionX As Integer, ByVal iPositionY As Integer, ByVal iHeight As Integer, ByVal iWidth As Integer)
        ' Draws text into a box whose top-left corner is (PRT_LEFT + X, PRT_TOP + Y) and whose
        ' size is width by height. Alignment is matched case-insensitively: CENTER centres, RIGHT
        ' right-aligns, and anything else, including LEFT or an empty string, left-aligns. Every
        ' case centres the text vertically. Text longer than the box wraps within it and is
        ' clipped at its edges. A drawing error is caught and only traced, so the rest of the page
        ' still draws.
        Try
            '=================================================================================
            Dim rect As Rectangle = New Rectangle(PRT_LEFT + iPositionX, PRT_TOP + iPositionY, iWidth, iHeight)
            Dim sf As StringFormat = New System.Drawing.StringFormat
            If iAlignment.ToUpper = "CENTER" Then
                sf.Alignment = StringAlignment.Center
                sf.LineAlignment = StringAlignment.Center
            ElseIf iAlignment.ToUpper = "RIGHT" Then
                sf.Alignment = StringAlignment.Far
                sf.LineAlignment = StringAlignment.Center
            Else
                sf.Alignment = StringAlignment.Near
                sf.LineAlignment = StringAlignment.Center
            End If

            ' With PRT_LEFT 70 and PRT_TOP 50, a call with X 405, Y 253, height 15 and width 70
            ' draws into x 475–545 and y 303–318.
            iPrintObj.Graphics.DrawString(iPrintData, iFont, Brushes.Black, rect, sf)

        Catch ex As Exception
            Call TraceOut("PRINT LINE出力エラー", 0)
        End Try

    End Sub

    '***************************************************************************************
    '* 行印刷：PRINT_LINE (LINE)
    '***************************************************************************************
    Public Sub PRINT_LINE(ByVal iPrintObj As PrintPageEventArgs, ByVal iLineLarge As Integer, ByVal iPositionSX As Integer, ByVal iPositionSY As Integer, ByVal iPositionEX As Integer, ByVal iPositionEY As Integer)
        ' Draws one straight line with the solid pen P1B between two points, both shifted by
        ' PRT_LEFT and PRT_TOP. An exception is caught and ignored, so a failed line leaves a gap
        ' without stopping the page.
        Try
            '=================================================================================
            iPrintObj.Graphics.DrawLine(P1B, PRT_LEFT + iPositionSX, PRT_TOP + iPositionSY, PRT_LEFT + iPositionEX, PRT_TOP + iPositionEY)

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Draws a vertical line at X from Y down to Y + H, all shifted by the page offsets. X 340, Y
    ''' 125 and H 224 with offsets (100, 20) gives a line at x 440 from 145 to 369. SEISYU "" picks
    ''' the solid P1B, "D" picks the dashed P1D, and any other value draws nothing. Exceptions are
    ''' caught and ignored.
    ''' </summary>
    Public Sub PRINT_TATE_LINE(ByVal iPrintObj As PrintPageEventArgs, ByVal iLineLarge As Integer, ByVal iPositionY As Integer, ByVal iPositionH As Integer, ByVal iPositionX As Integer, Optional ByVal SEISYU As String = "")
        '正罫線
        Try
            '=================================================================================
            If SEISYU = "" Then
                iPrintObj.Graphics.DrawLine(P1B, PRT_LEFT + iPositionX, PRT_TOP + iPositionY, PRT_LEFT + iPositionX, _
                    PRT_TOP + iPositionY + iPositionH)
            ElseIf SEISYU = "D" Then
                '3441-1
                iPrintObj.Graphics.DrawLine(P1D, PRT_LEFT + iPositionX, PRT_TOP + iPositionY, PRT_LEFT + iPositionX, _
                        PRT_TOP + iPositionY + iPositionH)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Public Sub PRINT_YOKO_LINE(ByVal iPrintObj As PrintPageEventArgs, ByVal iLineLarge As Integer, ByVal iPositionX As Integer, ByVal iPositionW As Integer, ByVal iPositionY As Integer, Optional ByVal SEISYU As String = "")
        '正罫線
        Try
            '=================================================================================
            If SEISYU = "" Then
                iPrintObj.Graphics.DrawLine(P1B, PRT_LEFT + iPositionX, PRT_TOP + iPositionY, PRT_LEFT + iPositionW, PRT_TOP + iPositionY)
            ElseIf SEISYU = "D" Then
                '3441-1
                iPrintObj.Graphics.DrawLine(P1D, PRT_LEFT + iPositionX, PRT_TOP + iPositionY, PRT_LEFT + iPositionW, PRT_TOP + iPositionY)
            End If
        Catch ex As Exception
        End Try
    End Sub

    '***************************************************************************************
    '* 用紙設定
    '***************************************************************************************
    Private Function SET_PAPER_SIZE(ByVal strPrinterName As String, ByVal strPaperSizes As String, ByVal strPaperMuki As String) As Boolean
        ' Points PrintDocument1 at the named printer and applies orientation and paper. It returns
        ' True only when an A4/A5 size was found in the driver list or the size is "RS".
        ' Orientation comes from the shared SYS_PRINT_PAPER_MUKI, which both callers set just
        ' before the call, not from strPaperMuki. Any other size string, or an exception, returns
        ' False.
        Dim w_PaperKind As PaperKind
        Dim w_PaperSize As PaperSize
        '=================================================================================
        SET_PAPER_SIZE = False

        Try
            ' An unknown printer name is not rejected at this point. The result then depends on
            ' what the paper-size list below contains.
            PrintDocument1.PrinterSettings.PrinterName = strPrinterName

            ' 縦 gives portrait, and any other value gives landscape.
            If SYS_PRINT_PAPER_MUKI = "縦" Then
                PrintDocument1.DefaultPageSettings.Landscape = False
            Else
                PrintDocument1.DefaultPageSettings.Landscape = True
            End If

            ' The size text is converted to a PaperKind for the match below. "RS" is not
            ' converted, since it never enters that loop.
            Select Case strPaperSizes
                Case "A4"
                    w_PaperKind = PaperKind.A4
                Case "A5"
                    w_PaperKind = PaperKind.A5
            End Select

            Select Case strPaperSizes
                Case "A4", "A5"
                    ' The first PaperSize whose Kind (or, where the driver reports every size as
                    ' Custom, as CUPS under Mono does, whose name) matches is used. If the driver lists none,
                    ' the result stays False and the caller shows the "printer or paper not found"
                    ' warning.
                    For Each w_PaperSize In PrintDocument1.PrinterSettings.PaperSizes
                        If w_PaperSize.Kind = w_PaperKind Or w_PaperSize.PaperName = strPaperSizes Then
                            PrintDocument1.DefaultPageSettings.PaperSize = w_PaperSize
                            SET_PAPER_SIZE = True
                            Exit For
                        End If
                    Next
                Case "RS"
                    ' "RS" is accepted without touching DefaultPageSettings.PaperSize, so the
                    ' printer's current default paper is used.
                    SET_PAPER_SIZE = True
            End Select

        Catch ex As Exception

        End Try
    End Function

End Class
