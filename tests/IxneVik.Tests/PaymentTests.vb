' Card, e-money and QR payments through the program's terminal screens. Each test
' sets the globals as frm10売上登録 / frm30 / frm70 set them, constructs the screen as frm01BACKFORM
' does, presses its buttons through its own handlers and lets its timers and the terminal's events
' run in the message loop. The terminal (stubs/CatTerminal) lives in this process; the pCAT
' connector and the StarPay API run as their stand-in programs, started and stopped by the test.

Public Class PaymentTests
    Implements IDisposable

    ' The settings these tests change, put back after each test.
    Private m_Saved As M_SYSF_REC()

    ''' <summary>Closes the message boxes and dialogs a screen opens over itself, as the cashier would.</summary>
    Private Shared Function Dismiss() As Timer
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               Dim top As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault()
                               If top IsNot Nothing AndAlso top.Modal Then top.Close()
                           End Sub
        t.Start()
        Return t
    End Function

    Private Sub Register()
        IxneVikFixture.Init()
        m_Saved = {M_SYSF_TB(75), M_SYSF_TB(77), M_SYSF_TB(78), M_SYSF_TB(68)}
        SYS_EDATE = "20300412"
        SYS_POS_NO = 81
        SYS_CASHLESS_OFFLINE = ""
        ' frm00MAIN_Load: the Fenrador terminal over TCP (registry DevType 1) at the address of slot 78.
        FENRADOR_CONECT_MODE = 1
        M_SYSF_TB(78).PARA3 = "127.0.0.1"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If m_Saved Is Nothing Then Return
        M_SYSF_TB(75) = m_Saved(0)
        M_SYSF_TB(77) = m_Saved(1)
        M_SYSF_TB(78) = m_Saved(2)
        M_SYSF_TB(68) = m_Saved(3)
        SYS_POS_MODE = "" : SYS_SELF_MODE = False
        FENRADOR_CONECT_MODE = 0
        CatTerminal.Terminal.Unfinished = 0
    End Sub

    ' The credit sale as frm10 starts it with slot 75 = "2" (Fenrador) or "3" (Stera).
    Private Shared Sub CreditSale(ByVal amount As Integer)
        FENRADOR_KESSAI_MODE = "クレジット"
        FENRADOR_KESSAI_AMOUNT = amount
        FENRADOR_KESSAI_OTHERS = 0
        FENRADOR_KESSAI_KINOU = "売上"
        DRANONOR_PRERECEIPT_NUM = ""
        frm37Fenrador_RET = "CANCEL"
    End Sub

    ' Runs a terminal screen: start button, then the timers and events until the screen closes.
    Private Shared Sub RunTerminal(ByVal f As Form)
        f.Show()
        Raise(f, "btnKAISHI_Click")
        Pump(Function() f.IsDisposed OrElse frm37Fenrador_RET = "ERROR")
        Pump(Function() f.IsDisposed OrElse f.Controls.Find("btnKAISHI", True)(0).Enabled)
    End Sub

    ' Books the sale paid with one tender (code 2 card, 7 QR) as frm10 does once the payment
    ' screen reported success, through the program's URIAGE_DATA_TOUROKU.
    Private Shared Sub Book(ByVal resno As Short, ByVal code As Integer, ByVal amount As Integer)
        URIAGE_MAIN = New URIAGE_MAIN_REC With {.RESNO = resno, .FLAG2 = "0", .HENNO = "", .URIA3 = amount, .HARAI = amount}
        URIAGE_MEISAI_CNT = 0
        URIAGE_MAIN_TRI_CNT = 1
        URIAGE_MAIN_TRI(0) = New PRT_TRIBuf With {.CODE = code, .KING = amount}
        Assert.True(URIAGE_DATA_TOUROKU(), ERROR_MESSAGE_DATA)
    End Sub

    ' The terminal's answer as stored with the slip: D_VCAT read back by the slip key.
    Private Shared Sub StoreVcat(ByVal resno As Short)
        Book(resno, 2, D_VCAT.D0090)
        D_VCAT = New D_VCAT_REC With {.D0010 = SYS_EDATE, .D0020 = SYS_POS_NO, .D0030 = resno}
        Assert.True(D_VCAT_GET())
    End Sub

    <Fact>
    Public Sub Fenrador_CreditSale_IsStoredThenVoided()
        Register()
        M_SYSF_TB(75).PARA1 = "2"
        CreditSale(3456)
        RunTerminal(New frm37Fenrador)
        Assert.Equal("KANRYO", frm37Fenrador_RET)
        Assert.Equal(3456, D_VCAT.D0090)
        Assert.Equal(10, D_VCAT.D0150)
        Dim slip As String = D_VCAT.D0130
        Assert.NotEqual("", slip)
        StoreVcat(8101)
        Assert.Equal(slip, D_VCAT.D0130)
        Assert.Equal("クレジット", D_VCAT.D0040)
        Assert.Equal("売上", D_VCAT.D0055)

        ' frm30 (cancel of the receipt): amount, slip and date of the stored row, function 取消.
        FENRADOR_KESSAI_AMOUNT = D_VCAT.D0090
        FENRADOR_KESSAI_OTHERS = 0
        FENRADOR_KESSAI_KINOU = "取消"
        FENRADOR_KESSAI_SLIPNO = D_VCAT.D0130
        FENRADOR_KESSAI_DATE = D_VCAT.D0160
        frm37Fenrador_RET = "CANCEL"
        RunTerminal(New frm37Fenrador)
        Assert.Equal("KANRYO", frm37Fenrador_RET)
        Assert.Equal(30, D_VCAT.D0150)
        Assert.Equal(slip, D_VCAT.D0130)
    End Sub

    <Fact>
    Public Sub Fenrador_DeclinedSale_TakesTheErrorPath()
        Register()
        CreditSale(12000000)
        Dim f As New frm37Fenrador
        RunTerminal(f)
        Assert.Equal("ERROR", frm37Fenrador_RET)
        Assert.False(f.IsDisposed)
        Assert.Equal(114, D_VCAT.ERRCD)
        Assert.Equal(1050, D_VCAT.ERREX)
        Assert.Contains("114", f.lblERRMSG.Text)
        Assert.Equal(0, FENRADOR_OPEN_CLAIM)
        f.Close()
    End Sub

    <Fact>
    Public Sub Fenrador_DailyTotal_Runs()
        Register()
        FENRADOR_KESSAI_MODE = "マルチ決済端末日計処理"
        FENRADOR_KESSAI_KINOU = ""
        FENRADOR_KESSAI_RET = 0
        frm37Fenrador_RET = "CANCEL"
        RunTerminal(New frm37Fenrador)
        Assert.Equal("KANRYO", frm37Fenrador_RET)
        Assert.Equal("マルチ決済端末日計処理", D_VCAT.D0040)
    End Sub

    ' セルフ運用 full-self (slot 68 PARA2 "2") with the Glory changer (slot 68 PARA1 "1"): the sales screen
    ' opens in self mode; each patient's reception slip (barcode 77 + date + number) brings the
    ' co-payment, the payment keys come from the stored preset (M_PSET 1/92/18 code 2 credit, 19 code 1
    ' cash). The first pays by the Vesca self payment, the second puts 2000 into the changer and gets
    ' 720 back; after each the screen asks for the next slip, and each sale has its own receipt number.
    <Fact>
    Public Sub SelfCheckout_CardThenCash_EachSaleItsOwnReceipt()
        Register()
        M_SYSF_TB(75).PARA1 = "2"
        M_SYSF_TB(68).PARA1 = "1" : M_SYSF_TB(68).PARA2 = "2"
        MSTDB.Execute("DELETE FROM M_PSET WHERE D0010 = 1 AND D0020 = 92 AND D0030 IN (18, 19)")
        MSTDB.Execute("INSERT INTO M_PSET (D0010, D0020, D0030, D0040, D0050, D0060, D0070, D0080) VALUES (1, 92, 18, '', '2', 'クレジット', '', ''), (1, 92, 19, '', '1', '現金', '', '')")
        File.WriteAllText("C:\OPOS\CashChanger.txt", "1:20,5:20,10:20,50:20,100:20,500:20;1000:20,2000:0,5000:20,10000:20")
        Dim f As frm10売上登録 = SalesTests.NewSale(82)
        SalesTests.UnpaidPrescription(8201, 82, 2200)
        SalesTests.UnpaidPrescription(8202, 83, 1280)
        f.Show()
        Assert.True(f.pnlSELF_MODE.Visible)
        Dim pay = Sub(kanja As Integer, key As Button)
                      f.txtINDATA.Text = "77" & Mid(CStr(Scalar("SELECT D0060 FROM DM_RZPT WHERE D0010 = " & kanja)), 3, 6) & CInt(Scalar("SELECT D0065 FROM DM_RZPT WHERE D0010 = " & kanja)).ToString("0000") & "0"
                      Fire(f.txtINDATA, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
                      Assert.True(f.pnlTRIBASE.Visible)
                      Fire(key, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                      Assert.True(Pump(Function() Not f.pnlTRIBASE.Visible))
                      Assert.Equal("受付票のバーコードを読取装置にかざしてください", f.lblGUIDE.Text)
                  End Sub
        pay(8201, f.btnTRIKEY18)
        Assert.Equal(2200, D_VCAT.D0090)
        Answer(Of frmC2CTL入金)(Sub(c)
                                   Pump(Function() SYS_CASHCAENGER_OPEN)
                                   File.WriteAllText("C:\OPOS\CashChanger.in", "1000:2")
                                   Pump(Function() SCN_KINGAKU = 2000)
                                   Raise(c, "btnKANRYO_Click")
                               End Sub)
        pay(8202, f.btnTRIKEY19)
        Assert.Null(Fault)
        Assert.Equal(720L, CCHEN_OTSURI)
        Assert.StartsWith("1:20,5:20,10:18,50:20,100:18,500:19;1000:22", File.ReadAllText("C:\OPOS\CashChanger.txt"))
        Dim receipts = {8201, 8202}.Select(Function(k) CInt(Scalar("SELECT D0030 FROM D_URIF WHERE D0020 = 82 AND D1020 = " & k))).ToArray()
        Assert.DoesNotContain(0, receipts)
        Assert.NotEqual(receipts(0), receipts(1))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub VescaSelf_UnfinishedPayment_AsksTheCashier()
        Register()
        M_SYSF_TB(75).PARA1 = "2"
        SYS_POS_MODE = "S"
        CreditSale(1300)
        FENRADOR_KESSAI_MODE = "電子マネー"
        ' The card leaves the reader before the terminal confirms; the cashier finds it paid (決済済み).
        CatTerminal.Terminal.Unfinished = 801
        Dim notice As frm37Vesca処理未了 = Nothing
        Answer(Of frm37Vesca処理未了)(Sub(w)
                                         notice = w
                                         Raise(w, "btnKANRYO_Click")
                                     End Sub)
        Dim f As New frm37Vescaセルフ決済
        f.Show()
        Raise(f, "btnKOUTSU_Click")
        Assert.True(Pump(Function() f.IsDisposed))
        Assert.NotNull(notice)
        Assert.Equal("TF10-801", D_VCAT.ERRDE)
        Assert.Equal("KANRYO", frm37Fenrador_RET)
    End Sub

    <Fact>
    Public Sub Stera_CreditSale_IsStoredThenVoided()
        Register()
        M_SYSF_TB(75).PARA1 = "3"
        CreditSale(5400)
        RunTerminal(New frm38Stera)
        Assert.Equal("KANRYO", frm37Fenrador_RET)
        Assert.Equal(5400, D_VCAT.D0090)
        Assert.Equal(10, D_VCAT.D0150)
        Assert.InRange((Now - Date.ParseExact(D_VCAT.D0160, "yyyy/MM/dd HH:mm:ss", Nothing)).TotalMinutes, 0, 5)   'the time on the 24-hour clock
        StoreVcat(8103)
        Assert.Equal(5400, D_VCAT.D0090)

        FENRADOR_KESSAI_AMOUNT = D_VCAT.D0090
        FENRADOR_KESSAI_KINOU = "取消"
        frm37Fenrador_RET = "CANCEL"
        RunTerminal(New frm38Stera)
        Assert.Equal("KANRYO", frm37Fenrador_RET)
        Assert.Equal(30, D_VCAT.D0150)

        ' Nothing is left to void: the terminal answers 114-1060 and the screen shows it.
        frm37Fenrador_RET = "CANCEL"
        Dim f As New frm38Stera
        RunTerminal(f)
        Assert.Equal("ERROR", frm37Fenrador_RET)
        Assert.Equal("1", frm37Fenrador_UNMACH)
        Assert.StartsWith("【114-1060】", f.lblERRMSG.Text)
        f.Close()
    End Sub

    ' Points (frm10's payment key 8): a member holding 3,000 points pays 500 due. The keypad takes at most
    ' the amount due, so 800 is refused there and 500 is what the payment uses.
    <Fact>
    Public Sub Points_UseAtMostTheAmountDue()
        Register()
        POINT_KAIIN = New M_PMST_REC With {.D0020 = "会員", .D0120 = 3000}
        frm39POINT_RET = "CANCEL"
        frm39POINT_AMOUNT = 500
        frm39POINT_RIYOU = 0
        Dim refused As Boolean = False
        Answer(Of frm96テンキーボード)(Sub(k)
                                           k.txtINDATA.Text = "800"
                                           Raise(k, "btnENTER_Click")
                                           refused = Not k.IsDisposed AndAlso k.Visible
                                           k.txtINDATA.Text = "500"
                                           Raise(k, "btnENTER_Click")
                                       End Sub)
        Dim f As New frm39ポイント支払
        f.Show()
        Fire(f.picSEL2_OFF)
        Assert.Null(Fault)
        Assert.True(refused)
        Assert.Equal(500, frm39POINT_RIYOU)
        f.Close()
    End Sub

    ' Point member search (frm18): ESC while a merge is being chosen (統合) only leaves the merge; the
    ' screen stays open.
    <Fact>
    Public Sub MemberSearch_EscapeDuringMerge_KeepsTheScreen()
        Register()
        Dim saved As M_SYSF_REC = M_SYSF_TB(221)
        M_SYSF_TB(221).PARA3 = "1"                      '会員への患者コピーは済
        Dim f As New frm18ポイント会員検索
        f.Show()
        M_SYSF_TB(221) = saved
        POINT_KAIIN = New M_PMST_REC With {.D0010 = "1", .D0160 = ""}
        Fire(f.btnTOUGOU)
        Assert.Equal(1, M_PMST_ASSYUKU)
        Fire(f, "OnKeyDown", New KeyEventArgs(Keys.Escape))
        Assert.Equal(0, M_PMST_ASSYUKU)
        Assert.False(f.IsDisposed)
        f.Close()
    End Sub

    ' Point member search (frm18): leaving a merge when the search finds one member selects that member
    ' again and does not merge it into itself, so its points stay as they were.
    <Fact>
    Public Sub MemberSearch_CancelMergeWithOneHit_KeepsThePoints()
        Register()
        MSTDB.Execute("DELETE FROM M_PMST")
        MSTDB.Execute("INSERT INTO M_PMST (D0010, D0020, D0030, D0120, D0160) VALUES ('1000110000000077', '山田　花子', 'ﾔﾏﾀﾞ ﾊﾅｺ', 100, '')")
        Dim saved As M_SYSF_REC = M_SYSF_TB(221)
        M_SYSF_TB(221).PARA3 = "1"                      '会員への患者コピーは済
        Dim f As New frm18ポイント会員検索
        f.Show()
        M_SYSF_TB(221) = saved
        f.picJYOEN1_ON.Visible = True                   'カナ名で絞込
        f.txtINDATA.Text = "ﾔﾏﾀﾞ"
        Fire(f.btnKENSAKU)
        Fire(f.btnTOUGOU)
        Fire(f.btnCANCEL)
        Assert.Equal(100, CInt(Scalar("SELECT D0120 FROM M_PMST WHERE D0010 = '1000110000000077'")))
        Assert.Equal("", Scalar("SELECT D0160 FROM M_PMST WHERE D0010 = '1000110000000077'").ToString())
        f.Close()
    End Sub

    ' The sales screen's calculator (電卓) on an empty display: + then 5 = shows 5.
    <Fact>
    Public Sub Calculator_OperatorOnEmptyDisplay_AddsToZero()
        IxneVikFixture.Init()
        SYS_TENKEY_KBN = "電卓"
        SYS_TENKEY_VAL = ""
        Using k As New frm96テンキーボード
            k.Show()
            Raise(k, "btnCAL1_Click")
            Fire(k.btnTENKEY5)
            Raise(k, "btnENTER_Click")
            Assert.Equal("5", k.txtINDATA.Text)
        End Using
    End Sub

    ' pCAT: slot 75 = "1" with the certification code in PARA2 + PARA4; the connector stand-in on
    ' the address frm33pCAT names (this machine), started afresh (its journal file removed).
    Private Shared Function StartConnector() As Process
        M_SYSF_TB(75).PARA1 = "1"
        M_SYSF_TB(75).PARA2 = "PCAT"
        M_SYSF_TB(75).PARA3 = "24"
        M_SYSF_TB(75).PARA4 = "0001"
        File.Delete(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PCatConnector.tsv"))
        Return StartServer("PCatConnector.exe", "http://127.0.0.1:15390/")
    End Function

    Private Shared Function RunPCat(ByVal job As String, ByVal amount As Integer, ByVal pre As String) As frm33pCAT
        DRANONOR_AMOUNT = amount
        DRANONOR_JOB = job
        DRANONOR_PRERECEIPT_NUM = pre
        frm33pCAT_RET = "CANCEL"
        Dim f As New frm33pCAT
        f.Show()
        If job = "売上" Then Raise(f, "btnNEXT_Click")
        Pump(Function() f.IsDisposed OrElse DRANONOR_METHOD_RET = "ERROR")
        Return f
    End Function

    <Fact>
    Public Sub PCat_CheckThenCapture_IsStoredPrintedAndVoided()
        Register()
        Using server As Process = StartConnector()
            Try
                ' The check starts by itself (frm70's test button); D_DRANONOR holds an online sale's method.
                D_DRANONOR.D0060 = 10
                RunPCat("有効性判定", 19800, "")
                Assert.Equal("KANRYO", frm33pCAT_RET)
                Dim checkNo As String = DRANONOR_ONSUCCESS_RET.ReceiptNum

                RunPCat("売上", 4321, "")
                Assert.Equal("KANRYO", frm33pCAT_RET)
                Assert.Equal("OK", DRANONOR_SUCCESS)
                Dim receipt As String = DRANONOR_ONSUCCESS_RET.ReceiptNum
                Assert.NotEqual(checkNo, receipt)
                Assert.EndsWith("1111", DRANONOR_ONSUCCESS_RET.Card)
                Book(8104, 2, 4321)
                URIAGE_RECEIPT_PRINT()
                Assert.Contains(PRT_DATA.Take(PRT_DATA_COUNT), Function(l) l.PRTTXT.EndsWith(receipt))
                D_DRANONOR = New D_DRANONOR_REC With {.D0010 = SYS_EDATE, .D0020 = SYS_POS_NO, .D0030 = 8104}
                Assert.True(D_DRANONOR_GET())
                Assert.Equal(receipt, D_DRANONOR.D0090)
                Assert.Equal(4321, D_DRANONOR.D0040)

                ' frm30's cancel of the slip: the stored amount and receipt number, started by itself.
                RunPCat("取消", D_DRANONOR.D0040, D_DRANONOR.D0090)
                Assert.Equal("KANRYO", frm33pCAT_RET)
                Assert.NotEqual(receipt, DRANONOR_ONSUCCESS_RET.ReceiptNum)
                ' The same slip cannot be voided twice: the connector refuses, the screen shows it.
                Dim f As frm33pCAT = RunPCat("取消", 4321, receipt)
                Assert.Equal("ERROR", DRANONOR_METHOD_RET)
                Assert.Equal("803", DRANONOR_ONERROR_RET.errorcd)
                f.Close()
            Finally
                server.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub PCat_ConnectorDown_OffersRetry()
        Register()
        StartConnector().Kill()
        Dim f As frm33pCAT = RunPCat("売上", 1500, "")
        Assert.Equal("ERROR", DRANONOR_METHOD_RET)
        Assert.Equal("997", DRANONOR_ONERROR_RET.errorcd)
        Assert.True(f.btnRETRY.Visible)
        Raise(f, "btnCANCEL_Click")
        Assert.Equal("CANCEL", frm33pCAT_RET)
    End Sub

    ' StarPay: slot 77 PARA1 "1" with the licence in PARA3; PARA4 (seed) points at the stand-in.
    Private Shared Function StartStarPay() As Process
        M_SYSF_TB(75).PARA1 = "1"
        M_SYSF_TB(77).PARA1 = "1"
        M_SYSF_TB(77).PARA3 = "LIC-81"
        Return StartServer("StarPayApi.exe", M_SYSF_TB(77).PARA4)
    End Function

    ' frm10's QR payment: the amount, 支払, then the code scanned into the screen (Enter sends it).
    Private Shared Function PayStarPay(ByVal amount As Integer, ByVal code As String) As frm36StarPay
        STARPAY_PAY_REQUEST.OrderAmount = amount
        frm36StarPay_KUBUN = "支払"
        frm36StarPay_RET = "CANCEL"
        Dim f As New frm36StarPay
        f.Show()
        If Not f.IsDisposed Then
            f.txtCARD.Text = code
            Raise(f, "txtCARD_KeyPress", New KeyPressEventArgs(ControlChars.Cr))
        End If
        Return f
    End Function

    <Fact>
    Public Sub StarPay_Payment_IsStoredPrintedAndRefunded()
        Register()
        Using server As Process = StartStarPay()
            Try
                ' The first opening without a key signs in and closes; the cashier starts again.
                STARPAY_SIGNIN_RESULT = Nothing
                PayStarPay(2750, "281234567890123456")
                Assert.Equal("CANCEL", frm36StarPay_RET)
                Assert.Equal("SUCCESS", STARPAY_SIGNIN_RESULT.Result)
                Dim f As frm36StarPay = PayStarPay(2750, "281234567890123456")
                Assert.True(f.IsDisposed)
                Assert.Equal("OK", frm36StarPay_RET)
                Assert.Equal("PayPay", STARPAY_PAY_RESULT.TradeType)
                Dim outNo As String = STARPAY_PAY_RESULT.OutTradeNo
                Book(8105, 7, 2750)
                URIAGE_RECEIPT_PRINT()
                Assert.Contains(PRT_DATA.Take(PRT_DATA_COUNT), Function(l) l.PRTTXT.EndsWith(outNo))

                ' frm30's refund of the slip: the stored QR row, 返金, confirmed with the send button.
                D_QRPY = New D_QRPY_REC With {.D0010 = SYS_EDATE, .D0020 = SYS_POS_NO, .D0030 = 8105}
                Assert.True(D_QRPY_GET())
                Assert.Equal(outNo, D_QRPY.D0050)
                Assert.Equal(2750, D_QRPY.D0090)
                frm36StarPay_KUBUN = "返金"
                frm36StarPay_RET = "CANCEL"
                Dim r As New frm36StarPay
                r.Show()
                Raise(r, "btnSEND_Click")
                Assert.Equal("OK", frm36StarPay_RET)
                Assert.Equal(2750, STARPAY_REFUND_RESULT.RefundAmount)
                ' Refunded in full: a second refund is refused and the screen stays open with the answer.
                frm36StarPay_RET = "CANCEL"
                r = New frm36StarPay
                r.Show()
                Raise(r, "btnSEND_Click")
                Assert.Equal("CANCEL", frm36StarPay_RET)
                Assert.StartsWith("EXCEED_MAX_LIMIT", r.lblERRMSG2.Text)
                r.Close()
            Finally
                server.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub StarPay_ServerDown_IsNotPaid()
        Register()
        StartStarPay().Kill()
        ' A key is held and the last payment succeeded; this one cannot reach the server.
        STARPAY_SIGNIN_RESULT.SecretKey = "held"
        STARPAY_PAY_RESULT.Result = "SUCCESS"
        Dim t As Timer = Dismiss()
        PayStarPay(990, "281234567890123456")
        t.Stop()
        Assert.Equal("CANCEL", frm36StarPay_RET)
        Assert.Equal("", STARPAY_PAY_RESULT.Result & "")
        Assert.Equal("モバイル決済センター側でエラーが発生しました。", frm91KAKUNIN_MSG1)
    End Sub
End Class
