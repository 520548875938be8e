' Draws one page of the monthly purchase report and is meant to run once per page from a print
' event. Each page has a title, a store and period line, a header row, up to PRT_PRTDATA_GYOSU
' detail rows from M_SIRE_TB and D_SIRE_SUM, and a totals row on the last page. The form-level
' counters m_Page and m_Psub carry state between calls. When there are more than 11 columns, each
' page number is printed twice, first with value columns 2 to 11 and then with column 12 onward,
' before m_Page advances.
Imports System.Drawing.Printing

Partial Public Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form

#Region "関数・手続き"

    ''' <summary>
    ''' ----------------------------------------------------
    ''' 機能      : 日次実績を店舗が管理コード単位に集計する
    ''' 返り値    : エラーコード
    ''' </summary>
    Function NICHIJI_HOUKOKU_SYUKEI(ByRef iSDay As String, ByRef iEDay As String, ByRef iTKBN As String, ByRef iTGRP As Integer) As Integer

    End Function

    Sub 仕入月報_印刷(ByVal e As PrintPageEventArgs)
        Try
            Dim p0 As New StringFormat '文字位置指定
            ' Far alignment makes text drawn at a given X end at that X, so numbers and the date
            ' are right-aligned.
            p0.Alignment = StringAlignment.Far
            Dim SY As Integer '印刷縦位置
            Dim SX As Integer '印刷横位置
            Dim EX As Short '印刷終了横位置
            Dim X As Integer '印字位置可変
            Dim W_PAG As String
            Dim I As Integer
            Dim S As Integer
            Dim EE As Integer
            SY = mod00MAIN.SYS_PRINT_TOP
            SX = 50
            EX = 1120
            'タイトル
            e.Graphics.DrawString("■" & mod00MAIN.SYS_PRINT_MODE, F(12), Brushes.Black, SX, SY)

            '印刷条件(SUB TITLE)
            e.Graphics.DrawString(mod00MAIN.SYS_PRINT_JYOKEN, F(9), Brushes.Black, 225, SY + 3)

            '印刷年月日
            e.Graphics.DrawString(Format(Now, "yyyy/MM/dd HH:mm"), F(6), Brushes.Black, EX, SY, p0)

            '１行目
            SY = SY + 22
            W_PAG = "店舗 ： "
            ' The store code is left out when it is "00000"; only the name is shown then.
            If M_SYSF_TB(1).PARA1 <> "00000" Then
                W_PAG = W_PAG & M_SYSF_TB(1).PARA1 & " "
            End If
            W_PAG = W_PAG & M_SYSF_TB(2).PARA1
            W_PAG = W_PAG & Space(20)
            '集計期間
            If Me.cmbYYMM1.Text = Me.cmbYYMM2.Text Then
                W_PAG = W_PAG & "集計期間 ： " & Me.cmbYYMM1.Text
            Else
                W_PAG = W_PAG & "集計期間 ： " & Me.cmbYYMM1.Text & " ～ " & Me.cmbYYMM2.Text
            End If
            e.Graphics.DrawString(W_PAG, F(9), Brushes.Black, SX, SY)

            'ページ   
            W_PAG = m_Page
            ' Split pages get a suffix: with 15 columns, page 3 shows "3-1" and then "3-2".
            If PRT_RETSU_CNT > 11 Then
                W_PAG = W_PAG & "-" & m_Psub + 1
            End If
            e.Graphics.DrawString("PAGE " & W_PAG & " / " & m_Pmax, F(7), Brushes.Black, EX, SY, p0)

            '------------------------------------------------------
            SY = SY + 18
            e.Graphics.DrawLine(P1B, SX, SY, EX, SY)
            SY = SY + 3
            X = SX + 10

            e.Graphics.DrawString(PRT_RETSU(0).RNAME, F(8), Brushes.Black, X, SY - 1)
            X = X + PRT_RETSU(0).RHABA
            e.Graphics.DrawString(PRT_RETSU(1).RNAME, F(8), Brushes.Black, X, SY - 1)
            X = X + PRT_RETSU(1).RHABA
            ' Columns 0 and 1 are text columns. With 15 columns, sub-page 0 gets 2..11 and
            ' sub-page 1 gets 12..15, clipped to 14 by the exit check.
            If m_Psub = 0 Then
                S = 2
                If PRT_RETSU_CNT <= 11 Then
                    EE = S + PRT_RETSU_CNT
                Else
                    EE = S + 9
                End If
            ElseIf m_Psub = 1 Then
                S = 12
                EE = PRT_RETSU_CNT
            End If
            For I = S To EE
                If I > PRT_RETSU_CNT - 1 Then Exit For
                If PRT_RETSU(I).RNAME <> "" Then
                    ' X is moved past the column width before drawing, so each right-aligned
                    ' header ends at the column's right edge.
                    X = X + PRT_RETSU(I).RHABA
                    e.Graphics.DrawString(PRT_RETSU(I).RNAME, F(8), Brushes.Black, X, SY - 1, p0)
                End If
            Next
            '------------------------------------------------------
            '１行目
            SY = SY + 12
            e.Graphics.DrawLine(P1B, SX, SY, EX, SY)
            SY = SY + 2
            For J As Integer = 0 To PRT_PRTDATA_GYOSU - 1

                Dim II As Integer = (m_Page - 1) * PRT_PRTDATA_GYOSU + J
                ' The last page may hold fewer rows; the loop stops at the record count.
                If II = M_SIRE_CNT Then Exit For

                SY = SY + 4
                X = SX + 10
                e.Graphics.DrawString(M_SIRE_TB(II).D0010, F(8), Brushes.Black, X, SY - 1)
                X = X + PRT_RETSU(0).RHABA
                e.Graphics.DrawString(M_SIRE_TB(II).D0020, F(8), Brushes.Black, X, SY - 1)
                X = X + PRT_RETSU(1).RHABA
                For I = S To EE
                    If I > PRT_RETSU_CNT - 1 Then Exit For
                    X = X + PRT_RETSU(I).RHABA
                    ' Value columns start at print column 2, so the sum array's second index is
                    ' offset by 2.
                    e.Graphics.DrawString(D_SIRE_SUM(II, I - 2).ToString("#,0"), F(8), Brushes.Black, X, SY - 1, p0)
                Next
                SY = SY + 14
            Next

            ' The totals are kept in D_SIRE_SUM at row M_SIRE_CNT, one past the last data row, and
            ' are printed only on the last page.
            If m_Page = m_Pmax Then
                e.Graphics.DrawLine(P1B, SX, SY, EX, SY)
                SY = SY + 6
                X = SX + 10
                X = X + PRT_RETSU(0).RHABA
                e.Graphics.DrawString("合　　計", F(8), Brushes.Black, X, SY - 1)
                X = X + PRT_RETSU(1).RHABA
                For I = S To EE
                    If I > PRT_RETSU_CNT - 1 Then Exit For
                    X = X + PRT_RETSU(I).RHABA
                    e.Graphics.DrawString(D_SIRE_SUM(M_SIRE_CNT, I - 2).ToString("#,0"), F(8), Brushes.Black, X, SY - 1, p0)
                Next

            End If

            '-- Set for Next Page
            If PRT_RETSU_CNT <= 11 Then
                EE = S + PRT_RETSU_CNT
            Else
                EE = S + 11
            End If

            ' Asking for another page without changing m_Page reprints the same rows with the
            ' second column set.
            If PRT_RETSU_CNT > 11 And m_Psub = 0 Then
                m_Psub = 1
                e.HasMorePages = True
            Else
                m_Psub = 0
                ' Printing stops after m_Page_To, and m_Page is left at 1 for the next print run.
                If m_Page < m_Page_To Then
                    e.HasMorePages = True
                    m_Page += 1
                Else
                    e.HasMorePages = False
                    m_Page = 0
                    m_Page = 1
                End If
            End If

        Catch ex As Exception
            ' The error is reported and not rethrown, so the print job is not aborted by this
            ' handler.
            ERROR_MESSAGE("", "仕入月報_印刷", ex.Message)
        End Try
    End Sub

#End Region

End Class
