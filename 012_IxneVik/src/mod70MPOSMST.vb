' Opens, closes and switches the ADODB connections for the master database (MSTDB plus a second
' connection, MSTDB2, on the same connection string), a server .mdb and a fixed local .mdb, and
' loads the M_SYSF settings table. OPEN_MSTDB has to run first: it calls MSTDB_NAME_SET, which
' picks SQL Server when SVR_SQLSVNAM is set and a Jet .mdb otherwise and fills SYS_DBM_TYPE.
' OPEN_MSTDB may then run DATABASE_UPDATE and sets LCLDB_USEKBN. CLOSE_MSTDB and M_SYSF_GETALL
' read that flag, so the local database is only closed or merged when it was opened here. The
' transaction helpers act on MSTDB only in .mdb mode.
Imports ADODB

Partial Module mod70MPOSMST

    ''' <summary>
    ''' Main connection; the transaction helpers, OPEN_MSTDB_MODE and M_SYSF_GETALL all act on this
    ''' one.
    ''' </summary>
    Public MSTDB As ADODB.Connection = New ADODB.Connection
    Public MSTDB_EX_MSG As String = ""
    ''' <summary>
    ''' Opened and closed together with MSTDB using the same MSTDB_CONNECT string, so both always
    ''' point at the same database.
    ''' </summary>
    Public MSTDB2 As ADODB.Connection = New ADODB.Connection
    'サーバーDB
    Public SVRDB As ADODB.Connection = New ADODB.Connection
    'ローカルDB
    Public LCLDB As ADODB.Connection = New ADODB.Connection

    ''' <summary>
    ''' Set only on the .mdb branch of MSTDB_NAME_SET; OPEN_MSTDB also compares it against the text
    ''' of an unrecognised-format error.
    ''' </summary>
    Public MSTDB_FILE As String
    ''' <summary>
    ''' When no server name is set and the .mdb file does not exist, MSTDB_NAME_SET leaves this with
    ''' whatever value it already had.
    ''' </summary>
    Public MSTDB_CONNECT As String
    Public SVRDB_CONNECT As String
    'クライアントPOS時ローカルDB使用　true=使用
    Public LCLDB_USEKBN As Boolean = False
    Public LCLDB_FILE As String
    ''' <summary>
    ''' Built by OPEN_LCLRDB each time it runs.
    ''' </summary>
    Public LCLDB_CONNECT As String

    ''' <summary>
    ''' Set together with MSTDB_TEMP_CONNECT only on the .mdb branch, with a path built from
    ''' SYS_DBM_PATH rather than SVR_DBM_PATH.
    ''' </summary>
    Public MSTDB_TEMP_FILE As String
    Public MSTDB_TEMP_CONNECT As String

    ''' <summary>
    ''' Starts an Access automation instance, asks SysCmd with action code 6 and logs a truthy
    ''' answer as runtime and anything else as the full product. It returns True only when creation,
    ''' the query and Quit all succeed; any exception ends the function with False and no message.
    ''' </summary>
    Public Function AccessRuntimeCHeck() As Boolean
        AccessRuntimeCHeck = False
        Try
            Dim objAcc As Object
            Dim oRet As Object
            Dim acSysCmdAccessVer As Long = 6
            objAcc = CreateObject("Access.Application")
            If objAcc Is Nothing Then
                TraceOut("ACCESS 未インストール")
                Exit Function
            End If
            oRet = objAcc.SysCmd(Action:=acSysCmdAccessVer)
            If oRet Then
                TraceOut("ACCESS ランタイム版")
            Else
                TraceOut("ACCESS 製品版")
            End If
            objAcc.Quit()
            AccessRuntimeCHeck = True
        Catch ex As Exception
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Order matters: names are set, both connections open, the schema update may run, and then the
    ''' local database opens. Returns True and clears SVR_DB_CLOSE only if none of these throws.
    ''' </summary>
    Public Function OPEN_MSTDB() As Boolean

        OPEN_MSTDB = False
        SYS_ERR_MSG = ""

        Try
            'MST データベース名を設定
            MSTDB_NAME_SET()

            'オープン
            MSTDB.Mode = ConnectModeEnum.adModeShareDenyNone
            ' If the MSTDB2 open fails, MSTDB is already open and stays open while the function
            ' returns False.
            MSTDB.Open(MSTDB_CONNECT)
            MSTDB2.Mode = ConnectModeEnum.adModeShareDenyNone
            MSTDB2.Open(MSTDB_CONNECT)

            'db_updateかけるタイミングはここが一番いい
            TraceOut("SVR_SQLSVNAM=" & SVR_SQLSVNAM)
            ' With a SQL Server name, only server or development mode goes on to
            ' M_ONREGIUSR_STARTKBN("0") and DATABASE_UPDATE, and other terminals jump past both.
            ' In .mdb mode DATABASE_UPDATE runs on every open.
            If SVR_SQLSVNAM <> "" Then
                If SYS_SERVER_MODE = False And SYS_KAIHATSU_MODE = False Then
                    TraceOut("SYS_SERVER_MODE = False And SYS_KAIHATSU_MODE = False")
                    GoTo UPDATE_END
                End If
                M_ONREGIUSR_STARTKBN("0")
            End If

            DATABASE_UPDATE()
