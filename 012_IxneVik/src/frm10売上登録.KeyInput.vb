' Routes keystrokes from the sales-entry input box into a state machine driven by the screen mode
' in strGAMEN_MODE. KeyPress lets digits and backspace reach the box and suppresses other
' characters. It turns the period into a ten-thousand key or an inquiry key, and makes Enter check
' 13-character staff and point-member barcodes before handing off to UriageKeyMain. PreviewKeyDown
' sends Delete, Escape and End to the same dispatcher. UriageKeyMain calls the SYOHIN, NEBIKI,
' SHIHARAI or KANRYO handler, some of which switch modes, and clears the box when a handler
' returns nonzero. The flags SYS_DATA_KOUSINCHU and SYS_URIAGE_INPUT keep a keystroke from
' starting while another is still being handled.
Imports System
Imports System.Drawing.Printing
Imports OposCash_CCOLib


Partial Public Class frm10売上登録
    Inherits System.Windows.Forms.Form

    Dim PRESET_CODE As String


#Region "テキスト[txtINDATA]KeyPressイベント"
    Private Sub txtINDATA_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtINDATA.KeyPress
        ' Re-entry guard: a key arriving while the previous one is still being processed is logged
        ' and dropped. Every path through the Try, including Exit Try and GoTo NEXT_PO2, reaches
        ' the reset after End Try.
        If SYS_DATA_KOUSINCHU = 1 Then
            Call TraceOut("更新中　txtINDATA_KeyPress", 0)
            Exit Sub
        Else
            SYS_DATA_KOUSINCHU = 1
        End If

        Try
            ' Clears the previous key's error text before handling this key.
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

            PRESET_CODE = ""

            Select Case e.KeyChar
                ' Digits leave e.Handled False, so the TextBox inserts them itself, as it does for
                ' backspace below.
                Case "0"c To "9"c
                ' In SYOHIN mode the period runs the burden-amount inquiry. Otherwise it
                ' multiplies the typed amount by ten thousand, so "3" becomes "30000". Empty text
                ' is ignored, and text of five or more characters is refused with a beep. The
                ' period itself is never typed.
                Case "."c
                    If strGAMEN_MODE = "SYOHIN" Then
                        Call TraceOut("ピリオド（調剤負担金照会）キー押下", 0)
                        Call KINOU_CHOZAI_FUTANKIN()
                        Me.txtINDATA.Text = ""
                    ElseIf Me.txtINDATA.Text = "" Then
                    ElseIf Me.txtINDATA.TextLength >= 5 Then
                        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "入力値が５桁以上のため万券キーは無効です", True)
                        Call SPKBEEP(4)
                    Else
                        Me.txtINDATA.Text = Me.txtINDATA.Text & "0000"
                        ' Moves the caret to the end so further digits follow the added zeros.
                        Me.txtINDATA.SelectionStart = Me.txtINDATA.TextLength
                    End If
                    e.Handled = True
                Case ChrW(Keys.Back)
                Case ChrW(Keys.Enter)
                    e.Handled = True

                    ' When D_UREG_GET_SUBPOS returns "0", Enter does nothing more.
                    If D_UREG_GET_SUBPOS() = "0" Then
                        Exit Try
                    End If

                    ' In POS mode "S", Enter only validates a burden-amount barcode in SYOHIN mode
                    ' and never reaches UriageKeyMain. Any result other than "OK" is shown with
                    ' the scanned text, and the box is cleared.
                    If SYS_POS_MODE = "S" Then
                        If strGAMEN_MODE = "SYOHIN" Then

                            Dim strRET As String
                            strRET = FUTANKIN_BARCODE_CHECK()

                            If strRET = "OK" Then
                            Else
                                MsgBox(strRET & vbCrLf & Me.txtINDATA.Text)
                                Me.txtINDATA.Text = ""
                                Me.txtINDATA.Focus()
                            End If
                        End If
                        Exit Try
                    End If

                    ' A 13-character entry is treated as a possible code barcode while lblHEAD4 is
                    ' empty, which it no longer is once a staff login below fills it. Its first
                    ' two characters are compared with the prefixes in M_SYSF_TB entries 132 and
                    ' 133 and with "29".
                    If txtINDATA.Text.Length = 13 AndAlso Me.lblHEAD4.Text = "" Then
                        '担当者、ポイント会員処理、売上会員処理
                        If Mid(txtINDATA.Text, 1, 2) = M_SYSF_TB(132).PARA2 Then
                            '担当者コード
                            If M_SYSF_TB(18).PARA1 = "1" Or M_SYSF_TB(18).PARA1 = "2" Then
                                ' Staff login runs only when setting 18 is "1" or "2". The barcode
                                ' is resolved to B_TANT, then B_TANT.D0010 is looked up in the
                                ' staff master. On success the operator, the SYS_TANTOU_INPUT flag
                                ' and the header are set. Either outcome jumps to NEXT_PO2, so the
                                ' barcode is never sold as an item.
                                If M_TANT_GETBAR(txtINDATA.Text) = True Then
                                    If M_TANT_GET(B_TANT.D0010) = False Then
                                        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "担当者コードが未登録です。", True)
                                        Call SPKBEEP(4)
                                    Else
                                        '入力担当者設定
                                        SYS_TANTOU = M_TANT
                                        SYS_TANTOU_INPUT = 1

                                        Me.lblHEAD4.Text = "操作担当：" & B_TANT.D0020

                                        '入力担当者情報クリア
                                        Me.txtINDATA.Text = ""

                                        Call KUNOU_KEY_HYOUJI(8)
                                    End If
                                Else
                                    Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "担当者コードバーコードが未登録です。", True)
                                    Call SPKBEEP(4)
                                    Me.txtINDATA.Text = ""
                                End If
                                GoTo NEXT_PO2
                            End If

                        ElseIf Mid(txtINDATA.Text, 1, 2) = M_SYSF_TB(133).PARA2 Then
                            ' If the point lookup fails, the text falls through to NEXT_PO and can
                            ' still be handled as a point-master barcode or an item.
                            If DM_KNJA_GET_POINT(txtINDATA.Text) = False Then
                                GoTo NEXT_PO
                            End If

                            'ポイント会員
                            Call POINT_KAIIN_KAKUTEI()

                            Me.txtINDATA.Text = ""
                            Exit Try
                        ElseIf Mid(txtINDATA.Text, 1, 2) = "29" Then

                            If DM_KNJA_GET_POINT(txtINDATA.Text) = False Then
                                GoTo NEXT_PO
                            End If

                            'ポイント会員
                            Call POINT_KAIIN_KAKUTEI()

                            Me.txtINDATA.Text = ""
                            Exit Try


                        ElseIf M_SYSF_TB(18).PARA1 = "1" Or M_SYSF_TB(18).PARA1 = "2" Then
                            ' When setting 18 requires staff entry, any other 13-character code is
                            ' refused until a staff barcode has been scanned.
                            If SYS_TANTOU_INPUT = 0 Then
                                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "担当者コードを入力してください。", True)
                                Call SPKBEEP(4)
                                Me.txtINDATA.Text = ""
                                Exit Try
                            End If
                        End If
                    End If
