' Builds the current-stock table, reads the stock in/out table D_IOSU, and writes rows to it, all
' through the shared MSTDB connection. The read functions copy each row into the shared arrays
' D_TZAI_TB and D_IOSU_TB, set the matching counts D_TZAI_CNT and D_IOSU_CNT, and leave the last
' recordset in RS_D_TZAI or RS_D_IOSU. Insert and update take their values from the shared D_IOSU
' record, so callers fill that record first. Every function catches its own exceptions, reports
' them through ERROR_MESSAGE and returns False, or 0 for the number lookup.
Option Strict Off
Option Explicit On

Imports System.Data.Odbc
Imports VB = Microsoft.VisualBasic
Imports ADODB

Partial Module mod72MPOSDAT
    ''------------------------------------------------------------------------------------------------
    ''
    ''   機能      : 現在在庫作成
    ''
    ''   変数      :  strKISYU    : 機種名称
    ''             :  strZAIKO    : 在庫名称
    ''             :  intSIIRE    : 入力仕入先コード
    ''             :  strJANCD    : 入力JANコード
    ''             :  strTANAKBN  : 単品区分 0:商品 1:単品
    ''             :  intBUMON    : 部門
    ''             :  strKUBUN    : 区分 1:全在庫 2:黒板
    ''   返送値    :    True      : 該当データあり
    ''             :    False     : 該当データなし
    ''   備考      :
    ''
    ''------------------------------------------------------------------------------------------------
    Public Function GENZAI_ZAIKO_GET(strKISYU As String, strZAIKO As String, Optional ByVal intSIIRE As Integer = 0, Optional ByVal strJANCD As String = "", Optional ByVal strTANAKBN As String = "", Optional ByVal intBUMON As Integer = 0, Optional ByVal intNARABI As Integer = 0, Optional ByVal strKUBUN As String = "") As Boolean

        Dim SQLSTR As String
        Dim RS As ADODB.Recordset
        Dim strCOMSQL As String
        Dim INDEX As Integer          'レコードアクセスカウンタ

        ' Set before the Try, so an exception anywhere below leaves the result False and
        ' D_TZAI_CNT unchanged.
        GENZAI_ZAIKO_GET = False

        Try

            Dim strKIDATE As String
            Dim strZADATE As String

            ' The two dates arrive as YYYYMMDD and are reshaped to YYYY/MM/DD for
            ' GENZAI_ZAIKO_SQL, using character positions 1–4, 5–6 and 7–8; shorter input gives
            ' empty parts rather than an error.
            strKIDATE = Mid(strKISYU, 1, 4) & "/" & Mid(strKISYU, 5, 2) & "/" & Mid(strKISYU, 7, 2)
            strZADATE = Mid(strZAIKO, 1, 4) & "/" & Mid(strZAIKO, 5, 2) & "/" & Mid(strZAIKO, 7, 2)

            ' This inner query supplies the JANCD and SURYO columns that the outer query reads as
            ' A; strKUBUN and strJANCD are handed on to it unchanged.
            SQLSTR = mod44在庫管理.GENZAI_ZAIKO_SQL(strKIDATE, strZADATE, strJANCD, strKUBUN)

            strCOMSQL = ""
            ' Item master joined to the department master, so each item carries its department's
            ' D0080 as ZEIRT.
            strCOMSQL = "SELECT M_ITEM.*, M_BUMN.D0080 AS ZEIRT FROM M_ITEM INNER JOIN M_BUMN ON M_ITEM.D0070 = M_BUMN.D0010"

            ' The LEFT JOIN keeps stock rows whose JAN code has no item master row; their M
            ' columns come back as DBNull, and the loop below drops them by testing M0020.
            SQLSTR = "SELECT A.JANCD AS JANCD" _
                   & "     , A.SURYO AS ZAIKO" _
                   & "     , M.D0020 AS M0020" _
                   & "     , M.D0050 AS M0050" _
                   & "     , M.D0060 AS M0060" _
                   & "     , M.D0070 AS M0070" _
                   & "     , M.D0090 AS M0090" _
                   & "     , M.D0150 AS M0150" _
                   & "     , M.D0160 AS M0160" _
                   & "     , M.D0170 AS M0170" _
                   & "     , M.D0180 AS M0180" _
                   & "     , M.D0190 AS M0190" _
                   & "     , M.D0230 AS M0230" _
                   & "     , M.D0240 AS M0240" _
                   & "     , M.ZEIRT AS ZEIRT" _
                   & " From (" & SQLSTR & ") A LEFT Join (" & strCOMSQL & ") M ON A.JANCD = M.D0010"

            'sort順序 2016/06
            If strTANAKBN = "1" Then
                ' With strTANAKBN "1" the rows are ordered by JAN code only; any other value takes
                ' the branch below.
                SQLSTR = SQLSTR & " ORDER BY A.JANCD"
            Else
                If intNARABI = 0 Then
                    ' Ordered by supplier code (D0150), then department (D0070), then JAN code.
                    SQLSTR = SQLSTR & " ORDER BY M.D0150, M.D0070, A.JANCD"
                Else
                    ' A nonzero intNARABI adds D0040 as a sort key between department and JAN
                    ' code.
                    SQLSTR = SQLSTR & " ORDER BY M.D0150, M.D0070, M.D0040, A.JANCD"
                End If
            End If

            'SQL実行
            RS_D_TZAI = MSTDB.Execute(SQLSTR)

            ' INDEX is both the count of accepted rows and the slot the next row is written into.
            INDEX = 0
            RS = RS_D_TZAI
            Do Until RS.EOF

                ' The array is resized on every row to INDEX+1 elements, but INDEX only advances
                ' for accepted rows, so a rejected row is overwritten by the next one. When the
                ' last row is rejected, a leftover element remains past D_TZAI_CNT.
                ReDim Preserve D_TZAI_TB(INDEX)

                '取得項目テーブルセット
                If IsDBNull(RS.Fields("JANCD").Value) Then
                    D_TZAI_TB(INDEX).JANCD = ""
                Else
                    D_TZAI_TB(INDEX).JANCD = RS.Fields("JANCD").Value
                End If

                ' A DBNull stock quantity is stored as 0; for master-less rows, JANCD and ZAIKO
                ' are still written to the slot but never counted.
                If IsDBNull(RS.Fields("ZAIKO").Value) Then
                    D_TZAI_TB(INDEX).ZAIKO = 0
                Else
                    D_TZAI_TB(INDEX).ZAIKO = RS.Fields("ZAIKO").Value
                End If

                '未登録データはスルー()
                If Not IsDBNull(RS.Fields("M0020").Value) Then

                    ' Reached only when the item master matched. Each DBNull master column becomes
                    ' 0 for numeric fields and "" for text fields.
                    D_TZAI_TB(INDEX).M0020 = RS.Fields("M0020").Value

                    If IsDBNull(RS.Fields("M0050").Value) Then
                        D_TZAI_TB(INDEX).M0050 = 0
                    Else
                        ' M0050 is explicitly converted with CInt. The other fields rely on Option
                        ' Strict Off to convert implicitly on assignment.
                        D_TZAI_TB(INDEX).M0050 = CInt(RS.Fields("M0050").Value)
                    End If

                    If IsDBNull(RS.Fields("M0060").Value) Then
                        D_TZAI_TB(INDEX).M0060 = 0
                    Else
                        D_TZAI_TB(INDEX).M0060 = RS.Fields("M0060").Value
                    End If

                    If IsDBNull(RS.Fields("M0070").Value) Then
                        D_TZAI_TB(INDEX).M0070 = 0
                    Else
                        D_TZAI_TB(INDEX).M0070 = RS.Fields("M0070").Value
                    End If

                    If IsDBNull(RS.Fields("M0090").Value) Then
                        D_TZAI_TB(INDEX).M0090 = ""
                    Else
                        D_TZAI_TB(INDEX).M0090 = RS.Fields("M0090").Value
                    End If

                    If IsDBNull(RS.Fields("M0150").Value) Then
                        D_TZAI_TB(INDEX).M0150 = ""
                    Else
                        D_TZAI_TB(INDEX).M0150 = RS.Fields("M0150").Value
                    End If

                    If IsDBNull(RS.Fields("M0160").Value) Then
                        D_TZAI_TB(INDEX).M0160 = ""
                    Else
                        D_TZAI_TB(INDEX).M0160 = RS.Fields("M0160").Value
                    End If

                    If IsDBNull(RS.Fields("M0170").Value) Then
                        D_TZAI_TB(INDEX).M0170 = ""
                    Else
                        D_TZAI_TB(INDEX).M0170 = RS.Fields("M0170").Value
                    End If

                    If IsDBNull(RS.Fields("M0180").Value) Then
                        D_TZAI_TB(INDEX).M0180 = ""
                    Else
                        D_TZAI_TB(INDEX).M0180 = RS.Fields("M0180").Value
                    End If

                    If IsDBNull(RS.Fields("M0190").Value) Then
                        D_TZAI_TB(INDEX).M0190 = ""
                    Else
                        D_TZAI_TB(INDEX).M0190 = RS.Fields("M0190").Value
                    End If

                    If IsDBNull(RS.Fields("M0190").Value) Then
                        D_TZAI_TB(INDEX).M0190 = ""
                    Else
                        D_TZAI_TB(INDEX).M0190 = RS.Fields("M0190").Value
                    End If

                    If IsDBNull(RS.Fields("M0230").Value) Then
                        D_TZAI_TB(INDEX).M0230 = ""
                    Else
                        D_TZAI_TB(INDEX).M0230 = RS.Fields("M0230").Value
                    End If

                    If IsDBNull(RS.Fields("M0240").Value) Then
                        D_TZAI_TB(INDEX).M0240 = 0
                    Else
                        D_TZAI_TB(INDEX).M0240 = RS.Fields("M0240").Value
                    End If

                    If IsDBNull(RS.Fields("ZEIRT").Value) Then
                        D_TZAI_TB(INDEX).ZEIRT = 0
                    Else
                        D_TZAI_TB(INDEX).ZEIRT = RS.Fields("ZEIRT").Value
                    End If

                    '削除データはスルー
                    If Mid(D_TZAI_TB(INDEX).M0090, 4, 1) = "1" Then GoTo RS_NEXT

                    'SKIP条件クリア
                    If strJANCD = "" Then
                        ' Rows whose M0090 has "1" as its fourth character have already jumped to
                        ' RS_NEXT. With no JAN code given, the supplier and department filters
                        ' apply, and a value of 0 disables each one.
                        If intSIIRE <> 0 Then
                            ' The supplier code is compared as text. With intSIIRE = 12, an M0150
                            ' of "12" passes, but "012" is skipped.
                            If D_TZAI_TB(INDEX).M0150 <> intSIIRE.ToString Then GoTo RS_NEXT
                        End If
                        If intBUMON <> 0 Then
                            ' With intBUMON = 5, only rows whose department M0070 equals 5 are
                            ' kept.
                            If D_TZAI_TB(INDEX).M0070 <> intBUMON Then GoTo RS_NEXT
                        End If
                    Else
                        ' A JAN code argument overrides the supplier and department filters, and
                        ' only rows with that exact JAN code are kept.
                        If D_TZAI_TB(INDEX).JANCD <> strJANCD Then GoTo RS_NEXT
                    End If

                    ' Only here is a row accepted, so D_TZAI_CNT counts just registered, undeleted
                    ' rows that pass the filters.
                    INDEX = INDEX + 1

                End If

