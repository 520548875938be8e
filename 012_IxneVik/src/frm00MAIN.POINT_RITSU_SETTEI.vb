Partial Public Class frm00MAIN
    ' TODO issue 4: POINT_RITSU_SETTEI fetches the point rate; only its declaration is here.
    Private Function POINT_RITSU_SETTEI() As Integer
        Return 0
    End Function
End Class
