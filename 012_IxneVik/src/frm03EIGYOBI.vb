' A dialog that offers two mutually exclusive choices, releasing the settled state or moving to
' the next business date, and hands the result back through shared globals. Load scales the
' controls, swaps SYS_FORM_NAME (restored on closing) and presets SYS_EDATE_KEKKA to "CANCEL".
' Clicking an OFF picture shows one ON picture and hides the other, and OK reads that visibility
' to decide what to set. The calendar button runs a modal calendar flow and then rereads
' SYS_TDATE.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D

Public Class frm03EIGYOBI

    Private Sub frm02EIGYOBI_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '液晶ｻｲｽﾞ対策
        If SYS_BAI_RITSU = 1 Then
        Else
            ' Images and layout are rescaled only when SYS_BAI_RITSU is not 1, so at 1 the
            ' designer sizes stay.
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            btnOK.Image = Magnify(btnOK.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)

            Call resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
        End If

        ' Only one previous name is kept, so ME_FormClosing must restore it for the chain to stay
        ' intact.
        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
        SYS_FORM_NAME = Me.Name

        ' A PARA1 value of "1" keeps this dialog above other windows.
        If M_SYSF_TB(15).PARA1 = "1" Then
            Me.TopMost = True
        End If

        ' エラーメッセージ初期化
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        ' 最新の営業日付を表示
        lblEDATE2.Text = Mid(SYS_TDATE, 1, 4) & "/" & Mid(SYS_TDATE, 5, 2) & "/" & Mid(SYS_TDATE, 7, 2)

        ' 選択チェック解除
        picKAIJYO_ON.Enabled = False
        picEDATE2_ON.Enabled = False
        ActiveControl = btnCANCEL
        ' Only btnOK_Click overwrites this with "OK", so Escape, Cancel or closing the window all
        ' report CANCEL.
        SYS_EDATE_KEKKA = "CANCEL"

    End Sub


    Private Sub ME_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub


    ''' <summary>
    ''' フォームキーダウン
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub frm03EIGYOBI_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' KeyData includes modifiers, so Shift+F12 does not match. Keys run the same handlers as
        ' the buttons.
        Select Case e.KeyData
            Case Keys.Escape
                Call btnCANCEL_Click(sender, e)
            Case Keys.F12, Keys.Add
                Call btnOK_Click(sender, e)
        End Select
    End Sub


    ''' <summary>
    ''' OK ボタン押下処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        ' エラーメッセージ初期化
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        SYS_SEISAN_KAIJYO = 0
        ' If SOUSA_KENGEN_CHECK(6) fails, SYS_SEISAN_KAIJYO stays 0, but the result is still OK
        ' and the form closes.
        If picKAIJYO_ON.Visible = True Then
            If SOUSA_KENGEN_CHECK(6) = True Then
                SYS_SEISAN_KAIJYO = 1
            End If
        ElseIf picEDATE2_ON.Visible = True Then
            ' 使用期間内か確認する
            If M_ONPOSUSR.RECOVER2 = "T" Then
                ' 使用期間切れ
                If SYS_TDATE > CDate(M_ONPOSUSR.KIGEN).ToString("yyyyMMdd") Then
                    Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "試使用期間が終了しています。", True)
                    Exit Sub
                End If
            End If
            ' Moving to the next business date copies SYS_TDATE into SYS_EDATE and resets
            ' SYS_TSURISEN to "0".
            SYS_EDATE = SYS_TDATE
            SYS_TSURISEN = "0"
        Else
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "営業日を選択してください。", True)
            Exit Sub
        End If

        SYS_EDATE_KEKKA = "OK"
        Me.Close()

    End Sub


    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' 精算済の解除のクリック処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub picKAIJYO_OFF_Click(sender As Object, e As EventArgs) Handles picKAIJYO_OFF.Click
        ' Showing one ON picture and hiding the other keeps exactly one choice selected for
        ' btnOK_Click.
        picKAIJYO_ON.Visible = True
        picEDATE2_ON.Visible = False
    End Sub


    ''' <summary>
    ''' 翌営業日のクリック処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub chkEDATE2_OFF_Click(sender As Object, e As EventArgs) Handles picEDATE2_OFF.Click
        picKAIJYO_ON.Visible = False
        picEDATE2_ON.Visible = True
    End Sub


    ''' <summary>
    ''' 『HELP』クリック処理
    ''' </summary>
    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        Call HELP_GAMEN(lblTITLE.Text, Me.Name)
    End Sub


    ''' <summary>
    ''' カレンダー設定ボタン 押下時処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnCALENDER_Click(sender As Object, e As EventArgs) Handles btnCALENDER.Click
        Try
            ' カレンダーの設定
            SYS_CALENDAR_MSG = SYS_CALENDAR_MSG1
            ' The calendar covers today through one year ahead.
            SYS_CALENDAR_FROM = Now.ToString("yyyyMMdd")
            SYS_CALENDAR_TO = DateAdd(DateInterval.Year, 1, Now()).ToString("yyyyMMdd")
            ' 画面起動
            SYS_BLACKBACK_FORM = "frm48日報_カレンダ"
            Dim frm01 As New IxneVik.frm01BACKFORM
            ' ShowDialog blocks until the calendar flow closes, and the date is then reread so the
            ' label reflects any change.
            Call frm01.ShowDialog()

            ' 営業日読込
            Call EIGYOU_DATE_SYUTOKU()
            lblEDATE2.Text = Mid(SYS_TDATE, 1, 4) & "/" & Mid(SYS_TDATE, 5, 2) & "/" & Mid(SYS_TDATE, 7, 2)

        Catch ex As Exception
            ' A failure leaves the dialog open and shows its message in the status bar.
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, ex.Message, True)
        End Try
    End Sub


End Class
