' Formats numbers and money amounts as right-aligned fixed-width text, sends raw bytes to the
' receipt printer to ring the bell or open the cash drawer, and builds the billing slip and the
' point-update slip. The drawer routine calls the Windows spooler directly: it opens the printer,
' starts a document described by DOC_INFO_1 and a page, writes the bytes, then ends the page and
' document and closes the printer in that order. Each slip routine follows the same call order:
' REPORT_CLEAR, one REPORT_WRITE per line, REPORT_FOOTER, then PRINTER_PRINT. The printer name and
' the bell or drawer mode are read from entries of M_SYSF_TB.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices

Partial Module mod30OTCレシート印刷
    Public Structure D_REPR_REC
        Dim D0030 As String
        Dim D0040 As Integer
        Dim D0080 As String
        Dim KINGAKU As Integer
        Dim KUBUN As String
    End Structure

    Public Structure PRT_DATA_REC
        Dim CNTROL As String
        Dim PRTTXT As String
        Dim EJNFLG As Short
        Dim RNOFLG As Short
    End Structure

    Public Structure ITEMDATA
        Dim Name As String
        Dim Price As Integer

    End Structure

    ''' <summary>
    ''' Sequential layout and LPStr marshalling let this class be passed to StartDocPrinter as a
    ''' level-1 document info block with ANSI strings; leaving pDataType as Nothing makes the
    ''' spooler use the printer's default data type.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Public Class DOC_INFO_1
        <MarshalAs(UnmanagedType.LPStr)>
        Public pDocName As String
        <MarshalAs(UnmanagedType.LPStr)>
        Public pDataType As String
        <MarshalAs(UnmanagedType.LPStr)>
        Public pOutputFile As String
    End Class


