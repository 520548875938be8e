Partial Public Class frm70MNT_KIHON

    Private Sub chkCRERES_CheckedChanged(sender As Object, e As EventArgs) Handles chkCRERES.CheckedChanged
        If chkCRERES.Checked Then
            chkCRERES.Text = "する"
        Else
            chkCRERES.Text = "しない"
        End If
    End Sub

    Private Sub chkREPO2Z_CheckedChanged(sender As Object, e As EventArgs) Handles chkREPO2Z.CheckedChanged
        If chkREPO2Z.Checked Then
            chkREPO2Z.Text = "含む"
        Else
            chkREPO2Z.Text = "含まない"
        End If
    End Sub

    Private Sub chkREPO3Z_CheckedChanged(sender As Object, e As EventArgs) Handles chkREPO3Z.CheckedChanged
        If chkREPO3Z.Checked Then
            chkREPO3Z.Text = "含む"
        Else
            chkREPO3Z.Text = "含まない"
        End If
    End Sub

    Private Sub chkREPO7_CheckedChanged(sender As Object, e As EventArgs) Handles chkREPO7.CheckedChanged
        If chkREPO7.Checked Then
            chkREPO7.Text = "する"
        Else
            chkREPO7.Text = "しない"
        End If
    End Sub

    Private Sub chkREPO8_CheckedChanged(sender As Object, e As EventArgs) Handles chkREPO8.CheckedChanged
        If chkREPO8.Checked Then
            chkREPO8.Text = "する"
        Else
            chkREPO8.Text = "しない"
        End If
    End Sub

    Private Sub chkREPO9_CheckedChanged(sender As Object, e As EventArgs) Handles chkREPO9.CheckedChanged
        If chkREPO9.Checked Then
            chkREPO9.Text = "する"
        Else
            chkREPO9.Text = "しない"
        End If
    End Sub

    Private Sub chkSHOPRT_CheckedChanged(sender As Object, e As EventArgs) Handles chkSHOPRT.CheckedChanged
        If chkSHOPRT.Checked Then
            chkSHOPRT.Text = "する"
        Else
            chkSHOPRT.Text = "しない"
        End If
    End Sub

    '部門コードの変換（＋10／＋100）はどちらか一方
    Private Sub chkIMP_BUMN_HEN1_CheckedChanged(sender As Object, e As EventArgs) Handles chkIMP_BUMN_HEN1.CheckedChanged
        If chkIMP_BUMN_HEN1.Checked Then chkIMP_BUMN_HEN2.Checked = False
    End Sub

    Private Sub chkIMP_BUMN_HEN2_CheckedChanged(sender As Object, e As EventArgs) Handles chkIMP_BUMN_HEN2.CheckedChanged
        If chkIMP_BUMN_HEN2.Checked Then chkIMP_BUMN_HEN1.Checked = False
    End Sub


    '仕訳連携：保存先フォルダの選択
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim fbd As New FolderBrowserDialog()
        fbd.Description = "ＣＳＶの保存先フォルダを指定してください。"
        fbd.RootFolder = Environment.SpecialFolder.Desktop
        fbd.SelectedPath = txtSAVE_PATH.Text
        If fbd.ShowDialog(Me) = DialogResult.OK Then
            txtSAVE_PATH.Text = fbd.SelectedPath
        End If
    End Sub

    '仕訳連携：取引先（仕入先マスタ）のＣＳＶを保存先フォルダへ作成
    Private Sub btnMASTER1_Click(sender As Object, e As EventArgs) Handles btnMASTER1.Click
        lblERRMSG.Text = ""
        Try
            If M_SIRE_GETALL() = False Then Exit Sub
            Dim sw As New System.IO.StreamWriter(txtSAVE_PATH.Text & "\取引先.csv", False, System.Text.Encoding.GetEncoding("shift_jis"))
            For i As Integer = 0 To M_SIRE_CNT - 1
                sw.WriteLine(M_SIRE_TB(i).D0010 & "," & M_SIRE_TB(i).D0020)
            Next
            sw.Close()
            lblERRMSG.Text = "取引先CSVを作成しました。"
        Catch ex As Exception
            lblERRMSG.Text = "取引先CSVを作成できません。（" & ex.Message & "）"
        End Try
    End Sub

    Private Sub cmbSIWAKE_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSIWAKE.SelectedIndexChanged
        Panel6.Visible = (cmbSIWAKE.Text <> "連携しない")
    End Sub

    'リストアＤＢ：バックアップフォルダの最新（lblDBLOAD_PATH）か、指定したＤＢ（txtDBLOAD_PATH）
    Private Sub radDBKBN1_CheckedChanged(sender As Object, e As EventArgs) Handles radDBKBN1.CheckedChanged
        pnlDBLOAD.Visible = radDBKBN2.Checked
    End Sub

    Private Sub btnDBLOAD_PATH_Click(sender As Object, e As EventArgs) Handles btnDBLOAD_PATH.Click
        Dim ofd As New OpenFileDialog()
        ofd.Title = "リストアするＤＢを選択してください"
        ofd.Filter = "ＤＢ(*." & SYS_DBM_TYPE & ")|*." & SYS_DBM_TYPE & "|すべて(*.*)|*.*"
        ofd.FileName = txtDBLOAD_PATH.Text
        If ofd.ShowDialog(Me) = DialogResult.OK Then
            txtDBLOAD_PATH.Text = ofd.FileName
        End If
    End Sub

    '確認（frm92KAKUNIN）で「はい」のとき True
    Private Function KAKUNIN_YES(ByVal strMSG1 As String, ByVal strMSG2 As String) As Boolean
        frm92KAKUNIN_DEFAULT = "NO"
        frm92KAKUNIN_TITLE = "確認"
        frm92KAKUNIN_MSG1 = strMSG1
        frm92KAKUNIN_MSG2 = strMSG2
        frm92KAKUNIN_MSG3 = ""
        SYS_BLACKBACK_FORM = "frm92KAKUNIN"
        Dim frmFORMDIALOG = New frm01BACKFORM()
        frmFORMDIALOG.ShowDialog()
        Return frm92KAKUNIN_STS = "YES"
    End Function

    'ＤＢ再構築：現在のＤＢを修復／最適化（新しいＤＢへコピー）する
    Private Sub btnDB_REBUILD_Click(sender As Object, e As EventArgs) Handles btnDB_REBUILD.Click
        lblERRMSG.Text = ""
        If KAKUNIN_YES("ＤＢを再構築しますか。", "") = False Then Exit Sub
        CLOSE_MSTDB()
        Try
            Dim objJOx As New JRO.JetEngine
            objJOx.CompactDatabase(MSTDB_CONNECT, MSTDB_TEMP_CONNECT)
            System.IO.File.Delete(MSTDB_FILE)
            System.IO.File.Move(MSTDB_TEMP_FILE, MSTDB_FILE)
            lblERRMSG.Text = "ＤＢを再構築しました。"
        Catch ex As Exception
            If System.IO.File.Exists(MSTDB_TEMP_FILE) Then System.IO.File.Delete(MSTDB_TEMP_FILE)
            lblERRMSG.Text = "ＤＢを再構築できません。（" & ex.Message & "）"
        End Try
        OPEN_MSTDB()
    End Sub

    'ＤＢリストア：バックアップしたＤＢを現在のＤＢへ上書きコピーする
    Private Sub btnDB_RESTORE_Click(sender As Object, e As EventArgs) Handles btnDB_RESTORE.Click
        lblERRMSG.Text = ""
        Dim strFILE As String = If(radDBKBN1.Checked, lblDBLOAD_PATH.Text, txtDBLOAD_PATH.Text)
        If strFILE = "" OrElse System.IO.File.Exists(strFILE) = False Then
            lblERRMSG.Text = "■リストアするＤＢがありません。"
            Exit Sub
        End If
        If KAKUNIN_YES("ＤＢをリストアしますか。", strFILE) = False Then Exit Sub
        CLOSE_MSTDB()
        Try
            System.IO.File.Copy(strFILE, MSTDB_FILE, True)
            lblERRMSG.Text = "ＤＢをリストアしました。"
        Catch ex As Exception
            lblERRMSG.Text = "ＤＢをリストアできません。（" & ex.Message & "）"
        End Try
        OPEN_MSTDB()
    End Sub

    '全実績データ削除（「患者を残す」なら患者・処方せんは残す）
    Private Sub btnDEL_JISSEKI_Click(sender As Object, e As EventArgs) Handles btnDEL_JISSEKI.Click
        lblERRMSG.Text = ""
        If KAKUNIN_YES("全ての実績データを削除しますか。", "削除した実績データは復旧できません。") = False Then Exit Sub
        Dim TBL As New List(Of String) From {"D_UREG", "D_URIF", "D_UMEI", "D_UMX2", "D_UNEB", "D_UPNT", "D_URE2", "D_UTRI", "D_UCRE", "D_JRNL",
            "D_KAKE", "D_KAIM", "D_KAIN", "D_KAIG", "D_KARI", "D_KKKE", "D_KSYU", "D_KURI", "D_NIPO", "D_SIRE", "D_SMEI", "D_ZMEI", "D_IOSU",
            "D_TIDO", "D_TANA", "D_TURI", "D_OLKN", "D_OLSK", "D_QRPY", "D_VCAT", "D_DRANONOR", "D_FSEI", "D_JBAI", "D_JBSK", "D_JBST",
            "D_TKEI", "D_TZAI", "D_BZAI", "D_SIPS", "D_REPR"}
        If chkDAT_KANJYA.Checked = False Then TBL.AddRange({"DM_RZPT", "DM_KNJA", "DM_KNJS"})
        For Each T As String In TBL
            Try
                MSTDB.Execute("DELETE FROM " & T)
            Catch ex As Exception
                TraceOut("btnDEL_JISSEKI " & T & " : " & ex.Message, 0)
            End Try
        Next
        lblERRMSG.Text = "実績データを削除しました。"
    End Sub

    '当日開設データ削除（この営業日・このレジ・この開設の売上レジ）
    Private Sub btnDEL_KAISETSU_Click(sender As Object, e As EventArgs) Handles btnDEL_KAISETSU.Click
        lblERRMSG.Text = ""
        If KAKUNIN_YES("当日の開設データを削除しますか。", "") = False Then Exit Sub
        Try
            PARAM_EXECUTE("DELETE FROM D_UREG WHERE D0010 = ? AND D0020 = ? AND D0025 = ?", SYS_EDATE, CInt(SYS_POS_NO), SYS_KAISETSU)
            If chkNSIPS_KUBUN.Checked Then PARAM_EXECUTE("UPDATE D_SIPS SET D0040 = 0 WHERE D0010 LIKE ?", SYS_EDATE & "%")
            lblERRMSG.Text = "当日の開設データを削除しました。"
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "btnDEL_KAISETSU_Click", ex.Message)
        End Try
    End Sub

    'マスタデータ削除（「商品マスタのクリア」で商品マスタを空にする）
    Private Sub btnDEL_MASTER_Click(sender As Object, e As EventArgs) Handles btnDEL_MASTER.Click
        lblERRMSG.Text = ""
        If chkMST_CLEAR.Checked = False Then
            lblERRMSG.Text = "■削除するマスタを選択してください。"
            Exit Sub
        End If
        If KAKUNIN_YES("商品マスタを削除しますか。", "") = False Then Exit Sub
        Try
            MSTDB.Execute("DELETE FROM M_ITEM")
            lblERRMSG.Text = "商品マスタを削除しました。"
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "btnDEL_MASTER_Click", ex.Message)
        End Try
    End Sub

    '「コード,名称」のＣＳＶを読み、1行ずつ登録する
    Private Sub MASTER_IMPORT(ByVal strNAME As String, ByVal TOUROKU As Func(Of Integer, String, Boolean))
        lblERRMSG.Text = ""
        Dim DIALOG_CSV = New OpenFileDialog()
        DIALOG_CSV.Filter = "ＣＳＶファイル(*.csv)|*.csv|テキストファイル(*.txt)|*.txt"
        DIALOG_CSV.Title = "インポートする" & strNAME & "を選択してください"
        If DIALOG_CSV.ShowDialog() <> DialogResult.OK Then Exit Sub
        If KAKUNIN_YES(strNAME & "をインポートしますか。", "") = False Then Exit Sub
        Dim intCNT As Integer = 0
        Try
            Dim sr As New System.IO.StreamReader(DIALOG_CSV.FileName, System.Text.Encoding.Default)
            Do While sr.Peek() >= 0
                csvSplit(sr.ReadLine())
                If CSV_DATA.Length >= 2 AndAlso IsNumeric(CSV_DATA(0)) Then
                    If TOUROKU(CInt(CSV_DATA(0)), CSV_DATA(1)) Then intCNT += 1
                End If
            Loop
            sr.Close()
            lblERRMSG.Text = strNAME & "を " & intCNT & " 件インポートしました。"
        Catch ex As Exception
            lblERRMSG.Text = strNAME & "をインポートできません。（" & ex.Message & "）"
        End Try
    End Sub

    Private Sub btnIMP_BUMON_Click(sender As Object, e As EventArgs) Handles btnIMP_BUMON.Click
        MASTER_IMPORT("部門マスタ", Function(CD As Integer, NM As String)
                                   '部門１～４はシステム使用：＋10／＋100へ変換、変換なしは取り込まない
                                   If CD >= 1 And CD <= 4 Then
                                       If chkIMP_BUMN_HEN1.Checked Then CD += 10
                                       If chkIMP_BUMN_HEN2.Checked Then CD += 100
                                       If CD <= 4 Then Return False
                                   End If
                                   PARAM_EXECUTE("DELETE FROM M_BUMN WHERE D0010 = ?", CD)
                                   M_BUMN = New M_BUMN_REC
                                   M_BUMN.D0010 = CD
                                   M_BUMN.D0020 = 2    ' the OTC group, as a department made in frm72
                                   M_BUMN.D0030 = NM
                                   M_BUMN.D0040 = NM
                                   M_BUMN.D0050 = "0"  ' tax added at 10 %, as the seed's OTC departments
                                   M_BUMN.D0060 = "0000000000000000"
                                   M_BUMN.D0070 = 10
                                   Return M_BUMN_INS()
                               End Function)
    End Sub

    Private Sub btnIMP_BUNRUI1_Click(sender As Object, e As EventArgs) Handles btnIMP_BUNRUI1.Click
        MASTER_IMPORT("商品大分類", Function(CD As Integer, NM As String)
                                  PARAM_EXECUTE("DELETE FROM M_BRUI WHERE D0010 = ?", CD)
                                  M_BRUI.D0010 = CD
                                  M_BRUI.D0020 = NM
                                  Return M_BRUI_INS()
                              End Function)
    End Sub

    Private Sub btnIMP_SHIIRE_Click(sender As Object, e As EventArgs) Handles btnIMP_SHIIRE.Click
        MASTER_IMPORT("仕入先マスタ", Function(CD As Integer, NM As String)
                                    '888（小分仕入）と 999（その他）はシステム使用
                                    If CD = 888 Or CD = 999 Then Return False
                                    PARAM_EXECUTE("DELETE FROM M_SIRE WHERE D0010 = ?", CD)
                                    M_SIRE = New M_SIRE_REC
                                    M_SIRE.D0010 = CD
                                    M_SIRE.D0020 = NM
                                    Return M_SIRE_INS()
                                End Function)
    End Sub

    'NSIPS 更新リセット：選んだ更新日（DM_RZPT.D0230）の処方せんを更新前に戻す
    Private Sub btnNSIS_RESET_Click(sender As Object, e As EventArgs) Handles btnNSIS_RESET.Click
        lblERRMSG.Text = ""
        If cmbRESET_DATE.Text = "" Then Exit Sub
        Dim strDATE As String = cmbRESET_DATE.Text.Split("("c)(0)
        If KAKUNIN_YES("NSIPS の更新をリセットしますか。", strDATE) = False Then Exit Sub
        Try
            PARAM_EXECUTE("UPDATE DM_RZPT SET D0230 = '' WHERE D0230 = ?", strDATE)
            If chkDAT_MISYORI.Checked Then PARAM_EXECUTE("UPDATE D_SIPS SET D0040 = 0 WHERE D0010 LIKE ?", Replace(strDATE, "/", "") & "%")
            lblERRMSG.Text = "NSIPS の更新をリセットしました。"
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "btnNSIS_RESET_Click", ex.Message)
        End Try
    End Sub

    Private Sub btnSTARPAY_HENKOU_Click(sender As Object, e As EventArgs) Handles btnSTARPAY_HENKOU.Click
        btnSTARPAY_HENKOU.Visible = False
        txtSTARPAY_LISENCE.ReadOnly = False
        txtSTARPAY_LISENCE.BackColor = Color.White
        lblSTARPAY_LISENCE.BackColor = Color.White
    End Sub

    Private Sub radSTARPAY_ON1_CheckedChanged(sender As Object, e As EventArgs) Handles radSTARPAY_ON1.CheckedChanged
        pnlSTARPAY_ON.Visible = radSTARPAY_ON1.Checked Or radSTARPAY_ON2.Checked
    End Sub

    Private Sub btnCreateStart_Click(sender As Object, e As EventArgs) Handles btnCreateStart.Click
        Try
            Dim stwOBJ As New System.IO.StreamWriter("C:\IxneVik\DBM\start.txt", False, System.Text.Encoding.GetEncoding("shift_jis"))
            stwOBJ.Close()
            MsgBox("start.txt を作成しました。")
        Catch ex As Exception
            Dim ErrMessage As String = ex.Message
        End Try
    End Sub

    Private Sub chkLOGOICHI_CheckedChanged(sender As Object, e As EventArgs) Handles chkLOGOICHI.CheckedChanged
        chkLOGOICHI.Text = If(chkLOGOICHI.Checked, "店名の上", "店名の下")
    End Sub

    Private Sub chkREPO2B_CheckedChanged(sender As Object, e As EventArgs) Handles chkREPO2B.CheckedChanged
        chkREPO2B.Text = If(chkREPO2B.Checked, "分ける", "分けない")
    End Sub

    Private Sub chkREPO2K_CheckedChanged(sender As Object, e As EventArgs) Handles chkREPO2K.CheckedChanged
        chkREPO2K.Text = If(chkREPO2K.Checked, "売上件数を表示", "売上件数を表示しない")
    End Sub

    Private Sub lblTEST_DoubleClick(sender As Object, e As EventArgs) Handles lblTEST.DoubleClick
        If lblTEST.ForeColor = Color.LightSteelBlue Then
            lblTEST.ForeColor = Color.Black
            TEST_MODE(True)
        Else
            lblTEST.ForeColor = Color.LightSteelBlue
            TEST_MODE(False)
        End If
    End Sub

    'クレジット連動：しない／dranoNor／Fenrador／Stera（frm70MNT_基本_子機 と同じ）
    Private Sub radCAT_OFF_CheckedChanged(sender As Object, e As EventArgs) Handles radCAT_OFF.CheckedChanged
        If radCAT_OFF.Checked = True Then
            pnlDRANONOR_ON.Visible = False
            pnlFENRADOR_ON.Visible = False
        End If
    End Sub

    Private Sub radCAT_ON1_CheckedChanged(sender As Object, e As EventArgs) Handles radCAT_ON1.CheckedChanged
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
            pnlFENRADOR_ON.Visible = False
            pnlDRANONOR_ON.Visible = True
        Else
            pnlDRANONOR_ON.Visible = False
        End If
    End Sub

    Private Sub radCAT_ON2_CheckedChanged(sender As Object, e As EventArgs) Handles radCAT_ON2.CheckedChanged
        If radCAT_ON2.Checked = True Then
            pnlDRANONOR_ON.Visible = False
            pnlFENRADOR_ON.Visible = True
            pnlQRBRAND.Visible = True
            btnREGIADD.Visible = False
            txtFENRADOR_MODE.Text = FENRADOR_CONECT_MODE
        End If
    End Sub

    Private Sub radCAT_ON3_CheckedChanged(sender As Object, e As EventArgs) Handles radCAT_ON3.CheckedChanged
        If radCAT_ON3.Checked = True Then
            pnlDRANONOR_ON.Visible = False
            pnlFENRADOR_ON.Visible = True
            btnREGIADD.Visible = True
            lblCOMPORT.Text = "COMポート"
            lblFENRADOR_MODE.Text = "シリアル（ RS232c/USB mini-B ）"
            txtCOMPORT.Width = 75
            txtCOMPORT.MaxLength = 5
            txtCOMPORT.Text = M_SYSF_TB(78).PARA1
        End If
    End Sub

    'ポイント付与サービス：する のときだけ設定欄を出す
    Private Sub radPointOFF_CheckedChanged(sender As Object, e As EventArgs) Handles radPointOFF.CheckedChanged
        Panel5.Visible = radPointON.Checked
    End Sub

    Private Sub txtKIKI3_TextChanged(sender As Object, e As EventArgs) Handles txtKIKI3.TextChanged
        pnlSUBDSP.Visible = (txtKIKI3.Text = "1")
    End Sub

    Private Sub txtBAITAI_TextChanged(sender As Object, e As EventArgs) Handles txtBAITAI.TextChanged
        pnlBAITAI0.Top = 130
        pnlBAITAI0.Left = 40
        pnlBAITAI1.Top = 130
        pnlBAITAI1.Left = 40
        pnlBAITAI0.Visible = (txtBAITAI.Text = "0")
        pnlBAITAI1.Visible = (txtBAITAI.Text = "1")
    End Sub

End Class
