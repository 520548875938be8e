' Prints an accounts-receivable registration slip and handles the preset-key context menus and two
' timers of the sales form. KAKE_SET_RECEIPT_PRINT builds the slip line by line through
' REPORT_WRITE, from the shared URIKAKE_SET_REC records and system settings in M_SYSF_TB, and
' closes it with REPORT_FOOTER. Each context-menu click stores only a menu number in PKEY_MENU_NO
' and a table number in M_PTAB_SEL2, then starts timPSET_MENU; the Tick handler reads both to
' assign or clear one key. Key data goes to and from the dialogs through shared globals such as
' M_PSET, and M_PKEY_SEL picks the key.
Option Strict Off
Option Explicit On

Imports System.Math
Imports System
Imports System.Web
Imports IxneVik.My.Resources
Imports DotNetBarcode

Partial Public Class frm10売上登録
    Inherits System.Windows.Forms.Form

    Public Sub KAKE_SET_RECEIPT_PRINT(Optional strCHUSHI As String = "")
        Try

            ' The report buffer is cleared first, so every REPORT_WRITE below starts a new slip.
            REPORT_CLEAR()

            Dim H1 As String
            Dim H1_TATE As Int16
            Dim H1_YOKO As Int16
            Dim H1_OFFSET_Y As Integer
            Dim H1_LINE As String
            Dim H1_ORIGIN_Y As Int16
            Dim H1_FONTNAME As String
            Dim H1_FONTSIZE As Int16

            Dim TEXT As String
            Dim IDX As Int16

#Region "Ｈ部"

            H1 = "売掛登録"
            H1_TATE = 1
            H1_YOKO = 4
            H1_OFFSET_Y = 0
            REPORT_WRITE(H1, H1_TATE, H1_YOKO, H1_OFFSET_Y)

            H1_LINE = ""
            H1_ORIGIN_Y = 1
            H1_FONTNAME = ""
            H1_FONTSIZE = 0
            REPORT_WRITE(H1_LINE, H1_ORIGIN_Y, H1_FONTNAME, H1_FONTSIZE)

            ' The receipt number must be fetched and stored in URIAGE_MAIN.RESNO before either
            ' REPORT_RECEIPT call, because both calls print that number.
            SYS_RESNO = GET_RECEIPT_NO(1, False)
            URIAGE_MAIN.RESNO = SYS_RESNO

            ' M_SYSF_TB(72).PARA1 decides where the clinic receipt goes: "" or "1" prints it here
            ' at the top, "0" prints it in the footer section, and any other value prints it
            ' nowhere.
            If M_SYSF_TB(72).PARA1 = "" Or M_SYSF_TB(72).PARA1 = "1" Then      '2015/06/26 ｸﾘﾆｯｸ領収書を印字する（領収書有り無しににたがう）
                REPORT_RECEIPT(URIAGE_MAIN.RESNO, 1)
                H1_LINE = ""
                H1_ORIGIN_Y = 1
                H1_FONTNAME = ""
                H1_FONTSIZE = 0
                REPORT_WRITE(H1_LINE, H1_ORIGIN_Y, H1_FONTNAME, H1_FONTSIZE)
            End If

            '--------------------------------下記項目固定(ロゴマーク
            H1 = M_SYSF_TB(120).PARA1     'ロゴ1(コメントNo9)
            H1_ORIGIN_Y = 1
            H1_FONTNAME = ""
            H1_FONTSIZE = 0
            ' The first logo line of settings 120 and 121 is written even when empty, while the
            ' second lines and message 122 are written only when they are non-empty.
            REPORT_WRITE(H1, H1_ORIGIN_Y, H1_FONTNAME, H1_FONTSIZE)

            If M_SYSF_TB(120).PARA2 <> "" Then
                H1 = M_SYSF_TB(120).PARA2     'ロゴ1(コメントNo9)
                H1_ORIGIN_Y = 1
                H1_FONTNAME = ""
                H1_FONTSIZE = 0
                REPORT_WRITE(H1, H1_ORIGIN_Y, H1_FONTNAME, H1_FONTSIZE)
            End If

            H1 = M_SYSF_TB(121).PARA1     'ロゴ2(コメントNoA)
            H1_ORIGIN_Y = 0
            H1_FONTNAME = ""
            H1_FONTSIZE = 0
            REPORT_WRITE(H1, H1_ORIGIN_Y, H1_FONTNAME, H1_FONTSIZE)

            If M_SYSF_TB(121).PARA2 <> "" Then
                H1 = M_SYSF_TB(121).PARA2     'ロゴ2(コメントNoA)
                H1_ORIGIN_Y = 0
                H1_FONTNAME = ""
                H1_FONTSIZE = 0
                REPORT_WRITE(H1, H1_ORIGIN_Y, H1_FONTNAME, H1_FONTSIZE)
            End If

            If M_SYSF_TB(122).PARA1 <> "" Then
                H1 = M_SYSF_TB(122).PARA1     'メッセージ(コメントNoB)
                H1_ORIGIN_Y = 0
                H1_FONTNAME = ""
                H1_FONTSIZE = 0
                REPORT_WRITE(H1, H1_ORIGIN_Y, H1_FONTNAME, H1_FONTSIZE)
            End If
            '--------------------------------上記項目固定

            H1_LINE = ""
            H1_ORIGIN_Y = 1
            H1_FONTNAME = ""
            H1_FONTSIZE = 0
            REPORT_WRITE(H1_LINE, H1_ORIGIN_Y, H1_FONTNAME, H1_FONTSIZE)