' Every skip lands here, so the recordset always advances and the loop ends at EOF.
RS_NEXT:
                RS.MoveNext()
            Loop
            RS.Close()
            ' Readers must use D_TZAI_CNT, not the array bound. With no rows at all, the array is
            ' never resized and keeps its earlier contents, while the count becomes 0.
            D_TZAI_CNT = INDEX
            GENZAI_ZAIKO_GET = True
            RS = Nothing

        Catch SLQEX As Exception
            ' D_TZAI_CNT keeps its previous value on error, and the function returns False.
            Call ERROR_MESSAGE("", "GENZAI_ZAIKO_GET", SLQEX.Message)
        End Try

    End Function

    ''------------------------------------------------------------------------------------------------
    ''
    ''   機能      : 入出庫データから該当区分のデータを全件取得
    ''
    ''   変数      : KUBUN     : データ区分 1.,
    ''             :             EDATE1   : 日付 YYYYMMDD
    ''             :             EDATE2   : 日付 YYYYMMDD
    ''   返送値    :    True      : Good
    ''             :    False     : Other
    ''   備考      :
    ''
    ''------------------------------------------------------------------------------------------------
    Public Function D_IOSU_GETALL(ByVal strKUBUN As String,
                                  ByVal strEDATE1 As String,
                                  Optional ByVal strEDATE2 As String = "",
                                  Optional ByVal intNYUSYUKKO As Integer = 0) As Boolean

        Dim SQLSTR As String
        Dim RS As ADODB.Recordset
        Dim intRowCount As Short   'Recordset RowCount

        ' False until the whole read completes, so on an exception D_IOSU_CNT keeps its previous
        ' value.
        D_IOSU_GETALL = False

        Try
            SQLSTR = ""
            SQLSTR = SQLSTR & "SELECT * FROM D_IOSU"
            ' Rows are always filtered by D0080 equal to the given category, with single quotes
            ' doubled.
            SQLSTR = SQLSTR & " WHERE D0080  = '" & Replace(strKUBUN, "'", "''") & "'"
            ' The date condition on D0020 is added only for category "1"; other categories return
            ' all dates.
            If strKUBUN = "1" Then
                ' With no second date, only the exact date strEDATE1 matches. Otherwise both ends
                ' of the range are inclusive text comparisons, which sort correctly for YYYYMMDD
                ' values.
                If strEDATE2 = "" Then
                    SQLSTR = SQLSTR & "   AND D0020  = '" & Replace(strEDATE1, "'", "''") & "'"
                Else
                    SQLSTR = SQLSTR & "   AND D0020  >= '" & Replace(strEDATE1, "'", "''") & "'"
                    SQLSTR = SQLSTR & "   AND D0020  <= '" & Replace(strEDATE2, "'", "''") & "'"
                End If
            End If
            '2010/02/18   入出力区分追加
            If intNYUSYUKKO <> 0 Then
                ' A nonzero intNYUSYUKKO restricts D0040, written as quoted text. With 3, the
                ' clause is D0040 = '3', and 0 means no restriction.
                SQLSTR = SQLSTR & "   AND D0040  =  '" & intNYUSYUKKO & "'"
            End If

            ' The recordset is also stored in the shared RS_D_IOSU, which the next
            ' D_IOSU_GET_INDEX call replaces.
            RS_D_IOSU = MSTDB.Execute(SQLSTR)
            RS = RS_D_IOSU

            With RS
                intRowCount = 0
                Do Until .EOF

                    ' The array grows one element per row and keeps the earlier ones. An empty
                    ' result leaves the array as it was, with a count of 0.
                    ReDim Preserve D_IOSU_TB(intRowCount)

                    ' Each DBNull column becomes 0 for numeric fields (D0010, D0050, D0090–D0120)
                    ' and "" for text fields.
                    If IsDBNull(.Fields("D0010").Value) Then
                        D_IOSU_TB(intRowCount).D0010 = 0
                    Else
                        D_IOSU_TB(intRowCount).D0010 = .Fields("D0010").Value
                    End If

                    If IsDBNull(.Fields("D0020").Value) Then
                        D_IOSU_TB(intRowCount).D0020 = ""
                    Else
                        D_IOSU_TB(intRowCount).D0020 = .Fields("D0020").Value
                    End If

                    If IsDBNull(.Fields("D0030").Value) Then
                        D_IOSU_TB(intRowCount).D0030 = ""
                    Else
                        D_IOSU_TB(intRowCount).D0030 = .Fields("D0030").Value
                    End If

                    If IsDBNull(.Fields("D0040").Value) Then
                        D_IOSU_TB(intRowCount).D0040 = ""
                    Else
                        D_IOSU_TB(intRowCount).D0040 = .Fields("D0040").Value
                    End If

                    If IsDBNull(.Fields("D0050").Value) Then
                        D_IOSU_TB(intRowCount).D0050 = 0
                    Else
                        D_IOSU_TB(intRowCount).D0050 = .Fields("D0050").Value
                    End If

                    If IsDBNull(.Fields("D0060").Value) Then
                        D_IOSU_TB(intRowCount).D0060 = ""
                    Else
                        D_IOSU_TB(intRowCount).D0060 = .Fields("D0060").Value
                    End If

                    If IsDBNull(.Fields("D0070").Value) Then
                        D_IOSU_TB(intRowCount).D0070 = ""
                    Else
                        D_IOSU_TB(intRowCount).D0070 = .Fields("D0070").Value
                    End If

                    If IsDBNull(.Fields("D0080").Value) Then
                        D_IOSU_TB(intRowCount).D0080 = ""
                    Else
                        D_IOSU_TB(intRowCount).D0080 = .Fields("D0080").Value
                    End If

                    If IsDBNull(.Fields("D0090").Value) Then
                        D_IOSU_TB(intRowCount).D0090 = 0
                    Else
                        D_IOSU_TB(intRowCount).D0090 = .Fields("D0090").Value
                    End If

                    If IsDBNull(.Fields("D0100").Value) Then
                        D_IOSU_TB(intRowCount).D0100 = 0
                    Else
                        D_IOSU_TB(intRowCount).D0100 = .Fields("D0100").Value
                    End If

                    If IsDBNull(.Fields("D0110").Value) Then
                        D_IOSU_TB(intRowCount).D0110 = 0
                    Else
                        D_IOSU_TB(intRowCount).D0110 = .Fields("D0110").Value
                    End If

                    If IsDBNull(.Fields("D0120").Value) Then
                        D_IOSU_TB(intRowCount).D0120 = 0
                    Else
                        D_IOSU_TB(intRowCount).D0120 = .Fields("D0120").Value
                    End If

                    If IsDBNull(.Fields("D0130").Value) Then
                        D_IOSU_TB(intRowCount).D0130 = ""
                    Else
                        D_IOSU_TB(intRowCount).D0130 = .Fields("D0130").Value
                    End If

                    If IsDBNull(.Fields("D0140").Value) Then
                        D_IOSU_TB(intRowCount).D0140 = ""
                    Else
                        D_IOSU_TB(intRowCount).D0140 = .Fields("D0140").Value
                    End If


                    ' Every returned row is kept, with no skipping, so the count always equals the
                    ' array length.
                    intRowCount = intRowCount + 1

                    .MoveNext()
                Loop
                .Close()
            End With
            ' Callers iterate D_IOSU_TB from 0 to D_IOSU_CNT - 1.
            D_IOSU_CNT = intRowCount
            RS = Nothing
            D_IOSU_GETALL = True

        Catch SLQEX As Exception
            Call ERROR_MESSAGE("", "D_IOSU_GETALL", SLQEX.Message)
            ' Closes the recordset only if it was opened and is still open, since the failure may
            ' have come from Execute itself.
            If Not RS Is Nothing AndAlso RS.State <> ADODB.ObjectStateEnum.adStateClosed Then
                RS.Close()
            End If
            RS = Nothing
        End Try

    End Function
    ''------------------------------------------------------------------------------------------------
    ''
    ''   機能      : 入出庫データから次のデータ番号を取得
    ''
    ''   変数      : 
    ''             :   
    ''   返送値    :  >0      : 次の伝票番号
    ''   備考      :
    ''
    ''------------------------------------------------------------------------------------------------
    Public Function D_IOSU_GET_INDEX() As Integer

        Dim SQLSTR As String
        Dim RS As ADODB.Recordset
        Dim intRowMAX As Integer   'Recordset RowCount MAX

        ' Stays 0 on failure, and 0 never occurs as a success value, so callers can tell the two
        ' apart.
        D_IOSU_GET_INDEX = 0

        Try

            ' The next number is one past the highest D0010 at query time.
            SQLSTR = "SELECT MAX(D0010) AS MAXNO FROM D_IOSU"

            RS_D_IOSU = MSTDB.Execute(SQLSTR)
            RS = RS_D_IOSU

            With RS

                ' An empty table returns one row with a DBNull MAXNO, which counts as 0, so the
                ' first number issued is 1. For example, a maximum of 41 yields 42.
                If Not .EOF Then
                    If IsDBNull(.Fields("MAXNO").Value) Then
                        intRowMAX = 0
                    Else
                        intRowMAX = .Fields("MAXNO").Value
                    End If
                End If

                .Close()
                RS = Nothing
            End With

            D_IOSU_GET_INDEX = intRowMAX + 1

        Catch SLQEX As Exception
            ' The return value stays 0.
            Call ERROR_MESSAGE("", "D_IOSU_GET_INDEX", SLQEX.Message)
        End Try

    End Function
    ''------------------------------------------------------------------------------------------------
    ''
    ''   機能      : 入出庫データINSERT
    ''
    ''   変数      : 
    ''             :   
    ''   返送値    :    True      : Good
    ''             :    False     : Other
    ''   備考      :
    ''
    ''------------------------------------------------------------------------------------------------
    Public Function D_IOSU_INS() As Boolean

        Dim SQLSTR As String

        ' True means only that the statement executed without an exception.
        D_IOSU_INS = False

        Try

            SQLSTR = ""
            ' All fourteen columns are written from the shared D_IOSU record, so every field must
            ' be filled in beforehand, including D0010 (for example from D_IOSU_GET_INDEX).
            SQLSTR = SQLSTR & "INSERT INTO D_IOSU"
            SQLSTR = SQLSTR & "(D0010"
            SQLSTR = SQLSTR & ",D0020"
            SQLSTR = SQLSTR & ",D0030"
            SQLSTR = SQLSTR & ",D0040"
            SQLSTR = SQLSTR & ",D0050"
            SQLSTR = SQLSTR & ",D0060"
            SQLSTR = SQLSTR & ",D0070"
            SQLSTR = SQLSTR & ",D0080"
            SQLSTR = SQLSTR & ",D0090"
            SQLSTR = SQLSTR & ",D0100"
            SQLSTR = SQLSTR & ",D0110"
            SQLSTR = SQLSTR & ",D0120"
            SQLSTR = SQLSTR & ",D0130"
            SQLSTR = SQLSTR & ",D0140"
            SQLSTR = SQLSTR & ")"

            SQLSTR = SQLSTR & " VALUES "
            ' Numeric columns D0010, D0050 and D0090–D0120 are written unquoted, and text columns
            ' are quoted with apostrophes doubled.
            SQLSTR = SQLSTR & "( " & D_IOSU.D0010
            SQLSTR = SQLSTR & ",'" & Replace(D_IOSU.D0020, "'", "''") & "'"
            SQLSTR = SQLSTR & ",'" & Replace(D_IOSU.D0030, "'", "''") & "'"
            SQLSTR = SQLSTR & ",'" & Replace(D_IOSU.D0040, "'", "''") & "'"
            SQLSTR = SQLSTR & ", " & D_IOSU.D0050
            SQLSTR = SQLSTR & ",'" & Replace(D_IOSU.D0060, "'", "''") & "'"
            SQLSTR = SQLSTR & ",'" & Replace(D_IOSU.D0070, "'", "''") & "'"
            SQLSTR = SQLSTR & ",'" & Replace(D_IOSU.D0080, "'", "''") & "'"
            SQLSTR = SQLSTR & ", " & D_IOSU.D0090
            SQLSTR = SQLSTR & ", " & D_IOSU.D0100
            SQLSTR = SQLSTR & ", " & D_IOSU.D0110
            SQLSTR = SQLSTR & ", " & D_IOSU.D0120
            SQLSTR = SQLSTR & ",'" & Replace(D_IOSU.D0130, "'", "''") & "'"
            SQLSTR = SQLSTR & ",'" & Replace(D_IOSU.D0140, "'", "''") & "'"
            SQLSTR = SQLSTR & ")"

            'SQL実行
            MSTDB.Execute(SQLSTR)

            ' A duplicate key or a type mismatch raises an exception inside the Try, which leaves
            ' the result False.
            D_IOSU_INS = True

        Catch SLQEX As Exception
            Call ERROR_MESSAGE("", "D_IOSU_INS", SLQEX.Message)
        End Try

    End Function
    ''------------------------------------------------------------------------------------------------
    ''
    ''   機能      : 入出庫データUPDATE
    ''
    ''   変数      : 
    ''             :   
    ''   返送値    :    True      : Good
    ''             :    False     : Other
    ''   備考      :
    ''
    ''------------------------------------------------------------------------------------------------
    Public Function D_IOSU_UPD() As Boolean

        Dim SQLSTR As String

        D_IOSU_UPD = False

        Try

            SQLSTR = ""
            ' Only D0030, D0050, D0060 and D0070 change; all other columns of the row keep their
            ' stored values.
            SQLSTR = SQLSTR & "UPDATE D_IOSU"
            SQLSTR = SQLSTR & "   SET D0030 = '" & Replace(D_IOSU.D0030, "'", "''") & "'"
            SQLSTR = SQLSTR & "     , D0050 =  " & D_IOSU.D0050
            SQLSTR = SQLSTR & "     , D0060 = '" & Replace(D_IOSU.D0060, "'", "''") & "'"
            SQLSTR = SQLSTR & "     , D0070 = '" & Replace(D_IOSU.D0070, "'", "''") & "'" '2017/08 '2018/12/
            ' The row is located by D0010 alone, so D_IOSU.D0010 must hold the number of an
            ' existing row.
            SQLSTR = SQLSTR & " WHERE D0010 =  " & D_IOSU.D0010

            'SQL実行
            MSTDB.Execute(SQLSTR)

            ' Also True when no row matched D0010, because an update affecting zero rows does not
            ' raise an error.
            D_IOSU_UPD = True

        Catch SLQEX As Exception
            Call ERROR_MESSAGE("", "D_IOSU_UPD", SLQEX.Message)
        End Try

    End Function
    ''------------------------------------------------------------------------------------------------
    ''
    ''   機能      : 入出庫データ削除(仮売上)
    ''
    ''   変数      : 
    ''             :   
    ''   返送値    :    True      : Good
    ''             :    False     : Other
    ''   備考      :
    ''
    ''------------------------------------------------------------------------------------------------
    Public Function D_IOSU_DEL(ByVal DENBAN As Integer) As Boolean

        Dim SQLSTR As String

        D_IOSU_DEL = False

        Try

            SQLSTR = ""
            SQLSTR = SQLSTR & "DELETE FROM D_IOSU"
            ' Deletes every row with D0040 equal to '5' and D0090 equal to DENBAN. That may be
            ' several rows or none, and other D0040 values are never touched.
            SQLSTR = SQLSTR & " WHERE D0040 = '5'"
            SQLSTR = SQLSTR & "   AND D0090 =  " & DENBAN

            'SQL実行
            MSTDB.Execute(SQLSTR)

            ' Also True when nothing matched and no rows were deleted.
            D_IOSU_DEL = True

        Catch SLQEX As Exception
            Call ERROR_MESSAGE("", "D_IOSU_DEL", SLQEX.Message)
        End Try

    End Function
End Module
