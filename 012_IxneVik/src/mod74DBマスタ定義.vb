''' <summary>
''' Declares the program's master-data record layouts and in-memory tables as shared module-level
''' state. The data covers system settings, terminals, staff, suppliers, era names, groups,
''' departments, items, equipment, mixes, presets, messages, budgets, banks and customers. Most
''' sections pair a Structure whose D-numbered fields follow column codes with an ADODB.Recordset
''' variable, one or more arrays of that Structure, a count and single working records. Module
''' members are shared, so each table, count and current record is one global instance that any code
''' in the project can read or overwrite. Fixed-bound arrays exist from startup, while unbounded
''' ones stay Nothing until a ReDim sizes them. The module declares no procedures, so nothing here
''' fills a table or keeps a count in step with its array.
''' </summary>
Module mod74DBマスタ定義
    '================================================================================
    ' SYSF
    '================================================================================
    Public RS_M_SYSF As ADODB.Recordset
    ''' <summary>
    ''' Fields follow the column codes D0010 to D0070 named in their trailing comments. As a
    ''' Structure it is a value type, so assigning M_SYSF to W_SYSF, or either one into a table
    ''' slot, copies every field rather than making two names share one record.
    ''' </summary>
    Public Structure M_SYSF_REC                  '   KEY
        ''' <summary>
        ''' A freshly declared record holds 0 here, which is none of the kind codes listed below, so
        ''' an untouched slot has a value outside that range.
        ''' </summary>
        Dim KINOU As Integer                ' D0010:機能種類
        '// 1=PC,2=POS,3=社員,4=取引先,5=地域,6=カレンダー,7=分類,8=項目,9=機器,10=按分,11=支払方法,12=プリセットキー,13=取引先ﾀﾞｲﾚｸﾄ,14=目次
        Dim KNAME As String                 ' D0020:機能名称*
        ''' <summary>
        ''' Like every String field in these structures, this holds Nothing until something assigns
        ''' it.
        ''' </summary>
        Dim KCMNT As String                 ' D0030:コメント
        ''' <summary>
        ''' The four parameter fields are untyped strings, so any numeric meaning they carry has to
        ''' be converted wherever they are read.
        ''' </summary>
        Dim PARA1 As String                 ' D0040:ﾊﾟﾗﾒｰﾀ1
        Dim PARA2 As String                 ' D0050:ﾊﾟﾗﾒｰﾀ2
        Dim PARA3 As String                 ' D0060:ﾊﾟﾗﾒｰﾀ3
        Dim PARA4 As String                 ' D0070:ﾊﾟﾗﾒｰﾀ4
    End Structure
    ''' <summary>
    ''' An array bound of 500 in VB gives 501 slots, indices 0 through 500, allocated when the
    ''' module is first used.
    ''' </summary>
    Public M_SYSF_TB(500) As M_SYSF_REC
    ''' <summary>
    ''' Has the same bound as M_SYSF_TB, so an element-by-element copy between the two fits index
    ''' for index. Assigning one array variable to the other would make both names refer to a single
    ''' array.
    ''' </summary>
    Public W_SYSF_TB(500) As M_SYSF_REC
    ''' <summary>
    ''' M_SYSF and W_SYSF are independent single records of the same layout, and copying one into
    ''' the other duplicates the field values.
    ''' </summary>
    Public M_SYSF As M_SYSF_REC
    Public W_SYSF As M_SYSF_REC
    ''' <summary>
    ''' A Short tops out at 32767, far above the 501 slots of W_SYSF_TB, so the count can cover the
    ''' whole table.
    ''' </summary>
    Public W_SYSF_CNT As Short
    '================================================================================
    ' パラメータ１．店舗：端末
    '================================================================================
    Public Structure M_TERM_REC
        ''' <summary>
        ''' The store number is the only numeric field in this layout, and the terminal attributes
        ''' after it are all strings.
        ''' </summary>
        Dim D0010 As Integer            ' D0010:店NO
        ''' <summary>
        ''' Held as a String, so an identifier such as 007 keeps its leading zeros, which an Integer
        ''' field would drop.
        ''' </summary>
        Dim D0020 As String             ' D0020:ターミナルID
        Dim D0030 As String             ' D0030:種類
        Dim D0040 As String             ' D0040:設置場所
        Dim D0050 As String             ' D0050:メモ１
        Dim D0060 As String             ' D0060:メモ２
        ''' <summary>
        ''' Kept in the layout even though its comment marks it unused, so record size and field
        ''' order stay aligned with the D-numbered columns.
        ''' </summary>
        Dim D0070 As String             ' D0070:IPアドレス：未使用
    End Structure
    ''' <summary>
    ''' The bound 5 gives six slots, indices 0 through 5.
    ''' </summary>
    Public M_TERM_TB(5) As M_TERM_REC   ' ５件
    Public M_TERM As M_TERM_REC
    ''' <summary>
    ''' The count is separate from the array, so the array's fixed length of six says nothing about
    ''' how many slots hold real rows.
    ''' </summary>
    Public M_TERM_CNT As Integer
    Public RS_M_TERM As ADODB.Recordset
    '================================================================================
    ' 社員
    '================================================================================
    Public Structure M_TANT_REC
        ''' <summary>
        ''' The staff code is numeric, while every other column in this layout is a String.
        ''' </summary>
        Dim D0010 As Integer                ' D0010:社員CD
        Dim D0020 As String                 ' D0020:社員名
        Dim D0025 As String                 ' D0024:分類１
        Dim D0030 As String                 ' D0030:企業CD
        Dim D0040 As String                 ' D0040:分類４
        Dim D0050 As String                 ' D0050:取扱品目
        Dim D0060 As String                 ' D0060:プリセットKEY
        ''' <summary>
        ''' The PIN is a String, so a value such as 0420 keeps its leading zero rather than
        ''' collapsing to 420.
        ''' </summary>
        Dim D0070 As String                 ' D0070:暗証番号
        Dim D0080 As String                 ' D0080:責任者
        Dim D0090 As String                 ' D0090:所属部署
        ''' <summary>
        ''' KENGEN and DELKBN have no column code in their comments, unlike the D-numbered fields
        ''' above them.
        ''' </summary>
        Dim KENGEN As String                ' 権限
        Dim DELKBN As String                ' 区分
    End Structure
    ''' <summary>
    ''' Integer count for a table whose array has no fixed size, so its range, up to 2147483647, is
    ''' not the limit on row numbers.
    ''' </summary>
    Public M_TANT_CNT As Integer
    Public RS_M_TANT As ADODB.Recordset
    ''' <summary>
    ''' Declared without a bound, so it is Nothing until a ReDim sizes it, and reading an element
    ''' before then throws a NullReferenceException.
    ''' </summary>
    Public M_TANT_TB() As M_TANT_REC
    Public M_TANT As M_TANT_REC
    ''' <summary>
    ''' A second staff record of the same layout, and assigning M_TANT to B_TANT or back copies all
    ''' twelve fields.
    ''' </summary>
    Public B_TANT As M_TANT_REC
    '================================================================================
    ' 取引先
    Public Structure M_TORI_REC
        ''' <summary>
        ''' Only the supplier code, the trade class D0035 and the order-days D0090 are numeric, and
        ''' the remaining terms are stored as strings.
        ''' </summary>
        Dim D0010 As Integer            ' D0010:取引先コード
        Dim D0020 As String             ' D0020:取引先名
        Dim D0030 As String             ' D0030:取引先カナ名
        Dim D0035 As Integer            ' D0035:取引区分
        Dim D0040 As String             ' D0040:締区分
        Dim D0050 As String             ' D0050:支払区分
        Dim D0060 As String             ' D0060:支払期間
        Dim D0070 As String             ' D0070:支払方法
        Dim D0080 As String             ' D0080:手数料負担区分
        ''' <summary>
        ''' An Integer day count, so text such as a blank cannot be stored here the way it could in
        ''' the String fields.
        ''' </summary>
        Dim D0090 As Integer            ' D0090:発注日数
        Dim D0100 As String             ' D0100:伝票区分
        Dim D0110 As String             ' D0110:消費税転嫁方式
        Dim D0120 As String             ' D0120:軽減税率
        Dim D0130 As String             ' D0130:値入率
        Dim D0140 As String             ' D0140:卸区分
    End Structure
    ''' <summary>
    ''' Unbounded array that stays Nothing until a ReDim gives it a size.
    ''' </summary>
    Public M_TORI_TB() As M_TORI_REC
    ''' <summary>
    ''' The count is a Short, so incrementing it past 32767 raises an OverflowException under VB's
    ''' default checked integer arithmetic, even though the dynamic array itself could be larger.
    ''' </summary>
    Public M_TORI_CNT As Short
    Public M_TORI As M_TORI_REC
    Public RS_M_TORI As ADODB.Recordset
    '================================================================================
    ' 年号
    '================================================================================
    Public Structure M_NEBI_REC
        ''' <summary>
        ''' The era code is a Short, while the year D0060, the set count D0070 and the use flag
        ''' D0080 are Integers.
        ''' </summary>
        Dim D0010 As Short              ' D0010:年号ＣＤ
        ''' <summary>
        ''' Start and end dates are Strings, so comparing them with string operators orders them
        ''' correctly only when both use the same fixed-width digit layout.
        ''' </summary>
        Dim D0020 As String             ' D0020:開始日
        Dim D0030 As String             ' D0030:終了日
        Dim D0040 As String             ' D0040:年号名称
        Dim D0050 As String             ' D0050:略称
        Dim D0060 As Integer            ' D0060:年度
        Dim D0070 As Integer            ' D0070:セット回数
        Dim D0080 As Integer            ' D0080:使用区分
    End Structure
    ''' <summary>
    ''' Bound 100 gives 101 slots, indices 0 to 100.
    ''' </summary>
    Public M_NEBI_TB(100) As M_NEBI_REC
    ''' <summary>
    ''' Count for M_NEBI_TB, kept separately from the array's fixed 101-slot length.
    ''' </summary>
    Public M_NEBI_CNT As Short
    Public M_NEBI As M_NEBI_REC
    Public RS_M_NEBI As ADODB.Recordset
    ' 集計用
    Public S_NEBI_TB(100) As M_NEBI_REC
    ''' <summary>
    ''' S_NEBI_TB and S_NEBI_CNT reuse the era layout as a second, independent table of the same
    ''' 101-slot size, and copying into it duplicates each record.
    ''' </summary>
    Public S_NEBI_CNT As Short
    ' KEY用
    Public Structure NEBI_MEISAI
        ''' <summary>
        ''' Button-definition layout: CODE and SIYO are Shorts, while DATA, IDAT and NKIN are
        ''' Integers.
        ''' </summary>
        Dim CODE As Short               ' コード
        Dim NAME As String              ' 名称
        Dim FLAG As String              ' 未使用フラグ
        Dim MAIS As String              ' 明細データ
        ''' <summary>
        ''' Integer, so a value written to the user key must fit between -2147483648 and 2147483647.
        ''' </summary>
        Dim DATA As Integer             ' ユーザーKEYに書込む内容
        Dim SIYO As Short               ' 1:使用
        Dim IDAT As Integer             ' ユーザーINDEX内容
        ''' <summary>
        ''' Per its comment it holds an era code, which is a Short in M_NEBI_REC.D0010, so any value
        ''' copied from there always fits this Integer.
        ''' </summary>
        Dim NKIN As Integer             ' 年号ファイルの年号コード
    End Structure
    ''' <summary>
    ''' User and system button tables share the NEBI_MEISAI layout and the 101-slot size, and each
    ''' has its own count below it.
    ''' </summary>
    Public TNEBKEY(100) As NEBI_MEISAI      ' ユーザー：ボタン定義
    Public TNEBKEY_CNT As Short             '    〃     定義済み件数
    ''' <summary>
    ''' Because both arrays have the same bound, a slot-for-slot copy between SNEBKEY and TNEBKEY
    ''' never runs past either end.
    ''' </summary>
    Public SNEBKEY(100) As NEBI_MEISAI      ' システム：ボタン定義
    Public SNEBKEY_CNT As Short             '    〃     定義済み件数
    '================================================================================
    ' 商品グループ
    '================================================================================
    Public Structure M_BGRP_REC
        ''' <summary>
        ''' The group code is a Short, so codes above 32767 cannot be stored in it.
        ''' </summary>
        Dim D0010 As Short             ' D0010:商品グループ１コード
        Dim D0020 As String            ' D0020:商品グループ１名称
    End Structure
    ' 　店所属のグループ１　（販売データのない商品が存在するので店所属のグループ１一覧として商品登録時に使用する）
    Public M_BGRP_TB(100) As M_BGRP_REC
    ''' <summary>
    ''' Single working record of the group layout, and assigning it into a table slot copies both
    ''' fields.
    ''' </summary>
    Public M_BGRP As M_BGRP_REC
    ''' <summary>
    ''' Count for M_BGRP_TB, whose 101 slots set the real upper limit.
    ''' </summary>
    Public M_BGRP_CNT As Short
    ''' <summary>
    ''' The recordset variable is Nothing until it is assigned an ADODB.Recordset.
    ''' </summary>
    Public RS_M_BGRP As ADODB.Recordset
    ' 　CHAIN所属のグループ１　（グループ別集計を行う場合に使用する）
    Public M_BGRP2_TB(100) As M_BGRP_REC
    ''' <summary>
    ''' M_BGRP_TB and M_BGRP2_TB share the record type and the 101-slot size, but each keeps its own
    ''' count, so filling one leaves the other's count unchanged.
    ''' </summary>
    Public M_BGRP2_CNT As Short
    '================================================================================
    ' 商品部門
    '================================================================================
    Public Structure M_BUMN_REC         ' 商品部門マスタ
        ''' <summary>
        ''' The codes and the tax fields D0070 to D0100, D0150 and D0160 are Integers, while names,
        ''' contact details, extended tax classes and supplier fields are Strings.
        ''' </summary>
        Dim D0010 As Integer            ' D0010:商品部門コード
        Dim D0020 As Integer            ' D0020:グループコード
        Dim D0030 As String             ' D0030:商品部門名称
        Dim D0035 As String             ' D0035:商品部門カナ名称
        Dim D0040 As String             ' D0040:商品部門ＴEL
        Dim D0050 As String             ' D0050:商品部門ＦＡＸ
        Dim D0060 As String             ' D0060:商品部門メモ
        Dim D0070 As Integer            ' D0070:税区分コード１：商品部門マスタ
        Dim D0080 As Integer            ' D0080:増税区分コード１：商品部門マスタ
        ''' <summary>
        ''' The start and effective year-month are whole numbers, which keeps them comparable with
        ''' ordinary integer operators.
        ''' </summary>
        Dim D0090 As Integer            ' D0090:増税一括開始年月
        Dim D0100 As Integer            ' D0100:増税一括実施年月
        Dim D0110 As String             ' D0110:拡張税区分１
        Dim D0120 As String             ' D0120:拡張税区分２
        Dim D0130 As String             ' D0130:拡張税区分３
        Dim D0140 As String             ' D0140:拡張税区分４
        ''' <summary>
        ''' An Integer rate can hold only whole values, so a fractional rate would need scaling to
        ''' be stored here.
        ''' </summary>
        Dim D0150 As Integer            ' D0150:税率
        Dim D0160 As Integer            ' D0160:税額計算区分
        Dim D0170 As String             ' D0170:本部部門名
        ''' <summary>
        ''' The supplier code is a String here, while M_TORI_REC.D0010 is an Integer, so moving a
        ''' code between them needs a conversion.
        ''' </summary>
        Dim D0180 As String             ' D0180:取引先CD
        Dim D0190 As String             ' D0190:取引先名
        Dim D0200 As String             ' D0200:店所属
        ''' <summary>
        ''' KENSU through KAKKU carry no column code in their comments, unlike the D-numbered fields
        ''' above them.
        ''' </summary>
        Dim KENSU As Integer            ' 在庫項目数
        ''' <summary>
        ''' Integer sort index kept on the record itself, so a reordered copy of the table still
        ''' carries each entry's index value.
        ''' </summary>
        Dim IDX2 As Integer             ' ソートインデックス
        Dim ZAIKO As Integer            ' 在庫
        Dim SURYO As Integer            ' 上得意部門数量
        Dim KAKKU As Integer            ' 上得意部門数量
    End Structure
    ' 　店所属の商品部門マスタ（販売データのない商品が存在するので店所属の商品部門マスタとして商品登録時に使用する）
    Public M_BUMN_TB() As M_BUMN_REC
    ''' <summary>
    ''' A Short count for the dynamic M_BUMN_TB, so counting past 32767 overflows.
    ''' </summary>
    Public M_BUMN_CNT As Short
    Public M_BUMN As M_BUMN_REC
    ''' <summary>
    ''' M_BUMN and W_BUMN are separate single records, so editing one leaves the other unchanged
    ''' until an assignment copies it over.
    ''' </summary>
    Public W_BUMN As M_BUMN_REC
    Public RS_M_BUMN As ADODB.Recordset
    ''' <summary>
    ''' Second dynamic department table with its own Short count, Nothing until a ReDim sizes it.
    ''' </summary>
    Public M_BUMN_OTC_TB() As M_BUMN_REC
    Public M_BUMN_OTC_CNT As Short
    ''' <summary>
    ''' Unlike M_BUMN_TB, this department table has a fixed bound giving 101 slots from the start.
    ''' </summary>
    Public M_BUMN2_TB(100) As M_BUMN_REC
    ''' <summary>
    ''' Count for M_BUMN2_TB, kept apart from M_BUMN_CNT.
    ''' </summary>
    Public M_BUMN2_CNT As Short
    '================================================================================
    ' 上得意部門マスタ
    Public Structure M_BUMP_REC
        ''' <summary>
        ''' Only the department code is numeric, and the flag D0110 and the following fields are
        ''' Strings.
        ''' </summary>
        Dim D0010 As Integer            ' D0010:部門コード
        Dim D0020 As String             ' D0020:部門名称
        Dim D0030 As String             ' D0030:部門カナ
        Dim D0110 As String             ' D0110:軽減税率使用可否
        Dim D0120 As String             ' D0120:。
        Dim D0130 As String             ' D0130:。
        Dim D0140 As String             ' D0140:。
    End Structure
    ' 　店所属の上得意部門マスタ（販売データのない商品が存在するので店所属の上得意部門マスタとして商品登録時に使用する）
    Public M_BUMP_TB() As M_BUMP_REC
    ''' <summary>
    ''' A Short count paired with the dynamic M_BUMP_TB.
    ''' </summary>
    Public M_BUMP_CNT As Short
    Public M_BUMP As M_BUMP_REC
    ''' <summary>
    ''' The recordset variable remains Nothing until assigned.
    ''' </summary>
    Public RS_M_BUMP As ADODB.Recordset
    '================================================================================
    ' 部門分類
    '================================================================================
    Public Structure M_BSKB_REC         '　店所属の部門分類マスタ（販売データのない商品が存在するので店所属の部門分類マスタとして商品登録時に使用する）
        ''' <summary>
        ''' Two-field layout: an Integer code and a String name.
        ''' </summary>
        Dim D0010 As Integer            ' D0010:部門分類コード
        Dim D0020 As String             ' D0020:部門分類名称
    End Structure
    Public M_BSKB_TB() As M_BSKB_REC
    ''' <summary>
    ''' Integer count, unlike the Short counts used by several other tables here.
    ''' </summary>
    Public M_BSKB_CNT As Integer
    Public M_BSKB As M_BSKB_REC
    Public RS_M_BSKB As ADODB.Recordset
    '================================================================================
    ' 部門分類の種類
    '================================================================================
    Public Structure M_BRUI_REC
        ''' <summary>
        ''' Same two-field shape as M_BSKB_REC but a distinct type, so records of one cannot be
        ''' assigned directly to the other.
        ''' </summary>
        Dim D0010 As Integer            ' D0010:部門分類コード
        Dim D0020 As String             ' D0020:部門分類名称
    End Structure
    Public M_BRUI_TB() As M_BRUI_REC
    Public M_BRUI_CNT As Integer
    Public M_BRUI As M_BRUI_REC
    Public RS_M_BRUI As ADODB.Recordset
    '================================================================================
    ' 部門種別２
    '================================================================================
    Public Structure M_BRU2_REC
        ''' <summary>
        ''' Carries the parent class code D0010 alongside its own code D0020, so each row records
        ''' which class it sits under.
        ''' </summary>
        Dim D0010 As Integer            ' D0010:部門分類コード
        Dim D0020 As Integer            ' D0020:部門種別コード２
        Dim D0030 As String             ' D0030:部門種別名称２
    End Structure
    Public M_BRU2_TB() As M_BRU2_REC
    Public M_BRU2_CNT As Integer
    Public M_BRU2 As M_BRU2_REC
    Public RS_M_BRU2 As ADODB.Recordset
    '================================================================================
    ' 部門種別３
    '================================================================================
    Public Structure M_BRU3_REC
        ''' <summary>
        ''' Repeats both parent codes D0010 and D0020 next to its own code D0030, so a row on its
        ''' own holds its full three-level path.
        ''' </summary>
        Dim D0010 As Integer            ' D0010:部門分類コード
        Dim D0020 As Integer            ' D0020:部門種別コード２
        Dim D0030 As Integer            ' D0030:部門種別コード３
        Dim D0040 As String             ' D0040:部門種別名称３
    End Structure
    Public M_BRU3_TB() As M_BRU3_REC
    ''' <summary>
    ''' Integer count for the dynamic M_BRU3_TB.
    ''' </summary>
    Public M_BRU3_CNT As Integer
    Public M_BRU3 As M_BRU3_REC
    Public RS_M_BRU3 As ADODB.Recordset
    '================================================================================
    ' 商品マスタ
    '================================================================================
    Public RS_M_ITEM As ADODB.Recordset
    ''' <summary>
    ''' The item layout mixes column fields D0010 to D0260, store-level fields from SURYO to DELKB,
    ''' and default price fields beginning BAIHEN_.
    ''' </summary>
    Public Structure M_ITEM_REC             ' DB書込み
        ''' <summary>
        ''' The barcode is a String because a 13-digit code such as 4900000000000 exceeds the
        ''' Integer maximum of 2147483647, and a String also keeps leading zeros.
        ''' </summary>
        Dim D0010 As String                 ' D0010:JANﾊﾞｰｺｰﾄﾞ
        Dim D0020 As String                 ' D0020:商品部門
        Dim D0030 As String                 ' D0030:商品名
        Dim D0040 As String                 ' D0040:商品名カナ
        ''' <summary>
        ''' In VB.NET Long is 64-bit, wider than the Integer codes used for department fields
        ''' elsewhere.
        ''' </summary>
        Dim D0050 As Long                   ' D0050:部門分類
        ''' <summary>
        ''' The unit price is a Double, while the cost D0240 is a Long, so arithmetic mixing them is
        ''' carried out in Double.
        ''' </summary>
        Dim D0060 As Double                 ' D0060:売単価
        Dim D0070 As Integer                ' D0070:対象区分
        Dim D0075 As Integer                ' D0075:相場区分
        Dim D0076 As Integer                ' D0076:相場単位
        Dim D0078 As Integer                ' D0078:作成区分
        Dim D0080 As String                 ' D0080:確認コード
        Dim D0090 As String                 ' D0090:個数管理区分
        Dim D0100 As String                 ' D0100:規格統一区分
        Dim D0110 As String                 ' D0110:分類フラグ
        Dim D0120 As String                 ' D0120:拡張フラグ１
        Dim D0130 As String                 ' D0130:拡張フラグ２
        Dim D0140 As String                 ' D0140:拡張フラグ３
        Dim D0150 As String                 ' D0150:上得意税込区分
        ''' <summary>
        ''' Its comment gives the code values, and being a String, it compares against text rather
        ''' than numbers.
        ''' </summary>
        Dim D0160 As String                 ' D0160:軽減税率   0=標準税率 1=軽減税率
        Dim D0170 As String                 ' D0170:。
        Dim D0180 As String                 ' D0180:。
        Dim D0190 As String                 ' D0190:。
        Dim D0200 As String                 ' D0200:。
        Dim D0210 As String                 ' D0210:取引先CD
        Dim D0220 As String                 ' D0220:仕入単位
        Dim D0230 As String                 ' D0230:仕入入数
        ''' <summary>
        ''' Copying a Double such as BAIHEN_GENKA into this Long rounds to the nearest even whole
        ''' number under VB conversion, so 2.5 becomes 2 and 3.5 becomes 4.
        ''' </summary>
        Dim D0240 As Long                   ' D0240:原価
        Dim D0250 As Integer                ' D0250:.
        Dim D0260 As String                 ' D0260:区分
        ' 　商品－店テーブル(PC,マスタメンテより)
        Dim SURYO As Integer                ' 数量
        ''' <summary>
        ''' BAISU and BAIKA are Integers, while the item's own price D0060 is a Double, so
        ''' fractional prices lose their fraction when stored here.
        ''' </summary>
        Dim BAISU As Integer                ' 上得意部門素単価
        Dim BAIKA As Integer                ' 上得意部門単価
        Dim ZEIKB As String                 ' 税区分
        ''' <summary>
        ''' The tax rate is a String here but an Integer TAXRT in SYOHIN_REC, so moving it between
        ''' the two converts it, and non-numeric text would fail to convert.
        ''' </summary>
        Dim TAXRT As String                 ' 軽減税率
        Dim DELKB As String                 ' 削除区分
        '// デフォルト値(M_SHIN参照.日付・値段)
        Dim BAIHEN_HDATE As String          ' 変更日
        ''' <summary>
        ''' BAIHEN_BAIKA, BAIHEN_TEIKA and BAIHEN_GENKA are typed Integer, Long and Double in turn,
        ''' so each accepts a different range.
        ''' </summary>
        Dim BAIHEN_BAIKA As Integer         ' 係数
        Dim BAIHEN_TEIKA As Long            ' 定価
        Dim BAIHEN_GENKA As Double          ' 原価
    End Structure
    ''' <summary>
    ''' A Short count easily covers the 4001 slots of M_ITEM_TB.
    ''' </summary>
    Public M_ITEM_CNT As Short
    ''' <summary>
    ''' Bound 4000 gives 4001 slots, indices 0 to 4000.
    ''' </summary>
    Public M_ITEM_TB(4000) As M_ITEM_REC
    Public M_ITEM As M_ITEM_REC
    ''' <summary>
    ''' Single shared error text, so a later assignment replaces whatever message was stored before.
    ''' </summary>
    Public M_ITEM_ERR As String
    Public W_ITEM As M_ITEM_REC
    ''' <summary>
    ''' Unlike the fixed M_ITEM_TB, this work table has no bound and is Nothing until a ReDim sizes
    ''' it.
    ''' </summary>
    Public W_ITEM_TB() As M_ITEM_REC
    ''' <summary>
    ''' A Short count limits W_ITEM_TB to counting at most 32767 rows before overflow.
    ''' </summary>
    Public W_ITEM_CNT As Short
    ''' <summary>
    ''' The equipment recordset is declared here, ahead of the equipment section heading, and is
    ''' Nothing until assigned.
    ''' </summary>
    Public RS_M_KIK1 As ADODB.Recordset
    '================================================================================
    ' 機器マスタ
    '================================================================================
    Public Structure M_KIK1_REC             ' DB書込み
        Dim D0010 As String                 ' D0010:機器名
        Dim D0020 As String                 ' D0020:メーカー
        Dim D0030 As String                 ' D0030:型式
        Dim D0040 As String                 ' D0040:機種種別
        Dim D0050 As String                 ' D0050:インタフェース
        Dim D0060 As Integer                ' D0060:台数
        Dim D0070 As String                 ' D0070:設置場所
        ''' <summary>
        ''' An Integer item count stored per device.
        ''' </summary>
        Dim D0080 As Integer                ' D0080:項目数
    End Structure
    Public M_KIK1_CNT As Integer
    ''' <summary>
    ''' Bound 100 gives 101 device slots.
    ''' </summary>
    Public M_KIK1_TB(100) As M_KIK1_REC
    Public M_KIK1 As M_KIK1_REC
    Public RS_M_KIK2 As ADODB.Recordset
    ''' <summary>
    ''' Its D0010 carries the same device-name label as M_KIK1_REC.D0010, both Strings, so rows of
    ''' the two layouts can be compared by equal names.
    ''' </summary>
    Public Structure M_KIK2_REC             ' DB書込み
        Dim D0010 As String                 ' D0010:機器名
        Dim D0015 As String                 ' D0015:機器項目コード
        Dim D0020 As String                 ' D0020:項目名
        Dim D0030 As String                 ' D0030:項目名（カナ）
        Dim D0040 As String                 ' D0040:備考
        Dim D0050 As Integer                ' D0050:数量
        ''' <summary>
        ''' The list price is a Double, while BAIKA below is an Integer, so copying the price into
        ''' BAIKA rounds away any fraction.
        ''' </summary>
        Dim D0060 As Double                 ' D0060:定価
        Dim D0070 As String                 ' D0070:更新日
        Dim SNAME As String                 ' 商品名（略称）
        Dim BAIKA As Integer                ' 売単価
    End Structure
    Public M_KIK2_CNT As Integer
    ''' <summary>
    ''' Bound 2000 gives 2001 item slots, twenty times the device table's size.
    ''' </summary>
    Public M_KIK2_TB(2000) As M_KIK2_REC
    Public M_KIK2 As M_KIK2_REC
    '================================================================================
    ' ミックスマスタ
    '================================================================================
    Public RS_M_MIX1 As ADODB.Recordset
    ''' <summary>
    ''' Thirteen fields, of which only D0010 and D0020 are labelled, and the MIX_MATCH_REC comments
    ''' tie D0010, D0030 and D0120 to name, unit price and number.
    ''' </summary>
    Public Structure M_MIX1_REC
        Dim D0010 As String             ' D0010:商品名
        Dim D0020 As String             ' D0020:商品名２
        Dim D0030 As String
        Dim D0040 As Integer
        Dim D0050 As Integer
        Dim D0060 As Integer
        Dim D0070 As Integer
        Dim D0080 As String
        Dim D0090 As String
        Dim D0100 As Short
        Dim D0110 As Short
        ''' <summary>
        ''' D0120 is an Integer, while MIX_MATCH_REC.MIXNO is a Short, so copying a number above
        ''' 32767 into MIXNO overflows.
        ''' </summary>
        Dim D0120 As Integer
        Dim D0130 As String
    End Structure
    Public M_MIX1_CNT As Integer
    ''' <summary>
    ''' Bound 100 gives 101 mix slots.
    ''' </summary>
    Public M_MIX1_TB(100) As M_MIX1_REC
    Public M_MIX1 As M_MIX1_REC
    '................................................................................
    ' 号数対コード対照
    Public MIX_MATCH_CNT As Short
    ''' <summary>
    ''' Each field's comment names the M_MIX1_REC column it mirrors, but the types differ: MIXNB is
    ''' an Integer while D0030 is a String, so a non-numeric D0030 fails to convert.
    ''' </summary>
    Public Structure MIX_MATCH_REC
        Dim MIXNO As Short          ' D0120:号数CD
        Dim MIXNM As String         ' D0010:商品名
        Dim MIXNB As Integer        ' D0030:販売単価
    End Structure
    ''' <summary>
    ''' Bound 200 gives 201 slots, twice the size of M_MIX1_TB.
    ''' </summary>
    Public MIX_MATCH_TB(200) As MIX_MATCH_REC
    '................................................................................
    ' 販売登録データ検索後ファイル
    Public Structure SYOHIN_REC
        ''' <summary>
        ''' A single flat item view. TAXRT, BAIKA and GENKA are Integers, and every other field is a
        ''' String.
        ''' </summary>
        Dim JANCD As String
        Dim BUMON As String
        Dim SNAME As String
        Dim SKANA As String
        Dim TAXKB As String
        Dim TAXRT As Integer
        Dim FFLAG As String
        Dim BAIKA As Integer
        Dim GENKA As Integer
        Dim TANKB As String
        Dim KIKCD As String
        ''' <summary>
        ''' MIXNO is a String here but a Short in MIX_MATCH_REC, so matching the two requires a
        ''' conversion.
        ''' </summary>
        Dim MIXNO As String
        Dim SETSU As String
    End Structure
    ''' <summary>
    ''' One shared record, so each assignment overwrites the previous item view in full.
    ''' </summary>
    Public SYOHIN As SYOHIN_REC
    ''' <summary>
    ''' The single error text kept alongside SYOHIN.
    ''' </summary>
    Public SYOHIN_ERRMSG As String
    '................................................................................
    ' ミックスマスタ：ミックス構成品目
    '................................................................................
    Public RS_M_MIX2 As ADODB.Recordset
    ''' <summary>
    ''' All four column fields are Strings, while SNAME and BAIKA hold a short name and an Integer
    ''' price.
    ''' </summary>
    Public Structure M_MIX2_REC
        Dim D0010 As String
        Dim D0020 As String
        Dim D0030 As String
        Dim D0040 As String
        Dim SNAME As String             ' 商品名（略称）
        Dim BAIKA As Integer            ' 売単価
    End Structure
    Public M_MIX2_CNT As Integer
    ''' <summary>
    ''' Bound 2000 gives 2001 component slots.
    ''' </summary>
    Public M_MIX2_TB(2000) As M_MIX2_REC
    Public M_MIX2 As M_MIX2_REC
    '................................................................................
    ' マジックメンテマスタ
    '................................................................................
    Public Structure M_MENT_REC
        ''' <summary>
        ''' The change date is a Long, while the start and end dates SDATE and EDATE are Strings, so
        ''' the two kinds of date cannot be compared directly.
        ''' </summary>
        Dim HDATE As Long               ' D0010:変更日
        Dim HKUBN As String             ' D0020:変更区分
        Dim MKUBN As String             ' D0030:目次区分
        Dim MCODE As Long               ' D0040:目次ナンバー
        Dim MNAME As String             ' D0050:変更項目(目次名称)
        ''' <summary>
        ''' Despite the field name, its comment maps it to the remarks column, and it is a String.
        ''' </summary>
        Dim BAIKA As String             ' D0060:備考
        Dim SDATE As String             ' D0070:開始日(短縮日付)
        Dim EDATE As String             ' D0080:終了日(短縮日付)
    End Structure
    Public M_MENT_CNT As Integer
    ''' <summary>
    ''' This section declares no ADODB.Recordset, unlike most others, and its table has a bound
    ''' giving 101 slots.
    ''' </summary>
    Public M_MENT_TB(100) As M_MENT_REC
    '================================================================================
    ' 理由
    '================================================================================
    Public RS_M_RIYU As ADODB.Recordset
    ''' <summary>
    ''' The key fields lead the layout, and apart from the class code D0020 and the display order
    ''' D0120, every field is a String.
    ''' </summary>
    Public Structure M_RIYU_REC
        ' KEY
        Dim D0010 As String             ' D0010:取引先CD
        Dim D0020 As Integer            ' D0020:区分
        Dim D0030 As String             ' D0030:理由コード
        Dim D0040 As String             ' D0040:項目名
        Dim D0050 As String             ' D0050:項目名（短）
        Dim D0060 As String             ' D0060:項目名（カナ）
        Dim D0070 As String             ' D0070:項目名（カナ）
        Dim D0080 As String             ' D0080:備考
        Dim D0090 As String             ' D0090:備考
        Dim D0100 As String             ' D0100:項目名（短縮）
        Dim D0110 As String             ' D0110:削除区分
        ''' <summary>
        ''' An Integer display order, so values sort numerically rather than as text, for example 2
        ''' before 10.
        ''' </summary>
        Dim D0120 As Integer            ' D0120:表示順
        Dim D0130 As String             ' D0130:非推奨
    End Structure
    Public M_RIYU_CNT As Short
    ''' <summary>
    ''' Bound 1 gives two slots, 0 and 1, and a VB.NET array declared this way can still be resized
    ''' with ReDim.
    ''' </summary>
    Public M_RIYU_TB(1) As M_RIYU_REC
    Public M_RIYU As M_RIYU_REC
    '================================================================================
    ' 返品
    '================================================================================
    Public RS_M_RTEK As ADODB.Recordset
    ''' <summary>
    ''' The three key fields are the String D0010 and the Integers D0020 and D0030, followed by the
    ''' memo text D0040.
    ''' </summary>
    Public Structure M_RTEK_REC
        ' KEY
        Dim D0010 As String                 ' D0010:取引先CD
        Dim D0020 As Integer                ' D0020:
        Dim D0030 As Integer                ' D0030:重み
        ' KEY is End
        Dim D0040 As String                 ' D0040:返品摘要
    End Structure
    Public M_RTEK_CNT As Short
    ''' <summary>
    ''' Bound 1 gives two slots, and ReDim can resize it.
    ''' </summary>
    Public M_RTEK_TB(1) As M_RTEK_REC
    Public M_RTEK As M_RTEK_REC
    '================================================================================
    ' プリセットマスタ
    '================================================================================
    Public RS_M_PSET As ADODB.Recordset
    ''' <summary>
    ''' Declared above its Structure, which VB allows because type declarations within a module are
    ''' resolved regardless of order.
    ''' </summary>
    Public M_PSET As M_PSET_REC
    ''' <summary>
    ''' Position is given by three Shorts for page, row and column, followed by three name variants,
    ''' a barcode, a class and an Integer price.
    ''' </summary>
    Public Structure M_PSET_REC         ' KEY
        Dim D0010 As Short              ' D0010:ページ
        Dim D0020 As Short              ' D0020:段
        Dim D0030 As Short              ' D0030:列
        Dim D0040 As String             ' D0040:名称(A)
        Dim D0050 As String             ' D0050:名称(S)
        Dim D0060 As String             ' D0060:名称(A+S)
        Dim D0070 As String             ' D0070:ＪＡＮｺｰﾄﾞ
        Dim D0080 As String             ' D0080:弁別区分
        Dim TANKA As Integer            ' 単価
    End Structure
    Public M_PSET_CNT As Short          '
    ''' <summary>
    ''' A two-dimensional table with bounds 12 and 40, giving 13 by 41, or 533 slots.
    ''' </summary>
    Public M_PSET_TB(12, 40) As M_PSET_REC
    '
    Public M_PSET2_CNT As Short         ' SYSREAD.INIの有効データ件数
    ''' <summary>
    ''' Unbounded, so it is Nothing until a ReDim sizes it, and M_PSET2_CNT counts its valid
    ''' entries.
    ''' </summary>
    Public M_PSET2_TB() As M_PSET_REC   ' SYSREAD.INIの項目：生データ
    '
    Public M_PTAB_PAGE As Short
    ''' <summary>
    ''' M_PTAB_SEL and M_PTAB_SEL2 are separate Shorts, each defaulting to 0 until assigned.
    ''' </summary>
    Public M_PTAB_SEL As Short          ' 選択されたTABのＮＯ(POS2)
    Public M_PTAB_SEL2 As Short         ' 選択されたTABのNO(POS3)
    ''' <summary>
    ''' Shared selection state that holds a single row value at a time.
    ''' </summary>
    Public M_PKEY_SEL As Short          ' 選択された行(D0020)
    ''' <summary>
    ''' Four shared Strings carry key-assignment values by name, so any code in the project can set
    ''' or read them.
    ''' </summary>
    Public frm81MNT_キー割付_KUBUN As String
    Public frm81MNT_キー割付_COLOR As String
    Public frm81MNT_キー割付_MOJI As String
    Public frm81MNT_キー割付_RET As String
    ''' <summary>
    ''' Each of the three tables has bound 40, giving 41 slots, the same length as M_PSET_TB's
    ''' second dimension.
    ''' </summary>
    Public M_PSET90_TB(40) As M_PSET_REC
    Public M_PSET91_TB(40) As M_PSET_REC
    Public M_PSET92_TB(40) As M_PSET_REC
    '================================================================================
    ' 共通メッセージマスタ
    '================================================================================
    Public RS_M_CMSG As ADODB.Recordset
    ''' <summary>
    ''' The fields form three groups, D0030 to D0033, D0040 to D0043 and D0050 to D0052, each
    ''' indexed from [0] in its comments, followed by the line start, end and spacing fields.
    ''' </summary>
    Public Structure M_CMSG_REC
        Dim D0010 As String                 ' D0010:区分
        Dim D0020 As Integer                ' D0020:行番号
        Dim D0030 As String                 ' D0030:[0] 文字数
        Dim D0031 As String                 ' 　　　[1]
        Dim D0032 As String                 ' 　　　[2]
        Dim D0033 As String                 ' 　　　[3] 文字位置
        Dim D0040 As String                 ' D0040:[0]文字数
        Dim D0041 As String                 ' 　　　[1]
        Dim D0042 As String                 ' 　　　[2]
        Dim D0043 As String                 ' 　　　[3] 文字位置
        Dim D0050 As String                 ' D0050:[0]文字数
        Dim D0051 As String                 ' 　　　[1]文字列
        ''' <summary>
        ''' The print class is the only Integer among the message fields.
        ''' </summary>
        Dim D0052 As Integer                ' 　　　[2]印字区分
        Dim D0060 As String                 ' D0060:未使用
        Dim D0061 As String                 ' D0061:未使用
        Dim D0070 As String                 ' D0070:[0]行開始文字
        Dim D0080 As String                 ' D0080:[1]行終了文字
        Dim D0090 As String                 ' D0090:[2]行間隔
    End Structure
    Public M_CMSG_CNT As Short
    ''' <summary>
    ''' Bound 1 gives two slots.
    ''' </summary>
    Public M_CMSG_TB(1) As M_CMSG_REC
    Public M_CMSG As M_CMSG_REC
    '================================================================================
    '   SET名称マスタ
    ' 　現在はプリセット文字＝設定名と同一にして使用している
    '================================================================================
    Public RS_M_SSET As ADODB.Recordset
    ''' <summary>
    ''' Fields D0010 to D0150 follow column codes, with three code and price pairs for PLU items.
    ''' S1000 onward and the last few fields carry no column code.
    ''' </summary>
    Public Structure M_SSET_REC
        Dim D0010 As Integer            ' D0010:S_SET_CD
        Dim D0020 As String             ' D0020:POS表示ページNo
        Dim D0030 As String             ' D0030:s_name
        Dim D0040 As String             ' D0040:未定義
        Dim D0050 As String             ' D0050:未定義
        Dim D0060 As String             ' D0060:未定義
        Dim D0070 As String             ' D0070:未定義
        Dim D0080 As String             ' D0080:未定義
        Dim D0090 As String             ' D0090:未定義
        Dim D0100 As String             ' D0100:PLU-1商品コード
        ''' <summary>
        ''' Unit prices are Strings, so they need converting before any arithmetic.
        ''' </summary>
        Dim D0110 As String             ' D0110:PLU-1商品単価
        Dim D0120 As String             ' D0120:PLU-2商品コード
        Dim D0130 As String             ' D0130:PLU-2商品単価
        Dim D0140 As String             ' D0140:PLU-3商品コード
        Dim D0150 As String             ' D0150:PLU-3商品単価
        Dim S1000 As String             ' 店名
        Dim S1010 As Integer            ' 　　　終了段
        Dim S1020 As Integer            ' 　　　終了列
        Dim S1030 As Integer
        Dim S1040 As Integer
        Dim S1050 As String
        Dim S1060 As String
        Dim NINZU As Integer
        ''' <summary>
        ''' A String flag whose comment gives the value '1', so it is compared as text.
        ''' </summary>
        Dim SIME As String              ' 　　　'1'=締め状態表示
        Dim KENSU As Integer
        Dim SELKBN As String            ' パレット選択区分
    End Structure
    Public M_SSET_CNT As Integer
    ''' <summary>
    ''' Both M_SSET_TB and M_SSET_TB2 are dynamic, each with its own Integer count, and are Nothing
    ''' until sized.
    ''' </summary>
    Public M_SSET_TB() As M_SSET_REC
    Public M_SSET As M_SSET_REC
    '................................................................................
    Public M_SSET_CNT2 As Integer
    Public M_SSET_TB2() As M_SSET_REC
    ''' <summary>
    ''' A separate single record of the set layout, and assigning it copies every field.
    ''' </summary>
    Public KAKE_SSET As M_SSET_REC
    '................................................................................
    Public RS_M_SIRE As ADODB.Recordset
    Public Structure M_SIRE_REC
        ''' <summary>
        ''' Every field except the name is an Integer, including codes, discount amount, discount
        ''' rate and point rate.
        ''' </summary>
        Dim D0010 As Integer            ' D0010:仕入先コード
        Dim D0020 As String             ' D0020:仕入先名
        Dim D0030 As Integer            ' D0030:仕入先本社
        Dim D0031 As Integer            ' D0031:親コード
        Dim D0032 As Integer            ' D0032:.
        Dim D0040 As Integer            ' D0040:出精値引き金額
        ''' <summary>
        ''' Integer rates hold only whole numbers.
        ''' </summary>
        Dim D0041 As Integer            ' D0041:出精値引き率
        Dim D0042 As Integer            ' D0042:ポイント率
    End Structure
    Public M_SIRE_CNT As Short
    ''' <summary>
    ''' Dynamic supplier table paired with the Short count M_SIRE_CNT.
    ''' </summary>
    Public M_SIRE_TB() As M_SIRE_REC
    Public M_SIRE As M_SIRE_REC
    '................................................................................
    Public RS_M_SIRP As ADODB.Recordset
    Public Structure M_SIRP_REC
        ''' <summary>
        ''' An Integer number, a name, and four String memo or undefined fields.
        ''' </summary>
        Dim D0010 As Integer            ' D0010:No
        Dim D0020 As String             ' D0020:名称
        Dim D0110 As String             ' D0110:メモ１
        Dim D0120 As String             ' D0120:未定義
        Dim D0130 As String             ' D0130:未定義
        Dim D0140 As String             ' D0140:未定義
    End Structure
    Public M_SIRP_CNT As Short
    ''' <summary>
    ''' Dynamic table that is Nothing until a ReDim sizes it.
    ''' </summary>
    Public M_SIRP_TB() As M_SIRP_REC
    Public M_SIRP As M_SIRP_REC
    '................................................................................
    Public RS_M_TENP As ADODB.Recordset
    Public Structure M_TENP_REC
        ''' <summary>
        ''' An Integer store number, with the name and the undefined fields as Strings.
        ''' </summary>
        Dim D0010 As Integer            ' D0010:店Ｎｏ
        Dim D0020 As String             ' D0020:店名
        Dim D0030 As String             ' D0030:未定義
        Dim D0040 As String             ' D0040:未定義
        Dim D0050 As String             ' D0050:未定義
    End Structure
    Public M_TENP_CNT As Short
    ''' <summary>
    ''' M_TENP_TB and W_TENP_TB are separate dynamic arrays with separate Short counts, so sizing
    ''' one leaves the other unchanged.
    ''' </summary>
    Public M_TENP_TB() As M_TENP_REC
    Public W_TENP_CNT As Short
    Public W_TENP_TB() As M_TENP_REC
    Public M_TENP As M_TENP_REC
    '================================================================================
    ' 請求書マスタ
    '================================================================================
    Public RS_M_SWAK As ADODB.Recordset
    ''' <summary>
    ''' The first six fields are Shorts for item code, row, column, width, type and per-line count,
    ''' and the data names after them are Strings.
    ''' </summary>
    Public Structure M_SWAK_REC
        Dim D0010 As Short              ' D0010:項目コード（MAPリード用）
        Dim D0020 As Short              ' D0020:表示段
        Dim D0030 As Short              ' D0030:表示列
        Dim D0040 As Short              ' D0040:項目桁数　
        Dim D0050 As Short              ' D0050:項目種別
        Dim D0060 As Short              ' D0060:縦方向１行の数
        Dim D0070 As String             ' D0070:データ項目名１
        Dim D0080 As String             ' D0080:データ項目名２
        Dim D0090 As String             ' D0090:データ項目名３
        Dim D0095 As String             ' D0095:データ項目名４
        Dim D0100 As String             ' D0100:
        Dim D0105 As String             ' D0105:
        Dim D0110 As String             ' D0110:
        Dim D0115 As String             ' D0115:
        Dim D0120 As String             ' D0120:
        Dim D0125 As String             ' D0125:
        Dim D0130 As String             ' D0130:
        Dim D0140 As String             ' D0140:
        Dim D0150 As String             ' D0150:
        Dim D0160 As String             ' D0160:
        Dim KNAME As String             ' 項目名（MAPリード用）
        ''' <summary>
        ''' TNAME and BNAME both carry the concatenated-name comment, but they are distinct fields
        ''' and can hold different text.
        ''' </summary>
        Dim TNAME As String             ' 項目名（項目名１+項目名２+項目名３）
        Dim BNAME As String             ' 項目名（項目名１+項目名２+項目名３）
        ''' <summary>
        ''' An Integer index into the map items.
        ''' </summary>
        Dim IDX1 As Integer             ' MAP項目インデックス
        ''' <summary>
        ''' An Integer flag rather than a Boolean, so it can hold values other than 0 and 1.
        ''' </summary>
        Dim SETON As Integer            ' 有効項目フラグ
    End Structure
    Public M_SWAK_CNT As Short
    ''' <summary>
    ''' Bound 500 gives 501 slots.
    ''' </summary>
    Public M_SWAK_TB(500) As M_SWAK_REC
    Public M_SWAK As M_SWAK_REC
    '================================================================================
    ' ユーザー設定マスタ
    '================================================================================
    Public RS_M_USST As ADODB.Recordset
    ''' <summary>
    ''' Every field is a String, and the key is formed from D0010 and D0021.
    ''' </summary>
    Public Structure M_USST_REC             ' KEY=D0010, D0021
        Dim D0010 As String             ' D0010:フォルダ名
        Dim D0020 As String             ' D0020:キー項目名
        Dim D0021 As String             ' D0021:キー項目名
        Dim D0030 As String             ' D0030:設定項目名
        Dim D0040 As String             ' D0040:設定項目名
        Dim D0050 As String             ' D0050:設定項目名
        Dim D0910 As String             ' D0910:選択区分/有効区分
        Dim D0911 As String             ' D0911:備考コメント
        Dim D0920 As String             ' D0920:必須項目
        Dim D0921 As String             ' D0921:未定義順
        Dim SELKB As String             ' SELECT区分
    End Structure
    ''' <summary>
    ''' M_USST_CNT and M_USST_SEL_CNT count the two arrays independently.
    ''' </summary>
    Public M_USST_CNT As Short
    Public M_USST_TB() As M_USST_REC    ' 未並び変えの全データ
    Public M_USST_SEL_CNT As Short
    Public M_USST_SEL_TB() As M_USST_REC    ' SELKBの並び変え後

    '================================================================================
    '   店別商品グループマスタ
    '================================================================================
    Public RS_DM_BGRP As ADODB.Recordset
    ''' <summary>
    ''' The year, number and middle field are Integers, and the name D0040 sits between them and the
    ''' remaining Integer fields.
    ''' </summary>
    Public Structure DM_BGRP_REC        ' テキスト読込み時のレイアウト
        Dim D0010 As Integer            ' D0010:年度
        Dim D0020 As Integer            ' D0020:番号
        Dim D0030 As Integer            ' D0030:.
        Dim D0040 As String             ' D0040:名称(D0010 + D0020 + D0030)
        Dim D0050 As Integer            ' D0050:.
        Dim D0060 As Integer            ' D0060:.
        Dim D0070 As Integer            ' D0070:.
        Dim D0080 As Integer            ' D0080:.
        Dim D0090 As Integer            ' D0090:.
        Dim D0100 As Integer            ' D0100:.
        Dim D0110 As Integer            ' D0110:.
        Dim D0120 As Integer            ' D0120:.
    End Structure
    Public DM_BGRP As DM_BGRP_REC
    ''' <summary>
    ''' Dynamic, and Nothing until a ReDim sizes it.
    ''' </summary>
    Public DM_BGRP_TB() As DM_BGRP_REC
    Public DM_BGRP_CNT As Short
    ''' <summary>
    ''' A separate dynamic Integer array of year values, independent of DM_BGRP_CNT.
    ''' </summary>
    Public DM_BGRP_NENDO() As Integer
    '================================================================================
    '   予算マスタ
    '================================================================================
    Public RS_M_YSAN As ADODB.Recordset
    ''' <summary>
    ''' The key is formed from year D0010, revision D0020 and month D0040. Apart from D0030, every
    ''' field is an Integer, and Z0120 and Z0130 are display fields.
    ''' </summary>
    Public Structure M_YSAN_REC         ' テキスト読込み時のレイアウト
        Dim D0010 As Integer            ' D0010:年度(PRIMEY KEY)
        Dim D0020 As Integer            ' D0020:変更履歴(PRIMEY KEY)
        Dim D0030 As String             ' D0030:適用
        Dim D0040 As Integer            ' D0040:月(PRIMEY KEY)
        ''' <summary>
        ''' Integer amounts cap at 2147483647, so larger totals overflow when stored here.
        ''' </summary>
        Dim D0050 As Integer            ' D0050:予算売上
        Dim D0060 As Integer            ' D0060:予算粗利
        Dim D0070 As Integer            ' D0070:予算経費
        Dim D0080 As Integer            ' D0080:予算純利
        Dim D0090 As Integer            ' D0090:実績売上
        Dim D0100 As Integer            ' D0100:実績粗利
        Dim D0110 As Integer            ' D0110:実績経費
        Dim D0120 As Integer            ' D0120:実績純利
        Dim D0130 As Integer            ' D0130:客数
        Dim D0140 As Integer            ' D0140:........
        Dim D0150 As Integer            ' D0150:……
        Dim D0160 As Integer            ' D0160:人時売上
        Dim D0170 As Integer            ' D0170:人時粗利
        'DISPLAY
        Dim Z0120 As Integer            ' Z0120:粗利目標
        Dim Z0130 As Integer            ' Z0130:経費目標
    End Structure
    ''' <summary>
    ''' Declared with the As String() form, which like the other unbounded arrays is Nothing until
    ''' assigned or sized.
    ''' </summary>
    Public M_YSAN_NENDO As String()
    Public M_YSAN_NENDO_CNT As Integer
    Public M_YSAN_NEN As String()
    Public M_YSAN_NEN_CNT As Integer
    Public M_YSAN_TSUKI As String()
    Public M_YSAN_TSUKI_CNT As Integer
    ''' <summary>
    ''' M_YSAN_CNT is kept separate from the fixed 13-slot M_YSAN_TB.
    ''' </summary>
    Public M_YSAN_CNT As Integer
    ''' <summary>
    ''' M_YSAN_KEI, M_YSAN and Z_YSAN are three independent records of one layout, and assigning
    ''' between them copies every field.
    ''' </summary>
    Public M_YSAN_KEI As M_YSAN_REC         ' 集計用
    Public M_YSAN As M_YSAN_REC             ' db読込み用
    ''' <summary>
    ''' Bound 12 gives 13 slots, indices 0 to 12, so month numbers 1 to 12 each fit as an index.
    ''' </summary>
    Public M_YSAN_TB(12) As M_YSAN_REC
    Public Z_YSAN As M_YSAN_REC             ' db書込み用
    '================================================================================
    '   クレジット区分マスタ
    '================================================================================
    Public RS_M_CLEN As ADODB.Recordset
    ''' <summary>
    ''' A two-String layout keyed by the card company class.
    ''' </summary>
    Public Structure M_CLEN_REC         ' テキスト読込み時のレイアウト
        Dim D0010 As String             ' D0010:カード会社区分(PRIMEY KEY)
        Dim D0020 As String             ' D0020:名称
    End Structure
    ''' <summary>
    ''' Dynamic table with an Integer count, Nothing until sized.
    ''' </summary>
    Public M_CLEN_TB() As M_CLEN_REC
    Public M_CLEN_CNT As Integer
    Public M_CLEN As M_CLEN_REC
    '================================================================================
    ' 配布金券
    '================================================================================
    Public M_HKEN_CNT As Integer
    ''' <summary>
    ''' Bound 9 gives ten slots, and the table is declared above the structure it uses, which VB
    ''' permits.
    ''' </summary>
    Public M_HKEN_TB(9) As M_HKEN_REC
    Public M_HKEN As M_HKEN_REC
    ''' <summary>
    ''' A two-String layout of code and name, with no recordset declared for it here.
    ''' </summary>
    Public Structure M_HKEN_REC
        Dim HCODE As String             ' コード
        Dim HNAME As String             ' 名称
    End Structure
    '================================================================================
    '   銀行マスタ
    '================================================================================
    Public RS_M_BANK As ADODB.Recordset
    ''' <summary>
    ''' An Integer bank code followed by the bank and branch names as Strings.
    ''' </summary>
    Public Structure M_BANK_REC         ' テキスト読込み時のレイアウト　順必須
        Dim D0010 As Integer            ' D0010:銀行CD
        Dim D0020 As String             ' D0020:銀行名
        Dim D0030 As String             ' D0030:支店名
    End Structure
    ''' <summary>
    ''' Dynamic bank table that is Nothing until a ReDim sizes it.
    ''' </summary>
    Public M_BANK_TB() As M_BANK_REC
    Public M_BANK_CNT As Integer
    Public M_BANK As M_BANK_REC
    '================================================================================
    '   BSTNマスタ
    '================================================================================
    Public RS_M_BSTN As ADODB.Recordset
    ''' <summary>
    ''' Two Integer numbers followed by two String names.
    ''' </summary>
    Public Structure M_BSTN_REC         ' テキスト読込み時のレイアウト　順必須
        Dim D0010 As Integer            ' D0010:No
        Dim D0020 As Integer            ' D0020:
        Dim D0030 As String             ' D0030:名称1
        Dim D0040 As String             ' D0040:名称2
    End Structure
    ''' <summary>
    ''' Dynamic, paired with the Integer count M_BSTN_CNT.
    ''' </summary>
    Public M_BSTN_TB() As M_BSTN_REC
    Public M_BSTN_CNT As Integer
    Public M_BSTN As M_BSTN_REC
    '================================================================================
    '   個人マスタ
    '================================================================================
    Public M_PMST_CNT As Integer
    ''' <summary>
    ''' The selection number is shared, so it keeps its last value until reassigned.
    ''' </summary>
    Public M_PMST_SEL As Integer                    ' 個人検索選択キー番号
    Public RS_M_PMST As ADODB.Recordset
    ''' <summary>
    ''' Every field except D0120 is a String. The customer code keeps leading zeros, and SELKB holds
    ''' the selection class.
    ''' </summary>
    Public Structure M_PMST_REC         ' NO KEY
        Dim D0010 As String             ' D0010:顧客ＣＤ
        Dim D0020 As String             ' D0020:名前1
        Dim D0030 As String             ' D0030:名前2
        Dim D0040 As String             ' D0040:住所(コード)
        Dim D0050 As String             ' D0050:郵便番号
        Dim D0060 As String             ' D0060:住所－都道府
        Dim D0070 As String             ' D0070:住所－市区郡
        Dim D0080 As String             ' D0080:住所－大字・通称
        Dim D0090 As String             ' D0090:住所－丁目・番地
        Dim D0100 As String             ' D0100:住所－ビル名等
        Dim D0110 As String             ' D0110:ＴＥＬ
        Dim D0120 As Integer            ' D0120:
        ''' <summary>
        ''' The month and day are held together in a single String.
        ''' </summary>
        Dim D0130 As String             ' D0130:誕生日（月、日 ）
        Dim D0140 As String             '保険証
        Dim D0150 As String             '印鑑登録
        Dim D0160 As String             '免許証
        Dim D0170 As String             '年金手帳
        Dim SELKB As String             ' 選択区分
    End Structure
    ''' <summary>
    ''' M_PMST_TB and W_PMST_TB are separate dynamic arrays, each with its own count and selection
    ''' value.
    ''' </summary>
    Public M_PMST_TB() As M_PMST_REC
    Public M_PMST As M_PMST_REC
    Public W_PMST_CNT As Integer
    Public W_PMST_SEL As Integer
    Public W_PMST_TB() As M_PMST_REC
    ''' <summary>
    ''' POINT_KAIIN and TOGOU_KAIIN are full record copies, so later changes to a table entry do not
    ''' alter them until they are reassigned.
    ''' </summary>
    Public POINT_KAIIN As M_PMST_REC        ' 最後に選択された顧客ＣＤ　※ポイント集計用
    Public TOGOU_KAIIN As M_PMST_REC        ' 最後に選択された顧客ＣＤ　※顧客マスタ統合用
    ''' <summary>
    ''' An Integer that defaults to 0 until assigned.
    ''' </summary>
    Public M_PMST_ASSYUKU As Integer        ' 個人マスタ仮押さえ
    '================================================================================
End Module