#End Region

#Region "Ｍ１部"

            TEXT = ""
            TEXT = TEXT + " "
            ' The widths 16 and 22 match the LeftB widths used for each patient's code and name
            ' lines below, so the headings line up with the data.
            TEXT = TEXT + LeftB("患者番号", 16)
            TEXT = TEXT + LeftB("患者氏名", 22)
            TEXT = TEXT + "   "

            REPORT_WRITE(TEXT, 1, "H", 0)

            TEXT = ""
            TEXT = TEXT + " "
            TEXT = TEXT + "　　"                                                  '2015/07/27 追加
            TEXT = TEXT + "    "
            TEXT = TEXT + "　"
            TEXT = TEXT + "調剤日    "
            TEXT = TEXT + " 受付No  "
            TEXT = TEXT + "  　　　金額"

            REPORT_WRITE(TEXT, 1, "H", 0)

            Dim SHISETU_CODE As String
            Dim SHISETU As String

            SHISETU_CODE = ""
            SHISETU = ""
            ' IDX still holds its default of 0 here, so the facility line comes from the first
            ' record only.
            SHISETU_CODE = URIKAKE_SET_REC(IDX).SHISETU
            ' Facility code "99999999" is printed with the fixed label 個人売掛 and is not looked up
            ' in M_USST_TB.
            If SHISETU_CODE = "99999999" Then
                SHISETU = "個人売掛"
                TEXT = ""
                TEXT = TEXT + " "
                TEXT = TEXT + LeftB(SHISETU, 41)
            Else
                ' This is a linear search of the facility master; if no row matches, SHISETU stays
                ' "" and the line shows the code with a blank name.
                For I1 As Short = 0 To M_USST_CNT - 1
                    If M_USST_TB(I1).D0010 = URIKAKE_SET_REC(IDX).SHISETU Then
                        SHISETU = M_USST_TB(I1).D0020
                        Exit For
                    End If
                Next
                TEXT = ""
                TEXT = TEXT + " "
                TEXT = TEXT + "施設："
                TEXT = TEXT + LeftB(SHISETU_CODE, 10)
                TEXT = TEXT + LeftB(SHISETU, 25)
            End If
            REPORT_WRITE(TEXT, 1, "", 0)

            Dim TEMP_MEISAI_KANJYA_CODE As String

            TEMP_MEISAI_KANJYA_CODE = ""
            ' Records are grouped by patient only while they are adjacent: a name header is
            ' printed each time KANJA_CODE differs from the previous record, so a patient whose
            ' records are not consecutive gets a second header.
            For IDX = 0 To URIKAKE_SET_CNT - 1

                If TEMP_MEISAI_KANJYA_CODE <> URIKAKE_SET_REC(IDX).KANJA_CODE Then

                    TEMP_MEISAI_KANJYA_CODE = URIKAKE_SET_REC(IDX).KANJA_CODE

                    ' The dashed separator goes before every patient group except the first, so
                    ' groups are divided without a line above the first one.
                    If Not IDX = 0 Then
                        '小計なｼ
                        TEXT = "------------------------------------------"
                        REPORT_WRITE(TEXT, 1, "", 0)

                    End If

                    TEXT = ""
                    TEXT = TEXT + " "
                    TEXT = TEXT + LeftB(URIKAKE_SET_REC(IDX).KANJA_CODE, 16)
                    TEXT = TEXT + LeftB(URIKAKE_SET_REC(IDX).KANJA_KANJI, 22)
                    TEXT = TEXT + " 様"
                    REPORT_WRITE(TEXT, 1, "", 0)

                End If

                TEXT = ""
                TEXT = TEXT + " "
                TEXT = TEXT + "　　"
                TEXT = TEXT + "    "
                TEXT = TEXT + "　"
                ' SYOHOUSEN_NO must be at least 15 characters long. For example, "AB1234567801234"
                ' prints as "1234/56/78  01234": characters 2–5, 6–7 and 8–9 form the date column
                ' and characters 10–14 form the reception number. A shorter value throws, and the
                ' Catch ends the slip without a footer.
                TEXT = TEXT + URIKAKE_SET_REC(IDX).SYOHOUSEN_NO.Substring(2, 4) _
                   + "/" + URIKAKE_SET_REC(IDX).SYOHOUSEN_NO.Substring(6, 2) _
                   + "/" + URIKAKE_SET_REC(IDX).SYOHOUSEN_NO.Substring(8, 2)
                TEXT = TEXT + "  "
                TEXT = TEXT + URIKAKE_SET_REC(IDX).SYOHOUSEN_NO.Substring(10, 5)
                TEXT = TEXT + "  "
                TEXT = TEXT + NUM_FORMAT(CStr(URIKAKE_SET_REC(IDX).GOUKEI_KINGAKU), "\\##,###,##0", "")
                REPORT_WRITE(TEXT, 1, "", 0)

            Next              ' IDX

            ' The closing separator is written only if some record set a non-empty patient code;
            ' with no records the loop never runs and no line is added.
            If TEMP_MEISAI_KANJYA_CODE.Length <> 0 Then
                '小計なｼ
                TEXT = "------------------------------------------"
                REPORT_WRITE(TEXT, 1, "", 0)
            End If

            H1_LINE = ""
            H1_ORIGIN_Y = 1
            H1_FONTNAME = ""
            H1_FONTSIZE = 0
            REPORT_WRITE(H1_LINE, H1_ORIGIN_Y, H1_FONTNAME, H1_FONTSIZE)

