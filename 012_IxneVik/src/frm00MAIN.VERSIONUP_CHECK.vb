Partial Public Class frm00MAIN

    ''' <summary>
    ''' Version check at the end of the start, on a PC that takes version-ups (SVR_POS_KBN3; a child
    ''' gets its Bin from the server through ONRUPD) and is online. The update server of the user's
    ''' update group holds version.txt, which names the newest update file; it is kept as
    ''' UPD\Down\version.txt, which ONRUPD keeps as version.old once it has installed that update. Any
    ''' other name than the one in version.old opens frm06VERSIONUP for that file, and after its
    ''' version-up (SYS_VARSION_UP) ONRUPD is started with UPDATE to install it and restart the program.
    ''' </summary>
    Private Sub VERSIONUP_CHECK()
        If SVR_POS_KBN3 <> 1 Or SYS_OFFLINE_MODE = True Then Exit Sub
        Dim strDOWN As String = SYS_UPD_PATH & "\Down\"
        Try
            Dim C1 As New System.Net.WebClient
            C1.DownloadFile(If(SYS_ProductName = "ＫＰＯＳ", SYS_FTPSVR2, SYS_FTPSVR1) & "update/" & SYS_SYS_NAME & M_ONPOSUSR.UPDKBN & "/version.txt", strDOWN & "version.txt")
            C1.Dispose()
            SYS_VARUP_FILENAME = System.IO.File.ReadAllText(strDOWN & "version.txt").Trim
            If System.IO.File.Exists(strDOWN & "version.old") AndAlso System.IO.File.ReadAllText(strDOWN & "version.old").Trim = SYS_VARUP_FILENAME Then Exit Sub
        Catch ex As Exception
            Call TraceOut("バージョンチェック失敗：" & ex.Message, 0)
            Exit Sub
        End Try
        Call TraceOut("新しいプログラム：" & SYS_VARUP_FILENAME, 0)

        SYS_BLACKBACK_FORM = "frm06VERSIONUP"
        Dim frmBACK As New frm01BACKFORM
        frmBACK.ShowDialog()
        SYS_FORM_NAME = Me.Name
        If SYS_VARSION_UP = False Then Exit Sub

        Dim strPath As String = ""
        Select Case SYS_SYS_NAME
            Case "IxneVik"
                strPath = SYS_SYS_PATH & "\Bin\ONRUPD.exe"
            Case "KPOS"
                strPath = SYS_SYS_PATH & "\Bin\KPOSUPD.exe"
        End Select
        'ONRUPD.exe　UPDATE 発動
        Process.Start(strPath, "UPDATE")
        Me.Close()
    End Sub

End Class
