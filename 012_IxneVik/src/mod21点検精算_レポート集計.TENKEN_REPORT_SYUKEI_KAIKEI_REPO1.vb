' Builds the figures for a settlement report into the shared PRTTermData structure by running a
' fixed sequence of aggregate queries through MSTDB against the D_UTRI, D_URIF and D_UREG tables.
' Each query is filtered the same way: by a single day or an inclusive date range, and optionally
' by POS number and by iKKai. It fills the Torihiki, NYUKIN and SYUKIN arrays with their counts
' and totals. RonriAridaka is built up step by step across those sections and the change-fund
' queries, so the order of the sections matters. The function returns True when every step
' finishes; any exception closes the open recordsets and returns False, and PRTTermData keeps
' whatever had been written up to that point.
Partial Module mod21点検精算_レポート集計
    ''' <summary>
    ''' The parameters are ByRef but are never reassigned. An empty iEDay means iSDay alone is used,
    ''' and an empty iPosNo or iKKai means that filter is mostly skipped. A non-numeric iPosNo or
    ''' iKKai makes CLng throw, and a Nothing iEDay makes .Length throw; both end in the Catch and
    ''' give False.
    ''' </summary>
    Public Function TENKEN_REPORT_SYUKEI_KAIKEI_REPO1(ByRef iSDay As String, ByRef iEDay As String, ByRef iPosNo As String, ByRef iKKai As String) As Boolean
        ' Stays at its default False unless the final assignment after the last query is reached.
        Dim IRET As Boolean

        Dim Wkc As String
        Dim RsT As ADODB.Recordset
        Dim RsN As ADODB.Recordset
        Dim RsS As ADODB.Recordset
        Dim RsK As ADODB.Recordset
        Dim RsG As ADODB.Recordset

        Dim Inx As Integer

        ' Flag that becomes 1 once a code "9" line has been placed in the Torihiki list, so that
        ' later code "9" rows are not listed again.
        Dim tMNY As Integer

        Try

            ' These accumulators are zeroed because every later section adds to them rather than
            ' assigning them.
            PRTTermData.RonriAridaka = 0
            PRTTermData.RonriTorihiki = 0
            PRTTermData.RonriTurisen = 0
            PRTTermData.ToriCount = 0
            PRTTermData.NYUKINCount = 0
            PRTTermData.SYUKINCount = 0
            PRTTermData.MisyuSeikyu1 = 0
            PRTTermData.MisyuSeikyu2 = 0

            PRTTermData.TorihikiKei.Kaisuu = 0
            PRTTermData.TorihikiKei.KINGAKU = 0

            '取引別集計
            Wkc = "SELECT"

            Wkc = Wkc & " D_UTRI.D0040      AS S0010"
            Wkc = Wkc & ",M_TORI.D0020      AS S0020"
            Wkc = Wkc & ",D_UTRI.D0045      AS S0030"
            Wkc = Wkc & ",D_UTRI.D0050      AS S0040"
            Wkc = Wkc & ",SUM(D_UTRI.D0055) As S0050"
            Wkc = Wkc & ",SUM(D_UTRI.D0060) As S0060"

            Wkc = Wkc & ",D_UTRI.D0070      AS S0070"

            ' Each D_UTRI row is matched to D_URIF on three key columns. The inner join to M_TORI
            ' drops any D_UTRI row whose D0040 has no M_TORI row.
            Wkc = Wkc & " FROM(D_UTRI INNER JOIN D_URIF On (D_UTRI.D0030 = D_URIF.D0030) And (D_UTRI.D0020 = D_URIF.D0020) And (D_UTRI.D0010 = D_URIF.D0010)) INNER JOIN M_TORI On D_UTRI.D0040 = M_TORI.D0010"

            ' An empty iEDay gives an equality test on iSDay; otherwise both bounds are inclusive.
            If iEDay.Length = 0 Then
                Wkc = Wkc & " WHERE D_URIF.D0010 =  " & GetDat_MkSql(iSDay, 1)
            Else
                Wkc = Wkc & " WHERE D_URIF.D0010 >= " & GetDat_MkSql(iSDay, 1)
                Wkc = Wkc & " And   D_URIF.D0010 <= " & GetDat_MkSql(iEDay, 1)
            End If
            If iPosNo <> "" Then
                Wkc = Wkc & " AND D_URIF.D0020 = " & CLng(iPosNo)
            End If
            If iKKai <> "" Then
                Wkc = Wkc & " AND D_URIF.D0025 = " & CLng(iKKai)
            End If
            ' D0060 = '0' selects this section's rows; the deposit and withdrawal queries below
            ' use '3' and '4' on the same column.
            Wkc = Wkc & " AND D_URIF.D0060 = '0'"
            Wkc = Wkc & " AND D_URIF.D0080 = '0'"
            Wkc = Wkc & " AND D_URIF.D0090 =  0"

            ' Grouping also by D0045, D0050 and D0070 means one transaction code can come back as
            ' several rows. For example, code "9" can return one row for each MisyuKubun value,
            ' which the branches below rely on.
            Wkc = Wkc & " GROUP BY D_UTRI.D0040, M_TORI.D0020, D_UTRI.D0045, D_UTRI.D0050, D_UTRI.D0070"
            RsT = MSTDB.Execute(Wkc)

            Inx = 0
            tMNY = 0
            Do Until RsT.EOF
                If IsDBNull(RsT.Fields("S0010").value) Then
                    PRTTorihiki.Code = ""
                Else
                    PRTTorihiki.Code = RsT.Fields("S0010").value
                End If
                If IsDBNull(RsT.Fields("S0020").value) Then
                    PRTTorihiki.Meisyou = ""
                Else
                    PRTTorihiki.Meisyou = RsT.Fields("S0020").value
                End If
                If IsDBNull(RsT.Fields("S0030").value) Then
                    PRTTorihiki.MisyuKubun = ""
                Else
                    PRTTorihiki.MisyuKubun = CStr(RsT.Fields("S0030").value)
                End If

                If IsDBNull(RsT.Fields("S0050").value) Then
                    PRTTorihiki.Kaisuu = 0
                Else
                    PRTTorihiki.Kaisuu = RsT.Fields("S0050").value
                End If

                If IsDBNull(RsT.Fields("S0060").value) Then
                    PRTTorihiki.KINGAKU = 0
                Else
                    PRTTorihiki.KINGAKU = RsT.Fields("S0060").value
                End If

                ' Code "9" rows with MisyuKubun "1" or "2" never become list lines; their amount
                ' is negated into MisyuSeikyu1 or MisyuSeikyu2. For example, a KINGAKU of -3000
                ' adds 3000 to MisyuSeikyu1.
                If PRTTorihiki.Code = "9" And PRTTorihiki.MisyuKubun = "1" Then
                    PRTTermData.MisyuSeikyu1 = PRTTermData.MisyuSeikyu1 + PRTTorihiki.KINGAKU * -1
                ElseIf PRTTorihiki.Code = "9" And PRTTorihiki.MisyuKubun = "2" Then
                    PRTTermData.MisyuSeikyu2 = PRTTermData.MisyuSeikyu2 + PRTTorihiki.KINGAKU * -1
                ElseIf PRTTorihiki.Code = "9" And tMNY = 1 Then
                    ' The receivable line has already been listed for an earlier code "9" row.
                Else
                    ' The array is resized to Inx+1 elements, keeping earlier lines. Because Inx
                    ' advances only for non-zero amounts, a zero-amount line stored here is
                    ' overwritten by the next row.
                    ReDim Preserve PRTTermData.Torihiki(Inx)
                    PRTTermData.Torihiki(Inx).Code = PRTTorihiki.Code
                    PRTTermData.Torihiki(Inx).Meisyou = PRTTorihiki.Meisyou

                    ' The code "9" line takes its count and amount from MisyuTodayKensu and
                    ' MisyuTodayKingaku, which this function never sets, instead of the query
                    ' sums. tMNY is set to 1 even when that amount is zero, which also stops the
                    ' fallback after the loop from adding the line.
                    If PRTTorihiki.Code = "9" Then
                        PRTTermData.Torihiki(Inx).Kaisuu = PRTTermData.MisyuTodayKensu
                        PRTTermData.Torihiki(Inx).KINGAKU = PRTTermData.MisyuTodayKingaku
                        tMNY = 1
                    Else
                        PRTTermData.Torihiki(Inx).Kaisuu = PRTTorihiki.Kaisuu
                        PRTTermData.Torihiki(Inx).KINGAKU = PRTTorihiki.KINGAKU
                    End If

                    ' Lines with a zero amount are dropped by not advancing Inx, and they are left
                    ' out of every total.
                    If PRTTermData.Torihiki(Inx).KINGAKU <> 0 Then

                        ' This running total is reset and summed again after the loop, so only the
                        ' recalculated value survives.
                        PRTTermData.TorihikiKei.Kaisuu = PRTTermData.TorihikiKei.Kaisuu + PRTTermData.Torihiki(Inx).Kaisuu
                        PRTTermData.TorihikiKei.KINGAKU = PRTTermData.TorihikiKei.KINGAKU + PRTTermData.Torihiki(Inx).KINGAKU

                        ' Only rows whose D0070 is "1" feed RonriAridaka and RonriTorihiki.
                        If (CStr(RsT.Fields("S0070").value) = "1") Then
                            PRTTermData.RonriAridaka = PRTTermData.RonriAridaka + PRTTermData.Torihiki(Inx).KINGAKU
                            PRTTermData.RonriTorihiki = PRTTermData.RonriTorihiki + PRTTermData.Torihiki(Inx).KINGAKU
                        End If

                        Inx = Inx + 1
                    End If
                End If

                RsT.MoveNext()
            Loop

            ' The number of lines kept, which is also the index where the fallback line would go.
            PRTTermData.ToriCount = Inx

            RsT.Close()
            RsT = Nothing

            ' When no code "9" row produced a line and MisyuTodayKingaku is non-zero, a line named
            ' 未収金 is appended. The code 9 is assigned as a number into the Code field. This line
            ' is not added to RonriAridaka.
            If tMNY = 0 Then
                If PRTTermData.MisyuTodayKingaku <> 0 Then
                    ReDim Preserve PRTTermData.Torihiki(PRTTermData.ToriCount)
                    PRTTermData.Torihiki(PRTTermData.ToriCount).Code = 9
                    PRTTermData.Torihiki(PRTTermData.ToriCount).Meisyou = "未収金"
                    PRTTermData.Torihiki(PRTTermData.ToriCount).Kaisuu = PRTTermData.MisyuTodayKensu
                    PRTTermData.Torihiki(PRTTermData.ToriCount).KINGAKU = PRTTermData.MisyuTodayKingaku

                    PRTTermData.ToriCount = PRTTermData.ToriCount + 1
                End If
            End If

            ' The line totals are recomputed from scratch so that they include the appended line.
            ' For example, lines of 10000 and 2500 plus an appended 1500 give a KINGAKU total of
            ' 14000.
            PRTTermData.TorihikiKei.Kaisuu = 0
            PRTTermData.TorihikiKei.KINGAKU = 0
            For Inx = 0 To PRTTermData.ToriCount - 1
                PRTTermData.TorihikiKei.Kaisuu = PRTTermData.TorihikiKei.Kaisuu + PRTTermData.Torihiki(Inx).Kaisuu
                PRTTermData.TorihikiKei.KINGAKU = PRTTermData.TorihikiKei.KINGAKU + PRTTermData.Torihiki(Inx).KINGAKU
            Next


            '入金理由集計
            Wkc = "Select "

            Wkc = Wkc & " D_UTRI.D0040        As S0005"
            Wkc = Wkc & ",D_URIF.D0120        As S0010"
            Wkc = Wkc & ",C_RIYU_NYUKIN.D0030 As S0020"
            Wkc = Wkc & ",SUM(D_URIF.D0110)   As S0030"
            Wkc = Wkc & ",SUM(D_URIF.D0440)   As S0040"

            ' M_RIYU rows with D0010 = '3' supply the reason names, joined on D_URIF.D0120.
            ' Because D0040 is in the GROUP BY, the same reason can appear once per transaction
            ' code.
            Wkc = Wkc & " FROM(D_URIF INNER JOIN D_UTRI On (D_URIF.D0030 = D_UTRI.D0030) And (D_URIF.D0020 = D_UTRI.D0020) And (D_URIF.D0010 = D_UTRI.D0010)) INNER JOIN "
            Wkc = Wkc & "(Select D0020, D0030 From M_RIYU Where D0010 = '3') C_RIYU_NYUKIN On D_URIF.D0120 = C_RIYU_NYUKIN.D0020"

            If iEDay.Length = 0 Then
                Wkc = Wkc & " WHERE D_URIF.D0010 =  " & GetDat_MkSql(iSDay, 1)
            Else
                Wkc = Wkc & " WHERE D_URIF.D0010 >= " & GetDat_MkSql(iSDay, 1)
                Wkc = Wkc & " And   D_URIF.D0010 <= " & GetDat_MkSql(iEDay, 1)
            End If
            If iPosNo <> "" Then
                Wkc = Wkc & " And D_URIF.D0020 = " & CLng(iPosNo)
            End If
            If iKKai <> "" Then
                Wkc = Wkc & " AND D_URIF.D0025 = " & CLng(iKKai)
            End If
            Wkc = Wkc & " And D_URIF.D0060 = '3'"
            Wkc = Wkc & " AND D_URIF.D0080 = '0'"
            Wkc = Wkc & " AND D_URIF.D0090 =  0"

            Wkc = Wkc & " GROUP BY D_UTRI.D0040, D_URIF.D0120, C_RIYU_NYUKIN.D0030"
            RsN = MSTDB.Execute(Wkc)

            PRTTermData.NYUKINKei.Kaisuu = 0
            PRTTermData.NYUKINKei.KINGAKU = 0
            PRTTermData.RonriNyukin = 0
            Inx = 0
            Do Until RsN.EOF
                ' Unlike the transaction section, every returned row is stored, including rows
                ' whose amount is zero.
                ReDim Preserve PRTTermData.NYUKIN(Inx)
                If IsDBNull(RsN.Fields("S0005").value) Then
                    PRTTermData.NYUKIN(Inx).Torihiki = 0
                Else
                    PRTTermData.NYUKIN(Inx).Torihiki = RsN.Fields("S0005").value
                End If
                If IsDBNull(RsN.Fields("S0010").value) Then
                    PRTTermData.NYUKIN(Inx).Code = ""
                Else
                    PRTTermData.NYUKIN(Inx).Code = RsN.Fields("S0010").value
                End If
                If IsDBNull(RsN.Fields("S0020").value) Then
                    PRTTermData.NYUKIN(Inx).Meisyou = ""
                Else
                    PRTTermData.NYUKIN(Inx).Meisyou = RsN.Fields("S0020").value
                End If
                If IsDBNull(RsN.Fields("S0030").value) Then
                    PRTTermData.NYUKIN(Inx).Kaisuu = 0
                Else
                    PRTTermData.NYUKIN(Inx).Kaisuu = RsN.Fields("S0030").value
                End If
                If IsDBNull(RsN.Fields("S0040").value) Then
                    PRTTermData.NYUKIN(Inx).KINGAKU = 0
                Else
                    PRTTermData.NYUKIN(Inx).KINGAKU = RsN.Fields("S0040").value
                End If

                PRTTermData.NYUKINKei.Kaisuu = PRTTermData.NYUKINKei.Kaisuu + _
                    PRTTermData.NYUKIN(Inx).Kaisuu

                PRTTermData.NYUKINKei.KINGAKU = PRTTermData.NYUKINKei.KINGAKU + _
                    PRTTermData.NYUKIN(Inx).KINGAKU

                ' Only deposit rows whose transaction code is 1 count toward RonriNyukin, although
                ' all rows count toward NYUKINKei.
                If PRTTermData.NYUKIN(Inx).Torihiki = 1 Then
                    PRTTermData.RonriNyukin = PRTTermData.RonriNyukin + _
                        PRTTermData.NYUKIN(Inx).KINGAKU
                End If

                Inx = Inx + 1
                RsN.MoveNext()
            Loop

            PRTTermData.NYUKINCount = Inx

            RsN.Close()
            RsN = Nothing

            ' The qualifying deposits are added to the balance built so far from the transaction
            ' lines.
            PRTTermData.RonriAridaka = PRTTermData.RonriAridaka + _
                PRTTermData.RonriNyukin

            '出金理由集計
            Wkc = "SELECT "

            Wkc = Wkc & " D_UTRI.D0040        As S0005"
            Wkc = Wkc & ",D_URIF.D0120        AS S0010"
            Wkc = Wkc & ",C_RIYU_SYUKIN.D0030 AS S0020"
            Wkc = Wkc & ",SUM(D_URIF.D0110)   As S0030"
            Wkc = Wkc & ",SUM(D_URIF.D0440)   As S0040"


            Wkc = Wkc & " FROM(D_URIF INNER JOIN D_UTRI On (D_URIF.D0030 = D_UTRI.D0030) And (D_URIF.D0020 = D_UTRI.D0020) And (D_URIF.D0010 = D_UTRI.D0010)) INNER JOIN "
            ' The same query shape as the deposit section, with '4' for both the M_RIYU type and
            ' the D0060 filter.
            Wkc = Wkc & "(Select D0020, D0030 From M_RIYU Where D0010 = '4') C_RIYU_SYUKIN On D_URIF.D0120 = C_RIYU_SYUKIN.D0020"

            If iEDay.Length = 0 Then
                Wkc = Wkc & " WHERE D_URIF.D0010 =  " & GetDat_MkSql(iSDay, 1)
            Else
                Wkc = Wkc & " WHERE D_URIF.D0010 >= " & GetDat_MkSql(iSDay, 1)
                Wkc = Wkc & " AND   D_URIF.D0010 <= " & GetDat_MkSql(iEDay, 1)
            End If
            If iPosNo <> "" Then
                Wkc = Wkc & " AND D_URIF.D0020 = " & CLng(iPosNo)
            End If
            If iKKai <> "" Then
                Wkc = Wkc & " AND D_URIF.D0025 = " & CLng(iKKai)
            End If
            Wkc = Wkc & " AND D_URIF.D0060 = '4'"
            Wkc = Wkc & " AND D_URIF.D0080 = '0'"
            Wkc = Wkc & " AND D_URIF.D0090 =  0"

            Wkc = Wkc & " GROUP BY D_UTRI.D0040, D_URIF.D0120, C_RIYU_SYUKIN.D0030"
            RsS = MSTDB.Execute(Wkc)

            PRTTermData.SYUKINKei.Kaisuu = 0
            PRTTermData.SYUKINKei.KINGAKU = 0
            Inx = 0
            Do Until RsS.EOF
                ReDim Preserve PRTTermData.SYUKIN(Inx)
                If IsDBNull(RsS.Fields("S0005").value) Then
                    PRTTermData.SYUKIN(Inx).Torihiki = 0
                Else
                    PRTTermData.SYUKIN(Inx).Torihiki = RsS.Fields("S0005").value
                End If

                If IsDBNull(RsS.Fields("S0010").value) Then
                    PRTTermData.SYUKIN(Inx).Code = ""
                Else
                    PRTTermData.SYUKIN(Inx).Code = RsS.Fields("S0010").value
                End If

                If IsDBNull(RsS.Fields("S0020").value) Then
                    PRTTermData.SYUKIN(Inx).Meisyou = ""
                Else
                    PRTTermData.SYUKIN(Inx).Meisyou = RsS.Fields("S0020").value
                End If

                If IsDBNull(RsS.Fields("S0030").value) Then
                    PRTTermData.SYUKIN(Inx).Kaisuu = 0
                Else
                    PRTTermData.SYUKIN(Inx).Kaisuu = RsS.Fields("S0030").value
                End If

                If IsDBNull(RsS.Fields("S0040").value) Then
                    PRTTermData.SYUKIN(Inx).KINGAKU = 0
                Else
                    PRTTermData.SYUKIN(Inx).KINGAKU = RsS.Fields("S0040").value
                End If

                PRTTermData.SYUKINKei.Kaisuu = PRTTermData.SYUKINKei.Kaisuu + _
                    PRTTermData.SYUKIN(Inx).Kaisuu

                PRTTermData.SYUKINKei.KINGAKU = PRTTermData.SYUKINKei.KINGAKU + _
                    PRTTermData.SYUKIN(Inx).KINGAKU

                Inx = Inx + 1
                RsS.MoveNext()
            Loop

            PRTTermData.SYUKINCount = Inx

            RsS.Close()
            RsS = Nothing

            ' The whole withdrawal total is subtracted, with no transaction-code test as there is
            ' for deposits. For example, withdrawal rows of 2000 under code 1 and 500 under code 2
            ' reduce RonriAridaka by 2500.
            PRTTermData.RonriSyukin = PRTTermData.SYUKINKei.KINGAKU

            PRTTermData.RonriAridaka = PRTTermData.RonriAridaka - _
                PRTTermData.RonriSyukin

            '正規ラベルの釣銭準備を取得する
            Wkc = ""
            Wkc = Wkc & " Select"
            Wkc = Wkc & " SUM(D0060)   As D01"
            Wkc = Wkc & " FROM D_UREG"

            If iEDay.Length = 0 Then
                Wkc = Wkc & " WHERE D0010 = " & GetDat_MkSql(iSDay, 1)
            Else
                Wkc = Wkc & " WHERE D0010 >= " & GetDat_MkSql(iSDay, 1)
                Wkc = Wkc & " And D0010 <= " & GetDat_MkSql(iEDay, 1)
            End If

            If iPosNo <> "" Then
                Wkc = Wkc & " AND D0020 = " & CLng(iPosNo)
            End If

            ' With no iKKai given, this query is restricted to D0025 = 0 instead of being left
            ' unfiltered as the list queries are.
            If iKKai = "" Then
                Wkc = Wkc & " AND D0025 = 0"
            Else
                Wkc = Wkc & " AND D0025 = " & CLng(iKKai)
            End If

            ' An aggregate with no GROUP BY returns exactly one row, so Fields is read without an
            ' EOF check. SUM over no rows gives NULL, which becomes 0.
            RsT = MSTDB.Execute(Wkc)

            If IsDBNull(RsT.Fields("D01").value) Then
                PRTTermData.TurisenJunbi = 0
            Else
                PRTTermData.TurisenJunbi = RsT.Fields("D01").value
            End If

            RsT.Close()
            RsT = Nothing

            ' TurisenJunbi is the last addition to RonriAridaka before it is compared with the
            ' cash figure.
            PRTTermData.RonriAridaka =
                PRTTermData.RonriAridaka + _
                PRTTermData.TurisenJunbi

            '売上ラベルの釣銭取り出し額と釣銭繰越額を取得する
            Wkc = ""
            Wkc = Wkc & " Select"
            Wkc = Wkc & " SUM(D0100)   As D02"
            Wkc = Wkc & ",SUM(D0120)   As D03"
            Wkc = Wkc & " FROM D_UREG"

            If iEDay.Length = 0 Then
                Wkc = Wkc & " WHERE D0010 = " & GetDat_MkSql(iSDay, 1)
            Else
                Wkc = Wkc & " WHERE D0010 >= " & GetDat_MkSql(iSDay, 1)
                Wkc = Wkc & " And D0010 <= " & GetDat_MkSql(iEDay, 1)
            End If

            If iPosNo <> "" Then
                Wkc = Wkc & " AND D0020 = " & CLng(iPosNo)
            End If

            ' With no iKKai given, the filter changes to D0150 <> '1' rather than a D0025 test.
            If iKKai = "" Then
                Wkc = Wkc & " AND D0150 <> '1'"
            Else
                Wkc = Wkc & " AND D0025 = " & CLng(iKKai)
            End If

            RsT = MSTDB.Execute(Wkc)

            If IsDBNull(RsT.Fields("D02").value) Then
                PRTTermData.GenkinAridaka = 0
            Else
                PRTTermData.GenkinAridaka = RsT.Fields("D02").value
            End If
            If IsDBNull(RsT.Fields("D03").value) Then
                PRTTermData.GenkinKurikoshi = 0
            Else
                PRTTermData.GenkinKurikoshi = RsT.Fields("D03").value
            End If

            RsT.Close()
            RsT = Nothing

            ' RonriTurisen was zeroed at the start, so it ends equal to TurisenJunbi.
            PRTTermData.RonriTurisen =
                PRTTermData.RonriTurisen +
                PRTTermData.TurisenJunbi

            '実売釣銭を取得する
            PRTTermData.GenkinKaisyu = 0
            ' GenkinKaisyu is queried only when no iKKai is given, summing rows with D0025 below
            ' SYS_KAISETSU; otherwise it stays 0.
            If iKKai = "" Then
                Wkc = ""
                Wkc = Wkc & " Select"
                Wkc = Wkc & " SUM(D0110)   As D02"
                Wkc = Wkc & " FROM D_UREG"

                If iEDay.Length = 0 Then
                    Wkc = Wkc & " WHERE D0010 = " & GetDat_MkSql(iSDay, 1)
                Else
                    Wkc = Wkc & " WHERE D0010 >= " & GetDat_MkSql(iSDay, 1)
                    Wkc = Wkc & " And D0010 <= " & GetDat_MkSql(iEDay, 1)
                End If

                If iPosNo <> "" Then
                    Wkc = Wkc & " AND D0020 = " & CLng(iPosNo)
                End If
                Wkc = Wkc & " AND D0025 < " & SYS_KAISETSU

                RsK = MSTDB.Execute(Wkc)

                If IsDBNull(RsK.Fields("D02").value) Then
                    PRTTermData.GenkinKaisyu = 0
                Else
                    PRTTermData.GenkinKaisyu = RsK.Fields("D02").value
                End If
                RsK.Close()
                RsK = Nothing
            End If

            'かぶそく金額
            PRTTermData.GenkinAridaka = PRTTermData.GenkinAridaka + PRTTermData.GenkinKaisyu

            ' The difference is the cash figure plus GenkinKaisyu minus RonriAridaka. For example,
            ' transactions of 40000, deposits of 5000, withdrawals of 2000 and a TurisenJunbi of
            ' 10000 give a RonriAridaka of 53000; with GenkinAridaka at 50000 and GenkinKaisyu at
            ' 0, GenkinKabusoku is -3000.
            PRTTermData.GenkinKabusoku = PRTTermData.GenkinAridaka - PRTTermData.RonriAridaka

            '現在高を求める
            Wkc = ""
            ' This reuses the D0110 sum. Here an empty iKKai applies no D0025 filter at all,
            ' unlike the two change-fund queries above.
            Wkc = Wkc & " Select"
            Wkc = Wkc & " SUM(D0110)   As D02"
            Wkc = Wkc & " FROM D_UREG"

            If iEDay.Length = 0 Then
                Wkc = Wkc & " WHERE D0010 = " & GetDat_MkSql(iSDay, 1)
            Else
                Wkc = Wkc & " WHERE D0010 >= " & GetDat_MkSql(iSDay, 1)
                Wkc = Wkc & " And D0010 <= " & GetDat_MkSql(iEDay, 1)
            End If

            If iPosNo <> "" Then
                Wkc = Wkc & " AND D0020 = " & CLng(iPosNo)
            End If

            If iKKai <> "" Then
                Wkc = Wkc & " AND D0025 = " & CLng(iKKai)
            End If

            RsG = MSTDB.Execute(Wkc)

            If IsDBNull(RsG.Fields("D02").value) Then
                PRTTermData.GenkinGinkou = 0
            Else
                PRTTermData.GenkinGinkou = RsG.Fields("D02").value
            End If

            RsG.Close()
            RsG = Nothing

            ' This is reached only after every query and calculation has completed without an
            ' exception.
            IRET = True

        Catch ex As Exception
            ' Each recordset variable starts as Nothing and is set back to Nothing after it
            ' closes, so only the one open at the moment of failure is closed here. The exception
            ' itself is discarded and the caller sees only False.
            If RsT IsNot Nothing AndAlso RsT.State = ADODB.ObjectStateEnum.adStateOpen Then RsT.Close()
            If RsN IsNot Nothing AndAlso RsN.State = ADODB.ObjectStateEnum.adStateOpen Then RsN.Close()
            If RsS IsNot Nothing AndAlso RsS.State = ADODB.ObjectStateEnum.adStateOpen Then RsS.Close()
            If RsK IsNot Nothing AndAlso RsK.State = ADODB.ObjectStateEnum.adStateOpen Then RsK.Close()
            If RsG IsNot Nothing AndAlso RsG.State = ADODB.ObjectStateEnum.adStateOpen Then RsG.Close()
        End Try

        Return IRET
    End Function

End Module
