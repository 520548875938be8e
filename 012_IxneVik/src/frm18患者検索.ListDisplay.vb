' Shows a patient table ten rows per page by filling arrays of labels and barcode marks, and lets
' the user page through it with up and down buttons. Each page change updates intPAGE and then
' calls KANJYA_GAMEN_EDIT to redraw. Dialogs are opened by putting a form name in
' SYS_BLACKBACK_FORM and showing frm01BACKFORM modally. Results come back through shared variables
' such as KAKE_KNJA, SYS_TENKEY_VAL and SYS_KANAKEY_VAL. After barcode setting, the selected
' record is written back into DM_KNJA_TB at DM_KNJA_SEL.
Option Strict Off
Option Explicit On
Partial Public Class frm18患者検索
    Inherits System.Windows.Forms.Form

    '***************************************************************
    '*　処理概要　：　ボタン配列化
    '***************************************************************

    '***************************************************************
    '*　処理概要　：　画面編集
    '***************************************************************
    Private Sub KANJYA_GAMEN_EDIT()
        Dim i As Integer
        Dim intIDX As Integer
        Dim strRETU_H As String

        Try

            ' Shows the current and last page numbers, for example "2 / 5".
            lblPAGE.Text = intPAGE & " / " & intPAGE_MAX

            ' With no records both paging buttons are disabled. Otherwise up is off on the first
            ' page and down is off on the last, so a single page turns both off.
            If DM_KNJA_CNT = 0 Then
                Me.btnUP.Enabled = False
                Me.btnDOWN.Enabled = False
            Else
                If intPAGE = 1 Then
                    Me.btnUP.Enabled = False
                Else
                    Me.btnUP.Enabled = True
                End If

                If intPAGE = intPAGE_MAX Then
                    Me.btnDOWN.Enabled = False
                Else
                    Me.btnDOWN.Enabled = True
                End If
            End If

            ' Each page has ten slots, and slot i shows table index (intPAGE - 1) * 10 + i. For
            ' example, page 3, slot 4 shows index 24.
            For i = 0 To 9
                intIDX = ((intPAGE - 1) * 10 + i)

                ' Slots past DM_KNJA_CNT are blanked instead of filled.
                If intIDX < DM_KNJA_CNT Then
                    ' Numbers from 999000 to 999999 go to the other branch, which shows a "施設"
                    ' row. Every other number is shown as an ordinary patient row.
                    If DM_KNJA_TB(intIDX).D0010 < 999000 Or DM_KNJA_TB(intIDX).D0010 > 999999 Then
                        Me.lblKANJYA(i).Text = DM_KNJA_TB(intIDX).D0030
                        Me.lblKANA(i).Text = DM_KNJA_TB(intIDX).D0020 & " " & DM_KNJA_TB(intIDX).D0021
                        Me.lblKANID(i).Text = ""
                        '20141128 ポイント番号対応 S
                        If DM_KNJA_TB(intIDX).D0120 <> 0 Then
                            ' A nonzero D0120 goes before the number as three zero-padded digits
                            ' in brackets. For example, D0120 = 7 and D0010 = 1234 give "
                            ' 【007】1234", with a leading space.
                            Me.lblKANID(i).Text &= " 【" & DM_KNJA_TB(intIDX).D0120.ToString("D3") & "】"
                        End If
                        Me.lblKANID(i).Text &= CStr(DM_KNJA_TB(intIDX).D0010)
                        '20141128 ポイント番号対応 E
                        Me.lblKANID(i).Visible = True

                        ' Birthday text is a letter chosen from D0060 ("2" T, "3" S, "4" H,
                        ' anything else none), followed by D0061 split into two-character groups.
                        ' For example, "3" and "450312" give "S45.03.12". An empty D0060 leaves
                        ' the label blank.
                        strRETU_H = ""

                        If DM_KNJA_TB(intIDX).D0060 <> "" Then
                            Select Case DM_KNJA_TB(intIDX).D0060
                                Case "2"
                                    strRETU_H = "T"
                                Case "3"
                                    strRETU_H = "S"
                                Case "4"
                                    strRETU_H = "H"
                                Case Else
                            End Select

                            strRETU_H = strRETU_H & Mid(DM_KNJA_TB(intIDX).D0061, 1, 2) & "." & Mid(DM_KNJA_TB(intIDX).D0061, 3, 2) & "." & Mid(DM_KNJA_TB(intIDX).D0061, 5, 2)
                        End If

                        Me.lblBDAY(i).Text = strRETU_H
                        Me.lblBDAY(i).Visible = True

                        ' The barcode mark appears only when D0160 holds text.
                        If DM_KNJA_TB(intIDX).D0160 = "" Then
                            Me.picBARCD(i).Visible = False
                        Else
                            Me.picBARCD(i).Visible = True
                        End If


                    Else
                        ' The name is cut to 17 characters. The kana line shows characters 4 to 6
                        ' of the number, so 999123 shows "123".
                        Me.lblKANJYA(i).Text = Mid(DM_KNJA_TB(intIDX).D0030, 1, 17)
                        Me.lblKANA(i).Text = DM_KNJA_TB(intIDX).D0020 & "　　[ 施設 " & Mid(DM_KNJA_TB(intIDX).D0010, 4, 3) & " ]"
                        Me.lblKANID(i).Visible = False
                        Me.lblBDAY(i).Visible = False
                        Me.picBARCD(i).Visible = False

                    End If

                Else
                    ' Unused slots have their texts emptied and their barcode mark hidden.
                    Me.lblKANJYA(i).Text = ""
                    Me.lblKANA(i).Text = ""
                    Me.lblKANID(i).Text = ""
                    Me.lblBDAY(i).Text = ""
                    Me.picBARCD(i).Visible = False
                End If

            Next

        Catch oExcept As System.Exception
        End Try

    End Sub


    '***************************************************************
    '*　処理概要　：　「↓」ボタン押下処理
    '***************************************************************
    Private Sub btnDOWN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDOWN.Click
        btnFOCUS.Focus()
        ' The guard keeps intPAGE no higher than intPAGE_MAX even if a click arrives on the last
        ' page.
        If intPAGE >= intPAGE_MAX Then
            Exit Sub
        End If

        intPAGE = intPAGE + 1

        KANJYA_GAMEN_EDIT()
    End Sub

    '***************************************************************
    '*　処理概要　：　「↑」ボタン押下処理
    '***************************************************************
    Private Sub btnUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUP.Click
        btnFOCUS.Focus()
        ' The guard keeps intPAGE at 1 or above.
        If intPAGE <= 1 Then
            Exit Sub
        End If

        intPAGE = intPAGE - 1

        KANJYA_GAMEN_EDIT()
    End Sub

    '***************************************************************
    '*　処理概要　：　月入力キー押下処理
    '***************************************************************
    Private Sub txtINMM_KeyPress(sender As Object, e As KeyPressEventArgs)
        ' Enter is consumed and moves focus to the day box. Only digits and Backspace reach the
        ' text.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Me.txtINDD.Focus()
        End If

        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> ControlChars.Back Then   '押されたキーが０～９でない場合は、イベントをキャンセルする
            e.Handled = True
        End If
    End Sub

    '***************************************************************
    '*　処理概要　：　日入力キー押下処理
    '***************************************************************
    Private Sub txtINDD_KeyPress(sender As Object, e As KeyPressEventArgs)
        ' Enter is consumed and moves focus to the search button.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Me.btnKENSAKU.Focus()
        End If

        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> ControlChars.Back Then   '押されたキーが０～９でない場合は、イベントをキャンセルする
            e.Handled = True
        End If
    End Sub

    '***************************************************************
    '*　処理概要　：　バーコード設定処理
    '***************************************************************
    Private Sub btnBARCDSET_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBARCDSET.Click
        ' A zero D0010 in KAKE_KNJA means no patient is chosen, so an error is shown and no dialog
        ' opens.
        If KAKE_KNJA.D0010 = 0 Then
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "患者を選んでください。", True)
            Exit Sub
        End If

        ' Selects the barcode-setting screen by name with a "ポイント" mode. It is shown modally, and
        ' it is expected to leave its result in KAKE_KNJA.
        SYS_BLACKBACK_FORM = "frm19バーコード設定"
        frm19バーコード設定_KUBUN = "ポイント"

        Dim frmObj As New frm01BACKFORM
        frmObj.ShowDialog()

        ' The edited record replaces the selected table entry, so later redraws show the change.
        DM_KNJA_TB(DM_KNJA_SEL) = KAKE_KNJA

        ' The mark is redrawn only when the chosen row is on the page shown.
        Dim intSLOT As Integer = DM_KNJA_SEL - (intPAGE - 1) * 10
        ' For example, DM_KNJA_SEL = 23 on page 3 gives slot 3 and is redrawn. On page 2 it gives
        ' 13, which is skipped.
        If intSLOT >= 0 And intSLOT <= 9 Then
            Me.picBARCD(intSLOT).Visible = (KAKE_KNJA.D0160 <> "")
        End If

        ' In point-grant search mode the form closes once setting is done.
        If frm18患者検索_KUBUN = "ポイント付与患者検索" Then Me.Close()

    End Sub

    '***************************************************************
    '*　処理概要　：　キーボード表示処理
    '***************************************************************
    Private Function KEYBORD_HYOUJI(KUBUN As String) As Boolean
        ' Returns True only when the keyboard screen ends with "Enter". Every other path returns
        ' False.
        Dim blnRETU As Boolean = False

        ' On-screen keyboards run only when system setting 17 has PARA1 = "1". Otherwise no dialog
        ' opens and the result is False.
        If M_SYSF_TB(17).PARA1 <> "1" Then Return blnRETU

        ' KUBUN is a String matched against numeric cases. With Option Strict Off it is converted
        ' to a number, so "2" selects Case 2.
        Select Case KUBUN
            Case 0
                SYS_BLACKBACK_FORM = "frm96テンキーボード"
                SYS_TENKEY_KBN = ""
                SYS_TENKEY_MSG = "患者番号を入力してください。"

                Dim frmObj As New frm01BACKFORM
                frmObj.ShowDialog()

                ' txtINDATA receives the keyed value even when the keyboard was not closed with
                ' Enter. Only the return value depends on Enter.
                Me.txtINDATA.Text = SYS_TENKEY_VAL

                If SYS_TENKEY_RET = "Enter" Then
                    Me.txtINDATA.Text = SYS_TENKEY_VAL
                    blnRETU = True
                End If

            Case 1
                ' When PARA3 is "0" the kana keyboard is skipped and False is returned.
                If M_SYSF_TB(17).PARA3 = "0" Then Exit Select

                SYS_BLACKBACK_FORM = "frm97カナキーボード"
                SYS_TENKEY_KBN = ""

                Dim frmObj As New frm01BACKFORM
                frmObj.ShowDialog()

                If SYS_KANAKEY_RET = "Enter" Then
                    Me.txtINDATA.Text = SYS_KANAKEY_VAL
                    ' Puts the caret after the last character with nothing selected.
                    Me.txtINDATA.SelectionStart = Me.txtINDATA.Text.Length
                    Me.txtINDATA.SelectionLength = 0
                    blnRETU = True

                End If

            Case 2
                SYS_BLACKBACK_FORM = "frm96テンキーボード"
                SYS_TENKEY_KBN = "月日"
                SYS_TENKEY_MSG = "誕生日（月日）を入力してください。"

                Dim frmObj As New frm01BACKFORM
                frmObj.ShowDialog()

                Me.txtINDATA.Text = SYS_TENKEY_VAL

                If SYS_TENKEY_RET = "Enter" Then
                    ' Three digits are read as a one-digit month, so "512" gives month "5" and day
                    ' "12". Any other length takes two and two, so "1205" gives "12" and "05".
                    If SYS_TENKEY_VAL.Length = 3 Then
                        Me.txtINMM.Text = Mid(SYS_TENKEY_VAL, 1, 1)
                        Me.txtINDD.Text = Mid(SYS_TENKEY_VAL, 2, 2)
                    Else
                        Me.txtINMM.Text = Mid(SYS_TENKEY_VAL, 1, 2)
                        Me.txtINDD.Text = Mid(SYS_TENKEY_VAL, 3, 2)
                    End If
                    blnRETU = True
                End If


            ' Runs the same steps as Case 0.
            Case 3
                SYS_BLACKBACK_FORM = "frm96テンキーボード"
                SYS_TENKEY_KBN = ""
                SYS_TENKEY_MSG = "患者番号を入力してください。"

                Dim frmObj As New frm01BACKFORM
                frmObj.ShowDialog()

                Me.txtINDATA.Text = SYS_TENKEY_VAL

                If SYS_TENKEY_RET = "Enter" Then
                    Me.txtINDATA.Text = SYS_TENKEY_VAL
                    blnRETU = True
                End If

            Case Else

        End Select

        Return blnRETU
    End Function

    '***************************************************************
    '*　処理概要　：　ヘルプボタン押下処理
    '***************************************************************
    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click

        ' Only the purchase-history search mode opens a help PDF. Other modes do nothing.
        Select Case frm18患者検索_KUBUN

            Case "ポイント会員検索"


            Case "ポイント会員設定"

            Case "患者購買履歴検索"
                Call HELP_GAMEN(Me.lblTITLE.Text, "H01_10.pdf")

        End Select
    End Sub

    Private Sub picJYOEN2_ON_Click(sender As Object, e As EventArgs) Handles picJYOEN2_ON.Click

    End Sub

    Private Sub lblHDMSG_Click(sender As Object, e As EventArgs) Handles lblHDMSG.Click

    End Sub

    Private Sub picJYOEN0_ON_Click(sender As Object, e As EventArgs) Handles picJYOEN0_ON.Click

    End Sub

End Class
