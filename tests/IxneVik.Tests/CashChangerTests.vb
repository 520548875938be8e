' Issue 14: the automatic cash changers. Glory (slot 68 PARA1 "1", slot 67 PARA2 not "1"): the screens
' frmC1-C4 drive the changer through mod57CashCommon and AxOposCashChanger_CCO in this process. LAUREL
' (slot 67 PARA2 "1"): frmD1-D5 talk over UDP to 008's LAUREL.exe, which the test starts in the run folder
' as 012 starts it. The changer stand-in (stubs/CashChanger) keeps its cash in C:\OPOS\CashChanger.txt of
' the run folder; cash is put in by writing C:\OPOS\CashChanger.in. Each test constructs the screen as
' frm01BACKFORM does, lets its timers and the changer's events run in the message loop and presses its
' buttons through its own handlers; the program's message boxes (frm91確認) are answered as they come.
Imports System.Net.Sockets
Imports System.Reflection

Public Class CashChangerTests
    Const CASH_FILE As String = "C:\OPOS\CashChanger.txt"
    Const TRAY_FILE As String = "C:\OPOS\CashChanger.in"
    Const FULL_CASH As String = "1:20,5:20,10:20,50:20,100:20,500:20;1000:20,2000:0,5000:20,10000:20"

    Private Shared Sub Raise(ByVal f As Object, ByVal name As String)
        f.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(f, {f, EventArgs.Empty})
    End Sub

    Private Shared Function Ctl(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Runs the message loop until done() holds or 20 seconds pass.</summary>
    Private Shared Function Pump(ByVal done As Func(Of Boolean)) As Boolean
        Dim limit As Date = Now.AddSeconds(20)
        Do Until done() OrElse Now > limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return done()
    End Function

    ''' <summary>Closes the program's message boxes as they open (they run modal inside the screens' handlers).</summary>
    Private Shared Function AnswerMessages() As Timer
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   If TypeOf f Is frm91確認 Then f.Close()
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>The count of one denomination in the changer.</summary>
    Private Shared Function Count(ByVal d As Integer) As Integer
        For Each item As String In File.ReadAllText(CASH_FILE).Split(","c, ";"c)
            If item.StartsWith(d & ":") Then Return CInt(item.Split(":"c)(1))
        Next
        Return -1
    End Function

    Private Shared Sub Changer(ByVal strLAUREL As String, ByVal strCASH As String)
        IxneVikFixture.Init()
        SYS_KAIHATSU_MODE = False
        SYS_SELF_MODE = False
        M_SYSF_TB(68).PARA1 = "1"
        M_SYSF_TB(67).PARA2 = strLAUREL
        File.WriteAllText(CASH_FILE, strCASH)
        If File.Exists(TRAY_FILE) Then File.Delete(TRAY_FILE)
        SYS_CASHCAENGER_OPEN = False
    End Sub

    ' ---- Glory ----

    <Fact>
    Public Sub Glory_OnHand_ShowsTheChangersCash()
        Changer("0", FULL_CASH)
        SYS_NYUKIN_KBN = 2
        SYS_CASH_ENPTY_CHECK = False
        Using f As New frmC1CTL在高照会
            f.Show()
            Assert.Equal("333,320", Ctl(Of Label)(f, "lblKINSYUKEI").Text)
            Assert.Equal("20", Ctl(Of Label)(f, "lblCash3").Text)          ' 1000 notes
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Glory_SalePaidThroughTheChanger_PaysTheChange()
        Changer("0", FULL_CASH)
        CCHEN_MODE = "1"
        SYS_CTLTRM_KIN = 1280
        Using f As New frmC4CTL入金セルフ
            f.Show()
            Assert.True(Pump(Function() SYS_CASHCAENGER_OPEN))
            File.WriteAllText(TRAY_FILE, "1000:1,500:1")
            Assert.True(Pump(Function() SCN_KINGAKU = 1500))
            Raise(f, "btnKANRYO_Click")
            Assert.True(Pump(Function() f.IsDisposed OrElse Not f.Visible))
        End Using
        Assert.Equal("OK", SYS_CTLTRM_RET)
        Assert.Equal(220L, CCHEN_OTSURI)
        ' 1500 in, 220 out as 100, 100, 10, 10.
        Assert.Equal({21, 21, 18, 18}, {Count(1000), Count(500), Count(100), Count(10)})
    End Sub

    <Fact>
    Public Sub Glory_Refill_AddsTheDepositToTheChanger()
        Changer("0", FULL_CASH)
        CCHEN_MODE = "2"
        SYS_CTLTRM_KIN = 0
        Using f As New frmC2CTL入金
            f.Show()
            Assert.True(Pump(Function() SYS_CASHCAENGER_OPEN))
            File.WriteAllText(TRAY_FILE, "10000:2,100:5")
            Assert.True(Pump(Function() Ctl(Of Label)(f, "lblNYUKIN").Text = "20,500"))
            Raise(f, "btnKANRYO_Click")
            Assert.True(Pump(Function() f.IsDisposed OrElse Not f.Visible))
        End Using
        Assert.Equal("OK", SYS_CTLTRM_RET)
        Assert.Equal({22, 25}, {Count(10000), Count(100)})
    End Sub

    <Fact>
    Public Sub Glory_Payout_PaysTheAmount_AndAShortChangerTakesTheErrorPath()
        Changer("0", FULL_CASH)
        SYS_CTL_SYUKIN = "出金（返金）"
        SYS_SYUKIN_KUBUN = 0
        SYS_SYUKIN_HENKIN = 1500
        Using f As New frmC3CTL出金
            f.Show()
            Assert.True(Pump(Function() SYS_CASHCAENGER_OPEN))
            Raise(f, "btnHENKIN_Click")
            Assert.True(Pump(Function() f.IsDisposed OrElse Not f.Visible))
        End Using
        Assert.Equal("OK", SYS_CTLTRM_RET)
        Assert.Equal({19, 19}, {Count(1000), Count(500)})

        Changer("0", "1:0,5:0,10:0,50:0,100:0,500:1;1000:0,2000:0,5000:0,10000:0")
        Dim answer As Timer = AnswerMessages()
        Using f As New frmC3CTL出金
            f.Show()
            Assert.True(Pump(Function() SYS_CASHCAENGER_OPEN))
            Raise(f, "btnHENKIN_Click")
            Assert.True(Pump(Function() f.IsDisposed OrElse Not f.Visible))
        End Using
        answer.Dispose()
        Assert.Equal("ERROR", SYS_CTLTRM_RET)
        Assert.Equal("釣銭が不足しているため出金できません", GRY_EMSG)
        Assert.Equal(1, Count(500))
    End Sub

    <Fact>
    Public Sub Glory_DepositWhileAnotherIsOpen_IsRefusedAsBusy()
        Changer("0", FULL_CASH)
        CCHEN_MODE = "2"
        SYS_CTLTRM_KIN = 0
        Dim answer As Timer = AnswerMessages()
        Using first As New frmC2CTL入金, second As New frmC2CTL入金
            first.Show()
            Assert.True(Pump(Function() SYS_CASHCAENGER_OPEN))
            SYS_CASHCAENGER_OPEN = False
            second.Show()
            Assert.True(Pump(Function() GRY_EMS2 <> ""))
            Assert.StartsWith("前の操作で現金投入中です", GRY_EMSG)
            Raise(first, "btnCANCEL_Click")           ' the open deposit is repaid and ended
            Assert.True(Pump(Function() first.IsDisposed OrElse Not first.Visible))
        End Using
        answer.Dispose()
    End Sub

    ' ---- LAUREL ----

    ''' <summary>008's LAUREL.exe in the run folder, as 012 starts it (its settings file as 012 writes it), until it logs its start.</summary>
    Private Shared Function StartLaurel() As Process
        File.WriteAllText("C:\Laurel\BIN\LAUREL.txt", "0," & SYS_LOG_PATH & ",0")
        Dim strLOG As String = SYS_LOG_PATH & "\LOG" & Now.ToString("dd") & ".txt"
        Dim intLINES As Integer = If(File.Exists(strLOG), File.ReadAllLines(strLOG).Length, 0)
        Dim p As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LAUREL.exe") & """") With {.UseShellExecute = False})
        Pump(Function() File.Exists(strLOG) AndAlso File.ReadAllLines(strLOG).Skip(intLINES).Any(Function(l) l.Contains("連動開始")))
        Return p
    End Function

    Private Shared Sub StopLaurel(ByVal p As Process)
        File.WriteAllText("C:\Laurel\BIN\LAUREL.end", "")        ' as 012's frm00MAIN.5.vb stops it
        Assert.True(p.WaitForExit(20000))
        p.Dispose()
    End Sub

    <Fact>
    Public Sub Laurel_OnHand_AnsweredBy008()
        Changer("1", FULL_CASH)
        SYS_NYUKIN_KBN = 2
        SYS_CASH_ENPTY_CHECK = False
        Dim p As Process = StartLaurel()
        Try
            Using f As New frmD1LBM在高照会
                f.Show()
                Assert.True(Pump(Function() Ctl(Of Label)(f, "lblKINSYUKEI").Text = "333,320"))
                Raise(f, "btnOK_Click")
            End Using
        Finally
            StopLaurel(p)
        End Try
    End Sub

    <Fact>
    Public Sub Laurel_SaleDeposit_PaysTheChangeThrough008()
        Changer("1", FULL_CASH)
        CCHEN_MODE = "1"
        SYS_CTLTRM_KIN = 1280
        Dim p As Process = StartLaurel()
        Try
            Using f As New frmD2LBM入金
                f.Show()
                File.WriteAllText(TRAY_FILE, "1000:1,500:1")        ' taken once 008 has begun the deposit
                Assert.True(Pump(Function() SCN_KINGAKU = 1500))
                Raise(f, "btnKANRYO_Click")
                Assert.True(Pump(Function() f.IsDisposed OrElse Not f.Visible))
            End Using
        Finally
            StopLaurel(p)
        End Try
        Assert.Equal("OK", SYS_CTLTRM_RET)
        Assert.Equal(220L, CCHEN_OTSURI)
        Assert.Equal({21, 21, 18, 18}, {Count(1000), Count(500), Count(100), Count(10)})
    End Sub

    <Fact>
    Public Sub Laurel_Payout_PaysTheAmount_AndAShortChangerTakesTheErrorPath()
        Changer("1", "1:0,5:0,10:0,50:0,100:0,500:0;1000:2,2000:0,5000:0,10000:0")
        SYS_CTL_SYUKIN = "出金（返金）"
        SYS_SYUKIN_KUBUN = 0
        SYS_SYUKIN_HENKIN = 2000
        Dim answer As Timer = AnswerMessages()
        Dim p As Process = StartLaurel()
        Try
            Using f As New frmD3LBM出金
                f.Show()
                Raise(f, "btnHENKIN_Click")
                Assert.True(Pump(Function() f.IsDisposed OrElse Not f.Visible))
            End Using
            Assert.Equal("OK", SYS_CTLTRM_RET)
            Assert.True(Pump(Function() Count(1000) = 0))

            SYS_SYUKIN_HENKIN = 500
            Using f As New frmD3LBM出金
                f.Show()
                Raise(f, "btnHENKIN_Click")
                Assert.True(Pump(Function() f.IsDisposed OrElse Not f.Visible))
            End Using
            Assert.Equal("ERROR", SYS_CTLTRM_RET)
            Assert.Equal("114 釣銭が不足しています", frm91KAKUNIN_MSG1)
        Finally
            answer.Dispose()
            StopLaurel(p)
        End Try
    End Sub
End Class
