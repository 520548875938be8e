Partial Module mod72MPOSDAT
    ' TODO issue 6: D_UREG_GET_YDATE reads the D_UREG row of an earlier business day; only its declaration is here.
    Public Function D_UREG_GET_YDATE(ByVal strEDATE As String) As Boolean
        Return False
    End Function
End Module
