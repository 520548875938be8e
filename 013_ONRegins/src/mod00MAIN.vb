''' <summary>
''' Holds the program's shared state as module-level fields, which Visual Basic makes Shared and
''' reachable by bare name from any code in the project, so each field has exactly one copy for the
''' whole process. It has no methods: some code writes a value and later code or another form reads
''' it, so a field only means something after whatever fills it has run. Fields with an initializer
''' are set when the module is first touched, in the order they appear, which lets SYS_S32_PATH
''' build on SYS_WIN_PATH; the rest start as Nothing, 0 or False. No locking is done here, so code
''' touching these fields from more than one thread must coordinate itself.
''' </summary>
Module mod00MAIN

    ''' <summary>
    ''' Structure is a value type: reading an element of SYS_PRINT_KOUTB into a variable gives a
    ''' separate copy, so a change only sticks when written back to the array slot.
    ''' </summary>
    Public Structure SYS_PRINT_REC
        Dim KNAME As String ' ｻｲｽﾞ名
        Dim KSIZE As Integer    ' ﾍﾞｰｽ幅
        Dim KTYPE As Integer    ' 幅区分
    End Structure


    ''' <summary>
    ''' Upper bound 500 gives 501 slots, indices 0 through 500, each Nothing until filled; an index
    ''' outside that range throws IndexOutOfRangeException.
    ''' </summary>
    Public SYS_PRINT_SEIGYO(500) As String

    ''' <summary>
    ''' Starts as Nothing with no elements; it must be sized with ReDim or Array.Resize before any
    ''' index is used, and a ReDim without Preserve drops the entries already stored.
    ''' </summary>
    Public SYS_PRINT_KOUTB() As SYS_PRINT_REC
    Public SYS_PRINT_HEADER As Integer
    Public SYS_PRINT_KOUSU As Integer
    '------------------------------------------------------------------------------------------------
    Public SYS_POS_NO As Short                  ' ＰＯＳ番号
    Public SYS_POS_OYA As Short                 '親PC
    Public SYS_SUBPOS_NO As String              ' ＳＵＢＰＯＳ情報
    Public SYS_POS_RENBAN As Short          ' ＰＯＳ連番
    Public SYS_RSVR_USRID As Integer            '被予約者ＩＤ
    Public SYS_RSVR_KEIJO As String             ' 計上センタ
    Public SYS_RSVR_EDATE As String
    Public SYS_RSVR_KAINO As Integer
    ''' <summary>
    ''' Declared Integer while SYS_POS_NO and SYS_POS_RENBAN are Short; copying a value above 32767
    ''' from here into one of those throws OverflowException under Visual Basic's default overflow
    ''' checking.
    ''' </summary>
    Public SYS_RSVR_POSNO As Integer
    ''' <summary>
    ''' Starts as an empty string, unlike neighbouring String fields with no initializer, which
    ''' start as Nothing; the = operator treats both as equal to an empty string, but calling a
    ''' member such as Length on Nothing throws.
    ''' </summary>
    Public SYS_RSVR_SDATA As String = ""
    Public SYS_SUBDSPLAY As String              ' サブ画面設定
    Public SYS_PRINTER As String                ' プリンタ設定
    Public SYS_DBMGR_PATH As String = ""        ' ＤＢ管理社
    Public SYS_DBMGR_RECV As String             ' ＤＢ管理社
    ''' <summary>
    ''' Kept as text and defaulting to the loopback address, so any connection made before this is
    ''' reassigned targets the local machine.
    ''' </summary>
    Public SYS_DBMGR_ADDR As String = "127.0.0.1"   ' ＩＰアドレス(現在:仮定のアドレス
    ''' <summary>
    ''' Port and sleep values are stored as strings, so code using them must convert them, and a
    ''' non-numeric value only fails at that conversion.
    ''' </summary>
    Public SYS_DBMGR_PORT As String = "8032"    ' ポート番号　　
    Public SYS_DBMGR_SLEEP As String = "50"
    Public SYS_DBMGR_VERSION As String          ' 管理社接続バージョン
    Public SYS_DBMGR_KANRYO As String           ' ＤＢ管理完了フラグ
    ''' <summary>
    ''' Both error fields start empty rather than Nothing, so their Length can be read without a
    ''' null check.
    ''' </summary>
    Public SYS_DBMGR_ERROR1 As String = ""   ' ＳＥＲＶＥＲ情報エラー
    Public SYS_DBMGR_ERROR2 As String = ""  ' ＤＢＣＬＯＳＥ情報エラー
    Public SYS_DEVMGR_ADDR As String = "127.0.0.1"   ' ＩＰアドレス(現在:仮定のアドレス
    Public SYS_DEVMGR_PORT As String = "8034"    ' ポート番号　　
    Public SYS_EDATE As String                  ' 処理日付
    Public SYS_SEISAN_KAISU As Integer          ' 精算回数
    Public SYS_EDATE2 As String                 ' 処理年月
    Public SYS_EDATE_TEST As String             ' 日付操作有
    Public SYS_YDATE As String                  ' 前日日付
    Public SYS_TDATE As String                  ' 当日日付
    Public SYS_EDATE_JYOTAI As String           ' 処理状態　　
    Public SYS_DBOPEN As Boolean                ' ＯＰＥＮ　処理
    Public SYS_EDATE_KEKKA As String            ' 日付チェック結果
    Public SYS_KIRIKAE_TIME As String           ' 終業時間
    Public SYS_KIRIKAE_SUMI As Integer = 0          ' 日付切替完了
    Public SYS_NDATE1 As String          ' システム日付　切替日
    Public SYS_NDATE2 As String          ' システム日付　処理日
    Public SYS_LOGINDAT1 As String          '処理日（業務メニュー）
    Public SYS_LOGINDAT2 As Integer = 0          '処理日（業務メニュー）（切替済み）
    ''' <summary>
    ''' Short defaults to 0, so before anything assigns it the mode reads as the first value listed
    ''' in the comment.
    ''' </summary>
    Public SYS_MODE As Short                        '0..業務終了　99...高速起動 1...精算業務通常起動  、2...売掛入力
    Public SYS_FUGOU As Short             ' 業務終了フラグ
    Public SYS_NYUSYUKIN_STS As Boolean                 '入出庫管理
    Public SYS_POINT_KAGEN_STS As Boolean               'ポイントの使用限度額
    Public SYS_NYUSYUKIN_TORIKESHI As Short             '入出庫管理
    ''' <summary>
    ''' These three device switches default to True, unlike the other Boolean fields here, so the
    ''' devices count as enabled until code turns them off.
    ''' </summary>
    Public SYS_PRTOP_KB As Boolean = True               'プリンター接続
    Public SYS_DRWOP_KB As Boolean = True               'キャッシュドロア
    Public SYS_NSIPS_KB As Boolean = True               'NSIPS接続
    Public SYS_NSIPS_CHECK As Integer = 0      'NSIPSの処理実行状態
    Public SYS_UPDTIME As String = ""           'Web更新時刻
    Public SYS_SYOKI_STS As String = ""         '初期設定完了フラグ
    Public SYS_DL_URL As String                '自動ダウンロードURL
    Public SYS_DL_NEWVER As String             '自動ダウンロードACT
    Public SYS_IMP_NAME As String    'インポート
    Public SYS_IMP_RET As String    'リターンコード 処理区分
    Public SYS_IMP_FILE As String   'インポート・エクスポート時のファイル名
    '■ 担当者設定
    Public SYS_TANTOU_KENGEN As Short             '権限（担当者単価テーブル使用）
    Public SYS_TANTOU_KEKKA As String
    Public SYS_TANTOU_MODE As String = ""         '確認モード　開始
    Public SYS_TANTOU_INPUT As Integer = 0
    ''' <summary>
    ''' Four separate holders of the same record type; nothing in this module moves data between
    ''' them, so filling the new and backup holders is left to the code that uses them.
    ''' </summary>
    Public SYS_TANTOU As M_TANT_REC
    Public SYS_TANTOU_NEW As M_TANT_REC
    Public SYS_TANTOU_BACK As M_TANT_REC
    Public SYS_TANTOU_BACK2 As M_TANT_REC
    '■ 業務設定
    '端末毎設定
    '精算業務設定
    Public SYS_KAISETSU As Integer = 0          ' 「会計確認解説」印字
    Public SYS_SEISAN_KAIJYO As Integer = 0               ' 精算放置解除
    Public SYS_TSURISEN_KUBUN As String           ' つり銭機区分
    ''' <summary>
    ''' Held as the text "0", not a number, so comparisons must be against strings;
    ''' SYS_TSURISEN_KUBUN just above has no initializer and starts as Nothing.
    ''' </summary>
    Public SYS_TSURISEN As String = "0"           ' つり銭機使用設定
    Public SYS_REGCHK_MODE As Boolean             ' ガイドヴィジョン起動モード
    Public SYS_TSURISEN_GAKU As Integer           ' つり銭機への指定科
    Public SYS_TSURISEN_KEKKA As String
    ''' <summary>
    ''' Short here, while K_RESNO1 and K_RESNO2 are Strings; moving a reservation number between
    ''' them needs a conversion, and a value above 32767 cannot fit this field.
    ''' </summary>
    Public SYS_RESNO As Short                     '予約番号
    Public SYS_TENKEN_KAKUNIN As Integer = 0      ' 点検連絡票確認表示
    Public SYS_TENKEN_PRINT As Short              ' 点検連絡票プリント区分
    Public SYS_TENKEN_WIDTH As Short              ' 点検連絡票プリント幅区分
    Public SYS_TENKEN_KUBUN As Short              ' 点検連絡票区分
    Public SYS_TENKEN_REPORT_NO As Integer         '　点検連絡票帳票NO.
    Public SYS_TENKEN_REPORT_NAME As String        ' 点検連絡票帳票名
    Public SYS_SUBDSP_KUBUN As Integer      '　サブディスプレイ区分
    Public SYS_SUBDSP_URIA3 As Integer      '　２台目でも表示する
    Public SYS_SUBDSP_AZUKN As Integer      '　預かり金明細を表示する
    Public SYS_SUBDSP_TSURI As Integer      '　お釣り区分汎用項目12
    Public SYS_SUBDSP_TOP As Integer        ' TOP座標
    Public SYS_SUBDSP_LEFT As Integer       'LEFT座標
    Public SYS_SUBDSP_WIDTH As Integer      'WIDTH座標
    Public SYS_SUBDSP_HEIGHT As Integer     'HEIGHT座標
    Public SYS_PRINT_JOKEN As String        ' 帳票印刷条件
    Public SYS_MY_IPADDRESS As String       '自己のIPアドレス取得

    Public SYS_POINT_ID As String           ' 有料ポイント会員番号
    Public SYS_POINT As Integer             ' 有料ポイント付与
    Public SYS_TENKEY_KBN As String         ' テンキー入力区分
    Public SYS_TENKEY_MSG As String         ' テンキー入力メッセージ
    Public SYS_TENKEY_MAX As Integer        ' テンキー入力最大値
    Public SYS_TENKEY_VAL As String         ' テンキー入力初期値
    Public SYS_TENKEY_RET As String         ' リターンコード
    Public SYS_KANAKEY_KBN As String         ' カナ入力区分
    Public SYS_KANAKEY_MSG As String         ' カナキー入力メッセージ
    Public SYS_KANAKEY_VAL As String         ' カナキー入力初期値
    Public SYS_KANAKEY_RET As String         ' リターンコード
    Public SYS_KANJYA_KENSAKU As Integer    ' 患者検索条件
    Public SYS_POINT_RITSU As Integer       ' 有料ポイント付与率
    Public SYS_MISYU_RIYU As Boolean        '売掛_未入金理由入力
    Public SVR_OYAKO_MODE As Boolean        ''単価付保険種別　使用

    Public SYS_SEISAN_KEKKA As String = ""     ' 精算処理結果
    Public SYS_TAXHEN_KUBUN As String = ""     ' 消費税変更区分
    Public SYS_TAXHEN_RITSU As String = ""     ' 消費税変更後の税率
    Public SYS_TAXHEN_RET As String = ""
    '■ 決済関連
    Public SYS_SIHARAI_MEISYO As String       '支払名称
    Public SYS_NYUKIN_RET As String             '入金　リターンコード
    Public SYS_CTLTRM_KIN As Integer          'コントロール金額
    Public SYS_CTLTRM_RET As String           'コントロール　リターンコード
    Public SYS_CTLTRM_TOP As Integer          'コントロールトップ
    Public SYS_CTL_NYUKIN As Integer          '全額コントロール強制表示
    Public SYS_CTL_CLOSE As Boolean           '精算完了
    ''' <summary>
    ''' Upper bound 10 gives 11 Integer slots, 0 through 10, all starting at 0.
    ''' </summary>
    Public SYS_CTL_KINSYU(10) As Integer            '禁制数使用設定
    '■ 特殊設定
    Public IMGFILE_NAME(100) As String        ' ｲﾒｰｼﾞﾌｧｲﾙ名
    Public IMGFILE_NAME_CNT As Short     ' ｲﾒｰｼﾞﾌｧｲﾙ名
    Public IMGFILE_NAME_NO As Short     ' ｲﾒｰｼﾞﾌｧｲﾙ名
    Public IMGFILE_NAME2(100) As String       ' ｿﾉｲﾎﾞｳﾌｧｲﾙ名
    Public IMGFILE_NAME2_CNT As Short    ' ｿﾉｲﾎﾞｳﾌｧｲﾙ名
    Public IMGFILE_NAME2_NO As Short     ' ｿﾉｲﾎﾞｳﾌｧｲﾙ名
    Public KAIKEI_FILE_NAME As String = ""         ' 会計ファイル名
    Public KANRYO_FILE_NAME As String = ""         ' メンテナンス完了確認
    Public SYS_BACKUP_DATE As String = ""          ' BACKUP予定日付
    Public SYS_END_FLAG As String = ""
    ''' <summary>
    ''' Unassigned it equals Date.MinValue, so any comparison against it sees a time far in the past
    ''' until a start time is stored.
    ''' </summary>
    Public SVR_UPL_TIM As Date           ' BACKUP開始時刻
    ''' <summary>
    ''' Dynamic array that stays Nothing until sized; reading its Length or an element before that
    ''' throws.
    ''' </summary>
    Public DSPDATA() As String                ' 領収書ＴＸＴ
    Public SYS_KAIHATSU_MODE As Boolean ' MODE
    '■ ＰＣ個別設定
    Public SYS_PROD_NAME As String         ' 商品パッケージ名
    Public SYS_PC_NAME As String         ' PC名
    Public SYS_AP_VERSION As String      ' アプリケーションバージョン

    Public SYS_ERR_MSG As String       ' エラーメッセージ

    Public SYS_FORM_NAME As String
    Public SYS_FORM_NAME_SAVE As String
    Public SYS_FORM_NAME_SAV2 As String
    Public SYS_MAC_ADDR As String
    '■　画面表示用倍率
    Public SYS_BAI_RITSU As Double
    '■　旧データ存在
    Public SYS_OGENKI_FLG As Boolean          '旧原基データ有り
    '■　お知らせ存在
    Public SYS_OSHIRASE_NEW As Boolean          'お知らせ未読を示すマークの表示
    '-----------------------------------------------------------------------------------------------------------------------------


    Public SYS_HELP_NAME As String            'Help file name
    Public SYS_HELP_HTML As String      'Help file
    '-----------------------------------------------------------------------------------------------------------------------------
    Public SYS_HELPTOP_NAME As String            'Help file name
    Public SYS_HELPTOP_HTML As String      'Help file
    '-----------------------------------------------------------------------------------------------------------------------------

    Public SYS_FORM_NAME_KUBUN As String
    '-----------------------------------------------------------------------------------------------------------------------------
    Public SYS_SVR_KOSIN As String                     ' ＳＶＲ　ＵＰＬＯＡＤ
    ''' <summary>
    ''' Starts at 0, the first state in the comment, so no upload counts as pending until code
    ''' changes it.
    ''' </summary>
    Public SVR_UPL_KBN As Integer = 0                     ' ＳＶＲ　更新区分 0...未処理　1...対象　2...処理中
    Public SYS_BACKUP_FILE As String             ' バックアップファイル名
    Public SYS_BACKUP_PATH As String             ' バックアップパス名
    'データベースファイル
    Public SYS_DBM_TYPE As String     'データベースの管理区分
    ''' <summary>
    ''' Fixed lowercase text kept in a writable field; any code may overwrite it, and comparisons
    ''' against it follow the project's Option Compare setting for letter case.
    ''' </summary>
    Public SYS_DBM_SQLServer As String = "sqlserver"   '2020.10.28.SQL-SERVER
    Public SYS_RZPT_DELKBN As String = ""
    Public SYS_RZPT_DELRET As String = ""

    Public SVR_FUKUSU_POS As Integer                     ' ﾏﾙﾁ連動　POS台数
    Public SVR_POS_KOUSIN As String                          ' ﾏﾙﾁ連動　更新済ＰＯＳ
    Public SVR_SYS_PATH As String                          ' ﾏﾙﾁ連動
    Public SVR_DBM_PATH As String                          ' ﾏﾙﾁ連動
    Public SVR_DB_CLOSE As Boolean                        ' ﾏﾙﾁ連動  ファイルCLOSE
    Public SVR_DB_CLOSE_RESET As Boolean                  ' ﾏﾙﾁ連動  ファイルCLOSE
    Public SVR_SQLSVNAM As String                          ' ﾏﾙﾁ連動　SQLｻｰﾊﾞ名称
    Public SYS_SERVER_MODE As Boolean                        ' ﾏﾙﾁ連動　Ｗ－Ｐ機能確認
    Public SVR_POS_KBN1 As Integer
    Public SVR_POS_KBN2 As Integer
    Public SVR_POS_KBN3 As Integer
    Public SVR_POS_KBN4 As Integer
    Public SVR_POS_KBN5 As Integer
    Public SVR_POS_KBN6 As Integer
    Public SVR_POS_KBN7 As Integer

    'プリンタ印刷連番
    Public SYS_PRINT_GYOTB(500, 5) As String

    Public SYS_PRINT_TITLE As String
    Public SYS_PRINT_SEISAN As String = "0"
    ''' <summary>
    ''' The width of 58 holds until code assigns another; SYS_PRINT_GYOHABA and SYS_PRINT_GYOMAX
    ''' below start at 0 and do not follow it.
    ''' </summary>
    Public SYS_PRINT_WIDTH As Integer = 58
    Public SYS_PRINT_PAPER_SIZE As String       'プリンタ用紙の幅
    Public SYS_PRINT_PAPER_MUKI As String       'プリンタ用紙の向き
    Public SYS_PRINT_GYOSU As Integer
    Public SYS_PRINT_GYOHABA As Integer          'プリンタ用一行設定幅
    Public SYS_PRINT_GYOMAX As Integer          'プリンタ用一行設定最大
    Public SYS_PRINT_TITLE_ICHI As Integer      '帳票タイトルの位置設定
    '-----------------------------------------------------------------------------------------------------------------------------
    '●SQLSR    モード
    Public MySQL_MODE As String
    Public MySQL_SQL As String
    ''' <summary>
    ''' MySQL_SQL_TB and MySQL_REC are dynamic arrays left Nothing until sized, each paired with its
    ''' own Integer count starting at 0; the code filling them must keep each count in step with its
    ''' array.
    ''' </summary>
    Public MySQL_SQL_TB() As String
    Public MySQL_SQL_CNT As Integer
    Public MySQL_REC() As String
    Public MySQL_CNT As Integer
    ''' <summary>
    ''' Fixed completion message in a writable Public field, so a single assignment anywhere changes
    ''' the text every reader sees.
    ''' </summary>
    Public MySQL_OK As String = "ＳＱＬ実行完了"
    '-----------------------------------------------------------------------------------------------------------------------------
    Public SYS_BLACKBACK_FORM As String
    Public SYS_BLACKBACK_RET As String

    Public SYS_BLACK1100_FORM As String
    Public SYS_BLACK1100_RET As String

    ''' <summary>
    ''' Starts at 9999 rather than 0, so a slip number read before any assignment is 9999, while
    ''' SYS_DEN_KUBUN beside it reads 0.
    ''' </summary>
    Public SYS_DEN_BANGO As Integer = 9999  '伝票ＮＯ．
    Public SYS_DEN_KUBUN As Integer  '伝票区分

    Public frm92KAKUNIN_LEFT As Integer = 0   '2017.07.22
    Public frm96OFFLINE_KUBUN As Integer

    '月末処理後状態 
    Public SYS_KAKE_SIME() As String
    ''' <summary>
    ''' Count for the SYS_KAKE_SIME array just above, which starts as Nothing; nothing here ties
    ''' this count to the array length, so loops should be bounded by it.
    ''' </summary>
    Public SYS_KAKE_SIME_CNT As Integer
    Public SYS_KAKE_SIME_SELECT As String
    '月末処理日付と売掛処理画面の処理日付
    Public SYS_KAKE_SIMEBI As String
    Public SYS_KAKE_MODE As String
    Public SYS_KAKE_DISP As String
    Public SYS_KAKE_IKKN_SQL As String
    Public SYS_EIGYO_CNT As Integer
    ''' <summary>
    ''' Upper bound 120 gives 121 String slots, 0 through 120, each Nothing until filled;
    ''' SYS_EIGYO_CNT beside it is not checked against that size here.
    ''' </summary>
    Public SYS_EIGYO_YM(120) As String
    Public SYS_DATA_KOSIN As Integer = 0
    Public SYS_DATA_URKAK As Integer = 0
    ''' <summary>
    ''' The four background flags start with mixed defaults, two False and two True, so code that
    ''' checks them before any assignment sees exactly that combination.
    ''' </summary>
    Public BACKGROUND_JIKKO As Boolean = False    'False：バックグラウンド処理要求がある   True:実行中
    Public BACKGROUND_WAIT As Boolean = False     '前処理完了を待つ
    Public BACKGROUND_WAIT_SAVE As Boolean = True 'True:実行中　False:待機中
    Public BACKGROUND_WAIT_MODE As Boolean = True 'True:処理実施
    Public SYS_OFFLINE_MODE As Boolean = False    'True : オフライン処理
    Public K_USERID As String
    Public K_EDATE1 As String
    Public K_EDATE2 As String
    Public K_POSNO As Integer
    Public K_RESNO1 As String
    Public K_RESNO2 As String
    Public K_JOUKEN As String
    Public K_MOJI As String

#Region "共通関数"

    ''' <summary>
    ''' The O_ fields start as empty strings and position 1, while the K_ fields above start as
    ''' Nothing and 0; for example O_POSNO reads 1 before assignment but K_POSNO reads 0.
    ''' </summary>
    Public O_USERID As String = ""   ' 患者コード
    Public O_EDATE1 As String = ""   ' 処理日付１
    Public O_EDATE2 As String = ""   ' 処理日付２
    Public O_POSNO As Integer = 1    ' ＰＯＳ
#End Region

#Region "コンポーネント環境変数"
    '-----------------------------------------------------------------------------------------------------------------------------
    Public SYS_SYS_NAME As String              ' システムの名称
    Public SYS_DBM_NAME As String              ' データベースの名称
    Public SYS_BIN_PATH As String              ' バックアップファイル出力先
    Public SYS_DBM_PATH As String              ' データベースディレクトリー
    Public SYS_FIL_PATH As String              ' ファイルディレクトリ
    Public SYS_IMG_PATH As String              ' イメージファイルディレクトリー
    Public SYS_JNL_PATH As String              ' ジャーナルファイルディレクトリー
    Public SYS_LGO_PATH As String              ' ログファイルディレクトリー
    Public SYS_LOG_PATH As String              ' ログファイルディレクトリー
    Public SYS_NER_PATH As String              ' 介護請求データ書込みディレクトリー
    Public SYS_PDF_PATH As String              ' PDFファイル 
    Public SYS_UPD_PATH As String              ' アップデートファイルディレクトリー
    Public SYS_UPL_PATH As String              ' アップロードファイルディレクトリー
    Public SYS_BUP_PATH As String              ' バックアップファイルディレクトリー
    Public SYS_GYOTAI As String              ' 事業態様
    Public SYS_CompanyName As String
    ''' <summary>
    ''' Two fixed name strings held as writable fields, beside SYS_CompanyName and SYS_ProductName,
    ''' which stay Nothing until set.
    ''' </summary>
    Public SYS_CompanyName_RENNORIO As String = "サンプル技研"
    Public SYS_CompanyName_JALRAVIA As String = "ミドリ調剤"
    Public SYS_ProductName As String
    ''' <summary>
    ''' Read once from the WINDIR environment variable when the module initializes; if the variable
    ''' is missing Environ returns an empty string, and later changes to the environment are not
    ''' picked up.
    ''' </summary>
    Public SYS_WIN_PATH As String = Environ("WINDIR")
    ''' <summary>
    ''' Built from SYS_WIN_PATH at initialization, which works because that field is declared, and
    ''' therefore initialized, first; with an empty SYS_WIN_PATH this is just the backslash and
    ''' folder name, and reassigning SYS_WIN_PATH later does not update it.
    ''' </summary>
    Public SYS_S32_PATH As String = SYS_WIN_PATH & "\system32"

    ''' <summary>
    ''' Both roots start with the same folder text but are independent fields, so changing one
    ''' leaves the other unchanged.
    ''' </summary>
    Public SYS_SYS_PATH As String = "C:\IxneVik"
    Public SYS_SY2_PATH As String = "C:\IxneVik"

    '-----------------------------------------------------------------------------------------------------------------------------
#End Region

    Public SYS_SND_PATH As String       'バックアップデータ転送先
    Public SYS_SVR_IPAD As String
    Public SYS_SVR_USER As String
    Public SYS_SVR_PSWD As String
    Public SYS_SVR_PATH As String
    Public SYS_SEND_ERR As String
    Public SYS_BACKUP As String         '１回目バックアップ完了済休み復帰
    Public frm03HENKOU_SELNO As Short

    Public frm85MNT_患者_現在施設 As Integer
    Public frm85MNT_患者_移動先施設 As Integer

    Public frm13KENSAKU_MODE As String

    Public frm14TORIKESHI_MODE As String
    Public frm14TORIKESHI_RESNO As Short
    Public frm14TORIKESHI_RET As String

    Public frm15HENPIN_EDATE As String
    Public frm15HENPIN_POSNO As Short
    Public frm15HENPIN_RESNO As Short
    Public frm15HENPIN_RET As String

    Public frm16YOUSIDOU_HINMEI As String
    Public frm16YOUSIDOU_KUBUN As String
    Public frm16YOUSIDOU_BUNSYO As String
    Public frm16YOUSIDOU_RET As String
    Public frm16YOUSIDOU_PRINT As String

    Public frm18患者検索_KUBUN As String
    Public frm19バーコード設定_KUBUN As String
    Public frm20レジ袋確認_HYOUJI As String
    Public frm21レシートNo As Integer
    Public frm21レシート再印刷_RET As String
    Public frm21SYOHOU_SYORI As String
    Public frm21SYOHOU_RET As String
    Public frm27SYOHOU_SYORI As String
    Public frm27SYOHOU_RET As String

    Public frm29売掛施設割付_RET As String

    Public frm34ICHIBU_RET As String

    Public frm35SHISETU_STS As String
    Public frm35SHISETU_CD As String
    Public frm35SHISETU_RET As String
    Public frm36KANJA_CD As String
    Public frm36KANJA_NM As String
    Public frm36KANJA_RET As String
    Public frm37SHIME_NO As String
    Public frm37SHIME_STR As String
    Public frm37SHIME_END As String
    Public frm37SHIME_RET As String

    '納品書印刷設定
    Public SYS_DENPYO_TITLE As String
    Public SYS_DENPYO_GYOSU As Integer
    Public frm64納品書印刷_RET As String
    '2020.08.13.売掛前月選択
    Public frm63売掛_前月選択_DATE1 As String
    Public frm63売掛_前月選択_DATE2 As String
    Public frm63売掛_前月選択_DATE3 As String
    Public frm63売掛_前月選択_RET As String

    ' 売掛入込画面起動
    Public frm76KIHON_RET As String

    Public frm78KINOU_NO As Short
    Public frm78KINOU_RET As String

    ''' <summary>
    ''' The communication kind is a String, so the codes in the comment are compared as text; the
    ''' amount beside it is an Integer starting at 0.
    ''' </summary>
    Public frm82INFOX_TSUSIN_KBN As String            '通信区分　0 判定　1 変換  2 確定
    Public frm82INFOX_TSUSIN_KIN As Integer               '通信金額
    Public frm82INFOX_TSUSIN_STS As String            '通信リターン

    Public frm83バーコードシール_KUBUN As String

    Public frm91KAKUNIN_TITLE As String
    Public frm91KAKUNIN_MSG1 As String
    Public frm91KAKUNIN_MSG2 As String
    Public frm91KAKUNIN_MSG3 As String
    Public frm92KAKUNIN_DEFAULT As String
    Public frm92KAKUNIN_TITLE As String
    Public frm92KAKUNIN_MSG1 As String
    Public frm92KAKUNIN_MSG2 As String
    Public frm92KAKUNIN_MSG3 As String
    Public frm92KAKUNIN_STS As String
    Public frm33pCAT_RET As String
    Public frm33pCAT_OFFLINE As String

    '2023.08.29.STARPAY
    Public frm36StarPay_KUBUN As String
    Public frm36StarPay_RET As String

    '2023.10.12.VESCA対応
    Public frm37Fenrador_KUBUN As String
    Public frm37Fenrador_RET As String

    Public SEL_PRESET_NO As Integer         '選択プリセット行
    Public frm96OFFLINE_RET As String

    Public ANBUN_LOG_DSP As Boolean = False     '点字横縦書出力

#Region "コントロールカラー"
    '-----------------------------------------------------------------------------------------------------------------------------
    Public SYS_COLOR(48) As System.Drawing.Color    ' ｶﾗｰｲﾝﾃﾞｯｸｽ
    '-----------------------------------------------------------------------------------------------------------------------------
#End Region
    '-----------------------------------------------------------------------------------------------------------------------------
    Public frm87BACKGROUND_RET As String
    Public frm87BACKGROUND_MSG1 As String
    Public frm87BACKGROUND_MSG2 As String
    Public frm87BACKGROUND_SYORI As String
    '-----------------------------------------------------------------------------------------------------------------------
    Public SYS_SCREEN_LEFT As Int16             '　画面移動左座標
    ''' <summary>
    ''' Screen geometry uses Int16, which covers -32768 to 32767; assigning a larger Integer throws
    ''' OverflowException under Visual Basic's default overflow checking.
    ''' </summary>
    Public SYS_SCREEN_WIDTH As Int16
    Public SYS_SCREEN_HEIGHT As Int16
    ''' <summary>
    ''' Numeric store number starting at 0, while SYS_TENPOCODE below is a String starting as
    ''' Nothing; the two are separate fields that nothing here keeps in step.
    ''' </summary>
    Public SYS_MOTO_TENPO As Integer = 0    '店番
    Public SYS_TENPOCODE As String      'ログイン店舗
    Public SYS_USERID As String         'ログイン担当者
    Public SYS_USERID_BACK As String         'ログイン担当者
    Public SYS_TENPONAME As String      '店名
    Public SYS_PRINT_TENMEI As String
    Public SYS_UPLOAD_KBN As Boolean                'アップロード区分　True：実行中
    Public SYS_UPLOAD_CHAIN As String

End Module
