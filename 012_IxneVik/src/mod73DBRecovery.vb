' Brings the master and transaction database reached through MSTDB up to the table layout the
' program expects, and recomputes per-receipt sales figures for one business day. DATABASE_UPDATE
' runs a long fixed sequence of ALTER, CREATE, UPDATE, INSERT and DROP statements in order, each
' group in its own Try with an empty Catch, so a group that was already applied throws and is
' skipped and the procedure can be run again on a database at any stage. It takes its fallback
' date text from M_SYSF282_D0060. UREAGE_RECOVERY first collects the receipt keys for a date from
' D_URIF and then calls UREAGE_RECOVERY_RECEIPT for each one. That function rewrites the D_UMEI
' line amounts, the D_UTRI summary rows and the D_URIF totals. These methods share the MSTDB
' connection and module-level recordsets and records such as RS_D_URIF, D_URIF_TB and D_UMEI, so
' one method's calls overwrite what another has loaded.
Option Explicit On

Imports VB = Microsoft.VisualBasic

Module mod73DBRecovery
    '========================================================================================
    'MODULE NAME : mod73DBRecovery
    '********************************************************************************
    '   機能      : データベース関連
    '********************************************************************************

    '========================================================================================
    'FUNCTION : オンレジマスタ／取引データベースの更新
    '========================================================================================
    Public Sub DATABASE_UPDATE()
        '----------------------------------------------------------------------------------------
        '   変数定義
        '----------------------------------------------------------------------------------------
        Dim strSQL As String

        ' Holds the D_NIPO row count that decides whether D_NIPO is dropped and rebuilt or the new
        ' layout goes into D_NIP2 instead.
        Dim intKENSU As Integer

        ' Indexes M_TORI_TB during the D0030 backfill, from 0 to M_TORI_CNT - 1.
        Dim LOOP_CNT As Integer

        ' Reused scratch text: first the D_NIPO count query and its DDL, then the fallback D0100
        ' value returned by M_SYSF282_D0060.
        Dim strBUF As String

        '----------------------------------------------------------------------------------------
        '   処理開始
        '----------------------------------------------------------------------------------------
        Try
            ' Each step from here on, apart from one unguarded call, has its own Try with an empty
            ' Catch. A column or table that already exists makes its statement throw, the error is
            ' dropped, and the next step still runs. TEXT_KOMOKU supplies the column type text for
            ' the length it is given.
            MSTDB.Execute("ALTER TABLE D_IOSU ADD D0130 " & TEXT_KOMOKU(8))
        Catch ex As Exception
        End Try

        ' Statements that share one Try stop at the first failure. If M_RIYU already has D0070,
        ' the ALTERs for D0080 to D0100 are not attempted in that call, so a column that is new to
        ' this group is only added when the first ALTER also succeeds.
        Try
            MSTDB.Execute("ALTER TABLE M_RIYU ADD D0070 " & TEXT_KOMOKU(8))
            MSTDB.Execute("ALTER TABLE M_RIYU ADD D0080 " & TEXT_KOMOKU(50))
            MSTDB.Execute("ALTER TABLE M_RIYU ADD D0090 " & TEXT_KOMOKU(8))
            MSTDB.Execute("ALTER TABLE M_RIYU ADD D0100 " & TEXT_KOMOKU(50))
        Catch ex As Exception
        End Try


        Try
            ' Same pattern for M_TORI: the four columns are added together on the first run, and
            ' on any later run the first ALTER throws and the rest are skipped.
            MSTDB.Execute("ALTER TABLE M_TORI ADD D0110 " & TEXT_KOMOKU(8))
            MSTDB.Execute("ALTER TABLE M_TORI ADD D0120 " & TEXT_KOMOKU(50))
            MSTDB.Execute("ALTER TABLE M_TORI ADD D0130 " & TEXT_KOMOKU(8))
            MSTDB.Execute("ALTER TABLE M_TORI ADD D0140 " & TEXT_KOMOKU(50))
        Catch ex As Exception
        End Try


        Try
            MSTDB.Execute("ALTER TABLE M_BUMN ADD D0170 " & TEXT_KOMOKU(8))
            MSTDB.Execute("ALTER TABLE M_BUMN ADD D0180 " & TEXT_KOMOKU(50))
            MSTDB.Execute("ALTER TABLE M_BUMN ADD D0190 " & TEXT_KOMOKU(8))
            MSTDB.Execute("ALTER TABLE M_BUMN ADD D0200 " & TEXT_KOMOKU(50))
        Catch ex As Exception
        End Try


        Try
            ' A single one-character column, kept in its own Try so that its failure cannot block
            ' other groups.
            MSTDB.Execute("ALTER TABLE M_SSET ADD D0130 " & TEXT_KOMOKU(1))
        Catch ex As Exception
        End Try

        ' The column list is built by concatenation and run as one statement. TraceOut is reached
        ' only when the CREATE succeeds, because a throw jumps straight to the empty Catch.
        Try
            strSQL = ""
            strSQL = strSQL & "CREATE TABLE D_UMX2"
            strSQL = strSQL & "(D0010 " & TEXT_KOMOKU(8)
            strSQL = strSQL & ",D0020 INTEGER"
            strSQL = strSQL & ",D0025 INTEGER"
            strSQL = strSQL & ",D0030 INTEGER"
            strSQL = strSQL & ",D0040 INTEGER"
            strSQL = strSQL & ",D0050 INTEGER"
            strSQL = strSQL & ",D0060 INTEGER"
            strSQL = strSQL & ",D0070 " & TEXT_KOMOKU(1)
            strSQL = strSQL & ",D0080 " & TEXT_KOMOKU(1)
            strSQL = strSQL & ",D0090 " & TEXT_KOMOKU(1)
            strSQL = strSQL & ",D0100 INTEGER"
            strSQL = strSQL & ",D0110 INTEGER"
            strSQL = strSQL & ",D0120 INTEGER"
            strSQL = strSQL & ",D0130 " & TEXT_KOMOKU(1)
            strSQL = strSQL & ",D0140 " & TEXT_KOMOKU(255)
            strSQL = strSQL & ",D0150 INTEGER"
            strSQL = strSQL & ",D0160 INTEGER"
            strSQL = strSQL & ")"
            MSTDB.Execute(strSQL)
            TraceOut("CREATE TABLE D_UMX2", 0)
        Catch ex As Exception
        End Try

        Try
            ' Unguarded data fixes like this run on every call. Repeating it is harmless because
            ' it assigns a fixed value to the same rows, those with D0010 equal to 2, 6 or 7.
            MSTDB.Execute("UPDATE M_TORI SET D0080 = '2' WHERE D0010 = 2 OR D0010 = 6 OR D0010 = 7")
        Catch ex As Exception
        End Try

        Try
            ' Recomputes D0270 as D0080 times D0090 on every call, limited to one fixed D0010
            ' value and to rows whose D0060 is not blank. A NULL D0060 fails the <> '' test, so
            ' those rows keep their value.
            MSTDB.Execute("UPDATE D_UMEI SET D0270 = D0080*D0090 WHERE D0010 = '20200323' And D0060 <> ''")
        Catch ex As Exception
        End Try

        Try
            ' The ALTERs on D_SIPS and DM_RZPT share a Try, so DM_RZPT's two columns depend on
            ' D_SIPS.D7018 being new in the same call.
            MSTDB.Execute("ALTER TABLE D_SIPS  ADD D7018 INTEGER")
            MSTDB.Execute("ALTER TABLE DM_RZPT ADD D1216 INTEGER")
            MSTDB.Execute("ALTER TABLE DM_RZPT ADD D1226 INTEGER")
        Catch ex As Exception
        End Try

        '消費税対応
        Try
            ' D0170 is seeded from D0060, with 2 mapped to 1. For example, D0060 = 2 gives D0170 =
            ' 1 and D0060 = 3 gives 3. Both UPDATEs follow the ALTER in the same Try, so they run
            ' only in the call that first adds the column; later calls fail on the ALTER and leave
            ' edited D0170 values alone.
            MSTDB.Execute("ALTER TABLE D_UMEX ADD D0170 INTEGER")
            MSTDB.Execute("UPDATE D_UMEX SET D0170 = D0060")
            MSTDB.Execute("UPDATE D_UMEX SET D0170 = 1 WHERE D0060 = 2")
        Catch ex As Exception
        End Try

        Try
            ' Same seeding on D_UMX2. D_UMX2 is created earlier in this procedure without D0170,
            ' so on a fresh database the column is added and seeded in the same run.
            MSTDB.Execute("ALTER TABLE D_UMX2 ADD D0170 INTEGER")
            MSTDB.Execute("UPDATE D_UMX2 SET D0170 = D0060")
            MSTDB.Execute("UPDATE D_UMX2 SET D0170 = 1 WHERE D0060 = 2")
        Catch ex As Exception
        End Try

        Try
            ' Adds a 255-length text column to D_TIDO; the D0150 and D0160 columns for the same
            ' table come in a later step.
            MSTDB.Execute("ALTER TABLE D_TIDO ADD D0140 " & TEXT_KOMOKU(255))
        Catch ex As Exception
        End Try

        Try
            ' D0170 and D0180 are integers and D0175 and D0185 are 255-length text, all added in
            ' one group in this order.
            MSTDB.Execute("ALTER TABLE D_UREG ADD D0170 INTEGER")
            MSTDB.Execute("ALTER TABLE D_UREG ADD D0175 " & TEXT_KOMOKU(255))
            MSTDB.Execute("ALTER TABLE D_UREG ADD D0180 INTEGER")
            MSTDB.Execute("ALTER TABLE D_UREG ADD D0185 " & TEXT_KOMOKU(255))
        Catch ex As Exception
        End Try

        Try
            strSQL = ""
            ' An UPDATE with a joined SET over three column pairs. Although the join is LEFT, the
            ' WHERE test on D_SIPS.D5040 is not true for unmatched rows, whose D5040 is NULL. So
            ' only DM_RZPT rows that have a matching D_SIPS row with D5040 of 43 or 53 change, and
            ' then only if D0060 sorts above the literal string given.
            strSQL = strSQL & "UPDATE DM_RZPT LEFT JOIN D_SIPS ON (DM_RZPT.D0060 = D_SIPS.D2080) And (DM_RZPT.D0065 = D_SIPS.D2030) And (DM_RZPT.D0010 = D_SIPS.D1020)"
            strSQL = strSQL & "   SET DM_RZPT.D1210 = 43, DM_RZPT.D1250 = '440007810'"
            strSQL = strSQL & " WHERE DM_RZPT.D0060 > '20200400' AND (D_SIPS.D5040 = 43 OR D_SIPS.D5040 = 53)"
            MSTDB.Execute(strSQL)

            strSQL = ""
            ' The second pass handles D5040 values of 57 or 67 the same way. Both passes run on
            ' every call and write fixed values, so repeating them gives the same result.
            strSQL = strSQL & "UPDATE DM_RZPT LEFT JOIN D_SIPS ON (DM_RZPT.D0060 = D_SIPS.D2080) And (DM_RZPT.D0065 = D_SIPS.D2030) And (DM_RZPT.D0010 = D_SIPS.D1020)"
            strSQL = strSQL & "   SET DM_RZPT.D1210 = 57, DM_RZPT.D1250 = '440007910'"
            strSQL = strSQL & " WHERE DM_RZPT.D0060 > '20200400' AND (D_SIPS.D5040 = 57 OR D_SIPS.D5040 = 67)"
            MSTDB.Execute(strSQL)
        Catch ex As Exception
        End Try

        Try
            MSTDB.Execute("ALTER TABLE M_ITEM ADD D0240 INTEGER")
        Catch ex As Exception
        End Try

        Try
            ' The three new M_RIYU columns are separate from the group that added D0070 to D0100
            ' above, so this group succeeds or fails on its own.
            MSTDB.Execute("ALTER TABLE M_RIYU ADD D0110 " & TEXT_KOMOKU(1))
            MSTDB.Execute("ALTER TABLE M_RIYU ADD D0120 INTEGER")
            MSTDB.Execute("ALTER TABLE M_RIYU ADD D0130 " & TEXT_KOMOKU(1))
        Catch ex As Exception
        End Try

        Try
            ' W_NIPO and D_NIPO get the same flag column. If D_NIPO is later rebuilt, its new
            ' column list also contains D0220.
            MSTDB.Execute("ALTER TABLE W_NIPO ADD D0220 " & TEXT_KOMOKU(1))
            MSTDB.Execute("ALTER TABLE D_NIPO ADD D0220 " & TEXT_KOMOKU(1))
        Catch ex As Exception
        End Try

        Try
            ' Sets D0070 to '0' on the M_TORI row with D0010 = 1 on every call.
            MSTDB.Execute("UPDATE M_TORI SET D0070 = '0' WHERE D0010 = 1")
        Catch ex As Exception
        End Try

        Try
            ' D0090 and D0100 go into one Try, while D0110 below has its own, so D0110 can still
            ' be added where these two already exist.
            MSTDB.Execute("ALTER TABLE D_ZMEI ADD D0090 INTEGER")
            MSTDB.Execute("ALTER TABLE D_ZMEI ADD D0100 " & TEXT_KOMOKU(10))
        Catch ex As Exception
        End Try

        Try
            MSTDB.Execute("ALTER TABLE D_ZMEI ADD D0110 INTEGER")
        Catch ex As Exception
        End Try

        Try
            MSTDB.Execute("ALTER TABLE M_ITEM ADD D0250 INTEGER")
            MSTDB.Execute("ALTER TABLE M_ITEM ADD D0260 INTEGER")
        Catch ex As Exception
        End Try

        Try
            ' D1270 and D1280 are added together; D1290 has its own Try below for the same reason
            ' as on D_ZMEI.
            MSTDB.Execute("ALTER TABLE D_UMEI ADD D1270 " & TEXT_KOMOKU(8))
            MSTDB.Execute("ALTER TABLE D_UMEI ADD D1280 INTEGER")
        Catch ex As Exception
        End Try
        Try
            MSTDB.Execute("ALTER TABLE D_UMEI ADD D1290 INTEGER")
        Catch ex As Exception
        End Try

        Try
            ' Inserts an M_TORI row with D0010 = 50 and fixed values on every call. A later step
            ' deletes D0010 = 50 again when the ALTER ahead of it succeeds.
            MSTDB.Execute("INSERT INTO M_TORI(D0010,D0020,D0030,D0035,D0040,D0050,D0060,D0070,D0080,D0090,D0100) VALUES (50, 'ｵﾝﾗｲﾝ決済', 0, 0, '0', '1', '0', '1', '0', 0, '000')")
        Catch ex As Exception
        End Try

        Try
            ' Changes the type of D0050 in place. If existing values cannot take the new type, the
            ' statement throws and the column stays as it was.
            MSTDB.Execute("ALTER TABLE M_PSET ALTER COLUMN D0050 " & TEXT_KOMOKU(16))
        Catch ex As Exception
        End Try

        Try
            ' D_OLKN is keyed on D0010 alone; the three extra columns are added in the next step,
            ' so a fresh database gets them in the same run.
            strSQL = ""
            strSQL = strSQL & "CREATE TABLE D_OLKN"
            strSQL = strSQL & "(D0010 INTEGER"
            strSQL = strSQL & ",D0020 " & TEXT_KOMOKU(50)
            strSQL = strSQL & ",D0030 " & TEXT_KOMOKU(50)
            strSQL = strSQL & ",D0040 " & TEXT_KOMOKU(50)
            strSQL = strSQL & ",D0050 " & TEXT_KOMOKU(15)
            strSQL = strSQL & ",D0060 " & TEXT_KOMOKU(1)
            strSQL = strSQL & ",D0070 " & TEXT_KOMOKU(20)
            strSQL = strSQL & ",D0080 " & TEXT_KOMOKU(1)
            strSQL = strSQL & ",D0090 " & TEXT_KOMOKU(10)
            strSQL = strSQL & ",D0100 " & TEXT_KOMOKU(10)
            strSQL = strSQL & ",D0110 " & TEXT_KOMOKU(10)
            strSQL = strSQL & ",D0120 " & TEXT_KOMOKU(30)
            strSQL = strSQL & ",primary key(D0010)"
            strSQL = strSQL & ")"
            MSTDB.Execute(strSQL)
            TraceOut("CREATE TABLE D_ONKN", 0)
        Catch ex As Exception
        End Try

        Try
            MSTDB.Execute("ALTER TABLE D_OLKN ADD D0032 " & TEXT_KOMOKU(10))
            MSTDB.Execute("ALTER TABLE D_OLKN ADD D0034 " & TEXT_KOMOKU(50))
            MSTDB.Execute("ALTER TABLE D_OLKN ADD D0036 " & TEXT_KOMOKU(50))
        Catch ex As Exception
        End Try

        Try
            strSQL = ""
            ' D_OLSE is keyed on D0010, D0020 and D0030. It is dropped again later in this
            ' procedure.
            strSQL = strSQL & "CREATE TABLE D_OLSE"
            strSQL = strSQL & "(D0010 " & TEXT_KOMOKU(10)
            strSQL = strSQL & ",D0020 INTEGER"
            strSQL = strSQL & ",D0030 INTEGER"
            strSQL = strSQL & ",D0040 INTEGER"
            strSQL = strSQL & ",D0050 INTEGER"
            strSQL = strSQL & ",D0060 " & TEXT_KOMOKU(20)
            strSQL = strSQL & ",D0070 " & TEXT_KOMOKU(1)
            strSQL = strSQL & ",D0080 " & TEXT_KOMOKU(20)
            strSQL = strSQL & ",D0090 " & TEXT_KOMOKU(1)
            strSQL = strSQL & ",D0100 " & TEXT_KOMOKU(10)
            strSQL = strSQL & ",D0110 " & TEXT_KOMOKU(10)
            strSQL = strSQL & ",D0120 " & TEXT_KOMOKU(30)
            strSQL = strSQL & ",primary key(D0010, D0020, D0030)"
            strSQL = strSQL & ")"
            MSTDB.Execute(strSQL)
            TraceOut("CREATE TABLE D_ONSE", 0)
        Catch ex As Exception
        End Try

        Try
            ' Normalises M_SSET.D0120 so that every non-NULL value other than '1' becomes '0'.
            ' NULL values fail the <> comparison and stay NULL.
            MSTDB.Execute("UPDATE M_SSET SET D0120 = '0' WHERE D0120<>'1'")
        Catch ex As Exception
        End Try

        Try
            strSQL = ""
            ' D_KAKE uses a four-column composite key. Its D0060 text column is added by a
            ' separate ALTER further down.
            strSQL = strSQL & "CREATE TABLE D_KAKE"
            strSQL = strSQL & "(D0010 " & TEXT_KOMOKU(8)
            strSQL = strSQL & ",D0020 " & TEXT_KOMOKU(1)
            strSQL = strSQL & ",D0030 INTEGER"
            strSQL = strSQL & ",D0040 INTEGER"
            strSQL = strSQL & ",D0050 INTEGER"
            strSQL = strSQL & ",PRIMARY KEY "
            strSQL = strSQL & "(D0010, D0020, D0030, D0040"
            strSQL = strSQL & ")"
            strSQL = strSQL & ")"
            MSTDB.Execute(strSQL)
        Catch ex As Exception
        End Try

        Try
            MSTDB.Execute("ALTER TABLE DM_RZPT ADD D1280 " & TEXT_KOMOKU(1))
        Catch ex As Exception
        End Try

        Try
            MSTDB.Execute("ALTER TABLE D_TIDO ADD D0150 " & TEXT_KOMOKU(1))
            MSTDB.Execute("ALTER TABLE D_TIDO ADD D0160 INTEGER")
        Catch ex As Exception
        End Try

        Try
            MSTDB.Execute("ALTER TABLE D_KAKE ADD D0060 " & TEXT_KOMOKU(200))
        Catch ex As Exception
        End Try

        Try
            ' This column has a Japanese-text name instead of the Dnnnn pattern used elsewhere;
            ' any SQL that reads it must use the same name.
            MSTDB.Execute("ALTER TABLE D_KARI ADD 摘要２ " & TEXT_KOMOKU(200))
        Catch ex As Exception
        End Try

        Try
            MSTDB.Execute("ALTER TABLE D_SIPS  ADD D1120 " & TEXT_KOMOKU(40))
        Catch ex As Exception
        End Try

        Try
            MSTDB.Execute("ALTER TABLE DM_KNJA ADD D0240 " & TEXT_KOMOKU(40))
        Catch ex As Exception
        End Try
        Try
            MSTDB.Execute("ALTER TABLE DM_KNJA ADD D0250 " & TEXT_KOMOKU(40))
        Catch ex As Exception
        End Try
        Try
            MSTDB.Execute("ALTER TABLE DM_KNJA ADD D0260 " & TEXT_KOMOKU(1))
        Catch ex As Exception
        End Try
        Try
            MSTDB.Execute("ALTER TABLE D_URE2 ADD D0140 " & TEXT_KOMOKU(1))
        Catch ex As Exception
        End Try
        Try
            MSTDB.Execute("ALTER TABLE DM_KNJA ADD D0270 " & TEXT_KOMOKU(10))
            ' The default end value is written only in the call that first adds D0270, because the
            ' UPDATE follows the ALTER in one Try. Later steps replace that value and also fill
            ' blank and NULL cases.
            MSTDB.Execute("UPDATE DM_KNJA SET D0270 = '2099/12/31' WHERE D0120 <> 0 AND D0270 IS NULL")
        Catch ex As Exception
        End Try

        Try
            ' D_OLSE is created earlier in this same procedure and dropped here. In any call where
            ' that CREATE succeeds, the table is gone by the time the procedure ends, and D_OLSK
            ' below carries the newer layout.
            MSTDB.Execute("DROP TABLE D_OLSE")
        Catch ex As Exception
        End Try

        Try
            strSQL = ""
            ' D_OLSK has the same three-column key as D_OLSE but more columns. Its TraceOut runs
            ' only after the CREATE succeeds.
            strSQL = strSQL & "CREATE TABLE D_OLSK"
            strSQL = strSQL & "(D0010 " & TEXT_KOMOKU(8)
            strSQL = strSQL & ",D0020 INTEGER"
            strSQL = strSQL & ",D0030 INTEGER"
            strSQL = strSQL & ",D0040 INTEGER"
            strSQL = strSQL & ",D0050 INTEGER"
            strSQL = strSQL & ",D0060 " & TEXT_KOMOKU(40)
            strSQL = strSQL & ",D0070 " & TEXT_KOMOKU(20)
            strSQL = strSQL & ",D0080 " & TEXT_KOMOKU(1)
            strSQL = strSQL & ",D0090 " & TEXT_KOMOKU(20)
            strSQL = strSQL & ",D0100 " & TEXT_KOMOKU(1)
            strSQL = strSQL & ",D0110 " & TEXT_KOMOKU(10)
            strSQL = strSQL & ",D0120 " & TEXT_KOMOKU(30)
            strSQL = strSQL & ",D0130 " & TEXT_KOMOKU(20)
            strSQL = strSQL & ",D0140 " & TEXT_KOMOKU(40)
            strSQL = strSQL & ",D0150 " & TEXT_KOMOKU(1)
            strSQL = strSQL & ",D0160 " & TEXT_KOMOKU(1)
            strSQL = strSQL & ",D0170 " & TEXT_KOMOKU(1)
            strSQL = strSQL & ",D0180 " & TEXT_KOMOKU(20)
            strSQL = strSQL & ",primary key(D0010, D0020, D0030)"
            strSQL = strSQL & ")"
            MSTDB.Execute(strSQL)
            TraceOut("CREATE TABLE D_ONSK", 0)

        Catch ex As Exception
        End Try

        Try
            strSQL = ""
            ' D_TBAN is keyed on D0010 alone, and all of its other columns except D0020 are
            ' integers.
            strSQL = strSQL & "CREATE TABLE D_TBAN "
            strSQL = strSQL & "(D0010 INTEGER"
            strSQL = strSQL & ",D0020 " & TEXT_KOMOKU(16) '16:数値 17:英数 20:文字
            strSQL = strSQL & ",D0030 INTEGER"
            strSQL = strSQL & ",D0040 INTEGER"
            strSQL = strSQL & ",D0050 INTEGER"
            strSQL = strSQL & ",D0060 INTEGER"
            strSQL = strSQL & ",D0070 INTEGER"
            strSQL = strSQL & ",D0080 INTEGER"
            strSQL = strSQL & ",D0090 INTEGER"
            strSQL = strSQL & ",D0100 INTEGER"
            strSQL = strSQL & ",PRIMARY KEY (D0010)"
            strSQL = strSQL & ")"
            MSTDB.Execute(strSQL)
            TraceOut("CREATE TABLE D_TBAN", 0)
        Catch ex As Exception
        End Try

        Try
            ' D0100 is already in the CREATE above, so on a database where this procedure created
            ' D_TBAN, this ALTER throws and is ignored.
            MSTDB.Execute("ALTER TABLE D_TBAN ADD D0100 INTEGER")
        Catch ex As Exception
        End Try

        Try
            MSTDB.Execute("ALTER TABLE D_UREG ADD D0190 " & TEXT_KOMOKU(1))
            MSTDB.Execute("ALTER TABLE D_UREG ADD D0195 " & TEXT_KOMOKU(1))
            ' Every row gets '0' in both new flags, but only in the call that adds the columns.
            ' The types of these two columns are changed later by an ALTER COLUMN step.
            MSTDB.Execute("UPDATE D_UREG SET D_UREG.D0190 = '0'")
            MSTDB.Execute("UPDATE D_UREG SET D_UREG.D0195 = '0'")
        Catch ex As Exception
        End Try

        Try
            MSTDB.Execute("ALTER TABLE DM_KNJA ADD D0280 INTEGER")
        Catch ex As Exception
        End Try


        Try
            ' D0090 and D0100 are added as a pair; D0110 comes in its own later step.
            MSTDB.Execute("ALTER TABLE D_KAIM ADD D0090 " & TEXT_KOMOKU(8))
            MSTDB.Execute("ALTER TABLE D_KAIM ADD D0100 " & TEXT_KOMOKU(8))
        Catch ex As Exception
        End Try


        Try
            ' Six columns are added in one group. If D0290 already exists, none of the others are
            ' attempted in that call.
            MSTDB.Execute("ALTER TABLE DM_KNJA ADD D0290 " & TEXT_KOMOKU(1))
            MSTDB.Execute("ALTER TABLE DM_KNJA ADD D0300 " & TEXT_KOMOKU(4))
            MSTDB.Execute("ALTER TABLE DM_KNJA ADD D0310 " & TEXT_KOMOKU(5))
            MSTDB.Execute("ALTER TABLE DM_KNJA ADD D0320 " & TEXT_KOMOKU(1))
            MSTDB.Execute("ALTER TABLE DM_KNJA ADD D0330 " & TEXT_KOMOKU(7))
            MSTDB.Execute("ALTER TABLE DM_KNJA ADD D0340 " & TEXT_KOMOKU(30))
        Catch ex As Exception
        End Try

        '銀行コード
        Try
            strSQL = ""
            ' M_BANK is keyed on D0010. M_BSTN below is keyed on D0010 plus D0020, so branch rows
            ' hang off the bank number.
            strSQL = strSQL & "CREATE TABLE M_BANK"
            strSQL = strSQL & "(D0010 INTEGER"
            strSQL = strSQL & ",D0020 " & TEXT_KOMOKU(15)
            strSQL = strSQL & ",PRIMARY KEY (D0010)"
            strSQL = strSQL & ")"
            MSTDB.Execute(strSQL)
        Catch ex As Exception
        End Try

        '支店コード
        Try
            strSQL = ""
            strSQL = strSQL & "CREATE TABLE M_BSTN"
            strSQL = strSQL & "(D0010 INTEGER"
            strSQL = strSQL & ",D0020 INTEGER"
            strSQL = strSQL & ",D0030 " & TEXT_KOMOKU(15)
            strSQL = strSQL & ",PRIMARY KEY (D0010, D0020)"
            strSQL = strSQL & ")"
            MSTDB.Execute(strSQL)
        Catch ex As Exception
        End Try

        Try
            ' Extends both new tables. On a fresh database they were created just above, so both
            ' ALTERs succeed in the same run.
            MSTDB.Execute("ALTER TABLE M_BANK ADD D0030 " & TEXT_KOMOKU(20))
            MSTDB.Execute("ALTER TABLE M_BSTN ADD D0040 " & TEXT_KOMOKU(20))
        Catch ex As Exception
        End Try

        Try
            strSQL = ""
            strSQL = strSQL & "CREATE TABLE D_KAIG"
            strSQL = strSQL & "(D0010 " & TEXT_KOMOKU(8)
            strSQL = strSQL & ",D0020 INTEGER"
            strSQL = strSQL & ",D0030 INTEGER"
            strSQL = strSQL & ",D0040 INTEGER"
            strSQL = strSQL & ",D0050 " & TEXT_KOMOKU(8)
            strSQL = strSQL & ",D0060 " & TEXT_KOMOKU(1)
            strSQL = strSQL & ",D0070 " & TEXT_KOMOKU(15)
            strSQL = strSQL & ",D0080 INTEGER"
            strSQL = strSQL & ",D0090 INTEGER"
            strSQL = strSQL & ",PRIMARY KEY (D0010, D0020, D0030, D0040)"
            strSQL = strSQL & ")"
            MSTDB.Execute(strSQL)
        Catch ex As Exception
        End Try

        Try
            strSQL = ""
            strSQL = strSQL & "UPDATE D_UMEI"
            ' The same substring step is written in two SQL dialects, SUBSTRING for SQL Server and
            ' Mid otherwise. Both take three characters starting at position 4 of D1020. For
            ' example, D1020 = 999045 gives "045", stored in D1010 as 45.
            If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
                strSQL = strSQL & " SET D1010 = SUBSTRING(D1020,4,3)"
            Else
                strSQL = strSQL & " SET D1010 = Mid(D1020,4,3)"
            End If
            ' Only rows with D1020 strictly between 999000 and 999999 are touched, and only where
            ' D0030 is not 88888, D1000 is blank and D1010 is still 0. The D1010 = 0 test means
            ' rerunning does not overwrite a value that is already set.
            strSQL = strSQL & " WHERE D0030 <> 88888"
            strSQL = strSQL & "   AND D1000 = ''"
            strSQL = strSQL & "   AND D1010 =  0"
            strSQL = strSQL & "   AND D1020 >  999000"
            strSQL = strSQL & "   AND D1020 <  999999"
            MSTDB.Execute(strSQL)
        Catch ex As Exception
        End Try

        Try
            strSQL = ""
            ' Copies D1030 into D1130 where D1010 is set and D1130 is still blank. Filled D1130
            ' values are left alone, and NULL D1130 values do not match = ''.
            strSQL = strSQL & "UPDATE D_UMEI SET D1130 = D1030"
            strSQL = strSQL & " WHERE D1010 <> 0 AND D1030 <> '' AND D1130 = ''"
            MSTDB.Execute(strSQL)
        Catch ex As Exception
        End Try

        Try
            ' The two master columns and the matching D_UMEI column change together. If the first
            ' ALTER throws, the other two are not attempted in that call.
            MSTDB.Execute("ALTER TABLE M_KIK2 ALTER COLUMN D0010 " & TEXT_KOMOKU(10))
            MSTDB.Execute("ALTER TABLE M_KIK1 ALTER COLUMN D0010 " & TEXT_KOMOKU(10))
            MSTDB.Execute("ALTER TABLE D_UMEI ALTER COLUMN D0140 " & TEXT_KOMOKU(10))
        Catch ex As Exception
        End Try

        Try
            ' Same paired change for the M_MIX tables and D_UMEI.D0190.
            MSTDB.Execute("ALTER TABLE M_MIX2 ALTER COLUMN D0010 " & TEXT_KOMOKU(5))
            MSTDB.Execute("ALTER TABLE M_MIX1 ALTER COLUMN D0010 " & TEXT_KOMOKU(5))
            MSTDB.Execute("ALTER TABLE D_UMEI ALTER COLUMN D0190 " & TEXT_KOMOKU(5))
        Catch ex As Exception
        End Try

        Try
            MSTDB.Execute("ALTER TABLE M_KIK2 ADD D0015 " & TEXT_KOMOKU(1))
        Catch ex As Exception
        End Try

        Try
            ' Inserts a second fixed M_TORI row with D0010 = 20, built the same way as the row
            ' with D0010 = 50, on every call.
            MSTDB.Execute("INSERT INTO M_TORI(D0010,D0020,D0030,D0035,D0040,D0050,D0060,D0070,D0080,D0090,D0100) VALUES (20, '口座引落', 0, 0, '0', '1', '0', '1', '0', 0, '000')")
        Catch ex As Exception
        End Try

        Try
            MSTDB.Execute("ALTER TABLE D_KAIM ADD D0110 INTEGER")
        Catch ex As Exception
        End Try

        Try
            ' Two statements are needed because D0270 = '' never matches NULL. Together they give
            ' every DM_KNJA row with D0120 above 0 and no end value the same end value.
            MSTDB.Execute("UPDATE DM_KNJA SET D0270 = '2999/12/31' WHERE D0120 > 0 AND D0270 Is Null")
            MSTDB.Execute("UPDATE DM_KNJA SET D0270 = '2999/12/31' WHERE D0120 > 0 AND D0270 = ''")
        Catch ex As Exception
        End Try

        Try
            ' Rewrites the value written by the earlier DM_KNJA step to the value used in the two
            ' statements above, so old and new rows end up the same.
            MSTDB.Execute("UPDATE DM_KNJA SET D0270 = '2999/12/31' WHERE D0270 = '2099/12/31'")
        Catch ex As Exception
        End Try

        Try
            ' Clears D0230 and D0250 on every call where D0110 is '0' and D0230 is nonzero.
            MSTDB.Execute("UPDATE D_UMEI SET D0230 = 0, D0250 = 0 WHERE D0110 = '0' AND D0230 <> 0")
        Catch ex As Exception
        End Try

        Try
            MSTDB.Execute("ALTER TABLE D_SIPS ADD D2250 " & TEXT_KOMOKU(40))
        Catch ex As Exception
        End Try

        Try
            strSQL = ""
            strSQL = strSQL & "CREATE TABLE M_PMST"
            strSQL = strSQL & "(D0010 " & TEXT_KOMOKU(20)
            strSQL = strSQL & ",D0020 " & TEXT_KOMOKU(40)
            strSQL = strSQL & ",D0030 " & TEXT_KOMOKU(40)
            strSQL = strSQL & ",D0040 " & TEXT_KOMOKU(1)
            strSQL = strSQL & ",D0050 " & TEXT_KOMOKU(10)
            strSQL = strSQL & ",D0060 " & TEXT_KOMOKU(12)
            strSQL = strSQL & ",D0070 " & TEXT_KOMOKU(8)
            strSQL = strSQL & ",D0080 " & TEXT_KOMOKU(40)
            strSQL = strSQL & ",D0090 " & TEXT_KOMOKU(40)
            strSQL = strSQL & ",D0100 " & TEXT_KOMOKU(13)
            strSQL = strSQL & ",D0110 " & TEXT_KOMOKU(1)
            strSQL = strSQL & ",D0120 INTEGER"
            strSQL = strSQL & ",D0130 " & TEXT_KOMOKU(8)
            strSQL = strSQL & ",PRIMARY KEY "
            strSQL = strSQL & "(D0010"
            strSQL = strSQL & ")"
            strSQL = strSQL & ")"
            MSTDB.Execute(strSQL)
        Catch ex As Exception
        End Try

        Try
            MSTDB.Execute("ALTER TABLE M_IKKN ALTER COLUMN D0020 " & TEXT_KOMOKU(100))
        Catch ex As Exception
        End Try

        Try
            ' The ALTER leads this Try, so the delete and the backfill run only in calls where it
            ' succeeds. The delete removes the row with D0010 = 50 that an earlier step inserts.
            MSTDB.Execute("ALTER TABLE M_TORI ALTER COLUMN D0030 " & TEXT_KOMOKU(10))
            MSTDB.Execute("DELETE FROM M_TORI WHERE D0010=50")
            ' M_TORI_GETALL must return True before the loop runs. The loop then reads M_TORI_CNT
            ' entries of M_TORI_TB. Rows whose D0030 has a LenB below 2 get D0030 = MidB(D0020, 1,
            ' 6) both in the array and in the table, and the UPDATE is keyed by D0010.
            If M_TORI_GETALL() = True Then
                For LOOP_CNT = 0 To M_TORI_CNT - 1 Step 1
                    If LenB(M_TORI_TB(LOOP_CNT).D0030) < 2 Then
                        M_TORI_TB(LOOP_CNT).D0030 = MidB(M_TORI_TB(LOOP_CNT).D0020, 1, 6)
                        MSTDB.Execute("UPDATE M_TORI SET M_TORI.D0030 = '" & M_TORI_TB(LOOP_CNT).D0030 & "' WHERE D0010 = " & CStr(M_TORI_TB(LOOP_CNT).D0010))
                    End If
                Next LOOP_CNT
            End If
        Catch ex As Exception
        End Try

        Try
            MSTDB.Execute("ALTER TABLE M_YSAN ADD D0150 INTEGER")
            MSTDB.Execute("ALTER TABLE M_YSAN ADD D0160 INTEGER")
            MSTDB.Execute("ALTER TABLE M_YSAN ADD D0170 INTEGER")
        Catch ex As Exception
        End Try

        Try
            ' Deletes every M_YSAN row whose D0010 is below the fixed threshold, on every call.
            MSTDB.Execute("DELETE FROM M_YSAN WHERE D0010 < 2019")
        Catch ex As Exception
        End Try

        Try
            strSQL = ""
            strSQL = strSQL & "CREATE TABLE M_BSKB"
            strSQL = strSQL & "(D0010 INTEGER"
            strSQL = strSQL & ",D0020 " & TEXT_KOMOKU(40)
            strSQL = strSQL & ",PRIMARY KEY (D0010)"
            strSQL = strSQL & ")"
            MSTDB.Execute(strSQL)
        Catch ex As Exception
        End Try

        Try
            MSTDB.Execute("ALTER TABLE M_BUMN ADD D0150 INTEGER")
            MSTDB.Execute("ALTER TABLE M_BUMN ADD D0160 INTEGER")
        Catch ex As Exception
        End Try

        Try
            MSTDB.Execute("ALTER TABLE D_UMEI ADD D1300 INTEGER")
            ' Zeroes D1290 and D1300 on every D_UMEI row, but only in the call that adds D1300.
            MSTDB.Execute("UPDATE D_UMEI SET D1290 = 0, D1300 = 0")
        Catch ex As Exception
        End Try

        ' This call is not inside a Try. An exception from it ends DATABASE_UPDATE, and the
        ' remaining steps do not run in that call.
        URIKAKE_NOHINSYO_UPDATE()
        Try
            MSTDB.Execute("ALTER TABLE D_SIRE ADD D0180 " & TEXT_KOMOKU(255))
        Catch ex As Exception
        End Try

        Try
            ' M_PMST columns are added in two separate groups, so D0160 and D0170 do not depend on
            ' D0140 being new.
            MSTDB.Execute("ALTER TABLE M_PMST ADD D0140 " & TEXT_KOMOKU(10))
            MSTDB.Execute("ALTER TABLE M_PMST ADD D0150 " & TEXT_KOMOKU(10))
        Catch ex As Exception
        End Try

        Try
            MSTDB.Execute("ALTER TABLE M_PMST ADD D0160 " & TEXT_KOMOKU(16))
            MSTDB.Execute("ALTER TABLE M_PMST ADD D0170 " & TEXT_KOMOKU(1))
        Catch ex As Exception
        End Try

        Try
            MSTDB.Execute("ALTER TABLE D_ZMEI ADD D0120 " & TEXT_KOMOKU(8))
        Catch ex As Exception
        End Try

        Try
            strSQL = ""
            ' Table creation and seeding share one Try, so the seven rows are inserted only in the
            ' call that creates M_BUMP, and later calls do not insert them again. The seeded D0020
            ' keys are '1' to '5', '7' and 'A'.
            strSQL = strSQL & "CREATE TABLE M_BUMP"
            strSQL = strSQL & "(D0010 INTEGER"
            strSQL = strSQL & ",D0020 " & TEXT_KOMOKU(1)
            strSQL = strSQL & ",D0110 " & TEXT_KOMOKU(8)
            strSQL = strSQL & ",D0120 " & TEXT_KOMOKU(50)
            strSQL = strSQL & ",D0130 " & TEXT_KOMOKU(8)
            strSQL = strSQL & ",D0140 " & TEXT_KOMOKU(50)
            strSQL = strSQL & ",PRIMARY KEY (D0010, D0020)"
            strSQL = strSQL & ")"
            MSTDB.Execute(strSQL)
            MSTDB.Execute("INSERT INTO M_BUMP(D0010, D0020, D0110, D0120, D0130, D0140) VALUES (1,'1','','','','')")
            MSTDB.Execute("INSERT INTO M_BUMP(D0010, D0020, D0110, D0120, D0130, D0140) VALUES (1,'2','','','','')")
            MSTDB.Execute("INSERT INTO M_BUMP(D0010, D0020, D0110, D0120, D0130, D0140) VALUES (1,'3','','','','')")
            MSTDB.Execute("INSERT INTO M_BUMP(D0010, D0020, D0110, D0120, D0130, D0140) VALUES (1,'4','','','','')")
            MSTDB.Execute("INSERT INTO M_BUMP(D0010, D0020, D0110, D0120, D0130, D0140) VALUES (1,'5','','','','')")
            MSTDB.Execute("INSERT INTO M_BUMP(D0010, D0020, D0110, D0120, D0130, D0140) VALUES (1,'7','','','','')")
            MSTDB.Execute("INSERT INTO M_BUMP(D0010, D0020, D0110, D0120, D0130, D0140) VALUES (1,'A','','','','')")
        Catch ex As Exception
        End Try

        Try
            MSTDB.Execute("ALTER TABLE D_UMEI ALTER COLUMN D1250 " & TEXT_KOMOKU(3))
        Catch ex As Exception
        End Try

        Try
            MSTDB.Execute("ALTER TABLE DM_KNJA ADD D0350 " & TEXT_KOMOKU(100))
        Catch ex As Exception
        End Try

        Try
            MSTDB.Execute("ALTER TABLE D_IOSU ADD D0140 " & TEXT_KOMOKU(100))
        Catch ex As Exception
        End Try

        Try
            ' D0260 was added earlier as INTEGER and is changed here to text of length 40;
            ' existing numbers must convert or the ALTER throws.
            MSTDB.Execute("ALTER TABLE M_ITEM ALTER COLUMN D0260 " & TEXT_KOMOKU(40))
        Catch ex As Exception
        End Try

        Try
            strSQL = ""
            ' D_JBAI uses a three-part key (D0010, D0020, D0025); D_JBSK and D_JBST below are
            ' keyed on D0010 alone.
            strSQL = strSQL & "CREATE TABLE D_JBAI"
            strSQL = strSQL & "(D0010 " & TEXT_KOMOKU(10)
            strSQL = strSQL & ",D0020 INTEGER"
            strSQL = strSQL & ",D0025 INTEGER"
            strSQL = strSQL & ",D0030 INTEGER"
            strSQL = strSQL & ",D0040 INTEGER"
            strSQL = strSQL & ",D0050 INTEGER"
            strSQL = strSQL & ",D0060 " & TEXT_KOMOKU(10)
            strSQL = strSQL & ",PRIMARY KEY "
            strSQL = strSQL & "(D0010, D0020, D0025"
            strSQL = strSQL & ")"
            strSQL = strSQL & ")"
            MSTDB.Execute(strSQL)
        Catch ex As Exception
        End Try

        Try
            strSQL = ""
            strSQL = strSQL & "CREATE TABLE D_JBSK"
            strSQL = strSQL & "(D0010 INTEGER"
            strSQL = strSQL & ",D0020 " & TEXT_KOMOKU(40)
            strSQL = strSQL & ",D0030 " & TEXT_KOMOKU(8)
            strSQL = strSQL & ",D0040 " & TEXT_KOMOKU(40)
            strSQL = strSQL & ",PRIMARY KEY "
            strSQL = strSQL & "(D0010"
            strSQL = strSQL & ")"
            strSQL = strSQL & ")"
            MSTDB.Execute(strSQL)
        Catch ex As Exception
        End Try

        Try
            strSQL = ""
            strSQL = strSQL & "CREATE TABLE D_JBST"
            strSQL = strSQL & "(D0010 INTEGER"
            strSQL = strSQL & ",D0020 INTEGER"
            strSQL = strSQL & ",D0030 " & TEXT_KOMOKU(40)
            strSQL = strSQL & ",PRIMARY KEY "
            strSQL = strSQL & "(D0010"
            strSQL = strSQL & ")"
            strSQL = strSQL & ")"
            MSTDB.Execute(strSQL)
        Catch ex As Exception
        End Try


        Try
            MSTDB.Execute("ALTER TABLE DM_RZPT ADD D1290 INTEGER")
        Catch ex As Exception
        End Try

        '消費税対応
        Try
            MSTDB.Execute("ALTER TABLE D_URIF ADD D1070 INTEGER")
        Catch ex As Exception
        End Try

        Try
            ' D0190 was added as one-character text and filled with '0', and here it becomes
            ' INTEGER. D0195 goes from one character to 255. If the first ALTER throws, the second
            ' is not attempted.
            MSTDB.Execute("ALTER TABLE D_UREG ALTER COLUMN D0190 INTEGER")
            MSTDB.Execute("ALTER TABLE D_UREG ALTER COLUMN D0195 " & TEXT_KOMOKU(255))
        Catch ex As Exception
        End Try

        Try
            strSQL = ""
            ' D_KAIN is keyed on D0010 plus D0020, a text pair.
            strSQL = strSQL & "CREATE TABLE D_KAIN"
            strSQL = strSQL & "(D0010 " & TEXT_KOMOKU(8)
            strSQL = strSQL & ",D0020 " & TEXT_KOMOKU(50)
            strSQL = strSQL & ",D0030 INTEGER"
            strSQL = strSQL & ",D0040 " & TEXT_KOMOKU(1)
            strSQL = strSQL & ",D0050 " & TEXT_KOMOKU(8)
            strSQL = strSQL & ",D0060 INTEGER"
            strSQL = strSQL & ",D0070 " & TEXT_KOMOKU(1)
            strSQL = strSQL & ",D0080 INTEGER"
            strSQL = strSQL & ",D0090 INTEGER"
            strSQL = strSQL & ",D0100 INTEGER"
            strSQL = strSQL & ",D0110 " & TEXT_KOMOKU(200)
            strSQL = strSQL & ",PRIMARY KEY (D0010, D0020)"
            strSQL = strSQL & ")"
            MSTDB.Execute(strSQL)
        Catch ex As Exception
        End Try

        Try
            strSQL = ""
            ' strSQL holds only the parenthesised column list, with no table name, so the same
            ' definition can follow either CREATE TABLE D_NIPO or CREATE TABLE D_NIP2 below.
            strSQL = strSQL & "(D0010 " & TEXT_KOMOKU(8)
            strSQL = strSQL & ",D0015 INTEGER"
            strSQL = strSQL & ",D0020 INTEGER"
            strSQL = strSQL & ",D0025 INTEGER"
            strSQL = strSQL & ",D0030 INTEGER"
            strSQL = strSQL & ",D0035 INTEGER"
            strSQL = strSQL & ",D0038 INTEGER"
            strSQL = strSQL & ",D0040 INTEGER"
            strSQL = strSQL & ",D0050 INTEGER"
            strSQL = strSQL & ",D0060 INTEGER"
            strSQL = strSQL & ",D0070 " & TEXT_KOMOKU(50)
            strSQL = strSQL & ",D0075 " & TEXT_KOMOKU(50)
            strSQL = strSQL & ",D0080 " & TEXT_KOMOKU(100)
            strSQL = strSQL & ",D0085 " & TEXT_KOMOKU(225)
            strSQL = strSQL & ",D0090 " & TEXT_KOMOKU(100)
            strSQL = strSQL & ",D0095  INTEGER"
            strSQL = strSQL & ",D0100 " & TEXT_KOMOKU(20)
            strSQL = strSQL & ",D0105 " & TEXT_KOMOKU(100)
            strSQL = strSQL & ",D0110 " & TEXT_KOMOKU(50)
            strSQL = strSQL & ",D0115 " & TEXT_KOMOKU(100)
            strSQL = strSQL & ",D0120 " & TEXT_KOMOKU(20)
            strSQL = strSQL & ",D0125 " & TEXT_KOMOKU(100)
            strSQL = strSQL & ",D0130 " & TEXT_KOMOKU(50)
            strSQL = strSQL & ",D0135 " & TEXT_KOMOKU(100)
            strSQL = strSQL & ",D0140 " & TEXT_KOMOKU(1)
            strSQL = strSQL & ",D0150 " & TEXT_KOMOKU(255)
            strSQL = strSQL & ",D0160 " & TEXT_KOMOKU(255)
            strSQL = strSQL & ",D0170 " & TEXT_KOMOKU(255)
            strSQL = strSQL & ",D0180 " & TEXT_KOMOKU(1)
            strSQL = strSQL & ",D0185 INTEGER"
            strSQL = strSQL & ",D0190 " & TEXT_KOMOKU(1)
            strSQL = strSQL & ",D0195 INTEGER"
            strSQL = strSQL & ",D0200 INTEGER"
            strSQL = strSQL & ",D0205 INTEGER"
            strSQL = strSQL & ",D0210 INTEGER"
            strSQL = strSQL & ",D0215 INTEGER"
            strSQL = strSQL & ",D0220 " & TEXT_KOMOKU(20)
            strSQL = strSQL & ")"
            strBUF = ""
            strBUF = "SELECT COUNT(*) AS KENSU FROM D_NIPO"
            ' Counts D_NIPO rows, treating a NULL count as 0. If D_NIPO does not exist, this
            ' SELECT throws and neither table is created.
            RS_D_NIPO = MSTDB.Execute(strBUF)
            intKENSU = 0
            With RS_D_NIPO
                If Not (.EOF) Then
                    If IsDBNull(.Fields("KENSU").Value) Then
                        intKENSU = 0
                    Else
                        intKENSU = CInt(.Fields("KENSU").Value)
                    End If
                End If
                .Close()
            End With
            ' An empty D_NIPO is dropped and recreated with the new layout, which happens again on
            ' every call while it stays empty. A D_NIPO that holds rows is kept, and the new
            ' layout goes into D_NIP2 instead. That CREATE throws on later calls once D_NIP2
            ' exists.
            If intKENSU = 0 Then
                strBUF = "DROP TABLE D_NIPO"
                MSTDB.Execute(strBUF)
                strBUF = "CREATE TABLE D_NIPO " & strSQL
                MSTDB.Execute(strBUF)
            Else
                strBUF = "CREATE TABLE D_NIP2 " & strSQL
                MSTDB.Execute(strBUF)
            End If
        Catch ex As Exception
        End Try

        Try
            strSQL = ""
            strSQL = strSQL & "CREATE TABLE M_SIRP"
            strSQL = strSQL & "(D0010 INTEGER"
            strSQL = strSQL & ",D0020 " & TEXT_KOMOKU(8)
            strSQL = strSQL & ",D0110 " & TEXT_KOMOKU(8)
            strSQL = strSQL & ",D0120 " & TEXT_KOMOKU(50)
            strSQL = strSQL & ",D0130 " & TEXT_KOMOKU(8)
            strSQL = strSQL & ",D0140 " & TEXT_KOMOKU(50)
            strSQL = strSQL & ",PRIMARY KEY (D0010)"
            strSQL = strSQL & ")"
            ' As with M_BUMP, the seven fixed rows with codes 510 to 600 are inserted only in the
            ' call that creates M_SIRP.
            MSTDB.Execute(strSQL)
            MSTDB.Execute("INSERT INTO M_SIRP(D0010, D0020, D0110, D0120, D0130, D0140) VALUES (510,'仕入','','','','')")
            MSTDB.Execute("INSERT INTO M_SIRP(D0010, D0020, D0110, D0120, D0130, D0140) VALUES (520,'返品','','','','')")
            MSTDB.Execute("INSERT INTO M_SIRP(D0010, D0020, D0110, D0120, D0130, D0140) VALUES (530,'値引','','','','')")
            MSTDB.Execute("INSERT INTO M_SIRP(D0010, D0020, D0110, D0120, D0130, D0140) VALUES (540,'廃棄','','','','')")
            MSTDB.Execute("INSERT INTO M_SIRP(D0010, D0020, D0110, D0120, D0130, D0140) VALUES (550,'移動振出','','','','')")
            MSTDB.Execute("INSERT INTO M_SIRP(D0010, D0020, D0110, D0120, D0130, D0140) VALUES (551,'移動受入','','','','')")
            MSTDB.Execute("INSERT INTO M_SIRP(D0010, D0020, D0110, D0120, D0130, D0140) VALUES (600,'棚卸過不足','','','','')")
        Catch ex As Exception
        End Try

        Try
            strBUF = ""
            strSQL = ""
            strSQL = ""
            ' The whole block, including the copy loop, runs only in the call where this CREATE
            ' succeeds. On later calls, filling in missing DM_KNJS rows is left to the next block.
            strSQL = strSQL & "CREATE TABLE DM_KNJS"
            strSQL = strSQL & "(D0410 INTEGER"
            strSQL = strSQL & ",D0420 " & TEXT_KOMOKU(10)
            strSQL = strSQL & ",D0430 " & TEXT_KOMOKU(10)
            strSQL = strSQL & ",D0440 INTEGER"
            strSQL = strSQL & ",primary key(D0410, D0420)"
            strSQL = strSQL & ")"
            MSTDB.Execute(strSQL)
            ' The fallback is read once before the loop and applies to every row whose D0100 is
            ' blank or NULL.
            strBUF = M_SYSF282_D0060()
            ' Only DM_KNJA rows with D0120 other than 0 are copied; D0410 is the key taken from
            ' DM_KNJA.D0010.
            strSQL = "SELECT D0010, D0100, D0270, D0120 FROM DM_KNJA WHERE D0120 <> 0"
            RS_DM_KNJA = MSTDB.Execute(strSQL)
            With RS_DM_KNJA
                Do While Not (.EOF)
                    If IsDBNull(.Fields("D0010").Value) Then
                        DM_KNJS.D0410 = 0
                    Else
                        ' Values are converted with CInt(CStr(...)). A non-numeric value throws,
                        ' which ends both the loop and the block, and rows already inserted stay
                        ' in DM_KNJS.
                        DM_KNJS.D0410 = CInt(CStr(.Fields("D0010").Value))
                    End If
                    If IsDBNull(.Fields("D0100").Value) = True Then
                        DM_KNJS.D0420 = ""
                    Else
                        DM_KNJS.D0420 = CStr(.Fields("D0100").Value)
                    End If
                    If DM_KNJS.D0420 = "" Then
                        DM_KNJS.D0420 = strBUF
                    End If
                    ' Turns eight characters into slash-separated groups. For example, "12345678"
                    ' gives "1234/56/78". If D0100 and the fallback are both blank, every Mid
                    ' returns "" and D0420 becomes "//".
                    DM_KNJS.D0420 = Mid(DM_KNJS.D0420, 1, 4) & "/" & Mid(DM_KNJS.D0420, 5, 2) & "/" & Mid(DM_KNJS.D0420, 7, 2)
                    If IsDBNull(.Fields("D0270").Value) = True Then
                        DM_KNJS.D0430 = ""
                    Else
                        DM_KNJS.D0430 = CStr(.Fields("D0270").Value)
                    End If
                    If IsDBNull(.Fields("D0120").Value) Then
                        DM_KNJS.D0440 = 0
                    Else
                        DM_KNJS.D0440 = CInt(CStr(.Fields("D0120").Value))
                    End If
                    strSQL = ""
                    strSQL = strSQL & "INSERT INTO DM_KNJS"
                    strSQL = strSQL & "(D0410"
                    strSQL = strSQL & ",D0420"
                    strSQL = strSQL & ",D0430"
                    strSQL = strSQL & ",D0440"
                    strSQL = strSQL & ")"
                    strSQL = strSQL & " VALUES "
                    ' D0420 and D0430 are quoted as text and the two numbers are written unquoted,
                    ' all built into the INSERT by concatenation.
                    strSQL = strSQL & "( " & CStr(DM_KNJS.D0410)
                    strSQL = strSQL & ",'" & DM_KNJS.D0420 & "'"
                    strSQL = strSQL & ",'" & DM_KNJS.D0430 & "'"
                    strSQL = strSQL & ", " & CStr(DM_KNJS.D0440)
                    strSQL = strSQL & ")"
                    ' The primary key (D0410, D0420) means a second DM_KNJA row with the same
                    ' D0010 and date text would make this INSERT throw and stop the copy.
                    MSTDB.Execute(strSQL)
                    .MoveNext()
                Loop
                .Close()
            End With
            ' The shared recordset variable is cleared so that later code does not reuse the
            ' closed recordset.
            RS_DM_KNJA = Nothing
        Catch ex As Exception
        End Try

        ' Runs every time and inserts only DM_KNJA rows with D0120 <> 0 that have no DM_KNJS row
        ' yet, matched on D0010 = D0410. strBUF is reloaded from M_SYSF as the fallback for a
        ' blank D0100.
        Try
            strBUF = M_SYSF282_D0060()
            strSQL = ""
            strSQL = strSQL & "SELECT DM_KNJA.D0010, DM_KNJA.D0100, DM_KNJA.D0120, DM_KNJA.D0270"
            ' The LEFT JOIN with IS NULL keeps only DM_KNJA rows that have no DM_KNJS partner. In
            ' the call where the block above copied every row, this query returns nothing.
            strSQL = strSQL & "  FROM DM_KNJA LEFT Join DM_KNJS On DM_KNJA.D0010 = DM_KNJS.D0410"
            strSQL = strSQL & " WHERE DM_KNJA.D0120 <> 0 AND DM_KNJS.D0410 Is Null"
            RS_DM_KNJA = MSTDB.Execute(strSQL)
            With RS_DM_KNJA
                Do While Not (.EOF)
                    If IsDBNull(.Fields("D0010").Value) Then
                        DM_KNJS.D0410 = 0
                    Else
                        DM_KNJS.D0410 = CInt(CStr(.Fields("D0010").Value))
                    End If
                    If IsDBNull(.Fields("D0100").Value) = True Then
                        DM_KNJS.D0420 = ""
                    Else
                        DM_KNJS.D0420 = CStr(.Fields("D0100").Value)
                    End If
                    If DM_KNJS.D0420 = "" Then
                        DM_KNJS.D0420 = strBUF
                    End If
                    ' Builds the date text the same way as the first copy, so rows added later
                    ' have the same format, "//" included.
                    DM_KNJS.D0420 = Mid(DM_KNJS.D0420, 1, 4) & "/" & Mid(DM_KNJS.D0420, 5, 2) & "/" & Mid(DM_KNJS.D0420, 7, 2)
                    If IsDBNull(.Fields("D0270").Value) = True Then
                        DM_KNJS.D0430 = ""
                    Else
                        DM_KNJS.D0430 = CStr(.Fields("D0270").Value)
                    End If
                    If IsDBNull(.Fields("D0120").Value) Then
                        DM_KNJS.D0440 = 0
                    Else
                        DM_KNJS.D0440 = CInt(CStr(.Fields("D0120").Value))
                    End If
                    strSQL = ""
                    strSQL = strSQL & "INSERT INTO DM_KNJS"
                    strSQL = strSQL & "(D0410"
                    strSQL = strSQL & ",D0420"
                    strSQL = strSQL & ",D0430"
                    strSQL = strSQL & ",D0440"
                    strSQL = strSQL & ")"
                    strSQL = strSQL & " VALUES "
                    strSQL = strSQL & "( " & CStr(DM_KNJS.D0410)
                    strSQL = strSQL & ",'" & DM_KNJS.D0420 & "'"
                    strSQL = strSQL & ",'" & DM_KNJS.D0430 & "'"
                    strSQL = strSQL & ", " & CStr(DM_KNJS.D0440)
                    strSQL = strSQL & ")"
                    MSTDB.Execute(strSQL)
                    .MoveNext()
                Loop
                .Close()
            End With
            RS_DM_KNJA = Nothing
        Catch ex As Exception
        End Try

        Try
            ' D_UMEX is dropped last. The D_UMEX steps near the top of this procedure then throw
            ' and are skipped on every later call.
            MSTDB.Execute("DROP TABLE D_UMEX")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>M_SYSF row 282's D0060 (empty without the row): the fallback for a blank DM_KNJA.D0100.</summary>
    Private Function M_SYSF282_D0060() As String
        M_SYSF282_D0060 = ""
        ' Reads M_SYSF with D0010 = 282 and looks only at the first row. If there is no row or
        ' D0060 is NULL, the result stays "".
        Dim RS As ADODB.Recordset = MSTDB.Execute("SELECT * FROM M_SYSF WHERE D0010 = 282")
        If Not RS.EOF AndAlso Not IsDBNull(RS.Fields("D0060").Value) Then
            M_SYSF282_D0060 = CStr(RS.Fields("D0060").Value)
        End If
        RS.Close()
    End Function

    ''' <summary>
    ''' Recomputes every open receipt for the date strEDATE: D_URIF rows with D0080 = '0' and D0090
    ''' = 0. It returns True only if each UREAGE_RECOVERY_RECEIPT call returns True. The first False
    ''' ends the run, and receipts processed before it keep their changes.
    ''' </summary>
    Public Function UREAGE_RECOVERY(strEDATE As String) As Boolean

        Dim strSQL As String

        ' A Short counter: more than 32767 matching rows would overflow, which goes to the Catch,
        ' reports through ERROR_MESSAGE and returns False.
        Dim LOOP_CNT As Short

        UREAGE_RECOVERY = False
        Try

            strSQL = ""
            strSQL = strSQL & "SELECT * FROM D_URIF"
            ' strEDATE is put in quotes and compared as text with D0010, so it must have exactly
            ' the stored form.
            strSQL = strSQL & " WHERE D0010 = '" & strEDATE & "'"
            strSQL = strSQL & "   AND D0080 = '0'"
            strSQL = strSQL & "   AND D0090 =  0"
            RS_D_URIF = MSTDB.Execute(strSQL)
            ' All receipt keys are copied into D_URIF_TB before any receipt is processed, because
            ' UREAGE_RECOVERY_RECEIPT reassigns the shared RS_D_URIF.
            With RS_D_URIF
                LOOP_CNT = 0
                Do While Not (.EOF)
                    If IsDBNull(.Fields("D0020").Value) Then
                        D_URIF_TB(LOOP_CNT).D0020 = 0
                    Else
                        D_URIF_TB(LOOP_CNT).D0020 = CInt(.Fields("D0020").Value)
                    End If
                    If IsDBNull(.Fields("D0030").Value) Then
                        D_URIF_TB(LOOP_CNT).D0030 = 0
                    Else
                        D_URIF_TB(LOOP_CNT).D0030 = CInt(.Fields("D0030").Value)
                    End If
                    LOOP_CNT = LOOP_CNT + 1
                    .MoveNext()
                Loop
                .Close()
                ' D_URIF_CNT is set only after the loop and bounds the processing loop below; with
                ' no matching rows it is 0 and the function returns True.
                D_URIF_CNT = LOOP_CNT
            End With
            For intIDX As Integer = 0 To D_URIF_CNT - 1 Step 1
                ' D0020 is passed as the register number and D0030 as the receipt number. This
                ' function shows no message of its own when a receipt returns False without
                ' throwing.
                If UREAGE_RECOVERY_RECEIPT(strEDATE, D_URIF_TB(intIDX).D0020, D_URIF_TB(intIDX).D0030) = False Then
                    Exit Function
                End If
            Next intIDX
            UREAGE_RECOVERY = True
        Catch ex As Exception
            ERROR_MESSAGE("", "UREAGE_RECOVERY", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Recomputes one receipt, identified by date, register number and receipt number. It first
    ''' rewrites D1110 on each qualifying D_UMEI line. It then keeps two D_UTRI summary rows (D0040
    ''' = 9, D0045 = 0 and 1) consistent with the totals, and writes those totals into the matching
    ''' pair of D_URIF columns. It returns True only after every statement has run. No transaction
    ''' is used here, so an error partway leaves earlier writes in place.
    ''' </summary>
    Public Function UREAGE_RECOVERY_RECEIPT(strEDATE As String, strPOSNO As Integer, strRESNO As Integer) As Boolean
        Dim strSQL As String

        Dim LOOP_CNT As Short

        Dim intGNFUGO As Integer
        Dim intKAMOKU As Integer
        Dim intGINGAKU As Integer

        UREAGE_RECOVERY_RECEIPT = False
        Try
            strSQL = ""
            strSQL = strSQL & "SELECT * FROM D_URIF"
            strSQL = strSQL & " WHERE D0010 = '" & strEDATE & "'"
            strSQL = strSQL & "   AND D0020 =  " & strPOSNO
            strSQL = strSQL & "   AND D0030 =  " & strRESNO
            RS_D_URIF = MSTDB.Execute(strSQL)
            With RS_D_URIF
                ' If there is no D_URIF row, the function returns False without ERROR_MESSAGE, and
                ' UREAGE_RECOVERY stops there.
                If .EOF Then
                    Exit Function
                End If
                ' The current header totals are loaded into the shared D_URIF record, converting
                ' NULL to 0. The final UPDATE rewrites all four columns in the table.
                If IsDBNull(.Fields("D0410").Value) Then
                    D_URIF.D0410 = 0
                Else
                    D_URIF.D0410 = CInt(.Fields("D0410").Value)
                End If
                If IsDBNull(.Fields("D0412").Value) Then
                    D_URIF.D0412 = 0
                Else
                    D_URIF.D0412 = CInt(.Fields("D0412").Value)
                End If
                If IsDBNull(.Fields("D0414").Value) Then
                    D_URIF.D0414 = 0
                Else
                    D_URIF.D0414 = CInt(.Fields("D0414").Value)
                End If
                If IsDBNull(.Fields("D0416").Value) Then
                    D_URIF.D0416 = 0
                Else
                    D_URIF.D0416 = CInt(.Fields("D0416").Value)
                End If
                .Close()
            End With
            ' intGINGAKU sums the nonzero recomputed D1110 amounts and intKAMOKU counts those
            ' lines. intGNFUGO sums the nonzero URIAGE_KAKO_MISYU amounts.
            intGNFUGO = 0
            intKAMOKU = 0
            intGINGAKU = 0
            strSQL = ""
            strSQL = strSQL & "SELECT * FROM D_UMEI"
            strSQL = strSQL & " WHERE D0010 = '" & strEDATE & "'"
            strSQL = strSQL & "   AND D0020 =  " & strPOSNO
            strSQL = strSQL & "   AND D0030 =  " & strRESNO
            ' Only lines with D0050 = 999 are read, in D0040 order.
            strSQL = strSQL & "   AND D0050 =  999"
            strSQL = strSQL & " ORDER BY D0040"
            RS_D_UMEI = MSTDB.Execute(strSQL)
            With RS_D_UMEI
                LOOP_CNT = 0
                Do While Not (.EOF)
                    ' intD0040 keeps this row's line number so the UPDATE below targets the same
                    ' row.
                    Dim intD0040 As Integer
                    If IsDBNull(.Fields("D0040").Value) Then
                        intD0040 = 0
                    Else
                        intD0040 = CInt(.Fields("D0040").Value)
                    End If
                    If IsDBNull(.Fields("D0270").Value) Then
                        D_UMEI.D0270 = 0
                    Else
                        D_UMEI.D0270 = CInt(.Fields("D0270").Value)
                    End If
                    If IsDBNull(.Fields("D1000").Value) Then
                        D_UMEI.D1000 = ""
                    Else
                        D_UMEI.D1000 = CStr(.Fields("D1000").Value)
                    End If
                    If IsDBNull(.Fields("D1110").Value) Then
                        D_UMEI.D1110 = 0
                    Else
                        D_UMEI.D1110 = CInt(CStr(.Fields("D1110").Value))
                    End If
                    ' Only lines for which D_UMEI_SYOHOU_TOUJITSU returns True are changed or
                    ' counted. D1110 becomes D0270 minus URIAGE_KAKO_MISYU as it stands after that
                    ' call. For example, lines with D0270 of 1000 and 500 and URIAGE_KAKO_MISYU of
                    ' 200 and 0 give D1110 of 800 and 500, intGINGAKU 1300, intKAMOKU 2 and
                    ' intGNFUGO 200.
                    If D_UMEI_SYOHOU_TOUJITSU(D_UMEI.D1000) = True Then
                        D_UMEI.D1110 = D_UMEI.D0270 - URIAGE_KAKO_MISYU
                        If D_UMEI.D1110 <> 0 Then
                            intGINGAKU = intGINGAKU + D_UMEI.D1110
                            intKAMOKU = intKAMOKU + 1
                        End If
                        If URIAGE_KAKO_MISYU <> 0 Then
                            intGNFUGO = intGNFUGO + URIAGE_KAKO_MISYU
                        End If
                        strSQL = ""
                        strSQL = strSQL & "UPDATE D_UMEI"
                        strSQL = strSQL & "   SET D1110 =  " & D_UMEI.D1110
                        strSQL = strSQL & " WHERE D0010 = '" & strEDATE & "'"
                        strSQL = strSQL & "   AND D0020 =  " & strPOSNO
                        strSQL = strSQL & "   AND D0030 =  " & strRESNO
                        ' Keyed on the receipt plus intD0040. Lines that fail the check above keep
                        ' their stored D1110.
                        strSQL = strSQL & "   AND D0040 =  " & intD0040
                        MSTDB.Execute(strSQL)
                    End If
                    .MoveNext()
                    LOOP_CNT = LOOP_CNT + 1
                Loop
                .Close()
            End With
            strSQL = ""
            strSQL = strSQL & "SELECT * FROM D_UTRI"
            strSQL = strSQL & " WHERE D0010 = '" & strEDATE & "'"
            strSQL = strSQL & "   AND D0020 =  " & strPOSNO
            strSQL = strSQL & "   AND D0030 =  " & strRESNO
            strSQL = strSQL & "   AND D0040 =  3"
            RS_D_UTRI = MSTDB.Execute(strSQL)
            ' TRAN_CHECK becomes 1 when the receipt has any D_UTRI row with D0040 = 3. It decides
            ' which pair of D_URIF columns gets the totals at the end.
            Dim TRAN_CHECK As Integer
            TRAN_CHECK = 0
            If Not (RS_D_UTRI.EOF) Then
                TRAN_CHECK = 1
            End If
            strSQL = ""
            strSQL = strSQL & "SELECT * FROM D_UTRI"
            strSQL = strSQL & " WHERE D0010 = '" & strEDATE & "'"
            strSQL = strSQL & "   AND D0020 =  " & strPOSNO
            strSQL = strSQL & "   AND D0030 =  " & strRESNO
            strSQL = strSQL & "   AND D0040 =  9"
            strSQL = strSQL & "   AND D0045 =  0"
            RS_D_UTRI = MSTDB.Execute(strSQL)
            ' This keeps the D0045 = 0 summary row present only when intGINGAKU is nonzero.
            ' Missing and nonzero inserts it, present and zero deletes it, present and nonzero
            ' updates it, and missing and zero does nothing.
            If RS_D_UTRI.EOF Then
                If intGINGAKU <> 0 Then
                    strSQL = ""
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
                    strSQL = strSQL & ")"
                    strSQL = strSQL & " VALUES "
                    strSQL = strSQL & "('" & strEDATE & "'"
                    strSQL = strSQL & ", " & strPOSNO
                    strSQL = strSQL & ", " & strRESNO
                    ' New summary rows get the fixed values D0040 = 9, D0045 = 0, D0050 = '01',
                    ' D0070 = '0' and D0080 = '0', with the line count in D0055 and the amount in
                    ' D0060.
                    strSQL = strSQL & ", 9"
                    strSQL = strSQL & ", 0"
                    strSQL = strSQL & ",'01'"
                    strSQL = strSQL & ", " & intKAMOKU
                    strSQL = strSQL & ", " & intGINGAKU
                    strSQL = strSQL & ",'0'"
                    strSQL = strSQL & ",'0'"
                    strSQL = strSQL & ")"
                    MSTDB.Execute(strSQL)
                End If
            Else
                If intGINGAKU = 0 Then
                    strSQL = ""
                    strSQL = strSQL & "DELETE FROM D_UTRI"
                    strSQL = strSQL & " WHERE D0010 = '" & strEDATE & "'"
                    strSQL = strSQL & "   AND D0020 =  " & strPOSNO
                    strSQL = strSQL & "   AND D0030 =  " & strRESNO
                    strSQL = strSQL & "   AND D0040 =  9"
                    strSQL = strSQL & "   AND D0045 =  0"
                    MSTDB.Execute(strSQL)
                Else
                    strSQL = ""
                    strSQL = strSQL & "UPDATE D_UTRI"
                    strSQL = strSQL & "   SET D0055 =  " & intKAMOKU
                    strSQL = strSQL & "     , D0060 =  " & intGINGAKU
                    strSQL = strSQL & " WHERE D0010 = '" & strEDATE & "'"
                    strSQL = strSQL & "   AND D0020 =  " & strPOSNO
                    strSQL = strSQL & "   AND D0030 =  " & strRESNO
                    strSQL = strSQL & "   AND D0040 =  9"
                    strSQL = strSQL & "   AND D0045 =  0"
                    MSTDB.Execute(strSQL)
                End If
            End If
            strSQL = ""
            strSQL = strSQL & "SELECT * FROM D_UTRI"
            strSQL = strSQL & " WHERE D0010 = '" & strEDATE & "'"
            strSQL = strSQL & "   AND D0020 =  " & strPOSNO
            strSQL = strSQL & "   AND D0030 =  " & strRESNO
            strSQL = strSQL & "   AND D0040 =  9"
            strSQL = strSQL & "   AND D0045 =  1"
            RS_D_UTRI = MSTDB.Execute(strSQL)
            ' Same rule for the D0045 = 1 row, driven by intGNFUGO, with D0055 always 0 because no
            ' line count is kept for this amount.
            If RS_D_UTRI.EOF Then
                If intGNFUGO <> 0 Then
                    strSQL = ""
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
                    strSQL = strSQL & ")"
                    strSQL = strSQL & " VALUES "
                    strSQL = strSQL & "('" & strEDATE & "'"
                    strSQL = strSQL & ", " & strPOSNO
                    strSQL = strSQL & ", " & strRESNO
                    strSQL = strSQL & ", 9"
                    strSQL = strSQL & ", 1"
                    strSQL = strSQL & ",'01'"
                    strSQL = strSQL & ", 0"
                    strSQL = strSQL & ", " & intGNFUGO
                    strSQL = strSQL & ",'0'"
                    strSQL = strSQL & ",'0'"
                    strSQL = strSQL & ")"
                    MSTDB.Execute(strSQL)
                End If
            Else
                If intGNFUGO = 0 Then
                    strSQL = ""
                    strSQL = strSQL & "DELETE FROM D_UTRI"
                    strSQL = strSQL & " WHERE D0010 = '" & strEDATE & "'"
                    strSQL = strSQL & "   AND D0020 =  " & strPOSNO
                    strSQL = strSQL & "   AND D0030 =  " & strRESNO
                    strSQL = strSQL & "   AND D0040 =  9"
                    strSQL = strSQL & "   AND D0045 =  1"
                    MSTDB.Execute(strSQL)
                Else
                    strSQL = ""
                    strSQL = strSQL & "UPDATE D_UTRI"
                    strSQL = strSQL & "   SET D0055 =  0"
                    strSQL = strSQL & "     , D0060 =  " & intGNFUGO
                    strSQL = strSQL & " WHERE D0010 = '" & strEDATE & "'"
                    strSQL = strSQL & "   AND D0020 =  " & strPOSNO
                    strSQL = strSQL & "   AND D0030 =  " & strRESNO
                    strSQL = strSQL & "   AND D0040 =  9"
                    strSQL = strSQL & "   AND D0045 =  1"
                    MSTDB.Execute(strSQL)
                End If
            End If
            strSQL = ""
            strSQL = strSQL & "UPDATE D_URIF"
            ' Only one pair of columns holds the totals and the other pair is zeroed. With
            ' TRAN_CHECK = 1 the totals go into D0414 and D0416, and otherwise into D0410 and
            ' D0412. Using the earlier example, TRAN_CHECK = 0 writes 1300 and 200 into D0410 and
            ' D0412.
            If TRAN_CHECK = 1 Then
                strSQL = strSQL & "   SET D0410 = 0"
                strSQL = strSQL & "     , D0412 = 0"
                strSQL = strSQL & "     , D0414 = " & intGINGAKU
                strSQL = strSQL & "     , D0416 = " & intGNFUGO
            Else
                strSQL = strSQL & "   SET D0410 = " & intGINGAKU
                strSQL = strSQL & "     , D0412 = " & intGNFUGO
                strSQL = strSQL & "     , D0414 = 0"
                strSQL = strSQL & "     , D0416 = 0"
            End If
            strSQL = strSQL & " WHERE D0010 = '" & strEDATE & "'"
            strSQL = strSQL & "   AND D0020 =  " & strPOSNO
            strSQL = strSQL & "   AND D0030 =  " & strRESNO
            MSTDB.Execute(strSQL)

            ' Reached only when every statement above ran without throwing. An exception is
            ' reported through ERROR_MESSAGE and the function returns False.
            UREAGE_RECOVERY_RECEIPT = True
        Catch ex As Exception
            ERROR_MESSAGE("", "UREAGE_RECOVERY_RECEIPT", ex.Message)
        End Try
    End Function

End Module
