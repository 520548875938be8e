' Lets the user pick a CSV or text file, previews its rows in a list view, and hands them to a
' save routine chosen by import title. Settings live in one shared record,
' M_SYSF_TB(SYS_IMP_SYSFKEY). PARA1 holds the last file path plus a header flag, PARA2 the list
' column widths, and PARA3/PARA4 the values of the item text boxes. Load restores these into the
' form, the import button refreshes PARA1 and fills the preview, and the close button writes PARA2
' to PARA4 back and persists the whole record. The import button enables Save only after a file
' has been read.
Imports System.IO
Imports System.Text
Partial Public Class frm94IMPORT
    Inherits System.Windows.Forms.Form

    Private Sub frm94IMPORT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lblTITLE.Text = SYS_IMP_TITLE
        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME      '呼出し元の画面名を退避して、後で戻す
        SYS_FORM_NAME = Me.Name

        ' A value of "1" in system record 15 keeps the import form above other windows.
        If M_SYSF_TB(15).PARA1 = "1" Then Me.TopMost = True
        Gamen_Resize(Me)

        ' The control arrays must exist before the loops below index them.
        HAIRETSU_SETTEI()

        Dim i As Integer
        For i = 0 To 19                                     ' 処理名称をクリア
            lblKOUMOKU(i).Text = ""
            txtKOUMOKU(i).Text = ""
            lblKOUMOKU(i).Visible = False
            txtKOUMOKU(i).Visible = False
            txtVALUE(i).Visible = False
        Next i

        ' PARA3 fills the txtKOUMOKU boxes and PARA4 the txtVALUE boxes. btnCLOSE_Click saves them
        ' with the same mapping, so the values round-trip.
        Dim VALUES() As String = M_SYSF_TB(SYS_IMP_SYSFKEY).PARA3.Split(",")
        Dim KOMOKU() As String = M_SYSF_TB(SYS_IMP_SYSFKEY).PARA4.Split(",")

        For i = 0 To SYS_IMP_KOMOKU_CNT - 1
            Me.lblKOUMOKU(i).Visible = True
            Me.txtKOUMOKU(i).Visible = True
            Me.txtVALUE(i).Visible = True
            Me.lblKOUMOKU(i).Text = SYS_IMP_KOMOKU(i)
            ' Saved values are applied only when PARA3 has at least one entry per item. Close
            ' writes a trailing comma, so a list saved for 3 items ("a,b,c,") splits into 4
            ' entries and passes. An empty PARA3 splits into 1 entry and leaves the boxes blank.
            If VALUES.Length >= SYS_IMP_KOMOKU_CNT Then
                Me.txtKOUMOKU(i).Text = VALUES(i)
                Me.txtVALUE(i).Text = KOMOKU(i)
            End If
        Next

        '-----------------ファイルインポート用で保存された項目を読込む
        FILE_INFO = M_SYSF_TB(SYS_IMP_SYSFKEY).PARA1.Split(",")
        ' When the remembered file no longer exists, the path becomes the desktop folder.
        ' File.Exists is False for a folder, so btnIMPORT_Click will then open the dialog at C:\.
        If Not File.Exists(FILE_INFO(0)) Then
            FILE_INFO(0) = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        End If
        ' The second field is the header flag written by btnIMPORT_Click: "1" means the file has
        ' no title row, and anything else means it has one. With no saved flag the check box keeps
        ' its designer state.
        If FILE_INFO.Length = 2 Then
            If FILE_INFO(1) = "1" Then
                chkTITLE.Checked = False
            Else
                chkTITLE.Checked = True
            End If
        End If

        ' Only the delete-option caption and panel differ by import type. For OTC master and
        ' facility patient imports, value boxes 0, 1, 3 and 6 are greyed. Titles not listed keep
        ' the default caption.
        Select Case SYS_IMP_TITLE
            Case "ＯＴＣ商品マスタインポート", "施設患者インポート"
                lblDELMSG.Text = "　既存データの削除"
                Me.txtVALUE(0).BackColor = Color.LightGray
                Me.txtVALUE(1).BackColor = Color.LightGray
                Me.txtVALUE(3).BackColor = Color.LightGray
                Me.txtVALUE(6).BackColor = Color.LightGray

            Case "棚卸データインポート", "入庫データインポート", "出庫データインポート"
                lblDELMSG.Text = "　未確定データの削除"

            Case "患者情報インポート"
                pnlDELKBN.Visible = False

            Case Else
                Exit Sub
        End Select

    End Sub

    Private Sub HAIRETSU_SETTEI()
        ' ReDim (20) gives 21 slots; indexes 0-19 are filled and slot 20 stays Nothing.
        ReDim lblKOUMOKU(20)                   ' テキストボックス配列の確保
        lblKOUMOKU(0) = lblKOU01
        lblKOUMOKU(1) = lblKOU02
        lblKOUMOKU(2) = lblKOU03
        lblKOUMOKU(3) = lblKOU04
        lblKOUMOKU(4) = lblKOU05
        lblKOUMOKU(5) = lblKOU06
        lblKOUMOKU(6) = lblKOU07
        lblKOUMOKU(7) = lblKOU08
        lblKOUMOKU(8) = lblKOU09
        lblKOUMOKU(9) = lblKOU10
        lblKOUMOKU(10) = lblKOU11
        lblKOUMOKU(11) = lblKOU12
        lblKOUMOKU(12) = lblKOU13
        lblKOUMOKU(13) = lblKOU14
        lblKOUMOKU(14) = lblKOU15
        lblKOUMOKU(15) = lblKOU16
        lblKOUMOKU(16) = lblKOU17
        lblKOUMOKU(17) = lblKOU18
        lblKOUMOKU(18) = lblKOU19
        lblKOUMOKU(19) = lblKOU20

        ReDim txtKOUMOKU(20)                   ' テキストボックス配列の確保
        txtKOUMOKU(0) = txtKOU01
        txtKOUMOKU(1) = txtKOU02
        txtKOUMOKU(2) = txtKOU03
        txtKOUMOKU(3) = txtKOU04
        txtKOUMOKU(4) = txtKOU05
        txtKOUMOKU(5) = txtKOU06
        txtKOUMOKU(6) = txtKOU07
        txtKOUMOKU(7) = txtKOU08
        txtKOUMOKU(8) = txtKOU09
        txtKOUMOKU(9) = txtKOU10
        txtKOUMOKU(10) = txtKOU11
        txtKOUMOKU(11) = txtKOU12
        txtKOUMOKU(12) = txtKOU13
        txtKOUMOKU(13) = txtKOU14
        txtKOUMOKU(14) = txtKOU15
        txtKOUMOKU(15) = txtKOU16
        txtKOUMOKU(16) = txtKOU17
        txtKOUMOKU(17) = txtKOU18
        txtKOUMOKU(18) = txtKOU19
        txtKOUMOKU(19) = txtKOU20

        ReDim txtVALUE(20)                   ' テキストボックス配列の確保
        txtVALUE(0) = txtVAL01
        txtVALUE(1) = txtVAL02
        txtVALUE(2) = txtVAL03
        txtVALUE(3) = txtVAL04
        txtVALUE(4) = txtVAL05
        txtVALUE(5) = txtVAL06
        txtVALUE(6) = txtVAL07
        txtVALUE(7) = txtVAL08
        txtVALUE(8) = txtVAL09
        txtVALUE(9) = txtVAL10
        txtVALUE(10) = txtVAL11
        txtVALUE(11) = txtVAL12
        txtVALUE(12) = txtVAL13
        txtVALUE(13) = txtVAL14
        txtVALUE(14) = txtVAL15
        txtVALUE(15) = txtVAL16
        txtVALUE(16) = txtVAL17
        txtVALUE(17) = txtVAL18
        txtVALUE(18) = txtVAL19
        txtVALUE(19) = txtVAL20

    End Sub

    Private Sub btnIMPORT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIMPORT.Click

        lblERRMSG.Text = ""

        Dim OpenFileDialog1 As OpenFileDialog


        Try
            ' FILE_INFO(0) holds the last chosen file or, when Load found it missing, the desktop
            ' folder.
            Dim FileOpen As String = FILE_INFO(0)

            OpenFileDialog1 = New OpenFileDialog

            ' An empty PARA1 in system record 208 turns off remembering the file, so the dialog
            ' always opens at C:\ with no file name.
            If M_SYSF_TB(208).PARA1 = "" Then
                OpenFileDialog1.FileName = ""
                OpenFileDialog1.InitialDirectory = "C:\"
            Else
                If Not File.Exists(FileOpen) Then
                    OpenFileDialog1.FileName = ""
                    OpenFileDialog1.InitialDirectory = "C:\"
                Else
                    OpenFileDialog1.FileName = System.IO.Path.GetFileName(FileOpen)
                    OpenFileDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(FileOpen)
                End If
            End If

            OpenFileDialog1.Filter = _
                "ＣＳＶファイル(*.csv)|*.csv|テキストファイル(*.txt)|*.txt"
            'ダイアログのタイトル
            OpenFileDialog1.Title = "インポートするファイルを選択してください"

            'ダイアログを表示する
            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If chkTITLE.Checked = True Then
                    ' The suffix is the header flag read back in Load: ",0" with a title row, ",1"
                    ' without. It reaches storage only when btnCLOSE_Click persists the record.
                    M_SYSF_TB(SYS_IMP_SYSFKEY).PARA1 = OpenFileDialog1.FileName + ",0"
                Else
                    M_SYSF_TB(SYS_IMP_SYSFKEY).PARA1 = OpenFileDialog1.FileName + ",1"
                End If
                ' The chosen file is the one the save reads.
                FILE_INFO(0) = OpenFileDialog1.FileName

                '  Shift JISで読み込む
                Dim sr As New StreamReader(OpenFileDialog1.FileName, System.Text.Encoding.Default)

                ' len counts the lines read so far, so a value of 1 marks the first line of the
                ' file.
                Dim len As Integer = 0

                '一覧クリア
                lvwImportDataList.Items.Clear()
                ' Columns are rebuilt from the new file's first row, so the previous file's
                ' columns are dropped.
                lvwImportDataList.Columns.Clear()

                ' Peek returns -1 at end of stream, which ends the loop after the last line.
                Do While sr.Peek() >= 0
                    'CSVファイルの1行をカンマで分割する
                    csvSplit(sr.ReadLine())

                    ' intKOUMOKUSU is overwritten on every row, so it ends as the field count of
                    ' the last row read.
                    Dim buf(CSV_DATA.Length) As String
                    ' buf now refers to the array csvSplit left in CSV_DATA, and the array
                    ' allocated on the line above is discarded.
                    buf = CSV_DATA
                    len = len + 1
                    intKOUMOKUSU = buf.Length

                    '表題レコードの場合
                    If len = 1 Then
                        ' PARA2 holds widths saved by btnCLOSE_Click with a trailing comma. A list
                        ' saved for the same field count therefore has one more entry than the
                        ' row, and the saved widths are used. A shorter list falls back to 100 for
                        ' every column.
                        Dim WID_SU() As String = M_SYSF_TB(SYS_IMP_SYSFKEY).PARA2.Split(",")
                        If chkTITLE.Checked = True Then
                            For i = 0 To intKOUMOKUSU - 1
                                If WID_SU.Length < buf.Length Then
                                    lvwImportDataList.Columns.Add(CStr(i + 1) + ":" + buf(i), 100, HorizontalAlignment.Left)       '項目名
                                Else
                                    If WID_SU(i) = "" Then
                                        WID_SU(i) = "100"
                                    End If
                                    ' The string width is converted for the comparison. A saved
                                    ' "80" is raised to 100, while "150" is kept. A non-numeric
                                    ' entry raises an exception that the Catch reports.
                                    If WID_SU(i) < 100 Then
                                        lvwImportDataList.Columns.Add(CStr(i + 1) + ":" + buf(i), 100, HorizontalAlignment.Left)       '項目名
                                    Else
                                        lvwImportDataList.Columns.Add(CStr(i + 1) + ":" + buf(i), WID_SU(i), HorizontalAlignment.Left)       '項目名
                                    End If
                                End If
                            Next
                        Else
                            ' Without a title row the columns are only numbered, and the first row
                            ' is also shown as data.
                            For i = 0 To intKOUMOKUSU - 1
                                If WID_SU.Length < buf.Length Then
                                    lvwImportDataList.Columns.Add(CStr(i + 1), 100, HorizontalAlignment.Left)       '項目名
                                Else
                                    If WID_SU(i) = "" Then
                                        WID_SU(i) = "100"
                                    End If
                                    If WID_SU(i) < 100 Then
                                        lvwImportDataList.Columns.Add(CStr(i + 1), 100, HorizontalAlignment.Left)       '項目名
                                    Else
                                        lvwImportDataList.Columns.Add(CStr(i + 1), WID_SU(i), HorizontalAlignment.Left)       '項目名
                                    End If
                                End If
                            Next

                            '最初のレコードもデータなので2行目から
                            Dim lvi As ListViewItem
                            lvi = New ListViewItem(buf(0))
                            ' Turning this off lets each sub item keep its own colours and font
                            ' instead of the row's.
                            lvi.UseItemStyleForSubItems = False

                            For i = 1 To buf.Length - 1
                                lvi.SubItems.Add(buf(i))
                            Next
                            lvwImportDataList.Items.Add(lvi)
                        End If

                    Else            '最初のレコードもデータなので2行目から
                        Dim lvi As ListViewItem
                        lvi = New ListViewItem(buf(0))
                        lvi.UseItemStyleForSubItems = False

                        For i = 1 To buf.Length - 1
                            lvi.SubItems.Add(buf(i))
                        Next
                        lvwImportDataList.Items.Add(lvi)
                    End If


                Loop

                sr.Close()


                ' Save is enabled only once every line has been read without an exception.
                btnHOZON.Enabled = True

            End If


        Catch ex As Exception
            ' A failure while choosing, reading or listing the file is reported here and does not
            ' enable Save.
            Call ERROR_MESSAGE("", "btnIMPORT_Click", ex.Message)
        End Try

    End Sub

    Private Sub btnCLOSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCLOSE.Click

        Try


            ' Widths are saved only when rows were loaded, so closing without a preview keeps the
            ' previous widths.
            If lvwImportDataList.Items.Count > 0 Then
                M_SYSF_TB(SYS_IMP_SYSFKEY).PARA2 = ""
                For i = 0 To lvwImportDataList.Columns.Count - 1
                    M_SYSF_TB(SYS_IMP_SYSFKEY).PARA2 &= lvwImportDataList.Columns(i).Width & ","
                Next
            End If


            ' Each value is followed by a comma, which Load relies on when it checks the entry
            ' count.
            M_SYSF_TB(SYS_IMP_SYSFKEY).PARA3 = ""
            M_SYSF_TB(SYS_IMP_SYSFKEY).PARA4 = ""
            For i = 0 To SYS_IMP_KOMOKU_CNT - 1
                M_SYSF_TB(SYS_IMP_SYSFKEY).PARA3 &= txtKOUMOKU(i).Text + ","
                M_SYSF_TB(SYS_IMP_SYSFKEY).PARA4 &= txtVALUE(i).Text + ","
            Next

        Catch ex As Exception
            Call ERROR_MESSAGE("", "btnCLOSE_Click", ex.Message)
        End Try

        ' This runs even if the Try failed. The record, including the PARA1 path set by
        ' btnIMPORT_Click, is copied to work slot 0, and M_SYSF_UPD(0) is called with W_SYSF_CNT
        ' set to 1.
        W_SYSF_TB(0) = M_SYSF_TB(SYS_IMP_SYSFKEY)
        W_SYSF_CNT = 1
        M_SYSF_UPD(0)

        Me.Close()

    End Sub

    Private Sub btnHOZON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHOZON.Click

        Dim i As Integer
        ' Both counters are reset before the save routine runs, so the screens shown afterwards
        ' reflect only this run.
        SYS_IMP_KENSU = 0
        SYS_IMP_ERROR = 0

        ' A title without a case here saves nothing but still shows the confirmation screen.
        Select Case SYS_IMP_TITLE                           '処理名称

            Case "ＯＴＣ商品マスタインポート"

                ' Only the OTC master routine returns a result. On False, neither the confirmation
                ' nor the error screen is shown.
                If SYOHIN_MASTER_HOZON() = False Then
                    Exit Sub
                End If

            Case "入庫データインポート", "出庫データインポート"

                NYUSYUKKO_DATA_HOZON()

            Case "棚卸データインポート"

                TANAOROSHI_DATA_HOZON()

            Case "棚番データインポート"

                TANABAN_DATA_HOZON()

            Case "施設患者インポート"


                KANJYA_DATA_HOZON()

            Case "患者情報インポート"

                KANJYA_JYOHOU_HOZON()

            Case "ポイント会員マスタインポート"

                POINT_KAIIN_HOZON()

        End Select


        ' frm03BACKFRM2 is shown modally after SYS_BLACK1100_FORM is set to the confirmation form
        ' name.
        SYS_BLACK1100_FORM = "frm91KAKUNIN"             '確認事項後の戻り画面
        Dim Fm As frm03BACKFRM2 = New frm03BACKFRM2()
        Fm.ShowDialog()

        ' The error list opens only when the save routine counted at least one failure in
        ' SYS_IMP_ERROR.
        If SYS_IMP_ERROR > 0 Then
            Dim Fm2 As frm94IMPORT_ERROR = New frm94IMPORT_ERROR
            Fm2.ShowDialog()
        End If

    End Sub

End Class
