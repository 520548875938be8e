' Loads and saves rows of the D_TBAN and D_TANA tables through MSTDB, passing data between the
' database and module-level variables. The readers build SELECT text, run it and copy each row
' into D_TBAN_TB or D_TANA_TB, with the row count in D_TBAN_CNT or D_TANA_CNT, or into the single
' record D_TANA. On the way they replace nulls with defaults and take item name, cost and
' department from M_ITEM through a left join. The writers build an INSERT from the D_TBAN or
' D_TANA record, which the caller must fill first, or an UPDATE or DELETE keyed on D0010 or D0030.
' Every method catches its own exceptions and passes the message with its name to ERROR_MESSAGE;
' the Boolean functions report failure as False, while the Subs return nothing.
Partial Module mod72MPOSDAT
    '----------------------------------------------------------------------
    'D_TBANテーブルからのデータを取得（全件）
    '----------------------------------------------------------------------
    Public Function D_TBAN_PAGE_GETALL(Optional ByVal intPAGE As Integer = 0) As Boolean
        Dim strSQL As String
        Dim i As Int16
        ' Starts as False so that any exception below leaves the function reporting failure; only
        ' the assignment after the loop sets True.
        D_TBAN_PAGE_GETALL = False

        Try
            'SQLの設定
            strSQL = ""
            ' Each column is listed explicitly so that every field read by name below is present,
            ' including the HINME, GENKA and BUMON aliases taken from M_ITEM.
            strSQL = strSQL & "SELECT"
            strSQL = strSQL & "  D_TBAN.D0010"                            'SEQNO
            strSQL = strSQL & ", D_TBAN.D0020"                            '品目コード
            strSQL = strSQL & ", D_TBAN.D0030"                            '単位番号
            strSQL = strSQL & ", D_TBAN.D0040"                            '行番号
            strSQL = strSQL & ", D_TBAN.D0050"                            '棚番号
            strSQL = strSQL & ", D_TBAN.D0060"                            'プリントページ
            strSQL = strSQL & ", D_TBAN.D0070"                            'プライスレス表示
            strSQL = strSQL & ", D_TBAN.D0080"                            '最終棚番号
            strSQL = strSQL & ", D_TBAN.D0090"                            '最終商品名
            strSQL = strSQL & ", D_TBAN.D0100"                            '実棚数
            strSQL = strSQL & ", M_ITEM.D0020 AS HINME"               '品名
            strSQL = strSQL & ", M_ITEM.D0060 AS GENKA"               '原価
            strSQL = strSQL & ", M_ITEM.D0070 AS BUMON"               '部門コード
            ' The LEFT JOIN keeps shelf rows whose item code has no M_ITEM record; for those rows
            ' HINME, GENKA and BUMON come back null and are replaced with defaults further down.
            strSQL = strSQL & "  FROM D_TBAN LEFT JOIN M_ITEM ON D_TBAN.D0020 = M_ITEM.D0010"
            ' Zero (the default) or any negative page skips the filter and loads every row;
            ' intPAGE = 3, for example, appends WHERE D_TBAN.D0060 = 3.
            If intPAGE > 0 Then
                strSQL = strSQL & " WHERE D_TBAN.D0060 = " & intPAGE
            End If
            ' Rows arrive sorted by D0030, then D0040, then D0050, so the array index order
            ' follows that sort.
            strSQL = strSQL & " ORDER BY D_TBAN.D0030, D_TBAN.D0040, D_TBAN.D0050"

            RS_D_TBAN = MSTDB.Execute(strSQL)

            ' i serves both as the next array index and, at the end, as the number of rows loaded.
            i = 0
            With RS_D_TBAN
                Do Until .EOF
                    ' The array grows by one slot per row and keeps earlier rows, so after the
                    ' loop its length equals the count. With no rows this line never runs,
                    ' D_TBAN_TB keeps whatever a previous call left in it, and only D_TBAN_CNT (0)
                    ' shows that the result is empty.
                    ReDim Preserve D_TBAN_TB(i)
                    'SEQNO
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        ' A null column is set to Nothing, which gives the field type's default
                        ' value (0 for a numeric field); the item code instead falls back to an
                        ' empty string.
                        D_TBAN_TB(i).D0010 = Nothing
                    Else
                        D_TBAN_TB(i).D0010 = .Fields("D0010").Value
                    End If
                    '品目コード
                    If IsDBNull(.Fields("D0020").Value) = True Then
                        D_TBAN_TB(i).D0020 = ""
                    Else
                        D_TBAN_TB(i).D0020 = .Fields("D0020").Value
                    End If
                    '単位番号
                    If IsDBNull(.Fields("D0030").Value) = True Then
                        D_TBAN_TB(i).D0030 = Nothing
                    Else
                        D_TBAN_TB(i).D0030 = .Fields("D0030").Value
                    End If
                    '行番号
                    If IsDBNull(.Fields("D0040").Value) = True Then
                        D_TBAN_TB(i).D0040 = Nothing
                    Else
                        D_TBAN_TB(i).D0040 = .Fields("D0040").Value
                    End If
                    '棚番号
                    If IsDBNull(.Fields("D0050").Value) = True Then
                        D_TBAN_TB(i).D0050 = Nothing
                    Else
                        D_TBAN_TB(i).D0050 = .Fields("D0050").Value
                    End If
                    'プリントページ
                    If IsDBNull(.Fields("D0060").Value) = True Then
                        D_TBAN_TB(i).D0060 = Nothing
                    Else
                        D_TBAN_TB(i).D0060 = .Fields("D0060").Value
                    End If
                    'プライスレス表示
                    If IsDBNull(.Fields("D0070").Value) = True Then
                        D_TBAN_TB(i).D0070 = Nothing
                    Else
                        D_TBAN_TB(i).D0070 = .Fields("D0070").Value
                    End If
                    '最終棚番号
                    If IsDBNull(.Fields("D0080").Value) = True Then
                        D_TBAN_TB(i).D0080 = Nothing
                    Else
                        D_TBAN_TB(i).D0080 = .Fields("D0080").Value
                    End If
                    '最終商品名
                    If IsDBNull(.Fields("D0090").Value) = True Then
                        D_TBAN_TB(i).D0090 = Nothing
                    Else
                        D_TBAN_TB(i).D0090 = .Fields("D0090").Value
                    End If
                    '実棚数
                    If IsDBNull(.Fields("D0100").Value) = True Then
                        D_TBAN_TB(i).D0100 = Nothing
                    Else
                        D_TBAN_TB(i).D0100 = .Fields("D0100").Value
                    End If
                    ' A negative shelf count is stored as 0, so -3 becomes 0; counts of zero or
                    ' more pass through unchanged.
                    If D_TBAN_TB(i).D0100 < 0 Then D_TBAN_TB(i).D0100 = 0
                    '品名
                    If IsDBNull(.Fields("HINME").Value) = True Then
                        ' A row whose item code has no M_ITEM match gets a fixed placeholder name
                        ' instead of an empty one.
                        D_TBAN_TB(i).HINME = "マスタ未登録"
                    Else
                        D_TBAN_TB(i).HINME = .Fields("HINME").Value
                    End If
                    '原価
                    If IsDBNull(.Fields("GENKA").Value) = True Then
                        D_TBAN_TB(i).GENKA = 0
                    Else
                        ' Cost is read as a Double and then turned into an Integer by CInt, which
                        ' rounds halves to the even neighbour: 12.5 becomes 12, 13.5 becomes 14
                        ' and 12.6 becomes 13.
                        D_TBAN_TB(i).GENKA = CInt(CDbl(.Fields("GENKA").Value))
                    End If
                    '部門コード
                    If IsDBNull(.Fields("BUMON").Value) = True Then
                        D_TBAN_TB(i).BUMON = 0
                    Else
                        ' The department code passes through CStr and then CInt, so "007" becomes
                        ' 7. A non-numeric value throws, the loop stops and the function returns
                        ' False, leaving the rows read so far in D_TBAN_TB.
                        D_TBAN_TB(i).BUMON = CInt(CStr(.Fields("BUMON").Value))
                    End If
                    i = i + 1
                    .MoveNext()
                Loop
                .Close()
                ' The count is written only on success, so after an exception D_TBAN_CNT still
                ' holds the previous call's value; callers should loop up to D_TBAN_CNT - 1 rather
                ' than to the array bounds.
                D_TBAN_CNT = i
            End With
            D_TBAN_PAGE_GETALL = True
        Catch ex As Exception
            ' A failure can happen before or after the recordset opens, so it is closed only when
            ' it exists and its State is non-zero, that is, not already closed.
            If Not RS_D_TBAN Is Nothing AndAlso RS_D_TBAN.State <> 0 Then RS_D_TBAN.Close()
            ERROR_MESSAGE("", "D_TBAN_PAGE_GETALL", ex.Message)
        End Try
    End Function
    '---------------------------------------------------------------------
    'D_TBANテーブルへのデータの追加
    '---------------------------------------------------------------------
    Public Function D_TBAN_INS() As Boolean
        Dim strSQL As String

        ' Nothing is passed in; the row comes from the module-level D_TBAN record, which the
        ' caller must fill before calling.
        D_TBAN_INS = False
        Try
            strSQL = ""

            strSQL = strSQL & "INSERT INTO D_TBAN"
            strSQL = strSQL & "(D0010"      'SEQNO
            strSQL = strSQL & ",D0020"      '品目コード
            strSQL = strSQL & ",D0030"      '単位番号
            strSQL = strSQL & ",D0040"      '行番号
            strSQL = strSQL & ",D0050"      '棚番号
            strSQL = strSQL & ",D0060"      'プリントページ
            strSQL = strSQL & ",D0070"      'プライスレス表示
            strSQL = strSQL & ",D0080"      '最終棚番号
            strSQL = strSQL & ",D0090"      '最終商品名
            strSQL = strSQL & ",D0100"      '実棚数
            strSQL = strSQL & ")"
            strSQL = strSQL & " VALUES "
            ' The numeric columns are written as bare literals from the record's values; only the
            ' item code is wrapped in quotes.
            strSQL = strSQL & "( " & D_TBAN.D0010     'SEQNO
            ' Each single quote in the item code is doubled so that it stays inside the SQL string
            ' literal: ab'c is sent as 'ab''c'.
            strSQL = strSQL & ",'" & Replace(D_TBAN.D0020, "'", "''") & "'"     '品目コード
            strSQL = strSQL & ", " & D_TBAN.D0030       '単位番号
            strSQL = strSQL & ", " & D_TBAN.D0040       '行番号
            strSQL = strSQL & ", " & D_TBAN.D0050       '棚番号
            strSQL = strSQL & ", " & D_TBAN.D0060       'プリントページ
            strSQL = strSQL & ", " & D_TBAN.D0070       'プライスレス表示
            strSQL = strSQL & ", " & D_TBAN.D0080       '最終棚番号
            strSQL = strSQL & ", " & D_TBAN.D0090       '最終商品名
            strSQL = strSQL & ", " & D_TBAN.D0100       '実棚数
            strSQL = strSQL & ")"

            ' Any error the database raises on the insert, such as a rejected value, ends in the
            ' Catch, and the function returns False.
            MSTDB.Execute(strSQL)
            D_TBAN_INS = True
        Catch ex As Exception
            ERROR_MESSAGE("", "D_TBAN_INS", ex.Message)
        End Try
    End Function
    '----------------------------------------------------------------------
    'D_TBANテーブルへの棚番号の更新
    '----------------------------------------------------------------------
    Public Sub D_TBAN_UPD(ByVal intRENBAN As Integer, ByVal intTANABAN As Integer)
        Dim strSQL As String

        Try
            strSQL = ""
            ' Changes only the shelf number D0050 of the row whose D0010 equals intRENBAN; (15,
            ' 4), for example, produces UPDATE D_TBAN SET D0050 = 4 WHERE D0010 = 15.
            strSQL = strSQL & "UPDATE D_TBAN"
            strSQL = strSQL & "   SET D0050 =  " & intTANABAN
            strSQL = strSQL & " WHERE D0010 =  " & intRENBAN

            ' A D0010 that matches no row updates nothing and raises no error, and as a Sub this
            ' method gives the caller no way to tell success from failure.
            MSTDB.Execute(strSQL)
        Catch ex As Exception
            ERROR_MESSAGE("", "D_TBAN_UPD", ex.Message)
        End Try

    End Sub
    '----------------------------------------------------------------------
    'D_TBANテーブルへの実棚数の更新
    '----------------------------------------------------------------------
    Public Sub D_TBAN_JITTANA_UPD(ByVal intRENBAN As Integer, ByVal intSURYO As Integer)
        Dim strSQL As String

        Try
            strSQL = ""
            ' Follows the same pattern as D_TBAN_UPD but writes the counted quantity D0100. The
            ' value is stored as given, so a negative count is saved and only turned into 0 when
            ' D_TBAN_PAGE_GETALL reads it back.
            strSQL = strSQL & "UPDATE D_TBAN"
            strSQL = strSQL & "   SET D0100 =  " & intSURYO
            strSQL = strSQL & " WHERE D0010 =  " & intRENBAN

            MSTDB.Execute(strSQL)
        Catch ex As Exception
            ERROR_MESSAGE("", "D_TBAN_JITTANA_UPD", ex.Message)
        End Try

    End Sub
    '----------------------------------------------------------------------
    'D_TBANテーブルの削除（選択した担当者番号のみ）
    '----------------------------------------------------------------------
    Public Function D_TBAN_DEL(Optional ByVal strTANABAN As String = "") As Boolean
        Dim strSQL As String

        D_TBAN_DEL = False
        Try
            strSQL = ""
            ' Called without an argument, the statement has no WHERE clause and deletes every row
            ' in D_TBAN.
            strSQL = "DELETE FROM D_TBAN"
            ' A non-empty argument is converted with CLng, so "12" filters on D0030 = 12; text
            ' that is not a number throws before Execute runs, nothing is deleted and the function
            ' returns False.
            If strTANABAN <> "" Then strSQL = strSQL & " WHERE D0030 = " & CLng(strTANABAN)
            MSTDB.Execute(strSQL)
            D_TBAN_DEL = True
        Catch ex As Exception
            ERROR_MESSAGE("", "D_TBAN_DEL", ex.Message)
        End Try

    End Function

    '----------------------------------------------------------------------
    'D_TBANテーブルの削除（選択した明細のみ）
    '----------------------------------------------------------------------
    Public Function D_TBAN_MEISAI_DEL(ByVal intSEQBAN As Integer) As Boolean
        Dim strSQL As String

        D_TBAN_MEISAI_DEL = False
        Try
            strSQL = ""
            ' Deletes the one row keyed by D0010; a number that matches no row still returns True.
            strSQL = "DELETE FROM D_TBAN WHERE D0010 = " & intSEQBAN
            MSTDB.Execute(strSQL)
            D_TBAN_MEISAI_DEL = True
        Catch ex As Exception
            ERROR_MESSAGE("", "D_TBAN_MEISAI_DEL", ex.Message)
        End Try

    End Function

    '---------------------------------------------------------------------
    'D_TANAテーブルからデータを取得
    '---------------------------------------------------------------------
    Public Function D_TANA_GET(ByVal intSEQNO As Integer) As Boolean

        Dim strSQL As String
        D_TANA_GET = False

        Try
            strSQL = ""
            ' With SELECT *, every column name read below must exist in D_TANA exactly as written.
            strSQL = "SELECT * FROM D_TANA WHERE D0010 = " & intSEQNO

            RS_D_TANA = MSTDB.Execute(strSQL)
            With RS_D_TANA
                ' Only the first row is copied into the module-level D_TANA record. When there is
                ' no row, D_TANA is left unchanged and the function returns False, so False means
                ' either not found or an error.
                If .EOF = False Then
                    'SEQNO
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        D_TANA.D0010 = Nothing
                    Else
                        D_TANA.D0010 = .Fields("D0010").Value
                    End If
                    '品目コード
                    If IsDBNull(.Fields("D0020").Value) = True Then
                        D_TANA.D0020 = ""
                    Else
                        D_TANA.D0020 = .Fields("D0020").Value
                    End If
                    '単位番号
                    If IsDBNull(.Fields("D0030").Value) = True Then
                        D_TANA.D0030 = Nothing
                    Else
                        D_TANA.D0030 = .Fields("D0030").Value
                    End If
                    '行番号
                    If IsDBNull(.Fields("D0040").Value) = True Then
                        ' Unlike D_TBAN, the row, shelf, quantity and machine columns here fall
                        ' back to empty strings, which matches D_TANA_INS writing them as quoted
                        ' text.
                        D_TANA.D0040 = ""
                    Else
                        D_TANA.D0040 = .Fields("D0040").Value
                    End If
                    '棚番号
                    If IsDBNull(.Fields("D0050").Value) = True Then
                        D_TANA.D0050 = ""
                    Else
                        D_TANA.D0050 = .Fields("D0050").Value
                    End If
                    '実績数
                    If IsDBNull(.Fields("D0060").Value) = True Then
                        D_TANA.D0060 = ""
                    Else
                        D_TANA.D0060 = .Fields("D0060").Value
                    End If
                    '機械コード
                    If IsDBNull(.Fields("D0070").Value) = True Then
                        D_TANA.D0070 = ""
                    Else
                        D_TANA.D0070 = .Fields("D0070").Value
                    End If
                    '担当者コード
                    If IsDBNull(.Fields("D0080").Value) = True Then
                        D_TANA.D0080 = Nothing
                    Else
                        D_TANA.D0080 = .Fields("D0080").Value
                    End If
                    D_TANA_GET = True
                End If
                .Close()
            End With
        Catch ex As Exception
            ERROR_MESSAGE("", "D_TANA_GET", ex.Message)
        End Try
    End Function
    '----------------------------------------------------------------------
    'D_TANAテーブルからデータを取得（指定された担当者番号ごと）
    '----------------------------------------------------------------------
    Public Function D_TANA_GETALL(Optional ByVal intTANABAN As Integer = 0) As Boolean
        Dim strSQL As String
        Dim i As Int16
        D_TANA_GETALL = False

        ' The count is reset before the Try, so after any failure it reads 0 even though D_TANA_TB
        ' may still hold rows from an earlier call.
        D_TANA_CNT = 0

        Try
            'SQLの設定
            strSQL = ""
            strSQL = strSQL & "SELECT"
            strSQL = strSQL & "  D_TANA.D0010"                                    'SEQNO
            strSQL = strSQL & ", D_TANA.D0020"                                    '品目コード
            strSQL = strSQL & ", D_TANA.D0030"                                    '単位番号
            strSQL = strSQL & ", D_TANA.D0040"                                    '行番号
            strSQL = strSQL & ", D_TANA.D0050"                                    '棚番号
            strSQL = strSQL & ", D_TANA.D0060"                                    '実績数
            strSQL = strSQL & ", D_TANA.D0070"                                    '機械コード
            strSQL = strSQL & ", D_TANA.D0080"                                    '担当者コード
            strSQL = strSQL & ", M_ITEM.D0020 AS HINME"                          '品名
            strSQL = strSQL & ", M_ITEM.D0060 AS GENKA"                          '原価
            strSQL = strSQL & ", M_ITEM.D0070 AS BUMON"                          '部門コード
            strSQL = strSQL & ", M_BUMN.D0150 AS KUBUN"                          '区分
            ' The parentheses apply the first join before the second, so M_BUMN is matched on the
            ' item's department code; a missing item or department leaves the joined columns null.
            strSQL = strSQL & "  FROM (D_TANA LEFT JOIN M_ITEM ON D_TANA.D0020 = M_ITEM.D0010) LEFT JOIN M_BUMN ON M_ITEM.D0070 = M_BUMN.D0010"
            ' A positive value limits the rows to that D0080 code, while 0 or less loads every
            ' row; either way the rows are ordered by D0010.
            If intTANABAN > 0 Then
                strSQL = strSQL & " WHERE D_TANA.D0080 = " & intTANABAN
            End If
            strSQL = strSQL & " ORDER BY D_TANA.D0010"

            RS_D_TANA = MSTDB.Execute(strSQL)

            i = 0
            With RS_D_TANA
                Do Until .EOF
                    ' Grows the array one slot per row, as in D_TBAN_PAGE_GETALL; an empty result
                    ' leaves the array untouched and D_TANA_CNT at 0.
                    ReDim Preserve D_TANA_TB(i)
                    'SEQNO
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        D_TANA_TB(i).D0010 = Nothing
                    Else
                        D_TANA_TB(i).D0010 = .Fields("D0010").Value
                    End If
                    '品目コード
                    If IsDBNull(.Fields("D0020").Value) = True Then
                        D_TANA_TB(i).D0020 = ""
                    Else
                        D_TANA_TB(i).D0020 = .Fields("D0020").Value
                    End If
                    '単位番号
                    If IsDBNull(.Fields("D0030").Value) = True Then
                        D_TANA_TB(i).D0030 = Nothing
                    Else
                        D_TANA_TB(i).D0030 = .Fields("D0030").Value
                    End If
                    '行番号
                    If IsDBNull(.Fields("D0040").Value) = True Then
                        D_TANA_TB(i).D0040 = ""
                    Else
                        D_TANA_TB(i).D0040 = .Fields("D0040").Value
                    End If
                    '棚番号
                    If IsDBNull(.Fields("D0050").Value) = True Then
                        D_TANA_TB(i).D0050 = ""
                    Else
                        D_TANA_TB(i).D0050 = .Fields("D0050").Value
                    End If
                    '実績数
                    If IsDBNull(.Fields("D0060").Value) = True Then
                        D_TANA_TB(i).D0060 = ""
                    Else
                        D_TANA_TB(i).D0060 = .Fields("D0060").Value
                    End If
                    '機械コード
                    If IsDBNull(.Fields("D0070").Value) = True Then
                        D_TANA_TB(i).D0070 = ""
                    Else
                        D_TANA_TB(i).D0070 = .Fields("D0070").Value
                    End If
                    '担当者コード
                    If IsDBNull(.Fields("D0080").Value) = True Then
                        D_TANA_TB(i).D0080 = Nothing
                    Else
                        D_TANA_TB(i).D0080 = .Fields("D0080").Value
                    End If
                    '品名
                    If IsDBNull(.Fields("HINME").Value) = True Then
                        D_TANA_TB(i).HINME = "マスタ未登録"
                    Else
                        D_TANA_TB(i).HINME = .Fields("HINME").Value
                    End If
                    '原価
                    If IsDBNull(.Fields("GENKA").Value) = True Then
                        D_TANA_TB(i).GENKA = 0
                    Else
                        ' Cost and department are stored as read, without the rounding and integer
                        ' conversion that D_TBAN_PAGE_GETALL applies.
                        D_TANA_TB(i).GENKA = .Fields("GENKA").Value
                    End If
                    '部門コード
                    If IsDBNull(.Fields("BUMON").Value) = True Then
                        D_TANA_TB(i).BUMON = ""
                    Else
                        D_TANA_TB(i).BUMON = .Fields("BUMON").Value
                    End If
                    '区分
                    If IsDBNull(.Fields("KUBUN").Value) = True Then
                        ' Empty when either the item or its department record is missing, because
                        ' both joins are LEFT joins.
                        D_TANA_TB(i).KUBUN = ""
                    Else
                        D_TANA_TB(i).KUBUN = .Fields("KUBUN").Value
                    End If
                    i = i + 1
                    .MoveNext()
                Loop
                .Close()
                ' Set only after every row has been copied and the recordset closed, so the count
                ' matches the filled part of D_TANA_TB.
                D_TANA_CNT = i
            End With
            D_TANA_GETALL = True
        Catch ex As Exception
            ERROR_MESSAGE("", "D_TANA_GETALL", ex.Message)
        End Try
    End Function
    '---------------------------------------------------------------------
    'D_TANAテーブルへのデータの追加
    '---------------------------------------------------------------------
    Public Function D_TANA_INS() As Boolean
        Dim strSQL As String

        D_TANA_INS = False
        Try
            strSQL = ""

            ' As in D_TBAN_INS, the values come from the module-level D_TANA record, which must be
            ' filled first, for example by D_TANA_GET.
            strSQL = strSQL & "INSERT INTO D_TANA"
            strSQL = strSQL & "(D0010"
            strSQL = strSQL & ",D0020"
            strSQL = strSQL & ",D0030"
            strSQL = strSQL & ",D0040"
            strSQL = strSQL & ",D0050"
            strSQL = strSQL & ",D0060"
            strSQL = strSQL & ",D0070"
            strSQL = strSQL & ",D0080"
            strSQL = strSQL & ")"

            strSQL = strSQL & " VALUES "

            strSQL = strSQL & "( " & D_TANA.D0010                     'SEQNO
            strSQL = strSQL & ",'" & Replace(D_TANA.D0020, "'", "''") & "'"     '品目コード
            strSQL = strSQL & ", " & D_TANA.D0030                   '単位番号
            ' These four columns are sent as quoted text with their quotes doubled, while D0010,
            ' D0030 and D0080 go in as bare literals.
            strSQL = strSQL & ",'" & Replace(D_TANA.D0040, "'", "''") & "'"     '行番号
            strSQL = strSQL & ",'" & Replace(D_TANA.D0050, "'", "''") & "'"     '棚番号
            strSQL = strSQL & ",'" & Replace(D_TANA.D0060, "'", "''") & "'"     '実績数
            strSQL = strSQL & ",'" & Replace(D_TANA.D0070, "'", "''") & "'"     '機械コード
            strSQL = strSQL & ", " & D_TANA.D0080                   '担当者コード

            strSQL = strSQL & ")"

            MSTDB.Execute(strSQL)

            D_TANA_INS = True
        Catch ex As Exception
            ERROR_MESSAGE("", "D_TANA_INS", ex.Message)
        End Try

    End Function

End Module
