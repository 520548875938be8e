' Handlers for the detail screen of one patient's receivable ledger: cancelling a carry-over,
' saving the balance on close, editing a row's name and care amount, and carrying an excess
' payment into the next month. They share module-level records (D_KMEI for the selected row,
' D_UMEI and D_KAIG as the row buffers, KAKE_KNJA and KAKE_SSET for the patient and client) and
' the closing date SYS_KAKE_SIMEBI. SQL is built by string concatenation and run on MSTDB. After a
' change, D_UMEI_KAKE_MEISAI is called; if it returns True, ICHIRAN_HYOUJI redraws the list,
' pnlHENKOU is hidden, and the total labels lblKIN1/2/4 are refreshed.
Imports ADODB
Partial Public Class frm62売掛_明細
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtKAIGO As TextBox
    Friend WithEvents txtCOMMENT As TextBox
    Friend WithEvents txtNAIYO As TextBox
    Friend WithEvents lvwICHIRAN As ListView

    ''' <summary>
    ''' Index of the selected row, used both in D_KMEI_TB and in lvwICHIRAN.Items, so the two must
    ''' stay in the same order.
    ''' </summary>
    Dim SEL_IDX As Integer
    ''' <summary>
    ''' In btnKAJYO, 0 means the whole payment row moves to next month; any other value becomes the
    ''' payment kept on the original row when it is split.
    ''' </summary>
    Dim NYUKIN_HENKO As Integer
    ''' <summary>
    ''' Payment amount given to the new row that btnKAJYO inserts for next month when it splits a
    ''' payment.
    ''' </summary>
    Dim NYUKIN_KURIKOSHI As Integer

    '--------------------------------------------------------------------------------
    Private Sub btnYOKKURI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYOKKURI.Click
        Dim SQL As String
        Dim wYOKUDT As String

        ' Register number 1000 marks a carry-over row kept in D_KAIG; every other row is a D_UMEI
        ' detail row.
        lblERRMSG.Text = ""
        If D_KMEI.レジ番号 = 1000 Then

            ' SYS_KAKE_SIMEBI is a yyyyMMdd string, cut into year, month and day with Mid, moved
            ' forward one day and formatted back to yyyyMMdd.
            wYOKUDT = DateAdd(DateInterval.Day, 1, CDate(Mid(SYS_KAKE_SIMEBI, 1, 4) & "/" & Mid(SYS_KAKE_SIMEBI, 5, 2) & "/" & Mid(SYS_KAKE_SIMEBI, 7, 2))).ToString("yyyyMMdd") '翌日年月日変換

            ' The next period's key is the next day passed through SHIMEBI_SANTEI with
            ' KAKE_SSET.D0090, and D0050 repeats D0010, so the lookup below matches a carry-over
            ' already made for the next period.
            D_KAIG.D0010 = SHIMEBI_SANTEI(wYOKUDT, KAKE_SSET.D0090) 'スケジュール計上日付判定
            D_KAIG.D0020 = KAKE_SSET.D0010  '取引先ＣＤ
            D_KAIG.D0030 = KAKE_KNJA.D0010  '患者ＣＤ
            D_KAIG.D0040 = 1000
            D_KAIG.D0050 = D_KAIG.D0010
            D_KAIG.D0060 = "2" 'LOCAL

            '前残・繰越の作成（前残＞D0050=翌日,繰越＞D0050=当月。いずれもD0060=2）
            SQL = ""
            ' If any LOCAL row ('2') exists for the next period, the method stops before anything
            ' is deleted.
            SQL = SQL & "SELECT * FROM D_KAIG"
            SQL = SQL & " WHERE D0010 = '" & D_KAIG.D0010 & "'"
            SQL = SQL & "   AND D0020 =  " & CStr(D_KAIG.D0020)
            SQL = SQL & "   AND D0030 =  " & CStr(D_KAIG.D0030)
            SQL = SQL & "   AND D0040 =  " & CStr(D_KAIG.D0040)
            SQL = SQL & "   AND D0050 = '" & D_KAIG.D0050 & "'"
            SQL = SQL & "   AND D0060 = '" & D_KAIG.D0060 & "'"
            RS_D_KAIG = MSTDB.Execute(SQL)
            If RS_D_KAIG.EOF = False Then
                RS_D_KAIG.Close()
                lblERRMSG.Text = "翌月の残高繰越が実施済のため取り消すことができません。"
                Exit Sub
            End If
            RS_D_KAIG.Close()
            '当月分は削除（前残）
            SQL = ""
            ' Neither delete filters on D0010 or D0040, so LOCAL rows of this client and patient
            ' dated on the closing date, or on the following day, are removed whatever their other
            ' keys.
            SQL = SQL & "DELETE FROM D_KAIG"
            SQL = SQL & " WHERE D0020 =  " & CStr(KAKE_SSET.D0010)
            SQL = SQL & "   AND D0030 =  " & CStr(KAKE_KNJA.D0010)
            SQL = SQL & "   AND D0050 = '" & SYS_KAKE_SIMEBI & "'"
            SQL = SQL & "   AND D0060 = '" & "2" & "'"
            MSTDB.Execute(SQL)
            '翌月分は削除（次繰り）
            SQL = ""
            SQL = SQL & "DELETE FROM D_KAIG"
            SQL = SQL & " WHERE D0020 =  " & CStr(KAKE_SSET.D0010)
            SQL = SQL & "   AND D0030 =  " & CStr(KAKE_KNJA.D0010)
            SQL = SQL & "   AND D0050 = '" & wYOKUDT & "'"
            SQL = SQL & "   AND D0060 = '" & "2" & "'"
            MSTDB.Execute(SQL)
            ' Sales are set to 0 and payment to minus lblNYUKN so the shared total arithmetic
            ' after UPD_SKIP works for this branch too: with lblNYUKN 5000 and btnZENKURI hidden,
            ' total payment drops by 5000 and the balance rises by 5000.
            D_KMEI.売掛金額 = 0
            D_KMEI.入金金額 = CInt(lblNYUKN.Text) * -1
        Else
            ' Clears any earlier message.
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
            ' The key (D0010 to D0040) is copied from the selected row so the update helper and
            ' the SQL below target that row.
            D_UMEI.D0010 = D_KMEI.計上日付
            D_UMEI.D0020 = D_KMEI.レジ番号
            D_UMEI.D0030 = D_KMEI.レシート番号
            D_UMEI.D0040 = D_KMEI.明細番号
            D_UMEI.D1000 = D_KMEI.処方せん番号
            D_UMEI.D1010 = KAKE_SSET.D0010
            D_UMEI.D1020 = D_KMEI.患者コード
            D_UMEI.D1030 = D_KMEI.計上年月
            ' Only a payment row can be one half of a split made by btnKAJYO, so only those are
            ' checked.
            If lblNAIYO.Text = "売掛入金" Then
                SQL = ""
                SQL = SQL & "SELECT * FROM D_UMEI"
                SQL = SQL & " WHERE D0010 = '" & D_UMEI.D0010 & "'"
                SQL = SQL & "   AND D0020 =  " & CStr(D_UMEI.D0020)
                SQL = SQL & "   AND D0030 =  " & CStr(D_UMEI.D0030)
                SQL = SQL & "   AND D0040 =  " & CStr(D_UMEI.D0040)
                RS_D_UMEI = MSTDB.Execute(SQL)
                With RS_D_UMEI
                    If RS_D_UMEI.EOF = False Then
                        Dim wKURIOrg As Integer = 0
                        Dim wNYUKInew As Integer = 0

                        ' D1250 holds the original row's detail number and D1260 its original
                        ' payment, as btnKAJYO writes them on the row it inserts. Null is read as
                        ' 0.
                        If IsDBNull(.Fields("D1250").Value) = True Then
                            wKURIOrg = 0
                        Else
                            wKURIOrg = .Fields("D1250").Value
                        End If
                        If IsDBNull(.Fields("D1260").Value) = True Then
                            wNYUKInew = 0
                        Else
                            wNYUKInew = .Fields("D1260").Value
                        End If

                        ' Both values positive means this row was inserted by btnKAJYO. It is
                        ' deleted, and the original row (D0040 = wKURIOrg) gets its full payment
                        ' back and its markers cleared. For example, a 12000 payment split into
                        ' 10000 and 2000 returns to 12000. The GoTo skips D_UMEI_UPD_KURIKOSHI.
                        If wKURIOrg > 0 And wNYUKInew > 0 Then 'やむなく残額クリア
                            SQL = ""
                            SQL = SQL & "DELETE FROM D_UMEI"
                            SQL = SQL & " WHERE D0010 = '" & D_UMEI.D0010 & "'"
                            SQL = SQL & "   AND D0020 =  " & CStr(D_UMEI.D0020)
                            SQL = SQL & "   AND D0030 =  " & CStr(D_UMEI.D0030)
                            SQL = SQL & "   AND D0040 =  " & CStr(D_UMEI.D0040)
                            MSTDB.Execute(SQL)
                            SQL = ""
                            SQL = SQL & "UPDATE D_UMEI"
                            SQL = SQL & "   SET D1060 =  " & CStr(wNYUKInew)
                            SQL = SQL & "     , D1250 = '0'"
                            SQL = SQL & "     , D1260 =  0"
                            SQL = SQL & " WHERE D0010 = '" & D_UMEI.D0010 & "'"
                            SQL = SQL & "   AND D0020 =  " & CStr(D_UMEI.D0020)
                            SQL = SQL & "   AND D0030 =  " & CStr(D_UMEI.D0030)
                            SQL = SQL & "   AND D0040 =  " & CStr(wKURIOrg)
                            MSTDB.Execute(SQL)

                            GoTo UPD_SKIP
                        End If
                    End If
                End With
            End If
            ' A visible btnZENKURI means the row is moved to next month's closing (D1050 "1");
            ' otherwise it is returned to its own month (D1050 "0").
            If btnZENKURI.Visible Then
                D_UMEI.D1040 = YOKU_SHIMEBI_SANTEI("翌月")
                D_UMEI.D1050 = "1"
            Else
                D_UMEI.D1040 = D_KMEI.計上年月
                D_UMEI.D1050 = "0"
            End If

            If D_UMEI_UPD_KURIKOSHI() = False Then
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "更新に失敗しました", True)
                Exit Sub
            End If
        End If
