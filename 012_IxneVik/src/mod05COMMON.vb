' Holds the shared state of a sales transaction, plus helpers that fill the SYS_* globals.
' Module-level arrays and structures keep the main record, up to four discount entries and up to
' 501 detail lines, each with a parallel _BG set. EIGYOU_DATE_SYUTOKU derives the business date
' and register state from M_SYSF_TB settings, the calendar and D_UREG records. RENKEI_FILE_WRITE
' produces a control file and RENKEI_FILE_READ can later overwrite SYS_EDATE and SYS_KAISETSU from
' it; both cache its content in SYS_RSVR_SDATA. DB_UPLOAD closes the database, signals the end
' through RENKEI_FILE_WRITE, zips a copy and reopens it; the rest are tax, check digit, text and
' CSV helpers.
Imports System.Data.SqlClient
Imports System.Text
Imports System.Security.Cryptography
Imports System.Math
Imports System.Threading
Imports System.IO


''' <summary>
''' Every member is Public, so forms and modules anywhere in the program read and write these values
''' directly and share one copy.
''' </summary>
Module mod05COMMON

    ''' <summary>
    ''' Declared with an upper bound of 10, so each of these three arrays has eleven slots, indexes
    ''' 0 through 10.
    ''' </summary>
    Public KIHON_DENNO(10) As String                        '登録伝票番号
    Public KIHON_DENNAM(10) As String                       '登録伝票名
    Public KIHON_TABLENO(10) As String                      '登録卓番号

    Public PROGRAM_NAME As String       'アプリケーション名
    Public KIHON_RESNAME As String      '予約名
    Public KIHON_RESADDR As String      '住所
    Public KIHON_RESADDR2 As String     '住所
    Public KIHON_RESTEL As String       '電話番号
    Public Printer_OffLine As Boolean = False
    Public Drawer_OffLine As Boolean = False
    Public SEISAN_DATE As String        '精算日付
    Public SEISAN_WASURE As Int16       '精算忘れ日数
    Public INFOX_ONETIME_OFF As Boolean = False
    Public TSURI_ONETIME_OFF As Boolean = False
    Public START_TSURISEN_OK As String  '開始時つり銭チェックOK

    Public KIHON_EIGYOSTART As String   '取引開始時刻（00:00）
    Public KIHON_EIGYOEND As String     '取引終了時刻（23:59）
    Public KIHON_KOKYAKU As String      '顧客コード
    Public VORDER_SVCKBN As String      '外税内税区分
    Public VORDER_SVCRATE As String     '外税内税税率
    Public KIHON_PTYPE As String        'ポップ型
    Public KIHON_SINYA As String        '深夜日付変更区分
    Public KIHON_SORTKEY As Int16        'ソートキー
    Public KIHON_HCM1 As String        '背景コメント（第1階層）
    Public KIHON_HCM2 As String        '背景コメント（第2階層）
    Public KIHON_HCM3 As String        '背景コメント（第3階層）
    Public KIHON_HCM4 As String        '背景コメント（第4階層）
    Public KIHON_HCM5 As String        '背景コメント（第5階層）

    Public KIHON_FCM1 As String        '前景コメント（第1階層）
    Public KIHON_FCM2 As String        '前景コメント（第2階層）
    Public KIHON_FCM3 As String        '前景コメント（第3階層）
    Public KIHON_FCM4 As String        '前景コメント（第4階層）
    Public KIHON_FCM5 As String        '前景コメント（第5階層）

    Public KIHON_ITI_HCM1 As String        '背景コメント（第1階層）
    Public KIHON_ITI_HCM2 As String        '背景コメント（第2階層）
    Public KIHON_ITI_HCM3 As String        '背景コメント（第3階層）
    Public KIHON_ITI_HCM4 As String        '背景コメント（第4階層）
    Public KIHON_ITI_HCM5 As String        '背景コメント（第5階層）

    Public KIHON_ITI_FCM1 As String        '前景コメント（第1階層）
    Public KIHON_ITI_FCM2 As String        '前景コメント（第2階層）
    Public KIHON_ITI_FCM3 As String        '前景コメント（第3階層）
    Public KIHON_ITI_FCM4 As String        '前景コメント（第4階層）
    Public KIHON_ITI_FCM5 As String        '前景コメント（第5階層）

    Public SYUNYUINSHI_MSG As String

    Public KaitenJikan As String   '回転時間

    ''' <summary>
    ''' Filled by csvSplit with one field per element from index 0, then one extra element left as
    ''' Nothing, so the field count equals UBound(CSV_DATA).
    ''' </summary>
    Public CSV_DATA() As String        ' CSVファイル１行分（区切りごと）

    ''' <summary>
    ''' Declared without bounds, so it stays Nothing until sized with ReDim; TORIKEY_CNT is a
    ''' separate variable and is not tied to the array length.
    ''' </summary>
    Public TORIKEY() As TORI_MEISAI
    Public TORIKEY_CNT As Int16

    Public TORIDSP_CNT As Int16


    ''' <summary>
    ''' URIAGE_MAIN and URIAGE_MAIN_BG share one structure type, so a single assignment copies every
    ''' field of the value type from one to the other.
    ''' </summary>
    Public URIAGE_MAIN As URIAGE_MAIN_REC
    Public URIAGE_MAIN_BG As URIAGE_MAIN_REC
    Public URIAGE_MAIN_TRI_CNT As Integer
    Public URIAGE_MAIN_TRI_BG_CNT As Integer
    Public TORIHIKI_END As Int16            '取引終了

    ''' <summary>
    ''' An upper bound of 3 gives four slots in each of these arrays; their counts live in separate
    ''' variables and never resize the arrays.
    ''' </summary>
    Public URIAGE_NEBIKI(3) As URIAGE_MEBIKI_REC
    Public URIAGE_NEBIKI_CNT As Integer
    Public URIAGE_NEBIKI_BG(3) As URIAGE_MEBIKI_REC
    Public URIAGE_NEBIKI_BG_CNT As Integer
    ''' <summary>
    ''' Each detail array has 501 slots (0 to 500) of the same structure; the Int16 counts beside
    ''' them reach far above 500, so they can index every slot.
    ''' </summary>
    Public URIAGE_MEISAI(500) As URIAGE_MEISAI_REC
    Public URIAGE_MEISAI_BG(500) As URIAGE_MEISAI_REC
    Public URIAGE_MEISAI_CNT As Int16
    Public URIAGE_MEISAI_BG_CNT As Int16

    ''' <summary>
    ''' DISP_MEISAI, URIAGE_MEISA2, SORT_MEISAI and SORT_MEISA2 use the same 501-slot layout as
    ''' URIAGE_MEISAI, so records move between them by plain assignment.
    ''' </summary>
    Public DISP_MEISAI(500) As URIAGE_MEISAI_REC    'サブディスプレイ表示用
    Public DISP_MEISAI_CNT As Int16

    Public URIAGE_MEISA2(500) As URIAGE_MEISAI_REC
    Public URIAGE_MEISA2_CNT As Int16

    Public SORT_MEISAI(500) As URIAGE_MEISAI_REC
    Public SORT_MEISA2(500) As URIAGE_MEISAI_REC
    Public SORT_MEISAI_CNT As Int16

    Public RYOSYU_ATE As String = ""
    Public RYOSYU_KIN As Integer = 0
    Public RYOSYU_TAX As Integer = 0
    Public RYOSYU_TAXMSG As String = ""
    Public URIAGE_TOUJITSU_MISYU As Integer     '未集当
    Public URIAGE_KAKO_MISYU As Integer         '未集過
    Public SORT_WORK() As SORT_WORK_REC
    Public SORT_WORK_CNT As Int16


    ''' <summary>
    ''' Upper bound 100 gives 101 slots in each PRT_TRIBuf array, indexes 0 to 100.
    ''' </summary>
    Public URIAGE_MAIN_TRI(100) As PRT_TRIBuf
    Public URIAGE_MAIN_TRI_BG(100) As PRT_TRIBuf
    Public HInTaxR As Integer               '非課税額
    Public PRT_TSURISEN(10) As PRT_TSURISEN_BUF        '各金種の釣銭準備金
    Public PRT_TSURISEN_KEI As Integer      '合計
    Public PRT_NYUSYUKIN_RIYU As Integer      '入出金理由
    Public PRT_NYUSYUKIN_RIYU2 As Integer      '入出金理由
    Public PRT_NYUSYUKIN_RMSG As String      '入出金理由
    Public PRT_NYUSYUKIN_RMSG2 As String      '入出金理由

    Public PRT_NYUSYUKIN_KEI As Integer
    Public PRT_NYUSYUKIN_SEISAN As String
    Public PRT_NYUSYUKIN_HOUHO As String
    Public PRT_NYUSYUKIN_FDATE As String      '受取用再生日時


    ''' <summary>
    ''' One printable total line; KAKE is noted as three characters long, but nothing in the
    ''' structure enforces that length.
    ''' </summary>
    Public Structure PRT_TRIBuf         ' 集計金種合計
        Public CODE As Int16            '金種コード
        Public NAME As String           '金種名
        Public KING As Integer          '直接入力金額
        Public TURI As Integer          '直接入力で、枚数１と機械処理
        Public KUBN As String           '機械処理
        Public KAKE As String           '計上通貨の機種通貨名        LEN = 3
        Public KIN2 As Integer          '計上通貨枚数
        Public FTAN As Integer          '初期単位数量
        Public KAKO As Integer          '過去データ
    End Structure

    Public Structure PRT_TSURISEN_BUF  'レポート用の集計金額
        Public KIN As Integer           '集計金額
        Public SLF As Int16             'セルフ開設数
        Public MAI As Int16             '精算忘れ枚数
        Public GAK As Int32             '精算忘れ金額
    End Structure

    Public RYOSYU_TADASHI As String = ""
    Public RYOSYU_RESNO As Integer  ' 顧客ＩＤ（予約から取り込み時）
    Public RYOSYU_NO As Integer     ' Ｄ_TENPOの店舗名に印字
    Public RYOSYU_DATE As String    '終了日時


    ''' <summary>
    ''' Value-type record for the main sales row. Most amounts are Integer, while AZUKN and TSURI
    ''' are Long, so moving them into an Integer field needs a narrowing conversion.
    ''' </summary>
    Public Structure URIAGE_MAIN_REC      'AZUKN=預り金額（括弧書）

        '加えて、終了とした売上した客数と客服数及び従業員数を更新する。　を呼び出し元で！()
        '（）内は、売上データ　Ｆ＿日計のフィールドを示す。

        'Ｆ＿売上明細（主キー）
        Public TENPO As Int32     '店頭ID        (0001) F0010
        Public EDATE As String     '終了日付       (2011/10/27) F0020
        Public TRMNO As Int16    '取引番号      (00000001) F0030
        Public KAINO As Int16   '開設番号      (000001) F0040

        Public RESNO As Int16 '　登録伝票番号）　　F0032
        Public SDATE As String      '開始日時       (2011/10/27 09:15:50) F0050
        Public STIME As String      '開始時刻                 F0050
        Public FLAG1 As String
        Public FLAG2 As String   'F0060
        Public FLAG3 As String
        Public FLAG4 As String   'F0070
        Public DELNO As Int16     '取消連番　F0080
        Public HENNO As String   '返品番号　F0090
        Public TANTO As String      '担当者　　F0100
        Public NINZU As Int16          '人数　F0110
        Public KYAKU As Integer     '顧客番号　F0120
        Public SURYO As Int16          '数量　F0110
        Public KCODE As String     '口座データ　F9100
        Public CRAIT As String     '口座データ　F9200
        Public CPNT1 As Integer     '計上保有ポイント等　F9410
        Public CPNT2 As Integer     '計上ポイント　F9420
        Public CPNT3 As Integer     '計上ポイント　F9430
        Public CRITU As Integer '計上割引率
        Public CRTEN As Integer '計上ポイント確定率　％ 'F9440
        Public CPTAI As Integer '売上計上ポイント対象額   'F9460

        Public CCNAM As String '提携店計エラー発生　F9470
        Public KANID As String

        Public CTAI1 As Integer     '計上対象額（内）　F9480
        Public CTAI2 As Integer     '計上対象額（外）　F9490
        Public MNKIN As Integer     '計上対象額（割引員）　F9500
        Public URIA0 As Integer     '売上額（対象外）　F1080
        Public URIA1 As Integer     '売上額（計）　F9510
        Public TANNB As Integer     '単品引き合計額　F1285
        Public MIXNB As Integer     '単品引き合計額　F1282
        Public SHOTA As Integer     '商品券単品値引額　F1232
        Public SHONB As Integer     '商品券額値引額 F9630
        Public NEBTX As Integer     '手動値引額
        Public URIA2 As Integer     '値引後売上額　F1100
        Public TTAI0A As Integer    '売上額（課対象外） 内税  F1110
        Public TTAI0B As Integer    '売上額（課対象外） 外税  F1120
        Public TTAI0A1 As Integer    '売上額（税対象外）訂正分  内税  F9600
        Public TTAI0A0 As Integer    '売上額（税対象外）  内税  F9665
        Public TTAI0B1 As Integer    '売上額（税対象外）訂正分  外税  F9600
        Public TTAI0B0 As Integer    '売上額（税対象外）  外税  F9665
        Public TAXG0A As Integer    '売上税額  内税  F1130
        Public TAXG0B As Integer    '売上税額  外税  F1132
        Public TAXG0A1 As Integer    '売上税額訂正分  内税  F9610
        Public TAXG0A0 As Integer    '売上税額  内税  F9665
        Public TAXG0B1 As Integer    '売上税額訂正分  外税  F9610
        Public TAXG0B0 As Integer    '売上税額  外税  F9665
        Public TTAI1A As Integer    '売上額（課対象計上済） 内税 F1140
        Public TTAI1B As Integer    '売上額（課対象計上済） 内税  F1150

        Public TAXG1A As Integer    '売上額（課対象計上済） 内税【消費税再計算端数処理後】　F1144
        Public TAXG1B As Integer    '売上税額（課対象）  内税  F1152

        Public RCSKN As Integer     '売上金額  F1160
        Public RCUTI As Integer     '売上額（内）  F1170
        Public RCTAX As Integer     '売上消費税額  F1180

        Public URIA3 As Integer     '従業員計上額  F1184
        Public GOUKN As Integer     '取引総額  F1200
        Public KINTR As Integer     '釣銭非課税金額 (5+7+9+11+13+美<14>+15)   F1207
        Public MISYU As Integer     '当日未収金額　F1340
        Public MISY2 As Integer     '過去未収金額    F1341
        Public HASUU As Integer     '端数金額　F1210
        Public MAEUK As Integer     '前受金額　F1220
        Public HARAI As Integer     '(払戻)　支払金額
        Public AZUKN As Long    '預り金額（括弧書）　F1300
        Public TSURI As Long    '釣銭額　F1310
        '' 20151012 ADD 値引、返品時値段指定の内容


        Public DLSUU As Integer     '倒レ数量（売品数量）
        Public DLKIN As Integer     '倒レ金額（売品金額）

        Public MANSU As Integer     '満杯数
        Public KAKE_MODE As Integer


        Public SSETU As Integer     'Stock Save File Set 退避時端末数
        Public SSKB1 As Integer     'SBS 退避時の確定処理 ・退避処理  0:退避処理  1:完了処理 2:再開処理

        Public KANJA As Integer '  顧客番号
        Public KEIYM As String
        Public SEIYM As String
        Public HENKB As String
        Public SNAME As String
        Public KNAME As String
        Public NHDEN As String
        Public TEKYO As String    'DZ(作業中に使用)
    End Structure


    Public Structure URIAGE_MEBIKI_REC
        Public KUBUN As Int16    '値引区分
        Public NNAME As String      '番組名
        Public NGAKU As Integer         '値引額　
    End Structure


    ''' <summary>
    ''' Detail-line record; HASUU is a Double and CHOSE a String, the same pair carried by
    ''' SORT_WORK_REC, while INDEX is Int16.
    ''' </summary>
    Public Structure URIAGE_MEISAI_REC
        Public D0050 As Int16
        Public D0060 As String
        Public D0070 As String
        Public D0080 As Int16
        Public D0090 As Integer
        Public D0100 As Integer
        Public D0110 As String
        Public D0115 As Integer
        Public D0120 As String
        Public TANKB As String     '単品計上区分　0:通常延長計上対象　1･除外対象(D2557)     2:計上対象除外(D2541)　　　F1230
        Public KIKCD As String     '販売機器コード　F1230
        Public KINGK As Integer     '金額（税込み）　F1231
        Public INTAX As Integer   '金額　（税抜き）
        Public NEBCD As Int16   '値引区分　F1235
        Public NEBKN As Integer     '値引金額　F1236
        Public MIXKT As String     '料金機器（単品引合）　F1281
        Public MIXCD As String     '料金機器区分　F1280
        Public MIXNE As Integer     '料金機器（単品引合）額　F1282
        Public SYONE As Integer     '商品券値額　F1230
        Public KINNB As Integer     '金額値段
        Public INTNB As Integer     '内部数量
        Public D0240 As Integer
        Public D0250 As Integer
        Public D0260 As Integer
        Public D0270 As Integer

        Public D1000 As String   '修正区分　F1800
        Public D1010 As Integer   '取消返品件数　F1810
        Public D1020 As Integer   '単価
        Public D1030 As String   '　備考　F1820
        Public D1040 As String   'パック状態（料金機種別合計額<07>小計）　F1830
        Public D1050 As String   'サービス状態（料金機種別合計額<07>小計）　F1840

        Public D1060 As Integer   '（計上客数）　F1850
        Public D1070 As Integer   'サービス料金　F1860
        Public D1080 As Integer   '計上客数割引扱い　F1870
        Public D1085 As Integer   '割引額
        Public D1090 As String   'ミックスパック名称　F1880
        Public D1100 As String   '客数計上完了区分　F1890
        Public D1110 As Integer   '望遠加算料金（7)　F1900
        Public D1120 As Integer   '効率値引済金額　F1910
        Public D1130 As String   'サービス区分　F1920
        Public D1150 As String   'サービス名称(ｿｰﾄ項目)　F1921
        Public D1180 As Integer   'サービス割引区分　F1940
        Public D1190 As Integer   'サービス割引額　F1950
        Public D1200 As String   '手動値引名称　F1960
        Public D1210 As String   '手動値引名称（本体ポイント）　F1970
        Public D1220 As Integer   '手動値引金額（本体ポイント）　F1980
        Public D1230 As Integer   'サービス料金機種別額（1)　F1990

        Public D1240 As Integer   'サービス料金機種別額（12)　F2000
        Public D1290 As Integer   'SBS警報額　F2050

        Public UKENO As Integer    '受付番号
        Public RCNFG As String
        Public DELFG As String
        Public RCNAM As String   '-----警報のレポート作成時用----------------------

        Public HASUU As Double
        Public CHOSE As String
        Public INDEX As Int16
    End Structure


    ''' <summary>
    ''' Work row with a row number, an Integer amount and the HASUU/CHOSE pair that
    ''' URIAGE_MEISAI_REC also carries.
    ''' </summary>
    Public Structure SORT_WORK_REC
        Public GYONO As Integer    '行数
        Public ZEIGK As Integer    '税込金額
        Public HASUU As Double    '端数
        Public CHOSE As String    '調整区分
    End Structure

    ''' <summary>
    ''' Pairs a CODE with display texts, five flag strings and Integer amounts; FDAT is a plain
    ''' String, not a Date.
    ''' </summary>
    Public Structure TORI_MEISAI
        Public CODE As Int16    '取引区分
        Public NAME As String   '取引名称
        Public RYAK As String   '略名
        Public COLR As Integer  '表示色
        Public FLG1 As String   '数量入力指定
        Public FLG2 As String   '単価入力指定
        Public FLG3 As String   '品目名称入力指定
        Public FLG4 As String   '第一階層指定
        Public FLG5 As String   '第二階層指定
        Public DATA As Integer  '取引データ
        Public SIYO As Int16
        Public SKIN As Integer
        Public TURI As Integer
        Public KAKO As Integer
        Public FDAT As String
    End Structure

    Public MIXMATCH_LABEL As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"


    ''' <summary>
    ''' 営業日を特定
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub EIGYOU_DATE_SYUTOKU()
        ' Works out three yyyyMMdd dates (strYESTERDAY, strBEFORE1D, strNOWDATE) and moves
        ' strNOWDATE forward to an allowed day. It then picks the open business day from D_UREG
        ' records and writes the results into SYS_YDATE, SYS_EDATE, SYS_TDATE, SYS_KAISETSU,
        ' SYS_TSURISEN, SYS_TSURISEN_GAKU and the state code SYS_EDATE_JYOTAI.
        Dim strNOWDATE As String
        Dim strNOWTIME As String

        Try
            Dim dtNOW As DateTime = DateTime.Now
            ' HHmm gives a four-digit string, so the comparisons with PARA1 below are plain string
            ' comparisons that order correctly only while PARA1 is also four digits.
            strNOWTIME = dtNOW.ToString("HHmm")
            Dim strYESTERDAY As String
            Dim strBEFORE1D As String


            '# 営業日の計算
            '　　Ｍ_SYSF(33).PARA1 売上日付変更時刻（0000〜2359）
            If M_SYSF_TB(33).PARA1 < "2400" Then
                ' Before the changeover time, the day still belongs to the previous date. Example
                ' with PARA1 "0500" at 03:00 on the 10th: the dates start as the 8th, 9th and
                ' 10th. They move to the 9th, 10th and 11th when the 9th has no D_UREG record for
                ' SYS_POS_NO.
                If strNOWTIME < M_SYSF_TB(33).PARA1 Then
                    strYESTERDAY = dtNOW.AddDays(-2).ToString("yyyyMMdd")
                    strBEFORE1D = dtNOW.AddDays(-1).ToString("yyyyMMdd")
                    strNOWDATE = dtNOW.ToString("yyyyMMdd")

                    If D_UREG_GET(strBEFORE1D, SYS_POS_NO, "") = False Then
                        strYESTERDAY = dtNOW.AddDays(-1).ToString("yyyyMMdd")
                        strBEFORE1D = dtNOW.ToString("yyyyMMdd")
                        strNOWDATE = dtNOW.AddDays(1).ToString("yyyyMMdd")
                    End If
                Else
                    ' At or after the changeover time, the current calendar day is strBEFORE1D and
                    ' strNOWDATE is tomorrow.
                    strYESTERDAY = dtNOW.AddDays(-1).ToString("yyyyMMdd")
                    strBEFORE1D = dtNOW.ToString("yyyyMMdd")
                    strNOWDATE = dtNOW.AddDays(1).ToString("yyyyMMdd")
                End If

            Else '売上日付変更時刻が2400以上
                ' Times before PARA1 use the same yesterday/today/tomorrow set as the
                ' after-changeover case above; the else branch shifts all three dates one day
                ' later.
                If strNOWTIME < M_SYSF_TB(33).PARA1 Then
                    strYESTERDAY = dtNOW.AddDays(-1).ToString("yyyyMMdd")
                    strBEFORE1D = dtNOW.ToString("yyyyMMdd")
                    strNOWDATE = dtNOW.AddDays(1).ToString("yyyyMMdd")
                Else
                    strYESTERDAY = dtNOW.ToString("yyyyMMdd")
                    strBEFORE1D = dtNOW.AddDays(1).ToString("yyyyMMdd")
                    strNOWDATE = dtNOW.AddDays(2).ToString("yyyyMMdd")
                End If
            End If
            '# 営業カレンダーにより翌営業日を求める
            Dim wkDATE As DateTime = CDate(Mid(strNOWDATE, 1, 4) & "/" & Mid(strNOWDATE, 5, 2) & "/" & Mid(strNOWDATE, 7, 2))
            ' Runs only when the eighth character of M_SYSF_TB(5).PARA3 is "0". Starting at
            ' strNOWDATE, a date with an M_CLEN record is accepted only if its D0020 is "1". A
            ' date without one is accepted when the PARA3 character at its weekday position
            ' (Sunday 1 to Saturday 7) is "1". The loop leaves only by accepting a day, which
            ' becomes strNOWDATE.
            Do While (Mid(M_SYSF_TB(5).PARA3, 8, 1) = "0")
                If M_CLEN_GET(wkDATE.ToString("yyyy/MM/dd")) Then
                    If M_CLEN.D0020 = "1" Then
                        strNOWDATE = wkDATE.ToString("yyyyMMdd")
                        Exit Do
                    End If
                Else
                    ' Example: a Wednesday gives 4, so the fourth character of PARA3 decides.
                    Dim wkDAY As Integer = Weekday(wkDATE, FirstDayOfWeek.Sunday)
                    If Mid(M_SYSF_TB(5).PARA3, wkDAY, 1) = "1" Then
                        strNOWDATE = wkDATE.ToString("yyyyMMdd")
                        Exit Do
                    End If
                End If
                ' Rejected days advance one day at a time, so several closed days in a row are all
                ' skipped.
                wkDATE = DateAdd(DateInterval.Day, 1, wkDATE)
            Loop
            '
            '# 本当の営業日の計算⇒当日の営業終了年月日
            If D_UREG_GET(strBEFORE1D, SYS_POS_NO, "") Then
                ' A D_UREG record for strBEFORE1D exists and D_UREG now holds it; its D0025
                ' becomes SYS_KAISETSU before the branches below decide which date is open.
                SYS_KAISETSU = D_UREG.D0025
                '営業中（終了ボタン未押下）
                If D_UREG.D0070 = "" Then
                    ' D0070 is empty on that record, so strBEFORE1D stays the business date and
                    ' change money is taken from its D0060 (state 910).
                    SYS_YDATE = strYESTERDAY            '仮に大昔でいいかな
                    SYS_EDATE = strBEFORE1D
                    SYS_TDATE = strNOWDATE
                    SYS_TSURISEN = "1"
                    SYS_TSURISEN_GAKU = D_UREG.D0060
                    SYS_EDATE_JYOTAI = "910"            ' 営業中

                ElseIf D_UREG_GET(strNOWDATE, SYS_POS_NO, "") Then
                    ' The strBEFORE1D record has D0070 set and a strNOWDATE record exists. D_UREG
                    ' was reloaded by that second call, so its D0025 and D0060 are used and
                    ' strNOWDATE becomes the business date (991).
                    SYS_YDATE = strYESTERDAY            '仮に大昔でいいかな
                    SYS_EDATE = strNOWDATE
                    SYS_TDATE = strNOWDATE
                    SYS_KAISETSU = D_UREG.D0025
                    SYS_TSURISEN = "1"
                    SYS_TSURISEN_GAKU = D_UREG.D0060
                    SYS_EDATE_JYOTAI = "991"           ' 営業中で、当日履歴あり

                Else
                    ' D0070 is set but there is no strNOWDATE record, so strBEFORE1D stays the
                    ' business date under state 990.
                    SYS_YDATE = strYESTERDAY            '仮に大昔でいいかな
                    SYS_EDATE = strBEFORE1D
                    SYS_TDATE = strNOWDATE
                    SYS_TSURISEN = "1"
                    SYS_TSURISEN_GAKU = D_UREG.D0060
                    SYS_EDATE_JYOTAI = "990"
                End If
            ElseIf D_UREG_GET_YDATE(strBEFORE1D) Then

                ' There is no record for strBEFORE1D, but D_UREG_GET_YDATE found one; its D0010
                ' date replaces strYESTERDAY, so the dates below follow the stored record rather
                ' than the computed date.
                If D_UREG.D0010 <> strYESTERDAY Then
                    strYESTERDAY = D_UREG.D0010
                End If
                If D_UREG.D0070 = "" Then
                    ' That record is still open (empty D0070), so its date becomes SYS_EDATE under
                    ' state 100. SYS_YDATE moves to the record found by a further D_UREG_GET_YDATE
                    ' on that date, when one exists.
                    SYS_YDATE = strYESTERDAY            '仮に大昔でいいかな
                    SYS_EDATE = strYESTERDAY
                    SYS_TDATE = strNOWDATE
                    SYS_TSURISEN = "1"
                    SYS_TSURISEN_GAKU = D_UREG.D0060
                    SYS_EDATE_JYOTAI = "100"            '営業日付変更の営業中
                    SYS_KAISETSU = D_UREG.D0025
                    If D_UREG_GET_YDATE(strYESTERDAY) Then
                        SYS_YDATE = D_UREG.D0010
                    End If
                Else
                    ' The found record is closed, so change money is off (SYS_TSURISEN "0", amount
                    ' 0) under state 900.
                    SYS_YDATE = strYESTERDAY            '仮に大昔でいいかな
                    SYS_EDATE = strBEFORE1D
                    SYS_TDATE = strNOWDATE
                    SYS_TSURISEN = "0"
                    SYS_TSURISEN_GAKU = 0
                    SYS_EDATE_JYOTAI = "900"
                End If
            Else
                ' With no record at all, SYS_KAISETSU is reset to 0 and the computed dates are
                ' kept under state 900.
                SYS_KAISETSU = 0
                SYS_YDATE = strYESTERDAY            '仮に大昔でいいかな
                SYS_EDATE = strBEFORE1D             '仮
                SYS_TDATE = strNOWDATE
                SYS_TSURISEN = "0"
                SYS_TSURISEN_GAKU = 0
                SYS_EDATE_JYOTAI = "900"
            End If
            ' Slashed copy of SYS_EDATE, e.g. 20111027 gives 2011/10/27, the same form
            ' HUDUKE_HENSYU produces.
            SYS_EDATE2 = Mid(SYS_EDATE, 1, 4) & "/" & Mid(SYS_EDATE, 5, 2) & "/" & Mid(SYS_EDATE, 7, 2)

        Catch ex As Exception
            ' On an exception, the globals keep whatever was assigned before it; only the message
            ' is reported.
            ERROR_MESSAGE("", "EIGYOU_DATE_SYUTOKU", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' 税計算
    ''' </summary>
    ''' <param name="ZeiKubun">外税、内税の区分</param>
    ''' <param name="W_ZEITAISYOU">対象金額</param>
    ''' <param name="Zeiritsu2">消費税率</param>
    ''' <returns></returns>
    ''' <remarks>0:外税 1:内税を前提とする処理</remarks>
    Public Function ZEI_KEISAN(ByRef ZeiKubun As Int16,
                               ByRef W_ZEITAISYOU As Integer,
                               ByRef Zeiritsu2 As Integer) As Integer
        ' Returns the tax on W_ZEITAISYOU at Zeiritsu2 percent. ZeiKubun 0 adds tax on top (amount
        ' × rate / 100); 1 extracts it from a tax-inclusive amount (amount × rate / (100 + rate)).
        ' The truncated value is then adjusted by the M_SYSF_TB(22).PARA1 mode: "1" rounds half
        ' away from zero, "2" rounds away from zero when the first decimal digit is non-zero, and
        ' any other value keeps the truncation. Any other ZeiKubun returns 0; the ByRef arguments
        ' are only read.
        Try

            Dim ZeiGakuD As Decimal
            Dim ZeiGakuZ As Decimal

            Dim ZeiGaku As Decimal

            Select Case ZeiKubun

                'Zeiritsu2 消費税率 %
                'ZeiGakuD 消費税額
                'W_ZEITAISYOU 消費税対象額

                Case 0  ' 外税の計算

                    ' Integer / Integer yields Double in Visual Basic, so the product is
                    ' fractional before CDec and Fix cut it toward zero. Example: 1234 at 10 gives
                    ' 123.4, truncated to 123.
                    ZeiGakuD = Fix(CDec(W_ZEITAISYOU * (Zeiritsu2 / 100)))

                    Select Case M_SYSF_TB(22).PARA1
                        Case "1"

                            ' ZeiGaku keeps only the fractional part. For 1234 at 10 it is 0.4,
                            ' and 4 is below 5, so mode "1" leaves 123. A negative amount mirrors
                            ' this, moving one further from zero at -0.5 or less.
                            ZeiGaku = W_ZEITAISYOU * (Zeiritsu2 / 100)
                            ZeiGaku = ZeiGaku - ZeiGakuD
                            If ZeiGaku >= 0 Then
                                If ZeiGaku * 10 >= 5 Then
                                    ZeiGakuD = ZeiGakuD + 1
                                End If
                            Else
                                If ZeiGaku * 10 <= -5 Then
                                    ZeiGakuD = ZeiGakuD - 1
                                End If
                            End If

                        Case "2"

                            ' Mode "2" checks only the first decimal digit. For 1234 at 10, Fix(4)
                            ' is non-zero and the tax becomes 124, while a fraction under 0.1
                            ' truncates to 0 and is dropped.
                            ZeiGaku = W_ZEITAISYOU * (Zeiritsu2 / 100)
                            ZeiGaku = ZeiGaku - ZeiGakuD
                            ZeiGakuZ = Fix(ZeiGaku * 10)
                            If ZeiGakuZ >= 0 Then
                                If ZeiGakuZ <> 0 Then ZeiGakuD = ZeiGakuD + 1
                            Else
                                If ZeiGakuZ <> 0 Then ZeiGakuD = ZeiGakuD - 1
                            End If

                    End Select

                    ' The Decimal, already whole after Fix and the adjustment, is converted to the
                    ' Integer return type here.
                    ZEI_KEISAN = ZeiGakuD

                Case 1  ' 内税の計算

                    ' Tax contained in an inclusive amount. Example: 1100 at 10 gives 1100 × 10 /
                    ' 110 = 100 exactly, so no mode changes it; 1000 at 8 gives 74.07...,
                    ' truncated to 74.
                    ZeiGakuD = Fix(CDec(W_ZEITAISYOU * (Zeiritsu2 / (100 + Zeiritsu2))))

                    Select Case M_SYSF_TB(22).PARA1
                        Case "1"
                            ' Same half-away-from-zero rule as the exclusive case: 1000 at 8
                            ' leaves 0.074, and 0.74 is below 5, so the result stays 74.
                            ZeiGaku = W_ZEITAISYOU * (Zeiritsu2 / (100 + Zeiritsu2))
                            ZeiGaku = ZeiGaku - ZeiGakuD
                            If ZeiGaku >= 0 Then
                                If ZeiGaku * 10 >= 5 Then
                                    ZeiGakuD = ZeiGakuD + 1
                                End If
                            Else
                                If ZeiGaku * 10 <= -5 Then
                                    ZeiGakuD = ZeiGakuD - 1
                                End If
                            End If

                        Case "2"
                            ZeiGaku = W_ZEITAISYOU * (Zeiritsu2 / (100 + Zeiritsu2))
                            ZeiGaku = ZeiGaku - ZeiGakuD
                            ' For 1000 at 8, 0.074 × 10 truncates to 0, so even mode "2" leaves
                            ' 74.
                            ZeiGakuZ = Fix(ZeiGaku * 10)
                            If ZeiGakuZ >= 0 Then
                                If ZeiGakuZ <> 0 Then ZeiGakuD = ZeiGakuD + 1
                            Else
                                If ZeiGakuZ <> 0 Then ZeiGakuD = ZeiGakuD - 1
                            End If

                    End Select

                    ZEI_KEISAN = ZeiGakuD
            End Select

        Catch ex As Exception
            ' On an exception, the message is reported and the function returns whatever was
            ' assigned, which is 0 if nothing was.
            ERROR_MESSAGE("", "ZEI_KEISAN", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' CheckDigitを算出する
    ''' </summary>
    ''' <param name="strCheck_Digit_Value">対象文字列</param>
    ''' <returns>CheckDigit</returns>
    Public Function CALC_CHECK_DIGIT(ByVal strCheck_Digit_Value As String) As String
        ' Fourteen zeros used to left-pad the input to a fixed width.
        Const strCheck_Digit_Str As String = "00000000000000" 'チェックデジット文字列

        Dim strCheck_Digit_Wrk As String
        Dim intCheck_Hensab1 As Integer '奇数項の合計
        Dim intCheck_Hensab2 As Integer '偶数項の合計
        Dim intCheck_Code As Integer    'カウンタ

        ' Pads on the left and keeps the rightmost 14 characters, so longer input loses its
        ' leading characters. Position 1, the rightmost, is the check-digit place and the loop
        ' skips it.
        strCheck_Digit_Wrk = Right(strCheck_Digit_Str & strCheck_Digit_Value, 14)
        intCheck_Hensab1 = 0
        intCheck_Hensab2 = 0
        ' Counts positions from the right, 2 to 14. Even positions go to intCheck_Hensab1, later
        ' weighted by 3, and odd positions to intCheck_Hensab2 with weight 1. A non-digit
        ' character makes CInt throw, and nothing here catches it.
        For intCheck_Code = 2 To 14
            If intCheck_Code Mod 2 <> 0 Then
                intCheck_Hensab2 = intCheck_Hensab2 + CInt(Mid(strCheck_Digit_Wrk, Len(strCheck_Digit_Wrk) + 1 - intCheck_Code, 1))
            Else
                intCheck_Hensab1 = intCheck_Hensab1 + CInt(Mid(strCheck_Digit_Wrk, Len(strCheck_Digit_Wrk) + 1 - intCheck_Code, 1))
            End If
        Next intCheck_Code
        '奇数項を３倍する
        intCheck_Hensab1 = intCheck_Hensab1 * 3
        '奇数項の合計と偶数項の合計を加える
        If CInt(Right(CStr(intCheck_Hensab1 + intCheck_Hensab2), 1)) = 0 Then
            ' The digit is 10 minus the last digit of the weighted sum, or 0 when that digit is 0.
            ' Example: "1230" pads to 00000000001230. Positions 2 and 4 hold 3 and 1, giving
            ' (3+1)×3 = 12, and position 3 holds 2, so the total is 14 and the result is "6".
            CALC_CHECK_DIGIT = "0"
        Else
            CALC_CHECK_DIGIT = CStr(10 - CInt(Right(CStr((intCheck_Hensab1 + intCheck_Hensab2)), 1)))
        End If
    End Function

    ''' <summary>
    ''' 日付情報を変換する
    ''' </summary>
    ''' <param name="strHIDUKE">対象日付</param>
    ''' <returns>変換後日付</returns>
    Public Function HUDUKE_HENSYU(ByVal strHIDUKE As String) As String
        ' Inserts slashes by position without checking: "20111027" gives "2011/10/27", and a
        ' shorter string gets empty parts because Mid past the end returns nothing.
        HUDUKE_HENSYU = Mid(strHIDUKE, 1, 4) & "/" & Mid(strHIDUKE, 5, 2) & "/" & Mid(strHIDUKE, 7, 2)
    End Function

    ''' <summary>
    ''' ヘルプを表示する
    ''' </summary>
    ''' <param name="strNAME">表示するファイル名</param>
    ''' <param name="strHTML">表示するファイル名</param>
    Public Sub HELP_GAMEN(ByVal strNAME As String, ByVal strHTML As String)
        ' The name and file go into SYS_HELP_NAME and SYS_HELP_HTML before the form is created;
        ' ShowDialog is modal, so this returns only when the help window closes.
        SYS_HELP_NAME = strNAME
        SYS_HELP_HTML = strHTML
        Dim dlgHELP As New frm07OperationManual
        dlgHELP.ShowDialog()
    End Sub

    ''' <summary>
    '''HTML変換する
    ''' </summary>
    ''' <param name="strTEXT"></param>
    ''' <returns></returns>
    Public Function HTML_HENKAN(ByVal strTEXT As String) As String
        ' CRLF pairs are removed before any remaining CR, so no LF is left from a pair. "&" and
        ' "#" become their full-width forms.
        HTML_HENKAN = strTEXT.Replace("&", "＆").Replace("#", "＃").Replace(Chr(13) & Chr(10), "").Replace(Chr(13), "")
    End Function

    ''' <summary>
    ''' 背景画像ファイルリスト取得処理
    ''' </summary>
    Public Sub GET_SUBDISP_GAZOU()
        Try
            ' Scans SYS_IMG_PATH once. KAIKEI or KANRYO files with an image extension set
            ' KAIKEI_FILE_NAME or KANRYO_FILE_NAME to the full path, a.png is skipped, and every
            ' other image file is appended to IMGFILE_NAME from index 0.
            TraceOut("GET_SUBDISP_GAZOU : " & SYS_IMG_PATH, 0)
            Dim imgbuf As Int16
            If Directory.Exists(SYS_IMG_PATH) Then
                For Each fpath As String In Directory.GetFiles(SYS_IMG_PATH)
                    ' Name plus extension is just the file name, and it is compared exactly
                    ' against the case labels below.
                    Dim fnam As String = Path.GetFileNameWithoutExtension(fpath) & Path.GetExtension(fpath)
                    Select Case fnam
                        Case "KAIKEI.gif", "KAIKEI.png", "KAIKEI.jpg", "KAIKEI.jpe", "KAIKEI.jpeg", "KAIKEI.bmp"
                            ' If several KAIKEI files with different extensions exist, the last
                            ' one returned by GetFiles wins; the same holds for KANRYO.
                            KAIKEI_FILE_NAME = fpath
                        Case "KANRYO.gif", "KANRYO.png", "KANRYO.jpg", "KANRYO.jpe", "KANRYO.jpeg", "KANRYO.bmp"
                            KANRYO_FILE_NAME = fpath
                        Case "a.png"
                        Case Else
                            Dim fext As String = Path.GetExtension(fpath)
                            Select Case fext
                                Case ".gif", ".png", ".jpg", ".jpe", ".jpeg", ".bmp"  '拡張子
                                    ' Indexes start at 0 because imgbuf begins at its default
                                    ' value. IMGFILE_NAME must be large enough for every image in
                                    ' the folder; otherwise the assignment throws, the catch ends
                                    ' the scan and IMGFILE_NAME_CNT is left unchanged.
                                    IMGFILE_NAME(imgbuf) = fpath
                                    imgbuf += 1
                            End Select
                    End Select
                Next
                ' Set only when the folder exists; otherwise the previous list and count stay as
                ' they were.
                IMGFILE_NAME_CNT = imgbuf
            End If
        Catch ex As Exception
            TraceOut("GET_SUBDISP_GAZOU 背景画像ファイルリスト取得処理 " & ex.Message, 0)
        End Try
    End Sub

    ''' <summary>
    ''' 開発中に区分かけるために、顧客番号の下６桁のみとする
    ''' 開発側では、下６桁を区分で！
    ''' </summary>
    ''' <param name="intKANJYA"></param>
    ''' <returns></returns>
    Public Function KANJA_TEST(ByVal intKANJYA As Integer) As Integer
        ' Returns the number unchanged unless M_SYSF_TB(9) holds PARA1 "TEST" and PARA2 "DEMO" and
        ' the decimal text is longer than six characters. Then only the last six digits are kept,
        ' e.g. 1234567 gives 234567.
        KANJA_TEST = intKANJYA
        If M_SYSF_TB(9).PARA1 = "TEST" And M_SYSF_TB(9).PARA2 = "DEMO" AndAlso CStr(intKANJYA).Length > 6 Then
            ' Right converts the Integer to text, and the result is converted back to Integer; for
            ' a negative number, the sign is among the dropped characters.
            KANJA_TEST = Right(intKANJYA, 6)
        End If
    End Function

    ''' <summary>
    ''' ファイル連係とターミナルサーバ時クライアント起動制御フラグファイル出力
    ''' </summary>
    Public Function RENKEI_FILE_WRITE() As Boolean
        ' Writes control files: an END marker when SYS_RSVR_KEIJO is 9, or otherwise the one-line
        ' state file read by RENKEI_FILE_READ. The result starts False and becomes True only at
        ' the end of the normal path, so both early exits after writing ns.end return False.
        Dim SvrStr As String
        Dim setText As String
        Dim WRITE_SET As Integer
        RENKEI_FILE_WRITE = False
        WRITE_SET = 0
        Try
            ' With M_SYSF_TB(68).PARA1 "1" and SYS_SERVER_MODE False, a cc.end file containing END
            ' is written under SYS_SYS_PATH\Bin whenever SYS_RSVR_KEIJO is 9, before the checks
            ' below.
            If SYS_RSVR_KEIJO = 9 Then
                If SYS_SERVER_MODE = False Then
                    If M_SYSF_TB(68).PARA1 = "1" Then
                        SvrStr = SYS_SYS_PATH & "\Bin\" & SYS_SYS_NAME & "cc.end"
                        Dim sw As New System.IO.StreamWriter(SvrStr, False, System.Text.Encoding.GetEncoding("shift_jis"))
                        sw.Write("END")
                        sw.Close()
                    End If
                End If
            End If

            'Windows Server2008ＯＳ対応
            'システム上に記載がある場合のみ実行可能
            If M_SYSF_TB(286).PARA2 = "1" Then
                ' An empty SVR_SQLSVNAM selects files under SYS_BIN_PATH, and any other value
                ' selects SVR_SYS_PATH\BIN; in both cases only the parent terminal (SYS_POS_OYA 1)
                ' writes.
                If SVR_SQLSVNAM = "" Then
                    ' クライアントを条件に書込み処理
                    If SYS_POS_OYA = 1 Then '親ＰＯＳ
                        If SYS_RSVR_KEIJO = 9 Then
                            ' With KEIJO 9 on the parent, ns.end replaces the state file,
                            ' SYS_RSVR_KIDOU is cleared and the function stops here, skipping the
                            ' state-file write.
                            WRITE_SET = 1
                            ' 終了の書き込み
                            SvrStr = SYS_BIN_PATH & "\" & SYS_SYS_NAME & "ns.end"
                            Dim sw As New System.IO.StreamWriter(SvrStr, False, System.Text.Encoding.GetEncoding("shift_jis"))
                            sw.Write("END")
                            sw.Close()
                            TraceOut("□□□□□ 終了指示", 0)

                            '■■■■■■■■■■ 起動済みフラグをリセットする（END確認のため）■■■■■■■■■■
                            TraceOut("■■ " & SYS_NSP_PATH & " 起動済みフラグリセット", 0)
                            SYS_RSVR_KIDOU = ""
                            Exit Function

                        Else
                            WRITE_SET = 1
                            ' Any other KEIJO prepares ns.txt as the target; the write itself
                            ' happens after the user-ID check below.
                            SvrStr = SYS_BIN_PATH & "\" & SYS_SYS_NAME & "ns.txt"
                        End If
                    End If

                Else
                    ' サーバーを条件に書込み処理
                    If SYS_POS_NO = 99 Then
                        ' Terminal 99 on the server side only writes ns.end, and only while KEIJO
                        ' is 9.
                        If SYS_POS_OYA = 1 Then
                            If SYS_RSVR_KEIJO = 9 Then
                                WRITE_SET = 1
                                SvrStr = SVR_SYS_PATH & "\BIN\" & SYS_SYS_NAME & "ns.end"
                                Dim sw As New System.IO.StreamWriter(SvrStr, False, System.Text.Encoding.GetEncoding("shift_jis"))
                                sw.Write("END")
                                sw.Close()
                                TraceOut("□□□□□ 終了指示", 0)
                                Exit Function
                            End If

                        End If
                    Else
                        If SYS_POS_OYA = 1 Then
                            If SYS_RSVR_KEIJO <> 9 Then
                                WRITE_SET = 1
                                SvrStr = SVR_SYS_PATH & "\BIN\" & SYS_SYS_NAME & "ns.txt"
                                ' A pending ns.req is removed and the cached text cleared, so the
                                ' comparison below differs and ns.txt is rewritten.
                                If System.IO.File.Exists(SVR_SYS_PATH & "\BIN\" & SYS_SYS_NAME & "ns.req") Then
                                    File.Delete(SVR_SYS_PATH & "\BIN\" & SYS_SYS_NAME & "ns.req")
                                    SYS_RSVR_SDATA = ""
                                End If
                            End If
                        End If
                    End If
                End If

            End If
            ' Without a user ID, nothing is written even if a target was chosen.
            If SYS_USERID = "" Then
                WRITE_SET = 0
            End If
            If WRITE_SET = 1 Then
                ' Seven fields, each followed by a comma, in the order RENKEI_FILE_READ expects:
                ' index 2 is KEIJO, 3 is EDATE and 4 is KAINO.
                setText = ""                                ' 書込みテキストの初期化
                setText = setText & SYS_USERID & ","        ' ユーザーID
                setText = setText & SVR_DBM_PATH & ","      ' DBパス
                setText = setText & SYS_RSVR_KEIJO & ","    ' 連携制御フラグ
                setText = setText & SYS_RSVR_EDATE & ","    ' 営業日情報
                setText = setText & SYS_RSVR_KAINO & ","    ' 開設番号情報
                setText = setText & SYS_RSVR_POSNO & ","    ' 端末ID情報
                setText = setText & SVR_SQLSVNAM & ","      ' SQL　SV名（None可）

                ' Only changed text is written, and the cache is updated after the write, so
                ' repeated calls with the same state leave the file alone.
                If SYS_RSVR_SDATA <> setText Then
                    Dim swNS As New System.IO.StreamWriter(SvrStr, False, System.Text.Encoding.GetEncoding("shift_jis"))
                    swNS.Write(setText)
                    swNS.Close()
                    SYS_RSVR_SDATA = setText
                    TraceOut("□□□□□" & SYS_RSVR_SDATA, 0)
                End If
            End If
            RENKEI_FILE_WRITE = True
        Catch ex As Exception
            ' Errors, including an unwritable path, are traced and the result stays False.
            TraceOut("RENKEI_FILE_WRITE " & ex.Message, 0)
        End Try
    End Function

    ''' <summary>
    ''' ターミナルサーバ時クライアント起動制御フラグファイル読込み
    ''' </summary>
    Public Function RENKEI_FILE_READ() As Boolean
        ' Reads the first line of ns.txt under SYS_BIN_PATH. When it differs from SYS_RSVR_SDATA,
        ' fields 2, 3 and 4 go into SYS_RSVR_KEIJO, SYS_RSVR_EDATE and SYS_RSVR_KAINO and are
        ' copied over SYS_EDATE and SYS_KAISETSU, replacing what EIGYOU_DATE_SYUTOKU set. Returns
        ' True whenever the file exists and is read, changed or not, and False when it is missing.
        Dim splitWORD() As String
        Dim sr As System.IO.StreamReader
        Dim getText As String
        RENKEI_FILE_READ = False
        Try
            'Windows Server2008ＯＳ対応
            If System.IO.File.Exists(SYS_BIN_PATH & "\" & SYS_SYS_NAME & "ns.txt") Then
                sr = New System.IO.StreamReader(SYS_BIN_PATH & "\" & SYS_SYS_NAME & "ns.txt", System.Text.Encoding.GetEncoding("shift_jis"))
                ' The file is closed right after one line, so it is not held open against the
                ' writer.
                getText = sr.ReadLine() ' 1行読み込む
                sr.Close() ' ファイルを閉じる
                '■■■■■■■■■■ ファイルの内容が変わればチェックを行う ■■■■■■■■■■
                If SYS_RSVR_SDATA <> getText Then
                    TraceOut("■■■■■" & getText, 0)
                    ' A line with fewer than five fields, or a non-numeric KEIJO or KAINO, throws
                    ' here. The catch reports it, the cache is not updated and the result is
                    ' False.
                    splitWORD = getText.Split(CChar(","))
                    SYS_RSVR_KEIJO = CInt(splitWORD(2))
                    SYS_RSVR_EDATE = splitWORD(3)
                    SYS_RSVR_KAINO = CInt(splitWORD(4))
                    SYS_EDATE = SYS_RSVR_EDATE
                    SYS_KAISETSU = SYS_RSVR_KAINO
                    ' Caching the raw line means the same content is parsed only once, including
                    ' text this process wrote itself through RENKEI_FILE_WRITE.
                    SYS_RSVR_SDATA = getText
                End If
                RENKEI_FILE_READ = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("", "RENKEI_FILE_READ", ex.Message)
        End Try
    End Function


    ''' <summary>
    '''受け渡し情報から不要な文字を除去する
    ''' </summary>
    ''' <param name="strTEXT"></param>
    ''' <returns></returns>
    Public Function SPACE_CUT(ByVal strTEXT As String) As String
        Dim P As Integer
        Dim OUTTEXT As String
        OUTTEXT = ""
        For P = 1 To strTEXT.Length
            If Mid(strTEXT, P, 1) <> "　" And Mid(strTEXT, P, 1) <> " " Then
                OUTTEXT = OUTTEXT & Mid(strTEXT, P, 1)
            End If
        Next
        SPACE_CUT = OUTTEXT
    End Function

    ''' <summary>
    ''' CSVファイルを１行読込んでカンマで分割された1列のテキストにする
    ''' </summary>
    ''' <param name="str">CSVファイルからの１行読込</param>
    ''' <remarks></remarks>
    Public Sub csvSplit(ByVal str As String)
        'strは読み込んだデータをカンマで区切った列ごとの配列です
        Dim buf As String    'セルの文字格納用
        ' Splits one line into CSV_DATA. A double quote toggles the quoted state and is itself
        ' dropped, commas inside quotes stay in the field, and each unquoted comma closes a field.
        ' Example: a,"b,c",d gives {"a", "b,c", "d", Nothing}.
        Dim one As String     'カンマを除去した1つの文字列
        Dim stec As Boolean        'ダブルコーテーションの有無
        Dim i As Integer
        Dim line As Integer
        '空白を含めた全てのセルのデータを取得する
        For i = 1 To Len(str)
            one = Mid(str, i, 1)
            If one = """" Then                 'ダブルコーテーションは無視
                ' A doubled quote inside a quoted field toggles the state twice and leaves no
                ' character in the field.
                stec = Not (stec)              'ダブルコーテーションが出て,消えたらtrue
            ElseIf (one = "," And stec) Then   'ダブルコーテーション内のカンマ
                buf = buf + one
            ElseIf (one = "," And stec = False) Then
                'セル内のデータを1行配列にして格納
                line += 1
                ' ReDim Preserve grows the array by one slot. The new last slot is set to Nothing
                ' and the finished field goes one below it, so the array always ends with one
                ' Nothing element. The first resize also cuts off any longer result left from the
                ' previous call.
                ReDim Preserve CSV_DATA(line)
                CSV_DATA(line) = Nothing
                CSV_DATA(line - 1) = buf  'セル内の文字をいれる
                buf = ""
            Else
                buf = buf + one    'セル内の文字を追加
            End If
        Next
        '行末の処理
        If buf <> "" Then
            ' A last field is added only if it has text, so a line ending in a comma gets no text
            ' element for it, and an empty line leaves CSV_DATA as it was.
            line += 1
            ReDim Preserve CSV_DATA(line)
            CSV_DATA(line) = Nothing
            CSV_DATA(line - 1) = buf  'セル内の文字をいれる
        End If
    End Sub


    ''' <summary>
    ''' runasコマンドではなく .NET Framework の機能で管理者権限を要求する
    ''' </summary>
    ''' <param name="strExecName">実行するファイル名(フルパス)</param>
    ''' <param name="strArguments">実行ファイルへの引き数を指定してください。</param>
    ''' <param name="strUserName">ログオンするユーザアカウント名を指定してください(省略可)</param>
    ''' <param name="strPassword">strUserNameで入力したユーザアカウントのパスワードを指定してください(省略可)</param>
    ''' <returns>処理実行結果[True: 成功/False: 失敗]</returns>
    Public Function RunAs(ByVal strExecName As String, Optional ByVal strArguments As String = "",
                              Optional ByVal strUserName As String = "", Optional ByVal strPassword As String = "") As Boolean
        ' Writes a one-line batch file that calls strExecName with %*, so strArguments given to
        ' the batch file reach the program; the batch file is the process actually started.
        Dim strBat As String = "C:\IxneVik\FIL\TEST.bat"
        Dim objSR As New StreamWriter(strBat, False, System.Text.Encoding.GetEncoding("shift_jis"))
        objSR.WriteLine("""" & strExecName & """ %*")
        objSR.Close()
        'ProcessStartInfoオブジェクトを作成する
        Dim objPSI As New System.Diagnostics.ProcessStartInfo()
        'UseShellExecuteをtrueにすると昇格される。
        objPSI.UseShellExecute = True
        '管理者として実行する
        objPSI.Verb = "runas"
        '起動するファイルのパスを指定する
        objPSI.FileName = strBat
        '起動するファイルに渡す引数
        objPSI.Arguments = strArguments
        'ログオンするユーザー名を指定する
        If strUserName <> "" Then
            ' With a user name, the password is copied into a SecureString and UseShellExecute is
            ' set False, which .NET requires when credentials are given.
            objPSI.UserName = strUserName
            Dim objSEC As New System.Security.SecureString
            For Each c As Char In strPassword.ToCharArray
                objSEC.AppendChar(c)
            Next
            'ユーザー名のパスワード
            objPSI.Password = objSEC
            'ユーザー指定時はfalseにする
            objPSI.UseShellExecute = False

        End If

        ' True unless the start raises Win32Exception, which includes the user declining the
        ' elevation prompt; WaitForExit blocks until the batch process ends.
        RunAs = True

        'アプリケーション起動時にエラーが発生する可能性があるので、
        '例外処理が必要
        Try
            '起動する
            System.Diagnostics.Process.Start(objPSI).WaitForExit()
        Catch ex As System.ComponentModel.Win32Exception
            RunAs = False
        End Try
        ' Deleted after the wait or after a Win32Exception, so the fixed path is free for the next
        ' call.
        IO.File.Delete(strBat)
    End Function

    ''' <summary>
    ''' ハイフン除去
    ''' </summary>
    ''' <param name="strTEXT">ハイフン付き文字列</param>
    ''' <returns>ハイフンを削除した文字列</returns>
    Public Function DEL_HIFUN(ByVal strTEXT As String) As String
        ' Removes every ASCII hyphen-minus and keeps other dash characters. Example: "12-34-56"
        ' gives "123456".
        Dim iniStr As String
        Dim tmpStr As String
        Dim oneStr As String
        Dim F As Integer

        iniStr = strTEXT
        tmpStr = ""
        For F = 1 To iniStr.Length
            oneStr = Mid(iniStr, F, 1)
            If oneStr <> "-" Then
                tmpStr = tmpStr & oneStr
            End If
        Next
        DEL_HIFUN = tmpStr
    End Function

    ''' <summary>
    '''日時フォーマット変換
    ''' </summary>
    ''' <param name="strTEXT">日付型</param>
    ''' <returns>yyyyMMdd型文字列</returns>
    Public Function DATE_TO_TEXT(ByVal strTEXT As String) As String
        ' IsDate and CDate follow the current culture, and text they cannot read as a date comes
        ' back unchanged. Example: "2011/10/27" gives "20111027".
        If IsDate(strTEXT) Then
            DATE_TO_TEXT = CDate(strTEXT).ToString("yyyyMMdd")
        Else
            DATE_TO_TEXT = strTEXT
        End If
    End Function

    ''' <summary>
    '''日時フォーマット変換
    ''' </summary>
    ''' <param name="strTEXT">文字型日付</param>
    ''' <returns>日付型の文字列</returns>
    Public Function TEXT_TO_DATE(ByVal strTEXT As String) As String
        ' Formats by length alone without checking digits. 8 characters give yyyy/MM/dd, and 14
        ' give yyyy/MM/dd HH:mm:ss, e.g. 20111027091550 gives 2011/10/27 09:15:50. Any other
        ' length returns the text unchanged.
        If strTEXT.Length = 8 Then
            TEXT_TO_DATE = Mid(strTEXT, 1, 4) & "/" & Mid(strTEXT, 5, 2) & "/" & Mid(strTEXT, 7, 2)
        ElseIf strTEXT.Length = 14 Then
            TEXT_TO_DATE = Mid(strTEXT, 1, 4) & "/" & Mid(strTEXT, 5, 2) & "/" & Mid(strTEXT, 7, 2) & " " & Mid(strTEXT, 9, 2) & ":" & Mid(strTEXT, 11, 2) & ":" & Mid(strTEXT, 13, 2)
        Else
            TEXT_TO_DATE = strTEXT
        End If
    End Function

    ''' <summary>
    ''' 対象文字列が、先頭からstrKUBUN文字列と一致しない場合に、strTEXT文字列を連結する
    ''' </summary>
    ''' <param name="strKUBUN"></param>
    ''' <param name="strTEXT"></param>
    ''' <returns></returns>
    Public Function ADD_TEXT_STRING(ByVal strKUBUN As String, ByVal strTEXT As String) As String
        ' Compares only the first three characters of strTEXT, so a three-character strKUBUN is
        ' what this matches. Example: strKUBUN "ABC" leaves "ABC 1" as it is and turns "XYZ" into
        ' "ABC XYZ".
        If Mid(strTEXT, 1, 3) = strKUBUN Then
            ADD_TEXT_STRING = strTEXT
        Else
            ADD_TEXT_STRING = strKUBUN & " " & strTEXT
        End If
    End Function

    ''' <summary>
    ''' DBのアップロードを行う（終了押下時とかに実行）
    ''' </summary>
    Public Function DB_UPLOAD() As String
        ' Runs only when SYS_OFFLINE_MODE is False and SYS_DBM_TYPE differs from
        ' SYS_DBM_SQLServer; SYS_DBM_TYPE also serves as the file extension below. The function
        ' never assigns its result, so it returns Nothing, and any outer exception is swallowed.
        Try
            If SYS_OFFLINE_MODE = False Then
                If SYS_DBM_TYPE <> SYS_DBM_SQLServer Then
                    Try
                        'DBの切り離し
                        CLOSE_MSTDB()

                        ' On the parent terminal, KEIJO 9 with the current SYS_EDATE, SYS_KAISETSU
                        ' and SYS_POS_NO goes out through RENKEI_FILE_WRITE, which writes the END
                        ' markers.
                        If SYS_POS_OYA = 1 Then
                            SYS_RSVR_KEIJO = 9
                            SYS_RSVR_EDATE = SYS_EDATE
                            SYS_RSVR_KAINO = SYS_KAISETSU
                            SYS_RSVR_POSNO = SYS_POS_NO
                            RENKEI_FILE_WRITE()
                        End If
                        ' Checks once a second with no time limit, waiting until the .ldb file
                        ' next to the database is gone before the copy below is taken.
                        Do While System.IO.File.Exists(SYS_DBM_PATH & "\" & SYS_DBM_NAME & ".ldb")
                            Thread.Sleep(1000)
                        Loop

                        'ＵＰフォルダなければ作成
                        If System.IO.Directory.Exists(SYS_UPL_PATH & "\" & SYS_DBM_NAME) = False Then
                            System.IO.Directory.CreateDirectory(SYS_UPL_PATH & "\" & SYS_DBM_NAME)
                        End If

                        'zip圧縮前にファイルが残っていたら削除
                        If System.IO.File.Exists(SYS_UPL_PATH & "\" & SYS_DBM_NAME & ".zip") Then
                            ' ZipFile.CreateFromDirectory throws if the zip already exists, so an
                            ' old one is removed first.
                            System.IO.File.Delete(SYS_UPL_PATH & "\" & SYS_DBM_NAME & ".zip")
                        End If

                        'UPフォルダ内にファイル残っていたら消去
                        If System.IO.File.Exists(SYS_UPL_PATH & "\" & SYS_DBM_NAME & "\" & SYS_DBM_NAME & "." & SYS_DBM_TYPE) Then
                            ' File.Copy without the overwrite flag throws on an existing target,
                            ' so any old copy is deleted here.
                            System.IO.File.Delete(SYS_UPL_PATH & "\" & SYS_DBM_NAME & "\" & SYS_DBM_NAME & "." & SYS_DBM_TYPE)
                        End If

                        '指定フォルダにコピー
                        System.IO.File.Copy(SVR_DBM_PATH & "\" & SYS_DBM_NAME & "." & SYS_DBM_TYPE,
                                            SYS_UPL_PATH & "\" & SYS_DBM_NAME & "\" & SYS_DBM_NAME & "." & SYS_DBM_TYPE)
                        ' The folder's contents go into the zip without the folder itself, with
                        ' entry names encoded as shift_jis.
                        System.IO.Compression.ZipFile.CreateFromDirectory(
                               SYS_UPL_PATH & "\" & SYS_DBM_NAME,
                              SYS_UPL_PATH & "\" & SYS_DBM_NAME & ".zip",
                               System.IO.Compression.CompressionLevel.Optimal,
                               False, System.Text.Encoding.GetEncoding("shift_jis"))

                        Dim strFileName As String = SYS_SYS_PATH & "\Bin\" & SYS_SYS_NAME & "up.exe"
                        If File.Exists(strFileName) Then
                            ' The upload program is started without waiting for it, so the
                            ' database is reopened while it runs.
                            System.Diagnostics.Process.Start(strFileName, "")
                        End If
                        ' Reached only when every step above succeeded. On an exception the catch
                        ' below traces and reopens the database.
                        OPEN_MSTDB()

                    Catch Ex As Exception
                        TraceOut("ＤＢバックアップエラー", 0)
                        ' Any failure in the steps above is traced and the database is reopened
                        ' here, so both paths end with OPEN_MSTDB.
                        OPEN_MSTDB()
                    End Try
                End If
            End If
        Catch Ex As Exception
            'Ignore
        End Try
    End Function
End Module
