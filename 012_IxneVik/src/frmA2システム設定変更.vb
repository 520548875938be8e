' Edits one system setting (M_SYSF) for frmA1システム設定: the caller hands the row in M_SYSF,
' with KCMNT holding its description "x,x,name,para1,para2,para3,para4", and writes back
' whatever M_SYSF holds when this screen closes.
Public Class frmA2システム設定変更
    Private Sub frmA2システム設定変更_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim MOJI_RET() As String = CStr(M_SYSF.KCMNT & "").Split(","c)
        lblNO.Text = CStr(M_SYSF.KINOU)
        lblNAIYO.Text = M_SYSF.KNAME
        If MOJI_RET.Length = 7 Then
            lblNAIYO.Text = MOJI_RET(2)
            lblKOMK1.Text = MOJI_RET(3) : lblKOMK2.Text = MOJI_RET(4) : lblKOMK3.Text = MOJI_RET(5) : lblKOMK4.Text = MOJI_RET(6)
        End If
        txtPARA1.Text = M_SYSF.PARA1 : txtPARA2.Text = M_SYSF.PARA2
        txtPARA3.Text = M_SYSF.PARA3 : txtPARA4.Text = M_SYSF.PARA4
        Me.ActiveControl = txtPARA1
    End Sub

    Private Sub ME_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyData
            Case Keys.Escape
                Call btnCANCEL_Click(sender, e)
            Case Keys.F12
                Call btnUPDATE_Click(sender, e)
        End Select
    End Sub

    Private Sub btnUPDATE_Click(sender As Object, e As EventArgs) Handles btnUPDATE.Click
        M_SYSF.PARA1 = txtPARA1.Text
        M_SYSF.PARA2 = txtPARA2.Text
        M_SYSF.PARA3 = txtPARA3.Text
        M_SYSF.PARA4 = txtPARA4.Text
        Me.Close()
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Me.Close()
    End Sub
End Class
