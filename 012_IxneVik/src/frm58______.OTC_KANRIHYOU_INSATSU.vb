Partial Public Class frm58月間実績帳票
    ' TODO issue 8: ＯＴＣ管理表_印刷 prints the OTC management report; only its declaration is here.
    Public Sub ＯＴＣ管理表_印刷(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
    End Sub
End Class
