Partial Public Class frm70MNT_KIHON
    ' TODO issue 11: fFtpGetFileList lists the files on the FTP server (connection test); only its declaration is here.
    Private Function fFtpGetFileList(ByRef strLIST() As String) As Boolean
        Return False
    End Function
End Class
