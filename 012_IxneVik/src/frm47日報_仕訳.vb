' Exports journal data built from daily reports to a file. On load, the form proposes a date range
' and a save path. The start is the first D0010 date after the date stored in
' M_SYSF_TB(115).PARA4, and the end is the latest D0010. The create button, or F12 or the numpad
' plus key, validates the settings, extracts rows with D_NIPO_SIWAKE_GETALL and writes them with
' SHIWAKE_DATA_SAKUSEI. After a successful run it saves the path and end date, so the next load
' starts after the last exported day.
Imports ADODB
Public Class frm47日報_仕訳

    Private Sub frm47日報_仕訳_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '作成期間　初期表示
        Dim startDate As String = ""
        Dim endDate As String = ""
        Dim SQLSTR As String = ""
        Dim RSTBL As ADODB.Recordset

        '開始日付
        If M_SYSF_TB(115).PARA4 = "" Then
            ' With no recorded last export date, the earliest date in D_NIPO becomes the start.
            SQLSTR = "SELECT D0010 FROM D_NIPO GROUP BY D0010 ORDER BY D0010"

        Else
            ' The strict comparison skips the day already exported. D0010 is compared as text, so
            ' yyyyMMdd order matches date order; for example, PARA4 "20240331" yields the first
            ' date from "20240401" on.
            SQLSTR = "SELECT D0010 FROM D_NIPO WHERE D0010 > '" & Replace(M_SYSF_TB(115).PARA4, "'", "''") & "' GROUP BY D0010 ORDER BY D0010"

        End If

        'SQL実行
        RSTBL = MSTDB.Execute(SQLSTR)

        'マスタデータの取得
        If Not RSTBL.EOF Then
            ' Only the first row is read, and a null leaves the date empty.
            If Not IsDBNull(RSTBL.Fields("D0010").Value) Then
                startDate = RSTBL.Fields("D0010").Value
            End If
        End If
        RSTBL.Close()

        '終了日付
        SQLSTR = "SELECT D0010 FROM D_NIPO GROUP BY D0010 ORDER BY D0010 DESC"

        'SQL実行
        RSTBL = MSTDB.Execute(SQLSTR)

        'マスタデータの取得
        If Not RSTBL.EOF Then
            If Not IsDBNull(RSTBL.Fields("D0010").Value) Then
                endDate = RSTBL.Fields("D0010").Value
            End If
        End If
        RSTBL.Close()

        lblFORMAT.Text = " " & M_SYSF_TB(113).PARA1

        ' Both dates must exist and the start must not be after the end, or the pickers keep their
        ' existing values. Once every day has been exported, the start query returns no row and no
        ' range is filled.
        If startDate <> "" And endDate <> "" Then
            If startDate <= endDate Then
                ' Mid slices the eight-character yyyyMMdd text, so "20240401" becomes
                ' "2024/04/01".
                txtDATE1.Value = Mid(startDate, 1, 4) & "/" & Mid(startDate, 5, 2) & "/" & Mid(startDate, 7, 2)
                txtDATE2.Value = Mid(endDate, 1, 4) & "/" & Mid(endDate, 5, 2) & "/" & Mid(endDate, 7, 2)
            End If
        End If

        ' The last used path (PARA3) takes priority over PARA2.
        If M_SYSF_TB(115).PARA3 <> "" Then
            txtSAVE_PATH.Text = M_SYSF_TB(115).PARA3
        ElseIf M_SYSF_TB(115).PARA2 <> "" Then
            txtSAVE_PATH.Text = M_SYSF_TB(115).PARA2
        Else
            txtSAVE_PATH.Text = ""
        End If

        lblERRMSG.Text = ""

    End Sub


    Private Sub frm47日報_仕訳_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        Select Case e.KeyData
            Case Keys.Escape
                Call btnCANCEL_Click(sender, e)
            Case Keys.Add, Keys.F12
                Call btnSAKUSEI_Click(sender, e)
        End Select

    End Sub

    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        Call HELP_GAMEN(lblTITLE.Text, "H04_03Y.pdf")
    End Sub

