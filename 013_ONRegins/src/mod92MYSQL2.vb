' Reads and writes the online member, terminal, PC, chain, usage-log, order, inquiry and message
' tables on a MySQL server, and keeps each record in a public module-level structure or array.
' Each routine builds a SQL string in the shared MySQL_SQL, sets MySQL_MODE, opens
' frm08MySQLServer modally, and then reads MySQL_REC and MySQL_CNT: row 0 is treated as the column
' header, data rows start at 1, and each row is split on "<>" and copied into fields by position.
' Write routines report success when MySQL_REC(0) matches the success text. M_ONPOSUSR_GET is the
' central reader: it fills M_ONPOSUSR, loads the m_onregiusr2 and m_onregiusr3 rows, and may run
' SQL held in PCSETTEI. Because every call shares the same globals, calls must not overlap, and
' later routines work on whatever record an earlier GET left loaded.
Partial Module mod92MYSQL2
    ''' <summary>
    ''' Status code for the readers. M_ONPOSUSR_GET resets it to 9 on entry. A reader sets it to 0
    ''' when the reply's first header column is "userid" but the reply does not hold exactly one
    ''' row. No other reader resets it first, so it can still hold the value from an earlier call.
    ''' </summary>
    Public ONPHRDB_RET As Integer

    '--------------------------------------------------------------------------------
    '   オンライン会員システム　レコード構造体定義
    '--------------------------------------------------------------------------------
    'オンライン会員・ＰＯＳユーザーマスタ
    Public Structure M_ONREGIUSR1_REC
        ''' <summary>
        ''' The readers fill these fields by column position from an m_onregiusr1 row:
        ''' M_ONPOSUSR_GET and M_ONREGIUSR_GETALL use columns 0–26, and W_ONPOSUSR_GET uses 0–23.
        ''' They do not assign PCKATA or the fields from USERNAM2 onward. USERID2 is computed, not
        ''' read from a column.
        ''' </summary>
        Public USERID As Integer                    'POSユーザＩＤ
        Public MACADDR As String                    'PＣのＭＡＣアドレス
        ''' <summary>
        ''' Computed as USERID + 10000 by M_ONPOSUSR_GET and M_ONREGIUSR_GETALL; for example, USERID
        ''' 57 gives 10057. W_ONPOSUSR_GET leaves it unset.
        ''' </summary>
        Public USERID2 As Integer                   'オンラインユーザーID
        Public CHAIN As String                      'チェーン
        Public TENPO As String                      '店舗
        Public USERNAME As String                   '会社名
        Public NETLINE As String                    '通信回線
        ''' <summary>
        ''' Declared Integer, so the column text is converted implicitly when assigned. Non-numeric
        ''' text raises an exception, which the reader's Catch reports, and the reader returns
        ''' False.
        ''' </summary>
        Public SUPPORT As Integer                   'サポート契約
        Public KIGEN As String                      'サポート契約期限
        Public ADDDATE As String                    '登録日
        Public UPDDATE As String                    '更新日
        Public TEAMVIEWER As String                 'テラビュー
        Public USERKANA As String                   '担当者
        Public PASSWORD As String                   'パスワード
        Public SINJOHO1 As String                   '新着情報１表示
        Public SINJOHO2 As String                   '新着情報２表示
        Public SERVERURL As String                  'サーバーURL
        ''' <summary>
        ''' Text of SQL statements separated by "//" and written with placeholder tokens.
        ''' M_ONPOSUSR_GET runs it when SQLKBN is "1", and M_ONREGIUSR_PCSETTEI_UPD writes it.
        ''' </summary>
        Public PCSETTEI As String                   'SQL実行文字列
        Public DBBACK As String                     'DB記録媒体
        Public RECOVER1 As String                   'リカバー1
        Public RECOVER2 As String                   'リカバー2
        Public UPDKBN As String                     'データ送信区分
        Public TEAMVIEWER2 As String                '代理接続
        Public INFO2 As String                      '新着情報２
        Public NYUKIN As String                     'チェーン入金区分
        Public PCKATA As String                     'ハードウェア型番
        Public CAMERA As String                     'カメラ
        ''' <summary>
        ''' "1" makes the next M_ONPOSUSR_GET run the PCSETTEI statements. M_ONREGIUSR_UPD2 then
        ''' blanks the column so the same batch does not run again on the following start.
        ''' </summary>
        Public SQLKBN As String                     'SQL実行区分
        Public KIGEN2 As String                     'モバイルユーザー期限
        Public USERNAM2 As String
        Public USERADDR As String
        Public RESECON As String
        Public SVRKIDOU As String
        Public MSGNO As String
        Public KIDOKU As String
    End Structure

    '   ユーザ情報2　m_onregiusr2
    Public Structure M_ONREGIUSR2_REC
        ''' <summary>
        ''' M_ONREGIUSR2_GET fills these in table-column order, which differs from the declaration
        ''' order. Column 1 is USERADDR, 2 RESECON, 3 USERMAIL, 4 TELNO, 5 TANTO, 6 and 7 USERADR1
        ''' and USERADR2, 8 USERFAXNO, 9 YUBIN and 10 SONOTA.
        ''' </summary>
        Public USERID As Integer                    'POSユーザＩＤ
        Public YUBIN As String
        Public USERADDR As String                   '住所
        Public USERADR1 As String
        Public USERADR2 As String
        Public RESECON As String
        Public TELNO As String
        Public USERFAXNO As String                  'ファックス番号
        Public USERMAIL As String                   'メールアドレス
        Public TANTO As String
        Public SONOTA As String
    End Structure

    '   ユーザ情報3　m_onregiusr3
    Public Structure M_ONREGIUSR3_REC
        ''' <summary>
        ''' One m_onregiusr3 row. M_ONREGIUSR3_GET fills it in declaration order from columns 0–13,
        ''' and M_ONREGIUSR3_UPD writes it back keyed on USERID.
        ''' </summary>
        Public USERID As Integer                        'POSユーザＩＤ
        Public PKGCODE As String
        Public HW01 As String
        Public HW02 As String
        Public HW03 As String
        Public HW04 As String
        Public HW05 As String
        Public HW06 As String
        Public HWOTHER As String
        Public SERIAL1 As String
        Public SERIAL2 As String
        Public SERIAL21 As String
        Public SERIAL22 As String
        Public INFO1 As String
    End Structure

    '-------------
    'm_pcinfo
    '-------------
    Public Structure M_PCINFO_REC
        ''' <summary>
        ''' One m_pcinfo row keyed by MACADDR. CHAIN and USERID are Integer, and the insert and
        ''' update write them without quotes.
        ''' </summary>
        Public MACADDR As String
        Public PCNAME As String
        Public LOGINID As String
        Public PASSWORD As String
        Public CHAIN As Integer
        Public USERID As Integer
        Public JYOTAI As String
    End Structure

    '-----------
    'm_chain
    '-----------
    Public Structure M_CHAIN_REC
        ''' <summary>
        ''' Chain master row. M_CHAIN_GET looks it up by CHACODE and fills it in declaration order
        ''' from columns 0–13.
        ''' </summary>
        Public CHACODE As Integer
        Public CHANAME As String
        Public CHATROK As String
        Public CHAPSWD As String
        Public CHASVER As String
        Public CHAJOHO As String
        Public CHAADDR As String
        Public CHADAIH As String
        Public CHAUPLD As String
        Public CHAWKF2 As String
        Public CHAWKF3 As String
        Public CHADTEN As String
        Public CHASEIK As String
        Public CHATANT As String
    End Structure

    '----------
    'm_uselog
    '----------
    Public Structure M_USELOG_REC
        ''' <summary>
        ''' Usage-log row. USERID and USEDATE together select the row in M_USELOG_GET and
        ''' M_USELOG_UPD. USERID is a String here but goes into SQL without quotes, so it must hold
        ''' numeric text.
        ''' </summary>
        Public USELOGKEY As String
        Public USERID As String
        Public USEDATE As String
        Public USETIME As String
        Public USEEND As String
        Public VERSION As String
    End Structure

    '-----------
    'm_postrm
    '-----------
    Public Structure M_ONPOSTRM_REC
        ''' <summary>
        ''' Terminal row keyed by MACADDR, filled from columns 0–9 by M_ONPOSTRM_GET.
        ''' </summary>
        Public USERID As Integer
        Public MACADDR As String
        Public TERMNO As String
        Public TEAMVIEWER As String
        Public PCSETTEI As String
        Public TEISHI As String
        Public PCNAME As String
        Public KOUSIN As String
        Public COMMENT As String
        Public POSNO As String
    End Structure

    ''' <summary>
    ''' Current member record, loaded by M_ONPOSUSR_GET. Its USERID and MACADDR are the keys used by
    ''' M_ONREGIUSR_UPD, M_ONREGIUSR_UPD2 and M_ONREGIUSR_KIDOU.
    ''' </summary>
    Public M_ONPOSUSR As M_ONREGIUSR1_REC
    ''' <summary>
    ''' All m_onregiusr1 rows loaded by M_ONREGIUSR_GETALL. Only indexes 0 to M_OPOSUSR_CNT - 1
    ''' belong to the latest load.
    ''' </summary>
    Public M_OPOSUSR_TB() As M_ONREGIUSR1_REC
    ''' <summary>
    ''' Number of valid entries in M_OPOSUSR_TB, set to MySQL_CNT - 1 so the header row is not
    ''' counted.
    ''' </summary>
    Public M_OPOSUSR_CNT As Integer

    '
    Public W_ONPOSUSR As M_ONREGIUSR1_REC


    ''' <summary>
    ''' Loaded by M_ONREGIUSR2_GET and written back by M_ONREGIUSR2_UPD, matched on its own USERID.
    ''' </summary>
    Public M_ONREGIUSR2 As M_ONREGIUSR2_REC
    ''' <summary>
    ''' Loaded by M_ONREGIUSR3_GET and written back by M_ONREGIUSR3_UPD, matched on its own USERID.
    ''' </summary>
    Public M_ONREGIUSR3 As M_ONREGIUSR3_REC


    ''' <summary>
    ''' Terminal record filled by M_ONPOSTRM_GET. It is also the only input for M_ONPOSTRM_INS,
    ''' M_ONPOSTRM_UPD and M_ONPOSTRM_DEL, so callers set its fields before those calls.
    ''' </summary>
    Public M_ONPOSTRM As M_ONPOSTRM_REC
    Public M_ONPOSTRM_TB() As M_ONPOSTRM_REC
    Public M_ONPOSTRM_CNT As Integer


    ''' <summary>
    ''' Both source and target for M_PCINFO_GET, M_PCINFO_INS and M_PCINFO_UPD.
    ''' </summary>
    Public M_PCINFO As M_PCINFO_REC
    Public M_CHAIN As M_CHAIN_REC
    ''' <summary>
    ''' Callers set USERID and USEDATE before M_USELOG_GET or M_USELOG_UPD. M_USELOG_INS sends all
    ''' six fields as held.
    ''' </summary>
    Public M_USELOG As M_USELOG_REC

    '注文表040922
    Public Structure M_ORDER_REC
        ''' <summary>
        ''' M_ORDER_INS leaves this column out of its column list, so the stored value comes from
        ''' the table. M_ORDER_DEL and M_ORDER_KANRYO select a row by it, and the order readers sort
        ''' on it in descending order.
        ''' </summary>
        Public ODRDENNO As Integer          '　伝票№
        Public ODRDATE As String            '　日付
        Public ODRTIME As String            '　時間（０－２３）
        Public ODRUSERID As Integer         '　userID
        Public ODRSYOHIN As String          '　品名
        Public ODRTANKA As Integer          '　単価
        Public ODRSURYO As Integer          '　数量
        ''' <summary>
        ''' M_ORDER_INS sends ODRKINGAKU, ODRZEI and ODRGOUKEI as held. Nothing in this module
        ''' derives them from ODRTANKA and ODRSURYO.
        ''' </summary>
        Public ODRKINGAKU As Integer        '　金額（単価*数量）
        Public ODRZEI As Integer            '　消費税
        Public ODRGOUKEI As Integer         '　合計
        ''' <summary>
        ''' M_ORDER_KANRYO sets this column to '3', and M_ORDER_GETNEW skips rows where it is '9'.
        ''' </summary>
        Public ODRKUBUN As String           '　取引区分
        Public ODRSHIHARAI As String        '　支払い区分
        Public ODRNYUKIN As String             '　入金　0:なし　1:あり
        Public ODRHACCYU As String          '　発注状況　０：未発注　１：発注済み　２：完了　９：キャンセル
        ''' <summary>
        ''' Only M_ORDER_GETNEW reads this, from column 14. M_ORDER_KANRYO stores today's date in it
        ''' as yyyy/MM/dd.
        ''' </summary>
        Public ODRNOUHIN As String          '　’納品日
    End Structure
    ''' <summary>
    ''' Single order record: the input for M_ORDER_INS and the output of M_ORDER_GETALL and
    ''' M_ORDER_GETNEW.
    ''' </summary>
    Public M_ORDER As M_ORDER_REC
    Public M_ORDER_TB() As M_ORDER_REC
    Public M_ORDER_CNT As Integer


    '問い合わせ表　040923レイアウト追加
    Public Structure M_TOIAWASE_REC
        ''' <summary>
        ''' Key used by M_TOIAWASE_GET and M_TOIAWASE_KAKUNIN. M_TOIAWASE_INS does not send it.
        ''' </summary>
        Public TOIUKENO As Integer      'アクセスキー
        Public TOIHIZKE As String       '作成日付
        ''' <summary>
        ''' A String, but M_TOIAWASE_INS places it in SQL without quotes, so it must hold numeric
        ''' text.
        ''' </summary>
        Public TOIUSRID As String       'ユーザーＩＤ
        Public TOIKUBUN As String       '０：相談　１：クレーム
        Public TOIKINKB As String       '緊急度　０：低　１：中　２：高
        ''' <summary>
        ''' Stored with each CR LF pair replaced by "%CR%". Both inquiry readers turn "%CR%" back
        ''' into CR LF. KAINAIYO is read back exactly as stored.
        ''' </summary>
        Public TOIGAIYO As String       '問い合わせ内容
        Public KAIHOUHO As String       '回答方法：０：メール　１：電話　２：訪問
        Public KAITELNO As String       '電話番号
        Public KAIJOTAI As String       '状態　０：未処理　１：処理済　２：クローズ
        Public KAIHIZKE As String       '回答日付
        Public KAINAIYO As String       '回答内容
        ''' <summary>
        ''' When M_TOIAWASE_GETALL gets any KUBUN other than "ALL", it returns only rows where this
        ''' column is '0'.
        ''' </summary>
        Public KAKKUBUN As String       '確認区分　０：未　１：確認済み
        Public KAKHIZKE As String       '確認日付
    End Structure
    Public M_TOIAWASE As M_TOIAWASE_REC
    ''' <summary>
    ''' Entries filled by M_TOIAWASE_GETALL. Indexes 0 to M_TOIAWASE_CNT - 1 belong to the latest
    ''' call.
    ''' </summary>
    Public M_TOIAWASE_TB() As M_TOIAWASE_REC
    Public M_TOIAWASE_CNT As Integer


    Public Structure M_OSHIRASE_REC
        Public OSIIDX As Integer        'レコード番号
        Public OSIKBN As String         '種別　１：大事なお知らせ　２：アプリからのお知らせ　９：終了
        Public OSIGRP As String         'サーバーグループ　CATS:
        Public OSIDAT As String         '登録日付
        Public OSIICO As String         'アイコン種別
        Public OSIMSG As String         'メッセージ
        Public OSIURL As String         '表示先ＵＲＬ
        Public OSIKGN As String         '表示期限
    End Structure
    Public M_OSHIRASE As M_OSHIRASE_REC
    Public M_OSHIRASE_TB() As M_OSHIRASE_REC
    Public M_OSHIRASE_CNT As Integer


    ' マスタ更新状況レコードレイアウト定義

    Public Structure M_MSTUPD_REC
        Public updchcd As Integer    'updchcd int（チェーンコード）
        Public updsysf As String     'updsysf char（システム管理）
        Public updtant As String     'updtant char（担当者）
        Public updbumn As String     'updbumn char（部門）
        Public updbrui As String     'updbrui char（分類）
        Public upditem As String     'upditem char（商品）
        Public updnebi As String     'updnebi char（値引き）
        Public updtori As String     'updtori char（取引）
        Public updpset As String     'updpset char（プリセット）
        Public updriyu As String     'updriyu char（適用）
        Public updtenp As String     'updtenp char（店舗）
        Public updsire As String     'updsire char（仕入先）
        Public updswak As String     'updswak char（商品傾向）
    End Structure

    Public M_MSTUPD As M_MSTUPD_REC


    Public Structure M_BMNGR_REC
        Public bgrchcd As Integer    'bgrchcd int ,（チーンコード）
        Public bgrcode As Integer    'bgrcode int ,（部門グループコード）
        Public bgrname As String     'bgrname ntext,（部門グループ名称）
    End Structure

    Public M_BMNGR As M_BMNGR_REC


    '部門
    Public Structure M_BUMON_REC
        Public bmnchcd As Integer    'bmnchcd int ,（チェーンコード）
        Public bmncode As Integer    'bmncode int ,（部門コード）
        Public bmnbgrp As Integer    'bmnbgrp int ,（部門グルーブ）
        Public bmnname As String     'bmnname ntext,（部門名称）
        Public bmnnam2 As String     'bmnnam2 ntext,（短縮名）
        Public bmntxkb As String     'bmntxkb text,（課税区分）
        Public bmnkino As String     'bmnkino text,（機能設定）
        Public bmntxrt As Integer    'bmntxrt int ,（税率）
        Public bmntxr2 As Integer    'bmntxr2 int ,（軽減税率）
    End Structure

    Public M_BUMON As M_BUMON_REC


    '分類マスタレコードレイアウト

    Public Structure M_BUNRUI_REC
        Public bunchcd As Integer    'bunchcd int ,（チェーンコード）
        Public buncode As Integer    'buncode int ,（分類コード）
        Public bunname As String     'bunname ntext（名称）
    End Structure
    Public M_BUNRUI As M_BUNRUI_REC

    '細分類マスタレコードレイアウト

    Public Structure M_BUNSAI_REC
        Public bnschcd As Integer    'bnschcd int ,（チェーンコード）
        Public bnsdaib As Integer    'bnsdaib int ,（大分類コード）
        Public bnssaib As Integer    'bnssaib int ,（細分類コード）
        Public bnsname As String     'bnsname ntext,（名称）
    End Structure

    Public M_BUNSAI As M_BUNSAI_REC
    Public M_CMMST As M_CMMST_REC

    Public Structure D_TENPO_REC
        Public tencode As Integer    'tencode (店舗コード）
        Public tendate As String     'tendate (日付）
        Public tenkban As Integer    'tenkban (客数）
        Public tensban As Integer    'tensban (点数）
        Public tenkens As Integer    'tenkens (件数）
        Public tenking As Integer    'tenking (金額）
    End Structure

    Public D_TENPO As D_TENPO_REC

    ''' <summary>
    ''' Receipt-summary record. Its D-numbered fields take their meaning from the trailing comments.
    ''' No routine in this module fills it.
    ''' </summary>
    Public Structure D_REZEPT_REC
        Public TENPO As Integer      'レジ担当集計　店コード
        Public D0010 As Integer      'D0010        　日付 
        Public D0020 As String       'D0020        　店舗コード
        Public D0030 As String       'D0030        　キーコード
        Public D0040 As String       'D0040        　日付
        Public D0050 As String       'D0050        　担当者コード
        'D0060    伝票種別
        'D0061    ファンクションキー（明細）
        Public D0060 As String       'D0060        　区分コード
        Public D0065 As Integer      'D0065        　内部コード
        Public D0070 As String       'D0070        　名称
        Public D0080 As Integer      'D0080        　単価
        Public D0090 As Integer      'D0090        　数量
        Public D0100 As Integer      'D0100        　売上額
        Public D0110 As Integer      'D0110        　値引き額
        Public D0120 As Integer      'D0120        　純売上額
        Public D0121 As Integer      'D0121　売上内消費税額①
        Public D0122 As Integer      'D0122　非課税売額
        Public D0130 As Integer      'D0130        　原価額()
        Public D0140 As Integer      'D0140        　客数
        Public D0180 As Integer      'D0180        　売変額()
        Public D0185 As Integer      'D0185　　日販額
        Public D1010 As Integer      'D1010     　 計画書　売上額
        Public D1020 As Integer      'D1020        　　　　　売変額
        Public D1030 As Integer      'D1030        　　　　　客数
        Public D1035 As Integer      'D1035        　　　 　 額
        Public D1040 As String       'D1040        　　　　　金額選択
        Public D1050 As String       'D1050     　 計画書商品マスタ　区分
        Public D1060 As String       'D1060                        コード
        Public D1070 As String       'D1070                        金額比率
    End Structure

    Public D_REZEPT As D_REZEPT_REC


    Public Structure D_BUMON_REC
        Public tenpo As Integer
        Public edate As String
        Public bumon As Integer
        Public d0010 As Integer
        Public d0020 As Integer
        Public d0030 As Integer
        Public d0040 As Integer
        Public d0050 As Integer
    End Structure
    Public D_BUMON As D_BUMON_REC


    Public Structure D_TENIDO_REC
        Public userid As Integer
        Public dendat As String
        Public denban As Integer
        Public uketen As Integer
        Public ukedat As String
        Public goukei As Integer
        Public idotxt As String
        Public delkbn As String
    End Structure
    Public D_TENIDO As D_TENIDO_REC
    Public D_TENIDO_TB() As D_TENIDO_REC
    Public D_TENIDO_CNT As Integer


    Public Structure S_SYOHIN_REC
        Public itmcode As String
        Public itmname As String
        Public itmkana As String
        Public itmusid As String
        Public itmbumn As Integer
        Public itmkbn1 As String
        Public itmkbn2 As String
        Public itmupdt As String
    End Structure
    Public S_SYOHIN As S_SYOHIN_REC


    Public Structure M_SYOHIN_REC
        Public itmchcd As Integer      '(チーンコード）       
        Public itmcode As String       '(商品コード）         
        Public itmname As String       '(商品名称）           
        Public itmnam2 As String       '(商品名称２）         
        Public itmkana As String       '(商品名称カナ）       
        Public itmbaika As Integer     '(標準売単価）         
        Public itmgenka As Double      '(標準原単価）         
        Public itmbumon As String      '(部門）  　           
        Public itmbunrui As String     '(分類）  　           
        Public itmbunsai As String     '(細分類）　           
        Public itmtxkb As String       '(課税区分）           
        Public itmkino As String       '(機能設定）           
        Public itmsdate As String      '(適用開始日付）    
        Public itmedate As String      '(適用終了日付）   
        Public itmupdt As String       '(更新日付）           
    End Structure
    Public M_SYOHIN As M_SYOHIN_REC

    Public Structure M_NEBIKI_REC
        Public nebchcd As Integer      '(チーンコード）       
        Public nebkubun As Integer      '(区分）← 将来のために        
        Public nebcode As Integer       '(値引きコード）         
        Public nebname As String       '(値引き名称）           
        Public nebhouho As String     '(割引法）         
        Public nebmaisu As String     '(回数）         
        Public nebvalue As Integer      '(値）         
    End Structure
    Public M_NEBIKI As M_NEBIKI_REC

    Public Structure M_TORIHIKI_REC
        Public trichcd As Integer      '(チーンコード）       
        Public tricode As Integer       '(取引コード）         
        Public trikbn1 As String       '(分類（掛売扱))           
        Public trikbn2 As String     '(符号（－１，＋１）         
        Public trikbn3 As String     '(前受金）         
        Public trikbn4 As String      '(後受金）         
        Public trikbn5 As String       '(付箋使用）         
        Public trivalue As Integer       '(値）         
    End Structure
    Public M_TORIHIKI As M_TORIHIKI_REC


    Public Structure M_PRESET_REC
        Public prechcd As Integer      '(チーンコード）       
        Public presetno As Integer       '(プリセットコード）         
        Public pretabno As Integer     '(表示タブ番号")           
        Public preichi As Integer     '(位置)         
        Public preckbn As String     '(登録キー区分）         
        Public precode As String      '(商品コード）         
        Public prekeytop As String       '(キートップ表示）         
        Public preirohai As String       '(色（背景色）)         
        Public preirozen As String       '(色（前景色）)         
    End Structure

    Public M_PRESET As M_PRESET_REC

    Public Structure M_RIYUU_REC
        Public ryuchcd As Integer  '（チェーンコード）
        Public ryukubun As String  '（適用分類(区分）)←将来の機能（現在はマスタ登録のみ）
        Public ryucode As Integer  '（適用コード）
        Public ryuname As String   '（適用名称）
        Public ryudisp As String   '（表示区分）
        Public precode As String   '（前適用コード）
        Public prejunno As String  '（前順序コード）
    End Structure

    Public M_REYUU As M_RIYUU_REC

    Public Structure M_TEKIYO_REC
        Public tekchcd As Integer  '（チェーンコード）
        Public tekkubun As String  '（適用分類(区分）)
        Public tekriyu As Integer  '（適用理由）
        Public tekcode As Integer  '（適用コード）
        Public tekname As String   '（適用名称）     
    End Structure
    Public M_TEKIYO As M_TEKIYO_REC


    '将来用
    Public Structure M_SHIIRE_REC
        Public shichcd As Integer
        Public shicode As String
        Public shiname As String
        Public shicumu As Integer
        Public shictkb As Integer
        Public shictrt As Integer
        Public shioumu As Integer
        Public shiotkb As Integer
        Public shiotrt As Integer
    End Structure
    Public M_SHIIRE As M_SHIIRE_REC


    'マスター
    Public Structure M_TANTOU_REC
        Public tanchcd As Integer         'tanchcd int ,（チェーンコード）        
        Public tancode As String         'tancode nvarchar(50) ,（担当者コード）  
        Public tanname As String         'tanname ntext,（名称）                
        Public tankana As String       'tankana ntext,（フリガナ）            
        Public tanpswd As String         'tanpswd char(30),（パスワード）        
        Public tankgen As String         'tankgen char(8),（パスワード期限）    
        Public tansdat As Integer         'tansdat int ,（開始年月日）           
        Public tanedat As Integer         'tanedat int ,（終了年月日）            
        Public tanbarc As Integer          'tanbarc int ,（バーコード）            
    End Structure
    Public M_TANTOU As M_TANTOU_REC


    '    店舗マスター
    Public Structure M_TENPO_REC
        Public tenchcd As Integer ' tenchcd int ,
        Public tencode As String
        Public tenname As String
        Public tenuser As String
        Public tenpswd As String
    End Structure
    Public M_TENPO As M_TENPO_REC

    '-------------------------------------------------------------------------------
    'S_UMEX
    '-------------------------------------------------------------------------------
    Public Structure S_UMEX_REC
        Public edate As String              '伝票更新日付
        Public userid As Integer            '伝票更新担当者
        Public seqno As String              'SEQ NO
        Public kubun As String              '0:注文　1:問合せ
        Public errmsg As String             'エラーメッセージ
    End Structure
    Public S_UMEX As S_UMEX_REC

    'オンラインユモーザー（PC端末）情報
    '-------------------------------------------------------------------------------
    Public Structure M_ONLKAN_REC
        ''' <summary>
        ''' Administrator and card details for one online user, keyed by userid. No routine in this
        ''' module reads or writes the table.
        ''' </summary>
        Public userid As Integer         'ユーザーID
        Public kanid As String           '管理ID
        Public kanna As String           '管理者名
        Public kann2 As String           '管理者名
        Public email As String           'e-mail
        Public telno As String           '電話番号
        Public okkbn As String           'OK区分
        Public updtim As String           '更新日時
        Public payqid As String           'ペイクティクス
        Public cardcp As String           'カード会社（00:不明　11:VISA　12:Master　13:JCB　14:Amex）
        Public cardno As String           'カード番号
        Public cardkg As String           'カード期限
        Public cardna As String           'カード名
    End Structure
    Public M_ONLKAN As M_ONLKAN_REC


    '-------------------------------------------------------------------------------
    'M_ONLSEI
    '-------------------------------------------------------------------------------
    Public Structure M_ONLSEI_REC
        Public userid As Integer
        Public edate As String
        Public posno As Integer
        Public resno As Integer
        Public amunt As Integer
        Public kanid As String
        Public seitim As String
        Public paykbn As String
        Public paytim As String
        Public payqkb As String
        Public cardcp As String
        Public cardno As String
        Public cardna As String
    End Structure

    Public M_ONLSEI As M_ONLSEI_REC

    '-------------------------------------------------------------------------------
    'M_ONREGIUSR1
    'M_ONREGIUSR1　（オンライン会員基本情報）を取得する
    '-------------------------------------------------------------------------------
    Public Function M_ONPOSUSR_GET(strKUBUN As String, strCODE As String, Optional strTENPO As String = "") As Boolean
        ' Looks up one m_onregiusr1 row by the key named in strKUBUN: "MACADDR", "USERID", or
        ' "TENPO" with strCODE as the chain and strTENPO as the store. When exactly one row comes
        ' back, it copies the row into M_ONPOSUSR, loads the matching m_onregiusr2 and
        ' m_onregiusr3 rows, and runs any pending PCSETTEI statements. Any other strKUBUN adds no
        ' WHERE clause, so the whole table is selected and the single-row test decides the result.
        M_ONPOSUSR_GET = False
        ' 9 stays only when the reply has neither a usable row nor a "userid" header. The branch
        ' below lowers it to 0.
        ONPHRDB_RET = 9
        Try
            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from m_onregiusr1"
            Select Case strKUBUN
                Case "MACADDR"
                    MySQL_SQL = MySQL_SQL & " where macaddr = '" & strCODE & "'"
                Case "USERID"
                    ' The userid condition is not quoted, so strCODE must be numeric text here,
                    ' unlike the two quoted key cases.
                    MySQL_SQL = MySQL_SQL & " where userid  =  " & strCODE
                Case "TENPO"
                    ' The chain and store conditions are joined by the "%a%" token, the same way
                    ' as the other two-condition WHERE clauses in this module.
                    MySQL_SQL = MySQL_SQL & " where chain   = '" & strCODE & "' %a% tenpo = '" & strTENPO & "'"
            End Select
            '
            frm08MySQLServer.ShowDialog()

            ' MySQL_CNT includes the header row, so 2 means exactly one matching row. A count of 1
            ' (header only) or 3 or more (duplicate keys) takes this branch, and the function
            ' returns False with M_ONPOSUSR unchanged.
            If MySQL_CNT <> 2 Then
                ' A header whose first column name is "userid" shows the query ran and returned
                ' column names, so ONPHRDB_RET becomes 0 to mean "ran, but no single match". Any
                ' other reply leaves 9.
                If Split(MySQL_REC(0), "<>")(0) = "userid" Then
                    ONPHRDB_RET = 0
                End If
            Else
                Dim WK() As String

                WK = Split(MySQL_REC(1), "<>")
                ' Logs the column count so a change in the m_onregiusr1 layout can be checked
                ' against the fixed indexes below. Those indexes go up to 26, so the row needs at
                ' least 27 columns.
                TraceOut("m_onregiusr1 項目数：" & WK.Length, 0)
                '
                M_ONPOSUSR.USERID = WK(0)
                M_ONPOSUSR.MACADDR = WK(1)
                M_ONPOSUSR.CHAIN = WK(2)
                M_ONPOSUSR.TENPO = WK(3)
                M_ONPOSUSR.USERNAME = WK(4)
                M_ONPOSUSR.NETLINE = WK(5)
                M_ONPOSUSR.SUPPORT = WK(6)
                M_ONPOSUSR.KIGEN = WK(7)
                M_ONPOSUSR.ADDDATE = WK(8)
                M_ONPOSUSR.UPDDATE = WK(9)
                M_ONPOSUSR.TEAMVIEWER = WK(10)
                M_ONPOSUSR.USERKANA = WK(11)
                M_ONPOSUSR.PASSWORD = WK(12)
                M_ONPOSUSR.SINJOHO1 = WK(13)
                M_ONPOSUSR.SINJOHO2 = WK(14)
                M_ONPOSUSR.SERVERURL = WK(15)
                M_ONPOSUSR.PCSETTEI = WK(16)
                M_ONPOSUSR.DBBACK = WK(17)
                M_ONPOSUSR.RECOVER1 = WK(18)
                M_ONPOSUSR.RECOVER2 = WK(19)
                M_ONPOSUSR.UPDKBN = WK(20)
                M_ONPOSUSR.TEAMVIEWER2 = WK(21)
                M_ONPOSUSR.INFO2 = WK(22)
                M_ONPOSUSR.NYUKIN = WK(23)
                ' Column 24 is stored in CAMERA. PCKATA keeps whatever value it had.
                M_ONPOSUSR.CAMERA = WK(24)
                M_ONPOSUSR.SQLKBN = WK(25)
                M_ONPOSUSR.KIGEN2 = WK(26)
                ' For example, a USERID of 57 gives a USERID2 of 10057.
                M_ONPOSUSR.USERID2 = M_ONPOSUSR.USERID + 10000

                ' The result is set to True here, before the related tables load. Failures after
                ' this point are only traced and do not change the return value.
                M_ONPOSUSR_GET = True
                ' M_ONREGIUSR2_GET takes a String, so the Integer USERID is converted. This call
                ' and the ones after it overwrite MySQL_SQL, MySQL_REC and MySQL_CNT, so the
                ' caller no longer sees the m_onregiusr1 reply.
                If M_ONREGIUSR2_GET(M_ONPOSUSR.USERID) = False Then
                    TraceOut("M_ONREGIUSR2 GET ERROR", 0)
                End If
                If M_ONREGIUSR3_GET(M_ONPOSUSR.USERID) = False Then
                    TraceOut("M_ONREGIUSR3 GET ERROR", 0)
                End If

                '２．ＳＱＬ実行区分＝"1"　ならばオリジナルのオンラインSQLをサーバーに発行する。
                If M_ONPOSUSR.SQLKBN = "1" Then
                    Try
                        Dim wxxs() As String
                        Dim wxxsql As String
                        ' For example, "UPDATE$t$%S%$a=@x@//DELETE$%FR%$t" splits into two
                        ' segments, which the substitution below turns into "UPDATE t SET a='x'"
                        ' and "DELETE FROM t".
                        wxxs = Split(M_ONPOSUSR.PCSETTEI, "//")
                        For ix = 0 To wxxs.Length - 1
                            '　文字コーデング
                            wxxsql = Replace(Replace(Replace(Replace(Replace(wxxs(ix), "%P%", "+"), "@", "'"), "$", " "), "%S%", "SET"), "%FR%", "FROM")
                            TraceOut("SERVER SQL実効：" & wxxsql, 0)
                            ' Runs each statement through MSTDB, not through the dialog. If any
                            ' statement throws, the inner Catch skips the remaining statements and
                            ' the flag reset, so sqlkbn stays "1" and the whole batch runs again
                            ' on the next call.
                            MSTDB.Execute(wxxsql)
                        Next
                        '　ポスからのSQLは更新されないので区分クリア
                        M_ONREGIUSR_UPD2()
                    Catch ex As Exception
                        ' Only traced; M_ONPOSUSR_GET still returns True.
                        TraceOut("SERVER SQL実効失敗", 0)
                    End Try
                End If
            End If

        Catch ex As Exception
            ' An exception raised before success is set leaves the result False.
            ERROR_MESSAGE("mod92MYSQL", "M_ONPOSUSR_GET", ex.Message)
        End Try
    End Function

    'M_ONREGIUSR1　（オンライン会員基本情報）を取得する
    '-------------------------------------------------------------------------------
    Public Function W_ONPOSUSR_GET(strCODE As String) As Boolean
        ' Same userid lookup as M_ONPOSUSR_GET, but into the separate W_ONPOSUSR record, so the
        ' current member in M_ONPOSUSR is not touched. It copies only columns 0–23, does not
        ' compute USERID2, does not load the related tables and never runs PCSETTEI. It does not
        ' reset ONPHRDB_RET to 9 first, so it only ever lowers the code to 0.
        W_ONPOSUSR_GET = False
        Try

            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from m_onregiusr1"
            MySQL_SQL = MySQL_SQL & " where userid  =  " & strCODE
            '
            frm08MySQLServer.ShowDialog()
            ' Same single-row rule: the header plus exactly one data row.
            If MySQL_CNT <> 2 Then
                If Split(MySQL_REC(0), "<>")(0) = "userid" Then
                    ONPHRDB_RET = 0
                End If
            Else
                Dim WK() As String
                WK = Split(MySQL_REC(1), "<>")
                W_ONPOSUSR.USERID = WK(0)
                W_ONPOSUSR.MACADDR = WK(1)
                W_ONPOSUSR.CHAIN = WK(2)
                W_ONPOSUSR.TENPO = WK(3)
                W_ONPOSUSR.USERNAME = WK(4)
                W_ONPOSUSR.NETLINE = WK(5)
                W_ONPOSUSR.SUPPORT = WK(6)
                W_ONPOSUSR.KIGEN = WK(7)
                W_ONPOSUSR.ADDDATE = WK(8)
                W_ONPOSUSR.UPDDATE = WK(9)
                W_ONPOSUSR.TEAMVIEWER = WK(10)
                W_ONPOSUSR.USERKANA = WK(11)
                W_ONPOSUSR.PASSWORD = WK(12)
                W_ONPOSUSR.SINJOHO1 = WK(13)
                W_ONPOSUSR.SINJOHO2 = WK(14)
                W_ONPOSUSR.SERVERURL = WK(15)
                W_ONPOSUSR.PCSETTEI = WK(16)
                W_ONPOSUSR.DBBACK = WK(17)
                W_ONPOSUSR.RECOVER1 = WK(18)
                W_ONPOSUSR.RECOVER2 = WK(19)
                W_ONPOSUSR.UPDKBN = WK(20)
                W_ONPOSUSR.TEAMVIEWER2 = WK(21)
                W_ONPOSUSR.INFO2 = WK(22)
                W_ONPOSUSR.NYUKIN = WK(23)
                W_ONPOSUSR_GET = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONPOSUSR_GET", ex.Message)
        End Try
    End Function


    'M_ONREGIUSR1をUPDATEする
    '-------------------------------------------------------------------------------
    Public Function M_ONREGIUSR_UPD(kubun As Boolean) As Boolean

        ' Writes only username and upddate from M_ONPOSUSR back to the row for M_ONPOSUSR.USERID.
        ' The name goes through SQL_ESC so quotes and backslashes are kept, and upddate is sent as
        ' held.
        M_ONREGIUSR_UPD = False
        Try

            MySQL_MODE = "update"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "UPDATE m_onregiusr1"
            MySQL_SQL = MySQL_SQL & "   SET username  = '" & SQL_ESC(M_ONPOSUSR.USERNAME) & "'"
            MySQL_SQL = MySQL_SQL & "     , upddate   = '" & M_ONPOSUSR.UPDDATE & "'"

            MySQL_SQL = MySQL_SQL & " WHERE userid    =  " & M_ONPOSUSR.USERID
            ' ShowDialog blocks until the form closes, so MySQL_REC is read only after the
            ' statement has been handled.
            frm08MySQLServer.ShowDialog()
            ' Success requires the first reply line to equal MySQL_OK. Any other text, such as an
            ' error message, returns False.
            If MySQL_REC(0) = MySQL_OK Then
                M_ONREGIUSR_UPD = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONREGIUSR_UPD", ex.Message)
        End Try

    End Function

    'M_ONREGIUSR1をUPDATEする
    '-------------------------------------------------------------------------------
    Public Function M_ONREGIUSR_UPD2() As Boolean

        ' Blanks sqlkbn for M_ONPOSUSR.USERID. M_ONPOSUSR_GET calls it after its PCSETTEI batch so
        ' the same statements are not sent again.
        M_ONREGIUSR_UPD2 = False
        Try

            MySQL_MODE = "update"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "UPDATE m_onregiusr1"
            MySQL_SQL = MySQL_SQL & "   SET sqlkbn    = ''"

            MySQL_SQL = MySQL_SQL & " WHERE userid    =  " & M_ONPOSUSR.USERID
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_ONREGIUSR_UPD2 = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONREGIUSR_UPD2", ex.Message)
        End Try

    End Function

    'M_ONREGIUSR2　（オンライン会員基本情報）を取得する
    '-------------------------------------------------------------------------------
    Public Function M_ONREGIUSR2_GET(strCODE As String) As Boolean
        ' Loads the m_onregiusr2 row for strCODE into M_ONREGIUSR2 when exactly one row comes
        ' back. Unlike M_ONPOSUSR_GET it never touches ONPHRDB_RET. Zero or several rows return
        ' False and leave M_ONREGIUSR2 as it was.
        M_ONREGIUSR2_GET = False
        Try

            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from m_onregiusr2"
            MySQL_SQL = MySQL_SQL & " where userid  =  " & strCODE
            '
            frm08MySQLServer.ShowDialog()
            If MySQL_CNT <> 2 Then
            Else
                Dim WK() As String
                WK = Split(MySQL_REC(1), "<>")
                ' These indexes follow the table's column order, not the structure's, so keep them
                ' in step with the table if its layout changes.
                M_ONREGIUSR2.USERID = WK(0)
                M_ONREGIUSR2.USERADDR = WK(1)
                M_ONREGIUSR2.RESECON = WK(2)
                M_ONREGIUSR2.USERMAIL = WK(3)
                M_ONREGIUSR2.TELNO = WK(4)
                M_ONREGIUSR2.TANTO = WK(5)
                M_ONREGIUSR2.USERADR1 = WK(6)
                M_ONREGIUSR2.USERADR2 = WK(7)
                M_ONREGIUSR2.USERFAXNO = WK(8)
                M_ONREGIUSR2.YUBIN = WK(9)
                M_ONREGIUSR2.SONOTA = WK(10)
                M_ONREGIUSR2_GET = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONREGIUSR2_GET", ex.Message)
        End Try
    End Function

    'M_ONREGIUSR2をUPDATEする
    '-------------------------------------------------------------------------------
    Public Function M_ONREGIUSR2_UPD() As Boolean

        ' Writes every M_ONREGIUSR2 field except USERID back to its row, each through SQL_ESC. The
        ' column names usertelno and usertanto differ from the field names TELNO and TANTO.
        M_ONREGIUSR2_UPD = False
        Try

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
            frm08MySQLServer.ShowDialog()
            ' Success here is checked against the literal completion text, not MySQL_OK, so the
            ' reply must match that exact full-width string.
            If MySQL_REC(0) = "ＳＱＬ実行完了" Then
                M_ONREGIUSR2_UPD = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONREGIUSR2_UPD", ex.Message)
        End Try

    End Function


    'M_ONREGIUSR3　（オンライン会員基本情報）を取得する
    '-------------------------------------------------------------------------------
    Public Function M_ONREGIUSR3_GET(strCODE As String) As Boolean
        ' Same single-row pattern for m_onregiusr3, mapping columns 0–13 in declaration order into
        ' M_ONREGIUSR3.
        M_ONREGIUSR3_GET = False
        Try

            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from m_onregiusr3"
            MySQL_SQL = MySQL_SQL & " where userid  =  " & strCODE
            '
            frm08MySQLServer.ShowDialog()
            If MySQL_CNT <> 2 Then
            Else
                Dim WK() As String
                WK = Split(MySQL_REC(1), "<>")
                M_ONREGIUSR3.USERID = WK(0)
                M_ONREGIUSR3.PKGCODE = WK(1)
                M_ONREGIUSR3.HW01 = WK(2)
                M_ONREGIUSR3.HW02 = WK(3)
                M_ONREGIUSR3.HW03 = WK(4)
                M_ONREGIUSR3.HW04 = WK(5)
                M_ONREGIUSR3.HW05 = WK(6)
                M_ONREGIUSR3.HW06 = WK(7)
                M_ONREGIUSR3.HWOTHER = WK(8)
                M_ONREGIUSR3.SERIAL1 = WK(9)
                M_ONREGIUSR3.SERIAL2 = WK(10)
                M_ONREGIUSR3.SERIAL21 = WK(11)
                M_ONREGIUSR3.SERIAL22 = WK(12)
                M_ONREGIUSR3.INFO1 = WK(13)
                M_ONREGIUSR3_GET = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONREGIUSR3_GET", ex.Message)
        End Try
    End Function

    'M_ONREGIUSR3をUPDATEする
    '-------------------------------------------------------------------------------
    Public Function M_ONREGIUSR3_UPD() As Boolean
        ' Writes M_ONREGIUSR3 back, matched on its USERID. HW01–HW06 go into SQL without quotes,
        ' so they must hold numeric text. The other fields are quoted.
        M_ONREGIUSR3_UPD = False
        Try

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
            frm08MySQLServer.ShowDialog()
            ' As in M_ONREGIUSR2_UPD, success means the exact full-width completion text, not
            ' MySQL_OK.
            If MySQL_REC(0) = "ＳＱＬ実行完了" Then
                M_ONREGIUSR3_UPD = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONREGIUSR3_UPD", ex.Message)
        End Try

    End Function

    'M_ONREGIUSR1m_onregiusr1をmacaddr更新する
    '-------------------------------------------------------------------------------
    Public Function M_ONREGIUSR_MACADR_UPD(USERID As Integer, MACADDR As String) As Boolean

        ' Sets macaddr for the given USERID directly from the arguments. It does not use or change
        ' any loaded record.
        M_ONREGIUSR_MACADR_UPD = False
        Try

            MySQL_MODE = "update"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "UPDATE m_onregiusr1"
            MySQL_SQL = MySQL_SQL & "   SET macaddr   = '" & MACADDR & "'"

            MySQL_SQL = MySQL_SQL & " WHERE userid    =  " & USERID
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_ONREGIUSR_MACADR_UPD = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONREGIUSR_MACADR_UPD", ex.Message)
        End Try

    End Function

    'M_ONREGIUSR1をUPDATEする
    'POSが起動するたび呼ばれる　PCなどが更新されているかを知る手段
    '-------------------------------------------------------------------------------
    Public Function M_ONREGIUSR_KIDOU() As Boolean

        ' Stamps upddate with today's date as yyyy/MM/dd on every m_onregiusr1 row whose macaddr
        ' equals M_ONPOSUSR.MACADDR. M_ONPOSUSR must therefore be loaded before this runs.
        M_ONREGIUSR_KIDOU = False
        Try

            MySQL_MODE = "update"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "UPDATE m_onregiusr1"
            MySQL_SQL = MySQL_SQL & "   SET upddate   = '" & Now.ToString("yyyy/MM/dd") & "'"

            MySQL_SQL = MySQL_SQL & " WHERE macaddr   = '" & M_ONPOSUSR.MACADDR & "'"
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_ONREGIUSR_KIDOU = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONREGIUSR_UPD", ex.Message)
        End Try

    End Function

    'M_ONREGIUSR1m_onregiusr1をpcsettei更新する
    '-------------------------------------------------------------------------------
    Public Function M_ONREGIUSR_PCSETTEI_UPD(USERID As Integer, PCSETTEI As String, DBBACK As String) As Boolean

        ' Saves PCSETTEI and DBBACK for USERID from the arguments. Both are placed inside quotes
        ' as given.
        M_ONREGIUSR_PCSETTEI_UPD = False
        Try
            ' In offline mode nothing is sent but True is returned, so callers treat the save as
            ' done.
            If SYS_OFFLINE_MODE = True Then
                M_ONREGIUSR_PCSETTEI_UPD = True
                Exit Function
            End If

            MySQL_MODE = "update"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "UPDATE m_onregiusr1"
            MySQL_SQL = MySQL_SQL & "   SET pcsettei  = '" & PCSETTEI & "'"
            MySQL_SQL = MySQL_SQL & "   ,   dbback    = '" & DBBACK & "'"

            MySQL_SQL = MySQL_SQL & " WHERE userid    =  " & USERID
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_ONREGIUSR_PCSETTEI_UPD = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONREGIUSR_PCSETTEI_UPD", ex.Message)
        End Try

    End Function

    'M_ONPOSTRM　（オンラインＰＯＳ端末情報）を取得する
    '-------------------------------------------------------------------------------
    Public Function M_ONPOSTRM_GET(strCODE As String) As Boolean
        ' Loads the terminal row for the MAC address in strCODE into M_ONPOSTRM, using the
        ' single-row rule. The header test checks for "userid", the column mapped to index 0
        ' below, and sets ONPHRDB_RET to 0 as the member reader does.
        M_ONPOSTRM_GET = False
        Try
            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from m_onpostrm"
            MySQL_SQL = MySQL_SQL & " where macaddr = '" & strCODE & "'"
            '
            frm08MySQLServer.ShowDialog()
            If MySQL_CNT <> 2 Then
                If Split(MySQL_REC(0), "<>")(0) = "userid" Then
                    ONPHRDB_RET = 0
                End If
            Else
                Dim WK() As String
                WK = Split(MySQL_REC(1), "<>")
                M_ONPOSTRM.USERID = WK(0)
                M_ONPOSTRM.MACADDR = WK(1)
                M_ONPOSTRM.TERMNO = WK(2)
                M_ONPOSTRM.TEAMVIEWER = WK(3)
                M_ONPOSTRM.PCSETTEI = WK(4)
                M_ONPOSTRM.TEISHI = WK(5)
                M_ONPOSTRM.PCNAME = WK(6)
                M_ONPOSTRM.KOUSIN = WK(7)
                M_ONPOSTRM.COMMENT = WK(8)
                M_ONPOSTRM.POSNO = WK(9)
                M_ONPOSTRM_GET = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONPOSTRM_GET", ex.Message)
        End Try
    End Function

    'm_onpostrmをINSERTする
    '-------------------------------------------------------------------------------
    Public Function M_ONPOSTRM_INS() As Boolean
        ' Inserts a terminal from M_ONPOSTRM using six columns. PCNAME, KOUSIN, COMMENT and POSNO
        ' are not sent. TERMNO goes in without quotes, so it must be numeric text here even though
        ' M_ONPOSTRM_UPD quotes it.
        M_ONPOSTRM_INS = False
        Try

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
            MySQL_SQL = MySQL_SQL & ",  " & M_ONPOSTRM.TERMNO
            MySQL_SQL = MySQL_SQL & ", '" & M_ONPOSTRM.TEAMVIEWER & "'"
            MySQL_SQL = MySQL_SQL & ", '" & M_ONPOSTRM.PCSETTEI & "'"
            MySQL_SQL = MySQL_SQL & ", '" & M_ONPOSTRM.TEISHI & "'"
            MySQL_SQL = MySQL_SQL & ")"
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_ONPOSTRM_INS = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONPOSTRM_INS", ex.Message)
        End Try
    End Function

    'm_onpostrmをUPDATEする
    '-------------------------------------------------------------------------------
    Public Function M_ONPOSTRM_UPD() As Boolean
        ' Updates termno, pcname, kousin and pcsettei on the row matching both M_ONPOSTRM.USERID
        ' and M_ONPOSTRM.MACADDR. TEAMVIEWER and TEISHI are not changed.
        M_ONPOSTRM_UPD = False
        Try

            MySQL_MODE = "update"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "UPDATE m_onpostrm"
            MySQL_SQL = MySQL_SQL & "   SET termno    = '" & M_ONPOSTRM.TERMNO & "'"
            MySQL_SQL = MySQL_SQL & "     , pcname    = '" & M_ONPOSTRM.PCNAME & "'"
            MySQL_SQL = MySQL_SQL & "     , kousin    = '" & M_ONPOSTRM.KOUSIN & "'"
            MySQL_SQL = MySQL_SQL & "     , pcsettei  = '" & M_ONPOSTRM.PCSETTEI & "'"

            MySQL_SQL = MySQL_SQL & " WHERE userid    =  " & M_ONPOSTRM.USERID
            MySQL_SQL = MySQL_SQL & "   %a% macaddr   = '" & M_ONPOSTRM.MACADDR & "'"
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_ONPOSTRM_UPD = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONPOSTRM_UPD", ex.Message)
        End Try

    End Function

    'm_onpostrmをDeleteする
    '-------------------------------------------------------------------------------
    Public Function M_ONPOSTRM_DEL() As Boolean

        ' Deletes every m_onpostrm row with M_ONPOSTRM.MACADDR, whatever its userid, under
        ' MySQL_MODE "update". The result uses the usual MySQL_OK test.
        M_ONPOSTRM_DEL = False
        Try

            MySQL_MODE = "update"
            MySQL_SQL = "DELETE FROM m_onpostrm WHERE macaddr = '" & M_ONPOSTRM.MACADDR & "'"
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_ONPOSTRM_DEL = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONPOSTRM_DEL", ex.Message)
        End Try

    End Function

    '---------Mysql-------------------------------------------------------------------
    'm_chain を取得する
    '---------------------------------------------------------------------------------
    Public Function M_CHAIN_GET(intCHAIN As Integer) As Boolean
        ' Loads the chain row for intCHAIN into M_CHAIN when exactly one row comes back. Otherwise
        ' it returns False and M_CHAIN keeps its earlier values.
        M_CHAIN_GET = False
        Try

            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from m_chain"
            MySQL_SQL = MySQL_SQL & " where chacode = " & intCHAIN
            '
            frm08MySQLServer.ShowDialog()
            If MySQL_CNT <> 2 Then
            Else
                Dim WK() As String
                WK = Split(MySQL_REC(1), "<>")
                ' CHACODE is Integer, so the column text is converted implicitly.
                M_CHAIN.CHACODE = WK(0)
                M_CHAIN.CHANAME = WK(1)
                M_CHAIN.CHATROK = WK(2)
                M_CHAIN.CHAPSWD = WK(3)
                M_CHAIN.CHASVER = WK(4)
                M_CHAIN.CHAJOHO = WK(5)
                M_CHAIN.CHAADDR = WK(6)
                M_CHAIN.CHADAIH = WK(7)
                M_CHAIN.CHAUPLD = WK(8)
                M_CHAIN.CHAWKF2 = WK(9)
                M_CHAIN.CHAWKF3 = WK(10)
                M_CHAIN.CHADTEN = WK(11)
                M_CHAIN.CHASEIK = WK(12)
                M_CHAIN.CHATANT = WK(13)
                M_CHAIN_GET = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_CHAIN_GET", ex.Message)
        End Try
    End Function


    '---------Mysql-------------------------------------------------------------------
    'm_PCINFO を取得する
    '---------------------------------------------------------------------------------
    Public Function M_PCINFO_GET(strMACADDR As String) As Boolean
        ' Loads the m_pcinfo row for strMACADDR into M_PCINFO when exactly one row comes back. It
        ' does not touch ONPHRDB_RET.
        M_PCINFO_GET = False
        Try

            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from m_pcinfo"
            MySQL_SQL = MySQL_SQL & " where macaddr = '" & strMACADDR & "'"
            frm08MySQLServer.ShowDialog()
            If MySQL_CNT <> 2 Then
            Else
                Dim WK() As String
                WK = Split(MySQL_REC(1), "<>")
                M_PCINFO.MACADDR = WK(0)
                M_PCINFO.PCNAME = WK(1)
                M_PCINFO.LOGINID = WK(2)
                M_PCINFO.PASSWORD = WK(3)
                ' CHAIN and USERID are Integer and are converted from the column text.
                M_PCINFO.CHAIN = WK(4)
                M_PCINFO.USERID = WK(5)
                M_PCINFO.JYOTAI = WK(6)
                M_PCINFO_GET = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_PCINFO_GET", ex.Message)
        End Try
    End Function

    'm_pcinfoをINSERTする
    '-------------------------------------------------------------------------------
    Public Function M_PCINFO_INS() As Boolean
        ' Inserts all seven M_PCINFO fields. MACADDR must not already exist if the table keys on
        ' it; M_PCINFO_UPD is the routine for an existing row.
        M_PCINFO_INS = False
        Try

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

            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_PCINFO_INS = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_PCINFO_INS", ex.Message)
        End Try

    End Function


    'm_pcinfoをUPDATEする
    '-------------------------------------------------------------------------------
    Public Function M_PCINFO_UPD() As Boolean

        ' Updates the row for M_PCINFO.MACADDR. PASSWORD is not among the updated columns, so only
        ' M_PCINFO_INS ever stores it.
        M_PCINFO_UPD = False
        Try

            MySQL_MODE = "update"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "UPDATE m_pcinfo "
            MySQL_SQL = MySQL_SQL & "   SET pcname  = '" & M_PCINFO.PCNAME & "'"
            MySQL_SQL = MySQL_SQL & "     , loginid = '" & M_PCINFO.LOGINID & "'"
            MySQL_SQL = MySQL_SQL & "     , chain   =  " & M_PCINFO.CHAIN
            MySQL_SQL = MySQL_SQL & "     , userid  =  " & M_PCINFO.USERID
            MySQL_SQL = MySQL_SQL & "     , jyotai  = '" & M_PCINFO.JYOTAI & "'"
            MySQL_SQL = MySQL_SQL & " WHERE macaddr = '" & M_PCINFO.MACADDR & "'"
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_PCINFO_UPD = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_PCINFO_UPD", ex.Message)
        End Try
    End Function


    'm_uselogを取得する
    '-------------------------------------------------------------------------------
    Public Function M_USELOG_GET() As Boolean
        ' Looks up the log row for M_USELOG.USERID and USEDATE. On a single match it overwrites
        ' all six fields, including the two keys, with the stored values. On zero or several
        ' matches it returns False and leaves M_USELOG as set.
        M_USELOG_GET = False
        Try

            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from m_uselog"
            MySQL_SQL = MySQL_SQL & " where userid  =  " & M_USELOG.USERID
            MySQL_SQL = MySQL_SQL & "   %a% usedate = '" & M_USELOG.USEDATE & "'"
            '
            frm08MySQLServer.ShowDialog()
            If MySQL_CNT <> 2 Then
            Else
                Dim WK() As String
                WK = Split(MySQL_REC(1), "<>")
                M_USELOG.USELOGKEY = WK(0)
                M_USELOG.USERID = WK(1)
                M_USELOG.USEDATE = WK(2)
                M_USELOG.USETIME = WK(3)
                M_USELOG.USEEND = WK(4)
                M_USELOG.VERSION = WK(5)
                M_USELOG_GET = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_USELOG_GET", ex.Message)
        End Try
    End Function


    'm_uselogをINSERTする
    '-------------------------------------------------------------------------------
    Public Function M_USELOG_INS() As Boolean

        ' Inserts all six M_USELOG fields. USERID goes in without quotes.
        M_USELOG_INS = False
        Try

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
            ' Traces the full statement before sending, so the log holds the exact SQL even if the
            ' insert fails.
            TraceOut(MySQL_SQL, 0)
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_USELOG_INS = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_USELOG_INS", ex.Message)
        End Try
    End Function


    'm_uselogをUPDATEする
    '-------------------------------------------------------------------------------
    Public Function M_USELOG_UPD() As Boolean

        ' Updates useend and version on every row matching M_USELOG.USERID and USEDATE, so any
        ' duplicates for one user and date are all changed.
        M_USELOG_UPD = False
        Try

            MySQL_MODE = "update"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "UPDATE m_uselog "
            MySQL_SQL = MySQL_SQL & "   SET useend  = '" & M_USELOG.USEEND & "'"
            MySQL_SQL = MySQL_SQL & "     , version = '" & M_USELOG.VERSION & "'"
            MySQL_SQL = MySQL_SQL & " WHERE userid  =  " & M_USELOG.USERID
            MySQL_SQL = MySQL_SQL & "   %a% usedate = '" & M_USELOG.USEDATE & "'"
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_USELOG_UPD = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_USELOG_UPD", ex.Message)
        End Try
    End Function

    'm_onregiusrを一括取得する
    '-------------------------------------------------------------------------------
    Public Function M_ONREGIUSR_GETALL() As Boolean
        ' Loads every m_onregiusr1 row into M_OPOSUSR_TB with the same column mapping and USERID2
        ' rule as M_ONPOSUSR_GET. Instead of the single-row test, it walks data rows 1 to
        ' MySQL_CNT - 1.
        M_ONREGIUSR_GETALL = False
        Try

            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from m_onregiusr1"
            frm08MySQLServer.ShowDialog()
            Dim WK() As String
            ' For example, a header plus three rows gives MySQL_CNT 4, so ix runs 1–3, entries 0–2
            ' are filled and M_OPOSUSR_CNT becomes 3. With a header only, the loop is skipped and
            ' the array keeps its earlier size and contents, so the count, not the array length,
            ' marks the valid entries.
            For ix = 1 To MySQL_CNT - 1
                WK = Split(MySQL_REC(ix), "<>")
                ' ReDim Preserve sets the size to ix elements and keeps earlier ones. The first
                ' pass cuts any longer array left from a previous load down to one element.
                ReDim Preserve M_OPOSUSR_TB(ix - 1)
                ' A row that fails conversion is reported with its raw text and left partly
                ' filled. The loop continues, and that entry is still counted in M_OPOSUSR_CNT.
                Try
                    M_OPOSUSR_TB(ix - 1).USERID = WK(0)
                    M_OPOSUSR_TB(ix - 1).USERID2 = M_OPOSUSR_TB(ix - 1).USERID + 10000
                    M_OPOSUSR_TB(ix - 1).MACADDR = WK(1)
                    M_OPOSUSR_TB(ix - 1).CHAIN = WK(2)
                    M_OPOSUSR_TB(ix - 1).TENPO = WK(3)
                    M_OPOSUSR_TB(ix - 1).USERNAME = WK(4)
                    M_OPOSUSR_TB(ix - 1).NETLINE = WK(5)
                    M_OPOSUSR_TB(ix - 1).SUPPORT = WK(6)
                    M_OPOSUSR_TB(ix - 1).KIGEN = WK(7)
                    M_OPOSUSR_TB(ix - 1).ADDDATE = WK(8)
                    M_OPOSUSR_TB(ix - 1).UPDDATE = WK(9)
                    M_OPOSUSR_TB(ix - 1).TEAMVIEWER = WK(10)
                    M_OPOSUSR_TB(ix - 1).USERKANA = WK(11)
                    M_OPOSUSR_TB(ix - 1).PASSWORD = WK(12)
                    M_OPOSUSR_TB(ix - 1).SINJOHO1 = WK(13)
                    M_OPOSUSR_TB(ix - 1).SINJOHO2 = WK(14)
                    M_OPOSUSR_TB(ix - 1).SERVERURL = WK(15)
                    M_OPOSUSR_TB(ix - 1).PCSETTEI = WK(16)
                    M_OPOSUSR_TB(ix - 1).DBBACK = WK(17)
                    M_OPOSUSR_TB(ix - 1).RECOVER1 = WK(18)
                    M_OPOSUSR_TB(ix - 1).RECOVER2 = WK(19)
                    M_OPOSUSR_TB(ix - 1).UPDKBN = WK(20)
                    M_OPOSUSR_TB(ix - 1).TEAMVIEWER2 = WK(21)
                    M_OPOSUSR_TB(ix - 1).INFO2 = WK(22)
                    M_OPOSUSR_TB(ix - 1).NYUKIN = WK(23)
                    M_OPOSUSR_TB(ix - 1).CAMERA = WK(24)
                    M_OPOSUSR_TB(ix - 1).SQLKBN = WK(25)
                    M_OPOSUSR_TB(ix - 1).KIGEN2 = WK(26)
                Catch ex As Exception
                    ERROR_MESSAGE("mod92MYSQL", "M_ONREGIUSR_GETALL", ex.Message & vbNewLine & MySQL_REC(ix))
                End Try
            Next
            ' Subtracts one for the header row.
            M_OPOSUSR_CNT = MySQL_CNT - 1
            M_ONREGIUSR_GETALL = True
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ONREGIUSR_GETALL", ex.Message)
        End Try
    End Function


    'm_orderをinsertする090423レイアウト追加
    Public Function M_ORDER_INS() As Boolean
        ' Inserts M_ORDER as a new order line: dates, texts and flags in quotes, amounts and the
        ' user id without quotes. ODRDENNO and ODRNOUHIN are not in the column list.
        M_ORDER_INS = False
        Try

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
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_ORDER_INS = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ORDER_INS", ex.Message)
        End Try
    End Function

    '注文伝票１レコード削除040426
    '-------------------------------------------------------------------------------
    Public Function M_ORDER_DEL(intDENNO As Integer) As Boolean
        ' Deletes the single order whose slip number is intDENNO.
        M_ORDER_DEL = False
        Try
            MySQL_MODE = "delete"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "DELETE FROM m_order "
            MySQL_SQL = MySQL_SQL & " WHERE odrdenno = " & intDENNO
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_ORDER_DEL = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ORDER_DEL", ex.Message)
        End Try
    End Function

    '注文伝票１レコード終了040426
    '-------------------------------------------------------------------------------
    Public Function M_ORDER_KANRYO(intDENNO As Integer) As Boolean
        ' Marks order intDENNO as finished by setting odrkubun to '3' and odrnouhin to today's
        ' date as yyyy/MM/dd.
        M_ORDER_KANRYO = False
        Try
            MySQL_MODE = "update"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "UPDATE m_order "
            MySQL_SQL = MySQL_SQL & "   SET odrkubun  = '3'"
            MySQL_SQL = MySQL_SQL & "   ,   odrnouhin = '" & Now.ToString("yyyy/MM/dd") & "'"
            MySQL_SQL = MySQL_SQL & " WHERE odrdenno = " & intDENNO
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_ORDER_KANRYO = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ORDER_KANRYO", ex.Message)
        End Try

    End Function

    '注文表を一括取得する090423レイアウト追加
    '注文日付を降順に変更
    '-------------------------------------------------------------------------------
    Public Function M_ORDER_GETALL(Optional strKUBUN As String = "") As Boolean
        ' Selects all orders for the user in M_SYSF_TB(1).PARA2, highest slip number first, and
        ' copies only row 1 into M_ORDER. It reads columns 0–13, so ODRNOUHIN keeps its earlier
        ' value.
        M_ORDER_GETALL = False
        Try
            MySQL_MODE = "select"
            MySQL_SQL = ""
            ' M_SYSF_TB(1).PARA2 supplies the current user id here and in the inquiry, error and
            ' message routines below. It is placed without quotes, so it must be numeric.
            MySQL_SQL = MySQL_SQL & "select * from m_order where odruserid = " & M_SYSF_TB(1).PARA2 & " order by odrdenno desc"
            frm08MySQLServer.ShowDialog()
            Dim WK() As String
            Dim ix As Integer
            ix = 1
            WK = Split(MySQL_REC(ix), "<>")
            M_ORDER.ODRDENNO = WK(0)
            M_ORDER.ODRDATE = WK(1)
            M_ORDER.ODRTIME = WK(2)
            M_ORDER.ODRUSERID = WK(3)
            M_ORDER.ODRSYOHIN = WK(4)
            M_ORDER.ODRTANKA = WK(5)
            M_ORDER.ODRSURYO = WK(6)
            M_ORDER.ODRKINGAKU = WK(7)
            M_ORDER.ODRZEI = WK(8)
            M_ORDER.ODRGOUKEI = WK(9)
            M_ORDER.ODRKUBUN = WK(10)
            M_ORDER.ODRSHIHARAI = WK(11)
            M_ORDER.ODRNYUKIN = WK(12)
            M_ORDER.ODRHACCYU = WK(13)
            M_ORDER_GETALL = True
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ORDER_GETALL", ex.Message)
        End Try
    End Function

    '注文表を一括取得する090423レイアウト追加
    '-------------------------------------------------------------------------------
    Public Function M_ORDER_GETNEW() As Boolean
        ' Like M_ORDER_GETALL, but it leaves out rows with odrkubun '9' and also reads ODRNOUHIN
        ' from column 14. Row 1 is the matching order with the highest slip number.
        M_ORDER_GETNEW = False
        Try

            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from m_order"
            MySQL_SQL = MySQL_SQL & " where odruserid = " & M_SYSF_TB(1).PARA2
            MySQL_SQL = MySQL_SQL & "   %a% odrkubun  <> '9'"
            MySQL_SQL = MySQL_SQL & " order by odrdenno desc"
            frm08MySQLServer.ShowDialog()
            ' A count of 1 means only the header came back, so the function returns False with
            ' M_ORDER unchanged.
            If MySQL_CNT = 1 Then
                Exit Function
            End If
            Dim WK() As String
            Dim ix As Integer
            ix = 1
            WK = Split(MySQL_REC(ix), "<>")
            M_ORDER.ODRDENNO = WK(0)
            M_ORDER.ODRDATE = WK(1)
            M_ORDER.ODRTIME = WK(2)
            M_ORDER.ODRUSERID = WK(3)
            M_ORDER.ODRSYOHIN = WK(4)
            M_ORDER.ODRTANKA = WK(5)
            M_ORDER.ODRSURYO = WK(6)
            M_ORDER.ODRKINGAKU = WK(7)
            M_ORDER.ODRZEI = WK(8)
            M_ORDER.ODRGOUKEI = WK(9)
            M_ORDER.ODRKUBUN = WK(10)
            M_ORDER.ODRSHIHARAI = WK(11)
            M_ORDER.ODRNYUKIN = WK(12)
            M_ORDER.ODRHACCYU = WK(13)
            M_ORDER.ODRNOUHIN = WK(14)
            M_ORDER_GETNEW = True
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_ORDER_GETALL", ex.Message)
        End Try
    End Function


    'm_toiawaseをinsertする
    '-------------------------------------------------------------------------------
    Public Function M_TOIAWASE_INS() As Boolean
        ' Inserts M_TOIAWASE as a new inquiry. It first rewrites TOIGAIYO in the shared record, so
        ' after the call M_TOIAWASE.TOIGAIYO holds the encoded text. For example, "line1" CR LF
        ' "line2" becomes "line1%CR%line2".
        M_TOIAWASE_INS = False
        Try

            MySQL_MODE = "insert"
            M_TOIAWASE.TOIGAIYO = M_TOIAWASE.TOIGAIYO.Replace(vbCrLf, "%CR%")
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "INSERT INTO m_toiawase "
            MySQL_SQL = MySQL_SQL & "( toihizke"
            MySQL_SQL = MySQL_SQL & ", toiusrid"
            MySQL_SQL = MySQL_SQL & ", toikubun"
            MySQL_SQL = MySQL_SQL & ", toikinkb"
            MySQL_SQL = MySQL_SQL & ", toigaiyo"
            MySQL_SQL = MySQL_SQL & ", kaihouho"
            MySQL_SQL = MySQL_SQL & ", kaitelno"
            MySQL_SQL = MySQL_SQL & ", kaijotai"
            MySQL_SQL = MySQL_SQL & ", kaihizke"
            MySQL_SQL = MySQL_SQL & ", kainaiyo"
            MySQL_SQL = MySQL_SQL & ", kakkubun"
            MySQL_SQL = MySQL_SQL & ", kakhizke"
            MySQL_SQL = MySQL_SQL & ") VALUES "
            MySQL_SQL = MySQL_SQL & "( '" & M_TOIAWASE.TOIHIZKE & "'"
            MySQL_SQL = MySQL_SQL & ",  " & M_TOIAWASE.TOIUSRID
            MySQL_SQL = MySQL_SQL & ", '" & M_TOIAWASE.TOIKUBUN & "'"
            MySQL_SQL = MySQL_SQL & ", '" & M_TOIAWASE.TOIKINKB & "'"
            ' TOIGAIYO and KAINAIYO are the only inquiry texts passed through SQL_ESC.
            MySQL_SQL = MySQL_SQL & ", '" & SQL_ESC(M_TOIAWASE.TOIGAIYO) & "'"
            MySQL_SQL = MySQL_SQL & ", '" & M_TOIAWASE.KAIHOUHO & "'"
            MySQL_SQL = MySQL_SQL & ", '" & M_TOIAWASE.KAITELNO & "'"
            MySQL_SQL = MySQL_SQL & ", '" & M_TOIAWASE.KAIJOTAI & "'"
            MySQL_SQL = MySQL_SQL & ", '" & M_TOIAWASE.KAIHIZKE & "'"
            MySQL_SQL = MySQL_SQL & ", '" & SQL_ESC(M_TOIAWASE.KAINAIYO) & "'"
            MySQL_SQL = MySQL_SQL & ", '" & M_TOIAWASE.KAKKUBUN & "'"
            MySQL_SQL = MySQL_SQL & ", '" & M_TOIAWASE.KAKHIZKE & "'"
            MySQL_SQL = MySQL_SQL & ")"
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_TOIAWASE_INS = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_TOIAWASE_INS", ex.Message)
        End Try
    End Function

    '問い合わせる090921レイアウト追加
    '-------------------------------------------------------------------------------
    Public Function M_TOIAWASE_GETALL(KUBUN As String) As Boolean
        ' Lists the current user's inquiries using an explicit column list, so the WK indexes
        ' follow that list: 0 is toiukeno through 9 kakkubun. TOIUSRID, KAITELNO and KAKHIZKE are
        ' not selected and are left unset in the entries.
        M_TOIAWASE_GETALL = False
        Try

            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select"
            MySQL_SQL = MySQL_SQL & " toiukeno"
            MySQL_SQL = MySQL_SQL & ",toihizke"
            MySQL_SQL = MySQL_SQL & ",toikubun"
            MySQL_SQL = MySQL_SQL & ",toikinkb"
            MySQL_SQL = MySQL_SQL & ",toigaiyo"
            MySQL_SQL = MySQL_SQL & ",kaihouho"
            MySQL_SQL = MySQL_SQL & ",kaijotai"
            MySQL_SQL = MySQL_SQL & ",kaihizke"
            MySQL_SQL = MySQL_SQL & ",kainaiyo"
            MySQL_SQL = MySQL_SQL & ",kakkubun"
            MySQL_SQL = MySQL_SQL & "  from m_toiawase"
            MySQL_SQL = MySQL_SQL & " where toiusrid = " & M_SYSF_TB(1).PARA2
            ' "ALL" returns every inquiry. Any other value keeps only rows whose kakkubun is '0'.
            If KUBUN <> "ALL" Then
                MySQL_SQL = MySQL_SQL & " %a% kakkubun = '0'"
            End If
            frm08MySQLServer.ShowDialog()
            Dim WK() As String
            ' Same growth rule as M_ONREGIUSR_GETALL. With no rows the array keeps its earlier
            ' contents, and M_TOIAWASE_CNT becomes 0.
            For ix = 1 To MySQL_CNT - 1
                WK = Split(MySQL_REC(ix), "<>")
                ReDim Preserve M_TOIAWASE_TB(ix - 1)
                M_TOIAWASE_TB(ix - 1).TOIUKENO = WK(0)
                M_TOIAWASE_TB(ix - 1).TOIHIZKE = WK(1)
                M_TOIAWASE_TB(ix - 1).TOIKUBUN = WK(2)
                M_TOIAWASE_TB(ix - 1).TOIKINKB = WK(3)
                ' Turns the "%CR%" written by M_TOIAWASE_INS back into CR LF. KAINAIYO is copied
                ' as stored.
                M_TOIAWASE_TB(ix - 1).TOIGAIYO = WK(4).Replace("%CR%", vbCrLf)
                M_TOIAWASE_TB(ix - 1).KAIHOUHO = WK(5)
                M_TOIAWASE_TB(ix - 1).KAIJOTAI = WK(6)
                M_TOIAWASE_TB(ix - 1).KAIHIZKE = WK(7)
                M_TOIAWASE_TB(ix - 1).KAINAIYO = WK(8)
                M_TOIAWASE_TB(ix - 1).KAKKUBUN = WK(9)
            Next
            M_TOIAWASE_CNT = MySQL_CNT - 1
            M_TOIAWASE_GETALL = True
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_TOIAWASE_GETALL", ex.Message)
        End Try
    End Function
    '問い合わせる090921レイアウト追加
    '-------------------------------------------------------------------------------
    Public Function M_TOIAWASE_GET(UKENO As Integer) As Boolean
        ' Reads one inquiry by toiukeno with SELECT * and maps the 13 columns in declaration order
        ' into M_TOIAWASE. It takes row 1 without checking MySQL_CNT.
        M_TOIAWASE_GET = False
        Try

            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "select * from m_toiawase"
            MySQL_SQL = MySQL_SQL & " where toiukeno = " & UKENO
            frm08MySQLServer.ShowDialog()
            Dim WK() As String
            WK = Split(MySQL_REC(1), "<>")
            M_TOIAWASE.TOIUKENO = WK(0)
            M_TOIAWASE.TOIHIZKE = WK(1)
            M_TOIAWASE.TOIUSRID = WK(2)
            M_TOIAWASE.TOIKUBUN = WK(3)
            M_TOIAWASE.TOIKINKB = WK(4)
            M_TOIAWASE.TOIGAIYO = WK(5).Replace("%CR%", vbCrLf)
            M_TOIAWASE.KAIHOUHO = WK(6)
            M_TOIAWASE.KAITELNO = WK(7)
            M_TOIAWASE.KAIJOTAI = WK(8)
            M_TOIAWASE.KAIHIZKE = WK(9)
            M_TOIAWASE.KAINAIYO = WK(10)
            M_TOIAWASE.KAKKUBUN = WK(11)
            M_TOIAWASE.KAKHIZKE = WK(12)

            M_TOIAWASE_GET = True
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_TOIAWASE_GETALL", ex.Message)
        End Try
    End Function
    'm_toiawaseをUPDATEする090923レイアウト追加
    '-------------------------------------------------------------------------------
    Public Function M_TOIAWASE_KAKUNIN() As Boolean
        ' Writes KAKKUBUN and KAKHIZKE from M_TOIAWASE to the row for its TOIUKENO. TOIUKENO must
        ' already name the row, for example after M_TOIAWASE_GET, and the two fields must be set
        ' before the call.
        M_TOIAWASE_KAKUNIN = False
        Try

            MySQL_MODE = "update"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "UPDATE m_toiawase"
            MySQL_SQL = MySQL_SQL & "   SET kakkubun = '" & M_TOIAWASE.KAKKUBUN & "'"
            MySQL_SQL = MySQL_SQL & "     , kakhizke = '" & M_TOIAWASE.KAKHIZKE & "'"
            MySQL_SQL = MySQL_SQL & " WHERE toiukeno =  " & M_TOIAWASE.TOIUKENO
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                M_TOIAWASE_KAKUNIN = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_TOIAWASE_KAKUNIN", ex.Message)
        End Try
    End Function

    'リモートデスクトップアップロードの有無を変えさせる
    '-------------------------------------------------------------------------------
    Public Function ONPHR_UPLOAD_CHECK(iSDay As String) As Boolean
        ' Decides whether upload work for day iSDay may proceed. It returns False when no upload
        ' chain is configured or the system is offline.
        ONPHR_UPLOAD_CHECK = False
        If SYS_UPLOAD_CHAIN = "" Then Exit Function
        If SYS_OFFLINE_MODE Then Exit Function

        'システム定義変数　"TEST"であればスルー　テストモードへ
        If M_SYSF_TB(9).PARA1 = "TEST" Or SYS_KAIHATSU_MODE = True Then
        Else
            ' Outside test mode, it proceeds only when iSDay equals SYS_EDATE and SYS_TENKEN_KUBUN
            ' is 2. For example, a matching date with SYS_TENKEN_KUBUN 1 exits with False. When
            ' M_SYSF_TB(9).PARA1 is "TEST" or SYS_KAIHATSU_MODE is set, this test is skipped.
            If iSDay = SYS_EDATE And SYS_TENKEN_KUBUN = 2 Then
            Else
                Exit Function
            End If
        End If
        '
        ONPHR_UPLOAD_CHECK = True
    End Function

    'd_tenpoのレイアウトがリモート送信アップロード後であれば更新不可とする
    '-------------------------------------------------------------------------------
    Public Sub SET_KAIKEI_START(iSDay As String)


        ' Does nothing unless ONPHR_UPLOAD_CHECK allows the day.
        If ONPHR_UPLOAD_CHECK(iSDay) = False Then Exit Sub

        Try

            ' Starts a new multi-statement batch: the count goes back to 0 and slot 0 receives the
            ' DELETE. This routine only queues the statement; sending it is left to the caller.
            MySQL_MODE = "mline"
            MySQL_SQL_CNT = 0
            ReDim Preserve MySQL_SQL_TB(MySQL_SQL_CNT)
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "DELETE FROM d_tenpo"
            ' With SYS_UPLOAD_KBN set, the rows removed belong to SYS_USERID_BACK instead of the
            ' current user in M_SYSF_TB(1).PARA2.
            If SYS_UPLOAD_KBN = True Then
                MySQL_SQL = MySQL_SQL & " WHERE userid =  " & SYS_USERID_BACK
            Else
                MySQL_SQL = MySQL_SQL & " WHERE userid =  " & M_SYSF_TB(1).PARA2
            End If
            MySQL_SQL = MySQL_SQL & "   %a% edate  = '" & iSDay & "'"
            MySQL_SQL_TB(MySQL_SQL_CNT) = MySQL_SQL
            ' After this, MySQL_SQL_CNT is 1, so the next queued statement goes in slot 1. Any
            ' exception in this block is caught silently.
            MySQL_SQL_CNT = MySQL_SQL_CNT + 1

        Catch ex As Exception

        End Try

    End Sub

    '---------Mysql-------------------------------------------------------------------
    'm_corpを取得する
    '---------------------------------------------------------------------------------
    Public Function M_CORP_GET(intCORP As Integer) As Boolean
        ' Returns True only when exactly one m_corp row matches intCORP. No fields are copied
        ' here; the reply is left in MySQL_REC. Errors are shown with MsgBox, not ERROR_MESSAGE.
        M_CORP_GET = False
        Try
            MySQL_MODE = "select"
            MySQL_SQL = ""
            MySQL_SQL = "SELECT * FROM m_corp WHERE CRP = " & intCORP

            frm08MySQLServer.ShowDialog()
            If MySQL_CNT <> 2 Then
                Exit Function
            End If
            M_CORP_GET = True

        Catch ex As Exception
            MsgBox("M_CORP_GET:" & ex.Message)
        End Try

    End Function

    '    errmsgをINSERTする
    Public Sub S_ERRMSG_INS(ERRMSG As String)

        ' Traces the message with a "** " prefix, then inserts it into s_errmsg with a timestamp
        ' as yyyy/MM/dd HH:mm:ss and the current user id. A failed insert is only traced, so the
        ' caller never learns of it.
        Try

            TraceOut("** " & ERRMSG, 0)
            MySQL_MODE = "insert"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "INSERT INTO s_errmsg ( msgtime, msguser, msgtext ) VALUES ( "
            MySQL_SQL = MySQL_SQL & " '" & Now.ToString("yyyy/MM/dd HH:mm:ss") & "'"
            MySQL_SQL = MySQL_SQL & ", " & M_SYSF_TB(1).PARA2
            MySQL_SQL = MySQL_SQL & ",'" & SQL_ESC(ERRMSG) & "'"
            MySQL_SQL = MySQL_SQL & " )"
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) <> MySQL_OK Then
                TraceOut("ERROR : " & MySQL_REC(0), 0)
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "S_ERRMSG_INS", ex.Message)
        End Try

    End Sub

    'メッセージテーブルをINSERTする
    Public Function S_UMEX_INS(edate As String, seqno As Integer, kubun As String, errmsg As String) As Boolean

        ' Inserts one s_umex row for the current user. seqno is Integer and goes in without
        ' quotes, while edate, kubun and errmsg are quoted as given.
        S_UMEX_INS = False
        Try

            MySQL_MODE = "insert"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "INSERT INTO s_umex "
            MySQL_SQL = MySQL_SQL & "( edate"
            MySQL_SQL = MySQL_SQL & ", userid"
            MySQL_SQL = MySQL_SQL & ", seqno"
            MySQL_SQL = MySQL_SQL & ", kubun"
            MySQL_SQL = MySQL_SQL & ", errmsg"
            MySQL_SQL = MySQL_SQL & ") VALUES "
            MySQL_SQL = MySQL_SQL & "( '" & edate & "'"
            MySQL_SQL = MySQL_SQL & ",  " & M_SYSF_TB(1).PARA2
            MySQL_SQL = MySQL_SQL & ",  " & seqno
            MySQL_SQL = MySQL_SQL & ", '" & kubun & "'"
            MySQL_SQL = MySQL_SQL & ", '" & errmsg & "'"
            MySQL_SQL = MySQL_SQL & ")"
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                S_UMEX_INS = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "M_USELOG_INS", ex.Message)
        End Try
    End Function

    '-------------------------------------------------------------------------------
    Public Function S_UMEX_DEL(strEDATE As String) As Boolean

        ' Deletes every s_umex row for strEDATE that belongs to the current user in
        ' M_SYSF_TB(1).PARA2.
        S_UMEX_DEL = False
        Try

            MySQL_MODE = "delete"
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "DELETE FROM s_umex "
            MySQL_SQL = MySQL_SQL & " WHERE edate  = '" & strEDATE & "'"
            MySQL_SQL = MySQL_SQL & "   %a% userid =  " & M_SYSF_TB(1).PARA2
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
                S_UMEX_DEL = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod92MYSQL", "S_UMEX_DEL", ex.Message)
        End Try
    End Function

    '文字列リテラル用の変換
    Private Function SQL_ESC(s As String) As String
        ' Doubles each backslash, then each single quote, so the value can sit inside a
        ' single-quoted MySQL literal. For example, a'b\c becomes a''b\\c. The quote step adds no
        ' backslashes, so each original backslash is doubled exactly once.
        Return Replace(Replace(s, "\", "\\"), "'", "''")
    End Function

End Module
