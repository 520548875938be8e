' Holds shared module-level state for several aggregate reports and for printing: record
' structures, ADO recordsets, fixed and dynamic arrays, and counters that other code fills and
' reads. It also holds one routine that rebuilds the D_UMX2 rows whose D0030 is 88888 for a given
' day. That routine first deletes D_UMX2 rows that have no matching D_UMEI row and clears the
' day's 88888 rows. It then resets D1160 on the day's D_UMEI rows and loads the qualifying rows,
' with per-key sums, into W_UMEI_TB before calling D_UMEX_YOUKIDAI_SAKUSEI. Finally it walks
' W_UME2_TB, derives quantity and amount fields into the shared D_UMEX record, and writes each
' non-zero row through D_UMX2_INS.
Option Strict Off
Option Explicit On
Module mod43実績集計表

    ''' <summary>
    ''' Because this is a Structure, assigning D_SIRF into a D_SIRF_TB slot copies every field, and
    ''' its String fields hold Nothing rather than an empty string until they are set.
    ''' </summary>
    Structure D_SIRF_REC
		Dim D0005 As Integer
		Dim D0010 As String
		Dim D0020 As Integer
		Dim D0030 As String
		Dim D0040 As String
		Dim D0050 As String
		Dim D0060 As String
		Dim D0070 As String
		Dim D0080 As Integer
		Dim D0090 As String
		Dim D0100 As String
		Dim D0110 As Integer
		Dim D0120 As String
		Dim D0130 As Integer
		Dim D0140 As Integer
		Dim D0150 As Integer
		Dim D0160 As Integer
		Dim D0170 As String
		Dim D0180 As String
		Dim D0190 As String
		Dim D0200 As String
		Dim D0210 As Integer
	End Structure
	'****************************************************************************************************
	'*  処理名 : D_SIRF_TB を読んで D_SIRE_SUM を作成する関数で使うもの
	'****************************************************************************************************
	Public KOMOKU_CNT As Integer 
	''' <summary>
	''' Each array is declared with upper bound 100, so it holds indexes 0 to 100, which is 101
	''' elements.
	''' </summary>
	Public PRINT(100) As Integer 
	Public PRINT2(100) As Integer 
	Public PRINT3(100) As Integer 
	Public KOMOKU(100) As String 
	''' <summary>
	''' Arrays declared without bounds stay Nothing until some code ReDims them, and indexing one
	''' before that raises an exception.
	''' </summary>
	Public SYUKEI(,) As Long 
	Public RS_D_SIRF As ADODB.Recordset 
	Public D_SIRF As D_SIRF_REC 
	''' <summary>
	''' The table is fixed at indexes 0 to 1000, so at most 1001 records fit without a ReDim.
	''' </summary>
	Public D_SIRF_TB(1000) As D_SIRF_REC 
	Public D_SIRF_CNT As Integer 
	Public D_SIRE_SUM(,) As Integer
	'****************************************************************************************************
	'*  処理名 : 商品集計表で使うもの
	'****************************************************************************************************
	Public Structure HOUSYU_SYUKEI_REC
		Dim M0010 As Integer
		Dim M0020 As String
		Dim M0030 As String
		Dim M0035 As String
		Dim M0040 As Double
		Dim M0050 As Integer
		Dim M0060 As Integer
		Dim M0070 As Integer
		Dim M0080 As Integer
		Dim M0090 As Integer
		Dim M0100 As Integer
		Dim M0110 As Integer
		Dim M0120 As Integer
		Dim M0130 As Integer
		Dim M0140 As Integer
		Dim M0150 As Integer
	End Structure

    Public RS_HOUSYU_SYUKEI As ADODB.Recordset 
	Public HOUSYU_SYUKEI() As HOUSYU_SYUKEI_REC 
	''' <summary>
	''' A Short counter tops out at 32767.
	''' </summary>
	Public HOUSYU_SYUKEI_CNT As Short 
	Public HOUSYU_TENKEI As HOUSYU_SYUKEI_REC 
	Public HOUSYU_ALLKEI As HOUSYU_SYUKEI_REC 
	'****************************************************************************************************
	'*  処理名 : 保険分類別売上集計表
	'****************************************************************************************************
	Public Structure HOKEN_SYUKEI_REC
		Dim M0010 As Integer
		Dim M0015 As String
		Dim M0020 As String
		Dim M0030 As String
		Dim M0040 As String
		Dim M0045 As String
		Dim M0050 As Integer
		Dim M0060 As Integer
		Dim M0070 As Integer
		Dim M0080 As Integer
		Dim M0090 As Integer
		Dim M0100 As Integer
		Dim M0110 As Integer
		Dim M0120 As Integer
		Dim M0130 As Integer
		Dim M0140 As Integer
		Dim M0150 As Integer
	End Structure

    Public RS_HOKEN_SYUKEI As ADODB.Recordset 
	''' <summary>
	''' This two-dimensional table of structures has no storage until it is ReDimmed with both
	''' bounds.
	''' </summary>
	Public HOKEN_SYUKEI_TB(,) As HOKEN_SYUKEI_REC
	Public HOKEN_SYUKEI As HOKEN_SYUKEI_REC
	'****************************************************************************************************
	'*  処理名 : 月別売上集計表
	'****************************************************************************************************
	Public RS_GEPPOU As ADODB.Recordset 
	Public GEPPOU(,) As Long
	Public GEPTGR() As Long 
	Public GEPKEI() As Long 
	'****************************************************************************************************
	'*  処理名 : 月日時間帯別表
	'****************************************************************************************************
	Public RS_GETSUJI_JISSEKI As ADODB.Recordset 
	Public GETSUJI_JISSEKI(,) As Long 
	Public GETSUJI_GRPKEI() As Long
	Public GETSUJI_ALLKEI() As Long 
	'****************************************************************************************************
	'*  処理名 : 時間帯集計
	'****************************************************************************************************
	Public RS_JIKANTAI_SYUKEI As ADODB.Recordset 
	''' <summary>
	''' The array is fixed at 32 by 15 cells, indexes 0–31 and 0–14.
	''' </summary>
	Public JIKANTAI_SYUKEI(31, 14) As Integer
	'****************************************************************************************************
	'*  処理名 : 性年齢集計表
	'****************************************************************************************************
	Public RS_SEI_NENREI_SYUKEI As ADODB.Recordset 
	''' <summary>
	''' The array is fixed at 3 by 9 cells, indexes 0–2 and 0–8.
	''' </summary>
	Public SEI_NENREI_SYUKEI(2, 8) As Integer
	Public SEI_NENREI_SYUKEI_CNT As Integer 
	'****************************************************************************************************
	'*  処理名 : 印刷項目構造体とリスト
	'****************************************************************************************************
	Public Structure PRT_GYOSU_REC
		Dim RCODE As String
		Dim RNAME As String
	End Structure

	Public Structure PRT_RETSU_REC
		Dim RCODE As String
		Dim RNAME As String
		Dim RHABA As Integer
		Dim RALGN As String
		Dim RTEST As String
	End Structure

	Public PRT_RETSU_TITLE As String 
	Public PRT_GYOU_TITLE As String 
	Public PRT_GYOU_TITLE_HABA As Integer 
	Public PRT_RETSU_CNT As Integer 
	''' <summary>
	''' The array holds indexes 0 to 50, which is 51 column entries.
	''' </summary>
	Public PRT_RETSU(50) As PRT_RETSU_REC
	Public PRT_GYOU_FONT As System.Drawing.Font 
	'****************************************************************************************************
	'*  処理名 : 印刷データの個数と内容
	'****************************************************************************************************
	Public PRT_PRTDATA_CNT As Integer 
	Public PRT_PRTDATA_WIDTH As Integer 
	Public PRT_PRTDATA_START As Integer 
	''' <summary>
	''' This counter starts at 35, while the other print counters start at zero.
	''' </summary>
	Public PRT_PRTDATA_GYOSU As Integer = 35
	Public PRT_PRTLINE(2000) As String 
	''' <summary>
	''' The grid holds 2001 rows by 51 columns of strings, and every cell is Nothing until assigned.
	''' </summary>
	Public PRT_PRTDATA(2000, 50) As String
	Public Structure PRT_URISHI_REC
		Dim BGRP As Integer
		Dim BUMN As Integer
		Dim BNAM As String
		Dim URI1 As Integer
		Dim URI2 As Integer
		Dim URI3 As Integer
		Dim RIT1 As Double
		Dim RIT2 As Double
		Dim SHI1 As Integer
		Dim SHI2 As Integer
		Dim SHI3 As Integer
		Dim RIT3 As Double
		Dim RIT4 As Double
		Dim ZAI1 As Integer
		Dim ZAI2 As Integer
		Dim RIT5 As Double
		Dim GEN1 As Integer
		Dim ARA1 As Integer
		Dim ARA2 As Integer
		Dim RIT6 As Double
	End Structure

	Public PRT_URISHI() As PRT_URISHI_REC 
	Public PRT_URISHI_CNT As Integer 
	Public PRT_URISHI_KEI As PRT_URISHI_REC 
	Public PRT_URISHI_ZEN As PRT_URISHI_REC 
	Public PRT_GYO_CNT As Integer 
	Public PRT_GYO(50) As PRT_GYOSU_REC
	'****************************************************************************************************
	'*  処理名 : D_HOUSYU_SYUKEI クラスモジュール
	'****************************************************************************************************
	Public Structure HOKOKU_SYUKEI_REC
		Dim D0005 As Integer
		Dim D0040 As Integer
		Dim D0050 As Integer
		Dim D0070 As String
		Dim D0080 As String
		Dim D0090 As Integer
		Dim D0100 As String
		Dim D0110 As Integer
		Dim D0120 As String
		Dim D0130 As Integer
		Dim D0140 As String
	End Structure
	'****************************************************************************************************
	'*  処理名 : D_HOUSYU_SYUKEI を読んで D_HOUSYU_SYUKEI を作成する関数で使うもの
	'****************************************************************************************************
	Public RS_HOKOKU_SYUKEI As ADODB.Recordset 
	Public HOKOKU_SYUKEI() As HOKOKU_SYUKEI_REC 
	Public HOKOKU_SYUKEI_CNT As Short
	'****************************************************************************************************
	'*  処理名 : OTC在庫表用に使う
	'****************************************************************************************************
	Public Structure OTC_ZAIKO_REC
		Dim D0010 As String
		Dim D0020 As String
		Dim D0025 As String
		Dim D0026 As String
		Dim D0027 As String
		Dim D0030 As String
		Dim D0040 As Integer
		Dim D0050 As Integer
		Dim D0060 As Integer
		Dim D0070 As Integer
		Dim D0080 As Integer
		Dim D0090 As Integer
	End Structure

    Public RS_OTC_ZAIKO As ADODB.Recordset 
	Public OTC_ZAIKO_TB() As OTC_ZAIKO_REC 
	Public OTC_ZAIKO_CNT As Short 
	''' <summary>
	''' The function returns True only after every step has run. On any exception it reports through
	''' ERROR_MESSAGE and returns False, the Boolean default, without undoing deletes or updates
	''' already executed. iSDay is passed ByRef but is never assigned here.
	''' </summary>
	Public Function D_UMEX_88888_SAKUSEI(ByRef iSDay As String) As Boolean
		Dim strSQL As String
		Dim sSQL As String
		Dim rsUMX2 As ADODB.Recordset
		Try
			'**********************************************************************
			'*  D_UMX2 の削除
			'**********************************************************************
			sSQL = ""
			' The left join combined with D0050 Is Null keeps only D_UMX2 rows whose four-column
			' key has no D_UMEI row. The loop below deletes each such row.
			sSQL = sSQL & "SELECT D_UMX2.D0010, D_UMX2.D0020, D_UMX2.D0030, D_UMX2.D0040"
			sSQL = sSQL & "  FROM D_UMX2 LEFT Join D_UMEI On (D_UMX2.D0040 = D_UMEI.D0040) And (D_UMX2.D0030 = D_UMEI.D0030) And (D_UMX2.D0020 = D_UMEI.D0020) And (D_UMX2.D0010 = D_UMEI.D0010)"
			sSQL = sSQL & " WHERE D_UMEI.D0050 Is Null"
			
			rsUMX2 = MSTDB.Execute(sSQL)
			
			Do Until rsUMX2.EOF
				' W_UMEI is reused as scratch for the key. A null key column becomes "" or 0, so
				' the DELETE matches that substitute value rather than NULL.
				If IsDBNull(rsUMX2.Fields("D0010").Value) Then
					W_UMEI.D0010 = ""
				Else
					W_UMEI.D0010 = CStr(rsUMX2.Fields("D0010").Value)
				End If
				If IsDBNull(rsUMX2.Fields("D0020").Value) Then
					W_UMEI.D0020 = 0
				Else
					W_UMEI.D0020 = CInt(rsUMX2.Fields("D0020").Value)
				End If
				If IsDBNull(rsUMX2.Fields("D0030").Value) Then
					W_UMEI.D0030 = 0
				Else
					W_UMEI.D0030 = CInt(rsUMX2.Fields("D0030").Value)
				End If
				If IsDBNull(rsUMX2.Fields("D0040").Value) Then
					W_UMEI.D0040 = 0
				Else
					W_UMEI.D0040 = CInt(rsUMX2.Fields("D0040").Value)
				End If
				
				strSQL = ""
				strSQL = strSQL & "DELETE FROM D_UMX2"
				' Replace doubles any apostrophe so the value stays inside the quoted literal;
				' every string value spliced into SQL in this routine gets the same treatment.
				strSQL = strSQL & " WHERE D0010 = '" & Replace(W_UMEI.D0010, "'", "''") & "'"
				strSQL = strSQL & "   AND D0020 =  " & CStr(W_UMEI.D0020)
				strSQL = strSQL & "   AND D0030 =  " & CStr(W_UMEI.D0030)
				strSQL = strSQL & "   AND D0040 =  " & CStr(W_UMEI.D0040)
				
				Call TraceOut("***** " & strSQL, 0)
				MSTDB.Execute(strSQL)
				
				rsUMX2.MoveNext()
			Loop 
			rsUMX2.Close()
			rsUMX2 = Nothing
			' All of the day's 88888 rows are removed, so the loop at the end rebuilds them from
			' scratch.
			strSQL = ""
			strSQL = strSQL & "DELETE FROM D_UMX2"
			strSQL = strSQL & " WHERE D0010 = '" & Replace(iSDay, "'", "''") & "'"
			strSQL = strSQL & "   AND D0030 =  88888"
			MSTDB.Execute(strSQL)
			'----------------------------------------------------------------------
			'   UPDATE D_UMEI
			'       D1160 を移送区分へもどす
			'----------------------------------------------------------------------
			strSQL = ""
			' Rows already marked '1' are left alone. The rest go back to '0', which the following
			' SELECT requires, so they are picked up again.
			strSQL = strSQL & "UPDATE D_UMEI"
			strSQL = strSQL & "   SET D1160 =  '0'"
			strSQL = strSQL & " WHERE D0010 =  '" & Replace(iSDay, "'", "''") & "'"
			strSQL = strSQL & "   AND D0030 =   88888"
			strSQL = strSQL & "   AND D1090 =  '0'"
			strSQL = strSQL & "   AND D1160 <> '1'"
			MSTDB.Execute(strSQL)
			'**********************************************************************
			'*  まず D_UMEI を抽出する
			'**********************************************************************
			strSQL = ""
			strSQL = strSQL & "SELECT D_UMEI.*"
			' The inner join drops D_UMEI rows whose D1020 has no DM_KNJA row, and DM_KNJA.D0120 =
			' 0 narrows the set further.
			strSQL = strSQL & "  FROM D_UMEI INNER JOIN DM_KNJA ON D_UMEI.D1020 = DM_KNJA.D0010"
			strSQL = strSQL & " WHERE D_UMEI.D0010 = '" & Replace(iSDay, "'", "''") & "'"
			strSQL = strSQL & "   AND D_UMEI.D0030 =  88888"
			strSQL = strSQL & "   AND D_UMEI.D1090 = '0'"
			strSQL = strSQL & "   AND D_UMEI.D1160 = '0'"
			strSQL = strSQL & "   AND DM_KNJA.D0120 = 0"
			
			RS_D_UMEI = MSTDB.Execute(strSQL)
			' n is both the count of loaded rows and the next free index.
			Dim n As Integer = 0
			Dim rsTMEI As ADODB.Recordset
			With RS_D_UMEI
				Do Until .EOF
					' Each row grows the array by one element, copying it each time. On the first
					' row, any larger table left from a previous call shrinks to one element. If
					' no rows come back, the old contents stay and only W_UMEI_COUNT = 0 marks the
					' table empty.
					ReDim Preserve W_UMEI_TB(n)
					
					If IsDBNull(.Fields("D0040").Value) Then
						W_UMEI_TB(n).D0040 = 0
					Else
						W_UMEI_TB(n).D0040 = CInt(.Fields("D0040").Value)
					End If
					If IsDBNull(.Fields("D0050").Value) Then
						W_UMEI_TB(n).D0050 = 0
					Else
						W_UMEI_TB(n).D0050 = CInt(.Fields("D0050").Value)
					End If
					If IsDBNull(.Fields("D0080").Value) Then
						W_UMEI_TB(n).D0080 = 0
					Else
						W_UMEI_TB(n).D0080 = CInt(.Fields("D0080").Value)
					End If
					If IsDBNull(.Fields("D1000").Value) Then
						W_UMEI_TB(n).D1000 = ""
					Else
						W_UMEI_TB(n).D1000 = CStr(.Fields("D1000").Value)
					End If
					If IsDBNull(.Fields("D1010").Value) Then
						W_UMEI_TB(n).D1010 = 0
					Else
						W_UMEI_TB(n).D1010 = CInt(.Fields("D1010").Value)
					End If
					If IsDBNull(.Fields("D1020").Value) Then
						W_UMEI_TB(n).D1020 = 0
					Else
						W_UMEI_TB(n).D1020 = CInt(.Fields("D1020").Value)
					End If
					If IsDBNull(.Fields("D1150").Value) Then
						W_UMEI_TB(n).D1150 = ""
					Else
						W_UMEI_TB(n).D1150 = CStr(.Fields("D1150").Value)
					End If
					If IsDBNull(.Fields("D1200").Value) Then
						W_UMEI_TB(n).D1200 = ""
					Else
						W_UMEI_TB(n).D1200 = CStr(.Fields("D1200").Value)
					End If
					If IsDBNull(.Fields("D1210").Value) Then
						' A null D1210 becomes "0", so the reset further down only applies when
						' the column held an empty string.
						W_UMEI_TB(n).D1210 = "0"
					Else
						W_UMEI_TB(n).D1210 = CStr(.Fields("D1210").Value)
					End If
					If IsDBNull(.Fields("D1220").Value) Then
						W_UMEI_TB(n).D1220 = CInt("0")
					Else
						' The value passes through CStr and then CInt, so non-numeric text raises
						' an exception and ends the whole run in the Catch.
						W_UMEI_TB(n).D1220 = CInt(CStr(.Fields("D1220").Value))
					End If
					'**********************************************************************
					'*  D_UMEI の合計を得る
					'**********************************************************************
					strSQL = ""
					' The totals cover every D_UMEI row of the day with D0020 = 1 and the same
					' D1000 and D1020, without the D1090 or D1160 filters. Rows that share that
					' key therefore each receive identical sums.
					strSQL = strSQL & "SELECT"
					strSQL = strSQL & "  SUM(D0250) AS T0250"
					strSQL = strSQL & ", SUM(D0260) AS T0260"
					strSQL = strSQL & ", SUM(D0270) AS T0270"
					strSQL = strSQL & ", SUM(D1170) AS T1170"
					strSQL = strSQL & ", SUM(D1180) AS T1180"
					strSQL = strSQL & ", SUM(D1190) AS T1190"
					strSQL = strSQL & "  FROM D_UMEI"
					strSQL = strSQL & " WHERE D0010 = '" & Replace(iSDay, "'", "''") & "'"
					strSQL = strSQL & "   AND D0020 =  1"
					strSQL = strSQL & "   AND D0030 =  88888"
					strSQL = strSQL & "   AND D1000 = '" & Replace(W_UMEI_TB(n).D1000, "'", "''") & "'"
					strSQL = strSQL & "   AND D1020 =  " & CStr(W_UMEI_TB(n).D1020)
					
					rsTMEI = MSTDB.Execute(strSQL)
					' The totals are zeroed first, so an empty result or a null SUM (no matching
					' rows) leaves 0. A sum beyond the Integer range makes CInt raise.
					W_UMEI_TB(n).D0250 = 0
					W_UMEI_TB(n).D0260 = 0
					W_UMEI_TB(n).D0270 = 0
					W_UMEI_TB(n).D1170 = 0
					W_UMEI_TB(n).D1180 = 0
					W_UMEI_TB(n).D1190 = 0
					If Not (rsTMEI.EOF) Then
						If IsDBNull(rsTMEI.Fields("T0250").Value) Then
							W_UMEI_TB(n).D0250 = 0
						Else
							W_UMEI_TB(n).D0250 = CInt(rsTMEI.Fields("T0250").Value)
						End If
						If IsDBNull(rsTMEI.Fields("T0260").Value) Then
							W_UMEI_TB(n).D0260 = 0
						Else
							W_UMEI_TB(n).D0260 = CInt(rsTMEI.Fields("T0260").Value)
						End If
						If IsDBNull(rsTMEI.Fields("T0270").Value) Then
							W_UMEI_TB(n).D0270 = 0
						Else
							W_UMEI_TB(n).D0270 = CInt(rsTMEI.Fields("T0270").Value)
						End If
						If IsDBNull(rsTMEI.Fields("T1170").Value) Then
							W_UMEI_TB(n).D1170 = 0
						Else
							W_UMEI_TB(n).D1170 = CInt(rsTMEI.Fields("T1170").Value)
						End If
						If IsDBNull(rsTMEI.Fields("T1180").Value) Then
							W_UMEI_TB(n).D1180 = 0
						Else
							W_UMEI_TB(n).D1180 = CInt(rsTMEI.Fields("T1180").Value)
						End If
						If IsDBNull(rsTMEI.Fields("T1190").Value) Then
							W_UMEI_TB(n).D1190 = 0
						Else
							W_UMEI_TB(n).D1190 = CInt(rsTMEI.Fields("T1190").Value)
						End If
					End If
					rsTMEI.Close()
					rsTMEI = Nothing
					'#################################################################################################################################
					'   清算区分　再設定
					'#################################################################################################################################
					If W_UMEI_TB(n).D1210 = "" Then
						If W_UMEI_TB(n).D1200 = "" Then
							W_UMEI_TB(n).D1210 = "0"
						Else
							If W_UMEI_TB(n).D1200 < iSDay Then
								W_UMEI_TB(n).D1210 = "1"
							Else
								W_UMEI_TB(n).D1210 = "0"
							End If
						End If
					End If
					n = n + 1
					.MoveNext()
				Loop 
				.Close()
			End With
			'----------------------------------------------------------------------
			'   W_UMEI_COUNT 設定
			'----------------------------------------------------------------------
			W_UMEI_COUNT = n
			'----------------------------------------------------------------------
			'   D_UMEX作成
			'----------------------------------------------------------------------
			Call D_UMEX_YOUKIDAI_SAKUSEI()
			'----------------------------------------------------------------------
			'   D_UMX2作成
			'----------------------------------------------------------------------
			For n = 0 To W_UME2_COUNT - 1
				' The loop runs over W_UME2_TB and W_UME2_COUNT rather than W_UMEI_TB, so it uses
				' whatever those globals hold after D_UMEX_YOUKIDAI_SAKUSEI returns. D_UMEX is one
				' shared record that is overwritten on each pass.
				D_UMEX.D0010 = iSDay
				D_UMEX.D0020 = 1
				D_UMEX.D0025 = 0
				D_UMEX.D0030 = 88888
				D_UMEX.D0040 = W_UME2_TB(n).D0040
				D_UMEX.D0050 = 9
				D_UMEX.D0060 = W_UME2_TB(n).D1220
				D_UMEX.D0070 = W_UME2_TB(n).D1150
				' A D0060 of 1 with an empty D0070 gets "X", so that combination is never written
				' with an empty value.
				If (D_UMEX.D0060 = 1) AndAlso (D_UMEX.D0070 = "") Then
					D_UMEX.D0070 = "X"
				End If
				D_UMEX.D0080 = "1"
				D_UMEX.D0090 = W_UME2_TB(n).D1210
				' D1170 is subtracted only when D0090 is "0". For example, D0270 = 10 and D1170 =
				' 4 give 6 under "0" and 10 otherwise.
				If D_UMEX.D0090 = "0" Then
					D_UMEX.D0100 = W_UME2_TB(n).D0270 - W_UME2_TB(n).D1170
				Else
					D_UMEX.D0100 = W_UME2_TB(n).D0270
				End If
				D_UMEX.D0110 = W_UME2_TB(n).D0080
				If W_UME2_TB(n).D0270 <> 0 Then
					' The amount is scaled in proportion to the quantity. With D0250 = 300, D0260
					' = 100, D0270 = 10 and D0100 = 6, the result is CInt(400 × 6 / 10) = 240.
					' CInt rounds halves to even, so 2.5 becomes 2. The guard avoids dividing by
					' zero, which would otherwise overflow CInt.
					D_UMEX.D0120 = CInt(((W_UME2_TB(n).D0250 + W_UME2_TB(n).D0260) * D_UMEX.D0100) / W_UME2_TB(n).D0270)
				Else
					D_UMEX.D0120 = 0
				End If
				' A negative source quantity sets the flag to "1", and zero or positive sets it to
				' "0".
				If W_UME2_TB(n).D0270 < 0 Then
					D_UMEX.D0130 = "1"
				Else
					D_UMEX.D0130 = "0"
				End If
				D_UMEX.D0140 = ""
				D_UMEX.D0150 = W_UME2_TB(n).D1010
				D_UMEX.D0160 = W_UME2_TB(n).D1020
				' Zero quantities are skipped. For example, D0270 = 4 and D1170 = 4 under D0090
				' "0" write nothing.
				If D_UMEX.D0100 <> 0 Then
					'----------------------------------------------------------------------
					'   D_UMX2 に出荷予定を書く
					'----------------------------------------------------------------------
					Call D_UMX2_INS(0)
				End If
			Next n
			D_UMEX_88888_SAKUSEI = True
		Catch ex As Exception
			' The exception is reported and swallowed, so the caller sees only the False return.
			Call ERROR_MESSAGE("", "D_UMEX_SAKUSEI", ex.Message)
		End Try
	End Function

End Module
