' Shared database and lookup state for the application, plus helpers that format Japanese era
' dates, insurance category labels and burden ratios, and that build SQL for the tables DM_KNJA
' and DM_RZPT. MAKE_WAREKI must run first, because it fills WAREKI_LIST, which EDIT_WAREKI,
' SEL_NENGO, GET_GENGOU_NAME and EDIT_WAREKI2 all index into; GENGOU_NAME uses its own fixed
' numbering and needs no table. The SQL builders read the module-level records DM_KNJA and DM_RZPT
' and pass text values through SQL_STR. Most of them return the statement for the caller to run,
' but DM_RZPT_INS deletes through MSTDB before returning, and DM_RZPT_UPD_RIYU and
' DM_RZPT_LOCK_CHECK execute against MSTDB themselves. Most helpers catch their own exceptions and
' return an empty or default value instead of throwing.
Option Strict Off
Option Explicit On

Imports System
Imports ADODB
Imports System.Security.Cryptography

Module mod79MPOSMSY
	'システム-DB
	Public MSYDB As New ADODB.Connection
	Public MSYDB_FILE As String
	Public MSYDB_CONNECT As String

	Public MSYDB_FILE_TEMP As String
	Public MSYDB_CONNECT_TEMP As String

	''' <summary>
	''' One era: its start date as an 8-digit YYYYMMDD string, its full name, its one-character
	''' short form and its Latin letter. Start dates are compared as strings, which orders them
	''' correctly only because every one has exactly eight digits.
	''' </summary>
	Structure WAREKI_LIST_REC
		Dim YYYYMMDD As String
		Dim W_NAME As String
		Dim W_RYAKU As String
		Dim W_KIGO As String
	End Structure
	''' <summary>
	''' Filled by MAKE_WAREKI in ascending start-date order, from index 0 (明治) to index 4 (令和); the
	''' era lookups depend on that order.
	''' </summary>
	Public WAREKI_LIST() As WAREKI_LIST_REC
	''' <summary>
	''' Holds the highest index, not the number of entries: after MAKE_WAREKI it is 4 for five eras.
	''' </summary>
	Public WAREKI_LIST_CNT As Integer

	Structure ZEI_LIST_REC
		Dim YYYYMMDD As String
		Dim W_ZEI As String
	End Structure

	Public ZEI_LIST() As ZEI_LIST_REC
	Public ZEI_LIST_CNT As Integer

	Private NYUKIN_TBL As NYUKIN_TBL_REC
	Private NYUKIN_TBL_CNT As Integer
	Structure NYUKIN_TBL_REC
		Dim D0010 As String
		Dim D0020 As String
		Dim D0030 As String
		Dim D0040 As String	'処方区分
		Dim D0050 As String
		Dim D0060 As String
		Dim D0070 As String
		Dim D0080 As String
		Dim D0081 As String
		Dim D0090 As String
		Dim D0100 As String	'調剤日数
		Dim D0110 As String	'調剤点数
		Dim D0120 As String
		Dim D0121 As String
		Dim D0122 As String
		Dim D0129 As String
		Dim D0130 As String	'食事日数
		Dim D0140 As String	'食事点数
		Dim D0150 As String	'全額本人負担金
		Dim D0160 As String
		Dim D0170 As String
		Dim D0171 As String
		Dim D0180 As String
		Dim D0181 As String	'食事点数
		Dim D0200 As String
		Dim D0210 As String
		Dim D0220 As String
		Dim D0230 As String	'現金領収額
		Dim D0240 As String
		Dim D0250 As String
		Dim D0260 As String
		Dim D0270 As String
		Dim D0280 As String	'処方区分
		Dim D0290 As String	'処方区分
		Dim D0300 As String	'処方区分

	End Structure

	Private NYUKIN_TBL2() As NYUKIN_TBL_REC2
	Private NYUKIN_TBL_CNT2 As Integer

	Structure NYUKIN_TBL_REC2
		Dim D0010 As String
		Dim D0020 As String
		Dim D0030 As Integer	'調剤日数(DM_AZKR)
		Dim D0040 As Integer	'調剤点数(DM_AZKR)
		Dim D0050 As Integer	'食事日数(DM_AZKR)
		Dim D0060 As String
		Dim D0070 As String
		Dim D0080 As String
		Dim D0081 As String
		Dim D0090 As Integer
		Dim D0100 As Integer
		Dim D0110 As Integer
		Dim D0120 As Integer
		Dim D0121 As Integer
		Dim D0122 As Integer
		Dim D0129 As String
		Dim D0130 As String
		Dim D0140 As Integer	'入金額(DM_AZKR)
		Dim D0150 As String		'全額本人負担額(DM_UTRI)
		Dim D0160 As Integer	'未収額(DM_UTRI)
		Dim D0170 As String
		Dim D0171 As String
		Dim D0180 As String
		Dim D0181 As String
		Dim wKB As String	'変換後
		Dim wMISYU As Integer	'変換後
		Dim D0200 As Integer
		Dim D0210 As Integer
		Dim D0220 As String
		Dim D0230 As String
		Dim D0240 As Integer
		Dim D0250 As Integer
		Dim D0260 As Integer
		Dim D0270 As Integer
		Dim D0280 As Integer	'未使用
		Dim D0290 As String
		Dim D0300 As String
	End Structure
	Private UOTC_TBL As UOTC_TBL_REC
	Structure UOTC_TBL_REC
		Dim D0010 As String
		Dim D0020 As String
		Dim D0030 As String
		Dim D0040 As String
		Dim D0041 As String
		Dim D0050 As String
		Dim D0060 As String
		Dim D0070 As String
		Dim D0080 As String
		Dim D0090 As String
		Dim D0100 As String
		Dim D0110 As String
		Dim D0910 As String
		Dim D0911 As String
		Dim D0920 As String
		Dim D0921 As String
	End Structure
	Structure D_UKNJ_REC
		Dim K_CD As String		'患者コード
		Dim S_CD As String		'組合せコード
		Dim S_DAY As String		'終了年月日
		Dim S_HOU As String		'終了方法
		Dim C_DAY As String		'登録年月日
		Dim C_TIM As String		'登録時間
		Dim U_DAY As String		'更新年月日
		Dim U_TIM As String		'更新時間
		Dim K_KANA1 As String	'漢字カナ
		Dim K_KANA2 As String	'漢字かな
		Dim K_KANJI As String	'漢字名
		Dim SELKB As String	'抽出
	End Structure
	Public RS_D_UKNJ As ADODB.Recordset
	Public W_UKNJ As W_UKNJ_REC
	Public W_UKNJ_TB() As W_UKNJ_REC
	Public W_UKNJ_CNT As Short
	Structure W_UKNJ_REC
		Dim K_CD As String
		Dim S_CD As String
		Dim K_KANJI As String
		Dim K_KANA1 As String
		Dim SELKB As String
	End Structure
	Public W_UKNJ_SEL_TB() As W_UKNJ_REC
	Public W_UKNJ_SEL_CNT As Integer

	''' <summary>
	''' Doubles each single quote so that the value can sit inside a '...' SQL literal, e.g. O'Neil
	''' becomes O''Neil. Numeric columns elsewhere are concatenated without this call.
	''' </summary>
	Private Function SQL_STR(ByVal iStr As String) As String
		SQL_STR = Replace(iStr, "'", "''")
	End Function

	Public Sub MAKE_WAREKI()

		Dim I As Integer
		Dim J As Integer
		Dim tWareki() As String
		I = 0
		J = 0
		WAREKI_LIST_CNT = 0
		Try
			' The table is 20 space-separated tokens in groups of four (date, name, short form,
			' letter); a new era must be appended in date order, as a full group of four.
			tWareki = Split("18680908 明治 明 M " & _
							"19120730 大正 大 T " & _
							"19261225 昭和 昭 S " & _
							"19890108 平成 平 H " & _
							"20190501 令和 令 R" _
									, " ")
			' 20 / 4 gives the Double 5, which Option Strict Off converts implicitly; subtracting
			' 1 turns it into the upper bound 4.
			WAREKI_LIST_CNT = tWareki.Length / 4
			WAREKI_LIST_CNT = WAREKI_LIST_CNT - 1

			ReDim WAREKI_LIST(WAREKI_LIST_CNT)
			Do
				WAREKI_LIST(I).YYYYMMDD = tWareki(J)
				J = J + 1
				WAREKI_LIST(I).W_NAME = tWareki(J)
				J = J + 1
				WAREKI_LIST(I).W_RYAKU = tWareki(J)
				J = J + 1
				WAREKI_LIST(I).W_KIGO = tWareki(J)
				J = J + 1
				I = I + 1
			Loop Until I > WAREKI_LIST_CNT
		Catch ex As Exception
			' On failure the error is only traced, and WAREKI_LIST may stay unallocated or partly
			' filled.
			Call TraceOut("MAKE_WAREKI:★例外エラー " & ex.Message, 0)
		End Try

	End Sub
	''' <summary>
	''' Maps an era number to its name, with "1" = 明治 through "5" = 令和; this is one-based, while
	''' WAREKI_LIST is zero-based. An empty strKUBUN gives the full name and any other value gives
	''' the letter.
	''' </summary>
	Public Function GENGOU_NAME(ByVal strGENGOU As String, Optional ByVal strKUBUN As String = "") As String

		Dim w As String = ""

		If strKUBUN = "" Then
			' strGENGOU is a String tested against Integer cases, so under Option Strict Off it is
			' converted to a number: "01" matches 1, a number outside 1–5 yields "", and
			' non-numeric text raises a conversion error that this function does not catch.
			Select Case strGENGOU
				Case 1
					w = "明治"
				Case 2
					w = "大正"
				Case 3
					w = "昭和"
				Case 4
					w = "平成"
				Case 5
					w = "令和"
				Case Else
			End Select
		Else
			Select Case strGENGOU
				Case 1
					w = "M"
				Case 2
					w = "T"
				Case 3
					w = "S"
				Case 4
					w = "H"
				Case 5
					w = "R"
				Case Else
			End Select
		End If

		GENGOU_NAME = w

	End Function

	''' <summary>
	''' Builds, but does not run, the INSERT for DM_KNJA from the shared DM_KNJA record. D0010 and
	''' D0120 go in unquoted and so must hold numeric text; D0130 is fixed at 0, and D0140, D0150,
	''' D0160, D0250 and D0260 are fixed at empty strings.
	''' </summary>
	Public Function GET_KANJA_TBL_INSERT_SQL() As String

		Dim s As String

		s = "" &
		"INSERT INTO DM_KNJA " &
		"( D0010, D0020, D0021, D0030, D0040, D0050, D0060, D0061, D0070, D0080, D0085, D0090, D0100" &
		", D0101, D0110, D0111, D0120, D0130, D0140, D0150, D0160, D0240, D0250, D0260) " &
		"VALUES ( " &
		DM_KNJA.D0010 & _
		",'" & SQL_STR(DM_KNJA.D0020) & "'" & _
		",'" & SQL_STR(DM_KNJA.D0021) & "'" & _
		",'" & SQL_STR(DM_KNJA.D0030) & "'" & _
		",'" & SQL_STR(DM_KNJA.D0040) & "'" & _
		",'" & SQL_STR(DM_KNJA.D0050) & "'" & _
		",'" & SQL_STR(DM_KNJA.D0060) & "'" & _
		",'" & SQL_STR(DM_KNJA.D0061) & "'" & _
		",'" & SQL_STR(DM_KNJA.D0070) & "'" & _
		",'" & SQL_STR(DM_KNJA.D0080) & "'" & _
		",'" & SQL_STR(DM_KNJA.D0085) & "'" & _
		",'" & SQL_STR(DM_KNJA.D0090) & "'" & _
		",'" & SQL_STR(DM_KNJA.D0100) & "'" & _
		",'" & SQL_STR(DM_KNJA.D0101) & "'" & _
		",'" & SQL_STR(DM_KNJA.D0110) & "'" & _
		",'" & SQL_STR(DM_KNJA.D0111) & "'" & _
		", " & DM_KNJA.D0120 & _
		", " & "0" & _
		"," & "''" & _
		"," & "''" & _
		"," & "''" & _
		",'" & SQL_STR(DM_KNJA.D0240) & "'" & _
		"," & "''" & _
		"," & "''" & _
		")"

		GET_KANJA_TBL_INSERT_SQL = s

	End Function
	''' <summary>
	''' Builds the UPDATE for the DM_KNJA row whose D0010 matches, with D0010 unquoted in the WHERE
	''' clause.
	''' </summary>
	Public Function GET_KANJA_TBL_UPDATE_SQL() As String

		Dim s As String

		s = ""

		s += "UPDATE DM_KNJA SET "

		s += "D0020 = '" & SQL_STR(DM_KNJA.D0020) & "',"

		s += "D0021 = '" & SQL_STR(DM_KNJA.D0021) & "',"

		s += "D0030 = '" & SQL_STR(DM_KNJA.D0030) & "',"

		s += "D0040 = '" & SQL_STR(DM_KNJA.D0040) & "',"

		s += "D0050 = '" & SQL_STR(DM_KNJA.D0050) & "',"

		s += "D0060 = '" & SQL_STR(DM_KNJA.D0060) & "',"

		s += "D0061 = '" & SQL_STR(DM_KNJA.D0061) & "',"

		' When D0260 is "1", columns D0070, D0080, D0085 and D0240 keep their stored values. Each
		' skipped item ends in a comma, so the list stays well formed either way.
		If Not DM_KNJA.D0260 = "1" Then
			s += "D0070 = '" & SQL_STR(DM_KNJA.D0070) & "',"

			s += "D0080 = '" & SQL_STR(DM_KNJA.D0080) & "',"

			s += "D0085 = '" & SQL_STR(DM_KNJA.D0085) & "',"

			s += "D0240 = '" & SQL_STR(DM_KNJA.D0240) & "',"

		End If

		s += "D0090 = '" & SQL_STR(DM_KNJA.D0090) & "',"

		s += "D0110 = '" & SQL_STR(DM_KNJA.D0110) & "',"

		' This is the last SET item and so has no trailing comma; any column added after it needs
		' a comma here.
		s += "D0111 = '" & SQL_STR(DM_KNJA.D0111) & "' "


		s += " WHERE "
		s += "D0010 =  " & DM_KNJA.D0010

		GET_KANJA_TBL_UPDATE_SQL = s


	End Function

	''' <summary>
	''' Returns True only when the DM_RZPT row for this patient and prescription has D0200 equal to
	''' 1. No row, a null, any other value, or an exception all give False.
	''' </summary>
	Public Function DM_RZPT_LOCK_CHECK(ByVal intKANJYA As Integer, ByVal strRZPTNO As String) As Boolean

		Dim w_DM_RZPT_LOCK_CHECK As Boolean = False
		Dim RecSet As ADODB.Recordset = Nothing
		Dim KOUSIN_KBN As Integer
		Dim sSQL As String

		Try

			sSQL = ""
			sSQL += "SELECT * FROM DM_RZPT"
			sSQL += " WHERE D0010 =  " & intKANJYA
			sSQL += "   AND D0020 = '" & SQL_STR(strRZPTNO) & "'"

			' Only the first returned row is examined.
			RecSet = MSTDB.Execute(sSQL)

			If RecSet.EOF = True Then
				RecSet.Close()
				GoTo EXIT_PROC
			Else
				KOUSIN_KBN = 0
				If IsDBNull(RecSet("D0200").Value) Then
					KOUSIN_KBN = 0
				Else
					' The value is converted implicitly to Integer; text that is not numeric
					' throws, and the Catch turns that into False.
					KOUSIN_KBN = RecSet("D0200").Value
				End If
				If KOUSIN_KBN = 1 Then
					w_DM_RZPT_LOCK_CHECK = True
				Else
				End If
			End If

			RecSet.Close()
			RecSet = Nothing

		Catch ex As Exception

			Call ERROR_MESSAGE("", "DM_RZPT_LOCK_CHECK", (ex.Message))

		End Try
