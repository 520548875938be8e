Imports System.Reflection

' 009's paths are Windows paths; under Mono each one is a single name in the working folder, so the test
' runs in its own temporary working folder and places files at the names the code builds.
Public Class PrileLinTests

    Private Shared Function FreePort() As Integer
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        FreePort = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
    End Function

    ' One upload pass (timUPLOAD_Tick) against the upload server's stand-in: the first HTTP upload is refused,
    ' so the pass ends early with the timer re-armed; the retry goes by FTP and sends the export and both logs.
    <Fact>
    Public Sub UploadPass_RefusedOverHttp_RetriesOverFtpAndSendsExportAndLogs()
        Dim strDIR As String = Path.Combine(Path.GetTempPath(), "prilelin-" & Guid.NewGuid().ToString("N"))
        Dim strSRV As String = Path.Combine(strDIR, "server"), strCWD As String = Directory.GetCurrentDirectory()
        Directory.CreateDirectory(strSRV)
        File.WriteAllText(Path.Combine(strSRV, "refuse.txt"), "1")
        Dim intHTTP As Integer = FreePort(), intFTP As Integer = FreePort()
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "UploadServer.exe") & """ """ & strSRV & """ http://127.0.0.1:" & intHTTP & "/ " & intFTP)
        psi.UseShellExecute = False
        Dim prcSRV As Process = Process.Start(psi)
        Try
            Threading.Thread.Sleep(2000)
            Environment.SetEnvironmentVariable("PRILELIN_HTTP", "http://127.0.0.1:" & intHTTP & "/")
            Environment.SetEnvironmentVariable("PRILELIN_FTP", "127.0.0.1:" & intFTP)
            Directory.SetCurrentDirectory(strDIR)
            ' The settings frm00MAIN_Load makes for ＯＮレジ and from the link file (store 10025).
            SYS_UPL_PATH = "C:\IxneVik\UPL" : SYS_LOG_PATH = "C:\IxneVik\LOG" : SYS_DBM_NAME = "IxneVik" : SYS_DBM_TYPE = "mdb"
            SYS_SVR_PATH = "/upload/" : SYS_SVR_USER = "u" : SYS_SVR_PSWD = "p" : SYS_RSVR_USRID = 10025
            M_SYSF_TB(75).PARA1 = "0"
            Directory.CreateDirectory(SYS_UPL_PATH) : Directory.CreateDirectory(SYS_LOG_PATH)
            File.WriteAllText("C:\IxneVik\UPL\IxneVik.zip", "export")
            Dim dtmE As DateTime = DateTime.Now, dtmY As DateTime = DateTime.Now.AddDays(-1)
            Dim strE As String = "LOG" & dtmE.ToString("dd") & ".txt", strY As String = "LOG" & dtmY.ToString("dd") & ".txt"
            File.WriteAllText(SYS_LOG_PATH & "\" & strY, "yesterday") : File.SetLastWriteTime(SYS_LOG_PATH & "\" & strY, dtmY)
            File.WriteAllText(SYS_LOG_PATH & "\" & strE, "today") : File.SetLastWriteTime(SYS_LOG_PATH & "\" & strE, dtmE)
            ' The pass takes the dates from a listing of the LOG folder (under Mono the folder named C:\IxneVik\LOG) and
            ' reads the files by the joined names: both are placed.
            File.Copy(SYS_LOG_PATH & "\" & strY, Path.Combine(SYS_LOG_PATH, strY)) : File.SetLastWriteTime(Path.Combine(SYS_LOG_PATH, strY), dtmY)
            File.Copy(SYS_LOG_PATH & "\" & strE, Path.Combine(SYS_LOG_PATH, strE)) : File.SetLastWriteTime(Path.Combine(SYS_LOG_PATH, strE), dtmE)

            Dim frm As New Global.PrileLin.frm00MAIN
            Dim tick As MethodInfo = GetType(Global.PrileLin.frm00MAIN).GetMethod("timUPLOAD_Tick", BindingFlags.Instance Or BindingFlags.NonPublic)
            tick.Invoke(frm, New Object() {Nothing, EventArgs.Empty})
            Assert.True(File.Exists("C:\IxneVik\UPL\IxneVik.zip"))
            Assert.True(frm.timUPLOAD.Enabled)
            Assert.Empty(Directory.GetFiles(strSRV, "*.zip", SearchOption.AllDirectories))

            frm.timUPLOAD.Enabled = False
            tick.Invoke(frm, New Object() {Nothing, EventArgs.Empty})
            Assert.False(File.Exists("C:\IxneVik\UPL\IxneVik.zip"))
            Dim strSTORE As String = Path.Combine(strSRV, "upload", "10025")
            Assert.Equal("export", File.ReadAllText(Path.Combine(strSTORE, "IxneVik.zip")))
            Assert.Equal("yesterday", File.ReadAllText(Path.Combine(strSTORE, strY)))
            Assert.True(File.Exists(Path.Combine(strSTORE, strE)))
            Assert.False(frm.timUPLOAD.Enabled)
        Finally
            Directory.SetCurrentDirectory(strCWD)
            prcSRV.Kill()
        End Try
    End Sub

End Class
