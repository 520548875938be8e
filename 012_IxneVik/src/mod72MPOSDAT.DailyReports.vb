' Reads rows of the D_NIPO table whose D0010 falls within a given bound pair into the module-level
' array D_NIPO_TB, and stores the number of rows read in D_NIPO_COUNT. One function copies each
' matching row field by field. The other groups rows and totals D0090 and D0095, and can
' optionally split the groups further by D0025 and D0038. Both functions query through the shared
' connection MSTDB, load into the shared recordset RS_D_NIPO, and return True only when the whole
' loop finishes. On any exception they report through ERROR_MESSAGE and return False. Option
' Strict Off is what lets the Object values of the fields be assigned straight into the typed
' fields of the array.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Module mod72MPOSDAT
    '検査日報の一覧取得
    Public Function D_NIPO_GETALL(ByVal strKIKAN1 As String, ByVal strKIKAN2 As String) As Boolean

        ' The result stays False unless execution reaches the last line of the Try block, so any
        ' exception while querying or copying makes the function return False.
        D_NIPO_GETALL = False

        Try
            Dim strSQL As String

            strSQL = ""
            strSQL = strSQL & "SELECT * FROM D_NIPO"
            ' When both bounds are equal, the query uses a plain equality test; otherwise it uses
            ' an inclusive range. The bounds are quoted as text, so the range follows string
            ' ordering: '0105' lies between '0101' and '0131', but '9' sorts after '10'.
            If strKIKAN1 = strKIKAN2 Then
                ' Each single quote is doubled so that a quote inside a bound stays part of the
                ' SQL literal and does not end it.
                strSQL = strSQL & " WHERE D0010 = '" & Replace(strKIKAN1, "'", "''") & "'"
            Else
                strSQL = strSQL & " WHERE D0010 >= '" & Replace(strKIKAN1, "'", "''") & "'"
                strSQL = strSQL & "   AND D0010 <= '" & Replace(strKIKAN2, "'", "''") & "'"
            End If
            ' This AND depends on both branches above having already opened a WHERE clause. It
            ' keeps every row whose D0015 is not 9. Rows with D0015 = 9 are kept only when D0030
            ' is 7 or 8, so (9, 7) is kept and (9, 5) is dropped.
            strSQL = strSQL & "   AND ((D0015 <> 9) OR (D0015 = 9 AND D0030 = 7) OR (D0015 = 9 AND D0030 = 8))"
            ' This ordering becomes the order of the elements in D_NIPO_TB, since rows are copied
            ' in the order they are read.
            strSQL = strSQL & " ORDER BY D0010, D0015, D0020, D0030"

            ' i is a Short and is incremented once per row. Once 32767 rows have been read, the
            ' next increment throws an overflow, which the Catch block handles like any other
            ' failure.
            Dim i As Short

            ' The recordset is held in the shared RS_D_NIPO, so a second load that runs while this
            ' one is reading would replace it.
            RS_D_NIPO = MSTDB.Execute(strSQL)

            i = 0

            With RS_D_NIPO
                Do Until .EOF
                    ' Each row grows the array by one element and keeps the earlier ones. Only
                    ' indexes up to i are rewritten, so if no rows come back, the array keeps
                    ' whatever it held before, and only D_NIPO_COUNT shows that it is empty.
                    ReDim Preserve D_NIPO_TB(i)

                    ' Every field falls back on NULL, to "" for text fields or to 0 for numeric
                    ' fields, so callers never see DBNull in the array.
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        D_NIPO_TB(i).D0010 = ""
                    Else
                        D_NIPO_TB(i).D0010 = .Fields("D0010").Value
                    End If

                    If IsDBNull(.Fields("D0015").Value) = True Then
                        D_NIPO_TB(i).D0015 = ""
                    Else
                        ' D0015 is passed through CStr, so a numeric 9 in the table is stored as
                        ' the text "9".
                        D_NIPO_TB(i).D0015 = CStr(.Fields("D0015").Value)
                    End If

                    If IsDBNull(.Fields("D0020").Value) = True Then
                        D_NIPO_TB(i).D0020 = 0
                    Else
                        D_NIPO_TB(i).D0020 = .Fields("D0020").Value
                    End If

                    If IsDBNull(.Fields("D0030").Value) = True Then
                        D_NIPO_TB(i).D0030 = 0
                    Else
                        D_NIPO_TB(i).D0030 = .Fields("D0030").Value
                    End If

                    If IsDBNull(.Fields("D0040").Value) = True Then
                        D_NIPO_TB(i).D0040 = 0
                    Else
                        D_NIPO_TB(i).D0040 = .Fields("D0040").Value
                    End If

                    If IsDBNull(.Fields("D0050").Value) = True Then
                        D_NIPO_TB(i).D0050 = 0
                    Else
                        D_NIPO_TB(i).D0050 = .Fields("D0050").Value
                    End If

                    If IsDBNull(.Fields("D0060").Value) = True Then
                        D_NIPO_TB(i).D0060 = 0
                    Else
                        D_NIPO_TB(i).D0060 = .Fields("D0060").Value
                    End If

                    If IsDBNull(.Fields("D0070").Value) = True Then
                        D_NIPO_TB(i).D0070 = ""
                    Else
                        D_NIPO_TB(i).D0070 = .Fields("D0070").Value
                    End If

                    If IsDBNull(.Fields("D0080").Value) = True Then
                        D_NIPO_TB(i).D0080 = ""
                    Else
                        D_NIPO_TB(i).D0080 = .Fields("D0080").Value
                    End If

                    'D0090は内部資料整理番号
                    'Accessの場合、通貨型となっている
                    If IsDBNull(.Fields("D0090").Value) = True Then
                        D_NIPO_TB(i).D0090 = 0
                    Else
                        ' CLng rounds a fractional value to the nearest whole number and sends
                        ' halves to the even neighbour, so 2.5 becomes 2 and 3.5 becomes 4.
                        D_NIPO_TB(i).D0090 = CLng(.Fields("D0090").Value)
                    End If

                    If IsDBNull(.Fields("D0095").Value) = True Then
                        D_NIPO_TB(i).D0095 = 0
                    Else
                        D_NIPO_TB(i).D0095 = .Fields("D0095").Value
                    End If

                    If IsDBNull(.Fields("D0100").Value) = True Then
                        D_NIPO_TB(i).D0100 = ""
                    Else
                        D_NIPO_TB(i).D0100 = .Fields("D0100").Value
                    End If

                    If IsDBNull(.Fields("D0105").Value) = True Then
                        D_NIPO_TB(i).D0105 = ""
                    Else
                        D_NIPO_TB(i).D0105 = .Fields("D0105").Value
                    End If

                    If IsDBNull(.Fields("D0110").Value) = True Then
                        D_NIPO_TB(i).D0110 = ""
                    Else
                        D_NIPO_TB(i).D0110 = .Fields("D0110").Value
                    End If

                    If IsDBNull(.Fields("D0115").Value) = True Then
                        D_NIPO_TB(i).D0115 = ""
                    Else
                        D_NIPO_TB(i).D0115 = .Fields("D0115").Value
                    End If

                    If IsDBNull(.Fields("D0120").Value) = True Then
                        D_NIPO_TB(i).D0120 = ""
                    Else
                        D_NIPO_TB(i).D0120 = .Fields("D0120").Value
                    End If

                    If IsDBNull(.Fields("D0125").Value) = True Then
                        D_NIPO_TB(i).D0125 = ""
                    Else
                        D_NIPO_TB(i).D0125 = .Fields("D0125").Value
                    End If

                    If IsDBNull(.Fields("D0130").Value) = True Then
                        D_NIPO_TB(i).D0130 = ""
                    Else
                        D_NIPO_TB(i).D0130 = .Fields("D0130").Value
                    End If

                    If IsDBNull(.Fields("D0135").Value) = True Then
                        D_NIPO_TB(i).D0135 = ""
                    Else
                        D_NIPO_TB(i).D0135 = .Fields("D0135").Value
                    End If

                    If IsDBNull(.Fields("D0140").Value) = True Then
                        D_NIPO_TB(i).D0140 = ""
                    Else
                        D_NIPO_TB(i).D0140 = .Fields("D0140").Value
                    End If

                    If IsDBNull(.Fields("D0150").Value) = True Then
                        D_NIPO_TB(i).D0150 = ""
                    Else
                        D_NIPO_TB(i).D0150 = .Fields("D0150").Value
                    End If

                    If IsDBNull(.Fields("D0160").Value) = True Then
                        D_NIPO_TB(i).D0160 = ""
                    Else
                        D_NIPO_TB(i).D0160 = .Fields("D0160").Value
                    End If

                    'レコードカウンタのインクリメント
                    i = i + 1

                    ' Without this advance, EOF would never turn True and the loop would never
                    ' end.
                    .MoveNext()
                Loop

                ' The count is written only after the loop completes. If an exception stops the
                ' loop partway, D_NIPO_COUNT keeps its previous value while the front of the array
                ' may already hold new rows.
                D_NIPO_COUNT = i

                .Close()
            End With

            D_NIPO_GETALL = True

        Catch ex As Exception
            Call ERROR_MESSAGE("", "D_NIPO_GETALL", ex.Message)
            If Not RS_D_NIPO Is Nothing AndAlso RS_D_NIPO.State <> ObjectStateEnum.adStateClosed Then
                ' The recordset is closed only if it exists and is still open, because the failure
                ' may have come from Execute before any recordset was assigned, or after it had
                ' already been closed.
                RS_D_NIPO.Close()
            End If
        End Try
    End Function

    '検査日報の一覧取得
    Public Function D_NIPO_SIWAKE_GETALL(ByVal strKIKAN1 As String, ByVal strKIKAN2 As String, Optional ByVal strKUBUN1 As String = "", Optional ByVal strKUBUN2 As String = "") As Boolean

        D_NIPO_SIWAKE_GETALL = False

        Try
            Dim strSQL As String

            Dim str返品区分 As String
            str返品区分 = ""
            ' Only the exact text "1" turns on the D0025 column; the default "" and any other
            ' value leave it out.
            If strKUBUN1 = "1" Then
                str返品区分 = ", D0025"
            End If

            Dim str転入区分 As String
            str転入区分 = ""
            If strKUBUN2 = "1" Then
                str転入区分 = ", D0038"
            End If

            strSQL = ""
            ' Any optional column is added after D0020 or D0030 in the same way in SELECT, GROUP
            ' BY and ORDER BY. With strKUBUN1 = "1", two rows that differ only in D0025 form
            ' separate groups, each with its own totals; without it, they are merged into one
            ' group.
            strSQL = strSQL & "SELECT D0010, D0015, D0020" & str返品区分 & ", D0030" & str転入区分 & ", D0100, D0105, D0110, D0115, D0120, D0125, D0130, D0135, D0150, D0180, D0185, D0190, D0195, D0220"
            ' The totals are given the aliases T0090 and T0095 and are read back into the D0090
            ' and D0095 fields of each array element.
            strSQL = strSQL & ", SUM(D0090) AS T0090"
            strSQL = strSQL & ", SUM(D0095) AS T0095"
            strSQL = strSQL & "  FROM D_NIPO"
            If strKIKAN1 = strKIKAN2 Then
                strSQL = strSQL & " WHERE D0010 = '" & Replace(strKIKAN1, "'", "''") & "'"
            Else
                strSQL = strSQL & " WHERE D0010 >= '" & Replace(strKIKAN1, "'", "''") & "'"
                strSQL = strSQL & "   AND D0010 <= '" & Replace(strKIKAN2, "'", "''") & "'"
            End If
            ' This uses the same row filter as D_NIPO_GETALL, applied before grouping, so excluded
            ' rows never contribute to the totals.
            strSQL = strSQL & "   AND ((D0015 <> 9) OR (D0015 = 9 AND D0030 = 7) OR (D0015 = 9 AND D0030 = 8))"
            ' The GROUP BY list has to match the non-aggregated columns of the SELECT list, so any
            ' column added to one list must also be added to the other.
            strSQL = strSQL & " GROUP BY D0010, D0015, D0020" & str返品区分 & ", D0030" & str転入区分 & ", D0100, D0105, D0110, D0115, D0120, D0125, D0130, D0135, D0150, D0180, D0185, D0190, D0195, D0220"
            ' Ordering uses only the key columns, so rows that share these keys but differ in
            ' later columns such as D0100 come back in whatever order the database chooses.
            strSQL = strSQL & " ORDER BY D0010, D0015, D0020" & str返品区分 & ", D0030" & str転入区分

            Dim i As Short

            RS_D_NIPO = MSTDB.Execute(strSQL)

            i = 0

            With RS_D_NIPO
                Do Until .EOF
                    ReDim Preserve D_NIPO_TB(i)

                    If IsDBNull(.Fields("D0010").Value) = True Then
                        D_NIPO_TB(i).D0010 = ""
                    Else
                        D_NIPO_TB(i).D0010 = .Fields("D0010").Value
                    End If

                    If IsDBNull(.Fields("D0015").Value) = True Then
                        D_NIPO_TB(i).D0015 = ""
                    Else
                        D_NIPO_TB(i).D0015 = CStr(.Fields("D0015").Value)
                    End If

                    If IsDBNull(.Fields("D0020").Value) = True Then
                        D_NIPO_TB(i).D0020 = 0
                    Else
                        D_NIPO_TB(i).D0020 = .Fields("D0020").Value
                    End If

                    ' D0025 is read only when it was selected. Otherwise it is set to 0, since
                    ' asking for a field missing from the recordset would throw.
                    If strKUBUN1 = "1" Then
                        If IsDBNull(.Fields("D0025").Value) = True Then
                            D_NIPO_TB(i).D0025 = 0
                        Else
                            D_NIPO_TB(i).D0025 = .Fields("D0025").Value
                        End If
                    Else
                        D_NIPO_TB(i).D0025 = 0
                    End If

                    ' D0038 follows the same rule as D0025 and stays 0 unless strKUBUN2 is "1".
                    If strKUBUN2 = "1" Then
                        If IsDBNull(.Fields("D0038").Value) = True Then
                            D_NIPO_TB(i).D0038 = 0
                        Else
                            D_NIPO_TB(i).D0038 = .Fields("D0038").Value
                        End If
                    Else
                        D_NIPO_TB(i).D0038 = 0
                    End If

                    If IsDBNull(.Fields("T0090").Value) = True Then
                        D_NIPO_TB(i).D0090 = 0
                    Else
                        ' The total is converted with CLng, so a fractional sum is rounded to a
                        ' whole number in the same way as in D_NIPO_GETALL.
                        D_NIPO_TB(i).D0090 = CLng(.Fields("T0090").Value)
                    End If

                    If IsDBNull(.Fields("T0095").Value) = True Then
                        D_NIPO_TB(i).D0095 = 0
                    Else
                        D_NIPO_TB(i).D0095 = .Fields("T0095").Value
                    End If

                    If IsDBNull(.Fields("D0100").Value) = True Then
                        D_NIPO_TB(i).D0100 = ""
                    Else
                        D_NIPO_TB(i).D0100 = .Fields("D0100").Value
                    End If

                    If IsDBNull(.Fields("D0105").Value) = True Then
                        D_NIPO_TB(i).D0105 = ""
                    Else
                        D_NIPO_TB(i).D0105 = .Fields("D0105").Value
                    End If

                    If IsDBNull(.Fields("D0110").Value) = True Then
                        D_NIPO_TB(i).D0110 = ""
                    Else
                        D_NIPO_TB(i).D0110 = .Fields("D0110").Value
                    End If

                    If IsDBNull(.Fields("D0115").Value) = True Then
                        D_NIPO_TB(i).D0115 = ""
                    Else
                        D_NIPO_TB(i).D0115 = .Fields("D0115").Value
                    End If

                    If IsDBNull(.Fields("D0120").Value) = True Then
                        D_NIPO_TB(i).D0120 = ""
                    Else
                        D_NIPO_TB(i).D0120 = .Fields("D0120").Value
                    End If

                    If IsDBNull(.Fields("D0125").Value) = True Then
                        D_NIPO_TB(i).D0125 = ""
                    Else
                        D_NIPO_TB(i).D0125 = .Fields("D0125").Value
                    End If

                    If IsDBNull(.Fields("D0130").Value) = True Then
                        D_NIPO_TB(i).D0130 = ""
                    Else
                        D_NIPO_TB(i).D0130 = .Fields("D0130").Value
                    End If

                    If IsDBNull(.Fields("D0135").Value) = True Then
                        D_NIPO_TB(i).D0135 = ""
                    Else
                        D_NIPO_TB(i).D0135 = .Fields("D0135").Value
                    End If

                    If IsDBNull(.Fields("D0150").Value) = True Then
                        D_NIPO_TB(i).D0150 = ""
                    Else
                        D_NIPO_TB(i).D0150 = .Fields("D0150").Value
                    End If

                    If IsDBNull(.Fields("D0180").Value) = True Then
                        D_NIPO_TB(i).D0180 = ""
                    Else
                        D_NIPO_TB(i).D0180 = .Fields("D0180").Value
                    End If

                    If IsDBNull(.Fields("D0185").Value) = True Then
                        D_NIPO_TB(i).D0185 = ""
                    Else
                        ' D0185 and D0195 are passed through CStr, so non-text values in those
                        ' columns are stored as their text form.
                        D_NIPO_TB(i).D0185 = CStr(.Fields("D0185").Value)
                    End If

                    If IsDBNull(.Fields("D0190").Value) = True Then
                        D_NIPO_TB(i).D0190 = ""
                    Else
                        D_NIPO_TB(i).D0190 = .Fields("D0190").Value
                    End If

                    If IsDBNull(.Fields("D0195").Value) = True Then
                        D_NIPO_TB(i).D0195 = ""
                    Else
                        D_NIPO_TB(i).D0195 = CStr(.Fields("D0195").Value)
                    End If

                    If IsDBNull(.Fields("D0220").Value) = True Then
                        D_NIPO_TB(i).D0220 = ""
                    Else
                        D_NIPO_TB(i).D0220 = .Fields("D0220").Value
                    End If

                    ' A fixed prefix text ending in a full-width space is prepended to D0150 when
                    ' D0025 is 1. This can only happen when strKUBUN1 is "1", because otherwise
                    ' D0025 was set to 0 above.
                    If D_NIPO_TB(i).D0025 = 1 Then
                        D_NIPO_TB(i).D0150 = "返金　" & D_NIPO_TB(i).D0150
                    End If

                    'レコードカウンタのインクリメント
                    i = i + 1

                    .MoveNext()
                Loop

                ' As in D_NIPO_GETALL, this count is the only valid upper bound for D_NIPO_TB
                ' after a successful call.
                D_NIPO_COUNT = i

                .Close()
            End With

            D_NIPO_SIWAKE_GETALL = True

        Catch ex As Exception
            ' ERROR_MESSAGE gets this function's name, so the report shows which of the two
            ' loaders failed.
            Call ERROR_MESSAGE("", "D_NIPO_SIWAKE_GETALL", ex.Message)
            If Not RS_D_NIPO Is Nothing AndAlso RS_D_NIPO.State <> ObjectStateEnum.adStateClosed Then
                RS_D_NIPO.Close()
            End If
        End Try
    End Function
End Module
