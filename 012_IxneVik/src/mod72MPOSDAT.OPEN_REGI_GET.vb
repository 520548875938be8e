Partial Module mod72MPOSDAT
    ''' <summary>
    ''' 営業日 strEDATE に開設されたレジ（D_UREG、レジごとに最新の開設）を OPEN_REGI_TB / OPEN_REGI_CNT に読む。
    ''' 読めなければ False。
    ''' </summary>
    Public Function OPEN_REGI_GET(ByVal strEDATE As String) As Boolean
        OPEN_REGI_GET = False
        OPEN_REGI_CNT = 0
        ReDim OPEN_REGI_TB(0)
        Try
            Dim RS As ADODB.Recordset = PARAM_EXECUTE("SELECT D0010, D0020, D0025, D0030, D0070 FROM D_UREG U WHERE D0010 = ?" &
                " AND D0025 = (SELECT MAX(D0025) FROM D_UREG X WHERE X.D0010 = U.D0010 AND X.D0020 = U.D0020) ORDER BY D0020", strEDATE)
            Do Until RS.EOF
                ReDim Preserve OPEN_REGI_TB(OPEN_REGI_CNT)
                With OPEN_REGI_TB(OPEN_REGI_CNT)
                    .D0010 = RS.Fields("D0010").Value & ""
                    .D0020 = RS.Fields("D0020").Value
                    .D0025 = If(IsDBNull(RS.Fields("D0025").Value), 0, RS.Fields("D0025").Value)
                    .D0030 = RS.Fields("D0030").Value & ""
                    .D0070 = RS.Fields("D0070").Value & ""
                End With
                OPEN_REGI_CNT += 1
                RS.MoveNext()
            Loop
            RS.Close()
            OPEN_REGI_GET = True
        Catch ex As Exception
            ERROR_MESSAGE("", "OPEN_REGI_GET", ex.Message)
        End Try
    End Function
End Module
