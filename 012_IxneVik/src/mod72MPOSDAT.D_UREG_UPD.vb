Partial Module mod72MPOSDAT
    ' TODO issue 8: D_UREG_UPD writes the closing into D_UREG; only its declaration is here.
    Public Function D_UREG_UPD() As Boolean
        Return False
    End Function
End Module
