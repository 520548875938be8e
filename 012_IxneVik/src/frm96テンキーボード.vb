''' <summary>
''' Shows an on-screen numeric keypad dialog whose behaviour is chosen by the shared SYS_TENKEY_KBN
''' value: points, payment amount, month-day, staff, password, calculator, or a caption-only entry.
''' The caller preloads SYS_TENKEY_VAL and SYS_TENKEY_MAX. The dialog hands back the typed text in
''' SYS_TENKEY_VAL, with SYS_TENKEY_RET set to "Enter" or "Cancel" before closing. Load sets
''' captions, relabels the extra keys and wires the ten digit buttons to one handler. The digit,
''' 万券/千券/00 and operator handlers share intMANKEN, intCLRKBN, strKEISAN and dblGOUKEI, so each
''' press depends on what earlier presses left there.
''' </summary>
Public Class frm96テンキーボード

    'テンキー配列
    Dim btnTENKEY() As Button

    Dim intTENKEY As Integer

    ''' <summary>
    ''' Ten-thousand base set by a 万券 press, for example 30000 after typing 3. While it is above
    ''' zero, digit presses fill in the part below it instead of appending to the whole number.
    ''' </summary>
    Dim intMANKEN As Integer
    ''' <summary>
    ''' Thousand-unit amount produced by the 千券 key and copied into the input box.
    ''' </summary>
    Dim intSENKEN As Integer
    ''' <summary>
    ''' Calculator left operand and running result: the operator keys load it from the box, and
    ''' DENTAKU_KEISAN folds the next entered number into it.
    ''' </summary>
    Dim dblGOUKEI As Double

    'クリア区分 （0：処理不要、1：次にクリア）
    Dim intCLRKBN As Integer
    ''' <summary>
    ''' Pending calculator operator ("+", "-", "*" or "/"). Empty means no operation is waiting, so
    ''' = and the operator keys skip DENTAKU_KEISAN.
    ''' </summary>
    Dim strKEISAN As String

    Private Sub frm96テンキーボード_Load(sender As Object, e As EventArgs) Handles Me.Load
        '***************************************************************
        '処理概要　：初期処理
        '***************************************************************

        '-------------------------------------------------------
        'レイアウト設定
        '-------------------------------------------------------
        Call setResizeMode(M_SYSF_TB(07).PARA1, M_SYSF_TB(07).PARA2, 768, 1366, 0, 0, M_SYSF_TB(07).PARA4, M_SYSF_TB(07).PARA3)        'レイアウト設定

        ' The size before scaling is kept and passed to resizeForm along with the form, after the
        ' form itself has been enlarged by SYS_BAI_RITSU.
        Dim tmpHight As Integer = Me.Height                                                 'レイアウト設定
        Dim tmpWidth As Integer = Me.Width                                                  'レイアウト設定

        Me.Height = tmpHight * SYS_BAI_RITSU                                                'レイアウト設定
        Me.Width = tmpWidth * SYS_BAI_RITSU                                                 'レイアウト設定

        Call resizeForm(Nothing, Me, tmpHight, tmpWidth)                                    'レイアウト設定

        Me.Top = 0
        ' Pins the dialog to the top edge with its right side at the x position
        ' M_SYSF_TB(07).PARA3.
        Me.Left = M_SYSF_TB(07).PARA3 - Me.Width

        lblERRMSG.Text = ""
        lblERRMSG.Visible = False

        lblINPUT_GUIDE.Text = SYS_TENKEY_MSG

        lblCOMMNT.Visible = False

        '********************************
        '万券ボタン制御
        '********************************

        btnMANKEN.Text = ""

        ' Each mode relabels the multipurpose keys. btnMANKEN starts blank, and its click handler
        ' matches only "万券", "." and "00", so in modes that leave it blank it does nothing.
        Select Case SYS_TENKEY_KBN

            Case "使用ポイント"

                lblCOMMNT.Visible = True                                                        'レイアウト設定
                lblCOMMNT.Height = 120
                lblCOMMNT.Text = ""
                lblCOMMNT.Text &= "現在ポイント： " & SYS_TENKEY_MAX & " ポイント"           'v1.10

            Case "お支払金額"
                btnMANKEN.Text = "万券"

            Case "月日"

                lblCOMMNT.Visible = True                                                        'レイアウト設定
                lblCOMMNT.Height = 120
                lblCOMMNT.Text = ""
                lblCOMMNT.Text &= "月と日を連続した数字で入力してください。" & vbCrLf
                lblCOMMNT.Text &= "日は必ず２桁で入力してください。" & vbCrLf
                lblCOMMNT.Text &= "【例】" & vbCrLf
                lblCOMMNT.Text &= "　3月1日 → 301　10月15日 → 1015"

            Case "担当者"

            Case "パスワード"

                txtINDATA.PasswordChar = "*"

            Case "電卓"

                'v1.10
                btnMANKEN.Text = "."
                btnMANKEN.Font = btnTENKEY0.Font

                btnCLEAR.Text = "ＡＣ"
                btnCLEAR.Font = btnCANCEL.Font

                btnENTER.Text = "="
                btnENTER.BackColor = Color.OrangeRed

                pnlDENTAKU.Top = lblCOMMNT.Top
                pnlDENTAKU.Visible = True


            Case Else

                ' Mid(…, 4) skips the third character, so 支払 plus any one character plus 現金
                ' selects the cash layout. A 支払 caption with any other tail keeps btnMANKEN blank.
                If Mid(SYS_TENKEY_KBN, 1, 2) = "支払" Then

                    If Mid(SYS_TENKEY_KBN, 4) = "現金" Then

                        btnMANKEN.Text = "万券"

                        ' PARA4 picks the cash keypad: "1" adds a 千券 key beside 万券, "2" swaps 万券
                        ' for 00, and "3" shows 00 plus 万券 on the second key. In layouts 1 and 3
                        ' the Enter key is moved and shortened while btnSENKEN is shown.
                        Select Case M_SYSF_TB(17).PARA4

                            Case "1"

                                btnENTER.Top = 420          'レイアウト設定
                                btnENTER.Height = 72


                                btnSENKEN.Text = "千券"
                                btnSENKEN.Visible = True


                            Case "2"

                                btnMANKEN.Text = "00"

                            Case "3"

                                btnENTER.Top = 420          'レイアウト設定
                                btnENTER.Height = 72

                                btnMANKEN.Text = "00"

                                btnSENKEN.Text = "万券"
                                btnSENKEN.Visible = True

                        End Select

                    End If

                Else

                    btnMANKEN.Text = "00"

                End If

                lblCOMMNT.Visible = True
                lblCOMMNT.Height = 80                              'レイアウト設定

                lblCOMMNT.Text = SYS_TENKEY_KBN

        End Select

        intMANKEN = 0
        intCLRKBN = 0
        strKEISAN = ""

        ' Preloads the caller's value. While SYS_TENKEY_VAL stays non-empty, the first digit press
        ' wipes it instead of appending; 万券/千券 presses clear SYS_TENKEY_VAL and keep the text.
        txtINDATA.Text = SYS_TENKEY_VAL

        '-------------------------------------------------------
        '共通変数設定（テンキー情報）
        '-------------------------------------------------------
        ReDim btnTENKEY(10)

        btnTENKEY(0) = btnTENKEY0
        btnTENKEY(1) = btnTENKEY1
        btnTENKEY(2) = btnTENKEY2
        btnTENKEY(3) = btnTENKEY3
        btnTENKEY(4) = btnTENKEY4
        btnTENKEY(5) = btnTENKEY5
        btnTENKEY(6) = btnTENKEY6
        btnTENKEY(7) = btnTENKEY7
        btnTENKEY(8) = btnTENKEY8
        btnTENKEY(9) = btnTENKEY9

        ' Indices 0–9 map each button to its digit, so btnTENKEY_Click finds the digit by matching
        ' sender against this array.
        For intTENKEY As Integer = 0 To 9
            AddHandler btnTENKEY(intTENKEY).Click, AddressOf btnTENKEY_Click
        Next

        ' Moves btnFOCUS far below the visible area so it stays out of sight.
        btnFOCUS.Top = 2000

    End Sub

    Private Sub btnTENKEY_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        '***************************************************************
        '処理概要　：テンキーボタン押下
        '***************************************************************

        Try

            txtINDATA.Focus()

            ' The loop index is the digit: the button that equals sender supplies the character
            ' appended below.
            For intTENKEY As Integer = 0 To 9

                If btnTENKEY(intTENKEY).Equals(sender) Then

                    If SYS_TENKEY_VAL <> "" Then
                        SYS_TENKEY_VAL = ""
                        txtINDATA.Text = ""
                    End If

                    'v1.5mod ---------------------------------------
                    If txtINDATA.Text <> "" AndAlso intMANKEN > 0 AndAlso CInt(txtINDATA.Text) >= intMANKEN Then

                        Dim val As String

                        val = CStr(CInt(txtINDATA.Text) - intMANKEN)

                        val = val & CStr(intTENKEY)
                        txtINDATA.Text = CStr(intMANKEN + CInt(val))

                        ' Returns early and skips the calculator key updates below. In calculator
                        ' mode btnMANKEN reads "." and btnSENKEN is hidden, so intMANKEN stays at
                        ' its load value of zero there.
                        Exit Sub

                    Else

                        ' The operator keys and DENTAKU_KEISAN leave intCLRKBN = 1, so the first
                        ' digit after them starts a fresh number rather than extending the result.
                        If intCLRKBN = 1 Then
                            intCLRKBN = 0
                            txtINDATA.Text = ""
                        End If
                        '------------------------------------------------

                        txtINDATA.Text &= CStr(intTENKEY)
                        txtINDATA.Focus()

                        txtINDATA.SelectionLength = 0                           '選択長さ
                        txtINDATA.SelectionStart = txtINDATA.Text.Length        '選択開始位置

                    End If

                    'v10 接続比較 
                    If SYS_TENKEY_KBN = "電卓" Then
                        btnCLEAR.Text = "Ｃ"
                        ' Once a digit is typed, the clear key becomes "C", which clears only the
                        ' entry and keeps dblGOUKEI.
                        btnCAL_COLOR_SET(0)
                    End If

                    Exit For

                End If

            Next intTENKEY

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Paints the pending operator key white and the rest OrangeRed. Values 1 to 4 map to +, −, ×,
    ''' ÷ as the btnCAL handlers pass them, and 0 clears every highlight.
    ''' </summary>
    Private Sub btnCAL_COLOR_SET(intKUBUN As Integer)

        btnCAL1.BackColor = Color.OrangeRed
        btnCAL2.BackColor = Color.OrangeRed
        btnCAL3.BackColor = Color.OrangeRed
        btnCAL4.BackColor = Color.OrangeRed

        Select Case intKUBUN
            Case 1
                btnCAL1.BackColor = Color.White
            Case 2
                btnCAL2.BackColor = Color.White
            Case 3
                btnCAL3.BackColor = Color.White
            Case 4
                btnCAL4.BackColor = Color.White
        End Select

    End Sub
    Private Sub btnENTER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnENTER.Click
        '***************************************************************
        '処理概要　：決定ボタン押下
        '***************************************************************

        lblERRMSG.Text = ""
        lblERRMSG.Visible = False

        Select Case SYS_TENKEY_KBN

            Case "電卓"

                ' = only evaluates when an operator is pending and a new operand has been typed
                ' (intCLRKBN back to 0). Otherwise it does nothing, and calculator mode never
                ' returns a value through Enter.
                If intCLRKBN = 0 AndAlso strKEISAN <> "" Then
                    DENTAKU_KEISAN()
                    Exit Sub
                End If

            Case Else

                ' An empty entry is returned as "0" rather than an empty string.
                If txtINDATA.Text = "" Then
                    SYS_TENKEY_VAL = "0"
                ElseIf SYS_TENKEY_MAX <> 0 Then
                    If SYS_TENKEY_MAX < CDbl(txtINDATA.Text) Then
                        Select Case SYS_TENKEY_KBN
                            Case "使用ポイント"
                                lblERRMSG.Text = "入力値が現在ポイントを超えています。"
                            Case Else
                                lblERRMSG.Text = "入力値が上限値を超えています。"
                        End Select

                        lblERRMSG.Visible = True
                        Exit Sub
                    End If
                    SYS_TENKEY_VAL = txtINDATA.Text
                Else
                    SYS_TENKEY_VAL = txtINDATA.Text
                End If

                '呼出元へ返値を設定
                SYS_TENKEY_RET = "Enter"

                Me.Close()

        End Select

    End Sub

    ''' <summary>
    ''' Applies the pending operator with dblGOUKEI as the left operand and the displayed number as
    ''' the right, then shows the result. Operators evaluate strictly left to right: 2 + 3 × 4 =
    ''' gives 5 at the × press and 20 at =.
    ''' </summary>
    Private Sub DENTAKU_KEISAN()

        ' A non-numeric display leaves dblGOUKEI untouched, but the pending operator is still
        ' dropped below.
        If IsNumeric(txtINDATA.Text) Then

            Select Case strKEISAN
                Case "+"
                    dblGOUKEI += CDbl(txtINDATA.Text)
                    txtINDATA.Text = CStr(dblGOUKEI)

                Case "-"
                    dblGOUKEI -= CDbl(txtINDATA.Text)
                    txtINDATA.Text = CStr(dblGOUKEI)
                Case "*"
                    dblGOUKEI *= CDbl(txtINDATA.Text)
                    txtINDATA.Text = CStr(dblGOUKEI)
                Case "/"
                    dblGOUKEI /= CDbl(txtINDATA.Text)
                    txtINDATA.Text = dblGOUKEI.ToString
                    ' Keeps the first 12 characters of long quotients not shown in exponent form,
                    ' for example 10/3 → "3.3333333333".
                    If Not txtINDATA.Text.Contains("E") Then txtINDATA.Text = Mid(txtINDATA.Text, 1, 12)
            End Select
        End If
        ' Clearing the operator and setting intCLRKBN = 1 makes a repeated = do nothing and makes
        ' the next digit start a new number.
        strKEISAN = ""
        intCLRKBN = 1
    End Sub

    Private Sub btnCANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCANCEL.Click
        '***************************************************************
        '処理概要　：キャンセルボタン押下
        '***************************************************************

        SYS_TENKEY_VAL = ""

        '呼出元へ返値を設定
        SYS_TENKEY_RET = "Cancel"

        Me.Close()

    End Sub
    Private Sub btnCLEAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCLEAR.Click
        '***************************************************************
        '処理概要　：入力値クリアボタン押下
        '***************************************************************

        Select Case SYS_TENKEY_KBN
            Case "電卓"
                ' Pressing Ｃ relabels the key ＡＣ, so a second press in a row also drops dblGOUKEI
                ' and the pending operator.
                Select Case btnCLEAR.Text
                    Case "ＡＣ"
                        txtINDATA.Text = ""
                        dblGOUKEI = 0
                        strKEISAN = ""
                        btnCAL_COLOR_SET(0)

                    Case "Ｃ"
                        txtINDATA.Text = ""
                        btnCLEAR.Text = "ＡＣ"
                End Select
            Case Else
                txtINDATA.Focus()
                txtINDATA.Text = ""
                ' Resetting intMANKEN ends base-plus-remainder entry, so later digits append
                ' normally.
                intMANKEN = 0
        End Select

    End Sub
    Private Sub btnMANKEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMANKEN.Click
        '***************************************************************
        '処理概要　：万券ボタン押下
        '***************************************************************

        txtINDATA.Focus()
        ' Clearing SYS_TENKEY_VAL stops the next digit press from wiping the amount built here.
        SYS_TENKEY_VAL = ""

        Select Case btnMANKEN.Text

            Case "万券"

                ' A prefix is scaled by 10000: "3" gives 30000 and "125" gives 1250000. Four or
                ' more characters only beep, leaving intMANKEN unchanged, and the box is then set
                ' to whatever intMANKEN already holds.
                If txtINDATA.Text = "" Then
                    intMANKEN = 10000
                ElseIf txtINDATA.Text.Length < 4 Then
                    intMANKEN = CInt(txtINDATA.Text & "0000")
                Else
                    Call SPKBEEP(5)                             '1秒 1.0kHz 効果音
                End If
                txtINDATA.Text = CStr(intMANKEN)

                txtINDATA.Focus()
                txtINDATA.SelectionLength = 0           '選択長さ
                txtINDATA.SelectionStart = txtINDATA.Text.Length        '選択開始位置

            Case "."
                ' After a result or operator press, the decimal point starts a new number. An
                ' empty box becomes "0.", and IsNumeric rejects a second point, so "1.5" stays as
                ' it is.
                If intCLRKBN = 1 Then
                    intCLRKBN = 0
                    txtINDATA.Text = ""
                End If
                If txtINDATA.Text = "" Then txtINDATA.Text = "0"
                If IsNumeric(txtINDATA.Text & ".") Then
                    txtINDATA.Text &= "."
                    txtINDATA.Focus()
                    txtINDATA.SelectionLength = 0           '選択長さ
                    txtINDATA.SelectionStart = txtINDATA.Text.Length        '選択開始位置

                End If

            Case "00"
                ' Appends two zeros to whatever is shown, so "12" becomes "1200".
                txtINDATA.Text &= "00"

                txtINDATA.Focus()
                txtINDATA.SelectionLength = 0           '選択長さ
                txtINDATA.SelectionStart = txtINDATA.Text.Length        '選択開始位置

        End Select

    End Sub

    Private Sub btnSENKEN_Click(sender As Object, e As EventArgs) Handles btnSENKEN.Click
        '***************************************************************
        '処理概要　：千券ボタン押下
        '***************************************************************

        txtINDATA.Focus()
        SYS_TENKEY_VAL = ""

        ' 千券 scales by 1000 and accepts at most two leading characters: "25" gives 25000. The 万券
        ' case repeats btnMANKEN's rule for layout 3, where this key carries that caption.
        Select Case btnSENKEN.Text
            Case "千券"

                '«v1.5
                If txtINDATA.Text = "" Then
                    intSENKEN = 1000
                ElseIf txtINDATA.Text.Length < 3 Then
                    intSENKEN = CInt(txtINDATA.Text & "000")
                Else
                    Call SPKBEEP(5)                             '1秒 1.0kHz 効果音
                End If
                '»
                txtINDATA.Text = CStr(intSENKEN)

                txtINDATA.Focus()
                txtINDATA.SelectionLength = 0           '選択長さ
                txtINDATA.SelectionStart = txtINDATA.Text.Length        '選択開始位置

            Case "万券"

                '«v1.5
                If txtINDATA.Text = "" Then
                    intMANKEN = 10000
                ElseIf txtINDATA.Text.Length < 4 Then
                    intMANKEN = CInt(txtINDATA.Text & "0000")
                Else
                    Call SPKBEEP(5)                             '1秒 1.0kHz 効果音
                End If
                '»
                txtINDATA.Text = CStr(intMANKEN)

                txtINDATA.Focus()
                txtINDATA.SelectionLength = 0           '選択長さ
                txtINDATA.SelectionStart = txtINDATA.Text.Length        '選択開始位置

        End Select

    End Sub

    Private Sub txtINDATA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtINDATA.KeyPress
        '***************************************************************
        '処理概要　：テキストボックスがフォーカス中の入力制御
        '***************************************************************
        Select Case e.KeyChar
            ' The physical Enter key goes through the same validation and close path as the
            ' on-screen Enter key.
            Case Chr(Keys.Return)                   'Enterキー
                e.Handled = True
                btnENTER_Click(sender, e)
            Case "."
                e.Handled = True

                Select Case btnMANKEN.Text
                    ' On a 万券 keypad the "." key appends four zeros, so "3" becomes "30000".
                    ' Unlike the 万券 button it leaves intMANKEN unchanged, so following digits
                    ' append to the end. In every other mode the point is swallowed.
                    Case "万券"
                        If txtINDATA.Text <> "" Then

                            txtINDATA.Text &= "0000"

                            txtINDATA.Focus()
                            txtINDATA.SelectionLength = 0           '選択長さ
                            txtINDATA.SelectionStart = txtINDATA.Text.Length        '選択開始位置
                        End If
                End Select
            ' Only digits and backspace reach the box; every other character is discarded.
            Case Chr(Keys.D0) To Chr(Keys.D9)       '0～9
                '処理なし
            Case Chr(Keys.Back)                     'backspaceキー
                '処理なし
            Case Else
                e.Handled = True
        End Select
    End Sub


    ''' <summary>
    ''' An operator pressed while another is pending, with a fresh operand typed, first folds that
    ''' operand in. A second operator press in a row only replaces the operator.
    ''' </summary>
    Private Sub btnCAL1_Click(sender As Object, e As EventArgs) Handles btnCAL1.Click

        '***************************************************************
        '処理概要　：＋ボタン押下
        '***************************************************************
        If intCLRKBN = 0 AndAlso strKEISAN <> "" Then
            DENTAKU_KEISAN()
        End If

        strKEISAN = "+"
        btnCAL_COLOR_SET(1)
        ' The displayed value becomes the left operand; it is the new result if DENTAKU_KEISAN
        ' just ran. An empty box keeps the previous dblGOUKEI.
        If txtINDATA.Text <> "" Then dblGOUKEI = CDbl(txtINDATA.Text)
        intCLRKBN = 1

    End Sub

    ''' <summary>
    ''' Same sequence as btnCAL1_Click, using "-" and highlight 2.
    ''' </summary>
    Private Sub btnCAL2_Click(sender As Object, e As EventArgs) Handles btnCAL2.Click

        '***************************************************************
        '処理概要　：―ボタン押下
        '***************************************************************

        If intCLRKBN = 0 AndAlso strKEISAN <> "" Then
            DENTAKU_KEISAN()
        End If

        strKEISAN = "-"
        btnCAL_COLOR_SET(2)
        If txtINDATA.Text <> "" Then dblGOUKEI = CDbl(txtINDATA.Text)
        intCLRKBN = 1

    End Sub

    ''' <summary>
    ''' Same sequence as btnCAL1_Click, using "*" and highlight 3.
    ''' </summary>
    Private Sub btnCAL3_Click(sender As Object, e As EventArgs) Handles btnCAL3.Click
        '***************************************************************
        '処理概要　：×ボタン押下
        '***************************************************************
        If intCLRKBN = 0 AndAlso strKEISAN <> "" Then
            DENTAKU_KEISAN()
        End If

        strKEISAN = "*"
        btnCAL_COLOR_SET(3)
        If txtINDATA.Text <> "" Then dblGOUKEI = CDbl(txtINDATA.Text)
        intCLRKBN = 1

    End Sub

    ''' <summary>
    ''' Same sequence as btnCAL1_Click, using "/" and highlight 4.
    ''' </summary>
    Private Sub btnCAL4_Click(sender As Object, e As EventArgs) Handles btnCAL4.Click
        '***************************************************************
        '処理概要　：÷ボタン押下
        '***************************************************************
        If intCLRKBN = 0 AndAlso strKEISAN <> "" Then
            DENTAKU_KEISAN()
        End If

        strKEISAN = "/"
        btnCAL_COLOR_SET(4)
        If txtINDATA.Text <> "" Then dblGOUKEI = CDbl(txtINDATA.Text)
        intCLRKBN = 1

    End Sub

    ''' <summary>
    ''' Negates the displayed number, so "12" becomes "-12". intCLRKBN is not touched, so after a
    ''' result the next digit still starts a new number.
    ''' </summary>
    Private Sub btnFUGOU_Click(sender As Object, e As EventArgs) Handles btnFUGOU.Click
        '***************************************************************
        '処理概要　：＋／－ボタン押下
        '***************************************************************
        If txtINDATA.Text <> "" Then
            txtINDATA.Text = CDbl(txtINDATA.Text) * -1
        End If

    End Sub

    ''' <summary>
    ''' Divides the displayed number by 100, so "50" becomes "0.5". Like the sign key, it leaves the
    ''' pending operator and intCLRKBN as they were.
    ''' </summary>
    Private Sub btnPARSENT_Click(sender As Object, e As EventArgs) Handles btnPARSENT.Click
        '***************************************************************
        '処理概要　：％ボタン押下
        '***************************************************************
        If txtINDATA.Text <> "" Then
            txtINDATA.Text = CDbl(txtINDATA.Text) / 100
        End If

    End Sub


End Class
