' Shared helpers for a Windows Forms application: Shift_JIS byte-width string cutting and padding,
' date and number formatting, input checks (IP address, mail address, slip date, digit keys),
' error display, trace logging, operator permission prompts, and small utilities for image scaling
' and Base64. The formatting and checking helpers only work on their arguments, but the error and
' permission routines read and write module-level globals (M_SYSF_TB settings, SYS_TANTOU, the
' frm9x message fields) and then open modal forms, so those globals are set before each
' ShowDialog. Error paths end in SPKBEEP for sound and TraceOut for the log file. ERROR_MESSAGE
' and DENPYO_DATE_CHECK both leave their text in ERROR_MESSAGE_DATA for the caller.
' RESECON_TABLE_SETUP fills RESECON_TBL and must run before that table is read.
Option Explicit On
Imports System
Imports System.Data
Imports System.IO.File
Imports System.Text
Imports System.Drawing.Bitmap
Module mod20COMMON
	'-----------------------------------------------------------------------------
	'関数名　：WeekDayName
	'機能　　：曜日名称取得
	'戻り値　：無し
	'-----------------------------------------------------------------------------
	Public Function WeekDayName(ByRef WeekDayNo As Short) As String
		' Numbering follows Visual Basic's FirstDayOfWeek, so 1 is Sunday and 7 is Saturday; any
		' other value, including 0, returns the empty string.
		WeekDayName = ""
		Select Case WeekDayNo
			Case 1
				WeekDayName = "日"
			Case 2
				WeekDayName = "月"
			Case 3
				WeekDayName = "火"
			Case 4
				WeekDayName = "水"
			Case 5
				WeekDayName = "木"
			Case 6
				WeekDayName = "金"
			Case 7
				WeekDayName = "土"
		End Select
		
	End Function
	'-----------------------------------------------------------------------------
	'関数名　：LenB
	'機能　　：文字列のバイト数の計算
	'戻り値　：カウント
	'-----------------------------------------------------------------------------
	Public Function LenB(ByVal strTEXT As String) As Integer
		' In Shift_JIS, ASCII and half-width katakana take 1 byte and full-width characters take
		' 2, so "Aあ" counts as 3.
		LenB = System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(strTEXT)
	End Function
	'-----------------------------------------------------------------------------
	'関数名　：LeftB
	'機能　　：文字列の全角半角を判断してバイト数分の文字列を返す関数
	'戻り値　：指定された文字数分の文字列
	'-----------------------------------------------------------------------------
	Public Function LeftB(ByVal strTEXT As String, ByVal iByteSize As Short) As String
		Dim enc As System.Text.Encoding
		'文字コードを指定
		enc = System.Text.Encoding.GetEncoding("Shift_JIS")
		
		' The 30 trailing spaces make the byte array long enough when iByteSize exceeds the text,
		' so short input comes back space-padded to the requested width.
		Dim byteData() As Byte = enc.GetBytes(strTEXT & Space(30))
		
		' Decoding a fixed byte count can cut a double-byte character in half; the decoder then
		' emits a fallback character in place of the original.
		Dim s As String = enc.GetString(byteData, 0, iByteSize)
		
		Dim iword As Short = Len(s)
		Dim s2 As String = Left(strTEXT & Space(30), iword)
		
		' Comparing with the same number of characters from the source detects that split. The
		' partial character is then replaced by one space, so the width stays iByteSize bytes. For
		' example, "あい" with 3 bytes gives "あ " when one fallback character is emitted.
		If s <> s2 Then
			LeftB = Left(strTEXT & Space(30), iword - 1) & Space(1)
		Else
			LeftB = s
		End If
		
	End Function
	Public Function RightB(ByVal strTEXT As String, ByVal iByteSize As Short) As String
		Dim enc As System.Text.Encoding
		'文字コードを指定
		enc = System.Text.Encoding.GetEncoding("Shift_JIS")
		
		' The 30 leading spaces keep the start offset below non-negative when iByteSize exceeds
		' the text, padding the result on the left.
		Dim byteData() As Byte = enc.GetBytes(Space(30) & strTEXT)
		
		' The offset is the total byte count minus iByteSize, so the slice is the last iByteSize
		' bytes.
		Dim s As String = enc.GetString(byteData, LenB(Space(30) & strTEXT) - iByteSize, iByteSize)
		
		Dim iword As Short = Len(s)
		Dim s2 As String = Right(Space(30) & strTEXT, iword)
		
		' A mismatch means the first byte taken was the second half of a double-byte character.
		' The last iword-1 characters are kept and a space is appended, which keeps the byte
		' width.
		If s <> s2 Then
			RightB = Right(Space(30) & strTEXT, iword - 1) & Space(1)
		Else
			RightB = s
		End If
		
	End Function
	Public Function EDITDATE(ByRef strDATE As String) As String
		' The conversion works purely by position (yyyyMMdd becomes yyyy/MM/dd) with no
		' validation; input that is too short just yields shorter pieces, because Mid returns ""
		' past the end.
		EDITDATE = ""
		EDITDATE = EDITDATE & Mid(strDATE, 1, 4)
		EDITDATE = EDITDATE & "/"
		EDITDATE = EDITDATE & Mid(strDATE, 5, 2)
		EDITDATE = EDITDATE & "/"
		EDITDATE = EDITDATE & Mid(strDATE, 7, 2)
		
	End Function
	'-----------------------------------------------------------------------------
	'関数名　：MidB
	'機能　　：文字列のバイト指定による切り出し
	'戻り値　：切り出し後の文字列
	'-----------------------------------------------------------------------------
	Public Function MidB(ByVal str As String, ByVal Start As Integer, Optional ByVal Length As Integer = 0) As String
		
		' Start is a 1-based byte position and Length a byte count; an empty string returns ""
		' before any encoding work.
		If str = "" Then
			MidB = ""
		Else
			' wLEN is the number of bytes from Start to the end, so "abcde" with Start 2 gives 4.
			' A Length of 0 or more than this takes the rest of the string.
			Dim wLEN As Integer = LenB(str) - Start + 1
			
			'文字数指定を省略した場合、またはStartがバイト数を超えた場合
			If Length = 0 OrElse Length > wLEN Then
				'文字数に残りの文字数を指定する
				Length = wLEN
			End If
			
			'エンコーディングオブジェクトの作成
			Dim sjisEnc As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift-JIS")
			'Byte型配列に変換して返されます。
			Dim resultBytes() As Byte = sjisEnc.GetBytes(str)
			'文字の切り出し
			Dim cutBytes(Length - 1) As Byte
			' Start - 1 converts the 1-based position to the array index that Array.Copy expects.
			Array.Copy(resultBytes, Start - 1, cutBytes, 0, Length)
			'切り出したバイト配列を文字列に戻す
			Dim resultStr As String = sjisEnc.GetString(cutBytes)
			
			' A trailing NUL character is removed, as is the last character when the decoded byte
			' count minus Start equals Length.
			Dim wstrkugiri As Integer = LenB(resultStr) - Start + 1
			If Asc(Right(resultStr, 1)) = 0 Then
				MidB = resultStr.Substring(0, resultStr.Length - 1)
			ElseIf Length = wstrkugiri - 1 Then 
				MidB = resultStr.Substring(0, resultStr.Length - 1)
			Else
				MidB = resultStr
			End If
		End If
	End Function
	''' <summary>
	''' Characters are appended one at a time while the Shift_JIS byte total stays within Length, so
	''' a double-byte character is never split. "aあb" with Length 2 gives "a", and the default
	''' Length 0 gives "".
	''' </summary>
	Public Function MidB2(ByVal str As String, Optional ByVal Length As Integer = 0) As String
		
		Dim resultStr As String = ""
		
		Dim i As Integer
		
		For i = 0 To str.Length() - 1
			If LenB(resultStr & Mid(str, i + 1, 1)) > Length Then
				Exit For
			Else
				resultStr = resultStr & Mid(str, i + 1, 1)
			End If
		Next 
		
		MidB2 = resultStr
		
		
	End Function
	'-----------------------------------------------------------------------------
	'関数名　：IPADDR_CHECK
	'機能　　：IPADDRのチェック
	'戻り値　：True(OK)：False(NG)
	'-----------------------------------------------------------------------------
	Public Function IPADDR_CHECK(ByRef strIPADDR As String) As Boolean
		IPADDR_CHECK = False
		Dim wstrIPADDR() As String
		' Valid input is exactly four dot-separated parts, each numeric and between 0 and 255;
		' anything else leaves the result False.
		wstrIPADDR = Split(strIPADDR, ".")
		' AndAlso stops at the first failing test, so CDbl only runs on parts that IsNumeric
		' accepted.
		If (wstrIPADDR.Length = 4) _
			AndAlso (IsNumeric(wstrIPADDR(0))) _
			AndAlso (IsNumeric(wstrIPADDR(1))) _
			AndAlso (IsNumeric(wstrIPADDR(2))) _
			AndAlso (IsNumeric(wstrIPADDR(3))) _
			AndAlso ((CDbl(wstrIPADDR(0)) <= 255) And (CDbl(wstrIPADDR(0)) >= 0)) _
			AndAlso ((CDbl(wstrIPADDR(1)) <= 255) And (CDbl(wstrIPADDR(1)) >= 0)) _
			AndAlso ((CDbl(wstrIPADDR(2)) <= 255) And (CDbl(wstrIPADDR(2)) >= 0)) _
			AndAlso ((CDbl(wstrIPADDR(3)) <= 255) And (CDbl(wstrIPADDR(3)) >= 0)) Then
			IPADDR_CHECK = True
		End If
	End Function
	'-----------------------------------------------------------------------------
	'関数名　：DSP_ERROR_MSG
	'機能　　：エラー表示
	'戻り値　：無し
	'-----------------------------------------------------------------------------
	Public Sub DSP_ERROR_MSG(ByVal sspERRMSG As System.Windows.Forms.StatusStrip, ByVal lblERRMSG As System.Windows.Forms.ToolStripStatusLabel, ByVal strERRMSG As String, Optional ByVal strBEEP As Boolean = True)
		' An empty message clears the label and returns both backgrounds to LightSteelBlue. Any
		' other message is logged with a ◆ marker and shown white on red, with a beep unless
		' strBEEP is False.
		If strERRMSG = "" Then
			lblERRMSG.Text = ""
			sspERRMSG.BackColor = System.Drawing.Color.LightSteelBlue
			lblERRMSG.BackColor = System.Drawing.Color.LightSteelBlue
		Else
			If strBEEP = True Then
				SPKBEEP(4)
			End If
			TraceOut("◆◆◆" & strERRMSG)
			lblERRMSG.Text = strERRMSG
			lblERRMSG.ForeColor = System.Drawing.Color.White
			sspERRMSG.BackColor = System.Drawing.Color.Red
			lblERRMSG.BackColor = System.Drawing.Color.Red
		End If
	End Sub
	'-----------------------------------------------------------------------------
	'関数名　：ERROR_MESSAGE
	'機能　　：エラー出力
	'戻り値　：無し
	'-----------------------------------------------------------------------------
	Public ERROR_MESSAGE_DATA As String
	''' <summary>
	''' The message is kept in ERROR_MESSAGE_DATA for callers to read later. A message box appears
	''' only when setting row 10 PARA1 is "1", while the two trace lines are written in every case.
	''' </summary>
	Public Sub ERROR_MESSAGE(ByVal strNAME1 As String, ByVal strNAME2 As String, ByVal strMSG As String)
		SPKBEEP(1)
		ERROR_MESSAGE_DATA = strMSG
		If M_SYSF_TB(10).PARA1 = "1" Then
			MsgBox(strMSG, MsgBoxStyle.OkOnly, strNAME1 & "/" & strNAME2 & " ERROR")
		End If
		TraceOut("** " & strNAME1 & "/" & strNAME2 & " ERROR")
		TraceOut("** " & strMSG)
	End Sub
	'-----------------------------------------------------------------------------
	'関数名　：ErrShori
	'機能　　：システムエラー処理
	'戻り値　：無し
	'-----------------------------------------------------------------------------
	Public Sub ErrShori(ByRef ErrMsgNum As String, ByRef ErrBango As Integer, ByRef Sub_Name As String, ByRef RICS_Name As String)
		' The frm91 message fields are assigned before the modal frm03BACKFRM2 opens, so they are
		' in place when that dialog runs. SYS_BLACK1100_FORM is set to "frm91KAKUNIN" at the same
		' point.
		TraceOut("<" & Sub_Name & ">" & ErrMsgNum)
		SPKBEEP(4)
		frm91KAKUNIN_MSG1 = ErrMsgNum
		frm91KAKUNIN_MSG2 = ""
		frm91KAKUNIN_MSG3 = " "
		SYS_BLACK1100_FORM = "frm91KAKUNIN"
		Dim frm As New frm03BACKFRM2
		Call frm.ShowDialog()
	End Sub
	'-----------------------------------------------------------------------------
	'関数名　：SHUTDOWN
	'機能　　：ＯＳシャットダウン
	'戻り値　：無し
	'-----------------------------------------------------------------------------
	Public Function SHUTDOWN() As Boolean
		SHUTDOWN = False
		Try
			' True means only that shutdown.exe -s was started, not that the OS has shut down. If
			' the process cannot be started, the error goes through ERROR_MESSAGE and the result
			' stays False.
			Dim shutdowninfo As New System.Diagnostics.ProcessStartInfo
			shutdowninfo.FileName = "shutdown.exe"
			shutdowninfo.Arguments = "-s"
			shutdowninfo.CreateNoWindow = True
			System.Diagnostics.Process.Start(shutdowninfo)
			SHUTDOWN = True
		Catch ex As Exception
			ERROR_MESSAGE("", "SHUTDOWN", ex.Message)
		End Try
	End Function
	'-----------------------------------------------------------------------------
	'関数名　：NUM_FORMAT
	'機能　　：数値編集
	'戻り値　：無し
	'-----------------------------------------------------------------------------
	Public Function NUM_FORMAT(ByVal strNUM As String, ByVal strEDIT As String, Optional ByVal strKIGO As String = "") As String
		NUM_FORMAT = ""
		Try
			Dim lngNUM1 As Long
			Dim lngNUM2 As Long
			' CLng rounds fractional input, and non-numeric input throws; the exception is
			' reported and "" is returned.
			lngNUM1 = CLng(strNUM)
			' The output width equals the length of the format pattern itself.
			lngNUM2 = Len(strEDIT)
			Dim strNUM2 As String
			If strKIGO = "" Then
				strNUM2 = Format(lngNUM1, strEDIT)
			Else
				If CDbl(strNUM) < 0 Then
					' When a symbol is given, the absolute value is formatted so that the "-"
					' appears before the symbol. The sign comes from CDbl, so "-0.4" gives "-"
					' plus the symbol plus "0".
					strNUM2 = "-" & strKIGO & Format(lngNUM1 * (-1), strEDIT)
				Else
					strNUM2 = strKIGO & Format(lngNUM1, strEDIT)
				End If
			End If
			' The result is right-aligned to the pattern width, and text that is too long loses
			' characters on the left. For example, "1234" with "##,##0" gives " 1,234", and with
			' symbol "¥" it gives "¥1,234".
			NUM_FORMAT = Right(Space(lngNUM2) & strNUM2, lngNUM2)
		Catch ex As Exception
			ERROR_MESSAGE("NUM_FORMAT", "", ex.Message)
		End Try
	End Function
	'-----------------------------------------------------------------------------
	'関数名　：KINGAKU_HYOUJI
	'機能　　：金額表示
	'戻り値　：無し
	'-----------------------------------------------------------------------------
	Public Function KINGAKU_HYOUJI(ByRef wKETA As Short, ByRef wKINGAKU As Integer) As String
		' The amount is right-aligned in wKETA characters with thousands separators, and zero
		' shows as "0". For example, 1234567 in 12 gives three spaces followed by "1,234,567".
		KINGAKU_HYOUJI = Right(Space(wKETA) & Format(wKINGAKU, "###,###,##0"), wKETA)
	End Function
	'-----------------------------------------------------------------------------
	'関数名　：HINMEI_HYOUJI
	'機能　　：品名表示
	'戻り値　：無し
	'-----------------------------------------------------------------------------
	Public Function HINMEI_HYOUJI(ByRef wKETA As Short, ByRef wHINMEI As String) As String
		' vbWide converts both the name and the padding spaces to full-width, so the field is
		' wKETA full-width characters, counted in characters rather than bytes.
		HINMEI_HYOUJI = Left(StrConv(wHINMEI & Space(wKETA), vbWide), wKETA)
	End Function
	'-----------------------------------------------------------------------------
	'関数名　：KAN_FORMAT
	'機能　　：漢字編集
	'戻り値　：無し
	'-----------------------------------------------------------------------------
	Public Function KAN_FORMAT(ByVal strKAN As String, ByVal intLEN As Integer) As String
		KAN_FORMAT = ""
		Try
			' The first intLEN characters are padded and then cut to intLEN*2 bytes, giving a
			' field of intLEN full-width slots. For example, "abc" with 2 gives "ab" plus two
			' spaces, 4 bytes in all.
			KAN_FORMAT = MidB(Mid(strKAN, 1, intLEN) & Space(intLEN * 2), 1, intLEN * 2)
		Catch ex As Exception
			ERROR_MESSAGE("KAN_FORMAT", "", ex.Message)
		End Try
	End Function
	'-----------------------------------------------------------------------------
	'関数名　：SOUSA_KENGEN_CHECK
	'機能　　：操作権限チェック処理
	'戻り値　：無し
	'-----------------------------------------------------------------------------
	Public Function SOUSA_KENGEN_CHECK(ByVal intKENNO As Integer) As Boolean
		
		SOUSA_KENGEN_CHECK = False
		
		'20180321
		SYS_TANTOU_BACK = SYS_TANTOU
		
		Try
			' Position intKENNO of SYS_TANTOU.D0040 holds one flag character per function number.
			' Only "0" raises the no-permission prompt; a position past the end reads "" and
			' passes on to the next check.
			If Mid(SYS_TANTOU.D0040, intKENNO, 1) = "0" Then
				'操作権限なし
				'権限なし
				frm92KAKUNIN_DEFAULT = "NO"
				frm92KAKUNIN_TITLE = "確認"
				frm92KAKUNIN_MSG1 = "この機能を操作する権限がありません。"
				frm92KAKUNIN_MSG2 = "この機能を操作しますか？"
				frm92KAKUNIN_MSG3 = "（はいを選択すると担当者入力画面を表示します）"
				SYS_BLACKBACK_FORM = "frm92KAKUNIN"
				Dim frm01 As New frm01BACKFORM
				Call frm01.ShowDialog()
				' On YES, operator entry opens in KENGEN mode. If it returns OK, the current
				' operator is saved in SYS_TANTOU_BACK and replaced by SYS_TANTOU_NEW. Any other
				' result returns False.
				If frm92KAKUNIN_STS = "YES" Then
					TraceOut("ＯＮレジ終了")
					SYS_TANTOU_MODE = "KENGEN"
					SYS_TANTOU_KENGEN = intKENNO
					SYS_TENKEY_MAX = 0
					SYS_BLACKBACK_FORM = "frm05REGIOPEN"
					Dim frmE As New frm01BACKFORM
					Call frmE.ShowDialog()
					If SYS_TANTOU_KEKKA = "OK" Then
						'20180321
						SYS_TANTOU_BACK = SYS_TANTOU
						SYS_TANTOU = SYS_TANTOU_NEW
						SOUSA_KENGEN_CHECK = True
						Exit Function
					Else
						Exit Function
					End If
				Else
					Exit Function
				End If
			End If
			Dim wHYOUJI As Integer = 0
			' Setting row 18 decides whether even a permitted function needs operator
			' confirmation: "1" for every function, "2" only for function numbers 1 to 6, any
			' other value for none.
			Select Case M_SYSF_TB(18).PARA1
				Case "1"
					wHYOUJI = 1
				Case "2"
					Select Case intKENNO
						Case 1 To 6
							wHYOUJI = 1
					End Select
				Case Else
					wHYOUJI = 0
			End Select
			'権限チェック画面を表示するか？
			If wHYOUJI = 0 Then
				'操作権限あり
				SOUSA_KENGEN_CHECK = True
				Exit Function
			Else
				' The confirmation uses the same entry form in KAKUNIN mode. It swaps the operator
				' the same way, and anything but OK returns False, as does any exception.
				SYS_TANTOU_MODE = "KAKUNIN"
				SYS_TANTOU_KENGEN = intKENNO
				SYS_TENKEY_MAX = 0
				SYS_BLACKBACK_FORM = "frm05REGIOPEN"
				Dim frm01 As New frm01BACKFORM
				Call frm01.ShowDialog()
				If SYS_TANTOU_KEKKA = "OK" Then
					'20180321
					SYS_TANTOU_BACK = SYS_TANTOU
					SYS_TANTOU = SYS_TANTOU_NEW
					SOUSA_KENGEN_CHECK = True
					Exit Function
				End If
			End If
			
		Catch ex As Exception
		End Try
		
	End Function
	'-----------------------------------------------------------------------------
	'関数名　：DENPYO_DATE_CHECK
	'機能　　：伝票入力の日付チェック
	'戻り値　：True(エラー)：False(正常)
	'-----------------------------------------------------------------------------
	Public Function DENPYO_DATE_CHECK(ByVal strDENDATE As String) As Boolean
		'エラーの場合Ｔｒｕｅ
		DENPYO_DATE_CHECK = False
		' True means the date is rejected, with the reason in ERROR_MESSAGE_DATA; an exception
		' leaves it False. The dates are compared as strings, so every value must be in the same
		' zero-padded yyyy/MM/dd form for the order to match the calendar.
		Try
			'期首日付をチェック。期首日付より前の日付に対しメッセージを表示し、処理を抜ける
			If IsDate(M_SYSF_TB(83).PARA1) = True Then  '日付のチェック
				' The date-limit check applies only when row 83 PARA1 parses as a date. PARA4 "1"
				' rejects dates before PARA1, "2" rejects dates on or before PARA3, and any other
				' value rejects every date.
				Select Case M_SYSF_TB(83).PARA4
					Case "1"    '期首
						If strDENDATE < M_SYSF_TB(83).PARA1 Then
							'期首日が未達の状態なので前日付は入力不可
							ERROR_MESSAGE_DATA = "ＯＴＣ在庫管理：期首日付(" & M_SYSF_TB(83).PARA1 & ")より前の日付は入力はできません。"
							DENPYO_DATE_CHECK = True
							Exit Function
						End If
					Case "2"    '通常
						If strDENDATE <= M_SYSF_TB(83).PARA3 Then
							'棚卸確定済の日付以前を入力しようとしている場合
							ERROR_MESSAGE_DATA = "ＯＴＣ在庫管理：棚卸（" & M_SYSF_TB(83).PARA3 & "）が確定済のため、棚卸以前の日付は入力はできません。"
							DENPYO_DATE_CHECK = True
							Exit Function
						End If
					Case Else
						'おかしい場合（念のため）
						ERROR_MESSAGE_DATA = "ＯＴＣ在庫管理：管理状態区分が正しくありません。"
						DENPYO_DATE_CHECK = True
						Exit Function
				End Select
			End If
			' This future-date check also runs when the row 83 checks are skipped.
			If strDENDATE > Now.ToString("yyyy/MM/dd") Then
				ERROR_MESSAGE_DATA = "未来の日付は入力できません"
				DENPYO_DATE_CHECK = True
				Exit Function
			End If
		Catch ex As Exception
		End Try
	End Function
	'-----------------------------------------------------------------------------
	'関数名　：MAIL_ADDR_CHECK
	'機能　　：メールアドレスのチェック
	'戻り値　：True(OK)：False(NG)
	'-----------------------------------------------------------------------------
	Public Function MAIL_ADDR_CHECK(ByVal strMAIL_ADDR As String) As Boolean
		If System.Text.RegularExpressions.Regex.IsMatch(strMAIL_ADDR, "^[A-Za-z0-9_\-][A-Za-z0-9_\.\-]*@([A-Za-z0-9_\-]+\.)+[A-Za-z0-9_\-]+$") Then
			MAIL_ADDR_CHECK = True
		Else
			MAIL_ADDR_CHECK = False
		End If
	End Function
	'-----------------------------------------------------------------------------
	'関数名　：HIDUKE_HENSYU
	'機能　　：日付の変換表示
	'戻り値　：無し
	'-----------------------------------------------------------------------------
	Public Function HIDUKE_HENSYU(ByRef strHIDUKE As String) As String
		
		HIDUKE_HENSYU = Mid(strHIDUKE, 1, 4) & "/" & Mid(strHIDUKE, 5, 2) & "/" & Mid(strHIDUKE, 7, 2)
		
	End Function
	'-----------------------------------------------------------------------------
	'関数名　：HIDUKE_HENSYU2
	'機能　　：日付の変換表示
	'戻り値　：無し
	'-----------------------------------------------------------------------------
	Public Function HIDUKE_HENSYU2(ByRef strHIDUKE As String) As String
		
		Dim dtDATE As Date
		' Assigning the string to a Date converts it with the current culture, and an invalid date
		' raises an exception to the caller because there is no Try here.
		dtDATE = Mid(strHIDUKE, 1, 4) & "/" & Mid(strHIDUKE, 5, 2) & "/" & Mid(strHIDUKE, 7, 2)
		
		Dim strDATE1 As String
		strDATE1 = dtDATE.ToString("yyyyMMdd")
		Dim strDATE2 As String
		' "ddd" gives the abbreviated weekday name of the current culture, which is shown in
		' parentheses after the 年月日 text built from the original digits.
		strDATE2 = dtDATE.ToString("ddd")
		
		HIDUKE_HENSYU2 = Mid(strHIDUKE, 1, 4) & "年" & Mid(strHIDUKE, 5, 2) & "月" & Mid(strHIDUKE, 7, 2) & "日 (" & strDATE2 & ")"
	End Function
	Public Function CountKeta(ByVal istrNum As String) As Integer
		
		Try
			CountKeta = 0
			Dim i As Integer
			' The count is of digits after the leading zeros: "00120" stops at i=3, giving 5+1-3 =
			' 3. "000" runs out with i=4, giving 0, and "" gives 0.
			For i = 1 To istrNum.Length()
				If Mid(istrNum, i, 1) <> "0" Then
					Exit For
				End If
			Next i
			
			CountKeta = istrNum.Length + 1 - i
			
		Catch ex As Exception
		End Try
	End Function
	'-----------------------------------------------------------------------------
	'関数名　：PRINTER_CHECK
	'機能　　：プリンター名のチェック
	'戻り値　：True(OK)：False(NG)
	'-----------------------------------------------------------------------------
	Public Function PRINTER_CHECK(ByVal strPRINTER_NAME As String) As Boolean
		PRINTER_CHECK = False
		Try
			Dim i As Integer
			' The name must match an installed printer exactly. An error while listing printers
			' leaves the result False.
			For i = 0 To System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count - 1
				'プリンターネームを出力
				If System.Drawing.Printing.PrinterSettings.InstalledPrinters(i) = strPRINTER_NAME Then
					PRINTER_CHECK = True
					Exit For
				End If
			Next
		Catch ex As Exception
		End Try
	End Function
	
	''' <summary>
	''' The ANSI entry point of the winmm MCI interface is what SPKBEEP uses to send "play"
	''' commands. Without the wait flag, play returns without waiting for the sound to end.
	''' </summary>
	Public Declare Ansi Function mciSendString Lib "winmm.dll" Alias "mciSendStringA" (ByVal lpstrCommand As String, ByVal lpstrReturnString As String, ByVal uReturnLength As Integer, ByVal hwndCallback As Integer) As Integer
	'-----------------------------------------------------------------------------
	'関数名　：SPKBEEP
	'機能　　：ブザー発音
	'戻り値　：無し
	'-----------------------------------------------------------------------------
	Public Sub SPKBEEP(ByVal KUBUN As Integer)
		' The only branch is Case Else, so every KUBUN value is handled the same way.
		Select Case KUBUN
			Case Else
				' The first non-empty path among row 11 PARA2, PARA3 and PARA4 is chosen. If that
				' file does not exist, nothing plays and the later paths are not tried. Only when
				' all three are empty and PARA1 is "0" does Console.Beep sound.
				If M_SYSF_TB(11).PARA2 <> "" Then
					Dim buf As String
					If System.IO.File.Exists(M_SYSF_TB(11).PARA2) Then
						' The quotes keep a path that contains spaces as a single MCI argument.
						buf = "play """ & M_SYSF_TB(11).PARA2 & """"
						mciSendString(buf, "", 0, 0)
					End If
				ElseIf M_SYSF_TB(11).PARA3 <> "" Then 
					Dim buf As String
					If System.IO.File.Exists(M_SYSF_TB(11).PARA3) Then
						buf = "play """ & M_SYSF_TB(11).PARA3 & """"
						mciSendString(buf, "", 0, 0)
					End If
				ElseIf M_SYSF_TB(11).PARA4 <> "" Then 
					Dim buf As String
					If System.IO.File.Exists(M_SYSF_TB(11).PARA4) Then
						buf = "play """ & M_SYSF_TB(11).PARA4 & """"
						mciSendString(buf, "", 0, 0)
					End If
				Else
					If M_SYSF_TB(11).PARA1 = "0" Then
						Console.Beep()
					End If
				End If
				
		End Select
	End Sub
	'-----------------------------------------------------------------------------
	'関数名　：TraceOut
	'機能　　：トレースログの出力
	'戻り値　：無し
	'-----------------------------------------------------------------------------
	Public Sub TraceOut(ByVal strMSG As String, Optional ByVal intKUBUN As Integer = 0)
		' On Error Resume Next skips over any failing step, so logging never raises an error to
		' the caller.
		On Error Resume Next
		Dim wstrMSG As String
		Dim wnow As DateTime
		Dim wFILE As String
		Dim wFILE2 As String
		Dim wLastTime As DateTime
		Dim wFREE As Integer
		Dim strFormcode As String
		Dim HostName As String
		Dim m As System.Threading.Mutex = Nothing
		
		' A named mutex shared across processes serializes writers for up to 2 seconds. After the
		' timeout, writing goes ahead anyway, and the mutex is released only if it was acquired.
		m = New System.Threading.Mutex(False, "MPOSLOG_MUTEX")
		Const TIMEOUT As Integer = 2000
		Dim blHasHandle As Boolean = m.WaitOne(TIMEOUT, False)
		
		' ＬＯＧファイル番号取得＆ＬＯＧファイルセット
		wFREE = FreeFile()
		Dim 日付時刻 As Date
		日付時刻 = DateTime.Now
		strFormcode = SYS_FORM_NAME
		If intKUBUN = 8 Then
			strFormcode = "BackgroundWorker"
		End If
		
		' Files are named by day of month, so at most 31 rotate. A file last written on another
		' date is reopened with Output, which truncates it, so the previous month's file for that
		' day is overwritten.
		wFILE2 = "LOG" & 日付時刻.ToString("dd") & ".txt"
		wFILE = SYS_LOG_PATH & "\" & wFILE2
		
		If System.IO.File.Exists(wFILE) Then
			wLastTime = System.IO.File.GetLastWriteTime(wFILE)
			If Format(wLastTime, "yyyy/MM/dd") <> DateTime.Now.ToString("yyyy/MM/dd") Then
				FileOpen(wFREE, wFILE, OpenMode.Output)
			Else
				FileOpen(wFREE, wFILE, OpenMode.Append)
			End If
		Else
			FileOpen(wFREE, wFILE, OpenMode.Output)
		End If
		
		' メッセージ準備
		wstrMSG = ""
		' The log line format is "MM/dd HH:mm:ss," followed by the host name padded to 10, the
		' program name padded to 8, then the form name, a full-width space and the message.
		wstrMSG = wstrMSG & 日付時刻.ToString("MM/dd HH:mm:ss") & ","
		HostName = My.Computer.Name
		wstrMSG = wstrMSG & Left(HostName & Space(10), 10) & ","
		wstrMSG = wstrMSG & Left(PROGRAM_NAME & Space(8), 8) & ","
		wstrMSG = wstrMSG & strFormcode & "　"
		wstrMSG = wstrMSG & strMSG
		
		' The line is written only for one product name. For any other product the file is still
		' opened, and truncated when stale, but receives nothing.
		If SYS_ProductName = "ＯＮレジ" Then
			PrintLine(wFREE, wstrMSG)
		End If
		
		FileClose(wFREE)
		If (Not m Is Nothing) Then
			If blHasHandle = True Then
				m.ReleaseMutex()
			End If
			m.Close()
			m = Nothing
		End If
		
		' KUBUN 8 labels the line as BackgroundWorker instead of the current form, and KUBUN 9
		' also shows the message in a box after logging.
		If intKUBUN = 9 Then
			MsgBox(strMSG, MsgBoxStyle.OkOnly, PROGRAM_NAME)
		End If
		
	End Sub
	Public Sub TraceForm(ByVal strKUBUN As String, ByVal wFORM As System.Windows.Forms.Form)
		' Only one previous name is kept. After START A and START B, END B restores A, but END A
		' also leaves A, because the saved slot still holds A.
		Select Case strKUBUN
			Case "START"
				TraceOut("【" & wFORM.Name & "】開始")
				SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
				SYS_FORM_NAME = wFORM.Name
			Case "END"
				TraceOut("【" & wFORM.Name & "】終了")
				SYS_FORM_NAME = SYS_FORM_NAME_SAV2
		End Select
	End Sub
	
	'-----------------------------------------------------------------------------
	'関数名　：Ank_Chk
	'機能　　：半角数字のチェック
	'戻り値　：True(OK)：False(NG)
	'-----------------------------------------------------------------------------
	Public Function Ank_Chk(ByRef key As Short) As Integer
		
		' The function returns -1 (Visual Basic's True) to accept a key and 0 to reject it.
		' Backspace and the key codes of "0" to "9" are accepted, so code 65 ("A") is rejected.
		Ank_Chk = -1
		
		If key <> System.Windows.Forms.Keys.Back Then
			If Chr(key) < "0" Or Chr(key) > "9" Then
				Ank_Chk = 0
			End If
		End If
		
	End Function
	'-----------------------------------------------------------------------------
	'関数名　：pGetStr
	'機能　　：行の末尾の改行コードの除去
	'戻り値　：無し
	'-----------------------------------------------------------------------------
	Public Function pGetStr(ByRef iMsg As String) As String
		On Error Resume Next
		' Only one trailing CRLF is removed; a lone LF, or a CRLF earlier in the text, is left in
		' place.
		If Right(iMsg, 2) = vbCrLf Then
			pGetStr = Left(iMsg, Len(iMsg) - 2)
		Else
			pGetStr = iMsg
		End If
		
	End Function
	'-----------------------------------------------------------------------------
	'関数名　：DelNull
	'機能　　：データを取得時に使用。末尾のNULL文字を削除する
	'戻り値　：無し
	'-----------------------------------------------------------------------------
	Public Function DelNull(ByRef strTEXT As String) As String
		
		Dim wpos As Integer
		
		' The cut is made at the first NUL anywhere in the text, not only at the end, and the NUL
		' and everything after it are dropped.
		wpos = InStr(strTEXT, vbNullChar)
		If wpos > 0 Then
			DelNull = Left(strTEXT, wpos - 1)
		Else
			DelNull = strTEXT
		End If
	End Function
	
	'-----------------------------------------------------------------------------
	'関数名　：GetFilename
	'機能　　：フルパスからファイル名を取得する
	'戻り値　：無し
	'-----------------------------------------------------------------------------
	Public Function GetFilename(ByRef path As String) As String
		
		Dim l_now As Short
		
		Dim l_tmp As String
		
		' The path is trimmed and lowercased, so the returned name is always lowercase. A path
		' ending in a backslash returns "".
		l_tmp = LCase(Trim(path))
		
		If Right(l_tmp, 1) = "\" Then
			GetFilename = ""
			Exit Function
		End If
		
		l_now = Len(l_tmp)
		
		'フォルダ区切りに後ろから一致した場合、それより後ろを抜き出す。
		Do While l_now >= 1
			' The scan runs backwards to the last backslash, and everything after it is the file
			' name.
			If Mid(l_tmp, l_now, 1) = "\" Then Exit Do
			l_now = l_now + -1
		Loop 
		If l_now > 0 Then
			'path
			GetFilename = Right(l_tmp, Len(l_tmp) - l_now)
		Else
			'絶対パスを調べる
			For l_now = 1 To Len(l_tmp)
				' When there is no backslash, text after a drive colon counts as the name, so
				' "c:file.txt" gives "file.txt". A name with no colon ends the loop at length+1
				' and returns "", as does a trailing colon.
				If Mid(l_tmp, l_now, 1) = ":" Then Exit For
			Next 
			If l_now < Len(l_tmp) Then
				'path
				GetFilename = Right(l_tmp, Len(l_tmp) - l_now)
			Else
				'filename
				GetFilename = ""
			End If
		End If
		
	End Function
	Public Function Magnify(ByVal Source As System.Drawing.Image, ByVal Rate As Double, Optional ByVal Quality As System.Drawing.Drawing2D.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic) As System.Drawing.Image
		Try
			If IsNothing(Source) Then
				Throw New NullReferenceException("Sourceに値が設定されていません。")
			End If
			' CInt rounds half to even, so a width of 3 at Rate 0.5 becomes 2. A null Source, or a
			' size that rounds to 0, is thrown and then reported by the catch, and the function
			' returns Nothing.
			If CInt(Source.Size.Width * Rate) <= 0 OrElse CInt(Source.Size.Height * Rate) <= 0 Then
				Throw New ArgumentException("処理後の画像のサイズが0以下になります。Rateには十分大きな値を指定してください。")
			End If
			
			Dim NewSize As System.Drawing.Rectangle
			NewSize.Width = CInt(Source.Size.Width * Rate)
			NewSize.Height = CInt(Source.Size.Height * Rate)
			
			Dim NewImage As System.Drawing.Bitmap = New System.Drawing.Bitmap(NewSize.Width, NewSize.Height)
			Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(NewImage)
			
			g.InterpolationMode = Quality
			
			' Drawing into a rectangle at the origin scales the whole source to fill the new
			' bitmap. Only the Graphics is disposed, so the caller owns both Source and the
			' result.
			g.DrawImage(Source, NewSize)
			g.Dispose()
			
			Magnify = NewImage
		Catch ex As Exception
			ERROR_MESSAGE("", "Magnify", ex.Message)
		End Try
	End Function
	Public Function Base64Encode(ByVal str As String, ByVal enc As System.Text.Encoding) As String
		Return (System.Convert.ToBase64String(enc.GetBytes(str)))
	End Function
	''' <summary>
	''' The same Encoding used by Base64Encode must be passed to decode correctly, and text that is
	''' not Base64 makes FromBase64String throw.
	''' </summary>
	Public Function Base64Decode(ByVal str As String, ByVal enc As System.Text.Encoding) As String
		Dim buf() As Byte = System.Convert.FromBase64String(str)
		Return (enc.GetString(buf))
	End Function
	''' <summary>
	''' RESECON_TBL holds the display names of the selectable connection targets, with index 0
	''' meaning no connection. RESECON_TBL_CNT is the number of filled entries.
	''' </summary>
	Public RESECON_TBL() As String
	Public RESECON_KBN() As String
	Public RESECON_TBL_CNT As Integer
	Public RESECON_XX As String = "接続しない"
	Public RESECON_NO As String = "ノアメディカルシステム"
	Public RESECON_EM As String = "ＥＭシステムズ"
	Public RESECON_EB As String = "ＥＭシステムズＢ"
	Public RESECON_EP As String = "ＥＭシステムズMAPS"
	Public RESECON_HT As String = "日立メディカル"
	Public RESECON_MD As String = "三菱電機"
	Public RESECON_PH As String = "パナソニックヘルスケア"
	Public RESECON_SS As String = "シグマソリューションズ"
	Public RESECON_US As String = "ユニケソフトウェアリサーチ"
	Public RESECON_HB As String = "ハイブリッジ"
	Public RESECON_IC As String = "ICソリューションズ"
	Public RESECON_MW As String = "エムウィンソフト"
	Public RESECON_OS As String = "ワンズ・システム"
	Public RESECON_NG As String = "ネグジット総研"
	Public RESECON_RS As String = "両毛システムズ"
	Public RESECON_AS As String = "A-システム"
	Public RESECON_MI As String = "メディカルアイリード"
	Public RESECON_ME As String = "メディセオ"
	Public RESECON_ZO As String = "ズー"
	Public RESECON_MO As String = "モイネットシステム"
	Public RESECON_TH As String = "シンク"
	Public RESECON_IF As String = "インフォテクノ"
	Public RESECON_IH As String = "アイテック阪急阪神"
	Public RESECON_CZ As String = "コラソンシステムズ"
	Public RESECON_EG As String = "イーグル"
	Public RESECON_P2 As String = "ビーツー"
	Public RESECON_GS As String = "グッドサイクルシステム"
	Public RESECON_OR As String = "日本医師会ＯＲＣＡ"
	Public Sub RESECON_TABLE_SETUP()
		
		' ReDim discards any earlier contents and gives 51 slots. Entries 0 to 27 are filled, and
		' RESECON_TBL_CNT is set to 28 to match.
		ReDim RESECON_TBL(50)
		
		RESECON_TBL(0) = RESECON_XX
		RESECON_TBL(1) = RESECON_NO
		RESECON_TBL(2) = RESECON_EM
		RESECON_TBL(3) = RESECON_EB
		RESECON_TBL(4) = RESECON_EP
		RESECON_TBL(5) = RESECON_HT
		RESECON_TBL(6) = RESECON_MD
		RESECON_TBL(7) = RESECON_PH
		RESECON_TBL(8) = RESECON_SS
		RESECON_TBL(9) = RESECON_US
		RESECON_TBL(10) = RESECON_HB
		RESECON_TBL(11) = RESECON_IC
		RESECON_TBL(12) = RESECON_MW
		RESECON_TBL(13) = RESECON_OS
		RESECON_TBL(14) = RESECON_NG
		RESECON_TBL(15) = RESECON_RS
		RESECON_TBL(16) = RESECON_AS
		RESECON_TBL(17) = RESECON_MI
		RESECON_TBL(18) = RESECON_ME
		RESECON_TBL(19) = RESECON_ZO
		RESECON_TBL(20) = RESECON_MO
		RESECON_TBL(21) = RESECON_TH
		RESECON_TBL(22) = RESECON_IF
		RESECON_TBL(23) = RESECON_IH
		RESECON_TBL(24) = RESECON_CZ
		RESECON_TBL(25) = RESECON_EG
		RESECON_TBL(26) = RESECON_P2
		RESECON_TBL(27) = RESECON_GS
		
		RESECON_TBL_CNT = 28
		
	End Sub
	'-----------------------------------------------------------------------------
	'関数名　：保険種別
	'機能　　：保険種別名称取得
	'戻り値　：保険種別名称
	'-----------------------------------------------------------------------------
	Public Function 保険種別(ByRef SYUBETSU As String) As String
		' Each name is two characters plus a full-width space, so every result is three characters
		' wide. Any unlisted code, including lowercase "a", maps to 不明.
		Select Case SYUBETSU
			Case "1"
				保険種別 = "社保　"
			Case "2"
				保険種別 = "国保　"
			Case "3"
				保険種別 = "労災　"
			Case "4"
				保険種別 = "自賠　"
			Case "5"
				保険種別 = "公害　"
			Case "6"
				保険種別 = "自費　"
			Case "7"
				保険種別 = "介護　"
			Case "A"
				保険種別 = "後高　"
			Case Else
				保険種別 = "不明　"
		End Select
	End Function
	
End Module
