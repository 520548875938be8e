Imports ONRegicc

' IxneVikcc.exe (011) runs as 012 starts it: in a working folder of its own (under Mono C:\IxneVik\FIL\GRYCHK.txt is one
' file name there), with the stand-in changer. Needs a DISPLAY.
Public Class ONRegiccTests

    <Fact>
    Public Sub StatusRequest_AnsweredWithStatusFile_AndEndFileStopsIt()
        Dim strDIR As String = Path.Combine(Path.GetTempPath(), "onregicc-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strDIR)
        File.WriteAllText(Path.Combine(strDIR, "C:\IxneVik\Bin\IxneVikcc.txt"), "C:\IxneVik\LOG,")     ' as 012 writes it
        Dim psi As New ProcessStartInfo("mono", """" & GetType(frm00MAIN).Assembly.Location & """")
        psi.WorkingDirectory = strDIR
        psi.UseShellExecute = False
        Dim strCHK As String = Path.Combine(strDIR, "C:\IxneVik\FIL\GRYCHK.txt")
        Dim strZAI As String = Path.Combine(strDIR, "C:\IxneVik\FIL\GRYZAI.txt")
        Using p As Process = Process.Start(psi)
            Dim strLOG As String = Path.Combine(strDIR, "C:\IxneVik\LOG\LOG" & Format(DateTime.Now, "dd") & ".txt")
            For i As Integer = 1 To 300
                If File.Exists(strLOG) AndAlso File.ReadAllText(strLOG).Contains("在高照会　終了") Then Exit For
                Threading.Thread.Sleep(100)
            Next
            If File.Exists(strZAI) Then File.Delete(strZAI)

            File.WriteAllText(strCHK, "")       ' what mod57CashCommon.CashChanger_RSVFILE_WRITE leaves
            For i As Integer = 1 To 100
                If File.Exists(strZAI) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.False(File.Exists(strCHK))
            Assert.Matches("-[01]$", File.ReadAllText(strZAI).Trim())

            File.WriteAllText(Path.Combine(strDIR, "C:\IxneVik\Bin\IxneVikcc.end"), "END")      ' as mod05COMMON stops it
            Assert.True(p.WaitForExit(20000), "IxneVikcc did not end")
        End Using
    End Sub

End Class
