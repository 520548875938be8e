' Loads product and reason master records from MSTDB into module-level structures, and adds reason
' records. SYOHIN_MST_GET clears SYOHIN and fills it from the item master (M_ITEM_GET) and the
' department master (M_BUMN_GET), rejecting products outside their sale period. It then overrides
' the price from M_KIK2 and the set number from M_MIX2. M_RIYU_GETALL fills the M_RIYU_TB array
' and M_RIYU_CNT, M_RIYU_GET fills the single M_RIYU record, and M_RIYU_INS writes the M_RIYU
' fields back as a new row. Each function reports an exception through ERROR_MESSAGE and returns
' False; SQL is built by concatenation with single quotes doubled in string values.
Option Strict Off
Option Explicit On

Imports ADODB

Partial Module mod70MPOSMST

	'===============================================================================
	'   機能      　　 : 商品情報取得
	'   引き数      　 : strJANCODE = JANコード
	'   返る値      　 : SUCCESS=0
	'   機能説明    　 :
	'   備考        　 :
	'===============================================================================
	Public Function SYOHIN_MST_GET(ByVal strJANCODE As String) As Boolean
		
		Dim bRtn As Boolean
		
		Dim Result As String
		
		
		' Each early Exit Function below returns this False, with SYOHIN_ERRMSG holding the
		' reason; the assignment at the end is reached only when the Try completes or an exception
		' is caught.
		SYOHIN_MST_GET = False
		
		
		bRtn = False
		
		
		
		' SYOHIN is cleared before any lookup so that a rejected or failed product leaves no
		' values from the previously read product.
		SYOHIN.JANCD = ""
		SYOHIN.BUMON = ""
		SYOHIN.SNAME = ""
		SYOHIN.SKANA = ""
		SYOHIN.TAXKB = ""
		SYOHIN.FFLAG = ""
		SYOHIN.BAIKA = 0
		SYOHIN.GENKA = 0
		SYOHIN.TANKB = ""
		SYOHIN.KIKCD = 0
		SYOHIN.MIXNO = ""
		SYOHIN.SETSU = ""
		
		
		Try
			
			'商品マスターよりレコード取得
			If M_ITEM_GET(strJANCODE) = False Then
				SYOHIN_ERRMSG = "商品コードが未登録です。"
				
				Exit Function
			End If
			
			'販売期間前なら エラー
			If SYS_EDATE < M_ITEM.D0100 Then
				SYOHIN_ERRMSG = "販売期間前の商品です。"
				
				Exit Function
			End If
			
			'販売期間終了なら エラー
			If M_ITEM.D0110 < SYS_EDATE Then
				SYOHIN_ERRMSG = "販売期間が終了している商品です。"
				
				Exit Function
			End If
			
			'編集
			SYOHIN.JANCD = M_ITEM.D0010
			SYOHIN.BUMON = M_ITEM.D0070
			SYOHIN.SNAME = M_ITEM.D0020
			SYOHIN.SKANA = M_ITEM.D0040
			SYOHIN.BAIKA = M_ITEM.D0050
			SYOHIN.GENKA = M_ITEM.D0060
			SYOHIN.TANKB = "0"
			SYOHIN.KIKCD = "" '商品の機器コードは必要ないので初期化
			SYOHIN.MIXNO = ""
			SYOHIN.FFLAG = M_ITEM.D0090
			SYOHIN.SETSU = M_ITEM.D0220 '商品規格
			
			'部門情報よりレコード取得
			If M_BUMN_GET(M_ITEM.D0070) = False Then
				SYOHIN_ERRMSG = "部門コードが未登録です。"
				
				Exit Function
			End If
			
			'消費税区分設定
			SYOHIN.TAXKB = M_BUMN.D0050
			'ＦＦ商品判定
			If Mid(M_BUMN.D0060, 1, 1) = "1" Then
				SYOHIN.FFLAG = Mid(M_BUMN.D0060, 1, 1) & Mid(SYOHIN.FFLAG, 2)
			End If
			'消費税率　追加
			SYOHIN.TAXRT = M_BUMN.D0070
			
			'機器マスターファイルより機器マスター（新）を取得
			
			Result = ""
			' Selects the M_KIK2 rows for this JAN whose D0030 to D0040 range contains SYS_EDATE;
			' with ascending D0050 order only the first row, the one with the lowest D0050 value,
			' is used.
			Result = Result & "SELECT * FROM M_KIK2"
			Result = Result & " WHERE D0020  = '" & Replace(strJANCODE, "'", "''") & "'"
			Result = Result & "   AND D0030 <= '" & Replace(SYS_EDATE, "'", "''") & "'"
			Result = Result & "   AND D0040 >= '" & Replace(SYS_EDATE, "'", "''") & "'"
			Result = Result & " ORDER BY D0050"
			
			RS_M_KIK2 = MSTDB.Execute(Result)
			With RS_M_KIK2
				' With no matching row SYOHIN keeps the item master price, TANKB "0" and an empty
				' KIKCD.
				If Not .EOF Then
					
					'機器コード
					If IsDBNull(.Fields("D0010").Value) Then
						M_KIK2.D0010 = ""
					Else
						M_KIK2.D0010 = .Fields("D0010").Value
					End If
					
					'JANコード
					If IsDBNull(.Fields("D0020").Value) Then
						M_KIK2.D0020 = ""
					Else
						M_KIK2.D0020 = .Fields("D0020").Value
					End If
					
					'開始日
					If IsDBNull(.Fields("D0030").Value) Then
						M_KIK2.D0030 = ""
					Else
						M_KIK2.D0030 = .Fields("D0030").Value
					End If
					
					'終了日
					If IsDBNull(.Fields("D0040").Value) Then
						M_KIK2.D0040 = ""
					Else
						M_KIK2.D0040 = .Fields("D0040").Value
					End If
					
					'売価
					If IsDBNull(.Fields("D0050").Value) Then
						M_KIK2.D0050 = 0
					Else
						M_KIK2.D0050 = CLng(.Fields("D0050").Value)
					End If
					
					'定価
					If IsDBNull(.Fields("D0060").Value) Then
						M_KIK2.D0060 = 0
					Else
						M_KIK2.D0060 = CLng(.Fields("D0060").Value)
					End If
					
					'登録者
					If IsDBNull(.Fields("D0070").Value) Then
						M_KIK2.D0070 = ""
					Else
						M_KIK2.D0070 = .Fields("D0070").Value
					End If
					
					'売価
					SYOHIN.BAIKA = M_KIK2.D0050
					SYOHIN.GENKA = M_ITEM.D0060
					SYOHIN.TANKB = "1"
					SYOHIN.KIKCD = M_KIK2.D0010
				End If
				.Close()
				
			End With
			
			RS_M_KIK2 = Nothing
			
			
			'セット品ファイルよりコードを取得
			Result = ""
			' Finds sets containing this JAN whose M_MIX1 D0080 to D0090 range contains SYS_EDATE;
			' ordering by D0080 means the set with the earliest start date supplies MIXNO, and no
			' match leaves MIXNO empty.
			Result = Result & "SELECT M_MIX2.D0010, M_MIX2.D0020, M_MIX2.D0030"
			Result = Result & "  FROM M_MIX2 INNER JOIN M_MIX1 ON M_MIX2.D0010 = M_MIX1.D0010"
			Result = Result & " WHERE M_MIX2.D0020 = '" & Replace(strJANCODE, "'", "''") & "'"
			Result = Result & "   AND M_MIX1.D0080 <= '" & Replace(SYS_EDATE, "'", "''") & "'"
			Result = Result & "   AND M_MIX1.D0090 >= '" & Replace(SYS_EDATE, "'", "''") & "'"
			Result = Result & " ORDER BY M_MIX1.D0080"
			
			RS_M_MIX2 = MSTDB.Execute(Result)
			With RS_M_MIX2
				If Not .EOF Then
					
					'セット品コード
					If IsDBNull(.Fields("D0010").Value) Then
						M_MIX2.D0010 = ""
					Else
						M_MIX2.D0010 = .Fields("D0010").Value
					End If
					
					'JANコード
					If IsDBNull(.Fields("D0020").Value) Then
						M_MIX2.D0020 = ""
					Else
						M_MIX2.D0020 = .Fields("D0020").Value
					End If
					
					'行番号
					If IsDBNull(.Fields("D0030").Value) Then
						M_MIX2.D0030 = ""
					Else
						M_MIX2.D0030 = .Fields("D0030").Value
					End If
					
					SYOHIN.MIXNO = M_MIX2.D0010
				End If
				.Close()
				
			End With
			
			RS_M_MIX2 = Nothing
			
			' A missing M_KIK2 or M_MIX2 row is not a failure; only missing item or department
			' records, the period checks or an exception return False.
			bRtn = True
		Catch ex As Exception
			ERROR_MESSAGE("", "SYOHIN_MST_GET", ex.Message)
		End Try
		
		SYOHIN_MST_GET = bRtn
	End Function
	'===============================================================================
	'   機能      　　 : マスタ_退避リンク理由取得（全体）
	'   引き数      　 : strHYOUJI     = 表示区分
	'                 : strKUBUN      = 区分
	'                 : NARABI = 1    = 固定
	'   返る値      　 : 正常終了(TRUE)、エラー(FALSE)
	'   機能説明    　 :
	'   備考        　 :
	'===============================================================================
	Public Function M_RIYU_GETALL(ByVal strKUBUN As String, ByVal strHYOUJI As String, Optional ByVal NARABI As Integer = 0) As Boolean
		
		Dim bRtn As Boolean
		
		Dim SQL As String
		Dim intCNT As Integer
		
		M_RIYU_GETALL = False
		
		bRtn = False
		
		' エラーが発生した時の処理先を指定
		Try
			
			'SQL文編集
			SQL = ""
			' Filter rules, traced: ("1", "") gives WHERE D0010 = '1' AND D0040 = '0'; ("", "")
			' gives WHERE D0040 = '0'; any non-empty strHYOUJI only removes the D0040 filter,
			' since its value never appears in the SQL.
			SQL = SQL & "SELECT * FROM M_RIYU"
			
			If strKUBUN <> "" Then
				SQL = SQL & " WHERE D0010 = '" & Replace(strKUBUN, "'", "''") & "'"
				'表示区分なし
				If strHYOUJI = "" Then
					SQL = SQL & " AND D0040 = '0'" '表示区分=0(表示)
				End If
			Else
				If strHYOUJI = "" Then
					SQL = SQL & " WHERE D0040 = '0'" '表示区分=0(表示)
				End If
			End If
			
			'戻り値の配列な並び
			If strKUBUN = "1" Then
				
				If NARABI = 0 Then
					SQL = SQL & " ORDER BY D0060, D0020"
				Else
					SQL = SQL & " ORDER BY D0010, D0020"
				End If
			Else
				SQL = SQL & " ORDER BY D0010, D0020"
			End If
			
			'SQL文実行
			RS_M_RIYU = MSTDB.Execute(SQL)
			
			'レコードセットに保存
			With RS_M_RIYU
				' M_RIYU_TB grows one element per row and is never shrunk here, so after a call
				' returning fewer rows than before, entries from M_RIYU_CNT upward keep older
				' data; callers must use M_RIYU_CNT as the valid count.
				intCNT = 0
				Do Until .EOF
					'配列数増やし
					ReDim Preserve M_RIYU_TB(intCNT)
					
					'データ退避
					If IsDBNull(.Fields("D0010").Value) Then
						M_RIYU_TB(intCNT).D0010 = ""
					Else
						M_RIYU_TB(intCNT).D0010 = .Fields("D0010").Value
					End If
					If IsDBNull(.Fields("D0020").Value) Then
						M_RIYU_TB(intCNT).D0020 = 0
					Else
						M_RIYU_TB(intCNT).D0020 = .Fields("D0020").Value
					End If
					If IsDBNull(.Fields("D0030").Value) Then
						M_RIYU_TB(intCNT).D0030 = ""
					Else
						M_RIYU_TB(intCNT).D0030 = .Fields("D0030").Value
					End If
					If IsDBNull(.Fields("D0040").Value) Then
						M_RIYU_TB(intCNT).D0040 = ""
					Else
						M_RIYU_TB(intCNT).D0040 = .Fields("D0040").Value
					End If
					If IsDBNull(.Fields("D0050").Value) Then
						M_RIYU_TB(intCNT).D0050 = ""
					Else
						M_RIYU_TB(intCNT).D0050 = .Fields("D0050").Value
					End If
					If IsDBNull(.Fields("D0060").Value) Then
						M_RIYU_TB(intCNT).D0060 = ""
					Else
						M_RIYU_TB(intCNT).D0060 = .Fields("D0060").Value
					End If
					If IsDBNull(.Fields("D0070").Value) Then
						M_RIYU_TB(intCNT).D0070 = ""
					Else
						M_RIYU_TB(intCNT).D0070 = .Fields("D0070").Value
					End If
					If IsDBNull(.Fields("D0080").Value) Then
						M_RIYU_TB(intCNT).D0080 = ""
					Else
						M_RIYU_TB(intCNT).D0080 = .Fields("D0080").Value
					End If
					If IsDBNull(.Fields("D0090").Value) Then
						M_RIYU_TB(intCNT).D0090 = ""
					Else
						M_RIYU_TB(intCNT).D0090 = .Fields("D0090").Value
					End If
					If IsDBNull(.Fields("D0100").Value) Then
						M_RIYU_TB(intCNT).D0100 = ""
					Else
						M_RIYU_TB(intCNT).D0100 = .Fields("D0100").Value
					End If

					' A null D0110 defaults by class: "1" for classes "3" and "4", "" otherwise;
					' unlike M_RIYU_GET, reason code 1 gets no special value here.
					If IsDBNull(.Fields("D0110").Value) Then
						Select Case M_RIYU_TB(intCNT).D0010
							Case "3", "4"
								M_RIYU_TB(intCNT).D0110 = "1"
							Case Else
								M_RIYU_TB(intCNT).D0110 = ""
						End Select
					Else
						M_RIYU_TB(intCNT).D0110 = .Fields("D0110").Value
					End If
					
					' A null D0120 defaults to 10 for classes "3" and "4" and 0 for all others.
					If IsDBNull(.Fields("D0120").Value) Then
						Select Case M_RIYU_TB(intCNT).D0010
							Case "3", "4"
								M_RIYU_TB(intCNT).D0120 = 10
							Case Else
								M_RIYU_TB(intCNT).D0120 = 0
						End Select
					Else
						M_RIYU_TB(intCNT).D0120 = .Fields("D0120").Value
					End If
					
					'プレミア500円値引き商品 追加対応
					If IsDBNull(.Fields("D0130").Value) Then
						M_RIYU_TB(intCNT).D0130 = "0"
					Else
						M_RIYU_TB(intCNT).D0130 = .Fields("D0130").Value
					End If

					'配列カウンタ＋１
					intCNT = intCNT + 1
					
					'次レコードに移動
					.MoveNext()
				Loop 
				
				'レコード数取得
				M_RIYU_CNT = intCNT
				
				.Close()
				
			End With
			
			'レコードセットオブジェクト解放
			RS_M_RIYU = Nothing
			
			bRtn = True
			
		Catch ex As Exception
			ERROR_MESSAGE("", "M_RIYU_GETALL", ex.Message)
		End Try
		
		M_RIYU_GETALL = bRtn
	End Function
	
	'===============================================================================
	'   機能      　　 : マスタ_退避リンク理由取得
	'   引き数      　 : strRKUBUN     = 理由区分
	'                 : strRCODE      = 理由コード
	'   返る値      　 : 正常終了(TRUE)、エラー(FALSE)
	'   機能説明    　 :
	'   備考        　 :
	'===============================================================================
	Public Function M_RIYU_GET(ByVal strRKUBN As String, ByVal strRCODE As Integer) As Boolean
		
		Dim bRtn As Boolean
		Dim SQL As String
		
		M_RIYU_GET = False
		
		bRtn = False
		
		' エラーが発生した時の処理先を指定
		Try
			
			'SQL文編集
			SQL = ""
			SQL = SQL & "SELECT * FROM M_RIYU"
			SQL = SQL & " WHERE D0010 = '" & Replace(strRKUBN, "'", "''") & "'"
			' strRCODE is an Integer, so it is appended unquoted and compared as a number.
			SQL = SQL & "   AND D0020 =  " & strRCODE
			
			'SQL文実行
			RS_M_RIYU = MSTDB.Execute(SQL)
			
			'レコードセットに保存
			With RS_M_RIYU
				' With no matching row M_RIYU keeps its previous contents and the function returns
				' False without calling ERROR_MESSAGE, so False means either not found or an
				' error.
				If Not .EOF Then
					
					'理由区分
					If IsDBNull(.Fields("D0010").Value) Then
						M_RIYU.D0010 = ""
					Else
						M_RIYU.D0010 = .Fields("D0010").Value
					End If
					
					'理由コード
					If IsDBNull(.Fields("D0020").Value) Then
						M_RIYU.D0020 = 0
					Else
						M_RIYU.D0020 = .Fields("D0020").Value
					End If
					
					'理由名称
					If IsDBNull(.Fields("D0030").Value) Then
						M_RIYU.D0030 = ""
					Else
						M_RIYU.D0030 = .Fields("D0030").Value
					End If
					
					'管理区分
					If IsDBNull(.Fields("D0040").Value) Then
						M_RIYU.D0040 = ""
					Else
						M_RIYU.D0040 = .Fields("D0040").Value
					End If
					
					'値引計算
					If IsDBNull(.Fields("D0050").Value) Then
						M_RIYU.D0050 = ""
					Else
						M_RIYU.D0050 = .Fields("D0050").Value
					End If
					
					'消費税計算
					If IsDBNull(.Fields("D0060").Value) Then
						M_RIYU.D0060 = ""
					Else
						M_RIYU.D0060 = .Fields("D0060").Value
					End If
					
					'使用区分
					If IsDBNull(.Fields("D0070").Value) Then
						M_RIYU.D0070 = ""
					Else
						M_RIYU.D0070 = .Fields("D0070").Value
					End If
					
					'追加情報名称
					If IsDBNull(.Fields("D0080").Value) Then
						M_RIYU.D0080 = ""
					Else
						M_RIYU.D0080 = .Fields("D0080").Value
					End If
					
					'追加情報区分
					If IsDBNull(.Fields("D0090").Value) Then
						M_RIYU.D0090 = ""
					Else
						M_RIYU.D0090 = .Fields("D0090").Value
					End If
					
					'保留１
					If IsDBNull(.Fields("D0100").Value) Then
						M_RIYU.D0100 = ""
					Else
						M_RIYU.D0100 = .Fields("D0100").Value
					End If
					
					' For classes "3" and "4" a null D0110 becomes "2" when the reason code is 1
					' and "1" otherwise; e.g. class "3", code 5 gives "1".
					If IsDBNull(.Fields("D0110").Value) Then
						Select Case M_RIYU.D0010
							Case "3", "4"
								If M_RIYU.D0020 = 1 Then
									M_RIYU.D0110 = "2"
								Else
									M_RIYU.D0110 = "1"
								End If
							Case Else
								M_RIYU.D0110 = ""
						End Select
					Else
						M_RIYU.D0110 = .Fields("D0110").Value
					End If
					
					' Paired with D0110: class "3" or "4" with code 1 defaults D0120 to 0, any
					' other code to 10; all other classes get 0.
					If IsDBNull(.Fields("D0120").Value) Then
						Select Case M_RIYU.D0010
							Case "3", "4"
								If M_RIYU.D0020 = 1 Then
									M_RIYU.D0120 = 0
								Else
									M_RIYU.D0120 = 10
								End If
							Case Else
								M_RIYU.D0120 = 0
						End Select
					Else
						M_RIYU.D0120 = .Fields("D0120").Value
					End If
					
					If IsDBNull(.Fields("D0130").Value) Then
						M_RIYU.D0130 = "0"
					Else
						M_RIYU.D0130 = .Fields("D0130").Value
					End If
					
					' True is set only after a row has been copied into M_RIYU, so the return
					' value doubles as a found flag.
					bRtn = True
				End If
				
				.Close()
				
			End With
			
			'レコードセットオブジェクト解放
			
			RS_M_RIYU = Nothing
			
		Catch ex As Exception
			ERROR_MESSAGE("", "M_RIYU_GET", ex.Message)
		End Try
		
		M_RIYU_GET = bRtn
	End Function
	
	'===============================================================================
	'   機能      　　 : マスタ_退避リンク理由追加
	'===============================================================================
	Public Function M_RIYU_INS() As Boolean
		
		Dim bRtn As Boolean
		Dim SQL As String
		
		M_RIYU_INS = False
		
		bRtn = False
		
		' エラーが発生した時の処理先を指定
		Try
			
			'データ追加SQL編集
			SQL = ""
			' Only columns D0010 to D0060 are listed, so D0070 onward take whatever the table
			' supplies; the caller must fill those M_RIYU fields before calling.
			SQL = SQL & "INSERT INTO M_RIYU"
			SQL = SQL & "(D0010"
			SQL = SQL & ",D0020"
			SQL = SQL & ",D0030"
			SQL = SQL & ",D0040"
			SQL = SQL & ",D0050"
			SQL = SQL & ",D0060"
			SQL = SQL & ")"
			SQL = SQL & " VALUES "
			SQL = SQL & "('" & Replace(M_RIYU.D0010, "'", "''") & "'"
			' D0020 is numeric and inserted unquoted, matching how M_RIYU_GET compares it.
			SQL = SQL & ", " & M_RIYU.D0020
			SQL = SQL & ",'" & Replace(M_RIYU.D0030, "'", "''") & "'"
			SQL = SQL & ",'" & Replace(M_RIYU.D0040, "'", "''") & "'"
			SQL = SQL & ",'" & Replace(M_RIYU.D0050, "'", "''") & "'"
			SQL = SQL & ",'" & Replace(M_RIYU.D0060, "'", "''") & "'"
			SQL = SQL & ")"
			
			' The statement is traced before it runs, so a failing INSERT still appears in the
			' trace.
			TraceOut(SQL, 0)
			
			'SQL文実行
			MSTDB.Execute(SQL)
			
			' True means the Execute call raised no exception; the number of affected rows is not
			' checked.
			bRtn = True
			
		Catch ex As Exception
			ERROR_MESSAGE("", "M_RIYU_INS", ex.Message)
		End Try
		
		M_RIYU_INS = bRtn
	End Function
	
End Module
