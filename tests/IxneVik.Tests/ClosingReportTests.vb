' Register check, closing, the レジ集計表 / monthly reports, the journal-entry export and the
' online payment list, on sales rows inserted for business days of 2031 (registers 75-89).

Public Class ClosingReportTests

    Private Shared Sub Exec(ByVal sql As String)
        MSTDB.Execute(sql)
    End Sub

    ' A sale: header, one line and its cash payment; patient 0 = none.
    Private Shared Sub Sale(ByVal d As String, ByVal pos As Integer, ByVal res As Integer, ByVal kin As Integer, ByVal patient As Integer, Optional ByVal jan As String = "")
        Exec("INSERT INTO D_URIF (D0010, D0020, D0025, D0030, D0040, D0050, D0060, D0080, D0090, D0100, D0440, D1020) VALUES ('" & d & "', " & pos & ", 0, " & res & ", '" & d & "', '10" & res & "', '0', '0', 0, '1', " & kin & ", " & patient & ")")
        Exec("INSERT INTO D_UMEI (D0010, D0020, D0030, D0040, D0050, D0060, D0070, D0080, D0100, D0240, D1000, D1020) VALUES ('" & d & "', " & pos & ", " & res & ", 1, 1, '" & jan & "', '商品', 1, " & kin & ", " & kin & ", '', " & patient & ")")
        Exec("INSERT INTO D_UTRI (D0010, D0020, D0030, D0040, D0060) VALUES ('" & d & "', " & pos & ", " & res & ", 1, " & kin & ")")
    End Sub

    Private Shared Sub Open(ByVal d As String, ByVal pos As Integer, Optional ByVal closed As String = "")
        Exec("INSERT INTO D_UREG (D0010, D0020, D0025, D0030, D0060, D0070, D0105, D0160) VALUES ('" & d & "', " & pos & ", 1, '" & d & "', 10000, '" & closed & "', '1', '1')")
    End Sub

    Private Shared Sub Register(ByVal d As String, ByVal pos As Short)
        IxneVikFixture.Init()
        SYS_EDATE = d
        SYS_POS_NO = pos
        SYS_KAISETSU = 1
    End Sub

    <Fact>
    Public Sub RegisterCheck_ClosesTheOpening()
        Register("20310310", 81)
        Open("20310310", 81)
        Sale("20310310", 81, 1, 1200, 0)
        REGI_CHECK_KUBUN = "チェック"
        Dim f As New frm42点検精算_レジチェック
        f.Show()
        Run(f, "btnKAKUTEI_Click", f, EventArgs.Empty)
        Assert.Equal("KANRYO", SYS_SEISAN_KEKKA)
        Assert.True(D_UREG_GET("20310310", 81, "1"))
        Assert.Equal(Now.ToString("yyyyMMdd"), D_UREG.D0070)
    End Sub

    <Fact>
    Public Sub ChildRegisterCheck_ListsTheOpenChildrenAndGoesOn()
        Register("20310312", 83)
        Open("20310312", 83)
        Open("20310312", 84, "20310312")
        Open("20310312", 85)
        M_SYSF_TB(4).PARA4 = "83"
        Dim f As New frm43点検精算_子レジ確認
        f.Show()
        Assert.Equal(3, OPEN_REGI_CNT)
        Assert.Equal("未精算の子レジが 1 台あります。", f.lblMSG.Text)
        f.btnSEISAN.PerformClick()
        Assert.Equal(1, SYS_KYOSEI_SEISAN)
    End Sub

    <Fact>
    Public Sub ClosingInProgress_BlocksChildrenOfTheDayOnly()
        Register("20310313", 86)
        Open("20310313", 86)
        Open("20310313", 87)
        Open("20310314", 87)
        SVR_OYAKO_MODE = True
        SYS_POS_OYA = 1
        Try
            D_UREG_UPD_SUBPOS(0)
            Assert.Equal("0,0,1", SUBPOS_FLAGS())
            SYS_POS_OYA = 0
            SYS_POS_NO = 87
            D_UREG_UPD_SUBPOS(1)
            Assert.Equal("0,1,1", SUBPOS_FLAGS())
        Finally
            SVR_OYAKO_MODE = False
            SYS_POS_OYA = 1
        End Try
    End Sub

    ' D0160 of registers 86, 87 on the 13th and 87 on the 14th
    Private Shared Function SUBPOS_FLAGS() As String
        Dim rs As ADODB.Recordset = MSTDB.Execute("SELECT D0160 FROM D_UREG WHERE D0010 IN ('20310313', '20310314') ORDER BY D0010, D0020")
        Dim l As New List(Of String)
        Do Until rs.EOF
            l.Add(rs.Fields("D0160").Value)
            rs.MoveNext()
        Loop
        Return String.Join(",", l)
    End Function

    <Fact>
    Public Sub CashlessList_ListsTheTerminalPaymentsWithPatient()
        Register("20310315", 88)
        Sale("20310315", 88, 1, 3300, 9001)
        Exec("INSERT INTO DM_KNJA (D0010, D0030) VALUES (9001, '患者　一')")
        Exec("INSERT INTO D_VCAT (D0010, D0020, D0030, D0040, D0050, D0055, D0090, D0100) VALUES ('20310315', 88, 1, 'クレジット', 'VISA', '売上', 3300, '123456')")
        Dim r As New frm58月間実績帳票
        Assert.Equal(0, r.キャッシュレス一覧表_集計("20310315", "20310315"))
        Assert.Equal(2, PRT_PRTDATA_CNT)
        Assert.Equal("3,300", PRT_PRTDATA(0, 7))
        Assert.Equal("患者　一", PRT_PRTDATA(0, 11))
        Assert.Equal("3,300", PRT_PRTDATA(1, 7))
    End Sub

    <Fact>
    Public Sub PatientSales_AreGroupedByPatientAndTotalled()
        Register("20310316", 89)
        Sale("20310316", 89, 1, 500, 9102)
        Sale("20310316", 89, 2, 700, 9101)
        Sale("20310316", 89, 3, 900, 0)
        Dim r As New frm58月間実績帳票
        Assert.Equal(0, r.患者売上一覧表_集計("20310316", "20310316", 0))
        Assert.Equal(3, PRT_PRTDATA_CNT)
        Assert.Equal({"9101", "9101"}, {PRT_PRTDATA(0, 0), PRT_PRTDATA(0, 3)})     'column 0: the print routine's Integer key
        Assert.Equal("1,200", PRT_PRTDATA(2, 5))
    End Sub

    <Fact>
    Public Sub PurchaseMonthly_SumsBySupplierAndDepartment()
        IxneVikFixture.Init()
        Exec("INSERT INTO M_SIRE (D0010, D0020) VALUES (801, '仕入先甲'), (802, '仕入先乙')")
        Exec("INSERT INTO M_BUMN (D0010, D0020, D0030, D0150) VALUES (811, 1, '部門Ａ', 0), (812, 1, '部門Ｂ', 0)")
        Exec("INSERT INTO D_SIRE (D0010, D0040, D0060, D0070, D0130) VALUES (1, 801, 811, 1000, '20310402'), (2, 801, 812, 300, '20310415'), (3, 802, 811, 50, '20310430'), (4, 802, 811, 9999, '20310501')")
        Dim r As New frm58月間実績帳票
        Assert.Equal(0, r.仕入月報_集計("20310401", "20310430", 0))
        Dim s As Integer = Array.FindIndex(M_SIRE_TB, Function(x) x.D0010 = 801)
        Dim a As Integer = Array.FindIndex(PRT_RETSU, Function(x) x.RNAME = "部門Ａ") - 2
        Dim t As Integer = PRT_RETSU_CNT - 3
        Assert.Equal(1000, D_SIRE_SUM(s, a))
        Assert.Equal(1300, D_SIRE_SUM(s, t))
        Assert.Equal(1050, D_SIRE_SUM(M_SIRE_CNT, a))
        Assert.Equal(1350, D_SIRE_SUM(M_SIRE_CNT, t))
    End Sub

    <Fact>
    Public Sub OtcManagement_ShowsSalesAndPurchasesPerItemUnderItsSupplier()
        Register("20310417", 89)
        Exec("INSERT INTO M_SIRE (D0010, D0020) VALUES (803, '仕入先丙')")
        Exec("INSERT INTO M_ITEM (D0010, D0020, D0040, D0050, D0090, D0150) VALUES ('4900000000817', 'ＯＴＣ薬', 'ｵﾃｨｰｼｰ', 980, '0000', '803')")
        Sale("20310417", 89, 1, 980, 0, "4900000000817")
        Sale("20310417", 89, 2, 980, 0, "4900000000817")
        ' An item with no supplier sorts first and opens the report under its own heading.
        Exec("INSERT INTO M_ITEM (D0010, D0020, D0040, D0050, D0090, D0150) VALUES ('4900000000818', 'ＯＴＣ無', 'ｵﾃｨｰｼｰﾑ', 500, '0000', '')")
        Sale("20310417", 89, 3, 500, 0, "4900000000818")
        Exec("INSERT INTO D_SIRE (D0010, D0020, D0030, D0040) VALUES (817, '2031/04/10', 10, 803)")
        Exec("INSERT INTO D_SMEI (D0010, D0020, D0030, D0050, D0060) VALUES (817, 1, '4900000000817', 5, 600)")
        Dim r As New frm58月間実績帳票
        Assert.Equal(0, r.ＯＴＣ管理表_集計("20310401", "20310430", 0))
        Dim i As Integer = Enumerable.Range(0, PRT_PRTDATA_CNT).First(Function(x) PRT_PRTDATA(x, 1) = "4900000000817")
        Assert.Equal("803 仕入先丙", PRT_PRTDATA(i, 0))
        Assert.Equal({"2", "1,960", "5", "3,000"}, {PRT_PRTDATA(i, 4), PRT_PRTDATA(i, 5), PRT_PRTDATA(i, 6), PRT_PRTDATA(i, 7)})
        Assert.Equal({"U", "※仕入先設定無し"}, {PRT_PRTLINE(0), PRT_PRTDATA(0, 0)})
    End Sub

    <Fact>
    Public Sub JournalExport_WritesTheEntriesForEachAccountingPackage()
        IxneVikFixture.Init()
        Exec("INSERT INTO D_NIPO (D0010, D0015, D0020, D0025, D0030, D0038, D0090, D0095, D0105, D0125, D0150, D0180, D0185, D0190, D0195) VALUES ('20310420', 1, 1, 0, 1, 0, 11000, 1000, '現金', '売上高', '日計', '0', 0, '1', 10)")
        Assert.True(D_NIPO_SIWAKE_GETALL("20310420", "20310420"))
        M_SYSF_TB(116).PARA2 = "12345"
        Dim f As New frm47日報_仕訳
        For Each k As String In {KAIKEI_YAYOI, KAIKEI_MF, KAIKEI_JDL, KAIKEI_TKC, KAIKEI_FREE}
            Dim p As String = Path.Combine(IxneVikFixture.RunFolder, "shiwake.csv")
            Assert.True(CBool(Run(f, "SHIWAKE_DATA_SAKUSEI", k, p)), k)
            Dim csv As String = File.ReadAllText(p, System.Text.Encoding.GetEncoding("shift_jis"))
            Assert.Contains("""11000""", csv)
            Assert.Contains(If(k = KAIKEI_TKC, """12345""", """現金"""), csv)
        Next
        Assert.Contains("""課税売上込10%""", File.ReadAllText(Path.Combine(IxneVikFixture.RunFolder, "shiwake.csv"), System.Text.Encoding.GetEncoding("shift_jis")))
    End Sub

    <Fact>
    Public Sub OnlinePaymentList_ShowsTheChosenDetails()
        IxneVikFixture.Init()
        Exec("INSERT INTO D_OLSK (D0010, D0020, D0030, D0080, D0120, D0170) VALUES ('OL000801', 1, 0, '1', '利用料', '0'), ('OL000801', 2, 0, '0', '保守料', '0')")
        Dim f As New frm69オンライン決済一覧
        f.Show()
        Assert.Equal(2, f.lvwOLSK.Items.Count)
        f.chkKBN2.Checked = False
        Assert.Equal(1, f.lvwOLSK.Items.Count)
        Assert.Equal("保守料", f.lvwOLSK.Items(0).SubItems(5).Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub ClosingButton_ClosesTheDayOfThePostedSales()
        Dim s As frm10売上登録 = SalesTests.NewSale(78)
        SYS_EDATE = "20310520" : SYS_EDATE2 = "2031/05/20" : SYS_KAISETSU = 1
        Open("20310520", 78)
        SalesTests.Dept(78, "精算部門")
        SalesTests.CashSale(s, 78, 1000, 2000)
        Dim kept As M_SYSF_REC() = {M_SYSF_TB(71), M_SYSF_TB(149), M_SYSF_TB(200)}
        M_SYSF_TB(71).PARA1 = "REPORT"      'A4 帳票プリンタ（cups-pdf）
        M_SYSF_TB(149).PARA1 = "1"          '店舗会計明細を印刷
        M_SYSF_TB(200).PARA1 = ""           '古い実績は消さない（他のテストのデータ）
        Environment.SetEnvironmentVariable("ComSpec", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "cmd.exe"))  'as start.sh sets it
        Dim w As Stopwatch = Stopwatch.StartNew()
        Try
            Dim f As New frm43点検精算_精算
            f.Show()
            ' The operator at the closing's dialogs: YES at the confirmation (frm92選択), OK at the message (frm91確認).
            Answering(Sub() f.btnSEISAN.PerformClick(), Sub(x) If TypeOf x Is frm91確認 Then x.Close())
        Finally
            M_SYSF_TB(71) = kept(0) : M_SYSF_TB(149) = kept(1) : M_SYSF_TB(200) = kept(2)
        End Try
        Assert.True(w.Elapsed.TotalSeconds < 60, "the closing waited on a window (the watchdog closes it after 90 s)")
        Assert.Equal("KANRYO", SYS_SEISAN_KEKKA)
        Assert.True(D_UREG_GET("20310520", 78, "1"))
        Assert.Equal(Now.ToString("yyyyMMdd"), D_UREG.D0070)
        Assert.True(OPEN_REGI_GET("20310520"))
        Assert.NotEqual("", OPEN_REGI_TB(0).D0070)
        ' The closing's 店舗会計明細 report (M_SYSF 149): the sale, then the total.
        Assert.Equal(2, PRT_PRTDATA_CNT)
        Assert.Equal("1,100", PRT_PRTDATA(PRT_PRTDATA_CNT - 1, 8))
        ' The day's journal backed up by xcopy into the folder of slot 203, here its fallback \JNL, without an error.
        Assert.True(File.Exists(Path.Combine("\JNL", "J" & SYS_USERID & "2031052078.ejf")))
        Assert.DoesNotContain("DB_BACKUP", File.ReadAllText(SYS_LOG_PATH & "\LOG" & Now.ToString("dd") & ".txt"))
    End Sub

    ' A prescription paid today under cost class 1, sent again by the receipt computer under class 2 (its
    ' DM_RZPT row holds the new class and, in D1280, the class it was paid under): the closing keeps D1280.
    <Fact>
    Public Sub Closing_KeepsTheClassAPrescriptionWasPaidUnder()
        SalesTests.NewSale(84)
        SYS_EDATE = "20310611" : SYS_EDATE2 = "2031/06/11" : SYS_KAISETSU = 1
        Open("20310611", 84)
        Exec("INSERT INTO D_UMEI (D0010, D0020, D0030, D0040, D0050, D0070, D0080, D0100, D0240, D0270, D1000, D1020, D1150) VALUES ('20310611', 84, 1, 1, 1, '調剤', 1, 1100, 1100, 1100, '8401', 8401, '1')")
        Exec("INSERT INTO DM_RZPT (D0010, D0020, D0030, D0180, D0190, D1280) VALUES (8401, '8401', '2', 1500, '0', '1')")
        Dim kept As M_SYSF_REC() = {M_SYSF_TB(71), M_SYSF_TB(200)}
        M_SYSF_TB(71).PARA1 = "REPORT"
        M_SYSF_TB(200).PARA1 = ""           '古い実績は消さない（他のテストのデータ）
        Environment.SetEnvironmentVariable("ComSpec", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "cmd.exe"))
        Try
            Dim f As New frm43点検精算_精算
            f.Show()
            Answering(Sub() f.btnSEISAN.PerformClick(), Sub(x) If TypeOf x Is frm91確認 Then x.Close())
        Finally
            M_SYSF_TB(71) = kept(0) : M_SYSF_TB(200) = kept(1)
        End Try
        Assert.Equal("KANRYO", SYS_SEISAN_KEKKA)
        Assert.Equal("1", CStr(Scalar("SELECT D1280 FROM DM_RZPT WHERE D0010 = 8401")))
    End Sub

    ' The closing's settling of an older debt: 500 paid today on a debt of 3,000 of which 1,000 was paid
    ' before, past a later debt already settled, leaves 1,500 open.
    <Fact>
    Public Sub Closing_TakesAPaymentOffTheOpenRestOfAnOlderDebt()
        Register("20310710", 87)
        Exec("INSERT INTO D_KAIM (D0010, D0020, D0030, D0040, D0050, D0060, D0070, D0080, D0090, D0100, D0110) VALUES ('20310705', '1', 8701, '', 'R8701', '患者８７０１', 1000, '', '', '20310706', 0)")
        Exec("INSERT INTO D_KAIM (D0010, D0020, D0030, D0040, D0050, D0060, D0070, D0080, D0090, D0100, D0110) VALUES ('20310702', '1', 8701, '', 'R8701', '患者８７０１', 3000, '', '', '', 2000)")
        Exec("INSERT INTO D_UMEI (D0010, D0020, D0030, D0040, D0050, D0070, D0080, D0270, D1000, D1020, D1200) VALUES ('20310710', 87, 1, 1, 1, '調剤', 1, 500, 'R8701', 8701, '20310702')")
        TENKEN_MISYU_DATA_SAKUSEI("20310710")
        Assert.Equal(1500, CInt(Scalar("SELECT D0110 FROM D_KAIM WHERE D0010 = '20310702' AND D0030 = 8701")))
        Assert.Equal("", CStr(Scalar("SELECT D0100 FROM D_KAIM WHERE D0010 = '20310702' AND D0030 = 8701")))
    End Sub

    <Fact>
    Public Sub DailyReport_ShowsTheDaysCashPositionAndSales()
        Dim s As frm10売上登録 = SalesTests.NewSale(89)
        SYS_EDATE = "20310421" : SYS_EDATE2 = "2031/04/21" : SYS_KAISETSU = 1
        Open("20310421", 89)
        SalesTests.Dept(79, "日報部門")
        SalesTests.CashSale(s, 79, 800, 1000)
        Dim f As New frm45日報
        f.Show()
        f.timSTART.Enabled = False
        Run(f, "timSTART_Tick", f, EventArgs.Empty)
        Dim lv As ListView = f.lvwNIPOU
        Dim rows As String = String.Join("|", lv.Items.Cast(Of ListViewItem)().Select(Function(x) String.Join(";", x.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(y) y.Text))))
        Assert.Contains(";現金在高;つり銭準備金;10,000;", rows)
        Assert.Contains("|6;;現金在高;", rows)
        Assert.Contains("880", rows)
        f.Close()
    End Sub

    ' 日報 of a day with a sale, then the day before (no register opened) picked in the calendar: F12 finds
    ' nothing to confirm instead of confirming the first day's lines under it.
    <Fact>
    Public Sub DailyReport_OfADayWithoutSalesHasNothingToConfirm()
        Dim s As frm10売上登録 = SalesTests.NewSale(88)
        SYS_EDATE = "20310423" : SYS_EDATE2 = "2031/04/23" : SYS_KAISETSU = 1
        Open("20310423", 88)
        SalesTests.Dept(77, "日報部門")
        SalesTests.CashSale(s, 77, 800, 1000)
        Dim f As New frm45日報
        f.Show()
        f.timSTART.Enabled = False
        Run(f, "timSTART_Tick", f, EventArgs.Empty)
        Answer(Of frm48日報_カレンダ)(Sub(w) Run(w, "DATE_Click", Enumerable.Range(0, 42).Select(Function(i) Ctl(Of Label)(w, "lblDATE" & i.ToString("00"))).First(Function(x) x.Text = "22"), EventArgs.Empty))
        Raise(f, "btnHENKOU_Click")
        Assert.Equal("2031/04/22", f.txtDATE.Text)
        Answering(Sub() Run(f, "frm45日報_KeyDown", f, New KeyEventArgs(Keys.F12)), Sub(w) If TypeOf w Is frm91確認 Then w.Close())
        Assert.Equal("作成するデータがありません", f.lblERRMSG.Text)
        f.Close()
    End Sub

    ' A cash sale through the sales screen of item 4900000<code>01 (1,000 yen, 10 % added tax, category
    ' <code>/1, supplier <code>) of department <code> less a line discount of 200 (M_NEBI 1/<code>): 880.
    Private Shared Function ItemSale(ByVal pos As Short, ByVal d As String, ByVal code As Integer, ByVal dept As String) As String
        Dim s As frm10売上登録 = SalesTests.NewSale(pos)
        SYS_EDATE = d : SYS_EDATE2 = d.Insert(6, "/").Insert(4, "/") : SYS_KAISETSU = 1 : SYS_TANTOU.D0010 = 1
        Dim jan As String = "4900000" & code.ToString("0000") & "01"
        Exec("INSERT INTO M_BUMN (D0010, D0020, D0030, D0050, D0060, D0070) VALUES (" & code & ", 1, '" & dept & "', '0', '0', 10)")
        Exec("INSERT INTO M_NEBI (D0010, D0020, D0030) VALUES (1, '" & code & "', '値引" & code & "')")
        Exec("INSERT INTO M_ITEM (D0010, D0020, D0050, D0060, D0070, D0075, D0076, D0090, D0100, D0110, D0150) VALUES ('" & jan & "', '品" & code & "', 1000, 500, " & code & ", " & code & ", 1, '000', '20000101', '29991231', '" & code & "')")
        M_BUMN_GETALL("")
        Assert.True(s.PLU_CHECK(jan))
        Assert.True(CBool(Run(s, "MEISAI_NEBIKI_KEISAN", 0, CShort(code), 200)))
        SalesTests.Pay(s, 1000)
        Return jan
    End Function

    ' The レジ集計表 menu: each report of frm40 as its timer builds it on screen (SYS_TENKEN_REPORT_NO),
    ' and the A4 レジ日計表 of frm58, on an item sale and the points it gave.
    <Fact>
    Public Sub RegisterReports_ShowTheFiguresOfTheDaysSale()
        M_SYSF_TB(33).PARA1 = "0100"        '日替わり 1:00: a sale before it counts as hour 24 (the time report leaves out hour 0)
        ItemSale(76, "20310605", 76, "集計部門")
        Exec("INSERT INTO M_BRUI (D0010, D0020) VALUES (76, '分類７６')")
        Exec("INSERT INTO M_BRU2 (D0010, D0020, D0030) VALUES (76, 1, '中分類７６')")
        Exec("INSERT INTO D_UPNT (D0010, D0020, D0030, D0040, D0050, D0060, D0070) VALUES ('20310605', 76, " & RYOSYU_RESNO & ", '2', '', 8, '7600001')")
        Dim expect As New Dictionary(Of Integer, String) From {
            {10, "税込み売上 +880\|.*＋現金売上 +880\|.*単品値引 +200\|"}, {21, "076 集計部門\| +1 +800 100.0%"},
            {22, "4900000007601 +1 +800"}, {23, "時 +\d+ +1 +880\|"}, {24, "単品 76 値引76 *\| +1 +200"},
            {25, "付与ポイント　　 +1 +8\|"}, {30, "1 担当１\| +880 100.0%"}, {31, "0076 分類７６\| +1 +800"}, {32, "1 中分類７６ +1 +800"}}
        For Each r As KeyValuePair(Of Integer, String) In expect
            SYS_TENKEN_REPORT_NO = r.Key
            Dim f As New frm40点検精算_レジ集計表
            f.Show()
            f.timSTART.Enabled = False
            Run(f, "timSTART_Tick", f, EventArgs.Empty)
            Assert.Matches(r.Value, String.Join("|", f.lstPRTDSP.Items.Cast(Of String)()))
            f.Close()
        Next
        SYS_PRINT_MODE = "レジ日計表（A4版）" : SYS_PRINT_SDATE = "20310605" : SYS_PRINT_EDATE = "20310605"
        Using m As New MemoryStream, w As New StreamWriter(m)
            Dim a4 As New frm58月間実績帳票
            a4.レジ日計表_データ作成(w)
            w.Flush()
            Assert.Matches("税込み売上 +880", System.Text.Encoding.UTF8.GetString(m.ToArray()))
        End Using
    End Sub

    ' The department report with prescriptions counted per insurance (M_SYSF 142 PARA4): a day whose
    ' department 1 sale was returned still shows department 1 with the day's prescription.
    <Fact>
    Public Sub DepartmentReport_ShowsThePrescriptionsOfADepartmentWithoutSales()
        Register("20310715", 88)
        Exec("INSERT INTO D_UMX2 (D0010, D0020, D0025, D0030, D0060, D0070, D0090, D0100, D0110, D0120) VALUES ('20310715', 88, 1, 1, 1, '1', '0', 1100, 1, 100), ('20310715', 88, 1, 2, 1, '1', '0', -1100, -1, -100)")
        Exec("INSERT INTO DM_RZPT (D0010, D0020, D0030, D0060) VALUES (8801, 'R8801', '1', '20310715')")
        Dim kept As M_SYSF_REC = M_SYSF_TB(142)
        M_SYSF_TB(142).PARA3 = "" : M_SYSF_TB(142).PARA4 = "1"
        Try
            Assert.True(TENKEN_REPORT_SYUKEI_BUMON("", "20310715", "", "含む"))
        Finally
            M_SYSF_TB(142) = kept
        End Try
        Assert.Equal(1, CInt(PRTBumonMeisaiCount))
        Assert.Equal(1, PRTBumonData(0).BumonCode)
        Assert.Equal(1, PRTBumonData(0).Tensuu)
    End Sub

    ' The A4 レジ日計表's 現金在高 with the change machine on: five 1,000-yen notes counted, three of
    ' them in the machine, make 5,000 yen (機 3, ﾄﾞﾛﾜ 2).
    <Fact>
    Public Sub RegisterDailyReport_CashLine_IsFaceValueTimesTheCountedNotes()
        Register("20310612", 3)
        Exec("INSERT INTO D_UREG (D0010, D0020, D0025, D0030, D0060, D0070, D0100, D0105, D0160, D0185) VALUES ('20310612', 3, 1, '20310612', 10000, '', 5000, '0,0,0,5,0,0,0,0,0,0', '1', '0,0,0,3,0,0,0,0,0,0')")
        Dim kept As M_SYSF_REC = M_SYSF_TB(68), strOFFLINE As String = SYS_TSURISENKI_OFFLINE
        M_SYSF_TB(68).PARA1 = "1" : SYS_TSURISENKI_OFFLINE = ""
        SYS_PRINT_MODE = "レジ日計表（A4版）" : SYS_PRINT_SDATE = "20310612" : SYS_PRINT_EDATE = "20310612"
        Try
            Using m As New MemoryStream, w As New StreamWriter(m)
                Dim a4 As New frm58月間実績帳票
                a4.レジ日計表_データ作成(w)
                w.Flush()
                Assert.Matches("1,000 円札 +3 +2 *\\5,000", System.Text.Encoding.UTF8.GetString(m.ToArray()))
            End Using
        Finally
            M_SYSF_TB(68) = kept : SYS_TSURISENKI_OFFLINE = strOFFLINE
        End Try
    End Sub

    ' The A4 レジ日計表 over two days: the past receivables changed on each day (D_UMX2 88888, without and
    ' with an account) add up, and with slot 139 PARA2 each department's collection is recorded with its
    ' own count and amount.
    <Fact>
    Public Sub RegisterDailyReport_AddsUpEveryDaysPastReceivablesAndCollections()
        Register("20310614", 5)
        MAKE_RECEIPT_KIRIKAE()          'the receipt layout, as frm00MAIN_Load sets it
        SYS_TENKEN_KUBUN = 1 : SYS_TENKEN_PRINT = 1
        Exec("INSERT INTO M_BUMN (D0010, D0020, D0030, D0050, D0060, D0070) VALUES (614, 1, '回収部門', '0', '0', 10)")
        Exec("INSERT INTO D_UMX2 (D0010, D0020, D0030, D0060, D0090, D0100, D0150) VALUES ('20310614', 5, 88888, 0, '1', 300, 0), ('20310615', 5, 88888, 0, '1', 500, 0), " &
             "('20310614', 5, 88888, 0, '1', 70, 9), ('20310615', 5, 88888, 0, '1', 90, 9), ('20310614', 5, 1, 614, '1', 400, 0), ('20310615', 5, 2, 614, '1', 300, 0)")
        Dim kept As M_SYSF_REC = M_SYSF_TB(139)
        M_SYSF_TB(139).PARA2 = "1"
        SYS_PRINT_MODE = "レジ日計表（A4版）" : SYS_PRINT_SDATE = "20310614" : SYS_PRINT_EDATE = "20310615"
        TENKEN_KIKAN_FROM = SYS_PRINT_SDATE : TENKEN_KIKAN_TO = SYS_PRINT_EDATE        'as its PrintDataSyukei sets them
        MySQL_SQLGYO_CNT = 0
        Try
            Using m As New MemoryStream, w As New StreamWriter(m)
                Dim a4 As New frm58月間実績帳票
                a4.レジ日計表_データ作成(w)
                w.Flush()
                Dim text As String = System.Text.Encoding.UTF8.GetString(m.ToArray())
                Assert.Matches("過去未収変更 +800\)", text)
                Assert.Matches("過去未収変更\[売掛\] +160\)", text)
            End Using
        Finally
            M_SYSF_TB(139) = kept
        End Try
        Assert.Contains(MySQL_SQLGYO_TB.Take(MySQL_SQLGYO_CNT), Function(x) x.EndsWith(", 1410, 614, 2, 700)"))
    End Sub

    ' The 中分類 report of a middle category sold for 1,200,000: its line and the total print.
    <Fact>
    Public Sub MiddleCategoryReport_PrintsAnAmountOfSevenDigits()
        Register("20310616", 6)
        Exec("INSERT INTO M_ITEM (D0010, D0020, D0050, D0075, D0076, D0090) VALUES ('4900000616001', '高額品', 1200000, 616, 1, '000')")
        Exec("INSERT INTO M_BRU2 (D0010, D0020, D0030) VALUES (616, 1, '中分類６１６')")
        Sale("20310616", 6, 1, 1200000, 0, "4900000616001")
        Exec("UPDATE D_UMEI SET D0270 = D0240 WHERE D0010 = '20310616' AND D0020 = 6")
        MAKE_RECEIPT_KIRIKAE()          'the receipt layout, as frm00MAIN_Load sets it
        SYS_TENKEN_KUBUN = 1 : SYS_TENKEN_PRINT = 1
        Assert.True(TENKEN_REPORT_SYUKEI_CHUBUN("", "20310616", "", "含まない", 0, 0))
        TENKEN_REPORT_CHUBUN("0", 0)
        Dim lines As String = String.Join("|", PRT_DATA.Take(PRT_DATA_COUNT).Select(Function(x) x.PRTTXT))
        Assert.Matches("1 中分類６１６ +1 1,200,000\|", lines)
        Assert.Matches("合計 +1 +1,200,000", lines)
    End Sub

    ' frm58 as the menu opens it for a report (Load lays out its choices), then the report's 集計.
    Private Shared Function Report(ByVal mode As String) As frm58月間実績帳票
        SYS_PRINT_MODE = mode
        Dim r As New frm58月間実績帳票
        r.Show()
        Return r
    End Function

    ' The row of PRT_PRTDATA whose column c holds v.
    Private Shared Function Row(ByVal c As Integer, ByVal v As String) As Integer
        Return Enumerable.Range(0, PRT_PRTDATA_CNT).First(Function(x) PRT_PRTDATA(x, c) = v)
    End Function

    ' The 月間実績管理 menu's sales and OTC reports on an item sale of August, its purchase and points.
    <Fact>
    Public Sub MonthlyReports_TotalTheMonthsItemSale()
        Dim jan As String = ItemSale(75, "20310805", 75, "月報部門")
        Exec("INSERT INTO M_SIRE (D0010, D0020) VALUES (75, '仕入先７５')")
        Exec("INSERT INTO D_SIRE (D0010, D0020, D0030, D0040, D0060, D0070, D0130) VALUES (875, '2031/08/03', 10, 75, 75, 3000, '20310803')")
        Exec("INSERT INTO D_SMEI (D0010, D0020, D0030, D0050, D0060) VALUES (875, 1, '" & jan & "', 6, 500)")
        Exec("INSERT INTO M_PMST (D0010, D0020, D0120) VALUES ('7500001', '会員　七五', 100)")
        Exec("INSERT INTO D_UPNT (D0010, D0020, D0030, D0040, D0050, D0060, D0070) VALUES ('20310805', 75, 1, '2', '', 8, '7500001'), ('20310806', 75, 2, '2', '', 5, '7500001')")
        Dim r As frm58月間実績帳票 = Report("売上仕入月報")
        SYS_PRINT_SDATE = "20310801" : SYS_PRINT_EDATE = "20310831"
        Assert.Equal(0, r.売上仕入月報_集計("20310801", "20310831"))
        Dim u As PRT_URISHI_REC = PRT_URISHI.First(Function(x) x.BUMN = 75)
        Assert.Equal({800, 3000}, {u.URI1, u.SHI1})
        ' An empty end day asks for the start day alone: the sale of the 5th, not the purchase of the 3rd.
        Assert.Equal(0, r.売上仕入月報_集計("20310805", ""))
        u = PRT_URISHI.First(Function(x) x.BUMN = 75)
        Assert.Equal({800, 0}, {u.URI1, u.SHI1})
        r.Close()
        r = Report("売上入金管理表")
        Assert.Equal(0, r.売上入金管理表_集計("20310801", "20310831"))
        For Each c As String In {"月報部門", "【入金】現金"}
            Assert.Equal("880", PRT_PRTDATA(4, Array.FindIndex(PRT_RETSU, Function(x) x.RNAME = c)))
        Next
        r.Close()
        r = Report("ポイント実績表")
        r.txtDATE1.Value = #2031/08/05# : r.txtDATE2.Value = #2031/08/06#
        Assert.Equal(0, r.ポイント実績表_集計("20310805", "20310806", False))
        Assert.Equal("13", PRT_PRTDATA(Row(0, "7500001"), 6))
        r.Close()
        r = Report("ＯＴＣ月別売上")
        r.radALL.Checked = True
        Assert.Equal(0, r.ＯＴＣ月別売上_集計("20310801", "20310831"))
        Assert.Equal("800", PRT_PRTDATA(Row(0, jan), 3))
        r.Close()
        r = Report("ＯＴＣ仕入先別集計表")
        Assert.Equal(0, r.ＯＴＣ仕入先別集計表_集計("20310801", "20310831"))
        Dim i As Integer = Row(1, jan)
        Assert.Equal({"1", "6", "3,000"}, {PRT_PRTDATA(i, 3), PRT_PRTDATA(i, 5), PRT_PRTDATA(i, 6)})
        r.Close()
        r = Report("ＯＴＣ値引管理表")
        Assert.Equal(0, r.ＯＴＣ値引管理表_集計("20310801", "20310831", 0))
        i = Row(0, jan)
        Assert.Equal({"800", "200"}, {PRT_PRTDATA(i, 5), PRT_PRTDATA(i, 12)})
        r.Close()
    End Sub

    ' ポイント実績表 of more members than the 3,001 rows that its list starts with lists them all.
    <Fact>
    Public Sub PointList_ListsMoreMembersThanItsFirstRows()
        IxneVikFixture.Init()
        Exec("INSERT INTO M_PMST (D0010, D0020, D0120) VALUES " & String.Join(", ", Enumerable.Range(1, 3100).Select(Function(i) "('76" & i.ToString("00000") & "', '会員', " & i & ")")))
        Dim r As frm58月間実績帳票 = Report("ポイント実績表")
        Assert.Equal(0, r.ポイント実績表_集計("20310805", "20310806", False))
        Assert.Equal("3,100", PRT_PRTDATA(Row(0, "7603100"), 5))
        r.Close()
    End Sub

    ' 売上入金管理表 with 16 departments and one transaction type on a day: the transaction's column is
    ' the 21st (index 20) and holds the day's 1,600.
    <Fact>
    Public Sub SalesPaymentsReport_FillsTheTwentyFirstColumn()
        IxneVikFixture.Init()
        For b As Integer = 761 To 776
            Exec("INSERT INTO M_BUMN (D0010, D0020, D0030) VALUES (" & b & ", 1, '部門" & b & "')")
            Exec("INSERT INTO D_UMX2 (D0010, D0050, D0060, D0100) VALUES ('20320305', 1, " & b & ", 100)")
        Next
        Dim r As frm58月間実績帳票 = Report("売上入金管理表")
        Assert.Equal(0, r.売上入金管理表_集計("20320301", "20320331"))
        Assert.Equal({"1,600", "1,600"}, {PRT_PRTDATA(4, 20), PRT_PRTDATA(4, 21)})
        r.Close()
    End Sub

    ' The 月間実績管理 menu's dispensing reports on two prescriptions of July 2031 (DM_RZPT).
    <Fact>
    Public Sub DispensingReports_CountTheMonthsPrescriptions()
        IxneVikFixture.Init()
        Exec("INSERT INTO DM_KNJA (D0010, D0030, D0040) VALUES (9701, '患者　七', '1'), (9702, '患者　八', '2')")
        Exec("INSERT INTO M_YAKU (D0010, D0020) VALUES ('97', '薬剤師　九')")
        Exec("INSERT INTO M_IKKN (D0010, D0020) VALUES ('9701', '医院　七')")
        Exec("INSERT INTO DM_RZPT (D0010, D0020, D0030, D0040, D0060, D0070, D0080, D0090, D0100, D0110, D0120, D0121, D0122, D0130, D0140, D1010, D1030, D1050, D1070) VALUES " &
             "(9701, '970001', '1', '1', '20310702', '20310702', 0, 0, 300, 700, 0, 0, 0, 0, 0, 10, 45, '9701', '97'), " &
             "(9702, '970002', '2', '2', '20310702', '20310702', 0, 0, 500, 1500, 0, 0, 0, 0, 0, 15, 70, '9701', '97')")
        Dim r As New frm58月間実績帳票
        Dim line As Func(Of Integer, String) = Function(i) HOUSYU_SYUKEI(i).M0030 & " " & HOUSYU_SYUKEI(i).M0050 & " " & HOUSYU_SYUKEI(i).M0110
        Assert.Equal(0, r.日別調剤報酬実績_集計("2031年07月"))
        Assert.Equal("    2031/07/02(水) 2 3000", line(0))
        Assert.Equal(0, r.保険種別別実績_集計("2031年07月", "2031年07月"))
        Assert.Equal({"1: 医保or公費 1 1000", "2: 国保 1 2000"}, {line(0), line(1)})
        Assert.Equal(0, r.薬剤師別実績_集計("2031年07月", "2031年07月"))
        Assert.Equal("薬剤師　九 2 3000", line(0))
        Assert.Equal(0, r.医療機関別実績_集計("2031年07月", "2031年07月"))
        Assert.Equal("医院　七 2 3000", line(0))
        Assert.Equal(0, r.時間帯別実績_集計("2031年07月", "2031年07月"))
        Assert.Equal({1, 1, 2}, {JIKANTAI_SYUKEI(1, 2), JIKANTAI_SYUKEI(1, 7), JIKANTAI_SYUKEI(1, 13)})
        Assert.Equal(0, r.年齢別性別受付状況_集計("2031年07月", "2031年07月"))
        Assert.Equal({1, 1, 2}, {SEI_NENREI_SYUKEI(0, 4), SEI_NENREI_SYUKEI(1, 6), SEI_NENREI_SYUKEI(2, 8)})
    End Sub

    ' 時間帯別実績 of store 1 (user ID 10001) before its one-time pass has filled the hour (D1010) of the
    ' prescriptions of 2022/03/25 to 04/14 from their reception time (D0225): a prescription of those days without
    ' a reception time makes the report fail (1), so the screen stops with its error instead of printing the counts.
    <Fact>
    Public Sub HourBandReport_FailsOnAPrescriptionWithoutReceptionTime()
        IxneVikFixture.Init()
        Dim kept As String() = {SYS_USERID, M_SYSF_TB(42).PARA1}
        SYS_USERID = "10001" : M_SYSF_TB(42).PARA1 = ""
        Exec("INSERT INTO DM_RZPT (D0010, D0020, D0030, D0060, D0225, D1050, D1070) VALUES (9711, '971101', '1', '20220401', '', '9701', '97')")
        Try
            Assert.Equal(1, New frm58月間実績帳票().時間帯別実績_集計("2022年04月", "2022年04月"))
        Finally
            Exec("DELETE FROM DM_RZPT WHERE D0010 = 9711")
            SYS_USERID = kept(0) : M_SYSF_TB(42).PARA1 = kept(1)
        End Try
    End Sub

    ' The レジ点検・精算 menu's lists as its keys open them (frm00MAIN F10, F9, F15) and PrintDataSyukei
    ' totals them for the day: the cashless list (slot 75 "": 集計２), the sales on account of the chosen
    ' facility and the patients' sales in reception order (time before register).
    <Fact>
    Public Sub RegisterMenuLists_TotalTheDaysCashlessOnAccountAndPatientSales()
        Register("20310905", 80)
        SYS_PRINT_AUTO = False
        Sale("20310905", 80, 1, 1500, 9301)
        Sale("20310905", 77, 2, 700, 9302)
        Exec("INSERT INTO D_VCAT (D0010, D0020, D0030, D0040, D0050, D0055, D0090, D0100) VALUES ('20310905', 80, 1, 'クレジット', 'VISA', '売上', 1500, '654321')")
        Exec("INSERT INTO M_SSET (D0010, D0020, D0090) VALUES (905, '施設９０５', '月末'), (906, '施設９０６', '月末')")
        Exec("INSERT INTO D_URIF (D0010, D0020, D0030, D0040, D0050, D0080, D0090, D0440, D1010, D1020) VALUES ('20310905', 77, 3, '20310905', '103', '0', 0, 2200, 905, 9302), ('20310905', 77, 4, '20310905', '104', '0', 0, 300, 906, 9303)")
        Exec("INSERT INTO D_UMEI (D0010, D0020, D0030, D0040, D0050, D0070, D0080, D0270, D1000, D1010, D1020, D1050) VALUES ('20310905', 77, 3, 1, 61, '調剤一部負担金', 1, 2200, '', 905, 9302, ''), ('20310905', 77, 4, 1, 61, '調剤一部負担金', 1, 300, '', 906, 9303, '')")
        Dim r As frm58月間実績帳票 = Report("キャッシュレス一覧")
        Assert.True(CBool(Run(r, "PrintDataSyukei")))
        Assert.Equal({"1,500", "1,500"}, {PRT_PRTDATA(0, 5), PRT_PRTDATA(1, 5)})
        r.Close()
        r = Report("売掛金一覧")
        r.cmbSHISETSU.SelectedItem = "905 施設９０５"
        Assert.True(CBool(Run(r, "PrintDataSyukei")))
        Assert.Equal(2, PRT_PRTDATA_CNT)
        Assert.Equal({"905", "9302", "2,200", "2,200"}, {PRT_PRTDATA(0, 0), PRT_PRTDATA(0, 3), PRT_PRTDATA(0, 6), PRT_PRTDATA(1, 6)})
        r.Close()
        r = Report("受付順患者一覧")
        Assert.True(CBool(Run(r, "PrintDataSyukei")))
        Assert.Equal({"80", "77", "4,700"}, {PRT_PRTDATA(0, 3), PRT_PRTDATA(1, 3), PRT_PRTDATA(4, 7)})
        r.Close()
    End Sub

    ' The 月間実績管理 menu's ＯＴＣ管理表 printed to the REPORT queue: the 36 items bought in September
    ' are 36 lines, 35 to a landscape A4 page.
    <Fact>
    Public Sub OtcManagement_PrintsItsLinesOnLandscapePages()
        IxneVikFixture.Init()
        Dim jan As Func(Of Integer, String) = Function(i) "49000009" & i.ToString("00000")
        Exec("INSERT INTO M_ITEM (D0010, D0020, D0050, D0090, D0150) VALUES " & String.Join(", ", Enumerable.Range(1, 36).Select(Function(i) "('" & jan(i) & "', '品', 100, '0000', '909')")))
        Exec("INSERT INTO D_SIRE (D0010, D0020, D0030, D0040) VALUES (909, '2031/09/10', 10, 909)")
        Exec("INSERT INTO D_SMEI (D0010, D0020, D0030, D0050, D0060) VALUES " & String.Join(", ", Enumerable.Range(1, 36).Select(Function(i) "(909, " & i & ", '" & jan(i) & "', 1, 60)")))
        Sale("20310910", 79, 1, 100, 0, jan(1))
        Dim kept As M_SYSF_REC() = {M_SYSF_TB(71), M_SYSF_TB(82)}
        M_SYSF_TB(71).PARA1 = "REPORT" : M_SYSF_TB(82).PARA1 = "2031/09/01"     '帳票プリンタ、ＯＴＣ在庫開始日
        Dim ps As String = Path.Combine(IxneVikFixture.RunFolder, "otc909.ps")
        File.Delete(ps)
        Try
            Dim r As frm58月間実績帳票 = Report("ＯＴＣ管理表")
            r.cmbYYMM1.SelectedItem = "2031年09月"
            r.PrintDocument1.PrinterSettings.PrintToFile = True
            r.PrintDocument1.PrinterSettings.PrintFileName = ps
            Run(r, "btnPRINT_Click", r, EventArgs.Empty)
            r.Close()
        Finally
            M_SYSF_TB(71) = kept(0) : M_SYSF_TB(82) = kept(1)
        End Try
        Assert.Equal(36, PRT_PRTDATA_CNT)
        Dim text As String = File.ReadAllText(ps)
        Assert.Contains("%%Pages: 2", text)
        ' Page 2 (line 36) in the routine's landscape frame: rules from x 50 to 1120, the bottom one at 755 (1/100 in).
        Assert.Matches("%%Page: 2 2\s+%%BeginPageSetup\s+%%PageMedia: 297x210mm\s+%%PageBoundingBox: 36 49 808 ", text)
    End Sub
    ' 月間実績管理's 売上仕入月報 and ＯＴＣ月別売上 printed to the REPORT queue for November 2031: an item sale in
    ' the last OTC department (8 菓子・食料品), its purchase and the month's stock of 管理予算 (M_YSAN).
    <Fact>
    Public Sub MonthlyReports_PrintTheMonthsSalesPurchasesAndStock()
        IxneVikFixture.Init()
        Dim jan As String = "4900000811001"
        Exec("INSERT INTO M_ITEM (D0010, D0020, D0050, D0070, D0090, D0100, D0110) VALUES ('" & jan & "', '菓子', 500, 8, '0000', '20000101', '29991231')")
        Exec("INSERT INTO D_URIF (D0010, D0020, D0025, D0030, D0040, D0050, D0060, D0080, D0090, D0100, D0440, D1020) VALUES ('20311120', 81, 0, 1, '20311120', '101', '0', '0', 0, '1', 540, 0)")
        Exec("INSERT INTO D_UMEI (D0010, D0020, D0030, D0040, D0050, D0060, D0070, D0080, D0100, D0240, D0270, D1000, D1020) VALUES ('20311120', 81, 1, 1, 8, '" & jan & "', '菓子', 1, 500, 500, 540, '', 0)")
        Exec("INSERT INTO D_SIRE (D0010, D0020, D0030, D0040, D0060, D0070, D0130) VALUES (811, '2031/11/10', 10, 0, 8, 300, '20311110')")
        Exec("INSERT INTO M_YSAN (D0010, D0020, D0030, D0130) VALUES (2031, 11, '2031/11', 7000)")
        For Each mode As String In {"売上仕入月報", "ＯＴＣ月別売上"}
            Dim ps As String = Path.Combine(IxneVikFixture.RunFolder, "monthly" & mode.Length & ".ps")
            File.Delete(ps)
            Dim r As frm58月間実績帳票 = Report(mode)
            r.cmbYYMM1.SelectedItem = "2031年11月"
            r.PrintDocument1.PrinterSettings.PrintToFile = True
            r.PrintDocument1.PrinterSettings.PrintFileName = ps
            Run(r, "btnPRINT_Click", r, EventArgs.Empty)
            r.Close()
            Assert.Contains("%%Pages: 1", File.ReadAllText(ps))
        Next
        Assert.Equal("500", PRT_PRTDATA(Row(0, jan), 3))
        ' The 合計 row of 売上仕入月報 as its page drew it: sales, purchases, the month's stock.
        Assert.Equal({500, 300, 7000}, {PRT_URISHI_ZEN.URI1, PRT_URISHI_ZEN.SHI1, PRT_URISHI_ZEN.ZAI1})
    End Sub

    ' 月間実績管理's 現金出納帳 for March 2032 with a carry-over of 10,000: two receipts of one account on one
    ' day, the second with its tax part (D0095), are one line of 3,200, and the month kept in D_KURI counts it.
    <Fact>
    Public Sub CashBook_KeepsTheTaxOfAnAccountsSecondEntryOfTheDay()
        IxneVikFixture.Init()
        Exec("INSERT INTO D_NIPO (D0010, D0015, D0020, D0025, D0030, D0080, D0090, D0095, D0150) VALUES ('20320305', 1, 1, 0, 401, '雑収入', 1000, 0, ''), ('20320305', 1, 1, 1, 401, '雑収入', 2000, 200, '')")
        Dim r As frm58月間実績帳票 = Report("現金出納帳")
        r.cmbYYMM1.SelectedItem = "2032年03月"
        r.txtKURIKOSHI.Text = "10000"
        Assert.True(CBool(Run(r, "PrintDataSyukei")))
        r.Close()
        Assert.Equal({"3,200", "13,200"}, {PRT_PRTDATA(1, 3), PRT_PRTDATA(1, 5)})
        Assert.Equal(3200, CInt(Scalar("SELECT D0040 FROM D_KURI WHERE D0010 = '203203'")))
    End Sub

    ' The 現金出納帳 of April 2032: a payment whose 摘要 takes a line of its own (over 40 bytes) still gets its
    ' balance, and the month's balance is kept in D_KURI.
    <Fact>
    Public Sub CashBook_BalancesAnEntryWithALongDescription()
        IxneVikFixture.Init()
        Exec("INSERT INTO D_NIPO (D0010, D0015, D0020, D0025, D0030, D0080, D0090, D0095, D0150) VALUES ('20320405', 2, 2, 0, 402, '消耗品費', 500, 0, '" & New String("文"c, 21) & "')")
        Dim r As frm58月間実績帳票 = Report("現金出納帳")
        r.cmbYYMM1.SelectedItem = "2032年04月"
        r.txtKURIKOSHI.Text = "10000"
        Assert.True(CBool(Run(r, "PrintDataSyukei")))
        r.Close()
        Assert.Equal({"500", "9,500"}, {PRT_PRTDATA(2, 4), PRT_PRTDATA(2, 5)})
        Assert.Equal(9500, CInt(Scalar("SELECT D0060 FROM D_KURI WHERE D0010 = '203204'")))
    End Sub

    ' 月間実績管理's ＯＴＣ月別売上 (all departments): an item sold in January 2033 under two departments has
    ' one January figure, the whole 900, as its total has.
    <Fact>
    Public Sub OtcMonthlySales_ShowTheMonthOfAnItemSoldUnderTwoDepartments()
        IxneVikFixture.Init()
        Dim jan As String = "4900000330101"
        Exec("INSERT INTO M_ITEM (D0010, D0020, D0050, D0070, D0090) VALUES ('" & jan & "', '二部門品', 300, 5, '0000')")
        Exec("INSERT INTO D_UMEI (D0010, D0020, D0030, D0040, D0050, D0060, D0070, D0080, D0240, D0270) VALUES " &
             "('20330110', 82, 1, 1, 5, '" & jan & "', '二部門品', 1, 300, 300), ('20330111', 82, 2, 1, 6, '" & jan & "', '二部門品', 2, 600, 600)")
        Dim r As frm58月間実績帳票 = Report("ＯＴＣ月別売上")
        r.radALL.Checked = True
        Assert.Equal(0, r.ＯＴＣ月別売上_集計("20330101", "20331231"))
        r.Close()
        Dim i As Integer = Row(0, jan)
        Assert.Equal({"900", "900"}, {PRT_PRTDATA(i, 2), PRT_PRTDATA(i, 3)})
    End Sub

    ' 月間実績管理's ＯＴＣ値引管理表 for February 2033: an item sold at 1,000 and, discounted, at 800 shows its
    ' discount on the 800 line only.
    <Fact>
    Public Sub OtcDiscounts_StayOnThePriceTheyWereGivenAt()
        IxneVikFixture.Init()
        Dim jan As String = "4900000330201"
        Exec("INSERT INTO D_URIF (D0010, D0020, D0025, D0030, D0040, D0050, D0060, D0080, D0090, D0100, D0440, D1020) VALUES ('20330205', 83, 0, 1, '20330205', '101', '0', '0', 0, '1', 1000, 0), ('20330205', 83, 0, 2, '20330205', '102', '0', '0', 0, '1', 800, 0)")
        Exec("INSERT INTO D_UMEI (D0010, D0020, D0030, D0040, D0050, D0060, D0070, D0080, D0090, D0100, D0170, D0180, D0240) VALUES " &
             "('20330205', 83, 1, 1, 5, '" & jan & "', '値引品', 1, 1000, 500, 0, 0, 1000), ('20330205', 83, 2, 1, 5, '" & jan & "', '値引品', 1, 800, 500, 1, 200, 800)")
        Dim r As frm58月間実績帳票 = Report("ＯＴＣ値引管理表")
        Assert.Equal(0, r.ＯＴＣ値引管理表_集計("20330201", "20330228", 0))
        r.Close()
        Dim lines As Integer() = Enumerable.Range(0, PRT_PRTDATA_CNT).Where(Function(x) PRT_PRTDATA(x, 0) = jan).ToArray()
        Assert.Equal(2, lines.Length)
        Dim full As Integer = lines.First(Function(x) PRT_PRTDATA(x, 2) = "1,000")
        Dim cut As Integer = lines.First(Function(x) PRT_PRTDATA(x, 2) = "800")
        Assert.True(String.IsNullOrEmpty(PRT_PRTDATA(full, 10)))
        Assert.Equal({"1", "800"}, {PRT_PRTDATA(cut, 10), PRT_PRTDATA(cut, 11)})
    End Sub

    ' 月間実績管理's ＯＴＣ仕入先別集計表 for March 2033: an item bought from its own supplier and from another
    ' one is one line with both purchases (5 pieces, 500) and its one sale.
    <Fact>
    Public Sub OtcBySupplier_ListsAnItemBoughtFromTwoSuppliersOnce()
        IxneVikFixture.Init()
        Dim jan As String = "4900000330301"
        Exec("INSERT INTO M_SIRE (D0010, D0020) VALUES (850, '仕入先八五〇'), (851, '仕入先八五一')")
        Exec("INSERT INTO M_ITEM (D0010, D0020, D0040, D0050, D0090, D0150) VALUES ('" & jan & "', '二社品', 'ﾆｼｬﾋﾝ', 200, '0000', '850')")
        Exec("INSERT INTO D_SIRE (D0010, D0020, D0030, D0040) VALUES (8501, '2033/03/10', 10, 850), (8511, '2033/03/12', 10, 851)")
        Exec("INSERT INTO D_SMEI (D0010, D0020, D0030, D0050, D0060) VALUES (8501, 1, '" & jan & "', 2, 100), (8511, 1, '" & jan & "', 3, 100)")
        Sale("20330315", 84, 1, 200, 0, jan)
        Dim r As frm58月間実績帳票 = Report("ＯＴＣ仕入先別集計表")
        Assert.Equal(0, r.ＯＴＣ仕入先別集計表_集計("20330301", "20330331"))
        r.Close()
        Assert.Equal(1, Enumerable.Range(0, PRT_PRTDATA_CNT).Count(Function(x) PRT_PRTDATA(x, 1) = jan))
        Dim i As Integer = Row(1, jan)
        Assert.Equal({"1", "5", "500"}, {PRT_PRTDATA(i, 3), PRT_PRTDATA(i, 5), PRT_PRTDATA(i, 6)})
    End Sub

    ' 月間実績管理's 売上仕入月報 for July 2033 printed twice to the REPORT queue (as after a preview), a 調剤
    ' department (group 1) listed before the OTC ones: each time the 合計 row holds last year's sales and
    ' purchases of the departments once, and the month's stock of both groups (管理予算 1,000 and 7,000) once.
    <Fact>
    Public Sub SalesPurchaseMonthly_PrintsTheSameTotalsEachTime()
        IxneVikFixture.Init()
        Exec("INSERT INTO D_URIF (D0010, D0020, D0025, D0030, D0040, D0050, D0060, D0080, D0090, D0100, D0440, D1020) VALUES ('20330720', 85, 0, 1, '20330720', '101', '0', '0', 0, '1', 500, 0), ('20320720', 85, 0, 1, '20320720', '101', '0', '0', 0, '1', 400, 0)")
        Exec("INSERT INTO D_UMEI (D0010, D0020, D0030, D0040, D0050, D0060, D0070, D0080, D0240) VALUES ('20330720', 85, 1, 1, 8, '', '菓子', 1, 500), ('20320720', 85, 1, 1, 8, '', '菓子', 1, 400)")
        Exec("INSERT INTO D_SIRE (D0010, D0020, D0030, D0040, D0060, D0070, D0130) VALUES (8520, '2032/07/10', 10, 0, 8, 300, '20320710')")
        Exec("INSERT INTO M_BUMN (D0010, D0020, D0030, D0050, D0060, D0070) VALUES (2, 1, '調剤２', '0', '0', 10)")
        Exec("INSERT INTO M_YSAN (D0010, D0020, D0030, D0120, D0130) VALUES (2033, 7, '2033/07', 1000, 7000)")
        Dim kept As M_SYSF_REC = M_SYSF_TB(71)
        M_SYSF_TB(71).PARA1 = "REPORT"
        Try
            Dim r As frm58月間実績帳票 = Report("売上仕入月報")
            r.cmbYYMM1.SelectedItem = "2033年07月"
            r.PrintDocument1.PrinterSettings.PrintToFile = True
            For n As Integer = 1 To 2
                r.PrintDocument1.PrinterSettings.PrintFileName = Path.Combine(IxneVikFixture.RunFolder, "urishi" & n & ".ps")
                Run(r, "btnPRINT_Click", r, EventArgs.Empty)
                Dim rows As PRT_URISHI_REC() = PRT_URISHI.Take(PRT_PRTDATA_CNT).ToArray()
                Assert.Equal({rows.Sum(Function(x) x.URI2), rows.Sum(Function(x) x.SHI2), 8000}, {PRT_URISHI_ZEN.URI2, PRT_URISHI_ZEN.SHI2, PRT_URISHI_ZEN.ZAI1})
            Next
            Assert.True(PRT_URISHI_ZEN.URI2 >= 400 AndAlso PRT_URISHI_ZEN.SHI2 >= 300)
            r.Close()
        Finally
            M_SYSF_TB(71) = kept
        End Try
    End Sub

    ' The pages a report of frm58 prints to the REPORT queue through its 印刷 button.
    Private Shared Function PrintedPages(ByVal r As frm58月間実績帳票) As Integer
        Dim pages As Integer = 0
        AddHandler r.PrintDocument1.PrintPage, Sub() pages += 1
        r.PrintDocument1.PrinterSettings.PrintToFile = True
        r.PrintDocument1.PrinterSettings.PrintFileName = Path.Combine(IxneVikFixture.RunFolder, "pages.ps")
        Run(r, "btnPRINT_Click", r, EventArgs.Empty)
        r.Close()
        Return pages
    End Function

    ' Reports of more lines than a page holds print every page: 売上仕入月報 with 45 more departments (35 lines
    ' to a page), 現金出納帳 of 60 entries and its two carry-over lines (53 to a page), ＱＲコード決済一覧 of 60 payments,
    ' 医療機関別実績 and 薬剤師別実績 of 40 institutions and pharmacists and the store total (35 to a page),
    ' 企画実績集計表 of two campaigns (a page each), ＯＴＣ仕入先別集計表 of all suppliers (a page or more each).
    <Fact>
    Public Sub LongReports_PrintEveryPage()
        IxneVikFixture.Init()
        Dim kept As M_SYSF_REC = M_SYSF_TB(71)
        M_SYSF_TB(71).PARA1 = "REPORT"
        Exec("INSERT INTO M_BUMN (D0010, D0020, D0030) VALUES " & String.Join(", ", Enumerable.Range(701, 45).Select(Function(i) "(" & i & ", 2, '部門" & i & "')")))
        Sale("20340720", 88, 1, 500, 0)
        Try
            Dim r As frm58月間実績帳票 = Report("売上仕入月報")
            r.cmbYYMM1.SelectedItem = "2034年07月"
            Assert.Equal(Math.Ceiling(Scalar("SELECT COUNT(*) FROM M_BUMN WHERE D0020 <> 0") / 35), PrintedPages(r))
            Exec("INSERT INTO D_UMEI (D0010, D0020, D0030, D0040, D0060, D0140) VALUES ('20340720', 88, 1, 2, '4900000347201', 'K1'), ('20340720', 88, 1, 3, '4900000347202', 'K2')")
            r = Report("企画実績集計表")
            r.txtDATE1.Value = #2034/07/20#
            Assert.Equal(2, PrintedPages(r))
            Exec("INSERT INTO M_ITEM (D0010, D0020, D0090, D0150) VALUES ('4900000347301', '仕入品１', '0000', '901'), ('4900000347302', '仕入品２', '0000', '902')")
            Dim pages As Integer = PrintedPages(Report("ＯＴＣ仕入先別集計表"))
            Assert.Equal(Enumerable.Range(0, PRT_PRTDATA_CNT).GroupBy(Function(x) PRT_PRTDATA(x, 8)).Sum(Function(g) (g.Count() + 52) \ 53), pages)
            Exec("INSERT INTO D_NIPO (D0010, D0015, D0020, D0025, D0030, D0080, D0090, D0095, D0150) VALUES " & String.Join(", ", Enumerable.Range(1, 60).Select(Function(i) "('203403" & (1 + i \ 3).ToString("00") & "', 1, 1, 0, " & (500 + i) & ", '雑収入', 100, 0, '')")))
            r = Report("現金出納帳")
            r.cmbYYMM1.SelectedItem = "2034年03月"
            Assert.Equal(2, PrintedPages(r))
            Register("20340405", 86)
            Exec("INSERT INTO D_URIF (D0010, D0020, D0030) VALUES " & String.Join(", ", Enumerable.Range(1, 60).Select(Function(i) "('20340405', 86, " & i & ")")))
            Exec("INSERT INTO D_QRPY (D0010, D0020, D0030, D0090) VALUES " & String.Join(", ", Enumerable.Range(1, 60).Select(Function(i) "('20340405', 86, " & i & ", 100)")))
            r = Report("ＱＲコード決済一覧")
            r.radTOUJITSU.Checked = True
            Assert.Equal(2, PrintedPages(r))
            Exec("INSERT INTO DM_RZPT (D0060, D1050, D1070) VALUES " & String.Join(", ", Enumerable.Range(1, 40).Select(Function(i) "('20340702', '98" & i.ToString("00") & "', '98" & i.ToString("00") & "')")))
            For Each mode As String In {"医療機関別実績", "薬剤師別実績"}
                r = Report(mode)
                r.cmbYYMM1.SelectedItem = "2034年07月" : r.cmbYYMM2.SelectedItem = "2034年07月"
                Assert.Equal(2, PrintedPages(r))
            Next
        Finally
            Exec("DELETE FROM M_BUMN WHERE D0010 BETWEEN 701 AND 745")
            Exec("DELETE FROM M_ITEM WHERE D0010 IN ('4900000347301', '4900000347302')")
            M_SYSF_TB(71) = kept
        End Try
    End Sub

    ' 月間実績管理's 未収金一覧 by month end (all slips): the list of a month end with an unpaid slip, then of
    ' one without any, which comes out empty instead of repeating the first.
    <Fact>
    Public Sub UnpaidList_OfAMonthEndWithoutSlipsIsEmpty()
        IxneVikFixture.Init()
        Dim with1 As Date = DateAdd(DateInterval.Month, -5, Now())
        Dim none As Date = DateAdd(DateInterval.Month, -6, Now())
        Exec("INSERT INTO D_KAIN (D0010, D0020, D0030, D0040, D0050, D0060, D0070, D0080, D0100, D0110) VALUES ('" & with1.ToString("yyyyMM") & "', '970501', 9705, '1', '" & with1.ToString("yyyyMM") & "05', 1, '1', 3000, 3000, '')")
        Dim r As frm58月間実績帳票 = Report("未収金一覧")
        r.radALL.Checked = True
        r.cmbYYMM_MATSU.SelectedItem = with1.ToString("yyyy年MM月") & "末"
        Assert.True(CBool(Run(r, "PrintDataSyukei")))
        Assert.Equal("3000", PRT_PRTDATA(Row(1, "9705"), 9))
        r.cmbYYMM_MATSU.SelectedItem = none.ToString("yyyy年MM月") & "末"
        Assert.True(CBool(Run(r, "PrintDataSyukei")))
        r.Close()
        Assert.Equal(0, PRT_PRTDATA_CNT)
    End Sub
End Class
