Module mod41MAISU

    ''' <summary>
    ''' Key entry in a row of count boxes (frm04釣銭準備金登録, frm41点検精算_現金在高): digits and BackSpace
    ''' only; Enter goes to the next box, after the tenth to btnNEXT; "/" goes back one box.
    ''' </summary>
    Public Sub MAISU_KEYPRESS(ByVal txtMAI() As TextBox, ByVal sender As Object, ByVal e As KeyPressEventArgs, ByVal btnNEXT As Control)
        Dim iNo As Integer = Array.IndexOf(txtMAI, sender)
        Select Case e.KeyChar
            Case ChrW(Keys.D0) To ChrW(Keys.D9), Chr(8)
            Case Chr(Keys.Enter)
                e.Handled = True
                If iNo < 9 Then
                    txtMAI(iNo + 1).Focus()
                    txtMAI(iNo + 1).SelectAll()
                Else
                    btnNEXT.Focus()
                End If
            Case "/"c
                e.Handled = True
                If iNo > 0 Then
                    txtMAI(iNo - 1).Focus()
                    txtMAI(iNo - 1).SelectAll()
                End If
            Case Else
                e.Handled = True
        End Select
    End Sub

End Module