UPDATE_END:

            'クライアントPOSローカルDBオープン
            LCLDB_USEKBN = False

            ' And binds tighter than Or, so this reads as (non-SQL Server and SYS_POS_OYA = 0) or
            ' (SQL Server and SYS_POS_NO <> 99), under SVR_OYAKO_MODE. Example: SQL Server with
            ' POS 5 opens the local DB, while POS 99 does not. A failed open leaves LCLDB_USEKBN
            ' False.
            If SVR_OYAKO_MODE = True AndAlso (SYS_DBM_TYPE <> SYS_DBM_SQLServer And SYS_POS_OYA = 0 _
                Or SYS_DBM_TYPE = SYS_DBM_SQLServer And SYS_POS_NO <> 99) Then
                LCLDB_USEKBN = OPEN_LCLRDB()
            End If

            OPEN_MSTDB = True
            SVR_DB_CLOSE = False

        Catch ex As Exception
            ' Errors are classified by exact message text: a missing provider gives "Error" and an
            ' unreadable MSTDB_FILE gives "DBERR", both without a dialog. Any other error is shown
            ' and SYS_ERR_MSG stays "".
            If ex.Message = "プロバイダーが見つかりません。正しくインストールされていない可能性があります。" Then
                SYS_ERR_MSG = "Error"
            ElseIf ex.Message = "データベースの形式 '" & MSTDB_FILE & "' を認識できません。" Then
                SYS_ERR_MSG = "DBERR"
            Else
                ERROR_MESSAGE("", "OPEN_MSTDB", ex.Message)
            End If
        End Try

    End Function

    ''' <summary>
    ''' Returns the text column type for DDL according to the current backend. For example, 20 gives
    ''' "VARCHAR(20)" on SQL Server and "TEXT(20)" otherwise, so SYS_DBM_TYPE must already be set by
    ''' MSTDB_NAME_SET.
    ''' </summary>
    Public Function TEXT_KOMOKU(ByVal intKETA As Integer) As String

        Dim strMOJISU As String
        strMOJISU = ""
        TEXT_KOMOKU = ""

        If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
            strMOJISU = "VARCHAR(" & intKETA & ")"
        Else
            strMOJISU = "TEXT(" & intKETA & ")"
        End If

        TEXT_KOMOKU = strMOJISU

    End Function

    ''' <summary>
    ''' On a retry, bMSTDB_CLOSED keeps MSTDB from being closed a second time, while MSTDB2 and the
    ''' local DB are attempted again. SVR_DB_CLOSE and the True result are set only when every close
    ''' succeeds.
    ''' </summary>
    Public Function CLOSE_MSTDB() As Boolean
        CLOSE_MSTDB = False
        Dim iCount As Integer = 0
        Dim bMSTDB_CLOSED As Boolean = False
