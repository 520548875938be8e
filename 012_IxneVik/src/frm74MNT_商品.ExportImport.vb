' Handles product master maintenance for the M_ITEM table: list sort order, CSV export and import,
' price-card printing, a self-medication flag refresh checked against a MySQL table, and an upload
' of the loaded items. Most dialogs are opened the same way. Shared globals such as
' SYS_BLACKBACK_FORM, the frm91/frm92 message fields and the SYS_IMP_* values are set before
' ShowDialog, and result globals such as frm92KAKUNIN_STS and SYS_IMP_RET are read afterwards.
' Export and import use one 23-column layout in which the first four characters of D0090 travel as
' four separate columns. Settings kept in M_SYSF_TB entries are saved by copying one entry into
' W_SYSF_TB(0), setting W_SYSF_CNT to 1 and calling M_SYSF_UPD(0).
Imports System.IO
Imports System.Text
Partial Public Class frm74MNT_商品
    Inherits System.Windows.Forms.Form

	'   74:MNT(btnSHOHIN_Click:Mr1) 商品マスター
    Private KENSAKU As Integer

    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtCODE As System.Windows.Forms.TextBox
    ''' <summary>
    ''' An empty search box makes the sort handlers redraw the list with SHOHIN_ICHIRAN_HYOUJI; any
    ''' text makes them use ICHIRAN_HYOUJI.
    ''' </summary>
    Friend WithEvents txtKENSAKU As System.Windows.Forms.TextBox
    ''' <summary>
    ''' When more than 300 items are loaded, price-card printing needs a selection in this combo or
    ''' in cmbBUNRUI20.
    ''' </summary>
    Friend WithEvents cmbBUMON2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBUNRUI20 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbJISSEKI As System.Windows.Forms.ComboBox
    Friend WithEvents pnlJIKKOU As System.Windows.Forms.Panel
    ''' <summary>
    ''' Made visible near the form's left edge while the self-medication flags are being rewritten.
    ''' </summary>
    Friend WithEvents pnlKOSINCHU As System.Windows.Forms.Panel
    ''' <summary>
    ''' Works as a one-shot timer because its Tick handler disables it before doing any work.
    ''' </summary>
    Friend WithEvents timDIRECT As System.Windows.Forms.Timer
    Friend WithEvents lblBAIHEN_DATE As System.Windows.Forms.Label
    Friend WithEvents lvwICHIRAN As System.Windows.Forms.ListView

    Private Sub lblSORT1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSORT1.Click
        ' KENSAKU holds 1 only while the sort setting is saved and the list is rebuilt, and
        ' returns to 0 afterwards.
        KENSAKU = 1
        ' Sort order "0" is saved in entry 86 and goes through the single-entry save sequence, so
        ' the choice persists; lblSORT2 saves "1" the same way.
        M_SYSF_TB(86).PARA1 = "0"
        W_SYSF_TB(0) = M_SYSF_TB(86)
        W_SYSF_CNT = 1
        M_SYSF_UPD(0)
        ' The black label marks the active sort and the white label marks the inactive one.
        lblSORT1.ForeColor = Color.Black
        lblSORT2.ForeColor = Color.White
        If txtKENSAKU.Text = "" Then
            SHOHIN_ICHIRAN_HYOUJI()
        Else
            ICHIRAN_HYOUJI()
        End If
        KENSAKU = 0
    End Sub

    Private Sub lblSORT2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSORT2.Click
        KENSAKU = 1
        M_SYSF_TB(86).PARA1 = "1"
        W_SYSF_TB(0) = M_SYSF_TB(86)
        W_SYSF_CNT = 1
        M_SYSF_UPD(0)
        lblSORT1.ForeColor = Color.White
        lblSORT2.ForeColor = Color.Black
        If txtKENSAKU.Text = "" Then
            SHOHIN_ICHIRAN_HYOUJI()
        Else
            ICHIRAN_HYOUJI()
        End If
        KENSAKU = 0
    End Sub

    Private Sub btnRIREKI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRIREKI.Click
        ' The name assigned to SYS_BLACKBACK_FORM tells frm01BACKFORM which screen to present, so
        ' it must be set before ShowDialog.
        SYS_BLACKBACK_FORM = "frm74MNT_商品_履歴"
        Dim backForm As New frm01BACKFORM
        backForm.ShowDialog()
    End Sub

    Private Sub btnEXPORT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles btnEXPORT.Click

		Dim dialog As New SaveFileDialog
		dialog.FileName = "M_ITEM.csv" '最初に表示されるファイル名
		dialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) '開く時のディレクトリ
		dialog.Filter = "CSVファイル(*.csv)|*.csv"      'フィルタリング
		dialog.Title = "保存するファイルを指定してください"  '表示されるタイトル
		dialog.OverwritePrompt = True    '上書きボタン

		If dialog.ShowDialog = DialogResult.OK Then
			Dim fl As StreamWriter = Nothing
			' Cleared first so the Catch block closes a recordset only if this run opened one.
			RS_M_ITEM = Nothing
			Try

				fl = New StreamWriter(dialog.FileName, False, Encoding.GetEncoding("shift_jis"))
				Dim lineBuf As String
				'見出し
				lineBuf = ""
				' The header has 23 names, each followed by a comma, matching the 23 values
				' written for every row.
				lineBuf = lineBuf & "ＪＡＮコード,"
				lineBuf = lineBuf & "商品名,"
				lineBuf = lineBuf & "商品名略称,"
				lineBuf = lineBuf & "商品名カナ,"
				lineBuf = lineBuf & "売価,"
				lineBuf = lineBuf & "原価,"
				lineBuf = lineBuf & "部門,"
				lineBuf = lineBuf & "大分類,"
				lineBuf = lineBuf & "中分類,"
				lineBuf = lineBuf & "細分類,"
				lineBuf = lineBuf & "値引禁止区分,"
				lineBuf = lineBuf & "販売時説明,"
				lineBuf = lineBuf & "セルフメディ,"
				lineBuf = lineBuf & "在庫表示,"
				lineBuf = lineBuf & "セルフメディファナ区分,"
				lineBuf = lineBuf & "在庫追跡,"
				lineBuf = lineBuf & "仕入先,"
				lineBuf = lineBuf & "入数,"
				lineBuf = lineBuf & "箱発注商品コード,"
				lineBuf = lineBuf & "発注点,"
				lineBuf = lineBuf & "発注数,"
				lineBuf = lineBuf & "バラ商品コード,"
				lineBuf = lineBuf & "定価,"
				fl.WriteLine(lineBuf)

				Dim SQL As String
				SQL = ""
				' Rows are written in code order.
				SQL = SQL & "SELECT * FROM M_ITEM ORDER BY D0010"
				RS_M_ITEM = MSTDB.Execute(SQL)
				With RS_M_ITEM

					Do Until .EOF
						lineBuf = ""

						'JANコード
						If CStr(.Fields("D0010").Value).Length < 13 Then
							' Codes shorter than 13 characters go through CLng, which drops
							' leading zeros, so "0012345" is written as 12345. Codes of 13
							' characters or more are written unchanged.
							lineBuf = CLng(.Fields("D0010").Value) & ","
						Else
							lineBuf = .Fields("D0010").Value & ","
						End If

						'商品名
						If IsDBNull(.Fields("D0020").Value) Then
							lineBuf = lineBuf & ","
						Else
							lineBuf = lineBuf & .Fields("D0020").Value & ","
						End If

						'商品名簡易
						If IsDBNull(.Fields("D0030").Value) Then
							lineBuf = lineBuf & ","
						Else
							lineBuf = lineBuf & .Fields("D0030").Value & ","
						End If

						'商品名カナ
						If IsDBNull(.Fields("D0040").Value) Then
							lineBuf = lineBuf & ","
						Else
							lineBuf = lineBuf & .Fields("D0040").Value & ","
						End If

						'売価
						If IsDBNull(.Fields("D0050").Value) Then
							' Numeric columns are written as 0 when null, while text columns are
							' written as an empty field.
							lineBuf = lineBuf & "0,"
						Else
							lineBuf = lineBuf & .Fields("D0050").Value & ","
						End If

						'原価
						If IsDBNull(.Fields("D0060").Value) Then
							lineBuf = lineBuf & "0,"
						Else
							lineBuf = lineBuf & .Fields("D0060").Value & ","
						End If

						'部門
						If IsDBNull(.Fields("D0070").Value) Then
							lineBuf = lineBuf & "0,"
						Else
							lineBuf = lineBuf & .Fields("D0070").Value & ","
						End If

						'大分類
						If IsDBNull(.Fields("D0075").Value) Then
							lineBuf = lineBuf & "0,"
						Else
							lineBuf = lineBuf & .Fields("D0075").Value & ","
						End If

						'中分類
						If IsDBNull(.Fields("D0076").Value) Then
							lineBuf = lineBuf & "0,"
						Else
							lineBuf = lineBuf & .Fields("D0076").Value & ","
						End If

						'細分類
						If IsDBNull(.Fields("D0078").Value) Then
							lineBuf = lineBuf & "0,"
						Else
							lineBuf = lineBuf & .Fields("D0078").Value & ","
						End If

						'調整文書
						If IsDBNull(.Fields("D0090").Value) Then
							lineBuf = lineBuf & ","
						Else
							' D0090 is spread over four columns, one character each, under the
							' headers from 値引禁止区分 to セルフメディ. For example, "0010…" becomes 0,0,1,0.
							' A null D0090 yields four empty fields.
							lineBuf = lineBuf & Mid(.Fields("D0090").Value, 1, 1) & ","
						End If
						If IsDBNull(.Fields("D0090").Value) Then
							lineBuf = lineBuf & ","
						Else
							lineBuf = lineBuf & Mid(.Fields("D0090").Value, 2, 1) & ","
						End If
						If IsDBNull(.Fields("D0090").Value) Then
							lineBuf = lineBuf & ","
						Else
							lineBuf = lineBuf & Mid(.Fields("D0090").Value, 3, 1) & ","
						End If
						If IsDBNull(.Fields("D0090").Value) Then
							lineBuf = lineBuf & ","
						Else
							lineBuf = lineBuf & Mid(.Fields("D0090").Value, 4, 1) & ","
						End If

						'セルフメディファナ区分
						If IsDBNull(.Fields("D0150").Value) Then
							lineBuf = lineBuf & ","
						Else
							lineBuf = lineBuf & .Fields("D0150").Value & ","
						End If

						'在庫追跡
						If IsDBNull(.Fields("D0160").Value) Then
							lineBuf = lineBuf & ","
						Else
							lineBuf = lineBuf & .Fields("D0160").Value & ","
						End If

						'仕入先
						If IsDBNull(.Fields("D0170").Value) Then
							lineBuf = lineBuf & ","
						Else
							lineBuf = lineBuf & .Fields("D0170").Value & ","
						End If

						'入数
						If IsDBNull(.Fields("D0180").Value) Then
							lineBuf = lineBuf & ","
						Else
							lineBuf = lineBuf & .Fields("D0180").Value & ","
						End If

						'箱発注商品コード
						If IsDBNull(.Fields("D0190").Value) Then
							lineBuf = lineBuf & ","
						Else
							lineBuf = lineBuf & .Fields("D0190").Value & ","
						End If

						'発注点
						If IsDBNull(.Fields("D0210").Value) Then
							lineBuf = lineBuf & ","
						Else
							lineBuf = lineBuf & .Fields("D0210").Value & ","
						End If

						'発注数
						If IsDBNull(.Fields("D0220").Value) Then
							lineBuf = lineBuf & ","
						Else
							lineBuf = lineBuf & .Fields("D0220").Value & ","
						End If

						'バラ商品コード
						If IsDBNull(.Fields("D0230").Value) Then
							lineBuf = lineBuf & ","
						Else
							lineBuf = lineBuf & .Fields("D0230").Value & ","
						End If

						'定価
						If IsDBNull(.Fields("D0240").Value) Then
							lineBuf = lineBuf & "0,"
						Else
							lineBuf = lineBuf & .Fields("D0240").Value & ","
						End If

						' Every row ends with a trailing comma, like the header, so splitting a
						' line on commas gives 24 pieces with an empty last piece.
						fl.WriteLine(lineBuf)
						.MoveNext()
					Loop
					.Close()
					RS_M_ITEM = Nothing
					' On success the recordset and writer are closed here, before the confirmation
					' dialog, so the file is complete when the message appears.
					fl.Close()

					frm91KAKUNIN_MSG1 = "M_ITEM.csv をエクスポートしました。"
					frm91KAKUNIN_MSG2 = ""
					frm91KAKUNIN_MSG3 = ""
					frm91確認.ShowDialog()
				End With

			Catch ex As Exception
				' On failure, whichever of the writer and recordset were opened are closed before
				' the error is reported.
				If fl IsNot Nothing Then fl.Close()
				If RS_M_ITEM IsNot Nothing Then RS_M_ITEM.Close()
				ERROR_MESSAGE(Me.Name, "btnCSVFILE_Click", ex.Message)
			End Try
		End If

	End Sub

    Private Sub btnIMPORT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles btnIMPORT.Click

        lblERRMSG.Text = ""
        Dim objReader As System.IO.StreamReader = Nothing
        Try
            SYS_IMP_NAME = "商品マスタ CSVファイル インポート"
            ' The last imported path is offered as the default file, and after a successful run it
            ' is saved back into entry 208.
            SYS_IMP_FILE = M_SYSF_TB(208).PARA1
            SYS_BLACKBACK_FORM = "frm86IMPORT"
            Dim importForm As New frm01BACKFORM
            importForm.ShowDialog()
            If SYS_IMP_RET = "OK" Then
                M_SYSF_TB(208).PARA1 = SYS_IMP_FILE
                W_SYSF_TB(0) = M_SYSF_TB(208)
                W_SYSF_CNT = 1
                M_SYSF_UPD(0)

                ' When the import options set SYS_IMP_KBN1 to "1", the user is offered a full
                ' delete of M_ITEM, and "NO" is the default. Any other value skips the question
                ' and merges into the existing rows.
                If SYS_IMP_KBN1 = "1" Then
                    frm92KAKUNIN_DEFAULT = "NO"
                    frm92KAKUNIN_TITLE = "確認"
                    frm92KAKUNIN_MSG1 = "インポートする前に全てのデータを削除しますか？"
                    frm92KAKUNIN_MSG2 = ""
                    SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                    Dim confirmForm As New frm01BACKFORM
                    confirmForm.ShowDialog()
                    If frm92KAKUNIN_STS = "YES" Then
                        MSTDB.Execute("DELETE FROM M_ITEM")
                    End If
                End If

                pnlJIKKOU.Width = 270
                pnlJIKKOU.Height = 100
                ' Centres the progress panel. On an 800×600 form, Top = (600−100)/2 = 250 and Left
                ' = (800−270)/2 = 265.
                pnlJIKKOU.Top = (Me.Height - pnlJIKKOU.Height) / 2
                pnlJIKKOU.Left = (Me.Width - pnlJIKKOU.Width) / 2
                pnlJIKKOU.Visible = True
                ' Lets the panel paint before the blocking read loop starts.
                System.Windows.Forms.Application.DoEvents()

                objReader = New System.IO.StreamReader(SYS_IMP_FILE, System.Text.Encoding.Default)
                Dim BUF As String
                ' Reads and discards the header line so the loop sees only data rows.
                BUF = objReader.ReadLine()     ' １行を読込
                ' データを配列に設定
                Do While objReader.Peek >= 0
                    Dim strLINE As String = objReader.ReadLine()     ' １行を読込
                    Dim str As String() = strLINE.Split(",")
                    ' Restores the 13-digit form that the export shortens by left-padding with
                    ' zeros. For example, "12345" becomes "0000000012345".
                    If str(0).Length < 13 Then
                        str(0) = Strings.Right("0000000000000" & str(0), 13)
                    End If

                    ' The Boolean result chooses between update and insert for this code. It is
                    ' taken before the fields below are overwritten.
                    Dim OLD_D As Boolean = M_ITEM_GET(str(0))
                    M_ITEM.D0010 = str(0)
                    M_ITEM.D0020 = str(1)
                    M_ITEM.D0030 = str(2)
                    M_ITEM.D0040 = str(3)
                    ' Non-numeric price, cost, department, classification and list-price fields
                    ' are stored as 0, so a blank cell never stops the row.
                    If IsNumeric(str(4)) Then
                        M_ITEM.D0050 = CLng(str(4))
                    Else
                        M_ITEM.D0050 = 0
                    End If
                    If IsNumeric(str(5)) Then
                        M_ITEM.D0060 = CDbl(str(5))
                    Else
                        M_ITEM.D0060 = 0
                    End If
                    If IsNumeric(str(6)) Then
                        M_ITEM.D0070 = CInt(str(6))
                    Else
                        M_ITEM.D0070 = 0
                    End If
                    If IsNumeric(str(7)) Then
                        M_ITEM.D0075 = CInt(str(7))
                    Else
                        M_ITEM.D0075 = 0
                    End If
                    If IsNumeric(str(8)) Then
                        M_ITEM.D0076 = CInt(str(8))
                    Else
                        M_ITEM.D0076 = 0
                    End If
                    If IsNumeric(str(9)) Then
                        M_ITEM.D0078 = CInt(str(9))
                    Else
                        M_ITEM.D0078 = 0
                    End If
                    ' Rebuilds D0090 from the four one-character columns plus twelve zeros. For
                    ' example, 0,0,1,0 becomes "0010000000000000".
                    M_ITEM.D0090 = str(10) & str(11) & str(12) & str(13) & "000000000000"
                    M_ITEM.D0150 = str(14)
                    M_ITEM.D0160 = str(15)
                    M_ITEM.D0170 = str(16)
                    M_ITEM.D0180 = str(17)
                    M_ITEM.D0190 = str(18)
                    M_ITEM.D0210 = str(19)
                    M_ITEM.D0220 = str(20)
                    M_ITEM.D0230 = str(21)
                    If IsNumeric(str(22)) Then
                        M_ITEM.D0240 = CLng(str(22))
                    Else
                        M_ITEM.D0240 = 0
                    End If
                    ' Every imported row, whether new or existing, gets 0 in D0250 and D0260.
                    M_ITEM.D0250 = 0
                    M_ITEM.D0260 = 0
                    If OLD_D = True Then
                        ' Existing codes are overwritten only when SYS_IMP_KBN2 is "1"; otherwise
                        ' the row is left as it is. New codes are always inserted.
                        If SYS_IMP_KBN2 = "1" Then
                            If M_ITEM_UPD() = False Then
                                ' A failed write is only traced and the loop continues, so one bad
                                ' row does not end the import.
                                TraceOut("M_ITEM UPD ERR : " & M_ITEM.D0010 & " " & M_ITEM.D0020, 0)
                            End If
                        End If
                    Else
                        If M_ITEM_INS() = False Then
                            TraceOut("M_ITEM INS ERR : " & M_ITEM.D0010 & " " & M_ITEM.D0020, 0)
                        End If
                    End If
                Loop
                objReader.Close()

                pnlJIKKOU.Visible = False

                frm91KAKUNIN_MSG1 = "M_ITEM.csv をインポートしました。"
                frm91KAKUNIN_MSG2 = ""
                frm91KAKUNIN_MSG3 = ""
                frm91確認.ShowDialog()
            End If

        Catch ex As Exception
            If objReader IsNot Nothing Then objReader.Close()
            ' The panel is hidden on the error path too, so it never stays on screen after a
            ' failure.
            pnlJIKKOU.Visible = False
            ERROR_MESSAGE("", "btnIMPORT_Click", ex.Message)
        End Try

    End Sub

    Private Sub cmbJISSEKI_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbJISSEKI.SelectedIndexChanged
        lblJISSEKI.Text = cmbJISSEKI.Text & "数"
		' Clearing the list keeps rows computed for the previous selection from appearing under
		' the new label.
		lvwICHIRAN.Items.Clear()
    End Sub

	Private Sub btnBCLIST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBCLIST.Click

		Try
			txtCODE.Focus()
			lblERRMSG.Text = ""
			' Prints only what is currently loaded in the list, so an empty result set stops with
			' a hint.
			If M_ITEM_CNT = 0 Then
				lblERRMSG.Text = "商品を検索してください（商品一覧に表示した商品を印刷します）"
				Exit Sub
			End If
			' Large lists need a filter. With 301 items and neither combo selected, the handler
			' shows the message and returns.
			If M_ITEM_CNT > 300 Then
				If cmbBUMON2.SelectedIndex < 0 And cmbBUNRUI20.SelectedIndex < 0 Then
					lblERRMSG.Text = "部門又は商品分類で絞込みを行ってください"
					Exit Sub
				End If
			End If

			JAN_BARCODE_SETUP()
			frm83バーコードシール_KUBUN = "プライスカード"
			Dim sealForm As New frm83バーコードシール
			sealForm.ShowDialog()

		Catch ex As Exception
			ERROR_MESSAGE(Me.Name, "btnBCLIST_Click", ex.Message)
		End Try

	End Sub

	'商品マスター：ｾﾙﾌﾒﾃﾞｨに、更新する
	Private Sub btnSELFMEDI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSELFMEDI.Click

		' DATE_Y keeps this initial text unless the lookup below returns exactly two records.
		Dim DATE_Y As String = "**********"
		'S_SELFMEDIのDATE4000をYears取得、MySQLから取得
		MySQL_MODE = "select"
		MySQL_SQL = "SELECT * FROM s_selfmedi WHERE jancd like 'DATE%'"
		frm08MySQLServer.ShowDialog()
		If MySQL_CNT = 2 Then
			' Splits the second record on "<>" and drops the first five characters of its first
			' field to get the text shown in the question.
			DATE_Y = Mid(Split(MySQL_REC(1), "<>")(0), 6)
		End If

		frm92KAKUNIN_DEFAULT = "NO"
		frm92KAKUNIN_TITLE = "確認"
		frm92KAKUNIN_MSG1 = "登録済商品の ｾﾙﾌﾒﾃﾞｨｹｰｼｮﾝ税制区分を  厚生労働省ホーム"
		frm92KAKUNIN_MSG2 = "ページの  対象品目一覧（" & DATE_Y & "）と付き合わせて"
		frm92KAKUNIN_MSG3 = "更新しますか？"
		SYS_BLACKBACK_FORM = "frm92KAKUNIN"
		Dim confirmForm As New frm01BACKFORM
		confirmForm.ShowDialog()
		If frm92KAKUNIN_STS = "YES" Then
			pnlKOSINCHU.Left = 510
			pnlKOSINCHU.Visible = True

			Dim SQL As String
			SQL = "SELECT * FROM M_ITEM"
			Dim RS_MITEM As ADODB.Recordset
			RS_MITEM = MSTDB.Execute(SQL)
			With RS_MITEM
				Do Until .EOF
					' WK_KEY keeps the stored code for the update's WHERE clause. WK_D0010 is the
					' form sent to MySQL, and a 13-character code loses its leading zeros there,
					' so "0000000012345" is looked up as "12345".
					Dim WK_D0010 As String = .Fields("D0010").Value
					Dim WK_KEY As String = WK_D0010
					If WK_D0010.Length = 13 Then
						WK_D0010 = CLng(WK_D0010).ToString()
					End If
					' A null D0090 is treated as "00" so the character splice below still works.
					Dim WK_D0090 As String = If(IsDBNull(.Fields("D0090").Value), "00", CStr(.Fields("D0090").Value))
					MySQL_MODE = "select"
					MySQL_SQL = ""
					' Backslashes and single quotes are doubled so that the code stays inside the
					' MySQL string literal.
					MySQL_SQL = MySQL_SQL & "select jancd from s_selfmedi where jancd = '" & Replace(Replace(WK_D0010, "\", "\\"), "'", "''") & "'"
					frm08MySQLServer.ShowDialog()
					If MySQL_CNT = 2 Then
						'データがある場合
                        WK_D0090 = Mid(WK_D0090, 1, 2) & "1" & Mid(WK_D0090, 4)
						Dim SSQL As String = "UPDATE M_ITEM SET D0090 = '" & Replace(WK_D0090, "'", "''") & "' WHERE D0010 = '" & Replace(WK_KEY, "'", "''") & "'"
						MSTDB.Execute(SSQL)
					ElseIf MySQL_CNT > 2 Then
						MsgBox(WK_D0010 & " CNT=" & MySQL_CNT)
					End If
					.MoveNext()
				Loop
			End With
			RS_MITEM.Close()
			RS_MITEM = Nothing

			pnlKOSINCHU.Visible = False
			frm91KAKUNIN_TITLE = "結果"
			frm91KAKUNIN_MSG1 = "ｾﾙﾌﾒﾃﾞｨｹｰｼｮﾝ税制区分の更新が完了しました。"
			frm91KAKUNIN_MSG2 = ""
			frm91KAKUNIN_MSG3 = ""
			SYS_BLACKBACK_FORM = "frm91KAKUNIN"
			Dim resultForm As New frm01BACKFORM
			resultForm.ShowDialog()

		End If
	End Sub

	Private Sub timDIRECT_Tick(sender As Object, e As EventArgs) Handles timDIRECT.Tick

		' Disabled first so the detail display runs once per enable, even if it takes longer than
		' the interval.
		timDIRECT.Enabled = False

		MEISAI_HYOJI_SYORI(0)

	End Sub

	Private Sub btnONRSVR_TOUROKU_Click(sender As Object, e As EventArgs) Handles btnONRSVR_TOUROKU.Click
		' Walks the items loaded in M_ITEM_TB and sends each code and department one at a time.
		' With no items loaded, only the completion message appears.
		For IX As Integer = 0 To M_ITEM_CNT - 1
			S_SYOHIN.itmcode = M_ITEM_TB(IX).D0010
			S_SYOHIN.itmbumn = M_ITEM_TB(IX).D0070
			If S_SYOHIN_UPLORD_ONE_UPDATE() = False Then
				' Stops at the first failure, so earlier items stay uploaded and later ones are
				' not sent.
				MsgBox("更新エラー " & M_ITEM_TB(IX).D0010 & " " & M_ITEM_TB(IX).D0020)
				Exit Sub
			End If
		Next
		MsgBox("更新完了")
	End Sub

    Private Sub btnBAIHEN_Click(sender As Object, e As EventArgs) Handles btnBAIHEN.Click
        '商品単位売価変更登録
        SYS_BLACKBACK_FORM = "frm74MNT_商品_売価変更"
        Dim priceForm As New frm01BACKFORM
        priceForm.ShowDialog()
        ' Read after the dialog closes, so the label shows the date the price-change screen left
        ' in M_ITEM.BAIHEN_HDATE.
        lblBAIHEN_DATE.Text = M_ITEM.BAIHEN_HDATE
    End Sub

End Class
