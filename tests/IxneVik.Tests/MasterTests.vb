' The master screens of 基礎情報設定 (list, add, change, delete through each screen's own
' buttons) and the system setting edit of frmA1/frmA2, with the sales routines reading what they store.
Imports System.Reflection

Public Class MasterTests

    Private Shared Function Listed(ByVal f As Form, ByVal code As String) As String
        For Each it As ListViewItem In Ctl(Of ListView)(f, "lvwICHIRAN").Items
            If it.SubItems(1).Text = code Then Return it.SubItems(2).Text
        Next
        Return Nothing
    End Function

    ' The delete button, YES answered at the confirmation prompt (frm92選択) it opens.
    Private Shared Sub DeleteYes(ByVal f As Form)
        Answering(Sub() Raise(f, "btnDELETE_Click"))
    End Sub

    ' The listed row that row() picks clicked.
    Private Shared Sub Pick(ByVal f As Form, ByVal row As Func(Of ListViewItem, Boolean))
        For Each it As ListViewItem In Ctl(Of ListView)(f, "lvwICHIRAN").Items
            it.Selected = row(it)
        Next
        Raise(f, "lvwICHIRAN_Click")
    End Sub

    ' The operator at one master screen: code (and its 区分) shown, name and extra field entered and
    ' stored (new), the listed row clicked, the name changed and stored, then the row deleted with
    ' the YES of the confirmation prompt. Between the steps, check() sees the stored master.
    Private Shared Sub Maintain(Of T As {Form, New})(ByVal kubun As String, ByVal code As String, ByVal extra As String, Optional ByVal check As Action = Nothing)
        IxneVikFixture.Init()
        Dim f As New T
        f.Show()
        Ctl(Of TextBox)(f, "txtSUB").Text = kubun
        Ctl(Of TextBox)(f, "txtCODE").Text = code
        Raise(f, "btnHYOJI_Click")
        Assert.Equal("新規登録", Ctl(Of Label)(f, "lblUPDKBN").Text)
        Raise(f, "btnUPDATE_Click")                ' the name is required
        Assert.Contains("未入力", Ctl(Of StatusStrip)(f, "StatusStrip1").Items(0).Text)
        Assert.Null(Listed(f, code))
        Ctl(Of TextBox)(f, "txtNAME").Text = "試験" & code
        Ctl(Of TextBox)(f, "txtSUB2").Text = extra.Split("|"c)(0)
        Ctl(Of TextBox)(f, "txtSUB3").Text = If(extra.Contains("|"), extra.Split("|"c)(1), "")
        Raise(f, "btnUPDATE_Click")
        Assert.Equal("試験" & code, Listed(f, code))
        If check IsNot Nothing Then check()
        Pick(f, Function(it) it.SubItems(1).Text = code)
        Assert.Equal("変更", Ctl(Of Label)(f, "lblUPDKBN").Text)
        Assert.Equal(extra.Split("|"c)(0), Ctl(Of TextBox)(f, "txtSUB2").Text)
        Ctl(Of TextBox)(f, "txtNAME").Text = "変更" & code
        Raise(f, "btnUPDATE_Click")
        Assert.Equal("変更" & code, Listed(f, code))
        Ctl(Of TextBox)(f, "txtSUB").Text = kubun
        Ctl(Of TextBox)(f, "txtCODE").Text = code
        Raise(f, "btnHYOJI_Click")
        DeleteYes(f)
        Assert.Null(Listed(f, code))
        f.Close()
    End Sub

    <Fact> Public Sub Staff()
        Maintain(Of frm71MNT_担当)("", "9711", "1234", Sub()
                                                          Assert.True(M_TANT_GET("9711"))
                                                          Assert.Equal("1234", M_TANT.D0070)
                                                      End Sub)
    End Sub

    ' A staff barcode read by M_TANT_GETBAR (the barcode login): the row's D0040 code 2 becomes setting
    ' 125's PARA2, whatever the staff record read before it holds.
    <Fact> Public Sub Staff_BarcodeCodeTakesItsSetting()
        IxneVikFixture.Init()
        Dim kept As M_SYSF_REC() = {M_SYSF_TB(125), M_SYSF_TB(132)}
        M_SYSF_TB(125).PARA1 = "1000" : M_SYSF_TB(125).PARA2 = "0110" : M_SYSF_TB(132).PARA2 = "29"
        MSTDB.Execute("INSERT INTO M_TANT (D0010, D0020, D0040, D0070) VALUES (9713, '試験一', '1', ''), (9714, '試験二', '2', '2900000097141')")
        Try
            Assert.True(M_TANT_GET("9713"))
            Assert.True(M_TANT_GETBAR("2900000097141"))
            Assert.Equal("0110", B_TANT.D0040)
        Finally
            M_SYSF_TB(125) = kept(0) : M_SYSF_TB(132) = kept(1)
            MSTDB.Execute("DELETE FROM M_TANT WHERE D0010 IN (9713, 9714)")
        End Try
    End Sub

    ' A department put on a new slip by BUMON_CHECK (the master as the sales screen reads it) at 1,000 yen, the
    ' slip totalled by KINGAKU_KEISAN: its line.
    Private Shared Function SoldFor1000(ByVal code As Integer) As URIAGE_MEISAI_REC
        URIAGE_MEISAI_CNT = 0
        SNEBKEY_CNT = 0
        M_MIX1_CNT = 0
        RECEIPT_BUFF_CLEAR()
        Dim s As New frm10売上登録
        M_BUMN_GETALL("")
        Assert.True(BUMON_CHECK(code))
        URIAGE_MEISAI(0).D0090 = 1000
        Run(s, "KINGAKU_KEISAN")
        Return URIAGE_MEISAI(0)
    End Function

    ' A new department sells: BUMON_CHECK puts it on the slip, KINGAKU_KEISAN adds its 10% tax
    ' (tax class 0 = added on top).
    <Fact> Public Sub Department()
        Maintain(Of frm72MNT_部門)("", "9712", "0|10", Sub()
                                                          Assert.True(M_BUMN_GET(9712))
                                                          Assert.Equal(2, M_BUMN.D0020)      'the OTC group the OTC lists take
                                                          Assert.Equal(1100, SoldFor1000(9712).D0270)
                                                      End Sub)
    End Sub

    ' 基本設定's department import, the CSV picked in the file dialog: an imported department sells with the tax
    ' of the standard OTC departments; row 1, the system's, is left out (not counted) unless ＋10 is ticked.
    <Fact> Public Sub DepartmentImport()
        IxneVikFixture.Init()
        Dim fname As String = IO.Path.Combine(IxneVikFixture.RunFolder, "bumon.csv")
        IO.File.WriteAllLines(fname, {"1,Oops", "9721,DeptA"})
        Dim f As New frm70MNT_KIHON
        f.Show()
        For Each plus10 As Boolean In {False, True}
            f.chkIMP_BUMN_HEN1.Checked = plus10
            Answer(Of Form)(Sub(d)
                                ReceivablesTests.Inner(d).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fname
                                d.AcceptButton.PerformClick()
                            End Sub, Function(d) d.GetType().Name = "DialogForm")
            Answering(Sub() Fire(f.btnIMP_BUMON))
            Assert.Equal("部門マスタを " & If(plus10, 2, 1) & " 件インポートしました。", f.lblERRMSG.Text)
        Next
        f.Close()
        Assert.Equal("調剤負担金", Scalar("SELECT D0030 FROM M_BUMN WHERE D0010 = 1"))
        Assert.Equal("Oops", Scalar("SELECT D0030 FROM M_BUMN WHERE D0010 = 11"))
        Dim line As URIAGE_MEISAI_REC = SoldFor1000(9721)
        Assert.Equal({"0", "1100"}, {line.D0110, CStr(line.D0270)})
        MSTDB.Execute("DELETE FROM M_BUMN WHERE D0010 IN (11, 9721)")
    End Sub

    ' 基本設定 opened with the department import set to ＋100 (row 211, as the product import reads it) shows ＋100 ticked.
    <Fact> Public Sub DepartmentImport_ShowsTheStoredPlus100()
        IxneVikFixture.Init()
        Dim kept As String = M_SYSF_TB(211).PARA2
        M_SYSF_TB(211).PARA2 = "100"
        Dim f As New frm70MNT_KIHON
        Try
            f.Show()
            Assert.Equal({False, True}, {f.chkIMP_BUMN_HEN1.Checked, f.chkIMP_BUMN_HEN2.Checked})
        Finally
            M_SYSF_TB(211).PARA2 = kept
            f.Close()
        End Try
    End Sub

    ' 基本設定's OTC item import (frm94) with the ＪＡＮ箱 and ＪＡＮバラ columns set, a known item with a 商品説明
    ' first: the new item stores each code in its own field, the box code where the item screen shows
    ' ＪＡＮ箱, and keeps its 備考 and 商品説明 empty.
    <Fact> Public Sub ItemImport_NewItemAfterAKnownOne_TakesItsOwnColumns()
        IxneVikFixture.Init()
        Dim fname As String = IO.Path.Combine(IxneVikFixture.RunFolder, "items.csv")
        IO.File.WriteAllLines(fname, {"JAN,商品名,売価,部門,箱,バラ", "4999999999724,既存品,300,1,,", "4999999999721,試験品,300,1,4999999999722,4999999999723"}, Text.Encoding.Default)
        MSTDB.Execute("DELETE FROM M_ITEM WHERE D0010 IN ('4999999999721', '4999999999724')")
        MSTDB.Execute("INSERT INTO M_ITEM (D0010, D0020, D0050, D0060, D0070, D0090, D0100, D0110, D0220) VALUES ('4999999999724', '既存品', 300, 100, 1, '000', '20000101', '29991231', '既存品の説明')")
        Import("ＯＴＣ商品マスタインポート", 208, 16, fname & ",0", "1,2,,3,,,4,,,,,,,,5,6,", New String(","c, 16))
        Assert.True(M_ITEM_GET("4999999999721"))
        Assert.Equal({"4999999999722", "4999999999723", "", ""}, {M_ITEM.D0170, M_ITEM.D0210, M_ITEM.D0230, M_ITEM.D0220})
        MSTDB.Execute("DELETE FROM M_ITEM WHERE D0010 IN ('4999999999721', '4999999999724')")
    End Sub

    ' 基本設定's point-member import (frm94) of a file whose first member is already stored: that row is not
    ' added, and the confirmation counts it as an error and the error file beside the input holds it.
    <Fact> Public Sub PointMemberImport_StoredMember_IsCountedAsAnError()
        IxneVikFixture.Init()
        Dim fname As String = IO.Path.Combine(IxneVikFixture.RunFolder, "members.csv")
        IO.File.WriteAllLines(fname, {"ID,氏名", "781,会員　七八一", "782,会員　七八二"}, Text.Encoding.Default)
        Dim key As String = SYS_USERID & "2" & "0000000781"
        MSTDB.Execute("DELETE FROM M_PMST WHERE D0010 IN ('" & key & "', '" & SYS_USERID & "20000000782')")
        MSTDB.Execute("INSERT INTO M_PMST (D0010, D0020, D0120) VALUES ('" & key & "', '会員　七八一', 0)")
        Import("ポイント会員マスタインポート", 210, 14, fname & ",0", "1,2" & New String(","c, 12), New String(","c, 13))
        Assert.Equal("　読込み件数 2　　　　エラー件数 1", frm91KAKUNIN_MSG2)
        Assert.Equal({"781,会員　七八一"}, IO.File.ReadAllLines(IO.Path.Combine(IxneVikFixture.RunFolder, "members_err.txt"), Text.Encoding.Default))
        MSTDB.Execute("DELETE FROM M_PMST WHERE D0010 IN ('" & key & "', '" & SYS_USERID & "20000000782')")
    End Sub

    <Fact> Public Sub Category()
        Maintain(Of frm72MNT_分類)("", "9713", "")
    End Sub

    <Fact> Public Sub DepartmentGroup()
        Maintain(Of frm72MNT_部門集計区分)("", "9714", "")
    End Sub

    <Fact> Public Sub Reason()
        Maintain(Of frm75MNT_理由)("7", "9715", "")
    End Sub

    <Fact> Public Sub Facility()
        Maintain(Of frm76MNT_施設)("", "971", "", Sub()
                                                   Assert.True(M_SSET_GET(971))
                                                   Assert.Equal("試験971", M_SSET.D0020)     'the name every list reads
                                               End Sub)
    End Sub

    <Fact> Public Sub Discount()
        Maintain(Of frm77MNT_値引)("1", "9717", "50")
    End Sub

    <Fact> Public Sub Partner()
        Maintain(Of frm78MNT_取引)("", "9718", "ｼｹﾝ")
    End Sub

    <Fact> Public Sub Supplier()
        Maintain(Of frm79MNT_仕入)("", "9719", "")
    End Sub

    <Fact> Public Sub Patient()
        Maintain(Of frm89MNT_患者)("", "97110", "ｼｹﾝ")
    End Sub

    ' frmA1 → frmA2: slot 15 PARA1 changed to "1" is stored, and a screen opened afterwards
    ' stays on top as slot 15 asks.
    <Fact> Public Sub SystemSetting()
        IxneVikFixture.Init()
        Dim old As M_SYSF_REC = M_SYSF_TB(15)
        Dim a As New frmA1システム設定
        a.Show()
        Dim rows() As Label = DirectCast(GetType(frmA1システム設定).GetField("lblNAIYO", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(a), Label())
        Answering(Sub() Run(a, "lblNAIYO_Click", rows(14), EventArgs.Empty),
                  Sub(w)
                      If TypeOf w Is frmA2システム設定変更 Then
                          DirectCast(w, frmA2システム設定変更).txtPARA1.Text = "1"
                          DirectCast(w, frmA2システム設定変更).btnUPDATE.PerformClick()
                      End If
                  End Sub)
        a.Close()
        Assert.True(M_SYSF_GETALL())
        Assert.Equal("1", M_SYSF_TB(15).PARA1)
        Dim f As New frm76MNT_施設
        f.Show()
        Assert.True(f.TopMost)
        f.Close()
        W_SYSF_TB(0) = old : W_SYSF_CNT = 1
        Assert.True(M_SYSF_UPD(0))
        M_SYSF_TB(15) = old
    End Sub

    ' An image added to the customer display's folder is listed and is what GET_SUBDISP_GAZOU
    ' hands frm98SUBDSP; deleted, it is gone.
    <Fact> Public Sub DisplayImage()
        IxneVikFixture.Init()
        SYS_IMG_PATH = SYS_SYS_PATH & "\IMG"
        Dim src As String = Path.Combine(RunFolder, "m11.png")
        Using b As New Drawing.Bitmap(4, 4)
            b.Save(src, Drawing.Imaging.ImageFormat.Png)
        End Using
        Dim f As New frm87MNT_サブモニター画像
        f.Show()
        Run(f, "GAZOU_TSUIKA", src)
        Assert.Contains("m11.png", f.lstGAZOU.Items.Cast(Of String)())
        GET_SUBDISP_GAZOU()
        Assert.Contains(Path.Combine(SYS_IMG_PATH, "m11.png"), IMGFILE_NAME)
        f.lstGAZOU.SelectedItem = "m11.png"
        DeleteYes(f)
        Assert.DoesNotContain("m11.png", f.lstGAZOU.Items.Cast(Of String)())
        f.Close()
    End Sub

    ' The customer display with no picture (as in its browser mode) at the end of a sale: its
    ' thank-you and idle steps run through to the idle state.
    <Fact> Public Sub DisplayWithoutPicture_EndOfSale()
        IxneVikFixture.Init()
        Using f As New frm98SUBDSP
            Raise(f, "timAISATSU_Tick")
            Raise(f, "timKANRYO_Tick")
            Raise(f, "timFILEGET_Tick")
        End Using
        Assert.Equal(0, SYS_SUBDSP_KUBUN)
    End Sub
    ' A bundle (mix & match: any 2 for 500) entered at frm73MNT_バンドル and its two items at
    ' frm73MNT_バンドル商品; the sales screen, opened afterwards, sells the two at 500 plus 10%.
    <Fact> Public Sub Bundle()
        IxneVikFixture.Init()
        SYS_EDATE = Now.ToString("yyyyMMdd")
        MSTDB.Execute("DELETE FROM M_BUMN WHERE D0010 = 9720")
        MSTDB.Execute("INSERT INTO M_BUMN (D0010, D0030, D0050, D0060, D0070) VALUES (9720, '試験', '0', '0', 10)")
        MSTDB.Execute("DELETE FROM M_MIX1 WHERE D0010 = '9720'")
        MSTDB.Execute("DELETE FROM M_MIX2 WHERE D0010 = '9720'")
        For Each jan As String In {"4900000097201", "4900000097202"}
            MSTDB.Execute("DELETE FROM M_ITEM WHERE D0010 = '" & jan & "'")
            MSTDB.Execute("INSERT INTO M_ITEM (D0010, D0020, D0050, D0060, D0070, D0090, D0100, D0110) VALUES ('" & jan & "', '試験品', " & If(jan.EndsWith("1"), 300, 400) & ", 100, 9720, '000', '20000101', '29991231')")
        Next
        Dim b As New frm73MNT_バンドル
        b.Show()
        b.txtBDL_CODE.Text = "9720"
        Raise(b, "btnHYOJI_Click")
        b.txtBDL_NAME.Text = "試験バンドル" : b.txtBDL_KUBUN.Text = "1" : b.txtBDL_SUR.Text = "2" : b.txtBDL_KIN.Text = "500"
        Raise(b, "btnKIKAKU_UPDATE_Click")
        b.Close()
        Dim m As New frm73MNT_バンドル商品
        m.Show()
        m.cmbBDL_CODE.SelectedIndex = m.cmbBDL_CODE.Items.Cast(Of String)().ToList().FindIndex(Function(x) x.Contains("【 9720 "))
        For Each jan As String In {"4900000097201", "4900000097202"}
            m.txtCODE.Text = jan
            Raise(m, "btnHYOJI_Click")
            Raise(m, "btnUPDATE_Click")
        Next
        m.Close()
        M_MIX1_CNT = 0
        URIAGE_MEISAI_CNT = 0
        SNEBKEY_CNT = 0
        TORIKEY_CNT = 0
        Dim s As New frm10売上登録
        s.Show()
        Assert.True(s.PLU_CHECK("4900000097201"))
        Assert.True(s.PLU_CHECK("4900000097202"))
        Run(s, "KINGAKU_KEISAN")
        Assert.Equal(550, URIAGE_MAIN.URIA3)
        s.Close()
        b = New frm73MNT_バンドル
        b.Show()
        b.txtBDL_CODE.Text = "9720"
        Raise(b, "btnHYOJI_Click")
        DeleteYes(b)
        b.Close()
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM M_MIX1 WHERE D0010 = '9720'")))
    End Sub

    ' An item of a promotion (frm73MNT_企画商品) given a negative sale price (pasted, as the key filter
    ' lets no minus through): the save stops with 販売価格が不正です。 and stores nothing.
    <Fact> Public Sub PromotionItem_RefusesANegativePrice()
        IxneVikFixture.Init()
        MSTDB.Execute("DELETE FROM M_KIK1 WHERE D0010 = '97301'")
        MSTDB.Execute("DELETE FROM M_KIK2 WHERE D0010 = '97301'")
        MSTDB.Execute("DELETE FROM M_ITEM WHERE D0010 = '4900000097301'")
        MSTDB.Execute("INSERT INTO M_KIK1 (D0010, D0020, D0030, D0040, D0050, D0060, D0070) VALUES ('97301', '試験企画', '20200101', '20301231', '2', 0, '')")
        MSTDB.Execute("INSERT INTO M_ITEM (D0010, D0020, D0050, D0060, D0070, D0090, D0100, D0110) VALUES ('4900000097301', '試験品', 300, 100, 5, '000', '20000101', '29991231')")
        Dim f As New frm73MNT_企画商品
        f.Show()
        f.cmbKIKAKU.SelectedIndex = f.cmbKIKAKU.Items.Cast(Of String)().ToList().FindIndex(Function(x) x.Contains("【 97301 "))
        f.txtKUBUN.Text = "1" : f.txtCODE.Text = "4900000097301"
        Raise(f, "btnHYOJI_Click")
        f.txtHANBAI.Text = "-100"
        Raise(f, "btnUPDATE_Click")
        Assert.Equal("販売価格が不正です。", f.lblERRMSG.Text)
        Assert.Null(Scalar("SELECT D0050 FROM M_KIK2 WHERE D0010 = '97301'"))
        f.Close()
    End Sub

    ' An item of a promotion (frm73MNT_企画商品) at 250 instead of its 300: the sales screen sells it
    ' at 250, at the item's own cost of 100.
    <Fact> Public Sub PromotionItem_SellsAtItsPromotionPrice()
        IxneVikFixture.Init()
        SYS_EDATE = Now.ToString("yyyyMMdd")
        MSTDB.Execute("DELETE FROM M_KIK1 WHERE D0010 = '97302'")
        MSTDB.Execute("DELETE FROM M_KIK2 WHERE D0010 = '97302'")
        MSTDB.Execute("DELETE FROM M_ITEM WHERE D0010 = '4900000097302'")
        MSTDB.Execute("INSERT INTO M_KIK1 (D0010, D0020, D0030, D0040, D0050, D0060, D0070) VALUES ('97302', '試験企画', '20200101', '20991231', '2', 0, '')")
        MSTDB.Execute("INSERT INTO M_ITEM (D0010, D0020, D0050, D0060, D0070, D0090, D0100, D0110) VALUES ('4900000097302', '試験品', 300, 100, 5, '000', '20000101', '29991231')")
        Dim f As New frm73MNT_企画商品
        f.Show()
        f.cmbKIKAKU.SelectedIndex = f.cmbKIKAKU.Items.Cast(Of String)().ToList().FindIndex(Function(x) x.Contains("【 97302 "))
        f.txtKUBUN.Text = "1" : f.txtCODE.Text = "4900000097302"
        Raise(f, "btnHYOJI_Click")
        f.txtHANBAI.Text = "250"
        Raise(f, "btnUPDATE_Click")
        f.Close()
        M_MIX1_CNT = 0
        URIAGE_MEISAI_CNT = 0
        SNEBKEY_CNT = 0
        TORIKEY_CNT = 0
        Dim s As New frm10売上登録
        s.Show()
        Assert.True(s.PLU_CHECK("4900000097302"))
        Assert.Equal({"250", "100"}, {CStr(URIAGE_MEISAI(0).D0090), CStr(URIAGE_MEISAI(0).D0100)})
        s.Close()
    End Sub

    ' F12 at the promotion items (frm73MNT_企画商品) after an item is stored, with the code of another item of the
    ' promotion typed but not shown: nothing is stored, the other item keeps its 200.
    <Fact> Public Sub PromotionItem_F12WithNoItemShown_StoresNothing()
        IxneVikFixture.Init()
        MSTDB.Execute("DELETE FROM M_KIK1 WHERE D0010 = '97303'")
        MSTDB.Execute("DELETE FROM M_KIK2 WHERE D0010 = '97303'")
        MSTDB.Execute("DELETE FROM M_ITEM WHERE D0010 IN ('4900000097303', '4900000097304')")
        MSTDB.Execute("INSERT INTO M_KIK1 (D0010, D0020, D0030, D0040, D0050, D0060, D0070) VALUES ('97303', '試験企画', '20200101', '20301231', '2', 0, '')")
        MSTDB.Execute("INSERT INTO M_ITEM (D0010, D0020, D0050, D0060, D0070, D0090, D0100, D0110) VALUES ('4900000097303', '試験品', 300, 100, 5, '000', '20000101', '29991231'), ('4900000097304', '試験品', 300, 100, 5, '000', '20000101', '29991231')")
        MSTDB.Execute("INSERT INTO M_KIK2 (D0010, D0015, D0020, D0030, D0040, D0050, D0060, D0070) VALUES ('97303', '1', '4900000097304', '20200101', '20301231', 200, 0, '')")
        Dim f As New frm73MNT_企画商品
        f.Show()
        f.cmbKIKAKU.SelectedIndex = f.cmbKIKAKU.Items.Cast(Of String)().ToList().FindIndex(Function(x) x.Contains("【 97303 "))
        f.txtKUBUN.Text = "1" : f.txtCODE.Text = "4900000097303"
        Raise(f, "btnHYOJI_Click")
        f.txtHANBAI.Text = "250"
        Fire(f, "OnKeyDown", New KeyEventArgs(Keys.F12))
        Assert.Equal(250, CInt(Scalar("SELECT D0050 FROM M_KIK2 WHERE D0010 = '97303' AND D0020 = '4900000097303'")))
        f.txtCODE.Text = "4900000097304"
        Fire(f, "OnKeyDown", New KeyEventArgs(Keys.F12))
        Assert.Equal(200, CInt(Scalar("SELECT D0050 FROM M_KIK2 WHERE D0010 = '97303' AND D0020 = '4900000097304'")))
        f.Close()
    End Sub

    ' 売価変更予約 (frm74MNT_商品_売価変更) opened again on the day the booked change is due: the screen
    ' opens with the booked prices on its first offered day, and the booking can be deleted.
    <Fact> Public Sub PriceChange_OpensOnItsDueDay()
        IxneVikFixture.Init()
        M_ITEM.BAIHEN_HDATE = Now.ToString("yyyy/MM/dd")
        M_ITEM.BAIHEN_BAIKA = 120 : M_ITEM.BAIHEN_TEIKA = 150 : M_ITEM.BAIHEN_GENKA = 80
        Dim f As New frm74MNT_商品_売価変更
        f.Show()
        Assert.Equal({"120", f.dtpHDATE.MinDate.ToString("yyyy/MM/dd")}, {f.txtBAIKA.Text, f.dtpHDATE.Value.ToString("yyyy/MM/dd")})
        Assert.True(f.btnDELETE.Visible)
        f.Close()
    End Sub
    ' 仕訳基本: a sales row (partner 97, department 9722) entered, changed and deleted at frm80;
    ' between the steps the daily report's journal (D_NIPO_SIWAKE_EDIT) takes its names.
    <Fact> Public Sub JournalBasics()
        IxneVikFixture.Init()
        Dim f As New frm80MNT_仕訳基本
        f.Show()
        Dim row As Func(Of ListViewItem, Boolean) = Function(x) x.SubItems(2).Text = "97" AndAlso x.SubItems(3).Text = "9722"
        Dim listed As Func(Of Boolean) = Function() f.lvwICHIRAN.Items.Cast(Of ListViewItem)().Any(row)
        Dim journal As Func(Of String) = Function()
                                             D_NIPO.D0015 = 1 : D_NIPO.D0020 = 97 : D_NIPO.D0025 = 0 : D_NIPO.D0030 = 9722
                                             D_NIPO_SIWAKE_EDIT(1)
                                             Return D_NIPO.D0070 & "|" & D_NIPO.D0105 & "|" & D_NIPO.D0125
                                         End Function
        f.txtSUB.Text = "1" : f.txtCODE.Text = "97" : f.txtBUMON.Text = "9722"
        Raise(f, "btnHYOJI_Click")
        Assert.Equal("新規登録", f.lblUPDKBN.Text)
        Raise(f, "btnUPDATE_Click")                ' 摘要 is required
        Assert.Contains("未入力", f.lblERRMSG.Text)
        Assert.False(listed())
        f.txtNAME.Text = "試験売上" : f.txtKARI.Text = "現金" : f.txtKASHI.Text = "売上高"
        Raise(f, "btnUPDATE_Click")
        Assert.True(listed())
        Assert.Equal("試験売上|現金|売上高", journal())
        Pick(f, row)
        Assert.Equal("変更", f.lblUPDKBN.Text)
        f.txtNAME.Text = "変更売上"
        Raise(f, "btnUPDATE_Click")
        Assert.Equal("変更売上|現金|売上高", journal())
        f.txtSUB.Text = "1" : f.txtCODE.Text = "97" : f.txtBUMON.Text = "9722"
        Raise(f, "btnHYOJI_Click")
        DeleteYes(f)
        Assert.False(listed())
        Assert.NotEqual("変更売上|現金|売上高", journal())
        f.Close()
    End Sub
    ' 商品 (F5, frm74) as the operator works it, through the events the screen joins (its Load fills the
    ' department choices): a code shown with Enter, stored with F12 in the first OTC department, found by
    ' the search, picked and renamed, its price cards printed (frm83), deleted with F9 and the screen
    ' closed with ESC.
    <Fact> Public Sub Item()
        IxneVikFixture.Init()
        Dim f As New frm74MNT_商品
        f.Show()
        Dim key As Action(Of Keys) = Sub(k) Fire(f, "OnKeyDown", New KeyEventArgs(k))
        Dim show As Action = Sub()
                                 f.txtCODE.Text = "4901234567894"
                                 Fire(f.txtCODE, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
                             End Sub
        show()
        Assert.Equal("新規登録", f.lblUPDKBN.Text)
        f.txtNAME.Text = "試験薬" : f.txtKANA.Text = "ｼｹﾝﾔｸ" : f.txtBAIKA.Text = "980"
        Assert.Equal("5 医薬品", f.cmbBUMON.Items(0))
        f.cmbBUMON.SelectedIndex = 0
        key(Keys.F12)
        Assert.True(M_ITEM_GET("4901234567894"))
        Assert.Equal(5, M_ITEM.D0070)
        show()                                     ' shown by its code (no listed row) and changed
        f.txtNAME.Text = "試験薬一"
        key(Keys.F12)
        Assert.True(M_ITEM_GET("4901234567894"))
        Assert.Equal("試験薬一", M_ITEM.D0020)
        f.txtKENSAKU.Text = "ｼｹﾝ"
        Fire(f.btnKENSAKU)
        Assert.Equal("試験薬一", Listed(f, "4901234567894 "))
        Pick(f, Function(it) it.SubItems(1).Text.StartsWith("4901234567894"))
        Assert.Equal("変更", f.lblUPDKBN.Text)
        f.txtNAME.Text = "試験薬二"
        key(Keys.F12)
        Assert.True(M_ITEM_GET("4901234567894"))
        Assert.Equal("試験薬二", M_ITEM.D0020)
        Dim ps As String = Path.Combine(RunFolder, "pricecard.ps")
        File.Delete(ps)
        Answer(Of frm83バーコードシール)(Sub(c)
                                             c.PrintDocument1.PrinterSettings.PrintToFile = True
                                             c.PrintDocument1.PrinterSettings.PrintFileName = ps
                                             c.btnPRINT.PerformClick()
                                             c.Close()
                                         End Sub)
        Fire(f.btnBCLIST)
        Assert.Contains("%%Pages: 1", File.ReadAllText(ps))
        show()
        Answering(Sub() key(Keys.F9))
        Assert.False(M_ITEM_GET("4901234567894"))
        key(Keys.Escape)
        Assert.False(f.Visible)
    End Sub

    ' An item shown at 商品 (frm74) whose stock-management code (D0210) names another item: the shown
    ' item's own 除外 (D0250) is on the screen, not the linked item's.
    <Fact> Public Sub Item_ShowsItsOwnFlagsBesideALinkedItem()
        IxneVikFixture.Init()
        MSTDB.Execute("DELETE FROM M_ITEM WHERE D0010 IN ('4900000097401', '4900000097402')")
        MSTDB.Execute("INSERT INTO M_ITEM (D0010, D0020, D0050, D0060, D0070, D0090, D0100, D0110, D0210, D0250) VALUES ('4900000097401', '試験箱', 1000, 500, 5, '000', '20000101', '29991231', '4900000097402', 0), ('4900000097402', '試験品', 300, 100, 5, '000', '20000101', '29991231', '', 1)")
        Dim f As New frm74MNT_商品
        f.Show()
        f.txtCODE.Text = "4900000097401"
        Fire(f.txtCODE, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
        Assert.Equal("試験品", f.lblBARAMEI.Text)
        Assert.False(f.chkJYOGAI.Checked)
        f.Close()
    End Sub

    ' An item whose department is not in the master, looked up after one of a 10% department: it
    ' keeps no tax class or rate of the item before.
    <Fact> Public Sub Item_OfAMissingDepartment_TakesNoTaxOfTheItemBefore()
        IxneVikFixture.Init()
        MSTDB.Execute("INSERT INTO M_ITEM (D0010, D0020, D0050, D0070) VALUES ('4900000097601', '試験品', 100, 5), ('4900000097602', '部門なし', 100, 9799)")
        Try
            Assert.True(M_ITEM_GET("4900000097601"))
            Assert.Equal("10", M_ITEM.TAXRT)
            Assert.True(M_ITEM_GET("4900000097602"))
            Assert.Equal("|0", M_ITEM.D0080 & "|" & M_ITEM.TAXRT)
        Finally
            MSTDB.Execute("DELETE FROM M_ITEM WHERE D0010 IN ('4900000097601', '4900000097602')")
        End Try
    End Sub

    ' 商品 (frm74) with an item of category 97 / 1 shown and the list filtered by that category: the
    ' ｲﾝｽﾄｱ検索 button clears the filter, and F12 then stores the item with its category kept.
    <Fact> Public Sub Item_InStoreListKeepsTheShownCategory()
        IxneVikFixture.Init()
        MSTDB.Execute("DELETE FROM M_BRUI WHERE D0010 = 97")
        MSTDB.Execute("DELETE FROM M_BRU2 WHERE D0010 = 97")
        MSTDB.Execute("DELETE FROM M_ITEM WHERE D0010 = '4900000097403'")
        MSTDB.Execute("INSERT INTO M_BRUI (D0010, D0020) VALUES (97, '試験分類')")
        MSTDB.Execute("INSERT INTO M_BRU2 (D0010, D0020, D0030) VALUES (97, 1, '試験小分類')")
        MSTDB.Execute("INSERT INTO M_ITEM (D0010, D0020, D0050, D0060, D0070, D0075, D0076, D0090, D0100, D0110) VALUES ('4900000097403', '試験品', 300, 100, 5, 97, 1, '000', '20000101', '29991231')")
        Dim f As New frm74MNT_商品
        f.Show()
        f.cmbBUNRUI20.SelectedIndex = f.cmbBUNRUI20.Items.IndexOf("97 試験分類")
        f.txtCODE.Text = "4900000097403"
        Fire(f.txtCODE, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
        Fire(f.btnINSTORE)
        Assert.Equal(-1, f.cmbBUNRUI20.SelectedIndex)
        Fire(f, "OnKeyDown", New KeyEventArgs(Keys.F12))
        Assert.Equal(1, CInt(Scalar("SELECT D0076 FROM M_ITEM WHERE D0010 = '4900000097403'")))
        f.Close()
    End Sub

    ' 商品 (frm74) with an item of category 97 / 2 shown and the list then filtered by category 98 (whose
    ' second level holds 1 and 5): F12 stores the item with its 2 kept, not 98's 5.
    <Fact> Public Sub Item_ListFilterKeepsTheShownSubcategory()
        IxneVikFixture.Init()
        MSTDB.Execute("DELETE FROM M_BRUI WHERE D0010 IN (97, 98)")
        MSTDB.Execute("DELETE FROM M_BRU2 WHERE D0010 IN (97, 98)")
        MSTDB.Execute("DELETE FROM M_ITEM WHERE D0010 = '4900000097403'")
        MSTDB.Execute("INSERT INTO M_BRUI (D0010, D0020) VALUES (97, '試験分類'), (98, '試験分類二')")
        MSTDB.Execute("INSERT INTO M_BRU2 (D0010, D0020, D0030) VALUES (97, 1, '小一'), (97, 2, '小二'), (98, 1, '小一'), (98, 5, '小五')")
        MSTDB.Execute("INSERT INTO M_ITEM (D0010, D0020, D0050, D0060, D0070, D0075, D0076, D0090, D0100, D0110) VALUES ('4900000097403', '試験品', 300, 100, 5, 97, 2, '000', '20000101', '29991231')")
        Dim f As New frm74MNT_商品
        f.Show()
        f.txtCODE.Text = "4900000097403"
        Fire(f.txtCODE, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
        f.cmbBUNRUI20.SelectedIndex = f.cmbBUNRUI20.Items.IndexOf("98 試験分類二")
        Fire(f, "OnKeyDown", New KeyEventArgs(Keys.F12))
        Assert.Equal(2, CInt(Scalar("SELECT D0076 FROM M_ITEM WHERE D0010 = '4900000097403'")))
        f.Close()
    End Sub

    ' The category list asked for category 98 alone holds that category.
    <Fact> Public Sub Category_ListOfOneCode()
        IxneVikFixture.Init()
        MSTDB.Execute("DELETE FROM M_BRUI WHERE D0010 IN (97, 98)")
        MSTDB.Execute("INSERT INTO M_BRUI (D0010, D0020) VALUES (97, '試験分類'), (98, '試験分類二')")
        Assert.True(M_BRUI_GETALL(98))
        Assert.Equal(1, M_BRUI_CNT)
        Assert.Equal("試験分類二", M_BRUI_TB(0).D0020)
    End Sub

    ' 商品 (frm74) searched by kana with 在庫 chosen while the stock setting (system setting 83) is
    ' empty, as seeded: the item is listed, with no stock.
    <Fact> Public Sub Item_KanaSearchByStockWithoutAStockSetting()
        IxneVikFixture.Init()
        MSTDB.Execute("DELETE FROM M_ITEM WHERE D0010 = '4900000097404'")
        MSTDB.Execute("INSERT INTO M_ITEM (D0010, D0020, D0040, D0050, D0060, D0070, D0090, D0100, D0110) VALUES ('4900000097404', '試験品', 'ｼｹﾝﾋﾝ', 300, 100, 5, '000', '20000101', '29991231')")
        Dim f As New frm74MNT_商品
        f.Show()
        f.cmbJISSEKI.SelectedIndex = 1
        f.txtKENSAKU.Text = "ｼｹﾝﾋﾝ"
        Fire(f.btnKENSAKU)
        Assert.Equal("試験品", Listed(f, "4900000097404 "))
        f.Close()
    End Sub

    <Fact>
    Public Sub PointSubtraction_OfANegativeNumber_IsRefused()
        IxneVikFixture.Init()
        MSTDB.Execute("DELETE FROM M_PMST WHERE D0010 = '7800001'")
        MSTDB.Execute("INSERT INTO M_PMST (D0010, D0020, D0030, D0120, D0130) VALUES ('7800001', '会員　七八', 'ｶｲｲﾝ', 500, '')")
        Assert.True(M_PMST_GET("7800001"))
        POINT_KAIIN = M_PMST
        Dim f As New frm18ポイント照会
        f.Show()
        Fire(f.picKUBUN4_OFF)                           '強制減算
        f.txtPOINT.Text = "-100"
        f.btnUPDATE.PerformClick()
        Assert.Equal(500, CInt(Scalar("SELECT D0120 FROM M_PMST WHERE D0010 = '7800001'")))
        Assert.Null(Scalar("SELECT D0060 FROM D_UPNT WHERE D0070 = '7800001'"))
        f.Close()
    End Sub

    ' 店舗 (frm84): store 9841 (表示区分 1) shown and left with 中止, then the new store 9842 entered and
    ' stored: its 表示区分 is empty, not store 9841's.
    <Fact> Public Sub Store_NewAfterAnotherKeepsNoneOfItsFields()
        IxneVikFixture.Init()
        MSTDB.Execute("DELETE FROM M_TENP WHERE D0010 IN (9841, 9842)")
        MSTDB.Execute("INSERT INTO M_TENP (D0010, D0020, D0030, D0040, D0050) VALUES (9841, '試験店', 'ｼｹﾝ', '', '1')")
        Dim f As New frm84MNT_店舗
        f.Show()
        f.txtCODE.Text = "9841"
        Raise(f, "btnHYOJI_Click")
        Assert.Equal("1", f.txtDISP.Text)
        Raise(f, "btnCANCEL_Click")
        f.txtCODE.Text = "9842"
        Raise(f, "btnHYOJI_Click")
        f.txtNAME.Text = "新店"
        Raise(f, "btnUPDATE_Click")
        Assert.Equal("", Scalar("SELECT D0050 FROM M_TENP WHERE D0010 = 9842"))
        f.Close()
    End Sub
End Class
