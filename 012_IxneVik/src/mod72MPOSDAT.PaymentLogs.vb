' Reads and writes day-transaction tables through the shared ADODB connection MSTDB, building each
' SQL statement as a string. The insert functions take their values from module-level records
' (D_DRANONOR, D_QRPY, D_FSEI) or the print buffer PRT_DATA, so callers must fill those first. The
' GET functions read back into the same records, or into D_UPNT_TB with its count D_UPNT_COUNT.
' Text values are quoted with single quotes doubled, and numeric values are concatenated bare.
' Each function returns True only on success, and caught errors are reported through
' ERROR_MESSAGE, MSTDB_EX_MSG or both.
Option Strict Off
Option Explicit On

Imports ADODB

Partial Module mod72MPOSDAT
    ''' <summary>
    ''' Loads every D_UPNT row for one receipt into D_UPNT_TB, starting at index 0, and sets
    ''' D_UPNT_COUNT to the number read. A non-numeric strRESNO, or a non-numeric strPOSNO when a
    ''' date is given, makes CLng throw, which is caught and returns False.
    ''' </summary>
    Public Function D_UPNT_GET(ByVal strRESNO As String, strEDATE As String, strPOSNO As String) As Boolean

        ' The result is set to False first, so any exception caught below leaves the function
        ' returning False.
        D_UPNT_GET = False

        Try
            ' An empty date means the current business date SYS_EDATE. In that case the POS number
            ' is not part of the filter, so rows from every POS with that receipt number match.
            If strEDATE = "" Then

                '自分の店と同じ日付の場合
                RS_D_UNEB = MSTDB.Execute("SELECT * FROM D_UPNT" &
                                          " WHERE D0010 = '" & SYS_EDATE & "'" &
                                          " AND D0030 = " & CLng(strRESNO),
                                          Reflection.Missing.Value)
            Else
                RS_D_UNEB = MSTDB.Execute("SELECT * FROM D_UPNT" &
                                          " WHERE D0010 = '" & Replace(strEDATE, "'", "''") & "'" &
                                          " AND D0020 = " & CLng(strPOSNO) &
                                          " AND D0030 = " & CLng(strRESNO),
                                          Reflection.Missing.Value)
            End If
            With RS_D_UNEB
                ' The array is filled with no bound check here, so D_UPNT_TB must be sized for
                ' every matching row. An out-of-range index is caught and returns False with
                ' D_UPNT_COUNT unchanged.
                Dim i As Short = 0

                Do Until .EOF = True
                    D_UPNT_TB(i).D0010 = .Fields("D0010").Value
                    D_UPNT_TB(i).D0020 = .Fields("D0020").Value
                    D_UPNT_TB(i).D0030 = .Fields("D0030").Value
                    D_UPNT_TB(i).D0040 = .Fields("D0040").Value
                    D_UPNT_TB(i).D0050 = .Fields("D0050").Value

                    D_UPNT_TB(i).D0060 = .Fields("D0060").Value

                    ' Only D0070 gets a null check and an empty-string default; the other columns
                    ' are copied as they are.
                    If IsDBNull(.Fields("D0070").Value) = True Then D_UPNT_TB(i).D0070 = "" Else D_UPNT_TB(i).D0070 = .Fields("D0070").Value


                    .MoveNext()

                    i += 1
                Loop

                ' The count is set only after the loop, so an empty result gives 0. Entries left
                ' from an earlier call beyond this count stay in the array but fall outside
                ' D_UPNT_COUNT.
                D_UPNT_COUNT = i

                .Close()
            End With

            D_UPNT_GET = True

        Catch ex As Exception
            ERROR_MESSAGE("", "D_UNEB_GET", ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Inserts one row built from the module-level D_DRANONOR record, which the caller must fill
    ''' first. The column list and the VALUES list are matched by position, so a new column must go
    ''' into both at the same place.
    ''' </summary>
    Public Function D_DRANONOR_INS() As Boolean
        Dim strSQL As String = ""
        D_DRANONOR_INS = False

        Try
            strSQL &= "INSERT INTO D_DRANONOR"
            strSQL &= "(D0010"                 '取引日付
            strSQL &= ",D0020"                 'ＰＯＳ機№
            strSQL &= ",D0030"                 'レシート№
            strSQL &= ",D0040"                 '取引№
            strSQL &= ",D0050"                 'クレジット区分
            strSQL &= ",D0060"                 'フォーマットＩＤ
            strSQL &= ",D0070"                 '全体金額
            strSQL &= ",D0080"                 '支払区分
            strSQL &= ",D0090"                 '支払回数
            strSQL &= ",D0100"                 '分割支払情報
            strSQL &= ",D0110"                 'カード会社ＣＤ
            strSQL &= ",D0120"                 'カードチェックデジット
            strSQL &= ",D0130"                 '店舗コード
            strSQL &= ",D0140"                 'オーソリキー情報
            strSQL &= ",D0150"                 'オーソリコマンド
            strSQL &= ",D0160"                 'オーソリタイプ
            strSQL &= ",D0170"                 'オーソリ日時
            strSQL &= ")"
            strSQL &= " VALUES "
            strSQL &= "('" & Replace(D_DRANONOR.D0010, "'", "''") & "'"     '取引日付
            ' D0020, D0030, D0040, D0060 and D0070 are concatenated bare as numbers. The rest are
            ' quoted text with each single quote doubled, e.g. O'K becomes 'O''K'.
            strSQL &= ", " & D_DRANONOR.D0020           'ＰＯＳ機№
            strSQL &= ", " & D_DRANONOR.D0030           'レシート№
            strSQL &= ", " & D_DRANONOR.D0040           '取引№
            strSQL &= ",'" & Replace(D_DRANONOR.D0050, "'", "''") & "'"     'クレジット区分
            strSQL &= ", " & D_DRANONOR.D0060           'フォーマットＩＤ
            strSQL &= ", " & D_DRANONOR.D0070           '全体金額
            strSQL &= ",'" & Replace(D_DRANONOR.D0080, "'", "''") & "'"     '支払区分
            strSQL &= ",'" & Replace(D_DRANONOR.D0090, "'", "''") & "'"     '支払回数
            strSQL &= ",'" & Replace(D_DRANONOR.D0100, "'", "''") & "'"     '分割支払情報
            strSQL &= ",'" & Replace(D_DRANONOR.D0110, "'", "''") & "'"     'カード会社ＣＤ
            strSQL &= ",'" & Replace(D_DRANONOR.D0120, "'", "''") & "'"     'カードチェックデジット
            strSQL &= ",'" & Replace(D_DRANONOR.D0130, "'", "''") & "'"     '店舗コード
            strSQL &= ",'" & Replace(D_DRANONOR.D0140, "'", "''") & "'"     'オーソリキー情報
            strSQL &= ",'" & Replace(D_DRANONOR.D0150, "'", "''") & "'"     'オーソリコマンド
            strSQL &= ",'" & Replace(D_DRANONOR.D0160, "'", "''") & "'"     'オーソリタイプ
            strSQL &= ",'" & Replace(D_DRANONOR.D0170, "'", "''") & "'"     'オーソリ日時
            strSQL &= ")"

            ' Reflection.Missing.Value fills the optional records-affected argument of Execute.
            MSTDB.Execute(strSQL, Reflection.Missing.Value)

            D_DRANONOR_INS = True

        Catch ex As Exception
            ' The failing SQL is logged together with the message, and MSTDB_EX_MSG keeps a
            ' labelled copy for the caller to show.
            ERROR_MESSAGE("mod72MPOSDAT", "D_DRANONOR_INS", strSQL & vbCrLf & ex.Message)
            MSTDB_EX_MSG = "[クレジットデータ(D_DRANONOR_INS)追加]" & ex.Message
        End Try

    End Function
    ''' <summary>
    ''' Uses D0010, D0020 and D0030 already set in D_DRANONOR as the key, then overwrites all of D_DRANONOR
    ''' with the first matching row.
    ''' </summary>
    Public Function D_DRANONOR_GET() As Boolean

        D_DRANONOR_GET = False

        Try
            Dim strSQL As String = ""
            strSQL = ""
            strSQL &= "SELECT * FROM D_DRANONOR"
            strSQL &= " WHERE D0010 = '" & Replace(D_DRANONOR.D0010, "'", "''") & "'"
            strSQL &= "   AND D0020 =  " & D_DRANONOR.D0020
            strSQL &= "   AND D0030 =  " & D_DRANONOR.D0030

            RS_D_DRANONOR = MSTDB.Execute(strSQL, Reflection.Missing.Value)

            ' Only the current row is read and the recordset is never advanced, so any further
            ' matching rows are ignored.
            With RS_D_DRANONOR

                ' With no matching row, reading a field at EOF raises an error. The function then
                ' returns False and D_DRANONOR still holds only the values it had before.
                If IsDBNull(.Fields("D0010").Value) = True Then D_DRANONOR.D0010 = "" Else D_DRANONOR.D0010 = .Fields("D0010").Value

                ' Null numeric columns become 0 and null text columns become an empty string. If a
                ' conversion fails partway, the fields already assigned keep the new values, the
                ' later ones keep the old ones, and the function returns False.
                If IsDBNull(.Fields("D0020").Value) = True Then D_DRANONOR.D0020 = 0 Else D_DRANONOR.D0020 = .Fields("D0020").Value

                If IsDBNull(.Fields("D0030").Value) = True Then D_DRANONOR.D0030 = 0 Else D_DRANONOR.D0030 = .Fields("D0030").Value

                If IsDBNull(.Fields("D0040").Value) = True Then D_DRANONOR.D0040 = 0 Else D_DRANONOR.D0040 = .Fields("D0040").Value

                If IsDBNull(.Fields("D0050").Value) = True Then D_DRANONOR.D0050 = "" Else D_DRANONOR.D0050 = .Fields("D0050").Value

                If IsDBNull(.Fields("D0060").Value) = True Then D_DRANONOR.D0060 = 0 Else D_DRANONOR.D0060 = .Fields("D0060").Value

                If IsDBNull(.Fields("D0070").Value) = True Then D_DRANONOR.D0070 = 0 Else D_DRANONOR.D0070 = .Fields("D0070").Value

                If IsDBNull(.Fields("D0080").Value) = True Then D_DRANONOR.D0080 = "" Else D_DRANONOR.D0080 = .Fields("D0080").Value

                If IsDBNull(.Fields("D0090").Value) = True Then D_DRANONOR.D0090 = "" Else D_DRANONOR.D0090 = .Fields("D0090").Value

                If IsDBNull(.Fields("D0100").Value) = True Then D_DRANONOR.D0100 = "" Else D_DRANONOR.D0100 = .Fields("D0100").Value

                If IsDBNull(.Fields("D0110").Value) = True Then D_DRANONOR.D0110 = "" Else D_DRANONOR.D0110 = .Fields("D0110").Value

                If IsDBNull(.Fields("D0120").Value) = True Then D_DRANONOR.D0120 = "" Else D_DRANONOR.D0120 = .Fields("D0120").Value

                If IsDBNull(.Fields("D0130").Value) = True Then D_DRANONOR.D0130 = "" Else D_DRANONOR.D0130 = .Fields("D0130").Value

                If IsDBNull(.Fields("D0140").Value) = True Then D_DRANONOR.D0140 = "" Else D_DRANONOR.D0140 = .Fields("D0140").Value

                If IsDBNull(.Fields("D0150").Value) = True Then D_DRANONOR.D0150 = "" Else D_DRANONOR.D0150 = .Fields("D0150").Value

                If IsDBNull(.Fields("D0160").Value) = True Then D_DRANONOR.D0160 = "" Else D_DRANONOR.D0160 = .Fields("D0160").Value

                If IsDBNull(.Fields("D0170").Value) = True Then D_DRANONOR.D0170 = "" Else D_DRANONOR.D0170 = .Fields("D0170").Value

                .Close()

                D_DRANONOR_GET = True
            End With

        Catch ex As Exception
            ERROR_MESSAGE("", "D_DRANONOR_GET", ex.Message)
            ' The recordset is closed only when it is open, since the error may come from Execute
            ' before a new recordset exists, or after Close.
            If RS_D_DRANONOR IsNot Nothing AndAlso RS_D_DRANONOR.State = ObjectStateEnum.adStateOpen Then RS_D_DRANONOR.Close()
        End Try

    End Function
    ''' <summary>
    ''' Inserts one row from the module-level D_QRPY record, in the same positional style as
    ''' D_DRANONOR_INS.
    ''' </summary>
    Public Function D_QRPY_INS() As Boolean
        Dim strSQL As String = ""
        D_QRPY_INS = False

        Try
            strSQL &= "INSERT INTO D_QRPY"
            strSQL &= "(D0010"     '取引日付
            strSQL &= ",D0020"     'ＰＯＳ機№
            strSQL &= ",D0030"     'レシート№
            strSQL &= ",D0040"     '取引№
            strSQL &= ",D0050"     'QR種別
            strSQL &= ",D0060"     '決済会社
            strSQL &= ",D0070"     '操作方法
            strSQL &= ",D0080"     '決済会社取引№
            strSQL &= ",D0090"     '金額
            strSQL &= ",D0100"     '電文ＩＤ
            strSQL &= ",D0110"     '決済会社取引日時
            strSQL &= ",D0120"     'ＱＲ取消
            strSQL &= ",D0130"     'ＱＲ取消№
            strSQL &= ")"
            strSQL &= " VALUES "
            strSQL &= "('" & Replace(D_QRPY.D0010, "'", "''") & "'"     '取引日付
            strSQL &= ", " & D_QRPY.D0020           'ＰＯＳ機№
            strSQL &= ", " & D_QRPY.D0030           'レシート№
            ' Unlike D_DRANONOR, the transaction number here is written as quoted text.
            strSQL &= ",'" & Replace(D_QRPY.D0040, "'", "''") & "'"     '取引№
            strSQL &= ",'" & Replace(D_QRPY.D0050, "'", "''") & "'"     'QR種別
            strSQL &= ",'" & Replace(D_QRPY.D0060, "'", "''") & "'"     '決済会社
            strSQL &= ",'" & Replace(D_QRPY.D0070, "'", "''") & "'"     '操作方法
            strSQL &= ",'" & Replace(D_QRPY.D0080, "'", "''") & "'"     '決済会社取引№
            ' The amount D0090 and the cancel fields D0120 and D0130 are written unquoted, so they
            ' must hold values that read as numbers in SQL.
            strSQL &= ", " & D_QRPY.D0090           '金額
            strSQL &= ",'" & Replace(D_QRPY.D0100, "'", "''") & "'"     '電文ＩＤ
            strSQL &= ",'" & Replace(D_QRPY.D0110, "'", "''") & "'"     '決済会社取引日時
            strSQL &= ", " & D_QRPY.D0120           'ＱＲ取消
            strSQL &= ", " & D_QRPY.D0130           'ＱＲ取消№
            strSQL &= ")"

            MSTDB.Execute(strSQL, Reflection.Missing.Value)

            D_QRPY_INS = True

        Catch ex As Exception
            ERROR_MESSAGE("mod72MPOSDAT", "D_QRPY_INS", strSQL & vbCrLf & ex.Message)
            MSTDB_EX_MSG = "[QRｺｰﾄﾞ決済データ(D_QRPY_INS)追加]" & ex.Message
        End Try

    End Function
    ''' <summary>
    ''' Same key rule as D_DRANONOR_GET. Only D0010 to D0100 are read back, so D0110 to D0130 keep the
    ''' values D_QRPY held before the call.
    ''' </summary>
    Public Function D_QRPY_GET() As Boolean

        D_QRPY_GET = False

        Try
            Dim strSQL As String = ""
            strSQL = ""
            strSQL &= "SELECT * FROM D_QRPY"
            strSQL &= " WHERE D0010 = '" & Replace(D_QRPY.D0010, "'", "''") & "'"
            strSQL &= "   AND D0020 =  " & D_QRPY.D0020
            strSQL &= "   AND D0030 =  " & D_QRPY.D0030

            RS_D_QRPY = MSTDB.Execute(strSQL, Reflection.Missing.Value)

            With RS_D_QRPY

                If IsDBNull(.Fields("D0010").Value) = True Then D_QRPY.D0010 = "" Else D_QRPY.D0010 = .Fields("D0010").Value

                If IsDBNull(.Fields("D0020").Value) = True Then D_QRPY.D0020 = 0 Else D_QRPY.D0020 = .Fields("D0020").Value

                If IsDBNull(.Fields("D0030").Value) = True Then D_QRPY.D0030 = 0 Else D_QRPY.D0030 = .Fields("D0030").Value

                ' D0040 is read back as text, matching the quoted form D_QRPY_INS writes.
                If IsDBNull(.Fields("D0040").Value) = True Then D_QRPY.D0040 = "" Else D_QRPY.D0040 = .Fields("D0040").Value

                If IsDBNull(.Fields("D0050").Value) = True Then D_QRPY.D0050 = "" Else D_QRPY.D0050 = .Fields("D0050").Value

                If IsDBNull(.Fields("D0060").Value) = True Then D_QRPY.D0060 = "" Else D_QRPY.D0060 = .Fields("D0060").Value

                If IsDBNull(.Fields("D0070").Value) = True Then D_QRPY.D0070 = "" Else D_QRPY.D0070 = .Fields("D0070").Value

                If IsDBNull(.Fields("D0080").Value) = True Then D_QRPY.D0080 = "" Else D_QRPY.D0080 = .Fields("D0080").Value

                If IsDBNull(.Fields("D0090").Value) = True Then D_QRPY.D0090 = 0 Else D_QRPY.D0090 = .Fields("D0090").Value

                If IsDBNull(.Fields("D0100").Value) = True Then D_QRPY.D0100 = "" Else D_QRPY.D0100 = .Fields("D0100").Value

                .Close()

                D_QRPY_GET = True
            End With

        Catch ex As Exception
            ERROR_MESSAGE("", "D_QRPY_GET", ex.Message)
            ' Same cleanup as in D_DRANONOR_GET: close the shared recordset only if the failure
            ' left it open.
            If RS_D_QRPY IsNot Nothing AndAlso RS_D_QRPY.State = ObjectStateEnum.adStateOpen Then RS_D_QRPY.Close()
        End Try

    End Function
    ''' <summary>
    ''' Inserts one row from the module-level D_FSEI record. On failure only MSTDB_EX_MSG is set;
    ''' this function does not pass the SQL to ERROR_MESSAGE as the other inserts do.
    ''' </summary>
    Public Function D_FSEI_INS() As Boolean
        D_FSEI_INS = False

        Try
            Dim strSQL As String = ""
            strSQL &= "INSERT INTO D_FSEI"
            strSQL &= "(D0010"     '取引日付
            strSQL &= ",D0020"     'ＰＯＳ機№
            strSQL &= ",D0030"     '日付
            strSQL &= ",D0040"     '時刻
            strSQL &= ",D0050"     '種別
            strSQL &= ",D0060"     '社員№
            strSQL &= ")"
            strSQL &= " VALUES "
            strSQL &= "('" & Replace(D_FSEI.D0010, "'", "''") & "'"     '取引日付
            ' The POS number is the only unquoted value in this row.
            strSQL &= "," & D_FSEI.D0020           'ＰＯＳ機№
            strSQL &= ",'" & Replace(D_FSEI.D0030, "'", "''") & "'"     '日付
            strSQL &= ",'" & Replace(D_FSEI.D0040, "'", "''") & "'"     '時刻
            strSQL &= ",'" & Replace(D_FSEI.D0050, "'", "''") & "'"     '種別
            strSQL &= ",'" & Replace(D_FSEI.D0060, "'", "''") & "'"     '社員№
            strSQL &= ")"

            MSTDB.Execute(strSQL, Reflection.Missing.Value)

            D_FSEI_INS = True

        Catch ex As Exception
            MSTDB_EX_MSG = "[不正管理データ(D_FSEI)更新]" & ex.Message
        End Try

    End Function
    ''' <summary>
    ''' Records one event of kind strKUBUN. It fills D_FSEI from the business date, POS number,
    ''' current operator and the clock, then calls D_FSEI_INS. Insert errors are caught inside
    ''' D_FSEI_INS, so a failed insert reaches this function only as a False result, which is traced
    ''' and passed on.
    ''' </summary>
    Public Function FUSEIKANRI_SYORI(ByVal strKUBUN As String) As Boolean

        FUSEIKANRI_SYORI = False

        Try

            ' Date and time are stored as separate digit strings with HH on a 24-hour clock, e.g.
            ' 14:05:09 becomes "140509".
            Dim strDate As String = Now.ToString("yyyyMMdd")    '日付
            Dim strTime As String = Now.ToString("HHmmss")      '時刻


            D_FSEI.D0010 = SYS_EDATE                '取引日付
            D_FSEI.D0020 = SYS_POS_NO               'ＰＯＳ機№
            D_FSEI.D0030 = strDate                  '日付
            D_FSEI.D0040 = strTime                  '時刻
            D_FSEI.D0050 = strKUBUN                 '種別
            D_FSEI.D0060 = CStr(SYS_TANTOU.D0010)   '社員№

            ' D_FSEI must be fully set before this call, since D_FSEI_INS reads only that record.
            If D_FSEI_INS() = False Then
                TraceOut("", "不正管理ログの出力に失敗しました。")
                Exit Function
            End If

            FUSEIKANRI_SYORI = True

        Catch ex As Exception
            ERROR_MESSAGE("", "FUSEIKANRI_SYORI", ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Writes each kept line among the first PRT_DATA_COUNT entries of PRT_DATA to D_REPR as one
    ''' row, tagged with page intPAGE and category strKUBUN, under the current date, POS and receipt
    ''' SYS_RESNO. Each row is executed separately, so a failure partway leaves the earlier rows
    ''' inserted and returns False. With a count of 0 nothing is written and the function returns
    ''' True.
    ''' </summary>
    Public Function D_REPR_INS(ByVal strKUBUN As String, ByVal intPAGE As Integer) As Boolean

        D_REPR_INS = False

        Dim strSQL As String

        Try

            Dim lngI As Integer
            For lngI = 0 To PRT_DATA_COUNT - 1

                Dim strNOWDATE As String

                ' Lines with EJNFLG 2 are skipped, but the line number still comes from lngI + 1,
                ' so numbering keeps gaps. For example, if entries 0 and 2 are kept and entry 1 is
                ' skipped, the rows get 1 and 3.
                If PRT_DATA(lngI).EJNFLG = 2 Then Continue For

                ' Mid from position 8 drops the first seven characters and appends the reprint
                ' mark, e.g. "ABCDEFGHIJ" becomes "HIJ 再印刷". Text of seven or fewer characters
                ' leaves only the mark. The change is written back into PRT_DATA, so a second call
                ' on the same buffer trims it again.
                If PRT_DATA(lngI).RNOFLG = 1 Then
                    PRT_DATA(lngI).PRTTXT = Mid(PRT_DATA(lngI).PRTTXT, 8) & " 再印刷"
                End If

                ' The timestamp is taken per line, so rows from one call can differ by a second if
                ' the clock ticks during the loop.
                strNOWDATE = Now.ToString("yyyyMMddHHmmss")

                strSQL = ""
                strSQL &= "INSERT INTO D_REPR"
                strSQL &= "(D0010"      '取引日付
                strSQL &= ",D0020"      'ＰＯＳ機№
                strSQL &= ",D0030"      '再印時刻
                strSQL &= ",D0040"      'レシート№
                strSQL &= ",D0045"      'ページ
                strSQL &= ",D0050"      '行№
                strSQL &= ",D0060"      '制御コード
                strSQL &= ",D0070"      '印字データ
                strSQL &= ",D0080"      '分類
                strSQL &= ")"
                strSQL &= " VALUES "
                strSQL &= "('" & SYS_EDATE & "'"            '取引日付
                strSQL &= ", " & SYS_POS_NO                 'ＰＯＳ機№
                strSQL &= ",'" & strNOWDATE & "'"           '再印時刻
                strSQL &= ", " & SYS_RESNO                  'レシートNo
                strSQL &= ", " & intPAGE                    'ページ
                strSQL &= ", " & CStr(lngI + 1)             '行№
                strSQL &= ",'" & Replace(PRT_DATA(lngI).CNTROL, "'", "''") & "'"    '制御コード
                strSQL &= ",'" & PRT_DATA(lngI).PRTTXT.Replace("'", "''") & "'"      '印字データ
                strSQL &= ",'" & Replace(strKUBUN, "'", "''") & "'"             '分類
                strSQL &= ")"

                MSTDB.Execute(strSQL, Reflection.Missing.Value)
            Next

            D_REPR_INS = True

        Catch ex As Exception
            ERROR_MESSAGE("", "D_REPR_INS", ex.Message)
        End Try

    End Function

End Module
