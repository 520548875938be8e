' Drives two paged grids on the form: a 10-row list of records from D_KANJYA_RIREKI_TB, and a
' 15-row history list built from D_RIREKI_TB. The page counters (intKANJYA_PAGE, intRIREKI_PAGE),
' the record arrays with their counts, and the mode flag strKUBUN are shared state that other code
' must fill before these routines run. Clicking any label in the 10-row list goes through
' MISYU_SENTAKU, which turns the on-screen row index back into a record index using the current
' page. The page buttons change the page and redraw. Building the history list marks repeated
' entries and can also write a flag to the D_UMEI table through MSTDB.
Imports ADODB
Imports IxneVik.mod11PARAMST
Imports IxneVik.mod20COMMON
Imports IxneVik.mod25処方せん照会
Imports IxneVik.mod55MISYU_DATA
Imports IxneVik.mod70MPOSMST

Partial Public Class frm26処方せん履歴
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Redraws the 10-row list for intKANJYA_PAGE. It first sets the pager panel and the button
    ''' colours, then fills each row or blanks and hides it. intKANJYA_PAGE must already lie between
    ''' 1 and intKANJYA_PAGE_MAX.
    ''' </summary>
    Private Sub MISYU_GAMEN_EDIT()
        Try


            ' Only a maximum of exactly 1 hides the pager panel. Any other value shows it with
            ' text such as "2 / 5".
            If intKANJYA_PAGE_MAX = 1 Then
                Panel5.Visible = False
            Else
                Panel5.Visible = True
                lblPAGE.Text = intKANJYA_PAGE & " / " & intKANJYA_PAGE_MAX
            End If

            ' This block picks the look of the buttons from the page position: grey when there is
            ' no neighbour page in that direction, light blue when there is.
            If intKANJYA_PAGE_MAX = 1 Then
                btnDOWN.ForeColor = Color.DimGray
                btnDOWN.BackColor = Color.Silver
                btnDOWN.Enabled = False
                btnUP.ForeColor = Color.DimGray
                btnUP.BackColor = Color.Silver
                btnUP.Enabled = False
            ElseIf intKANJYA_PAGE = 1 Then
                btnDOWN.ForeColor = Color.Black
                btnDOWN.BackColor = Color.LightBlue
                btnDOWN.Enabled = True
                btnUP.ForeColor = Color.DimGray
                btnUP.BackColor = Color.Silver
                btnUP.Enabled = False
            ElseIf intKANJYA_PAGE = intKANJYA_PAGE_MAX Then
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

            ' Enabled is set again here from the page alone, so these two checks decide whether a
            ' button can be clicked. The block above mainly decides its colours.
            If intKANJYA_PAGE = 1 Then
                btnUP.Enabled = False
            Else
                btnUP.Enabled = True
            End If

            If intKANJYA_PAGE = intKANJYA_PAGE_MAX Then
                btnDOWN.Enabled = False
            Else
                btnDOWN.Enabled = True
            End If

            Dim Rec As Integer

            For I As Integer = 0 To 9
                ' Ten records per page. For example, page 2 at row 3 gives record 13.
                Rec = (intKANJYA_PAGE - 1) * 10 + I
                If Rec < D_KANJYA_RIREKI_CNT Then
                    MISYU_MEISAI_EDIT(I, Rec)
                    ' A record whose burden equals its paid amount, or equals its receivable
                    ' amount, is greyed. MISYU_SENTAKU uses the same rule for rows that are not
                    ' selected.
                    If D_KANJYA_RIREKI_TB(Rec).FUTAN = D_KANJYA_RIREKI_TB(Rec).PAID _
                        Or D_KANJYA_RIREKI_TB(Rec).FUTAN = D_KANJYA_RIREKI_TB(Rec).KAKE Then
                        GYO_COLOR_SET(I, Color.LightGray)
                    Else
                        GYO_COLOR_SET(I, Color.White)
                    End If
                Else
                    ' Rows past the end of the data on the last page are blanked, painted
                    ' Gainsboro and hidden.
                    lblCYODT(I).Text = ""
                    lblUKENO(I).Text = ""
                    lblUKEDT(I).Text = ""
                    lblUKETM(I).Text = ""
                    lblFUTAN(I).Text = ""
                    lblNYUKN(I).Text = ""
                    lblMISYU(I).Text = ""
                    lblBIKOU(I).Text = ""
                    lblRIYU(I).Text = ""
                    GYO_COLOR_SET(I, Color.Gainsboro)
                    lblCYODT(I).Visible = False
                    lblUKENO(I).Visible = False
                    lblUKEDT(I).Visible = False
                    lblUKETM(I).Visible = False
                    lblFUTAN(I).Visible = False
                    lblNYUKN(I).Visible = False
                    lblMISYU(I).Visible = False
                    lblBIKOU(I).Visible = False
                    lblRIYU(I).Visible = False
                End If

            Next I

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "MISYU_GAMEN_EDIT", ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Chooses one row colour from a record's state. The first matching test wins: selected, then
    ''' SSETU above zero (which copies lblKAKE's background), then zero burden, then fully paid,
    ''' then locked, else white. For example, a selected record with zero burden stays PeachPuff.
    ''' </summary>
    Private Sub GYO_COLOR(ByVal i As Integer, ByVal j As Integer)

        If D_KANJYA_RIREKI_TB(j).SELKB = "1" Then
            GYO_COLOR_SET(i, Color.PeachPuff)
        ElseIf D_KANJYA_RIREKI_TB(j).SSETU > 0 Then
            GYO_COLOR_SET(i, lblKAKE.BackColor)
        ElseIf D_KANJYA_RIREKI_TB(j).FUTAN = 0 Then
            GYO_COLOR_SET(i, Color.LightGray)
        ElseIf D_KANJYA_RIREKI_TB(j).FUTAN = D_KANJYA_RIREKI_TB(j).PAID Then
            GYO_COLOR_SET(i, Color.DarkKhaki)
        ElseIf D_KANJYA_RIREKI_TB(j).LOCK = "1" Then
            GYO_COLOR_SET(i, Color.AliceBlue)
        Else
            GYO_COLOR_SET(i, Color.White)
        End If

    End Sub

    ''' <summary>
    ''' Paints all nine labels of row i in the 10-row list, so a row always shows a single colour.
    ''' </summary>
    Private Sub GYO_COLOR_SET(ByVal i As Integer, ByVal SET_COLOR As System.Drawing.Color)

        lblCYODT(i).BackColor = SET_COLOR
        lblUKENO(i).BackColor = SET_COLOR
        lblUKEDT(i).BackColor = SET_COLOR
        lblUKETM(i).BackColor = SET_COLOR
        lblFUTAN(i).BackColor = SET_COLOR
        lblNYUKN(i).BackColor = SET_COLOR
        lblMISYU(i).BackColor = SET_COLOR
        lblBIKOU(i).BackColor = SET_COLOR
        lblRIYU(i).BackColor = SET_COLOR

    End Sub

    ''' <summary>
    ''' Does the same for the eight labels of row i in the 15-row history list.
    ''' </summary>
    Private Sub GYO_COLOR_SET2(ByVal i As Integer, ByVal SET_COLOR As System.Drawing.Color)

        lblREKKBN(i).BackColor = SET_COLOR
        lblREKRNO(i).BackColor = SET_COLOR
        lblREKDAT(i).BackColor = SET_COLOR
        lblREKTIM(i).BackColor = SET_COLOR
        lblREKFTN(i).BackColor = SET_COLOR
        lblREKNYU(i).BackColor = SET_COLOR
        lblREKKAK(i).BackColor = SET_COLOR
        lblBIKO2(i).BackColor = SET_COLOR

    End Sub

    ''' <summary>
    ''' Empties the text of all ten rows and whitens them. Label visibility is left as it was.
    ''' </summary>
    Private Sub HAIRETSU_CLEAR()

        Try


            For I As Integer = 0 To 9
                lblCYODT(I).Text = ""
                lblUKENO(I).Text = ""
                lblUKEDT(I).Text = ""
                lblUKETM(I).Text = ""
                lblFUTAN(I).Text = ""
                lblNYUKN(I).Text = ""
                lblMISYU(I).Text = ""
                lblBIKOU(I).Text = ""
                lblRIYU(I).Text = ""

                GYO_COLOR_SET(I, Color.White)

            Next I

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "HAIRETSU_CLEAR", ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Whitens all ten rows and leaves their text in place.
    ''' </summary>
    Private Sub HAIRETSU_COLOR_RESET()

        Try


            For i As Integer = 0 To 9
                GYO_COLOR_SET(i, Color.White)
            Next i

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "HAIRETSU_COLOR_RESET", ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Builds and shows the history list in four steps: mark repeated burden entries, copy the
    ''' entries to show into W_RIREKI_TB, work out the page count, and then draw 15 rows for
    ''' intRIREKI_PAGE.
    ''' </summary>
    Private Sub RIREKI_GAMEN_EDIT()

        Dim Rec As Integer

        Try

            ' Duplicate marks are cleared first, so every call recomputes them from scratch.
            For Rec = 0 To D_RIREKI_CNT - 1
                D_RIREKI_TB(Rec).DELKB = ""
            Next Rec

            ' Only 売掛 and 負担金 entries take part in this pass. Entries of other kinds between them
            ' are skipped over and do not stop the scan.
            For Rec = 0 To D_RIREKI_CNT - 1
                If D_RIREKI_TB(Rec).KUBUN = "売掛" Or D_RIREKI_TB(Rec).KUBUN = "負担金" Then
                    For Rec2 As Integer = Rec + 1 To D_RIREKI_CNT - 1
                        If D_RIREKI_TB(Rec2).KUBUN = "売掛" Or D_RIREKI_TB(Rec2).KUBUN = "負担金" Then
                            ' A later entry of these kinds with the same burden is marked as a
                            ' duplicate. For example, 売掛 1000, then 現金, then 負担金 1000 marks the
                            ' 負担金 entry. Scanning continues past entries whose OLDRC is already
                            ' "1".
                            If D_RIREKI_TB(Rec).FUTAN = D_RIREKI_TB(Rec2).FUTAN Then
                                D_RIREKI_TB(Rec2).DELKB = "1"
                                If D_RIREKI_TB(Rec2).OLDRC = "1" Then
                                Else
                                    ' At the first duplicate not yet flagged, OLDRC moves to that
                                    ' entry, the earlier entry gets "0", and the scan for this
                                    ' entry stops.
                                    D_RIREKI_TB(Rec2).OLDRC = "1"
                                    D_RIREKI_TB(Rec).OLDRC = "0"
                                    Exit For
                                End If
                            Else
                                ' The first later entry of these kinds with a different burden
                                ' ends the run, so only back-to-back equal amounts count as
                                ' duplicates.
                                Exit For
                            End If
                        End If
                    Next Rec2
                End If
            Next Rec

        Catch ex As Exception

        End Try

        Try

            ' The upper bound is D_RIREKI_CNT, which gives one spare slot. Only the first
            ' W_RIREKI_CNT slots are ever read.
            ReDim W_RIREKI_TB(D_RIREKI_CNT)

            Rec = 0
            For I As Integer = 0 To D_RIREKI_CNT - 1
                ' When picHYOUJI_ON is visible, every entry is copied, duplicates included.
                ' Otherwise entries marked DELKB "1" are left out.
                If picHYOUJI_ON.Visible = True Then
                    W_RIREKI_TB(Rec) = D_RIREKI_TB(I)
                    Rec = Rec + 1
                Else
                    If D_RIREKI_TB(I).DELKB = "1" Then
                    Else

                        W_RIREKI_TB(Rec) = D_RIREKI_TB(I)
                        Rec = Rec + 1

                    End If
                End If
            Next I

            W_RIREKI_CNT = Rec

        Catch ex As Exception

        End Try

        ' Fifteen rows per page. For example, 31 entries give 3 pages and 0 entries give 0 pages.
        intRIREKI_PAGE_MAX = CInt(Math.Ceiling(W_RIREKI_CNT / 15))

        Try


            ' This test uses less than 2, so both 0 and 1 pages hide the pager panel.
            If intRIREKI_PAGE_MAX < 2 Then
                Panel6.Visible = False
            Else
                Panel6.Visible = True
                lblPAGE2.Text = intRIREKI_PAGE & " / " & intRIREKI_PAGE_MAX
            End If

            If intRIREKI_PAGE_MAX = 1 Then
                btnDOWN2.ForeColor = Color.DimGray
                btnDOWN2.BackColor = Color.Silver
                btnDOWN2.Enabled = False
                btnUP2.ForeColor = Color.DimGray
                btnUP2.BackColor = Color.Silver
                btnUP2.Enabled = False
            ElseIf intRIREKI_PAGE = 1 Then
                btnDOWN2.ForeColor = Color.Black
                btnDOWN2.BackColor = Color.LightBlue
                btnDOWN2.Enabled = True
                btnUP2.ForeColor = Color.DimGray
                btnUP2.BackColor = Color.Silver
                btnUP2.Enabled = False
            ElseIf intRIREKI_PAGE = intRIREKI_PAGE_MAX Then
                btnDOWN2.ForeColor = Color.DimGray
                btnDOWN2.BackColor = Color.Silver
                btnDOWN2.Enabled = False
                btnUP2.ForeColor = Color.Black
                btnUP2.BackColor = Color.LightBlue
                btnUP2.Enabled = True
            Else
                btnDOWN2.ForeColor = Color.Black
                btnDOWN2.BackColor = Color.LightBlue
                btnDOWN2.Enabled = True
                btnUP2.ForeColor = Color.Black
                btnUP2.BackColor = Color.LightBlue
                btnUP2.Enabled = True
            End If

            ' As in the 10-row list, Enabled is recomputed from the page alone after the colour
            ' block. intRIREKI_PAGE is not clamped here, so the caller must keep it in range.
            If intRIREKI_PAGE = 1 Then
                btnUP2.Enabled = False
            Else
                btnUP2.Enabled = True
            End If

            If intRIREKI_PAGE = intRIREKI_PAGE_MAX Then
                btnDOWN2.Enabled = False
            Else
                btnDOWN2.Enabled = True
            End If

            ' Page 2 at row 0 reads entry 15.
            For I As Integer = 0 To 14
                Rec = (intRIREKI_PAGE - 1) * 15 + I
                If Rec < W_RIREKI_CNT Then
                    lblREKKBN(I).Text = W_RIREKI_TB(Rec).KUBUN
                    ' The number column depends on the kind: 売掛 shows the receipt number and the
                    ' line number on two lines, 負担金 shows nothing, and other kinds show the
                    ' receipt number only.
                    If W_RIREKI_TB(Rec).KUBUN = "売掛" Then
                        lblREKRNO(I).Text = W_RIREKI_TB(Rec).RESNO & vbCrLf & W_RIREKI_TB(Rec).GYONO
                    ElseIf W_RIREKI_TB(Rec).KUBUN = "負担金" Then
                        lblREKRNO(I).Text = ""
                    Else
                        lblREKRNO(I).Text = W_RIREKI_TB(Rec).RESNO
                    End If
                    ' MDATE is taken as eight characters and MTIME as at least four. Mid cuts them
                    ' into year/month/day and hour:minute. Shorter strings give shortened pieces
                    ' rather than an error.
                    lblREKDAT(I).Text = Mid(W_RIREKI_TB(Rec).MDATE, 1, 4) & "/" & Mid(W_RIREKI_TB(Rec).MDATE, 5, 2) & "/" & Mid(W_RIREKI_TB(Rec).MDATE, 7, 2)
                    lblREKTIM(I).Text = Mid(W_RIREKI_TB(Rec).MTIME, 1, 2) & ":" & Mid(W_RIREKI_TB(Rec).MTIME, 3, 2)
                    ' "0" is written out explicitly because the "#,#" format turns zero into an
                    ' empty string. It gives "1,234" for 1234.
                    If W_RIREKI_TB(Rec).DELRC = 1 Then
                        lblREKFTN(I).Text = "0"
                    Else
                        lblREKFTN(I).Text = W_RIREKI_TB(Rec).FUTAN.ToString("#,#")
                    End If
                    lblREKNYU(I).Text = W_RIREKI_TB(Rec).NYUKN.ToString("#,#")
                    lblREKKAK(I).Text = W_RIREKI_TB(Rec).UKAKE.ToString("#,#")
                    ' A cancelled entry is labelled 取消. The first time it is drawn with OLDRC not
                    ' "1", the matching D_UMEI row, keyed by date, POS number, receipt number and
                    ' line number, gets D1090 set to '1'.
                    If W_RIREKI_TB(Rec).DELRC = 1 Then
                        lblBIKO2(I).Text = "取消"
                        If W_RIREKI_TB(Rec).OLDRC = "1" Then
                        Else
                            Dim Sql As String
                            Sql = ""
                            Sql = Sql & "UPDATE D_UMEI"
                            Sql = Sql & "   SET D1090 = '1'"
                            ' Single quotes in the date are doubled so that the text literal stays
                            ' closed. The three numeric keys are inserted without quotes.
                            Sql = Sql & " WHERE D0010 = '" & Replace(W_RIREKI_TB(Rec).MDATE, "'", "''") & "'"
                            Sql = Sql & "   AND D0020 =  " & W_RIREKI_TB(Rec).POSNO
                            Sql = Sql & "   AND D0030 =  " & W_RIREKI_TB(Rec).RESNO
                            Sql = Sql & "   And D0040 =  " & W_RIREKI_TB(Rec).GYONO
                            MSTDB.Execute(Sql)
                            ' Setting OLDRC here stops a later redraw of this same W_RIREKI_TB
                            ' entry from running the update again. It also paints the row
                            ' Gainsboro below, unless the entry is a duplicate.
                            W_RIREKI_TB(Rec).OLDRC = "1"
                        End If
                    Else
                        lblBIKO2(I).Text = ""
                    End If

                    ' Duplicate marking takes priority over OLDRC when colouring a history row.
                    If W_RIREKI_TB(Rec).DELKB = "1" Then
                        GYO_COLOR_SET2(I, Color.Gray)
                    ElseIf W_RIREKI_TB(Rec).OLDRC = "1" Then
                        GYO_COLOR_SET2(I, Color.Gainsboro)
                    Else
                        GYO_COLOR_SET2(I, Color.White)
                    End If

                    lblREKKBN(I).Visible = True
                    lblREKRNO(I).Visible = True
                    lblREKDAT(I).Visible = True
                    lblREKTIM(I).Visible = True
                    lblREKFTN(I).Visible = True
                    lblREKNYU(I).Visible = True
                    lblREKKAK(I).Visible = True
                    lblBIKO2(I).Visible = True
                Else
                    lblREKKBN(I).Text = ""
                    lblREKRNO(I).Text = ""
                    lblREKDAT(I).Text = ""
                    lblREKTIM(I).Text = ""
                    lblREKFTN(I).Text = ""
                    lblREKNYU(I).Text = ""
                    lblREKKAK(I).Text = ""
                    lblBIKO2(I).Text = ""

                    lblREKKBN(I).Visible = False
                    lblREKRNO(I).Visible = False
                    lblREKDAT(I).Visible = False
                    lblREKTIM(I).Visible = False
                    lblREKFTN(I).Visible = False
                    lblREKNYU(I).Visible = False
                    lblREKKAK(I).Visible = False
                    lblBIKO2(I).Visible = False

                End If
            Next I

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "MISYU_GAMEN_EDIT", ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Each of the nine click handlers finds the row of the clicked label by comparing references
    ''' against its label array. It then passes that row, from 0 to 9, to MISYU_SENTAKU.
    ''' </summary>
    Private Sub lblCYODT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        For I As Integer = 0 To 9
            If lblCYODT(I).Equals(sender) Then
                MISYU_SENTAKU(I)
                Exit For
            End If
        Next I

    End Sub

    Private Sub lblUKENO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        For I As Integer = 0 To 9
            If lblUKENO(I).Equals(sender) Then
                MISYU_SENTAKU(I)
                Exit For
            End If
        Next I

    End Sub

    Private Sub lblUKEDT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        For I As Integer = 0 To 9
            If lblUKEDT(I).Equals(sender) Then
                MISYU_SENTAKU(I)
                Exit For
            End If
        Next I

    End Sub

    Private Sub lblUKETM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        For I As Integer = 0 To 9
            If lblUKETM(I).Equals(sender) Then
                MISYU_SENTAKU(I)
                Exit For
            End If
        Next I

    End Sub

    Private Sub lblFUTAN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        For I As Integer = 0 To 9
            If lblFUTAN(I).Equals(sender) Then
                MISYU_SENTAKU(I)
                Exit For
            End If
        Next I

    End Sub

    Private Sub lblNYUKN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        For I As Integer = 0 To 9
            If lblNYUKN(I).Equals(sender) Then
                MISYU_SENTAKU(I)
                Exit For
            End If
        Next I

    End Sub

    Private Sub lblMISYU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        For I As Integer = 0 To 9
            If lblMISYU(I).Equals(sender) Then
                MISYU_SENTAKU(I)
                Exit For
            End If
        Next I

    End Sub

    Private Sub lblBIKOU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        For I As Integer = 0 To 9
            If lblBIKOU(I).Equals(sender) Then
                MISYU_SENTAKU(I)
                Exit For
            End If
        Next I

    End Sub

    Private Sub lblRIYU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        For I As Integer = 0 To 9
            If lblRIYU(I).Equals(sender) Then
                MISYU_SENTAKU(I)
                Exit For
            End If
        Next I

    End Sub

    ''' <summary>
    ''' Handles the selection of row i in the 10-row list. It records the chosen record, and in mode
    ''' "1" it also recolours the page and picks which action buttons to show.
    ''' </summary>
    Private Sub MISYU_SENTAKU(ByVal i As Integer)

        Try

            ' Focus is moved to btnFOCUS so the clicked label does not keep it.
            btnFOCUS.Focus()

            lblERRMSG.Text = ""

            btnKAKEDEL.Visible = False
            btnNYUKIN_TORIKESHI.Visible = False

            Dim Rec As Integer

            ' The row is turned back into a record index with the current page. This only matches
            ' the clicked row if the page has not changed since MISYU_GAMEN_EDIT last drew it.
            Rec = (intKANJYA_PAGE - 1) * 10 + i

            Select Case strKUBUN

                Case "1"
                    ' The chosen record is copied into D_KANJYA_RIREKI_MOTO and its index into
                    ' D_KANJYA_RIREKI_SEL, for use by other code.
                    D_KANJYA_RIREKI_MOTO = D_KANJYA_RIREKI_TB(Rec)
                    D_KANJYA_RIREKI_SEL = Rec
                    btnRIREKI.Visible = True
                    btnMEMO.Visible = True

                    ' These button choices are made before the loop. For the selected row, the
                    ' loop hides both buttons again and decides afresh.
                    If D_KANJYA_RIREKI_TB(Rec).FUTAN = D_KANJYA_RIREKI_TB(Rec).PAID Then
                        btnKAKE_RESET.Visible = True
                    Else
                        btnKAKE_KEIJYOU.Visible = True
                    End If
                    For r As Integer = 0 To 9
                        Rec = (intKANJYA_PAGE - 1) * 10 + r
                        ' The loop stops at the first row with no record behind it, so only
                        ' records on the current page have their SELKB changed.
                        If Rec > D_KANJYA_RIREKI_CNT - 1 Then
                            Exit For
                        End If

                        If r = i Then
                            D_KANJYA_RIREKI_TB(Rec).SELKB = "1"
                            GYO_COLOR_SET(r, Color.PeachPuff)
                            ' All three action buttons are hidden first. The branches below then
                            ' turn on only the ones that apply.
                            btnRZPT_TORIKESHI.Visible = False
                            btnKAKE_RESET.Visible = False
                            btnKAKE_KEIJYOU.Visible = False

                            ' Without the facility panel, a single rule applies: cancel is offered
                            ' only while the burden is not fully paid.
                            If pnlSISETSU.Visible = False Then
                                If D_KANJYA_RIREKI_TB(Rec).FUTAN = D_KANJYA_RIREKI_TB(Rec).PAID Then
                                    btnRZPT_TORIKESHI.Visible = False
                                Else
                                    btnRZPT_TORIKESHI.Visible = True
                                End If
                            Else

                                ' With the facility panel, a burden equal to the receivable offers
                                ' reset only. A burden of 0 with a receivable of 0 also lands
                                ' here.
                                If D_KANJYA_RIREKI_TB(Rec).FUTAN = D_KANJYA_RIREKI_TB(Rec).KAKE Then
                                    btnKAKE_RESET.Visible = True
                                    btnKAKE_KEIJYOU.Visible = False
                                    btnRZPT_TORIKESHI.Visible = False
                                ElseIf D_KANJYA_RIREKI_TB(Rec).KAKE = 0 Then

                                    ' With no receivable recorded, both cancel and posting are
                                    ' offered. For example, a burden of 3000 with a receivable of
                                    ' 0.
                                    btnKAKE_RESET.Visible = False
                                    btnKAKE_KEIJYOU.Visible = False
                                    btnRZPT_TORIKESHI.Visible = True

                                    btnKAKE_KEIJYOU.Visible = True
                                Else

                                    ' With a partial receivable, such as a burden of 3000 against
                                    ' a receivable of 1000, only reset is offered. Posting stays
                                    ' hidden from the earlier reset step.
                                    btnKAKE_RESET.Visible = True

                                    btnRZPT_TORIKESHI.Visible = False

                                End If
                            End If
                        Else
                            ' Rows that are not selected lose their selection flag. They are
                            ' recoloured with the same grey rule as MISYU_GAMEN_EDIT, so the
                            ' colours stay consistent.
                            D_KANJYA_RIREKI_TB(Rec).SELKB = "0"
                            If D_KANJYA_RIREKI_TB(Rec).FUTAN = D_KANJYA_RIREKI_TB(Rec).PAID Then
                                GYO_COLOR_SET(r, Color.LightGray)
                            ElseIf D_KANJYA_RIREKI_TB(Rec).FUTAN = D_KANJYA_RIREKI_TB(Rec).KAKE Then
                                GYO_COLOR_SET(r, Color.LightGray)
                            Else
                                GYO_COLOR_SET(r, Color.White)
                            End If
                        End If
                    Next r


                Case "2"
                    ' In mode "2" the selection is only recorded. No colours or buttons change.
                    D_KANJYA_RIREKI_MOTO = D_KANJYA_RIREKI_TB(Rec)
                    D_KANJYA_RIREKI_SEL = Rec

            End Select

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "MISYU_SENTAKU", ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' In mode "1", closing clears the selection and the count, then closes the form. In mode "2",
    ''' it returns to the list view in mode "1" instead of closing.
    ''' </summary>
    Private Sub btnCLOSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCLOSE.Click

        Select Case strKUBUN

            Case "1"
                D_KANJYA_MISYU_SEL = -1
                D_SYOHO_CNT = 0
                Close()

            Case "2"
                ' The mode is switched first, so later clicks in MISYU_SENTAKU take the mode "1"
                ' path.
                strKUBUN = "1"
                Panel3.Visible = False
                pnlHYOUJI.Visible = False
                lblHENKO_MSG.Visible = False
                Panel4.Visible = False
                Panel6.Visible = False
                ' Panel2 is moved back to its full-list position and height once the history
                ' panels are hidden.
                Panel2.Top = 70
                Panel2.Height = 466
                MISYU_HYOUJI()
                D_KANJYA_RIREKI_SEL = -1
                btnRIREKI.Visible = False
                btnMEMO.Visible = False
                btnRZPT_TORIKESHI.Visible = False
                btnKAKEDEL.Visible = False
                btnNYUKIN_TORIKESHI.Visible = False
                lblGUIDE2.Visible = False
                lblGUIDE1.Visible = False
                btnKAKE_RESET2.Visible = False

        End Select

    End Sub

    ''' <summary>
    ''' Both pictures trigger the same redraw through MISYU_HYOUJI.
    ''' </summary>
    Private Sub picURIKAKE_OFF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        MISYU_HYOUJI()

    End Sub

    Private Sub picURIKAKE_ON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        MISYU_HYOUJI()

    End Sub

    ''' <summary>
    ''' Moves one page forward. The bounds check keeps intKANJYA_PAGE within the maximum even if the
    ''' button is clicked while at the last page.
    ''' </summary>
    Private Sub btnDOWN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDOWN.Click

        If intKANJYA_PAGE < intKANJYA_PAGE_MAX Then
            intKANJYA_PAGE = intKANJYA_PAGE + 1
            MISYU_GAMEN_EDIT()
        End If

    End Sub

    ''' <summary>
    ''' Moves one page back, never below page 1.
    ''' </summary>
    Private Sub btnUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUP.Click

        If intKANJYA_PAGE > 1 Then
            intKANJYA_PAGE = intKANJYA_PAGE - 1
            MISYU_GAMEN_EDIT()
        End If

    End Sub

End Class
