''' <summary>
''' Sends a request to the web server chosen by MySQL_MODE, turns the returned page into shared
''' results, then closes itself. Load builds the URL from MySQL_MODE and MySQL_SQL. It then either
''' navigates the WebBrowser or, on Unix, fetches the page through MYSQL_PAGE_GET, whose callback
''' runs the same completion handler. That handler writes SYS_OFFLINE_MODE, MySQL_RET or MySQL_REC
''' and MySQL_CNT. MySQL_MODE and MySQL_SQL must be set before the form loads.
''' </summary>
Public Class frm08MySQLServer

    Private Sub frm08MySQLServer_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim WebURL As String = ""

        If MySQL_MODE = "CHECK" Then
            WebURL = "http://server.example/check.htm"    ' 存在チェック用 HTMLファイル　SYS_OFFLINE_MODE に値を返す
        ElseIf MySQL_MODE = "SENDMAIL" Then
            WebURL = "https://server.example/" & MySQL_SQL
        Else
            WebURL = "http://server.example/" & "phpdev/" & "mysql.php?mode=" & MySQL_MODE & "&sql=" & Uri.EscapeDataString(MySQL_SQL)
        End If
        ' When the IXNEVIK_SERVER environment variable is set, its value replaces the placeholder
        ' host in the URL for every mode.
        WebURL = Replace(WebURL, "server.example", If(Environment.GetEnvironmentVariable("IXNEVIK_SERVER"), "server.example"))

        If Environment.OSVersion.Platform = PlatformID.Unix Then
            m_PAGE = MYSQL_PAGE_GET(WebURL, Sub() WebBrowser1_DocumentCompleted(Nothing, Nothing))
            Exit Sub
        End If
        WebBrowser1.Url = New Uri(WebURL)

    End Sub

    Private m_PAGE As String

    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

        Dim res As String
        Dim lines As String()
        Dim lineCount = 0
        Dim reccount As Integer = 0

        MySQL_RET = False  ' モードのデフォルトはFALSE

        ' m_PAGE is Nothing on the browser path, so the text the WebBrowser rendered is read
        ' instead.
        res = If(m_PAGE, WebBrowser1.DocumentText)

        If MySQL_MODE = "CHECK" Then
            ' 成功したら インターネット利用可 サーバーとネットワークの状態
            Dim titleParts As String() = Split(res, "TITLE")
            ' The text after the first "TITLE" begins with the tag's closing character, so
            ' characters 2 to 9 are compared: "<TITLE>BELSANIX" splits to ">BELSANIX", whose
            ' characters 2 to 9 are "BELSANIX", which marks the system online.
            If titleParts.Length > 1 AndAlso Mid(titleParts(1), 2, 8) = "BELSANIX" Then
                SYS_OFFLINE_MODE = False
            Else
                SYS_OFFLINE_MODE = True
            End If
        ElseIf MySQL_MODE = "SENDMAIL" Then
            If res.Contains("successfully") Then
                MySQL_RET = True
            End If
        Else

            ' ブラウザに表示された文字列から SQLの処理結果を読む
            lines = res.Split(vbLf)
            For lineCount = 0 To lines.Length - 1

                Select Case Trim(lines(lineCount))
                    Case ""
                    Case Else
                        If Mid(lines(lineCount), 1, 2) = "<!" Then
                        ElseIf lines(lineCount) = "<pre>" Then
                        ElseIf lines(lineCount) = "</pre>" Then
                        Else
                            ' MySQL_REC is resized only when a line is kept, so with no records it
                            ' keeps its earlier contents; MySQL_CNT gives the valid count.
                            ReDim Preserve MySQL_REC(reccount)
                            MySQL_REC(reccount) = lines(lineCount)
                            reccount = reccount + 1
                        End If
                End Select
            Next
            MySQL_CNT = reccount
        End If
        Me.Close()
    End Sub

End Class
