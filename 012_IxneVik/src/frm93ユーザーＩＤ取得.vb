''' <summary>
''' Registers or updates the user and terminal record for this machine, driven by the shared
''' settings table M_SYSF_TB. Load picks one of two modes: an empty stored user ID opens login
''' entry, and an existing ID loads the user and decides whether the current MAC address already has
''' a terminal row (UPDKBN "UPD") or needs one (UPDKBN "ADD"). The login button looks the user up
''' and checks the password, and then feeds the same display routine. The update button validates
''' input, writes the user, terminal and address records, copies selected rows into W_SYSF_TB for
''' M_SYSF_UPD, and closes the form.
''' </summary>
Public Class frm93ユーザーＩＤ取得

    ''' <summary>
    ''' Holds "UPD" or "ADD" once a user is loaded; btnUPDATE_Click inserts a terminal row only for
    ''' "ADD".
    ''' </summary>
    Dim UPDKBN As String
    ''' <summary>
    ''' MAC address that btnUPDATE_Click writes into both the user and the terminal record.
    ''' </summary>
    Dim MACADDR As String

    Private Sub frm93ユーザーＩＤ取得_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' 倍率設定
        If SYS_BAI_RITSU <> 1 Then
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            btnUPDATE.Image = Magnify(btnUPDATE.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            btnTSUIKA.Image = Magnify(btnTSUIKA.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            btnHENKO.Image = Magnify(btnHENKO.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
        End If

        ' Saves the caller's form name so FormClosing can restore it; the two steps must stay
        ' paired.
        SYS_FORM_NAME_SAVE = SYS_FORM_NAME
        SYS_FORM_NAME = Me.Name


        TODOUFUKEN_SET()

        RESECON_SET()

        ' 表示初期値
        '--------------
        lblADAPTER.Text = "この画面は " & SYS_ProductName & "管理サーバー にネットワークアダプターが登録されていないとき" & vbCrLf & "表示します。"

        lblJYOTAI.Text = ""

        ' An empty PARA2 in row 1 means no user ID is stored for this machine, so the form opens
        ' for ID and password entry.
        If M_SYSF_TB(1).PARA2 = "" Then
            lblTITLE.Text = " ユーザー新規登録"
            lblUSERID.BackColor = Color.White
            lblUSERID.ReadOnly = False
            lblUSERID.Text = ""
            pnlPASSWORD.Visible = True
            txtPASSWORD.Text = ""
            pnlNAIYO.Visible = False

            ' Fixed to the first adapter; the login path later checks only this same address.
            MACADDR = MAC_ADDR(0)

        Else
            lblTITLE.Text = " ユーザー登録情報"


            lblUSERID.BackColor = Color.LightGray
            lblUSERID.ReadOnly = True
            ' Shows the ID offset by 10000, e.g. a stored "123" displays as 10123; btnUSERID_Click
            ' strips the leading 1 back off.
            lblUSERID.Text = CInt(M_SYSF_TB(1).PARA2) + 10000

            pnlPASSWORD.Visible = False
            btnCLOSE.Visible = False
            ' On either failed lookup the details panel stays hidden and UPDKBN stays unset, so
            ' only the error message is shown.
            If M_ONPOSUSR_GET("USERID", M_SYSF_TB(1).PARA2, "") = False Then
                lblERRMSG.Text = "このユーザーIDは登録されていません。"
                Exit Sub
            End If
            ' USER_JYOHOU_SET reads the shared M_ONPOSUSR and M_ONREGIUSR2 records, so both
            ' lookups must succeed before it runs.
            If M_ONREGIUSR2_GET(M_SYSF_TB(1).PARA2) = False Then
                lblERRMSG.Text = "このユーザーIDは M_ONREGIUSR2 に登録されていません。"
                Exit Sub
            End If

            pnlNAIYO.Visible = True

            USER_JYOHOU_SET()
            Me.ActiveControl = txtUSERNAME

            UPDKBN = ""
            ' The first adapter that already has a terminal row is chosen for update; when none
            ' has one, the code falls back to adding a row for adapter 0.
            For Ix As Integer = 0 To MAC_ADDR_CNT - 1
                If M_ONPOSTRM_GET(MAC_ADDR(Ix)) = True Then
                    ' The button image shows the mode: the change image for update and the add
                    ' image for insert.
                    btnUPDATE.Image = btnHENKO.Image
                    MACADDR = MAC_ADDR(Ix)
                    UPDKBN = "UPD"
                    Exit For
                End If
            Next
            If UPDKBN = "" Then
                btnUPDATE.Image = btnTSUIKA.Image
                MACADDR = MAC_ADDR(0)
                UPDKBN = "ADD"
            End If

        End If

        ' The MAC-delete button appears only when row 9 PARA1 is "TEST".
        If M_SYSF_TB(9).PARA1 = "TEST" Then
            btnUSERID_TORIKESHI.Visible = True
        End If
    End Sub

    Private Sub btnUSERID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUSERID.Click

        lblERRMSG.Text = ""

        If lblUSERID.Text = "" Then
            lblERRMSG.Text = "ユーザーIDを入力してください。"
            Exit Sub
        End If
        ' The displayed form is always five characters, e.g. "10123".
        If lblUSERID.Text.Length <> 5 Then
            lblERRMSG.Text = "ユーザーIDが正しくありません。"
            Exit Sub
        End If

        Dim USERIDX As String = ""
        Dim USERID1 As String = Mid(lblUSERID.Text, 1, 1)
        ' Strips a leading "1" to undo the 10000 offset: "10123" becomes "0123" before the lookup.
        ' Any other first digit is looked up as typed.
        If USERID1 = "1" Then
            USERIDX = Mid(lblUSERID.Text, 2)
        Else
            USERIDX = lblUSERID.Text
        End If
        If M_ONPOSUSR_GET("USERID", USERIDX, "") = False Then
            lblERRMSG.Text = "このユーザーIDは登録されていません。" & "(" & USERIDX & ")"
            Exit Sub
        End If

        If txtPASSWORD.Text = "" Then
            lblERRMSG.Text = "パスワードを入力してください。"
            Exit Sub
        End If

        If txtPASSWORD.Text.Length <> 16 Then
            lblERRMSG.Text = "パスワードが正しくありません。"
            Exit Sub
        End If

        ' Compares against the PASSWORD that the lookup above left in M_ONPOSUSR.
        If txtPASSWORD.Text <> M_ONPOSUSR.PASSWORD Then
            lblERRMSG.Text = "パスワードが一致しません。"
            Exit Sub
        End If

        ' The result is ignored, so the fields shown next come from whatever M_ONREGIUSR2 then
        ' holds.
        Call M_ONREGIUSR2_GET(USERIDX)

        USER_JYOHOU_SET()

        ' Only adapter 0 is checked here, matching the MACADDR chosen in Load's new-user branch.
        If M_ONPOSTRM_GET(MAC_ADDR(0)) = True Then
            btnUPDATE.Image = btnHENKO.Image
            UPDKBN = "UPD"
        Else
            btnUPDATE.Image = btnTSUIKA.Image
            UPDKBN = "ADD"
        End If

        ' Locks the ID and swaps the login panel for the details panel only after every check has
        ' passed.
        lblUSERID.BackColor = Color.LightGray
        lblUSERID.ReadOnly = True
        pnlPASSWORD.Visible = False
        pnlNAIYO.Visible = True

    End Sub

    ''' <summary>
    ''' Copies the shared M_ONPOSUSR, M_ONREGIUSR2, M_CHAIN and M_TENPO records into the controls.
    ''' Both Load and btnUSERID_Click call it, and the chain and store names are looked up again
    ''' here.
    ''' </summary>
    Private Sub USER_JYOHOU_SET()
        ' Applies the same +10000 display offset as Load.
        lblUSERID.Text = M_ONPOSUSR.USERID + 10000
        txtUSERNAME.Text = M_ONPOSUSR.USERNAME
        cmbRESECON.Text = M_ONREGIUSR2.RESECON

        cmbUSERADDR.Text = M_ONREGIUSR2.USERADDR
        txtUSERADR1.Text = M_ONREGIUSR2.USERADR1
        txtUSERADR2.Text = M_ONREGIUSR2.USERADR2

        txtTELNO.Text = M_ONREGIUSR2.TELNO
        txtFAXNO.Text = M_ONREGIUSR2.USERFAXNO
        txtUSERMAIL.Text = M_ONREGIUSR2.USERMAIL
        txtTANTO.Text = M_ONREGIUSR2.TANTO
        lblADDDATE.Text = "登録日 " & M_ONPOSUSR.ADDDATE
        lblJYOTAI.Text = ""
        ' Maps the INFO2 contract code to a label; any other value leaves lblKEIYAKU unchanged.
        Select Case M_ONPOSUSR.INFO2
            Case "0"
                lblKEIYAKU.Text = "自動更新"
                lblKIGEN.Text = M_ONPOSUSR.KIGEN
                ' Compares as text with today's date in yyyy/MM/dd form. The order is right only
                ' when KIGEN uses the same zero-padded format, e.g. "2023/01/05" < "2023/12/01".
                If M_ONPOSUSR.KIGEN < Now.ToString("yyyy/MM/dd") Then
                    lblJYOTAI.Text = "期限切れ"
                End If
            Case "1"
                lblKEIYAKU.Text = "無し"
            Case "9"
                lblKEIYAKU.Text = "対象外"
            Case "X"
                lblKEIYAKU.Text = "終了"
        End Select

        txtCHAIN.Text = M_ONPOSUSR.CHAIN
        lblCHAIN.Text = M_ONPOSUSR.CHAIN
        lblCHAINNAME.Text = ""
        txtPSWD.Text = ""
        ' An empty chain code skips the lookup; a failed lookup clears the name and password.
        If M_ONPOSUSR.CHAIN <> "" Then
            If M_CHAIN_GET(M_ONPOSUSR.CHAIN) = True Then
                lblCHAINNAME.Text = M_CHAIN.CHANAME
                txtPSWD.Text = M_CHAIN.CHAPSWD
            Else
                lblCHAINNAME.Text = ""
                txtPSWD.Text = ""
            End If
        End If

        txtTENPO.Text = M_ONPOSUSR.TENPO
        lblTENPO.Text = M_ONPOSUSR.TENPO
        lblTENNAME.Text = ""
        If M_ONPOSUSR.TENPO <> "" Then
            If M_TENPO_GET(M_ONPOSUSR.TENPO) = True Then
                lblTENNAME.Text = M_TENPO.tenname
            Else
                lblTENNAME.Text = ""
            End If
        End If

        ' NETLINE "M" shows the master label.
        If M_ONPOSUSR.NETLINE = "M" Then
            lblMASTER.Visible = True
        Else
            lblMASTER.Visible = False
        End If

        ' Makes the chain fields follow the checkbox state set on the form.
        CHAIN_JYOHOU(chkSETTEI.Checked)

    End Sub

    Private Sub frm93ユーザーＩＤ取得_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Restores the form name saved in Load.
        SYS_FORM_NAME = SYS_FORM_NAME_SAVE

    End Sub

    Private Sub TODOUFUKEN_SET()

        ' Each entry is "NN name", so btnUPDATE_Click uses Mid(…,4) to drop the three-character
        ' code prefix.
        cmbUSERADDR.Items.Clear()
        cmbUSERADDR.Items.Add("")
        cmbUSERADDR.Items.Add("01 北海道")
        cmbUSERADDR.Items.Add("02 青森県")
        cmbUSERADDR.Items.Add("03 岩手県")
        cmbUSERADDR.Items.Add("04 宮城県")
        cmbUSERADDR.Items.Add("05 秋田県")
        cmbUSERADDR.Items.Add("06 山形県")
        cmbUSERADDR.Items.Add("07 福島県")
        cmbUSERADDR.Items.Add("08 茨城県")
        cmbUSERADDR.Items.Add("09 栃木県")
        cmbUSERADDR.Items.Add("10 群馬県")
        cmbUSERADDR.Items.Add("11 埼玉県")
        cmbUSERADDR.Items.Add("12 千葉県")
        cmbUSERADDR.Items.Add("13 東京都")
        cmbUSERADDR.Items.Add("14 神奈川県")
        cmbUSERADDR.Items.Add("15 新潟県")
        cmbUSERADDR.Items.Add("16 富山県")
        cmbUSERADDR.Items.Add("17 石川県")
        cmbUSERADDR.Items.Add("18 福井県")
        cmbUSERADDR.Items.Add("19 山梨県")
        cmbUSERADDR.Items.Add("20 長野県")
        cmbUSERADDR.Items.Add("21 岐阜県")
        cmbUSERADDR.Items.Add("22 静岡県")
        cmbUSERADDR.Items.Add("23 愛知県")
        cmbUSERADDR.Items.Add("24 三重県")
        cmbUSERADDR.Items.Add("25 滋賀県")
        cmbUSERADDR.Items.Add("26 京都府")
        cmbUSERADDR.Items.Add("27 大阪府")
        cmbUSERADDR.Items.Add("28 兵庫県")
        cmbUSERADDR.Items.Add("29 奈良県")
        cmbUSERADDR.Items.Add("30 和歌山県")
        cmbUSERADDR.Items.Add("31 鳥取県")
        cmbUSERADDR.Items.Add("32 島根県")
        cmbUSERADDR.Items.Add("33 岡山県")
        cmbUSERADDR.Items.Add("34 広島県")
        cmbUSERADDR.Items.Add("35 山口県")
        cmbUSERADDR.Items.Add("36 徳島県")
        cmbUSERADDR.Items.Add("37 香川県")
        cmbUSERADDR.Items.Add("38 愛媛県")
        cmbUSERADDR.Items.Add("39 高知県")
        cmbUSERADDR.Items.Add("40 福岡県")
        cmbUSERADDR.Items.Add("41 佐賀県")
        cmbUSERADDR.Items.Add("42 長崎県")
        cmbUSERADDR.Items.Add("43 熊本県")
        cmbUSERADDR.Items.Add("44 大分県")
        cmbUSERADDR.Items.Add("45 宮崎県")
        cmbUSERADDR.Items.Add("46 鹿児島県")
        cmbUSERADDR.Items.Add("47 沖縄県")
        ' Nothing is selected at first; USER_JYOHOU_SET later sets Text from the stored address.
        cmbUSERADDR.SelectedIndex = -1

    End Sub

    Private Sub RESECON_SET()

        cmbRESECON.Items.Clear()
        ' Fills the list from RESECON_TBL, using only its first RESECON_TBL_CNT entries.
        For Ix As Integer = 0 To RESECON_TBL_CNT - 1
            cmbRESECON.Items.Add(RESECON_TBL(Ix))
        Next
        cmbRESECON.SelectedIndex = -1

    End Sub

    Private Sub txtCHAIN_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCHAIN.KeyPress
        ' Enter looks up the chain and moves on to the store code only when the chain is found.
        ' Any other key that is not a digit or backspace is swallowed, so only digits can be
        ' typed.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            If txtCHAIN.Text = "" Then
                lblCHAINNAME.Text = ""
            Else
                If M_CHAIN_GET(txtCHAIN.Text) = True Then
                    lblCHAINNAME.Text = M_CHAIN.CHANAME
                    txtTENPO.Focus()
                Else
                    lblCHAINNAME.Text = ""
                End If
            End If
        ElseIf (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtTENPO_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTENPO.KeyPress

        ' Same Enter and digits-only handling as the chain field, and it also reports an empty or
        ' unknown store code.
        If e.KeyChar = Chr(13) Then
            lblTENNAME.Text = ""
            e.Handled = True
            If txtTENPO.Text = "" Then
                lblTENNAME.Text = ""
                lblERRMSG.Text = "店舗コードを入力してください。"
            Else
                If M_TENPO_GET(txtTENPO.Text) = True Then
                    lblTENNAME.Text = M_TENPO.tenname
                    txtPSWD.Focus()
                Else
                    lblTENNAME.Text = ""
                    lblERRMSG.Text = "店舗コードが店舗マスタに登録されていません。"
                End If
            End If
        ElseIf (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' In this and the next handlers, Enter moves focus in the order name, address, phone, mail,
    ''' contact, update button; it skips the fax and the two address-detail fields.
    ''' </summary>
    Private Sub txtUSERNAME_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtUSERNAME.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            cmbUSERADDR.Focus()
        End If
    End Sub

    Private Sub txtUSERADDR_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles cmbUSERADDR.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            txtTELNO.Focus()
        End If
    End Sub

    Private Sub txtTELNO_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTELNO.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            txtUSERMAIL.Focus()
        End If
    End Sub

    Private Sub txtEMAIL_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtUSERMAIL.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            txtTANTO.Focus()
        End If
    End Sub

    Private Sub txtTANTO_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTANTO.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            btnUPDATE.Focus()
        End If
    End Sub

    Private Sub btnUPDATE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUPDATE.Click

        lblERRMSG.Text = ""

        If txtUSERNAME.Text = "" Then
            lblERRMSG.Text = "ユーザー名称を入力してください"
            Exit Sub
        End If

        ' A negative index means nothing was chosen from the prefecture list.
        If cmbUSERADDR.SelectedIndex < 0 Then
            lblERRMSG.Text = "所在地を入力してください"
            Exit Sub
        End If

        If txtTELNO.Text = "" Then
            lblERRMSG.Text = "電話番号を入力してください"
            Exit Sub
        End If

        ' Chain settings are checked only when the checkbox is on. The chain must exist and its
        ' CHAPSWD must match, and both failures show the same message.
        If chkSETTEI.Checked = True Then

            If txtCHAIN.Text = "" Then
                lblERRMSG.Text = "チェーンコードを入力してください"
                txtCHAIN.Focus()
                Exit Sub
            End If

            If txtTENPO.Text = "" Then
                lblERRMSG.Text = "店舗コードを入力してください"
                txtTENPO.Focus()
                Exit Sub
            End If

            If txtPSWD.Text = "" Then
                lblERRMSG.Text = "パスワードを入力してください"
                txtPSWD.Focus()
                Exit Sub
            End If

            If M_CHAIN_GET(txtCHAIN.Text) = False Then
                lblERRMSG.Text = "チェーンＩＤ又はパスワードに誤りがあります。"
                txtCHAIN.Focus()
                Exit Sub
            End If

            If M_CHAIN.CHAPSWD <> txtPSWD.Text Then
                lblERRMSG.Text = "チェーンＩＤ又はパスワードに誤りがあります。"
                txtCHAIN.Focus()
                Exit Sub
            End If

            lblTENNAME.Text = ""
            If M_TENPO_GET(txtTENPO.Text) = True Then
                lblTENNAME.Text = M_TENPO.tenname
                txtPSWD.Focus()
            Else
                lblTENNAME.Text = ""
                lblERRMSG.Text = "店舗コードが店舗マスタに登録されていません。"
                Exit Sub
            End If

        End If

        ' Stamps the user record with the chosen adapter and today's date before the writes below.
        M_ONPOSUSR.MACADDR = MACADDR
        M_ONPOSUSR.USERNAME = txtUSERNAME.Text
        M_ONPOSUSR.UPDDATE = Now.ToString("yyyy/MM/dd")

        ' In add mode a terminal row with TERMNO 1 is inserted first; if that fails, nothing else
        ' is written.
        If UPDKBN = "ADD" Then
            M_ONPOSTRM.USERID = M_ONPOSUSR.USERID
            M_ONPOSTRM.MACADDR = MACADDR
            M_ONPOSTRM.TERMNO = 1
            M_ONPOSTRM.TEAMVIEWER = ""
            M_ONPOSTRM.PCSETTEI = ""
            If M_ONPOSTRM_INS = False Then
                lblERRMSG.Text = "端末情報の登録に失敗しました"
                Exit Sub
            End If
        End If

        ' The checkbox state is passed on to the user update call.
        If M_ONREGIUSR_UPD(chkSETTEI.Checked) = False Then
            lblERRMSG.Text = "ユーザー情報の変更に失敗しました"
            Exit Sub
        End If

        ' The address record is written only after the user update succeeds, so a failure there
        ' stops before this step.
        M_ONREGIUSR2.USERID = M_ONPOSUSR.USERID
        M_ONREGIUSR2.USERADDR = cmbUSERADDR.Text
        M_ONREGIUSR2.USERADR1 = txtUSERADR1.Text
        M_ONREGIUSR2.USERADR2 = txtUSERADR2.Text
        M_ONREGIUSR2.RESECON = cmbRESECON.Text
        M_ONREGIUSR2.USERMAIL = txtUSERMAIL.Text
        M_ONREGIUSR2.TELNO = txtTELNO.Text
        M_ONREGIUSR2.USERFAXNO = txtFAXNO.Text
        M_ONREGIUSR2.TANTO = txtTANTO.Text
        If M_ONREGIUSR2_UPD() = False Then
            lblERRMSG.Text = "ユーザー情報の変更に失敗しました"
            Exit Sub
        End If

        ' 配信データ１件目ユーザーIDのPARA1　店舗コード

        If M_ONPOSUSR.TENPO = "" Then
            ' Row 1 PARA1 carries the store code as five digits. It is "00000" when empty,
            ' otherwise zero-padded, e.g. "42" becomes "00042".
            M_SYSF_TB(1).PARA1 = "00000"
        Else
            M_SYSF_TB(1).PARA1 = CInt(M_ONPOSUSR.TENPO).ToString("D5")
        End If
        ' Storing the ID in PARA2 makes the next Load take the existing-user branch.
        M_SYSF_TB(1).PARA2 = M_ONPOSUSR.USERID
        M_SYSF_TB(1).PARA3 = Now.ToString("yyyy/MM/dd")
        M_SYSF_TB(1).PARA4 = M_ONPOSUSR.PASSWORD

        M_SYSF_TB(2).PARA1 = M_ONPOSUSR.USERNAME
        ' Drops the "NN " code prefix, e.g. "13 東京都" plus ADR1 gives the prefecture name followed
        ' by ADR1.
        M_SYSF_TB(2).PARA2 = Mid(M_ONREGIUSR2.USERADDR, 4) & M_ONREGIUSR2.USERADR1
        M_SYSF_TB(2).PARA3 = M_ONREGIUSR2.USERADR2
        M_SYSF_TB(2).PARA4 = "TEL " & M_ONREGIUSR2.TELNO

        M_SYSF_TB(3).PARA4 = "FAX " & M_ONREGIUSR2.USERFAXNO

        M_SYSF_TB(286).PARA1 = cmbRESECON.Text

        ' Row 290 repeats row 2's name, address and phone.
        M_SYSF_TB(290).PARA1 = M_SYSF_TB(2).PARA1
        M_SYSF_TB(290).PARA2 = M_SYSF_TB(2).PARA2
        M_SYSF_TB(290).PARA3 = M_SYSF_TB(2).PARA3
        M_SYSF_TB(290).PARA4 = M_SYSF_TB(2).PARA4

        M_SYSF_TB(291).PARA3 = M_ONREGIUSR2.YUBIN

        ' Copies rows 1, 2, 3, 286 and 290 into W_SYSF_TB in that order, leaving W_SYSF_CNT at 5
        ' for M_SYSF_UPD.
        Dim Wix As Integer = -1
        Wix = Wix + 1
        W_SYSF_TB(Wix) = M_SYSF_TB(1)
        Wix = Wix + 1
        W_SYSF_TB(Wix) = M_SYSF_TB(2)
        Wix = Wix + 1
        W_SYSF_TB(Wix) = M_SYSF_TB(3)
        Wix = Wix + 1
        W_SYSF_TB(Wix) = M_SYSF_TB(286)
        Wix = Wix + 1
        W_SYSF_TB(Wix) = M_SYSF_TB(290)

        W_SYSF_CNT = Wix + 1

        ' Writes the settings and then closes the form, which restores SYS_FORM_NAME through
        ' FormClosing.
        M_SYSF_UPD(0)

        Me.Close()

    End Sub

    Private Sub btnCANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCANCEL.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reopens the ID field for editing and shows the login button.
    ''' </summary>
    Private Sub lblMSG1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        lblUSERID.ReadOnly = False
        lblUSERID.BackColor = Color.White
        btnUSERID.Visible = True
    End Sub

    ''' <summary>
    ''' The caption shows the choice, and the chain fields are shown or hidden to match.
    ''' </summary>
    Private Sub chkSETTEI_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkSETTEI.CheckedChanged

        If chkSETTEI.Checked = True Then
            chkSETTEI.Text = "設定する"
        Else
            chkSETTEI.Text = "設定しない"
        End If
        CHAIN_JYOHOU(chkSETTEI.Checked)

    End Sub

    ''' <summary>
    ''' Shows or hides the chain, store and password inputs and their label together.
    ''' </summary>
    Private Sub CHAIN_JYOHOU(ByVal HYOUJI As Boolean)

        txtCHAIN.Visible = HYOUJI
        txtTENPO.Visible = HYOUJI
        txtPSWD.Visible = HYOUJI
        Label20.Visible = HYOUJI

    End Sub

    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        ' Opens help under key "H10_20", using the current title.
        HELP_GAMEN(lblTITLE.Text, "H10_20")
    End Sub

    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCLOSE.Click
        Me.Close()
    End Sub

    Private Sub pnlNAIYO_Paint(sender As Object, e As PaintEventArgs) Handles pnlNAIYO.Paint

    End Sub

    Private Sub btnUSERID_TORIKESHI_Click(sender As Object, e As EventArgs) Handles btnUSERID_TORIKESHI.Click
        ' On a successful delete it shows a message and ends the whole application with End; on
        ' failure the form stays open.
        If M_PCINFO_DEL() = True Then
            MsgBox("MACアドレスの登録を削除しました。")
            End
        End If
    End Sub
End Class
