' Imports a CSV file whose path is in FILE_INFO(0) into one of three tables: D_TANA, D_TBAN or
' DM_KNJA. Each import method starts a transaction with BEGIN_TRANS and reads the file line by
' line. csvSplit splits each line into the shared CSV_DATA array. Fields are picked by 1-based
' column numbers typed into the txtKOUMOKU boxes; where a box may be blank, the fixed value in the
' matching txtVALUE box is used instead. Rows go through the shared records D_TANA, D_TBAN and
' DM_KNJA and their insert routines. The outcome is left in the frm91KAKUNIN_* values, and for the
' first two imports chkDATADEL decides whether the table is emptied first.
Partial Public Class frm94IMPORT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends inventory rows to D_TANA, numbering D0010 upward from the highest existing number.
    ''' It accepts only rows whose normalized JAN code is found by M_ITEM_GET.
    ''' </summary>
    Private Sub TANAOROSHI_DATA_HOZON()
        Dim SYS_DATE As String = Now.ToString("yyyyMMdd")         '更新日付
        Dim SYS_DATETIME As String = DateAndTime.Now.ToString("yyyyMMddHHmmss") '更新年月日時分秒

        Dim RS_D_NO_MAX As Integer

        Dim objFSO As System.IO.StreamReader
        Dim intcnt As Integer

        Dim strCSV_DATA() As String             'インポート用配列

        Try
            ' If D_TANA_GETALL returns False, RS_D_NO_MAX keeps its default of 0, so the first
            ' inserted row gets number 1.
            If D_TANA_GETALL(0) = True Then
                If D_TANA_CNT = 0 Then
                    RS_D_NO_MAX = 0
                Else
                    ' The start number is D0010 of the last loaded entry. For example, if the last
                    ' entry in D_TANA_TB holds 57, the first imported row gets 58.
                    RS_D_NO_MAX = D_TANA_TB(D_TANA_CNT - 1).D0010
                End If
            End If

            '更新開始
            Call BEGIN_TRANS()

            ' With the table emptied, numbering restarts from 1 instead of continuing after the
            ' old rows.
            If chkDATADEL.Checked = True Then
                MSTDB.Execute("DELETE FROM D_TANA")
                RS_D_NO_MAX = 0
            End If

            ' Encoding.Default reads the file in the system's ANSI code page, so a UTF-8 file with
            ' non-ASCII text will not decode as expected.
            objFSO = New System.IO.StreamReader(FILE_INFO(0), System.Text.Encoding.Default)
            intcnt = 0
            Do While objFSO.Peek >= 0

                Call csvSplit(objFSO.ReadLine())

                ' After the assignment, strCSV_DATA refers to the array csvSplit left in CSV_DATA
                ' for the current line.
                ReDim strCSV_DATA(CSV_DATA.Length)
                strCSV_DATA = CSV_DATA

                intcnt = intcnt + 1

                Try
                    Dim intTGT As Integer               'オブジェクト項目No
                    ' intKOUMOKUSU is set to the field count of the current line.
                    intKOUMOKUSU = strCSV_DATA.Length
                    '一行目はタイトルの想定
                    If intcnt > 1 Then

                        ' A blank column box for the store code means every row gets the same
                        ' fixed value from txtVALUE(0).
                        intTGT = 0
                        If Trim(txtKOUMOKU(0).Text) = "" Then
                            D_TANA.D0080 = Trim(txtVALUE(0).Text)       '店舗コード
                        Else
                            ' Column numbers are 1-based, so entering 3 reads strCSV_DATA(2). A
                            ' number past the end of a short line throws, and the per-row handler
                            ' reports it and skips the row.
                            intTGT = CInt(txtKOUMOKU(0).Text) - 1
                            D_TANA.D0080 = Trim(strCSV_DATA(intTGT))       '店舗コード
                        End If

                        ' The JAN column has no fixed-value fallback. A blank or non-numeric box
                        ' makes CInt throw on every row, so no row is imported.
                        intTGT = CInt(txtKOUMOKU(1).Text) - 1
                        ' Normalizes the code: 15 characters get a leading "0" (16 total); fewer
                        ' than 13 are left-padded with zeros to 13, e.g. "4901234" becomes
                        ' "0000004901234"; 13, 14 or 16+ characters are kept unchanged.
                        If Trim(strCSV_DATA(intTGT)).Length = 15 Then
                            D_TANA.D0020 = "0" & Trim(strCSV_DATA(intTGT))       'JANコード
                        ElseIf Trim(strCSV_DATA(intTGT)).Length < 13 Then
                            D_TANA.D0020 = Microsoft.VisualBasic.Right("0000000000000" & Trim(strCSV_DATA(intTGT)), 13)       'JANコード 
                        Else
                            D_TANA.D0020 = Trim(strCSV_DATA(intTGT)) & ""       'JANコード
                        End If
                        '存在チェック（JANコード）
                        If M_ITEM_GET(D_TANA.D0020) = True Then
                            ' Only codes found in the item master reach this point. Unknown codes
                            ' are skipped without a message and without using up a number.
                            intTGT = CInt(txtKOUMOKU(2).Text) - 1
                            D_TANA.D0030 = Trim(strCSV_DATA(intTGT))       '数量
                            ' Registration date and time come from the clock at each row, and both
                            ' correction fields start as "0".
                            D_TANA.D0040 = Now.ToString("yyyyMMdd")         '登録年月日
                            D_TANA.D0050 = Now.ToString("HHmmss")           '登録時刻
                            D_TANA.D0060 = "0"         '訂正年月日
                            D_TANA.D0070 = "0"         '訂正時刻
                            '-----------------------------------
                            '棚卸データ書き込み
                            '-----------------------------------NEW
                            RS_D_NO_MAX = RS_D_NO_MAX + 1 '発注No
                            ' Numbers advance only for accepted rows, so they stay consecutive
                            ' across the file.
                            D_TANA.D0010 = RS_D_NO_MAX '発注No
                            Call D_TANA_INS()
                        End If
                    End If
                Catch ex As Exception
                    ' An error in one row shows a message box and the loop continues with the next
                    ' line. The transaction stays open and the other rows are still committed.
                    MsgBox(ex.Message)
                End Try
            Loop
            ' The reader is closed before the commit.
            objFSO.Close()

            '更新
            Call COMMIT_TRANS()

            '完了メッセージ
            frm91KAKUNIN_TITLE = "処理完了"
            ' These shared values hold the title and message lines reporting the result of the
            ' import.
            frm91KAKUNIN_MSG1 = "棚卸データに外部データをインポートしました。"
            frm91KAKUNIN_MSG2 = ""
            frm91KAKUNIN_MSG3 = ""

        Catch ex As Exception
            ' Any error outside the per-row handler undoes the whole import, including the delete,
            ' and the confirmation screen shows its message.
            Call ROLLBACK_TRANS()
            frm91KAKUNIN_TITLE = "処理エラー"
            frm91KAKUNIN_MSG1 = "インポートに失敗しました。"
            frm91KAKUNIN_MSG2 = ex.Message
            frm91KAKUNIN_MSG3 = ""
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the inventory import, but it fills D_TBAN. The start number comes from SELECT
    ''' MAX(D0010) rather than from a loaded table.
    ''' </summary>
    Private Sub TANABAN_DATA_HOZON()
        Dim SYS_DATE As String = Now.ToString("yyyyMMdd")         '更新日付
        Dim SYS_DATETIME As String = DateAndTime.Now.ToString("yyyyMMddHHmmss") '更新年月日時分秒

        Dim RS_D_NO_MAX As Integer

        Dim objFSO As System.IO.StreamReader
        Dim intcnt As Integer

        Dim strCSV_DATA() As String             'インポート用配列

        RS_D_NO_MAX = 0
        'Nｏの最大値を取得
        Try
            ' MAX over an empty table returns one row holding NULL, which is why the NULL test
            ' sets the start back to 0.
            RS_D_TBAN = MSTDB.Execute("SELECT MAX(D0010) AS TBANMAX FROM D_TBAN")
            With RS_D_TBAN
                If .EOF = False Then
                    If IsDBNull(.Fields("TBANMAX").Value) Then      'データがない(NULL)場合
                        RS_D_NO_MAX = 0     '最大Ｎｏ
                    Else
                        ' The field value is converted implicitly to Integer.
                        RS_D_NO_MAX = .Fields("TBANMAX").Value

                    End If
                End If
                ' Any error in this lookup is caught and ignored, which leaves RS_D_NO_MAX at 0.
                .Close()
            End With
        Catch ex As Exception
        End Try

        ' The maximum is read before the transaction begins. The delete below then resets it to 0
        ' when chkDATADEL is checked.
        Try
            '更新開始
            Call BEGIN_TRANS()

            If chkDATADEL.Checked = True Then
                MSTDB.Execute("DELETE FROM D_TBAN")
                RS_D_NO_MAX = 0
            End If

            objFSO = New System.IO.StreamReader(FILE_INFO(0), System.Text.Encoding.Default)
            intcnt = 0
            Do While objFSO.Peek >= 0

                Call csvSplit(objFSO.ReadLine())

                ReDim strCSV_DATA(CSV_DATA.Length)
                strCSV_DATA = CSV_DATA

                intcnt = intcnt + 1

                Try
                    Dim intTGT2 As Integer               'オブジェクト項目No
                    intKOUMOKUSU = strCSV_DATA.Length
                    '一行目はタイトルの想定
                    If intcnt > 1 Then
                        ' Import date, import time and shelf number each come from their mapped
                        ' column, or from the fixed txtVALUE entry when the column box is blank.
                        intTGT2 = 0
                        If Trim(txtKOUMOKU(0).Text) = "" Then
                            D_TBAN.D0030 = Trim(txtVALUE(0).Text)       '取込年月日
                        Else
                            intTGT2 = CInt(txtKOUMOKU(0).Text) - 1
                            D_TBAN.D0030 = Trim(strCSV_DATA(intTGT2))       '取込年月日
                        End If

                        If Trim(txtKOUMOKU(1).Text) = "" Then
                            D_TBAN.D0040 = Trim(txtVALUE(1).Text)       '取込時刻
                        Else
                            intTGT2 = CInt(txtKOUMOKU(1).Text) - 1
                            D_TBAN.D0040 = Trim(strCSV_DATA(intTGT2))       '取込時刻
                        End If

                        If Trim(txtKOUMOKU(2).Text) = "" Then
                            D_TBAN.D0050 = Trim(txtVALUE(2).Text)       '棚番
                        Else
                            intTGT2 = CInt(txtKOUMOKU(2).Text) - 1
                            D_TBAN.D0050 = Trim(strCSV_DATA(intTGT2))       '棚番
                        End If

                        ' The JAN column number comes from the fourth box here, and it is
                        ' normalized to 13 or 16 digits by the same rule as the inventory import.
                        intTGT2 = CInt(txtKOUMOKU(3).Text) - 1
                        If Trim(strCSV_DATA(intTGT2)).Length = 15 Then
                            D_TBAN.D0020 = "0" & Trim(strCSV_DATA(intTGT2))       'JANコード
                        ElseIf Trim(strCSV_DATA(intTGT2)).Length < 13 Then
                            D_TBAN.D0020 = Microsoft.VisualBasic.Right("0000000000000" & Trim(strCSV_DATA(intTGT2)), 13)       'JANコード 
                        Else
                            D_TBAN.D0020 = Trim(strCSV_DATA(intTGT2)) & ""       'JANコード
                        End If
                        '存在チェック（JANコード）
                        If M_ITEM_GET(D_TBAN.D0020) = True Then
                            ' These five fields get numeric 0 for every accepted row; none of them
                            ' is read from the file.
                            D_TBAN.D0060 = 0           '返品コード
                            D_TBAN.D0070 = 0           '施設コード
                            D_TBAN.D0080 = 0           '業種
                            D_TBAN.D0090 = 0           '直送対象コード
                            D_TBAN.D0100 = 0           '店舗名

                            '-----------------------------------
                            '棚番データ書き込み
                            '-----------------------------------NEW
                            RS_D_NO_MAX = RS_D_NO_MAX + 1 '発注No
                            D_TBAN.D0010 = RS_D_NO_MAX '発注No
                            ' D_TBAN_INS writes the shared D_TBAN record filled above for this
                            ' row.
                            Call D_TBAN_INS()
                        End If
                    End If
                Catch ex As Exception
                    ' Row errors are reported and skipped, and the remaining rows still go into
                    ' the same transaction.
                    MsgBox(ex.Message)
                End Try
            Loop
            objFSO.Close()

            '更新
            Call COMMIT_TRANS()

            '完了メッセージ
            frm91KAKUNIN_TITLE = "処理完了"
            frm91KAKUNIN_MSG1 = "棚番データに外部データをインポートしました。"
            frm91KAKUNIN_MSG2 = ""
            frm91KAKUNIN_MSG3 = ""

        Catch ex As Exception
            Call ROLLBACK_TRANS()
            frm91KAKUNIN_TITLE = "処理エラー"
            frm91KAKUNIN_MSG1 = "インポートに失敗しました。"
            frm91KAKUNIN_MSG2 = ex.Message
            frm91KAKUNIN_MSG3 = ""
        End Try
    End Sub

    ''' <summary>
    ''' The caption mirrors the state: "する" when checked and "しない" when cleared.
    ''' </summary>
    Private Sub chkDATADEL_CheckedChanged(sender As Object, e As EventArgs) Handles chkDATADEL.CheckedChanged

        If chkDATADEL.Checked = False Then
            chkDATADEL.Text = "しない"
        Else
            chkDATADEL.Text = "する"
        End If

    End Sub

    '4)	売掛患者
    Private Sub KANJYA_DATA_HOZON()
        Dim SYS_DATE As String = Now.ToString("yyyyMMdd")         '更新日付
        Dim SYS_DATETIME As String = DateAndTime.Now.ToString("yyyyMMddHHmmss") '更新年月日時分秒

        Dim intTGT As Integer               'オブジェクト項目No

        Dim objFSO As System.IO.StreamReader
        Dim intcnt As Integer

        Dim strCSV_DATA() As String             'インポート用配列

        Try
            '更新開始
            Call BEGIN_TRANS()

            objFSO = New System.IO.StreamReader(FILE_INFO(0), System.Text.Encoding.Default)
            intcnt = 0
            Do While objFSO.Peek >= 0

                Call csvSplit(objFSO.ReadLine())

                ReDim strCSV_DATA(CSV_DATA.Length)
                strCSV_DATA = CSV_DATA

                intcnt = intcnt + 1

                Dim Hed As Integer = 0
                If chkTITLE.Checked = True Then
                    Hed = 1
                End If

                Try
                    intKOUMOKUSU = strCSV_DATA.Length
                    'タイトル行ありの場合は一行目を取り込まない
                    If intcnt > Hed Then
                        intTGT = 0
                        '顧客ID
                        intTGT = CInt(txtKOUMOKU(1).Text) - 1
                        ' The key column is mandatory: a blank box or a short line throws, and the
                        ' row is skipped after a message.
                        DM_KNJA.D0010 = Trim(strCSV_DATA(intTGT))      '顧客ID
                        ' A False result means the key was not found, which leads to the insert
                        ' branch.
                        If DM_KNJA_GET(DM_KNJA.D0010, "") = False Then

                            If Trim(txtKOUMOKU(0).Text) = "" Then
                                DM_KNJA.D0120 = Trim(txtVALUE(0).Text)       '在庫数
                            Else
                                intTGT = CInt(txtKOUMOKU(0).Text) - 1
                                DM_KNJA.D0120 = Trim(strCSV_DATA(intTGT))       '在庫数
                            End If

                            If Trim(txtKOUMOKU(2).Text) = "" Then
                                DM_KNJA.D0020 = ""
                                DM_KNJA.D0021 = ""
                            Else
                                intTGT = CInt(txtKOUMOKU(2).Text) - 1
                                Dim Work() As String
                                ' Splits on single spaces, so "A B" gives D0020 "A" and D0021 "B".
                                ' Parts after the second are dropped, and "A  B" with two spaces
                                ' gives an empty D0021.
                                Work = Trim(strCSV_DATA(intTGT)).Split(" "c)
                                If Work.Length = 1 Then
                                    DM_KNJA.D0020 = Work(0)
                                    DM_KNJA.D0021 = ""
                                Else
                                    DM_KNJA.D0020 = Work(0)
                                    DM_KNJA.D0021 = Work(1)
                                End If

                            End If
                            If Trim(txtKOUMOKU(3).Text) = "" Then
                                DM_KNJA.D0030 = ""
                            Else
                                intTGT = CInt(txtKOUMOKU(3).Text) - 1
                                DM_KNJA.D0030 = Trim(strCSV_DATA(intTGT))
                            End If

                            If Trim(txtKOUMOKU(4).Text) = "" Then
                                DM_KNJA.D0180 = ""
                            Else
                                intTGT = CInt(txtKOUMOKU(4).Text) - 1
                                DM_KNJA.D0180 = Trim(strCSV_DATA(intTGT))
                            End If

                            If Trim(txtKOUMOKU(5).Text) = "" Then
                                DM_KNJA.D0190 = ""
                            Else
                                intTGT = CInt(txtKOUMOKU(5).Text) - 1
                                DM_KNJA.D0190 = Trim(strCSV_DATA(intTGT))
                            End If

                            If Trim(txtKOUMOKU(6).Text) = "" Then
                                DM_KNJA.D0200 = ""
                            Else
                                intTGT = CInt(txtKOUMOKU(6).Text) - 1
                                DM_KNJA.D0200 = Trim(strCSV_DATA(intTGT))
                            End If

                            If Trim(txtKOUMOKU(7).Text) = "" Then
                                DM_KNJA.D0210 = ""
                            Else
                                intTGT = CInt(txtKOUMOKU(7).Text) - 1
                                DM_KNJA.D0210 = Trim(strCSV_DATA(intTGT))
                            End If

                            ' D0170 is "0" only when all four of D0180, D0190, D0200 and D0210 are
                            ' empty; any non-empty value makes it "1".
                            If DM_KNJA.D0180 = "" And DM_KNJA.D0190 = "" And DM_KNJA.D0200 = "" And DM_KNJA.D0210 = "" Then
                                DM_KNJA.D0170 = "0"     '都道府県コード
                            Else
                                DM_KNJA.D0170 = "1"     '都道府県コード
                            End If
                            ' The open end date the update branch gives, which the patient lists filter on.
                            DM_KNJA.D0270 = "2999/12/31"
                            '登録
                            If DM_KNJA_INS() = False Then
                                ' A failed insert ends the whole import: it beeps, shows the error
                                ' in the status strip, closes the reader and rolls back. The
                                ' frm91KAKUNIN_* values are left unchanged on this path.
                                Call SPKBEEP(4)
                                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "売掛患者のインポートに失敗しました。", True)
                                objFSO.Close()
                                Call ROLLBACK_TRANS()
                                Exit Sub                 '処理終了
                            End If
                        Else
                            If Trim(txtKOUMOKU(0).Text) = "" Then
                                DM_KNJA.D0120 = Trim(txtVALUE(0).Text)       '在庫数
                            Else
                                intTGT = CInt(txtKOUMOKU(0).Text) - 1
                                DM_KNJA.D0120 = Trim(strCSV_DATA(intTGT))       '在庫数
                            End If
                            ' For an existing patient, only D0120 and D0270 change; the name,
                            ' address and other mapped columns in the file are not applied.
                            Dim SQL As String = ""
                            SQL &= "UPDATE DM_KNJA"
                            SQL &= "   Set D0120 =  ?"
                            SQL &= "     , D0270 = '2999/12/31'"
                            SQL &= " WHERE D0010 =  ?"
                            Dim strD0120 As String = CStr(DM_KNJA.D0120)
                            Dim strD0010 As String = CStr(DM_KNJA.D0010)
                            Dim cmdUPD As New ADODB.Command
                            cmdUPD.ActiveConnection = MSTDB
                            cmdUPD.CommandType = ADODB.CommandTypeEnum.adCmdText
                            cmdUPD.CommandText = SQL
                            ' Values are passed as parameters rather than joined into the SQL
                            ' text. Math.Max gives an empty value a size of 1, so every parameter
                            ' has a positive size.
                            cmdUPD.Parameters.Append(cmdUPD.CreateParameter("D0120", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(strD0120)), strD0120))
                            cmdUPD.Parameters.Append(cmdUPD.CreateParameter("D0010", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(strD0010)), strD0010))
                            ' No result is checked here, so a key that matches no row updates
                            ' nothing and raises no error.
                            cmdUPD.Execute()
                        End If
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Loop
            objFSO.Close()

            '更新
            Call COMMIT_TRANS()

            '完了メッセージ
            frm91KAKUNIN_TITLE = "処理完了"
            ' The success text is stored only after the commit, so it is never shown for a
            ' rolled-back run.
            frm91KAKUNIN_MSG1 = "施設患者に外部データをインポートしました。"
            frm91KAKUNIN_MSG2 = ""
            frm91KAKUNIN_MSG3 = ""

        Catch ex As Exception
            ' If the transaction or the file cannot be opened, this handler rolls back and stores
            ' the exception text as the second message line.
            Call ROLLBACK_TRANS()
            frm91KAKUNIN_TITLE = "処理エラー"
            frm91KAKUNIN_MSG1 = "インポートに失敗しました。"
            frm91KAKUNIN_MSG2 = ex.Message
            frm91KAKUNIN_MSG3 = ""
        End Try

    End Sub
End Class
