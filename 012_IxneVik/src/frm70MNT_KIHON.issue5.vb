Partial Public Class frm70MNT_KIHON

    Private Sub chkCRERES_CheckedChanged(sender As Object, e As EventArgs) Handles chkCRERES.CheckedChanged
        If chkCRERES.Checked Then
            chkCRERES.Text = "する"
        Else
            chkCRERES.Text = "しない"
        End If
    End Sub

    Private Sub chkREPO2Z_CheckedChanged(sender As Object, e As EventArgs) Handles chkREPO2Z.CheckedChanged
        If chkREPO2Z.Checked Then
            chkREPO2Z.Text = "含む"
        Else
            chkREPO2Z.Text = "含まない"
        End If
    End Sub

    Private Sub chkREPO3Z_CheckedChanged(sender As Object, e As EventArgs) Handles chkREPO3Z.CheckedChanged
        If chkREPO3Z.Checked Then
            chkREPO3Z.Text = "含む"
        Else
            chkREPO3Z.Text = "含まない"
        End If
    End Sub

    Private Sub chkREPO7_CheckedChanged(sender As Object, e As EventArgs) Handles chkREPO7.CheckedChanged
        If chkREPO7.Checked Then
            chkREPO7.Text = "する"
        Else
            chkREPO7.Text = "しない"
        End If
    End Sub

    Private Sub chkREPO8_CheckedChanged(sender As Object, e As EventArgs) Handles chkREPO8.CheckedChanged
        If chkREPO8.Checked Then
            chkREPO8.Text = "する"
        Else
            chkREPO8.Text = "しない"
        End If
    End Sub

    Private Sub chkREPO9_CheckedChanged(sender As Object, e As EventArgs) Handles chkREPO9.CheckedChanged
        If chkREPO9.Checked Then
            chkREPO9.Text = "する"
        Else
            chkREPO9.Text = "しない"
        End If
    End Sub

    Private Sub chkSHOPRT_CheckedChanged(sender As Object, e As EventArgs) Handles chkSHOPRT.CheckedChanged
        If chkSHOPRT.Checked Then
            chkSHOPRT.Text = "する"
        Else
            chkSHOPRT.Text = "しない"
        End If
    End Sub

    '部門コードの変換（＋10／＋100）はどちらか一方
    Private Sub chkIMP_BUMN_HEN1_CheckedChanged(sender As Object, e As EventArgs) Handles chkIMP_BUMN_HEN1.CheckedChanged
        If chkIMP_BUMN_HEN1.Checked Then chkIMP_BUMN_HEN2.Checked = False
    End Sub

    Private Sub chkIMP_BUMN_HEN2_CheckedChanged(sender As Object, e As EventArgs) Handles chkIMP_BUMN_HEN2.CheckedChanged
        If chkIMP_BUMN_HEN2.Checked Then chkIMP_BUMN_HEN1.Checked = False
    End Sub

End Class