RETRY:
        Try
            TraceOut("CLOSE DATABASE")
            'クローズ
            If bMSTDB_CLOSED = False Then
                MSTDB.Close()
                bMSTDB_CLOSED = True
            End If
            MSTDB2.Close()

            If LCLDB_USEKBN = True Then
                CLOSE_LCLRDB()
            End If

            SVR_DB_CLOSE = True
            CLOSE_MSTDB = True
        Catch ex As Exception
            ERROR_MESSAGE("", "CLOSE_MSTDB", ex.Message)
            ' An open transaction is retried up to 100 times at 5000 ms, which is at most about
            ' 500 seconds. iCount is shared with the other branch, so after five or more such
            ' retries other errors are no longer retried.
            If ex.Message = "Connection オブジェクトはトランザクションの途中で明示的に閉じられません。" AndAlso iCount < 100 Then
                iCount += 1
                TraceOut("DB CLOSE RETRY " & iCount)
                Threading.Thread.Sleep(5000)
                GoTo RETRY
            ElseIf ex.Message = "オブジェクトが閉じている場合は、操作は許可されません。" Then
                TraceOut("DB は既に閉じています")
            Else
                ' Other errors get up to five retries in total, 5 seconds apart, and each error is
                ' still shown through ERROR_MESSAGE first.
                If iCount < 5 Then
                    iCount += 1
                    TraceOut("DB CLOSE RETRY " & iCount)
                    Threading.Thread.Sleep(5000)
                    GoTo RETRY
                End If

            End If

        End Try

    End Function

    ''' <summary>
    ''' In SQL Server mode this does nothing. Errors are only traced, so the caller cannot tell that
    ''' no transaction began; the same holds for COMMIT_TRANS and ROLLBACK_TRANS.
    ''' </summary>
    Public Sub BEGIN_TRANS()

        Try
            If SVR_SQLSVNAM = "" Then
                MSTDB.BeginTrans()
            End If
        Catch ex As Exception
            TraceOut("■■ BeginTrans Error ■■")
        End Try

    End Sub

    Public Sub COMMIT_TRANS()

        Try
            If SVR_SQLSVNAM = "" Then
                MSTDB.CommitTrans()
            End If
        Catch ex As Exception
            TraceOut("■■ CommitTrans Error ■■")
        End Try

    End Sub

    Public Sub ROLLBACK_TRANS()

        Try
            If SVR_SQLSVNAM = "" Then
                TraceOut("RollbackTrans")
                MSTDB.RollbackTrans()
            End If
        Catch ex As Exception
            TraceOut("■■ RollbackTrans Error ■■")
        End Try

    End Sub

    ''' <summary>
    ''' Opens a Jet connection to the given path and keeps the string in SVRDB_CONNECT. On failure
    ''' it shows the error and returns False.
    ''' </summary>
    Public Function OPEN_SVRDB(ByVal strDBPATH As String) As Boolean

        OPEN_SVRDB = False

        Try
            SVRDB_CONNECT = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & strDBPATH & ";" & _
                            "User ID=Admin;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            SVRDB.Mode = ConnectModeEnum.adModeShareDenyNone
            SVRDB.Open(SVRDB_CONNECT)
            TraceOut("OPEN SERVER DATABASE")
            OPEN_SVRDB = True
        Catch ex As Exception
            ERROR_MESSAGE("", "OPEN_SVRDB", ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Shows any close error and returns False; SVRDB keeps its state.
    ''' </summary>
    Public Function CLOSE_SVRDB() As Boolean

        CLOSE_SVRDB = False

        Try
            TraceOut("CLOSE SERVER DATABASE")
            SVRDB.Close()
            CLOSE_SVRDB = True
        Catch ex As Exception
            ERROR_MESSAGE("", "CLOSE_SVRDB", ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Uses a fixed path. OPEN_MSTDB stores the result in LCLDB_USEKBN, which gates the later close
    ''' and the parameter merge.
    ''' </summary>
    Public Function OPEN_LCLRDB() As Boolean

        Dim strDBPATH As String

        strDBPATH = "C:\IxneVik\DBM\ixnevik.mdb"

        OPEN_LCLRDB = False

        Try
            LCLDB_CONNECT = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & strDBPATH & ";" & _
                            "User ID=Admin;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            LCLDB.Mode = ConnectModeEnum.adModeShareDenyNone
            LCLDB.Open(LCLDB_CONNECT)
            TraceOut("OPEN LOCAL DATABASE")
            OPEN_LCLRDB = True
        Catch ex As Exception
            ERROR_MESSAGE("", "OPEN_LCLRDB", ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Called from CLOSE_MSTDB only when LCLDB_USEKBN is True.
    ''' </summary>
    Public Function CLOSE_LCLRDB() As Boolean

        CLOSE_LCLRDB = False

        Try
            TraceOut("CLOSE LOCAL DATABASE")
            LCLDB.Close()
            CLOSE_LCLRDB = True
        Catch ex As Exception
            ERROR_MESSAGE("", "CLOSE_LCLRDB", ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Selects the backend. A SQL Server name always wins; otherwise the .mdb named SYS_SYS_NAME
    ''' under SVR_DBM_PATH is used only if the file exists, and if it does not, the connection
    ''' strings and SYS_DBM_TYPE are left unchanged.
    ''' </summary>
    Public Sub MSTDB_NAME_SET()

        If SVR_SQLSVNAM <> "" Then
            MSTDB_CONNECT = "Provider=SQLOLEDB; Server=" & SVR_SQLSVNAM & "; Initial Catalog = ONREGIDB; User ID=sa; Password=YOUR_DB_PASSWORD;"
            SYS_DBM_TYPE = SYS_DBM_SQLServer
            TraceOut("SQLServer(" & SVR_SQLSVNAM & ") に接続")
        Else
            If System.IO.File.Exists(SVR_DBM_PATH & "\" & SYS_SYS_NAME & ".mdb") Then
                MSTDB_FILE = SVR_DBM_PATH & "\" & SYS_SYS_NAME & ".mdb"
                MSTDB_CONNECT = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & MSTDB_FILE & ";" & _
                                "User ID=Admin;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                MSTDB_TEMP_FILE = SYS_DBM_PATH & "\ixnevik_temp.mdb"
                MSTDB_TEMP_CONNECT = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & MSTDB_TEMP_FILE & ";" & _
                                "User ID=Admin;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                SYS_DBM_TYPE = "mdb"
                TraceOut("mdb(" & MSTDB_FILE & ") に接続")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Maps an integer onto MSTDB.Mode; values outside the listed cases leave the mode as it was.
    ''' ADO applies Mode only when the connection is next opened.
    ''' </summary>
    Public Sub OPEN_MSTDB_MODE(ByVal intMODE As Integer)

        Select Case intMODE

            Case ConnectModeEnum.adModeUnknown
                'オープン
                MSTDB.Mode = ConnectModeEnum.adModeUnknown

            Case ConnectModeEnum.adModeRead
                MSTDB.Mode = ConnectModeEnum.adModeRead


            Case ConnectModeEnum.adModeWrite
                MSTDB.Mode = ConnectModeEnum.adModeWrite


            Case ConnectModeEnum.adModeReadWrite
                MSTDB.Mode = ConnectModeEnum.adModeReadWrite


            Case ConnectModeEnum.adModeShareDenyRead
                MSTDB.Mode = ConnectModeEnum.adModeShareDenyRead


            Case ConnectModeEnum.adModeShareDenyWrite
                MSTDB.Mode = ConnectModeEnum.adModeShareDenyWrite


            Case ConnectModeEnum.adModeShareExclusive
                MSTDB.Mode = ConnectModeEnum.adModeShareExclusive


            Case ConnectModeEnum.adModeShareDenyNone
                MSTDB.Mode = ConnectModeEnum.adModeShareDenyNone

        End Select

    End Sub

    ''' <summary>
    ''' Fills M_SYSF_TB from the server's M_SYSF, one entry per D0010 value, turning NULL text
    ''' columns into "". When the local DB is in use, selected items are then overlaid from the
    ''' local table.
    ''' </summary>
    Public Function M_SYSF_GETALL() As Boolean

        Dim strSQL As String
        Dim ll As Integer

        M_SYSF_GETALL = False

        Try
            strSQL = "SELECT * FROM M_SYSF"
            RS_M_SYSF = MSTDB.Execute(strSQL)
            With RS_M_SYSF
                Do While Not RS_M_SYSF.EOF
                    ' Rows with a NULL D0010 are skipped. D0010 is used directly as the array
                    ' index, so a value outside M_SYSF_TB's bounds throws, and the outer Catch
                    ' then returns False.
                    If IsDBNull(.Fields("D0010").Value) = False Then
                        ll = .Fields("D0010").Value
                        M_SYSF_TB(ll).KINOU = ll
                        If IsDBNull(.Fields("D0020").Value) = True Then
                            M_SYSF_TB(ll).KNAME = ""
                        Else
                            M_SYSF_TB(ll).KNAME = .Fields("D0020").Value
                        End If
                        If IsDBNull(.Fields("D0030").Value) = True Then
                            M_SYSF_TB(ll).KCMNT = ""
                        Else
                            M_SYSF_TB(ll).KCMNT = .Fields("D0030").Value
                        End If
                        If IsDBNull(.Fields("D0040").Value) = True Then
                            M_SYSF_TB(ll).PARA1 = ""
                        Else
                            M_SYSF_TB(ll).PARA1 = .Fields("D0040").Value
                        End If
                        If IsDBNull(.Fields("D0050").Value) = True Then
                            M_SYSF_TB(ll).PARA2 = ""
                        Else
                            M_SYSF_TB(ll).PARA2 = .Fields("D0050").Value
                        End If
                        If IsDBNull(.Fields("D0060").Value) = True Then
                            M_SYSF_TB(ll).PARA3 = ""
                        Else
                            M_SYSF_TB(ll).PARA3 = .Fields("D0060").Value
                        End If
                        If IsDBNull(.Fields("D0070").Value) = True Then
                            M_SYSF_TB(ll).PARA4 = ""
                        Else
                            M_SYSF_TB(ll).PARA4 = .Fields("D0070").Value
                        End If
                    End If
                    .MoveNext()
                Loop
                .Close()
            End With

            ' Only items whose KOMOKU_INFO entry has "1" in its second comma field are overwritten
            ' with local values; all other items keep the server values loaded above.
            If LCLDB_USEKBN = True Then
                TraceOut("ローカルパラメータ取得")
                RS_M_SYSF = LCLDB.Execute("SELECT * FROM M_SYSF")
                With RS_M_SYSF
                    Try
                        Do While Not RS_M_SYSF.EOF
                            If IsDBNull(.Fields("D0010").Value) = False Then
                                ll = .Fields("D0010").Value
                                ' The loop ends at the first row whose D0010 exceeds 300, so no
                                ' row read after it is applied.
                                If ll > 300 Then               '２００８／０５／２２以降高速化
                                    Exit Do
                                End If
                                If KOMOKU_INFO(ll) <> "" Then
                                    ' Field 1 is the local-use flag and field 2 is the label
                                    ' written to the trace. An entry with fewer than three fields
                                    ' throws into the inner Catch below.
                                    Dim KOMOKU() As String = KOMOKU_INFO(ll).Split(",")
                                    If KOMOKU(1) = "1" Then
                                        M_SYSF_TB(ll).KINOU = ll
                                        If IsDBNull(.Fields("D0020").Value) = True Then
                                            M_SYSF_TB(ll).KNAME = ""
                                        Else
                                            M_SYSF_TB(ll).KNAME = .Fields("D0020").Value
                                        End If
                                        If IsDBNull(.Fields("D0030").Value) = True Then
                                            M_SYSF_TB(ll).KCMNT = ""
                                        Else
                                            M_SYSF_TB(ll).KCMNT = .Fields("D0030").Value
                                        End If
                                        ' Item 252 takes only KNAME, KCMNT and PARA2 from the
                                        ' local row; its PARA1, PARA3 and PARA4 keep the server
                                        ' values.
                                        If ll = 252 Then
                                            If IsDBNull(.Fields("D0050").Value) = True Then
                                                M_SYSF_TB(ll).PARA2 = ""
                                            Else
                                                M_SYSF_TB(ll).PARA2 = .Fields("D0050").Value
                                            End If
                                        Else
                                            If IsDBNull(.Fields("D0040").Value) = True Then
                                                M_SYSF_TB(ll).PARA1 = ""
                                            Else
                                                M_SYSF_TB(ll).PARA1 = .Fields("D0040").Value
                                            End If
                                            If IsDBNull(.Fields("D0050").Value) = True Then
                                                M_SYSF_TB(ll).PARA2 = ""
                                            Else
                                                M_SYSF_TB(ll).PARA2 = .Fields("D0050").Value
                                            End If
                                            If IsDBNull(.Fields("D0060").Value) = True Then
                                                M_SYSF_TB(ll).PARA3 = ""
                                            Else
                                                M_SYSF_TB(ll).PARA3 = .Fields("D0060").Value
                                            End If
                                            If IsDBNull(.Fields("D0070").Value) = True Then
                                                M_SYSF_TB(ll).PARA4 = ""
                                            Else
                                                M_SYSF_TB(ll).PARA4 = .Fields("D0070").Value
                                            End If
                                        End If
                                        TraceOut(M_SYSF_TB(ll).KINOU & " " & KOMOKU(2) & ":" & M_SYSF_TB(ll).PARA1 & "," & M_SYSF_TB(ll).PARA2 & "," & M_SYSF_TB(ll).PARA3 & "," & M_SYSF_TB(ll).PARA4)
                                    End If
                                End If
                            End If
                            .MoveNext()
                        Loop
                        .Close()
                    Catch ex As Exception
                        ' Errors in the local loop stop the merge there and are shown without a
                        ' function name; the method still goes on and can return True.
                        ERROR_MESSAGE("", "", ex.Message)
                    End Try
                End With

                '臨時処理
                If SYS_USERID = 10165 AndAlso SYS_POS_OYA = 0 Then
                    ' Applied after both loads, so these three values override server and local
                    ' data alike.
                    M_SYSF_TB(74).PARA1 = "1"
                    M_SYSF_TB(70).PARA3 = "58"
                    M_SYSF_TB(74).PARA3 = "-30"
                End If

                'サーバパラメータ更新禁止ならローカルパラメータをサーバへ
                Dim intTO As Integer
                ' When item 252 is not flagged for local use, the local M_SYSF row 252 is
                ' rewritten from M_SYSF_TB. D0030 joins KOMOKU_INFO fields 3–6 with commas, and
                ' quotes are doubled, so O'K becomes 'O''K'. The entry needs at least seven
                ' fields, or the outer Catch returns False.
                intTO = 252
                Dim KOMOKU1() As String = KOMOKU_INFO(intTO).Split(",")
                If KOMOKU1(1) <> "1" Then
                    TraceOut("サーバパラメータ　ローカル更新：" & intTO)
                    strSQL = ""
                    strSQL = strSQL & "UPDATE M_SYSF"
                    strSQL = strSQL & "   SET D0020 = '" & Replace(KOMOKU1(2), "'", "''") & "'"
                    strSQL = strSQL & "     , D0030 = '" & Replace(KOMOKU1(3) & "," & KOMOKU1(4) & "," & KOMOKU1(5) & "," & KOMOKU1(6), "'", "''") & "'"
                    strSQL = strSQL & "     , D0040 = '" & Replace(M_SYSF_TB(intTO).PARA1, "'", "''") & "'"
                    strSQL = strSQL & "     , D0050 = '" & Replace(M_SYSF_TB(intTO).PARA2, "'", "''") & "'"
                    strSQL = strSQL & "     , D0060 = '" & Replace(M_SYSF_TB(intTO).PARA3, "'", "''") & "'"
                    strSQL = strSQL & "     , D0070 = '" & Replace(M_SYSF_TB(intTO).PARA4, "'", "''") & "'"
                    strSQL = strSQL & " WHERE D0010 =  " & M_SYSF_TB(intTO).KINOU
                    LCLDB.Execute(strSQL)
                End If

            End If

            ' Reached only after every step; on failure, entries filled before the error stay in
            ' M_SYSF_TB.
            M_SYSF_GETALL = True
            TraceOut("ＰＯＳシステム設定データ ( M_SYSF ) を取得")

        Catch ex As Exception
            ERROR_MESSAGE("", "M_SYSF_GETALL", ex.Message)
            TraceOut("ＰＯＳシステム設定データ ( M_SYSF ) の取得に失敗した")
        End Try
    End Function

End Module
