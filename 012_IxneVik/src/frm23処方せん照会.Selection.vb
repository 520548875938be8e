' Turns a scanned slip or the ticked rows of the outstanding-payment list into a set of
' prescriptions loaded for payment, and opens the history and receivable-assignment dialogs.
' btnSENTAKU_Click first reads any barcode in txtFOCUS, which fills D_MISYU_TB through
' MISYU_KANJYA_GETALL and selects a row. It then walks the selected D_MISYU_TB rows and calls
' SYOHO_GETALL to build D_SYOHO_TB and D_SYOHO_CNT, and either closes with MISYU_MODE "OK" or
' opens a choice form. Module-level variables pass data to and from dialogs: the tables,
' SEL_KANJA, the frm91/frm92 message fields and SYS_BLACKBACK_FORM, which is set before each
' frm01BACKFORM is shown. The auto-call timer timJIDOU is stopped around these dialogs, and the
' label click handlers map a clicked list row to MISYU_SENTAKU.
Imports IxneVik.mod00MAIN
Imports IxneVik.mod20COMMON
Imports IxneVik.mod25処方せん照会
Imports IxneVik.mod55MISYU_DATA
Imports IxneVik.mod70MPOSMST
Imports IxneVik.mod72MPOSDAT
Imports IxneVik.mod74DBマスタ定義
Imports IxneVik.mod78NSIPS
Imports IxneVik.mod79MPOSMSY

