' Sends one or several SQL statements to onregidb.php on the server at M_CHAIN.CHASVER and
' collects each returned text line as a record. Load builds the query from MySQL_MODE and either
' MySQL_SQL or the first MySQL_SQL_CNT entries of MySQL_SQL_TB. The page arrives through the
' WebBrowser or, on Unix, through MYSQL_PAGE_GET. Both paths end in the completion handler, which
' fills MySQL_REC and MySQL_CNT and closes the form.
Imports IxneVik.mod92MYSQL

Public Class frm09IxneVikDB

    Private Sub frm09IxneVikDB_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim WebURL As String

        ' With no server base address, no request is made; timEND closes the form on its first
        ' tick and leaves MySQL_CNT unchanged.
        If M_CHAIN.CHASVER = "" Then
            timEND.Enabled = True
            Exit Sub
        End If

        WebURL = M_CHAIN.CHASVER & "phpdev/onregidb.php?mode=" & MySQL_MODE

        If MySQL_MODE = "mline" Then
            Dim lnCount As Integer = 0
            Dim ix As Integer = 0

            For ix = 0 To MySQL_SQL_CNT - 1
                ' Each statement gets its own numbered parameter, so two statements give
                ' "&sql0=...&sql1=...". MySQL_SQL_TB must hold at least MySQL_SQL_CNT entries.
                WebURL = WebURL & "&sql" & lnCount.ToString & "=" & Uri.EscapeDataString(MySQL_SQL_TB(lnCount))
                lnCount = lnCount + 1
            Next
        Else
            WebURL = WebURL & "&sql=" & Uri.EscapeDataString(MySQL_SQL)
        End If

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

        res = If(m_PAGE, WebBrowser1.DocumentText)

        ' ブラウザに表示された文字列から SQLの処理結果を読む
        lines = res.Replace(vbCr, "").Split(vbLf)
        For lineCount = 0 To lines.Length - 1

            Select Case Trim(lines(lineCount))
                Case ""
                Case Else
                    If Mid(lines(lineCount), 1, 2) = "<!" Then
                    ElseIf lines(lineCount) = "<pre>" Then
                    ElseIf lines(lineCount) = "</pre>" Then
                    Else
                        ReDim Preserve MySQL_REC(reccount)
                        MySQL_REC(reccount) = lines(lineCount)
                        reccount = reccount + 1
                    End If
            End Select
        Next
        MySQL_CNT = reccount
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles timEND.Tick
        timEND.Enabled = False
        Me.Close()
    End Sub
End Class
