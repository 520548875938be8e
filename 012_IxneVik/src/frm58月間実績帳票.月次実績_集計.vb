' Builds the monthly performance report in shared form-level arrays: it defines four print columns
' in PRT_RETSU, then fills KOMOKU (item labels), PRINT (a code per row) and PRT_PRTDATA (column 0
' actual, 1 budget, 2 achievement rate as a percent string) row by row for sales, purchases,
' inventory and gross profit. Figures come from M_YSAN for the month in iSDay, from Z_YSAN for the
' month before, and from the department and insurance rows read after TENKEN_REPORT_SYUKEI_BUMON
' runs. One Row counter runs through every section, so where each section starts depends on how
' many rows came before it, and KOMOKU_CNT records the final count.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class frm58月間実績帳票
	Inherits System.Windows.Forms.Form

    '******************************************************************************
    'モジュール名      : 月次実績_集計
    '
    'パラメータ        : iSDay     対象月
    '                  : iEDay     対象月
    '
    '戻り値            :           ０＝正常終了
    '
    '機能              : 月次実績表用データを集計する
    '
    '備考              : 
    '******************************************************************************
    Public Function 月次実績_集計(ByRef iSDay As String, ByRef iEDay As String) As Integer

		Dim i As Integer

		' Counts the group-1 departments written under dispensing sales; if it stays zero, a
		' single zero-valued placeholder row is written instead.
		Dim GRPKEI As Integer

		' BB1 and BB2 are the dispensing and OTC sales totals; BB3 and BB4 are the gross profit
		' figures derived from them and the inventory and purchase values.
		Dim BB1 As Integer
		Dim BB2 As Integer
		Dim BB3 As Integer
		Dim BB4 As Integer

        ' Hold the dispensing and OTC purchase actuals, and only when the budget record carries
        ' them.
        Dim CSIR As Integer
        Dim COTC As Integer

        Dim Row As Integer
        Dim Col As Integer

        Dim URIAGE_PRT_USYM As String
        Dim URIAGE_PRT_UEYM As String

		Try

			' There is one store column, so the clearing loop below touches only column 0 of
			' PRT_PRTDATA.
			M_TENP_CNT = 1

			' ReDim without Preserve drops the previous run's data, and the sizes cap the report
			' at 101 rows and 4 data columns.
			ReDim PRT_PRTDATA(3, 100)
			ReDim TENPO_GRPKEI(100)
			ReDim TENPO_ALLKEI(100)

			Row = 0

			' KOMOKU_CNT here still holds the row count from the previous run, so column 0 of
			' those rows is set to "0" while every other cell keeps the default left by ReDim.
			For Row = 0 To KOMOKU_CNT - 1 Step 1
				TENPO_GRPKEI(Row) = 0
				TENPO_ALLKEI(Row) = 0
				For Col = 0 To M_TENP_CNT - 1 Step 1
					PRT_PRTDATA(Col, Row) = CStr(0)
				Next 
			Next 


			' Column layout: item label left-aligned, then actual, budget and rate right-aligned,
			' with RTEST giving a sample of each column's widest text.
			Row = 0
			PRT_RETSU(Row).RNAME = "集計項目"
			PRT_RETSU(Row).RHABA = 150
			PRT_RETSU(Row).RALGN = "L"
			PRT_RETSU(Row).RTEST = ""

			Row = Row + 1
			PRT_RETSU(Row).RNAME = "実績金額"
			PRT_RETSU(Row).RHABA = 100
			PRT_RETSU(Row).RALGN = "R"
			PRT_RETSU(Row).RTEST = "999,999,999"

			Row = Row + 1
			PRT_RETSU(Row).RNAME = "予算金額"
			PRT_RETSU(Row).RHABA = 100
			PRT_RETSU(Row).RALGN = "R"
			PRT_RETSU(Row).RTEST = "999,999,999"

			Row = Row + 1
			PRT_RETSU(Row).RNAME = "達成率"
			PRT_RETSU(Row).RHABA = 80
			PRT_RETSU(Row).RALGN = "R"
			PRT_RETSU(Row).RTEST = "999.9%"

			Row = Row + 1

			' Four columns were defined, so PRT_RETSU_CNT becomes 4.
			PRT_RETSU_CNT = Row


			'部門
			If M_BUMN_GETALL("") = False Then
				Return 9
			End If


			For i = 0 To 100 - 1
				KOMOKU(i) = ""
				PRINT(i) = 0
			Next 


			Row = 0

			Dim kNull As String = ""
            ' Its Boolean result is not acted on; the loops below read PRTBumonMeisaiCount,
            ' PRTBumonData and PRTHokenData after this call.
            If TENKEN_REPORT_SYUKEI_BUMON(kNull, iSDay, iEDay, "含む") Then
            End If


            CSIR = 0
            COTC = 0

            Dim workDate As Date

            ' Takes the first four characters of iSDay as the year and the next two as the month,
            ' builds the first day of that month and steps back one month with DateAdd, which also
            ' rolls January back to December of the prior year. An iSDay that does not form a
            ' valid date makes CDate throw, and the Catch handles it.
            workDate = DateAdd(DateInterval.Month, -1, CDate(Mid(iSDay, 1, 4) & "/" & Mid(iSDay, 5, 2) & "/01"))

            ' The previous month is read first and moved into Z_YSAN, because the current-month
            ' read below reuses M_YSAN. A missing record leaves every Z_YSAN field at zero.
            If M_YSAN_GET(workDate.ToString("yyyy/MM")) Then

                Z_YSAN = M_YSAN

            Else
                Z_YSAN.D0040 = 0
                Z_YSAN.D0050 = 0
                Z_YSAN.D0060 = 0
                Z_YSAN.D0070 = 0
                Z_YSAN.D0080 = 0
                Z_YSAN.D0090 = 0
                Z_YSAN.D0100 = 0
                Z_YSAN.D0110 = 0
                Z_YSAN.D0120 = 0
                Z_YSAN.D0130 = 0
                Z_YSAN.D0140 = 0
                Z_YSAN.D0150 = 0
                Z_YSAN.D0160 = 0
                Z_YSAN.D0170 = 0
            End If

            ' A missing current-month record zeroes the M_YSAN fields, so every later row sees
            ' zeros rather than values left over from the previous month.
            If M_YSAN_GET(Mid(iSDay, 1, 4) & "/" & Mid(iSDay, 5, 2)) = False Then

                M_YSAN.D0040 = 0
                M_YSAN.D0050 = 0
                M_YSAN.D0060 = 0
                M_YSAN.D0070 = 0
                M_YSAN.D0080 = 0
                M_YSAN.D0090 = 0
                M_YSAN.D0100 = 0
                M_YSAN.D0110 = 0
                M_YSAN.D0120 = 0
                M_YSAN.D0130 = 0
                M_YSAN.D0140 = 0
                M_YSAN.D0150 = 0
                M_YSAN.D0160 = 0
                M_YSAN.D0170 = 0

            End If

            KOMOKU(Row) = "売上"
            PRINT(Row) = 2

            Row = Row + 1
            KOMOKU(Row) = "　調剤売上"
            PRINT(Row) = 2

            Row = Row + 1
            KOMOKU(Row) = "　　調剤請求額"
            PRINT(Row) = 2
            ' The format "#,#" writes a zero value as an empty string, so zero amounts show blank
            ' rather than "0".
            PRT_PRTDATA(0, Row) = M_YSAN.D0150.ToString("#,#")
            PRT_PRTDATA(1, Row) = M_YSAN.D0140.ToString("#,#")
            PRT_PRTDATA(2, Row) = (M_YSAN.D0150 / M_YSAN.D0140 * 100).ToString("#.0") & "%"

            Row = Row + 1

            ' Dispensing sales start from the claim amount D0150, and the group-1 department sales
            ' are added on top of it.
            BB1 = M_YSAN.D0150

            GRPKEI = 0


            If (PRTBumonMeisaiCount > 0) Then


                For i = 0 To PRTBumonMeisaiCount - 1 Step 1

                    ' Only departments with BumonGCode 1 belong under dispensing sales. Insurance
                    ' detail rows are listed only under the department whose BumonCode is 1, and
                    ' their amounts are not added to BB1.
                    If PRTBumonData(i).BumonGCode = 1 Then
                        GRPKEI = GRPKEI + 1


                        KOMOKU(Row) = "　　" & PRTBumonData(i).BumonMeisyou
                        PRT_PRTDATA(0, Row) = PRTBumonData(i).Uriage.ToString("#,#")
                        BB1 = BB1 + PRTBumonData(i).Uriage
                        PRINT(Row) = 0

                        Row = Row + 1

                        If PRTBumonData(i).BumonCode = 1 Then


                            Dim j As Integer
                            For j = 0 To PRTHokenMeisaiCount - 1 Step 1


                                KOMOKU(Row) = "　　　　" & PRTHokenData(j).HokenMeisyou
                                PRT_PRTDATA(0, Row) = PRTHokenData(j).Uriage.ToString("#,#")
                                PRINT(Row) = 0
                                Row = Row + 1


                            Next j

                        End If
                    End If

                Next 

            End If

            If GRPKEI = 0 Then
                GRPKEI = GRPKEI + 1


                KOMOKU(Row) = "　　調剤負担金"
                PRT_PRTDATA(0, Row) = "0"
                ' With Option Strict Off, the string "0" is converted to a number here, so BB1 is
                ' unchanged.
                BB1 = BB1 + "0"
                PRINT(Row) = 0

                Row = Row + 1


            End If

            ' Row 3 is always the first row after the claim amount row, either the first group-1
            ' department or the placeholder. It receives budget D0040 and the rate of the
            ' department sales alone: with D0150 1,000,000, BB1 1,200,000 and D0040 250,000 it is
            ' 200,000 / 250,000 = "80.0%".
            PRT_PRTDATA(1, 3) = M_YSAN.D0040.ToString("#,#")
            PRT_PRTDATA(2, 3) = ((BB1 - M_YSAN.D0150) / M_YSAN.D0040 * 100).ToString("#.0") & "%"

            KOMOKU(Row) = "　　■調剤売上計"
            PRT_PRTDATA(0, Row) = BB1.ToString("#,#")
            PRT_PRTDATA(1, Row) = (M_YSAN.D0140 + M_YSAN.D0040).ToString("#,#")
            PRT_PRTDATA(2, Row) = (BB1 / (M_YSAN.D0140 + M_YSAN.D0040) * 100).ToString("#.0") & "%"
            PRINT(Row) = 1
            Row = Row + 1

            KOMOKU(Row) = "　ＯＴＣ売上"
            PRINT(Row) = 3
            Row = Row + 1


            If (PRTBumonMeisaiCount > 0) Then
                For i = 0 To PRTBumonMeisaiCount - 1 Step 1
                    ' OTC sales sum only departments with BumonGCode 2, and BB2 starts from VB's
                    ' default of 0 for a local.
                    If PRTBumonData(i).BumonGCode = 2 Then
                        KOMOKU(Row) = "　　" & PRTBumonData(i).BumonMeisyou
                        PRT_PRTDATA(0, Row) = PRTBumonData(i).Uriage.ToString("#,#")
                        BB2 = BB2 + PRTBumonData(i).Uriage
                        PRINT(Row) = 0
                        Row = Row + 1
                    End If
                Next 
            End If

            KOMOKU(Row) = "　　■ＯＴＣ売上計"
            PRT_PRTDATA(0, Row) = BB2.ToString("#,#")
            PRT_PRTDATA(1, Row) = M_YSAN.D0050.ToString("#,#")
            PRT_PRTDATA(2, Row) = (BB2 / M_YSAN.D0050 * 100).ToString("#.0") & "%"
            PRINT(Row) = 1
            Row = Row + 1

            KOMOKU(Row) = "　売上合計"
            PRINT(Row) = 1
            PRT_PRTDATA(0, Row) = (BB1 + BB2).ToString("#,#")
            PRT_PRTDATA(1, Row) = (M_YSAN.D0140 + M_YSAN.D0040 + M_YSAN.D0050).ToString("#,#")
            PRT_PRTDATA(2, Row) = ((BB1 + BB2) / (M_YSAN.D0140 + M_YSAN.D0040 + M_YSAN.D0050) * 100).ToString("#.0") & "%"
            Row = Row + 1

            KOMOKU(Row) = "仕入"
            PRINT(Row) = 3
            Row = Row + 1

            KOMOKU(Row) = "　調剤仕入"
            PRINT(Row) = 2
            Row = Row + 1

            ' When the claim amount D0150 is zero, the rows list the master departments whose
            ' D0060 flag string has "1" at position 10, and each one's row index is stored in
            ' IDX2. Otherwise the D0160 and D0060 figures go on the current row, which the next
            ' label turns into the subtotal row.
            If M_YSAN.D0150 = 0 Then

                For i = 0 To M_BUMN_CNT - 1 Step 1

                    If Mid(M_BUMN_TB(i).D0060, 10, 1) = "1" Then

                        KOMOKU(Row) = "　　" & M_BUMN_TB(i).D0030
                        M_BUMN_TB(i).IDX2 = Row
                        Row += 1
                    End If

                Next

            Else


                PRT_PRTDATA(0, Row) = M_YSAN.D0160.ToString("#,#")
                PRT_PRTDATA(1, Row) = M_YSAN.D0060.ToString("#,#")
                PRT_PRTDATA(2, Row) = (M_YSAN.D0160 / M_YSAN.D0060 * 100).ToString("#.0") & "%"

                CSIR = M_YSAN.D0160

            End If

            KOMOKU(Row) = "　　■調剤仕入計"
            ' The dispensing purchase subtotal's row index is kept in TENPO_SIR_CHO_IDX, and the
            ' OTC one below in TENPO_SIR_OTC_IDX.
            TENPO_SIR_CHO_IDX = Row
            Row = Row + 1

            KOMOKU(Row) = "　ＯＴＣ仕入"
            PRINT(Row) = 3
            Row = Row + 1


            ' The OTC purchase branch tests D0160, not D0170, and its department rows use the flag
            ' character at position 9.
            If M_YSAN.D0160 = 0 Then

                For i = 0 To M_BUMN_CNT - 1 Step 1

                    If Mid(M_BUMN_TB(i).D0060, 9, 1) = "1" Then

                        KOMOKU(Row) = "　　" & M_BUMN_TB(i).D0030
                        M_BUMN_TB(i).IDX2 = Row
                        Row += 1
                    End If

                Next

            Else


                PRT_PRTDATA(0, Row) = M_YSAN.D0170.ToString("#,#")
                PRT_PRTDATA(1, Row) = M_YSAN.D0070.ToString("#,#")
                PRT_PRTDATA(2, Row) = (M_YSAN.D0170 / M_YSAN.D0070 * 100).ToString("#.0") & "%"
                COTC = M_YSAN.D0170

            End If

            KOMOKU(Row) = "　　■ＯＴＣ仕入計"
            TENPO_SIR_OTC_IDX = Row
            Row = Row + 1

            KOMOKU(Row) = "　仕入合計"
            PRINT(Row) = 1
            PRT_PRTDATA(0, Row) = (M_YSAN.D0160 + M_YSAN.D0170).ToString("#,#")
            PRT_PRTDATA(1, Row) = (M_YSAN.D0060 + M_YSAN.D0070).ToString("#,#")
            PRT_PRTDATA(2, Row) = ((M_YSAN.D0160 + M_YSAN.D0170) / (M_YSAN.D0060 + M_YSAN.D0070) * 100).ToString("#.0") & "%"
            Row = Row + 1

            KOMOKU(Row) = "在庫"
            PRINT(Row) = 1
            Row = Row + 1

            KOMOKU(Row) = "　前月末在庫"
            PRINT(Row) = 1
            Row = Row + 1

            KOMOKU(Row) = "　　調剤在庫"
            PRINT(Row) = 1
            ' Previous month-end inventory comes from Z_YSAN and has actual figures only, with no
            ' budget or rate.
            PRT_PRTDATA(0, Row) = Z_YSAN.D0120.ToString("#,#")
            Row = Row + 1

            KOMOKU(Row) = "　　ＯＴＣ在庫"
            PRINT(Row) = 1
            PRT_PRTDATA(0, Row) = Z_YSAN.D0130.ToString("#,#")
            Row = Row + 1

            KOMOKU(Row) = "　　■前月末在庫計"
            PRT_PRTDATA(0, Row) = (Z_YSAN.D0120 + Z_YSAN.D0130).ToString("#,#")
            Row = Row + 1

            KOMOKU(Row) = "　当月末在庫"
            PRINT(Row) = 1
            Row = Row + 1

            KOMOKU(Row) = "　　調剤在庫"
            PRINT(Row) = 1
            PRT_PRTDATA(0, Row) = M_YSAN.D0120.ToString("#,#")
            PRT_PRTDATA(1, Row) = M_YSAN.D0080.ToString("#,#")
            PRT_PRTDATA(2, Row) = (M_YSAN.D0120 / M_YSAN.D0080 * 100).ToString("#.0") & "%"
            Row = Row + 1

            KOMOKU(Row) = "　　ＯＴＣ在庫"
            PRINT(Row) = 1
            PRT_PRTDATA(0, Row) = M_YSAN.D0130.ToString("#,#")
            PRT_PRTDATA(1, Row) = M_YSAN.D0090.ToString("#,#")
            PRT_PRTDATA(2, Row) = (M_YSAN.D0130 / M_YSAN.D0090 * 100).ToString("#.0") & "%"
            Row = Row + 1

            KOMOKU(Row) = "　　■当月末在庫計"
            PRT_PRTDATA(0, Row) = (M_YSAN.D0120 + M_YSAN.D0130).ToString("#,#")
            PRT_PRTDATA(1, Row) = (M_YSAN.D0080 + M_YSAN.D0090).ToString("#,#")
            PRT_PRTDATA(2, Row) = ((M_YSAN.D0120 + M_YSAN.D0130) / (M_YSAN.D0080 + M_YSAN.D0090) * 100).ToString("#.0") & "%"
            Row = Row + 1

            KOMOKU(Row) = "粗利益高"
            PRINT(Row) = 1
            Row = Row + 1

            KOMOKU(Row) = "　　調剤粗利益高"
            PRINT(Row) = 1
            ' Gross profit is each sales total minus (current month-end inventory + purchases −
            ' previous month-end inventory). With BB1 1,200,000, M_YSAN.D0120 300,000, D0160
            ' 700,000 and Z_YSAN.D0120 250,000, BB3 = 1,200,000 − 750,000 = 450,000.
            BB3 = BB1 - (M_YSAN.D0120 + M_YSAN.D0160 - Z_YSAN.D0120)
            BB4 = BB2 - (M_YSAN.D0130 + M_YSAN.D0170 - Z_YSAN.D0130)
            PRT_PRTDATA(0, Row) = BB3.ToString("#,#")
            PRT_PRTDATA(1, Row) = M_YSAN.D0100.ToString("#,#")
            PRT_PRTDATA(2, Row) = (BB3 / M_YSAN.D0100 * 100).ToString("#.0") & "%"
            Row = Row + 1

            KOMOKU(Row) = "　　ＯＴＣ粗利益高"
            PRINT(Row) = 1
            PRT_PRTDATA(0, Row) = BB4.ToString("#,#")
            PRT_PRTDATA(1, Row) = M_YSAN.D0110.ToString("#,#")
            PRT_PRTDATA(2, Row) = (BB4 / M_YSAN.D0110 * 100).ToString("#.0") & "%"
            Row = Row + 1

            KOMOKU(Row) = "　　■粗利益高計"
            PRT_PRTDATA(0, Row) = (BB3 + BB4).ToString("#,#")
            PRT_PRTDATA(1, Row) = (M_YSAN.D0100 + M_YSAN.D0110).ToString("#,#")
            PRT_PRTDATA(2, Row) = ((BB3 + BB4) / (M_YSAN.D0100 + M_YSAN.D0110) * 100).ToString("#.0") & "%"
            Row = Row + 1

            ' Row now points one past the last filled row, so it equals the number of report rows.
            KOMOKU_CNT = Row

            URIAGE_PRT_USYM = Mid(iSDay, 1, 4) & "/" & Mid(iSDay, 5, 2)
            URIAGE_PRT_UEYM = Mid(iEDay, 1, 4) & "/" & Mid(iEDay, 5, 2)


            ' The report is set to a single page.
            m_Pmax = 1
            m_Page = 1

            Return 0

		Catch ex As Exception
            ERROR_MESSAGE("", "月次実績_集計", ex.Message)
        End Try

	End Function

End Class