EXIT_PROC:

		DM_RZPT_LOCK_CHECK = w_DM_RZPT_LOCK_CHECK

	End Function
	''' <summary>
	''' Returns the INSERT text for the shared DM_RZPT record, but first runs a DELETE on MSTDB
	''' immediately. Calling it therefore changes data even if the caller never executes the
	''' returned statement.
	''' </summary>
	Public Function DM_RZPT_INS() As String

		Dim w_DM_RZPT_INS As String = ""
		Dim RecSet As ADODB.Recordset = Nothing
		Dim DEL_KEY As Integer
		Dim sSQL As String
		Dim w As String

		Try

			sSQL = ""
			sSQL += "SELECT * FROM DM_RZPT"
			' The duplicate check uses D0020 alone, so a row with the same prescription number is
			' removed even when it belongs to a different D0010; the trace line logs both keys.
			sSQL += " WHERE D0020 = '" & SQL_STR(DM_RZPT.D0020) & "'"

			RecSet = MSTDB.Execute(sSQL)

			If Not RecSet.EOF Then

				If IsDBNull(RecSet("D0010").Value) Then
					DEL_KEY = 0
				Else
					' DEL_KEY only feeds the trace message.
					DEL_KEY = CStr(RecSet("D0010").Value)
				End If

				Call TraceOut("既に登録済の処方せん(" & DM_RZPT.D0010 & "," & DM_RZPT.D0020 & ")を追加するため、登録済処方せん(" & DEL_KEY & "," & DM_RZPT.D0020 & ")を削除する", 0)

				' This delete runs before the insert text is built, so an exception later in the
				' method leaves the row deleted and returns "".
				MSTDB.Execute("DELETE FROM DM_RZPT WHERE D0020 = '" & SQL_STR(DM_RZPT.D0020) & "'")

			End If

			RecSet.Close()
			RecSet = Nothing

			w = ""
			w += "INSERT INTO DM_RZPT "
			w += "( TENPO, D0010, D0020, D0030, D0031, D0040, D0050, D0060, D0065, D0070, D0080, D0090, D0100, D0110, D0120"
			w += ", D0121, D0122, D0130, D0140, D0150, D0160, D0170, D0180, D0185, D0190, D0200, D0205, D0210, D0220, D0225, D0230, D0235"
			w += ", D0240, D1010, D1020, D1030, D1040, D1050, D1060, D1070, D1080, D1090, D1100, D1110, D1120, D1130"
			w += ", D1210, D1212, D1214, D1216, D1220, D1222, D1224, D1226, D1230, D1240, D1250, D1260, D1270, D1280 "
			w += ") "
			w += "VALUES ( "
			w += "  " & DM_RZPT.TENPO
			w += ", " & DM_RZPT.D0010
			w += ",'" & SQL_STR(DM_RZPT.D0020) & "'"
			w += ",'" & SQL_STR(DM_RZPT.D0030) & "'"
			w += ",'" & SQL_STR(DM_RZPT.D0031) & "'"
			w += ",'" & SQL_STR(DM_RZPT.D0040) & "'"
			w += ",'" & SQL_STR(DM_RZPT.D0050) & "'"
			w += ",'" & SQL_STR(DM_RZPT.D0060) & "'"
			w += ", " & DM_RZPT.D0065
			w += ",'" & SQL_STR(DM_RZPT.D0070) & "'"
			w += ", " & DM_RZPT.D0080
			w += ", " & DM_RZPT.D0090
			w += ", " & DM_RZPT.D0100
			w += ", " & DM_RZPT.D0110
			w += ", " & DM_RZPT.D0120
			w += ", " & DM_RZPT.D0121
			w += ", " & DM_RZPT.D0122
			w += ", " & DM_RZPT.D0130
			w += ", " & DM_RZPT.D0140
			w += ", " & DM_RZPT.D0150
			w += ", " & DM_RZPT.D0160
			w += ", " & DM_RZPT.D0170
			w += ", " & DM_RZPT.D0180
			w += ", " & DM_RZPT.D0185
			' This value fills D0190, and the '0' two lines below fills D0210. D1090, D1100 and
			' D1110 are set to 0 and D1120 and D1130 to '' further down; DM_RZPT_UPD_RIYU sets
			' D1120 and D1130 later.
			w += ",'0'"
			w += ",'" & SQL_STR(DM_RZPT.D0200) & "'"
			w += ", " & DM_RZPT.D0205
			w += ",'0'"
			w += ",'" & SQL_STR(DM_RZPT.D0220) & "'"
			w += ",'" & SQL_STR(DM_RZPT.D0225) & "'"
			w += ",'" & SQL_STR(DM_RZPT.D0230) & "'"
			w += ",'" & SQL_STR(DM_RZPT.D0235) & "'"
			w += ", " & DM_RZPT.D0240
			w += ", " & DM_RZPT.D1010
			w += ", " & DM_RZPT.D1020
			w += ", " & DM_RZPT.D1030
			w += ",'" & SQL_STR(DM_RZPT.D1040) & "'"
			w += ",'" & SQL_STR(DM_RZPT.D1050) & "'"
			w += ",'" & SQL_STR(DM_RZPT.D1060) & "'"
			w += ",'" & SQL_STR(DM_RZPT.D1070) & "'"
			w += ", " & DM_RZPT.D1080
			w += ", 0"
			w += ", 0"
			w += ", 0"
			w += ",''"
			w += ",''"

			w += ", " & DM_RZPT.D1210
			w += ", " & DM_RZPT.D1212
			w += ", " & DM_RZPT.D1214
			w += ", " & DM_RZPT.D1216
			w += ", " & DM_RZPT.D1220
			w += ", " & DM_RZPT.D1222
			w += ", " & DM_RZPT.D1224
			w += ", " & DM_RZPT.D1226
			w += ", " & DM_RZPT.D1230
			w += ", " & DM_RZPT.D1240
			w += ",'" & SQL_STR(DM_RZPT.D1250) & "'"
			w += ",'" & SQL_STR(DM_RZPT.D1260) & "'"
			w += ",'" & SQL_STR(DM_RZPT.D1270) & "'"
			w += ",'" & SQL_STR(DM_RZPT.D1280) & "'"

			w += ")"

			w_DM_RZPT_INS = w

		Catch ex As Exception

			Call ERROR_MESSAGE("", "", (ex.Message))

		End Try

		DM_RZPT_INS = w_DM_RZPT_INS

	End Function
	''' <summary>
	''' Returns the UPDATE text for the row keyed by D0010 and D0020, or "" if building it throws,
	''' with no error report. TENPO, D0190, D0220–D0235, D1080–D1130, D1220–D1226 and D1270 are not
	''' updated.
	''' </summary>
	Public Function DM_RZPT_UPD() As String

		Dim w_DM_RZPT_INS As String = ""
		Dim w As String

		Try
			w = ""
			w += "UPDATE DM_RZPT SET"
			w += " D0030 = '" & SQL_STR(DM_RZPT.D0030) & "'"
			w += ",D0031 = '" & SQL_STR(DM_RZPT.D0031) & "'"
			w += ",D0040 = '" & SQL_STR(DM_RZPT.D0040) & "'"
			w += ",D0050 = '" & SQL_STR(DM_RZPT.D0050) & "'"
			w += ",D0060 = '" & SQL_STR(DM_RZPT.D0060) & "'"
			w += ",D0065 =  " & DM_RZPT.D0065
			w += ",D0070 = '" & SQL_STR(DM_RZPT.D0070) & "'"
			w += ",D0080 =  " & DM_RZPT.D0080
			w += ",D0090 =  " & DM_RZPT.D0090
			w += ",D0100 =  " & DM_RZPT.D0100
			w += ",D0110 =  " & DM_RZPT.D0110
			w += ",D0120 =  " & DM_RZPT.D0120
			w += ",D0121 =  " & DM_RZPT.D0121
			w += ",D0122 =  " & DM_RZPT.D0122
			w += ",D0130 =  " & DM_RZPT.D0130
			w += ",D0140 =  " & DM_RZPT.D0140
			w += ",D0150 =  " & DM_RZPT.D0150
			w += ",D0160 =  " & DM_RZPT.D0160
			w += ",D0170 =  " & DM_RZPT.D0170
			w += ",D0180 =  " & DM_RZPT.D0180
			w += ",D0185 =  " & DM_RZPT.D0185

			w += ",D0200 = '" & SQL_STR(DM_RZPT.D0200) & "'"
			w += ",D0205 =  " & DM_RZPT.D0205
			w += ",D0210 = '" & SQL_STR(DM_RZPT.D0210) & "'"
			w += ",D0240 =  " & DM_RZPT.D0240

			w += ",D1010 =  " & DM_RZPT.D1010
			w += ",D1020 =  " & DM_RZPT.D1020
			w += ",D1030 =  " & DM_RZPT.D1030
			w += ",D1040 = '" & SQL_STR(DM_RZPT.D1040) & "'"
			w += ",D1050 = '" & SQL_STR(DM_RZPT.D1050) & "'"
			w += ",D1060 = '" & SQL_STR(DM_RZPT.D1060) & "'"
			w += ",D1070 = '" & SQL_STR(DM_RZPT.D1070) & "'"

			' From here the D12xx values are written quoted, whereas DM_RZPT_INS writes
			' D1210–D1240 unquoted.
			w += ",D1210 = '" & SQL_STR(DM_RZPT.D1210) & "'"
			w += ",D1212 = '" & SQL_STR(DM_RZPT.D1212) & "'"
			w += ",D1214 = '" & SQL_STR(DM_RZPT.D1214) & "'"
			w += ",D1216 = '" & SQL_STR(DM_RZPT.D1216) & "'"
			w += ",D1230 = '" & SQL_STR(DM_RZPT.D1230) & "'"
			w += ",D1240 = '" & SQL_STR(DM_RZPT.D1240) & "'"
			w += ",D1250 = '" & SQL_STR(DM_RZPT.D1250) & "'"
			w += ",D1260 = '" & SQL_STR(DM_RZPT.D1260) & "'"
			' D1280 is overwritten only when D1090 is 0; otherwise its stored value is kept.
			If DM_RZPT.D1090 = 0 Then
				w += ",D1280 = '" & SQL_STR(DM_RZPT.D1280) & "'"
			End If

			w += " WHERE D0010 =  " & DM_RZPT.D0010
			w += "   AND D0020 = '" & SQL_STR(DM_RZPT.D0020) & "'"

			w_DM_RZPT_INS = w

		Catch ex As Exception

		End Try

		DM_RZPT_UPD = w_DM_RZPT_INS

	End Function
	''' <summary>
	''' Runs the update at once rather than returning SQL. The result is True as soon as Execute
	''' returns without an exception, even if no row matched.
	''' </summary>
	Public Function DM_RZPT_UPD_RIYU() As Boolean

		Dim wRC As Boolean = False
		Dim w As String

		Try

			w = ""
			w = "UPDATE DM_RZPT SET"
			w += " D1120 = '" & SQL_STR(DM_RZPT.D1120) & "'"      'コメント
			w += ",D1130 = '" & SQL_STR(DM_RZPT.D1130) & "'"      '更新日

			w += " WHERE D0010 =  " & DM_RZPT.D0010
			w += "   AND D0020 = '" & SQL_STR(DM_RZPT.D0020) & "'"

			MSTDB.Execute(w)
			wRC = True

		Catch ex As Exception

		End Try

		DM_RZPT_UPD_RIYU = wRC

	End Function
	''' <summary>
	''' Returns a query joining D_UMEI to D_UTRI on D0010, D0020 and D0030, grouped so that each
	''' D_UTRI.D0040 gives one row whose D0150 total is nonzero. The prescription is matched through
	''' D_UMEI.D1000 (against D0020) and D1020 (against D0010), so any returned row means nonzero
	''' amounts exist.
	''' </summary>
	Public Function GET_NYUKIN_TBL_EXIST_SQL(ByVal iSyohouData As DM_RZPT_REC) As String
		Dim w As String = ""

		w += "SELECT D_UMEI.D1000, D_UMEI.D1020, D_UTRI.D0040, SUM(D_UMEI.D0150) As G0150"
		w += "  From D_UMEI INNER Join D_UTRI"
		w += " On (D_UMEI.D0030 = D_UTRI.D0030) And (D_UMEI.D0020 = D_UTRI.D0020) And (D_UMEI.D0010 = D_UTRI.D0010)"
		w += " Group By D_UMEI.D1000, D_UMEI.D1020, D_UTRI.D0040"
		' These conditions filter only on grouping columns, so placing them in HAVING keeps the
		' same rows they would keep in a WHERE clause.
		w += " HAVING SUM(D_UMEI.D0150) <> 0"
		w += "    AND D_UMEI.D1000 = '" & SQL_STR(iSyohouData.D0020) & "' "
		w += "    AND D_UMEI.D1020 =  " & iSyohouData.D0010

		GET_NYUKIN_TBL_EXIST_SQL = w		'入金データが存在するか
	End Function

	''' <summary>
	''' Converts an 8-digit YYYYMMDD string to era form. iGNameFlg selects the name style (0 full, 1
	''' short form, otherwise letter) and iType selects the layout. If MAKE_WAREKI has not run, or
	''' the input is shorter than 8 characters, the call reports an error and returns "".
	''' </summary>
	Public Function EDIT_WAREKI(ByVal iSeireki As String, ByVal iGNameFlg As Integer, Optional ByVal iType As Integer = 0) As String
		Dim w As String = ""
		Dim wName As String = ""
		Dim wYY As Integer
		Dim wYY2 As Integer
		Dim wYY3 As String
		Dim i As Integer = 0
		Dim wCNMSPC As String = ""

		Try
			For i = 1 To WAREKI_LIST_CNT
				' Stops at the first era that starts after the date. Index 0 is never tested, so
				' any date before 19120730, including dates before 18680908, falls into 明治.
				If WAREKI_LIST(i).YYYYMMDD > iSeireki Then
					Exit For
				End If
			Next
			' Steps back to the era that contains the date. For "20190430", index 4 ("20190501")
			' is the first later era, so i becomes 3 (平成). For "20200115" the loop runs to
			' completion, i ends at 5 and drops to 4 (令和).
			i = i - 1

			wName = GET_GENGOU_NAME(i, iGNameFlg)
			' Uses the year before the era's start year, so the start year counts as year 1: 2019
			' - (1989 - 1) = 31, giving 平成31.
			wYY2 = Integer.Parse(WAREKI_LIST(i).YYYYMMDD.Substring(0, 4)) - 1
			wYY = Integer.Parse(iSeireki.Substring(0, 4))
			' Pads to at least two digits ("02"); a date before 1868 under 明治 produces a negative
			' year such as "-67".
			wYY3 = String.Format("{0:D2}", wYY - wYY2)

			Select Case iType
				Case 0
					w = "" &
						wName & wYY3 & "年" &
						iSeireki.Substring(4, 2) & "月" & iSeireki.Substring(6, 2) & "日"
				Case 1
					' The padding after the line break depends on the name style: four spaces for
					' full names, two for short forms, one for letters.
					If iGNameFlg = 0 Then
						wCNMSPC = "    "
					ElseIf iGNameFlg = 1 Then
						wCNMSPC = "  "
					Else
						wCNMSPC = " "
					End If
					w = "" &
						wName & wYY3 & "年" & vbCrLf & wCNMSPC & iSeireki.Substring(4, 2) & "月" & iSeireki.Substring(6, 2) & "日"
				Case 2
					If iGNameFlg = 0 Then
						wCNMSPC = "    "
					ElseIf iGNameFlg = 1 Then
						wCNMSPC = "  "
					Else
						wCNMSPC = " "
					End If
					' Drops the era and year when the date falls in the same calendar year as the
					' first four characters of SYS_EDATE.
					If SYS_EDATE.Substring(0, 4) = iSeireki.Substring(0, 4) Then
						w = "" &
							 wCNMSPC & iSeireki.Substring(4, 2) & "月" & iSeireki.Substring(6, 2) & "日"
					Else
						w = "" &
						wName & wYY3 & "年" & vbCrLf & wCNMSPC & iSeireki.Substring(4, 2) & "月" & iSeireki.Substring(6, 2) & "日"
					End If
				Case 3
					' Slash layout, e.g. "R02/01/15" for "20200115" with letters.
					w = "" &
						wName & wYY3 & "/" & iSeireki.Substring(4, 2) & "/" & iSeireki.Substring(6, 2)
				Case Else
					w = "" &
						wName & wYY3 & "年" &
						iSeireki.Substring(4, 2) & "月" & iSeireki.Substring(6, 2) & "日"
			End Select

		Catch ex As Exception
			Call ERROR_MESSAGE("", "EDIT_WAREKI", (ex.Message))
		End Try

		EDIT_WAREKI = w		'西暦を和暦に変換する関数
	End Function
	''' <summary>
	''' Runs the same era lookup as EDIT_WAREKI but returns only the two-digit era year, e.g. "31"
	''' for "20190430". It returns "" on error.
	''' </summary>
	Public Function SEL_NENGO(ByVal iSeireki As String, ByVal iGNameFlg As Integer) As String
		Dim w_SEL_NENGO As String = ""
		Dim wName As String = ""
		Dim wYY As Integer
		Dim wYY2 As Integer
		Dim wYY3 As String
		Dim i As Integer = 0

		Try
			For i = 1 To WAREKI_LIST_CNT
				If WAREKI_LIST(i).YYYYMMDD > iSeireki Then
					Exit For
				End If
			Next
			i = i - 1

			wName = GET_GENGOU_NAME(i, iGNameFlg)
			wYY2 = Integer.Parse(WAREKI_LIST(i).YYYYMMDD.Substring(0, 4)) - 1
			wYY = Integer.Parse(iSeireki.Substring(0, 4))
			wYY3 = String.Format("{0:D2}", wYY - wYY2)

			w_SEL_NENGO = wYY3
		Catch ex As Exception
			Call ERROR_MESSAGE("", "SEL_NENGO", (ex.Message))
		End Try

		SEL_NENGO = w_SEL_NENGO	           '西暦から和暦の年を求める関数
	End Function
	''' <summary>
	''' Picks the name style by flag: 0 gives the full name, 1 the short form, and any other value
	''' the letter. An index outside WAREKI_LIST reports an error and returns "".
	''' </summary>
	Public Function GET_GENGOU_NAME(ByVal iSysIndex As Integer, ByVal iGNameFlg As Integer) As String
		Dim w_GET_GENGOU_NAME As String = ""
		Try
			If iGNameFlg = 0 Then
				w_GET_GENGOU_NAME = WAREKI_LIST(iSysIndex).W_NAME
			ElseIf iGNameFlg = 1 Then
				w_GET_GENGOU_NAME = WAREKI_LIST(iSysIndex).W_RYAKU
			Else
				w_GET_GENGOU_NAME = WAREKI_LIST(iSysIndex).W_KIGO
			End If
		Catch ex As Exception
			Call ERROR_MESSAGE("", "GET_GENGOU_NAME", (ex.Message))
		End Try
		GET_GENGOU_NAME = w_GET_GENGOU_NAME
	End Function
	''' <summary>
	''' Returns fixed-width labels padded with full-width and half-width spaces for codes "0"–"7"
	''' and "A"; any other code, including "", gets the dash placeholder.
	''' </summary>
	Public Function EDIT_HIYOU_KUBUN(ByVal iKubun As String) As String

		Dim w As String = ""
		Try
			If iKubun = "0" Then
				w = "　      　"
			ElseIf iKubun = "1" Then
				w = "　 社保 　"
			ElseIf iKubun = "2" Then
				w = " 　国保 　"
			ElseIf iKubun = "3" Then
				w = "　 労災 　"
			ElseIf iKubun = "4" Then
				w = "　 自賠 　"
			ElseIf iKubun = "5" Then
				w = "　 公害 　"
			ElseIf iKubun = "6" Then
				w = "　 自費 　"
			ElseIf iKubun = "7" Then
				w = "　 介護 　"
			ElseIf iKubun = "A" Then
				w = "後期高齢者"
			Else
				w = "　　－　　"
			End If
		Catch ex As Exception
			Call ERROR_MESSAGE("", "EDIT_HIYOU_KUBUN", (ex.Message))
		End Try

		EDIT_HIYOU_KUBUN = w
	End Function

	''' <summary>
	''' Short labels for the same codes; "0" and any unknown code share the same label.
	''' </summary>
	Public Function DSP_HIYOU_KUBUN(ByVal iKubun As String) As String
		Dim w As String = ""
		Try
			If iKubun = "0" Then
				w = "その他"
			ElseIf iKubun = "1" Then
				w = "社保"
			ElseIf iKubun = "2" Then
				w = "国保"
			ElseIf iKubun = "3" Then
				w = "労災"
			ElseIf iKubun = "4" Then
				w = "自賠"
			ElseIf iKubun = "5" Then
				w = "公害"
			ElseIf iKubun = "6" Then
				w = "自費"
			ElseIf iKubun = "7" Then
				w = "介護"
			ElseIf iKubun = "A" Then
				w = "後高"
			Else
				w = "その他"
			End If
		Catch ex As Exception
			Call ERROR_MESSAGE("", "DSP_HIYOU_KUBUN", (ex.Message))
		End Try

		DSP_HIYOU_KUBUN = w
	End Function
	''' <summary>
	''' Divides by 10 and converts the digits to full-width, e.g. "30" gives "３割" and "15" gives
	''' "１．５割". Non-numeric or empty input reports an error and returns just "割".
	''' </summary>
	Public Function EDIT_HUTAN_WARIAI(ByVal iWariai As String) As String
		Dim w As String = "割"
		Try
			w = StrConv((CDec(iWariai) / 10).ToString, VbStrConv.Wide) & "割"
		Catch ex As Exception
			Call ERROR_MESSAGE("", "EDIT_HUTAN_WARIAI", (ex.Message))
		End Try
		EDIT_HUTAN_WARIAI = w
	End Function
	Public Function DSP_HUTAN_WARIAI(ByVal iWariai As String) As String
		Dim w As String = ""
		Dim dw As Decimal
		Try
			' Empty and "0" both give "" and no ratio is shown; otherwise "30" becomes "(３割)" with
			' half-width brackets.
			If iWariai = "" Or iWariai = "0" Then
				w = ""
			Else
				dw = CDec(iWariai) / 10
				w = "(" & StrConv(dw.ToString, VbStrConv.Wide) & "割)"
			End If
		Catch ex As Exception
			Call ERROR_MESSAGE("", "DSP_HUTAN_WARIAI", (ex.Message))
		End Try
		DSP_HUTAN_WARIAI = w
	End Function
	Public Function EDIT_HUTAN_WARIAI_HAN(ByVal iWariai As String) As String
		Dim w As String = "割"
		Try
			' Half-width with one decimal place, e.g. "30" gives "3.0割".
			w = Format((CDec(iWariai) / 10), "#0.0") & "割"
		Catch ex As Exception
			Call ERROR_MESSAGE("", "EDIT_HUTAN_WARIAI", (ex.Message))
		End Try
		EDIT_HUTAN_WARIAI_HAN = w
	End Function
	''' <summary>
	''' Re-expresses an era date in the name style chosen by iGNameFlg. The input must start with a
	''' two-character era name, year, month and day at fixed positions, as in "平成31/04/30". The
	''' characters at positions 4 and 7 are skipped, so 年/月 separators also work. Input shorter than
	''' 10 characters reports an error and returns "".
	''' </summary>
	Public Function EDIT_WAREKI2(ByVal iWareki As String, ByVal iGNameFlg As Integer) As String
		Dim w As String = ""
		Dim wGengou_Name As String = ""
		Dim s_GengouName As String = ""
		Dim s_Year As String = ""
		Dim s_Month As String = ""
		Dim s_Day As String = ""
		Dim i As Integer
		Try
			s_GengouName = iWareki.Substring(0, 2)
			s_Year = iWareki.Substring(2, 2)
			s_Month = iWareki.Substring(5, 2)
			s_Day = iWareki.Substring(8, 2)
			' Only indices 0 to WAREKI_LIST_CNT - 1 are checked. When none of them matches, i is
			' left at WAREKI_LIST_CNT, so the last era and any unrecognised name both resolve to
			' the last entry.
			For i = 0 To WAREKI_LIST_CNT - 1
				If s_GengouName = WAREKI_LIST(i).W_NAME Or _
				   s_GengouName = WAREKI_LIST(i).W_RYAKU Or _
				   s_GengouName = WAREKI_LIST(i).W_KIGO Then
					Exit For
				End If
			Next
			wGengou_Name = GET_GENGOU_NAME(i, iGNameFlg)
			w = "" & wGengou_Name & s_Year & "/" & s_Month & "/" & s_Day
		Catch ex As Exception
			Call ERROR_MESSAGE("", "EDIT_WAREKI2", (ex.Message))
		End Try
		EDIT_WAREKI2 = w	'和暦の元号表記を変換する関数
	End Function

End Module
