Partial Module mod00MAIN

    ''' <summary>
    ''' True when the running process p is the program strNAME (ProcessName has no ".exe"). Under Mono a
    ''' program runs as mono, with its file name in the command line.
    ''' </summary>
    Public Function PROCESS_IS(ByVal p As Process, ByVal strNAME As String) As Boolean
        If p.ProcessName = strNAME Then Return True
        Dim strCMDLINE As String = "/proc/" & p.Id & "/cmdline"
        Return p.ProcessName.StartsWith("mono") AndAlso IO.File.Exists(strCMDLINE) AndAlso IO.File.ReadAllText(strCMDLINE).Contains(strNAME & ".exe")
    End Function

End Module
