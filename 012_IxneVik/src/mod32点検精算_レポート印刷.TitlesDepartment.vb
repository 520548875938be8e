' Builds the title lines and the department-sales body of an inspection or settlement report,
' writing each line through REPORT_WRITE or REPORT_WRT_CHG. REPORT_TITLE picks a title suffix from
' the inspection period and document type, then adds the date or date range. KAISETSU_TITLE may
' add a bracketed register or opening number line. A4PRINT_KOMOKU stores rows in the shared
' SYS_PRINT_SEIGYO and SYS_PRINT_GYOTB tables, advancing SYS_PRINT_GYOSU. TENKEN_REPORT_BUMON
' clears the report, prints the title, one line per department with its share of sales, then
' totals, receipt and footer.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports System.Math
Partial Module mod32点検精算_レポート印刷
	
	'   ۭ  REPORT_TITLE	Լݽ
	Public Sub REPORT_TITLE(ByRef wREPORT_NAME As String)
        Dim wSTR As String
        Try
            wSTR = ""
            wSTR = wREPORT_NAME

            ' A single-day period gets a type-specific title; a range always becomes a summary
            ' report, with the range written on its own line using the "R" option.
            If TENKEN_KIKAN_FROM = TENKEN_KIKAN_TO Then
                ' DenpyouType chooses the suffix only for the current system date: "1" settlement,
                ' "2" confirmed, "6" inspection, and any other value leaves the name bare. A past
                ' single day is always a settlement report.
                If TENKEN_KIKAN_FROM = SYS_EDATE Then
                    Select Case PRTHeaderData.DenpyouType
                        Case "1"
                            wSTR = wSTR & "精算レポート"
                        Case "2"
                            wSTR = wSTR & "確定レポート"
                        Case "6"
                            wSTR = wSTR & "点検レポート"
                    End Select
                Else
                    wSTR = wSTR & "精算レポート"
                End If

                ' The "レジチェック" title always goes on its own line, and the date follows on a second
                ' line indented by 20 spaces. Other titles break only in mode 0 when longer than
                ' 22 bytes.
                If wREPORT_NAME = "レジチェック" Then
                    Call REPORT_WRITE(wSTR, 1, "", 0)
                    wSTR = Space(20)
                Else
                    If SYS_TENKEN_PRINT = 0 Then
                        If LenB(wSTR) > 22 Then
                            Call REPORT_WRITE(wSTR, 1, "", 0)
                            wSTR = Space(20)
                        End If
                    End If
                End If
                ' TENKEN_KIKAN_FROM is read as characters 1-4, 5-6 and 7-8, joined with slashes in
                ' parentheses. When SYS_TENKEN_PRINT is not 0, no date is added.
                If SYS_TENKEN_PRINT = 0 Then
                    wSTR = wSTR & "(" & Mid(TENKEN_KIKAN_FROM, 1, 4) & "/" & Mid(TENKEN_KIKAN_FROM, 5, 2) & "/" & Mid(TENKEN_KIKAN_FROM, 7, 2) & ")"
                End If
                Call REPORT_WRITE(wSTR, 1, "", 0)
            Else
                wSTR = wSTR & "集計レポート"
                Call REPORT_WRITE(wSTR, 1, "", 0)
                wSTR = ""
                wSTR = wSTR & "(" & Mid(TENKEN_KIKAN_FROM, 1, 4) & "/" & Mid(TENKEN_KIKAN_FROM, 5, 2) & "/" & Mid(TENKEN_KIKAN_FROM, 7, 2) & "～"
                wSTR = wSTR & Mid(TENKEN_KIKAN_TO, 1, 4) & "/" & Mid(TENKEN_KIKAN_TO, 5, 2) & "/" & Mid(TENKEN_KIKAN_TO, 7, 2) & ")"
                Call REPORT_WRITE(wSTR, 1, "R", 0)
            End If

        Catch ex As Exception
            Call ERROR_MESSAGE("", "REPORT_TITLE", ex.Message)
        End Try
    End Sub
	
	'   ۭ  KAISETSU_TITLE	Լݽ
	Public Sub KAISETSU_TITLE(ByRef wREPORT_NAME As String)
        Dim wKAISETSU_TEXT As String
        Try
            ' The store-accounting report never gets this line.
            If wREPORT_NAME = "店舗会計" Then Exit Sub

            wKAISETSU_TEXT = ""

            ' The register number appears only when flag row 4 PARA1 is "1" and more than one POS
            ' is configured.
            If M_SYSF_TB(4).PARA1 = "1" Then
                If SVR_FUKUSU_POS > 1 Then
                    wKAISETSU_TEXT = wKAISETSU_TEXT & "レジNo:" & SYS_POS_NO & "　"
                End If
            End If

            If M_SYSF_TB(3).PARA2 = "1" Then
                ' The printed opening number is the stored value plus one, so a stored 2 prints 3.
                ' Report number 5 uses TENKEN_KAISETSU, number 0 uses SYS_KAISETSU, and any other
                ' number shows none.
                If SYS_TENKEN_REPORT_NO = 5 Then
                    wKAISETSU_TEXT = wKAISETSU_TEXT & "開設No:" & CInt(TENKEN_KAISETSU) + 1
                End If
                If SYS_TENKEN_REPORT_NO = 0 Then
                    wKAISETSU_TEXT = wKAISETSU_TEXT & "開設No:" & SYS_KAISETSU + 1
                End If
            End If

            If wKAISETSU_TEXT <> "" Then
                wKAISETSU_TEXT = "【 " & wKAISETSU_TEXT & " 】"
            End If

            If wKAISETSU_TEXT <> "" Then
                ' A blank line is written before the bracketed text.
                Call REPORT_WRITE("", 1, "", 0)
                Call REPORT_WRITE(wKAISETSU_TEXT, 1, "", 0)
            End If

        Catch ex As Exception
            Call ERROR_MESSAGE("", "KAISETSU_TITLE", ex.Message)
        End Try
    End Sub
	
	'   ۭ  A4PRINT_KOMOKU	Լݽ
	Public Sub A4PRINT_KOMOKU(ByVal strKUBUN As String, ByVal strKOUMOKU1 As String, ByVal strKOUMOKU2 As String, ByVal strKOUMOKU3 As String, ByVal strKOUMOKU4 As String, Optional ByVal strKOUMOKU5 As String = "")
        ' Rows are recorded only in mode 1; in other modes the call does nothing. Items 3 and 4 go
        ' through CInt and "#,0", so "1234567" becomes "1,234,567". Empty strings stay empty, and
        ' non-numeric text throws to the caller because there is no Try here.
        If SYS_TENKEN_PRINT = 1 Then
			SYS_PRINT_SEIGYO(SYS_PRINT_GYOSU) = strKUBUN
			SYS_PRINT_GYOTB(SYS_PRINT_GYOSU, 0) = strKOUMOKU1
			SYS_PRINT_GYOTB(SYS_PRINT_GYOSU, 1) = strKOUMOKU2
			If strKOUMOKU3 = "" Then
				SYS_PRINT_GYOTB(SYS_PRINT_GYOSU, 2) = ""
			Else
				SYS_PRINT_GYOTB(SYS_PRINT_GYOSU, 2) = CInt(strKOUMOKU3).ToString("#,0")
			End If
			If strKOUMOKU4 = "" Then
				SYS_PRINT_GYOTB(SYS_PRINT_GYOSU, 3) = ""
			Else
				SYS_PRINT_GYOTB(SYS_PRINT_GYOSU, 3) = CInt(strKOUMOKU4).ToString("#,0")
			End If
			SYS_PRINT_GYOTB(SYS_PRINT_GYOSU, 4) = strKOUMOKU5
			' The row counter advances only after all five columns are filled.
			SYS_PRINT_GYOSU = SYS_PRINT_GYOSU + 1
        End If
    End Sub

    Public Sub TENKEN_REPORT_BUMON()
        Dim wSTR As String
        Dim i As Short
        Dim wUriage As Integer
        Dim wTemp As Single
        Dim wTemp2 As Single
        Dim X As Integer
        Dim w_TEN_All As Integer
        Dim w_URI_All As Integer
        Try
            wTemp2 = 0
            w_TEN_All = 0
            w_URI_All = 0

            ' The upload timestamp is taken once, before anything is printed.
            SYS_UPLOAD_TIM = Now.ToString("yyyyMMddHHmmss")

            Call REPORT_CLEAR()

            '   REPORT_TITLE
            Call REPORT_TITLE("部門売上")

            Call REPORT_WRITE("", 0, "", 0)

            ' The store name is printed only in mode 0.
            If SYS_TENKEN_PRINT = 0 Then
                Call REPORT_TENMEI()

                Call REPORT_WRITE("", 0, "", 0)
            End If


            wSTR = ""
            wSTR = "部門名称" & SP00 & Space(3) & "点数" & Space(6) & "売上" & Space(3) & "構成"
            Call REPORT_WRT_CHG(wSTR, "")

            Call REPORT_WRT_CHG(KUGIRI_LINE, "")

            If PRTBumonMeisaiCount > 0 Then
                wTemp2 = 0
                For i = 0 To CShort(PRTBumonMeisaiCount - 1)
                    ' The last department gets 100 minus the sum of earlier rounded shares, so the
                    ' column totals 100.0. For example, 33.3 and 33.3 leave 33.4. With a zero term
                    ' total, earlier shares are 0 and the last one shows 100.0.
                    If i = PRTBumonMeisaiCount - 1 Then
                        wTemp = 100 - wTemp2
                    Else
                        If PRTTermData.Uriage <> 0 Then
                            ' The share uses net sales (Uriage minus Waribiki) over the term
                            ' total, rounded to one decimal half away from zero. The sales column
                            ' itself prints gross Uriage.
                            wTemp = CSng(Round(CSng((PRTBumonData(i).Uriage - PRTBumonData(i).Waribiki) / PRTTermData.Uriage) * 100, 1, MidpointRounding.AwayFromZero))
                            wTemp2 = wTemp2 + wTemp
                        Else
                            wTemp = 0
                        End If
                    End If
                    wUriage = PRTBumonData(i).Uriage

                    wSTR = ""
                    ' Codes are zero-padded and cut to three characters, so 7 prints as "007".
                    wSTR = wSTR & Right("0000" & PRTBumonData(i).BumonCode, 3)
                    ' Names over 6 bytes get a line of their own, with the count right-aligned on
                    ' the next line. Shorter names are padded to 6 bytes.
                    If LenB(PRTBumonData(i).BumonMeisyou) > 6 Then
                        wSTR = wSTR & Space(1) & PRTBumonData(i).BumonMeisyou
                        Call REPORT_WRT_CHG(wSTR, "")

                        wSTR = ""
                        wSTR = wSTR & SP00 & Space(15 - Len(NUM_FORMAT(PRTBumonData(i).Tensuu, "##,###", ""))) & NUM_FORMAT(PRTBumonData(i).Tensuu, "##,###", "")
                    Else
                        wSTR = wSTR & Space(1) & LeftB(PRTBumonData(i).BumonMeisyou & Space(5), 6)
                        wSTR = wSTR & SP00 & Space(5 - Len(NUM_FORMAT(PRTBumonData(i).Tensuu, "#,###", ""))) & NUM_FORMAT(PRTBumonData(i).Tensuu, "#,###", "")
                    End If

                    wSTR = wSTR & Space(10 - Len(NUM_FORMAT(wUriage, "#,###,##0", ""))) & NUM_FORMAT(wUriage, "#,###,##0", "")


                    ' The percentage is left blank when it falls outside ±200.
                    If (wTemp < 200) And (wTemp > -200) Then
                        wSTR = wSTR & Space(6 - Len(Format(wTemp, "##0.0"))) & Format(wTemp, "##0.0") & "%"
                    End If

                    Call REPORT_WRT_CHG(wSTR, "")

                    w_TEN_All = w_TEN_All + PRTBumonData(i).Tensuu
                    w_URI_All = w_URI_All + wUriage

                    ' Department code 1 is followed by indented PRTHokenData lines. These lines
                    ' are not added to the totals.
                    If PRTBumonData(i).BumonCode = 1 Then

                        For X = 0 To PRTHokenMeisaiCount - 1
                            wUriage = Convert.ToInt32(PRTHokenData(X).Uriage)
                            wSTR = ""
                            wSTR = wSTR & Space(4) & PRTHokenData(X).HokenMeisyou
                            wSTR = wSTR & SP00 & Space(5 - Len(NUM_FORMAT(PRTHokenData(X).Tensuu, "#,##0", ""))) & NUM_FORMAT(PRTHokenData(X).Tensuu, "#,##0", "")
                            wSTR = wSTR & Space(10 - Len(NUM_FORMAT(wUriage, "#,###,##0", ""))) & NUM_FORMAT(wUriage, "#,###,##0", "")
                            Call REPORT_WRT_CHG(wSTR, "")
                        Next

                    End If
                Next
            End If

            Call REPORT_WRT_CHG(KUGIRI_LINE, "")
            wSTR = ""
            wSTR = wSTR & "合計" & SP00
            wSTR = wSTR & Space(11 - Len(NUM_FORMAT(CStr(w_TEN_All), "###,##0", ""))) & NUM_FORMAT(CStr(w_TEN_All), "###,##0", "")
            wSTR = wSTR & Space(10 - Len(NUM_FORMAT(CStr(w_URI_All), "##,###,##0", ""))) & NUM_FORMAT(CStr(w_URI_All), "##,###,##0", "")
            ' The total line always shows 100.0%, whatever shares were computed.
            wSTR = wSTR & Space(1) & "100.0%"
            Call REPORT_WRT_CHG(wSTR, "")

            Call REPORT_WRITE("", 0, "", 0)

            '  REPORT_RECEIPT
            Call REPORT_RECEIPT(SYS_RESNO, 1)

            '   REPORT_FOOTER
            Call REPORT_FOOTER(1)


        Catch ex As Exception
            Call ERROR_MESSAGE("", "TENKEN_REPORT_BUMON", ex.Message)
        End Try
    End Sub

End Module
