' インポートエラー一覧: the rows frm94IMPORT rejected (SYS_IMP_NAIYO, filled by IMPORT_ERROR_SET as
' the row's data and its message joined by a line break), shown after the save.
Public Class frm94IMPORT_ERROR
    Private Sub frm94IMPORT_ERROR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If M_SYSF_TB(15).PARA1 = "1" Then Me.TopMost = True
            Me.lblTITLE.Text = SYS_IMP_TITLE & "　エラー一覧"
            Me.lblKENSU.Text = "エラー件数 " & SYS_IMP_ERROR & " 件"
            Me.lvwICHIRAN.Items.Clear()
            For I As Integer = 0 To SYS_IMP_ERROR - 1
                Dim W() As String = Split(SYS_IMP_NAIYO(I), vbNewLine)
                Me.lvwICHIRAN.Items.Add(New ListViewItem(New String() {CStr(I + 1), W(UBound(W)), W(0)}))
            Next I
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "frm94IMPORT_ERROR_Load", ex.Message)
        End Try
    End Sub

    Private Sub ME_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then Call btnCLOSE_Click(sender, e)
    End Sub

    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCLOSE.Click
        Me.Close()
    End Sub
End Class
