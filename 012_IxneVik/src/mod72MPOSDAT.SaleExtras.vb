' Writes and reads the sale's side tables (D_UMX2, D_UTRI, D_UNEB, D_UPNT, DM_RZPT) over the
' shared MSTDB connection, and runs the receivables release sequence in URIKAKE_KAIJYO. Nothing is
' passed by argument except keys: callers fill module-level records such as D_UMEX, D_UTRI,
' D_UNEB, D_UPNT or D_URIF before an insert or delete, and the getters copy rows back into those
' records and into the key tables TORIKEY, TNEBKEY and SNEBKEY. URIKAKE_KAIJYO works entry by
' entry over D_UMEI_KAKE, loading each entry into D_UMEI before every URIKAKE_IDOU_SYORI call.
' Every function returns True only when its statements run without an exception; failures go to
' ERROR_MESSAGE, and the three inserts on D_UTRI, D_UNEB and D_UPNT also leave a labelled message
' in MSTDB_EX_MSG. Text values are embedded in the SQL with single quotes doubled.
Partial Module mod72MPOSDAT

    '売掛要素レコードの更新
    Public Sub URIKAKE_KAIJYO(ByVal intSISETSU As Integer, ByVal intIDOUSAKI As Integer)
        Dim i As Integer

        ' AUTO_URIF_SAKUSEI is called with the facility argument first; when it returns False the
        ' routine stops here, so neither the per-entry processing nor the cancel phase below runs.
        If AUTO_URIF_SAKUSEI(intSISETSU) = False Then
            Exit Sub
        End If

        '#5244 売掛移動処理(売上移動と金券還付を分離) 2017/06/13
        For i = 0 To D_UMEI_KAKE_CNT - 1

            'V1.12 20120426 金券還付を売掛移動処理に移動
            '＊＊＊＊ 注意 ＊＊＊＊ 下記処理ルーチンで D_UMEI が更新されます。
            D_UMEI = D_UMEI_KAKE(i)
            ' Mode 1 runs for every entry whatever intIDOUSAKI is; URIKAKE_IDOU_SYORI takes no
            ' entry argument, so D_UMEI must be loaded from D_UMEI_KAKE(i) just before the call.
            URIKAKE_IDOU_SYORI(1, intIDOUSAKI) '金券還付(1)／達成(2)

            '2016/01/19 #5063 金券還付と売掛移動を分離
            If intIDOUSAKI = 0 Then
                ' D_UMEI is copied again because the mode 1 call may have changed it, and mode 2
                ' has to start from the entry as stored in D_UMEI_KAKE.
                D_UMEI = D_UMEI_KAKE(i)
                URIKAKE_IDOU_SYORI(2, intIDOUSAKI) '売掛移動(売掛移動処理)
                ' Any failure while reading or updating DM_RZPT is logged, and the loop moves
                ' on to the next entry.
                Dim rst As ADODB.Recordset = Nothing
                Try
                    '2016/02/04 #5244 数量分割版の対応
                    'M1493と同じ処理を追加
                    Dim strSQL As String = ""
                    strSQL = ""
                    strSQL = strSQL & "SELECT * FROM DM_RZPT"
                    ' The key is read from D_UMEI after the mode 2 call, so any change that call
                    ' made to D1020 or D1000 carries into both this SELECT and the UPDATE below.
                    strSQL = strSQL & " WHERE D0010 =  " & D_UMEI.D1020
                    strSQL = strSQL & "   AND D0020 = '" & Replace(D_UMEI.D1000, "'", "''") & "'"
                    rst = MSTDB.Execute(strSQL)
                    ' When no DM_RZPT row matches, the entry gets no update and the loop goes on
                    ' to the next one.
                    If Not rst.EOF Then

                        '2016/03/08 #5261 D1080(進捗済数量)がNULLだったら0をセット
                        If IsDBNull(rst.Fields("D1080").Value) Then
                            DM_RZPT.D1080 = 0
                        Else
                            DM_RZPT.D1080 = rst.Fields("D1080").Value
                        End If

                        '2016/03/08 #5261 D1100(売掛数量)がNULLだったら0をセット
                        If IsDBNull(rst.Fields("D1100").Value) Then
                            DM_RZPT.D1100 = 0
                        Else
                            DM_RZPT.D1100 = rst.Fields("D1100").Value
                        End If

                        'D1080(進捗済数量)=D1100(売掛数量)
                        DM_RZPT.D1080 = DM_RZPT.D1100

                        'D1100(売掛数量)=0
                        DM_RZPT.D1100 = 0

                        'D1120(売掛要素区分内容)="売掛解除"
                        DM_RZPT.D1120 = "売掛解除"

                        '更新実行
                        Dim updSQL As String = ""
                        ' Worked example: a row read with D1080 = 2 and D1100 = 5 is written back
                        ' as D1080 = 5, D1100 = 0 and D1120 '売掛解除'; a NULL D1100 writes D1080 = 0.
                        ' The D1080 value read above is replaced by D1100 before use, so only
                        ' D1100 decides the result. DM_RZPT keeps the values of the last row
                        ' updated.
                        updSQL = ""
                        updSQL = updSQL & "UPDATE DM_RZPT"
                        updSQL = updSQL & "   SET D1080 =  " & DM_RZPT.D1080
                        updSQL = updSQL & "     , D1100 =  " & DM_RZPT.D1100
                        updSQL = updSQL & "     , D1120 = '" & DM_RZPT.D1120 & "'"
                        updSQL = updSQL & " WHERE D0010 =  " & D_UMEI.D1020
                        updSQL = updSQL & "   AND D0020 = '" & Replace(D_UMEI.D1000, "'", "''") & "'"
                        MSTDB.Execute(updSQL)
                    End If
                    ' Reached only when nothing threw; on the error path the Catch block does the
                    ' closing instead.
                    rst.Close()   'Add 2014/12/10
                    rst = Nothing 'Add 2014/12/10
                Catch exp As Exception
                    'エラーを記録
                    Call ERROR_MESSAGE("", "URIKAKE_KAIJYO", exp.Message)
                    ' rst is still Nothing when MSTDB.Execute itself threw, and the State test
                    ' avoids closing a recordset that is not open.
                    If rst IsNot Nothing AndAlso rst.State = ADODB.ObjectStateEnum.adStateOpen Then
                        rst.Close()
                    End If
                End Try
            End If

        Next

        '売上取消
        If AUTO_URIF_KOUSIN(1) = True Then '初期化

            ' The cancel phase runs only when AUTO_URIF_KOUSIN(1) returns True. With intIDOUSAKI =
            ' 0 the literal 88888 goes to AUTO_URIF_SAKUSEI and each entry gets modes 4 then 5;
            ' with any other value intIDOUSAKI itself is passed and each entry gets mode 3 only.
            If intIDOUSAKI = 0 Then
                '2016/01/19 #5063 金券還付と売掛移動を分離
                If AUTO_URIF_SAKUSEI(88888) = True Then

                    '売掛解除
                    For i = 0 To D_UMEI_KAKE_CNT - 1
                        ' As in the first loop, D_UMEI is reloaded before each mode so that mode 5
                        ' does not start from whatever mode 4 left in D_UMEI.
                        D_UMEI = D_UMEI_KAKE(i) 'V1.12 20120428
                        URIKAKE_IDOU_SYORI(4, intIDOUSAKI)   '売掛解除

                        D_UMEI = D_UMEI_KAKE(i) 'V1.12 20120428
                        URIKAKE_IDOU_SYORI(5, intIDOUSAKI)   '売掛移動取消(売掛移動処理)
                    Next

                    ' AUTO_URIF_KOUSIN(1) is called a second time only on the path where
                    ' AUTO_URIF_SAKUSEI succeeded; the else branch below follows the same rule.
                    Call AUTO_URIF_KOUSIN(1) '初期化
                End If
            Else
                '売掛移動取消 2009.07 ADD
                If AUTO_URIF_SAKUSEI(intIDOUSAKI) = True Then
                    For i = 0 To D_UMEI_KAKE_CNT - 1
                        ' Only mode 3 runs per entry on this path, again from a fresh copy of
                        ' D_UMEI_KAKE(i).
                        D_UMEI = D_UMEI_KAKE(i) 'V1.12 20120428
                        URIKAKE_IDOU_SYORI(3, intIDOUSAKI) '売掛移動取消(売掛移動処理)
                    Next
                    Call AUTO_URIF_KOUSIN(1) '初期化
                End If
            End If
        End If
    End Sub

    '配送データ更新
    Public Function D_UMX2_INS(Optional ByVal LOG As Integer = 0) As Boolean
        Dim strSQL As String

        D_UMX2_INS = False

        Try

            ' D0170 is derived from D0060 on the shared D_UMEX record: 2 becomes 1 and any other
            ' value is copied unchanged, e.g. D0060 = 2 gives D0170 = 1, while D0060 = 3 gives 3.
            ' The change stays in D_UMEX after the call returns, even if the insert fails.
            D_UMEX.D0170 = D_UMEX.D0060
            If D_UMEX.D0170 = 2 Then
                D_UMEX.D0170 = 1
            End If

            strSQL = ""

            strSQL = strSQL & "INSERT INTO D_UMX2"
            strSQL = strSQL & "(D0010"
            strSQL = strSQL & ",D0020"
            strSQL = strSQL & ",D0025"
            strSQL = strSQL & ",D0030"
            strSQL = strSQL & ",D0040"
            strSQL = strSQL & ",D0050"
            strSQL = strSQL & ",D0060"
            strSQL = strSQL & ",D0070"
            strSQL = strSQL & ",D0080"
            strSQL = strSQL & ",D0090"
            strSQL = strSQL & ",D0100"
            strSQL = strSQL & ",D0110"
            strSQL = strSQL & ",D0120"
            strSQL = strSQL & ",D0130"
            strSQL = strSQL & ",D0140"
            strSQL = strSQL & ",D0150"
            strSQL = strSQL & ",D0160"
            strSQL = strSQL & ",D0170"
            strSQL = strSQL & ")"
            strSQL = strSQL & " VALUES "
            ' D0010, D0070, D0080, D0090, D0130 and D0140 are quoted text with embedded quotes
            ' doubled; the other twelve columns are concatenated as they are, so their values must
            ' render as SQL numbers.
            strSQL = strSQL & "('" & Replace(D_UMEX.D0010, "'", "''") & "'"
            strSQL = strSQL & ", " & D_UMEX.D0020
            strSQL = strSQL & ", " & D_UMEX.D0025
            strSQL = strSQL & ", " & D_UMEX.D0030
            strSQL = strSQL & ", " & D_UMEX.D0040
            strSQL = strSQL & ", " & D_UMEX.D0050
            strSQL = strSQL & ", " & D_UMEX.D0060
            strSQL = strSQL & ",'" & Replace(D_UMEX.D0070, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(D_UMEX.D0080, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(D_UMEX.D0090, "'", "''") & "'"
            strSQL = strSQL & ", " & D_UMEX.D0100
            strSQL = strSQL & ", " & D_UMEX.D0110
            strSQL = strSQL & ", " & D_UMEX.D0120
            strSQL = strSQL & ",'" & Replace(D_UMEX.D0130, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(D_UMEX.D0140, "'", "''") & "'"
            strSQL = strSQL & ", " & D_UMEX.D0150
            strSQL = strSQL & ", " & D_UMEX.D0160
            strSQL = strSQL & ", " & D_UMEX.D0170
            strSQL = strSQL & ")"

            ' Only LOG = 1 traces the statement; the default 0 or any other value skips the trace.
            If LOG = 1 Then
                TraceOut("** " & strSQL, 0)
            End If

            MSTDB.Execute(strSQL)
            ' True only when Execute returns without throwing; on failure the error is logged and
            ' False is returned, with no MSTDB_EX_MSG set.
            D_UMX2_INS = True
        Catch exp As Exception

            'デバッグ
            Call ERROR_MESSAGE("", "D_UMX2_INS", exp.Message)

        End Try

    End Function

    '配送データ削除
    Public Function D_UMX2_DEL() As Boolean
        Dim strSQL As String

        D_UMX2_DEL = False

        Try

            strSQL = ""

            strSQL = strSQL & "DELETE FROM D_UMX2"
            ' The key comes from D_URIF, not D_UMEX, so D_URIF must hold the sale's D0010, D0020
            ' and D0030 before the call; every D_UMX2 row with that key is deleted, and no match
            ' is not an error.
            strSQL = strSQL & " WHERE D0010 = '" & Replace(D_URIF.D0010, "'", "''") & "'"
            strSQL = strSQL & "   AND D0020 =  " & D_URIF.D0020
            strSQL = strSQL & "   AND D0030 =  " & D_URIF.D0030

            MSTDB.Execute(strSQL)
            D_UMX2_DEL = True
        Catch exp As Exception

            'デバッグ
            Call ERROR_MESSAGE("", "D_UMX2_DEL", exp.Message)

        End Try

    End Function


    '取引データの更新
    Public Function D_UTRI_INS() As Boolean

        Dim strSQL As String = ""
        Dim retSTS As Boolean = False

        Try

            strSQL = strSQL & "INSERT INTO D_UTRI"
            strSQL = strSQL & "(D0010"
            strSQL = strSQL & ",D0020"
            strSQL = strSQL & ",D0030"
            strSQL = strSQL & ",D0040"
            strSQL = strSQL & ",D0045"
            strSQL = strSQL & ",D0050"
            strSQL = strSQL & ",D0055"
            strSQL = strSQL & ",D0060"
            strSQL = strSQL & ",D0070"
            strSQL = strSQL & ",D0080"
            strSQL = strSQL & ",D0090"
            strSQL = strSQL & ")"
            strSQL = strSQL & " VALUES "
            ' D0010, D0050, D0070, D0080 and D0090 are quoted text; the other six columns go in
            ' unquoted as numbers.
            strSQL = strSQL & "('" & Replace(D_UTRI.D0010, "'", "''") & "'"
            strSQL = strSQL & ", " & D_UTRI.D0020
            strSQL = strSQL & ", " & D_UTRI.D0030
            strSQL = strSQL & ", " & D_UTRI.D0040
            strSQL = strSQL & ", " & D_UTRI.D0045
            strSQL = strSQL & ",'" & Replace(D_UTRI.D0050, "'", "''") & "'"
            strSQL = strSQL & ", " & D_UTRI.D0055
            strSQL = strSQL & ", " & D_UTRI.D0060
            strSQL = strSQL & ",'" & Replace(D_UTRI.D0070, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(D_UTRI.D0080, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(D_UTRI.D0090, "'", "''") & "'"
            strSQL = strSQL & ")"

            ' The statement is handed to URIAGE_WORKDATA_WRITE before MSTDB.Execute, so it has
            ' already been passed on even when the insert then fails.
            Call URIAGE_WORKDATA_WRITE(strSQL)

            MSTDB.Execute(strSQL)
            retSTS = True

        Catch exp As Exception
            'デバッグ
            Call ERROR_MESSAGE("mod72MPOSDAT", "D_UTRI_INS", strSQL & vbCrLf & exp.Message)

            ' Unlike the other handlers here, the logged message includes the failed SQL text, and
            ' MSTDB_EX_MSG receives a labelled copy of the error for the caller.
            MSTDB_EX_MSG = "[取引データ(D_UTRI)更新]" & exp.Message
        End Try

        Return retSTS

    End Function

    '取引データの更新
    Public Function D_UTRI_UPD() As Boolean

        Dim strSQL As String = ""
        Dim retSTS As Boolean = False

        Try

            strSQL = strSQL & "UPDATE D_UTRI"
            ' Only D0055 and D0060 change; the row is found by D0010, D0020 and D0030 taken from
            ' D_UTRI, and an update that matches no rows still returns True.
            strSQL = strSQL & "   SET D0055 =  " & D_UTRI.D0055
            strSQL = strSQL & "     , D0060 =  " & D_UTRI.D0060
            strSQL = strSQL & " WHERE D0010 = '" & Replace(D_UTRI.D0010, "'", "''") & "'"
            strSQL = strSQL & "   AND D0020 =  " & D_UTRI.D0020
            strSQL = strSQL & "   AND D0030 =  " & D_UTRI.D0030

            MSTDB.Execute(strSQL)
            retSTS = True

        Catch exp As Exception
            'デバッグ
            Call ERROR_MESSAGE("", "D_UTRI_UPD", exp.Message)
        End Try

        Return retSTS

    End Function

    '取引データの取得
    Public Function D_UTRI_GET(ByVal strRESNO As Integer _
                             , ByVal strEDATE As String _
                             , ByVal strPOSNO As String) As Boolean

        Dim strSQL As String = ""
        Dim retSTS As Boolean = False


        Try
            Dim i As Integer

            ' Every TORIKEY slot is cleared first, so a slot with no matching D_UTRI row ends with
            ' SIYO = 0; TURI is reset here and not set again below.
            For i = 0 To TORIKEY_CNT - 1
                TORIKEY(i).SIYO = 0
                TORIKEY(i).SKIN = 0
                TORIKEY(i).TURI = 0
                TORIKEY(i).KAKO = 0 'V1.11 20120306
                TORIKEY(i).FDAT = ""
            Next

            strSQL = ""
            strSQL = strSQL & "SELECT * FROM D_UTRI"

            ' With strEDATE empty the date is SYS_EDATE and there is no D0020 filter, so rows from
            ' every POS number match; otherwise CLng(strPOSNO) adds the POS filter and throws on
            ' non-numeric text, which the Catch turns into False after the slots were already
            ' cleared.
            If strEDATE = "" Then
                strSQL = strSQL & " WHERE D0010 = '" & Replace(SYS_EDATE, "'", "''") & "'"
            Else
                strSQL = strSQL & " WHERE D0010 = '" & Replace(strEDATE, "'", "''") & "' AND D0020 = " & CLng(strPOSNO)
            End If

            strSQL = strSQL & " AND D0030 = " & strRESNO
            ' Because of this order, once the loop ends D_UTRI holds the row with the highest
            ' D0040; with no rows D_UTRI keeps whatever it held before the call.
            strSQL = strSQL & " ORDER BY D0040"

            RS_D_UTRI = MSTDB.Execute(strSQL)
            With RS_D_UTRI

                Do Until .EOF

                    ' Each NULL column becomes "" or 0, so the shared record never receives
                    ' DBNull.
                    If IsDBNull(.Fields("D0010").Value) Then
                        D_UTRI.D0010 = ""
                    Else
                        D_UTRI.D0010 = .Fields("D0010").Value
                    End If

                    If IsDBNull(.Fields("D0020").Value) Then
                        D_UTRI.D0020 = 0
                    Else
                        D_UTRI.D0020 = .Fields("D0020").Value
                    End If

                    If IsDBNull(.Fields("D0030").Value) Then
                        D_UTRI.D0030 = 0
                    Else
                        D_UTRI.D0030 = .Fields("D0030").Value
                    End If

                    If IsDBNull(.Fields("D0040").Value) Then
                        D_UTRI.D0040 = 0
                    Else
                        D_UTRI.D0040 = .Fields("D0040").Value
                    End If

                    If IsDBNull(.Fields("D0045").Value) Then
                        D_UTRI.D0045 = 0
                    Else
                        D_UTRI.D0045 = .Fields("D0045").Value
                    End If

                    If IsDBNull(.Fields("D0050").Value) Then
                        D_UTRI.D0050 = ""
                    Else
                        D_UTRI.D0050 = .Fields("D0050").Value
                    End If

                    If IsDBNull(.Fields("D0055").Value) Then
                        D_UTRI.D0055 = 0
                    Else
                        D_UTRI.D0055 = .Fields("D0055").Value
                    End If

                    If IsDBNull(.Fields("D0060").Value) Then
                        D_UTRI.D0060 = 0
                    Else
                        D_UTRI.D0060 = .Fields("D0060").Value
                    End If

                    If IsDBNull(.Fields("D0070").Value) Then
                        D_UTRI.D0070 = ""
                    Else
                        D_UTRI.D0070 = .Fields("D0070").Value
                    End If

                    If IsDBNull(.Fields("D0080").Value) Then
                        D_UTRI.D0080 = ""
                    Else
                        D_UTRI.D0080 = .Fields("D0080").Value
                    End If

                    If IsDBNull(.Fields("D0090").Value) Then
                        D_UTRI.D0090 = ""
                    Else
                        D_UTRI.D0090 = .Fields("D0090").Value
                    End If

                    ' Only the first TORIKEY slot whose CODE equals D0040 is filled; rows with no
                    ' matching slot are skipped, and a later row with the same D0040 overwrites
                    ' the earlier values.
                    For i = 0 To TORIKEY_CNT - 1
                        If (TORIKEY(i).CODE = D_UTRI.D0040) Then
                            TORIKEY(i).SIYO = 1
                            TORIKEY(i).SKIN = D_UTRI.D0060
                            TORIKEY(i).KAKO = D_UTRI.D0045 'V1.11 20120306
                            TORIKEY(i).FDAT = D_UTRI.D0090
                            Exit For
                        End If
                    Next

                    .MoveNext()
                Loop
                .Close()
            End With
            retSTS = True

        Catch exp As Exception
            ' On failure False is returned and TORIKEY may be only partly filled from the rows
            ' read so far.
            Call ERROR_MESSAGE("", "D_UTRI_GET", exp.Message)
        End Try

        Return retSTS

    End Function

    '値引データ更新
    Public Function D_UNEB_INS() As Boolean

        Dim strSQL As String = ""
        Dim retSTS As Boolean = False

        Try

            strSQL = strSQL & "INSERT INTO D_UNEB"
            strSQL = strSQL & "(D0010"
            strSQL = strSQL & ",D0020"
            strSQL = strSQL & ",D0030"
            strSQL = strSQL & ",D0040"
            strSQL = strSQL & ",D0050"
            strSQL = strSQL & ",D0060"
            strSQL = strSQL & ")"
            strSQL = strSQL & " VALUES "
            ' D0010 and D0040 are quoted text; D0020, D0030, D0050 and D0060 go in unquoted.
            strSQL = strSQL & "('" & Replace(D_UNEB.D0010, "'", "''") & "'"
            strSQL = strSQL & "," & D_UNEB.D0020
            strSQL = strSQL & "," & D_UNEB.D0030
            strSQL = strSQL & ",'" & Replace(D_UNEB.D0040, "'", "''") & "'"
            strSQL = strSQL & "," & D_UNEB.D0050
            strSQL = strSQL & "," & D_UNEB.D0060
            strSQL = strSQL & ")"

            MSTDB.Execute(strSQL)
            retSTS = True

        Catch exp As Exception
            Call ERROR_MESSAGE("", "D_UNEB_INS", exp.Message)

            ' The label tells the caller which table failed when it reads MSTDB_EX_MSG.
            MSTDB_EX_MSG = "[値引データ(D_UNEB)更新]" & exp.Message
        End Try

        Return retSTS

    End Function

    '値引データ取得
    Public Function D_UNEB_GET(ByVal strRESNO As String, ByVal strEDATE As String, ByVal strPOSNO As String) As Boolean

        Dim i As Short
        Dim retSTS As Boolean = False

        Try
            ' Both branches convert strRESNO with CLng, so a non-numeric receipt number throws
            ' before any query runs; the empty-date branch uses SYS_EDATE and omits the POS
            ' filter.
            If strEDATE = "" Then
                RS_D_UNEB = MSTDB.Execute("SELECT * FROM D_UNEB WHERE D0010 = '" & Replace(SYS_EDATE, "'", "''") & "' AND D0030 = " & CLng(strRESNO))
            Else
                RS_D_UNEB = MSTDB.Execute("SELECT * FROM D_UNEB WHERE D0010 = '" & Replace(strEDATE, "'", "''") & "' AND D0020 = " & CLng(strPOSNO) & " AND D0030 = " & CLng(strRESNO))
            End If

            With RS_D_UNEB

                ' The tables are cleared only after the query has run, so a failed query or
                ' conversion leaves TNEBKEY and SNEBKEY as they were.
                For i = 0 To TNEBKEY_CNT - 1
                    TNEBKEY(i).SIYO = 0
                    TNEBKEY(i).IDAT = 0
                    TNEBKEY(i).NKIN = 0
                Next
                For i = 0 To SNEBKEY_CNT - 1
                    SNEBKEY(i).SIYO = 0
                    SNEBKEY(i).IDAT = 0
                    SNEBKEY(i).NKIN = 0
                Next

                Do Until .EOF

                    D_UNEB.D0040 = .Fields("D0040").Value
                    D_UNEB.D0050 = .Fields("D0050").Value
                    D_UNEB.D0060 = .Fields("D0060").Value

                    ' D0040 picks the table: "1" fills TNEBKEY, "2" fills SNEBKEY, any other value
                    ' is ignored. For example a row with D0040 "2", D0050 equal to SNEBKEY(3).CODE
                    ' and D0060 = 100 sets SNEBKEY(3) to SIYO 1, IDAT 0, NKIN 100.
                    If D_UNEB.D0040 = "1" Then
                        For i = 0 To TNEBKEY_CNT - 1
                            If TNEBKEY(i).CODE = D_UNEB.D0050 Then
                                TNEBKEY(i).SIYO = 1
                                TNEBKEY(i).IDAT = 0
                                TNEBKEY(i).NKIN = D_UNEB.D0060
                                Exit For
                            End If
                        Next
                    ElseIf D_UNEB.D0040 = "2" Then
                        For i = 0 To SNEBKEY_CNT - 1
                            If SNEBKEY(i).CODE = D_UNEB.D0050 Then
                                SNEBKEY(i).SIYO = 1
                                SNEBKEY(i).IDAT = 0
                                SNEBKEY(i).NKIN = D_UNEB.D0060
                                Exit For
                            End If
                        Next

                    End If

                    .MoveNext()
                Loop
                .Close()
            End With

            retSTS = True
        Catch exp As Exception
            Call ERROR_MESSAGE("", "D_UNEB_GET", exp.Message)
        End Try

        Return retSTS

    End Function

    'ポイントデータ更新
    Public Function D_UPNT_INS() As Boolean

        Dim strSQL As String = ""
        Dim retSTS As Boolean = False

        Try

            strSQL = strSQL & "INSERT INTO D_UPNT"
            strSQL = strSQL & "(D0010"
            strSQL = strSQL & ",D0020"
            strSQL = strSQL & ",D0030"
            strSQL = strSQL & ",D0040"
            strSQL = strSQL & ",D0050"
            strSQL = strSQL & ",D0060"
            strSQL = strSQL & ",D0070"
            strSQL = strSQL & ")"
            strSQL = strSQL & " VALUES "
            ' D0010, D0040, D0050 and D0070 are quoted text; D0020, D0030 and D0060 go in
            ' unquoted.
            strSQL = strSQL & "('" & Replace(D_UPNT.D0010, "'", "''") & "'"
            strSQL = strSQL & ", " & D_UPNT.D0020
            strSQL = strSQL & ", " & D_UPNT.D0030
            strSQL = strSQL & ",'" & Replace(D_UPNT.D0040, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(D_UPNT.D0050, "'", "''") & "'"
            strSQL = strSQL & ", " & D_UPNT.D0060
            strSQL = strSQL & ",'" & Replace(D_UPNT.D0070, "'", "''") & "'"
            strSQL = strSQL & ")"

            MSTDB.Execute(strSQL)
            retSTS = True

        Catch exp As Exception
            Call ERROR_MESSAGE("", "D_UPNT_INS", exp.Message)

            ' As with the other inserts, the label tells the caller which table failed when it
            ' reads MSTDB_EX_MSG.
            MSTDB_EX_MSG = "[ポイントデータ(D_UPNT)更新]" & exp.Message
        End Try

        Return retSTS

    End Function

End Module
