' Handles the register form's item entry, subtotal-discount allocation, a co-payment barcode flow
' and assorted buttons and timers, all through shared state rather than return values. PLU_CHECK
' appends to, or updates, the detail array URIAGE_MEISAI, whose used length is URIAGE_MEISAI_CNT.
' SYOKEI_NEBIKI_ANBUN later walks that same array to spread URIAGE_MAIN.SHONB over the lines.
' FUTANKIN_BARCODE_CHECK loads one DM_RZPT row into D_SYOHO_TB and then advances the screen.
' NEXT_STEP and BACK_STEP move GAMEN_STEP between 0, 1, 2 and 3, switching panels to match, and
' NEXT_STEP reads D_SYOHO_TB(0) for its display.
Imports VB = Microsoft.VisualBasic

Partial Public Class frm10売上登録
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when a new line was added or the last line's count was raised. Returns False
    ''' when SYOHIN_MST_GET fails, when the guidance dialog is cancelled, or when an exception is
    ''' reported through ERROR_MESSAGE.
    ''' </summary>
    Public Function PLU_CHECK(ByVal iPLUCode As String) As Boolean
        PLU_CHECK = False
        Try
            Dim wFindCode As String
            ' Normalizes the code to 13–16 characters: shorter codes are left-padded with zeros to
            ' 13, e.g. "4901" becomes "0000000004901"; longer codes keep their first 16
            ' characters; 13–16 pass unchanged.
            If iPLUCode.Length < 13 Then
                wFindCode = VB.Right("0000000000000" & iPLUCode, 13)
            ElseIf iPLUCode.Length > 16 Then
                wFindCode = VB.Left(iPLUCode, 16)
            Else
                wFindCode = iPLUCode
            End If
            ' A repeat scan of the same code as the last line, when that line has NEBCD 0, raises
            ' that line's count instead of adding a line. It also resets DELFG to "0", so a last
            ' line flagged otherwise becomes active again.
            If URIAGE_MEISAI_CNT > 0 Then
                If URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D0060 = wFindCode _
                    And URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).NEBCD = 0 Then
                    URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D0080 += 1
                    URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).DELFG = "0"
                    PLU_CHECK = True
                    Exit Function
                End If
            End If
            ' The SYOHIN fields read below are used only after this lookup returns True; on False
            ' nothing in URIAGE_MEISAI changes.
            If SYOHIN_MST_GET(wFindCode) = False Then
                Exit Function
            End If
            ' A non-"0" second character of FFLAG opens a modal dialog through frm01BACKFORM. Its
            ' inputs and results travel in the shared frm16YOUSIDOU_* variables, and
            ' SYS_BLACKBACK_FORM must be set before ShowDialog.
            If Mid(SYOHIN.FFLAG, 2, 1) <> "0" Then
                frm16YOUSIDOU_HINMEI = SYOHIN.SNAME
                frm16YOUSIDOU_KUBUN = Mid(SYOHIN.FFLAG, 2, 1)
                frm16YOUSIDOU_BUNSYO = SYOHIN.SETSU
                SYS_BLACKBACK_FORM = "frm16要指導薬"
                Dim wFORM As New frm01BACKFORM
                wFORM.ShowDialog()
                If frm16YOUSIDOU_RET = "CANCEL" Then
                    Exit Function
                End If
                If frm16YOUSIDOU_PRINT = "1" Then
                    HELP_GAMEN("医薬品の説明", SYOHIN.SETSU)
                End If

            End If
            ' Fills the slot at index URIAGE_MEISAI_CNT. D0080 starts at 1 and is the count that
            ' repeat scans raise and that SYOKEI_NEBIKI_ANBUN multiplies by D0090. KINGK starts
            ' equal to BAIKA, and the discount and allocation fields start at zero.
            URIAGE_MEISAI(URIAGE_MEISAI_CNT).D0050 = SYOHIN.BUMON
            URIAGE_MEISAI(URIAGE_MEISAI_CNT).D0060 = SYOHIN.JANCD
            URIAGE_MEISAI(URIAGE_MEISAI_CNT).D0070 = SYOHIN.SNAME
            URIAGE_MEISAI(URIAGE_MEISAI_CNT).D0080 = 1
            URIAGE_MEISAI(URIAGE_MEISAI_CNT).D0090 = SYOHIN.BAIKA
            URIAGE_MEISAI(URIAGE_MEISAI_CNT).D0100 = SYOHIN.GENKA
            URIAGE_MEISAI(URIAGE_MEISAI_CNT).D0110 = SYOHIN.TAXKB
            URIAGE_MEISAI(URIAGE_MEISAI_CNT).D0115 = SYOHIN.TAXRT
            URIAGE_MEISAI(URIAGE_MEISAI_CNT).D0120 = SYOHIN.FFLAG
            URIAGE_MEISAI(URIAGE_MEISAI_CNT).KINGK = SYOHIN.BAIKA
            URIAGE_MEISAI(URIAGE_MEISAI_CNT).INTAX = 0
            URIAGE_MEISAI(URIAGE_MEISAI_CNT).TANKB = SYOHIN.TANKB
            URIAGE_MEISAI(URIAGE_MEISAI_CNT).KIKCD = SYOHIN.KIKCD
            URIAGE_MEISAI(URIAGE_MEISAI_CNT).NEBCD = 0
            URIAGE_MEISAI(URIAGE_MEISAI_CNT).NEBKN = 0
            URIAGE_MEISAI(URIAGE_MEISAI_CNT).MIXCD = SYOHIN.MIXNO
            URIAGE_MEISAI(URIAGE_MEISAI_CNT).MIXKT = ""
            URIAGE_MEISAI(URIAGE_MEISAI_CNT).MIXNE = 0
            URIAGE_MEISAI(URIAGE_MEISAI_CNT).SYONE = 0
            URIAGE_MEISAI(URIAGE_MEISAI_CNT).KINNB = 0
            URIAGE_MEISAI(URIAGE_MEISAI_CNT).INTNB = 0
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
            URIAGE_MEISAI(URIAGE_MEISAI_CNT).D1220 = SYOHIN.BUMON
            URIAGE_MEISAI(URIAGE_MEISAI_CNT).D1230 = 0
            URIAGE_MEISAI(URIAGE_MEISAI_CNT).D1240 = 0
            URIAGE_MEISAI(URIAGE_MEISAI_CNT).MIXKT = ""
            URIAGE_MEISAI(URIAGE_MEISAI_CNT).RCNFG = "0"
            URIAGE_MEISAI(URIAGE_MEISAI_CNT).DELFG = "0"

            URIAGE_MEISAI(URIAGE_MEISAI_CNT).INDEX = URIAGE_MEISAI_CNT
            URIAGE_MEISAI(URIAGE_MEISAI_CNT).RCNAM = ""

            ' The count grows only after every field is set, so an exception while filling leaves
            ' the slot outside the counted range.
            URIAGE_MEISAI_CNT += 1S

            PLU_CHECK = True

        Catch ex As Exception
            Call ERROR_MESSAGE("mod10売上計上", "PLU_CHECK", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Splits URIAGE_MAIN.SHONB first across tax groups "0", "1" and "2" in proportion to the group
    ''' totals passed in. It then splits each group's share across that group's lines in proportion
    ''' to each line's net amount. Each wTAXn_CNT must equal the number of lines that reach that
    ''' group's Case; only then does the last such line receive the rounding remainder.
    ''' </summary>
    Private Sub SYOKEI_NEBIKI_ANBUN(ByVal wGOUKEI2_KIN0 As Integer _
                                  , ByVal wGOUKEI2_KIN1 As Integer _
                                  , ByVal wGOUKEI2_KIN2 As Integer _
                                  , ByVal wTAX0_CNT As Short _
                                  , ByVal wTAX1_CNT As Short _
                                  , ByVal wTAX2_CNT As Short)
        Try

            Dim i0 As Short = 0
            Dim i1 As Short = 0
            Dim i2 As Short = 0

            Dim wGOUKEI12_KIN0 As Long = 0
            Dim wGOUKEI12_KIN1 As Long = 0
            Dim wGOUKEI12_KIN2 As Long = 0

            Dim wk As Integer

            ' wk holds the grand total here and is reused below for each line's net amount.
            wk = wGOUKEI2_KIN0 + wGOUKEI2_KIN1 + wGOUKEI2_KIN2

            If wk > 0 Then

                ' Decimal arithmetic keeps the product exact before Fix truncates toward zero.
                ' Example: SHONB 100 and totals 300/0/700 give 30/0/70.
                wGOUKEI12_KIN0 = Fix((CDec(URIAGE_MAIN.SHONB) * wGOUKEI2_KIN0) / wk)
                wGOUKEI12_KIN1 = Fix((CDec(URIAGE_MAIN.SHONB) * wGOUKEI2_KIN1) / wk)
                wGOUKEI12_KIN2 = Fix((CDec(URIAGE_MAIN.SHONB) * wGOUKEI2_KIN2) / wk)

                ' The first non-zero share is recomputed as the remainder so the three shares add
                ' up exactly to SHONB. Example: SHONB 100 and totals 1/1/1 give 33 each, then
                ' share 0 becomes 100−33−33 = 34. When wk is 0 or less, all shares stay 0.
                If wGOUKEI12_KIN0 <> 0 Then
                    wGOUKEI12_KIN0 = URIAGE_MAIN.SHONB - wGOUKEI12_KIN1 - wGOUKEI12_KIN2
                ElseIf wGOUKEI12_KIN1 <> 0 Then
                    wGOUKEI12_KIN1 = URIAGE_MAIN.SHONB - wGOUKEI12_KIN2
                Else
                    wGOUKEI12_KIN2 = URIAGE_MAIN.SHONB
                End If
            End If

            Dim wAN0_NE As Integer = 0
            Dim wAN1_NE As Integer = 0
            Dim wAN2_NE As Integer = 0

            For i As Integer = 0 To URIAGE_MEISAI_CNT - 1
                If URIAGE_MEISAI(i).DELFG = "0" Then
                    ' Net line amount = (D0090 − NEBKN) × D0080 − MIXNE, e.g. (200 − 20) × 3 − 40
                    ' = 500.
                    wk = (URIAGE_MEISAI(i).D0090 - URIAGE_MEISAI(i).NEBKN) _
                       * URIAGE_MEISAI(i).D0080 - URIAGE_MEISAI(i).MIXNE
                    ' Lines with a first FFLAG character of "1", or with a zero net amount, get
                    ' SYONE 0 and are not counted toward i0/i1/i2.
                    If Mid(URIAGE_MEISAI(i).D0120, 1, 1) = "1" _
                    Or wk = 0 Then
                        URIAGE_MEISAI(i).SYONE = 0
                    Else
                        ' D0110 values other than "0", "1" and "2" match no Case and leave SYONE
                        ' unchanged.
                        Select Case URIAGE_MEISAI(i).D0110
                            Case "0"
                                '空白
                                i0 += 1S
                                ' The last counted line takes the share minus what earlier lines
                                ' received, so the group's SYONE values add up exactly to its
                                ' share. Example: share 34 over nets 1/1/1 gives 11, 11, then 34 −
                                ' 22 = 12.
                                If wTAX0_CNT = i0 Then
                                    URIAGE_MEISAI(i).SYONE = wGOUKEI12_KIN0 - wAN0_NE
                                Else
                                    ' Avoids division by zero when the group total passed in is 0.
                                    If wGOUKEI2_KIN0 = 0 Then
                                        URIAGE_MEISAI(i).SYONE = 0
                                    Else
                                        URIAGE_MEISAI(i).SYONE = Fix((CDec(wGOUKEI12_KIN0) * wk) / wGOUKEI2_KIN0)
                                        wAN0_NE += URIAGE_MEISAI(i).SYONE
                                    End If
                                End If
                            Case "1"
                                '標準税率
                                i1 += 1S
                                If wTAX1_CNT = i1 Then
                                    URIAGE_MEISAI(i).SYONE = wGOUKEI12_KIN1 - wAN1_NE
                                Else
                                    If wGOUKEI2_KIN1 = 0 Then
                                        URIAGE_MEISAI(i).SYONE = 0
                                    Else
                                        URIAGE_MEISAI(i).SYONE = Fix((CDec(wGOUKEI12_KIN1) * wk) / wGOUKEI2_KIN1)
                                        wAN1_NE += URIAGE_MEISAI(i).SYONE
                                    End If
                                End If
                            Case "2"
                                '軽減税率
                                i2 += 1S
                                If wTAX2_CNT = i2 Then
                                    URIAGE_MEISAI(i).SYONE = wGOUKEI12_KIN2 - wAN2_NE
                                Else
                                    If wGOUKEI2_KIN2 = 0 Then
                                        URIAGE_MEISAI(i).SYONE = 0
                                    Else
                                        URIAGE_MEISAI(i).SYONE = Fix((CDec(wGOUKEI12_KIN2) * wk) / wGOUKEI2_KIN2)
                                        wAN2_NE += URIAGE_MEISAI(i).SYONE
                                    End If
                                End If
                        End Select
                    End If
                End If
            Next
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "SYOKEI_NEBIKI_ANBUN", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Disables itself first so the action runs once per enable, then branches on whether
    ''' SYS_NYUDEL_D0010 equals SYS_EDATE.
    ''' </summary>
    Private Sub timHENKIN_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timHENKIN.Tick

        timHENKIN.Enabled = False

        If SYS_NYUDEL_D0010 = SYS_EDATE Then
            KINOU_RES_TORIKESHI()
        Else
            KINOU_HENPIN_IKKATSU()
        End If

    End Sub

    Private Sub txtINDATA_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtINDATA.TextChanged
        ' Input longer than 32 characters triggers a simulated Enter keypress to the active
        ' window, so long input is processed without waiting for a key.
        If txtINDATA.Text.Length > 32 Then
            System.Windows.Forms.SendKeys.SendWait("{ENTER}")
        End If
    End Sub

    ''' <summary>
    ''' Ignored while KOUSIN_CHU_CHECK returns True. Otherwise it finds which of lblTABKEY(0..4) was
    ''' clicked and sets M_PTAB_SEL = (M_PTAB_PAGE − 1) × 7 + i + 1; page 2 with label 3 gives 7 + 3
    ''' + 1 = 11.
    ''' </summary>
    Private Sub lblTABKEY_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If KOUSIN_CHU_CHECK() = True Then
            Exit Sub
        End If
        Call PSET_BUTTON_SELECT("", 0, 0, 0, 0)
        Dim i As Short
        For i = 0 To 4S
            If lblTABKEY(i).Equals(sender) Then
                M_PTAB_SEL = CShort((M_PTAB_PAGE - 1) * 7 + i + 1)
                PRESET_KEY_SET()
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' One-shot: turns itself off and resets GS1_128_KBN to 0.
    ''' </summary>
    Private Sub timGS1_128_KAIHI_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timGS1_128_KAIHI.Tick
        timGS1_128_KAIHI.Enabled = False
        GS1_128_KBN = 0
    End Sub

    ''' <summary>
    ''' Drops topmost status, sends the form back and simulates Alt+Tab. It restores the saved width
    ''' and height on this form and on frm00MAIN, hides pnlSIDE, deletes SUBDSP.txt under
    ''' SYS_FIL_PATH if present, and resets SYS_TSURISEN_MODE.
    ''' </summary>
    Private Sub btnCANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCANCEL.Click
        Me.TopMost = False
        Me.SendToBack()
        System.Windows.Forms.SendKeys.SendWait("%{TAB}")
        Me.Left = 0
        Me.Width = SAVE_FORM_WIDTH
        Me.Height = SAVE_FORM_HEIGHT
        frm00MAIN.Left = 0
        frm00MAIN.Width = SAVE_FORM_WIDTH
        frm00MAIN.Height = SAVE_FORM_HEIGHT
        pnlSIDE.Visible = False
        Dim wFileName As String = SYS_FIL_PATH & "\" & "SUBDSP.txt"
        If System.IO.File.Exists(wFileName) Then
            System.IO.File.Delete(wFileName)
        End If
        mod00MAIN.SYS_TSURISEN_MODE = 0
    End Sub

    ''' <summary>
    ''' Returns "OK" after posting, the "not found" text by default, or the "already settled" text
    ''' when FUTAN is 0. Every path, including GoTo exits and caught exceptions, reaches
    ''' Exit_Function, so SYS_RESCON_MODE returns to 0.
    ''' </summary>
    Private Function FUTANKIN_BARCODE_CHECK() As String

        Dim wSYS_MSG As String = "お支払いのデータが見つかりません"

        SYS_RESCON_MODE = 1
        SYS_DATA_KOUSINCHU = 0
        Dim DB_RD As ADODB.Recordset = Nothing

        Try
            MISYU_MODE = ""
            URIKAKE_SET_CNT = 0
            KAKE_JOB_MODE = 0
            SYS_RESCON_MISYU_RET = 0

            ' Accepted form is 13 characters starting with "77". "7712345600427" gives D0060
            ' "20123456" and D0065 42, and the 13th character is unused. A non-numeric value in
            ' characters 9–12 makes the Integer conversion throw, so the default message is
            ' returned.
            If txtINDATA.Text.Length <> 13 Then
                GoTo Exit_Function
            End If

            If Mid(txtINDATA.Text, 1, 2) <> "77" Then
                GoTo Exit_Function
            End If

            Dim wD0060 As String = "20" & Mid(txtINDATA.Text, 3, 6)
            Dim wD0065 As Integer = Mid(txtINDATA.Text, 9, 4)

            ' The input is cleared only once the format checks pass, so rejected input stays in
            ' the box.
            txtINDATA.Text = ""

            D_SYOHO_TB = Nothing
            D_SYOHO_CNT = 0
            Dim wSQL As String = ""

            wSQL = ""
            wSQL += "SELECT"
            wSQL += "  DM_RZPT.D0010 AS R0010"
            wSQL += ", DM_RZPT.D0020 AS R0020"
            wSQL += ", DM_RZPT.D0030 AS R0030"
            wSQL += ", DM_RZPT.D0060 AS R0060"
            wSQL += ", DM_RZPT.D0065 AS R0065"
            wSQL += ", DM_RZPT.D0121 AS R0121"
            wSQL += ", DM_RZPT.D0122 AS R0122"
            wSQL += ", DM_RZPT.D1080 AS R1080"
            wSQL += ", DM_KNJA.D0030 As K0030"
            wSQL += "  FROM DM_RZPT INNER Join DM_KNJA On DM_RZPT.D0010 = DM_KNJA.D0010"
            wSQL += " WHERE DM_RZPT.D0190 = '0'"
            ' The string value has its single quotes doubled. D0065 is an Integer, so it is
            ' concatenated unquoted. Only the first returned row is read.
            wSQL += "   AND DM_RZPT.D0060 = '" & Replace(wD0060, "'", "''") & "'"
            wSQL += "   AND DM_RZPT.D0065 =  " & wD0065

            DB_RD = MSTDB.Execute(wSQL)

            Call TraceOut("未収患者情報　取得", 0)

            With DB_RD
                If Not .EOF Then

                    Dim i As Integer = 0
                    ReDim Preserve D_SYOHO_TB(i)

                    If IsDBNull(.Fields("R0010").Value) Then
                        D_SYOHO_TB(i).KANJA = ""
                    Else
                        D_SYOHO_TB(i).KANJA = .Fields("R0010").Value
                    End If

                    If IsDBNull(.Fields("R0020").Value) Then
                        D_SYOHO_TB(i).SYNUM = ""
                    Else
                        D_SYOHO_TB(i).SYNUM = .Fields("R0020").Value
                    End If


                    If IsDBNull(.Fields("R0030").Value) Then
                        D_SYOHO_TB(i).HIYOU_KUBUN = 0
                    Else
                        D_SYOHO_TB(i).HIYOU_KUBUN = .Fields("R0030").Value
                    End If
                    If IsDBNull(.Fields("R0060").Value) Then
                        D_SYOHO_TB(i).CHDAT = ""
                    Else
                        D_SYOHO_TB(i).CHDAT = .Fields("R0060").Value
                    End If

                    If IsDBNull(.Fields("R0065").Value) Then
                        D_SYOHO_TB(i).UKENO = "0"
                    Else
                        ' Passing the value through CInt turns a numeric field into plain integer
                        ' text.
                        D_SYOHO_TB(i).UKENO = CStr(CInt(.Fields("R0065").Value))
                    End If

                    If IsDBNull(.Fields("R0121").Value) Then
                        D_SYOHO_TB(i).YOUKI = 0
                    Else
                        D_SYOHO_TB(i).YOUKI = .Fields("R0121").Value
                    End If

                    If IsDBNull(.Fields("R0122").Value) Then
                        D_SYOHO_TB(i).SONOTA = 0
                    Else
                        D_SYOHO_TB(i).SONOTA = .Fields("R0122").Value
                    End If
                    If IsDBNull(.Fields("R1080").Value) Then
                        D_SYOHO_TB(i).FUTAN = 0
                    Else
                        D_SYOHO_TB(i).FUTAN = .Fields("R1080").Value
                    End If

                    D_SYOHO_TB(0).TEHEN = 0
                    D_SYOHO_TB(0).FUTA2 = D_SYOHO_TB(i).FUTAN

                    If IsDBNull(.Fields("K0030").Value) Then
                        D_SYOHO_TB(i).KANNA = ""
                    Else
                        D_SYOHO_TB(i).KANNA = .Fields("K0030").Value
                    End If

                    ' A zero FUTAN returns the settled message without locking or posting, because
                    ' D_SYOHO_CNT is still 0.
                    If D_SYOHO_TB(i).FUTAN = 0 Then
                        wSYS_MSG = "お支払いのデータは会計済です"
                        GoTo Exit_Function
                    End If

                    D_SYOHO_TB(i).SELKB = "1"
                    ' Marks the entry as selected and calls DM_RZPT_LOCK with its KANJA and SYNUM.
                    ' Setting D_SYOHO_CNT to 1 is what lets posting run below.
                    Call DM_RZPT_LOCK(D_SYOHO_TB(i).KANJA, D_SYOHO_TB(i).SYNUM)

                    D_SYOHO_CNT = 1

                End If

                ' Closed here on the normal path. Finally closes the recordset again only if it is
                ' still open after a GoTo or an exception.
                .Close()
                DB_RD = Nothing

            End With

            ' The co-payment is posted before intSEL_MEISAI takes the new line count. NEXT_STEP
            ' runs last, so an exception while posting leaves the screen step unchanged.
            If D_SYOHO_CNT > 0 Then
                Call FUTANKIN_URIKAKE_KEIJYO()
                Call SIPSUP_WRIGHT()
                intSEL_MEISAI = URIAGE_MEISAI_CNT
                GAMEN_HYOUJI(0)
                INPUT_MODE = 0
                Call KINOU_KIRIKAE(1)
                Call UriageKeyMain("Enter2")

                Call NEXT_STEP()

                wSYS_MSG = "OK"

            End If

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "FUTANKIN_BARCODE_CHECK", ex.Message)
        Finally
            If DB_RD IsNot Nothing Then
                If DB_RD.State <> ADODB.ObjectStateEnum.adStateClosed Then
                    DB_RD.Close()
                End If
                DB_RD = Nothing
            End If
        End Try

Exit_Function:

        SYS_RESCON_MODE = 0

        Return wSYS_MSG

    End Function

    ''' <summary>
    ''' Sends "END" to UriageKeyMain twice. It then resets D0200 and D0205 to 0 on DM_RZPT rows that
    ''' have D0200 = 1 and D0205 equal to this terminal's SYS_POS_NO, and steps the screen back.
    ''' </summary>
    Private Sub picCANSEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCANCEL.Click

        Call UriageKeyMain("END")
        Call UriageKeyMain("END")

        Dim wSQL As String
        wSQL = ""
        wSQL += "UPDATE DM_RZPT"
        wSQL += "   SET D0200 =  0"
        wSQL += "     , D0205 =  0"
        wSQL += " WHERE D0200 =  1"
        wSQL += "   AND D0205 =  " & SYS_POS_NO

        MSTDB.Execute(wSQL)

        Call BACK_STEP()

    End Sub

    ''' <summary>
    ''' Step 0 moves to 1 and shows the pnlKESSAI and pnlSETSUMEI panels. Step 1 moves to 2 and
    ''' shows D_SYOHO_TB(0)'s KANNA and FUTAN. Other steps change nothing. The "#,#" format turns
    ''' 12345 into "\12,345", but 0 shows as "\" alone.
    ''' </summary>
    Private Sub NEXT_STEP()

        Select Case GAMEN_STEP
            Case 0
                GAMEN_STEP = 1
                pnlKESSAI.Visible = True
                pnlSETSUMEI.Visible = True
                pnlHEADER.Visible = False
                pnlTRIBASE.Visible = False
                pnlCANCEL.Visible = False
            Case 1
                GAMEN_STEP = 2
                lblGUIDE.Text = "支払方法を選んでください"
                pnlKESSAI.Visible = False
                pnlSETSUMEI.Visible = False
                lblKANJYA.Text = D_SYOHO_TB(0).KANNA
                lblURIAGE.Text = "\" & (D_SYOHO_TB(0).FUTAN).ToString("#,#")
                pnlHEADER.Visible = True
                pnlTRIBASE.Visible = True
                pnlCANCEL.Visible = True
        End Select

    End Sub

    ''' <summary>
    ''' Step 3 returns to 2 and step 2 returns to 1; steps 0 and 1 are left as they are. Going from
    ''' 3 to 2 leaves pnlHEADER and pnlCANCEL visibility unchanged.
    ''' </summary>
    Private Sub BACK_STEP()

        Select Case GAMEN_STEP
            Case 3
                GAMEN_STEP = 2
                lblGUIDE.Text = "支払方法を選んでください"
                pnlKESSAI.Visible = False
                pnlSETSUMEI.Visible = False
                pnlTRIBASE.Visible = False
            Case 2
                GAMEN_STEP = 1
                lblGUIDE.Text = "受付票のバーコードを読取装置にかざしてください"
                pnlKESSAI.Visible = True
                pnlSETSUMEI.Visible = True
                pnlHEADER.Visible = False
                pnlTRIBASE.Visible = False
                pnlCANCEL.Visible = False
        End Select

    End Sub

    Private Sub lblCLOSE_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCLOSE.DoubleClick
        URIAGE_MAIN.RESNO = 0
        If lblMODE.Text = "売　上" And URIAGE_MEISAI_CNT = 0 And URIAGE_MAIN.KCODE = "" And lblHEAD4.Text = "" And URIAGE_MAIN.SSETU = 0 Then
            Call KINOU_REG_END()
        Else
            Exit Sub
        End If
    End Sub

End Class
