' The master upload and download of frmA5マスタアップロード, which frm09IxneVikDB carries to the
' chain server at M_CHAIN.CHASVER (here the stand-in stubs/ChainServer on this machine), and frm90DB切替
' when the central server refuses. The chain's globals are set as the online start sets them from the
' central server (M_CHAIN_GET, M_ONPOSUSR_GET) for a parent register of a chain that shares its masters.
Public Class ChainServerTests

    ' Starts the chain-server stand-in for chain 901 and points the chain's globals at it.
    Private Shared Function ChainServer() As Process
        Dim intPORT As Integer = FreePort()
        Dim svr As Process = StartServer(Path.Combine(RepoRoot, "stubs", "ChainServer", "bin", "Debug", "ChainServer.exe"), "http://127.0.0.1:" & intPORT & "/ ixnevik_chain ixnevik 901")
        M_ONPOSUSR.CHAIN = "901"
        M_CHAIN.CHACODE = 901 : M_CHAIN.CHADTEN = "1" : M_CHAIN.CHAMUPD = "111111111111"
        M_CHAIN.CHASVER = "http://127.0.0.1:" & intPORT & "/"
        Return svr
    End Function

    ' frmA5 with only the master of chkUPLDn ticked, its button pressed.
    Private Shared Function UpDown(ByVal n As Integer) As String
        Using f As New frmA5マスタアップロード
            f.Show()
            For i As Integer = 0 To 11
                DirectCast(f.Controls.Find("chkUPLD" & i, True)(0), CheckBox).Checked = (i = n)
            Next
            Raise(f, "btnUPLORD_Click")
            Return f.Controls.Find("chkUPLD" & n, True)(0).Text
        End Using
    End Function

    <Fact> Public Sub MasterUpload_ChainServerHoldsIt()
        IxneVikFixture.Init()
        Dim svr As Process = ChainServer()
        Try
            SYS_MST_UPLOAD = True : SYS_MST_DOWNLOAD = False
            Assert.Equal("完了", UpDown(1))
            ' The chain server now holds the operator: the program's own lookup there finds one row.
            Assert.True(SVR_SYAIN_GET("1"))
            Assert.False(SVR_SYAIN_GET("2"))
        Finally
            svr.Kill()
            SYS_MST_UPLOAD = False
        End Try
    End Sub

    <Fact> Public Sub MasterDownload_TakesTheChainsDepartments()
        IxneVikFixture.Init()
        Dim svr As Process = ChainServer()
        Try
            ' The chain's departments on its server (as frmA5 uploads them), then one changed here.
            Assert.True(M_BUMN_GETALL(""))
            Assert.True(SVR_BUMON_UPLORD())
            MSTDB.Execute("UPDATE M_BUMN SET D0030 = '変更' WHERE D0010 = 999")
            SYS_MST_DOWNLOAD = True
            Assert.Equal("完了", UpDown(2))
            Assert.True(M_BUMN_GET(999))
            Assert.Equal("調剤入金", M_BUMN.D0030)
        Finally
            svr.Kill()
            SYS_MST_DOWNLOAD = False
        End Try
    End Sub

    <Fact> Public Sub MasterUpload_KeepsAPlusSignOfAName()
        IxneVikFixture.Init()
        Dim svr As Process = ChainServer()
        Try
            MSTDB.Execute("INSERT INTO M_BUMN (D0010, D0020, D0030, D0050, D0060, D0070) VALUES (981, 1, 'ビタミンC+E', '0', '0', 10)")
            Assert.True(M_BUMN_GETALL(""))
            Assert.True(SVR_BUMON_UPLORD())
            Assert.Equal("ビタミンC+E", Scalar("SELECT D0030 FROM ixnevik_chain.M_BUMN WHERE chain = 901 AND D0010 = 981"))
        Finally
            svr.Kill()
        End Try
    End Sub

    <Fact> Public Sub DBSwitch_CentralServerRefuses_ListsNoStore()
        IxneVikFixture.Init()
        Dim strSERVER As String = Environment.GetEnvironmentVariable("IXNEVIK_SERVER"), strDBM As String = SYS_DBM_PATH
        ' A port of this machine where nothing listens: the request fails as it does against the licence stand-in.
        Environment.SetEnvironmentVariable("IXNEVIK_SERVER", "127.0.0.1:" & FreePort())
        Try
            Using f As New frm90DB切替
                f.Show()
                Assert.Equal(Now.ToString("yyyyMMdd"), f.txtEDATE.Text)      ' Load ran to its end
                Assert.Equal(New Object() {"99999 インストーラー用"}, f.cmbDBPATH.Items.Cast(Of Object)().ToArray())
                Raise(f, "btnCANCEL_Click")
                Assert.Equal("", SYS_DBM_PATH)
            End Using
        Finally
            Environment.SetEnvironmentVariable("IXNEVIK_SERVER", strSERVER)
            SYS_DBM_PATH = strDBM
        End Try
    End Sub

End Class
