' Fills the basic-settings maintenance form when it loads. Most of the work copies rows of the
' shared settings table M_SYSF_TB, each holding text fields PARA1 to PARA4, into text boxes, check
' boxes, radio buttons and combo lists. Several values are also read from the registry, the file
' system and the master database through MSTDB. Steps must run in order: the registry check
' rewrites M_SYSF_TB(75) and (78) before the device section reads them, panels are moved before
' their visibility is chosen, and a few table entries are normalized in memory before they become
' list indexes. The whole body sits in one Try, so any exception skips the rest of the setup and
' is reported through ERROR_MESSAGE.
Imports System.ComponentModel
Imports System.IO.Ports
Imports Microsoft.Win32

Partial Public Class frm70MNT_KIHON
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the form's Load event. It only reads settings into controls and normalizes a few
    ''' in-memory entries; nothing is written back to storage here. Control state set here is what
    ''' the rest of the form starts from.
    ''' </summary>
    Private Sub frm70MNT_KIHON_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' A single outer Try covers every step below. If a conversion such as CInt, CDate or a
        ' SelectedIndex assignment throws, the controls after that point keep their designer
        ' defaults.
        Try

            ' Logs the start of the screen. The lines below then save the previous screen name in
            ' SYS_FORM_NAME_SAV2 and record this form's name in SYS_FORM_NAME, so the previous
            ' name is kept before it is overwritten.
            Call TraceOut("【" & Me.Name & "】開始", 0)

            '「前の画面名」現在の退避
            SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
            '「画面名」
            SYS_FORM_NAME = Me.Name

            '常に手前で表示
            If M_SYSF_TB(15).PARA1 = "1" Then
                ' Only the exact value "1" in M_SYSF_TB(15).PARA1 keeps the form above other
                ' windows; any other value leaves TopMost at its designer setting.
                Me.TopMost = True
            End If

            ' SYS_BAI_RITSU is the display scale factor. At exactly 1 nothing is resized.
            ' Otherwise the three button and label images are enlarged or shrunk with bicubic
            ' interpolation, and the form is resized relative to frm00MAIN.
            If SYS_BAI_RITSU <> 1 Then
                btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic) ' 拡大率 (1～) 
                btnUPDATE.Image = Magnify(btnUPDATE.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic) '
                lblTEKIKAKU.Image = Magnify(lblTEKIKAKU.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic) '
                resizeForm(frm00MAIN, Me, Me.Height, Me.Width)

                ' At a scale of 0.75 or smaller, the form is pinned to the left edge and given the
                ' main window's width instead of its scaled width. For example, 0.75 qualifies but
                ' 0.8 does not.
                If SYS_BAI_RITSU <= 0.75 Then
                    Me.Left = 0
                    Me.Width = frm00MAIN.Width

                End If
            End If

            ' pnlKEISEN is placed exactly over pnlCYOZAI_PRINTER. The printer-management section
            ' further down shows only one of the two, depending on whether the form printer is a
            ' receipt printer.
            pnlKEISEN.Location = pnlCYOZAI_PRINTER.Location
            pnlKEISEN.Visible = False

            Dim vi As FileVersionInfo
            Dim pOposKey As RegistryKey

            ' The peripheral-device mode "3" depends on a driver entry under the 32-bit registry
            ' view. If the key is absent, the mode is downgraded in memory to "0", so the CAT
            ' section below falls through to its "off" branch. If the key is present, its Port
            ' value replaces M_SYSF_TB(78).PARA1, which that section shows in txtCOMPORT.
            If M_SYSF_TB(75).PARA1 = "3" Then
                '周辺機器（スーパーキーボード対応）
                pOposKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\WOW6432Node\OLEforRetail\ServiceOPOS\CAT\STERA_OCX", False)
                If pOposKey Is Nothing Then
                    M_SYSF_TB(75).PARA1 = "0"
                Else
                    M_SYSF_TB(78).PARA1 = CStr(pOposKey.GetValue("Port"))
                    ' The key is opened read-only (False) and closed as soon as the Port value is
                    ' read.
                    pOposKey.Close()
                End If
            End If

            ' Starts each visit to this screen with the master-update flag cleared.
            SYS_MSTUPD_FLG = False '

            ' Chain code 108 locks the second and third sales-department fields against editing;
            ' every other chain can edit them.
            If M_CHAIN.CHACODE = 108 Then
                txtNSIPS_URIBMN2.ReadOnly = True
                txtNSIPS_URIBMN3.ReadOnly = True
            Else
                txtNSIPS_URIBMN2.ReadOnly = False
                txtNSIPS_URIBMN3.ReadOnly = False
            End If

            ' Clears the status-bar error message before anything else can report one.
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True) 'ｽﾃｰﾀｽﾊﾞｰ

            '配列初期設定
            Call HAIRETSU_SETTEI()

            '初期表示
            If M_ONPOSUSR.CHAIN = "0" Then
                ' The server-password panel appears only when M_ONPOSUSR.CHAIN is not "0". In that
                ' case it shows the stored password text.
                pnlSVRPSWD.Visible = False
            Else
                pnlSVRPSWD.Visible = True
                lblSVRPSWD.Text = M_ONPOSUSR.PASSWORD
            End If
            TabControl1.TabPages(1).Visible = False

            '------------------------------------------------------------------------------
            '   お取引画面指定プリンタ
            '------------------------------------------------------------------------------
            cmbPRINTER1.Items.Clear()
            ' All four printer combos are emptied before they are refilled, so reopening the form
            ' does not duplicate entries.
            cmbPRINTER2.Items.Clear()
            cmbPRINTER3.Items.Clear()    'V1.17 画面：帳票プリンター集中印字
            cmbPRINTER4.Items.Clear()    'V1.17 画面：帳票プリンター録音

            Dim prn As String
            ' Each installed Windows printer is offered in all four combos in the same order. The
            ' stored printer names are assigned to each combo's Text further down.
            For Each prn In Printing.PrinterSettings.InstalledPrinters
                cmbPRINTER1.Items.Add(prn)
                cmbPRINTER2.Items.Add(prn)
                cmbPRINTER3.Items.Add(prn)
                cmbPRINTER4.Items.Add(prn)
            Next

            ' Only the literal "TEST" in M_SYSF_TB(9).PARA1 turns test mode on. The label colour
            ' tells the user which mode is active.
            If M_SYSF_TB(9).PARA1 = "TEST" Then
                lblTEST.ForeColor = Color.Black
                TEST_MODE(True)
            Else
                lblTEST.ForeColor = Color.LightSteelBlue
                TEST_MODE(False)
            End If

            '店舗情報
            lblTENBAN.Text = CStr(10000 + CInt(M_SYSF_TB(1).PARA2)) '店番
            txtTENMEI.Text = M_SYSF_TB(2).PARA1 '店舗名
            txtADDR1.Text = M_SYSF_TB(2).PARA2 '住所１
            txtADDR2.Text = M_SYSF_TB(2).PARA3 '住所２
            txtTELNO.Text = M_SYSF_TB(2).PARA4 'TEL
            txtFAXNO.Text = M_SYSF_TB(3).PARA4 'FAX
            txtZEIHASU.Text = M_SYSF_TB(22).PARA1 '消費税（端数内訳）
            txtJNAME.Text = M_SYSF_TB(26).PARA1 '消費税（自動計算）
            txtTOUROKU.Text = M_SYSF_TB(26).PARA2 '登録番号
            txtTIME1.Text = M_SYSF_TB(34).PARA1 '確認画面表示秒数(初期表示)
            txtTIME2.Text = M_SYSF_TB(35).PARA1 '確認画面表示秒数(強制終了)

            txtURIKAN.Text = M_SYSF_TB(11).PARA2 '売り漢字
            TextBox1.Text = M_SYSF_TB(11).PARA3 '戻り漢字
            TextBox2.Text = M_SYSF_TB(11).PARA4 '再発行漢字
            ' Only the first two characters of M_SYSF_TB(33).PARA1 are used, as a whole number.
            ' For example, "0530" gives "05", which becomes 5 and is shown as "5".
            txtKIRIKAE.Text = CInt(Mid(M_SYSF_TB(33).PARA1, 1, 2)) '仮締時刻

            ' The resolution list is rebuilt on each load. The stored width and height (PARA3 and
            ' PARA4) are joined with "×" and assigned as the combo text.
            cmbKAIZOUDO.Items.Clear()
            cmbKAIZOUDO.Items.Add("0800×450")
            cmbKAIZOUDO.Items.Add("1024×576")
            cmbKAIZOUDO.Items.Add("1280×720")
            cmbKAIZOUDO.Items.Add("1366×768")
            cmbKAIZOUDO.Items.Add("1600×900")
            cmbKAIZOUDO.Items.Add("1680×944")
            cmbKAIZOUDO.Items.Add("1920×1080")
            ' A stored width of 1280 always has its height forced to 720 in memory, so the joined
            ' text matches the "1280×720" entry. Other widths keep their stored height; for
            ' example, "1920" with "1080" yields "1920×1080".
            If M_SYSF_TB(7).PARA3 = "1280" Then
                M_SYSF_TB(7).PARA4 = "720"
            End If
            cmbKAIZOUDO.Text = M_SYSF_TB(7).PARA3 & "×" & M_SYSF_TB(7).PARA4

            cmbSUB_KAIZOUDO.Items.Clear()
            cmbSUB_KAIZOUDO.Items.Add("800×600")
            cmbSUB_KAIZOUDO.Items.Add("1280×800")
            '=====20190322
            cmbSUB_KAKUDAI.Items.Clear()
            ' Sub-display magnification choices. The stored value, or "100%-100%" when empty, is
            ' applied further down.
            cmbSUB_KAKUDAI.Items.Add("100%-100%")
            cmbSUB_KAKUDAI.Items.Add("125%-100%")
            cmbSUB_KAKUDAI.Items.Add("150%-100%")

            '売上連動
            If M_SYSF_TB(3).PARA2 = "1" Then
                ' Sales linkage: "1" selects the second option; anything else, including empty,
                ' selects the first.
                radSEISAN2.Checked = True
            Else
                radSEISAN1.Checked = True
            End If

            '用途ボタン
            If Mid(M_SYSF_TB(5).PARA3, 1, 1) = "1" Then chkYOU1.Checked = True Else chkYOU1.Checked = False
            ' M_SYSF_TB(5).PARA3 is a positional flag string: character n drives chkYOUn for n
            ' from 1 to 8. Mid returns an empty string past the end of a short value, so missing
            ' positions leave their box unchecked.
            If Mid(M_SYSF_TB(5).PARA3, 2, 1) = "1" Then chkYOU2.Checked = True Else chkYOU2.Checked = False
            If Mid(M_SYSF_TB(5).PARA3, 3, 1) = "1" Then chkYOU3.Checked = True Else chkYOU3.Checked = False
            If Mid(M_SYSF_TB(5).PARA3, 4, 1) = "1" Then chkYOU4.Checked = True Else chkYOU4.Checked = False
            If Mid(M_SYSF_TB(5).PARA3, 5, 1) = "1" Then chkYOU5.Checked = True Else chkYOU5.Checked = False
            If Mid(M_SYSF_TB(5).PARA3, 6, 1) = "1" Then chkYOU6.Checked = True Else chkYOU6.Checked = False
            If Mid(M_SYSF_TB(5).PARA3, 7, 1) = "1" Then chkYOU7.Checked = True Else chkYOU7.Checked = False
            If Mid(M_SYSF_TB(5).PARA3, 8, 1) = "1" Then chkYOU8.Checked = True Else chkYOU8.Checked = False

            txtSOUSA.Text = M_SYSF_TB(18).PARA1

            ' An empty return-time setting is shown as 20 seconds; any other value is shown as
            ' stored, without validation.
            If M_SYSF_TB(19).PARA1 = "" Then
                'デフォルト値(20秒)
                txtMODORI.Text = 20
            Else
                txtMODORI.Text = M_SYSF_TB(19).PARA1 '戻り時間
            End If

            cmbPRINTER1.Text = M_SYSF_TB(70).PARA1 'お取引画面指定プリンタ
            ' Printer selection mode: "1" picks radPRINT2, "2" picks radPRINT3, and any other
            ' value falls back to radPRINT1.
            Select Case M_SYSF_TB(70).PARA2 'お取引画面指定プリンタ
                Case "1"
                    radPRINT2.Checked = True
                Case "2"
                    radPRINT3.Checked = True
                Case Else
                    radPRINT1.Checked = True
            End Select

            Dim strHABA As String

            ' Which paper-width radio group applies depends on the receipt mode in
            ' M_SYSF_TB(74).PARA1. Mode "1" accepts 58 or 80. Any other mode accepts 48, 58 or 80.
            ' A width outside the allowed set leaves every radio in that group unchecked.
            If M_SYSF_TB(74).PARA1 = "1" Then       'レシートＴ集中印字
                strHABA = M_SYSF_TB(70).PARA3
                Select Case strHABA
                    Case "58"
                        radSII58.Checked = True
                    Case "80"
                        radSII80.Checked = True
                    Case Else
                End Select

            Else                                    'レシートＴ本人印影
                strHABA = M_SYSF_TB(70).PARA3
                Select Case strHABA
                    Case "48"
                        radHABA48.Checked = True
                    Case "58"
                        radHABA58.Checked = True
                    Case "80"
                        radHABA80.Checked = True
                    Case Else
                End Select

            End If

            cmbPRINTER2.Text = M_SYSF_TB(71).PARA1 '伝票プリンタ
            cmbPRINTER4.Text = M_SYSF_TB(71).PARA3 'V1.17 録音プリンタ
            ' Preview and one-line A4 printing are on only for "1".
            If M_SYSF_TB(71).PARA2 = "1" Then chkPREVIEW2.Checked = True Else chkPREVIEW2.Checked = False 'Ｗプレビュー表示
            If M_SYSF_TB(71).PARA4 = "1" Then chkPRT1A4.Checked = True Else chkPRT1A4.Checked = False '１行Ａ4印字

            'レシートロゴ印字
            If M_SYSF_TB(72).PARA2 = "1" Then chkLOGO.Checked = True Else chkLOGO.Checked = False
            'レシートロゴ印字位置
            If M_SYSF_TB(72).PARA4 = "1" Then chkLOGOICHI.Checked = True Else chkLOGOICHI.Checked = False
            'レシートロゴ印字位置
            txtLOGO.Text = M_SYSF_TB(72).PARA1 '売上連動４レシートロゴ印字項目１
            ' For this and the following on/off check boxes, the caption is set together with the
            ' state, to "する" or "しない", so the text always matches the box.
            If M_SYSF_TB(72).PARA3 = "1" Then
                chkBOLD.Checked = True
                chkBOLD.Text = "する"
            Else
                chkBOLD.Checked = False
                chkBOLD.Text = "しない"
            End If

            'レシート店舗情報印字
            If M_SYSF_TB(74).PARA2 = "0" Then
                chkTENPRT.Checked = False
                chkTENPRT.Text = "しない"
            Else
                chkTENPRT.Checked = True
                chkTENPRT.Text = "する"
            End If

            'センター入金額印字
            If M_SYSF_TB(74).PARA4 = "1" Then
                radCENTER_ON.Checked = True
            Else
                radCENTER_OFF.Checked = True
            End If

            txtNYUKINDEN.Text = M_SYSF_TB(73).PARA1

            ' Here the meaning is inverted: "1" unchecks chkSHOPRT, and every other value checks
            ' it.
            If M_SYSF_TB(73).PARA2 = "1" Then
                chkSHOPRT.Checked = False
                chkSHOPRT.Text = "しない"
            Else
                chkSHOPRT.Checked = True
                chkSHOPRT.Text = "する"
            End If
            ' The QR-brand panel starts hidden. Only the device mode "2" branch below makes it
            ' visible.
            pnlQRBRAND.Visible = False

            ' Credit-receipt printing is off only for "0". The companion text box is normalized to
            ' "1" for "1" and "0" for anything else.
            If M_SYSF_TB(73).PARA3 = "0" Then
                chkCRERES.Checked = False
                chkCRERES.Text = "しない"
            Else
                chkCRERES.Checked = True
                chkCRERES.Text = "する"
            End If
            If M_SYSF_TB(73).PARA4 = "1" Then
                txtCRERES.Text = "1"
            Else
                txtCRERES.Text = "0"
            End If

            ' pnlFENRADOR_ON is moved to the same spot as pnlDRANONOR_ON, so the two panels share one
            ' area of the screen.
            pnlFENRADOR_ON.Top = pnlDRANONOR_ON.Top
            ' With this second line, both panels sit at the same position, so at most one of them
            ' is used for the selected device mode.
            pnlFENRADOR_ON.Left = pnlDRANONOR_ON.Left

            ' Device mode from M_SYSF_TB(75).PARA1: "1", "2" and "3" each get their own branch,
            ' and anything else, including the "0" set by the registry check, turns the device
            ' off. In mode "1" the authentication code is shown greyed out and read-only.
            If M_SYSF_TB(75).PARA1 = "1" Then       'POSCAT操作
                '現状通り
                radCAT_ON1.Checked = True
                pnlDRANONOR_ON.Visible = True

                txtDRANONOR_NINSYO.Text = M_SYSF_TB(75).PARA2
                txtDRANONOR_NINSYO.ReadOnly = True   'リードオンリー
                txtDRANONOR_NINSYO.BackColor = Color.LightGray
                lblDRANONOR_NINSYO.BackColor = Color.LightGray

            ElseIf M_SYSF_TB(75).PARA1 = "2" Then       'VESCA操作

                radCAT_ON2.Checked = True
                pnlDRANONOR_ON.Visible = False

                ' In mode "2", connection mode 1 means network. The address comes from
                ' M_SYSF_TB(78).PARA3 and is limited to 15 characters, the length of the longest
                ' dotted IPv4 address. Any other connection mode uses a serial port from PARA1
                ' with at most 5 characters, for example "COM12".
                txtFENRADOR_MODE.Text = FENRADOR_CONECT_MODE
                If FENRADOR_CONECT_MODE = 1 Then
                    lblCOMPORT.Text = "ＩＰアドレス"
                    lblFENRADOR_MODE.Text = "TCP/IP（ LAN/WLAN ）"
                    txtCOMPORT.MaxLength = 15
                    txtCOMPORT.Text = M_SYSF_TB(78).PARA3

                    pnlTSUSIN.Visible = False
                    btnREGIADD.Visible = False

                Else
                    lblCOMPORT.Text = "COMポート"
                    lblFENRADOR_MODE.Text = "シリアル（ RS232c/USB ）"
                    txtCOMPORT.MaxLength = 5
                    txtCOMPORT.Text = M_SYSF_TB(78).PARA1
                    pnlTSUSIN.Visible = True
                    ' The baud rate is taken from M_SYSF_TB(78).PARA4: "4800" selects 4800, and
                    ' every other value, including empty, selects 9600.
                    If M_SYSF_TB(78).PARA4 = "4800" Then
                        radTSUSIN4800.Checked = True
                    ElseIf M_SYSF_TB(78).PARA4 = "9600" Then
                        radTSUSIN9600.Checked = True
                    Else
                        radTSUSIN9600.Checked = True
                    End If
                End If

                '豪華ロゴ関連
                txtQRBRAND.Text = M_SYSF_TB(80).PARA1
                ' Mode "2" is the only place where the QR-brand panel becomes visible. The
                ' register-add button stays hidden in this mode.
                pnlQRBRAND.Visible = True
                btnREGIADD.Visible = False
                txtHEIYOU.Text = M_SYSF_TB(80).PARA2

            ElseIf M_SYSF_TB(75).PARA1 = "3" Then       '周辺機器(スーパーキーボード対応)
                ' Mode "3" is always serial. The port normally comes from the registry value
                ' copied in near the top of the method. This mode also narrows the port box and is
                ' the only one that shows the register-add button.
                radCAT_ON3.Checked = True
                pnlDRANONOR_ON.Visible = False
                lblCOMPORT.Text = "COMポート"
                lblFENRADOR_MODE.Text = "シリアル（ RS232c/USB ）"
                txtCOMPORT.Width = 75
                txtCOMPORT.MaxLength = 5
                txtCOMPORT.Text = M_SYSF_TB(78).PARA1
                pnlTSUSIN.Visible = True
                ' Same baud-rate rule as in mode "2": 4800 only when stored as "4800", otherwise
                ' 9600.
                If M_SYSF_TB(78).PARA4 = "4800" Then
                    radTSUSIN4800.Checked = True
                ElseIf M_SYSF_TB(78).PARA4 = "9600" Then
                    radTSUSIN9600.Checked = True
                Else
                    radTSUSIN9600.Checked = True
                End If
                btnREGIADD.Visible = True
                '豪華ロゴ関連
                txtHEIYOU.Text = M_SYSF_TB(80).PARA2

            Else
                radCAT_OFF.Checked = True
                pnlDRANONOR_ON.Visible = False
            End If

            ' The payment-service panel appears for mode "1" or "2", both showing the stored
            ' license text. Any other value selects the off radio and hides the panel.
            If M_SYSF_TB(77).PARA1 = "1" Or M_SYSF_TB(77).PARA1 = "2" Then
                If M_SYSF_TB(77).PARA1 = "1" Then
                    radSTARPAY_ON1.Checked = True
                    txtSTARPAY_LISENCE.Text = M_SYSF_TB(77).PARA3
                Else
                    radSTARPAY_ON2.Checked = True
                    txtSTARPAY_LISENCE.Text = M_SYSF_TB(77).PARA3
                End If
                pnlSTARPAY_ON.Visible = True

                ' An empty license stays editable, with a white background and no change button. A
                ' stored license is locked, greyed out, and can only be replaced through
                ' btnSTARPAY_HENKOU.
                If txtSTARPAY_LISENCE.Text = "" Then
                    txtSTARPAY_LISENCE.ReadOnly = False
                    txtSTARPAY_LISENCE.BackColor = Color.White
                    lblSTARPAY_LISENCE.BackColor = Color.White
                    btnSTARPAY_HENKOU.Visible = False
                Else
                    txtSTARPAY_LISENCE.ReadOnly = True   'リードオンリー
                    txtSTARPAY_LISENCE.BackColor = Color.LightGray
                    lblSTARPAY_LISENCE.BackColor = Color.LightGray
                    btnSTARPAY_HENKOU.Visible = True
                End If

            Else
                radSTARPAY_OFF.Checked = True
                pnlSTARPAY_ON.Visible = False
            End If

            '印字機能関連
            If Mid(M_SYSF_TB(76).PARA1, 1, 1) = "1" Then CheckBox1.Checked = True Else CheckBox1.Checked = False
            ' Print-function flags work like the usage buttons above: character n of
            ' M_SYSF_TB(76).PARA1 drives CheckBoxn for n from 1 to 14. A short string leaves the
            ' remaining boxes unchecked.
            If Mid(M_SYSF_TB(76).PARA1, 2, 1) = "1" Then CheckBox2.Checked = True Else CheckBox2.Checked = False
            If Mid(M_SYSF_TB(76).PARA1, 3, 1) = "1" Then CheckBox3.Checked = True Else CheckBox3.Checked = False
            If Mid(M_SYSF_TB(76).PARA1, 4, 1) = "1" Then CheckBox4.Checked = True Else CheckBox4.Checked = False
            If Mid(M_SYSF_TB(76).PARA1, 5, 1) = "1" Then CheckBox5.Checked = True Else CheckBox5.Checked = False
            If Mid(M_SYSF_TB(76).PARA1, 6, 1) = "1" Then CheckBox6.Checked = True Else CheckBox6.Checked = False
            If Mid(M_SYSF_TB(76).PARA1, 7, 1) = "1" Then CheckBox7.Checked = True Else CheckBox7.Checked = False
            If Mid(M_SYSF_TB(76).PARA1, 8, 1) = "1" Then CheckBox8.Checked = True Else CheckBox8.Checked = False
            If Mid(M_SYSF_TB(76).PARA1, 9, 1) = "1" Then CheckBox9.Checked = True Else CheckBox9.Checked = False
            If Mid(M_SYSF_TB(76).PARA1, 10, 1) = "1" Then CheckBox10.Checked = True Else CheckBox10.Checked = False
            If Mid(M_SYSF_TB(76).PARA1, 11, 1) = "1" Then CheckBox11.Checked = True Else CheckBox11.Checked = False
            If Mid(M_SYSF_TB(76).PARA1, 12, 1) = "1" Then CheckBox12.Checked = True Else CheckBox12.Checked = False
            If Mid(M_SYSF_TB(76).PARA1, 13, 1) = "1" Then CheckBox13.Checked = True Else CheckBox13.Checked = False
            If Mid(M_SYSF_TB(76).PARA1, 14, 1) = "1" Then CheckBox14.Checked = True Else CheckBox14.Checked = False

            txtQR_FILE.Text = M_SYSF_TB(79).PARA1
            txtQR_MSG1.Text = M_SYSF_TB(79).PARA2
            txtQR_MSG2.Text = M_SYSF_TB(79).PARA3
            txtQR_MSG3.Text = M_SYSF_TB(79).PARA4
            txtQR_YOKO.Text = M_SYSF_TB(80).PARA3
            txtQR_TATE.Text = M_SYSF_TB(80).PARA4

            '消費税明細
            If M_SYSF_TB(87).PARA1 = "1" Then
                ' The bag-price detail panel is shown only when its setting is "1".
                radFUKURO_ON.Checked = True
                pnlFUKURO.Visible = True
            Else
                radFUKURO_OFF.Checked = True
                pnlFUKURO.Visible = False
            End If
            txtFUKURO_BUMON.Text = M_SYSF_TB(87).PARA2
            lblFUKURO_BUMON.Text = ""
            ' The department name is looked up only when the stored code is numeric. When
            ' M_BUMN_GET finds the code, its name comes from M_BUMN.D0030; otherwise the label
            ' stays empty, as cleared just above.
            If IsNumeric(M_SYSF_TB(87).PARA2) Then
                If M_BUMN_GET(CInt(M_SYSF_TB(87).PARA2)) Then
                    lblFUKURO_BUMON.Text = M_BUMN.D0030
                End If
            End If
            If M_SYSF_TB(87).PARA3 = "1" Then
                radFUKURES_ON.Checked = True
            Else
                radFUKURES_OFF.Checked = True
            End If
            txtFUKURO_NAME1.Text = M_SYSF_TB(88).PARA1
            txtFUKURO_NAME2.Text = M_SYSF_TB(88).PARA2
            txtFUKURO_NAME3.Text = M_SYSF_TB(88).PARA3
            txtFUKURO_NAME4.Text = M_SYSF_TB(88).PARA4
            txtFUKURO_TANKA1.Text = M_SYSF_TB(89).PARA1
            txtFUKURO_TANKA2.Text = M_SYSF_TB(89).PARA2
            txtFUKURO_TANKA3.Text = M_SYSF_TB(89).PARA3
            txtFUKURO_TANKA4.Text = M_SYSF_TB(89).PARA4

            txtCMTOP1.Text = M_SYSF_TB(123).PARA1
            txtCMTOP2.Text = M_SYSF_TB(123).PARA2
            txtCMTOP3.Text = M_SYSF_TB(123).PARA3
            txtCMTOP4.Text = M_SYSF_TB(123).PARA4
            txtCMBTM1.Text = M_SYSF_TB(124).PARA1
            txtCMBTM2.Text = M_SYSF_TB(124).PARA2
            txtCMBTM3.Text = M_SYSF_TB(124).PARA3
            txtCMBTM4.Text = M_SYSF_TB(124).PARA4

            txtKIKI1.Text = M_SYSF_TB(61).PARA1

            txtKIKI3.Text = M_SYSF_TB(63).PARA1

            txtKIKI4.Text = M_SYSF_TB(17).PARA1


            ' Only "0" unchecks this device option; any other value checks it.
            If M_SYSF_TB(17).PARA2 = "0" Then
                chkKIKI4_1.Checked = False
            Else
                chkKIKI4_1.Checked = True
            End If
            ' txtKIKI5 is normalized to "0" or "1", with "1" used for every value other than "0".
            If M_SYSF_TB(17).PARA3 = "0" Then
                txtKIKI5.Text = "0"
            Else
                txtKIKI5.Text = "1"
            End If

            cmbMANKEN.Items.Clear()
            cmbMANKEN.Items.Add("【万券】")
            cmbMANKEN.Items.Add("【万券】【千円】")
            cmbMANKEN.Items.Add("【００】")
            cmbMANKEN.Items.Add("【００】【万券】")
            ' The stored index is reset to "0" in memory when it is not numeric. It is then used
            ' as the list index, so it must be 0 to 3. For example, "2" selects the third entry,
            ' and "7" throws, which ends the load.
            If IsNumeric(M_SYSF_TB(17).PARA4) = False Then
                M_SYSF_TB(17).PARA4 = "0"
            End If
            cmbMANKEN.SelectedIndex = M_SYSF_TB(17).PARA4

            ' Only the first character of M_SYSF_TB(65).PARA2 is checked. "0" and "1" select the
            ' matching entry, and any other value leaves nothing selected.
            Select Case Mid(M_SYSF_TB(65).PARA2, 1, 1)
                Case "0"
                    cmbSUB_KAIZOUDO.SelectedIndex = 0
                Case "1"
                    cmbSUB_KAIZOUDO.SelectedIndex = 1
            End Select

            '倍率コンボボックス
            Select Case M_SYSF_TB(64).PARA1
                ' An empty magnification falls back to "100%-100%"; other text is shown as stored,
                ' even if it is not one of the three listed entries.
                Case ""
                    cmbSUB_KAKUDAI.Text = "100%-100%"
                Case Else
                    cmbSUB_KAKUDAI.Text = M_SYSF_TB(64).PARA1
            End Select
            txtSUB_HARAIGO1.Text = M_SYSF_TB(64).PARA2
            ' The second after-payment value is shown only when the first one is non-empty.
            Select Case M_SYSF_TB(64).PARA2
                Case ""
                    txtSUB_HARAIGO2.Text = ""
                Case Else
                    txtSUB_HARAIGO2.Text = M_SYSF_TB(64).PARA3
            End Select

            txtNEWSURL.Text = M_SYSF_TB(65).PARA3
            txtBAITAI.Text = M_SYSF_TB(63).PARA2
            ' An empty image folder is replaced in memory by SVR_IMG_PATH before it is displayed.
            If M_SYSF_TB(63).PARA3 = "" Then
                M_SYSF_TB(63).PARA3 = SVR_IMG_PATH
            End If
            txtIMGFLD.Text = M_SYSF_TB(63).PARA3
            txtKANKAKU.Text = M_SYSF_TB(63).PARA4
            ' Sub-display test mode and amount display are each on only for "1".
            If M_SYSF_TB(65).PARA1 = "1" Then
                chkSUBTEST.Checked = True
            Else
                chkSUBTEST.Checked = False
            End If
            txtNEWSURL.Text = M_SYSF_TB(65).PARA3
            If M_SYSF_TB(65).PARA4 = "1" Then
                chkKINGAKU.Checked = True
            Else
                chkKINGAKU.Checked = False
            End If

            '請求書レイアウト
            txtSEI_NAME1.Text = M_SYSF_TB(290).PARA1
            ' The invoice layout spreads its fields across table rows 287 to 292. Each text box
            ' reads the exact row and field given on its line, and names, addresses and bank
            ' details do not share a single row.
            txtSEI_NAME2.Text = M_SYSF_TB(289).PARA2
            txtSEI_ADR1.Text = M_SYSF_TB(290).PARA2
            txtSEI_ADR2.Text = M_SYSF_TB(290).PARA3
            txtSEI_TELN.Text = M_SYSF_TB(290).PARA4

            txtSEI_BANK.Text = M_SYSF_TB(291).PARA1
            txtSEI_KOZA.Text = M_SYSF_TB(291).PARA2
            txtSEI_MEIGI.Text = M_SYSF_TB(291).PARA4
            txtSEI_YUBN.Text = M_SYSF_TB(291).PARA3
            txtSEI_DAIH.Text = M_SYSF_TB(292).PARA3

            txtSEI2_NAME1.Text = M_SYSF_TB(287).PARA1
            txtSEI2_NAME2.Text = M_SYSF_TB(289).PARA3
            txtSEI2_ADR1.Text = M_SYSF_TB(287).PARA2
            txtSEI2_ADR2.Text = M_SYSF_TB(287).PARA3
            txtSEI2_TELN.Text = M_SYSF_TB(287).PARA4

            txtSEI2_BANK.Text = M_SYSF_TB(288).PARA1
            txtSEI2_KOZA.Text = M_SYSF_TB(288).PARA2
            txtSEI2_MEIGI.Text = M_SYSF_TB(288).PARA4
            txtSEI2_YUBN.Text = M_SYSF_TB(288).PARA3
            txtSEI2_DAIH.Text = M_SYSF_TB(292).PARA4

            '請求書表示
            txtSEI_FAXN.Text = M_SYSF_TB(245).PARA1
            txtSEI2_FAXN.Text = M_SYSF_TB(246).PARA1

            txtMADO1.Text = M_SYSF_TB(242).PARA1
            txtMADO2.Text = M_SYSF_TB(242).PARA2
            txtMADO3.Text = M_SYSF_TB(242).PARA3
            txtMADO4.Text = M_SYSF_TB(242).PARA4

            ' Deposit option: "1" selects radNYUKIN2, and anything else selects radNYUKIN1.
            If M_SYSF_TB(239).PARA1 = "1" Then radNYUKIN2.Checked = True Else radNYUKIN1.Checked = True

            ' The account-transfer panel is shown only when M_SYSF_TB(232).PARA4 is "1".
            If M_SYSF_TB(232).PARA4 = "1" Then
                radKOUFURI2.Checked = True
                pnlKOUFURI.Visible = True
            Else
                radKOUFURI1.Checked = True
                pnlKOUFURI.Visible = False
            End If
            txtFURIKAE1.Text = M_SYSF_TB(231).PARA1
            txtFURIKAE2.Text = M_SYSF_TB(231).PARA2
            txtFURIKAE3.Text = M_SYSF_TB(231).PARA3
            txtFURIKAE5.Text = M_SYSF_TB(231).PARA4

            ' Bank and branch names are resolved in two steps. The bank code in PARA3 must be
            ' numeric and found by M_BANK_GET before the branch code in PARA4 is looked up by
            ' M_BSTN_GET, which is keyed on both codes. If any check or lookup fails, its label is
            ' left empty. For example, "0001" converts to 1 for the lookup.
            If IsNumeric(M_SYSF_TB(231).PARA3) = False Then
                lblFURIKAE4.Text = ""
                lblFURIKAE6.Text = ""
            Else
                M_BANK.D0010 = CInt(M_SYSF_TB(231).PARA3)
                If M_BANK_GET() Then
                    lblFURIKAE4.Text = M_BANK.D0030
                    If IsNumeric(M_SYSF_TB(231).PARA4) = False Then
                        lblFURIKAE6.Text = ""
                    Else
                        M_BSTN.D0010 = CInt(M_SYSF_TB(231).PARA3)
                        M_BSTN.D0020 = CInt(M_SYSF_TB(231).PARA4)
                        If M_BSTN_GET() Then
                            lblFURIKAE6.Text = M_BSTN.D0040
                        Else
                            lblFURIKAE6.Text = ""
                        End If
                    End If
                Else
                    lblFURIKAE4.Text = ""
                    lblFURIKAE6.Text = ""
                End If
            End If

            txtFURIKAE7.Text = M_SYSF_TB(232).PARA1
            txtFURIKAE8.Text = M_SYSF_TB(232).PARA2

            '振込入力
            txtFURINYU1.Text = M_SYSF_TB(241).PARA1
            txtFURINYU2.Text = M_SYSF_TB(241).PARA2

            ' Both transfer-input settings accept only "1" or "2"; any other value is shown as
            ' "1". This replaces the raw values assigned just above.
            If M_SYSF_TB(241).PARA1 = "1" Or M_SYSF_TB(241).PARA1 = "2" Then
                txtFURINYU1.Text = M_SYSF_TB(241).PARA1
            Else
                txtFURINYU1.Text = "1"
            End If
            If M_SYSF_TB(241).PARA2 = "1" Or M_SYSF_TB(241).PARA2 = "2" Then
                txtFURINYU2.Text = M_SYSF_TB(241).PARA2
            Else
                txtFURINYU2.Text = "1"
            End If

            'ポイント管理関連
            If M_SYSF_TB(221).PARA1 = "1" Then
                radPointON.Checked = True
            Else
                radPointOFF.Checked = True
            End If
            txtPointRitsu.Text = M_SYSF_TB(221).PARA2
            txtPointBai1.Text = M_SYSF_TB(222).PARA1
            txtPointBai1Sitei.Text = M_SYSF_TB(222).PARA4
            txtPointBai2.Text = M_SYSF_TB(223).PARA1
            ' The period start comes from M_SYSF_TB(223).PARA2. When no end date is stored, the
            ' end picker copies the start date, giving a one-day period.
            dtpPointBai2From.Value = M_SYSF_TB(223).PARA2
            If M_SYSF_TB(223).PARA3 = "" Then
                dtpPointBai2To.Value = M_SYSF_TB(223).PARA2
            Else
                dtpPointBai2To.Value = M_SYSF_TB(223).PARA3
            End If
            'ポイント管理関連-２倍
            txtPointRaiten.Text = M_SYSF_TB(224).PARA1
            txtPointNyukai.Text = M_SYSF_TB(224).PARA2

            If M_SYSF_TB(224).PARA3 = "1" Then
                radPOINT_FUTAN2.Checked = True
            Else
                radPOINT_FUTAN1.Checked = True
            End If
            ' Cash handling: only "0" selects the first option, and all other values select the
            ' second.
            If M_SYSF_TB(224).PARA4 = "0" Then
                radPOINT_GENKIN1.Checked = True
            Else
                radPOINT_GENKIN2.Checked = True
            End If

            'ポイント管理関連-２倍
            If M_SYSF_TB(225).PARA1 = "1" Then
                ' Each flag in row 225 is read the same way: "1" selects the second option of its
                ' pair, and anything else selects the first.
                radPointBarcodeOn.Checked = True
            Else
                radPointBarcodeOff.Checked = True
            End If
            If M_SYSF_TB(225).PARA2 = "1" Then
                radPNTPRT2.Checked = True
            Else
                radPNTPRT1.Checked = True
            End If
            If M_SYSF_TB(225).PARA3 = "1" Then
                radPMST_SYOSAI2.Checked = True
            Else
                radPMST_SYOSAI1.Checked = True
            End If
            If M_SYSF_TB(225).PARA4 = "1" Then
                radPMST_KAKUNIN2.Checked = True
            Else
                radPMST_KAKUNIN1.Checked = True
            End If

            'パッケージフォルダー等関連
            txtDBBK_PATH.Text = M_SYSF_TB(202).PARA1
            txtDBBK_KKAN.Text = M_SYSF_TB(202).PARA2
            txtJISK_KKAN.Text = M_SYSF_TB(202).PARA3
            txtEJNL_PATH.Text = M_SYSF_TB(203).PARA1
            txtEJNL_KKAN.Text = M_SYSF_TB(203).PARA2

            txtNSIPS_PATH.Text = M_SYSF_TB(282).PARA1
            If M_SYSF_TB(282).PARA2 = "1" Then
                chkKAKO_MISYU.Checked = True
            Else
                chkKAKO_MISYU.Checked = False
            End If
            txtNSIPS_START.Text = M_SYSF_TB(282).PARA3
            txtNSIPS_MAE.Text = M_SYSF_TB(282).PARA4

            '帳票プリンター管理
            txtNSIPS_SANTEI.Text = M_SYSF_TB(252).PARA1
            cmbPRINTER3.Text = M_SYSF_TB(252).PARA2 '帳票プリンタ名
            If M_SYSF_TB(252).PARA3 = "1" Then
                radPRT2.Checked = True
            ElseIf M_SYSF_TB(252).PARA3 = "2" Then
                radPRT3.Checked = True
            Else
                radPRT1.Checked = True
            End If

            ' The form printer type "ﾚｼｰﾄ" swaps the dispensing-printer panel for the ruled-line
            ' panel, which sits in the same spot. Ruled lines are on for "1". Any other type shows
            ' the dispensing panel with A4 for "A4" and A5 for everything else.
            If M_SYSF_TB(252).PARA4 = "ﾚｼｰﾄ" Then
                radPRTKBN2.Checked = True
                pnlCYOZAI_PRINTER.Visible = False
                pnlKEISEN.Visible = True
                If M_SYSF_TB(254).PARA2 = "1" Then
                    radKEISEN_ARI.Checked = True
                Else
                    radKEISEN_NASHI.Checked = True
                End If
            Else
                radPRTKBN1.Checked = True
                pnlCYOZAI_PRINTER.Visible = True
                pnlKEISEN.Visible = False

                If M_SYSF_TB(252).PARA4 = "A4" Then
                    radA4.Checked = True
                Else
                    radA5.Checked = True
                End If
            End If

            ' The dispensing-print flag is normalized to "1" or "0".
            If M_SYSF_TB(253).PARA1 = "1" Then
                txtCYOZAI_PRINT.Text = "1"
            Else
                txtCYOZAI_PRINT.Text = "0"
            End If

            'レセコン情報設定
            cmbRESECON.Items.Clear()
            ' The receipt-computer list depends on the business type: the pharmacy type lists
            ' RESECON_TBL entries 0 to RESECON_TBL_CNT - 1, the medical-office type gets three
            ' fixed entries, and any other type leaves the list empty.
            Select Case SYS_GYOTAI
                Case "薬局"
                    Dim i As Integer
                    For i = 0 To RESECON_TBL_CNT - 1
                        cmbRESECON.Items.Add(RESECON_TBL(i))
                    Next
                Case "医事"
                    cmbRESECON.Items.Add("接続しない")
                    cmbRESECON.Items.Add("PHC")
                    cmbRESECON.Items.Add("ORCA")
            End Select

            cmbRESECON.Text = M_SYSF_TB(286).PARA1

            txtHOTKEY.Text = M_SYSF_TB(285).PARA4
            cmbHOTKEY.Items.Clear()
            cmbHOTKEY.Items.Add("Alt+X/Alt+Z")
            cmbHOTKEY.Items.Add("HOME/END")
            ' The hotkey scheme text comes from M_SYSF_TB(286).PARA4, while txtHOTKEY above reads
            ' M_SYSF_TB(285).PARA4.
            cmbHOTKEY.Text = M_SYSF_TB(286).PARA4


            '日報
            If M_SYSF_TB(140).PARA1 = "1" Then
                chkREPO1.Checked = True
                chkREPO1.Text = "する"
            Else
                chkREPO1.Checked = False
                chkREPO1.Text = "しない"
            End If
            cmbREPO1T.Items.Clear()
            cmbREPO1T.Items.Add("窓口・未収")
            cmbREPO1T.Items.Add("取引別集計")
            cmbREPO1T.Items.Add("印字しない") 'V1.18

            ' The value is used directly as a list index only when it is "0" or "2". Every other
            ' value, including "1" and empty, also ends at index 1. For example, "2" selects
            ' "印字しない".
            If M_SYSF_TB(140).PARA3 = "0" Or M_SYSF_TB(140).PARA3 = "2" Then
                cmbREPO1T.SelectedIndex = M_SYSF_TB(140).PARA3
            Else
                cmbREPO1T.SelectedIndex = 1
            End If
            ' Each row-139 field sets one split check box, with the caption "分ける" or "分けない" to
            ' match.
            If M_SYSF_TB(139).PARA1 = "1" Then
                chkREPO1TKBN1.Checked = True
                chkREPO1TKBN1.Text = "分ける"
            Else
                chkREPO1TKBN1.Checked = False
                chkREPO1TKBN1.Text = "分けない"
            End If
            If M_SYSF_TB(139).PARA2 = "1" Then
                chkREPO1TKBN2.Checked = True
                chkREPO1TKBN2.Text = "分ける"
            Else
                chkREPO1TKBN2.Checked = False
                chkREPO1TKBN2.Text = "分けない"
            End If
            If M_SYSF_TB(139).PARA3 = "1" Then
                chkREPO1TKBN3.Checked = True
                chkREPO1TKBN3.Text = "分ける"
            Else
                chkREPO1TKBN3.Checked = False
                chkREPO1TKBN3.Text = "分けない"
            End If
            If M_SYSF_TB(139).PARA4 = "1" Then
                chkREPO1TKBN4.Checked = True
                chkREPO1TKBN4.Text = "分ける"
            Else
                chkREPO1TKBN4.Checked = False
                chkREPO1TKBN4.Text = "分けない"
            End If
            cmbREPO1H.Items.Clear()
            cmbREPO1H.Items.Add("窓口・未収")
            cmbREPO1H.Items.Add("取引別集計")
            cmbREPO1H.Items.Add("印字しない") 'V1.18
            ' This combo accepts "0" or "1" directly, and every other value, including empty,
            ' selects index 2 ("印字しない"). Its default differs from the combo above.
            If M_SYSF_TB(140).PARA4 = "0" Or M_SYSF_TB(140).PARA4 = "1" Then
                cmbREPO1H.SelectedIndex = M_SYSF_TB(140).PARA4
            Else
                cmbREPO1H.SelectedIndex = 2
            End If
            If M_SYSF_TB(142).PARA1 = "1" Then
                chkREPO2.Checked = True
                chkREPO2.Text = "する"
            Else
                chkREPO2.Checked = False
                chkREPO2.Text = "しない"
            End If
            ' The "含む" and "含まない" captions follow the include flag in the same way as the on/off
            ' captions.
            If M_SYSF_TB(142).PARA2 = "1" Then
                chkREPO2Z.Checked = True
                chkREPO2Z.Text = "含む"
            Else
                chkREPO2Z.Checked = False
                chkREPO2Z.Text = "含まない"
            End If
            If M_SYSF_TB(142).PARA3 = "1" Then
                chkREPO2B.Checked = True
            Else
                chkREPO2B.Checked = False
            End If
            If M_SYSF_TB(142).PARA4 = "1" Then
                chkREPO2K.Checked = True
            Else
                chkREPO2K.Checked = False
            End If

            If M_SYSF_TB(143).PARA1 = "1" Then
                chkREPO3.Checked = True
                chkREPO3.Text = "する"
            Else
                chkREPO3.Checked = False
                chkREPO3.Text = "しない"
            End If
            If M_SYSF_TB(143).PARA2 = "1" Then
                chkREPO3Z.Checked = True
                chkREPO3Z.Text = "含む"
            Else
                chkREPO3Z.Checked = False
                chkREPO3Z.Text = "含まない"
            End If
            If M_SYSF_TB(144).PARA1 = "1" Then
                chkREPO4.Checked = True
                chkREPO4.Text = "する"
            Else
                chkREPO4.Checked = False
                chkREPO4.Text = "しない"
            End If
            If M_SYSF_TB(145).PARA1 = "1" Then
                chkREPO5.Checked = True
                chkREPO5.Text = "する"
            Else
                chkREPO5.Checked = False
                chkREPO5.Text = "しない"
            End If
            If M_SYSF_TB(146).PARA1 = "1" Then
                chkREPO6.Checked = True
                chkREPO6.Text = "する"
            Else
                chkREPO6.Checked = False
                chkREPO6.Text = "しない"
            End If
            If M_SYSF_TB(147).PARA1 = "1" Then
                chkREPO7.Checked = True
                chkREPO7.Text = "する"
            Else
                chkREPO7.Checked = False
                chkREPO7.Text = "しない"
            End If
            If M_SYSF_TB(148).PARA1 = "1" Then
                chkREPO8.Checked = True
                chkREPO8.Text = "する"
            Else
                chkREPO8.Checked = False
                chkREPO8.Text = "しない"
            End If
            'V1.17
            If M_SYSF_TB(148).PARA2 = "1" Then
                chkREPO8TANPIN.Checked = True
                chkREPO8TANPIN.Text = "する"
            Else
                chkREPO8TANPIN.Checked = False
                chkREPO8TANPIN.Text = "しない"
            End If
            'ver1.22
            If M_SYSF_TB(148).PARA3 = "1" Or M_SYSF_TB(148).PARA3 = "" Then
                ' Row 148 PARA3 sets two boxes together. "1" or empty checks both, "2" checks only
                ' the first, and any other value unchecks both.
                chkREPO8ARIDAKA.Checked = True
                chkREPO8ARIDAKA.Text = "する"
                chkREPO8ARIDAKA2.Checked = True
                chkREPO8ARIDAKA2.Text = "する"
            ElseIf M_SYSF_TB(148).PARA3 = "2" Then
                chkREPO8ARIDAKA.Checked = True
                chkREPO8ARIDAKA.Text = "する"
                chkREPO8ARIDAKA2.Checked = False
                chkREPO8ARIDAKA2.Text = "しない"
            Else
                chkREPO8ARIDAKA.Checked = False
                chkREPO8ARIDAKA.Text = "しない"
                chkREPO8ARIDAKA2.Checked = False
                chkREPO8ARIDAKA2.Text = "しない"

            End If

            If M_SYSF_TB(148).PARA4 = "1" Then
                chkREPO8NYUSYUTSU.Checked = True
                chkREPO8NYUSYUTSU.Text = "する"
            Else
                chkREPO8NYUSYUTSU.Checked = False
                chkREPO8NYUSYUTSU.Text = "しない"
            End If
            'V1.17
            If M_SYSF_TB(141).PARA1 = "0" Then
                ' Unlike its neighbours, this flag is off only for "0"; an empty value turns it
                ' on.
                chkREPO8URIKAKE.Checked = False
                chkREPO8URIKAKE.Text = "しない"
            Else
                chkREPO8URIKAKE.Checked = True
                chkREPO8URIKAKE.Text = "する"
            End If
            If M_SYSF_TB(149).PARA1 = "1" Then
                chkREPO9.Checked = True
                chkREPO9.Text = "する"
            Else
                chkREPO9.Checked = False
                chkREPO9.Text = "しない"
            End If
            txtTAB1.Text = M_SYSF_TB(150).PARA1
            txtTAB2.Text = M_SYSF_TB(151).PARA1
            txtTAB3.Text = M_SYSF_TB(152).PARA1
            txtTAB4.Text = M_SYSF_TB(153).PARA1
            txtTAB5.Text = M_SYSF_TB(154).PARA1

            'V1.05
            txtSVMODE1.Text = M_SYSF_TB(41).PARA1
            txtSVMODE2.Text = M_SYSF_TB(41).PARA2
            '帳票システム関連
            cmbSIWAKE.Items.Clear()
            cmbSIWAKE.Items.Add("連携しない")
            cmbSIWAKE.Items.Add(KAIKEI_YAYOI)
            cmbSIWAKE.Items.Add(KAIKEI_MF)
            cmbSIWAKE.Items.Add(KAIKEI_JDL)
            cmbSIWAKE.Items.Add(KAIKEI_TKC)
            cmbSIWAKE.Items.Add(KAIKEI_FREE)
            ' An empty accounting-link setting is shown as "連携しない". Panel6 is shown only when the
            ' resulting text is something other than that option.
            If M_SYSF_TB(113).PARA1 = "" Then
                cmbSIWAKE.Text = "連携しない"
            Else
                cmbSIWAKE.Text = M_SYSF_TB(113).PARA1
            End If
            If cmbSIWAKE.Text = "連携しない" Then
                Panel6.Visible = False
            Else
                Panel6.Visible = True
            End If

            txtSAVE_PATH.Text = M_SYSF_TB(115).PARA2

            txtSHIWAKE1.Text = M_SYSF_TB(116).PARA2
            txtSHIWAKE0.Text = M_SYSF_TB(115).PARA1

            txtSHIWAKE2.Text = M_SYSF_TB(113).PARA2
            txtSHIWAKE3.Text = M_SYSF_TB(113).PARA3
            txtSHIWAKE4.Text = M_SYSF_TB(113).PARA4

            '端末管理
            vi = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location)
            ' The version shown is the ProductVersion of the running executable's file, read
            ' through FileVersionInfo.
            lblVERSION.Text = vi.ProductVersion
            lblINSTALL_FOLDER.Text = SYS_SYS_PATH

            ' Scans every file under the backup folder, including subfolders, and shows the file
            ' whose name has the greatest 8 characters starting at position 8. The comparison is
            ' done on strings, so for example "00000002" beats "00000001". A file name shorter
            ' than 8 characters yields a shorter string from Mid, which still takes part in the
            ' comparison.
            If System.IO.Directory.Exists(M_SYSF_TB(202).PARA1) Then
                Try
                    Dim vaPath() As String
                    ' An error while listing or reading the files is only traced. The label keeps
                    ' whatever best match had been found before the error.
                    vaPath = System.IO.Directory.GetFiles(M_SYSF_TB(202).PARA1, "*", System.IO.SearchOption.AllDirectories)
                    Dim strDATE As String = ""
                    Dim ii As Integer
                    lblDBLOAD_PATH.Text = ""

                    '表示するファイル全ファイル
                    For ii = 0 To vaPath.Length - 1
                        '最新のシステム
                        Dim FileName As String = vaPath(ii)
                        '単純ファイル取得
                        Dim strFile1 As String
                        strFile1 = System.IO.Path.GetFileName(FileName)
                        '最新バージョン

                        If strDATE = "" Then
                            strDATE = Mid(strFile1, 8, 8)
                            lblDBLOAD_PATH.Text = FileName
                        Else
                            ' When several files share the greatest value, the first one found
                            ' keeps the label, because only a strictly greater value replaces it.
                            If Mid(strFile1, 8, 8) > strDATE Then
                                strDATE = Mid(strFile1, 8, 8)
                                lblDBLOAD_PATH.Text = FileName
                            End If
                        End If
                    Next

                Catch ex As Exception
                    Call TraceOut(ex.Message, 0)
                End Try
            Else
                lblDBLOAD_PATH.Text = ""
            End If

            ' The import-department setting "10" or "100" checks exactly one of the two boxes; any
            ' other value leaves both unchecked.
            If M_SYSF_TB(211).PARA2 = "10" Then
                chkIMP_BUMN_HEN1.Checked = True
                chkIMP_BUMN_HEN2.Checked = False
            ElseIf M_SYSF_TB(211).PARA2 = "100" Then
                chkIMP_BUMN_HEN1.Checked = False
                chkIMP_BUMN_HEN2.Checked = True
            Else
                chkIMP_BUMN_HEN1.Checked = False
                chkIMP_BUMN_HEN2.Checked = False
            End If

            txtDBLOAD_PATH.Text = M_SYSF_TB(202).PARA4
            '前回のリセット日付
            Try
                cmbRESET_DATE.Items.Clear()
                Dim strSQL As String
                strSQL = ""
                strSQL = strSQL & "SELECT D0230, COUNT(*) AS KENSU FROM DM_RZPT"
                strSQL = strSQL & " GROUP BY D0230 ORDER BY D0230 DESC"
                Dim strval As String
                Dim RS As ADODB.Recordset
                ' Lists each distinct reset date in DM_RZPT, newest first, as "date(count)". A
                ' NULL date shows only "(count)". This inner Try swallows every error silently, so
                ' the combo may stay empty or partly filled without a message.
                RS = MSTDB.Execute(strSQL, , -1)
                Do Until RS.EOF
                    strval = ""
                    If IsDBNull(RS.Fields("D0230").Value) Then
                        strval = ""
                    Else
                        strval = RS.Fields("D0230").Value
                    End If
                    If IsDBNull(RS.Fields("KENSU").Value) = False Then
                        strval = strval & "(" & RS.Fields("KENSU").Value & ")"
                    End If
                    cmbRESET_DATE.Items.Add(strval)
                    RS.MoveNext()
                Loop

                ' The recordset is closed only after the loop finishes normally. If an error
                ' occurs mid-loop, control jumps to the empty Catch.
                RS.Close()
                RS = Nothing
            Catch ex As Exception
            End Try

            Dim strRGB() As String

            '機能ボタンテーブルの戻し(共通)=========================================================
            Dim ii0 As Integer
            ' Rows 101 to 110 each hold four function-button settings, unpacked into strKINOU in
            ' row order. For example, ii0 = 2 copies row 103's PARA1 to PARA4 into indexes 8 to
            ' 11.
            For ii0 = 0 To 9
                strKINOU(4 * ii0) = M_SYSF_TB(ii0 + 101).PARA1
                strKINOU((4 * ii0) + 1) = M_SYSF_TB(ii0 + 101).PARA2
                strKINOU((4 * ii0) + 2) = M_SYSF_TB(ii0 + 101).PARA3
                strKINOU((4 * ii0) + 3) = M_SYSF_TB(ii0 + 101).PARA4
            Next

            For ii0 = 0 To 39

                ' "0" and "1" mean no custom colour and are cleared. Any other non-empty entry
                ' must be "R,G,B,F": RGB builds the back colour, and F = "0" gives white text
                ' while any other F gives black. An entry with fewer than four comma parts throws
                ' and ends the load.
                If strKINOU(ii0) = "0" Then
                    strKINOU(ii0) = ""
                ElseIf strKINOU(ii0) = "1" Then
                    strKINOU(ii0) = ""
                ElseIf strKINOU(ii0) <> "" Then
                    strRGB = strKINOU(ii0).Split(",")

                    btnKINOU(ii0).BackColor = ColorTranslator.FromOle(RGB(strRGB(0), strRGB(1), strRGB(2)))
                    If strRGB(3) = "0" Then
                        btnKINOU(ii0).ForeColor = Color.White
                    Else
                        btnKINOU(ii0).ForeColor = Color.Black
                    End If
                End If

            Next
            '機能ボタンテーブルの戻し(共通)=========================================================

            M_SYSF_TB(5).PARA3 = "01111110"

            ' The sub-button panel starts hidden. Only the self-checkout mode "1" below makes it
            ' visible.
            pnlGLORY_SUBBTN.Visible = False

            'V1.27
            pnlBCDHYO.Visible = False
            ' The barcode-display panel takes the sub-button panel's vertical position. The
            ' self-checkout modes "1" and "2" each show only one of the two panels.
            pnlBCDHYO.Top = pnlGLORY_SUBBTN.Top

            txtMAKER.Text = M_SYSF_TB(67).PARA2

            ' Cash-machine settings depend on whether either known driver folder exists on this
            ' PC. Without either folder a warning label is shown and every cash-machine field
            ' reads "0" or empty. With one present, row 68 selects the COM type, self mode "1"
            ' with an optional sub button, or self mode "2" with barcode display and card payment.
            txtGLORY_PC_KYOYU.Text = "0" 'グローリーPC共有化
            txtGLORY_SUBBTN.Text = "0"
            If System.IO.Directory.Exists("C:\OPOS\GLORY\RT300") Or System.IO.Directory.Exists("C:\Laurel\LADY-f") Then
                lblGROLY.Visible = False
                If M_SYSF_TB(68).PARA1 = "1" Then
                    txtGLORY.Text = "1"
                    If M_SYSF_TB(68).PARA2 = "1" Then
                        txtGLORY_SELF.Text = "1" 'セルフレジタイプ
                        pnlGLORY_SUBBTN.Visible = True
                        If M_SYSF_TB(68).PARA3 = "1" Then
                            txtGLORY_SUBBTN.Text = "1" 'サブボタン
                        Else
                            txtGLORY_SUBBTN.Text = "0"
                        End If
                        txtBCDHYO.Text = ""
                    ElseIf M_SYSF_TB(68).PARA2 = "2" Then
                        txtGLORY_SELF.Text = "2" 'BCD表示によるセルフレジタイプ
                        txtGLORY_SUBBTN.Text = "0"
                        pnlBCDHYO.Visible = True
                        txtBCDHYO.Text = M_SYSF_TB(68).PARA4
                        If M_SYSF_TB(67).PARA1 = "1" Then
                            txtCSHLESS.Text = "1" 'カード精算
                        Else
                            txtCSHLESS.Text = "0" 'カード精算
                        End If
                    Else
                        'currentタイプ
                        txtGLORY_SELF.Text = "0" 'COMタイプ
                        txtGLORY_SUBBTN.Text = "0"
                        txtBCDHYO.Text = ""
                    End If
                Else
                    txtGLORY.Text = "0"
                    txtGLORY_SELF.Text = "0" 'COMタイプ
                    txtGLORY_SUBBTN.Text = "0"
                    txtBCDHYO.Text = ""
                End If
            Else
                lblGROLY.Visible = True
                txtGLORY.Text = "0"
                txtGLORY_SELF.Text = "0" 'COMタイプ
                txtGLORY_SUBBTN.Text = "0"
                txtBCDHYO.Text = ""
            End If
            ' The PC-sharing value is always replaced by the stored setting here, whatever the
            ' folder checks above found.
            txtGLORY_PC_KYOYU.Text = M_SYSF_TB(57).PARA1 'PC共有グローリー
            ' Only "1" turns on the smart data-tax option; everything else shows "0".
            If M_SYSF_TB(69).PARA1 = "1" Then
                txtSmartDetax.Text = "1" 'グローリースマートデータテックス
            Else
                txtSmartDetax.Text = "0" 'グローリースマートデータテックス
            End If

            'デモ用開始日
            txtDEMODT.Text = CDate(M_SYSF_TB(1).PARA3).ToString("yyyyMMdd")
            ' The date formatted just above from M_SYSF_TB(1).PARA3 is immediately replaced by the
            ' latest D0010 in D_UREG. When that table has no rows, MAX returns NULL and the box is
            ' cleared. CDate still runs first, so a stored PARA3 that is not a date throws before
            ' this query runs.
            RS_D_UREG = MSTDB.Execute("SELECT MAX(D0010) AS MAXDT FROM D_UREG", , -1)
            If IsDBNull(RS_D_UREG.Fields("MAXDT").Value) Then
                txtDEMODT.Text = ""
            Else
                txtDEMODT.Text = RS_D_UREG.Fields("MAXDT").Value
            End If

            '取引過去他
            txtPBAR_PFX.Text = M_SYSF_TB(133).PARA2
            ' These three fields come from rows 284 and 285 and are shown as stored.
            txtJBAI_TANKA.Text = M_SYSF_TB(285).PARA2
            txtJBAI_BUNSYO.Text = M_SYSF_TB(284).PARA2
            txtJBAI_SEIKYU.Text = M_SYSF_TB(284).PARA3

            ' Focus starts on the store-name box once everything is filled.
            Me.ActiveControl = txtTENMEI '初期カーソル位置

        Catch ex As Exception
            ' Reports any failure above with the form name and this method's name. The form still
            ' opens, with whatever state the controls had reached.
            Call ERROR_MESSAGE(Me.Name, "frm70MNT_KIHON_Load", ex.Message)
        End Try

    End Sub

End Class
