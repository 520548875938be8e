' Shows a patient's prescriptions and the change log behind one selected prescription, and lets
' the user move amounts between receivable (KAKE) and unpaid (MISYU) or cancel single log entries.
' The handlers share module-level state rather than parameters. D_KANJYA_RIREKI_TB and its
' selected index D_KANJYA_RIREKI_SEL describe prescriptions, while D_RIREKI_TB, D_RIREKI_CNT and
' the 1-based intRIREKI_PAGE hold the log that MISYU_RIREKI_GETALL loads. btnRIREKI_Click must run
' first to fill the log and switch the layout; the paging buttons and label click handlers then
' put one entry into D_RIREKI, which the cancel buttons act on. Confirmations go through
' frm01BACKFORM, told what to show via SYS_BLACKBACK_FORM and the frm92KAKUNIN_* globals, with the
' answer read back from frm92KAKUNIN_STS.
Partial Public Class frm26処方せん履歴
    Inherits System.Windows.Forms.Form

    'MISYU情報

    Private Sub btnRIREKI_Click(sender As Object, e As EventArgs) Handles btnRIREKI.Click

        lblERRMSG.Text = ""

        ' A value of -1 in D_KANJYA_RIREKI_SEL means no prescription row is selected, and every
        ' later step indexes the table with it.
        If D_KANJYA_RIREKI_SEL = -1 Then
            lblERRMSG.Text = "処方せんを選んでください。"
            Exit Sub
        End If

        ' SEL_RNO and SEL_CHDAT keep the prescription number and dispensing date in shared state.
        ' The sales recalculation from the current input then runs before MISYU_RIREKI_GETALL, so
        ' the log is read after it.
        SEL_RNO = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).SYNUM
        SEL_CHDAT = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).CHDAT

        '入力中の内容から、売上計上
        Call MISYU_URIAGE_KOUSIN(D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).KANJA, D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).SYNUM)

        MISYU_RIREKI_GETALL(
            D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).KANJA,
            D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).SYNUM
        )

        ' An empty S_RIREKI_CNT only raises the notice. The view still opens when D_RIREKI_CNT has
        ' entries, so the message can stay on screen beside a filled log.
        If S_RIREKI_CNT = 0 Then
            lblERRMSG.Text = _
                "変更履歴がありません。（変更履歴の保存は過去３ヶ月まで）"

            If D_RIREKI_CNT = 0 Then
                Exit Sub
            End If
        End If

        strKUBUN = "2"

        ' The header shrinks to 70, and the detail panel moves to 160 and is hidden. The selected
        ' prescription is drawn into label row 0 by MISYU_MEISAI_EDIT and the log page by
        ' RIREKI_GAMEN_EDIT.
        Panel2.Height = 70      'ヘッダー部確定後の大きさ
        Panel3.Visible = True
        pnlHYOUJI.Visible = True

        'パネル再表示
        Panel5.Visible = False      '保険親子他削除
        Panel6.Top = 160            '明細部の位置
        Panel6.Visible = False
        Call MISYU_MEISAI_EDIT(0, D_KANJYA_RIREKI_SEL)

        '履歴表示ボタンの表示切替
        Call RIREKI_GAMEN_EDIT()

        ' The prescription-level actions are hidden while the log is shown.
        btnRIREKI.Visible = False
        btnMEMO.Visible = False
        btnRZPT_TORIKESHI.Visible = False
        lblGUIDE1.Visible = False
        lblGUIDE2.Visible = False
        btnKAKE_RESET.Visible = False
        btnKAKE_RESET2.Visible = False
        btnKAKE_KEIJYOU.Visible = False

    End Sub

    ''' <summary>
    ''' Copies prescription j of D_KANJYA_RIREKI_TB into label row i; btnRIREKI_Click passes row 0
    ''' and the selected index. Any exception, such as a date field too short for CInt, goes to
    ''' ERROR_MESSAGE and leaves the row partly filled.
    ''' </summary>
    Private Sub MISYU_MEISAI_EDIT(ByVal i As Integer, ByVal j As Integer)

        Try

            '明細部  画面セット
            '**********************************************************************
            Dim STRDT As String = ""

            ' MDATE is read as yyyyMMdd and MTIME as HHmm, so "20240305" and "0930" become
            ' "2024/03/05" and "09:30".
            STRDT = Mid(D_KANJYA_RIREKI_TB(j).MDATE, 1, 4) & "/" _
                & Mid(D_KANJYA_RIREKI_TB(j).MDATE, 5, 2) & "/" _
                & Mid(D_KANJYA_RIREKI_TB(j).MDATE, 7, 2)

            Dim STRTM As String = ""
            STRTM = STRTM _
                  & Mid(D_KANJYA_RIREKI_TB(j).MTIME, 1, 2) & ":" _
                  & Mid(D_KANJYA_RIREKI_TB(j).MTIME, 3, 2)

            Dim CYODT As String = ""
            Dim STRNO As String = ""

            ' The year gets its own line only when CHDAT's year differs from the current year.
            ' Month and day lose leading zeros through CInt and are padded to two characters, so
            ' "20230305" read in 2024 gives "2023年  ", a line break, then " 3月 5日".
            If Mid(D_KANJYA_RIREKI_TB(j).CHDAT, 1, 4) <> Now.ToString("yyyy") Then
                CYODT = CYODT & Mid(D_KANJYA_RIREKI_TB(j).CHDAT, 1, 4) & "年  " & vbCrLf
            End If

            CYODT = CYODT _
                & Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Space(1) & CInt(Mid(D_KANJYA_RIREKI_TB(j).CHDAT, 5, 2)), 2) & "月"

            CYODT = CYODT _
                & Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Space(1) & CInt(Mid(D_KANJYA_RIREKI_TB(j).CHDAT, 7, 2)), 2) & "日"

            ' CInt drops the reception number's leading zeros, so "0012" shows as "12".
            STRNO = CInt(D_KANJYA_RIREKI_TB(j).UKENO)


            lblCYODT(i).Text = CYODT                '調剤日
            lblUKENO(i).Text = STRNO                '受付NO
            lblUKEDT(i).Text = STRDT                '受付日付
            lblUKETM(i).Text = STRTM                '受付時間
            lblCYODT(i).Height = 45                  '調剤日
            lblUKENO(i).Height = 45                  '受付NO
            lblUKEDT(i).Height = 45                  '受付日付
            lblUKETM(i).Height = 45                  '受付時間
            ' With the "#,#" format a zero amount shows as an empty label rather than "0".
            lblFUTAN(i).Text = D_KANJYA_RIREKI_TB(j).FUTAN.ToString("#,#")              '負担額
            lblNYUKN(i).Text = D_KANJYA_RIREKI_TB(j).PAID.ToString("#,#")                '収納額
            lblMISYU(i).Text = D_KANJYA_RIREKI_TB(j).KAKE.ToString("#,#")                '未収額
            If D_KANJYA_RIREKI_TB(j).HENKB = "1" Then
                lblBIKOU(i).Text = "変更元無し"                       '備考 
            Else
                lblBIKOU(i).Text = ""                       '備考 
            End If
            lblCYODT(i).Visible = True                '調剤日
            lblUKENO(i).Visible = True                '受付NO
            lblUKEDT(i).Visible = True                '受付日付
            lblUKETM(i).Visible = True                '受付時間
            lblFUTAN(i).Visible = True                '負担額
            lblNYUKN(i).Visible = True                '収納額
            lblMISYU(i).Visible = True                '未収額
            lblBIKOU(i).Visible = True                 '備考 


            lblRIYU(i).Text = D_KANJYA_RIREKI_TB(j).RIYU

            If D_KANJYA_RIREKI_TB(j).YOTEI <> "" Then
                lblRIYU(i).Text += "(" + D_KANJYA_RIREKI_TB(j).YOTEI + ")"
            End If

            ' With no reason text the amount labels keep the full 45-pixel height. Otherwise they
            ' shrink to 29 so lblRIYU, holding RIYU plus any YOTEI in parentheses, can be shown.
            If lblRIYU(i).Text = "" Then
                lblFUTAN(i).Height = 45
                lblNYUKN(i).Height = 45
                lblMISYU(i).Height = 45
                lblBIKOU(i).Height = 45
                lblRIYU(i).Visible = False
            Else
                lblFUTAN(i).Height = 29
                lblNYUKN(i).Height = 29
                lblMISYU(i).Height = 29
                lblBIKOU(i).Height = 29
                lblRIYU(i).Visible = True
            End If


        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "MISYU_GAMEN_EDIT", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Unposts the selected prescription's receivable after confirmation, moving its KAKE back into
    ''' the patient's unpaid total.
    ''' </summary>
    Private Sub btnKAKE_RESET_Click(sender As Object, e As EventArgs) Handles btnKAKE_RESET.Click

        Dim KANJA As String
        Dim SSETU As String
        Dim RNO As String
        Dim NYUDT As String
        Dim MISYU As Integer
        Dim UKENO As String
        Dim HIDUKE As String

        lblERRMSG.Text = ""

        If D_KANJYA_RIREKI_SEL = -1 Then
            lblERRMSG.Text = "処方せんを選んでください。"
            Exit Sub
        End If


        ' Only a prescription with a nonzero KAKE can be unposted, and only while
        ' URIAGE_MEISAI_CNT shows no sale lines in progress.
        If D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).KAKE = 0 Then
            lblERRMSG.Text = "売掛計上額のある処方せんを選んでください。"
            Exit Sub
        End If

        If URIAGE_MEISAI_CNT > 0 Then
            lblERRMSG.Text = "会計中は売掛解除できません。"
            Exit Sub
        End If


        KANJA = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).KANJA
        RNO = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).SYNUM
        MISYU = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).MISYU
        SSETU = lblSISETSU.Text
        NYUDT = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).CHDAT
        HIDUKE = Mid(NYUDT, 1, 4) & "/" & Mid(NYUDT, 5, 2) & "/" & Mid(NYUDT, 7, 2)
        UKENO = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).UKENO

        ' The dialog defaults to "NO" and shows the dispensing date, reception number and KAKE
        ' with "#,0", so here a zero would read "0".
        frm92KAKUNIN_DEFAULT = "NO"
        frm92KAKUNIN_TITLE = "確認"
        frm92KAKUNIN_MSG1 = "売掛を解除しますか？"
        frm92KAKUNIN_MSG2 = "　　調剤日　" & HIDUKE & "　　受付No　" & UKENO
        frm92KAKUNIN_MSG3 = "　　金額　" & D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).KAKE.ToString("#,0") & " 円"

        SYS_BLACKBACK_FORM = "frm92KAKUNIN"
        Dim frm01 As New frm01BACKFORM
        frm01.ShowDialog()


        ' D_UMEI is filled with the row's amount and keys before D_UMEI_GET_IDOU looks up the
        ' record. The local totals change only when that lookup returns True.
        If frm92KAKUNIN_STS = "YES" Then
            D_UMEI.D0270 = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).KAKE
            D_UMEI.D1010 = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).SSETU
            D_UMEI.D1020 = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).KANJA
            D_UMEI.D1000 = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).SYNUM
            D_UMEI.D1150 = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).HIYOU_KUBUN
            D_UMEI.D1180 = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).YOUKI
            D_UMEI.D1190 = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).SONOTA

            If D_UMEI_GET_IDOU(D_UMEI.D1020, D_UMEI.D1010, "", 0, "", D_UMEI.D1000) Then
                Call URIKAKE_KAIJYO(D_UMEI.D1010, 0)

                '＊＊＊ 未収保持エリア更新 ****
                D_MISYU_TB(SEL_KANJA_IDX).MISYU += D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).KAKE
                ' The same amount leaves KAKE and joins MISYU. With a patient MISYU of 1,000 and a
                ' row KAKE of 3,000, MISYU becomes 4,000 and KAKE drops by 3,000. The row's KAKE
                ' is then set to 0, so the check above blocks a second unposting.
                D_MISYU_TB(SEL_KANJA_IDX).KAKE -= D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).KAKE
                D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).KAKE = 0
            End If

            ' Once the user answers YES, the screen is redrawn and the sale, prescription and
            ' SYS_TANTOU_INPUT counters are cleared whether or not the lookup succeeded.
            Call MISYU_GAMEN_EDIT()

            btnRIREKI.Visible = False
            btnMEMO.Visible = False
            btnRZPT_TORIKESHI.Visible = False
            btnKAKE_RESET.Visible = False
            btnKAKE_KEIJYOU.Visible = False

            URIAGE_MEISAI_CNT = 0
            D_SYOHO_CNT = 0
            B_SYOHO_CNT = 0

            SYS_TANTOU_INPUT = 0
        End If

    End Sub

    ''' <summary>
    ''' Posts the selected prescription's unpaid MISYU amount as receivable. It expects a row
    ''' selected in D_KANJYA_RIREKI_SEL, and any exception goes to ERROR_MESSAGE.
    ''' </summary>
    Private Sub btnKAKE_RECOVER_Click(sender As Object, e As EventArgs) Handles btnKAKE_KEIJYOU.Click
        Dim KANJA As String
        Dim RNO As String
        Dim MISYU As Integer
        Dim SSETU As Integer
        Dim NYUDT As String
        Dim HIDUKE As String
        Dim UKENO As String
        Dim SYS_DATE As String
        Dim HIYOU_KUBUN As String       '費用区分
        Dim YOUKI As Integer            '用器類
        Dim SONOTA As Integer            'その他

        Try

            lblERRMSG.Text = ""

            ' Posting is refused while URIAGE_MEISAI_CNT shows sale lines being entered.
            If URIAGE_MEISAI_CNT > 0 Then
                lblERRMSG.Text = "会計中は売掛計上できません。"
                Exit Sub
            End If

            KANJA = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).KANJA
            RNO = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).SYNUM
            MISYU = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).MISYU
            NYUDT = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).CHDAT
            HIDUKE = Mid(NYUDT, 1, 4) & "/" & Mid(NYUDT, 5, 2) & "/" & Mid(NYUDT, 7, 2)
            UKENO = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).UKENO

            SSETU = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).SSETU
            ' Today's date as yyyyMMdd is passed as the posting date, while NYUDT keeps the
            ' original dispensing date.
            SYS_DATE = Now.ToString("yyyyMMdd")
            HIYOU_KUBUN = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).HIYOU_KUBUN
            YOUKI = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).YOUKI
            SONOTA = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).SONOTA

            frm92KAKUNIN_DEFAULT = "NO"
            frm92KAKUNIN_TITLE = "確認"
            frm92KAKUNIN_MSG1 = "選択した未収金を売掛に計上しますか？"
            frm92KAKUNIN_MSG2 = "　調剤日：" & HIDUKE & "　受付No：" & UKENO
            frm92KAKUNIN_MSG3 = "　未収額：" & MISYU.ToString("#,0")

            SYS_BLACKBACK_FORM = "frm92KAKUNIN"
            Dim frm01 As New frm01BACKFORM
            frm01.ShowDialog()


            ' On YES, MISYU_URIAGE_KEIJYO receives the row's keys, amount and cost fields, and the
            ' form closes at once without redrawing.
            If frm92KAKUNIN_STS = "YES" Then

                Call MISYU_URIAGE_KEIJYO(KANJA, RNO, SSETU, MISYU, SYS_DATE, HIYOU_KUBUN, YOUKI, SONOTA, NYUDT, 0, 0)
                Me.Close()


            End If

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "btnKAKE_RECOVER_Click", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Opens frm27負担金取消 modally behind frm01BACKFORM and closes this form once it returns, whatever
    ''' happened there.
    ''' </summary>
    Private Sub btnRZPT_TORIKESHI_Click(sender As Object, e As EventArgs) Handles btnRZPT_TORIKESHI.Click

        SYS_BLACKBACK_FORM = "frm27負担金取消"
        Dim frm01 As New frm01BACKFORM
        frm01.ShowDialog()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Moves one page forward through the 15-row log. The highlight is cleared and SEL_IDX reset
    ''' first, because SEL_IDX is an on-page row number and would point at a different entry on the
    ''' next page.
    ''' </summary>
    Private Sub btnDOWN2_Click(sender As Object, e As EventArgs) Handles btnDOWN2.Click

        If intRIREKI_PAGE < intRIREKI_PAGE_MAX Then
            If SEL_IDX > -1 Then
                Call SELECT_RIREKI(SEL_IDX, Color.White)
            End If
            btnKAKEDEL.Visible = False
            btnNYUKIN_TORIKESHI.Visible = False
            SEL_IDX = -1
            intRIREKI_PAGE = intRIREKI_PAGE + 1
            RIREKI_GAMEN_EDIT()

        End If

    End Sub

    ''' <summary>
    ''' Moves one page back and stops at page 1, clearing the selection for the same reason as
    ''' paging forward.
    ''' </summary>
    Private Sub btnUP2_Click(sender As Object, e As EventArgs) Handles btnUP2.Click

        If 1 < intRIREKI_PAGE Then
            If SEL_IDX > -1 Then
                Call SELECT_RIREKI(SEL_IDX, Color.White)
            End If
            btnKAKEDEL.Visible = False
            btnNYUKIN_TORIKESHI.Visible = False
            SEL_IDX = -1
            intRIREKI_PAGE = intRIREKI_PAGE - 1
            RIREKI_GAMEN_EDIT()
        End If

    End Sub

    ''' <summary>
    ''' Each of the eight log columns has a handler like this one. It finds which of the 15 on-page
    ''' rows was clicked by comparing sender with its label array, then passes that row number to
    ''' MEISAI_SENTAKU.
    ''' </summary>
    Private Sub lblREKKBN_Click(sender As Object, e As EventArgs)

        Dim i As Integer

        For i = 0 To 14

            If lblREKKBN(i).Equals(sender) = True Then
                Call MEISAI_SENTAKU(i)
                Exit For
            End If

        Next i

    End Sub

    Private Sub lblREKFTN_Click(sender As Object, e As EventArgs)

        Dim i As Integer

        For i = 0 To 14

            If lblREKFTN(i).Equals(sender) = True Then
                Call MEISAI_SENTAKU(i)
                Exit For
            End If

        Next i
    End Sub

    Private Sub lblREKRNO_Click(sender As Object, e As EventArgs)

        Dim i As Integer

        For i = 0 To 14

            If lblREKRNO(i).Equals(sender) = True Then
                Call MEISAI_SENTAKU(i)
                Exit For
            End If

        Next i
    End Sub

    Private Sub lblREKDAT_Click(sender As Object, e As EventArgs)

        Dim i As Integer

        For i = 0 To 14

            If lblREKDAT(i).Equals(sender) = True Then
                Call MEISAI_SENTAKU(i)
                Exit For
            End If

        Next i

    End Sub

    Private Sub lblREKTIM_Click(sender As Object, e As EventArgs)

        Dim i As Integer

        For i = 0 To 14

            If lblREKTIM(i).Equals(sender) = True Then
                Call MEISAI_SENTAKU(i)
                Exit For
            End If

        Next i
    End Sub

    Private Sub lblREKNYU_Click(sender As Object, e As EventArgs)

        Dim i As Integer

        For i = 0 To 14

            If lblREKNYU(i).Equals(sender) = True Then
                Call MEISAI_SENTAKU(i)
                Exit For
            End If

        Next i

    End Sub

    Private Sub lblREKKAK_Click(sender As Object, e As EventArgs)

        Dim i As Integer

        For i = 0 To 14

            If lblREKKAK(i).Equals(sender) = True Then
                Call MEISAI_SENTAKU(i)
                Exit For
            End If

        Next i

    End Sub

    Private Sub lblBIKO2_Click(sender As Object, e As EventArgs)

        Dim i As Integer

        For i = 0 To 14

            If lblBIKO2(i).Equals(sender) = True Then
                Call MEISAI_SENTAKU(i)
                Exit For
            End If

        Next i
    End Sub

    ''' <summary>
    ''' Selects on-page row i of the log, but only for payment (入金) and receivable (売掛) entries; any
    ''' other kind is ignored.
    ''' </summary>
    Private Sub MEISAI_SENTAKU(ByVal i As Integer)
        Dim strKBN As String
        Dim idx As Integer

        Try

            btnFOCUS.Focus()

            lblERRMSG.Text = ""

            ' Page and row combine into a log index: page 2, row 3 gives (2-1)*15+3 = 18. Rows
            ' past D_RIREKI_CNT on the last page are blank and are ignored.
            idx = (intRIREKI_PAGE - 1) * 15 + i

            If idx < D_RIREKI_CNT Then
                strKBN = D_RIREKI_TB(idx).KUBUN
                Select Case strKBN
                    Case "入金"

                        ' A payment already cancelled (DELRC "1") cannot be selected. Otherwise
                        ' the old highlight is cleared, SEL_IDX and D_RIREKI take the new entry,
                        ' the row turns red and the payment-cancel button appears.
                        If D_RIREKI_TB(idx).DELRC = "1" Then
                            lblERRMSG.Text = "この入金は取り消されています。"
                            Exit Sub
                        End If

                        If SEL_IDX > -1 Then
                            Call SELECT_RIREKI(SEL_IDX, Color.White)
                        End If
                        SEL_IDX = i
                        D_RIREKI = D_RIREKI_TB(idx)
                        Call SELECT_RIREKI(i, Color.Red)
                        btnNYUKIN_TORIKESHI.Visible = True

                    Case "売掛"
                        ' A receivable line marked OLDRC "1" as changed data cannot be selected.
                        ' Otherwise it is selected like a payment, but btnKAKEDEL is shown
                        ' instead.
                        If D_RIREKI_TB(idx).OLDRC = "1" Then
                            lblERRMSG.Text = "この売掛明細は変更されたデータのため選択できません"
                            Exit Sub
                        End If

                        If SEL_IDX > -1 Then
                            Call SELECT_RIREKI(SEL_IDX, Color.White)
                        End If
                        SEL_IDX = i
                        D_RIREKI = D_RIREKI_TB(idx)
                        Call SELECT_RIREKI(i, Color.Red)
                        btnKAKEDEL.Visible = True

                End Select
            End If

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "MISYU_SENTAKU", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Paints all eight column labels of on-page row i: white clears a selection and red marks one.
    ''' </summary>
    Private Sub SELECT_RIREKI(ByVal i As Integer, ByVal C As Color)

        lblREKKBN(i).BackColor = C
        lblREKRNO(i).BackColor = C
        lblREKDAT(i).BackColor = C
        lblREKTIM(i).BackColor = C
        lblREKFTN(i).BackColor = C
        lblREKNYU(i).BackColor = C
        lblREKKAK(i).BackColor = C
        lblBIKO2(i).BackColor = C

    End Sub

    ''' <summary>
    ''' Sets D1090 to '1' on the D_UMEI row with the same date, register, receipt and line numbers
    ''' as the receivable line in D_RIREKI. It then recalculates the prescription's sales figures
    ''' and closes through btnCLOSE_Click.
    ''' </summary>
    Private Sub btnKAKEDEL_Click(sender As Object, e As EventArgs) Handles btnKAKEDEL.Click
        Dim strSQL As String = ""

        lblERRMSG.Text = ""

        strSQL = ""
        strSQL += "UPDATE D_UMEI"
        strSQL += "   SET D1090 = '1'"
        ' Only MDATE is quoted, with its single quotes doubled; the three numbers go in unquoted.
        strSQL += " WHERE D0010 = '" & Replace(D_RIREKI.MDATE, "'", "''") & "'"
        strSQL += "   AND D0020 =  " & D_RIREKI.POSNO
        strSQL += "   AND D0030 =  " & D_RIREKI.RESNO
        strSQL += "   And D0040 =  " & D_RIREKI.GYONO

        MSTDB.Execute(strSQL)

        ' The recalculation runs after the UPDATE. If it returns False, the message names DM_RZPT
        ' and the handler stops before closing.
        If MISYU_URIAGE_KOUSIN(
                D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).KANJA,
                D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).SYNUM) = False Then

            lblERRMSG.Text = "処方せんデータ DM_RZPT の更新に失敗しました。"
            Exit Sub
        End If

        strKUBUN = 2
        Call btnCLOSE_Click(sender, e)
        btnKAKEDEL.Visible = False

    End Sub

    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        Call HELP_GAMEN(lblTITLE.Text, "H01_55.pdf")
    End Sub

    ''' <summary>
    ''' Passes the selected payment on for cancellation through the SYS_NYUDEL_* globals and closes
    ''' this form; this handler does not cancel the payment itself.
    ''' </summary>
    Private Sub btnNYUKIN_TORIKESHI_Click(sender As Object, e As EventArgs) Handles btnNYUKIN_TORIKESHI.Click
        lblERRMSG.Text = ""

        If D_RIREKI.DELRC = 1 Then
            lblERRMSG.Text = "この入金は取消済です。"
            Exit Sub
        End If

        ' A payment dated today (SYS_EDATE) may only be cancelled on the register that took it
        ' (SYS_POS_NO). Payments from earlier days pass this check from any register.
        If D_RIREKI.MDATE = SYS_EDATE AndAlso
            D_RIREKI.POSNO <> SYS_POS_NO Then
            lblERRMSG.Text = "本日の入金取消は入金したレジで行ってください。"
            Exit Sub
        End If

        ' Date, register and receipt number identify the payment, and the fourth value passed is
        ' its amount NYUKN.
        SYS_NYUDEL_D0010 = D_RIREKI.MDATE
        SYS_NYUDEL_D0020 = D_RIREKI.POSNO
        SYS_NYUDEL_D0030 = D_RIREKI.RESNO
        SYS_NYUDEL_D0040 = D_RIREKI.NYUKN

        Me.Close()

    End Sub

End Class
