' Shared start of every 012_IxneVik test: call IxneVikFixture.Init() at the top of each test.
' Once per test run it takes the machine-wide lock of these tests (one database for all), makes a
' scratch working folder where the program's Windows paths (C:\IxneVik\DBM\...) resolve, recreates
' the MariaDB database ixnevik through 012_IxneVik/db/create.sh, places the stand-alone DB marker,
' sets the globals as frm00MAIN_Load sets them for a stand-alone offline start and opens the
' database through the program's own OPEN_MSTDB, SET_システム設定 and M_SYSF_GETALL.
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

        ' frm00MAIN_Load, stand-alone offline start: the product of the company name, its paths,
        ' the offline marker already read, no role file, the stand-alone DB marker.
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
End Module
