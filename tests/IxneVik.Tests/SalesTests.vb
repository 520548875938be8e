' The totals of the sales slip (KINGAKU_KEISAN), a sale keyed in (code, department, search),
' paid by typing cash, stored and voided by its function key, the 未収計上 void, the receipt of payment, the journal
' search, reprint, returns (in-screen and whole receipt), cash in, the provisional payment and the
' unpaid prescriptions' reason and facility, through frm10売上登録's own routines and the screens
' it opens.

Public Class SalesTests

    ' The cashier at the screen: text typed into a box and a key pressed on it, a function key
    ' pressed; raised on the control itself, so only handlers the form has joined hear them.
    Private Shared Sub Key(ByVal box As Control, ByVal text As String, Optional ByVal k As Char = ChrW(13))
        box.Text = text
        Fire(box, "OnKeyPress", New KeyPressEventArgs(k))
    End Sub
    Private Shared Sub Click(ByVal key As Control)
        Fire(key, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
    End Sub

    ' A department of the master (M_BUMN), read back as the sales screen reads it.
    Friend Shared Sub Dept(ByVal code As Integer, ByVal name As String)
        MSTDB.Execute("DELETE FROM M_BUMN WHERE D0010 = " & code)
        MSTDB.Execute("INSERT INTO M_BUMN (D0010, D0030, D0050, D0060, D0070) VALUES (" & code & ", '" & name & "', '0', '0', 10)")
        M_BUMN_GETALL("")
    End Sub

    ' A reason of the master (M_RIYU): kind "3" cash in, "4" cash out.
    Private Shared Sub Riyu(ByVal kind As String, ByVal code As Integer, ByVal name As String)
        MSTDB.Execute("DELETE FROM M_RIYU WHERE D0010 = '" & kind & "' AND D0020 = " & code)
        MSTDB.Execute("INSERT INTO M_RIYU (D0010, D0020, D0030, D0040, D0110, D0120, D0130) VALUES ('" & kind & "', " & code & ", '" & name & "', '0', '2', 0, '0')")
    End Sub

    ' An unpaid prescription the receipt computer hands over (NSIPS INDEX/DATA files), received by the
    ' link's NSIPS_WATCH_MAIN; the sales screen is then on today.
    Friend Shared Sub UnpaidPrescription(ByVal kanja As Integer, ByVal no As Integer, ByVal futan As Integer)
        Dim root As String = Path.Combine(IxneVikFixture.RunFolder, "nsips", "SIPS1")
        M_SYSF_TB(282).PARA1 = root : M_SYSF_TB(282).PARA3 = "20000101"
        NSIPS_INDEX_PATH = Path.Combine(root, "INDEX") : NSIPS_DATA_PATH = Path.Combine(root, "DATA")
        Directory.CreateDirectory(NSIPS_INDEX_PATH) : Directory.CreateDirectory(NSIPS_DATA_PATH)
        SYS_EDATE = Now.ToString("yyyyMMdd") : SYS_EDATE2 = Now.ToString("yyyy/MM/dd")
        NsipsTests.WriteNsips(kanja, no, "ミシュウ", futan, 0)
        NsipsTests.Receive()
    End Sub

    ' A cash sale of one department line (Pay).
    Friend Shared Function CashSale(ByVal f As frm10売上登録, ByVal dept As Integer, ByVal price As Integer, ByVal paid As Integer) As Integer
        Assert.True(BUMON_CHECK(dept))
        URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D0090 = price
        Run(f, "KINGAKU_KEISAN")
        Return Pay(f, paid)
    End Function

    ' The slip paid in cash (the tender NewSale sets) and completed as the payment screen completes it
    ' (receipt printed, journal written, D_URIF stored); returns its receipt number.
    Friend Shared Function Pay(ByVal f As frm10売上登録, ByVal paid As Integer) As Integer
        Assert.True(CBool(Run(f, "SiharaiSyori", 0, 1S, paid, paid)))
        Run(f, "KINGAKU_KEISAN")
        Assert.True(CBool(Run(f, "KESSAI_KANRYOU_SYORI")))
        f.timMODORU.Enabled = False
        Return RYOSYU_RESNO
    End Function

    Friend Shared Function NewSale(ByVal pos As Short) As frm10売上登録
        IxneVikFixture.Init()
        SYS_EDATE = "20300610"
        SYS_POS_NO = pos
        SYS_KAISETSU = 0
        SYS_EDATE_JYOTAI = "910"                     '営業中
        SVR_OYAKO_MODE = False             '単独レジ（子機の取引待ちなし）
        SYS_USERID = 10000 + M_SYSF_TB(1).PARA2    'frm00MAIN_Load：ユーザーID、電子ジャーナルの暗号キー、レシート幅
        GenerateKeyFromPassword()
        MAKE_RECEIPT_KIRIKAE()
        SYS_TENPOCODE = M_SYSF_TB(1).PARA1 : SYS_TENPONAME = M_SYSF_TB(2).PARA1     'frm00MAIN timSTART：店名（伝票の店名行）
        M_SYSF_TB(22).PARA1 = ""
        RECEIPT_BUFF_CLEAR()
        URIAGE_MEISAI_CNT = 0
        SNEBKEY_CNT = 0
        M_MIX1_CNT = 0
        TORIKEY_CNT = 1
        ReDim TORIKEY(0)
        TORIKEY(0).CODE = 1 : TORIKEY(0).NAME = "現金" : TORIKEY(0).FLG2 = "0" : TORIKEY(0).FLG3 = "1" : TORIKEY(0).FLG4 = "0" : TORIKEY(0).FLG5 = "0"
        Return New frm10売上登録
    End Function

    Private Shared Sub AddLine(ByVal price As Integer, ByVal qty As Short, ByVal taxkb As String, ByVal rate As Integer, Optional ByVal fflag As String = "000")
        Dim W As URIAGE_MEISAI_REC = Nothing
        W.D0050 = 61 : W.D0060 = "T" & URIAGE_MEISAI_CNT : W.D0070 = "商品" & URIAGE_MEISAI_CNT
        W.D0080 = qty : W.D0090 = price : W.D0110 = taxkb : W.D0115 = rate : W.D0120 = fflag
        W.MIXCD = "" : W.MIXKT = "" : W.D1000 = "" : W.D1210 = "0" : W.DELFG = "0" : W.INDEX = URIAGE_MEISAI_CNT
        URIAGE_MEISAI(URIAGE_MEISAI_CNT) = W
        URIAGE_MEISAI_CNT += 1S
    End Sub

    Private Shared Function Sum270() As Integer
        Dim s As Integer = 0
        For i As Integer = 0 To URIAGE_MEISAI_CNT - 1
            s += URIAGE_MEISAI(i).D0270
        Next
        Return s
    End Function

    <Fact>
    Public Sub Totals_TaxClassesAndRounding()
        Dim f As frm10売上登録 = NewSale(61)
        AddLine(1000, 2, "0", 10)       '外税10%、単品値引100 → 1,800
        URIAGE_MEISAI(0).NEBKN = 100
        AddLine(333, 1, "0", 8)         '外税8%
        AddLine(550, 1, "1", 10)        '内税10%
        AddLine(200, 1, "2", 0)         '非課税
        Assert.True(CBool(Run(f, "KINGAKU_KEISAN")))
        Assert.Equal(1800, URIAGE_MAIN.TTAI0B)
        Assert.Equal(180, URIAGE_MAIN.TAXG0B)
        Assert.Equal(26, URIAGE_MAIN.TAXG0A)            '26.64 は切捨て
        Assert.Equal(50, URIAGE_MAIN.TAXG1B)            '内税は合計に加えない
        Assert.Equal(200, URIAGE_MAIN.TANNB)
        Assert.Equal(3089, URIAGE_MAIN.URIA3)
        Assert.Equal(URIAGE_MAIN.URIA3, Sum270())
        M_SYSF_TB(22).PARA1 = "1"                       '四捨五入
        Run(f, "KINGAKU_KEISAN")
        Assert.Equal(27, URIAGE_MAIN.TAXG0A)
        Assert.Equal(3090, URIAGE_MAIN.URIA3)
        M_SYSF_TB(22).PARA1 = ""
    End Sub

    <Fact>
    Public Sub SubtotalDiscount_IsSpreadOverItsLines()
        Dim f As frm10売上登録 = NewSale(62)
        AddLine(1000, 1, "0", 10)
        AddLine(500, 1, "0", 10)
        AddLine(300, 1, "1", 8, "100")  '小計値引の対象外
        SNEBKEY_CNT = 1
        SNEBKEY(0).SIYO = 1 : SNEBKEY(0).NKIN = 150
        Run(f, "KINGAKU_KEISAN")
        Assert.Equal(1500, URIAGE_MAIN.SHOTA)
        Assert.Equal(100, URIAGE_MEISAI(0).SYONE)
        Assert.Equal(50, URIAGE_MEISAI(1).SYONE)
        Assert.Equal(0, URIAGE_MEISAI(2).SYONE)
        Assert.Equal(1350, URIAGE_MAIN.TTAI0B)
        Assert.Equal(1785, URIAGE_MAIN.URIA3)
        Assert.Equal(URIAGE_MAIN.URIA3, Sum270())
    End Sub

    <Fact>
    Public Sub InclusiveTax_OfADiscountedLine_TakesOnlyItsOwnRate()
        Dim f As frm10売上登録 = NewSale(93)
        AddLine(1080, 1, "1", 8)        '内税8%、値引なし
        AddLine(1100, 1, "1", 10)       '内税10%、単品値引100
        URIAGE_MEISAI(1).NEBKN = 100
        Run(f, "KINGAKU_KEISAN")
        Assert.Equal(80, URIAGE_MEISAI(0).INTAX)
        Assert.Equal(100, URIAGE_MEISAI(1).INTAX)       '値引前 1,100 の内税
        Assert.Equal(10, URIAGE_MEISAI(1).INTNB)        '値引 100 の内税
    End Sub

    <Fact>
    Public Sub VoucherOverpayment_GivesTheSmallerCashBackAsChange()
        Dim f As frm10売上登録 = NewSale(94)
        AddLine(1500, 1, "2", 0)        '非課税 1,500
        TORIKEY_CNT = 2
        ReDim Preserve TORIKEY(1)
        TORIKEY(1).CODE = 4 : TORIKEY(1).NAME = "商品券" : TORIKEY(1).FLG2 = "0" : TORIKEY(1).FLG3 = "1" : TORIKEY(1).FLG4 = "1" : TORIKEY(1).FLG5 = "0"
        Run(f, "KINGAKU_KEISAN")
        Assert.True(CBool(Run(f, "SiharaiSyori", 0, 1S, 100, 100)))      '現金 100
        Assert.True(CBool(Run(f, "SiharaiSyori", 1, 1S, 1700, 1700)))    '商品券 1,700（おつりの出ない券）
        Run(f, "KINGAKU_KEISAN")
        Assert.Equal(0, TORIKEY(0).SKIN)
        Assert.Equal(100, TORIKEY(0).TURI)              '現金 100 はおつりで返す
        Assert.Equal(100, URIAGE_MAIN.TSURI)
    End Sub

    <Fact>
    Public Sub Discount_OverThePrice_IsRefusedAndUndone()
        Dim f As frm10売上登録 = NewSale(63)
        AddLine(500, 1, "0", 10)
        Assert.False(CBool(Run(f, "MEISAI_NEBIKI_KEISAN", 0, 1S, 600)))
        Assert.Equal(0, URIAGE_MEISAI(0).NEBKN)
        Assert.Equal(550, URIAGE_MAIN.URIA3)
    End Sub

    <Fact>
    Public Sub UnknownOrEmptyCode_IsRefused()
        Dim f As frm10売上登録 = NewSale(64)
        Assert.False(f.PLU_CHECK("4999999999999"))
        Assert.False(BUMON_CHECK(987))
        Assert.Equal(0, URIAGE_MEISAI_CNT)
    End Sub

    <Fact>
    Public Sub KeyedSale_IsStored_ThenVoidedByItsKey()
        Dim f As frm10売上登録 = NewSale(65)
        Dept(65, "雑貨")
        M_BUMN_CNT = 0                                  'the screen reads the departments as it opens
        MSTDB.Execute("DELETE FROM M_ITEM WHERE D0010 = '4900000006501'")
        MSTDB.Execute("INSERT INTO M_ITEM (D0010, D0020, D0050, D0060, D0070, D0090, D0100, D0110) VALUES ('4900000006501', '石けん', 300, 100, 65, '000', '20000101', '29991231')")
        SYS_TANTOU.D0010 = 1
        f.Show()
        Key(f.txtINDATA, "4900000006501")
        Key(f.txtINDATA, "4900000006501")               '同じ商品は数量２
        Key(f.txtINDATA, "65")                          '部門キー、続けて金額
        Key(f.txtINDATA, "480")
        Assert.Equal(2, URIAGE_MEISAI_CNT)
        Assert.Equal(2, URIAGE_MEISAI(0).D0080)
        Assert.Equal(1188, URIAGE_MAIN.URIA3)
        Click(f.btnKINOU09)                             'お支払へ、現金（1）、金額
        Key(f.txtINDATA, "1")
        Key(f.txtINDATA, "1000")                        '残額があれば支払を続ける
        Assert.Null(Scalar("SELECT D0090 FROM D_URIF WHERE D0020 = 65"))
        Key(f.txtINDATA, "1")
        Key(f.txtINDATA, "2000")
        f.timMODORU.Enabled = False
        Assert.Equal("お　釣　り", f.lblZNGAKU_H.Text)
        Assert.EndsWith("812", f.lblZNGAKU.Text)
        Dim resno As Integer = RYOSYU_RESNO
        Assert.True(D_URIF_GET(CStr(resno), SYS_EDATE, CStr(SYS_POS_NO)))
        Assert.Equal(1188, D_URIF.D0440)
        Key(f.txtINDATA, "")                            '完了画面から次の売上へ
        MSTDB.Execute("DELETE FROM D_URIF WHERE D0020 = 64")     '同じ営業日に別のレジが出した同じレシート番号
        MSTDB.Execute("INSERT INTO D_URIF (D0010, D0020, D0030, D0080, D0090, D0095) VALUES ('" & SYS_EDATE & "', 64, " & resno & ", '0', 0, '')")

        '取消キー：frm14 で当日のレシートを選び、確認して取消伝票を計上する
        Answer(Of frm14レシート取消)(Sub(w)
                                          w.txtRESNO.Text = CStr(resno) : w.txtKINGAKU.Text = "1188"
                                          w.btnOK.PerformClick()
                                      End Sub)
        Answer(Of frm92選択)(Sub(w) w.btnYES.PerformClick())
        Click(f.btnKINOU13)
        Assert.True(D_URIF_GET(CStr(resno), SYS_EDATE, CStr(SYS_POS_NO)))
        Assert.Equal("1", D_URIF.D0080)
        Assert.Equal("0", Scalar("SELECT D0080 FROM D_URIF WHERE D0020 = 64 AND D0030 = " & resno))
        Dim rs As ADODB.Recordset = MSTDB.Execute("SELECT D0440 FROM D_URIF WHERE D0010 = '" & SYS_EDATE & "' AND D0020 = 65 AND D0090 = " & resno)
        Assert.False(rs.EOF)
        Assert.Equal(-1188, CInt(rs.Fields("D0440").Value))
        rs.Close()

        Key(f.txtINDATA, "4900000006501")               '次の売上も現金で完了する
        Click(f.btnKINOU09)
        Key(f.txtINDATA, "1")
        Key(f.txtINDATA, "500")
        f.timMODORU.Enabled = False
        Assert.EndsWith("170", f.lblZNGAKU.Text)
        Assert.NotNull(Scalar("SELECT D0090 FROM D_URIF WHERE D0020 = 65 AND D0440 = 330"))
        f.Close()
    End Sub

    <Fact>
    Public Sub Enter_RefusedOnASubRegister_LeavesTheKeysWorking()
        Dim f As frm10売上登録 = NewSale(95)
        Dept(95, "子レジ部門")
        M_BUMN_CNT = 0
        f.Show()
        SVR_OYAKO_MODE = True : SYS_SUBPOS_NO = "1"     '子レジ：親レジの開設がまだ
        Answer(Of frm91確認)(Sub(w) w.Close())
        Key(f.txtINDATA, "95")
        Assert.Equal(0, URIAGE_MEISAI_CNT)
        SVR_OYAKO_MODE = False : SYS_SUBPOS_NO = ""
        Key(f.txtINDATA, "95")                          '部門キー、続けて金額
        Key(f.txtINDATA, "480")
        Assert.Equal(1, URIAGE_MEISAI_CNT)
        Assert.Equal(480, URIAGE_MEISAI(0).D0090)
        f.Dispose()
    End Sub

    ' Enter on an empty slip with point members on (setting 221) and 会員選択 (setting 225 PARA4): はい at
    ' ポイント会員ではありませんか？ opens the member search (frm18), left with 戻る; the key was taken there,
    ' and the department and amount keyed next land on the slip.
    <Fact>
    Public Sub Enter_TakenByMemberSelection_LeavesTheKeysWorking()
        Dim f As frm10売上登録 = NewSale(97)
        Dept(97, "会員部門")
        M_BUMN_CNT = 0
        Dim saved221 As M_SYSF_REC = M_SYSF_TB(221), saved225 As M_SYSF_REC = M_SYSF_TB(225)
        M_SYSF_TB(221).PARA1 = "1" : M_SYSF_TB(221).PARA3 = "1"     '会員への患者コピーは済
        M_SYSF_TB(225).PARA4 = "1"
        f.Show()
        Dim searched As Boolean = False
        Answer(Of frm92選択)(Sub(w) w.btnYES.PerformClick())
        Answer(Of frm18ポイント会員検索)(Sub(m)
                                              searched = True
                                              m.btnCANCEL.PerformClick()
                                          End Sub)
        Key(f.txtINDATA, "97")
        M_SYSF_TB(225) = saved225
        Assert.Null(Fault)
        Assert.True(searched)
        Assert.Equal(0, URIAGE_MEISAI_CNT)
        Key(f.txtINDATA, "97")                          '部門キー、続けて金額
        Key(f.txtINDATA, "480")
        M_SYSF_TB(221) = saved221
        Assert.Equal(1, URIAGE_MEISAI_CNT)
        Assert.Equal(480, URIAGE_MEISAI(0).D0090)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub MixLine_IsListedWithTheOthers()
        Dim f As frm10売上登録 = NewSale(96)
        f.Show()
        For i As Integer = 1 To 5
            AddLine(100, 1, "2", 0)
        Next
        AddLine(0, 1, "6", 0)                           'MIX2 の明細
        URIAGE_MEISAI(5).D0060 = ""
        Run(f, "KINGAKU_KEISAN")
        Run(f, "GAMEN_HYOUJI", 0)
        Assert.Equal(6, f.lvwUriage.Items.Count)
        Assert.Equal(URIAGE_MAIN.URIA3.ToString("C"), f.lblGOUKEI.Text)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub Item_FoundBySearch_LandsOnTheSlip()
        Dim f As frm10売上登録 = NewSale(70)
        Dept(70, "検索部門")
        MSTDB.Execute("DELETE FROM M_ITEM WHERE D0010 = '4900000007001'")
        MSTDB.Execute("INSERT INTO M_ITEM (D0010, D0020, D0040, D0050, D0060, D0070, D0090, D0100, D0110) VALUES ('4900000007001', 'ケンサク目薬', 'ｹﾝｻｸﾒｸﾞｽﾘ', 700, 300, 70, '000', '20000101', '29991231')")
        f.Show()
        Answer(Of frm13商品検索)(Sub(w)
                                      Key(w.txtKAKANAME, "ｹﾝｻｸ")
                                      w.lvwMasterList.Items(0).Selected = True
                                      Fire(w.lvwMasterList)
                                      w.btnSENTAKU.PerformClick()
                                  End Sub)
        Click(f.btnKINOU04)                             '商品検索キー
        Assert.Equal(1, URIAGE_MEISAI_CNT)
        Assert.Equal("4900000007001", URIAGE_MEISAI(0).D0060)
        Assert.Equal(770, URIAGE_MAIN.URIA3)
        f.Dispose()                                     '売上中は閉じない
    End Sub

    ' The search's kana keyboard (frm97) switched to letters, then to capitals: a key for each of A to Z.
    <Fact>
    Public Sub KanaKeyboard_Capitals_HaveEveryLetter()
        IxneVikFixture.Init()
        Dim k As New frm97カナキーボード
        k.Show()
        k.btnABC123.PerformClick()
        k.btnABC123.PerformClick()
        Dim letters As String = String.Concat(ReceivablesTests.Inner(k).OfType(Of Button)().Select(Function(b) b.Text).Where(Function(t) t.Length = 1 AndAlso t >= "A" AndAlso t <= "Z").OrderBy(Function(t) t))
        k.Dispose()
        Assert.Equal("ABCDEFGHIJKLMNOPQRSTUVWXYZ", letters)
    End Sub

    <Fact>
    Public Sub Receipts_AreNumberedInTurn_OnTheRegistersCounter()
        Dim f As frm10売上登録 = NewSale(2)                '２号機：D_CTRL のキー 3
        Dept(92, "番号部門")
        f.Show()
        Dim first As Integer = CashSale(f, 92, 100, 110)
        Key(f.txtINDATA, "")
        Dim second As Integer = CashSale(f, 92, 200, 220)
        Assert.Equal(first + 1, second)
        Assert.Equal(second, CInt(Scalar("SELECT D0040 FROM D_CTRL WHERE D0020 = 3")))
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM D_URIF WHERE D0020 = 2 AND D0030 = " & second)))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub UnpaidKey_VoidsTheReceiptAndKeepsItForPayment()
        Dim f As frm10売上登録 = NewSale(73)
        Dept(73, "未収部門")
        f.Show()
        Dim resno As Integer = CashSale(f, 73, 900, 990)
        Key(f.txtINDATA, "")
        Dim title As String = ""
        Answer(Of frm14レシート取消)(Sub(w)
                                          title = w.lblTITLE.Text
                                          w.txtRESNO.Text = CStr(resno) : w.txtKINGAKU.Text = "990"
                                          w.btnOK.PerformClick()
                                      End Sub)
        Answer(Of frm92選択)(Sub(w) w.btnYES.PerformClick())
        Answer(Of frm91確認)(Sub(w) w.btnYES.PerformClick())
        Click(f.btnKINOU33)                             '【未収計上】入金
        Assert.Equal("【未収計上】入金処理", title)
        Assert.True(D_URIF_GET(CStr(resno), SYS_EDATE, CStr(SYS_POS_NO)))
        Assert.Equal("1", D_URIF.D0080)
        Assert.Equal(1, URIAGE_MEISAI_CNT)              '明細は支払を待つ
        Assert.Equal(990, URIAGE_MAIN.URIA3)
        Assert.Equal(0, URIAGE_MAIN.DELNO)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub ReceiptOfPayment_IsPrintedToTheJournal()
        IxneVikFixture.Init()
        SYS_EDATE = "20300611"
        SYS_POS_NO = 66
        RYOSYU_KIN = 1100
        RYOSYU_TAX = 100
        Dim f As New frm17領収書
        f.Show()
        f.txtATE.Text = "テスト商会"
        Run(f, "btnOK_Click", f, EventArgs.Empty)
        Assert.Equal("テスト商会", RYOSYU_ATE)
        Assert.True(D_REPR_GET(SYS_RESNO, 0))
        Dim text As String = ""
        For i As Integer = 0 To REP_DATA_COUNT - 1
            text &= REP_DATA(i).PRTTXT & vbLf
        Next
        Assert.Contains("テスト商会", text)
        Assert.Contains(StrConv("1,100", VbStrConv.Wide), text)        '領収額は全角
    End Sub

    <Fact>
    Public Sub PrintedSale_IsFoundByTheJournalSearch()
        Dim f As frm10売上登録 = NewSale(67)
        SYS_EDATE = "20300620" : SYS_EDATE2 = "2030/06/20"
        Dept(67, "ジャーナル部門")
        Dim resno As Integer = CashSale(f, 67, 700, 1000)
        Dim j As New frm49ジャーナル検索
        j.Show()                                        'Load searches the business day
        j.txtRES1.Text = CStr(resno)
        Run(j, "btnKENSAKU_Click", j, EventArgs.Empty)
        Dim text As String = String.Join(vbLf, j.lvwJNLDSP.Items.Cast(Of ListViewItem).Select(Function(x) x.SubItems(2).Text))
        j.Close()
        Assert.Contains("ジャーナル部門", text)           '品名（住所で始まる行だけが見出しに置換される）
        Assert.Contains("\770", text)                   '合計
        Assert.Contains("ﾚｼｰﾄNo " & resno.ToString("0000"), text)
    End Sub

    <Fact>
    Public Sub SaleReceipt_IsReprintedFromItsStoredCopy()
        Dim f As frm10売上登録 = NewSale(68)
        SYS_EDATE = "20300621"
        Dept(68, "再印刷部門")
        Dim resno As Integer = CashSale(f, 68, 500, 550)
        RECEIPT_BUFF_CLEAR()
        Answer(Of frm21レシート再印刷)(Sub(w)
                                           w.txtRESNO.Text = CStr(resno)
                                           Run(w, "btnOK_Click", w, EventArgs.Empty)
                                       End Sub)
        Run(f, "KINOU_REPRINT")                         '機能キー16
        Dim text As String = String.Join(vbLf, Enumerable.Range(0, PRT_DATA_COUNT).Select(Function(i) PRT_DATA(i).PRTTXT))
        Assert.Contains("再印刷部門", text)
        Assert.Contains("ﾚｼｰﾄNo " & resno.ToString("0000") & "R", text)
    End Sub

    <Fact>
    Public Sub ReturnRegistration_IsStoredAsARefund()
        Dim f As frm10売上登録 = NewSale(69)
        SYS_EDATE = "20300622"
        Dept(69, "返品部門")
        Run(f, "KINOU_HENPIN_TOUROKU")                  '機能キー14：返品・返金
        Assert.Equal("返品・返金", f.lblMODE.Text)
        Dim resno As Integer = CashSale(f, 69, 300, 330)
        Assert.True(D_URIF_GET(CStr(resno), SYS_EDATE, CStr(SYS_POS_NO)))
        Assert.Equal("1", D_URIF.D0070)                 '返品伝票
        Assert.Equal(-330, D_URIF.D0440)
        Assert.Equal("■■　レ　シ　ー　ト　返　品　■■", PRT_DATA(0).PRTTXT)    '80mm 幅の返品レシート見出し
    End Sub

    <Fact>
    Public Sub PastReceipt_IsReturnedWhole()
        Dim f As frm10売上登録 = NewSale(6)           '一括返品№はレジ番号１桁
        SYS_EDATE = "20300623"
        Dept(60, "一括返品部門")
        Dim resno As Integer = CashSale(f, 60, 1000, 1100)
        SYS_EDATE = "20300624"                          '翌営業日に返品する
        RECEIPT_BUFF_CLEAR()
        Answer(Of frm15返品)(Sub(w)
                                 w.txtEDATEY.Text = "2030" : w.txtEDATEM.Text = "06" : w.txtEDATED.Text = "23"
                                 w.txtRESNO.Text = CStr(resno) : w.txtKINGAKU.Text = "1100"
                                 Run(w, "btnOK_Click", w, EventArgs.Empty)
                             End Sub)
        Answer(Of frm92選択)(Sub(w) Run(w, "btnYES_Click", w, EventArgs.Empty))
        Run(f, "KINOU_HENPIN_IKKATSU")                  '機能キー15
        Assert.True(D_URIF_GET(CStr(resno), "20300623", "6"))
        Assert.Equal("1", D_URIF.D0085)                 '一括返品済
        Dim rs As ADODB.Recordset = MSTDB.Execute("SELECT D0440 FROM D_URIF WHERE D0010 = '20300624' AND D0020 = 6 AND D0095 = '203006236" & resno.ToString("0000") & "'")
        Assert.False(rs.EOF)
        Assert.Equal(-1100, CInt(rs.Fields("D0440").Value))
        rs.Close()
    End Sub

    ' The return screen lists each receipt's payment; an uncollected one (未収金) shows none, also
    ' after a day whose first receipt was paid in cash was listed.
    <Fact>
    Public Sub ReturnList_ShowsNoPaymentForAnUncollectedReceipt()
        IxneVikFixture.Init()
        SYS_POS_NO = 7
        For Each d As String() In {New String() {"20300625", "1"}, New String() {"20300626", "9"}}
            MSTDB.Execute("INSERT INTO D_URIF (D0010, D0020, D0030, D0060, D0070, D0080, D0085, D0090, D0095, D0440) VALUES ('" & d(0) & "', 7, 1, '0', '0', '0', '0', 0, '', 500)")
            MSTDB.Execute("INSERT INTO D_UTRI (D0010, D0020, D0030, D0040) VALUES ('" & d(0) & "', 7, 1, " & d(1) & ")")
        Next
        SYS_FORM_NAME_KUBUN = "返品・返金"
        Dim w As New frm15返品
        w.Show()
        w.txtEDATEY.Text = "2030" : w.txtEDATEM.Text = "06"
        Key(w.txtEDATED, "25")
        Dim cash As String = w.lvwREST.Items(0).SubItems(5).Text
        Key(w.txtEDATED, "26")
        Dim uncollected As String = w.lvwREST.Items(0).SubItems(5).Text
        w.Close()
        Assert.Equal({"現金", ""}, {cash, uncollected})
    End Sub

    ' Two receipts' discounts loaded in turn (D_UNEB_GET, as the void and the return load them): the
    ' second receipt, without a subtotal discount, keeps nothing of the first one's 150.
    <Fact>
    Public Sub ReceiptDiscounts_LoadedInTurn_KeepNothingOfTheEarlierReceipt()
        NewSale(71)
        SNEBKEY_CNT = 1 : SNEBKEY(0).CODE = 1
        MSTDB.Execute("INSERT INTO D_UNEB (D0010, D0020, D0030, D0040, D0050, D0060) VALUES ('20300610', 71, 1, '2', 1, 150)")
        Assert.True(D_UNEB_GET("1", "20300610", "71"))
        Assert.Equal(150, SNEBKEY(0).NKIN)
        Assert.True(D_UNEB_GET("2", "20300610", "71"))
        Assert.Equal(0, CInt(SNEBKEY(0).SIYO))
        Assert.Equal(0, SNEBKEY(0).NKIN)
    End Sub

    <Fact>
    Public Sub CashIn_IsStored()
        Dim f As frm10売上登録 = NewSale(74)
        Riyu("3", 30, "両替金")
        Answer(Of frm30入出金登録)(Sub(w)
                                         w.txtCODE.Text = "30" : w.txtRIYU.Text = "銀行から" : w.txtINDATA.Text = "5000"
                                         Run(w, "btnOK_Click", w, EventArgs.Empty)
                                     End Sub)
        Run(f, "KINOU_NYUKIN")                          '機能キー10（営業日は EIGYOU_DATE_SYUTOKU が決める）
        Dim rs As ADODB.Recordset = MSTDB.Execute("SELECT D0440, D0120, D0030 FROM D_URIF WHERE D0010 = '" & SYS_EDATE & "' AND D0020 = 74 AND D0060 = '3'")
        Assert.False(rs.EOF)
        Assert.Equal(5000, CInt(rs.Fields("D0440").Value))
        Assert.Equal(30, CInt(rs.Fields("D0120").Value))
        Assert.Equal(CInt(PRT_DATA_COUNT), CInt(MSTDB.Execute("SELECT MAX(D0050) FROM D_REPR WHERE D0010 = '" & SYS_EDATE & "' AND D0020 = 74 AND D0040 = " & CInt(rs.Fields("D0030").Value)).Fields(0).Value))   '伝票の全行が再印刷用に保存
        rs.Close()
    End Sub

    ' A master of exactly twelve cash-in reasons: the list shows all twelve and the last one can be picked.
    <Fact>
    Public Sub CashIn_ListsAndPicksTheTwelfthReason()
        Dim f As frm10売上登録 = NewSale(66)
        MSTDB.Execute("DELETE FROM M_RIYU WHERE D0010 = '3'")
        For code As Integer = 61 To 72
            Riyu("3", code, "入金理由" & code)
        Next
        Dim picked As String = Nothing
        Answer(Of frm30入出金登録)(Sub(w)
                                         w.lvwRIYU.Items(11).Selected = True
                                         Run(w, "lvwRIYU_Click", w, EventArgs.Empty)
                                         picked = w.txtCODE.Text
                                         w.Close()
                                     End Sub)
        Run(f, "KINOU_NYUKIN")
        Assert.Null(Fault)
        Assert.Equal("72", picked)
    End Sub

    <Fact>
    Public Sub ProvisionalPayment_IsPaidOutThenSettled()
        Dim f As frm10売上登録 = NewSale(75)
        Riyu("4", 1, "仮払金")
        Riyu("4", 40, "交通費")
        Answer(Of frm30入出金登録)(Sub(w)
                                         w.txtCODE.Text = "1" : w.txtCODE2.Text = "40" : w.txtRIYU.Text = "出張" : w.txtINDATA.Text = "10000"
                                         Run(w, "btnOK_Click", w, EventArgs.Empty)
                                     End Sub)
        Run(f, "KINOU_SYUKKIN")                         '機能キー11：出金（前借）
        Answer(Of frm31仮払金精算)(Sub(w)
                                         Dim i As Integer = Array.FindIndex(D_KARI_TB, Function(k) k.レジ番号 = 75)
                                         w.lvwMAEGARI.Items(i).Selected = True
                                         Run(w, "lvwMAEGARI_Click", w, EventArgs.Empty)
                                         w.txtSEISAN.Text = "7500"
                                         Run(w, "btnOK_Click", w, EventArgs.Empty)
                                     End Sub)
        Run(f, "KARIBARAI_SEISAN")                      '機能キー18
        Dim rs As ADODB.Recordset = MSTDB.Execute("SELECT 仮払金額, 精算区分, 精算金額 FROM D_KARI WHERE レジ番号 = 75")
        Assert.False(rs.EOF)
        Assert.Equal(10000, CInt(rs.Fields("仮払金額").Value))
        Assert.Equal("1", CStr(rs.Fields("精算区分").Value))
        Assert.Equal(7500, CInt(rs.Fields("精算金額").Value))
        rs.Close()
        rs = MSTDB.Execute("SELECT D0060, SUM(D0440) AS K FROM D_URIF WHERE D0020 = 75 GROUP BY D0060 ORDER BY D0060")
        Assert.Equal("3", CStr(rs.Fields("D0060").Value))                 '仮払金の戻り（入金）
        Assert.Equal(10000, CInt(rs.Fields("K").Value))
        rs.MoveNext()
        Assert.Equal("4", CStr(rs.Fields("D0060").Value))                 '前借 10,000＋精算 7,500（出金）
        Assert.Equal(17500, CInt(rs.Fields("K").Value))
        rs.Close()
    End Sub

    <Fact>
    Public Sub UnpaidPrescription_GetsItsReason()
        Dim f As frm10売上登録 = NewSale(76)
        UnpaidPrescription(7601, 76, 1200)
        Answer(Of frm23処方せん照会)(Sub(w)
                                         NsipsTests.ClickPatient(w, 7601)
                                         Run(w, "btnMEMO_Click", w, EventArgs.Empty)
                                         Run(w, "btnCLOSE_Click", w, EventArgs.Empty)
                                     End Sub)
        Answer(Of frm35未収理由)(Sub(w)
                                    w.cmbRIYU.Text = "保険証確認待ち" : w.txtYOTEI.Text = "20300701"
                                    Run(w, "btnOK_Click", w, EventArgs.Empty)
                                End Sub)
        Run(f, "KINOU_CHOZAI_FUTANKIN")                 '機能キー1
        Dim rs As ADODB.Recordset = MSTDB.Execute("SELECT D1120, D1130 FROM DM_RZPT WHERE D0010 = 7601")
        Assert.False(rs.EOF)
        Assert.Equal("保険証確認待ち", CStr(rs.Fields("D1120").Value))
        Assert.Equal("2030/07/01", CStr(rs.Fields("D1130").Value))
        rs.Close()
    End Sub

    <Fact>
    Public Sub UnpaidAmount_TakesOffFacilityPaymentsAndShortfallsOnAccount()
        IxneVikFixture.Init()
        MSTDB.Execute("INSERT INTO DM_RZPT (D0010, D0020, D0180) VALUES (9701, 'R9701', 5000)")
        ' 施設の入金（施設ヘッダのレシート 10000 台）1,000 と、売掛で処理した不足分 1,500
        For Each r As Integer() In {New Integer() {10971, 0, 1000}, New Integer() {9701, 97, 1500}}
            MSTDB.Execute("INSERT INTO D_URIF (D0010, D0020, D0030, D0060, D0080, D0090) VALUES ('20300611', 97, " & r(0) & ", '0', '0', 0)")
            MSTDB.Execute("INSERT INTO D_UMEI (D0010, D0020, D0030, D0040, D0050, D0270, D1000, D1010, D1020, D1090)" &
                          " VALUES ('20300611', 97, " & r(0) & ", 1, 61, " & r(2) & ", 'R9701', " & r(1) & ", 9701, '0')")
        Next
        Assert.True(MISYU_URIAGE_KOUSIN(9701, "R9701"))
        Assert.Equal(2500, MISYU_URIAGE_URIKAKE)
        Assert.Equal(2500, CInt(Scalar("SELECT D1100 FROM DM_RZPT WHERE D0010 = 9701")))
        Assert.Equal(2500, CInt(Scalar("SELECT D1080 FROM DM_RZPT WHERE D0010 = 9701")))
    End Sub

    ' A prescription line of a patient whose prescription has no insurance type and no shipment date
    ' yet takes the adjustment of the prescription's unpaid row.
    <Fact>
    Public Sub PrescriptionLine_TakesTheAdjustmentOfItsUnpaidRow()
        Dim f As frm10売上登録 = NewSale(79)
        MSTDB.Execute("INSERT INTO DM_RZPT (D0010, D0020, D0190) VALUES (7901, 'R7901', '0')")
        MSTDB.Execute("INSERT INTO D_UMEI (D0010, D0020, D0030, D0040, D0050, D0270, D1000, D1020, D1090, D1180, D1190)" &
                      " VALUES ('20300609', 79, 88888, 1, 1, 1200, 'R7901', 7901, '0', 3, 0)")
        AddLine(1200, 1, "2", 0)
        URIAGE_MEISAI(0).D1000 = "R7901" : URIAGE_MEISAI(0).D1020 = 7901
        Run(f, "KINGAKU_KEISAN")
        Pay(f, 1200)
        Assert.Equal(3, CInt(Scalar("SELECT D1180 FROM D_UMEI WHERE D0020 = 79 AND D0030 <> 88888")))
    End Sub

    ' A facility's sale with no patient in its header records the patient of its prescription line.
    <Fact>
    Public Sub FacilitySale_RecordsThePatientOfItsPrescriptionLine()
        Dim f As frm10売上登録 = NewSale(81)
        AddLine(500, 1, "0", 10)
        AddLine(1200, 1, "2", 0)
        URIAGE_MEISAI(1).D1000 = "R8101" : URIAGE_MEISAI(1).D1010 = 81 : URIAGE_MEISAI(1).D1020 = 8101
        Run(f, "KINGAKU_KEISAN")
        URIAGE_MAIN.SSETU = 81
        Pay(f, URIAGE_MAIN.URIA3)
        Assert.Equal(8101, CInt(Scalar("SELECT D1020 FROM D_URIF WHERE D0020 = 81")))
    End Sub

    <Fact>
    Public Sub UnpaidRecovery_RunTwice_KeepsOneRowOfEachUnpaidAmount()
        IxneVikFixture.Init()
        ' 処方せん R9801: 過去日の未収 200、当日の未収 1,000、当日のレシート 5 の請求 300
        MSTDB.Execute("INSERT INTO D_URIF (D0010, D0020, D0030, D0080, D0090) VALUES ('" & SYS_EDATE & "', 98, 5, '0', 0)")
        For Each r As Object() In {New Object() {SYS_EDATE, 5, 999, 300}, New Object() {SYS_EDATE, 88888, 61, 1000}, New Object() {"20200101", 88888, 61, 200}}
            MSTDB.Execute("INSERT INTO D_UMEI (D0010, D0020, D0030, D0040, D0050, D0270, D1000, D1090)" &
                          " VALUES ('" & r(0) & "', 98, " & r(1) & ", 1, " & r(2) & ", " & r(3) & ", 'R9801', '0')")
        Next
        Assert.True(UREAGE_RECOVERY_RECEIPT(SYS_EDATE, 98, 5))
        Assert.True(UREAGE_RECOVERY_RECEIPT(SYS_EDATE, 98, 5))
        Dim strWHERE As String = " FROM D_UTRI WHERE D0010 = '" & SYS_EDATE & "' AND D0020 = 98 AND D0030 = 5 AND D0040 = 9"
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*)" & strWHERE & " AND D0045 = 0")))
        Assert.Equal(100, CInt(Scalar("SELECT D0060" & strWHERE & " AND D0045 = 0")))
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*)" & strWHERE & " AND D0045 = 1")))
        Assert.Equal(200, CInt(Scalar("SELECT D0060" & strWHERE & " AND D0045 = 1")))
    End Sub

    <Fact>
    Public Sub UnpaidPrescription_IsBookedToAFacility()
        Dim f As frm10売上登録 = NewSale(77)
        UnpaidPrescription(7701, 77, 900)
        MSTDB.Execute("DELETE FROM M_SSET WHERE D0010 = 77")
        MSTDB.Execute("INSERT INTO M_SSET (D0010, D0020, D0070, D0090, D0120) VALUES (77, '施設７７', '0', '31', '0')")
        Answer(Of frm23処方せん照会)(Sub(w)
                                         NsipsTests.ClickPatient(w, 7701)
                                         Run(w, "btnKAKESET_Click", w, EventArgs.Empty)
                                         Run(w, "btnCLOSE_Click", w, EventArgs.Empty)
                                     End Sub)
        Answer(Of frm29売掛施設割付)(Sub(w)
                                         w.lvwSISETSU.Items.Cast(Of ListViewItem).First(Function(x) x.Text = "077").Selected = True
                                         Run(w, "btnOK_Click", w, EventArgs.Empty)
                                     End Sub)
        Run(f, "KINOU_CHOZAI_FUTANKIN")                 '機能キー1：処方せん照会の売掛設定
        Dim rs As ADODB.Recordset = MSTDB.Execute("SELECT D0270 FROM D_UMEI WHERE D1020 = 7701 AND D1010 = 77")
        Assert.False(rs.EOF)
        Assert.Equal(900, CInt(rs.Fields("D0270").Value))
        rs.Close()
    End Sub

    <Fact>
    Public Sub BagCount_PickedAndPickedAgain_IsNotCharged()
        Dim f As frm10売上登録 = NewSale(80)
        Dept(80, "レジ袋")
        M_SYSF_TB(87).PARA2 = "80" : M_SYSF_TB(88).PARA1 = "レジ袋小" : M_SYSF_TB(89).PARA1 = "5"
        Dim w As New frm20レジ袋確認
        w.Show()
        w.btnMAISU11.PerformClick()                     '１枚を選び、もう一度押して外す
        w.btnMAISU11.PerformClick()
        w.btnKAKUTEI.PerformClick()
        Assert.Equal(0, URIAGE_MEISAI_CNT)
        f.Dispose()
    End Sub
End Class
