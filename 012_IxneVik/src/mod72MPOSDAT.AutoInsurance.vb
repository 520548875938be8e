' Reads, inserts, updates and deletes rows of D_JBAI, D_JBSK, D_JBST and D_KAIN over the shared
' ADODB connection MSTDB, building each statement by string concatenation. Data moves through
' module-level records (D_JBAI, D_JBSK, D_JBST, D_KAIN) and the arrays D_JBSK_TB and D_JBST_TB
' with their counts. Callers fill a record before calling an INS, DEL or UPD function, and read
' the record or array after a GET function. Each function returns True only when its last step is
' reached; any exception goes to ERROR_MESSAGE and leaves the result False. D_KAIN_INS rebuilds
' D_KAIN for the key taken from SYS_EDATE by copying qualifying rows from DM_RZPT.
Option Strict Off
Option Explicit On

Imports ADODB
Imports System.Math

Partial Module mod72MPOSDAT

	'********************************************************************************
	'*  機能     : 更新处理[D_JBAI] 更新日のみ更新
	'*  機能説明 :
	'*  引数     :
	'*  返送値   : True:OK  False:NG
	'*  機能定義 :
	'*  备  考   :
	'********************************************************************************
    Function D_JBAI_DATE_UPD() As Boolean

        ' The result starts as False, so an exception anywhere in the Try leaves the caller a
        ' failure flag; only the line after Execute turns it True.
        D_JBAI_DATE_UPD = False

        Try

            Dim strSQL As String

            '更新
            strSQL = ""
            strSQL = strSQL & "UPDATE D_JBAI"
            ' Only D0060 is changed. Text values have each single quote doubled so they stay
            ' inside the SQL literal; for example A'1 is sent as 'A''1'.
            strSQL = strSQL & "   SET D0060 = '" & Replace(D_JBAI.D0060, "'", "''") & "'"
            strSQL = strSQL & " WHERE D0010 = '" & Replace(D_JBAI.D0010, "'", "''") & "'" '事業所CD
            ' D0020 and D0025 are concatenated without quotes, so they must hold numeric values
            ' for the WHERE clause to parse.
            strSQL = strSQL & "   AND D0020 =  " & D_JBAI.D0020 '連番
            strSQL = strSQL & "   AND D0025 =  " & D_JBAI.D0025 '連番
            ' The affected row count is not checked, so a key that matches no row still returns
            ' True.
            MSTDB.Execute(strSQL)

            D_JBAI_DATE_UPD = True

        Catch oExcept As Exception

            ' An empty first argument and the function name are passed as context, and the result
            ' stays False.
            ERROR_MESSAGE("", "D_JBAI_DATE_UPD", oExcept.Message)

        End Try

    End Function

	'********************************************************************************
	'*  機能     : 読込
	'*  機能説明 :
	'*  引数     :
	'*  返送値   : True:OK  False:NG
	'*  機能定義 : 文書区分:1:商品券
	'********************************************************************************
    Function D_JBSK_GET(ByVal intJBSK As Integer) As Boolean

        ' False is returned both on an exception and when no row has the given key, so callers
        ' cannot tell these two cases apart from the result.
        D_JBSK_GET = False

        Try

            Dim strSQL As String

            strSQL = ""
            ' The integer key is appended unquoted, giving for example WHERE D0010 = 1.
            strSQL = strSQL & "Select * FROM D_JBSK WHERE D0010 = " & intJBSK
            RS_D_JBSK = MSTDB.Execute(strSQL)

            With RS_D_JBSK

                ' Only the first matching row is read. When none exists, D_JBSK keeps whatever
                ' values it held before the call.
                If .EOF = False Then
                    ' Null columns become 0 or an empty string, so the record never holds DBNull.
                    If IsDBNull(.Fields("D0010").Value) Then
                        D_JBSK.D0010 = 0
                    Else
                        D_JBSK.D0010 = .Fields("D0010").Value '文書区分
                    End If
                    If IsDBNull(.Fields("D0020").Value) Then
                        D_JBSK.D0020 = ""
                    Else
                        D_JBSK.D0020 = .Fields("D0020").Value '多目的コード
                    End If
                    If IsDBNull(.Fields("D0030").Value) Then
                        D_JBSK.D0030 = ""
                    Else
                        D_JBSK.D0030 = .Fields("D0030").Value '多目的略称名
                    End If
                    If IsDBNull(.Fields("D0040").Value) Then
                        D_JBSK.D0040 = ""
                    Else
                        D_JBSK.D0040 = .Fields("D0040").Value '多目的正式名
                    End If

                    ' True is set only when a row was found.
                    D_JBSK_GET = True      'リターン値

                End If

                'クローズ
                .Close()

            End With

            'オブジェクト解放
            RS_D_JBSK = Nothing

        Catch oExcept As Exception

            ERROR_MESSAGE("", "D_JBSK_GET", oExcept.Message)

        End Try

    End Function

	'********************************************************************************
	'*  機能     : 読込
	'*  機能説明 :
	'*  引数     :
	'*  返送値   : True:OK  False:NG
	'*  機能定義 : 文書区分:1:商品券
	'********************************************************************************
    Function D_JBSK_GETALL() As Boolean

        D_JBSK_GETALL = False

        Try

            Dim strSQL As String
            Dim i As Integer

            strSQL = ""
            ' There is no WHERE or ORDER BY, so the order of D_JBSK_TB is whatever order the
            ' database returns.
            strSQL = strSQL & "Select * FROM D_JBSK"
            RS_D_JBSK = MSTDB.Execute(strSQL)

            With RS_D_JBSK

                ' i is both the next free index and the running count of rows copied.
                i = 0
                Do Until .EOF

                    ' ReDim Preserve grows the array by one element per row and keeps the earlier
                    ' entries; three rows give D_JBSK_TB(0) to D_JBSK_TB(2) and a count of 3. On
                    ' an empty table the array is left as it was, so callers should loop by
                    ' D_JBSK_CNT rather than by the array bounds.
                    ReDim Preserve D_JBSK_TB(i)
                    If IsDBNull(.Fields("D0010").Value) Then
                        D_JBSK_TB(i).D0010 = 0
                    Else
                        D_JBSK_TB(i).D0010 = .Fields("D0010").Value '文書区分
                    End If
                    If IsDBNull(.Fields("D0020").Value) Then
                        D_JBSK_TB(i).D0020 = ""
                    Else
                        D_JBSK_TB(i).D0020 = .Fields("D0020").Value '多目的コード
                    End If
                    If IsDBNull(.Fields("D0030").Value) Then
                        D_JBSK_TB(i).D0030 = ""
                    Else
                        D_JBSK_TB(i).D0030 = .Fields("D0030").Value '多目的略称名
                    End If
                    If IsDBNull(.Fields("D0040").Value) Then
                        D_JBSK_TB(i).D0040 = ""
                    Else
                        D_JBSK_TB(i).D0040 = .Fields("D0040").Value '多目的正式名
                    End If

                    i = i + 1
                    .MoveNext()

                Loop

                ' The count is stored only after the loop completes. An exception mid-loop leaves
                ' the array partly grown and D_JBSK_CNT at its old value.
                D_JBSK_CNT = i

                'クローズ
                .Close()

            End With

            'オブジェクト解放
            RS_D_JBSK = Nothing

            ' True is returned even when the table is empty.
            D_JBSK_GETALL = True

        Catch oExcept As Exception

            ERROR_MESSAGE("", "D_JBSK_GETALL", oExcept.Message)

        End Try

    End Function

	'********************************************************************************
	'*  機能     : 挿入処理
	'*  機能説明 :
	'*  引数     :
	'*  返送値   : True:OK  False:NG
	'*  機能定義 :
	'*  备  考   :
	'********************************************************************************
    Function D_JBSK_INS() As Boolean

        Try

            Dim strSQL As String

            strSQL = ""
            ' D0010 is sent unquoted as a number, and the three text columns are quoted with their
            ' single quotes doubled.
            strSQL = strSQL & "INSERT INTO D_JBSK "
            strSQL = strSQL & "( D0010"         '文書区分
            strSQL = strSQL & ", D0020"         '多目的コード
            strSQL = strSQL & ", D0030"         '多目的略称名
            strSQL = strSQL & ", D0040"         '多目的正式名
            strSQL = strSQL & ") VALUES "
            strSQL = strSQL & "(  " & D_JBSK.D0010 '文書区分
            strSQL = strSQL & ", '" & Replace(D_JBSK.D0020, "'", "''") & "'" '	多目的コード
            strSQL = strSQL & ", '" & Replace(D_JBSK.D0030, "'", "''") & "'" '	多目的略称名
            strSQL = strSQL & ", '" & Replace(D_JBSK.D0040, "'", "''") & "'" '	多目的正式名
            strSQL = strSQL & ")"
            MSTDB.Execute(strSQL)

            ' A duplicate key or any other database error goes to the Catch instead, where the
            ' Boolean result keeps its default of False.
            D_JBSK_INS = True

        Catch oExcept As Exception

            ERROR_MESSAGE("", "D_JBSK_INS", oExcept.Message)
        End Try

    End Function

	'********************************************************************************
	'*  機能     : 削除処理
	'*  機能説明 :
	'*  引数     :
	'*  返送値   : True:OK  False:NG
	'*  機能定義 :
	'*  备  考   :
	'********************************************************************************
    Function D_JBSK_DEL() As Boolean

        D_JBSK_DEL = False

        Try

            Dim strSQL As String

            ' Every row whose D0010 equals the current D_JBSK.D0010 is removed, and True is
            ' returned even if none matched.
            strSQL = "DELETE FROM D_JBSK WHERE D0010 = " & D_JBSK.D0010 '文書区分
            MSTDB.Execute(strSQL)

            D_JBSK_DEL = True
            Exit Function
        Catch oExcept As Exception
            ERROR_MESSAGE("", "D_JBSK_DEL", oExcept.Message)

        End Try

    End Function

	'********************************************************************************
	'*  機能     : 読込
	'*  機能説明 :
	'*  引数     :
	'*  返送値   : True:OK  False:NG
	'*  機能定義 :
	'********************************************************************************
    Function D_JBST_GET(ByVal intJBST As Integer) As Boolean

        D_JBST_GET = False

        Try

            Dim strSQL As String

            strSQL = ""
            ' The key is appended unquoted, the same way D_JBSK_GET does it.
            strSQL = strSQL & "Select * FROM D_JBST WHERE D0010 = " & intJBST
            RS_D_JBST = MSTDB.Execute(strSQL)

            With RS_D_JBST

                ' Only the first row is read. On no match the D_JBST record keeps its previous
                ' contents and the result stays False.
                If .EOF = False Then
                    If IsDBNull(.Fields("D0010").Value) Then
                        D_JBST.D0010 = 0
                    Else
                        D_JBST.D0010 = .Fields("D0010").Value '単位コード
                    End If
                    If IsDBNull(.Fields("D0020").Value) Then
                        ' The numeric D0020 defaults to 0 on null, and the text D0030 defaults to
                        ' an empty string.
                        D_JBST.D0020 = 0
                    Else
                        D_JBST.D0020 = .Fields("D0020").Value '単価
                    End If
                    If IsDBNull(.Fields("D0030").Value) Then
                        D_JBST.D0030 = ""
                    Else
                        D_JBST.D0030 = .Fields("D0030").Value '単位名
                    End If
                    D_JBST_GET = True      'リターン値

                End If

                'クローズ
                .Close()

            End With

            'オブジェクト解放
            RS_D_JBST = Nothing

        Catch oExcept As Exception

            ERROR_MESSAGE("", "D_JBST_GET", oExcept.Message)

        End Try

    End Function

	'********************************************************************************
	'*  機能     : 読込
	'*  機能説明 :
	'*  引数     :
	'*  返送値   : True:OK  False:NG
	'*  機能定義 :
	'********************************************************************************
    Function D_JBST_GETALL() As Boolean

        D_JBST_GETALL = False

        Try

            Dim strSQL As String
            Dim i As Integer

            strSQL = ""
            strSQL = strSQL & "Select * FROM D_JBST"
            RS_D_JBST = MSTDB.Execute(strSQL)

            With RS_D_JBST

                i = 0
                Do Until .EOF
                    ' Each row extends D_JBST_TB by one element; D_JBST_CNT, set after the loop,
                    ' is the number of valid entries.
                    ReDim Preserve D_JBST_TB(i)
                    If IsDBNull(.Fields("D0010").Value) Then
                        D_JBST_TB(i).D0010 = 0
                    Else
                        D_JBST_TB(i).D0010 = .Fields("D0010").Value '単位コード
                    End If
                    If IsDBNull(.Fields("D0020").Value) Then
                        D_JBST_TB(i).D0020 = 0
                    Else
                        D_JBST_TB(i).D0020 = .Fields("D0020").Value '単価
                    End If
                    If IsDBNull(.Fields("D0030").Value) Then
                        D_JBST_TB(i).D0030 = ""
                    Else
                        D_JBST_TB(i).D0030 = .Fields("D0030").Value '単位名
                    End If
                    i = i + 1
                    .MoveNext()
                Loop

                D_JBST_CNT = i

                'クローズ
                .Close()

            End With

            'オブジェクト解放
            RS_D_JBST = Nothing

            ' True also covers an empty table, where D_JBST_CNT becomes 0.
            D_JBST_GETALL = True

        Catch oExcept As Exception

            ERROR_MESSAGE("", "D_JBST_GETALL", oExcept.Message)

        End Try

    End Function

	'********************************************************************************
	'*  機能     : 挿入処理
	'*  機能説明 :
	'*  引数     :
	'*  返送値   : True:OK  False:NG
	'*  機能定義 :
	'*  备  考   :
	'********************************************************************************
    Function D_JBST_INS() As Boolean

        Try

            Dim strSQL As String

            strSQL = ""
            strSQL = strSQL & "INSERT INTO D_JBST "
            strSQL = strSQL & "( D0010"     '単位コード
            strSQL = strSQL & ", D0020"     '単価
            strSQL = strSQL & ", D0030"     '単位名
            strSQL = strSQL & ") VALUES "
            strSQL = strSQL & "(  " & D_JBST.D0010 '単位コード
            ' The numeric D0020 is converted with CStr and placed inside quotes, so the database
            ' receives it as a string literal.
            strSQL = strSQL & ", '" & CStr(D_JBST.D0020) & "'" '	単価
            strSQL = strSQL & ", '" & Replace(D_JBST.D0030, "'", "''") & "'" '	単位名
            strSQL = strSQL & ")"
            MSTDB.Execute(strSQL)

            D_JBST_INS = True

        Catch oExcept As Exception

            ERROR_MESSAGE("", "D_JBST_INS", oExcept.Message)
        End Try

    End Function

	'********************************************************************************
	'*  機能     : 削除処理
	'*  機能説明 :
	'*  引数     :
	'*  返送値   : True:OK  False:NG
	'*  機能定義 :
	'*  备  考   :
	'********************************************************************************
    Function D_JBST_DEL() As Boolean

        D_JBST_DEL = False

        Dim strSQL As String

        Try

            ' The delete keys on D_JBST.D0010 only, so the caller must set that field first.
            strSQL = "DELETE FROM D_JBST WHERE D0010 = " & D_JBST.D0010 '単位コード
            MSTDB.Execute(strSQL)

            D_JBST_DEL = True
            Exit Function
        Catch oExcept As Exception
            ERROR_MESSAGE("", "D_JBST_DEL", oExcept.Message)

        End Try

    End Function

	'********************************************************************************
	'*  機能     : 更新処理(挿入)
	'*  機能説明 : 業務系ＤＢに挿入を行う
	'*  引数     :
	'*  返送値   : True:OK  False:NG
	'*  機能定義 :
	'*  备  考   :
	'********************************************************************************
    Function D_KAIN_INS() As Boolean

        D_KAIN_INS = False

        Dim strSQL As String

        strSQL = ""

        Try

            'KAIN処理
            '当月データ削除する
            strSQL = ""
            strSQL = strSQL & "DELETE FROM D_KAIN"
            ' The first six characters of SYS_EDATE form the key. Existing rows for that key are
            ' deleted first, so running the function again replaces that key's data instead of
            ' adding to it. The delete and the inserts run as separate statements, so a failure
            ' during the loop leaves that key with only the rows inserted before the error.
            strSQL = strSQL & " WHERE D0010 = '" & Mid(SYS_EDATE, 1, 6) & "'"
            MSTDB.Execute(strSQL)

            'データ抽出
            strSQL = ""
            strSQL = strSQL & "SELECT D0010, D0020, D0030, D0050, D0060, D0065, D0180, D1080, D1090, D1120"
            strSQL = strSQL & "  FROM DM_RZPT"
            ' Only source rows with D0190 equal to '0' and a nonzero D1080 are copied.
            strSQL = strSQL & " WHERE D0190 = '0' AND D1080 <> 0"
            RS_DM_RZPT = MSTDB.Execute(strSQL)

            With RS_DM_RZPT
                Do Until .EOF
                    ' Every inserted row gets the same key derived from SYS_EDATE.
                    D_KAIN.D0010 = Mid(SYS_EDATE, 1, 6)
                    ' Columns are remapped between tables: source D0010 goes to D0030, D0030 to
                    ' D0070, D0050 to D0040, D0060 to D0050, D0065 to D0060, D0180 to D0080, D1090
                    ' to D0090, D1080 to D0100 and D1120 to D0110.
                    If IsDBNull(.Fields("D0020").Value) Then
                        D_KAIN.D0020 = ""
                    Else
                        D_KAIN.D0020 = .Fields("D0020").Value '集計店No
                    End If
                    If IsDBNull(.Fields("D0010").Value) Then
                        D_KAIN.D0030 = ""
                    Else
                        ' This value is later inserted without quotes, so it has to be numeric
                        ' text for the INSERT to parse.
                        D_KAIN.D0030 = CStr(.Fields("D0010").Value) '事業所CD
                    End If
                    If IsDBNull(.Fields("D0050").Value) Then
                        D_KAIN.D0040 = ""
                    Else
                        D_KAIN.D0040 = .Fields("D0050").Value '辞令番号
                    End If

                    If IsDBNull(.Fields("D0060").Value) Then
                        D_KAIN.D0050 = ""
                    Else
                        D_KAIN.D0050 = .Fields("D0060").Value '名称
                    End If

                    If IsDBNull(.Fields("D0065").Value) Then
                        D_KAIN.D0060 = ""
                    Else
                        D_KAIN.D0060 = CStr(.Fields("D0065").Value) '支払コード
                    End If

                    If IsDBNull(.Fields("D0030").Value) Then
                        D_KAIN.D0070 = ""
                    Else
                        D_KAIN.D0070 = .Fields("D0030").Value '所属名
                    End If

                    If IsDBNull(.Fields("D0180").Value) Then
                        D_KAIN.D0080 = ""
                    Else
                        ' Like D0030, this value is inserted without quotes, so it must be numeric
                        ' text.
                        D_KAIN.D0080 = CStr(.Fields("D0180").Value) '有効期間終了
                    End If

                    If IsDBNull(.Fields("D1090").Value) Then    '会員数
                        D_KAIN.D0090 = 0
                    Else
                        D_KAIN.D0090 = .Fields("D1090").Value
                    End If
                    If IsDBNull(.Fields("D1080").Value) Then    '入会金合計額
                        D_KAIN.D0100 = 0
                    Else
                        D_KAIN.D0100 = .Fields("D1080").Value
                    End If
                    If IsDBNull(.Fields("D1120").Value) Then    '年会費経過表示
                        D_KAIN.D0110 = ""
                    Else
                        D_KAIN.D0110 = .Fields("D1120").Value
                    End If

                    'データ挿入
                    strSQL = ""
                    strSQL = strSQL & "INSERT INTO D_KAIN"
                    strSQL = strSQL & "(D0010"
                    strSQL = strSQL & ",D0020"
                    strSQL = strSQL & ",D0030"
                    strSQL = strSQL & ",D0040"
                    strSQL = strSQL & ",D0050"
                    strSQL = strSQL & ",D0060"
                    strSQL = strSQL & ",D0070"
                    strSQL = strSQL & ",D0080"
                    strSQL = strSQL & ",D0090"
                    strSQL = strSQL & ",D0100"
                    strSQL = strSQL & ",D0110"
                    strSQL = strSQL & ")"
                    strSQL = strSQL & " VALUES "
                    ' Column order here matches the field list above. D0030, D0080, D0090 and
                    ' D0100 go in unquoted, and D0060 is quoted but its single quotes are not
                    ' doubled.
                    strSQL = strSQL & "('" & Replace(D_KAIN.D0010, "'", "''") & "'"
                    strSQL = strSQL & ",'" & Replace(D_KAIN.D0020, "'", "''") & "'"
                    strSQL = strSQL & ", " & D_KAIN.D0030 & ""
                    strSQL = strSQL & ",'" & Replace(D_KAIN.D0040, "'", "''") & "'"
                    strSQL = strSQL & ",'" & Replace(D_KAIN.D0050, "'", "''") & "'"
                    strSQL = strSQL & ",'" & D_KAIN.D0060 & "'"
                    strSQL = strSQL & ",'" & Replace(D_KAIN.D0070, "'", "''") & "'"
                    strSQL = strSQL & ", " & D_KAIN.D0080 & ""
                    strSQL = strSQL & ", " & D_KAIN.D0090 & ""
                    strSQL = strSQL & ", " & D_KAIN.D0100 & ""
                    strSQL = strSQL & ",'" & Replace(D_KAIN.D0110, "'", "''") & "'"
                    strSQL = strSQL & ")"
                    ' One INSERT is issued per source row, reusing the single D_KAIN record for
                    ' each row.
                    MSTDB.Execute(strSQL)

                    .MoveNext()
                Loop

                'クローズ
                .Close()
            End With

            ' True is reached only after every source row has been inserted and the recordset has
            ' been closed.
            D_KAIN_INS = True

        Catch oExcept As Exception

            ' Unlike the other functions, this one passes the module name and prepends the last
            ' SQL text built, so the logged message shows the statement that was being prepared or
            ' run when the error occurred.
            ERROR_MESSAGE("mod72MPOSDAT", "D_KAIN_INS", strSQL & vbCrLf & oExcept.Message)

        End Try

    End Function

End Module
