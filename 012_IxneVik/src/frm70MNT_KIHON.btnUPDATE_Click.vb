' Validates the basic-settings form and, if every check passes, copies the control values into
' numbered rows of the shared M_SYSF_TB array, then gathers a fixed list of those rows into
' W_SYSF_TB for saving. Control runs strictly top to bottom. The validation block stops at the
' first failure and leaves a message in lblERRMSG, so no row is touched unless all checks pass.
' W_SYSF_CNT is set to the number of entries filled before M_SYSF_UPD(0) is called, and an upload
' or update-stamp call follows only when that call returns True. The form then closes whether or
' not the save or upload succeeded.
Option Strict Off
Option Explicit On

Imports System.IO

Partial Public Class frm70MNT_KIHON
    Inherits System.Windows.Forms.Form

#Region "変更保存"
    ''' <summary>
    ''' Rows 4, 21, 53, 54, 62, 114 and 238 are never assigned in this handler, yet they are still
    ''' copied into W_SYSF_TB below. They are saved with whatever values M_SYSF_TB already holds.
    ''' </summary>
    Private Sub btnUPDATE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUPDATE.Click

        ' Holds the start date rebuilt as yyyy/MM/dd text, which is used to derive the four months
        ' stored in row 293.
        Dim swNSIPSDATE As String
        ' Write cursor into W_SYSF_TB. It is set to -1 before the copy list, so each pre-increment
        ' puts the next row at the next free index, starting at 0.
        Dim n As Integer
        ' Loop counter for the ten rows filled from strKINOU.
        Dim j As Integer

        ' Cleared first so that only the message of the first failing check below is shown. Every
        ' check writes the label and exits at once.
        lblERRMSG.Text = ""

        'Enter項目チェック
        If txtTENMEI.Text = "" Then
            lblERRMSG.Text = "■店舗情報／店舗名称を入力してください。"
            Exit Sub
        End If
        If txtKIRIKAE.Text = "" Then
            lblERRMSG.Text = "■営業切替時間を入力してください。"
            Exit Sub
        End If
        If Not IsNumeric(txtKIRIKAE.Text) Then
            lblERRMSG.Text = "■営業切替時間が不正です。"
            Exit Sub
        End If
        ' IsNumeric on the check above guards CInt here, so text such as abc never reaches the
        ' conversion. The accepted range is 0 through 23 inclusive, so 24 or -1 is refused. The
        ' value is later stored in row 33 as a two-digit hour followed by 00, so 5 becomes 0500
        ' and 12 becomes 1200.
        If CInt(txtKIRIKAE.Text) > 23 OrElse CInt(txtKIRIKAE.Text) < 0 Then
            lblERRMSG.Text = "■営業切替時間は０～２３で設定してください。"
            Exit Sub
        End If
        ' Only the exact one-character texts 0, 1 or 2 pass, through the empty Case. Anything
        ' else, including an empty box or a value with a space, shows the message.
        Select Case txtZEIHASU.Text
            Case "0", "1", "2"
            Case Else
                lblERRMSG.Text = "消費税端数処理が不正です。"
                Exit Sub
        End Select

        If radPointON.Checked Then
            ' The rate is checked only while point service is on. With it off, the text in
            ' txtPointRitsu is still stored unchecked in row 221 PARA2 further down.
            If Not IsNumeric(txtPointRitsu.Text) Then
                lblERRMSG.Text = "■ポイント付与サービス／基本ポイント率が不正です。"
                Exit Sub
            End If
        End If

        If txtNSIPS_START.Text = "" Then
            lblERRMSG.Text = "■運用開始日を設定してください。"
            Exit Sub
        End If
        If txtNSIPS_START.Text.Length <> 8 Then
            lblERRMSG.Text = "■運用開始日を８桁(yyyyMMdd)で設定してください。"
            Exit Sub
        End If
        'NSIPSの開始日の日付チェック
        If IsDate(Mid(txtNSIPS_START.Text, 1, 4) & "/" & Mid(txtNSIPS_START.Text, 5, 2) & "/" & Mid(txtNSIPS_START.Text, 7, 2)) = False Then
            lblERRMSG.Text = "■運用開始日が不正です。"
            Exit Sub
        End If
        ' SelectedIndex is -1 when no maker has been picked.
        If cmbRESECON.SelectedIndex = -1 Then
            lblERRMSG.Text = "■NSIPS接続／レセコンメーカーを選んでください。"
            Exit Sub
        ElseIf cmbRESECON.Text = RESECON_NO And radNSIPS_URIKBN2.Checked = True Then
            ' These department checks run only when the chosen maker text equals RESECON_NO and
            ' radNSIPS_URIKBN2 is on. The empty-text checks come first. The numeric and lookup
            ' checks below use OrElse, so CInt is never called on non-numeric text.
            If txtNSIPS_URIBMN2.Text = "" Then
                lblERRMSG.Text = "容器代の部門が未設定です。"
                Exit Sub
            End If
            If txtNSIPS_URIBMN2.Text = "1" Then
                lblERRMSG.Text = "容器代に１：調剤負担金は設定できません。"
                Exit Sub
            End If
            If txtNSIPS_URIBMN3.Text = "" Then
                lblERRMSG.Text = "その他の部門が未設定です。"
                Exit Sub
            End If
            ' A non-numeric entry reports it as unregistered without converting it. A numeric one
            ' must also be found by M_BUMN_GET to pass.
            If Not IsNumeric(txtNSIPS_URIBMN2.Text) OrElse Not M_BUMN_GET(CInt(txtNSIPS_URIBMN2.Text)) Then
                lblERRMSG.Text = "容器代の部門が未登録です。"
                Exit Sub
            End If
            If Not IsNumeric(txtNSIPS_URIBMN3.Text) OrElse Not M_BUMN_GET(CInt(txtNSIPS_URIBMN3.Text)) Then
                lblERRMSG.Text = "その他の部門が未登録です。"
                Exit Sub
            End If
        End If

        'レジ袋利用のチェック
        If radFUKURO_ON.Checked = True Then
            ' 部門設定チェック
            If Not IsNumeric(txtFUKURO_BUMON.Text) Then
                ' A non-numeric entry and a department that M_BUMN_GET does not find both give
                ' this same message. The numeric test must come first, because CInt on non-numeric
                ' text would throw.
                lblERRMSG.Text = "レジ袋の部門が未登録です。"
                Exit Sub
            End If

            ' 部門マスタの存否チェック
            If Not M_BUMN_GET(CInt(txtFUKURO_BUMON.Text)) Then
                lblERRMSG.Text = "レジ袋の部門が未登録です。"
                Exit Sub
            End If
        End If

        ' Uses the same rule as the tax rounding check: only the exact texts 0, 1 or 2 are
        ' accepted.
        Select Case txtNYUKINDEN.Text
            Case "0", "1", "2"
            Case Else
                lblERRMSG.Text = "調剤入金伝票の印刷区分が不正です。"
                Exit Sub
        End Select

        'STERA接続COM PORTの変更時、レジストリ更新済みか？
        If M_SYSF_TB(75).PARA1 = "3" Then
            ' These reads happen before rows 75 and 78 are rewritten further down, so they compare
            ' against the previously saved mode and port. When the saved mode is 3, a port in
            ' txtCOMPORT that differs from the saved one blocks the save.
            If M_SYSF_TB(78).PARA1 <> txtCOMPORT.Text Then
                lblERRMSG.Text = "STERA接続でCOMポートを変更する場合はレジストリ更新を行ってください。"
                Exit Sub
            End If
        End If

        '2019/10/29 868 釣銭機対応(ローレル) ADD -------------------------------------------START
        If SYS_KAIHATSU_MODE = False Then
            '釣銭機利用OFF以外
            If txtGLORY.Text = "1" Then
                'グローリー
                If txtMAKER.Text = "0" Then
                    ' This whole check is skipped in SYS_KAIHATSU_MODE and when txtGLORY is not 1.
                    ' Otherwise, txtMAKER 0 and 1 each require their own folder to exist, and any
                    ' other maker code is refused. txtMAKER is still stored in row 67 PARA2
                    ' whatever txtGLORY holds.
                    If System.IO.Directory.Exists("C:\OPOS\GLORY\RT300") = False Then
                        lblERRMSG.Text = "グローリー釣銭機に対応したＯＣＸがインストールされていません。"
                        Exit Sub
                    End If
                'ローレル
                ElseIf txtMAKER.Text = "1" Then
                    If System.IO.Directory.Exists("C:\Laurel\LADY-f") = False Then
                        lblERRMSG.Text = "ローレルバンク釣銭機に対応したＯＣＸがインストールされていません。"
                        Exit Sub
                    End If
                Else
                    lblERRMSG.Text = "選択できない自動釣銭機メーカーが入力されています。"
                    Exit Sub
                End If
            End If
        End If
        '2019/10/29 868 釣銭機対応(ローレル) ADD ---------------------------------------------END

        '基本情報の更新
        If lblTEST.ForeColor = System.Drawing.Color.Black Then
            ' Every check has passed by this point, and all writes go straight into the shared
            ' M_SYSF_TB rows. Row 9 PARA1 becomes TEST when lblTEST is drawn in black, and that
            ' value later decides whether row 41 is included in the save.
            M_SYSF_TB(9).PARA1 = "TEST"
        Else
            M_SYSF_TB(9).PARA1 = ""
        End If
        M_SYSF_TB(2).PARA1 = txtTENMEI.Text
        M_SYSF_TB(2).PARA2 = txtADDR1.Text
        M_SYSF_TB(2).PARA3 = txtADDR2.Text
        M_SYSF_TB(2).PARA4 = txtTELNO.Text
        ' The fax number goes to row 3 PARA4, while the other contact fields fill row 2.
        M_SYSF_TB(3).PARA4 = txtFAXNO.Text

        '曜日限定
        M_SYSF_TB(5).PARA3 = ""
        ' Row 5 PARA3 was just reset to empty. It is rebuilt as one character per box, in chkYOU1
        ' to chkYOU8 order, so it always ends up eight characters long. For example, with only
        ' boxes 1 and 3 checked it becomes 10100000.
        If chkYOU1.Checked = True Then
            M_SYSF_TB(5).PARA3 += "1"
        Else
            M_SYSF_TB(5).PARA3 += "0"
        End If
        If chkYOU2.Checked = True Then
            M_SYSF_TB(5).PARA3 += "1"
        Else
            M_SYSF_TB(5).PARA3 += "0"
        End If
        If chkYOU3.Checked = True Then
            M_SYSF_TB(5).PARA3 += "1"
        Else
            M_SYSF_TB(5).PARA3 += "0"
        End If
        If chkYOU4.Checked = True Then
            M_SYSF_TB(5).PARA3 += "1"
        Else
            M_SYSF_TB(5).PARA3 += "0"
        End If
        If chkYOU5.Checked = True Then
            M_SYSF_TB(5).PARA3 += "1"
        Else
            M_SYSF_TB(5).PARA3 += "0"
        End If
        If chkYOU6.Checked = True Then
            M_SYSF_TB(5).PARA3 += "1"
        Else
            M_SYSF_TB(5).PARA3 += "0"
        End If
        If chkYOU7.Checked = True Then
            M_SYSF_TB(5).PARA3 += "1"
        Else
            M_SYSF_TB(5).PARA3 += "0"
        End If
        If chkYOU8.Checked = True Then
            M_SYSF_TB(5).PARA3 += "1"
        Else
            M_SYSF_TB(5).PARA3 += "0"
        End If

        ' Splits the resolution text by position: characters 1 to 4, and everything from character
        ' 6 on. This assumes a four-character first part and a one-character separator, so
        ' 1024×768 gives 1024 and 768.
        M_SYSF_TB(7).PARA3 = Mid(cmbKAIZOUDO.Text, 1, 4)
        M_SYSF_TB(7).PARA4 = Mid(cmbKAIZOUDO.Text, 6)
        ' If neither radSEISAN button is checked, row 3 PARA2 keeps its previous value.
        If radSEISAN1.Checked Then
            M_SYSF_TB(3).PARA2 = "0"
        ElseIf radSEISAN2.Checked Then
            M_SYSF_TB(3).PARA2 = "1"
        End If
        'NSIPSの戻り時間
        M_SYSF_TB(19).PARA1 = txtMODORI.Text

        '消費税端数処理
        M_SYSF_TB(22).PARA1 = txtZEIHASU.Text

        M_SYSF_TB(70).PARA1 = cmbPRINTER1.Text
        ' radPRINT3 is tested before radPRINT2. With neither checked, the stored value is 0.
        If radPRINT3.Checked = True Then
            M_SYSF_TB(70).PARA2 = "2"
        ElseIf radPRINT2.Checked = True Then
            M_SYSF_TB(70).PARA2 = "1"
        Else
            M_SYSF_TB(70).PARA2 = "0"
        End If
        ' Row 74 PARA3 is emptied on every save. The width block below sets row 70 PARA3 to the
        ' paper width, and row 74 PARA1 to 0 for the radHABA buttons or 1 for the radSII buttons.
        ' With no width button checked, both keep their old values.
        M_SYSF_TB(74).PARA3 = ""

        If radHABA48.Checked = True Then
            M_SYSF_TB(70).PARA3 = "48"
            M_SYSF_TB(74).PARA1 = "0"
        ElseIf radHABA58.Checked = True Then
            M_SYSF_TB(70).PARA3 = "58"
            M_SYSF_TB(74).PARA1 = "0"
        ElseIf radHABA80.Checked = True Then
            M_SYSF_TB(70).PARA3 = "80"
            M_SYSF_TB(74).PARA1 = "0"
        ElseIf radSII58.Checked = True Then
            M_SYSF_TB(70).PARA3 = "58"
            M_SYSF_TB(74).PARA1 = "1"
            M_SYSF_TB(74).PARA3 = ""
        ElseIf radSII80.Checked = True Then
            M_SYSF_TB(70).PARA3 = "80"
            M_SYSF_TB(74).PARA1 = "1"
        End If

        M_SYSF_TB(71).PARA1 = cmbPRINTER2.Text

        If chkPREVIEW2.Checked = True Then
            M_SYSF_TB(71).PARA2 = "1"
        Else
            M_SYSF_TB(71).PARA2 = "0"
        End If

        '伝票印刷プリンタ
        M_SYSF_TB(71).PARA3 = cmbPRINTER4.Text
        '伝票をA4に変換して印刷
        If chkPRT1A4.Checked = True Then
            M_SYSF_TB(71).PARA4 = "1"
        Else
            M_SYSF_TB(71).PARA4 = "0"
        End If

        M_SYSF_TB(72).PARA1 = txtLOGO.Text
        If chkLOGO.Checked = True Then
            M_SYSF_TB(72).PARA2 = "1"
        Else
            M_SYSF_TB(72).PARA2 = "0"
        End If
        '伝票上段にロゴを印刷
        If chkLOGOICHI.Checked = True Then
            M_SYSF_TB(72).PARA4 = "1"
        Else
            M_SYSF_TB(72).PARA4 = "0"
        End If
        If chkBOLD.Checked = True Then
            M_SYSF_TB(72).PARA3 = "1"
        Else
            M_SYSF_TB(72).PARA3 = "0"
        End If

        '店舗名印字
        If chkTENPRT.Checked = True Then
            M_SYSF_TB(74).PARA2 = "1"
        Else
            M_SYSF_TB(74).PARA2 = "0"
        End If

        '納品書のセンター印字
        If radCENTER_ON.Checked = True Then
            M_SYSF_TB(74).PARA4 = "1"
        Else
            M_SYSF_TB(74).PARA4 = "0"
        End If

        M_SYSF_TB(73).PARA1 = txtNYUKINDEN.Text
        ' The flag is stored inverted: it is 1 when chkSHOPRT is unchecked and 0 when it is
        ' checked, unlike the neighbouring flags.
        If chkSHOPRT.Checked = False Then
            M_SYSF_TB(73).PARA2 = "1"
        Else
            M_SYSF_TB(73).PARA2 = "0"
        End If
        If chkCRERES.Checked = False Then
            M_SYSF_TB(73).PARA3 = "0"
        Else
            M_SYSF_TB(73).PARA3 = "1"
        End If
        ' The comparison is on text, so only exactly 1 stores 1. Any other entry, including an
        ' empty box, stores 0.
        If txtCRERES.Text = "1" Then
            M_SYSF_TB(73).PARA4 = "1"
        Else
            M_SYSF_TB(73).PARA4 = "0"
        End If


        ' PARA2 keeps the text of txtDRANONOR_NINSYO only in mode 1 and is cleared in every other
        ' mode. The mode written here decides how row 78 is filled below.
        If radCAT_ON1.Checked = True Then
            M_SYSF_TB(75).PARA1 = "1"
            M_SYSF_TB(75).PARA2 = txtDRANONOR_NINSYO.Text
        ElseIf radCAT_ON2.Checked = True Then
            M_SYSF_TB(75).PARA1 = "2"
            M_SYSF_TB(75).PARA2 = ""
        ElseIf radCAT_ON3.Checked = True Then
            M_SYSF_TB(75).PARA1 = "3"
            M_SYSF_TB(75).PARA2 = ""
        Else
            M_SYSF_TB(75).PARA1 = "0"
            M_SYSF_TB(75).PARA2 = ""
        End If

        ' Mode 1 stores the license text typed into txtSTARPAY_LISENCE. Mode 2 stores a fixed text
        ' whatever was typed. Any other state clears both fields.
        If radSTARPAY_ON1.Checked = True Then
            M_SYSF_TB(77).PARA1 = "1" 'ネットストアペイ連携利用 再導入用
            M_SYSF_TB(77).PARA3 = txtSTARPAY_LISENCE.Text
        ElseIf radSTARPAY_ON2.Checked = True Then
            M_SYSF_TB(77).PARA1 = "2" 'ネットストアペイ連携利用 再導入用
            M_SYSF_TB(77).PARA3 = "STARPAY_LICENSE_KEY_PLACEHOLDER"
        Else
            M_SYSF_TB(77).PARA1 = "0"
            M_SYSF_TB(77).PARA3 = ""
        End If

        'POS取引リアルタイム更新
        M_SYSF_TB(76).PARA1 = ""
        ' Row 76 PARA1 is rebuilt from empty as one flag per box, in CheckBox1 to CheckBox14
        ' order, and 16 zeros are then appended, giving 30 characters in all. For example, with
        ' only CheckBox2 checked it becomes 01 followed by 28 zeros.
        If CheckBox1.Checked = True Then
            M_SYSF_TB(76).PARA1 += "1"
        Else
            M_SYSF_TB(76).PARA1 += "0"
        End If
        If CheckBox2.Checked = True Then
            M_SYSF_TB(76).PARA1 += "1"
        Else
            M_SYSF_TB(76).PARA1 += "0"
        End If
        If CheckBox3.Checked = True Then
            M_SYSF_TB(76).PARA1 += "1"
        Else
            M_SYSF_TB(76).PARA1 += "0"
        End If
        If CheckBox4.Checked = True Then
            M_SYSF_TB(76).PARA1 += "1"
        Else
            M_SYSF_TB(76).PARA1 += "0"
        End If
        If CheckBox5.Checked = True Then
            M_SYSF_TB(76).PARA1 += "1"
        Else
            M_SYSF_TB(76).PARA1 += "0"
        End If
        If CheckBox6.Checked = True Then
            M_SYSF_TB(76).PARA1 += "1"
        Else
            M_SYSF_TB(76).PARA1 += "0"
        End If
        If CheckBox7.Checked = True Then
            M_SYSF_TB(76).PARA1 += "1"
        Else
            M_SYSF_TB(76).PARA1 += "0"
        End If
        If CheckBox8.Checked = True Then
            M_SYSF_TB(76).PARA1 += "1"
        Else
            M_SYSF_TB(76).PARA1 += "0"
        End If
        If CheckBox9.Checked = True Then
            M_SYSF_TB(76).PARA1 += "1"
        Else
            M_SYSF_TB(76).PARA1 += "0"
        End If
        If CheckBox10.Checked = True Then
            M_SYSF_TB(76).PARA1 += "1"
        Else
            M_SYSF_TB(76).PARA1 += "0"
        End If
        If CheckBox11.Checked = True Then
            M_SYSF_TB(76).PARA1 += "1"
        Else
            M_SYSF_TB(76).PARA1 += "0"
        End If
        If CheckBox12.Checked = True Then
            M_SYSF_TB(76).PARA1 += "1"
        Else
            M_SYSF_TB(76).PARA1 += "0"
        End If
        If CheckBox13.Checked = True Then
            M_SYSF_TB(76).PARA1 += "1"
        Else
            M_SYSF_TB(76).PARA1 += "0"
        End If
        If CheckBox14.Checked = True Then
            M_SYSF_TB(76).PARA1 += "1"
        Else
            M_SYSF_TB(76).PARA1 += "0"
        End If
        M_SYSF_TB(76).PARA1 += "0000000000000000"

        '会計機の制御
        If M_SYSF_TB(75).PARA1 = "2" Then
            'VESCAの場合
            If FENRADOR_CONECT_MODE = 0 Then
                ' FENRADOR_CONECT_MODE 0 keeps the port in PARA1, and mode 1 keeps it in PARA3. Any
                ' other value leaves row 78 as it was.
                M_SYSF_TB(78).PARA1 = txtCOMPORT.Text
                ' The numeric FENRADOR_CONECT_MODE goes into a string field through implicit
                ' conversion, which Option Strict Off allows.
                M_SYSF_TB(78).PARA2 = FENRADOR_CONECT_MODE
                M_SYSF_TB(78).PARA3 = ""
                M_SYSF_TB(78).PARA4 = ""
            ElseIf FENRADOR_CONECT_MODE = 1 Then
                M_SYSF_TB(78).PARA1 = ""
                M_SYSF_TB(78).PARA2 = FENRADOR_CONECT_MODE
                M_SYSF_TB(78).PARA3 = txtCOMPORT.Text
                M_SYSF_TB(78).PARA4 = ""
            End If
        ElseIf M_SYSF_TB(75).PARA1 = "3" Then
            'STERAの場合
            M_SYSF_TB(78).PARA1 = txtCOMPORT.Text
            ' In mode 3, PARA2 and PARA3 are emptied, and PARA4 takes 4800 or 9600 from the radio
            ' buttons. With neither radio checked, PARA4 keeps its old value. When the mode is 0
            ' or 1, row 78 is not touched at all.
            M_SYSF_TB(78).PARA2 = ""
            M_SYSF_TB(78).PARA3 = ""
            If radTSUSIN4800.Checked = True Then
                M_SYSF_TB(78).PARA4 = "4800"
            ElseIf radTSUSIN9600.Checked = True Then
                M_SYSF_TB(78).PARA4 = "9600"
            End If
        End If

        ' Rows 79 and 80 take raw text with no checks. Row 80 is shared between two groups of
        ' controls: PARA1 and PARA2 here, and PARA3 and PARA4 a few lines below.
        M_SYSF_TB(80).PARA1 = txtQRBRAND.Text
        M_SYSF_TB(80).PARA2 = txtHEIYOU.Text

        M_SYSF_TB(79).PARA1 = txtQR_FILE.Text
        M_SYSF_TB(79).PARA2 = txtQR_MSG1.Text
        M_SYSF_TB(79).PARA3 = txtQR_MSG2.Text
        M_SYSF_TB(79).PARA4 = txtQR_MSG3.Text
        M_SYSF_TB(80).PARA3 = txtQR_YOKO.Text
        M_SYSF_TB(80).PARA4 = txtQR_TATE.Text

        '2019/08/21 レジ袋対応 ADD -----------------------------------------------------------START
        If radFUKURO_ON.Checked = True Then ' レジ袋利用している場合
            ' The department stored in PARA2 is the one already validated as numeric and found by
            ' M_BUMN_GET above.
            M_SYSF_TB(87).PARA1 = "1"
            M_SYSF_TB(87).PARA2 = txtFUKURO_BUMON.Text
            If radFUKURES_ON.Checked = True Then
                M_SYSF_TB(87).PARA3 = "1"
            Else
                M_SYSF_TB(87).PARA3 = "0"
            End If


            M_SYSF_TB(88).PARA1 = txtFUKURO_NAME1.Text
            M_SYSF_TB(88).PARA2 = txtFUKURO_NAME2.Text
            M_SYSF_TB(88).PARA3 = txtFUKURO_NAME3.Text
            M_SYSF_TB(88).PARA4 = txtFUKURO_NAME4.Text

            M_SYSF_TB(89).PARA1 = txtFUKURO_TANKA1.Text
            M_SYSF_TB(89).PARA2 = txtFUKURO_TANKA2.Text
            M_SYSF_TB(89).PARA3 = txtFUKURO_TANKA3.Text
            M_SYSF_TB(89).PARA4 = txtFUKURO_TANKA4.Text
        Else ' レジ袋利用していない場合
            ' With the bag option off, PARA2 is set to 0 and rows 88 and 89 are emptied. Row 87
            ' PARA3 is left as it was.
            M_SYSF_TB(87).PARA1 = "0"
            M_SYSF_TB(87).PARA2 = "0"

            M_SYSF_TB(88).PARA1 = ""
            M_SYSF_TB(88).PARA2 = ""
            M_SYSF_TB(88).PARA3 = ""
            M_SYSF_TB(88).PARA4 = ""

            M_SYSF_TB(89).PARA1 = ""
            M_SYSF_TB(89).PARA2 = ""
            M_SYSF_TB(89).PARA3 = ""
            M_SYSF_TB(89).PARA4 = ""
        End If
        '2019/08/21 レジ袋対応 ADD -------------------------------------------------------------END

        '領収書表示名
        M_SYSF_TB(123).PARA1 = txtCMTOP1.Text
        M_SYSF_TB(123).PARA2 = txtCMTOP2.Text
        M_SYSF_TB(123).PARA3 = txtCMTOP3.Text
        M_SYSF_TB(123).PARA4 = txtCMTOP4.Text

        '領収書フッダー
        M_SYSF_TB(124).PARA1 = txtCMBTM1.Text
        M_SYSF_TB(124).PARA2 = txtCMBTM2.Text
        M_SYSF_TB(124).PARA3 = txtCMBTM3.Text
        M_SYSF_TB(124).PARA4 = txtCMBTM4.Text

        '機器制御
        M_SYSF_TB(61).PARA1 = txtKIKI1.Text

        'バーコード解析
        M_SYSF_TB(63).PARA1 = txtKIKI3.Text
        M_SYSF_TB(63).PARA2 = txtBAITAI.Text
        M_SYSF_TB(63).PARA3 = txtIMGFLD.Text
        M_SYSF_TB(63).PARA4 = txtKANKAKU.Text

        'お会計
        M_SYSF_TB(17).PARA1 = txtKIKI4.Text
        If chkKIKI4_1.Checked = True Then
            M_SYSF_TB(17).PARA2 = "1"
        Else
            M_SYSF_TB(17).PARA2 = "0"
        End If
        ' PARA4 on the next line takes cmbMANKEN.SelectedIndex, an Integer converted implicitly to
        ' text. It stores -1 when nothing is selected.
        M_SYSF_TB(17).PARA3 = txtKIKI5.Text
        'パラメータにコンボボックス「問合せ画面の抽出方法」の選択インデックス値を設定
        M_SYSF_TB(17).PARA4 = cmbMANKEN.SelectedIndex

        'オンラインマニュアル
        If chkSUBTEST.Checked = True Then
            M_SYSF_TB(65).PARA1 = "1"
        Else
            M_SYSF_TB(65).PARA1 = "0"
        End If
        ' Only the two listed resolutions set PARA2, and the stored form gives height before
        ' width, so 800×600 becomes 0,0,600,800. Any other text leaves PARA2 unchanged.
        Select Case cmbSUB_KAIZOUDO.Text
            Case "800×600"
                M_SYSF_TB(65).PARA2 = "0,0,600,800"
            Case "1280×800"
                M_SYSF_TB(65).PARA2 = "1,0,800,1280"
        End Select
        M_SYSF_TB(64).PARA1 = cmbSUB_KAKUDAI.Text
        M_SYSF_TB(64).PARA2 = txtSUB_HARAIGO1.Text
        M_SYSF_TB(64).PARA3 = txtSUB_HARAIGO2.Text
        M_SYSF_TB(65).PARA3 = txtNEWSURL.Text
        If chkKINGAKU.Checked = True Then
            M_SYSF_TB(65).PARA4 = "1"
        Else
            M_SYSF_TB(65).PARA4 = "0"
        End If

        'サブ店主情報
        M_SYSF_TB(290).PARA1 = txtSEI_NAME1.Text
        ' The second name line of this group goes to row 289 PARA2, and the matching line of the
        ' next group goes to row 289 PARA3. Row 289 is therefore shared by both groups, as is row
        ' 292 (PARA3 and PARA4). The rest of the first group uses rows 290 and 291, and the rest
        ' of the second uses rows 287 and 288.
        M_SYSF_TB(289).PARA2 = txtSEI_NAME2.Text
        M_SYSF_TB(290).PARA2 = txtSEI_ADR1.Text
        M_SYSF_TB(290).PARA3 = txtSEI_ADR2.Text
        M_SYSF_TB(290).PARA4 = txtSEI_TELN.Text
        M_SYSF_TB(291).PARA1 = txtSEI_BANK.Text
        M_SYSF_TB(291).PARA2 = txtSEI_KOZA.Text
        M_SYSF_TB(291).PARA4 = txtSEI_MEIGI.Text
        M_SYSF_TB(291).PARA3 = txtSEI_YUBN.Text
        M_SYSF_TB(292).PARA3 = txtSEI_DAIH.Text

        'サブ店主代行情報
        M_SYSF_TB(287).PARA1 = txtSEI2_NAME1.Text
        M_SYSF_TB(289).PARA3 = txtSEI2_NAME2.Text
        M_SYSF_TB(287).PARA2 = txtSEI2_ADR1.Text
        M_SYSF_TB(287).PARA3 = txtSEI2_ADR2.Text
        M_SYSF_TB(287).PARA4 = txtSEI2_TELN.Text
        M_SYSF_TB(288).PARA1 = txtSEI2_BANK.Text
        M_SYSF_TB(288).PARA2 = txtSEI2_KOZA.Text
        M_SYSF_TB(288).PARA4 = txtSEI2_MEIGI.Text
        M_SYSF_TB(288).PARA3 = txtSEI2_YUBN.Text
        M_SYSF_TB(292).PARA4 = txtSEI2_DAIH.Text

        'サブFAX番号
        M_SYSF_TB(245).PARA1 = txtSEI_FAXN.Text
        M_SYSF_TB(246).PARA1 = txtSEI2_FAXN.Text

        'モバイルバーコード　窓口
        M_SYSF_TB(242).PARA1 = txtMADO1.Text
        M_SYSF_TB(242).PARA2 = txtMADO2.Text
        M_SYSF_TB(242).PARA3 = txtMADO3.Text
        M_SYSF_TB(242).PARA4 = txtMADO4.Text

        '領収書　入金伝票印刷
        If radNYUKIN2.Checked = True Then
            M_SYSF_TB(239).PARA1 = "1"
        Else
            M_SYSF_TB(239).PARA1 = "0"
        End If

        '振替項目等
        M_SYSF_TB(231).PARA1 = txtFURIKAE1.Text
        M_SYSF_TB(231).PARA2 = txtFURIKAE2.Text
        M_SYSF_TB(231).PARA3 = txtFURIKAE3.Text
        M_SYSF_TB(231).PARA4 = txtFURIKAE5.Text
        M_SYSF_TB(232).PARA1 = txtFURIKAE7.Text
        M_SYSF_TB(232).PARA2 = txtFURIKAE8.Text
        If radKOUFURI2.Checked = True Then
            M_SYSF_TB(232).PARA4 = "1"
        Else
            M_SYSF_TB(232).PARA4 = "0"
        End If
        M_SYSF_TB(241).PARA1 = txtFURINYU1.Text
        M_SYSF_TB(241).PARA2 = txtFURINYU2.Text


        'ポイント付与サービス
        If radPointON.Checked = True Then
            M_SYSF_TB(221).PARA1 = "1"
        Else
            M_SYSF_TB(221).PARA1 = "0"
        End If
        M_SYSF_TB(221).PARA2 = txtPointRitsu.Text

        M_SYSF_TB(222).PARA1 = txtPointBai1.Text
        ' Row 222 PARA2 and PARA3 are always cleared, and so is row 223 PARA4 below.
        M_SYSF_TB(222).PARA2 = ""
        M_SYSF_TB(222).PARA3 = ""
        M_SYSF_TB(222).PARA4 = txtPointBai1Sitei.Text

        M_SYSF_TB(223).PARA1 = txtPointBai2.Text
        ' Both period dates come from the date pickers, formatted as yyyy/MM/dd whatever the
        ' multiplier text holds.
        M_SYSF_TB(223).PARA2 = dtpPointBai2From.Value.ToString("yyyy/MM/dd")
        M_SYSF_TB(223).PARA3 = dtpPointBai2To.Value.ToString("yyyy/MM/dd")
        M_SYSF_TB(223).PARA4 = ""
        M_SYSF_TB(224).PARA1 = txtPointRaiten.Text
        M_SYSF_TB(224).PARA2 = txtPointNyukai.Text

        If radPOINT_FUTAN2.Checked = True Then
            M_SYSF_TB(224).PARA3 = "1"
        Else
            M_SYSF_TB(224).PARA3 = "0"
        End If
        If radPOINT_GENKIN2.Checked = True Then
            M_SYSF_TB(224).PARA4 = "1"
        Else
            M_SYSF_TB(224).PARA4 = "0"
        End If

        If radPointBarcodeOn.Checked = True Then
            M_SYSF_TB(225).PARA1 = "1"
        Else
            M_SYSF_TB(225).PARA1 = "0"
        End If
        If radPNTPRT2.Checked = True Then
            M_SYSF_TB(225).PARA2 = "1"
        Else
            M_SYSF_TB(225).PARA2 = "0"
        End If
        If radPMST_SYOSAI2.Checked = True Then
            M_SYSF_TB(225).PARA3 = "1"
        Else
            M_SYSF_TB(225).PARA3 = "0"
        End If
        If radPMST_KAKUNIN2.Checked = True Then
            M_SYSF_TB(225).PARA4 = "1"
        Else
            M_SYSF_TB(225).PARA4 = "0"
        End If

        'POS納品のプレフィックス
        M_SYSF_TB(133).PARA2 = txtPBAR_PFX.Text

        'バックアップDBの自動化対応
        M_SYSF_TB(202).PARA1 = txtDBBK_PATH.Text
        M_SYSF_TB(202).PARA2 = txtDBBK_KKAN.Text
        M_SYSF_TB(202).PARA3 = txtJISK_KKAN.Text
        M_SYSF_TB(203).PARA1 = txtEJNL_PATH.Text
        M_SYSF_TB(203).PARA2 = txtEJNL_KKAN.Text

        'NSIPS連携パス
        M_SYSF_TB(282).PARA1 = txtNSIPS_PATH.Text
        If chkKAKO_MISYU.Checked = True Then
            M_SYSF_TB(282).PARA2 = "1"
        Else
            M_SYSF_TB(282).PARA2 = "0"
        End If
        M_SYSF_TB(282).PARA3 = txtNSIPS_START.Text
        M_SYSF_TB(282).PARA4 = txtNSIPS_MAE.Text

        ' Rebuilds yyyy/MM/dd from the eight-character text just saved. That text already passed
        ' IsDate above, so the CDate calls below can parse it.
        swNSIPSDATE = Mid(M_SYSF_TB(282).PARA3, 1, 4) & "/" & Mid(M_SYSF_TB(282).PARA3, 5, 2) & "/" & Mid(M_SYSF_TB(282).PARA3, 7, 2)
        ' Characters 9 and 10 of the rebuilt text are the day. Row 293 receives four consecutive
        ' months as yyyy/MM, newest first. A start on day 01 begins the list with the month before
        ' the start; any other day begins it with the start month itself. For example, the 1st of
        ' month 3 gives months 2 and 1, then 12 and 11 of the previous year, while the 15th of
        ' month 3 gives 3, 2, 1 and 12.
        If Mid(swNSIPSDATE, 9, 2) = "01" Then
            M_SYSF_TB(293).PARA1 = DateAdd(DateInterval.Month, -1, CDate(swNSIPSDATE)).ToString("yyyy/MM")
            M_SYSF_TB(293).PARA2 = DateAdd(DateInterval.Month, -2, CDate(swNSIPSDATE)).ToString("yyyy/MM")
            M_SYSF_TB(293).PARA3 = DateAdd(DateInterval.Month, -3, CDate(swNSIPSDATE)).ToString("yyyy/MM")
            M_SYSF_TB(293).PARA4 = DateAdd(DateInterval.Month, -4, CDate(swNSIPSDATE)).ToString("yyyy/MM")
        Else
            M_SYSF_TB(293).PARA1 = CDate(swNSIPSDATE).ToString("yyyy/MM")
            M_SYSF_TB(293).PARA2 = DateAdd(DateInterval.Month, -1, CDate(swNSIPSDATE)).ToString("yyyy/MM")
            M_SYSF_TB(293).PARA3 = DateAdd(DateInterval.Month, -2, CDate(swNSIPSDATE)).ToString("yyyy/MM")
            M_SYSF_TB(293).PARA4 = DateAdd(DateInterval.Month, -3, CDate(swNSIPSDATE)).ToString("yyyy/MM")
        End If
        'レセコン設定
        M_SYSF_TB(286).PARA1 = cmbRESECON.Text
        M_SYSF_TB(285).PARA4 = txtHOTKEY.Text
        M_SYSF_TB(286).PARA4 = cmbHOTKEY.Text
        'NSIPS登録時保存
        If radNSIPS_URIKBN2.Checked = True Then
            M_SYSF_TB(251).PARA1 = "1"
            M_SYSF_TB(251).PARA2 = txtNSIPS_URIBMN2.Text
            M_SYSF_TB(251).PARA3 = txtNSIPS_URIBMN3.Text
        Else
            M_SYSF_TB(251).PARA1 = "0"
        End If
        'NSIPS算定一覧表印字
        M_SYSF_TB(252).PARA1 = txtNSIPS_SANTEI.Text
        M_SYSF_TB(252).PARA2 = cmbPRINTER3.Text
        If radPRT2.Checked = True Then
            M_SYSF_TB(252).PARA3 = "1"
        ElseIf radPRT3.Checked = True Then
            M_SYSF_TB(252).PARA3 = "2"
        Else
            M_SYSF_TB(252).PARA3 = "0"
        End If
        ' Receipt output sets row 254 PARA2 from the ruled-line radio. Paper output forces it to 0
        ' and chooses A4 or A5. With neither radPRTKBN button checked, row 252 PARA4 and row 254
        ' PARA2 keep their old values.
        If radPRTKBN2.Checked = True Then
            M_SYSF_TB(252).PARA4 = "ﾚｼｰﾄ"
            If radKEISEN_ARI.Checked = True Then
                M_SYSF_TB(254).PARA2 = "1"
            Else
                M_SYSF_TB(254).PARA2 = "0"
            End If
        ElseIf radPRTKBN1.Checked = True Then
            If radA4.Checked = True Then
                M_SYSF_TB(252).PARA4 = "A4"
            Else
                M_SYSF_TB(252).PARA4 = "A5"
            End If
            M_SYSF_TB(254).PARA2 = "0"
        End If
        M_SYSF_TB(253).PARA1 = txtCYOZAI_PRINT.Text

        'レポート一覧妥当性チェック
        If chkREPO1.Checked = True Then
            M_SYSF_TB(140).PARA1 = "1"
        Else
            M_SYSF_TB(140).PARA1 = "0"
        End If
        If chkREPO1TKBN1.Checked = True Then
            M_SYSF_TB(139).PARA1 = "1"
        Else
            M_SYSF_TB(139).PARA1 = "0"
        End If
        If chkREPO1TKBN2.Checked = True Then
            M_SYSF_TB(139).PARA2 = "1"
        Else
            M_SYSF_TB(139).PARA2 = "0"
        End If
        If chkREPO1TKBN3.Checked = True Then
            M_SYSF_TB(139).PARA3 = "1"
        Else
            M_SYSF_TB(139).PARA3 = "0"
        End If
        If chkREPO1TKBN4.Checked = True Then
            M_SYSF_TB(139).PARA4 = "1"
        Else
            M_SYSF_TB(139).PARA4 = "0"
        End If
        ' Both SelectedIndex values are converted implicitly to text, and each stores -1 when
        ' nothing is chosen.
        M_SYSF_TB(140).PARA3 = cmbREPO1T.SelectedIndex
        M_SYSF_TB(140).PARA4 = cmbREPO1H.SelectedIndex
        If chkREPO2.Checked = True Then
            M_SYSF_TB(142).PARA1 = "1"
        Else
            M_SYSF_TB(142).PARA1 = "0"
        End If
        If chkREPO2Z.Checked = True Then
            M_SYSF_TB(142).PARA2 = "1"
        Else
            M_SYSF_TB(142).PARA2 = "0"
        End If
        If chkREPO2B.Checked = True Then
            M_SYSF_TB(142).PARA3 = "1"
        Else
            M_SYSF_TB(142).PARA3 = "0"
        End If
        If chkREPO2K.Checked = True Then
            M_SYSF_TB(142).PARA4 = "1"
        Else
            M_SYSF_TB(142).PARA4 = "0"
        End If
        If chkREPO3.Checked = True Then
            M_SYSF_TB(143).PARA1 = "1"
        Else
            M_SYSF_TB(143).PARA1 = "0"
        End If
        If chkREPO3Z.Checked = True Then
            M_SYSF_TB(143).PARA2 = "1"
        Else
            M_SYSF_TB(143).PARA2 = "0"
        End If
        If chkREPO4.Checked = True Then
            M_SYSF_TB(144).PARA1 = "1"
        Else
            M_SYSF_TB(144).PARA1 = "0"
        End If
        If chkREPO5.Checked = True Then
            M_SYSF_TB(145).PARA1 = "1"
        Else
            M_SYSF_TB(145).PARA1 = "0"
        End If
        If chkREPO6.Checked = True Then
            M_SYSF_TB(146).PARA1 = "1"
        Else
            M_SYSF_TB(146).PARA1 = "0"
        End If
        If chkREPO7.Checked = True Then
            M_SYSF_TB(147).PARA1 = "1"
        Else
            M_SYSF_TB(147).PARA1 = "0"
        End If
        If chkREPO8.Checked = True Then
            M_SYSF_TB(148).PARA1 = "1"
        Else
            M_SYSF_TB(148).PARA1 = "0"
        End If
        If chkREPO8TANPIN.Checked = True Then
            M_SYSF_TB(148).PARA2 = "1"
        Else
            M_SYSF_TB(148).PARA2 = "0"
        End If
        ' Two boxes give three codes: 1 when both are checked, 2 when only chkREPO8ARIDAKA is
        ' checked, and 0 otherwise. That includes chkREPO8ARIDAKA2 checked on its own.
        If chkREPO8ARIDAKA.Checked = True And chkREPO8ARIDAKA2.Checked = True Then
            M_SYSF_TB(148).PARA3 = "1"
        ElseIf chkREPO8ARIDAKA.Checked = True And chkREPO8ARIDAKA2.Checked = False Then
            M_SYSF_TB(148).PARA3 = "2"
        Else
            M_SYSF_TB(148).PARA3 = "0"
        End If
        If chkREPO8NYUSYUTSU.Checked = True Then
            M_SYSF_TB(148).PARA4 = "1"
        Else
            M_SYSF_TB(148).PARA4 = "0"
        End If
        ' This box belongs to the chkREPO8 group on screen, but it writes to row 141, not row 148.
        If chkREPO8URIKAKE.Checked = True Then
            M_SYSF_TB(141).PARA1 = "1"
        Else
            M_SYSF_TB(141).PARA1 = "0"
        End If
        If chkREPO9.Checked = True Then
            M_SYSF_TB(149).PARA1 = "1"
        Else
            M_SYSF_TB(149).PARA1 = "0"
        End If
        M_SYSF_TB(150).PARA1 = txtTAB1.Text
        M_SYSF_TB(151).PARA1 = txtTAB2.Text
        M_SYSF_TB(152).PARA1 = txtTAB3.Text
        M_SYSF_TB(153).PARA1 = txtTAB4.Text
        M_SYSF_TB(154).PARA1 = txtTAB5.Text

        '時間帯設定　営業切換時間つくる
        M_SYSF_TB(33).PARA1 = Microsoft.VisualBasic.Right("0" & txtKIRIKAE.Text, 2) & "00"
        '時間帯設定 営業時間1、営業時間2
        M_SYSF_TB(34).PARA1 = txtTIME1.Text
        M_SYSF_TB(35).PARA1 = txtTIME2.Text

        M_SYSF_TB(11).PARA2 = txtURIKAN.Text
        M_SYSF_TB(11).PARA3 = TextBox1.Text
        M_SYSF_TB(11).PARA4 = TextBox2.Text
        M_SYSF_TB(18).PARA1 = txtSOUSA.Text
        M_SYSF_TB(26).PARA1 = txtJNAME.Text
        M_SYSF_TB(26).PARA2 = txtTOUROKU.Text

        '仕訳
        M_SYSF_TB(115).PARA1 = txtSHIWAKE0.Text
        M_SYSF_TB(115).PARA2 = txtSAVE_PATH.Text
        ' Row 116 PARA1 is always reset to 0, whatever the controls hold.
        M_SYSF_TB(116).PARA1 = "0"
        M_SYSF_TB(116).PARA2 = txtSHIWAKE1.Text
        M_SYSF_TB(113).PARA1 = cmbSIWAKE.Text
        M_SYSF_TB(113).PARA2 = txtSHIWAKE2.Text
        M_SYSF_TB(113).PARA3 = txtSHIWAKE3.Text
        M_SYSF_TB(113).PARA4 = txtSHIWAKE4.Text

        ' strKINOU is read as a flat list of 40 values, four per row, filling rows 101 to 110. For
        ' example, j = 2 copies entries 8 to 11 into row 103 PARA1 to PARA4.
        For j = 0 To 9
            M_SYSF_TB(101 + j).PARA1 = strKINOU(4 * j)
            M_SYSF_TB(101 + j).PARA2 = strKINOU(4 * j + 1)
            M_SYSF_TB(101 + j).PARA3 = strKINOU(4 * j + 2)
            M_SYSF_TB(101 + j).PARA4 = strKINOU(4 * j + 3)
        Next

        '自動釣銭機
        If txtGLORY.Text = "1" Then
            ' With txtGLORY set to 1, txtGLORY_SELF chooses the layout. Value 1 stores the
            ' sub-button flag and clears PARA4. Value 2 stores txtBCDHYO in PARA4 and sets row 67
            ' PARA1 from txtCSHLESS. Any other value zeroes the row. Row 67 PARA1 changes only in
            ' case 2 and in the off branch, so it keeps its old value in case 1 and in the
            ' fallback.
            M_SYSF_TB(68).PARA1 = "1"
            If txtGLORY_SELF.Text = "1" Then
                M_SYSF_TB(68).PARA2 = "1"
                If txtGLORY_SUBBTN.Text = "1" Then
                    M_SYSF_TB(68).PARA3 = "1"
                Else
                    M_SYSF_TB(68).PARA3 = "0"
                End If
                M_SYSF_TB(68).PARA4 = ""
                M_SYSF_TB(57).PARA1 = txtGLORY_PC_KYOYU.Text
            ElseIf txtGLORY_SELF.Text = "2" Then
                M_SYSF_TB(68).PARA2 = "2"
                M_SYSF_TB(68).PARA3 = "0"
                M_SYSF_TB(68).PARA4 = txtBCDHYO.Text
                M_SYSF_TB(57).PARA1 = txtGLORY_PC_KYOYU.Text
                If txtCSHLESS.Text = "1" Then
                    M_SYSF_TB(67).PARA1 = "1"
                Else
                    M_SYSF_TB(67).PARA1 = "0"
                End If
            Else
                M_SYSF_TB(68).PARA2 = "0"
                M_SYSF_TB(68).PARA3 = "0"
                M_SYSF_TB(68).PARA4 = ""
                M_SYSF_TB(57).PARA1 = "0"
            End If
        Else
            M_SYSF_TB(68).PARA1 = "0"
            M_SYSF_TB(68).PARA2 = "0"
            M_SYSF_TB(68).PARA3 = "0"
            M_SYSF_TB(68).PARA4 = ""
            M_SYSF_TB(67).PARA1 = "0"
            M_SYSF_TB(57).PARA1 = "0"
        End If
        'メーカー
        M_SYSF_TB(67).PARA2 = txtMAKER.Text

        If txtSmartDetax.Text = "1" Then
            M_SYSF_TB(69).PARA1 = "1"
        Else
            M_SYSF_TB(69).PARA1 = "0"
        End If

        'サーバ自動リブート情報
        If SYS_SERVER_MODE Then
            M_SYSF_TB(41).PARA1 = txtSVMODE1.Text
            M_SYSF_TB(41).PARA2 = txtSVMODE2.Text
            ' The date stamp is written only when PARA3 is empty, so an existing stamp survives
            ' later saves. Outside server mode the whole row is cleared.
            If M_SYSF_TB(41).PARA3 = "" Then
                M_SYSF_TB(41).PARA3 = Now.ToString("yyyyMMdd")
            End If
        Else
            M_SYSF_TB(41).PARA1 = "0"
            M_SYSF_TB(41).PARA2 = ""
            M_SYSF_TB(41).PARA3 = ""
        End If

        M_SYSF_TB(284).PARA2 = txtJBAI_BUNSYO.Text
        M_SYSF_TB(284).PARA3 = txtJBAI_SEIKYU.Text
        M_SYSF_TB(285).PARA2 = txtJBAI_TANKA.Text

        '基本情報
        n = -1
        ' The order of these copies is the order of the entries in W_SYSF_TB, and only the rows
        ' listed here take part in the save.
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(2)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(3)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(4)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(5)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(7)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(9)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(11)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(17)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(18)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(19)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(21)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(22)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(26)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(33)

        '時間帯設定 営業時間1、営業時間2
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(34)   '営業開始時間
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(35)   '営業終了時間

        ' Row 41 joins the list only when row 9 PARA1 is TEST. In normal mode, the values written
        ' into row 41 above are left out of this save.
        If M_SYSF_TB(9).PARA1 = "TEST" Then
            Call TraceOut("サーバ自動リブート情報を更新　" & M_SYSF_TB(41).PARA1 & ":" & M_SYSF_TB(41).PARA2 & ":" & M_SYSF_TB(41).PARA3, 0)
            n += 1
            W_SYSF_TB(n) = M_SYSF_TB(41)
        End If

        'ポインタ＆カーソル制御
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(53)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(54)

        '自動釣銭機
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(57)

        '機器制御
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(61)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(62)

        'バーコード解析
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(63)

        'オンラインマニュアル
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(64)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(65)

        'お会計
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(67)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(68)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(69)

        'プリンタ設定
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(70)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(71)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(72)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(73)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(74)

        'レジアップロード対象
        n += 1
        ' Rows 75 to 80 are copied in order. Row 78 keeps its previous contents unless mode 2
        ' (with FENRADOR_CONECT_MODE 0 or 1) or mode 3 rewrote it above.
        W_SYSF_TB(n) = M_SYSF_TB(75)

        'レジアップロード対象
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(76)

        'レジアップロード対象
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(77)

        'レジアップロード対象
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(78)

        'レジアップロード対象
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(79)

        'レジアップロード対象
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(80)

        '2019/08/21 レジ袋対応 ADD -----------------------------------------------------------START
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(87)

        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(88)

        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(89)
        '2019/08/21 レジ袋対応 ADD -------------------------------------------------------------END

        'レジアップロード対象
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(101)

        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(102)

        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(103)

        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(104)

        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(105)

        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(106)

        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(107)

        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(108)

        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(109)

        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(110)

        'レジアップロード対象
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(113)

        'レジアップロード対象
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(114)

        'レジアップロード対象
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(115)

        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(116)

        'レジアップロード対象
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(123)

        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(124)

        'モバイルバーコード
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(133)

        'レポート一覧タブ
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(139)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(140)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(141)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(142)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(143)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(144)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(145)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(146)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(147)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(148)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(149)

        'TAB1-5
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(150)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(151)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(152)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(153)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(154)

        'バックアップＤＢ
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(202)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(203)

        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(221)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(222)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(223)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(224)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(225)

        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(231)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(232)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(238)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(239)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(241)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(242)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(245)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(246)

        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(251)

        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(252)

        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(253)

        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(254)


        'NSIPS対応項目
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(282)

        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(284)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(285)
        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(286)

        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(287)

        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(288)

        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(289)

        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(290)

        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(291)

        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(292)

        n += 1
        W_SYSF_TB(n) = M_SYSF_TB(293)

        ' n is the last index used, so the count is n + 1. Tracing the list gives 104 entries
        ' normally, and 105 when row 41 is included.
        W_SYSF_CNT = n + 1
        ' The upload branch runs only when M_SYSF_UPD(0) returns True and SYS_MST_UPLOAD is on. If
        ' row 264 PARA3 is 1, the server upload is replaced by a call to M_SYSF_UPD_MSTUPD with a
        ' yyyyMMddHHmmss stamp. Upload success or failure is only traced.
        If M_SYSF_UPD(0) Then
            If SYS_MST_UPLOAD = True Then
                If M_SYSF_TB(264).PARA3 <> "1" Then
                    If Not SVR_SYSTEM_UPLORD() Then
                        Call TraceOut("基本マスタのアップロードに失敗しました", 0)
                    Else
                        Call TraceOut("基本マスタをアップロードしました", 0)
                    End If
                Else
                    M_SYSF_UPD_MSTUPD(MSTUPD_SYSF, Now.ToString("yyyyMMddHHmmss"))
                End If
            End If
        End If

        ' Every path past validation reaches this line, so the form closes even if the save or
        ' upload failed. Only a validation failure keeps it open.
        Me.Close()

    End Sub
#End Region

End Class