#Region "ボタン押下"

    '********************************************************************************
    '　仕訳データ作成
    '********************************************************************************
    Private Sub btnSAKUSEI_Click(sender As Object, e As EventArgs) Handles btnSAKUSEI.Click

        lblERRMSG.Text = ""

        '仕訳データ作成
        If M_SYSF_TB(113).PARA1 = KAIKEI_TKC Then
            ' For the KAIKEI_TKC format, PARA2 of entry 116 must be set before anything is
            ' written.
            If M_SYSF_TB(116).PARA2 = "" Then
                lblERRMSG.Text = "関与先コードが未設定です。"
                Exit Sub
            End If
        End If

        'システムマスタをグローバル変数へ移送（基本項目は常に最新とする）
        M_SYSF_TB(115).PARA3 = txtSAVE_PATH.Text
        W_SYSF_TB(0) = M_SYSF_TB(115) : W_SYSF_CNT = 1
        Call M_SYSF_UPD(0)

        '条件
        Dim SDATE As String = txtDATE1.Value.ToString("yyyyMMdd") '期間FROM
        Dim EDATE As String = txtDATE2.Value.ToString("yyyyMMdd") '期間TO

        '日報から仕訳データを取得する
        If D_NIPO_SIWAKE_GETALL(SDATE, EDATE, M_SYSF_TB(113).PARA3, M_SYSF_TB(113).PARA2) = False Then
            lblERRMSG.Text = "仕訳データの抽出に失敗しました。"
            Exit Sub
        End If

        'データが無い場合
        If D_NIPO_COUNT = 0 Then
            lblERRMSG.Text = "該当する仕訳データがありません。"
            Exit Sub
        End If

        Try
            If txtSAVE_PATH.Text = "" Then
                lblERRMSG.Text = "出力ファイルを指定してください。"
                Exit Sub
            End If

            ' Only drive-letter paths pass; "C:\out\a.csv" gives ":\" for characters 2–3, while a
            ' path starting "\\" fails.
            If Mid(txtSAVE_PATH.Text, 2, 2) <> ":\" Then
                lblERRMSG.Text = "出力ファイルを指定が不正です。"
                Exit Sub
            End If

            ' The first three characters form the drive root, such as "C:\".
            If Not System.IO.Directory.Exists(Mid(txtSAVE_PATH.Text, 1, 3)) Then
                lblERRMSG.Text = "指定したドライブが見つかりません。"
                Exit Sub
            End If

            ' Opening with append False creates or empties the file. Any exception here is
            ' reported as the file being in use, including a missing folder or denied access.
            Dim dt1 As New System.IO.StreamWriter(txtSAVE_PATH.Text, False, System.Text.Encoding.GetEncoding("shift_jis"))
            dt1.Close()

        Catch ex As Exception
            lblERRMSG.Text = "出力ファイルが使用中です。確認してください。"
            Exit Sub

        End Try

        '************************************************************************************
        '　仕訳データ作成
        '************************************************************************************
        If SHIWAKE_DATA_SAKUSEI(M_SYSF_TB(113).PARA1, txtSAVE_PATH.Text) = False Then
            lblERRMSG.Text = "仕訳データの出力に失敗しました。"
            Exit Sub
        Else
            ' These globals are filled before the dialog opens.
            frm91KAKUNIN_TITLE = "結果"
            frm91KAKUNIN_MSG1 = "仕訳データを出力しました。"
            frm91KAKUNIN_MSG2 = ""
            frm91KAKUNIN_MSG3 = ""

            SYS_BLACK1100_FORM = "frm91KAKUNIN"
            Dim frm As New frm03BACKFRM2
            frm.ShowDialog()

        End If

        ' These values are stored only after a successful export, so the next load's start query
        ' begins after this end date.
        M_SYSF_TB(115).PARA3 = txtSAVE_PATH.Text
        M_SYSF_TB(115).PARA4 = txtDATE2.Value.ToString("yyyyMMdd")
        W_SYSF_TB(0) = M_SYSF_TB(115) : W_SYSF_CNT = 1
        Call M_SYSF_UPD(0)

        Me.Close()

    End Sub

    '********************************************************************************
    '　キャンセル
    '********************************************************************************
    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Me.Close()
    End Sub

    '********************************************************************************
    '　ファイル選択(ボタン)　押下
    '********************************************************************************
    Private Sub btnDLOG1_Click(sender As Object, e As EventArgs) Handles btnDLOG1.Click

        Dim sfd As New System.Windows.Forms.SaveFileDialog()

        ' The default file name and filter depend on the export format in entry 113.
        If M_SYSF_TB(113).PARA1 = KAIKEI_TKC Then
            sfd.FileName = "仕訳データ.slp"
            sfd.Filter = "SLPファイル(*.slp)|*.slp"
        Else
            sfd.FileName = "仕訳データ.csv"
            sfd.Filter = "CSVファイル(*.csv)|*.csv"
        End If

        ' If the path names an existing folder, that folder is used. Otherwise the text up to the
        ' last backslash is used, so "D:\exp\a.csv" opens "D:\exp\".
        If txtSAVE_PATH.Text = "" Then
            sfd.InitialDirectory = "C:\"
        ElseIf System.IO.Directory.Exists(txtSAVE_PATH.Text) Then
            sfd.InitialDirectory = txtSAVE_PATH.Text
        Else
            sfd.InitialDirectory = Mid(txtSAVE_PATH.Text, 1, InStrRev(txtSAVE_PATH.Text, "\"))
        End If

        sfd.FilterIndex = 1
        sfd.Title = "保存先のファイルを指定してください"
        sfd.RestoreDirectory = True

        If sfd.ShowDialog() = DialogResult.OK Then
            txtSAVE_PATH.Text = sfd.FileName
        End If

    End Sub

#End Region

End Class
