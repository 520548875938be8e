' The handlers of the nine screens, each job through the form's own handlers.
Imports System.Reflection

Public Class HandlerTests

    Private Shared Sub Register(ByVal pos As Short)
        IxneVikFixture.Init()
        SYS_EDATE = "20300105"
        SYS_POS_NO = pos
        SYS_KAISETSU = 0
    End Sub

    <Fact>
    Public Sub ChangeFund_IsSavedAndReadBack()
        Register(71)
        Dim f As New frm04釣銭準備金登録
        f.Show()
        f.btnAllCLEAR.PerformClick()
        f.txtMAISU_1.Text = "2"
        f.txtMAISU_5.Text = "10"
        Raise(f, "btnKAKUTEI_Click")
        Assert.Equal("1", SYS_TSURISEN)
        Dim g As New frm04釣銭準備金登録
        g.Show()
        Assert.Equal("2", g.txtMAISU_1.Text)
        Assert.Equal("11,000", g.txtKINSYUKEI.Text)
        g.Close()
    End Sub

    <Fact>
    Public Sub ChangeFund_DrawerButtonKicksTheDrawerOfTheReceiptPrinter()
        Register(71)
        Dim f As New frm04釣銭準備金登録
        f.Show()
        f.btnDRAWER.PerformClick()
        Assert.EndsWith(" 07", File.ReadAllLines("CashDrawer_" & M_SYSF_TB(70).PARA1 & ".txt").Last())   ' the thermal printer's drawer code
        f.Close()
    End Sub

    <Fact>
    Public Sub ChangeFund_OpensTheRegister_AfterTheClosingOnTheNextDay()
        IxneVikFixture.Init()
        SYS_POS_NO = 90
        M_SYSF_TB(5).PARA3 = ""                             '営業カレンダーなし：翌営業日は翌日
        EIGYOU_DATE_SYUTOKU()
        Dim f As New frm04釣銭準備金登録
        f.Show()
        Raise(f, "btnKAKUTEI_Click")
        Dim g As New frm43点検精算_精算
        g.Show()
        Assert.Equal("未登録", g.lblARIDAKA.Text)          '開設あり、現金在高は未入力
        g.Dispose()
        MSTDB.Execute("UPDATE D_UREG SET D0070 = '" & Now.ToString("yyyyMMdd") & "' WHERE D0020 = 90")   '精算済
        EIGYOU_DATE_SYUTOKU()
        Assert.Equal("990", SYS_EDATE_JYOTAI)
        f = New frm04釣銭準備金登録
        f.Show()
        Raise(f, "btnKAKUTEI_Click")
        EIGYOU_DATE_SYUTOKU()
        Assert.Equal("991", SYS_EDATE_JYOTAI)                '翌営業日で開設中
        Assert.Equal(Now.ToString("yyyyMMdd"), D_UREG.D0030)
        ' １日複数回点検：レジチェック後の開設は当日の次の開設
        M_SYSF_TB(3).PARA2 = "1"
        MSTDB.Execute("UPDATE D_UREG SET D0070 = '" & Now.ToString("yyyyMMdd") & "' WHERE D0020 = 90")
        f = New frm04釣銭準備金登録
        f.Show()
        Raise(f, "btnKAKUTEI_Click")
        M_SYSF_TB(3).PARA2 = ""
        Assert.True(D_UREG_GET(SYS_EDATE, 90, "1"))
        Assert.Equal("", D_UREG.D0070)
    End Sub

    <Fact>
    Public Sub CashCount_TotalsAndIsSaved()
        Register(72)
        Dim f As New Frm41点検精算_現金在高
        f.Show()
        f.timSTART.Enabled = False
        Raise(f, "timSTART_Tick")
        f.txtMAI201.Text = "1"
        f.txtMAI206.Text = "3"
        f.txtMAI301.Text = "1"
        Assert.Equal("10,300", f.txtGOUKEI1.Text)
        Assert.Equal("300", f.lblKURIKOSHI.Text)
        Raise(f, "btnKAKUTEI_Click")
        Assert.True(D_UREG_GET(SYS_EDATE, 72, "0"))
        Assert.Equal(10300, D_UREG.D0100)
        Assert.Equal("1,0,0,0,0,3,0,0,0,0", D_UREG.D0105)
        Assert.Equal(10000, D_UREG.D0110)
        Assert.Equal(300, D_UREG.D0120)
    End Sub

    <Fact>
    Public Sub Calendar_PagesMonths()
        IxneVikFixture.Init()
        SYS_CALENDAR_MSG = SYS_CALENDAR_MSG4
        SYS_CALENDAR_FROM = "20300101"
        SYS_CALENDAR_TO = "20300331"
        SYS_CALEN_DATE = "20300215"
        Dim f As New frm48日報_カレンダ
        f.Show()
        Assert.Equal("2030年02月", f.lblNENGETSU.Text)
        f.btnNEXT.PerformClick()
        Assert.Equal("2030年03月", f.lblNENGETSU.Text)
        f.btnNEXT.PerformClick()
        Assert.Equal("2030年03月", f.lblNENGETSU.Text)
        f.btnBACK.PerformClick()
        f.btnBACK.PerformClick()
        Assert.Equal("2030年01月", f.lblNENGETSU.Text)
        ' 2030-01-01 is a Tuesday: the cell of the first Tuesday holds day 1; picking it closes.
        Assert.Equal("1", f.lblDATE02.Text)
        Run(f, "DATE_Click", f.lblDATE02, EventArgs.Empty)
        Assert.Equal("20300101", SYS_CALEN_DATE)
    End Sub

    <Fact>
    Public Sub UnpaidReason_IsSaved()
        IxneVikFixture.Init()
        SYS_EDATE = "20300611"
        MSTDB.Execute("INSERT INTO DM_KNJA (D0010, D0030) VALUES (9044, '未収　太郎')")
        MSTDB.Execute("INSERT INTO DM_RZPT (D0010, D0020, D0060, D0065, D1120) VALUES (9044, 'SY9044', '20300611', 7, '')")
        MSTDB.Execute("INSERT INTO D_KAIM (D0010, D0030, D0050, D0070, D0110) VALUES ('20300611', 9044, 'SY9044', 3000, 1200)")
        Dim f As New frm44点検精算_未収理由
        f.Show()
        Assert.Equal("未収　太郎", f.lblKANJYA01.Text)
        Assert.Equal("1,200", f.lblMISKIN01.Text)
        f.cmbUPD_MIRIYU.Text = "持ち合わせ不足"
        f.txtUPD_YOTEBI.Text = "20300620"
        Raise(f, "btnKAKUTEI_Click")
        Dim rs As ADODB.Recordset = MSTDB.Execute("SELECT D1120, D1130 FROM DM_RZPT WHERE D0010 = 9044")
        Assert.Equal("持ち合わせ不足", rs.Fields("D1120").Value)
        Assert.Equal("2030/06/20", rs.Fields("D1130").Value)
        rs.Close()
        ' Only unset reasons are listed, so the saved one leaves the list.
        Assert.Equal("", f.lblKANBAN01.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub UnpaidReasons_PageByTen()
        IxneVikFixture.Init()
        SYS_EDATE = "20300612"
        For n As Integer = 9101 To 9111
            MSTDB.Execute("INSERT INTO DM_KNJA (D0010, D0030) VALUES (" & n & ", '未収　" & n & "')")
            MSTDB.Execute("INSERT INTO DM_RZPT (D0010, D0020, D0060, D0065, D1120) VALUES (" & n & ", 'SY" & n & "', '20300612', 7, '')")
            MSTDB.Execute("INSERT INTO D_KAIM (D0010, D0030, D0050, D0070, D0110) VALUES ('20300612', " & n & ", 'SY" & n & "', 3000, 100)")
        Next
        Dim f As New frm44点検精算_未収理由
        f.Show()
        Assert.Equal("1/2", f.lblPAGE.Text)
        f.btnDOWN.PerformClick()
        Assert.Equal("2/2", f.lblPAGE.Text)
        Assert.NotEqual("", f.lblKANBAN01.Text)
        Assert.Equal("", f.lblKANBAN02.Text)
        f.btnUP.PerformClick()
        Assert.Equal("1/2", f.lblPAGE.Text)
        Assert.NotEqual("", f.lblKANBAN10.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub Receivables_FacilityBalanceIsRecomputed()
        IxneVikFixture.Init()
        MSTDB.Execute("INSERT INTO M_SSET (D0010, D0020, D0090, D0120) VALUES (960, '施設テスト', '月末', '0')")
        MSTDB.Execute("INSERT INTO D_URIF (D0010, D0020, D0030, D0080, D0085, D0090, D0095) VALUES ('20300120', 96, 1, '0', '0', 0, ''), ('20300125', 96, 2, '0', '0', 0, '')")
        MSTDB.Execute("INSERT INTO D_UMEI (D0010, D0020, D0030, D0050, D0080, D0270, D1010, D1040, D1050, D1060) VALUES ('20300120', 96, 1, 1, 1, 5000, 960, '20300131', '0', 0), ('20300125', 96, 2, 999, 0, 2000, 960, '20300131', '0', 0)")
        MSTDB.Execute("INSERT INTO D_KAKE (D0010, D0020, D0030, D0040, D0050) VALUES ('20291231', '2', 960, 0, 700)")
        Dim f As New frm60売掛_施設
        f.Show()
        Dim simeym As ComboBox = CType(f.GetType().GetProperty("cmbSIMEYM", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), ComboBox)
        f.cmbSIMEBI.SelectedItem = "月末"
        simeym.SelectedItem = "2030/01/31"
        Dim row As ListViewItem = f.lvwICHIRAN.Items.Cast(Of ListViewItem).First(Function(r) r.SubItems(1).Text = "960")
        Assert.Equal("3,000", row.SubItems(7).Text)
        Assert.Equal("700", row.SubItems(8).Text)
        ' A further payment: choosing the closing date again recomputes the balance.
        MSTDB.Execute("INSERT INTO D_URIF (D0010, D0020, D0030, D0080, D0085, D0090, D0095) VALUES ('20300128', 96, 3, '0', '0', 0, '')")
        MSTDB.Execute("INSERT INTO D_UMEI (D0010, D0020, D0030, D0050, D0080, D0270, D1010, D1040, D1050, D1060) VALUES ('20300128', 96, 3, 999, 0, 1000, 960, '20300131', '0', 0)")
        simeym.SelectedIndex = -1
        simeym.SelectedItem = "2030/01/31"
        row = f.lvwICHIRAN.Items.Cast(Of ListViewItem).First(Function(r) r.SubItems(1).Text = "960")
        Assert.Equal("2,000", row.SubItems(7).Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub BasicSettings_SaveAChangedOption()
        IxneVikFixture.Init()
        ' The seed's new shop as 基本設定 opens it (業態 as the start reads it), with the store name the save asks for.
        MSTDB.Execute("UPDATE M_SYSF SET D0040 = 'テスト薬局' WHERE D0010 = 2")
        M_SYSF_GETALL()
        SYS_GYOTAI = M_SYSF_TB(6).PARA1
        Dim f As New frm70MNT_KIHON
        f.Show()
        f.TabControl1.SelectedTab = f.TabPage13
        f.cmbSIWAKE.Text = KAIKEI_YAYOI
        Assert.True(f.Panel6.Visible)
        Raise(f, "btnUPDATE_Click")
        Assert.Equal("", f.lblERRMSG.Text)
        Dim rs As ADODB.Recordset = MSTDB.Execute("SELECT D0040 FROM M_SYSF WHERE D0010 = 113")
        Assert.Equal(KAIKEI_YAYOI, rs.Fields("D0040").Value)
        rs.Close()
        f.Close()
    End Sub

    ' 基本設定 with 営業切替時間 -1: the save stops at the 0～23 check and row 33 keeps its time.
    <Fact>
    Public Sub BasicSettings_RefuseANegativeSwitchHour()
        IxneVikFixture.Init()
        MSTDB.Execute("UPDATE M_SYSF SET D0040 = 'テスト薬局' WHERE D0010 = 2")
        M_SYSF_GETALL()
        SYS_GYOTAI = M_SYSF_TB(6).PARA1
        Dim kept As Object = Scalar("SELECT D0040 FROM M_SYSF WHERE D0010 = 33")
        Dim f As New frm70MNT_KIHON
        f.Show()
        f.txtKIRIKAE.Text = "-1"
        Raise(f, "btnUPDATE_Click")
        Assert.Equal("■営業切替時間は０～２３で設定してください。", f.lblERRMSG.Text)
        Assert.Equal(kept, Scalar("SELECT D0040 FROM M_SYSF WHERE D0010 = 33"))
        f.Close()
    End Sub

    ' 基本設定（子機）: PCの共有 set to 1 and saved is stored in row 57.
    <Fact>
    Public Sub ChildBasicSettings_StorePcSharing()
        IxneVikFixture.Init()
        Dim f As New frm70MNT_基本_子機
        f.Show()
        f.txtPC_KYOYU.Text = "1"
        Try
            Raise(f, "btnUPDATE_Click")
            Assert.Equal("1", Scalar("SELECT D0040 FROM M_SYSF WHERE D0010 = 57"))
        Finally
            MSTDB.Execute("UPDATE M_SYSF SET D0040 = '' WHERE D0010 = 57")
            M_SYSF_TB(57).PARA1 = ""
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub StockHistory_ListsAProductsMovements()
        IxneVikFixture.Init()
        Dim kisyu As String = M_SYSF_TB(83).PARA1
        M_SYSF_TB(83).PARA1 = "2021/04/01"
        MSTDB.Execute("INSERT INTO M_BUMN (D0010, D0030, D0070) VALUES (55, '在庫テスト', 10)")
        MSTDB.Execute("INSERT INTO M_ITEM (D0010, D0020, D0060, D0070, D0090) VALUES ('4900000005501', '在庫テスト品', 100, 55, '0000')")
        MSTDB.Execute("INSERT INTO D_ZMEI (D0010, D0020, D0030, D0040, D0050, D0060, D0070, D0100) VALUES " &
                      "('2021/04/01', '4900000005501', '2021/04/01', 0, 0, 10, 100, ''), " &
                      "('2021/04/01', '4900000005501', '2021/04/05', 1, 1, 5, 100, 'SIRE-55'), " &
                      "('2021/04/01', '4900000005501', '2021/04/06', 4, 0, -3, 100, ''), " &
                      "('2021/04/01', '4900000005501', '2021/04/07', 2, 1, -2, 100, 'IDO-55')")
        Try
            Dim f As New frm55在庫履歴
            f.Show()
            f.timSTART.Enabled = False
            Raise(f, "timSTART_Tick")
            Dim row As ListViewItem = f.lvwZaikoList.Items.Cast(Of ListViewItem).First(Function(r) r.Text = "4900000005501")
            ' The transfer to another store (kind 2 / 1, quantity -2, as frm54OTC店間移動 books it) is 移動出.
            Assert.Equal({"10", "5", "", "2", "3", "10"}, {row.SubItems(2).Text, row.SubItems(3).Text, row.SubItems(6).Text, row.SubItems(7).Text, row.SubItems(10).Text, row.SubItems(12).Text})
            row.Selected = True
            Raise(f, "lvwZaikoList_Click")
            Raise(f, "timZAIKO_Tick")
            Assert.Equal(4, f.lvwNYUSYUKKO.Items.Count)
            Assert.Equal({"12", "移動出"}, {f.lvwNYUSYUKKO.Items(2).SubItems(4).Text, f.lvwNYUSYUKKO.Items(3).SubItems(1).Text})
            f.lvwNYUSYUKKO.Items(1).Selected = True
            Raise(f, "lvwNYUSYUKKO_Click")
            Assert.Equal("SIRE-55", f.lblBIKO.Text)
            f.Close()
        Finally
            M_SYSF_TB(83).PARA1 = kisyu
        End Try
    End Sub
    <Fact>
    Public Sub NsipsHistory_PagesFiltersAndResets()
        IxneVikFixture.Init()
        Dim day As Date = Now.Date.AddDays(-3)
        Dim d As String = day.ToString("yyyyMMdd")
        ' 22 receipts of the day: patient 2801 three times (prescription 1 twice, 2 once), then 2804-2822.
        Dim rows As New List(Of String)
        For i As Integer = 1 To 22
            rows.Add(String.Format("('{0}09{1:00}00', '{1}', 'A', 1, {2}, 'ｶﾝｼﾞｬ', '{0}', {3}, 1, 1000)", d, i, If(i <= 3, 2801, 2800 + i), If(i = 3, 2, 1)))
        Next
        MSTDB.Execute("INSERT INTO D_SIPS (D0010, D0020, D0030, D0040, D1020, D1030, D2080, D2030, D1130, D5140) VALUES " & String.Join(", ", rows))
        Dim mode As String = M_SYSF_TB(9).PARA1
        M_SYSF_TB(9).PARA1 = "TEST"
        Try
            Dim f As New frm28NSIPS受信履歴
            f.Show()
            f.txtDATE.Value = day
            Assert.Equal("22 件", f.lblKENSU.Text)
            f.btnDOWN.PerformClick()
            Assert.Equal({"2/2", "2822"}, {f.lblPAGE.Text, f.lblKANID2.Text})
            f.btnUP.PerformClick()
            Assert.Equal({"1/2", "2801"}, {f.lblPAGE.Text, f.lblKANID1.Text})
            Fire(f.lblKANID1)
            f.btnSELECT1.PerformClick()
            Assert.Equal("3 件", f.lblKENSU.Text)
            Fire(f.lblKANID1)
            f.btnSELECT2.PerformClick()
            Assert.Equal("2 件", f.lblKENSU.Text)
            Fire(f.lblKANID1)
            f.btnSEL_RESET.PerformClick()
            Assert.Equal("22 件", f.lblKENSU.Text)
            ' Test mode: the kinds exclude each other; データ作成 turns the prescription's receipts into changes.
            Fire(f.lblKANID1)
            Fire(f.chkADDNEW)
            Fire(f.chkDELETE)
            Assert.Equal({False, True}, {f.chkADDNEW.Checked, f.chkDELETE.Checked})
            Fire(f.chkUPDATE)
            Assert.Equal({False, True}, {f.chkDELETE.Checked, f.chkUPDATE.Checked})
            f.btnSAKUSEI.PerformClick()
            Assert.Equal({"変更", "変更", "新規"}, {f.lblUPKBN01.Text, f.lblUPKBN02.Text, f.lblUPKBN03.Text})
            f.btnRESET.PerformClick()
            Assert.Equal("更新をリセットしました。", f.lblERRMSG.Text)
            Assert.Equal(0, CInt(MSTDB.Execute("SELECT COUNT(*) FROM D_SIPS WHERE D0040 <> 0 AND D0010 LIKE '" & d & "%'").Fields(0).Value))
            f.btnUPLOAD.PerformClick()                      'offline: nothing is uploaded
            Assert.Equal("", f.lblERRMSG.Text)
            f.btnCLOSE.PerformClick()
            Assert.True(f.IsDisposed)
        Finally
            M_SYSF_TB(9).PARA1 = mode
        End Try
    End Sub

    <Fact>
    Public Sub Invoice_OptionsHelpAndChecklistCsv()
        IxneVikFixture.Init()
        KAKE_SSET = New M_SSET_REC
        KAKE_SSET.D0010 = 966 : KAKE_SSET.D0020 = "請求テスト"
        KAKE_KNJA = New KANJA_TBL_REC
        SYS_KAKE_SIME_SELECT = "2030/01/31"
        SYS_SEIKYU_KBN = ""
        ReDim SEIKYU_KNJA_TB(0)
        SEIKYU_KNJA_TB(0).D0010 = 96601 : SEIKYU_KNJA_TB(0).D0030 = "請求　一郎"
        SEIKYU_KNJA_TB(0).売掛金額 = 5000 : SEIKYU_KNJA_TB(0).入金金額 = 2000 : SEIKYU_KNJA_TB(0).売掛残高 = 3000
        SEIKYU_KNJA_CNT = 1
        Dim f As New frm66売掛_請求書
        f.Show()
        Fire(f.picJYOKEN2_OFF)
        Assert.Equal("する", f.lblJYOKEN2.Text)
        Fire(f.picJYOKEN2_ON)
        Assert.Equal("しない", f.lblJYOKEN2.Text)
        f.btnSETTEI.PerformClick()
        Assert.True(f.Panel4.Visible)
        Dim shown = Function() {f.picJYOKEN11_ON.Visible, f.picJYOKEN12_ON.Visible, f.picJYOKEN13_ON.Visible, f.picJYOKEN14_ON.Visible}
        Fire(f.picJYOKEN12_OFF) : Fire(f.picJYOKEN13_OFF) : Fire(f.picJYOKEN14_OFF)
        Assert.Equal({False, True, True, True}, shown())
        Fire(f.picJYOKEN12_ON) : Fire(f.picJYOKEN13_ON)
        Assert.Equal({False, False, False, True}, shown())
        Fire(f.picJYOKEN14_ON)
        Assert.Equal({True, False, False, False}, shown())
        Fire(f.picJYOKEN12_OFF) : Fire(f.picJYOKEN11_OFF)
        Assert.Equal({True, False, False, False}, shown())
        Dim page As String = Nothing
        Answer(Of frm07OperationManual)(Sub(x)
                                            page = SYS_HELP_HTML
                                            x.Close()
                                        End Sub)
        Fire(f.picHELP)
        Assert.Equal("H05_01_02", page)
        f.Close()
        ' The balance checklist saves its patients as CSV where the save dialog is pointed.
        SYS_SEIKYU_KBN = "売掛残高チェック"
        Dim csv As String = Path.Combine(IxneVikFixture.RunFolder, "kakezan966.csv")
        Dim g As New frm66売掛_請求書
        g.Show()
        Answer(Of Form)(Sub(x)
                            Dim all As Func(Of Control, IEnumerable(Of Control)) = Nothing
                            all = Function(c) c.Controls.Cast(Of Control).SelectMany(Function(k) {k}.Concat(all(k)))
                            all(x).OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = csv
                            CType(x.AcceptButton, Button).PerformClick()
                        End Sub, Function(x) x.AcceptButton IsNot Nothing AndAlso x.GetType().Name = "DialogForm")
        g.btnCSVFILE.PerformClick()
        Assert.Equal("ＣＳＶファイルを作成しました。", g.lblERRMSG.Text)
        Assert.Contains("966,請求テスト,96601,請求　一郎,5000,2000,3000", File.ReadAllText(csv, Text.Encoding.GetEncoding("shift_jis")))
        g.Close()
    End Sub
End Class
