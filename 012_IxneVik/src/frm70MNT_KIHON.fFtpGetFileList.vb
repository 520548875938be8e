Partial Public Class frm70MNT_KIHON
    ''' <summary>
    ''' Lists the files of the update server (SYS_FTPSVR1, one name a line) for the connection
    ''' test; False when the server cannot be reached.
    ''' </summary>
    Private Function fFtpGetFileList(ByRef strLIST() As String) As Boolean
        Try
            Using C1 As New System.Net.WebClient
                strLIST = C1.DownloadString(SYS_FTPSVR1).Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            End Using
            Return True
        Catch ex As Exception
            Call TraceOut("fFtpGetFileList " & ex.Message, 0)
            Return False
        End Try
    End Function
End Class