#End Region

#Region "Ｆ部"

            ' This is the other branch of the setting checked in the header: only "0" moves the
            ' clinic receipt down here.
            If M_SYSF_TB(72).PARA1 = "0" Then
                '領収書無し なら印字
                '2015/06/26 ｸﾘﾆｯｸ領収書を印字する（領収書有り無しににたがう）
                REPORT_RECEIPT(URIAGE_MAIN.RESNO, 1)
            End If

            REPORT_FOOTER(1)
#End Region

        Catch ex As Exception

            ' Any failure, such as a short SYOHOUSEN_NO or a missing record, is only reported by
            ' method name and message, and REPORT_FOOTER is skipped.
            ERROR_MESSAGE("", "KAKE_SET_RECEIPT_PRINT", ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Menu items 1–3 act on the currently shown key tab, so M_PTAB_SEL is copied to M_PTAB_SEL2.
    ''' The actual work is deferred to timPSET_MENU_Tick, which runs after this handler returns.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenuStrip1_1.Click

        '部門

        PKEY_MENU_NO = 1

        ' Rset M_PTAB_SEL to M_PTAB_SEL2

        M_PTAB_SEL2 = M_PTAB_SEL

        timPSET_MENU.Enabled = True

    End Sub
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenuStrip1_2.Click

        '商品
        PKEY_MENU_NO = 2

        ' Rset M_PTAB_SEL to M_PTAB_SEL2

        M_PTAB_SEL2 = M_PTAB_SEL

        timPSET_MENU.Enabled = True

    End Sub
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenuStrip1_3.Click

        '部門,商品
        PKEY_MENU_NO = 3

        ' Rset M_PTAB_SEL to M_PTAB_SEL2

        M_PTAB_SEL2 = M_PTAB_SEL

        timPSET_MENU.Enabled = True

    End Sub
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenuStrip2_1.Click

        '単品値引
        PKEY_MENU_NO = 4

        ' Both single-item discount items (4 assigns, 5 clears) use table 90. That same number is
        ' used as D0020 when a key is deleted.
        M_PTAB_SEL2 = 90

        timPSET_MENU.Enabled = True

    End Sub
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenuStrip2_2.Click

        '単品値引
        PKEY_MENU_NO = 5

        M_PTAB_SEL2 = 90

        timPSET_MENU.Enabled = True

    End Sub
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenuStrip3_1.Click

        '小計値引
        PKEY_MENU_NO = 6

        ' Items 6 and 7 work on the subtotal-discount keys of table 91.
        M_PTAB_SEL2 = 91

        timPSET_MENU.Enabled = True

    End Sub
    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenuStrip3_2.Click

        '小計値引
        PKEY_MENU_NO = 7

        M_PTAB_SEL2 = 91

        timPSET_MENU.Enabled = True

    End Sub
    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenuStrip4_1.Click

        '支払方法
        PKEY_MENU_NO = 8

        ' Items 8 and 9 work on the payment-method keys of table 92.
        M_PTAB_SEL2 = 92

        timPSET_MENU.Enabled = True

    End Sub
    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenuStrip4_2.Click

        '支払方法
        PKEY_MENU_NO = 9

        M_PTAB_SEL2 = 92

        timPSET_MENU.Enabled = True

    End Sub

    Private Sub timPSET_MENU_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPSET_MENU.Tick

        ' The timer is switched off at once, so each menu click is handled by exactly one Tick.
        timPSET_MENU.Enabled = False                        'ﾀｲﾏｰのｲﾍﾞﾝﾄ割込禁止

        Select Case PKEY_MENU_NO
            Case 1                                          'ｷｰ割付(部門)選択
                frm81MNT_キー割付_KUBUN = "部門"

                ' M_PSET_TB is indexed by tab number minus one, while M_PSET_TB's tab number
                ' itself is written to D0020 in the database, so row n-1 of the array matches tab
                ' n.
                M_PSET = M_PSET_TB(M_PTAB_SEL2 - 1, M_PKEY_SEL)

                ' The dialog reads and edits the shared M_PSET; the result comes back only through
                ' frm81MNT_キー割付_RET.
                SYS_BLACKBACK_FORM = "frm81MNT_キー割付"

                Dim frmNEW As New frm01BACKFORM
                frmNEW.ShowDialog()

                ' Only this case hides the four lblWAKU frames after the dialog closes.
                lblWAKU1.Visible = False
                lblWAKU2.Visible = False
                lblWAKU3.Visible = False
                lblWAKU4.Visible = False

                If frm81MNT_キー割付_RET = "OK" Then
                    ' The edited M_PSET is copied back only on "OK", so cancelling leaves the
                    ' table and the buttons unchanged.
                    M_PSET_TB(M_PTAB_SEL2 - 1, M_PKEY_SEL) = M_PSET

                    'M_PSETを表示
                    Call SHOKEY_SET(M_PKEY_SEL)
                End If

            Case 2                                          'ｷｰ割付(商品)選択
                frm81MNT_キー割付_KUBUN = "商品"

                M_PSET = M_PSET_TB(M_PTAB_SEL2 - 1, M_PKEY_SEL)

                SYS_BLACKBACK_FORM = "frm81MNT_キー割付"

                Dim frmNEW_2 As New frm01BACKFORM
                frmNEW_2.ShowDialog()

                If frm81MNT_キー割付_RET = "OK" Then
                    M_PSET_TB(M_PTAB_SEL2 - 1, M_PKEY_SEL) = M_PSET

                    'M_PSETを表示
                    Call SHOKEY_SET(M_PKEY_SEL)

                End If

            Case 4                                          'ｷｰ割付(単品値引)選択
                frm81MNT_キー割付_KUBUN = "単品値引"

                ' Tables 90–92 are one-dimensional and indexed by key only, unlike the
                ' two-dimensional M_PSET_TB.
                M_PSET = M_PSET90_TB(M_PKEY_SEL)

                SYS_BLACKBACK_FORM = "frm81MNT_キー割付"

                Dim frmNEW_4 As New frm01BACKFORM
                frmNEW_4.ShowDialog()

                If frm81MNT_キー割付_RET = "OK" Then
                    M_PSET90_TB(M_PKEY_SEL) = M_PSET

                    'M_PSETを表示
                    Call TNEBKEY_SET(M_PKEY_SEL)

                End If

            Case 6                                          'ｷｰ割付(小計値引)選択
                frm81MNT_キー割付_KUBUN = "小計値引"

                M_PSET = M_PSET91_TB(M_PKEY_SEL)

                SYS_BLACKBACK_FORM = "frm81MNT_キー割付"

                Dim frmNEW_6 As New frm01BACKFORM
                frmNEW_6.ShowDialog()

                If frm81MNT_キー割付_RET = "OK" Then
                    M_PSET91_TB(M_PKEY_SEL) = M_PSET

                    'M_PSETを表示
                    Call SNEBKEY_SET(M_PKEY_SEL)

                End If

            Case 8                                          'ｷｰ割付(支払方法)選択
                frm81MNT_キー割付_KUBUN = "支払方法"

                M_PSET = M_PSET92_TB(M_PKEY_SEL)

                SYS_BLACKBACK_FORM = "frm81MNT_キー割付"

                Dim frmNEW_8 As New frm01BACKFORM
                frmNEW_8.ShowDialog()

                If frm81MNT_キー割付_RET = "OK" Then
                    M_PSET92_TB(M_PKEY_SEL) = M_PSET

                    'M_PSETを表示
                    Call TRIKEY_SET(M_PKEY_SEL)

                End If

            Case 3, 5, 7, 9                                 'ｷｰ割付解除選択

                frm92KAKUNIN_DEFAULT = "YES"
                frm92KAKUNIN_TITLE = "確認"

                Select Case PKEY_MENU_NO
                    '2014/08/03 add for RESET ---------------------------------------------->>>>
                    Case 3
                        ' For menu 3 the label comes from the key itself: D0040 = "1" shows 商品,
                        ' any other value shows 部門.
                        If M_PSET_TB(M_PTAB_SEL2 - 1, M_PKEY_SEL).D0040 = "1" Then
                            frm92KAKUNIN_MSG1 = "商品"
                        Else
                            frm92KAKUNIN_MSG1 = "部門"
                        End If
                        M_PSET = M_PSET_TB(M_PTAB_SEL2 - 1, M_PKEY_SEL)
                        '2014/08/03 add for RESET ----------------------------------------------<<<<
                    Case 5
                        frm92KAKUNIN_MSG1 = "単品値引"
                        M_PSET = M_PSET90_TB(M_PKEY_SEL)
                    Case 7
                        frm92KAKUNIN_MSG1 = "小計値引"
                        M_PSET = M_PSET91_TB(M_PKEY_SEL)
                    Case 9
                        frm92KAKUNIN_MSG1 = "支払方法"
                        M_PSET = M_PSET92_TB(M_PKEY_SEL)
                End Select

                frm92KAKUNIN_MSG1 = frm92KAKUNIN_MSG1 + "の割付を解除しますか？"
                ' Line breaks in D0060 are replaced with spaces so the key's name fits on one line
                ' of the confirmation message.
                frm92KAKUNIN_MSG2 = "　" & M_PSET.D0050 & " " & M_PSET.D0060.Replace(vbCrLf, " ")
                frm92KAKUNIN_MSG3 = ""

                SYS_BLACKBACK_FORM = "frm92KAKUNIN"

                Dim frmNEW_12 As New frm01BACKFORM
                frmNEW_12.ShowDialog()


                If frm92KAKUNIN_STS = "YES" Then

                    Dim SQL1 As String

                    SQL1 = ""
                    ' The key row is removed from the master: D0020 is the tab or table number and
                    ' D0030 is the 1-based key position. For example, M_PTAB_SEL2 = 90 and
                    ' M_PKEY_SEL = 4 delete D0020 = 90, D0030 = 5.
                    SQL1 = SQL1 + "DELETE From M_PSET"
                    SQL1 = SQL1 + " Where M_PSET.D0010 = 1"
                    SQL1 = SQL1 + "   And M_PSET.D0020 = " & CStr(M_PTAB_SEL2)
                    SQL1 = SQL1 + "   And M_PSET.D0030 = " & CStr(M_PKEY_SEL + 1)
                    MSTDB.Execute(SQL1)

                    ' Fields D0040–D0070 are blanked before being written back, so the in-memory
                    ' table matches the deleted row.
                    M_PSET.D0040 = ""
                    M_PSET.D0050 = ""
                    M_PSET.D0060 = ""
                    M_PSET.D0070 = ""

                    ' Each clear case whitens its own button array and writes back to the table
                    ' that the same menu number was read from above.
                    Select Case PKEY_MENU_NO
                        Case 3                            '商品・部門ｷｰ解除

                            btnSHOKEY(M_PKEY_SEL).Text = ""
                            btnSHOKEY(M_PKEY_SEL).BackColor = Color.White
                            lblTANKA(M_PKEY_SEL).Text = ""
                            lblTANKA(M_PKEY_SEL).BackColor = Color.White

                            M_PSET_TB(M_PTAB_SEL2 - 1, M_PKEY_SEL) = M_PSET

                        Case 5                            '単品値引ｷｰ解除

                            btnTABNEB(M_PKEY_SEL).Text = ""
                            btnTABNEB(M_PKEY_SEL).BackColor = Color.White

                            M_PSET90_TB(M_PKEY_SEL) = M_PSET

                        Case 7                            '小計値引ｷｰ解除

                            btnNEBKEY(M_PKEY_SEL).Text = ""
                            btnNEBKEY(M_PKEY_SEL).BackColor = Color.White

                            M_PSET91_TB(M_PKEY_SEL) = M_PSET

                        Case 9                            '支払方法ｷｰ解除

                            btnTRIKEY(M_PKEY_SEL).Text = ""
                            btnTRIKEY(M_PKEY_SEL).BackColor = Color.White

                            M_PSET92_TB(M_PKEY_SEL) = M_PSET

                    End Select

                    'ﾏｽﾀ更新ﾌﾗｸﾞ
                    SYS_MSTUPD_FLG = True

                End If

        End Select

    End Sub

    ''' <summary>
    ''' Shows the first function panel and hides the second, undoing btnKINOU24.
    ''' </summary>
    Private Sub btnKINOU39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKINOU39.Click
        pnlKINOU2_1.Visible = True
        pnlKINOU2_2.Visible = False
    End Sub

    Private Sub btnKINOU24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKINOU24.Click

        ' The second panel is moved onto the first panel's position before the swap, so it shows
        ' in the same place.
        pnlKINOU2_2.Top = pnlKINOU2_1.Top
        pnlKINOU2_2.Left = pnlKINOU2_1.Left
        pnlKINOU2_2.Visible = True
        pnlKINOU2_1.Visible = False

    End Sub

    Private Sub timMODORU_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timMODORU.Tick

        ' On every tick an "Enter" key is sent to the sales key handler. The timer stays enabled,
        ' so this repeats.
        UriageKeyMain("Enter")

        ' The new interval applies from the next tick: an empty setting gives 20000 ms, and "15"
        ' gives 15 × 1000 = 15000 ms. A non-numeric value makes CInt throw, and no handler is
        ' present here.
        If M_SYSF_TB(19).PARA1 = "" Then
            timMODORU.Interval = 20000
        Else
            timMODORU.Interval = CInt(M_SYSF_TB(19).PARA1) * 1000
        End If

    End Sub

End Class
