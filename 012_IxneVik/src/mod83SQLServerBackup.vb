' Copies a fixed list of tables from the SQL Server database onregidb into the local Access file
' ixnevik.mdb. It opens the shared LCLDB connection, fills in a default server name if none is
' set, then for each table drops the local copy and recreates it with SELECT INTO over an ODBC
' link. A failure on one table is reported and skipped. True therefore only means that the
' connection opened and the loop ran to the end.
Imports IxneVik.mod00MAIN
Imports IxneVik.mod70MPOSMST
Imports IxneVik.mod20COMMON

Module mod83SQLServerBackup
    '########################################################################
    '８ｘｘ／ONREGISTERアウトポート　　処理名：ONREGIDB_EXPORT
    '機能　　：ONREGIDBのＳＱＬトランザクションデータをローカルのｍｄｂファイル（トランザクション）へ書き戻す
    '       パラメータリスト
    '       　なし
    '返り値　：True＝正常終了、False＝異常終了
    '########################################################################
    Public Function ONREGIDB_EXPORT() As Boolean
        ONREGIDB_EXPORT = False

        Dim LFILE() As String
        Dim WSQL As String
        Dim i As Integer


        'ローカルデータベース接続
        Try
            ' LCLDB_FILE and LCLDB_CONNECT are shared variables, not locals, so later code sees
            ' the path and connect string set here.
            LCLDB_FILE = "C:\IxneVik\DBM\" & "\ixnevik" & ".mdb"
            Call TraceOut("ONREGIDB EXPORT 開始(SQLServer→" & LCLDB_FILE & ")", 0)
            LCLDB_CONNECT = _
              "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & LCLDB_FILE & _
              ";User ID=Admin" & _
              ";Jet OLEDB:Database Password=" & "<DB_PASSWORD>"
            ' ShareDenyNone opens the mdb without locking other connections out of it while tables
            ' are being replaced.
            LCLDB.Mode = ADODB.ConnectModeEnum.adModeShareDenyNone
            LCLDB.Open(LCLDB_CONNECT)
        Catch ex As Exception
            Call ERROR_MESSAGE("mod83SQLServerBackup", "ONREGIDB_EXPORT", ex.Message)
            ' If the connection fails, no table is touched and the function returns the False set
            ' at its start.
            Exit Function
        End Try

        ' The default is written back into the shared SVR_SQLSVNAM, so it also applies to any
        ' later use of that variable.
        If SVR_SQLSVNAM = "" Then
            SVR_SQLSVNAM = "ONREGISVR"
        End If

        'ローカルデータベースへのテーブル複写
        LFILE = ("" & _
                    "D_BZAI,D_CTRL,D_FSEI,D_IOSU,D_JBAI,D_JBSK,D_JBST,D_JRNL,D_KAIG,D_KAIM,D_KAIN,D_KAKE,D_KARI,D_KKKE," & _
                    "D_KSYU,D_KURI,D_NIPO,D_NIPX,D_OLKN,D_OLSK,D_OSHI,D_DRANONOR,D_QRPY,D_REPR,D_SIPS,D_SIRE," & _
                    "D_SMEI,D_SWAK,D_TANA,D_TBAN,D_TEKI,D_TIDO,D_TKEI,D_TURI,D_TZAI,D_UCRE,D_UKA1,D_UKA2,D_UKA3,D_UKAN,D_UMEI," & _
                    "D_UMX2,D_UNEB,D_UPNT,D_URE2,D_UREG,D_URIF,D_UTRI,D_VCAT,D_ZMEI,DM_KNJA,DM_KNJS,DM_RZPT," & _
                    "M_BANK,M_BGRP,M_BRU2,M_BRU3,M_BRUI,M_BSKB,M_BSTN,M_BUMN,M_BUMP,M_CLEN,M_CMSG,M_DKBN,M_IKKN,M_ITEM,M_KGEN," & _
                    "M_KIK1,M_KIK2,M_KZAN,M_MIX1,M_MIX2,M_NEBI,M_PMST,M_PSET,M_RIYU,M_RTEK,M_SIRE,M_SIRP,M_SLNK," & _
                    "M_SRKA,M_SSET,M_SWAK,M_SYSF,M_TANT,M_TENP,M_TERM,M_TORI,M_USST,M_YAKU,M_YSAN," & _
                    "W_BGRP,W_BUKE,W_IOSU,W_KMEI,W_NIPO,W_ZMEI" & _
                    "").Split(","c)

        ' Split on commas gives one entry per table name. The trailing empty string adds no
        ' element.
        For i = 0 To LFILE.Length - 1
            'ローカルテーブル削除
            Try
                ' DROP throws when the table is not yet in the mdb, for example on a first run.
                ' The error is reported and the copy step still runs.
                WSQL = "DROP TABLE " & LFILE(i)
                LCLDB.Execute(WSQL)
            Catch ex As Exception
                Call ERROR_MESSAGE("mod83SQLServerBackup", "ONREGIDB_EXPORT", ex.Message)
            End Try
            '新規テーブル登録
            Try
                ' Jet's IN clause with a bracketed ODBC connect string reads the same-named table
                ' from onregidb. SELECT INTO then creates the local table from that result, which
                ' is why the drop has to come first.
                WSQL = "SELECT " & LFILE(i) & ".* INTO " & LFILE(i) & " FROM " & LFILE(i) & " In '" & _
                    "'[ODBC;driver={SQL Server};server=" & SVR_SQLSVNAM & ";uid=sa;pwd=" & "<DB_PASSWORD>" & ";database=" & "onregidb" & "]"
                LCLDB.Execute(WSQL)
            Catch ex As Exception
                Call ERROR_MESSAGE("mod83SQLServerBackup", "ONREGIDB_EXPORT", ex.Message)
            End Try
        Next

        ' This is reached even when some tables failed, and True is returned regardless.
        LCLDB.Close()
        Call TraceOut("ONREGIDB EXPORT 完了", 0)
        ONREGIDB_EXPORT = True
    End Function

End Module
