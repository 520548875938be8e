' Loads the data for two printed reports on the monthly results form: a per-product comparison of
' total and discounted OTC sales, and a sales summary grouped by 企画. Each loader first describes
' its columns in PRT_RETSU (header, width, alignment, sample text). It then runs an aggregating
' SQL query through MSTDB and copies each recordset row into the shared PRT_PRTDATA grid. It
' leaves PRT_RETSU_CNT, PRT_PRTDATA_CNT, m_Page and m_Pmax set in shared fields. The discount
' loader takes its SQL from ＯＴＣ値引管理表_集計_SQL. Both loaders return 0 on success, or 1 after
' reporting an exception with the row count cleared.
Option Strict Off
Option Explicit On

Partial Public Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form

    '========================================================================================
    'ＯＴＣ値引管理表　集計
    '========================================================================================
    Public Function ＯＴＣ値引管理表_集計(ByRef iSDay As String, ByRef iEDay As String, ByRef iKUBUN As String) As Integer

        Dim wCreSql As String

        Dim LOOP_C As Integer
        PRT_GYOU_FONT = F(8, "", "")

        ' LOOP_C is the index of the column being described and, after the last increment, the
        ' column count, so every added or removed column needs its four assignments plus the
        ' increment to keep PRT_RETSU_CNT right.
        LOOP_C = 0
        '                                         123456789012345678901234567890
        '     99999999999999999999999999999999999999 99 999,999 999,999 9999,999 
        PRT_RETSU(LOOP_C).RNAME = "ＪＡＮコード"
        ' Each entry holds a header (RNAME), a width (RHABA), an alignment flag "L" or "R" (RALGN)
        ' and a sample string (RTEST) that the test branch copies into every row; column indexes
        ' here match the second index of PRT_PRTDATA.
        PRT_RETSU(LOOP_C).RHABA = 110 'RHABA
        PRT_RETSU(LOOP_C).RALGN = "L"
        PRT_RETSU(LOOP_C).RTEST = "999 漢漢漢漢漢漢漢漢漢漢"
        LOOP_C = LOOP_C + 1
        PRT_RETSU(LOOP_C).RNAME = "商品名"
        PRT_RETSU(LOOP_C).RHABA = 240 'RHABA
        PRT_RETSU(LOOP_C).RALGN = "L"
        PRT_RETSU(LOOP_C).RTEST = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        LOOP_C = LOOP_C + 1
        PRT_RETSU(LOOP_C).RNAME = "売価"
        PRT_RETSU(LOOP_C).RHABA = 50 'RHABA
        PRT_RETSU(LOOP_C).RALGN = "R"
        PRT_RETSU(LOOP_C).RTEST = "999,999"
        LOOP_C = LOOP_C + 1
        PRT_RETSU(LOOP_C).RNAME = "原価"
        PRT_RETSU(LOOP_C).RHABA = 40 'RHABA
        PRT_RETSU(LOOP_C).RALGN = "R"
        PRT_RETSU(LOOP_C).RTEST = "999,999"
        LOOP_C = LOOP_C + 1
        PRT_RETSU(LOOP_C).RNAME = "合計売上数"
        PRT_RETSU(LOOP_C).RHABA = 60 'RHABA
        PRT_RETSU(LOOP_C).RALGN = "R"
        PRT_RETSU(LOOP_C).RTEST = "999,999"
        LOOP_C = LOOP_C + 1
        PRT_RETSU(LOOP_C).RNAME = "合計売上額"
        PRT_RETSU(LOOP_C).RHABA = 60 'RHABA
        PRT_RETSU(LOOP_C).RALGN = "R"
        PRT_RETSU(LOOP_C).RTEST = "999,999"
        LOOP_C = LOOP_C + 1
        PRT_RETSU(LOOP_C).RNAME = "利益額"
        PRT_RETSU(LOOP_C).RHABA = 50 'RHABA
        PRT_RETSU(LOOP_C).RALGN = "R"
        PRT_RETSU(LOOP_C).RTEST = "999,999"
        LOOP_C = LOOP_C + 1
        PRT_RETSU(LOOP_C).RNAME = "利益率(%)"
        PRT_RETSU(LOOP_C).RHABA = 55 'RHABA
        PRT_RETSU(LOOP_C).RALGN = "R"
        PRT_RETSU(LOOP_C).RTEST = "99.9"
        LOOP_C = LOOP_C + 1
        PRT_RETSU(LOOP_C).RNAME = "正価売上数"
        PRT_RETSU(LOOP_C).RHABA = 60 'RHABA
        PRT_RETSU(LOOP_C).RALGN = "R"
        PRT_RETSU(LOOP_C).RTEST = "999,999"
        LOOP_C = LOOP_C + 1
        PRT_RETSU(LOOP_C).RNAME = "正価売上額"
        PRT_RETSU(LOOP_C).RHABA = 60 'RHABA
        PRT_RETSU(LOOP_C).RALGN = "R"
        PRT_RETSU(LOOP_C).RTEST = "999,999"
        LOOP_C = LOOP_C + 1
        PRT_RETSU(LOOP_C).RNAME = "値引売上数"
        PRT_RETSU(LOOP_C).RHABA = 60 'RHABA
        PRT_RETSU(LOOP_C).RALGN = "R"
        PRT_RETSU(LOOP_C).RTEST = "999,999"
        LOOP_C = LOOP_C + 1
        PRT_RETSU(LOOP_C).RNAME = "値引売上額"
        PRT_RETSU(LOOP_C).RHABA = 60 'RHABA
        PRT_RETSU(LOOP_C).RALGN = "R"
        PRT_RETSU(LOOP_C).RTEST = "999,999"
        LOOP_C = LOOP_C + 1
        PRT_RETSU(LOOP_C).RNAME = "値引額"
        PRT_RETSU(LOOP_C).RHABA = 50 'RHABA
        PRT_RETSU(LOOP_C).RALGN = "R"
        PRT_RETSU(LOOP_C).RTEST = "999,999"
        LOOP_C = LOOP_C + 1
        PRT_RETSU(LOOP_C).RNAME = "値入率(%)"
        PRT_RETSU(LOOP_C).RHABA = 55 'RHABA
        PRT_RETSU(LOOP_C).RALGN = "R"
        PRT_RETSU(LOOP_C).RTEST = "99.9"
        LOOP_C = LOOP_C + 1


        ' Fourteen columns are defined, indexes 0 to 13.
        PRT_RETSU_CNT = LOOP_C


        'テストデータ
        If chkTEST.Checked = True Then
            ' Test mode fills 50 rows with each column's RTEST sample instead of querying. It
            ' writes into PRT_PRTDATA without a ReDim, so the grid must already have at least 51
            ' rows and 14 columns.
            PRT_PRTDATA_CNT = 50
            For ROOP_GYO As Integer = 0 To PRT_PRTDATA_CNT - 1
                For ROOP_COL As Integer = 0 To PRT_RETSU_CNT - 1
                    PRT_PRTDATA(ROOP_GYO, ROOP_COL) = PRT_RETSU(ROOP_COL).RTEST
                Next
            Next

            ' The extra row at index 50 sets only columns 7 and 9; its other cells keep whatever
            ' the grid held before. That gives a count of 51.
            For ROOP_COL As Integer = 0 To PRT_RETSU_CNT - 1
                If ROOP_COL = 7 Then
                    PRT_PRTDATA(PRT_PRTDATA_CNT, ROOP_COL) = "未収金合計"
                ElseIf ROOP_COL = 9 Then
                    PRT_PRTDATA(PRT_PRTDATA_CNT, ROOP_COL) = "9,999,999"
                End If

            Next

            PRT_PRTDATA_CNT = PRT_PRTDATA_CNT + 1

        Else

            Try

                '                        123456789012345678901234567890
                '     99999999999999999999999999999999999999 99 999,999 999,999 9999,999
                wCreSql = ＯＴＣ値引管理表_集計_SQL(iSDay, iEDay, iKUBUN)

                ' The recordset is held in the shared field RS_DM_RZPT, so the Catch below can
                ' close it if reading fails part way.
                RS_DM_RZPT = MSTDB.Execute(wCreSql)

                '製造データ領域の設定
                ReDim PRT_PRTDATA(4000, 50)
                ' ReDim without Preserve discards all earlier rows. The grid holds rows 0 to 4000,
                ' so a 4002nd result row raises an out-of-range exception that the Catch turns
                ' into a return of 1.
                ReDim PRT_PRTLINE(4000)

                Dim IDX As Short
                IDX = 0

                With RS_DM_RZPT
                    Do Until .EOF

                        PRT_PRTLINE(IDX) = ""
                        ' These locals are declared inside the loop and are not reset on each
                        ' pass, but each one is assigned in both branches of its last read below,
                        ' so no value carries over from the previous row.
                        Dim Value1 As Integer
                        Dim Value2 As Integer
                        Dim Value3 As Integer
                        Dim Value4 As Integer
                        Dim Value5 As Integer
                        Dim Value6 As Integer
                        Dim Value7 As Integer

                        If IsDBNull(.Fields("T0010").Value) Then
                            PRT_PRTDATA(IDX, 0) = ""
                        Else
                            PRT_PRTDATA(IDX, 0) = .Fields("T0010").Value
                        End If

                        If IsDBNull(.Fields("T0020").Value) Then
                            PRT_PRTDATA(IDX, 1) = ""
                        Else
                            PRT_PRTDATA(IDX, 1) = (MidB(.Fields("T0020").Value, 1, 40))
                        End If

                        ' Value1 and Value2 take the grouped D0090 and D0100, which print under 売価
                        ' and 原価; Value3 is the summed D0080 used as the total quantity.
                        If IsDBNull(.Fields("T0030").Value) Then
                            Value1 = 0
                        Else
                            Value1 = CInt(.Fields("T0030").Value)
                        End If

                        If IsDBNull(.Fields("T0040").Value) Then
                            Value2 = 0
                        Else
                            Value2 = CInt(.Fields("T0040").Value)
                        End If

                        If IsDBNull(.Fields("T0050").Value) Then
                            Value3 = 0
                        Else
                            Value3 = CInt(.Fields("T0050").Value)
                        End If

                        ' The Value4 read here is overwritten by T0080 further down, so the total
                        ' amount and profit always use T0080 (summed D0240). Value5 is likewise
                        ' overwritten twice and ends as T0110.
                        If IsDBNull(.Fields("T0060").Value) Then
                        Else
                            Value4 = CInt(.Fields("T0060").Value)
                        End If

                        If IsDBNull(.Fields("T0070").Value) Then
                        Else
                            Value5 = CInt(.Fields("T0070").Value)
                        End If

                        If IsDBNull(.Fields("T0080").Value) Then
                            Value4 = 0
                        Else
                            Value4 = CInt(.Fields("T0080").Value)
                        End If

                        ' T0090 to T0120 come from the LEFT JOINed subquery and are NULL when the
                        ' group has no line with D0170 <> 0. Such rows get 0 here, so their
                        ' discount columns are skipped below.
                        If IsDBNull(.Fields("T0090").Value) Then
                            Value6 = 0
                        Else
                            Value6 = CInt(.Fields("T0090").Value)
                        End If

                        If IsDBNull(.Fields("T0100").Value) Then
                        Else
                            Value5 = CInt(.Fields("T0100").Value)
                        End If

                        If IsDBNull(.Fields("T0110").Value) Then
                            Value5 = 0
                        Else
                            Value5 = CInt(.Fields("T0110").Value)
                        End If

                        If IsDBNull(.Fields("T0120").Value) Then
                            Value7 = 0
                        Else
                            Value7 = CInt(.Fields("T0120").Value)
                        End If

                        PRT_PRTDATA(IDX, 2) = Value1.ToString("#,0")
                        PRT_PRTDATA(IDX, 3) = Value2.ToString("#,0")
                        PRT_PRTDATA(IDX, 4) = Value3.ToString("#,0")
                        PRT_PRTDATA(IDX, 5) = Value4.ToString("#,0")
                        ' Profit is the total amount minus cost times quantity. It is stored
                        ' unformatted (no thousands separator) through the implicit conversion
                        ' that Option Strict Off allows. An Integer overflow in the product is
                        ' caught like any other exception.
                        PRT_PRTDATA(IDX, 6) = (Value4 - (Value2 * Value3))

                        ' Example: Value4 10,000, Value2 80, Value3 100 gives profit 2,000 and a
                        ' rate of 2000/10000*100 = "20.0". A zero total amount leaves column 7 as
                        ' the ReDim left it.
                        If Value4 <> 0 Then
                            PRT_PRTDATA(IDX, 7) = ((CDbl(Value4 - (Value2 * Value3))) / CDbl(Value4) * 100).ToString("0.0")
                        End If

                        ' Regular-price figures are totals minus discounted ones. For example,
                        ' Value3 100 and Value6 30 give a quantity of 70, and Value4 10,000 with
                        ' Value7 3,000 gives 7,000. When every unit was discounted, both columns
                        ' stay blank.
                        If Value3 - Value6 <> 0 Then
                            PRT_PRTDATA(IDX, 8) = (Value3 - Value6).ToString("#,0")
                            PRT_PRTDATA(IDX, 9) = (Value4 - Value7).ToString("#,0")
                        End If
                        ' The discount columns print only when some discounted quantity exists.
                        ' Column 12 shows Value5, the summed D0180 of the discounted lines.
                        If Value6 <> 0 Then
                            PRT_PRTDATA(IDX, 10) = (Value6).ToString("#,0")
                            PRT_PRTDATA(IDX, 11) = (Value7).ToString("#,0")
                            PRT_PRTDATA(IDX, 12) = (Value5).ToString("#,0")
                            If Value7 <> 0 Then
                                ' This is the margin on discounted sales. For example, Value7
                                ' 3,000, Value2 80, Value6 30 give (3000-2400)/3000*100 = "20.0".
                                ' The check above avoids dividing by zero.
                                PRT_PRTDATA(IDX, 13) = ((CDbl(Value7 - Value2 * Value6)) / CDbl(Value7) * 100).ToString("0.0")
                            End If
                        End If

                        IDX = IDX + 1

                        .MoveNext()

                    Loop

                    ' The count is set and the recordset closed only after the last row is read,
                    ' so a failure mid-loop leaves both to the Catch.
                    PRT_PRTDATA_CNT = IDX
                    .Close()
                End With

            Catch e As Exception
                ' The error is reported and the row count is cleared, so no rows are printed.
                ' The function returns 1.
                Call ERROR_MESSAGE("", "ＯＴＣ値引管理表_集計", e.Message)
                PRT_PRTDATA_CNT = 0
                ' The recordset is closed only when it is open. An exception raised before Execute
                ' may find RS_DM_RZPT still holding a previous, already closed recordset.
                If RS_DM_RZPT IsNot Nothing AndAlso RS_DM_RZPT.State = ADODB.ObjectStateEnum.adStateOpen Then RS_DM_RZPT.Close()
                Return 1
            End Try
        End If

        m_Page = 1
        ' "/" divides as Double, so Ceiling counts a partial page as a page. For example, 51 rows
        ' with PRT_PRTDATA_GYOSU at 40 give 2 pages; zero rows give 0 pages.
        m_Pmax = Math.Ceiling(PRT_PRTDATA_CNT / PRT_PRTDATA_GYOSU)

        ＯＴＣ値引管理表_集計 = 0

    End Function

    ''' <summary>
    ''' Two subqueries are built with identical grouping: one totals every qualifying sales line,
    ''' the other only lines with D0170 &lt;&gt; 0. They are LEFT JOINed so each group row carries
    ''' both sets of sums. The function only returns the string; the caller executes it.
    ''' </summary>
    Public Function ＯＴＣ値引管理表_集計_SQL(ByRef iSDay As String, ByRef iEDay As String, Optional ByVal iKUBUN As Integer = 0) As String

        Dim wCreSQL_1 As String
        Dim wCreSQL_2 As String
        Dim wCreSQL As String

        wCreSQL_1 = ""
        wCreSQL_1 = wCreSQL_1 & "SELECT"
        wCreSQL_1 = wCreSQL_1 & "  D_UMEI.D0060      AS M0010"
        wCreSQL_1 = wCreSQL_1 & ", D_UMEI.D0070      AS M0020"
        wCreSQL_1 = wCreSQL_1 & ", D_UMEI.D0090      AS M0030"
        wCreSQL_1 = wCreSQL_1 & ", D_UMEI.D0100      AS M0040"
        wCreSQL_1 = wCreSQL_1 & ", Sum(D_UMEI.D0080) As M0080"
        wCreSQL_1 = wCreSQL_1 & ", Sum(D_UMEI.D0150) As M0150"
        wCreSQL_1 = wCreSQL_1 & ", Sum(D_UMEI.D0180) As M0180"
        wCreSQL_1 = wCreSQL_1 & ", Sum(D_UMEI.D0240) As M0240"
        wCreSQL_1 = wCreSQL_1 & "  From (D_URIF INNER JOIN D_UMEI On D_URIF.D0030 = D_UMEI.D0030 And D_URIF.D0020 = D_UMEI.D0020 And D_URIF.D0010 = D_UMEI.D0010)"

        ' The dates are compared as strings, so iSDay and iEDay must use a format that sorts in
        ' date order. Doubling any single quote keeps the value inside the SQL literal.
        wCreSQL_1 = wCreSQL_1 & " WHERE D_URIF.D0010 >= '" & Replace(iSDay, "'", "''") & "'"
        wCreSQL_1 = wCreSQL_1 & "   AND D_URIF.D0010 <= '" & Replace(iEDay, "'", "''") & "'"
        wCreSQL_1 = wCreSQL_1 & "   AND D_URIF.D0080 =  '0'"
        wCreSQL_1 = wCreSQL_1 & "   AND D_URIF.D0090 =   0"
        ' Lines with an empty D0060 are dropped; D0060 is the first grouping and join key.
        wCreSQL_1 = wCreSQL_1 & "   AND D_UMEI.D0060 <> ''"
        wCreSQL_1 = wCreSQL_1 & " GROUP BY D_UMEI.D0060, D_UMEI.D0070, D_UMEI.D0090, D_UMEI.D0100"

        wCreSQL_2 = ""
        wCreSQL_2 = wCreSQL_2 & "SELECT"
        wCreSQL_2 = wCreSQL_2 & "  D_UMEI.D0060      AS N0010"
        wCreSQL_2 = wCreSQL_2 & ", D_UMEI.D0070      AS N0020"
        wCreSQL_2 = wCreSQL_2 & ", D_UMEI.D0090      AS N0030"
        wCreSQL_2 = wCreSQL_2 & ", D_UMEI.D0100      AS N0040"
        wCreSQL_2 = wCreSQL_2 & ", Sum(D_UMEI.D0080) As N0080"
        wCreSQL_2 = wCreSQL_2 & ", Sum(D_UMEI.D0150) As N0150"
        wCreSQL_2 = wCreSQL_2 & ", Sum(D_UMEI.D0180) As N0180"
        wCreSQL_2 = wCreSQL_2 & ", Sum(D_UMEI.D0240) As N0240"
        wCreSQL_2 = wCreSQL_2 & "  From (D_URIF INNER JOIN D_UMEI On D_URIF.D0030 = D_UMEI.D0030 And D_URIF.D0020 = D_UMEI.D0020 And D_URIF.D0010 = D_UMEI.D0010)"

        wCreSQL_2 = wCreSQL_2 & " WHERE D_URIF.D0010 >= '" & Replace(iSDay, "'", "''") & "'"
        wCreSQL_2 = wCreSQL_2 & "   AND D_URIF.D0010 <= '" & Replace(iEDay, "'", "''") & "'"
        wCreSQL_2 = wCreSQL_2 & "   AND D_URIF.D0080 =  '0'"
        wCreSQL_2 = wCreSQL_2 & "   AND D_URIF.D0090 =   0"
        wCreSQL_2 = wCreSQL_2 & "   AND D_UMEI.D0060 <> ''"
        ' This filter is the only difference from the first subquery, so each C_UMEI2 row totals a
        ' subset of the lines in its matching C_UMEI1 row.
        wCreSQL_2 = wCreSQL_2 & "   AND D_UMEI.D0170 <>  0"

        wCreSQL_2 = wCreSQL_2 & " GROUP BY D_UMEI.D0060, D_UMEI.D0070, D_UMEI.D0090, D_UMEI.D0100"

        wCreSQL = ""
        wCreSQL = wCreSQL & "Select"
        ' The caller reads these aliases by name: T0010 to T0080 come from the all-lines totals
        ' and T0090 to T0120 from the discounted totals. Renaming one here requires the same
        ' change there.
        wCreSQL = wCreSQL & "  C_UMEI1.M0010 As T0010"
        wCreSQL = wCreSQL & ", C_UMEI1.M0020 As T0020"
        wCreSQL = wCreSQL & ", C_UMEI1.M0030 As T0030"
        wCreSQL = wCreSQL & ", C_UMEI1.M0040 As T0040"
        wCreSQL = wCreSQL & ", C_UMEI1.M0080 As T0050"
        wCreSQL = wCreSQL & ", C_UMEI1.M0150 As T0060"
        wCreSQL = wCreSQL & ", C_UMEI1.M0180 As T0070"
        wCreSQL = wCreSQL & ", C_UMEI1.M0240 As T0080"
        wCreSQL = wCreSQL & ", C_UMEI2.N0080 As T0090"
        wCreSQL = wCreSQL & ", C_UMEI2.N0150 As T0100"
        wCreSQL = wCreSQL & ", C_UMEI2.N0180 As T0110"
        wCreSQL = wCreSQL & ", C_UMEI2.N0240 As T0120"

        ' The LEFT JOIN keeps every group of C_UMEI1 even without discounted lines. With no ORDER
        ' BY, the row order is whatever the database returns.
        wCreSQL = wCreSQL & " From (" & wCreSQL_1 & ") C_UMEI1 "
        wCreSQL = wCreSQL & " LEFT JOIN (" & wCreSQL_2 & ") C_UMEI2"
        ' C_UMEI2 is grouped by four columns and joined on the same four, so each row of C_UMEI1
        ' picks up only the discount totals of its own name, price and cost.
        wCreSQL = wCreSQL & " ON (C_UMEI1.M0010 = C_UMEI2.N0010) AND (C_UMEI1.M0020 = C_UMEI2.N0020) AND (C_UMEI1.M0030 = C_UMEI2.N0030) AND (C_UMEI1.M0040 = C_UMEI2.N0040)"

        ＯＴＣ値引管理表_集計_SQL = wCreSQL

    End Function

    '========================================================================================
    '企画　集計処理
    '========================================================================================
    Public Function 企画実績集計表_集計(ByRef iKikaku As String, ByRef iSDay As String, ByRef iEDay As String) As Integer

        ' 企画実績集計表_集計 defines nine columns and fills rows directly from its own inline query.
        ' Unlike the discount report, it copies values unformatted and seeds PRT_PRTDATA_START and
        ' OLD_KIKAKU after loading.
        Dim wCreSql As String

        Dim LOOP_C As Integer
        PRT_GYOU_FONT = F(8, "", "")

        LOOP_C = 0
        '                                         123456789012345678901234567890
        '     99999999999999999999999999999999999999 99999 9999999999 9999999 999999 999999 
        PRT_RETSU(LOOP_C).RNAME = "企画"
        PRT_RETSU(LOOP_C).RHABA = 100 'RHABA
        PRT_RETSU(LOOP_C).RALGN = "L"
        PRT_RETSU(LOOP_C).RTEST = "漢漢漢漢漢"
        LOOP_C = LOOP_C + 1

        PRT_RETSU(LOOP_C).RNAME = "商品名"
        PRT_RETSU(LOOP_C).RHABA = 270 'RHABA
        PRT_RETSU(LOOP_C).RALGN = "L"
        PRT_RETSU(LOOP_C).RTEST = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        LOOP_C = LOOP_C + 1

        PRT_RETSU(LOOP_C).RNAME = "商品コード"
        PRT_RETSU(LOOP_C).RHABA = 115 'RHABA
        PRT_RETSU(LOOP_C).RALGN = "L"
        PRT_RETSU(LOOP_C).RTEST = "9999999999999999"
        LOOP_C = LOOP_C + 1

        PRT_RETSU(LOOP_C).RNAME = "ﾊﾞﾝﾄﾞﾙ"
        PRT_RETSU(LOOP_C).RHABA = 25 'RHABA
        PRT_RETSU(LOOP_C).RALGN = "R"
        PRT_RETSU(LOOP_C).RTEST = "99"
        LOOP_C = LOOP_C + 1

        PRT_RETSU(LOOP_C).RNAME = "通常売価"
        PRT_RETSU(LOOP_C).RHABA = 55 'RHABA
        PRT_RETSU(LOOP_C).RALGN = "R"
        PRT_RETSU(LOOP_C).RTEST = "999,999"
        LOOP_C = LOOP_C + 1

        PRT_RETSU(LOOP_C).RNAME = "企画売価"
        PRT_RETSU(LOOP_C).RHABA = 50 'RHABA
        PRT_RETSU(LOOP_C).RALGN = "R"
        PRT_RETSU(LOOP_C).RTEST = "999,999"
        LOOP_C = LOOP_C + 1

        PRT_RETSU(LOOP_C).RNAME = "売上数"
        PRT_RETSU(LOOP_C).RHABA = 45 'RHABA
        PRT_RETSU(LOOP_C).RALGN = "R"
        PRT_RETSU(LOOP_C).RTEST = "999,999"
        LOOP_C = LOOP_C + 1

        PRT_RETSU(LOOP_C).RNAME = "税抜売上"
        PRT_RETSU(LOOP_C).RHABA = 65 'RHABA
        PRT_RETSU(LOOP_C).RALGN = "R"
        PRT_RETSU(LOOP_C).RTEST = "999,999"
        LOOP_C = LOOP_C + 1

        PRT_RETSU(LOOP_C).RNAME = "税込売上"
        PRT_RETSU(LOOP_C).RHABA = 65 'RHABA
        PRT_RETSU(LOOP_C).RALGN = "R"
        PRT_RETSU(LOOP_C).RTEST = "999,999"
        LOOP_C = LOOP_C + 1


        ' Nine columns are defined, indexes 0 to 8.
        PRT_RETSU_CNT = LOOP_C

        'テストデータ
        If chkTEST.Checked = True Then
        Else

            Try

                wCreSql = ""
                ' Alias order differs from grid order: T0190 goes to column 3, between T0030 and
                ' T0040, so the grid follows the PRT_RETSU column order rather than the alias
                ' numbering.
                wCreSql = wCreSql & "SELECT D_UMEI.D0140      As T0010"
                wCreSql = wCreSql & "     , D_UMEI.D0070      As T0020"
                wCreSql = wCreSql & "     , D_UMEI.D0060      As T0030"
                wCreSql = wCreSql & "     , D_UMEI.D0190      As T0190"
                wCreSql = wCreSql & "     , M_ITEM.D0050      As T0040"  '商品名
                wCreSql = wCreSql & "     , D_UMEI.D0090      As T0050"
                wCreSql = wCreSql & "     , Sum(D_UMEI.D0080) As T0060"
                wCreSql = wCreSql & "     , Sum(D_UMEI.D0240) As T0070"
                wCreSql = wCreSql & "     , Sum(D_UMEI.D0270) As T0080"
                wCreSql = wCreSql & "  FROM (D_UMEI INNER JOIN D_URIF ON (D_UMEI.D0030 = D_URIF.D0030) And (D_UMEI.D0020 = D_URIF.D0020) And (D_UMEI.D0010 = D_URIF.D0010))"
                ' The LEFT JOIN keeps sales of products missing from M_ITEM; their T0040 is NULL
                ' and prints as an empty column 4.
                wCreSql = wCreSql & "               LEFT  JOIN M_ITEM ON  D_UMEI.D0060 = M_ITEM.D0010"

                ' With no 企画 given, all lines in the date range with a D0140 other than '' or '0'
                ' are totalled. With one given, only its lines are used, across all dates, and
                ' iSDay and iEDay are ignored.
                If iKikaku = "" Then
                    wCreSql = wCreSql & " WHERE D_UMEI.D0010 >= '" & Replace(iSDay, "'", "''") & "'"
                    wCreSql = wCreSql & "   AND D_UMEI.D0010 <= '" & Replace(iEDay, "'", "''") & "'"
                    wCreSql = wCreSql & "   AND D_UMEI.D0140 <> ''"
                    wCreSql = wCreSql & "   AND D_UMEI.D0140 <> '0'"
                Else
                    wCreSql = wCreSql & " WHERE D_UMEI.D0140 =  '" & Replace(iKikaku, "'", "''") & "'"
                End If

                ' Only selected columns are grouped on, so a product sold at several D0100 values
                ' prints as one row.
                wCreSql = wCreSql & " GROUP BY D_UMEI.D0140, D_UMEI.D0190, D_UMEI.D0070, D_UMEI.D0060, M_ITEM.D0050, D_UMEI.D0090"
                ' Sorting on D0140 first keeps the rows of one 企画 adjacent in the grid.
                wCreSql = wCreSql & " ORDER BY D_UMEI.D0140, D_UMEI.D0190, D_UMEI.D0060"

                RS_DM_RZPT = MSTDB.Execute(wCreSql)

                '製造データ領域の設定
                ReDim PRT_PRTDATA(3000, 10)
                ' Rows 0 to 3000 and columns 0 to 10 are allocated; a 3002nd row raises an
                ' out-of-range exception that the Catch turns into a return of 1.
                ReDim PRT_PRTLINE(3000)

                Dim IDX As Integer
                IDX = 0

                With RS_DM_RZPT
                    Do Until .EOF

                        PRT_PRTLINE(IDX) = ""

                        ' Each field is copied as the recordset returns it, with no number
                        ' formatting; NULL becomes an empty string.
                        If IsDBNull(.Fields("T0010").Value) Then
                            PRT_PRTDATA(IDX, 0) = ""
                        Else
                            PRT_PRTDATA(IDX, 0) = .Fields("T0010").Value
                        End If

                        If IsDBNull(.Fields("T0020").Value) Then
                            PRT_PRTDATA(IDX, 1) = ""
                        Else
                            PRT_PRTDATA(IDX, 1) = .Fields("T0020").Value
                        End If

                        If IsDBNull(.Fields("T0030").Value) Then
                            PRT_PRTDATA(IDX, 2) = ""
                        Else
                            PRT_PRTDATA(IDX, 2) = .Fields("T0030").Value
                        End If

                        If IsDBNull(.Fields("T0190").Value) Then
                            PRT_PRTDATA(IDX, 3) = ""
                        Else
                            PRT_PRTDATA(IDX, 3) = .Fields("T0190").Value
                        End If

                        If IsDBNull(.Fields("T0040").Value) Then
                            PRT_PRTDATA(IDX, 4) = ""
                        Else
                            PRT_PRTDATA(IDX, 4) = .Fields("T0040").Value
                        End If

                        If IsDBNull(.Fields("T0050").Value) Then
                            PRT_PRTDATA(IDX, 5) = ""
                        Else
                            PRT_PRTDATA(IDX, 5) = .Fields("T0050").Value
                        End If

                        If IsDBNull(.Fields("T0060").Value) Then
                            PRT_PRTDATA(IDX, 6) = ""
                        Else
                            PRT_PRTDATA(IDX, 6) = .Fields("T0060").Value
                        End If

                        If IsDBNull(.Fields("T0070").Value) Then
                            PRT_PRTDATA(IDX, 7) = ""
                        Else
                            PRT_PRTDATA(IDX, 7) = .Fields("T0070").Value
                        End If

                        If IsDBNull(.Fields("T0080").Value) Then
                            PRT_PRTDATA(IDX, 8) = ""
                        Else
                            PRT_PRTDATA(IDX, 8) = .Fields("T0080").Value
                        End If

                        IDX = IDX + 1

                        .MoveNext()
                    Loop

                    PRT_PRTDATA_CNT = IDX
                    .Close()
                End With

            Catch e As Exception
                Call ERROR_MESSAGE("", "企画実績集計表_集計", e.Message)
                PRT_PRTDATA_CNT = 0
                ' As above, the recordset is closed only when it is still open.
                If RS_DM_RZPT IsNot Nothing AndAlso RS_DM_RZPT.State = ADODB.ObjectStateEnum.adStateOpen Then RS_DM_RZPT.Close()
                Return 1
            End Try
        End If

        m_Page = 1
        ' Page count is computed the same way as for the discount report.
        m_Pmax = Math.Ceiling(PRT_PRTDATA_CNT / PRT_PRTDATA_GYOSU)

        ' These run only after a successful load. OLD_KIKAKU starts as the 企画 value of the first
        ' sorted row; with no rows it is whatever the ReDim left in that cell.
        PRT_PRTDATA_START = -1
        OLD_KIKAKU = PRT_PRTDATA(0, 0)

        企画実績集計表_集計 = 0

    End Function

End Class
