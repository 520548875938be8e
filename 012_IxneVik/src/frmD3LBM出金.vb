' Drives one cash-payout screen for an automatic change machine: Load picks a mode from
' SYS_CTL_SYUKIN and shared settings, either a single amount or a per-denomination count
' breakdown, and fills the count boxes. Pressing the payout button (or Enter) checks the breakdown
' total, builds a text command and sends it by UDP over the loopback interface, listening on port
' 2001 for the answer. Replies arrive on a socket thread and are passed to the UI thread. There
' they set the result in SYS_CTLTRM_RET before the form closes. CASH_FORM_END gates closing so
' that only Cancel or a reply handler can shut the form, and START_KUBUN keeps the total
' calculation idle until the control arrays exist.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.FileSystem
Imports System.Drawing.Drawing2D
Imports NonMailNet
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports System.Text
Imports System.Net.Http

Imports System.Net.Sockets
Imports System.Net


''' <summary>
''' Per-screen state only; amounts and counts live in shared SYS_SYUKIN_* values, so the caller
''' reads the outcome from them and from SYS_CTLTRM_RET after the dialog closes.
''' </summary>
Public Class frmD3LBM出金
    '返金額不足
    Dim TSURISEN_FUSOKU As Short
    '金額
    Dim KINGAKU As Integer
    '重複防止
    Dim JYUFUKU_CHECK As Short
    '画面終了ステータス
    Dim CASH_FORM_END As Integer
    Dim intGOUKEI As Integer = 0
    '金種と金額を格納する配列の定義
    Dim lblKINSYU1() As Label
    ''' <summary>
    ''' lblKINSYU1, lblKIN1 and txtMAI1 are parallel arrays filled by HAIRETSU_SETTEI: index i of
    ''' each is the denomination label, amount label and count box of one denomination, and i also
    ''' matches SYS_SYUKIN_KINSYU(i).
    ''' </summary>
    Dim lblKIN1() As Label
    Dim txtMAI1() As TextBox
    ''' <summary>
    ''' Starts at 1 so the TextChanged handlers that call KINSYU_GOUKEI do nothing until Load has
    ''' built the arrays and set it to 0; dropping the guard earlier would index arrays that are
    ''' still Nothing.
    ''' </summary>
    Dim START_KUBUN As Integer = 1
    ''' <summary>
    ''' Kept open after a send so ReceiveCallback can get the reply; replaced on every send and
    ''' closed in FormClosing.
    ''' </summary>
    Private udpClient As UdpClient = Nothing


    ''' <summary>
    ''' Sets up layout, chooses single-amount or breakdown mode, and loads any preset counts before
    ''' the operator acts.
    ''' </summary>
    Private Sub frmD3LBM出金_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' FormClosing writes SAV2 back into SYS_FORM_NAME, returning the shared screen name to the
        ' calling screen.
        mod00MAIN.SYS_FORM_NAME_SAV2 = mod00MAIN.SYS_FORM_NAME
        mod00MAIN.SYS_FORM_NAME = Me.Name

        TraceOut("■■■■■　出　金　処　理　■■■■■|", 0)

        If mod00MAIN.SYS_KAIHATSU_MODE = True Then
            pnlERROR.Visible = True             ' エラー表示（デバッグ用）
        Else
            pnlERROR.Visible = False
        End If

        ' Self mode pins the form to the top-left at a fixed 1366×768 before any scaling below.
        If SYS_SELF_MODE = True Then
            Me.Top = 0
            Me.Left = 0
            Me.Width = 1366
            Me.Height = 768
        End If
        ' Any factor other than 1 rescales both button images and the whole form by SYS_BAI_RITSU.
        If SYS_BAI_RITSU <> 1 Then
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            btnHENKIN.Image = Magnify(btnHENKIN.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
        End If

        ' タイトルバー
        If M_SYSF_TB(15).PARA1 = "1" Then
            ' Only a PARA1 of "1" in M_SYSF_TB(15) keeps the form above other windows.
            Me.TopMost = True
        End If

        lblERRMSG.Text = ""
        ' SYS_SYUKIN_HENKIN is the amount to pay out; 12345, for example, shows as 12,345.
        lblHENKIN.Text = SYS_SYUKIN_HENKIN.ToString("#,0")
        ' The arrays must exist before START_KUBUN drops to 0 on the next line, because
        ' KINSYU_GOUKEI indexes them.
        HAIRETSU_SETTEI()
        START_KUBUN = 0

        picKINSYU_ON.Visible = False

        ' SYS_SYUKIN_MODE "1" means a denomination breakdown is sent and "0" a single amount;
        ' SYS_SYUKIN_KUBUN = 1 makes the breakdown panel show on load and stops it being switched
        ' off.
        Select Case SYS_CTL_SYUKIN
            Case "出金（銀行）"

                ' Bank payout takes its mode from SYS_SYUKIN_MODE2: "0" pays the amount only, any
                ' other value requires a breakdown.
                SYS_SYUKIN_MODE = SYS_SYUKIN_MODE2
                If SYS_SYUKIN_MODE2 = "0" Then
                    pnlKINSYU.Visible = False
                    SYS_SYUKIN_KUBUN = 0
                Else
                    pnlKINSYU.Visible = True
                    SYS_SYUKIN_KUBUN = 1
                End If
                lblTITLE.Text = "銀行口座入金額　出金処理"
                lblMSG.Text = "以下の金額を銀行口座入金額として出金しますか。"
                Panel2.Visible = False
                ' These count boxes cannot be typed into here; counts loaded from
                ' SYS_SYUKIN_KINSYU further down still show in them.
                txtMAI101.ReadOnly = True
                txtMAI102.ReadOnly = True
                txtMAI104.ReadOnly = True
                txtMAI105.ReadOnly = True
                txtMAI106.ReadOnly = True
                txtMAI107.ReadOnly = True
                txtMAI108.ReadOnly = True
                txtMAI109.ReadOnly = True
                txtMAI110.ReadOnly = True
            Case "両替"
                ' Exchange always ends with mode "1" and SYS_SYUKIN_KUBUN 1, so a breakdown is
                ' sent and the panel cannot be switched off.
                SYS_SYUKIN_MODE = "0"
                lblTITLE.Text = "自動つり銭機　両替処理（出金）"
                lblMSG.Text = "投入した金額を以下の金種数で両替しますか。"
                Panel2.Visible = False
                SYS_SYUKIN_MODE = "1"
                pnlKINSYU.Visible = True
                txtMAI101.Focus()
                SYS_SYUKIN_KUBUN = 1
                ' All ten counts are zeroed first so only the preset below is nonzero.
                For LC1 = 0 To 9
                    SYS_SYUKIN_KINSYU(LC1) = 0
                Next

                ' Presets a breakdown for these amounts; by the keys btnHENKIN_Click sends, 10000
                ' becomes one at index 1 ("5000") and five at index 3 ("1000"). Any other amount
                ' leaves every count 0, so for a nonzero amount the total check rejects it until
                ' counts are entered.
                Select Case SYS_SYUKIN_HENKIN
                    Case 10000
                        SYS_SYUKIN_KINSYU(1) = 1
                        SYS_SYUKIN_KINSYU(3) = 5
                    Case 5000
                        SYS_SYUKIN_KINSYU(3) = 5
                    Case 1000
                        SYS_SYUKIN_KINSYU(4) = 1
                        SYS_SYUKIN_KINSYU(5) = 5
                    Case 500
                        SYS_SYUKIN_KINSYU(5) = 5
                    Case 100
                        SYS_SYUKIN_KINSYU(6) = 1
                        SYS_SYUKIN_KINSYU(7) = 5
                    Case 50
                        SYS_SYUKIN_KINSYU(7) = 5
                End Select

                ' With Cancel hidden, the "/" key is ignored too, so on the exchange and
                ' error-refund screens only a machine reply can close the form.
                btnCANCEL.Visible = False
            Case "出金（エラー）"
                SYS_SYUKIN_MODE = "0"
                pnlKINSYU.Visible = False
                lblTITLE.Text = "自動つり銭機　返金処理"
                lblMSG.Text = "自動つり銭機から以下の金額を出金します。"
                Panel2.Visible = False
                btnCANCEL.Visible = False
            Case Else
                SYS_SYUKIN_MODE = "0"
                pnlKINSYU.Visible = False
                lblTITLE.Text = "自動つり銭機　出金処理"
                lblMSG.Text = "自動つり銭機から以下の金額を出金しますか。"
        End Select

        ' The panel is hidden and these boxes cleared whatever the mode; the block below shows the
        ' panel again and reloads counts only when SYS_SYUKIN_KUBUN is 1.
        pnlKINSYU.Visible = False
        txtMAI101.Text = ""
        txtMAI102.Text = ""
        txtMAI104.Text = ""
        txtMAI105.Text = ""
        txtMAI106.Text = ""
        txtMAI107.Text = ""
        txtMAI108.Text = ""
        txtMAI109.Text = ""
        txtMAI110.Text = ""

        ' Both buttons start enabled and the payout button takes focus, so Enter pays out straight
        ' away.
        btnHENKIN.Enabled = True
        btnHENKIN.Focus()
        btnCANCEL.Enabled = True
        TSURISEN_FUSOKU = 0
        lblERRMSG.Text = ""
        ' KINGAKU is what single-amount mode sends, as "(21)" followed by the number.
        KINGAKU = SYS_SYUKIN_HENKIN
        Me.ActiveControl = btnHENKIN

        '画面終了ステータス
        CASH_FORM_END = 0

        ' Index 2 (txtMAI103) is neither cleared nor loaded here, yet KINSYU_GOUKEI still includes
        ' it; the recalculation makes lblGOUKEI match the loaded counts before any key is pressed.
        If SYS_SYUKIN_KUBUN = 1 Then
            picKINSYU_ON.Visible = True
            pnlKINSYU.Visible = True
            txtMAI101.Text = SYS_SYUKIN_KINSYU(0)
            txtMAI102.Text = SYS_SYUKIN_KINSYU(1)
            txtMAI104.Text = SYS_SYUKIN_KINSYU(3)
            txtMAI105.Text = SYS_SYUKIN_KINSYU(4)
            txtMAI106.Text = SYS_SYUKIN_KINSYU(5)
            txtMAI107.Text = SYS_SYUKIN_KINSYU(6)
            txtMAI108.Text = SYS_SYUKIN_KINSYU(7)
            txtMAI109.Text = SYS_SYUKIN_KINSYU(8)
            txtMAI110.Text = SYS_SYUKIN_KINSYU(9)

            KINSYU_GOUKEI()
        End If

        LAUREL_EXE_START_CHECK()

    End Sub

    Private Sub timCashChanger_Tick(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Every close is refused while CASH_FORM_END is 0; btnCANCEL_Click and ShowReceivedString set
    ''' it to 1 before calling Close, which is how the form gets past this check.
    ''' </summary>
    Private Sub frmD3LBM出金_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' フォームが閉じる瞬間に処理を実行
        If CASH_FORM_END = 0 Then
            e.Cancel = True
            Exit Sub
        End If

        ' Closing the socket makes a pending BeginReceive finish with ObjectDisposedException,
        ' which ReceiveCallback treats as the end of listening.
        If udpClient IsNot Nothing Then
            udpClient.Close()
        End If

        SYS_FORM_NAME = SYS_FORM_NAME_SAV2

    End Sub
    ''' <summary>
    ''' Maps the designer controls into the parallel arrays; each array has 11 slots (0 to 10), but
    ''' only 0 to 9 are filled, and every loop in the form reads only 0 to 9.
    ''' </summary>
    Private Sub HAIRETSU_SETTEI()

        Try
            '金種を表す表示領域の配列に格納
            lblKINSYU1 = New Label(10) {}

            lblKINSYU1(0) = lblKINSYU101
            lblKINSYU1(1) = lblKINSYU102
            lblKINSYU1(2) = lblKINSYU103
            lblKINSYU1(3) = lblKINSYU104
            lblKINSYU1(4) = lblKINSYU105
            lblKINSYU1(5) = lblKINSYU106
            lblKINSYU1(6) = lblKINSYU107
            lblKINSYU1(7) = lblKINSYU108
            lblKINSYU1(8) = lblKINSYU109
            lblKINSYU1(9) = lblKINSYU110

            '入力モノセットの配列に格納
            txtMAI1 = New TextBox(10) {}
            txtMAI1(0) = txtMAI101
            txtMAI1(1) = txtMAI102
            txtMAI1(2) = txtMAI103
            txtMAI1(3) = txtMAI104
            txtMAI1(4) = txtMAI105
            txtMAI1(5) = txtMAI106
            txtMAI1(6) = txtMAI107
            txtMAI1(7) = txtMAI108
            txtMAI1(8) = txtMAI109
            txtMAI1(9) = txtMAI110

            Dim LC1 As Integer

            For LC1 = 0 To 9

            Next

            '表示テキスト類の配列に格納
            lblKIN1 = New Label(10) {}
            lblKIN1(0) = lblKIN101
            lblKIN1(1) = lblKIN102
            lblKIN1(2) = lblKIN103
            lblKIN1(3) = lblKIN104
            lblKIN1(4) = lblKIN105
            lblKIN1(5) = lblKIN106
            lblKIN1(6) = lblKIN107
            lblKIN1(7) = lblKIN108
            lblKIN1(8) = lblKIN109
            lblKIN1(9) = lblKIN110

            Exit Sub

        Catch ex As Exception
            ERROR_MESSAGE(Name, "HAIRETSU_SETTEI", ex.Message)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Enter takes the same path as the payout button and "/" the Cancel button, the latter only
    ''' while Cancel is visible; both keys are swallowed.
    ''' </summary>
    Private Sub frmD3LBM出金_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress        '発行実行

        Try
            lblERRMSG.Text = ""

            Select Case e.KeyChar
                Case System.Convert.ToChar(Keys.Return)
                    btnHENKIN_Click(sender, e)               '出金

                    e.Handled = True
                Case "/"c
                    If btnCANCEL.Visible = True Then btnCANCEL_Click(sender, e) '取消

                    e.Handled = True
            End Select

        Catch ex As Exception
            ERROR_MESSAGE("", "frm66CashHenkin_KeyPress", ex.Message)

        End Try

    End Sub
    ''' <summary>
    ''' JYUFUKU_CHECK blocks re-entry while a command is prepared. It is cleared once the command is
    ''' handed to the socket, not when the reply comes. The buttons stay disabled until an error
    ''' reply or exception enables them again.
    ''' </summary>
    Private Sub btnHENKIN_Click(sender As Object, e As EventArgs) Handles btnHENKIN.Click

        Try
            If JYUFUKU_CHECK = 1 Then Exit Sub                  '2重処理
            JYUFUKU_CHECK = 1

            lblERRMSG.Text = ""

            btnHENKIN.Enabled = False
            btnCANCEL.Enabled = False

            ' In breakdown mode the counts must add up exactly to SYS_SYUKIN_HENKIN; otherwise the
            ' message is shown and the buttons and guard are reset so the operator can correct the
            ' counts.
            If SYS_SYUKIN_MODE = "1" Then
                If CInt(lblGOUKEI.Text) <> SYS_SYUKIN_HENKIN Then
                    lblERRMSG.Text = "金種別の合計金額が出金額と異なります。"
                    btnHENKIN.Enabled = True
                    btnCANCEL.Enabled = True
                    JYUFUKU_CHECK = 0
                    Exit Sub
                End If
                ' Counts are copied back into SYS_SYUKIN_KINSYU for the caller; an empty or
                ' non-numeric box counts as 0.
                For i = 0 To 9
                    If IsNumeric(txtMAI1(i).Text) = True Then
                        SYS_SYUKIN_KINSYU(i) = CInt(txtMAI1(i).Text)
                    Else
                        SYS_SYUKIN_KINSYU(i) = 0
                    End If
                Next

                ' Coins go first, from index 9 to 4 ("1" to "500"), then ";" and notes from index
                ' 3 to 0 ("1000" to "10000"). The "1" and "1000" entries are always written, the
                ' rest only when nonzero. Counts of 1 at index 1 and 5 at index 3 give
                ' "1:0;1000:5,5000:1", sent as "(20),1:0;1000:5,5000:1".
                Dim MSG As String = ""
                MSG = MSG & "1:" & SYS_SYUKIN_KINSYU(9).ToString
                If SYS_SYUKIN_KINSYU(8) <> 0 Then MSG = MSG & "," & "5:" & SYS_SYUKIN_KINSYU(8).ToString
                If SYS_SYUKIN_KINSYU(7) <> 0 Then MSG = MSG & "," & "10:" & SYS_SYUKIN_KINSYU(7).ToString
                If SYS_SYUKIN_KINSYU(6) <> 0 Then MSG = MSG & "," & "50:" & SYS_SYUKIN_KINSYU(6).ToString
                If SYS_SYUKIN_KINSYU(5) <> 0 Then MSG = MSG & "," & "100:" & SYS_SYUKIN_KINSYU(5).ToString
                If SYS_SYUKIN_KINSYU(4) <> 0 Then MSG = MSG & "," & "500:" & SYS_SYUKIN_KINSYU(4).ToString
                MSG = MSG & ";" & "1000:" & SYS_SYUKIN_KINSYU(3).ToString
                If SYS_SYUKIN_KINSYU(2) <> 0 Then MSG = MSG & "," & "2000:" & SYS_SYUKIN_KINSYU(2).ToString
                If SYS_SYUKIN_KINSYU(1) <> 0 Then MSG = MSG & "," & "5000:" & SYS_SYUKIN_KINSYU(1).ToString
                If SYS_SYUKIN_KINSYU(0) <> 0 Then MSG = MSG & "," & "10000:" & SYS_SYUKIN_KINSYU(0).ToString

                If MSG <> "" Then
                    TSURISENKI_SEND_DATA("(20)," & MSG)
                End If

            Else

                '釣銭機への出金要求

                If KINGAKU >= 0 Then
                    ' The amount follows the code directly, so 3000 becomes "(21)3000"; a negative
                    ' KINGAKU sends nothing.
                    TSURISENKI_SEND_DATA("(21)" & KINGAKU)
                End If

            End If

            JYUFUKU_CHECK = 0

            Exit Sub

        Catch ex As Exception
            ' On any exception the guard and both buttons are reset so the operator can try again.
            JYUFUKU_CHECK = 0
            btnHENKIN.Enabled = True
            btnCANCEL.Enabled = True
            ERROR_MESSAGE("", "btnHENKIN_Click", ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Records CANCEL for the caller and sets CASH_FORM_END before Close, since FormClosing would
    ''' otherwise refuse; no command is sent to the machine.
    ''' </summary>
    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click

        lblERRMSG.Text = ""

        btnHENKIN.Focus()

        TraceOut("返金中止 |", 0)
        TraceOut("----------", 0)

        SYS_CTLTRM_RET = "CANCEL"

        CASH_FORM_END = 1

        Me.Close()

    End Sub

    ''' <summary>
    ''' A focused button turns pink and goes back to the system color when it loses focus.
    ''' </summary>
    Private Sub btnCANCEL_GotFocus(sender As Object, e As EventArgs) Handles btnCANCEL.GotFocus

        btnCANCEL.BackColor = Color.Pink

    End Sub

    Private Sub btnCANCEL_LostFocus(sender As Object, e As EventArgs) Handles btnCANCEL.LostFocus

        btnCANCEL.BackColor = System.Drawing.SystemColors.Control

    End Sub
    Private Sub btnHENKIN_GotFocus(sender As Object, e As EventArgs) Handles btnHENKIN.GotFocus

        btnHENKIN.BackColor = Color.Pink

    End Sub

    Private Sub btnHENKIN_LostFocus(sender As Object, e As EventArgs) Handles btnHENKIN.LostFocus

        btnHENKIN.BackColor = System.Drawing.SystemColors.Control

    End Sub

    ''' <summary>
    ''' Switches to breakdown mode "1" and shows the panel; the keypad icon appears only when
    ''' M_SYSF_TB(17).PARA1 is "1".
    ''' </summary>
    Private Sub picKINSYU_Off_Click(sender As Object, e As EventArgs) Handles picKINSYU_OFF.Click

        picKINSYU_ON.Visible = True
        SYS_SYUKIN_MODE = "1"

        pnlKINSYU.Visible = True
        txtMAI101.Focus()
        If M_SYSF_TB(17).PARA1 = "1" Then
            picTENKEY.Visible = True
        Else
            picTENKEY.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Runs the same keypad entry sequence as clicking the keypad icon.
    ''' </summary>
    Private Sub timSTART_Tick(sender As Object, e As EventArgs)

        picTENKEY_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Going back to single-amount mode "0" happens only when SYS_SYUKIN_KUBUN isn't 1; on exchange
    ''' and bank breakdown screens this click changes nothing.
    ''' </summary>
    Private Sub picKINSYU_ON_Click(sender As Object, e As EventArgs) Handles picKINSYU_ON.Click

        If SYS_SYUKIN_KUBUN <> 1 Then

            picKINSYU_ON.Visible = False
            SYS_SYUKIN_MODE = "0"
            pnlKINSYU.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Count boxes accept only digits 0-9 and Backspace; Enter is swallowed and moves focus to the
    ''' next denomination's box.
    ''' </summary>
    Private Sub txtKIN10000_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMAI101.KeyPress

        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            e.Handled = True
            txtMAI102.Focus()
        ElseIf (e.KeyChar < Chr(Keys.D0) Or Chr(Keys.D9) < e.KeyChar) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub
    ''' <summary>
    ''' Enter here jumps straight to txtMAI104, so txtMAI103 (index 2) is never reached by Enter.
    ''' </summary>
    Private Sub txtKIN5000_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMAI102.KeyPress

        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            e.Handled = True
            txtMAI104.Focus()
        ElseIf (e.KeyChar < Chr(Keys.D0) Or Chr(Keys.D9) < e.KeyChar) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtKIN1000_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMAI104.KeyPress

        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            e.Handled = True
            txtMAI105.Focus()
        ElseIf (e.KeyChar < Chr(Keys.D0) Or Chr(Keys.D9) < e.KeyChar) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtKIN500_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMAI105.KeyPress

        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            e.Handled = True
            txtMAI106.Focus()
        ElseIf (e.KeyChar < Chr(Keys.D0) Or Chr(Keys.D9) < e.KeyChar) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub
    Private Sub txtKIN100_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMAI106.KeyPress

        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            e.Handled = True
            txtMAI107.Focus()
        ElseIf (e.KeyChar < Chr(Keys.D0) Or Chr(Keys.D9) < e.KeyChar) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtKIN50_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMAI107.KeyPress

        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            e.Handled = True
            txtMAI108.Focus()
        ElseIf (e.KeyChar < Chr(Keys.D0) Or Chr(Keys.D9) < e.KeyChar) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtKIN10_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMAI108.KeyPress

        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            e.Handled = True
            txtMAI109.Focus()
        ElseIf (e.KeyChar < Chr(Keys.D0) Or Chr(Keys.D9) < e.KeyChar) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub
    Private Sub txtKIN5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMAI109.KeyPress

        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            e.Handled = True
            txtMAI110.Focus()
        ElseIf (e.KeyChar < Chr(Keys.D0) Or Chr(Keys.D9) < e.KeyChar) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' The last box has no Enter step, and Enter falls below "0", so the digit filter discards it.
    ''' </summary>
    Private Sub txtKIN1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMAI110.KeyPress

        If (e.KeyChar < Chr(Keys.D0) Or Chr(Keys.D9) < e.KeyChar) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Each count edit recomputes every amount and the total, so lblGOUKEI is current whenever the
    ''' payout button checks it.
    ''' </summary>
    Private Sub txtKIN10000_TextChanged(sender As Object, e As EventArgs) Handles txtMAI101.TextChanged

        KINSYU_GOUKEI()

    End Sub

    Private Sub txtKIN5000_TextChanged(sender As Object, e As EventArgs) Handles txtMAI102.TextChanged

        KINSYU_GOUKEI()

    End Sub

    Private Sub txtKIN1000_TextChanged(sender As Object, e As EventArgs) Handles txtMAI104.TextChanged

        KINSYU_GOUKEI()

    End Sub
    Private Sub txtKIN500_TextChanged(sender As Object, e As EventArgs) Handles txtMAI105.TextChanged

        KINSYU_GOUKEI()

    End Sub

    Private Sub txtKIN100_TextChanged(sender As Object, e As EventArgs) Handles txtMAI106.TextChanged

        KINSYU_GOUKEI()

    End Sub

    Private Sub txtKIN50_TextChanged(sender As Object, e As EventArgs) Handles txtMAI107.TextChanged

        KINSYU_GOUKEI()

    End Sub

    Private Sub txtKIN10_TextChanged(sender As Object, e As EventArgs) Handles txtMAI108.TextChanged

        KINSYU_GOUKEI()

    End Sub

    Private Sub txtKIN5_TextChanged(sender As Object, e As EventArgs) Handles txtMAI109.TextChanged

        KINSYU_GOUKEI()

    End Sub

    Private Sub txtKIN1_TextChanged(sender As Object, e As EventArgs) Handles txtMAI110.TextChanged

        KINSYU_GOUKEI()

    End Sub
    ''' <summary>
    ''' Each amount is the denomination label's number times the count: a label of 1000 with count 5
    ''' gives 5000, and a blank or non-numeric count gives 0. The sum, formatted with separators,
    ''' goes to lblGOUKEI.
    ''' </summary>
    Private Sub KINSYU_GOUKEI()
        ' 枚数が入ったときには金種ごとの金額と合計を計算
        If START_KUBUN <> 1 Then
            Dim GOUKEI As Integer = 0
            For i = 0 To 9
                If IsNumeric(txtMAI1(i).Text) = True Then
                    ' Each denomination label's text must convert with CInt, or this line throws.
                    lblKIN1(i).Text = CInt(lblKINSYU1(i).Text) * CInt(txtMAI1(i).Text)
                Else
                    lblKIN1(i).Text = "0"
                End If
                GOUKEI = GOUKEI + CInt(lblKIN1(i).Text)
            Next
            ' With "#,0" a zero total shows as "0".
            lblGOUKEI.Text = GOUKEI.ToString("#,0")
        End If
    End Sub

    ''' <summary>
    ''' Opens the keypad once per denomination in index order, skipping index 2, prefilled with the
    ''' current count; "Enter" stores the value, and any other result stops the loop and leaves
    ''' later boxes as they were.
    ''' </summary>
    Private Sub picTENKEY_Click(sender As Object, e As EventArgs) Handles picTENKEY.Click
        Dim KINSYU_NO As Integer        '金種番号

        SYS_TENKEY_KBN = ""

        For KINSYU_NO = 0 To 9

            If KINSYU_NO <> 2 Then
                SYS_TENKEY_MSG = lblKINSYU1(KINSYU_NO).Text & "の枚数"
                SYS_TENKEY_VAL = txtMAI1(KINSYU_NO).Text

                ' The keypad is shown modally through frm01BACKFORM with SYS_BLACKBACK_FORM set,
                ' and its result is read back from SYS_TENKEY_RET and SYS_TENKEY_VAL.
                SYS_BLACKBACK_FORM = "frm96テンキーボード"
                Dim frm As Form
                frm = New frm01BACKFORM()
                frm.ShowDialog()
                If SYS_TENKEY_RET = "Enter" Then
                    txtMAI1(KINSYU_NO).Text = SYS_TENKEY_VAL
                Else
                    Exit For
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' These two images toggle SYS_CASH_TEST_ERROR, the ON image showing it is set; the panel
    ''' holding them is visible only in development mode.
    ''' </summary>
    Private Sub picERROR_OFF_Click(sender As Object, e As EventArgs) Handles picERROR_OFF.Click

        picERROR_ON.Visible = True
        SYS_CASH_TEST_ERROR = True

    End Sub

    Private Sub picERROR_ON_Click(sender As Object, e As EventArgs) Handles picERROR_ON.Click

        picERROR_ON.Visible = False
        SYS_CASH_TEST_ERROR = False

    End Sub
    ''' <summary>
    ''' Each send closes the previous client and binds a new one to loopback port 2001, with a
    ''' receive started on it, then sends the UTF-8 text to port 2002 on localhost.
    ''' </summary>
    Private Sub TSURISENKI_SEND_DATA(ByVal txtSENDMSG As String)
        ' 前回のインスタンスがあればクローズする
        If udpClient IsNot Nothing Then
            udpClient.Close()
        End If

        ' ソケットを生成
        Dim localEP As IPEndPoint = New IPEndPoint(IPAddress.Loopback, 2001)
        ' If another socket holds port 2001 this throws a SocketException, which ends up in
        ' btnHENKIN_Click's catch and re-enables the buttons.
        udpClient = New UdpClient(localEP)
        udpClient.BeginReceive(New AsyncCallback(AddressOf ReceiveCallback), udpClient)

        ' 送信を開始
        Dim data() As Byte = System.Text.Encoding.UTF8.GetBytes(txtSENDMSG)

        ' UdpClient インスタンスが確実に非 null であることを保証
        If udpClient Is Nothing Then
            udpClient = New UdpClient()
        End If

        ' Send completion is handled in SendCallback; the reply arrives separately through
        ' ReceiveCallback.
        udpClient.BeginSend(data, data.Length, "localhost", 2002, New AsyncCallback(AddressOf SendCallback), udpClient)


    End Sub


    ''' <summary>
    ''' データを受信した時のコールバック関数
    ''' </summary>
    ''' <param name="ar">非同期操作の状態を示すインスタンス</param>
    Private Sub ReceiveCallback(ByVal ar As IAsyncResult)
        ' Runs on a socket thread, not the UI thread. A SocketException re-arms the receive and
        ' waits for the next datagram; ObjectDisposedException means a new send or FormClosing
        ' closed this client, so listening stops.
        Try
            'AsyncStateプロパティに位置しているUdpClientを取得
            Dim udpSockClient As UdpClient = CType(ar.AsyncState, UdpClient)

            'データを受信
            Dim senderEP As IPEndPoint = Nothing
            Dim receiveBytes() As Byte

            Try
                receiveBytes = udpSockClient.EndReceive(ar, senderEP)
            Catch ex As System.Net.Sockets.SocketException
                Console.WriteLine("受信エラー({0}/{1})", ex.Message, ex.ErrorCode)
                udpSockClient.BeginReceive(New AsyncCallback(AddressOf ReceiveCallback), udpSockClient)
                Exit Sub
            Catch ex As ObjectDisposedException
                'すでに閉じている時は終了
                Console.WriteLine("Socketは閉じられています。")
                Exit Sub
            End Try

            ' Decoded as UTF-8 to match the send side, then handed to ShowReceivedString on the UI
            ' thread through BeginInvoke before the receive is re-armed.
            Dim receiveMsg As String = System.Text.Encoding.UTF8.GetString(receiveBytes)

            'UIスレッドと同期
            txtINDATA.BeginInvoke(New Action(Of String)(AddressOf ShowReceivedString), receiveMsg)

            '再びUdpClientを開始する
            udpSockClient.BeginReceive(New AsyncCallback(AddressOf ReceiveCallback), udpSockClient)

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Runs on the UI thread. A reply begins with the four-character code it answers, and
    ''' characters 5-6 are "OK" on success; "(21)OK" sets OK and closes the form.
    ''' </summary>
    Private Sub ShowReceivedString(ByVal str As String)

        Dim NYUKIN_KEKA As String
        Dim ERR_MSG As String

        If Mid(str, 5, 2) = "OK" Then
            NYUKIN_KEKA = Mid(str, 1, 4)
            Select Case NYUKIN_KEKA
                Case "(20)"
                    SYS_CTLTRM_RET = "OK"

                    CASH_FORM_END = 1

                    Me.Close()
                Case "(21)"
                    SYS_CTLTRM_RET = "OK"

                    CASH_FORM_END = 1

                    Me.Close()
            End Select
        Else
            ' Error text starts at character 7, so "(21)NG114 ..." yields "114 ...".
            ERR_MSG = Mid(str, 7)
            NYUKIN_KEKA = Mid(str, 1, 4)
            Select Case NYUKIN_KEKA
                Case "(20)", "(21)"
                    frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"

                    ' Error text beginning with "114" gets wording that asks for a new operation,
                    ' worded differently for bank payout; any other text gets a generic failure
                    ' line with GRY_EMSG as the second line.
                    If Mid(ERR_MSG, 1, 3) = "114" Then
                        frm91KAKUNIN_MSG1 = ERR_MSG
                        If SYS_CTL_SYUKIN = "出金（銀行）" Then
                            frm91KAKUNIN_MSG2 = "この操作を中止しますので、出金可能な金種と枚数を"
                            frm91KAKUNIN_MSG3 = "指定して、操作してください。"
                        Else
                            frm91KAKUNIN_MSG2 = "この操作を中止しますので、不足した釣銭を補充後に"
                            frm91KAKUNIN_MSG3 = "もう一度、操作してください。"
                        End If
                    Else
                        frm91KAKUNIN_MSG1 = "出金処理に失敗しました。"
                        frm91KAKUNIN_MSG2 = GRY_EMSG
                        frm91KAKUNIN_MSG3 = ""
                    End If

                    ' The error dialog is modal, so the form closes with ERROR only after the
                    ' operator dismisses it.
                    SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                    Dim frm As Form = New frm01BACKFORM()
                    frm.ShowDialog()

                    btnHENKIN.Enabled = True
                    btnCANCEL.Enabled = True

                    SYS_CTLTRM_RET = "ERROR"

                    '画面終了ステータス
                    CASH_FORM_END = 1

                    Me.Close()
                ' "(99)" reports a failed machine connection and ends the screen with ERROR; a
                ' reply with any other code, success or not, changes nothing and leaves the form
                ' open.
                Case "(99)"
                    frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"
                    frm91KAKUNIN_MSG1 = "自動釣銭機との接続に失敗しました。"
                    frm91KAKUNIN_MSG2 = "電源が入っているか、パソコンとの接続ケーブルが"
                    frm91KAKUNIN_MSG3 = "外れていないかを確認して下さい。"

                    SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                    Dim frmERR As Form = New frm01BACKFORM()
                    frmERR.ShowDialog()

                    SYS_CTLTRM_RET = "ERROR"

                    '画面終了ステータス
                    CASH_FORM_END = 1

                    Me.Close()
            End Select
        End If

    End Sub
    ''' <summary>
    ''' データを送信した時のコールバック関数
    ''' </summary>
    ''' <param name="ar">非同期操作の状態を示すインスタンス</param>
    Private Sub SendCallback(ByVal ar As IAsyncResult)
        ' Completes the asynchronous send; failures are only written to the console, so a lost
        ' send shows up as no reply rather than an error dialog.
        Dim udpClientub As UdpClient = CType(ar.AsyncState, UdpClient)

        Try
            udpClientub.EndSend(ar)
        Catch ex As SocketException
            Console.WriteLine("送信エラー({0}/{1})", ex.Message, ex.ErrorCode)
        Catch ex As ObjectDisposedException
            'すでに閉じている時
            Console.WriteLine("Socketは閉じられています。")
        End Try

    End Sub

End Class
