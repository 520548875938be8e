''' <summary>
''' An on-screen half-width kana keyboard form. On load it positions itself from system parameter
''' entry 7 and builds a 50-key button array, saving each key's design-time kana and a small-kana
''' alternative. Each key click appends the key's text, narrowed to half-width, to txtINDATA; the
''' mode buttons relabel all 50 keys from the saved table or from two fixed strings. Confirm or
''' cancel writes SYS_KANAKEY_VAL and SYS_KANAKEY_RET and closes the form, so the caller reads them
''' after closing. Escape cancels; plus or F12 confirms.
''' </summary>
Public Class frm97カナキーボード
    Dim btnKEY() As Button
    Dim strKEY(,) As String
    ''' <summary>
    ''' Each of the 50 characters labels one key, key i taking character i+1; a space leaves that
    ''' key showing a space.
    ''' </summary>
    Dim ABC_TB1 As String = "0pl  9ok  8ijm 7uhn 6ygb 5tfv 4rdc 3esx 2waz 1q   "
    ''' <summary>
    ''' Shifted counterpart of ABC_TB1 in the same key order; the doubled quote is one quote
    ''' character.
    ''' </summary>
    Dim ABC_TB2 As String = " PL  )OK  (IJM 'UHN &YGB %TFV $RDC #ESX ""WAZ !Q   "

    Private Sub frm97カナキーボード_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Centres the form on PARA3 with integer division, e.g. PARA3 1024 and width 800 give Left
        ' 112.
        Me.Left = (CInt(M_SYSF_TB(7).PARA3) - Me.Width) \ 2       '横の表示位置をパラメタから取り出し
        ' Puts the bottom edge 10 pixels above PARA4, e.g. PARA4 768 and height 300 give Top 458.
        Me.Top = CInt(M_SYSF_TB(7).PARA4) - Me.Height - 10        '縦の表示位置をパラメタから取り出し

        KEY_HAIRETSU_SETTEI()   ' キー名称配列設定

    End Sub
    Private Sub KEY_HAIRETSU_SETTEI()
        Dim i As Integer

        ' ボタン配列設定
        ReDim btnKEY(74)
        ' Row 0 holds each key's original label and row 1 its small-kana label; only columns 0 to
        ' 49 are used.
        ReDim strKEY(4, 50)

        ' Array indices are contiguous while designer button numbers skip some; the index, not the
        ' button number, links a key to strKEY columns and to the ABC string positions.
        btnKEY(0) = btnKEY1
        btnKEY(1) = btnKEY2
        btnKEY(2) = btnKEY3
        btnKEY(3) = btnKEY4
        btnKEY(4) = btnKEY5
        btnKEY(5) = btnKEY6
        btnKEY(6) = btnKEY7
        btnKEY(7) = btnKEY8
        btnKEY(8) = btnKEY9
        btnKEY(9) = btnKEY10
        btnKEY(10) = btnKEY11
        btnKEY(11) = btnKEY12
        btnKEY(12) = btnKEY13
        btnKEY(13) = btnKEY14
        btnKEY(14) = btnKEY15
        btnKEY(15) = btnKEY16
        btnKEY(16) = btnKEY17
        btnKEY(17) = btnKEY18
        btnKEY(18) = btnKEY19
        btnKEY(19) = btnKEY20
        btnKEY(20) = btnKEY21
        btnKEY(21) = btnKEY22
        btnKEY(22) = btnKEY23
        btnKEY(23) = btnKEY28
        btnKEY(24) = btnKEY29
        btnKEY(25) = btnKEY31
        btnKEY(26) = btnKEY32
        btnKEY(27) = btnKEY33
        btnKEY(28) = btnKEY34
        btnKEY(29) = btnKEY35
        btnKEY(30) = btnKEY37
        btnKEY(31) = btnKEY38
        btnKEY(32) = btnKEY39
        btnKEY(33) = btnKEY40
        btnKEY(34) = btnKEY41
        btnKEY(35) = btnKEY43
        btnKEY(36) = btnKEY44
        btnKEY(37) = btnKEY45
        btnKEY(38) = btnKEY46
        btnKEY(39) = btnKEY47
        btnKEY(40) = btnKEY49
        btnKEY(41) = btnKEY50
        btnKEY(42) = btnKEY51
        btnKEY(43) = btnKEY52
        btnKEY(44) = btnKEY53
        btnKEY(45) = btnKEY55
        btnKEY(46) = btnKEY56
        btnKEY(47) = btnKEY57
        btnKEY(48) = btnKEY58
        btnKEY(49) = btnKEY59

        For i = 0 To 49
            AddHandler btnKEY(i).Click, AddressOf btnKEY_Click
            ' Captured before any mode change, so it always restores the design-time kana.
            strKEY(0, i) = btnKEY(i).Text
            strKEY(1, i) = ""
        Next

        ' Only these eight keys get small kana; every other key shows empty text in small-kana
        ' mode.
        strKEY(1, 0) = "ｧ"
        strKEY(1, 1) = "ｨ"
        strKEY(1, 2) = "ｩ"
        strKEY(1, 3) = "ｪ"
        strKEY(1, 4) = "ｫ"
        strKEY(1, 35) = "ｬ"
        strKEY(1, 37) = "ｭ"
        strKEY(1, 39) = "ｮ"

        txtINDATA.Text = ""
    End Sub
    '-------------------------------------------------------------------------------
    '   機能        : フォームキーダウン
    '   返り値      : なし
    '   機能説明    :
    '-------------------------------------------------------------------------------
    Private Sub frm97カナキーボード_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Select Case e.KeyData

            Case System.Windows.Forms.Keys.Escape
                ' [ESC] キャンセル
                btnCANCEL_Click(sender, e)

            Case System.Windows.Forms.Keys.Add, System.Windows.Forms.Keys.F12
                ' [+][F12] 確定
                btnKAKUTEI_Click(sender, e)

        End Select
    End Sub


    Private Sub btnKEY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            Dim strWORK As String
            Dim intINDATA_LEN As Integer

            ' The key label is itself the input, so the two editing labels are tested before
            ' appending.
            strWORK = CType(sender, Button).Text

            If strWORK = "全クリア" Then
                txtINDATA.Text = ""
            ElseIf strWORK = "１文字削除" Then
                intINDATA_LEN = txtINDATA.Text.Length
                If intINDATA_LEN > 0 Then
                    txtINDATA.Text = Strings.Left(txtINDATA.Text, intINDATA_LEN - 1)
                End If
            Else
                ' Empty labels, such as unused keys in small-kana mode, add nothing.
                If strWORK <> "" Then
                    ' Narrow turns full-width kana and letters into half-width, so the result is
                    ' always half-width text.
                    txtINDATA.AppendText(StrConv(strWORK, VbStrConv.Narrow))
                End If
            End If

            ' Refocusing and moving the caret to the end keeps following input appended after the
            ' last character.
            txtINDATA.Focus()
            txtINDATA.SelectionLength = 0
            txtINDATA.SelectionStart = txtINDATA.Text.Length

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "btnKEY_Click", ex.Message)
        End Try

    End Sub

    Private Sub btnKANA_Click(sender As Object, e As EventArgs) Handles btnKANA.Click
        Dim i As Integer

        ' The button label shows the mode the next click switches to, and each click swaps label
        ' and key texts together.
        If btnKANA.Text = "カナ小文字" Then
            btnKANA.Text = "カナ文字"
            For i = 0 To 49
                btnKEY(i).Text = strKEY(1, i)
            Next
        Else
            btnKANA.Text = "カナ小文字"
            For i = 0 To 49
                btnKEY(i).Text = strKEY(0, i)
            Next
        End If
    End Sub

    Private Sub btnABC123_Click(sender As Object, e As EventArgs) Handles btnABC123.Click
        Dim i As Integer

        ' Same toggle scheme as the kana button, taking labels from the upper or lower case
        ' string.
        If btnABC123.Text = "ABC#$%" Then
            btnABC123.Text = "abc123"
            For i = 0 To 49
                btnKEY(i).Text = Mid(ABC_TB2, i + 1, 1)
            Next
        Else
            btnABC123.Text = "ABC#$%"
            For i = 0 To 49
                btnKEY(i).Text = Mid(ABC_TB1, i + 1, 1)
            Next
        End If
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click

        ' An empty value paired with Cancel tells the caller nothing was entered.
        SYS_KANAKEY_VAL = ""        ' 押されたボタンの値（リターンコード）:未選択
        SYS_KANAKEY_RET = "Cancel"

        Me.Close()  ' キーボード画面クローズ
    End Sub

    Private Sub btnKAKUTEI_Click(sender As Object, e As EventArgs) Handles btnKAKUTEI.Click
        ' Text is returned as typed, with no check on length or content.
        SYS_KANAKEY_VAL = txtINDATA.Text    ' 入力値（入力値）
        SYS_KANAKEY_RET = "Enter"

        Me.Close()  ' キーボード画面クローズ
    End Sub

    Private Sub btnKEY73_Click(sender As Object, e As EventArgs) Handles btnKEY73.Click    ' データ全クリア
        txtINDATA.Text = ""
    End Sub

    ''' <summary>
    ''' Removes the last character; a one-character text is cleared directly.
    ''' </summary>
    Private Sub btnKEY74_Click(sender As Object, e As EventArgs) Handles btnKEY74.Click
        If txtINDATA.Text <> "" Then
            If txtINDATA.Text.Length = 1 Then
                txtINDATA.Text = ""
            Else
                txtINDATA.Text = Mid(txtINDATA.Text, 1, txtINDATA.Text.Length - 1)
            End If
        End If
    End Sub

    Private Sub btnSPACE_Click(sender As Object, e As EventArgs) Handles btnSPACE.Click
        ' Appends a space without moving the caret or returning focus to the text box.
        txtINDATA.Text += " "           ' スペース文字
    End Sub
End Class
