' These routines read, add, change and delete rows of the master tables M_TORI, M_NEBI, M_BGRP and
' M_BUMN by running SQL through MSTDB with ADODB. Each writer takes its values from a module-level
' record (M_TORI, M_NEBI or M_BGRP), which the caller must fill before the call. Each reader
' copies a row into such a record, or copies all rows into a table array and sets a count. Readers
' keep the open recordset in a shared field (RS_M_NEBI, RS_M_BGRP, RS_M_BUMN) and clear it before
' returning. Every function returns False on an exception and reports it through ERROR_MESSAGE
' instead of rethrowing; the single-row GET functions also return False when no row matches.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Module mod70MPOSMST

    ''' <summary>
    ''' Overwrites columns D0020 to D0100 of every M_TORI row whose D0010 equals M_TORI.D0010, so
    ''' the caller must have loaded the whole M_TORI record first or the unset fields are written as
    ''' they stand; columns D0110 to D0140 are left to M_TORI_UP2.
    ''' </summary>
    Public Function M_TORI_UPD() As Boolean
        '******************************************************************************
        'モジュール名   : M_TORI_UPD
        '
        'モジュール説明 : 取引先マスタ（M_TORI）の既存レコードを変更する
        '               :
        '引き数         :
        '
        '戻り値         : 成否(TRUE(正常)/FALSE(異常))
        '               :
        '******************************************************************************

        M_TORI_UPD = False
        ' Building the string, tracing and executing all sit inside the Try, so a failure at any
        ' of these steps gives False with the message passed to ERROR_MESSAGE.
        Try

            Dim strSQL As String
            strSQL = ""
            strSQL = strSQL & "UPDATE M_TORI"
            ' Each single quote in the text is doubled so it cannot end the SQL string literal
            ' early; for example it's becomes 'it''s' in the statement.
            strSQL = strSQL & "   SET D0020 = '" & Replace(M_TORI.D0020, "'", "''") & "'"
            strSQL = strSQL & "     , D0030 = '" & Replace(M_TORI.D0030, "'", "''") & "'"
            ' D0035 and D0090 are concatenated without quotes, so they must print as a numeric
            ' literal; an empty value would leave "D0035 =  ," and Execute would throw, giving
            ' False.
            strSQL = strSQL & "     , D0035 =  " & M_TORI.D0035
            strSQL = strSQL & "     , D0040 = '" & Replace(M_TORI.D0040, "'", "''") & "'"
            strSQL = strSQL & "     , D0050 = '" & Replace(M_TORI.D0050, "'", "''") & "'"
            strSQL = strSQL & "     , D0060 = '" & Replace(M_TORI.D0060, "'", "''") & "'"
            strSQL = strSQL & "     , D0070 = '" & Replace(M_TORI.D0070, "'", "''") & "'"
            strSQL = strSQL & "     , D0080 = '" & Replace(M_TORI.D0080, "'", "''") & "'"
            strSQL = strSQL & "     , D0090 =  " & M_TORI.D0090
            strSQL = strSQL & "     , D0100 = '" & Replace(M_TORI.D0100, "'", "''") & "'"
            ' If no row has this D0010, the UPDATE changes nothing and the function still returns
            ' True, because only an exception makes it False.
            strSQL = strSQL & " WHERE D0010 =  " & M_TORI.D0010

            ' The statement is traced before it runs, so the trace holds it even when Execute then
            ' throws.
            Call TraceOut(strSQL, 0)

            MSTDB.Execute(strSQL)

            M_TORI_UPD = True          'UPDATE成功

        Catch oExcept As Exception
            Call ERROR_MESSAGE("", "M_TORI_UPD", oExcept.Message)

        End Try

    End Function

    ''' <summary>
    ''' Updates only D0110 to D0140, the columns M_TORI_UPD does not touch, using the same D0010
    ''' match; between them the two functions split the row's columns.
    ''' </summary>
    Public Function M_TORI_UP2() As Boolean
        '******************************************************************************
        'モジュール名   : M_TORI_UP2
        '
        'モジュール説明 : 取引先マスタ（M_TORI）の既存レコードを変更する
        '               :
        '引き数         :
        '
        '戻り値         : 成否(TRUE(正常)/FALSE(異常))
        '               :
        '******************************************************************************

        M_TORI_UP2 = False
        Try

            Dim strSQL As String
            strSQL = ""
            strSQL = strSQL & "UPDATE M_TORI"
            strSQL = strSQL & "   SET D0110 = '" & Replace(M_TORI.D0110, "'", "''") & "'"
            strSQL = strSQL & "     , D0120 = '" & Replace(M_TORI.D0120, "'", "''") & "'"
            strSQL = strSQL & "     , D0130 = '" & Replace(M_TORI.D0130, "'", "''") & "'"
            strSQL = strSQL & "     , D0140 = '" & Replace(M_TORI.D0140, "'", "''") & "'"
            strSQL = strSQL & " WHERE D0010 =  " & M_TORI.D0010

            Call TraceOut(strSQL, 0)

            MSTDB.Execute(strSQL)

            M_TORI_UP2 = True          'UPDATE成功

        Catch oExcept As Exception
            Call ERROR_MESSAGE("", "M_TORI_UP2", oExcept.Message)

        End Try

    End Function

    ''' <summary>
    ''' Removes every M_TORI row whose D0010 equals M_TORI.D0010; the other fields of M_TORI play no
    ''' part.
    ''' </summary>
    Public Function M_TORI_DEL() As Boolean
        '******************************************************************************
        'モジュール名   : M_TORI_DEL
        '
        'モジュール説明 : 取引先マスタ（M_TORI）の既存レコードを削除する
        '               :
        '引き数         :
        '
        '戻り値         : 成否(TRUE(正常)/FALSE(異常))
        '               :
        '******************************************************************************

        M_TORI_DEL = False
        Try
            Dim strSQL As String

            strSQL = "DELETE" & " FROM M_TORI" & " WHERE D0010 = " & M_TORI.D0010

            Call TraceOut(strSQL, 0)
            MSTDB.Execute(strSQL)

            M_TORI_DEL = True
        Catch oExcept As Exception
            Call ERROR_MESSAGE("", "M_TORI_DEL", oExcept.Message)
        End Try
    End Function
    ''' <summary>
    ''' Reads M_NEBI into M_NEBI_TB and sets M_NEBI_CNT. With intKUBUN 0 it reads all rows, sorted
    ''' by D0010 then D0020, and also copies rows with D0010 1 into TNEBKEY and rows with D0010 2
    ''' into SNEBKEY. With any other intKUBUN it reads only rows with that D0010 and fills neither
    ''' key array. It still sets TNEBKEY_CNT and SNEBKEY_CNT to 0 in that case.
    ''' </summary>
    Public Function M_NEBI_GETALL(Optional ByVal intKUBUN As Integer = 0) As Boolean
        '******************************************************************************
        'モジュール名   : M_NEBI_GETALL
        '
        'モジュール説明 : 値引(M_NEBI)マスタの全件取得し、配列に格納する
        '               :
        '引き数         :
        '
        '戻り値         :
        '               :
        '******************************************************************************

        Dim I As Integer
        ' j and k here are the same variables as J and K below, since Visual Basic names ignore
        ' case; they count entries written to TNEBKEY and SNEBKEY.
        Dim j As Integer
        Dim k As Integer

        M_NEBI_GETALL = False

        Try
            Dim strSQL As String
            Dim RS As Recordset

            strSQL = ""
            If intKUBUN = 0 Then
                strSQL = strSQL & "SELECT * FROM M_NEBI ORDER BY D0010, D0020"
            Else
                strSQL = strSQL & "SELECT * FROM M_NEBI"
                strSQL = strSQL & " WHERE D0010 = " & intKUBUN
                strSQL = strSQL & " ORDER BY D0020"
            End If
            ' The recordset goes into the shared RS_M_NEBI so the Catch block can close it; RS is
            ' only a local alias for the same object.
            RS_M_NEBI = MSTDB.Execute(strSQL)

            RS = RS_M_NEBI

            I = 0
            J = 0
            K = 0
            Do Until RS.EOF = True
                ' Null columns become 0 or an empty string, so table entries never hold DBNull.
                If IsDbNull(RS.Fields("D0010").Value) = True Then   'M_NEBI.D0010()
                    M_NEBI_TB(I).D0010 = 0
                Else
                    M_NEBI_TB(I).D0010 = RS.Fields("D0010").Value
                End If
                If IsDbNull(RS.Fields("D0020").Value) = True Then   'M_NEBI.D0020()
                    M_NEBI_TB(I).D0020 = 0
                Else
                    ' CShort throws for a D0020 outside -32768 to 32767; the Catch then returns
                    ' False, and the three counts keep their earlier values because they are set
                    ' only after the loop.
                    M_NEBI_TB(I).D0020 = CShort(RS.Fields("D0020").Value)
                End If
                If IsDbNull(RS.Fields("D0030").Value) = True Then   'M_NEBI.D0030()
                    M_NEBI_TB(I).D0030 = ""
                Else
                    M_NEBI_TB(I).D0030 = RS.Fields("D0030").Value
                End If
                If IsDbNull(RS.Fields("D0040").Value) = True Then   'M_NEBI.D0040()
                    M_NEBI_TB(I).D0040 = ""
                Else
                    M_NEBI_TB(I).D0040 = RS.Fields("D0040").Value
                End If
                If IsDbNull(RS.Fields("D0050").Value) = True Then   'M_NEBI.D0050()
                    M_NEBI_TB(I).D0050 = ""
                Else
                    M_NEBI_TB(I).D0050 = RS.Fields("D0050").Value
                End If
                If IsDbNull(RS.Fields("D0060").Value) = True Then   'M_NEBI.D0060()
                    M_NEBI_TB(I).D0060 = 0
                Else
                    M_NEBI_TB(I).D0060 = RS.Fields("D0060").Value
                End If

                If intKUBUN = 0 Then
                    ' Under Option Strict Off the D0010 value is compared with "1" and "2" through
                    ' implicit conversion. Rows with any other D0010 are kept only in M_NEBI_TB.
                    Select Case M_NEBI_TB(I).D0010
                        Case "1"
                            TNEBKEY(J).CODE = M_NEBI_TB(I).D0020
                            TNEBKEY(J).NAME = M_NEBI_TB(I).D0030
                            TNEBKEY(J).FLAG = M_NEBI_TB(I).D0040
                            TNEBKEY(J).MAIS = M_NEBI_TB(I).D0050
                            TNEBKEY(J).DATA = M_NEBI_TB(I).D0060
                            ' SIYO, IDAT and NKIN come from no column and are reset to 0 on every
                            ' load.
                            TNEBKEY(J).SIYO = 0
                            TNEBKEY(J).IDAT = 0
                            TNEBKEY(J).NKIN = 0

                            J = J + 1
                        Case "2"
                            SNEBKEY(K).CODE = M_NEBI_TB(I).D0020
                            SNEBKEY(K).NAME = M_NEBI_TB(I).D0030
                            SNEBKEY(K).FLAG = M_NEBI_TB(I).D0040
                            SNEBKEY(K).MAIS = M_NEBI_TB(I).D0050
                            SNEBKEY(K).DATA = M_NEBI_TB(I).D0060
                            SNEBKEY(K).SIYO = 0
                            SNEBKEY(K).IDAT = 0
                            SNEBKEY(K).NKIN = 0

                            K = K + 1
                    End Select
                End If

                I = I + 1                               'READレコード制限　※20090413
                RS.MoveNext()
                ' At most UBound(M_NEBI_TB) + 1 rows are stored, at indices 0 to UBound. With UBound
                ' 100, rows 0 to 100 are kept and later rows are skipped with only a trace line to
                ' show it.
                If I > UBound(M_NEBI_TB) AndAlso Not RS.EOF Then          'READレコード制限　※20090413
                    Call TraceOut("M_NEBI_GETALL:値引（M_NEBI）マスタのレコード件数制限により取り込みを中断。", 0)
                    Exit Do
                End If
            Loop

            ' All three counts are published together only after the loop, so readers of the
            ' arrays see counts that match this load.
            M_NEBI_CNT = I
            TNEBKEY_CNT = J
            SNEBKEY_CNT = K

            '---<< Recordset close >>---
            RS.Close()
            ' RS_M_NEBI is cleared after Close so the Catch block cannot close an already closed
            ' recordset.
            RS = Nothing
            RS_M_NEBI = Nothing

            M_NEBI_GETALL = True

        Catch oExcept As Exception
            Call ERROR_MESSAGE("", "M_NEBI_GETALL", oExcept.Message)
            ' The recordset is closed only if Execute got as far as assigning it.
            If Not RS_M_NEBI Is Nothing Then
                RS_M_NEBI.Close()
                RS_M_NEBI = Nothing
            End If
        End Try
    End Function

    ''' <summary>
    ''' Copies the one M_NEBI row with D0010 = intKUBUN and D0020 = intCODE into the M_NEBI record.
    ''' It returns True only when that row exists. If no row is found, M_NEBI keeps its earlier
    ''' values and the result is False, the same result as an error.
    ''' </summary>
    Public Function M_NEBI_GET(ByVal intKUBUN As Integer, ByVal intCODE As Integer) As Boolean
        '******************************************************************************
        'モジュール名   : M_NEBI_GET
        '
        'モジュール説明 : 値引(M_NEBI)マスタから対象レコードを取得する
        '               :
        '引き数         : (In)   設定区分, コード
        '               :
        '戻り値         :
        '               :
        '******************************************************************************

        M_NEBI_GET = False

        Try
            Dim strSQL As String
            Dim RS As Recordset

            strSQL = ""
            strSQL = strSQL & "SELECT * FROM M_NEBI"
            strSQL = strSQL & " WHERE D0010 = " & intKUBUN
            strSQL = strSQL & "   AND D0020 = " & intCODE

            RS_M_NEBI = MSTDB.Execute(strSQL)

            RS = RS_M_NEBI

            ' Only the first row is read; the two key values are expected to pick out at most one
            ' row.
            If RS.EOF <> True Then

                If IsDbNull(RS.Fields("D0010").Value) = True Then   'M_NEBI.D0010()
                    M_NEBI.D0010 = 0
                Else
                    M_NEBI.D0010 = RS.Fields("D0010").Value
                End If
                If IsDbNull(RS.Fields("D0020").Value) = True Then   'M_NEBI.D0020()
                    M_NEBI.D0020 = 0
                Else
                    M_NEBI.D0020 = CShort(RS.Fields("D0020").Value)
                End If
                If IsDbNull(RS.Fields("D0030").Value) = True Then   'M_NEBI.D0030()
                    M_NEBI.D0030 = ""
                Else
                    M_NEBI.D0030 = RS.Fields("D0030").Value
                End If
                If IsDbNull(RS.Fields("D0040").Value) = True Then   'M_NEBI.D0040()
                    M_NEBI.D0040 = ""
                Else
                    M_NEBI.D0040 = RS.Fields("D0040").Value
                End If
                If IsDbNull(RS.Fields("D0050").Value) = True Then   'M_NEBI.D0050()
                    M_NEBI.D0050 = ""
                Else
                    M_NEBI.D0050 = RS.Fields("D0050").Value
                End If
                If IsDbNull(RS.Fields("D0060").Value) = True Then   'M_NEBI.D0060()
                    M_NEBI.D0060 = 0
                Else
                    M_NEBI.D0060 = RS.Fields("D0060").Value
                End If

                M_NEBI_GET = True
            End If
            ' Close runs whether or not a row was found.
            RS.Close()
            RS = Nothing

            RS_M_NEBI = Nothing

        Catch oExcept As Exception
            Call ERROR_MESSAGE("", "M_NEBI_GET", oExcept.Message)
            If Not RS_M_NEBI Is Nothing Then
                RS_M_NEBI.Close()
                RS_M_NEBI = Nothing
            End If
        End Try
    End Function

    ''' <summary>
    ''' Adds one M_NEBI row from the M_NEBI record. D0010 and D0060 go in as unquoted numbers, and
    ''' D0020 to D0050 go in as quoted text with quotes doubled. No existence check is made first,
    ''' so callers choose between this and M_NEBI_UPD.
    ''' </summary>
    Public Function M_NEBI_INS() As Boolean
        '******************************************************************************
        'モジュール名   : M_NEBI_INS
        '
        'モジュール説明 : 値引(M_NEBI)マスタへレコードを作成（追加）する
        '               :
        '引き数         :
        '
        '戻り値         :
        '               :
        '******************************************************************************

        M_NEBI_INS = False
        Try

            Dim strSQL As String
            strSQL = ""
            strSQL = strSQL & "INSERT INTO M_NEBI"

            strSQL = strSQL & "("
            strSQL = strSQL & "D0010"               '設定区分
            strSQL = strSQL & ",D0020"              'コード
            strSQL = strSQL & ",D0030"              '名称
            strSQL = strSQL & ",D0040"              '符号
            strSQL = strSQL & ",D0050"              '定額／定率
            strSQL = strSQL & ",D0060"              'データ
            strSQL = strSQL & ")"
            strSQL = strSQL & " VALUES "
            ' Column order in VALUES must match the column list above it; the two are built side
            ' by side.
            strSQL = strSQL & "( " & M_NEBI.D0010             '設定区分
            strSQL = strSQL & ",'" & Replace(M_NEBI.D0020, "'", "''") & "'"         'コード
            strSQL = strSQL & ",'" & Replace(M_NEBI.D0030, "'", "''") & "'"         '名称
            strSQL = strSQL & ",'" & Replace(M_NEBI.D0040, "'", "''") & "'"         '符号
            strSQL = strSQL & ",'" & Replace(M_NEBI.D0050, "'", "''") & "'"         '定額／定率
            strSQL = strSQL & ", " & M_NEBI.D0060               'データ
            strSQL = strSQL & ")"

            Call TraceOut(strSQL, 0)

            MSTDB.Execute(strSQL)

            M_NEBI_INS = True          'INSERT成功

        Catch oExcept As Exception
            Call ERROR_MESSAGE("", "M_NEBI_INS", oExcept.Message)
        End Try

    End Function

    ''' <summary>
    ''' Changes D0030 to D0060 of the M_NEBI row matched on D0010 and D0020. The key columns are not
    ''' changed, and no trace line is written before execution.
    ''' </summary>
    Public Function M_NEBI_UPD() As Boolean
        '******************************************************************************
        'モジュール名   : M_NEBI_UPD
        '
        'モジュール説明 : 値引(M_NEBI)マスタの既存レコードを変更する
        '               :
        '引き数         :
        '
        '戻り値         :
        '               :
        '******************************************************************************

        M_NEBI_UPD = False
        Try

            Dim strSQL As String
            strSQL = ""
            strSQL = strSQL & "UPDATE M_NEBI"
            strSQL = strSQL & "   SET D0030 = '" & Replace(M_NEBI.D0030, "'", "''") & "'"
            strSQL = strSQL & "     , D0040 = '" & Replace(M_NEBI.D0040, "'", "''") & "'"
            strSQL = strSQL & "     , D0050 = '" & Replace(M_NEBI.D0050, "'", "''") & "'"
            strSQL = strSQL & "     , D0060 =  " & M_NEBI.D0060
            strSQL = strSQL & " WHERE D0010 =  " & M_NEBI.D0010
            ' D0020 is unquoted here, so M_NEBI.D0020 must print as a number for the match to
            ' work.
            strSQL = strSQL & "   AND D0020 =  " & M_NEBI.D0020

            MSTDB.Execute(strSQL)

            M_NEBI_UPD = True          'UPDATE成功

        Catch oExcept As Exception
            Call ERROR_MESSAGE("", "M_NEBI_UPD", oExcept.Message)
        End Try

    End Function

    ''' <summary>
    ''' Deletes by both key columns, so only the row with the matching D0010 and D0020 pair is
    ''' removed.
    ''' </summary>
    Public Function M_NEBI_DEL() As Boolean
        '******************************************************************************
        'モジュール名   : M_NEBI_DEL
        '
        'モジュール説明 : 値引(M_NEBI)マスタの既存レコードを削除する
        '               : キー項目のコードが一致するレコードを削除対象とする
        ' 引数          :
        ' 戻り値        : 成否(TRUE(正常)/FALSE(異常))
        '******************************************************************************

        M_NEBI_DEL = False
        Try
            Dim strSQL As String

            '---<< 削除用SQL文の設定 >>---
            strSQL = "DELETE FROM M_NEBI" & " WHERE D0010 = " & M_NEBI.D0010 & " AND D0020 = " & M_NEBI.D0020

            MSTDB.Execute(strSQL)

            M_NEBI_DEL = True

        Catch oExcept As Exception
            Call ERROR_MESSAGE("", "M_NEBI_DEL", oExcept.Message)
        End Try
    End Function
    ''' <summary>
    ''' Copies the M_BGRP row with D0010 = intBGRP into the M_BGRP record and returns True only when
    ''' that row exists; otherwise M_BGRP keeps its earlier values.
    ''' </summary>
    Public Function M_BGRP_GET(ByVal intBGRP As Integer) As Boolean
        '******************************************************************************
        'モジュール名   : M_BGRP_GET
        '
        'モジュール説明 : 部門グループ(M_BGRP)マスタから対象レコードを取得する
        '               :
        '引き数         : (In)   部門グループ区分
        '               :
        '戻り値         :
        '               :
        '******************************************************************************

        M_BGRP_GET = False
        Try
            Dim strSQL As String
            Dim RS As Recordset

            strSQL = ""
            strSQL = strSQL & "Select * FROM M_BGRP"
            strSQL = strSQL & " WHERE D0010 = " & intBGRP

            '---<< データセット >>---
            RS_M_BGRP = MSTDB.Execute(strSQL)

            RS = RS_M_BGRP
            ' Only the first matching row is read.
            If RS.EOF <> True Then    'データあり
                If IsDbNull(RS.Fields("D0010").Value) = True Then   'M_BGRP.D0010()
                    M_BGRP.D0010 = 0
                Else
                    ' CInt throws if the stored value does not fit an Integer, which sends control
                    ' to the Catch and gives False.
                    M_BGRP.D0010 = CInt(RS.Fields("D0010").Value)
                End If
                If IsDbNull(RS.Fields("D0020").Value) = True Then   'M_BGRP.D0020()
                    M_BGRP.D0020 = ""
                Else
                    M_BGRP.D0020 = RS.Fields("D0020").Value
                End If
                M_BGRP_GET = True

            End If
            RS.Close()
            RS = Nothing
            RS_M_BGRP = Nothing

        Catch oExcept As Exception
            Call ERROR_MESSAGE("", "M_BGRP_GET", oExcept.Message)
        End Try
    End Function
    ''' <summary>
    ''' Reads every M_BGRP row into M_BGRP_TB and sets M_BGRP_CNT; the query has no ORDER BY, so the
    ''' order is whatever the database returns.
    ''' </summary>
    Public Function M_BGRP_GETALL() As Boolean
        '******************************************************************************
        'モジュール名   : M_BGRP_GETALL
        '
        'モジュール説明 : 部門グループ(M_BGRP)マスタの全件取得し、配列に格納する
        '               :
        '引き数         :
        '
        '戻り値         :
        '               :
        '******************************************************************************

        Dim I As Integer

        M_BGRP_GETALL = False
        Try
            Dim strSQL As String
            Dim RS As Recordset

            '---<< データセット >>---
            strSQL = ""
            strSQL = strSQL & "Select * FROM M_BGRP"

            RS_M_BGRP = MSTDB.Execute(strSQL)

            RS = RS_M_BGRP
            I = 0
            ' On an empty table the loop body never runs, so M_BGRP_CNT becomes 0 and the function
            ' still returns True.
            Do Until RS.EOF
                If IsDbNull(RS.Fields("D0010").Value) = True Then   'M_BGRP.D0010()
                    M_BGRP_TB(I).D0010 = 0
                Else
                    M_BGRP_TB(I).D0010 = CInt(RS.Fields("D0010").Value)
                End If
                If IsDbNull(RS.Fields("D0020").Value) = True Then   'M_BGRP.D0020()
                    M_BGRP_TB(I).D0020 = ""
                Else
                    M_BGRP_TB(I).D0020 = RS.Fields("D0020").Value
                End If

                I = I + 1                               'READレコード制限　※20090413
                RS.MoveNext()
                ' As with discounts, at most UBound(M_BGRP_TB) + 1 rows are stored and M_BGRP_CNT is
                ' the number filled.
                If I > UBound(M_BGRP_TB) AndAlso Not RS.EOF Then          'READレコード制限　※20090413
                    Call TraceOut("M_BGRP_GETALL:部門グループ（M_BGRP）マスタのレコード件数制限により取り込みを中断。", 0)
                    Exit Do
                End If
            Loop

            ' The count is set only after the loop, so on an exception the previous M_BGRP_CNT
            ' stays.
            M_BGRP_CNT = I

            RS.Close()
            RS = Nothing
            RS_M_BGRP = Nothing

            M_BGRP_GETALL = True

        Catch oExcept As Exception
            Call ERROR_MESSAGE("", "M_BGRP_GETALL", oExcept.Message)
        End Try
    End Function

    ''' <summary>
    ''' Adds one M_BGRP row. D0010 is concatenated as a number, while the name D0020 is passed as a
    ''' bound parameter, so it needs no quote doubling.
    ''' </summary>
    Public Function M_BGRP_INS() As Boolean
        '******************************************************************************
        'モジュール名   : M_BGRP_INS
        '
        'モジュール説明 : 部門グループ(M_BGRP)マスタへレコードを作成（追加）する
        '               :
        '引き数         :
        '
        '戻り値         :
        '               :
        '******************************************************************************

        M_BGRP_INS = False
        Try

            Dim strSQL As String
            strSQL = ""
            strSQL = strSQL & "INSERT INTO M_BGRP"

            strSQL = strSQL & "("
            strSQL = strSQL & "D0010"               '区分
            strSQL = strSQL & ",D0020"              '部門グループ名
            strSQL = strSQL & ")"
            strSQL = strSQL & " VALUES "
            strSQL = strSQL & "( " & M_BGRP.D0010             '区分
            ' The ? placeholder is filled by position from the single parameter appended below.
            strSQL = strSQL & ", ?"                           '部門グループ名
            strSQL = strSQL & ")"

            Dim cmd As New Command
            ' The Command runs on MSTDB, the same connection the other functions execute against.
            cmd.ActiveConnection = MSTDB
            cmd.CommandText = strSQL
            ' The declared size is the name's length but never below 1, so an empty name still
            ' gives a valid parameter definition; a name "ABC" gives size 3.
            cmd.Parameters.Append(cmd.CreateParameter("D0020", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(M_BGRP.D0020)), M_BGRP.D0020))
            cmd.Execute()

            M_BGRP_INS = True          'INSERT成功

        Catch oExcept As Exception
            Call ERROR_MESSAGE("", "M_BGRP_INS", oExcept.Message)
        End Try

    End Function

    ''' <summary>
    ''' Replaces D0020 of every M_BGRP row whose D0010 equals M_BGRP.D0010, passing the name as a
    ''' parameter just as M_BGRP_INS does; if no row matches, nothing changes and True is returned.
    ''' </summary>
    Public Function M_BGRP_UPD() As Boolean
        '******************************************************************************
        'モジュール名   : M_BGRP_UPD
        '
        'モジュール説明 : 部門グループ(M_BGRP)マスタの既存レコードを変更する
        '               : キー項目の区分が一致するレコードを更新対象とする
        ' 引数          :
        ' 戻り値        :
        '               :
        '******************************************************************************

        M_BGRP_UPD = False
        Try

            Dim strSQL As String
            strSQL = ""
            strSQL = strSQL & "UPDATE M_BGRP"
            strSQL = strSQL & "   SET D0020 = ?"
            strSQL = strSQL & " WHERE D0010 =  " & M_BGRP.D0010

            Dim cmd As New Command
            cmd.ActiveConnection = MSTDB
            cmd.CommandText = strSQL
            cmd.Parameters.Append(cmd.CreateParameter("D0020", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(M_BGRP.D0020)), M_BGRP.D0020))
            cmd.Execute()

            M_BGRP_UPD = True          'UPDATE成功

        Catch oExcept As Exception
            Call ERROR_MESSAGE("", "M_BGRP_UPD", oExcept.Message)
        End Try

    End Function

    ''' <summary>
    ''' Removes every M_BGRP row whose D0010 equals M_BGRP.D0010.
    ''' </summary>
    Public Function M_BGRP_DEL() As Boolean
        '******************************************************************************
        'モジュール名   : M_BGRP_DEL
        '
        'モジュール説明 : 部門グループ(M_BGRP)マスタの既存レコードを削除する
        '               : キー項目の区分が一致するレコードを削除対象とする
        ' 引数          :
        ' 戻り値        :
        '               :
        '******************************************************************************

        M_BGRP_DEL = False
        Try
            Dim strSQL As String

            '---<< 削除用SQL文の設定 >>---
            strSQL = "DELETE FROM M_BGRP" & " WHERE D0010 = " & M_BGRP.D0010

            MSTDB.Execute(strSQL)

            M_BGRP_DEL = True
        Catch oExcept As Exception
            Call ERROR_MESSAGE("", "M_BGRP_DEL", oExcept.Message)
        End Try
    End Function
    ''' <summary>
    ''' Finds the M_BUMN row with D0010 = intBUMON and hands the shared recordset and this
    ''' function's name to BUMN_VALUE_SET. After that call succeeds, it assigns W_BUMN to M_BUMN.
    ''' </summary>
    Public Function M_BUMN_GET(ByVal intBUMON As Integer) As Boolean
        '******************************************************************************
        'モジュール名   : M_BUMN_GET
        '
        'モジュール説明 : 部門マスタから対象レコードを取得する
        '               :
        '引き数         : (In)   部門コード
        '               :
        '戻り値         :
        '               :
        '******************************************************************************

        M_BUMN_GET = False

        Try
            Dim RS As Recordset
            Dim strSQL As String

            '---<< マスタ存在チェック >>---
            strSQL = "SELECT * FROM M_BUMN WHERE D0010 = " & intBUMON

            RS_M_BUMN = MSTDB.Execute(strSQL)

            RS = RS_M_BUMN
            If RS.EOF <> True Then                              'データあり

                ' If BUMN_VALUE_SET returns False, M_BUMN is not assigned and the function returns
                ' False.
                If BUMN_VALUE_SET("M_BUMN_GET", RS_M_BUMN) = True Then

                    M_BUMN = W_BUMN

                    M_BUMN_GET = True
                End If
            End If

            ' The recordset is closed for both the found and not-found paths before the shared
            ' field is cleared.
            RS.Close()
            RS_M_BUMN = Nothing
        Catch oExcept As Exception
            Call ERROR_MESSAGE("", "M_BUMN_GET", oExcept.Message)
        End Try
    End Function
End Module
