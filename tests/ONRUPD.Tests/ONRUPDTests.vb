Imports System.Reflection
Imports System.Text
Imports ONRUPD

' 007's paths are Windows paths; under Mono each one is a single name in the working folder, so
' every test runs in its own temporary working folder and places files at the names the code builds.
Public Class ONRUPDTests

    Private Shared Function NewWorkFolder() As String
        Dim strDIR As String = Path.Combine(Path.GetTempPath(), "onrupd-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strDIR)
        Return strDIR
    End Function

    Private Shared Sub Place(strDIR As String, strFILE As String, strTEXT As String, dtmWRITE As DateTime)
        Directory.CreateDirectory(strDIR)
        File.WriteAllText(Path.Combine(strDIR, strFILE), strTEXT)
        File.SetLastWriteTime(Path.Combine(strDIR, strFILE), dtmWRITE)
    End Sub

    ' Runs ONRUPD.exe with an argument (timSTART_Tick path, which ends the process with End).
    Private Shared Function RunONRUPD(strDIR As String, strARG As String) As TimeSpan
        Dim psi As New ProcessStartInfo("mono", """" & GetType(frm00MAIN).Assembly.Location & """ " & strARG)
        psi.WorkingDirectory = strDIR
        psi.UseShellExecute = False
        Dim sw As Stopwatch = Stopwatch.StartNew()
        Using p As Process = Process.Start(psi)
            Assert.True(p.WaitForExit(60000), "ONRUPD did not end")
        End Using
        Return sw.Elapsed
    End Function

    <Fact>
    Public Sub NoArgument_ServerLocalCopy_CopiesNewAndNewerFiles()
        Dim strDIR As String = NewWorkFolder(), strCWD As String = Directory.GetCurrentDirectory()
        Directory.SetCurrentDirectory(strDIR)
        SYS_SYS_PATH = "C:\IxneVik" : SYS_SYS_NAME = "IxneVik" : PROGRAM_NAME = "ONRUPD"
        SYS_SVR_PATH = "S:\SVR" : SYS_LOG_PATH = SYS_SVR_PATH & "\IxneVik\LOG"
        Directory.CreateDirectory(SYS_SVR_PATH) : Directory.CreateDirectory(SYS_SVR_PATH & "\IxneVik")
        Dim dtmOLD As New DateTime(2020, 1, 1), dtmNEW As New DateTime(2024, 1, 1)
        Place(SYS_SVR_PATH & "\IxneVik\Bin", "IxneVik.exe", "new", dtmNEW)
        Place(SYS_SVR_PATH & "\IxneVik\Bin", "ONRUPD2.exe", "skip", dtmNEW)
        Place(Path.Combine(SYS_SVR_PATH & "\IxneVik\Bin", "sub"), "extra.dll", "dll", dtmNEW)
        Place(SYS_SVR_PATH & "\IxneVik\IMG", "a.png", "server", dtmOLD)
        Place(SYS_SVR_PATH & "\IxneVik\LGO", "logo.bmp", "logo", dtmNEW)
        File.WriteAllText("C:\IxneVik\Bin\IxneVik.exe", "old") : File.SetLastWriteTime("C:\IxneVik\Bin\IxneVik.exe", dtmOLD)
        File.WriteAllText("C:\IxneVik\IMG\a.png", "local") : File.SetLastWriteTime("C:\IxneVik\IMG\a.png", dtmNEW)

        ' The form is left unconstructed (no display needed): the copy touches its controls only on errors.
        Dim frm As Object = Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(frm00MAIN))
        Assert.True(CBool(GetType(frm00MAIN).GetMethod("SERVER_LOCAL_COPY", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, Nothing)))

        Assert.Equal("new", File.ReadAllText("C:\IxneVik\Bin\IxneVik.exe"))
        Assert.Equal("dll", File.ReadAllText("C:\IxneVik\Bin\extra.dll"))
        Assert.False(File.Exists("C:\IxneVik\Bin\ONRUPD2.exe"))
        Assert.Equal("local", File.ReadAllText("C:\IxneVik\IMG\a.png"))
        Assert.Equal("logo", File.ReadAllText("C:\IxneVik\LGO\logo.bmp"))
        Directory.SetCurrentDirectory(strCWD)
    End Sub

    <Fact>
    Public Sub Update_InstallsDownloadAndKeepsVersion()
        Dim strDIR As String = NewWorkFolder()
        Dim strDOWN As String = Path.Combine(strDIR, "C:\IxneVik\UPD\Down\IxneVik")
        Directory.CreateDirectory(strDOWN)
        Place(Path.Combine(strDOWN, "Bin"), "IxneVik.exe", "updated", DateTime.Now)
        Place(Path.Combine(strDOWN, "Bin"), "ONRUPD2.exe", "skip", DateTime.Now)
        File.WriteAllText(Path.Combine(strDIR, "C:\IxneVik\UPD\Down\version.txt"), "2.0")

        RunONRUPD(strDIR, "UPDATE")

        Assert.Equal("updated", File.ReadAllText(Path.Combine(strDIR, "C:\IxneVik\Bin\IxneVik.exe")))
        Assert.False(File.Exists(Path.Combine(strDIR, "C:\IxneVik\Bin\ONRUPD2.exe")))
        Assert.Equal("2.0", File.ReadAllText(Path.Combine(strDIR, "C:\IxneVik\UPD\Down\version.old")))
        Assert.False(Directory.Exists(strDOWN))
    End Sub

    <Fact>
    Public Sub Update_WithLaurelFolderButNoLaurelDownload_StillCompletes()
        Dim strDIR As String = NewWorkFolder()
        Dim strDOWN As String = Path.Combine(strDIR, "C:\IxneVik\UPD\Down\IxneVik")
        Place(Path.Combine(strDOWN, "Bin"), "IxneVik.exe", "updated", DateTime.Now)
        File.WriteAllText(Path.Combine(strDIR, "C:\IxneVik\UPD\Down\version.txt"), "2.1")
        Directory.CreateDirectory(Path.Combine(strDIR, "C:\Laurel"))       ' a site with the Laurel changer

        RunONRUPD(strDIR, "UPDATE")

        Assert.Equal("updated", File.ReadAllText(Path.Combine(strDIR, "C:\IxneVik\Bin\IxneVik.exe")))
        Assert.Equal("2.1", File.ReadAllText(Path.Combine(strDIR, "C:\IxneVik\UPD\Down\version.old")))
        Assert.False(Directory.Exists(strDOWN))
    End Sub

    <Fact>
    Public Sub Reboot_WaitsBeforeRestart()
        Dim strDIR As String = NewWorkFolder()

        Dim tsRUN As TimeSpan = RunONRUPD(strDIR, "REBOOT")

        Assert.True(tsRUN.TotalSeconds >= 5)
        Dim strLOG As String = File.ReadAllText(Path.Combine(strDIR, "C:\IxneVik\LOG\LOG" & Format(DateTime.Now, "dd") & ".txt"))
        Assert.Contains("REBOOT:C:\IxneVik", strLOG)
        Assert.Contains("ＯＮレジ再起動", strLOG)
    End Sub

End Class
