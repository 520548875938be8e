' Shows payables by month. On load it fills the month combo with the distinct D0025 values of
' D_SIRE, newest first, then lists each supplier's total and paid amount for the chosen month.
' Clicking a supplier row stores that row in D_SIIRESAKI and D_SIIRESAKI_SEL, lists its slips in
' lvwSIRDAT and fills the shared SYS_PRINT_* tables. The print and pay buttons each set
' SYS_BLACKBACK_FORM and open frm01BACKFORM modally. State passes through shared globals
' (RS_D_SIRE, D_SIIRESAKI_TB, SYS_PRINT_*), so both buttons stay hidden until a supplier has been
' selected.
Option Explicit On

Imports ADODB
Imports System.IO.Ports
Imports System.Drawing.Printing

Public Class frm51買掛管理

    ''' <summary>
    ''' Set to 1 while Load fills the month combo, so that SIIRESAKI_LIST_SAKUSEI returns at once if
    ''' the combo's change event fires during that loop.
    ''' </summary>
    Dim START_KBN As Integer = 0

    Private Sub frm51買掛管理_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Scaling applies only when the shared magnification factor is not 1; otherwise the images
        ' and layout are used as designed.
        If (SYS_BAI_RITSU <> 1) Then
            btnSIHARAI.Image = Magnify(btnSIHARAI.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            btnPRINT.Image = Magnify(btnPRINT.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            resizeForm(My.Forms.frm00MAIN, Me, Height, Width)
        End If
        ' Saves the caller's form name so ME_FormClosing can restore it when this form closes.
        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
        SYS_FORM_NAME = Name

        '買掛年月
        cmbSIMEYM.Items.Clear()
        Dim strSQL As String
        strSQL = ""
        strSQL &= "SELECT D0025"
        strSQL &= "  FROM D_SIRE"
        strSQL &= " GROUP BY D0025"
        strSQL &= " ORDER BY D0025 DESC"

        RS_D_SIRE = MSTDB.Execute(strSQL)
        ' Setting SelectedIndex below raises SelectedIndexChanged. Without this guard the handler
        ' would run a new query into RS_D_SIRE, the same shared recordset this loop is still
        ' reading.
        START_KBN = 1
        With RS_D_SIRE
            Dim i As Integer = 0
            Do Until .EOF
                If Not IsDBNull(.Fields("D0025").Value) Then
                    ' NULL months are skipped, so i counts only real months, and D_SIREYM stays in
                    ' step with the combo items.
                    ReDim Preserve D_SIREYM(i)
                    D_SIREYM(i) = CStr(.Fields("D0025").Value)
                    cmbSIMEYM.Items.Add(CStr(.Fields("D0025").Value))
                    i += 1
                End If
                .MoveNext()
            Loop
            .Close()
            D_SIREYM_CNT = i
            ' An empty table leaves no selection (-1), and the supplier list is then never built.
            cmbSIMEYM.SelectedIndex = If(D_SIREYM_CNT > 0, 0, -1)
        End With
        ' The guard is lifted before the list is built explicitly for the first (newest) month.
        START_KBN = 0
        If D_SIREYM_CNT > 0 Then
            Call SIIRESAKI_LIST_SAKUSEI(cmbSIMEYM.Text)
        End If

        lblERRMSG.Text = ""
        ' Moves btnFOCUS to Top 1000 and gives it focus, so no visible control starts out focused.
        btnFOCUS.Top = 1000
        btnFOCUS.Focus()

    End Sub

    Private Sub ME_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Puts back the form name saved in Load.
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub

    Private Sub frm51買掛管理_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Shortcuts act only when the matching button is visible, so print and pay keys do nothing
        ' before a supplier is chosen.
        Select Case e.KeyData
            Case Keys.Escape
                btnCLOSE_Click(sender, e)
            Case Keys.F4
                If btnPRINT.Visible = True Then
                    btnPRINT_Click(sender, e) 'F4
                End If
            Case Keys.Add, Keys.F12
                '「＋」.で支払
                If btnSIHARAI.Visible = True Then
                    btnSIHARAI_Click(sender, e)
                End If
            Case Else

        End Select
    End Sub

    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        Call HELP_GAMEN(lblTITLE.Text, "H03_02")
    End Sub

    Private Sub SIIRESAKI_LIST_SAKUSEI(strSIME As String)

        ' Returns while Load is still filling the combo; see START_KBN.
        If START_KBN = 1 Then Exit Sub
        Dim strSQL As String
        Dim strSQL1 As String
        strSQL = ""
        strSQL1 = ""
        ' The inner query sums D0090 per month and supplier, but only for slip types 10, 20 and
        ' 30. The amounts are added as stored, with no sign change. The HAVING clause keeps only
        ' the requested month.
        strSQL1 &= "SELECT D0025, D0040, SUM(D0090) AS T0090"
        strSQL1 &= "  FROM D_SIRE"
        strSQL1 &= " WHERE (D0030=10 OR D0030=20 OR D0030=30)"
        strSQL1 &= " GROUP BY D0025, D0040"
        strSQL1 &= " HAVING D0025 = ?"

        strSQL = ""
        ' The left joins keep every supplier that has purchases. The name comes from M_SIRE and
        ' the paid amount from D_KKKE, matched on month and supplier. A missing match gives NULL,
        ' which the loop below turns into "" or 0.
        strSQL &= "SELECT A.D0040, A.T0090, M_SIRE.D0020, D_KKKE.D0030"
        strSQL &= "  FROM ((" & strSQL1 & ") A"
        strSQL &= "  LEFT JOIN M_SIRE"
        strSQL &= "    ON A.D0040 = M_SIRE.D0010) LEFT JOIN D_KKKE On (A.D0025 = D_KKKE.D0010) And (A.D0040 = D_KKKE.D0020)"

        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = MSTDB
        cmd.CommandText = strSQL
        ' The month is passed as an ADO parameter bound to the single ? placeholder instead of
        ' being joined into the SQL text.
        cmd.Parameters.Append(cmd.CreateParameter("D0025", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, strSIME))
        RS_D_SIRE = cmd.Execute()

        With RS_D_SIRE
            Dim i As Integer = 0
            Do Until .EOF
                ' The array grows one row at a time. With no rows it is not resized, but
                ' D_SIIRESAKI_CNT becomes 0, so old entries are never shown.
                ReDim Preserve D_SIIRESAKI_TB(i)
                D_SIIRESAKI_TB(i).年月 = strSIME
                If IsDBNull(.Fields("D0040").Value) Then
                    D_SIIRESAKI_TB(i).仕入先コード = 0
                Else
                    D_SIIRESAKI_TB(i).仕入先コード = CInt(.Fields("D0040").Value)
                End If
                If IsDBNull(.Fields("D0020").Value) Then
                    D_SIIRESAKI_TB(i).仕入先名 = ""
                Else
                    D_SIIRESAKI_TB(i).仕入先名 = CStr(.Fields("D0020").Value)
                End If
                If IsDBNull(.Fields("T0090").Value) Then
                    D_SIIRESAKI_TB(i).買掛金額 = 0
                Else
                    D_SIIRESAKI_TB(i).買掛金額 = CInt(.Fields("T0090").Value)
                End If
                If IsDBNull(.Fields("D0030").Value) Then
                    D_SIIRESAKI_TB(i).支払金額 = 0
                Else
                    D_SIIRESAKI_TB(i).支払金額 = CInt(.Fields("D0030").Value)
                End If
                i += 1
                .MoveNext()
            Loop
            .Close()
            D_SIIRESAKI_CNT = i
        End With

        lvwSIIRESAKI.Items.Clear()

        For i As Integer = 0 To D_SIIRESAKI_CNT - 1
            ' The first column is left blank. Amounts use "#,0", so 12345 shows as "12,345" and
            ' zero shows as "0".
            lvwSIIRESAKI.Items.Add(New ListViewItem(New String() {"", D_SIIRESAKI_TB(i).仕入先コード.ToString(), D_SIIRESAKI_TB(i).仕入先名, D_SIIRESAKI_TB(i).買掛金額.ToString("#,0"), D_SIIRESAKI_TB(i).支払金額.ToString("#,0")}))
        Next

    End Sub

    Private Sub cmbSIMEYM_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSIMEYM.SelectedIndexChanged
        lblERRMSG.Text = ""
        SIIRESAKI_LIST_SAKUSEI(cmbSIMEYM.Text)
        ' Changing the month clears the meaning of any earlier supplier selection, so payment is
        ' hidden until a row is clicked again.
        btnSIHARAI.Visible = False
    End Sub

    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCLOSE.Click
        Me.Close()
    End Sub

    Private Sub lvwSIIRESAKI_Click(sender As Object, e As EventArgs) Handles lvwSIIRESAKI.Click
        Try

            btnFOCUS.Focus()
            lblERRMSG.Text = ""
            If lvwSIIRESAKI.SelectedItems.Count = 0 Then Exit Sub

            ' The list row index equals the D_SIIRESAKI_TB index because both were filled in the
            ' same order.
            D_SIIRESAKI_SEL = lvwSIIRESAKI.SelectedItems.Item(0).Index
            D_SIIRESAKI = D_SIIRESAKI_TB(D_SIIRESAKI_SEL)

            ' Only the selected row is painted pink, and all other rows are reset to white.
            For i As Integer = 0 To D_SIIRESAKI_CNT - 1
                If i = D_SIIRESAKI_SEL Then
                    lvwSIIRESAKI.Items(i).BackColor = Color.LightPink
                Else
                    lvwSIIRESAKI.Items(i).BackColor = Color.White
                End If
            Next

            Call SIRE_LIST_SAKUSEI(cmbSIMEYM.Text, D_SIIRESAKI_TB(D_SIIRESAKI_SEL).仕入先コード)

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "lvwSIIRESAKI_Click", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the slip list for one supplier and month and prepares the print tables. The buttons
    ''' stay hidden if D_SIRE_GETALL returns False.
    ''' </summary>
    Private Sub SIRE_LIST_SAKUSEI(strSIME As String, intSIRE As Integer)
        lblERRMSG.Text = ""

        lvwSIRDAT.Items.Clear()
        btnPRINT.Visible = False
        btnSIHARAI.Visible = False

        ' On success the slip rows are read from D_SIRE_TB and their count from D_SIRE_CNT.
        If D_SIRE_GETALL(2, strSIME, intSIRE, "0") = True Then
            btnPRINT.Visible = True
            btnSIHARAI.Visible = True
            ' Payment is disabled when the amount owed already equals the amount paid.
            If D_SIIRESAKI.買掛金額 <> D_SIIRESAKI.支払金額 Then
                btnSIHARAI.Enabled = True
            Else
                btnSIHARAI.Enabled = False
            End If

            '帳票印刷（フォームを閉じたとき、フォームに印刷内容を作っていく）
            SYS_PRINT_TITLE = "　　　買掛明細表"
            SYS_PRINT_PAPER_SIZE = "A4"
            SYS_PRINT_PAPER_MUKI = "縦"
            SYS_PRINT_TITLE_ICHI = 0
            SYS_PRINT_HEADER = 1        '0:ヘッダタイトル行なし, 1:ヘッダタイトル行あり(デフォルト)
            SYS_PRINT_KOUSU = 9
            SYS_PRINT_GYOHABA = 5
            SYS_PRINT_GYOMAX = 40
            ' The condition line holds the supplier code, the name when M_SIRE_GET finds it, ten
            ' spaces, and then the month.
            SYS_PRINT_JOKEN = SYS_PRINT_TENMEI & "仕入先: " & CStr(intSIRE) & " "
            If M_SIRE_GET(intSIRE) = True Then
                SYS_PRINT_JOKEN = SYS_PRINT_JOKEN & " " & M_SIRE.D0020
            End If
            SYS_PRINT_JOKEN = SYS_PRINT_JOKEN & Space(10) & "買掛年月: " & strSIME

            '１．項目名と項目サイズの設定（最大可変長）
            ReDim SYS_PRINT_KOUTB(SYS_PRINT_KOUSU)
            ReDim SYS_PRINT_SEIGYO(D_SIRE_CNT)
            ' The row bound D_SIRE_CNT gives one row more than the slips, which holds the total
            ' line. For example, 3 slips use rows 0 to 2, and row 3 is the total.
            ReDim SYS_PRINT_GYOTB(D_SIRE_CNT, SYS_PRINT_KOUSU)

            'ヘッダ部の項目
            SYS_PRINT_KOUTB(0).KNAME = "No."
            SYS_PRINT_KOUTB(0).KSIZE = 15
            SYS_PRINT_KOUTB(0).KTYPE = 1

            SYS_PRINT_KOUTB(1).KNAME = "伝票日付"
            SYS_PRINT_KOUTB(1).KSIZE = 60
            SYS_PRINT_KOUTB(1).KTYPE = 0

            SYS_PRINT_KOUTB(2).KNAME = "伝票区分"
            SYS_PRINT_KOUTB(2).KSIZE = 45
            SYS_PRINT_KOUTB(2).KTYPE = 0

            SYS_PRINT_KOUTB(3).KNAME = "伝票番号"
            SYS_PRINT_KOUTB(3).KSIZE = 60
            SYS_PRINT_KOUTB(3).KTYPE = 0

            SYS_PRINT_KOUTB(4).KNAME = "部門"
            SYS_PRINT_KOUTB(4).KSIZE = 80
            SYS_PRINT_KOUTB(4).KTYPE = 0

            SYS_PRINT_KOUTB(5).KNAME = "原価金額"
            SYS_PRINT_KOUTB(5).KSIZE = 60
            SYS_PRINT_KOUTB(5).KTYPE = 1

            SYS_PRINT_KOUTB(6).KNAME = "消費税額"
            SYS_PRINT_KOUTB(6).KSIZE = 60
            SYS_PRINT_KOUTB(6).KTYPE = 1

            SYS_PRINT_KOUTB(7).KNAME = "合計金額"
            SYS_PRINT_KOUTB(7).KSIZE = 60
            SYS_PRINT_KOUTB(7).KTYPE = 1

            SYS_PRINT_KOUTB(8).KNAME = "計上日付"
            SYS_PRINT_KOUTB(8).KSIZE = 60
            SYS_PRINT_KOUTB(8).KTYPE = 0

            '２．印字する行のデータをすべてSYS_PRINT_GYOTBに設定
            Dim i As Integer
            For i = 0 To D_SIRE_CNT - 1
                SYS_PRINT_SEIGYO(i) = ""
                Dim str伝票区分 As String = ""
                Dim str部門 As String
                ' Slip types other than those listed leave the type text empty.
                Select Case D_SIRE_TB(i).D0030
                    Case 10
                        str伝票区分 = "仕入"
                    Case 20
                        str伝票区分 = "返品"
                    Case 30
                        str伝票区分 = "値引"
                    Case 40
                        str伝票区分 = "廃棄"
                    Case 50
                        str伝票区分 = "移動(出)"
                    Case 51
                        str伝票区分 = "移動(入)"
                End Select

                Select Case D_SIRE_TB(i).D0030
                    Case 10, 20, 30
                        If M_SIRE_GET(D_SIRE_TB(i).D0040) = True Then
                        End If
                    Case 50, 51
                        If M_TENP_GET(D_SIRE_TB(i).D0040, 0) = True Then
                        End If
                End Select

                str部門 = ""
                If M_BUMN_GET(D_SIRE_TB(i).D0060) Then
                    str部門 = M_BUMN.D0035
                End If
                ' Returns, discounts, disposals and outgoing transfers are shown negative and in
                ' red, while incoming transfers (51) stay positive. For example, a type 20 slip
                ' with D0090 = 1200 shows "-1,200".
                Dim sign As Integer = 1
                Select Case D_SIRE_TB(i).D0030
                    Case 20, 30, 40, 50
                        sign = -1
                End Select

                Dim str原価金額 As String = (D_SIRE_TB(i).D0070 * sign).ToString("#,0")
                ' The format "#,#" prints a zero tax as an empty cell, while the other amount
                ' columns print "0".
                Dim str消費税額 As String = (D_SIRE_TB(i).D0080 * sign).ToString("#,#")
                ' The posting date D0130 is read as YYYYMMDD and shown as YYYY/MM/DD using
                ' characters 1-4, 5-6 and 7-8.
                Dim str合計金額 As String = (D_SIRE_TB(i).D0090 * sign).ToString("#,0")
                '★項目４
                Dim str計上日付 As String = Mid(D_SIRE_TB(i).D0130, 1, 4) & "/" &
                                        Mid(D_SIRE_TB(i).D0130, 5, 2) & "/" &
                                        Mid(D_SIRE_TB(i).D0130, 7, 2)

                '仕入一覧項目の設定
                lvwSIRDAT.Items.Add(New ListViewItem(New String() {D_SIRE_TB(i).D0020, str伝票区分, D_SIRE_TB(i).D0050, str部門, str原価金額, str消費税額, str合計金額, str計上日付}))
                ' Items(i) matches the row just added because the list was cleared at the start of
                ' this method.
                If sign = -1 Then
                    lvwSIRDAT.Items(i).ForeColor = Color.Red
                Else
                    lvwSIRDAT.Items(i).ForeColor = Color.Black
                End If
                ' Print column 0 is the row number counted from 1, and the other columns repeat
                ' the text shown in the list.
                SYS_PRINT_GYOTB(i, 0) = CStr(i + 1)
                SYS_PRINT_GYOTB(i, 1) = D_SIRE_TB(i).D0020
                SYS_PRINT_GYOTB(i, 2) = str伝票区分
                SYS_PRINT_GYOTB(i, 3) = D_SIRE_TB(i).D0050
                SYS_PRINT_GYOTB(i, 4) = str部門
                SYS_PRINT_GYOTB(i, 5) = str原価金額
                SYS_PRINT_GYOTB(i, 6) = str消費税額
                SYS_PRINT_GYOTB(i, 7) = str合計金額
                SYS_PRINT_GYOTB(i, 8) = str計上日付

            Next

            ' GYOSU first points at the spare total row, then counts it, so it ends at D_SIRE_CNT
            ' + 1.
            SYS_PRINT_GYOSU = D_SIRE_CNT
            '「合計」行を追加する
            SYS_PRINT_GYOTB(SYS_PRINT_GYOSU, 0) = ""
            SYS_PRINT_GYOTB(SYS_PRINT_GYOSU, 1) = ""
            SYS_PRINT_GYOTB(SYS_PRINT_GYOSU, 2) = ""
            SYS_PRINT_GYOTB(SYS_PRINT_GYOSU, 3) = ""
            SYS_PRINT_GYOTB(SYS_PRINT_GYOSU, 4) = "■■ 合 計 ■■"
            SYS_PRINT_GYOTB(SYS_PRINT_GYOSU, 5) = ""
            SYS_PRINT_GYOTB(SYS_PRINT_GYOSU, 6) = ""
            ' The total cell is the supplier's payables amount from the summary list, not a sum of
            ' the signed rows above.
            SYS_PRINT_GYOTB(SYS_PRINT_GYOSU, 7) = D_SIIRESAKI.買掛金額.ToString("#,0")
            SYS_PRINT_GYOTB(SYS_PRINT_GYOSU, 8) = ""
            SYS_PRINT_GYOSU = SYS_PRINT_GYOSU + 1
            '帳票印刷（フォームを閉じる時に行う＝この時点では行わない）
        End If

    End Sub

    ''' <summary>
    ''' Opens the frm59帳票印刷 session using the SYS_PRINT_* tables left by the last SIRE_LIST_SAKUSEI
    ''' call.
    ''' </summary>
    Private Sub btnPRINT_Click(sender As Object, e As EventArgs) Handles btnPRINT.Click
        lblERRMSG.Text = ""
        SYS_BLACKBACK_FORM = "frm59帳票印刷"
        Dim frm As New frm01BACKFORM
        frm.ShowDialog()
    End Sub

    Private Sub btnSIHARAI_Click(sender As Object, e As EventArgs) Handles btnSIHARAI.Click
        lblERRMSG.Text = ""

        ' This is checked again here because the F12 and + keys can reach this handler while the
        ' button is disabled.
        If D_SIIRESAKI.買掛金額 = D_SIIRESAKI.支払金額 Then
            lblERRMSG.Text = "この仕入先は支払済みです。"
            Exit Sub
        End If

        SYS_BLACKBACK_FORM = "frm52買掛支払"
        Dim frm As New frm01BACKFORM
        frm.ShowDialog()

        ' After the modal dialog closes, the paid amount is read from D_SIIRESAKI and shown in the
        ' list's paid column.
        lvwSIIRESAKI.Items(D_SIIRESAKI_SEL).SubItems(4).Text = D_SIIRESAKI.支払金額.ToString("#,0")
        ' Writes the row back so that clicking the supplier again loads the updated paid amount
        ' from D_SIIRESAKI_TB.
        D_SIIRESAKI_TB(D_SIIRESAKI_SEL) = D_SIIRESAKI
        If D_SIIRESAKI.買掛金額 = D_SIIRESAKI.支払金額 Then
            btnSIHARAI.Enabled = False
        End If
    End Sub


    Private Sub lvwSIRDAT_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvwSIRDAT.SelectedIndexChanged
        ' Sends focus back to btnFOCUS so the slip list does not keep it.
        btnFOCUS.Focus()
    End Sub

    Private Sub lvwSIIRESAKI_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvwSIIRESAKI.SelectedIndexChanged

    End Sub
End Class