Partial Public Class frm23処方せん照会
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One label per list row for each column. The click handlers below search indices 0 to 9, and
    ''' lblBIKOU is only written when the row index is below 10, so these arrays are treated as
    ''' ten-row displays.
    ''' </summary>
    Dim lblCYODT() As Label
    Dim lblUKENO() As Label
    Dim lblKANID() As Label
    Dim lblNAMBK() As Label
    Dim lblNAMKA() As Label
    Dim lblKANNA() As Label
    Dim lblHOKEN() As Label
    Dim lblBIKOU() As Label

    ''' <summary>
    ''' Reads any barcode first, then loads prescriptions for every selected outstanding row. It
    ''' ends by closing the form for a single prescription, opening a choice form for several, or
    ''' showing an error and stopping the auto-call timer at MISYU_EXIT.
    ''' </summary>
    Private Sub btnSENTAKU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSENTAKU.Click

        'txtFOCUSにカーソルを移す－－－－－－－－－－－－－－－－－－－
        txtFOCUS.Focus()

        ' When D_UREG_GET_SUBPOS returns "0" the handler leaves before clearing input or touching
        ' any table.
        If D_UREG_GET_SUBPOS() = "0" Then
            Exit Sub
        End If

        ' ICHIBU_KBN is copied to a local and reset at once, so a partial-payment request affects
        ' only this press. The local is checked only when exactly one prescription ends up loaded.
        Dim intICHIBU_KBN As Integer = 0
        If ICHIBU_KBN = 1 Then
            intICHIBU_KBN = 1
            ICHIBU_KBN = 0
        End If

        Try
            '入力値のクリア－－－－－－－－－－－－－－－－－－－－－－－－－
            txtINDATA.Text = ""
            lblERRMSG.Text = ""

            'メモ表示フラグ初期化－－－－－－－－－－－－－－－－－－－－－－
            intMEMO_HYOUJI = 0

            'バーコード受付２０１８－１２－<<<<505>>>>－－－－－－－－－－－
            If txtFOCUS.Text <> "" Then
                ' The barcode branches below leave txtFOCUS cleared once they accept a scan. Some
                ' unmatched formats leave the text in place.
                TraceOut("※ BARCODE:" & txtFOCUS.Text)
                Dim PCID_WK As Integer              'バーコード受付２０１８－１２－<<<<505>>>>
                ' User ids under 10000 are raised into the five-digit range so both forms compare
                ' the same way below. For example, 42 becomes 10042, while 10042 stays as it is.
                If CInt(SYS_USERID_BACK) < 10000 Then
                    PCID_WK = 10000 + CInt(SYS_USERID_BACK)
                Else
                    PCID_WK = SYS_USERID_BACK
                End If
                ' For this one PC id the scan is looked up directly in DM_RZPT. Every other id
                ' goes through the RESECON_TYPE formats further down.
                If PCID_WK = CInt("10165") Then
                    '２０１９－０２－－－－－－－－－－－－－－－－－－－－－－－－
                    Dim ANS_BARWK As String
                    Dim CHDAT As String
                    Dim UKENO As Integer
                    Dim CYDAT As Date
                    Dim SQLWK As String
                    ANS_BARWK = txtFOCUS.Text
                    CYDAT = Now
                    ' The key is built from the first three characters of today's yyyyMMdd string
                    ' plus the first five barcode characters. Characters 6 to 9 give the receipt
                    ' number. For scan "123450042", CHDAT is those three date digits followed by
                    ' "12345", and UKENO is 42. A non-numeric receipt part fails the Integer
                    ' conversion and lands in the Catch below.
                    CHDAT = Microsoft.VisualBasic.Left(CYDAT.ToString("yyyyMMdd"), 3) & Mid(ANS_BARWK, 1, 5)
                    UKENO = Mid(ANS_BARWK, 6, 4)
                    ' The box is cleared before the query, so the same scan is not handled again
                    ' on the next press.
                    txtFOCUS.Text = ""
                    Try
                        TraceOut("※ バーコード未収金呼出し START")
                        SQLWK = ""
                        SQLWK = SQLWK & "SELECT * FROM DM_RZPT"
                        ' Single quotes in CHDAT are doubled inside the SQL literal. UKENO is an
                        ' Integer, so it is appended unquoted.
                        SQLWK = SQLWK & " WHERE D0060 = '" & Replace(CHDAT, "'", "''") & "'"
                        SQLWK = SQLWK & "   AND D0065 =  " & UKENO
                        RS_DM_RZPT = MSTDB.Execute(SQLWK)
                        With RS_DM_RZPT
                            ' A matching slip row leads to the prompts below. No row leads to the
                            ' not-found message and an immediate exit.
                            If .EOF <> True Then
                                TraceOut("※ 負担金検索:" & SQLWK)
                                Dim NYUKIN_D0010 As String = ""
                                Dim NYUKIN_D0180 As Integer = 0
                                Dim TEGAKI_D1120 As String = ""
                                Dim TEGAKI_D1130 As String = ""

                                ' A NULL column becomes "" or 0, so the later comparisons with ""
                                ' and 0 do not fail on DBNull.
                                If IsDBNull(.Fields("D0010").Value) Then
                                    NYUKIN_D0010 = ""       '患者コード
                                Else
                                    NYUKIN_D0010 = .Fields("D0010").Value
                                End If

                                If IsDBNull(.Fields("D0180").Value) Then
                                    NYUKIN_D0180 = 0        '負担金額
                                Else
                                    NYUKIN_D0180 = .Fields("D0180").Value
                                End If

                                If IsDBNull(.Fields("D1120").Value) Then
                                    TEGAKI_D1120 = ""       '負担金メモ
                                Else
                                    TEGAKI_D1120 = .Fields("D1120").Value
                                End If

                                If IsDBNull(.Fields("D1130").Value) Then
                                    TEGAKI_D1130 = ""       '入金予定日
                                Else
                                    TEGAKI_D1130 = .Fields("D1130").Value
                                End If

                                'メモ表示－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－
                                If TEGAKI_D1120 <> "" Then
                                    intMEMO_HYOUJI = 1      'メモ表示フラグ
                                    frm91KAKUNIN_TITLE = "メモ"
                                    frm91KAKUNIN_MSG1 = Mid(TEGAKI_D1120, 1, 25)
                                    frm91KAKUNIN_MSG2 = Mid(TEGAKI_D1120, 26, 20)
                                    If TEGAKI_D1130 <> "" Then
                                        frm91KAKUNIN_MSG3 = "入金予定日：" & TEGAKI_D1130
                                    Else
                                        frm91KAKUNIN_MSG3 = ""
                                    End If
                                    SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                                    ' Each dialog follows the same pattern. The message fields and
                                    ' SYS_BLACKBACK_FORM are assigned first, then frm01BACKFORM is
                                    ' shown modally, so the assignments must come before
                                    ' ShowDialog.
                                    Dim frmInstance As New frm01BACKFORM
                                    frmInstance.ShowDialog()
                                End If
                                'バーコードＲＺ－－－－－－－－－－－－－－－－－－－－－－－－－－－
                                'バーコード２０１８－１２－<<<<502>>>>－－－－－－－－－－－－－－－
                                strSYOKAI_MODE = "全て"
                                ' Loads every outstanding record for the slip's patient code.
                                ' Marking row 0 selected lets the common loop further down pick
                                ' that patient up after this block.
                                MISYU_KANJYA_GETALL(picMISYU_ON.Visible, picNYUKIN_ON.Visible, picURIKAKE_ON.Visible, NYUKIN_D0010, "", "", "")
                                TraceOut("MISYU_KANJYA_GETALL" & SQLWK)
                                If D_MISYU_CNT > 0 Then
                                    D_MISYU_TB(0).SELKB = "1"
                                End If
                                ' D_SYOHO_CNT is sampled before and after SYOHO_GETALL to count
                                ' the rows this call appended. For example, old 0 and new 3 give
                                ' D_SYOHO_CNT_NEW = 3. D_SYOHO_CNT is reset later, so these rows
                                ' only steer the prompts.
                                Dim D_SYOHO_CNT_OLD As Integer = D_SYOHO_CNT
                                ' A failed load closes the recordset and leaves straight away,
                                ' without reaching MISYU_EXIT.
                                If SYOHO_GETALL(NYUKIN_D0010) = False Then
                                    lblERRMSG.Text = "未収金の呼出しに失敗しました。"
                                    .Close()
                                    Exit Sub
                                End If
                                Dim D_SYOHO_CNT_NEW As Integer = D_SYOHO_CNT - D_SYOHO_CNT_OLD
                                'バーコード２０１８－１２－<<<<502>>>>－－－－－－－－－－－－－－－
                                If D_SYOHO_CNT_NEW = 0 Then
                                    '処方箋読込を完済に表示さしその他の未収金はありません
                                    picKAKO_ON_Click(sender, e)

                                    ' No new prescriptions means nothing else is owed. The paid
                                    ' view is switched on, and the result text depends only on
                                    ' whether this slip carried a charge. The handler then ends.
                                    If NYUKIN_D0180 = 0 Then
                                        '負担金が０の場合
                                        frm91KAKUNIN_TITLE = "結果"
                                        frm91KAKUNIN_MSG1 = "この【引換券】には負担金はありません。"
                                        frm91KAKUNIN_MSG2 = ""
                                        frm91KAKUNIN_MSG3 = "◇◇◇◇　その他の未収金もありません　◇◇◇◇"
                                        SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                                        Dim frmInstance As New frm01BACKFORM
                                        frmInstance.ShowDialog()
                                    Else
                                        '負担金があった場合
                                        frm91KAKUNIN_TITLE = "結果"
                                        frm91KAKUNIN_MSG1 = "この【引換券】の負担金はお支払い済です。"
                                        frm91KAKUNIN_MSG2 = ""
                                        frm91KAKUNIN_MSG3 = "◇◇◇◇　その他の未収金もありません　◇◇◇◇"
                                        SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                                        Dim frmInstance As New frm01BACKFORM
                                        frmInstance.ShowDialog()
                                    End If
                                    .Close()
                                    Exit Sub
                                End If

                                ' Other prescriptions are outstanding. For a zero-charge slip the
                                ' user is asked whether to load them. "NO" ends the handler, and
                                ' "YES" falls through to the common loop with row 0 selected.
                                If NYUKIN_D0180 = 0 Then
                                    '負担金が０の場合
                                    frm92KAKUNIN_TITLE = "確認"
                                    frm92KAKUNIN_MSG1 = "この【引換券】には負担金はありません。"
                                    frm92KAKUNIN_MSG2 = "◆◆◆　その他の未収金があります。　　　◆◆◆"
                                    frm92KAKUNIN_MSG3 = "◆◆◆　その他の未収金も呼び出しますか？◆◆◆"
                                    frm92KAKUNIN_DEFAULT = "YES"                'デフォルトＹＥＳ
                                    SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                                    Dim frmInstance As New frm01BACKFORM
                                    frmInstance.ShowDialog()
                                    If frm92KAKUNIN_STS = "NO" Then
                                        .Close()
                                        Exit Sub
                                    End If
                                Else
                                    Dim I As Integer = 0
                                    Dim NYUKIN_CHECK As Integer = 0
                                    ' Only the appended range is searched, and a row must match
                                    ' both CHDAT and UKENO to count as the scanned slip.
                                    For I = D_SYOHO_CNT_OLD To D_SYOHO_CNT - 1

                                        If D_SYOHO_TB(I).CHDAT = CHDAT And D_SYOHO_TB(I).UKENO = UKENO Then
                                            NYUKIN_CHECK = 1
                                            Exit For
                                        End If

                                    Next
                                    ' When the single appended row is the scanned slip itself, no
                                    ' prompt is needed and processing continues. Otherwise the
                                    ' wording depends on whether the slip is still unpaid, and
                                    ' "NO" switches to the paid view before leaving.
                                    If D_SYOHO_CNT - D_SYOHO_CNT_OLD = 1 And NYUKIN_CHECK = 1 Then
                                    Else
                                        If NYUKIN_CHECK = 1 Then
                                            '負担金がある場合
                                            frm92KAKUNIN_TITLE = "確認"
                                            frm92KAKUNIN_MSG1 = "この【引換券】の負担金を呼出します。"
                                            frm92KAKUNIN_MSG2 = "◆◆◆　その他の未収金があります。　　　◆◆◆"
                                            frm92KAKUNIN_MSG3 = "◆◆◆　その他の未収金も呼び出しますか？◆◆◆"
                                            frm92KAKUNIN_DEFAULT = "YES"                'デフォルトＹＥＳ
                                            SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                                            Dim frmInstance As New frm01BACKFORM
                                            frmInstance.ShowDialog()
                                            If frm92KAKUNIN_STS = "NO" Then
                                                picKAKO_ON_Click(sender, e)         '処方箋読込を完済に表示す
                                                .Close()
                                                Exit Sub
                                            End If
                                        Else
                                            '負担金がない場合
                                            frm92KAKUNIN_TITLE = "確認"
                                            frm92KAKUNIN_MSG1 = "この【引換券】の負担金はお支払い済です。"
                                            frm92KAKUNIN_MSG2 = "◆◆◆　その他の未収金があります。　　　◆◆◆"
                                            frm92KAKUNIN_MSG3 = "◆◆◆　その他の未収金を呼び出しますか？◆◆◆"
                                            frm92KAKUNIN_DEFAULT = "YES"                'デフォルトＹＥＳ
                                            SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                                            Dim frmInstance As New frm01BACKFORM
                                            frmInstance.ShowDialog()
                                            If frm92KAKUNIN_STS = "NO" Then
                                                picKAKO_ON_Click(sender, e)         '処方箋読込を完済に表示す
                                                .Close()
                                                Exit Sub
                                            End If
                                        End If
                                    End If
                                End If
                                ' The recordset is closed before control falls through to the
                                ' common selection loop.
                                .Close()
                            Else
                                .Close()
                                'バーコード受付２０１８－１２－<<<<504>>>>－－－－－－－－－－－
                                lblERRMSG.Text = "該当する処方せん番号が見つかりません。"
                                '----------------------------------------------------------------
                                Exit Sub
                            End If
                        End With
                    Catch ex As Exception
                        ' A lookup error is reported, and execution still continues after the Try
                        ' into the common loop with whatever D_MISYU_TB now holds.
                        ERROR_MESSAGE("", "btnSENTAKU_Click", ex.Message)
                    End Try
                    TraceOut("※ バーコード未収金呼出し END")
                    '------------------------------------------------------------------------------------------
                Else
                    ' The system parameter picked here decides which barcode layout is expected.
                    ' Each branch below ends with the same steps: paid view off, load by barcode,
                    ' select row 0, redraw, clear the box.
                    Dim RESECON_TYPE As String = M_SYSF_TB(286).PARA1
                    If RESECON_TYPE = RESECON_SS Then
                        '関屋システムサービス----------------------------------------------------------------------
                        If txtFOCUS.Text.Length = 13 Then
                            ' A 13-character scan is accepted only when it starts with "20", and
                            ' the whole text goes in as the last filter argument. Any other
                            ' 13-character scan and any length other than 13 or 10 are just
                            ' cleared.
                            If Microsoft.VisualBasic.Left(txtFOCUS.Text, 2) = "20" Then
                                Dim BARCODE10 As String = txtFOCUS.Text
                                ' The paid view is switched off before loading, so
                                ' MISYU_KANJYA_GETALL receives the unpaid visibility flags.
                                picKAKO_OFF_Click(sender, e)
                                MISYU_KANJYA_GETALL(picMISYU_ON.Visible, picNYUKIN_ON.Visible, picURIKAKE_ON.Visible, "", "", "", BARCODE10)
                                MISYU_SENTAKU(0)
                                MISYU_GAMEN_EDIT()
                                txtFOCUS.Text = ""
                            Else
                                '誤った空バーコードを読込んだ場合
                                txtFOCUS.Text = ""
                            End If
                        ElseIf txtFOCUS.Text.Length = 10 Then
                            Dim BARCODE10 As String = txtFOCUS.Text
                            picKAKO_OFF_Click(sender, e)
                            MISYU_KANJYA_GETALL(picMISYU_ON.Visible, picNYUKIN_ON.Visible, picURIKAKE_ON.Visible, "", "", "", BARCODE10)
                            MISYU_SENTAKU(0)
                            MISYU_GAMEN_EDIT()
                            txtFOCUS.Text = ""
                        Else
                            '誤ったバーコードを読込んだ場合
                            txtFOCUS.Text = ""
                        End If
                        '------------------------------------------------------------------------------------------------------------
                        '他のシステムと処理順が逆だったので並び変え
                    ElseIf RESECON_TYPE = RESECON_EM OrElse RESECON_TYPE = RESECON_EP Then
                        ' The last character is dropped and the rest must be numeric. It is
                        ' rebuilt as "00" plus the first eight digits plus the remainder padded to
                        ' five digits. For example, "2012345678901" becomes "20123456" and 7890,
                        ' giving "002012345607890". A non-numeric body leaves the box unchanged.
                        If Microsoft.VisualBasic.Left(txtFOCUS.Text, 2) = "20" And txtFOCUS.Text.Length > 9 Then
                            'エニマスシステムサービス
                            Dim lenWK As Integer = txtFOCUS.Text.Length
                            Dim WK1 As String = Microsoft.VisualBasic.Left(txtFOCUS.Text, lenWK - 1)
                            If IsNumeric(WK1) Then
                                Dim strWK1 As String = "00"
                                Dim strWK3 As String = Mid(WK1, 1, 8)
                                Dim intWK2 As Integer = CInt(Mid(WK1, 9))
                                Dim strWK4 As String

                                strWK4 = strWK1 & strWK3 & intWK2.ToString("D5")

                                Dim BARCODE10 As String = strWK4
                                picKAKO_OFF_Click(sender, e)
                                MISYU_KANJYA_GETALL(picMISYU_ON.Visible, picNYUKIN_ON.Visible, picURIKAKE_ON.Visible, "", "", "", BARCODE10)
                                MISYU_SENTAKU(0)
                                MISYU_GAMEN_EDIT()
                                txtFOCUS.Text = ""
                            End If
                        ElseIf IsNumeric(txtFOCUS.Text) Then
                            ' A 10-digit number goes in as the last filter argument, and a 9-digit
                            ' number as the first one. Other lengths leave the text in the box.
                            If txtFOCUS.Text.Length = 10 Then
                                '標準のシステムサービス
                                Dim BARCODE10 As String = txtFOCUS.Text
                                picKAKO_OFF_Click(sender, e)
                                MISYU_KANJYA_GETALL(picMISYU_ON.Visible, picNYUKIN_ON.Visible, picURIKAKE_ON.Visible, "", "", "", BARCODE10)
                                MISYU_SENTAKU(0)
                                MISYU_GAMEN_EDIT()
                                txtFOCUS.Text = ""
                            ElseIf txtFOCUS.Text.Length = 9 Then
                                '標準のシステムサービス
                                Dim BARCODE09 As String = txtFOCUS.Text
                                picKAKO_OFF_Click(sender, e)
                                MISYU_KANJYA_GETALL(picMISYU_ON.Visible, picNYUKIN_ON.Visible, picURIKAKE_ON.Visible, BARCODE09, "", "", "")
                                MISYU_SENTAKU(0)
                                MISYU_GAMEN_EDIT()
                                txtFOCUS.Text = ""
                            End If
                        End If
                    ElseIf RESECON_TYPE = RESECON_PH Then
                        '保健薬局
                        Dim BARCODE09 As String = Microsoft.VisualBasic.Left(txtFOCUS.Text, txtFOCUS.Text.Length - 1)
                        ' This layout drops the final character and passes the rest as the first
                        ' filter argument. txtFOCUS is known to be non-empty here, so Length - 1
                        ' is never negative.
                        picKAKO_OFF_Click(sender, e)
                        MISYU_KANJYA_GETALL(picMISYU_ON.Visible, picNYUKIN_ON.Visible, picURIKAKE_ON.Visible, BARCODE09, "", "", "")
                        MISYU_SENTAKU(0)
                        MISYU_GAMEN_EDIT()
                        txtFOCUS.Text = ""
                    End If
                End If
            End If
            '２７・０８・０５－－－－－　相対の場合はここまで－－－－－－－－－－－－－－－－－－－－－－－－－－－
            D_SYOHO_SELECT_KENSU = 0                                '選択件数
            ' The result table is rebuilt from scratch for the selected rows. This also discards
            ' prescriptions appended during the barcode lookup. D_SYOHO_NYUKIN records whether the
            ' paid view is showing.
            D_SYOHO_CNT = 0                                         '取得件数
            D_SYOHO_TB = Nothing                                    '取得テーブル
            D_SYOHO_NYUKIN = picNYUKIN_ON.Visible                   '照会区分
            '未収金テーブルのループ－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－
            For I As Integer = 0 To (D_MISYU_CNT - 1)
                ' A selected row with nothing outstanding is loaded only if it is not on a
                ' receivable, has a charge, and the paid view is off. A row with an amount
                ' outstanding is lock-checked when MCNT1 is 1 and then loaded.
                If D_MISYU_TB(I).SELKB = "1" Then
                    If D_MISYU_TB(I).MISYU = 0 Then
                        '完済またはＯＮ分は選択不可
                        If D_MISYU_TB(I).SSETU <> 0 Then
                            lblERRMSG.Text = "■ 売掛済みの処方せんは選択できません。"
                            ' Each GoTo leaves the Try to stop the timer. Prescriptions already
                            ' appended by earlier rows stay in D_SYOHO_TB.
                            GoTo MISYU_EXIT
                        End If
                        '負担金がない場合は選択不可
                        If D_MISYU_TB(I).PAID = 0 Then
                            lblERRMSG.Text = "■ 負担金の無い処方せんは選択できません。"
                            GoTo MISYU_EXIT
                        End If
                        If picNYUKIN_ON.Visible = True Then
                            lblERRMSG.Text = "■ 入金済みの処方せんは選択できません。"
                            GoTo MISYU_EXIT
                        End If
                        If SYOHO_GETALL(D_MISYU_TB(I).KANJA) = False Then
                            lblERRMSG.Text = "未収情報の取得に失敗しました。"
                            GoTo MISYU_EXIT
                        End If
                    Else
                        If D_MISYU_TB(I).MCNT1 = 1 Then
                            '中に誰かが居る場合は処理なしてエラーにする
                            'AUTOLOCK（会計情報がロックされていたら）
                            If DM_RZPT_LOCK_CHECK(D_MISYU_TB(I).KANJA, D_MISYU_TB(I).SYNUM) = True Then
                                GYO_COLOR_SET(I, Color.Gray)                '行の色を灰色に塗る
                                D_MISYU_TB(I).SELKB = "0"
                                D_MISYU_TB(I).LOCK = "1"
                                If I < 10 Then
                                    lblBIKOU(I).Text = "◆会計中◆"
                                End If
                                lblERRMSG.Text = "■ この処方せんは会計中のため選択できません。"
                                GoTo MISYU_EXIT
                            End If
                            TraceOut("DM_RZPT_LOCK_CHECK END")
                        End If

                        '未収金の場合は全ての処方箋を対象とする
                        If SYOHO_GETALL(D_MISYU_TB(I).KANJA) = False Then
                            lblERRMSG.Text = "未収情報の取得に失敗しました。"
                            GoTo MISYU_EXIT
                        End If
                        TraceOut("SYOHO_GETALL END")
                    End If
                End If
            Next
            '件数チェック－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－
            If D_SYOHO_CNT = 0 Then
                ' With nothing loaded, only the message is set, and control falls through to
                ' MISYU_EXIT, which stops the timer.
                lblERRMSG.Text = "未収金のある患者・処方せんを選択してください。"
            Else
                'ＯＮになっている処方選択を強制的に変更する
                REFRESH_KUBUN_HYOUJI("自動表示停止")
                ' Auto display and the timer are stopped before any dialog, so an automatic
                ' refresh cannot replace the tables being handed over.
                timJIDOU.Enabled = False
                '件数が１件の場合--------------------------------------------------------------------------------------------
                If D_SYOHO_CNT = 1 Then
                    ' For one prescription with a partial-payment request, the row is copied into
                    ' D_SYOHO for frm34. Its edited copy is written back to row 0 unless the
                    ' dialog returned "CANCEL".
                    TraceOut("※ 抽出した処方件数=1")
                    If intICHIBU_KBN = 1 Then
                        D_SYOHO = D_SYOHO_TB(0)
                        '一部入金処理へ移行-------------------------------------------------------------------------------------
                        SYS_BLACKBACK_FORM = "frm34一部入金"
                        Dim frmInstance As New frm01BACKFORM
                        frmInstance.ShowDialog()
                        If frm34ICHIBU_RET = "CANCEL" Then
                            ' This off-then-on pair leaves the auto-call timer running after a
                            ' cancel, and the form stays open.
                            timJIDOU.Enabled = False        '自動呼出しのタイマー停止
                            timJIDOU.Enabled = True         '自動呼出しのタイマー起動
                            Exit Sub
                        End If
                        D_SYOHO_TB(0) = D_SYOHO
                    End If
                    ' These return flags tell the caller that a prescription was chosen before the
                    ' form closes.
                    SYS_RESCON_MISYU_RET = 1
                    MISYU_MODE = "OK"
                    TraceOut(" Me.Close")
                    Me.Close()
                Else
                    '処方画面へ－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－--
                    TraceOut("抽出した処方件数=" & D_SYOHO_CNT)
                    ' For several prescriptions, the choice form reports through
                    ' mod55MISYU_DATA.MISYU_MODE. "OK" closes this form too. Anything else
                    ' restarts the timer and redraws the selection count.
                    Dim frmInstance As New frm23処方せん選択
                    frmInstance.ShowDialog()
                    If mod55MISYU_DATA.MISYU_MODE = "OK" Then
                        SYS_RESCON_MISYU_RET = 1
                        Me.Close()
                    Else
                        timJIDOU.Enabled = False        '自動呼出しのタイマー停止
                        timJIDOU.Enabled = True         '自動呼出しのタイマー起動
                        lblSELKENSU_Click(sender, e)    '選択件数が０の場合は再表示
                    End If
                End If
                ' Leaving here skips MISYU_EXIT, so the timer keeps whatever state the branch
                ' above set.
                Exit Sub
                '-----------------------------------------------------------------------------------------------------
            End If
            '------------------------------------------------------------------------------------------------------------
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "btnSENTAKU_Click", ex.Message)
        End Try

