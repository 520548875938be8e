' Builds one or more D_UMEX rows from the current D_UMEI record and inserts each row with a
' nonzero amount through D_UMX2_INS. The D_UMEI record is copied into W_UMEI_TB(0). A matching
' D_UMEI row is then queried for its D1180 and D1190 values. Depending on M_SYSF_TB(251) and
' M_SYSF_TB(286), these values set the D1220 code or split the amount off into extra W_UMEI_TB
' rows. D_UMEI and D_URIF must be loaded before the call, because the output keys come from
' D_URIF. The function returns True on success; on an exception it reports through ERROR_MESSAGE
' and returns the default False.
Partial Module mod10売上計上

    Public Function URIKAKE_UMEX_SAKUSEI() As Boolean

        Try
            Dim WP0030 As Integer, WP0060 As Integer, WP0270 As Integer
            Dim WPCNT As Integer
            Dim WFLG As Integer
            Dim WMENO As Integer, WFMENO As Integer
            Dim WTMENO As Integer, WBMENO As Integer

            ' W_UMEI_COUNT is the number of rows in W_UMEI_TB and is the bound for the output
            ' loop; it starts at one for the base copy.
            W_UMEI_COUNT = 1
            WPCNT = 0
            ReDim Preserve W_UMEI_TB(WPCNT)
            W_UMEI_TB(0) = D_UMEI

            '払いを新規　又は　ゼロで上書き
            WPCNT = 0
            WFLG = 0
            WFMENO = 0
            WTMENO = 0
            WBMENO = 0
            ' These start at zero, so when the query finds no row nothing is split.
            W_UMEI_TB(0).D1180 = 0
            W_UMEI_TB(0).D1190 = 0
            ' WPCNT is zero here, so row 0 takes its default D1220 from its own D0050.
            W_UMEI_TB(0).D1220 = W_UMEI_TB(WPCNT).D0050

            Dim SQL As String = ""

            SQL = SQL & "SELECT * FROM D_UMEI"
            SQL = SQL & " WHERE D0010 = '" & Replace(D_UMEI.D0010, "'", "''") & "'"
            SQL = SQL & "   AND D0020 =  1"
            SQL = SQL & "   AND D0030 =  88888"
            SQL = SQL & "   AND D1000 = '" & Replace(D_UMEI.D1000, "'", "''") & "'"
            SQL = SQL & "   AND D1020 =  " & D_UMEI.D1020
            SQL = SQL & "   AND D1090 = '0'"

            Dim RC As ADODB.Recordset
            RC = MSTDB.Execute(SQL)
            ' Only the first returned row is read, and NULL columns count as zero.
            If RC.EOF = False Then
                If IsDBNull(RC("D1180").Value) Then
                    W_UMEI_TB(0).D1180 = 0
                Else
                    W_UMEI_TB(0).D1180 = RC("D1180").Value
                End If
                If IsDBNull(RC("D1190").Value) Then
                    W_UMEI_TB(0).D1190 = 0
                Else
                    W_UMEI_TB(0).D1190 = RC("D1190").Value
                End If
            End If
            RC.Close()

            If M_SYSF_TB(251).PARA1 = "1" Then
                If M_SYSF_TB(286).PARA1 = RESECON_EM Then
                    ' With RESECON_EM both values are merged into D1180, so only the D1180 branch
                    ' below can split.
                    W_UMEI_TB(0).D1180 = W_UMEI_TB(0).D1180 + W_UMEI_TB(0).D1190
                    W_UMEI_TB(0).D1190 = 0
                End If
                ' For example, with D0270 = 1000 and D1180 = 300, row 0 keeps 700 with D1220 = 1,
                ' and a later row carries 300 with PARA2. If D1180 equals D0270, the whole row
                ' takes PARA2 and nothing is split.
                If W_UMEI_TB(0).D1180 <> 0 Then
                    If W_UMEI_TB(0).D1180 = W_UMEI_TB(0).D0270 Then
                        W_UMEI_TB(0).D1220 = M_SYSF_TB(251).PARA2
                    Else
                        WFLG = 1
                        WFMENO = W_UMEI_TB(0).D1180
                        W_UMEI_TB(0).D0270 = W_UMEI_TB(0).D0270 - W_UMEI_TB(0).D1180
                        W_UMEI_TB(0).D1220 = 1
                    End If
                End If
                ' The comparison uses D0270 as already reduced by the D1180 branch. In the example
                ' above, a D1190 of 700 matches, which sets D1220 to PARA3 without another split.
                If W_UMEI_TB(0).D1190 <> 0 Then
                    If W_UMEI_TB(0).D1190 = W_UMEI_TB(0).D0270 Then
                        W_UMEI_TB(0).D1220 = M_SYSF_TB(251).PARA3
                    Else
                        WFLG = 1
                        WBMENO = W_UMEI_TB(0).D1190
                        W_UMEI_TB(0).D0270 = W_UMEI_TB(0).D0270 - W_UMEI_TB(0).D1190
                        W_UMEI_TB(0).D1220 = 1
                    End If
                End If
            Else
                ' When the PARA1 flag is not "1", no split occurs: D1150 "6" maps to 2, "7" maps
                ' to 3, and any other value maps to 1.
                Select Case W_UMEI_TB(0).D1150
                    Case "6"
                        W_UMEI_TB(0).D1220 = 2
                    Case "7"
                        W_UMEI_TB(0).D1220 = 3
                    Case Else
                        W_UMEI_TB(0).D1220 = 1
                End Select
            End If

            If WFLG = 1 Then

                If WFMENO <> 0 Then
                    W_UMEI_COUNT = W_UMEI_COUNT + 1
                    WPCNT = WPCNT + 1
                    ReDim Preserve W_UMEI_TB(WPCNT)
                    ' Each added row starts as a copy of the previous row and then overrides
                    ' D1220, D1150 and D0270. The D1190 row therefore copies the D1180 row when
                    ' both exist.
                    W_UMEI_TB(WPCNT) = W_UMEI_TB(WPCNT - 1)
                    W_UMEI_TB(WPCNT).D1220 = M_SYSF_TB(251).PARA2
                    W_UMEI_TB(WPCNT).D1150 = ""
                    W_UMEI_TB(WPCNT).D0270 = WFMENO
                End If

                If WBMENO <> 0 Then
                    W_UMEI_COUNT = W_UMEI_COUNT + 1
                    WPCNT = WPCNT + 1
                    ReDim Preserve W_UMEI_TB(WPCNT)
                    W_UMEI_TB(WPCNT) = W_UMEI_TB(WPCNT - 1)
                    W_UMEI_TB(WPCNT).D1220 = M_SYSF_TB(251).PARA3
                    W_UMEI_TB(WPCNT).D1150 = ""

                    If M_SYSF_TB(286).PARA1 = RESECON_MD Then
                        W_UMEI_TB(WPCNT).D1150 = "7"
                    End If

                    W_UMEI_TB(WPCNT).D0270 = WBMENO
                End If

            End If

            ' Each W_UMEI_TB row becomes one D_UMEX record keyed by the D_URIF fields.
            For WPCNT = 0 To W_UMEI_COUNT - 1
                D_UMEX.D0010 = D_URIF.D0010
                D_UMEX.D0020 = D_URIF.D0020
                D_UMEX.D0025 = D_URIF.D0025
                D_UMEX.D0030 = D_URIF.D0030
                D_UMEX.D0040 = W_UMEI_TB(WPCNT).D0040
                D_UMEX.D0050 = 3
                D_UMEX.D0060 = W_UMEI_TB(WPCNT).D1220
                D_UMEX.D0070 = W_UMEI_TB(WPCNT).D1150
                ' A D0060 of 1 with an empty D0070 gets "X".
                If D_UMEX.D0060 = 1 AndAlso D_UMEX.D0070 = "" Then
                    D_UMEX.D0070 = "X"
                End If

                D_UMEX.D0080 = "1"
                D_UMEX.D0090 = W_UMEI_TB(WPCNT).D1210
                D_UMEX.D0100 = W_UMEI_TB(WPCNT).D0270
                D_UMEX.D0110 = W_UMEI_TB(WPCNT).D0080
                D_UMEX.D0120 = 0
                ' D0130 marks a negative amount with "1".
                If W_UMEI_TB(WPCNT).D0270 < 0 Then
                    D_UMEX.D0130 = "1"
                Else
                    D_UMEX.D0130 = "0"
                End If
                D_UMEX.D0140 = ""
                D_UMEX.D0150 = W_UMEI_TB(WPCNT).D1010
                D_UMEX.D0160 = W_UMEI_TB(WPCNT).D1020
                ' Rows with a zero amount are not inserted.
                If D_UMEX.D0100 <> 0 Then
                    Call D_UMX2_INS(0)
                End If

            Next WPCNT

            URIKAKE_UMEX_SAKUSEI = True

        Catch ex As Exception
            '以下にエラー処理を記述する
            Call ERROR_MESSAGE("", "URIKAKE_UMEX_SAKUSEI", ex.Message)
        End Try

    End Function


End Module
