Public Class frm14レシート取消

    '-------------------------------------------------------------
    'レシート取消（当日・当レジのレシート）／【未収計上】入金処理
    '選んだレシートを D_URIF に読み、frm14TORIKESHI_RESNO に番号を返す
    '-------------------------------------------------------------
    Private Sub frm14TORIKESHI_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
        SYS_FORM_NAME = Me.Name
        If M_SYSF_TB(15).PARA1 = "1" Then Me.TopMost = True
        If SYS_RDEL_TITLE <> "" Then lblTITLE.Text = SYS_RDEL_TITLE

        '呼出元戻し値
        frm14TORIKESHI_RET = "CANCEL"
        frm14TORIKESHI_RESNO = 0
        txtRESNO.Text = ""
        txtKINGAKU.Text = ""
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        Call ICHIRAN_HYOUJI()
        Me.ActiveControl = txtRESNO
    End Sub

    Private Sub ME_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub

    Private Sub frm14TORIKESHI_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyData
            Case Keys.Escape
                btnCANCEL_Click(sender, e)
            Case Keys.Add, Keys.F12
                btnOK_Click(sender, e)
        End Select
    End Sub

    '当日・当レジのレシート一覧（返品一覧と同じ読込み）
    Private Sub ICHIRAN_HYOUJI()
        lvwREST.Items.Clear()
        If D_URIF_GETALL_HENPIN(SYS_EDATE, SYS_POS_NO, "") = False Then Exit Sub
        For i As Integer = 0 To D_URIF_CNT - 1
            Dim strKUBUN As String = ""
            Select Case D_URIF_TB(i).D0060
                Case "0"
                    strKUBUN = If(D_URIF_TB(i).D0070 = "1", "返金", "売上")
                Case "3"
                    strKUBUN = "入金"
                Case "4"
                    strKUBUN = "出金"
            End Select
            Dim strBIKO As String = ""
            If D_URIF_TB(i).D0080 = "1" Then
                strBIKO = "取消済"
            ElseIf D_URIF_TB(i).D0085 = "1" Then
                strBIKO = "返品済"
            End If
            Dim itm As New ListViewItem(New String() {"", CStr(D_URIF_TB(i).D0030), strKUBUN, Math.Abs(D_URIF_TB(i).D0440).ToString("#,0"), D_URIF_TB(i).KNAME, strBIKO})
            If D_URIF_TB(i).D0070 = "1" Then itm.ForeColor = Color.Red
            If strBIKO <> "" Then itm.BackColor = Color.LightGray
            lvwREST.Items.Add(itm)
        Next
    End Sub

    Private Sub lvwREST_Click(sender As Object, e As System.EventArgs) Handles lvwREST.Click
        If lvwREST.SelectedItems.Count = 0 Then Exit Sub
        Dim idx As Integer = lvwREST.SelectedItems(0).Index
        If idx >= D_URIF_CNT Then Exit Sub
        txtRESNO.Text = D_URIF_TB(idx).D0030
        txtKINGAKU.Text = Math.Abs(D_URIF_TB(idx).D0440)
        txtKINGAKU.Focus()
    End Sub

    Private Sub txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRESNO.KeyPress, txtKINGAKU.KeyPress
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        Select Case e.KeyChar
            Case "0"c To "9"c, Chr(Keys.Back)
            Case Chr(Keys.Return)
                e.Handled = True
                If sender Is txtRESNO Then txtKINGAKU.Focus() Else btnOK.Focus()
            Case Else
                e.Handled = True
        End Select
    End Sub

    Private Function ERR(ByVal strMSG As String, ByVal txt As TextBox) As Boolean
        SPKBEEP(4)
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, strMSG, True)
        txt.Focus()
        txt.SelectAll()
        Return False
    End Function

    Private Sub btnOK_Click(sender As Object, e As System.EventArgs) Handles btnOK.Click
        Try
            If D_UREG_GET_SUBPOS() = "0" Then Exit Sub
            If txtRESNO.Text = "" Or Not IsNumeric(txtRESNO.Text) Then
                ERR("レシート番号を入力してください。", txtRESNO) : Exit Sub
            End If
            If txtKINGAKU.Text = "" Or Not IsNumeric(txtKINGAKU.Text) Then
                ERR("金額を入力してください。", txtKINGAKU) : Exit Sub
            End If
            If Not D_URIF_GET(txtRESNO.Text, SYS_EDATE, SYS_POS_NO) Then
                ERR("レシート番号が見つかりません。", txtRESNO) : Exit Sub
            End If
            If D_URIF.D0080 = "1" Then
                ERR("このレシート番号は取消済です。", txtRESNO) : Exit Sub
            End If
            If D_URIF.D0085 = "1" Then
                ERR("このレシート番号は一括返品済です。", txtRESNO) : Exit Sub
            End If
            If D_URIF.D0090 <> 0 Then
                ERR("レシート取消伝票は取消すことができません。", txtRESNO) : Exit Sub
            End If
            If D_URIF.D0095 <> "" Then
                ERR("レシート一括返品伝票は取消すことができません。", txtRESNO) : Exit Sub
            End If
            If Math.Abs(D_URIF.D0440) <> CLng(txtKINGAKU.Text) Then
                ERR("登録されているデータと金額が一致しません。", txtKINGAKU) : Exit Sub
            End If

            frm14TORIKESHI_RESNO = D_URIF.D0030
            frm14TORIKESHI_RET = "OK"
            Me.Close()
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "btnOK_Click", ex.Message)
        End Try
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As System.EventArgs) Handles btnCANCEL.Click
        Me.Close()
    End Sub
End Class
