' Builds the inspection and settlement report totals for a date or date range from the sales
' tables through ADODB queries on MSTDB, and leaves the results in shared module arrays and
' counters for later printing. The department routine first runs TENKEN_JISSEKI_SYUKEI, then fills
' PRTBumonData and the PRTTermData totals, then PRTHokenData. When system setting 142 PARA4 is
' "1", it also swaps the insurance point values for counts from DM_RZPT and puts that total on
' department 1. The PLU routine fills PRTPLUData per department, PLU code and name. Both routines
' run a server upload only when the start and end days are equal, and both return False on any
' exception.
Option Strict Off
Option Explicit On

Partial Module mod21点検精算_レポート集計

    ''' <summary>
    ''' Returns True only when every step completes; the False assigned before the first query stays
    ''' in place if an exception is thrown. Callers should read PRTBumonMeisaiCount and
    ''' PRTHokenMeisaiCount rather than the array bounds, because the arrays can hold one unused
    ''' slot past the count.
    ''' </summary>
    Public Function TENKEN_REPORT_SYUKEI_BUMON(ByRef oStrErr As String, ByRef iSDay As String, ByRef iEDay As String, ByRef iMODE As String) As Boolean
        Try
            ' Runs before any reading of D_UMX2, so the aggregation below works on whatever that
            ' routine has prepared for the same day range.
            Call TENKEN_JISSEKI_SYUKEI(iSDay, iEDay)

            Dim W_SQL As String
            Dim W_REGIG As String
            W_REGIG = ""

            ' The department key column is chosen once and used in both queries, for the SELECT,
            ' GROUP BY, ORDER BY and HAVING clauses alike, so the two results always group by the
            ' same column.
            If M_SYSF_TB(142).PARA3 = "1" Then
                W_REGIG = "D0170"
            Else
                W_REGIG = "D0060"
            End If


            ' Clears the grand totals and the department array so nothing from a previous run is
            ' carried into this one.
            PRTTermData = New PRTSTermBuf()
            ReDim PRTBumonData(0)

            TENKEN_REPORT_SYUKEI_BUMON = False

            'レシートレポート部門３の読込み

            W_SQL = ""
            W_SQL = W_SQL & "SELECT"
            W_SQL = W_SQL & "       " & W_REGIG & " As A0060"
            W_SQL = W_SQL & ",  SUM(D0100) As A0100"
            W_SQL = W_SQL & ",  SUM(D0110) As A0110"
            W_SQL = W_SQL & ",  SUM(D0120) As A0120"
            W_SQL = W_SQL & "  FROM D_UMX2 AS D_UMEX"

            ' An empty end day means a single-day query on the start day; otherwise both ends of
            ' the range are inclusive.
            If (iEDay.Length = 0) Then
                W_SQL = W_SQL & " WHERE D0010 =  " & GetDat_MkSql(iSDay, 1)
            Else
                W_SQL = W_SQL & " WHERE D0010 >= " & GetDat_MkSql(iSDay, 1)
                W_SQL = W_SQL & "   And D0010 <= " & GetDat_MkSql(iEDay, 1)

            End If

            ' Rows with D0030 below 10000 are counted only when D0090 is '0', while rows above
            ' 10000 are counted whatever their D0090 is.
            W_SQL = W_SQL & "   AND (( D0030 < 10000 AND D0090 = '0' ) OR D0030 > 10000)"
            W_SQL = W_SQL & " GROUP BY " & W_REGIG
            W_SQL = W_SQL & " ORDER BY " & W_REGIG

            Dim UmeRS1 As ADODB.Recordset
            UmeRS1 = MSTDB.Execute(W_SQL)


            ' BMi is both the next free slot and the number of kept rows, and the array is grown
            ' to that slot before each row is written.
            Dim BMi As Integer = 0
            While UmeRS1.EOF = False
                ReDim Preserve PRTBumonData(BMi)

                If IsDBNull(UmeRS1.Fields("A0060").Value) Then
                    PRTBumonData(BMi).BumonCode = 0
                Else
                    PRTBumonData(BMi).BumonCode = CStr(UmeRS1.Fields("A0060").Value)
                End If

                PRTBumonData(BMi).Hoken = ""

                If IsDBNull(UmeRS1.Fields("A0110").Value) Then
                    PRTBumonData(BMi).Tensuu = 0
                Else
                    PRTBumonData(BMi).Tensuu = UmeRS1.Fields("A0110").Value
                End If

                If IsDBNull(UmeRS1.Fields("A0100").Value) Then
                    PRTBumonData(BMi).Uriage = 0
                Else
                    PRTBumonData(BMi).Uriage = UmeRS1.Fields("A0100").Value
                End If

                If IsDBNull(UmeRS1.Fields("A0120").Value) Then
                    PRTBumonData(BMi).UtiZei = 0
                Else
                    PRTBumonData(BMi).UtiZei = UmeRS1.Fields("A0120").Value
                End If

                ' In tax-exclusive mode the inner tax is removed before the zero check below; for
                ' example, sales 1100 with tax 100 are stored as 1000.
                If iMODE = "含まない" Then
                    PRTBumonData(BMi).Uriage = PRTBumonData(BMi).Uriage - PRTBumonData(BMi).UtiZei
                End If

                ' On success, M_BUMN_GET leaves the department record in W_BUMN, which supplies
                ' the name (D0030) and the group code (D0020).
                If M_BUMN_GET(PRTBumonData(BMi).BumonCode) = True Then
                    PRTBumonData(BMi).BumonMeisyou = W_BUMN.D0030
                    PRTBumonData(BMi).BumonGCode = W_BUMN.D0020
                Else
                    PRTBumonData(BMi).BumonMeisyou = ""
                    PRTBumonData(BMi).BumonGCode = 0

                End If

                ' A row whose sales end up as zero is not counted, so its slot is overwritten by
                ' the next row. If the last row is zero, it stays in the array just past
                ' PRTBumonMeisaiCount.
                If PRTBumonData(BMi).Uriage <> 0 Then
                    PRTTermData.Tensuu += PRTBumonData(BMi).Tensuu
                    PRTTermData.Uriage += PRTBumonData(BMi).Uriage
                    PRTTermData.Uzei08 += PRTBumonData(BMi).UtiZei

                    BMi = BMi + 1

                End If

                UmeRS1.MoveNext()

            End While

            PRTBumonMeisaiCount = BMi

            UmeRS1.Close()
            UmeRS1 = Nothing

            'レシート保険を集計するためのSQL文
            W_SQL = ""
            W_SQL = W_SQL & "SELECT"
            W_SQL = W_SQL & "       D0070  As A0070"
            W_SQL = W_SQL & ",  SUM(D0100) As A0100"
            W_SQL = W_SQL & ",  SUM(D0110) As A0110"
            W_SQL = W_SQL & ",  SUM(D0120) As A0120"
            W_SQL = W_SQL & "  FROM D_UMX2 AS D_UMEX"
            If (iEDay.Length = 0) Then
                W_SQL = W_SQL & " WHERE D0010 = " & GetDat_MkSql(iSDay, 1)
            Else
                W_SQL = W_SQL & " WHERE D0010 >= " & GetDat_MkSql(iSDay, 1)
                W_SQL = W_SQL & "   AND D0010 <= " & GetDat_MkSql(iEDay, 1)
            End If
            W_SQL = W_SQL & "   AND (( D0030 < 10000 AND D0090 = '0' ) OR D0030 > 10000)"
            ' Grouping by both the department column and D0070, with HAVING on the department
            ' column equal to 1, gives one row per insurance code for department 1 only.
            W_SQL = W_SQL & " GROUP BY " & W_REGIG & ", D0070"
            W_SQL = W_SQL & " HAVING " & W_REGIG & " = 1"
            W_SQL = W_SQL & " ORDER BY D0070"

            'レコードセットオープン
            Dim UmeRS2 As ADODB.Recordset
            UmeRS2 = MSTDB.Execute(W_SQL)

            'レシート保険データを部門レシートテーブルの配列に格納します。
            Dim HKi As Integer = 0
            ' PRTHokenData is not cleared before this loop, so when there are no rows only
            ' PRTHokenMeisaiCount (set to 0) shows that the result is empty.
            While UmeRS2.EOF = False

                ReDim Preserve PRTHokenData(HKi)

                '保険コード
                If IsDBNull(UmeRS2.Fields("A0070").Value) Then
                    PRTHokenData(HKi).HokenCode = ""
                Else
                    PRTHokenData(HKi).HokenCode = UmeRS2.Fields("A0070").Value
                End If

                '売上値
                If IsDBNull(UmeRS2.Fields("A0100").Value) Then
                    PRTHokenData(HKi).Uriage = 0
                Else
                    ' Sales are converted with CInt here, unlike the other sums, which are
                    ' assigned directly.
                    PRTHokenData(HKi).Uriage = CInt(UmeRS2.Fields("A0100").Value)

                End If

                '点数を加算します。
                If IsDBNull(UmeRS2.Fields("A0110").Value) Then
                    PRTHokenData(HKi).Tensuu = 0
                Else
                    PRTHokenData(HKi).Tensuu = UmeRS2.Fields("A0110").Value

                End If

                '保険名称をセットします。
                PRTHokenData(HKi).HokenMeisyou = 保険種別(PRTHokenData(HKi).HokenCode)

                HKi = HKi + 1

                UmeRS2.MoveNext()
            End While

            PRTHokenMeisaiCount = HKi
            UmeRS2.Close()
            UmeRS2 = Nothing

            ' With this setting, insurance points become claim counts. Every entry is first set to
            ' 0, so a code with no row in DM_RZPT shows 0 instead of its summed points.
            If M_SYSF_TB(142).PARA4 = "1" Then
                Dim HOK_KEN As Integer = 0

                For I As Integer = 0 To PRTHokenMeisaiCount - 1
                    PRTHokenData(I).Tensuu = 0
                Next
                '当日の保険件数を取得するためのSQL文を作成します。
                W_SQL = ""
                ' DM_RZPT is filtered on D0060 as its date column and is counted per D0030
                ' insurance code.
                W_SQL = W_SQL & "SELECT  D0030"
                W_SQL = W_SQL & ", COUNT(D0060) As KENSU"
                W_SQL = W_SQL & "  FROM DM_RZPT"

                If (iEDay.Length = 0) Then
                    W_SQL = W_SQL & " WHERE D0060 =  " & GetDat_MkSql(iSDay, 1)
                Else
                    W_SQL = W_SQL & " WHERE D0060 >= " & GetDat_MkSql(iSDay, 1)
                    W_SQL = W_SQL & "   AND D0060 <= " & GetDat_MkSql(iEDay, 1)
                End If

                W_SQL = W_SQL & " GROUP BY D0030"

                Dim UmeRS3 As ADODB.Recordset
                UmeRS3 = MSTDB.Execute(W_SQL)

                '保険件数を取得し保険データ配列に格納します。
                Dim W_HOID As String
                Dim W_KENSU As Integer
                While UmeRS3.EOF = False

                    '保険IDを取得します。
                    If IsDBNull(UmeRS3.Fields("D0030").Value) Then
                        W_HOID = ""
                    Else
                        W_HOID = UmeRS3.Fields("D0030").Value
                    End If

                    '件数を取得します。
                    If IsDBNull(UmeRS3.Fields("KENSU").Value) Then
                        W_KENSU = 0
                    Else
                        W_KENSU = UmeRS3.Fields("KENSU").Value
                    End If


                    '保険データの配列に格納します。
                    Dim Han_flg As Integer = 0

                    ' Every entry whose code matches gets the count, and every match adds to
                    ' HOK_KEN, which becomes the count total for department 1.
                    For I As Integer = 0 To PRTHokenMeisaiCount - 1
                        '保険データを保険データ配列より検索します。
                        If PRTHokenData(I).HokenCode = W_HOID Then
                            PRTHokenData(I).Tensuu = W_KENSU
                            HOK_KEN = HOK_KEN + W_KENSU
                            Han_flg = 1
                        End If

                    Next

                    '保険データが存在しない場合
                    If Han_flg = 0 Then
                        'レシート保険の配列を1つ増やします。
                        ReDim Preserve PRTHokenData(PRTHokenMeisaiCount)
                        '保険IDをセットします。
                        PRTHokenData(PRTHokenMeisaiCount).HokenCode = W_HOID

                        '売上値を０とします。
                        PRTHokenData(PRTHokenMeisaiCount).Uriage = 0

                        '保険件数をセットします。
                        PRTHokenData(PRTHokenMeisaiCount).Tensuu = W_KENSU

                        '保険名称をセットします。
                        PRTHokenData(PRTHokenMeisaiCount).HokenMeisyou = 保険種別(PRTHokenData(PRTHokenMeisaiCount).HokenCode)
                        ' A code found only in DM_RZPT is appended with zero sales, so it still
                        ' appears on the report with its count.
                        PRTHokenMeisaiCount = PRTHokenMeisaiCount + 1

                        HOK_KEN = HOK_KEN + W_KENSU
                    End If


                    UmeRS3.MoveNext()

                End While

                UmeRS3.Close()
                UmeRS3 = Nothing

                ' Rows are ordered by the department column, so department 1 sits at index 0 when
                ' it has nonzero sales and no lower code is present. In that case only its points
                ' are replaced with HOK_KEN.
                If PRTBumonMeisaiCount > 0 AndAlso PRTBumonData(0).BumonCode = 1 Then
                    PRTBumonData(0).Tensuu = HOK_KEN
                Else

                    ' Otherwise a department 1 row is inserted at the front. For example, with a
                    ' count of 2 (slots 0 and 1) the count becomes 3, the array becomes 0..3, and
                    ' the loop moves slot 1 to 2 and then slot 0 to 1 before slot 0 is rewritten.
                    PRTBumonMeisaiCount = PRTBumonMeisaiCount + 1
                    ReDim Preserve PRTBumonData(PRTBumonMeisaiCount)

                    For I As Integer = PRTBumonMeisaiCount - 2 To 0 Step -1
                        PRTBumonData(I + 1) = PRTBumonData(I)
                    Next

                    PRTBumonData(0).BumonCode = 1
                    PRTBumonData(0).Tensuu = HOK_KEN
                    ' The inserted row has zero sales and tax, and PRTTermData is not changed for
                    ' it.
                    PRTBumonData(0).Uriage = 0
                    PRTBumonData(0).UtiZei = 0

                    If M_BUMN_GET(PRTBumonData(0).BumonCode) = True Then
                        PRTBumonData(0).BumonMeisyou = W_BUMN.D0030
                        PRTBumonData(0).BumonGCode = W_BUMN.D0020
                    Else
                        PRTBumonData(0).BumonMeisyou = ""
                        PRTBumonData(0).BumonGCode = 0

                    End If


                End If

            End If

            ' The upload runs only when both days are given and equal. An empty end day is not
            ' equal to the start day, so a single-day call of that form does not upload. An upload
            ' failure is only traced and does not change the result.
            If iSDay = iEDay Then
                If SVR_BUMON_UPLOAD(iSDay) = False Then
                    TraceOut("部門データのアップロードに失敗しました。", 0)
                End If
            End If

            TENKEN_REPORT_SYUKEI_BUMON = True
        Catch ex As Exception
            ' Logs the exception. The function then returns the False set earlier, and oStrErr is
            ' left unchanged.
            ERROR_MESSAGE("mod21SOKET_SEISAN", "TENKEN_REPORT_SYUKEI_BUMON", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' iBUMON 0 means all departments. iNEBKBN 1 selects only lines whose D0170 is 8, but only when
    ''' system setting 165 PARA1 is "1". The function returns False if an exception occurs.
    ''' </summary>
    Public Function TENKEN_REPORT_SYUKEI_PLU(ByRef oStrErr As String _
                                        , ByRef iSDay As String, ByRef iEDay As String, ByRef iMODE As String _
                                        , Optional ByVal iBUMON As Integer = 0 _
                                        , Optional ByVal iNEBKBN As Integer = 0) As Boolean
        Try
            ' PRTTermData is reset here but not added to later in this routine, so its totals stay
            ' at their initial values after a PLU run.
            PRTTermData = New PRTSTermBuf()
            ReDim PRTPLUData(0)

            TENKEN_REPORT_SYUKEI_PLU = False

            ' PLUデータを取得するためのSQL文を作成します
            Dim W_SQL As String = ""
            W_SQL = W_SQL & " Select"
            W_SQL = W_SQL & "       B.D0050  As B0050"
            W_SQL = W_SQL & ",      B.D0060  As B0060"
            W_SQL = W_SQL & ",      B.D0070  As B0070"
            W_SQL = W_SQL & ",  SUM(B.D0080) As B0080"
            ' Each pair of columns is netted before summing, so B0220 becomes the discount value
            ' and B0240 the tax-exclusive amount used below.
            W_SQL = W_SQL & ",  SUM(B.D0220 - B.D0230) As B0220"
            W_SQL = W_SQL & ",  SUM(B.D0240 - B.D0250) As B0240"
            W_SQL = W_SQL & ",  SUM(B.D0270) As B0270"
            ' Each D_UMEI line is joined to its D_URIF record on the three columns D0010, D0020
            ' and D0030, so that the header conditions on C.D0080 and C.D0090 can filter the
            ' lines.
            W_SQL = W_SQL & " FROM D_UMEI B INNER JOIN D_URIF C On (B.D0010=C.D0010 And B.D0020=C.D0020 And B.D0030=C.D0030)"

            If (iEDay.Length = 0) Then
                W_SQL = W_SQL & " WHERE B.D0010 = " & GetDat_MkSql(iSDay, 1)
            Else
                W_SQL = W_SQL & " WHERE B.D0010 >= " & GetDat_MkSql(iSDay, 1)
                W_SQL = W_SQL & "   And B.D0010 <= " & GetDat_MkSql(iEDay, 1)
            End If

            W_SQL = W_SQL & "   And C.D0080 = '0'"
            W_SQL = W_SQL & "   And C.D0090 =  0"
            If iBUMON <> 0 Then
                W_SQL = W_SQL & "   And B.D0050 = " & iBUMON
            End If

            ' When the setting is on, discount type 8 lines are split from the rest: iNEBKBN 1
            ' keeps only those lines, and any other value leaves them out.
            If M_SYSF_TB(165).PARA1 = "1" Then
                If iNEBKBN = 1 Then
                    W_SQL = W_SQL & "   And B.D0170 =  8"
                Else
                    W_SQL = W_SQL & "   And B.D0170 <> 8"
                End If

            End If

            ' Lines with an empty PLU code are dropped. Because the name is part of the grouping,
            ' one code sold under two names gives two rows.
            W_SQL = W_SQL & "   And B.D0060 <> ''"
            W_SQL = W_SQL & " GROUP BY B.D0050, B.D0060, B.D0070"

            Dim W_SQL_2 As String = ""
            ' The grouped query is wrapped in a subquery so it can be ordered by its output
            ' aliases, department first and then PLU code.
            W_SQL_2 = W_SQL_2 & " Select * FROM ( " & W_SQL & ") A ORDER BY A.B0050, A.B0060"
            Dim UmePLU As ADODB.Recordset
            UmePLU = MSTDB.Execute(W_SQL_2)

            'レシートPLUを集計します
            Dim PLUi As Integer = 0
            While UmePLU.EOF = False
                ' Unlike the department loop, every PLU row is kept, including rows whose amounts
                ' are zero.
                ReDim Preserve PRTPLUData(PLUi)

                If IsDBNull(UmePLU.Fields("B0050").Value) Then
                    PRTPLUData(PLUi).BumonCode = 0
                Else
                    PRTPLUData(PLUi).BumonCode = UmePLU.Fields("B0050").Value
                End If

                If IsDBNull(UmePLU.Fields("B0060").Value) Then
                    PRTPLUData(PLUi).PLUCode = ""
                Else
                    PRTPLUData(PLUi).PLUCode = UmePLU.Fields("B0060").Value
                End If


                If IsDBNull(UmePLU.Fields("B0070").Value) Then
                    PRTPLUData(PLUi).PLUMeisyou = ""
                Else
                    PRTPLUData(PLUi).PLUMeisyou = UmePLU.Fields("B0070").Value
                End If

                If IsDBNull(UmePLU.Fields("B0080").Value) Then
                    PRTPLUData(PLUi).Tensuu = 0
                Else
                    PRTPLUData(PLUi).Tensuu = UmePLU.Fields("B0080").Value
                End If


                Dim KIN1 As Integer
                Dim KIN2 As Integer

                If IsDBNull(UmePLU.Fields("B0240").Value) Then
                    KIN1 = 0
                Else
                    KIN1 = UmePLU.Fields("B0240").Value
                End If

                If IsDBNull(UmePLU.Fields("B0270").Value) Then
                    KIN2 = 0
                Else
                    KIN2 = UmePLU.Fields("B0270").Value
                End If

                ' For example, with KIN1 1000 and KIN2 1100, sales are 1000 in tax-exclusive mode
                ' and 1100 otherwise, and the inner tax is 100 in both modes.
                If iMODE = "含まない" Then
                    PRTPLUData(PLUi).Uriage = KIN1
                Else
                    PRTPLUData(PLUi).Uriage = KIN2
                End If

                PRTPLUData(PLUi).UtiZei = KIN2 - KIN1

                If IsDBNull(UmePLU.Fields("B0220").Value) Then
                    PRTPLUData(PLUi).Nebiki = 0
                Else
                    PRTPLUData(PLUi).Nebiki = UmePLU.Fields("B0220").Value
                End If


                PLUi = PLUi + 1

                UmePLU.MoveNext()
            End While


            ' PRTPLUMeisaiCount is the only reliable row count: when there are no rows, the array
            ' still has its single slot 0.
            PRTPLUMeisaiCount = PLUi
            UmePLU.Close()
            UmePLU = Nothing

            ' As in the department routine, the product upload runs only when both days are given
            ' and identical, and a failure is only traced.
            If iSDay = iEDay Then
                If SVR_TANPIN_UPLOAD(iSDay) = False Then
                    TraceOut("単品データのアップロードに失敗しました。", 0)
                End If
            End If


            TENKEN_REPORT_SYUKEI_PLU = True

            Exit Function

        Catch ex As Exception
            ' Logs the exception, and the function returns the False set before the query.
            ERROR_MESSAGE("mod21SOKET_SEISAN", "TENKEN_REPORT_SYUKEI_PLU", ex.Message)
        End Try
    End Function

End Module
