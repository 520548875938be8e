' Displays the note and coin counts held in an automatic change machine, reached through an OPOS
' cash changer control, with a near-empty/near-full mark for each denomination. Load configures
' the screen for the entry mode in SYS_NYUKIN_KBN, opens the device, reads its status and counts,
' and passes them to ZAIDAKA_HYOUJI. The replenish button closes the device, runs the deposit
' form, and on success starts timCashChanger, whose tick reopens the device and refreshes the
' counts. OK and Cancel record the outcome in the shared SYS_CTLTRM_RET and close the form, and
' FormClosing releases the device.
Option Strict Off
Option Explicit On

Imports System.Threading

''' <summary>
''' frmC1CTL在高照会
''' </summary>
''' <remarks></remarks>
Public Class frmC1CTL在高照会


    ''' <summary>
    ''' Each label array is indexed 0 to 9 in the same order as frm60_KINSYU, so row 0 is 10000 and
    ''' row 9 is 1.
    ''' </summary>
    Dim lblKINSYU() As Label
    Dim lblMAISU() As Label
    Dim lblKINGAKU() As Label
    Dim lblCHECK() As Label

    Dim strCHECK(10) As String
    Dim intNYUKIN_SUMI As Integer

    ''' <summary>
    ''' Set to 1 by the OK and Cancel handlers just before they close the form.
    ''' </summary>
    Dim CASH_FORM_END As Integer
    Dim START_KUBUN As Integer

    ''' <summary>
    ''' フォームロード
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmC1CTL在高照会_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' Keeps the previous shared form name so that FormClosing can put it back when this
            ' form closes.
            SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
            SYS_FORM_NAME = Me.Name

            Call TraceOut("■■■■■　自動釣銭機　在高照会　開始　■■■■■", 0)

            ' Buttons are scaled only when the display ratio differs from 1, and the form is then
            ' resized relative to the main form.
            If SYS_BAI_RITSU <> 1 Then
                'ボタン縮小
                btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                btnOK.Image = Magnify(btnOK.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                btnKAKUTEI.Image = Magnify(btnKAKUTEI.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                btnZENKAISYU.Image = Magnify(btnZENKAISYU.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                btnHOJYU.Image = Magnify(btnHOJYU.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                'フォームサイズ変更
                resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
            End If

            ' A PARA1 of "1" in system setting row 15 keeps this form above other windows.
            If M_SYSF_TB(15).PARA1 = "1" Then
                Me.TopMost = True
            End If

            '配列設定
            HAIRETSU_SETTEI()

            ' HAIRETSU_SETTEI must run before this loop, because the label arrays stay Nothing
            ' until it fills them.
            For intIDX = 0 To 9
                lblCHECK(intIDX).Text = ""
                lblMAISU(intIDX).Text = ""
                lblKINGAKU(intIDX).Text = ""
            Next

            lblKINSYUKEI.Text = ""

            '金種並び
            frm60_KINSYU(0) = "10000"
            frm60_KINSYU(1) = "5000"
            frm60_KINSYU(2) = "2000"
            frm60_KINSYU(3) = "1000"
            frm60_KINSYU(4) = "500"
            frm60_KINSYU(5) = "100"
            frm60_KINSYU(6) = "50"
            frm60_KINSYU(7) = "10"
            frm60_KINSYU(8) = "5"
            frm60_KINSYU(9) = "1"

            pnlRejectAlert.Visible = False

            '入金区分によって画面表示を変更する
            Call TraceOut("■■入金区分　" & SYS_NYUKIN_KBN, 0)

            Panel1.BackColor = Color.DarkSlateGray
            Me.BackColor = Color.DarkSeaGreen
            picHELP.Visible = True

            ' Mode 1 offers replenish and OK, and mode 2 offers OK only. Mode 3 turns the screen
            ' into a full collection screen, moving the collection button into the replenish slot
            ' and Cancel into the OK slot. Mode 4 is a red warning screen with OK only. Any other
            ' value leaves only Cancel.
            Select Case SYS_NYUKIN_KBN
                Case 1
                    btnZENKAISYU.Visible = False
                    btnHOJYU.Visible = True
                    ' In modes 1 and 2 the OK button uses the image of the hidden 確定 button.
                    btnOK.Image = btnKAKUTEI.Image
                Case 2
                    btnZENKAISYU.Visible = False
                    btnHOJYU.Visible = False
                    btnOK.Image = btnKAKUTEI.Image
                Case 3
                    lblTITLE.Text = "自動つり銭機　現金全回収"
                    lblMSG.Text = "自動つり銭機の中の現金を全て出金します。"

                    btnZENKAISYU.Left = btnHOJYU.Left
                    btnZENKAISYU.Visible = True
                    btnHOJYU.Visible = False
                    btnCANCEL.Left = btnOK.Left
                    btnOK.Visible = False
                Case 4
                    Panel1.BackColor = Color.Red
                    Me.BackColor = Color.White
                    picHELP.Visible = False

                    lblTITLE.Text = "【警告】まもなく釣銭が 空又は満タンになります！"
                    lblMSG.Text = "全ての金種が適量になるよう釣銭の調整を行ってください。"

                    btnZENKAISYU.Left = btnHOJYU.Left
                    btnZENKAISYU.Visible = False
                    btnHOJYU.Visible = False
                    btnCANCEL.Visible = False
                    btnOK.Visible = True
                Case Else
                    btnZENKAISYU.Visible = False
                    btnHOJYU.Visible = False
                    btnCANCEL.Left = btnOK.Left
                    btnOK.Visible = False
            End Select

            ' OK and Cancel act only while this result is empty, so clearing it here is what lets
            ' them close the form.
            SYS_CTLTRM_RET = ""

            'ｵｰﾌﾟﾝ処理
            SYS_CASHCAENGER_OPEN = False
            If CashChanger_Open(AxOPOSCashChanger1) = False Then

                frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"
                frm91KAKUNIN_MSG1 = "オープンに失敗しました。"
                frm91KAKUNIN_MSG2 = "電源が入っているか、パソコンとの接続ケーブルが"
                frm91KAKUNIN_MSG3 = "外れていないか確認して下さい。"
                SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                Dim objFRM As New frm01BACKFORM()
                objFRM.ShowDialog()

                ' Closing from inside Load still raises FormClosing, which restores SYS_FORM_NAME.
                Me.Close()
                Exit Sub
            End If

            SYS_CASHCAENGER_OPEN = True

            'ボタン一時無効（ボタンを押下可能になるとオープンクローズが頻発してバグる）
            btnHOJYU.Enabled = False
            ' The F8, Add and F12 keys test these buttons' Enabled, so disabling them also blocks
            ' those keys while the device is being read.
            btnOK.Enabled = False

            'CtlTrmとは、実績が違う
            If CashChanger_STATUSREAD(AxOPOSCashChanger1) = False Then
                'ｴﾝﾌﾟﾃｨ確認失敗
                frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"
                frm91KAKUNIN_MSG1 = "エンプティ情報の取得に失敗しました。"
                frm91KAKUNIN_MSG2 = GRY_EMSG
                frm91KAKUNIN_MSG3 = ""
                SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                Dim objFRM As New frm01BACKFORM()
                objFRM.ShowDialog()

            ElseIf SYS_CASH_ENPTY = False Then
                'ｴﾝﾌﾟﾃｨ
                Me.Close()
                Exit Sub

            Else
                If CashChanger_ReadCashCounts(AxOPOSCashChanger1) = False Then
                    'ERROR
                    frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"
                    frm91KAKUNIN_MSG1 = "現在在高の取得に失敗しました。"
                    frm91KAKUNIN_MSG2 = GRY_EMSG
                    frm91KAKUNIN_MSG3 = ""
                    SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                    Dim objFRM As New frm01BACKFORM()
                    objFRM.ShowDialog()

                Else
                    ' Mode 4 replaces the generic warning with the most severe condition found in
                    ' any row. Empty beats near-empty, which beats near-full, which beats full.
                    ' For example, one row at "1" and another at "4" give the near-empty title. If
                    ' every row is "2", the title set earlier for mode 4 stays.
                    If SYS_NYUKIN_KBN = 4 Then
                        Dim intNO_EMP As Integer = 0
                        Dim intNE_EMP As Integer = 0
                        Dim intNE_FULL As Integer = 0
                        Dim intNO_FULL As Integer = 0
                        For intIDX = 0 To 9
                            Select Case SYS_CASH_CHECK(intIDX)
                                Case "0"    'エンプティ
                                    intNO_EMP = 1
                                Case "1"    'ニアエンプティ
                                    intNE_EMP = 1
                                Case "3"    'ニアフル
                                    intNE_FULL = 1
                                Case "4"    'フル
                                    intNO_FULL = 1
                            End Select
                        Next
                        If intNO_EMP = 1 Then
                            lblTITLE.Text = "【警告】釣銭がなくなりました！"
                            lblMSG.Text = "適量になるよう釣銭の補充を行ってください。"
                        ElseIf intNE_EMP = 1 Then
                            lblTITLE.Text = "【警告】まもなく釣銭がなくなります！"
                            lblMSG.Text = "適量になるよう釣銭の補充を行ってください。"
                        ElseIf intNE_FULL = 1 Then
                            lblTITLE.Text = "【警告】まもなく釣銭が 満タンになります！"
                            lblMSG.Text = "適量になるよう釣銭の両替を行ってください。"
                        ElseIf intNO_FULL = 1 Then
                            lblTITLE.Text = "【警告】釣銭が満タンになりました！"
                            lblMSG.Text = "適量になるよう釣銭の両替を行ってください。"
                        End If

                    End If

                    ' Shows the counts in GRY_DATA together with the per-row statuses in
                    ' SYS_CASH_CHECK.
                    Call ZAIDAKA_HYOUJI(GRY_DATA)
                End If

            End If

            'ボタン一時有効（ボタンを押下可能になるとオープンクローズが頻発してバグる）
            btnHOJYU.Enabled = True
            ' Buttons are also re-enabled after the error dialogs. The replenish button then does
            ' nothing, because the total label is still empty.
            btnOK.Enabled = True

        Catch ex As Exception
            ' Any exception in Load is reported and the form stays as far as it got.
            Call ERROR_MESSAGE("", "frmC1CTL在高照会", ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' 釣銭機オープンタイマー（クローズを挟まず、オープンを行うと動作しない持病の対応）
    ''' Timer
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub timCashChanger_Tick(sender As Object, e As EventArgs) Handles timCashChanger.Tick
        '停止
        timCashChanger.Enabled = False

        'ｵｰﾌﾟﾝ処理
        SYS_CASHCAENGER_OPEN = False
        ' The device was closed before the deposit form was shown, so it is opened again here with
        ' the same failure handling as Load.
        If CashChanger_Open(AxOPOSCashChanger1) = False Then

            frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"
            frm91KAKUNIN_MSG1 = "オープンに失敗しました。"
            frm91KAKUNIN_MSG2 = "電源が入っているか、パソコンとの接続ケーブルが"
            frm91KAKUNIN_MSG3 = "外れていないか確認して下さい。"
            SYS_BLACKBACK_FORM = "frm91KAKUNIN"
            Dim objFRM As New frm01BACKFORM()
            objFRM.ShowDialog()

            Me.Close()
            Exit Sub
        End If
        SYS_CASHCAENGER_OPEN = True

        btnHOJYU.Enabled = False
        btnOK.Enabled = False

        ' Unlike Load, counts are read before status here, and a failure in either shows an error
        ' dialog and skips the display refresh.
        If CashChanger_ReadCashCounts(AxOPOSCashChanger1) = False Then
            'ERROR
            frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"
            frm91KAKUNIN_MSG1 = "現在在高の取得に失敗しました。"
            frm91KAKUNIN_MSG2 = GRY_EMSG
            frm91KAKUNIN_MSG3 = ""
            SYS_BLACKBACK_FORM = "frm91KAKUNIN"
            Dim objFRM As New frm01BACKFORM()
            objFRM.ShowDialog()

        ElseIf CashChanger_STATUSREAD(AxOPOSCashChanger1) = False Then
            'ｴﾝﾌﾟﾃｨ確認失敗
            frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"
            frm91KAKUNIN_MSG1 = "エンプティ情報の取得に失敗しました。"
            frm91KAKUNIN_MSG2 = GRY_EMSG
            frm91KAKUNIN_MSG3 = ""
            SYS_BLACKBACK_FORM = "frm91KAKUNIN"
            Dim objFRM As New frm01BACKFORM()
            objFRM.ShowDialog()

        Else
            Call ZAIDAKA_HYOUJI(GRY_DATA)

        End If
        ' Re-enabled on every path that keeps the form open, including after an error dialog.
        btnHOJYU.Enabled = True
        btnOK.Enabled = True
    End Sub

    ''' <summary>
    ''' フォームクローズ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmC1CTL在高照会_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'クローズ処理
        If SYS_CASHCAENGER_OPEN = True Then
            ' Released only if the last open succeeded, which Load and the timer record in
            ' SYS_CASHCAENGER_OPEN.
            CashChanger_Closure(AxOPOSCashChanger1)
        End If

        Call TraceOut("■■■■■　自動釣銭機　在高照会　終了　■■■■■", 0)

        ' Hands the shared form name back to the form that was active before this one.
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub

