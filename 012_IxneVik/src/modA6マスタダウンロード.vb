''' <summary>
''' Downloads master data for the current chain from a remote database into local master tables and
''' shared records. Each routine puts a mode and an SQL text into the shared MySQL_MODE and
''' MySQL_SQL and opens a modal dialog, mostly frm09IxneVikDB. It then reads the reply from
''' MySQL_REC and MySQL_CNT: the last element holds a status compared with MySQL_OK, and data rows
''' sit at indices 1 to MySQL_CNT - 2 as "&lt;&gt;"-separated fields. M_CHAIN.CHADTEN picks the
''' source layout, with "0" querying lowercase tables with prefixed columns and "1" querying
''' uppercase tables filtered by a chain column, and field positions differ between the two. Bulk
''' routines open a local transaction through mod70MPOSMST, delete the local rows, insert each
''' fetched row through the matching _INS routine and commit; because they all share these globals
''' and that transaction, they have to run one at a time.
''' </summary>
Module modA6マスタダウンロード
    'システム
    Public Function SVR_SYSTEM_GETALL() As Boolean
        ' Fetches the chain's system settings into the in-memory W_SYSF_TB table and then calls
        ' M_SYSF_UPD(0) to apply them. Returns True when the run reaches its end, including when
        ' the server status is not OK and nothing is loaded; returns False on an exception or when
        ' M_SYSF_UPD fails.
        Dim b As Boolean = False
        Dim strSQL As String
        Dim strRECS() As String
        Try
            ' Each bulk routine logs its start and then either completion or failure through
            ' mod20COMMON.TraceOut, so the trace shows which master was being loaded when
            ' something stopped.
            Call mod20COMMON.TraceOut("基本設定マスタ　一括ダウンロード　開始", 0)
            '基本設定マスタの読み込み
            MySQL_MODE = "select"
            ' CHADTEN "0" reads the legacy m_system table and "1" reads M_SYSF; in both cases the
            ' chain code is concatenated into the SQL as a bare, unquoted literal.
            If M_CHAIN.CHADTEN = "0" Then
                MySQL_SQL = "select * from m_system where syschcd = " & M_CHAIN.CHACODE
            ElseIf M_CHAIN.CHADTEN = "1" Then
                MySQL_SQL = "select * from M_SYSF where chain = " & M_CHAIN.CHACODE
            End If
            ' The dialog is modal, so the code below runs only after it closes, and it then reads
            ' the reply that was left in MySQL_REC and MySQL_CNT.
            frm09IxneVikDB.ShowDialog()
            ' Example: MySQL_CNT = 5 means MySQL_REC(4) is the status and elements 1 to 3 are data
            ' rows; with MySQL_CNT = 2 the loop runs zero times and W_SYSF_CNT becomes 0.
            If MySQL_REC(MySQL_CNT - 1) = MySQL_OK Then
                ' Reply row n goes to W_SYSF_TB(n - 1), so the table fills from index 0; W_SYSF_TB
                ' must already be sized for MySQL_CNT - 2 entries, otherwise the assignment throws
                ' and the Catch reports failure.
                For W_CNT As Integer = 1 To MySQL_CNT - 2
                    ' Each raw record is written to the trace before it is split, so the offending
                    ' row can be found in the log when an index below fails.
                    Call TraceOut(MySQL_REC(W_CNT), 0)
                    ' Field 0 and fields 2 and 3 are not copied; only KINOU and the four parameter
                    ' fields are kept.
                    strRECS = Split(MySQL_REC(W_CNT), "<>")
                    W_SYSF_TB(W_CNT - 1).KINOU = strRECS(1)
                    ' The server carries line breaks as the literal text "vbCrLf", and Replace
                    ' turns each occurrence back into a real CR LF pair: "L1vbCrLfL2" becomes two
                    ' lines, L1 and L2.
                    W_SYSF_TB(W_CNT - 1).PARA1 = strRECS(4).Replace("vbCrLf", vbCrLf)
                    W_SYSF_TB(W_CNT - 1).PARA2 = strRECS(5).Replace("vbCrLf", vbCrLf)
                    W_SYSF_TB(W_CNT - 1).PARA3 = strRECS(6).Replace("vbCrLf", vbCrLf)
                    W_SYSF_TB(W_CNT - 1).PARA4 = strRECS(7).Replace("vbCrLf", vbCrLf)
                Next
                ' Set after the loop so the count matches the entries just written; entries past
                ' this count are not cleared and may still hold values from an earlier, longer
                ' download.
                W_SYSF_CNT = MySQL_CNT - 2
                ' Exit Try jumps past the completion trace and past b = True, so a failed update
                ' returns False without logging completion.
                If M_SYSF_UPD(0) = False Then
                    Exit Try
                End If
            End If
            Call mod20COMMON.TraceOut("基本設定マスタ　一括ダウンロード　完了", 0)
            b = True
        Catch ex As Exception
            Call mod20COMMON.TraceOut("基本設定マスタ　一括ダウンロード　失敗", 0)
            ' ERROR_MESSAGE receives the fixed label "mod92MYSQL" and the method name, and the
            ' exception message is shown there rather than rethrown.
            Call mod20COMMON.ERROR_MESSAGE("mod92MYSQL", "SVR_SYSTEM_GETALL", ex.Message)
            Call mod70MPOSMST.ROLLBACK_TRANS()
        End Try
        Return b
    End Function

    '社員
    Public Function SVR_SYAIN_GET(ByVal strCODE As String) As Boolean
        ' Checks whether exactly one employee with the given code exists for the chain; returns
        ' True only when the status is OK and exactly one data row comes back.
        Dim b As Boolean = False
        Dim strSQL As String
        Dim strRECS() As String
        Try
            Dim lngCODE As Long
            ' NumberStyles.None accepts digits only, with no sign, spaces or separators, and the
            ' value must fit in a Long. "0123" passes, while "-5", " 12", "1,000" or a 20-digit
            ' number fail, and the method returns False without running any query. This guard
            ' matters because strCODE is placed in the SQL unquoted.
            If Not Long.TryParse(strCODE, Globalization.NumberStyles.None, Globalization.CultureInfo.InvariantCulture, lngCODE) Then
                Exit Try
            End If
            MySQL_MODE = "select"
            If M_CHAIN.CHADTEN = "0" Then
                ' The checked original string, not lngCODE, goes into the SQL, so leading zeros
                ' are sent as typed. %a% stands where the two conditions join, as in every other
                ' two-condition query in this module.
                MySQL_SQL = "select * from m_syain where syachcd = " & M_CHAIN.CHACODE & " %a% syacode = " & strCODE
            ElseIf M_CHAIN.CHADTEN = "1" Then
                MySQL_SQL = "select * from M_TANT where chain = " & M_CHAIN.CHACODE & " %a% D0010 = " & strCODE
            End If
            frm09IxneVikDB.ShowDialog()
            ' A reply whose status is not OK also returns False, so a caller cannot tell a failed
            ' query from a missing employee.
            If MySQL_REC(MySQL_CNT - 1) = MySQL_OK Then
                ' MySQL_CNT = 3 means one leading element, one data row and the status; no rows
                ' (2) or several rows (4 or more) both give False.
                If MySQL_CNT = 3 Then
                    b = True
                End If
            End If
        Catch ex As Exception
            Call mod20COMMON.ERROR_MESSAGE("mod92MYSQL", "SVR_SYAIN_GET", ex.Message)
        End Try
        Return b
    End Function
    ''' <summary>
    ''' Downloads employees into the local M_TANT table. An empty strKOSIN does a full refresh of
    ''' employees not flagged deleted. Any other value is used as a last-update marker, and only
    ''' rows whose syaupdt sorts after it are fetched and merged. The query always uses m_syain and
    ''' its legacy column names, whatever CHADTEN holds.
    ''' </summary>
    Public Function SVR_SYAIN_GETALL(ByVal strKOSIN As String) As Boolean
        Dim b As Boolean = False
        Dim strSQL As String
        Dim strRECS() As String
        Try
            Call mod20COMMON.TraceOut("社員マスタ　一括ダウンロード　開始", 0)
            MySQL_MODE = "select"
            MySQL_SQL = "select * from m_syain where syachcd = " & M_CHAIN.CHACODE
            If strKOSIN = "" Then
                MySQL_SQL = MySQL_SQL & " %a% syadelkbn = '0'"
                MySQL_SQL = MySQL_SQL & " order by syacode"
            Else
                ' The marker is put in quotes with each ' doubled, so O'K becomes 'O''K'. The
                ' comparison is on text, so the marker must have the same format as the syaupdt
                ' values. Deleted rows are not filtered out here, because the merge below needs
                ' their flag to remove local copies.
                MySQL_SQL = MySQL_SQL & " %a% syaupdt > '" & Replace(strKOSIN, "'", "''") & "'"
            End If
            frm09IxneVikDB.ShowDialog()
            ' When the status is not OK nothing is written locally, but the method still returns
            ' True; only an insert failure or an exception gives False.
            If MySQL_REC(MySQL_CNT - 1) = MySQL_OK Then
                If strKOSIN = "" Then
                    ' Full refresh: the DELETE and all inserts share one transaction, so if any
                    ' insert fails the rollback restores the previous M_TANT contents.
                    Call mod70MPOSMST.BEGIN_TRANS()
                    strSQL = "DELETE FROM M_TANT"
                    Call mod20COMMON.TraceOut(strSQL, 0)
                    MSTDB.Execute(strSQL)
                    For W_CNT As Integer = 1 To MySQL_CNT - 2
                        strRECS = Split(MySQL_REC(W_CNT), "<>")
                        ' Fields 1 to 12 map in order onto M_TANT, and field 0 is not used.
                        M_TANT.D0010 = strRECS(1)
                        M_TANT.D0020 = strRECS(2)
                        M_TANT.D0025 = strRECS(3)
                        M_TANT.D0030 = strRECS(4)
                        M_TANT.D0040 = strRECS(5)
                        M_TANT.D0050 = strRECS(6)
                        M_TANT.D0060 = strRECS(7)
                        M_TANT.D0070 = strRECS(8)
                        M_TANT.D0080 = strRECS(9)
                        M_TANT.KENGEN = strRECS(10)
                        M_TANT.D0090 = strRECS(11)
                        M_TANT.DELKBN = strRECS(12)
                        ' On an insert failure the rollback also undoes the DELETE, and Exit
                        ' Function returns the still-False b without writing the closing trace.
                        If mod70MPOSMST.M_TANT_INS() = False Then
                            Call mod70MPOSMST.ROLLBACK_TRANS()
                            Exit Function
                        End If
                    Next
                    Call mod70MPOSMST.COMMIT_TRANS()
                Else
                    ' Incremental merge: each fetched row replaces its local copy by a delete on
                    ' D0010 followed by a conditional insert, and all of it runs in a single
                    ' transaction.
                    Call mod70MPOSMST.BEGIN_TRANS()
                    For W_CNT As Integer = 1 To MySQL_CNT - 2
                        strRECS = Split(MySQL_REC(W_CNT), "<>")
                        M_TANT.D0010 = strRECS(1)
                        M_TANT.D0020 = strRECS(2)
                        M_TANT.D0025 = strRECS(3)
                        M_TANT.D0030 = strRECS(4)
                        M_TANT.D0040 = strRECS(5)
                        M_TANT.D0050 = strRECS(6)
                        M_TANT.D0060 = strRECS(7)
                        M_TANT.D0070 = strRECS(8)
                        M_TANT.D0080 = strRECS(9)
                        M_TANT.KENGEN = strRECS(10)
                        M_TANT.D0090 = strRECS(11)
                        M_TANT.DELKBN = strRECS(12)
                        ' D0010 is placed unquoted, so it is compared as a number. The delete runs
                        ' even for rows flagged deleted, which is how a deletion on the server
                        ' removes the local row.
                        strSQL = "DELETE FROM M_TANT WHERE D0010 = " & M_TANT.D0010
                        Call mod20COMMON.TraceOut(strSQL, 0)
                        MSTDB.Execute(strSQL)
                        ' Only rows with DELKBN "0" are inserted again; a row sent with DELKBN "1"
                        ' ends up absent from M_TANT.
                        If M_TANT.DELKBN = "0" Then
                            If mod70MPOSMST.M_TANT_INS() = False Then
                                Call mod70MPOSMST.ROLLBACK_TRANS()
                                Exit Function
                            End If
                        End If
                    Next
                    Call mod70MPOSMST.COMMIT_TRANS()
                End If
            End If
            Call mod20COMMON.TraceOut("社員マスタ　一括ダウンロード　開始", 0)
            b = True
        Catch ex As Exception
            Call mod20COMMON.TraceOut("社員マスタ　一括ダウンロード　開始", 0)
            Call mod20COMMON.ERROR_MESSAGE("mod92MYSQL", "SVR_SYAIN_GETALL", ex.Message)
            Call mod70MPOSMST.ROLLBACK_TRANS()
        End Try
        Return b
    End Function

    '部門
    Public Function SVR_BUMON_GETALL() As Boolean
        ' Replaces the local M_BUMN table with the chain's departments in one transaction, sorted
        ' by department code in either layout.
        Dim b As Boolean = False
        Dim strSQL As String
        Dim strRECS() As String
        Try
            Call mod20COMMON.TraceOut("部門マスタ　一括ダウンロード　開始", 0)

            '部門マスタの読み込み
            MySQL_MODE = "select"
            If M_CHAIN.CHADTEN = "0" Then
                MySQL_SQL = "select * from m_bumon where bmnchcd = " & M_CHAIN.CHACODE & " order by bmncode"
            ElseIf M_CHAIN.CHADTEN = "1" Then
                MySQL_SQL = "select * from M_BUMN where chain = " & M_CHAIN.CHACODE & " order by D0010"
            End If
            frm09IxneVikDB.ShowDialog()
            ' A status that is not OK leaves M_BUMN untouched and still returns True.
            If MySQL_REC(MySQL_CNT - 1) = MySQL_OK Then
                Call mod70MPOSMST.BEGIN_TRANS()
                strSQL = "DELETE FROM M_BUMN"
                Call mod20COMMON.TraceOut(strSQL, 0)
                MSTDB.Execute(strSQL)
                For W_CNT As Integer = 1 To MySQL_CNT - 2
                    strRECS = Split(MySQL_REC(W_CNT), "<>")
                    ' The layouts have different field counts. Legacy rows have no source for
                    ' D0040, so it is stored as "0", and legacy fields 5 to 8 shift onto D0050 to
                    ' D0080. The "1" layout maps fields 1 to 17 directly onto D0010 to D0160.
                    If M_CHAIN.CHADTEN = "0" Then
                        M_BUMN.D0010 = strRECS(1)
                        M_BUMN.D0020 = strRECS(2)
                        M_BUMN.D0030 = strRECS(3)
                        M_BUMN.D0035 = strRECS(4)
                        M_BUMN.D0040 = "0"
                        M_BUMN.D0050 = strRECS(5)
                        M_BUMN.D0060 = strRECS(6)
                        M_BUMN.D0070 = strRECS(7)
                        M_BUMN.D0080 = strRECS(8)
                    ElseIf M_CHAIN.CHADTEN = "1" Then
                        M_BUMN.D0010 = strRECS(1)
                        M_BUMN.D0020 = strRECS(2)
                        M_BUMN.D0030 = strRECS(3)
                        M_BUMN.D0035 = strRECS(4)
                        M_BUMN.D0040 = strRECS(5)
                        M_BUMN.D0050 = strRECS(6)
                        M_BUMN.D0060 = strRECS(7)
                        M_BUMN.D0070 = strRECS(8)
                        M_BUMN.D0080 = strRECS(9)
                        M_BUMN.D0090 = strRECS(10)
                        M_BUMN.D0100 = strRECS(11)
                        M_BUMN.D0110 = strRECS(12)
                        M_BUMN.D0120 = strRECS(13)
                        M_BUMN.D0130 = strRECS(14)
                        M_BUMN.D0140 = strRECS(15)
                        M_BUMN.D0150 = strRECS(16)
                        M_BUMN.D0160 = strRECS(17)
                    End If
                    ' One failed insert rolls back the DELETE as well, so M_BUMN is either fully
                    ' replaced or left as it was.
                    If mod70MPOSMST.M_BUMN_INS() = False Then
                        Call mod70MPOSMST.ROLLBACK_TRANS()
                        Exit Function
                    End If
                Next
                Call mod70MPOSMST.COMMIT_TRANS()
            End If

            Call mod20COMMON.TraceOut("部門マスタ　一括ダウンロード　完了", 0)
            b = True
        Catch ex As Exception
            Call mod20COMMON.TraceOut("部門マスタ　一括ダウンロード　失敗", 0)
            Call mod20COMMON.ERROR_MESSAGE("mod92MYSQL", "SVR_BUMON_GETALL", ex.Message)
            Call mod70MPOSMST.ROLLBACK_TRANS()
        End Try
        Return b
    End Function

    '分類・中分類
    Public Function SVR_BUNRUI_GETALL() As Boolean
        ' Downloads three classification levels in order: the top level into M_BRUI, the middle
        ' level into M_BRU2 and the bottom level into M_BRU3, each with its own delete, inserts
        ' and commit. A failure in a later level leaves the earlier levels already committed. An
        ' insert failure returns at once, so the remaining levels are not refreshed.
        Dim b As Boolean = False
        Dim strSQL As String
        Dim strRECS() As String
        Try
            Call mod20COMMON.TraceOut("分類マスタ　一括ダウンロード　開始", 0)

            '分類マスタの読み込み
            MySQL_MODE = "select"
            If M_CHAIN.CHADTEN = "0" Then
                MySQL_SQL = "select * from m_bunrui where bunchcd = " & M_CHAIN.CHACODE & " order by buncode"
            ElseIf M_CHAIN.CHADTEN = "1" Then
                MySQL_SQL = "select * from M_BRUI where chain = " & M_CHAIN.CHACODE & " order by D0010"
            End If
            frm09IxneVikDB.ShowDialog()
            ' Each level checks its own status, so a level whose reply is not OK is skipped while
            ' the others are still replaced.
            If MySQL_REC(MySQL_CNT - 1) = MySQL_OK Then
                Call mod70MPOSMST.BEGIN_TRANS()
                strSQL = "DELETE FROM M_BRUI"
                Call mod20COMMON.TraceOut(strSQL, 0)
                MSTDB.Execute(strSQL)
                For W_CNT As Integer = 1 To MySQL_CNT - 2
                    strRECS = Split(MySQL_REC(W_CNT), "<>")
                    ' The top level keeps only fields 1 and 2 of each row.
                    M_BRUI.D0010 = strRECS(1)
                    M_BRUI.D0020 = strRECS(2)
                    If mod70MPOSMST.M_BRUI_INS() = False Then
                        Call mod70MPOSMST.ROLLBACK_TRANS()
                        Exit Function
                    End If
                Next
                Call mod70MPOSMST.COMMIT_TRANS()
            End If

            Call mod20COMMON.TraceOut("分類マスタ　一括ダウンロード　完了", 0)

            '中分類マスタの読み込み
            Call mod20COMMON.TraceOut("中分類マスタ　一括ダウンロード　開始", 0)
            MySQL_MODE = "select"
            If M_CHAIN.CHADTEN = "0" Then
                ' Sorted by parent key then child key, so middle-level rows arrive grouped under
                ' their top-level class.
                MySQL_SQL = "select * from m_bunsai where bnschcd = " & M_CHAIN.CHACODE & " order by bnsdaib, bnssaib"
            ElseIf M_CHAIN.CHADTEN = "1" Then
                MySQL_SQL = "select * from M_BRU2 where chain = " & M_CHAIN.CHACODE & " order by D0010, D0020"
            End If
            frm09IxneVikDB.ShowDialog()
            If MySQL_REC(MySQL_CNT - 1) = MySQL_OK Then
                Call mod70MPOSMST.BEGIN_TRANS()
                strSQL = "DELETE FROM M_BRU2"
                Call mod20COMMON.TraceOut(strSQL, 0)
                MSTDB.Execute(strSQL)
                For W_CNT As Integer = 1 To MySQL_CNT - 2
                    strRECS = Split(MySQL_REC(W_CNT), "<>")
                    ' Middle-level rows use three fields and bottom-level rows four, one more key
                    ' column per level, which matches the sort keys of each query.
                    M_BRU2.D0010 = strRECS(1)
                    M_BRU2.D0020 = strRECS(2)
                    M_BRU2.D0030 = strRECS(3)
                    If mod70MPOSMST.M_BRU2_INS() = False Then
                        Call mod70MPOSMST.ROLLBACK_TRANS()
                        Exit Function
                    End If
                Next
                Call mod70MPOSMST.COMMIT_TRANS()
            End If
            Call mod20COMMON.TraceOut("中分類マスタ　一括ダウンロード　完了", 0)

            '細分類マスタの読み込み
            Call mod20COMMON.TraceOut("細分類マスタ　一括ダウンロード　開始", 0)
            MySQL_MODE = "select"
            If M_CHAIN.CHADTEN = "0" Then
                ' The bottom level sorts by all three key columns: top, middle, then its own.
                MySQL_SQL = "select * from m_bunsax where bnxchcd = " & M_CHAIN.CHACODE & " order by bnxdaib, bnxchub, bnxsaib"
            ElseIf M_CHAIN.CHADTEN = "1" Then
                MySQL_SQL = "select * from M_BRU3 where chain = " & M_CHAIN.CHACODE & " order by D0010, D0020, D0030"
            End If
            frm09IxneVikDB.ShowDialog()
            If MySQL_REC(MySQL_CNT - 1) = MySQL_OK Then
                Call mod70MPOSMST.BEGIN_TRANS()
                strSQL = "DELETE FROM M_BRU3"
                Call mod20COMMON.TraceOut(strSQL, 0)
                MSTDB.Execute(strSQL)
                For W_CNT As Integer = 1 To MySQL_CNT - 2
                    strRECS = Split(MySQL_REC(W_CNT), "<>")
                    M_BRU3.D0010 = strRECS(1)
                    M_BRU3.D0020 = strRECS(2)
                    M_BRU3.D0030 = strRECS(3)
                    M_BRU3.D0040 = strRECS(4)
                    If mod70MPOSMST.M_BRU3_INS() = False Then
                        Call mod70MPOSMST.ROLLBACK_TRANS()
                        Exit Function
                    End If
                Next
                Call mod70MPOSMST.COMMIT_TRANS()
            End If
            Call mod20COMMON.TraceOut("細分類マスタ　一括ダウンロード　完了", 0)
            b = True
        Catch ex As Exception
            ' The Catch handles exceptions from all three levels, and whatever level was in
            ' progress has its open transaction rolled back.
            Call mod20COMMON.TraceOut("細分類マスタ　一括ダウンロード　失敗", 0)
            Call mod20COMMON.ERROR_MESSAGE("mod92MYSQL", "SVR_BUNRUI_GETALL", ex.Message)
            Call mod70MPOSMST.ROLLBACK_TRANS()
        End Try
        Return b
    End Function

    '商品
    Public Function SVD_SYOHIN_GET(ByVal strCODE As String) As Boolean
        ' Checks whether an item code exists on the server for the chain, selecting a single
        ' column because only the row count matters. In offline mode it returns False without any
        ' query, so a caller cannot tell offline from not found.
        Dim b As Boolean = False
        Dim strSQL As String
        Dim strRECS() As String
        Try
            If SYS_OFFLINE_MODE = True Then
                Exit Try
            End If
            MySQL_MODE = "select"
            If M_CHAIN.CHADTEN = "0" Then
                ' Item codes are text, so the code is quoted with each ' doubled: AB'1 is sent as
                ' 'AB''1'.
                MySQL_SQL = "select itmchcd from m_syohin where itmchcd = " & M_CHAIN.CHACODE & " %a% itmcode = '" & Replace(strCODE, "'", "''") & "'"
            ElseIf M_CHAIN.CHADTEN = "1" Then
                MySQL_SQL = "select chain from M_ITEM where chain = " & M_CHAIN.CHACODE & " %a% D0010 = '" & Replace(strCODE, "'", "''") & "'"
            End If
            frm09IxneVikDB.ShowDialog()
            If MySQL_REC(MySQL_CNT - 1) = MySQL_OK Then
                ' Exactly one data row counts as found; both zero and several matches return
                ' False.
                If MySQL_CNT = 3 Then
                    b = True
                End If
            End If
        Catch ex As Exception
            Call mod20COMMON.ERROR_MESSAGE("mod92MYSQL", "SVD_SYOHIN_GET", ex.Message)
        End Try
        Return b
    End Function

    '商品情報の取得
    Public Function SVR_S_SYOHIN_GET(ByVal strCODE As String) As Boolean
        ' Loads one item from s_syohin into the shared S_SYOHIN structure. Returns False when
        ' offline, when fewer than two elements come back, or on an exception.
        Dim b As Boolean = False
        Dim strSQL As String
        Dim strRECS() As String
        Try
            If SYS_OFFLINE_MODE = True Then
                Exit Try
            End If
            MySQL_MODE = "select"
            MySQL_SQL = "select * from s_syohin where itmcode = '" & Replace(strCODE, "'", "''") & "'"
            ' This lookup goes through frm08MySQLServer, not frm09IxneVikDB, and the query is not
            ' limited to the chain.
            frm08MySQLServer.ShowDialog()
            ' No status element is checked here, unlike the frm09IxneVikDB callers; with at least
            ' two elements, MySQL_REC(1) is taken as the record.
            If MySQL_CNT < 2 Then
                Exit Try
            End If
            ' Fields are read from index 0, so this reply has no skipped leading field; a row with
            ' fewer than eight fields throws and is reported through ERROR_MESSAGE.
            strRECS = Split(MySQL_REC(1), "<>")
            S_SYOHIN.itmcode = strRECS(0)
            S_SYOHIN.itmname = strRECS(1)
            S_SYOHIN.itmkana = strRECS(2)
            S_SYOHIN.itmusid = strRECS(3)
            S_SYOHIN.itmbumn = strRECS(4)
            S_SYOHIN.itmkbn1 = strRECS(5)
            S_SYOHIN.itmkbn2 = strRECS(6)
            S_SYOHIN.itmupdt = strRECS(7)
            b = True
        Catch ex As Exception
            Call mod20COMMON.ERROR_MESSAGE("mod92MYSQL", "SVR_S_SYOHIN_GET", ex.Message)
        End Try
        Return b
    End Function

    '商品情報の取得
    Public Function SVR_D_SYOHIN_GET(ByVal strCODE As String) As Boolean
        ' Loads one item from d_syohin for the chain into the shared D_SYOHIN structure. Returns
        ' True only when the status is OK and at least one data row exists.
        Dim b As Boolean = False
        Dim strSQL As String
        Dim strRECS() As String
        Try
            If SYS_OFFLINE_MODE = True Then
                Exit Try
            End If
            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from d_syohin"
            MySQL_SQL = MySQL_SQL & " where chain   =  " & M_CHAIN.CHACODE
            MySQL_SQL = MySQL_SQL & "   %a% itmcode = '" & Replace(strCODE, "'", "''") & "'"
            frm09IxneVikDB.ShowDialog()
            ' Here a status that is not OK returns False, unlike the bulk routines, which still
            ' report True.
            If MySQL_REC(MySQL_CNT - 1) <> MySQL_OK Then
                Exit Try
            End If
            ' MySQL_CNT below 3 means no data row; when several rows match, only the first one,
            ' MySQL_REC(1), is used.
            If MySQL_CNT < 3 Then
                Exit Try
            End If
            ' Field 0 is the chain column itself, so the mapping starts at index 0.
            strRECS = Split(MySQL_REC(1), "<>")
            D_SYOHIN.chain = strRECS(0)
            D_SYOHIN.userid = strRECS(1)
            D_SYOHIN.itmcode = strRECS(2)
            D_SYOHIN.itmname = strRECS(3)
            D_SYOHIN.itmupdt = strRECS(4)
            b = True
        Catch ex As Exception
            Call mod20COMMON.ERROR_MESSAGE("mod92MYSQL", "SVR_S_SYOHIN_GET", ex.Message)
        End Try
        Return b
    End Function

    '商品
    Public Function SVD_SYOHIN_GETALL(ByVal strKOSIN As String) As Boolean
        ' Downloads items into the local M_ITEM table. An empty strKOSIN does a full refresh of
        ' rows not flagged '1' as deleted; any other value fetches rows updated after that marker
        ' and merges them row by row. Returns True at the end even when the status is not OK, and
        ' False on an insert failure or an exception.
        Dim b As Boolean = False
        Dim strSQL As String
        Dim strRECS() As String
        Try
            Call mod20COMMON.TraceOut("商品マスタ　ダウンロード　開始", 0)

            MySQL_MODE = "select"
            If M_CHAIN.CHADTEN = "0" Then
                MySQL_SQL = "select * from m_syohin where itmchcd = " & M_CHAIN.CHACODE
                If strKOSIN = "" Then
                    MySQL_SQL = MySQL_SQL & " %a% itmdelkbn <> '1'"
                    MySQL_SQL = MySQL_SQL & " order by itmcode"
                Else
                    ' Incremental queries include deleted rows so that their flag can remove local
                    ' copies below. The legacy layout filters on itmupdt and the "1" layout on
                    ' D0120, both as quoted text with ' doubled.
                    MySQL_SQL = MySQL_SQL & " %a% itmupdt > '" & Replace(strKOSIN, "'", "''") & "'"
                End If
            ElseIf M_CHAIN.CHADTEN = "1" Then
                MySQL_SQL = "select * from M_ITEM where chain = " & M_CHAIN.CHACODE
                If strKOSIN = "" Then
                    MySQL_SQL = MySQL_SQL & " %a% DELKB <> '1'"
                    MySQL_SQL = MySQL_SQL & " order by D0010"
                Else
                    MySQL_SQL = MySQL_SQL & " %a% D0120 > '" & Replace(strKOSIN, "'", "''") & "'"
                End If
            End If
            frm09IxneVikDB.ShowDialog()
            If MySQL_REC(MySQL_CNT - 1) = MySQL_OK Then
                Dim strRECCNT As Integer = MySQL_REC.Length
                If strKOSIN = "" Then
                    'フルダウンロード
                    Call mod70MPOSMST.BEGIN_TRANS()
                    strSQL = "DELETE FROM M_ITEM"
                    Call mod20COMMON.TraceOut(strSQL, 0)
                    MSTDB.Execute(strSQL)
                    Dim intCNT As Integer = 0
                    For W_CNT As Integer = 1 To MySQL_CNT - 2
                        strRECS = Split(MySQL_REC(W_CNT), "<>")
                        ' The field count is only traced, in the "1" branch. The full refresh does
                        ' not check it, so a short row throws IndexOutOfRange and the Catch rolls
                        ' back the whole refresh.
                        Dim intCNTW As Integer = strRECS.Length
                        If M_CHAIN.CHADTEN = "0" Then
                            M_ITEM.D0010 = strRECS(1)
                            M_ITEM.D0020 = strRECS(2)
                            M_ITEM.D0030 = strRECS(3)
                            M_ITEM.D0040 = strRECS(4)
                            M_ITEM.D0050 = strRECS(5)
                            M_ITEM.D0060 = strRECS(6)
                            M_ITEM.D0070 = strRECS(7)
                            M_ITEM.D0075 = strRECS(8)
                            M_ITEM.D0076 = strRECS(9)
                            M_ITEM.D0080 = strRECS(10)
                            M_ITEM.D0090 = strRECS(11)
                            M_ITEM.D0100 = strRECS(12)
                            M_ITEM.D0110 = strRECS(13)
                            M_ITEM.D0120 = strRECS(14)
                            ' The legacy layout has the deletion flag in field 15 and D0078 after
                            ' it in field 16. The "1" layout has D0078 at field 10 and the flag
                            ' last at field 30. D0200 has no legacy source and is stored empty.
                            M_ITEM.DELKB = strRECS(15)
                            M_ITEM.D0078 = strRECS(16)
                            M_ITEM.D0150 = strRECS(17)
                            M_ITEM.D0160 = strRECS(18)
                            M_ITEM.D0170 = strRECS(19)
                            M_ITEM.D0180 = strRECS(20)
                            M_ITEM.D0190 = strRECS(21)
                            M_ITEM.D0200 = ""
                            M_ITEM.D0210 = strRECS(22)
                            M_ITEM.D0220 = strRECS(23)
                        ElseIf M_CHAIN.CHADTEN = "1" Then
                            Call TraceOut("綱目数 1-30 : " & intCNTW, 0)
                            M_ITEM.D0010 = strRECS(1)
                            M_ITEM.D0020 = strRECS(2)
                            M_ITEM.D0030 = strRECS(3)
                            M_ITEM.D0040 = strRECS(4)
                            M_ITEM.D0050 = strRECS(5)
                            M_ITEM.D0060 = strRECS(6)
                            M_ITEM.D0070 = strRECS(7)
                            M_ITEM.D0075 = strRECS(8)
                            M_ITEM.D0076 = strRECS(9)
                            M_ITEM.D0078 = strRECS(10)
                            M_ITEM.D0080 = strRECS(11)
                            M_ITEM.D0090 = strRECS(12)
                            M_ITEM.D0100 = strRECS(13)
                            M_ITEM.D0110 = strRECS(14)
                            M_ITEM.D0120 = strRECS(15)
                            M_ITEM.D0130 = strRECS(16)
                            M_ITEM.D0140 = strRECS(17)
                            M_ITEM.D0150 = strRECS(18)
                            M_ITEM.D0160 = strRECS(19)
                            M_ITEM.D0170 = strRECS(20)
                            M_ITEM.D0180 = strRECS(21)
                            M_ITEM.D0190 = strRECS(22)
                            M_ITEM.D0200 = strRECS(23)
                            M_ITEM.D0210 = strRECS(24)
                            M_ITEM.D0220 = strRECS(25)
                            M_ITEM.D0230 = strRECS(26)
                            M_ITEM.D0240 = strRECS(27)
                            M_ITEM.D0250 = strRECS(28)
                            M_ITEM.D0260 = strRECS(29)
                            M_ITEM.DELKB = strRECS(30)
                        End If
                        If mod70MPOSMST.M_ITEM_INS() = False Then
                            Call mod70MPOSMST.ROLLBACK_TRANS()
                            Exit Function
                        End If
                        ' intCNT counts the rows inserted and is traced once, just before the
                        ' commit.
                        intCNT += 1
                    Next
                    Call TraceOut(intCNT, 0)
                    Call mod70MPOSMST.COMMIT_TRANS()
                Else
                    '更新ダウンロード
                    Call mod70MPOSMST.BEGIN_TRANS()
                    ' In the incremental pass every raw record is traced before it is split.
                    For W_CNT As Integer = 1 To MySQL_CNT - 2
                        Call TraceOut(MySQL_REC(W_CNT), 0)
                        strRECS = Split(MySQL_REC(W_CNT), "<>")
                        If M_CHAIN.CHADTEN = "0" Then
                            M_ITEM.D0010 = strRECS(1)
                            M_ITEM.D0020 = strRECS(2)
                            M_ITEM.D0030 = strRECS(3)
                            M_ITEM.D0040 = strRECS(4)
                            M_ITEM.D0050 = strRECS(5)
                            M_ITEM.D0060 = strRECS(6)
                            M_ITEM.D0070 = strRECS(7)
                            M_ITEM.D0075 = strRECS(8)
                            M_ITEM.D0076 = strRECS(9)
                            M_ITEM.D0080 = strRECS(10)
                            M_ITEM.D0090 = strRECS(11)
                            M_ITEM.D0100 = strRECS(12)
                            M_ITEM.D0110 = strRECS(13)
                            M_ITEM.D0120 = strRECS(14)
                            M_ITEM.DELKB = strRECS(15)
                            M_ITEM.D0078 = strRECS(16)
                            M_ITEM.D0150 = strRECS(17)
                            M_ITEM.D0160 = strRECS(18)
                            M_ITEM.D0170 = strRECS(19)
                            M_ITEM.D0180 = strRECS(20)
                            M_ITEM.D0190 = strRECS(21)
                            M_ITEM.D0200 = ""
                            M_ITEM.D0210 = strRECS(22)
                            M_ITEM.D0220 = strRECS(23)
                        ElseIf M_CHAIN.CHADTEN = "1" Then
                            ' A "1" row must split into exactly 32 parts, fields 0 to 31, of which
                            ' 1 to 30 are used. Any other count is logged and the row is skipped
                            ' before its delete, so the local copy stays as it was. For example, a
                            ' value that contains "<>" splits into 33 parts and is skipped.
                            If strRECS.Length = 32 Then
                                M_ITEM.D0010 = strRECS(1)
                                M_ITEM.D0020 = strRECS(2)
                                M_ITEM.D0030 = strRECS(3)
                                M_ITEM.D0040 = strRECS(4)
                                M_ITEM.D0050 = strRECS(5)
                                M_ITEM.D0060 = strRECS(6)
                                M_ITEM.D0070 = strRECS(7)
                                M_ITEM.D0075 = strRECS(8)
                                M_ITEM.D0076 = strRECS(9)
                                M_ITEM.D0078 = strRECS(10)
                                M_ITEM.D0080 = strRECS(11)
                                M_ITEM.D0090 = strRECS(12)
                                M_ITEM.D0100 = strRECS(13)
                                M_ITEM.D0110 = strRECS(14)
                                M_ITEM.D0120 = strRECS(15)
                                M_ITEM.D0130 = strRECS(16)
                                M_ITEM.D0140 = strRECS(17)
                                M_ITEM.D0150 = strRECS(18)
                                M_ITEM.D0160 = strRECS(19)
                                M_ITEM.D0170 = strRECS(20)
                                M_ITEM.D0180 = strRECS(21)
                                M_ITEM.D0190 = strRECS(22)
                                M_ITEM.D0200 = strRECS(23)
                                M_ITEM.D0210 = strRECS(24)
                                M_ITEM.D0220 = strRECS(25)
                                M_ITEM.D0230 = strRECS(26)
                                M_ITEM.D0240 = strRECS(27)
                                M_ITEM.D0250 = strRECS(28)
                                M_ITEM.D0260 = strRECS(29)
                                M_ITEM.DELKB = strRECS(30)
                            Else
                                Call TraceOut("項目数エラー：" & MySQL_REC(W_CNT), 0)
                                Continue For
                            End If
                        End If
                        ' Each changed item is deleted by its quoted code and then inserted again
                        ' unless it is flagged deleted, so the incremental pass works as an
                        ' update-or-insert plus delete.
                        strSQL = "DELETE FROM M_ITEM WHERE D0010 = '" & Replace(M_ITEM.D0010, "'", "''") & "'"
                        MSTDB.Execute(strSQL)
                        ' DELKB "0" or empty inserts the item again; any other value, such as "1",
                        ' leaves it removed locally.
                        If M_ITEM.DELKB = "0" Or M_ITEM.DELKB = "" Then
                            If mod70MPOSMST.M_ITEM_INS() = False Then
                                Call mod70MPOSMST.ROLLBACK_TRANS()
                                Exit Function
                            End If
                        End If
                    Next
                    ' All rows of the incremental pass commit together, and a failed insert rolls
                    ' back every delete made earlier in the pass.
                    Call mod70MPOSMST.COMMIT_TRANS()
                End If
            End If
            b = True
        Catch ex As Exception
            Call mod20COMMON.ERROR_MESSAGE("mod92MYSQL", "SVD_SYOHIN_GETALL", ex.Message)
            Call mod70MPOSMST.ROLLBACK_TRANS()
        End Try
        Return b
    End Function

    '値引
    Public Function SVR_NEBIKI_GETALL() As Boolean
        ' Replaces the local M_NEBI table with the chain's discount entries in one transaction,
        ' sorted by kind and then by code.
        Dim b As Boolean = False
        Dim strSQL As String
        Dim strRECS() As String
        Try
            Call mod20COMMON.TraceOut("値引マスタ　一括ダウンロード　開始", 0)

            '値引マスタの読み込み
            MySQL_MODE = "select"
            If M_CHAIN.CHADTEN = "0" Then
                MySQL_SQL = "select * from m_nebiki where nebchcd = " & M_CHAIN.CHACODE & " order by nebkubun, nebcode"
            ElseIf M_CHAIN.CHADTEN = "1" Then
                MySQL_SQL = "select * from M_NEBI where chain = " & M_CHAIN.CHACODE & " order by D0010, D0020"
            End If
            frm09IxneVikDB.ShowDialog()
            ' A status that is not OK skips the replacement, and the method still returns True.
            If MySQL_REC(MySQL_CNT - 1) = MySQL_OK Then
                Call mod70MPOSMST.BEGIN_TRANS()
                strSQL = "DELETE FROM M_NEBI"
                Call mod20COMMON.TraceOut(strSQL, 0)
                MSTDB.Execute(strSQL)
                For W_CNT As Integer = 1 To MySQL_CNT - 2
                    strRECS = Split(MySQL_REC(W_CNT), "<>")
                    M_NEBI.D0010 = strRECS(1)
                    M_NEBI.D0020 = strRECS(2)
                    M_NEBI.D0030 = strRECS(3)
                    M_NEBI.D0040 = strRECS(4)
                    M_NEBI.D0050 = strRECS(5)
                    M_NEBI.D0060 = strRECS(6)
                    ' D0070 and D0080 have no source field in either layout and are stored as 0;
                    ' only fields 1 to 6 are read.
                    M_NEBI.D0070 = 0
                    M_NEBI.D0080 = 0
                    If mod70MPOSMST.M_NEBI_INS() = False Then
                        Call mod70MPOSMST.ROLLBACK_TRANS()
                        Exit Function
                    End If
                Next
                Call mod70MPOSMST.COMMIT_TRANS()
            End If
            Call mod20COMMON.TraceOut("値引マスタ　一括ダウンロード　完了", 0)
            b = True
        Catch ex As Exception
            Call mod20COMMON.TraceOut("値引マスタ　一括ダウンロード　失敗", 0)
            Call mod20COMMON.ERROR_MESSAGE("mod92MYSQL", "SVR_NEBIKI_GETALL", ex.Message)
            Call mod70MPOSMST.ROLLBACK_TRANS()
        End Try
        Return b
    End Function

    '取引
    Public Function SVR_TORIHIKI_GETALL() As Boolean
        ' Replaces the local M_TORI table with the chain's records in one transaction, sorted by
        ' code.
        Dim b As Boolean = False
        Dim strSQL As String
        Dim strRECS() As String
        Try
            Call mod20COMMON.TraceOut("取引マスタ　一括ダウンロード　開始", 0)

            '取引マスタの読み込み
            MySQL_MODE = "select"
            If M_CHAIN.CHADTEN = "0" Then
                MySQL_SQL = "select * from m_torihiki where trichcd = " & M_CHAIN.CHACODE & " order by tricode"
            ElseIf M_CHAIN.CHADTEN = "1" Then
                MySQL_SQL = "select * from M_TORI where chain = " & M_CHAIN.CHACODE & " order by D0010"
            End If
            frm09IxneVikDB.ShowDialog()
            If MySQL_REC(MySQL_CNT - 1) = MySQL_OK Then
                Call mod70MPOSMST.BEGIN_TRANS()
                strSQL = "DELETE FROM M_TORI"
                Call mod20COMMON.TraceOut(strSQL, 0)
                MSTDB.Execute(strSQL)
                For W_CNT As Integer = 1 To MySQL_CNT - 2
                    strRECS = Split(MySQL_REC(W_CNT), "<>")
                    ' Legacy rows have no columns for D0030, D0035 and D0100, so these are stored
                    ' as "", 0 and "000", and legacy fields 3 to 8 shift onto D0040 to D0090. The
                    ' "1" layout maps fields 1 to 15 directly.
                    If M_CHAIN.CHADTEN = "0" Then
                        M_TORI.D0010 = strRECS(1)
                        M_TORI.D0020 = strRECS(2)
                        M_TORI.D0030 = ""
                        M_TORI.D0035 = 0
                        M_TORI.D0040 = strRECS(3)
                        M_TORI.D0050 = strRECS(4)
                        M_TORI.D0060 = strRECS(5)
                        M_TORI.D0070 = strRECS(6)
                        M_TORI.D0080 = strRECS(7)
                        M_TORI.D0090 = strRECS(8)
                        M_TORI.D0100 = "000"
                    ElseIf M_CHAIN.CHADTEN = "1" Then
                        M_TORI.D0010 = strRECS(1)
                        M_TORI.D0020 = strRECS(2)
                        M_TORI.D0030 = strRECS(3)
                        M_TORI.D0035 = strRECS(4)
                        M_TORI.D0040 = strRECS(5)
                        M_TORI.D0050 = strRECS(6)
                        M_TORI.D0060 = strRECS(7)
                        M_TORI.D0070 = strRECS(8)
                        M_TORI.D0080 = strRECS(9)
                        M_TORI.D0090 = strRECS(10)
                        M_TORI.D0100 = strRECS(11)
                        M_TORI.D0110 = strRECS(12)
                        M_TORI.D0120 = strRECS(13)
                        M_TORI.D0130 = strRECS(14)
                        M_TORI.D0140 = strRECS(15)
                    End If
                    ' A failed insert rolls back the DELETE too and returns False without the
                    ' closing trace.
                    If mod70MPOSMST.M_TORI_INS() = False Then
                        Call mod70MPOSMST.ROLLBACK_TRANS()
                        Exit Function
                    End If
                Next
                Call mod70MPOSMST.COMMIT_TRANS()
            End If

            Call mod20COMMON.TraceOut("取引マスタ　一括ダウンロード　完了", 0)
            b = True
        Catch ex As Exception
            Call mod20COMMON.TraceOut("取引マスタ　一括ダウンロード　失敗", 0)
            Call mod20COMMON.ERROR_MESSAGE("mod92MYSQL", "SVR_TORIHIKI_GETALL", ex.Message)
            Call mod70MPOSMST.ROLLBACK_TRANS()
        End Try
        Return b
    End Function

    'プリセット
    Public Function SVR_PRESET_GETALL() As Boolean
        ' Replaces the local M_PSET table, sorted by its three key columns so the entries of each
        ' set arrive in position order.
        Dim b As Boolean = False
        Dim strSQL As String
        Dim strRECS() As String
        Try
            Call mod20COMMON.TraceOut("プリセットマスタ　一括ダウンロード　開始", 0)

            'プリセットマスタの読み込み
            MySQL_MODE = "select"
            If M_CHAIN.CHADTEN = "0" Then
                MySQL_SQL = "select * from m_preset where prechcd = " & M_CHAIN.CHACODE & " order by presetno, pretabno, preichi"
            ElseIf M_CHAIN.CHADTEN = "1" Then
                MySQL_SQL = "select * from M_PSET where chain = " & M_CHAIN.CHACODE & " order by D0010, D0020, D0030"
            End If
            frm09IxneVikDB.ShowDialog()
            If MySQL_REC(MySQL_CNT - 1) = MySQL_OK Then
                Call mod70MPOSMST.BEGIN_TRANS()
                strSQL = "DELETE FROM M_PSET"
                Call mod20COMMON.TraceOut(strSQL, 0)
                MSTDB.Execute(strSQL)
                For W_CNT As Integer = 1 To MySQL_CNT - 2
                    strRECS = Split(MySQL_REC(W_CNT), "<>")
                    M_PSET.D0010 = strRECS(1)
                    M_PSET.D0020 = strRECS(2)
                    M_PSET.D0030 = strRECS(3)
                    M_PSET.D0040 = strRECS(4)
                    M_PSET.D0050 = strRECS(5)
                    ' Only D0060 is converted from the literal text "vbCrLf" to real line breaks,
                    ' the same way as the parameter fields in SVR_SYSTEM_GETALL.
                    M_PSET.D0060 = strRECS(6).Replace("vbCrLf", vbCrLf)
                    M_PSET.D0070 = strRECS(7)
                    M_PSET.D0080 = strRECS(8)
                    If mod70MPOSMST.M_PSET_INS() = False Then
                        Call mod70MPOSMST.ROLLBACK_TRANS()
                        Exit Function
                    End If
                Next
                Call mod70MPOSMST.COMMIT_TRANS()
            End If

            Call mod20COMMON.TraceOut("プリセットマスタ　一括ダウンロード　完了", 0)
            b = True
        Catch ex As Exception
            Call mod20COMMON.TraceOut("プリセットマスタ　一括ダウンロード　失敗", 0)
            Call mod20COMMON.ERROR_MESSAGE("mod92MYSQL", "SVR_PRESET_GETALL", ex.Message)
            Call mod70MPOSMST.ROLLBACK_TRANS()
        End Try
        Return b
    End Function

    '理由
    Public Function SVR_RIYU_GETALL() As Boolean
        ' Refreshes only entries whose kind is greater than '2'. The same condition limits both
        ' the server query and the local DELETE, so local rows whose D0010 is not greater than '2'
        ' are never touched by this download.
        Dim b As Boolean = False
        Dim strSQL As String
        Dim strRECS() As String
        Try
            Call mod20COMMON.TraceOut("理由マスタ　一括ダウンロード　開始", 0)

            '理由マスタの読み込み
            MySQL_MODE = "select"
            If M_CHAIN.CHADTEN = "0" Then
                ' The legacy query has no order by, so its rows are inserted in whatever order the
                ' server returns them.
                MySQL_SQL = "select * from m_riyu where riychcd = " & M_CHAIN.CHACODE & " %a% riykubun > '2'"
            ElseIf M_CHAIN.CHADTEN = "1" Then
                MySQL_SQL = "select * from M_RIYU where chain = " & M_CHAIN.CHACODE & " %a% D0010 > '2' order by D0010, D0020, D0030"
            End If
            frm09IxneVikDB.ShowDialog()
            If MySQL_REC(MySQL_CNT - 1) = MySQL_OK Then
                Call mod70MPOSMST.BEGIN_TRANS()
                strSQL = "DELETE FROM M_RIYU WHERE D0010 > '2'"
                Call mod20COMMON.TraceOut(strSQL, 0)
                MSTDB.Execute(strSQL)
                For W_CNT As Integer = 1 To MySQL_CNT - 2
                    strRECS = Split(MySQL_REC(W_CNT), "<>")
                    M_RIYU.D0010 = strRECS(1)
                    M_RIYU.D0020 = strRECS(2)
                    M_RIYU.D0030 = strRECS(3)
                    M_RIYU.D0040 = strRECS(4)
                    M_RIYU.D0050 = strRECS(5)
                    M_RIYU.D0060 = strRECS(6)
                    ' Only the "1" layout has fields 7 to 13; for legacy rows, D0070 to D0130 are
                    ' not assigned here.
                    If M_CHAIN.CHADTEN = "1" Then
                        M_RIYU.D0070 = strRECS(7)
                        M_RIYU.D0080 = strRECS(8)
                        M_RIYU.D0090 = strRECS(9)
                        M_RIYU.D0100 = strRECS(10)
                        M_RIYU.D0110 = strRECS(11)
                        M_RIYU.D0120 = strRECS(12)
                        M_RIYU.D0130 = strRECS(13)
                    End If
                    If mod70MPOSMST.M_RIYU_INS() = False Then
                        Call mod70MPOSMST.ROLLBACK_TRANS()
                        Exit Function
                    End If
                Next
                Call mod70MPOSMST.COMMIT_TRANS()
            End If

            Call mod20COMMON.TraceOut("理由マスタ　一括ダウンロード　完了", 0)
            b = True
        Catch ex As Exception
            Call mod20COMMON.TraceOut("理由マスタ　一括ダウンロード　失敗", 0)
            Call mod20COMMON.ERROR_MESSAGE("mod92MYSQL", "SVR_RIYU_GETALL", ex.Message)
            Call mod70MPOSMST.ROLLBACK_TRANS()
        End Try
        Return b
    End Function
    ''' <summary>
    ''' Replaces the local M_TENP table with the chain's stores in one transaction, using the same
    ''' field mapping for both layouts.
    ''' </summary>
    Public Function SVR_TENPO_GETALL() As Boolean
        Dim b As Boolean = False
        Dim strSQL As String
        Dim strRECS() As String
        Try
            Call mod20COMMON.TraceOut("店舗マスタ　一括ダウンロード　開始", 0)

            '店舗マスタの読み込み
            MySQL_MODE = "select"
            If M_CHAIN.CHADTEN = "0" Then
                MySQL_SQL = "select * from m_tenpo where tenchcd = " & M_CHAIN.CHACODE
            ElseIf M_CHAIN.CHADTEN = "1" Then
                MySQL_SQL = "select * from M_TENP where chain = " & M_CHAIN.CHACODE
            End If
            frm09IxneVikDB.ShowDialog()
            If MySQL_REC(MySQL_CNT - 1) = MySQL_OK Then
                Call mod70MPOSMST.BEGIN_TRANS()
                strSQL = "DELETE FROM M_TENP"
                Call mod20COMMON.TraceOut(strSQL, 0)
                MSTDB.Execute(strSQL)
                For W_CNT As Integer = 1 To MySQL_CNT - 2
                    strRECS = Split(MySQL_REC(W_CNT), "<>")
                    M_TENP.D0010 = strRECS(1)
                    M_TENP.D0020 = strRECS(2)
                    ' The reply order differs from the local layout: field 4 goes to D0030, field
                    ' 3 to D0040 and field 5 to D0050.
                    M_TENP.D0030 = strRECS(4)
                    If IsNumeric(strRECS(3)) Then
                        ' Numbers strictly between 10000 and 20000 are reduced by 10000, so
                        ' "10025" becomes 25, while 10000, 20000 and 9999 are kept as sent. A
                        ' numeric value outside the Integer range makes CInt throw, which rolls
                        ' back the whole refresh.
                        If CInt(strRECS(3)) > 10000 And CInt(strRECS(3)) < 20000 Then
                            M_TENP.D0040 = CInt(strRECS(3)) - 10000
                        Else
                            M_TENP.D0040 = strRECS(3)
                        End If
                    Else
                        ' Text that is not numeric is stored unchanged.
                        M_TENP.D0040 = strRECS(3)
                    End If
                    M_TENP.D0050 = strRECS(5)
                    If mod70MPOSMST.M_TENP_INS() = False Then
                        Call mod70MPOSMST.ROLLBACK_TRANS()
                        Exit Function
                    End If
                Next
                Call mod70MPOSMST.COMMIT_TRANS()
            End If
            Call mod20COMMON.TraceOut("店舗マスタ　一括ダウンロード　完了", 0)
            b = True
        Catch ex As Exception
            Call mod20COMMON.TraceOut("店舗マスタ　一括ダウンロード　失敗", 0)
            Call mod20COMMON.ERROR_MESSAGE("mod92MYSQL", "SVR_TENPO_GETALL", ex.Message)
            Call mod70MPOSMST.ROLLBACK_TRANS()
        End Try
        Return b
    End Function
    ''' <summary>
    ''' Replaces the local M_SIRE table with the chain's suppliers in one transaction; both layouts
    ''' map fields 1 to 8 onto the same eight columns.
    ''' </summary>
    Public Function SVR_SIIRE_GETALL() As Boolean
        Dim b As Boolean = False
        Dim strSQL As String
        Dim strRECS() As String
        Try
            Call mod20COMMON.TraceOut("仕入先マスタ　一括ダウンロード　開始", 0)

            '仕入先マスタの読み込み
            MySQL_MODE = "select"
            If M_CHAIN.CHADTEN = "0" Then
                MySQL_SQL = "select * from m_siire where sirchcd = " & M_CHAIN.CHACODE
            ElseIf M_CHAIN.CHADTEN = "1" Then
                MySQL_SQL = "select * from M_SIRE where chain = " & M_CHAIN.CHACODE
            End If
            frm09IxneVikDB.ShowDialog()
            If MySQL_REC(MySQL_CNT - 1) = MySQL_OK Then
                Call mod70MPOSMST.BEGIN_TRANS()
                strSQL = "DELETE FROM M_SIRE"
                Call mod20COMMON.TraceOut(strSQL, 0)
                MSTDB.Execute(strSQL)
                For W_CNT As Integer = 1 To MySQL_CNT - 2
                    strRECS = Split(MySQL_REC(W_CNT), "<>")
                    M_SIRE.D0010 = strRECS(1)
                    M_SIRE.D0020 = strRECS(2)
                    M_SIRE.D0030 = strRECS(3)
                    M_SIRE.D0031 = strRECS(4)
                    M_SIRE.D0032 = strRECS(5)
                    M_SIRE.D0040 = strRECS(6)
                    M_SIRE.D0041 = strRECS(7)
                    M_SIRE.D0042 = strRECS(8)
                    ' A failed insert rolls back the DELETE and returns False.
                    If mod70MPOSMST.M_SIRE_INS() = False Then
                        Call mod70MPOSMST.ROLLBACK_TRANS()
                        Exit Function
                    End If
                Next
                Call mod70MPOSMST.COMMIT_TRANS()
            End If
            Call mod20COMMON.TraceOut("仕入先マスタ　一括ダウンロード　完了", 0)
            b = True
        Catch ex As Exception
            Call mod20COMMON.TraceOut("仕入先マスタ　一括ダウンロード　失敗", 0)
            Call mod20COMMON.ERROR_MESSAGE("mod92MYSQL", "SVR_SIIRE_GETALL", ex.Message)
            Call mod70MPOSMST.ROLLBACK_TRANS()
        End Try
        Return b
    End Function
    ''' <summary>
    ''' Replaces the local M_SWAK table and, for the "1" layout, also updates M_BUMP; everything
    ''' runs in one transaction that is committed at the end.
    ''' </summary>
    Public Function SVR_SIWAKE_GETALL() As Boolean
        Dim b As Boolean = False
        Dim strSQL As String
        Dim strRECS() As String
        Try
            Call mod20COMMON.TraceOut("仕訳マスタ　一括ダウンロード　開始", 0)

            '仕訳マスタの読み込み
            MySQL_MODE = "select"
            If M_CHAIN.CHADTEN = "0" Then
                MySQL_SQL = "select * from m_siwake where swachcd = " & M_CHAIN.CHACODE
            ElseIf M_CHAIN.CHADTEN = "1" Then
                MySQL_SQL = "select * from M_SWAK where chain = " & M_CHAIN.CHACODE
            End If
            frm09IxneVikDB.ShowDialog()
            If MySQL_REC(MySQL_CNT - 1) = MySQL_OK Then
                Call mod70MPOSMST.BEGIN_TRANS()
                strSQL = "DELETE FROM M_SWAK"
                Call mod20COMMON.TraceOut(strSQL, 0)
                MSTDB.Execute(strSQL)
                For W_CNT As Integer = 1 To MySQL_CNT - 2
                    strRECS = Split(MySQL_REC(W_CNT), "<>")
                    ' Legacy rows map fields 1 to 14 onto D0010 to D0140. The "1" layout has 19
                    ' fields, including D0095, D0105, D0115, D0125 and D0150, so its indices shift
                    ' from D0095 onward.
                    If M_CHAIN.CHADTEN = "0" Then
                        M_SWAK.D0010 = strRECS(1)
                        M_SWAK.D0020 = strRECS(2)
                        M_SWAK.D0030 = strRECS(3)
                        M_SWAK.D0040 = strRECS(4)
                        M_SWAK.D0050 = strRECS(5)
                        M_SWAK.D0060 = strRECS(6)
                        M_SWAK.D0070 = strRECS(7)
                        M_SWAK.D0080 = strRECS(8)
                        M_SWAK.D0090 = strRECS(9)
                        M_SWAK.D0100 = strRECS(10)
                        M_SWAK.D0110 = strRECS(11)
                        M_SWAK.D0120 = strRECS(12)
                        M_SWAK.D0130 = strRECS(13)
                        M_SWAK.D0140 = strRECS(14)
                    ElseIf M_CHAIN.CHADTEN = "1" Then
                        M_SWAK.D0010 = strRECS(1)
                        M_SWAK.D0020 = strRECS(2)
                        M_SWAK.D0030 = strRECS(3)
                        M_SWAK.D0040 = strRECS(4)
                        M_SWAK.D0050 = strRECS(5)
                        M_SWAK.D0060 = strRECS(6)
                        M_SWAK.D0070 = strRECS(7)
                        M_SWAK.D0080 = strRECS(8)
                        M_SWAK.D0090 = strRECS(9)
                        M_SWAK.D0095 = strRECS(10)
                        M_SWAK.D0100 = strRECS(11)
                        M_SWAK.D0105 = strRECS(12)
                        M_SWAK.D0110 = strRECS(13)
                        M_SWAK.D0115 = strRECS(14)
                        M_SWAK.D0120 = strRECS(15)
                        M_SWAK.D0125 = strRECS(16)
                        M_SWAK.D0130 = strRECS(17)
                        M_SWAK.D0140 = strRECS(18)
                        M_SWAK.D0150 = strRECS(19)
                    End If
                    ' M_SWAK_INS is called without the module qualifier the other insert calls
                    ' use; a False return rolls back and returns False.
                    If M_SWAK_INS() = False Then
                        Call mod70MPOSMST.ROLLBACK_TRANS()
                        Exit Function
                    End If
                Next
                ' The M_BUMP pass runs before the commit, so a failure there also rolls back the
                ' M_SWAK rewrite. A status that is not OK on this second query only skips the
                ' pass, and M_SWAK is still committed.
                If M_CHAIN.CHADTEN = "1" Then
                    ' MySQL_MODE is not set again here; it still holds "select" from the first
                    ' query in this method.
                    MySQL_SQL = "select * from M_BUMP where chain = " & M_CHAIN.CHACODE
                    frm09IxneVikDB.ShowDialog()
                    If MySQL_REC(MySQL_CNT - 1) = MySQL_OK Then
                        For W_CNT As Integer = 1 To MySQL_CNT - 2
                            strRECS = Split(MySQL_REC(W_CNT), "<>")
                            M_BUMP.D0010 = strRECS(1)
                            M_BUMP.D0020 = strRECS(2)
                            M_BUMP.D0030 = strRECS(3)
                            M_BUMP.D0110 = strRECS(4)
                            M_BUMP.D0120 = strRECS(5)
                            M_BUMP.D0130 = strRECS(6)
                            M_BUMP.D0140 = strRECS(7)
                            ' Rows go through M_BUMP_UPD rather than a delete and insert, and this
                            ' method deletes nothing from M_BUMP.
                            If mod70MPOSMST.M_BUMP_UPD() = False Then
                                Call mod70MPOSMST.ROLLBACK_TRANS()
                                Exit Function
                            End If
                        Next
                    End If
                End If
                Call mod70MPOSMST.COMMIT_TRANS()
            End If
            Call mod20COMMON.TraceOut("仕訳マスタ　一括ダウンロード　完了", 0)
            b = True
        Catch ex As Exception
            Call mod20COMMON.TraceOut("仕訳マスタ　一括ダウンロード　失敗", 0)
            Call mod20COMMON.ERROR_MESSAGE("mod92MYSQL", "SVR_SIWAKE_GETALL", ex.Message)
            Call mod70MPOSMST.ROLLBACK_TRANS()
        End Try
        Return b
    End Function

    '店舗基本情報
    Public Function M_TENPO_GET(ByVal intTENCD As Integer) As Boolean
        ' Reads one store of the chain from m_tenpo into mod92MYSQL.M_TENPO. Returns True only
        ' when the status is OK and a data row exists, and uses the first row if several match.
        Dim b As Boolean = False
        Dim strRECS() As String
        Try
            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from m_tenpo"
            MySQL_SQL = MySQL_SQL & " where tenchcd = " & M_CHAIN.CHACODE
            ' intTENCD is an Integer, so it can be concatenated without quotes or validation.
            MySQL_SQL = MySQL_SQL & "   %a% tencode = " & intTENCD
            frm09IxneVikDB.ShowDialog()
            If MySQL_REC(MySQL_CNT - 1) <> MySQL_OK Then
                Exit Try
            End If
            If MySQL_CNT < 3 Then
                Exit Try
            End If
            ' Only fields 0 to 3 are read, starting at field 0 because it holds the chain code
            ' that goes to tenchcd.
            strRECS = Split(MySQL_REC(1), "<>")
            mod92MYSQL.M_TENPO.tenchcd = strRECS(0)
            mod92MYSQL.M_TENPO.tencode = strRECS(1)
            mod92MYSQL.M_TENPO.tenname = strRECS(2)
            mod92MYSQL.M_TENPO.tenuser = strRECS(3)
            b = True
        Catch ex As Exception
            Call mod20COMMON.ERROR_MESSAGE("mod92MYSQL", "M_TENPO_GET", ex.Message)
        End Try
        Return b
    End Function
End Module
