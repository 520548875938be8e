' Two import routines read the CSV file named by FILE_INFO(0) one line at a time, split each line
' with csvSplit into the shared CSV_DATA array, and pick fields out of it by the 1-based column
' numbers typed into the txtKOUMOKU boxes. KANJYA_JYOHOU_HOZON inserts or updates patient records
' through DM_KNJA. POINT_KAIIN_HOZON inserts point-member rows through M_PMST and copies rejected
' lines to an error file. Each routine works inside one transaction opened by BEGIN_TRANS and
' ended by COMMIT_TRANS or ROLLBACK_TRANS. Both report their outcome through the frm91KAKUNIN_*
' fields, and with chkTITLE checked the first line is skipped as a header.
Option Explicit On

Imports System.IO
Imports System.Text

Partial Public Class frm94IMPORT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' For each data line, reads the patient number from the column in txtKOUMOKU(0). If
    ''' DM_KNJA_GET returns False it builds a new record and calls DM_KNJA_INS; otherwise it updates
    ''' the record through DM_KNJA_UPD2. A failed insert or update rolls back every line imported so
    ''' far and leaves without setting the frm91KAKUNIN_* fields.
    ''' </summary>
    Private Sub KANJYA_JYOHOU_HOZON()
        Dim CurrentDay As String = Now.ToString("yyyyMMdd")
        Dim CurrentTime As String = Now.ToString("yyyyMMddHHmmss")

        Dim RTN As Boolean

        Try
            BEGIN_TRANS()

            ' The file is read with the system's default encoding, so it must be saved in that
            ' code page for text columns to come through intact.
            Dim ObjReader As New System.IO.StreamReader(FILE_INFO(0), System.Text.Encoding.Default)
            ' Counts every line read, including the header, so the header test below compares the
            ' count after it is incremented.
            Dim intZAIKOUU As Integer = 0
            Do While ObjReader.Peek() >= 0
                Dim strLine As String = ObjReader.ReadLine()
                '＊＊＊デリミタスプリット共通関数＊＊＊
                '       csvSplit(pCSVStr)
                '＊＊＊ 戻り値 ＊＊＊
                'CSV_DATA()       　:文字列配列（項目ごとに１データづつ設定
                csvSplit(strLine)
                ' CSV_WORKに分割データを移し変える 
                Dim CSV_WORK(CSV_DATA.Length) As String
                'CSV_WORKに分割データを移し変える 
                CSV_WORK = CSV_DATA
                intZAIKOUU = intZAIKOUU + 1
                Dim TITLE_KENSUU As Integer = 0
                If chkTITLE.Checked = True Then
                    TITLE_KENSUU = 1
                End If

                ' An exception on one line, such as a bad column number or an index past the end
                ' of a short row, only shows a message box. The loop then goes on, and that line
                ' is not saved.
                Try
                    ' After the assignment above, CSV_WORK and CSV_DATA are the same array, so
                    ' Length is the number of fields csvSplit found in this line.
                    intKOUMOKUSU = CSV_WORK.Length
                    '明細項目がある場合
                    If intZAIKOUU > TITLE_KENSUU Then
                        Dim iXpos As Integer = 0

                        ' Column boxes hold 1-based numbers, so "3" reads CSV_WORK(2). An empty or
                        ' non-numeric box makes CInt throw into the inner Catch.
                        iXpos = CInt(txtKOUMOKU(0).Text) - 1
                        ' The patient number must convert to an integer, so " 0012 " becomes 12
                        ' and "A12" throws.
                        DM_KNJA.D0010 = CInt(Trim(CSV_WORK(iXpos)))
                        '患者（新）
                        If DM_KNJA_GET(DM_KNJA.D0010, "") = False Then

                            ' New patient: columns 1 and 3 to 8 are read without checks, so each
                            ' of those boxes must hold a valid column number or the line fails.
                            ' Column 2 (kana) is optional.
                            iXpos = CInt(txtKOUMOKU(1).Text) - 1
                            DM_KNJA.D0030 = Trim(CSV_WORK(iXpos))
                            Dim strKANA() As String
                            If txtKOUMOKU(2).Text = "" Then
                                DM_KNJA.D0020 = ""
                                DM_KNJA.D0021 = ""
                            Else
                                iXpos = CInt(txtKOUMOKU(2).Text) - 1
                                ' The kana is split on single spaces, so "ヤマダ タロウ" gives D0020
                                ' "ヤマダ" and D0021 "タロウ". Without a space the whole value goes to
                                ' D0020, and any parts after the second are dropped.
                                strKANA = Trim(CSV_WORK(iXpos)).Split(CType(" ", Char))

                                If strKANA.Length = 1 Then
                                    DM_KNJA.D0020 = strKANA(0)
                                    DM_KNJA.D0021 = ""
                                Else
                                    DM_KNJA.D0020 = strKANA(0)
                                    DM_KNJA.D0021 = strKANA(1)
                                End If
                            End If

                            ' New records get these fixed values; the update branch applies the
                            ' same ones only where the stored value is empty.
                            DM_KNJA.D0040 = "1"
                            DM_KNJA.D0050 = "20000101"
                            iXpos = CInt(txtKOUMOKU(3).Text) - 1
                            ' IsNumeric tests the untrimmed text, and a non-numeric value stores
                            ' 0. CInt rounds a decimal, so "12.6" becomes 13.
                            If IsNumeric(CSV_WORK(iXpos)) = True Then
                                DM_KNJA.D0120 = CInt(Trim(CSV_WORK(iXpos)))
                            Else
                                DM_KNJA.D0120 = 0
                            End If
                            iXpos = CInt(txtKOUMOKU(4).Text) - 1
                            DM_KNJA.D0180 = Trim(CSV_WORK(iXpos))
                            iXpos = CInt(txtKOUMOKU(5).Text) - 1
                            DM_KNJA.D0190 = Trim(CSV_WORK(iXpos))
                            iXpos = CInt(txtKOUMOKU(6).Text) - 1
                            DM_KNJA.D0200 = Trim(CSV_WORK(iXpos))
                            iXpos = CInt(txtKOUMOKU(7).Text) - 1
                            DM_KNJA.D0210 = Trim(CSV_WORK(iXpos))

                            ' D0170 is "1" when any of the four columns D0180 to D0210 has text,
                            ' and "0" when all four are empty.
                            If DM_KNJA.D0180 = "" And DM_KNJA.D0190 = "" And DM_KNJA.D0200 = "" And DM_KNJA.D0210 = "" Then
                                DM_KNJA.D0170 = "0"
                            Else
                                DM_KNJA.D0170 = "1"
                            End If

                            '体重
                            iXpos = CInt(txtKOUMOKU(8).Text) - 1
                            If IsNumeric(CSV_WORK(iXpos)) = True Then
                                DM_KNJA.D0280 = CInt(Trim(CSV_WORK(iXpos)))
                            Else
                                DM_KNJA.D0280 = 0
                            End If

                            If DM_KNJA_INS() = False Then
                                SPKBEEP(4)
                                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "患者情報のインポートに失敗しました。", True)
                                ' The reader is closed here because Exit Sub skips the Close after
                                ' the loop.
                                ObjReader.Close()
                                ROLLBACK_TRANS()
                                Exit Sub
                            End If
                        Else
                            ' Existing patient: only the fields set below come from the file.
                            ' D0030, D0020 and D0021 stay as they are in DM_KNJA.
                            If DM_KNJA.D0040 = "" Then
                                DM_KNJA.D0040 = "1"
                            End If
                            If DM_KNJA.D0050 = "" Then
                                DM_KNJA.D0050 = "20000101"
                            End If
                            '背番号
                            If IsNumeric(txtKOUMOKU(3).Text) = True Then
                                iXpos = CInt(txtKOUMOKU(3).Text) - 1
                                If IsNumeric(CSV_WORK(iXpos)) = True Then
                                    DM_KNJA.D0120 = CInt(Trim(CSV_WORK(iXpos)))
                                Else
                                    DM_KNJA.D0120 = 0
                                End If
                            Else
                                DM_KNJA.D0120 = 0
                            End If

                            '----------------------------
                            'イニシャル
                            If IsNumeric(txtKOUMOKU(4).Text) = True Then
                                iXpos = CInt(txtKOUMOKU(4).Text) - 1
                                DM_KNJA.D0180 = Trim(CSV_WORK(iXpos))
                            Else
                                DM_KNJA.D0180 = ""
                            End If
                            'イニシャル
                            If IsNumeric(txtKOUMOKU(5).Text) = True Then
                                iXpos = CInt(txtKOUMOKU(5).Text) - 1
                                DM_KNJA.D0190 = Trim(CSV_WORK(iXpos))
                            Else
                                DM_KNJA.D0190 = ""
                            End If
                            'イニシャル
                            If IsNumeric(txtKOUMOKU(6).Text) = True Then
                                iXpos = CInt(txtKOUMOKU(6).Text) - 1
                                DM_KNJA.D0200 = Trim(CSV_WORK(iXpos))
                            Else
                                DM_KNJA.D0200 = ""
                            End If
                            'イニシャル
                            If IsNumeric(txtKOUMOKU(7).Text) = True Then
                                iXpos = CInt(txtKOUMOKU(7).Text) - 1
                                DM_KNJA.D0210 = Trim(CSV_WORK(iXpos))
                            Else
                                DM_KNJA.D0210 = ""
                            End If

                            If DM_KNJA.D0180 = "" And DM_KNJA.D0190 = "" And DM_KNJA.D0200 = "" And DM_KNJA.D0210 = "" Then
                                DM_KNJA.D0170 = "0"
                            Else
                                DM_KNJA.D0170 = "1"
                            End If
                            '体重
                            iXpos = CInt(txtKOUMOKU(8).Text) - 1
                            If IsNumeric(CSV_WORK(iXpos)) = True Then
                                DM_KNJA.D0280 = CInt(Trim(CSV_WORK(iXpos)))
                            Else
                                DM_KNJA.D0280 = 0
                            End If

                            '患者（新）
                            If DM_KNJA_UPD2() = False Then
                                SPKBEEP(4)
                                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "患者情報のインポートに失敗しました。", True)
                                ObjReader.Close()
                                ROLLBACK_TRANS()
                                Exit Sub
                            End If
                        End If
                    End If

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Loop
            ' Commit is reached even when some lines failed in the inner Catch, so the lines that
            ' did succeed are kept.
            ObjReader.Close()

            COMMIT_TRANS()

            frm91KAKUNIN_TITLE = "処理完了"
            frm91KAKUNIN_MSG1 = "施設患者に外部データをインポートしました。"
            frm91KAKUNIN_MSG2 = ""
            frm91KAKUNIN_MSG3 = ""

        Catch ex As Exception
            ' Reached for failures outside the per-line Try, such as the file not opening. Any
            ' work done before the failure is rolled back.
            ROLLBACK_TRANS()
            frm91KAKUNIN_TITLE = "処理エラー"
            frm91KAKUNIN_MSG1 = "インポートに失敗しました。"
            frm91KAKUNIN_MSG2 = ex.Message
            frm91KAKUNIN_MSG3 = ""
        End Try
    End Sub

    ''' <summary>
    ''' Inserts every data line as a new M_PMST row. A column box left empty falls back to the
    ''' matching txtVALUE text or to a fixed default. Failed inserts are counted and copied to the
    ''' error file, and the import continues.
    ''' </summary>
    Private Sub POINT_KAIIN_HOZON()
        Dim RTN As Boolean

        Dim KENSUU As Integer
        Dim ERR_KENSUU As Integer

        Try
            BEGIN_TRANS()

            ' Drops the last four characters, which are normally the extension, and appends
            ' "_err.txt", so "members.csv" gives "members_err.txt". An existing file of that name
            ' is overwritten.
            Dim ERR_FILE As String = Strings.Left(FILE_INFO(0), CInt(FILE_INFO(0).Length - 4)) & "_err.txt"
            Dim objWriter As New System.IO.StreamWriter(ERR_FILE, False, System.Text.Encoding.Default)

            KENSUU = 0
            ERR_KENSUU = 0

            Dim ObjReader As New System.IO.StreamReader(FILE_INFO(0), System.Text.Encoding.Default)

            ' 全データ削除
            If chkDATADEL.Checked = True Then
                ' When chkDATADEL is checked, every M_PMST row is deleted before any line is read.
                MSTDB.Execute("DELETE FROM M_PMST")
            End If

            Dim intZAIKOUU As Integer = 0
            ' Counter for generated member numbers; it keeps its value from one line to the next.
            Dim CREF As Integer = 0
            Dim TITLE_KENSUU As Integer = 0

            '１レコード目はタイトル
            TITLE_KENSUU = 0
            If chkTITLE.Checked = True Then
                TITLE_KENSUU = 1
            End If


            Do While ObjReader.Peek() >= 0
                Dim strLine As String = ObjReader.ReadLine()
                ' Every raw line, including the header, is passed to TraceOut.
                TraceOut(strLine, 0)

                '＊＊＊デリミタスプリット共通関数＊＊＊
                '       csvSplit(pCSVStr)
                '＊＊＊ 戻り値 ＊＊＊
                'CSV_DATA()       　:文字列配列（項目ごとに１データづつ設定
                csvSplit(strLine)

                Dim CSV_WORK(CSV_DATA.Length) As String
                'CSV_WORKに分割データを移し変える 
                CSV_WORK = CSV_DATA
                intZAIKOUU = intZAIKOUU + 1

                Try
                    intKOUMOKUSU = CSV_WORK.Length
                    '明細項目がある場合
                    If intZAIKOUU > TITLE_KENSUU Then

                        Dim iXPos As Integer = 0
                        '患者番号　なし
                        If Trim(txtKOUMOKU(0).Text) = "" Then
                            ' With no number column, numbers are generated from the start value in
                            ' txtVALUE(0). For "100", the first line sets CREF to 99 and then 100,
                            ' and the next line gets 101. With "" or "0", CREF is reset to 0 and
                            ' becomes 1 on each line.
                            If txtVALUE(0).Text = "0" Or txtVALUE(0).Text = "" Then
                                CREF = 0
                            Else
                                If CREF = 0 Then
                                    CREF = CInt(txtVALUE(0).Text) - 1
                                End If
                                '項目なしで採番の場合はインクリメント
                            End If
                            CREF = CREF + 1
                            M_PMST.D0010 = CStr(CREF)
                        Else
                            iXPos = CInt(txtKOUMOKU(0).Text) - 1
                            M_PMST.D0010 = Trim(CSV_WORK(iXPos))
                        End If
                        ' The number must convert to an integer. It is padded to ten digits behind
                        ' SYS_USERID and "2", so 42 becomes SYS_USERID & "2" & "0000000042".
                        M_PMST.D0010 = SYS_USERID & "2" & CType(M_PMST.D0010, Integer).ToString("D10")
                        '氏名
                        If Trim(txtKOUMOKU(1).Text) = "" Then
                            ' Without a column, every row gets the same fixed name typed in
                            ' txtVALUE(1).
                            M_PMST.D0020 = Trim(txtVALUE(1).Text)
                        Else
                            iXPos = CInt(txtKOUMOKU(1).Text) - 1
                            M_PMST.D0020 = Trim(CSV_WORK(iXPos))
                        End If

                        'ポイントカード番号
                        If Trim(txtKOUMOKU(2).Text) = "" Then
                            M_PMST.D0030 = Trim(txtVALUE(2).Text)
                        Else
                            iXPos = CInt(txtKOUMOKU(2).Text) - 1
                            M_PMST.D0030 = Trim(CSV_WORK(iXPos))
                        End If
                        '生年月日
                        If Trim(txtKOUMOKU(3).Text) = "" Then
                            M_PMST.D0040 = ""
                        Else
                            iXPos = CInt(txtKOUMOKU(3).Text) - 1
                            M_PMST.D0040 = Trim(CSV_WORK(iXPos))
                        End If
                        '有効期限
                        If Trim(txtKOUMOKU(4).Text) = "" Then
                            M_PMST.D0050 = ""
                        Else
                            iXPos = CInt(txtKOUMOKU(4).Text) - 1
                            M_PMST.D0050 = DATE_TO_TEXT(Trim(CSV_WORK(iXPos)))
                        End If

                        '電話番号
                        If Trim(txtKOUMOKU(5).Text) = "" Then
                            M_PMST.D0060 = Trim(txtVALUE(5).Text)
                        Else
                            iXPos = CInt(txtKOUMOKU(5).Text) - 1
                            M_PMST.D0060 = DEL_HIFUN(Trim(CSV_WORK(iXPos)))
                        End If
                        '住所
                        If Trim(txtKOUMOKU(6).Text) = "" Then
                            M_PMST.D0070 = ""
                        Else
                            iXPos = CInt(txtKOUMOKU(6).Text) - 1
                            M_PMST.D0070 = Trim(CSV_WORK(iXPos))
                        End If
                        'メールアドレス
                        If Trim(txtKOUMOKU(7).Text) = "" Then
                            M_PMST.D0080 = ""
                        Else
                            iXPos = CInt(txtKOUMOKU(7).Text) - 1
                            M_PMST.D0080 = Trim(CSV_WORK(iXPos))
                        End If
                        '保有ポイント
                        If Trim(txtKOUMOKU(8).Text) = "" Then
                            M_PMST.D0090 = ""
                        Else
                            iXPos = CInt(txtKOUMOKU(8).Text) - 1
                            M_PMST.D0090 = Trim(CSV_WORK(iXPos))

                        End If
                        '臨時入金額
                        If Trim(txtKOUMOKU(9).Text) = "" Then
                            M_PMST.D0100 = ""
                        Else
                            iXPos = CInt(txtKOUMOKU(9).Text) - 1
                            M_PMST.D0100 = Trim(CSV_WORK(iXPos))
                        End If
                        '背番号
                        If Trim(txtKOUMOKU(10).Text) = "" Then
                            ' When a column is given, CInt throws for a non-numeric value, unlike
                            ' the patient import, which stores 0. The line then falls into the
                            ' inner Catch.
                            M_PMST.D0120 = 0
                        Else
                            iXPos = CInt(txtKOUMOKU(10).Text) - 1
                            M_PMST.D0120 = CInt(Trim(CSV_WORK(iXPos)))
                        End If
                        'カナ氏名
                        If Trim(txtKOUMOKU(11).Text) = "" Then
                            M_PMST.D0130 = ""
                        Else
                            iXPos = CInt(txtKOUMOKU(11).Text) - 1
                            M_PMST.D0130 = Trim(CSV_WORK(iXPos))
                        End If
                        'イニシャル
                        If Trim(txtKOUMOKU(12).Text) = "" Then
                            M_PMST.D0140 = ""
                        Else
                            iXPos = CInt(txtKOUMOKU(12).Text) - 1
                            M_PMST.D0140 = Trim(CSV_WORK(iXPos))
                        End If
                        If Trim(txtKOUMOKU(13).Text) = "" Then
                            ' Without a column, D0150 defaults to "20991231".
                            M_PMST.D0150 = "20991231"
                        Else
                            iXPos = CInt(txtKOUMOKU(13).Text) - 1
                            M_PMST.D0150 = Trim(CSV_WORK(iXPos))
                        End If

                        ' A failed insert does not roll back. The original line is written
                        ' unchanged to the error file and counted in ERR_KENSUU.
                        If M_PMST_INS() = False Then
                            ERR_KENSUU = ERR_KENSUU + 1
                            objWriter.WriteLine(strLine)
                        End If

                    End If

                Catch ex As Exception
                    ' Lines that throw here get only a message box. They are neither written to
                    ' the error file nor counted in ERR_KENSUU.
                    MsgBox(ex.Message)
                End Try
            Loop
            ObjReader.Close()
            objWriter.Close()

            COMMIT_TRANS()

            ' Lines read minus the header, so 11 lines with a header give 10. The count includes
            ' lines that failed or threw.
            If TITLE_KENSUU = 1 Then
                KENSUU = intZAIKOUU - 1
            Else
                KENSUU = intZAIKOUU
            End If

            frm91KAKUNIN_TITLE = "処理完了"
            frm91KAKUNIN_MSG1 = "ポイント会員データに外部データをインポートしました。"
            frm91KAKUNIN_MSG2 = "　読込み件数 " & KENSUU & "　　　　エラー件数 " & ERR_KENSUU
            frm91KAKUNIN_MSG3 = "　エラーファイル名：入力ファイル名＋_err.txt"


        Catch ex As Exception
            ' Failures outside the per-line Try roll back every insert and leave the error message
            ' for the confirmation form.
            ROLLBACK_TRANS()
            frm91KAKUNIN_TITLE = "処理エラー"
            frm91KAKUNIN_MSG1 = "インポートに失敗しました。"
            frm91KAKUNIN_MSG2 = ex.Message
            frm91KAKUNIN_MSG3 = ""
        End Try

    End Sub


End Class
