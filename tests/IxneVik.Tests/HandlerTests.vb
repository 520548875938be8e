' Issue 5: the handlers of the nine screens, each job through the form's own handlers.
Imports System.Reflection

Public Class HandlerTests

    ' Calls a handler (Private in the form) as its event would.
    Private Shared Sub Raise(ByVal f As Object, ByVal name As String, Optional ByVal sender As Object = Nothing)
        f.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(f, {If(sender, f), EventArgs.Empty})
    End Sub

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
        Raise(f, "DATE_Click", f.lblDATE02)
        Assert.Equal("20300101", SYS_CALEN_DATE)
    End Sub
End Class
