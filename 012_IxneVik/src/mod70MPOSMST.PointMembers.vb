' Reads and writes the M_PMST table through MSTDB, passing records through module-level state
' instead of parameters: M_PMST_GET fills the single record M_PMST, M_PMST_GETALL fills the list
' M_PMST_TB with M_PMST_CNT entries, and the insert, update and delete calls read whatever the
' caller has put into M_PMST. RS_M_PMST is one shared recordset, so these reads must not overlap.
' Every statement is built by string concatenation, with text values quoted through SQL_ESC.
' Failures are caught and passed to ERROR_MESSAGE, and the function then returns False.
' URIKAKE_NOHINSYO_UPDATE works on the D_URIF and D_UMEI tables instead.
Option Strict Off
Option Explicit On
Partial Module mod70MPOSMST
	
	'=========================================================
	'M_PMST(予約設定Ｍ）
	'=========================================================
	Public Function M_PMST_GETALL(ByVal strKUBUN As String, ByVal strJYOKEN As String, Optional ByVal RENKETSU As Boolean = False) As Boolean
		
		Dim SQL As String
		
		' Returns True only when at least one row is kept. No match, or every row being filtered
		' out, gives False even though the query ran.
		M_PMST_GETALL = False
		
		Try
			
			'項目値設定
			SQL = ""
			SQL = SQL & "SELECT * FROM M_PMST"
			
			' strKUBUN picks the filter. KANA is a prefix match on D0030, TELN a substring match
			' on D0060 sorted by D0020, and PKAY an exact D0010 match. Any other value adds no
			' WHERE, so the whole table is read unsorted. For example, KANA with "ア" produces
			' WHERE D0030 LIKE'ア%'. SQL_ESC only doubles quotes, so % or _ inside strJYOKEN keeps
			' its LIKE meaning.
			Select Case strKUBUN
				
				Case "KANA" 
					SQL = SQL & " WHERE D0030  LIKE'" & SQL_ESC(strJYOKEN) & "%'"
					SQL = SQL & " ORDER BY D0030"
					
				Case "TELN" 
					SQL = SQL & " WHERE D0060 LIKE'%" & SQL_ESC(strJYOKEN) & "%'"
					SQL = SQL & " ORDER BY D0020"
					
				Case "PKAY" 
					SQL = SQL & " WHERE D0010    = '" & SQL_ESC(strJYOKEN) & "'"
					
			End Select
			
			'発行
			RS_M_PMST = MSTDB.Execute(SQL)
			
			'取得レコードの処理
			M_PMST_CNT = 0
			With RS_M_PMST
				Do While Not .EOF
					
					' The array grows to index M_PMST_CNT, but the count only advances for kept
					' rows. A skipped row's slot is therefore reused by the next row, and only
					' indices 0 to M_PMST_CNT-1 are results.
					ReDim Preserve M_PMST_TB(M_PMST_CNT)
					
					'会員コード
					If IsDBNull(.Fields("D0010").Value) = True Then
						' Null text columns become "" and the numeric D0120 becomes 0, so callers
						' never see DBNull.
						M_PMST_TB(M_PMST_CNT).D0010 = ""
					Else
						M_PMST_TB(M_PMST_CNT).D0010 = .Fields("D0010").Value
					End If
					'氏名（漢字）
					If IsDBNull(.Fields("D0020").Value) = True Then
						M_PMST_TB(M_PMST_CNT).D0020 = ""
					Else
						M_PMST_TB(M_PMST_CNT).D0020 = .Fields("D0020").Value
					End If
					'氏名（カナ）
					If IsDBNull(.Fields("D0030").Value) = True Then
						M_PMST_TB(M_PMST_CNT).D0030 = ""
					Else
						M_PMST_TB(M_PMST_CNT).D0030 = .Fields("D0030").Value
					End If
					'性
					If IsDBNull(.Fields("D0040").Value) = True Then
						M_PMST_TB(M_PMST_CNT).D0040 = ""
					Else
						M_PMST_TB(M_PMST_CNT).D0040 = .Fields("D0040").Value
					End If
					'名
					If IsDBNull(.Fields("D0050").Value) = True Then
						M_PMST_TB(M_PMST_CNT).D0050 = ""
					Else
						M_PMST_TB(M_PMST_CNT).D0050 = .Fields("D0050").Value
					End If
					'電話番号
					If IsDBNull(.Fields("D0060").Value) = True Then
						M_PMST_TB(M_PMST_CNT).D0060 = ""
					Else
						M_PMST_TB(M_PMST_CNT).D0060 = .Fields("D0060").Value
					End If
					'郵便番号
					If IsDBNull(.Fields("D0070").Value) = True Then
						M_PMST_TB(M_PMST_CNT).D0070 = ""
					Else
						M_PMST_TB(M_PMST_CNT).D0070 = .Fields("D0070").Value
					End If
					'住所
					If IsDBNull(.Fields("D0080").Value) = True Then
						M_PMST_TB(M_PMST_CNT).D0080 = ""
					Else
						M_PMST_TB(M_PMST_CNT).D0080 = .Fields("D0080").Value
					End If
					'番地以降
					If IsDBNull(.Fields("D0090").Value) = True Then
						M_PMST_TB(M_PMST_CNT).D0090 = ""
					Else
						M_PMST_TB(M_PMST_CNT).D0090 = .Fields("D0090").Value
					End If
					'生年月日
					If IsDBNull(.Fields("D0100").Value) = True Then
						M_PMST_TB(M_PMST_CNT).D0100 = ""
					Else
						M_PMST_TB(M_PMST_CNT).D0100 = .Fields("D0100").Value
					End If
					'ＦＡＸ番号
					If IsDBNull(.Fields("D0110").Value) = True Then
						M_PMST_TB(M_PMST_CNT).D0110 = ""
					Else
						M_PMST_TB(M_PMST_CNT).D0110 = .Fields("D0110").Value
					End If
					'ポイント
					If IsDBNull(.Fields("D0120").Value) = True Then
						M_PMST_TB(M_PMST_CNT).D0120 = 0
					Else
						M_PMST_TB(M_PMST_CNT).D0120 = .Fields("D0120").Value
					End If
					'最終使用日
					If IsDBNull(.Fields("D0130").Value) = True Then
						M_PMST_TB(M_PMST_CNT).D0130 = ""
					Else
						M_PMST_TB(M_PMST_CNT).D0130 = .Fields("D0130").Value
					End If
					'メールアドレス
					If IsDBNull(.Fields("D0140").Value) = True Then
						M_PMST_TB(M_PMST_CNT).D0140 = ""
					Else
						M_PMST_TB(M_PMST_CNT).D0140 = .Fields("D0140").Value
					End If
					'メール拒否区分
					If IsDBNull(.Fields("D0150").Value) = True Then
						M_PMST_TB(M_PMST_CNT).D0150 = ""
					Else
						M_PMST_TB(M_PMST_CNT).D0150 = .Fields("D0150").Value
					End If
					'連番
					If IsDBNull(.Fields("D0160").Value) = True Then
						M_PMST_TB(M_PMST_CNT).D0160 = ""
					Else
						M_PMST_TB(M_PMST_CNT).D0160 = .Fields("D0160").Value
					End If
					'取込日時
					If IsDBNull(.Fields("D0170").Value) = True Then
						M_PMST_TB(M_PMST_CNT).D0170 = ""
					Else
						M_PMST_TB(M_PMST_CNT).D0170 = .Fields("D0170").Value
					End If
					'選択区分
					M_PMST_TB(M_PMST_CNT).SELKB = ""
					
					' Without RENKETSU, only rows whose D0160 is empty or null are counted. For
					' example, with three rows where only the second has D0160 "5", the count goes
					' 1, stays 1, then 2, and the third row overwrites the second in slot 1.
					If RENKETSU = False Then
						If M_PMST_TB(M_PMST_CNT).D0160 = "" Then
							M_PMST_CNT = M_PMST_CNT + 1
						End If
					Else
						M_PMST_CNT = M_PMST_CNT + 1
					End If
					
					.MoveNext()
				Loop 
				' M_PMST_SEL is reset to -1 after each completed read, so an index from an earlier
				' list is not carried over.
				M_PMST_SEL = -1
				.Close()
			End With 
			
			If M_PMST_CNT > 0 Then
				M_PMST_GETALL = True
			End If
			
		Catch ex As Exception
			' If an exception occurs part-way through, M_PMST_CNT and M_PMST_TB may hold only the
			' rows read so far.
			ERROR_MESSAGE("", "M_PMST_GETALL", ex.Message)
		End Try
		
	End Function
	
	Public Function M_PMST_GET(ByVal strKAIIN As String, Optional ByVal strKUBUN As String = "") As Boolean
		
		Dim SQL As String
		
		' Reads the first matching row into M_PMST. With "BARCODE" the key is matched against
		' D0100 instead of D0010. D0170 is never read, so M_PMST.D0170 keeps its earlier value.
		' When no row matches, M_PMST is left unchanged and the function returns False.
		M_PMST_GET = False
		
		Try
			
			SQL = ""
			If strKUBUN = "BARCODE" Then
				SQL = "SELECT * FROM M_PMST WHERE D0100 = '" & SQL_ESC(strKAIIN) & "'"
			Else
				SQL = "SELECT * FROM M_PMST WHERE D0010 = '" & SQL_ESC(strKAIIN) & "'"
			End If
			
			'発行
			RS_M_PMST = MSTDB.Execute(SQL)
			
			'取得レコードの処理
			With RS_M_PMST
				
				If Not .EOF Then
					
					'会員コード
					If IsDBNull(.Fields("D0010").Value) = True Then
						M_PMST.D0010 = ""
					Else
						M_PMST.D0010 = .Fields("D0010").Value
					End If
					'氏名（漢字）
					If IsDBNull(.Fields("D0020").Value) = True Then
						M_PMST.D0020 = ""
					Else
						M_PMST.D0020 = .Fields("D0020").Value
					End If
					'氏名（カナ）
					If IsDBNull(.Fields("D0030").Value) = True Then
						M_PMST.D0030 = ""
					Else
						M_PMST.D0030 = .Fields("D0030").Value
					End If
					'性
					If IsDBNull(.Fields("D0040").Value) = True Then
						M_PMST.D0040 = ""
					Else
						M_PMST.D0040 = .Fields("D0040").Value
					End If
					'名
					If IsDBNull(.Fields("D0050").Value) = True Then
						M_PMST.D0050 = ""
					Else
						M_PMST.D0050 = .Fields("D0050").Value
					End If
					'電話番号
					If IsDBNull(.Fields("D0060").Value) = True Then
						M_PMST.D0060 = ""
					Else
						M_PMST.D0060 = .Fields("D0060").Value
					End If
					'郵便番号
					If IsDBNull(.Fields("D0070").Value) = True Then
						M_PMST.D0070 = ""
					Else
						M_PMST.D0070 = .Fields("D0070").Value
					End If
					'住所
					If IsDBNull(.Fields("D0080").Value) = True Then
						M_PMST.D0080 = ""
					Else
						M_PMST.D0080 = .Fields("D0080").Value
					End If
					'番地以降
					If IsDBNull(.Fields("D0090").Value) = True Then
						M_PMST.D0090 = ""
					Else
						M_PMST.D0090 = .Fields("D0090").Value
					End If
					'生年月日
					If IsDBNull(.Fields("D0100").Value) = True Then
						M_PMST.D0100 = ""
					Else
						M_PMST.D0100 = .Fields("D0100").Value
					End If
					'ＦＡＸ番号
					If IsDBNull(.Fields("D0110").Value) = True Then
						M_PMST.D0110 = ""
					Else
						M_PMST.D0110 = .Fields("D0110").Value
					End If
					'ポイント
					If IsDBNull(.Fields("D0120").Value) = True Then
						M_PMST.D0120 = 0
					Else
						M_PMST.D0120 = .Fields("D0120").Value
					End If
					'最終使用日
					If IsDBNull(.Fields("D0130").Value) = True Then
						M_PMST.D0130 = ""
					Else
						M_PMST.D0130 = .Fields("D0130").Value
					End If
					'メールアドレス
					If IsDBNull(.Fields("D0140").Value) = True Then
						M_PMST.D0140 = ""
					Else
						M_PMST.D0140 = .Fields("D0140").Value
					End If
					'メール拒否区分
					If IsDBNull(.Fields("D0150").Value) = True Then
						M_PMST.D0150 = ""
					Else
						M_PMST.D0150 = .Fields("D0150").Value
					End If
					'連番
					If IsDBNull(.Fields("D0160").Value) = True Then
						M_PMST.D0160 = ""
					Else
						M_PMST.D0160 = .Fields("D0160").Value
					End If
					
					M_PMST_GET = True
					
				End If
				
				' The recordset is closed whether or not a row was found, but only when no
				' exception was raised first.
				.Close()
				
			End With 
			
		Catch ex As Exception
			ERROR_MESSAGE("", "M_PMST_GET", ex.Message)
		End Try
		
	End Function
	
	Public Function M_PMST_INS() As Boolean
		
		Dim SQL As String
		
		' Inserts M_PMST as a new row with every column except D0170.
		M_PMST_INS = False
		
		Try
			
			'項目値設定
			SQL = ""
			SQL = SQL & "INSERT INTO M_PMST"
			SQL = SQL & "(D0010"
			SQL = SQL & ",D0020"
			SQL = SQL & ",D0030"
			SQL = SQL & ",D0040"
			SQL = SQL & ",D0050"
			SQL = SQL & ",D0060"
			SQL = SQL & ",D0070"
			SQL = SQL & ",D0080"
			SQL = SQL & ",D0090"
			SQL = SQL & ",D0100"
			SQL = SQL & ",D0110"
			SQL = SQL & ",D0120"
			SQL = SQL & ",D0130"
			SQL = SQL & ",D0140"
			SQL = SQL & ",D0150"
			SQL = SQL & ",D0160"
			SQL = SQL & ")"
			SQL = SQL & " VALUES "
			SQL = SQL & "('" & SQL_ESC(M_PMST.D0010) & "'"
			SQL = SQL & ",'" & SQL_ESC(M_PMST.D0020) & "'"
			SQL = SQL & ",'" & SQL_ESC(M_PMST.D0030) & "'"
			SQL = SQL & ",'" & SQL_ESC(M_PMST.D0040) & "'"
			SQL = SQL & ",'" & SQL_ESC(M_PMST.D0050) & "'"
			SQL = SQL & ",'" & SQL_ESC(M_PMST.D0060) & "'"
			SQL = SQL & ",'" & SQL_ESC(M_PMST.D0070) & "'"
			SQL = SQL & ",'" & SQL_ESC(M_PMST.D0080) & "'"
			SQL = SQL & ",'" & SQL_ESC(M_PMST.D0090) & "'"
			SQL = SQL & ",'" & SQL_ESC(M_PMST.D0100) & "'"
			SQL = SQL & ",'" & SQL_ESC(M_PMST.D0110) & "'"
			' D0120 is written without quotes as a number, so a value of 150 becomes ", 150".
			SQL = SQL & ", " & M_PMST.D0120
			SQL = SQL & ",'" & SQL_ESC(M_PMST.D0130) & "'"
			SQL = SQL & ",'" & SQL_ESC(M_PMST.D0140) & "'"
			SQL = SQL & ",'" & SQL_ESC(M_PMST.D0150) & "'"
			SQL = SQL & ",'" & SQL_ESC(M_PMST.D0160) & "'"
			SQL = SQL & ")"
			
			'登録
			MSTDB.Execute(SQL)
			
			M_PMST_INS = True
			
		Catch ex As Exception
			ERROR_MESSAGE("", "M_PMST_INS", ex.Message)
		End Try
		
	End Function
	
	Public Function M_PMST_UPD() As Boolean
		
		Dim SQL As String
		
		' Overwrites the profile columns D0020 to D0110 and D0170 for the row whose D0010 matches.
		' Points, last-use date and D0140 to D0160 are left as stored. Returns True even if no row
		' matched, because the affected count is not checked.
		M_PMST_UPD = False
		
		Try
			
			'項目値設定
			SQL = ""
			SQL = SQL & "UPDATE M_PMST"
			SQL = SQL & "   SET D0020 = '" & SQL_ESC(M_PMST.D0020) & "'"
			SQL = SQL & "     , D0030 = '" & SQL_ESC(M_PMST.D0030) & "'"
			SQL = SQL & "     , D0040 = '" & SQL_ESC(M_PMST.D0040) & "'"
			SQL = SQL & "     , D0050 = '" & SQL_ESC(M_PMST.D0050) & "'"
			SQL = SQL & "     , D0060 = '" & SQL_ESC(M_PMST.D0060) & "'"
			SQL = SQL & "     , D0070 = '" & SQL_ESC(M_PMST.D0070) & "'"
			SQL = SQL & "     , D0080 = '" & SQL_ESC(M_PMST.D0080) & "'"
			SQL = SQL & "     , D0090 = '" & SQL_ESC(M_PMST.D0090) & "'"
			SQL = SQL & "     , D0100 = '" & SQL_ESC(M_PMST.D0100) & "'"
			SQL = SQL & "     , D0110 = '" & SQL_ESC(M_PMST.D0110) & "'"
			
			SQL = SQL & "     , D0170 = '" & SQL_ESC(M_PMST.D0170) & "'"
			
			SQL = SQL & " WHERE D0010 = '" & SQL_ESC(M_PMST.D0010) & "'"
			
			'登録
			MSTDB.Execute(SQL)
			
			M_PMST_UPD = True
			
		Catch ex As Exception
			ERROR_MESSAGE("", "M_PMST_UPD", ex.Message)
		End Try
		
	End Function
	
	Public Function M_PMST_UPD_RENKETSU() As Boolean
		
		Dim SQL As String
		
		' Writes only the point balance D0120 and the D0160 value from M_PMST. A non-empty D0160
		' makes the row disappear from M_PMST_GETALL calls made without RENKETSU.
		M_PMST_UPD_RENKETSU = False
		
		Try
			
			'項目値設定
			SQL = ""
			SQL = SQL & "UPDATE M_PMST"
			SQL = SQL & "   SET D0120 =  " & M_PMST.D0120
			SQL = SQL & "     , D0160 = '" & SQL_ESC(M_PMST.D0160) & "'"
			
			SQL = SQL & " WHERE D0010 = '" & SQL_ESC(M_PMST.D0010) & "'"
			
			'登録
			MSTDB.Execute(SQL)
			
			M_PMST_UPD_RENKETSU = True
			
		Catch ex As Exception
			ERROR_MESSAGE("", "M_PMST_UPD_RENKETSU", ex.Message)
		End Try
		
	End Function
	
	Public Function M_PMST_UPD_POINT(ByVal strCODE As String, ByVal intPOINT As Integer) As Boolean
		
		Dim SQL As String
		
		' Adds intPOINT to the stored balance in two steps. It reads D0120 into M_PMST.D0120,
		' overwriting that field, then writes the sum and sets D0130 to SYS_EDATE. An unknown code
		' runs no update but still returns True.
		M_PMST_UPD_POINT = False
		
		Try
			
			'項目値設定
			SQL = ""
			SQL = SQL & "SELECT * FROM M_PMST WHERE D0010 = '" & SQL_ESC(strCODE) & "'"
			
			'発行
			RS_M_PMST = MSTDB.Execute(SQL)
			
			'取得レコードの処理
			If Not RS_M_PMST.EOF Then
				
				'ポイント
				If IsDBNull(RS_M_PMST.Fields("D0120").Value) = True Then
					M_PMST.D0120 = 0
				Else
					M_PMST.D0120 = RS_M_PMST.Fields("D0120").Value
				End If
				
				'項目値設定
				SQL = ""
				
				SQL = SQL & "UPDATE M_PMST"
				' "+" binds tighter than "&", so the sum is computed before concatenation. For
				' example, a stored 120 with intPOINT -30 writes D0120 = 90.
				SQL = SQL & "   SET D0120 =  " & M_PMST.D0120 + intPOINT
				SQL = SQL & "     , D0130 = '" & SYS_EDATE & "'"
				SQL = SQL & " WHERE D0010 = '" & SQL_ESC(strCODE) & "'"
				
				'登録
				MSTDB.Execute(SQL)
				
			End If
			
			'クローズ
			RS_M_PMST.Close()
			' Unlike the other readers, this one releases RS_M_PMST after closing it.
			RS_M_PMST = Nothing
			
			M_PMST_UPD_POINT = True
			
		Catch ex As Exception
			ERROR_MESSAGE("", "M_PMST_UPD_POINT", ex.Message)
		End Try
		
	End Function
	
	Public Function M_PMST_DEL() As Boolean
		
		Dim SQL As String
		
		' Deletes by M_PMST.D0010 alone, and every other field of M_PMST is ignored.
		M_PMST_DEL = False
		
		Try
			
			'項目値設定
			SQL = "DELETE FROM M_PMST WHERE D0010 = '" & SQL_ESC(M_PMST.D0010) & "'"
			
			'削除処理実行
			MSTDB.Execute(SQL)
			
			M_PMST_DEL = True
			
		Catch ex As Exception
			ERROR_MESSAGE("", "M_PSET_DEL", ex.Message)
		End Try
		
	End Function
	
	Public Function URIKAKE_NOHINSYO_UPDATE() As Boolean
		
		Dim SQL As String
		
		' Joins D_URIF to D_UMEI on D0010, D0020 and D0030, and copies D1010 and D1020 onto every
		' matching D_UMEI row, but only where D_URIF.D1060 is '1'. The return value is only set on
		' success, so an exception leaves it at the Boolean default False.
		Try
			
			SQL = ""
			
			'伝票作成アップデート
			SQL = ""
			SQL = SQL & "UPDATE D_URIF INNER JOIN D_UMEI ON (D_URIF.D0030 = D_UMEI.D0030) And (D_URIF.D0020 = D_UMEI.D0020) And (D_URIF.D0010 = D_UMEI.D0010)"
			SQL = SQL & "   SET D_UMEI.D1010 = D_URIF.D1010"
			SQL = SQL & "     , D_UMEI.D1020 = D_URIF.D1020"
			SQL = SQL & " WHERE D_URIF.D1060 = '1'"
			
			MSTDB.Execute(SQL)
			
			URIKAKE_NOHINSYO_UPDATE = True
			
		Catch ex As Exception
			ERROR_MESSAGE("", "URIKAKE_NOHINSYO_UPDATE", ex.Message)
		End Try
		
	End Function
	
	Private Function SQL_ESC(ByVal strVALUE As String) As String
		' Doubles each single quote so the value stays inside its quoted SQL literal, turning
		' O'Neil into O''Neil.
		Return Replace(strVALUE, "'", "''")
	End Function
End Module
