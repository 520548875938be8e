' 009 is started as the README starts it, by start.sh, in the working folder run/ beside start.sh, where its
' Windows paths are single names. The test starts a copy of start.sh in a folder of links to the parts, so the
' repository's run/ is left alone; the stand-ins start on start.sh's ports.
Public Class PrileLinTests

    ' After a day of the register's logs (written as the names C:\IxneVik\LOG\LOGdd.txt) and with the closing's export
    ' waiting, 009 lists the folder C:\IxneVik\LOG, which start.sh joins to those names; the first HTTP upload is
    ' refused, so the retry goes by FTP and sends the export and both logs, and 009 ends by itself.
    <Fact>
    Public Sub StartSh_RefusedOverHttp_RetriesOverFtpSendsExportAndLogsAndEnds()
        Dim strREPO As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
        Dim strROOT As String = Path.Combine(Path.GetTempPath(), "prilelin-start"), strRUN As String = Path.Combine(strROOT, "run")
        Directory.CreateDirectory(strROOT)
        For Each strPART As String In New String() {"007_ONRUPD", "008_LAUREL", "009_PrileLin", "011_ONRegicc", "012_IxneVik", "013_ONRegins", "stubs"}
            If Not Directory.Exists(Path.Combine(strROOT, strPART)) Then Process.Start("ln", "-sfn """ & Path.Combine(strREPO, strPART) & """ """ & Path.Combine(strROOT, strPART) & """").WaitForExit()
        Next
        File.Copy(Path.Combine(strREPO, "start.sh"), Path.Combine(strROOT, "start.sh"), True)
        If Directory.Exists(strRUN) Then Directory.Delete(strRUN, True)
        Directory.CreateDirectory(Path.Combine(strRUN, "uploads"))
        File.WriteAllText(Path.Combine(strRUN, "uploads", "refuse.txt"), "1")
        Dim dtmY As DateTime = DateTime.Now.AddDays(-1)
        Dim strY As String = "LOG" & dtmY.ToString("dd") & ".txt", strE As String = "LOG" & DateTime.Now.ToString("dd") & ".txt"
        File.WriteAllText(Path.Combine(strRUN, "C:\IxneVik\LOG\" & strY), "yesterday") : File.SetLastWriteTime(Path.Combine(strRUN, "C:\IxneVik\LOG\" & strY), dtmY)
        File.WriteAllText(Path.Combine(strRUN, "C:\IxneVik\LOG\" & strE), "today")
        Directory.CreateDirectory(Path.Combine(strRUN, "C:\IxneVik\UPL")) : File.WriteAllText(Path.Combine(strRUN, "C:\IxneVik\UPL\IxneVik.mdb"), "export")

        Dim prc As Process = Process.Start(New ProcessStartInfo("bash", """" & Path.Combine(strROOT, "start.sh") & """ IxneVikup") With {.UseShellExecute = False})
        ' A 009 that does not end keeps start.sh waiting: its programs are ended (and start.sh with them).
        If Not prc.WaitForExit(60000) Then Process.Start("pkill", "-P " & prc.Id).WaitForExit()
        Assert.True(prc.WaitForExit(10000) AndAlso prc.ExitCode = 0)
        Assert.False(File.Exists(Path.Combine(strRUN, "C:\IxneVik\UPL\IxneVik.mdb")))
        Dim strSTORE As String = Path.Combine(strRUN, "uploads", "upload", "10001")
        Assert.Equal("export", File.ReadAllText(Path.Combine(strSTORE, "IxneVik.mdb")))
        Assert.Equal("yesterday", File.ReadAllText(Path.Combine(strSTORE, strY)))
        Assert.StartsWith("today", File.ReadAllText(Path.Combine(strSTORE, strE)))
    End Sub

End Class
