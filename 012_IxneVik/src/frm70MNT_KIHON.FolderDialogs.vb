' Handles several buttons on a maintenance form. The connection-test handler runs an FTP file-list
' check, puts a success or failure text into three shared message globals, sets a global
' form-selector string, and then shows a background form. The label-print handler works the same
' way through global selector strings. Three folder-picker handlers each start the dialog at a
' path stored in the system settings table and copy the chosen folder into a text box.
Partial Public Class frm70MNT_KIHON
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 【クリック】テスト接続　ボタン
    ''' 
    ''' 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnTEST_SETSUZOKU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            ' FOLDER_LIST starts as Nothing and is only passed to fFtpGetFileList; this handler
            ' uses just the True/False result and never reads the list.
            Dim FOLDER_LIST() As String = Nothing

            If fFtpGetFileList(FOLDER_LIST) = True Then

                ' Both branches assign all three message slots, so none of them keeps text from an
                ' earlier call.
                frm91KAKUNIN_MSG1 = "接続を確認しました。"
                frm91KAKUNIN_MSG2 = ""
                frm91KAKUNIN_MSG3 = ""
            Else
                frm91KAKUNIN_MSG1 = "設定したサーバーに接続できません。"
                frm91KAKUNIN_MSG2 = "①ネットワークを確認してください"
                frm91KAKUNIN_MSG3 = "②設定を確認してください"

            End If

            ' The selector and messages are set before ShowDialog, which blocks until the
            ' background form closes.
            SYS_BLACK1100_FORM = "frm91KAKUNIN"


            'バックグラウンド
            Dim frm As New frm03BACKFRM2
            frm.ShowDialog()

        Catch ex As Exception
            ' Any exception, including one from the FTP check, is shown to the user rather than
            ' leaving the handler.
            MessageBox.Show(Me, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' 【クリック】帳票シール　印刷ボタン
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnBCLIST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBCLIST.Click

        ' Both globals are assigned before the modal background form opens.
        SYS_BLACKBACK_FORM = "frm83バーコードシール"
        frm83バーコードシール_KUBUN = "ポイント"

        Dim frm As New frm01BACKFORM
        frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' 【クリック】ＤＢバックアップフォルダ　選択ボタン
    ''' 
    ''' ＤＢバックアップフォルダを選択します。
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnDLOG1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDLOG1.Click

        Dim fbd As New FolderBrowserDialog()

        fbd.Description = "ＤＢのバックアップフォルダを指定してください。"

        fbd.RootFolder = Environment.SpecialFolder.Desktop
        ' The dialog starts at the stored setting in entry 202, so the user sees the current
        ' backup folder.
        fbd.SelectedPath = M_SYSF_TB(202).PARA1

        ' Only OK updates the text box; Cancel leaves the existing text, and the settings table
        ' itself is not written here.
        If fbd.ShowDialog(Me) = DialogResult.OK Then
            txtDBBK_PATH.Text = fbd.SelectedPath
        End If

    End Sub

    ''' <summary>
    ''' 【クリック】ジャーナルフォルダ　選択ボタン
    ''' 
    ''' ジャーナルフォルダを選択します。
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnDLOG2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDLOG2.Click

        Dim fbd As New FolderBrowserDialog()

        fbd.Description = "ジャーナルのバックアップフォルダを指定してください。"

        fbd.RootFolder = Environment.SpecialFolder.Desktop
        ' Entry 203 supplies the starting journal folder.
        fbd.SelectedPath = M_SYSF_TB(203).PARA1

        If fbd.ShowDialog(Me) = DialogResult.OK Then
            txtEJNL_PATH.Text = fbd.SelectedPath
        End If

    End Sub


    ''' <summary>
    ''' 【クリック】NSIPSフォルダ　選択ボタン
    ''' 
    ''' NSIPSフォルダを選択します。
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnNSIPS_DLOG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNSIPS_DLOG.Click

        Dim fbd As New FolderBrowserDialog()

        fbd.Description = "ＮＳＩＰＳフォルダを指定してください。"

        fbd.RootFolder = Environment.SpecialFolder.Desktop
        ' Entry 282 supplies the starting NSIPS folder.
        fbd.SelectedPath = M_SYSF_TB(282).PARA1

        If fbd.ShowDialog(Me) = DialogResult.OK Then
            txtNSIPS_PATH.Text = fbd.SelectedPath
        End If

    End Sub


End Class