NEXT_PO:

                    ' With setting 221 at "1", a prefix-133 barcode is looked up in the point
                    ' master instead. Found or not, Enter stops here. POINT_KAIIN_SENTAKU
                    ' returning True also consumes the Enter.
                    If M_SYSF_TB(221).PARA1 = "1" Then
                        If txtINDATA.Text.Length = 13 Then

                            If Mid(txtINDATA.Text, 1, 2) = M_SYSF_TB(133).PARA2 Then

                                If M_PMST_GET(Mid(txtINDATA.Text, 1, 13), "BARCODE") Then
                                    POINT_KAIIN = M_PMST

                                    Call POINT_KAIIN_KAKUTEI()

                                    Call KUNOU_KEY_HYOUJI(5)

                                    Me.txtINDATA.Text = ""
                                    Exit Try
                                Else
                                    Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "このポイント会員コードは未登録です。", True)
                                    Call SPKBEEP(4)
                                    Me.txtINDATA.Text = ""
                                    Exit Try
                                End If
                            End If
                        End If

                        If POINT_KAIIN_SENTAKU() = True Then
                            Exit Try
                        End If
                    End If

                    ' Only input not consumed by the barcode checks reaches the normal Enter
                    ' processing.
                    Call UriageKeyMain("Enter")
                    e.Handled = True


                ' The arithmetic keys and Escape are forwarded by name, and the mode handlers
                ' decide what each one means.
                Case "+"c
                    Call UriageKeyMain("+")
                    e.Handled = True
                Case "-"c
                    Call UriageKeyMain("-")
                    e.Handled = True
                Case "*"c
                    Call UriageKeyMain("*")
                    e.Handled = True
                Case "/"c
                    Call UriageKeyMain("/")
                    e.Handled = True
                Case ChrW(Keys.Escape)
                    Call UriageKeyMain("END")
                    e.Handled = True
                ' Every other character is suppressed, so the box holds only digits and the
                ' period's zeros.
                Case Else
                    e.Handled = True

            End Select

