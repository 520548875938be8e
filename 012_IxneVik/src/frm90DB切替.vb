''' <summary>
''' Lets the operator pick a store from the user table filled by M_ONREGIUSR_GETALL, plus an
''' appended 99999 entry, then points SYS_DBM_PATH at that store's subfolder. The combo list and
''' M_OPOSUSR_TB share one index. Start sets the remaining SYS_ globals only when the store's .mdb
''' exists. A missing file or Cancel clears SYS_DBM_PATH.
''' </summary>
Public Class frm90DB切替
    Private Sub frm90DB切替_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblERRMSG.Text = ""

        If M_ONREGIUSR_GETALL() Then

            ' Grows the table by one slot at index M_OPOSUSR_CNT; with 3 loaded users the fixed
            ' entry lands at index 3 and the count becomes 4.
            ReDim Preserve M_OPOSUSR_TB(M_OPOSUSR_CNT)
            M_OPOSUSR_TB(M_OPOSUSR_CNT).USERID2 = "99999"
            M_OPOSUSR_TB(M_OPOSUSR_CNT).USERNAME = "インストーラー用"
            M_OPOSUSR_CNT = M_OPOSUSR_CNT + 1

            cmbDBPATH.IntegralHeight = False
            cmbDBPATH.MaxDropDownItems = 10
            cmbDBPATH.Items.Clear()
            ' Adding in table order keeps SelectedIndex usable as a direct M_OPOSUSR_TB index.
            For ii As Integer = 0 To M_OPOSUSR_CNT - 1
                cmbDBPATH.Items.Add(M_OPOSUSR_TB(ii).USERID2 & " " & M_OPOSUSR_TB(ii).USERNAME)
            Next

        End If

        txtEDATE.Text = Now.ToString("yyyyMMdd")

    End Sub
    Private Sub btnSTART_Click(sender As Object, e As EventArgs) Handles btnSTART.Click

        lblERRMSG.Text = ""


        If cmbDBPATH.SelectedIndex < 0 Then
            lblERRMSG.Text = "店舗を選んでください"
            Exit Sub
        End If

        Dim wPath As String
        wPath = SYS_DBM_PATH & "\" & M_OPOSUSR_TB(cmbDBPATH.SelectedIndex).USERID2

        If System.IO.Directory.Exists(wPath) = False Then
            System.IO.Directory.CreateDirectory(wPath)
        End If

        If System.IO.File.Exists(wPath & "\" & SYS_DBM_NAME & ".mdb") Then

            SYS_DBM_PATH = wPath
            ' Close does not leave this handler, so the settings below still run, only on this
            ' branch.
            Me.Close()

        Else

            MsgBox("ＤＢが存在しないのでサーバーからダウンロードしてください。")
            SYS_DBM_PATH = ""
            Me.Close()
            Exit Sub

        End If


        SYS_UPLOAD_KBN = False
        SYS_UPLOAD_CHAIN = ""

        SYS_USERID_BACK = M_OPOSUSR_TB(cmbDBPATH.SelectedIndex).USERID

        SYS_TEST_VAL = chkOFFNAVI.Checked
        SYS_SIPS_VAL = chkNSIPS.Checked
        SYS_RPRT_VAL = chkPRINTER.Checked
        If chkSVRUPL.Checked Then
            '現在取り扱い中のチェーンを設定
            SYS_SVUP_CVAL = M_OPOSUSR_TB(cmbDBPATH.SelectedIndex).CHAIN
            '現在取り扱い中のＩＤを設定
            SYS_SVUP_TVAL = M_OPOSUSR_TB(cmbDBPATH.SelectedIndex).USERID
        End If

        SYS_POS_NO = txtPOSNO.Text

    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        SYS_DBM_PATH = ""
        Me.Close()
    End Sub
End Class
