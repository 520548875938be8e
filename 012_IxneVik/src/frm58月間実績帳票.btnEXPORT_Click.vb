' Exports the report named in SYS_PRINT_MODE as a Shift_JIS CSV file when the export button is
' clicked. The click first runs PrintDataSyukei and then asks for a save path. The folder of that
' path is remembered in the system settings row M_SYSF_TB(28). One writer is then opened, and a
' Select Case on the report name decides the layout. Most reports first call their own aggregation
' function and then copy the shared globals PRT_RETSU (column names) and PRT_PRTDATA
' (row-by-column cells) into lines; a few read HOUSYU_SYUKEI or a recordset instead, and some
' write only header rows. A failed aggregation puts SYS_PRINT_ERROR in lblERRMSG and skips the
' confirmation dialog shown at the end.
Partial Public Class frm58月間実績帳票
    Inherits Form

    ''' <summary>
    ''' Runs the whole export on the UI thread. The wait cursor covers only the first aggregation;
    ''' the dialog, the report-specific aggregation and the writing all happen afterwards under the
    ''' normal cursor. Any exception that no branch catches ends the export through the single Catch
    ''' at the bottom.
    ''' </summary>
    Private Sub btnEXPORT_Click(sender As Object, e As EventArgs) Handles btnEXPORT.Click
        ' Only the 売掛金一覧 branch fills this, with the row index, a colon and the row's cells. The
        ' outer Catch appends it to the error text so the row in progress can be identified. In
        ' every other branch it stays unassigned, and VB concatenation treats that Nothing as an
        ' empty string.
        Dim MSG As String

        Try
            ' PRT_MODE is set to "EXPORT" before PrintDataSyukei is called and keeps that value
            ' after the handler ends.
            PRT_MODE = "EXPORT"
            Cursor = Cursors.WaitCursor
            ' When PrintDataSyukei returns False, the handler stops before any dialog opens or any
            ' file is created. The cursor is reset both on this path and on the path just below.
            If PrintDataSyukei() = False Then
                Cursor = Cursors.Default
                Exit Sub
            End If
            Cursor = Cursors.Default

            Dim saveFileDialog1 As New SaveFileDialog()
            ' The suggested file name is the report name plus ".csv", so the same text that
            ' selects the branch below also names the file.
            saveFileDialog1.FileName = SYS_PRINT_MODE & ".csv"
            '初期表示するディレクトリ　指定しないとマイドキュメント
            If M_SYSF_TB(28).PARA1 = "" Then
                saveFileDialog1.InitialDirectory = "C:\"
            Else
                If System.IO.Directory.Exists(M_SYSF_TB(28).PARA1) = False Then
                    saveFileDialog1.InitialDirectory = "C:\"
                Else
                    saveFileDialog1.InitialDirectory = M_SYSF_TB(28).PARA1
                End If
            End If
            '　[ファイルの種類]に表示されるフィルタ
            saveFileDialog1.Filter =
                "csvファイル(*.csv)|*.csv"
            'タイトルを設定する
            saveFileDialog1.Title = "保存するファイル名を入力してください"
            '　保存ダイアログを表示する
            saveFileDialog1.RestoreDirectory = True
            ' RestoreDirectory, set just above, puts the process's current directory back after
            ' the dialog closes. Only OK continues; Cancel skips the settings update, the writing
            ' and the confirmation, and no file is created.
            If saveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                ' The chosen folder is stored back into row 28 before any writing, so it is kept
                ' even if the export fails later. The row is copied into slot 0 of W_SYSF_TB with
                ' W_SYSF_CNT set to 1, and M_SYSF_UPD(0) is called with that single entry.
                M_SYSF_TB(28).PARA1 = System.IO.Path.GetDirectoryName(saveFileDialog1.FileName)
                W_SYSF_TB(0) = M_SYSF_TB(28)
                W_SYSF_CNT = 1
                Call M_SYSF_UPD(0)

                Dim WK_DATA As String
                ' Append is False, so an existing file of the same name is overwritten. Using
                ' disposes the writer on every exit, including Exit Sub and exceptions. On those
                ' paths the file keeps whatever was written before the exit; after a failed
                ' aggregation that is nothing, because every such call comes first in its branch.
                Using writer As New System.IO.StreamWriter(
                    saveFileDialog1.FileName, False,
                    System.Text.Encoding.GetEncoding("shift_jis"))

                ' Each report name has its own layout. A name that matches no Case writes nothing,
                ' yet the empty file is still closed and the confirmation is still shown.
                Select Case SYS_PRINT_MODE
                    Case "レジ日計表（A4版）"
                        ' The receipt size and the two SYS_TENKEN globals are set before
                        ' レジ日計表_データ作成 is called. That routine receives the open writer and
                        ' produces this report's lines itself.
                        SET_RECEIPT_SIZE(48)
                        SYS_TENKEN_WIDTH = &HCD
                        SYS_TENKEN_KUBUN = 1
                        Call レジ日計表_データ作成(writer)
                    Case "現金出納帳"
                        ' Like every later aggregation call, a result other than 0 counts as
                        ' failure: SYS_PRINT_ERROR is shown and Exit Sub leaves, which still
                        ' closes the writer but skips the confirmation.
                        If 現金出納帳_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE) <> 0 Then
                            lblERRMSG.Text = SYS_PRINT_ERROR
                            Exit Sub
                        End If

                        ' Writes two title lines: the report name, then the two condition texts
                        ' with two commas between them, so SYS_PRINT_JYOKEN2 lands in column C.
                        writer.WriteLine(SYS_PRINT_MODE)
                        writer.WriteLine(SYS_PRINT_JYOKEN & ",," & SYS_PRINT_JYOKEN2)

                        WK_DATA = ""
                        ' The header row lists the trimmed column names, each followed by a comma.
                        ' Every header and data line in this report therefore ends with a trailing
                        ' comma and one empty last column.
                        For I = 0 To PRT_RETSU_CNT - 1
                            WK_DATA = WK_DATA & Trim(PRT_RETSU(I).RNAME) & ","
                        Next
                        writer.WriteLine(WK_DATA)

                        For J = 0 To PRT_PRTDATA_CNT - 1
                            WK_DATA = ""
                            For I = 0 To PRT_RETSU_CNT - 1
                                ' Columns whose RALGN is "R" go through CInt, which rounds with
                                ' ties to even ("10.5" becomes 10, "11.5" becomes 12). CInt throws
                                ' on empty or non-numeric text, and that exception reaches the
                                ' outer Catch and ends the export. Other columns are copied as
                                ' stored.
                                If PRT_RETSU(I).RALGN = "R" Then
                                    WK_DATA = WK_DATA & CInt(PRT_PRTDATA(J, I)) & ","
                                Else
                                    WK_DATA = WK_DATA & PRT_PRTDATA(J, I) & ","
                                End If
                            Next
                            writer.WriteLine(WK_DATA)
                        Next
                    Case "仕入月報"
                        ' Only two header rows are written for this report. The first leaves
                        ' column A empty, puts PRT_RETSU_TITLE in column B and the column codes
                        ' from column C on. The second puts 店舗コード and 店舗名 in A and B, so each
                        ' column name sits directly under its code.
                        WK_DATA = ""
                        WK_DATA = WK_DATA & ","
                        WK_DATA = WK_DATA & PRT_RETSU_TITLE & ","

                        For I = 0 To PRT_RETSU_CNT - 1
                            WK_DATA = WK_DATA & PRT_RETSU(I).RCODE & ","
                        Next
                        writer.WriteLine(WK_DATA)

                        WK_DATA = ""
                        WK_DATA = WK_DATA & "店舗コード,"
                        WK_DATA = WK_DATA & "店舗名,"
                        For I = 0 To PRT_RETSU_CNT - 1
                            WK_DATA = WK_DATA & PRT_RETSU(I).RNAME & ","
                        Next
                        writer.WriteLine(WK_DATA)

                    Case "月間実績集計"
                        ' Writes a single line whose first cell is empty and whose second is the
                        ' store label.
                        WK_DATA = ""
                        WK_DATA = WK_DATA & ",店 舗"
                        writer.WriteLine(WK_DATA)

                    Case "売上仕入月報"
                        ' Only this header line is written; each of the thirteen labels ends with
                        ' a comma.
                        WK_DATA = ""
                        WK_DATA = WK_DATA & "店コード,"
                        WK_DATA = WK_DATA & "店名,"
                        WK_DATA = WK_DATA & "区分,"
                        WK_DATA = WK_DATA & "調剤目標,"
                        WK_DATA = WK_DATA & "調剤実績,"
                        WK_DATA = WK_DATA & "調剤達成率,"
                        WK_DATA = WK_DATA & "ＯＴＣ目標,"
                        WK_DATA = WK_DATA & "ＯＴＣ実績,"
                        WK_DATA = WK_DATA & "ＯＴＣ達成率,"
                        WK_DATA = WK_DATA & "合計目標,"
                        WK_DATA = WK_DATA & "合計実績,"
                        WK_DATA = WK_DATA & "合計達成率,"
                        WK_DATA = WK_DATA & "売上－仕入,"
                        writer.WriteLine(WK_DATA)
                    Case "日別調剤報酬", "薬剤師別実績", "医療機関別実績"
                        ' The initial value 1 is replaced when the For below assigns 0 to WK_CNT.
                        Dim WK_CNT As Integer = 1

                        writer.WriteLine(SYS_PRINT_MODE)
                        writer.WriteLine(SYS_PRINT_JYOKEN & ",," & SYS_PRINT_JYOKEN2)

                        WK_DATA = ""
                        WK_DATA = WK_DATA & "店名,"
                        WK_DATA = WK_DATA & "店コード,"
                        ' 薬剤師別実績 and 医療機関別実績 each add a name column plus 構成比率, while 日別調剤報酬 adds
                        ' only the date column. Its header therefore has 12 columns against 13 for
                        ' the other two.
                        Select Case SYS_PRINT_MODE
                            Case "日別調剤報酬"
                                WK_DATA = WK_DATA & "日付（曜日）,"
                            Case "薬剤師別実績"
                                WK_DATA = WK_DATA & "薬剤師名,"
                                WK_DATA = WK_DATA & "構成比率,"
                            Case "医療機関別実績"
                                WK_DATA = WK_DATA & "医療機関名,"
                                WK_DATA = WK_DATA & "構成比率,"
                        End Select
                        WK_DATA = WK_DATA & "受付回数,"
                        WK_DATA = WK_DATA & "レセ件数,"
                        WK_DATA = WK_DATA & "調剤技術料,"
                        WK_DATA = WK_DATA & "薬学管理料,"
                        WK_DATA = WK_DATA & "薬剤料,"
                        WK_DATA = WK_DATA & "特保医療材料料,"
                        WK_DATA = WK_DATA & "合計点数,"
                        WK_DATA = WK_DATA & "患者負担金,"
                        WK_DATA = WK_DATA & "請求額"
                        writer.WriteLine(WK_DATA)

                        ' Writes one line per entry of HOUSYU_SYUKEI, up to HOUSYU_SYUKEI_CNT
                        ' entries. This branch calls no aggregation of its own and reads the array
                        ' as it stands.
                        For WK_CNT = 0 To HOUSYU_SYUKEI_CNT - 1
                            WK_DATA = ""
                            WK_DATA = WK_DATA & HOUSYU_SYUKEI(WK_CNT).M0010 & ","
                            WK_DATA = WK_DATA & HOUSYU_SYUKEI(WK_CNT).M0020 & ","
                            WK_DATA = WK_DATA & HOUSYU_SYUKEI(WK_CNT).M0030 & ","
                            ' M0040 is skipped for 日別調剤報酬 to match the header built above, which
                            ' gives 12 cells per line for that mode and 13 for the other two.
                            If SYS_PRINT_MODE <> "日別調剤報酬" Then
                                WK_DATA = WK_DATA & HOUSYU_SYUKEI(WK_CNT).M0040 & ","
                            End If
                            WK_DATA = WK_DATA & HOUSYU_SYUKEI(WK_CNT).M0050 & ","
                            WK_DATA = WK_DATA & HOUSYU_SYUKEI(WK_CNT).M0060 & ","
                            WK_DATA = WK_DATA & HOUSYU_SYUKEI(WK_CNT).M0070 & ","
                            WK_DATA = WK_DATA & HOUSYU_SYUKEI(WK_CNT).M0080 & ","
                            WK_DATA = WK_DATA & HOUSYU_SYUKEI(WK_CNT).M0090 & ","
                            WK_DATA = WK_DATA & HOUSYU_SYUKEI(WK_CNT).M0100 & ","
                            WK_DATA = WK_DATA & HOUSYU_SYUKEI(WK_CNT).M0110 & ","
                            WK_DATA = WK_DATA & HOUSYU_SYUKEI(WK_CNT).M0120 & ","
                            ' The last cell has no trailing comma, matching the 請求額 header.
                            ' Because + binds tighter than &, M0120 and M0130 are combined before
                            ' being appended.
                            WK_DATA = WK_DATA & HOUSYU_SYUKEI(WK_CNT).M0120 + HOUSYU_SYUKEI(WK_CNT).M0130
                            writer.WriteLine(WK_DATA)
                        Next
                    Case "保険種別別実績"
                        WK_DATA = ""
                        WK_DATA = WK_DATA & "店コード,"
                        WK_DATA = WK_DATA & "店名,"
                        ' The two extra commas after 保険種別 leave two unnamed columns before 受付回数.
                        WK_DATA = WK_DATA & "保険種別,,,"
                        WK_DATA = WK_DATA & "受付回数,"
                        WK_DATA = WK_DATA & "レセ件数,"
                        WK_DATA = WK_DATA & "調剤技術料,"
                        WK_DATA = WK_DATA & "薬学管理料,"
                        WK_DATA = WK_DATA & "薬剤料,"
                        WK_DATA = WK_DATA & "特保医療材料料,"
                        WK_DATA = WK_DATA & "合計点数,"
                        WK_DATA = WK_DATA & "患者負担金,"
                        WK_DATA = WK_DATA & "調剤報酬額,"
                        writer.WriteLine(WK_DATA)
                    Case "年齢別・性別受付状況"
                        ' Each label is preceded by a comma rather than followed by one, so this
                        ' header has no trailing comma: 21 columns from 店コード to the last 構成比.
                        WK_DATA = ""
                        WK_DATA = WK_DATA & "店コード"
                        WK_DATA = WK_DATA & ",店名"
                        WK_DATA = WK_DATA & ",区分"
                        WK_DATA = WK_DATA & ",10歳未満"
                        WK_DATA = WK_DATA & ",構成比"
                        WK_DATA = WK_DATA & ",10歳代"
                        WK_DATA = WK_DATA & ",構成比"
                        WK_DATA = WK_DATA & ",20歳代"
                        WK_DATA = WK_DATA & ",構成比"
                        WK_DATA = WK_DATA & ",30歳代"
                        WK_DATA = WK_DATA & ",構成比"
                        WK_DATA = WK_DATA & ",40歳代"
                        WK_DATA = WK_DATA & ",構成比"
                        WK_DATA = WK_DATA & ",50歳代"
                        WK_DATA = WK_DATA & ",構成比"
                        WK_DATA = WK_DATA & ",60～74歳"
                        WK_DATA = WK_DATA & ",構成比"
                        WK_DATA = WK_DATA & ",75歳以上"
                        WK_DATA = WK_DATA & ",構成比"
                        WK_DATA = WK_DATA & ",合計人数"
                        WK_DATA = WK_DATA & ",構成比"
                        writer.WriteLine(WK_DATA)
                    Case "ＯＴＣ管理表"
                        ' The creation time, formatted "yyyy/MM/dd HH:mm", follows five commas and
                        ' so lands in column F; the conditions line uses the same spacing.
                        writer.WriteLine(SYS_PRINT_MODE & ",,,,," & Format(Now, "yyyy/MM/dd HH:mm"))
                        writer.WriteLine(SYS_PRINT_JYOKEN & ",,,,," & SYS_PRINT_JYOKEN2)
                        WK_DATA = ""
                        ' Fourteen labels, matching the fourteen cells each data line below
                        ' writes.
                        WK_DATA = WK_DATA & "仕入先"
                        WK_DATA = WK_DATA & ",ＪＡＮコード"
                        WK_DATA = WK_DATA & ",商品名"
                        WK_DATA = WK_DATA & ",売価"
                        WK_DATA = WK_DATA & ",原価"
                        WK_DATA = WK_DATA & ",今月売上数"
                        WK_DATA = WK_DATA & ",今月売上額"
                        WK_DATA = WK_DATA & ",今月売上原価"
                        WK_DATA = WK_DATA & ",先月繰越数"
                        WK_DATA = WK_DATA & ",今月仕入数"
                        WK_DATA = WK_DATA & ",返品"
                        WK_DATA = WK_DATA & ",廃業"
                        WK_DATA = WK_DATA & ",月末在庫数"
                        WK_DATA = WK_DATA & ",月末在庫額"
                        writer.WriteLine(WK_DATA)

                        Dim WK_SQL As String
                        ' Unlike most branches, this one does not use PRT_PRTDATA. It builds SQL
                        ' for the date range with ＯＴＣ管理表_集計_SQL, runs it on MSTDB, and walks the
                        ' recordset until EOF, calling MoveNext at the end of each pass.
                        WK_SQL = ＯＴＣ管理表_集計_SQL(SYS_PRINT_SDATE, SYS_PRINT_EDATE, 0)
                        RS_DM_RZPT = MSTDB.Execute(WK_SQL)
                        While RS_DM_RZPT.EOF = False
                            ' Declared inside the loop, so every row starts from "" and 0; a field
                            ' that is DBNull keeps those defaults.
                            Dim WK_M0040 As String
                            Dim WK_M0010 As String
                            Dim WK_M0020 As String
                            Dim WK_M0030 As Integer = 0
                            Dim WK_M0080 As Integer = 0
                            Dim WK_M0090 As Integer = 0
                            Dim WK_M0050 As Integer = 0
                            Dim WK_M0140 As Integer = 0
                            Dim WK_M0110 As Integer = 0
                            Dim WK_M0120 As Integer = 0
                            Dim WK_M0130 As Integer = 0
                            Dim WK_KORITU As Integer = 0
                            Dim WK_TANA As Integer = 0

                            ' Each field is read the same way: DBNull becomes "" for the three
                            ' text fields and 0 for the numeric ones. Non-null numeric values are
                            ' converted implicitly to Integer, so a value with a fraction is
                            ' rounded.
                            If IsDBNull(RS_DM_RZPT.Fields("M0040").Value) Then
                                WK_M0040 = ""
                            Else
                                WK_M0040 = RS_DM_RZPT.Fields("M0040").Value
                            End If
                            If IsDBNull(RS_DM_RZPT.Fields("M0010").Value) Then
                                WK_M0010 = ""
                            Else
                                WK_M0010 = RS_DM_RZPT.Fields("M0010").Value
                            End If
                            If IsDBNull(RS_DM_RZPT.Fields("M0020").Value) Then
                                WK_M0020 = ""
                            Else
                                WK_M0020 = RS_DM_RZPT.Fields("M0020").Value
                            End If
                            If IsDBNull(RS_DM_RZPT.Fields("M0030").Value) Then
                                WK_M0030 = 0
                            Else
                                WK_M0030 = RS_DM_RZPT.Fields("M0030").Value
                            End If
                            If IsDBNull(RS_DM_RZPT.Fields("M0080").Value) Then
                                WK_M0080 = 0
                            Else
                                WK_M0080 = RS_DM_RZPT.Fields("M0080").Value
                            End If
                            ' M0080 is negated here once, so every later use, including the
                            ' written 今月売上数 cell, sees the flipped value; a stored -3 becomes 3.
                            WK_M0080 = WK_M0080 * -1
                            If IsDBNull(RS_DM_RZPT.Fields("M0090").Value) Then
                                WK_M0090 = 0
                            Else
                                WK_M0090 = RS_DM_RZPT.Fields("M0090").Value
                            End If
                            If IsDBNull(RS_DM_RZPT.Fields("M0050").Value) Then
                                WK_M0050 = 0
                            Else
                                WK_M0050 = RS_DM_RZPT.Fields("M0050").Value
                            End If
                            If IsDBNull(RS_DM_RZPT.Fields("M0140").Value) Then
                                WK_M0140 = 0
                            Else
                                WK_M0140 = RS_DM_RZPT.Fields("M0140").Value
                            End If
                            If IsDBNull(RS_DM_RZPT.Fields("M0110").Value) Then
                                WK_M0110 = 0
                            Else
                                WK_M0110 = RS_DM_RZPT.Fields("M0110").Value
                            End If
                            If IsDBNull(RS_DM_RZPT.Fields("M0120").Value) Then
                                WK_M0120 = 0
                            Else
                                WK_M0120 = RS_DM_RZPT.Fields("M0120").Value
                            End If
                            If IsDBNull(RS_DM_RZPT.Fields("M0130").Value) Then
                                WK_M0130 = 0
                            Else
                                WK_M0130 = RS_DM_RZPT.Fields("M0130").Value
                            End If
                            ' The M0090 value just read is replaced by M0110 (the 原価 column) times
                            ' the flipped quantity. Stock is M0050 minus that quantity plus M0140,
                            ' M0120 and M0130. Example: M0050 10, M0080 read as -3 (so 3), M0140
                            ' 5, M0120 0 and M0130 0 give WK_TANA 10 − 3 + 5 = 12. With M0110 100
                            ' and M0030 150, the sales amount is 450, the cost 300 and the stock
                            ' value written at the end is 1200.
                            WK_M0090 = (WK_M0110 * WK_M0080)
                            WK_KORITU = (WK_M0030 * WK_M0080)
                            WK_TANA = (WK_M0050 - WK_M0080 + WK_M0140 + WK_M0120 + WK_M0130)
                            WK_DATA = ""
                            ' Cells are written in header order: 仕入先 M0040, JAN M0010, name M0020,
                            ' 売価 M0030, 原価 M0110, then the quantity, the two amounts and the stock
                            ' figures. The comma-first style leaves no trailing comma.
                            WK_DATA = WK_DATA & WK_M0040
                            WK_DATA = WK_DATA & "," & WK_M0010
                            WK_DATA = WK_DATA & "," & WK_M0020
                            WK_DATA = WK_DATA & "," & WK_M0030
                            WK_DATA = WK_DATA & "," & WK_M0110
                            WK_DATA = WK_DATA & "," & WK_M0080
                            ' WK_KORITU is the selling price times the sign-flipped M0080, written
                            ' in the 今月売上額 column.
                            WK_DATA = WK_DATA & "," & WK_KORITU
                            WK_DATA = WK_DATA & "," & WK_M0090
                            WK_DATA = WK_DATA & "," & WK_M0050
                            WK_DATA = WK_DATA & "," & WK_M0140
                            WK_DATA = WK_DATA & "," & WK_M0120
                            WK_DATA = WK_DATA & "," & WK_M0130
                            WK_DATA = WK_DATA & "," & WK_TANA
                            ' The last cell is the computed stock count times M0110, the value
                            ' written in the 原価 column.
                            WK_DATA = WK_DATA & "," & WK_TANA * WK_M0110
                            writer.WriteLine(WK_DATA)
                            RS_DM_RZPT.MoveNext()
                        End While
                        ' The recordset is closed after the loop reaches EOF.
                        RS_DM_RZPT.Close()

                    Case "ＯＴＣ月別売上"
                        If ＯＴＣ月別売上_集計(SYS_PRINT_SDATE, SYS_PRINT_SDATE) <> 0 Then
                            lblERRMSG.Text = SYS_PRINT_ERROR
                            Exit Sub
                        End If
                        ' This report uses a fixed title instead of SYS_PRINT_MODE and writes only
                        ' SYS_PRINT_JYOKEN2 as the conditions line.
                        writer.WriteLine("■ＯＴＣ月別売上集計表,,,,," & Format(Now, "yyyy/MM/dd HH:mm"))
                        writer.WriteLine(SYS_PRINT_JYOKEN2)

                        ' Exactly fifteen columns, indexes 0 to 14, are written whatever
                        ' PRT_RETSU_CNT holds, and data cells are copied without conversion.
                        WK_DATA = PRT_RETSU(0).RNAME
                        For IN_COUNT = 1 To 14
                            WK_DATA = WK_DATA & "," & PRT_RETSU(IN_COUNT).RNAME
                        Next
                        writer.WriteLine(WK_DATA)

                        For I = 0 To PRT_PRTDATA_CNT - 1
                            WK_DATA = PRT_PRTDATA(I, 0)
                            For IN_COUNT = 1 To 14
                                WK_DATA = WK_DATA & "," & PRT_PRTDATA(I, IN_COUNT)
                            Next
                            writer.WriteLine(WK_DATA)
                        Next

                    Case "未収金一覧"

                        Dim WK_SYM_F As String
                        Dim WK_SET As String
                        ' With radALL checked, the month text from cmbYYMM_MATSU is appended to
                        ' SYS_PRINT_JYOKEN2 in full-width brackets, but only if it does not
                        ' already end in "）". Repeated exports therefore do not stack it: "abc"
                        ' becomes "abc（M）" on the first click and stays so on the next. Because
                        ' the global itself changes, the conditions line written below uses the
                        ' new text.
                        If radALL.Checked = True Then
                            If Microsoft.VisualBasic.Right(SYS_PRINT_JYOKEN2, 1) <> "）" Then
                                SYS_PRINT_JYOKEN2 = SYS_PRINT_JYOKEN2 & "（" & cmbYYMM_MATSU.Text & "）"
                            End If
                            ' MISYU_KANJYA_GETALL is called before the aggregation, which in this
                            ' mode receives the flag "ALL" and the month text. Without radALL,
                            ' both arguments are passed as empty strings.
                            Call MISYU_KANJYA_GETALL(True, False, False, "")

                            WK_SYM_F = "ALL"
                            If 未収金一覧表_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE, WK_SYM_F, cmbYYMM_MATSU.Text) <> 0 Then
                                lblERRMSG.Text = SYS_PRINT_ERROR
                                Exit Sub
                            End If
                        Else
                            WK_SYM_F = ""
                            WK_SET = ""
                            If 未収金一覧表_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE, WK_SYM_F, WK_SET) <> 0 Then
                                lblERRMSG.Text = SYS_PRINT_ERROR
                                Exit Sub
                            End If
                        End If
                        ' The title puts 作成日時 and the time after eight commas, in column I. The
                        ' later list reports use the same layout, except 売上入金管理表.
                        writer.WriteLine("■" & SYS_PRINT_MODE & ",,,,,,,,作成日時：" & Format(Now, "yyyy/MM/dd HH:mm"))
                        writer.WriteLine(SYS_PRINT_JYOKEN2)

                        WK_DATA = PRT_RETSU(0).RNAME
                        For IN_COUNT = 1 To PRT_RETSU_CNT
                            WK_DATA = WK_DATA & "," & PRT_RETSU(IN_COUNT).RNAME
                        Next
                        writer.WriteLine(WK_DATA)

                        For I = 0 To PRT_PRTDATA_CNT - 1
                            WK_DATA = PRT_PRTDATA(I, 0)
                            For IN_COUNT = 1 To PRT_RETSU_CNT
                                ' Columns 8 and 9 go through CInt, which rounds ties to even and
                                ' throws on empty or non-numeric text, ending the export in the
                                ' outer Catch. All other cells are copied as they are.
                                Select Case IN_COUNT
                                    Case 8, 9
                                        WK_DATA = WK_DATA & "," & CInt(PRT_PRTDATA(I, IN_COUNT)).ToString
                                    Case Else
                                        WK_DATA = WK_DATA & "," & PRT_PRTDATA(I, IN_COUNT)
                                End Select
                            Next
                            writer.WriteLine(WK_DATA)
                        Next

                    Case "調剤売上一覧"
                        If 調剤売上一覧表_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE) <> 0 Then
                            lblERRMSG.Text = SYS_PRINT_ERROR
                            Exit Sub
                        End If
                        writer.WriteLine("■" & SYS_PRINT_MODE & ",,,,,,,,作成日時：" & Format(Now, "yyyy/MM/dd HH:mm"))
                        writer.WriteLine(SYS_PRINT_JYOKEN2)

                        WK_DATA = PRT_RETSU(0).RNAME
                        For IN_COUNT = 1 To PRT_RETSU_CNT
                            WK_DATA = WK_DATA & "," & PRT_RETSU(IN_COUNT).RNAME
                        Next
                        writer.WriteLine(WK_DATA)

                        For I = 0 To PRT_PRTDATA_CNT - 1
                            WK_DATA = PRT_PRTDATA(I, 0)
                            For IN_COUNT = 1 To PRT_RETSU_CNT
                                ' Same layout as 未収金一覧, except that columns 8 through 12 are
                                ' converted with CInt.
                                Select Case IN_COUNT
                                    Case 8, 9, 10, 11, 12
                                        WK_DATA = WK_DATA & "," & CInt(PRT_PRTDATA(I, IN_COUNT)).ToString
                                    Case Else
                                        WK_DATA = WK_DATA & "," & PRT_PRTDATA(I, IN_COUNT)
                                End Select
                            Next
                            writer.WriteLine(WK_DATA)
                        Next

                    Case "売掛金一覧"
                        If 売掛金一覧表_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE, 1) <> 0 Then
                            lblERRMSG.Text = SYS_PRINT_ERROR
                            Exit Sub
                        End If
                        writer.WriteLine("■" & SYS_PRINT_MODE & ",,,,,,,,作成日時：" & Format(Now, "yyyy/MM/dd HH:mm"))
                        writer.WriteLine(SYS_PRINT_JYOKEN2)

                        WK_DATA = PRT_RETSU(0).RNAME
                        ' In this branch, both the header and the data run to PRT_RETSU_CNT − 1.
                        For IN_COUNT = 1 To PRT_RETSU_CNT - 1
                            WK_DATA = WK_DATA & "," & PRT_RETSU(IN_COUNT).RNAME
                        Next
                        writer.WriteLine(WK_DATA)

                        Dim WK_IPPAN As Integer

                        For I = 0 To PRT_PRTDATA_CNT - 1
                            ' Rows whose first cell is empty are not written at all.
                            If PRT_PRTDATA(I, 0) <> "" Then
                                WK_DATA = PRT_PRTDATA(I, 0)
                                ' When M_SSET_GET succeeds for the code in column 0, column 1 of
                                ' the shared PRT_PRTDATA is overwritten with M_SSET.D0020 before
                                ' the line is built. The change stays in the global array after
                                ' the export.
                                If M_SSET_GET(PRT_PRTDATA(I, 0)) = True Then
                                    PRT_PRTDATA(I, 1) = M_SSET.D0020
                                End If
                                ' MSG is rebuilt for every written row, so when the outer Catch
                                ' fires it holds the most recent row, such as "3:" followed by
                                ' that row's cells.
                                MSG = I & ":"
                                For IN_COUNT = 1 To PRT_RETSU_CNT - 1
                                    MSG = MSG & PRT_PRTDATA(I, IN_COUNT) & ","
                                Next
                                For IN_COUNT = 1 To PRT_RETSU_CNT - 1
                                    ' Column 8 is guarded: text that passes IsNumeric is converted
                                    ' with CInt, and anything else, including an empty cell,
                                    ' becomes an empty cell. An exception here is logged through
                                    ' ERROR_MESSAGE by the inner Catch, and the row continues.
                                    If IN_COUNT = 8 Then
                                        Try
                                            If IsNumeric(PRT_PRTDATA(I, IN_COUNT)) Then
                                                WK_IPPAN = CInt(PRT_PRTDATA(I, IN_COUNT))
                                                WK_DATA = WK_DATA & "," & WK_IPPAN.ToString
                                            Else
                                                WK_DATA = WK_DATA & ","
                                            End If
                                        Catch ex As Exception
                                            ERROR_MESSAGE("frm58月間実績帳票", "btnEXPORT_Click", ex.Message)
                                        End Try
                                    Else
                                        WK_DATA = WK_DATA & "," & PRT_PRTDATA(I, IN_COUNT)
                                    End If
                                Next
                                writer.WriteLine(WK_DATA)
                            End If
                        Next

                    Case "患者売上一覧"
                        If 患者売上一覧表_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE, 1) <> 0 Then
                            lblERRMSG.Text = SYS_PRINT_ERROR
                            Exit Sub
                        End If
                        writer.WriteLine("■" & SYS_PRINT_MODE & ",,,,,,,,作成日時：" & Format(Now, "yyyy/MM/dd HH:mm"))
                        writer.WriteLine(SYS_PRINT_JYOKEN2)

                        ' Columns 0 to 2 are left out of this report: both the header and every
                        ' data line start from column 3.
                        WK_DATA = PRT_RETSU(3).RNAME
                        For IN_COUNT = 4 To PRT_RETSU_CNT - 1
                            WK_DATA = WK_DATA & "," & PRT_RETSU(IN_COUNT).RNAME
                        Next
                        writer.WriteLine(WK_DATA)

                        Dim WK_IPPAN As Integer

                        For I = 0 To PRT_PRTDATA_CNT - 1
                            WK_DATA = PRT_PRTDATA(I, 3)
                            For IN_COUNT = 4 To PRT_RETSU_CNT - 1
                                ' Column 8 gets the same IsNumeric guard and inner Catch as in
                                ' 売掛金一覧.
                                If IN_COUNT = 8 Then
                                    Try
                                        If IsNumeric(PRT_PRTDATA(I, IN_COUNT)) Then
                                            WK_IPPAN = CInt(PRT_PRTDATA(I, IN_COUNT))
                                            WK_DATA = WK_DATA & "," & WK_IPPAN.ToString
                                        Else
                                            WK_DATA = WK_DATA & ","
                                        End If
                                    Catch ex As Exception
                                        ERROR_MESSAGE("frm58月間実績帳票", "btnEXPORT_Click", ex.Message)
                                    End Try
                                Else
                                    WK_DATA = WK_DATA & "," & PRT_PRTDATA(I, IN_COUNT)
                                End If
                            Next
                            writer.WriteLine(WK_DATA)

                        Next

                    Case "クレジット一覧"
                        If クレジット一覧表_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE) <> 0 Then
                            lblERRMSG.Text = SYS_PRINT_ERROR
                            Exit Sub
                        End If
                        writer.WriteLine("■" & SYS_PRINT_MODE & ",,,,,,,,作成日時：" & Format(Now, "yyyy/MM/dd HH:mm"))
                        writer.WriteLine(SYS_PRINT_JYOKEN2)

                        WK_DATA = PRT_RETSU(0).RNAME
                        For IN_COUNT = 1 To PRT_RETSU_CNT - 1
                            WK_DATA = WK_DATA & "," & PRT_RETSU(IN_COUNT).RNAME
                        Next
                        writer.WriteLine(WK_DATA)

                        For I = 0 To PRT_PRTDATA_CNT - 1
                            WK_DATA = PRT_PRTDATA(I, 0)
                            ' As in 売掛金一覧, column 1 is replaced from M_SSET when the lookup
                            ' succeeds. Unlike that branch, rows with an empty first cell are
                            ' still written, and column 8 goes through CInt without the IsNumeric
                            ' check.
                            If M_SSET_GET(PRT_PRTDATA(I, 0)) = True Then
                                PRT_PRTDATA(I, 1) = M_SSET.D0020
                            End If
                            For IN_COUNT = 1 To PRT_RETSU_CNT - 1
                                If IN_COUNT = 8 Then
                                    WK_DATA = WK_DATA & "," & CInt(PRT_PRTDATA(I, IN_COUNT)).ToString
                                Else
                                    WK_DATA = WK_DATA & "," & PRT_PRTDATA(I, IN_COUNT)
                                End If
                            Next
                            writer.WriteLine(WK_DATA)
                        Next

                    Case "ＱＲコード決済一覧"
                        If ＱＲコード決済一覧表_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE) <> 0 Then
                            lblERRMSG.Text = SYS_PRINT_ERROR
                            Exit Sub
                        End If
                        writer.WriteLine("■" & SYS_PRINT_MODE & ",,,,,,,,作成日時：" & Format(Now, "yyyy/MM/dd HH:mm"))
                        writer.WriteLine(SYS_PRINT_JYOKEN2)

                        WK_DATA = PRT_RETSU(0).RNAME
                        For IN_COUNT = 1 To PRT_RETSU_CNT - 1
                            WK_DATA = WK_DATA & "," & PRT_RETSU(IN_COUNT).RNAME
                        Next
                        writer.WriteLine(WK_DATA)

                        For I = 0 To PRT_PRTDATA_CNT - 1
                            WK_DATA = PRT_PRTDATA(I, 0)
                            ' Same as クレジット一覧: the lookup may replace column 1, then only column 8
                            ' is converted with CInt.
                            If M_SSET_GET(PRT_PRTDATA(I, 0)) = True Then
                                PRT_PRTDATA(I, 1) = M_SSET.D0020
                            End If
                            For IN_COUNT = 1 To PRT_RETSU_CNT - 1
                                If IN_COUNT = 8 Then
                                    WK_DATA = WK_DATA & "," & CInt(PRT_PRTDATA(I, IN_COUNT)).ToString
                                Else
                                    WK_DATA = WK_DATA & "," & PRT_PRTDATA(I, IN_COUNT)
                                End If
                            Next
                            writer.WriteLine(WK_DATA)
                        Next

                    Case "キャッシュレス一覧"
                        ' The aggregation variant depends on two settings. キャッシュレス一覧表_集計 runs only
                        ' when PARA1 of row 75 is "2" or "3" and PARA2 of row 80 is not "1"; every
                        ' other combination uses キャッシュレス一覧表_集計２. For example, PARA1 "2" with PARA2
                        ' "0" uses the first, while PARA1 "1" always uses the second.
                        If M_SYSF_TB(75).PARA1 = "2" Or M_SYSF_TB(75).PARA1 = "3" Then
                            If M_SYSF_TB(80).PARA2 = "1" Then
                                If キャッシュレス一覧表_集計２(SYS_PRINT_SDATE, SYS_PRINT_EDATE) <> 0 Then
                                    lblERRMSG.Text = SYS_PRINT_ERROR
                                    Exit Sub
                                End If
                            Else
                                If キャッシュレス一覧表_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE) <> 0 Then
                                    lblERRMSG.Text = SYS_PRINT_ERROR
                                    Exit Sub
                                End If
                            End If
                        Else
                            If キャッシュレス一覧表_集計２(SYS_PRINT_SDATE, SYS_PRINT_EDATE) <> 0 Then
                                lblERRMSG.Text = SYS_PRINT_ERROR
                                Exit Sub
                            End If
                        End If

                        writer.WriteLine("■" & SYS_PRINT_MODE & ",,,,,,,,作成日時：" & Format(Now, "yyyy/MM/dd HH:mm"))
                        writer.WriteLine(SYS_PRINT_JYOKEN2)

                        WK_DATA = PRT_RETSU(0).RNAME
                        For IN_COUNT = 1 To PRT_RETSU_CNT - 1
                            WK_DATA = WK_DATA & "," & PRT_RETSU(IN_COUNT).RNAME
                        Next
                        writer.WriteLine(WK_DATA)

                        For I = 0 To PRT_PRTDATA_CNT - 1
                            WK_DATA = PRT_PRTDATA(I, 0)
                            For IN_COUNT = 1 To PRT_RETSU_CNT - 1
                                ' Columns 5 and 10 are converted with CInt only when they are not
                                ' empty. An empty cell stays empty, so the line keeps its column
                                ' count.
                                If IN_COUNT = 5 Or IN_COUNT = 10 Then
                                    WK_DATA = WK_DATA & ","
                                    If PRT_PRTDATA(I, IN_COUNT) <> "" Then
                                        WK_DATA = WK_DATA & CInt(PRT_PRTDATA(I, IN_COUNT)).ToString
                                    End If
                                Else
                                    WK_DATA = WK_DATA & "," & PRT_PRTDATA(I, IN_COUNT)
                                End If
                            Next
                            writer.WriteLine(WK_DATA)
                        Next

                    Case "売上入金管理表"
                        If 売上入金管理表_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE) <> 0 Then
                            lblERRMSG.Text = SYS_PRINT_ERROR
                            Exit Sub
                        End If

                        writer.WriteLine("■" & SYS_PRINT_MODE & ",,,,,作成日時：" & Format(Now, "yyyy/MM/dd HH:mm"))
                        writer.WriteLine(SYS_PRINT_JYOKEN2)

                        Dim WK_MSG As String
                        WK_DATA = PRT_RETSU(0).RNAME
                        ' Column names may contain CRLF and the marker "◆◆". Both are removed so
                        ' each name stays on the single header line.
                        For IN_COUNT = 1 To PRT_RETSU_CNT
                            WK_MSG = PRT_RETSU(IN_COUNT).RNAME
                            If WK_MSG <> "" Then
                                WK_MSG = WK_MSG.Replace(vbCrLf, "")
                                WK_MSG = WK_MSG.Replace("◆◆", "")
                            End If
                            WK_DATA = WK_DATA & "," & WK_MSG
                        Next
                        writer.WriteLine(WK_DATA)
                        Dim WK_STR As String
                        For I = 0 To PRT_PRTDATA_CNT - 1
                            WK_DATA = PRT_PRTDATA(I, 0)
                            For IN_COUNT = 1 To PRT_RETSU_CNT
                                ' Every cell has its commas removed before it is written, so
                                ' "1,234" becomes "1234" and a formatted amount stays in one CSV
                                ' column.
                                WK_STR = PRT_PRTDATA(I, IN_COUNT)
                                If WK_STR <> "" Then
                                    WK_STR = WK_STR.Replace(",", "")
                                End If
                                WK_DATA = WK_DATA & "," & WK_STR
                            Next
                            writer.WriteLine(WK_DATA)
                        Next
                    Case "ポイント実績表"

                        ' The checked state of radTOUJITSU is passed as the third argument of
                        ' ポイント実績表_集計.
                        If ポイント実績表_集計(SYS_PRINT_SDATE, SYS_PRINT_EDATE, radTOUJITSU.Checked) <> 0 Then
                            lblERRMSG.Text = SYS_PRINT_ERROR
                            Exit Sub
                        End If
                        writer.WriteLine("■" & SYS_PRINT_MODE & ",,,,,,,,作成日時：" & Format(Now, "yyyy/MM/dd HH:mm"))
                        writer.WriteLine(SYS_PRINT_JYOKEN2)

                        WK_DATA = PRT_RETSU(0).RNAME
                        For IN_COUNT = 1 To PRT_RETSU_CNT
                            WK_DATA = WK_DATA & "," & PRT_RETSU(IN_COUNT).RNAME
                        Next
                        writer.WriteLine(WK_DATA)

                        For I = 0 To PRT_PRTDATA_CNT - 1
                            WK_DATA = PRT_PRTDATA(I, 0)
                            For IN_COUNT = 1 To PRT_RETSU_CNT
                                ' Columns 5 and 6 are converted with CInt, with the same rounding
                                ' and failure behavior as the other lists; every other cell is
                                ' copied.
                                Select Case IN_COUNT
                                    Case 5, 6
                                        WK_DATA = WK_DATA & "," & CInt(PRT_PRTDATA(I, IN_COUNT)).ToString
                                    Case Else
                                        WK_DATA = WK_DATA & "," & PRT_PRTDATA(I, IN_COUNT)
                                End Select
                            Next
                            writer.WriteLine(WK_DATA)
                        Next
                End Select
                ' End Using closes the writer and flushes the buffered text to the file. The
                ' confirmation below is shown only after it.
                End Using

                ' Reached only after End Using, once the selected branch has finished without Exit
                ' Sub or an exception. The message globals and SYS_BLACK1100_FORM are assigned
                ' before frm03BACKFRM2 is shown modally, and the handler waits until it closes.
                frm91KAKUNIN_MSG1 = SYS_PRINT_MODE & ".csv を出力しました。"
                frm91KAKUNIN_MSG2 = ""
                frm91KAKUNIN_MSG3 = ""
                SYS_BLACK1100_FORM = "frm91KAKUNIN"
                Dim Fm91 As New frm03BACKFRM2
                Fm91.ShowDialog()
            End If

        Catch ex As Exception
            ' ERROR_MESSAGE receives the form and method names plus the exception text, followed
            ' by "/" and MSG. MSG is empty unless the 売掛金一覧 branch has run.
            ERROR_MESSAGE("frm58月間実績帳票", "btnEXPORT_Click", ex.Message & "/" & MSG)
        End Try
    End Sub

End Class