#Region "JPSLIP.DLL関係"

    ''' <summary>
    ''' The result is always exactly Keta characters: the formatted text is prefixed with Keta
    ''' spaces and the rightmost Keta characters are kept, so short text is right-aligned and text
    ''' longer than Keta loses its leftmost characters.
    ''' </summary>
    Public Function SUJI_HENSYU2(ByRef Suji As Integer, ByRef Keta As Short) As String
        SUJI_HENSYU2 = Right(Space(CInt(Keta)) & NUM_FORMAT(Suji, "#,###,###,###", ""), CInt(Keta))
    End Function

    Public Function KINGAKU_HENSYU(ByRef Suji As Integer, ByRef Keta As Short) As String
        Dim WK_SUJI As String
        ' Negative amounts are formatted from their absolute value with the minus sign put in
        ' front of the currency mark, so -1500 becomes "-\" followed by the formatted 1500 rather
        ' than "\-...".
        If Suji < 0 Then
            WK_SUJI = "-" & "\" & NUM_FORMAT(Suji * -1, "#,###,##0", "")
        Else
            WK_SUJI = "\" & NUM_FORMAT(Suji, "#,###,##0", "")
        End If
        KINGAKU_HENSYU = Right(Space(CInt(Keta)) & WK_SUJI, CInt(Keta))
    End Function



    Public Sub CASH_DRAWER_OPEN()
        Dim hPrinter As Integer
        Dim iJob As Integer
        ' The routine returns without touching the printer when this setting is "1" or when the
        ' configured printer is the PDF printer.
        If M_SYSF_TB(68).PARA1 = "1" Then Exit Sub
        If M_SYSF_TB(70).PARA1 = "Microsoft Print to PDF" Then
            Exit Sub
        End If

        Try
            Dim ptrDocInfo As DOC_INFO_1 = New DOC_INFO_1
            ' The buffer holds 17 bytes, but only the first one or five are sent, according to the
            ' count passed to WritePrinter.
            Dim Buf(16) As Byte

            ptrDocInfo.pDocName = "CASHDRAWER OPEN"
            ptrDocInfo.pOutputFile = Nothing
            ptrDocInfo.pDataType = Nothing

            ' OpenPrinter returns 0 on failure; the routine then stops before any document is
            ' started.
            If OpenPrinter(M_SYSF_TB(70).PARA1, hPrinter, 0) = 0 Then
                Exit Sub
            End If
            StartDocPrinter(hPrinter, 1, ptrDocInfo)
            StartPagePrinter(hPrinter)

            Select Case M_SYSF_TB(74).PARA1
                Case "0" 'BELL
                    Buf(0) = &H7S
                    WritePrinter(hPrinter, Buf, 1, iJob)
                Case "1" 'DRAWER
                    Buf(0) = &H10S
                    Buf(1) = &H14S
                    Buf(2) = &H1S
                    Buf(3) = &H0S
                    Buf(4) = &H1S
                    WritePrinter(hPrinter, Buf, 5, iJob)
                ' Any other mode value writes nothing, yet the empty document and page are still
                ' started and closed.
                Case Else
            End Select
            EndPagePrinter(hPrinter)
            EndDocPrinter(hPrinter)
            ClosePrinter(hPrinter)

        Catch ex As Exception
            ' Exceptions are reported through ERROR_MESSAGE and not rethrown, so callers carry on
            ' as if the drawer had opened.
            ERROR_MESSAGE("", "CASH_DRAWER_OPEN", ex.Message)
        End Try

    End Sub

#End Region

#Region "商品券・外貨両替・レシートデータ作成・印刷関係3"
    '******************************************************************************
    '機能      : 請求票の印刷
    '
    '返り値    : なし
    '
    '機能説明  : 
    '
    '備考      :
    '******************************************************************************
    Public Sub SEIKYUSYO_REPORT_PRINT()
        Dim KIN As Integer
        Dim wkstr As String
        Dim I As Integer
        Dim LBL As String

        Try
            REPORT_CLEAR()
            wkstr = "ご請求票"
            REPORT_WRITE(wkstr, 0, "W", 0)
            REPORT_WRITE("", 0, "", 0)
            wkstr = "調剤日　　 お名前" & Space(8) & "金　額"
            REPORT_WRITE(wkstr, 0, "", 0)
            wkstr = KUGIRI_LINE
            REPORT_WRITE(wkstr, 0, "U", 0)

            KIN = 0
            ' Only prescriptions whose SELKB is "1" are printed and summed. Each one produces two
            ' lines: the date with the patient name, then the charge indented 24 spaces.
            For I = 0 To D_SYOHO_CNT - 1
                If D_SYOHO_TB(I).SELKB = "1" Then
                    LBL = ""
                    ' The date source depends on this setting: RESECON_PH takes a two-digit year
                    ' from SYNUM and adds "20" ("YYMMDD..." gives "20YY/MM/DD"); RESECON_NO takes
                    ' CHDAT as "YYYYMMDD"; otherwise SYNUM characters 3–6, 7–8 and 9–10 give year,
                    ' month and day.
                    Select Case M_SYSF_TB(286).PARA1
                        Case RESECON_PH
                            LBL = LBL & "20" & Mid(D_SYOHO_TB(I).SYNUM, 1, 2) & "/"
                            LBL = LBL & Mid(D_SYOHO_TB(I).SYNUM, 3, 2) & "/"
                            LBL = LBL & Mid(D_SYOHO_TB(I).SYNUM, 5, 2)
                        Case RESECON_NO
                            LBL = LBL & Mid(D_SYOHO_TB(I).CHDAT, 1, 4) & "/"
                            LBL = LBL & Mid(D_SYOHO_TB(I).CHDAT, 5, 2) & "/"
                            LBL = LBL & Mid(D_SYOHO_TB(I).CHDAT, 7, 2)
                        Case Else
                            LBL = LBL & Mid(D_SYOHO_TB(I).SYNUM, 3, 4) & "/"
                            LBL = LBL & Mid(D_SYOHO_TB(I).SYNUM, 7, 2) & "/"
                            LBL = LBL & Mid(D_SYOHO_TB(I).SYNUM, 9, 2)

                    End Select
                    wkstr = LBL & " " & D_SYOHO_TB(I).KANNA & " 様"
                    REPORT_WRITE(wkstr, 0, "", 0)
                    wkstr = Space(24) & NUM_FORMAT(D_SYOHO_TB(I).FUTAN, "###,##0", "")
                    REPORT_WRITE(wkstr, 0, "", 0)
                    ' The running total KIN starts at 0, so when nothing is selected the slip
                    ' still prints with a total of 0.
                    KIN = KIN + D_SYOHO_TB(I).FUTAN
                End If
            Next

            wkstr = KUGIRI_LINE
            REPORT_WRITE(wkstr, 0, "U", 0)

            wkstr = Space(2) & "ご請求金額"
            REPORT_WRITE(wkstr, 0, "H", 0)
            ' KIN is converted to text before formatting, and "\" is passed as the currency prefix
            ' for the total line.
            wkstr = NUM_FORMAT(CStr(KIN), "###,###,##0", "\")
            REPORT_WRITE(wkstr, 0, "RW", 0)


            REPORT_WRITE("", 0, "", 0)

            REPORT_FOOTER(0)

            '印刷処理
            PRINTER_PRINT("", "0", 0)

        Catch ex As Exception
            ERROR_MESSAGE("", "TSURISEN_REPORT_PRINT", ex.Message)
        End Try

    End Sub


    Public Sub POINT_KOSIN_REPORT_PRINT()

        Try
            REPORT_CLEAR()
            Dim wkstr As String

            wkstr = "ポイント更新伝票"
            REPORT_WRITE(wkstr, 1, "W", 0)

            REPORT_WRITE("", 0, "", 0)
            REPORT_WRITE(KUGIRI_LINE, 1, "U", 0)
            wkstr = "ＩＤ：" & POINT_KAIIN.D0060
            REPORT_WRITE(wkstr, 1, "", 0)
            wkstr = "氏名：" & POINT_KAIIN.D0020
            REPORT_WRITE(wkstr, 1, "", 0)
            wkstr = "区分：" & D_UPNT.D0040
            REPORT_WRITE(wkstr, 1, "", 0)
            wkstr = "理由：" & D_UPNT.D0050
            REPORT_WRITE(wkstr, 1, "", 0)
            wkstr = "増減ポイント：" & SP00 & Space(10) & NUM_FORMAT(D_UPNT.D0060, "##,##0", "")
            REPORT_WRITE(wkstr, 1, "", 0)
            wkstr = "累計ポイント：" & SP00 & Space(10) & NUM_FORMAT(POINT_KAIIN.D0120, "##,##0", "")
            REPORT_WRITE(wkstr, 1, "", 0)

            REPORT_WRITE("", 0, "", 0)

            ' CShort throws if D0030 is not numeric or lies outside the Short range; the catch
            ' then shows the error and nothing is printed.
            SYS_RESNO = CShort(D_UPNT.D0030)
            REPORT_RECEIPT(CShort(D_UPNT.D0030), 1)

            REPORT_FOOTER(1)

            '印刷処理
            PRT_DENKBN = "9"
            PRINTER_PRINT(PRT_DENKBN, "0", 0)

        Catch ex As Exception
            ERROR_MESSAGE("", "POINT_KOSIN_REPORT_PRINT", ex.Message)
        End Try

    End Sub


#End Region

End Module