UPD_SKIP:
        ' Both branches and the split undo meet here to reload the detail.
        If D_UMEI_KAKE_MEISAI(KAKE_SSET.D0010, KAKE_KNJA.D0010, SYS_KAKE_SIMEBI, "", "", "") Then
            Call ICHIRAN_HYOUJI()

            Me.pnlHENKOU.Visible = False
            ' A row moved out is taken off the totals and a row moved back is added, with balance
            ' = sales − payment. For example, totals of 10000 sales and 10000 balance, after
            ' moving out a 3000 sale, become 7000 and 7000.
            If btnZENKURI.Visible Then
                KAKE_KNJA.売掛金額 = KAKE_KNJA.売掛金額 - D_KMEI.売掛金額
                KAKE_KNJA.入金金額 = KAKE_KNJA.入金金額 - D_KMEI.入金金額
                KAKE_KNJA.売掛残高 = KAKE_KNJA.売掛残高 - D_KMEI.売掛金額 + D_KMEI.入金金額
            Else
                KAKE_KNJA.売掛金額 = KAKE_KNJA.売掛金額 + D_KMEI.売掛金額
                KAKE_KNJA.入金金額 = KAKE_KNJA.入金金額 + D_KMEI.入金金額
                KAKE_KNJA.売掛残高 = KAKE_KNJA.売掛残高 + D_KMEI.売掛金額 - D_KMEI.入金金額
            End If
            ' Totals are shown with thousands separators; btnCLOSE reads these labels back with
            ' CInt.
            lblKIN1.Text = KAKE_KNJA.売掛金額.ToString("#,0")
            lblKIN2.Text = KAKE_KNJA.入金金額.ToString("#,0")
            lblKIN4.Text = KAKE_KNJA.売掛残高.ToString("#,0")
            Call KOUSIN_BUTTON_HYOUJI(0)
        End If
    End Sub

    '--------------------------------------------------------------------------------
    Private Sub btnCLOSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCLOSE.Click
        ' A hidden panel means the list view is showing, so close saves the balance; a visible
        ' panel means an edit is open, and close only cancels it.
        If Me.pnlHENKOU.Visible = False Then '変更パネルが不可視　つまり通所分集計画面
            If D_KAKE_GET(SYS_KAKE_SIMEBI, KAKE_SSET.D0010, KAKE_KNJA.D0010) = True Then
                D_KAKE.D0050 = CInt(Me.lblKIN4.Text)
                D_KAKE.D0060 = Me.txtCOMMENT.Text
                ' A zero balance removes the D_KAKE row, and a comment is refused in that case so
                ' it cannot be lost by the delete.
                If D_KAKE.D0050 = 0 Then
                    If D_KAKE.D0060 <> "" Then
                        Me.lblERRMSG.Text = "売掛残高がない場合はコメントは入力できません。"
                        Exit Sub
                    End If
                    If D_KAKE_DEL() = False Then
                    End If
                Else
                    If D_KAKE_UPD() Then
                    End If
                End If
            Else
                ' With no stored row, one is inserted only for a non-empty, non-zero balance, so
                ' zero balances leave no D_KAKE row.
                If Me.lblKIN4.Text <> "" AndAlso CInt(Me.lblKIN4.Text) <> 0 Then  'データなかった場合は０円でなければ登録
                    D_KAKE.D0010 = SYS_KAKE_SIMEBI
                    D_KAKE.D0020 = "2"
                    D_KAKE.D0030 = KAKE_SSET.D0010
                    D_KAKE.D0040 = KAKE_KNJA.D0010
                    D_KAKE.D0050 = CInt(Me.lblKIN4.Text)
                    D_KAKE.D0060 = Me.txtCOMMENT.Text
                    D_KAKE_INS()
                End If
            End If
            ' Empty labels are set to "0" because CInt on an empty string throws.
            If lblKIN1.Text = "" Then lblKIN1.Text = "0"
            If lblKIN2.Text = "" Then lblKIN2.Text = "0"
            If lblKIN4.Text = "" Then lblKIN4.Text = "0"
            ' When KAKE_SSET.D0120 is "1", the totals go back in the client record's S1010 to
            ' S1030; otherwise they go in the patient record.
            If KAKE_SSET.D0120 = "1" Then 'No.61-48対応 2020/04/21
                KAKE_SSET.S1010 = CInt(lblKIN1.Text)
                KAKE_SSET.S1020 = CInt(lblKIN2.Text)
                KAKE_SSET.S1030 = CInt(lblKIN4.Text)
            Else
                KAKE_KNJA.売掛金額 = CInt(lblKIN1.Text)
                KAKE_KNJA.入金金額 = CInt(lblKIN2.Text)
                KAKE_KNJA.売掛残高 = CInt(lblKIN4.Text)
            End If
            Me.Close()
        Else
            ' The edit is cancelled without any database change; only the row colour is restored.
            ' LightGray is used for current-period rows with 変更区分 1 or 9, LightGreen for rows from
            ' another period, and White for the rest.
            If (D_KMEI_TB(SEL_IDX).計上年月 = SYS_KAKE_SIMEBI And _
                (D_KMEI_TB(SEL_IDX).変更区分 = "1" Or D_KMEI_TB(SEL_IDX).変更区分 = "9")) Then
                Me.lvwICHIRAN.Items(SEL_IDX).BackColor = Color.LightGray
            ElseIf D_KMEI_TB(SEL_IDX).計上年月 <> SYS_KAKE_SIMEBI Then
                Me.lvwICHIRAN.Items(SEL_IDX).BackColor = Color.LightGreen
            Else
                Me.lvwICHIRAN.Items(SEL_IDX).BackColor = Color.White
            End If
            Call KOUSIN_BUTTON_HYOUJI(0)
        End If
    End Sub

    '--------------------------------------------------------------------------------
    Private Sub btnKOSIN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKOSIN.Click

        ' The new name and care amount are written to both D_UMEI, for the database, and D_KMEI,
        ' for the screen. CInt throws on a non-numeric txtKAIGO, and nothing here catches it.
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        D_UMEI.D0010 = D_KMEI.計上日付
        D_UMEI.D0020 = D_KMEI.レジ番号
        D_UMEI.D0030 = D_KMEI.レシート番号
        D_UMEI.D0040 = D_KMEI.明細番号
        D_UMEI.D0070 = txtNAIYO.Text
        D_UMEI.D1140 = CInt(txtKAIGO.Text)
        D_KMEI.明細名称 = txtNAIYO.Text
        D_KMEI.介護金額 = CInt(txtKAIGO.Text)
        If D_UMEI_UPD_KAIGO() = False Then
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "更新に失敗しました", True)
            Exit Sub
        End If
        ' The edited row is written back into the table the list is drawn from before
        ' ICHIRAN_HYOUJI is called.
        D_KMEI_TB(SEL_IDX) = D_KMEI '画面表示用の明細項目も
        Call ICHIRAN_HYOUJI()

        Me.pnlHENKOU.Visible = False
        Call KOUSIN_BUTTON_HYOUJI(0)

    End Sub


    '********************************************************************************
    '　過剰繰越処理
    '********************************************************************************
    Private Sub btnKAJYO_Click(sender As Object, e As EventArgs) Handles btnKAJYO.Click

        Try
            ' The confirmation dialog is driven by shared variables: frm01BACKFORM is shown
            ' modally, and the answer is read from frm92KAKUNIN_STS afterwards.
            frm92KAKUNIN_DEFAULT = "YES" 'カーソル位置の初期値　YES,Cancel（省略可）
            frm92KAKUNIN_TITLE = "確認"  'タイトル(省略可)
            frm92KAKUNIN_MSG1 = "過剰入金を翌月に繰越しますか？"
            frm92KAKUNIN_MSG2 = ""
            frm92KAKUNIN_MSG3 = ""
            SYS_BLACKBACK_FORM = "frm92KAKUNIN" 'passing from 画面処理 Form Name
            Dim objFORM As New frm01BACKFORM
            objFORM.ShowDialog()
            '----------------------------------------------------------
            If frm92KAKUNIN_STS = "YES" Then    '確認ダイアログでＹＥＳ
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
                D_UMEI.D0010 = D_KMEI.計上日付
                D_UMEI.D0020 = D_KMEI.レジ番号
                D_UMEI.D0030 = D_KMEI.レシート番号
                D_UMEI.D0040 = D_KMEI.明細番号
                ' D_UMEI_GET_D0010 must succeed for the key just set; otherwise nothing is
                ' changed.
                If D_UMEI_GET_D0010() Then
                    Dim wBiko As String = ""
                    If NYUKIN_HENKO = 0 Then
                        ' The whole row moves: booking month, D1050 flag and D1130 all point at
                        ' next month's closing.
                        D_UMEI.D1040 = YOKU_SHIMEBI_SANTEI("翌月")
                        D_UMEI.D1050 = "1"
                        D_UMEI.D1130 = D_UMEI.D1040 'No.49-24　2020/05/21　月次更新対応 
                        wBiko = ""
                        wBiko = wBiko & "UPDATE D_UMEI"
                        wBiko = wBiko & "   SET D1040 = '" & D_UMEI.D1040 & "'"
                        wBiko = wBiko & "     , D1050 = '" & D_UMEI.D1050 & "'"
                        wBiko = wBiko & "     , D1130 = '" & D_UMEI.D1130 & "'"
                        wBiko = wBiko & " WHERE D0010 = '" & D_UMEI.D0010 & "'"
                        wBiko = wBiko & "   AND D0020 =  " & CStr(D_UMEI.D0020)
                        wBiko = wBiko & "   AND D0030 =  " & CStr(D_UMEI.D0030)
                        wBiko = wBiko & "   AND D0040 =  " & CStr(D_UMEI.D0040)
                        MSTDB.Execute(wBiko)
                    Else  '入金金額を繰越した場合
                        '入金金額記録
                        wBiko = ""
                        ' D1060 here still holds the payment just loaded, so D1260 keeps the
                        ' original amount while D1060 takes the part that stays. For example,
                        ' 12000 with NYUKIN_HENKO 10000 leaves 10000 on this row with D1260 12000.
                        wBiko = wBiko & "UPDATE D_UMEI"
                        wBiko = wBiko & "   SET D1060 =  " & CStr(NYUKIN_HENKO)
                        wBiko = wBiko & "     , D1250 = '0'"
                        wBiko = wBiko & "     , D1260 =  " & CStr(D_UMEI.D1060)
                        wBiko = wBiko & " WHERE D0010 = '" & D_UMEI.D0010 & "'"
                        wBiko = wBiko & "   AND D0020 =  " & CStr(D_UMEI.D0020)
                        wBiko = wBiko & "   AND D0030 =  " & CStr(D_UMEI.D0030)
                        wBiko = wBiko & "   AND D0040 =  " & CStr(D_UMEI.D0040)
                        MSTDB.Execute(wBiko)

                        ' The original key and payment are saved before D_UMEI is reused as the
                        ' buffer for the new row.
                        Dim wICHIORG As Integer = D_UMEI.D0040
                        Dim wNYUKNORG As Integer = D_UMEI.D1060

                        D_UMEI.D0040 = 0 'レコードキーを改める
                        wBiko = ""
                        ' The new detail number is the highest one under the same date, register
                        ' and receipt, plus 1. With no rows or a null result it starts from 0 and
                        ' becomes 1.
                        wBiko = wBiko & "SELECT MAX(D0040) AS G0040 FROM D_UMEI"
                        wBiko = wBiko & " WHERE D0010 = '" & D_UMEI.D0010 & "'"
                        wBiko = wBiko & "   AND D0020 =  " & CStr(D_UMEI.D0020)
                        wBiko = wBiko & "   AND D0030 =  " & CStr(D_UMEI.D0030)
                        wBiko = wBiko & " GROUP BY D0010, D0020, D0030"
                        RS_D_UMEI = MSTDB.Execute(wBiko)
                        With RS_D_UMEI
                            If .EOF = False Then
                                If IsDBNull(.Fields("G0040").Value) = True Then
                                    D_UMEI.D0040 = 0
                                Else
                                    D_UMEI.D0040 = .Fields("G0040").Value
                                End If
                            End If
                            .Close()
                        End With

                        D_UMEI.D0040 = D_UMEI.D0040 + 1
                        D_UMEI.D1060 = NYUKIN_KURIKOSHI '繰越額
                        D_UMEI.D1040 = YOKU_SHIMEBI_SANTEI("翌月") : D_UMEI.D1050 = "1"   '計上年月, 計上区分
                        D_UMEI.D1130 = D_UMEI.D1040 '20200216追加
                        ' The link back to the original row is what the undo in btnYOKKURI looks
                        ' for, through D1250 and D1260 both being positive.
                        D_UMEI.D1250 = wICHIORG : D_UMEI.D1260 = wNYUKNORG
                        D_UMEI_INS() '繰越金額で明細追加

                    End If
                    If D_UMEI_KAKE_MEISAI(KAKE_SSET.D0010, KAKE_KNJA.D0010, SYS_KAKE_SIMEBI, "", "", "") Then
                        Call ICHIRAN_HYOUJI()

                        Me.pnlHENKOU.Visible = False
                        ' Total payment is rebuilt as the previous month's payment plus
                        ' NYUKIN_HENKO, not adjusted by a difference. The balance then follows as
                        ' sales − payment.
                        KAKE_KNJA.入金金額 = KAKE_KNJA.前月入金 + NYUKIN_HENKO
                        KAKE_KNJA.売掛残高 = KAKE_KNJA.売掛金額 - KAKE_KNJA.入金金額
                        lblKIN1.Text = KAKE_KNJA.売掛金額.ToString("#,0")
                        lblKIN2.Text = KAKE_KNJA.入金金額.ToString("#,0")
                        lblKIN4.Text = KAKE_KNJA.売掛残高.ToString("#,0")
                        Call KOUSIN_BUTTON_HYOUJI(0)
                    End If
                    ' The panel is hidden even when the reload returns False.
                    Me.pnlHENKOU.Visible = False
                End If
            End If

            '---------------------------------------------------------------
        Catch ex As Exception
            ' Any exception from the dialog or the SQL ends up here. Statements already run stay
            ' applied, because no transaction is opened in this method.
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "更新に失敗しました", True)
        End Try

    End Sub
End Class
