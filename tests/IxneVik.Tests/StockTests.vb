' Issue 9: purchases, payables, stock and stocktaking, each job through its screen's own handlers.
Imports System.Reflection

Public Class StockTests

    Private Shared Function Run(ByVal f As Object, ByVal name As String, ParamArray args() As Object) As Object
        Return f.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(f, args)
    End Function
    Private Shared Function Field(Of T)(ByVal f As Object, ByVal name As String) As T
        Return DirectCast(f.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), T)
    End Function
    Private Shared Sub Key(ByVal f As Object, ByVal handler As String, ByVal box As Control, Optional ByVal c As Char = ChrW(13))
        Run(f, handler, box, New KeyPressEventArgs(c))
    End Sub
    ' Clicks YES on the confirmation prompt (frm92選択) while act runs.
    Private Shared Sub Answer(ByVal act As Action, Optional ByVal other As Action(Of Form) = Nothing)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each w As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   If Not w.Visible Then Continue For
                                   If TypeOf w Is frm92選択 Then DirectCast(w, frm92選択).btnYES.PerformClick() Else If other IsNot Nothing Then other(w)
                               Next
                           End Sub
        t.Start()
        Try
            act()
        Finally
            t.Stop()
        End Try
    End Sub
    Private Shared Function Stock(ByVal jan As String) As Integer
        Return If(GENZAI_ZAIKO_GET(Replace(M_SYSF_TB(83).PARA1, "/", ""), Now.ToString("yyyyMMdd"), 0, jan), D_TZAI_TB(0).ZAIKO, 0)
    End Function
    Private Shared Sub Item(ByVal jan As String)
        IxneVikFixture.Init()
        M_SYSF_TB(83).PARA1 = "2021/04/01"
        M_SYSF_TB(83).PARA4 = "1"
        MSTDB.Execute("DELETE FROM M_BUMN WHERE D0010 = 59")
        MSTDB.Execute("INSERT INTO M_BUMN (D0010, D0030, D0035, D0050, D0090) VALUES (59, '仕入テスト', '仕入テスト', '0', 10)")
        MSTDB.Execute("INSERT INTO M_ITEM (D0010, D0020, D0050, D0060, D0070, D0090) VALUES ('" & jan & "', '仕入テスト品', 300, 120, 59, '0000')")
    End Sub

    ' A purchase slip of one line raises the item's stock and the supplier's payables; a payment
    ' through frm51 → frm52 reduces what is left to pay.
    <Fact> Public Sub PurchaseSlip_RaisesStockAndPayables_PaymentReducesThem()
        Item("4900000009011")
        MSTDB.Execute("INSERT INTO M_SIRE (D0010, D0020, D0031, D0041) VALUES (901, '仕入先テスト', 1, 1)")
        Dim f As New frm50仕入伝票登録
        f.Show()
        f.cmbDENKBN.SelectedIndex = 0
        Key(f, "txtKUBUN_KeyPress", f.txtKUBUN)
        f.cmbSHIIRE.SelectedIndex = Enumerable.Range(0, M_SIRE_CNT).First(Function(i) M_SIRE_TB(i).D0010 = 901)
        f.txtDENDT.Text = Now.ToString("yyyy/MM/dd")
        f.txtDENNO.Text = "9011"
        Key(f, "txtDENNO_KeyPress", f.txtDENNO)
        Run(f, "picMEISAI_OFF_Click", f, EventArgs.Empty)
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
        Answer(Sub() Run(f, "btnUPDATE_Click", f, EventArgs.Empty))
        f.Close()
        Assert.Equal(5, Stock("4900000009011"))

        Dim k As New frm51買掛管理
        k.Show()
        k.cmbSIMEYM.Text = Now.ToString("yyyy/MM")
        Run(k, "SIIRESAKI_LIST_SAKUSEI", Now.ToString("yyyy/MM"))
        Dim row As ListViewItem = k.lvwSIIRESAKI.Items.Cast(Of ListViewItem).First(Function(r) r.SubItems(1).Text = "901")
        Assert.Equal("600", row.SubItems(3).Text)
        row.Selected = True
        Run(k, "lvwSIIRESAKI_Click", k, EventArgs.Empty)
        Answer(Sub() Run(k, "btnSIHARAI_Click", k, EventArgs.Empty),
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
    End Sub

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
