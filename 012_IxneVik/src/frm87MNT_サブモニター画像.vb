' Images of the customer display (frm98SUBDSP reads them from SYS_IMG_PATH through
' GET_SUBDISP_GAZOU: KAIKEI.* while paying, KANRYO.* when paid, the others in turn): list, add a
' copy of a file, delete.
Public Class frm87MNT_サブモニター画像
    Private Sub frm87MNT_サブモニター画像_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call TraceOut("【" & Me.Name & "】開始", 0)
        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
        SYS_FORM_NAME = Me.Name
        Call ICHIRAN_HYOUJI()
    End Sub

    Private Sub ME_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If picGAZOU.Image IsNot Nothing Then picGAZOU.Image.Dispose()
        Call TraceOut("【" & Me.Name & "】終了", 0)
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub

    Private Sub ICHIRAN_HYOUJI()
        lstGAZOU.Items.Clear()
        If Not IO.Directory.Exists(SYS_IMG_PATH) Then Exit Sub
        For Each fpath As String In IO.Directory.GetFiles(SYS_IMG_PATH)
            Select Case IO.Path.GetExtension(fpath).ToLower
                Case ".gif", ".png", ".jpg", ".jpe", ".jpeg", ".bmp"
                    lstGAZOU.Items.Add(IO.Path.GetFileName(fpath))
            End Select
        Next
    End Sub

    Private Sub lstGAZOU_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstGAZOU.SelectedIndexChanged
        If picGAZOU.Image IsNot Nothing Then picGAZOU.Image.Dispose()
        picGAZOU.Image = Nothing
        If lstGAZOU.SelectedIndex < 0 Then Exit Sub
        Using img As Image = Image.FromFile(IO.Path.Combine(SYS_IMG_PATH, CStr(lstGAZOU.SelectedItem)))
            picGAZOU.Image = New Bitmap(img)
        End Using
    End Sub

    Private Sub btnTSUIKA_Click(sender As Object, e As EventArgs) Handles btnTSUIKA.Click
        Using dlg As New OpenFileDialog With {.Filter = "画像|*.gif;*.png;*.jpg;*.jpe;*.jpeg;*.bmp"}
            If dlg.ShowDialog() = DialogResult.OK Then Call GAZOU_TSUIKA(dlg.FileName)
        End Using
    End Sub

    Private Sub GAZOU_TSUIKA(ByVal strFILE As String)
        Try
            IO.Directory.CreateDirectory(SYS_IMG_PATH)
            IO.File.Copy(strFILE, IO.Path.Combine(SYS_IMG_PATH, IO.Path.GetFileName(strFILE)), True)
            Call ICHIRAN_HYOUJI()
        Catch ex As Exception
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "画像の追加に失敗しました。", True)
        End Try
    End Sub

    Private Sub btnDELETE_Click(sender As Object, e As EventArgs) Handles btnDELETE.Click
        If lstGAZOU.SelectedIndex < 0 Then
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "画像が選択されていません。", True)
            Exit Sub
        End If
        frm92KAKUNIN_DEFAULT = "NO"
        frm92KAKUNIN_TITLE = "確認"
        frm92KAKUNIN_MSG1 = "この画像を削除しますか？"
        frm92KAKUNIN_MSG2 = CStr(lstGAZOU.SelectedItem)
        SYS_BLACKBACK_FORM = "frm92KAKUNIN"
        Dim W_BLACKFORM As New frm01BACKFORM
        W_BLACKFORM.ShowDialog()
        If frm92KAKUNIN_STS = "YES" Then
            If picGAZOU.Image IsNot Nothing Then picGAZOU.Image.Dispose()
            picGAZOU.Image = Nothing
            IO.File.Delete(IO.Path.Combine(SYS_IMG_PATH, CStr(lstGAZOU.SelectedItem)))
            Call ICHIRAN_HYOUJI()
        End If
    End Sub

    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCLOSE.Click
        Me.Close()
    End Sub
End Class
