' The two upload calls of frm00MAIN (fFtpUploadFile, HTTP_UPLOAD), shaped by their callers,
' and the two variables of mod00MAIN.vb that 012's mod00MAIN lacks
' (mod00MAIN.vb stays out of the build: 012's mod00MAIN, which TraceOut and OPEN_MSTDB read, holds the rest).
' Each file goes into a folder of its store (SVR_TEN) on the server.
' Setting: the environment variables PRILELIN_HTTP (base URL) and PRILELIN_FTP (host[:port]) take the place
' of SYS_SVR_HTTP and SYS_SVR_IPAD where the URL is built; unset, the hosts of frm00MAIN_Load are used.
Module mod10UPLOAD

    Public SYS_SVR_HTTP As String

    ''' <summary>
    ''' Increased once for each failed upload step. It is never reset in the code shown here.
    ''' </summary>
    Public SVR_FTP_ERR As Integer = 0

    ''' <summary>
    ''' FTP upload of strPATH &amp; strFILE as SYS_SVR_PATH &lt;store&gt;/strREMOTE, making the store's folder first.
    ''' </summary>
    Public Function fFtpUploadFile(strPATH As String, strFILE As String, strTEN As String, strREMOTE As String) As Boolean
        fFtpUploadFile = False
        Dim strHOST As String = SYS_SVR_IPAD
        If Environ("PRILELIN_FTP") <> "" Then strHOST = Environ("PRILELIN_FTP")
        Dim strURL As String = "ftp://" & strHOST & SYS_SVR_PATH & strTEN
        Try
            Try
                Dim reqDIR As Net.FtpWebRequest = Net.WebRequest.Create(strURL)
                reqDIR.Credentials = New Net.NetworkCredential(SYS_SVR_USER, SYS_SVR_PSWD)
                reqDIR.Method = Net.WebRequestMethods.Ftp.MakeDirectory
                reqDIR.GetResponse().Close()
            Catch ex As Net.WebException
                ' The folder is there already (or the upload below reports the error).
            End Try
            Using wc As New Net.WebClient
                wc.Credentials = New Net.NetworkCredential(SYS_SVR_USER, SYS_SVR_PSWD)
                wc.UploadFile(strURL & "/" & strREMOTE, strPATH & strFILE)
            End Using
            fFtpUploadFile = True
        Catch ex As Exception
            TraceOut("FTP " & strURL & "/" & strREMOTE & " : " & ex.Message, 0)
        End Try
    End Function

    ''' <summary>
    ''' HTTP upload of the file strFILE (full path) for the store strTEN: a multipart/form-data POST.
    ''' </summary>
    Public Function HTTP_UPLOAD(strTEN As String, strFILE As String) As Boolean
        HTTP_UPLOAD = False
        Dim strURL As String = SYS_SVR_HTTP
        If Environ("PRILELIN_HTTP") <> "" Then strURL = Environ("PRILELIN_HTTP")
        Try
            Using wc As New Net.WebClient
                wc.UploadFile(strURL & "?ten=" & strTEN, "POST", strFILE)
            End Using
            HTTP_UPLOAD = True
        Catch ex As Exception
            TraceOut("HTTP " & strURL & " : " & ex.Message, 0)
        End Try
    End Function

End Module
