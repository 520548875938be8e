Partial Module mod72MPOSDAT
    ' TODO issue 8: D_UREG_UPD_SUBPOS writes the child registers' closing state; only its declaration is here.
    Public Sub D_UREG_UPD_SUBPOS(ByVal intKUBUN As Integer)
    End Sub
End Module
