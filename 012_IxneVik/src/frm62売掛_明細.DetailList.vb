' Fills the receivables detail list from the D_KMEI_TB table and lets the user act on one row.
' ICHIRAN_HYOUJI builds every row, its label and its colour, and pads the list to ten lines.
' lvwICHIRAN_Click copies the chosen row into D_KMEI, fills the edit panel and sets which update
' buttons show. The delete and carry-over handlers read D_KMEI, write one D_UMEI update with
' change kind "9" or "1", reload the table, redraw the list and adjust the KAKE_KNJA totals shown
' in lblKIN1, lblKIN2 and lblKIN4.
Partial Public Class frm62売掛_明細
    Inherits System.Windows.Forms.Form

    '*********************************************************************************************
    '一覧表示処理
    '*********************************************************************************************
    Private Sub ICHIRAN_HYOUJI()
        Dim idx As Int32
        Dim cnt As Int32
        Dim wRESNO As String
        Dim wGYONO As String
        Dim wDATE As String

        '選択された行全体を反転表示(Trueで反転)
        lvwICHIRAN.FullRowSelect = True
        ' Row indexes must match D_KMEI_TB indexes, because Items(cnt) and the click handler's
        ' index checks rely on it, so the list is cleared and rows are added in table order.
        lvwICHIRAN.Items.Clear()

        For cnt = 0 To D_KMEI_CNT - 1
            wRESNO = ""
            wGYONO = ""
            ' Tests run in order, so each later case only sees rows the earlier ones did not take.
            ' レジ番号 0 with レシート番号 0 shows "ｲﾝﾎﾟｰﾄ", but レジ番号 0 with any other receipt falls to
            ' "→繰越". Only an ordinary row, such as register 3 with receipt 42, gets "3-0042" and a
            ' line number.
            If D_KMEI_TB(cnt).レジ番号 = 0 And D_KMEI_TB(cnt).レシート番号 = 0 Then
                wRESNO = "ｲﾝﾎﾟｰﾄ"
                wGYONO = ""
            ElseIf D_KMEI_TB(cnt).レジ番号 = 1000 Then
                wRESNO = "繰越→"
                wGYONO = ""
            ElseIf D_KMEI_TB(cnt).レジ番号 = 0 Or D_KMEI_TB(cnt).レジ番号 = 2000 Then
                wRESNO = "→繰越"
                wGYONO = ""
            ElseIf D_KMEI_TB(cnt).レシート番号 > 9999 Then
                wRESNO = "自動計上"
                wGYONO = ""
            Else
                wRESNO = D_KMEI_TB(cnt).レジ番号 & "-" & D_KMEI_TB(cnt).レシート番号.ToString("D4")
                wGYONO = D_KMEI_TB(cnt).明細番号
            End If

            wDATE = ""
            ' Both dates are sliced as yyyyMMdd into yyyy/MM/dd. Mid returns an empty part when
            ' the string is shorter, so a blank date shows as "//" and does not throw.
            If SYS_KAKE_DISP = "調剤日" Then
                wDATE = Mid(D_KMEI_TB(cnt).調剤日付, 1, 4) & "/" & Mid(D_KMEI_TB(cnt).調剤日付, 5, 2) & "/" & Mid(D_KMEI_TB(cnt).調剤日付, 7, 2)
            Else
                wDATE = Mid(D_KMEI_TB(cnt).計上日付, 1, 4) & "/" & Mid(D_KMEI_TB(cnt).計上日付, 5, 2) & "/" & Mid(D_KMEI_TB(cnt).計上日付, 7, 2)
                If D_KMEI_TB(cnt).調剤日付 <> "" Then
                    ' Only the year and month (first six characters) are compared, so two dates in
                    ' the same month add no suffix.
                    If Mid(D_KMEI_TB(cnt).計上日付, 1, 6) <> Mid(D_KMEI_TB(cnt).調剤日付, 1, 6) Then
                        D_KMEI_TB(cnt).明細名称 &= "（処方訂正分）"
                    End If
                End If
            End If

            '売掛入金のとき計上日のつもりで使用している場合　調剤日を表示する-----------------------------------------------------------
            If D_KMEI_TB(cnt).明細名称 = "売掛入金" Then
                ' For these rows the 調剤日付 is shown when it differs from 計上日付, even in the 計上日
                ' display mode.
                If D_KMEI_TB(cnt).計上日付 <> D_KMEI_TB(cnt).調剤日付 Then
                    wDATE = Mid(D_KMEI_TB(cnt).調剤日付, 1, 4) & "/" & Mid(D_KMEI_TB(cnt).調剤日付, 5, 2) & "/" & Mid(D_KMEI_TB(cnt).調剤日付, 7, 2)
                End If

                '顧客区分を取得する
                Dim SQL As String = ""
                SQL = ""
                SQL &= "SELECT * FROM D_UTRI"
                ' The rows are read by key 計上日付, レジ番号 and レシート番号. Only the first record after
                ' ordering by D0040 is checked, and a null D0040 is treated as 0.
                SQL &= " WHERE D0010 = '" & Replace(D_KMEI_TB(cnt).計上日付, "'", "''") & "'"
                SQL &= "   AND D0020 =  " & D_KMEI_TB(cnt).レジ番号
                SQL &= "   AND D0030 =  " & D_KMEI_TB(cnt).レシート番号
                SQL &= " ORDER BY D0040"
                Dim RecDaichoF As New ADODB.Recordset
                RecDaichoF = MSTDB.Execute(SQL)
                If Not RecDaichoF.EOF Then
                    Dim wID As Int32
                    If IsDBNull(RecDaichoF.Fields("D0040").Value) Then
                        wID = 0
                    Else
                        wID = RecDaichoF.Fields("D0040").Value
                    End If
                    ' An ID of 1 adds no suffix. Any other ID, including 0 from a null, is looked
                    ' up through M_TORI_GET, and the M_TORI.D0020 it returns is added in brackets.
                    If wID <> 1 Then
                        M_TORI.D0010 = wID
                        If M_TORI_GET() = True Then
                            D_KMEI_TB(cnt).明細名称 &= "（" & M_TORI.D0020 & "）"
                        End If
                    End If
                End If
                RecDaichoF.Close()
                RecDaichoF = Nothing
            End If
            '売掛入金のとき計上日のつもりで使用している場合　調剤日を表示する-----------------------------------------------------------

            lvwICHIRAN.Items.Add(New ListViewItem(New String() {New String(""), New String(wDATE), New String(wRESNO), New String(wGYONO),
                                                                New String(D_KMEI_TB(cnt).明細名称), New String(Strings.Left(D_KMEI_TB(cnt).商品番号, 15)), New String(D_KMEI_TB(cnt).商品数量.ToString("#,#")),
                                                                New String(D_KMEI_TB(cnt).売掛金額.ToString("#,#")), New String(D_KMEI_TB(cnt).介護金額.ToString("#,#")),
                                                                New String(D_KMEI_TB(cnt).入金金額.ToString("#,#")), New String(D_KMEI_TB(cnt).変更区分２)}))
            lvwICHIRAN.Items(cnt).BackColor = Color.White

            ' Colour rule, repeated in the click handler: gray when the row's 計上年月 equals
            ' SYS_KAKE_SIMEBI and 変更区分 is "1" or "9". Light green, plus a trace line, when 計上年月
            ' differs. White otherwise.
            If D_KMEI_TB(cnt).計上年月 = SYS_KAKE_SIMEBI And (D_KMEI_TB(cnt).変更区分 = "1" Or D_KMEI_TB(cnt).変更区分 = "9") Then
                lvwICHIRAN.Items(cnt).BackColor = Color.LightGray
            Else
                If D_KMEI_TB(cnt).計上年月 <> SYS_KAKE_SIMEBI Then
                    TraceOut(lblKNAME.Text & " " & D_KMEI_TB(cnt).計上日付 & " " & D_KMEI_TB(cnt).計上年月 & "/" & SYS_KAKE_SIMEBI, 0)
                    lvwICHIRAN.Items(cnt).BackColor = Color.LightGreen
                Else
                    lvwICHIRAN.Items(cnt).BackColor = Color.White
                End If
            End If
        Next

        ' Padding rows fill the list up to ten lines. Their indexes start at D_KMEI_CNT, which the
        ' click handler uses to ignore them.
        If D_KMEI_CNT < 10 Then
            For idx = D_KMEI_CNT To 9
                lvwICHIRAN.Items.Add(New ListViewItem(New String() {New String(""), New String(""), New String(""), New String(""), New String(""), New String(""), New String(""), New String(""), New String(""), New String("")}))
                lvwICHIRAN.Items(idx).BackColor = Color.WhiteSmoke
            Next
        End If
    End Sub

    Private Sub lvwICHIRAN_Click(sender As Object, e As EventArgs) Handles lvwICHIRAN.Click
        ' Any failure, including SelectedItems(0) throwing when nothing is selected, ends in
        ' ERROR_MESSAGE and leaves the panel as it was.
        Try
            btnFOCUS.Focus()
            lblERRMSG.Text = ""

            ' Rows can only be selected in the 売上計上日 display mode and when SOUSA_KENGEN_CHECK(11)
            ' passes. Clicking clears the error label first.
            If SYS_KAKE_DISP <> "売上計上日" Then Exit Sub
            If SOUSA_KENGEN_CHECK(11) = False Then Exit Sub

            Dim selectIndex As System.Int32 = lvwICHIRAN.SelectedItems(0).Index
            If selectIndex > D_KMEI_CNT - 1 Then Exit Sub

            ' A row is refused only when both its 計上日付 and its 計上年月 differ from SYS_KAKE_SIMEBI.
            ' The message gives the row's own 計上年月 as the date to work from.
            If D_KMEI_TB(selectIndex).計上日付 <> SYS_KAKE_SIMEBI And D_KMEI_TB(selectIndex).計上年月 <> SYS_KAKE_SIMEBI Then
                lblERRMSG.Text = "計上した締日ではないので選択できません。締日 " & Mid(D_KMEI_TB(selectIndex).計上年月, 1, 4) & "/" & Mid(D_KMEI_TB(selectIndex).計上年月, 5, 2) & "/" & Mid(D_KMEI_TB(selectIndex).計上年月, 7, 2) & " から操作してください。"
                Exit Sub
            End If

            Dim cnt As Int32

            SEL_IDX = lvwICHIRAN.SelectedItems(0).Index
            If SEL_IDX >= D_KMEI_CNT Then Exit Sub

            ' D_KMEI holds the chosen row for btnDELETE_Click and btnZENKURI_Click, so a handler
            ' run without a prior click uses whatever D_KMEI last held.
            D_KMEI = D_KMEI_TB(SEL_IDX)

            For cnt = 0 To D_KMEI_CNT - 1
                If cnt = SEL_IDX Then
                    lvwICHIRAN.Items(cnt).BackColor = Color.LightPink
                Else
                    If D_KMEI_TB(cnt).計上年月 = SYS_KAKE_SIMEBI And (D_KMEI_TB(cnt).変更区分 = "1" Or D_KMEI_TB(cnt).変更区分 = "9") Then
                        lvwICHIRAN.Items(cnt).BackColor = Color.LightGray
                    Else
                        If D_KMEI_TB(cnt).計上年月 <> SYS_KAKE_SIMEBI Then
                            lvwICHIRAN.Items(cnt).BackColor = Color.LightGreen
                        Else
                            lvwICHIRAN.Items(cnt).BackColor = Color.White
                        End If
                    End If
                End If
            Next

            lblKDATE.Text = Mid(D_KMEI.計上日付, 1, 4) & "/" & Mid(D_KMEI.計上日付, 5, 2) & "/" & Mid(D_KMEI.計上日付, 7, 2)
            If D_KMEI.レジ番号 = 1000 Then
                lblRESNO.Text = "繰越→"
                lblGYONO.Text = ""
            Else
                lblRESNO.Text = D_KMEI.レジ番号 & "-" & D_KMEI.レシート番号
                lblGYONO.Text = D_KMEI.明細番号
            End If
            lblNAIYO.Text = D_KMEI.明細名称
            txtNAIYO.Text = D_KMEI.明細名称
            lblHENKOU.Text = D_KMEI.変更区分２
            ' For a 999 row that has no 変更区分２ while the balance is negative, the panel shows
            ' totals rather than the row. For example, totals of 入金 5000 and 売掛 3000 give
            ' NYUKIN_KURIKOSHI 2000. A row 入金 of 2500 then gives NYUKIN_HENKO 500.
            If D_KMEI.明細部門 = 999 And KAKE_KNJA.売掛残高 < 0 And D_KMEI.変更区分２ = "" Then
                NYUKIN_KURIKOSHI = KAKE_KNJA.入金金額 - KAKE_KNJA.売掛金額
                NYUKIN_HENKO = D_KMEI.入金金額 - NYUKIN_KURIKOSHI

                lblJANCD.Text = ""
                lblSURYO.Text = ""
                lblKAKKN.Text = KAKE_KNJA.入金金額.ToString("#,0")
                lblKAIGO.Text = KAKE_KNJA.売掛金額.ToString("#,0")
                txtKAIGO.Text = ""
                lblKAIGO.Text = ""
                lblNYUKN.Text = NYUKIN_KURIKOSHI.ToString("#,0")
            Else
                lblJANCD.Text = D_KMEI.商品番号
                lblSURYO.Text = D_KMEI.商品数量
                lblKAKKN.Text = D_KMEI.売掛金額
                lblKAIGO.Text = D_KMEI.介護金額
                txtKAIGO.Text = D_KMEI.介護金額
                lblKAIGO.Text = D_KMEI.介護金額
                lblNYUKN.Text = D_KMEI.入金金額
            End If
            ' The description becomes editable only when the product code equals "B" plus the 明細部門
            ' padded to three digits, for example 明細部門 7 needs "B007".
            If lblJANCD.Text = "B" & D_KMEI.明細部門.ToString("D3") Then
                txtNAIYO.Visible = True
            Else
                txtNAIYO.Visible = False
            End If

            pnlHENKOU.Visible = True
            ' The 介護 amount is editable and btnKOSIN enabled only when 明細部門 is neither 3 nor 999
            ' and system setting 286 is not RESECON_MD. Otherwise the label shows and the update
            ' button is disabled.
            If D_KMEI.明細部門 = 3 Then
                lblKAIGO.Visible = True
                txtKAIGO.Visible = False
                btnKOSIN.Enabled = False
            ElseIf D_KMEI.明細部門 = 999 Then
                lblKAIGO.Visible = True
                txtKAIGO.Visible = False
                btnKOSIN.Enabled = False
            ElseIf M_SYSF_TB(286).PARA1 = RESECON_MD Then
                lblKAIGO.Visible = True
                txtKAIGO.Visible = False
                btnKOSIN.Enabled = False
            Else
                lblKAIGO.Visible = False
                txtKAIGO.Visible = True
                btnKOSIN.Enabled = True
            End If

            '再取り込み（繰越し戻し）
            If D_KMEI.レジ番号 = 1000 Then
                Call KOUSIN_BUTTON_HYOUJI(2)
                btnYOKKURI.Image = btnKURICAN.Image
            Else
                If D_KMEI.変更区分 <> "1" And D_KMEI.変更区分 <> "9" Then
                    Call KOUSIN_BUTTON_HYOUJI(1)
                Else
                    Call KOUSIN_BUTTON_HYOUJI(2)
                End If
            End If
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "lvwICHIRAN_KeyPress", ex.Message)
        End Try
    End Sub

    Private Sub btnDELETE_Click(sender As Object, e As EventArgs) Handles btnDELETE.Click
        Try
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

            ' The update key and context all come from D_KMEI. D1050 "9" marks the row, which
            ' ICHIRAN_HYOUJI then draws gray in the current closing period.
            D_UMEI.D0010 = D_KMEI.計上日付
            D_UMEI.D0020 = D_KMEI.レジ番号
            D_UMEI.D0030 = D_KMEI.レシート番号
            D_UMEI.D0040 = D_KMEI.明細番号
            D_UMEI.D1000 = D_KMEI.処方せん番号
            D_UMEI.D1010 = KAKE_SSET.D0010
            D_UMEI.D1020 = D_KMEI.患者コード
            D_UMEI.D1030 = D_KMEI.計上年月
            D_UMEI.D1050 = "9"
            ' On failure nothing is reloaded and the totals stay as they were.
            If D_UMEI_UPD_KURIKOSHI() = False Then
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "更新に失敗しました", True)
                Exit Sub
            End If

            ' The totals are lowered by the removed row's amounts. For example, 残高 10000 with row
            ' 売掛 3000 and 入金 500 becomes 10000 − 3000 + 500 = 7500. They are changed only when the
            ' reload succeeds.
            If D_UMEI_KAKE_MEISAI(KAKE_SSET.D0010, KAKE_KNJA.D0010, SYS_KAKE_SIMEBI, "", "", "") = True Then
                Call ICHIRAN_HYOUJI()

                pnlHENKOU.Visible = False

                KAKE_KNJA.売掛金額 = KAKE_KNJA.売掛金額 - D_KMEI.売掛金額
                KAKE_KNJA.入金金額 = KAKE_KNJA.入金金額 - D_KMEI.入金金額
                KAKE_KNJA.売掛残高 = KAKE_KNJA.売掛残高 - D_KMEI.売掛金額 + D_KMEI.入金金額
                lblKIN1.Text = KAKE_KNJA.売掛金額.ToString("#,0")
                lblKIN2.Text = KAKE_KNJA.入金金額.ToString("#,0")
                lblKIN4.Text = KAKE_KNJA.売掛残高.ToString("#,0")
                Call KOUSIN_BUTTON_HYOUJI(0)
            End If

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "btnDELETE_Click", ex.Message)
        End Try
    End Sub

    Private Sub btnZENKURI_Click(sender As Object, e As EventArgs) Handles btnZENKURI.Click
        Try
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
            D_UMEI.D0010 = D_KMEI.計上日付
            D_UMEI.D0020 = D_KMEI.レジ番号
            D_UMEI.D0030 = D_KMEI.レシート番号
            D_UMEI.D0040 = D_KMEI.明細番号
            Dim wDATE As String = D_KMEI.調剤日付
            ' c売掛締日 is the closing date for the dispensing date under KAKE_SSET.D0090. D1040
            ' starts as the previous-month date from YOKU_SHIMEBI_SANTEI.
            Dim c売掛締日 As String = SHIMEBI_SANTEI(wDATE, KAKE_SSET.D0090)
            D_UMEI.D1000 = D_KMEI.処方せん番号
            D_UMEI.D1010 = KAKE_SSET.D0010
            D_UMEI.D1020 = D_KMEI.患者コード
            D_UMEI.D1030 = D_KMEI.計上年月
            D_UMEI.D1040 = YOKU_SHIMEBI_SANTEI("前月")
            ' The dates are compared as strings, which for same-length digit strings follows date
            ' order. When the previous-month target is later than the row's own closing date, the
            ' dialog asks for a target instead.
            If D_UMEI.D1040 > c売掛締日 Then
                ' The dialog reads its inputs from these shared variables and writes its answer to
                ' frm63売掛_前月選択_RET. "CANCEL" leaves without any update.
                frm63売掛_前月選択_DATE1 = wDATE
                frm63売掛_前月選択_DATE2 = c売掛締日
                frm63売掛_前月選択_DATE3 = D_UMEI.D1040
                SYS_BLACK1100_FORM = "frm63売掛_前月選択"
                Dim FORM_NEW As New frm03BACKFRM2
                FORM_NEW.ShowDialog()
                If frm63売掛_前月選択_RET = "CANCEL" Then Exit Sub
                D_UMEI.D1040 = frm63売掛_前月選択_RET
            End If
            ' D1050 "1" marks the carry-over, and the update, reload and total adjustment then
            ' follow the same path as btnDELETE_Click.
            D_UMEI.D1050 = "1"
            If D_UMEI_UPD_KURIKOSHI() = False Then
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "更新に失敗しました", True)
                Exit Sub
            End If

            If D_UMEI_KAKE_MEISAI(KAKE_SSET.D0010, KAKE_KNJA.D0010, SYS_KAKE_SIMEBI, "", "", "") = True Then
                Call ICHIRAN_HYOUJI()

                pnlHENKOU.Visible = False

                KAKE_KNJA.売掛金額 = KAKE_KNJA.売掛金額 - D_KMEI.売掛金額
                KAKE_KNJA.入金金額 = KAKE_KNJA.入金金額 - D_KMEI.入金金額
                KAKE_KNJA.売掛残高 = KAKE_KNJA.売掛残高 - D_KMEI.売掛金額 + D_KMEI.入金金額
                lblKIN1.Text = KAKE_KNJA.売掛金額.ToString("#,0")
                lblKIN2.Text = KAKE_KNJA.入金金額.ToString("#,0")
                lblKIN4.Text = KAKE_KNJA.売掛残高.ToString("#,0")
                Call KOUSIN_BUTTON_HYOUJI(0)
            End If
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "btnZENKURI_Click", ex.Message)
        End Try
    End Sub
End Class
