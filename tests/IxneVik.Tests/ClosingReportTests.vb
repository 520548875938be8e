' Issue 8: register check, closing, the レジ集計表 / monthly reports, the journal-entry export and the
' online payment list, on sales rows inserted for business days of 2031 (registers 81-89).
Imports System.Reflection

Public Class ClosingReportTests

    Private Shared Function Invoke(ByVal o As Object, ByVal name As String, ParamArray args() As Object) As Object
        Return o.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(o, args)
    End Function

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
        Invoke(f, "btnKAKUTEI_Click", f, EventArgs.Empty)
        Assert.Equal("KANRYO", SYS_SEISAN_KEKKA)
        Assert.True(D_UREG_GET("20310310", 81, "1"))
        Assert.Equal(Now.ToString("yyyyMMdd"), D_UREG.D0070)
    End Sub

    <Fact>
    Public Sub Closing_StampsTheRegisterAndItsReportTotalsTheSales()
        Register("20310311", 82)
        Open("20310311", 82)
        Sale("20310311", 82, 1, 1000, 0)
        Sale("20310311", 82, 2, 2500, 0)
        Dim f As New frm43点検精算_精算
        Assert.True(D_UREG_GET(SYS_EDATE, SYS_POS_NO, SYS_KAISETSU))
        Assert.True(f.SEISAN_DATE_UPDATE(1))
        Assert.True(OPEN_REGI_GET("20310311"))
        Assert.NotEqual("", OPEN_REGI_TB(0).D0070)
        ' The closing's 店舗会計明細 report (M_SYSF 149).
        Dim r As New frm58月間実績帳票
        Assert.Equal(0, r.店舗会計明細表_集計("20310311"))
        Assert.Equal(3, PRT_PRTDATA_CNT)
        Assert.Equal("3,500", PRT_PRTDATA(2, 8))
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
        Assert.Equal("9101", PRT_PRTDATA(0, 3))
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
        Exec("INSERT INTO D_SIRE (D0010, D0020, D0030, D0040) VALUES (817, '2031/04/10', 10, 803)")
        Exec("INSERT INTO D_SMEI (D0010, D0020, D0030, D0050, D0060) VALUES (817, 1, '4900000000817', 5, 600)")
        Dim r As New frm58月間実績帳票
        Assert.Equal(0, r.ＯＴＣ管理表_集計("20310401", "20310430", 0))
        Dim i As Integer = Enumerable.Range(0, PRT_PRTDATA_CNT).First(Function(x) PRT_PRTDATA(x, 1) = "4900000000817")
        Assert.Equal("803 仕入先丙", PRT_PRTDATA(i, 0))
        Assert.Equal({"2", "1,960", "5", "3,000"}, {PRT_PRTDATA(i, 4), PRT_PRTDATA(i, 5), PRT_PRTDATA(i, 6), PRT_PRTDATA(i, 7)})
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
            Assert.True(CBool(Invoke(f, "SHIWAKE_DATA_SAKUSEI", k, p)), k)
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

    ' The operator at the closing's dialogs: YES at the confirmation (frm92選択), OK at the message (frm91確認);
    ' closes the auto-printed report (frm58), which under Mono stays up after its Close within Load.
    Private Shared Function Cashier() As Timer
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each w As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   If TypeOf w Is frm92選択 AndAlso w.Visible Then DirectCast(w, frm92選択).btnYES.PerformClick()
                                   If (TypeOf w Is frm91確認 OrElse TypeOf w Is frm58月間実績帳票) AndAlso w.Visible Then w.Close()
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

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
        Dim t As Timer = Cashier()
        Try
            Dim f As New frm43点検精算_精算
            f.Show()
            f.btnSEISAN.PerformClick()
        Finally
            t.Dispose()
            M_SYSF_TB(71) = kept(0) : M_SYSF_TB(149) = kept(1) : M_SYSF_TB(200) = kept(2)
        End Try
        Assert.Equal("KANRYO", SYS_SEISAN_KEKKA)
        Assert.True(D_UREG_GET("20310520", 78, "1"))
        Assert.Equal(Now.ToString("yyyyMMdd"), D_UREG.D0070)
        Assert.Equal("1,100", PRT_PRTDATA(PRT_PRTDATA_CNT - 1, 8))
    End Sub

    <Fact>
    Public Sub DailyReport_ShowsTheDaysCashPositionAndSales()
        Dim s As frm10売上登録 = SalesTests.NewSale(89)
        SYS_EDATE = "20310421" : SYS_EDATE2 = "2031/04/21" : SYS_KAISETSU = 1
        Open("20310421", 89)
        SalesTests.Dept(79, "日報部門")
        Exec("DELETE FROM M_TORI WHERE D0010 = 1")
        Exec("INSERT INTO M_TORI (D0010, D0020) VALUES (1, '現金')")
        SalesTests.CashSale(s, 79, 800, 1000)
        Dim f As New frm45日報
        f.Show()
        f.timSTART.Enabled = False
        Invoke(f, "timSTART_Tick", f, EventArgs.Empty)
        Dim lv As ListView = f.lvwNIPOU
        Dim rows As String = String.Join("|", lv.Items.Cast(Of ListViewItem)().Select(Function(x) String.Join(";", x.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(y) y.Text))))
        Assert.Contains(";現金在高;つり銭準備金;10,000;", rows)
        Assert.Contains("880", rows)
        f.Close()
    End Sub
End Class
