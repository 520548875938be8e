' Shows a point member's details and point history, and lets the user add or subtract points by
' force. On load, labels are filled from POINT_KAIIN, and D_UPNT rows for the member (left-joined
' to D_URIF) are listed newest first, colour-coded by category. The visibility of picKUBUN3_ON and
' picKUBUN4_ON is the shared state that picks the operation; btnUPDATE reads it to choose the sign
' and the category code. An update validates the input, inserts a D_UPNT row, updates the point
' master, adjusts POINT_KAIIN.D0120 in memory, prints a receipt and closes the form.
Imports System.Drawing.Drawing2D
Public Class frm18ポイント照会

    ''' <summary>
    ''' ロード処理
    ''' </summary>
    Private Sub frm18ポイント照会_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '画面の設定

        If SYS_BAI_RITSU <> 1 Then
            ' Images and layout are scaled only when SYS_BAI_RITSU is not 1, so at a rate of 1 the
            ' designer sizes are kept.
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            btnUPDATE.Image = Magnify(btnUPDATE.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
        End If

        '画面表示

        '会員情報
        lblKAIIN.Text = POINT_KAIIN.D0010
        lblKANA.Text = POINT_KAIIN.D0030
        lblNAME.Text = POINT_KAIIN.D0020
        ' An empty D0130 means no grant date exists; otherwise it is read as an 8-character
        ' yyyymmdd string and split into characters 1-4, 5-6 and 7-8 joined by slashes.
        If POINT_KAIIN.D0130 = "" Then
            lblUPDDAT.Text = "付与実績無し"
        Else
            lblUPDDAT.Text = Mid(POINT_KAIIN.D0130, 1, 4) & "/" & Mid(POINT_KAIIN.D0130, 5, 2) & "/" & Mid(POINT_KAIIN.D0130, 7, 2)
        End If
        lblPOINT.Text = POINT_KAIIN.D0120

        '初期化
        picKUBUN3_ON.Visible = False '加算ON
        picKUBUN4_ON.Visible = False '減算ON
        ' Each ON image sits exactly over its OFF image, so showing ON looks like a toggle, and
        ' hiding it reveals OFF again.
        picKUBUN3_ON.Left = picKUBUN3_OFF.Left
        picKUBUN4_ON.Left = picKUBUN4_OFF.Left
        ' Until a category is chosen, the entry panel and the update button stay hidden, and
        ' cancel takes the update button's place.
        pnlPOINT.Visible = False
        btnUPDATE.Visible = False '増減登録
        btnCANCEL.Left = btnUPDATE.Left

        'ポイント増減履歴情報一覧表示
        Try
            Dim iW_ROW As Integer
            Dim iW_SQL As String

            iW_SQL = ""
            iW_SQL = iW_SQL & "SELECT"
            iW_SQL = iW_SQL & "  D_UPNT.D0010"
            iW_SQL = iW_SQL & ", D_UPNT.D0020"
            iW_SQL = iW_SQL & ", D_UPNT.D0030"
            iW_SQL = iW_SQL & ", D_UPNT.D0040"
            iW_SQL = iW_SQL & ", D_UPNT.D0050"
            iW_SQL = iW_SQL & ", D_UPNT.D0050"
            iW_SQL = iW_SQL & ", D_UPNT.D0060"
            iW_SQL = iW_SQL & ", D_UPNT.D0070"
            iW_SQL = iW_SQL & ", D_URIF.D0080"
            iW_SQL = iW_SQL & ", D_URIF.D0090"
            ' The left join keeps point rows that have no matching D_URIF row; their D0080 and
            ' D0090 come back null and are read as empty strings.
            iW_SQL = iW_SQL & "  FROM D_UPNT LEFT JOIN D_URIF ON (D_URIF.D0030 = D_UPNT.D0030) AND (D_UPNT.D0020 = D_URIF.D0020) AND (D_UPNT.D0010 = D_URIF.D0010)"
            ' Single quotes in the member number are doubled so the value stays inside the SQL
            ' string literal.
            iW_SQL = iW_SQL & " WHERE D_UPNT.D0070 = '" & Replace(POINT_KAIIN.D0010, "'", "''") & "'"

            ' Sorts by D0010 descending, then D0020 ascending, then D0030 and D0040 descending.
            iW_SQL = iW_SQL & " ORDER BY "
            iW_SQL = iW_SQL & " D_UPNT.D0010 DESC, "
            iW_SQL = iW_SQL & "  D_UPNT.D0020"
            iW_SQL = iW_SQL & ", D_UPNT.D0030 DESC"
            iW_SQL = iW_SQL & ", D_UPNT.D0040 DESC"

            RS_D_UPNT = MSTDB.Execute(iW_SQL)

            iW_ROW = 0
            ' Every row is copied into the shared D_UPNT record, so after the loop it holds the
            ' last row's values; null fields become "" or 0.
            With RS_D_UPNT
                Do Until .EOF

                    'レコード情報設定
                    If IsDBNull(.Fields("D0010").Value) = True Then D_UPNT.D0010 = "" Else D_UPNT.D0010 = .Fields("D0010").Value '日付
                    If IsDBNull(.Fields("D0020").Value) = True Then D_UPNT.D0020 = 0 Else D_UPNT.D0020 = .Fields("D0020").Value 'POSNO
                    If IsDBNull(.Fields("D0030").Value) = True Then D_UPNT.D0030 = 0 Else D_UPNT.D0030 = .Fields("D0030").Value 'レシートNo
                    If IsDBNull(.Fields("D0040").Value) = True Then D_UPNT.D0040 = "" Else D_UPNT.D0040 = .Fields("D0040").Value '区分
                    If IsDBNull(.Fields("D0050").Value) = True Then D_UPNT.D0050 = "" Else D_UPNT.D0050 = .Fields("D0050").Value '理由
                    If IsDBNull(.Fields("D0060").Value) = True Then D_UPNT.D0060 = 0 Else D_UPNT.D0060 = .Fields("D0060").Value '増減ポイント
                    Dim WK_POS_NO As String
                    If IsDBNull(.Fields("D0080").Value) = True Then WK_POS_NO = "" Else WK_POS_NO = .Fields("D0080").Value
                    Dim WK_RECEIPT_NO As String
                    If IsDBNull(.Fields("D0090").Value) = True Then WK_RECEIPT_NO = "" Else WK_RECEIPT_NO = .Fields("D0090").Value


                    '日付の編集
                    Dim WK_HIZUKE As String = Mid(D_UPNT.D0010, 1, 4) & "/" & Mid(D_UPNT.D0010, 5, 2) & "/" & Mid(D_UPNT.D0010, 7, 2)
                    '区分名称の編集
                    Dim WK_KUBUN_NAME As String = ""
                    ' Codes not listed here, such as "8", leave the category column blank.
                    Select Case D_UPNT.D0040
                        Case "1"
                            WK_KUBUN_NAME = "来店Ｐ付与"
                        Case "2"
                            WK_KUBUN_NAME = "売上Ｐ付与"
                        Case "3"
                            WK_KUBUN_NAME = "強制加算"
                        Case "4"
                            WK_KUBUN_NAME = "強制減算"
                        Case "5"
                            WK_KUBUN_NAME = "付与取消"
                        Case "6"
                            WK_KUBUN_NAME = "Ｐ利用"
                        Case "7"
                            WK_KUBUN_NAME = "Ｐ利用取消"
                        Case "9"
                            WK_KUBUN_NAME = "新規入会"
                    End Select

                    ' Columns are date, D0030, category name, points and reason. With the "#,#"
                    ' format, 1234 shows as "1,234", -500 as "-500", and 0 as an empty string.
                    lvwPointMeisaiList.Items.Add(New ListViewItem(New String() {
                                                                  New String(WK_HIZUKE) _
                                                                , New String(D_UPNT.D0030.ToString) _
                                                                , New String(WK_KUBUN_NAME) _
                                                                , New String(D_UPNT.D0060.ToString("#,#")) _
                                                                , New String(D_UPNT.D0050)}))

                    ' iW_ROW counts the rows added in this loop, so it indexes the item just added
                    ' as long as the list held no items before the loop.
                    If D_UPNT.D0040 = "1" Then
                        lvwPointMeisaiList.Items(iW_ROW).BackColor = Color.LightCyan
                    ElseIf D_UPNT.D0040 = "3" Or D_UPNT.D0040 = "4" Then
                        lvwPointMeisaiList.Items(iW_ROW).ForeColor = Color.White
                        lvwPointMeisaiList.Items(iW_ROW).BackColor = Color.Red
                    ElseIf D_UPNT.D0040 = "6" Then
                        'ピンクは使用
                        lvwPointMeisaiList.Items(iW_ROW).BackColor = Color.LightPink
                    ElseIf D_UPNT.D0040 = "7" Then
                        '取消し
                        lvwPointMeisaiList.Items(iW_ROW).BackColor = Color.LightPink
                    End If

                    iW_ROW = iW_ROW + 1

                    '次のレコードへ
                    .MoveNext()
                Loop

                'レコードセットを閉じる
                .Close()
            End With

            RS_D_UPNT = Nothing

        Catch ex As Exception
            ' Any failure in the query or the loop stops the listing; rows already added stay in
            ' the list.
            ERROR_MESSAGE("", "M_NEBI_GETALL", ex.Message)
        End Try

    End Sub

    '加算
    Private Sub picKUBUN1_OFF_Click(sender As Object, e As EventArgs)
        ' Clears the inputs and shows the panel but leaves both ON images hidden, so a later
        ' update stops at the category check.
        picKUBUN3_ON.Visible = False '加算ON
        picKUBUN4_ON.Visible = False '減算ON
        pnlPOINT.Visible = True
        txtPOINT.Text = ""
        txtRIYU.Text = ""
        btnUPDATE.Visible = True '増減登録
        btnCANCEL.Left = 670
        txtPOINT.Focus()
    End Sub

    '強制加算
    Private Sub picKUBUN3_OFF_Click(sender As Object, e As EventArgs) Handles picKUBUN3_OFF.Click

        '項目設定
        picKUBUN3_ON.Visible = True '加算ON
        ' Choosing add hides the subtract marker so that at most one category is active when
        ' btnUPDATE checks them.
        picKUBUN4_ON.Visible = False '減算ON
        pnlPOINT.Visible = True
        txtPOINT.Text = ""
        txtRIYU.Text = ""
        btnUPDATE.Visible = True '増減登録
        btnCANCEL.Left = 670
        txtPOINT.Focus()

    End Sub

    ''' <summary>
    ''' Deselecting hides only the panel; btnUPDATE stays visible, and pressing it now fails the
    ''' category check.
    ''' </summary>
    Private Sub picKUBUN3_ON_Click(sender As Object, e As EventArgs) Handles picKUBUN3_ON.Click
        '項目設定
        picKUBUN3_ON.Visible = False '加算ON
        pnlPOINT.Visible = False
    End Sub

    '強制減算
    Private Sub picKUBUN4_OFF_Click(sender As Object, e As EventArgs) Handles picKUBUN4_OFF.Click

        '項目設定
        picKUBUN3_ON.Visible = False '加算ON
        picKUBUN4_ON.Visible = True '減算ON
        pnlPOINT.Visible = True
        txtPOINT.Text = ""
        txtRIYU.Text = ""
        btnUPDATE.Visible = True '増減登録
        btnCANCEL.Left = 670
        txtPOINT.Focus()
    End Sub
    Private Sub picKUBUN4_ON_Click(sender As Object, e As EventArgs) Handles picKUBUN4_ON.Click
        '項目設定
        picKUBUN4_ON.Visible = False '減算ON
        pnlPOINT.Visible = False
    End Sub

    ''' <summary>
    ''' Only commas and double quotes are blocked, so non-numeric text can still be typed; btnUPDATE
    ''' validates the number.
    ''' </summary>
    Private Sub txtPOINT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPOINT.KeyPress
        'Enterキーでフォーカス移動
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            txtRIYU.Focus()
            Exit Sub
        End If

        'カンマダブルクォートを除く
        If e.KeyChar = "," Or e.KeyChar = """" Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus to the update button, so Enter, Enter, Enter runs the whole entry from the
    ''' keyboard.
    ''' </summary>
    Private Sub txtRIYU_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRIYU.KeyPress
        'Enterキーでフォーカス移動
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            btnUPDATE.Focus()
            Exit Sub
        End If

        'カンマダブルクォートを除く
        If e.KeyChar = "," Or e.KeyChar = """" Then
            e.Handled = True
        End If
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click

        Me.Close()
    End Sub

    Private Sub btnUPDATE_Click(sender As Object, e As EventArgs) Handles btnUPDATE.Click

        'エラーメッセージのクリア
        lblERRMSG.Text = ""

        '入力チェック
        If txtPOINT.Text = "" Then
            lblERRMSG.Text = "加減するポイントを入力してください"
            Exit Sub
        End If

        ' The check limits the value to 0 through Integer.MaxValue so the later CInt cannot
        ' overflow. Decimals pass and are rounded by CInt: "2.5" gives 2. Zero is accepted.
        If IsNumeric(txtPOINT.Text) = False OrElse CDbl(txtPOINT.Text) < 0 OrElse CDbl(txtPOINT.Text) > Integer.MaxValue Then
            lblERRMSG.Text = "加減するポイントの値が不正です"
            Exit Sub
        End If

        ' A subtraction may not exceed the balance: with 100 points, an entry of 150 is rejected,
        ' while 100 is allowed and leaves 0.
        If picKUBUN4_ON.Visible = True AndAlso POINT_KAIIN.D0120 < CInt(txtPOINT.Text) Then
            lblERRMSG.Text = "減算するポイントは現在ポイント以下にしてください"
            Exit Sub
        End If

        '明細情報項目設定
        D_UPNT.D0010 = SYS_EDATE
        D_UPNT.D0020 = SYS_POS_NO
        D_UPNT.D0030 = GET_RECEIPT_NO(1, False)
        D_UPNT.D0050 = txtRIYU.Text
        ' A subtraction is stored as a negative value, e.g. 30 becomes -30, so both the master
        ' update and the in-memory balance simply add D0060.
        If picKUBUN4_ON.Visible = True Then
            D_UPNT.D0060 = CInt(txtPOINT.Text) * -1
        Else
            D_UPNT.D0060 = txtPOINT.Text
        End If
        D_UPNT.D0070 = POINT_KAIIN.D0010

        '区分
        If picKUBUN3_ON.Visible = True Then
            D_UPNT.D0040 = "3"
        ElseIf picKUBUN4_ON.Visible = True Then
            D_UPNT.D0040 = "4"
        Else
            lblERRMSG.Text = "強制加算減算区分が不正です"
            Exit Sub
        End If

        'ポイント明細データ登録
        If D_UPNT_INS() = False Then
            lblERRMSG.Text = "ポイント明細データの更新に失敗しました"
            Exit Sub
        End If

        'ポイントマスタの更新
        If M_PMST_UPD_POINT(POINT_KAIIN.D0010, D_UPNT.D0060) = False Then
            lblERRMSG.Text = "ポイント会員データの更新に失敗しました"
            Exit Sub
        End If
        ' Keeps the in-memory balance in step with the master after both writes succeed, before
        ' the receipt is printed.
        POINT_KAIIN.D0120 += D_UPNT.D0060

        ' ポイント レシート発行
        POINT_KOSIN_REPORT_PRINT()

        'クローズ
        Close()

    End Sub

End Class
