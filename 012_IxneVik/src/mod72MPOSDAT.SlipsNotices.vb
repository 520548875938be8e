' Copies pending D_IOSU rows into D_ZMEI and flags them as moved, clears pending D_IOSU rows,
' deletes D_ZMEI rows by slip number, and reads, inserts and updates D_OSHI notice rows and W_IOSU
' rows. Each routine builds its SQL by string concatenation and runs it on the shared MSTDB
' connection. Any exception is reported through ERROR_MESSAGE, and the routine returns False, or 0
' for D_OSHI_MAXNO. The read routines fill the module-level arrays D_OSHI_TB and W_IOSU_TB,
' turning NULLs into empty strings or zero, and set the counts D_OSHI_CNT and W_IOSU_CNT. D_IOSU
' rows move from D0080 '0' to '1' when copied, and D_OSHI rows move from D0080 0 to 1 through
' D_OSHI_KIDOKU; the copy and the default notice listing select on those flags.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System
Imports ADODB

Partial Module mod72MPOSDAT


    ''' <summary>
    ''' Runs in three steps: delete pending rows with zero quantity, copy each remaining pending row
    ''' into D_ZMEI through D_ZMEI_INS, then flag every pending row as moved and stamp D0130 with
    ''' SYS_EDATE. The order matters: the copy selects on D0080 = '0', so flagging first would leave
    ''' nothing to copy, and deleting first keeps zero-quantity rows out of both the copy and the
    ''' flagged set.
    ''' </summary>
    Function D_IOSU_KAKUTEI() As Boolean
        '----------------------------------------------------------------
        '   機能    : D_IOSU 売変伝票データを売変明細データへ追加する
        '   返り値  : TRUE=成功 , FALSE=失敗
        '   機能説明: 
        '   備考    : 
        '----------------------------------------------------------------
        D_IOSU_KAKUTEI = False
        ' An exception in any step, including a conversion on a single row, lands in the Catch and
        ' returns False. Statements that already ran, such as the first DELETE and inserts for
        ' earlier rows, are not rolled back by this function, and the final UPDATE does not run.
        Try
            Dim strSQL As String = ""
            '-----------------------------------------
            ' 売変明細データに入力されてるデータは
            ' 削除
            '-----------------------------------------
            strSQL = ""
            strSQL = strSQL & "DELETE FROM D_IOSU"
            strSQL = strSQL & " WHERE D0080 = '0'"
            strSQL = strSQL & "   AND D0050 =  0"
            ' Only rows that are both pending and zero-quantity are removed; pending rows with a
            ' nonzero D0050 remain for the copy below.
            MSTDB.Execute(strSQL)
            '------------------------------
            '確定したデータのみ売変明細へ
            '移動する
            '------------------------------
            strSQL = ""
            strSQL = strSQL & "SELECT"
            strSQL = strSQL & "  D0020      AS EDATE"
            strSQL = strSQL & ", D0040      AS KUBUN"
            strSQL = strSQL & ", D0030      AS JANCD"
            strSQL = strSQL & ", D0050      AS SURYO"
            strSQL = strSQL & ", D0090      AS DENNO"
            strSQL = strSQL & ", D0110      AS TENPO"
            strSQL = strSQL & ", D0120      AS TANKA"
            strSQL = strSQL & "   FROM D_IOSU"
            ' Selects the same pending set that the final UPDATE flags. The aliases are the names
            ' the loop reads fields by.
            strSQL = strSQL & "  WHERE D0080 =  '0'"

            RS_D_IOSU = MSTDB.Execute(strSQL)
            With RS_D_IOSU
                Do Until .EOF
                    ' Every copied row gets the same D0010, taken from PARA1 of entry 83 of
                    ' M_SYSF_TB.
                    D_ZMEI.D0010 = M_SYSF_TB(83).PARA1
                    If IsDBNull(.Fields("JANCD").Value) = True Then
                        D_ZMEI.D0020 = ""
                    Else
                        D_ZMEI.D0020 = .Fields("JANCD").Value
                    End If

                    Dim strEDATE As String
                    If IsDBNull(.Fields("EDATE").Value) = True Then
                        strEDATE = ""
                    Else
                        strEDATE = .Fields("EDATE").Value
                    End If
                    ' EDATE is sliced as yyyymmdd, so "12345678" becomes "1234/56/78". A NULL
                    ' EDATE becomes "" and yields "//".
                    D_ZMEI.D0030 = Mid(strEDATE, 1, 4) & "/" & Mid(strEDATE, 5, 2) & "/" & Mid(strEDATE, 7, 2)

                    Dim strKUBUN As String
                    If IsDBNull(.Fields("KUBUN").Value) = True Then
                        strKUBUN = ""
                    Else
                        strKUBUN = .Fields("KUBUN").Value
                    End If
                    ' KUBUN maps to (D0040, D0050) as 1→(3,1), 2→(3,2), 4→(2,1) and 5→(2,2). Any
                    ' other value fails on the numeric D0050, and the copy ends with False.
                    Select Case strKUBUN
                        Case "1"
                            D_ZMEI.D0040 = 3
                            D_ZMEI.D0050 = 1
                        Case "2"
                            D_ZMEI.D0040 = 3
                            D_ZMEI.D0050 = 2
                        Case "4"
                            D_ZMEI.D0040 = 2
                            D_ZMEI.D0050 = 1
                        Case "5"
                            D_ZMEI.D0040 = 2
                            D_ZMEI.D0050 = 2
                        Case Else
                            D_ZMEI.D0050 = ""
                    End Select

                    If IsDBNull(.Fields("SURYO").Value) = True Then
                        D_ZMEI.D0060 = 0
                    Else
                        ' SURYO is the D_IOSU D0050, the same column the first DELETE tested
                        ' against zero. It becomes the D_ZMEI quantity D0060, with NULL giving 0.
                        D_ZMEI.D0060 = .Fields("SURYO").Value
                    End If

                    If IsDBNull(.Fields("TANKA").Value) = True Then
                        D_ZMEI.D0070 = 0
                    Else
                        ' CInt rounds to the nearest integer with ties to even, so 12.5 gives 12
                        ' and 13.5 gives 14. A value outside the Integer range throws, which ends
                        ' the copy with False.
                        D_ZMEI.D0070 = CInt(.Fields("TANKA").Value)
                    End If

                    D_ZMEI.D0080 = Now.ToString("yyyy/MM/dd")
                    ' The value kept in D0080 is SYS_EDATE, reformatted with the same slicing used
                    ' for EDATE.
                    D_ZMEI.D0080 = Mid(SYS_EDATE, 1, 4) & "/" & Mid(SYS_EDATE, 5, 2) & "/" & Mid(SYS_EDATE, 7, 2)
                    If IsDBNull(.Fields("TENPO").Value) = True Then
                        D_ZMEI.D0090 = 0
                    Else
                        D_ZMEI.D0090 = .Fields("TENPO").Value
                    End If

                    If IsDBNull(.Fields("DENNO").Value) = True Then
                        D_ZMEI.D0100 = ""
                    Else
                        D_ZMEI.D0100 = .Fields("DENNO").Value
                    End If

                    D_ZMEI.D0110 = 0
                    ' D0120 takes SYS_EDATE as it is, without slashes, while D0080 holds the
                    ' slashed form.
                    D_ZMEI.D0120 = SYS_EDATE


                    ' D_ZMEI_INS is called with the shared D_ZMEI record filled above. The loop
                    ' moves to the next row whatever that call returns.
                    D_ZMEI_INS()
                    .MoveNext()
                Loop
                .Close()
            End With

            '-----------------------------------------------
            '移動した売変明細データを
            'ステータスを「1=移動済」にする
            '-----------------------------------------------
            strSQL = ""
            strSQL = strSQL & "UPDATE D_IOSU"
            strSQL = strSQL & "   SET D0080 = '1'"
            ' Apostrophes are doubled so SYS_EDATE stays inside a single SQL literal. D0130
            ' records the date on which the rows were moved.
            strSQL = strSQL & "     , D0130 = '" & Replace(SYS_EDATE, "'", "''") & "'"
            strSQL = strSQL & " WHERE D0080 = '0'"
            MSTDB.Execute(strSQL)

            D_IOSU_KAKUTEI = True
        Catch ex As Exception
            ERROR_MESSAGE("", "D_IOSU_KAKUTEI", ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Deletes every pending D_IOSU row whatever its quantity, unlike the first step of
    ''' D_IOSU_KAKUTEI, which removes only zero-quantity ones. D_ZMEI is not touched.
    ''' </summary>
    Function D_IOSU_MIKAKUTEI_CLEAR() As Boolean
        '----------------------------------------------------------------
        '   機能    : D_IOSU 未確定データを削除する
        '   返り値  : TRUE=成功 , FALSE=失敗
        '   機能説明: 
        '   備考    : 
        '----------------------------------------------------------------
        D_IOSU_MIKAKUTEI_CLEAR = False
        Try
            Dim strSQL As String = ""
            '-----------------------------------------
            ' 売変明細データに入力されてるデータは
            ' 削除
            '-----------------------------------------
            strSQL = ""
            strSQL = strSQL & "DELETE FROM D_IOSU"
            strSQL = strSQL & " WHERE D0080 = '0'"
            MSTDB.Execute(strSQL)

            D_IOSU_MIKAKUTEI_CLEAR = True
        Catch ex As Exception
            ERROR_MESSAGE("", "D_IOSU_MIKAKUTEI_CLEAR", ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Deletes D_ZMEI rows whose (D0040, D0050) pair is (2, 1) and whose D0100 equals DENBAN.
    ''' D_IOSU_KAKUTEI writes that pair for KUBUN "4" and copies the slip number DENNO into D0100.
    ''' DENBAN is appended without quotes, so the match is numeric. When no row matches, nothing is
    ''' deleted and the function still returns True.
    ''' </summary>
    Function D_ZMEI_DEL(ByVal DENBAN As Integer) As Boolean
        '----------------------------------------------------------------
        '   機能    : D_ZMEI START
        '   返り値  : TRUE=成功 , FALSE=失敗
        '   機能説明: 
        '   備考    : 
        '----------------------------------------------------------------
        D_ZMEI_DEL = False
        Try
            Dim strSQL As String = ""
            '-------------------------------------------------------------
            '売変明細を削除する
            '-------------------------------------------------------------
            strSQL = ""
            strSQL = strSQL & "DELETE FROM D_ZMEI"
            strSQL = strSQL & " WHERE D0040 =  2"
            strSQL = strSQL & "   AND D0050 =  1"
            strSQL = strSQL & "   AND D0100 =  " & DENBAN
            MSTDB.Execute(strSQL)

            D_ZMEI_DEL = True
        Catch ex As Exception
            ERROR_MESSAGE("", "D_ZMEI_DEL", ex.Message)
        End Try
    End Function


    '------------------------------------------------------------------------------
    'テーブル名　：D_OSHI
    '論理名　　　：おし
    '備考ｆ
    '------------------------------------------------------------------------------
    Function D_OSHI_INS() As Boolean
        '----------------------------------------------------------------
        '   機能    : D_OSHI  INSERT
        '   返り値  : TRUE=成功 , FALSE=失敗
        '   機能説明: 
        '   備考    : 
        '----------------------------------------------------------------
        D_OSHI_INS = False
        Try
            Dim strSQL As String
            strSQL = ""
            strSQL = strSQL & "INSERT INTO D_OSHI"
            strSQL = strSQL & "(D0010"
            strSQL = strSQL & ",D0020"
            strSQL = strSQL & ",D0030"
            strSQL = strSQL & ",D0040"
            strSQL = strSQL & ",D0050"
            strSQL = strSQL & ",D0060"
            strSQL = strSQL & ",D0070"
            strSQL = strSQL & ",D0080"
            strSQL = strSQL & ",D0090"
            strSQL = strSQL & ",D0100"
            strSQL = strSQL & ")"
            strSQL = strSQL & " VALUES "
            ' D0010 and D0080 are written unquoted, so they go in as numbers; the other eight
            ' columns are quoted text with apostrophes doubled. D0110, which D_OSHI_GETALL reads,
            ' is not in the column list.
            strSQL = strSQL & "( " & D_OSHI.D0010
            strSQL = strSQL & ",'" & Replace(D_OSHI.D0020, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(D_OSHI.D0030, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(D_OSHI.D0040, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(D_OSHI.D0050, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(D_OSHI.D0060, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(D_OSHI.D0070, "'", "''") & "'"
            strSQL = strSQL & ", " & D_OSHI.D0080
            strSQL = strSQL & ",'" & Replace(D_OSHI.D0090, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(D_OSHI.D0100, "'", "''") & "'"
            strSQL = strSQL & ")"
            MSTDB.Execute(strSQL)

            D_OSHI_INS = True
        Catch ex As Exception
            ERROR_MESSAGE("", "D_OSHI_INS", ex.Message)
        End Try
    End Function


    ''' <summary>
    ''' Fills D_OSHI_TB from index 0 and sets D_OSHI_CNT. Any built-in notices come first, followed
    ''' by table rows ordered by D0040 descending, then D0020, then D0010. With KUBUN False, only
    ''' rows with D0080 = 0 or D0090 on or after SYS_EDATE are read; with KUBUN True, every row is
    ''' read.
    ''' </summary>
    Function D_OSHI_GETALL(Optional KUBUN As Boolean = False) As Boolean
        '----------------------------------------------------------------
        '   機能    : D_OSHI_GETALL
        '   返り値  : TRUE=成功 , FALSE=失敗
        '   機能説明: ' D_OSHI_GETALL()
        '   備考    : 
        '----------------------------------------------------------------

        D_OSHI_GETALL = False
        Try
            Dim strSQL As String = ""

            strSQL = ""
            strSQL = strSQL & "SELECT * FROM D_OSHI"
            If KUBUN = False Then
                ' The D0090 test is a string comparison against SYS_EDATE, so it orders
                ' characters. It works as a date test only while both use one fixed-width layout.
                strSQL = strSQL & " WHERE D0080 = 0 OR D0090 >= '" & Replace(SYS_EDATE, "'", "''") & "'"
            End If
            strSQL = strSQL & " ORDER BY D0040 DESC, D0020, D0010"
            RS_D_OSHI = MSTDB.Execute(strSQL)
            With RS_D_OSHI
                ' i is a Short, so a 32768th entry overflows and the call ends with False. The
                ' array grows one element at a time with ReDim Preserve. When nothing is read it
                ' keeps its earlier contents, so callers must bound loops by D_OSHI_CNT rather
                ' than by the array length.
                Dim i As Short = 0

                ' The reminder rows are built only when SYS_CompanyName equals
                ' SYS_CompanyName_RENNORIO and M_CHAIN.CHASEIK is not "1". Otherwise only table
                ' rows are loaded.
                If SYS_CompanyName <> SYS_CompanyName_RENNORIO OrElse M_CHAIN.CHASEIK = "1" Then GoTo SKIPREAD

                If M_ONPOSUSR.KIGEN <> "" Then
                    ' Formatting Now and converting it back to a DateTime drops the time of day,
                    ' so DateDiff counts whole days from today's midnight to KIGEN.
                    Dim today As DateTime = Now.ToString("yyyy/MM/dd")
                    Dim days As Integer = DateDiff(DateInterval.Day, today, CDate(M_ONPOSUSR.KIGEN))

                    ' days below 32 covers the last 31 days before KIGEN and every KIGEN already
                    ' past, where days is negative. For example, a KIGEN ten days ahead gives days
                    ' = 10 and the text "あと 10日". The notice also requires INFO2 to be "0" or "1".
                    If days < 32 AndAlso (M_ONPOSUSR.INFO2 = "0" Or M_ONPOSUSR.INFO2 = "1") Then
                        ReDim Preserve D_OSHI_TB(i)

                        ' Built-in notices use D0010 = 0 and D0080 = 0, with D0070 holding an htm
                        ' file name.
                        D_OSHI_TB(i).D0010 = 0
                        D_OSHI_TB(i).D0020 = "0"
                        D_OSHI_TB(i).D0030 = "0"
                        D_OSHI_TB(i).D0040 = ""
                        D_OSHI_TB(i).D0050 = "1"

                        ' This is a string comparison, so the expired wording appears only when
                        ' KIGEN sorts before today's yyyy/MM/dd text. A KIGEN equal to today gives
                        ' days = 0 and the "あと 0日" wording.
                        If M_ONPOSUSR.KIGEN < today.ToString("yyyy/MM/dd") Then
                            D_OSHI_TB(i).D0060 = "ＯＮレジサポート契約更新のご案内" & Chr(13) & Chr(10) & "　　　　　（契約終了日：" & M_ONPOSUSR.KIGEN & "　契約切れ）"
                        Else
                            D_OSHI_TB(i).D0060 = "ＯＮレジサポート契約更新のご案内" & Chr(13) & Chr(10) & "　　　　　（契約終了日：" & M_ONPOSUSR.KIGEN & "　契約終了まであと " & days & "日）"
                        End If

                        D_OSHI_TB(i).D0070 = "kousin.htm"
                        D_OSHI_TB(i).D0080 = 0
                        i = i + 1
                    End If

                End If

                If SYS_KAIHATSU_MODE = True Then
                    ' Unlike the renewal check, this check does not test ADDDATE for empty. If
                    ' CDate cannot parse ADDDATE, the exception ends the call with False. For
                    ' example, an ADDDATE 1461 days back gives days = 1461 and adds the notice,
                    ' while exactly 1460 does not.
                    Dim days As Integer = DateDiff(DateInterval.Day, CDate(M_ONPOSUSR.ADDDATE), Now)

                    If days > 1460 Then  '1460日=4年
                        If M_ONPOSUSR.INFO2 = "0" Or M_ONPOSUSR.INFO2 = "1" Then
                            ReDim Preserve D_OSHI_TB(i)

                            D_OSHI_TB(i).D0010 = 0
                            D_OSHI_TB(i).D0020 = "0"
                            D_OSHI_TB(i).D0030 = "0"
                            D_OSHI_TB(i).D0040 = ""
                            D_OSHI_TB(i).D0050 = "1"
                            D_OSHI_TB(i).D0060 = "ＯＮレジパソコン買い替えのご案内"
                            D_OSHI_TB(i).D0070 = "pckounyu.htm"
                            D_OSHI_TB(i).D0080 = 0
                            i = i + 1
                        End If
                    End If
                End If

SKIPREAD:
                ' Table rows start at the next free index, so with one built-in notice the first
                ' row lands at index 1. NULL numeric columns become 0 and NULL text columns become
                ' "".
                Do Until .EOF
                    ReDim Preserve D_OSHI_TB(i)

                    If IsDBNull(.Fields("D0010").Value) = True Then
                        D_OSHI_TB(i).D0010 = 0
                    Else
                        D_OSHI_TB(i).D0010 = .Fields("D0010").Value
                    End If
                    If IsDBNull(.Fields("D0020").Value) = True Then
                        D_OSHI_TB(i).D0020 = ""
                    Else
                        D_OSHI_TB(i).D0020 = .Fields("D0020").Value
                    End If
                    If IsDBNull(.Fields("D0030").Value) = True Then
                        D_OSHI_TB(i).D0030 = ""
                    Else
                        D_OSHI_TB(i).D0030 = .Fields("D0030").Value
                    End If
                    If IsDBNull(.Fields("D0040").Value) = True Then
                        D_OSHI_TB(i).D0040 = ""
                    Else
                        D_OSHI_TB(i).D0040 = .Fields("D0040").Value
                    End If
                    If IsDBNull(.Fields("D0050").Value) = True Then
                        D_OSHI_TB(i).D0050 = ""
                    Else
                        D_OSHI_TB(i).D0050 = .Fields("D0050").Value
                    End If
                    If IsDBNull(.Fields("D0060").Value) = True Then
                        D_OSHI_TB(i).D0060 = ""
                    Else
                        D_OSHI_TB(i).D0060 = .Fields("D0060").Value
                    End If
                    If IsDBNull(.Fields("D0070").Value) = True Then
                        D_OSHI_TB(i).D0070 = ""
                    Else
                        D_OSHI_TB(i).D0070 = .Fields("D0070").Value
                    End If
                    If IsDBNull(.Fields("D0080").Value) = True Then
                        D_OSHI_TB(i).D0080 = 0
                    Else
                        D_OSHI_TB(i).D0080 = .Fields("D0080").Value
                    End If
                    If IsDBNull(.Fields("D0090").Value) = True Then
                        D_OSHI_TB(i).D0090 = ""
                    Else
                        D_OSHI_TB(i).D0090 = .Fields("D0090").Value
                    End If
                    If IsDBNull(.Fields("D0100").Value) = True Then
                        D_OSHI_TB(i).D0100 = ""
                    Else
                        D_OSHI_TB(i).D0100 = .Fields("D0100").Value
                    End If
                    If IsDBNull(.Fields("D0110").Value) = True Then
                        D_OSHI_TB(i).D0110 = ""
                    Else
                        D_OSHI_TB(i).D0110 = .Fields("D0110").Value
                    End If
                    .MoveNext()
                    i = i + 1
                Loop
                ' D_OSHI_CNT counts the built-in notices plus the table rows.
                D_OSHI_CNT = i
                .Close()
            End With
            '--------------------
            D_OSHI_GETALL = True
        Catch ex As Exception
            ERROR_MESSAGE("", "D_OSHI_GETALL", ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Sets D0080 to 1 for the row whose D0010 is intMSGNO. Under D_OSHI_GETALL's default filter,
    ''' that row then stays listed only while D0090 is on or after SYS_EDATE. A number that matches
    ''' no row changes nothing and still returns True.
    ''' </summary>
    Function D_OSHI_KIDOKU(intMSGNO As Integer) As Boolean
        '----------------------------------------------------------------
        '   機能    : D_OSHI
        '   返り値  : TRUE=成功 , FALSE=失敗
        '   機能説明: 
        '   備考    : 
        '----------------------------------------------------------------
        D_OSHI_KIDOKU = False
        Try

            Dim strSQL As String
            '--------------------
            strSQL = ""
            strSQL = strSQL & "UPDATE D_OSHI"
            strSQL = strSQL & "   SET D0080  =  1"
            strSQL = strSQL & " WHERE D0010  =  " & intMSGNO
            MSTDB.Execute(strSQL)

            D_OSHI_KIDOKU = True
        Catch ex As Exception
            ERROR_MESSAGE("", "D_OSHI_KIDOKU", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Returns the largest D0010. It returns 0 when the table is empty, because MAX gives NULL, and
    ''' also when the query fails, because the error path keeps the initial 0. A result of 0
    ''' therefore does not tell an empty table apart from an error.
    ''' </summary>
    Function D_OSHI_MAXNO() As Integer
        '----------------------------------------------------------------
        '   機能    : D_OSHI
        '   返り値  : 最大番号
        '   機能説明: 
        '   備考    : 
        '----------------------------------------------------------------
        D_OSHI_MAXNO = 0
        Try

            Dim strSQL As String
            '--------------------
            strSQL = "SELECT MAX(D0010) AS MAXNO FROM D_OSHI"
            RS_D_OSHI = MSTDB.Execute(strSQL)
            With RS_D_OSHI
                If .EOF = False Then
                    If IsDBNull(.Fields("MAXNO").Value) = True Then
                        D_OSHI_MAXNO = 0
                    Else
                        D_OSHI_MAXNO = .Fields("MAXNO").Value
                    End If
                End If
                .Close()
            End With
        Catch ex As Exception
            ERROR_MESSAGE("", "D_OSHI_MAXNO", ex.Message)
        End Try

    End Function


    ''' <summary>
    ''' Loads every W_IOSU row, in the order the database returns them, into W_IOSU_TB from index 0.
    ''' On NULL, D0010 and D0020 become "" and D0030 becomes 0. The Short counter limit, and the
    ''' untouched array when the table is empty, work the same way as in D_OSHI_GETALL.
    ''' </summary>
    Function W_IOSU_GETALL() As Boolean
        '----------------------------------------------------------------
        '   機能    : W_IOSU_GETALL
        '   返り値  : TRUE=成功 , FALSE=失敗
        '   機能説明: ' W_IOSU_GETALL()
        '   備考    : 
        '----------------------------------------------------------------
        W_IOSU_GETALL = False
        Try
            Dim strSQL As String

            strSQL = ""
            strSQL = strSQL & "SELECT * FROM W_IOSU"
            RS_W_IOSU = MSTDB.Execute(strSQL)
            With RS_W_IOSU
                Dim i As Short = 0
                Do Until .EOF
                    ReDim Preserve W_IOSU_TB(i)

                    If IsDBNull(.Fields("D0010").Value) = True Then
                        W_IOSU_TB(i).D0010 = ""
                    Else
                        W_IOSU_TB(i).D0010 = .Fields("D0010").Value
                    End If
                    If IsDBNull(.Fields("D0020").Value) = True Then
                        W_IOSU_TB(i).D0020 = ""
                    Else
                        W_IOSU_TB(i).D0020 = .Fields("D0020").Value
                    End If
                    If IsDBNull(.Fields("D0030").Value) = True Then
                        W_IOSU_TB(i).D0030 = 0
                    Else
                        W_IOSU_TB(i).D0030 = .Fields("D0030").Value
                    End If
                    i = i + 1
                    .MoveNext()
                Loop
                .Close()
                ' The count is set only after the loop completes. If a row fails to load, control
                ' leaves before this line and W_IOSU_CNT keeps its earlier value.
                W_IOSU_CNT = i
            End With
            '--------------------
            W_IOSU_GETALL = True
        Catch ex As Exception
            ERROR_MESSAGE("", "W_IOSU_GETALL", ex.Message)
        End Try

    End Function
End Module
