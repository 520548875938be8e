' Fills a shared table of text descriptors for numbered system-setting items 1 to 300, one
' comma-separated string per item. Each descriptor starts with two single-digit flags, then a
' group caption, then up to four captions for the item's sub-fields. Several captions also spell
' out the codes a value may take, such as "0：しない 1：する". The module holds no logic beyond the
' assignments. SET_システム設定 must run before any code reads KOMOKU_INFO, since until then every slot
' is Nothing.
Option Explicit On
Module modA1システム設定

    ''' <summary>
    ''' Declared with upper bound 300, so it has 301 slots indexed 0 to 300, and the slot number is
    ''' the item number. SET_システム設定 assigns slots 1 to 300 and never touches slot 0, which stays
    ''' Nothing. The array is Public and module-level, so every reader shares this one copy.
    ''' </summary>
    Public KOMOKU_INFO(300) As String


    ''' <summary>
    ''' Only assigns string literals, with no reads, branches or external calls, so calling it again
    ''' rewrites identical contents. Splitting entry 2 on commas gives seven pieces: "0", "0", the
    ''' group caption, then the four captions for name, address 1, address 2 and phone. The padding
    ''' spaces stay inside the pieces.
    ''' </summary>
    Public Sub SET_システム設定()

        '*******************************************************************************
        '　　４　　５　　６　　７　　８　　９　　１０　　１１　　１２　　１３　　１４　　１５　　１６　　１７　
        '*******************************************************************************
        KOMOKU_INFO(1) = _
        "0,0,店舗コード　　,店舗コード（5桁） ,ユーザーID          ,          　         ,  "

        KOMOKU_INFO(2) = _
        "0,0,店舗情報１　　,店舗名　　　　　　,住所１　　　        ,住所２　　　         ,電話番号"

        KOMOKU_INFO(3) = _
        "0,0,店舗情報２　　,        　　　　　,精算回数　　        ,　　　　　　         ,ＦＡＸ番号"

        ' The captions here are padded with both ASCII and full-width spaces to line the text up
        ' in the source. That padding is part of the stored string, and nothing in this module
        ' trims it.
        KOMOKU_INFO(4) = _
        "0,0,システム構成  ,レジ構成　　　    ,ＤＢサーバーパス    ,親機　MACアドレス    ,親機　レジNo"

        KOMOKU_INFO(5) = _
        "0,0,ロゴファイル名,店名ロゴファイル名,営業曜日            ,                     ,"

        KOMOKU_INFO(6) = _
        "0,0,業態モード    ,業態 調剤／医療   ,標準:0 拡張:1       ,重複ＰＣ機能停止     ,"

        ' Entry 7 is the first whose second flag is 1. The entries with a second flag of 1 are 7,
        ' 9, 16, 17, 27, 57, 61 to 71, 74, 75, 77, 78, 96 and 254. Every other entry has 0 there.
        KOMOKU_INFO(7) = _
        "0,1,画面表示位置  ,表示位置　LEFT／CENTER,表示サイズ SET:サイズ指定,　　WIDTH,　　HEIGHT"

        ' The last three sub-captions of entry 8 are single spaces, so after a comma split those
        ' pieces are one-space strings rather than empty ones.
        KOMOKU_INFO(8) = _
        "0,0,画面表示フォントサイズ,0：標準、1：大、2：特大, , ,"

        KOMOKU_INFO(9) = _
        "0,1,稼働モード   ,空白:本番　TEST:開発,未収金作成起動区分,運用開始日セーブ,K:KPOS"

        KOMOKU_INFO(10) = _
        "0,0,例外エラー発生時のメッセージボックス表示    ,0:しない  1:する,  ,   ,"

        ' In this caption 0 is described as ON and 1 as OFF, the reverse of the many "0：しない 1：する"
        ' switches elsewhere in the table.
        KOMOKU_INFO(11) = _
        "0,0,エラー時のビープ音              ,0：ON、1：OFF       ,売上完了音,ビープ音の代わり,"

        KOMOKU_INFO(12) = _
        "0,0,レシート印字プレビュー表示      ,0：しない  1：する  ,,,"

        KOMOKU_INFO(13) = _
        "0,0,現在のバージョン　　　　　      ,未使用,バージョン,,"

        ' This item takes three values, 0, 1 and 2, where most switches in the table take two.
        KOMOKU_INFO(14) = _
        "0,0,ＯＴＣ売上がない時のレシート印字,0：しない  1：プレビュー表示  2：する,,,"

        KOMOKU_INFO(15) = _
        "0,0,画面を常に最前面に表示          ,0：しない　1：する  ,,,"

        KOMOKU_INFO(16) = _
        "0,1,画面解像度                      ,1：1366×768　2：1280×800,,,"

        KOMOKU_INFO(17) = _
        "0,1,画面テンキー、カナキーの表示    ,テンキーの表示　0：しない  1：する,入力ミス10倍チェック 1:する,カナキーの表示　0：しない  1：する,千円ボタンの表示　0：しない  1：する"

        KOMOKU_INFO(18) = _
        "0,0,操作時の担当者コード入力        ,0：しない  1：する  ,,,"

        KOMOKU_INFO(19) = _
        "0,0,売上完了画面の自動終了時間    　,終了秒数            ,,,"

        KOMOKU_INFO(20) = _
        "0,0,支払方法入力　　　　　　　　　　,現金確認　1：しない ,,,"

        ' Entries captioned 未使用 keep the full layout "0,0,未使用,,,,". A comma split gives seven
        ' pieces, the last four empty, so readers that index by position can treat them like any
        ' other entry.
        KOMOKU_INFO(21) = _
        "0,0,未使用,,,,"

        KOMOKU_INFO(22) = _
        "0,0,消費税端数処理,0：切捨て、1：四捨五入、2：切上げ,,,"

        KOMOKU_INFO(23) = _
        "0,0,処方せん照会,全て表示時の表示月数,,,"

        KOMOKU_INFO(24) = _
        "0,0,つり銭準備金,初期値の表示,,,"

        KOMOKU_INFO(25) = _
        "0,0,レジ起動情報,起動日付,SIPSチェック時間,SERVERモード,"

        KOMOKU_INFO(26) = _
        "0,0,適格請求書（インボイス）,事業者名,登録番号,,"

        KOMOKU_INFO(27) = _
        "0,1,現金在高登録,銀行入金額合計入力,銀行入金額基準チェック,,"

        KOMOKU_INFO(28) = _
        "0,0,CSVデータ,出力フォルダ,,,"

        KOMOKU_INFO(29) = _
        "0,0,未使用,,,,"

        KOMOKU_INFO(30) = _
        "0,0,従業員値引,原価上乗せ率,,,"

        KOMOKU_INFO(31) = _
        "0,0,開店日,,,,"

        KOMOKU_INFO(32) = _
        "0,0,閉店日［未使用］,,,,"

        KOMOKU_INFO(33) = _
        "0,0,営業日切替時間,,,,"

        ' Entries 34 and 35 hold times as hhmm. Per the caption of 35, a closing time after
        ' midnight adds 2400, so 1:30 the next morning is entered as 2530, while 23:00 stays 2300.
        KOMOKU_INFO(34) = _
        "0,0,営業開始時間,開始時間 hhmm,,,"
        KOMOKU_INFO(35) = _
        "0,0,営業終了時間（深夜0時以降は＋2400で設定）,終了時間 hhmm,,,"

        KOMOKU_INFO(36) = _
        "0,0,期首月,期首月,,,"

        KOMOKU_INFO(37) = _
        "0,0,D_UMX2 切替日,,,,"
        KOMOKU_INFO(38) = _
        "0,0,未使用,,,,"
        KOMOKU_INFO(39) = _
        "0,0,未使用,,,,"
        KOMOKU_INFO(40) = _
        "0,0,未使用,,,,"
        KOMOKU_INFO(41) = _
        "0,0,サーバーモード,自動リブート 0：しない 1：する,開始時間（HHmm）,前回リブート日付,"
        KOMOKU_INFO(42) = _
        "0,0,１度だけ更新フラグ,,,,"
        KOMOKU_INFO(43) = _
        "0,0,******ne.exeをバッチ起動する,1:バッチ起動,,,"
        KOMOKU_INFO(44) = _
        "0,0,未使用,,,,"
        KOMOKU_INFO(45) = _
        "0,0,自動ログオフ設定,操作完了時 0：しない 1：する,無操作ログオフ時間（秒）0:無効,,"
        KOMOKU_INFO(46) = _
        "0,0,バーコードログイン設定,ログイン  0：しない 1：する,,,"
        KOMOKU_INFO(47) = _
        "0,0,未使用,,,,"
        KOMOKU_INFO(48) = _
        "0,0,未使用,,,,"
        KOMOKU_INFO(49) = _
        "0,0,未使用,,,,"
        KOMOKU_INFO(50) = _
        "0,0,未使用,,,,"

        KOMOKU_INFO(51) = _
        "0,0,未使用,,,,"
        KOMOKU_INFO(52) = _
        "0,0,親子構成　構成区分　,0:スタンドアロン 1:親子構成,親レジ番号,,"
        KOMOKU_INFO(53) = _
        "0,0,親子構成　ドロア管理,1：分散型　2：集中型,,,"
        KOMOKU_INFO(54) = _
        "0,0,親子構成　親レジ区分,0:子レジ 1:親レジ,親レジＤＢパス,,"
        KOMOKU_INFO(55) = _
        "0,0,ＤＢ更新情報,更新区分,完了日付,,"
        KOMOKU_INFO(56) = _
        "0,0,休日カレンダー情報,ダウンロード日付,,,"
        KOMOKU_INFO(57) = _
        "0,1,ＰＣの共有,0：しない 1：する,,,"
        KOMOKU_INFO(58) = _
        "0,0,未使用,,,,"
        KOMOKU_INFO(59) = _
        "0,0,未使用,,,,"
        KOMOKU_INFO(60) = _
        "0,0,未使用,,,,"
        KOMOKU_INFO(61) = _
        "0,1,プリンタ接続,接続 0：しない 1：する,共有 0：しない 1：する,,"
        KOMOKU_INFO(62) = _
        "0,1,ドロワ接続  ,接続 0：しない 1：する,,,"
        KOMOKU_INFO(63) = _
        "0,1,カスタマディスプレイ接続,接続 0：しない 1：する,通常ﾒｯｾｰｼﾞ(3行),会計後ﾒｯｾｰｼﾞ(3行),背景画像切替周期（秒）"
        KOMOKU_INFO(64) = _
        "0,1,カスタマディスプレイ接続,画面拡大縮小,,,"
        KOMOKU_INFO(65) = _
        "0,1,カスタマディスプレイ接続,テスト表示,画面位置サイズ,WEB画像URL,売上時の金額表示"
        KOMOKU_INFO(66) = _
        "0,1,カスタマディスプレイ接続,文字色・背景色設定,通常ﾒｯｾｰｼﾞ背景色(R,G,B),通常ﾒｯｾｰｼﾞ文字色(R,G,B),会計後ﾒｯｾｰｼﾞ背景色(R,G,B) ／ 会計後ﾒｯｾｰｼﾞ文字色(R,G,B)"
        ' Entries 67, 68 and 96 share the group caption 自動釣銭機, and 63 to 66 share one too. The
        ' group caption alone does not identify an entry; only the index does.
        KOMOKU_INFO(67) = _
        "0,1,自動釣銭機,キャッシュレス決済 0：しない 1：する,釣銭機機種 0:グローリー 1:ローレルバンク,,"
        KOMOKU_INFO(68) = _
        "0,1,自動釣銭機,接続 0：しない 1：する,セルフ運用 0：しない 1：する 2：フルセルフ,サブモニタの操作 0：しない 1：する,フルセルフで読むバーコード票の名称"
        KOMOKU_INFO(69) = _
        "0,1,免税システム SmartDetax,接続 0：しない 1：する,,,"
        KOMOKU_INFO(70) = _
        "0,1,レシートプリンタ設定,プリンタ名,プレビュー,用紙幅,縦線"
        ' Entry 71 ends with a trailing comma, so a comma split yields eight pieces, and the
        ' eighth is empty. The first seven line up with the usual layout.
        KOMOKU_INFO(71) = _
        "0,1,帳票用プリンタ設定,Ａ４用紙,プレビュー,納品書３Ｐ用紙,レシートにＯＡプリンタを設定,"
        KOMOKU_INFO(72) = _
        "0,0,ロゴの印刷　　　　,ロゴファイル名　,ロゴ印刷 0：しない 1：する,Bold印刷 0：しない 1：する,ロゴ位置 1:店名の左"
        KOMOKU_INFO(73) = _
        "0,0,調剤入金伝票の印刷,0：しない 1：する,処方箋No0：しない 1：する,ＣＣレシート印字0：しない 1：する,ＣＣレシート題名 0:領収書 1:お客様控え"

        KOMOKU_INFO(74) = _
        "0,1,レシートプリンタ設定,左余白 0:無 1:有,店名印刷 0：しない 1：する,左余白幅調整,タイトル位置 1:中央揃え"

        ' The first sub-caption lists a selector from 0 to 3, where 0 means unused and 1 to 3 pick
        ' among the listed options.
        KOMOKU_INFO(75) = _
        "0,1,クレジット,0:使用しない 1:dranoNor 2:Fenrador 3:Stera,認証コード,分割回数,認証コード２"

        KOMOKU_INFO(76) = _
        "0,0,STARPAY QRｺｰﾄﾞ決済,使えるブランド,,,"

        KOMOKU_INFO(77) = _
        "0,1,STARPAY QRｺｰﾄﾞ決済,0:使用しない 1:使用する,データ通信用認証キー,ライセンス番号,通信URL"

        KOMOKU_INFO(78) = _
        "0,1,Vesca接続情報,接続COMポート,通信インターフェースタイプ 0:シリアル 1:TCP/IP,接続IPアドレス,通信速度"

        KOMOKU_INFO(79) = _
        "0,0,ＱＲコード,ＱＲコードファイル名,メッセージ１,メッセージ２,メッセージ３"
        KOMOKU_INFO(80) = _
        "0,0,Vesca接続情報,ＱＲコード,別キャシュレス併用,,"

        KOMOKU_INFO(81) = _
        "0,0,ＯＴＣ在庫管理,使用する,消費税表示 1:する,売価・定価表示 1:する,"

        KOMOKU_INFO(82) = _
        "0,0,ＯＴＣ在庫管理,前期期首日付,前期期末日付,前期棚卸日付,状態区分"

        KOMOKU_INFO(83) = _
        "0,0,ＯＴＣ在庫管理,今期期首日付,今期期末日付,今期棚卸日付,状態区分"

        KOMOKU_INFO(84) = _
        "0,0,仕入伝票入力,1:明細入力,調剤領収書コメント,,"

        KOMOKU_INFO(85) = _
        "0,0,ＯＴＣ在庫管理,棚番複数個所,税率印字,,"

        KOMOKU_INFO(86) = _
        "0,0,商品設定用,一覧表示順 1:50音順,,,"

        KOMOKU_INFO(87) = _
        "0,0,レジ袋,ポップアップ　0:しない 1:する,売上部門,レシート印刷,"
        KOMOKU_INFO(88) = _
        "0,0,レジ袋,名称１,名称２,名称３,名称４"
        KOMOKU_INFO(89) = _
        "0,0,レジ袋,金額１,金額２,金額３,金額４"

        KOMOKU_INFO(90) = _
        "0,0,ＯＴＣ在庫管理,発注点 1:発注点を切ったとき発注,,,"

        KOMOKU_INFO(91) = _
        "0,0,ＯＴＣ在庫管理（スマホで棚卸）,メールアドレス１,メールアドレス２,メールアドレス３,メールアドレス４"

        KOMOKU_INFO(92) = _
        "0,0,ＯＴＣ在庫管理,,棚卸表印刷日時,,"

        KOMOKU_INFO(93) = _
        "0,0,未使用,,,,"

        KOMOKU_INFO(94) = _
        "0,0,未使用,,,,"

        KOMOKU_INFO(95) = _
        "0,0,レシートへの収入印紙欄の印字,印字　0：しない 1：する,,,"

        KOMOKU_INFO(96) = _
        "0,1,自動釣銭機,フル数,ニアフル数,ニアエンプティ数,残置数"

        KOMOKU_INFO(97) = _
        "0,0,領収書設定　収入印紙欄の印字指定,0：常に印字　1：下限金額未満は印字しない,,,"

        KOMOKU_INFO(98) = _
        "0,0,収入印紙欄印字下限金額(レシート、領収書共通),下限金額,,,"

        KOMOKU_INFO(99) = _
        "0,0,未使用,,,,"

        KOMOKU_INFO(100) = _
        "0,0,未使用,,,,"
        ' Entries 101 to 110 spread captions for 39 function keys four per entry. Entry 110
        ' carries only three, 機能37 to 機能39, and its last piece is empty.
        KOMOKU_INFO(101) = _
        "0,0,機能キーの色01,機能01,機能02,機能03,機能04"
        KOMOKU_INFO(102) = _
        "0,0,機能キーの色02,機能05,機能06,機能07,機能08"
        KOMOKU_INFO(103) = _
        "0,0,機能キーの色03,機能09,機能10,機能11,機能12"
        KOMOKU_INFO(104) = _
        "0,0,機能キーの色04,機能13,機能14,機能15,機能16"
        KOMOKU_INFO(105) = _
        "0,0,機能キーの色05,機能17,機能18,機能19,機能20"
        KOMOKU_INFO(106) = _
        "0,0,機能キーの色06,機能21,機能22,機能23,機能24"
        KOMOKU_INFO(107) = _
        "0,0,機能キーの色07,機能25,機能26,機能27,機能28"
        KOMOKU_INFO(108) = _
        "0,0,機能キーの色08,機能29,機能30,機能31,機能32"
        KOMOKU_INFO(109) = _
        "0,0,機能キーの色09,機能33,機能34,機能35,機能36"
        KOMOKU_INFO(110) = _
        "0,0,機能キーの色10,機能37,機能38,機能39,"


        KOMOKU_INFO(111) = _
        "0,0,未使用,,,,"


        KOMOKU_INFO(112) = _
        "0,0,未使用,,,,"

        ' Entry 113 is the first whose first flag is 1. The entries with a first flag of 1 are
        ' 113, 139 to 159, 161 to 163, 165 and 200. All other entries, including the 未使用 ones,
        ' have 0.
        KOMOKU_INFO(113) = _
        "1,0,仕訳データの作成,会計ソフト種別,負担金保健別,返金の分割,日次報告の自動確定"
        KOMOKU_INFO(114) = _
        "0,0,仕訳データの作成,,,,"
        KOMOKU_INFO(115) = _
        "0,0,仕訳データの作成,部門(店舗),仕訳データ作成出力先パス,仕訳データ作成画面　出力先パス,前回作成日"
        KOMOKU_INFO(116) = _
        "0,0,仕訳データの作成,売上の分割仕訳,関与先コード,,"

        KOMOKU_INFO(117) = _
        "0,0,入金伝票印刷,印刷区分 0:レシート 1:伝票,,,"
        KOMOKU_INFO(118) = _
        "0,0,出金伝票印刷,印刷区分 0:レシート 1:伝票,,,"

        KOMOKU_INFO(119) = _
        "0,0,未使用,,,,"

        KOMOKU_INFO(120) = _
        "0,0,レシート印刷情報,店名１,店名２,,"

        KOMOKU_INFO(121) = _
        "0,0,レシート印刷情報,住所１,住所２,,"
        KOMOKU_INFO(122) = _
        "0,0,レシート印刷情報,電話番号,,,"
        KOMOKU_INFO(123) = _
        "0,0,コマーシャルメッセージ　明細上部,１行目,２行目,３行目,４行目"
        KOMOKU_INFO(124) = _
        "0,0,コマーシャルメッセージ　明細下部,１行目,２行目,３行目,４行目"

        KOMOKU_INFO(125) = _
        "0,0,操作権限フラグ,操作権限１,操作権限２,操作権限３,操作権限４"
        KOMOKU_INFO(126) = _
        "0,0,操作権限フラグ,操作権限５,操作権限６,操作権限７,操作権限８"

        KOMOKU_INFO(127) = _
        "0,0,レシート印刷　0:しない,釣銭準備金,,,"

        KOMOKU_INFO(128) = _
        "0,0,未使用,,,,"
        KOMOKU_INFO(129) = _
        "0,0,未使用,,,,"
        KOMOKU_INFO(130) = _
        "0,0,未使用,,,,"

        KOMOKU_INFO(131) = _
        "0,0,バーコードシール印刷,タックシール位置,,,"
        KOMOKU_INFO(132) = _
        "0,0,バーコードシール印刷　ログインＩＤ,カウンタ,プリフィックス,,"
        KOMOKU_INFO(133) = _
        "0,0,バーコードシール印刷　ポイント会員ＩＤ,カウンタ,プリフィックス,,"

        KOMOKU_INFO(134) = _
        "0,0,レシート取消用バーコード,,プリフィックス,,"

        KOMOKU_INFO(135) = _
        "0,0,プライスカード印刷,カード位置,,,"

        KOMOKU_INFO(136) = _
        "0,0,セルフ入金機　呼出バーコード,プリフィックス,,,"


        KOMOKU_INFO(137) = _
        "0,0,未使用,,,,"

        KOMOKU_INFO(138) = _
        "0,0,未使用,,,,"

        KOMOKU_INFO(139) = _
       "1,0,店舗会計　印刷設定,回収(過去)を含める　0:しない 1:する,回収過去を含める,負担金の当日過去返金の分割　0:しない 1:する,"

        KOMOKU_INFO(140) = _
        "1,0,精算レポート　店舗会計,印字　0:しない 1:する,,取引別部門別,取引別保険別"
        KOMOKU_INFO(141) = _
        "1,0,精算レポート　レジ集計表Ａ４②,本日の売掛金印刷 0:しない 1:する,,,"
        KOMOKU_INFO(142) = _
        "1,0,精算レポート　部門　　　　　　,印字　0:しない 1:する,消費税　0:含む/1:含まない,調剤部門　0:分ける/1:分けない,調剤件数　0:売上/1:調剤"

        ' Like entry 71, entry 143 ends with an extra comma, giving eight pieces with an empty
        ' last one. Entry 139's trailing comma only leaves its seventh piece empty.
        KOMOKU_INFO(143) = _
        "1,0,精算レポート　単品　　　　　　,印字　0:しない 1:する,消費税　0:含む/1:含まない,割引　0:分けない/1:分ける,売掛　当日/過去　0:分けない/1:分ける,"
        KOMOKU_INFO(144) = _
        "1,0,精算レポート　時間帯　　　　　,印字　0:しない 1:する,,,"
        KOMOKU_INFO(145) = _
        "1,0,精算レポート　割引値引　　　　,印字　0:しない 1:する,,,"
        KOMOKU_INFO(146) = _
        "1,0,精算レポート　ポイント　　　　,印字　0:しない 1:する,,,"
        KOMOKU_INFO(147) = _
        "1,0,精算レポート　ジャーナル　　　,印字　0:しない 1:する,印刷用紙 1:A4用紙,,"

        KOMOKU_INFO(148) = _
        "1,0,精算レポート　レジ集計表Ａ４①,印字　0:しない 1:する,単品売上印刷,現金在高伝票,収入/支出で分ける"
        KOMOKU_INFO(149) = _
        "1,0,精算レポート　店舗会計明細　　,印字　0:しない 1:する,,,"
        ' Entries 150 to 159 end with ", " so their last piece after a split is a single space,
        ' not an empty string. Entries 155 to 159 repeat the same reserved caption.
        KOMOKU_INFO(150) = _
         "1,0,プリセットキー　タブ１,表示文字,色,, "
        KOMOKU_INFO(151) = _
         "1,0,プリセットキー　タブ２,表示文字,色,, "
        KOMOKU_INFO(152) = _
         "1,0,プリセットキー　タブ３,表示文字,色,, "
        KOMOKU_INFO(153) = _
         "1,0,プリセットキー　タブ４,表示文字,色,, "
        KOMOKU_INFO(154) = _
         "1,0,プリセットキー　タブ５,表示文字,色,, "
        KOMOKU_INFO(155) = _
         "1,0,プリセットキー（予約）,,,, "
        KOMOKU_INFO(156) = _
         "1,0,プリセットキー（予約）,,,, "
        KOMOKU_INFO(157) = _
         "1,0,プリセットキー（予約）,,,, "
        KOMOKU_INFO(158) = _
         "1,0,プリセットキー（予約）,,,, "
        KOMOKU_INFO(159) = _
         "1,0,プリセットキー（予約）,,,, "

        KOMOKU_INFO(160) = _
        "0,0,未使用,,,,"
        KOMOKU_INFO(161) = _
         "1,0,精算レポート一括印字　担当者別,印字　0:しない 1:する,消費税　0:含む/1:含まない,,"
        KOMOKU_INFO(162) = _
         "1,0,精算レポート一括印字　分類別　,印字　0:しない 1:する,消費税　0:含む/1:含まない,,"
        KOMOKU_INFO(163) = _
         "1,0,精算レポート一括印字　中分類別,印字　0:しない 1:する,消費税　0:含む/1:含まない,,"

        KOMOKU_INFO(164) = _
        "0,0,未使用,,,,"

        KOMOKU_INFO(165) = _
         "1,0,精算レポートオプション　単品,社員割引　1:分ける,,,"

        KOMOKU_INFO(166) = _
        "0,0,未使用,,,,"
        KOMOKU_INFO(167) = _
        "0,0,未使用,,,,"
        KOMOKU_INFO(168) = _
        "0,0,未使用,,,,"
        KOMOKU_INFO(169) = _
        "0,0,未使用,,,,"
        KOMOKU_INFO(170) = _
        "0,0,未使用,,,,"
        ' Entries 171 to 190 share one layout: a function name followed by three permission
        ' captions. Only the group caption's number and category differ between them.
        KOMOKU_INFO(171) = _
        "0,0,操作権限０１　レジ機能　　,機能名,権限１,権限２,権限３"
        KOMOKU_INFO(172) = _
        "0,0,操作権限０２　レジ機能　　,機能名,権限１,権限２,権限３"
        KOMOKU_INFO(173) = _
        "0,0,操作権限０３　レジ機能　　,機能名,権限１,権限２,権限３"
        KOMOKU_INFO(174) = _
        "0,0,操作権限０４　レジ機能　　,機能名,権限１,権限２,権限３"
        KOMOKU_INFO(175) = _
        "0,0,操作権限０５　レジ機能　　,機能名,権限１,権限２,権限３"
        KOMOKU_INFO(176) = _
        "0,0,操作権限０６　レジ機能　　,機能名,権限１,権限２,権限３"
        KOMOKU_INFO(177) = _
        "0,0,操作権限０７　レジ機能　　,機能名,権限１,権限２,権限３"

        KOMOKU_INFO(178) = _
        "0,0,操作権限０８　仕入・在庫　,機能名,権限１,権限２,権限３"
        KOMOKU_INFO(179) = _
        "0,0,操作権限０９　仕入・在庫　,機能名,権限１,権限２,権限３"
        KOMOKU_INFO(180) = _
        "0,0,操作権限１０　売掛管理　　,機能名,権限１,権限２,権限３"
        KOMOKU_INFO(181) = _
        "0,0,操作権限１１　売掛管理　　,機能名,権限１,権限２,権限３"
        KOMOKU_INFO(182) = _
        "0,0,操作権限１２　月間実績帳票,機能名,権限１,権限２,権限３"
        KOMOKU_INFO(183) = _
        "0,0,操作権限１３　月間実績帳票,機能名,権限１,権限２,権限３"
        KOMOKU_INFO(184) = _
       "0,0,操作権限１４　マスタ設定　,機能名,権限１,権限２,権限３"
        KOMOKU_INFO(185) = _
        "0,0,操作権限１５　マスタ設定　,機能名,権限１,権限２,権限３"
        KOMOKU_INFO(186) = _
        "0,0,操作権限１６　マスタ設定　,機能名,権限１,権限２,権限３"
        KOMOKU_INFO(187) = _
        "0,0,操作権限１７　その他　　　,機能名,権限１,権限２,権限３"
        KOMOKU_INFO(188) = _
        "0,0,操作権限１８　その他　　　,機能名,権限１,権限２,権限３"
        KOMOKU_INFO(189) = _
        "0,0,操作権限１９　その他　　　,機能名,権限１,権限２,権限３"
        KOMOKU_INFO(190) = _
        "0,0,操作権限２０　その他　　　,機能名,権限１,権限２,権限３"

        ' Entries 191 to 195 each name an account code, an account name, a sub-account code and a
        ' sub-account name, all for cash and payable journal settings.
        KOMOKU_INFO(191) = _
        "0,0,日報現金在高仕訳設定　釣銭準備金,科目,科目名,補助科目,補助科目名"
        KOMOKU_INFO(192) = _
        "0,0,日報現金在高仕訳設定　現金過不足,科目,科目名,補助科目,補助科目名"
        KOMOKU_INFO(193) = _
        "0,0,日報現金在高仕訳設定　銀行入金　,科目,科目名,補助科目,補助科目名"
        KOMOKU_INFO(194) = _
        "0,0,日報現金在高仕訳設定　翌日繰越　,科目,科目名,補助科目,補助科目名"
        KOMOKU_INFO(195) = _
       "0,0,買掛金,科目,科目名,補助科目,補助科目名"

        KOMOKU_INFO(196) = _
       "0,0,未使用,,,,"
        KOMOKU_INFO(197) = _
       "0,0,未使用,,,,"
        KOMOKU_INFO(198) = _
       "0,0,未使用,,,,"
        KOMOKU_INFO(199) = _
       "0,0,未使用,,,,"

        ' Entry 200 is the only entry from 200 onward whose first flag is 1. Entries 201 to 218
        ' often have a leading space in their sub-captions, as in " ファイルパス", and that space is
        ' kept in the stored text.
        KOMOKU_INFO(200) = _
         "1,0,実績保存期間    ,保存日数, , , "
        KOMOKU_INFO(201) = _
          "0,0,電子ジャーナル保存期間    ,,,, "

        KOMOKU_INFO(202) = _
          "0,0,パックアップフォルダパス  ,ＤＢ,ＤＢ保存期間,ＤＢ実績データ保存期間,リストアＤＢパス"
        KOMOKU_INFO(203) = _
          "0,0,パックアップフォルダパス  , 電子ジャーナル,,, "
        KOMOKU_INFO(204) = _
          "0,0,インポートファイルパス  　, 施設患者,,, "
        ' Slot 205 holds an empty string instead of a descriptor. A comma split of it returns a
        ' single empty piece, with no flags and no caption.
        KOMOKU_INFO(205) = _
          ""
        KOMOKU_INFO(206) = _
          "0,0,入出庫データインポート設定, ファイルパス,,, "
        KOMOKU_INFO(207) = _
          "0,0,棚卸データインポート設定, ファイルパス, 棚卸日,, "
        KOMOKU_INFO(208) = _
          "0,0,商品マスタインポート設定, ファイルパス, 項目変換テーブル,,"
        KOMOKU_INFO(209) = _
          "0,0,商品マスタインポート設定, ユーザー個別対応,,, "
        KOMOKU_INFO(210) = _
          "0,0,ポイント会員マスタインポート設定, ファイルパス,,,"
        ' Entries 211 and 213 have identical text, and entries 207 and 214 share a group caption.
        ' A reader that looks up entries by caption text instead of by index cannot tell these
        ' apart.
        KOMOKU_INFO(211) = _
          "0,0,部門マスタインポート設定, ファイルパス, 変換加算値,, "
        KOMOKU_INFO(212) = _
          "0,0,大分類マスタインポート設定, ファイルパス, 変換加算値,, "
        KOMOKU_INFO(213) = _
          "0,0,部門マスタインポート設定, ファイルパス, 変換加算値,, "
        KOMOKU_INFO(214) = _
          "0,0,棚卸データインポート設定, ファイルパス, 項目変換テーブル,, "
        KOMOKU_INFO(215) = _
          "0,0,入庫データインポート設定, ファイルパス,,, "
        KOMOKU_INFO(216) = _
          "0,0,出庫データインポート設定, ファイルパス,,, "
        KOMOKU_INFO(217) = _
          "0,0,患者情報インポート設定, ファイルパス,,, "
        KOMOKU_INFO(218) = _
          "0,0,棚番データインポート設定, ファイルパス, 項目変換テーブル,, "

        KOMOKU_INFO(219) = _
          "0,0,未使用,,,,"
        KOMOKU_INFO(220) = _
         "0,0,未使用,,,,"

        ' Entries 221 to 225 describe the point service. Entry 223 adds a start and an end period
        ' to its multiplier, while 222 has the multiplier alone.
        KOMOKU_INFO(221) = _
        "0,0,ポイントサービス, 実施(0： しない、1：する）,基本ポイント（％）,移行区分,"
        KOMOKU_INFO(222) = _
        "0,0,ポイントサービス　倍率設定１  ,倍率,,,"
        KOMOKU_INFO(223) = _
        "0,0,ポイントサービス　倍率設定２  ,倍率,期間開始,期間終了,"

        KOMOKU_INFO(224) = _
        "0,0,ポイントサービス,来店ポイント,入会ポイント,負担金のポイント付与,現金以外へのポイント付与"
        KOMOKU_INFO(225) = _
        "0,0,ポイントサービス,バーコード使用 1:する,レシート印刷 1:する,詳細情報の設定 1:する,売上時の会員入力確認 1:する"

        KOMOKU_INFO(226) = _
         "0,0,未使用,,,,"
        KOMOKU_INFO(227) = _
         "0,0,未使用,,,,"
        KOMOKU_INFO(228) = _
         "0,0,未使用,,,,"
        KOMOKU_INFO(229) = _
       "0,0,未使用,,,,"

        KOMOKU_INFO(230) = _
         "0,0,売掛請求口座振替,データ読込パス,,,"
        KOMOKU_INFO(231) = _
         "0,0,売掛請求口座振替,委託者コード,委託者名,銀行コード,支店コード"
        KOMOKU_INFO(232) = _
         "0,0,売掛請求口座振替,預金種目,口座番号,データ保存パス,口座振替 1:使用する"

        ' Entries 233 to 236 share one layout of department code, display name, tax class and
        ' function flag, one entry per kind of amount.
        KOMOKU_INFO(233) = _
         "0,0,ＮＳＩＰＳ接続　一部負担金部門　　　,部門コード,表示名称,税区分,機能フラグ"
        KOMOKU_INFO(234) = _
         "0,0,ＮＳＩＰＳ接続　一部負担金(自費)部門,部門コード,表示名称,税区分,機能フラグ"
        KOMOKU_INFO(235) = _
         "0,0,ＮＳＩＰＳ接続　容器代部門　　　　　,部門コード,表示名称,税区分,機能フラグ"
        KOMOKU_INFO(236) = _
        "0,0,ＮＳＩＰＳ接続　その他金額部門　　　,部門コード,表示名称,税区分,機能フラグ"

        KOMOKU_INFO(237) = _
         "0,0,売掛介護データ インポート設定,ファイルパス, 項目変換テーブル,項目行,"
        KOMOKU_INFO(238) = _
         "0,0,売掛介護データ インポート設定,読込み 0:しない 1:する,,,"

        KOMOKU_INFO(239) = _
         "0,0,売掛機能,入金画面 売掛管理画面／売掛検索画面,,,"
        KOMOKU_INFO(240) = _
         "0,0,未使用,,,,"

        KOMOKU_INFO(241) = _
         "0,0,売掛請求口座振替入金,データ形式,口座紐付け,,"
        KOMOKU_INFO(242) = _
         "0,0,請求書封筒窓設定,横位置,縦位置,横幅,縦幅"
        KOMOKU_INFO(243) = _
         "0,0,請求書／領収書,日付印刷 1:する,前回設定した日付,,"
        KOMOKU_INFO(244) = _
         "0,0,請求書,宛先住所の印字,,,"

        ' Entries 245 and 246 hold only a fax caption. The company, address, bank and counter
        ' captions for the same two billing sources sit far away at 287, 288 and 290 to 292.
        KOMOKU_INFO(245) = _
       "0,0,売掛請求元情報１,FAX番号,,,"
        KOMOKU_INFO(246) = _
       "0,0,売掛請求元情報２,FAX番号,,,"

        KOMOKU_INFO(247) = _
        "0,0,売掛請求書,患者一覧への様付与,,,"

        KOMOKU_INFO(248) = _
        "0,0,未使用,,,,"
        KOMOKU_INFO(249) = _
       "0,0,未使用,,,,"

        KOMOKU_INFO(250) = _
       "0,0,自賠責管理,報酬明細印字 1:する,,,"

        KOMOKU_INFO(251) = _
        "0,0,レセコン連携　売上計上,計上部門 0:一括 1:負担金、容器、その他で分ける,容器部門,その他部門,"
        KOMOKU_INFO(252) = _
        "0,0,レセコン連携　お薬手帳算定,変更 0:できない 1:できる,領収書印刷プリンタ,プレビュー,用紙サイズ(ﾚｼｰﾄ/A5/A4)"
        KOMOKU_INFO(253) = _
        "0,0,レセコン連携　領収書印刷　,領収書の印刷 0:しない 1:する,,,"
        KOMOKU_INFO(254) = _
        "0,1,レセコン連携　,領収書印刷プリンタ(子機),レシート印刷 罫線 0:無 1:有,,"

        KOMOKU_INFO(255) = _
         "0,0,未使用,,,,"
        KOMOKU_INFO(256) = _
        "0,0,未使用,,,,"
        KOMOKU_INFO(257) = _
        "0,0,未使用,,,,"
        KOMOKU_INFO(258) = _
        "0,0,未使用,,,,"
        KOMOKU_INFO(259) = _
       "0,0,未使用,,,,"
        KOMOKU_INFO(260) = _
       "0,0,未使用,,,,"
        KOMOKU_INFO(261) = _
        "0,0,本部接続情報（本部接続）,0：無 1：有(独自) 2：有(OffNavi),,,"
        ' Entry 262 only carries captions for address, path, user and password. No value for any
        ' of them is stored in this table.
        KOMOKU_INFO(262) = _
        "0,0,本部接続情報（サーバ情報）,アドレス,パス,ユーザー,パスワード"
        KOMOKU_INFO(263) = _
        "0,0,本部接続情報（チェーン店管理サーバ）,アドレス,,,"
        KOMOKU_INFO(264) = _
        "0,0,本部接続情報（マスタ管理）,アップロード(0：無 1:有),ダウンロード(0：無 1:有),マスタ変更時のアップ(1：無),"

        ' Entries 265 to 276 give one master table each a pair of captions, local update date and
        ' server update date.
        KOMOKU_INFO(265) = _
       "0,0,マスタアップロード管理　基本設定,ローカル更新日,サーバ更新日,,"
        KOMOKU_INFO(266) = _
        "0,0,マスタアップロード管理　担当者マスタ,ローカル更新日,サーバ更新日,,"
        KOMOKU_INFO(267) = _
       "0,0,マスタアップロード管理　部門マスタ,ローカル更新日,サーバ更新日,,"
        KOMOKU_INFO(268) = _
       "0,0,マスタアップロード管理　商品分類マスタ,ローカル更新日,サーバ更新日,,"
        KOMOKU_INFO(269) = _
      "0,0,マスタアップロード管理　ＯＴＣ商品マスタ,ローカル更新日,サーバ更新日,,"
        KOMOKU_INFO(270) = _
       "0,0,マスタアップロード管理　値引・割引マスタ,ローカル更新日,サーバ更新日,,"
        KOMOKU_INFO(271) = _
       "0,0,マスタアップロード管理　支払方法マスタ,ローカル更新日,サーバ更新日,,"
        KOMOKU_INFO(272) = _
       "0,0,マスタアップロード管理　キー割付マスタ,ローカル更新日,サーバ更新日,,"
        KOMOKU_INFO(273) = _
       "0,0,マスタアップロード管理　理由マスタ,ローカル更新日,サーバ更新日,,"
        KOMOKU_INFO(274) = _
      "0,0,マスタアップロード管理　店舗マスタ,ローカル更新日,サーバ更新日,,"
        KOMOKU_INFO(275) = _
      "0,0,マスタアップロード管理　仕入先マスタ,ローカル更新日,サーバ更新日,,"

        KOMOKU_INFO(276) = _
      "0,0,マスタアップロード管理　仕訳マスタ,ローカル更新日,サーバ更新日,,"
        KOMOKU_INFO(277) = _
        "0,0,未使用,,,,"
        KOMOKU_INFO(278) = _
        "0,0,未使用,,,,"
        KOMOKU_INFO(279) = _
       "0,0,未使用,,,,"

        KOMOKU_INFO(280) = _
        "0,0,本部システム連携,起動プログラム名,外部システム名,ファイル出力先フォルダ,"
        KOMOKU_INFO(281) = _
       "0,0,未使用,,,,"
        ' Entries 282 to 286 share the group caption ＮＳＩＰＳ接続情報 and differ only in their
        ' sub-captions. Entry 282 expects its start date in yyyyMMdd form, for example 20240401.
        KOMOKU_INFO(282) = _
        "0,0,ＮＳＩＰＳ接続情報,NSIPSファイル　ＰＡＴＨ設定,過去未収金取込モード 1:取込む,運用開始日(yyyyMMdd),調剤入金値引(0:可 1:不可)"
        KOMOKU_INFO(283) = _
        "0,0,ＮＳＩＰＳ接続情報,監視タイマー,バックアップ保存期間,,"
        KOMOKU_INFO(284) = _
        "0,0,ＮＳＩＰＳ接続情報,容器代の税区分 0:内税 1:外税,自賠責文書料,自賠責請求元情報,"
        KOMOKU_INFO(285) = _
        "0,0,ＮＳＩＰＳ接続情報,通常１点単価,自賠責１点単価,ホットキー切替アプリ,ホットキー"
        KOMOKU_INFO(286) = _
        "0,0,ＮＳＩＰＳ接続情報,レセコンメーカー,更新サブプロ 1:起動,受付バーコードでの呼出し,ホットキー区分"
        KOMOKU_INFO(287) = _
        "0,0,売掛請求元情報２,請求元会社名,住所１,住所２,電話番号"
        KOMOKU_INFO(288) = _
        "0,0,売掛請求元情報２,銀行・支店名,銀行口座,郵便番号,口座名義"
        KOMOKU_INFO(289) = _
        "0,0,売掛請求,過去売掛残高表示,請求元会社名１２,請求元会社名２２,"
        KOMOKU_INFO(290) = _
        "0,0,売掛請求元情報１,請求元会社名,住所１,住所２,電話番号"
        KOMOKU_INFO(291) = _
        "0,0,売掛請求元情報１,銀行・支店名,銀行口座,郵便番号,口座名義"
        KOMOKU_INFO(292) = _
        "0,0,売掛請求元情報１,請求書番号カウンタ,印刷モード,請求元会社代表１,請求元会社代表２"
        KOMOKU_INFO(293) = _
        "0,0,売掛管理画面,表示基準,患者請求書の印刷,請求書の用紙の向き,領収書の印刷"
        KOMOKU_INFO(294) = _
        "0,0,売掛請求書,発行日,銀行口座印刷,タイトルメッセージ１,タイトルメッセージ２"
        KOMOKU_INFO(295) = _
        "0,0,売掛請求書,下枠タイトル,下枠１行目,下枠２行目,下枠３行目"
        KOMOKU_INFO(296) = _
        "0,0,売掛請求書,下枠４行目　,下枠５行目,下枠６行目,下枠７行目"
        KOMOKU_INFO(297) = _
        "0,0,売掛請求書,下枠８行目　,下枠９行目,下枠領収書,会社印画像位置"
        KOMOKU_INFO(298) = _
        "0,0,売掛請求書,金額横１行目,金額横２行目,金額横３行目,金額横４行目"
        KOMOKU_INFO(299) = _
        "0,0,売掛請求書,病院名出力 1:する,請求無患者印刷 1:する,偶数行色付 1:する,入金の表示 1:する"
        ' Entry 300 fills the last slot allowed by the declaration. Assigning KOMOKU_INFO(301)
        ' would throw IndexOutOfRangeException, so adding items means raising the declared bound
        ' first.
        KOMOKU_INFO(300) = _
        "0,0,売掛請求書,送付先枠 1:有,フォント,明細の介護表示を調剤に統一,送付先枠"

    End Sub
End Module
