' Purchases, payables, stock and stocktaking, each job through its screen's own handlers.
Imports System.Reflection

Public Class StockTests

    Private Shared Function Field(Of T)(ByVal f As Object, ByVal name As String) As T
        Return DirectCast(f.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), T)
    End Function
    Private Shared Sub Key(ByVal f As Object, ByVal handler As String, ByVal box As Control, Optional ByVal c As Char = ChrW(13))
        Run(f, handler, box, New KeyPressEventArgs(c))
    End Sub
    Private Shared Function Stock(ByVal jan As String) As Integer
        Return If(GENZAI_ZAIKO_GET(Replace(M_SYSF_TB(83).PARA1, "/", ""), Now.ToString("yyyyMMdd"), 0, jan), D_TZAI_TB(0).ZAIKO, 0)
    End Function
    ' Puts item jan (department 59) in the master and opens OTC stock from 2021/04/01; returns the
    ' stock setting to put back.
    Private Shared Function Item(ByVal jan As String) As M_SYSF_REC
        IxneVikFixture.Init()
        Item = M_SYSF_TB(83)
        SYS_EDATE = Now.ToString("yyyyMMdd")
        M_SYSF_TB(83).PARA1 = "2021/04/01"
        M_SYSF_TB(83).PARA4 = "1"
        MSTDB.Execute("DELETE FROM M_BUMN WHERE D0010 = 59")
        MSTDB.Execute("INSERT INTO M_BUMN (D0010, D0030, D0035, D0050, D0090) VALUES (59, '仕入テスト', '仕入テスト', '0', 10)")
        MSTDB.Execute("INSERT INTO M_ITEM (D0010, D0020, D0050, D0060, D0070, D0090) VALUES ('" & jan & "', '仕入テスト品', 300, 120, 59, '0000')")
    End Function

    ' A purchase slip of one line raises the item's stock and the supplier's payables; a payment
    ' through frm51 → frm52 reduces what is left to pay.
    <Fact> Public Sub PurchaseSlip_RaisesStockAndPayables_PaymentReducesThem()
        Dim kisyu As M_SYSF_REC = Item("4900000009011")
        MSTDB.Execute("INSERT INTO M_SIRE (D0010, D0020, D0031, D0041) VALUES (901, '仕入先テスト', 1, 1)")
        Dim f As New frm50仕入伝票登録
        f.Show()
        f.cmbDENKBN.SelectedIndex = 0
        Key(f, "txtKUBUN_KeyPress", f.txtKUBUN)
        f.cmbSHIIRE.SelectedIndex = Enumerable.Range(0, M_SIRE_CNT).First(Function(i) M_SIRE_TB(i).D0010 = 901)
        f.txtDENDT.Text = Now.ToString("yyyy/MM/dd")
        f.txtDENNO.Text = "9011"
        Key(f, "txtDENNO_KeyPress", f.txtDENNO)
        ' The 明細入力 switch is clicked where its designer places it (its blank picture keeps that size).
        Fire(f.pnlHEADER.GetChildAtPoint(New Drawing.Point(534 + 15, 62 + 15), GetChildAtPointSkip.Invisible))
        Dim jan As TextBox = Field(Of TextBox())(f, "txtJANCD")(0)
        jan.Text = "4900000009011"
        Key(f, "txtJANCD_KeyPress", jan)
        Assert.Equal("仕入テスト品", Field(Of Label())(f, "lblHINME")(0).Text)
        Field(Of TextBox())(f, "txtSURYO")(0).Text = "5"
        Key(f, "txtSURYO_KeyPress", Field(Of TextBox())(f, "txtSURYO")(0))
        Key(f, "txtGENK2_KeyPress", Field(Of TextBox())(f, "txtGENK2")(0))
        Assert.Equal("600", f.txtGENKAKEI.Text)
        f.txtTAXKEI.Text = "0"
        Key(f, "txtTAX_KeyPress", f.txtTAXKEI)
        Answering(Sub() Raise(f, "btnUPDATE_Click"))
        f.Close()
        Assert.Equal(5, Stock("4900000009011"))

        Dim k As New frm51買掛管理
        k.Show()
        k.cmbSIMEYM.Text = Now.ToString("yyyy/MM")
        Run(k, "SIIRESAKI_LIST_SAKUSEI", Now.ToString("yyyy/MM"))
        Dim row As ListViewItem = k.lvwSIIRESAKI.Items.Cast(Of ListViewItem).First(Function(r) r.SubItems(1).Text = "901")
        Assert.Equal("600", row.SubItems(3).Text)
        row.Selected = True
        Raise(k, "lvwSIIRESAKI_Click")
        Answering(Sub() Raise(k, "btnSIHARAI_Click"),
               Sub(w)
                   If TypeOf w Is frm52買掛支払 Then
                       DirectCast(w, frm52買掛支払).txtSIHARAI.Text = "200"
                       DirectCast(w, frm52買掛支払).btnTOUROKU.PerformClick()
                   End If
               End Sub)
        Assert.Equal("200", row.SubItems(4).Text)
        Run(k, "SIIRESAKI_LIST_SAKUSEI", Now.ToString("yyyy/MM"))
        Assert.Equal("200", k.lvwSIIRESAKI.Items.Cast(Of ListViewItem).First(Function(r) r.SubItems(1).Text = "901").SubItems(4).Text)
        k.Close()
        M_SYSF_TB(83) = kisyu
    End Sub

    ' A purchase slip of tax class 内税 whose tax box is left blank (Enter works the tax out only for
    ' 外税) is stored with its cost and no tax.
    <Fact> Public Sub PurchaseSlip_InclusiveTaxLeftBlank_IsStoredWithoutTax()
        Dim kisyu As M_SYSF_REC = Item("4900000009071")
        MSTDB.Execute("INSERT INTO M_SIRE (D0010, D0020, D0031, D0041) VALUES (902, '仕入先テスト２', 1, 1)")
        Try
            Dim f As New frm50仕入伝票登録
            f.Show()
            f.cmbDENKBN.SelectedIndex = 0
            Key(f, "txtKUBUN_KeyPress", f.txtKUBUN)
            f.cmbSHIIRE.SelectedIndex = Enumerable.Range(0, M_SIRE_CNT).First(Function(i) M_SIRE_TB(i).D0010 = 902)
            f.txtDENDT.Text = Now.ToString("yyyy/MM/dd")
            f.txtDENNO.Text = "9071"
            Key(f, "txtDENNO_KeyPress", f.txtDENNO)
            Fire(f.pnlHEADER.GetChildAtPoint(New Drawing.Point(534 + 15, 62 + 15), GetChildAtPointSkip.Invisible))
            Dim jan As TextBox = Field(Of TextBox())(f, "txtJANCD")(0)
            jan.Text = "4900000009071"
            Key(f, "txtJANCD_KeyPress", jan)
            Field(Of TextBox())(f, "txtSURYO")(0).Text = "2"
            Key(f, "txtSURYO_KeyPress", Field(Of TextBox())(f, "txtSURYO")(0))
            Key(f, "txtGENK2_KeyPress", Field(Of TextBox())(f, "txtGENK2")(0))
            f.cmbTAXKBN.SelectedItem = "内税"
            f.txtTAXKEI.Text = ""
            Key(f, "txtTAX_KeyPress", f.txtTAXKEI)
            Answering(Sub() Raise(f, "btnUPDATE_Click"))
            f.Close()
            Dim rs As ADODB.Recordset = MSTDB.Execute("SELECT D0070, D0080 FROM D_SIRE WHERE D0050 = '9071'")
            Assert.False(rs.EOF)
            Assert.Equal({240, 0}, {CInt(rs.Fields("D0070").Value), CInt(rs.Fields("D0080").Value)})
            rs.Close()
        Finally
            M_SYSF_TB(83) = kisyu
        End Try
    End Sub

    ' Stock in and out (frm54OTC入出庫) and a stocktake (frm54OTC棚卸, counts typed and by phone) change the stock list
    ' (frm54OTC在庫一覧) and are booked in the stock history D_ZMEI.
    <Fact> Public Sub StockInOutAndStocktake_ChangeStockListAndHistory()
        Dim kisyu As M_SYSF_REC = Item("4900000009021")
        Try
            Dim io As New frm54OTC入出庫
            io.Show()
            For Each l As String() In {({"入庫", "8"}), ({"出庫", "3"})}
                io.cmbKUBUN.Text = l(0)
                io.txtJANCD.Text = "4900000009021"
                Key(io, "txtJANCD_KeyPress", io.txtJANCD)
                io.txtSURYO.Text = l(1)
                Key(io, "txtSURYO_KeyPress", io.txtSURYO)
            Next
            io.btnTOUROKU.PerformClick()
            io.Close()
            Assert.Equal("5", Listed("4900000009021"))

            Dim t As New frm54OTC棚卸
            t.Show()
            t.txtJANCD.Text = "4900000009021"
            Key(t, "txtJANCD_KeyPress", t.txtJANCD)
            t.txtSURYO.Text = "4"
            Key(t, "txtSURYO_KeyPress", t.txtSURYO)
            ' 3 more counted by phone arrive as a file (frm57スマホで棚卸).
            Dim p As New frm57スマホで棚卸
            p.Show()
            File.WriteAllText(p.txtFILE.Text, "4900000009021,3" & vbCrLf)
            p.btnYOMIKOMI.PerformClick()
            Assert.Equal("1 件読み込みました", p.lblERRMSG.Text)
            p.Close()
            t.Close()
            t = New frm54OTC棚卸
            t.Show()
            Assert.Equal(2, t.lvwTANA.Items.Count)
            t.btnKAKUTEI.PerformClick()
            t.Close()
            Assert.Equal("7", Listed("4900000009021"))
            Dim rs As ADODB.Recordset = PARAM_EXECUTE("SELECT D0040, D0050, D0060 FROM D_ZMEI WHERE D0020 = ? ORDER BY D0040, D0050", "4900000009021")
            Dim h As New List(Of String)
            Do Until rs.EOF
                h.Add(rs.Fields("D0040").Value & "/" & rs.Fields("D0050").Value & ":" & rs.Fields("D0060").Value)
                rs.MoveNext()
            Loop
            Assert.Equal({"3/1:8", "3/2:-3", "5/0:2"}, h.ToArray)
        Finally
            M_SYSF_TB(83) = kisyu
        End Try
    End Sub
    ' Point-card barcode labels: the page frm83 prints holds the JAN bars of each label.
    <Fact> Public Sub BarcodeLabels_PrintJanBars()
        IxneVikFixture.Init()
        frm83バーコードシール_KUBUN = "ポイント"
        M_SYSF_TB(131).PARA1 = "0,15,158,1,100,1"
        M_SYSF_TB(133).PARA1 = "0"
        M_SYSF_TB(133).PARA2 = "29"
        Dim f As New frm83バーコードシール
        f.Show()
        Using bmp As New Drawing.Bitmap(400, 200), g As Drawing.Graphics = Drawing.Graphics.FromImage(bmp)
            g.Clear(Drawing.Color.White)
            Dim r As New Drawing.Rectangle(0, 0, 400, 200)
            Run(f, "PrintDocument1_PrintPage", f.PrintDocument1, New Drawing.Printing.PrintPageEventArgs(g, r, r, Nothing))
            ' Bars: dark columns along a line through the label's barcode (intTOP + 20 .. + 40).
            Dim dark As Integer = Enumerable.Range(0, 400).Count(Function(x) bmp.GetPixel(x, 30).R < 128)
            Assert.InRange(dark, 20, 200)
        End Using
        Assert.Equal("", f.lblERRMSG.Text)
        f.Close()
    End Sub

    ' Login labels printed (to a file) after the operator typed the last printed number: the sheet
    ' starts after that number and the login counter moves on by the sheet; the point counter stays.
    <Fact> Public Sub BarcodeLabels_LoginPrintCountsOnFromTheTypedNumber()
        IxneVikFixture.Init()
        frm83バーコードシール_KUBUN = "ログイン"
        M_SYSF_TB(131).PARA1 = "0,15,158,2,100,1"
        M_SYSF_TB(132).PARA1 = "0"
        M_SYSF_TB(133).PARA1 = "500"
        Dim f As New frm83バーコードシール
        f.Show()
        f.PrintDocument1.PrinterSettings.PrintToFile = True
        f.PrintDocument1.PrinterSettings.PrintFileName = Path.Combine(RunFolder, "login.ps")
        f.txtCOUNT.Text = "100"
        f.btnPRINT.PerformClick()
        Assert.Equal({"102", "500"}, {M_SYSF_TB(132).PARA1, M_SYSF_TB(133).PARA1})
        f.Close()
    End Sub

    ' Point labels looked at in the preview and printed from the preview window: the print moves the
    ' counter on, so the next sheet does not repeat its numbers.
    <Fact> Public Sub BarcodeLabels_PrintFromThePreviewCountsOn()
        IxneVikFixture.Init()
        frm83バーコードシール_KUBUN = "ポイント"
        M_SYSF_TB(131).PARA1 = "0,15,158,1,100,1"
        M_SYSF_TB(133).PARA1 = "0"
        Dim f As New frm83バーコードシール
        f.Show()
        ' Under Mono the preview keeps its own controller on the document and asks for a file name while
        ' printing to file; the print button prints with the document's own controller.
        Answer(Of PrintPreviewDialog)(Sub(d)
                                          d.Document.PrintController = New Drawing.Printing.StandardPrintController
                                          d.Document.PrinterSettings.PrintToFile = True
                                          d.Document.PrinterSettings.PrintFileName = Path.Combine(RunFolder, "point.ps")
                                          d.Document.Print()            'the preview window's print button
                                          d.Close()
                                      End Sub)
        f.btnPREVIEW.PerformClick()
        Assert.Null(Fault)
        Assert.Equal("1", M_SYSF_TB(133).PARA1)
        f.Close()
    End Sub

    ' Ordering: an item at its order point (D0180) is listed with its order quantity (D0190) and
    ' the order is written to a file.
    <Fact> Public Sub Order_IsWrittenForItemsAtOrderPoint()
        Dim kisyu As M_SYSF_REC = Item("4900000009031")
        MSTDB.Execute("UPDATE M_ITEM SET D0150 = '901', D0180 = '3', D0190 = '12' WHERE D0010 = '4900000009031'")
        MSTDB.Execute("INSERT INTO D_ZMEI (D0010, D0020, D0030, D0040, D0050, D0060) VALUES ('2021/04/01', '4900000009031', '2021/04/01', 0, 0, 2)")
        Try
            Dim f As New frm88発注
            f.Show()
            Dim r As ListViewItem = f.lvwHACYU.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text = "4900000009031")
            Assert.Equal("12", r.SubItems(4).Text)
            f.btnHACYU.PerformClick()
            Assert.Contains("901,4900000009031,仕入テスト品,2,12", File.ReadAllText(f.lblERRMSG.Text, Text.Encoding.GetEncoding("shift_jis")))
            f.Close()
        Finally
            M_SYSF_TB(83) = kisyu
        End Try
    End Sub

    ' A transfer to another store (frm54OTC店間移動) is recorded in D_TIDO and takes the items out
    ' of stock; the delivery note is printed and the completion message closed.
    <Fact> Public Sub Transfer_IsRecordedAndLowersStock()
        Dim kisyu As M_SYSF_REC = Item("4900000009041")
        MSTDB.Execute("INSERT INTO D_ZMEI (D0010, D0020, D0030, D0040, D0050, D0060) VALUES ('2021/04/01', '4900000009041', '2021/04/01', 0, 0, 10)")
        MSTDB.Execute("INSERT INTO M_TENP (D0010, D0020, D0040) VALUES (91, '自店テスト', '" & M_SYSF_TB(1).PARA2 & "'), (92, '移動先テスト', '')")
        Try
            Dim f As New frm54OTC店間移動
            f.Show()
            f.cmbTENPO.SelectedIndex = f.cmbTENPO.Items.IndexOf("移動先テスト")
            f.txtJANCD.Text = "4900000009041"
            Key(f, "txtJANCD_KeyPress", f.txtJANCD)
            f.txtSURYO.Text = "4"
            Key(f, "txtSURYO_KeyPress", f.txtSURYO)
            Answering(Sub() Raise(f, "btnTOUROKU_Click"),
                   Sub(w)
                       If TypeOf w Is frm64売掛_納品書 Then DirectCast(w, frm64売掛_納品書).btnPRINT.PerformClick()
                       If TypeOf w Is frm91確認 Then w.Close()
                   End Sub)
            f.Close()
            Assert.Equal(1, CInt(PARAM_EXECUTE("SELECT COUNT(*) AS N FROM D_TIDO WHERE D0040 = ?", 92).Fields("N").Value))
            Assert.Equal("6", Listed("4900000009041"))
        Finally
            M_SYSF_TB(83) = kisyu
        End Try
    End Sub

    ' On the transfer slip a code scanned into the quantity box that is not in the item master is
    ' refused: Enter on the quantity then adds no line with the previous item's cost and name.
    <Fact> Public Sub Transfer_UnknownCodeScannedIntoTheQuantity_AddsNoLine()
        Dim kisyu As M_SYSF_REC = Item("4900000009061")
        If CInt(Scalar("SELECT COUNT(*) FROM M_TENP WHERE D0010 = 92")) = 0 Then
            MSTDB.Execute("INSERT INTO M_TENP (D0010, D0020, D0040) VALUES (91, '自店テスト', '" & M_SYSF_TB(1).PARA2 & "'), (92, '移動先テスト', '')")
        End If
        Try
            Dim f As New frm54OTC店間移動
            f.Show()
            f.cmbTENPO.SelectedIndex = f.cmbTENPO.Items.IndexOf("移動先テスト")
            f.txtJANCD.Text = "4900000009061"
            Key(f, "txtJANCD_KeyPress", f.txtJANCD)
            f.txtSURYO.Text = "4900000009069"
            Key(f, "txtSURYO_KeyPress", f.txtSURYO)
            Key(f, "txtSURYO_KeyPress", f.txtSURYO)
            Dim lines As Integer = f.lvwInputDataList.Items.Count
            f.Close()
            Assert.Equal(1, lines)
        Finally
            M_SYSF_TB(83) = kisyu
        End Try
    End Sub

    ' ＯＴＣ棚番登録 (SYS_TANA_TITLE "OTC棚番登録"): an item put on shelf 95, level 1 is listed with its
    ' theoretical stock of the period (期首 to 棚卸日).
    <Fact> Public Sub ShelfRegistration_ListsTheItemWithItsStock()
        Dim kisyu As M_SYSF_REC = Item("4900000009051")
        M_SYSF_TB(83).PARA3 = "2099/12/31"
        MSTDB.Execute("INSERT INTO D_ZMEI (D0010, D0020, D0030, D0040, D0050, D0060) VALUES ('2021/04/01', '4900000009051', '2021/04/01', 0, 0, 4)")
        Try
            SYS_TANA_TITLE = "OTC棚番登録"
            Dim f As New frm54OTC棚番登録
            f.Show()
            f.txtTANABAN.Text = "95"
            Key(f, "txtTANABAN_KeyPress", f.txtTANABAN)
            f.txtTANADAN.Text = "1"
            Key(f, "txtTANADAN_KeyPress", f.txtTANADAN)
            f.txtJANCD.Text = "4900000009051"
            Key(f, "txtJANCD_KeyPress", f.txtJANCD)
            Assert.Equal({"4900000009051", "4"}, {f.lvwTanaDataList.Items(0).SubItems(4).Text, f.lvwTanaDataList.Items(0).SubItems(6).Text})
            f.Close()
        Finally
            M_SYSF_TB(83) = kisyu
        End Try
    End Sub

    ' Budget: the twelve months of a year are registered (M_YSAN_INS), then changed (M_YSAN_UPD);
    ' the monthly report reads them by month.
    <Fact> Public Sub Budget_IsRegisteredAndChanged()
        IxneVikFixture.Init()
        Dim f As New frm56管理予算
        f.Show()
        f.txtNENDO.Text = "2031"
        f.btnHYOJI.PerformClick()
        f.grdYOSAN.Rows(4).Cells(1).Value = "500000"
        f.btnUPDATE.PerformClick()
        f.grdYOSAN.Rows(4).Cells(3).Value = "300000"
        f.btnUPDATE.PerformClick()
        f.Close()
        Assert.True(M_YSAN_GET("2031/05"))
        Assert.Equal({500000, 300000}, {M_YSAN.D0040, M_YSAN.D0060})
        Assert.Equal(12, CInt(PARAM_EXECUTE("SELECT COUNT(*) AS N FROM M_YSAN WHERE D0010 = ?", 2031).Fields("N").Value))
    End Sub

    Private Shared Function Listed(ByVal jan As String) As String
        Dim f As New frm54OTC在庫一覧
        f.Show()
        Dim r As ListViewItem = f.lvwZAIKO.Items.Cast(Of ListViewItem).FirstOrDefault(Function(i) i.Text = jan)
        f.Close()
        Return r?.SubItems(2).Text
    End Function

    ' An item code not in the master is refused on the slip line: message, no name, focus stays.
    <Fact> Public Sub PurchaseSlip_RefusesUnknownJan()
        IxneVikFixture.Init()
        Dim f As New frm50仕入伝票登録
        f.Show()
        Dim jan As TextBox = Field(Of TextBox())(f, "txtJANCD")(1)
        jan.Text = "4900000009999"
        Key(f, "txtJANCD_KeyPress", jan)
        Assert.Equal("商品コードが商品マスタに登録されていません", f.lblERRMSG.Text)
        Assert.Equal("", Field(Of Label())(f, "lblHINME")(1).Text)
        f.Close()
    End Sub
End Class