#Region "KeyDown操作"
    ''' <summary>
    ''' キーダウンイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmC1CTL在高照会_KeyDown(ByVal sender As System.Object, ByVal e As KeyEventArgs) Handles Me.KeyDown


        ' KeyPreview is on, so these keys reach the form whatever control has focus. Each key acts
        ' only while its button is visible and enabled.
        Select Case e.KeyData
            Case Keys.Escape    '終了
                If btnCANCEL.Visible AndAlso btnCANCEL.Enabled Then
                    btnCANCEL_Click(sender, e)
                    Exit Select
                End If

            Case Keys.F4        '全回収
                If btnZENKAISYU.Visible AndAlso btnZENKAISYU.Enabled Then
                    btnZENKAISYU_Click(sender, e)
                    Exit Select
                End If

            Case Keys.F8        '補充
                If btnHOJYU.Visible AndAlso btnHOJYU.Enabled Then
                    btnHOJYU_Click(sender, e)
                    Exit Select
                End If

            ' Keys.Add is the numeric keypad plus key, which works as a second OK key next to F12.
            Case Keys.Add, Keys.F12  'OK
                If btnOK.Visible AndAlso btnOK.Enabled Then
                    btnOK_Click(sender, e)
                    Exit Select
                End If

        End Select

    End Sub
