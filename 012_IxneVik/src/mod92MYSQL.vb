' Reads and writes a central MySQL server's user, terminal, PC, order, notice, transfer, member
' and calendar tables, and uploads one day's sales and prescription records to it. Module-level
' _REC structures each pair with a public variable that acts as a one-row buffer, and some also
' pair with _TB arrays and _CNT counts for lists. Every server call follows one pattern: set
' MySQL_MODE, build MySQL_SQL (or queue statements in MySQL_SQL_TB with MySQL_SQL_CNT), show
' frm08MySQLServer or frm09IxneVikDB modally, then read MySQL_REC and MySQL_CNT. In a select
' reply, record 0 is a header line and later records hold fields joined by "<>". For writes,
' record 0 is compared with MySQL_OK. Because all of these globals are shared, calls must run one
' after another, and results must be copied out before the next call overwrites them.
Option Strict Off
Option Explicit On

Imports ADODB

Module mod92MYSQL

    ''' <summary>
    ''' Status side channel for the single-row lookups. M_ONPOSUSR_GET and M_ONLKAN_GET set it to 9
    ''' on entry, and it drops to 0 only once a reply with a userid header has arrived.
    ''' M_ONPOSUSR_GET, W_ONPOSUSR_GET and M_ONPOSTRM_GET lower it only when that reply did not hold
    ''' exactly one row. M_ONLKAN_GET lowers it before reading the row. So a False result with 0
    ''' means the query ran but found no single match.
    ''' </summary>
    Public ONPHRDB_RET As Integer
    ''' <summary>
    ''' Each record structure in this module is paired with a public variable of the same base name,
    ''' which the load and save functions use as a shared one-row buffer.
    ''' </summary>
    Public Structure M_TORIHIKI_REC
        Dim trichcd As Integer
        Dim tricode As Integer
        Dim trikbn1 As String
        Dim trikbn2 As String
        Dim trikbn3 As String
        Dim trikbn4 As String
        Dim trikbn5 As String
        Dim trivalue As Integer
    End Structure
    Public M_TORIHIKI As M_TORIHIKI_REC

    Public Structure M_PRESET_REC
        Dim prechcd As Integer
        Dim presetno As Integer
        Dim pretabno As Integer
        Dim preichi As Integer
        Dim preckbn As String
        Dim precode As String
        Dim prekeytop As String
        Dim preirohai As String
        Dim preirozen As String
    End Structure
    Public M_PRESET As M_PRESET_REC

    Public Structure M_RIYUU_REC
        Dim ryuchcd As Integer
        Dim ryukubun As String
        Dim ryucode As Integer
        Dim ryuname As String
        Dim ryudisp As String
        Dim precode As String
        Dim prejunno As String
    End Structure
    Public M_REYUU As M_RIYUU_REC
    Public Structure M_TEKIYO_REC
        Dim tekchcd As Integer
        Dim tekkubun As String
        Dim tekriyu As Integer
        Dim tekcode As Integer
        Dim tekname As String
    End Structure
    Public M_TEKIYO As M_TEKIYO_REC

    Public Structure M_ONREGIUSR3_REC
        Dim USERID As Integer
        Dim PKGCODE As String
        Dim HW01 As String
        Dim HW02 As String
        Dim HW03 As String
        Dim HW04 As String
        Dim HW05 As String
        Dim HW06 As String
        Dim HWOTHER As String
        Dim SERIAL1 As String
        Dim SERIAL2 As String
        Dim SERIAL21 As String
        Dim SERIAL22 As String
        Dim INFO1 As String
        Dim SERIALB As String
        Dim SERIAL2B As String
    End Structure
    Public Structure M_ONREGIUSR2_REC
        Dim USERID As Integer
        Dim YUBIN As String
        Dim USERADDR As String
        Dim USERADR1 As String
        Dim USERADR2 As String
        Dim RESECON As String
        Dim TELNO As String
        Dim USERFAXNO As String
        Dim USERMAIL As String
        Dim TANTO As String
        Dim SONOTA As String
    End Structure

    ''' <summary>
    ''' The field order here is not the reply order. The loaders map by position in the select *
    ''' reply, where CAMERA is field 24 and SQLKBN is field 25. USERID2 is never read from the
    ''' reply; it is derived from USERID. PCKATA, USERADDR, RESECON and UPDKB2 are not filled by any
    ''' loader in this module.
    ''' </summary>
    Public Structure M_ONREGIUSR1_REC
        Dim USERID As Integer
        Dim MACADDR As String
        Dim USERID2 As Integer
        Dim CHAIN As String
        Dim TENPO As String
        Dim USERNAME As String
        Dim NETLINE As String
        Dim SUPPORT As Integer
        Dim KIGEN As String
        Dim ADDDATE As String
        Dim UPDDATE As String
        Dim TEAMVIEWER As String
        Dim USERKANA As String
        Dim PASSWORD As String
        Dim SINJOHO1 As String
        Dim SINJOHO2 As String
        Dim SERVERURL As String
        Dim PCSETTEI As String
        Dim DBBACK As String
        Dim RECOVER1 As String
        Dim RECOVER2 As String
        Dim UPDKBN As String
        Dim UPDKB3 As String
        Dim INFO2 As String
        Dim NYUKIN As String
        Dim PCKATA As String
        Dim CAMERA As String
        Dim SQLKBN As String
        Dim KIGEN2 As String
        Dim USERNAM2 As String
        Dim USERADDR As String
        Dim RESECON As String
        Dim SVRKIDOU As String
        Dim STARTKBN As String
        Dim MSGDATE As String
        Dim MSGKBN As String
        Dim UPDKB2 As String
    End Structure

    ''' <summary>
    ''' Holds the current user's row, filled by M_ONPOSUSR_GET. Its USERID is the key for
    ''' M_ONREGIUSR_UPD, M_ONREGIUSR_UPD2 and M_UPDKB3_UPD. Its CHAIN feeds SET_KAIKEI_KOMOKU
    ''' outside test mode. So it must be loaded before any of those run.
    ''' </summary>
    Public M_ONPOSUSR As M_ONREGIUSR1_REC
    ''' <summary>
    ''' Filled by M_ONREGIUSR_GETALL. When a load returns no rows the array keeps the previous
    ''' load's entries, so M_OPOSUSR_CNT is the only reliable length.
    ''' </summary>
    Public M_OPOSUSR_TB() As M_ONREGIUSR1_REC
    Public M_OPOSUSR_CNT As Integer

    ''' <summary>
    ''' A second buffer of the same shape, filled by W_ONPOSUSR_GET. A lookup through it does not
    ''' overwrite M_ONPOSUSR.
    ''' </summary>
    Public W_ONPOSUSR As M_ONREGIUSR1_REC
    Public M_ONREGIUSR2 As M_ONREGIUSR2_REC
    Public M_ONREGIUSR3 As M_ONREGIUSR3_REC


    ''' <summary>
    ''' TERMNO is a String, but M_ONPOSTRM_INS writes it without quotes, so it must hold numeric
    ''' text there. M_ONPOSTRM_UPD writes it quoted.
    ''' </summary>
    Public Structure M_ONPOSTRM_REC
        Dim USERID As Integer
        Dim MACADDR As String
        Dim TERMNO As String
        Dim TEAMVIEWER As String
        Dim PCSETTEI As String
        Dim TEISHI As String
        Dim PCNAME As String
        Dim KOUSIN As String
        Dim COMMENT As String
        Dim POSNO As String
        Dim KINOU As String
        Dim SUBNO As String
    End Structure
    Public M_ONPOSTRM As M_ONPOSTRM_REC
    Public M_ONPOSTRM_TB() As M_ONPOSTRM_REC
    Public M_ONPOSTRM_CNT As Integer

    ''' <summary>
    ''' Loaded by M_CHAIN_GET. CHACODE is the key that M_MSTUPD_GET puts in its query, so the chain
    ''' must be loaded before master-update flags are read.
    ''' </summary>
    Public Structure M_CHAIN_REC
        Dim CHACODE As Integer
        Dim CHANAME As String
        Dim CHATROK As String
        Dim CHAPSWD As String
        Dim CHASVER As String
        Dim CHAJOHO As String
        Dim CHAADDR As String
        Dim CHADAIH As String
        Dim CHAUPLD As String
        Dim CHAWKF2 As String
        Dim CHAWKF3 As String
        Dim CHADTEN As String
        Dim CHASEIK As String
        Dim CHATANT As String
        Dim CHAMUPD As String
    End Structure

    Public M_CHAIN As M_CHAIN_REC

    ''' <summary>
    ''' Keyed by MACADDR. M_PCINFO_UPD rewrites every field except MACADDR and PASSWORD.
    ''' M_PCINFO_INS writes all seven fields.
    ''' </summary>
    Public Structure M_PCINFO_REC
        Dim MACADDR As String
        Dim PCNAME As String
        Dim LOGINID As String
        Dim PASSWORD As String
        Dim CHAIN As Integer
        Dim USERID As Integer
        Dim JYOTAI As String
    End Structure

    Public M_PCINFO As M_PCINFO_REC

    ''' <summary>
    ''' USERID is a String, but it is concatenated into SQL without quotes, so it must hold numeric
    ''' text. USERID together with USEDATE identifies the row for both M_USELOG_GET and
    ''' M_USELOG_UPD.
    ''' </summary>
    Public Structure M_USELOG_REC
        Dim USELOGKEY As String
        Dim USERID As String
        Dim USEDATE As String
        Dim USETIME As String
        Dim USEEND As String
        Dim VERSION As String
    End Structure
    Public M_USELOG As M_USELOG_REC

    ''' <summary>
    ''' ODRDENNO is read back by the order queries but is not part of the M_ORDER_INS column list.
    ''' ODRNOUHIN is written only by M_ORDER_KANRYO.
    ''' </summary>
    Public Structure M_ORDER_REC
        Dim ODRDENNO As Integer
        Dim ODRDATE As String
        Dim ODRTIME As String
        Dim ODRUSERID As Integer
        Dim ODRSYOHIN As String
        Dim ODRTANKA As Integer
        Dim ODRSURYO As Integer
        Dim ODRKINGAKU As Integer
        Dim ODRZEI As Integer
        Dim ODRGOUKEI As Integer
        Dim ODRKUBUN As String
        Dim ODRSHIHARAI As String
        Dim ODRNYUKIN As String
        Dim ODRHACCYU As String
        Dim ODRNOUHIN As String
    End Structure
    Public M_ORDER As M_ORDER_REC
    Public M_ORDER_TB() As M_ORDER_REC
    Public M_ORDER_CNT As Integer
    ''' <summary>
    ''' Has fifteen fields, while M_TOIAWASE_GETALL keeps only reply rows that split into exactly
    ''' sixteen fields and ignores the last of them.
    ''' </summary>
    Public Structure M_TOIAWASE_REC

        Dim TOIUKENO As Integer
        Dim TOIUSRID As Integer
        Dim TOITDATE As String
        Dim TOITTANT As String
        Dim TOITTKBN As String
        Dim TOITGKBN As String
        Dim TOITNAIY As String
        Dim TOISKUBN As String
        Dim TOISNAIY As String
        Dim TOISDATE As String
        Dim TOISTANT As String
        Dim TOISPPUP As String
        Dim TOIKKUBN As String
        Dim TOIKDATE As String
        Dim TOIKTANT As String
    End Structure
    Public M_TOIAWASE As M_TOIAWASE_REC
    Public M_TOIAWASE_TB() As M_TOIAWASE_REC
    Public M_TOIAWASE_CNT As Integer
    ''' <summary>
    ''' Each row fetched by M_OSHIRASE_GETALL passes through this buffer into D_OSHI. OSIIDX becomes
    ''' D0010, and OSIKGN becomes D0090.
    ''' </summary>
    Public Structure M_OSHIRASE_REC
        Dim OSIIDX As Integer
        Dim OSIKBN As String
        Dim OSIGRP As String
        Dim OSIDAT As String
        Dim OSIICO As String
        Dim OSIMSG As String
        Dim OSIURL As String
        Dim OSIKGN As String
    End Structure
    Public M_OSHIRASE As M_OSHIRASE_REC
    Public M_OSHIRASE_TB() As M_OSHIRASE_REC
    Public M_OSHIRASE_CNT As Integer

    ''' <summary>
    ''' Filled by M_MSTUPD_GET for the chain currently in M_CHAIN. Its thirteen fields map one to
    ''' one, by position, onto reply fields 0 through 12.
    ''' </summary>
    Public Structure M_MSTUPD_REC
        Dim updchcd As Integer
        Dim updsysf As String
        Dim updtant As String
        Dim updbumn As String
        Dim updbrui As String
        Dim upditem As String
        Dim updnebi As String
        Dim updtori As String
        Dim updpset As String
        Dim updriyu As String
        Dim updtenp As String
        Dim updsire As String
        Dim updswak As String
    End Structure
    Public M_MSTUPD As M_MSTUPD_REC

    Public Structure M_BMNGR_REC
        Dim bgrchcd As Integer
        Dim bgrcode As Integer
        Dim bgrname As String
    End Structure
    Public M_BMNGR As M_BMNGR_REC

    Public Structure M_BUMON_REC
        Dim bmnchcd As Integer
        Dim bmncode As Integer
        Dim bmnbgrp As Integer
        Dim bmnname As String
        Dim bmnnam2 As String
        Dim bmntxkb As String
        Dim bmnkino As String
        Dim bmntxrt As Integer
        Dim bmntxr2 As Integer
    End Structure
    Public M_BUMON As M_BUMON_REC

    Public Structure M_BUNRUI_REC
        Dim bunchcd As Integer
        Dim buncode As Integer
        Dim bunname As String
    End Structure
    Public M_BUNRUI As M_BUNRUI_REC
    Public Structure M_BUNSAI_REC
        Dim bnschcd As Integer
        Dim bnsdaib As Integer
        Dim bnssaib As Integer
        Dim bnsname As String
    End Structure
    Public M_BUNSAI As M_BUNSAI_REC

    Public Structure M_CMMST_REC
        Dim cmmchcd As Integer
        Dim cmmmscd As Integer
        Dim cmmkycd As Integer
        Dim cmmkbn1 As String
        Dim cmmkbn2 As String
    End Structure
    Public M_CMMST As M_CMMST_REC

    Public Structure M_SYOHIN_REC
        Dim itmchcd As Integer
        Dim itmcode As String
        Dim itmname As String
        Dim itmnam2 As String
        Dim itmkana As String
        Dim itmbaika As Integer
        Dim itmgenka As Double
        Dim itmbumon As String
        Dim itmbunrui As String
        Dim itmbunsai As String
        Dim itmtxkb As String
        Dim itmkino As String
        Dim itmsdate As String
        Dim itmedate As String
        Dim itmupdt As String
    End Structure
    Public M_SYOHIN As M_SYOHIN_REC

    Public Structure S_SYOHIN_REC
        Dim itmcode As String
        Dim itmname As String
        Dim itmkana As String
        Dim itmusid As String
        Dim itmbumn As Integer
        Dim itmkbn1 As String
        Dim itmkbn2 As String
        Dim itmupdt As String
    End Structure
    Public S_SYOHIN As S_SYOHIN_REC
    Public S_SYOHIN_TOROKU As Integer
    Public Structure D_SYOHIN_REC
        Dim chain As Integer
        Dim userid As Integer
        Dim itmcode As String
        Dim itmname As String
        Dim itmupdt As String
    End Structure
    Public D_SYOHIN As D_SYOHIN_REC
    Public D_SYOHIN_TOROKU As Integer

    Public Structure M_NEBIKI_REC
        Dim nebchcd As Integer
        Dim nebkubun As Integer
        Dim nebcode As Integer
        Dim nebname As String
        Dim nebhouho As String
        Dim nebmaisu As String
        Dim nebvalue As Integer
    End Structure
    Public M_NEBIKI As M_NEBIKI_REC

    Public Structure M_SHIIRE_REC
        Dim shichcd As Integer
        Dim shicode As String
        Dim shiname As String
        Dim shicumu As Integer
        Dim shictkb As Integer
        Dim shictrt As Integer
        Dim shioumu As Integer
        Dim shiotkb As Integer
        Dim shiotrt As Integer
    End Structure
    Public M_SHIIRE As M_SHIIRE_REC

    Public Structure M_TANTOU_REC
        Dim tanchcd As Integer
        Dim tancode As String
        Dim tanname As String
        Dim tankana As String
        Dim tanpswd As String
        Dim tankgen As String
        Dim tansdat As Integer
        Dim tanedat As Integer
        Dim tanbarc As Integer
    End Structure
    Public M_TANTOU As M_TANTOU_REC

    Public Structure M_TENPO_REC
        Dim tenchcd As Integer
        Dim tencode As String
        Dim tenname As String
        Dim tenuser As String
        Dim tenpswd As String
    End Structure
    Public M_TENPO As M_TENPO_REC

    Public Structure D_TENPO_REC
        Dim tencode As Integer
        Dim tendate As String
        Dim tenkban As Integer
        Dim tensban As Integer
        Dim tenkens As Integer
        Dim tenking As Integer

    End Structure
    Public D_TENPO As D_TENPO_REC
    ''' <summary>
    ''' Only USERID and EGDATE are used in this module. SET_KAIKEI_KOMOKU_START stores them, and
    ''' SET_KAIKEI_KOMOKU_TEXT starts every text line with them.
    ''' </summary>
    Public Structure D_JISSEKI_REC
        Dim USERID As Integer
        Dim EGDATE As String
        Dim KUBUN1 As String
        Dim KUBUN2 As String
        Dim KUBUN3 As String
        Dim KUBUN4 As String
        Dim MEISYO As String
        Dim SURYOU As Integer
        Dim KINGA1 As Integer
        Dim KINGA2 As Integer
    End Structure
    Public D_JISSEKI As D_JISSEKI_REC
    Public D_JISSEKI_TB() As D_JISSEKI_REC
    Public D_JISSEKI_CNT As Integer
    Public Structure D_REZEPT_REC
        Dim TENPO As Integer
        Dim D0010 As Integer
        Dim D0020 As String
        Dim D0030 As String
        Dim D0040 As String
        Dim D0050 As String
        Dim D0060 As String
        Dim D0065 As Integer
        Dim D0070 As String
        Dim D0080 As Integer
        Dim D0090 As Integer
        Dim D0100 As Integer
        Dim D0110 As Integer
        Dim D0120 As Integer
        Dim D0121 As Integer
        Dim D0122 As Integer
        Dim D0130 As Integer
        Dim D0140 As Integer
        Dim D0180 As Integer
        Dim D0185 As Integer
        Dim D1010 As Integer
        Dim D1020 As Integer
        Dim D1030 As Integer
        Dim D1035 As Integer
        Dim D1040 As String
        Dim D1050 As String
        Dim D1060 As String
        Dim D1070 As String
    End Structure
    Public D_REZEPT As D_REZEPT_REC
    Public Structure D_BUMON_REC
        Dim tenpo As Integer
        Dim edate As String
        Dim bumon As Integer
        Dim d0010 As Integer
        Dim d0020 As Integer
        Dim d0030 As Integer
        Dim d0040 As Integer
        Dim d0050 As Integer
    End Structure
    Public D_BUMON As D_BUMON_REC
    ''' <summary>
    ''' A transfer row is identified by userid, dendat and denban together, and every D_TENIDO_*
    ''' function keys on that triple. D_TENIDO_GETALL matches uketen against the given id, and its
    ''' mode 1 picks rows whose ukedat is still empty. D_TENIDO_UPD fills ukedat, while
    ''' D_TENIDO_UPD2 empties it again and sets delkbn to 1.
    ''' </summary>
    Public Structure D_TENIDO_REC
        Dim userid As Integer
        Dim dendat As String
        Dim denban As Integer
        Dim uketen As Integer
        Dim ukedat As String
        Dim goukei As Integer
        Dim idotxt As String
        Dim delkbn As String
    End Structure
    Public D_TENIDO As D_TENIDO_REC
    Public D_TENIDO_TB() As D_TENIDO_REC
    Public D_TENIDO_CNT As Integer
    Public Structure S_UMEX_REC
        Dim edate As String
        Dim userid As Integer
        Dim seqno As String
        Dim kubun As String
        Dim errmsg As String
    End Structure
    Public S_UMEX As S_UMEX_REC

    ''' <summary>
    ''' kann2, addr1 and addr2 arrive Base64-encoded, and M_ONLKAN_GET decodes them as code page 932
    ''' text. The payment and card fields are written only as fixed defaults by M_ONLKAN_INS.
    ''' </summary>
    Public Structure M_ONLKAN_REC
        Dim userid As Integer
        Dim kanid As String
        Dim kanna As String
        Dim kann2 As String
        Dim yubin As String
        Dim addr1 As String
        Dim addr2 As String
        Dim email As String
        Dim telno As String
        Dim okkbn As String
        Dim dlkbn As String
        Dim updtim As String
        Dim payqid As String
        Dim cardcp As String
        Dim cardno As String
        Dim cardkg As String
        Dim cardna As String
    End Structure
    Public M_ONLKAN As M_ONLKAN_REC

    Public Structure M_ONLSEI_REC
        Dim userid As Integer
        Dim edate As String
        Dim posno As Integer
        Dim resno As Integer
        Dim amunt As Integer
        Dim kanid As String
        Dim seitim As String
        Dim paykbn As String
        Dim paytim As String
        Dim payqkb As String
        Dim cardcp As String
        Dim cardno As String
        Dim cardna As String
    End Structure
    Public M_ONLSEI As M_ONLSEI_REC

    ''' <summary>
    ''' Holds 13 strings, indices 0 through 12, which is the same count as the fields of
    ''' M_MSTUPD_REC.
    ''' </summary>
    Public M_MSTUPD_TB(12) As String
    
    ''' <summary>
    ''' Loads one m_onregiusr1 row into M_ONPOSUSR. strKUBUN picks the key: MACADDR matches macaddr,
    ''' USERID matches userid as a number, and TENPO matches chain to strCODE and tenpo to strTENPO.
    ''' Any other kubun adds no condition. After a successful load it pulls the companion
    ''' m_onregiusr2 and m_onregiusr3 rows. When SQLKBN is 1 it also runs statements carried in
    ''' PCSETTEI against the local MSTDB connection.
    ''' </summary>
    Public Function M_ONPOSUSR_GET(ByVal strKUBUN As String, ByVal strCODE As String, Optional ByVal strTENPO As String = "") As Boolean
        Dim FLDTB() As String
        M_ONPOSUSR_GET = False
        ' Starts at 9 so a caller can tell a failed query from a clean no-match, which sets it to
        ' 0 below. A successful load leaves it at 9, so callers must check the Boolean result
        ' first.
        ONPHRDB_RET = 9
        Try
            '
            'SQL文編集
            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from m_onregiusr1"
            ' The USERID case is concatenated without quotes, so strCODE must be numeric text for
            ' it. The MACADDR and TENPO cases quote their values.
            Select Case strKUBUN
                Case "MACADDR"
                    MySQL_SQL = MySQL_SQL & " where macaddr = '" & strCODE & "'"
                Case "USERID"
                    MySQL_SQL = MySQL_SQL & " where userid  =  " & strCODE
                Case "TENPO"
                    MySQL_SQL = MySQL_SQL & " where chain   = '" & strCODE & "' %a% tenpo = '" & strTENPO & "'"
            End Select
            'SQL文送信
            frm08MySQLServer.ShowDialog()
            ' Exactly two records means the header plus one row. Zero matches and duplicate
            ' matches for the same key both fall through to the Else branch, and the function
            ' returns False.
            If MySQL_CNT = 2 Then
                '項目分割
                FLDTB = Split(MySQL_REC(1), "<>")
                ' Fields are read by position after splitting on "<>", which ties each index to
                ' the table's column order under select *. A column inserted into the table would
                ' shift every later index.
                TraceOut("m_onregiusr1 項目数：" & FLDTB.Length)

                ' CInt throws on an empty or non-numeric field. The outer Catch then reports the
                ' error, and the function returns False with M_ONPOSUSR partly overwritten.
                M_ONPOSUSR.USERID = CInt(FLDTB(0))
                M_ONPOSUSR.MACADDR = FLDTB(1)
                M_ONPOSUSR.CHAIN = FLDTB(2)
                M_ONPOSUSR.TENPO = FLDTB(3)
                M_ONPOSUSR.USERNAME = FLDTB(4)
                M_ONPOSUSR.NETLINE = FLDTB(5)
                M_ONPOSUSR.SUPPORT = CInt(FLDTB(6))
                M_ONPOSUSR.KIGEN = FLDTB(7)
                M_ONPOSUSR.ADDDATE = FLDTB(8)
                M_ONPOSUSR.UPDDATE = FLDTB(9)
                M_ONPOSUSR.TEAMVIEWER = FLDTB(10)
                M_ONPOSUSR.USERKANA = FLDTB(11)
                M_ONPOSUSR.PASSWORD = FLDTB(12)
                M_ONPOSUSR.SINJOHO1 = FLDTB(13)
                M_ONPOSUSR.SINJOHO2 = FLDTB(14)
                M_ONPOSUSR.SERVERURL = FLDTB(15)
                M_ONPOSUSR.PCSETTEI = FLDTB(16)
                M_ONPOSUSR.DBBACK = FLDTB(17)
                M_ONPOSUSR.RECOVER1 = FLDTB(18)
                M_ONPOSUSR.RECOVER2 = FLDTB(19)
                M_ONPOSUSR.UPDKBN = FLDTB(20)
                M_ONPOSUSR.UPDKB3 = FLDTB(21)
                M_ONPOSUSR.INFO2 = FLDTB(22)
                M_ONPOSUSR.NYUKIN = FLDTB(23)
                ' Index 24 goes to CAMERA, skipping PCKATA, and reply fields after MSGKBN are not
                ' read into the structure.
                M_ONPOSUSR.CAMERA = FLDTB(24)
                M_ONPOSUSR.SQLKBN = FLDTB(25)
                M_ONPOSUSR.KIGEN2 = FLDTB(26)
                M_ONPOSUSR.USERNAM2 = FLDTB(27)
                M_ONPOSUSR.SVRKIDOU = FLDTB(28)
                M_ONPOSUSR.STARTKBN = FLDTB(29)
                M_ONPOSUSR.MSGDATE = FLDTB(30)
                M_ONPOSUSR.MSGKBN = FLDTB(31)
                ' Derived rather than read: a USERID of 123 gives a USERID2 of 10123.
                ' M_ONREGIUSR_GETALL adds 10000 only for one product name and copies USERID
                ' unchanged otherwise.
                M_ONPOSUSR.USERID2 = M_ONPOSUSR.USERID + 10000

                ' The result becomes True before the companion lookups. So failures in
                ' m_onregiusr2, m_onregiusr3 or the statement step below are traced but never turn
                ' the result back to False.
                M_ONPOSUSR_GET = True

                ' Both companion tables are keyed by the same userid, and their rows land in
                ' M_ONREGIUSR2 and M_ONREGIUSR3. These calls reuse MySQL_SQL, MySQL_CNT and
                ' MySQL_REC, which is why every field of the main row is copied out before them.
                If M_ONREGIUSR2_GET(M_ONPOSUSR.USERID) = False Then
                    TraceOut("M_ONREGIUSR2 GET ERROR")
                End If
                If M_ONREGIUSR3_GET(M_ONPOSUSR.USERID) = False Then
                    TraceOut("M_ONREGIUSR3 GET ERROR")
                End If
                '260202 ユーザーマスタの端末設定項目にサーバーでSQLをする処理が入っている場合はSQLの実効を行う
                If M_ONPOSUSR.SQLKBN = "1" Then
                    ' SQLKBN 1 marks that PCSETTEI carries encoded statements. This inner Try
                    ' keeps a failure here from reaching the outer Catch, so the user row stays
                    ' loaded and the result stays True.
                    Try
                        ' Statements are separated by "//". An empty piece, such as one left by a
                        ' trailing separator, decodes to an empty string and is skipped by the
                        ' check below.
                        Dim twPCSETTEI() As String = Split(M_ONPOSUSR.PCSETTEI, "//")
                        For IDX As Integer = 0 To twPCSETTEI.Length - 1
                            ' Decoding order is %P% to plus, @ to a single quote, $ to a space,
                            ' %S% to SET and %FR% to FROM. For example, UPDATE$T$%S%$A=@x@ becomes
                            ' UPDATE T SET A='x'. Because $ always becomes a space, a literal
                            ' dollar sign cannot be expressed in these statements.
                            Dim twSQL As String = Replace(Replace(Replace(Replace(Replace(twPCSETTEI(IDX), "%P%", "+"), "@", "'"), "$", " "), "%S%", "SET"), "%FR%", "FROM")
                            If twSQL <> "" Then
                                TraceOut("SERVER SQL実効：" & twSQL)
                                MSTDB.Execute(twSQL)
                            End If
                        Next IDX
                        ' Clearing sqlkbn on the server makes the statement batch run once. Any
                        ' failing statement jumps to the Catch before this call, so sqlkbn stays
                        ' at 1 and the whole batch, including the statements that already
                        ' succeeded, is attempted again on the next load.
                        If M_ONREGIUSR_UPD2() = True Then
                            TraceOut("SERVER SQL実効完了")
                        End If
                    Catch ex As Exception
                        TraceOut("SERVER SQL実効失敗")
                    End Try
                End If
            Else
                ' A header whose first column is userid means the query ran but did not return
                ' exactly one row. Only then does ONPHRDB_RET drop to 0. A reply without that
                ' header leaves it at 9.
                If Split(MySQL_REC(0), "<>")(0) = "userid" Then
                    ONPHRDB_RET = 0
                End If
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONPOSUSR_GET", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Reads an m_onregiusr1 row by userid into W_ONPOSUSR, covering fields 0 through 23 only. It
    ''' computes no USERID2, loads no companion tables and has no statement step. Unlike
    ''' M_ONPOSUSR_GET it does not reset ONPHRDB_RET to 9 first, so that value only means something
    ''' if the caller set it beforehand.
    ''' </summary>
    Public Function W_ONPOSUSR_GET(ByVal strCODE As String) As Boolean
        Dim FLDTB() As String
        W_ONPOSUSR_GET = False
        Try
            '
            'SQL文編集
            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from m_onregiusr1"
            ' strCODE is placed without quotes and must be numeric text. An empty string leaves
            ' the condition incomplete, so no single row can come back.
            MySQL_SQL = MySQL_SQL & " where userid  =  " & strCODE

            'SQL文送信
            frm08MySQLServer.ShowDialog()
            ' Same one-row rule as M_ONPOSUSR_GET: the header plus exactly one row, otherwise the
            ' result is False.
            If MySQL_CNT = 2 Then
                '項目分割
                FLDTB = Split(MySQL_REC(1), "<>")

                W_ONPOSUSR.USERID = CInt(FLDTB(0))
                W_ONPOSUSR.MACADDR = FLDTB(1)
                W_ONPOSUSR.CHAIN = FLDTB(2)
                W_ONPOSUSR.TENPO = FLDTB(3)
                W_ONPOSUSR.USERNAME = FLDTB(4)
                W_ONPOSUSR.NETLINE = FLDTB(5)
                W_ONPOSUSR.SUPPORT = CInt(FLDTB(6))
                W_ONPOSUSR.KIGEN = FLDTB(7)
                W_ONPOSUSR.ADDDATE = FLDTB(8)
                W_ONPOSUSR.UPDDATE = FLDTB(9)
                W_ONPOSUSR.TEAMVIEWER = FLDTB(10)
                W_ONPOSUSR.USERKANA = FLDTB(11)
                W_ONPOSUSR.PASSWORD = FLDTB(12)
                W_ONPOSUSR.SINJOHO1 = FLDTB(13)
                W_ONPOSUSR.SINJOHO2 = FLDTB(14)
                W_ONPOSUSR.SERVERURL = FLDTB(15)
                W_ONPOSUSR.PCSETTEI = FLDTB(16)
                W_ONPOSUSR.DBBACK = FLDTB(17)
                W_ONPOSUSR.RECOVER1 = FLDTB(18)
                W_ONPOSUSR.RECOVER2 = FLDTB(19)
                W_ONPOSUSR.UPDKBN = FLDTB(20)
                W_ONPOSUSR.UPDKB3 = FLDTB(21)
                W_ONPOSUSR.INFO2 = FLDTB(22)
                W_ONPOSUSR.NYUKIN = FLDTB(23)
                W_ONPOSUSR_GET = True
            Else
                If Split(MySQL_REC(0), "<>")(0) = "userid" Then
                    ONPHRDB_RET = 0
                End If
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONPOSUSR_GET", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Writes back only username and upddate from M_ONPOSUSR, keyed by its USERID, so M_ONPOSUSR
    ''' must already hold a loaded row. The username goes through SQL_ESC, while upddate is inserted
    ''' as it stands. The result is True only when reply record 0 equals MySQL_OK.
    ''' </summary>
    Public Function M_ONREGIUSR_UPD(ByVal kubun As Boolean) As Boolean
        M_ONREGIUSR_UPD = False
        Try
            'SQL文編集
            MySQL_MODE = "update"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "UPDATE m_onregiusr1"
            MySQL_SQL = MySQL_SQL & "   SET username  = '" & SQL_ESC(M_ONPOSUSR.USERNAME) & "'"
            MySQL_SQL = MySQL_SQL & "     , upddate   = '" & M_ONPOSUSR.UPDDATE & "'"
            MySQL_SQL = MySQL_SQL & " WHERE userid    =  " & M_ONPOSUSR.USERID


            'SQL文送信
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_ONREGIUSR_UPD = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONREGIUSR_UPD", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Empties sqlkbn for the current user, so the statement step in M_ONPOSUSR_GET does not repeat
    ''' on the next load. That step calls this only after every decoded statement has run without an
    ''' exception.
    ''' </summary>
    Public Function M_ONREGIUSR_UPD2() As Boolean
        M_ONREGIUSR_UPD2 = False
        Try
            'SQL文編集
            MySQL_MODE = "update"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "UPDATE m_onregiusr1"
            MySQL_SQL = MySQL_SQL & "   SET sqlkbn    = ''"
            MySQL_SQL = MySQL_SQL & " WHERE userid    =  " & M_ONPOSUSR.USERID


            'SQL文送信
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_ONREGIUSR_UPD2 = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONREGIUSR_UPD2", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Loads the m_onregiusr2 row for strCODE into M_ONREGIUSR2. The code is concatenated without
    ''' quotes. M_ONPOSUSR_GET passes its Integer USERID, which is converted to text implicitly
    ''' under Option Strict Off.
    ''' </summary>
    Public Function M_ONREGIUSR2_GET(ByVal strCODE As String) As Boolean
        Dim FLDTB() As String
        M_ONREGIUSR2_GET = False
        Try
            '
            'SQL文編集
            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from m_onregiusr2"
            MySQL_SQL = MySQL_SQL & " where userid  =  " & strCODE

            'SQL文送信
            frm08MySQLServer.ShowDialog()
            If MySQL_CNT = 2 Then
                '項目分割
                FLDTB = Split(MySQL_REC(1), "<>")
                ' The reply order is USERADDR, RESECON, USERMAIL, TELNO, TANTO, USERADR1,
                ' USERADR2, USERFAXNO, YUBIN, SONOTA, which differs from the declaration order of
                ' M_ONREGIUSR2_REC. Keep this mapping in step with the table, not with the
                ' structure.
                M_ONREGIUSR2.USERID = CInt(FLDTB(0))
                M_ONREGIUSR2.USERADDR = FLDTB(1)
                M_ONREGIUSR2.RESECON = FLDTB(2)
                M_ONREGIUSR2.USERMAIL = FLDTB(3)
                M_ONREGIUSR2.TELNO = FLDTB(4)
                M_ONREGIUSR2.TANTO = FLDTB(5)
                M_ONREGIUSR2.USERADR1 = FLDTB(6)
                M_ONREGIUSR2.USERADR2 = FLDTB(7)
                M_ONREGIUSR2.USERFAXNO = FLDTB(8)
                M_ONREGIUSR2.YUBIN = FLDTB(9)
                M_ONREGIUSR2.SONOTA = FLDTB(10)
                M_ONREGIUSR2_GET = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONREGIUSR2_GET", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Writes every M_ONREGIUSR2 text field through SQL_ESC, keyed by M_ONREGIUSR2.USERID. The
    ''' server columns for TELNO and TANTO are named usertelno and usertanto. Success is recognised
    ''' by comparing reply record 0 with a fixed completion message instead of MySQL_OK.
    ''' </summary>
    Public Function M_ONREGIUSR2_UPD() As Boolean
        M_ONREGIUSR2_UPD = False
        Try
            'SQL文編集
            MySQL_MODE = "update"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "UPDATE m_onregiusr2"
            MySQL_SQL = MySQL_SQL & "   SET useraddr   = '" & SQL_ESC(M_ONREGIUSR2.USERADDR) & "'"
            MySQL_SQL = MySQL_SQL & "     , resecon    = '" & SQL_ESC(M_ONREGIUSR2.RESECON) & "'"
            MySQL_SQL = MySQL_SQL & "     , usermail   = '" & SQL_ESC(M_ONREGIUSR2.USERMAIL) & "'"
            MySQL_SQL = MySQL_SQL & "     , usertelno  = '" & SQL_ESC(M_ONREGIUSR2.TELNO) & "'"
            MySQL_SQL = MySQL_SQL & "     , usertanto  = '" & SQL_ESC(M_ONREGIUSR2.TANTO) & "'"
            MySQL_SQL = MySQL_SQL & "     , useradr1   = '" & SQL_ESC(M_ONREGIUSR2.USERADR1) & "'"
            MySQL_SQL = MySQL_SQL & "     , useradr2   = '" & SQL_ESC(M_ONREGIUSR2.USERADR2) & "'"
            MySQL_SQL = MySQL_SQL & "     , userfaxno  = '" & SQL_ESC(M_ONREGIUSR2.USERFAXNO) & "'"
            MySQL_SQL = MySQL_SQL & "     , yubin      = '" & SQL_ESC(M_ONREGIUSR2.YUBIN) & "'"
            MySQL_SQL = MySQL_SQL & "     , SONOTA     = '" & SQL_ESC(M_ONREGIUSR2.SONOTA) & "'"
            MySQL_SQL = MySQL_SQL & " WHERE userid     =  " & M_ONREGIUSR2.USERID
            '
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = "ＳＱＬ実行完了" Then
                M_ONREGIUSR2_UPD = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONREGIUSR2_UPD", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Reads fields 0 through 15 into M_ONREGIUSR3, including SERIALB and SERIAL2B, which
    ''' M_ONREGIUSR3_UPD does not write back.
    ''' </summary>
    Public Function M_ONREGIUSR3_GET(ByVal strCODE As String) As Boolean
        Dim FLDTB() As String
        M_ONREGIUSR3_GET = False
        Try
            '
            'SQL文編集
            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from m_onregiusr3"
            MySQL_SQL = MySQL_SQL & " where userid  =  " & strCODE
            'SQL文送信
            frm08MySQLServer.ShowDialog()
            If MySQL_CNT = 2 Then
                '項目分割
                FLDTB = Split(MySQL_REC(1), "<>")
                M_ONREGIUSR3.USERID = CInt(FLDTB(0))
                M_ONREGIUSR3.PKGCODE = FLDTB(1)
                M_ONREGIUSR3.HW01 = FLDTB(2)
                M_ONREGIUSR3.HW02 = FLDTB(3)
                M_ONREGIUSR3.HW03 = FLDTB(4)
                M_ONREGIUSR3.HW04 = FLDTB(5)
                M_ONREGIUSR3.HW05 = FLDTB(6)
                M_ONREGIUSR3.HW06 = FLDTB(7)
                M_ONREGIUSR3.HWOTHER = FLDTB(8)
                M_ONREGIUSR3.SERIAL1 = FLDTB(9)
                M_ONREGIUSR3.SERIAL2 = FLDTB(10)
                M_ONREGIUSR3.SERIAL21 = FLDTB(11)
                M_ONREGIUSR3.SERIAL22 = FLDTB(12)
                M_ONREGIUSR3.INFO1 = FLDTB(13)
                M_ONREGIUSR3.SERIALB = FLDTB(14)
                M_ONREGIUSR3.SERIAL2B = FLDTB(15)
                M_ONREGIUSR3_GET = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONREGIUSR3_GET", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Writes M_ONREGIUSR3 back by USERID. HW01 through HW06 are placed without quotes, so they
    ''' must hold numeric text; an empty one leaves nothing after its equals sign and the server
    ''' rejects the whole statement. Success is judged by the same fixed completion message as
    ''' M_ONREGIUSR2_UPD.
    ''' </summary>
    Public Function M_ONREGIUSR3_UPD() As Boolean
        M_ONREGIUSR3_UPD = False
        Try
            'SQL文編集
            MySQL_MODE = "update"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "UPDATE m_onregiusr3"
            MySQL_SQL = MySQL_SQL & "   SET PKGCODE    = '" & M_ONREGIUSR3.PKGCODE & "'"
            MySQL_SQL = MySQL_SQL & "     , HW01       =  " & M_ONREGIUSR3.HW01
            MySQL_SQL = MySQL_SQL & "     , HW02       =  " & M_ONREGIUSR3.HW02
            MySQL_SQL = MySQL_SQL & "     , HW03       =  " & M_ONREGIUSR3.HW03
            MySQL_SQL = MySQL_SQL & "     , HW04       =  " & M_ONREGIUSR3.HW04
            MySQL_SQL = MySQL_SQL & "     , HW05       =  " & M_ONREGIUSR3.HW05
            MySQL_SQL = MySQL_SQL & "     , HW06       =  " & M_ONREGIUSR3.HW06
            MySQL_SQL = MySQL_SQL & "     , HWOTHER    = '" & M_ONREGIUSR3.HWOTHER & "'"
            MySQL_SQL = MySQL_SQL & "     , SERIAL1    = '" & M_ONREGIUSR3.SERIAL1 & "'"
            MySQL_SQL = MySQL_SQL & "     , SERIAL2    = '" & M_ONREGIUSR3.SERIAL2 & "'"
            MySQL_SQL = MySQL_SQL & "     , SERIAL21   = '" & M_ONREGIUSR3.SERIAL21 & "'"
            MySQL_SQL = MySQL_SQL & "     , SERIAL22   = '" & M_ONREGIUSR3.SERIAL22 & "'"
            MySQL_SQL = MySQL_SQL & "     , info1      = '" & M_ONREGIUSR3.INFO1 & "'"
            MySQL_SQL = MySQL_SQL & " WHERE userid     =  " & M_ONREGIUSR3.USERID
            '
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = "ＳＱＬ実行完了" Then
                M_ONREGIUSR3_UPD = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONREGIUSR3_UPD", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Rebinds a userid to a new MAC address. After this, M_ONPOSUSR_GET with the MACADDR kubun
    ''' finds that user by the new value.
    ''' </summary>
    Public Function M_ONREGIUSR_MACADR_UPD(ByVal USERID As Integer, ByVal MACADDR As String) As Boolean
        M_ONREGIUSR_MACADR_UPD = False
        Try
            'SQL文編集
            MySQL_MODE = "update"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "UPDATE m_onregiusr1"
            MySQL_SQL = MySQL_SQL & "   SET macaddr   = '" & MACADDR & "'"
            MySQL_SQL = MySQL_SQL & " WHERE userid    =  " & USERID
            '
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_ONREGIUSR_MACADR_UPD = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONREGIUSR_MACADR_UPD", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Writes startkbn for the user in SYS_USERID. When reboot.txt exists in SYS_DBM_PATH, it first
    ''' replaces SYS_USERID with the second comma-separated field of that file. An empty SYS_USERID
    ''' skips the server update and still returns True.
    ''' </summary>
    Public Function M_ONREGIUSR_STARTKBN(ByVal KUBUN As String) As Boolean
        M_ONREGIUSR_STARTKBN = False
        Try
            '2020/09/04 最初のスタートはSQLのリモートアクセス設定によるので、useridはrebootファイルから読み取り
            If System.IO.File.Exists(SYS_DBM_PATH & "\reboot.txt") Then
                Dim dRE As System.IO.StreamReader
                Dim reCount As String
                Dim w1() As String
                ' The file is read whole as shift_jis and split on commas, so content of 1,123
                ' sets SYS_USERID to 123. A file with no comma makes w1(1) throw; the Catch
                ' reports it and the result stays False.
                dRE = New System.IO.StreamReader(SYS_DBM_PATH & "\reboot.txt", System.Text.Encoding.GetEncoding("shift_jis"))
                reCount = dRE.ReadToEnd
                dRE.Close()
                w1 = reCount.Split(",")
                Dim reKBN As String = w1(0)
                SYS_USERID = w1(1)
            End If
            ' With no user id there is no row to key on, so the function reports success without
            ' sending anything.
            If SYS_USERID = "" Then
                M_ONREGIUSR_STARTKBN = True
                Exit Function
            End If
            'SQL文編集
            MySQL_MODE = "update"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "UPDATE m_onregiusr1"
            MySQL_SQL = MySQL_SQL & "   SET startkbn = '" & KUBUN & "'"
            MySQL_SQL = MySQL_SQL & " WHERE userid   =  " & SYS_USERID
            'SQL文送信
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_ONREGIUSR_STARTKBN = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONREGIUSR_STARTKBN", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Stores pcsettei and dbback for a userid. This is the same pcsettei column that
    ''' M_ONPOSUSR_GET decodes and runs as statements when sqlkbn is 1.
    ''' </summary>
    Public Function M_ONREGIUSR_PCSETTEI_UPD(ByVal USERID As Integer, ByVal PCSETTEI As String, ByVal DBBACK As String) As Boolean
        M_ONREGIUSR_PCSETTEI_UPD = False
        Try
            ' Offline mode returns True without contacting the server, so callers treat the change
            ' as saved even though no update was sent.
            If SYS_OFFLINE_MODE = True Then
                M_ONREGIUSR_PCSETTEI_UPD = True
                Exit Function
            End If

            'SQL文編集
            MySQL_MODE = "update"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "UPDATE m_onregiusr1"
            MySQL_SQL = MySQL_SQL & "   SET pcsettei  = '" & PCSETTEI & "'"

            MySQL_SQL = MySQL_SQL & "   ,   dbback    = '" & DBBACK & "'"
            MySQL_SQL = MySQL_SQL & " WHERE userid    =  " & USERID
            '
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_ONREGIUSR_PCSETTEI_UPD = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONREGIUSR_PCSETTEI_UPD", ex.Message)
        End Try
    End Function


    ''' <summary>
    ''' Looks up the terminal row by MAC address into M_ONPOSTRM. On anything other than one row it
    ''' sets ONPHRDB_RET to 0 when a userid header came back, but it never sets the value to 9
    ''' itself.
    ''' </summary>
    Public Function M_ONPOSTRM_GET(ByVal strCODE As String) As Boolean
        Dim FLDTB() As String
        M_ONPOSTRM_GET = False
        Try
            '
            'SQL文編集
            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from m_onpostrm"
            MySQL_SQL = MySQL_SQL & " where macaddr = '" & strCODE & "'"
            'SQL文送信
            frm08MySQLServer.ShowDialog()
            If MySQL_CNT = 2 Then
                '項目分割
                FLDTB = Split(MySQL_REC(1), "<>")
                M_ONPOSTRM.USERID = CInt(FLDTB(0))
                M_ONPOSTRM.MACADDR = FLDTB(1)
                M_ONPOSTRM.TERMNO = FLDTB(2)
                M_ONPOSTRM.TEAMVIEWER = FLDTB(3)
                M_ONPOSTRM.PCSETTEI = FLDTB(4)
                M_ONPOSTRM.TEISHI = FLDTB(5)
                M_ONPOSTRM.PCNAME = FLDTB(6)
                M_ONPOSTRM.KOUSIN = FLDTB(7)
                M_ONPOSTRM.COMMENT = FLDTB(8)
                M_ONPOSTRM.POSNO = FLDTB(9)
                M_ONPOSTRM.KINOU = FLDTB(10)
                M_ONPOSTRM.SUBNO = FLDTB(11)
                M_ONPOSTRM_GET = True
            Else
                If Split(MySQL_REC(0), "<>")(0) = "userid" Then
                    ONPHRDB_RET = 0
                End If
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONPOSTRM_GET", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Inserts only userid, macaddr, termno, teamviewer, pcsettei and teishi. The pcname, kousin,
    ''' comment, posno, kinou and subno columns are not supplied. pcname and kousin can be written
    ''' afterwards through M_ONPOSTRM_UPD.
    ''' </summary>
    Public Function M_ONPOSTRM_INS() As Boolean
        M_ONPOSTRM_INS = False
        Try
            'SQL文編集
            MySQL_MODE = "insert"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "INSERT INTO m_onpostrm "
            MySQL_SQL = MySQL_SQL & "( userid"
            MySQL_SQL = MySQL_SQL & ", macaddr"
            MySQL_SQL = MySQL_SQL & ", termno"
            MySQL_SQL = MySQL_SQL & ", teamviewer"
            MySQL_SQL = MySQL_SQL & ", pcsettei"
            MySQL_SQL = MySQL_SQL & ", teishi"
            MySQL_SQL = MySQL_SQL & ") VALUES "
            MySQL_SQL = MySQL_SQL & "(  " & M_ONPOSTRM.USERID
            MySQL_SQL = MySQL_SQL & ", '" & M_ONPOSTRM.MACADDR & "'"
            ' termno is the one text field placed without quotes, so M_ONPOSTRM.TERMNO must be
            ' numeric text for this insert.
            MySQL_SQL = MySQL_SQL & ",  " & M_ONPOSTRM.TERMNO
            MySQL_SQL = MySQL_SQL & ", '" & M_ONPOSTRM.TEAMVIEWER & "'"
            MySQL_SQL = MySQL_SQL & ", '" & M_ONPOSTRM.PCSETTEI & "'"
            MySQL_SQL = MySQL_SQL & ", '" & M_ONPOSTRM.TEISHI & "'"
            MySQL_SQL = MySQL_SQL & ")"
            'SQL文送信
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_ONPOSTRM_INS = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONPOSTRM_INS", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Updates termno, pcname, kousin and pcsettei for one terminal. The row is identified by
    ''' userid and macaddr together.
    ''' </summary>
    Public Function M_ONPOSTRM_UPD() As Boolean
        M_ONPOSTRM_UPD = False
        Try
            'SQL文編集
            MySQL_MODE = "update"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "UPDATE m_onpostrm"
            MySQL_SQL = MySQL_SQL & "   SET termno    = '" & M_ONPOSTRM.TERMNO & "'"
            MySQL_SQL = MySQL_SQL & "     , pcname    = '" & M_ONPOSTRM.PCNAME & "'"
            MySQL_SQL = MySQL_SQL & "     , kousin    = '" & M_ONPOSTRM.KOUSIN & "'"
            MySQL_SQL = MySQL_SQL & "     , pcsettei  = '" & M_ONPOSTRM.PCSETTEI & "'"
            MySQL_SQL = MySQL_SQL & " WHERE userid    =  " & M_ONPOSTRM.USERID
            ' The second condition is joined with the %a% token, as in every multi-condition query
            ' in this module.
            MySQL_SQL = MySQL_SQL & "   %a% macaddr   = '" & M_ONPOSTRM.MACADDR & "'"
            '
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_ONPOSTRM_UPD = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONPOSTRM_UPD", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Deletes by macaddr alone, so every m_onpostrm row with that MAC is removed regardless of
    ''' userid.
    ''' </summary>
    Public Function M_ONPOSTRM_DEL() As Boolean
        Dim FLDTB() As String
        M_ONPOSTRM_DEL = False
        Try
            'SQL文編集
            MySQL_MODE = "update"
            MySQL_SQL = "DELETE FROM m_onpostrm WHERE macaddr = '" & M_ONPOSTRM.MACADDR & "'"

            'SQL文送信
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_ONPOSTRM_DEL = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONPOSTRM_DEL", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Loads one m_chain row into M_CHAIN. intCHAIN is an Integer, so the condition is always
    ''' numeric. This must run before M_MSTUPD_GET, which builds its query from M_CHAIN.CHACODE.
    ''' </summary>
    Public Function M_CHAIN_GET(ByVal intCHAIN As Integer) As Boolean
        Dim FLDTB() As String
        M_CHAIN_GET = False
        Try
            '
            'SQL文編集
            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from m_chain"
            MySQL_SQL = MySQL_SQL & " where chacode = " & intCHAIN
            'SQL文送信
            frm08MySQLServer.ShowDialog()
            If MySQL_CNT = 2 Then
                '項目分割
                FLDTB = Split(MySQL_REC(1), "<>")
                M_CHAIN.CHACODE = CInt(FLDTB(0))
                M_CHAIN.CHANAME = FLDTB(1)
                M_CHAIN.CHATROK = FLDTB(2)
                M_CHAIN.CHAPSWD = FLDTB(3)
                M_CHAIN.CHASVER = FLDTB(4)
                M_CHAIN.CHAJOHO = FLDTB(5)
                M_CHAIN.CHAADDR = FLDTB(6)
                M_CHAIN.CHADAIH = FLDTB(7)
                M_CHAIN.CHAUPLD = FLDTB(8)
                M_CHAIN.CHAWKF2 = FLDTB(9)
                M_CHAIN.CHAWKF3 = FLDTB(10)
                M_CHAIN.CHADTEN = FLDTB(11)
                M_CHAIN.CHASEIK = FLDTB(12)
                M_CHAIN.CHATANT = FLDTB(13)
                M_CHAIN.CHAMUPD = FLDTB(14)
                M_CHAIN_GET = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_CHAIN_GET", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Loads the m_pcinfo row for strMACADDR. CHAIN and USERID go through CInt, so an empty or
    ''' non-numeric reply field throws and the function returns False.
    ''' </summary>
    Public Function M_PCINFO_GET(ByVal strMACADDR As String) As Boolean
        Dim FLDTB() As String
        M_PCINFO_GET = False
        Try
            '
            'SQL文編集
            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from m_pcinfo"
            MySQL_SQL = MySQL_SQL & " where macaddr = '" & strMACADDR & "'"
            'SQL文送信
            frm08MySQLServer.ShowDialog()
            If MySQL_CNT = 2 Then
                '項目分割
                FLDTB = Split(MySQL_REC(1), "<>")
                M_PCINFO.MACADDR = FLDTB(0)
                M_PCINFO.PCNAME = FLDTB(1)
                M_PCINFO.LOGINID = FLDTB(2)
                M_PCINFO.PASSWORD = FLDTB(3)
                M_PCINFO.CHAIN = CInt(FLDTB(4))
                M_PCINFO.USERID = CInt(FLDTB(5))
                M_PCINFO.JYOTAI = FLDTB(6)
                M_PCINFO_GET = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_PCINFO_GET", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Inserts all seven M_PCINFO fields. CHAIN and USERID are Integers and go in without quotes;
    ''' the rest are quoted text.
    ''' </summary>
    Public Function M_PCINFO_INS() As Boolean
        M_PCINFO_INS = False
        Try
            'SQL文編集
            MySQL_MODE = "insert"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "INSERT INTO m_pcinfo "
            MySQL_SQL = MySQL_SQL & "( macaddr"
            MySQL_SQL = MySQL_SQL & ", pcname"
            MySQL_SQL = MySQL_SQL & ", loginid"
            MySQL_SQL = MySQL_SQL & ", password"
            MySQL_SQL = MySQL_SQL & ", chain"
            MySQL_SQL = MySQL_SQL & ", userid"
            MySQL_SQL = MySQL_SQL & ", jyotai"
            MySQL_SQL = MySQL_SQL & ") VALUES "
            MySQL_SQL = MySQL_SQL & "( '" & M_PCINFO.MACADDR & "'"
            MySQL_SQL = MySQL_SQL & ", '" & M_PCINFO.PCNAME & "'"
            MySQL_SQL = MySQL_SQL & ", '" & M_PCINFO.LOGINID & "'"
            MySQL_SQL = MySQL_SQL & ", '" & M_PCINFO.PASSWORD & "'"
            MySQL_SQL = MySQL_SQL & ",  " & M_PCINFO.CHAIN
            MySQL_SQL = MySQL_SQL & ",  " & M_PCINFO.USERID
            MySQL_SQL = MySQL_SQL & ", '" & M_PCINFO.JYOTAI & "'"
            MySQL_SQL = MySQL_SQL & ")"
            '
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_PCINFO_INS = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_PCINFO_INS", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Keyed by macaddr, and the password column is not changed. To change a password, this
    ''' statement would need its own SET term.
    ''' </summary>
    Public Function M_PCINFO_UPD() As Boolean
        M_PCINFO_UPD = False
        Try
            'SQL文編集
            MySQL_MODE = "update"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "UPDATE m_pcinfo "
            MySQL_SQL = MySQL_SQL & "   SET pcname  = '" & M_PCINFO.PCNAME & "'"
            MySQL_SQL = MySQL_SQL & "     , loginid = '" & M_PCINFO.LOGINID & "'"
            MySQL_SQL = MySQL_SQL & "     , chain   =  " & M_PCINFO.CHAIN
            MySQL_SQL = MySQL_SQL & "     , userid  =  " & M_PCINFO.USERID
            MySQL_SQL = MySQL_SQL & "     , jyotai  = '" & M_PCINFO.JYOTAI & "'"
            MySQL_SQL = MySQL_SQL & " WHERE macaddr = '" & M_PCINFO.MACADDR & "'"
            '
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_PCINFO_UPD = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_PCINFO_UPD", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Works on m_onpostrm, not m_pcinfo, using MAC_ADDR(0) rather than M_PCINFO. It first checks
    ''' that exactly one terminal row exists for that MAC. Otherwise it shows a message box and
    ''' returns False. When one row exists, it deletes every row with that MAC.
    ''' </summary>
    Public Function M_PCINFO_DEL() As Boolean
        Dim FLDTB() As String
        M_PCINFO_DEL = False
        Try
            'SQL文編集
            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from m_onpostrm"
            ' The existence check and the delete both use the first entry of MAC_ADDR, so that
            ' array must be filled before this is called.
            MySQL_SQL = MySQL_SQL & " where macaddr = '" & MAC_ADDR(0) & "'"
            '
            frm08MySQLServer.ShowDialog()
            ' Zero rows and more than one row both take the not-registered path, so duplicates for
            ' one MAC are never deleted here.
            If MySQL_CNT <> 2 Then
                MsgBox("MACアドレス未登録")
            Else
                'SQL文編集
                MySQL_MODE = "delete"
                MySQL_SQL = ""
                MySQL_SQL = MySQL_SQL & "DELETE FROM m_onpostrm"
                MySQL_SQL = MySQL_SQL & " WHERE macaddr = '" & MAC_ADDR(0) & "'"
                '
                frm08MySQLServer.ShowDialog()
                If MySQL_REC(0) = MySQL_OK Then
                    M_PCINFO_DEL = True
                End If
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_PCINFO_DEL", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Finds the log row for M_USELOG.USERID and USEDATE, which the caller must set first. A
    ''' single-row reply then overwrites all six fields, key fields included.
    ''' </summary>
    Public Function M_USELOG_GET() As Boolean
        Dim FLDTB() As String
        M_USELOG_GET = False
        Try
            '
            'SQL文編集
            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from m_uselog"
            MySQL_SQL = MySQL_SQL & " where userid  =  " & M_USELOG.USERID
            MySQL_SQL = MySQL_SQL & "   %a% usedate = '" & M_USELOG.USEDATE & "'"
            'SQL文送信
            frm08MySQLServer.ShowDialog()
            If MySQL_CNT = 2 Then
                '項目分割
                FLDTB = Split(MySQL_REC(1), "<>")
                M_USELOG.USELOGKEY = FLDTB(0)
                M_USELOG.USERID = FLDTB(1)
                M_USELOG.USEDATE = FLDTB(2)
                M_USELOG.USETIME = FLDTB(3)
                M_USELOG.USEEND = FLDTB(4)
                M_USELOG.VERSION = FLDTB(5)
                M_USELOG_GET = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_USELOG_GET", ex.Message)
        End Try
    End Function
    Public Function M_USELOG_INS() As Boolean
        M_USELOG_INS = False
        Try
            Dim w1() As String = M_USELOG.VERSION.Split(".")
            M_USELOG.VERSION = w1(0) & "." & w1(1) & "." & w1(2) & "." & Microsoft.VisualBasic.Right("0" & w1(3), 2)

            'SQL文編集
            MySQL_MODE = "insert"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "INSERT INTO m_uselog "
            MySQL_SQL = MySQL_SQL & "( uselogkey"
            MySQL_SQL = MySQL_SQL & ", userid"
            MySQL_SQL = MySQL_SQL & ", usedate"
            MySQL_SQL = MySQL_SQL & ", usetime"
            MySQL_SQL = MySQL_SQL & ", useend"
            MySQL_SQL = MySQL_SQL & ", version"
            MySQL_SQL = MySQL_SQL & ") VALUES "
            MySQL_SQL = MySQL_SQL & "( '" & M_USELOG.USELOGKEY & "'"
            MySQL_SQL = MySQL_SQL & ",  " & M_USELOG.USERID
            MySQL_SQL = MySQL_SQL & ", '" & M_USELOG.USEDATE & "'"
            MySQL_SQL = MySQL_SQL & ", '" & M_USELOG.USETIME & "'"
            MySQL_SQL = MySQL_SQL & ", '" & M_USELOG.USEEND & "'"
            MySQL_SQL = MySQL_SQL & ", '" & M_USELOG.VERSION & "'"
            MySQL_SQL = MySQL_SQL & ")"
            TraceOut(MySQL_SQL)

            'SQL文送信
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_USELOG_INS = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_USELOG_INS", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Sets useend and version for the USERID and USEDATE row. The version is sent as it stands, so
    ''' it is padded only if M_USELOG_INS already rewrote it in this buffer.
    ''' </summary>
    Public Function M_USELOG_UPD() As Boolean
        M_USELOG_UPD = False
        Try
            'SQL文編集
            MySQL_MODE = "update"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "UPDATE m_uselog "
            MySQL_SQL = MySQL_SQL & "   SET useend  = '" & M_USELOG.USEEND & "'"
            MySQL_SQL = MySQL_SQL & "     , version = '" & M_USELOG.VERSION & "'"
            MySQL_SQL = MySQL_SQL & " WHERE userid  =  " & M_USELOG.USERID
            MySQL_SQL = MySQL_SQL & "   %a% usedate = '" & M_USELOG.USEDATE & "'"
            '
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_USELOG_UPD = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_USELOG_UPD", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Loads many m_onregiusr1 rows into M_OPOSUSR_TB, reading the same field positions as
    ''' M_ONPOSUSR_GET up to KIGEN2. One bad row is logged and skipped instead of ending the load.
    ''' </summary>
    Public Function M_ONREGIUSR_GETALL() As Boolean
        Dim FLDTB() As String
        M_ONREGIUSR_GETALL = False
        Try
            'SQL文編集
            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from m_onregiusr1"
            ' 2022/02/02
            Select Case SYS_ProductName
                ' The product name picks the userid range. ＯＮレジ loads userids below 10000, ＫＰＯＳ
                ' loads 30001 to 39999 through the two bounds, and any other name adds no
                ' condition and loads the whole table.
                Case "ＯＮレジ"
                    MySQL_SQL = MySQL_SQL & " where userid < 10000"
                Case "ＫＰＯＳ"
                    MySQL_SQL = MySQL_SQL & " where userid > 30000"
                    MySQL_SQL = MySQL_SQL & "   %a% userid < 40000"
                Case Else
            End Select

            'SQL文送信
            frm08MySQLServer.ShowDialog()
            ' Record 0 is the header, so reply row IDX lands at index IDX - 1. With a MySQL_CNT of
            ' 4, the rows fill indexes 0 to 2.
            For IDX As Integer = 1 To MySQL_CNT - 1
                FLDTB = Split(MySQL_REC(IDX), "<>")
                ' The slot is created before the row is parsed. A row that fails inside the inner
                ' Try therefore stays in the table half-filled, and it is still counted.
                ReDim Preserve M_OPOSUSR_TB(IDX - 1)
                ' The inner Catch logs the failure together with the raw record text and moves on
                ' to the next row.
                Try
                    M_OPOSUSR_TB(IDX - 1).USERID = CInt(FLDTB(0))
                    ' Only ＯＮレジ shifts userids by 10000 into USERID2; for example, 123 becomes
                    ' 10123. Other products keep USERID2 equal to USERID.
                    If SYS_ProductName = "ＯＮレジ" Then
                        M_OPOSUSR_TB(IDX - 1).USERID2 = M_OPOSUSR_TB(IDX - 1).USERID + 10000
                    Else
                        M_OPOSUSR_TB(IDX - 1).USERID2 = M_OPOSUSR_TB(IDX - 1).USERID
                    End If
                    M_OPOSUSR_TB(IDX - 1).MACADDR = FLDTB(1)
                    M_OPOSUSR_TB(IDX - 1).CHAIN = FLDTB(2)
                    M_OPOSUSR_TB(IDX - 1).TENPO = FLDTB(3)
                    M_OPOSUSR_TB(IDX - 1).USERNAME = FLDTB(4)
                    M_OPOSUSR_TB(IDX - 1).NETLINE = FLDTB(5)
                    M_OPOSUSR_TB(IDX - 1).SUPPORT = CInt(FLDTB(6))
                    M_OPOSUSR_TB(IDX - 1).KIGEN = FLDTB(7)
                    M_OPOSUSR_TB(IDX - 1).ADDDATE = FLDTB(8)
                    M_OPOSUSR_TB(IDX - 1).UPDDATE = FLDTB(9)
                    M_OPOSUSR_TB(IDX - 1).TEAMVIEWER = FLDTB(10)
                    M_OPOSUSR_TB(IDX - 1).USERKANA = FLDTB(11)
                    M_OPOSUSR_TB(IDX - 1).PASSWORD = FLDTB(12)
                    M_OPOSUSR_TB(IDX - 1).SINJOHO1 = FLDTB(13)
                    M_OPOSUSR_TB(IDX - 1).SINJOHO2 = FLDTB(14)
                    M_OPOSUSR_TB(IDX - 1).SERVERURL = FLDTB(15)
                    M_OPOSUSR_TB(IDX - 1).PCSETTEI = FLDTB(16)
                    M_OPOSUSR_TB(IDX - 1).DBBACK = FLDTB(17)
                    M_OPOSUSR_TB(IDX - 1).RECOVER1 = FLDTB(18)
                    M_OPOSUSR_TB(IDX - 1).RECOVER2 = FLDTB(19)
                    M_OPOSUSR_TB(IDX - 1).UPDKBN = FLDTB(20)
                    M_OPOSUSR_TB(IDX - 1).UPDKB3 = FLDTB(21)
                    M_OPOSUSR_TB(IDX - 1).INFO2 = FLDTB(22)
                    M_OPOSUSR_TB(IDX - 1).NYUKIN = FLDTB(23)
                    M_OPOSUSR_TB(IDX - 1).CAMERA = FLDTB(24)
                    M_OPOSUSR_TB(IDX - 1).SQLKBN = FLDTB(25)
                    ' The bulk load stops at KIGEN2. USERNAM2, SVRKIDOU, STARTKBN, MSGDATE and
                    ' MSGKBN stay at their defaults in these entries.
                    M_OPOSUSR_TB(IDX - 1).KIGEN2 = FLDTB(26)
                Catch ex As Exception
                    ERROR_MESSAGE("mod92MYSQL", "M_ONREGIUSR_GETALL", ex.Message & vbCrLf & MySQL_REC(IDX))
                End Try
            Next IDX
            ' The count equals the number of data records, including any that failed to parse.
            ' With no rows it becomes 0, while the array keeps whatever an earlier load left in
            ' it.
            M_OPOSUSR_CNT = MySQL_CNT - 1
            M_ONREGIUSR_GETALL = True
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONREGIUSR_GETALL", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Inserts M_ORDER as given, without odrdenno or odrnouhin in the column list. The amount, tax
    ''' and total fields are sent as the caller computed them; nothing here derives them from price
    ''' and quantity.
    ''' </summary>
    Public Function M_ORDER_INS() As Boolean
        M_ORDER_INS = False
        Try
            'SQL文編集
            MySQL_MODE = "insert"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "INSERT INTO m_order "
            MySQL_SQL = MySQL_SQL & "( odrdate"
            MySQL_SQL = MySQL_SQL & ", odrtime"
            MySQL_SQL = MySQL_SQL & ", odruserid"
            MySQL_SQL = MySQL_SQL & ", odrsyohin"
            MySQL_SQL = MySQL_SQL & ", odrtanka"
            MySQL_SQL = MySQL_SQL & ", odrsuryo"
            MySQL_SQL = MySQL_SQL & ", odrkingaku"
            MySQL_SQL = MySQL_SQL & ", odrzei"
            MySQL_SQL = MySQL_SQL & ", odrgoukei"
            MySQL_SQL = MySQL_SQL & ", odrkubun"
            MySQL_SQL = MySQL_SQL & ", odrshiharai"
            MySQL_SQL = MySQL_SQL & ", odrnyukin"
            MySQL_SQL = MySQL_SQL & ", odrhaccyu"
            MySQL_SQL = MySQL_SQL & ") VALUES "
            MySQL_SQL = MySQL_SQL & "( '" & M_ORDER.ODRDATE & "'"
            MySQL_SQL = MySQL_SQL & ", '" & M_ORDER.ODRTIME & "'"
            MySQL_SQL = MySQL_SQL & ",  " & M_ORDER.ODRUSERID
            MySQL_SQL = MySQL_SQL & ", '" & M_ORDER.ODRSYOHIN & "'"
            MySQL_SQL = MySQL_SQL & ",  " & M_ORDER.ODRTANKA
            MySQL_SQL = MySQL_SQL & ",  " & M_ORDER.ODRSURYO
            MySQL_SQL = MySQL_SQL & ",  " & M_ORDER.ODRKINGAKU
            MySQL_SQL = MySQL_SQL & ",  " & M_ORDER.ODRZEI
            MySQL_SQL = MySQL_SQL & ",  " & M_ORDER.ODRGOUKEI
            MySQL_SQL = MySQL_SQL & ", '" & M_ORDER.ODRKUBUN & "'"
            MySQL_SQL = MySQL_SQL & ", '" & M_ORDER.ODRSHIHARAI & "'"
            MySQL_SQL = MySQL_SQL & ", '" & M_ORDER.ODRNYUKIN & "'"
            MySQL_SQL = MySQL_SQL & ", '" & M_ORDER.ODRHACCYU & "'"
            MySQL_SQL = MySQL_SQL & ")"
            '
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_ORDER_INS = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ORDER_INS", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Deletes exactly one order by its number. intDENNO is an Integer, so the condition is always
    ''' numeric.
    ''' </summary>
    Public Function M_ORDER_DEL(ByVal intDENNO As Integer) As Boolean
        M_ORDER_DEL = False
        Try
            'SQL文編集
            MySQL_MODE = "delete"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "DELETE FROM m_order "
            MySQL_SQL = MySQL_SQL & " WHERE odrdenno = " & intDENNO
            '
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_ORDER_DEL = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ORDER_DEL", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Marks an order with odrkubun 3 and stamps odrnouhin with today's local date in yyyy/MM/dd
    ''' form.
    ''' </summary>
    Public Function M_ORDER_KANRYO(ByVal intDENNO As Integer) As Boolean
        M_ORDER_KANRYO = False
        Try
            'SQL文編集
            MySQL_MODE = "update"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "UPDATE m_order "
            MySQL_SQL = MySQL_SQL & "   SET odrkubun  = '3'"
            MySQL_SQL = MySQL_SQL & "   ,   odrnouhin = '" & Now.ToString("yyyy/MM/dd") & "'"
            MySQL_SQL = MySQL_SQL & " WHERE odrdenno = " & intDENNO
            'SQL文送信
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_ORDER_KANRYO = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ORDER_KANRYO", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Loads only the first data row of the reply into M_ORDER. Ordering by odrdenno descending
    ''' makes that the highest-numbered order of the user in M_SYSF_TB(1).PARA2.
    ''' </summary>
    Public Function M_ORDER_GETALL(Optional ByVal strKUBUN As String = "") As Boolean
        Dim FLDTB() As String
        Dim wCOUNT As Integer = 0
        M_ORDER_GETALL = False
        Try
            'SQL文編集
            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from m_order where odruserid = " & M_SYSF_TB(1).PARA2 & " order by odrdenno desc"
            'SQL文送信
            frm08MySQLServer.ShowDialog()
            ' One record or none means the header alone or no reply, so the function returns False
            ' with M_ORDER untouched.
            If MySQL_CNT <= 1 Then
                Exit Function
            End If
            Dim IDX As Integer = 1
            FLDTB = Split(MySQL_REC(IDX), "<>")
            M_ORDER.ODRDENNO = CInt(FLDTB(0))
            M_ORDER.ODRDATE = FLDTB(1)
            M_ORDER.ODRTIME = FLDTB(2)
            M_ORDER.ODRUSERID = CInt(FLDTB(3))
            M_ORDER.ODRSYOHIN = FLDTB(4)
            M_ORDER.ODRTANKA = CInt(FLDTB(5))
            M_ORDER.ODRSURYO = CInt(FLDTB(6))
            M_ORDER.ODRKINGAKU = CInt(FLDTB(7))
            M_ORDER.ODRZEI = CInt(FLDTB(8))
            M_ORDER.ODRGOUKEI = CInt(FLDTB(9))
            M_ORDER.ODRKUBUN = FLDTB(10)
            M_ORDER.ODRSHIHARAI = FLDTB(11)
            M_ORDER.ODRNYUKIN = FLDTB(12)
            M_ORDER.ODRHACCYU = FLDTB(13)
            M_ORDER.ODRNOUHIN = FLDTB(14)
            M_ORDER_GETALL = True
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ORDER_GETALL", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Loads the highest-numbered order of the user whose odrkubun is not 9, again reading only the
    ''' first data row into M_ORDER.
    ''' </summary>
    Public Function M_ORDER_GETNEW() As Boolean
        Dim FLDTB() As String
        Dim wCOUNT As Integer = 0
        M_ORDER_GETNEW = False
        Try
            'SQL文編集
            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from m_order"
            MySQL_SQL = MySQL_SQL & " where odruserid = " & M_SYSF_TB(1).PARA2
            MySQL_SQL = MySQL_SQL & "   %a% odrkubun  <> '9'"
            MySQL_SQL = MySQL_SQL & " order by odrdenno desc"
            'SQL文送信
            frm08MySQLServer.ShowDialog()
            ' Only a count of exactly 1 exits early here. Any other short reply reaches the read
            ' of record 1, and a failure there is caught and reported.
            If MySQL_CNT = 1 Then
                Exit Function
            End If
            Dim IDX As Integer = 1
            FLDTB = Split(MySQL_REC(IDX), "<>")
            M_ORDER.ODRDENNO = CInt(FLDTB(0))
            M_ORDER.ODRDATE = FLDTB(1)
            M_ORDER.ODRTIME = FLDTB(2)
            M_ORDER.ODRUSERID = CInt(FLDTB(3))
            M_ORDER.ODRSYOHIN = FLDTB(4)
            M_ORDER.ODRTANKA = CInt(FLDTB(5))
            M_ORDER.ODRSURYO = CInt(FLDTB(6))
            M_ORDER.ODRKINGAKU = CInt(FLDTB(7))
            M_ORDER.ODRZEI = CInt(FLDTB(8))
            M_ORDER.ODRGOUKEI = CInt(FLDTB(9))
            M_ORDER.ODRKUBUN = FLDTB(10)
            M_ORDER.ODRSHIHARAI = FLDTB(11)
            M_ORDER.ODRNYUKIN = FLDTB(12)
            M_ORDER.ODRHACCYU = FLDTB(13)
            M_ORDER.ODRNOUHIN = FLDTB(14)
            M_ORDER_GETNEW = True
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ORDER_GETALL", ex.Message)
        End Try
    End Function
    Public Function M_TOIAWASE_INS() As Boolean
    End Function
    ''' <summary>
    ''' Loads the inquiry rows of one user into M_TOIAWASE_TB. Only rows with the expected field
    ''' count are kept, and M_TOIAWASE_CNT counts the kept rows.
    ''' </summary>
    Public Function M_TOIAWASE_GETALL(ByVal intUSERID As Integer) As Boolean
        Dim FLDTB() As String
        Dim wCOUNT As Integer = 0
        M_TOIAWASE_GETALL = False
        Try
            'SQL文編集
            MySQL_MODE = "select"
            MySQL_SQL = "select * from m_toiawase where toiusrid = " & intUSERID
            'SQL文送信
            frm08MySQLServer.ShowDialog()
            Dim wIndex As Integer = 0
            For IDX As Integer = 1 To MySQL_CNT - 1
                FLDTB = Split(MySQL_REC(IDX), "<>")
                ' Rows that do not split into exactly 16 fields are skipped without a log entry. A
                ' text field that itself contains "<>" would do this. wIndex counts only kept
                ' rows, so the table stays contiguous.
                If FLDTB.Length = 16 Then

                    ReDim Preserve M_TOIAWASE_TB(wIndex)

                    M_TOIAWASE_TB(wIndex).TOIUKENO = CInt(FLDTB(0))
                    M_TOIAWASE_TB(wIndex).TOIUSRID = CInt(FLDTB(1))
                    M_TOIAWASE_TB(wIndex).TOITDATE = FLDTB(2)
                    M_TOIAWASE_TB(wIndex).TOITTANT = FLDTB(3)
                    M_TOIAWASE_TB(wIndex).TOITTKBN = FLDTB(4)
                    M_TOIAWASE_TB(wIndex).TOITGKBN = FLDTB(5)
                    M_TOIAWASE_TB(wIndex).TOITNAIY = FLDTB(6)
                    M_TOIAWASE_TB(wIndex).TOISKUBN = FLDTB(7)
                    M_TOIAWASE_TB(wIndex).TOISNAIY = FLDTB(8)
                    M_TOIAWASE_TB(wIndex).TOISDATE = FLDTB(9)
                    M_TOIAWASE_TB(wIndex).TOISTANT = FLDTB(10)
                    M_TOIAWASE_TB(wIndex).TOISPPUP = FLDTB(11)
                    M_TOIAWASE_TB(wIndex).TOIKKUBN = FLDTB(12)
                    M_TOIAWASE_TB(wIndex).TOIKDATE = FLDTB(13)
                    M_TOIAWASE_TB(wIndex).TOIKTANT = FLDTB(14)
                    wIndex += 1
                End If
            Next IDX
            ' Entries past the count can remain from an earlier, longer load, so readers must stop
            ' at M_TOIAWASE_CNT.
            M_TOIAWASE_CNT = wIndex
            M_TOIAWASE_GETALL = True
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_TOIAWASE_GETALL", ex.Message)
        End Try
    End Function
    Public Function M_TOIAWASE_GET(ByVal UKENO As Integer) As Boolean
    End Function

    Public Function M_TOIAWASE_KAKUNIN() As Boolean
        M_TOIAWASE_KAKUNIN = False
        Try
            'SQL文編集
            MySQL_MODE = "update"
            'SQL文送信
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_TOIAWASE_KAKUNIN = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_TOIAWASE_KAKUNIN", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Decides whether the daily upload routines may send data for iSDay. Missing upload chain or
    ''' offline mode always answers False.
    ''' </summary>
    Public Function ONPHR_UPLOAD_CHECK(ByVal iSDay As String) As Boolean
        ONPHR_UPLOAD_CHECK = False

        If SYS_UPLOAD_CHAIN = "" Then
            Exit Function
        End If
        If SYS_OFFLINE_MODE = True Then
            Exit Function
        End If
        ' The test setting or development mode alone bypasses the date rule, and the empty branch
        ' falls through to True. This is unlike SET_KAIKEI_KOMOKU, which needs both conditions.
        If M_SYSF_TB(9).PARA1 = "TEST" Or SYS_KAIHATSU_MODE = True Then
        ElseIf iSDay = SYS_EDATE Then
            If SYS_TENKEN_KUBUN <> 2 Then
                Exit Function
            End If
        Else
            Exit Function
        End If
        ONPHR_UPLOAD_CHECK = True
    End Function


    ''' <summary>
    ''' Resets the row buffer that SET_KAIKEI_KOMOKU fills and SVR_KAIKEI_UPLOAD sends. Call it
    ''' before the first row of a run; without the reset, rows from the previous run stay in the
    ''' buffer and are sent again.
    ''' </summary>
    Public Sub SET_KAIKEI_START(ByVal iSDay As String)
        MySQL_SQLGYO_CNT = 0
    End Sub
    ''' <summary>
    ''' Appends one value tuple in the column order chain, userid, edate, tenkban, tensban, tenkens,
    ''' tenking, as declared by SVR_KAIKEI_UPLOAD. With chain 5, user 123, a day value D, item 1,
    ''' sub-item 2, count 3 and amount 1500, the tuple is ( 5, 123,'D', 1, 2, 3, 1500).
    ''' </summary>
    Public Sub SET_KAIKEI_KOMOKU(ByVal iSDay As String, ByVal iKOBAN As Integer, ByVal iFUKUBAN As Integer, ByVal iKENSU As Integer, ByVal iKINGAKU As Integer, Optional ByVal iKOMEI As String = "")
        Try
            Dim wSQL As String
            wSQL = ""
            ' Only when development mode and the TEST setting are both on does it use
            ' SYS_UPLOAD_CHAIN and SYS_USERID_BACK. Otherwise it takes the loaded user's chain and
            ' M_SYSF_TB(1).PARA2, while the other uploads always use SYS_UPLOAD_CHAIN and
            ' SYS_USERID_BACK.
            If SYS_KAIHATSU_MODE = True And M_SYSF_TB(9).PARA1 = "TEST" Then
                wSQL = wSQL & "( " & SYS_UPLOAD_CHAIN
                wSQL = wSQL & ", " & SYS_USERID_BACK
            Else
                wSQL = wSQL & "( " & M_ONPOSUSR.CHAIN
                wSQL = wSQL & ", " & M_SYSF_TB(1).PARA2
            End If
            wSQL = wSQL & ",'" & iSDay & "'"
            wSQL = wSQL & ", " & iKOBAN
            wSQL = wSQL & ", " & iFUKUBAN
            wSQL = wSQL & ", " & iKENSU
            wSQL = wSQL & ", " & iKINGAKU
            wSQL = wSQL & ")"
            ' The buffer grows by one entry per call. The empty Catch swallows any error, so a
            ' failed row is silently left out of the upload.
            ReDim Preserve MySQL_SQLGYO_TB(MySQL_SQLGYO_CNT)
            MySQL_SQLGYO_TB(MySQL_SQLGYO_CNT) = wSQL
            MySQL_SQLGYO_CNT += 1
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Prepares the per-day text file. It deletes DATdd.txt in SYS_LOG_PATH, where dd is characters
    ''' 7 and 8 of iSDay; an eight-character day value ending in 15 gives DAT15.txt. It also records
    ''' the user and day in D_JISSEKI for SET_KAIKEI_KOMOKU_TEXT, so it must run before the first
    ''' text line.
    ''' </summary>
    Public Sub SET_KAIKEI_KOMOKU_START(ByVal iSDay As String)

        ' オープン前にファイルをクリア
        Dim FILFROM As String = SYS_LOG_PATH & "\DAT" & Mid(iSDay, 7, 2) & ".txt"
        If System.IO.File.Exists(FILFROM) = True Then
            System.IO.File.Delete(FILFROM)
        End If
        D_JISSEKI.USERID = SYS_USERID
        D_JISSEKI.EGDATE = iSDay

    End Sub
    Public Sub SET_KAIKEI_KOMOKU_TEXT(ByVal iDATKBN1 As Integer, ByVal iDATKBN2 As Integer, ByVal iDATKBN3 As Integer, ByVal iDATKBN4 As String, ByVal iKOMEI As String, ByVal iKENSU As Integer, ByVal iKINGAKU1 As Integer, Optional ByVal iKINGAKU2 As Integer = 0)

        ' Any error while building or writing the line is swallowed without a log entry, so the
        ' caller never learns that a line was lost.
        Try

            ' Builds user, day, the three numeric codes, iDATKBN4, the name, the count and two
            ' amounts, each followed by a comma, so every line ends with a comma. The name is
            ' written as it stands, so a comma inside it adds a field.
            Dim wSQL As String
            wSQL = ""
            wSQL = wSQL & D_JISSEKI.USERID & ","
            wSQL = wSQL & D_JISSEKI.EGDATE & ","
            wSQL = wSQL & iDATKBN1 & ","
            wSQL = wSQL & iDATKBN2 & ","
            wSQL = wSQL & iDATKBN3 & ","
            wSQL = wSQL & iDATKBN4 & ","
            wSQL = wSQL & iKOMEI & ","
            wSQL = wSQL & iKENSU & ","
            wSQL = wSQL & iKINGAKU1 & ","
            wSQL = wSQL & iKINGAKU2 & ","

            Dim intERR As Integer
            Dim FILFROM As String

            ' FreeFile hands out an unused file number for the legacy FileOpen, PrintLine and
            ' FileClose calls.
            intERR = FreeFile()
            Dim NOW As DateTime = DateTime.Now
            ' The file name carries only the day of month taken from EGDATE, so a file with the
            ' same name can be left over from an earlier month.
            FILFROM = "DAT" & Mid(D_JISSEKI.EGDATE, 7, 2) & ".txt"

            FILFROM = SYS_LOG_PATH & "\" & FILFROM
            If System.IO.File.Exists(FILFROM) = True Then
                ' If the existing file was last written on another calendar day it is overwritten
                ' instead of appended, which discards a leftover file from an earlier month. Both
                ' sides use the local clock.
                If Format(IO.File.GetLastWriteTime(FILFROM), "yyyy/MM/dd") <> NOW.ToString("yyyy/MM/dd") Then
                    FileOpen(intERR, FILFROM, OpenMode.Output)
                Else
                    FileOpen(intERR, FILFROM, OpenMode.Append)
                End If
            Else
                FileOpen(intERR, FILFROM, OpenMode.Output)
            End If

            'テキスト出力
            PrintLine(intERR, wSQL)

            'ファイルクローズ
            FileClose(intERR)
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Replaces one day's d_tenpo rows on the server with the tuples queued by SET_KAIKEI_KOMOKU.
    ''' It deletes the user's rows for iSDay, then inserts the queue in chunks of thirty, sent
    ''' through frm09IxneVikDB. The first failing step ends the upload with False.
    ''' </summary>
    Public Function SVR_KAIKEI_UPLOAD(ByVal iSDay As String) As Boolean
        SVR_KAIKEI_UPLOAD = True

        Try

            ' No upload chain or offline mode counts as success, because Exit Try leaves the
            ' function value at True.
            If SYS_UPLOAD_CHAIN = "" Then Exit Try
            If SYS_OFFLINE_MODE = True Then Exit Try
            SVR_KAIKEI_UPLOAD = False

            ' The day's rows for SYS_USERID_BACK are removed first, so a repeated upload replaces
            ' them rather than duplicating them. If the delete fails, nothing is inserted.
            MySQL_MODE = "delete"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "DELETE FROM d_tenpo"
            MySQL_SQL = MySQL_SQL & " WHERE userid =  " & SYS_USERID_BACK
            MySQL_SQL = MySQL_SQL & "   %a% edate  = '" & iSDay & "'"

            'SQL文送信
            frm09IxneVikDB.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                TraceOut("会計データをアップロードしました。")
            Else
                TraceOut("会計データのアップロードに失敗しました。" & MySQL_REC(0))
                Exit Try
            End If

            MySQL_MODE = "insert"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "INSERT INTO d_tenpo"
            MySQL_SQL = MySQL_SQL & "( chain, userid, edate, tenkban, tensban, tenkens, tenking ) VALUES "

            ' Tuples go out in chunks of at most 30. Up to 30 rows go in one insert, 31 to 60 rows
            ' go as 30 plus the rest, and more than 60 go as 30, 30 and the rest. With 75 rows the
            ' chunks hold rows 0 to 29, 30 to 59 and 60 to 74.
            If MySQL_SQLGYO_CNT < 31 Then
                For IDX As Integer = 0 To MySQL_SQLGYO_CNT - 1
                    MySQL_SQL = MySQL_SQL & MySQL_SQLGYO_TB(IDX)
                    If IDX < MySQL_SQLGYO_CNT - 1 Then
                        MySQL_SQL = MySQL_SQL & ","
                    End If
                Next
                'SQL文送信
                frm09IxneVikDB.ShowDialog()
                If MySQL_REC(0) = MySQL_OK Then
                    TraceOut("会計データをアップロードしました。")
                Else
                    TraceOut("会計データのアップロードに失敗しました。" & MySQL_REC(0))
                    Exit Try
                End If
            Else
                For IDX As Integer = 0 To 29
                    MySQL_SQL = MySQL_SQL & MySQL_SQLGYO_TB(IDX)
                    If IDX < 29 Then
                        MySQL_SQL = MySQL_SQL & ","
                    End If
                Next
                ' In the chunked path each statement is also appended to MySQL_SQL_TB. The first
                ' chunk is placed at whatever MySQL_SQL_CNT holds on entry, and the counter is set
                ' back to 0 only before the second chunk.
                ReDim Preserve MySQL_SQL_TB(MySQL_SQL_CNT)
                MySQL_SQL_TB(MySQL_SQL_CNT) = MySQL_SQL
                MySQL_SQL_CNT += 1

                'SQL文送信
                frm09IxneVikDB.ShowDialog()
                If MySQL_REC(0) = MySQL_OK Then
                    TraceOut("会計データ(1)をアップロードしました。")
                Else
                    TraceOut("会計データ(1)のアップロードに失敗しました。" & MySQL_REC(0))
                    Exit Try
                End If


                MySQL_SQL_CNT = 0
                MySQL_SQL = ""
                MySQL_SQL = MySQL_SQL & "INSERT INTO d_tenpo"
                MySQL_SQL = MySQL_SQL & "( chain, userid, edate, tenkban, tensban, tenkens, tenking ) VALUES "
                If MySQL_SQLGYO_CNT < 61 Then
                    For IDX As Integer = 30 To MySQL_SQLGYO_CNT - 1
                        MySQL_SQL = MySQL_SQL & MySQL_SQLGYO_TB(IDX)
                        If IDX < MySQL_SQLGYO_CNT - 1 Then
                            MySQL_SQL = MySQL_SQL & ","
                        End If
                    Next
                    ReDim Preserve MySQL_SQL_TB(MySQL_SQL_CNT)
                    MySQL_SQL_TB(MySQL_SQL_CNT) = MySQL_SQL
                    MySQL_SQL_CNT += 1
                    'SQL文送信
                    frm09IxneVikDB.ShowDialog()
                    If MySQL_REC(0) = MySQL_OK Then
                        TraceOut("会計データ(2)をアップロードしました。")
                    Else
                        TraceOut("会計データ(2)のアップロードに失敗しました。" & MySQL_REC(0))
                        Exit Try
                    End If
                Else
                    For IDX As Integer = 30 To 59
                        MySQL_SQL = MySQL_SQL & MySQL_SQLGYO_TB(IDX)
                        If IDX < 59 Then
                            MySQL_SQL = MySQL_SQL & ","
                        End If
                    Next
                    ReDim Preserve MySQL_SQL_TB(MySQL_SQL_CNT)
                    MySQL_SQL_TB(MySQL_SQL_CNT) = MySQL_SQL
                    MySQL_SQL_CNT += 1

                    'SQL文送信
                    frm09IxneVikDB.ShowDialog()
                    If MySQL_REC(0) = MySQL_OK Then
                        TraceOut("会計データ(2)をアップロードしました。")
                    Else
                        TraceOut("会計データ(2)のアップロードに失敗しました。" & MySQL_REC(0))
                        Exit Try
                    End If

                    MySQL_SQL_CNT = 0
                    MySQL_SQL = ""
                    MySQL_SQL = MySQL_SQL & "INSERT INTO d_tenpo"
                    MySQL_SQL = MySQL_SQL & "( chain, userid, edate, tenkban, tensban, tenkens, tenking ) VALUES "
                    For IDX As Integer = 60 To MySQL_SQLGYO_CNT - 1
                        MySQL_SQL = MySQL_SQL & MySQL_SQLGYO_TB(IDX)
                        If IDX < MySQL_SQLGYO_CNT - 1 Then
                            MySQL_SQL = MySQL_SQL & ","
                        End If
                    Next
                    ReDim Preserve MySQL_SQL_TB(MySQL_SQL_CNT)
                    MySQL_SQL_TB(MySQL_SQL_CNT) = MySQL_SQL
                    MySQL_SQL_CNT += 1

                    'SQL文送信
                    frm09IxneVikDB.ShowDialog()
                    If MySQL_REC(0) = MySQL_OK Then
                        TraceOut("会計データ(3)をアップロードしました。")
                    Else
                        TraceOut("会計データ(3)のアップロードに失敗しました。" & MySQL_REC(0))
                        Exit Try
                    End If
                End If
            End If
            ' Reached only after every chunk returned MySQL_OK.
            SVR_KAIKEI_UPLOAD = True
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "SVR_KAIKEI_UPLOAD", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Replaces one day's d_bumon rows with PRTBumonData tuples followed by PRTHokenData tuples,
    ''' all in one insert. On success it stamps d_datupd.
    ''' </summary>
    Public Function SVR_BUMON_UPLOAD(ByVal iSDay As String) As Boolean
        SVR_BUMON_UPLOAD = True

        ' When the upload check answers no, nothing is sent and the function still returns True,
        ' so a skipped upload looks the same as a finished one.
        If ONPHR_UPLOAD_CHECK(iSDay) = False Then
            Exit Function
        End If

        TraceOut("部門売上データ　アップロード")
        SVR_BUMON_UPLOAD = False
        Try
            MySQL_MODE = "delete"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "DELETE FROM d_bumon"
            MySQL_SQL = MySQL_SQL & " WHERE userid =  " & SYS_USERID_BACK
            MySQL_SQL = MySQL_SQL & "   %a% edate  = '" & iSDay & "'"
            'SQL文送信
            frm09IxneVikDB.ShowDialog()
            ' A failed delete returns False straight away, before any insert and without the
            ' d_datupd stamp.
            If MySQL_REC(0) <> MySQL_OK Then
                TraceOut("部門売上データのアップロードに失敗しました。")
                Exit Function
            End If
            ' With no PRTBumonData and no PRTHokenData rows, the delete alone is the upload and
            ' the result is True. No d_datupd stamp is written in that case.
            If PRTBumonMeisaiCount + PRTHokenMeisaiCount = 0 Then
                SVR_BUMON_UPLOAD = True
                Exit Try
            End If
            MySQL_MODE = "insert"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "INSERT INTO d_bumon"
            MySQL_SQL = MySQL_SQL & "( chain, userid, edate, bumon, d0010, d0020, d0030, d0040, d0050"
            MySQL_SQL = MySQL_SQL & ") VALUES "
            ' 2023/12/18 中分類あり
            For IDX As Integer = 0 To PRTBumonMeisaiCount - 1
                MySQL_SQL = MySQL_SQL & "( " & SYS_UPLOAD_CHAIN
                MySQL_SQL = MySQL_SQL & ", " & SYS_USERID_BACK
                MySQL_SQL = MySQL_SQL & ",'" & iSDay & "'"
                MySQL_SQL = MySQL_SQL & ", " & PRTBumonData(IDX).BumonCode
                MySQL_SQL = MySQL_SQL & ",''"
                MySQL_SQL = MySQL_SQL & ", " & PRTBumonData(IDX).Tensuu
                MySQL_SQL = MySQL_SQL & ", " & PRTBumonData(IDX).Waribiki
                MySQL_SQL = MySQL_SQL & ", " & PRTBumonData(IDX).Uriage
                MySQL_SQL = MySQL_SQL & ", " & PRTBumonData(IDX).UtiZei
                MySQL_SQL = MySQL_SQL & ")"
                If IDX < PRTBumonMeisaiCount - 1 Then
                    MySQL_SQL = MySQL_SQL & ","
                End If
            Next IDX
            ' PRTHokenData tuples use bumon 1, HokenCode in d0010, Tensuu in d0020 and Uriage in
            ' d0040, with zeros in d0030 and d0050. The comma added before the first of them joins
            ' the two lists: two PRTBumonData rows and one PRTHokenData row give three tuples
            ' separated by two commas.
            For IDX As Integer = 0 To PRTHokenMeisaiCount - 1
                If IDX = 0 And PRTBumonMeisaiCount > 0 Then
                    MySQL_SQL = MySQL_SQL & ","
                End If
                MySQL_SQL = MySQL_SQL & "( " & SYS_UPLOAD_CHAIN
                MySQL_SQL = MySQL_SQL & ", " & SYS_USERID_BACK
                MySQL_SQL = MySQL_SQL & ",'" & iSDay & "'"
                MySQL_SQL = MySQL_SQL & ", 1"
                MySQL_SQL = MySQL_SQL & ",'" & PRTHokenData(IDX).HokenCode & "'"
                MySQL_SQL = MySQL_SQL & ", " & PRTHokenData(IDX).Tensuu
                MySQL_SQL = MySQL_SQL & ", 0"
                MySQL_SQL = MySQL_SQL & ", " & PRTHokenData(IDX).Uriage
                MySQL_SQL = MySQL_SQL & ", 0"
                MySQL_SQL = MySQL_SQL & ")"
                If IDX < PRTHokenMeisaiCount - 1 Then
                    MySQL_SQL = MySQL_SQL & ","
                End If
            Next IDX
            'SQL文送信
            frm09IxneVikDB.ShowDialog()
            If MySQL_REC(0) <> MySQL_OK Then
                TraceOut("部門売上データのアップロードに失敗しました。")
                Exit Try
            Else
                TraceOut("部門売上データをアップロードしました。")
                ' The stamp is written for TENKEN_KIKAN_FROM, not for iSDay.
                D_DATUPD_INS(TENKEN_KIKAN_FROM, "d_bumon")
            End If
            SVR_BUMON_UPLOAD = True
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "SVR_BUMON_UPLOAD", ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Replaces one day's d_tanpin rows with one tuple per PRTPLUData entry: PLUCode quoted, then
    ''' Tensuu, Uriage, Nebiki and UtiZei in d0010 to d0040. On success it stamps d_datupd for
    ''' TENKEN_KIKAN_FROM.
    ''' </summary>
    Public Function SVR_TANPIN_UPLOAD(ByVal iSDay As String) As Boolean
        SVR_TANPIN_UPLOAD = True

        If ONPHR_UPLOAD_CHECK(iSDay) = False Then
            Exit Function
        End If

        TraceOut("単品売上データ　アップロード : " & PRTPLUMeisaiCount)
        SVR_TANPIN_UPLOAD = False
        ' With no item rows it returns False once the check has passed, without deleting the day's
        ' existing rows.
        If PRTPLUMeisaiCount = 0 Then Exit Function

        ' 単品売上データ書き込み
        Try
            MySQL_MODE = "delete"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "DELETE FROM d_tanpin"
            MySQL_SQL = MySQL_SQL & " WHERE userid =  " & SYS_USERID_BACK
            MySQL_SQL = MySQL_SQL & "   %a% edate  = '" & iSDay & "'"
            'SQL文送信
            frm09IxneVikDB.ShowDialog()
            If MySQL_REC(0) <> MySQL_OK Then
                TraceOut("単品売上データをアップロード前の削除処理に失敗しました。")
                Exit Try
            End If
            MySQL_MODE = "insert"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "INSERT INTO d_tanpin"
            MySQL_SQL = MySQL_SQL & "( chain, userid, edate, plucd, d0010, d0020, d0030, d0040"
            MySQL_SQL = MySQL_SQL & ") VALUES "
            For IDX As Integer = 0 To PRTPLUMeisaiCount - 1
                MySQL_SQL = MySQL_SQL & "( " & SYS_UPLOAD_CHAIN
                MySQL_SQL = MySQL_SQL & ", " & SYS_USERID_BACK
                MySQL_SQL = MySQL_SQL & ",'" & iSDay & "'"
                MySQL_SQL = MySQL_SQL & ",'" & PRTPLUData(IDX).PLUCode & "'"
                MySQL_SQL = MySQL_SQL & ", " & PRTPLUData(IDX).Tensuu
                MySQL_SQL = MySQL_SQL & ", " & PRTPLUData(IDX).Uriage
                MySQL_SQL = MySQL_SQL & ", " & PRTPLUData(IDX).Nebiki
                MySQL_SQL = MySQL_SQL & ", " & PRTPLUData(IDX).UtiZei
                MySQL_SQL = MySQL_SQL & ")"
                If IDX < PRTPLUMeisaiCount - 1 Then
                    MySQL_SQL = MySQL_SQL & ","
                End If
            Next IDX
            'SQL文送信
            frm09IxneVikDB.ShowDialog()
            If MySQL_REC(0) <> MySQL_OK Then
                TraceOut("単品売上データのアップロードに失敗しました。")
                Exit Try
            Else
                TraceOut("単品売上データをアップロードしました。")
                D_DATUPD_INS(TENKEN_KIKAN_FROM, "d_tanpin")
            End If
            SVR_TANPIN_UPLOAD = True
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "SVR_TANPIN_UPLOAD", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Queues statements for frm09IxneVikDB and sends them in batches of intSEND, retrying on
    ''' failure. strTABLE is used only in the trace messages.
    ''' </summary>
    Public Function MySQL_SQL_SET(ByVal strTABLE As String, ByVal strSQL As String, ByVal intSEND As Integer) As Boolean
        MySQL_SQL_SET = False
        ' No upload chain or offline mode drops the statement without queuing it and returns True.
        If SYS_UPLOAD_CHAIN = "" Then GoTo TEND
        If SYS_OFFLINE_MODE = True Then GoTo TEND

        ' An empty strSQL is a flush request. It sends whatever is queued, or returns True at once
        ' when the queue is empty.
        If strSQL = "" Then
            If MySQL_SQL_CNT <= 0 Then
                GoTo TEND
            End If
        Else
            ReDim Preserve MySQL_SQL_TB(MySQL_SQL_CNT)
            MySQL_SQL_TB(MySQL_SQL_CNT) = strSQL
            MySQL_SQL_CNT = MySQL_SQL_CNT + 1
            ' Statements accumulate until the queue reaches intSEND. With an intSEND of 10, the
            ' first nine calls only queue and the tenth sends all ten. An intSEND of 1 or less
            ' sends every statement straight away.
            If MySQL_SQL_CNT < intSEND Then
                GoTo TEND
            End If
        End If

        ' MySQL_MODE is not set here, so the batch goes out in whatever mode the caller left.
        Dim wCNT As Integer = 0

        Do
            'SQL文送信
            frm09IxneVikDB.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                GoTo TOK1
            End If
            ' Allows up to six sends with a one-second pause between them. Attempts run with wCNT
            ' from 0 to 5, and the loop leaves after the sixth failure, about five seconds in.
            If wCNT >= 5 Then
                Exit Do
            End If
            wCNT += 1
            System.Threading.Thread.Sleep(1000)
        Loop
        ' On failure the queue is kept, so the next call sends these statements again together
        ' with its own. The function returns False.
        TraceOut(strTABLE & "のアップロードに失敗しました。")
        Exit Function
TOK1:
        TraceOut(strTABLE & "のアップロードに成功しました。")
        ' A successful send resets only the counter. MySQL_SQL_TB keeps its old entries until
        ' later statements overwrite them.
        MySQL_SQL_CNT = 0
TEND:
        MySQL_SQL_SET = True
    End Function



    ''' <summary>
    ''' Same delete-then-insert scheme as SVR_BUMON_UPLOAD, applied to d_jikan. One tuple per
    ''' PRTJikanData entry carries JIKAN, then Ninzuu, Tensuu, Uriage, Nebiki and UtiZei in d0010 to
    ''' d0050.
    ''' </summary>
    Public Function SVR_JIKAN_UPLOAD(ByVal iSDay As String) As Boolean
        SVR_JIKAN_UPLOAD = True

        If ONPHR_UPLOAD_CHECK(iSDay) = False Then
            Exit Function
        End If

        TraceOut("時間帯売上データ　アップロード")
        SVR_JIKAN_UPLOAD = False
        Try
            MySQL_MODE = "delete"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "DELETE FROM d_jikan"
            MySQL_SQL = MySQL_SQL & " WHERE userid =  " & SYS_USERID_BACK
            MySQL_SQL = MySQL_SQL & "   %a% edate  = '" & iSDay & "'"
            'SQL文送信
            frm09IxneVikDB.ShowDialog()
            If MySQL_REC(0) <> MySQL_OK Then
                TraceOut("時間帯売上データのアップロードに失敗しました。")
                Exit Try
            End If
            MySQL_MODE = "insert"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "INSERT INTO d_jikan"
            MySQL_SQL = MySQL_SQL & "( chain, userid, edate, jikan, d0010, d0020, d0030, d0040, d0050"
            MySQL_SQL = MySQL_SQL & ") VALUES "
            For IDX As Integer = 0 To PRTJikanMeisaiCount - 1
                MySQL_SQL = MySQL_SQL & "( " & SYS_UPLOAD_CHAIN
                MySQL_SQL = MySQL_SQL & ", " & SYS_USERID_BACK
                MySQL_SQL = MySQL_SQL & ",'" & iSDay & "'"
                MySQL_SQL = MySQL_SQL & ", " & PRTJikanData(IDX).JIKAN
                MySQL_SQL = MySQL_SQL & ", " & PRTJikanData(IDX).Ninzuu
                MySQL_SQL = MySQL_SQL & ", " & PRTJikanData(IDX).Tensuu
                MySQL_SQL = MySQL_SQL & ", " & PRTJikanData(IDX).Uriage
                MySQL_SQL = MySQL_SQL & ", " & PRTJikanData(IDX).Nebiki
                MySQL_SQL = MySQL_SQL & ", " & PRTJikanData(IDX).UtiZei
                MySQL_SQL = MySQL_SQL & ")"
                If IDX < PRTJikanMeisaiCount - 1 Then
                    MySQL_SQL = MySQL_SQL & ","
                End If
            Next IDX
            'SQL文送信
            frm09IxneVikDB.ShowDialog()
            If MySQL_REC(0) <> MySQL_OK Then
                TraceOut("時間帯売上データのアップロードに失敗しました。")
                Exit Try
            Else
                TraceOut("時間帯売上データをアップロードしました。")
                D_DATUPD_INS(TENKEN_KIKAN_FROM, "d_jikan")
            End If
            SVR_JIKAN_UPLOAD = True
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "SVR_JIKAN_UPLOAD", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Uploads the local prescription records for iSDay one record at a time. Each round trip
    ''' deletes the remote copy and, for records flagged 0 in D0190, inserts it again. It stops at
    ''' the first failure and stamps d_datupd only after all records succeed.
    ''' </summary>
    Public Function D_REZEPT_INS(ByVal iSDay As String) As Boolean
        D_REZEPT_INS = True

        TraceOut("SYS_UPLOAD_CHAIN = " & SYS_UPLOAD_CHAIN)
        TraceOut("SYS_OFFLINE_MODE = " & SYS_OFFLINE_MODE)
        TraceOut(iSDay & " : " & SYS_EDATE)
        TraceOut("SYS_TENKEN_KUBUN = " & SYS_TENKEN_KUBUN)

        TraceOut("処方せんデータ　アップロード")
        D_REZEPT_INS = False
        Dim wRS As ADODB.Recordset = Nothing
        Try
            Dim wSQL As String = ""
            ' In mline mode the statements queued in MySQL_SQL_TB with MySQL_SQL_CNT are sent
            ' together, so each record's delete and insert go out in one dialog call.
            MySQL_MODE = "mline"
            wSQL = wSQL & "SELECT DM_RZPT.*, DM_KNJA.D0040 AS SEIKBN"
            wSQL = wSQL & "  FROM DM_RZPT INNER JOIN DM_KNJA ON DM_RZPT.D0010 = DM_KNJA.D0010"
            wSQL = wSQL & " WHERE DM_RZPT.D0230 = '" & iSDay & "'"
            ' The local query joins DM_RZPT to DM_KNJA on D0010 and adds DM_KNJA.D0040 as SEIKBN.
            ' Because it is an inner join, records without a DM_KNJA match are not uploaded.
            wRS = MSTDB.Execute(wSQL)

            Do While wRS.EOF = False
                ' Declared inside the loop, wCNT restarts at 0 for every record. ReDim Preserve
                ' then trims MySQL_SQL_TB to this record's one or two statements.
                Dim wCNT As Integer = 0
                MySQL_SQL = ""
                ' The remote delete is keyed by user, D0010 and D0020, so re-running a day
                ' replaces each record instead of duplicating it.
                MySQL_SQL = MySQL_SQL & "DELETE FROM d_rezept"
                MySQL_SQL = MySQL_SQL & " WHERE userid =  " & SYS_USERID_BACK
                MySQL_SQL = MySQL_SQL & "   %a% d0010  =  " & wRS.Fields("D0010").Value
                MySQL_SQL = MySQL_SQL & "   %a% d0020  = '" & wRS.Fields("D0020").Value & "'"
                ReDim Preserve MySQL_SQL_TB(wCNT)
                MySQL_SQL_TB(wCNT) = MySQL_SQL
                wCNT += 1
                ' Only records whose D0190 is 0 are re-inserted. Any other value leaves the record
                ' deleted on the server.
                If wRS.Fields("D0190").Value = "0" Then
                    MySQL_SQL = ""
                    MySQL_SQL = MySQL_SQL & "INSERT INTO d_rezept"
                    MySQL_SQL = MySQL_SQL & "( chain, userid, d0010, d0020, d0030, d0040, d0050, d0060, d0065, d0070, d0080"
                    MySQL_SQL = MySQL_SQL & ", d0090, d0100, d0110, d0120, d0121, d0122, d0130, d0140, d0180, d0185"
                    MySQL_SQL = MySQL_SQL & ", d1010, d1020, d1030, d1035, d1040, d1050, d1060, d1070 ) VALUES "

                    MySQL_SQL = MySQL_SQL & "( " & SYS_UPLOAD_CHAIN
                    MySQL_SQL = MySQL_SQL & ", " & SYS_USERID_BACK
                    MySQL_SQL = MySQL_SQL & ", " & wRS.Fields("D0010").Value
                    MySQL_SQL = MySQL_SQL & ",'" & wRS.Fields("D0020").Value & "'"
                    MySQL_SQL = MySQL_SQL & ",'" & wRS.Fields("D0030").Value & "'"
                    MySQL_SQL = MySQL_SQL & ",'" & wRS.Fields("D0040").Value & "'"
                    MySQL_SQL = MySQL_SQL & ",'" & wRS.Fields("D0050").Value & "'"
                    MySQL_SQL = MySQL_SQL & ",'" & wRS.Fields("D0060").Value & "'"
                    MySQL_SQL = MySQL_SQL & ", " & wRS.Fields("D0065").Value
                    MySQL_SQL = MySQL_SQL & ",'" & wRS.Fields("D0070").Value & "'"
                    MySQL_SQL = MySQL_SQL & ", " & wRS.Fields("D0080").Value
                    MySQL_SQL = MySQL_SQL & ", " & wRS.Fields("D0090").Value
                    MySQL_SQL = MySQL_SQL & ", " & wRS.Fields("D0100").Value
                    MySQL_SQL = MySQL_SQL & ", " & wRS.Fields("D0110").Value
                    MySQL_SQL = MySQL_SQL & ", " & wRS.Fields("D0120").Value
                    MySQL_SQL = MySQL_SQL & ", " & wRS.Fields("D0121").Value
                    MySQL_SQL = MySQL_SQL & ", " & wRS.Fields("D0122").Value
                    MySQL_SQL = MySQL_SQL & ", " & wRS.Fields("D0130").Value
                    MySQL_SQL = MySQL_SQL & ", " & wRS.Fields("D0140").Value
                    MySQL_SQL = MySQL_SQL & ", " & wRS.Fields("D0180").Value
                    MySQL_SQL = MySQL_SQL & ", " & wRS.Fields("D0185").Value
                    MySQL_SQL = MySQL_SQL & ", " & wRS.Fields("D1010").Value
                    MySQL_SQL = MySQL_SQL & ", " & wRS.Fields("D1020").Value
                    MySQL_SQL = MySQL_SQL & ", " & wRS.Fields("D1030").Value
                    ' The d1035 column receives SEIKBN from DM_KNJA rather than a field of
                    ' DM_RZPT.
                    MySQL_SQL = MySQL_SQL & ", " & wRS.Fields("SEIKBN").Value
                    MySQL_SQL = MySQL_SQL & ",'" & wRS.Fields("D1040").Value & "'"
                    MySQL_SQL = MySQL_SQL & ",'" & wRS.Fields("D1050").Value & "'"
                    MySQL_SQL = MySQL_SQL & ",'" & wRS.Fields("D1060").Value & "'"
                    MySQL_SQL = MySQL_SQL & ",'" & wRS.Fields("D1070").Value & "'"
                    MySQL_SQL = MySQL_SQL & ")"
                    ReDim Preserve MySQL_SQL_TB(wCNT)
                    MySQL_SQL_TB(wCNT) = MySQL_SQL
                    wCNT += 1
                End If
                MySQL_SQL_CNT = wCNT

                'SQL文送信
                frm09IxneVikDB.ShowDialog()
                ' The first failed record ends the loop. Records already sent stay uploaded, the
                ' rest are not, no d_datupd stamp is written, and the Finally block closes the
                ' recordset.
                If MySQL_REC(0) <> MySQL_OK Then
                    TraceOut("処方せんデータのアップロードに失敗しました。")
                    Exit Try
                End If
                wRS.MoveNext()
            Loop

            TraceOut("処方せんデータをアップロードしました。")
            wRS.Close()
            ' The stamp is written for TENKEN_KIKAN_FROM, after every record has been sent
            ' successfully.
            D_DATUPD_INS(TENKEN_KIKAN_FROM, "d_rezept")
            wRS = Nothing
            D_REZEPT_INS = True
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "D_REZEPT_INS", ex.Message)
        Finally
            ' Closes the recordset on every exit path that left it open, including an exception
            ' during the query or the loop.
            If wRS IsNot Nothing AndAlso wRS.State <> ADODB.ObjectStateEnum.adStateClosed Then
                wRS.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Loads the master-update flags for the chain in M_CHAIN, so M_CHAIN_GET must run first.
    ''' </summary>
    Public Function M_MSTUPD_GET() As Boolean
        Dim FLDTB() As String
        M_MSTUPD_GET = False
        Try
            'SQL文編集
            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from m_mstupd"
            MySQL_SQL = MySQL_SQL & " where updchcd = " & M_CHAIN.CHACODE
            'SQL文送信
            frm09IxneVikDB.ShowDialog()
            ' Replies through frm09IxneVikDB are handled with one extra record throughout this
            ' module. A single row therefore needs a MySQL_CNT of 3 and is still read from record
            ' 1.
            If MySQL_CNT = 3 Then
                '項目分割
                FLDTB = Split(MySQL_REC(1), "<>")
                M_MSTUPD.updchcd = CInt(FLDTB(0))
                M_MSTUPD.updsysf = FLDTB(1)
                M_MSTUPD.updtant = FLDTB(2)
                M_MSTUPD.updbumn = FLDTB(3)
                M_MSTUPD.updbrui = FLDTB(4)
                M_MSTUPD.upditem = FLDTB(5)
                M_MSTUPD.updnebi = FLDTB(6)
                M_MSTUPD.updtori = FLDTB(7)
                M_MSTUPD.updpset = FLDTB(8)
                M_MSTUPD.updriyu = FLDTB(9)
                M_MSTUPD.updtenp = FLDTB(10)
                M_MSTUPD.updsire = FLDTB(11)
                M_MSTUPD.updswak = FLDTB(12)
                M_MSTUPD_GET = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_MSTUPD_GET", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Only tests that exactly one m_corp row has CRP equal to intCORP. No fields are kept, and
    ''' errors go to a message box rather than ERROR_MESSAGE.
    ''' </summary>
    Public Function M_CORP_GET(ByVal intCORP As Integer) As Boolean
        Dim FLDTB() As String
        M_CORP_GET = False
        Try
            'SQL文編集
            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = "SELECT * FROM m_corp WHERE CRP = " & intCORP
            'SQL文送信
            frm08MySQLServer.ShowDialog()
            If MySQL_CNT = 2 Then
                M_CORP_GET = True
            End If
        Catch ex As Exception
            MsgBox("M_CORP_GET:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Fetches notices newer than those held locally and copies each into D_OSHI through
    ''' D_OSHI_INS. There is no list buffer; M_OSHIRASE holds only the last row processed.
    ''' </summary>
    Public Function M_OSHIRASE_GETALL() As Boolean
        Dim FLDTB() As String
        Dim MAXIDX As Integer
        M_OSHIRASE_GETALL = False
        Try
            'SQL文編集
            MAXIDX = D_OSHI_MAXNO()
            ' The value from D_OSHI_MAXNO is the lower bound of the fetch: only notices with a
            ' larger osiidx come back.
            MySQL_MODE = "select"
            MySQL_SQL = ""
            'SQL文編集

            Select Case SYS_SYS_NAME

                ' SYS_SYS_NAME picks the table: m_oshirase for IxneVik and m_oshiraseK for KPOS.
                ' Any other name leaves MySQL_SQL empty.
                Case "IxneVik"

                    MySQL_SQL = MySQL_SQL & "select * from m_oshirase where osiidx  > " & MAXIDX
                Case "KPOS"

                    MySQL_SQL = MySQL_SQL & "select * from m_oshiraseK where osiidx > " & MAXIDX
                Case Else

            End Select

            'SQL文送信
            frm08MySQLServer.ShowDialog()

            ' Every data record is parsed in reply order. An exception on one row ends the loop,
            ' leaving earlier rows already passed to D_OSHI_INS and the function returning False.
            For IDX As Integer = 1 To MySQL_CNT - 1
                FLDTB = Split(MySQL_REC(IDX), "<>")
                M_OSHIRASE.OSIIDX = CInt(FLDTB(0))
                M_OSHIRASE.OSIKBN = FLDTB(1)
                M_OSHIRASE.OSIGRP = FLDTB(2)
                M_OSHIRASE.OSIDAT = FLDTB(3)
                M_OSHIRASE.OSIICO = FLDTB(4)
                M_OSHIRASE.OSIMSG = FLDTB(5)
                M_OSHIRASE.OSIURL = FLDTB(6)
                M_OSHIRASE.OSIKGN = FLDTB(7)
                D_OSHI.D0010 = M_OSHIRASE.OSIIDX
                D_OSHI.D0020 = M_OSHIRASE.OSIKBN
                D_OSHI.D0030 = M_OSHIRASE.OSIGRP
                D_OSHI.D0040 = M_OSHIRASE.OSIDAT
                D_OSHI.D0050 = M_OSHIRASE.OSIICO
                D_OSHI.D0060 = M_OSHIRASE.OSIMSG
                D_OSHI.D0070 = M_OSHIRASE.OSIURL
                ' D0080 always starts at 0 for a newly copied notice.
                D_OSHI.D0080 = 0
                D_OSHI.D0090 = M_OSHIRASE.OSIKGN
                Call D_OSHI_INS()
            Next
            M_OSHIRASE_GETALL = True
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_OSHIRASE_GETALL", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Reads one transfer into D_TENIDO by the userid, dendat and denban already set in it. delkbn
    ''' is not read back here.
    ''' </summary>
    Public Function D_TENIDO_GET() As Boolean
        Dim FLDTB() As String
        D_TENIDO_GET = False
        Try
            'SQL文編集
            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from d_tenido"
            MySQL_SQL = MySQL_SQL & " WHERE userid    =  " & D_TENIDO.userid
            MySQL_SQL = MySQL_SQL & "   %a% dendat    = '" & D_TENIDO.dendat & "'"
            MySQL_SQL = MySQL_SQL & "   %a% denban    =  " & D_TENIDO.denban
            '
            frm09IxneVikDB.ShowDialog()
            ' Follows the frm09IxneVikDB convention: one row gives a MySQL_CNT of 3.
            If MySQL_CNT = 3 Then
                '項目分割
                FLDTB = Split(MySQL_REC(1), "<>")
                D_TENIDO.userid = CInt(FLDTB(0))
                D_TENIDO.dendat = FLDTB(1)
                D_TENIDO.denban = CInt(FLDTB(2))
                D_TENIDO.uketen = CInt(FLDTB(3))
                D_TENIDO.ukedat = FLDTB(4)
                D_TENIDO.goukei = CInt(FLDTB(5))
                D_TENIDO.idotxt = FLDTB(6)
                D_TENIDO_GET = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "D_TENIDO_GET", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Inserts all eight D_TENIDO fields, delkbn included as it stands, and traces the statement
    ''' before sending.
    ''' </summary>
    Public Function D_TENIDO_INS() As Boolean
        D_TENIDO_INS = False
        Try
            'SQL文編集
            MySQL_MODE = "insert"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "INSERT INTO d_tenido "
            MySQL_SQL = MySQL_SQL & "( userid"
            MySQL_SQL = MySQL_SQL & ", dendat"
            MySQL_SQL = MySQL_SQL & ", denban"
            MySQL_SQL = MySQL_SQL & ", uketen"
            MySQL_SQL = MySQL_SQL & ", ukedat"
            MySQL_SQL = MySQL_SQL & ", goukei"
            MySQL_SQL = MySQL_SQL & ", idotxt"
            MySQL_SQL = MySQL_SQL & ", delkbn"
            MySQL_SQL = MySQL_SQL & ") VALUES "
            MySQL_SQL = MySQL_SQL & "(  " & D_TENIDO.userid
            MySQL_SQL = MySQL_SQL & ", '" & D_TENIDO.dendat & "'"
            MySQL_SQL = MySQL_SQL & ",  " & D_TENIDO.denban
            MySQL_SQL = MySQL_SQL & ",  " & D_TENIDO.uketen
            MySQL_SQL = MySQL_SQL & ", '" & D_TENIDO.ukedat & "'"
            MySQL_SQL = MySQL_SQL & ",  " & D_TENIDO.goukei
            MySQL_SQL = MySQL_SQL & ", '" & D_TENIDO.idotxt & "'"
            MySQL_SQL = MySQL_SQL & ", '" & D_TENIDO.delkbn & "'"
            MySQL_SQL = MySQL_SQL & ")"

            TraceOut(MySQL_SQL)

            'SQL文送信
            frm09IxneVikDB.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                D_TENIDO_INS = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "D_TENIDO_INS", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Fills ukedat for one transfer identified by the userid, dendat and denban triple.
    ''' </summary>
    Public Function D_TENIDO_UPD() As Boolean
        D_TENIDO_UPD = False
        Try
            'SQL文編集
            MySQL_MODE = "update"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "UPDATE d_tenido "
            MySQL_SQL = MySQL_SQL & "   SET ukedat    = '" & D_TENIDO.ukedat & "'"
            MySQL_SQL = MySQL_SQL & " WHERE userid    =  " & D_TENIDO.userid
            MySQL_SQL = MySQL_SQL & "   %a% dendat    = '" & D_TENIDO.dendat & "'"
            MySQL_SQL = MySQL_SQL & "   %a% denban    =  " & D_TENIDO.denban

            TraceOut(MySQL_SQL)

            frm09IxneVikDB.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                D_TENIDO_UPD = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "D_TENIDO_UPD", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Empties ukedat and sets delkbn to 1 for one transfer. After this the row matches the mode 1
    ''' filter of D_TENIDO_GETALL again whenever its uketen matches.
    ''' </summary>
    Public Function D_TENIDO_UPD2() As Boolean
        D_TENIDO_UPD2 = False
        Try
            'SQL文編集
            MySQL_MODE = "update"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "UPDATE d_tenido "
            MySQL_SQL = MySQL_SQL & "   SET ukedat    = ''"
            MySQL_SQL = MySQL_SQL & "     , delkbn    = '1'"
            MySQL_SQL = MySQL_SQL & " WHERE userid    =  " & D_TENIDO.userid
            MySQL_SQL = MySQL_SQL & "   %a% dendat    = '" & D_TENIDO.dendat & "'"
            MySQL_SQL = MySQL_SQL & "   %a% denban    =  " & D_TENIDO.denban

            TraceOut(MySQL_SQL)
            frm09IxneVikDB.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                D_TENIDO_UPD2 = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "D_TENIDO_UPD2", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Removes one transfer by the userid, dendat and denban triple, tracing the statement first.
    ''' </summary>
    Public Function D_TENIDO_DEL() As Boolean
        D_TENIDO_DEL = False
        Try
            'SQL文編集
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "DELETE FROM d_tenido"
            MySQL_SQL = MySQL_SQL & " WHERE userid    =  " & D_TENIDO.userid
            MySQL_SQL = MySQL_SQL & "   %a% dendat    = '" & D_TENIDO.dendat & "'"
            MySQL_SQL = MySQL_SQL & "   %a% denban    =  " & D_TENIDO.denban
            TraceOut(MySQL_SQL)
            'SQL文送信
            frm09IxneVikDB.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                D_TENIDO_DEL = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("", "D_TENIDO_DEL", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Loads transfers for one shop id into D_TENIDO_TB, choosing the filter by intUKESUMI.
    ''' </summary>
    Public Function D_TENIDO_GETALL(ByVal intTENID As Integer, Optional ByVal intUKESUMI As Integer = 0) As Boolean
        Dim FLDTB() As String
        '
        D_TENIDO_GETALL = False
        Try
            'SQL文編集
            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from d_tenido"
            ' Mode 0 selects transfers where the id is either userid or uketen, joined with the
            ' %o% token. Mode 1 selects those with that uketen whose ukedat is still empty. Any
            ' other value adds no condition and reads the whole table.
            If intUKESUMI = 0 Then
                MySQL_SQL = MySQL_SQL & " where (userid = " & intTENID & " %o% uketen = " & intTENID & ")"
            ElseIf intUKESUMI = 1 Then
                MySQL_SQL = MySQL_SQL & " where (uketen = " & intTENID & " %a% ukedat = '')"
            End If
            'SQL文送信
            frm09IxneVikDB.ShowDialog()
            ' Count and result are set before the row check, so an empty reply returns True with
            ' D_TENIDO_CNT 0 and D_TENIDO_TB left as it was.
            D_TENIDO_CNT = 0
            D_TENIDO_GETALL = True
            If MySQL_CNT <= 1 Then
                Exit Function
            End If
            ' The loop stops at MySQL_CNT - 2, leaving out the extra frm09IxneVikDB record. A
            ' MySQL_CNT of 5 reads records 1 to 3 into indexes 0 to 2 and gives a count of 3.
            For IDX As Integer = 1 To MySQL_CNT - 2
                FLDTB = Split(MySQL_REC(IDX), "<>")
                ReDim Preserve D_TENIDO_TB(IDX - 1)
                D_TENIDO_TB(IDX - 1).userid = CInt(FLDTB(0))
                D_TENIDO_TB(IDX - 1).dendat = FLDTB(1)
                D_TENIDO_TB(IDX - 1).denban = CInt(FLDTB(2))
                D_TENIDO_TB(IDX - 1).uketen = CInt(FLDTB(3))
                D_TENIDO_TB(IDX - 1).ukedat = FLDTB(4)
                D_TENIDO_TB(IDX - 1).goukei = CInt(FLDTB(5))
                D_TENIDO_TB(IDX - 1).idotxt = FLDTB(6)
                D_TENIDO_TB(IDX - 1).delkbn = FLDTB(7)
            Next IDX
            D_TENIDO_CNT = MySQL_CNT - 2
            D_TENIDO_GETALL = True
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "D_TENIDO_GETALL", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Traces the message locally, then inserts it into s_errmsg with the local timestamp and the
    ''' user in M_SYSF_TB(1).PARA2. A server failure is only traced, never raised.
    ''' </summary>
    Public Sub S_ERRMSG_INS(ByVal ERRMSG As String)
        Try
            TraceOut("** " & ERRMSG)
            MySQL_MODE = "insert"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "INSERT INTO s_errmsg ( msgtime, msguser, msgtext ) VALUES ( "
            ' The timestamp uses the local clock in yyyy/MM/dd HH:mm:ss form, with the day first
            ' and the time after a space.
            MySQL_SQL = MySQL_SQL & " '" & Now.ToString("yyyy/MM/dd HH:mm:ss") & "'"
            MySQL_SQL = MySQL_SQL & ", " & M_SYSF_TB(1).PARA2
            MySQL_SQL = MySQL_SQL & ",'" & SQL_ESC(ERRMSG) & "'"
            MySQL_SQL = MySQL_SQL & " )"
            'SQL文送信
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) <> MySQL_OK Then
                TraceOut("ERROR : " & MySQL_REC(0))
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "S_ERRMSG_INS", ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Prepares text for a single-quoted SQL literal by doubling backslashes, then single quotes:
    ''' It's becomes It''s, and a\b becomes a\\b. Concatenating with an empty string first turns
    ''' Nothing into an empty string, so a missing value yields ''.
    ''' </summary>
    Private Function SQL_ESC(ByVal strTEXT As String) As String
        Return Replace(Replace(strTEXT & "", "\", "\\"), "'", "''")
    End Function
    ''' <summary>
    ''' Removes the s_umex rows of one day for the user in M_SYSF_TB(1).PARA2.
    ''' </summary>
    Public Function S_UMEX_DEL(ByVal strEDATE As String) As Boolean
        S_UMEX_DEL = False
        Try
            'SQL文編集
            MySQL_MODE = "delete"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "DELETE FROM s_umex "
            MySQL_SQL = MySQL_SQL & " WHERE edate  = '" & strEDATE & "'"
            MySQL_SQL = MySQL_SQL & "   %a% userid =  " & M_SYSF_TB(1).PARA2
            'SQL文送信
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                S_UMEX_DEL = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "S_UMEX_DEL", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Loads one member row into M_ONLKAN by userid and kanid, decoding the three Base64 text
    ''' fields.
    ''' </summary>
    Public Function M_ONLKAN_GET(ByVal intUSERID As Integer, ByVal intKANID As Integer) As Boolean
        Dim FLDTB() As String
        M_ONLKAN_GET = False
        ONPHRDB_RET = 9
        Try
            '
            'SQL文編集
            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from m_onlkan"
            MySQL_SQL = MySQL_SQL & " where userid = " & intUSERID
            MySQL_SQL = MySQL_SQL & "   %a% kanid  = " & intKANID
            'SQL文送信
            frm08MySQLServer.ShowDialog()
            FLDTB = Split(MySQL_REC(0), "<>")
            ' Any reply whose first header column is not userid is treated as a failure, with
            ' ONPHRDB_RET left at 9.
            If FLDTB(0) <> "userid" Then   '会員情報
                Exit Function
            End If
            ' From here ONPHRDB_RET is 0, even if no member row follows.
            ONPHRDB_RET = 0

            Dim myTmpstr As String
            Dim Encode2 As System.Text.Encoding
            Dim abyChar() As Byte

            myTmpstr = ""
            ' All data records are joined end to end without a separator before one split. With no
            ' data record the joined text is empty, CInt of the empty first field throws, and the
            ' function returns False with ONPHRDB_RET already 0.
            For IDX As Integer = 1 To MySQL_CNT - 1
                myTmpstr = myTmpstr & MySQL_REC(IDX)
            Next IDX

            FLDTB = Split(myTmpstr, "<>")
            M_ONLKAN.userid = CInt(FLDTB(0))
            M_ONLKAN.kanid = FLDTB(1)
            M_ONLKAN.kanna = FLDTB(2)
            ' kann2, addr1 and addr2 are Base64 text whose bytes are decoded as code page 932. A
            ' field that is not valid Base64 throws, and the function returns False.
            abyChar = Convert.FromBase64String(FLDTB(3))
            Encode2 = System.Text.Encoding.GetEncoding(932)
            M_ONLKAN.kann2 = Encode2.GetString(abyChar)
            M_ONLKAN.yubin = FLDTB(4)
            abyChar = Convert.FromBase64String(FLDTB(5))
            Encode2 = System.Text.Encoding.GetEncoding(932)
            M_ONLKAN.addr1 = Encode2.GetString(abyChar)
            abyChar = Convert.FromBase64String(FLDTB(6))
            Encode2 = System.Text.Encoding.GetEncoding(932)
            M_ONLKAN.addr2 = Encode2.GetString(abyChar)

            M_ONLKAN.email = FLDTB(7)
            M_ONLKAN.telno = FLDTB(8)
            M_ONLKAN.okkbn = FLDTB(9)
            M_ONLKAN.dlkbn = FLDTB(10)
            M_ONLKAN.updtim = FLDTB(11)
            M_ONLKAN.payqid = FLDTB(12)
            M_ONLKAN.cardcp = FLDTB(13)
            M_ONLKAN.cardno = FLDTB(14)
            M_ONLKAN.cardkg = FLDTB(15)
            M_ONLKAN.cardna = FLDTB(16)
            M_ONLKAN_GET = True

        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONLKAN_GET", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Inserts a new member from M_ONLKAN. Contact fields go through SQL_ESC, and the payment
    ''' fields get fixed starting values.
    ''' </summary>
    Public Function M_ONLKAN_INS() As Boolean
        M_ONLKAN_INS = False
        Try
            'SQL文編集
            MySQL_MODE = "insert"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "INSERT INTO m_onlkan "
            MySQL_SQL = MySQL_SQL & "( userid"
            MySQL_SQL = MySQL_SQL & ", kanid"
            MySQL_SQL = MySQL_SQL & ", kanna"
            MySQL_SQL = MySQL_SQL & ", kann2"
            MySQL_SQL = MySQL_SQL & ", yubin"
            MySQL_SQL = MySQL_SQL & ", addr1"
            MySQL_SQL = MySQL_SQL & ", addr2"
            MySQL_SQL = MySQL_SQL & ", email"
            MySQL_SQL = MySQL_SQL & ", telno"
            MySQL_SQL = MySQL_SQL & ", okkbn"
            MySQL_SQL = MySQL_SQL & ", updtim"
            MySQL_SQL = MySQL_SQL & ", payqid"
            MySQL_SQL = MySQL_SQL & ", cardcp"
            MySQL_SQL = MySQL_SQL & ", cardno"
            MySQL_SQL = MySQL_SQL & ", cardkg"
            MySQL_SQL = MySQL_SQL & ", cardna"
            MySQL_SQL = MySQL_SQL & ") VALUES "

            MySQL_SQL = MySQL_SQL & "(  " & M_ONLKAN.userid
            ' kanid goes in without quotes, so it must hold numeric text, matching the Integer
            ' that M_ONLKAN_GET takes.
            MySQL_SQL = MySQL_SQL & ",  " & M_ONLKAN.kanid
            MySQL_SQL = MySQL_SQL & ", '" & SQL_ESC(M_ONLKAN.kanna) & "'"
            MySQL_SQL = MySQL_SQL & ", '" & SQL_ESC(M_ONLKAN.kann2) & "'"
            MySQL_SQL = MySQL_SQL & ", '" & SQL_ESC(M_ONLKAN.yubin) & "'"
            MySQL_SQL = MySQL_SQL & ", '" & SQL_ESC(M_ONLKAN.addr1) & "'"
            MySQL_SQL = MySQL_SQL & ", '" & SQL_ESC(M_ONLKAN.addr2) & "'"
            MySQL_SQL = MySQL_SQL & ", '" & SQL_ESC(M_ONLKAN.email) & "'"
            MySQL_SQL = MySQL_SQL & ", '" & SQL_ESC(M_ONLKAN.telno) & "'"
            ' New members start with okkbn 0, empty updtim, payqid, cardcp, cardno and cardna, and
            ' cardkg 0. dlkbn is not in the column list.
            MySQL_SQL = MySQL_SQL & ", '0'"
            MySQL_SQL = MySQL_SQL & ", ''"
            MySQL_SQL = MySQL_SQL & ", ''"
            MySQL_SQL = MySQL_SQL & ", ''"
            MySQL_SQL = MySQL_SQL & ", ''"
            MySQL_SQL = MySQL_SQL & ",  0"
            MySQL_SQL = MySQL_SQL & ", ''"
            MySQL_SQL = MySQL_SQL & ")"

            'SQL文送信
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_ONLKAN_INS = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONLKAN_INS", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Updates the contact fields and okkbn of one member. Card and payment columns, dlkbn and
    ''' updtim are left untouched.
    ''' </summary>
    Public Function M_ONLKAN_UPD() As Boolean
        M_ONLKAN_UPD = False
        Try
            'SQL文編集
            MySQL_MODE = "update"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "UPDATE m_onlkan"
            MySQL_SQL = MySQL_SQL & "   SET kanna  = '" & SQL_ESC(M_ONLKAN.kanna) & "'"
            MySQL_SQL = MySQL_SQL & "     , kann2  = '" & SQL_ESC(M_ONLKAN.kann2) & "'"
            MySQL_SQL = MySQL_SQL & "     , yubin  = '" & SQL_ESC(M_ONLKAN.yubin) & "'"
            MySQL_SQL = MySQL_SQL & "     , addr1  = '" & SQL_ESC(M_ONLKAN.addr1) & "'"
            MySQL_SQL = MySQL_SQL & "     , addr2  = '" & SQL_ESC(M_ONLKAN.addr2) & "'"
            MySQL_SQL = MySQL_SQL & "     , email  = '" & SQL_ESC(M_ONLKAN.email) & "'"
            MySQL_SQL = MySQL_SQL & "     , telno  = '" & SQL_ESC(M_ONLKAN.telno) & "'"
            MySQL_SQL = MySQL_SQL & "     , okkbn  = '" & SQL_ESC(M_ONLKAN.okkbn) & "'"
            MySQL_SQL = MySQL_SQL & " WHERE userid =  " & M_ONLKAN.userid
            MySQL_SQL = MySQL_SQL & "   %a% kanid  =  " & M_ONLKAN.kanid
            '
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_ONLKAN_UPD = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONLKAN_UPD", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Sets dlkbn to 1 for the member in M_ONLKAN. No function in this module sets it back.
    ''' </summary>
    Public Function M_ONLKAN_UPD_DLKBN() As Boolean
        M_ONLKAN_UPD_DLKBN = False
        Try
            'SQL文編集
            MySQL_MODE = "update"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "UPDATE m_onlkan"
            MySQL_SQL = MySQL_SQL & "   SET dlkbn  = '1'"
            MySQL_SQL = MySQL_SQL & " WHERE userid =  " & M_ONLKAN.userid
            MySQL_SQL = MySQL_SQL & "   %a% kanid  =  " & M_ONLKAN.kanid
            '
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_ONLKAN_UPD_DLKBN = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONLKAN_UPD_DLKBN", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Copies the D_OLSK buffer to the server's d_onlsei table, with userid and seikyu first and
    ''' then D0010 through D0150. D0020 to D0050 go in without quotes and must be numeric.
    ''' D_OLSK_INS writes the same buffer to the local D_OLSK table.
    ''' </summary>
    Public Function D_ONLSEI_INS() As Boolean
        D_ONLSEI_INS = False
        Try
            'SQL文編集
            MySQL_MODE = "insert"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "INSERT INTO d_onlsei "
            MySQL_SQL = MySQL_SQL & "( userid"
            MySQL_SQL = MySQL_SQL & ", seikyu"
            MySQL_SQL = MySQL_SQL & ", D0010"
            MySQL_SQL = MySQL_SQL & ", D0020"
            MySQL_SQL = MySQL_SQL & ", D0030"
            MySQL_SQL = MySQL_SQL & ", D0040"
            MySQL_SQL = MySQL_SQL & ", D0050"
            MySQL_SQL = MySQL_SQL & ", D0060"
            MySQL_SQL = MySQL_SQL & ", D0070"
            MySQL_SQL = MySQL_SQL & ", D0080"
            MySQL_SQL = MySQL_SQL & ", D0090"
            MySQL_SQL = MySQL_SQL & ", D0100"
            MySQL_SQL = MySQL_SQL & ", D0110"
            MySQL_SQL = MySQL_SQL & ", D0120"
            MySQL_SQL = MySQL_SQL & ", D0130"
            MySQL_SQL = MySQL_SQL & ", D0140"
            MySQL_SQL = MySQL_SQL & ", D0150"
            MySQL_SQL = MySQL_SQL & ") VALUES "
            MySQL_SQL = MySQL_SQL & "(  " & D_OLSK.userid
            MySQL_SQL = MySQL_SQL & ",  " & D_OLSK.seikyu
            MySQL_SQL = MySQL_SQL & ", '" & D_OLSK.D0010 & "'"
            MySQL_SQL = MySQL_SQL & ",  " & D_OLSK.D0020
            MySQL_SQL = MySQL_SQL & ",  " & D_OLSK.D0030
            MySQL_SQL = MySQL_SQL & ",  " & D_OLSK.D0040
            MySQL_SQL = MySQL_SQL & ",  " & D_OLSK.D0050
            MySQL_SQL = MySQL_SQL & ", '" & D_OLSK.D0060 & "'"
            MySQL_SQL = MySQL_SQL & ", '" & D_OLSK.D0070 & "'"
            MySQL_SQL = MySQL_SQL & ", '" & D_OLSK.D0080 & "'"
            MySQL_SQL = MySQL_SQL & ", '" & D_OLSK.D0090 & "'"
            MySQL_SQL = MySQL_SQL & ", '" & D_OLSK.D0100 & "'"
            MySQL_SQL = MySQL_SQL & ", '" & D_OLSK.D0110 & "'"
            MySQL_SQL = MySQL_SQL & ", '" & D_OLSK.D0120 & "'"
            MySQL_SQL = MySQL_SQL & ", '" & D_OLSK.D0130 & "'"
            MySQL_SQL = MySQL_SQL & ", '" & D_OLSK.D0140 & "'"
            MySQL_SQL = MySQL_SQL & ", '" & D_OLSK.D0150 & "'"
            MySQL_SQL = MySQL_SQL & ")"
            'SQL文送信
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) <> MySQL_OK Then
                Exit Function
            End If
            D_ONLSEI_INS = True
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "D_ONLSEI_INS", ex.Message)
        End Try
    End Function
    Public Function D_ONLSEI_GETALL() As Boolean
        Dim FLDTB() As String
        D_ONLSEI_GETALL = False
        Try
            'SQL文編集
            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from d_onlsei"
            '
            frm09IxneVikDB.ShowDialog()
            D_ONLSEI_GETALL = True
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "D_ONLSEI_GETALL", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Writes D_OLSK to the local D_OLSK table through MSTDB.Execute rather than through the server
    ''' dialog forms, with D0010 through D0180. The result stays False on any exception because it
    ''' is assigned True only after Execute returns.
    ''' </summary>
    Public Function D_OLSK_INS() As Boolean
        Try
            Dim SQL As String
            SQL = ""
            SQL = SQL & "INSERT INTO D_OLSK "
            SQL = SQL & "( D0010"
            SQL = SQL & ", D0020"
            SQL = SQL & ", D0030"
            SQL = SQL & ", D0040"
            SQL = SQL & ", D0050"
            SQL = SQL & ", D0060"
            SQL = SQL & ", D0070"
            SQL = SQL & ", D0080"
            SQL = SQL & ", D0090"
            SQL = SQL & ", D0100"
            SQL = SQL & ", D0110"
            SQL = SQL & ", D0120"
            SQL = SQL & ", D0130"
            SQL = SQL & ", D0140"
            SQL = SQL & ", D0150"
            SQL = SQL & ", D0160"
            SQL = SQL & ", D0170"
            SQL = SQL & ", D0180"
            SQL = SQL & ") VALUES "
            SQL = SQL & "( '" & D_OLSK.D0010 & "'"
            SQL = SQL & ",  " & D_OLSK.D0020
            SQL = SQL & ",  " & D_OLSK.D0030
            SQL = SQL & ",  " & D_OLSK.D0040
            SQL = SQL & ",  " & D_OLSK.D0050
            SQL = SQL & ", '" & D_OLSK.D0060 & "'"
            SQL = SQL & ", '" & D_OLSK.D0070 & "'"
            SQL = SQL & ", '" & D_OLSK.D0080 & "'"
            SQL = SQL & ", '" & D_OLSK.D0090 & "'"
            SQL = SQL & ", '" & D_OLSK.D0100 & "'"
            SQL = SQL & ", '" & D_OLSK.D0110 & "'"
            SQL = SQL & ", '" & D_OLSK.D0120 & "'"
            SQL = SQL & ", '" & D_OLSK.D0130 & "'"
            SQL = SQL & ", '" & D_OLSK.D0140 & "'"
            SQL = SQL & ", '" & D_OLSK.D0150 & "'"
            SQL = SQL & ", '" & D_OLSK.D0160 & "'"
            SQL = SQL & ", '" & D_OLSK.D0170 & "'"
            SQL = SQL & ", '" & D_OLSK.D0180 & "'"
            SQL = SQL & ")"
            MSTDB.Execute(SQL)
            D_OLSK_INS = True
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "D_OLSK_INS", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Records when a table's data for a day was last uploaded. It queues a delete of the old
    ''' d_datupd row for user, day and table name, then an insert of a fresh one, and sends both in
    ''' one mline call.
    ''' </summary>
    Public Function D_DATUPD_INS(ByVal iSDay As String, ByVal iTName As String) As Boolean
        D_DATUPD_INS = False
        Try

            MySQL_MODE = "mline"

            Dim wCNT As Integer = 0
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "DELETE FROM d_datupd"
            MySQL_SQL = MySQL_SQL & " WHERE userid = " & SYS_USERID_BACK
            MySQL_SQL = MySQL_SQL & "   %a% edate  = '" & iSDay & "'"
            MySQL_SQL = MySQL_SQL & "   %a% tblname  = '" & iTName & "'"
            ReDim Preserve MySQL_SQL_TB(wCNT)
            MySQL_SQL_TB(wCNT) = MySQL_SQL
            wCNT += 1

            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "INSERT INTO d_datupd"
            MySQL_SQL = MySQL_SQL & "( chain, userid, edate, tblname, insdate"
            MySQL_SQL = MySQL_SQL & ") VALUES "

            MySQL_SQL = MySQL_SQL & "( " & SYS_UPLOAD_CHAIN
            MySQL_SQL = MySQL_SQL & ", " & SYS_USERID_BACK
            MySQL_SQL = MySQL_SQL & ",'" & iSDay & "'"
            MySQL_SQL = MySQL_SQL & ",'" & iTName & "'"
            ' insdate is the local time as 14 digits, from year down to seconds, with no
            ' separators.
            MySQL_SQL = MySQL_SQL & ",'" & Now.ToString("yyyyMMddHHmmss") & "'"

            MySQL_SQL = MySQL_SQL & ")"
            ReDim Preserve MySQL_SQL_TB(wCNT)
            MySQL_SQL_TB(wCNT) = MySQL_SQL
            wCNT += 1
            ' The count tells the sender that exactly the two queued statements belong to this
            ' call, whatever MySQL_SQL_TB held before.
            MySQL_SQL_CNT = wCNT
            'SQL文送信
            frm09IxneVikDB.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                TraceOut("データアップロード日時を更新しました。")
                D_DATUPD_INS = True
            Else
                TraceOut("データアップロード日時の更新に失敗しました。")
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "D_DATUPD_INS", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Empties the teamviewer2 column for M_ONPOSUSR.USERID, so the current user must be loaded
    ''' first.
    ''' </summary>
    Public Function M_UPDKB3_UPD() As Boolean
        M_UPDKB3_UPD = False
        Try
            'SQL文編集
            MySQL_MODE = "update"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "UPDATE m_onregiusr1"
            MySQL_SQL = MySQL_SQL & "   SET teamviewer2 = ''"
            MySQL_SQL = MySQL_SQL & " WHERE userid    =  " & M_ONPOSUSR.USERID
            '
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_UPDKB3_UPD = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_UPDKB3_UPD", ex.Message)
        End Try
    End Function


    ''' <summary>
    ''' Synchronises calendar rows from m_calender into the local calendar through M_CLEN_GET,
    ''' M_CLEN_UPD and M_CLEN_INS. It then stores the highest D0030 seen, so the next call asks only
    ''' for newer rows.
    ''' </summary>
    Public Function M_CALENDER_GETALL() As Boolean
        Dim FLDTB() As String
        M_CALENDER_GETALL = False
        Try
            'SQL文編集
            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from m_calender"
            ' M_SYSF_TB(56).PARA1 holds the highest D0030 loaded so far. Only a 14-character value
            ' is used as the filter; any other length loads the whole table.
            If M_SYSF_TB(56).PARA1.Length = 14 Then
                MySQL_SQL = MySQL_SQL & " where D0030 > '" & M_SYSF_TB(56).PARA1 & "'"
            End If
            'SQL文送信
            frm08MySQLServer.ShowDialog()
            ' ReDim without Preserve clears M_CLEN_TB and sizes it to MySQL_CNT. The rows below go
            ' through the M_CLEN buffer and the local M_CLEN_* functions instead of this array.
            ReDim M_CLEN_TB(MySQL_CNT)
            Dim NEXTLOADDATE As String = ""
            For IDX As Integer = 1 To MySQL_CNT - 1
                FLDTB = Split(MySQL_REC(IDX), "<>")
                M_CLEN.D0010 = FLDTB(0)
                M_CLEN.D0020 = FLDTB(1)
                ' Rows with D0020 1 only update an existing local entry and are never inserted.
                ' Other rows update when present and are inserted otherwise.
                If M_CLEN.D0020 = "1" Then
                    If M_CLEN_GET(FLDTB(0)) = True Then
                        If M_CLEN_UPD() = True Then
                        End If
                    End If
                Else
                    If M_CLEN_GET(FLDTB(0)) = True Then
                        If M_CLEN_UPD() = True Then
                        End If
                    Else
                        M_CLEN_INS()
                    End If
                End If
                ' The largest third field is found by string comparison, which orders same-length
                ' digit strings correctly. Of 00000000000005 and 00000000000012, the second is
                ' kept.
                If NEXTLOADDATE = "" Then
                    NEXTLOADDATE = FLDTB(2)
                ElseIf NEXTLOADDATE < FLDTB(2) Then
                    NEXTLOADDATE = FLDTB(2)
                End If
            Next
            M_CLEN_CNT = MySQL_CNT - 1
            ' The mark is saved through W_SYSF_TB(0) and M_SYSF_UPD(0) only when some row came
            ' back. With no rows the stored mark stays, and the next call repeats the same filter.
            If NEXTLOADDATE <> "" Then
                M_SYSF_TB(56).PARA1 = NEXTLOADDATE
                W_SYSF_TB(0) = M_SYSF_TB(56)
                W_SYSF_CNT = 1
                M_SYSF_UPD(0)
            End If
            M_CALENDER_GETALL = True
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_CALENDER_GETALL", ex.Message)
        End Try
    End Function
End Module
