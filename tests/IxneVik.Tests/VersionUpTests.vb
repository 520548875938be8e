Imports System.IO.Compression

' A version-up. The version check at the end of the start (frm00MAIN.VERSIONUP_CHECK) finds a new
' update file named in version.txt of the update server (here the stand-in stubs/UpdateServer on this machine),
' opens frm06VERSIONUP, which downloads and unpacks it into UPD\Down\IxneVik, and hands over to 007_ONRUPD
' started with UPDATE, which installs it into Bin.
Public Class VersionUpTests

    <Fact>
    Public Sub VersionCheck_OpensFrm06_WhichDownloads_AndONRUPDInstalls()
        IxneVikFixture.Init()
        Dim strSVR As String = Path.Combine(RunFolder, "updates", "update", "IxneVik7")
        Directory.CreateDirectory(strSVR)
        Directory.CreateDirectory(Path.Combine(RunFolder, "v3", "Bin"))
        File.WriteAllText(Path.Combine(RunFolder, "v3", "Bin", "IxneVik.exe"), "version 3")
        ZipFile.CreateFromDirectory(Path.Combine(RunFolder, "v3"), Path.Combine(strSVR, "IxneVik_v3.zip"))
        File.WriteAllText(Path.Combine(strSVR, "version.txt"), "IxneVik_v3.zip" & vbCrLf)
        File.WriteAllText(SYS_UPD_PATH & "\Down\version.old", "IxneVik_v2.zip")
        PlaceExe("C:\IxneVik\Bin", "ONRUPD.exe")           ' the program starts C:\IxneVik\Bin\ONRUPD.exe
        Dim intPORT As Integer = FreePort()
        Dim svr As Process = StartServer("UpdateServer.exe", """" & Path.Combine(RunFolder, "updates") & """ http://127.0.0.1:" & intPORT & "/")
        Dim strPARA2 As String = M_SYSF_TB(286).PARA2, intKEIJO As Integer = SYS_RSVR_KEIJO
        Try
            ' An online server PC of update group 7: frm06 runs its version-up without a click.
            SYS_FTPSVR1 = "http://127.0.0.1:" & intPORT & "/"
            M_ONPOSUSR.UPDKBN = "7" : SYS_OFFLINE_MODE = False : SYS_SERVER_MODE = True : SYS_KAIHATSU_MODE = False

            Run(Global.IxneVik.My.MyProject.Forms.frm00MAIN, "VERSIONUP_CHECK")
            Assert.Equal("IxneVik_v3.zip", SYS_VARUP_FILENAME)
            Assert.True(SYS_VARSION_UP)
            Assert.False(File.Exists(SYS_UPD_PATH & "\Down\IxneVik_v3.zip"))

            Dim sw As Stopwatch = Stopwatch.StartNew()
            Do While Directory.Exists(SYS_UPD_PATH & "\Down\IxneVik") And sw.Elapsed.TotalSeconds < 60
                Threading.Thread.Sleep(500)
            Loop
            Assert.Equal("version 3", File.ReadAllText("C:\IxneVik\Bin\IxneVik.exe"))
            Assert.Equal("IxneVik_v3.zip", File.ReadAllText(SYS_UPD_PATH & "\Down\version.old").Trim)
        Finally
            If Not svr.HasExited Then svr.Kill()
            SYS_OFFLINE_MODE = True : SYS_SERVER_MODE = False
            M_SYSF_TB(286).PARA2 = strPARA2 : SYS_RSVR_KEIJO = intKEIJO
            File.Delete(SYS_BIN_PATH & "\" & SYS_SYS_NAME & "ns.end")
        End Try
    End Sub

    ' A downloaded update file that is no zip archive: frm06 (started with 次へ at a register) stops
    ' with the failure message instead of reporting the version-up done.
    <Fact>
    Public Sub BrokenUpdateFile_Frm06StopsWithTheFailure()
        IxneVikFixture.Init()
        Dim strSVR As String = Path.Combine(RunFolder, "updates", "update", "IxneVik8")
        Directory.CreateDirectory(strSVR)
        File.WriteAllText(Path.Combine(strSVR, "IxneVik_v4.zip"), "not a zip archive")
        Dim intPORT As Integer = FreePort()
        Dim svr As Process = StartServer("UpdateServer.exe", """" & Path.Combine(RunFolder, "updates") & """ http://127.0.0.1:" & intPORT & "/")
        Dim strPARA2 As String = M_SYSF_TB(286).PARA2, intKEIJO As Integer = SYS_RSVR_KEIJO
        Try
            SYS_FTPSVR1 = "http://127.0.0.1:" & intPORT & "/"
            M_ONPOSUSR.UPDKBN = "8" : SYS_VARUP_FILENAME = "IxneVik_v4.zip" : SYS_SERVER_MODE = False
            Using f As New frm06VERSIONUP
                f.Show()
                f.btnNEXT.PerformClick()
                f.Timer1.Enabled = False
                Run(f, "Timer1_Tick", f, EventArgs.Empty)
                Assert.Equal(SYS_ProductName & "のバージョンアップに失敗しました。", f.lblMSG1.Text)
                Assert.False(f.btnEND.Visible)
            End Using
        Finally
            If Not svr.HasExited Then svr.Kill()
            M_SYSF_TB(286).PARA2 = strPARA2 : SYS_RSVR_KEIJO = intKEIJO
            File.Delete(SYS_BIN_PATH & "\" & SYS_SYS_NAME & "ns.end")
        End Try
    End Sub

End Class
