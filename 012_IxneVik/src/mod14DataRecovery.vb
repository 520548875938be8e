''' <summary>
''' Checks and repairs sales ledger data in one pass, running SQL directly on MSTDB and reusing the
''' shared recordset variables and the D_URIF and D_UMEX buffers. It first clears DM_KNJA rows whose
''' D0010 is 0. It then traces, without changing anything, each D_URIF header whose balance D0420
''' differs from the total of its D_UMEI amounts. Next it removes rows whose D0030 is 0 from D_URIF,
''' D_UMEI, D_UTRI and D_UNEB. Last, it finds D_UMEI lines that have no D_UMX2 amount, fills D_UMEX
''' from each line and its D_UTRI row, and passes it to D_UMX2_INS(1).
''' </summary>
Module mod14DataRecovery

    '
    '   手元現金の不一致を（金銭出納帳の手元現金で）修正した場合に、
    '   得意先での売上取消および再登録を行うと、計算残高は一致する
    '   しかしながら、金銭出納帳で手元現金を修正した場合とは
    '       上記以外にも、次ようなケースが考えられる
    '       不一致という事には気づいたが、当日だけでは一致しておらず、
    '       前日に遡って手元現金を修正した場合である
    '       D_UMX2 の有無に関わらず、「手元現金＝計算残高」の形となっている場合、
    '       D_UMX2 の有無に関わらず、対象となった全ての伝票を取消し、再登録するという処理を施したとしても、
    '       正しく修正された得意先台帳を作成することは不可能である
    '       2年遡ったとしても、
    '       遡った2年前の日付で残高計が正しく修正されえる可能性がないからである。
    '       したがって当該部分については、リカバリが必要となる
    '       まず、「伝票計＝台帳残高」の状態にする必要がある
    '

    Public Sub TENKEN_DATA_RECOVERY()

        Dim sSql          As String = ""
        Dim sWork         As String = ""
        Dim T0270         As Integer

        Try
            ' The empty Catch swallows any error from this delete, so a failing statement here
            ' does not stop the remaining steps.
            MSTDB.Execute("DELETE FROM DM_KNJA WHERE D0010=0")
        Catch ex As Exception
        End Try

        ' 2023年12月以降を対象としてみる
        ' D_URIF の計算残高が、D_UMEI の伝票計と異なる得意先台帳を抽出

        sWork = ""
        ' The inner query totals D0270 per key (D0010, D0020, D0030); that total, T0270, is
        ' compared with the header balance D0420 below.
        sWork = sWork & "SELECT D0010, D0020, D0030, Sum(D0270) AS T0270 " & _
                             "From D_UMEI " & _
                             "GROUP BY D0010, D0020, D0030"

        sSql = ""

        sSql = sSql & "SELECT D_URIF.D0010, D_URIF.D0020, D_URIF.D0025, D_URIF.D0030, D_URIF.D0420, C_UMEI.T0270"

        ' Because this is an inner join, a D_URIF header with no D_UMEI lines at all is never
        ' reported, even when its D0420 is nonzero.
        sSql = sSql & "  From D_URIF INNER Join" & _
            " (" & sWork & ") C_UMEI" & _
            " On (D_URIF.D0030 = C_UMEI.D0030) And (D_URIF.D0020 = C_UMEI.D0020) And (D_URIF.D0010 = C_UMEI.D0010)"

        ' D0010 is compared as text, so '20231201' > '20231200' is true and '20231130' is false;
        ' D0030 is limited to values below 10000.
        sSql = sSql & " Where D_URIF.D0010 > '20231200'" & _
                      " AND D_URIF.D0030 < 10000" & _
                      " AND C_UMEI.T0270 <> D_URIF.D0420"

        RS_D_URIF = MSTDB.Execute(sSql)
        With RS_D_URIF
            ' Each mismatch is only written to the trace; no table is updated in this loop.
            Do Until .EOF
                ' Null columns become "" or 0 so that the trace text below never has to
                ' concatenate a DBNull.
                If IsDBNull(.Fields!D0010.Value) Then
                    D_URIF.D0010 = ""
                Else
                    D_URIF.D0010 = .Fields!D0010.Value
                End If
                If IsDBNull(.Fields!D0020.Value) Then
                    D_URIF.D0020 = 0
                Else
                    D_URIF.D0020 = .Fields!D0020.Value
                End If
                If IsDBNull(.Fields!D0030.Value) Then
                    D_URIF.D0030 = 0
                Else
                    D_URIF.D0030 = .Fields!D0030.Value
                End If
                If IsDBNull(.Fields!D0420.Value) Then
                    D_URIF.D0420 = 0
                Else
                    D_URIF.D0420 = .Fields!D0420.Value
                End If

                If IsDBNull(.Fields!T0270.Value) Then
                    T0270 = 0
                Else
                    T0270 = .Fields!T0270.Value
                End If

                ' For example, a header with D0420 = 5000 whose lines sum to 4800 is traced with
                ' 5000 and 4800 as its last two values.
                TraceOut("RECOVERY 01 (" & D_URIF.D0010 & "," & D_URIF.D0020 & "," & D_URIF.D0030 & "," & D_URIF.D0420 & "," & T0270 & ")", 0)
                .MoveNext()
            Loop
            ' The recordset is closed here because RS_D_URIF is reused for the count query that
            ' follows.
            .Close()
        End With


        ' 今後のために D_URIF、D_UMEI、D_UTRI、D_UNEB での CUSCODE = 0 を削除
        RS_D_URIF = MSTDB.Execute("SELECT COUNT(*) AS KENSU FROM D_URIF WHERE D0030 = 0")
        ' The count only decides whether the DELETE and its trace run at all; the same
        ' count-then-delete pattern repeats for each of the four tables.
        If RS_D_URIF.Fields!KENSU.Value > 0 Then
            TraceOut("DELETE FROM D_URIF WHERE D0030 = 0", 0)
            MSTDB.Execute("DELETE FROM D_URIF WHERE D0030 = 0")
        End If
        RS_D_URIF.Close()

        RS_D_UMEI = MSTDB.Execute("SELECT COUNT(*) AS KENSU FROM D_UMEI WHERE D0030 = 0")
        If RS_D_UMEI.Fields!KENSU.Value > 0 Then
            TraceOut("DELETE FROM D_UMEI WHERE D0030 = 0", 0)
            MSTDB.Execute("DELETE FROM D_UMEI WHERE D0030 = 0")
        End If
        RS_D_UMEI.Close()

        RS_D_UTRI = MSTDB.Execute("SELECT COUNT(*) AS KENSU FROM D_UTRI WHERE D0030 = 0")
        If RS_D_UTRI.Fields!KENSU.Value > 0 Then
            TraceOut("DELETE FROM D_UTRI WHERE D0030 = 0", 0)
            MSTDB.Execute("DELETE FROM D_UTRI WHERE D0030 = 0")
        End If
        RS_D_UTRI.Close()

        RS_D_UNEB = MSTDB.Execute("SELECT COUNT(*) AS KENSU FROM D_UNEB WHERE D0030 = 0")
        If RS_D_UNEB.Fields!KENSU.Value > 0 Then
            TraceOut("DELETE FROM D_UNEB WHERE D0030 = 0", 0)
            MSTDB.Execute("DELETE FROM D_UNEB WHERE D0030 = 0")
        End If
        RS_D_UNEB.Close()

        ' D_UMX2 が作成されなかった不具合のリカバリ
        '
        sSql = "SELECT"
        sSql = sSql & " D_URIF.D0010 AS T0010"
        sSql = sSql & ",D_URIF.D0020 AS T0020"
        sSql = sSql & ",D_URIF.D0025 AS T0025"
        sSql = sSql & ",D_URIF.D0030 AS T0030"
        sSql = sSql & ",D_UMEI.D0040 AS T0040"
        sSql = sSql & ",D_UMEI.D0080 AS T0080"
        sSql = sSql & ",D_UMEI.D0270 AS T0270"
        sSql = sSql & ",D_UMEI.D1010 AS T1010"
        sSql = sSql & ",D_UMEI.D1020 AS T1020"
        sSql = sSql & ",D_UMEI.D1150 AS T1150"
        sSql = sSql & ",D_UMEI.D1210 AS T1210"
        sSql = sSql & ",D_UMEI.D1220 AS T1220"

        ' Each D_URIF header is joined to its D_UMEI lines on the three-part key, and D_UMX2 is
        ' then left-joined on that key plus D0040.
        sSql = sSql & " FROM(D_URIF INNER JOIN D_UMEI" & _
        " On (D_URIF.D0030 = D_UMEI.D0030) And (D_URIF.D0020 = D_UMEI.D0020) And (D_URIF.D0010 = D_UMEI.D0010))"
        sSql = sSql & " LEFT JOIN (SELECT D_UMX2.D0010, D_UMX2.D0020, D_UMX2.D0030, D_UMX2.D0040, D_UMX2.D0100 FROM D_UMX2) C_UMX2" & _
        " On (D_UMEI.D0040 = C_UMX2.D0040) And (D_UMEI.D0030 = C_UMX2.D0030) And (D_UMEI.D0020 = C_UMX2.D0020) And (D_UMEI.D0010 = C_UMX2.D0010)"
        ' Only headers after '20220101' (compared as text) are included, with D0030 not 88888,
        ' D0080 '0' and D0090 0; lines whose D0270 is 0 are left out.
        sSql = sSql & " WHERE D_URIF.D0010 > '20220101'"
        sSql = sSql & "   AND D_URIF.D0030 <> 88888"
        sSql = sSql & "   AND D_URIF.D0080 = '0'"
        sSql = sSql & "   AND D_URIF.D0090 =  0"
        sSql = sSql & "   AND D_UMEI.D0270 <> 0"
        ' After the left join, D0100 is Null both when no D_UMX2 row matches the four keys and
        ' when the matching row holds a null D0100, so both cases are recovered.
        sSql = sSql & "   AND C_UMX2.D0100 Is Null"

        RS_D_UMEI = MSTDB.Execute(sSql)
        With RS_D_UMEI
            Do Until .EOF

                ' This banner is traced once for each recovered line, not once per run.
                TraceOut("■■■■■　D_UMX2 が作成されなかった不具合のリカバリ　■■■■■", 0)

                ' Columns are read through their T aliases from the query; each null becomes "" or
                ' 0.
                If IsDBNull(.Fields!T0010.Value) Then
                    D_UMEX.D0010 = ""
                Else
                    D_UMEX.D0010 = .Fields!T0010.Value
                End If
                If IsDBNull(.Fields!T0020.Value) Then
                    D_UMEX.D0020 = 0
                Else
                    D_UMEX.D0020 = .Fields!T0020.Value
                End If

                If IsDBNull(.Fields!T0025.Value) Then
                    D_UMEX.D0025 = 0
                Else
                    D_UMEX.D0025 = .Fields!T0025.Value
                End If

                If IsDBNull(.Fields!T0030.Value) Then
                    D_UMEX.D0030 = 0
                Else
                    D_UMEX.D0030 = .Fields!T0030.Value
                End If
                If IsDBNull(.Fields!T0040.Value) Then
                    D_UMEX.D0040 = 0
                Else
                    D_UMEX.D0040 = .Fields!T0040.Value
                End If

                ' D0060 is taken from D_UMEI.D1220 and is copied again into D0170 further down.
                If IsDBNull(.Fields!T1220.Value) Then
                    D_UMEX.D0060 = 0
                Else
                    D_UMEX.D0060 = .Fields!T1220.Value
                End If

                ' 2. 品名(D0070) （品区分フォームの名称1）
                '    品名を：　[D_UMEI].[D1150] を設定する
                If IsDBNull(.Fields!T1150.Value) Then
                    D_UMEX.D0070 = ""
                Else
                    D_UMEX.D0070 = .Fields!T1150.Value
                End If
                ' When D0060 is 1 and no name was found, "X" is stored so that this kind of line
                ' is never left with an empty name.
                If D_UMEX.D0060 = 1 Then '商品の場合
                    If D_UMEX.D0070 = "" Then
                        D_UMEX.D0070 = "X"
                    End If
                End If

                ' 3. 残高区分(D0080)
                '   D_UMEIのものはすべて残高のはず
                D_UMEX.D0080 = "1"

                ' 4. サーバー区分(D0090)
                If IsDBNull(.Fields!T1210.Value) Then
                    D_UMEX.D0090 = 0
                Else
                    D_UMEX.D0090 = .Fields!T1210.Value
                End If

                '     伝票金額(D0100) 
                '   D_UMEIの金額
                If IsDBNull(.Fields!T0270.Value) Then
                    ' D0100 carries the line amount D0270, and its sign drives the D0130 flag
                    ' below.
                    D_UMEX.D0100 = 0
                Else
                    D_UMEX.D0100 = .Fields!T0270.Value
                End If

                '
                '   8.個数(D0110)      D_UMEI.D0080
                If IsDBNull(.Fields!T0080.Value) Then
                    D_UMEX.D0110 = 0
                Else
                    D_UMEX.D0110 = .Fields!T0080.Value
                End If

                ' 9.単価(D0120)      
                D_UMEX.D0120 = 0         ' 取り敢えず、一律0を設定

                '   10.返品区分(D0130) D_UMEI.D0270 が0未満なら'1'以外なら'0'
                If D_UMEX.D0100 < 0 Then
                    ' A negative amount sets "1": -300 gives "1", while 300, or a null amount read
                    ' as 0, gives "0".
                    D_UMEX.D0130 = "1"
                Else
                    D_UMEX.D0130 = "0"
                End If

                ' 11.計量条件(D0140) 
                D_UMEX.D0140 = ""

                ' 12.単位(D0150)     
                If IsDBNull(.Fields!T1010.Value) Then
                    D_UMEX.D0150 = 0
                Else
                    D_UMEX.D0150 = .Fields!T1010.Value
                End If

                ' 13.課税区分(D0160) 
                If IsDBNull(.Fields!T1020.Value) Then
                    D_UMEX.D0160 = 0
                Else
                    D_UMEX.D0160 = .Fields!T1020.Value
                End If

                ' 15.分類コード(D0170)
                D_UMEX.D0170 = D_UMEX.D0060

                ' 直接的に担当者である

                D_UMEX.D0050 = 1

                ' D0050 starts at 1 and is replaced only when a D_UTRI row exists for the same
                ' key; it then becomes that row's D0040, or 0 if that value is null. Only the
                ' first row is read.
                sSql = ""
                sSql = sSql & "SELECT * FROM D_UTRI"
                ' Single quotes in D0010 are doubled so that the text literal stays valid, while
                ' D0020 and D0030 are inserted as bare numbers.
                sSql = sSql & " WHERE (D0010 = '" & Replace(D_UMEX.D0010, "'", "''") & "')"
                sSql = sSql & "   AND (D0020 =  " & D_UMEX.D0020 & " )"
                sSql = sSql & "   AND (D0030 =  " & D_UMEX.D0030 & " )"

                RS_D_UTRI = MSTDB.Execute(sSql)
                ' This nested With points the leading dots at RS_D_UTRI; after End With they refer
                ' again to RS_D_UMEI, which .MoveNext below depends on.
                With RS_D_UTRI
                    If Not .EOF Then
                        If IsDBNull(.Fields!D0040.Value) Then
                            D_UMEX.D0050 = 0
                        Else
                            D_UMEX.D0050 = CStr(RS_D_UTRI.Fields!D0040.Value)
                        End If
                    End If
                End With
                RS_D_UTRI.Close()
                ' A zero amount, including a null amount read as 0, skips the D_UMX2 call
                ' entirely.
                If D_UMEX.D0100 = 0 Then
                    '再計算で「残高請求額 = 0」は、D_UMX2は不要となる
                Else
                    ' D_UMEX is fully filled before this call. A True result adds an error-message
                    ' entry naming the key, and a False result adds nothing.
                    If (D_UMX2_INS(1)) Then
                        S_ERRMSG_INS("" & _
                            "D_UMX2 未作成のリカバリ：" & " 00010=" & D_UMEX.D0010 & _
                            " D0020=" & D_UMEX.D0020 & _
                            " D0030=" & D_UMEX.D0030 & _
                            " D0040=" & D_UMEX.D0040)
                    End If
                End If
                ' This advances the outer RS_D_UMEI cursor, not RS_D_UTRI, which was already
                ' closed above.
                .MoveNext()
            Loop
            ' The outer recordset is closed once every line without a D_UMX2 row has been handled.
            .Close()
        End With

    End Sub
End Module
