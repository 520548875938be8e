Public Class StartTests

    <Fact>
    Public Sub OfflineStart_ShowsTheTopMenuBehindTheChecks()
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
