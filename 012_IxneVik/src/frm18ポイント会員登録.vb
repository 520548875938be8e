''' <summary>
''' Edits one point member held in POINT_KAIIN and lists the M_PMST rows tied to it. When
''' frm18会員登録_KUBUN is "登録" the fields start blank and btnUPDATE inserts through M_PMST_INS.
''' Otherwise the fields are loaded from POINT_KAIIN, and the record can be updated through
''' M_PMST_UPD or deleted through M_PMST_DEL. On load, HAIRETSU_SETTEI builds row-indexed control
''' arrays, then RENKETSU_HYOUJI fills eight display rows with the M_PMST rows whose D0160 equals
''' the member's D0010. Clicking a row marks it through W_PMST_SEL and SELKB, and btnKAIJYO clears
''' D0160 on the marked row and refreshes the list.
''' </summary>
Public Class frm18ポイント会員登録
    ''' <summary>
    ''' These four arrays share one index per display row, so index i reaches that row's panel and
    ''' its three labels. RENKETSU_HYOUJI, KANJYA_SENTAKU and the click handlers all depend on that
    ''' pairing.
    ''' </summary>
    Private pnlRENKETSU() As Panel
    Private lblKANJYA() As Label
    Private lblKANID() As Label
    Private lblTELNO() As Label

    Private Sub frm18ポイント会員登録_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If SYS_BAI_RITSU <> 1 Then
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            btnDELETE.Image = Magnify(btnDELETE.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            btnUPDATE.Image = Magnify(btnUPDATE.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            btnTSUIKA.Image = Magnify(btnTSUIKA.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            btnHENKO.Image = Magnify(btnHENKO.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)

            Call resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
        End If

        ' POINT_KAIIN.D0010 is shown here and becomes M_PMST.D0010 when saving in both modes, so
        ' it must be set before the form opens.
        lblKAIIN_NO.Text = POINT_KAIIN.D0010
        '配列設定
        Call HAIRETSU_SETTEI()
        ' The same PARA3 = "1" flag also gates the sex check and the saving of sex, birth date,
        ' postal code and address in btnUPDATE_Click.
        If M_SYSF_TB(225).PARA3 = "1" Then
            GroupBox1.Visible = True
        Else
            GroupBox1.Visible = False
        End If
        If frm18会員登録_KUBUN = "登録" Then
            lblUPDKBN.Text = "新規登録"
            txtTELNO.Text = ""
            txtKANA.Text = ""
            txtNAME.Text = ""
            ' New members start with FUYO "1". When editing, D0170 "0" maps to "0" and any other
            ' value, empty included, maps to "1", so the field always starts with a value the save
            ' check accepts.
            txtFUYO.Text = "1"
            txtSEX.Text = ""
            ' btnUPDATE_Click saves today's date as an empty D0050, so a picker left at Now means
            ' no birth date.
            dtpBDATE.Value = Now
            txtPMST_YUBIN.Text = ""
            txtPMST_ADDR1.Text = ""
            txtPMST_ADDR2.Text = ""
            btnUPDATE.Image = btnTSUIKA.Image
            btnDELETE.Visible = False
        Else
            lblUPDKBN.Text = "変更"
            txtTELNO.Text = POINT_KAIIN.D0060
            txtKANA.Text = POINT_KAIIN.D0030
            txtNAME.Text = POINT_KAIIN.D0020
            If POINT_KAIIN.D0170 = "0" Then
                txtFUYO.Text = "0"
            Else
                txtFUYO.Text = "1"
            End If
            txtSEX.Text = POINT_KAIIN.D0040
            If POINT_KAIIN.D0050 <> "" Then
                ' D0050 is held as yyyyMMdd and rebuilt with slashes for CDate; for example
                ' "19800315" becomes "1980/03/15".
                dtpBDATE.Value = CDate(Mid(POINT_KAIIN.D0050, 1, 4) & "/" & Mid(POINT_KAIIN.D0050, 5, 2) & "/" & Mid(POINT_KAIIN.D0050, 7, 2))
            Else
                dtpBDATE.Value = Now
            End If
            txtPMST_YUBIN.Text = POINT_KAIIN.D0070
            txtPMST_ADDR1.Text = POINT_KAIIN.D0080
            txtPMST_ADDR2.Text = POINT_KAIIN.D0090
            btnUPDATE.Image = btnHENKO.Image
            btnDELETE.Visible = True
        End If
        Call RENKETSU_HYOUJI()
    End Sub

    Private Sub HAIRETSU_SETTEI()
        Try
            ' Only indexes 0 to 7 are assigned, matching the 0 To 7 loops used everywhere else in
            ' this form.
            ReDim pnlRENKETSU(8)
            pnlRENKETSU(0) = pnlRENKETSU1
            pnlRENKETSU(1) = pnlRENKETSU2
            pnlRENKETSU(2) = pnlRENKETSU3
            pnlRENKETSU(3) = pnlRENKETSU4
            pnlRENKETSU(4) = pnlRENKETSU5
            pnlRENKETSU(5) = pnlRENKETSU6
            pnlRENKETSU(6) = pnlRENKETSU7
            pnlRENKETSU(7) = pnlRENKETSU8

            ReDim lblKANJYA(8)
            lblKANJYA(0) = lblKANJYA01
            lblKANJYA(1) = lblKANJYA02
            lblKANJYA(2) = lblKANJYA03
            lblKANJYA(3) = lblKANJYA04
            lblKANJYA(4) = lblKANJYA05
            lblKANJYA(5) = lblKANJYA06
            lblKANJYA(6) = lblKANJYA07
            lblKANJYA(7) = lblKANJYA08

            ReDim lblKANID(8)
            lblKANID(0) = lblKANID01
            lblKANID(1) = lblKANID02
            lblKANID(2) = lblKANID03
            lblKANID(3) = lblKANID04
            lblKANID(4) = lblKANID05
            lblKANID(5) = lblKANID06
            lblKANID(6) = lblKANID07
            lblKANID(7) = lblKANID08

            ReDim lblTELNO(8)
            lblTELNO(0) = lblTELNO01
            lblTELNO(1) = lblTELNO02
            lblTELNO(2) = lblTELNO03
            lblTELNO(3) = lblTELNO04
            lblTELNO(4) = lblTELNO05
            lblTELNO(5) = lblTELNO06
            lblTELNO(6) = lblTELNO07
            lblTELNO(7) = lblTELNO08

            ' All three labels of every row route to handlers that call KANJYA_SENTAKU, so a click
            ' on any cell selects that row. Load runs once per form instance, so each handler is
            ' attached once.
            Dim i As Integer
            For i = 0 To 7
                AddHandler lblKANJYA(i).Click, AddressOf lblKANJYA_Click
                AddHandler lblKANID(i).Click, AddressOf lblKANID_Click
                AddHandler lblTELNO(i).Click, AddressOf lblTELNO_Click
            Next i
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "HAIRETSU_SETTEI", ex.Message)
        End Try
    End Sub

    Private Sub RENKETSU_HYOUJI()
        Dim SQL As String
        Dim CMD As ADODB.Command
        Dim i As Integer
        ' Clearing the selection to -1 and blanking every row keeps a shorter result, such as one
        ' left after a release, from showing stale rows.
        W_PMST_SEL = -1
        For i = 0 To 7
            pnlRENKETSU(i).BackColor = Color.White
            lblKANJYA(i).Text = ""
            lblKANID(i).Text = ""
            lblTELNO(i).Text = ""
        Next i
        SQL = ""
        SQL = SQL & "SELECT * FROM M_PMST"
        SQL = SQL & " WHERE D0160 = ?"
        CMD = New ADODB.Command
        CMD.ActiveConnection = MSTDB
        CMD.CommandText = SQL
        ' Appending "" turns a Nothing D0010 into an empty string before it is bound as the
        ' parameter.
        CMD.Parameters.Append(CMD.CreateParameter("D0160", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, POINT_KAIIN.D0010 & ""))
        RS_M_PMST = CMD.Execute()
        i = 0
        Do Until RS_M_PMST.EOF
            ' The array grows by one per fetched row, and null columns become "". SELKB starts
            ' empty, so no row is selected after a refresh.
            ReDim Preserve W_PMST_TB(i)
            If IsDBNull(RS_M_PMST.Fields("D0010").Value) Then
                W_PMST_TB(i).D0010 = ""
            Else
                W_PMST_TB(i).D0010 = CStr(RS_M_PMST.Fields("D0010").Value)
            End If
            If IsDBNull(RS_M_PMST.Fields("D0020").Value) Then
                W_PMST_TB(i).D0020 = ""
            Else
                W_PMST_TB(i).D0020 = CStr(RS_M_PMST.Fields("D0020").Value)
            End If
            If IsDBNull(RS_M_PMST.Fields("D0060").Value) Then
                W_PMST_TB(i).D0060 = ""
            Else
                W_PMST_TB(i).D0060 = CStr(RS_M_PMST.Fields("D0060").Value)
            End If
            W_PMST_TB(i).SELKB = ""
            i = i + 1
            RS_M_PMST.MoveNext()
        Loop
        ' With zero rows, W_PMST_CNT becomes 0 and the display loop runs zero times. Old W_PMST_TB
        ' entries may remain, but btnKAIJYO only scans up to W_PMST_CNT.
        W_PMST_CNT = i
        For i = 0 To W_PMST_CNT - 1
            lblKANID(i).Text = W_PMST_TB(i).D0010
            lblKANJYA(i).Text = W_PMST_TB(i).D0020
            lblTELNO(i).Text = W_PMST_TB(i).D0060
        Next i
        RS_M_PMST.Close()
        ' The release button stays hidden until a row click in KANJYA_SENTAKU shows it.
        btnKAIJYO.Visible = False
    End Sub


    ''' <summary>
    ''' The request globals are set before the modal frm01BACKFORM is shown, and the result globals
    ''' are read after it returns. Only an "Enter" result copies the value and moves focus on to the
    ''' kana field.
    ''' </summary>
    Private Sub picTENKEY1_Click(sender As Object, e As EventArgs) Handles picTENKEY1.Click
        SYS_TENKEY_KBN = ""
        SYS_TENKEY_MSG = "電話番号"
        SYS_TENKEY_VAL = ""
        SYS_BLACKBACK_FORM = "frm96テンキーボード"
        Dim frm96TENKEY As New frm01BACKFORM
        frm96TENKEY.ShowDialog()
        If SYS_TENKEY_RET = "Enter" Then
            txtTELNO.Text = SYS_TENKEY_VAL
            txtKANA.Focus()
        End If
    End Sub

    Private Sub picKANAKEY1_Click(sender As Object, e As EventArgs) Handles picKANAKEY1.Click
        SYS_BLACKBACK_FORM = "frm97カナキーボード"
        SYS_TENKEY_KBN = ""
        Dim frm97KANAKEY As New frm01BACKFORM
        frm97KANAKEY.ShowDialog()
        ' This works like the tenkey handler. A result other than "Enter" leaves txtKANA
        ' unchanged.
        If SYS_KANAKEY_RET = "Enter" Then
            txtKANA.Text = SYS_KANAKEY_VAL
            txtNAME.Focus()
        End If
    End Sub

    Private Sub btnDELETE_Click(sender As Object, e As EventArgs) Handles btnDELETE.Click
        ' The confirmation defaults to "NO", and only "YES" deletes. A successful delete closes
        ' the form; a failed one beeps, shows a status message and keeps the form open.
        frm92KAKUNIN_DEFAULT = "NO"
        frm92KAKUNIN_TITLE = "確認"
        frm92KAKUNIN_MSG1 = "この会員を削除しますか？"
        frm92KAKUNIN_MSG2 = ""
        SYS_BLACKBACK_FORM = "frm92KAKUNIN"
        Dim frmKAKUNIN As New frm01BACKFORM
        frmKAKUNIN.ShowDialog()

        If frm92KAKUNIN_STS = "YES" Then
            M_PMST.D0010 = POINT_KAIIN.D0010
            If M_PMST_DEL() = True Then
                Call Close()
            Else
                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "会員マスタの削除に失敗しました。", True)
            End If
        End If
    End Sub

    Private Sub btnUPDATE_Click(sender As Object, e As EventArgs) Handles btnUPDATE.Click
        Try
            ' The checks run in order, and the first failure shows its message and exits. The sex
            ' check, which needs "1" or "2", is reached only after the earlier checks pass and
            ' only when PARA3 is "1".
            If txtTELNO.Text = "" Then
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "電話番号が未入力です。", True)
                Exit Sub
            ElseIf txtNAME.Text = "" Then
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "漢字氏名が未入力です。", True)
                Exit Sub
            ElseIf txtKANA.Text = "" Then
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "カナ氏名が未入力です。", True)
                Exit Sub
            ElseIf txtFUYO.Text <> "0" And txtFUYO.Text <> "1" Then
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "ポイント付与区分が不正です。", True)
                Exit Sub
            ElseIf M_SYSF_TB(225).PARA3 = "1" Then
                If txtSEX.Text <> "1" And txtSEX.Text <> "2" Then
                    DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "性別が不正です。", True)
                    Exit Sub
                End If
            End If
            M_PMST.D0010 = POINT_KAIIN.D0010
            M_PMST.D0020 = txtNAME.Text
            M_PMST.D0030 = txtKANA.Text
            M_PMST.D0060 = txtTELNO.Text
            M_PMST.D0170 = txtFUYO.Text
            ' When PARA3 is not "1", D0040, D0050 and D0070 to D0090 are not assigned here, so
            ' M_PMST keeps whatever values it already held.
            If M_SYSF_TB(225).PARA3 = "1" Then
                M_PMST.D0040 = txtSEX.Text
                ' Dates are compared as yyyyMMdd strings, so only the calendar day matters. A
                ' birth date equal to today is saved as an empty D0050.
                If dtpBDATE.Value.ToString("yyyyMMdd") = Now.ToString("yyyyMMdd") Then
                    M_PMST.D0050 = ""
                Else
                    M_PMST.D0050 = dtpBDATE.Value.ToString("yyyyMMdd")
                End If
                M_PMST.D0070 = txtPMST_YUBIN.Text
                M_PMST.D0080 = txtPMST_ADDR1.Text
                M_PMST.D0090 = txtPMST_ADDR2.Text
            End If
            If frm18会員登録_KUBUN = "登録" Then
                ' Only new records get D0100 to D0130 set to empty and zero; updates leave those
                ' members of M_PMST as they were.
                M_PMST.D0100 = ""
                M_PMST.D0110 = ""
                M_PMST.D0120 = 0
                M_PMST.D0130 = ""
                ' The Then branch is empty on purpose, so a successful insert falls out of the Try
                ' and reaches Close.
                If M_PMST_INS() = True Then
                Else
                    SPKBEEP(4)
                    DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "会員マスタの登録に失敗しました。", True)
                    Exit Sub
                End If
            Else
                If M_PMST_UPD() = False Then
                    SPKBEEP(4)
                    DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "会員マスタの更新に失敗しました。", True)
                    Exit Sub
                End If
            End If

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "btnUPDATE_Click", ex.Message)
            Exit Sub
        End Try
        ' This runs only after a successful save. Failed validation, a failed save or an error
        ' keeps the dialog open.
        Call Close()
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Call Close()
    End Sub

    ''' <summary>
    ''' The sender is found by testing it against each of the eight labels, and its row index is
    ''' passed to KANJYA_SENTAKU.
    ''' </summary>
    Private Sub lblKANJYA_Click(sender As Object, e As EventArgs)
        Dim i As Integer
        Try
            For i = 0 To 7
                If lblKANJYA(i).Equals(sender) Then
                    Call KANJYA_SENTAKU(i)
                End If
            Next i
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "lblKANJYA_Click", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Focus moves to btnFOCUS and the status message is cleared. An empty row does not change the
    ''' selection. Otherwise the previous row is reset to white with SELKB "", so at most one row is
    ''' pink with SELKB "1". For example, selecting row 2 and then row 5 resets row 2 and sets
    ''' W_PMST_SEL to 5.
    ''' </summary>
    Private Sub KANJYA_SENTAKU(ByVal i As Integer)
        btnFOCUS.Focus()
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        Try
            If lblKANJYA(i).Text <> "" Then
                If W_PMST_SEL > -1 Then
                    W_PMST_TB(W_PMST_SEL).SELKB = ""
                    pnlRENKETSU(W_PMST_SEL).BackColor = Color.White
                End If
                W_PMST_SEL = i
                W_PMST_TB(W_PMST_SEL).SELKB = "1"
                pnlRENKETSU(W_PMST_SEL).BackColor = Color.Pink
            End If
            btnKAIJYO.Visible = True
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "KANJYA_SENTAKU", ex.Message)
        End Try
    End Sub

    Private Sub lblKANID_Click(sender As Object, e As EventArgs)
        Dim i As Integer
        Try
            For i = 0 To 7
                If lblKANID(i).Equals(sender) Then
                    Call KANJYA_SENTAKU(i)
                End If
            Next i
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "lblKANA_Click", ex.Message)
        End Try
    End Sub

    Private Sub lblTELNO_Click(sender As Object, e As EventArgs)
        Dim i As Integer
        Try
            For i = 0 To 7
                If lblTELNO(i).Equals(sender) Then
                    Call KANJYA_SENTAKU(i)
                End If
            Next i
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "lblKANA_Click", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The loop finds the first row whose SELKB is "1", blanks D0160 on the M_PMST record with that
    ''' D0010, and stops. RENKETSU_HYOUJI then runs the query again, which drops that row and resets
    ''' the selection; with no row marked, only the refresh happens.
    ''' </summary>
    Private Sub btnKAIJYO_Click(sender As Object, e As EventArgs) Handles btnKAIJYO.Click
        Dim SQL As String
        Dim CMD As ADODB.Command
        Dim i As Integer
        For i = 0 To W_PMST_CNT - 1
            If W_PMST_TB(i).SELKB = "1" Then
                SQL = ""
                SQL = SQL & "UPDATE M_PMST"
                SQL = SQL & "   SET D0160 = ''"
                SQL = SQL & " WHERE D0010 = ?"
                CMD = New ADODB.Command
                CMD.ActiveConnection = MSTDB
                CMD.CommandText = SQL
                CMD.Parameters.Append(CMD.CreateParameter("D0010", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, W_PMST_TB(i).D0010 & ""))
                CMD.Execute()
                Exit For
            End If
        Next i
        Call RENKETSU_HYOUJI()
    End Sub
End Class
