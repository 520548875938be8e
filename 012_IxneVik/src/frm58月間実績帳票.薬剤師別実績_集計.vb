' Aggregates the DM_RZPT records within a month range by the D1070 code and fills the shared
' HOUSYU_SYUKEI array with one row per code plus a final store-total row that PRT_RETSU column
' layout and PRT_PRTDATA_CNT then drive for printing. Each code's label comes from the D0020
' column of M_YAKU. The total row starts from whatever HOUSYU_TENKEI already holds, so
' HOUSYU_TENKEI must be filled before this runs. The function returns 0 on success and 1 when
' nothing matched or an exception occurred.
Partial Public Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form

    '********************************************************************************
    '概要：薬剤師別実績_集計
    '引数：strSELYM1
    '引数：strSELYM2
    '戻値：0=Sucess, 1=Error
    '********************************************************************************
    Public Function 薬剤師別実績_集計(ByRef strSELYM1 As String, ByRef strSELYM2 As String) As Integer
        Try

            '帳票タイトル 設定
            PRT_RETSU(0).RNAME = "　　　薬　剤　師　名"
            PRT_RETSU(0).RHABA = 140

            Dim SQL As String
            SQL = ""
            ' Each SUM column is the total of one per-record quantity, and COUNT gives the number
            ' of records per D1070 code. Only G0080 to G0140 are read back below.
            SQL = SQL & "SELECT"
            SQL = SQL & "  D1070        AS G0010"
            SQL = SQL & ", COUNT(D1070) As G0030"
            SQL = SQL & ", SUM(D0080)   As G0080"              '  数量 0.5包
            SQL = SQL & ", Sum(D0090)   As G0090"              '  数量 1.0包
            SQL = SQL & ", Sum(D0100)   As G0100"              '  数量 1.5包
            SQL = SQL & ", Sum(D0110)   As G0110"              '  数量 その他
            SQL = SQL & ", Sum(D0120)   As G0120"              '  分割混注
            SQL = SQL & ", Sum(D0121)   As G0121"              '  分割　(照射後混注の数)
            SQL = SQL & ", Sum(D0122)   As G0122"              '  混注　(照射後分割の数)
            SQL = SQL & ", Sum(D0130)   As G0130"              '  手入力
            SQL = SQL & ", Sum(D0140)   As G0140"              '  照射後
            SQL = SQL & ", Sum(D0150)   As G0150"              '  定数補充
            SQL = SQL & ", Sum(D0160)   As G0160"              '  期限チェック
            SQL = SQL & ", Sum(D0170)   As G0170"              '  患者追加
            SQL = SQL & ", Sum(D0180)   As G0180"              '  特定生物由来製剤記録
            SQL = SQL & ", Sum(D0185)   As G0185"              '  調剤キャンセル
            SQL = SQL & " FROM  DM_RZPT"
            ' The two branches differ only in substring syntax, SUBSTRING for SQL Server and Mid
            ' with bracketed names otherwise. The key compared is the first six characters of
            ' D0060.
            If (SYS_DBM_TYPE = SYS_DBM_SQLServer) Then
                If (strSELYM1 = strSELYM2) Then
                    ' The period text is reduced to characters 1-4 and 6-7, so "1234/56" becomes
                    ' "123456". Single quotes are doubled so the value stays inside the SQL
                    ' literal. Equal bounds use "=", and unequal bounds use an inclusive range.
                    SQL = SQL & " WHERE SUBSTRING(D0060, 1, 6) =  '" & Replace(Mid(strSELYM1, 1, 4) & Mid(strSELYM1, 6, 2), "'", "''") & "'"
                Else
                    SQL = SQL & " WHERE SUBSTRING(D0060, 1, 6) >= '" & Replace(Mid(strSELYM1, 1, 4) & Mid(strSELYM1, 6, 2), "'", "''") & "'"
                    SQL = SQL & "   AND SUBSTRING(D0060, 1, 6) <= '" & Replace(Mid(strSELYM2, 1, 4) & Mid(strSELYM2, 6, 2), "'", "''") & "'"
                End If
            Else
                If (strSELYM1 = strSELYM2) Then
                    SQL = SQL & " WHERE Mid([D0060], 1, 6) =  '" & Replace(Mid(strSELYM1, 1, 4) & Mid(strSELYM1, 6, 2), "'", "''") & "'"
                Else
                    SQL = SQL & " WHERE Mid([D0060], 1, 6) >= '" & Replace(Mid(strSELYM1, 1, 4) & Mid(strSELYM1, 6, 2), "'", "''") & "'"
                    SQL = SQL & "   AND Mid([D0060], 1, 6) <= '" & Replace(Mid(strSELYM2, 1, 4) & Mid(strSELYM2, 6, 2), "'", "''") & "'"
                End If
            End If

            SQL = SQL & " GROUP BY D1070"
            ' Rows come back with the highest count of non-null D1050 values first, and the array
            ' keeps that order.
            SQL = SQL & " ORDER BY COUNT(D1050) DESC"

            RS_HOUSYU_SYUKEI = MSTDB.Execute(SQL)
            With RS_HOUSYU_SYUKEI

                ' When the query returns no rows, the message is left in SYS_PRINT_ERROR for the
                ' caller and HOUSYU_SYUKEI is not touched.
                If (.EOF) Then
                    SYS_PRINT_ERROR = "該当データは存在しません"
                    薬剤師別実績_集計 = 1
                    .Close()
                    Exit Function
                End If

                Dim I4 As Integer
                I4 = 0
                While Not (.EOF)
                    ' Rows whose group code is NULL are skipped entirely. I4 does not advance for
                    ' them, so they leave no gap in the array and add nothing to the total row.
                    If IsDBNull(.Fields("G0010").Value) = False Then
                        ' The array grows by one element per accepted row, and Preserve keeps the
                        ' earlier rows.
                        ReDim Preserve HOUSYU_SYUKEI(I4)
                        Dim WAGOU As String = ""
                        If (IsDBNull(.Fields("G0010").Value) = True) Then
                            WAGOU = ""
                        Else
                            WAGOU = CStr(.Fields("G0010").Value)
                        End If
                        ' An empty-string code gets a fixed placeholder label and no master
                        ' lookup.
                        If (WAGOU = "") Then
                            HOUSYU_SYUKEI(I4).M0030 = "※入力なし"
                        Else
                            ' The "※"-prefixed code is kept as the label unless M_YAKU has a row
                            ' for this code with a non-null D0020.
                            HOUSYU_SYUKEI(I4).M0030 = "※" & CStr(.Fields("G0010").Value)
                            Dim RS As ADODB.Recordset
                            SQL = "SELECT * FROM M_YAKU WHERE D0010 = '" & Replace(CStr(.Fields("G0010").Value), "'", "''") & "'"
                            RS = MSTDB.Execute(SQL)
                            If (RS.EOF = False) Then
                                If (IsDBNull(RS.Fields("D0020").Value) = False) Then
                                    HOUSYU_SYUKEI(I4).M0030 = CStr(RS.Fields("D0020").Value)
                                End If
                            End If
                            RS.Close()
                        End If

                        ' M0050 and M0060 both hold the record count. M0050 later serves as the
                        ' base for the percentage column.
                        If IsDBNull(.Fields("G0030").Value) Then
                            HOUSYU_SYUKEI(I4).M0050 = 0
                        Else
                            HOUSYU_SYUKEI(I4).M0050 = CInt(.Fields("G0030").Value)
                        End If
                        '-------------------------------------------------------------------------------------
                        '  0.5ごとの処理
                        '-------------------------------------------------------------------------------------
                        If IsDBNull(.Fields("G0030").Value) Then
                            HOUSYU_SYUKEI(I4).M0060 = 0
                        Else
                            HOUSYU_SYUKEI(I4).M0060 = CInt(.Fields("G0030").Value)
                        End If
                        If IsDBNull(.Fields("G0080").Value) Then
                            HOUSYU_SYUKEI(I4).M0070 = 0
                        Else
                            HOUSYU_SYUKEI(I4).M0070 = CInt(.Fields("G0080").Value)
                        End If
                        If IsDBNull(.Fields("G0090").Value) Then
                            HOUSYU_SYUKEI(I4).M0080 = 0
                        Else
                            HOUSYU_SYUKEI(I4).M0080 = CInt(.Fields("G0090").Value)
                        End If
                        If IsDBNull(.Fields("G0100").Value) Then
                            HOUSYU_SYUKEI(I4).M0090 = 0
                        Else
                            HOUSYU_SYUKEI(I4).M0090 = CInt(.Fields("G0100").Value)
                        End If
                        If IsDBNull(.Fields("G0110").Value) Then
                            HOUSYU_SYUKEI(I4).M0100 = 0
                        Else
                            HOUSYU_SYUKEI(I4).M0100 = CInt(.Fields("G0110").Value)
                        End If
                        If IsDBNull(.Fields("G0140").Value) Then
                            HOUSYU_SYUKEI(I4).M0120 = 0
                        Else
                            HOUSYU_SYUKEI(I4).M0120 = CInt(.Fields("G0140").Value)
                        End If
                        If IsDBNull(.Fields("G0130").Value) Then
                            HOUSYU_SYUKEI(I4).M0130 = 0
                        Else
                            HOUSYU_SYUKEI(I4).M0130 = CInt(.Fields("G0130").Value)
                        End If

                        If IsDBNull(.Fields("G0121").Value) Then
                            HOUSYU_SYUKEI(I4).M0140 = 0
                        Else
                            HOUSYU_SYUKEI(I4).M0140 = CInt(.Fields("G0121").Value)
                        End If

                        If IsDBNull(.Fields("G0122").Value) Then
                            HOUSYU_SYUKEI(I4).M0150 = 0
                        Else
                            HOUSYU_SYUKEI(I4).M0150 = CInt(.Fields("G0122").Value)
                        End If
                        ' M0110 is the sum of the four quantity sums, for example 3 + 5 + 1 + 2 =
                        ' 11.
                        HOUSYU_SYUKEI(I4).M0110 = HOUSYU_SYUKEI(I4).M0070 + HOUSYU_SYUKEI(I4).M0080 + HOUSYU_SYUKEI(I4).M0090 + HOUSYU_SYUKEI(I4).M0100
                        ' This runs after M0120 is set, so M0130 holds G0130 minus G0140; for
                        ' example 10 - 3 gives 7. Doing it earlier would subtract zero.
                        HOUSYU_SYUKEI(I4).M0130 -= HOUSYU_SYUKEI(I4).M0120
                        I4 += 1
                    End If
                    .MoveNext()
                End While

                '合計を求めるレコードを追加
                ReDim Preserve HOUSYU_SYUKEI(I4)
                ' At this point I4 counts only the code rows, and the ReDim above added one extra
                ' slot at index I4 for the total.
                HOUSYU_SYUKEI_CNT = CShort(I4)
                HOUSYU_SYUKEI(I4).M0030 = "　 " & "店舗合計"

                ' The total row is seeded from HOUSYU_TENKEI, and each code row is then added on
                ' top.
                HOUSYU_SYUKEI(I4).M0050 = HOUSYU_TENKEI.M0050
                HOUSYU_SYUKEI(I4).M0060 = HOUSYU_TENKEI.M0060
                HOUSYU_SYUKEI(I4).M0070 = HOUSYU_TENKEI.M0070
                HOUSYU_SYUKEI(I4).M0080 = HOUSYU_TENKEI.M0080
                HOUSYU_SYUKEI(I4).M0090 = HOUSYU_TENKEI.M0090
                HOUSYU_SYUKEI(I4).M0100 = HOUSYU_TENKEI.M0100
                HOUSYU_SYUKEI(I4).M0110 = HOUSYU_TENKEI.M0110
                HOUSYU_SYUKEI(I4).M0120 = HOUSYU_TENKEI.M0120
                HOUSYU_SYUKEI(I4).M0130 = HOUSYU_TENKEI.M0130
                HOUSYU_SYUKEI(I4).M0140 = HOUSYU_TENKEI.M0140
                HOUSYU_SYUKEI(I4).M0150 = HOUSYU_TENKEI.M0150

                ' Only rows 0 to CNT-1 are summed, so the total row is never added to itself.
                For I As Integer = 0 To HOUSYU_SYUKEI_CNT - 1
                    HOUSYU_SYUKEI(I4).M0050 += HOUSYU_SYUKEI(I).M0050
                    HOUSYU_SYUKEI(I4).M0060 += HOUSYU_SYUKEI(I).M0060
                    HOUSYU_SYUKEI(I4).M0070 += HOUSYU_SYUKEI(I).M0070
                    HOUSYU_SYUKEI(I4).M0080 += HOUSYU_SYUKEI(I).M0080
                    HOUSYU_SYUKEI(I4).M0090 += HOUSYU_SYUKEI(I).M0090
                    HOUSYU_SYUKEI(I4).M0100 += HOUSYU_SYUKEI(I).M0100
                    HOUSYU_SYUKEI(I4).M0110 += HOUSYU_SYUKEI(I).M0110
                    HOUSYU_SYUKEI(I4).M0120 += HOUSYU_SYUKEI(I).M0120
                    HOUSYU_SYUKEI(I4).M0130 += HOUSYU_SYUKEI(I).M0130
                    HOUSYU_SYUKEI(I4).M0140 += HOUSYU_SYUKEI(I).M0140
                    HOUSYU_SYUKEI(I4).M0150 += HOUSYU_SYUKEI(I).M0150
                Next I
                ' The count now includes the total row, which is the last element.
                HOUSYU_SYUKEI_CNT += 1S


                For I As Integer = 0 To HOUSYU_SYUKEI_CNT - 1
                    ' Each row's share is its M0050 divided by the total row's M0050, times 100;
                    ' for example 25 of 200 gives 12.5. The total row itself gets 100 whenever its
                    ' M0050 is non-zero.
                    HOUSYU_SYUKEI(I).M0040 = HOUSYU_SYUKEI(I).M0050 / HOUSYU_SYUKEI(HOUSYU_SYUKEI_CNT - 1).M0050 * 100
                Next

                .Close()
            End With

            ' The print routine takes its row count from here, with the total row included.
            PRT_PRTDATA_CNT = HOUSYU_SYUKEI_CNT

            薬剤師別実績_集計 = 0

        Catch ex As Exception
            ' Any failure is reported through ERROR_MESSAGE, and the main recordset is closed only
            ' if it is still open.
            Call ERROR_MESSAGE("", "薬剤師別実績_集計", ex.Message)
            If RS_HOUSYU_SYUKEI IsNot Nothing AndAlso RS_HOUSYU_SYUKEI.State = ADODB.ObjectStateEnum.adStateOpen Then RS_HOUSYU_SYUKEI.Close()
            薬剤師別実績_集計 = 1
        End Try

    End Function


End Class
