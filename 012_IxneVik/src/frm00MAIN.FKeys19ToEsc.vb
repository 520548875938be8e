' Handles three function-key buttons on the main form: F19, F20 and ESC. Each handler clears the
' status error, returns early under set conditions, and sets JIKKOU to 1 while it works so that
' repeated clicks are ignored, resetting it to 0 at the end. Each then branches on the current
' menu title. Dialogs are driven through shared globals: the target form name and message texts
' are assigned first, then the host form is shown modally, and results are read back from globals
' afterwards.
Imports System.Data.OleDb
Imports ADODB
Imports AxWMPLib
Imports System.Threading

Partial Public Class frm00MAIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' F19 opens the monthly report in hourly mode. Under basic settings, when RECOVER1 is "1" and
    ''' the user confirms, it runs a recovery pass that copies DM_RZPT.D0010 into mismatched
    ''' D_UMEI.D1020 values.
    ''' </summary>
    Private Sub btnFKEY19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFKEY19.Click
        txtGYOMU.Focus()

        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        ' An empty caption means the key has no function on this screen, so the click does nothing
        ' beyond clearing the message.
        If btnFKEY19.Text = "" Then Exit Sub

        If SYS_TANTOU.D0010 = 0 Then
            Call SPKBEEP(4) ' エラー音
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "操作停止中です。操作開始を行ってください。", True)

            Exit Sub
        End If

        ' A click that arrives while a modal dialog from an earlier click is still open exits
        ' here.
        If JIKKOU = 1 Then Exit Sub

        JIKKOU = 1

        ' Titles with an empty Case body leave F19 without an action.
        Select Case lblMENU_TITLE.Text

            Case "業務選択"
            Case "ユーザー情報"
            Case "月間実績管理"
                SYS_PRINT_MODE = "時間帯別実績"

                ' The form name must be assigned before frm01BACKFORM is created. SYS_FORM_NAME is
                ' set back to this form once the dialog returns.
                SYS_BLACKBACK_FORM = "frm58月間実績帳票"
                Dim bf = New frm01BACKFORM()
                bf.ShowDialog()
                SYS_FORM_NAME = Me.Name
            Case "基礎情報設定"
                If M_ONPOSUSR.RECOVER1 = "1" Then
                    ' The confirmation defaults to NO, and only a "YES" in frm92KAKUNIN_STS starts
                    ' the recovery.
                    frm92KAKUNIN_DEFAULT = "NO"
                    frm92KAKUNIN_TITLE = "確認"
                    frm92KAKUNIN_MSG1 = "リカバリ処理を実行します。よろしいですか？"
                    frm92KAKUNIN_MSG2 = ""
                    frm92KAKUNIN_MSG3 = ""
                    SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                    Dim bf = New frm01BACKFORM()
                    bf.ShowDialog()
                    SYS_FORM_NAME = Me.Name

                    If frm92KAKUNIN_STS = "YES" Then
                        Try
                            TraceOut("リカバリ処理を実行", 0)
                            Dim strSELECT As String = ""
                            ' The join matches D_UMEI.D1000 to DM_RZPT.D0020. It keeps rows whose
                            ' D0010 exceeds the literal and whose D1020 differs from
                            ' DM_RZPT.D0010. For example, a row with D1000 "A1" and D1020 5,
                            ' joined to D0010 7, is selected and then set to 7.
                            strSELECT += "SELECT D_UMEI.D1000 AS SYOHOU, D_UMEI.D1020 AS KANJYA1, DM_RZPT.D0010 AS KANJYA2"
                            strSELECT += "  FROM D_UMEI INNER Join DM_RZPT On D_UMEI.D1000 = DM_RZPT.D0020"
                            strSELECT += " WHERE ((D_UMEI.D0010 > '20190123') And (D_UMEI.D1020 <> DM_RZPT.D0010))"

                            RS_D_UMEI = Nothing
                            RS_D_UMEI = MSTDB.Execute(strSELECT)

                            With RS_D_UMEI
                                Do Until .EOF

                                    Dim syohou As String = CStr(.Fields("SYOHOU").Value)
                                    Dim kanjya1 As Integer = CInt(.Fields("KANJYA1").Value)
                                    Dim kanjya2 As Integer = CInt(.Fields("KANJYA2").Value)

                                    TraceOut(syohou & "," & kanjya1 & "," & kanjya2, 0)

                                    strSELECT = ""
                                    strSELECT += "UPDATE D_UMEI"
                                    strSELECT += "   SET D_UMEI.D1020 =  ?"
                                    strSELECT += " WHERE D_UMEI.D1000 = ?"
                                    ' ADODB binds "?" placeholders by position, so D1020 must be
                                    ' appended before D1000.
                                    Dim cmd As New ADODB.Command()
                                    cmd.ActiveConnection = MSTDB
                                    cmd.CommandText = strSELECT
                                    cmd.Parameters.Append(cmd.CreateParameter("D1020", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, kanjya2))
                                    cmd.Parameters.Append(cmd.CreateParameter("D1000", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, syohou))
                                    cmd.Execute()

                                    ' A false result is only traced; the loop continues with the
                                    ' next record.
                                    If MISYU_URIAGE_KOUSIN(kanjya2, syohou) = False Then
                                        TraceOut("UPDATE ERROR", 0)
                                    End If

                                    .MoveNext()
                                Loop

                                .Close()
                            End With
                            RS_D_UMEI = Nothing

                            ' The result dialog goes through frm03BACKFRM2, which is selected by
                            ' SYS_BLACK1100_FORM rather than SYS_BLACKBACK_FORM.
                            frm91KAKUNIN_TITLE = "結果"
                            frm91KAKUNIN_MSG1 = "リカバリ処理完了"
                            frm91KAKUNIN_MSG2 = ""
                            frm91KAKUNIN_MSG3 = ""
                            SYS_BLACK1100_FORM = "frm91KAKUNIN"
                            Dim frmBACK = New frm03BACKFRM2()
                            frmBACK.ShowDialog()

                        Catch ex As Exception

                            ' Errors are traced, the recordset is closed, and an error result dialog is shown.
                            TraceOut("UPDATE ERROR " & ex.Message, 0)
                            ' On the success path RS_D_UMEI is already Nothing, so the Close call
                            ' is reached only when the failure happens before that point.
                            If RS_D_UMEI IsNot Nothing Then
                                RS_D_UMEI.Close()
                                RS_D_UMEI = Nothing
                            End If

                            frm91KAKUNIN_TITLE = "結果"
                            frm91KAKUNIN_MSG1 = "リカバリ処理でエラーが発生しました。"
                            frm91KAKUNIN_MSG2 = ex.Message
                            frm91KAKUNIN_MSG3 = ""
                            SYS_BLACK1100_FORM = "frm91KAKUNIN"
                            Dim frmBACK = New frm03BACKFRM2()
                            frmBACK.ShowDialog()

                        End Try
                    End If
                End If
            Case Else
        End Select

        JIKKOU = 0

    End Sub

    ''' <summary>
    ''' F20 opens the monthly report in age/sex mode. Under basic settings, and only if
    ''' SOUSA_KENGEN_CHECK(15) passes, it opens the user ID form.
    ''' </summary>
    Private Sub btnFKEY20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFKEY20.Click
        txtGYOMU.Focus()

        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        If btnFKEY20.Text = "" Then Exit Sub

        If SYS_TANTOU.D0010 = 0 Then
            Call SPKBEEP(4) ' エラー音
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "操作停止中です。操作開始を行ってください。", True)
            Exit Sub
        End If

        If JIKKOU = 1 Then Exit Sub

        JIKKOU = 1

        Select Case lblMENU_TITLE.Text
            Case "業務選択"
            Case "ユーザー情報"
            Case "月間実績管理"
                SYS_PRINT_MODE = "年齢・性別実績"

                SYS_BLACKBACK_FORM = "frm58月間実績帳票"
                Dim bf = New frm01BACKFORM()
                bf.ShowDialog()
                SYS_FORM_NAME = Me.Name
            Case "基礎情報設定"

                If SOUSA_KENGEN_CHECK(15) Then

                    SYS_BLACKBACK_FORM = "frm93ユーザーＩＤ取得"
                    Dim bf = New frm01BACKFORM()
                    bf.ShowDialog()
                    SYS_FORM_NAME = Me.Name
                    ' SYS_TANTOU is restored from SYS_TANTOU_BACK after the user ID dialog
                    ' returns.
                    SYS_TANTOU = SYS_TANTOU_BACK

                End If
            Case Else
        End Select

        JIKKOU = 0

    End Sub

    ''' <summary>
    ''' ESC skips the caption and SYS_TANTOU.D0010 checks, so it still navigates while operation is
    ''' stopped.
    ''' </summary>
    Private Sub btnESC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnESC.Click
        txtGYOMU.Focus()

        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        If JIKKOU = 1 Then Exit Sub

        JIKKOU = 1

        ' When the database failed to open, ESC closes this form instead of navigating.
        If SYS_DBM_OPEN = "OPEN ERROR" Then
            Me.Close()
            Exit Sub

        End If

        Select Case lblMENU_TITLE.Text

            ' From the top menu, the timer is stopped before the exit menu is requested.
            Case "業務選択"
                timNSIPS.Enabled = False
                MENU_BUTTON("終　了")

            ' These two screens return to the register check menu rather than to the top menu.
            Case "レジ集計表", "オンライン決済"
                MENU_BUTTON("レジ点検・精算")

            Case Else

                If lblMENU_TITLE.Text = "基礎情報設定" AndAlso SYS_SUBDSPLAY = "1" Then
                    SYS_SUBDSP_KUBUN = 0
                    frm98SUBDSP.Show()
                End If

                If lblMENU_TITLE.Text = "レジ点検・精算" Then

                    ' Leaving the register check screen restores BACKGROUND_WAIT from its saved
                    ' value, and a trace is written only when the restored value is False.
                    BACKGROUND_WAIT = BACKGROUND_WAIT_SAVE
                    If BACKGROUND_WAIT = False Then
                        TraceOut("BACKGROUND 開始", 0)
                    End If
                End If

                ' timNSIPS is re-enabled only when the state is "910" or "991" and SYS_POS_OYA is
                ' 1; in all other cases the timer is left unchanged.
                Select Case SYS_EDATE_JYOTAI
                    Case "910", "991"
                        If SYS_POS_OYA = 1 Then
                            timNSIPS.Enabled = True
                        End If
                End Select

                MENU_BUTTON("業務選択")
        End Select

        JIKKOU = 0

    End Sub


End Class
