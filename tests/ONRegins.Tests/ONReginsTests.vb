Imports System.Reflection

' 013's paths are Windows paths; under Mono each one is a single name in the working folder, so the test
' runs in its own temporary working folder.
Public Class ONReginsTests

    ' 012 writes the link line and later the end file (RENKEI_FILE_WRITE); 013's poll (timNSIPS_Tick) reads the
    ' link into its labels and the parent's folder, and the poll after the end file removes it and ends the program.
    <Fact>
    Public Sub Poll_ReadsLinkFrom012_AndEndsOnEndFile()
        Dim strDIR As String = Path.Combine(Path.GetTempPath(), "onregins-" & Guid.NewGuid().ToString("N"))
        Dim strCWD As String = Directory.GetCurrentDirectory()
        Directory.CreateDirectory(strDIR)
        Directory.SetCurrentDirectory(strDIR)
        Try
            ' As frm00MAIN_Load sets them for ＯＮレジ; NSIPS not connected, stand-alone parent.
            SYS_SYS_PATH = "C:\IxneVik" : SYS_SYS_NAME = "IxneVik" : SYS_DBM_NAME = "IxneVik" : PROGRAM_NAME = "IxneVikns"
            SYS_BIN_PATH = SYS_SYS_PATH & "\BIN" : SYS_UPL_PATH = SYS_SYS_PATH & "\UPL" : SYS_LOG_PATH = SYS_SYS_PATH & "\LOG"
            Directory.CreateDirectory(SYS_BIN_PATH) : Directory.CreateDirectory(SYS_LOG_PATH)
            M_SYSF_TB(286).PARA1 = RESECON_XX : M_SYSF_TB(286).PARA2 = "1" : M_SYSF_TB(68).PARA1 = "0"
            SVR_SQLSVNAM = "" : SYS_POS_OYA = 1 : SYS_SERVER_MODE = False : SVR_OYAKO_MODE = False

            ' 012's side.
            SYS_USERID = "10025" : SVR_DBM_PATH = "D:\Shop\IxneVik\DBM" : SYS_RSVR_KEIJO = 1 : SYS_RSVR_EDATE = "20240514"
            SYS_RSVR_KAINO = 2 : SYS_RSVR_POSNO = 3 : SYS_RSVR_SDATA = ""
            Assert.True(RENKEI_FILE_WRITE())
            ' 013 runs in a process of its own: only the file passes between them.
            SYS_RSVR_SDATA = "" : SYS_RSVR_KEIJO = 0 : SYS_RSVR_EDATE = "" : SVR_DBM_PATH = "" : SVR_SYS_PATH = ""

            Dim frm As New Global.ONRegins.frm00MAIN
            Dim tick As MethodInfo = GetType(Global.ONRegins.frm00MAIN).GetMethod("timNSIPS_Tick", BindingFlags.Instance Or BindingFlags.NonPublic)
            tick.Invoke(frm, New Object() {Nothing, EventArgs.Empty})
            Assert.Equal("1", frm.lblJYOTAI1.Text)
            Assert.Equal("20240514", frm.lblJYOTAI2.Text)
            Assert.Equal("3", frm.lblJYOTAI4.Text)
            Assert.Equal("D:\Shop\IxneVik", SVR_SYS_PATH)
            Assert.False(frm.IsDisposed)

            SYS_RSVR_KEIJO = 9
            RENKEI_FILE_WRITE()
            Assert.True(File.Exists("C:\IxneVik\BIN\IxneVikns.end"))
            tick.Invoke(frm, New Object() {Nothing, EventArgs.Empty})
            Assert.False(File.Exists("C:\IxneVik\BIN\IxneVikns.end"))
            Assert.True(frm.IsDisposed)
        Finally
            Directory.SetCurrentDirectory(strCWD)
        End Try
    End Sub

End Class
