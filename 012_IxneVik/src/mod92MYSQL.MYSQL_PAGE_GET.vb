Partial Module mod92MYSQL

    ''' <summary>
    ''' Under Mono the WebBrowser of frm08MySQLServer and frm09IxneVikDB has no browser engine and never
    ''' completes a page. This reads the page of strURL itself (where the server refuses or cannot be
    ''' reached, the page is the error, as a browser shows it) and runs the form's own DocumentCompleted
    ''' code (completed) once the dialog's message loop runs, where its Me.Close() ends the dialog.
    ''' </summary>
    Public Function MYSQL_PAGE_GET(ByVal strURL As String, ByVal completed As Action) As String
        Dim strPAGE As String
        Try
            Using wc As New System.Net.WebClient
                strPAGE = wc.DownloadString(New Uri(strURL))
            End Using
        Catch ex As System.Net.WebException
            strPAGE = ex.Message
        End Try
        Dim t As New System.Windows.Forms.Timer With {.Interval = 1}
        AddHandler t.Tick, Sub(sender As Object, e As EventArgs)
                               t.Dispose()
                               completed()
                           End Sub
        t.Start()
        Return strPAGE
    End Function

End Module
