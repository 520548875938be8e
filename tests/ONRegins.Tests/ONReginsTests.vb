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

    Private Shared m_DbLock As FileStream

    ' A scratch working folder with 012's link line, as 012 writes it for its NSIPS link program.
    Private Shared Function LinkFrom012(strDIR As String) As String
        Directory.CreateDirectory(strDIR)
        Directory.SetCurrentDirectory(strDIR)
        Directory.CreateDirectory("C:\IxneVik\BIN") : Directory.CreateDirectory("C:\IxneVik\LOG")
        SYS_SYS_PATH = "C:\IxneVik" : SYS_SYS_NAME = "IxneVik" : SYS_BIN_PATH = "C:\IxneVik\BIN" : SYS_LOG_PATH = "C:\IxneVik\LOG"
        SYS_DBM_NAME = "IxneVik" : PROGRAM_NAME = "IxneVikns" : M_SYSF_TB(286).PARA2 = "1" : SYS_POS_OYA = 1 : SYS_SERVER_MODE = False
        SYS_USERID = "10001" : SVR_DBM_PATH = "C:\IxneVik\DBM" : SYS_RSVR_KEIJO = 1 : SYS_RSVR_EDATE = Now.ToString("yyyyMMdd")
        SYS_RSVR_KAINO = 1 : SYS_RSVR_POSNO = 1 : SYS_RSVR_SDATA = "" : SVR_SQLSVNAM = ""
        Assert.True(RENKEI_FILE_WRITE())
        SYS_RSVR_SDATA = ""
        Return strDIR
    End Function

    ' The upload file the closing leaves in UPL starts the uploader (IxneVikup.exe) on the next poll, once
    ' in ten minutes. Under Mono Process.Start finds C:\IxneVik\Bin\IxneVikup.exe at /IxneVik/Bin, which
    ' start.sh prepares; here the built uploader stands there, and the working folder's name is left empty
    ' so the started mono ends at once.
    <Fact>
    Public Sub Poll_StartsUploaderForPendingUpload()
        Dim strCWD As String = Directory.GetCurrentDirectory()
        Try
            LinkFrom012(Path.Combine(Path.GetTempPath(), "onregins-" & Guid.NewGuid().ToString("N")))
            Dim strUP As String = Path.Combine(Path.GetDirectoryName(New Uri(GetType(ONReginsTests).Assembly.CodeBase).LocalPath), "IxneVikup.exe")
            Directory.CreateDirectory("/IxneVik/Bin")
            If Not File.Exists("/IxneVik/Bin/IxneVikup.exe") Then File.Copy(strUP, "/IxneVik/Bin/IxneVikup.exe")
            File.WriteAllText("C:\IxneVik\Bin\IxneVikup.exe", "")
            SYS_UPL_PATH = "C:\IxneVik\UPL" : SYS_DBM_TYPE = "mdb"
            M_SYSF_TB(286).PARA1 = RESECON_XX : SVR_OYAKO_MODE = False : SVR_UPL_KBN = 0
            Directory.CreateDirectory(SYS_UPL_PATH) : File.WriteAllText("C:\IxneVik\UPL\IxneVik.mdb", "")

            Dim frm As New Global.ONRegins.frm00MAIN
            GetType(Global.ONRegins.frm00MAIN).GetMethod("timNSIPS_Tick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, New Object() {Nothing, EventArgs.Empty})
            Assert.Equal(1, SVR_UPL_KBN)
        Finally
            Directory.SetCurrentDirectory(strCWD)
        End Try
    End Sub

    ' 013 started alone: its start opens 012's database and its settings, its poll reads the NSIPS files the
    ' receipt computer placed in the NSIPS folder (slot 282) into D_SIPS, the table 012's dispensing screens list.
    <Fact>
    Public Sub Poll_ReadsNsipsFilesIntoDatabase()
        Dim strCWD As String = Directory.GetCurrentDirectory()
        ' The database ixnevik is shared with tests/IxneVik.Tests: take their lock and make it anew.
        If m_DbLock Is Nothing Then
            m_DbLock = New FileStream(Path.Combine(Path.GetTempPath(), "IxneVik.Tests.lock"), FileMode.OpenOrCreate, FileAccess.ReadWrite, FileShare.ReadWrite)
            Do
                Try
                    m_DbLock.Lock(0, 1) : Exit Do
                Catch ex As IOException
                    Threading.Thread.Sleep(500)
                End Try
            Loop
        End If
        Dim strDB As String = Path.GetDirectoryName(New Uri(GetType(ONReginsTests).Assembly.CodeBase).LocalPath)
        Do Until File.Exists(Path.Combine(strDB, "012_IxneVik", "db", "create.sh")) : strDB = Path.GetDirectoryName(strDB) : Loop
        Process.Start("sh", """" & Path.Combine(strDB, "012_IxneVik", "db", "create.sh") & """ ixnevik").WaitForExit()
        Try
            LinkFrom012(Path.Combine(Path.GetTempPath(), "onregins-" & Guid.NewGuid().ToString("N")))
            Directory.CreateDirectory("C:\IxneVik\DBM") : File.WriteAllText("C:\IxneVik\DBM\IxneVik.mdb", "")
            Dim strFILE As String = "A00" & Now.ToString("yyyyMMdd") & "81301" & "00000.txt"
            Dim rec1(48) As String, rec2(26) As String, rec5(15) As String
            rec1(0) = "1" : rec1(1) = "8131" : rec1(2) = "ナガノ ミドリ" : rec1(3) = rec1(2) : rec1(4) = "1" : rec1(5) = "19700101"
            rec1(12) = "1" : rec1(13) = "3" : rec1(48) = "A"
            rec2(0) = "2" : rec2(2) = "81301" : rec2(6) = Now.ToString("yyyyMMdd") : rec2(7) = rec2(6)
            For i As Integer = 1 To 15 : rec5(i) = "0" : Next
            rec5(0) = "5" : rec5(13) = "450"
            Dim strTEXT As String = String.Join(",", New String(11) {}) & vbCrLf & String.Join(",", rec1) & vbCrLf & String.Join(",", rec2) & vbCrLf & String.Join(",", rec5) & vbCrLf
            For Each strSUB As String In {"INDEX", "DATA"}
                Directory.CreateDirectory("C:\NSIPS\SIPS1\" & strSUB)
                File.WriteAllText(Path.Combine("C:\NSIPS\SIPS1\" & strSUB, strFILE), strTEXT, Text.Encoding.GetEncoding("shift_jis"))
            Next
            Directory.CreateDirectory("C:\NSIPS\SIPS1")

            Dim frm As New Global.ONRegins.frm00MAIN
            Dim t As Type = GetType(Global.ONRegins.frm00MAIN), f As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
            t.GetMethod("frm00MAIN_Load", f).Invoke(frm, New Object() {Nothing, EventArgs.Empty})
            ' The site's settings (012's maintenance screen): receipt computer linked, its folder, poll every second.
            M_SYSF_TB(286).PARA1 = RESECON_TBL(1) : M_SYSF_TB(282).PARA1 = "C:\NSIPS\SIPS1" : M_SYSF_TB(282).PARA3 = "20000101" : M_SYSF_TB(283).PARA1 = "1000"
            t.GetMethod("timSTART_Tick", f).Invoke(frm, New Object() {Nothing, EventArgs.Empty})
            t.GetMethod("timNSIPS_Tick", f).Invoke(frm, New Object() {Nothing, EventArgs.Empty})

            Dim rs As ADODB.Recordset = MSTDB.Execute("SELECT D0040 FROM D_SIPS WHERE D0020 = '" & strFILE & "'")
            Assert.False(rs.EOF)
            rs.Close()
            Assert.False(File.Exists(Path.Combine("C:\NSIPS\SIPS1\INDEX", strFILE)))
        Finally
            Directory.SetCurrentDirectory(strCWD)
        End Try
    End Sub

End Class