#End Region


#Region "private subルーチン"

    ''' <summary>
    ''' 配列設定
    ''' </summary>
    ''' <remarks>
    ''' ラベルの配列を設定
    ''' </remarks>
    Private Sub HAIRETSU_SETTEI()

        Try
            ' ReDim(10) creates 11 slots, 0 to 10. Only 0 to 9 are filled, and every loop in this
            ' form stops at 9, so slot 10 stays Nothing.
            ReDim lblKINSYU(10)
            lblKINSYU(0) = lblKINSYU_0
            lblKINSYU(1) = lblKINSYU_1
            lblKINSYU(2) = lblKINSYU_2
            lblKINSYU(3) = lblKINSYU_3
            lblKINSYU(4) = lblKINSYU_4
            lblKINSYU(5) = lblKINSYU_5
            lblKINSYU(6) = lblKINSYU_6
            lblKINSYU(7) = lblKINSYU_7
            lblKINSYU(8) = lblKINSYU_8
            lblKINSYU(9) = lblKINSYU_9

            ReDim lblMAISU(10)
            lblMAISU(0) = lblCash0
            lblMAISU(1) = lblCash1
            lblMAISU(2) = lblCash2
            lblMAISU(3) = lblCash3
            lblMAISU(4) = lblCash4
            lblMAISU(5) = lblCash5
            lblMAISU(6) = lblCash6
            lblMAISU(7) = lblCash7
            lblMAISU(8) = lblCash8
            lblMAISU(9) = lblCash9

            ReDim lblKINGAKU(10)
            lblKINGAKU(0) = lblKINGAKU2_0
            lblKINGAKU(1) = lblKINGAKU2_1
            lblKINGAKU(2) = lblKINGAKU2_2
            lblKINGAKU(3) = lblKINGAKU2_3
            lblKINGAKU(4) = lblKINGAKU2_4
            lblKINGAKU(5) = lblKINGAKU2_5
            lblKINGAKU(6) = lblKINGAKU2_6
            lblKINGAKU(7) = lblKINGAKU2_7
            lblKINGAKU(8) = lblKINGAKU2_8
            lblKINGAKU(9) = lblKINGAKU2_9

            ReDim lblCHECK(10)
            lblCHECK(0) = lblCHECK_0
            lblCHECK(1) = lblCHECK_1
            lblCHECK(2) = lblCHECK_2
            lblCHECK(3) = lblCHECK_3
            lblCHECK(4) = lblCHECK_4
            lblCHECK(5) = lblCHECK_5
            lblCHECK(6) = lblCHECK_6
            lblCHECK(7) = lblCHECK_7
            lblCHECK(8) = lblCHECK_8
            lblCHECK(9) = lblCHECK_9

            ' The total label gets an empty context menu of its own.
            lblKINSYUKEI.ContextMenu = New ContextMenu

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "HAIRETSU_SETTEI", ex.Message)

        End Try

    End Sub


    ''' <summary>
    ''' 現金在高の表示
    ''' </summary>
    ''' <param name="strDATA">
    ''' strDATA = 金種,枚数,金種,枚数～
    ''' </param>
    ''' <remarks></remarks>
    Private Sub ZAIDAKA_HYOUJI(ByVal strDATA As String)
        Try

            Dim strGRY_DATA() As String
            Dim lngTOTAL As Long

            ' The input alternates denomination and count. For example, "1000,12,100,3" splits
            ' into four items, and the loop visits indexes 0 and 2.
            strGRY_DATA = strDATA.Split(",")
            '金種枚数確認エリア初期化
            For intIDX = 0 To 9
                ' Clearing first leaves any denomination the device does not report at a count of
                ' 0.
                frm60_MAISU1(intIDX) = 0
            Next
            '金種枚数確認エリアにセット
            For intIDX = 0 To strGRY_DATA.Length - 2 Step 2
                For intIDX2 = 0 To 9
                    If frm60_KINSYU(intIDX2) = strGRY_DATA(intIDX) Then
                        ' CShort limits a count to the Short range. In the example, 1000 matches
                        ' row 3, which gets 12, and 100 matches row 5, which gets 3.
                        frm60_MAISU1(intIDX2) = CShort(strGRY_DATA(intIDX + 1))
                        Exit For
                    End If
                Next
            Next

            lngTOTAL = 0
            For intIDX = 0 To 9
                ' Status codes map to marks: "0" is ▼, "1" is ▽, "3" is △ and "4" is ▲. "2" and
                ' any other value show nothing.
                Select Case SYS_CASH_CHECK(intIDX)
                    Case "0"    'エンプティ
                        lblCHECK(intIDX).Text = "▼"
                    Case "1"    'ニアエンプティ
                        lblCHECK(intIDX).Text = "▽"
                    Case "2"    '指定
                        lblCHECK(intIDX).Text = ""
                    Case "3"    'ニアフル
                        lblCHECK(intIDX).Text = "△"
                    Case "4"    'フル
                        lblCHECK(intIDX).Text = "▲"
                    Case Else
                        lblCHECK(intIDX).Text = ""
                End Select

                lblMAISU(intIDX).Text = frm60_MAISU1(intIDX)

                Dim lngTEMP As Long
                ' The amount is denomination times count. In the example, row 3 gives 12000 and
                ' row 5 gives 300.
                lngTEMP = CInt(frm60_KINSYU(intIDX)) * frm60_MAISU1(intIDX)
                ' With this format a zero amount still shows as "0", and thousands are grouped.
                lblKINGAKU(intIDX).Text = Format(lngTEMP, "###,###,##0")

                lngTOTAL = lngTOTAL + lngTEMP

            Next

            ' In the example the total is 12300, shown as "12,300". The replenish button reads
            ' this text back as a number.
            lblKINSYUKEI.Text = Format(lngTOTAL, "###,###,##0")

            ' A reject reported by the device sounds beep 4 and shows the reject panel. Otherwise
            ' the panel is hidden on each refresh.
            If SYS_CASH_REJECT Then
                Call SPKBEEP(4)
                pnlRejectAlert.Visible = True
            Else
                pnlRejectAlert.Visible = False
            End If

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "他フォームコール"
    ''' <summary>
    ''' 補充
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnHOJYU_Click(sender As System.Object, e As System.EventArgs) Handles btnHOJYU.Click

        ' An empty total means no successful display has happened since Load cleared the labels,
        ' so replenishing is refused.
        If lblKINSYUKEI.Text = "" Then Exit Sub

        CCHEN_MODE = "2"

        'クローズ処理
        If SYS_CASHCAENGER_OPEN = True Then
            ' The device is closed before the deposit form runs. timCashChanger reopens it
            ' afterwards.
            CashChanger_Closure(AxOPOSCashChanger1)
        End If

        ' The displayed total, with its thousands separators, is converted back to a number and
        ' handed to the deposit form through CCHEN_URIAGE and SYS_CTLTRM_KIN.
        CCHEN_URIAGE = CLng(lblKINSYUKEI.Text)
        SYS_CTLTRM_KIN = CInt(CCHEN_URIAGE)
        SYS_CTLTRM_RET = ""

        Dim objFRM As New frmC2CTL入金()
        objFRM.ShowDialog()

        ' Only an "OK" result from the deposit form copies CCHEN_NYUKIN into SYS_CASH_URIAGE and
        ' schedules the reopen and refresh.
        If SYS_CTLTRM_RET = "OK" Then
            SYS_CASH_URIAGE = CCHEN_NYUKIN

            'タイマー起動
            timCashChanger.Enabled = True
        End If

        ' The deposit form's result is cleared again because OK and Cancel on this form act only
        ' while SYS_CTLTRM_RET is empty.
        SYS_CTLTRM_RET = ""

    End Sub
    ''' <summary>
    ''' 全払出
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnZENKAISYU_Click(sender As System.Object, e As System.EventArgs) Handles btnZENKAISYU.Click
        Try
            'フォームパラメータクリア
            frm92KAKUNIN_DEFAULT = "NO"
            frm92KAKUNIN_TITLE = "自動釣銭機【確認】"
            frm92KAKUNIN_MSG1 = "釣銭機の全ての現金を回収しますか？"
            frm92KAKUNIN_MSG2 = ""
            frm92KAKUNIN_MSG3 = ""
            SYS_BLACKBACK_FORM = "frm92KAKUNIN"
            Dim objFRMKAKU = New frm01BACKFORM()
            objFRMKAKU.ShowDialog()

            ' Sets the shared form name back to this form once the confirmation dialog has closed.
            SYS_FORM_NAME = Me.Name


            If frm92KAKUNIN_STS = "YES" Then
                ' The collection button stays disabled after a collection attempt, and the
                ' displayed counts are not re-read here.
                btnZENKAISYU.Enabled = False
                lblERRMSG.Text = "全ての現金を回収しています"

                ' On both success and failure a result dialog is shown, and on failure it includes
                ' the device message in GRY_EMSG.
                If CashChanger_BatchCollection(AxOPOSCashChanger1) = True Then
                    'SUCCESS
                    frm91KAKUNIN_TITLE = "自動釣銭機【結果】"
                    frm91KAKUNIN_MSG1 = "全回収が完了しました。"
                    frm91KAKUNIN_MSG2 = ""
                    frm91KAKUNIN_MSG3 = ""
                    SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                    Dim objFRM = New frm01BACKFORM()
                    objFRM.ShowDialog()

                Else
                    'ERROR
                    frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"
                    frm91KAKUNIN_MSG1 = "全回収に失敗しました。"
                    frm91KAKUNIN_MSG2 = GRY_EMSG
                    frm91KAKUNIN_MSG3 = ""
                    SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                    Dim objFRM = New frm01BACKFORM()
                    objFRM.ShowDialog()

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "戻るボタン"
    ''' <summary>
    ''' 戻るボタン
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCANCEL.Click
        ' The empty-result check ensures the first close request wins. CANCEL tells the caller
        ' that the screen was left without confirming.
        If SYS_CTLTRM_RET = "" Then
            Call TraceOut("■■【 戻る 】ボタン押下", 0)
            CASH_FORM_END = 1
            SYS_CTLTRM_RET = "CANCEL"
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' 確定ボタン
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Same guard as Cancel. The caller receives "OK" in SYS_CTLTRM_RET, and FormClosing then
        ' releases the device.
        If SYS_CTLTRM_RET = "" Then
            Call TraceOut("■■【 確定 】ボタン押下", 0)
            CASH_FORM_END = 1
            SYS_CTLTRM_RET = "OK"
            Me.Close()
        End If

    End Sub
#End Region

End Class
