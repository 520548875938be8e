' Declares a structure marked IComparable that pairs an integer Code with a short index, set by
' its constructor.
Partial Public Class frm10売上登録

    Partial Protected Friend Structure MySORT
        Implements IComparable
        Friend Code As Integer
        Friend Indx As Short          '添え字

        Friend Sub New(ByVal Code As Integer, ByVal Indx As Short)
            Me.Code = Code
            Me.Indx = Indx
        End Sub
    End Structure

End Class
