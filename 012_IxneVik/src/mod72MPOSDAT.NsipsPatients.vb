' Builds SQL text for two operations on the shared MSTDB connection. One inserts the single record
' held in the module-level D_SIPS into table D_SIPS. The other reads DM_KNJA rows, chosen by a
' search mode, into the module-level DM_KNJA_TB array and puts the row count in DM_KNJA_CNT. Both
' functions return True only when every step succeeded; on any exception they report through
' ERROR_MESSAGE and return False rather than rethrow. Values go into the SQL as literals: text has
' each apostrophe doubled and is wrapped in quotes, while numbers are appended as their string
' form.
Option Strict Off
Option Explicit On
Imports ADODB
Partial Module mod72MPOSDAT
    ''' <summary>
    ''' Inserts one row from D_SIPS. The column list and the VALUES list are built in the same
    ''' order, so a column added or removed in one must be matched at the same position in the
    ''' other, or values land in the wrong columns.
    ''' </summary>
    Public Function D_SIPS_INS() As Boolean

        ' The result stays False unless Execute returns without an exception.
        D_SIPS_INS = False
        ' Declared outside Try so the Catch block can trace whatever text had been built when the
        ' failure happened.
        Dim SqlSTRING As String = ""
        Try

            SqlSTRING &= "INSERT INTO D_SIPS"
            SqlSTRING &= "("
            SqlSTRING &= "D0010" '請求処理区分
            SqlSTRING &= ",D0020" '請求先
            SqlSTRING &= ",D0030" '管理番号
            SqlSTRING &= ",D0040" '区分
            SqlSTRING &= ",D0120" '生年月日
            SqlSTRING &= ",D1020" '会員区分
            SqlSTRING &= ",D1030" '入会日
            SqlSTRING &= ",D1040" '入会終了日
            SqlSTRING &= ",D1050" '包括契約日
            SqlSTRING &= ",D1060" '身体状況コード
            SqlSTRING &= ",D1070" '身体状況メモ
            SqlSTRING &= ",D1080" '障害等級
            SqlSTRING &= ",D1090" '日付
            SqlSTRING &= ",D1120" '給付適用区分
            SqlSTRING &= ",D1130" '給付適用日数
            SqlSTRING &= ",D1140" '系列識別子
            SqlSTRING &= ",D1150" '支払系列コード
            SqlSTRING &= ",D1190" '死亡日
            SqlSTRING &= ",D1200" '保印確認日
            SqlSTRING &= ",D1210" '会計年度
            SqlSTRING &= ",D1490"   '介護負担区分
            SqlSTRING &= ",D2020" '取引区分
            SqlSTRING &= ",D2030" '請求区分
            SqlSTRING &= ",D2070" '請求金額
            SqlSTRING &= ",D2080" '殖え請求金額
            SqlSTRING &= ",D2130" '前回請求支払対象月
            SqlSTRING &= ",D2140" '前回殖え請求金額
            SqlSTRING &= ",D2150" '未送金額
            SqlSTRING &= ",D2160" '未送通数
            SqlSTRING &= ",D2170" '前々回請求支払対象月
            SqlSTRING &= ",D2180" '前々回殖え請求金額
            SqlSTRING &= ",D2190" '前々回未送金額
            SqlSTRING &= ",D2200" '前々回未送通数
            SqlSTRING &= ",D2260" '生保払込方法
            SqlSTRING &= ",D2270" '損保払込方法
            SqlSTRING &= ",D5020" '支援金額
            SqlSTRING &= ",D5030" '事故支援金額
            SqlSTRING &= ",D5040" '預託金引当額
            SqlSTRING &= ",D5050" '自己負担額
            SqlSTRING &= ",D5060" '事故対応金
            SqlSTRING &= ",D5070" '対象外金額
            SqlSTRING &= ",D5080" '殖えてる
            SqlSTRING &= ",D5090" '対象外死因区分
            SqlSTRING &= ",D5100" '免責年額適用額
            SqlSTRING &= ",D5110" '免責随時適用額
            SqlSTRING &= ",D5120" '免責適用額
            SqlSTRING &= ",D5130" '免責解約金引き額
            SqlSTRING &= ",D5140" '照会中金額
            SqlSTRING &= ",D5150" '生保控除額
            SqlSTRING &= ",D5160" '損保控除額
            SqlSTRING &= ",D5180" '額控除額
            SqlSTRING &= ",D7010" '最終更新オペレータID 7.0
            SqlSTRING &= ",D7012" '最終更新日時        7.2
            SqlSTRING &= ",D7014" '最終更新プログラムID
            SqlSTRING &= ",D7016" '処理地区            7.6
            SqlSTRING &= ",D7018" '項目区分            7.8
            SqlSTRING &= ")"
            SqlSTRING &= " VALUES "
            ' Text columns have each apostrophe doubled and are wrapped in quotes, so O'Neil
            ' becomes 'O''Neil' and cannot end the literal early.
            SqlSTRING &= "('" & Replace(D_SIPS.D0010, "'", "''") & "'"        '請求処理区分
            SqlSTRING &= ",'" & Replace(D_SIPS.D0020, "'", "''") & "'"        '請求先
            SqlSTRING &= ",'" & Replace(D_SIPS.D0030, "'", "''") & "'"        '管理番号
            ' Numeric columns are appended without quotes; with Option Strict Off the & operator
            ' turns the field into its string form, so a value of 3 adds ", 3".
            SqlSTRING &= ", " & D_SIPS.D0040              '区分
            SqlSTRING &= ",'" & Replace(D_SIPS.D0120, "'", "''") & "'"        '生年月日
            SqlSTRING &= ", " & D_SIPS.D1020              '会員区分
            SqlSTRING &= ",'" & Replace(D_SIPS.D1030, "'", "''") & "'"        '入会日
            SqlSTRING &= ",'" & Replace(D_SIPS.D1040, "'", "''") & "'"        '入会終了日
            SqlSTRING &= ", " & D_SIPS.D1050              '包括契約日
            SqlSTRING &= ", " & D_SIPS.D1060              '身体状況コード
            SqlSTRING &= ",'" & Replace(D_SIPS.D1070, "'", "''") & "'"        '身体状況メモ
            SqlSTRING &= ",'" & Replace(D_SIPS.D1080, "'", "''") & "'"        '障害等級
            SqlSTRING &= ",'" & Replace(D_SIPS.D1090, "'", "''") & "'"        '日付
            SqlSTRING &= ",'" & Replace(D_SIPS.D1120, "'", "''") & "'"        '給付適用区分
            SqlSTRING &= ", " & D_SIPS.D1130              '給付適用日数
            SqlSTRING &= ",'" & Replace(D_SIPS.D1140, "'", "''") & "'"        '系列識別子
            SqlSTRING &= ",'" & Replace(D_SIPS.D1150, "'", "''") & "'"        '支払系列コード
            SqlSTRING &= ",'" & Replace(D_SIPS.D1190, "'", "''") & "'"        '死亡日
            SqlSTRING &= ",'" & Replace(D_SIPS.D1200, "'", "''") & "'"        '保印確認日
            SqlSTRING &= ",'" & Replace(D_SIPS.D1210, "'", "''") & "'"        '会計年度
            SqlSTRING &= ",'" & Replace(D_SIPS.D1490, "'", "''") & "'"          '介護負担区分
            SqlSTRING &= ",'" & Replace(D_SIPS.D2020, "'", "''") & "'"        '取引区分
            SqlSTRING &= ", " & D_SIPS.D2030              '請求区分
            SqlSTRING &= ",'" & Replace(D_SIPS.D2070, "'", "''") & "'"        '請求金額
            SqlSTRING &= ",'" & Replace(D_SIPS.D2080, "'", "''") & "'"        '殖え請求金額
            SqlSTRING &= ",'" & Replace(D_SIPS.D2130, "'", "''") & "'"        '前回請求支払対象月
            SqlSTRING &= ",'" & Replace(D_SIPS.D2140, "'", "''") & "'"        '前回殖え請求金額
            SqlSTRING &= ",'" & Replace(D_SIPS.D2150, "'", "''") & "'"        '未送金額
            SqlSTRING &= ",'" & Replace(D_SIPS.D2160, "'", "''") & "'"        '未送通数
            SqlSTRING &= ",'" & Replace(D_SIPS.D2170, "'", "''") & "'"        '前々回請求支払対象月
            SqlSTRING &= ",'" & Replace(D_SIPS.D2180, "'", "''") & "'"        '前々回殖え請求金額
            SqlSTRING &= ",'" & Replace(D_SIPS.D2190, "'", "''") & "'"        '前々回未送金額
            SqlSTRING &= ",'" & Replace(D_SIPS.D2200, "'", "''") & "'"        '前々回未送通数
            SqlSTRING &= ",'" & Replace(D_SIPS.D2260, "'", "''") & "'"        '生保払込方法
            SqlSTRING &= ",'" & Replace(D_SIPS.D2270, "'", "''") & "'"        '損保払込方法
            SqlSTRING &= ", " & D_SIPS.D5020              '支援金額
            SqlSTRING &= ", " & D_SIPS.D5030              '事故支援金額
            SqlSTRING &= ", " & D_SIPS.D5040              '預託金引当額
            SqlSTRING &= ", " & D_SIPS.D5050              '自己負担額
            SqlSTRING &= ", " & D_SIPS.D5060              '事故対応金
            SqlSTRING &= ", " & D_SIPS.D5070              '対象外金額
            SqlSTRING &= ", " & D_SIPS.D5080              '殖えてる
            SqlSTRING &= ", " & D_SIPS.D5090              '対象外死因区分
            SqlSTRING &= ", " & D_SIPS.D5100              '免責年額適用額
            SqlSTRING &= ", " & D_SIPS.D5110              '免責随時適用額
            SqlSTRING &= ", " & D_SIPS.D5120              '免責適用額
            SqlSTRING &= ", " & D_SIPS.D5130              '免責解約金引き額
            SqlSTRING &= ", " & D_SIPS.D5140              '照会中金額
            SqlSTRING &= ", " & D_SIPS.D5150              '生保控除額
            SqlSTRING &= ", " & D_SIPS.D5160              '損保控除額
            SqlSTRING &= ", " & D_SIPS.D5180              '額控除額
            SqlSTRING &= ",'" & Replace(D_SIPS.D7010, "'", "''") & "'"        '最終更新オペレータID 7.0
            ' D7012 goes in unquoted like the other numeric columns, so its string form must
            ' already be a literal the database accepts for that column.
            SqlSTRING &= ", " & D_SIPS.D7012              '最終更新日時        7.2
            SqlSTRING &= ", " & D_SIPS.D7014              '最終更新プログラムID
            SqlSTRING &= ", " & D_SIPS.D7016              '処理地区            7.6
            SqlSTRING &= ", " & D_SIPS.D7018              '項目区分            7.8
            SqlSTRING &= ")"
            ' The statement is traced before execution only when M_SYSF_TB(1).PARA2 equals "106";
            ' otherwise a successful insert leaves no trace.
            If M_SYSF_TB(1).PARA2 = "106" Then
                TraceOut(SqlSTRING, 0)     '###0059
            End If
            ' Execute runs on the shared MSTDB connection; any error it raises is caught below,
            ' which leaves the result False.
            MSTDB.Execute(SqlSTRING)

            D_SIPS_INS = True

        Catch ex As Exception

            ' On failure the SQL is traced whatever the PARA2 setting, so the failing statement is
            ' recorded before the error message is shown.
            TraceOut(SqlSTRING, 0)     '###0062
            ERROR_MESSAGE("", "D_SIPS_INS", ex.Message)

        End Try

    End Function
#Region "D_KNJA"
#Region "D_KNJA_GETALL"
    ''' <summary>
    ''' Loads DM_KNJA rows into DM_KNJA_TB. strKUBUN picks the filter and strJYOKEN is its value.
    ''' strSENTAKU adds a flag filter only when strKUBUN matches none of the named modes. strTAISYO
    ''' switches the D0270 cutoff.
    ''' </summary>
    Public Function DM_KNJA_GETALL(ByVal strKUBUN As String, ByVal strJYOKEN As String, Optional ByVal strSENTAKU As String = "", Optional ByVal strTAISYO As String = "") As Boolean

        DM_KNJA_GETALL = False

        Try
            Dim strsql As String = ""
            strsql &= "SELECT * FROM DM_KNJA"
            ' Rows with D0010 from 999000 to 999999 inclusive are excluded in every mode.
            strsql &= " WHERE ( D0010 < 999000 OR D0010 > 999999 )"
            ' With no strTAISYO, only rows whose D0270 is '2999/12/31' or NULL are kept. Otherwise
            ' rows whose D0270 compares greater than strTAISYO are kept, so strTAISYO must use the
            ' same text form as the stored values.
            If strTAISYO = "" Then
                strsql &= "   AND (D0270 = '2999/12/31' OR  D0270 IS NULL)"
            Else
                strsql &= "   AND D0270 > '" & Replace(strTAISYO, "'", "''") & "'"
            End If

            Select Case strKUBUN
                Case "SSET"
                    ' CLng throws on a non-numeric strJYOKEN, which lands in the Catch block and
                    ' returns False before any query runs.
                    strsql &= "   AND D0120 = " & CLng(strJYOKEN)
                    strsql &= " ORDER BY D0020, D0021"
                Case "KANA"
                    ' Prefix match: a strJYOKEN of AB finds values starting with AB. A % or _
                    ' inside strJYOKEN still acts as a wildcard, because only apostrophes are
                    ' doubled.
                    strsql &= "   AND D0020 LIKE'" & Replace(strJYOKEN, "'", "''") & "%'"
                    strsql &= " ORDER BY D0020, D0021"
                Case "BDAY"
                    ' SQL Server has no MID function, so SUBSTRING is used there. Both forms take
                    ' four characters from position 5, so a D0050 of ABCDEFGH is compared as EFGH.
                    If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
                        strsql &= "   AND SUBSTRING(D0050,5,4) = '" & Replace(strJYOKEN, "'", "''") & "'"
                    Else
                        strsql &= "   AND MID(D0050,5,4) = '" & Replace(strJYOKEN, "'", "''") & "'"
                    End If
                    strsql &= " ORDER BY D0010"
                Case "KNJA"
                    ' This mode adds no ORDER BY, so row order is whatever the database returns.
                    strsql &= "   AND D0010 = " & CLng(strJYOKEN)
                Case Else
                    ' strSENTAKU values other than 1, 2 or 3, including the default empty string,
                    ' add no extra condition.
                    Select Case strSENTAKU
                        Case "1"
                            strsql &= "   AND D0220 = '1'"
                        Case "2"
                            strsql &= "   AND D0230 = '1'"
                        Case "3"
                            strsql &= "   AND D0280 >  0"
                    End Select
                    strsql &= " ORDER BY D0020, D0021"

            End Select

            ' The recordset is kept in the module-level RS_DM_KNJA so the Catch block can close
            ' it.
            RS_DM_KNJA = MSTDB.Execute(strsql)

            '取得データをセット
            DM_KNJA_CNT = 0
            ' DM_KNJA_CNT is reset before reading. When no row comes back it stays 0 while
            ' DM_KNJA_TB keeps its earlier contents, so callers must bound their reads by the
            ' count.
            With RS_DM_KNJA
                Do Until .EOF
                    '配列数を変える
                    ReDim Preserve DM_KNJA_TB(DM_KNJA_CNT)

                    ' A NULL becomes 0 for numeric fields and an empty string for text fields, so
                    ' callers cannot tell a stored 0 or blank from NULL.
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0010 = 0
                    Else
                        ' With Option Strict Off the field value is converted implicitly to the
                        ' element's type; a value that cannot convert throws and ends the load
                        ' with False.
                        DM_KNJA_TB(DM_KNJA_CNT).D0010 = .Fields("D0010").Value
                    End If

                    If IsDBNull(.Fields("D0020").Value) = True Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0020 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0020 = .Fields("D0020").Value
                    End If

                    If IsDBNull(.Fields("D0021").Value) = True Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0021 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0021 = .Fields("D0021").Value
                    End If

                    If IsDBNull(.Fields("D0030").Value) = True Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0030 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0030 = .Fields("D0030").Value
                    End If

                    If IsDBNull(.Fields("D0040").Value) = True Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0040 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0040 = .Fields("D0040").Value
                    End If

                    If IsDBNull(.Fields("D0050").Value) = True Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0050 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0050 = .Fields("D0050").Value
                    End If

                    If IsDBNull(.Fields("D0060").Value) = True Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0060 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0060 = .Fields("D0060").Value
                    End If

                    If IsDBNull(.Fields("D0061").Value) = True Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0061 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0061 = .Fields("D0061").Value
                    End If

                    If IsDBNull(.Fields("D0070").Value) = True Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0070 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0070 = .Fields("D0070").Value
                    End If

                    If IsDBNull(.Fields("D0080").Value) = True Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0080 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0080 = .Fields("D0080").Value
                    End If

                    If IsDBNull(.Fields("D0085").Value) = True Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0085 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0085 = .Fields("D0085").Value
                    End If

                    If IsDBNull(.Fields("D0120").Value) = True Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0120 = 0
                    Else
                        ' CInt throws when the stored value is outside the Integer range, which
                        ' aborts the load with a False result.
                        DM_KNJA_TB(DM_KNJA_CNT).D0120 = CInt(.Fields("D0120").Value)
                    End If

                    If IsDBNull(.Fields("D0130").Value) = True Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0130 = 0
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0130 = CInt(.Fields("D0130").Value)
                    End If

                    If IsDBNull(.Fields("D0140").Value) = True Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0140 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0140 = .Fields("D0140").Value
                    End If

                    If IsDBNull(.Fields("D0150").Value) = True Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0150 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0150 = .Fields("D0150").Value
                    End If

                    If IsDBNull(.Fields("D0160").Value) = True Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0160 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0160 = .Fields("D0160").Value
                    End If

                    If IsDBNull(.Fields("D0280").Value) = True Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0280 = 0
                    Else
                        ' D0280 passes through CStr before CInt, so a stored 12 ends up as the
                        ' Integer 12; text that is not numeric throws.
                        DM_KNJA_TB(DM_KNJA_CNT).D0280 = CInt(CStr(.Fields("D0280").Value))
                    End If

                    If IsDBNull(.Fields("D0290").Value) = True Then
                        ' D0290 defaults to the text "0" on NULL rather than an empty string.
                        DM_KNJA_TB(DM_KNJA_CNT).D0290 = "0"
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0290 = .Fields("D0290").Value
                    End If

                    If IsDBNull(.Fields("D0300").Value) = True Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0300 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0300 = .Fields("D0300").Value
                    End If

                    If IsDBNull(.Fields("D0310").Value) = True Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0310 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0310 = .Fields("D0310").Value
                    End If

                    If IsDBNull(.Fields("D0320").Value) = True Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0320 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0320 = .Fields("D0320").Value
                    End If

                    If IsDBNull(.Fields("D0330").Value) = True Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0330 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0330 = .Fields("D0330").Value
                    End If

                    If IsDBNull(.Fields("D0340").Value) = True Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0340 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0340 = .Fields("D0340").Value
                    End If

                    ' For a D0010 strictly between 999000 and 999999, D0030 is overwritten with
                    ' M_SSET.D0020 when M_SSET_GET for this row's D0120 returns True; otherwise
                    ' D0030 keeps the stored value.
                    If DM_KNJA_TB(DM_KNJA_CNT).D0010 > 999000 And DM_KNJA_TB(DM_KNJA_CNT).D0010 < 999999 Then
                        If M_SSET_GET(DM_KNJA_TB(DM_KNJA_CNT).D0120) = True Then
                            DM_KNJA_TB(DM_KNJA_CNT).D0030 = M_SSET.D0020
                        End If
                    End If

                    ' The count rises after the move, so the row just filled sits at the old
                    ' count. After three rows, for example, the elements are 0 to 2 and
                    ' DM_KNJA_CNT is 3.
                    .MoveNext()
                    DM_KNJA_CNT = DM_KNJA_CNT + 1
                Loop

                ' Closing here on success means the Catch block only has to handle a recordset
                ' left open by a failure.
                .Close()
            End With


            DM_KNJA_GETALL = True

        Catch ex As Exception

            ' After a failure partway through the loop, DM_KNJA_CNT holds the rows completed so
            ' far, and the last array element may be only partly filled.
            ERROR_MESSAGE("", "DM_KNJA_GETALL", ex.Message)
            ' State is a bit mask, so the open flag is tested with And. Calling Close on a
            ' recordset that is not open would raise again inside the handler.
            If Not RS_DM_KNJA Is Nothing AndAlso (RS_DM_KNJA.State And ObjectStateEnum.adStateOpen) <> 0 Then
                RS_DM_KNJA.Close()
            End If
        End Try
    End Function
#End Region

#End Region

End Module
