Partial Module mod00MAIN
    ''' <summary>
    ''' Reads the parent/child file SYS_DBM_PATH\strFILENAME, one line
    ''' "POS,OYA,\\SERVER\C,x,SQLNAME,SUBNO,FUKUSU_POS,KOUSIN" (fields from the fifth on may be left
    ''' out), into SYS_POS_NO, SYS_POS_OYA, SVR_SYS_PATH/SVR_DBM_PATH, SVR_SQLSVNAM with
    ''' SYS_DBM_TYPE, SYS_SUBPOS_NO, SVR_FUKUSU_POS and SVR_POS_KOUSIN. Returns True only when every
    ''' step succeeds; any exception returns False.
    ''' </summary>
    Public Function SETTEI_FILE_READ(ByVal strFILENAME As String) As Boolean
        SETTEI_FILE_READ = False
        Try
            Dim r As New System.IO.StreamReader(SYS_DBM_PATH & "\" & strFILENAME, System.Text.Encoding.GetEncoding("shift_jis"))
            Dim buff As String = r.ReadToEnd()
            r.Close()

            TraceOut("*** " & strFILENAME & " ***", 0)
            TraceOut(buff, 0)

            Dim arrPOSDir() As String = buff.Split(",")

            SVR_OYAKO_MODE = True
            SVR_FUKUSU_POS = 2

            SYS_POS_NO = arrPOSDir(0)
            SYS_POS_OYA = arrPOSDir(1)

            SVR_SYS_PATH = arrPOSDir(2) & "\" & SYS_SYS_NAME
            SVR_DBM_PATH = SVR_SYS_PATH & "\DBM"

            SVR_SQLSVNAM = ""
            SYS_DBM_TYPE = ""
            SYS_SUBPOS_NO = ""

            If arrPOSDir.Length >= 5 Then
                SVR_SQLSVNAM = arrPOSDir(4)
                SYS_DBM_TYPE = SYS_DBM_SQLServer
            End If

            If arrPOSDir.Length >= 6 Then
                SYS_SUBPOS_NO = arrPOSDir(5)
                ' Any sub-POS number other than "0" clears the parent flag.
                If arrPOSDir(5) <> "0" Then
                    SYS_POS_OYA = 0
                End If
            End If

            If arrPOSDir.Length >= 7 Then
                SVR_FUKUSU_POS = arrPOSDir(6)
            Else
                SVR_FUKUSU_POS = 1
            End If

            If arrPOSDir.Length >= 8 Then
                SVR_POS_KOUSIN = arrPOSDir(7)
            End If

            SETTEI_FILE_READ = True
        Catch ex As Exception
        End Try
    End Function
End Module
