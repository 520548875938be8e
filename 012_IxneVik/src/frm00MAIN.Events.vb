Partial Public Class frm00MAIN

    ''' <summary>
    ''' Runs once after Load has finished: the shop from the system settings, the business-day state
    ''' panel and the header, the usage log on the central server (not offline) and the customer
    ''' display (slot 63 PARA1 "1"), then the version check.
    ''' </summary>
    Private Sub timSTART_Tick(sender As Object, e As EventArgs) Handles timSTART.Tick
        timSTART.Enabled = False
        Try
            SYS_TENPOCODE = M_SYSF_TB(1).PARA1
            SYS_TENPONAME = M_SYSF_TB(2).PARA1
            Call EIGYOU_DATE_HYOUJI()
            Call HEADER_HYOUJI()
            If SYS_OFFLINE_MODE = False Then
                Call OFFNAVI_SERVER_LOGIN("LOGIN")
            End If
            SYS_SUBDSPLAY = M_SYSF_TB(63).PARA1
            If SYS_SUBDSPLAY = "1" Then
                Call SET_SUBDSP_DATA()
                SYS_SUBDSP_KUBUN = 0
                frm98SUBDSP.Show()
            End If
            Call TraceOut("起動処理　<終了>", 0)
            Call VERSIONUP_CHECK()
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "timSTART_Tick", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The clock in the header, each second; while an operator is on, the opening panel blinks.
    ''' </summary>
    Private Sub timTOKEI_Tick(sender As Object, e As EventArgs) Handles timTOKEI.Tick
        lblHEAD_TOKEI.Text = Now.ToString("yyyy/MM/dd HH:mm:ss")
        If SYS_TANTOU.D0010 <> 0 Then
            pnlKAISETSU.Visible = Not pnlKAISETSU.Visible
        End If
    End Sub

    ''' <summary>
    ''' OPEN_MSTDB found no database provider: the program cannot run; it says so and ends.
    ''' </summary>
    Private Sub timACCESS_Tick(sender As Object, e As EventArgs) Handles timACCESS.Tick
        timACCESS.Enabled = False
        Call START_ERROR("データベースのプロバイダーが見つかりません。", "Microsoft Access データベースエンジンをインストールしてください。")
    End Sub

    ''' <summary>
    ''' OPEN_MSTDB did not recognise the database file: the program says so and ends.
    ''' </summary>
    Private Sub timDBERR_Tick(sender As Object, e As EventArgs) Handles timDBERR.Tick
        timDBERR.Enabled = False
        Call START_ERROR("データベースの形式を認識できません。", MSTDB_FILE)
    End Sub

    Private Sub START_ERROR(ByVal strMSG1 As String, ByVal strMSG2 As String)
        Call SPKBEEP(4)
        frm91KAKUNIN_TITLE = "エラー"
        frm91KAKUNIN_MSG1 = strMSG1
        frm91KAKUNIN_MSG2 = strMSG2
        frm91KAKUNIN_MSG3 = SYS_ProductName & "を終了します。"
        SYS_BLACK1100_FORM = "frm91KAKUNIN"
        Dim xFrm As New frm03BACKFRM2
        xFrm.ShowDialog()
        End
    End Sub

    ''' <summary>
    ''' F21 端末設定 (業務選択 only): this terminal's own settings, frm70MNT_基本_子機.
    ''' </summary>
    Private Sub btnFKEY21_Click(sender As Object, e As EventArgs) Handles btnFKEY21.Click
        txtGYOMU.Focus()
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        If SYS_TANTOU.D0010 = 0 Then
            Call SPKBEEP(4)
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "操作停止中です。操作開始を行ってください。", True)
            Exit Sub
        End If
        If JIKKOU = 1 Then Exit Sub
        JIKKOU = 1
        Call TraceOut("【" & btnFKEY21.Text & "】をクリック", 0)
        If SOUSA_KENGEN_CHECK(15) = True Then
            SYS_BLACKBACK_FORM = "frm70MNT_基本_子機"
            Dim frmBACK As New frm01BACKFORM
            frmBACK.ShowDialog()
            SYS_FORM_NAME = Me.Name
            SYS_TANTOU = SYS_TANTOU_BACK
        End If
        JIKKOU = 0
    End Sub

    ''' <summary>
    ''' Double click on the clock: the PC's date and time settings (時計合わせ).
    ''' </summary>
    Private Sub lblHEAD_TOKEI_DoubleClick(sender As Object, e As EventArgs) Handles lblHEAD_TOKEI.DoubleClick
        Try
            System.Diagnostics.Process.Start("control.exe", "timedate.cpl")
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "lblHEAD_TOKEI_DoubleClick", ex.Message)
        End Try
    End Sub

End Class
