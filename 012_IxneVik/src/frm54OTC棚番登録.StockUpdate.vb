' Handles the buttons, keys and timer of a shelf-location form that runs in one of two modes
' chosen by SYS_TANA_TITLE: moving an OTC item to another shelf and level, or correcting actual
' counts on a stocktake sheet. Rows of the current page are kept in the shared array D_TBAN_TB,
' with D_TBAN_CNT as the count, and lvwTanaDataList holds the same rows in the same order, so
' SELIDX addresses both. Dialogs are opened by setting shared message and form-name variables and
' then showing a backing form modally. Answers come back through shared variables such as
' frm92KAKUNIN_STS and SYS_KANAKEY_RET. Database writes go through MSTDB with SQL built from
' integer-converted values, or through the D_TBAN_ and D_TANA_ routines.
Option Strict Off
Option Explicit On 
Imports System.Windows.Forms
Imports ADODB
Imports System.Drawing.Color

Partial Public Class frm54OTC棚番登録
    Inherits System.Windows.Forms.Form

    '選択レコード

    '連番

    '確定ボタン押下時処理（上書き時）
    Private Sub btnKAKUTEI_Click(sender As Object, e As EventArgs) Handles btnKAKUTEI.Click

        Try

            If Not D_TANA_DEL("") Then
                lblERRMSG.Text = "棚卸データのクリアに失敗しました"
            End If


            ' Compares dates as strings, so the order is chronological only when PARA3 uses the
            ' same zero-padded yyyy/MM/dd form. Running before the configured stocktake date stops
            ' here with a notice.
            If Now.ToString("yyyy/MM/dd") < M_SYSF_TB(83).PARA3 Then
                frm91KAKUNIN_MSG1 = "設定した棚卸日以前には棚卸データの作成はできません。"
                frm91KAKUNIN_MSG2 = "　棚卸日付：" & M_SYSF_TB(83).PARA3
                frm91KAKUNIN_MSG3 = ""
                SYS_BLACK1100_FORM = "frm91KAKUNIN"
                With New frm03BACKFRM2
                    .ShowDialog()
                End With
                Exit Sub
            End If

            'メッセージを表示
            frm92KAKUNIN_DEFAULT = "YES"
            frm92KAKUNIN_TITLE = "確認"
            frm92KAKUNIN_MSG1 = "棚卸表の実棚数から棚卸データを作成します。"
            frm92KAKUNIN_MSG2 = "（※現在登録している棚卸データは全て削除します）"
            frm92KAKUNIN_MSG3 = "処理を開始しますか？"
            SYS_BLACKBACK_FORM = "frm92KAKUNIN"
            With New frm01BACKFORM
                .ShowDialog()
            End With

            ' Only a YES answer from the confirmation dialog, read from the shared status
            ' variable, deletes and rebuilds the stocktake data.
            If frm92KAKUNIN_STS = "YES" Then
                If Not D_TANA_DEL("") Then
                    lblERRMSG.Text = "棚卸データのクリアに失敗しました"
                ElseIf D_TBAN_PAGE_GETALL(0) Then
                    ' Sequence numbers restart at 1 for each rebuild, so three sheet rows become
                    ' stocktake records 1, 2 and 3.
                    SEQMAX = 0
                    For I As Integer = 0 To D_TBAN_CNT - 1
                        SEQMAX = SEQMAX + 1
                        D_TANA.D0010 = SEQMAX
                        D_TANA.D0020 = D_TBAN_TB(I).D0020
                        ' The actual count (D0100) becomes the stocktake quantity, and the sheet's
                        ' shelf number (D0030) goes to D0080.
                        D_TANA.D0030 = D_TBAN_TB(I).D0100
                        D_TANA.D0040 = Now.ToString("yyyyMMdd")
                        D_TANA.D0050 = Now.ToString("HHmmss")
                        D_TANA.D0060 = "0"
                        D_TANA.D0070 = "0"
                        D_TANA.D0080 = D_TBAN_TB(I).D0030
                        D_TANA_INS()
                    Next I
                End If

                frm91KAKUNIN_TITLE = "確認"
                frm91KAKUNIN_MSG1 = "棚卸データを作成しました。"
                frm91KAKUNIN_MSG2 = ""
                frm91KAKUNIN_MSG3 = ""
                SYS_BLACK1100_FORM = "frm91KAKUNIN"
                With New frm03BACKFRM2
                    .ShowDialog()
                End With
            End If


        Catch ex As Exception

        End Try

    End Sub

    '検索ボタン押下時処理
    Private Sub btnKENSAKU_Click(sender As Object, e As EventArgs) Handles btnKENSAKU.Click

        Try
            'バックヤード画面へ遷移（商品検索）
            SYS_BLACKBACK_FORM = "frm13商品検索"
            frm13KENSAKU_MODE = "原価単価"
            With New frm01BACKFORM
                .ShowDialog()
            End With

            ' "Enter" means a product was chosen in the search screen.
            If SYS_KANAKEY_RET = "Enter" Then
                txtJANCD.Text = SYS_KANAKEY_VAL
                txtJANCD.Focus()
                ' Sending Enter to the focused JAN field makes the chosen code go through the same
                ' Enter handling as a typed code.
                SendKeys.Send("{ENTER}")
            End If
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "btnKENSAKU_Click", ex.Message)
        End Try

    End Sub

    '棚番登録時処理
    Private Sub txtTANABAN_GotFocus(sender As Object, e As EventArgs) Handles txtTANABAN.GotFocus

        txtTANABAN.SelectAll()

    End Sub

    '棚段登録時処理
    Private Sub txtTANADAN_GotFocus(sender As Object, e As EventArgs) Handles txtTANADAN.GotFocus

        txtTANADAN.SelectAll()

    End Sub

    'コンボボックスチェンジ時処理
    Private Sub cmbPAGE_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPAGE.SelectedIndexChanged

        ' Any open entry panel is cancelled first, so an unfinished edit cannot be applied to rows
        ' from the newly chosen page.
        If pnlNAIYOU.Visible Then
            Call btnCANCEL_Click(sender, e)
        End If
        lvwTanaDataList.Items.Clear()
        If D_TBAN_PAGE_GETALL(CInt(cmbPAGE.Text)) Then
            ' The add button is shown only when the page loads; the rows are then appended in
            ' array order, which keeps list indexes equal to array indexes.
            btnADD.Visible = True
            For I As Integer = 0 To D_TBAN_CNT - 1
                Call lvwTanaDataList_ADD(D_TBAN_TB(I), White)
            Next I
        End If

    End Sub

    '在庫数更新ボタン押下時処理
    Private Sub btnZAIUPD_Click(sender As Object, e As EventArgs) Handles btnZAIUPD.Click

        Try
            lblERRMSG.Text = ""
            lblERRMSG2.Text = ""

            ' The screen title selects the behaviour: moving a row to another shelf, or correcting
            ' or adding an actual count.
            Select Case SYS_TANA_TITLE
                Case "OTC棚番登録"

                    If txtIDO_BAN.Text = "" Then
                        lblERRMSG.Text = "移動先棚番を入力してください"
                        Exit Sub
                    End If
                    If Not IsNumeric(txtIDO_BAN.Text) Then
                        lblERRMSG.Text = "移動先棚番が不正です"
                        Exit Sub
                    End If
                    If txtIDO_DAN.Text = "" Then
                        lblERRMSG.Text = "移動先棚段を入力してください"
                        Exit Sub
                    End If
                    If Not IsNumeric(txtIDO_DAN.Text) Then
                        lblERRMSG.Text = "移動先棚段が不正です"
                        Exit Sub
                    End If
                    If CInt(txtIDO_DAN.Text) > 10 Then
                        lblERRMSG.Text = "移動先棚段は１桁で入力してください"
                        Exit Sub
                    End If

                    txtTANABAN.Visible = True
                    txtTANADAN.Visible = True
                    txtJANCD.Visible = True

                    ' ICHI becomes one past the highest position on the destination shelf and
                    ' level. If positions 1 to 4 exist, the moved row gets 5. If the level is
                    ' empty, MAX returns NULL and the row gets 1.
                    Dim ICHI As Integer = 0
                    Dim SQLSTR As String = ""
                    SQLSTR = SQLSTR & "SELECT MAX(D0050) AS TANADAN FROM D_TBAN"
                    ' Inputs are passed through CInt after the IsNumeric checks, so only integers
                    ' reach the SQL text.
                    SQLSTR = SQLSTR & " WHERE D0030 = " & CInt(txtIDO_BAN.Text)
                    SQLSTR = SQLSTR & "   AND D0040 = " & CInt(txtIDO_DAN.Text)
                    RS_D_TBAN = MSTDB.Execute(SQLSTR)
                    With RS_D_TBAN
                        If Not .EOF Then
                            If IsDBNull(.Fields("TANADAN").Value) Then
                                ICHI = 0
                            Else
                                ICHI = CInt(.Fields("TANADAN").Value)
                            End If
                        End If
                        .Close()
                    End With
                    ICHI = ICHI + 1

                    SQLSTR = ""
                    SQLSTR = SQLSTR & "UPDATE D_TBAN"
                    SQLSTR = SQLSTR & "   SET D0030 = " & CInt(txtIDO_BAN.Text)
                    SQLSTR = SQLSTR & "     , D0040 = " & CInt(txtIDO_DAN.Text)
                    SQLSTR = SQLSTR & "     , D0050 = " & ICHI
                    ' RENBAN identifies the row being moved.
                    SQLSTR = SQLSTR & " WHERE D0010 = " & RENBAN
                    MSTDB.Execute(SQLSTR)
                    Call btnCANCEL_Click(sender, e)
                Case "棚卸表実棚修正"

                    If txtSURYO.Text = "" Then
                        lblERRMSG.Text = "数量を入力してください"
                        Exit Sub
                    End If
                    If Not IsNumeric(txtSURYO.Text) Then
                        lblERRMSG.Text = "数量が不正です"
                        Exit Sub
                    End If

                    ' lblMODE2 is visible only after btnADD_Click, so a hidden label means the
                    ' selected existing row is being edited.
                    If Not lblMODE2.Visible Then
                        ' Updates the database, then the in-memory row, so the array matches what
                        ' was stored.
                        Call D_TBAN_JITTANA_UPD(D_TBAN_TB(SELIDX).D0010, CInt(txtSURYO.Text))
                        D_TBAN_TB(SELIDX).D0100 = CInt(txtSURYO.Text)

                        ' Column 7 shows the actual count only when it differs from D0090. With
                        ' D0090 = 12, entering 12 clears the cell and entering 10 shows "10".
                        If D_TBAN_TB(SELIDX).D0090 = CInt(txtSURYO.Text) Then
                            lvwTanaDataList.Items(SELIDX).SubItems(7).Text = ""
                        Else
                            lvwTanaDataList.Items(SELIDX).SubItems(7).Text = txtSURYO.Text
                        End If

                        ' Resets the highlight on all eight cells, indexes 0 to 7, of the edited
                        ' row.
                        For I As Integer = 0 To 7
                            lvwTanaDataList.Items(SELIDX).SubItems(I).BackColor = White
                        Next I
                        lblTANABAN.Text = ""
                        lblTANADAN.Text = ""
                        lblTANAICHI.Text = ""
                        Call GAMEN_MODE(True)
                        btnADD.Visible = True
                    Else
                        '追加データの処理
                        D_TBAN = D_TBAN_TB(D_TBAN_CNT - 1)
                        Dim SQLSTR As String = "SELECT MAX(D0010) AS MAXREC FROM D_TBAN"
                        RS_D_TBAN = MSTDB.Execute(SQLSTR)
                        With RS_D_TBAN
                            If Not .EOF Then
                                If IsDBNull(.Fields("MAXREC").Value) Then
                                    D_TBAN.D0010 = 0
                                Else
                                    D_TBAN.D0010 = CInt(.Fields("MAXREC").Value)
                                End If
                            End If
                            .Close()
                        End With
                        ' The new record number is one past the highest in the whole table, or 1
                        ' when the table is empty.
                        D_TBAN.D0010 = D_TBAN.D0010 + 1
                        ' JAN codes shorter than 13 characters are left-padded with zeros, so
                        ' "4901234" becomes "0000004901234". Codes longer than 16 are cut to their
                        ' first 16 characters.
                        If txtJANCD.Text.Length < 13 Then
                            D_TBAN.D0020 = Strings.Right("0000000000000" & txtJANCD.Text, 13)
                        ElseIf txtJANCD.Text.Length > 16 Then
                            D_TBAN.D0020 = Strings.Left(txtJANCD.Text, 16)
                        Else
                            D_TBAN.D0020 = txtJANCD.Text
                        End If
                        D_TBAN.D0030 = CInt(lblTANABAN.Text)
                        D_TBAN.D0040 = CInt(lblTANADAN.Text)
                        D_TBAN.D0050 = CInt(lblTANAICHI.Text)
                        ' D0070 is one more than the template row's value.
                        D_TBAN.D0070 = D_TBAN.D0070 + 1
                        D_TBAN.D0080 = 0
                        D_TBAN.D0090 = CInt(lblSURYO.Text)
                        D_TBAN.D0100 = CInt(txtSURYO.Text)
                        D_TBAN.HINME = lblHINMEI.Text
                        D_TBAN_INS()
                        ' ReDim Preserve with upper bound D_TBAN_CNT adds one slot at the end. The
                        ' count is raised afterwards, so the array, the count and the list stay in
                        ' step for the next btnADD_Click, which reads the last element.
                        ReDim Preserve D_TBAN_TB(D_TBAN_CNT)
                        D_TBAN_TB(D_TBAN_CNT) = D_TBAN
                        D_TBAN_CNT = D_TBAN_CNT + 1

                        'リストに追加
                        Call lvwTanaDataList_ADD(D_TBAN, White)
                        btnADD.Visible = True
                    End If
            End Select
            ' Both modes end by clearing the location labels and returning the screen to its
            ' normal state.
            lblTANABAN.Text = ""
            lblTANADAN.Text = ""
            lblTANAICHI.Text = ""
            Call GAMEN_MODE(True)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub txtSURYO_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSURYO.KeyPress

        ' Enter submits the quantity, the same as pressing the update button.
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            Call btnZAIUPD_Click(sender, e)
        Else
            'マイナスの在庫数も有り
            If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> "-"c And e.KeyChar <> vbBack Then
                e.Handled = True
            End If
        End If

    End Sub

    '右上のヘルプのイベント
    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click

        ' Each mode opens its own help PDF.
        Select Case SYS_TANA_TITLE
            Case "OTC棚番登録"
                Call HELP_GAMEN(lblTITLE.Text, "H03_10.pdf")
            Case "棚卸表実棚修正"
                Call HELP_GAMEN(lblTITLE.Text, "H03_11.pdf")
        End Select

    End Sub

    Private Sub timSTART_Tick(sender As Object, e As EventArgs) Handles timSTART.Tick

        ' The timer is stopped first so the notice appears only once, and the form then closes
        ' itself.
        timSTART.Enabled = False

        frm91KAKUNIN_TITLE = "確認"
        frm91KAKUNIN_MSG1 = "期首在庫の登録が行なわれていません。"
        frm91KAKUNIN_MSG2 = "在庫基本設定から　期首日付と期首在庫を設定して"
        frm91KAKUNIN_MSG3 = "ください。"
        SYS_BLACK1100_FORM = "frm91KAKUNIN"
        With New frm03BACKFRM2
            .ShowDialog()
        End With

        Me.Close()

    End Sub

    Private Sub btnADD_Click(sender As Object, e As EventArgs) Handles btnADD.Click

        lblERRMSG.Text = ""
        lblERRMSG2.Text = ""

        Try
            txtJANCD.Visible = True
            btnKENSAKU.Visible = True

            ' Adding is allowed only when the page's last row is on level 99, the level that holds
            ' added rows.
            If D_TBAN_TB(D_TBAN_CNT - 1).D0040 <> 99 Then
                frm91KAKUNIN_TITLE = "確認"
                frm91KAKUNIN_MSG1 = "このページには追加欄がないので追加登録できません。"
                frm91KAKUNIN_MSG2 = ""
                frm91KAKUNIN_MSG3 = ""
                SYS_BLACK1100_FORM = "frm91KAKUNIN"
                With New frm03BACKFRM2
                    .ShowDialog()
                End With
                Exit Sub
            End If

            ' Showing lblMODE2 switches btnZAIUPD_Click to its add path.
            lblMODE2.Visible = True

            If D_TBAN_TB(D_TBAN_CNT - 1).D0040 = 99 Then
                lblTANABAN.Text = D_TBAN_TB(D_TBAN_CNT - 1).D0030
                lblTANADAN.Text = D_TBAN_TB(D_TBAN_CNT - 1).D0040
                ' The new row takes the next position after the last one. A last row at shelf 5,
                ' level 99, position 3 gives position 4.
                lblTANAICHI.Text = D_TBAN_TB(D_TBAN_CNT - 1).D0050 + 1
            Else
                lblTANABAN.Text = D_TBAN_TB(D_TBAN_CNT - 1).D0030
                lblTANADAN.Text = "99"
                lblTANAICHI.Text = "1"
            End If
            txtTANABAN.Text = lblTANABAN.Text
            txtTANADAN.Text = lblTANADAN.Text

            txtJANCD.Text = ""
            lblSURYO.Text = ""
            txtSURYO.Text = ""


            ' Add mode shows the entry panel and the update button, and hides the product, move,
            ' up/down and delete controls.
            pnlNAIYOU.Visible = True
            pnlSYOHIN.Visible = False
            btnDOWN.Visible = False
            btnUP.Visible = False
            pnlIDO.Visible = False
            btnZAIUPD.Visible = True
            btnDELETE.Visible = False

            pnlBUTTON.Visible = True

            txtJANCD.Focus()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub txtIDO_BAN_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtIDO_BAN.KeyPress

        ' Enter moves from the shelf field to the level field.
        If e.KeyChar = vbCr Then
            txtIDO_DAN.Focus()
        End If

    End Sub

    Private Sub txtIDO_DAN_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtIDO_DAN.KeyPress

        btnZAIUPD.Focus()

    End Sub

    Private Sub btnIMPORT_Click(sender As Object, e As EventArgs) Handles btnIMPORT.Click

        Try
            ' These shared import settings are filled before ShowDialog, so they are in place when
            ' the import screen opens.
            SYS_IMP_TITLE = "棚番データインポート"
            SYS_IMP_SYSFKEY = 218
            ' ReDim uses 4 as the upper bound, so each array has slots 0 to 4.
            SYS_IMP_KOMOKU_CNT = 4
            ReDim SYS_IMP_HABA(SYS_IMP_KOMOKU_CNT)
            ReDim SYS_IMP_KOMOKU(SYS_IMP_KOMOKU_CNT)
            SYS_IMP_HABA(0) = 0
            SYS_IMP_KOMOKU(0) = "棚番"
            SYS_IMP_HABA(1) = 0
            SYS_IMP_KOMOKU(1) = "棚段"
            SYS_IMP_HABA(1) = 0
            SYS_IMP_KOMOKU(2) = "棚位置"
            SYS_IMP_HABA(2) = 16
            SYS_IMP_KOMOKU(3) = "ＪＡＮコード"
            SYS_BLACKBACK_FORM = "frm94IMPORT"
            With New frm01BACKFORM
                .ShowDialog()
            End With
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "btnIMPORT_Click", ex.Message)
        End Try

    End Sub

    '棚番別データの表示
    Private Sub TANABAN_DATA_HYOUJI()

        ' Only clears the list.
        lvwTanaDataList.Items.Clear()

    End Sub

    Private Sub txtJANCD_TextChanged(sender As Object, e As EventArgs) Handles txtJANCD.TextChanged

    End Sub
End Class
