' Computes and stores an outstanding balance for one numeric key and receipt, and prepares the
' shared D_URIF header and D_UMEI detail records. MISYU_URIAGE_KOUSIN reads a total from DM_RZPT
' and sums D_UMEI amounts joined to D_URIF under several filters. It subtracts those sums from the
' total and writes the results back to DM_RZPT, also leaving them in the three public integers.
' AUTO_URIF_SAKUSEI fills D_URIF for the current date, POS and department, inserting it when
' absent. D_UMEI_CLEAR copies its keys from D_URIF, so D_URIF must be filled first.
Partial Module mod10売上計上
    ''' <summary>
    ''' Results of the last MISYU_URIAGE_KOUSIN call. They are reset to zero at its start, so they
    ''' stay zero when no DM_RZPT row matches. After a caught exception they may hold partial sums.
    ''' </summary>
    Public MISYU_URIAGE_NYUKIN, MISYU_URIAGE_URIKAKE, MISYU_URIAGE_MISYUKIN As Integer

    '--------------------------------------------------------------------------------
    Public Function MISYU_URIAGE_KOUSIN(ByVal strKANJYA As Integer, ByVal strRECEPT As String) As Boolean
        ' Returns False only when an exception is caught. It returns True even when no DM_RZPT row
        ' matches, in which case nothing is updated. strKANJYA is an Integer and is concatenated
        ' into SQL unquoted.
        MISYU_URIAGE_KOUSIN = False
        ' The recordsets start as Nothing so the Finally block can tell which ones were ever
        ' opened.
        Dim rs1 As ADODB.Recordset = Nothing
        Dim RsGOUKEI As ADODB.Recordset = Nothing
        Dim RsWork As ADODB.Recordset = Nothing
        Try
            Call TraceOut("***** 未収金計算 *****", 0)

            Dim strSQL As String = ""
            Dim SYU_URIAGE, MISYU_KIN As Integer

            ' Each call starts from zero, because later steps add onto MISYU_URIAGE_URIKAKE rather
            ' than assign it.
            MISYU_URIAGE_NYUKIN = 0
            MISYU_URIAGE_URIKAKE = 0
            MISYU_URIAGE_MISYUKIN = 0

            SYU_URIAGE = 0
            MISYU_KIN = 0

            '-------------------------------------------------------------------
            '　総売上の読込処理
            strSQL = ""
            ' The total comes from D0180 of the single DM_RZPT row whose numeric D0010 and quoted
            ' D0020 match the arguments.
            strSQL = strSQL & "SELECT D0180 FROM DM_RZPT "
            strSQL = strSQL & " WHERE D0010 =  " & strKANJYA
            ' Single quotes are doubled so the receipt stays inside the SQL string literal.
            strSQL = strSQL & "   AND D0020 = '" & Replace(strRECEPT, "'", "''") & "'"

            rs1 = MSTDB.Execute(strSQL)

            ' Every sum and both updates below run only when that DM_RZPT row exists.
            If rs1.EOF = False Then
                ' A NULL total leaves SYU_URIAGE at 0, so the balance becomes negative or zero.
                If IsDBNull(rs1.Fields("D0180").Value) Then
                Else
                    ' CInt throws on a non-numeric or oversized value; the Catch then makes the
                    ' function return False.
                    SYU_URIAGE = CInt(rs1.Fields("D0180").Value)
                End If

                '-------------------------------------------------------------------
                '　入金項目の抽出処理

                strSQL = ""
                ' Sums D0270 over detail rows whose D0030 lies strictly between 10000 and 20000.
                ' That range includes the 10000 + facility codes that AUTO_URIF_SAKUSEI builds
                ' (facility 12 gives 10012). It excludes 88888 and 99999.
                strSQL = strSQL & "SELECT SUM(D_UMEI.D0270) AS GOUKEI"
                strSQL = strSQL & "  FROM D_UMEI INNER Join D_URIF"
                strSQL = strSQL & "    ON (D_UMEI.D0030 = D_URIF.D0030)"
                strSQL = strSQL & "   AND (D_UMEI.D0020 = D_URIF.D0020)"
                strSQL = strSQL & "   AND (D_UMEI.D0010 = D_URIF.D0010)"
                strSQL = strSQL & " WHERE D_UMEI.D0030 > 10000"
                strSQL = strSQL & "   AND D_UMEI.D0030 < 20000"

                strSQL = strSQL & "   AND D_UMEI.D1000 = '" & Replace(strRECEPT, "'", "''") & "'"
                strSQL = strSQL & "   AND D_UMEI.D1020 =  " & strKANJYA
                ' Only detail rows with D1090 = '0' count, which is the value D_UMEI_CLEAR gives
                ' new rows. The joined header must have D0080 = '0' and D0090 = 0.
                strSQL = strSQL & "   AND D_UMEI.D1090 = '0'"

                strSQL = strSQL & "   AND D_URIF.D0080 = '0'"
                strSQL = strSQL & "   AND D_URIF.D0090 =  0"

                RsGOUKEI = MSTDB.Execute(strSQL)
                ' SUM without GROUP BY returns one row even when nothing matches, so an empty
                ' match appears as a NULL GOUKEI, not EOF.
                If RsGOUKEI.EOF = False Then
                    If IsDBNull(RsGOUKEI.Fields("GOUKEI").Value) Then
                        MISYU_URIAGE_URIKAKE = 0
                    Else
                        ' The field value is converted implicitly to Integer on assignment.
                        MISYU_URIAGE_URIKAKE = RsGOUKEI.Fields("GOUKEI").Value
                    End If
                End If

                '-------------------------------------------------------------------
                '　売掛として処理した不足分の集計処理

                strSQL = ""
                ' The second sum covers rows below department 10000 with a nonzero D1010. It also
                ' requires the header's D0060 = '0', a condition the first sum does not have.
                strSQL = strSQL & "SELECT SUM(D_UMEI.D0270) AS GOUKEI"
                strSQL = strSQL & "  FROM D_UMEI INNER Join D_URIF"
                strSQL = strSQL & "    ON (D_UMEI.D0030 = D_URIF.D0030)"
                strSQL = strSQL & "   AND (D_UMEI.D0020 = D_URIF.D0020)"
                strSQL = strSQL & "   AND (D_UMEI.D0010 = D_URIF.D0010)"
                strSQL = strSQL & " WHERE D_UMEI.D0030 <  10000"
                strSQL = strSQL & "   AND D_UMEI.D1010 <> 0"

                strSQL = strSQL & "   AND D_UMEI.D1000 = '" & Replace(strRECEPT, "'", "''") & "'"
                strSQL = strSQL & "   AND D_UMEI.D1020 =  " & strKANJYA
                strSQL = strSQL & "   AND D_UMEI.D1090 = '0'"

                strSQL = strSQL & "   AND D_URIF.D0060 = '0'"
                strSQL = strSQL & "   AND D_URIF.D0080 = '0'"
                strSQL = strSQL & "   AND D_URIF.D0090 =  0"

                ' The recordset is closed before being reassigned so the previous cursor is
                ' released.
                RsGOUKEI.Close()
                RsGOUKEI = MSTDB.Execute(strSQL)
                If RsGOUKEI.EOF = False Then
                    If IsDBNull(RsGOUKEI.Fields("GOUKEI").Value) Then
                        MISYU_URIAGE_URIKAKE = MISYU_URIAGE_URIKAKE
                    Else
                        ' A non-NULL total here is added to the facility-range total. The
                        ' earlier value is kept as is when this query matches nothing.
                        MISYU_URIAGE_URIKAKE = MISYU_URIAGE_URIKAKE + RsGOUKEI.Fields("GOUKEI").Value
                    End If
                End If

                '-------------------------------------------------------------------
                '　売掛として未処理の集計処理
                strSQL = ""
                ' The third sum reads D0150, not D0270, from rows whose D0050 is 1. D0050 is the
                ' column D_UMEI_CLEAR fills from its intBUMN argument. Unlike the earlier sums,
                ' there is no D1090 filter here.
                strSQL = strSQL & "SELECT SUM(D_UMEI.D0150) AS GOUKEI"
                strSQL = strSQL & "  FROM D_UMEI INNER Join D_URIF"
                strSQL = strSQL & "    ON (D_UMEI.D0030 = D_URIF.D0030)"
                strSQL = strSQL & "   AND (D_UMEI.D0020 = D_URIF.D0020)"
                strSQL = strSQL & "   AND (D_UMEI.D0010 = D_URIF.D0010)"
                strSQL = strSQL & " WHERE D_UMEI.D0030 < 10000"
                strSQL = strSQL & "   AND D_UMEI.D0050 = 1"

                strSQL = strSQL & "   AND D_UMEI.D1000 = '" & Replace(strRECEPT, "'", "''") & "'"
                strSQL = strSQL & "   AND D_UMEI.D1020 =  " & strKANJYA

                strSQL = strSQL & "   AND D_URIF.D0080 = '0'"
                strSQL = strSQL & "   AND D_URIF.D0090 =  0"

                RsGOUKEI.Close()
                RsGOUKEI = MSTDB.Execute(strSQL)

                ' Because SUM always yields a row, this branch runs whenever the query succeeds,
                ' whether or not anything matched.
                If RsGOUKEI.EOF = False Then
                    strSQL = ""
                    ' Rows marked 1 are rewritten to 999 for this receipt and key, with no join to
                    ' D_URIF. A later call therefore no longer finds them as 1. The 999 sum below
                    ' picks up both newly and previously marked rows, so repeated calls give the
                    ' same figure.
                    strSQL = strSQL & "UPDATE D_UMEI"
                    strSQL = strSQL & "   SET D0050 =  999"
                    strSQL = strSQL & " WHERE D0030 < 10000"
                    strSQL = strSQL & "   AND D0050 = 1"

                    strSQL = strSQL & "   AND D1000 = '" & Replace(strRECEPT, "'", "''") & "'"
                    strSQL = strSQL & "   AND D1020 =  " & strKANJYA

                    MSTDB.Execute(strSQL)

                End If

                strSQL = ""
                ' Totals D0150 over all rows now marked 999 for this receipt and key, restricted
                ' to headers with D0080 = '0' and D0090 = 0.
                strSQL = strSQL & "SELECT SUM(D_UMEI.D0150) AS GOUKEI"
                strSQL = strSQL & "  FROM D_UMEI INNER Join D_URIF"
                strSQL = strSQL & "    ON (D_UMEI.D0030 = D_URIF.D0030)"
                strSQL = strSQL & "   AND (D_UMEI.D0020 = D_URIF.D0020)"
                strSQL = strSQL & "   AND (D_UMEI.D0010 = D_URIF.D0010)"
                strSQL = strSQL & " WHERE D_UMEI.D0030 < 10000"
                strSQL = strSQL & "   AND D_UMEI.D0050 = 999"
                strSQL = strSQL & "   AND D_UMEI.D1000 = '" & Replace(strRECEPT, "'", "''") & "'"
                strSQL = strSQL & "   AND D_UMEI.D1020 =  " & strKANJYA
                strSQL = strSQL & "   AND D_URIF.D0080 = '0'"
                strSQL = strSQL & "   AND D_URIF.D0090 =  0"

                RsGOUKEI.Close()
                RsGOUKEI = MSTDB.Execute(strSQL)
                If RsGOUKEI.EOF = False Then
                    If IsDBNull(RsGOUKEI.Fields("GOUKEI").Value) Then
                        MISYU_URIAGE_NYUKIN = 0
                    Else
                        MISYU_URIAGE_NYUKIN = RsGOUKEI.Fields("GOUKEI").Value
                    End If
                End If

                '-------------------------------------------------------------------
                '　先付として売掛として処理した不足分の集計処理

                strSQL = ""
                ' Looks up the facility number stored in DM_KNJA.D0120 for this key. A row is
                ' returned only if the matching M_SSET row has D0120 = '1'.
                strSQL = strSQL & "SELECT"
                strSQL = strSQL & "  DM_KNJA.D0120 AS SSETU"
                strSQL = strSQL & "  FROM DM_KNJA INNER Join M_SSET On DM_KNJA.D0120 = M_SSET.D0010"
                strSQL = strSQL & " WHERE DM_KNJA.D0010 = " & strKANJYA
                strSQL = strSQL & "   AND M_SSET.D0120 = '1'"

                RsWork = MSTDB.Execute(strSQL)

                ' When no such facility exists, this extra sum is skipped and MISYU_URIAGE_URIKAKE
                ' keeps its value.
                If RsWork.EOF = False Then
                    Dim SISETU As String = ""
                    If IsDBNull(RsWork.Fields("SSETU").Value) Then
                    Else
                        ' Builds a key by prefixing 999 to the facility number padded to three
                        ' digits. For example, facility 5 gives "999005" and facility 1234 gives
                        ' "9991234".
                        SISETU = "999" & CInt(RsWork.Fields("SSETU").Value).ToString("D3")
                    End If

                    strSQL = ""
                    strSQL = strSQL & "SELECT SUM(D_UMEI.D0150) AS GOUKEI"
                    strSQL = strSQL & "  FROM D_UMEI INNER Join D_URIF"
                    strSQL = strSQL & "    ON (D_UMEI.D0030 = D_URIF.D0030)"
                    strSQL = strSQL & "   AND (D_UMEI.D0020 = D_URIF.D0020)"
                    strSQL = strSQL & "   AND (D_UMEI.D0010 = D_URIF.D0010)"
                    strSQL = strSQL & " WHERE D_UMEI.D0030 <  10000"
                    strSQL = strSQL & "   AND D_UMEI.D1010 <> 0"

                    strSQL = strSQL & "   AND D_UMEI.D1000 = '" & Replace(strRECEPT, "'", "''") & "'"
                    ' The built key is compared unquoted against D1020, in place of strKANJYA used
                    ' by the earlier sums.
                    strSQL = strSQL & "   AND D_UMEI.D1020 =  " & SISETU
                    strSQL = strSQL & "   AND D_UMEI.D1090 = '0'"

                    strSQL = strSQL & "   AND D_URIF.D0060 = '0'"
                    strSQL = strSQL & "   AND D_URIF.D0080 = '0'"
                    strSQL = strSQL & "   AND D_URIF.D0090 =  0"

                    RsGOUKEI.Close()
                    RsGOUKEI = MSTDB.Execute(strSQL)
                    If RsGOUKEI.EOF = False Then
                        If IsDBNull(RsGOUKEI.Fields("GOUKEI").Value) Then
                        Else
                            ' A NULL sum adds nothing; otherwise it is added to the amounts
                            ' already gathered from the two earlier sums.
                            MISYU_URIAGE_URIKAKE = MISYU_URIAGE_URIKAKE + RsGOUKEI.Fields("GOUKEI").Value
                        End If
                    End If

                End If

                '-------------------------------------------------------------------
                MISYU_KIN = SYU_URIAGE - MISYU_URIAGE_NYUKIN - MISYU_URIAGE_URIKAKE
                ' Example: total 10000, MISYU_URIAGE_NYUKIN 3000 and MISYU_URIAGE_URIKAKE 2000
                ' give 5000. The result is negative when the deductions exceed the total.
                MISYU_URIAGE_MISYUKIN = MISYU_KIN

                strSQL = ""
                ' Writes the balance and both deductions back to the same DM_RZPT row and sets
                ' D0200 to '0'.
                strSQL = strSQL & "UPDATE DM_RZPT SET"
                strSQL = strSQL & " D0200 = '0'"
                strSQL = strSQL & ",D1080 = " & MISYU_KIN
                strSQL = strSQL & ",D1090 = " & MISYU_URIAGE_NYUKIN
                strSQL = strSQL & ",D1100 = " & MISYU_URIAGE_URIKAKE
                strSQL = strSQL & " WHERE D0010 =  " & strKANJYA
                strSQL = strSQL & "   AND D0020 = '" & Replace(strRECEPT, "'", "''") & "'"

                ' The full UPDATE text is traced before it runs, so the logged figures match what
                ' was written.
                Call TraceOut(strSQL, 0)

                MSTDB.Execute(strSQL)
            End If

            MISYU_URIAGE_KOUSIN = True
        Catch ex As Exception
            ' Errors are reported through ERROR_MESSAGE instead of being rethrown, and the
            ' function keeps its False result.
            Call ERROR_MESSAGE("", "MISYU_URIAGE_KOUSIN", ex.Message)
        Finally
            ' Each recordset is closed only if it was created and is still open, so closing twice
            ' or closing Nothing is avoided.
            If rs1 IsNot Nothing AndAlso rs1.State = ADODB.ObjectStateEnum.adStateOpen Then rs1.Close()
            If RsGOUKEI IsNot Nothing AndAlso RsGOUKEI.State = ADODB.ObjectStateEnum.adStateOpen Then RsGOUKEI.Close()
            If RsWork IsNot Nothing AndAlso RsWork.State = ADODB.ObjectStateEnum.adStateOpen Then RsWork.Close()
        End Try
    End Function

    '　△△未収金計算△△

    '--------------------------------------------------------------------------------
    ' 自動売上データの作成
    '--------------------------------------------------------------------------------
    Public Function AUTO_URIF_SAKUSEI(ByVal intSISETSU As Integer) As Boolean
        ' Fills the shared D_URIF header for SYS_EDATE, SYS_POS_NO and a department derived from
        ' intSISETSU. If no row exists for that key, it inserts one; otherwise it reloads selected
        ' totals from the stored row. It returns False on an exception or a failed insert.
        Dim intBUMON As Integer
        Dim strSQL As String

        AUTO_URIF_SAKUSEI = False

        Try
            '施設の処理
            If intSISETSU = 0 Then
                ' Facility 0 maps to department 88888 with blank closing dates.
                intBUMON = 88888
                D_URIF.D1030 = ""         '来店締切年月日
                D_URIF.D1040 = ""         '来店請求締切年月日
            ElseIf intSISETSU = 99999 Then
                ' 99999 is used unchanged as the department, also with blank closing dates.
                intBUMON = 99999
                D_URIF.D1030 = ""         '来店締切年月日
                D_URIF.D1040 = ""         '来店請求締切年月日
            Else
                ' When M_SSET already holds this facility, it is reused without calling M_SSET_GET
                ' again.
                If M_SSET.D0010 <> intSISETSU Then
                    If M_SSET_GET(intSISETSU) = False Then
                        ' An unknown facility falls back to facility 0 and department 88888. The
                        ' reset intSISETSU is also what D1010 stores below.
                        intSISETSU = 0
                        intBUMON = 88888
                        D_URIF.D1030 = ""         '来店締切年月日
                        D_URIF.D1040 = ""         '来店請求締切年月日
                    Else
                        ' Example: facility 12 gives department 10012. Both closing dates come
                        ' from SHIMEBI_SANTEI using SYS_EDATE and M_SSET.D0090.
                        intBUMON = 10000 + intSISETSU
                        D_URIF.D1030 = SHIMEBI_SANTEI(SYS_EDATE, M_SSET.D0090)
                        D_URIF.D1040 = D_URIF.D1030
                    End If
                Else
                    intBUMON = 10000 + intSISETSU
                    D_URIF.D1030 = SHIMEBI_SANTEI(SYS_EDATE, M_SSET.D0090)
                    D_URIF.D1040 = D_URIF.D1030
                End If
            End If

            ' These four fields form the key checked below. D0010 is compared as a quoted string,
            ' and D0020 and D0030 as numbers.
            D_URIF.D0010 = SYS_EDATE
            D_URIF.D0020 = SYS_POS_NO
            D_URIF.D0025 = SYS_KAISETSU
            D_URIF.D0030 = intBUMON

            strSQL = ""
            strSQL = strSQL & "SELECT * FROM D_URIF"
            strSQL = strSQL & " WHERE D0010 = '" & Replace(D_URIF.D0010, "'", "''") & "'"
            strSQL = strSQL & "   AND D0020 =  " & D_URIF.D0020
            strSQL = strSQL & "   AND D0030 =  " & D_URIF.D0030

            RS_D_URIF = MSTDB.Execute(strSQL)

            ' No header exists yet for this date, POS and department, so a new one is built with
            ' zeroed totals and inserted.
            If RS_D_URIF.EOF Then
                ' The creation date and time are stored as yyyyMMdd and HHmm strings.
                D_URIF.D0040 = Now.ToString("yyyyMMdd")
                D_URIF.D0050 = Now.ToString("HHmm")


                ' D0060 and D0080 start at '0' and D0090 at 0, which are the header values
                ' MISYU_URIAGE_KOUSIN requires when summing details.
                D_URIF.D0060 = "0"      'V3.0.0.2
                D_URIF.D0070 = "0"
                D_URIF.D0080 = "0"      'V3.0.0.2
                D_URIF.D0085 = "0"
                D_URIF.D0090 = 0
                D_URIF.D0095 = ""
                D_URIF.D0100 = SYS_TANTOU.D0010
                D_URIF.D0110 = 0
                D_URIF.D0120 = 0     'V1.0.2.8
                D_URIF.D0130 = 0     'V1.0.2.8
                D_URIF.D0140 = 0
                D_URIF.D0150 = 0
                D_URIF.D0160 = SYS_SUBPOS_NO
                D_URIF.D0200 = ""
                D_URIF.D0210 = 0
                D_URIF.D0220 = 0
                D_URIF.D0230 = 0
                D_URIF.D0240 = 0
                D_URIF.D0300 = 0
                D_URIF.D0310 = 0
                D_URIF.D0320 = 0
                D_URIF.D0330 = 0
                D_URIF.D0340 = 0
                D_URIF.D0350 = 0
                D_URIF.D0360 = 0
                D_URIF.D0365 = 0
                D_URIF.D0366 = 0
                D_URIF.D0367 = 0
                D_URIF.D0368 = 0
                D_URIF.D0369 = 0
                D_URIF.D0370 = 0
                D_URIF.D0375 = 0
                D_URIF.D0380 = 0
                D_URIF.D0385 = 0
                D_URIF.D0386 = 0
                D_URIF.D0387 = 0
                D_URIF.D0388 = 0
                D_URIF.D0389 = 0
                D_URIF.D0390 = 0
                D_URIF.D0395 = 0
                D_URIF.D0400 = 0
                D_URIF.D0410 = 0   'V1.0.2.8 ↓↓↓
                D_URIF.D0412 = 0
                D_URIF.D0414 = 0
                D_URIF.D0416 = 0
                D_URIF.D0418 = 0
                D_URIF.D0420 = 0   'V1.0.2.8 ↑↑↑
                D_URIF.D0430 = 0
                D_URIF.D0440 = 0
                D_URIF.D0500 = "0"
                D_URIF.D0510 = 0
                D_URIF.D0520 = 0
                ' D1010 keeps the facility number, which is 0 after the unknown-facility fallback.
                D_URIF.D1010 = intSISETSU
                D_URIF.D1020 = 0
                D_URIF.D1050 = ""          'V0.2.0.2
                D_URIF.D1060 = ""          'V0.2.0.2
                D_URIF.D1070 = ""          'V1.0.0.0
                ' A failed insert leaves the function with its initial False result.
                If D_URIF_INSERT() = False Then Exit Function
            Else
                ' For an existing header, only the fields reloaded here are refreshed, and NULLs
                ' become 0. Other D_URIF fields keep whatever values they held from earlier use.
                If IsDBNull(RS_D_URIF.Fields("D0110").Value) Then
                    D_URIF.D0110 = 0
                Else
                    D_URIF.D0110 = RS_D_URIF.Fields("D0110").Value
                End If
                If IsDBNull(RS_D_URIF.Fields("D0130").Value) Then
                    D_URIF.D0130 = 0
                Else
                    D_URIF.D0130 = RS_D_URIF.Fields("D0130").Value
                End If
                If IsDBNull(RS_D_URIF.Fields("D0150").Value) Then
                    D_URIF.D0150 = 0
                Else
                    D_URIF.D0150 = RS_D_URIF.Fields("D0150").Value
                End If
                If IsDBNull(RS_D_URIF.Fields("D0410").Value) Then
                    D_URIF.D0410 = 0
                Else
                    D_URIF.D0410 = RS_D_URIF.Fields("D0410").Value
                End If
                If IsDBNull(RS_D_URIF.Fields("D0412").Value) Then
                    D_URIF.D0412 = 0
                Else
                    D_URIF.D0412 = RS_D_URIF.Fields("D0412").Value
                End If
                If IsDBNull(RS_D_URIF.Fields("D0414").Value) Then
                    D_URIF.D0414 = 0
                Else
                    D_URIF.D0414 = RS_D_URIF.Fields("D0414").Value
                End If
                If IsDBNull(RS_D_URIF.Fields("D0416").Value) Then
                    D_URIF.D0416 = 0
                Else
                    D_URIF.D0416 = RS_D_URIF.Fields("D0416").Value
                End If
                If IsDBNull(RS_D_URIF.Fields("D0420").Value) Then
                    D_URIF.D0420 = 0
                Else
                    D_URIF.D0420 = RS_D_URIF.Fields("D0420").Value
                End If
            End If

            AUTO_URIF_SAKUSEI = True

        Catch ex As Exception
            ERROR_MESSAGE("", "AUTO_URIF_SAKUSEI", ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Resets the shared D_UMEI detail record for department intBUMN. It copies the key fields and
    ''' D0150 from D_URIF, so D_URIF must already be filled. It returns False when M_BUMN_GET fails,
    ''' leaving only the fields set so far changed, or when an exception occurs, which is swallowed.
    ''' </summary>
    Public Function D_UMEI_CLEAR(ByVal intBUMN As Integer) As Boolean
        D_UMEI_CLEAR = False

        Try
            D_UMEI.D0010 = D_URIF.D0010
            D_UMEI.D0020 = D_URIF.D0020
            D_UMEI.D0030 = D_URIF.D0030
            ' The detail's D0040 takes the header's current D0150 value.
            D_UMEI.D0040 = D_URIF.D0150
            D_UMEI.D0050 = intBUMN
            D_UMEI.D0060 = ""

            ' Four D_UMEI fields are taken from the M_BUMN record that M_BUMN_GET loads for this
            ' department.
            If M_BUMN_GET(intBUMN) Then
                D_UMEI.D0070 = M_BUMN.D0030
                D_UMEI.D0110 = M_BUMN.D0050
                D_UMEI.D0115 = M_BUMN.D0070
                D_UMEI.D0120 = M_BUMN.D0060
            Else
                Exit Function
            End If

            D_UMEI.D0080 = 0
            D_UMEI.D0090 = 0
            D_UMEI.D0100 = 0
            D_UMEI.D0130 = "0"
            D_UMEI.D0140 = ""
            D_UMEI.D0150 = 0
            D_UMEI.D0160 = 0
            D_UMEI.D0170 = 0
            D_UMEI.D0180 = 0
            D_UMEI.D0190 = ""
            D_UMEI.D0200 = 0
            D_UMEI.D0210 = 0
            D_UMEI.D0220 = 0
            D_UMEI.D0230 = 0
            D_UMEI.D0230 = 0
            D_UMEI.D0230 = 0
            D_UMEI.D0230 = 0
            D_UMEI.D0230 = 0
            D_UMEI.D0240 = 0
            D_UMEI.D0250 = 0
            D_UMEI.D0260 = 0
            D_UMEI.D0270 = 0
            ' D1000 and D1020 start blank and zero. MISYU_URIAGE_KOUSIN matches details by these
            ' fields, so they must be set before the row is saved if it is to be counted.
            D_UMEI.D1000 = ""
            D_UMEI.D1010 = 0
            D_UMEI.D1020 = 0
            D_UMEI.D1030 = ""
            D_UMEI.D1040 = ""
            D_UMEI.D1050 = ""
            D_UMEI.D1060 = 0
            D_UMEI.D1070 = 0
            D_UMEI.D1080 = 0
            ' D1090 starts at "0", the value the MISYU_URIAGE_KOUSIN sums filter on.
            D_UMEI.D1090 = "0"
            D_UMEI.D1100 = "0"  'V1.0.1.2
            D_UMEI.D1110 = 0
            D_UMEI.D1120 = 0
            D_UMEI.D1130 = ""
            D_UMEI.D1140 = 0
            D_UMEI.D1150 = ""
            D_UMEI.D1160 = ""
            D_UMEI.D1170 = 0
            D_UMEI.D1180 = 0
            D_UMEI.D1190 = 0
            D_UMEI.D1200 = ""  'V3.0.0.2

            D_UMEI_CLEAR = True

        Catch ex As Exception

        End Try
    End Function

End Module
