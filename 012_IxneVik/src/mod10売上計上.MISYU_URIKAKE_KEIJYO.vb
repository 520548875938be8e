' Finds the first unprocessed D_UMEI line of slip type 88888 whose D1000 matches strRECEPT and
' whose D1020 matches intKANJYA, joined to an undeleted D_URIF row with D0090 of zero, and loads
' it into the shared D_UMEI record. It then updates DM_RZPT from values already held in the shared
' DM_RZPT record and calls AUTO_URIF_SAKUSEI(0). On success it inserts a copy of the line under
' the shared D_URIF record's key, with D0150, D0240 and D0270 sign-flipped. Only after that insert
' does it flag the source line, fold the negated amount into the D_URIF totals, and call
' AUTO_URIF_KOUSIN and then MISYU_URIAGE_KOUSIN. It returns True when no line matches or every
' step succeeds, and False when any step fails or throws.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Module mod10売上計上
	
    '---------------------------------------------------------------------------------------
    ' 機能      : 未収金売上計上
    '
    ' 書式      :  =MISYU_URIKAKE_KEIJYO()
    '---------------------------------------------------------------------------------------
    Public Function MISYU_URIKAKE_KEIJYO(ByVal intKANJYA As Integer, ByVal strRECEPT As String) As Boolean
		
		' Reused for each statement in turn: the SELECT, the DM_RZPT update and the D_UMEI flag
		' update.
		Dim W_SQL As String
		' Keeps the flag update built from the source line's key, so it can run later, after
		' D_UMEI has been overwritten with the reversal line's values.
		Dim strFLAG_SQL As String
		
		' Default result. Every Exit Function below and the Catch path leave it False.
		MISYU_URIKAKE_KEIJYO = False
		
		Try
			
			'SELECTするSQL
			W_SQL = ""
            W_SQL = W_SQL & "Select"
            ' Each column is aliased from Dxxxx to Sxxxx, and the reads below look fields up by
            ' these aliases. A column added here also needs a matching read, and a read with no
            ' alias here fails at run time.
            W_SQL = W_SQL & " D_UMEI.D0010 As S0010"
            W_SQL = W_SQL & ",D_UMEI.D0020 As S0020"
            W_SQL = W_SQL & ",D_UMEI.D0030 As S0030"
            W_SQL = W_SQL & ",D_UMEI.D0040 As S0040"
            W_SQL = W_SQL & ",D_UMEI.D0050 As S0050"
            W_SQL = W_SQL & ",D_UMEI.D0060 As S0060"
            W_SQL = W_SQL & ",D_UMEI.D0070 As S0070"
            W_SQL = W_SQL & ",D_UMEI.D0080 As S0080"
            W_SQL = W_SQL & ",D_UMEI.D0090 As S0090"
            W_SQL = W_SQL & ",D_UMEI.D0100 As S0100"
            W_SQL = W_SQL & ",D_UMEI.D0110 As S0110"
            W_SQL = W_SQL & ",D_UMEI.D0120 As S0120"
            W_SQL = W_SQL & ",D_UMEI.D0130 As S0130"
            W_SQL = W_SQL & ",D_UMEI.D0140 As S0140"
            W_SQL = W_SQL & ",D_UMEI.D0150 As S0150"
            W_SQL = W_SQL & ",D_UMEI.D0160 As S0160"
            W_SQL = W_SQL & ",D_UMEI.D0170 As S0170"
            W_SQL = W_SQL & ",D_UMEI.D0180 As S0180"
            W_SQL = W_SQL & ",D_UMEI.D0190 As S0190"
            W_SQL = W_SQL & ",D_UMEI.D0200 As S0200"
            W_SQL = W_SQL & ",D_UMEI.D0210 As S0210"
            W_SQL = W_SQL & ",D_UMEI.D0220 As S0220"
            W_SQL = W_SQL & ",D_UMEI.D0230 As S0230"
            W_SQL = W_SQL & ",D_UMEI.D0240 As S0240"
            W_SQL = W_SQL & ",D_UMEI.D0250 As S0250"
            W_SQL = W_SQL & ",D_UMEI.D0260 As S0260"
            W_SQL = W_SQL & ",D_UMEI.D0270 As S0270"
            W_SQL = W_SQL & ",D_UMEI.D1000 As S1000"
            W_SQL = W_SQL & ",D_UMEI.D1010 As S1010"
            W_SQL = W_SQL & ",D_UMEI.D1020 As S1020"
            W_SQL = W_SQL & ",D_UMEI.D1030 As S1030"
            W_SQL = W_SQL & ",D_UMEI.D1040 As S1040"
            W_SQL = W_SQL & ",D_UMEI.D1050 As S1050"
            W_SQL = W_SQL & ",D_UMEI.D1060 As S1060"
            W_SQL = W_SQL & ",D_UMEI.D1070 As S1070"
            W_SQL = W_SQL & ",D_UMEI.D1080 As S1080"
            W_SQL = W_SQL & ",D_UMEI.D1090 As S1090"
            W_SQL = W_SQL & ",D_UMEI.D1100 As S1100"
            W_SQL = W_SQL & ",D_UMEI.D1110 As S1110"
            W_SQL = W_SQL & ",D_UMEI.D1120 As S1120"
            W_SQL = W_SQL & ",D_UMEI.D1130 As S1130"
            W_SQL = W_SQL & ",D_UMEI.D1140 As S1140"
            W_SQL = W_SQL & ",D_UMEI.D1150 As S1150"
            ' This is a LEFT JOIN, but the WHERE tests on D_URIF.D0080 and D_URIF.D0090 reject the
            ' NULLs of an unmatched row. As a result, only lines with a D_URIF row matching on
            ' D0010, D0020 and D0030 come back.
            W_SQL = W_SQL & " From D_UMEI LEFT Join D_URIF On (D_UMEI.D0030 = D_URIF.D0030) And (D_UMEI.D0020 = D_URIF.D0020) And (D_UMEI.D0010 = D_URIF.D0010)"
			
            ' Quotes in strRECEPT are doubled so the value stays one string literal; for example,
            ' O'B becomes 'O''B'. intKANJYA is numeric and is appended as is.
            W_SQL = W_SQL & " WHERE D_UMEI.D1000 = '" & Replace(strRECEPT, "'", "''") & "'"
            W_SQL = W_SQL & "   AND D_UMEI.D1020 =  " & intKANJYA
            ' The flag update below sets D1090 to '1'. Once that has run, the source line no
            ' longer matches here, and a repeat call for the same values finds nothing.
            W_SQL = W_SQL & "   AND D_UMEI.D1090 = '0'" '未処理データ
            W_SQL = W_SQL & "   AND D_UMEI.D0030 =  88888" '掛売上伝票
            W_SQL = W_SQL & "   AND D_URIF.D0080 = '0'" '未削除
            W_SQL = W_SQL & "   AND D_URIF.D0090 =  0" 'FAX送信数
			
			'レコードセットイベントプロパティに設定する
			RS_D_UMEI = MSTDB.Execute(W_SQL)
			
			' When no row matches, all work is skipped and the function still returns True. Only
			' the first row is read, with no MoveNext, so any further matches are left for a later
			' call.
			If Not RS_D_UMEI.EOF Then
				
				With RS_D_UMEI
                    ' Every column follows the same pattern: NULL becomes 0 or an empty string,
                    ' and any other value goes through CInt or CStr. CInt throws on a non-numeric
                    ' string or a value outside the Integer range, and the Catch turns that into a
                    ' False result.
                    If IsDBNull(.Fields("S0010").Value) = True Then
                        D_UMEI.D0010 = 0
                    Else
                        D_UMEI.D0010 = CInt(.Fields("S0010").Value)
                    End If
                    If IsDBNull(.Fields("S0020").Value) = True Then
                        D_UMEI.D0020 = 0
                    Else
                        D_UMEI.D0020 = CInt(.Fields("S0020").Value)
                    End If
                    If IsDBNull(.Fields("S0030").Value) = True Then
                        D_UMEI.D0030 = 0
                    Else
                        D_UMEI.D0030 = CInt(.Fields("S0030").Value)
                    End If
                    If IsDBNull(.Fields("S0040").Value) = True Then
                        D_UMEI.D0040 = 0
                    Else
                        D_UMEI.D0040 = CInt(.Fields("S0040").Value)
                    End If
                    If IsDBNull(.Fields("S0050").Value) = True Then
                        D_UMEI.D0050 = 0
                    Else
                        D_UMEI.D0050 = CInt(.Fields("S0050").Value)
                    End If
                    If IsDBNull(.Fields("S0060").Value) = True Then
                        D_UMEI.D0060 = 0
                    Else
                        D_UMEI.D0060 = CStr(.Fields("S0060").Value)
                    End If
                    If IsDBNull(.Fields("S0070").Value) = True Then
                        D_UMEI.D0070 = 0
                    Else
                        D_UMEI.D0070 = CStr(.Fields("S0070").Value)
                    End If
                    If IsDBNull(.Fields("S0080").Value) = True Then
                        D_UMEI.D0080 = 0
                    Else
                        D_UMEI.D0080 = CInt(.Fields("S0080").Value)
                    End If
                    If IsDBNull(.Fields("S0090").Value) = True Then
                        D_UMEI.D0090 = 0
                    Else
                        D_UMEI.D0090 = CInt(.Fields("S0090").Value)
                    End If
                    If IsDBNull(.Fields("S0100").Value) = True Then
                        D_UMEI.D0100 = 0
                    Else
                        D_UMEI.D0100 = CInt(.Fields("S0100").Value)
                    End If
                    If IsDBNull(.Fields("S0110").Value) = True Then
                        D_UMEI.D0110 = 0
                    Else
                        D_UMEI.D0110 = CStr(.Fields("S0110").Value)
                    End If
                    If IsDBNull(.Fields("S0120").Value) = True Then
                        D_UMEI.D0120 = 0
                    Else
                        D_UMEI.D0120 = CStr(.Fields("S0120").Value)
                    End If
                    If IsDBNull(.Fields("S0130").Value) = True Then
                        D_UMEI.D0130 = 0
                    Else
                        D_UMEI.D0130 = CStr(.Fields("S0130").Value)
                    End If
                    If IsDBNull(.Fields("S0140").Value) = True Then
                        D_UMEI.D0140 = ""
                    Else
                        D_UMEI.D0140 = CStr(.Fields("S0140").Value)
                    End If
                    If IsDBNull(.Fields("S0150").Value) = True Then
                        D_UMEI.D0150 = 0
                    Else
                        D_UMEI.D0150 = CInt(.Fields("S0150").Value)
                    End If
                    If IsDBNull(.Fields("S0160").Value) = True Then
                        D_UMEI.D0160 = 0
                    Else
                        D_UMEI.D0160 = CInt(.Fields("S0160").Value)
                    End If
                    If IsDBNull(.Fields("S0170").Value) = True Then
                        D_UMEI.D0170 = 0
                    Else
                        D_UMEI.D0170 = CInt(.Fields("S0170").Value)
                    End If
                    If IsDBNull(.Fields("S0180").Value) = True Then
                        D_UMEI.D0180 = 0
                    Else
                        D_UMEI.D0180 = CInt(.Fields("S0180").Value)
                    End If
                    If IsDBNull(.Fields("S0190").Value) = True Then
                        D_UMEI.D0190 = ""
                    Else
                        D_UMEI.D0190 = CStr(.Fields("S0190").Value)
                    End If
                    If IsDBNull(.Fields("S0200").Value) = True Then
                        D_UMEI.D0200 = 0
                    Else
                        D_UMEI.D0200 = CInt(.Fields("S0200").Value)
                    End If
                    If IsDBNull(.Fields("S0210").Value) = True Then
                        D_UMEI.D0210 = 0
                    Else
                        D_UMEI.D0210 = CInt(.Fields("S0210").Value)
                    End If
                    If IsDBNull(.Fields("S0220").Value) = True Then
                        D_UMEI.D0220 = 0
                    Else
                        D_UMEI.D0220 = CInt(.Fields("S0220").Value)
                    End If
                    If IsDBNull(.Fields("S0230").Value) = True Then
                        D_UMEI.D0230 = 0
                    Else
                        D_UMEI.D0230 = CInt(.Fields("S0230").Value)
                    End If
                    If IsDBNull(.Fields("S0240").Value) = True Then
                        D_UMEI.D0240 = 0
                    Else
                        D_UMEI.D0240 = CInt(.Fields("S0240").Value)
                    End If
                    If IsDBNull(.Fields("S0250").Value) = True Then
                        D_UMEI.D0250 = 0
                    Else
                        D_UMEI.D0250 = CInt(.Fields("S0250").Value)
                    End If
                    If IsDBNull(.Fields("S0260").Value) = True Then
                        D_UMEI.D0260 = 0
                    Else
                        D_UMEI.D0260 = CInt(.Fields("S0260").Value)
                    End If
                    If IsDBNull(.Fields("S0270").Value) = True Then
                        D_UMEI.D0270 = 0
                    Else
                        D_UMEI.D0270 = CInt(.Fields("S0270").Value)
                    End If

                    If IsDBNull(.Fields("S1000").Value) = True Then
                        D_UMEI.D1000 = 0
                    Else
                        ' D1000 equals strRECEPT because of the WHERE clause. It is passed
                        ' unchanged to D_UMEI_SYOHOU_TOUJITSU once all other fields of the copy
                        ' are set.
                        D_UMEI.D1000 = CStr(.Fields("S1000").Value)
                    End If
                    If IsDBNull(.Fields("S1010").Value) = True Then
                        D_UMEI.D1010 = 0
                    Else
                        D_UMEI.D1010 = CInt(.Fields("S1010").Value)
                    End If
                    If IsDBNull(.Fields("S1020").Value) = True Then
                        D_UMEI.D1020 = 0
                    Else
                        D_UMEI.D1020 = CInt(.Fields("S1020").Value)
                    End If
                    If IsDBNull(.Fields("S1030").Value) = True Then
                        D_UMEI.D1030 = 0
                    Else
                        D_UMEI.D1030 = CStr(.Fields("S1030").Value)
                    End If
                    If IsDBNull(.Fields("S1040").Value) = True Then
                        D_UMEI.D1040 = 0
                    Else
                        D_UMEI.D1040 = CStr(.Fields("S1040").Value)
                    End If
                    If IsDBNull(.Fields("S1050").Value) = True Then
                        D_UMEI.D1050 = 0
                    Else
                        D_UMEI.D1050 = CStr(.Fields("S1050").Value)
                    End If
                    If IsDBNull(.Fields("S1060").Value) = True Then
                        D_UMEI.D1060 = 0
                    Else
                        D_UMEI.D1060 = CInt(.Fields("S1060").Value)
                    End If
                    If IsDBNull(.Fields("S1070").Value) = True Then
                        D_UMEI.D1070 = 0
                    Else
                        D_UMEI.D1070 = CInt(.Fields("S1070").Value)
                    End If
                    If IsDBNull(.Fields("S1080").Value) = True Then
                        D_UMEI.D1080 = 0
                    Else
                        D_UMEI.D1080 = CInt(.Fields("S1080").Value)
                    End If
                    If IsDBNull(.Fields("S1090").Value) = True Then
                        D_UMEI.D1090 = ""
                    Else
                        D_UMEI.D1090 = CStr(.Fields("S1090").Value)
                    End If
                    If IsDBNull(.Fields("S1100").Value) = True Then
                        D_UMEI.D1100 = ""
                    Else
                        D_UMEI.D1100 = CStr(.Fields("S1100").Value)
                    End If
                    If IsDBNull(.Fields("S1110").Value) = True Then
                        D_UMEI.D1110 = 0
                    Else
                        D_UMEI.D1110 = CInt(.Fields("S1110").Value)
                    End If
                    If IsDBNull(.Fields("S1120").Value) = True Then
                        D_UMEI.D1120 = 0
                    Else
                        D_UMEI.D1120 = CInt(.Fields("S1120").Value)
                    End If
                    If IsDBNull(.Fields("S1130").Value) = True Then
                        D_UMEI.D1130 = ""
                    Else
                        D_UMEI.D1130 = CStr(.Fields("S1130").Value)
                    End If
                    If IsDBNull(.Fields("S1140").Value) = True Then
                        D_UMEI.D1140 = 0
                    Else
                        D_UMEI.D1140 = CInt(.Fields("S1140").Value)
                    End If
                    If IsDBNull(.Fields("S1150").Value) = True Then
                        D_UMEI.D1150 = ""
                    Else
                        D_UMEI.D1150 = CStr(.Fields("S1150").Value)
                    End If
                End With

                '処方箋テーブル更新
                'DM_RZPTのUPDATE
                W_SQL = "UPDATE DM_RZPT SET"
                ' These values come from the shared DM_RZPT record, not from the row just read, so
                ' the caller must fill DM_RZPT before calling.
                W_SQL = W_SQL & " D0230 = '" & Replace(DM_RZPT.D0230, "'", "''") & "'"
                W_SQL = W_SQL & ",D0235 = '" & Replace(DM_RZPT.D0235, "'", "''") & "'"
                ' D0010 is compared as a number, and D0020 as a quoted, escaped string.
                W_SQL = W_SQL & " WHERE D0010 =  " & DM_RZPT.D0010
                W_SQL = W_SQL & "   AND D0020 = '" & Replace(DM_RZPT.D0020, "'", "''") & "'"

                'SQLの実行
                MSTDB.Execute(W_SQL)

				' No transaction is opened here. The update above stays in the database even if
				' a later step returns False. This flag update runs only once the reversal line is stored.
				W_SQL = ""
				W_SQL = W_SQL & "UPDATE D_UMEI"
                W_SQL = W_SQL & "   SET D1090 = '1'"
                ' The key is taken while D_UMEI still holds the source line. The key assignments
                ' below replace these fields with the reversal line's key, so building this
                ' statement after them would flag the wrong row.
                W_SQL = W_SQL & " WHERE D0010 = '" & D_UMEI.D0010 & "'"
                W_SQL = W_SQL & "   AND D0020 =  " & D_UMEI.D0020
                W_SQL = W_SQL & "   AND D0030 =  " & D_UMEI.D0030
                W_SQL = W_SQL & "   AND D0040 =  " & D_UMEI.D0040

                'SQLの実行（赤売上の作成後）
                strFLAG_SQL = W_SQL
				
				'売上データ作成処理
                If AUTO_URIF_SAKUSEI(0) = True Then

                    ' Raises the D_URIF record's D0150 by one and uses it as the new row's D0040.
                    ' For example, a D0150 of 3 becomes 4, and the inserted row gets D0040 = 4.
                    D_URIF.D0150 = D_URIF.D0150 + 1
                    ' Copies D0010 to D0030 from the D_URIF record, so the inserted row sits under
                    ' the key held there after AUTO_URIF_SAKUSEI, not under the source slip.
                    D_UMEI.D0010 = D_URIF.D0010
                    D_UMEI.D0020 = D_URIF.D0020
                    D_UMEI.D0030 = D_URIF.D0030
                    D_UMEI.D0040 = D_URIF.D0150
                    D_UMEI.D0080 = -1
                    D_UMEI.D0090 = D_UMEI.D0090

                    '赤売上（取消）を作成
                    D_UMEI.D0150 = D_UMEI.D0150 * -1
                    ' D0150, D0240 and D0270 are negated; the other loaded values are kept except
                    ' those reassigned around here. For example, a D0270 of 1500 becomes -1500.
                    D_UMEI.D0240 = D_UMEI.D0240 * -1
                    D_UMEI.D0270 = D_UMEI.D0270 * -1

                    ' D1030 and D1040 are taken from the D_URIF record rather than from the source
                    ' row.
                    D_UMEI.D1030 = D_URIF.D1030
                    D_UMEI.D1040 = D_URIF.D1040
                    ' Setting D1090 to '1' means the inserted row itself can never match the
                    ' SELECT above.
                    D_UMEI.D1090 = "1"
					
					' OUTクライアントPOS処理通番の採番
                    D_UMEI_SYOHOU_TOUJITSU(D_UMEI.D1000)
					
                    ' If the insert returns False, the source line keeps D1090 = '0' and is
                    ' matched again on the next call with the same arguments.
                    If D_UMEI_INS() = True Then
                        MSTDB.Execute(strFLAG_SQL)
                        ' D0270 is already negated, so adding it lowers D0420. For example, 5000 +
                        ' (-1500) = 3500, and that value is then copied into D0300, D0350 and
                        ' D0400.
                        D_URIF.D0420 = D_URIF.D0420 + D_UMEI.D0270
                        D_URIF.D0300 = D_URIF.D0420
                        D_URIF.D0350 = D_URIF.D0420
                        D_URIF.D0400 = D_URIF.D0420
                        ' D0410, D0412, D0414 and D0416 reach AUTO_URIF_KOUSIN as zero, whatever
                        ' they held before.
                        D_URIF.D0410 = 0
                        D_URIF.D0412 = 0
                        D_URIF.D0414 = 0
                        D_URIF.D0416 = 0
                        ' By this point the source line is already flagged and the reversal row
                        ' inserted. A failure here or in the next call leaves both in place, and a
                        ' repeat call will not redo them.
                        If AUTO_URIF_KOUSIN(0) = True Then

                            'チェック表のデータを作成（未収金の有無にかかわらずデータを作成するように変更）
                            If MISYU_URIAGE_KOUSIN(intKANJYA, strRECEPT) = False Then
                                ' Returns False because MISYU_URIAGE_KOUSIN failed, after
                                ' AUTO_URIF_KOUSIN has already returned True.
                                Exit Function
                            End If
                        Else
                            ' Returns False because AUTO_URIF_KOUSIN failed, after the flag update
                            ' has already run.
                            Exit Function
                        End If
                    Else
                        ' Returns False because the insert failed; the DM_RZPT update and whatever
                        ' AUTO_URIF_SAKUSEI did are kept.
                        Exit Function
                    End If
                Else
                    ' Returns False when AUTO_URIF_SAKUSEI(0) fails. Of this function's own
                    ' statements, only the DM_RZPT update has run by then.
                    Exit Function
                End If
            End If

			' Reached either when no row matched or when every step in the chain returned True.
			MISYU_URIKAKE_KEIJYO = True

		Catch ex As Exception
			' Logs the message with an empty first argument and this function's name, so the
			' result stays False. Steps that already ran against the database are not undone.
			ERROR_MESSAGE("","MISYU_URIKAKE_KEIJYO",ex.Message)
			
		End Try
		
	End Function
End Module