' Reached by the GoTo exits, after a caught exception, and when no prescriptions were loaded. In
' each case the auto-call timer is left off.
MISYU_EXIT:
        timJIDOU.Enabled = False        '自動呼出しのタイマー停止
    End Sub

    ''' <summary>
    ''' Opens the history form for exactly one patient. Several selected rows are allowed only if
    ''' they share a patient code. Afterwards, a non-empty SYS_NYUDEL_D0010 closes this form, and
    ''' otherwise the list is redrawn and refreshed if the history form reported "OK".
    ''' </summary>
    Private Sub btnRIREKI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRIREKI.Click

        'txtFOCUSにカーソルを移す－－－－－－－－－－－－－－－－－－－
        txtFOCUS.Focus()

        ' Auto display is stopped before validation, and this handler never restarts it.
        REFRESH_KUBUN_HYOUJI("自動表示停止")
        Try
            '入力値のクリア－－－－－－－－－－－－－－－－－－－－－－－－－
            txtINDATA.Text = ""
            lblERRMSG.Text = ""

            D_SYOHO_SELECT_KENSU = 0                                '選択件数
            D_SYOHO_CNT = 0                                         '取得件数
            D_SYOHO_TB = Nothing                                    '取得テーブル

            '未収金テーブルのループ－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－
            SEL_KANJA = ""
            ' SEL_KANJA_IDX keeps the first selected row for the patient. Later rows for the same
            ' patient are accepted but do not change it.
            For I As Integer = 0 To (D_MISYU_CNT - 1)
                If D_MISYU_TB(I).SELKB = "1" Then
                    If SEL_KANJA = "" Then
                        SEL_KANJA = D_MISYU_TB(I).KANJA
                        SEL_KANJA_IDX = I               '対象となる行
                    ElseIf SEL_KANJA <> D_MISYU_TB(I).KANJA Then
                        lblERRMSG.Text = "■ 履歴表示は、複数患者の選択はできません"
                        Exit Sub
                    End If
                End If
            Next
            If SEL_KANJA = "" Then
                lblERRMSG.Text = "■ 履歴表示する患者を選んでください"
                Exit Sub
            End If

            Dim frmInstance As New frm26処方せん履歴
            frmInstance.ShowDialog()
            If SYS_NYUDEL_D0010 <> "" Then
                '処方箋削除処理が行われた－－－－－－－－－－－－－－－－－－－－－－－－－－－
                Me.Close()
            Else
                '表示
                MISYU_GAMEN_EDIT()

                If SYS_RZPT_DELRET = "OK" Then
                    '再表示
                    SYS_RZPT_DELRET = ""
                    btnREFRESH_Click(sender, e)
                End If
            End If

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "btnRIREKI_Click", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Validates every selected row, counts them, and opens the receivable-assignment form. The
    ''' timer is restarted and the list redrawn after that form closes.
    ''' </summary>
    Private Sub btnKAKESET_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnKAKESET.Click

        'txtFOCUSにカーソルを移す－－－－－－－－－－－－－－－－－－－
        txtFOCUS.Focus()

        Try
            '入力値のクリア－－－－－－－－－－－－－－－－－－－－－－－－－
            txtINDATA.Text = ""
            lblERRMSG.Text = ""
            SEL_KANJA = ""                              '選択された患者

            'OP00からコピー
            D_SYOHO_SELECT_KENSU = 0
            For I As Integer = 0 To (D_MISYU_CNT - 1)

                If D_MISYU_TB(I).SELKB = "1" Then
                    ' Any selected row with nothing outstanding stops the handler with one of
                    ' three messages. Only rows with an outstanding amount can be assigned.
                    If D_MISYU_TB(I).MISYU = 0 Then
                        '完済またはＯＮ分は選択不可
                        If D_MISYU_TB(I).SSETU <> 0 Then
                            lblERRMSG.Text = "■ 売掛済みの処方せんは選択できません。"
                            Exit Sub
                        End If
                        '負担金がない場合は選択不可
                        If D_MISYU_TB(I).PAID = 0 Then
                            lblERRMSG.Text = "■ 負担金の無い処方せんは選択できません。"
                            Exit Sub
                        End If
                        lblERRMSG.Text = "■ 入金済みの処方せんは選択できません。"
                        Exit Sub
                    End If
                    If D_MISYU_TB(I).SSETU <> 0 Then
                        lblERRMSG.Text = "■ 売掛設定済の患者は選択できません。（" & D_MISYU_TB(I).KANJA & "：" & D_MISYU_TB(I).KANNA & "）"
                        Exit Sub
                    End If
                    If D_MISYU_TB(I).SSTKB = "1" Then
                        lblERRMSG.Text = "■ 個人売掛は売掛設定できません。"
                        Exit Sub
                    End If
                    ' The count is only tested for zero below. A single rejected row stops
                    ' everything, so partial sets are never assigned.
                    D_SYOHO_SELECT_KENSU = D_SYOHO_SELECT_KENSU + 1
                End If
            Next

            '件数チェック－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－
            If D_SYOHO_SELECT_KENSU = 0 Then
                lblERRMSG.Text = "■ 売掛設定する患者を選んでください"
                Exit Sub
            End If

            'ＯＮになっている処方選択を強制的に変更する
            REFRESH_KUBUN_HYOUJI("自動表示停止")
            timJIDOU.Enabled = False
            SYS_BLACKBACK_FORM = "frm29売掛施設割付"
            Dim frmInstance As New frm01BACKFORM
            frmInstance.ShowDialog()
            timJIDOU.Enabled = True
            ' The list is reloaded after the assignment form, so rows it changed show their new
            ' state.
            MISYU_HYOUJI()

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "btnKAKESET_Click", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only when attached to the labels with
    ''' AddHandler. Labels are matched by Equals against sender, and a sender outside the ten labels
    ''' does nothing.
    ''' </summary>
    Private Sub lblCYODT_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        For i As Integer = 0 To 9
            If lblCYODT(i).Equals(sender) Then
                MISYU_SENTAKU(i)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Uses the same ten-label search as lblCYODT_Click, so clicking any column of a row selects
    ''' the same row index.
    ''' </summary>
    Private Sub lblUKENO_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        For i As Integer = 0 To 9
            If lblUKENO(i).Equals(sender) Then
                MISYU_SENTAKU(i)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Row index i is passed unchanged to MISYU_SENTAKU, which interprets it against the rows
    ''' currently displayed.
    ''' </summary>
    Private Sub lblKANID_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        For i As Integer = 0 To 9
            If lblKANID(i).Equals(sender) Then
                MISYU_SENTAKU(i)
                Exit For
            End If
        Next
    End Sub
    Private Sub lblNAMBK_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        For i As Integer = 0 To 9
            If lblNAMBK(i).Equals(sender) Then
                MISYU_SENTAKU(i)
                Exit For
            End If
        Next
    End Sub
    Private Sub lblNAMKA_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        For i As Integer = 0 To 9
            If lblNAMKA(i).Equals(sender) Then
                MISYU_SENTAKU(i)
                Exit For
            End If
        Next
    End Sub
    Private Sub lblKANNA_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        For i As Integer = 0 To 9
            If lblKANNA(i).Equals(sender) Then
                MISYU_SENTAKU(i)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Clicking the insurance column selects the row in the same way as the other columns.
    ''' </summary>
    Private Sub lblHOKEN_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        For i As Integer = 0 To 9
            If lblHOKEN(i).Equals(sender) Then
                MISYU_SENTAKU(i)
                Exit For
            End If
        Next
    End Sub
End Class
