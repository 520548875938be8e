' Computes figures for a monthly results report, using records and arrays shared across the form.
' One routine fills in the rest of the current sales/purchase subtotal record for group 1 or 2. It
' derives cost, gross profit and six percentage ratios, then adds the subtotal into the
' PRT_URISHI_ZEN accumulator. The other routine reads one month of dispensing rows through the
' shared MSTDB connection and builds one labelled row per day in HOUSYU_SYUKEI, followed by a
' store total row. It returns 0 on success and 1 on failure, putting the message in
' SYS_PRINT_ERROR or passing it to ERROR_MESSAGE.
Imports ADODB
Imports System.Data.SqlClient

Partial Public Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form

    '売上仕入月報_小計計算
    '   :引数  BGRP 　：計算対象グループ
    Public Sub 売上仕入月報_小計計算(ByVal BGRP As Integer)
        ' Only groups 1 and 2 load values from M_YSAN; any other BGRP skips this block, so the
        ' ratios below are worked out from whatever PRT_URISHI_KEI already holds. URI1, URI2, SHI1
        ' and SHI2 are read but never set here, so the caller must fill them first.
        Select Case BGRP
            Case 1
                PRT_URISHI_KEI.URI3 = M_YSAN.D0040
                PRT_URISHI_KEI.SHI3 = M_YSAN.D0060
                PRT_URISHI_KEI.ZAI2 = M_YSAN.D0080
                PRT_URISHI_KEI.ARA2 = M_YSAN.D0100
                PRT_URISHI_KEI.ZAI1 = M_YSAN.D0120
                ' Cost is opening stock plus purchases minus closing stock: Z0120=500, SHI1=300,
                ' D0120=200 gives GEN1=600, and with URI1=1000 the next line gives ARA1=400.
                PRT_URISHI_KEI.GEN1 = M_YSAN.Z0120 + PRT_URISHI_KEI.SHI1 - M_YSAN.D0120
                PRT_URISHI_KEI.ARA1 = PRT_URISHI_KEI.URI1 - PRT_URISHI_KEI.GEN1
            Case 2
                PRT_URISHI_KEI.URI3 = M_YSAN.D0050
                PRT_URISHI_KEI.SHI3 = M_YSAN.D0070
                PRT_URISHI_KEI.ZAI2 = M_YSAN.D0090
                PRT_URISHI_KEI.ARA2 = M_YSAN.D0110
                PRT_URISHI_KEI.ZAI1 = M_YSAN.D0130
                PRT_URISHI_KEI.GEN1 = M_YSAN.Z0130 + PRT_URISHI_KEI.SHI1 - M_YSAN.D0130
                ' Same derivation as group 1, but it reads the next column of each M_YSAN pair
                ' (D0050 instead of D0040, Z0130 instead of Z0120, and so on).
                PRT_URISHI_KEI.ARA1 = PRT_URISHI_KEI.URI1 - PRT_URISHI_KEI.GEN1
        End Select

        '比率計算
        If PRT_URISHI_KEI.URI2 = 0 Then
            PRT_URISHI_KEI.RIT1 = 0
        Else
            ' For example, URI1=1500 and URI2=1200 give 1500/1200*100 = 125.
            PRT_URISHI_KEI.RIT1 = (PRT_URISHI_KEI.URI1 / PRT_URISHI_KEI.URI2 * 100)
        End If

        If PRT_URISHI_KEI.URI3 = 0 Then
            PRT_URISHI_KEI.RIT2 = 0
        Else
            PRT_URISHI_KEI.RIT2 = (PRT_URISHI_KEI.URI1 / PRT_URISHI_KEI.URI3 * 100)
        End If

        If PRT_URISHI_KEI.SHI2 = 0 Then
            PRT_URISHI_KEI.RIT3 = 0
        Else
            PRT_URISHI_KEI.RIT3 = (PRT_URISHI_KEI.SHI1 / PRT_URISHI_KEI.SHI2 * 100)
        End If

        If PRT_URISHI_KEI.SHI3 = 0 Then
            PRT_URISHI_KEI.RIT4 = 0
        Else
            PRT_URISHI_KEI.RIT4 = (PRT_URISHI_KEI.SHI1 / PRT_URISHI_KEI.SHI3 * 100)
        End If

        If PRT_URISHI_KEI.ZAI2 = 0 Then
            PRT_URISHI_KEI.RIT5 = 0
        Else
            PRT_URISHI_KEI.RIT5 = (PRT_URISHI_KEI.ZAI1 / PRT_URISHI_KEI.ZAI2 * 100)
        End If

        If PRT_URISHI_KEI.ARA2 = 0 Then
            PRT_URISHI_KEI.RIT6 = 0
        Else
            PRT_URISHI_KEI.RIT6 = (PRT_URISHI_KEI.ARA1 / PRT_URISHI_KEI.ARA2 * 100)
        End If

        '前月比
        PRT_URISHI_ZEN.URI1 += PRT_URISHI_KEI.URI1
        PRT_URISHI_ZEN.URI2 += PRT_URISHI_KEI.URI2
        PRT_URISHI_ZEN.URI3 += PRT_URISHI_KEI.URI3
        PRT_URISHI_ZEN.SHI1 += PRT_URISHI_KEI.SHI1
        PRT_URISHI_ZEN.SHI2 += PRT_URISHI_KEI.SHI2
        PRT_URISHI_ZEN.SHI3 += PRT_URISHI_KEI.SHI3
        PRT_URISHI_ZEN.ZAI1 += PRT_URISHI_KEI.ZAI1
        PRT_URISHI_ZEN.GEN1 += PRT_URISHI_KEI.GEN1
        PRT_URISHI_ZEN.ARA1 += PRT_URISHI_KEI.ARA1

    End Sub

    '----------------------------------------------------------------------------------------------------------------------------------------------------------

    '
    '
    ' 　日別調剤報酬実績　集計処理
    '   :機能  各曜日別（日別）に集計する
    '　　:引数　strSELYM        :対象年月
    '   :戻値  0   :正常終了
    '          正の値:エラー発生
    '
    '----------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function 日別調剤報酬実績_集計(ByRef strSELYM As String) As Integer
        Dim strSQL As String
        Dim i As Integer
        Dim j As Integer
        Dim strSEL日付 As String
        Dim intYobi As Integer

        Try
            ' Sets the header text and width of the first print column, which holds the date label
            ' built below.
            PRT_RETSU(0).RNAME = "日　　付（曜日）"
            PRT_RETSU(0).RHABA = 120

            ' Sums each amount column per value of D0060, giving one result row per distinct D0060
            ' in the month; G0030 counts the rows behind it.
            strSQL = ""
            strSQL = strSQL & "SELECT"
            strSQL = strSQL & "  D0060        AS G0010"                      '調剤報酬
            strSQL = strSQL & ", COUNT(D0060) As G0030"                      '枚数
            strSQL = strSQL & ", SUM(D0080)   As G0080"
            strSQL = strSQL & ", Sum(D0090)   As G0090"
            strSQL = strSQL & ", Sum(D0100)   As G0100"
            strSQL = strSQL & ", Sum(D0110)   As G0110"
            strSQL = strSQL & ", Sum(D0120)   As G0120"                      '保険外現金
            strSQL = strSQL & ", Sum(D0121)   As G0121"                      '保険外現金・Ｃパン外
            strSQL = strSQL & ", Sum(D0122)   As G0122"                      '保険外現金・Ｃパン内
            strSQL = strSQL & ", Sum(D0130)   As G0130"
            strSQL = strSQL & ", Sum(D0140)   As G0140"
            strSQL = strSQL & ", Sum(D0150)   As G0150"
            strSQL = strSQL & ", Sum(D0160)   As G0160"
            strSQL = strSQL & ", Sum(D0170)   As G0170"
            strSQL = strSQL & ", Sum(D0180)   As G0180"
            strSQL = strSQL & ", Sum(D0185)   As G0185"

            strSQL = strSQL & " FROM  DM_RZPT"

            If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
                ' strSELYM is read as "YYYY/MM": characters 1-4 and 6-7 give "YYYYMM", which is
                ' matched against the first six characters of D0060. Single quotes are doubled
                ' before being placed inside the literal.
                strSQL = strSQL & " WHERE SUBSTRING(D0060, 1, 6) = '" & Replace(Mid(strSELYM, 1, 4) & Mid(strSELYM, 6, 2), "'", "''") & "'"
            Else
                ' Other database types use Mid with bracketed column syntax in place of SUBSTRING;
                ' the comparison is the same.
                strSQL = strSQL & " WHERE Mid([D0060], 1, 6) = '" & Replace(Mid(strSELYM, 1, 4) & Mid(strSELYM, 6, 2), "'", "''") & "'"
            End If

            strSQL = strSQL & " GROUP BY D0060"
            strSQL = strSQL & " ORDER BY D0060"

            RS_HOUSYU_SYUKEI = MSTDB.Execute(strSQL)

            With RS_HOUSYU_SYUKEI
                ' Returning here still runs the Finally block, which closes the recordset.
                If .EOF Then
                    SYS_PRINT_ERROR = "該当データは存在しません"
                    日別調剤報酬実績_集計 = 1 'エラー
                    Exit Function
                End If

                i = 0
                Do Until .EOF

                    ' Rows with a NULL D0060 are skipped without using an array slot, so i counts
                    ' only the day rows that were actually stored.
                    If IsDBNull(.Fields("G0010").Value) = False Then
                        ' Grows the shared array one element at a time; Preserve keeps the rows
                        ' already filled.
                        ReDim Preserve HOUSYU_SYUKEI(i)

                        strSEL日付 = CStr(.Fields("G0010").Value)
                        ' D0060 is taken as "YYYYMMDD"; the label is four spaces plus
                        ' "YYYY/MM/DD". A value that CDate on the next line cannot parse throws,
                        ' and the Catch turns that into a return of 1.
                        HOUSYU_SYUKEI(i).M0030 = "    " & Mid(strSEL日付, 1, 4) & "/" & Mid(strSEL日付, 5, 2) & "/" & Mid(strSEL日付, 7, 2)
                        intYobi = Weekday(CDate(Mid(strSEL日付, 1, 4) & "/" & Mid(strSEL日付, 5, 2) & "/" & Mid(strSEL日付, 7, 2)))

                        ' Weekday uses Sunday as day 1, so 1 through 7 map to 日 through 土.
                        Select Case intYobi
                            Case 1
                                HOUSYU_SYUKEI(i).M0030 &= "(日)"
                            Case 2
                                HOUSYU_SYUKEI(i).M0030 &= "(月)"
                            Case 3
                                HOUSYU_SYUKEI(i).M0030 &= "(火)"
                            Case 4
                                HOUSYU_SYUKEI(i).M0030 &= "(水)"
                            Case 5
                                HOUSYU_SYUKEI(i).M0030 &= "(木)"
                            Case 6
                                HOUSYU_SYUKEI(i).M0030 &= "(金)"
                            Case 7
                                HOUSYU_SYUKEI(i).M0030 &= "(土)"
                        End Select

                        If IsDBNull(.Fields("G0030").Value) = True Then
                            HOUSYU_SYUKEI(i).M0050 = 0 '枚数
                        Else
                            HOUSYU_SYUKEI(i).M0050 = CInt(.Fields("G0030").Value) '枚数
                        End If

                        ' M0060 is filled from the same G0030 row count as M0050.
                        If IsDBNull(.Fields("G0030").Value) = True Then
                            HOUSYU_SYUKEI(i).M0060 = 0 '患者数
                        Else
                            HOUSYU_SYUKEI(i).M0060 = CInt(.Fields("G0030").Value) '枚数
                        End If

                        If IsDBNull(.Fields("G0080").Value) = True Then
                            HOUSYU_SYUKEI(i).M0070 = 0 '公費1負担額
                        Else
                            HOUSYU_SYUKEI(i).M0070 = CInt(.Fields("G0080").Value) '公費1負担額
                        End If

                        If IsDBNull(.Fields("G0090").Value) = True Then
                            HOUSYU_SYUKEI(i).M0080 = 0 '公費2負担額
                        Else
                            HOUSYU_SYUKEI(i).M0080 = CInt(.Fields("G0090").Value) '公費2負担額
                        End If

                        If IsDBNull(.Fields("G0100").Value) = True Then
                            HOUSYU_SYUKEI(i).M0090 = 0 '患者負担額（公費分）
                        Else
                            HOUSYU_SYUKEI(i).M0090 = CInt(.Fields("G0100").Value) '患者負担額（公費分）
                        End If

                        If IsDBNull(.Fields("G0110").Value) = True Then
                            HOUSYU_SYUKEI(i).M0100 = 0 '保険計
                        Else
                            HOUSYU_SYUKEI(i).M0100 = CInt(.Fields("G0110").Value) '保険計
                        End If

                        ' Note the column pairing: M0120 comes from G0140 and M0130 from G0130.
                        ' CInt throws on values outside the Integer range, which ends in the
                        ' Catch.
                        If IsDBNull(.Fields("G0140").Value) = True Then
                            HOUSYU_SYUKEI(i).M0120 = 0 '公外患者負担額
                        Else
                            HOUSYU_SYUKEI(i).M0120 = CInt(.Fields("G0140").Value) '公外患者負担額
                        End If

                        If IsDBNull(.Fields("G0130").Value) = True Then
                            HOUSYU_SYUKEI(i).M0130 = 0 '保険外現金
                        Else
                            HOUSYU_SYUKEI(i).M0130 = CInt(.Fields("G0130").Value) '保険外現金
                        End If

                        If IsDBNull(.Fields("G0121").Value) = True Then
                            HOUSYU_SYUKEI(i).M0140 = 0 '保険外現金・Ｃパン外（264改良）
                        Else
                            HOUSYU_SYUKEI(i).M0140 = CInt(.Fields("G0121").Value) '保険外現金・Ｃパン外（264改良）
                        End If

                        If IsDBNull(.Fields("G0122").Value) = True Then
                            HOUSYU_SYUKEI(i).M0150 = 0 '保険外現金・Ｃパン内（264改良）
                        Else
                            HOUSYU_SYUKEI(i).M0150 = CInt(.Fields("G0122").Value) '保険外現金・Ｃパン内（264改良）
                        End If

                        '合計
                        HOUSYU_SYUKEI(i).M0110 = HOUSYU_SYUKEI(i).M0070 + HOUSYU_SYUKEI(i).M0080 + HOUSYU_SYUKEI(i).M0090 + HOUSYU_SYUKEI(i).M0100

                        ' Subtracts M0120 from M0130: G0130=5000 and G0140=800 leave M0130=4200.
                        HOUSYU_SYUKEI(i).M0130 = HOUSYU_SYUKEI(i).M0130 - HOUSYU_SYUKEI(i).M0120

                        i = i + 1
                    End If
                    .MoveNext()
                Loop

                ' At this point i equals the number of day rows, which are stored at indexes 0 to
                ' i-1.
                HOUSYU_SYUKEI_CNT = i
                ' Adds one more slot at index i for the store total row. If every row was skipped,
                ' the array holds only this row.
                ReDim Preserve HOUSYU_SYUKEI(i)

                HOUSYU_SYUKEI(i).M0030 = "　 店舗合計"
                ' The total starts from the HOUSYU_TENKEI values, and the day rows are then added
                ' on top: seed 0 plus days of 10 and 12 sheets gives M0050=22.
                HOUSYU_SYUKEI(i).M0050 = HOUSYU_TENKEI.M0050
                HOUSYU_SYUKEI(i).M0060 = HOUSYU_TENKEI.M0060
                HOUSYU_SYUKEI(i).M0070 = HOUSYU_TENKEI.M0070
                HOUSYU_SYUKEI(i).M0080 = HOUSYU_TENKEI.M0080
                HOUSYU_SYUKEI(i).M0090 = HOUSYU_TENKEI.M0090
                HOUSYU_SYUKEI(i).M0100 = HOUSYU_TENKEI.M0100
                HOUSYU_SYUKEI(i).M0110 = HOUSYU_TENKEI.M0110
                HOUSYU_SYUKEI(i).M0120 = HOUSYU_TENKEI.M0120
                HOUSYU_SYUKEI(i).M0130 = HOUSYU_TENKEI.M0130
                HOUSYU_SYUKEI(i).M0140 = HOUSYU_TENKEI.M0140                 '2018.04.05 
                HOUSYU_SYUKEI(i).M0150 = HOUSYU_TENKEI.M0150                 '2018.04.05 

                For j = 0 To HOUSYU_SYUKEI_CNT - 1
                    HOUSYU_SYUKEI(i).M0050 += HOUSYU_SYUKEI(j).M0050
                    HOUSYU_SYUKEI(i).M0060 += HOUSYU_SYUKEI(j).M0060
                    HOUSYU_SYUKEI(i).M0070 += HOUSYU_SYUKEI(j).M0070
                    HOUSYU_SYUKEI(i).M0080 += HOUSYU_SYUKEI(j).M0080
                    HOUSYU_SYUKEI(i).M0090 += HOUSYU_SYUKEI(j).M0090
                    HOUSYU_SYUKEI(i).M0100 += HOUSYU_SYUKEI(j).M0100
                    HOUSYU_SYUKEI(i).M0110 += HOUSYU_SYUKEI(j).M0110
                    HOUSYU_SYUKEI(i).M0120 += HOUSYU_SYUKEI(j).M0120
                    HOUSYU_SYUKEI(i).M0130 += HOUSYU_SYUKEI(j).M0130
                    HOUSYU_SYUKEI(i).M0140 += HOUSYU_SYUKEI(j).M0140    '2018.04.05
                    HOUSYU_SYUKEI(i).M0150 += HOUSYU_SYUKEI(j).M0150    '2018.04.05
                Next
                ' The count now includes the total row, so callers walk indexes 0 to
                ' HOUSYU_SYUKEI_CNT-1 with the total last.
                HOUSYU_SYUKEI_CNT += 1

                ' Once closed here, the recordset no longer reports adStateOpen, so the Finally
                ' check skips it.
                .Close()
            End With

            PRT_PRTDATA_CNT = 1

            日別調剤報酬実績_集計 = 0 '正常

        Catch ex As Exception
            ' Any exception, including a bad date or a CInt overflow, is reported with this
            ' function's name and returns 1.
            ERROR_MESSAGE("", "日別調剤報酬実績_集計", ex.Message)
            日別調剤報酬実績_集計 = 1 'エラー
        Finally
            ' Closes the recordset when the query succeeded but the function left early or failed
            ' while it was still open.
            If RS_HOUSYU_SYUKEI IsNot Nothing AndAlso RS_HOUSYU_SYUKEI.State = ObjectStateEnum.adStateOpen Then
                RS_HOUSYU_SYUKEI.Close()
            End If
        End Try

    End Function

End Class
