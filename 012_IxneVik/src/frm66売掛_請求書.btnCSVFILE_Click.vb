Partial Public Class frm66売掛_請求書
    'チェックリストのＣＳＶ（患者ごとの売掛・入金・残高）を保存する
    Private Sub btnCSVFILE_Click(sender As Object, e As EventArgs) Handles btnCSVFILE.Click
        btnFOCUS.Focus()
        lblERRMSG.Text = ""
        Dim dlg As New SaveFileDialog()
        dlg.Filter = "ＣＳＶファイル(*.csv)|*.csv"
        dlg.Title = "保存するファイルを指定してください"
        dlg.FileName = lblTITLE.Text & "_" & KAKE_SSET.D0010 & "_" & Replace(SYS_KAKE_SIME_SELECT, "/", "") & ".csv"
        dlg.OverwritePrompt = True
        If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        Try
            Dim objFl As New System.IO.StreamWriter(dlg.FileName, False, System.Text.Encoding.GetEncoding("shift_jis"))
            objFl.WriteLine("施設コード,施設名,患者番号,患者名,売掛金額,入金金額,売掛残高")
            For I As Integer = 0 To SEIKYU_KNJA_CNT - 1
                With SEIKYU_KNJA_TB(I)
                    objFl.WriteLine(KAKE_SSET.D0010 & "," & KAKE_SSET.D0020 & "," & .D0010 & "," & .D0030 & "," & .売掛金額 & "," & .入金金額 & "," & .売掛残高)
                End With
            Next I
            objFl.Close()
            lblERRMSG.Text = "ＣＳＶファイルを作成しました。"
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "btnCSVFILE_Click", ex.Message)
        End Try
    End Sub
End Class
