Partial Public Class Frm41点検精算_現金在高
    ' TODO issue 5: KOMOKU_ALL_CLEAR clears the entries; only its declaration is here.
    Private Sub KOMOKU_ALL_CLEAR()
    End Sub
End Class
