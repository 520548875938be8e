''' <summary>
''' Records stock transfers from this store to a related store and lists past transfers. The user
''' picks a destination in cmbTENPO and enters product codes and quantities; each line is appended
''' to the shared D_IOSU_TB buffer, counted by D_IOSU_CNT, and the totals are recomputed.
''' Registering prints a slip through a modal print form, then writes a D_TIDO record holding the
''' packed lines, one D_ZMEI row per line, and a D_TENIDO server row when the destination has a
''' server id. The history list is rebuilt from D_TIDO_GETALL after each change; clicking a row
''' loads that slip back into the same globals for reprint or cancellation. Much state lives in
''' module globals, and btnTOUROKU_Click relies on M_TENP_TB still matching the combo's item order.
''' </summary>
Public Class frm54OTC店間移動
    ''' <summary>
    ''' Copied into D_IOSU.D0020 as the slip date of each entered line.
    ''' </summary>
    Private SEL_DATE As String
    Private SEL_LINE As Integer
    Private KAKUTEI_KUBUN As Integer
    ''' <summary>
    ''' Holds a code scanned into the quantity box while the pending line is registered, so it can
    ''' become the next line's code.
    ''' </summary>
    Private INPUT_JAN As String         ' 入力ＪＡＮコード
    ''' <summary>
    ''' Quantity of the pending line; repeated scans of the same code add one to it.
    ''' </summary>
    Private INPUT_SURYO As Integer      ' 入力数量
    ''' <summary>
    ''' Own store code from system row 1 PARA2, or SYS_MOTO_TENPO in TEST mode; it is saved as
    ''' D_TIDO.D0080.
    ''' </summary>
    Private USERID As Integer
    Private TENPID As Integer
    ''' <summary>
    ''' Prompt built in Load with the line limit; it is reused as the entry message and as the error
    ''' shown when registering an empty slip.
    ''' </summary>
    Dim MSG1 As String

    Private Sub frmOTC店間移動_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' 画面倍率対応
        If SYS_BAI_RITSU <> 1 Then
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            btnTOUROKU.Image = Magnify(btnTOUROKU.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            btnTORIKESHI.Image = Magnify(btnTORIKESHI.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            btnREPRINT.Image = Magnify(btnREPRINT.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
            ' At a scale of 0.75 or less the form is pinned to the left edge and given the main
            ' window's width.
            If SYS_BAI_RITSU <= 0.75 Then Me.Left = 0 : Me.Width = frm00MAIN.Width
        End If

        lblERRMSG.Text = ""

        USERID = M_SYSF_TB(1).PARA2
        ' In TEST mode USERID takes SYS_MOTO_TENPO as it stands on entry, before it is reset to 0
        ' below.
        If M_SYSF_TB(9).PARA1 = "TEST" Then USERID = SYS_MOTO_TENPO

        ' ﾀﾞﾐｰ入力から連続入力する対策
        KAKE_SSET.D0140 = "0"

        ' Chain 110 allows 12 lines per slip and any other chain 6. The same limit stops entry in
        ' txtSURYO_KeyPress.
        Select Case M_ONPOSUSR.CHAIN
            Case "110"
                SYS_DENPYO_GYOSU = 12
            Case Else
                SYS_DENPYO_GYOSU = 6
        End Select
        ' With a limit of 6 the prompt shows the 6 in full-width digits.
        MSG1 = "移動する商品を登録してください。（" & StrConv(SYS_DENPYO_GYOSU, VbStrConv.Wide) & "行まで登録できます）"

        ' The slip-cancel button sits on the register button's spot, because one serves new entry
        ' and the other serves a loaded history slip.
        btnTORIKESHI.Top = btnTOUROKU.Top
        btnTORIKESHI.Left = btnTOUROKU.Left
        btnTORIKESHI.Visible = False

        pnlDENHEAD.Visible = False
        pnlDENHEAD.Top = pnlNAIYOU.Top
        pnlDENHEAD.Left = pnlNAIYOU.Left
        pnlDENHEAD.Width = 682

        btnTOUROKU.Visible = False
        btnCANCEL.Visible = False
        btnCLOSE.Visible = True
        btnREPRINT.Visible = False

        ' 全体の店舗数を取得（本部向け）
        If M_TENP_GETALL("") Then
            W_TENP_CNT = M_TENP_CNT
            ReDim W_TENP_TB(W_TENP_CNT)
            For i = 0 To M_TENP_CNT - 1
                W_TENP_TB(i) = M_TENP_TB(i)
            Next
        End If

        cmbTENPO.Items.Clear()

        ' 自店の関連店舗を取得
        TraceOut("自店コード：" & USERID, 0)
        ' Reset first, so a failed lookup leaves 0. On success it holds this store's code, which
        ' TENKAN_IDOU_ICHIRAN uses to classify history rows as outgoing or incoming.
        SYS_MOTO_TENPO = 0
        If M_TENP_GET(USERID, 1) Then
            SYS_MOTO_TENPO = M_TENP.D0010
        Else
            lblERRMSG.Text = "関連店舗設定に自店の設定がありません。"
            Exit Sub
        End If

        ' Items are added in M_TENP_TB order, so cmbTENPO.SelectedIndex later indexes M_TENP_TB
        ' directly. Refilling M_TENP_TB in another order would send data to the wrong store.
        If M_TENP_GETALL(USERID) Then
            Call TraceOut("店舗数" & M_TENP_CNT, 0)
            For i = 0 To M_TENP_CNT - 1
                cmbTENPO.Items.Add(M_TENP_TB(i).D0020)
            Next
        End If

        lblMSG1.Text = "移動先店舗を選んでください。"

        ' 期首日の設定がない場合は抜ける
        Select Case M_SYSF_TB(83).PARA4
            Case "1", "2"
            Case Else
                timSTART.Enabled = True
                Exit Sub
        End Select
        Call TENKAN_IDOU_ICHIRAN()
        Me.ActiveControl = txtJANCD
    End Sub
    Private Sub timSTART_Tick(sender As Object, e As EventArgs) Handles timSTART.Tick
        ' The timer disables itself first so the warning shows only once before the form closes.
        timSTART.Enabled = False

        ' 期首日の設定がない場合は抜ける
        Select Case M_SYSF_TB(83).PARA4
            Case "1", "2"
            Case Else
                frm91KAKUNIN_MSG1 = "期首在庫の登録が行なわれていません。"
                frm91KAKUNIN_MSG2 = "在庫基本設定から　期首日付と期首在庫を設定して"
                frm91KAKUNIN_MSG3 = "ください。"
                SYS_BLACK1100_FORM = "frm91KAKUNIN"
                Dim frm As New frm03BACKFRM2
                frm.ShowDialog()
                Me.Close()

        End Select
    End Sub

    ' 店間移動一覧の登録
    Private Sub TENKAN_IDOU_ICHIRAN()

        '入力リスト
        lvwRIREKI.Items.Clear()

        ' 履歴（店間移動済み）のある日付を取得
        If D_TIDO_GETALL() Then
            For i = 0 To D_TIDO_CNT - 1
                Dim kind As String = ""
                Dim tenmei As String = ""
                ' A row is outgoing when this store is the sender, and the receiver's name is
                ' shown. It is incoming when this store is the receiver, and the sender's name is
                ' shown. If neither matches, kind and name stay blank.
                If D_TIDO_TB(i).D0010 = SYS_MOTO_TENPO Then
                    kind = "振出"
                    If M_TENP_GET(D_TIDO_TB(i).D0040, 0) Then
                        tenmei = M_TENP.D0020
                    End If
                ElseIf D_TIDO_TB(i).D0040 = SYS_MOTO_TENPO Then
                    kind = "受入"
                    If M_TENP_GET(D_TIDO_TB(i).D0010, 0) Then
                        tenmei = M_TENP.D0020
                    End If
                End If

                ' 合計金額の表示
                Dim goukei As Integer = D_TIDO_TB(i).D0060
                ' The tax-included total D0130 is preferred when non-zero; for D0060 1000 and
                ' D0130 1100 the row shows "1,100".
                If D_TIDO_TB(i).D0130 <> 0 Then goukei = D_TIDO_TB(i).D0130 ' 消費税込み金額
                lvwRIREKI.Items.Add(New ListViewItem(New String() _
                    {New String("".ToCharArray), _
                    New String(D_TIDO_TB(i).D0020.ToCharArray), _
                    New String(kind.ToCharArray), _
                    New String(tenmei.ToCharArray), _
                    New String(D_TIDO_TB(i).D0030.ToString.ToCharArray), _
                    New String(goukei.ToString("#,0").ToCharArray), _
                    New String(D_TIDO_TB(i).D0050.ToCharArray)}))
                ' Items(i) is the row just added because the list was cleared and gets exactly one
                ' item per D_TIDO row; incoming slips are shaded gray.
                If D_TIDO_TB(i).D0040 = SYS_MOTO_TENPO Then
                    lvwRIREKI.Items(i).BackColor = Color.LightGray
                End If
            Next
        End If
    End Sub
    ' 店名の獲得
    Private Function TENMEI(ByVal TENCODE As String) As String
        TENMEI = ""
        For i = 0 To W_TENP_CNT - 1
            If W_TENP_TB(i).D0040 = TENCODE Then
                TENMEI = W_TENP_TB(i).D0020
                Exit For
            End If
        Next
    End Function
    Private Sub frm54OTC店間移動_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyData
            ' Escape closes the form when nothing is pending (close button shown) and otherwise
            ' acts as cancel. F12 or keypad plus registers only once a destination is chosen.
            Case Keys.Escape : If btnCLOSE.Visible = True Then btnCLOSE_Click(sender, e) Else btnCANCEL_Click(sender, e)
            Case Keys.F12, Keys.Add : If cmbTENPO.SelectedIndex >= 0 Then btnTOUROKU_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' Choosing a destination starts a fresh slip: lines entered so far are dropped by zeroing
    ''' D_IOSU_CNT, without confirmation, and the memo is unlocked.
    ''' </summary>
    Private Sub cmbTENPO_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTENPO.SelectedIndexChanged
        lblMSG1.Text = MSG1
        pnlNAIYOU.Visible = True
        pnlDENHEAD.Visible = False

        lvwInputDataList.Items.Clear()

        pnlJAN.Visible = True
        lblMSG1.Visible = True

        txtJANCD.Text = ""
        txtSURYO.Text = ""

        Me.ActiveControl = txtJANCD

        txtBIKOU.Text = ""
        txtBIKOU.ReadOnly = False

        ' 入庫伝票データのクリア
        D_IOSU_CNT = 0
    End Sub
    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCLOSE.Click
        Me.Close()
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click

        ' Confirmation is asked only in entry mode with lines present, and it defaults to NO; a
        ' loaded history slip is closed at once. SYS_FORM_NAME is restored after each modal
        ' dialog.
        If pnlDENHEAD.Visible = False Then
            If D_IOSU_CNT > 0 Then
                frm92KAKUNIN_DEFAULT = "NO"
                frm92KAKUNIN_TITLE = "確認"
                frm92KAKUNIN_MSG1 = "入力中のデータを消去しますか？"
                frm92KAKUNIN_MSG2 = ""
                frm92KAKUNIN_MSG3 = ""
                SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                Dim frm As New frm01BACKFORM
                frm.ShowDialog()
                SYS_FORM_NAME = Me.Name
                If frm92KAKUNIN_STS = "NO" Then Exit Sub
            End If
        End If

        CANCEL_SYORI()
        txtJANCD.Focus()

    End Sub
    ''' <summary>
    ''' Returns the screen to an empty slip with only the close button. Old entries in D_IOSU_TB
    ''' stay but are ignored, since DATA_TOUROKU resizes the array to the count and writes from
    ''' index 0.
    ''' </summary>
    Private Sub CANCEL_SYORI()

        ' 入力をクリア

        If cmbTENPO.SelectedIndex < 0 Then
            ' The code panel stays hidden until a destination is selected.
            pnlJAN.Visible = False
        Else
            pnlJAN.Visible = True
        End If

        txtJANCD.Text = ""
        txtSURYO.Text = ""
        lblSYOKEI.Text = ""
        lblZEIRT1.Text = ""
        lblZEIRT2.Text = ""
        lblGOUKEI.Text = ""
        txtBIKOU.Text = ""
        txtBIKOU.ReadOnly = False

        pnlNAIYOU.Visible = True
        pnlSYOHIN.Visible = False
        pnlDENHEAD.Visible = False

        lvwInputDataList.Items.Clear()

        ' 入庫伝票データのクリア
        D_IOSU_CNT = 0

        lblSYOKEI.Text = ""

        btnCLOSE.Visible = True
        btnCANCEL.Visible = False
        btnTOUROKU.Visible = False
        btnTORIKESHI.Visible = False
        btnREPRINT.Visible = False

        lblMSG1.Text = MSG1
        lblMSG1.ForeColor = Color.Black

    End Sub
    Private Sub txtJANCD_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtJANCD.KeyPress
        ' Any keystroke clears the previous error and product display, so stale details never sit
        ' beside a code being edited.
        lblERRMSG.Text = ""
        lblHINMEI.Text = ""
        pnlSYOHIN.Visible = False

        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            If JAN_CODE_CHECK() Then txtSURYO.Focus()
        ElseIf (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> ChrW(Keys.Back) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Normalizes the code, looks it up and shows its name, cost, price and department tax rate.
    ''' The rate is "0" when the department lookup fails. Returns True only on success; exceptions
    ''' are swallowed and give False with no message.
    ''' </summary>
    Private Function JAN_CODE_CHECK() As Boolean

        JAN_CODE_CHECK = False

        Try
            ' ＪＡＮコードの存在チェック
            If txtJANCD.Text = "" Then
                lblERRMSG.Text = "商品コードを入力してください。"
                Exit Function
            End If

            Dim jan As String = txtJANCD.Text
            ' Short codes are left-padded with zeros to 13, so "4901" becomes "0000000004901".
            ' Codes over 16 characters are cut to 16, and lengths 13 to 16 pass unchanged.
            If jan.Length < 13 Then
                jan = Strings.Right("0000000000000" & jan, 13)
            ElseIf jan.Length > 16 Then
                jan = Strings.Left(jan, 16)
            End If

            If M_ITEM_GET(jan) = False Then
                lblERRMSG.Text = "商品コードが商品マスタに登録されていません"
                txtJANCD.SelectAll()
                Exit Function
            End If

            pnlSYOHIN.Visible = True
            lblHINMEI.Text = M_ITEM.D0020
            lblGENKA.Text = M_ITEM.D0060.ToString("#,0")
            lblBAIKA.Text = M_ITEM.D0050.ToString("#,0")
            lblZEIRIT.Text = "0"
            If M_BUMN_GET(M_ITEM.D0070) Then
                lblZEIRIT.Text = M_BUMN.D0100
            End If

            ' 数量判断
            INPUT_SURYO = 1
            ' Quantity restarts at 1 for every looked-up code.
            txtSURYO.Text = INPUT_SURYO
            txtSURYO.SelectAll()

            JAN_CODE_CHECK = True

        Catch ex As Exception
        End Try

    End Function
    Private Sub txtSURYO_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSURYO.KeyPress
        lblERRMSG.Text = ""

        If e.KeyChar = ChrW(13) Then

            ' 登録
            e.Handled = True

            lblERRMSG.Text = ""

            ' Text longer than 5 characters is treated as a barcode scanned into the quantity box,
            ' so typed quantities are at most 99999, which fits the five-digit field packed later.
            If txtSURYO.Text.Length > 5 Then
                ' The same code scanned again adds one: "1" becomes "2". The comparison uses the
                ' raw text in txtJANCD, not the padded code.
                If txtJANCD.Text = txtSURYO.Text Then
                    INPUT_SURYO = INPUT_SURYO + 1
                    txtSURYO.Text = INPUT_SURYO
                    txtSURYO.SelectAll()
                    txtSURYO.Focus()
                    Exit Sub
                End If
                ' The scanned code is saved before the box is overwritten with the pending count,
                ' because DATA_TOUROKU reads the quantity from txtSURYO and the code from
                ' txtJANCD.
                INPUT_JAN = txtSURYO.Text
                txtSURYO.Text = INPUT_SURYO
                ' 前の商品のデフォルト有
                Call DATA_TOUROKU()
                ' If the pending line filled the slip, the newly scanned code is dropped and entry
                ' is closed.
                If D_IOSU_CNT >= SYS_DENPYO_GYOSU Then
                    txtJANCD.Text = ""
                    txtSURYO.Text = ""
                    pnlJAN.Visible = False
                    lblMSG1.Text = StrConv(SYS_DENPYO_GYOSU, VbStrConv.Wide) & "行目まで登録したので【 登録（伝票印刷）】を行ってください。"
                    lblMSG1.ForeColor = Color.Red
                    Exit Sub
                End If
                txtJANCD.Text = INPUT_JAN
                ' A scanned code that is not found stays in txtJANCD with focus there, so it can
                ' be corrected.
                If JAN_CODE_CHECK() = False Then
                    pnlSYOHIN.Visible = False
                    txtSURYO.Text = ""
                    txtJANCD.Focus()
                    Exit Sub
                End If
                ' Reset and selected so the next scan overwrites the quantity.
                txtSURYO.Text = "1"
                txtSURYO.SelectAll()
                txtSURYO.Focus()
                Exit Sub
            End If

            ' A manual quantity must be present, numeric, non-zero and positive; the key filter
            ' lets "-" through, but negatives are rejected here.
            If txtSURYO.Text = "" Then
                lblERRMSG.Text = "数量を入力してください"
                Exit Sub
            End If

            If IsNumeric(txtSURYO.Text) = False Then
                lblERRMSG.Text = "数量が不正です"
                Exit Sub
            End If

            If CInt(txtSURYO.Text) = 0 Then
                lblERRMSG.Text = "数量０は入力できません"
                Exit Sub
            End If

            If CInt(txtSURYO.Text) < 0 Then
                lblERRMSG.Text = "数量が不正です"
                Exit Sub
            End If

            Call DATA_TOUROKU()

            txtJANCD.Text = ""
            txtSURYO.Text = ""

            If D_IOSU_CNT >= SYS_DENPYO_GYOSU Then
                ' At the limit the code panel is hidden, leaving only register or cancel.
                pnlJAN.Visible = False
                lblMSG1.Text = StrConv(SYS_DENPYO_GYOSU, VbStrConv.Wide) & "行目まで登録したので【 登録（伝票印刷）】を行ってください。"
                lblMSG1.ForeColor = Color.Red
            Else
                pnlSYOHIN.Visible = False
                txtJANCD.Focus()
            End If

        ElseIf (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> "-"c And e.KeyChar <> ChrW(Keys.Back) Then
            e.Handled = True
        End If

    End Sub
    ''' <summary>
    ''' Builds one line from the text boxes and from the labels filled by a successful
    ''' JAN_CODE_CHECK, appends it, and recomputes totals. It needs txtSURYO to hold an integer and
    ''' lblGENKA, lblZEIRIT and lblBAIKA to hold numbers.
    ''' </summary>
    Private Sub DATA_TOUROKU()

        ' 入庫データの初期条件
        D_IOSU.D0010 = D_IOSU_CNT + 1                 ' 行番号
        D_IOSU.D0020 = SEL_DATE                 ' 伝票日付
        D_IOSU.D0040 = "2"                      ' 入庫区分（取引区分）
        ' The code is normalized exactly as in JAN_CODE_CHECK, so the stored code equals the
        ' looked-up key.
        Dim jan As String = txtJANCD.Text
        If jan.Length < 13 Then
            jan = Strings.Right("0000000000000" & jan, 13)
        ElseIf jan.Length > 16 Then
            jan = Strings.Left(jan, 16)
        End If
        D_IOSU.D0030 = jan                      ' ＪＡＮコード
        D_IOSU.D0050 = CInt(txtSURYO.Text)      ' 数量
        D_IOSU.D0060 = Now.ToString("yyyyMMdd") ' 処理日付
        D_IOSU.D0070 = Now.ToString("HHmmss")   ' 処理時間
        D_IOSU.D0080 = "0"                      ' 伝票NO　取引区分２の場合はなし
        D_IOSU.D0090 = 0                        ' 取引先コード
        D_IOSU.D0100 = 0                        ' 取引先区分
        D_IOSU.D0110 = 0                        ' 登録区分
        ' The label holds "#,0" text such as "1,280"; this relies on CInt accepting the grouping
        ' separator and giving 1280.
        D_IOSU.D0120 = CInt(lblGENKA.Text)      ' 登録単価
        D_IOSU.SNAME = lblHINMEI.Text           ' 商品名
        D_IOSU.ZEIRT = CInt(lblZEIRIT.Text)     ' 税率
        D_IOSU.BAIKA = CInt(lblBAIKA.Text)      ' 売価

        ' データ入力一覧に追加
        ReDim Preserve D_IOSU_TB(D_IOSU_CNT)
        D_IOSU_TB(D_IOSU_CNT) = D_IOSU

        Dim goukei As Integer = D_IOSU.D0050 * D_IOSU.D0120
        '入力リスト
        lvwInputDataList.Items.Add(New ListViewItem(New String() _
                {New String("".ToCharArray), _
                 New String(D_IOSU.D0010.ToString.ToCharArray), _
                 New String((D_IOSU.D0030 & vbCrLf & lblHINMEI.Text).ToCharArray), _
                 New String(lblGENKA.Text.ToCharArray), _
                 New String(D_IOSU.D0050.ToString("#,0").ToCharArray), _
                 New String(goukei.ToString("#,0").ToCharArray), _
                 New String(D_IOSU.ZEIRT.ToString.ToCharArray)}))
        ' Items(D_IOSU_CNT) is the row just added because the list and the buffer are cleared
        ' together. Odd rows are tinted.
        If D_IOSU_CNT Mod 2 = 1 Then
            lvwInputDataList.Items(D_IOSU_CNT).ForeColor = Color.Black
            lvwInputDataList.Items(D_IOSU_CNT).BackColor = Color.LightSteelBlue
        Else
            lvwInputDataList.Items(D_IOSU_CNT).ForeColor = Color.Black
            lvwInputDataList.Items(D_IOSU_CNT).BackColor = Color.White
        End If

        D_IOSU_CNT = D_IOSU_CNT + 1

        'リストでも合計も集計
        IOSU_SYOKEI = 0
        IOSU_ZEIRT1 = 0
        IOSU_ZEIRT2 = 0

        ' Totals are recomputed over all lines. 10% and 8% lines feed separate bases, and lines at
        ' any other rate count only in the subtotal.
        For i = 0 To D_IOSU_CNT - 1
            IOSU_SYOKEI = IOSU_SYOKEI + D_IOSU_TB(i).D0050 * D_IOSU_TB(i).D0120
            If D_IOSU_TB(i).ZEIRT = 10 Then
                IOSU_ZEIRT1 = IOSU_ZEIRT1 + D_IOSU_TB(i).D0050 * D_IOSU_TB(i).D0120
            End If
            If D_IOSU_TB(i).ZEIRT = 8 Then
                IOSU_ZEIRT2 = IOSU_ZEIRT2 + D_IOSU_TB(i).D0050 * D_IOSU_TB(i).D0120
            End If
        Next
        ' Tax is truncated per rate. For 3 × 1280 at 10% and 1 × 999 at 8%: 3840\10 gives 384 and
        ' 7992\100 gives 79, so the total is 3840 + 999 + 384 + 79 = 5302.
        IOSU_ZEIKN1 = (IOSU_ZEIRT1 * 10) \ 100
        IOSU_ZEIKN2 = (IOSU_ZEIRT2 * 8) \ 100
        IOSU_GOUKEI = IOSU_SYOKEI + IOSU_ZEIKN1 + IOSU_ZEIKN2

        lblSYOKEI.Text = IOSU_SYOKEI.ToString("#,0")
        ' "#,#" shows zero tax as an empty label; btnTOUROKU_Click reads an empty label as 0.
        lblZEIRT1.Text = IOSU_ZEIKN1.ToString("#,#")
        lblZEIRT2.Text = IOSU_ZEIKN2.ToString("#,#")
        lblGOUKEI.Text = IOSU_GOUKEI.ToString("#,0")

        btnCANCEL.Visible = True
        btnTOUROKU.Visible = True
        btnCLOSE.Visible = False

    End Sub

    ''' <summary>
    ''' A code still in txtJANCD is first added as the last line. The date, slip number, store name
    ''' and memo go into D_IDOU_* globals for the print form. Nothing is written unless printing
    ''' completes; after that come the D_TIDO, D_ZMEI and optional server writes, a full reset, and
    ''' a refresh of the history list.
    ''' </summary>
    Private Sub btnTOUROKU_Click(sender As Object, e As EventArgs) Handles btnTOUROKU.Click

        txtJANCD.Focus()

        lblERRMSG.Text = ""

        If txtJANCD.Text <> "" Then
            ' A code typed without Enter is looked up here; a quantity already typed is kept.
            If pnlSYOHIN.Visible = False Then
                Dim suryo As String = txtSURYO.Text
                If JAN_CODE_CHECK() = False Then Exit Sub
                If suryo <> "" Then txtSURYO.Text = suryo
            End If
            If IsNumeric(txtSURYO.Text) = False OrElse CInt(txtSURYO.Text) <= 0 Then
                lblERRMSG.Text = "数量が不正です"
                Exit Sub
            End If
            Call DATA_TOUROKU()
        End If

        If D_IOSU_CNT = 0 Then
            lblERRMSG.Text = MSG1
            Exit Sub
        End If
        Call TraceOut("店間移動データ　確定処理実行", 0)

        D_IDOU_IDODAT = Now.ToString("yyyy/MM/dd")
        D_IDOU_DENBAN = GET_RECEIPT_NO(30, False)
        D_IDOU_TENMEI = cmbTENPO.Text
        D_IDOU_BIKOTX = txtBIKOU.Text

        '-------------------------------------------------------------
        ' 登録したデータを印刷する場合
        '------------------------------------------------------------
        SYS_BLACKBACK_FORM = "frm64納品書印刷"
        SYS_DEN_NAME = "店間移動伝票"
        SYS_CANCEL_KUBUN = 0
        Dim frm As New frm01BACKFORM
        frm.ShowDialog()
        SYS_FORM_NAME = Me.Name
        ' Cancelling the print leaves the lines in place so the user can retry.
        If frm64納品書印刷_RET = "CANCEL" Then Exit Sub

        ' 店間移動ファイルに登録
        D_TIDO.D0010 = SYS_MOTO_TENPO
        D_TIDO.D0020 = D_IDOU_IDODAT
        D_TIDO.D0030 = D_IDOU_DENBAN
        D_TIDO.D0040 = M_TENP_TB(cmbTENPO.SelectedIndex).D0010
        D_TIDO.D0050 = ""
        D_TIDO.D0060 = 0
        D_TIDO.D0070 = ""
        D_TIDO.D0075 = ""


        If D_IOSU_CNT < 9 Then
            For i = 0 To D_IOSU_CNT - 1
                D_TIDO.D0070 &= Strings.Right(Space(16) & D_IOSU_TB(i).D0030, 16)
                D_TIDO.D0070 &= D_IOSU_TB(i).D0050.ToString("D5")
                D_TIDO.D0070 &= D_IOSU_TB(i).D0120.ToString("D8")
                D_TIDO.D0070 &= D_IOSU_TB(i).ZEIRT.ToString("D2")
            Next
        Else
            For i = 0 To 7
                D_TIDO.D0070 &= Strings.Right(Space(16) & D_IOSU_TB(i).D0030, 16)
                D_TIDO.D0070 &= D_IOSU_TB(i).D0050.ToString("D5")
                D_TIDO.D0070 &= D_IOSU_TB(i).D0120.ToString("D8")
                D_TIDO.D0070 &= D_IOSU_TB(i).ZEIRT.ToString("D2")
            Next
            For i = 8 To D_IOSU_CNT - 1
                D_TIDO.D0075 &= Strings.Right(Space(16) & D_IOSU_TB(i).D0030, 16)
                D_TIDO.D0075 &= D_IOSU_TB(i).D0050.ToString("D5")
                D_TIDO.D0075 &= D_IOSU_TB(i).D0120.ToString("D8")
                D_TIDO.D0075 &= D_IOSU_TB(i).ZEIRT.ToString("D2")
            Next
        End If
        D_TIDO.D0080 = USERID
        ' The destination's D0040 is its server id. Empty means 0 with flag "0", and no server row
        ' is sent.
        If M_TENP_TB(cmbTENPO.SelectedIndex).D0040 = "" Then
            D_TIDO.D0090 = 0
            D_TIDO.D0100 = "0"
        Else
            D_TIDO.D0090 = M_TENP_TB(cmbTENPO.SelectedIndex).D0040
            D_TIDO.D0100 = "1"
        End If
        ' Amounts are read back from the labels DATA_TOUROKU filled; empty tax labels mean zero.
        D_TIDO.D0060 = CInt(lblSYOKEI.Text)
        If lblZEIRT1.Text = "" Then
            D_TIDO.D0110 = 0
        Else
            D_TIDO.D0110 = CInt(lblZEIRT1.Text)
        End If
        If lblZEIRT2.Text = "" Then
            D_TIDO.D0120 = 0
        Else
            D_TIDO.D0120 = CInt(lblZEIRT2.Text)
        End If
        D_TIDO.D0130 = CInt(lblGOUKEI.Text)
        ' Line breaks become "<>" so the memo is stored as one line; lvwRIREKI_Click reverses
        ' this.
        D_TIDO.D0140 = txtBIKOU.Text.Replace(vbCrLf, "<>")

        Call D_TIDO_INS()

        ' ゼネレール登録
        For i = 0 To D_IOSU_CNT - 1
            D_ZMEI.D0010 = M_SYSF_TB(83).PARA1
            D_ZMEI.D0020 = D_IOSU_TB(i).D0030
            D_ZMEI.D0030 = D_TIDO.D0020
            D_ZMEI.D0040 = 2
            D_ZMEI.D0050 = 1
            D_ZMEI.D0060 = D_IOSU_TB(i).D0050 * -1
            D_ZMEI.D0070 = D_IOSU_TB(i).D0120 ' 原価
            D_ZMEI.D0080 = D_TIDO.D0020 ' 移動日
            D_ZMEI.D0090 = D_TIDO.D0040 ' 移動先
            D_ZMEI.D0100 = D_TIDO.D0030 ' 伝票番号
            D_ZMEI.D0110 = 0
            D_ZMEI.D0120 = SYS_EDATE
            Call D_ZMEI_INS()
        Next

        ' The server row packs 29 characters per line (no rate) with a pre-tax total. Its userid
        ' comes straight from system row 1, so the TEST override does not apply.
        If D_TIDO.D0090 <> 0 Then

            D_IDOU_DATTXT = ""
            '登録した店間移動データを登録する
            D_IDOU_GOUKEI = 0
            For i = 0 To D_IOSU_CNT - 1
                D_IDOU_DATTXT &= Strings.Right(Space(16) & D_IOSU_TB(i).D0030, 16)
                D_IDOU_DATTXT &= D_IOSU_TB(i).D0050.ToString("D5")
                D_IDOU_DATTXT &= D_IOSU_TB(i).D0120.ToString("D8")
                D_IDOU_GOUKEI = D_IDOU_GOUKEI + (D_IOSU_TB(i).D0050 * D_IOSU_TB(i).D0120)
            Next
            D_IDOU_TENUSR = D_TIDO.D0090
            D_TENIDO.userid = M_SYSF_TB(1).PARA2
            D_TENIDO.dendat = D_IDOU_IDODAT
            D_TENIDO.denban = D_IDOU_DENBAN
            D_TENIDO.uketen = D_TIDO.D0090
            D_TENIDO.ukedat = ""
            D_TENIDO.goukei = D_IDOU_GOUKEI
            D_TENIDO.idotxt = D_IDOU_DATTXT
            D_TENIDO.delkbn = ""
            ' A server failure is only reported; the local records already written stay.
            If D_TENIDO_INS() = False Then
                Call TraceOut("店間移動データのサーバ登録処理に失敗しました", 0)
                lblERRMSG.Text = "店間移動データのサーバ登録処理に失敗しました。"
            End If

        End If

        ' 完了メッセージ
        frm91KAKUNIN_MSG1 = "店間移動データを確定しました。"
        frm91KAKUNIN_MSG2 = ""
        frm91KAKUNIN_MSG3 = ""
        SYS_BLACK1100_FORM = "frm91KAKUNIN"
        Dim frm2 As New frm03BACKFRM2
        frm2.ShowDialog()

        pnlJAN.Visible = True
        txtJANCD.Text = ""
        txtSURYO.Text = ""
        pnlSYOHIN.Visible = False

        lvwInputDataList.Items.Clear()

        ' 入庫伝票データのクリア
        D_IOSU_CNT = 0

        lblSYOKEI.Text = ""
        lblZEIRT1.Text = ""
        lblZEIRT2.Text = ""
        lblGOUKEI.Text = ""

        txtJANCD.Focus()
        btnCANCEL.Visible = False
        btnTOUROKU.Visible = False
        btnCLOSE.Visible = True

        Call TENKAN_IDOU_ICHIRAN()
        lblMSG1.Text = MSG1
        lblMSG1.ForeColor = Color.Black

        ' The destination stays selected, so the next slip can be entered at once.
        CANCEL_SYORI()
        Call TENKAN_IDOU_ICHIRAN()
        txtJANCD.Focus()

    End Sub
    ''' <summary>
    ''' Loads the clicked slip for viewing, reprint or cancellation; row index = D_TIDO_TB index. It
    ''' sets D_TIDO, the D_IDOU_* print globals, and D_IOSU_TB/D_IOSU_CNT unpacked from D0070 and
    ''' D0075.
    ''' </summary>
    Private Sub lvwRIREKI_Click(sender As Object, e As EventArgs) Handles lvwRIREKI.Click

        Try

            If lvwRIREKI.SelectedItems.Count = 0 Then Exit Sub

            CANCEL_SYORI()

            Dim ix As Integer = lvwRIREKI.SelectedItems(0).Index

            ' 伝票の詳細取得
            D_TIDO = D_TIDO_TB(ix)

            ' データ入力
            cmbTENPO.SelectedIndex = -1

            pnlNAIYOU.Visible = False
            pnlDENHEAD.Visible = True

            btnCANCEL.Visible = True
            ' Cancel is offered only while D0050 is blank.
            If D_TIDO_TB(ix).D0050 = "" Then btnTORIKESHI.Visible = True
            btnREPRINT.Visible = True

            ' Store codes show zero-padded to three digits, so 7 becomes "007", followed by the
            ' name when found.
            lblMOTOTEN.Text = D_TIDO.D0010.ToString("D3")
            If M_TENP_GET(D_TIDO.D0010, 0) Then lblMOTOTEN.Text &= " " & M_TENP.D0020
            lblDENDATE.Text = D_TIDO.D0020
            lblSAKITEN.Text = D_TIDO.D0040.ToString("D3")
            If M_TENP_GET(D_TIDO.D0040, 0) Then
                lblSAKITEN.Text &= " " & M_TENP.D0020
                D_IDOU_TENMEI = M_TENP.D0020
            End If
            lblUPDDATE.Text = D_TIDO_TB(ix).D0050

            ' 印刷準備
            D_IDOU_IDODAT = D_TIDO.D0020
            D_IDOU_DENBAN = D_TIDO.D0030

            lblSYOKEI.Text = D_TIDO_TB(ix).D0060.ToString("#,0")
            lblZEIRT1.Text = D_TIDO_TB(ix).D0110.ToString("#,#")
            lblZEIRT2.Text = D_TIDO_TB(ix).D0120.ToString("#,#")
            lblGOUKEI.Text = D_TIDO_TB(ix).D0130.ToString("#,0")
            txtBIKOU.Text = D_TIDO_TB(ix).D0140.Replace("<>", vbCrLf)
            txtBIKOU.ReadOnly = True

            '入力一覧の表示
            Dim ln As String = D_TIDO_TB(ix).D0070 & D_TIDO_TB(ix).D0075
            ' 31 characters per line, so 93 characters give 3 lines.
            Dim detaCnt As Integer = ln.Length / 31

            lvwInputDataList.Items.Clear()

            IOSU_SYOKEI = 0
            IOSU_ZEIRT1 = 0
            IOSU_ZEIRT2 = 0
            ' The array gets one spare slot; fields not set below, such as row numbers, keep their
            ' defaults.
            ReDim D_IOSU_TB(detaCnt)
            D_IOSU_CNT = detaCnt
            For i = 0 To detaCnt - 1
                Dim jan As String = Trim(Mid(ln, 1 + (i * 31), 16))
                ' An unknown code is shown as "登録無し" with price 0.
                If M_ITEM_GET(jan) = False Then M_ITEM.D0020 = "登録無し" : M_ITEM.D0050 = 0
                Dim su1 As Integer = CInt(Mid(ln, 17 + (i * 31), 5))
                Dim tan As Integer = CInt(Mid(ln, 22 + (i * 31), 8))
                Dim ken As Integer = tan * su1
                Dim ze As Integer = CInt(Mid(ln, 30 + (i * 31), 2))

                IOSU_SYOKEI = IOSU_SYOKEI + ken
                If ze = 10 Then IOSU_ZEIRT1 = IOSU_ZEIRT1 + ken
                If ze = 8 Then IOSU_ZEIRT2 = IOSU_ZEIRT2 + ken

                D_IOSU_TB(i).D0030 = jan                ' 商品コード
                D_IOSU_TB(i).SNAME = M_ITEM.D0020                 ' 商品名
                D_IOSU_TB(i).D0120 = tan                ' 単価
                D_IOSU_TB(i).D0050 = su1                ' 数量
                D_IOSU_TB(i).ZEIRT = ze                 ' 税率
                D_IOSU_TB(i).BAIKA = M_ITEM.D0050                 ' 売価

                '入力リスト
                lvwInputDataList.Items.Add(New ListViewItem(New String() _
                    {New String("".ToCharArray), _
                        New String((i + 1).ToString.ToCharArray), _
                        New String(M_ITEM.D0020.ToCharArray), _
                        New String(tan.ToString(("#,0")).ToCharArray), _
                        New String(su1.ToString(("#,0")).ToCharArray), _
                        New String(ken.ToString(("#,0")).ToCharArray), _
                        New String(ze.ToString.ToCharArray)}))
            Next

            ' Recomputed as in DATA_TOUROKU so the IOSU_* globals match the loaded slip; the
            ' labels already show the stored amounts.
            IOSU_ZEIKN1 = (IOSU_ZEIRT1 * 10) \ 100
            IOSU_ZEIKN2 = (IOSU_ZEIRT2 * 8) \ 100
            IOSU_GOUKEI = IOSU_SYOKEI + IOSU_ZEIKN1 + IOSU_ZEIKN2
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "lvwICHIRAN_KeyPress", ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Cancels the slip loaded by lvwRIREKI_Click after a confirmation that defaults to NO. If the
    ''' D_TIDO delete fails, nothing else is touched. Otherwise the line and ledger rows are deleted
    ''' by slip number, and the server row is deleted if the receiver has no receipt date, or
    ''' updated if it has one.
    ''' </summary>
    Private Sub btnTORIKESHI_Click(sender As Object, e As EventArgs) Handles btnTORIKESHI.Click
        frm92KAKUNIN_DEFAULT = "NO"
        frm92KAKUNIN_TITLE = "確認"
        frm92KAKUNIN_MSG1 = "登録した移動伝票を取消ますか？"
        frm92KAKUNIN_MSG2 = "（受入店が未更新のため取消可能です）"
        frm92KAKUNIN_MSG3 = ""
        SYS_BLACKBACK_FORM = "frm92KAKUNIN"
        Dim frm As New frm01BACKFORM
        frm.ShowDialog()
        SYS_FORM_NAME = Me.Name
        If frm92KAKUNIN_STS = "NO" Then Exit Sub

        If D_TIDO_DEL() = False Then Exit Sub
        Call D_IOSU_DEL(D_TIDO.D0030)    '入庫ファイルの削除
        Call D_ZMEI_DEL(D_TIDO.D0030)    '　ジェネールファイルの削除

        'サーバも消去
        D_TENIDO.userid = D_TIDO.D0080
        D_TENIDO.dendat = D_TIDO.D0020
        D_TENIDO.denban = D_TIDO.D0030
        ' The server is contacted only when the slip has a positive user id in D0080.
        If D_TIDO.D0080 > 0 Then
            If D_TENIDO_GET() Then
                If D_TENIDO.ukedat = "" Then
                    If D_TENIDO_DEL() = False Then
                        Call TraceOut("店間移動データのサーバ削除処理に失敗しました", 0)
                        lblERRMSG.Text = "店間移動データのサーバ削除処理に失敗しました。"
                    End If
                Else
                    Call D_TENIDO_UPD2()
                End If
            End If
        End If

        CANCEL_SYORI()
        Call TENKAN_IDOU_ICHIRAN()
        txtJANCD.Focus()

    End Sub
    ''' <summary>
    ''' Opens product search in cost mode. On Enter, the chosen code is put in the focused code box
    ''' and an Enter keystroke is sent, so txtJANCD_KeyPress runs the normal validation.
    ''' </summary>
    Private Sub btnKENSAKU_Click(sender As Object, e As EventArgs) Handles btnKENSAKU.Click
        Try
            SYS_BLACKBACK_FORM = "frm13商品検索"
            frm13KENSAKU_MODE = "原価単価"
            Dim frm As New frm01BACKFORM
            frm.ShowDialog()
            If SYS_KANAKEY_RET = "Enter" Then
                txtJANCD.Text = SYS_KANAKEY_VAL
                txtJANCD.Focus()
                SendKeys.Send("{ENTER}")
            End If

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "btnKENSAKU_Click", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reprints the loaded slip from the D_IDOU_* and D_IOSU_* globals that lvwRIREKI_Click set;
    ''' nothing is written.
    ''' </summary>
    Private Sub btnREPRINT_Click(sender As Object, e As EventArgs) Handles btnREPRINT.Click

        SYS_BLACKBACK_FORM = "frm64納品書印刷"
        SYS_DEN_NAME = "店間移動伝票"
        SYS_CANCEL_KUBUN = 0
        Dim frm As New frm01BACKFORM
        frm.ShowDialog()
        SYS_FORM_NAME = Me.Name

    End Sub

    Private Sub lvwRIREKI_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvwRIREKI.SelectedIndexChanged

    End Sub
End Class
