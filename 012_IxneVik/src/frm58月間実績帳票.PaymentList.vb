' Builds the column layout and optional sample rows for a deposit list, then draws one page of
' that list for each print event. 入金一覧表_集計 fills the shared PRT_RETSU column table and, in test
' mode, PRT_PRTDATA. 入金一覧表_印刷 reads both tables and treats m_Page as the index of the first data
' row to print, moving it past the rows it draws. Columns 0 and 1 of a row are never printed as
' columns. Column 0 is the grouping key, and columns 0 and 1 together form the facility line in
' the page header, so each page holds rows of one key only.
Imports AxOposCAT_CCO
Imports AxOposCashChanger_CCO
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form

    '--------------------------------------------------------------------------------
    '　機能：入金一覧表_集計
    '--------------------------------------------------------------------------------

#Region "入金一覧表_集計"
    ''' <summary>
    ''' Each PRT_RETSU entry holds a caption, a width in drawing units, an alignment of L or R and a
    ''' sample text. PS counts the entries, so PRT_RETSU_CNT ends at 11. The False result converts
    ''' to the Integer 0.
    ''' </summary>
    Public Function 入金一覧表_集計(ByRef iSDay As String, ByRef iEDay As String) As Integer

        Dim PS As Integer
        PS = 0

        'カラムタイトル設定

        PRT_RETSU(PS).RNAME = "入金日付"
        PRT_RETSU(PS).RHABA = 60
        PRT_RETSU(PS).RALGN = "L"
        PRT_RETSU(PS).RTEST = "9999/99/99"

        PS = PS + 1
        PRT_RETSU(PS).RNAME = "時間"
        PRT_RETSU(PS).RHABA = 40
        PRT_RETSU(PS).RALGN = "L"
        PRT_RETSU(PS).RTEST = "99:99"

        PS = PS + 1
        PRT_RETSU(PS).RNAME = "ﾚｼﾞ"
        PRT_RETSU(PS).RHABA = 30
        PRT_RETSU(PS).RALGN = "R"
        PRT_RETSU(PS).RTEST = "99"

        PS = PS + 1
        PRT_RETSU(PS).RNAME = "ﾚｼｰﾄ"
        PRT_RETSU(PS).RHABA = 40
        PRT_RETSU(PS).RALGN = "R"
        PRT_RETSU(PS).RTEST = "9999"

        PS = PS + 1
        PRT_RETSU(PS).RNAME = "区分"
        PRT_RETSU(PS).RHABA = 120
        PRT_RETSU(PS).RALGN = "L"
        PRT_RETSU(PS).RTEST = "漢漢"

        PS = PS + 1
        ' When SYS_GYOTAI matches neither case, the caption keeps whatever the entry held before.
        ' An empty caption makes both print loops skip the column without reserving its width.
        Select Case SYS_GYOTAI
            Case "薬局"
                PRT_RETSU(PS).RNAME = "調剤日"
            Case "医事"
                PRT_RETSU(PS).RNAME = "発行日"
            Case Else
        End Select
        PRT_RETSU(PS).RHABA = 100
        PRT_RETSU(PS).RALGN = "L"
        PRT_RETSU(PS).RTEST = "9999/99/99"

        PS = PS + 1
        PRT_RETSU(PS).RNAME = "患者氏名"
        PRT_RETSU(PS).RHABA = 90
        PRT_RETSU(PS).RALGN = "L"
        PRT_RETSU(PS).RTEST = "漢漢漢漢漢漢漢漢漢漢"

        PS = PS + 1
        PRT_RETSU(PS).RNAME = "売掛内容"
        PRT_RETSU(PS).RHABA = 100
        PRT_RETSU(PS).RALGN = "L"
        PRT_RETSU(PS).RTEST = "調剤負担金"

        PS = PS + 1
        Select Case SYS_GYOTAI
            Case "薬局"
                PRT_RETSU(PS).RNAME = "調剤日"
            Case "医事"
                PRT_RETSU(PS).RNAME = "発行日"
            Case Else
        End Select
        PRT_RETSU(PS).RHABA = 80
        PRT_RETSU(PS).RALGN = "L"
        PRT_RETSU(PS).RTEST = "9999年99月99日"

        PS = PS + 1
        PRT_RETSU(PS).RNAME = "受付番号"
        PRT_RETSU(PS).RHABA = 50
        PRT_RETSU(PS).RALGN = "R"
        PRT_RETSU(PS).RTEST = "9999"

        PS = PS + 1
        PRT_RETSU(PS).RNAME = "売掛金額"
        PRT_RETSU(PS).RHABA = 60
        PRT_RETSU(PS).RALGN = "R"
        PRT_RETSU(PS).RTEST = "9,999,999"

        PS = PS + 1
        PRT_RETSU_CNT = PS

        ' Test mode fills 30 rows. Every row gets key "1" in column 0, so all rows fall into one
        ' group. Column 2 numbers the rows from 1, and the remaining columns repeat each column's
        ' sample text.
        If chkTEST.Checked = True Then

            PRT_PRTDATA_CNT = 30

            For II = 0 To PRT_PRTDATA_CNT - 1
                For PS = 0 To PRT_RETSU_CNT - 1
                    If PS = 0 Then
                        PRT_PRTDATA(II, PS) = "1"
                    ElseIf PS = 1 Then
                        PRT_PRTDATA(II, PS) = "施設１"
                    ElseIf PS = 2 Then
                        PRT_PRTDATA(II, PS) = CStr(II + 1)
                    Else
                        PRT_PRTDATA(II, PS) = PRT_RETSU(PS).RTEST
                    End If
                Next
            Next
        End If

        ' The print routine reloads OLDKEY from the first row of each page.
        OLDKEY = 0

        入金一覧表_集計 = False
    End Function
#End Region

#Region "入金一覧表_印刷"
    Public Sub 入金一覧表_印刷(ByVal e As PrintPageEventArgs)

        Dim SF As StringFormat = Nothing
        Dim VS As Integer, VL As Integer, VL1 As Integer, VL2 As Integer, VL3 As Integer, VX As Integer
        Dim VMODE1 As String, VJYOKEN As String
        Dim I2 As Integer, IC As Integer

        Try

            SF = New StringFormat
            ' Far alignment makes the X coordinate the point where the text ends. It is used for R
            ' columns and for the right-edge header texts.
            SF.Alignment = StringAlignment.Far

            VS = SYS_PRINT_TOP              'ＶＳ：開始縦位置
            VL = 50                         'ＶＬ：開始横位置
            ' VL1 is the right edge for the timestamp and the page label. VL3 is the fixed Y of
            ' the rule at the page foot.
            VL1 = 1120
            VL3 = 755

            'ヘッダー情報 ( 印刷モード左上 タイトル 現在の日時 ）

            VL2 = VS
            e.Graphics.DrawString("■" & SYS_PRINT_MODE, F(12, "", ""), Brushes.Black, VL, VL2)
            e.Graphics.DrawString(SYS_PRINT_JYOKEN, F(9, "", ""), Brushes.Black, (225), (VL2 + 3))
            e.Graphics.DrawString(Format(Now, "yyyy/MM/dd HH:mm"), F(6, "", ""), Brushes.Black, VL1, VL2, SF)

            VL2 = VL2 + 22

            VX = VL

            VMODE1 = "店舗 ： "
            ' The first system parameter is added to the store line only when it differs from
            ' "00000".
            If M_SYSF_TB(1).PARA1 <> "00000" Then
                VMODE1 = VMODE1 & M_SYSF_TB(1).PARA1 & " "
            End If

            VMODE1 = VMODE1 & M_SYSF_TB(2).PARA1
            e.Graphics.DrawString(VMODE1, F(9, "", ""), Brushes.Black, VX, VL2)

            VX = VX + 300
            ' The facility shown is taken from row m_Page, the first row printed on this page.
            VJYOKEN = "施設 ： " & PRT_PRTDATA(m_Page, 0) & " " & PRT_PRTDATA(m_Page, 1)
            e.Graphics.DrawString(VJYOKEN, F(9, "", ""), Brushes.Black, VX, VL2)

            VX = VX + 300

            Dim VTARGET As String
            VTARGET = ""
            If radTOUJITSU.Checked = True Then
                ' SYS_EDATE is read as an eight-character yyyyMMdd string and split into
                ' yyyy/MM/dd with Mid.
                VTARGET = "集計日 ： 当日分（" & Mid(SYS_EDATE, 1, 4) & "/" & Mid(SYS_EDATE, 5, 2) & "/" & Mid(SYS_EDATE, 7, 2) & ")"
            Else
                VTARGET = "集計日 ： 前日以前"
            End If
            e.Graphics.DrawString(VTARGET, F(9, "", ""), Brushes.Black, VX, VL2)

            e.Graphics.DrawString("PAGE " & CStr(m_Page) & " / " & CStr(m_Pmax), F(7, "", ""), Brushes.Black, VL1, VL2, SF)

            VL2 = VL2 + 18

            e.Graphics.DrawLine(P1B, VL, VL2, VL1, VL2)   'A
            VL2 = VL2 + 3
            'カラムタイトル
            VX = VL + 10
            ' Captions start at column 2. For example, with VX at 60, the R column of width 30
            ' ends at 90 and VX moves to 95. The next R column of width 40 ends at 135, leaving VX
            ' at 140. The L column of width 120 then starts at 140 and leaves VX at 260.
            For II = 2 To PRT_RETSU_CNT - 1
                If PRT_RETSU(II).RNAME <> "" Then
                    If PRT_RETSU(II).RALGN = "R" Then
                        VX = VX + PRT_RETSU(II).RHABA
                        e.Graphics.DrawString(PRT_RETSU(II).RNAME, F(8, "", ""), Brushes.Black, VX, (VL2 - 1), SF)
                        VX = VX + 5
                    End If
                    If PRT_RETSU(II).RALGN = "L" Then
                        e.Graphics.DrawString(PRT_RETSU(II).RNAME, F(8, "", ""), Brushes.Black, VX, (VL2 - 1))
                        VX = VX + PRT_RETSU(II).RHABA
                    End If
                End If
            Next
            VL2 = VL2 + 12
            e.Graphics.DrawLine(P1B, VL, VL2, VL1, VL2)   'A
            VL2 = VL2 + 4

            ' Every row on this page must share this key. A different key in column 0 starts a new
            ' page.
            OLDKEY = CInt(PRT_PRTDATA(m_Page, 0))
            For II = 0 To PRT_PRTDATA_GYOSU - 1

                I2 = m_Page + II
                PRT_PRTLINE(I2) = ""

                ' At the end of the data, I2 steps back to the last real row so that m_Page lands
                ' just past it.
                If I2 = PRT_PRTDATA_CNT Then
                    I2 = I2 - 1
                    Exit For
                End If

                ' A change of key stops the page at the previous row, so the next page begins with
                ' the new group and its own facility header.
                If OLDKEY <> PRT_PRTDATA(I2, 0) Then
                    I2 = I2 - 1
                    Exit For
                End If
                ' Each row takes 18 units in total: 4 before the text and 14 after it.
                VL2 = VL2 + 4

                'データ
                VX = VL + 10

                For IC = 2 To PRT_RETSU_CNT - 1

                    If PRT_RETSU(IC).RNAME <> "" Then

                        If PRT_RETSU(IC).RALGN = "R" Then
                            VX = VX + PRT_RETSU(IC).RHABA
                            e.Graphics.DrawString(PRT_PRTDATA(I2, IC), F(8, "", ""), Brushes.Black, VX, VL2, SF)
                            VX = VX + 5
                        End If

                        If PRT_RETSU(IC).RALGN = "L" Then
                            e.Graphics.DrawString(PRT_PRTDATA(I2, IC), F(8, "", ""), Brushes.Black, VX, VL2)
                            VX = VX + PRT_RETSU(IC).RHABA
                        End If

                    End If
                Next
                VL2 = VL2 + 14

            Next

            ' m_Page becomes the next unprinted row. With 30 rows of one key and a hypothetical
            ' PRT_PRTDATA_GYOSU of 25, the first page prints rows 0–24 and sets m_Page to 25. The
            ' second page stops when I2 reaches 30, steps back to 29, and sets m_Page to 30.
            m_Page = I2 + 1

            e.Graphics.DrawLine(P1B, VL, VL3, VL1, VL3)   'A

        Catch ex As Exception

            ' Any drawing error is reported with the routine name. The Finally block still
            ' disposes the StringFormat.
            ERROR_MESSAGE("", "入金一覧表_印刷", ex.Message)

        Finally
            If SF IsNot Nothing Then SF.Dispose()
        End Try

    End Sub

#End Region

End Class
