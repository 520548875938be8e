' Reads sales detail rows from the D_UMEI table through the shared MSTDB connection and copies
' them into module-level state instead of returning them. D_UMEI_GET_D0010 expects the caller to
' load the four key fields D0010 to D0040 into the shared D_UMEI record first. It then replaces
' every field of that record with the matching row's columns. D_UMEI_GET_KAKE takes its filters as
' arguments and fills the URIAGE_MEISAI array and URIAGE_MEISAI_CNT with four columns per matching
' row. Both functions reuse the module-level RS_D_UMEI recordset and report exceptions through
' ERROR_MESSAGE instead of rethrowing them.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Module mod72MPOSDAT

    ''' <summary>
    ''' 売上明細データ(D_UMEI)レコードの取得
    ''' </summary>
    ''' <returns>True  = 取得成功
    '''          False = 取得失敗</returns>
    Public Function D_UMEI_GET_D0010() As Boolean

        ' The result starts as False, so both the no-row case and the exception path report
        ' failure; only a completed copy of a found row sets it to True.
        D_UMEI_GET_D0010 = False

        ' An exception stops the copy partway, so D_UMEI can be left mixed: columns read before
        ' the failure hold the new row's values and later fields keep what the caller had.
        Try
            Dim SQLSTR As String = ""
            SQLSTR = SQLSTR & "SELECT * FROM D_UMEI"
            ' D0010 is the only quoted key, and each single quote inside it is doubled so the
            ' literal stays intact; a key of A'B becomes 'A''B' in the SQL text.
            SQLSTR = SQLSTR & " WHERE D0010 = '" & Replace(D_UMEI.D0010, "'", "''") & "'"
            ' D0020 to D0040 are appended without quotes, so their string form must read as
            ' numeric literals in SQL.
            SQLSTR = SQLSTR & "   AND D0020 =  " & D_UMEI.D0020
            SQLSTR = SQLSTR & "   AND D0030 =  " & D_UMEI.D0030
            SQLSTR = SQLSTR & "   AND D0040 =  " & D_UMEI.D0040

            ' The recordset goes into the module-level RS_D_UMEI, which D_UMEI_GET_KAKE also uses;
            ' each call replaces whatever that variable held before.
            RS_D_UMEI = MSTDB.Execute(SQLSTR)

            With RS_D_UMEI
                ' Only the first matching row is read, and any other rows with the same four keys
                ' are ignored. When nothing matches, D_UMEI keeps the caller's values, including
                ' the keys, and the function returns False.
                If Not .EOF Then
                    ' Every column follows the same pattern: a NULL becomes "" for text fields or
                    ' 0 for numeric fields, so callers never find DBNull in D_UMEI. The key fields
                    ' are rewritten from the row as well.
                    If IsDBNull(.Fields("D0010").Value) Then
                        D_UMEI.D0010 = ""
                    Else
                        D_UMEI.D0010 = .Fields("D0010").Value
                    End If
                    If IsDBNull(.Fields("D0020").Value) Then
                        D_UMEI.D0020 = 0
                    Else
                        D_UMEI.D0020 = .Fields("D0020").Value
                    End If
                    If IsDBNull(.Fields("D0030").Value) Then
                        D_UMEI.D0030 = 0
                    Else
                        D_UMEI.D0030 = .Fields("D0030").Value
                    End If
                    If IsDBNull(.Fields("D0040").Value) Then
                        D_UMEI.D0040 = 0
                    Else
                        D_UMEI.D0040 = .Fields("D0040").Value
                    End If
                    If IsDBNull(.Fields("D0050").Value) Then
                        D_UMEI.D0050 = 0
                    Else
                        D_UMEI.D0050 = .Fields("D0050").Value
                    End If
                    If IsDBNull(.Fields("D0060").Value) Then
                        D_UMEI.D0060 = ""
                    Else
                        D_UMEI.D0060 = .Fields("D0060").Value
                    End If
                    If IsDBNull(.Fields("D0070").Value) Then
                        D_UMEI.D0070 = ""
                    Else
                        D_UMEI.D0070 = .Fields("D0070").Value
                    End If
                    If IsDBNull(.Fields("D0080").Value) Then
                        D_UMEI.D0080 = 0
                    Else
                        D_UMEI.D0080 = .Fields("D0080").Value
                    End If
                    If IsDBNull(.Fields("D0090").Value) Then
                        D_UMEI.D0090 = 0
                    Else
                        D_UMEI.D0090 = .Fields("D0090").Value
                    End If
                    If IsDBNull(.Fields("D0100").Value) Then
                        D_UMEI.D0100 = 0
                    Else
                        D_UMEI.D0100 = .Fields("D0100").Value
                    End If
                    If IsDBNull(.Fields("D0110").Value) Then
                        D_UMEI.D0110 = ""
                    Else
                        D_UMEI.D0110 = .Fields("D0110").Value
                    End If
                    If IsDBNull(.Fields("D0115").Value) Then
                        D_UMEI.D0115 = 0
                    Else
                        D_UMEI.D0115 = .Fields("D0115").Value
                    End If
                    If IsDBNull(.Fields("D0120").Value) Then
                        D_UMEI.D0120 = ""
                    Else
                        D_UMEI.D0120 = .Fields("D0120").Value
                    End If
                    If IsDBNull(.Fields("D0130").Value) Then
                        D_UMEI.D0130 = ""
                    Else
                        D_UMEI.D0130 = .Fields("D0130").Value
                    End If
                    If IsDBNull(.Fields("D0140").Value) Then
                        D_UMEI.D0140 = ""
                    Else
                        D_UMEI.D0140 = .Fields("D0140").Value
                    End If
                    If IsDBNull(.Fields("D0150").Value) Then
                        D_UMEI.D0150 = 0
                    Else
                        D_UMEI.D0150 = .Fields("D0150").Value
                    End If
                    If IsDBNull(.Fields("D0160").Value) Then
                        D_UMEI.D0160 = 0
                    Else
                        D_UMEI.D0160 = .Fields("D0160").Value
                    End If
                    If IsDBNull(.Fields("D0170").Value) Then
                        D_UMEI.D0170 = 0
                    Else
                        D_UMEI.D0170 = .Fields("D0170").Value
                    End If
                    If IsDBNull(.Fields("D0180").Value) Then
                        D_UMEI.D0180 = 0
                    Else
                        D_UMEI.D0180 = .Fields("D0180").Value
                    End If
                    If IsDBNull(.Fields("D0190").Value) Then
                        D_UMEI.D0190 = ""
                    Else
                        D_UMEI.D0190 = .Fields("D0190").Value
                    End If
                    If IsDBNull(.Fields("D0200").Value) Then
                        D_UMEI.D0200 = 0
                    Else
                        D_UMEI.D0200 = .Fields("D0200").Value
                    End If
                    If IsDBNull(.Fields("D0210").Value) Then
                        D_UMEI.D0210 = 0
                    Else
                        D_UMEI.D0210 = .Fields("D0210").Value
                    End If
                    If IsDBNull(.Fields("D0220").Value) Then
                        D_UMEI.D0220 = 0
                    Else
                        D_UMEI.D0220 = .Fields("D0220").Value
                    End If
                    If IsDBNull(.Fields("D0230").Value) Then
                        D_UMEI.D0230 = 0
                    Else
                        D_UMEI.D0230 = .Fields("D0230").Value
                    End If
                    If IsDBNull(.Fields("D0240").Value) Then
                        D_UMEI.D0240 = 0
                    Else
                        D_UMEI.D0240 = .Fields("D0240").Value
                    End If
                    If IsDBNull(.Fields("D0250").Value) Then
                        D_UMEI.D0250 = 0
                    Else
                        D_UMEI.D0250 = .Fields("D0250").Value
                    End If
                    If IsDBNull(.Fields("D0260").Value) Then
                        D_UMEI.D0260 = 0
                    Else
                        D_UMEI.D0260 = .Fields("D0260").Value
                    End If
                    ' D_UMEI_GET_KAKE filters on this column being nonzero when it is given a
                    ' strSHIME cutoff.
                    If IsDBNull(.Fields("D0270").Value) Then
                        D_UMEI.D0270 = 0
                    Else
                        D_UMEI.D0270 = .Fields("D0270").Value
                    End If
                    ' D1000 to D1030 are the four columns that D_UMEI_GET_KAKE selects into
                    ' URIAGE_MEISAI. That function also filters on D1000, D1010, D1020 and D1030.
                    If IsDBNull(.Fields("D1000").Value) Then
                        D_UMEI.D1000 = ""
                    Else
                        D_UMEI.D1000 = .Fields("D1000").Value
                    End If
                    If IsDBNull(.Fields("D1010").Value) Then
                        D_UMEI.D1010 = 0
                    Else
                        D_UMEI.D1010 = .Fields("D1010").Value
                    End If
                    If IsDBNull(.Fields("D1020").Value) Then
                        D_UMEI.D1020 = 0
                    Else
                        D_UMEI.D1020 = .Fields("D1020").Value
                    End If
                    If IsDBNull(.Fields("D1030").Value) Then
                        D_UMEI.D1030 = ""
                    Else
                        D_UMEI.D1030 = .Fields("D1030").Value
                    End If
                    If IsDBNull(.Fields("D1040").Value) Then
                        D_UMEI.D1040 = ""
                    Else
                        D_UMEI.D1040 = .Fields("D1040").Value
                    End If
                    If IsDBNull(.Fields("D1050").Value) Then
                        D_UMEI.D1050 = ""
                    Else
                        D_UMEI.D1050 = .Fields("D1050").Value
                    End If
                    If IsDBNull(.Fields("D1060").Value) Then
                        D_UMEI.D1060 = 0
                    Else
                        D_UMEI.D1060 = .Fields("D1060").Value
                    End If
                    If IsDBNull(.Fields("D1070").Value) Then
                        D_UMEI.D1070 = 0
                    Else
                        D_UMEI.D1070 = .Fields("D1070").Value
                    End If
                    If IsDBNull(.Fields("D1080").Value) Then
                        D_UMEI.D1080 = 0
                    Else
                        D_UMEI.D1080 = .Fields("D1080").Value
                    End If
                    ' D_UMEI_GET_KAKE only picks rows whose D1090 equals the text '0'.
                    If IsDBNull(.Fields("D1090").Value) Then
                        D_UMEI.D1090 = ""
                    Else
                        D_UMEI.D1090 = .Fields("D1090").Value
                    End If
                    If IsDBNull(.Fields("D1100").Value) Then
                        D_UMEI.D1100 = ""
                    Else
                        D_UMEI.D1100 = .Fields("D1100").Value
                    End If
                    If IsDBNull(.Fields("D1110").Value) Then
                        D_UMEI.D1110 = 0
                    Else
                        D_UMEI.D1110 = .Fields("D1110").Value
                    End If
                    If IsDBNull(.Fields("D1120").Value) Then
                        D_UMEI.D1120 = 0
                    Else
                        D_UMEI.D1120 = .Fields("D1120").Value
                    End If
                    If IsDBNull(.Fields("D1130").Value) Then
                        D_UMEI.D1130 = ""
                    Else
                        D_UMEI.D1130 = .Fields("D1130").Value
                    End If
                    If IsDBNull(.Fields("D1140").Value) Then
                        D_UMEI.D1140 = 0
                    Else
                        D_UMEI.D1140 = .Fields("D1140").Value
                    End If
                    If IsDBNull(.Fields("D1150").Value) Then
                        D_UMEI.D1150 = ""
                    Else
                        D_UMEI.D1150 = .Fields("D1150").Value
                    End If
                    If IsDBNull(.Fields("D1160").Value) Then
                        D_UMEI.D1160 = ""
                    Else
                        D_UMEI.D1160 = .Fields("D1160").Value
                    End If
                    If IsDBNull(.Fields("D1170").Value) Then
                        D_UMEI.D1170 = 0
                    Else
                        D_UMEI.D1170 = .Fields("D1170").Value
                    End If
                    If IsDBNull(.Fields("D1180").Value) Then
                        D_UMEI.D1180 = 0
                    Else
                        D_UMEI.D1180 = .Fields("D1180").Value
                    End If
                    If IsDBNull(.Fields("D1190").Value) Then
                        D_UMEI.D1190 = 0
                    Else
                        D_UMEI.D1190 = .Fields("D1190").Value
                    End If
                    If IsDBNull(.Fields("D1200").Value) Then
                        D_UMEI.D1200 = ""
                    Else
                        D_UMEI.D1200 = .Fields("D1200").Value
                    End If
                    If IsDBNull(.Fields("D1210").Value) Then
                        D_UMEI.D1210 = ""
                    Else
                        D_UMEI.D1210 = .Fields("D1210").Value
                    End If
                    If IsDBNull(.Fields("D1220").Value) Then
                        D_UMEI.D1220 = 0
                    Else
                        D_UMEI.D1220 = .Fields("D1220").Value
                    End If
                    If IsDBNull(.Fields("D1230").Value) Then
                        D_UMEI.D1230 = 0
                    Else
                        D_UMEI.D1230 = .Fields("D1230").Value
                    End If
                    If IsDBNull(.Fields("D1240").Value) Then
                        D_UMEI.D1240 = 0
                    Else
                        D_UMEI.D1240 = .Fields("D1240").Value
                    End If
                    If IsDBNull(.Fields("D1250").Value) Then
                        D_UMEI.D1250 = 0
                    Else
                        D_UMEI.D1250 = .Fields("D1250").Value
                    End If
                    If IsDBNull(.Fields("D1260").Value) Then
                        D_UMEI.D1260 = 0
                    Else
                        D_UMEI.D1260 = .Fields("D1260").Value
                    End If
                    If IsDBNull(.Fields("D1270").Value) Then
                        D_UMEI.D1270 = ""
                    Else
                        D_UMEI.D1270 = .Fields("D1270").Value
                    End If
                    If IsDBNull(.Fields("D1280").Value) Then
                        D_UMEI.D1280 = 0
                    Else
                        D_UMEI.D1280 = .Fields("D1280").Value
                    End If
                    If IsDBNull(.Fields("D1290").Value) Then
                        D_UMEI.D1290 = 0
                    Else
                        D_UMEI.D1290 = .Fields("D1290").Value
                    End If
                    If IsDBNull(.Fields("D1300").Value) Then
                        D_UMEI.D1300 = 0
                    Else
                        D_UMEI.D1300 = .Fields("D1300").Value
                    End If
                    ' Success is set only after the last column has been copied, so True means the
                    ' whole record reflects one database row.
                    D_UMEI_GET_D0010 = True
                End If
                ' The recordset is closed whether or not a row was found.
                .Close()
            End With

        Catch ex As Exception
            ' The error is reported with an empty first argument and this function's name, and the
            ' function still returns False.
            ERROR_MESSAGE("", "D_UMEI_GET_D0010", ex.Message)
        End Try

        ' This returns the value built up in the function-name variable: False unless a row was
        ' found and fully copied.
        Return D_UMEI_GET_D0010

    End Function

    ''' <summary>
    ''' 掛帳データ(D_UMEI)レコードの取得
    ''' </summary>
    ''' <returns>True  = 取得成功
    '''          False = 取得失敗</returns>
    Public Function D_UMEI_GET_KAKE(ByVal intSISETSU As Integer,
                                    ByVal intKANJYA As Integer,
                                    Optional ByVal strSYNUM As String = "",
                                    Optional ByVal strSHIME As String = "") As Boolean

        ' Unlike D_UMEI_GET_D0010, an empty result still ends in True here. False means only that
        ' an exception occurred.
        D_UMEI_GET_KAKE = False

        Try
            Dim SQLSTR As String = ""
            SQLSTR = SQLSTR & "SELECT D_UMEI.D1000, D_UMEI.D1010, D_UMEI.D1020, D_UMEI.D1030"
            ' The inner join keeps only D_UMEI rows that have a D_URIF row with equal D0010, D0020
            ' and D0030. D0040 is not part of the join, so every detail row sharing those three
            ' values matches the same D_URIF row.
            SQLSTR = SQLSTR & "  FROM D_URIF INNER Join D_UMEI On (D_URIF.D0030 = D_UMEI.D0030) And (D_URIF.D0020 = D_UMEI.D0020) And (D_URIF.D0010 = D_UMEI.D0010)"
            ' The two integer arguments and the fixed D1090 = '0' test apply on every call. The
            ' optional arguments below can only narrow the result further.
            SQLSTR = SQLSTR & " WHERE D_UMEI.D1020 =  " & intKANJYA
            SQLSTR = SQLSTR & "   AND D_UMEI.D1010 =  " & intSISETSU
            SQLSTR = SQLSTR & "   AND D_UMEI.D1090 = '0'"
            ' strSYNUM takes priority, so strSHIME is ignored whenever strSYNUM is non-empty. For
            ' example, strSYNUM "123" with any strSHIME adds only D1000 = '123'. When both are
            ' empty, no further filter is added.
            If strSYNUM <> "" Then
                SQLSTR = SQLSTR & "   AND D_UMEI.D1000 = '" & Replace(strSYNUM, "'", "''") & "'"
            ElseIf strSHIME <> "" Then
                ' The comparison is between strings, so a row qualifies when its D1030 sorts
                ' strictly after strSHIME in the database's text ordering. Rows with D0270 equal
                ' to 0 are dropped, and under SQL's NULL rules so are rows where D0270 is NULL.
                SQLSTR = SQLSTR & "   AND D_UMEI.D1030 > '" & Replace(strSHIME, "'", "''") & "'"
                SQLSTR = SQLSTR & "   AND D_UMEI.D0270 <> 0"
            End If

            ' The query has no ORDER BY, so URIAGE_MEISAI is filled in whatever order the database
            ' returns the rows.
            RS_D_UMEI = MSTDB.Execute(SQLSTR)

            ' The index starts at 0, so after n rows, entries 0 to n-1 are filled and the counter
            ' holds n, which becomes the count below.
            Dim iMEISAI_CNT As Short = 0

            With RS_D_UMEI
                Do Until .EOF
                    URIAGE_MEISAI(iMEISAI_CNT).D1000 = .Fields("D1000").Value
                    URIAGE_MEISAI(iMEISAI_CNT).D1010 = .Fields("D1010").Value
                    URIAGE_MEISAI(iMEISAI_CNT).D1020 = .Fields("D1020").Value
                    URIAGE_MEISAI(iMEISAI_CNT).D1030 = .Fields("D1030").Value
                    ' Each loaded entry gets DELFG reset to "0". Array entries past the new count
                    ' keep whatever an earlier call left there, so URIAGE_MEISAI_CNT is the only
                    ' marker of how many entries are current.
                    URIAGE_MEISAI(iMEISAI_CNT).DELFG = "0"
                    .MoveNext()
                    ' The index advances only after the row's values are stored. With three rows,
                    ' it ends at 3 and the array holds entries 0, 1 and 2.
                    iMEISAI_CNT = iMEISAI_CNT + 1
                Loop
                ' The count is published only after the loop finishes. If an exception occurs
                ' midway, URIAGE_MEISAI_CNT keeps its previous value while some leading entries
                ' have already been overwritten.
                URIAGE_MEISAI_CNT = iMEISAI_CNT
                .Close()
            End With

            ' True is returned even when no rows matched, in which case URIAGE_MEISAI_CNT is 0.
            ' Callers must check the count, not just the return value, to know whether anything
            ' was found.
            D_UMEI_GET_KAKE = True

        Catch ex As Exception
            ' The failure is reported under this function's name and the result stays False. The
            ' array and count may be partly updated, as noted above.
            ERROR_MESSAGE("", "D_UMEI_GET_KAKE", ex.Message)
        End Try

        ' This returns the flag: True whenever the query ran and the loop completed, whatever the
        ' number of rows.
        Return D_UMEI_GET_KAKE

    End Function

End Module
