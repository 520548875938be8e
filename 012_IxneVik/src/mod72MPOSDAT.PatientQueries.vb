' Runs SELECT and UPDATE statements against the MSTDB connection and loads DM_KNJA rows into the
' shared DM_KNJA_TB array, with DM_KNJA_CNT as the row count. Both GETALL functions reuse the
' module-level recordset RS_DM_KNJA and rebuild the array from index 0, so each call replaces what
' the previous call loaded. Callers should read DM_KNJA_CNT rather than the array bounds.
' DM_KNJA_NINZU_GET only returns a count, and DM_RZPT_LOCK writes marker values into DM_RZPT.
' Every function catches its own exceptions, reports them through ERROR_MESSAGE and returns its
' default value.
Option Strict Off
Option Explicit On
Imports ADODB
Partial Module mod72MPOSDAT

    '========================================================================================
    '   関数名      :DM_KNJA_KANA_GETALL
    '   機能　      :DM_KNJA読込み（文字で始まる）
    '
    '   返り値      : True=正常終了  False=異常終了
    '========================================================================================
    Public Function DM_KNJA_KANA_GETALL(ByVal strJYOKEN As String) As Boolean

        ' The return value starts as failure and becomes True only after the whole recordset has
        ' been read and closed, so any exception leaves it False.
        DM_KNJA_KANA_GETALL = False
        Try
            Dim SQLSTRSEL As String
            SQLSTRSEL = ""
            SQLSTRSEL = SQLSTRSEL & "SELECT * FROM DM_KNJA"
            ' Rows whose D0010 lies between 999000 and 999999 inclusive are left out. For example,
            ' 998999 and 1000000 pass, while 999500 does not.
            SQLSTRSEL = SQLSTRSEL & " WHERE (D0010 < 999000 OR D0010 > 999999)"
            ' An empty condition adds no name filter, so every row outside the excluded D0010
            ' range is returned.
            If strJYOKEN <> "" Then
                ' This is a prefix match. Single quotes are doubled so the literal stays closed: a
                ' condition of A'B becomes LIKE 'A''B%'.
                SQLSTRSEL = SQLSTRSEL & "   AND DM_KNJA.D0020 LIKE'" & Replace(strJYOKEN, "'", "''") & "%'"
            End If
            SQLSTRSEL = SQLSTRSEL & " ORDER BY DM_KNJA.D0020, DM_KNJA.D0021"
            '========================
            '   患者Ｍ読込み(MSTDB)
            '========================
            RS_DM_KNJA = MSTDB.Execute(SQLSTRSEL)
            ' Only the counter is reset. If the query returns no rows, DM_KNJA_TB keeps whatever
            ' size and contents an earlier call left in it.
            DM_KNJA_CNT = 0
            With RS_DM_KNJA
                Do Until .EOF
                    ' The array grows by one slot per row read. Existing slots are kept because
                    ' Preserve is used, so earlier accepted rows survive.
                    ReDim Preserve DM_KNJA_TB(DM_KNJA_CNT)
                    ' Each NULL column is mapped to 0 for numeric members and to an empty string
                    ' for text members, so callers never see DBNull.
                    If IsDBNull(.Fields("D0010").Value) Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0010 = 0
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0010 = .Fields("D0010").Value
                    End If
                    If IsDBNull(.Fields("D0020").Value) Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0020 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0020 = .Fields("D0020").Value
                    End If
                    If IsDBNull(.Fields("D0021").Value) Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0021 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0021 = .Fields("D0021").Value
                    End If
                    If IsDBNull(.Fields("D0030").Value) Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0030 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0030 = .Fields("D0030").Value
                    End If
                    If IsDBNull(.Fields("D0040").Value) Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0040 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0040 = .Fields("D0040").Value
                    End If
                    If IsDBNull(.Fields("D0050").Value) Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0050 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0050 = .Fields("D0050").Value
                    End If
                    If IsDBNull(.Fields("D0060").Value) Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0060 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0060 = .Fields("D0060").Value
                    End If
                    If IsDBNull(.Fields("D0061").Value) Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0061 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0061 = .Fields("D0061").Value
                    End If
                    If IsDBNull(.Fields("D0070").Value) Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0070 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0070 = .Fields("D0070").Value
                    End If
                    If IsDBNull(.Fields("D0080").Value) Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0080 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0080 = .Fields("D0080").Value
                    End If
                    If IsDBNull(.Fields("D0120").Value) Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0120 = 0
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0120 = .Fields("D0120").Value
                    End If
                    If IsDBNull(.Fields("D0130").Value) Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0130 = 0
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0130 = .Fields("D0130").Value
                    End If
                    If IsDBNull(.Fields("D0140").Value) Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0140 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0140 = .Fields("D0140").Value
                    End If
                    If IsDBNull(.Fields("D0150").Value) Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0150 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0150 = .Fields("D0150").Value
                    End If
                    If IsDBNull(.Fields("D0160").Value) Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0160 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0160 = .Fields("D0160").Value
                    End If
                    ' A row whose trimmed D0030 is blank does not advance the counter, so the next
                    ' row overwrites its slot. If the last row is skipped, its data remains in the
                    ' slot just past DM_KNJA_CNT, which is why the count, not the array length,
                    ' gives the valid rows.
                    If Trim(DM_KNJA_TB(DM_KNJA_CNT).D0030) = "" Then
                    Else
                        DM_KNJA_CNT = DM_KNJA_CNT + 1
                    End If
                    .MoveNext()
                Loop
                ' The recordset is closed only on the success path. After an exception it stays in
                ' whatever state the failure left it.
                .Close()
            End With

            DM_KNJA_KANA_GETALL = True

        Catch ex As Exception
            ' The error is reported and swallowed, and the function returns False. Rows loaded
            ' before the failure stay in DM_KNJA_TB, with DM_KNJA_CNT at the partial count.
            Call ERROR_MESSAGE("", "DM_KNJA_KANA_GETALL", ex.Message)
        End Try

    End Function
    '========================================================================================
    '   関数名      :DM_KNJA_KOUBAI_GETALL
    '   機能　      :DM_KNJA購入者読込み
    '
    '   戻り値      : True=正常終了  False=異常終了
    '========================================================================================
    Public Function DM_KNJA_KOUBAI_GETALL(ByVal strKUBUN As String, ByVal strJYOKEN As String) As Boolean

        DM_KNJA_KOUBAI_GETALL = False
        Try
            Dim SQLSTRSEL1 As String
            Dim SQLSTRSEL2 As String
            '============================
            'D_UMEI構成
            '============================
            SQLSTRSEL1 = ""
            ' The derived table lists each distinct nonzero D1020 from D_UMEI rows whose D0060 is
            ' not an empty string. It acts as the set of DM_KNJA keys that are allowed through.
            SQLSTRSEL1 = SQLSTRSEL1 & "SELECT D1020 FROM D_UMEI WHERE  D0060 <> '' GROUP BY D1020 HAVING D1020 <> 0"

            SQLSTRSEL2 = ""
            SQLSTRSEL2 = SQLSTRSEL2 & "SELECT DM_KNJA.*, M_SSET.D0020 AS SNAME"
            ' The inner join keeps only DM_KNJA rows whose D0010 appears in that set. The left
            ' join to M_SSET adds SNAME when D0120 matches, and leaves it NULL when it does not.
            SQLSTRSEL2 = SQLSTRSEL2 & "  FROM (" & SQLSTRSEL1 & ") A INNER JOIN (DM_KNJA LEFT JOIN M_SSET ON DM_KNJA.D0120 = M_SSET.D0010) ON A.D1020 = DM_KNJA.D0010"

            ' A strKUBUN value not listed below adds neither a WHERE nor an ORDER BY clause, so
            ' every joined row is returned in unspecified order.
            Select Case strKUBUN
                Case "SSET"
                    ' CLng throws for a non-numeric or empty condition. That is caught below, and
                    ' the function returns False with the count reset to 0.
                    SQLSTRSEL2 = SQLSTRSEL2 & " WHERE DM_KNJA.D0120 = " & CLng(strJYOKEN)
                    SQLSTRSEL2 = SQLSTRSEL2 & " ORDER BY DM_KNJA.D0020, DM_KNJA.D0021"
                Case "KANA"
                    ' An empty condition gives LIKE '%', which matches every row whose D0020 is
                    ' not NULL.
                    SQLSTRSEL2 = SQLSTRSEL2 & " WHERE DM_KNJA.D0020 LIKE'" & Replace(strJYOKEN, "'", "''") & "%'"
                    SQLSTRSEL2 = SQLSTRSEL2 & " ORDER BY DM_KNJA.D0020, DM_KNJA.D0021"
                Case "BDAY"
                    ' Characters 5 to 8 of D0050 are compared with the condition; for example, a
                    ' value of ABCDEFGH yields EFGH. SQL Server uses SUBSTRING, while the other
                    ' database type uses MID.
                    If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
                        SQLSTRSEL2 = SQLSTRSEL2 & " WHERE SUBSTRING(DM_KNJA.D0050,5,4) = '" & Replace(strJYOKEN, "'", "''") & "'"
                    Else
                        SQLSTRSEL2 = SQLSTRSEL2 & " WHERE MID(DM_KNJA.D0050,5,4) = '" & Replace(strJYOKEN, "'", "''") & "'"
                    End If
                    SQLSTRSEL2 = SQLSTRSEL2 & " ORDER BY DM_KNJA.D0010"
                ' No ORDER BY is added here, because the lookup is by a single D0010 value.
                Case "KNJA"
                    SQLSTRSEL2 = SQLSTRSEL2 & " WHERE DM_KNJA.D0010 = " & CLng(strJYOKEN)
            End Select

            '========================
            '   患者Ｍ読込み(MSTDB)
            '========================
            RS_DM_KNJA = MSTDB.Execute(SQLSTRSEL2)
            ' As in the other loader, only the count is reset. An empty result leaves the old
            ' array contents in place.
            DM_KNJA_CNT = 0
            With RS_DM_KNJA
                Do Until .EOF
                    ReDim Preserve DM_KNJA_TB(DM_KNJA_CNT)
                    If IsDBNull(.Fields("D0010").Value) Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0010 = 0
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0010 = .Fields("D0010").Value
                    End If
                    If IsDBNull(.Fields("D0020").Value) Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0020 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0020 = .Fields("D0020").Value
                    End If
                    If IsDBNull(.Fields("D0021").Value) Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0021 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0021 = .Fields("D0021").Value
                    End If
                    ' D0010 has already been read into the slot, so it can choose the D0030
                    ' source. Outside the 999000 to 999999 range the row's own D0030 is used;
                    ' inside it, the joined M_SSET name (SNAME) is used.
                    If (DM_KNJA_TB(DM_KNJA_CNT).D0010 < 999000) Or (DM_KNJA_TB(DM_KNJA_CNT).D0010 > 999999) Then
                        If IsDBNull(.Fields("D0030").Value) Then
                            DM_KNJA_TB(DM_KNJA_CNT).D0030 = ""
                        Else
                            DM_KNJA_TB(DM_KNJA_CNT).D0030 = .Fields("D0030").Value
                        End If
                    Else
                        If IsDBNull(.Fields("SNAME").Value) Then
                            DM_KNJA_TB(DM_KNJA_CNT).D0030 = ""
                        Else
                            DM_KNJA_TB(DM_KNJA_CNT).D0030 = .Fields("SNAME").Value
                        End If
                    End If
                    If IsDBNull(.Fields("D0040").Value) Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0040 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0040 = .Fields("D0040").Value
                    End If
                    If IsDBNull(.Fields("D0050").Value) Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0050 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0050 = .Fields("D0050").Value
                    End If
                    If IsDBNull(.Fields("D0060").Value) Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0060 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0060 = .Fields("D0060").Value
                    End If
                    If IsDBNull(.Fields("D0061").Value) Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0061 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0061 = .Fields("D0061").Value
                    End If
                    If IsDBNull(.Fields("D0070").Value) Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0070 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0070 = .Fields("D0070").Value
                    End If
                    If IsDBNull(.Fields("D0080").Value) Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0080 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0080 = .Fields("D0080").Value
                    End If
                    If IsDBNull(.Fields("D0120").Value) Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0120 = 0
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0120 = .Fields("D0120").Value
                    End If
                    If IsDBNull(.Fields("D0130").Value) Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0130 = 0
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0130 = .Fields("D0130").Value
                    End If
                    If IsDBNull(.Fields("D0140").Value) Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0140 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0140 = .Fields("D0140").Value
                    End If
                    If IsDBNull(.Fields("D0150").Value) Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0150 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0150 = .Fields("D0150").Value
                    End If
                    If IsDBNull(.Fields("D0160").Value) Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0160 = ""
                    Else
                        DM_KNJA_TB(DM_KNJA_CNT).D0160 = .Fields("D0160").Value
                    End If
                    ' Unlike DM_KNJA_KANA_GETALL, every row is counted, including rows with a
                    ' blank D0030.
                    .MoveNext()
                    DM_KNJA_CNT = DM_KNJA_CNT + 1
                Loop
                .Close()
            End With

            DM_KNJA_KOUBAI_GETALL = True

        Catch ex As Exception
            Call ERROR_MESSAGE("", "DM_KNJA_KOUBAI_GETALL", ex.Message)
        End Try

    End Function
    '========================================================================================
    '   関数名      :DM_KNJA_NINZU_GET
    '   機能　      :対象人数(種別単位)
    '
    '   戻り値      : 対象人数
    '========================================================================================
    Public Function DM_KNJA_NINZU_GET(ByVal intSISETSU As Integer, ByVal strTAISYO As String) As Integer

        ' Zero is returned for an empty result, a NULL count, or any exception, so a failure
        ' cannot be told apart from a true count of zero.
        DM_KNJA_NINZU_GET = 0
        Try
            Dim SQLSTRSEL As String
            SQLSTRSEL = ""
            SQLSTRSEL = SQLSTRSEL & "SELECT COUNT(*) AS KENSU FROM DM_KNJA"
            ' intSISETSU is numeric and is concatenated directly as a number.
            SQLSTRSEL = SQLSTRSEL & " WHERE D0120 = " & intSISETSU
            SQLSTRSEL = SQLSTRSEL & "  AND (D0010 < 999000 OR D0010 > 999999)"
            ' D0270 is compared as a string, so the ordering is textual. For example, '10' sorts
            ' before '9'.
            SQLSTRSEL = SQLSTRSEL & "  AND D0270 > '" & Replace(strTAISYO, "'", "''") & "'"
            '========================
            '   患者Ｍ読込み(MSTDB)
            '========================
            RS_DM_KNJA = MSTDB.Execute(SQLSTRSEL)
            With RS_DM_KNJA
                If .EOF = True Then
                Else
                    If IsDBNull(.Fields("KENSU").Value) Then
                    Else
                        ' The count goes through CStr and then CInt. A count above the Integer
                        ' range makes CInt throw, which is caught, and the function returns 0.
                        DM_KNJA_NINZU_GET = CInt(CStr(.Fields("KENSU").Value))
                    End If
                End If
                .Close()
            End With

        Catch ex As Exception
            Call ERROR_MESSAGE("", "DM_KNJA_NINZU_GET", ex.Message)
        End Try

    End Function
    '========================================================================================
    '   関数名      :DM_RZPT_LOCK
    '   機能　      :Ｄ処方Ｔロック(支払)
    '
    '   返り値      : True=正常終了  False=異常終了
    '========================================================================================
    Public Function DM_RZPT_LOCK(ByVal intKANJYA As Integer, ByVal strRZPTNO As String) As Boolean

        ' Success means only that the UPDATE ran without an exception. The number of affected rows
        ' is not checked, so a key that matches nothing still returns True.
        DM_RZPT_LOCK = False
        Try
            Dim SQLSTRUPD As String
            SQLSTRUPD = ""
            SQLSTRUPD = SQLSTRUPD & "UPDATE DM_RZPT"
            SQLSTRUPD = SQLSTRUPD & "   SET D0200 =  1"
            ' D0205 receives the current SYS_POS_NO, while D0200 is set to 1 in the same
            ' statement, so both columns change together in one UPDATE.
            SQLSTRUPD = SQLSTRUPD & "     , D0205 =  " & SYS_POS_NO
            SQLSTRUPD = SQLSTRUPD & " WHERE D0010 =  " & intKANJYA
            ' The row is identified by D0010 together with D0020. The text key has its single
            ' quotes doubled, as in the SELECTs.
            SQLSTRUPD = SQLSTRUPD & "   AND D0020 = '" & Replace(strRZPTNO, "'", "''") & "'"
            '========================
            '   Ｄ処方Ｔ更新(MSTDB)
            '========================
            MSTDB.Execute(SQLSTRUPD)

            DM_RZPT_LOCK = True

        Catch ex As Exception
            ' The failure is reported and the function returns False. Because the change is a
            ' single statement, no partial update is made by this function.
            Call ERROR_MESSAGE("", "DM_RZPT_LOCK", ex.Message)
        End Try

    End Function

End Module
