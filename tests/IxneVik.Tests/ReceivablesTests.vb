' Accounts receivable for facilities and patients. Sales on account are stored as the
' sales posting writes them (D_URIF + D_UMEI, closing day by SHIMEBI_SANTEI from the facility's
' setting); the screens of the receivables chain are then driven through their own handlers.
' Facilities 901 (two patients), 902 (bank transfer) and 903 (payment) are this file's own.
Imports System.Reflection

Public Class ReceivablesTests

    ' A sale on account of one line, as the posting stores it.
    Private Shared Sub Sale(ByVal day As String, ByVal res As Integer, ByVal fac As Integer, ByVal patient As Integer, ByVal kin As Integer)
        Assert.True(M_SSET_GET(fac))
        Dim sime As String = SHIMEBI_SANTEI(day, M_SSET.D0090)
        MSTDB.Execute("INSERT INTO D_URIF (D0010, D0020, D0030, D0060, D0080, D0085, D0090, D0095, D0440, D1010, D1020, D1030, D1040)" &
                      " VALUES ('" & day & "', 86, " & res & ", '1', '0', '0', 0, '', " & kin & ", " & fac & ", " & patient & ", '" & sime & "', '" & sime & "')")
        MSTDB.Execute("INSERT INTO D_UMEI (D0010, D0020, D0030, D0040, D0050, D0070, D0080, D0090, D0270, D1000, D1010, D1020, D1030, D1040, D1050, D1060, D1130, D1200)" &
                      " VALUES ('" & day & "', 86, " & res & ", 1, 61, '調剤一部負担金', 1, " & kin & ", " & kin & ", '', " & fac & ", " & patient & ", '" & sime & "', '" & sime & "', '', 0, '" & sime & "', '')")
    End Sub

    Private Shared Sub Patient(ByVal code As Integer, ByVal fac As Integer, ByVal name As String, Optional ByVal koufuri As String = "0")
        DM_KNJA = New KANJA_TBL_REC
        DM_KNJA.D0010 = code : DM_KNJA.D0020 = "ｶﾝｼﾞｬ" : DM_KNJA.D0021 = CStr(code) : DM_KNJA.D0030 = name
        DM_KNJA.D0120 = fac : DM_KNJA.D0170 = "0" : DM_KNJA.D0270 = "2999/12/31" : DM_KNJA.D0290 = koufuri
        DM_KNJA.D0300 = "0001" : DM_KNJA.D0310 = "001" : DM_KNJA.D0320 = "1" : DM_KNJA.D0330 = "1234567" : DM_KNJA.D0340 = "ｶﾝｼﾞｬ"
        Assert.True(DM_KNJA_INS())
    End Sub

    Private Shared m_Booked As Boolean

    ' Facilities closing on the 25th, their patients and their sales of March 2031.
    Private Shared Sub Book()
        IxneVikFixture.Init()
        SYS_EDATE = "20310410"
        SYS_POS_NO = 86
        SYS_KAKE_DISP = "売上計上日"
        SYS_KAKE_MODE = ""
        SYS_SEIKYU_KBN = ""
        If m_Booked Then Return
        For Each f As String() In {New String() {"901", "南ケアホーム"}, New String() {"902", "北ケアホーム"}, New String() {"903", "東ケアホーム"}, New String() {"904", "西ケアホーム"}}
            MSTDB.Execute("INSERT INTO M_SSET (D0010, D0020, D0030, D0040, D0050, D0060, D0090, D0110, D0120, D0130, D0140, D0150)" &
                          " VALUES (" & f(0) & ", '" & f(1) & "', '" & f(1) & "', '', '', '', '25日', '0', '0', '1', '0', '0')")
        Next
        MSTDB.Execute("INSERT INTO M_RIYU (D0010, D0020, D0030) VALUES ('3', 8, '売掛入金')")
        Patient(91011, 901, "南　一郎")
        Patient(91012, 901, "南　二郎")
        Patient(92021, 902, "北　三郎", "1")
        Patient(92022, 902, "北　四郎", "1")
        Patient(93031, 903, "東　五郎")
        Patient(93032, 903, "東　六郎")
        Sale("20310310", 9101, 901, 91011, 3000)     '締日 2031/03/25
        Sale("20310328", 9102, 901, 91011, 1000)     '締日 2031/04/25
        Sale("20310320", 9103, 901, 91012, 2000)
        Sale("20310305", 9201, 902, 92021, 5000)
        Sale("20310306", 9202, 902, 92022, 4000)
        Sale("20310311", 9301, 903, 93031, 2500)
        Sale("20310312", 9302, 903, 93032, 1500)
        m_Booked = True
    End Sub

    Private Shared Function Facility(ByVal code As Integer) As M_SSET_REC
        For i As Integer = 0 To M_SSET_CNT - 1
            If M_SSET_TB(i).D0010 = code Then Return M_SSET_TB(i)
        Next
        Throw New Xunit.Sdk.XunitException("facility " & code & " not listed")
    End Function

    ' The facility of 売掛管理 on a closing day, as frm60 selects it.
    Private Shared Sub SelectFacility(ByVal code As Integer, ByVal simebi As String)
        SYS_KAKE_SIMEBI = simebi
        SYS_KAKE_SIME_SELECT = Mid(simebi, 1, 4) & "/" & Mid(simebi, 5, 2) & "/" & Mid(simebi, 7, 2)
        Assert.True(M_SSET_GETALL_URIKAKE("25日", simebi))
        KAKE_SSET = Facility(code)
        KAKE_KNJA = New KANJA_TBL_REC
    End Sub

    Private Shared Function Balance(ByVal fac As Integer, ByVal patient As Integer, ByVal simebi As String) As Integer
        Assert.True(DM_KNJA_GETALL_URIKAKE(simebi, fac, False, "", ""))
        For i As Integer = 0 To DM_KNJA_CNT - 1
            If DM_KNJA_TB(i).D0010 = patient Then Return DM_KNJA_TB(i).売掛残高
        Next
        Return 0
    End Function

    Private Shared Function PrintFile(ByVal name As String) As String
        Dim ps As String = Path.Combine(IxneVikFixture.RunFolder, name)
        If File.Exists(ps) Then File.Delete(ps)
        Return ps
    End Function

    Private Shared Sub ToFile(ByVal doc As Drawing.Printing.PrintDocument, ByVal ps As String)
        doc.PrinterSettings.PrintToFile = True
        doc.PrinterSettings.PrintFileName = ps
    End Sub

    <Fact>
    Public Sub FacilityList_ShowsEachFacilitysSalesOnAccountOfTheClosingDay()
        Book()
        Dim f As New frm60売掛_施設
        f.Show()
        f.cmbSIMEBI.SelectedItem = "25日"
        DirectCast(f.GetType().GetField("_cmbSIMEYM", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), ComboBox).SelectedItem = "2031/03/25"
        Dim row As ListViewItem = f.lvwICHIRAN.Items.Cast(Of ListViewItem).First(Function(x) x.SubItems(1).Text = "901")
        Assert.Equal("2", row.SubItems(4).Text)              '患者数
        Assert.Equal("5,000", row.SubItems(5).Text)          '売掛金額
        Assert.Equal("5,000", row.SubItems(7).Text)          '売掛残高
        row = f.lvwICHIRAN.Items.Cast(Of ListViewItem).First(Function(x) x.SubItems(1).Text = "902")
        Assert.Equal("9,000", row.SubItems(5).Text)
        f.Dispose()
    End Sub

    ' A sale on account at the register for a facility made in 施設 (frm76) with closing day 月末: 売掛
    ' (機能キー19) picks the facility in frm11, the slip is paid by payment code 3 (売掛) and posted;
    ' 売掛管理 lists it under the facility's closing day.
    <Fact>
    Public Sub SaleOnAccount_PostedAtTheRegister_IsListedForItsFacility()
        Book()
        Dim m As New frm76MNT_施設
        m.Show()
        m.txtCODE.Text = "905"
        Raise(m, "btnHYOJI_Click")
        m.txtNAME.Text = "中ケアホーム"
        m.cmbSIME.SelectedItem = "月末"
        Raise(m, "btnUPDATE_Click")
        m.Close()
        Dim f As frm10売上登録 = SalesTests.NewSale(88)
        SYS_EDATE = "20310510"
        SalesTests.Dept(88, "売掛部門")
        TORIKEY(0).CODE = 3 : TORIKEY(0).NAME = "売掛"
        Answer(Of frm11売掛_施設)(Sub(x)
                                  x.txtKENSAKU.Text = "中ケアホーム"
                                  x.btnKENSAKU.PerformClick()
                                  Run(x, "lblCODE_Click", x.lblCODE1, EventArgs.Empty)
                                  x.btnSISETSU.PerformClick()
                              End Sub)
        Run(f, "URIKAKE_URIAGE")
        Assert.Equal("施設：中ケアホーム", f.lblHEAD2.Text)
        SalesTests.CashSale(f, 88, 700, 770)
        Dim g As New frm60売掛_施設
        g.Show()
        g.cmbSIMEBI.SelectedItem = "月末"
        DirectCast(g.GetType().GetField("_cmbSIMEYM", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(g), ComboBox).SelectedItem = "2031/05/31"
        Dim row As ListViewItem = g.lvwICHIRAN.Items.Cast(Of ListViewItem).First(Function(x) x.SubItems(1).Text = "905")
        Assert.Equal("770", row.SubItems(5).Text)            '売掛金額
        g.Dispose()
    End Sub

    ' The facility search of the facilities not billed per patient (M_SSET_GETALL, strKOJIN "0"): a text
    ' that is in no facility's name is looked for in D0100, and a facility billed per patient (個別) stays out.
    <Fact>
    Public Sub FacilitySearch_ByItsSecondName_LeavesOutThoseBilledPerPatient()
        IxneVikFixture.Init()
        MSTDB.Execute("INSERT INTO M_SSET (D0010, D0020, D0100, D0120) VALUES (9081, '施設Ａ', '検索寮', '0'), (9082, '施設Ｂ', '検索寮', '1')")
        MSTDB.Execute("INSERT INTO DM_KNJA (D0010, D0120, D0270) VALUES (90811, 9081, '2999/12/31'), (90821, 9082, '2999/12/31')")
        Try
            Assert.True(M_SSET_GETALL("検索寮", "0"))
            Assert.Equal({9081}, M_SSET_TB.Take(M_SSET_CNT).Select(Function(x) x.D0010))
        Finally
            MSTDB.Execute("DELETE FROM M_SSET WHERE D0010 IN (9081, 9082)")
            MSTDB.Execute("DELETE FROM DM_KNJA WHERE D0010 IN (90811, 90821)")
        End Try
    End Sub

    <Fact>
    Public Sub StatementLines_AreThePatientsSalesOfTheClosingDay()
        Book()
        SelectFacility(901, "20310425")
        Assert.True(D_UMEI_KAKE_MEISAI(901, 91011, "20310325", "1", "1", ""))
        Assert.Equal(1, D_KMEI_CNT)
        Assert.Equal(3000, D_KMEI_TB(0).売掛金額)
        Assert.Equal("20310310", D_KMEI_TB(0).計上日付)
        Assert.True(D_UMEI_KAKE_MEISAI(901, 91011, "20310425", "1", "1", ""))
        Assert.Equal(1, D_KMEI_CNT)
        Assert.Equal(1000, D_KMEI_TB(0).売掛金額)
    End Sub

    ' The ledger lines of a patient number are those of the facility asked for, not those of the
    ' same number at another facility.
    <Fact>
    Public Sub LedgerLines_AreThoseOfTheFacilityAsked()
        Book()
        MSTDB.Execute("INSERT INTO D_URIF (D0010, D0020, D0030, D0060, D0080, D0085, D0090, D0095, D0440, D1010, D1020) VALUES ('20310615', 86, 9151, '1', '0', '0', 0, '', 700, 915, 91501), ('20310615', 86, 9161, '1', '0', '0', 0, '', 800, 916, 91501)")
        MSTDB.Execute("INSERT INTO D_UMEI (D0010, D0020, D0030, D0270, D1000, D1010, D1020, D1030, D1090) VALUES ('20310615', 86, 9151, 700, '', 915, 91501, '20310625', '0'), ('20310615', 86, 9161, 800, '', 916, 91501, '20310625', '0')")
        Assert.True(D_UMEI_GET_KAKE(916, 91501))
        Assert.Equal(1, URIAGE_MEISAI_CNT)
        Assert.Equal(916, URIAGE_MEISAI(0).D1010)
    End Sub

    <Fact>
    Public Sub ClosingDay_IsTheNextClosingOnOrAfterTheSale()
        IxneVikFixture.Init()
        Assert.Equal("20310325", SHIMEBI_SANTEI("20310325", "25日"))
        Assert.Equal("20310425", SHIMEBI_SANTEI("20310326", "25日"))
        Assert.Equal("20320125", SHIMEBI_SANTEI("20311227", "25日"))
        Assert.Equal("20310228", SHIMEBI_SANTEI("20310210", "月末"))
        Assert.Equal("203103", SHIMEBI_SANTEI("20310315", ""))
    End Sub

    ' The closing day before the selected one, as the statement (frm62) takes it for a line moved back.
    <Fact>
    Public Sub PreviousClosingDay_IsOneCycleBeforeTheSelectedDay()
        IxneVikFixture.Init()
        KAKE_SSET.D0090 = "10日 25日"
        SYS_KAKE_SIMEBI = "20310310" : SYS_KAKE_SIME_SELECT = "2031/03/10"
        Assert.Equal("20310225", YOKU_SHIMEBI_SANTEI("前月"))
        KAKE_SSET.D0090 = "25日"
        SYS_KAKE_SIMEBI = "20310325" : SYS_KAKE_SIME_SELECT = "2031/03/25"
        Assert.Equal("20310225", YOKU_SHIMEBI_SANTEI("前月"))
    End Sub

    <Fact>
    Public Sub ClosingDays_OfAFacility_AreListedWithTheirTotals()
        Book()
        SelectFacility(901, "20310325")
        Dim f As New frm65売掛_締日
        f.Show()
        Dim rows As List(Of String) = f.lvwICHIRAN.Items.Cast(Of ListViewItem).Select(Function(x) x.Text & " " & x.SubItems(1).Text & " " & x.SubItems(3).Text).ToList()
        Assert.Equal({"2031/04/25 1,000 1,000", "2031/03/25 5,000 5,000"}, rows)
        f.Dispose()
    End Sub

    ' A facility's closing day with a care-insurance claim of that day (D_KAIG): its amount and payment
    ' are in the day's sales and payments.
    <Fact>
    Public Sub ClosingDays_OfAFacility_TakeInItsCareInsuranceClaim()
        Book()
        MSTDB.Execute("INSERT INTO M_SSET (D0010, D0020, D0030, D0040, D0050, D0060, D0090, D0110, D0120, D0130, D0140, D0150)" &
                      " VALUES (918, '介護ホーム', '介護ホーム', '', '', '', '25日', '0', '0', '1', '0', '0')")
        Patient(91818, 918, "介護　一郎")
        Sale("20310315", 9181, 918, 91818, 1000)
        MSTDB.Execute("INSERT INTO D_KAIG (D0010, D0020, D0030, D0040, D0050, D0060, D0070, D0080, D0090) VALUES ('20310325', 918, 91818, 1, '20310320', '1', '介護', 500, 200)")
        SelectFacility(918, "20310325")
        Dim f As New frm65売掛_締日
        f.Show()
        Dim row As ListViewItem = f.lvwICHIRAN.Items(0)
        Assert.Equal({"2031/03/25", "1,500", "200", "1,300"}, {row.Text, row.SubItems(1).Text, row.SubItems(2).Text, row.SubItems(3).Text})
        f.Dispose()
    End Sub

    <Fact>
    Public Sub ClosingDays_OfAPatient_GiveItsBalanceBeforeTheSelectedDay()
        Book()
        SelectFacility(901, "20310425")
        Assert.True(DM_KNJA_GETALL_URIKAKE("20310425", 901, False, "", ""))
        KAKE_KNJA = DM_KNJA_TB.First(Function(x) x.D0010 = 91011)
        SYS_KAKE_ZANGAKU = -1
        Dim f As New frm65売掛_締日
        f.Show()
        Assert.Equal(2, f.lvwICHIRAN.Items.Count)
        Assert.Equal(3000, SYS_KAKE_ZANGAKU)
        ' Each closing day's balance is carried in D_KAKE, where the past balance is read from.
        Assert.True(D_KAKE_GET("20310325", 901, 91011))
        Assert.Equal(3000, D_KAKE.D0050)
        f.Dispose()
    End Sub

    ' Closing a patient's statement (frm62, 閉じる) with no balance saved for the closing day yet saves
    ' the shown balance.
    <Fact>
    Public Sub Statement_ClosedWithABalance_SavesItForTheClosingDay()
        Book()
        SelectFacility(904, "20310325")
        KAKE_KNJA.D0010 = 94041 : KAKE_KNJA.D0030 = "西　一郎" : KAKE_KNJA.売掛金額 = 3000 : KAKE_KNJA.売掛残高 = 3000
        D_KAKE = New D_KAKE_REC                              'as at the program's start
        Dim f As New frm62売掛_明細
        f.Show()
        Assert.Equal("3,000", f.lblKIN4.Text)
        f.btnCLOSE.PerformClick()
        Assert.Equal(3000, CInt(Scalar("SELECT D0050 FROM D_KAKE WHERE D0010 = '20310325' AND D0020 = '2' AND D0030 = 904 AND D0040 = 94041")))
    End Sub

    <Fact>
    Public Sub Recalculation_CarriesEachClosingDaysBalanceIntoTheNext()
        Book()
        SelectFacility(901, "20310425")
        ' A stale carry is replaced.
        MSTDB.Execute("DELETE FROM D_KAKE WHERE D0030 = 901")
        MSTDB.Execute("INSERT INTO D_KAKE (D0010, D0020, D0030, D0040, D0050, D0060) VALUES ('20310325', '2', 901, 91011, 9999, '')")
        Run(New frm60売掛_施設, "SAIKEISAN_SYORI", "20310425", 901)
        Assert.Equal(3000, CInt(Scalar("SELECT D0050 FROM D_KAKE WHERE D0010 = '20310325' AND D0030 = 901 AND D0040 = 91011")))
        Assert.Equal(2000, CInt(Scalar("SELECT D0050 FROM D_KAKE WHERE D0010 = '20310325' AND D0030 = 901 AND D0040 = 91012")))
        Assert.True(M_SSET_GETALL_URIKAKE("25日", "20310425"))
        Assert.Equal(1000, Facility(901).S1010)
        Assert.Equal(5000, Facility(901).S1040)              '過去売掛残高
        Assert.True(M_SSET_GETALL_URIKAKE("25日", "20310325"))
        Assert.Equal(0, Facility(901).S1040)
    End Sub

    <Fact>
    Public Sub Invoice_IsPrintedForTheFacilityAndEachPatient()
        Book()
        SelectFacility(901, "20310325")
        Dim saved As M_SYSF_REC() = {M_SYSF_TB(71), M_SYSF_TB(293)}
        M_SYSF_TB(71).PARA1 = "REPORT"
        M_SYSF_TB(293).PARA2 = "1"          '患者毎の請求書
        M_SYSF_TB(293).PARA3 = ""
        Dim ps As String = PrintFile("seikyu901.ps")
        Dim opened As Boolean = False
        Dim dots As Integer = 0
        Answer(Of frm66売掛_請求書)(Sub(x)
                                   opened = True
                                   ToFile(x.PrintDocument1, ps)
                                   Raise(x, "btnPRINT_Click")
                                   ' The same pages in preview: the first patient's statement lines.
                                   x.PrintDocument1.PrintController = New Drawing.Printing.PreviewPrintController
                                   x.PrintDocument1.Print()
                                   Dim page As Drawing.Bitmap = DirectCast(DirectCast(x.PrintDocument1.PrintController, Drawing.Printing.PreviewPrintController).GetPreviewPageInfo()(1).Image, Drawing.Bitmap)
                                   dots = Ink(page, 340, 357)
                                   x.Close()
                               End Sub)
        Try
            Raise(New frm60売掛_施設, "btnSEIKYU_Click")       '→ frm03BACKFRM2 "frm66KAK_SEIKYU"
        Finally
            M_SYSF_TB(71) = saved(0) : M_SYSF_TB(293) = saved(1)
        End Try
        Assert.True(opened)
        Assert.Equal(2, SEIKYU_KNJA_CNT)
        ' The summary page, then one invoice for each patient with its statement lines.
        Assert.Contains("%%Pages: 3", File.ReadAllText(ps))
        Assert.True(dots > 50, "statement line not printed: " & dots)
    End Sub

    ' Dark pixels across the page between two heights given in hundredths of an inch.
    Private Shared Function Ink(ByVal page As Drawing.Bitmap, ByVal top As Integer, ByVal bottom As Integer) As Integer
        Dim k As Double = page.Width / 827.0
        Dim n As Integer = 0
        For y As Integer = CInt(top * k) To CInt(bottom * k)
            For xx As Integer = CInt(100 * k) To CInt(720 * k)
                If page.GetPixel(xx, y).GetBrightness() < 0.5 Then n += 1
            Next
        Next
        Return n
    End Function

    <Fact>
    Public Sub DeliveryNote_IsPrintedForASaleOnAccount()
        Book()
        SelectFacility(901, "20310325")
        RECEIPT_BUFF_CLEAR()
        URIAGE_MAIN.SSETU = 901
        URIAGE_MEISAI_CNT = 0
        For i As Integer = 1 To 7
            Dim W As URIAGE_MEISAI_REC = Nothing
            W.D0050 = 61 : W.D0060 = "T" & i : W.D0070 = "商品" & i : W.D0080 = 1 : W.D0090 = 100 * i : W.D0270 = 100 * i
            W.D0110 = "1" : W.D0120 = "000" : W.D1000 = "" : W.D1210 = "0" : W.DELFG = "0" : W.MIXCD = "" : W.MIXKT = ""
            URIAGE_MEISAI(URIAGE_MEISAI_CNT) = W
            URIAGE_MEISAI_CNT += 1S
        Next
        SYS_DEN_NAME = "納品書"
        SYS_FORM_NAME_KUBUN = ""
        SYS_CANCEL_KUBUN = 0
        Dim saved As M_SYSF_REC = M_SYSF_TB(71)
        M_SYSF_TB(71).PARA3 = "REPORT"
        Dim ps As String = PrintFile("nouhin901.ps")
        Dim f As New frm64売掛_納品書
        Try
            f.Show()
            ToFile(f.PrintDocument1, ps)
            Raise(f, "btnPRINT_Click")
        Finally
            M_SYSF_TB(71) = saved
        End Try
        Assert.Equal("OK", frm64納品書印刷_RET)
        Assert.Contains("%%Pages: 2", File.ReadAllText(ps))      '5 lines a slip
    End Sub

    <Fact>
    Public Sub Payment_ClearsThePatientsBalanceOnly()
        Book()
        SelectFacility(903, "20310325")
        Assert.Equal(2500, Balance(903, 93031, "20310325"))
        KAKE_KNJA = DM_KNJA_TB.First(Function(x) x.D0010 = 93031)
        Answer(Of frm68売掛_入金)(Sub(x)
                                  x.txtNYUKIN.Text = "2500"
                                  Raise(x, "btnUPDATE_Click")
                              End Sub)
        Answer(Of frm91確認)(Sub(x) x.Close())
        SYS_NYUKIN_RET = ""
        SYS_BLACK1100_FORM = "frm68KAK_NYUKIN"
        Call New frm03BACKFRM2().ShowDialog()
        Assert.Equal("OK", SYS_NYUKIN_RET)
        Assert.Equal(0, Balance(903, 93031, "20310325"))
        Assert.Equal(1500, Balance(903, 93032, "20310325"))
        SelectFacility(903, "20310325")
        Assert.Equal(2500, Facility(903).S1020)               '入金金額
    End Sub

    ' A receivable payment booked as a correction spreads the paid amount over the balances in turn,
    ' no more than that amount in all.
    <Fact>
    Public Sub CorrectionPayment_SpreadsNoMoreThanThePaidAmount()
        IxneVikFixture.Init()
        SYS_EDATE = "20310410" : SYS_POS_NO = 59
        RECEIPT_BUFF_CLEAR()
        URIAGE_MAIN.FLAG1 = "3" : URIAGE_MAIN.DELNO = 1 : URIAGE_MAIN.RESNO = 9551
        URIAGE_MAIN.HARAI = 10000 : URIAGE_MAIN.SSETU = 955 : URIAGE_MAIN.SEIYM = "20310325"
        URIAGE_MAIN_TRI_CNT = 0
        PRT_NYUSYUKIN_RIYU = 8 : PRT_NYUSYUKIN_FDATE = ""
        ReDim NYUKIN_KNJA_TB(1)
        NYUKIN_KNJA_TB(0).D0010 = 95501 : NYUKIN_KNJA_TB(0).売掛残高 = 6000
        NYUKIN_KNJA_TB(1).D0010 = 95502 : NYUKIN_KNJA_TB(1).売掛残高 = 7000
        NYUKIN_KNJA_CNT = 2
        Assert.True(NYUSYUKKIN_DATA_TOUROKU())
        Assert.Equal(-10000, CInt(Scalar("SELECT SUM(D1060) FROM D_UMEI WHERE D0020 = 59 AND D0030 = 9551")))
    End Sub

    ' A patient's card payment answered NO at the confirmation leaves the patient's paid amount and
    ' balance as they were, so registering again starts from the same figures.
    <Fact>
    Public Sub Payment_AnsweredNoAtTheConfirmation_LeavesThePatientsAmounts()
        Book()
        SelectFacility(903, "20310325")
        Assert.True(DM_KNJA_GETALL_URIKAKE("20310325", 903, False, "", ""))
        KAKE_KNJA = DM_KNJA_TB.First(Function(x) x.D0010 = 93032)
        Dim before As Integer() = {KAKE_KNJA.入金金額, KAKE_KNJA.売掛残高}
        Dim saved As M_SYSF_REC = M_SYSF_TB(75)
        M_SYSF_TB(75).PARA1 = "0"          ' no card terminal: the payment is only confirmed
        Dim f As New frm68売掛_入金
        Try
            f.Show()
            f.cmbHOUHOU.SelectedItem = "クレジット"
            f.txtNYUKIN.Text = "500"
            Answer(Of frm92選択)(Sub(x) x.Close())
            Raise(f, "btnUPDATE_Click")
        Finally
            M_SYSF_TB(75) = saved
            f.Dispose()
        End Try
        Assert.Equal(before, {KAKE_KNJA.入金金額, KAKE_KNJA.売掛残高})
    End Sub

    ' 売掛患者 (frm61) in multi-patient mode: after a payment of all the selected patients, the list printed
    ' for the facility shows each of them paid in full.
    <Fact>
    Public Sub MultiPatientPayment_ShowsInThePrintedList()
        Book()
        MSTDB.Execute("INSERT INTO M_SSET (D0010, D0020, D0030, D0040, D0050, D0060, D0090, D0110, D0120, D0130, D0140, D0150)" &
                      " VALUES (906, '中ケアホーム２', '中ケアホーム２', '', '', '', '25日', '0', '0', '1', '0', '0')")
        Patient(96061, 906, "中　八郎")
        Patient(96062, 906, "中　九郎")
        Sale("20310313", 9601, 906, 96061, 1200)
        Sale("20310314", 9602, 906, 96062, 800)
        SelectFacility(906, "20310325")
        Dim saved As M_SYSF_REC = M_SYSF_TB(68)
        Dim jyotai As String = SYS_EDATE_JYOTAI
        M_SYSF_TB(68).PARA1 = "0"          ' no cash changer
        SYS_EDATE_JYOTAI = "910"
        Dim f As New frm61売掛_患者
        Try
            f.Show()
            Fire(f.picFUKUSU_OFF)
            Raise(f, "btnALL_SELECT_Click")
            Answer(Of frm68売掛_入金)(Sub(x) Raise(x, "btnUPDATE_Click"))
            Answer(Of frm91確認)(Sub(x) x.Close())
            Raise(f, "btnNYUKIN_Click")
            Answer(Of frm59帳票印刷)(Sub(x) x.Close())
            Raise(f, "btnPRINT_Click")
        Finally
            M_SYSF_TB(68) = saved
            SYS_EDATE_JYOTAI = jyotai
            f.Dispose()
        End Try
        ' Per patient: ID, 入金金額, 売掛残高.
        Assert.Equal({"96061 1,200 ", "96062 800 "}, Enumerable.Range(0, 2).Select(Function(i) SYS_PRINT_GYOTB(i, 2) & " " & SYS_PRINT_GYOTB(i, 5) & " " & SYS_PRINT_GYOTB(i, 6)).ToArray())
    End Sub

    ' 繰越 of a patient's balance in 売掛患者 (frm61), answered YES: the patient's amounts then show the
    ' balance as received and nothing left to pay.
    <Fact>
    Public Sub CarryOver_LeavesThePatientNothingToPay()
        Book()
        MSTDB.Execute("INSERT INTO M_SSET (D0010, D0020, D0030, D0040, D0050, D0060, D0090, D0110, D0120, D0130, D0140, D0150)" &
                      " VALUES (908, '南ケアホーム２', '南ケアホーム２', '', '', '', '25日', '0', '0', '1', '0', '0')")
        Patient(98081, 908, "南　十郎")
        Sale("20310317", 9801, 908, 98081, 1800)
        SelectFacility(908, "20310325")
        Dim f As New frm61売掛_患者
        Try
            f.Show()
            f.lvwICHIRAN.Items(0).Selected = True
            Raise(f, "lvwICHIRAN_Click")
            Answering(Sub() Raise(f, "btnKURIKOSHI_Click"))
        Finally
            f.Dispose()
        End Try
        Assert.Equal({1800, 0}, {KAKE_KNJA.入金金額, KAKE_KNJA.売掛残高})
    End Sub

    ' A patient's discharge (frm85 施設退所) the day before a sale on account without a prescription
    ' number: the facility's line is reversed and written again at no amount, and the amount goes to
    ' the walk-in receivables (88888).
    <Fact>
    Public Sub Discharge_MovesTheSaleOnAccountOffTheFacility()
        Book()
        MSTDB.Execute("INSERT INTO M_SSET (D0010, D0020, D0030, D0040, D0050, D0060, D0090, D0110, D0120, D0130, D0140, D0150)" &
                      " VALUES (912, '西ケアホーム２', '西ケアホーム２', '', '', '', '25日', '0', '0', '1', '0', '0')")
        Patient(91201, 912, "西　十四郎")
        Sale("20310318", 9121, 912, 91201, 1400)
        MSTDB.Execute("UPDATE D_UMEI SET D1090 = '0' WHERE D1020 = 91201")      '当振フラグ, as the register writes it
        Assert.True(D_UMEI_GET_IDOU(91201, 912, "20310317", 0, "", ""))
        URIKAKE_KAIJYO(912, 0)
        Dim lines As String = "SELECT COUNT(*) FROM D_UMEI WHERE D0010 = '20310410' AND D1020 = 91201 AND D0270 = "
        Assert.Equal({1, 1, 1}, {CInt(Scalar(lines & "-1400 AND D0030 = 10912")), CInt(Scalar(lines & "0 AND D0030 = 10912")), CInt(Scalar(lines & "1400 AND D0030 = 88888"))})
    End Sub

    ' F3 (調整) in 売掛患者 (frm61) on a closing day more than two months back, answered YES: the
    ' balance is booked as an adjustment, not carried over.
    <Fact>
    Public Sub AdjustmentKey_BooksAnAdjustment()
        Book()
        MSTDB.Execute("INSERT INTO M_SSET (D0010, D0020, D0030, D0040, D0050, D0060, D0090, D0110, D0120, D0130, D0140, D0150)" &
                      " VALUES (909, '北ケアホーム２', '北ケアホーム２', '', '', '', '25日', '0', '0', '1', '0', '0')")
        Patient(99091, 909, "北　十一郎")
        Sale("20200317", 9901, 909, 99091, 1600)
        SelectFacility(909, "20200325")
        Dim f As New frm61売掛_患者
        Try
            f.Show()
            f.lvwICHIRAN.Items(0).Selected = True
            Raise(f, "lvwICHIRAN_Click")
            Answering(Sub() Raise(f, "frm62売掛_患者_KeyDown", New KeyEventArgs(Keys.F3)))
        Finally
            f.Dispose()
        End Try
        Assert.Equal(3000, CInt(Scalar("SELECT MIN(D0040) FROM D_KAIG WHERE D0020 = 909 AND D0030 = 99091")))
    End Sub

    ' 売掛患者 (frm61) narrowed to one patient by kana: the balances saved for the closing day keep the
    ' patient left out, so the next closing day's past balance of the facility still holds both.
    <Fact>
    Public Sub KanaSearch_KeepsTheBalancesOfThePatientsLeftOut()
        Book()
        MSTDB.Execute("INSERT INTO M_SSET (D0010, D0020, D0030, D0040, D0050, D0060, D0090, D0110, D0120, D0130, D0140, D0150)" &
                      " VALUES (911, '東ケアホーム２', '東ケアホーム２', '', '', '', '25日', '0', '0', '1', '0', '0')")
        Patient(99111, 911, "東　十二郎")
        Patient(99112, 911, "東　十三郎")
        MSTDB.Execute("UPDATE DM_KNJA SET D0020 = 'ﾋｶﾞｼ' WHERE D0010 = 99111")
        Sale("20310318", 9911, 911, 99111, 700)
        Sale("20310319", 9912, 911, 99112, 900)
        SelectFacility(911, "20310325")
        Dim f As New frm61売掛_患者
        Try
            f.Show()
            f.txtINDATA.Text = "ﾋ"
            Raise(f, "btnKENSAKU_Click")
            Assert.Equal(1, f.lvwICHIRAN.Items.Count)
        Finally
            f.Dispose()
        End Try
        Assert.True(M_SSET_GETALL_URIKAKE("25日", "20310425"))
        Assert.Equal(1600, Facility(911).S1040)              '過去売掛残高
    End Sub

    ' 請求書 of frm60 for a facility billed as one payer (個別): the invoice row carries the facility's own
    ' billed, paid and remaining amounts, not those of a patient looked at before.
    <Fact>
    Public Sub IndividualFacilityInvoice_CarriesTheFacilitysAmounts()
        Book()
        MSTDB.Execute("INSERT INTO M_SSET (D0010, D0020, D0030, D0040, D0050, D0060, D0090, D0110, D0120, D0130, D0140, D0150)" &
                      " VALUES (907, '個別ケアホーム', '個別ケアホーム', '', '', '', '25日', '0', '1', '1', '0', '0')")
        Sale("20310316", 9701, 907, 0, 3300)
        Assert.True(DM_KNJA_GETALL_URIKAKE("20310325", 901, False, "", ""))
        SelectFacility(907, "20310325")
        KAKE_KNJA = DM_KNJA_TB.First(Function(x) x.D0010 = 91011)
        Answer(Of frm66売掛_請求書)(Sub(x) x.Close())
        Raise(New frm60売掛_施設, "btnSEIKYU_Click")
        Assert.Equal({3300, 0, 3300}, {SEIKYU_KNJA_TB(0).売掛金額, SEIKYU_KNJA_TB(0).入金金額, SEIKYU_KNJA_TB(0).売掛残高})
    End Sub

    ' 口座振替 of frm60 as it opens (売上計上日): the facility's debited patients go to frm59 under
    ' this list's own heading and columns, not those of the list printed before.
    <Fact>
    Public Sub BankTransferData_ListsTheDebitedPatientsUnderItsOwnHeading()
        Book()
        Dim f As New frm60売掛_施設
        f.Show()
        Assert.True(f.btnKOUFURI.Enabled AndAlso f.btnKOUFURI_NYUKIN.Enabled)
        f.cmbSIMEBI.SelectedItem = "25日"
        SelectFacility(902, "20310325")
        SYS_PRINT_JOKEN = "請求先：[ 902 ] 北ケアホーム　[ 92021 ] 北　三郎"     'a patient's statement printed before
        Answer(Of frm59帳票印刷)(Sub(x) x.Close())
        Raise(f, "btnKOUFURI_Click")
        f.Dispose()
        Assert.Equal("92022", SYS_PRINT_GYOTB(SYS_PRINT_GYOSU - 1, 0))
        Assert.Equal({"締日区分：25日", "患者名"}, {SYS_PRINT_JOKEN.Trim().Split(" "c)(0), SYS_PRINT_KOUTB(1).KNAME})
    End Sub

    <Fact>
    Public Sub BankTransfer_PaysTheDebitedPatientsOnly()
        Book()
        SelectFacility(902, "20310325")
        ' The bank's result of the transfer data: 92021 debited ("0"), 92022 short of funds ("1").
        Dim rec = Function(code As Integer, kin As Integer, kekka As String) "2" & "0001" & Space(15) & "001" & Space(15) & Space(4) & "1" & "1234567" &
                                                                             Left("ｶﾝｼﾞｬ" & Space(30), 30) & kin.ToString("D10") & "1" & code.ToString("D10") & Space(10) & kekka & Space(8)
        Dim fname As String = Path.Combine(IxneVikFixture.RunFolder, "furikae902.txt")
        File.WriteAllLines(fname, {"1" & Space(119), rec(92021, 5000, "0"), rec(92022, 4000, "1"), "8" & Space(119), "9" & Space(119)}, Text.Encoding.GetEncoding("shift_jis"))
        Dim f As New frm68売掛_口座振替入金
        f.Show()
        f.txtFILE.Text = fname
        Raise(f, "btnYOMIKOMI_Click")
        Assert.Equal(2, f.lvwICHIRAN.Items.Count)
        Raise(f, "btnNYUKIN_Click")
        Assert.Equal("済", f.lvwICHIRAN.Items(0).SubItems(5).Text)
        Assert.Equal("", f.lvwICHIRAN.Items(1).SubItems(5).Text)
        f.Dispose()
        Assert.Equal(0, Balance(902, 92021, "20310325"))
        Assert.Equal(4000, Balance(902, 92022, "20310325"))
        Assert.Equal(20, CInt(Scalar("SELECT T.D0040 FROM D_UTRI T INNER JOIN D_URIF F ON T.D0010 = F.D0010 AND T.D0020 = F.D0020 AND T.D0030 = F.D0030 WHERE F.D1020 = 92021 AND F.D0060 = '3'")))
    End Sub

    <Fact>
    Public Sub MotorInsuranceClaim_IsPrintedAndStamped()
        Book()
        MSTDB.Execute("INSERT INTO DM_RZPT (D0010, D0020, D0030, D0060, D0065, D0130, D1290) VALUES (94041, '0420310312001', '4', '20310312', 0, 1200, 0), (94041, '0420310319001', '4', '20310319', 0, 800, 0)")
        Patient(94041, 0, "西　七郎")
        MSTDB.Execute("INSERT INTO D_JBSK (D0010, D0020, D0030, D0040) VALUES (41, '西日本損保', '5300001', '大阪市北区')")
        MSTDB.Execute("INSERT INTO D_JBST (D0010, D0020, D0030) VALUES (41, 41, '保険　太郎')")
        ' The claim as frm69自賠責請求先設定 saves it.
        D_JBAI = New D_JBAI_REC
        D_JBAI.D0010 = "2031/03" : D_JBAI.D0020 = 94041 : D_JBAI.D0025 = 0 : D_JBAI.D0030 = 41 : D_JBAI.D0040 = 20000 : D_JBAI.D0050 = 3000 : D_JBAI.D0060 = ""
        Assert.True(D_JBAI_INS())
        Dim saved As M_SYSF_REC = M_SYSF_TB(71)
        M_SYSF_TB(71).PARA1 = "REPORT"
        Dim ps As String = PrintFile("jibai94041.ps")
        Answer(Of frm69自賠責請求書印刷)(Sub(x)
                                       ToFile(x.PrintDocument1, ps)
                                       Raise(x, "btnPRINT_Click")
                                   End Sub)
        Dim f As New frm69自賠責管理
        Try
            f.Show()
            f.cmbSIMEBI.SelectedItem = "2031/03"
            Dim row As ListViewItem = f.lvwICHIRAN.Items.Cast(Of ListViewItem).First(Function(x) x.SubItems(1).Text = "94041")
            Assert.Equal("2", row.SubItems(4).Text)
            Assert.Equal("西日本損保", row.SubItems(7).Text)
            row.Checked = True
            Raise(f, "btnPRINT_Click")
        Finally
            M_SYSF_TB(71) = saved
            f.Dispose()
        End Try
        Assert.Equal(1, D_JBAI_PRINT_CNT)
        Assert.Contains("%%Pages: 1", File.ReadAllText(ps))
        Assert.True(D_JBAI_GET("2031/03", 94041, 0))
        Assert.Equal(Now.ToString("yyyy/MM/dd"), D_JBAI.D0060)
    End Sub

    ' 請求先設定 of a claim, an existing company chosen and the person typed in as new (新規): the claim is
    ' stored with that new person.
    <Fact>
    Public Sub MotorInsuranceClaim_WithANewPerson_IsStoredWithThatPerson()
        Book()
        MSTDB.Execute("INSERT INTO D_JBSK (D0010, D0020, D0030, D0040) VALUES (42, '北日本損保', '0600001', '札幌市中央区')")
        ' The claim as frm69自賠責管理 hands it to the screen.
        SYS_JBAI_SIMEBI = "2031/05"
        D_JBAI = New D_JBAI_REC
        D_JBAI.D0010 = "2031/05" : D_JBAI.D0020 = 94042 : D_JBAI.D0025 = 0 : D_JBAI.D0040 = 500 : D_JBAI.KENSU = 1 : D_JBAI.D0060 = ""
        Dim f As New frm69自賠責請求先設定
        Try
            f.Show()
            f.cmbKAISYA.SelectedIndex = f.cmbKAISYA.Items.IndexOf("北日本損保")
            Raise(f, "btnTANTOU_MODE_Click")
            f.txtTANTOU.Text = "保険　一子"
            f.txtBUNSYO.Text = "3000"
            Raise(f, "btnKOSIN_Click")
        Finally
            f.Dispose()
        End Try
        Assert.True(D_JBAI_GET("2031/05", 94042, 0))
        Assert.True(D_JBST_GET(D_JBAI.D0030))
        Assert.Equal("保険　一子", D_JBST.D0030)
    End Sub

    ' A claim letter only previewed (プレビュー, the preview window then closed) is not stamped with a
    ' billing date.
    <Fact>
    Public Sub MotorInsuranceClaim_OnlyPreviewed_IsNotStamped()
        Book()
        MSTDB.Execute("INSERT INTO D_JBSK (D0010, D0020, D0030, D0040) VALUES (43, '東日本損保', '9800001', '仙台市青葉区')")
        MSTDB.Execute("INSERT INTO D_JBST (D0010, D0020, D0030) VALUES (43, 43, '保険　花子')")
        D_JBAI = New D_JBAI_REC
        D_JBAI.D0010 = "2031/06" : D_JBAI.D0020 = 94043 : D_JBAI.D0025 = 0 : D_JBAI.D0030 = 43 : D_JBAI.D0040 = 7000 : D_JBAI.D0050 = 3000 : D_JBAI.D0060 = ""
        Assert.True(D_JBAI_INS())
        ' The ticked claim as frm69自賠責管理 hands it to the printing screen.
        D_JBAI.SEIKY = "東日本損保" : D_JBAI.TANTO = "保険　花子" : D_JBAI.KNAME = "西　九郎" : D_JBAI.SELKB = "1"
        D_JBAI_TB = {D_JBAI} : D_JBAI_CNT = 1
        D_JBAI_PRINT_TB = {D_JBAI} : D_JBAI_PRINT_CNT = 1
        Dim saved As M_SYSF_REC = M_SYSF_TB(71)
        M_SYSF_TB(71).PARA1 = "REPORT"
        ' The preview window is left open for two seconds, as long as it takes to draw the letter.
        Answer(Of PrintPreviewDialog)(Sub(p)
                                          Pump(Function() False, 2)
                                          p.Close()
                                      End Sub)
        Dim f As New frm69自賠責請求書印刷
        Try
            f.Show()
            Raise(f, "btnPREVIEW_Click")
        Finally
            M_SYSF_TB(71) = saved
            f.Dispose()
        End Try
        Assert.True(D_JBAI_GET("2031/06", 94043, 0))
        Assert.Equal("", D_JBAI.D0060)
    End Sub

    <Fact>
    Public Sub Import_ListsItsBadRowInTheImportErrors()
        IxneVikFixture.Init()
        Dim fname As String = Path.Combine(IxneVikFixture.RunFolder, "nyuko.csv")
        File.WriteAllLines(fname, {"JAN,数量", "4999999999991,5"}, Text.Encoding.Default)
        Dim listed As String() = Nothing
        Answer(Of frm94IMPORT_ERROR)(Sub(x)
                                      listed = x.lvwICHIRAN.Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems(1).Text & "|" & r.SubItems(2).Text).ToArray()
                                      x.Close()
                                  End Sub)
        Import("入庫データインポート", 215, 3, fname & ",0", "0,1,2", ",,")
        Assert.Equal({"■ＪＡＮコード未登録|4999999999991,5"}, listed)
    End Sub

    ' The same import saved with the title box unticked (",1"), a file without a title row: its first
    ' row is read as data, not skipped as a title.
    <Fact>
    Public Sub Import_SavedWithoutTitle_ReadsTheFirstRow()
        IxneVikFixture.Init()
        Dim fname As String = Path.Combine(IxneVikFixture.RunFolder, "nyuko.csv")
        File.WriteAllLines(fname, {"4999999999991,5"}, Text.Encoding.Default)
        Dim listed As String() = Nothing
        Answer(Of frm94IMPORT_ERROR)(Sub(x)
                                      listed = x.lvwICHIRAN.Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems(1).Text & "|" & r.SubItems(2).Text).ToArray()
                                      x.Close()
                                  End Sub)
        Import("入庫データインポート", 215, 3, fname & ",1", "0,1,2", ",,")
        Assert.Equal({"■ＪＡＮコード未登録|4999999999991,5"}, listed)
    End Sub

    ' OTC item import (基本設定 → frm94): a row whose price is not a number is not imported, and the
    ' confirmation says that some rows failed.
    <Fact>
    Public Sub ItemImport_RowWithBadPrice_IsReportedAsFailed()
        IxneVikFixture.Init()
        Dim fname As String = Path.Combine(IxneVikFixture.RunFolder, "items.csv")
        File.WriteAllLines(fname, {"JAN,商品名,売価,部門", "4999999999992,試験品,abc,1"}, Text.Encoding.Default)
        Import("ＯＴＣ商品マスタインポート", 208, 16, fname & ",0", "1,2,,3,,,4" & New String(","c, 9), New String(","c, 15))
        Assert.False(M_ITEM_GET("4999999999992"))
        Assert.Equal("　※インポートに失敗したデータがあります。", frm91KAKUNIN_MSG2)
    End Sub

    Friend Shared Function Inner(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) Inner(x).Concat({x}))
    End Function

    ' 売掛患者 (frm85) → CSVインポート (frm94), first use (no saved file): the file picked in the file dialog,
    ' two patients of facility 904 under a title row, is the one imported, and both are listed under 904.
    <Fact>
    Public Sub Import_TwoPatientsOfThePickedFile_AreListedUnderTheirFacility()
        Book()
        Dim fname As String = Path.Combine(IxneVikFixture.RunFolder, "kanja.csv")
        File.WriteAllLines(fname, {"施設,患者ID,カナ,氏名", "904,94051,ﾆｼ ｲﾁ,西　一", "904,94052,ﾆｼ ﾆ,西　二"}, Text.Encoding.Default)
        M_SYSF_TB(204).PARA1 = ""
        Answer(Of frm94IMPORT)(Sub(x)
                                   x.txtKOU01.Text = "1" : x.txtKOU02.Text = "2" : x.txtKOU03.Text = "3" : x.txtKOU04.Text = "4"
                                   x.chkTITLE.Checked = True
                                   x.btnIMPORT.PerformClick()
                                   x.btnHOZON.PerformClick()
                                   x.btnCLOSE.PerformClick()
                               End Sub)
        Answer(Of Form)(Sub(d)
                            Dim name As ComboBox = Inner(d).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                            name.Text = fname
                            d.AcceptButton.PerformClick()
                        End Sub, Function(d) d.GetType().Name = "DialogForm")
        Answer(Of frm91確認)(Sub(x) x.Close())
        Dim f As New frm85MNT_売掛患者
        f.Show()
        DM_KNJA = New KANJA_TBL_REC     ' no patient read since the start
        Fire(f.btnCSVIMP)
        f.cmbSISETSU.SelectedIndex = f.cmbSISETSU.Items.Cast(Of Object)().ToList().FindIndex(Function(x) CStr(x).StartsWith("904"))
        Dim ids As String() = f.lvwICHIRAN.Items.Cast(Of ListViewItem)().Select(Function(r) r.SubItems(1).Text.Trim()).ToArray()
        f.Close()
        Assert.Equal({"94051", "94052"}, ids.OrderBy(Function(x) x).ToArray())
    End Sub
End Class
