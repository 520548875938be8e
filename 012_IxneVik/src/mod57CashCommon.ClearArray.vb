Partial Module mod57CashCommon
    ' TODO issue 14: ClearArray clears the deposit/dispense count arrays; only its declaration is here.
    Public Sub ClearArray(ByRef lngARRAY() As Long)
    End Sub
End Module
