' Reads and writes three groups of tables through the shared MSTDB ADODB connection: advance
' records in D_KARI, the per-number monthly amount in M_KZAN, and shelf rows in D_TBAN joined with
' item, department and D_ZMEI quantity data. The readers build a SQL string, execute it, and copy
' each row into a module-level array (D_KARI_TB or D_TBAN_TB), replacing nulls with 0 or an empty
' string. They then store the row count in D_KARI_CNT or D_TBAN_CNT. The D_KARI writers take no
' parameters and read every value from the module-level D_KARI record, so callers must fill that
' record first. Each routine catches its own exceptions and reports them through ERROR_MESSAGE
' instead of throwing; the functions signal failure by returning False or 0.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Module mod72MPOSDAT

    '================================================================================
    '   前借金データ
    '================================================================================
    '----------------------------------------
    '   読込
    '----------------------------------------
    Public Function D_KARI_GETALL(ByVal strKUBUN As String) As Boolean
        ' The result stays False unless the whole query and copy loop finishes; an exception
        ' part-way leaves D_KARI_TB partly refilled and D_KARI_CNT unchanged.
        D_KARI_GETALL = False

        Try
            Dim SQLTXT As String
            '----- データセット作成 -----
            SQLTXT = ""
            SQLTXT = SQLTXT & "SELECT * FROM D_KARI"
            ' An empty strKUBUN limits the list to rows whose 精算区分 is '0', the value that
            ' D_KARI_UPD replaces with '1'. Any non-empty value returns every row; the ORDER BY
            ' then puts '0' rows before '1' rows and lists the latest 精算日 first within each group.
            If strKUBUN = "" Then
                SQLTXT = SQLTXT & " WHERE 精算区分 = '0'"
            End If
            SQLTXT = SQLTXT & " ORDER BY 精算区分, 精算日 DESC, 精算予定日"

            'レコードセットオブジェクトの生成
            RS_D_KARI = MSTDB.Execute(SQLTXT)
            Dim D_KARI_IDX As Int16 = 0
            With RS_D_KARI
                Do Until .EOF
                    ' The array grows by one element per row. When the query returns no rows it is
                    ' never resized and keeps its previous contents, so loops over it must be
                    ' bounded by D_KARI_CNT rather than by the array length.
                    ReDim Preserve D_KARI_TB(D_KARI_IDX)

                    ' Text members get "" and numeric members get 0 for a null column. Option
                    ' Strict Off lets each field value convert implicitly to the member type; a
                    ' value that cannot convert raises and lands in the Catch block.
                    If IsDBNull(.Fields("営業日").Value) Then D_KARI_TB(D_KARI_IDX).営業日 = "" Else D_KARI_TB(D_KARI_IDX).営業日 = .Fields("営業日").Value
                    If IsDBNull(.Fields("レジ番号").Value) Then D_KARI_TB(D_KARI_IDX).レジ番号 = 0 Else D_KARI_TB(D_KARI_IDX).レジ番号 = .Fields("レジ番号").Value
                    If IsDBNull(.Fields("レシート番号").Value) Then D_KARI_TB(D_KARI_IDX).レシート番号 = 0 Else D_KARI_TB(D_KARI_IDX).レシート番号 = .Fields("レシート番号").Value
                    If IsDBNull(.Fields("使用科目").Value) Then D_KARI_TB(D_KARI_IDX).使用科目 = 0 Else D_KARI_TB(D_KARI_IDX).使用科目 = .Fields("使用科目").Value
                    If IsDBNull(.Fields("摘要").Value) Then D_KARI_TB(D_KARI_IDX).摘要 = "" Else D_KARI_TB(D_KARI_IDX).摘要 = .Fields("摘要").Value
                    If IsDBNull(.Fields("仮払金額").Value) Then D_KARI_TB(D_KARI_IDX).仮払金額 = 0 Else D_KARI_TB(D_KARI_IDX).仮払金額 = .Fields("仮払金額").Value
                    If IsDBNull(.Fields("仮払者").Value) Then D_KARI_TB(D_KARI_IDX).仮払者 = 0 Else D_KARI_TB(D_KARI_IDX).仮払者 = .Fields("仮払者").Value
                    If IsDBNull(.Fields("精算予定日").Value) Then D_KARI_TB(D_KARI_IDX).精算予定日 = "" Else D_KARI_TB(D_KARI_IDX).精算予定日 = .Fields("精算予定日").Value
                    If IsDBNull(.Fields("精算区分").Value) Then D_KARI_TB(D_KARI_IDX).精算区分 = "" Else D_KARI_TB(D_KARI_IDX).精算区分 = .Fields("精算区分").Value
                    If IsDBNull(.Fields("精算日").Value) Then D_KARI_TB(D_KARI_IDX).精算日 = "" Else D_KARI_TB(D_KARI_IDX).精算日 = .Fields("精算日").Value
                    If IsDBNull(.Fields("精算金額").Value) Then D_KARI_TB(D_KARI_IDX).精算金額 = 0 Else D_KARI_TB(D_KARI_IDX).精算金額 = .Fields("精算金額").Value
                    If IsDBNull(.Fields("取消区分").Value) Then D_KARI_TB(D_KARI_IDX).取消区分 = "" Else D_KARI_TB(D_KARI_IDX).取消区分 = .Fields("取消区分").Value

                    D_KARI_IDX = D_KARI_IDX + 1
                    .MoveNext()
                Loop
                .Close()
                ' The count is written only after every row has been copied, so it always matches
                ' the rows filled in this call.
                D_KARI_CNT = D_KARI_IDX
            End With
            D_KARI_GETALL = True

        Catch ex As Exception
            ERROR_MESSAGE("mod72MPOSDAT", "D_KARI_GETALL", ex.Message)
        End Try
    End Function

    '----------------------------------------
    '   追加
    '----------------------------------------
    Public Function D_KARI_INS() As Boolean
        ' All values come from the module-level D_KARI record, so the caller sets every member,
        ' including 摘要２, before calling.
        D_KARI_INS = False

        Try
            Dim SQLTXT As String
            '----- データセット作成 -----
            SQLTXT = ""
            SQLTXT = SQLTXT & "INSERT INTO D_KARI"
            SQLTXT = SQLTXT & "(営業日"                  '営業日
            SQLTXT = SQLTXT & ",レジ番号"                'レジ番号
            SQLTXT = SQLTXT & ",レシート番号"            'レシート番号
            SQLTXT = SQLTXT & ",使用科目"                '使用科目
            SQLTXT = SQLTXT & ",摘要"                '摘要
            SQLTXT = SQLTXT & ",仮払金額"                '仮払金額
            SQLTXT = SQLTXT & ",仮払者"                '仮払者
            SQLTXT = SQLTXT & ",精算予定日"                '精算予定日
            SQLTXT = SQLTXT & ",精算区分"                '精算区分
            SQLTXT = SQLTXT & ",精算日"                '精算日
            SQLTXT = SQLTXT & ",精算金額"                '精算金額
            SQLTXT = SQLTXT & ",取消区分"                '取消区分
            SQLTXT = SQLTXT & ",摘要２"                '摘要２
            SQLTXT = SQLTXT & ")"
            SQLTXT = SQLTXT & " VALUES "
            ' Text columns are wrapped in single quotes with any embedded quote doubled, so a 摘要
            ' of O'Neil is stored as written. Numeric members are appended unquoted in their
            ' default string form.
            SQLTXT = SQLTXT & "('" & Replace(D_KARI.営業日, "'", "''") & "'"    '営業日
            SQLTXT = SQLTXT & ", " & D_KARI.レジ番号        'レジ番号
            SQLTXT = SQLTXT & ", " & D_KARI.レシート番号          'レシート番号
            SQLTXT = SQLTXT & ", " & D_KARI.使用科目        '使用科目
            SQLTXT = SQLTXT & ",'" & Replace(D_KARI.摘要, "'", "''") & "'"      '摘要
            SQLTXT = SQLTXT & ", " & D_KARI.仮払金額        '仮払金額
            SQLTXT = SQLTXT & ", " & D_KARI.仮払者          '仮払者
            SQLTXT = SQLTXT & ",'" & Replace(D_KARI.精算予定日, "'", "''") & "'"    '精算予定日
            SQLTXT = SQLTXT & ",'" & Replace(D_KARI.精算区分, "'", "''") & "'"    '精算区分
            SQLTXT = SQLTXT & ",'" & Replace(D_KARI.精算日, "'", "''") & "'"    '精算日
            SQLTXT = SQLTXT & ", " & D_KARI.精算金額        '精算金額
            SQLTXT = SQLTXT & ",'" & Replace(D_KARI.取消区分, "'", "''") & "'"    '取消区分
            SQLTXT = SQLTXT & ",'" & Replace(D_KARI.摘要２, "'", "''") & "'"    '摘要２
            SQLTXT = SQLTXT & ")"

            MSTDB.Execute(SQLTXT)
            D_KARI_INS = True

        Catch ex As Exception
            ERROR_MESSAGE("", "D_KARI_INS", ex.Message)
            ' Besides the log message, the error text is kept in MSTDB_EX_MSG with a bracketed
            ' table label, so a caller that sees False can show it; D_KARI_DEL does not set it.
            MSTDB_EX_MSG = "[前借金データ(D_KARI)追加]" & ex.Message
        End Try
    End Function

    '----------------------------------------
    '   更新
    '----------------------------------------
    Public Function D_KARI_UPD() As Boolean
        ' Marks one advance as settled: 精算区分 becomes the fixed '1', and 精算日, 精算金額 and 摘要２ are
        ' copied from D_KARI.
        D_KARI_UPD = False
        Try
            Dim SQLTXT As String
            '----- データセット作成 -----
            SQLTXT = ""
            SQLTXT = SQLTXT & "UPDATE D_KARI"
            SQLTXT = SQLTXT & "   SET 精算区分 = '1'"
            SQLTXT = SQLTXT & "     , 精算日   = '" & Replace(D_KARI.精算日, "'", "''") & "'"
            SQLTXT = SQLTXT & "     , 精算金額 =  " & D_KARI.精算金額
            SQLTXT = SQLTXT & "     , 摘要２   = '" & Replace(D_KARI.摘要２, "'", "''") & "'"
            ' The row is identified by 営業日, レジ番号 and レシート番号 together, the same three values
            ' written by D_KARI_INS. When nothing matches, the UPDATE changes no row and the
            ' function still returns True.
            SQLTXT = SQLTXT & " WHERE 営業日       = '" & Replace(D_KARI.営業日, "'", "''") & "'"
            SQLTXT = SQLTXT & "   AND レジ番号     =  " & D_KARI.レジ番号
            SQLTXT = SQLTXT & "   AND レシート番号 =  " & D_KARI.レシート番号

            MSTDB.Execute(SQLTXT)
            D_KARI_UPD = True

        Catch ex As Exception
            ERROR_MESSAGE("", "D_KARI_UPD", ex.Message)
            MSTDB_EX_MSG = "[前借金データ(D_KARI)更新]" & ex.Message
        End Try
    End Function

    '----------------------------------------
    '   削除
    '----------------------------------------
    Public Function D_KARI_DEL() As Boolean
        ' Deletes by the same three-column key as D_KARI_UPD, taken from the D_KARI record; a key
        ' with no matching row still returns True.
        D_KARI_DEL = False
        Try
            Dim SQLTXT As String
            '----- データセット作成 -----
            SQLTXT = ""
            SQLTXT = SQLTXT & "DELETE FROM D_KARI"
            SQLTXT = SQLTXT & " WHERE 営業日       = '" & Replace(D_KARI.営業日, "'", "''") & "'"
            SQLTXT = SQLTXT & "   AND レジ番号     =  " & D_KARI.レジ番号
            SQLTXT = SQLTXT & "   AND レシート番号 =  " & D_KARI.レシート番号

            MSTDB.Execute(SQLTXT)
            D_KARI_DEL = True

        Catch ex As Exception
            ERROR_MESSAGE("", "D_KARI_DEL", ex.Message)
        End Try
    End Function

    '================================================================================
    '   残額データ
    '================================================================================
    '----------------------------------------
    '   取得
    '----------------------------------------
    Public Function M_KZAN_GET(ByVal intKANJYA As Integer, ByVal strNENGETSU As String) As Integer
        ' Returns D0030 of the row matching both D0010 and D0020, or 0 when there is no row, the
        ' value is null or an error occurs, so a caller cannot tell these cases apart. The value
        ' converts implicitly to Integer, which rounds half to even: 12.5 becomes 12.
        M_KZAN_GET = 0
        Try
            Dim SQLTXT As String
            '----- データセット作成 -----
            SQLTXT = ""
            SQLTXT = SQLTXT & "SELECT * FROM M_KZAN"
            SQLTXT = SQLTXT & " WHERE D0010 =  " & intKANJYA
            SQLTXT = SQLTXT & "   AND D0020 = '" & Replace(strNENGETSU, "'", "''") & "'"

            'レコードセットオブジェクトの生成
            RS_M_KZAN = MSTDB.Execute(SQLTXT)
            With RS_M_KZAN
                If .EOF Then
                    M_KZAN_GET = 0
                Else
                    If IsDBNull(.Fields("D0030").Value) Then
                        M_KZAN_GET = 0
                    Else
                        M_KZAN_GET = .Fields("D0030").Value
                    End If
                End If
                .Close()
            End With
        Catch ex As Exception
            ERROR_MESSAGE("", "M_KZAN_GET", ex.Message)
        End Try
    End Function

    '----------------------------------------
    '   更新
    '----------------------------------------
    Public Sub M_KZAN_INS(ByVal intKANJYA As Integer, ByVal strNENGETSU As String, ByVal intKINGAKU As String)
        Try
            ' intKINGAKU is a string; an empty one counts as 0. CDec then parses it, so "1500" is
            ' written as 1500, and a non-numeric string raises before any write, leaving the table
            ' unchanged.
            If intKINGAKU = "" Then
                intKINGAKU = "0"
            End If

            Dim SQLTXT As String
            '----- 存在チェック -----
            SQLTXT = ""
            SQLTXT = SQLTXT & "SELECT * FROM M_KZAN"
            SQLTXT = SQLTXT & " WHERE D0010 =  " & intKANJYA
            SQLTXT = SQLTXT & "   AND D0020 = '" & Replace(strNENGETSU, "'", "''") & "'"

            'レコードセットオブジェクトの生成
            RS_M_KZAN = MSTDB.Execute(SQLTXT)
            With RS_M_KZAN
                ' An empty result from the existence query means no row exists for this D0010 and
                ' D0020 pair yet, so one is inserted; otherwise its D0030 is overwritten. Either
                ' way one row per pair is kept.
                If .EOF Then
                    '無い場合は追加
                    SQLTXT = ""
                    SQLTXT = SQLTXT & "INSERT INTO M_KZAN"
                    SQLTXT = SQLTXT & "(D0010"          '患者番号
                    SQLTXT = SQLTXT & ",D0020"          '年月
                    SQLTXT = SQLTXT & ",D0030"          '残額
                    SQLTXT = SQLTXT & ")"
                    SQLTXT = SQLTXT & " VALUES "
                    SQLTXT = SQLTXT & "( " & intKANJYA
                    SQLTXT = SQLTXT & ",'" & Replace(strNENGETSU, "'", "''") & "'"
                    SQLTXT = SQLTXT & ", " & CDec(intKINGAKU)
                    SQLTXT = SQLTXT & ")"
                    MSTDB.Execute(SQLTXT)
                Else
                    '有る場合は更新
                    SQLTXT = ""
                    SQLTXT = SQLTXT & "UPDATE M_KZAN"
                    SQLTXT = SQLTXT & "   SET D0030 =  " & CDec(intKINGAKU)
                    SQLTXT = SQLTXT & " WHERE D0010 =  " & intKANJYA
                    SQLTXT = SQLTXT & "   AND D0020 = '" & Replace(strNENGETSU, "'", "''") & "'"
                    MSTDB.Execute(SQLTXT)
                End If
                ' The existence recordset stays open while the INSERT or UPDATE runs and is closed
                ' only afterwards.
                .Close()
            End With
        Catch ex As Exception
            ERROR_MESSAGE("", "M_KZAN_INS", ex.Message)
        End Try
    End Sub

    '================================================================================
    '   棚卸データ／現在商品
    '================================================================================
    '----------------------------------------
    '   リスト表示用
    '----------------------------------------
    Public Function D_TBAN_GETALL(Optional ByVal intTANABAN As Integer = 0, Optional ByVal intTANADAN As Integer = 0, Optional ByVal intENTJUN As Integer = 0) As Boolean
        D_TBAN_GETALL = False

        Try
            Dim SQLTXT As String
            '----- JAN件数取得SQL作成 -----
            Dim C_TBAN As String
            C_TBAN = ""
            ' C_TBAN counts D_TBAN rows per D0020, so a code placed at three shelf positions gives
            ' KENSU 3 on each of those three rows.
            C_TBAN = C_TBAN & "SELECT D0020, COUNT(D0020) AS KENSU FROM D_TBAN GROUP BY D0020"

            '----- アイテムテーブル作成 -----
            Dim C_ITEM As String
            C_ITEM = ""
            ' C_ITEM inner-joins the item master to M_BUMN on M_ITEM.D0070 = M_BUMN.D0010 and
            ' brings M_BUMN.D0090 along as T0090, used below as the ZEIRT percentage. Items whose
            ' D0070 has no M_BUMN row drop out of C_ITEM.
            C_ITEM = C_ITEM & "SELECT M_ITEM.D0010 As T0010, M_ITEM.D0020 As T0020, M_ITEM.D0050 As T0050, M_ITEM.D0060 As T0060, M_ITEM.D0070 As T0070, M_BUMN.D0090 As T0090"
            C_ITEM = C_ITEM & "  From M_ITEM INNER Join M_BUMN On M_ITEM.D0070 = M_BUMN.D0010"

            '----- 残数取得SQL作成 -----
            Dim zYYYYMMDD1 As String : Dim zBGYBI As Date = M_SYSF_TB(83).PARA1 : zYYYYMMDD1 = zBGYBI.ToString("yyyy/MM/dd")
            Dim zYYYYMMDD2 As String : Dim zEDYBI As Date = M_SYSF_TB(83).PARA3 : zYYYYMMDD2 = zEDYBI.ToString("yyyy/MM/dd")
            Dim C_ZMEI As String : C_ZMEI = ""
            ' C_ZMEI sums D0060 per D0020 over D_ZMEI rows whose D0010 equals the start date and
            ' whose D0030 is on or before the end date. Codes with no such rows get a null SURYO,
            ' mapped to 0 below.
            C_ZMEI = C_ZMEI & "SELECT D0020 AS JANCD, SUM(D0060) AS SURYO FROM D_ZMEI WHERE D0010 =  '" & zYYYYMMDD1 & "'   AND D0030 <= '" & zYYYYMMDD2 & "' GROUP BY D0020"

            '----- データセット作成 -----
            SQLTXT = ""
            SQLTXT = SQLTXT & "SELECT"
            SQLTXT = SQLTXT & "  D_TBAN.D0010"
            SQLTXT = SQLTXT & ", D_TBAN.D0020"
            SQLTXT = SQLTXT & ", D_TBAN.D0030"
            SQLTXT = SQLTXT & ", D_TBAN.D0040"
            SQLTXT = SQLTXT & ", D_TBAN.D0050"
            SQLTXT = SQLTXT & ", D_TBAN.D0060"
            SQLTXT = SQLTXT & ", D_TBAN.D0070"
            SQLTXT = SQLTXT & ", D_TBAN.D0100"
            SQLTXT = SQLTXT & ", C_ITEM.T0020 AS HINME"
            SQLTXT = SQLTXT & ", C_ITEM.T0050 AS BAIKA"
            SQLTXT = SQLTXT & ", C_ITEM.T0060 AS GENKA"
            SQLTXT = SQLTXT & ", C_ITEM.T0070 AS BUMON"
            SQLTXT = SQLTXT & ", C_ITEM.T0090 AS ZEIRT"
            SQLTXT = SQLTXT & ", C_TBAN.KENSU AS KENSU"
            SQLTXT = SQLTXT & ", C_ZMEI.SURYO AS SURYO"
            ' Left joins keep every D_TBAN row even when the code has no count, item or quantity
            ' match. The nested parentheses group the three joins pairwise.
            SQLTXT = SQLTXT & "  FROM((D_TBAN LEFT JOIN (" & C_TBAN & ") C_TBAN ON D_TBAN.D0020 = C_TBAN.D0020)"
            SQLTXT = SQLTXT & "               LEFT JOIN (" & C_ITEM & ") C_ITEM ON D_TBAN.D0020 = C_ITEM.T0010)"
            SQLTXT = SQLTXT & "               LEFT JOIN (" & C_ZMEI & ") C_ZMEI ON C_TBAN.D0020 = C_ZMEI.JANCD"
            ' A value of 0, the default, applies no filter for that argument.
            If intTANABAN > 0 Then SQLTXT = SQLTXT & " WHERE D_TBAN.D0030 = " & intTANABAN
            If intTANADAN > 0 Then SQLTXT = SQLTXT & "   AND D_TBAN.D0040 = " & intTANADAN
            ' With intENTJUN 0, rows are ordered by the position columns D0030, D0040 and D0050;
            ' any other value lists them by D0010, highest first.
            If intENTJUN = 0 Then
                SQLTXT = SQLTXT & " ORDER BY D_TBAN.D0030, D_TBAN.D0040, D_TBAN.D0050"
            Else
                SQLTXT = SQLTXT & " ORDER BY D_TBAN.D0010 DESC"
            End If

            'レコードセットオブジェクトの生成
            RS_D_TBAN = MSTDB.Execute(SQLTXT)
            Dim D_TBAN_IDX As Int16 = 0
            With RS_D_TBAN
                Do Until .EOF
                    ReDim Preserve D_TBAN_TB(D_TBAN_IDX)

                    If IsDBNull(.Fields("D0010").Value) Then D_TBAN_TB(D_TBAN_IDX).D0010 = 0 Else D_TBAN_TB(D_TBAN_IDX).D0010 = .Fields("D0010").Value
                    If IsDBNull(.Fields("D0020").Value) Then D_TBAN_TB(D_TBAN_IDX).D0020 = "" Else D_TBAN_TB(D_TBAN_IDX).D0020 = .Fields("D0020").Value
                    If IsDBNull(.Fields("D0030").Value) Then D_TBAN_TB(D_TBAN_IDX).D0030 = 0 Else D_TBAN_TB(D_TBAN_IDX).D0030 = .Fields("D0030").Value
                    If IsDBNull(.Fields("D0040").Value) Then D_TBAN_TB(D_TBAN_IDX).D0040 = 0 Else D_TBAN_TB(D_TBAN_IDX).D0040 = .Fields("D0040").Value
                    If IsDBNull(.Fields("D0050").Value) Then D_TBAN_TB(D_TBAN_IDX).D0050 = 0 Else D_TBAN_TB(D_TBAN_IDX).D0050 = .Fields("D0050").Value
                    If IsDBNull(.Fields("D0060").Value) Then D_TBAN_TB(D_TBAN_IDX).D0060 = 0 Else D_TBAN_TB(D_TBAN_IDX).D0060 = .Fields("D0060").Value
                    If IsDBNull(.Fields("D0070").Value) Then D_TBAN_TB(D_TBAN_IDX).D0070 = 0 Else D_TBAN_TB(D_TBAN_IDX).D0070 = .Fields("D0070").Value
                    ' KENSU and SURYO are stored in the D0080 and D0090 members, not in members of
                    ' their own names.
                    If IsDBNull(.Fields("KENSU").Value) Then D_TBAN_TB(D_TBAN_IDX).D0080 = 0 Else D_TBAN_TB(D_TBAN_IDX).D0080 = .Fields("KENSU").Value
                    If IsDBNull(.Fields("SURYO").Value) Then D_TBAN_TB(D_TBAN_IDX).D0090 = 0 Else D_TBAN_TB(D_TBAN_IDX).D0090 = .Fields("SURYO").Value
                    ' When SYS_TANA_TITLE is "OTC棚番登録", D0100 takes the summed SURYO just stored
                    ' in D0090; otherwise it takes the D0100 column, with null as 0. Either way
                    ' the next line clamps a negative result to 0, so a SURYO of -2 shows as 0.
                    If SYS_TANA_TITLE = "OTC棚番登録" Then D_TBAN_TB(D_TBAN_IDX).D0100 = D_TBAN_TB(D_TBAN_IDX).D0090 Else If IsDBNull(.Fields("D0100").Value) Then D_TBAN_TB(D_TBAN_IDX).D0100 = 0 Else D_TBAN_TB(D_TBAN_IDX).D0100 = .Fields("D0100").Value
                    If D_TBAN_TB(D_TBAN_IDX).D0100 < 0 Then D_TBAN_TB(D_TBAN_IDX).D0100 = 0
                    ' A code with no C_ITEM row shows the name "マスタ未登録", with price, cost,
                    ' department and rate all 0.
                    If IsDBNull(.Fields("HINME").Value) Then D_TBAN_TB(D_TBAN_IDX).HINME = "マスタ未登録" Else D_TBAN_TB(D_TBAN_IDX).HINME = .Fields("HINME").Value
                    If IsDBNull(.Fields("BAIKA").Value) Then D_TBAN_TB(D_TBAN_IDX).BAIKA = 0 Else D_TBAN_TB(D_TBAN_IDX).BAIKA = .Fields("BAIKA").Value
                    ' The cost is read as Double and rounded by CInt, half to even: 99.5 becomes
                    ' 100 and 98.5 becomes 98.
                    If IsDBNull(.Fields("GENKA").Value) Then D_TBAN_TB(D_TBAN_IDX).GENKA = 0 Else D_TBAN_TB(D_TBAN_IDX).GENKA = CInt(CDbl(.Fields("GENKA").Value))
                    If IsDBNull(.Fields("BUMON").Value) Then D_TBAN_TB(D_TBAN_IDX).BUMON = 0 Else D_TBAN_TB(D_TBAN_IDX).BUMON = .Fields("BUMON").Value
                    If IsDBNull(.Fields("ZEIRT").Value) Then D_TBAN_TB(D_TBAN_IDX).ZEIRT = 0 Else D_TBAN_TB(D_TBAN_IDX).ZEIRT = .Fields("ZEIRT").Value
                    ' A nonzero ZEIRT grosses the cost up by that percentage. For example, GENKA
                    ' 250 with ZEIRT 8 gives CInt(270) = 270, and GENKA 105 with ZEIRT 10 gives
                    ' 115.5, which rounds to 116.
                    If D_TBAN_TB(D_TBAN_IDX).ZEIRT <> 0 Then D_TBAN_TB(D_TBAN_IDX).GENKA = CInt(D_TBAN_TB(D_TBAN_IDX).GENKA * (100 + D_TBAN_TB(D_TBAN_IDX).ZEIRT) / 100)

                    D_TBAN_IDX = D_TBAN_IDX + 1
                    .MoveNext()
                Loop
                .Close()
                ' D_TBAN_TB keeps earlier contents when no rows come back, so loops over it must
                ' be bounded by this count.
                D_TBAN_CNT = D_TBAN_IDX
            End With
            D_TBAN_GETALL = True

        Catch ex As Exception
            ERROR_MESSAGE("", "D_TBAN_GETALL", ex.Message)
        End Try
    End Function

    '----------------------------------------
    '   JANチェック
    '----------------------------------------
    Public Function D_TBAN_JAN_CHECK(ByVal strJANCD As String) As Boolean
        ' Returns True when at least one D_TBAN row has D0020 equal to strJANCD, and False when
        ' none does or on error. It reuses the shared RS_D_TBAN variable and replaces any
        ' recordset held there.
        D_TBAN_JAN_CHECK = False

        Try
            Dim SQLTXT As String
            '----- データセット作成 -----
            SQLTXT = ""
            SQLTXT = SQLTXT & "SELECT * FROM D_TBAN WHERE D0020 = '" & Replace(strJANCD, "'", "''") & "'"
            'レコードセットオブジェクトの生成
            RS_D_TBAN = MSTDB.Execute(SQLTXT)
            With RS_D_TBAN
                If .EOF = False Then
                    D_TBAN_JAN_CHECK = True
                End If
                .Close()
            End With
        Catch ex As Exception
            ERROR_MESSAGE("", "D_TBAN_JAN_CHECK", ex.Message)
        End Try
    End Function
End Module
