' Lets the user assign a 13-digit barcode either to a point-service member or to a login staff
' member, with the mode taken from the shared frm19バーコード設定_KUBUN value. Load fills the labels from
' POINT_KAIIN or SYS_TANTOU_NEW. The confirm button checks length, check digit, prefix and
' duplicates before storing the code. The outcome is handed back through frm19バーコード設定_RET as "OK"
' or "CANCEL". SYS_FORM_NAME is swapped to this form on load and restored from SYS_FORM_NAME_SAV2
' on close, so the two handlers work as a pair.
Imports System.Drawing.Drawing2D

Imports ADODB

Public Class frm19バーコード設定
    Private Sub frm19バーコード設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Button images and the layout are rescaled only when the display factor differs from 1.
        If SYS_BAI_RITSU <> 1 Then
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            btnKAKUTEI.Image = Magnify(btnKAKUTEI.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            Call resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
        End If

        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
        SYS_FORM_NAME = Me.Name

        Select Case frm19バーコード設定_KUBUN
            Case "ポイント"
                lblTITLE.Text = "ポイントサービス用バーコード 割付"

                lblKANID.Text = POINT_KAIIN.D0010
                lblKANNA.Text = POINT_KAIIN.D0020

                ' Cleared first so that any sex code other than "1" or "2" leaves the label blank.
                lblKANSX.Text = ""
                Select Case POINT_KAIIN.D0040
                    Case "1"
                        lblKANSX.Text = "男"
                    Case "2"
                        lblKANSX.Text = "女"
                End Select
                lblKANBD.Text = POINT_KAIIN.D0050

                ' With no stored barcode, the picture and label stay hidden. Otherwise the whole
                ' text is preselected so a fresh scan overwrites it, and lblCD shows the check
                ' digit computed from that text.
                If POINT_KAIIN.D0100 = "" Then
                    txtBARCD.Text = ""
                    picBARCD.Visible = False
                    lblBARCD.Visible = False
                Else
                    txtBARCD.Text = POINT_KAIIN.D0100
                    txtBARCD.SelectionStart = 0
                    txtBARCD.SelectionLength = txtBARCD.Text.Length

                    lblCD.Text = CALC_CHECK_DIGIT(txtBARCD.Text)
                    picBARCD.Visible = True
                    lblBARCD.Visible = True
                End If

            Case "ログイン"

                lblTITLE.Text = "ログイン用バーコード 割付"

                lblKANID.Text = CStr(SYS_TANTOU_NEW.D0010)
                lblKANNA.Text = SYS_TANTOU_NEW.D0020

                ' Login mode has no sex or birth date, so those fields and their headers are
                ' hidden and the other headers are relabelled for staff.
                lblKANSX.Visible = False
                lblKANBD.Visible = False

                lblKANID_HD.Text = "担当者コード"
                lblKANNA_HD.Text = "担当者名"
                lblKANSX_HD.Visible = False
                lblKANBD_HD.Visible = False

                If SYS_TANTOU_NEW.D0070 = "" Then
                    txtBARCD.Text = ""
                    picBARCD.Visible = False
                    lblBARCD.Visible = False
                Else
                    txtBARCD.Text = SYS_TANTOU_NEW.D0070
                    txtBARCD.SelectionStart = 0
                    txtBARCD.SelectionLength = txtBARCD.Text.Length
                    lblCD.Text = CALC_CHECK_DIGIT(txtBARCD.Text)
                    picBARCD.Visible = True
                    lblBARCD.Visible = True
                End If

        End Select
    End Sub


    Private Sub ME_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'ひとつ前の画面ＩＤをワークへ
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub

    ''' <summary>
    ''' Esc acts as the cancel button, and the numeric-pad plus key or F12 acts as confirm.
    ''' </summary>
    Private Sub frm02REGOPN_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyData
            Case Keys.Escape
                '中止ボタンイベントプロシージャ呼び出し
                Call btnCANCEL_Click(sender, e)

            Case Keys.Add, Keys.F12
                '確定ボタンイベントプロシージャ呼び出し
                Call btnKAKUTEI_Click(sender, e)
        End Select
    End Sub

    Private Sub btnKAKUTEI_Click(sender As Object, e As EventArgs) Handles btnKAKUTEI.Click

        lblERRMSG.Text = ""

        '空の場合は設定されているバーコードを消す
        Select Case frm19バーコード設定_KUBUN
            ' Only point members can have a barcode removed: an emptied box with a stored code
            ' clears it and returns "OK", skipping every later check. In login mode an empty box
            ' falls through to the scan-required error.
            Case "ポイント"
                If POINT_KAIIN.D0100 <> "" Then
                    If txtBARCD.Text = "" Then
                        POINT_KAIIN.D0100 = ""
                        frm19バーコード設定_RET = "OK"
                        Call Me.Close()
                        Exit Sub
                    End If
                End If
        End Select

        If txtBARCD.Text.Length = 0 Then
            lblERRMSG.Text = "バーコードをスキャンしてください"
            Exit Sub
        End If

        ' The length must be exactly 13. The check digit is then recomputed and compared with the
        ' last character, e.g. a computed "7" passes only if the text ends in "7".
        If txtBARCD.Text.Length <> 13 Then
            lblERRMSG.Text = "コード長が正しくありません"
            Exit Sub
        End If
        lblCD.Text = CALC_CHECK_DIGIT(txtBARCD.Text)
        If Microsoft.VisualBasic.Right(txtBARCD.Text, 1) <> lblCD.Text Then
            lblERRMSG.Text = "チェックディジットが間違っています"
            Exit Sub
        End If

        Select Case frm19バーコード設定_KUBUN
            Case "ポイント"
                ' An unchanged code returns "CANCEL" before the prefix and duplicate checks, so
                ' the member's existing code is never rejected as a duplicate of itself.
                If txtBARCD.Text = POINT_KAIIN.D0100 Then
                    '変更なし
                    frm19バーコード設定_RET = "CANCEL"
                    Call Me.Close()
                    Exit Sub
                End If

                ' The first two digits must match PARA2 of system entry 133 for points, or entry
                ' 132 for login.
                If Mid(txtBARCD.Text, 1, 2) <> M_SYSF_TB(133).PARA2 Then
                    lblERRMSG.Text = "プリフィクス値が正しくありません"
                    Exit Sub
                End If

                Dim SQL As String
                '既に存在するコードではないか？
                SQL = ""
                SQL = SQL & "SELECT * FROM M_PMST"
                ' Single quotes are doubled for the SQL literal. Any matching M_PMST row rejects
                ' the code.
                SQL = SQL & " WHERE D0100 = '" & Replace(txtBARCD.Text, "'", "''") & "'"
                RS_M_PMST = MSTDB.Execute(SQL)
                If (RS_M_PMST.EOF = False) Then
                    '別の会員で使用されています。
                    lblERRMSG.Text = "このバーコードは別の会員で使用されています。"
                    RS_M_PMST.Close()
                    Exit Sub
                End If
                RS_M_PMST.Close()

                ' Only the in-memory POINT_KAIIN is updated, with no database write here. Exiting
                ' at this point also skips the trace at the end.
                POINT_KAIIN.D0100 = txtBARCD.Text
                frm19バーコード設定_RET = "OK"
                Call Me.Close()
                Exit Sub

            Case "ログイン"

                If Mid(txtBARCD.Text, 1, 2) <> M_SYSF_TB(132).PARA2 Then
                    lblERRMSG.Text = "プリフィクス値が正しくありません"
                    Exit Sub
                End If
                '既に存在するコードではないか？
                If M_TANT_GETBAR(txtBARCD.Text) = True Then
                    ' A hit is accepted only when B_TANT.D0010 is the same staff member being
                    ' edited.
                    If SYS_TANTOU_NEW.D0010 <> B_TANT.D0010 Then
                        '別人で使っている
                        lblERRMSG.Text = "このバーコードは既に使用されています。"
                        Exit Sub
                    End If
                End If
                ' On a failed update the error is shown and the form stays open.
                M_TANT = SYS_TANTOU_NEW
                M_TANT.D0070 = txtBARCD.Text
                If M_TANT_BCD_UPD() = False Then
                    lblERRMSG.Text = "バーコードの設定に失敗しました"
                    Exit Sub
                End If

        End Select

        ' Only the login path reaches this trace.
        TraceOut("バーコード設定：" & txtBARCD.Text, 0)
        frm19バーコード設定_RET = "OK"
        Call Me.Close()
        Exit Sub
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        '代入設定をしないで終了

        TraceOut("バーコード設定：中止", 0)
        frm19バーコード設定_RET = "CANCEL"
        Call Me.Close()
    End Sub

    Private Sub txtBARCD_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBARCD.KeyPress

        lblERRMSG.Text = ""

        ' Enter checks only the check digit, not the length, and moves focus to confirm on
        ' success.
        If e.KeyChar = vbCr Then
            e.Handled = True

            '改行コードが送られた場合
            lblCD.Text = CALC_CHECK_DIGIT(txtBARCD.Text)
            If Microsoft.VisualBasic.Right(txtBARCD.Text, 1) <> lblCD.Text Then
                lblERRMSG.Text = "チェックディジットが間違っています"
            Else
                btnKAKUTEI.Focus()
            End If
            Exit Sub
        End If

        '数字とBackspace以外入力を無効にする
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And
                e.KeyChar <> vbBack Then
            'イベントをキャンセルする
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' The help PDF is chosen by the current mode.
    ''' </summary>
    Private Sub picHELP_Click(sender As Object, e As EventArgs)
        Select Case frm19バーコード設定_KUBUN
            Case "ポイント"
                Call HELP_GAMEN(lblTITLE.Text, "ONR19P.pdf")
            Case "ログイン"
                Call HELP_GAMEN(lblTITLE.Text, "ONR19L.pdf")

        End Select
    End Sub

End Class
