' Dispensing co-payments from the receipt computer through the NSIPS file exchange.
' The receipt computer's side is the INDEX/DATA file pair it writes into the NSIPS folder (M_SYSF slot 282
' PARA1), in the format mod78NSIPS.READ_NSIPS_FILE reads (Shift-JIS, comma separated).
Public Class NsipsTests

    Private Shared ReadOnly SJIS As Text.Encoding = Text.Encoding.GetEncoding("shift_jis")

    ''' <summary>The receipt computer's folders INDEX and DATA in the NSIPS folder C:\NSIPS\SIPS1, named as 013 names them.</summary>
    Private Const INDEX As String = "C:\NSIPS\SIPS1\INDEX", DATA As String = "C:\NSIPS\SIPS1\DATA"

    ''' <summary>The program's own offline start (as StartTests), with the NSIPS folder saved in slot 282 as the maintenance
    ''' screen saves it (PARA1 the folder, PARA3 the first day of use): Load points NSIPS_INDEX_PATH/NSIPS_DATA_PATH at it.</summary>
    Private Shared Function START() As frm00MAIN
        IxneVikFixture.Init()
        M_SYSF_TB(282).PARA1 = "C:\NSIPS\SIPS1" : M_SYSF_TB(282).PARA3 = "20000101"
        W_SYSF_TB(0) = M_SYSF_TB(282) : W_SYSF_CNT = 1
        Assert.True(M_SYSF_UPD())
        Dim f As frm00MAIN = IxneVikFixture.START()
        Directory.CreateDirectory(INDEX)
        Directory.CreateDirectory(DATA)
        Return f
    End Function

    Private Shared Sub NsipsFolder()
        If NSIPS_INDEX_PATH = "" Then START().Dispose()
        SVR_POS_KBN1 = 1    ' the receipt-computer link, as a stand-alone start sets it (another test's start may have reset it)
    End Sub

    ''' <summary>The receipt computer writes one prescription into the NSIPS folder the program reads: header, patient (1),
    ''' prescription (2), amounts (5).</summary>
    Friend Shared Function WriteNsips(kanja As Integer, no As Integer, name As String, futan As Integer, youki As Integer) As String
        Dim today As String = Now.ToString("yyyyMMdd")
        Dim file As String = "A00" & today & no.ToString("00000") & "00000.txt"
        Dim rec1(48) As String, rec2(26) As String, rec5(15) As String
        rec1(0) = "1" : rec1(1) = kanja.ToString() : rec1(2) = name : rec1(3) = name : rec1(4) = "1" : rec1(5) = "19700101"
        rec1(12) = "1" : rec1(13) = "3" : rec1(48) = "A"
        rec2(0) = "2" : rec2(2) = no.ToString() : rec2(6) = today : rec2(7) = today
        For i As Integer = 1 To 15 : rec5(i) = "0" : Next
        rec5(0) = "5" : rec5(13) = futan.ToString() : rec5(14) = youki.ToString()
        Dim text As String = String.Join(",", New String(11) {}) & vbCrLf & String.Join(",", rec1) & vbCrLf & String.Join(",", rec2) & vbCrLf & String.Join(",", rec5) & vbCrLf
        IO.File.WriteAllText(Path.Combine(NSIPS_DATA_PATH, file), text, SJIS)
        IO.File.WriteAllText(Path.Combine(NSIPS_INDEX_PATH, file), text, SJIS)
        Return file
    End Function

    ''' <summary>The NSIPS link program's receive: its start makes the era table (MAKE_WAREKI), its timer calls NSIPS_WATCH_MAIN.</summary>
    Friend Shared Sub Receive()
        MAKE_WAREKI()
        NSIPS_WATCH_MAIN()
    End Sub

    <Fact>
    Public Sub Nsips_FilesOfTwoPatients_AreReceivedAndStored()
        IxneVikFixture.Init()
        NsipsFolder()
        Dim f1 As String = WriteNsips(7001, 1, "ヤマダ タロウ", 1230, 0)
        Dim f2 As String = WriteNsips(7002, 2, "スズキ ハナコ", 560, 40)

        Receive()

        Assert.Equal(1, CInt(Scalar("SELECT D0040 FROM D_SIPS WHERE D0020 = '" & f1 & "'")))
        Assert.Equal(1, CInt(Scalar("SELECT D0040 FROM D_SIPS WHERE D0020 = '" & f2 & "'")))
        Assert.Equal("ヤマダ", CStr(Scalar("SELECT D0020 FROM DM_KNJA WHERE D0010 = 7001")))
        Assert.Equal(1230, CInt(Scalar("SELECT D0180 FROM DM_RZPT WHERE D0010 = 7001")))
        Assert.Equal(600, CInt(Scalar("SELECT D0180 FROM DM_RZPT WHERE D0010 = 7002")))
        ' booked as a dispensing sale of department 1 (the lists of dispensing sales and unpaid prescriptions read it)
        Assert.Equal(1230, CInt(Scalar("SELECT D0270 FROM D_UMEI WHERE D0050 = 1 AND D1020 = 7001")))
        Assert.False(File.Exists(Path.Combine(INDEX, f1)))
        Assert.False(File.Exists(Path.Combine(DATA, f2)))
    End Sub

    <Fact>
    Public Sub Nsips_TwoPatients_EachKeepsItsOwnDepartment()
        IxneVikFixture.Init()
        NsipsFolder()
        For Each p As Object() In {New Object() {7093, 93, "内科"}, New Object() {7094, 94, "外科"}}
            Dim file As String = WriteNsips(CInt(p(0)), CInt(p(1)), "コバヤシ サブロウ", 500, 0)
            For Each folder As String In {NSIPS_DATA_PATH, NSIPS_INDEX_PATH}
                Dim text As String = IO.File.ReadAllText(Path.Combine(folder, file), SJIS).Replace("19700101,,,,,,,1,3", "19700101,,,,,," & CStr(p(2)) & ",1,3")
                IO.File.WriteAllText(Path.Combine(folder, file), text, SJIS)
            Next
        Next

        Receive()

        Assert.Equal("内科", CStr(Scalar("SELECT D0240 FROM DM_KNJA WHERE D0010 = 7093")))
        Assert.Equal("外科", CStr(Scalar("SELECT D0240 FROM DM_KNJA WHERE D0010 = 7094")))
    End Sub

    <Fact>
    Public Sub Nsips_MalformedFile_IsRejectedKeptEncryptedAndRemoved()
        IxneVikFixture.Init()
        NsipsFolder()
        Dim bad As String = "A00" & Now.ToString("yyyyMMdd") & "79999" & "00000.txt"
        Dim text As String = ",,,,,,,,,,," & vbCrLf & "1,7999,ワルイ" & vbCrLf
        IO.File.WriteAllText(Path.Combine(DATA, bad), text, SJIS)
        IO.File.WriteAllText(Path.Combine(INDEX, bad), text, SJIS)

        Receive()

        Assert.Null(Scalar("SELECT D0020 FROM D_SIPS WHERE D0020 = '" & bad & "'"))
        Assert.Null(Scalar("SELECT D0010 FROM DM_KNJA WHERE D0010 = 7999"))
        Assert.False(File.Exists(Path.Combine(DATA, bad)))
        Dim kept As String = SYS_NER_PATH & "\" & Now.ToString("yyyyMMdd") & "\" & bad
        Assert.True(File.Exists(kept))
        Assert.DoesNotContain("7999", IO.File.ReadAllText(kept))
    End Sub

    <Fact>
    Public Sub Nsips_ReceiveHistory_ListsTheReceivedFiles()
        IxneVikFixture.Init()
        NsipsFolder()
        Dim f1 As String = WriteNsips(7011, 11, "タナカ イチロウ", 700, 0)
        Receive()

        Using frm As New frm28NSIPS受信履歴
            frm.Show()
            Dim shown As New List(Of String)
            For i As Integer = 1 To 20
                shown.Add(frm.pnlNSIPSDATA.Controls("lblUKENO" & i).Text)
            Next
            Assert.Contains(f1, shown)
        End Using
    End Sub

    <Fact>
    Public Sub Nsips_History_ShowsThePatientsPrescription()
        IxneVikFixture.Init()
        NsipsFolder()
        WriteNsips(7021, 21, "サトウ ジロウ", 880, 20)
        Receive()

        SEL_KANJA = 7021
        Using frm As New frm26処方せん履歴
            frm.Show()
            Assert.Equal("7021", frm.lblKANJA.Text)
            Assert.Equal("900", frm.lblFUTAN1.Text.Replace(",", ""))
        End Using
    End Sub

    ' 処方せん照会 and the sales screen (frm10売上登録 KINOU 1 → KINOU_CHOZAI_FUTANKIN).
    ' 処方せん照会: clicks the row of a patient, as the operator touches it.
    Friend Shared Sub ClickPatient(f As frm23処方せん照会, kanja As Integer)
        For i As Integer = 1 To 10
            Dim l As Label = DirectCast(f.Controls.Find("lblKANID" & i, True)(0), Label)
            If l.Text = kanja.ToString() Then Run(f, "lblKANID_Click", l, EventArgs.Empty) : Return
        Next
        Throw New Xunit.Sdk.XunitException("patient " & kanja & " is not listed")
    End Sub

    ' The register as frm00MAIN leaves it for the sales screen (SalesTests.NewSale): today's business date, one operator.
    Private Shared Function SalesScreen(pos As Short) As frm10売上登録
        IxneVikFixture.Init()
        NsipsFolder()
        SalesScreen = SalesTests.NewSale(pos)
        SYS_EDATE = Now.ToString("yyyyMMdd")
        SYS_EDATE2 = Now.ToString("yyyy/MM/dd")
        SYS_TANTOU.D0010 = 1
        M_BUMN_GETALL("")
    End Function

    <Fact>
    Public Sub Nsips_Selection_TwoPatients_BecomeTheSaleLines()
        Dim sale As frm10売上登録 = SalesScreen(71)
        WriteNsips(7031, 31, "イトウ サブロウ", 1500, 0)
        WriteNsips(7032, 32, "カトウ シロウ", 700, 30)
        Receive()

        Answer(Of frm23処方せん照会)(Sub(f)
                                         ClickPatient(f, 7031)
                                         ClickPatient(f, 7032)
                                         Run(f, "btnSENTAKU_Click", f, EventArgs.Empty)
                                     End Sub)
        Dim listed As String = ""
        Answer(Of frm23処方せん選択)(Sub(f)
                                         Pump(Function() f.lblPAGE.Text = "1 / 1", 10)         ' its start timer lists them
                                         listed = f.lblKANID1.Text & "," & f.lblKANID2.Text
                                         Run(f, "btnSENTAKU_Click", f, EventArgs.Empty)
                                     End Sub)
        Run(sale, "KINOU_CHOZAI_FUTANKIN")

        Assert.Null(Fault)
        Assert.Equal("7032,7031", listed)
        Assert.Equal(2, URIAGE_MEISAI_CNT)
        Dim lines = Enumerable.Range(0, 2).Select(Function(i) URIAGE_MEISAI(i)).OrderBy(Function(m) m.D1020).ToList()
        Assert.Equal(7031, lines(0).D1020)
        Assert.Equal(1500, lines(0).D1080)
        Assert.Equal(730, lines(1).D1080)
        Assert.Equal(2230, URIAGE_MAIN.URIA3)
        Assert.Equal("1", CStr(Scalar("SELECT D0200 FROM DM_RZPT WHERE D0010 = 7032")))
    End Sub

    <Fact>
    Public Sub Nsips_CoPayment_PaidInFull_LeavesNothingOwed()
        Dim sale As frm10売上登録 = SalesScreen(72)
        WriteNsips(7041, 41, "ヤマモト ゴロウ", 1200, 0)
        Receive()
        Answer(Of frm23処方せん照会)(Sub(f)
                                         ClickPatient(f, 7041)
                                         Run(f, "btnSENTAKU_Click", f, EventArgs.Empty)
                                     End Sub)
        Run(sale, "KINOU_CHOZAI_FUTANKIN")
        Assert.Null(Fault)
        Assert.Equal(1200, URIAGE_MAIN.URIA3)

        SalesTests.Pay(sale, 1200)

        Assert.Equal(0, CInt(Scalar("SELECT D1080 FROM DM_RZPT WHERE D0010 = 7041")))
        Assert.Equal(1200, CInt(Scalar("SELECT D1090 FROM DM_RZPT WHERE D0010 = 7041")))
        Assert.Equal("0", CStr(Scalar("SELECT D0200 FROM DM_RZPT WHERE D0010 = 7041")))
    End Sub

    <Fact>
    Public Sub Nsips_CoPayment_PaidInPart_KeepsTheRestOwed()
        Dim sale As frm10売上登録 = SalesScreen(73)
        WriteNsips(7051, 51, "ハヤシ ロクロウ", 3000, 0)
        Receive()
        Answer(Of frm23処方せん照会)(Sub(f)
                                         ClickPatient(f, 7051)
                                         Run(f, "btnICHIBU_Click", f, EventArgs.Empty)
                                     End Sub)
        Answer(Of frm34一部入金)(Sub(f)
                                    f.txtINDATA.Text = "1000"
                                    Run(f, "btnYES_Click", f, EventArgs.Empty)
                                End Sub)
        Run(sale, "KINOU_CHOZAI_FUTANKIN")
        Assert.Null(Fault)
        Assert.Equal(1000, URIAGE_MAIN.URIA3)

        SalesTests.Pay(sale, 1000)

        Assert.Equal(2000, CInt(Scalar("SELECT D1080 FROM DM_RZPT WHERE D0010 = 7051")))
        Assert.Equal(1000, CInt(Scalar("SELECT D1090 FROM DM_RZPT WHERE D0010 = 7051")))
    End Sub

    <Fact>
    Public Sub Nsips_CoPayment_PaidOverTheChosenOne_OfTwo_IsChargedWhole()
        Dim sale As frm10売上登録 = SalesScreen(79)
        WriteNsips(7101, 101, "ノダ クロウ", 1500, 0)
        WriteNsips(7102, 102, "ヒノ ジュウロウ", 700, 0)
        Receive()
        Answer(Of frm23処方せん照会)(Sub(f)
                                         ClickPatient(f, 7101)
                                         ClickPatient(f, 7102)
                                         Run(f, "btnSENTAKU_Click", f, EventArgs.Empty)
                                     End Sub)
        Answer(Of frm23処方せん選択)(Sub(f)
                                         Pump(Function() f.lblPAGE.Text = "1 / 1", 10)
                                         Run(f, "lblKANID_Click", f.lblKANID1, EventArgs.Empty)      ' the first row is taken off
                                         Answer(Of frm34一部入金)(Sub(p)
                                                                     p.txtINDATA.Text = "3000"
                                                                     Answer(Of frm92選択)(Sub(w) w.btnYES.PerformClick())  ' 過剰入金しますか？
                                                                     Run(p, "btnYES_Click", p, EventArgs.Empty)
                                                                 End Sub)
                                         Run(f, "btnICHIBU_Click", f, EventArgs.Empty)
                                     End Sub)
        Run(sale, "KINOU_CHOZAI_FUTANKIN")
        Assert.Null(Fault)
        Assert.Equal(1, URIAGE_MEISAI_CNT)
        Assert.Equal(3000, URIAGE_MAIN.URIA3)
    End Sub

    <Fact>
    Public Sub Nsips_InfantAddition_CanBeChosen_BeforeTheSixthBirthday()
        IxneVikFixture.Init()
        NsipsFolder()
        Dim fname As String = WriteNsips(7091, 91, "コバヤシ ハナ", 800, 0)
        Receive()
        ' five years old on the dispensing day (today): the sixth birthday is tomorrow
        MSTDB.Execute("UPDATE DM_KNJA SET D0050 = '" & Now.AddYears(-6).AddDays(1).ToString("yyyyMMdd") & "' WHERE D0010 = 7091")
        SYS_SANTEI_KANJA = "7091" : SYS_SANTEI_SYNUM = Mid(fname, 2, 15)
        SYS_SANTEI_CHDAT = Now.ToString("yyyyMMdd") : SYS_SANTEI_UKENO = "91"
        Using f As New frm24お薬手帳有無変更
            f.Show()
            Fire(f.picARI2_OFF)                         '２：乳幼児服薬指導加算 あり
            Assert.True(f.picARI2_ON.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Nsips_DispensingReceipt_IsPrintedToTheSlot252Printer()
        IxneVikFixture.Init()
        NsipsFolder()
        SYS_EDATE = Now.ToString("yyyyMMdd")
        Dim fname As String = WriteNsips(7061, 61, "モリ シチロウ", 2400, 0)
        Receive()
        ' What the sales screen's completion hands the receipt (KESSAI_KANRYOU_SYORI).
        DM_RZPT_PRT = GET_SYOHOU_TABLE_VALID("7061", Mid(fname, 2, 15))
        DM_RZPT_PRT.FUTAN = 2400
        Assert.True(DM_KNJA_GET(7061, ""))
        ' Slot 252 PARA2: the printer of dispensing receipts, here the cups-pdf queue REPORT (stubs/cups-pdf).
        Assert.Contains("REPORT", Drawing.Printing.PrinterSettings.InstalledPrinters.Cast(Of String))
        M_SYSF_TB(252).PARA2 = "REPORT"
        M_SYSF_TB(252).PARA4 = "A4"
        SYS_CHOZAIN_PRINT = "PRINT"
        Dim ps As String = Path.Combine(IxneVikFixture.RunFolder, "chozai7061.ps")
        With IxneVik.My.MyProject.Forms.frm25調剤領収証印刷.PrintDocument1.PrinterSettings
            .PrintToFile = True
            .PrintFileName = ps
        End With

        IxneVik.My.MyProject.Forms.frm25調剤領収証印刷.ShowDialog()

        Assert.Equal("REPORT", IxneVik.My.MyProject.Forms.frm25調剤領収証印刷.PrintDocument1.PrinterSettings.PrinterName)
        Assert.True(File.Exists(ps))
        Assert.Contains("%%Pages: 1", IO.File.ReadAllText(ps))
        Assert.Contains("%%DocumentMedia: A4", IO.File.ReadAllText(ps))          ' slot 252 PARA4
    End Sub

    <Fact>
    Public Sub Nsips_CoPayment_IsCancelledFromTheHistory()
        IxneVikFixture.Init()
        NsipsFolder()
        SYS_EDATE = Now.ToString("yyyyMMdd")
        WriteNsips(7071, 71, "オカ ハチロウ", 900, 0)
        Receive()
        Dim look As New frm23処方せん照会
        look.Show()
        ClickPatient(look, 7071)
        Answer(Of frm26処方せん履歴)(Sub(f)
                                         Run(f, "lblCYODT_Click", f.lblCYODT1, EventArgs.Empty)
                                         Run(f, "btnRZPT_TORIKESHI_Click", f, EventArgs.Empty)
                                     End Sub)
        Answer(Of frm27負担金取消)(Sub(f)
                                      Run(f, "picTORIKESHI_OFF_Click", f, EventArgs.Empty)
                                      Run(f, "btnKAKUTEI_Click", f, EventArgs.Empty)
                                  End Sub)
        Run(look, "btnRIREKI_Click", look, EventArgs.Empty)

        Assert.Null(Fault)
        ' 処方せん照会 shows the list anew: nothing is owed for the patient any more.
        Assert.DoesNotContain("7071", Enumerable.Range(1, 10).Select(Function(i) look.Controls.Find("lblKANID" & i, True)(0).Text))
        look.Close()
        Assert.Equal(0, CInt(Scalar("SELECT D1080 FROM DM_RZPT WHERE D0010 = 7071")))
        Assert.Equal(900, CInt(Scalar("SELECT D1090 FROM DM_RZPT WHERE D0010 = 7071")))
    End Sub

    ' 012's NSIPS timer writes the link line and starts C:\IxneVik\Bin\IxneVikns.exe (013_ONRegins), which reads the
    ' receipt computer's files into D_SIPS; a later tick finds it running; the end file 012 writes stops it.
    <Fact>
    Public Sub Nsips_Timer_StartsTheLinkProgram_WhichReceives_AndEndsOnTheEndFile()
        Dim main As frm00MAIN = START()
        SYS_EDATE_JYOTAI = "910"            ' the register is open (the business day's state, EIGYOU_DATE_SYUTOKU)
        BACKGROUND_WAIT = False             ' no sale in progress (a sales screen of another test may have stopped it)
        PlaceExe("C:\IxneVik\Bin", "IxneVikns.exe")
        M_SYSF_TB(283).PARA1 = "1000"      ' 013's poll interval in ms (slot 283)
        M_SYSF_TB(286).PARA1 = RESECON_NO  ' a receipt computer is linked (slot 286; the seed's new shop has none)
        W_SYSF_TB(0) = M_SYSF_TB(283) : W_SYSF_TB(1) = M_SYSF_TB(286) : W_SYSF_CNT = 2
        Assert.True(M_SYSF_UPD())
        Dim before As Integer() = Running("IxneVikns.exe").Select(Function(p) p.Id).ToArray()
        Dim f1 As String = WriteNsips(7081, 81, "キムラ クロウ", 1100, 0)
        Dim started As Process() = {}, ended As Boolean
        Try
            Run(main, "timNSIPS_Tick", main, EventArgs.Empty)
            started = Running("IxneVikns.exe").Where(Function(p) Not before.Contains(p.Id)).ToArray()
            Assert.Equal("1", SYS_RSVR_KIDOU)
            Dim limit As Date = Now.AddSeconds(30)
            Do Until CInt(If(Scalar("SELECT D0040 FROM D_SIPS WHERE D0020 = '" & f1 & "'"), 0)) = 1 OrElse Now > limit
                Threading.Thread.Sleep(500)
            Loop
            Assert.Equal(1100, CInt(Scalar("SELECT D0180 FROM DM_RZPT WHERE D0010 = 7081")))
            Assert.False(File.Exists(Path.Combine(INDEX, f1)))
            SYS_RSVR_KIDOU_COUNT = 10           ' the tick that looks for the running link program
            Run(main, "timNSIPS_Tick", main, EventArgs.Empty)
            Assert.Equal("1", SYS_RSVR_KIDOU)
        Finally
            main.Dispose()
            SYS_RSVR_KEIJO = 9                  ' the end request, as the night work writes it
            RENKEI_FILE_WRITE()
            ' The next test run deletes this working folder: nothing started here may outlive the test.
            ended = started.All(Function(p) p.WaitForExit(20000))
            For Each p As Process In started.Where(Function(x) Not x.HasExited) : p.Kill() : Next
        End Try
        Assert.Single(started)
        Assert.True(ended)
        Assert.False(File.Exists("C:\IxneVik\BIN\IxneVikns.end"))
    End Sub

    ' The same timer on the server PC (SVR_POS_KBN4, as a start with DBM\server.txt sets it) runs the night work
    ' (setting 41: PARA1 "1", PARA2 its minute, PARA3 the last run day) in the minute of PARA2, with the window
    ' frm00MAIN_Load makes of it (strTIME3 two minutes before, strTIME1 one after). The wait file DBM\BACKUP.txt is
    ' written first; when the backup folder C:\IxneVik\BUP is not there, listing its old backups fails, and the
    ' wait file is removed, so that the other registers do not wait for a backup that has stopped.
    <Fact>
    Public Sub NightWork_FailingOnAMissingBackupFolder_RemovesTheWaitFile()
        IxneVikFixture.Init()
        Do While Now.Second >= 55 OrElse {"2359", "0000", "0001"}.Contains(Now.ToString("HHmm"))   ' a window that ends or wraps midnight meanwhile
            Threading.Thread.Sleep(1000)
        Loop
        Dim main As frm00MAIN = START()
        Dim saved As M_SYSF_REC = M_SYSF_TB(41)
        Dim minute As Date = Now
        Try
            SVR_POS_KBN4 = 1
            SYS_BUP_PATH = SYS_SYS_PATH & "\BUP"
            If Directory.Exists(SYS_BUP_PATH) Then Directory.Delete(SYS_BUP_PATH, True)
            M_SYSF_TB(41).PARA1 = "1" : M_SYSF_TB(41).PARA2 = minute.ToString("HHmm") : M_SYSF_TB(41).PARA3 = minute.AddDays(-1).ToString("yyyyMMdd")
            main.strTIME1 = minute.AddMinutes(1).ToString("HHmm") : main.strTIME2 = M_SYSF_TB(41).PARA2 : main.strTIME3 = minute.AddMinutes(-2).ToString("HHmm")
            Run(main, "timNSIPS_Tick", main, EventArgs.Empty)
            Assert.Equal(minute.ToString("yyyyMMdd"), M_SYSF_TB(41).PARA3)     ' the night work began
            Assert.False(File.Exists(SYS_SYS_PATH & "\DBM\BACKUP.txt"))
        Finally
            main.Dispose()
            M_SYSF_TB(41) = saved : SVR_POS_KBN4 = 0 : SYS_BUP_PATH = ""
            File.Delete(SYS_SYS_PATH & "\DBM\BACKUP.txt")
        End Try
    End Sub

End Class
