' Two routines that print pharmacy receipts. Both read and write module-level state (DM_RZPT_PRT,
' URIAGE_MAIN, URIAGE_MEISAI, M_SYSF_TB, REPT_FUTAN) that must be filled before they run. The
' first looks up the prescriber for the current prescription and fills the PRT_ fields. Unless a
' configured mode opts out, it draws a ruled receipt onto a copy of a GIF template, rotates it and
' saves it under a second name. It then always clears the report buffer, writes to it and calls
' PRINTER_PRINT, in that order. The second writes the text lines of a payment slip: a heading, one
' line per qualifying sales detail, and the total.
Option Strict Off
Option Explicit On

Partial Module mod30OTCレシート印刷
	
	''' <summary>
	''' Builds the ruled receipt for the prescription held in DM_RZPT_PRT and sends it to the
	''' printer.
	''' </summary>
	Sub URIAGE_RECEIPT_RYUSYU_PRINT_KEISEN()
		
		'***前回までの作りで修正(処方箋発行医療機関名対応）2007/05/16
		
		Dim SQLSTR As String
		Dim DT1 As ADODB.Recordset
		SQLSTR = ""
		' The key is passed as a parameter rather than concatenated into the SQL; the declared
		' size is kept at least 1 so an empty key still yields a valid parameter, and & "" turns
		' Nothing into an empty string.
		SQLSTR = SQLSTR & "SELECT * FROM D_SIPS"
		SQLSTR = SQLSTR & " WHERE D2020 = ?"
		Dim CMD As New ADODB.Command
		CMD.ActiveConnection = MSTDB
		CMD.CommandText = SQLSTR
		CMD.Parameters.Append(CMD.CreateParameter("D2020", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(mod78NSIPS.DM_RZPT_PRT.D0020)), mod78NSIPS.DM_RZPT_PRT.D0020 & ""))
		DT1 = CMD.Execute()
		
		' Cleared first so that when no D_SIPS row matches, a previous receipt's doctor and
		' department are not printed.
		DM_RZPT_PRT.DOCTR = ""
		DM_RZPT_PRT.SINKA = "" '***2008/01/09
		With DT1 
			' Only the first matching row is read; DBNull columns become empty strings.
			If .EOF = False Then
				If IsDBNull(.Fields("D2200").Value) = True Then
					DM_RZPT_PRT.SINKA = "" '***2008/01/09
				Else
					DM_RZPT_PRT.SINKA = .Fields("D2200").Value '***2008/01/09
				End If
				
				If IsDBNull(.Fields("D2250").Value) = True Then
					DM_RZPT_PRT.DOCTR = ""
				Else
					DM_RZPT_PRT.DOCTR = .Fields("D2250").Value
				End If
			End If
		End With 
		
		DT1.Close()
		' Assumes an eight-character year-month-day string: characters 1-4, 5-6 and 7-8 are joined
		' with slashes.
		PRT_HADAT = Mid(SYS_EDATE, 1, 4) & "/" & Mid(SYS_EDATE, 5, 2) & "/" & Mid(SYS_EDATE, 7, 2)
		PRT_CHDAT = Mid(DM_RZPT_PRT.D0060, 1, 4) & "/" & Mid(DM_RZPT_PRT.D0060, 5, 2) & "/" & Mid(DM_RZPT_PRT.D0060, 7, 2)
		EDIT_WAREKI(SYS_EDATE, 0, 0)
		EDIT_WAREKI(DM_RZPT_PRT.D0060, 0, 0)
		
		'保険
		PRT_HOKEN = ""
		' Any code not listed leaves PRT_HOKEN empty, so the insurance cell prints blank.
		Select Case DM_RZPT_PRT.D0030
			Case "1" : PRT_HOKEN = "社保"
			Case "2" : PRT_HOKEN = "国保"
			Case "3" : PRT_HOKEN = "労災"
			Case "4" : PRT_HOKEN = "自賠"
			Case "5" : PRT_HOKEN = "公害"
			Case "6" : PRT_HOKEN = "自費"
			Case "7" : PRT_HOKEN = "介護" '2006/03/09
			Case "A" : PRT_HOKEN = "後期高齢者"
		End Select
		
		'一部負担金
		PRT_FUTAN = DM_RZPT_PRT.D0040 & "%"
		
		'本人,家族
		PRT_HONKA = ""
		' Codes other than 1 and 2 leave the principal/family cell blank.
		Select Case DM_RZPT_PRT.D0050
			Case "1"
				PRT_HONKA = "本人"
			Case "2"
				PRT_HONKA = "家族"
		End Select
		
		'事業者電話番号指定"TEL"の設定 '2008/11/16
		ADD_TEXT_STRING("TEL", M_SYSF_TB(2).PARA4)
		'事業者FAX番号 '2012/02/27
		ADD_TEXT_STRING("FAX", M_SYSF_TB(3).PARA4) '2012/02/27
		
		' A zero RESNO means no receipt number has been assigned yet, so one is fetched before
		' ISSNO is built. RESNO 7 formats as "0007" in ISSNO.
		If URIAGE_MAIN.RESNO = 0 Then '20130228
			'領収書№の再取得
			URIAGE_MAIN.RESNO = GET_RECEIPT_NO(1, False) '20130228
		End If '20130228
		'領収№印字	
		Dim ISSNO As String = SYS_EDATE & "-" & SYS_POS_NO & "-" & (URIAGE_MAIN.RESNO.ToString("D4"))
		
		' With Far alignment the x passed to DrawString is the right edge of the text, so amounts
		' line up on that x.
		Dim StrFormat As New Drawing.StringFormat
		StrFormat.Alignment = Drawing.StringAlignment.Far
		
		' For these three modes no image is drawn, but the report is still cleared, written and
		' printed below.
		Select Case M_SYSF_TB(286).PARA1
			Case RESECON_EM, RESECON_PH, RESECON_MI
				
			Case Else
				Dim WORKIMG1 As System.Drawing.Image
				' The template is copied onto a new Bitmap before drawing. Graphics.FromImage
				' rejects indexed-colour images such as GIFs, and the copy lets the template be
				' disposed, releasing its file lock, before the result is saved.
				WORKIMG1 = System.Drawing.Image.FromFile(SYS_LGO_PATH & "\調剤領収書.gif")
				Dim WORKBMP1 As New System.Drawing.Bitmap(WORKIMG1.Width, WORKIMG1.Height)
				Dim WORKGR1 As System.Drawing.Graphics
				WORKGR1 = System.Drawing.Graphics.FromImage(WORKBMP1)
				WORKGR1.DrawImage(WORKIMG1, 0, 0, WORKIMG1.Width, WORKIMG1.Height)
				WORKIMG1.Dispose()
				Dim asaky As Integer = 0
				WORKGR1.DrawString("-", F(8, "", ""), Brushes.Black, 20, 22)
				' A nonzero FUTA2 switches the title, and later the amount block, from a receipt
				' to a deposit slip.
				If DM_RZPT_PRT.FUTA2 = 0 Then
					WORKGR1.DrawString("領　　　収　　　証", F(14, "", ""), Brushes.Black, 330, 0)
				Else
					WORKGR1.DrawString("お　預　か　り　証", F(14, "", ""), Brushes.Black, 330, 0)
				End If
				
				' Two optional header lines are right-aligned at x 750, drawn only when PARA1 is
				' set.
				If M_SYSF_TB(26).PARA1 <> "" Then
					WORKGR1.DrawString(M_SYSF_TB(26).PARA1, F(6, "", ""), Brushes.Black, 750, 0, StrFormat)
					WORKGR1.DrawString(M_SYSF_TB(26).PARA2, F(7, "", ""), Brushes.Black, 750, 10, StrFormat)
				End If
				
				'薬局事業所であれば医療機関名表示しない
				If M_SYSF_TB(286).PARA1 <> RESECON_SS Then '2011/10/11
					
					'処方箋発行保険医療機関名称表示
					WORKGR1.DrawString("処方箋発行医療機関名：", F(8, "", ""), Brushes.Black, 475, 23)
					' The medical institution name is drawn only when M_IKKN_GET returns True;
					' M_IKKN.D0020 is read after that call.
					If M_IKKN_GET(DM_RZPT_PRT.D1050) Then
						WORKGR1.DrawString("　　" & M_IKKN.D0020, F(8, "", ""), Brushes.Black, 475, 34)
					End If
					' The department is appended in parentheses only when it is not blank after
					' trimming.
					If DM_RZPT_PRT.SINKA.Trim = "" Then
						WORKGR1.DrawString("処方医：" & DM_RZPT_PRT.DOCTR, F(8, "", ""), Brushes.Black, 475, 46)
					Else
						WORKGR1.DrawString("処方医：" & DM_RZPT_PRT.DOCTR & "(" & DM_RZPT_PRT.SINKA.Trim & ")", F(8, "", ""), Brushes.Black, 475, 46)
					End If
				End If
				WORKGR1.DrawString(ISSNO, F(7, "", ""), Brushes.Black, 750, 47, StrFormat)
				
				' Takes characters 5-10 and 13-15 of D0020, so "AAAABBBBBBCCDDD" becomes
				' "BBBBBB-DDD".
				PRT_RYONO = Mid(DM_RZPT_PRT.D0020, 5, 6) & "-" & Mid(DM_RZPT_PRT.D0020, 13, 3)
				'氏名、患者番号、受付No、生年月日、性別
				' 客番表示'2011/10/27
				WORKGR1.DrawString("患者番号", F(8, "", ""), Brushes.Black, 105, 22)
				WORKGR1.DrawString("氏　　名", F(8, "", ""), Brushes.Black, 290, 21)
				' The patient number is right-aligned to end at x 170 and the name starts at x
				' 180, so long numbers grow leftward instead of overlapping the name.
				WORKGR1.DrawString(CStr(DM_RZPT_PRT.D0010), F(11, "", ""), Brushes.Black, 170, 37, StrFormat)
				'請求先名称印刷'2012/12/14

				WORKGR1.DrawString(DM_KNJA.D0030, F(11, "", ""), Brushes.Black, 180, 38)
				
				If M_SYSF_TB(286).PARA1 = RESECON_EM Then
				End If
				'領収書番号、発行日、調剤日、費用区分、負担割合、本・家
				WORKGR1.DrawString("領収書番号", F(8, "", ""), Brushes.Black, 110, 59)
				WORKGR1.DrawString("発行日", F(8, "", ""), Brushes.Black, 240, 59)
				WORKGR1.DrawString("調剤日", F(8, "", ""), Brushes.Black, 370, 59)
				WORKGR1.DrawString("費用区分", F(8, "", ""), Brushes.Black, 485, 59)
				WORKGR1.DrawString("負担割合", F(8, "", ""), Brushes.Black, 580, 59)
				WORKGR1.DrawString("本・家", F(8, "", ""), Brushes.Black, 680, 59)
				WORKGR1.DrawString(PRT_RYONO, F(11, "", ""), Brushes.Black, 100, 75)
				
				WORKGR1.DrawString(PRT_HADAT, F(11, "", ""), Brushes.Black, 220, 75)
				WORKGR1.DrawString(PRT_CHDAT, F(11, "", ""), Brushes.Black, 350, 75)
				WORKGR1.DrawString(PRT_HOKEN, F(11, "", ""), Brushes.Black, 470, 75)
				WORKGR1.DrawString(PRT_FUTAN, F(11, "", ""), Brushes.Black, 620, 75, StrFormat)
				WORKGR1.DrawString(PRT_HONKA, F(11, "", ""), Brushes.Black, 680, 75)
				
				WORKGR1.DrawString("保　険", F(9, "", ""), Brushes.Black, 95, 105)
				WORKGR1.DrawString("調剤技術料", F(8, "", ""), Brushes.Black, 205, 96)
				WORKGR1.DrawString("薬学管理料", F(8, "", ""), Brushes.Black, 355, 96)
				WORKGR1.DrawString("薬　剤　料", F(8, "", ""), Brushes.Black, 505, 96)
				WORKGR1.DrawString("特定保険医療材料料", F(8, "", ""), Brushes.Black, 630, 96)
				WORKGR1.DrawString("点", F(8, "", ""), Brushes.Black, 290, 115)
				WORKGR1.DrawString("点", F(8, "", ""), Brushes.Black, 445, 115)
				WORKGR1.DrawString("点", F(8, "", ""), Brushes.Black, 585, 115)
				WORKGR1.DrawString("点", F(8, "", ""), Brushes.Black, 730, 115)
				' The four point totals use "#,0", so 12345 prints as "12,345".
				WORKGR1.DrawString(DM_RZPT_PRT.D0080.ToString("#,0"), F(11, "", ""), Brushes.Black, 285, 112, StrFormat)
				WORKGR1.DrawString(DM_RZPT_PRT.D0090.ToString("#,0"), F(11, "", ""), Brushes.Black, 440, 112, StrFormat)
				WORKGR1.DrawString(DM_RZPT_PRT.D0100.ToString("#,0"), F(11, "", ""), Brushes.Black, 580, 112, StrFormat)
				WORKGR1.DrawString(DM_RZPT_PRT.D0110.ToString("#,0"), F(11, "", ""), Brushes.Black, 725, 112, StrFormat)
				
				WORKGR1.DrawString("保険外", F(9, "", ""), Brushes.Black, 95, 170)
				WORKGR1.DrawString("負　担", F(9, "", ""), Brushes.Black, 95, 185)
				WORKGR1.DrawString("評価療養・選択療養", F(8, "", ""), Brushes.Black, 175, 133)
				WORKGR1.DrawString("その他", F(8, "", ""), Brushes.Black, 350, 133)
				' The non-insurance amount and its breakdown items are drawn only when nonzero.
				If DM_RZPT_PRT.D0120 <> 0 Then
					WORKGR1.DrawString(DM_RZPT_PRT.D0120.ToString("#,0"), F(11, "", ""), Brushes.Black, 420, 151, StrFormat)
					WORKGR1.DrawString("円", F(9, "", ""), Brushes.Black, 420, 152)
				End If
				WORKGR1.DrawString("（内訳）", F(8, "", ""), Brushes.Black, 300, 170)
				If DM_RZPT_PRT.D0121 <> 0 Then
					WORKGR1.DrawString("容器代", F(9, "", ""), Brushes.Black, 310, 190)
					WORKGR1.DrawString(DM_RZPT_PRT.D0121.ToString("#,0"), F(11, "", ""), Brushes.Black, 420, 189, StrFormat)
					WORKGR1.DrawString("円", F(9, "", ""), Brushes.Black, 420, 190)
				End If
				If DM_RZPT_PRT.D0122 <> 0 Then
					WORKGR1.DrawString("その他", F(9, "", ""), Brushes.Black, 310, 210)
					WORKGR1.DrawString(DM_RZPT_PRT.D0122.ToString("#,0"), F(11, "", ""), Brushes.Black, 420, 209, StrFormat)
					WORKGR1.DrawString("円", F(9, "", ""), Brushes.Black, 420, 210)
				End If
				WORKGR1.DrawString("保　険", F(8, "", ""), Brushes.Black, 575, 133)
				WORKGR1.DrawString("保険外負担", F(8, "", ""), Brushes.Black, 665, 133)
				WORKGR1.DrawString("合　計", F(9, "", ""), Brushes.Black, 480, 155)
				WORKGR1.DrawString("負担額", F(9, "", ""), Brushes.Black, 480, 182)
				' The non-insurance column repeats D0120 in both the total row and the burden row.
				WORKGR1.DrawString(DM_RZPT_PRT.D0130.ToString("#,0"), F(11, "", ""), Brushes.Black, 620, 152, StrFormat)
				WORKGR1.DrawString("円", F(9, "", ""), Brushes.Black, 620, 154)
				WORKGR1.DrawString(DM_RZPT_PRT.D0120.ToString("#,0"), F(11, "", ""), Brushes.Black, 725, 152, StrFormat)
				WORKGR1.DrawString("円", F(9, "", ""), Brushes.Black, 725, 154)
				WORKGR1.DrawString(DM_RZPT_PRT.D0140.ToString("#,0"), F(11, "", ""), Brushes.Black, 620, 182, StrFormat)
				WORKGR1.DrawString("円", F(9, "", ""), Brushes.Black, 620, 184)
				WORKGR1.DrawString(DM_RZPT_PRT.D0120.ToString("#,0"), F(11, "", ""), Brushes.Black, 725, 182, StrFormat)
				WORKGR1.DrawString("円", F(9, "", ""), Brushes.Black, 725, 184)
				
				If DM_RZPT_PRT.FUTA2 = 0 Then
					WORKGR1.DrawString("領収額", F(9, "", ""), Brushes.Black, 480, 208)
					WORKGR1.DrawString("合　計", F(9, "", ""), Brushes.Black, 480, 220)
					WORKGR1.DrawString(DM_RZPT_PRT.D0180.ToString("#,0"), F(15, "", ""), Brushes.Black, 725, 209, StrFormat)
					WORKGR1.DrawString("円", F(10, "", ""), Brushes.Black, 725, 210)
				Else
					Dim WORKFUT As Integer = 0
					' With D0180 = 5000 and FUTA2 = 2000, WORKFUT is 3000. If FUTAN is also 3000,
					' only that amount is shown; otherwise 3000 is shown with FUTAN beneath it as
					' this visit's amount.
					WORKFUT = DM_RZPT_PRT.D0180 - DM_RZPT_PRT.FUTA2
					WORKGR1.DrawString("お預額", F(9, "", ""), Brushes.Black, 480, 208)
					WORKGR1.DrawString("合　計", F(9, "", ""), Brushes.Black, 480, 220)
					If WORKFUT = DM_RZPT_PRT.FUTAN Then '初回ならば(療養費打ち出し）
						WORKGR1.DrawString(DM_RZPT_PRT.FUTAN.ToString("#,0"), F(15, "", ""), Brushes.Black, 725, 209, StrFormat)
						WORKGR1.DrawString("円", F(11, "", ""), Brushes.Black, 725, 209)
					Else
						WORKGR1.DrawString(WORKFUT.ToString("#,0"), F(14, "", ""), Brushes.Black, 720, 204, StrFormat)
						WORKGR1.DrawString("円", F(10, "", ""), Brushes.Black, 720, 205)
						WORKGR1.DrawString("（ 今回　", F(10, "", ""), Brushes.Black, 550, 221)
						WORKGR1.DrawString(DM_RZPT_PRT.FUTAN.ToString("#,0"), F(13, "", ""), Brushes.Black, 720, 220, StrFormat)
						WORKGR1.DrawString("円 ）", F(10, "", ""), Brushes.Black, 720, 222)
					End If
				End If
				' asaky is the running y position of the pharmacy address block. It starts at 238
				' and advances after each line, so the optional PARA3 line pushes the name and
				' phone lines down.
				asaky = 238
				
				WORKGR1.DrawString(M_SYSF_TB(2).PARA2, F(8, "", ""), Brushes.Black, 460, asaky)
				asaky += 10
				If M_SYSF_TB(2).PARA3 <> "" Then
					WORKGR1.DrawString(M_SYSF_TB(2).PARA3, F(8, "", ""), Brushes.Black, 460, asaky)
					asaky += 10
				End If
				
				WORKGR1.DrawString(M_SYSF_TB(2).PARA1, F(11, "", ""), Brushes.Black, 470, asaky)
				asaky += 15
				'        事業者電話番号指定"TEL"の設定'2008/11/16
				If Mid(M_SYSF_TB(2).PARA4, 1, 3) = "TEL" Then
					WORKGR1.DrawString(M_SYSF_TB(2).PARA4, F(7, "", ""), Brushes.Black, 470, asaky) '2012/02/27
				Else
					WORKGR1.DrawString("TEL " & M_SYSF_TB(2).PARA4, F(7, "", ""), Brushes.Black, 470, asaky) '2012/02/27
				End If
				
				'２段化（ＦＡＸ）
                If M_SYSF_TB(3).PARA4 <> "" And (M_SYSF_TB(3).PARA4.TrimEnd <> "FAX") Then              '2012/02/27
                    If Mid(M_SYSF_TB(3).PARA4, 1, 3) = "FAX" Then
                        WORKGR1.DrawString(M_SYSF_TB(3).PARA4, F(7, "", ""), Brushes.Black, 570, asaky) '2012/02/27
                    Else
                        WORKGR1.DrawString("FAX " & M_SYSF_TB(3).PARA4, F(7, "", ""), Brushes.Black, 570, asaky) '2012/02/27
                    End If
                End If									'2012/02/27
				' Splits the note at 37 characters: a 50-character note prints 37 characters on y
				' 238 with a ※ mark, and the remaining 13 on y 248 indented by a full-width space.
				Dim ZENN As String = Mid(M_SYSF_TB(84).PARA2.TrimEnd, 1, 37)
				Dim KOUU As String = Mid(M_SYSF_TB(84).PARA2.TrimEnd, 38)
				If ZENN <> "" Then
					ZENN = "※" & ZENN
					WORKGR1.DrawString(ZENN, F(7, "", ""), Brushes.Black, 80, 238)
				End If
				If KOUU <> "" Then
					KOUU = "　" & KOUU
					WORKGR1.DrawString(KOUU, F(7, "", ""), Brushes.Black, 80, 248)
				End If
				' The Graphics object is released before the bitmap is rotated and saved.
				WORKGR1.Dispose()
				WORKBMP1.RotateFlip(System.Drawing.RotateFlipType.Rotate270FlipNone)
				' The result is saved under a separate name, so the template file is never
				' overwritten.
				WORKBMP1.Save(SYS_LGO_PATH & "\調剤領収書W.gif", System.Drawing.Imaging.ImageFormat.Gif)
				WORKBMP1.Dispose()
		End Select
		
		' Clears the report buffer before writing so earlier lines are not printed with this
		' receipt.
		REPORT_CLEAR()
		
		REPORT_WRITE(" ", 0, "", 0)
		REPORT_WRITE("", 0, "RZ", 0)
		
		PRINTER_PRINT(PRT_DENKBN, "0", 0)
	End Sub
	
	
	''' <summary>
	''' PRTKBN is passed to REPORT_WRITE for most lines. When it is 2, the note, the large total and
	''' the right-aligned amount are skipped, while each detail's code line and the plain total line
	''' are always written with 2.
	''' </summary>
	Sub URIAGE_RECEIPT_NYUKIN_PRINT(ByVal PRTKBN As Integer)
		Try
			' REPT_FUTAN is module-level and accumulated, so it must be reset on every call.
			REPT_FUTAN = 0
			
			Dim INSATU_STR As String
			Dim IDX As Short
			' A first pass sums KINGK over details with D0050 1 or 999, so the sign of the total
			' can choose the heading before any detail line is written.
			For IDX = 0 To URIAGE_MEISAI_CNT - 1 
				If URIAGE_MEISAI(IDX).D0050 = 1 Or URIAGE_MEISAI(IDX).D0050 = 999 Then
					REPT_FUTAN = REPT_FUTAN + URIAGE_MEISAI(IDX).KINGK
				End If
			Next 
			
			' FLAG2 "1" or a negative total gives the refund heading. Otherwise a first tender
			' named 売掛 gives the receivable heading, and anything else gives the payment heading.
			If URIAGE_MAIN.FLAG2 = "1" Then
				REPORT_WRITE("調剤負担金の返金", PRTKBN, "WM", 0)
			Else
				If REPT_FUTAN < 0 Then
					REPORT_WRITE("調剤負担金の返金", PRTKBN, "WM", 0)
				Else
					'売掛の場合
					If URIAGE_MAIN_TRI(0).NAME = "売掛" Then
						REPORT_WRITE("調剤負担金の売掛計上", PRTKBN, "WM", 0)
					Else
						REPORT_WRITE("調剤負担金の入金", PRTKBN, "WM", 0)
					End If
				End If
				
				' The note about separate receipts is written only when the total is not negative
				' and FLAG2 is not "1". Its wording depends on NENKAN_RYOSYU.
				If REPT_FUTAN >= 0 Then
					If NENKAN_RYOSYU = 1 Then
						INSATU_STR = "※領収書は１年間まとめて発行します。"
					Else
						INSATU_STR = "※領収書及び調剤明細書は別に発行しています。"
					End If

					If PRTKBN <> 2 Then
						REPORT_WRITE(INSATU_STR, 0, "S", 0)
					End If
				End If
			End If
			REPORT_WRITE(KUGIRI_LINE, PRTKBN, "U", 0)
			INSATU_STR = "名称　　 " & Space(1) & "調剤日 受付No" & SP00 & Space(3) & "金額"
			REPORT_WRITE(INSATU_STR, PRTKBN, "", 0)
			REPORT_WRITE(KUGIRI_LINE, PRTKBN, "U", 0)

			For IDX = 0 To URIAGE_MEISAI_CNT - 1
				If URIAGE_MEISAI(IDX).D0050 = 1 Or URIAGE_MEISAI(IDX).D0050 = 999 Then
					INSATU_STR = ""
					INSATU_STR = INSATU_STR & "調剤負担金 "
					' Without a dispensing date, 10 spaces plus SP00 pad the line so the amount
					' column stays aligned. Otherwise it prints characters 5-8 of D1200 as MM/DD
					' and the reception number in three digits, so 7 prints as "007".
					If URIAGE_MEISAI(IDX).D1200 = "" Then
						INSATU_STR = INSATU_STR & Space(10) & SP00
					Else
						INSATU_STR = INSATU_STR & Mid(URIAGE_MEISAI(IDX).D1200, 5, 2) & "/" & Mid(URIAGE_MEISAI(IDX).D1200, 7, 2) & Space(1)
						INSATU_STR = INSATU_STR & URIAGE_MEISAI(IDX).UKENO.ToString("D3") & Space(1) & SP00
					End If
					'2015/03/25
					INSATU_STR = INSATU_STR & NUM_FORMAT(URIAGE_MEISAI(IDX).KINGK, "#,###,##0", "\")
					REPORT_WRITE(INSATU_STR, PRTKBN, "", 0)
					' A second line with the three-digit code and D1000 is written with division 2
					' regardless of PRTKBN.
					INSATU_STR = URIAGE_MEISAI(IDX).D0050.ToString("D3") & " " & URIAGE_MEISAI(IDX).D1000
					REPORT_WRITE(INSATU_STR, 2, "", 0)
				End If
			Next
			REPORT_WRITE(KUGIRI_LINE, PRTKBN, "U", 0)
			INSATU_STR = SP00 & "合　　計"
			' The total is written as a heading line followed by the amount with a trailing "-".
			If PRTKBN <> 2 Then
				REPORT_WRITE(INSATU_STR, 0, "H", 0)
				'2015/03/25
				INSATU_STR = NUM_FORMAT((REPT_FUTAN), "#,###,##0", "\") & "-"
				REPORT_WRITE(INSATU_STR, 0, "RW", 0)
			End If
			'2015/03/25
			INSATU_STR = SP00 & "合　　計" & Space(13) & NUM_FORMAT((REPT_FUTAN), "#,###,##0", "\")
			REPORT_WRITE(INSATU_STR, 2, "", 0)
		Catch ex As Exception
			' Errors are reported through ERROR_MESSAGE and not rethrown; lines already written
			' stay in the report.
			ERROR_MESSAGE("", "URIAGE_RECEIPT_NYUKIN_PRINT", ex.Message)
		End Try
	End Sub
End Module