NEXT_PO2:
        Catch ex As Exception
            ' After an exception the guard flag is still reset below, so the next key is accepted.
            Call ERROR_MESSAGE(Me.Name, "txtINDATA_KeyPress", ex.Message)
        End Try

        SYS_DATA_KOUSINCHU = 0
    End Sub

    ''' <summary>
    ''' Handles non-character keys that KeyPress never sees. With NumLock off, the keypad sends
    ''' navigation codes, so those keys produce a warning instead of digits. The IME keys and Space
    ''' are matched and deliberately do nothing.
    ''' </summary>
    Private Sub txtINDATA_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles txtINDATA.PreviewKeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Delete
                    Call UriageKeyMain("DELETE")
                Case Keys.Escape
                    Call UriageKeyMain("END")
                Case Keys.End
                    Call UriageKeyMain("END")
                Case Keys.Left, Keys.Right, Keys.Up, Keys.Down, Keys.Home, Keys.PageUp, Keys.PageDown
                    'NUM LOCKの影響か
                    MsgBox("NUM LOCKがオフになっています")
                Case Keys.IMEConvert
                Case Keys.IMENonconvert
                Case Keys.IMEAccept
                Case Keys.IMEModeChange
                Case Keys.Space
            End Select
        Catch ex As Exception

            Call ERROR_MESSAGE(Me.Name, "txtINDATA_PreviewKeyDown", ex.Message)

        End Try
    End Sub
#End Region


#Region "売上登録メイン処理"
    ''' <summary>
    ''' Returns True only when the mode handler returned a positive value; zero, a negative value or
    ''' an exception give False. In SHIHARAI mode a call made while SYS_URIAGE_INPUT is "1" returns
    ''' at once, while other modes only set the flag. Nothing here re-enables timMODORU.
    ''' </summary>
    Private Function UriageKeyMain(ByVal istrKeyName As String) As Boolean
        Dim WK_GAMEN_MODE As String
        Dim intRESULT As Integer

        If strGAMEN_MODE = "SHIHARAI" And SYS_URIAGE_INPUT = "1" Then
            Exit Function
        Else
            SYS_URIAGE_INPUT = "1"
        End If

        '処理中タイマーによる画面操作無効
        timMODORU.Enabled = False

        Try
            intRESULT = 0
            UriageKeyMain = False

            ' "Enter2" keeps its meaning only in KANRYO mode; in every other mode it acts as
            ' Enter.
            If istrKeyName = "Enter2" Then
                If strGAMEN_MODE = "KANRYO" Then
                Else
                    istrKeyName = "Enter"
                End If
            End If

            '現在の画面モードに応じて各種処理を行う
            WK_GAMEN_MODE = strGAMEN_MODE
            Select Case WK_GAMEN_MODE
                Case "SYOHIN"
                    '明細がない状態であればエラー
                    If URIAGE_MEISAI_CNT = 0 And istrKeyName <> "/" And istrKeyName <> "END" Then
                        Call EIGYOU_DATE_SYUTOKU()

                        If SYS_EDATE_JYOTAI = "100" Then
                            Call DISP_ERRMSG("昨日の精算が終了していません。売上画面を終了し精算を行ってください。", "Error")
                            GoTo EndSub
                        End If
                    End If

                    intRESULT = GAMEN_MODE_SYOHIN(istrKeyName)

                ' END in NEBIKI mode runs the SYOHIN "/" action and then moves to SHIHARAI. END in
                ' SHIHARAI does the reverse, switching back to SYOHIN before the same "/" action.
                Case "NEBIKI"
                    Select Case istrKeyName
                        Case "END"
                            intRESULT = GAMEN_MODE_SYOHIN("/")
                            strGAMEN_MODE = "SHIHARAI"
                            Call DISP_GUID()
                            Call KUNOU_KEY_HYOUJI(FUNCTION_KEY_MODE.M_NEBIKI)
                        Case Else
                            intRESULT = GAMEN_MODE_NEBIKI(istrKeyName)
                    End Select
                Case "SHIHARAI"
                    Call TraceOut("UriageKeyMain : SHIHARAI", 1)
                    Select Case istrKeyName
                        Case "END"
                            strGAMEN_MODE = "SYOHIN"
                            intRESULT = GAMEN_MODE_SYOHIN("/")
                        Case Else
                            intRESULT = GAMEN_MODE_SHIHARAI(istrKeyName)
                    End Select
                ' Completion runs for Enter2, or for any key while btnKINOU09 is enabled. When
                ' SYS_RESCON_MISYU is 1, the function calls itself with END. That nested call
                ' clears SYS_URIAGE_INPUT on its way out, and then the change or burden-amount
                ' follow-up runs.
                Case "KANRYO"
                    If istrKeyName = "Enter2" Then
                        Call TraceOut("UriageKeyMain : KANRYO", 1)
                        intRESULT = GAMEN_MODE_KANRYO("Enter")
                    ElseIf btnKINOU09.Enabled = True Then
                        Call TraceOut("UriageKeyMain : KANRYO", 1)
                        intRESULT = GAMEN_MODE_KANRYO("Enter")
                    End If

                    If SYS_RESCON_MISYU = 1 Then
                        Call UriageKeyMain("END")

                        If SYS_TSURISEN_MODE = 1 Then
                            SYS_TSURISEN_MISYU = 1
                        Else
                            If SYS_POS_MODE = "S" Then
                            Else
                                Call KINOU_CHOZAI_FUTANKIN()
                            End If

                        End If
                    Else
                        SYS_SUBDSP_KUBUN = 0
                    End If
            End Select

            ' A nonzero result, positive or negative, refreshes the guidance and empties the box
            ' for the next entry.
            If intRESULT <> 0 Then
                Call TraceOut("DISP_GUID", 1)
                Call DISP_GUID()

                '前回の売上内容をクリア
                txtINDATA.Text = ""
                txtINDATA.Focus()
            End If

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "UriageKeyMain", ex.Message)
            GoTo EndSub
        Finally
            ' Finally sets the return value even after an exception. intRESULT was set to 0 first,
            ' so a failure before any handler ran yields False.
            If intRESULT > 0 Then
                UriageKeyMain = True
            Else
                UriageKeyMain = False
            End If
        End Try
