' Lets the user either discharge a patient from a facility or move them to another one, depending
' on the mode string SYS_KAKE_MODE that is set before the form opens. On load the form shows the
' patient, their current facility, their facility history from DM_KNJS_TB and their receivable
' lines from D_KMEI_TB. It also blocks choosing a date on or before the first paid billing period
' it finds. The update button rewrites the patient record DM_KNJA and closes the open DM_KNJS row;
' when moving, it also inserts a new row that starts the next day. It then calls URIKAKE_KAIJYO
' when D_UMEI_GET_IDOU returns True. The outcome goes back to the caller through SYS_KAKE_RET as
' "OK" or "CANCEL".
Imports IxneVik.mod70MPOSMST
Imports IxneVik.mod72MPOSDAT

Public Class frm85MNT_患者_移動

    Private Sub frm85MNT_患者_移動_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        lblTITLE.Text = SYS_KAKE_MODE
        '施設退所の場合は施設選択項目を非表示
        If SYS_KAKE_MODE = "施設退所" Then
            Panel2.Visible() = False
        End If

        If SYS_BAI_RITSU <> 1.0 Then
            ' Button images and the form layout are rescaled only when the global scale factor
            ' differs from 1.0.
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            btnUPDATE.Image = Magnify(btnUPDATE.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            resizeForm(frm00MAIN, Me, Height, Width)
        End If

        lblKANJYA.Text = CStr(DM_KNJA.D0010) & " " & DM_KNJA.D0030


        '施設コンボボックス作成
        For i As Integer = 0 To M_SSET_CNT - 1
            ' Items are added in M_SSET_TB order, so the combo's SelectedIndex is also the index
            ' into M_SSET_TB; the update handler relies on this.
            cmbSISETSU.Items.Add(M_SSET_TB(i).D0010.ToString("D3") & " " & M_SSET_TB(i).D0020)
        Next

        ' Nothing is preselected, so a move is rejected until the user picks a destination
        ' explicitly.
        cmbSISETSU.SelectedIndex = -1

        '施設取得
        lblERRMSG.Text = ""
        lblSSETMEI.Text = ""

        ' The current facility is looked up from the patient's facility code D0120; the label
        ' stays empty if the lookup fails.
        If M_SSET_GET(DM_KNJA.D0120) = True Then
            lblSSETMEI.Text = M_SSET.D0010.ToString("D3") & " " & M_SSET.D0020
        End If


        '施設一覧
        lvwICHIRAN.FullRowSelect = True

        lvwICHIRAN.Items.Clear()

        If DM_KNJS_GETALL(DM_KNJA.D0010) = True Then

            For i As Integer = 0 To DM_KNJS_CNT - 1

                Dim DBF_S_DATE As String
                Dim DBF_E_DATE As String

                DBF_S_DATE = DM_KNJS_TB(i).D0420

                DBF_E_DATE = ""
                ' An end date of 2999/12/31 marks a stay that is still open, and the update
                ' handler checks for the same value. It is shown as dashes here.
                If DM_KNJS_TB(i).D0430 = "2999/12/31" Then
                    DBF_E_DATE = "----/--/--"
                Else
                    DBF_E_DATE = DM_KNJS_TB(i).D0430
                End If

                'ListView1の列順にSUBITEMを作成
                lvwICHIRAN.Items.Add(New ListViewItem(New String() {"", DBF_S_DATE, DBF_E_DATE, DM_KNJS_TB(i).D0440.ToString("D3"), DM_KNJS_TB(i).SNAME}))

            Next

        End If



        ' lblNYUSYO always holds the day after the chosen date, and on a move it becomes the new
        ' facility row's start date. For example, picking the 10th of a month makes it the 11th.
        lblNYUSYO.Text = DateAdd(DateInterval.Day, 1, dtpTAISYO.Value).ToString("yyyy年MM月dd日")

        lblMSG1.Text = ""

        '◆施設退所↓
        SYS_KAKE_DISP = "施設退所"

        '売掛計上取得（カナ順）
        If D_UMEI_KAKE_MEISAI(DM_KNJA.D0120, DM_KNJA.D0010, "", "", "1", "") = True Then

            Dim DBYM() As String
            Dim found() As String

            Dim sCnt As Integer = 0
            ' Collects each distinct billing period once, in first-seen order. For example, rows
            ' with periods A, B, A, C give DBYM = A, B, C and sCnt = 3.
            For i As Integer = 0 To D_KMEI_CNT - 1
                For k As Integer = 0 To sCnt - 1
                    If D_KMEI_TB(i).請求年月 = DBYM(k) Then
                        GoTo NextRecord
                    End If
                Next
                ReDim Preserve DBYM(sCnt)
                ReDim Preserve found(sCnt)
                DBYM(sCnt) = D_KMEI_TB(i).請求年月
                sCnt += 1
NextRecord:
            Next

            If sCnt > 0 Then
                ' The guard is needed because DBYM is still Nothing when there were no rows. In
                ' the A, B, C example the order becomes C, B, A.
                System.Array.Reverse(DBYM)
            End If

            ' found is filled after the reversal, so found(k) matches the reversed DBYM(k). A
            ' period is marked "1" if any of its rows has a nonzero payment.
            For k As Integer = 0 To sCnt - 1
                For i As Integer = 0 To D_KMEI_CNT - 1
                    If D_KMEI_TB(i).請求年月 = DBYM(k) Then
                        If D_KMEI_TB(i).入金金額 <> 0 Then
                            found(k) = "1"
                            Exit For
                        End If
                    End If
                Next
            Next

            Dim CNT = 0
            ' Rows are listed grouped by period, in reversed period order. The periods are stored
            ' as yyyyMMdd strings and are reformatted with slashes for display.
            For k As Integer = 0 To sCnt - 1
                For i As Integer = 0 To D_KMEI_CNT - 1
                    If D_KMEI_TB(i).請求年月 = DBYM(k) Then

                        Dim F_TAISYOU As String
                        Dim F_KEIZYOU As String

                        F_TAISYOU = Mid(DBYM(k), 1, 4) & "/" & Mid(DBYM(k), 5, 2) & "/" & Mid(DBYM(k), 7, 2)
                        F_KEIZYOU = Mid(D_KMEI_TB(i).計上日付, 1, 4) & "/" & Mid(D_KMEI_TB(i).計上日付, 5, 2) & "/" & Mid(D_KMEI_TB(i).計上日付, 7, 2)

                        'ListView1の列順にSUBITEMを作成
                        lvwMEISAI.Items.Add(New ListViewItem(New String() {"", F_TAISYOU, F_KEIZYOU,
                                                                D_KMEI_TB(i).売掛金額.ToString("#,#"),
                                                                D_KMEI_TB(i).入金金額.ToString("#,#")}))

                        If found(k) = "1" Then
                            ' CNT is the index of the item just added, so paid periods are shaded
                            ' gray and unpaid ones white.
                            lvwMEISAI.Items(CNT).BackColor = Color.LightGray
                        Else
                            lvwMEISAI.Items(CNT).BackColor = Color.White
                        End If
                        CNT = CNT + 1
                    End If
                Next
            Next


            If sCnt > 0 Then
                ' The first period marked paid, in reversed order, becomes the picker's minimum
                ' date, which prevents choosing an earlier date.
                For k As Integer = 0 To sCnt - 1
                    If found(k) = "1" Then
                        Dim dat As String = Mid(DBYM(k), 1, 4) & "/" & Mid(DBYM(k), 5, 2) & "/" & Mid(DBYM(k), 7, 2)
                        lblMSG1.Text = "※ 入金済の締日（" & dat & "）以前の退所はできません。"
                        dtpTAISYO.MinDate = CDate(dat)
                        Exit For
                    End If
                Next
            End If

        End If

    End Sub

    Private Sub btnUPDATE_Click(sender As Object, e As EventArgs) Handles btnUPDATE.Click
        Try
            lblERRMSG.Text = ""

            Dim wKNO As Integer   'かな順№
            Dim wSKNO As Integer = 0
            Dim wDATE As String = ""
            Dim wSSETCD2 As Integer = 0
            Dim wTCODE As String = ""

            wKNO = DM_KNJA.D0010
            wSKNO = DM_KNJA.D0120

            ' Both the patient record and the first history row must still carry the open-ended
            ' sentinel; otherwise the patient is treated as already discharged.
            If DM_KNJA.D0270 <> "2999/12/31" Then
                lblERRMSG.Text = "患者（DM_KNJA）は既に退所状態です。"
                Exit Sub
            End If
            ' DM_KNJS_TB(0) is treated as the current open stay both here and in the update steps
            ' below.
            If DM_KNJS_TB(0).D0430 <> "2999/12/31" Then
                lblERRMSG.Text = "患者（DM_KNJS）は既に退所状態です。"
                Exit Sub
            End If


            '処理日 
            wDATE = dtpTAISYO.Value.ToString("yyyyMMdd")

            Select Case SYS_KAKE_MODE

                Case "施設退所"
                    ' On discharge, the patient's D0270 and the open history row's end date both
                    ' get the picked date in yyyy/MM/dd form.
                    DM_KNJA.D0270 = dtpTAISYO.Value.ToString("yyyy/MM/dd")

                    If DM_KNJA_SISETSU_UPD() = False Then
                        SPKBEEP(4)
                        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "患者（DM_KNJA）の施設所属の解除に失敗しました。", True)
                        Exit Sub
                    End If

                    DM_KNJS = DM_KNJS_TB(0)
                    DM_KNJS.D0430 = DM_KNJA.D0270
                    If DM_KNJS_UPD() = False Then
                        SPKBEEP(4)
                        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "患者（DM_KNJS）の施設所属の解除に失敗しました。", True)
                        Exit Sub
                    End If

                    ' In this branch wSSETCD2 stays 0, so no destination facility is passed along.
                    If D_UMEI_GET_IDOU(wKNO, wSKNO, wDATE, wSSETCD2, wTCODE, "") = True Then
                        Call URIKAKE_KAIJYO(wSKNO, wSSETCD2)
                    End If

                Case "施設移動"

                    If cmbSISETSU.SelectedIndex < 0 Then
                        lblERRMSG.Text = "移動先の施設を選んでください。"
                        Exit Sub
                    End If
                    ' Rejects choosing the facility the patient is already in, compared by
                    ' facility code.
                    If M_SSET_TB(cmbSISETSU.SelectedIndex).D0010 = DM_KNJA.D0120 Then
                        lblERRMSG.Text = "同じ施設は移動先に選択できません。"
                        Exit Sub
                    End If

                    wSSETCD2 = M_SSET_TB(cmbSISETSU.SelectedIndex).D0010
                    ' wSKNO was captured before this overwrite, so it still holds the old facility
                    ' code for the later calls.
                    DM_KNJA.D0120 = wSSETCD2
                    If DM_KNJA_SISETSU_UPD() = False Then
                        SPKBEEP(4)
                        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "患者（DM_KNJA）の施設移動に失敗しました。", True)
                        Exit Sub
                    End If

                    DM_KNJS = DM_KNJS_TB(0)
                    ' The old stay ends on the picked date, and the new row below starts one day
                    ' later, taken from lblNYUSYO.
                    DM_KNJS.D0430 = dtpTAISYO.Value.ToString("yyyy/MM/dd")
                    If DM_KNJS_UPD() = False Then
                        SPKBEEP(4)
                        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "患者（DM_KNJS）の施設所属の解除に失敗しました。", True)
                        Exit Sub
                    End If

                    DM_KNJS = DM_KNJS_TB(0)
                    ' The new row is copied from the first history row, then given the next-day
                    ' start date, the open-ended end date and the destination code.
                    DM_KNJS.D0420 = CDate(lblNYUSYO.Text).ToString("yyyy/MM/dd")
                    DM_KNJS.D0430 = "2999/12/31"
                    DM_KNJS.D0440 = M_SSET_TB(cmbSISETSU.SelectedIndex).D0010
                    If DM_KNJS_INS() = False Then
                        SPKBEEP(4)
                        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "患者（DM_KNJS）の施設移動に失敗しました。", True)
                        Exit Sub
                    End If

                    '売掛開始
                    If D_UMEI_GET_IDOU(wKNO, wSKNO, wDATE, wSSETCD2, wTCODE, "") = True Then
                        Call URIKAKE_KAIJYO(wSKNO, wSSETCD2)
                    End If


            End Select

            ' The return value is set only when every step succeeded. Any earlier failure exits
            ' with the form still open.
            SYS_KAKE_RET = "OK"
            Me.Close()

        Catch ex As Exception
            ' Any exception is reported through ERROR_MESSAGE and the form stays open without
            ' SYS_KAKE_RET being set here.
            ERROR_MESSAGE("", "", ex.Message)
        End Try

    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click

        '戻り
        SYS_KAKE_RET = "CANCEL"

        Me.Close()

    End Sub

    Private Sub dtpTAISYO_ValueChanged(sender As Object, e As EventArgs) Handles dtpTAISYO.ValueChanged
        ' Keeps lblNYUSYO one day after the picker, including when the value changes because
        ' MinDate was raised during load.
        lblNYUSYO.Text = DateAdd(DateInterval.Day, 1, dtpTAISYO.Value).ToString("yyyy年MM月dd日")
    End Sub

    Private Sub cmbSISETSU_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSISETSU.SelectedIndexChanged
        ' Clears any stale validation message once a destination is chosen.
        lblERRMSG.Text = ""
    End Sub

End Class
