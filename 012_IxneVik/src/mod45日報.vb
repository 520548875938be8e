''' <summary>
''' Maintains two tables over the shared MSTDB connection: M_SWAK, which maps kind, code and
''' department keys to names and account labels, and D_NIPO, the daily report rows. The routines
''' pass records through module-wide globals rather than parameters. A caller puts the key fields
''' into M_SWAK or D_NIPO, calls a GET, INS, UPD or DEL routine, and reads the filled record back,
''' while bulk routines work on the arrays M_SWAK_TB and D_NIPO_TB with their counts M_SWAK_CNT and
''' D_NIPO_COUNT. M_SWAK_TB_SAKUSEI builds the whole mapping array, checking stored rows through
''' M_SWAK_GET, and M_SWAK_ALLUPD swaps it into the table in one transaction. W_NIPO_ASSYUKU merges
''' D_NIPO_TB through the W_NIPO work table, and D_NIPO_INSALL then replaces one day's rows in
''' D_NIPO, optionally passing the same statements to MySQL_SQL_SET.
''' </summary>
Module mod45日報
    ''' <summary>
    ''' Fills the global M_SWAK from the row whose D0010, D0020 and D0030 match the values the
    ''' caller already put in M_SWAK. With no such row, it builds default names from the kind in
    ''' D0010 instead. The return value does not say whether a row was found. With KUBUN empty it is
    ''' True except for kinds 3 and 4 without a row and for errors. With any other KUBUN it is True
    ''' only when D0150 is "1", which needs a stored row because the no-row branch blanks D0150.
    ''' HENPIN = 1 adds 返金 to generated sales names.
    ''' </summary>
    Function M_SWAK_GET(Optional KUBUN As String = "", Optional HENPIN As Integer = 0) As Boolean

        ' Kinds 3 and 4 without a stored row leave through Exit Function, so this early default is
        ' what they return.
        M_SWAK_GET = False

        Try

            Dim SQL As String = ""
            SQL = SQL & "SELECT * FROM M_SWAK"
            ' The three key values are concatenated into the WHERE clause unquoted, as numbers.
            ' They come from M_SWAK, not from parameters, so M_SWAK's key must be set before the
            ' call.
            SQL = SQL & " WHERE D0010 = " & M_SWAK.D0010
            SQL = SQL & "   AND D0020 = " & M_SWAK.D0020
            SQL = SQL & "   AND D0030 = " & M_SWAK.D0030
            ' RS_M_SWAK is a module-level recordset also used by M_SWAK_GETALL. It is closed and
            ' released at the end of this routine, except on the kind 3 and 4 exit, which closes
            ' it but does not set it to Nothing.
            RS_M_SWAK = MSTDB.Execute(SQL)

            With RS_M_SWAK

                ' EOF right after the query means no mapping row exists for this key, so defaults
                ' are built instead of loaded.
                If .EOF = True Then

                    ' Every non-key field except D0160 is blanked first, so nothing from an
                    ' earlier lookup survives. D0160 is set only by some branches below; otherwise
                    ' M_SWAK keeps the D0160 it already held.
                    M_SWAK.D0040 = 0        'K-CODE
                    M_SWAK.D0050 = 0        'BG-CODE
                    M_SWAK.D0060 = 0        'B-CODE
                    M_SWAK.D0070 = ""       'TK-NAME
                    M_SWAK.D0080 = ""       'BG-NAME
                    M_SWAK.D0090 = ""       '貸借(貸方)
                    M_SWAK.D0095 = ""       '貸方科目名称１
                    M_SWAK.D0100 = ""       '貸方科目名称２
                    M_SWAK.D0105 = ""       '貸方科目名称３
                    M_SWAK.D0110 = ""       '貸借(貸方)
                    M_SWAK.D0115 = ""       '貸方科目名称１
                    M_SWAK.D0120 = ""       '貸方科目名称２
                    M_SWAK.D0125 = ""       '貸方科目名称３
                    M_SWAK.D0130 = ""       '入金、出金
                    M_SWAK.D0140 = ""       '仕訳データ作成時
                    M_SWAK.D0150 = ""       '日定作成時
                    ' The kind decides which defaults are filled. Kinds 2, 20 and any unlisted
                    ' kind leave most fields blank.
                    Select Case M_SWAK.D0010

                        ' Kinds 1 and 10 treat D0020 as a partner code and D0030 as a department
                        ' code. M_TORI_GET and M_BUMN_GET load them into the globals M_TORI and
                        ' M_BUMN, whose names are read below.
                        Case 1, 10

                            M_TORI.D0010 = M_SWAK.D0020
                            Call M_TORI_GET()
                            ' The department name in the global M_BUMN is replaced by 過去の未収金回収
                            ' only when the department lookup succeeds and the department code is
                            ' 999. That change stays in M_BUMN after this function returns.
                            If M_BUMN_GET(M_SWAK.D0030) = True Then
                                If M_BUMN.D0010 = 999 Then
                                    M_BUMN.D0030 = "過去の未収金回収"
                                End If
                            End If

                            M_SWAK.D0070 = M_TORI.D0020
                            ' The two names 負担金取消 and 特別値引 are used as they are. Any other partner
                            ' name gets 売上, then 返金 when HENPIN is 1. Example: partner name X with
                            ' HENPIN = 1 gives D0070 "X売上返金", and D0080 becomes that text, a
                            ' full-width space, then the department name.
                            If M_SWAK.D0070 <> "負担金取消" And M_SWAK.D0070 <> "特別値引" Then
                                M_SWAK.D0070 = M_SWAK.D0070 & "売上"
                                If HENPIN = 1 Then
                                    M_SWAK.D0070 = M_SWAK.D0070 & "返金"
                                End If
                            End If
                            M_SWAK.D0080 = M_SWAK.D0070 & "　" & M_BUMN.D0030
                            ' D0095 keeps the bare partner name, D0115 is the fixed 売上 and D0125
                            ' the department name. D0160 "1" gives this default the same D0160
                            ' that a stored row reports.
                            M_SWAK.D0095 = M_TORI.D0020
                            M_SWAK.D0115 = "売上"
                            M_SWAK.D0125 = M_BUMN.D0030
                            M_SWAK.D0160 = "1"

                        Case 2

                        ' Kinds 3 and 4 get no default: the recordset is closed and the function
                        ' returns False, so callers see a missing mapping.
                        Case 3, 4
                            .Close()
                            Exit Function

                        ' Kind 9 defaults depend on D0020 from 1 to 9. Codes 1, 7, 8 and 9 also
                        ' get D0095 and D0115 labels with D0160 "1". Codes 2 to 6 get only a D0080
                        ' name with D0160 "0". Any other code gets just the D0070 name.
                        Case 9
                            M_SWAK.D0070 = "現金在高"
                            Select Case M_SWAK.D0020
                                Case 1
                                    M_SWAK.D0080 = "つり銭準備金"
                                    M_SWAK.D0095 = "釣り銭"
                                    M_SWAK.D0115 = "現金"
                                    M_SWAK.D0160 = "1"
                                Case 2
                                    M_SWAK.D0080 = "現金売上合計"
                                    M_SWAK.D0160 = "0"
                                Case 3
                                    M_SWAK.D0080 = "現金入金合計"
                                    M_SWAK.D0160 = "0"
                                Case 4
                                    M_SWAK.D0080 = "現金出金合計"
                                    M_SWAK.D0160 = "0"
                                Case 5
                                    M_SWAK.D0080 = "理論在高"
                                    M_SWAK.D0160 = "0"
                                Case 6
                                    M_SWAK.D0080 = "現金在高"
                                    M_SWAK.D0160 = "0"
                                Case 7
                                    M_SWAK.D0080 = "現金過不足"
                                    M_SWAK.D0095 = "現金過不足"
                                    M_SWAK.D0115 = "釣り銭"
                                    M_SWAK.D0160 = "1"
                                Case 8
                                    M_SWAK.D0080 = "銀行入金"
                                    M_SWAK.D0095 = "普通預金"
                                    M_SWAK.D0115 = "釣り銭"
                                    M_SWAK.D0160 = "1"
                                Case 9
                                    M_SWAK.D0080 = "翌日繰越"
                                    M_SWAK.D0095 = "現金"
                                    M_SWAK.D0115 = "釣り銭"
                                    M_SWAK.D0160 = "1"
                                Case Else
                            End Select
                        Case 20
                            M_SWAK.D0070 = "仕入"

                        Case Else
                    End Select

                Else

                    ' A stored row is copied field by field. A database null becomes 0 for the
                    ' three code columns and "" for the text columns. The key fields are not
                    ' reread because they already match.
                    If IsDBNull(.Fields("D0040").Value) = True Then
                        M_SWAK.D0040 = 0
                    Else
                        M_SWAK.D0040 = .Fields("D0040").Value
                    End If

                    If IsDBNull(.Fields("D0050").Value) = True Then
                        M_SWAK.D0050 = 0
                    Else
                        M_SWAK.D0050 = .Fields("D0050").Value
                    End If

                    If IsDBNull(.Fields("D0060").Value) = True Then
                        M_SWAK.D0060 = 0
                    Else
                        M_SWAK.D0060 = .Fields("D0060").Value
                    End If

                    If IsDBNull(.Fields("D0070").Value) = True Then
                        M_SWAK.D0070 = ""
                    Else
                        M_SWAK.D0070 = .Fields("D0070").Value
                    End If

                    If IsDBNull(.Fields("D0080").Value) = True Then
                        M_SWAK.D0080 = ""
                    Else
                        M_SWAK.D0080 = .Fields("D0080").Value
                    End If

                    If IsDBNull(.Fields("D0090").Value) = True Then
                        M_SWAK.D0090 = ""
                    Else
                        M_SWAK.D0090 = .Fields("D0090").Value
                    End If

                    If IsDBNull(.Fields("D0095").Value) = True Then
                        M_SWAK.D0095 = ""
                    Else
                        M_SWAK.D0095 = .Fields("D0095").Value
                    End If

                    If IsDBNull(.Fields("D0100").Value) = True Then
                        M_SWAK.D0100 = ""
                    Else
                        M_SWAK.D0100 = .Fields("D0100").Value
                    End If

                    If IsDBNull(.Fields("D0105").Value) = True Then
                        M_SWAK.D0105 = ""
                    Else
                        M_SWAK.D0105 = .Fields("D0105").Value
                    End If

                    If IsDBNull(.Fields("D0110").Value) = True Then
                        M_SWAK.D0110 = ""
                    Else
                        M_SWAK.D0110 = .Fields("D0110").Value
                    End If

                    If IsDBNull(.Fields("D0115").Value) = True Then
                        M_SWAK.D0115 = ""
                    Else
                        M_SWAK.D0115 = .Fields("D0115").Value
                    End If

                    If IsDBNull(.Fields("D0120").Value) = True Then
                        M_SWAK.D0120 = ""
                    Else
                        M_SWAK.D0120 = .Fields("D0120").Value
                    End If

                    If IsDBNull(.Fields("D0125").Value) = True Then
                        M_SWAK.D0125 = ""
                    Else
                        M_SWAK.D0125 = .Fields("D0125").Value
                    End If

                    If IsDBNull(.Fields("D0130").Value) = True Then
                        M_SWAK.D0130 = ""
                    Else
                        M_SWAK.D0130 = .Fields("D0130").Value
                    End If

                    If IsDBNull(.Fields("D0140").Value) = True Then
                        M_SWAK.D0140 = ""
                    Else
                        M_SWAK.D0140 = .Fields("D0140").Value
                    End If

                    If IsDBNull(.Fields("D0150").Value) = True Then
                        M_SWAK.D0150 = ""
                    Else
                        M_SWAK.D0150 = .Fields("D0150").Value
                    End If

                    ' D0160 is neither read here nor written by M_SWAK_INS, so a stored row always
                    ' reports "1".
                    M_SWAK.D0160 = "1"

                End If

                ' An empty KUBUN accepts any result; a non-empty KUBUN accepts only a mapping
                ' whose D0150 is "1". M_SWAK_TB_SAKUSEI passes "1", so it keeps stored values only
                ' for such rows.
                If KUBUN = "" Then
                    M_SWAK_GET = True
                ElseIf M_SWAK.D0150 = "1" Then
                    M_SWAK_GET = True
                End If
                ' The recordset is closed inside the With block, before the reference is cleared
                ' below.
                .Close()
            End With

            RS_M_SWAK = Nothing
        Catch ex As Exception
            ERROR_MESSAGE("", "M_SWAK_GET", ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Loads every M_SWAK row, ordered by D0040 and then D0050, into M_SWAK_TB and sets M_SWAK_CNT
    ''' to the row count. Each pass grows the array by one slot with ReDim Preserve, so after the
    ''' loop its upper bound is the count minus one even if it was larger before. On an empty table
    ''' the loop never runs: M_SWAK_CNT becomes 0 and the array keeps its old contents. KNAME,
    ''' TNAME, BNAME, SETON and D0160 are not loaded.
    ''' </summary>
    Function M_SWAK_GETALL() As Boolean

        M_SWAK_GETALL = False

        Try
            Dim SQL As String = ""
            Dim i As Integer = 0

            SQL = ""
            SQL = SQL & "SELECT * FROM M_SWAK ORDER BY D0040,D0050"
            RS_M_SWAK = MSTDB.Execute(SQL)

            With RS_M_SWAK
                Do Until .EOF

                    ' Preserve keeps the rows already copied while adding the slot for index i. A
                    ' new slot starts with default field values.
                    ReDim Preserve M_SWAK_TB(i)

                    ' Unlike M_SWAK_GET, this routine also loads the key columns, so M_SWAK_TB_GET
                    ' can later search the array by them.
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        M_SWAK_TB(i).D0010 = 0
                    Else
                        M_SWAK_TB(i).D0010 = .Fields("D0010").Value
                    End If

                    If IsDBNull(.Fields("D0020").Value) = True Then
                        M_SWAK_TB(i).D0020 = 0
                    Else
                        M_SWAK_TB(i).D0020 = .Fields("D0020").Value
                    End If

                    If IsDBNull(.Fields("D0030").Value) = True Then
                        M_SWAK_TB(i).D0030 = 0
                    Else
                        M_SWAK_TB(i).D0030 = .Fields("D0030").Value
                    End If

                    If IsDBNull(.Fields("D0040").Value) = True Then
                        M_SWAK_TB(i).D0040 = 0
                    Else
                        M_SWAK_TB(i).D0040 = .Fields("D0040").Value
                    End If

                    If IsDBNull(.Fields("D0050").Value) = True Then
                        M_SWAK_TB(i).D0050 = 0
                    Else
                        M_SWAK_TB(i).D0050 = .Fields("D0050").Value
                    End If

                    If IsDBNull(.Fields("D0060").Value) = True Then
                        M_SWAK_TB(i).D0060 = 0
                    Else
                        M_SWAK_TB(i).D0060 = .Fields("D0060").Value
                    End If

                    If IsDBNull(.Fields("D0070").Value) = True Then
                        M_SWAK_TB(i).D0070 = ""
                    Else
                        M_SWAK_TB(i).D0070 = .Fields("D0070").Value
                    End If

                    If IsDBNull(.Fields("D0080").Value) = True Then
                        M_SWAK_TB(i).D0080 = ""
                    Else
                        M_SWAK_TB(i).D0080 = .Fields("D0080").Value
                    End If

                    If IsDBNull(.Fields("D0090").Value) = True Then
                        M_SWAK_TB(i).D0090 = 0
                    Else
                        M_SWAK_TB(i).D0090 = .Fields("D0090").Value
                    End If

                    If IsDBNull(.Fields("D0095").Value) = True Then
                        M_SWAK_TB(i).D0095 = ""
                    Else
                        M_SWAK_TB(i).D0095 = .Fields("D0095").Value
                    End If

                    If IsDBNull(.Fields("D0100").Value) = True Then
                        M_SWAK_TB(i).D0100 = ""
                    Else
                        M_SWAK_TB(i).D0100 = .Fields("D0100").Value
                    End If

                    If IsDBNull(.Fields("D0105").Value) = True Then
                        M_SWAK_TB(i).D0105 = ""
                    Else
                        M_SWAK_TB(i).D0105 = .Fields("D0105").Value
                    End If

                    If IsDBNull(.Fields("D0110").Value) = True Then
                        M_SWAK_TB(i).D0110 = 0
                    Else
                        M_SWAK_TB(i).D0110 = .Fields("D0110").Value
                    End If

                    If IsDBNull(.Fields("D0115").Value) = True Then
                        M_SWAK_TB(i).D0115 = ""
                    Else
                        M_SWAK_TB(i).D0115 = .Fields("D0115").Value
                    End If

                    If IsDBNull(.Fields("D0120").Value) = True Then
                        M_SWAK_TB(i).D0120 = ""
                    Else
                        M_SWAK_TB(i).D0120 = .Fields("D0120").Value
                    End If

                    If IsDBNull(.Fields("D0125").Value) = True Then
                        M_SWAK_TB(i).D0125 = ""
                    Else
                        M_SWAK_TB(i).D0125 = .Fields("D0125").Value
                    End If

                    If IsDBNull(.Fields("D0130").Value) = True Then
                        M_SWAK_TB(i).D0130 = ""
                    Else
                        M_SWAK_TB(i).D0130 = .Fields("D0130").Value
                    End If

                    If IsDBNull(.Fields("D0140").Value) = True Then
                        M_SWAK_TB(i).D0140 = ""
                    Else
                        M_SWAK_TB(i).D0140 = .Fields("D0140").Value
                    End If

                    If IsDBNull(.Fields("D0150").Value) = True Then
                        M_SWAK_TB(i).D0150 = ""
                    Else
                        M_SWAK_TB(i).D0150 = .Fields("D0150").Value
                    End If

                    ' i is the next index and, after the loop, the row count.
                    i = i + 1

                    .MoveNext()

                Loop

                ' M_SWAK_CNT bounds the later loops over M_SWAK_TB in M_SWAK_TB_GET and
                ' M_SWAK_ALLUPD.
                M_SWAK_CNT = i

                .Close()
            End With

            RS_M_SIRE = Nothing

            ' An exception inside the loop skips this. The result stays False, M_SWAK_CNT keeps
            ' its old value and M_SWAK_TB may be partly overwritten.
            M_SWAK_GETALL = True

            RS_M_SWAK = Nothing

        Catch ex As Exception
            ERROR_MESSAGE("", "M_SWAK_GETALL", ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Rebuilds the whole journal mapping table and writes it to M_SWAK. The rows are built in this
    ''' order: sales rows for every partner and department pair, cash-in reasons as kind 3, one
    ''' fixed kind 141 row, cash-out reasons as kind 4, nine fixed cash rows as kind 9, and purchase
    ''' rows as kind 10. Any exception ends the build and is reported. The table is replaced only if
    ''' M_SWAK_ALLUPD is reached.
    ''' </summary>
    Function M_SWAK_TB_SAKUSEI() As Boolean

        ' An exception in any section skips the count update at the end. M_SWAK_TB may then be
        ' partly rebuilt while M_SWAK_CNT still holds the old count.
        Try
            ' STATIC_CNT is the next free index in M_SWAK_TB. Every section shares it, so each
            ' appends after the previous one, and at the end it is the total row count.
            Dim STATIC_CNT As Integer = 0

            ' These calls fill M_TORI_TB and M_BUMN_TB with their counts. The purchase section at
            ' the end reads the department array again.
            Call M_TORI_GETALL()
            Call M_BUMN_GETALL("")
            ' Adds one candidate row per partner and department pair. With 3 partners and 4
            ' departments, one of which has the flag set, 3 × 3 = 9 rows are added here.
            For II_TORI = 0 To M_TORI_CNT - 1
                For II_BUMN = 0 To M_BUMN_CNT - 1
                    ' Mid is 1-based, so this reads the tenth character of D0060. A shorter string
                    ' yields "", which is not "1", so such a department is included.
                    If Mid(M_BUMN_TB(II_BUMN).D0060, 10, 1) <> "1" Then      '仕入・本部フラグが立っていなかったら
                        ' The key and names go into the global M_SWAK because M_SWAK_GET reads its
                        ' lookup key from there and fills the rest of the same record.
                        M_SWAK.D0010 = "1"                          '種類
                        M_SWAK.KNAME = "売上"                       'K-NAME
                        M_SWAK.D0020 = M_TORI_TB(II_TORI).D0010     'T-CODE
                        M_SWAK.TNAME = M_TORI_TB(II_TORI).D0020     'T-NAME
                        M_SWAK.D0030 = M_BUMN_TB(II_BUMN).D0010     'B-CODE
                        M_SWAK.BNAME = M_BUMN_TB(II_BUMN).D0030     'B-NAME
                        ' With KUBUN "1", this is True only for a stored row whose D0150 is "1".
                        ' The self-assignments below change nothing, so D0040 to D0080 keep what
                        ' M_SWAK_GET loaded, and SETON = 1 marks the row as kept. When False,
                        ' M_SWAK still holds what M_SWAK_GET filled, which the Else branch partly
                        ' overwrites.
                        If M_SWAK_GET("1") = True Then
                            M_SWAK.D0040 = M_SWAK.D0040     'K-CODE
                            M_SWAK.D0050 = M_SWAK.D0050     'BG-CODE
                            M_SWAK.D0070 = M_SWAK.D0070     'TK-NAME
                            M_SWAK.D0080 = M_SWAK.D0080     'BG-NAME
                            M_SWAK.SETON = 1
                        Else
                            ' K-CODE examples: partner 1 gives 1, partner 3 gives 100 + 30 = 130,
                            ' and partner 12 gives 220.
                            If M_TORI_TB(II_TORI).D0010 = 1 Then      '現金売上
                                M_SWAK.D0040 = 1        'K-CODE
                            Else
                                M_SWAK.D0040 = 100 + M_TORI_TB(II_TORI).D0010 * 10     'K-CODE
                            End If

                            ' The setting M_SYSF_TB(116).PARA1 picks the grouping. "2" uses
                            ' BG-CODE 0 and a name from the partner alone. "1" uses the
                            ' department's group code and the group name from M_BGRP_GET. "" or
                            ' "0" uses the department code and name. Any other value assigns
                            ' neither D0050 nor D0080, so they keep what M_SWAK_GET left.
                            Select Case M_SYSF_TB(116).PARA1     '売上仕訳作成　１：部門単位　２：取引先単位
                                Case "2"        '取引先単位の場合
                                    M_SWAK.D0050 = 0        'BG-CODE
                                    M_SWAK.D0080 = M_TORI_TB(II_TORI).D0020 & "売上" & "　"     'BG-NAME
                                Case "1"        '部門単位の場合
                                    M_SWAK.D0050 = M_BUMN_TB(II_BUMN).D0020    'BG-CODE
                                    ' If the group lookup fails, D0050 still gets the group code,
                                    ' but D0080 keeps the value left by M_SWAK_GET.
                                    If M_BGRP_GET(M_BUMN_TB(II_BUMN).D0020) = True Then
                                        M_SWAK.D0080 = M_TORI_TB(II_TORI).D0020 & "売上" & "　" & M_BGRP.D0020    'BG-NAME
                                    End If
                                Case "", "0"
                                    M_SWAK.D0050 = M_BUMN_TB(II_BUMN).D0010    'BG-CODE
                                    M_SWAK.D0080 = M_TORI_TB(II_TORI).D0020 & "売上" & "　" & M_BUMN_TB(II_BUMN).D0030    'BG-NAME
                            End Select

                            M_SWAK.D0060 = 0        'B-CODE
                            ' D0020 was set to the partner code above, so this is the same
                            ' partner-1 test that chose K-CODE 1.
                            If M_SWAK.D0020 = 1 Then '現金売上の場合
                                M_SWAK.D0070 = "現金売上"     'T-NAME
                            Else
                                M_SWAK.D0070 = M_TORI_TB(II_TORI).D0020     'T-NAME
                            End If
                            M_SWAK.SETON = 0
                        End If
                        ' D0090 to D0115 are assigned after both branches, so every rebuild takes
                        ' these labels from the current masters, even for kept rows. Kept rows may
                        ' still carry stored D0040 to D0080.
                        M_SWAK.D0090 = ""           '貸借(貸方)
                        M_SWAK.D0095 = M_TORI_TB(II_TORI).D0020     '貸方科目名称１
                        M_SWAK.D0100 = ""           '貸方科目名称１
                        M_SWAK.D0105 = ""           '貸方科目名称１
                        M_SWAK.D0110 = ""           '貸方科目名称１
                        M_SWAK.D0115 = "売上高"     '貸方科目名称１
                        ' The same setting fills D0120 and D0125. Under "1", a failed group lookup
                        ' leaves both as they were, and so does a setting outside the listed
                        ' values.
                        Select Case M_SYSF_TB(116).PARA1     '売上仕訳作成　１：部門単位　２：取引先単位
                            Case "2"        '取引先単位の場合
                                M_SWAK.D0120 = ""           '貸方科目名称２
                                M_SWAK.D0125 = ""           '貸方科目名称３
                            Case "1"        '部門単位の場合
                                If M_BGRP_GET(M_BUMN_TB(II_BUMN).D0020) = True Then
                                    M_SWAK.D0120 = ""           '貸方科目名称２
                                    M_SWAK.D0125 = M_BGRP.D0020    '貸方科目名称３
                                End If
                            Case "", "0"
                                M_SWAK.D0120 = ""           '貸方科目名称２
                                M_SWAK.D0125 = M_BUMN_TB(II_BUMN).D0030    '貸方科目名称３
                        End Select
                        M_SWAK.D0130 = "0"          '入金、出金
                        ' Grows the array by one slot and stores the finished M_SWAK as the next
                        ' element.
                        ReDim Preserve M_SWAK_TB(STATIC_CNT)
                        M_SWAK_TB(STATIC_CNT) = M_SWAK
                        STATIC_CNT = STATIC_CNT + 1
                    End If
                Next II_BUMN
            Next II_TORI

            ' Reloads M_RIYU_TB and M_RIYU_CNT. The kind 3 rows below are written straight into
            ' M_SWAK_TB without M_SWAK_GET, so no stored values are kept for them.
            Call M_RIYU_GETALL("3", "ALL", 0)
            For II = 0 To M_RIYU_CNT - 1
                ReDim Preserve M_SWAK_TB(STATIC_CNT)                'M_SWAK_TB
                M_SWAK_TB(STATIC_CNT).D0010 = 3                     '種類
                M_SWAK_TB(STATIC_CNT).KNAME = "入金"                'K-NAME
                M_SWAK_TB(STATIC_CNT).D0020 = M_RIYU_TB(II).D0020  'T-CODE
                M_SWAK_TB(STATIC_CNT).TNAME = M_RIYU_TB(II).D0030  'T-NAME
                M_SWAK_TB(STATIC_CNT).D0030 = 0                     'B-CODE
                M_SWAK_TB(STATIC_CNT).BNAME = ""                    'B-NAME
                M_SWAK = M_SWAK_TB(STATIC_CNT)

                ' K-CODE repeats the kind (3) and BG-CODE repeats the reason code, so these rows
                ' group by reason.
                M_SWAK_TB(STATIC_CNT).D0040 = M_SWAK_TB(STATIC_CNT).D0010       'K-CODE
                M_SWAK_TB(STATIC_CNT).D0050 = M_RIYU_TB(II).D0020       'BG-CODE
                M_SWAK_TB(STATIC_CNT).D0060 = 0                         'B-CODE
                M_SWAK_TB(STATIC_CNT).D0070 = M_SWAK_TB(STATIC_CNT).KNAME  'TK-NAME
                M_SWAK_TB(STATIC_CNT).D0080 = M_RIYU_TB(II).D0030   'BG-NAME
                M_SWAK_TB(STATIC_CNT).D0090 = "現金"                    '貸借(貸方)
                M_SWAK_TB(STATIC_CNT).D0100 = ""                        '貸方科目名称１

                Dim ARY() As String
                ARY = M_SWAK_TB(STATIC_CNT).TNAME.Split("　"c)
                If ARY.Length = 1 Then
                    M_SWAK_TB(STATIC_CNT).D0110 = M_SWAK_TB(STATIC_CNT).TNAME   '貸方科目名称１
                    M_SWAK_TB(STATIC_CNT).D0120 = ""         '貸方科目名称２
                Else
                    M_SWAK_TB(STATIC_CNT).D0110 = ARY(0)     '貸方科目名称１
                    M_SWAK_TB(STATIC_CNT).D0120 = ARY(1)     '貸方科目名称２
                End If
                M_SWAK_TB(STATIC_CNT).D0130 = "3"                      '入金、出金
                M_SWAK_TB(STATIC_CNT).SETON = 0
                STATIC_CNT = STATIC_CNT + 1
            Next II

            ' A single fixed row with key 141, 8, 0 follows the cash-in reasons. Its D0040 and
            ' D0050 copy the kind and the T-CODE.
            ReDim Preserve M_SWAK_TB(STATIC_CNT)                'M_SWAK_TB
            M_SWAK_TB(STATIC_CNT).D0010 = 141                    '種類
            M_SWAK_TB(STATIC_CNT).KNAME = "銀行振込"         'K-NAME
            M_SWAK_TB(STATIC_CNT).D0020 = 8                     'T-CODE
            M_SWAK_TB(STATIC_CNT).TNAME = "売掛入金"           'T-NAME
            M_SWAK_TB(STATIC_CNT).D0030 = 0                     'B-CODE
            M_SWAK_TB(STATIC_CNT).BNAME = ""                    'B-NAME
            M_SWAK_TB(STATIC_CNT).D0040 = M_SWAK_TB(STATIC_CNT).D0010       'K-CODE
            M_SWAK_TB(STATIC_CNT).D0050 = M_SWAK_TB(STATIC_CNT).D0020       'BG-CODE
            M_SWAK_TB(STATIC_CNT).D0060 = 0                         'B-CODE
            M_SWAK_TB(STATIC_CNT).D0070 = M_SWAK_TB(STATIC_CNT).KNAME  'TK-NAME
            M_SWAK_TB(STATIC_CNT).D0080 = "売掛入金"                'BG-NAME
            M_SWAK_TB(STATIC_CNT).D0090 = "普通預金"                    '貸借(貸方)
            M_SWAK_TB(STATIC_CNT).D0100 = ""                        '貸方科目名称１
            M_SWAK_TB(STATIC_CNT).D0110 = "売掛"                '貸方科目名称１
            M_SWAK_TB(STATIC_CNT).D0120 = ""                        '貸方科目名称１
            M_SWAK_TB(STATIC_CNT).D0130 = "3"                      '入金、出金
            M_SWAK_TB(STATIC_CNT).SETON = 0
            STATIC_CNT = STATIC_CNT + 1

            ' Kind 4 rows mirror the kind 3 rows with the label columns reversed. Here D0090 takes
            ' the reason name and D0110 the fixed 現金, whereas kind 3 puts 現金 in D0090 and splits
            ' the name into D0110 and D0120. D0130 is "3" for both kinds.
            Call M_RIYU_GETALL("4", "ALL", 0)
            For II = 0 To M_RIYU_CNT - 1
                ReDim Preserve M_SWAK_TB(STATIC_CNT)                'M_SWAK_TB
                M_SWAK_TB(STATIC_CNT).D0010 = 4                     '種類
                M_SWAK_TB(STATIC_CNT).KNAME = "出金"                'K-NAME
                M_SWAK_TB(STATIC_CNT).D0020 = M_RIYU_TB(II).D0020  'T-CODE
                M_SWAK_TB(STATIC_CNT).TNAME = M_RIYU_TB(II).D0030  'T-NAME
                M_SWAK_TB(STATIC_CNT).D0030 = 0                     'B-CODE
                M_SWAK_TB(STATIC_CNT).BNAME = ""                    'B-NAME
                M_SWAK_TB(STATIC_CNT).D0040 = M_SWAK_TB(STATIC_CNT).D0010       'K-CODE
                M_SWAK_TB(STATIC_CNT).D0050 = M_RIYU_TB(II).D0020       'BG-CODE
                M_SWAK_TB(STATIC_CNT).D0060 = 0                         'B-CODE
                M_SWAK_TB(STATIC_CNT).D0070 = M_SWAK_TB(STATIC_CNT).KNAME  'TK-NAME
                M_SWAK_TB(STATIC_CNT).D0080 = M_RIYU_TB(II).D0030   'BG-NAME
                M_SWAK_TB(STATIC_CNT).D0090 = M_RIYU_TB(II).D0030      '貸借(貸方)
                M_SWAK_TB(STATIC_CNT).D0100 = ""                        '貸方科目名称１
                M_SWAK_TB(STATIC_CNT).D0110 = "現金"                '貸方科目名称１
                M_SWAK_TB(STATIC_CNT).D0120 = ""                        '貸方科目名称１
                M_SWAK_TB(STATIC_CNT).D0130 = "3"                      '入金、出金
                M_SWAK_TB(STATIC_CNT).SETON = 0
                STATIC_CNT = STATIC_CNT + 1
            Next II

            ' These are the nine fixed kind 9 rows, T-CODE 1 to 9, in the same order as the names
            ' in M_SWAK_GET. They reuse M_SWAK, so fields not set per row (D0095, D0105, D0115,
            ' D0125, D0140, D0150, D0160) are cleared once here first.
            M_SWAK.D0095 = ""
            M_SWAK.D0105 = ""
            M_SWAK.D0115 = ""
            M_SWAK.D0125 = ""
            M_SWAK.D0140 = ""
            M_SWAK.D0150 = ""
            M_SWAK.D0160 = ""
            M_SWAK.D0010 = 9        '種類
            M_SWAK.KNAME = "現金在高"     'K-NAME
            M_SWAK.D0020 = 1        'T-CODE
            M_SWAK.TNAME = "釣銭準備金" 'T-NAME
            M_SWAK.D0030 = 0        'B-CODE
            M_SWAK.BNAME = ""       'B-NAME
            M_SWAK.D0040 = 9        'K-CODE
            M_SWAK.D0050 = 1        'BG-CODE
            M_SWAK.D0060 = 0        'B-CODE
            M_SWAK.D0070 = "現金在高"     'TK-NAME
            ' T-CODE 1 is stored with BG-NAME 前日からの繰越現金 and T-NAME 釣銭準備金. Neither matches the
            ' つり銭準備金 default that M_SWAK_GET builds for the same key when no row is stored.
            M_SWAK.D0080 = "前日からの繰越現金"     'BG-NAME
            M_SWAK.D0090 = ""       '貸借(貸方)
            M_SWAK.D0100 = ""       '貸方科目名称１
            M_SWAK.D0110 = ""       '貸方科目名称１
            M_SWAK.D0120 = ""       '貸方科目名称１
            M_SWAK.D0130 = "0"      '入金、出金
            M_SWAK.SETON = 0
            ReDim Preserve M_SWAK_TB(STATIC_CNT)    'M_SWAK_TB
            M_SWAK_TB(STATIC_CNT) = M_SWAK
            STATIC_CNT = STATIC_CNT + 1

            ' M_SWAK carries over from block to block, so each block reassigns every field it
            ' sets, including the blank D0090 and D0110. Without those blanks, the 普通預金 and 現金 of
            ' the T-CODE 8 block would carry into T-CODE 9.
            M_SWAK.D0010 = 9        '種類
            M_SWAK.KNAME = "現金在高"     'K-NAME
            M_SWAK.D0020 = 2        'T-CODE
            M_SWAK.TNAME = "現金売上合計"   'T-NAME
            M_SWAK.D0030 = 0        'B-CODE
            M_SWAK.BNAME = ""       'B-NAME
            M_SWAK.D0040 = 9        'K-CODE
            M_SWAK.D0050 = 2        'BG-CODE
            M_SWAK.D0060 = 0        'B-CODE
            M_SWAK.D0070 = "現金在高"     'TK-NAME
            M_SWAK.D0080 = "現金売上合計"     'BG-NAME
            M_SWAK.D0090 = ""       '貸借(貸方)
            M_SWAK.D0100 = ""       '貸方科目名称１
            M_SWAK.D0110 = ""       '貸方科目名称１
            M_SWAK.D0120 = ""       '貸方科目名称１
            M_SWAK.D0130 = "0"      '入金、出金
            M_SWAK.SETON = 0
            ReDim Preserve M_SWAK_TB(STATIC_CNT)    'M_SWAK_TB
            M_SWAK_TB(STATIC_CNT) = M_SWAK
            STATIC_CNT = STATIC_CNT + 1

            M_SWAK.D0010 = 9        '種類
            M_SWAK.KNAME = "現金在高"     'K-NAME
            M_SWAK.D0020 = 3        'T-CODE
            M_SWAK.TNAME = "現金入金合計"   'T-NAME
            M_SWAK.D0030 = 0        'B-CODE
            M_SWAK.BNAME = ""       'B-NAME
            M_SWAK.D0040 = 9        'K-CODE
            M_SWAK.D0050 = 3        'BG-CODE
            M_SWAK.D0060 = 0        'B-CODE
            M_SWAK.D0070 = "現金在高"     'TK-NAME
            M_SWAK.D0080 = "現金入金合計"     'BG-NAME
            M_SWAK.D0090 = ""       '貸借(貸方)
            M_SWAK.D0100 = ""       '貸方科目名称１
            M_SWAK.D0110 = ""       '貸方科目名称１
            M_SWAK.D0120 = ""       '貸方科目名称１
            M_SWAK.D0130 = "0"      '入金、出金
            M_SWAK.SETON = 0
            ReDim Preserve M_SWAK_TB(STATIC_CNT)    'M_SWAK_TB
            M_SWAK_TB(STATIC_CNT) = M_SWAK
            STATIC_CNT = STATIC_CNT + 1

            M_SWAK.D0010 = 9        '種類
            M_SWAK.KNAME = "現金在高"     'K-NAME
            M_SWAK.D0020 = 4        'T-CODE
            M_SWAK.TNAME = "現金出金合計"   'T-NAME
            M_SWAK.D0030 = 0        'B-CODE
            M_SWAK.BNAME = ""       'B-NAME
            M_SWAK.D0040 = 9        'K-CODE
            M_SWAK.D0050 = 4        'BG-CODE
            M_SWAK.D0060 = 0        'B-CODE
            M_SWAK.D0070 = "現金在高"     'TK-NAME
            M_SWAK.D0080 = "現金出金合計"     'BG-NAME
            M_SWAK.D0090 = ""       '貸借(貸方)
            M_SWAK.D0100 = ""       '貸方科目名称１
            M_SWAK.D0110 = ""       '貸方科目名称１
            M_SWAK.D0120 = ""       '貸方科目名称１
            M_SWAK.D0130 = "0"      '入金、出金
            M_SWAK.SETON = 0
            ReDim Preserve M_SWAK_TB(STATIC_CNT)    'M_SWAK_TB
            M_SWAK_TB(STATIC_CNT) = M_SWAK
            STATIC_CNT = STATIC_CNT + 1

            M_SWAK.D0010 = 9        '種類
            M_SWAK.KNAME = "現金在高"     'K-NAME
            M_SWAK.D0020 = 5        'T-CODE
            M_SWAK.TNAME = "理論在高"   'T-NAME
            M_SWAK.D0030 = 0        'B-CODE
            M_SWAK.BNAME = ""       'B-NAME
            M_SWAK.D0040 = 9        'K-CODE
            M_SWAK.D0050 = 5        'BG-CODE
            M_SWAK.D0060 = 0        'B-CODE
            M_SWAK.D0070 = "現金在高"     'TK-NAME
            M_SWAK.D0080 = "理論在高"     'BG-NAME
            M_SWAK.D0090 = ""       '貸借(貸方)
            M_SWAK.D0100 = ""       '貸方科目名称１
            M_SWAK.D0110 = ""       '貸方科目名称１
            M_SWAK.D0120 = ""       '貸方科目名称１
            M_SWAK.D0130 = "0"      '入金、出金
            M_SWAK.SETON = 0
            ReDim Preserve M_SWAK_TB(STATIC_CNT)    'M_SWAK_TB
            M_SWAK_TB(STATIC_CNT) = M_SWAK
            STATIC_CNT = STATIC_CNT + 1

            M_SWAK.D0010 = 9        '種類
            M_SWAK.KNAME = "現金在高"     'K-NAME
            M_SWAK.D0020 = 6        'T-CODE
            M_SWAK.TNAME = "現金在高"   'T-NAME
            M_SWAK.D0030 = 0        'B-CODE
            M_SWAK.BNAME = ""       'B-NAME
            M_SWAK.D0040 = 9        'K-CODE
            M_SWAK.D0050 = 6        'BG-CODE
            M_SWAK.D0060 = 0        'B-CODE
            M_SWAK.D0070 = "現金在高"     'TK-NAME
            M_SWAK.D0080 = "現金在高"     'BG-NAME
            M_SWAK.D0090 = ""       '貸借(貸方)
            M_SWAK.D0100 = ""       '貸方科目名称１
            M_SWAK.D0110 = ""       '貸方科目名称１
            M_SWAK.D0120 = ""       '貸方科目名称１
            M_SWAK.D0130 = "0"      '入金、出金
            M_SWAK.SETON = 0
            ReDim Preserve M_SWAK_TB(STATIC_CNT)    'M_SWAK_TB
            M_SWAK_TB(STATIC_CNT) = M_SWAK
            STATIC_CNT = STATIC_CNT + 1

            M_SWAK.D0010 = 9        '種類
            M_SWAK.KNAME = "現金在高"     'K-NAME
            M_SWAK.D0020 = 7        'T-CODE
            M_SWAK.TNAME = "現金過不足"   'T-NAME
            M_SWAK.D0030 = 0        'B-CODE
            M_SWAK.BNAME = ""       'B-NAME
            M_SWAK.D0040 = 9        'K-CODE
            M_SWAK.D0050 = 7        'BG-CODE
            M_SWAK.D0060 = 0        'B-CODE
            M_SWAK.D0070 = "現金在高"     'TK-NAME
            M_SWAK.D0080 = "現金過不足"     'BG-NAME
            ' Only T-CODE 7 and 8 carry labels: 7 gets D0090 現金 and D0110 現金過不足, and 8 gets 普通預金
            ' and 現金. The other seven rows leave both blank.
            M_SWAK.D0090 = "現金"       '貸借(貸方)
            M_SWAK.D0100 = ""       '貸方科目名称１
            M_SWAK.D0110 = "現金過不足"       '貸方科目名称１
            M_SWAK.D0120 = ""       '貸方科目名称１
            M_SWAK.D0130 = "0"      '入金、出金
            M_SWAK.SETON = 0
            ReDim Preserve M_SWAK_TB(STATIC_CNT)    'M_SWAK_TB
            M_SWAK_TB(STATIC_CNT) = M_SWAK
            STATIC_CNT = STATIC_CNT + 1

            M_SWAK.D0010 = 9        '種類
            M_SWAK.KNAME = "現金在高"     'K-NAME
            M_SWAK.D0020 = 8        'T-CODE
            M_SWAK.TNAME = "銀行入金"   'T-NAME
            M_SWAK.D0030 = 0        'B-CODE
            M_SWAK.BNAME = ""       'B-NAME
            M_SWAK.D0040 = 9        'K-CODE
            M_SWAK.D0050 = 8        'BG-CODE
            M_SWAK.D0060 = 0        'B-CODE
            M_SWAK.D0070 = "現金在高"     'TK-NAME
            M_SWAK.D0080 = "銀行入金"     'BG-NAME
            M_SWAK.D0090 = "普通預金"     '貸借(貸方)
            M_SWAK.D0100 = ""       '貸方科目名称１
            M_SWAK.D0110 = "現金"       '貸方科目名称１
            M_SWAK.D0120 = ""       '貸方科目名称１
            M_SWAK.D0130 = "0"      '入金、出金
            M_SWAK.SETON = 0
            ReDim Preserve M_SWAK_TB(STATIC_CNT)    'M_SWAK_TB
            M_SWAK_TB(STATIC_CNT) = M_SWAK
            STATIC_CNT = STATIC_CNT + 1

            M_SWAK.D0010 = 9        '種類
            M_SWAK.KNAME = "現金在高"     'K-NAME
            M_SWAK.D0020 = 9        'T-CODE
            M_SWAK.TNAME = "翌日繰越"   'T-NAME
            M_SWAK.D0030 = 0        'B-CODE
            M_SWAK.BNAME = ""       'B-NAME
            M_SWAK.D0040 = 9        'K-CODE
            M_SWAK.D0050 = 9        'BG-CODE
            M_SWAK.D0060 = 0        'B-CODE
            M_SWAK.D0070 = "現金在高"     'TK-NAME
            M_SWAK.D0080 = "翌日繰越"     'BG-NAME
            M_SWAK.D0090 = ""       '貸借(貸方)
            M_SWAK.D0100 = ""       '貸方科目名称１
            M_SWAK.D0110 = ""       '貸方科目名称１
            M_SWAK.D0120 = ""       '貸方科目名称１
            M_SWAK.D0130 = "0"      '入金、出金
            M_SWAK.SETON = 0
            ReDim Preserve M_SWAK_TB(STATIC_CNT)    'M_SWAK_TB
            M_SWAK_TB(STATIC_CNT) = M_SWAK
            STATIC_CNT = STATIC_CNT + 1

            ' Purchase rows come from the department array loaded at the start: one row per
            ' department whose D0035 is not empty, keyed 10, department code, 0.
            For II_BUMN = 0 To M_BUMN_CNT - 1
                If M_BUMN_TB(II_BUMN).D0035 <> "" Then
                    ' D0060 is not assigned in this loop, so it keeps the 0 set by the last kind 9
                    ' block. D0095, D0105, D0115, D0125, D0140, D0150 and D0160 keep the ""
                    ' cleared before those blocks.
                    M_SWAK.D0010 = 10                     '種類
                    M_SWAK.KNAME = "仕入"                'K-NAME
                    M_SWAK.D0020 = M_BUMN_TB(II_BUMN).D0010     'T-CODE
                    M_SWAK.TNAME = M_BUMN_TB(II_BUMN).D0035     'T-NAME
                    M_SWAK.D0030 = 0        'B-CODE
                    M_SWAK.BNAME = ""       'B-NAME
                    M_SWAK.D0040 = 10       'K-CODE
                    M_SWAK.D0050 = M_BUMN_TB(II_BUMN).D0010     'BG-CODE
                    M_SWAK.D0070 = "仕入"     'TK-NAME
                    M_SWAK.D0080 = M_BUMN_TB(II_BUMN).D0035     'BG-NAME
                    M_SWAK.D0090 = "仕入"     '貸借(貸方)
                    M_SWAK.D0100 = M_BUMN_TB(II_BUMN).D0035     '貸方科目名称１
                    M_SWAK.D0110 = "買掛金"       '貸方科目名称１
                    M_SWAK.D0120 = ""       '貸方科目名称１
                    M_SWAK.D0130 = "0"      '入金、出金
                    M_SWAK.SETON = 0
                    ReDim Preserve M_SWAK_TB(STATIC_CNT)    'M_SWAK_TB
                    M_SWAK_TB(STATIC_CNT) = M_SWAK
                    STATIC_CNT = STATIC_CNT + 1
                End If
            Next II_BUMN


            ' The count must be set before M_SWAK_ALLUPD runs, because it writes exactly the first
            ' M_SWAK_CNT elements.
            M_SWAK_CNT = STATIC_CNT
            ' The result is whatever M_SWAK_ALLUPD returns. Reaching the catch instead leaves the
            ' default False.
            M_SWAK_TB_SAKUSEI = M_SWAK_ALLUPD()

        Catch ex As Exception
            ERROR_MESSAGE("", "M_SWAK_TB_SAKUSEI", ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Searches the in-memory M_SWAK_TB, loaded by M_SWAK_GETALL or built by M_SWAK_TB_SAKUSEI, for
    ''' the first element whose three key fields equal those in M_SWAK. On a match the element
    ''' replaces M_SWAK and the result is True. Otherwise M_SWAK is untouched and the result is
    ''' False. With M_SWAK_CNT at 0, the loop does not run.
    ''' </summary>
    Function M_SWAK_TB_GET() As Boolean

        M_SWAK_TB_GET = False

        Try
            For i = 0 To M_SWAK_CNT - 1
                ' And evaluates all three comparisons. If the array holds duplicate keys, the
                ' lowest matching index wins.
                If M_SWAK_TB(i).D0010 = M_SWAK.D0010 And M_SWAK_TB(i).D0020 = M_SWAK.D0020 And M_SWAK_TB(i).D0030 = M_SWAK.D0030 Then
                    M_SWAK = M_SWAK_TB(i)
                    M_SWAK_TB_GET = True
                    Exit For
                End If
            Next

        Catch ex As Exception
            ERROR_MESSAGE("", "M_SWAK_TB_GET", ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Replaces the whole M_SWAK table with the first M_SWAK_CNT elements of M_SWAK_TB: it deletes
    ''' every row and reinserts each element inside one transaction. A failed insert or an exception
    ''' rolls back, and the result stays False. With M_SWAK_CNT at 0, the table is left empty and
    ''' the result is True. The global M_SWAK ends up holding the last element written.
    ''' </summary>
    Function M_SWAK_ALLUPD() As Boolean

        Try
            Call BEGIN_TRANS()
            ' The delete runs inside the transaction so that a rollback restores the old rows.
            MSTDB.Execute("DELETE FROM M_SWAK")
            For I = 0 To M_SWAK_CNT - 1
                M_SWAK = M_SWAK_TB(I)
                ' M_SWAK_INS catches its own exceptions and returns False, so an insert error
                ' reaches this branch rather than the catch below.
                If M_SWAK_INS() = False Then
                    Call ROLLBACK_TRANS()
                    Exit Function
                End If
            Next
            Call COMMIT_TRANS()
            M_SWAK_ALLUPD = True

        Catch ex As Exception
            ' The rollback also runs here, after the error is reported.
            ERROR_MESSAGE("", "M_SWAK_ALLUPD", ex.Message)
            Call ROLLBACK_TRANS()
        End Try

    End Function
    ''' <summary>
    ''' Inserts the global M_SWAK as one row. The six code fields are concatenated unquoted. The
    ''' thirteen text fields are quoted after SQL_ESC doubles their single quotes, so a value a'b is
    ''' written as 'a''b'. KNAME, TNAME, BNAME, SETON and D0160 are not columns here. The statement
    ''' goes to TraceOut before it is executed.
    ''' </summary>
    Function M_SWAK_INS() As Boolean

        M_SWAK_INS = False

        Try

            Dim SQL As String = ""

            SQL = ""
            SQL = SQL & "INSERT INTO M_SWAK"
            SQL = SQL & "(D0010"
            SQL = SQL & ",D0020"
            SQL = SQL & ",D0030"
            SQL = SQL & ",D0040"
            SQL = SQL & ",D0050"
            SQL = SQL & ",D0060"
            SQL = SQL & ",D0070"
            SQL = SQL & ",D0080"
            SQL = SQL & ",D0090"
            SQL = SQL & ",D0095"
            SQL = SQL & ",D0100"
            SQL = SQL & ",D0105"
            SQL = SQL & ",D0110"
            SQL = SQL & ",D0115"
            SQL = SQL & ",D0120"
            SQL = SQL & ",D0125"
            SQL = SQL & ",D0130"
            SQL = SQL & ",D0140"
            SQL = SQL & ",D0150"
            SQL = SQL & ")"
            SQL = SQL & " VALUES "
            SQL = SQL & "( " & M_SWAK.D0010
            SQL = SQL & ", " & M_SWAK.D0020
            SQL = SQL & ", " & M_SWAK.D0030
            SQL = SQL & ", " & M_SWAK.D0040
            SQL = SQL & ", " & M_SWAK.D0050
            SQL = SQL & ", " & M_SWAK.D0060
            SQL = SQL & ",'" & SQL_ESC(M_SWAK.D0070) & "'"
            SQL = SQL & ",'" & SQL_ESC(M_SWAK.D0080) & "'"
            SQL = SQL & ",'" & SQL_ESC(M_SWAK.D0090) & "'"
            SQL = SQL & ",'" & SQL_ESC(M_SWAK.D0095) & "'"
            SQL = SQL & ",'" & SQL_ESC(M_SWAK.D0100) & "'"
            SQL = SQL & ",'" & SQL_ESC(M_SWAK.D0105) & "'"
            SQL = SQL & ",'" & SQL_ESC(M_SWAK.D0110) & "'"
            SQL = SQL & ",'" & SQL_ESC(M_SWAK.D0115) & "'"
            SQL = SQL & ",'" & SQL_ESC(M_SWAK.D0120) & "'"
            SQL = SQL & ",'" & SQL_ESC(M_SWAK.D0125) & "'"
            SQL = SQL & ",'" & SQL_ESC(M_SWAK.D0130) & "'"
            SQL = SQL & ",'" & SQL_ESC(M_SWAK.D0140) & "'"
            SQL = SQL & ",'" & SQL_ESC(M_SWAK.D0150) & "'"
            SQL = SQL & ")"

            Call TraceOut(SQL, 0)
            MSTDB.Execute(SQL)

            ' Reached only when Execute did not throw. A failure leaves False for M_SWAK_ALLUPD to
            ' act on.
            M_SWAK_INS = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_SWAK_INS", ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Updates the row that has M_SWAK's three key fields. Only D0040 to D0090, D0100, D0110,
    ''' D0120, D0130 and D0140 are set; D0095, D0105, D0115, D0125 and D0150 keep their stored
    ''' values. The result is True whenever the statement runs, whether or not a row matched.
    ''' </summary>
    Function M_SWAK_UPD() As Boolean

        M_SWAK_UPD = False

        Try

            Dim SQL As String = ""

            SQL = ""
            SQL = SQL & "UPDATE M_SWAK"
            SQL = SQL & "   SET D0040 =  " & M_SWAK.D0040
            SQL = SQL & "     , D0050 =  " & M_SWAK.D0050
            SQL = SQL & "     , D0060 =  " & M_SWAK.D0060
            SQL = SQL & "     , D0070 = '" & SQL_ESC(M_SWAK.D0070) & "'"
            SQL = SQL & "     , D0080 = '" & SQL_ESC(M_SWAK.D0080) & "'"
            SQL = SQL & "     , D0090 = '" & SQL_ESC(M_SWAK.D0090) & "'"
            SQL = SQL & "     , D0100 = '" & SQL_ESC(M_SWAK.D0100) & "'"
            SQL = SQL & "     , D0110 = '" & SQL_ESC(M_SWAK.D0110) & "'"
            SQL = SQL & "     , D0120 = '" & SQL_ESC(M_SWAK.D0120) & "'"
            SQL = SQL & "     , D0130 = '" & SQL_ESC(M_SWAK.D0130) & "'"
            SQL = SQL & "     , D0140 = '" & SQL_ESC(M_SWAK.D0140) & "'"
            SQL = SQL & " WHERE D0010 =  " & M_SWAK.D0010
            SQL = SQL & "   AND D0020 =  " & M_SWAK.D0020
            SQL = SQL & "   AND D0030 =  " & M_SWAK.D0030
            MSTDB.Execute(SQL)

            M_SWAK_UPD = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_SWAK_UPD", ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Deletes the row that has M_SWAK's key. The result is True whenever the statement runs,
    ''' including when no row matched.
    ''' </summary>
    Function M_SWAK_DEL() As Boolean

        M_SWAK_DEL = False

        Try

            Dim SQL As String = ""

            SQL = ""
            SQL = SQL & "DELETE FROM M_SWAK"
            SQL = SQL & " WHERE D0010 =  " & M_SWAK.D0010
            SQL = SQL & "   AND D0020 =  " & M_SWAK.D0020
            SQL = SQL & "   AND D0030 =  " & M_SWAK.D0030
            MSTDB.Execute(SQL)

            M_SWAK_DEL = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_SWAK_DEL", ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Merges the first D_NIPO_COUNT elements of D_NIPO_TB. They are written to the emptied work
    ''' table W_NIPO, then read back grouped on every column except D0090 and D0095, which are
    ''' summed. The groups are stored again from index 0, and D_NIPO_COUNT is set to the group
    ''' count. Example: two elements identical except for D0090 100 and 250 become one element with
    ''' 350. There are never more groups than inputs, so the written slots fit the existing array,
    ''' and slots past the new count keep old data.
    ''' </summary>
    Function W_NIPO_ASSYUKU() As Boolean

        W_NIPO_ASSYUKU = False

        Try
            Dim I As Short
            Dim ALLCNT As Short
            Dim SQL As String
            Dim SQL_HED As String

            ' W_NIPO is cleared first so only this call's rows are grouped.
            MSTDB.Execute("DELETE FROM W_NIPO")

            ' The column list is built once and put in front of each element's VALUES part, giving
            ' one INSERT per element.
            SQL_HED = ""
            SQL_HED = SQL_HED & "INSERT INTO W_NIPO"
            SQL_HED = SQL_HED & "(D0010"            '0010 日付　(yyyyMMdd)
            SQL_HED = SQL_HED & ",D0015"            '0015 チェーンコード
            SQL_HED = SQL_HED & ",D0020"            '0020 機械コード
            SQL_HED = SQL_HED & ",D0025"            '0025 レシート番号
            SQL_HED = SQL_HED & ",D0030"            '0030 取引先コード
            SQL_HED = SQL_HED & ",D0035"            '0035 納品書番号
            SQL_HED = SQL_HED & ",D0038"            '0038 納品書行番号
            SQL_HED = SQL_HED & ",D0040"            '0040 商品コード
            SQL_HED = SQL_HED & ",D0050"            '0050 部門コード
            SQL_HED = SQL_HED & ",D0060"            '0060 勘定科目コード
            SQL_HED = SQL_HED & ",D0070"            '0070 商品名称 or 摘要
            SQL_HED = SQL_HED & ",D0080"            '0080 売上区分テキスト
            SQL_HED = SQL_HED & ",D0085"            '0085
            SQL_HED = SQL_HED & ",D0090"            '0120 金額      (小計)
            SQL_HED = SQL_HED & ",D0095"            '0095 消費税    (小計)
            SQL_HED = SQL_HED & ",D0100"            '0130 税区分テキスト
            SQL_HED = SQL_HED & ",D0105"            '0135 税率
            SQL_HED = SQL_HED & ",D0110"            '0105 納品先住所１
            SQL_HED = SQL_HED & ",D0115"            '0110 納品書番号(納品書単位にまとめるためのキー)
            SQL_HED = SQL_HED & ",D0120"            '0140 伝票番号
            SQL_HED = SQL_HED & ",D0125"            '0145 行番号
            SQL_HED = SQL_HED & ",D0130"            '0125 仕訳区分テキスト ("売上" or "訓練と")
            SQL_HED = SQL_HED & ",D0135"            '0150 内税区分コード
            SQL_HED = SQL_HED & ",D0140"            '0150 標準課税総額    (使ってない？)
            SQL_HED = SQL_HED & ",D0150"            '0150 非課税総額      (使ってない？)
            SQL_HED = SQL_HED & ",D0160"            '0150 課税総額        (使ってない？)
            SQL_HED = SQL_HED & ",D0170"            '0150 消費税額        (使ってない？)
            SQL_HED = SQL_HED & ",D0180"            '0160 返品日付
            SQL_HED = SQL_HED & ",D0185"            '0168 元伝票番号      (使ってない？)
            SQL_HED = SQL_HED & ",D0190"            '0190 値引倍率        (使ってない？)
            SQL_HED = SQL_HED & ",D0195"            '0191 値引率          (使ってない？)
            SQL_HED = SQL_HED & ")"
            SQL_HED = SQL_HED & " VALUES "
            Call TraceOut(SQL_HED, 0)
            For I = 0 To D_NIPO_COUNT - 1
                ' An empty D0080 is replaced by "????" in D_NIPO_TB itself before the insert. The
                ' placeholder therefore also reaches the grouped rows and, later, D_NIPO_INSALL.
                If D_NIPO_TB(I).D0080 = "" Then
                    D_NIPO_TB(I).D0080 = "????"
                End If
                SQL = ""
                SQL = SQL & "('" & SQL_ESC(D_NIPO_TB(I).D0010) & "'"
                SQL = SQL & ", " & D_NIPO_TB(I).D0015
                SQL = SQL & ", " & D_NIPO_TB(I).D0020
                SQL = SQL & ", " & D_NIPO_TB(I).D0025
                SQL = SQL & ", " & D_NIPO_TB(I).D0030
                SQL = SQL & ", " & D_NIPO_TB(I).D0035
                SQL = SQL & ", " & D_NIPO_TB(I).D0038
                SQL = SQL & ", " & D_NIPO_TB(I).D0040
                SQL = SQL & ", " & D_NIPO_TB(I).D0050
                SQL = SQL & ", " & D_NIPO_TB(I).D0060
                SQL = SQL & ",'" & SQL_ESC(D_NIPO_TB(I).D0070) & "'"     '（参考) k-code == 1 ならこれが取引先名、2，10 ならこれが商品名、それ以外ならこれが摘要
                SQL = SQL & ",'" & SQL_ESC(D_NIPO_TB(I).D0080) & "'"
                SQL = SQL & ",'" & SQL_ESC(D_NIPO_TB(I).D0085) & "'"
                SQL = SQL & ", " & D_NIPO_TB(I).D0090
                SQL = SQL & ", " & D_NIPO_TB(I).D0095
                SQL = SQL & ",'" & SQL_ESC(D_NIPO_TB(I).D0100) & "'"
                SQL = SQL & ",'" & SQL_ESC(D_NIPO_TB(I).D0105) & "'"
                SQL = SQL & ",'" & SQL_ESC(D_NIPO_TB(I).D0110) & "'"
                SQL = SQL & ",'" & SQL_ESC(D_NIPO_TB(I).D0115) & "'"
                SQL = SQL & ",'" & SQL_ESC(D_NIPO_TB(I).D0120) & "'"
                SQL = SQL & ",'" & SQL_ESC(D_NIPO_TB(I).D0125) & "'"
                SQL = SQL & ",'" & SQL_ESC(D_NIPO_TB(I).D0130) & "'"                     '"売上" or "訓練売"
                SQL = SQL & ",'" & SQL_ESC(D_NIPO_TB(I).D0135) & "'"
                SQL = SQL & ",'" & SQL_ESC(D_NIPO_TB(I).D0140) & "'"
                SQL = SQL & ",'" & SQL_ESC(D_NIPO_TB(I).D0150) & "'"
                SQL = SQL & ",'" & SQL_ESC(D_NIPO_TB(I).D0160) & "'"
                SQL = SQL & ",'" & SQL_ESC(D_NIPO_TB(I).D0170) & "'"
                SQL = SQL & ",'" & SQL_ESC(D_NIPO_TB(I).D0180) & "'"
                ' D0185 and D0195 go in unquoted as numbers; the readback below turns them into
                ' strings with CStr.
                SQL = SQL & ", " & D_NIPO_TB(I).D0185
                SQL = SQL & ",'" & SQL_ESC(D_NIPO_TB(I).D0190) & "'"
                SQL = SQL & ", " & D_NIPO_TB(I).D0195
                SQL = SQL & ")"
                ' Each element is sent as its own statement with no transaction around them. A
                ' failure partway leaves W_NIPO partly filled until the next call clears it.
                MSTDB.Execute(SQL_HED & SQL)
            Next

            ' まとめて SUM
            SQL = ""
            SQL = SQL & "SELECT D0010"      '0010 日付　(yyyyMMdd)
            SQL = SQL & "     , D0015"      '0015 チェーンコード
            SQL = SQL & "     , D0020"      '0020 機械コード
            SQL = SQL & "     , D0025"      '0025 レシート番号
            SQL = SQL & "     , D0030"      '0030 取引先コード
            SQL = SQL & "     , D0035"      '0035 納品書番号
            SQL = SQL & "     , D0038"      '0038 納品書行番号
            SQL = SQL & "     , D0040"      '0040 商品コード
            SQL = SQL & "     , D0050"      '0050 部門コード
            SQL = SQL & "     , D0060"      '0060 勘定科目コード
            SQL = SQL & "     , D0070"      '0070 商品名称 or 摘要　　（使ってない？）
            SQL = SQL & "     , D0080"      '0080 売上区分テキスト
            SQL = SQL & "     , D0085"      '0085 -
            SQL = SQL & "     , SUM(D0090) AS S0090"       '0120 小計
            SQL = SQL & "     , SUM(D0095) AS S0095"       '0095 小計
            SQL = SQL & "     , D0100"      '0130 税区分テキスト
            SQL = SQL & "     , D0105"      '0135 税率
            SQL = SQL & "     , D0110"      '0105 納品先住所１
            SQL = SQL & "     , D0115"      '0110 納品書番号(納品書単位にまとめるためのキー)
            SQL = SQL & "     , D0120"      '0140 伝票番号
            SQL = SQL & "     , D0125"      '0145 行番号
            SQL = SQL & "     , D0130"      '0125 仕訳区分テキスト ("売上" or "訓練と")
            SQL = SQL & "     , D0135"      '0150 内税区分コード
            SQL = SQL & "     , D0140"      '0150 標準課税総額    (使ってない？)
            SQL = SQL & "     , D0150"      '0150 非課税総額      (使ってない？)
            SQL = SQL & "     , D0160"      '0150 課税総額        (使ってない？)
            SQL = SQL & "     , D0170"      '0150 消費税額        (使ってない？)
            SQL = SQL & "     , D0180"      '0160 返品日付
            SQL = SQL & "     , D0185"      '0168 元伝票番号      (使ってない？)
            SQL = SQL & "     , D0190"      '0190 値引倍率        (使ってない？)
            SQL = SQL & "     , D0195"      '0191 値引率          (使ってない？)
            SQL = SQL & "  FROM W_NIPO"
            ' Every inserted column except the two summed ones is listed, so elements merge only
            ' when all 29 of those columns are equal.
            SQL = SQL & " GROUP BY D0010, D0015, D0020, D0025, D0030, D0035, D0038, D0040, D0050, D0060, D0070, D0080, D0085"
            SQL = SQL & "         ,D0100, D0105, D0110, D0115, D0120, D0125, D0130, D0135, D0140, D0150, D0160, D0170"
            SQL = SQL & "         ,D0180, D0185, D0190, D0195"
            ' Only these first eight columns set the order of the rebuilt array. Ties among them
            ' follow whatever order the database returns.
            SQL = SQL & " ORDER BY D0010, D0015, D0020, D0025, D0030, D0035, D0038, D0040"

            ' D_NIPO_GET also reassigns RS_D_NIPO inside the loop. The With block evaluated it
            ' once, so the loop keeps reading this grouped result.
            RS_D_NIPO = MSTDB.Execute(SQL)
            ' ALLCNT writes over D_NIPO_TB from index 0. The source elements are already in
            ' W_NIPO, so overwriting them does not change the query result.
            ALLCNT = 0
            With RS_D_NIPO
                Do Until .EOF
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0010 = ""
                    Else
                        D_NIPO_TB(ALLCNT).D0010 = .Fields("D0010").Value
                    End If
                    If IsDBNull(.Fields("D0015").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0015 = 0
                    Else
                        D_NIPO_TB(ALLCNT).D0015 = .Fields("D0015").Value
                    End If
                    If IsDBNull(.Fields("D0020").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0020 = 0
                    Else
                        D_NIPO_TB(ALLCNT).D0020 = .Fields("D0020").Value
                    End If
                    If IsDBNull(.Fields("D0025").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0025 = 0
                    Else
                        D_NIPO_TB(ALLCNT).D0025 = .Fields("D0025").Value
                    End If
                    If IsDBNull(.Fields("D0030").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0030 = 0
                    Else
                        D_NIPO_TB(ALLCNT).D0030 = .Fields("D0030").Value
                    End If
                    If IsDBNull(.Fields("D0035").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0035 = 0
                    Else
                        D_NIPO_TB(ALLCNT).D0035 = .Fields("D0035").Value
                    End If
                    If IsDBNull(.Fields("D0038").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0038 = 0
                    Else
                        D_NIPO_TB(ALLCNT).D0038 = .Fields("D0038").Value
                    End If
                    If IsDBNull(.Fields("D0040").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0040 = 0
                    Else
                        D_NIPO_TB(ALLCNT).D0040 = .Fields("D0040").Value
                    End If
                    If IsDBNull(.Fields("D0050").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0050 = 0
                    Else
                        D_NIPO_TB(ALLCNT).D0050 = .Fields("D0050").Value
                    End If
                    If IsDBNull(.Fields("D0060").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0060 = 0
                    Else
                        D_NIPO_TB(ALLCNT).D0060 = .Fields("D0060").Value
                    End If
                    If IsDBNull(.Fields("D0070").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0070 = ""
                    Else
                        D_NIPO_TB(ALLCNT).D0070 = .Fields("D0070").Value
                    End If
                    If IsDBNull(.Fields("D0080").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0080 = ""
                    Else
                        D_NIPO_TB(ALLCNT).D0080 = .Fields("D0080").Value
                    End If
                    If IsDBNull(.Fields("D0085").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0085 = ""
                    Else
                        D_NIPO_TB(ALLCNT).D0085 = .Fields("D0085").Value
                    End If
                    If IsDBNull(.Fields("S0090").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0090 = 0
                    Else
                        ' SUM comes back as a database numeric. CLng rounds any fraction to the
                        ' nearest whole number with halves going to even, so 2.5 becomes 2 and 3.5
                        ' becomes 4.
                        D_NIPO_TB(ALLCNT).D0090 = CLng(.Fields("S0090").Value)
                    End If
                    If IsDBNull(.Fields("S0095").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0095 = 0
                    Else
                        D_NIPO_TB(ALLCNT).D0095 = CLng(.Fields("S0095").Value)
                    End If
                    If IsDBNull(.Fields("D0100").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0100 = ""
                    Else
                        D_NIPO_TB(ALLCNT).D0100 = .Fields("D0100").Value
                    End If
                    If IsDBNull(.Fields("D0105").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0105 = ""
                    Else
                        D_NIPO_TB(ALLCNT).D0105 = .Fields("D0105").Value
                    End If
                    If IsDBNull(.Fields("D0110").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0110 = ""
                    Else
                        D_NIPO_TB(ALLCNT).D0110 = .Fields("D0110").Value
                    End If
                    If IsDBNull(.Fields("D0115").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0115 = ""
                    Else
                        D_NIPO_TB(ALLCNT).D0115 = .Fields("D0115").Value
                    End If
                    If IsDBNull(.Fields("D0120").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0120 = ""
                    Else
                        D_NIPO_TB(ALLCNT).D0120 = .Fields("D0120").Value
                    End If
                    If IsDBNull(.Fields("D0125").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0125 = ""
                    Else
                        D_NIPO_TB(ALLCNT).D0125 = .Fields("D0125").Value
                    End If
                    If IsDBNull(.Fields("D0130").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0130 = ""
                    Else
                        D_NIPO_TB(ALLCNT).D0130 = .Fields("D0130").Value
                    End If
                    If IsDBNull(.Fields("D0135").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0135 = ""
                    Else
                        D_NIPO_TB(ALLCNT).D0135 = .Fields("D0135").Value
                    End If
                    If IsDBNull(.Fields("D0140").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0140 = ""
                    Else
                        D_NIPO_TB(ALLCNT).D0140 = .Fields("D0140").Value
                    End If
                    If IsDBNull(.Fields("D0150").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0150 = ""
                    Else
                        D_NIPO_TB(ALLCNT).D0150 = .Fields("D0150").Value
                    End If
                    If IsDBNull(.Fields("D0160").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0160 = ""
                    Else
                        D_NIPO_TB(ALLCNT).D0160 = .Fields("D0160").Value
                    End If
                    If IsDBNull(.Fields("D0170").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0170 = ""
                    Else
                        D_NIPO_TB(ALLCNT).D0170 = .Fields("D0170").Value
                    End If
                    If IsDBNull(.Fields("D0180").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0180 = ""
                    Else
                        D_NIPO_TB(ALLCNT).D0180 = .Fields("D0180").Value
                    End If
                    If IsDBNull(.Fields("D0185").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0185 = ""
                    Else
                        ' CStr turns the numeric D0185 into its text form; for example, 0 becomes
                        ' "0".
                        D_NIPO_TB(ALLCNT).D0185 = CStr(.Fields("D0185").Value)
                    End If
                    If IsDBNull(.Fields("D0190").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0190 = ""
                    Else
                        D_NIPO_TB(ALLCNT).D0190 = .Fields("D0190").Value
                    End If
                    If IsDBNull(.Fields("D0195").Value) = True Then
                        D_NIPO_TB(ALLCNT).D0195 = ""
                    Else
                        D_NIPO_TB(ALLCNT).D0195 = CStr(.Fields("D0195").Value)
                    End If

                    ' ----------------------------------------------------------------
                    ' D_NIPO_TB に D0150 を追加する
                    ' まとめられる前のレコードから拾ってきている。

                    D_NIPO = D_NIPO_TB(ALLCNT)
                    ' D_NIPO_GET looks in D_NIPO, not W_NIPO, keyed on D0010, D0020, D0030, D0040,
                    ' D0050 and D0060 of the global D_NIPO just copied from this element. On a
                    ' match it overwrites D_NIPO's D0070 to D0160, but only D0150 is copied back.
                    ' With no match, the grouped D0150 stays.
                    If D_NIPO_GET() Then
                        D_NIPO_TB(ALLCNT).D0150 = D_NIPO.D0150
                    End If
                    ' ----------------------------------------------------------------


                    ALLCNT = ALLCNT + 1
                    .MoveNext()
                Loop
                ' With no rows read, D_NIPO_COUNT becomes 0.
                D_NIPO_COUNT = ALLCNT
                .Close()
            End With

            ' An exception in the readback skips this, leaving D_NIPO_TB partly overwritten while
            ' D_NIPO_COUNT keeps its old value.
            W_NIPO_ASSYUKU = True

        Catch ex As Exception
            ERROR_MESSAGE("", "W_NIPO_ASSYUKU", ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Replaces one day's rows in D_NIPO with the elements of D_NIPO_TB whose D0090 is not 0.
    ''' strDATE must be text CDate can parse. The delete matches its yyyyMMdd form, while each
    ''' inserted row keeps its own D0010. When SYS_UPLOAD_KBN is True, the delete and every insert
    ''' are also passed to MySQL_SQL_SET with chain and userid added. No transaction is used, so an
    ''' early exit after the delete leaves the day's rows removed.
    ''' </summary>
    Function D_NIPO_INSALL(ByVal strDATE As String) As Boolean

        D_NIPO_INSALL = False

        Try
            Dim SQL As String = ""
            Dim SQL_HED As String
            Dim SQL_COL As String
            Dim SQL_VAL As String
            SQL = ""
            SQL = SQL & "DELETE FROM D_NIPO"
            ' CDate throws for text it cannot parse, which ends in the catch before anything is
            ' deleted.
            SQL = SQL & " WHERE D0010 = '" & CDate(strDATE).ToString("yyyyMMdd") & "'"
            MSTDB.Execute(SQL)

            ' These module-level settings are reset before the statements below are passed to
            ' MySQL_SQL_SET.
            MySQL_MODE = "mline"
            MySQL_SQL_CNT = 0

            If SYS_UPLOAD_KBN = True Then
                ' SQL still holds the local DELETE. The copy passed on is that statement extended
                ' by chain and userid conditions joined with the %a% token.
                SQL = SQL & " %a% chain  = " & SYS_UPLOAD_CHAIN
                SQL = SQL & " %a% userid = " & SYS_USERID_BACK
                ' A failed MySQL_SQL_SET call exits with False even though the local delete has
                ' already run.
                If MySQL_SQL_SET("D_NIPO", SQL, 1) = False Then
                    Exit Function
                End If
            End If

            For I As Short = 0 To D_NIPO_COUNT - 1
                ' Elements whose D0090 is 0 are skipped, for example a group in which 100 and -100
                ' were summed.
                If D_NIPO_TB(I).D0090 <> 0 Then
                    ' The statement is built in three parts so that the upload copy can put extra
                    ' columns between the header and the column list and extra values before the
                    ' value list.
                    SQL_HED = ""
                    SQL_COL = ""
                    SQL_VAL = ""
                    SQL_HED = SQL_HED & "INSERT INTO D_NIPO("
                    SQL_COL = SQL_COL & " D0010"
                    SQL_COL = SQL_COL & ",D0015"
                    SQL_COL = SQL_COL & ",D0020"
                    SQL_COL = SQL_COL & ",D0025"
                    SQL_COL = SQL_COL & ",D0030"
                    SQL_COL = SQL_COL & ",D0035"
                    SQL_COL = SQL_COL & ",D0038"
                    SQL_COL = SQL_COL & ",D0040"
                    SQL_COL = SQL_COL & ",D0050"
                    SQL_COL = SQL_COL & ",D0060"
                    SQL_COL = SQL_COL & ",D0070"
                    SQL_COL = SQL_COL & ",D0080"
                    SQL_COL = SQL_COL & ",D0085"
                    SQL_COL = SQL_COL & ",D0090"
                    SQL_COL = SQL_COL & ",D0095"
                    SQL_COL = SQL_COL & ",D0100"
                    SQL_COL = SQL_COL & ",D0105"
                    SQL_COL = SQL_COL & ",D0110"
                    SQL_COL = SQL_COL & ",D0115"
                    SQL_COL = SQL_COL & ",D0120"
                    SQL_COL = SQL_COL & ",D0125"
                    SQL_COL = SQL_COL & ",D0130"
                    SQL_COL = SQL_COL & ",D0135"
                    SQL_COL = SQL_COL & ",D0140"
                    SQL_COL = SQL_COL & ",D0150"
                    SQL_COL = SQL_COL & ",D0160"
                    SQL_COL = SQL_COL & ",D0170"
                    SQL_COL = SQL_COL & ",D0180"
                    SQL_COL = SQL_COL & ",D0185"
                    SQL_COL = SQL_COL & ",D0190"
                    SQL_COL = SQL_COL & ",D0195"
                    ' The W_NIPO_ASSYUKU readback does not set D0220, so each slot writes whatever
                    ' D0220 it already held.
                    SQL_COL = SQL_COL & ",D0220"
                    SQL_COL = SQL_COL & ")"
                    SQL_COL = SQL_COL & " VALUES ("

                    SQL_VAL = SQL_VAL & " '" & SQL_ESC(D_NIPO_TB(I).D0010) & "'"
                    SQL_VAL = SQL_VAL & ", " & D_NIPO_TB(I).D0015
                    SQL_VAL = SQL_VAL & ", " & D_NIPO_TB(I).D0020
                    SQL_VAL = SQL_VAL & ", " & D_NIPO_TB(I).D0025
                    SQL_VAL = SQL_VAL & ", " & D_NIPO_TB(I).D0030
                    SQL_VAL = SQL_VAL & ", " & D_NIPO_TB(I).D0035
                    SQL_VAL = SQL_VAL & ", " & D_NIPO_TB(I).D0038
                    SQL_VAL = SQL_VAL & ", " & D_NIPO_TB(I).D0040
                    SQL_VAL = SQL_VAL & ", " & D_NIPO_TB(I).D0050
                    SQL_VAL = SQL_VAL & ", " & D_NIPO_TB(I).D0060
                    SQL_VAL = SQL_VAL & ",'" & SQL_ESC(D_NIPO_TB(I).D0070) & "'"
                    SQL_VAL = SQL_VAL & ",'" & SQL_ESC(D_NIPO_TB(I).D0080) & "'"
                    SQL_VAL = SQL_VAL & ",'" & SQL_ESC(D_NIPO_TB(I).D0085) & "'"
                    SQL_VAL = SQL_VAL & ", " & D_NIPO_TB(I).D0090
                    SQL_VAL = SQL_VAL & ", " & D_NIPO_TB(I).D0095
                    SQL_VAL = SQL_VAL & ",'" & SQL_ESC(D_NIPO_TB(I).D0100) & "'"
                    SQL_VAL = SQL_VAL & ",'" & SQL_ESC(D_NIPO_TB(I).D0105) & "'"
                    SQL_VAL = SQL_VAL & ",'" & SQL_ESC(D_NIPO_TB(I).D0110) & "'"
                    SQL_VAL = SQL_VAL & ",'" & SQL_ESC(D_NIPO_TB(I).D0115) & "'"
                    SQL_VAL = SQL_VAL & ",'" & SQL_ESC(D_NIPO_TB(I).D0120) & "'"
                    SQL_VAL = SQL_VAL & ",'" & SQL_ESC(D_NIPO_TB(I).D0125) & "'"
                    SQL_VAL = SQL_VAL & ",'" & SQL_ESC(D_NIPO_TB(I).D0130) & "'"
                    SQL_VAL = SQL_VAL & ",'" & SQL_ESC(D_NIPO_TB(I).D0135) & "'"
                    SQL_VAL = SQL_VAL & ",'" & SQL_ESC(D_NIPO_TB(I).D0140) & "'"
                    SQL_VAL = SQL_VAL & ",'" & SQL_ESC(D_NIPO_TB(I).D0150) & "'"
                    SQL_VAL = SQL_VAL & ",'" & SQL_ESC(D_NIPO_TB(I).D0160) & "'"
                    SQL_VAL = SQL_VAL & ",'" & SQL_ESC(D_NIPO_TB(I).D0170) & "'"
                    SQL_VAL = SQL_VAL & ",'" & SQL_ESC(D_NIPO_TB(I).D0180) & "'"
                    SQL_VAL = SQL_VAL & ", " & D_NIPO_TB(I).D0185
                    SQL_VAL = SQL_VAL & ",'" & SQL_ESC(D_NIPO_TB(I).D0190) & "'"
                    SQL_VAL = SQL_VAL & ", " & D_NIPO_TB(I).D0195
                    SQL_VAL = SQL_VAL & ",'" & SQL_ESC(D_NIPO_TB(I).D0220) & "'"         '項取削除Flg
                    SQL_VAL = SQL_VAL & ")"

                    SQL = ""
                    SQL = SQL & SQL_HED
                    SQL = SQL & SQL_COL
                    SQL = SQL & SQL_VAL
                    ' The local insert always runs first. The upload copy follows only when
                    ' SYS_UPLOAD_KBN is True.
                    MSTDB.Execute(SQL)

                    If SYS_UPLOAD_KBN = True Then
                        ' Trace: the upload copy reads "INSERT INTO D_NIPO(chain,userid,
                        ' D0010,...) VALUES (", then the chain value, the user id and the same
                        ' values. Both extra columns therefore lead their lists.
                        SQL = ""
                        SQL = SQL & SQL_HED
                        SQL = SQL & "chain,"
                        SQL = SQL & "userid,"
                        SQL = SQL & SQL_COL
                        SQL = SQL & SYS_UPLOAD_CHAIN & ", "
                        SQL = SQL & SYS_USERID_BACK & ", "
                        SQL = SQL & SQL_VAL
                        If MySQL_SQL_SET("D_NIPO", SQL, 1) = False Then
                            Exit Function
                        End If
                    End If
                End If
            Next
            If SYS_UPLOAD_KBN = True Then
                ' A last call with an empty statement follows the loop. Its failure also returns
                ' False, after all local inserts are done.
                If MySQL_SQL_SET("D_NIPO", "", 1) = False Then
                    Exit Function
                End If
            End If
            D_NIPO_INSALL = True

        Catch ex As Exception
            ERROR_MESSAGE("", "D_NIPO_INSALL", ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Inserts the global D_NIPO into the table named by strKUBUN followed by _NIPO, so the default
    ''' "D" targets D_NIPO and "W" would target W_NIPO. It writes a 20-column layout, separate from
    ''' the one D_NIPO_INSALL uses. D0020 to D0060, D0090, D0100 and D0120 are unquoted; the rest
    ''' are quoted through SQL_ESC.
    ''' </summary>
    Function D_NIPO_INS(Optional ByVal strKUBUN As String = "D") As Boolean

        D_NIPO_INS = False

        Try
            Dim SQL As String = ""

            SQL = ""
            SQL = SQL & "INSERT INTO " & strKUBUN & "_NIPO"
            SQL = SQL & "(D0010"            '0010 日付　(yyyyMMdd)
            SQL = SQL & ",D0020"            '0020 チェーンコード
            SQL = SQL & ",D0030"            '0030 機械コード
            SQL = SQL & ",D0040"            '0040 取引区分
            SQL = SQL & ",D0050"            '0050 取引先コード
            SQL = SQL & ",D0060"            '0060 納品書番号
            SQL = SQL & ",D0070"            '0070 商品名称 or 摘要
            SQL = SQL & ",D0080"            '0080 売上区分テキスト
            SQL = SQL & ",D0090"            '0120 金額      (小計)
            SQL = SQL & ",D0100"            '0130 税区分テキスト
            SQL = SQL & ",D0110"            '0105 納品先住所１
            SQL = SQL & ",D0120"            '0140 伝票番号
            SQL = SQL & ",D0130"            '0125 仕訳区分テキスト ("売上" or "訓練と")
            SQL = SQL & ",D0140"            '0150 標準課税総額    (使ってない？)
            SQL = SQL & ",D0150"            '0150 非課税総額      (使ってない？)
            SQL = SQL & ",D0160"            '0150 課税総額        (使ってない？)
            SQL = SQL & ",D0105"            '0105
            SQL = SQL & ",D0115"            '0115
            SQL = SQL & ",D0125"            '0125
            SQL = SQL & ",D0135"            '0135
            SQL = SQL & ")"
            SQL = SQL & " VALUES "
            SQL = SQL & "('" & SQL_ESC(D_NIPO.D0010) & "'"       '0010 日付　(yyyyMMdd)
            SQL = SQL & ", " & D_NIPO.D0020             '0020 チェーンコード
            SQL = SQL & ", " & D_NIPO.D0030             '0030 機械コード
            SQL = SQL & ", " & D_NIPO.D0040             '0040 取引区分
            SQL = SQL & ", " & D_NIPO.D0050             '0050 取引先コード
            SQL = SQL & ", " & D_NIPO.D0060             '0060 納品書番号
            SQL = SQL & ",'" & SQL_ESC(D_NIPO.D0070) & "'"       '0070 商品名称 or 摘要
            SQL = SQL & ",'" & SQL_ESC(D_NIPO.D0080) & "'"       '0080 売上区分テキスト
            SQL = SQL & ", " & D_NIPO.D0090             '0120 金額      (小計)
            SQL = SQL & ", " & D_NIPO.D0100             '0130 税区分テキスト
            SQL = SQL & ",'" & SQL_ESC(D_NIPO.D0110) & "'"       '0105 納品先住所１
            SQL = SQL & ", " & D_NIPO.D0120             '0140 伝票番号
            SQL = SQL & ",'" & SQL_ESC(D_NIPO.D0130) & "'"       '0125 仕訳区分テキスト ("売上" or "訓練と")
            SQL = SQL & ",'" & SQL_ESC(D_NIPO.D0140) & "'"       '0150 標準課税総額    (使ってない？)
            SQL = SQL & ",'" & SQL_ESC(D_NIPO.D0150) & "'"       '0150 非課税総額      (使ってない？)
            SQL = SQL & ",'" & SQL_ESC(D_NIPO.D0160) & "'"       '0150 課税総額        (使ってない？)
            SQL = SQL & ",'" & SQL_ESC(D_NIPO.D0105) & "'"       '0105 納品先住所２
            SQL = SQL & ",'" & SQL_ESC(D_NIPO.D0115) & "'"       '0115 納品書番号
            SQL = SQL & ",'" & SQL_ESC(D_NIPO.D0125) & "'"       '0125 行番号
            SQL = SQL & ",'" & SQL_ESC(D_NIPO.D0135) & "'"       '0135 入力数
            SQL = SQL & ")"
            MSTDB.Execute(SQL)

            D_NIPO_INS = True

        Catch ex As Exception
            ERROR_MESSAGE("", "D_NIPO_INS", ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Reads the D_NIPO row that matches the global D_NIPO's D0010 and D0020 to D0060, and copies
    ''' D0070 to D0160 into D_NIPO. The result is True only when a row is found. If several rows
    ''' match, only the first is read. Key fields and unlisted fields stay as they were.
    ''' </summary>
    Function D_NIPO_GET() As Boolean

        D_NIPO_GET = False

        Try
            Dim SQL As String = ""

            SQL = ""
            SQL = SQL & "SELECT * FROM D_NIPO"
            ' D0010 is compared as quoted text, so it must match the stored format exactly, such
            ' as eight-digit yyyyMMdd. The other five keys are unquoted numbers.
            SQL = SQL & " WHERE D0010 = '" & SQL_ESC(D_NIPO.D0010) & "'"       '0010 日付　(yyyyMMdd)
            SQL = SQL & "   AND D0020 =  " & D_NIPO.D0020              '0020 チェーンコード
            SQL = SQL & "   AND D0030 =  " & D_NIPO.D0030              '0030 機械コード
            SQL = SQL & "   AND D0040 =  " & D_NIPO.D0040              '0040 取引区分
            SQL = SQL & "   AND D0050 =  " & D_NIPO.D0050              '0050 取引先コード
            SQL = SQL & "   AND D0060 =  " & D_NIPO.D0060              '0060 納品書番号
            RS_D_NIPO = MSTDB.Execute(SQL)

            With RS_D_NIPO


                If .EOF = False Then
                    If IsDBNull(.Fields("D0070").Value) = True Then     'D0070 商品名称 or 摘要
                        D_NIPO.D0070 = ""
                    Else
                        D_NIPO.D0070 = .Fields("D0070").Value
                    End If
                    If IsDBNull(.Fields("D0080").Value) = True Then     'D0080 売上区分テキスト
                        D_NIPO.D0080 = ""
                    Else
                        D_NIPO.D0080 = .Fields("D0080").Value
                    End If
                    If IsDBNull(.Fields("D0090").Value) = True Then     'D0090 金額
                        D_NIPO.D0090 = 0
                    Else
                        ' CLng rounds a fractional amount to the nearest whole number.
                        D_NIPO.D0090 = CLng(.Fields("D0090").Value)
                    End If
                    ' A null gives "0" and an empty string gives 0, so D0100 is never blank when
                    ' D_NIPO_UPD writes it unquoted. D0120 below gets the same treatment.
                    If IsDBNull(.Fields("D0100").Value) = True Then     'D0100 税区分テキスト
                        D_NIPO.D0100 = "0"
                    Else
                        D_NIPO.D0100 = .Fields("D0100").Value
                    End If
                    If D_NIPO.D0100 = "" Then
                        D_NIPO.D0100 = 0
                    End If
                    If IsDBNull(.Fields("D0110").Value) = True Then     'D0110 納品先住所１
                        D_NIPO.D0110 = ""
                    Else
                        D_NIPO.D0110 = .Fields("D0110").Value
                    End If
                    If IsDBNull(.Fields("D0120").Value) = True Then     'D0120 伝票番号
                        D_NIPO.D0120 = "0"
                    Else
                        D_NIPO.D0120 = .Fields("D0120").Value
                    End If
                    If D_NIPO.D0120 = "" Then
                        D_NIPO.D0120 = 0
                    End If
                    If IsDBNull(.Fields("D0130").Value) = True Then     'D0130 仕訳区分テキスト
                        D_NIPO.D0130 = ""
                    Else
                        D_NIPO.D0130 = .Fields("D0130").Value
                    End If
                    If IsDBNull(.Fields("D0140").Value) = True Then     'D0140 標準課税総額    (使ってない？)
                        D_NIPO.D0140 = ""
                    Else
                        D_NIPO.D0140 = .Fields("D0140").Value
                    End If
                    If IsDBNull(.Fields("D0150").Value) = True Then     'D0150 非課税総額      (使ってない？)
                        D_NIPO.D0150 = ""
                    Else
                        D_NIPO.D0150 = .Fields("D0150").Value
                    End If
                    If IsDBNull(.Fields("D0160").Value) = True Then     'D0160 課税総額        (使ってない？)
                        D_NIPO.D0160 = ""
                    Else
                        D_NIPO.D0160 = .Fields("D0160").Value
                    End If
                    ' Set only inside the found branch; the recordset is closed either way.
                    D_NIPO_GET = True
                End If

                .Close()
            End With

        Catch ex As Exception
            ERROR_MESSAGE("", "D_NIPO_GET", ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Rewrites D0070 to D0160 of the D_NIPO row that has the global D_NIPO's six key fields. Every
    ''' one of those fields is written, so ones the caller has not changed must already hold the
    ''' row's values, as D_NIPO_GET leaves them. D0090, D0100 and D0120 go in unquoted. The result
    ''' is True whenever the statement runs, whether or not a row matched.
    ''' </summary>
    Function D_NIPO_UPD() As Boolean

        D_NIPO_UPD = False

        Try
            Dim SQL As String = ""

            SQL = ""
            SQL = SQL & "UPDATE D_NIPO"
            SQL = SQL & "   SET D0070 = '" & SQL_ESC(D_NIPO.D0070) & "'"     '(参考) k-code == 1 ならこれが取引先名、2 ならこれが商品名、それ以外ならこれが摘要
            SQL = SQL & "     , D0080 = '" & SQL_ESC(D_NIPO.D0080) & "'"     'D0080 売上区分テキスト
            SQL = SQL & "     , D0090 =  " & D_NIPO.D0090            'D0090 小計               (-C48-A48)+D48
            SQL = SQL & "     , D0100 =  " & D_NIPO.D0100
            SQL = SQL & "     , D0110 = '" & SQL_ESC(D_NIPO.D0110) & "'"     'D0110 納品先住所１
            SQL = SQL & "     , D0120 =  " & D_NIPO.D0120
            SQL = SQL & "     , D0130 = '" & SQL_ESC(D_NIPO.D0130) & "'"     'D0130 売上 or 訓練と
            SQL = SQL & "     , D0140 = '" & SQL_ESC(D_NIPO.D0140) & "'"     'D0140 標準課税総額
            SQL = SQL & "     , D0150 = '" & SQL_ESC(D_NIPO.D0150) & "'"     'D0150 非課税総額
            SQL = SQL & "     , D0160 = '" & SQL_ESC(D_NIPO.D0160) & "'"     'D0160 課税総額
            SQL = SQL & " WHERE D0010 = '" & SQL_ESC(D_NIPO.D0010) & "'"     'D0010 日付　(yyyyMMdd)
            SQL = SQL & "   AND D0020 =  " & D_NIPO.D0020
            SQL = SQL & "   AND D0030 =  " & D_NIPO.D0030
            SQL = SQL & "   AND D0040 =  " & D_NIPO.D0040
            SQL = SQL & "   AND D0050 =  " & D_NIPO.D0050
            SQL = SQL & "   AND D0060 =  " & D_NIPO.D0060
            ' The Execute result replaces the shared RS_D_NIPO reference.
            RS_D_NIPO = MSTDB.Execute(SQL)

            D_NIPO_UPD = True

        Catch ex As Exception
            ERROR_MESSAGE("", "D_NIPO_UPD", ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Deletes the D_NIPO rows matching the six key fields of D_NIPO. The result is True whenever
    ''' the statement runs, even with no match.
    ''' </summary>
    Function D_NIPO_DEL() As Boolean

        D_NIPO_DEL = False

        Try

            Dim SQL As String = ""

            SQL = ""
            SQL = SQL & "DELETE FROM D_NIPO"
            SQL = SQL & " WHERE D0010 = '" & SQL_ESC(D_NIPO.D0010) & "'"       '0010 日付　(yyyyMMdd)
            SQL = SQL & "   AND D0020 =  " & D_NIPO.D0020              '0020 チェーンコード
            SQL = SQL & "   AND D0030 =  " & D_NIPO.D0030              '0030 機械コード
            SQL = SQL & "   AND D0040 =  " & D_NIPO.D0040              '0040 取引区分
            SQL = SQL & "   AND D0050 =  " & D_NIPO.D0050              '0050 取引先コード
            SQL = SQL & "   AND D0060 =  " & D_NIPO.D0060              '0060 納品書番号
            MSTDB.Execute(SQL)

            D_NIPO_DEL = True

        Catch ex As Exception
            ERROR_MESSAGE("", "D_NIPO_DEL", ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Doubles every single quote, so a value placed between single quotes in the SQL text stays
    ''' one literal: a'b becomes a''b. Each quoted record field in this module passes through here.
    ''' </summary>
    Private Function SQL_ESC(ByVal strVAL As String) As String
        SQL_ESC = Replace(strVAL, "'", "''")
    End Function
End Module
