' Gives MySORT a natural ordering by Code, then Indx, so sorted MySORT values group by Code with
' ties in Indx order.
Partial Public Class frm10売上登録
    Inherits System.Windows.Forms.Form

#Region "プライベート変数・定数定義"
    Protected Friend Partial Structure MySORT
        Implements IComparable

        Private Function IComparable_CompareTo(ByVal obj As Object) _
                               As Integer Implements IComparable.CompareTo
            Dim cmp1 As MySORT

            Try
                cmp1 = CType(obj, MySORT)

                IComparable_CompareTo = Code.CompareTo(cmp1.Code)

                ' Indx decides the order only when both Codes compare equal.
                If IComparable_CompareTo = 0 Then
                    IComparable_CompareTo = Indx.CompareTo(cmp1.Indx)
                End If

            Catch ex As Exception
                ' Any exception, such as a failed conversion, makes the pair compare as equal.
                IComparable_CompareTo = 0
            End Try
        End Function
    End Structure
#End Region

End Class
