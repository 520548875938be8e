' Reads, inserts, updates and deletes rows of the M_ITEM table through the shared MSTDB
' connection, building every SQL statement as concatenated text. M_ITEM_GET_JYOKEN joins M_ITEM
' with a quantity subquery and with M_BUMN, filters by the caller's options, and copies each row
' into the module-level array M_ITEM_TB, with M_ITEM_CNT as the row count. Null columns become ""
' or 0 on the way in. M_ITEM_INS, M_ITEM_UPD and the single-row mode of M_ITEM_DEL take their
' values from the shared record M_ITEM, so callers fill that record first. Each routine returns
' True on success and False after passing the exception message to ERROR_MESSAGE.
Option Strict Off
Option Explicit On
Partial Module mod70MPOSMST

#Region "1.900 [  商品マスタ処理  ]"

    ''' <summary>
    ''' Doubles each single quote so a text value can sit inside a '...' SQL literal; for example
    ''' O'Neil becomes O''Neil. Numeric fields are never passed through here because they are
    ''' written without quotes.
    ''' </summary>
    Private Function M_ITEM_QUOTE(ByVal strVAL As String) As String
        Return Replace(strVAL, "'", "''")
    End Function

    ''' <summary>
    ''' Loads M_ITEM_TB from a filtered query. strKUBUN2 "0" takes every row with D0070 &gt; 0; any
    ''' other value filters on strBUMON. strKUBUN1 "1" matches the first 8 characters of D0120
    ''' against the current M_ITEM.D0120, so M_ITEM must already hold a record. "2" keeps codes
    ''' starting with '2', and any other value adds no filter. strFROM is used only when intJISSEKI
    ''' is 0.
    ''' </summary>
    Public Function M_ITEM_GET_JYOKEN(ByVal strKUBUN1 As String, ByVal strKUBUN2 As String, ByVal strBUMON As String, ByVal strFROM As String, ByVal strSYURYO As Boolean,
            ByVal strBUNRUI1 As String, ByVal strBUNRUI2 As String, ByVal intJISSEKI As Integer) As Boolean
        ' The result stays False unless the whole query and copy loop finish.
        M_ITEM_GET_JYOKEN = False
        Try
            Dim i As Integer
            Dim strSQL As String = ""
            Dim strSEL As String
            Dim strFRM As String
            Dim strJYOKEN As String

            ' intJISSEKI 0 builds the subquery from strFROM; any other value uses
            ' D_ZMEI_JISSEKI_SQL with no arguments. Either text must expose JANCD and SURYO
            ' columns, because the join and the SELECT list refer to them.
            If intJISSEKI = 0 Then
                strFRM = D_UMEI_JISSEKI_SQL(strFROM)
            Else
                strFRM = D_ZMEI_JISSEKI_SQL()
            End If

            strSEL = ""
            ' Both joins are LEFT joins, so items with no matching quantity row or no M_BUMN row
            ' still appear; their SURYO and ZEIKB come back null and are stored as 0 and "". SURYO
            ' is unqualified, so it must exist only in subquery B.
            strSEL = strSEL & "SELECT A.*, SURYO, C.D0050 AS ZEIKB FROM ((M_ITEM A LEFT JOIN (" & strFRM & ") B ON A.D0010 = B.JANCD) LEFT JOIN M_BUMN C ON A.D0070 = C.D0010) "

            strJYOKEN = ""
            ' Exactly one WHERE is emitted in either branch, so every later filter can simply
            ' begin with AND.
            If strKUBUN2 = "0" Then
                strJYOKEN = strSEL & " WHERE A.D0070 > 0"
            Else
                ' CLng throws on an empty or non-numeric strBUMON; the Catch then reports it and
                ' the function returns False with M_ITEM_TB untouched. A value such as "12" is
                ' written unquoted as 12.
                strJYOKEN = strSEL & " WHERE A.D0070 = " & CLng(strBUMON)
            End If

            ' An empty strBUNRUI1 means no D0075 filter; a non-numeric value fails in CLng like
            ' strBUMON.
            If strBUNRUI1 <> "" Then
                strJYOKEN = strJYOKEN & "   AND A.D0075 = " & CLng(strBUNRUI1)
            End If

            ' The literal 全て is treated the same as an empty value, so no D0076 filter is added.
            If strBUNRUI2 <> "" And strBUNRUI2 <> "全て" Then
                strJYOKEN = strJYOKEN & "   AND A.D0076 = " & CLng(strBUNRUI2)
            End If

            Select Case strKUBUN1
                Case "1"
                    ' Left returns the whole string when M_ITEM.D0120 is shorter than 8
                    ' characters. For D0120 "ABCDEFGHIJ" the filter becomes LEFT(A.D0120,8) =
                    ' 'ABCDEFGH'.
                    strJYOKEN = strJYOKEN & " AND LEFT(A.D0120,8) = '" & M_ITEM_QUOTE(Left(M_ITEM.D0120, 8)) & "'"

                Case "2"
                    strJYOKEN = strJYOKEN & " AND LEFT(A.D0010,1) = '2'"
            End Select

            ' When strSYURYO is True no D0110 filter is added. The comparison with SYS_EDATE is
            ' between quoted values, so it follows text order.
            If Not strSYURYO Then
                If intJISSEKI = 0 Then
                    strJYOKEN = strJYOKEN & " AND  A.D0110 >= '" & SYS_EDATE & "'"
                Else
                    ' With the second subquery a row also survives if its SURYO is non-zero. When
                    ' no quantity row matches, B.SURYO is null and B.SURYO <> 0 is unknown, so
                    ' that row survives only through the D0110 test.
                    strJYOKEN = strJYOKEN & " AND (A.D0110 >= '" & SYS_EDATE & "' OR B.SURYO <> 0)"
                End If
            End If

            ' ORDER BY must come after every WHERE part. Setting entry 86 with PARA1 "1" sorts by
            ' D0040; any other value sorts by D0010.
            If M_SYSF_TB(86).PARA1 = "1" Then
                strJYOKEN = strJYOKEN & " ORDER BY A.D0040"
            Else
                strJYOKEN = strJYOKEN & " ORDER BY A.D0010"
            End If

            Call TraceOut(strJYOKEN, 0)

            ' RS_M_ITEM is module-level, which lets the Catch block close it if the copy loop
            ' fails.
            RS_M_ITEM = MSTDB.Execute(strJYOKEN)
            With RS_M_ITEM
                ' i counts the rows copied and is also the index of the next slot.
                i = 0
                Do Until .EOF
                    ' The array grows by one element per row, so after the loop its upper bound is
                    ' M_ITEM_CNT - 1. On an empty result no ReDim runs and the array keeps its
                    ' earlier contents, so readers must bound loops by M_ITEM_CNT, not by the
                    ' array length.
                    ReDim Preserve M_ITEM_TB(i)
                    ' Each column follows the same pattern: null becomes "" for text fields and 0
                    ' for numeric ones. Otherwise the value is assigned with the implicit
                    ' conversion that Option Strict Off allows.
                    If IsDBNull(.Fields("D0010").Value) Then
                        M_ITEM_TB(i).D0010 = ""
                    Else
                        M_ITEM_TB(i).D0010 = .Fields("D0010").Value
                    End If
                    If IsDBNull(.Fields("D0020").Value) Then
                        M_ITEM_TB(i).D0020 = ""
                    Else
                        M_ITEM_TB(i).D0020 = .Fields("D0020").Value
                    End If
                    If IsDBNull(.Fields("D0030").Value) Then
                        M_ITEM_TB(i).D0030 = ""
                    Else
                        M_ITEM_TB(i).D0030 = .Fields("D0030").Value
                    End If
                    If IsDBNull(.Fields("D0040").Value) Then
                        M_ITEM_TB(i).D0040 = ""
                    Else
                        M_ITEM_TB(i).D0040 = .Fields("D0040").Value
                    End If
                    If IsDBNull(.Fields("D0050").Value) Then
                        M_ITEM_TB(i).D0050 = 0
                    Else
                        ' CInt raises an exception for a value outside the Integer range, and the
                        ' Catch then ends the load.
                        M_ITEM_TB(i).D0050 = CInt(.Fields("D0050").Value)
                    End If
                    If IsDBNull(.Fields("D0060").Value) Then
                        M_ITEM_TB(i).D0060 = 0
                    Else
                        M_ITEM_TB(i).D0060 = .Fields("D0060").Value
                    End If
                    If IsDBNull(.Fields("D0070").Value) Then
                        M_ITEM_TB(i).D0070 = 0
                    Else
                        M_ITEM_TB(i).D0070 = .Fields("D0070").Value
                    End If
                    If IsDBNull(.Fields("D0075").Value) Then
                        M_ITEM_TB(i).D0075 = 0
                    Else
                        M_ITEM_TB(i).D0075 = .Fields("D0075").Value
                    End If
                    If IsDBNull(.Fields("D0076").Value) Then
                        M_ITEM_TB(i).D0076 = 0
                    Else
                        M_ITEM_TB(i).D0076 = .Fields("D0076").Value
                    End If
                    '2018/09/03
                    If IsDBNull(.Fields("D0078").Value) Then
                        ' D0078 is also written by M_ITEM_INS and M_ITEM_UPD, so a column added
                        ' here must be added to those statements too.
                        M_ITEM_TB(i).D0078 = 0
                    Else
                        M_ITEM_TB(i).D0078 = .Fields("D0078").Value
                    End If

                    If IsDBNull(.Fields("D0080").Value) Then
                        M_ITEM_TB(i).D0080 = ""
                    Else
                        M_ITEM_TB(i).D0080 = .Fields("D0080").Value
                    End If
                    If IsDBNull(.Fields("D0090").Value) Then
                        M_ITEM_TB(i).D0090 = ""
                    Else
                        M_ITEM_TB(i).D0090 = .Fields("D0090").Value
                    End If
                    If IsDBNull(.Fields("D0100").Value) Then
                        M_ITEM_TB(i).D0100 = ""
                    Else
                        M_ITEM_TB(i).D0100 = .Fields("D0100").Value
                    End If
                    If IsDBNull(.Fields("D0110").Value) Then
                        M_ITEM_TB(i).D0110 = ""
                    Else
                        M_ITEM_TB(i).D0110 = .Fields("D0110").Value
                    End If
                    If IsDBNull(.Fields("D0120").Value) Then
                        M_ITEM_TB(i).D0120 = ""
                    Else
                        M_ITEM_TB(i).D0120 = .Fields("D0120").Value
                    End If
                    If IsDBNull(.Fields("D0130").Value) Then
                        M_ITEM_TB(i).D0130 = ""
                    Else
                        M_ITEM_TB(i).D0130 = .Fields("D0130").Value
                    End If
                    If IsDBNull(.Fields("D0140").Value) Then
                        M_ITEM_TB(i).D0140 = ""
                    Else
                        M_ITEM_TB(i).D0140 = .Fields("D0140").Value
                    End If
                    If IsDBNull(.Fields("D0150").Value) Then
                        M_ITEM_TB(i).D0150 = ""
                    Else
                        M_ITEM_TB(i).D0150 = .Fields("D0150").Value
                    End If
                    If IsDBNull(.Fields("D0160").Value) Then
                        M_ITEM_TB(i).D0160 = ""
                    Else
                        M_ITEM_TB(i).D0160 = .Fields("D0160").Value
                    End If
                    If IsDBNull(.Fields("D0170").Value) Then
                        M_ITEM_TB(i).D0170 = ""
                    Else
                        M_ITEM_TB(i).D0170 = .Fields("D0170").Value
                    End If
                    If IsDBNull(.Fields("D0180").Value) Then
                        M_ITEM_TB(i).D0180 = ""
                    Else
                        M_ITEM_TB(i).D0180 = .Fields("D0180").Value
                    End If
                    If IsDBNull(.Fields("D0190").Value) Then
                        M_ITEM_TB(i).D0190 = ""
                    Else
                        M_ITEM_TB(i).D0190 = .Fields("D0190").Value
                    End If
                    If IsDBNull(.Fields("D0200").Value) Then
                        M_ITEM_TB(i).D0200 = ""
                    Else
                        M_ITEM_TB(i).D0200 = .Fields("D0200").Value
                    End If
                    If IsDBNull(.Fields("D0210").Value) Then
                        M_ITEM_TB(i).D0210 = ""
                    Else
                        M_ITEM_TB(i).D0210 = .Fields("D0210").Value
                    End If
                    If IsDBNull(.Fields("D0220").Value) Then
                        M_ITEM_TB(i).D0220 = ""
                    Else
                        M_ITEM_TB(i).D0220 = .Fields("D0220").Value
                    End If
                    If IsDBNull(.Fields("D0230").Value) Then
                        M_ITEM_TB(i).D0230 = ""
                    Else
                        M_ITEM_TB(i).D0230 = .Fields("D0230").Value
                    End If
                    If IsDBNull(.Fields("D0240").Value) Then
                        M_ITEM_TB(i).D0240 = 0
                    Else
                        ' Converted explicitly with CInt, like D0050.
                        M_ITEM_TB(i).D0240 = CInt(.Fields("D0240").Value)
                    End If
                    If IsDBNull(.Fields("D0250").Value) Then
                        M_ITEM_TB(i).D0250 = 0
                    Else
                        M_ITEM_TB(i).D0250 = .Fields("D0250").Value
                    End If
                    If IsDBNull(.Fields("D0260").Value) Then
                        M_ITEM_TB(i).D0260 = ""
                    Else
                        M_ITEM_TB(i).D0260 = .Fields("D0260").Value
                    End If
                    ' SURYO comes from subquery B and is null whenever no row there matches this
                    ' item's D0010 through JANCD.
                    If IsDBNull(.Fields("SURYO").Value) Then
                        M_ITEM_TB(i).SURYO = 0
                    Else
                        M_ITEM_TB(i).SURYO = .Fields("SURYO").Value
                    End If
                    ' ZEIKB is the alias given to C.D0050 and is null when no M_BUMN row matches
                    ' D0070.
                    If IsDBNull(.Fields("ZEIKB").Value) Then
                        M_ITEM_TB(i).ZEIKB = ""
                    Else
                        M_ITEM_TB(i).ZEIKB = .Fields("ZEIKB").Value
                    End If
                    i = i + 1
                    .MoveNext()
                Loop
            End With
            ' The count is set only after the loop. A failure midway leaves M_ITEM_CNT at its old
            ' value while the first rows of M_ITEM_TB are already overwritten.
            M_ITEM_CNT = i
            RS_M_ITEM.Close()
            RS_M_ITEM = Nothing
            M_ITEM_GET_JYOKEN = True
        Catch ex As Exception
            ' A nonzero State means the recordset is still open, so Close is called only then. It
            ' is cleared in either case.
            If Not RS_M_ITEM Is Nothing Then
                If RS_M_ITEM.State <> 0 Then RS_M_ITEM.Close()
                RS_M_ITEM = Nothing
            End If
            ' The function returns False here, and its value stays as set at the start.
            Call ERROR_MESSAGE("", "M_ITEM_GET_JYOKEN", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Inserts the shared record M_ITEM as one row. The column list and the VALUES list each have
    ''' 29 entries in the same order, and they must stay aligned when a column is added or moved.
    ''' </summary>
    Function M_ITEM_INS() As Boolean
        Dim strSQL As String = ""
        M_ITEM_INS = False

        Try
            ''''SQL文の設定
            strSQL = ""
            strSQL = strSQL & "INSERT INTO M_ITEM"
            strSQL = strSQL & "(D0010"
            strSQL = strSQL & ",D0020"
            strSQL = strSQL & ",D0030"
            strSQL = strSQL & ",D0040"
            strSQL = strSQL & ",D0050"
            strSQL = strSQL & ",D0060"
            strSQL = strSQL & ",D0070"
            strSQL = strSQL & ",D0075"
            strSQL = strSQL & ",D0076"
            '2018/09/03
            strSQL = strSQL & ",D0078"
            strSQL = strSQL & ",D0080"
            strSQL = strSQL & ",D0090"
            strSQL = strSQL & ",D0100"
            strSQL = strSQL & ",D0110"
            strSQL = strSQL & ",D0120"
            strSQL = strSQL & ",D0130"
            strSQL = strSQL & ",D0140"
            strSQL = strSQL & ",D0150"
            strSQL = strSQL & ",D0160"
            strSQL = strSQL & ",D0170"
            strSQL = strSQL & ",D0180"
            strSQL = strSQL & ",D0190"
            strSQL = strSQL & ",D0200"
            strSQL = strSQL & ",D0210"
            strSQL = strSQL & ",D0220"
            strSQL = strSQL & ",D0230"
            strSQL = strSQL & ",D0240"
            strSQL = strSQL & ",D0250"
            strSQL = strSQL & ",D0260"
            strSQL = strSQL & ")"
            strSQL = strSQL & " VALUES "
            ' Text fields are quoted through M_ITEM_QUOTE and wrapped in apostrophes; for example
            ' D0020 "Bob's" is written as 'Bob''s'.
            strSQL = strSQL & "('" & M_ITEM_QUOTE(M_ITEM.D0010) & "'"
            strSQL = strSQL & ",'" & M_ITEM_QUOTE(M_ITEM.D0020) & "'"
            strSQL = strSQL & ",'" & M_ITEM_QUOTE(M_ITEM.D0030) & "'"
            strSQL = strSQL & ",'" & M_ITEM_QUOTE(M_ITEM.D0040) & "'"
            ' Numeric fields are joined as their text form without quotes. If such a field held a
            ' fractional value, its text would follow the current culture's decimal separator.
            strSQL = strSQL & ", " & M_ITEM.D0050
            strSQL = strSQL & ", " & M_ITEM.D0060
            strSQL = strSQL & ", " & M_ITEM.D0070
            strSQL = strSQL & ", " & M_ITEM.D0075
            strSQL = strSQL & ", " & M_ITEM.D0076
            '2018/09/03
            strSQL = strSQL & ", " & M_ITEM.D0078
            strSQL = strSQL & ",'" & M_ITEM_QUOTE(M_ITEM.D0080) & "'"
            strSQL = strSQL & ",'" & M_ITEM_QUOTE(M_ITEM.D0090) & "'"
            strSQL = strSQL & ",'" & M_ITEM_QUOTE(M_ITEM.D0100) & "'"
            strSQL = strSQL & ",'" & M_ITEM_QUOTE(M_ITEM.D0110) & "'"
            strSQL = strSQL & ",'" & M_ITEM_QUOTE(M_ITEM.D0120) & "'"
            strSQL = strSQL & ",'" & M_ITEM_QUOTE(M_ITEM.D0130) & "'"
            strSQL = strSQL & ",'" & M_ITEM_QUOTE(M_ITEM.D0140) & "'"
            strSQL = strSQL & ",'" & M_ITEM_QUOTE(M_ITEM.D0150) & "'"
            strSQL = strSQL & ",'" & M_ITEM_QUOTE(M_ITEM.D0160) & "'"
            strSQL = strSQL & ",'" & M_ITEM_QUOTE(M_ITEM.D0170) & "'"
            strSQL = strSQL & ",'" & M_ITEM_QUOTE(M_ITEM.D0180) & "'"
            strSQL = strSQL & ",'" & M_ITEM_QUOTE(M_ITEM.D0190) & "'"
            strSQL = strSQL & ",'" & M_ITEM_QUOTE(M_ITEM.D0200) & "'"
            strSQL = strSQL & ",'" & M_ITEM_QUOTE(M_ITEM.D0210) & "'"
            strSQL = strSQL & ",'" & M_ITEM_QUOTE(M_ITEM.D0220) & "'"
            strSQL = strSQL & ",'" & M_ITEM_QUOTE(M_ITEM.D0230) & "'"
            strSQL = strSQL & ", " & M_ITEM.D0240
            strSQL = strSQL & ", " & M_ITEM.D0250
            strSQL = strSQL & ",'" & M_ITEM_QUOTE(M_ITEM.D0260) & "'"
            strSQL = strSQL & ")"
            ''''SQL文を実行
            MSTDB.Execute(strSQL)

            ' True is set only if Execute raised no error. Any database error goes to the Catch
            ' block instead.
            M_ITEM_INS = True
        Catch ex As Exception
            ' The full statement is traced only on failure, so the failing SQL can be inspected.
            Call TraceOut(strSQL, 0)
            ' M_ITEM_ERR is overwritten, not appended, with the key, D0020 and the message, each
            ' line ended by CRLF. For example "A1,Tea" becomes "A1,Tea" & vbCrLf & message &
            ' vbCrLf.
            M_ITEM_ERR = M_ITEM.D0010 & "," & M_ITEM.D0020 & vbCrLf & ex.Message & vbCrLf
            Call ERROR_MESSAGE("", "M_ITEM_INS", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Overwrites every column of the row keyed by M_ITEM.D0010 with the values in M_ITEM. The
    ''' affected-row count is not checked, so a key with no matching row still returns True.
    ''' </summary>
    Function M_ITEM_UPD() As Boolean
        Dim strSQL As String = ""
        M_ITEM_UPD = False

        Try
            ''''SQL文の設定
            strSQL = ""
            strSQL = strSQL & "UPDATE M_ITEM"
            strSQL = strSQL & "   SET D0020 = '" & M_ITEM_QUOTE(M_ITEM.D0020) & "'"
            strSQL = strSQL & "     , D0030 = '" & M_ITEM_QUOTE(M_ITEM.D0030) & "'"
            strSQL = strSQL & "     , D0040 = '" & M_ITEM_QUOTE(M_ITEM.D0040) & "'"
            strSQL = strSQL & "     , D0050 =  " & M_ITEM.D0050
            strSQL = strSQL & "     , D0060 =  " & M_ITEM.D0060
            strSQL = strSQL & "     , D0070 =  " & M_ITEM.D0070
            strSQL = strSQL & "     , D0075 =  " & M_ITEM.D0075
            strSQL = strSQL & "     , D0076 =  " & M_ITEM.D0076
            '2018/09/03
            strSQL = strSQL & "     , D0078 =  " & M_ITEM.D0078
            strSQL = strSQL & "     , D0080 = '" & M_ITEM_QUOTE(M_ITEM.D0080) & "'"
            strSQL = strSQL & "     , D0090 = '" & M_ITEM_QUOTE(M_ITEM.D0090) & "'"
            strSQL = strSQL & "     , D0100 = '" & M_ITEM_QUOTE(M_ITEM.D0100) & "'"
            strSQL = strSQL & "     , D0110 = '" & M_ITEM_QUOTE(M_ITEM.D0110) & "'"
            strSQL = strSQL & "     , D0120 = '" & M_ITEM_QUOTE(M_ITEM.D0120) & "'"
            strSQL = strSQL & "     , D0130 = '" & M_ITEM_QUOTE(M_ITEM.D0130) & "'"
            strSQL = strSQL & "     , D0140 = '" & M_ITEM_QUOTE(M_ITEM.D0140) & "'"
            strSQL = strSQL & "     , D0150 = '" & M_ITEM_QUOTE(M_ITEM.D0150) & "'"
            strSQL = strSQL & "     , D0160 = '" & M_ITEM_QUOTE(M_ITEM.D0160) & "'"
            strSQL = strSQL & "     , D0170 = '" & M_ITEM_QUOTE(M_ITEM.D0170) & "'"
            strSQL = strSQL & "     , D0180 = '" & M_ITEM_QUOTE(M_ITEM.D0180) & "'"
            strSQL = strSQL & "     , D0190 = '" & M_ITEM_QUOTE(M_ITEM.D0190) & "'"
            strSQL = strSQL & "     , D0200 = '" & M_ITEM_QUOTE(M_ITEM.D0200) & "'"
            strSQL = strSQL & "     , D0210 = '" & M_ITEM_QUOTE(M_ITEM.D0210) & "'"
            strSQL = strSQL & "     , D0220 = '" & M_ITEM_QUOTE(M_ITEM.D0220) & "'"
            strSQL = strSQL & "     , D0230 = '" & M_ITEM_QUOTE(M_ITEM.D0230) & "'"
            strSQL = strSQL & "     , D0240 =  " & M_ITEM.D0240
            strSQL = strSQL & "     , D0250 =  " & M_ITEM.D0250
            strSQL = strSQL & "     , D0260 = '" & M_ITEM_QUOTE(M_ITEM.D0260) & "'"
            ' D0010 is only the match key and is never changed by this statement. Changing an
            ' item's code needs a delete followed by an insert.
            strSQL = strSQL & " WHERE D0010 = '" & M_ITEM_QUOTE(M_ITEM.D0010) & "'"
            ' Unlike M_ITEM_INS, a short line with the key, D0120 and D0020 is traced before
            ' execution, and the full SQL is traced only on failure.
            Call TraceOut("UPDATE      M_ITEM " & M_ITEM.D0010 & " " & M_ITEM.D0120 & " " & M_ITEM.D0020, 0)

            ''''SQL文を実行
            MSTDB.Execute(strSQL)

            M_ITEM_UPD = True
        Catch ex As Exception
            Call TraceOut(strSQL, 0)
            M_ITEM_ERR = M_ITEM.D0010 & "," & M_ITEM.D0020 & vbCrLf & ex.Message & vbCrLf
            Call ERROR_MESSAGE("", "M_ITEM_UPD", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' The default intBRUI of 0 deletes the single row whose D0010 equals M_ITEM.D0010. Any other
    ''' value deletes every row whose D0070 equals intBRUI. Because 0 selects the single-row mode,
    ''' rows with D0070 = 0 cannot be removed in bulk this way.
    ''' </summary>
    Public Function M_ITEM_DEL(Optional intBRUI As Integer = 0) As Boolean
        M_ITEM_DEL = False
        Try
            Dim strSQL As String = "DELETE FROM M_ITEM WHERE "
            If intBRUI = 0 Then
                strSQL = strSQL & "D0010 = '" & M_ITEM_QUOTE(M_ITEM.D0010) & "'"
            Else
                strSQL = strSQL & "D0070 =  " & intBRUI
            End If
            ' On failure only ERROR_MESSAGE is called. Neither TraceOut nor M_ITEM_ERR is touched,
            ' unlike insert and update.
            MSTDB.Execute(strSQL)
            M_ITEM_DEL = True
        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_ITEM_DEL", ex.Message)
        End Try
    End Function

#End Region

End Module