' Reached normally or by GoTo. Clearing the flag here lets the next keystroke through.
EndSub:
        SYS_URIAGE_INPUT = ""
    End Function


#End Region


    '*****************************************************************************************
    '* 機能：精算中止処理
    '*       (明細がある場合、中止確認ダイアログを表示)
    '*-----------------------------------------------------------------------
    '* 戻値：なし
    '*****************************************************************************************
    Private Sub TOUROKU_CHUSHI()

        ' Cancels the sale in progress. With no detail lines, the buffer is simply cleared. In POS
        ' mode "S" the confirmation is skipped and taken as YES. Otherwise frm01BACKFORM shows the
        ' confirm form named in SYS_BLACKBACK_FORM, and the answer is read back from
        ' frm92KAKUNIN_STS.
        Try
            If URIAGE_MEISAI_CNT > 0 Then
                If SYS_POS_MODE = "S" Then
                    frm92KAKUNIN_STS = "YES"
                Else
                    frm92KAKUNIN_DEFAULT = "YES"
                    frm92KAKUNIN_TITLE = "確認"
                    frm92KAKUNIN_MSG1 = "登録中の売上を中止しますか？"
                    frm92KAKUNIN_MSG2 = ""
                    frm92KAKUNIN_MSG3 = ""
                    SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                    Using frmBACK As New frm01BACKFORM()
                        Call frmBACK.ShowDialog()
                    End Using

                End If

                If frm92KAKUNIN_STS = "YES" Then
                    Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

                    ' A confirmed cancel is written to the e-journal and the fraud log. A
                    ' fraud-log failure is only traced and does not stop the cancel.
                    Call EJOURNAL_PRINT("4")

                    If FUSEIKANRI_SYORI("1") = False Then
                        Call TraceOut(Me.Name & "：不正管理ログの更新エラー（中止操作）", 0)
                    End If
                Else
                    ' Declining leaves the sale and its details untouched.
                    Exit Sub
                End If
            End If

            '売上バッファクリア
            Call URIAGE_BUFF_CLEAR(0)

            '金額再計算
            Call KINGAKU_KEISAN()

            '画面表示
            Call GAMEN_HYOUJI(0)

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "TOUROKU_CHUSHI", ex.Message)
        End Try
    End Sub


End Class
