Public Class frm29売掛施設割付

    '-------------------------------------------------------------
    '売掛施設割付：処方せん照会で選んだ未収（D_MISYU_TB の SELKB = "1"）を、選んだ施設の売掛に計上する
    '（計上は MISYU_URIAGE_KEIJYO、frm50 の未収→売掛と同じ引数）
    '-------------------------------------------------------------
    Private Sub frm29_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
        SYS_FORM_NAME = Me.Name
        If M_SYSF_TB(15).PARA1 = "1" Then Me.TopMost = True
        frm29売掛施設割付_RET = "CANCEL"
        lvwSISETSU.Columns.Clear()
        lvwSISETSU.Columns.Add("施設コード", 140)
        lvwSISETSU.Columns.Add("施設名", 500)
        lvwSISETSU.Items.Clear()
        '個人売掛ではない施設
        If M_SSET_GETALL("", "0") Then
            For i As Integer = 0 To M_SSET_CNT - 1
                lvwSISETSU.Items.Add(New ListViewItem(New String() {M_SSET_TB(i).D0010.ToString("D3"), M_SSET_TB(i).D0020}))
            Next
        End If
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
    End Sub

    Private Sub ME_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub

    Private Sub frm29_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyData
            Case Keys.Escape
                btnCANCEL_Click(sender, e)
            Case Keys.F12
                btnOK_Click(sender, e)
        End Select
    End Sub

    Private Sub btnOK_Click(sender As Object, e As System.EventArgs) Handles btnOK.Click
        Try
            If lvwSISETSU.SelectedItems.Count = 0 Then
                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "施設を選んでください。", True)
                Exit Sub
            End If
            Dim intSISETSU As Integer = CInt(lvwSISETSU.SelectedItems(0).Text)
            For i As Integer = 0 To D_MISYU_CNT - 1
                With D_MISYU_TB(i)
                    If .SELKB = "1" Then
                        If MISYU_URIAGE_KEIJYO(CInt(Val(.KANJA)), .SYNUM, intSISETSU, .MISYU, SYS_EDATE, .HIYOU_KUBUN, .YOUKI, .SONOTA, .MDATE, 0, 0) = False Then
                            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "売掛の計上に失敗しました。（" & .KANJA & "）", True)
                            Exit Sub
                        End If
                        .SSETU = intSISETSU
                    End If
                End With
            Next
            frm29売掛施設割付_RET = "OK"
            Me.Close()
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "btnOK_Click", ex.Message)
        End Try
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As System.EventArgs) Handles btnCANCEL.Click
        Me.Close()
    End Sub
End Class
