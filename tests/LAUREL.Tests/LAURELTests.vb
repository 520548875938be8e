Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports LAUREL

' LAUREL.exe runs as 012 starts it: in a working folder of its own (under Mono C:\Laurel\BIN\LAUREL.txt is one file name
' there), with the stand-in changer. Needs a DISPLAY.
Public Class LAURELTests

    <Fact>
    Public Sub OnHandQuery_AnsweredOverUdp_AndEndFileStopsIt()
        Dim strDIR As String = Path.Combine(Path.GetTempPath(), "laurel-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strDIR)
        ' What 012 writes when the file is missing (frm00MAIN.Load.vb): not development mode, log folder, collection mode 0.
        File.WriteAllText(Path.Combine(strDIR, "C:\Laurel\BIN\LAUREL.txt"), "0,C:\Laurel\LOG,0")
        Dim psi As New ProcessStartInfo("mono", """" & GetType(frm00MAIN).Assembly.Location & """")
        psi.WorkingDirectory = strDIR
        psi.UseShellExecute = False
        Using udp As New UdpClient(New IPEndPoint(IPAddress.Loopback, 2001)), p As Process = Process.Start(psi)
            udp.Client.ReceiveTimeout = 2000
            Dim strREPLY As String = ""
            Dim any As New IPEndPoint(IPAddress.Any, 0)
            For i As Integer = 1 To 15
                Dim data As Byte() = Encoding.UTF8.GetBytes("(01)在高")     ' frmD1LBM在高照会's request
                udp.Send(data, data.Length, New IPEndPoint(IPAddress.Loopback, 2002))
                Try
                    strREPLY = Encoding.UTF8.GetString(udp.Receive(any))
                    Exit For
                Catch ex As SocketException
                End Try
            Next
            Assert.StartsWith("(01)OK1:", strREPLY)
            Assert.Contains(";1000:", strREPLY)

            File.WriteAllText(Path.Combine(strDIR, "C:\Laurel\BIN\LAUREL.end"), "")     ' as 012's frm00MAIN.KeysClosing.vb stops it
            Assert.True(p.WaitForExit(20000), "LAUREL did not end")
        End Using
    End Sub

End Class
