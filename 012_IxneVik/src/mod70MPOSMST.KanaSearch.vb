' Searches the product master for rows whose D0040 contains a given text and copies each match
' into the shared array M_ITEM_TB, together with a summed SURYO figure. M_ITEM_GET_KANA builds the
' query by left-joining M_ITEM on JANCD to a grouped subquery. When intJISSEKI is 0, the subquery
' comes from D_UMEI_JISSEKI_SQL. Otherwise it comes from D_ZMEI_JISSEKI_SQL, which reads setting
' M_SYSF_TB(83) and SYS_EDATE, so those must already be loaded. Results are passed back through
' module-level state (M_ITEM_TB, M_ITEM_CNT and the recordset RS_M_ITEM), and they are complete
' only when the function returns True.
Option Strict Off
Option Explicit On


Partial Module mod70MPOSMST

    ''' <summary>
    ''' Returns True once every matching row has been copied. Any exception is reported through
    ''' ERROR_MESSAGE and gives False. An empty strKANA produces LIKE '%%', which matches every row
    ''' whose D0040 is not null.
    ''' </summary>
    Public Function M_ITEM_GET_KANA(ByVal strKANA As String, ByVal intJISSEKI As Integer) As Boolean


        Dim SQL As String
        Dim i As Short


        ' Set first so that any path leaving through the Catch block returns False.
        M_ITEM_GET_KANA = False

        Try


            Dim strJISSEKI As String = ""
            Dim strWk As String = ""

            ' Only the value 0 selects the D_UMEI subquery. Every other value, including negative
            ' ones, selects D_ZMEI_JISSEKI_SQL.
            If intJISSEKI = 0 Then
                ' Passing an empty start value makes D_UMEI_JISSEKI_SQL default to one year before
                ' the current time.
                strJISSEKI = D_UMEI_JISSEKI_SQL("")
            Else
                strJISSEKI = D_ZMEI_JISSEKI_SQL()
            End If

            ' strWk is still empty here, so nothing is prefixed. The left join keeps products that
            ' have no subquery match. Single quotes are doubled so the literal stays intact, for
            ' example O'K becomes '%O''K%'.
            SQL = strWk & "SELECT A.*, B.SURYO " &
                  "FROM M_ITEM A LEFT JOIN (" & strJISSEKI & ") B ON A.D0010 = B.JANCD" &
                  " WHERE A.D0040 LIKE '%" & Replace(strKANA, "'", "''") & "%' " &
                  "ORDER BY A.D0040"

            ' The recordset is kept in the shared RS_M_ITEM so that the Catch block can still
            ' close it.
            RS_M_ITEM = MSTDB.Execute(SQL)

            With RS_M_ITEM

                ' i is a Short, so the row count is limited to the Short range.
                i = 0
                Do Until .EOF
                    ' The array grows by one element per row, which leaves exactly i+1 entries. If
                    ' no rows come back, no ReDim runs and the array keeps the previous call's
                    ' contents, so only M_ITEM_CNT shows that nothing is valid.
                    ReDim Preserve M_ITEM_TB(i)

                    ' Each field is checked for DBNull before it is assigned, because assigning
                    ' DBNull to a String or numeric member would throw. Text columns fall back to
                    ' "" and numeric ones to 0.
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        M_ITEM_TB(i).D0010 = ""
                    Else
                        M_ITEM_TB(i).D0010 = .Fields("D0010").Value
                    End If
                    If IsDBNull(.Fields("D0020").Value) = True Then
                        M_ITEM_TB(i).D0020 = ""
                    Else
                        M_ITEM_TB(i).D0020 = .Fields("D0020").Value
                    End If
                    If IsDBNull(.Fields("D0030").Value) = True Then
                        M_ITEM_TB(i).D0030 = ""
                    Else
                        M_ITEM_TB(i).D0030 = .Fields("D0030").Value
                    End If
                    If IsDBNull(.Fields("D0040").Value) = True Then
                        M_ITEM_TB(i).D0040 = ""
                    Else
                        M_ITEM_TB(i).D0040 = .Fields("D0040").Value
                    End If
                    If IsDBNull(.Fields("D0050").Value) = True Then
                        M_ITEM_TB(i).D0050 = 0
                    Else
                        ' CInt rounds a fractional value to the nearest integer, with halves going
                        ' to the even number. The other numeric fields rely on implicit
                        ' conversion, which Option Strict Off allows.
                        M_ITEM_TB(i).D0050 = CInt(.Fields("D0050").Value)
                    End If
                    If IsDBNull(.Fields("D0060").Value) = True Then
                        M_ITEM_TB(i).D0060 = 0
                    Else
                        M_ITEM_TB(i).D0060 = .Fields("D0060").Value
                    End If
                    If IsDBNull(.Fields("D0070").Value) = True Then
                        M_ITEM_TB(i).D0070 = 0
                    Else
                        M_ITEM_TB(i).D0070 = .Fields("D0070").Value
                    End If
                    If IsDBNull(.Fields("D0075").Value) = True Then
                        M_ITEM_TB(i).D0075 = 0
                    Else
                        M_ITEM_TB(i).D0075 = .Fields("D0075").Value
                    End If
                    If IsDBNull(.Fields("D0076").Value) = True Then
                        M_ITEM_TB(i).D0076 = 0
                    Else
                        M_ITEM_TB(i).D0076 = .Fields("D0076").Value
                    End If
                    If IsDBNull(.Fields("D0078").Value) = True Then
                        M_ITEM_TB(i).D0078 = 0
                    Else
                        M_ITEM_TB(i).D0078 = .Fields("D0078").Value
                    End If
                    If IsDBNull(.Fields("D0080").Value) = True Then
                        M_ITEM_TB(i).D0080 = ""
                    Else
                        M_ITEM_TB(i).D0080 = .Fields("D0080").Value
                    End If
                    If IsDBNull(.Fields("D0090").Value) = True Then
                        M_ITEM_TB(i).D0090 = ""
                    Else
                        M_ITEM_TB(i).D0090 = .Fields("D0090").Value
                    End If
                    If IsDBNull(.Fields("D0100").Value) = True Then
                        M_ITEM_TB(i).D0100 = ""
                    Else
                        M_ITEM_TB(i).D0100 = .Fields("D0100").Value
                    End If
                    If IsDBNull(.Fields("D0110").Value) = True Then
                        M_ITEM_TB(i).D0110 = ""
                    Else
                        M_ITEM_TB(i).D0110 = .Fields("D0110").Value
                    End If
                    If IsDBNull(.Fields("D0120").Value) = True Then
                        M_ITEM_TB(i).D0120 = ""
                    Else
                        M_ITEM_TB(i).D0120 = .Fields("D0120").Value
                    End If
                    If IsDBNull(.Fields("D0130").Value) = True Then
                        M_ITEM_TB(i).D0130 = ""
                    Else
                        M_ITEM_TB(i).D0130 = .Fields("D0130").Value
                    End If
                    If IsDBNull(.Fields("D0140").Value) = True Then
                        M_ITEM_TB(i).D0140 = ""
                    Else
                        M_ITEM_TB(i).D0140 = .Fields("D0140").Value
                    End If
                    If IsDBNull(.Fields("D0150").Value) = True Then
                        M_ITEM_TB(i).D0150 = ""
                    Else
                        M_ITEM_TB(i).D0150 = .Fields("D0150").Value
                    End If
                    If IsDBNull(.Fields("D0160").Value) = True Then
                        M_ITEM_TB(i).D0160 = ""
                    Else
                        M_ITEM_TB(i).D0160 = .Fields("D0160").Value
                    End If
                    If IsDBNull(.Fields("D0170").Value) = True Then
                        M_ITEM_TB(i).D0170 = ""
                    Else
                        M_ITEM_TB(i).D0170 = .Fields("D0170").Value
                    End If
                    If IsDBNull(.Fields("D0180").Value) = True Then
                        M_ITEM_TB(i).D0180 = ""
                    Else
                        M_ITEM_TB(i).D0180 = .Fields("D0180").Value
                    End If
                    If IsDBNull(.Fields("D0190").Value) = True Then
                        M_ITEM_TB(i).D0190 = ""
                    Else
                        M_ITEM_TB(i).D0190 = .Fields("D0190").Value
                    End If
                    If IsDBNull(.Fields("D0200").Value) = True Then
                        M_ITEM_TB(i).D0200 = ""
                    Else
                        M_ITEM_TB(i).D0200 = .Fields("D0200").Value
                    End If
                    If IsDBNull(.Fields("D0210").Value) = True Then
                        M_ITEM_TB(i).D0210 = ""
                    Else
                        M_ITEM_TB(i).D0210 = .Fields("D0210").Value
                    End If
                    If IsDBNull(.Fields("D0220").Value) = True Then
                        M_ITEM_TB(i).D0220 = ""
                    Else
                        M_ITEM_TB(i).D0220 = .Fields("D0220").Value
                    End If
                    If IsDBNull(.Fields("D0230").Value) = True Then
                        M_ITEM_TB(i).D0230 = ""
                    Else
                        M_ITEM_TB(i).D0230 = .Fields("D0230").Value
                    End If
                    If IsDBNull(.Fields("D0240").Value) = True Then
                        M_ITEM_TB(i).D0240 = 0
                    Else
                        ' Converted explicitly with CInt, in the same way as D0050.
                        M_ITEM_TB(i).D0240 = CInt(.Fields("D0240").Value)
                    End If
                    If IsDBNull(.Fields("D0250").Value) = True Then
                        M_ITEM_TB(i).D0250 = 0
                    Else
                        M_ITEM_TB(i).D0250 = .Fields("D0250").Value
                    End If
                    If IsDBNull(.Fields("D0260").Value) = True Then
                        M_ITEM_TB(i).D0260 = ""
                    Else
                        M_ITEM_TB(i).D0260 = .Fields("D0260").Value
                    End If
                    ' SURYO is null whenever the product has no matching JANCD in the joined
                    ' subquery. Here that becomes 0.
                    If IsDBNull(.Fields("SURYO").Value) = True Then
                        M_ITEM_TB(i).SURYO = 0
                    Else
                        M_ITEM_TB(i).SURYO = .Fields("SURYO").Value
                    End If
                    i = i + 1
                    .MoveNext()
                Loop
                ' Reached only after every row has been copied. A failure partway through leaves
                ' M_ITEM_CNT at its old value, while M_ITEM_TB may already be partly overwritten.
                M_ITEM_CNT = i
                .Close()
            End With

            RS_M_ITEM = Nothing

            M_ITEM_GET_KANA = True

        Catch ex As Exception

            Call ERROR_MESSAGE("", "M_ITEM_GET_KANA", ex.Message)

            ' Close is wrapped in its own Try so that a second failure cannot escape from the
            ' error handler.
            If Not RS_M_ITEM Is Nothing Then
                Try
                    RS_M_ITEM.Close()
                Catch
                End Try
                RS_M_ITEM = Nothing
            End If

        End Try

    End Function

    '===============================================================================
    '   機能：実績を取得するSQL
    ' 引数1：開始日
    '  戻値：SQL文
    '===============================================================================
    Public Function D_UMEI_JISSEKI_SQL(ByVal strFROM As String) As String

        ' Builds a grouped query that returns one JANCD with a summed D0080 quantity as SURYO, for
        ' use as the joined subquery in M_ITEM_GET_KANA.
        Dim strSQL As String

        '    日付
        If strFROM = "" Then
            ' Produces an eight-digit yyyyMMdd string with no separators. It is compared as text,
            ' and the comparison is a strict greater-than, so rows equal to the start value are
            ' left out.
            strFROM = DateAdd(DateInterval.Year, -1, Now).ToString("yyyyMMdd")
        End If

        'SQL文作成
        strSQL = ""
        strSQL = strSQL & "SELECT D_UMEI.D0060 AS JANCD, SUM(D_UMEI.D0080) AS SURYO"
        ' The join matches a line row to its header on all three key columns D0010, D0020 and
        ' D0030.
        strSQL = strSQL & "  FROM D_UMEI INNER JOIN D_URIF ON (D_UMEI.D0030 = D_URIF.D0030) AND (D_UMEI.D0020 = D_URIF.D0020) AND (D_UMEI.D0010 = D_URIF.D0010)"
        'D_URIF.D0080 = '0'：取消以外
        'D_URIF.D0090 = 0：返品伝票以外
        strSQL = strSQL & " WHERE D_UMEI.D0010 > '" & Replace(strFROM, "'", "''") & "'" &
                          " AND D_UMEI.D0060 <> ''" &
                          " AND D_URIF.D0080 = '0'" &
                          " AND D_URIF.D0090 = 0"

        ' Grouping by D0060, the same column exposed as JANCD, gives at most one row per code.
        ' This keeps the outer left join from duplicating product rows.
        strSQL = strSQL & " GROUP BY D_UMEI.D0060"

        Return strSQL

    End Function

    '===============================================================================
    '   機能：実績を取得するSQL（全部在庫）
    '  戻値：SQL文
    '===============================================================================
    Public Function D_ZMEI_JISSEKI_SQL() As String

        ' Returns a subquery with the same JANCD and SURYO columns that M_ITEM_GET_KANA joins on.
        Dim strSQL As String

        '---売上計算
        strSQL = ""

        ' Only settings "1" and "2" keep stock figures. Any other PARA4 gives a query with no rows,
        ' so every product's SURYO comes back null.
        Select Case M_SYSF_TB(83).PARA4    ' 在庫管理方法（単品／全部）
            Case "1", "2"
                '    日付
                Dim strFROM As String = M_SYSF_TB(83).PARA1
                ' Takes characters 1–4, 5–6 and 7–8 of SYS_EDATE and joins them with slashes. The
                ' start value PARA1 is passed on unchanged, without this reformatting.
                Dim strTO As String = Mid(SYS_EDATE, 1, 4) & "/" & Mid(SYS_EDATE, 5, 2) & "/" & Mid(SYS_EDATE, 7, 2)

                ' The resulting SQL is used directly as the joined subquery, so it must expose
                ' JANCD and SURYO columns.
                strSQL = mod44在庫管理.GENZAI_ZAIKO_SQL(strFROM, strTO, "", "")
            Case Else
                ' The WHERE 1 = 0 condition keeps the JANCD and SURYO column shape that the outer
                ' join refers to, so the outer query still runs.
                strSQL = "SELECT D0020 AS JANCD, SUM(D0060) AS SURYO FROM D_ZMEI WHERE 1 = 0 GROUP BY D0020"
        End Select

        Return strSQL

    End Function

End Module
