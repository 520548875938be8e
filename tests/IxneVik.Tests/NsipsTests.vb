' Issue 7: dispensing co-payments from the receipt computer through the NSIPS file exchange.
' The receipt computer's side is the INDEX/DATA file pair it writes into the NSIPS folder (M_SYSF slot 282
' PARA1), in the format mod78NSIPS.READ_NSIPS_FILE reads (Shift-JIS, comma separated).
Public Class NsipsTests

    Private Shared ReadOnly SJIS As Text.Encoding = Text.Encoding.GetEncoding("shift_jis")

    ''' <summary>Points the NSIPS folder at a Linux folder as frm00MAIN_Load does from slot 282.</summary>
    Private Shared Function NsipsFolder() As String
        Dim root As String = Path.Combine(IxneVikFixture.RunFolder, "nsips", "SIPS1")
        M_SYSF_TB(282).PARA1 = root
        M_SYSF_TB(282).PARA3 = "20000101"
        NSIPS_INDEX_PATH = Path.Combine(root, "INDEX")
        NSIPS_DATA_PATH = Path.Combine(root, "DATA")
        Directory.CreateDirectory(NSIPS_INDEX_PATH)
        Directory.CreateDirectory(NSIPS_DATA_PATH)
        Return root
    End Function

    ''' <summary>The receipt computer writes one prescription: header, patient (1), prescription (2), amounts (5).</summary>
    Private Shared Function WriteNsips(kanja As Integer, no As Integer, name As String, futan As Integer, youki As Integer) As String
        Dim today As String = Now.ToString("yyyyMMdd")
        Dim file As String = "A00" & today & no.ToString("00000") & "00000.txt"
        Dim rec1(48) As String, rec2(26) As String, rec5(15) As String
        rec1(0) = "1" : rec1(1) = kanja.ToString() : rec1(2) = name : rec1(3) = name : rec1(4) = "1" : rec1(5) = "19700101"
        rec1(12) = "1" : rec1(13) = "3" : rec1(48) = "A"
        rec2(0) = "2" : rec2(2) = "1" : rec2(6) = today : rec2(7) = today
        For i As Integer = 1 To 15 : rec5(i) = "0" : Next
        rec5(0) = "5" : rec5(13) = futan.ToString() : rec5(14) = youki.ToString()
        Dim text As String = String.Join(",", New String(11) {}) & vbCrLf & String.Join(",", rec1) & vbCrLf & String.Join(",", rec2) & vbCrLf & String.Join(",", rec5) & vbCrLf
        IO.File.WriteAllText(Path.Combine(NSIPS_DATA_PATH, file), text, SJIS)
        IO.File.WriteAllText(Path.Combine(NSIPS_INDEX_PATH, file), text, SJIS)
        Return file
    End Function

    ''' <summary>The NSIPS link program's receive: its start makes the era table (MAKE_WAREKI), its timer calls NSIPS_WATCH_MAIN.</summary>
    Private Shared Sub Receive()
        MAKE_WAREKI()
        NSIPS_WATCH_MAIN()
    End Sub

    Private Shared Function Scalar(sql As String) As Object
        Dim rs As ADODB.Recordset = MSTDB.Execute(sql)
        Dim v As Object = If(rs.EOF, Nothing, rs.Fields(0).Value)
        rs.Close()
        Return v
    End Function

    <Fact>
    Public Sub Nsips_FilesOfTwoPatients_AreReceivedAndStored()
        IxneVikFixture.Init()
        NsipsFolder()
        Dim f1 As String = WriteNsips(7001, 1, "ヤマダ タロウ", 1230, 0)
        Dim f2 As String = WriteNsips(7002, 2, "スズキ ハナコ", 560, 40)

        Receive()

        Assert.Equal(1, CInt(Scalar("SELECT D0040 FROM D_SIPS WHERE D0020 = '" & f1 & "'")))
        Assert.Equal(1, CInt(Scalar("SELECT D0040 FROM D_SIPS WHERE D0020 = '" & f2 & "'")))
        Assert.Equal("ヤマダ", CStr(Scalar("SELECT D0020 FROM DM_KNJA WHERE D0010 = 7001")))
        Assert.Equal(1230, CInt(Scalar("SELECT D0180 FROM DM_RZPT WHERE D0010 = 7001")))
        Assert.Equal(600, CInt(Scalar("SELECT D0180 FROM DM_RZPT WHERE D0010 = 7002")))
        Assert.False(File.Exists(Path.Combine(NSIPS_INDEX_PATH, f1)))
        Assert.False(File.Exists(Path.Combine(NSIPS_DATA_PATH, f2)))
    End Sub

    <Fact>
    Public Sub Nsips_MalformedFile_IsRejectedKeptEncryptedAndRemoved()
        IxneVikFixture.Init()
        NsipsFolder()
        Dim bad As String = "A00" & Now.ToString("yyyyMMdd") & "79999" & "00000.txt"
        Dim text As String = ",,,,,,,,,,," & vbCrLf & "1,7999,ワルイ" & vbCrLf
        IO.File.WriteAllText(Path.Combine(NSIPS_DATA_PATH, bad), text, SJIS)
        IO.File.WriteAllText(Path.Combine(NSIPS_INDEX_PATH, bad), text, SJIS)

        Receive()

        Assert.Null(Scalar("SELECT D0020 FROM D_SIPS WHERE D0020 = '" & bad & "'"))
        Assert.Null(Scalar("SELECT D0010 FROM DM_KNJA WHERE D0010 = 7999"))
        Assert.False(File.Exists(Path.Combine(NSIPS_DATA_PATH, bad)))
        Dim kept As String = SYS_NER_PATH & "\" & Now.ToString("yyyyMMdd") & "\" & bad
        Assert.True(File.Exists(kept))
        Assert.DoesNotContain("7999", IO.File.ReadAllText(kept))
    End Sub

    <Fact>
    Public Sub Nsips_ReceiveHistory_ListsTheReceivedFiles()
        IxneVikFixture.Init()
        NsipsFolder()
        Dim f1 As String = WriteNsips(7011, 11, "タナカ イチロウ", 700, 0)
        Receive()

        Using frm As New frm28NSIPS受信履歴
            frm.Show()
            Dim shown As New List(Of String)
            For i As Integer = 1 To 20
                shown.Add(frm.pnlNSIPSDATA.Controls("lblUKENO" & i).Text)
            Next
            Assert.Contains(f1, shown)
        End Using
    End Sub

    <Fact>
    Public Sub Nsips_History_ShowsThePatientsPrescription()
        IxneVikFixture.Init()
        NsipsFolder()
        WriteNsips(7021, 21, "サトウ ジロウ", 880, 20)
        Receive()

        SEL_KANJA = 7021
        Using frm As New frm26処方せん履歴
            frm.Show()
            Assert.Equal("7021", frm.lblKANJA.Text)
            Assert.Equal("900", frm.lblFUTAN1.Text.Replace(",", ""))
        End Using
    End Sub

End Class
