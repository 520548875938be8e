Partial Public Class frm70MNT_KIHON
    ''' <summary>
    ''' Finds the pressed function key by reference and opens the colour picker (frm82MNT_色割付) for
    ''' it, as frm70MNT_基本_子機 does; the chosen "R,G,B" and text colour go to strKINOU, which
    ''' the save writes to slots 101-110. An empty colour after the picker closes leaves the key.
    ''' </summary>
    Private Sub btnKINOU_Click(sender As Object, e As EventArgs)
        For i As Integer = 0 To 39
            If btnKINOU(i).Equals(sender) Then
                frm81MNT_キー割付_COLOR = strKINOU(i)
                Dim frm82 As New frm82MNT_色割付
                frm82.ShowDialog()
                If frm81MNT_キー割付_COLOR = "" Then Exit Sub
                strKINOU(i) = frm81MNT_キー割付_COLOR & "," & frm81MNT_キー割付_MOJI
                Dim ary() As String = frm81MNT_キー割付_COLOR.Split(","c)
                btnKINOU(i).BackColor = ColorTranslator.FromOle(RGB(ary(0), ary(1), ary(2)))
                btnKINOU(i).ForeColor = If(frm81MNT_キー割付_MOJI = "0", Color.White, Color.Black)
                Exit Sub
            End If
        Next i
    End Sub
End Class
