' A search form for point members. It looks members up by phone number or kana name into the
' shared table M_PMST_TB, whose row count is M_PMST_CNT, and KAIIN_GAMEN_EDIT shows them ten rows
' per page, tracked by intPAGE and intPAGE_MAX. Clicking a row passes its on-screen index to
' KANJYA_SENTAKU, and the selected member is kept in POINT_KAIIN. Confirming hands the member's
' D0100 back through SYS_POINT_ID and closes the form. Every search path resets intPAGE to 1 and
' recomputes intPAGE_MAX before redrawing, because KAIIN_GAMEN_EDIT relies on both values.
Partial Public Class frm18ポイント会員検索
    Inherits System.Windows.Forms.Form

#Region " 宣言部 "

    '画面部品の配列

#End Region

#Region " 検索結果　選択処理 "

    ''' <summary>
    ''' Finds which of the ten row labels raised the click by comparing references, then passes that
    ''' row index (0–9, a position on the current page) to KANJYA_SENTAKU.
    ''' </summary>
    Private Sub lblKANA_Click(sender As Object, e As EventArgs)

        Try
            Dim I As Integer

            For I = 0 To 9
                If lblKANA(I).Equals(sender) Then
                    Call KANJYA_SENTAKU(I)
                End If
            Next

        Catch ex As Exception
            Call ERROR_MESSAGE(Name, "lblKANA_Click", ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Same row lookup as the kana column, for the member ID labels.
    ''' </summary>
    Private Sub lblKANID_Click(sender As Object, e As EventArgs)

        Try
            Dim I As Integer

            For I = 0 To 9
                If lblKANID(I).Equals(sender) Then
                    Call KANJYA_SENTAKU(I)
                End If
            Next

        Catch ex As Exception
            Call ERROR_MESSAGE(Name, "lblKANA_Click", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Same row lookup, for the phone number labels.
    ''' </summary>
    Private Sub lblTELNO_Click(sender As Object, e As EventArgs)

        Try
            Dim I As Integer

            For I = 0 To 9
                If lblTELNO(I).Equals(sender) Then
                    Call KANJYA_SENTAKU(I)
                End If
            Next

        Catch ex As Exception
            Call ERROR_MESSAGE(Name, "lblKANA_Click", ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Same row lookup, for the barcode icons, so clicking a row's icon also selects that row.
    ''' </summary>
    Private Sub picBARCD_Click(sender As Object, e As EventArgs)

        Try
            Dim I As Integer

            For I = 0 To 9
                If picBARCD(I).Equals(sender) Then
                    Call KANJYA_SENTAKU(I)
                End If
            Next

        Catch ex As Exception
            Call ERROR_MESSAGE(Name, "lblKANA_Click", ex.Message)
        End Try

    End Sub

#End Region

#Region " 移行　ボタン"
    ''' <summary>
    ''' While a merge instruction is pending (M_PMST_ASSYUKU = 1), cancel only leaves merge mode and
    ''' refreshes the list. Otherwise it clears the selected member ID, so the caller sees no
    ''' selection, and closes the form.
    ''' </summary>
    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        'マスタ統合指示中
        If (M_PMST_ASSYUKU = 1) Then

            lblTOUGOU_MSG.Visible = False
            M_PMST_ASSYUKU = 0
            Call btnKENSAKU_Click(sender, e)
        Else
            POINT_KAIIN.D0010 = ""
            Me.Close()
        End If
    End Sub


    Private Sub btnKAKUTEI_Click(sender As Object, e As EventArgs) Handles btnKAKUTEI.Click

        If POINT_KAIIN.D0010 = "" Then
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "会員を選んでください。", True)
            Exit Sub
        End If

        ' When system setting entry 225 has PARA1 "1", a member without barcode data (D0100)
        ' cannot be confirmed.
        If M_SYSF_TB(225).PARA1 = "1" Then
            If POINT_KAIIN.D0100 = "" Then
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "バーコード情報を設定してください。", True)
                Exit Sub

            End If
        End If

        ' When setting 225 does not require a barcode, this can hand back an empty value.
        SYS_POINT_ID = POINT_KAIIN.D0100

        Me.Close()

    End Sub


    ''' <summary>
    ''' Switches to phone-number filtering. btnKENSAKU_Click reads picJYOEN0_ON's visibility to
    ''' choose the search key. The IME is turned off for digits, and KeyPreview is turned off so
    ''' keystrokes reach txtINDATA.
    ''' </summary>
    Private Sub picJYOEN0_OFF_Click(sender As Object, e As EventArgs) Handles picJYOEN0_OFF.Click

        picJYOEN0_ON.Visible = True
        picJYOEN1_ON.Visible = False
        lblMSG1.Text = "電話番号で絞込"
        txtINDATA.Text = ""
        Panel5.Visible = True
        txtINDATA.ImeMode = ImeMode.Off
        txtINDATA.Focus()
        Me.KeyPreview = False

        SYS_TENKEY_VAL = ""

        ' If the on-screen keypad is enabled and closed with Enter, the search runs at once on the
        ' entered number.
        If KEYBORD_HYOUJI(0) Then
            Call btnKENSAKU_Click(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Clicking the active mode picture resets phone mode and clears the input.
    ''' </summary>
    Private Sub picJYOEN0_ON_Click(sender As Object, e As EventArgs) Handles picJYOEN0_ON.Click
        Call picJYOEN0_OFF_Click(sender, e)
    End Sub
    Private Sub picJYOEN1_OFF_Click(sender As Object, e As EventArgs) Handles picJYOEN1_OFF.Click

        picJYOEN0_ON.Visible = False
        picJYOEN1_ON.Visible = True
        lblMSG1.Text = "カナ名で絞込"
        txtINDATA.Text = ""
        Panel5.Visible = True
        txtINDATA.ImeMode = ImeMode.Hiragana
        txtINDATA.Focus()
        Me.KeyPreview = False

        ' btnKANA_Click sets KANAKEY_SKIP to 1, so a kana button, which already supplies the text,
        ' does not also open the kana keyboard dialog.
        If KANAKEY_SKIP = 0 AndAlso KEYBORD_HYOUJI(1) Then
            Call btnKENSAKU_Click(sender, e)
        End If

    End Sub



    Private Sub btnKENSAKU_KAIJO_Click(sender As Object, e As EventArgs)

        picJYOEN0_ON.Visible = False
        picJYOEN1_ON.Visible = False
        Me.KeyPreview = True

        Call KANJYA_KENSAKU()


        intPAGE = 1
        ' Worked example: 23 members gives Ceiling(2.3) = 3 pages. With 0 members the result is 0,
        ' and KAIIN_GAMEN_EDIT then blanks the page label.
        intPAGE_MAX = Math.Ceiling(M_PMST_CNT / 10)
        Call KAIIN_GAMEN_EDIT()

    End Sub

    Private Sub btnKENSAKU_Click(sender As Object, e As EventArgs) Handles btnKENSAKU.Click

        ' If neither filter mode is active, no query runs, and the redraw below shows whatever
        ' M_PMST_TB already holds. The third argument is the display toggle kept by picHYOJI_ON.
        If picJYOEN0_ON.Visible = True Then
            '電話番号で探す時

            If M_PMST_GETALL("TELN", txtINDATA.Text, picHYOJI_ON.Visible) = False Then
            End If

        ElseIf picJYOEN1_ON.Visible = True Then
            '名前で探す時

            Call M_PMST_GETALL("KANA", txtINDATA.Text, picHYOJI_ON.Visible)

        End If

        intPAGE = 1
        intPAGE_MAX = Math.Ceiling(M_PMST_CNT / 10)
        Call KAIIN_GAMEN_EDIT()

        ' A single hit is selected automatically, and focus moves to the confirm button.
        If M_PMST_CNT = 1 Then

            Call KANJYA_SENTAKU(0)
            btnKAKUTEI.Focus()
            Exit Sub

        End If

        Call DSP_PFKEY("1")

    End Sub

    ''' <summary>
    ''' Covers 50 kana buttons. Buttons with blank text are ignored.
    ''' </summary>
    Private Sub btnKANA_Click(sender As Object, e As EventArgs)

        Dim I As Integer

        For I = 0 To 49

            If btnKANA(I).Equals(sender) Then

                If btnKANA(I).Text <> "" Then

                    ' The skip flag is cleared again before the search, so later clicks on the
                    ' kana mode picture still open the keyboard.
                    KANAKEY_SKIP = 1
                    Call picJYOEN1_OFF_Click(sender, e)
                    KANAKEY_SKIP = 0
                    ' The text is set after the mode switch because picJYOEN1_OFF_Click clears
                    ' txtINDATA.
                    txtINDATA.Text = btnKANA(I).Text
                    txtINDATA.SelectionStart = txtINDATA.Text.Length
                    txtINDATA.SelectionLength = 0
                    Call btnKENSAKU_Click(sender, e)
                    Exit For

                End If

            End If

        Next

    End Sub


    Private Sub KAIIN_GAMEN_EDIT()

        Try
            Dim intREC As Integer
            Dim I As Integer

            If M_PMST_CNT = 0 Then
                lblPAGE.Text = ""
                btnUP.Enabled = False
                btnDOWN.Enabled = False
            Else

                lblPAGE.Text = intPAGE & " / " & intPAGE_MAX

                If intPAGE = 1 Then
                    btnUP.Enabled = False
                Else
                    btnUP.Enabled = True
                End If
                ' With a single page, both paging buttons end up disabled.
                If intPAGE = intPAGE_MAX Then
                    btnDOWN.Enabled = False
                Else
                    btnDOWN.Enabled = True
                End If

            End If

            ' Colours are reset to white first so that a highlight from the previous page does not
            ' carry over.
            For I = 0 To 9

                lblKANJYA(I).BackColor = Color.White
                lblKANA(I).BackColor = Color.White
                lblKANID(I).BackColor = Color.White
                lblTELNO(I).BackColor = Color.White

                '今回のページの最初のレコードNO
                intREC = ((intPAGE - 1) * 10) + I

                If intREC < M_PMST_CNT Then

                    ' The name is cut to its first 10 characters by Mid.
                    lblKANJYA(I).Text = Mid(M_PMST_TB(intREC).D0020, 1, 10)
                    lblKANA(I).Text = M_PMST_TB(intREC).D0030
                    lblKANID(I).Text = M_PMST_TB(intREC).D0010
                    lblKANID(I).Visible = True
                    lblTELNO(I).Text = M_PMST_TB(intREC).D0060
                    If (M_PMST_TB(intREC).D0100 = "") Then
                        picBARCD(I).Visible = False
                    Else
                        picBARCD(I).Visible = True
                    End If

                    If M_PMST_TB(intREC).SELKB = "1" Then
                        lblKANJYA(I).BackColor = Color.LightPink
                        lblKANA(I).BackColor = Color.LightPink
                        lblKANID(I).BackColor = Color.LightPink
                        lblTELNO(I).BackColor = Color.LightPink
                    End If


                    ' Rows with D0160 set are shown in grey.
                    If M_PMST_TB(intREC).D0160 <> "" Then        'マスタ統合済（消去ロジックが入っていないもの）
                        lblKANJYA(I).BackColor = Color.LightGray
                        lblKANA(I).BackColor = Color.LightGray
                        lblKANID(I).BackColor = Color.LightGray
                        lblTELNO(I).BackColor = Color.LightGray
                    End If

                    ' The selection check is repeated after the grey step so that a selected
                    ' merged row shows pink rather than grey.
                    If M_PMST_TB(intREC).SELKB = "1" Then
                        lblKANJYA(I).BackColor = Color.LightPink
                        lblKANA(I).BackColor = Color.LightPink
                        lblKANID(I).BackColor = Color.LightPink
                        lblTELNO(I).BackColor = Color.LightPink
                    End If

                Else
                    ' Rows past the end of the results are blanked, which happens on the last,
                    ' partly filled page.
                    lblKANJYA(I).Text = ""
                    lblKANA(I).Text = ""
                    lblKANID(I).Text = ""
                    lblTELNO(I).Text = ""
                    picBARCD(I).Visible = False
                End If

            Next

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnDOWN_Click(sender As Object, e As EventArgs) Handles btnDOWN.Click

        Call btnFOCUS.Focus()

        ' Guards the upper bound, since intPAGE must stay within 1..intPAGE_MAX for the row
        ' arithmetic in KAIIN_GAMEN_EDIT.
        If intPAGE >= intPAGE_MAX Then Exit Sub


        intPAGE = intPAGE + 1

        Call KAIIN_GAMEN_EDIT()

    End Sub

    Private Sub btnUP_Click(sender As Object, e As EventArgs) Handles btnUP.Click

        Call btnFOCUS.Focus()
        ' Guards the lower bound, for the same reason.
        If intPAGE <= 1 Then Exit Sub


        intPAGE = intPAGE - 1

        Call KAIIN_GAMEN_EDIT()

    End Sub

    Private Sub btnBARCDSET_Click(sender As Object, e As EventArgs) Handles btnBARCDSET.Click

        If POINT_KAIIN.D0010 = "" Then
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "患者を選んでください。", True)
            Exit Sub
        End If

        ' The barcode dialog is opened through frm01BACKFORM, which reads the form name and KUBUN
        ' from these shared variables.
        SYS_BLACKBACK_FORM = "frm19バーコード設定"
        frm19バーコード設定_KUBUN = "ポイント"
        Call New frm01BACKFORM().ShowDialog()

        If frm19バーコード設定_RET <> "CANCEL" Then

            ' Writes POINT_KAIIN, including the new barcode, to the master through M_PMST_UPD. On
            ' failure the list and the icon stay unchanged.
            M_PMST = POINT_KAIIN

            If M_PMST_UPD() = False Then
                lblERRMSG.Text = "バーコードの設定に失敗しました"
                Exit Sub
            End If

            If POINT_KAIIN.D0100 = "" Then
                picBARCD11.Visible = False
            Else
                picBARCD11.Visible = True
            End If

            ' Copies the member back into the cached row at M_PMST_SEL, so the redraw shows the
            ' barcode icon without running a new query.
            M_PMST_TB(M_PMST_SEL) = POINT_KAIIN
            Call KAIIN_GAMEN_EDIT()

        End If

    End Sub

    ''' <summary>
    ''' Returns True only when system setting 17 has PARA1 "1" and the keyboard dialog closed with
    ''' "Enter". Callers pass 0 or 1, which convert implicitly to the string cases. The entered
    ''' value is put into txtINDATA.
    ''' </summary>
    Private Function KEYBORD_HYOUJI(KUBUN As String) As Boolean

        KEYBORD_HYOUJI = False

        'キーボード表示　なし
        If M_SYSF_TB(17).PARA1 <> "1" Then
            Exit Function
        End If

        Select Case KUBUN

            Case "0"        '電話番号入力

                SYS_TENKEY_MAX = 0
                SYS_BLACKBACK_FORM = "frm96テンキーボード"
                SYS_TENKEY_KBN = "電話番号"
                SYS_TENKEY_MSG = "電話番号を入力してください。"
                SYS_TENKEY_VAL = ""

                Call New frm01BACKFORM().ShowDialog()
                ' This assignment comes before the Enter check, so whatever value the keypad left
                ' in SYS_TENKEY_VAL appears even when the dialog was not confirmed.
                txtINDATA.Text = SYS_TENKEY_VAL

                If SYS_TENKEY_RET = "Enter" Then
                    txtINDATA.Text = SYS_TENKEY_VAL
                    KEYBORD_HYOUJI = True
                End If

            Case "1"        '　名前入力

                SYS_BLACKBACK_FORM = "frm97カナキーボード"
                SYS_TENKEY_KBN = "商品名"

                Call New frm01BACKFORM().ShowDialog()

                If SYS_KANAKEY_RET = "Enter" Then

                    txtINDATA.Text = SYS_KANAKEY_VAL
                    txtINDATA.SelectionStart = txtINDATA.Text.Length
                    txtINDATA.SelectionLength = 0
                    KEYBORD_HYOUJI = True

                End If

        End Select

    End Function


    Private Sub btnPMSTADD_Click(sender As Object, e As EventArgs) Handles btnPMSTADD.Click

        ' In register mode, a new member ID is built as SYS_USERID, then "2", then a 10-digit
        ' sequence number.
        If frm18会員登録_KUBUN = "登録" Then

            Dim Strsql As String = ""
            Dim CHK_USERID As String
            Dim intID As Integer


            If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
                ' The six-character prefix match assumes a five-character user ID. Both database
                ' branches build the same query with that engine's substring function.
                Strsql = "Select MAX(D0010) As MAXID FROM M_PMST WHERE SUBSTRING(D0010, 1, 6) = '" & Replace(SYS_USERID, "'", "''") & "2'"
            Else
                Strsql = "SELECT MAX(D0010) As MAXID FROM M_PMST WHERE MID(D0010, 1, 6) = '" & Replace(SYS_USERID, "'", "''") & "2'"
            End If

            RS_M_PMST = MSTDB.Execute(Strsql)

            CHK_USERID = ""

            With RS_M_PMST

                If Not .EOF Then

                    If IsDBNull(.Fields("MAXID").Value) Then
                        CHK_USERID = ""
                    Else
                        CHK_USERID = .Fields("MAXID").Value
                    End If

                End If

                .Close()

            End With

            RS_M_PMST = Nothing

            ' Worked example: if the user ID is "12345" and the largest existing ID is
            ' "123452000000041", then Mid from position 7 gives 41, intID becomes 42, and the new
            ' ID is "1234520000000042". When no ID exists yet, numbering starts at 1.
            If CHK_USERID = "" Then
                intID = 1
            Else
                intID = CInt(Mid(CHK_USERID, 7)) + 1
            End If

            POINT_KAIIN.D0010 = SYS_USERID & "2" & intID.ToString("D10")

        End If
        SYS_BLACK1100_FORM = "frm18ポイント会員登録"
        Call New frm03BACKFRM2().ShowDialog()


        ' Searching again after registration refreshes the list, so it reflects the registration
        ' dialog's result.
        Call btnKENSAKU_Click(sender, e)

    End Sub

    Private Sub btnSYOKAI_Click(sender As Object, e As EventArgs) Handles btnSYOKAI.Click
        Call New frm18ポイント照会().ShowDialog()
    End Sub
    Private Sub btnRIREKI_Click(sender As Object, e As EventArgs) Handles btnRIREKI.Click

        SYS_BLACKBACK_FORM = "frm12購買履歴"
        SYS_PRINT_MODE = "ポイント"
        Call New frm01BACKFORM().ShowDialog()

        ' If the history dialog sets frm12KOUBAI_KUBUN to "1", the current selection is confirmed
        ' as if the confirm button had been pressed.
        If frm12KOUBAI_KUBUN = "1" Then
            Call btnKAKUTEI_Click(sender, e)
        End If

    End Sub

    Private Sub btnTOUGOU_Click(sender As Object, e As EventArgs) Handles btnTOUGOU.Click

        ' D0160 holds the member this one was merged into, so an already merged member cannot
        ' start another merge.
        If POINT_KAIIN.D0160 <> "" Then
            lblERRMSG.Text = "この会員は" & POINT_KAIIN.D0160 & " に統合済です。"
            Exit Sub
        End If

        Call DSP_PFKEY("4")

        ' This flag makes the cancel button leave merge mode instead of closing the form.
        M_PMST_ASSYUKU = 1

        lblTOUGOU_MSG.Visible = True
        lblERRMSG.Text = ""

    End Sub


    ''' <summary>
    ''' picHYOJI_ON's visibility is the flag passed to M_PMST_GETALL. This picture and
    ''' picHYOJI_ON_Click switch the flag and search again.
    ''' </summary>
    Private Sub picHYOJI_OFF_Click(sender As Object, e As EventArgs) Handles picHYOJI_OFF.Click

        picHYOJI_ON.Visible = True

        Call btnKENSAKU_Click(sender, e)

    End Sub

    Private Sub picHYOJI_ON_Click(sender As Object, e As EventArgs) Handles picHYOJI_ON.Click

        picHYOJI_ON.Visible = False

        Call btnKENSAKU_Click(sender, e)

    End Sub

#End Region

End Class
