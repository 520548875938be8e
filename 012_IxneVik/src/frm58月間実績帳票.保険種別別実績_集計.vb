' Builds the per-insurance-type monthly result rows for the report. It groups DM_RZPT rows by
' D0030 over a year-month range and copies the count and summed amounts into the shared
' HOUSYU_SYUKEI array. It then appends a store-total row, which starts from HOUSYU_TENKEI and adds
' every type row, and computes each row's count share in M0040. The results leave through shared
' state: HOUSYU_SYUKEI, HOUSYU_SYUKEI_CNT, PRT_RETSU, SYS_PRINT_ERROR and PRT_PRTDATA_CNT. It
' returns 0 on success and 1 when no rows match or an exception occurs.
Partial Public Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------------------------------------------
    ' 機能      : データ取込
    '------------------------------------------------------------------------------------------------
    Public Function 保険種別別実績_集計(
                        ByRef strSELYM1 As String,
                        ByRef strSELYM2 As String) As Integer


        Try

            ' The first report column's caption and width are set before the query runs, so they
            ' stay set even when the function later returns 1.
            PRT_RETSU(0).RNAME = "　　　保　険　種　別"
            PRT_RETSU(0).RHABA = 140

            ' Takes the four characters before position 5 and the two characters from position 6,
            ' giving a six-character year-month key; single quotes are doubled so a quote in the
            ' input cannot end the SQL literal.
            Dim wkYM1 As String = Replace(Mid(strSELYM1, 1, 4) & Mid(strSELYM1, 6, 2), "'", "''")
            Dim wkYM2 As String = Replace(Mid(strSELYM2, 1, 4) & Mid(strSELYM2, 6, 2), "'", "''")

            Dim strSQL As String = ""

            strSQL = ""
            strSQL = strSQL & "SELECT"
            strSQL = strSQL & "  D0030        AS G0010"
            strSQL = strSQL & ", COUNT(D0030) As G0030"
            strSQL = strSQL & ", SUM(D0080)   As G0080"
            strSQL = strSQL & ", Sum(D0090)   As G0090"
            strSQL = strSQL & ", Sum(D0100)   As G0100"
            strSQL = strSQL & ", Sum(D0110)   As G0110"
            strSQL = strSQL & ", Sum(D0120)   As G0120"
            strSQL = strSQL & ", Sum(D0121)   As G0121"
            strSQL = strSQL & ", Sum(D0122)   As G0122"
            strSQL = strSQL & ", Sum(D0130)   As G0130"
            strSQL = strSQL & ", Sum(D0140)   As G0140"
            strSQL = strSQL & ", Sum(D0150)   As G0150"
            strSQL = strSQL & ", Sum(D0160)   As G0160"
            strSQL = strSQL & ", Sum(D0170)   As G0170"
            strSQL = strSQL & ", Sum(D0180)   As G0180"
            strSQL = strSQL & ", Sum(D0185)   As G0185"

            strSQL = strSQL & " FROM  DM_RZPT"
            ' SQL Server needs SUBSTRING; the other engine path uses the Mid function with a
            ' bracketed column name, and both compare the first six characters of D0060 with the
            ' keys.
            If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
                ' Equal inputs give one equality test; otherwise the range is inclusive, and
                ' string comparison orders correctly because both sides are fixed six-character
                ' digit keys.
                If strSELYM1 = strSELYM2 Then
                    strSQL = strSQL & " WHERE SUBSTRING(D0060, 1, 6) =  '" & wkYM1 & "'"
                Else
                    strSQL = strSQL & " WHERE SUBSTRING(D0060, 1, 6) >= '" & wkYM1 & "'"
                    strSQL = strSQL & "   AND SUBSTRING(D0060, 1, 6) <= '" & wkYM2 & "'"
                End If
            Else
                If strSELYM1 = strSELYM2 Then
                    strSQL = strSQL & " WHERE Mid([D0060], 1, 6) =  '" & wkYM1 & "'"
                Else
                    strSQL = strSQL & " WHERE Mid([D0060], 1, 6) >= '" & wkYM1 & "'"
                    strSQL = strSQL & "   AND Mid([D0060], 1, 6) <= '" & wkYM2 & "'"
                End If
            End If

            ' Grouping and ordering by D0030 produce one row per insurance type in code order,
            ' which becomes the order of the report rows.
            strSQL = strSQL & " GROUP BY D0030"
            strSQL = strSQL & " ORDER BY D0030"

            ' Clearing the shared recordset first means that if Execute throws, the Catch block
            ' sees Nothing and does not close a recordset left from an earlier call.
            RS_HOUSYU_SYUKEI = Nothing
            RS_HOUSYU_SYUKEI = MSTDB.Execute(strSQL)

            With RS_HOUSYU_SYUKEI
                'データセットが取得できたかのチェック
                If .EOF Then
                    SYS_PRINT_ERROR = "該当データは存在しません"
                    .Close()
                    Return 1
                End If

                Dim i As Integer = 0

                Do While .EOF <> True

                    ' A group whose D0030 is null is skipped entirely, so its amounts appear in no
                    ' type row and are not added into the store total.
                    If IsDBNull(.Fields("G0010").Value) = False Then

                        ' The array grows by one slot for each kept group, so i always equals the
                        ' number of type rows filled so far.
                        ReDim Preserve HOUSYU_SYUKEI(i)

                        Dim wk_DATA As String = ""

                        If IsDBNull(.Fields("G0010").Value) Then
                            wk_DATA = ""
                        Else
                            wk_DATA = .Fields("G0010").Value
                        End If

                        ' Known codes get a fixed label after the code, for example "2" becomes
                        ' "2: 国保"; any other code is labelled 不明.
                        Select Case wk_DATA
                            Case "1" : HOUSYU_SYUKEI(i).M0030 = wk_DATA & ": 医保or公費"
                            Case "2" : HOUSYU_SYUKEI(i).M0030 = wk_DATA & ": 国保"
                            Case "3" : HOUSYU_SYUKEI(i).M0030 = wk_DATA & ": 労災"
                            Case "4" : HOUSYU_SYUKEI(i).M0030 = wk_DATA & ": 自賠"
                            Case "5" : HOUSYU_SYUKEI(i).M0030 = wk_DATA & ": 公害"
                            Case "6" : HOUSYU_SYUKEI(i).M0030 = wk_DATA & ": 自費"
                            Case "7" : HOUSYU_SYUKEI(i).M0030 = wk_DATA & ": 介護"
                            Case "A" : HOUSYU_SYUKEI(i).M0030 = wk_DATA & ": 後期高齢者"
                            Case Else : HOUSYU_SYUKEI(i).M0030 = wk_DATA & ": 不明"
                        End Select

                        If IsDBNull(.Fields("G0030").Value) Then
                            HOUSYU_SYUKEI(i).M0050 = 0
                        Else
                            ' M0050 and M0060 both take the group's row count.
                            HOUSYU_SYUKEI(i).M0050 = .Fields("G0030").Value
                        End If

                        If IsDBNull(.Fields("G0030").Value) Then
                            HOUSYU_SYUKEI(i).M0060 = 0
                        Else
                            HOUSYU_SYUKEI(i).M0060 = .Fields("G0030").Value
                        End If

                        If IsDBNull(.Fields("G0080").Value) Then
                            HOUSYU_SYUKEI(i).M0070 = 0
                        Else
                            HOUSYU_SYUKEI(i).M0070 = .Fields("G0080").Value
                        End If
                        If IsDBNull(.Fields("G0090").Value) Then
                            HOUSYU_SYUKEI(i).M0080 = 0
                        Else
                            HOUSYU_SYUKEI(i).M0080 = .Fields("G0090").Value
                        End If
                        If IsDBNull(.Fields("G0100").Value) Then
                            HOUSYU_SYUKEI(i).M0090 = 0
                        Else
                            HOUSYU_SYUKEI(i).M0090 = .Fields("G0100").Value
                        End If
                        If IsDBNull(.Fields("G0110").Value) Then
                            HOUSYU_SYUKEI(i).M0100 = 0
                        Else
                            HOUSYU_SYUKEI(i).M0100 = .Fields("G0110").Value
                        End If

                        If IsDBNull(.Fields("G0140").Value) Then
                            HOUSYU_SYUKEI(i).M0120 = 0
                        Else
                            HOUSYU_SYUKEI(i).M0120 = .Fields("G0140").Value
                        End If

                        If IsDBNull(.Fields("G0130").Value) Then
                            HOUSYU_SYUKEI(i).M0130 = 0
                        Else
                            HOUSYU_SYUKEI(i).M0130 = .Fields("G0130").Value
                        End If

                        If IsDBNull(.Fields("G0121").Value) Then
                            HOUSYU_SYUKEI(i).M0140 = 0
                        Else
                            HOUSYU_SYUKEI(i).M0140 = .Fields("G0121").Value
                        End If
                        If IsDBNull(.Fields("G0122").Value) Then
                            HOUSYU_SYUKEI(i).M0150 = 0
                        Else
                            HOUSYU_SYUKEI(i).M0150 = .Fields("G0122").Value
                        End If

                        ' M0110 is derived as the sum of the four amounts M0070 through M0100
                        ' rather than read from the query.
                        HOUSYU_SYUKEI(i).M0110 = HOUSYU_SYUKEI(i).M0070 + HOUSYU_SYUKEI(i).M0080 + HOUSYU_SYUKEI(i).M0090 + HOUSYU_SYUKEI(i).M0100
                        ' M0130 ends up as G0130 minus G0140, reusing M0120, which already holds
                        ' G0140.
                        HOUSYU_SYUKEI(i).M0130 = HOUSYU_SYUKEI(i).M0130 - HOUSYU_SYUKEI(i).M0120

                        i = i + 1

                    End If

                    .MoveNext()

                Loop

                ' One more slot is added at index i for the total row, while HOUSYU_SYUKEI_CNT
                ' counts only the type rows so the loop below does not add the total row into
                ' itself; with three type rows, the total sits at index 3.
                ReDim Preserve HOUSYU_SYUKEI(i)
                HOUSYU_SYUKEI_CNT = i

                ' The total row starts from whatever HOUSYU_TENKEI holds, then gains each type
                ' row's values, so HOUSYU_TENKEI must be filled before this call.
                HOUSYU_SYUKEI(i).M0030 = "　 店舗合計"
                HOUSYU_SYUKEI(i).M0050 = HOUSYU_TENKEI.M0050
                HOUSYU_SYUKEI(i).M0060 = HOUSYU_TENKEI.M0060
                HOUSYU_SYUKEI(i).M0070 = HOUSYU_TENKEI.M0070
                HOUSYU_SYUKEI(i).M0080 = HOUSYU_TENKEI.M0080
                HOUSYU_SYUKEI(i).M0090 = HOUSYU_TENKEI.M0090
                HOUSYU_SYUKEI(i).M0100 = HOUSYU_TENKEI.M0100
                HOUSYU_SYUKEI(i).M0110 = HOUSYU_TENKEI.M0110
                HOUSYU_SYUKEI(i).M0120 = HOUSYU_TENKEI.M0120
                HOUSYU_SYUKEI(i).M0130 = HOUSYU_TENKEI.M0130
                HOUSYU_SYUKEI(i).M0140 = HOUSYU_TENKEI.M0140
                HOUSYU_SYUKEI(i).M0150 = HOUSYU_TENKEI.M0150

                For i2 = 0 To HOUSYU_SYUKEI_CNT - 1
                    HOUSYU_SYUKEI(i).M0050 += HOUSYU_SYUKEI(i2).M0050
                    HOUSYU_SYUKEI(i).M0060 += HOUSYU_SYUKEI(i2).M0060
                    HOUSYU_SYUKEI(i).M0070 += HOUSYU_SYUKEI(i2).M0070
                    HOUSYU_SYUKEI(i).M0080 += HOUSYU_SYUKEI(i2).M0080
                    HOUSYU_SYUKEI(i).M0090 += HOUSYU_SYUKEI(i2).M0090
                    HOUSYU_SYUKEI(i).M0100 += HOUSYU_SYUKEI(i2).M0100
                    HOUSYU_SYUKEI(i).M0110 += HOUSYU_SYUKEI(i2).M0110
                    HOUSYU_SYUKEI(i).M0120 += HOUSYU_SYUKEI(i2).M0120
                    HOUSYU_SYUKEI(i).M0130 += HOUSYU_SYUKEI(i2).M0130
                    HOUSYU_SYUKEI(i).M0140 += HOUSYU_SYUKEI(i2).M0140
                    HOUSYU_SYUKEI(i).M0150 += HOUSYU_SYUKEI(i2).M0150
                Next

                ' The count now includes the total row, which is the last index used by the share
                ' loop.
                HOUSYU_SYUKEI_CNT += 1

                For i = 0 To HOUSYU_SYUKEI_CNT - 1
                    ' Each row's count is divided by the total row's count and scaled by 100, for
                    ' example 25 out of 200 gives 12.5 before it is stored in M0040.
                    HOUSYU_SYUKEI(i).M0040 = HOUSYU_SYUKEI(i).M0050 / HOUSYU_SYUKEI(HOUSYU_SYUKEI_CNT - 1).M0050 * 100
                Next


                ' The recordset is closed only after the loop and the totals are done, because
                ' every step above reads from it.
                .Close()


            End With

            ' PRT_PRTDATA_CNT is set to 1 only on the success path.
            PRT_PRTDATA_CNT = 1

            Return 0

        Catch ex As Exception
            ' After the error is reported, the open recordset is closed and the function
            ' returns the same non-zero code used when no data is found.
            ERROR_MESSAGE("", "保険種別別実績_集計", ex.Message)
            If RS_HOUSYU_SYUKEI IsNot Nothing Then RS_HOUSYU_SYUKEI.Close()
            Return 1
        End Try

    End Function

End Class
