Partial Module mod10売上計上
    ' TODO issue 6: BUMON_CHECK looks up a department code; only its declaration is here.
    Public Function BUMON_CHECK(ByVal intBUMON As Integer) As Boolean
        Return False
    End Function
End Module
