Imports System.IO.Compression
Imports System.Reflection

' Issue 15: a version-up. frm06VERSIONUP's download routine (Timer1_Tick) fetches the update zip from the
' update server named by SYS_FTPSVR1 (here the stand-in stubs/UpdateServer on this machine) and unpacks it
' into UPD\Down\IxneVik; 007_ONRUPD started with UPDATE installs it into Bin.
Public Class VersionUpTests

    <Fact>
    Public Sub VersionUp_DownloadsFromUpdateServer_AndONRUPDInstallsIt()
        IxneVikFixture.Init()
        Dim strBIN As String = Path.GetDirectoryName(New Uri(GetType(VersionUpTests).Assembly.CodeBase).LocalPath)
        Dim strSVR As String = Path.Combine(RunFolder, "updates", "update", "IxneVik7")
        Directory.CreateDirectory(strSVR)
        Directory.CreateDirectory(Path.Combine(RunFolder, "v2", "Bin"))
        File.WriteAllText(Path.Combine(RunFolder, "v2", "Bin", "IxneVik.exe"), "version 2")
        ZipFile.CreateFromDirectory(Path.Combine(RunFolder, "v2"), Path.Combine(strSVR, "IxneVik_v2.zip"))
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0) : l.Start()
        Dim intPORT As Integer = CType(l.LocalEndpoint, Net.IPEndPoint).Port : l.Stop()
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(strBIN, "UpdateServer.exe") & """ """ & Path.Combine(RunFolder, "updates") & """ http://127.0.0.1:" & intPORT & "/")
        psi.UseShellExecute = False : psi.RedirectStandardOutput = True
        Dim svr As Process = Process.Start(psi)
        Dim strPARA2 As String = M_SYSF_TB(286).PARA2, intKEIJO As Integer = SYS_RSVR_KEIJO
        Try
            svr.StandardOutput.ReadLine()
            ' What the version check leaves for frm06VERSIONUP: the server, the user's update group and the file.
            SYS_FTPSVR1 = "http://127.0.0.1:" & intPORT & "/"
            M_ONPOSUSR.UPDKBN = "7" : SYS_VARUP_FILENAME = "IxneVik_v2.zip" : SYS_UPD_PATH = SYS_SYS_PATH & "\UPD"
            Directory.CreateDirectory(SYS_UPD_PATH & "\Down")
            File.WriteAllText(SYS_UPD_PATH & "\Down\version.txt", "2")

            Using frm As New frm06VERSIONUP
                GetType(frm06VERSIONUP).GetMethod("Timer1_Tick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, New Object() {Nothing, EventArgs.Empty})
                Assert.False(File.Exists(SYS_UPD_PATH & "\Down\IxneVik_v2.zip"))
            End Using

            Dim upd As New ProcessStartInfo("mono", """" & Path.Combine(strBIN, "ONRUPD.exe") & """ UPDATE")
            upd.UseShellExecute = False : upd.WorkingDirectory = RunFolder
            Using p As Process = Process.Start(upd)
                Assert.True(p.WaitForExit(60000), "ONRUPD did not end")
            End Using
            Assert.Equal("version 2", File.ReadAllText("C:\IxneVik\Bin\IxneVik.exe"))
            Assert.Equal("2", File.ReadAllText("C:\IxneVik\UPD\Down\version.old"))
            Assert.False(Directory.Exists("C:\IxneVik\UPD\Down\IxneVik"))
        Finally
            If Not svr.HasExited Then svr.Kill()
            M_SYSF_TB(286).PARA2 = strPARA2 : SYS_RSVR_KEIJO = intKEIJO
            File.Delete(SYS_BIN_PATH & "\" & SYS_SYS_NAME & "ns.end")
        End Try
    End Sub

End Class
