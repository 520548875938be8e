Partial Module mod72MPOSDAT
    ' TODO issue 6: D_UREG_SEISAN_KAIJYO lifts the closing of the business day; only its declaration is here.
    Public Function D_UREG_SEISAN_KAIJYO() As Boolean
        Return False
    End Function
End Module
