Public Class StartTests

    <Fact>
    Public Sub OfflineStart_ShowsTheTopMenuBehindTheChecks()
        IxneVikFixture.Init()
        WAREKI_LIST = Nothing : WAREKI_LIST_CNT = 0     ' the era table is the start's to build
        Dim f As frm00MAIN = START()
        Try
            Assert.Equal("OPEN SUCCESS", SYS_DBM_OPEN)
            Assert.True(SYS_OFFLINE_MODE)
            Assert.False(File.Exists("C:\IxneVik\DBM\offline.txt"))
            Assert.Equal("業務選択", f.lblMENU_TITLE.Text)
            Assert.Equal("レジ登録", f.btnFKEY01.Text)
            Assert.Equal("操作開始", f.btnFKEY09.Text)
            Assert.Equal("終　了", f.btnESC.Text)
            Assert.True(f.lblOFFLINE.Visible)
            ' DATABASE_UPDATE adds 取引 50 and 20 at each start (Init's and this one) and M_TORI's key keeps one of each.
            Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM M_TORI WHERE D0010 = 50")))
            Assert.Equal("令和06年01月15日", EDIT_WAREKI("20240115", 0))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub F9_LogsAnOperatorInAgainstM_TANT()
        Dim f As frm00MAIN = START()
        Dim strMSG As String = ""
        ' Answers the login screen once it is up: an unknown code first, then operator 1 of the seed.
        Answer(Of frm05REGIOPEN)(Sub(frm05)
                                     frm05.txtTANTOU.Text = "999"
                                     frm05.btnKAKUTEI.PerformClick()
                                     strMSG = frm05.lblERRMSG.Text
                                     frm05.txtTANTOU.Text = "1"
                                     frm05.btnKAKUTEI.PerformClick()
                                 End Sub)
        Try
            f.btnFKEY02.PerformClick()
            Assert.Equal("業務選択", f.lblMENU_TITLE.Text)
            f.btnFKEY09.PerformClick()
            Assert.Equal("担当者コードが未登録です。", strMSG)
            Assert.Equal(1, SYS_TANTOU.D0010)
            Assert.Equal("担当１", f.lblHEAD_OPENAME.Text)
            Assert.Equal("操作停止", f.btnFKEY09.Text)
            ' The keys reach the menu again once the login screen has closed.
            Assert.True(f.txtGYOMU.Focused)
            f.btnFKEY02.PerformClick()
            Assert.Equal("レジ点検・精算", f.lblMENU_TITLE.Text)
            Assert.Equal("レジ集計表", f.btnFKEY01.Text)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Start_ShowsThePointRateOfABonusSaleDay()
        ' Point service on, base rate 2 %; 倍セール: days ending in the business day's last digit earn 3 times.
        IxneVikFixture.Init()
        Call EIGYOU_DATE_SYUTOKU()
        MSTDB.Execute("UPDATE M_SYSF SET D0040 = '1', D0050 = '2' WHERE D0010 = 221")
        MSTDB.Execute("UPDATE M_SYSF SET D0040 = '3', D0070 = '" & Right(SYS_EDATE, 1) & "' WHERE D0010 = 222")
        Dim f As frm00MAIN = START()
        Try
            Pump(Function() f.lblPRITSU.Visible, 10)
            Assert.Equal("Point : 6", f.lblPRITSU.Text)
            Assert.Equal(6, SYS_POINT_RITSU)
        Finally
            MSTDB.Execute("UPDATE M_SYSF SET D0040 = '', D0050 = '0' WHERE D0010 = 221")
            MSTDB.Execute("UPDATE M_SYSF SET D0040 = '', D0070 = '' WHERE D0010 = 222")
            Call M_SYSF_GETALL()
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub OnlineStart_LicenceServerRefuses_AsksForTheUserID()
        ' The program itself without the offline marker (its refusals end it with End), against the licence stand-in.
        IxneVikFixture.Init()
        Dim port As Integer = FreePort()
        Dim svr As Process = StartServer("LicenceServer.exe", CStr(port))
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "IxneVik.exe") & """") With {.UseShellExecute = False}
        psi.EnvironmentVariables("IXNEVIK_SERVER") = "localhost:" & port
        Dim pos As Process = Process.Start(psi)
        Try
            Dim strLOG As String = SYS_LOG_PATH & "\LOG" & Now.ToString("dd") & ".txt"
            ' The network answers (wininet's stand-in), the server knows no MAC address of this PC: the registration screen waits.
            Assert.True(Pump(Function() File.Exists(strLOG) AndAlso File.ReadAllText(strLOG).Contains("MACアドレス未登録のため登録画面を表示"), 60))
            Assert.DoesNotContain("frm00MAIN_Load ERROR", File.ReadAllText(strLOG))
            Assert.False(pos.HasExited)
        Finally
            pos.Kill()
            svr.Kill()
        End Try
    End Sub

    ' Every screen's AutoSize pictures keep a size that can be clicked: their blank images have the designer's sizes.
    <Fact>
    Public Sub Screens_AutoSizePicturesKeepTheirSize()
        IxneVikFixture.Init()
        For Each t As Type In GetType(frm00MAIN).Assembly.GetTypes().Where(Function(x) GetType(Form).IsAssignableFrom(x) AndAlso x.GetConstructor(Type.EmptyTypes) IsNot Nothing)
            Using f As Form = DirectCast(Activator.CreateInstance(t), Form)
                Dim all As New List(Of Control) From {f}
                Dim i As Integer = 0
                Do While i < all.Count
                    all.AddRange(all(i).Controls.Cast(Of Control)())
                    i += 1
                Loop
                For Each p As PictureBox In all.OfType(Of PictureBox)().Where(Function(x) x.SizeMode = PictureBoxSizeMode.AutoSize AndAlso x.Image IsNot Nothing)
                    Assert.True(p.Width > 1 AndAlso p.Height > 1, t.Name & "." & p.Name)
                Next
            End Using
        Next
    End Sub

    ' 終　了 F1 (プログラム終了), answered YES: 012 closes and, as 再起動 does, writes the end files on which the
    ' changer check (IxneVikcc, slot 68) and the NSIPS link (IxneVikns, slot 286 PARA2) end.
    <Fact>
    Public Sub ExitF1_EndsTheProgramAndItsHelpers()
        Dim f As frm00MAIN = START()
        M_SYSF_TB(68).PARA1 = "1" : M_SYSF_TB(286).PARA2 = "1"
        Try
            f.btnESC.PerformClick()
            Answering(Sub() f.btnFKEY01.PerformClick())
            Assert.True(f.IsDisposed)
            Assert.Equal("END", File.ReadAllText("C:\IxneVik\Bin\IxneVikcc.end"))
            Assert.Equal("END", File.ReadAllText("C:\IxneVik\BIN\IxneVikns.end"))
        Finally
            Call M_SYSF_GETALL()
            f.Dispose()
        End Try
    End Sub

    ' 終　了 F9 (コントロールパネル) and F10 (デバイスとプリンター) start control.exe, found in the working folder
    ' (its stand-in, as start.sh places it), and leave the program running.
    <Fact>
    Public Sub ExitF9F10_StartTheControlPanelAndKeepRunning()
        Dim f As frm00MAIN = START()
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "control.exe"), "control.exe", True)
        ' F10 wants an operator logged in (operator 1 of the seed).
        SYS_TANTOU.D0010 = 1
        Try
            f.btnESC.PerformClick()
            f.btnFKEY09.PerformClick()
            f.btnFKEY10.PerformClick()
            Assert.True(Pump(Function() Running("Microsoft.DevicesAndPrinters").Any(), 10))
            Assert.False(f.IsDisposed)
            Assert.Equal("終　了", f.lblMENU_TITLE.Text)
        Finally
            f.Dispose()
        End Try
    End Sub
End Class
