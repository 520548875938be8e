''' <summary>
''' Copies table rows between an ADO connection and Shift-JIS text files whose fields are separated
''' by "&lt;&gt;": line one names a table, line two lists column names, and each later line holds
''' one row. S_TableToFile_Tenpo writes such a file, S_FileToTable_Tenpo reads one back and updates
''' or inserts each row by its primary key, and S_FileToTable_Honbu inserts every row with an extra
''' leading column. Each method first collects the table's columns from the columns schema rowset
''' into a FieldData array. The writer and the updating loader also flag key columns through
''' S_PrimaryKeySet. Both loaders build literals with S_ValueLiteral and apply a whole file in one
''' transaction.
''' </summary>
Module mod60DB2FILE

    ''' <summary>
    ''' One table column: its name, its OLE DB type code, a key flag and, in the loaders, the
    ''' field's position on the file's header line.
    ''' </summary>
    Structure FieldData
        Dim FieldName As String
        ''' <summary>
        ''' Read from DATA_TYPE (field 11) of the columns schema rowset and compared with adChar and
        ''' adWChar to decide quoting.
        ''' </summary>
        Dim DataType As Integer
        Dim PrimaryKey As Integer
        ''' <summary>
        ''' Zero-based position of the column on the header line, used to pick its value from each
        ''' split data line; for example, header CD&lt;&gt;NAME gives NAME an Index of 1.
        ''' </summary>
        Dim Index As Integer
    End Structure

    Const adSchemaColumns = 4
    Const adSchemaIndexes = 12
    Const adSchemaPrimaryKeys = 28
    Const adSchemaTables = 20

    ''' <summary>
    ''' ADO type code for a fixed-length ANSI character column; only S_FileToTable_Honbu quotes
    ''' values of this type.
    ''' </summary>
    Const adChar = 129

    ''' <summary>
    ''' ADO type code for a fixed-length Unicode character column; both loaders quote values of this
    ''' type.
    ''' </summary>
    Const adWChar = 130

    '// 文字型以外の値をSQLリテラルにする（数値・真偽値はそのまま、それ以外は文字列として囲む）
    Private Function S_ValueLiteral(ByVal InValue As String) As String
        Dim decValue As Decimal
        Dim blnValue As Boolean
        ' NumberStyles.Float with the invariant culture accepts a sign, a period as decimal point
        ' and an exponent, but no thousands separator, so "-12.5" and "1E3" come back unchanged
        ' while "1,000" is quoted.
        If Decimal.TryParse(InValue, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, decValue) Then
            Return InValue
        End If
        ' Boolean.TryParse ignores case and surrounding blanks, so " true " becomes the bare word
        ' True.
        If Boolean.TryParse(InValue, blnValue) Then
            Return If(blnValue, "True", "False")
        End If
        ' Anything else becomes a quoted string with inner quotes doubled, e.g. O'Neil gives
        ' 'O''Neil'.
        Return "'" & Replace(InValue, "'", "''") & "'"
    End Function

    '// テーブルのプライマリキーの項目に PrimaryKey = 1 を立てる（udtTable の先頭 intMaxCnt 項目）
    Private Sub S_PrimaryKeySet(ByVal InDb As ADODB.Connection, ByVal InTable As String, ByVal udtTable() As FieldData, ByVal intMaxCnt As Integer)
        ' The rowset covers every table on the connection; rows are filtered here by TABLE_NAME
        ' (field 2) and matched by COLUMN_NAME (field 3).
        Dim clsRecord As ADODB.Recordset = InDb.OpenSchema(ADODB.SchemaEnum.adSchemaPrimaryKeys)

        Do Until clsRecord.EOF
            '// 今回のテーブル名とレコードセットのテーブル名が同じ場合
            If InTable = clsRecord.Fields(2).Value.ToString Then
                ' The array is passed ByVal, but an array is a reference, so setting an element's
                ' PrimaryKey changes the caller's array; only the first intMaxCnt entries are
                ' searched, and a key column not found there is ignored.
                For ii As Integer = 0 To intMaxCnt - 1
                    If udtTable(ii).FieldName = clsRecord.Fields(3).Value.ToString Then
                        udtTable(ii).PrimaryKey = 1
                        Exit For
                    End If
                Next
            End If
            clsRecord.MoveNext()
        Loop

        clsRecord.Close()
    End Sub

    '/////////////////////////////////////////////////////////
    '// 関数名   :   S_TableToFile_Tenpo
    '// 機能     :   テーブルの内容をファイルへ出力
    '// 引数     :   InFile        :   ファイル名
    '//              InDb          :   DBオブジェクト
    '//              InSelectTable :  出力テーブル
    '//              InSelectSql   : 出力条件
    '//              InOutputTable : 出力先テーブル名
    '// 戻り値   :   エラーコード
    '//////////////////////////////////////////////////////////
    Public Function S_TableToFile_Tenpo(ByVal InFile As String, ByVal InDb As ADODB.Connection, ByVal InSelectTable As String, ByVal InSelectSql As String, ByVal InOutputTable As String, ByRef OutCount As Long) As Integer

        'ローカル変数
        Dim clsRecord As New ADODB.Recordset

        Dim strTable As String

        Dim udtTable() As FieldData

        Dim strSelect As String = ""
        Dim strSql As String


        Dim intMaxCnt As Integer

        Dim intIni As Short

        Dim ii As Integer

        Dim errNo As Integer = 0

        Dim objWriter As System.IO.StreamWriter

        Try

            '// テーブルの情報を読込む
            clsRecord = InDb.OpenSchema(ADODB.SchemaEnum.adSchemaColumns)
            strTable = ""

            '// 今回のテーブル名とレコードセットのテーブル名が同じ場合 
            intIni = 0
            intMaxCnt = 0

            ReDim udtTable(0)

            ' Keeps the columns of InSelectTable in the order the rowset returns them; that order
            ' fixes both the SELECT list and the field order of every line written.
            Do Until clsRecord.EOF
                strTable = clsRecord.Fields(2).Value.ToString
                If InSelectTable = strTable Then
                    ReDim Preserve udtTable(intIni)
                    udtTable(intIni).FieldName = clsRecord.Fields(3).Value.ToString
                    udtTable(intIni).DataType = clsRecord.Fields(11).Value
                    intIni = intIni + 1

                End If

                clsRecord.MoveNext()
            Loop

            clsRecord.Close()
            clsRecord = Nothing

            intMaxCnt = intIni

            '// テーブルのプライマリキー情報を読込む
            S_PrimaryKeySet(InDb, InSelectTable, udtTable, intMaxCnt)

            strSelect = ""
            ' Columns CD and NAME give " CD,NAME"; the leading space comes from the first branch.
            For ii = 0 To intMaxCnt - 1
                If strSelect.Length = 0 Then
                    strSelect = strSelect & " " & udtTable(ii).FieldName
                Else
                    strSelect = strSelect & "," & udtTable(ii).FieldName
                End If
            Next ii

            ' InSelectSql is appended after WHERE as raw SQL, so a caller passes a finished
            ' condition such as CD = '01' without the keyword.
            If InSelectSql.Length <> 0 Then
                strSelect = "SELECT " & strSelect & " FROM " & InSelectTable & " where " & InSelectSql.ToString
            Else
                strSelect = "SELECT " & strSelect & " FROM " & InSelectTable
            End If

            '// レコードセットを生成する
            clsRecord = InDb.Execute(strSelect)

            ' False overwrites any existing file; the loaders read with the same Shift-JIS
            ' encoding.
            objWriter = New System.IO.StreamWriter(InFile, False, System.Text.Encoding.GetEncoding("Shift-JIS"))

            strSql = InOutputTable
            objWriter.WriteLine(strSql)

            ' The header joins the column names with "<>"; the loaders match it by name against
            ' their own table's columns.
            strSql = ""
            For ii = 0 To intMaxCnt - 1
                If strSql.Length = 0 Then
                    strSql = strSql & udtTable(ii).FieldName
                Else
                    strSql = strSql & "<>" & udtTable(ii).FieldName
                End If
            Next ii
            objWriter.WriteLine(strSql)

            ' Rows follow the header's column order; a Null value becomes an empty string through
            ' ToString, which the loaders turn into 0 for columns they do not quote.
            Do Until clsRecord.EOF

                strSql = ""
                For ii = 0 To intMaxCnt - 1
                    If strSql.Length = 0 Then
                        strSql = strSql & clsRecord.Fields(udtTable(ii).FieldName).Value.ToString
                    Else
                        strSql = strSql & "<>" & clsRecord.Fields(udtTable(ii).FieldName).Value.ToString
                    End If
                Next ii

                objWriter.WriteLine(strSql)
                ' OutCount is ByRef and not reset here, so this table's row count is added to
                ' whatever the caller passed in.
                OutCount = OutCount + 1

                clsRecord.MoveNext()

            Loop

            objWriter.Close()
            clsRecord.Close()

            objWriter = Nothing
            clsRecord = Nothing

        Catch ex As Exception
            ' Logs the message and the SELECT text; the returned Err.Number is set by VB from the
            ' caught exception, and a clean run returns 0.
            ERROR_MESSAGE("", "S_TableToFile_Tenpo", ex.Message)
            ERROR_MESSAGE("", "S_TableToFile_Tenpo", strSelect)
            errNo = Err.Number
        Finally
            ' On the normal path both objects were already set to Nothing, so this only closes
            ' what an exception left open.
            If Not objWriter Is Nothing Then
                objWriter.Close()
            End If
            If Not clsRecord Is Nothing AndAlso clsRecord.State <> ADODB.ObjectStateEnum.adStateClosed Then
                clsRecord.Close()
            End If
        End Try

        Return errNo
    End Function

    '/////////////////////////////////////////////////////////
    '// 関数名   :   S_FileToTable_Tenpo
    '// 機能     :   ファイルの内容をテーブルへ出力
    '// 引数     :   InFile        :   ファイル名
    '//              InDb          :   DBオブジェクト
    '// 戻り値   :   エラーコード
    '//////////////////////////////////////////////////////////
    Public Function S_FileToTable_Tenpo(ByVal InFile As String, ByVal InDb As ADODB.Connection) As Integer

        'ローカル変数
        Dim clsRecord As New ADODB.Recordset

        Dim udtTable() As FieldData
        Dim intMaxCnt As Integer


        Dim strSql As String = ""

        Dim intIni As Short

        Dim ii As Integer
        Dim jj As Integer

        Dim errNo As Integer = 0

        Dim objReader As System.IO.StreamReader

        Dim UpdateTable As String
        Dim arrFieldStr() As String
        Dim udtFieldTable() As FieldData

        Dim blnTrans As Boolean = False

        Try

            '//ファイル存在チェック
            If System.IO.File.Exists(InFile) = False Then
                ' A missing file returns -1 without touching the database; the Finally block still
                ' runs but has nothing to close.
                Return (-1)
            End If

            objReader = New System.IO.StreamReader(InFile, System.Text.Encoding.GetEncoding("Shift-JIS"))

            UpdateTable = objReader.ReadLine()

            arrFieldStr = Split(objReader.ReadLine(), "<>")

            '// テーブルの情報を読込む
            clsRecord = InDb.OpenSchema(ADODB.SchemaEnum.adSchemaColumns)

            intIni = 0
            intMaxCnt = 0

            ReDim udtTable(0)

            '// 今回のテーブル名とレコードセットのテーブル名が同じ場合
            While (clsRecord.EOF = False)
                If UpdateTable = clsRecord.Fields(2).Value.ToString Then
                    ReDim Preserve udtTable(intIni)
                    udtTable(intIni).FieldName = clsRecord.Fields(3).Value.ToString
                    udtTable(intIni).DataType = clsRecord.Fields(11).Value
                    intIni = intIni + 1
                End If
                clsRecord.MoveNext()
            End While
            clsRecord.Close()
            clsRecord = Nothing

            intMaxCnt = intIni

            '// テーブルのプライマリキー情報を読込む
            S_PrimaryKeySet(InDb, UpdateTable, udtTable, intMaxCnt)

            ' blnTrans tells the Catch block whether a rollback is needed.
            InDb.BeginTrans()
            blnTrans = True

            Dim line As String = objReader.ReadLine()
            Dim reccount As Integer

            '有効バリューまでループ
            Do Until (line Is Nothing)

                ' Checked inside the loop, so a table with no known columns raises only once a
                ' data line exists; a file with just its two header lines commits nothing and
                ' returns 0.
                If intMaxCnt = 0 Then
                    Throw New System.IO.InvalidDataException(UpdateTable)
                End If

                ' Reset per line because the UPDATE may be skipped, and a count left from the
                ' previous line would then suppress the INSERT.
                reccount = 0

                Dim arrValue As String()

                ' A line with fewer fields than the header makes arrValue(Index) go out of range,
                ' and the exception rolls back every line already applied.
                arrValue = Split(line, "<>")

                intIni = 0

                ReDim udtFieldTable(0)

                '入力ファイルORDERに従う
                For ii = 0 To arrFieldStr.Length - 1
                    '今回のテーブル名とレコードセットのテーブル名が同じ場合
                    For jj = 0 To intMaxCnt - 1
                        ' Header names with no table column are dropped and table columns missing
                        ' from the header are left out of both statements; Index keeps the header
                        ' position so each value comes from the right field.
                        If arrFieldStr(ii) = udtTable(jj).FieldName Then
                            ReDim Preserve udtFieldTable(intIni)
                            udtFieldTable(intIni).FieldName = udtTable(jj).FieldName
                            udtFieldTable(intIni).DataType = udtTable(jj).DataType
                            udtFieldTable(intIni).Index = ii
                            udtFieldTable(intIni).PrimaryKey = udtTable(jj).PrimaryKey
                            intIni = intIni + 1
                            Exit For
                        End If
                    Next jj
                Next ii

                ' Values become literals in place: adWChar values are quoted, an empty value of
                ' any other type becomes 0, and the rest go through S_ValueLiteral, so an adChar
                ' value 007 stays the bare number 007.
                For ii = 0 To udtFieldTable.Length - 1
                    If udtFieldTable(ii).DataType = adWChar Then
                        arrValue(udtFieldTable(ii).Index) = "'" & Replace(arrValue(udtFieldTable(ii).Index), "'", "''") & "'"
                    Else
                        If arrValue(udtFieldTable(ii).Index).Length = 0 Then
                            arrValue(udtFieldTable(ii).Index) = "0"
                        Else
                            arrValue(udtFieldTable(ii).Index) = S_ValueLiteral(arrValue(udtFieldTable(ii).Index))
                        End If
                    End If
                Next

                strSql = ""
                strSql = strSql & "UPDATE " & UpdateTable & " SET "

                Dim strWhere As String = ""
                For ii = 0 To udtFieldTable.Length - 1
                    If ii > 0 Then
                        strSql = strSql & ","
                    End If
                    strSql = strSql & " " & udtFieldTable(ii).FieldName & " = " & arrValue(udtFieldTable(ii).Index).ToString
                    If udtFieldTable(ii).PrimaryKey = 1 Then
                        strWhere = strWhere & If(strWhere.Length = 0, " WHERE ", " AND ") & udtFieldTable(ii).FieldName & " = " & arrValue(udtFieldTable(ii).Index).ToString
                    End If
                Next
                strSql = strSql & strWhere

                'update
                If strWhere.Length > 0 Then
                    InDb.Execute(strSql, reccount)
                End If

                ' Zero affected rows, because no row had that key or no UPDATE ran, leads to an
                ' INSERT of the same columns and values.
                If reccount = 0 Then

                    strSql = ""
                    strSql = strSql & "INSERT INTO " & UpdateTable & "( "

                    For ii = 0 To udtFieldTable.Length - 1
                        If ii = 0 Then
                            strSql = strSql & udtFieldTable(ii).FieldName
                        Else
                            strSql = strSql & "," & udtFieldTable(ii).FieldName
                        End If
                    Next
                    strSql = strSql & ") VALUES( "

                    For ii = 0 To udtFieldTable.Length - 1
                        If ii = 0 Then
                            strSql = strSql & arrValue(udtFieldTable(ii).Index).ToString
                        Else
                            strSql = strSql & "," & arrValue(udtFieldTable(ii).Index).ToString
                        End If
                    Next
                    strSql = strSql & ") "

                    '//SQL実行
                    'insert
                    InDb.Execute(strSql, reccount)

                End If

                line = objReader.ReadLine()

            Loop

            InDb.CommitTrans()
            blnTrans = False

            objReader.Close()

        Catch ex As Exception
            ' Rolls back only if BeginTrans ran, then logs the message and the last SQL text
            ' built.
            If blnTrans Then
                InDb.RollbackTrans()
            End If
            ERROR_MESSAGE("", "S_FileToTable_Tenpo", ex.Message)
            ERROR_MESSAGE("", "S_FileToTable_Tenpo", strSql)
            errNo = Err.Number

        Finally
            If Not objReader Is Nothing Then
                objReader.Close()
            End If
            clsRecord = Nothing
        End Try

        Return errNo
    End Function

    '/////////////////////////////////////////////////////////
    '// 関数名   :   S_FileToTable_Honbu
    '// 機能     :   ファイルの内容をテーブルへ出力
    '// 引数     :   InFile        :   ファイル名
    '//              InDb          :   DBオブジェクト
    '// 戻り値   :   エラーコード
    '//////////////////////////////////////////////////////////
    Public Function S_FileToTable_Honbu(ByVal InFile As String, ByVal InDb As ADODB.Connection,
                                        ByVal InTenpoField As String, ByVal InTenpoCode As String, ByRef OutCount As Long) As Integer

        'ローカル変数
        Dim clsRecord As New ADODB.Recordset

        Dim udtTable() As FieldData
        Dim intMaxCnt As Integer


        Dim strSql As String = ""

        Dim intIni As Short

        Dim ii As Integer
        Dim jj As Integer

        Dim errNo As Integer = 0

        Dim objReader As System.IO.StreamReader

        Dim UpdateTable As String
        Dim arrFieldStr() As String
        Dim udtFieldTable() As FieldData

        Dim reccount As Integer

        Dim blnTrans As Boolean = False

        Try

            '//ファイル存在チェック
            If System.IO.File.Exists(InFile) = False Then
                Return (-1)
            End If

            objReader = New System.IO.StreamReader(InFile, System.Text.Encoding.GetEncoding("Shift-JIS"))

            UpdateTable = objReader.ReadLine()

            arrFieldStr = Split(objReader.ReadLine(), "<>")

            '// テーブルの情報を読込む
            clsRecord = InDb.OpenSchema(ADODB.SchemaEnum.adSchemaColumns)

            intIni = 0
            intMaxCnt = 0

            ReDim udtTable(0)

            '// 今回のテーブル名とレコードセットのテーブル名が同じ場合
            While (clsRecord.EOF = False)
                If UpdateTable = clsRecord.Fields(2).Value.ToString Then
                    ReDim Preserve udtTable(intIni)
                    udtTable(intIni).FieldName = clsRecord.Fields(3).Value.ToString
                    udtTable(intIni).DataType = clsRecord.Fields(11).Value
                    intIni = intIni + 1
                End If
                clsRecord.MoveNext()
            End While
            clsRecord.Close()
            clsRecord = Nothing

            intMaxCnt = intIni

            ' No key flags are read here, since every line is inserted and nothing is updated.
            InDb.BeginTrans()
            blnTrans = True

            Dim line As String = objReader.ReadLine()

            '有効バリューまでループ
            Do Until (line Is Nothing)

                If intMaxCnt = 0 Then
                    Throw New System.IO.InvalidDataException(UpdateTable)
                End If

                reccount = 0

                Dim arrValue As String()

                arrValue = Split(line, "<>")

                intIni = 0

                ReDim udtFieldTable(0)

                '入力ファイルORDERに従う
                For ii = 0 To arrFieldStr.Length - 1
                    '今回のテーブル名とレコードセットのテーブル名が同じ場合
                    For jj = 0 To intMaxCnt - 1
                        If arrFieldStr(ii) = udtTable(jj).FieldName Then
                            ReDim Preserve udtFieldTable(intIni)
                            udtFieldTable(intIni).FieldName = udtTable(jj).FieldName
                            udtFieldTable(intIni).DataType = udtTable(jj).DataType
                            udtFieldTable(intIni).Index = ii
                            intIni = intIni + 1
                        End If
                    Next jj
                Next ii

                For ii = 0 To udtFieldTable.Length - 1
                    ' Both fixed-length character types are quoted here, so adChar 007 is inserted
                    ' as '007'; other empty values become 0.
                    If udtFieldTable(ii).DataType = adChar Or udtFieldTable(ii).DataType = adWChar Then
                        arrValue(udtFieldTable(ii).Index) = "'" & Replace(arrValue(udtFieldTable(ii).Index), "'", "''") & "'"
                    Else
                        If arrValue(udtFieldTable(ii).Index).Length = 0 Then
                            arrValue(udtFieldTable(ii).Index) = "0"
                        Else
                            arrValue(udtFieldTable(ii).Index) = S_ValueLiteral(arrValue(udtFieldTable(ii).Index))
                        End If
                    End If
                Next

                strSql = ""

                ' InTenpoField is always the first column and InTenpoCode is copied into VALUES
                ' unchanged, so a text code must already carry its quotes; field SCD, code '05'
                ' and header CD<>NAME give INSERT INTO T( SCD,CD,NAME) VALUES( '05',...).
                strSql = strSql & "INSERT INTO " & UpdateTable & "( "

                strSql = strSql & InTenpoField
                For ii = 0 To udtFieldTable.Length - 1
                    strSql = strSql & "," & udtFieldTable(ii).FieldName
                Next
                strSql = strSql & ") VALUES( "

                strSql = strSql & InTenpoCode
                For ii = 0 To udtFieldTable.Length - 1
                    strSql = strSql & "," & arrValue(udtFieldTable(ii).Index).ToString
                Next
                strSql = strSql & ") "

                '//SQL実行
                'insert
                InDb.Execute(strSql, reccount)

                ' reccount receives the records affected by the INSERT, so OutCount grows by the
                ' rows actually written, on top of the caller's starting value.
                OutCount = OutCount + reccount

                line = objReader.ReadLine()

            Loop

            InDb.CommitTrans()
            blnTrans = False

            objReader.Close()

        Catch ex As Exception
            If blnTrans Then
                InDb.RollbackTrans()
            End If
            ERROR_MESSAGE("", "S_FileToTable_Honbu", ex.Message)
            ERROR_MESSAGE("", "S_FileToTable_Honbu", strSql)
            errNo = Err.Number

        Finally
            If Not objReader Is Nothing Then
                objReader.Close()
            End If
            clsRecord = Nothing
        End Try

        Return errNo
    End Function

    '開発専用関数
    Public Function MYDB_TO_NEWDB(ByVal InDb As ADODB.Connection, ByVal strTABLENAME As String) As Integer

    End Function

End Module
