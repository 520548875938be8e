''' <summary>
''' Declares record layouts (Structures) and module-wide Public variables that hold figures for
''' printing: header and footer text, transaction and account lists, terminal totals, department,
''' group, insurance-code, PLU, hourly, customer-segment, discount, staff, point and cash-balance
''' data. There is no executable code here, so the only shared state is these Public variables,
''' which any part of the program can read or overwrite. Every array declared with empty
''' parentheses, whether at module level or inside a Structure, starts as Nothing and must be
''' ReDim'd before it is indexed. Most of the module-level print arrays have a separate count
''' variable beside them, but the shown code never links an array to its count.
''' </summary>
Module mod81PRTDATA
    ''' <summary>
    ''' Both ends of the period are split into separate year, month and day Strings. Comparing or
    ''' formatting a period therefore means joining the parts, and no field enforces a digit width.
    ''' </summary>
    Structure PRTHeaderBuf
        Dim DenpyouType As String     '伝票区分
        Dim TerminalNo As String      '端末No
        Dim KakariinNo As String      '係員No
        Dim FromNen As String         '開始年
        Dim FromTsuki As String       '開始月
        Dim FromHi As String          '開始日
        Dim ToNen As String           '終了年
        Dim ToTsuki As String         '終了月
        Dim ToHi As String            '終了日
        Dim TenpoCode As String       '店舗コード
        Dim TenpoName As String       '店舗名称
    End Structure

    Structure PRTFooterBuf
        Dim ReceiptNo As String       'レシートNO
        Dim KIHON_KAKARINAME As String    '係員名
    End Structure

    ''' <summary>
    ''' One row of a transaction or account list. PRTSTermBuf and PRTTermBuf use this layout for
    ''' their list arrays and for their single ...Kei and ...Gen rows, and PRTTorihiki below is one
    ''' standalone instance. Amounts are Integer, so with VB's default overflow checking a total
    ''' above 2,147,483,647 throws OverflowException.
    ''' </summary>
    Structure PRTTorihikiBuf
        Dim Torihiki As Integer       '取引No.
        Dim Code As String            'コード
        Dim Meisyou As String         '名称
        Dim Kaisuu As Integer         '回数
        Dim KINGAKU As Integer         '金額
        Dim CHOSEI As Integer         '過不足
        Dim MisyuKubun As Integer     '集計区分
    End Structure

    ''' <summary>
    ''' WARIGAKU is Integer but Tensuu and Waribiki are Decimal. Arithmetic that mixes them widens
    ''' to Decimal, and storing the result back into WARIGAKU narrows it again.
    ''' </summary>
    Public Structure PRTWARIBuf
        Dim KinouKBN As Short            '機能区分
        Dim WARICode As String            'キー番号
        Dim Kubun1 As String              '区分１
        Dim Kubun2 As String              '区分２
        Dim Kubun3 As String              '区分３
        Dim Kubun4 As String              '区分４
        Dim Kubun5 As String              '区分５
        Dim WARIMeisyou As String           '名称
        Dim WARIGAKU As Integer        '分割数量／単位
        Dim Tensuu As Decimal             '点数
        Dim Waribiki As Decimal           '割引額
    End Structure

    ''' <summary>
    ''' The layout held by PRTTermData. Scalar totals are Integer. Six list sections (Torihiki,
    ''' NYUKIN, SYUKIN, Koguchi, KoguchiNYUKIN, KoguchiSYUKIN) each combine an unsized array, a
    ''' count and ...Kei / ...Gen rows. ToriCount, SYUKINCount, KoguchiCount and KoguchiSYUKINCount
    ''' are Short (max 32,767), while NYUKINCount and KoguchiNYUKINCount are Integer.
    ''' </summary>
    Structure PRTSTermBuf
        Dim EigyoubiNen As String     '営業年
        Dim EigyoubiTsuki As String   '営業月
        Dim EigyoubiHi As String      '営業日
        Dim DenpyouType As String     '伝票区分
        Dim Ninzuu As Integer         '人数
        Dim Tensuu As Integer         '点数
        Dim Uriage As Integer         '売上金額
        Dim TanpinBiki As Integer     '単品別割引額
        Dim MmtBiki As Integer        '特売割引額
        Dim SyoukeiBiki As Integer    '小計割引額
        Dim Junuri As Integer         '純売り上げ
        Dim SzeiTai08 As Integer      '外税対象額(8%)
        Dim SzeiTai10 As Integer      '外税対象額(10%)
        Dim UzeiTai08 As Integer      '内税対象額(8%)
        Dim UzeiTai10 As Integer      '内税対象額(10%)
        Dim Szei08 As Integer         '消費税額(8%)
        Dim Szei10 As Integer         '消費税額(10%)
        Dim Uzei08 As Integer         '内消費税額(8%)
        Dim Uzei10 As Integer         '内消費税額(10%)
        Dim Zeikei As Integer         '税込み売上額
        Dim Souuri As Integer         '総売上額
        Dim ToriKei As Integer        '取引別計
        Dim Kintsuri As Integer       '現金釣銭
        Dim Shiharai As Integer       '支払い釣り
        Dim ToriCount As Short        '取引件数
        ''' <summary>
        ''' A Structure is copied by value, but its array field holds a reference. Assigning one
        ''' PRTSTermBuf to another therefore copies only the Torihiki reference, and both copies
        ''' share and change the same rows. A ReDim on one copy gives that copy a new array and ends
        ''' the sharing.
        ''' </summary>
        Dim Torihiki() As PRTTorihikiBuf     '取引合計
        Dim TorihikiKei As PRTTorihikiBuf     '取引合計
        Dim TorihikiGen As PRTTorihikiBuf     '取引合計
        Dim TurisenJunbi As Integer   '釣銭準備金
        Dim NYUKINCount As Integer    '入金件数
        Dim NYUKIN() As PRTTorihikiBuf       '勘定科目
        Dim NYUKINKei As PRTTorihikiBuf       '勘定科目
        Dim NYUKINGen As PRTTorihikiBuf       '勘定科目
        Dim SYUKINCount As Short      '出金件数
        Dim SYUKIN() As PRTTorihikiBuf       '勘定科目
        Dim SYUKINKei As PRTTorihikiBuf       '勘定科目
        Dim SYUKINGen As PRTTorihikiBuf       '勘定科目
        Dim RonriTurisen As Integer   '釣銭準備
        Dim RonriNyukin As Integer    '入金
        Dim RonriSyukin As Integer    '出金
        Dim RonriTorihiki As Integer  '取引計
        Dim RonriKajyo As Integer     '過不足
        Dim RonriAridaka As Integer   '現金在高
        Dim GenkinAridaka As Integer  '現金在高
        Dim GenkinKabusoku As Integer '過不足
        Dim GenkinKaisyu As Integer   '現金回収
        Dim GenkinGinkou As Integer   '銀行入金
        Dim GenkinKurikoshi As Integer    '翌日繰越
        Dim KoguchiCount As Short      '勘定科目件数
        Dim Koguchi() As PRTTorihikiBuf      '勘定科目
        Dim KoguchiKei As PRTTorihikiBuf      '勘定科目
        Dim KoguchiGen As PRTTorihikiBuf      '勘定科目
        Dim KoguchiKurikoshi As Integer   '翌日繰越
        Dim KoguchiNYUKINCount As Integer  '入金件数
        Dim KoguchiNYUKIN() As PRTTorihikiBuf    '勘定科目
        Dim KoguchiNYUKINKei As PRTTorihikiBuf    '勘定科目
        Dim KoguchiNYUKINGen As PRTTorihikiBuf    '勘定科目
        Dim KoguchiSYUKINCount As Short    '出金件数
        Dim KoguchiSYUKIN() As PRTTorihikiBuf    '勘定科目
        Dim KoguchiSYUKINKei As PRTTorihikiBuf    '勘定科目
        Dim KoguchiSYUKINGen As PRTTorihikiBuf    '勘定科目
        Dim KoguchiRonriTurisen As Integer '釣銭準備
        Dim KoguchiRonriNyukin As Integer   '入金
        Dim KoguchiRonriSyukin As Integer   '出金
        Dim KoguchiRonriTorihiki As Integer    '取引計
        Dim KoguchiRonriKajyo As Integer    '過不足
        Dim KoguchiRonriAridaka As Integer   '現金在高
        Dim KoguchiAridaka As Integer     '在高
        Dim KoguchiKabusoku As Integer '過不足
        Dim Nebiki As Integer         '値引き
        Dim TyuusiKaisuu As Integer   '中止回数
        Dim Henpin_Kai As Integer     '返品・取消回数
        Dim Henpin_Kin As Integer     '返品・取消金額
        Dim ResTei_Kai As Integer     'レシート訂正回数
        Dim ResTei_Kin As Integer     'レシート訂正金額
        Dim Torikesi_Kai As Integer   '取消回数
        Dim Torikesi_Kin As Integer   '取消金額
        Dim Chusi_Kai As Integer         '中止処理回数
        Dim NebikiUtizei As Integer      '値引き内税額
        Dim Kirisute As Integer          '切捨金額
        Dim Manenken_Mai As Integer      '万券検枚数
        Dim Ryogae_Kai As Integer        '両替回数
        Dim GinkouNyukin As Integer      '銀行入金
        Dim MisyuKensu As Integer        '未集計    件数
        Dim MisyuNyukinToday As Integer  '未集計  入金  本日
        Dim MisyuNyukinKako As Integer   '未集計  入金  過去
        Dim MisyuKakeToday As Integer    '未集計  掛売  本日
        Dim MisyuKakeKako As Integer     '未集計  掛売  過去
        Dim MisyuTotalKingaku As Integer '未集計累計金額
        Dim MisyuTotalKensu As Integer   '未集計累計件数
        Dim MisyuTodayKingaku As Integer '未集計本日金額
        Dim MisyuTodayKensu As Integer   '未集計本日件数
        Dim MisyuSeikyu1 As Integer      '売掛金請求額
        Dim MisyuSeikyu2 As Integer      '集集計売掛金請求額
    End Structure

    ''' <summary>
    ''' A second totals layout, not the type of PRTTermData. Uriage, Junuri, Souuri, ToriKei,
    ''' TurisenJunbi and other amounts are Decimal here, while the matching PRTSTermBuf fields are
    ''' Integer. Copying such a Decimal into an Integer rounds to the nearest whole number with ties
    ''' to even (2.5 becomes 2, 3.5 becomes 4) and throws OverflowException beyond Integer range.
    ''' </summary>
    Structure PRTTermBuf
        Dim Kumisuu As Integer      '組数
        Dim Ninzuu As Integer      '人数
        Dim Tensuu As Integer      '点数
        Dim Uriage As Decimal      '売上
        Dim SyoukeiBiki As Integer   '小計割引額
        Dim Junuri As Decimal      '純売上額
        Dim Sotozei As Integer     '外税
        Dim Utizei As Integer     '内税
        Dim Souuri As Decimal      '総売上額
        Dim ToriCount As Short '取引件数
        Dim ToriKei As Decimal      '取引別計
        Dim Torihiki() As PRTTorihikiBuf  '取引
        Dim TorihikiKei As PRTTorihikiBuf  '取引 集計
        Dim TorihikiGen As PRTTorihikiBuf  '取引 現掛在
        Dim TurisenJunbi As Decimal     '釣銭準備
        Dim NYUKINeCount As Short '入金勘定科目件数
        Dim NYUKINe() As PRTTorihikiBuf   '入金勘定科目
        Dim NYUKINeKei As PRTTorihikiBuf   '入金勘定科目 集計
        Dim NYUKINeGen As PRTTorihikiBuf   '入金勘定科目 現掛在
        Dim GenkinAridaka As Decimal     '現金在高
        Dim GenkinKabusoku As Decimal     '現金過不足
        Dim Nebiki As Decimal      '値引き額
        Dim TyuusiKaisuu As Decimal  '中止件数
        Dim RonriAridaka As Decimal     '理論在高
        Dim Henpin_Kai As Integer        '返品・取消答件数
        Dim Henpin_Kin As Decimal     '返品・取消答額
        Dim ResTei_Kai As Integer     'レシート訂正答件数
        Dim ResTei_Kin As Decimal     'レシート訂正答額
        Dim Kirisute As Integer          '切り捨て対象金額
        Dim Torikesi_Kai As Integer      '取消件数
        Dim Torikesi_Kin As Decimal   '取消金額
        Dim Manenken_Mai As Integer      '万券検枚数
        Dim Chusi_Kai As Integer         '中止件数
        Dim Ryogae_Kai As Integer        '両替件数
    End Structure

    ''' <summary>
    ''' JIKAN is the only String field and the rest are Integer counters. The module keeps a fixed
    ''' 31-slot array of this layout in PRTJikanData.
    ''' </summary>
    Structure PRTJikanBuf
        Dim JIKAN As String
        Dim Ninzuu As Integer
        Dim Tensuu As Integer
        Dim Uriage As Integer
        Dim Nebiki As Integer
        Dim UtiZei As Integer
    End Structure

    ''' <summary>
    ''' BumonCode is Integer here but String in BumonRec and MenuRec, so matching PLU rows against
    ''' those masters needs a conversion. The string "007" converts to 7, while a non-numeric code
    ''' throws InvalidCastException.
    ''' </summary>
    Structure PRTPLUBuf
        Dim PLUCode As String
        Dim BumonCode As Integer		'部門コード
        Dim PLUMeisyou As String		'ＰＬＵ名称
        Dim Tensuu As Integer			'点数
        Dim Uriage As Integer			'売上金額
        Dim Nebiki As Integer			'値引き額
        Dim UtiZei As Integer		'内消費税額
        Dim Toroku As Integer			'登録回数
    End Structure

    ''' <summary>
    ''' Seven Integer fields and no text. PRT_GENKINZAI gives this layout 11 slots, indexes 0
    ''' through 10.
    ''' </summary>
    Structure PRT_GENKINZAI_BUF
        Dim KIN As Integer
        Dim SLF As Integer
        Dim ARI As Integer
        Dim AR2 As Integer
        Dim GI2 As Integer
        Dim GIN As Integer
        Dim YOK As Integer
    End Structure
    ''' <summary>
    ''' Pairs a name with three Integer amounts. PRT_SONOTAZAI gives this layout 13 slots, indexes 0
    ''' through 12.
    ''' </summary>
    Structure PRT_SONOTAZAI_Buf
        Dim TORINAME As String
        Dim KINGAKU As Integer
        Dim RIRONKIN As Integer
        Dim KABUSOKU As Integer
    End Structure
    Structure PRTBukeBuf
        Dim Tori As Integer           '勘定科目
        Dim ToriNm As String          '勘定科目名
        Dim Bmn As Integer            '部門
        Dim BmnNm As String           '部門名称
        Dim Kako As Integer           '過去件数
        Dim Kin As Integer          '登録金額
    End Structure
    Structure PRTBGrpBuf
        Dim Grp As Integer           'グループ
        Dim GrpNm As String          'グループ名
        Dim Tori As Integer          '勘定科目
        Dim ToriNm As String           '勘定科目名
        Dim Kin As Integer           '金額
    End Structure
    Structure PRTHokeBuf
        Dim Tori As Integer           '勘定科目
        Dim ToriNm As String          '勘定科目名
        Dim Bumon As Integer          '部門
        Dim Hoke As String            '保険証コード
        Dim HokeNm As String          '名称
        Dim Kensu As Integer          '検数
        Dim Kin As Integer            '登録額
    End Structure

    ''' <summary>
    ''' Element type of both PRTBumonGData and PRTBumonGGoukeiData. BumonGCode is a String here and
    ''' in BumonGRec but an Integer in PRTBumonBuf, so joining department rows to their group rows
    ''' needs a conversion between the two.
    ''' </summary>
    Structure PRTBumonGGoukeiBuf  '部門G毎合計
        Dim BumonGCode As String  '部門G
        Dim BumonGMeisyou As String  '部門G名称
        Dim Ninzuu As Integer  '人数
        Dim Tensuu As Integer  '点数
        Dim Waribiki As Integer  '割引額
        Dim Uriage As Decimal  '売上金額
        Dim Junuri As Decimal  '純売上額
        Dim Souuri As Decimal  '総売上額
    End Structure

    Structure PRTBumonBuf  '部門毎売上
        Dim BumonCode As Integer  '部門コード
        Dim BumonMeisyou As String  '部門名称
        Dim Hoken As String  '保険証コード
        Dim Tensuu As Integer  '点数
        Dim BumonGCode As Integer  '部門Gコード
        Dim Waribiki As Integer  '割引額
        Dim Uriage As Integer  '売上金額
        Dim UtiZei As Integer  '内消費税額
    End Structure

    Structure PRTHokenBuf  '保険証コード毎売上点数
        Dim HokenCode As String  '保険証コード
        Dim HokenMeisyou As String  '保険証名称
        Dim Tensuu As Integer  '点数
        Dim Waribiki As Integer  '割引額
        Dim Uriage As Decimal  '売上金額
        Dim Junuri As Decimal  '純売上額
        Dim Souuri As Decimal  '総売上額
    End Structure

    Structure PRTKyakusouBuf  '客層毎売上
        Dim KyakusouNo As String  '客層ＮＯ.
        Dim Kyakusou As String  '客層名称
        Dim Kumisuu As Integer  '組数
        Dim Ninzuu As Integer  '人数
        Dim Tensuu As Integer  '点数
        Dim Uriage As Decimal  '売上金額
        Dim Waribiki As Integer  '割引額
        Dim Junuri As Decimal  '純売上額
    End Structure

    ''' <summary>
    ''' Counters come in _Kai / _FuyoP pairs, except KShinki_Kai, which has no FuyoP partner.
    ''' PRTPointData is the only variable of this layout.
    ''' </summary>
    Structure PRTPointBuf  'ポイント
        Dim RaiP_Kai As Integer  'レギュラーポイント回数
        Dim RaiP_FuyoP As Integer  'レギュラーポイント付与数
        Dim UriRaiP_Kai As Integer  '売レギュラーポイント回数
        Dim UriRaiP_FuyoP As Integer  '売レギュラーポイント付与数
        Dim KPKasan_Kai As Integer  'キャプ加算回数
        Dim KPKasan_FuyoP As Integer  'キャプ加算付与数
        Dim KPGenzan_Kai As Integer  'キャプ減算回数
        Dim KPGenzan_FuyoP As Integer  'キャプ減算付与数
        Dim RTeisei1_Kai As Integer  'レギュラー訂正回数(+)
        Dim RTeisei1_FuyoP As Integer  'レギュラー訂正付与数(+)
        Dim PKoushi_Kai As Integer  'ポイント交換回数
        Dim PKoushi_FuyoP As Integer  'ポイント交換付与数
        Dim RTeisei2_Kai As Integer  'レギュラー訂正回数(-)
        Dim RTeisei2_FuyoP As Integer  'レギュラー訂正付与数(-)
        Dim KShinki_Kai As Integer  '（会員）新規回数
    End Structure

    Structure PRTTantouBuf
        Dim TantouCode As Integer   '担当者コード
        Dim TantouMei As String     '担当者名
        Dim Uriage As Integer       '売上
    End Structure

    ''' <summary>
    ''' The master records hold every code as a String. A text comparison of codes puts "10" before
    ''' "9" unless the codes share a fixed width.
    ''' </summary>
    Structure BumonGRec
        Dim BumonGCode As String
        Dim BumonGName As String
    End Structure

    Structure BumonRec
        Dim BumonCode As String
        Dim BumonName As String
        Dim BumonGCode As String
    End Structure

    Structure MenuRec
        Dim menucode As String
        Dim BumonCode As String
        Dim MenuName As String
    End Structure

    ''' <summary>
    ''' These scalar Strings start as Nothing until assigned, so calling a String member such as
    ''' Length on one before then throws NullReferenceException.
    ''' </summary>
    Public ZenSeisanbi As String
    Public TENKEN_KIKAN_FROM As String
    Public TENKEN_KIKAN_TO As String
    Public TENKEN_KAISETSU As String
    Public TENKEN_RCV_DATE As String
    Public TENKEN_RCV_POSNO As String
    Public TENKEN_RCV_TSURI As Integer
    Public TENKEN_RCV_URI As Integer
    Public REGI_CHECK_KUBUN As String

    ''' <summary>
    ''' These master arrays have no count beside them, so code walking them must use their bounds.
    ''' UBound or Length on one that has not been ReDim'd fails, because the array is still Nothing.
    ''' </summary>
    Public MenuMst() As MenuRec
    Public BumonMst() As BumonRec
    Public BumonGMst() As BumonGRec

    Public TsurisenJunbi As Integer
    Public GenkinKei As Integer

    ''' <summary>
    ''' Single module-wide instances. Since Structures are value types, assigning PRTHeaderData to a
    ''' local variable copies its fields, and edits to the local never reach the shared instance.
    ''' </summary>
    Public PRTHeaderData As PRTHeaderBuf
    Public PRTFooterData As PRTFooterBuf
    Public PRTTorihiki As PRTTorihikiBuf
    ''' <summary>
    ''' Typed PRTSTermBuf, the Integer-based layout, not PRTTermBuf.
    ''' </summary>
    Public PRTTermData As PRTSTermBuf
    ''' <summary>
    ''' The ...MeisaiCount variables are Short, so incrementing one past 32,767 overflows.
    ''' PRTJikanMeisaiCount is the exception and is Integer.
    ''' </summary>
    Public PRTBukeData() As PRTBukeBuf
    Public PRTBukeMeisaiCount As Short

    Public PRTHokeData() As PRTHokeBuf
    Public PRTHokeMeisaiCount As Short

    Public PRTBGrpData() As PRTBGrpBuf
    Public PRTBGrpMeisaiCount As Short

    Public PRTBumonGData() As PRTBumonGGoukeiBuf
    Public PRTBumonGMeisaiCount As Short

    Public PRTBumonGGoukeiData() As PRTBumonGGoukeiBuf
    Public PRTBumonData() As PRTBumonBuf
    Public PRTBumonMeisaiCount As Short

    Public PRTHokenData() As PRTHokenBuf
    Public PRTHokenMeisaiCount As Short

    Public PRTPLUData() As PRTPLUBuf
    Public PRTPLUMeisaiCount As Short
    Public PRTPLUTotal As PRTPLUBuf
    ''' <summary>
    ''' A fixed array of 31 slots (0 to 30) that needs no ReDim. Its slots exist from the start with
    ''' zero numbers and JIKAN set to Nothing, and index 31 throws IndexOutOfRangeException.
    ''' </summary>
    Public PRTJikanData(30) As PRTJikanBuf
    Public PRTJikanMeisaiCount As Integer

    Public PRTKyakusouData() As PRTKyakusouBuf
    Public PRTKyakusouMeisaiCount As Short

    Public PRTPointData As PRTPointBuf

    Public PRTWARIData() As PRTWARIBuf
    Public PRTWARIMeisaiCount As Short

    Public PRTTantouData() As PRTTantouBuf
    Public PRTTantouMeisaiCount As Short

    Public PRT_GENKINZAI(10) As PRT_GENKINZAI_BUF
    Public PRT_SONOTAZAI(12) As PRT_SONOTAZAI_Buf

    ''' <summary>
    ''' These totals are separate variables, not fields of PRT_GENKINZAI or PRT_SONOTAZAI, so
    ''' refilling those arrays leaves the totals unchanged.
    ''' </summary>
    Public PRT_GENKINZAI_KEI As Integer
    Public PRT_GRIRONZAI_KEI As Integer
    Public PRT_GKABUSOKU_KEI As Integer
    Public PRT_GINKO_NYUKIN As Integer
    Public PRT_YOKUJITSU_KEI As Integer
    Public PRT_SONOTAZAI_KEI As Integer
End Module
