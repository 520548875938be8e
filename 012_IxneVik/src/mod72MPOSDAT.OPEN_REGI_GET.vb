Partial Module mod72MPOSDAT
    ' TODO issue 8: OPEN_REGI_GET reads the registers opened on a business day into OPEN_REGI_TB; only its declaration is here.
    Public Function OPEN_REGI_GET(ByVal strEDATE As String) As Boolean
        Return False
    End Function
End Module
