' The automatic cash changers. Glory (slot 68 PARA1 "1", slot 67 PARA2 not "1"): the screens
' frmC1-C4 drive the changer through mod57CashCommon and AxOposCashChanger_CCO in this process, and 011
' (IxneVikcc.exe) answers their GRYCHK.txt. LAUREL (slot 67 PARA2 "1"): frmD1-D5 talk over UDP to 008
' (LAUREL.exe). Each test starts the helper program of its setting in the run folder as 012's frm00MAIN
' starts it (one lets 012's own LAUREL_EXE_START_CHECK start 008) and stops it through its end file. The
' changer stand-in (stubs/CashChanger) keeps its cash in C:\OPOS\CashChanger.txt of the run folder; cash
' is put in by writing C:\OPOS\CashChanger.in. The
' screens are constructed as frm01BACKFORM does, their timers and the changer's events run in the
' message loop, their buttons are pressed through their own handlers, and the program's message boxes
' (frm91確認) are answered as they come.

Public Class CashChangerTests
    Const CASH_FILE As String = "C:\OPOS\CashChanger.txt"
    Const TRAY_FILE As String = "C:\OPOS\CashChanger.in"
    Const FULL_CASH As String = "1:20,5:20,10:20,50:20,100:20,500:20;1000:20,2000:0,5000:20,10000:20"

    Private Shared Function Closed(ByVal f As Form) As Boolean
        Return Pump(Function() f.IsDisposed OrElse Not f.Visible)
    End Function

    ''' <summary>The count of one denomination in the changer.</summary>
    Private Shared Function Count(ByVal d As Integer) As Integer
        For Each item As String In File.ReadAllText(CASH_FILE).Split(","c, ";"c)
            If item.StartsWith(d & ":") Then Return CInt(item.Split(":"c)(1))
        Next
        Return -1
    End Function

    ''' <summary>
    ''' The changer setting (strLAUREL = slot 67 PARA2), the cash in the changer, and the helper program
    ''' 012's frm00MAIN starts for that setting, with the settings file it writes: 008 for LAUREL, 011 else.
    ''' </summary>
    Private Shared Function Changer(ByVal strLAUREL As String, ByVal strCASH As String, Optional ByVal start As Boolean = True) As Process
        IxneVikFixture.Init()
        SYS_KAIHATSU_MODE = False
        SYS_SELF_MODE = False
        M_SYSF_TB(68).PARA1 = "1"
        M_SYSF_TB(67).PARA2 = strLAUREL
        File.WriteAllText(CASH_FILE, strCASH)
        For Each f As String In {TRAY_FILE, SYS_CASHCAENGER_RSVFILE, SYS_CASHCAENGER_SNDFILE}
            If File.Exists(f) Then File.Delete(f)
        Next
        SYS_CASHCAENGER_OPEN = False
        Dim exe As String = "IxneVikcc.exe", ready As String = "在高照会　終了"
        If strLAUREL = "1" Then
            exe = "LAUREL.exe" : ready = "連動開始"
            File.WriteAllText("C:\Laurel\BIN\LAUREL.txt", "0," & SYS_LOG_PATH & ",0")
        Else
            File.WriteAllText(SYS_SYS_PATH & "\Bin\" & SYS_SYS_NAME & "cc.txt", SYS_LOG_PATH & ",")
        End If
        If Not start Then Return Nothing
        Dim strLOG As String = SYS_LOG_PATH & "\LOG" & Now.ToString("dd") & ".txt"
        Dim intLINES As Integer = If(File.Exists(strLOG), File.ReadAllLines(strLOG).Length, 0)
        Dim p As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, exe) & """") With {.UseShellExecute = False})
        Pump(Function() File.Exists(strLOG) AndAlso File.ReadAllLines(strLOG).Skip(intLINES).Any(Function(l) l.Contains(ready)))
        Return p
    End Function

    ''' <summary>
    ''' Runs body with the changer set up and its helper program running (Changer), then stops the helper
    ''' through its end file, as 012's frm00MAIN.KeysClosing.vb / mod05COMMON do. With answer, the program's
    ''' message boxes (frm91確認, which run modal inside the screens' handlers) are closed as they come.
    ''' </summary>
    Private Shared Sub WithChanger(ByVal strLAUREL As String, ByVal strCASH As String, ByVal body As Action, Optional ByVal answer As Boolean = False)
        Dim p As Process = Changer(strLAUREL, strCASH)
        Try
            If answer Then Answering(body, Sub(w) If TypeOf w Is frm91確認 Then w.Close()) Else body()
        Finally
            File.WriteAllText(If(strLAUREL = "1", "C:\Laurel\BIN\LAUREL.end", SYS_SYS_PATH & "\Bin\" & SYS_SYS_NAME & "cc.end"), "")
            Assert.True(p.WaitForExit(20000))
            p.Dispose()
        End Try
    End Sub

    ''' <summary>Shows a screen; Glory's open the changer in this process (008 opens LAUREL's itself).</summary>
    Private Shared Sub Opened(ByVal f As Form)
        f.Show()
        If M_SYSF_TB(67).PARA2 <> "1" Then Assert.True(Pump(Function() SYS_CASHCAENGER_OPEN))
    End Sub

    ''' <summary>The on-hand screen shows the changer's cash (LAUREL's once 008 has answered).</summary>
    Private Shared Sub OnHand(ByVal screen As Func(Of Form))
        SYS_NYUKIN_KBN = 2
        SYS_CASH_ENPTY_CHECK = False
        Using f As Form = screen()
            f.Show()
            Assert.True(Pump(Function() Ctl(Of Label)(f, "lblKINSYUKEI").Text = "333,320"))
            Assert.Equal("20", Ctl(Of Label)(f, "lblCash3").Text)          ' 1000 notes
            Raise(f, "btnOK_Click")
        End Using
    End Sub

    ''' <summary>At a deposit screen: the cash put in the tray (taken once the deposit has begun), taken() awaited, 完了 pressed.</summary>
    Private Shared Sub Deposit(ByVal f As Form, ByVal tray As String, ByVal taken As Func(Of Boolean), Optional ByVal kanryo As String = "btnKANRYO_Click")
        Using f
            Opened(f)
            File.WriteAllText(TRAY_FILE, tray)
            Assert.True(Pump(taken))
            Raise(f, kanryo)
            Assert.True(Closed(f))
        End Using
    End Sub

    ''' <summary>A sale of 1280 paid with 1500 at the changer's deposit screen: 1500 in (the amount the sale records), 220 out as 100, 100, 10, 10.</summary>
    Private Shared Sub SalePaid(ByVal strLAUREL As String, ByVal screen As Func(Of Form), Optional ByVal kanryo As String = "btnKANRYO_Click")
        WithChanger(strLAUREL, FULL_CASH, Sub()
                                              CCHEN_MODE = "1"
                                              SYS_CTLTRM_KIN = 1280
                                              SYS_SUBDSP_AZUKN = 0
                                              Deposit(screen(), "1000:1,500:1", Function() SCN_KINGAKU = 1500, kanryo)
                                          End Sub)
        Assert.Equal("OK", SYS_CTLTRM_RET)
        Assert.Equal(220L, CCHEN_OTSURI)
        Assert.Equal(1500, SYS_SUBDSP_AZUKN)
        Assert.Equal({21, 21, 18, 18}, {Count(1000), Count(500), Count(100), Count(10)})
    End Sub

    ''' <summary>The payout (返金) of an amount at the changer's payout screen.</summary>
    Private Shared Sub PayOut(ByVal intKIN As Integer, ByVal screen As Func(Of Form))
        SYS_CTL_SYUKIN = "出金（返金）"
        SYS_SYUKIN_KUBUN = 0
        SYS_SYUKIN_HENKIN = intKIN
        Using f As Form = screen()
            Opened(f)
            Raise(f, "btnHENKIN_Click")
            Assert.True(Closed(f))
        End Using
    End Sub

    ' ---- Glory ----

    <Fact>
    Public Sub Glory_OnHand_ShowsTheChangersCash()
        WithChanger("0", FULL_CASH, Sub() OnHand(Function() New frmC1CTL在高照会))
    End Sub

    <Fact>
    Public Sub Glory_SalePaidThroughTheChanger_PaysTheChange()
        SalePaid("0", Function() New frmC4CTL入金セルフ)
    End Sub

    <Fact>
    Public Sub Glory_Refill_AddsTheDepositToTheChanger()
        WithChanger("0", FULL_CASH, Sub()
                                        CCHEN_MODE = "2"
                                        SYS_CTLTRM_KIN = 0
                                        Dim f As New frmC2CTL入金
                                        Deposit(f, "10000:2,100:5", Function() Ctl(Of Label)(f, "lblNYUKIN").Text = "20,500")
                                    End Sub)
        Assert.Equal("OK", SYS_CTLTRM_RET)
        Assert.Equal({22, 25}, {Count(10000), Count(100)})
    End Sub

    <Fact>
    Public Sub Glory_Payout_PaysTheAmount_AndAShortChangerTakesTheErrorPath_And011ReportsIt()
        WithChanger("0", "1:0,5:0,10:0,50:0,100:0,500:1;1000:1,2000:0,5000:0,10000:0",
            Sub()
                File.Delete(SYS_CASHCAENGER_SNDFILE)        ' 011's answer to its own check at its start
                PayOut(1500, Function() New frmC3CTL出金)
                Assert.Equal("OK", SYS_CTLTRM_RET)
                Assert.Equal({0, 0}, {Count(1000), Count(500)})

                ' The screen's close asks 011 for the changer's state: now empty, so it answers with GRYZAI.
                Assert.True(Pump(Function() CashChanger_SNDFILE_CHECK()))
                Assert.Equal("0050000000-0", File.ReadAllText(SYS_CASHCAENGER_SNDFILE).Trim())

                SYS_CASHCAENGER_OPEN = False
                PayOut(500, Function() New frmC3CTL出金)
                Assert.Equal("ERROR", SYS_CTLTRM_RET)
                Assert.Equal("釣銭が不足しているため出金できません", GRY_EMSG)
            End Sub, answer:=True)
    End Sub

    ''' <summary>An exchange of 2000 (no preset breakdown) pays out only once counts making 2000 are entered.</summary>
    <Fact>
    Public Sub Glory_Exchange_PaysTheCountsEntered()
        WithChanger("0", FULL_CASH,
            Sub()
                SYS_CTL_SYUKIN = "両替"
                SYS_SYUKIN_HENKIN = 2000
                Using f As New frmC3CTL出金
                    Opened(f)
                    Raise(f, "btnHENKIN_Click")
                    Assert.True(f.Visible)                                   ' refused: the counts make 0
                    Ctl(Of TextBox)(f, "txtMAI104").Text = "2"                ' 2 × 1000
                    Raise(f, "btnHENKIN_Click")
                    Assert.True(Closed(f))
                End Using
                Assert.Equal("OK", SYS_CTLTRM_RET)
                Assert.Equal(18, Count(1000))
            End Sub)
    End Sub

    <Fact>
    Public Sub Glory_DepositWhileAnotherIsOpen_IsRefusedAsBusy()
        WithChanger("0", FULL_CASH,
            Sub()
                CCHEN_MODE = "2"
                SYS_CTLTRM_KIN = 0
                Using first As New frmC2CTL入金, second As New frmC2CTL入金
                    Opened(first)
                    second.Show()
                    Assert.True(Pump(Function() GRY_EMS2 <> ""))
                    Assert.StartsWith("前の操作で現金投入中です", GRY_EMSG)
                    Raise(first, "btnCANCEL_Click")           ' the open deposit is repaid and ended
                    Assert.True(Closed(first))
                End Using
            End Sub, answer:=True)
    End Sub

    ''' <summary>The ids of the running 011 processes.</summary>
    Private Shared Function Running011() As Integer()
        Return Running("IxneVikcc.exe").Select(Function(p) p.Id).ToArray()
    End Function

    ''' <summary>
    ''' With the Glory setting in M_SYSF, the program's offline start (frm00MAIN_Load) starts 011 as
    ''' C:\IxneVik\Bin\IxneVikcc.exe (under Mono the file of that name in the working folder, once
    ''' /IxneVik/Bin/IxneVikcc.exe exists; MONO_PATH finds 012's dlls). 011 answers the GRYCHK.txt the
    ''' screens write with GRYZAI.txt for an empty changer, and ends on the end file RENKEI_FILE_WRITE
    ''' writes when the program ends (SYS_RSVR_KEIJO 9).
    ''' </summary>
    <Fact>
    Public Sub Glory_012StartsAndEnds011_WhichAnswersGRYCHK()
        Changer("0", "1:0,5:0,10:0,50:0,100:0,500:0;1000:0,2000:0,5000:0,10000:0", start:=False)
        PlaceExe("C:\IxneVik\Bin", "IxneVikcc.exe")
        MSTDB.Execute("UPDATE M_SYSF SET D0040 = '1' WHERE D0010 = 68")
        Dim before As Integer() = Running011()
        Dim f As frm00MAIN = START()
        Dim intKEIJO As Integer = SYS_RSVR_KEIJO
        Try
            Assert.True(Pump(Function() Running011().Except(before).Any()))
            Assert.True(Pump(Function() CashChanger_SNDFILE_CHECK()))        ' 011's check at its start
            File.Delete(SYS_CASHCAENGER_SNDFILE)
            CashChanger_RSVFILE_WRITE()
            Assert.True(Pump(Function() CashChanger_SNDFILE_CHECK()))
            Assert.Equal("0050000000-0", File.ReadAllText(SYS_CASHCAENGER_SNDFILE).Trim())
        Finally
            SYS_RSVR_KEIJO = 9                  ' the program's end
            Call RENKEI_FILE_WRITE()
            SYS_RSVR_KEIJO = intKEIJO
            f.Dispose()
            MSTDB.Execute("UPDATE M_SYSF SET D0040 = '' WHERE D0010 = 68")
            Call M_SYSF_GETALL()
        End Try
        Assert.True(Pump(Function() Not Running011().Except(before).Any()))
    End Sub

    ' ---- LAUREL ----

    ''' <summary>
    ''' With no 008 running, the on-hand screen starts it (LAUREL_EXE_START_CHECK, as frmD1-D5 do) as
    ''' C:\Laurel\BIN\LAUREL.exe: under Mono the file of that name in the working folder, once
    ''' /Laurel/BIN/LAUREL.exe exists (start.sh links it there); MONO_PATH finds 012's dlls.
    ''' </summary>
    <Fact>
    Public Sub Laurel_OnHand_012Starts008_WhichAnswers()
        Changer("1", FULL_CASH, start:=False)
        PlaceExe("C:\Laurel\BIN", "LAUREL.exe")
        Try
            OnHand(Function() New frmD1LBM在高照会)
        Finally
            File.WriteAllText("C:\Laurel\BIN\LAUREL.end", "")
            Assert.True(Pump(Function() Not Running("LAUREL.exe").Any()))
        End Try
    End Sub

    <Fact>
    Public Sub Laurel_SaleDeposit_PaysTheChangeThrough008()
        SalePaid("1", Function() New frmD2LBM入金)
    End Sub

    ''' <summary>The self-checkout deposits: frmD4 (opened by the sale screens with slot 68 PARA2 "1") and frmD5 (by frm10 in self mode, through frm01BACKFORM).</summary>
    <Fact>
    Public Sub Laurel_SelfDeposits_PayTheChangeThrough008()
        SalePaid("1", Function() New frmD4LBM入金セルフ)
        SalePaid("1", Function() New frmD5LBMセルフ精算入金, "picKANRYO_Click")
    End Sub

    <Fact>
    Public Sub Laurel_Payout_PaysTheAmount_AndAShortChangerTakesTheErrorPath()
        WithChanger("1", "1:0,5:0,10:0,50:0,100:0,500:0;1000:2,2000:0,5000:0,10000:0",
            Sub()
                PayOut(2000, Function() New frmD3LBM出金)
                Assert.Equal("OK", SYS_CTLTRM_RET)
                Assert.True(Pump(Function() Count(1000) = 0))

                PayOut(500, Function() New frmD3LBM出金)
                Assert.Equal("ERROR", SYS_CTLTRM_RET)
                Assert.Equal("114 釣銭が不足しています", frm91KAKUNIN_MSG1)
            End Sub, answer:=True)
    End Sub

    <Fact>
    Public Sub Laurel_Exchange_PaysTheCountsEntered()
        WithChanger("1", FULL_CASH,
            Sub()
                SYS_CTL_SYUKIN = "両替"
                SYS_SYUKIN_HENKIN = 2000
                Using f As New frmD3LBM出金
                    f.Show()
                    Raise(f, "btnHENKIN_Click")
                    Assert.False(Pump(Function() Not f.Visible, 3))          ' refused: the counts make 0
                    Ctl(Of TextBox)(f, "txtMAI104").Text = "2"
                    Raise(f, "btnHENKIN_Click")
                    Assert.True(Closed(f))
                End Using
                Assert.Equal("OK", SYS_CTLTRM_RET)
                Assert.True(Pump(Function() Count(1000) = 18))
            End Sub)
    End Sub
End Class
