' Loads one patient's prescription history into the shared D_SYOHO_TB/D_SYOHO_CNT buffer and
' drives the form's refresh and paging cycle. REFRESH_SYORI reloads and redraws the list. It runs
' when the refresh button is pressed, when the idle timer timJIDOU fires, or when timKOUSIN_CHECK
' finds the update marker file. SYS_NSIPS_KOSIN acts as a gate: while it is 1 the marker-file poll
' is skipped, so a list the user is paging through is not replaced underneath them. Row handlers
' map a clicked control to D_MISYU_TB by page and slot. The SELKB = "1" flag marks which rows the
' memo and invoice buttons act on.
Option Explicit On

Imports System.IO
Imports System.Drawing.Printing

Partial Public Class frm23処方せん照会
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 処方履歴取得（印刷用）
    ''' </summary>
    Public Sub SYOHO_RIREKI_GETALL(ByVal KANJYA As String)

        ' Reset the shared buffer first, so a rejected patient number or a failed query leaves
        ' callers with a count of zero.
        D_SYOHO_SELECT_KENSU = 0
        D_SYOHO_TB = Nothing
        D_SYOHO_CNT = 0
        Dim REC8 As ADODB.Recordset = Nothing

        Try

            ' The patient number is concatenated straight into the SQL below, so only an
            ' optionally signed integer with surrounding whitespace is accepted. For example, "
            ' 123 " passes, while "12a" or Nothing (tested as "") is rejected.
            If Not System.Text.RegularExpressions.Regex.IsMatch(If(KANJYA, ""), "^\s*-?[0-9]+\s*$") Then
                ERROR_MESSAGE(Me.Name, "SYOHO_RIREKI_GETALL", "患者番号が不正です")
                Exit Sub
            End If

            Dim strSQL7 As String = ""
            ' The substring function name differs by database engine. Both branches take 8
            ' characters starting at position 3 of D1000.
            If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
                strSQL7 &= "Select SUBSTRING(D1000,3,8) As CDate, D1000, D1020, SUM(D1070) As G1070, SUM(D1080) As G1080"
            Else
                strSQL7 &= "Select MID(D1000,3,8) As CDate, D1000, D1020, SUM(D1070) As G1070, SUM(D1080) As G1080"
            End If
            ' The inner query sums D1070 and D1080 over D_UMEI rows with D1090 = '0' for this
            ' patient, giving one row per D1000/D1020 pair.
            strSQL7 &= "  FROM D_UMEI"
            strSQL7 &= " WHERE D1090 = '0'"
            ' Trim strips the whitespace that the regex allowed around the number.
            strSQL7 &= "   AND D1020 = " & KANJYA.Trim()
            strSQL7 &= " GROUP BY D1000, D1020"
            strSQL7 &= " ORDER BY D1000 DESC"
            Dim strSQL8 As String = ""
            strSQL8 &= "SELECT"
            strSQL8 &= " A.D1000 AS S0010"
            strSQL8 &= ",A.D1020 AS S0020"
            strSQL8 &= ",A.G1070 AS S0030"
            strSQL8 &= ",A.G1080 AS S0040"
            strSQL8 &= ",DM_KNJA.D0020 As K0020"
            strSQL8 &= ",DM_KNJA.D0021 As K0021"
            strSQL8 &= ",DM_KNJA.D0030 As K0030"
            strSQL8 &= ",DM_KNJA.D0040 As K0040"
            strSQL8 &= ",DM_KNJA.D0060 As K0060"
            strSQL8 &= ",DM_KNJA.D0061 As K0061"
            strSQL8 &= ",DM_KNJA.D0120 As K0120"
            strSQL8 &= ",DM_RZPT.D0030"
            strSQL8 &= ",DM_RZPT.D0040"
            strSQL8 &= ",DM_RZPT.D0050"
            strSQL8 &= ",DM_RZPT.D0070"
            strSQL8 &= ",DM_RZPT.D0200"
            strSQL8 &= ",DM_RZPT.D0140"
            ' The comma joins act as inner joins. A D1000 with no matching DM_RZPT row, or a
            ' patient with no DM_KNJA row, produces no output. The outer ORDER BY on
            ' DM_RZPT.D0020, which equals D1000, sorts ascending regardless of the inner DESC.
            strSQL8 &= " FROM (" & strSQL7 & ") A, DM_KNJA, DM_RZPT"
            strSQL8 &= " WHERE A.D1020 = DM_KNJA.D0010"
            strSQL8 &= "   AND A.D1020 = DM_RZPT.D0010 And A.D1000 = DM_RZPT.D0020"
            strSQL8 &= " ORDER BY DM_RZPT.D0020"

            REC8 = MSTDB.Execute(strSQL8)
            Dim iLoop8 As Integer
            ' D_SYOHO_CNT was set to 0 above, so filling starts at index 0.
            iLoop8 = D_SYOHO_CNT
            Do Until REC8.EOF
                ' The array grows by one element per record; Preserve keeps the rows already
                ' filled.
                ReDim Preserve D_SYOHO_TB(iLoop8)
                If IsDBNull(REC8.Fields("S0020").Value) = True Then
                    D_SYOHO_TB(iLoop8).KANJA = ""
                Else
                    D_SYOHO_TB(iLoop8).KANJA = REC8.Fields("S0020").Value
                End If
                If IsDBNull(REC8.Fields("S0010").Value) = True Then
                    D_SYOHO_TB(iLoop8).SYNUM = ""
                Else
                    D_SYOHO_TB(iLoop8).SYNUM = REC8.Fields("S0010").Value
                End If
                If IsDBNull(REC8.Fields("K0020").Value) = True Then
                    D_SYOHO_TB(iLoop8).KANKA = ""           '漢字氏名
                Else
                    D_SYOHO_TB(iLoop8).KANKA = REC8.Fields("K0020").Value
                End If
                ' The second name part is appended after three spaces. If K0020 is null but K0021
                ' is not, KANKA begins with those spaces.
                If IsDBNull(REC8.Fields("K0021").Value) = True Then
                    D_SYOHO_TB(iLoop8).KANKA &= ""          '漢字氏名
                Else
                    D_SYOHO_TB(iLoop8).KANKA &= "   " & REC8.Fields("K0021").Value   '漢字氏名
                End If
                If IsDBNull(REC8.Fields("K0030").Value) = True Then
                    D_SYOHO_TB(iLoop8).KANNA = ""           '氏名
                Else
                    D_SYOHO_TB(iLoop8).KANNA = REC8.Fields("K0030").Value    '氏名
                End If
                If IsDBNull(REC8.Fields("K0040").Value) = True Then
                    D_SYOHO_TB(iLoop8).SEXKB = ""           '性別
                Else
                    D_SYOHO_TB(iLoop8).SEXKB = REC8.Fields("K0040").Value    '性別
                End If
                ' BADAY starts as the era name from GENGOU_NAME and then has K0061 appended. A
                ' null K0061 clears BADAY entirely, dropping the era part as well.
                D_SYOHO_TB(iLoop8).BADAY = GENGOU_NAME(If(IsDBNull(REC8.Fields("K0060").Value), "", REC8.Fields("K0060").Value), "")
                If IsDBNull(REC8.Fields("K0061").Value) = True Then
                    D_SYOHO_TB(iLoop8).BADAY = ""
                Else
                    D_SYOHO_TB(iLoop8).BADAY &= REC8.Fields("K0061").Value
                End If
                If IsDBNull(REC8.Fields("D0070").Value) = True Then
                    D_SYOHO_TB(iLoop8).MDATE = ""
                Else
                    D_SYOHO_TB(iLoop8).MDATE = REC8.Fields("D0070").Value
                End If
                If IsDBNull(REC8.Fields("D0200").Value) = True Then
                    D_SYOHO_TB(iLoop8).LOCK = ""
                Else
                    D_SYOHO_TB(iLoop8).LOCK = REC8.Fields("D0200").Value
                End If
                If IsDBNull(REC8.Fields("D0030").Value) = True Then
                    D_SYOHO_TB(iLoop8).HIYOU_KUBUN = ""
                Else
                    D_SYOHO_TB(iLoop8).HIYOU_KUBUN = REC8.Fields("D0030").Value
                End If
                If IsDBNull(REC8.Fields("D0050").Value) = True Then
                    D_SYOHO_TB(iLoop8).HONNIN_KAZOKU = ""
                Else
                    D_SYOHO_TB(iLoop8).HONNIN_KAZOKU = REC8.Fields("D0050").Value
                End If
                If IsDBNull(REC8.Fields("D0040").Value) = True Then
                    D_SYOHO_TB(iLoop8).HUTAN_WARIAI = ""
                Else
                    D_SYOHO_TB(iLoop8).HUTAN_WARIAI = REC8.Fields("D0040").Value
                End If
                ' FUTAN defaults to numeric 0 instead of "" when the column is null.
                If IsDBNull(REC8.Fields("D0140").Value) = True Then
                    D_SYOHO_TB(iLoop8).FUTAN = 0
                Else
                    D_SYOHO_TB(iLoop8).FUTAN = REC8.Fields("D0140").Value
                End If
                ' FUTA2 and PAID start at zero, and every loaded row is marked selected.
                D_SYOHO_TB(iLoop8).FUTA2 = 0
                D_SYOHO_TB(iLoop8).PAID = 0
                D_SYOHO_TB(iLoop8).SELKB = "1"
                iLoop8 += 1
                REC8.MoveNext()
            Loop
            REC8.Close()
            ' The count is published only after the whole loop finishes. On an exception
            ' D_SYOHO_CNT stays 0, even if some rows were already written.
            D_SYOHO_CNT = iLoop8
            REC8 = Nothing

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "SYOHO_RIREKI_GETALL", ex.Message)
            ' REC8 is still Nothing if Execute itself threw, so it is closed only when a recordset
            ' was obtained.
            If Not REC8 Is Nothing Then
                REC8.Close()
            End If
            REC8 = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Disabling and re-enabling timJIDOU restarts its countdown, so each touch postpones the
    ''' automatic return to the live view. The page advances only while below intSYOKAI_PAGE_MAX.
    ''' </summary>
    Private Sub btnDOWN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDOWN.Click

        txtFOCUS.Focus()

        timJIDOU.Enabled = False
        timJIDOU.Enabled = True

        If intSYOKAI_PAGE < intSYOKAI_PAGE_MAX Then
            TraceOut("調剤負担金照会　▼　タッチ", 0)
            ' Entering stop mode sets SYS_NSIPS_KOSIN to 1, which keeps timKOUSIN_CHECK_Tick from
            ' refreshing and resetting the page being viewed.
            REFRESH_KUBUN_HYOUJI("自動表示停止")
            intSYOKAI_PAGE += 1
            Call MISYU_GAMEN_EDIT()
        End If

    End Sub

    Private Sub btnUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUP.Click

        txtFOCUS.Focus()

        timJIDOU.Enabled = False
        timJIDOU.Enabled = True

        ' Pages are 1-based, so page 1 is the lower bound.
        If intSYOKAI_PAGE > 1 Then
            TraceOut("調剤負担金照会　▲　タッチ", 0)
            REFRESH_KUBUN_HYOUJI("自動表示停止")
            intSYOKAI_PAGE -= 1
            Call MISYU_GAMEN_EDIT()
        End If

    End Sub

    Private Sub btnREFRESH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnREFRESH.Click

        txtFOCUS.Focus()

        TraceOut("調剤負担金照会【最新表示ボタン】タッチ", 0)

        TraceOut("■■■■■ 最新表示（開始）■■■■■", 0)
        Call REFRESH_SYORI()
        TraceOut("■■■■■ 最新表示（終了）■■■■■", 0)

    End Sub

    ''' <summary>
    ''' REFRESH_SYORI forces today's mode by showing picTODAY_ON and hiding the past, deposit and
    ''' credit pictures. As a result, the picNYUKIN_ON and picURIKAKE_ON arguments passed to
    ''' MISYU_KANJYA_GETALL below are always False.
    ''' </summary>
    Private Sub REFRESH_SYORI()

        lblKOSIN.Visible = True
        picTODAY_ON.Visible = True
        picKAKO_ON.Visible = False
        picNYUKIN_ON.Visible = False
        picURIKAKE_ON.Visible = False
        strSYOKAI_MODE = "当日"
        pnlUKETSUKE.Visible = True
        ' Auto mode disables timJIDOU and sets its interval to 20000 ms. It stays off until a
        ' button handler restarts it.
        Call REFRESH_KUBUN_HYOUJI("自動表示中")

        Call MISYU_KANJYA_GETALL(picMISYU_ON.Visible, picNYUKIN_ON.Visible, picURIKAKE_ON.Visible, "", "", "", "")
        Call MISYU_GAMEN_EDIT()
        ' Repaint now, so the list is drawn before lblKOSIN is hidden again.
        Me.Refresh()

        ' Clearing the flag and re-enabling timKOUSIN_CHECK resumes marker-file polling after
        ' every refresh, whichever path triggered it.
        SYS_NSIPS_KOSIN = 0

        lblKOSIN.Visible = False

        timKOUSIN_CHECK.Enabled = True

    End Sub

    Private Sub timKOUSIN_CHECK_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timKOUSIN_CHECK.Tick

        ' The poll looks for sipsup<SYS_POS_RENBAN>.txt under SVR_DBM_PATH; for example,
        ' SYS_POS_RENBAN "2" checks sipsup2.txt. The flag is set and the timer stopped before the
        ' refresh, so further ticks do nothing while it runs.
        If SYS_NSIPS_KOSIN <> 1 Then
            If System.IO.File.Exists(SVR_DBM_PATH & "\sipsup" & SYS_POS_RENBAN & ".txt") = True Then
                TraceOut("リフレッシュ開始", 0)
                SYS_NSIPS_KOSIN = 1
                timKOUSIN_CHECK.Enabled = False

                ' Delete errors are ignored. If the file survives, the next tick simply triggers
                ' another refresh.
                Try
                    TraceOut("timKOUSIN_CHECK → DELETE " & SVR_DBM_PATH & "\sipsup" & SYS_POS_RENBAN & ".txt", 0)
                    System.IO.File.Delete(SVR_DBM_PATH & "\sipsup" & SYS_POS_RENBAN & ".txt")
                Catch ex As Exception

                End Try

                TraceOut("■■■■■ リフレッシュ（開始）■■■■■", 0)
                Call REFRESH_SYORI()
                TraceOut("■■■■■ リフレッシュ（終了）■■■■■", 0)

                SYS_NSIPS_KOSIN = 0
                timKOUSIN_CHECK.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' lblREFRESH always shows KUBUN. Only the two listed values change state; any other value,
    ''' including the default "", changes the text alone.
    ''' </summary>
    Private Sub REFRESH_KUBUN_HYOUJI(Optional ByVal KUBUN As String = "")

        lblREFRESH.Text = KUBUN

        Select Case KUBUN
            Case "自動表示停止"
                lblREFRESH.BackColor = Color.Blue
                ' Stop mode blocks file polling and restarts the idle timer, so timJIDOU_Tick
                ' later returns the form to auto mode.
                SYS_NSIPS_KOSIN = 1
                timJIDOU.Enabled = False
                timJIDOU.Enabled = True
            Case "自動表示中"
                lblREFRESH.BackColor = Color.Red
                SYS_NSIPS_KOSIN = 0
                picJYOEN1_ON.Visible = False
                picJYOEN2_ON.Visible = False
                picJYOEN3_ON.Visible = False
                pnlJYOKEN.Visible = False
                btnKENSAKU_KAIJO.Visible = False
                timJIDOU.Enabled = False
                ' The new interval takes effect the next time timJIDOU is enabled.
                timJIDOU.Interval = 20000
        End Select

    End Sub

    ''' <summary>
    ''' Clears every row's selection and hides the selected-count label, then redraws.
    ''' </summary>
    Private Sub lblSELKENSU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSELKENSU.Click

        txtFOCUS.Focus()

        lblSELKENSU.Visible = False

        For iLoop1 As Integer = 0 To D_MISYU_CNT - 1
            D_MISYU_TB(iLoop1).SELKB = "0"
        Next

        Call MISYU_GAMEN_EDIT()

    End Sub

    ''' <summary>
    ''' Nothing happens unless system setting 17 has PARA1 = "1". The result is True only when the
    ''' on-screen keyboard closed with "Enter"; otherwise it is False.
    ''' </summary>
    Private Function KEYBORD_HYOUJI(ByVal KUBUN As String) As Boolean
        Dim flgSTS As Boolean = False
        If M_SYSF_TB(17).PARA1 = "1" Then
            Select Case KUBUN
                Case 0
                    SYS_BLACKBACK_FORM = "frm96テンキーボード"
                    SYS_TENKEY_KBN = ""
                    SYS_TENKEY_MSG = "患者番号を入力してください。"
                    SYS_TENKEY_VAL = ""
                    Dim FORM_FLG As New frm01BACKFORM
                    FORM_FLG.ShowDialog()
                    ' The keypad value is copied into txtINDATA even when the dialog was not
                    ' closed with Enter.
                    txtINDATA.Text = SYS_TENKEY_VAL
                    If SYS_TENKEY_RET = "Enter" Then
                        txtINDATA.Text = SYS_TENKEY_VAL
                        flgSTS = True
                    End If
                Case 1 '1:患者名
                    ' The kana keyboard is skipped when PARA3 is "0", and the result stays False.
                    If M_SYSF_TB(17).PARA3 <> "0" Then
                        SYS_BLACKBACK_FORM = "frm97カナキーボード"
                        SYS_TENKEY_KBN = ""
                        Dim FORM_FLG As New frm01BACKFORM
                        FORM_FLG.ShowDialog()
                        If SYS_KANAKEY_RET = "Enter" Then
                            txtINDATA.Text = SYS_KANAKEY_VAL
                            txtINDATA.SelectionStart = txtINDATA.Text.Length
                            txtINDATA.SelectionLength = 0
                            flgSTS = True
                        End If
                    End If
                Case 2
                    SYS_BLACKBACK_FORM = "frm96テンキーボード"
                    SYS_TENKEY_KBN = "月日"
                    SYS_TENKEY_MSG = "誕生日（月日）を入力してください。"
                    SYS_TENKEY_VAL = ""
                    Dim FORM_FLG As New frm01BACKFORM
                    FORM_FLG.ShowDialog()
                    txtINDATA.Text = SYS_TENKEY_VAL
                    If SYS_TENKEY_RET = "Enter" Then
                        ' A 3-digit entry means a 1-digit month: "315" gives month "3" and day
                        ' "15". Any other length splits two and two, so "1225" gives "12" and
                        ' "25".
                        If SYS_TENKEY_VAL.Length = 3 Then
                            txtINMM.Text = Mid(SYS_TENKEY_VAL, 1, 1)
                            txtINDD.Text = Mid(SYS_TENKEY_VAL, 2, 2)
                        Else
                            txtINMM.Text = Mid(SYS_TENKEY_VAL, 1, 2)
                            txtINDD.Text = Mid(SYS_TENKEY_VAL, 3, 2)
                        End If
                        flgSTS = True
                    End If
                Case 3
                    SYS_BLACKBACK_FORM = "frm96テンキーボード"
                    SYS_TENKEY_KBN = ""
                    SYS_TENKEY_MSG = "患者番号を入力してください。"
                    SYS_TENKEY_VAL = ""
                    Dim FORM_FLG As New frm01BACKFORM
                    FORM_FLG.ShowDialog()
                    txtINDATA.Text = SYS_TENKEY_VAL
                    If SYS_TENKEY_RET = "Enter" Then
                        txtINDATA.Text = SYS_TENKEY_VAL
                        flgSTS = True
                    End If
            End Select
        End If
        txtFOCUS.Focus()
        Return flgSTS
    End Function

    Private Sub picTECYO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        txtFOCUS.Focus()

        ' The clicked picture is found among the ten slots and mapped to a table row as
        ' (page-1)*10+slot. For example, slot 4 on page 3 maps to row 24.
        For iCHK As Integer = 0 To 9
            If picSANT(iCHK).Equals(sender) Then
                Dim intNO As Integer = (intSYOKAI_PAGE - 1) * 10 + iCHK
                SYS_SANTEI_KANJA = D_MISYU_TB(intNO).KANJA
                SYS_SANTEI_CHDAT = D_MISYU_TB(intNO).CHDAT
                SYS_SANTEI_UKENO = D_MISYU_TB(intNO).UKENO
                SYS_SANTEI_SYNUM = D_MISYU_TB(intNO).SYNUM
                SYS_BLACKBACK_FORM = "frm24お薬手帳有無変更"
                Dim FORM_FLG As New frm01BACKFORM
                FORM_FLG.ShowDialog()
                ' The page is saved before reloading and restored afterwards, so the user returns
                ' to the same page after the dialog.
                Dim ISYOKAI_PAGE As Integer = intSYOKAI_PAGE
                Call MISYU_KANJYA_GETALL(picMISYU_ON.Visible, picNYUKIN_ON.Visible, picURIKAKE_ON.Visible, "", "", "", "")
                intSYOKAI_PAGE = ISYOKAI_PAGE
                Call MISYU_GAMEN_EDIT()
                Exit For
            End If
        Next
    End Sub

    Private Sub picMEMO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        txtFOCUS.Focus()

        ' The same slot-to-row mapping is used here. The memo panel is placed 128 px below the
        ' row's panel, and timMEMO later hides it.
        For iCHK As Integer = 0 To 9
            If picMEMO(iCHK).Equals(sender) Then
                Dim intNO As Integer = (intSYOKAI_PAGE - 1) * 10 + iCHK
                lblMEMO.Text = D_MISYU_TB(intNO).RIYU
                If D_MISYU_TB(intNO).YOTEI <> "" Then
                    lblMEMO.Text &= vbCrLf & "入金予定日：" & D_MISYU_TB(intNO).YOTEI
                End If
                pnlMEMOMSG.Top = pnlMEMO(iCHK).Top + 128
                pnlMEMOMSG.Visible = True
                timMEMO.Enabled = True
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' One-shot timer: it stops itself and hides the memo panel.
    ''' </summary>
    Private Sub timMEMO_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timMEMO.Tick

        timMEMO.Enabled = False
        pnlMEMOMSG.Visible = False

    End Sub

    Private Sub lblEND_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblEND.Click

        pnlMEMOMSG.Visible = False

    End Sub

    Private Sub btnICHIBU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnICHIBU.Click

        txtFOCUS.Focus()

        TraceOut("一部入金を選択", 0)
        ' Sets partial-payment mode, then runs the normal selection handler.
        ICHIBU_KBN = 1

        btnSENTAKU_Click(sender, e)

    End Sub

    Private Sub btnMEMO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMEMO.Click

        Try

            txtFOCUS.Focus()

            ' Each selected row opens the reason dialog in turn, with the idle timer paused while
            ' it is open. The edited copy in D_MISYU is written back only when SYS_MISYU_RIYU
            ' comes back True.
            For iLoop1 As Integer = 0 To D_MISYU_CNT - 1
                If D_MISYU_TB(iLoop1).SELKB = "1" Then
                    timJIDOU.Enabled = False
                    D_MISYU = D_MISYU_TB(iLoop1)
                    SYS_BLACKBACK_FORM = "frm35未収理由"
                    Dim FORM_FLG As New frm01BACKFORM
                    FORM_FLG.ShowDialog()
                    If SYS_MISYU_RIYU = True Then
                        D_MISYU_TB(iLoop1) = D_MISYU
                        Call MISYU_GAMEN_EDIT()
                    End If
                    timJIDOU.Enabled = True
                End If
            Next

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "btnMEMO_Click", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Prints the drawer-open slip, runs FUSEIKANRI_SYORI("2") and D_UREG_SEISAN_KAIJYO, then
    ''' restores the operator from SYS_TANTOU_BACK.
    ''' </summary>
    Private Sub picDRWOPEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picDRWOPEN.Click

        Call DRAWER_OPEN_PRINT("■■　両替（ドロワオープン）■■")

        Call FUSEIKANRI_SYORI("2")
        Call D_UREG_SEISAN_KAIJYO()

        SYS_TANTOU = SYS_TANTOU_BACK
    End Sub

    Private Sub timJIDOU_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timJIDOU.Tick

        ' This is a one-shot timer. It fires once after a period with no touches and is re-armed
        ' only by button handlers.
        timJIDOU.Enabled = False

        TraceOut("■■■■■ ２０秒経過（開始）■■■■■", 0)
        TraceOut("２０秒が経過したので【自動表示モード】に切り替える", 0)

        picJYOEN0_ON.Visible = False
        picJYOEN1_ON.Visible = False
        picJYOEN2_ON.Visible = False
        picJYOEN3_ON.Visible = False
        pnlJYOKEN.Visible = False
        btnKENSAKU_KAIJO.Visible = False
        pnlMEMOMSG.Visible = False

        ' Before reloading, the timer clears any search conditions and open panels and turns key
        ' preview back on.
        Me.KeyPreview = True
        Call REFRESH_SYORI()

        TraceOut("■■■■■ １０秒経過（終了）■■■■■", 0)

        SYS_NSIPS_KOSIN = 0
        timKOUSIN_CHECK.Enabled = True

    End Sub

    Private Sub frm23処方せん照会_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' Both timers are stopped so no refresh or poll runs while the form is closing.
        timKOUSIN_CHECK.Enabled = False
        timJIDOU.Enabled = False

    End Sub

    Private Sub lblTITLE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTITLE.Click
        txtFOCUS.Focus()
    End Sub

    ''' <summary>
    ''' lblBARCD is white while the hidden txtFOCUS has focus and red otherwise. This is why many
    ''' handlers call txtFOCUS.Focus().
    ''' </summary>
    Private Sub txtFOCUS_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFOCUS.GotFocus
        lblBARCD.BackColor = System.Drawing.Color.White
    End Sub

    Private Sub txtFOCUS_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFOCUS.LostFocus
        lblBARCD.BackColor = System.Drawing.Color.Red
    End Sub

    ''' <summary>
    ''' Text typed into txtFOCUS is mirrored to lblYOBIDASHI.
    ''' </summary>
    Private Sub txtFOCUS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFOCUS.TextChanged
        lblYOBIDASHI.Text = txtFOCUS.Text
    End Sub

    Private Sub lblBARCD_Click(sender As Object, e As EventArgs) Handles lblBARCD.Click
        txtFOCUS.Focus()
    End Sub

    Private Sub lblHYOUI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHYOUI.Click
        intKAKO_KUBUN = 1
    End Sub

    ''' <summary>
    ''' 処方履歴取得（印刷用）
    ''' </summary>
    Private Sub btnSEIKYU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSEIKYU.Click

        ' The count is reset, then SYOHO_GETALL runs once for each selected row. A count still at
        ' 0 afterwards means nothing was loaded, and printing is refused.
        D_SYOHO_CNT = 0

        For iLoop As Integer = 0 To D_MISYU_CNT - 1
            If D_MISYU_TB(iLoop).SELKB = "1" Then
                SYOHO_GETALL(D_MISYU_TB(iLoop).KANJA)
            End If
        Next

        If D_SYOHO_CNT = 0 Then
            lblERRMSG.Text = "印刷する患者を選んでください"
            Exit Sub
        End If
        lblERRMSG.Text = ""

        Call SEIKYUSYO_REPORT_PRINT()

    End Sub

    Private Sub lblKAKUNIN1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblKAKUNIN1.DoubleClick

        ' A double-click moves txtFOCUS between Top 1000 and 712. Any other position goes to 1000.
        If txtFOCUS.Top = 1000 Then
            txtFOCUS.Top = 712
        Else
            txtFOCUS.Top = 1000
        End If

    End Sub

End Class
