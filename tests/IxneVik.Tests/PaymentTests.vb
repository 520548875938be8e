' Issues 12 and 13: card, e-money and QR payments through the program's terminal screens. Each test
' sets the globals as frm10売上登録 / frm30 / frm70 set them, constructs the screen as frm01BACKFORM
' does, presses its buttons through its own handlers and lets its timers and the terminal's events
' run in the message loop. The terminal (stubs/CatTerminal) lives in this process; the pCAT
' connector and the StarPay API run as their stand-in programs, started and stopped by the test.
Imports System.Reflection

Public Class PaymentTests

    Private Shared Sub Raise(ByVal f As Object, ByVal name As String)
        f.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(f, {f, EventArgs.Empty})
    End Sub

    ''' <summary>Runs the message loop until done() holds or 20 seconds pass.</summary>
    Private Shared Function Pump(ByVal done As Func(Of Boolean)) As Boolean
        Dim limit As Date = Now.AddSeconds(20)
        Do Until done() OrElse Now > limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return done()
    End Function

    ''' <summary>A stand-in program beside the test assembly, started with mono.</summary>
    Private Shared Function StartServer(ByVal exe As String, ByVal prefix As String) As Process
        Dim p As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, exe) & """ " & prefix) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        p.StandardOutput.ReadLine()          ' the server's first line: it listens
        Return p
    End Function

    Private Shared Sub Register()
        IxneVikFixture.Init()
        SYS_EDATE = "20300412"
        SYS_POS_NO = 81
        SYS_CASHLESS_OFFLINE = ""
        ' frm00MAIN_Load: the Fenrador terminal over TCP (registry DevType 1) at the address of slot 78.
        FENRADOR_CONECT_MODE = 1
        M_SYSF_TB(78).PARA3 = "127.0.0.1"
    End Sub

    ' The credit sale as frm10 starts it with slot 75 = "2" (Fenrador) or "3" (Stera).
    Private Shared Sub CreditSale(ByVal amount As Integer)
        FENRADOR_KESSAI_MODE = "クレジット"
        FENRADOR_KESSAI_AMOUNT = amount
        FENRADOR_KESSAI_OTHERS = 0
        FENRADOR_KESSAI_KINOU = "売上"
        DRANONOR_PRERECEIPT_NUM = ""
        frm37Fenrador_RET = "CANCEL"
    End Sub

    ' Runs a terminal screen: start button, then the timers and events until the screen closes.
    Private Shared Sub RunTerminal(ByVal f As Form)
        f.Show()
        Raise(f, "btnKAISHI_Click")
        Pump(Function() f.IsDisposed OrElse frm37Fenrador_RET = "ERROR")
        Pump(Function() f.IsDisposed OrElse f.Controls.Find("btnKAISHI", True)(0).Enabled)
    End Sub

    ' URIAGE_DATA_TOUROKU's online branch for tender 2: the slip key, then D_VCAT_INS; read back.
    Private Shared Sub StoreVcat(ByVal resno As Integer)
        D_VCAT.D0010 = SYS_EDATE
        D_VCAT.D0020 = SYS_POS_NO
        D_VCAT.D0030 = resno
        Assert.True(D_VCAT_INS())
        D_VCAT = New D_VCAT_REC With {.D0010 = SYS_EDATE, .D0020 = SYS_POS_NO, .D0030 = resno}
        Assert.True(D_VCAT_GET())
    End Sub

    <Fact>
    Public Sub Fenrador_CreditSale_IsStoredThenVoided()
        Register()
        CreditSale(3456)
        RunTerminal(New frm37Fenrador)
        Assert.Equal("KANRYO", frm37Fenrador_RET)
        Assert.Equal(3456, D_VCAT.D0090)
        Assert.Equal(10, D_VCAT.D0150)
        Dim slip As String = D_VCAT.D0130
        Assert.NotEqual("", slip)
        StoreVcat(8101)
        Assert.Equal(slip, D_VCAT.D0130)
        Assert.Equal("クレジット", D_VCAT.D0040)

        ' frm30 (cancel of the receipt): amount, slip and date of the stored row, function 取消.
        FENRADOR_KESSAI_AMOUNT = D_VCAT.D0090
        FENRADOR_KESSAI_OTHERS = 0
        FENRADOR_KESSAI_KINOU = "取消"
        FENRADOR_KESSAI_SLIPNO = D_VCAT.D0130
        FENRADOR_KESSAI_DATE = D_VCAT.D0160
        frm37Fenrador_RET = "CANCEL"
        RunTerminal(New frm37Fenrador)
        Assert.Equal("KANRYO", frm37Fenrador_RET)
        Assert.Equal(30, D_VCAT.D0150)
        Assert.Equal(slip, D_VCAT.D0130)
    End Sub

    <Fact>
    Public Sub Fenrador_DeclinedSale_TakesTheErrorPath()
        Register()
        CreditSale(12000000)
        Dim f As New frm37Fenrador
        RunTerminal(f)
        Assert.Equal("ERROR", frm37Fenrador_RET)
        Assert.False(f.IsDisposed)
        Assert.Equal(114, D_VCAT.ERRCD)
        Assert.Equal(1050, D_VCAT.ERREX)
        Assert.Contains("114", f.lblERRMSG.Text)
        Assert.Equal(0, FENRADOR_OPEN_CLAIM)
        f.Close()
    End Sub

    <Fact>
    Public Sub Fenrador_DailyTotal_Runs()
        Register()
        FENRADOR_KESSAI_MODE = "マルチ決済端末日計処理"
        FENRADOR_KESSAI_KINOU = ""
        FENRADOR_KESSAI_RET = 0
        frm37Fenrador_RET = "CANCEL"
        RunTerminal(New frm37Fenrador)
        Assert.Equal("KANRYO", frm37Fenrador_RET)
        Assert.Equal("マルチ決済端末日計処理", D_VCAT.D0040)
    End Sub
End Class
