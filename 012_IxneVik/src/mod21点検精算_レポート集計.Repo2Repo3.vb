' Builds the data for a settlement check report. It runs grouped SQL sums against D_UMX2 (aliased
' D_UMEX) through MSTDB and copies each result row into the module-level arrays PRTBukeData or
' PRTHokeData. Flags in M_SYSF_TB decide whether each function runs and which query shape it uses,
' and every query filters D0010 by one day or an inclusive day range. Each function first resets
' its meisai count and sets it again only after reading every row, so callers must use that count,
' not the array length, as the number of valid entries. REPO2 sums by department, and REPO3 sums
' by department and insurance kind.
Partial Module mod21点検精算_レポート集計

    '========================================================================================
    '   点検精算レポート出力処理
    '           (レポート出力に関わる機能)
    '========================================================================================

    '----------------------------------------------------------------------------------------
    '   点検精算レポート集計処理
    '           (D_UMEX= W,Dテーブル売上取り消しを集計 )
    '                  作成とは違う集計)
    '       引き数        iSDay       :   抽出期間開始年月日
    '                     iEDay       :   抽出期間終了年月日
    '                     iPosNo      :   抽出ID 
    '                     iKKai       :   抽出精算回数 
    '                                  （900を指定すると窓口精算後の売上取消を集計)  
    '       戻り値        True        :   作成終了
    '                     False       :   作成エラー
    '
    '   （部門別、顧客別集計）
    Public Function TENKEN_REPORT_SYUKEI_KAIKEI_REPO2(ByRef iSDay As String, ByRef iEDay As String, ByRef iPosNo As String, ByRef iKKai As String) As Boolean

        Dim sMsgID As String

        ' The result starts as False and becomes True only at the end of the Try block. A
        ' non-numeric iPosNo or iKKai, a database error, or more than 32767 rows therefore returns
        ' False, and the empty Catch shows no message.
        TENKEN_REPORT_SYUKEI_KAIKEI_REPO2 = False

        sMsgID = ""
        Try
            Dim sBmn As String = ""
            ' When entry 142 PARA3 is "1" the department column is D0170, otherwise D0060. sBmn is
            ' spliced into SELECT, JOIN, GROUP BY and ORDER BY, so all four clauses refer to the
            ' same column.
            If M_SYSF_TB(142).PARA3 = "1" Then
                sBmn = "D0170"
            Else
                sBmn = "D0060"
            End If

            ' The count is reset before the flag test. When entry 140 PARA3 is "2" no query runs,
            ' the function still returns True, and callers see zero rows.
            PRTBukeMeisaiCount = 0
            ' PARA3 "0" groups by the D0080 code. Any other value except "2" groups by customer
            ' code D0050 with names from M_TORI.
            If M_SYSF_TB(140).PARA3 <> "2" Then
                'レコードセットオブジェクトを生成

                If M_SYSF_TB(140).PARA3 = "0" Then
                    'Ｗテーブル読込み SQL文の作成
                    sMsgID = ""
                    sMsgID = sMsgID & "SELECT"
                    sMsgID = sMsgID & "  D_UMEX.D0080      AS T0080"
                    sMsgID = sMsgID & ", D_UMEX." & sBmn & "      AS T0060"     '部門
                    sMsgID = sMsgID & ", M_BUMN.D0030      AS T0065"
                    ' T0090 is selected only when entry 139 PARA1 is "1". The loop reads T0090
                    ' under the same test, because Fields("T0090") would fail if the column were
                    ' absent.
                    If (M_SYSF_TB(139).PARA1 = "1") Then
                        sMsgID = sMsgID & ", D_UMEX.D0090      AS T0090"
                    End If
                    sMsgID = sMsgID & ", SUM(D_UMEX.D0100) As T0100"
                    ' The INNER JOIN drops rows whose department code has no M_BUMN row, so their
                    ' amounts are not summed.
                    sMsgID = sMsgID & " FROM D_UMX2 AS D_UMEX INNER Join M_BUMN On D_UMEX." & sBmn & " = M_BUMN.D0010"

                    ' An empty end day, or an end day equal to the start day, gives a single "="
                    ' condition on D0010. Otherwise the range is inclusive at both ends, built
                    ' from two GetDat_MkSql literals.
                    If iEDay.Length = 0 Or iSDay = iEDay Then
                        sMsgID = sMsgID & " WHERE D_UMEX.D0010 =  " & GetDat_MkSql(iSDay, 1)
                    Else
                        sMsgID = sMsgID & " WHERE D_UMEX.D0010 >= " & GetDat_MkSql(iSDay, 1)
                        sMsgID = sMsgID & " AND   D_UMEX.D0010 <= " & GetDat_MkSql(iEDay, 1)
                    End If
                    If iPosNo <> "" Then
                        ' CLng throws on non-numeric text, which ends the function with False.
                        sMsgID = sMsgID & " AND D_UMEX.D0020 = " & CLng(iPosNo)
                    End If
                    If iKKai <> "" Then
                        sMsgID = sMsgID & " AND D_UMEX.D0025 = " & CLng(iKKai)
                    End If

                    ' D0020 and D0025 join the grouping only when the WHERE clause already fixes
                    ' them to one value. They therefore never split a group into more rows.
                    sMsgID = sMsgID & " GROUP BY D_UMEX.D0080, D_UMEX." & sBmn & ", M_BUMN.D0030"
                    If iPosNo = "" Then
                        If iKKai = "" Then
                            sMsgID = sMsgID & ""
                        Else
                            sMsgID = sMsgID & ", D_UMEX.D0025"
                        End If
                    Else
                        If iKKai = "" Then
                            sMsgID = sMsgID & ", D_UMEX.D0020"

                        Else
                            sMsgID = sMsgID & ", D_UMEX.D0020, D_UMEX.D0025"
                        End If
                    End If
                    If (M_SYSF_TB(139).PARA1 = "1") Then
                        sMsgID = sMsgID & ", D_UMEX.D0090"
                    End If
                    sMsgID = sMsgID & ", M_BUMN.D0030"
                    sMsgID = sMsgID & " ORDER BY D_UMEX.D0080, D_UMEX." & sBmn
                Else
                    'Ｗテーブル読込み SQL文の作成
                    sMsgID = ""
                    sMsgID = sMsgID & "SELECT"
                    sMsgID = sMsgID & "  D_UMEX.D0050      AS T0050"                  '取引先コード
                    sMsgID = sMsgID & ", M_TORI.D0020      AS T0055"                  '取引先名
                    sMsgID = sMsgID & ", D_UMEX." & sBmn & "      AS T0060"         '部門
                    sMsgID = sMsgID & ", M_BUMN.D0030      AS T0065"                  '部門名
                    If (M_SYSF_TB(139).PARA1 = "1") Then
                        sMsgID = sMsgID & ", D_UMEX.D0090      AS T0090"
                    End If
                    sMsgID = sMsgID & ", SUM(D_UMEX.D0100) As T0100"               '金額
                    sMsgID = sMsgID & " FROM((D_UMX2 AS D_UMEX"
                    ' M_TORI is inner-joined, so rows without a matching customer are dropped.
                    ' M_BUMN is left-joined, so a missing department keeps the row with a Null
                    ' name, which the loop stores as "".
                    sMsgID = sMsgID & " INNER JOIN M_TORI On D_UMEX.D0050 = M_TORI.D0010) LEFT JOIN M_BUMN On D_UMEX." & sBmn & " = M_BUMN.D0010"
                    ' D_URIF is matched on the D0010, D0020 and D0030 keys. The conditions below
                    ' keep only rows whose matching D_URIF row has D0080 '0' and D0090 0.
                    sMsgID = sMsgID & ") INNER JOIN D_URIF ON (D_UMEX.D0030 = D_URIF.D0030) AND (D_UMEX.D0020 = D_URIF.D0020) AND (D_UMEX.D0010 = D_URIF.D0010)"

                    If iEDay.Length = 0 Or iSDay = iEDay Then
                        sMsgID = sMsgID & " WHERE D_UMEX.D0010 =  " & GetDat_MkSql(iSDay, 1)
                    Else
                        sMsgID = sMsgID & " WHERE D_UMEX.D0010 >= " & GetDat_MkSql(iSDay, 1)
                        sMsgID = sMsgID & " AND   D_UMEX.D0010 <= " & GetDat_MkSql(iEDay, 1)
                    End If
                    sMsgID = sMsgID & " AND D_URIF.D0080 = '0'"
                    sMsgID = sMsgID & " AND D_URIF.D0090 =  0"
                    If iPosNo <> "" Then
                        sMsgID = sMsgID & " AND D_UMEX.D0020 = " & CLng(iPosNo)
                    End If
                    If iKKai <> "" Then
                        sMsgID = sMsgID & " AND D_UMEX.D0025 = " & CLng(iKKai)
                    End If

                    sMsgID = sMsgID & " GROUP BY D_UMEX.D0050, D_UMEX." & sBmn
                    If iPosNo = "" Then
                        If iKKai = "" Then
                            sMsgID = sMsgID & ""
                        Else
                            sMsgID = sMsgID & ", D_UMEX.D0025"
                        End If
                    Else
                        If iKKai = "" Then
                            sMsgID = sMsgID & ", D_UMEX.D0020"
                        Else
                            sMsgID = sMsgID & ", D_UMEX.D0020, D_UMEX.D0025"
                        End If
                    End If
                    If (M_SYSF_TB(139).PARA1 = "1") Then
                        sMsgID = sMsgID & ", D_UMEX.D0090"
                    End If
                    sMsgID = sMsgID & ", M_TORI.D0020, M_BUMN.D0030"
                End If

                ' The recordset goes into the shared RS_D_UMEX, which REPO3 also reuses. It is
                ' closed after the loop.
                RS_D_UMEX = MSTDB.Execute(sMsgID)
                ' The index is a Short, so a 32768th row overflows and the function returns False.
                Dim sPdtCount As Short = 0     'SQL文の取引先マスタ読込みデータを退避するインデックス
                With RS_D_UMEX
                    Do Until .EOF = True
                        '商品配列をマスタの該当商品の件数だけ拡張
                        ReDim Preserve PRTBukeData(sPdtCount)

                        If M_SYSF_TB(140).PARA3 = "0" Then
                            '取引先コード,取引先名
                            If IsDBNull(.Fields("T0080").Value) Then
                                PRTBukeData(sPdtCount).Tori = 0
                            Else
                                PRTBukeData(sPdtCount).Tori = .Fields("T0080").Value
                            End If

                            ' Only codes 0 and 1 receive a name here. Other D0080 values leave
                            ' ToriNm unassigned by this loop.
                            If PRTBukeData(sPdtCount).Tori = 0 Then
                                PRTBukeData(sPdtCount).ToriNm = "窓口支払"
                            ElseIf PRTBukeData(sPdtCount).Tori = 1 Then
                                PRTBukeData(sPdtCount).ToriNm = "未収・売掛"
                            End If

                        Else
                            '取引先コード,取引先名
                            If IsDBNull(.Fields("T0050").Value) Then
                                PRTBukeData(sPdtCount).Tori = 0
                            Else
                                PRTBukeData(sPdtCount).Tori = .Fields("T0050").Value
                            End If

                            If IsDBNull(.Fields("T0055").Value) Then
                                PRTBukeData(sPdtCount).ToriNm = ""
                            Else
                                PRTBukeData(sPdtCount).ToriNm = .Fields("T0055").Value
                            End If
                        End If

                        '部門
                        If IsDBNull(.Fields("T0060").Value) Then
                            PRTBukeData(sPdtCount).Bmn = 0
                        Else
                            PRTBukeData(sPdtCount).Bmn = .Fields("T0060").Value
                        End If

                        '部門名
                        If IsDBNull(.Fields("T0065").Value) Then
                            PRTBukeData(sPdtCount).BmnNm = ""
                        Else
                            PRTBukeData(sPdtCount).BmnNm = .Fields("T0065").Value
                        End If

                        '集計額
                        If IsDBNull(.Fields("T0100").Value) Then
                            PRTBukeData(sPdtCount).Kin = 0
                        Else
                            PRTBukeData(sPdtCount).Kin = .Fields("T0100").Value
                        End If

                        '部門（部門名)
                        If PRTBukeData(sPdtCount).Bmn = 999 Then
                            PRTBukeData(sPdtCount).BmnNm = "未収金回収(過去)"
                        End If

                        If M_SYSF_TB(139).PARA1 = "1" Then
                            If IsDBNull(.Fields("T0090").Value) Then
                                PRTBukeData(sPdtCount).Kako = 0
                            Else
                                PRTBukeData(sPdtCount).Kako = CStr(.Fields("T0090").Value)
                            End If
                        End If

                        sPdtCount = sPdtCount + 1
                        .MoveNext()
                    Loop
                    '終了処理
                    .Close()

                    ' The count is published only after the whole loop. If an exception occurs
                    ' midway, the count stays at the 0 set earlier even though the array is partly
                    ' filled.
                    PRTBukeMeisaiCount = sPdtCount
                End With

            End If

            TENKEN_REPORT_SYUKEI_KAIKEI_REPO2 = True

        Catch ex As Exception
        End Try

    End Function
    '----------------------------------------------------------------------------------------
    '   点検精算レポート集計処理
    '           (D_UMEX= W,Dテーブル売上取り消しを集計 )
    '          ※作成・印刷時と集計方法が違う
    '       引き数         iSDay       :   抽出期間開始年月日
    '                     iEDay       :   抽出期間終了年月日
    '       戻り値        True        :   作成終了
    '                     False       :   作成エラー
    '
    '  （保険,自費集計）
    Public Function TENKEN_REPORT_SYUKEI_KAIKEI_REPO3(ByRef iSDay As String, ByRef iEDay As String) As Boolean

        ' As in REPO2, the result starts as False. Here the Catch passes the exception text to
        ' ERROR_MESSAGE before returning False.
        TENKEN_REPORT_SYUKEI_KAIKEI_REPO3 = False

        Try

            Dim SQLTXT As String = ""

            ' If PARA4 is any value other than "0" or "1", no query runs and the function returns
            ' True with PRTHokeMeisaiCount left at 0.
            PRTHokeMeisaiCount = 0

            '   保険・自費 / 1:全体表示 2:表示しない
            If M_SYSF_TB(140).PARA4 = "0" Or M_SYSF_TB(140).PARA4 = "1" Then

                ' PARA4 "1" groups by customer through an inner join to M_TORI. "0" groups by the
                ' D0080 code without any join, so no master data can drop rows.
                If M_SYSF_TB(140).PARA4 = "1" Then
                    'Ｗテーブル読込み SQL文の作成
                    SQLTXT = ""
                    SQLTXT = SQLTXT & "SELECT"
                    SQLTXT = SQLTXT & "  D_UMEX.D0050      AS T0050"                  '取引先コード
                    SQLTXT = SQLTXT & ", M_TORI.D0020      AS T0055"                  '取引先名
                    ' The department column is always D0060 here, unlike REPO2's switchable sBmn.
                    SQLTXT = SQLTXT & ", D_UMEX.D0060      AS T0060"                  '部門
                    SQLTXT = SQLTXT & ", D_UMEX.D0070      AS T0070"                  '保険種別
                    SQLTXT = SQLTXT & ", SUM(D_UMEX.D0100) As T0100"               '金額
                    SQLTXT = SQLTXT & " FROM(D_UMX2 AS D_UMEX INNER JOIN M_TORI On D_UMEX.D0050 = M_TORI.D0010)"

                    If iEDay.Length = 0 Or iSDay = iEDay Then
                        SQLTXT = SQLTXT & " WHERE D_UMEX.D0010 =  " & GetDat_MkSql(iSDay, 1)
                    Else
                        SQLTXT = SQLTXT & " WHERE D_UMEX.D0010 >= " & GetDat_MkSql(iSDay, 1)
                        SQLTXT = SQLTXT & "   AND D_UMEX.D0010 <= " & GetDat_MkSql(iEDay, 1)
                    End If
                    ' Only department codes up to 3 are summed, which matches the three cases
                    ' named in the loop. The query has no POS or settlement-count filter, only the
                    ' day condition.
                    SQLTXT = SQLTXT & "   AND D_UMEX.D0060 <= 3"
                    ' D0070 is grouped for every department. A department 2 or 3 total can
                    ' therefore arrive as several rows, one per D0070 value, all carrying the same
                    ' fixed name.
                    SQLTXT = SQLTXT & " GROUP BY D_UMEX.D0050, M_TORI.D0020, D_UMEX.D0060, D_UMEX.D0070"

                Else
                    'Ｗテーブル読込み SQL文の作成
                    SQLTXT = ""
                    SQLTXT = SQLTXT & "SELECT"
                    SQLTXT = SQLTXT & "  D_UMEX.D0080      AS T0080"
                    SQLTXT = SQLTXT & ", D_UMEX.D0060      AS T0060"                  '部門
                    SQLTXT = SQLTXT & ", D_UMEX.D0070      AS T0070"                  '保険種別
                    SQLTXT = SQLTXT & ", SUM(D_UMEX.D0100) As T0100"               '金額
                    SQLTXT = SQLTXT & " FROM D_UMX2 AS D_UMEX"

                    If iEDay.Length = 0 Or iSDay = iEDay Then
                        SQLTXT = SQLTXT & " WHERE D_UMEX.D0010 =  " & GetDat_MkSql(iSDay, 1)
                    Else
                        SQLTXT = SQLTXT & " WHERE D_UMEX.D0010 >= " & GetDat_MkSql(iSDay, 1)
                        SQLTXT = SQLTXT & "   AND D_UMEX.D0010 <= " & GetDat_MkSql(iEDay, 1)
                    End If
                    SQLTXT = SQLTXT & "   AND D_UMEX.D0060 <= 3"
                    SQLTXT = SQLTXT & " GROUP BY D_UMEX.D0080, D_UMEX.D0060, D_UMEX.D0070"

                End If

                'レコードセットオブジェクトを生成
                RS_D_UMEX = MSTDB.Execute(SQLTXT)

                Dim sPdtCount As Short = 0     'SQL文のセットデータを退避するインデックス
                With RS_D_UMEX
                    Do Until .EOF = True
                        '商品配列をマスタの該当商品の件数だけ拡張
                        ReDim Preserve PRTHokeData(sPdtCount)

                        If M_SYSF_TB(140).PARA4 = "1" Then
                            '取引先コード,取引先名
                            If IsDBNull(.Fields("T0050").Value) Then
                                PRTHokeData(sPdtCount).Tori = 0
                            Else
                                PRTHokeData(sPdtCount).Tori = .Fields("T0050").Value
                            End If
                            If IsDBNull(.Fields("T0055").Value) Then
                                PRTHokeData(sPdtCount).ToriNm = ""
                            Else
                                PRTHokeData(sPdtCount).ToriNm = .Fields("T0055").Value
                            End If
                        Else
                            '取引先コード,取引先名
                            If IsDBNull(.Fields("T0080").Value) Then
                                PRTHokeData(sPdtCount).Tori = 0
                            Else
                                PRTHokeData(sPdtCount).Tori = .Fields("T0080").Value
                            End If
                            If PRTHokeData(sPdtCount).Tori = 0 Then
                                PRTHokeData(sPdtCount).ToriNm = "窓口支払"
                            ElseIf PRTHokeData(sPdtCount).Tori = 1 Then
                                PRTHokeData(sPdtCount).ToriNm = "未収・売掛"
                            End If
                        End If

                        '部門
                        If IsDBNull(.Fields("T0060").Value) Then
                            PRTHokeData(sPdtCount).Bumon = 0
                        Else
                            ' The value goes through CStr then CInt. A non-numeric value throws
                            ' and ends the function through the Catch.
                            PRTHokeData(sPdtCount).Bumon = CInt(CStr(.Fields("T0060").Value))
                        End If
                        '保険種別
                        Select Case PRTHokeData(sPdtCount).Bumon
                            Case Is = 1
                                If IsDBNull(.Fields("T0070").Value) Then
                                    PRTHokeData(sPdtCount).Hoke = CStr(0)
                                Else
                                    PRTHokeData(sPdtCount).Hoke = .Fields("T0070").Value
                                End If
                                PRTHokeData(sPdtCount).HokeNm = 保険種別(PRTHokeData(sPdtCount).Hoke)
                            Case Is = 2
                                PRTHokeData(sPdtCount).HokeNm = "自費"
                            Case Is = 3
                                PRTHokeData(sPdtCount).HokeNm = "介護"
                        End Select
                        '集計額
                        If IsDBNull(.Fields("T0100").Value) Then
                            PRTHokeData(sPdtCount).Kin = 0
                        Else
                            PRTHokeData(sPdtCount).Kin = .Fields("T0100").Value
                        End If
                        ' This works like REPO2: the array grows by one row at a time, and
                        ' PRTHokeMeisaiCount is set only after the loop has read every row.
                        sPdtCount = sPdtCount + 1
                        .MoveNext()
                    Loop
                    '終了処理
                    .Close()

                    PRTHokeMeisaiCount = sPdtCount
                End With

            End If

            TENKEN_REPORT_SYUKEI_KAIKEI_REPO3 = True

        Catch ex As Exception
            ERROR_MESSAGE("", "", ex.Message)
        End Try

    End Function

End Module
