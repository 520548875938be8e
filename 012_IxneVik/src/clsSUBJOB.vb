' TODO issue 7: the file jobs of the NSIPS link (read, write, delete); only their declarations are here.
Public Class clsSUBJOB
    Public Function FileRead(ByVal strPATH As String, ByRef strTEXT As String) As Integer
        Return 0
    End Function
    Public Function sFileWrt(ByVal strPATH As String, ByVal strTEXT As String) As Integer
        Return 0
    End Function
    Public Function sFileDel(ByVal strPATH As String) As Integer
        Return 0
    End Function
End Class
