Partial Public Class frm58月間実績帳票
    ' TODO issue 8: 店舗会計明細表_集計 aggregates the report; only its declaration is here.
    Public Function 店舗会計明細表_集計(ByRef iSDay As String) As Integer
        Return 0
    End Function
End Class
