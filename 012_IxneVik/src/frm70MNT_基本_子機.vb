' Loads the child-terminal basic settings screen, filling its controls from the shared M_SYSF_TB
' table, M_ONPOSUSR and system globals. The load handler saves SYS_FORM_NAME into
' SYS_FORM_NAME_SAV2, and the closing handler writes it back, so the two handlers work as a pair.
' Some load steps also write into M_SYSF_TB before anything is shown, normalising entries 7, 63,
' 75 and 78. The strKINOU array is filled from entries 101 to 110. Escape and F12 or the keypad
' plus key go to the cancel and update click handlers, and cancel simply closes the form.
Partial Public Class frm70MNT_基本_子機
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 機能管理マスター 更新
    ''' </summary>
    Private Sub frm70MNT_基本_子機_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Any exception in the steps below is caught and passed to ERROR_MESSAGE, so the remaining
        ' steps are skipped and the form stays open with whatever controls were already filled.
        Try
            TraceOut("【" & Me.Name & "】" & "開始", 0)

            ' The previous name is saved so ME_FormClosing can restore it, while SYS_FORM_NAME
            ' names this form for as long as it is open.
            SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
            SYS_FORM_NAME = Me.Name

            If M_SYSF_TB(15).PARA1 = "1" Then
                '前面にするかどうか
                Me.TopMost = True
            End If

            ' Scaling runs only when the ratio differs from 1.0; both button images are rescaled
            ' by the same factor before resizeForm sizes the form against frm00MAIN.
            If SYS_BAI_RITSU <> 1.0 Then
                '倍率変更
                btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                btnUPDATE.Image = Magnify(btnUPDATE.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                resizeForm(frm00MAIN, Me, Me.Height, Me.Width)

                ' At a ratio of 0.75 or below, the size from resizeForm is overridden: the form is
                ' pinned to the left edge and takes the main form's full width.
                If SYS_BAI_RITSU <= 0.75 Then
                    Me.Left = 0                     '画面位置
                    Me.Width = frm00MAIN.Width      '幅固定
                End If

            End If

            Dim V As FileVersionInfo

            ' Only mode "3" needs the registry key, which is opened read-only under
            ' HKEY_LOCAL_MACHINE; if the key is missing, the shared mode is reset to "0", so the
            ' Select below shows the off option.
            If M_SYSF_TB(75).PARA1 = "3" Then
                Dim RegKey As Microsoft.Win32.RegistryKey

                'キーのオープン
                RegKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(
                    "SOFTWARE\WOW6432Node\OLEforRetail\ServiceOPOS\CAT\STERA_OCX", False)
                If RegKey Is Nothing Then
                    M_SYSF_TB(75).PARA1 = "0"
                Else
                    'ポート値を取得
                    M_SYSF_TB(78).PARA1 = RegKey.GetValue("Port")
                    RegKey.Close()
                End If

            End If

            SYS_MSTUPD_FLG = False

            DSP_ERROR_MSG(Me.StatusStrip1, Me.lblERRMSG, "", True)


            ' The server password panel appears only when CHAIN is not "0"; with "0" the password
            ' label is never filled.
            If M_ONPOSUSR.CHAIN = "0" Then
                pnlSVRPSWD.Visible = False
            Else
                pnlSVRPSWD.Visible = True
                lblSVRPSWD.Text = M_ONPOSUSR.PASSWORD
            End If

            '（画面）初期表示
            TabControl1.TabPages(1).Visible = False
            ' All four printer combo boxes get the same list from InstalledPrinters, and they are
            ' cleared first so that the items are not duplicated.
            cmbPRINTER1.Items.Clear()
            cmbPRINTER2.Items.Clear()
            cmbPRINTER3.Items.Clear()
            cmbPRINTER4.Items.Clear()
            Dim PRT As String
            For Each PRT In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                cmbPRINTER1.Items.Add(PRT)
                cmbPRINTER2.Items.Add(PRT)
                cmbPRINTER3.Items.Add(PRT)
                cmbPRINTER4.Items.Add(PRT)
            Next
            ' cmbPRINTER3 takes lblPRINTER3's position and replaces it, so text written to
            ' lblPRINTER3 further down stays hidden.
            cmbPRINTER3.Top = lblPRINTER3.Top
            cmbPRINTER3.Visible = True
            lblPRINTER3.Visible = False
            cmbPRINTER3.Text = M_SYSF_TB(254).PARA1

            ' Only the exact value "TEST" turns test mode on; any other value, including empty,
            ' turns it off and dims the label.
            If M_SYSF_TB(9).PARA1 = "TEST" Then
                lblTEST.ForeColor = Color.Black
                TEST_MODE(True)
            Else
                lblTEST.ForeColor = Color.LightSteelBlue
                TEST_MODE(False)
            End If

            ' PARA2 goes through CInt and is offset by 10000, so "25" shows 10025; a non-numeric
            ' value throws and ends the load in the Catch.
            lblTENBAN.Text = 10000 + CInt(M_SYSF_TB(1).PARA2)
            lblTENMEI.Text = M_SYSF_TB(2).PARA1


            Me.cmbKAIZOUDO.Items.Clear()
            Me.cmbKAIZOUDO.Items.Add("0800×450")
            Me.cmbKAIZOUDO.Items.Add("1024×576")
            Me.cmbKAIZOUDO.Items.Add("1280×720")
            Me.cmbKAIZOUDO.Items.Add("1366×768")
            Me.cmbKAIZOUDO.Items.Add("1600×900")
            Me.cmbKAIZOUDO.Items.Add("1680×944")
            Me.cmbKAIZOUDO.Items.Add("1920×1080")

            ' A stored width of "1280" always forces the height to "720" in the shared table, so
            ' 1280 with 800 becomes 1280×720. The combined text matches a list item only when both
            ' strings match exactly, for example "0800" rather than "800".
            If M_SYSF_TB(7).PARA3 = "1280" Then
                M_SYSF_TB(7).PARA4 = "720"
            End If
            Me.cmbKAIZOUDO.Text = M_SYSF_TB(7).PARA3 & "×" & M_SYSF_TB(7).PARA4


            Me.cmbSUB_KAIZOUDO.Items.Clear()
            Me.cmbSUB_KAIZOUDO.Items.Add("800×600")
            Me.cmbSUB_KAIZOUDO.Items.Add("1280×800")

            Me.cmbSUB_KAKUDAI.Items.Clear()
            Me.cmbSUB_KAKUDAI.Items.Add("100%-100%")
            Me.cmbSUB_KAKUDAI.Items.Add("150%-100%")

            ' For PARA2, "1" and "2" check the second and third radio buttons, and any other value
            ' checks the first.
            Me.cmbPRINTER1.Text = M_SYSF_TB(70).PARA1
            If M_SYSF_TB(70).PARA2 = "1" Then
                Me.radPRINT2.Checked = True
            ElseIf M_SYSF_TB(70).PARA2 = "2" Then
                Me.radPRINT3.Checked = True
            Else
                Me.radPRINT1.Checked = True
            End If
            ' When entry 74 PARA1 is "1", only widths 58 and 80 are recognised; otherwise 48, 58
            ' and 80 are. An unmatched width leaves every width button unchecked.
            If M_SYSF_TB(74).PARA1 = "1" Then
                Select Case M_SYSF_TB(70).PARA3
                    Case "58"
                        Me.radSII58.Checked = True
                    Case "80"
                        Me.radSII80.Checked = True
                End Select
            Else
                Select Case M_SYSF_TB(70).PARA3
                    Case "48"
                        Me.radHABA48.Checked = True
                    Case "58"
                        Me.radHABA58.Checked = True
                    Case "80"
                        Me.radHABA80.Checked = True
                End Select
            End If
            Me.cmbPRINTER2.Text = M_SYSF_TB(71).PARA1
            Me.cmbPRINTER4.Text = M_SYSF_TB(71).PARA3
            ' Each of these checkboxes is checked only for exactly "1"; empty or any other value
            ' unchecks it.
            If M_SYSF_TB(71).PARA2 = "1" Then
                Me.chkPREVIEW2.Checked = True
            Else
                Me.chkPREVIEW2.Checked = False
            End If
            If M_SYSF_TB(71).PARA4 = "1" Then
                Me.chkPRT1A4.Checked = True
            Else
                Me.chkPRT1A4.Checked = False
            End If
            If M_SYSF_TB(72).PARA2 = "1" Then
                Me.chkLOGO.Checked = True
            Else
                Me.chkLOGO.Checked = False
            End If
            If M_SYSF_TB(72).PARA4 = "1" Then
                Me.chkLOGOICHI.Checked = True
            Else
                Me.chkLOGOICHI.Checked = False
            End If
            Me.txtLOGO.Text = M_SYSF_TB(72).PARA1
            ' The caption mirrors the state: する when checked, しない otherwise.
            If M_SYSF_TB(72).PARA3 = "1" Then
                Me.chkBOLD.Checked = True
                Me.chkBOLD.Text = "する"
            Else
                Me.chkBOLD.Checked = False
                Me.chkBOLD.Text = "しない"
            End If
            ' Here the test is reversed: only "0" turns shop printing off, so an empty value
            ' displays as on.
            If M_SYSF_TB(74).PARA2 = "0" Then
                Me.chkTENPRT.Checked = False
                Me.chkTENPRT.Text = "しない"
            Else
                Me.chkTENPRT.Checked = True
                Me.chkTENPRT.Text = "する"
            End If

            ' The FENRADOR panel sits exactly over the DRANONOR panel, so the two share one spot on the
            ' form.
            Me.pnlFENRADOR_ON.Top = Me.pnlDRANONOR_ON.Top
            Me.pnlFENRADOR_ON.Left = Me.pnlDRANONOR_ON.Left

            ' Entry 75 PARA1 selects the payment terminal mode, and each case shows only the
            ' controls for that mode. Any other value, including the "0" set above when the
            ' registry key is absent, selects off.
            Select Case M_SYSF_TB(75).PARA1
                Case "1"
                    Me.radCAT_ON1.Checked = True
                    pnlDRANONOR_ON.Visible = True
                    ' In mode 1 the authentication code is displayed read-only on a grey
                    ' background, so it cannot be edited on this screen.
                    Me.txtDRANONOR_NINSYO.Text = M_SYSF_TB(75).PARA2
                    Me.txtDRANONOR_NINSYO.ReadOnly = True
                    Me.txtDRANONOR_NINSYO.BackColor = Color.LightGray
                    Me.lblDRANONOR_NINSYO.BackColor = Color.LightGray

                Case "2"
                    Me.radCAT_ON2.Checked = True
                    Me.pnlDRANONOR_ON.Visible = False
                    Me.txtFENRADOR_MODE.Text = FENRADOR_CONECT_MODE
                    If FENRADOR_CONECT_MODE = 1 Then
                        Me.lblCOMPORT.Text = "ＩＰアドレス"
                        Me.lblFENRADOR_MODE.Text = "TCP/IP（ LAN/WLAN ）"
                        txtCOMPORT.MaxLength = 15
                        Me.txtCOMPORT.Text = M_SYSF_TB(78).PARA3
                        Me.pnlTSUSIN.Visible = False
                        btnREGIADD.Visible = False
                    Else
                        Me.lblCOMPORT.Text = "COMポート"
                        Me.lblFENRADOR_MODE.Text = "シリアル（ RS232c/USB ）"
                        txtCOMPORT.MaxLength = 5
                        Me.txtCOMPORT.Text = M_SYSF_TB(78).PARA1
                        Me.pnlTSUSIN.Visible = True
                        ' Any baud value other than "4800", including empty, checks 9600.
                        If M_SYSF_TB(78).PARA4 = "4800" Then
                            Me.radTSUSIN4800.Checked = True
                        ElseIf M_SYSF_TB(78).PARA4 = "9600" Then
                            Me.radTSUSIN9600.Checked = True
                        Else
                            Me.radTSUSIN9600.Checked = True
                        End If
                    End If
                    btnREGIADD.Visible = False
                ' Mode 3 is always serial and is the only mode that shows btnREGIADD.
                Case "3"
                    Me.radCAT_ON3.Checked = True
                    Me.pnlDRANONOR_ON.Visible = False
                    Me.lblCOMPORT.Text = "COMポート"
                    Me.lblFENRADOR_MODE.Text = "シリアル（ RS232c/USB ）"
                    txtCOMPORT.Width = 75
                    txtCOMPORT.MaxLength = 5
                    Me.txtCOMPORT.Text = M_SYSF_TB(78).PARA1
                    Me.pnlTSUSIN.Visible = True
                    If M_SYSF_TB(78).PARA4 = "4800" Then
                        Me.radTSUSIN4800.Checked = True
                    ElseIf M_SYSF_TB(78).PARA4 = "9600" Then
                        Me.radTSUSIN9600.Checked = True
                    Else
                        Me.radTSUSIN9600.Checked = True
                    End If
                    btnREGIADD.Visible = True
                Case Else
                    Me.radCAT_OFF.Checked = True
                    Me.pnlDRANONOR_ON.Visible = False
            End Select

            ' When enabled, the authentication and licence fields are filled and locked read-only;
            ' when disabled, the whole panel is hidden.
            If M_SYSF_TB(77).PARA1 = "1" Then
                Me.radSTARPAY_ON.Checked = True
                pnlSTARPAY_ON.Visible = True
                Me.txtSTARPAY_NINSYO.Text = M_SYSF_TB(77).PARA2
                Me.txtSTARPAY_NINSYO.ReadOnly = True
                Me.txtSTARPAY_NINSYO.BackColor = Color.LightGray
                Me.lblSTARPAY_NINSYO.BackColor = Color.LightGray

                Me.txtSTARPAY_LISENCE.Text = M_SYSF_TB(77).PARA3
                Me.txtSTARPAY_LISENCE.ReadOnly = True
                Me.txtSTARPAY_LISENCE.BackColor = Color.LightGray
                Me.lblSTARPAY_LISENCE.BackColor = Color.LightGray
            Else
                Me.radSTARPAY_OFF.Checked = True
                pnlSTARPAY_ON.Visible = False
            End If


            Me.txtKIKI1.Text = M_SYSF_TB(61).PARA1
            Me.txtKIKI3.Text = M_SYSF_TB(63).PARA1
            Me.txtKIKI4.Text = M_SYSF_TB(17).PARA1

            ' Only the first character of PARA2 is examined: "0" or "1" selects by index, and
            ' anything else leaves the combo unselected.
            Select Case Mid(M_SYSF_TB(65).PARA2, 1, 1)
                Case "0"
                    Me.cmbSUB_KAIZOUDO.SelectedIndex = 0
                Case "1"
                    Me.cmbSUB_KAIZOUDO.SelectedIndex = 1
            End Select

            ' An empty scale setting displays the default "100%-100%".
            Select Case M_SYSF_TB(64).PARA1
                Case ""
                    Me.cmbSUB_KAKUDAI.Text = "100%-100%"
                Case Else
                    Me.cmbSUB_KAKUDAI.Text = M_SYSF_TB(64).PARA1
            End Select
            Me.txtSUB_HARAIGO1.Text = M_SYSF_TB(64).PARA2
            ' The second field shows PARA3 only when PARA2 is not empty, so a blank first value
            ' also blanks the second.
            If M_SYSF_TB(64).PARA2 = "" Then
                Me.txtSUB_HARAIGO2.Text = ""
            Else
                Me.txtSUB_HARAIGO2.Text = M_SYSF_TB(64).PARA3
            End If
            Me.txtNEWSURL.Text = M_SYSF_TB(65).PARA3

            Me.txtBAITAI.Text = M_SYSF_TB(63).PARA2
            ' An empty image folder is replaced in the shared table itself by SVR_IMG_PATH, so
            ' later readers of entry 63 see that default too.
            If M_SYSF_TB(63).PARA3 = "" Then
                M_SYSF_TB(63).PARA3 = SVR_IMG_PATH
            End If
            Me.txtIMGFLD.Text = M_SYSF_TB(63).PARA3
            Me.txtKANKAKU.Text = M_SYSF_TB(63).PARA4

            If M_SYSF_TB(65).PARA1 = "1" Then
                Me.chkSUBTEST.Checked = True
            Else
                Me.chkSUBTEST.Checked = False
            End If

            Me.txtNEWSURL.Text = M_SYSF_TB(65).PARA3

            Me.txtNSIPS_SANTEI.Text = M_SYSF_TB(252).PARA1

            ' The label holds a normalised flag: "1" stays "1", and every other value becomes "0".
            If M_SYSF_TB(253).PARA1 = "1" Then
                Me.lblCYOZAI_PRINT.Text = "1"
            Else
                Me.lblCYOZAI_PRINT.Text = "0"
            End If


            ' PARA3 "1" and "2" mean printing at settlement, with and without preview; any other
            ' value means printing from the calculation screen.
            If M_SYSF_TB(252).PARA3 = "1" Then
                Me.lblRZPTPRT.Text = "決済時に印刷（プレビュー有）"
            ElseIf M_SYSF_TB(252).PARA3 = "2" Then
                Me.lblRZPTPRT.Text = "決済時に印刷（プレビュー無）"
            Else
                Me.lblRZPTPRT.Text = "算定画面で印刷"
            End If

            ' For "A4" or "A5" the paper size and printer name are shown; any other value that is
            ' not ﾚｼｰﾄ leaves these labels untouched.
            If M_SYSF_TB(252).PARA4 = "ﾚｼｰﾄ" Then
                Me.lblPRTKBN2.Text = "レシートプリンター"
                Me.lblPRINTER3.Text = ""
            Else
                If M_SYSF_TB(252).PARA4 = "A4" Then
                    Me.lblPRTKBN2.Text = "ぺージプリンター"
                    Me.lblPSIZE.Text = M_SYSF_TB(252).PARA4
                    Me.lblPRINTER3.Text = M_SYSF_TB(252).PARA2
                ElseIf M_SYSF_TB(252).PARA4 = "A5" Then
                    Me.lblPRTKBN2.Text = "ぺージプリンター"
                    Me.lblPSIZE.Text = M_SYSF_TB(252).PARA4
                    Me.lblPRINTER3.Text = M_SYSF_TB(252).PARA2
                End If
            End If

            ' The version is read from the running assembly's own file, so the label shows the
            ' executable's product version.
            V = System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)
            Me.lblVERSION.Text = V.ProductVersion

            Me.lblINSTALL_FOLDER.Text = SYS_SYS_PATH

            '機能マスタ
            For I1 As Integer = 0 To 9
                ' Entries 101 to 110 are flattened four parameters at a time, so strKINOU needs at
                ' least 40 elements; for I1 = 2, entry 103 fills indexes 8 to 11.
                strKINOU(4 * I1) = M_SYSF_TB(I1 + 101).PARA1
                strKINOU(4 * I1 + 1) = M_SYSF_TB(I1 + 101).PARA2
                strKINOU(4 * I1 + 2) = M_SYSF_TB(I1 + 101).PARA3
                strKINOU(4 * I1 + 3) = M_SYSF_TB(I1 + 101).PARA4
            Next

            ' The cash machine settings are honoured only when that folder exists; otherwise all
            ' three fields show "0", whatever entry 68 holds.
            If System.IO.Directory.Exists("C:\OPOS\GLORY\RT300") = True Then
                lblGROLY.Visible = False
                If M_SYSF_TB(68).PARA1 = "1" Then               'グローリー使用
                    txtGLORY.Text = "1"
                    ' The sub-button flag is kept only for PARA2 "1"; "2" and every other value
                    ' force it to "0".
                    If M_SYSF_TB(68).PARA2 = "1" Then           '自動入庫アプリ使用
                        txtGLORY_SELF.Text = "1"
                        pnlGLORY_SUBBTN.Visible = True
                        If M_SYSF_TB(68).PARA3 = "1" Then       '子機釣銭補充ボタンアクティブ
                            txtGLORY_SUBBTN.Text = "1"
                        Else
                            txtGLORY_SUBBTN.Text = "0"
                        End If
                    ElseIf M_SYSF_TB(68).PARA2 = "2" Then       '自動出金アプリ使用
                        txtGLORY_SELF.Text = "2"
                        txtGLORY_SUBBTN.Text = "0"
                    Else                                        '自動入庫アプリ未使用
                        txtGLORY_SELF.Text = "0"
                        txtGLORY_SUBBTN.Text = "0"
                    End If
                Else                                            'グローリー未使用
                    txtGLORY.Text = "0"
                    txtGLORY_SELF.Text = "0"
                    txtGLORY_SUBBTN.Text = "0"
                End If
            Else
                txtGLORY.Text = "0"
                txtGLORY_SELF.Text = "0"
                txtGLORY_SUBBTN.Text = "0"
            End If
            Me.txtPC_KYOYU.Text = M_SYSF_TB(57).PARA1
            '20151012　スマートデタックス連動設定
            If M_SYSF_TB(69).PARA1 = "1" Then
                ' Only "1" enables the link; any other value, including empty, shows "0".
                Me.txtSmartDetax.Text = "1"
            Else
                Me.txtSmartDetax.Text = "0"
            End If

        Catch ex As Exception
            ' The location string passed here differs from this handler's name, so error logs list
            ' this load under that text.
            ERROR_MESSAGE(Me.Name, "frm70MNT_KIHON_Load", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Runs on every close, including through the cancel button or Escape, and restores the form
    ''' name saved during load.
    ''' </summary>
    Private Sub ME_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        TraceOut("【" & Me.Name & "】" & "終了", 0)
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub

    Private Sub TEST_MODE(ByVal KUBUN As Boolean)
        ' KUBUN shows or hides the two test buttons directly.
        Me.btnDRANONOR_TEST2.Visible = KUBUN
        Me.btnCreateStart.Visible = KUBUN
        ' The SVF delete button also needs server.txt or ixnevik.txt in SYS_DBM_PATH, so outside
        ' test mode it is always hidden.
        If System.IO.File.Exists(SYS_DBM_PATH & "\server.txt") = True _
        Or System.IO.File.Exists(SYS_DBM_PATH & "\ixnevik.txt") = True Then
            Me.btnSVFDEL.Visible = KUBUN
        Else
            Me.btnSVFDEL.Visible = False
        End If

    End Sub

    Private Sub frm70MNT_基本_子機_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' KeyData includes modifier keys, so combinations such as Shift+Escape or Ctrl+F12 match
        ' neither case.
        Select Case e.KeyData

            Case Keys.Escape
                btnCANCEL_Click(sender, e)        'ESC ：「キャンセル」ボタン

            Case Keys.F12, Keys.Add
                ' The keypad plus key behaves exactly like F12.
                btnUPDATE_Click(sender, e)        '登録実行

        End Select

    End Sub

    ''' <summary>
    ''' Cancel only closes the form; shared table values normalised during load stay changed, and
    ''' FormClosing restores the form name.
    ''' </summary>
    Private Sub btnCANCEL_Click(sender As System.Object, e As System.EventArgs) Handles btnCANCEL.Click

        Me.Close()


    End Sub

End Class
