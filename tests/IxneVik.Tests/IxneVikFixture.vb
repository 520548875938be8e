' Shared start of every 012_IxneVik test: call IxneVikFixture.Init() at the top of each test.
' Once per test run it takes the machine-wide lock of these tests (one database for all), makes a
' scratch working folder where the program's Windows paths (C:\IxneVik\DBM\...) resolve, recreates
' the MariaDB database ixnevik through 012_IxneVik/db/create.sh, places the stand-alone DB marker,
' sets the globals as frm00MAIN_Load sets them for a stand-alone offline start and opens the
' database through the program's own OPEN_MSTDB, SET_システム設定 and M_SYSF_GETALL.
' Below Init: the offline start (START) and the helpers the test classes share.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module IxneVikFixture
    Private m_Lock As FileStream
    Private m_Ready As Boolean

    ''' <summary>The scratch working folder (the current folder of the test run).</summary>
    Public RunFolder As String

    ''' <summary>The repository root (holds 012_IxneVik).</summary>
    Public ReadOnly Property RepoRoot As String
        Get
            Dim d As String = Path.GetDirectoryName(New Uri(GetType(IxneVikFixture).Assembly.CodeBase).LocalPath)
            Do Until d Is Nothing OrElse File.Exists(Path.Combine(d, "012_IxneVik", "db", "create.sh"))
                d = Path.GetDirectoryName(d)
            Loop
            Return d
        End Get
    End Property

    Private m_Watchdog As Threading.Timer

    Public Sub Init()
        ' Watchdog of the test that calls Init: a test left waiting on a modal dialog gets its open forms
        ' closed after 90 s, and a run still stuck 150 s later ends, so that a hang fails instead of stalling.
        If m_Watchdog Is Nothing Then m_Watchdog = New Threading.Timer(AddressOf Watchdog_Tick)
        m_WatchdogTicks = 0
        m_Watchdog.Change(If(m_Ready, 90000, Threading.Timeout.Infinite), 50000)
        If m_Ready Then Return
        ' One run at a time on this machine: every run drops and recreates the database ixnevik.
        Dim lockFile As String = Path.Combine(Path.GetTempPath(), "IxneVik.Tests.lock")
        Do
            Try
                If m_Lock Is Nothing Then m_Lock = New FileStream(lockFile, FileMode.OpenOrCreate, FileAccess.ReadWrite, FileShare.ReadWrite)
                ' A record lock (fcntl under Mono) holds across processes until this process ends.
                m_Lock.Lock(0, 1)
                Exit Do
            Catch ex As IOException
                Threading.Thread.Sleep(500)
            End Try
        Loop

        RunFolder = Path.Combine(Path.GetTempPath(), "IxneVik.Tests", "run")
        If Directory.Exists(RunFolder) Then Directory.Delete(RunFolder, True)
        Directory.CreateDirectory(RunFolder)
        Directory.SetCurrentDirectory(RunFolder)

        Dim psi As New ProcessStartInfo("sh", """" & Path.Combine(RepoRoot, "012_IxneVik", "db", "create.sh") & """ ixnevik")
        psi.UseShellExecute = False
        psi.RedirectStandardError = True
        Using p As Process = Process.Start(psi)
            Dim err As String = p.StandardError.ReadToEnd()
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New InvalidOperationException("create.sh ixnevik: " & err)
        End Using

        ' frm00MAIN_Load, stand-alone offline start: the era table, the product of the company name, its
        ' paths, the offline marker already read, no role file, the stand-alone DB marker.
        Call MAKE_WAREKI()
        SYS_CompanyName = SYS_CompanyName_RENNORIO
        SYS_ProductName = "ＯＮレジ"
        SYS_SYS_PATH = "C:\IxneVik"
        SYS_SY2_PATH = "C:\IxneVik"
        SYS_SYS_NAME = "IxneVik"
        SYS_DBM_NAME = "IxneVik"
        PROGRAM_NAME = "IxneVik"
        SYS_DB_SERVER = "ONREGISVR"
        SYS_CASHCAENGER_RSVFILE = SYS_SYS_PATH & "\FIL\GRYCHK.txt"
        SYS_CASHCAENGER_SNDFILE = SYS_SYS_PATH & "\FIL\GRYZAI.txt"
        SYS_NSP_PATH = SYS_SYS_PATH & "\Bin\" & SYS_SYS_NAME & "ns.exe"
        SYS_UPLOAD_KBN = False
        SYS_FORM_NAME = "frm00MAIN"
        SYS_BIN_PATH = SYS_SYS_PATH & "\BIN"
        SYS_DBM_PATH = SYS_SYS_PATH & "\DBM"
        SYS_OFFLINE_MODE = True
        SVR_FUKUSU_POS = 1
        SVR_POS_KOUSIN = ""
        SVR_SQLSVNAM = ""
        SYS_SUBPOS_NO = ""
        SYS_SERVER_MODE = False
        SVR_OYAKO_MODE = False
        SYS_POS_OYA = 1
        SVR_SYS_PATH = SYS_SYS_PATH
        SVR_DBM_PATH = SYS_DBM_PATH
        SVR_POS_KBN1 = 1
        SVR_POS_KBN2 = 1
        SVR_POS_KBN3 = 1
        SVR_POS_KBN4 = 0
        SVR_POS_KBN5 = 1
        SVR_POS_KBN6 = 1
        SVR_POS_KBN7 = 1
        SVR_POS_KBN8 = 1
        SYS_LGO_PATH = SYS_SYS_PATH & "\LGO"
        SYS_FIL_PATH = SYS_SYS_PATH & "\FIL"
        SVR_IMG_PATH = SVR_SYS_PATH & "\IMG"
        SYS_IMG_PATH = SYS_SYS_PATH & "\IMG"
        SVR_SLF_PATH = SVR_IMG_PATH & "\SELF"
        SYS_SLF_PATH = SYS_IMG_PATH & "\SELF"
        SYS_JNL_PATH = SVR_SYS_PATH & "\JNL"
        SYS_LOG_PATH = SVR_SYS_PATH & "\LOG"
        SYS_NER_PATH = SYS_SYS_PATH & "\NER"
        SYS_PDF_PATH = SYS_SYS_PATH & "\PDF"
        SYS_UPD_PATH = SYS_SYS_PATH & "\UPD"
        SYS_UPL_PATH = SYS_SYS_PATH & "\UPL"
        For Each d As String In {SYS_LGO_PATH, SYS_FIL_PATH, SYS_IMG_PATH, SYS_IMG_PATH & "\DSPIMG", SYS_IMG_PATH & "\NODSPIMG", SYS_SLF_PATH,
                                 SYS_JNL_PATH, SYS_LOG_PATH, SYS_NER_PATH, SYS_PDF_PATH, SYS_UPD_PATH, SYS_UPD_PATH & "\Down", SYS_UPD_PATH & "\Back", SYS_UPL_PATH}
            Directory.CreateDirectory(d)
        Next
        File.WriteAllText(SYS_DBM_PATH & "\" & SYS_SYS_NAME & ".mdb", "")
        If SYS_EDATE = "" Then SYS_EDATE = Now.ToString("yyyyMMdd")

        SYS_DBM_OPEN = ""
        If OPEN_MSTDB() = False Then Throw New InvalidOperationException("OPEN_MSTDB: " & ERROR_MESSAGE_DATA)
        SYS_DBM_OPEN = "OPEN SUCCESS"
        Call RESECON_TABLE_SETUP()
        Call SET_システム設定()
        If M_SYSF_GETALL() = False Then Throw New InvalidOperationException("M_SYSF_GETALL: " & ERROR_MESSAGE_DATA)
        SYS_USERID_BACK = M_SYSF_TB(1).PARA2
        m_Ready = True
        m_Watchdog.Change(90000, 50000)
    End Sub

    Private m_WatchdogTicks As Integer

    Private Sub Watchdog_Tick(state As Object)
        m_WatchdogTicks += 1
        Dim forms As Form() = Application.OpenForms.Cast(Of Form)().ToArray()
        Console.Error.WriteLine("IxneVikFixture watchdog: a test is still running after " & (40 + 50 * m_WatchdogTicks) & " s; closing its forms: " & String.Join(", ", forms.Select(Function(f) f.Name)))
        For Each f As Form In forms
            Try
                f.BeginInvoke(New MethodInvoker(AddressOf f.Close))
            Catch
            End Try
        Next
        If m_WatchdogTicks > 3 Then Environment.Exit(3)
    End Sub

    ''' <summary>The program's own one-launch offline start: the marker, then frm00MAIN as main form.</summary>
    Public Function START() As frm00MAIN
        Init()
        Call CLOSE_MSTDB()
        File.WriteAllText("C:\IxneVik\DBM\offline.txt", "")
        SYS_TANTOU = New M_TANT_REC
        Dim f As frm00MAIN = Global.IxneVik.My.MyProject.Forms.frm00MAIN
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Calls a routine or handler of a form (Private or Public) by name, as the form itself does.</summary>
    Public Function Run(ByVal f As Object, ByVal name As String, ParamArray args() As Object) As Object
        Return f.GetType().GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Invoke(f, args)
    End Function

    ''' <summary>Calls a handler of a form as its event would, the form as sender.</summary>
    Public Sub Raise(ByVal f As Object, ByVal name As String, Optional ByVal e As EventArgs = Nothing)
        Run(f, name, f, If(e, EventArgs.Empty))
    End Sub

    ''' <summary>基本設定's import screen (frm94) for the setting row key, as its 保存 runs it: the row names the file
    ''' (",0" with a title row, ",1" without), the CSV position of each of the cnt fields (PARA3) and their fixed
    ''' values (PARA4), as the 基本設定 buttons set them up; the confirmation is closed.</summary>
    Public Sub Import(ByVal title As String, ByVal key As Integer, ByVal cnt As Integer, ByVal file As String, ByVal fields As String, ByVal fixedValues As String)
        SYS_IMP_TITLE = title
        SYS_IMP_SYSFKEY = key
        SYS_IMP_KOMOKU_CNT = cnt
        SYS_IMP_KOMOKU = New String(cnt) {}
        SYS_IMP_HABA = New Integer(cnt) {}
        M_SYSF_TB(key).PARA1 = file
        M_SYSF_TB(key).PARA3 = fields
        M_SYSF_TB(key).PARA4 = fixedValues
        Answer(Of frm91確認)(Sub(x) x.Close())
        Dim f As New frm94IMPORT
        f.Show()
        Raise(f, "btnHOZON_Click")
        f.Dispose()
    End Sub

    ''' <summary>Raises an event (OnClick unless named) on the control itself, as a click or key on it does, so only handlers
    ''' the form has joined hear it (PictureBox, Label and CheckBox have no PerformClick).</summary>
    Public Sub Fire(ByVal c As Control, Optional ByVal name As String = "OnClick", Optional ByVal e As EventArgs = Nothing)
        GetType(Control).GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>The control of a form by its name.</summary>
    Public Function Ctl(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        Return DirectCast(f.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Runs the message loop until done() holds or the seconds pass.</summary>
    Public Function Pump(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 20) As Boolean
        Dim limit As Date = Now.AddSeconds(seconds)
        Do Until done() OrElse Now > limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return done()
    End Function

    ''' <summary>Runs act while a timer answers the program's windows as the operator would: YES at the
    ''' confirmation prompt (frm92選択), other(w) at each other visible window.</summary>
    Public Sub Answering(ByVal act As Action, Optional ByVal other As Action(Of Form) = Nothing)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each w As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   If Not w.Visible Then Continue For
                                   If TypeOf w Is frm92選択 Then DirectCast(w, frm92選択).btnYES.PerformClick() Else If other IsNot Nothing Then other(w)
                               Next
                           End Sub
        t.Start()
        Try
            act()
        Finally
            t.Dispose()
        End Try
    End Sub

    ' The operator at a screen that the program opens modally: waits until a screen of that type (that pick
    ' accepts) is up (ShowDialog runs its own message loop, where this timer ticks) and acts on it once. Each step
    ' has its own timer, since a timer does not tick again while its handler opens the next screen.
    ' A step that fails closes its screen (so that ShowDialog returns) and leaves its fault in Fault.
    Public Fault As Exception

    Public Sub Answer(Of T As Form)(ByVal act As Action(Of T), Optional ByVal pick As Func(Of T, Boolean) = Nothing)
        Fault = Nothing
        Dim clock As New Timer With {.Interval = 100}
        AddHandler clock.Tick, Sub()
                                   Dim f As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(x) x.Visible AndAlso (pick Is Nothing OrElse pick(x)))
                                   If f Is Nothing Then Return
                                   clock.Dispose()
                                   Try
                                       act(f)
                                   Catch ex As Exception
                                       Fault = ex
                                       f.Close()
                                   End Try
                               End Sub
        clock.Start()
    End Sub

    ''' <summary>The first value of a query (Nothing when it finds no row).</summary>
    Public Function Scalar(ByVal sql As String) As Object
        Dim rs As ADODB.Recordset = MSTDB.Execute(sql)
        Dim v As Object = If(rs.EOF, Nothing, rs.Fields(0).Value)
        rs.Close()
        Return v
    End Function

    ''' <summary>The running processes whose command line names exe (mono runs the programs, so their names stand there).</summary>
    Public Function Running(ByVal exe As String) As Process()
        Return Process.GetProcesses().Where(Function(p) File.Exists("/proc/" & p.Id & "/cmdline") AndAlso File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains(exe)).ToArray()
    End Function

    ''' <summary>A TCP port of this machine where nothing listens.</summary>
    Public Function FreePort() As Integer
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0) : l.Start()
        FreePort = CType(l.LocalEndpoint, Net.IPEndPoint).Port : l.Stop()
    End Function

    ''' <summary>A stand-in server program (beside the tests unless a full path is given) started with mono, once its
    ''' first line says it listens; the rest of its output is read away.</summary>
    Public Function StartServer(ByVal exe As String, ByVal args As String) As Process
        Dim p As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, exe) & """ " & args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        p.StandardOutput.ReadLine()
        Threading.Tasks.Task.Run(Sub() p.StandardOutput.ReadToEnd())
        Return p
    End Function

    ''' <summary>Places a helper program of the tests' folder where 012 starts it as folder\exe (C:\IxneVik\Bin, C:\Laurel\BIN):
    ''' under Mono Process.Start needs /IxneVik/Bin/exe and runs mono on the file of that Windows name in the working
    ''' folder, which finds 012's dlls through MONO_PATH (as start.sh prepares them).</summary>
    Public Sub PlaceExe(ByVal folder As String, ByVal exe As String)
        Dim src As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, exe)
        File.Copy(src, folder & "\" & exe, True)
        Dim unix As String = folder.Substring(2).Replace("\", "/")
        Directory.CreateDirectory(unix)
        If Not File.Exists(unix & "/" & exe) Then File.Copy(src, unix & "/" & exe)
        Environment.SetEnvironmentVariable("MONO_PATH", AppDomain.CurrentDomain.BaseDirectory)
    End Sub
End Module
