' Builds report totals by running aggregate SQL against the sales tables for one business day or a
' date range, and leaves the results in shared module-level buffers. Each function takes the same
' day arguments: an empty iEDay selects rows whose D0010 equals iSDay, and any other value selects
' the inclusive range from iSDay to iEDay. The hourly function fills one slot per hour between two
' system settings, appends up to two extra rows from D_UTRI joined to D_URIF, and then totals
' every row into PRTTermData. The discount, point and staff functions each clear and rebuild their
' own buffer and count, so callers should read a buffer only after its function returns True.
Partial Module mod21点検精算_レポート集計
    ''' <summary>
    ''' 時間帯別売上の集計処理
    ''' </summary>
    ''' <param name="oStrErr">ｴﾗｰﾒｯｾｰｼﾞ</param>
    ''' <param name="iSDay">処理日</param>
    ''' <param name="iEDay">Null・・・一営業日</param>
    '''                     <>Null・・・指定期間</param>
    ''' <returns>処理結果</returns>
    Public Function TENKEN_REPORT_SYUKEI_JIKAN(ByRef oStrErr As String,
                                            ByRef iSDay As String, ByRef iEDay As String) As Boolean

        ' Returns True once PRTJikanData, PRTJikanMeisaiCount and PRTTermData are filled. On any
        ' exception the error goes to ERROR_MESSAGE, and the function falls through to its default
        ' return of False, which can leave the buffers partly filled.
        Try

            Dim iKidouTime As Integer                    '機動時刻（1時～24時）
            Dim iShimeTime As Integer                    '締め時刻（1時～24時）
            Dim WkJIKAN As Integer

            ' Integer division by 100 keeps only the hour, so a setting of 930 gives 9 and 2300
            ' gives 23.
            iKidouTime = CInt(M_SYSF_TB(34).PARA1) \ 100   '機動時刻
            iShimeTime = CInt(M_SYSF_TB(35).PARA1) \ 100   '締め機動時刻

            ' This gives one row per hour, from the start hour up to but not including the close
            ' hour. For example, start 9 and close 23 give 14 rows, for hours 9 to 22.
            PRTJikanMeisaiCount = iShimeTime - iKidouTime '印字明細数

            Dim i As Integer
            ' The loop also clears two slots past the hourly rows for the rows appended by the two
            ' later queries, so PRTJikanData must already hold at least PRTJikanMeisaiCount + 2
            ' elements. The JIKAN values set here in those spare slots are overwritten when a row
            ' is appended.
            For i = 0 To PRTJikanMeisaiCount - 1 + 2
                PRTJikanData(i).JIKAN = (iKidouTime + i)
                PRTJikanData(i).Ninzuu = 0
                PRTJikanData(i).Tensuu = 0
                PRTJikanData(i).Nebiki = 0
                PRTJikanData(i).Uriage = 0
            Next

            PRTTermData = New PRTSTermBuf

            Dim iCmd As String
            ''------------------------------------------------------        
            'D0140    :   時刻１（１時～２４時）
            'D0110    :   売上客数（人数）
            'D0130    :   売上客数（点数）
            'D0310    :   値引額
            'D0320    :   割引額
            'D0330    :   両替額
            'D0340    :   クーポン割引額（メッセージカード印刷）
            'D0420    :   売上額
            'D0440    :   消費税額（内税）
            '------------------------------------------------------        
            iCmd = ""
            iCmd = iCmd & "SELECT"
            iCmd = iCmd & "     D0140  AS A0140"
            iCmd = iCmd & ",SUM(D0110) AS A0110"
            iCmd = iCmd & ",SUM(D0130) AS A0130"
            ' A0310 adds D0310, D0320 and D0330 and subtracts D0340 on each record. Under standard
            ' SQL, a NULL in any of the four columns makes that record's term NULL, and SUM skips
            ' it.
            iCmd = iCmd & ",SUM(D0310+D0320+D0330-D0340) AS A0310"
            iCmd = iCmd & ",SUM(D0420) AS A0420"
            iCmd = iCmd & " FROM D_URIF"
            ' An empty iEDay means a single day; any non-empty value switches to an inclusive
            ' range. The other queries in this module choose their WHERE clause the same way.
            If iEDay.Length = 0 Then
                iCmd = iCmd & " WHERE D0010 = " & GetDat_MkSql(iSDay, 1)
            Else
                iCmd = iCmd & " WHERE D0010 >= " & GetDat_MkSql(iSDay, 1)
                iCmd = iCmd & "   AND D0010 <= " & GetDat_MkSql(iEDay, 1)
            End If
            '金庫取引では、売上ファイルは更新されるが、時間別売上ファイルは更新されない
            '時間別売上ファイルは、レジメニューで、「金庫入金、金庫出金」があった場合も更新される
            iCmd = iCmd & " AND D0030 <  10000" '金庫取引 '0205
            iCmd = iCmd & " AND D0060 = '0'" '生データ
            iCmd = iCmd & " AND D0140 <> 0" '1205

            ' Grouping by hour gives at most one row per D0140 value, in ascending order. Several
            ' of these rows can still fall into the same slot below.
            iCmd = iCmd & " GROUP BY D0140"
            iCmd = iCmd & " ORDER BY D0140"

            Dim rs As ADODB.Recordset
            rs = MSTDB.Execute(iCmd)

            WkJIKAN = 0

            ' These are zeroed here but only filled by the totals loop at the end, after all three
            ' queries have run.
            PRTTermData.Tensuu = 0
            PRTTermData.Ninzuu = 0
            PRTTermData.Nebiki = 0
            PRTTermData.Uriage = 0

            While Not rs.EOF
                ' Hours before the start hour go into slot 0, hours at or after the close hour go
                ' into the last hourly slot, and the rest go to hour minus start. With start 9 and
                ' close 23, hour 7 goes to slot 0, hour 23 to slot 13 and hour 15 to slot 6. This
                ' folding is why the values below are added with += instead of assigned.
                If CInt(rs.Fields("A0140").Value) < iKidouTime Then '1時から起動時刻まで中のデータも起動時刻に集約
                    WkJIKAN = 0
                ElseIf CInt(rs.Fields("A0140").Value) >= iShimeTime Then 'SVR締めより大きい場合SVR締め時刻に集約
                    WkJIKAN = PRTJikanMeisaiCount - 1
                Else
                    WkJIKAN = CInt(rs.Fields("A0140").Value) - iKidouTime
                End If
                If Not IsDBNull(rs.Fields("A0110").Value) Then PRTJikanData(WkJIKAN).Ninzuu += CInt(rs.Fields("A0110").Value)
                ' Converting through a string to Double keeps any fractional part of the summed
                ' point count.
                If Not IsDBNull(rs.Fields("A0130").Value) Then PRTJikanData(WkJIKAN).Tensuu += CDbl(CStr(rs.Fields("A0130").Value))
                If Not IsDBNull(rs.Fields("A0310").Value) Then PRTJikanData(WkJIKAN).Nebiki += CInt(rs.Fields("A0310").Value)
                If Not IsDBNull(rs.Fields("A0420").Value) Then PRTJikanData(WkJIKAN).Uriage += CInt(rs.Fields("A0420").Value)
                PRTJikanData(WkJIKAN).UtiZei = 0 '内税の値を都度クリア
                ' Traces the running totals of the slot after each row is added, not just the
                ' values of this row.
                TraceOut(PRTJikanData(WkJIKAN).Tensuu & "," & PRTJikanData(WkJIKAN).Ninzuu & "," & PRTJikanData(WkJIKAN).Nebiki & "," & PRTJikanData(WkJIKAN).Uriage, 0)
                rs.MoveNext()
            End While
            rs.Close()
            rs = Nothing

            ''------------------------------------------------------        
            ''金庫売上
            '===========================================================================
            '0:単品計上    1:計上        2:摘要        3:支払        4:釣銭
            '5:点数券計上  6:預かり      7:クーポン    8:クレジット  9:売掛
            '10:台数計上  11:掛売掛     12:瓶デポ売上

            iCmd = "SELECT"
            ' Sums D0055 and D0060 over D_UTRI lines with D0040 = 3 whose D_URIF header has D0030
            ' strictly between 10000 and 11000. Lines are matched to headers on D0010, D0020 and
            ' D0030.
            iCmd = iCmd & " SUM(D_UTRI.D0055) As S0050"
            iCmd = iCmd & ",SUM(D_UTRI.D0060) As S0060"
            iCmd = iCmd & " FROM D_UTRI INNER JOIN D_URIF"
            iCmd = iCmd & " On (D_UTRI.D0030 = D_URIF.D0030)"
            iCmd = iCmd & " And (D_UTRI.D0020 = D_URIF.D0020)"
            iCmd = iCmd & " And (D_UTRI.D0010 = D_URIF.D0010)"
            If iEDay.Length = 0 Then
                iCmd = iCmd & " WHERE D_URIF.D0010 =  " & GetDat_MkSql(iSDay, 1)
            Else
                iCmd = iCmd & " WHERE D_URIF.D0010 >= " & GetDat_MkSql(iSDay, 1)
                iCmd = iCmd & "   AND D_URIF.D0010 <= " & GetDat_MkSql(iEDay, 1)
            End If
            iCmd = iCmd & " AND D_UTRI.D0040 =  3"
            iCmd = iCmd & " AND D_URIF.D0030 >  10000" '0205
            iCmd = iCmd & " AND D_URIF.D0030 <  11000" '0205
            iCmd = iCmd & " AND D_URIF.D0060 = '0'" '生データ
            iCmd = iCmd & " AND D_URIF.D0080 = '0'" '売上取引
            iCmd = iCmd & " AND D_URIF.D0090 =  0" 'TMS売上データではない
            ' Because the query filters on one D0040 value and groups by it, it returns either no
            ' row or one row.
            iCmd = iCmd & " GROUP BY D_UTRI.D0040"

            rs = MSTDB.Execute(iCmd)
            While Not rs.EOF
                If IsDBNull(rs.Fields("S0050").Value) Then
                    PRTTorihiki.Kaisuu = 0
                Else
                    PRTTorihiki.Kaisuu = CInt(rs.Fields("S0050").Value)
                End If
                If IsDBNull(rs.Fields("S0060").Value) Then
                    PRTTorihiki.KINGAKU = 0
                Else
                    PRTTorihiki.KINGAKU = CInt(rs.Fields("S0060").Value)
                End If
                ' A row is appended only when both the count and the amount are non-zero. The row
                ' takes the first spare slot, and PRTJikanMeisaiCount grows so that the next
                ' appended row lands after it.
                If PRTTorihiki.Kaisuu <> 0 And PRTTorihiki.KINGAKU <> 0 Then
                    PRTJikanData(PRTJikanMeisaiCount).JIKAN = "88"
                    PRTJikanData(PRTJikanMeisaiCount).Ninzuu += PRTTorihiki.Kaisuu  '人数
                    PRTJikanData(PRTJikanMeisaiCount).Tensuu += 0                   '点数
                    PRTJikanData(PRTJikanMeisaiCount).Nebiki += 0                   '値引
                    PRTJikanData(PRTJikanMeisaiCount).Uriage += PRTTorihiki.KINGAKU '売上
                    PRTJikanMeisaiCount += 1
                End If
                rs.MoveNext()
            End While
            rs.Close()
            rs = Nothing

            ''------------------------------------------------------        
            ''クレジット売上
            iCmd = "SELECT"
            ' Uses the same join and header filters as the previous query, but for D0040 = 9 and
            ' D0045 = 0 and without the D0030 range. With 14 hourly rows, this row goes to slot 15
            ' if the previous row was added, and to slot 14 if it was not.
            iCmd = iCmd & " SUM(D_UTRI.D0055) As S0050"
            iCmd = iCmd & ",SUM(D_UTRI.D0060) As S0060"
            iCmd = iCmd & " FROM D_UTRI INNER JOIN D_URIF"
            iCmd = iCmd & " On (D_UTRI.D0030 = D_URIF.D0030)"
            iCmd = iCmd & " And (D_UTRI.D0020 = D_URIF.D0020)"
            iCmd = iCmd & " And (D_UTRI.D0010 = D_URIF.D0010)"
            If iEDay.Length = 0 Then
                iCmd = iCmd & " WHERE D_URIF.D0010 =  " & GetDat_MkSql(iSDay, 1)
            Else
                iCmd = iCmd & " WHERE D_URIF.D0010 >= " & GetDat_MkSql(iSDay, 1)
                iCmd = iCmd & "   AND D_URIF.D0010 <= " & GetDat_MkSql(iEDay, 1)
            End If
            iCmd = iCmd & " AND D_UTRI.D0040 =  9"
            iCmd = iCmd & " AND D_UTRI.D0045 =  0"
            iCmd = iCmd & " AND D_URIF.D0060 = '0'" '生データ
            iCmd = iCmd & " AND D_URIF.D0080 = '0'" '売上取引
            iCmd = iCmd & " AND D_URIF.D0090 =  0" 'TMS売上データではない
            iCmd = iCmd & " GROUP BY D_UTRI.D0040"

            rs = MSTDB.Execute(iCmd)
            While Not rs.EOF
                If IsDBNull(rs.Fields("S0050").Value) Then
                    PRTTorihiki.Kaisuu = 0
                Else
                    PRTTorihiki.Kaisuu = CInt(rs.Fields("S0050").Value)
                End If
                If IsDBNull(rs.Fields("S0060").Value) Then
                    PRTTorihiki.KINGAKU = 0
                Else
                    PRTTorihiki.KINGAKU = CInt(rs.Fields("S0060").Value)
                End If
                If PRTTorihiki.Kaisuu <> 0 And PRTTorihiki.KINGAKU <> 0 Then
                    PRTJikanData(PRTJikanMeisaiCount).JIKAN = "99"
                    PRTJikanData(PRTJikanMeisaiCount).Ninzuu += PRTTorihiki.Kaisuu  '人数
                    PRTJikanData(PRTJikanMeisaiCount).Tensuu += 0                   '点数
                    PRTJikanData(PRTJikanMeisaiCount).Nebiki += 0                   '値引
                    PRTJikanData(PRTJikanMeisaiCount).Uriage += PRTTorihiki.KINGAKU '売上
                    PRTJikanMeisaiCount += 1 '機動時刻よりカウンタ１加えている
                End If
                rs.MoveNext()
            End While
            rs.Close()
            rs = Nothing

            ' PRTJikanMeisaiCount now includes any appended rows, so PRTTermData covers the hourly
            ' rows and those extra rows alike.
            For i = 0 To PRTJikanMeisaiCount - 1
                PRTTermData.Tensuu += PRTJikanData(i).Tensuu
                PRTTermData.Ninzuu += PRTJikanData(i).Ninzuu
                PRTTermData.Nebiki += PRTJikanData(i).Nebiki
                PRTTermData.Uriage += PRTJikanData(i).Uriage
            Next

            ' The upload runs only when the two day strings are equal, so a call with an empty
            ' iEDay uploads only if iSDay is empty too. A failed upload is only traced, and the
            ' function still returns True.
            If iSDay = iEDay Then
                If Not SVR_JIKAN_UPLOAD(iSDay) Then
                    ' エラー・・・ログに記録して処理は継続
                    TraceOut("時間帯売上データのアップロードに失敗しました。", 0)
                End If
            End If

            Return True

        Catch ex As Exception
            ERROR_MESSAGE("mod21SOKET_SEISAN", "TENKEN_REPORT_SYUKEI_JIKAN", ex.Message)
        End Try
    End Function


    ''' <summary>
    ''' 割引集計処理
    ''' </summary>
    ''' <param name="oStrErr">ｴﾗｰﾒｯｾｰｼﾞ</param>
    ''' <param name="iSDay">処理日</param>
    ''' <param name="iEDay">Null・・・一営業日</param>
    '''                     <>Null・・・指定期間</param>
    ''' <returns>処理結果</returns>
    Public Function TENKEN_REPORT_SYUKEI_NEBIKI(ByRef oStrErr As String,
                                                ByRef iSDay As String, ByRef iEDay As String) As Boolean

        ' Rebuilds PRTWARIData with one entry per discount kind (D0040), code (D0050) and name,
        ' and returns True. On an exception the message is shown in a message box, and the
        ' function returns False by default.
        Try
            Dim iCmd As String
            Dim rs As ADODB.Recordset

            PRTWARIMeisaiCount = 0
            ' When no rows come back, this leaves a single blank element; PRTWARIMeisaiCount of 0
            ' tells callers to ignore it.
            ReDim PRTWARIData(0)

            iCmd = ""
            iCmd = iCmd & "SELECT"
            iCmd = iCmd & "  D_UNEB.D0040"
            iCmd = iCmd & ", D_UNEB.D0050"
            iCmd = iCmd & ", M_NEBI.D0030"
            ' COUNT(*) counts discount records in each group and is stored as Tensuu, while
            ' SUM(D0060) is stored as Waribiki.
            iCmd = iCmd & ", COUNT(*)          AS D0070"
            iCmd = iCmd & ", SUM(D_UNEB.D0060) AS D0060"
            ' The LEFT JOIN keeps discount records whose kind and code have no M_NEBI row. Their
            ' name comes back NULL and is stored as an empty string.
            iCmd = iCmd & "  FROM D_UNEB LEFT JOIN M_NEBI ON (D_UNEB.D0040 = M_NEBI.D0010) AND (D_UNEB.D0050 = M_NEBI.D0020)"
            If iEDay.Length = 0 Then
                iCmd = iCmd & " WHERE D_UNEB.D0010 =  " & GetDat_MkSql(iSDay, 1)
            Else
                iCmd = iCmd & " WHERE D_UNEB.D0010 >= " & GetDat_MkSql(iSDay, 1)
                iCmd = iCmd & " And   D_UNEB.D0010 <= " & GetDat_MkSql(iEDay, 1)
            End If
            iCmd = iCmd & " GROUP BY D_UNEB.D0040, D_UNEB.D0050, M_NEBI.D0030"
            iCmd = iCmd & " ORDER BY D_UNEB.D0040, D_UNEB.D0050"
            rs = MSTDB.Execute(iCmd)
            Dim idx As Integer
            idx = 0
            While Not rs.EOF
                ' ReDim Preserve grows the array by one element per row and keeps earlier entries,
                ' so idx ends equal to the number of rows read.
                ReDim Preserve PRTWARIData(idx)
                If IsDBNull(rs.Fields("D0040").Value) Then
                    PRTWARIData(idx).KinouKBN = ""
                Else
                    PRTWARIData(idx).KinouKBN = CStr(rs.Fields("D0040").Value)
                End If
                If IsDBNull(rs.Fields("D0050").Value) Then
                    PRTWARIData(idx).WARICode = ""
                Else
                    PRTWARIData(idx).WARICode = rs.Fields("D0050").Value
                End If
                If IsDBNull(rs.Fields("D0030").Value) Then
                    PRTWARIData(idx).WARIMeisyou = ""
                Else
                    PRTWARIData(idx).WARIMeisyou = rs.Fields("D0030").Value
                End If
                If IsDBNull(rs.Fields("D0070").Value) Then
                    PRTWARIData(idx).Tensuu = 0
                Else
                    PRTWARIData(idx).Tensuu = CInt(rs.Fields("D0070").Value)
                End If
                If IsDBNull(rs.Fields("D0060").Value) Then
                    PRTWARIData(idx).Waribiki = 0
                Else
                    PRTWARIData(idx).Waribiki = CInt(rs.Fields("D0060").Value)
                End If
                ' Kind "3" always gets this fixed name, overriding any name found in M_NEBI.
                If PRTWARIData(idx).KinouKBN = "3" Then
                    PRTWARIData(idx).WARIMeisyou = "ミックスマッチ"
                End If
                idx = idx + 1
                rs.MoveNext()
            End While
            PRTWARIMeisaiCount = idx
            rs.Close()
            rs = Nothing

            Return True

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function


    ''' <summary>
    ''' ポイント集計処理
    ''' </summary>
    ''' <param name="oStrErr">ｴﾗｰﾒｯｾｰｼﾞ</param>
    ''' <param name="iSDay">処理日</param>
    ''' <param name="iEDay">Null・・・一営業日</param>
    '''                     <>Null・・・指定期間</param>
    ''' <returns>処理結果</returns>
    Public Function TENKEN_REPORT_SYUKEI_POINT(ByRef oStrErr As String,
                                               ByRef iSDay As String, ByRef iEDay As String) As Boolean

        ' Stores the record count and point sum for each D0040 code in PRTPointData and returns
        ' True. On an exception the error goes to ERROR_MESSAGE, and the function returns False by
        ' default.
        Try

            Dim iCmd As String
            ''------------------------------------------------------        
            '1:ライトポイント
            '2:売上ライトポイント
            '3:カードポイント加算
            '4:カードポイント減算
            '5:売上ライトポイント訂正l
            '6:Pマスタ更新
            '7:売上ライトポイント訂正l
            '9:Kマスタ新規登録
            Dim rs As ADODB.Recordset

            iCmd = ""
            iCmd = iCmd & "SELECT"
            iCmd = iCmd & " D0040"
            iCmd = iCmd & ",COUNT(*)   AS KAISU"
            iCmd = iCmd & ",SUM(D0060) AS POINT"
            iCmd = iCmd & " FROM D_UPNT"
            If iEDay.Length = 0 Then
                iCmd = iCmd & " WHERE D0010 =  " & GetDat_MkSql(iSDay, 1)
            Else
                iCmd = iCmd & " WHERE D0010 >= " & GetDat_MkSql(iSDay, 1)
                iCmd = iCmd & "   AND D0010 <= " & GetDat_MkSql(iEDay, 1)
            End If
            iCmd = iCmd & "   AND D0040 <> '99'" '消費税行以外
            iCmd = iCmd & " GROUP BY D0040"
            iCmd = iCmd & " ORDER BY D0040"
            rs = MSTDB.Execute(iCmd)

            ' Every field is reset before reading, so codes with no records in the period report
            ' zero rather than values left from an earlier call.
            PRTPointData.RaiP_Kai = 0
            PRTPointData.RaiP_FuyoP = 0
            PRTPointData.UriRaiP_Kai = 0
            PRTPointData.UriRaiP_FuyoP = 0
            PRTPointData.KPKasan_Kai = 0
            PRTPointData.KPKasan_FuyoP = 0
            PRTPointData.KPGenzan_Kai = 0
            PRTPointData.KPGenzan_FuyoP = 0
            PRTPointData.RTeisei1_Kai = 0
            PRTPointData.RTeisei1_FuyoP = 0
            PRTPointData.PKoushi_Kai = 0
            PRTPointData.PKoushi_FuyoP = 0
            PRTPointData.RTeisei2_Kai = 0
            PRTPointData.RTeisei2_FuyoP = 0
            PRTPointData.KShinki_Kai = 0

            While Not rs.EOF

                Dim KbnCode As String
                If IsDBNull(rs.Fields("D0040").Value) Then
                    KbnCode = ""
                Else
                    KbnCode = CStr(rs.Fields("D0040").Value)
                End If
                Dim iKaisuu As Integer
                If IsDBNull(rs.Fields("KAISU").Value) Then
                    iKaisuu = 0
                Else
                    iKaisuu = CInt(rs.Fields("KAISU").Value)
                End If
                Dim iPoint As Integer
                If IsDBNull(rs.Fields("POINT").Value) Then
                    iPoint = 0
                Else
                    iPoint = CInt(rs.Fields("POINT").Value)
                End If

                ' GROUP BY D0040 returns each code at most once, so plain assignment is enough. A
                ' NULL code, read as an empty string, and codes not listed here, such as "8", are
                ' skipped. For code "9" only the count is kept.
                Select Case KbnCode
                    Case "1"
                        PRTPointData.RaiP_Kai = iKaisuu 'D_URIF.D0232(ﾗｲﾄﾎﾟｲﾝﾄ回数)
                        PRTPointData.RaiP_FuyoP = iPoint 'D_URIF.D0231(ﾗｲﾄﾎﾟｲﾝﾄ付与Ｐ)
                    Case "2"
                        PRTPointData.UriRaiP_Kai = iKaisuu 'D_URIF.D0238(売上ライトＰ回数)
                        PRTPointData.UriRaiP_FuyoP = iPoint 'D_URIF.D0237(売上ライトＰ付与Ｐ)
                    Case "3"
                        PRTPointData.KPKasan_Kai = iKaisuu 'D_URIF.D0239(カードＰ加算回数)
                        PRTPointData.KPKasan_FuyoP = iPoint 'D_URIF.D0230(カードＰ加算Ｐ)
                    Case "4"
                        PRTPointData.KPGenzan_Kai = iKaisuu 'D_URIF.D0240(カードＰ減算回数)
                        PRTPointData.KPGenzan_FuyoP = iPoint 'D_URIF.D0235(カードＰ減算Ｐ)
                    Case "5"
                        PRTPointData.RTeisei1_Kai = iKaisuu 'D_URIF.D0206(売上ライトＰ訂正回数)
                        PRTPointData.RTeisei1_FuyoP = iPoint 'D_URIF.D0205(売上ライトＰ訂正付与Ｐ)
                    Case "6"
                        PRTPointData.PKoushi_Kai = iKaisuu 'D_URIF.D0215(Ｐマスタ更新回数)
                        PRTPointData.PKoushi_FuyoP = iPoint 'なし
                    Case "7"
                        PRTPointData.RTeisei2_Kai = iKaisuu 'D_URIF.D0219(売上ライトＰ訂正回数)
                        PRTPointData.RTeisei2_FuyoP = iPoint 'D_URIF.D0217(売上ライトＰ訂正付与Ｐ)
                    Case "9"
                        PRTPointData.KShinki_Kai = iKaisuu 'なし
                End Select

                rs.MoveNext()
            End While
            rs.Close()
            rs = Nothing

            Return True

        Catch ex As Exception
            ERROR_MESSAGE("mod21SOKET_SEISAN", "TENKEN_REPORT_SYUKEI_POINT", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' 担当者集計処理
    ''' </summary>
    ''' <param name="oStrErr">ｴﾗｰﾒｯｾｰｼﾞ</param>
    ''' <param name="iSDay">処理日</param>
    ''' <param name="iEDay">Null・・・一営業日</param>
    '''                     <>Null・・・指定期間（未使用）</param>
    ''' <param name="iMODE">"0"売上金額のある物のみ
    '''                     "1"売上金額の無い物も</param>
    ''' <returns>処理結果</returns>
    Public Function TENKEN_REPORT_SYUKEI_TANTOU(ByRef oStrErr As String,
                                                ByRef iSDay As String, ByRef iEDay As String,
                                                ByRef iMODE As String) As Boolean

        ' Fills PRTTantouData with one entry per D0100 value and its summed D0420, sets
        ' PRTTantouMeisaiCount and returns True. On an exception the error goes to ERROR_MESSAGE,
        ' and the function returns the False set below.
        Try

            Dim iCmd As String

            ' Starts from a single blank element, so when no rows come back the array is not empty
            ' and the count of 0 marks it unused.
            ReDim PRTTantouData(0)
            Dim idx As Integer

            Dim rs As ADODB.Recordset

            TENKEN_REPORT_SYUKEI_TANTOU = False

            iCmd = ""
            iCmd = iCmd & "SELECT"
            iCmd = iCmd & "   D0100      As A0100"
            iCmd = iCmd & ",  SUM(D0420) As A0420"
            iCmd = iCmd & "  FROM D_URIF"
            If iEDay.Length = 0 Then
                iCmd = iCmd & " WHERE D0010 = " & GetDat_MkSql(iSDay, 1)
            Else
                iCmd = iCmd & " WHERE D0010 >= " & GetDat_MkSql(iSDay, 1)
                iCmd = iCmd & "   And D0010 <= " & GetDat_MkSql(iEDay, 1)
            End If
            ' Uses the same D0030 bound as the hourly query, but without the D0060 filter and with
            ' the D0080 and D0090 filters. There is no ORDER BY, so the order of staff rows is
            ' left to the database.
            iCmd = iCmd & "   AND D0030 <  10000" '0205
            iCmd = iCmd & "   AND D0080 = '0'" '0205
            iCmd = iCmd & "   AND D0090 =  0" 'TMS売上データではない
            iCmd = iCmd & " GROUP BY D0100"

            rs = MSTDB.Execute(iCmd)
            idx = 0
            While Not rs.EOF
                ReDim Preserve PRTTantouData(idx)
                If IsDBNull(rs.Fields("A0100").Value) Then
                    ' A NULL staff code is stored as 0 and is still looked up as code 0 below.
                    PRTTantouData(idx).TantouCode = 0
                Else
                    PRTTantouData(idx).TantouCode = CInt(rs.Fields("A0100").Value)
                End If
                If IsDBNull(rs.Fields("A0420").Value) Then
                    PRTTantouData(idx).Uriage = 0
                Else
                    PRTTantouData(idx).Uriage = CInt(rs.Fields("A0420").Value)
                End If
                ' When M_TANT_GET returns True, the name is read from M_TANT.D0020; otherwise the
                ' name is left empty, and the row is kept with its sales total.
                If M_TANT_GET(PRTTantouData(idx).TantouCode) Then
                    PRTTantouData(idx).TantouMei = M_TANT.D0020
                Else
                    PRTTantouData(idx).TantouMei = ""
                End If
                idx = idx + 1
                rs.MoveNext()
            End While
            ' idx equals the number of rows read, because it was advanced once per row.
            PRTTantouMeisaiCount = idx
            rs.Close()
            rs = Nothing

            Return True

        Catch ex As Exception
            ERROR_MESSAGE("mod21SOKET_SEISAN", "TENKEN_REPORT_SYUKEI_TANTOU", ex.Message)
        End Try
    End Function
End Module
