' Loads item master rows from MSTDB into module-level variables, replacing each NULL column with
' "" for text members and 0 for numeric ones. M_ITEM_GET_BUMON fills the array M_ITEM_TB and the
' count M_ITEM_CNT with every item whose D0070 equals the given value, each joined to a SURYO
' quantity from the D_UMEI_JISSEKI_SQL subquery. M_ITEM_GET fills the single record M_ITEM for one
' D0010 code. It then sets D0080 and TAXRT through M_BUMN_GET and lets a non-empty D0200 replace
' D0050. Both functions use the shared recordset RS_M_ITEM, return True only after the whole fill
' finishes, and pass exceptions to ERROR_MESSAGE while returning False, so callers read the shared
' variables only after a True result.
Option Strict Off
Option Explicit On


Partial Module mod70MPOSMST

    ''' <summary>
    ''' Loads all items of one D0070 value, ordered by D0040, into M_ITEM_TB with its row count in
    ''' M_ITEM_CNT, adding each item's SURYO from the sales subquery.
    ''' </summary>
    Public Function M_ITEM_GET_BUMON(ByVal strBUMON As Integer) As Boolean
        Dim SQL As String
        Dim SQL_UMEI As String
        Dim W_CNT As Short

        ' The result stays False unless the loop completes, so any exception leaves the caller
        ' with False.
        M_ITEM_GET_BUMON = False
        Try
            '売上明細数を求める
            SQL_UMEI = D_UMEI_JISSEKI_SQL("")

            SQL = ""
            ' The LEFT JOIN keeps items that have no subquery row, and their SURYO arrives as
            ' NULL. If the subquery returns several rows for one JANCD, that item appears once per
            ' row.
            SQL = SQL & "SELECT *, SURYO FROM M_ITEM A LEFT JOIN (" & SQL_UMEI & ") B ON A.D0010 = B.JANCD"
            ' strBUMON is an Integer, so the filter is plain digits, for example 12 gives "WHERE
            ' A.D0070 = 12".
            SQL = SQL & " WHERE A.D0070 = " & strBUMON
            ' This ordering sets the index order of M_ITEM_TB.
            SQL = SQL & " ORDER BY A.D0040"
            RS_M_ITEM = MSTDB.Execute(SQL)
            With RS_M_ITEM
                ' W_CNT is both the next array index and the running row count. It is a Short, so
                ' a 32768th row overflows the increment, the Catch runs, and the function returns
                ' False.
                W_CNT = 0
                Do Until .EOF
                    ' Each row resizes the array to upper bound W_CNT and keeps the earlier rows,
                    ' so after n rows UBound is n-1. With zero rows the array is never touched and
                    ' keeps an earlier call's contents, which is why callers must go by
                    ' M_ITEM_CNT.
                    ReDim Preserve M_ITEM_TB(W_CNT)
                    ' The same NULL-to-default pattern repeats for every column, so M_ITEM_TB
                    ' never holds DBNull.
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        M_ITEM_TB(W_CNT).D0010 = ""
                    Else
                        M_ITEM_TB(W_CNT).D0010 = .Fields("D0010").Value
                    End If
                    If IsDBNull(.Fields("D0020").Value) = True Then
                        M_ITEM_TB(W_CNT).D0020 = ""
                    Else
                        M_ITEM_TB(W_CNT).D0020 = .Fields("D0020").Value
                    End If
                    If IsDBNull(.Fields("D0030").Value) = True Then
                        M_ITEM_TB(W_CNT).D0030 = ""
                    Else
                        M_ITEM_TB(W_CNT).D0030 = .Fields("D0030").Value
                    End If
                    If IsDBNull(.Fields("D0040").Value) = True Then
                        M_ITEM_TB(W_CNT).D0040 = ""
                    Else
                        M_ITEM_TB(W_CNT).D0040 = .Fields("D0040").Value
                    End If
                    If IsDBNull(.Fields("D0050").Value) = True Then
                        M_ITEM_TB(W_CNT).D0050 = 0
                    Else
                        ' CInt rounds a fractional value to the nearest even integer, so 2.5
                        ' becomes 2 and 3.5 becomes 4. A non-numeric value throws and aborts the
                        ' whole load.
                        M_ITEM_TB(W_CNT).D0050 = CInt(.Fields("D0050").Value)
                    End If
                    If IsDBNull(.Fields("D0060").Value) = True Then
                        M_ITEM_TB(W_CNT).D0060 = 0
                    Else
                        ' Without CInt, the value converts implicitly to the member's type because
                        ' Option Strict is Off.
                        M_ITEM_TB(W_CNT).D0060 = .Fields("D0060").Value
                    End If
                    If IsDBNull(.Fields("D0070").Value) = True Then
                        M_ITEM_TB(W_CNT).D0070 = 0
                    Else
                        M_ITEM_TB(W_CNT).D0070 = .Fields("D0070").Value
                    End If
                    If IsDBNull(.Fields("D0075").Value) = True Then
                        M_ITEM_TB(W_CNT).D0075 = 0
                    Else
                        M_ITEM_TB(W_CNT).D0075 = .Fields("D0075").Value
                    End If
                    If IsDBNull(.Fields("D0076").Value) = True Then
                        M_ITEM_TB(W_CNT).D0076 = 0
                    Else
                        M_ITEM_TB(W_CNT).D0076 = .Fields("D0076").Value
                    End If
                    If IsDBNull(.Fields("D0078").Value) = True Then
                        M_ITEM_TB(W_CNT).D0078 = 0
                    Else
                        M_ITEM_TB(W_CNT).D0078 = .Fields("D0078").Value
                    End If
                    ' Here D0080 is taken from the item row itself, whereas M_ITEM_GET fills it
                    ' from the department record.
                    If IsDBNull(.Fields("D0080").Value) = True Then
                        M_ITEM_TB(W_CNT).D0080 = ""
                    Else
                        M_ITEM_TB(W_CNT).D0080 = .Fields("D0080").Value
                    End If
                    If IsDBNull(.Fields("D0090").Value) = True Then
                        M_ITEM_TB(W_CNT).D0090 = ""
                    Else
                        M_ITEM_TB(W_CNT).D0090 = .Fields("D0090").Value
                    End If
                    If IsDBNull(.Fields("D0100").Value) = True Then
                        M_ITEM_TB(W_CNT).D0100 = ""
                    Else
                        M_ITEM_TB(W_CNT).D0100 = .Fields("D0100").Value
                    End If
                    If IsDBNull(.Fields("D0110").Value) = True Then
                        M_ITEM_TB(W_CNT).D0110 = ""
                    Else
                        M_ITEM_TB(W_CNT).D0110 = .Fields("D0110").Value
                    End If
                    If IsDBNull(.Fields("D0120").Value) = True Then
                        M_ITEM_TB(W_CNT).D0120 = ""
                    Else
                        M_ITEM_TB(W_CNT).D0120 = .Fields("D0120").Value
                    End If
                    If IsDBNull(.Fields("D0130").Value) = True Then
                        M_ITEM_TB(W_CNT).D0130 = ""
                    Else
                        M_ITEM_TB(W_CNT).D0130 = .Fields("D0130").Value
                    End If
                    If IsDBNull(.Fields("D0140").Value) = True Then
                        M_ITEM_TB(W_CNT).D0140 = ""
                    Else
                        M_ITEM_TB(W_CNT).D0140 = .Fields("D0140").Value
                    End If
                    If IsDBNull(.Fields("D0150").Value) = True Then
                        M_ITEM_TB(W_CNT).D0150 = ""
                    Else
                        M_ITEM_TB(W_CNT).D0150 = .Fields("D0150").Value
                    End If
                    If IsDBNull(.Fields("D0160").Value) = True Then
                        M_ITEM_TB(W_CNT).D0160 = ""
                    Else
                        M_ITEM_TB(W_CNT).D0160 = .Fields("D0160").Value
                    End If
                    If IsDBNull(.Fields("D0170").Value) = True Then
                        M_ITEM_TB(W_CNT).D0170 = ""
                    Else
                        M_ITEM_TB(W_CNT).D0170 = .Fields("D0170").Value
                    End If
                    If IsDBNull(.Fields("D0180").Value) = True Then
                        M_ITEM_TB(W_CNT).D0180 = ""
                    Else
                        M_ITEM_TB(W_CNT).D0180 = .Fields("D0180").Value
                    End If
                    If IsDBNull(.Fields("D0190").Value) = True Then
                        M_ITEM_TB(W_CNT).D0190 = ""
                    Else
                        M_ITEM_TB(W_CNT).D0190 = .Fields("D0190").Value
                    End If
                    If IsDBNull(.Fields("D0200").Value) = True Then
                        M_ITEM_TB(W_CNT).D0200 = ""
                    Else
                        M_ITEM_TB(W_CNT).D0200 = .Fields("D0200").Value
                    End If
                    If IsDBNull(.Fields("D0210").Value) = True Then
                        M_ITEM_TB(W_CNT).D0210 = ""
                    Else
                        M_ITEM_TB(W_CNT).D0210 = .Fields("D0210").Value
                    End If
                    If IsDBNull(.Fields("D0220").Value) = True Then
                        M_ITEM_TB(W_CNT).D0220 = ""
                    Else
                        M_ITEM_TB(W_CNT).D0220 = .Fields("D0220").Value
                    End If
                    If IsDBNull(.Fields("D0230").Value) = True Then
                        M_ITEM_TB(W_CNT).D0230 = ""
                    Else
                        M_ITEM_TB(W_CNT).D0230 = .Fields("D0230").Value
                    End If
                    If IsDBNull(.Fields("D0240").Value) = True Then
                        M_ITEM_TB(W_CNT).D0240 = 0
                    Else
                        M_ITEM_TB(W_CNT).D0240 = CInt(.Fields("D0240").Value)
                    End If
                    If IsDBNull(.Fields("D0250").Value) = True Then
                        M_ITEM_TB(W_CNT).D0250 = 0
                    Else
                        M_ITEM_TB(W_CNT).D0250 = .Fields("D0250").Value
                    End If
                    If IsDBNull(.Fields("D0260").Value) = True Then
                        M_ITEM_TB(W_CNT).D0260 = ""
                    Else
                        M_ITEM_TB(W_CNT).D0260 = .Fields("D0260").Value
                    End If
                    '販売数量
                    If IsDBNull(.Fields("SURYO").Value) = True Then
                        ' SURYO is 0 both when the item has no matching sales row and when the
                        ' joined quantity is NULL.
                        M_ITEM_TB(W_CNT).SURYO = 0
                    Else
                        M_ITEM_TB(W_CNT).SURYO = .Fields("SURYO").Value
                    End If

                    ' Incrementing after the row is filled keeps W_CNT equal to the number of
                    ' completed rows.
                    W_CNT = W_CNT + 1
                    .MoveNext()
                Loop
                ' The count is published only after the loop ends. An exception mid-loop leaves
                ' M_ITEM_CNT at its previous value while M_ITEM_TB may already have grown, and it
                ' leaves the recordset open.
                M_ITEM_CNT = W_CNT
                .Close()
            End With
            RS_M_ITEM = Nothing

            ' This is reached only when every row converted without error.
            M_ITEM_GET_BUMON = True
        Catch ex As Exception
            ' The function name is passed so the message identifies where the failure happened,
            ' and the result stays False.
            Call ERROR_MESSAGE("", "M_ITEM_GET_BUMON", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Looks up one item by its D0010 code into M_ITEM, then adds the department's D0080 and TAXRT
    ''' and applies the D0200 override to D0050.
    ''' </summary>
    Public Function M_ITEM_GET(ByVal strJANCODE As String) As Boolean
        Dim SQL As String

        M_ITEM_GET = False
        Try
            ' Single quotes in the code are doubled so that the literal stays intact, for example
            ' AB'C becomes 'AB''C'. If several rows share the code, only the first row returned is
            ' read.
            SQL = "SELECT * FROM M_ITEM WHERE M_ITEM.D0010 = '" & Replace(strJANCODE, "'", "''") & "'"
            RS_M_ITEM = MSTDB.Execute(SQL)
            With RS_M_ITEM
                ' When no item matches, the function returns False without an error message.
                ' M_ITEM keeps the previous item's values and RS_M_ITEM is not set to Nothing.
                If .EOF = True Then
                    .Close()
                    Exit Function
                End If
                ' Each column follows the NULL-to-default pattern. D0080 is deliberately absent
                ' from this sequence because it is set from the department lookup below.
                If IsDBNull(.Fields("D0010").Value) = True Then
                    M_ITEM.D0010 = ""
                Else
                    M_ITEM.D0010 = .Fields("D0010").Value
                End If
                If IsDBNull(.Fields("D0020").Value) = True Then
                    M_ITEM.D0020 = ""
                Else
                    M_ITEM.D0020 = .Fields("D0020").Value
                End If
                If IsDBNull(.Fields("D0030").Value) = True Then
                    M_ITEM.D0030 = ""
                Else
                    M_ITEM.D0030 = .Fields("D0030").Value
                End If
                If IsDBNull(.Fields("D0040").Value) = True Then
                    M_ITEM.D0040 = ""
                Else
                    M_ITEM.D0040 = .Fields("D0040").Value
                End If
                If IsDBNull(.Fields("D0050").Value) = True Then
                    M_ITEM.D0050 = 0
                Else
                    M_ITEM.D0050 = CInt(.Fields("D0050").Value)
                End If
                If IsDBNull(.Fields("D0060").Value) = True Then
                    M_ITEM.D0060 = 0
                Else
                    M_ITEM.D0060 = .Fields("D0060").Value
                End If
                If IsDBNull(.Fields("D0070").Value) = True Then
                    M_ITEM.D0070 = 0
                Else
                    M_ITEM.D0070 = .Fields("D0070").Value
                End If
                If IsDBNull(.Fields("D0075").Value) = True Then
                    M_ITEM.D0075 = 0
                Else
                    M_ITEM.D0075 = .Fields("D0075").Value
                End If
                If IsDBNull(.Fields("D0076").Value) = True Then
                    M_ITEM.D0076 = 0
                Else
                    M_ITEM.D0076 = .Fields("D0076").Value
                End If
                If IsDBNull(.Fields("D0078").Value) = True Then
                    M_ITEM.D0078 = 0
                Else
                    M_ITEM.D0078 = .Fields("D0078").Value
                End If
                If IsDBNull(.Fields("D0090").Value) = True Then
                    M_ITEM.D0090 = ""
                Else
                    M_ITEM.D0090 = .Fields("D0090").Value
                End If
                If IsDBNull(.Fields("D0100").Value) = True Then
                    M_ITEM.D0100 = ""
                Else
                    M_ITEM.D0100 = .Fields("D0100").Value
                End If
                If IsDBNull(.Fields("D0110").Value) = True Then
                    M_ITEM.D0110 = ""
                Else
                    M_ITEM.D0110 = .Fields("D0110").Value
                End If
                If IsDBNull(.Fields("D0120").Value) = True Then
                    M_ITEM.D0120 = ""
                Else
                    M_ITEM.D0120 = .Fields("D0120").Value
                End If
                If IsDBNull(.Fields("D0130").Value) = True Then
                    M_ITEM.D0130 = ""
                Else
                    M_ITEM.D0130 = .Fields("D0130").Value
                End If
                If IsDBNull(.Fields("D0140").Value) = True Then
                    M_ITEM.D0140 = ""
                Else
                    M_ITEM.D0140 = .Fields("D0140").Value
                End If
                If IsDBNull(.Fields("D0150").Value) = True Then
                    M_ITEM.D0150 = ""
                Else
                    M_ITEM.D0150 = .Fields("D0150").Value
                End If
                If IsDBNull(.Fields("D0160").Value) = True Then
                    M_ITEM.D0160 = ""
                Else
                    M_ITEM.D0160 = .Fields("D0160").Value
                End If
                If IsDBNull(.Fields("D0170").Value) = True Then
                    M_ITEM.D0170 = ""
                Else
                    M_ITEM.D0170 = .Fields("D0170").Value
                End If
                If IsDBNull(.Fields("D0180").Value) = True Then
                    M_ITEM.D0180 = ""
                Else
                    M_ITEM.D0180 = .Fields("D0180").Value
                End If
                If IsDBNull(.Fields("D0190").Value) = True Then
                    M_ITEM.D0190 = ""
                Else
                    M_ITEM.D0190 = .Fields("D0190").Value
                End If
                If IsDBNull(.Fields("D0200").Value) = True Then
                    M_ITEM.D0200 = ""
                Else
                    M_ITEM.D0200 = .Fields("D0200").Value
                End If
                If IsDBNull(.Fields("D0210").Value) = True Then
                    M_ITEM.D0210 = ""
                Else
                    M_ITEM.D0210 = .Fields("D0210").Value
                End If
                If IsDBNull(.Fields("D0220").Value) = True Then
                    M_ITEM.D0220 = ""
                Else
                    M_ITEM.D0220 = .Fields("D0220").Value
                End If
                If IsDBNull(.Fields("D0230").Value) = True Then
                    M_ITEM.D0230 = ""
                Else
                    M_ITEM.D0230 = .Fields("D0230").Value
                End If
                If IsDBNull(.Fields("D0240").Value) = True Then
                    M_ITEM.D0240 = 0
                Else
                    M_ITEM.D0240 = CInt(.Fields("D0240").Value)
                End If
                If IsDBNull(.Fields("D0250").Value) = True Then
                    M_ITEM.D0250 = 0
                Else
                    M_ITEM.D0250 = .Fields("D0250").Value
                End If
                If IsDBNull(.Fields("D0260").Value) = True Then
                    M_ITEM.D0260 = ""
                Else
                    M_ITEM.D0260 = .Fields("D0260").Value
                End If
                '売上税率
                If M_BUMN_GET(M_ITEM.D0070) = True Then
                    M_ITEM.D0080 = M_BUMN.D0050
                    M_ITEM.TAXRT = M_BUMN.D0070
                Else
                    M_ITEM.D0080 = ""
                    M_ITEM.TAXRT = 0
                End If
                ' A non-empty D0200 replaces D0050 and is then cleared, for example D0050 = 100
                ' and D0200 = "120" give D0050 = 120 and D0200 = "". A non-numeric D0200 makes
                ' CInt throw, so the function returns False with M_ITEM partly filled.
                If M_ITEM.D0200 <> "" Then
                    M_ITEM.D0050 = CInt(M_ITEM.D0200)
                    M_ITEM.D0200 = ""
                End If
                .Close()
            End With
            ' The recordset reference is released only on the success path.
            RS_M_ITEM = Nothing

            ' True signals that every field of M_ITEM, including TAXRT and any D0200 override,
            ' reflects the requested code.
            M_ITEM_GET = True
        Catch ex As Exception
            ' Any conversion or database error ends here and is reported with this function's
            ' name, while M_ITEM may hold a mix of new and old values.
            Call ERROR_MESSAGE("", "M_ITEM_GET", ex.Message)
        End Try
    End Function
End Module
