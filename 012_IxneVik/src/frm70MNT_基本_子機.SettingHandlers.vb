' Turns the controls of this maintenance form into values in the shared M_SYSF_TB rows and saves a
' chosen set of those rows; the other handlers change what the form shows, write files or registry
' values, or open test and color dialogs. btnUPDATE_Click writes each setting into fixed PARA
' fields, copies the rows in a fixed order into W_SYSF_TB, sets W_SYSF_CNT, calls M_SYSF_UPD and
' then closes the form. Test mode is held as lblTEST's text color. The COM port and speed set by
' btnREGIADD_Click stay in row 78 until the update button copies that row. Panel visibility
' follows the radio buttons and text boxes through their change handlers.
Partial Public Class frm70MNT_基本_子機
    Inherits System.Windows.Forms.Form

    Private Sub btnUPDATE_Click(sender As Object, e As EventArgs) Handles btnUPDATE.Click
        Dim iX As Integer

        lblERRMSG.Text = ""

        ' Splits the resolution text by position: the first four characters go to PARA3 and
        ' everything from the sixth character on goes to PARA4. For example, "1280×800" gives
        ' PARA3 = "1280" and PARA4 = "800", and the "×" in position five is dropped.
        M_SYSF_TB(7).PARA3 = Mid(cmbKAIZOUDO.Text, 1, 4)
        M_SYSF_TB(7).PARA4 = Mid(cmbKAIZOUDO.Text, 6)

        ' lblTEST_DoubleClick switches the label between Black and LightSteelBlue, so a black
        ' label is the stored sign that test mode is on.
        If lblTEST.ForeColor = Color.Black Then
            M_SYSF_TB(9).PARA1 = "TEST"
        Else
            M_SYSF_TB(9).PARA1 = ""
        End If

        M_SYSF_TB(70).PARA1 = cmbPRINTER1.Text
        ' radPRINT3 is tested before radPRINT2, giving "2" or "1", and any other choice stores
        ' "0".
        If radPRINT3.Checked = True Then
            M_SYSF_TB(70).PARA2 = "2"
        ElseIf radPRINT2.Checked = True Then
            M_SYSF_TB(70).PARA2 = "1"
        Else
            M_SYSF_TB(70).PARA2 = "0"
        End If

        ' Row 74 PARA3 is cleared first so that only the radSII58 branch leaves "-30" in it. If
        ' none of the five width buttons is checked, row 70 PARA3 and row 74 PARA1 keep the values
        ' they already had.
        M_SYSF_TB(74).PARA3 = ""                        '追加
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
            M_SYSF_TB(74).PARA1 = "1"                   '小ﾚｼｰﾄ
            M_SYSF_TB(74).PARA3 = "-30"                 '追加
        ElseIf radSII80.Checked = True Then
            M_SYSF_TB(70).PARA3 = "80"
            M_SYSF_TB(74).PARA1 = "1"                   '小ﾚｼｰﾄ
        End If

        M_SYSF_TB(71).PARA1 = cmbPRINTER2.Text
        If chkPREVIEW2.Checked = True Then
            M_SYSF_TB(71).PARA2 = "1"
        Else
            M_SYSF_TB(71).PARA2 = "0"
        End If

        M_SYSF_TB(71).PARA3 = cmbPRINTER4.Text              '普通紙
        If chkPRT1A4.Checked = True Then                    'A4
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
        If chkLOGOICHI.Checked = True Then                  '追加
            M_SYSF_TB(72).PARA4 = "1"
        Else
            M_SYSF_TB(72).PARA4 = "0"
        End If
        If chkBOLD.Checked = True Then
            M_SYSF_TB(72).PARA3 = "1"
        Else
            M_SYSF_TB(72).PARA3 = "0"
        End If

        If chkTENPRT.Checked = True Then                    'mode34
            M_SYSF_TB(74).PARA2 = "1"
        Else
            M_SYSF_TB(74).PARA2 = "0"
        End If

        ' Only mode "1" keeps the text from txtDRANONOR_NINSYO; modes 2, 3 and off clear PARA2.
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

        ' When this is off, both the NINSYO and LISENCE fields are cleared, so turning it back on
        ' later needs both values entered again.
        If radSTARPAY_ON.Checked = True Then
            M_SYSF_TB(77).PARA1 = "1"
            M_SYSF_TB(77).PARA2 = txtSTARPAY_NINSYO.Text
            M_SYSF_TB(77).PARA3 = txtSTARPAY_LISENCE.Text
        Else
            M_SYSF_TB(77).PARA1 = "0"
            M_SYSF_TB(77).PARA2 = ""
            M_SYSF_TB(77).PARA3 = ""
        End If

        ' PARA3 becomes "1" only when all three text boxes hold "1". With txtGLORY_SELF "2", PARA3
        ' is forced to "0" whatever txtGLORY_SUBBTN says.
        If txtGLORY.Text = "1" Then                         'バイタルSBﾒﾆｭｰ-----------
            M_SYSF_TB(68).PARA1 = "1"

            If txtGLORY_SELF.Text = "1" Then
                M_SYSF_TB(68).PARA2 = "1"
                If txtGLORY_SUBBTN.Text = "1" Then
                    M_SYSF_TB(68).PARA3 = "1"
                Else
                    M_SYSF_TB(68).PARA3 = "0"
                End If
            ElseIf txtGLORY_SELF.Text = "2" Then
                M_SYSF_TB(68).PARA2 = "2"
                M_SYSF_TB(68).PARA3 = "0"
            Else
                M_SYSF_TB(68).PARA2 = "0"
                M_SYSF_TB(68).PARA3 = "0"
            End If
        Else
            M_SYSF_TB(68).PARA1 = "0"
            M_SYSF_TB(68).PARA2 = "0"
            M_SYSF_TB(68).PARA3 = "0"
        End If                                              'バイタルSBﾒﾆｭｰ-----------

        M_SYSF_TB(57).PARA1 = txtPC_KYOYU.Text
        If txtSmartDetax.Text = "1" Then
            M_SYSF_TB(69).PARA1 = "1"
        Else
            M_SYSF_TB(69).PARA1 = "0"
        End If

        M_SYSF_TB(61).PARA1 = txtKIKI1.Text
        M_SYSF_TB(63).PARA1 = txtKIKI3.Text
        M_SYSF_TB(63).PARA2 = txtBAITAI.Text            '倍率
        M_SYSF_TB(63).PARA3 = txtIMGFLD.Text            '配置場所
        M_SYSF_TB(63).PARA4 = txtKANKAKU.Text
        M_SYSF_TB(17).PARA1 = txtKIKI4.Text

        If chkSUBTEST.Checked = True Then
            M_SYSF_TB(65).PARA1 = "1"
        Else
            M_SYSF_TB(65).PARA1 = "0"
        End If
        ' Only these two texts are mapped. Any other text leaves PARA2 unchanged, and the stored
        ' string puts the 600 or 800 before the 800 or 1280.
        Select Case cmbSUB_KAIZOUDO.Text
            Case "800×600"
                M_SYSF_TB(65).PARA2 = "0,0,600,800"
            Case "1280×800"
                M_SYSF_TB(65).PARA2 = "1,0,800,1280"
        End Select
        M_SYSF_TB(64).PARA1 = cmbSUB_KAKUDAI.Text
        M_SYSF_TB(65).PARA3 = txtNEWSURL.Text
        If chkKINGAKU.Checked = True Then
            M_SYSF_TB(65).PARA4 = "1"
        Else
            M_SYSF_TB(65).PARA4 = "0"
        End If

        '定型文
        M_SYSF_TB(65).PARA3 = txtNEWSURL.Text

        '予備
        M_SYSF_TB(254).PARA1 = cmbPRINTER3.Text         '領収書

        ' Rows are copied one after another from index 0. Rows 67 and 78 are copied without being
        ' set here: row 78 gets its values from btnREGIADD_Click, so a COM port entered there is
        ' saved only when this button is pressed afterwards.
        iX = -1
        iX += 1
        W_SYSF_TB(iX) = M_SYSF_TB(7)                    '画面表示
        iX += 1
        W_SYSF_TB(iX) = M_SYSF_TB(9)
        iX += 1
        W_SYSF_TB(iX) = M_SYSF_TB(17)                   '店別
        iX += 1
        W_SYSF_TB(iX) = M_SYSF_TB(57)
        iX += 1
        W_SYSF_TB(iX) = M_SYSF_TB(61)                   '機器①
        iX += 1
        W_SYSF_TB(iX) = M_SYSF_TB(63)                   '機器③
        iX += 1
        W_SYSF_TB(iX) = M_SYSF_TB(64)                   'ﾒﾆｭｰ倍数
        iX += 1
        W_SYSF_TB(iX) = M_SYSF_TB(65)                   'ｸﾙｰ
        iX += 1
        W_SYSF_TB(iX) = M_SYSF_TB(67)                   '登録液晶倍数
        iX += 1
        W_SYSF_TB(iX) = M_SYSF_TB(68)                   'バイタルメニュサブボタン
        iX += 1
        W_SYSF_TB(iX) = M_SYSF_TB(69)                   'SmartDeta
        iX += 1
        W_SYSF_TB(iX) = M_SYSF_TB(70)                   '帳票
        iX += 1
        W_SYSF_TB(iX) = M_SYSF_TB(71)                   '明細 仮領収書(A4)用
        iX += 1
        W_SYSF_TB(iX) = M_SYSF_TB(72)                   'ロゴ印字
        iX += 1
        W_SYSF_TB(iX) = M_SYSF_TB(74)                   '帳票 レシート幅mode34 追加
        iX += 1
        W_SYSF_TB(iX) = M_SYSF_TB(75)                   'DRANONOR
        iX += 1
        W_SYSF_TB(iX) = M_SYSF_TB(77)                   'STARPAY
        iX += 1
        W_SYSF_TB(iX) = M_SYSF_TB(78)                   '通信速度
        iX += 1
        W_SYSF_TB(iX) = M_SYSF_TB(254)                  '領収書印刷プリンタ(子機)
        ' Takes the second comma-separated field of KOMOKU_INFO(252); row 252 is appended only
        ' when that field is "1".
        If KOMOKU_INFO(252).Split(",")(1) = "1" Then    'パケット通番
            iX += 1                                 'パケットありﾃﾞｰﾀ面時のみ
            W_SYSF_TB(iX) = M_SYSF_TB(252)          'パケット通番
        End If
        ' Count, not last index. For example, 19 fixed rows give iX = 18 and a count of 19, or 20
        ' with row 252.
        W_SYSF_CNT = iX + 1

        ' Runs only after W_SYSF_TB and W_SYSF_CNT are filled, because those two globals describe
        ' which rows are passed on.
        M_SYSF_UPD(0)

        Me.Close()

    End Sub

    ''' <summary>
    ''' The panel shows only for the exact text "1"; empty or any other value hides it.
    ''' </summary>
    Private Sub txtKIKI3_TextChanged(sender As Object, e As EventArgs) Handles txtKIKI3.TextChanged
        If txtKIKI3.Text = "1" Then
            pnlSUBDSP.Visible = True
        Else
            pnlSUBDSP.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Both panels are moved to the same position (Top 130, Left 40) and hidden, then at most one
    ''' is shown: "0" shows pnlBAITAI0, "1" shows pnlBAITAI1, and any other text leaves both hidden.
    ''' </summary>
    Private Sub txtBAITAN_TextChanged(sender As Object, e As EventArgs) Handles txtBAITAI.TextChanged
        pnlBAITAI0.Top = 130
        pnlBAITAI0.Left = 40
        pnlBAITAI1.Top = 130
        pnlBAITAI1.Left = 40

        pnlBAITAI0.Visible = False
        pnlBAITAI1.Visible = False
        If txtBAITAI.Text = "0" Then
            pnlBAITAI0.Visible = True
        ElseIf txtBAITAI.Text = "1" Then
            pnlBAITAI1.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The caption follows the check state, reading "する" when checked and "しない" otherwise.
    ''' </summary>
    Private Sub chkPREVIEW1_CheckedChanged(sender As Object, e As EventArgs)
        If chkPREVIEW1.Checked = True Then
            chkPREVIEW1.Text = "する"
        Else
            chkPREVIEW1.Text = "しない"
        End If
    End Sub

    ''' <summary>
    ''' Same caption switch as the other yes/no check boxes, so the text always shows the current
    ''' state.
    ''' </summary>
    Private Sub chkBOLD_CheckedChanged(sender As Object, e As EventArgs) Handles chkBOLD.CheckedChanged
        If chkBOLD.Checked = True Then
            chkBOLD.Text = "する"
        Else
            chkBOLD.Text = "しない"
        End If
    End Sub

    Private Sub chkLOGO_CheckedChanged(sender As Object, e As EventArgs) Handles chkLOGO.CheckedChanged
        If chkLOGO.Checked = True Then
            chkLOGO.Text = "する"
        Else
            chkLOGO.Text = "しない"
        End If
    End Sub

    ''' <summary>
    ''' Mode 1 is accepted only if both connector folders exist under Program Files (x86). If either
    ''' folder is missing, the choice is moved back to radCAT_OFF, the panel is hidden and a message
    ''' names the missing folder.
    ''' </summary>
    Private Sub radDRANONOR_ON_CheckedChanged(sender As Object, e As EventArgs) Handles radCAT_ON1.CheckedChanged
        If radCAT_ON1.Checked = True Then
            If System.IO.Directory.Exists("C:\Program Files (x86)\Paw\dranoNorWebConnector") = False Then
                radCAT_OFF.Checked = True
                pnlDRANONOR_ON.Visible = False
                MsgBox("dranoNorWebConnectorがインストールされていません")
                Exit Sub
            End If
            If System.IO.Directory.Exists("C:\Program Files (x86)\Paw\dranoNorWebConnectorActiveX") = False Then
                radCAT_OFF.Checked = True
                pnlDRANONOR_ON.Visible = False
                MsgBox("dranoNorWebConnectorActiveXがインストールされていません")
                Exit Sub
            End If
            pnlDRANONOR_ON.Visible = True
        Else
            pnlDRANONOR_ON.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Unlocks the auth text box for editing and hides the button, so the field stays editable
    ''' until the form is reopened.
    ''' </summary>
    Private Sub btnDRANONOR_HENKOU_Click(sender As Object, e As EventArgs) Handles btnDRANONOR_HENKOU.Click
        btnDRANONOR_HENKOU.Visible = False
        txtDRANONOR_NINSYO.ReadOnly = False
        txtDRANONOR_NINSYO.BackColor = Color.White
        lblDRANONOR_NINSYO.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' The shared DRANONOR_* globals and SYS_BLACKBACK_FORM are set before frm01BACKFORM is shown
    ''' modally, so they must be set first for the dialog to read them. This test uses a fixed
    ''' amount of 19800 with the job "有効性判定".
    ''' </summary>
    Private Sub btnDRANONOR_TEST_Click(sender As Object, e As EventArgs) Handles btnDRANONOR_TEST.Click
        DRANONOR_AMOUNT = 19800
        DRANONOR_JOB = "有効性判定"
        DRANONOR_PRERECEIPT_NUM = ""
        SYS_BLACKBACK_FORM = "frm33pCAT"
        Dim frm33DRANONOR As New frm01BACKFORM()
        frm33DRANONOR.ShowDialog()
    End Sub

    Private Sub btnDRANONOR_TEST2_Click(sender As Object, e As EventArgs) Handles btnDRANONOR_TEST2.Click
        ' The amount comes from the clock as day (no leading zero), 12-hour hour and minute. For
        ' example, the 5th at 14:07 gives "50207", and the 23rd at 09:45 gives "230945".
        DRANONOR_AMOUNT = Date.Now.ToString("dhhmm")
        DRANONOR_JOB = "売上"
        DRANONOR_PRERECEIPT_NUM = ""
        SYS_BLACKBACK_FORM = "frm33pCAT"
        Dim frm33DRANONOR As New frm01BACKFORM()
        frm33DRANONOR.ShowDialog()
    End Sub

    Private Sub radSTARPAY_ON_CheckedChanged(sender As Object, e As EventArgs) Handles radSTARPAY_ON.CheckedChanged
        If radSTARPAY_ON.Checked = True Then
            pnlSTARPAY_ON.Visible = True
        Else
            pnlSTARPAY_ON.Visible = False
        End If
    End Sub

    Private Sub btnSTARPAY_NINSYO_Click(sender As Object, e As EventArgs) Handles btnSTARPAY_HENKOU.Click
        btnSTARPAY_HENKOU.Visible = False

        txtSTARPAY_NINSYO.ReadOnly = False
        txtSTARPAY_NINSYO.BackColor = Color.White
        lblSTARPAY_NINSYO.BackColor = Color.White

        txtSTARPAY_LISENCE.ReadOnly = False
        txtSTARPAY_LISENCE.BackColor = Color.White
        lblSTARPAY_LISENCE.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Creates an empty start.txt in Shift_JIS, or empties the file if it already exists, because
    ''' append is False. Any exception is caught and ignored, so the message appears only on
    ''' success.
    ''' </summary>
    Private Sub btnCreateStart_Click(sender As Object, e As EventArgs) Handles btnCreateStart.Click

        Try
            Dim stwOBJ As New System.IO.StreamWriter("C:\IxneVik\DBM\start.txt", False, System.Text.Encoding.GetEncoding("shift_jis"))
            stwOBJ.Close()
            MsgBox("start.txt を作成しました。")

        Catch ex As Exception
            Dim ErrMessage As String = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Finds which of buttons 0 to 38 raised the click, then opens the color dialog with
    ''' frm81MNT_キー割付_COLOR pre-set to M_PSET.D0070. An empty color after the dialog means nothing
    ''' is changed.
    ''' </summary>
    Private Sub btnKINOU_Click(sender As Object, e As MouseEventArgs)

        Dim i As Short

        For i = 0 To 38
            If btnKINOU(i).Equals(sender) Then
                frm81MNT_キー割付_COLOR = M_PSET.D0070
                Dim frm82 As New frm82MNT_色割付
                frm82.ShowDialog()
                If frm81MNT_キー割付_COLOR = "" Then
                    Exit Sub
                End If
                ' strKINOU(i) stores "R,G,B,text-flag". For example, color "255,0,0" with flag "0"
                ' gives "255,0,0,0", a red button with white text.
                strKINOU(i) = frm81MNT_キー割付_COLOR & "," & frm81MNT_キー割付_MOJI
                Dim ary() As String = frm81MNT_キー割付_COLOR.Split(",")
                btnKINOU(i).BackColor = ColorTranslator.FromOle(RGB(ary(0), ary(1), ary(2)))
                If frm81MNT_キー割付_MOJI = "0" Then
                    btnKINOU(i).ForeColor = Color.White
                Else
                    btnKINOU(i).ForeColor = Color.Black
                End If
                Exit Sub
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Each double-click flips between the two colors and passes the new state to TEST_MODE. The
    ''' color is what btnUPDATE_Click later reads as the test setting.
    ''' </summary>
    Private Sub lblTEST_DoubleClick(sender As Object, e As EventArgs) Handles lblTEST.DoubleClick
        If lblTEST.ForeColor = Color.LightSteelBlue Then
            lblTEST.ForeColor = Color.Black
            TEST_MODE(True)
        Else
            lblTEST.ForeColor = Color.LightSteelBlue
            TEST_MODE(False)
        End If
    End Sub

    ''' <summary>
    ''' Each file is deleted only if it exists, so pressing the button when neither file exists does
    ''' nothing.
    ''' </summary>
    Private Sub btnSVFDEL_Click(sender As Object, e As EventArgs) Handles btnSVFDEL.Click
        If System.IO.File.Exists(SYS_DBM_PATH & "\server.txt") Then
            System.IO.File.Delete(SYS_DBM_PATH & "\server.txt")
        End If
        If System.IO.File.Exists(SYS_DBM_PATH & "\ixnevik.txt") Then
            System.IO.File.Delete(SYS_DBM_PATH & "\ixnevik.txt")
        End If
    End Sub

    ''' <summary>
    ''' Both checks must pass before anything is written: the COM port must not be empty and one
    ''' speed must be chosen. Row 78 keeps these values in memory until btnUPDATE_Click saves it.
    ''' </summary>
    Private Sub btnREGIADD_Click(sender As Object, e As EventArgs) Handles btnREGIADD.Click
        lblERRMSG.Text = ""
        If txtCOMPORT.Text = "" Then
            lblERRMSG.Text = "ＣＯＭポートを設定してください"
            Exit Sub
        End If
        If radTSUSIN4800.Checked = True Then
            M_SYSF_TB(78).PARA4 = "4800"
        ElseIf radTSUSIN9600.Checked = True Then
            M_SYSF_TB(78).PARA4 = "9600"
        Else
            lblERRMSG.Text = "通信速度を選択してください"
            Exit Sub
        End If

        M_SYSF_TB(78).PARA1 = txtCOMPORT.Text

        Dim stwOBJ As New System.IO.StreamWriter("C:\IxneVik\FIL\STERA_OCX.reg", False, System.Text.Encoding.GetEncoding("shift_jis"))
        stwOBJ.WriteLine("Windows Registry Editor Version 5.00")
        stwOBJ.WriteLine("[HKEY_LOCAL_MACHINE\SOFTWARE\WOW6432Node\OLEforRetail\ServiceOPOS\CAT\STERA_OCX]")
        stwOBJ.WriteLine("@=""OPOS.CAT.STERA_OCX.SO.1""")
        ' Each value is quoted as a .reg string. For example, port "COM3" at 9600 writes
        ' "Port"="COM3" and "Protocol"="9600".
        stwOBJ.WriteLine("""Port""=""" & M_SYSF_TB(78).PARA1 & """")
        stwOBJ.WriteLine("""Protocol""=""" & M_SYSF_TB(78).PARA4 & """")
        ' Backslashes are doubled because .reg string values treat a single backslash as an
        ' escape.
        stwOBJ.WriteLine("""LogFileName""=""" & "C:\\OPOS\\CAT\\stera_LOG.txt" & """")
        stwOBJ.WriteLine("""LogLevel""=""-1""")
        stwOBJ.WriteLine("""PacketSizeFlag""=""0""")
        stwOBJ.WriteLine("""ParityFlag""=""0""")
        stwOBJ.WriteLine("""Terminal""=""1001""")
        stwOBJ.Close()
        Call RunAs("C:\IxneVik\FIL\STERA_OCX.reg", "", "", "")
    End Sub

    ''' <summary>
    ''' Accepts only "0" or "1" and writes it as DevType under the Device key in HKEY_CURRENT_USER,
    ''' creating the key if it cannot be opened. FENRADOR_CONECT_MODE is set to match, and any
    ''' exception is caught and ignored.
    ''' </summary>
    Private Sub btnREGUPD_Click(sender As Object, e As EventArgs) Handles btnREGUPD.Click
        Try
            lblERRMSG.Text = ""
            If txtFENRADOR_MODE.Text = "0" Or txtFENRADOR_MODE.Text = "1" Then
                Dim rkey As Microsoft.Win32.RegistryKey
                rkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(
                            "Software\Fenrador\Config\Device", True)
                If rkey Is Nothing Then
                    '開けない場合は作成
                    rkey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(
                        "Software\Fenrador\Config\Device")
                    rkey.SetValue("DevType", txtFENRADOR_MODE.Text)
                    FENRADOR_CONECT_MODE = txtFENRADOR_MODE.Text
                Else
                    ' An existing value is rewritten, as a DWord, only when it differs from the
                    ' text box.
                    FENRADOR_CONECT_MODE = rkey.GetValue("DevType")
                    If FENRADOR_CONECT_MODE <> txtFENRADOR_MODE.Text Then
                        rkey.SetValue("DevType", txtFENRADOR_MODE.Text, Microsoft.Win32.RegistryValueKind.DWord)
                        FENRADOR_CONECT_MODE = txtFENRADOR_MODE.Text
                    End If
                End If
                rkey.Close()
            Else
                lblERRMSG.Text = "通信ｲﾝﾀｰﾌｪｲｽ区分エラー"
                Exit Sub
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Acts only when this mode becomes checked: it swaps to the FENRADOR panel, shows the register
    ''' button, limits the COM port box to five characters and reloads the port from row 78 PARA1.
    ''' </summary>
    Private Sub radCAT_ON3_CheckedChanged(sender As Object, e As EventArgs) Handles radCAT_ON3.CheckedChanged
        If radCAT_ON3.Checked = True Then
            pnlDRANONOR_ON.Visible = False
            pnlFENRADOR_ON.Visible = True
            btnREGIADD.Visible = True
            lblFENRADOR_MODE.Text = ""
            lblCOMPORT.Text = "COMポート"
            lblFENRADOR_MODE.Text = "シリアル（ RS232c/USB mini-B ）"
            txtCOMPORT.Width = 75
            txtCOMPORT.MaxLength = 5
            txtCOMPORT.Text = M_SYSF_TB(78).PARA1  '設定値
        End If
    End Sub

End Class
