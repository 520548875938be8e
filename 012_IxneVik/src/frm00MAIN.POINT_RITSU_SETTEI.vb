Partial Public Class frm00MAIN
    ''' <summary>
    ''' The point rate (%) of the business day SYS_EDATE: the base rate of the point service (slot 221
    ''' PARA2) times the multiplier of its bonus sale (倍セール) that the day falls in, slot 222 on the
    ''' days that end in PARA4 (指定日 "5": the 5th, 15th and 25th) and slot 223 from PARA2 to PARA3
    ''' (期間, yyyy/MM/dd; no end: PARA2 only), each PARA1 times; the larger where both apply.
    ''' </summary>
    Private Function POINT_RITSU_SETTEI() As Integer
        Dim BAI As Integer = 1
        Dim EDateW As DateTime = DateTime.ParseExact(SYS_EDATE, "yyyyMMdd", Nothing)
        With M_SYSF_TB(222)
            If .PARA4 <> "" And IsNumeric(.PARA1) Then
                If Microsoft.VisualBasic.Right(EDateW.ToString("dd"), Len(.PARA4)) = .PARA4 Then BAI = Math.Max(BAI, CInt(.PARA1))
            End If
        End With
        With M_SYSF_TB(223)
            If IsDate(.PARA2) And IsNumeric(.PARA1) Then
                If EDateW >= CDate(.PARA2) And EDateW <= CDate(If(IsDate(.PARA3), .PARA3, .PARA2)) Then BAI = Math.Max(BAI, CInt(.PARA1))
            End If
        End With
        Return CInt(M_SYSF_TB(221).PARA2) * BAI
    End Function
End Class
