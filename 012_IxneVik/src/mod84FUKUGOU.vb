' Undoes the URL encoding of Shift-JIS text, then unscrambles the result by XORing each of its
' Shift-JIS bytes with one fixed constant. funcDecode chains HttpUtility.UrlDecode into
' funcSecurity.
Imports System.Web

Module mod84FUKUGOU

    '
    '   データデコード処理
    '
    Public Function funcDecode(ByVal Str As String) As String
        Return funcSecurity(HttpUtility.UrlDecode(Str, System.Text.Encoding.GetEncoding("Shift-JIS")))
    End Function
    '
    '   復号処理
    '
    Public Function funcSecurity(ByVal Str As String) As String
        Dim cnt As Integer
        Dim bytBef() As Byte
        Dim bytAft() As Byte

        bytBef = System.Text.Encoding.GetEncoding("Shift-JIS").GetBytes(Str)
        ReDim bytAft(bytBef.Length - 1)
        For cnt = 0 To bytBef.Length - 1
            ' XOR with the same value is its own inverse, so applying funcSecurity twice gives
            ' back the original bytes.
            bytAft(cnt) = (bytBef(cnt) Xor &H17)
        Next cnt

        Return System.Text.Encoding.GetEncoding("Shift-JIS").GetString(bytAft)

    End Function

End Module
