''' <summary>
''' Lets the user set how many pieces of each of ten denominations make up the base change fund, and
''' shows each row's amount and the overall total. On load the form links its ten denomination
''' labels, count boxes and amount labels into parallel arrays. It then fills the counts from
''' D_TURI_TB(0..9).D0020 and computes the totals, and every later recalculation walks the same
''' arrays by index. Confirming validates the counts, writes them back into D_TURI_TB, saves them
''' through D_TURI_UPD and returns "OK" in SYS_BLACKBACK_RET. Cancelling returns "CANCEL" and leaves
''' D_TURI_TB unchanged. SYS_FORM_NAME names this form while it is open and is restored from
''' SYS_FORM_NAME_SAV2 on closing.
''' </summary>
Public Class frm04釣銭準備金基準登録

    ''' <summary>
    ''' Index i of lblKINSYU, txtMAISU2 and lblKINGAKU2 is the same row, and the text of the
    ''' lblKINSYU label is read as that row's unit value in every amount calculation.
    ''' </summary>
    Dim lblKINSYU() As Label
    Dim txtMAISU2() As TextBox
    Dim lblKINGAKU2() As Label
    Dim intNYUKIN_SUMI As Integer
    Dim CASH_FORM_END As Integer
    ''' <summary>
    ''' Recalculation on text change runs only while START_KUBUN is 0, which is the field's default
    ''' value.
    ''' </summary>
    Dim START_KUBUN As Integer
    Dim TOTAL_KUBUN As Integer

    Private Sub frm04釣銭準備金基準額_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '----------------------------------------------------------------------------------------------
        ' ＩＢ、小さな画面用  frm04釣銭準備金基準額
        '----------------------------------------------------------------------------------------------
        Try
            '編集系子画面の場合
            If SYS_BAI_RITSU <> 1.0# Then
                ' When the scale factor is not 1, both button images are enlarged by it before the
                ' form is resized relative to frm00MAIN.
                Me.btnCANCEL.Image = Magnify(Me.btnCANCEL.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnKAKUTEI.Image = Magnify(Me.btnKAKUTEI.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Call resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
            End If

            ' The caller's form name is saved here and put back in ME_FormClosing, so
            ' SYS_FORM_NAME points at this form only while it is open.
            SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
            SYS_FORM_NAME = Me.Name
            If M_SYSF_TB(15).PARA1 = "1" Then
                Me.TopMost = True
            End If

            ' The arrays must exist before the loop below indexes txtMAISU2, and the TextChanged
            ' handlers attached there fire as each count is filled in.
            Call HAIRETSU_SETTEI()

            For INT_COUNTER As Integer = 0 To 9
                ' Format "#" turns a count of 0 into an empty box, so 0 shows as "" and 15 as
                ' "15"; confirming maps an empty box back to 0.
                Me.txtMAISU2(INT_COUNTER).Text = D_TURI_TB(INT_COUNTER).D0020.ToString("#")
            Next
            GOUKEI_KEISAN()
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
            intNYUKIN_SUMI = 0
            TOTAL_KUBUN = 0
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "frm04釣銭準備金基準額_Load", ex.Message)
        End Try

    End Sub
    Private Sub ME_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub

    Private Sub HAIRETSU_SETTEI()
        '----------------------------------------------------------------------------
        ' 機能：配列への各コントロールオブジェクトの登録
        '----------------------------------------------------------------------------
        '  19/10/17  標準化時に作成。
        '
        Try

            ' ReDim(10) creates eleven slots, but only slots 0 to 9 are filled, and every loop in
            ' the form stops at 9.
            ReDim Me.lblKINSYU(10)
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
            ReDim Me.txtMAISU2(10)
            txtMAISU2(0) = txtMAISU_0
            txtMAISU2(1) = txtMAISU_1
            txtMAISU2(2) = txtMAISU_2
            txtMAISU2(3) = txtMAISU_3
            txtMAISU2(4) = txtMAISU_4
            txtMAISU2(5) = txtMAISU_5
            txtMAISU2(6) = txtMAISU_6
            txtMAISU2(7) = txtMAISU_7
            txtMAISU2(8) = txtMAISU_8
            txtMAISU2(9) = txtMAISU_9
            ReDim Me.lblKINGAKU2(10)
            lblKINGAKU2(0) = lblKINGAKU2_0
            lblKINGAKU2(1) = lblKINGAKU2_1
            lblKINGAKU2(2) = lblKINGAKU2_2
            lblKINGAKU2(3) = lblKINGAKU2_3
            lblKINGAKU2(4) = lblKINGAKU2_4
            lblKINGAKU2(5) = lblKINGAKU2_5
            lblKINGAKU2(6) = lblKINGAKU2_6
            lblKINGAKU2(7) = lblKINGAKU2_7
            lblKINGAKU2(8) = lblKINGAKU2_8
            lblKINGAKU2(9) = lblKINGAKU2_9

            For INT_COUNTER As Integer = 0 To 9
                ' An empty ContextMenu replaces the text box's default menu, so right-clicking a
                ' count offers no menu items.
                txtMAISU2(INT_COUNTER).ContextMenu = New ContextMenu
            Next

            For INT_COUNTER As Integer = 0 To 9
                ' One shared handler per event serves all ten boxes, and txtMAISU_KeyPress finds
                ' the row by comparing sender with the array.
                AddHandler txtMAISU2(INT_COUNTER).KeyPress, AddressOf txtMAISU_KeyPress
                AddHandler txtMAISU2(INT_COUNTER).TextChanged, AddressOf txtMAISU_TextChanged
                AddHandler txtMAISU2(INT_COUNTER).PreviewKeyDown, AddressOf txtMAISU_PreviewKeyDown
            Next
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "HAIRETSU_SETTEI", ex.Message)
        End Try
    End Sub

    Private Sub frm04釣銭準備金基準登録_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' Escape cancels, and the keypad plus key or F12 confirms; both work by calling the button
        ' handlers directly.
        Select Case e.KeyData
            Case Keys.Escape
                Call btnCANCEL_Click(sender, e)
            Case Keys.Add, Keys.F12
                Call btnKAKUTEI_Click(sender, e)
        End Select

    End Sub

    ''' <summary>
    ''' Each row's amount is its denomination times its count: a 500 label with 20 pieces gives
    ''' 10000, shown as "10,000". An empty count gives 0, which the row format shows as blank while
    ''' the total format shows "0". Non-numeric text or a result beyond Integer range raises an
    ''' exception that goes to ERROR_MESSAGE and leaves the later rows unrefreshed.
    ''' </summary>
    Private Sub GOUKEI_KEISAN()
        Dim SUM_DBL As Integer
        Dim INT_COUNTER As Integer
        Dim KIN1_INT As Integer

        Try

            SUM_DBL = 0
            For INT_COUNTER = 0 To 9
                KIN1_INT = 0
                If txtMAISU2(INT_COUNTER).Text <> "" Then
                    KIN1_INT = CInt(lblKINSYU(INT_COUNTER).Text) * CInt(txtMAISU2(INT_COUNTER).Text)
                End If
                lblKINGAKU2(INT_COUNTER).Text = Format(KIN1_INT, "###,###,###")
                SUM_DBL = SUM_DBL + KIN1_INT
            Next INT_COUNTER

            lblKINSYUKEI.Text = Format(SUM_DBL, "###,###,##0")

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "GOUKEI_KEISAN", ex.Message)
        End Try

    End Sub

    Private Sub txtMAISU_PreviewKeyDown(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs)
        '----------------------------------------------------------------------------
        ' 機能：キープレビューダウンイベント
        '        (IBタブレット対応)
        '----------------------------------------------------------------------------
    End Sub

    Private Sub txtMAISU_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Dim iNo As Short

        Try
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

            For iNo = 0 To 9
                ' This finds the row of the box that raised the event, so that Enter and "/" can
                ' move to the neighbouring rows.
                If txtMAISU2(iNo).Equals(sender) Then

                    Select Case e.KeyChar
                        ' Digits and backspace pass through unchanged; every other key falls to
                        ' Case Else and is swallowed by setting Handled.
                        Case ChrW(Keys.D0) To ChrW(Keys.D9), Chr(8)
                        Case Chr(Keys.Enter)
                            e.Handled = True
                            ' Enter moves to the next row and selects its text, so typing replaces
                            ' the old count; on the last row it moves to the confirm button
                            ' instead.
                            If iNo < 9 Then
                                txtMAISU2(iNo + 1).Focus()
                                txtMAISU2(iNo + 1).SelectAll()
                            Else
                                Me.btnKAKUTEI.Focus()
                            End If
                        Case "/"c
                            e.Handled = True
                            ' A slash moves back one row, and on the first row it is simply
                            ' swallowed.
                            If iNo > 0 Then
                                txtMAISU2(iNo - 1).Focus()
                                txtMAISU2(iNo - 1).SelectAll()
                            End If
                        Case Else
                            e.Handled = True
                    End Select
                    Exit For
                End If
            Next iNo

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "txtMAISU_KeyPress", ex.Message)
        End Try
    End Sub

    Private Sub txtMAISU_TextChanged(ByVal sender As Object, ByVal e As EventArgs)

        If START_KUBUN = 0 Then
            Call GOUKEI_KEISAN()
        End If

    End Sub

    Private Sub btnKAKUTEI_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnKAKUTEI.Click

        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        Dim MAISU_SHT As Short
        For INT_COUNTER As Integer = 0 To 9
            ' Every non-empty count must parse as a Short before anything is written, so a bad
            ' entry leaves D_TURI_TB untouched and puts the focus on the offending box.
            If txtMAISU2(INT_COUNTER).Text <> "" AndAlso Not Short.TryParse(txtMAISU2(INT_COUNTER).Text, MAISU_SHT) Then
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "枚数は数字で入力してください", True)
                txtMAISU2(INT_COUNTER).Focus()
                txtMAISU2(INT_COUNTER).SelectAll()
                Exit Sub
            End If
        Next INT_COUNTER

        For INT_COUNTER As Integer = 0 To 9
            If txtMAISU2(INT_COUNTER).Text = "" Then
                ' An empty box is stored as 0, and the earlier check guarantees that CShort
                ' succeeds on any other text.
                D_TURI_TB(INT_COUNTER).D0020 = 0
            Else
                D_TURI_TB(INT_COUNTER).D0020 = CShort(txtMAISU2(INT_COUNTER).Text)
            End If
        Next INT_COUNTER

        '釣銭準備金登録マスタ更新
        If D_TURI_UPD() = False Then
            ' When D_TURI_UPD fails, the form stays open with a message, although D_TURI_TB
            ' already holds the new counts.
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "釣銭準備金登録マスタの更新に失敗しました", True)
            Exit Sub
        End If

        ' 終了
        SYS_BLACKBACK_RET = "OK"
        ' SYS_BLACKBACK_RET tells the opener whether the dialog ended with "OK" or "CANCEL".
        Me.Close()

    End Sub

    Private Sub btnCANCEL_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCANCEL.Click
        ' 終了
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        ' Cancel returns without copying any text into D_TURI_TB, so the in-memory table keeps the
        ' values it had when the form loaded.
        SYS_BLACKBACK_RET = "CANCEL"
        Me.Close()
    End Sub

    ''' <summary>
    ''' This repeats the calculation in GOUKEI_KEISAN whenever any of the ten count boxes loses
    ''' focus, but it runs without the START_KUBUN check.
    ''' </summary>
    Private Sub txtMAISU_0_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMAISU_6.LostFocus, txtMAISU_9.LostFocus, txtMAISU_8.LostFocus, txtMAISU_7.LostFocus, txtMAISU_5.LostFocus, txtMAISU_4.LostFocus, txtMAISU_3.LostFocus, txtMAISU_2.LostFocus, txtMAISU_1.LostFocus, txtMAISU_0.LostFocus

        Try
            ' 合計計算

            Dim SUM_DBL As Integer
            Dim INT_COUNTER As Integer
            Dim KIN1_INT As Integer

            SUM_DBL = 0
            For INT_COUNTER = 0 To 9
                KIN1_INT = 0
                If txtMAISU2(INT_COUNTER).Text <> "" Then
                    KIN1_INT = CInt(lblKINSYU(INT_COUNTER).Text) * CInt(txtMAISU2(INT_COUNTER).Text)
                End If
                lblKINGAKU2(INT_COUNTER).Text = Format(KIN1_INT, "###,###,###")
                SUM_DBL = SUM_DBL + KIN1_INT
            Next INT_COUNTER

            lblKINSYUKEI.Text = Format(SUM_DBL, "###,###,##0")

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "txtMAISU_0_LostFocus", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Opens help for this screen, passing the title text and the key "H04".
    ''' </summary>
    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        '----------------------------------------------------------------------------
        ' ヘルプボタンクリック処理
        '----------------------------------------------------------------------------
        Call HELP_GAMEN(lblTITLE.Text, "H04")
    End Sub
End Class
