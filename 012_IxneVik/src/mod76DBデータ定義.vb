''' <summary>
''' Declares the program-wide in-memory storage for database rows and lookup tables, and contains no
''' executable code. For each table group it usually pairs an ADODB.Recordset reference, a
''' single-row structure variable, one or more arrays of that structure and an Integer or Short
''' counter. Other routines fill and read these fields, so the field types and array bounds set here
''' apply to every caller. Every member is Public and sits in a Module, so the process has exactly
''' one copy of each. A routine that reloads a table overwrites whatever another routine left there,
''' and nothing here guards concurrent access. Arrays given a bound are allocated with the module's
''' fields, while arrays declared with empty parentheses stay Nothing until some caller ReDims them.
''' </summary>
Module mod76DBデータ定義

    '売店検索制御マスタ
    Public RS_D_CTRL As ADODB.Recordset
    ''' <summary>
    ''' D_CTRL_TB(200) allocates 201 elements, indexes 0 through 200, and an index of 201 or more
    ''' throws IndexOutOfRangeException. No counter is declared for it, so only the code that fills
    ''' it knows how many slots hold data. A loader starting at index 1 fits 200 rows, and one
    ''' starting at 0 fits 201.
    ''' </summary>
    Public D_CTRL_TB(200) As D_CTRL_REC
    ''' <summary>
    ''' Structures are value types, so D_CTRL = D_CTRL_TB(i) makes an independent copy. Changing
    ''' D_CTRL afterwards leaves the table untouched until the record is assigned back. Writing
    ''' D_CTRL_TB(i).D0020 = x instead changes the array element in place.
    ''' </summary>
    Public D_CTRL As D_CTRL_REC
    '雑項目セットなど
    Public Structure D_CTRL_REC
        ''' <summary>
        ''' D0020 is a 16-bit Short with range -32768 to 32767. Assigning a larger value, such as
        ''' 40000 held in an Integer, throws OverflowException because VB checks narrowing
        ''' conversions by default.
        ''' </summary>
        Dim D0020 As Short
        Dim D0030 As String
        Dim D0040 As Integer
        Dim D0050 As String
    End Structure

    ''' <summary>
    ''' Like every RS_ field here, this recordset reference starts as Nothing, and nothing in this
    ''' module opens or closes it. Any member access before some routine assigns and opens it throws
    ''' NullReferenceException.
    ''' </summary>
    Public RS_D_UREG As ADODB.Recordset
    ''' <summary>
    ''' D_UREG_TB(2) has only three slots, indexes 0 to 2. D_UREG_CNT is a separate Integer that
    ''' nothing here ties to that bound. Code that advances the count and writes at that position
    ''' must keep the index at or below 2.
    ''' </summary>
    Public D_UREG_TB(2) As D_UREG_REC
    Public D_UREG As D_UREG_REC
    Public D_UREG_CNT As Integer
    ''' <summary>
    ''' D_UREG_NO2 and D_UREG_NO3 are bare Strings that start as Nothing. VB's = operator treats
    ''' Nothing and a zero-length string as equal, but calling an instance method on them before
    ''' assignment throws.
    ''' </summary>
    Public D_UREG_NO2 As String
    Public D_UREG_NO3 As String
    ''' <summary>
    ''' D_UREG_KOGUCHI shares the D_UREG_REC layout with D_UREG and the rows of D_UREG_TB, so a
    ''' whole record moves between them in one assignment. The Boolean beside it starts as False.
    ''' </summary>
    Public D_UREG_KOGUCHI As D_UREG_REC
    Public D_UREG_KOGUCHI_START As Boolean
    ''' <summary>
    ''' D_UREG_REC mixes Short members (D0020, D0025) with Integer and String ones. A loader that
    ''' sets members one by one from a recordset must set each member that later code reads, or that
    ''' member keeps its default of 0 or Nothing.
    ''' </summary>
    Public Structure D_UREG_REC
        Dim D0010 As String
        Dim D0020 As Short
        Dim D0025 As Short
        Dim D0030 As String
        Dim D0040 As String
        Dim D0050 As String
        Dim D0060 As Integer
        Dim D0065 As String
        Dim D0070 As String
        Dim D0080 As String
        Dim D0090 As String
        Dim D0100 As Integer
        Dim D0105 As String
        Dim D0110 As Integer
        Dim D0115 As String
        Dim D0120 As Integer
        Dim D0125 As String
        Dim D0130 As Integer
        Dim D0140 As Integer
        Dim D0150 As String
        Dim D0160 As String
        Dim D0170 As Integer
        Dim D0175 As String
        Dim D0180 As Integer
        Dim D0185 As String
        Dim D0190 As Integer
        Dim D0195 As String
        '2020.05 追加
        Dim PCNAM As String
        Dim TANTO As String
    End Structure

    ''' <summary>
    ''' OPEN_REGI_TB is a dynamic array of D_UREG_REC that is Nothing until it is ReDimmed. ReDim
    ''' without Preserve discards rows already stored. OPEN_REGI_CNT is the only record of how many
    ''' elements are in use.
    ''' </summary>
    Public OPEN_REGI_TB() As D_UREG_REC
    Public OPEN_REGI_CNT As Integer

    Public RS_D_URE2 As ADODB.Recordset
    ''' <summary>
    ''' D_URE2_TB also has three slots (0 to 2), the same bound as D_UREG_TB. D_URE2_CNT is likewise
    ''' an unchecked Integer beside it.
    ''' </summary>
    Public D_URE2_TB(2) As D_URE2_REC
    Public D_URE2 As D_URE2_REC
    Public D_URE2_CNT As Integer
    ''' <summary>
    ''' D_URE2_REC repeats the D0010 (String), D0130 and D0140 (Integer) members of D_UREG_REC with
    ''' matching types. Its D0020 is Integer where D_UREG_REC.D0020 is Short, so a value of 40000
    ''' moved across would throw OverflowException.
    ''' </summary>
    Public Structure D_URE2_REC
        Dim D0010 As String
        Dim D0020 As Integer
        Dim D0130 As Integer
        Dim D0140 As Integer
    End Structure

    Public RS_D_TURI As ADODB.Recordset
    ''' <summary>
    ''' D_TURI_TB(10) has 11 slots, 0 to 10, and no counter. D_TURI_GOUKEI is an independent Integer
    ''' that nothing in this module keeps in step with the table's rows.
    ''' </summary>
    Public D_TURI_TB(10) As D_TURI_REC
    Public D_TURI_GOUKEI As Integer
    ''' <summary>
    ''' All three D_TURI_REC members are Short, and VB evaluates Short * Short as Short with
    ''' overflow checking. A product such as 200 * 200 = 40000 therefore throws unless one operand
    ''' is widened first.
    ''' </summary>
    Public Structure D_TURI_REC
        Dim D0010 As Short
        Dim D0020 As Short
        Dim D0030 As Short
    End Structure

    Public RS_D_KSYU As ADODB.Recordset
    ''' <summary>
    ''' D_KSYU_TB(100) provides 101 slots, 0 to 100. D_KSYU_CNT must stay within that range for any
    ''' index it is used as.
    ''' </summary>
    Public D_KSYU_TB(100) As D_KSYU_REC
    Public D_KSYU As D_KSYU_REC
    Public D_KSYU_CNT As Integer
    ''' <summary>
    ''' D_KSYU_REC begins with two Short members, and its remaining eleven members are Strings that
    ''' default to Nothing.
    ''' </summary>
    Public Structure D_KSYU_REC
        Dim D0010 As Short
        Dim D0020 As Short
        Dim D0030 As String
        Dim D0100 As String
        Dim D0110 As String
        Dim D0120 As String
        Dim D0130 As String
        Dim D0140 As String
        Dim D0150 As String
        Dim D0160 As String
        Dim D0170 As String
        Dim D0180 As String
        Dim D0190 As String
    End Structure

    Public RS_D_URIF As ADODB.Recordset
    ''' <summary>
    ''' D_URIF2 (3 slots), D_URIF_TB and W_URIF_TB (1001 slots each) and the dynamic D_URIF_B all
    ''' hold D_URIF_REC. A row can therefore be moved between any of them by plain assignment, which
    ''' copies the entire record.
    ''' </summary>
    Public D_URIF2(2) As D_URIF_REC
    Public D_URIF_TB(1000) As D_URIF_REC
    Public D_URIF As D_URIF_REC
    ''' <summary>
    ''' D_URIF_COUNT is a Short while the other URIF counters are Integer. A Short still covers
    ''' every index of the 1001-slot tables, because 1000 is well below 32767.
    ''' </summary>
    Public D_URIF_COUNT As Short
    Public D_URIF_MEISAI As Integer
    Public D_URIF2_COUNT As Integer
    ''' <summary>
    ''' D_URIF_B is Nothing until some routine ReDims it, and D_URIF_B_COUNT starts at 0. Reading
    ''' D_URIF_B(0) before the first ReDim throws NullReferenceException.
    ''' </summary>
    Public D_URIF_B() As D_URIF_REC
    Public D_URIF_B_COUNT As Integer
    Public D_URIF_CNT As Integer
    Public W_URIF_CNT As Integer
    Public W_URIF_TB(1000) As D_URIF_REC
    ''' <summary>
    ''' D_URIF_REC has 68 members, so each whole-record assignment such as D_URIF = D_URIF_TB(i)
    ''' copies all of them. Setting D_URIF_TB(i).member directly writes into the array without that
    ''' copy.
    ''' </summary>
    Public Structure D_URIF_REC
        Dim D0010 As String
        Dim D0020 As Integer
        Dim D0025 As Integer
        Dim D0030 As Integer
        Dim D0040 As String
        Dim D0050 As String
        Dim D0060 As String
        Dim D0070 As String
        Dim D0080 As String
        Dim D0085 As String
        Dim D0090 As Integer
        Dim D0095 As String
        Dim D0100 As String
        Dim D0110 As Integer
        Dim D0120 As Integer
        Dim D0130 As Integer
        Dim D0140 As Integer
        Dim D0150 As Integer
        Dim D0160 As String
        Dim D0200 As String
        Dim D0210 As Integer
        Dim D0220 As Integer
        Dim D0225 As Integer
        Dim D0230 As Integer
        Dim D0240 As Integer
        Dim D0300 As Integer
        Dim D0310 As Integer
        Dim D0320 As Integer
        Dim D0330 As Integer
        Dim D0340 As Integer
        Dim D0350 As Integer
        Dim D0360 As Integer
        Dim D0365 As Integer
        Dim D0366 As Integer
        Dim D0367 As Integer
        Dim D0368 As Integer
        Dim D0369 As Integer
        Dim D0370 As Integer
        Dim D0375 As Integer
        Dim D0380 As Integer
        Dim D0385 As Integer
        Dim D0386 As Integer
        Dim D0387 As Integer
        Dim D0388 As Integer
        Dim D0389 As Integer
        Dim D0390 As Integer
        Dim D0395 As Integer
        Dim D0400 As Integer
        Dim D0410 As Integer
        Dim D0412 As Integer
        Dim D0414 As Integer
        Dim D0416 As Integer
        Dim D0418 As Integer
        Dim D0420 As Integer
        Dim D0430 As Integer
        Dim D0440 As Integer
        Dim D0500 As String
        Dim D0510 As Integer
        Dim D0520 As Integer
        Dim D1010 As Integer
        Dim D1020 As Integer
        Dim D1030 As String
        Dim D1040 As String
        Dim D1050 As String
        Dim D1060 As String
        Dim D1070 As String
        ''' <summary>
        ''' TRKBN and KNAME are Strings outside the D-numbered series, so in any row that was never
        ''' given them they are Nothing.
        ''' </summary>
        Dim TRKBN As String     '2018.10
        Dim KNAME As String     '2018.09
    End Structure

    Public RS_D_UMEI As ADODB.Recordset
    '2024.02.24
    Public D_UMEI As D_UMEI_REC
    ''' <summary>
    ''' D_UMEI2 is dynamic and has no counter beside it. D_URIAGE_MEISAI_count is a Short, which
    ''' caps any row count kept in it at 32767.
    ''' </summary>
    Public D_UMEI2() As D_UMEI_REC
    Public D_URIAGE_MEISAI_count As Short
    Public W_UMEI As D_UMEI_REC
    ''' <summary>
    ''' W_UMEI_TB and W_UME2_TB are separate dynamic D_UMEI_REC arrays, each with its own Integer
    ''' counter. Filling one does not change the other.
    ''' </summary>
    Public W_UMEI_TB() As D_UMEI_REC
    Public W_UMEI_COUNT As Integer
    Public W_UME2_TB() As D_UMEI_REC
    Public W_UME2_COUNT As Integer

    ''' <summary>
    ''' The B, KAKE, KOBAI, KOBAI2 and MISYU arrays all hold D_UMEI_REC, each paired with its own
    ''' counter. Rows can be copied between them by assignment, and each array needs its own ReDim
    ''' before use.
    ''' </summary>
    Public D_UMEI_B() As D_UMEI_REC
    Public D_UMEI_B_COUNT As Integer
    Public D_UMEI_KAKE() As D_UMEI_REC              'V07 NEW
    Public D_UMEI_KAKE_CNT As Integer               'V07 NEW
    Public D_UMEI_KOBAI() As D_UMEI_REC             'V07 NEW
    Public D_UMEI_KOBAI_CNT As Integer              'V07 NEW
    Public D_UMEI_KOBAI2() As D_UMEI_REC            'V07 NEW
    Public D_UMEI_KOBAI2_CNT As Integer             'V07 NEW
    Public D_UMEI_MISYU() As D_UMEI_REC             'V07 NEW
    Public D_UMEI_MISYU_CNT As Integer              'V07 NEW
    ''' <summary>
    ''' W_MISYU holds the narrower W_MISYU_REC, and W_RYOSYU_TB holds W_RYOSYU_REC. Neither can take
    ''' a D_UMEI_REC by whole-record assignment.
    ''' </summary>
    Public W_MISYU() As W_MISYU_REC                  'V07 NEW
    Public W_MISYU_CNT As Integer                   'V07 NEW
    Public W_RYOSYU_TB() As W_RYOSYU_REC            'V10 NEW
    Public W_RYOSYU_CNT As Integer                  'V10 NEW
    ''' <summary>
    ''' D_UMEI_REC has 62 members. D0010 and several D1xxx members are Strings, while most of the
    ''' rest are Integer, and strings in a fresh record are Nothing.
    ''' </summary>
    Public Structure D_UMEI_REC
        Dim D0010 As String
        Dim D0020 As Integer
        Dim D0030 As Integer
        Dim D0040 As Integer
        Dim D0050 As Integer
        Dim D0060 As String
        Dim D0070 As String
        Dim D0080 As Integer
        Dim D0090 As Integer
        Dim D0100 As Integer
        Dim D0110 As String
        Dim D0115 As Integer
        Dim D0120 As String
        Dim D0130 As String
        Dim D0140 As String
        Dim D0150 As Integer
        Dim D0160 As Integer
        Dim D0170 As Integer
        Dim D0180 As Integer
        Dim D0190 As String
        Dim D0200 As Integer
        Dim D0210 As Integer
        Dim D0220 As Integer
        Dim D0230 As Integer
        Dim D0240 As Integer
        Dim D0250 As Integer
        Dim D0260 As Integer
        Dim D0270 As Integer
        Dim D1000 As String
        Dim D1010 As Integer
        Dim D1020 As Integer
        Dim D1030 As String
        Dim D1040 As String
        Dim D1050 As String
        Dim D1060 As Integer
        Dim D1070 As Integer
        Dim D1080 As Integer
        Dim D1090 As String
        Dim D1100 As String
        Dim D1110 As Integer
        Dim D1120 As Integer
        Dim D1130 As String
        Dim D1140 As Integer
        Dim D1150 As String
        Dim D1160 As String
        Dim D1170 As Integer
        Dim D1180 As Integer
        Dim D1190 As Integer
        Dim D1200 As String
        Dim D1210 As String
        Dim D1220 As Integer
        Dim D1230 As Integer
        Dim D1240 As Integer
        Dim D1250 As Integer
        Dim D1260 As Integer
        Dim D1270 As String
        Dim D1280 As Integer
        Dim D1290 As Integer
        Dim D1300 As Integer
        ''' <summary>
        ''' SELKB, KNAME and TEKIY are Strings outside the D-numbered series, and they stay Nothing
        ''' unless a loader sets them.
        ''' </summary>
        Dim SELKB As String
        Dim KNAME As String
        Dim TEKIY As String
    End Structure

    ''' <summary>
    ''' The W_MISYU_REC members D1000, D1010, D1020, D1150, D0270 and KNAME have the same names and
    ''' types as in D_UMEI_REC, so they can be filled one-to-one without conversion. D0272 and KUBUN
    ''' have no counterpart there.
    ''' </summary>
    Public Structure W_MISYU_REC
        Dim D1000 As String
        Dim D1010 As Integer
        Dim D1020 As Integer
        Dim D1150 As String
        Dim D0270 As Integer
        Dim D0272 As Integer
        Dim KNAME As String
        Dim KUBUN As Integer
    End Structure

    ''' <summary>
    ''' W_RYOSYU_REC holds one String, D0010, followed by four Integers, and it is stored in the
    ''' dynamic W_RYOSYU_TB together with W_RYOSYU_CNT.
    ''' </summary>
    Public Structure W_RYOSYU_REC
        Dim D0010 As String
        Dim D0020 As Integer
        Dim D0030 As Integer
        Dim D0040 As Integer
        Dim D0050 As Integer
    End Structure

    '売上EXBバージョンアップAPPアップ対応
    Public RS_D_UMEX As ADODB.Recordset
    ''' <summary>
    ''' D_UMEX_TB and W_UMEX_TB are both Nothing until they are ReDimmed, and each has its own
    ''' Integer counter.
    ''' </summary>
    Public D_UMEX As D_UMEX_REC
    Public D_UMEX_TB() As D_UMEX_REC
    Public D_UMEX_CNT As Integer
    Public W_UMEX_TB() As D_UMEX_REC
    Public W_UMEX_CNT As Integer
    ''' <summary>
    ''' D_UMEX_REC keeps D0010 as a String like the other D-series records. Its KNAME member at the
    ''' end is a String that stays Nothing unless it is set.
    ''' </summary>
    Public Structure D_UMEX_REC
        Dim D0010 As String
        Dim D0020 As Integer
        Dim D0025 As Integer
        Dim D0030 As Integer
        Dim D0040 As Integer
        Dim D0050 As Integer
        Dim D0060 As Integer
        Dim D0070 As String
        Dim D0080 As String
        Dim D0090 As String
        Dim D0100 As Integer
        Dim D0110 As Integer
        Dim D0120 As Integer
        Dim D0130 As String
        Dim D0140 As String
        Dim D0150 As Integer
        Dim D0160 As Integer
        Dim D0170 As Integer
        'V06 ----------
        Dim KNAME As String
        '-------------
    End Structure

    Public RS_D_UTRI As ADODB.Recordset
    ''' <summary>
    ''' D_UTRI2 and D_UTRI3 have no counter, D_UTRI_COUNT is a Short, and D_UTRI_B_COUNT, D_UTRI_CNT
    ''' and W_UTRI_CNT are Integer. All six arrays share D_UTRI_REC, so rows move between them by
    ''' assignment.
    ''' </summary>
    Public D_UTRI As D_UTRI_REC
    Public D_UTRI2() As D_UTRI_REC
    Public D_UTRI3() As D_UTRI_REC
    Public D_UTRI_COUNT As Short
    Public D_UTRI_B() As D_UTRI_REC
    Public D_UTRI_B_COUNT As Integer
    Public D_UTRI_TB() As D_UTRI_REC
    Public D_UTRI_CNT As Integer
    Public W_UTRI_TB() As D_UTRI_REC
    Public W_UTRI_CNT As Integer
    Public Structure D_UTRI_REC
        Dim D0010 As String
        Dim D0020 As Integer
        Dim D0030 As Integer
        Dim D0040 As Integer
        Dim D0045 As Integer        'V07
        Dim D0050 As String
        Dim D0055 As Integer
        Dim D0060 As Integer
        Dim D0070 As String
        Dim D0080 As String
        Dim D0090 As String
        'V06 ----------
        Dim TBIDX As String
        ''' <summary>
        ''' ANBUN and ANTAX are Integer, so a split computed as a fraction has to be rounded before
        ''' it is stored here. VB's implicit Double-to-Integer conversion rounds half to even, so
        ''' 2.5 becomes 2 and 3.5 becomes 4.
        ''' </summary>
        Dim ANBUN As Integer
        Dim ANTAX As Integer
        '-------------
    End Structure

    Public RS_D_UNEB As ADODB.Recordset
    ''' <summary>
    ''' D_UNEB_TB(20) has 21 slots, 0 to 20, and its counter D_UNEB_TB_COUNT is a Short.
    ''' </summary>
    Public D_UNEB_TB(20) As D_UNEB_REC
    Public D_UNEB As D_UNEB_REC
    Public D_UNEB_TB_COUNT As Short
    Public Structure D_UNEB_REC
        Dim D0010 As String
        Dim D0020 As Integer
        Dim D0030 As Integer
        Dim D0040 As String
        Dim D0050 As Integer
        ''' <summary>
        ''' D0060 is a 64-bit Long while the other numeric members are Integer. Copying it into an
        ''' Integer throws OverflowException for values above 2147483647.
        ''' </summary>
        Dim D0060 As Long
    End Structure

    Public RS_D_UPNT As ADODB.Recordset
    ''' <summary>
    ''' D_UPNT_TB(10) has 11 slots, 0 to 10, counted by the Short D_UPNT_COUNT.
    ''' </summary>
    Public D_UPNT_TB(10) As D_UPNT_REC
    Public D_UPNT As D_UPNT_REC
    Public D_UPNT_COUNT As Short
    Public Structure D_UPNT_REC
        Dim D0010 As String
        Dim D0020 As Integer
        Dim D0030 As Integer
        Dim D0040 As String
        Dim D0050 As String
        Dim D0060 As Integer
        Dim D0070 As String
    End Structure

    Public RS_D_DRANONOR As ADODB.Recordset
    Public D_DRANONOR As D_DRANONOR_REC
    ''' <summary>
    ''' D_DRANONOR_TB is dynamic and needs a ReDim before its first row is written. D_DRANONOR_CNT
    ''' starts at 0.
    ''' </summary>
    Public D_DRANONOR_TB() As D_DRANONOR_REC
    Public D_DRANONOR_CNT As Integer
    Public Structure D_DRANONOR_REC
        Dim D0010 As String
        Dim D0020 As Integer
        Dim D0030 As Integer
        Dim D0040 As Integer
        Dim D0050 As String
        Dim D0060 As Integer
        Dim D0070 As Integer
        Dim D0080 As String
        Dim D0090 As String
        Dim D0100 As String
        Dim D0110 As String
        Dim D0120 As String
        Dim D0130 As String
        Dim D0140 As String
        Dim D0150 As String
        Dim D0160 As String
        Dim D0170 As String
    End Structure

    Public RS_D_VCAT As ADODB.Recordset
    Public D_VCAT As D_VCAT_REC
    Public D_VCAT_TB() As D_VCAT_REC
    Public D_VCAT_CNT As Integer
    ''' <summary>
    ''' The result members of D_VCAT_REC (KEKKA, KEKEX, ERRCD, ERREX) are Integer and default to 0.
    ''' A record that was never filled therefore reads the same as one explicitly set to 0.
    ''' </summary>
    Public Structure D_VCAT_REC
        Dim D0010 As String
        Dim D0020 As Integer
        Dim D0030 As Integer
        Dim D0040 As String
        Dim D0050 As String
        Dim D0055 As String
        Dim D0060 As Integer
        Dim D0070 As Integer
        Dim D0080 As String
        Dim D0090 As Integer
        Dim D0100 As String
        Dim D0110 As String
        Dim D0120 As String
        Dim D0130 As String
        Dim D0140 As String
        Dim D0150 As Integer
        Dim D0160 As String
        Dim D0170 As String
        Dim OUTOU As String
        Dim KEKKA As Integer
        Dim KEKEX As Integer
        Dim ERRCD As Integer
        Dim ERREX As Integer
        Dim ERRDE As String
        Dim MESGE As String
    End Structure

    Public RS_D_FSEI As ADODB.Recordset
    ''' <summary>
    ''' D_FSEI is a single record with no table or counter, so each load replaces the previous
    ''' contents.
    ''' </summary>
    Public D_FSEI As D_FSEI_REC
    Public Structure D_FSEI_REC
        Dim D0010 As String
        Dim D0020 As Short
        Dim D0030 As String
        Dim D0040 As String
        Dim D0050 As String
        Dim D0060 As String
    End Structure

    '分割請求の為、処方せん番号で明細を取得する為に追加 （2020.11）
    Public RS_DM_MEIS As ADODB.Recordset
    ''' <summary>
    ''' DM_MEIS_TB is Nothing until ReDim, and DM_MEIS_CNT tracks how many of its elements are
    ''' valid.
    ''' </summary>
    Public DM_MEIS_TB() As DM_MEIS_REC
    Public DM_MEIS_CNT As Integer

    ''' <summary>
    ''' Identifiers in DM_MEIS_REC are ordinary Japanese VB names. Its date and time members are
    ''' Strings, so comparing or sorting them compares characters, which matches chronological order
    ''' only when every value uses the same fixed-width format.
    ''' </summary>
    Public Structure DM_MEIS_REC
        Dim 営業日付 As String              ' 営業日付
        Dim レセＰＯＳ区分 As String        ' レセＰＯＳ区分
        Dim 処方せん番号 As String          ' 処方せん番号
        Dim 副番 As Integer                 ' 副番
        Dim 調剤日付 As String              ' 調剤日付
        Dim 作成日付 As String              ' 作成日付
        Dim 作成時刻 As String              ' 作成時刻
        Dim 患者コード As String            ' 患者コード
        Dim 容器金額 As Integer             ' 容器金額
        Dim その他金額 As Integer           ' その他金額
        Dim 一部負担金 As Integer           ' 一部負担金
        Dim レセコン外金額 As Integer       ' レセコン外金額
        Dim 合計金額 As Integer             ' 合計金額
        Dim 入金金額 As Integer             ' 入金金額
        Dim 未収残高 As Integer             ' 未収残高
        Dim 入金消込区分 As String          ' 入金消込区分
        Dim 訂正区分 As String              ' 訂正区分


    End Structure

    Public RS_D_KMEI As ADODB.Recordset
    ''' <summary>
    ''' D_KMEI, D_KMEI_WK, D_KMEI_TB and NYUKIN_KMEI_TB all share D_KMEI_REC. Only D_KMEI_TB and
    ''' NYUKIN_KMEI_TB have counters, and D_KMEI_WK must be ReDimmed separately.
    ''' </summary>
    Public D_KMEI As D_KMEI_REC
    Public D_KMEI_WK() As D_KMEI_REC            'V05
    Public D_KMEI_TB() As D_KMEI_REC
    Public D_KMEI_CNT As Integer
    Public NYUKIN_KMEI_TB() As D_KMEI_REC
    Public NYUKIN_KMEI_CNT As Integer
    ''' <summary>
    ''' Inside a Structure, Public and Dim give the same accessibility, so the four tax members
    ''' declared Public behave exactly like the Dim members above them.
    ''' </summary>
    Public Structure D_KMEI_REC
        ''' <summary>
        ''' 患者コード is Integer here but String in DM_MEIS_REC. Moving a value between the two records
        ''' needs a conversion, and converting a non-numeric String throws InvalidCastException.
        ''' </summary>
        Dim 患者コード As Integer
        Dim 計上日付 As String
        Dim レジ番号 As Integer
        Dim レシート番号 As Integer
        Dim 明細番号 As Integer
        Dim 明細部門 As Integer
        Dim 明細名称 As String
        Dim 商品番号 As String
        Dim 商品数量 As Integer
        Dim 売掛金額 As Integer
        Dim 介護金額 As Integer
        ''' <summary>
        ''' 処方せん番号 is a String both here and in DM_MEIS_REC, so the two members can be compared
        ''' directly without conversion.
        ''' </summary>
        Dim 処方せん番号 As String
        Dim 入金金額 As Integer
        Dim 変更区分 As String
        Dim 計上年月 As String
        Dim 請求年月 As String
        Dim 削除区分 As String
        Dim 調剤年月 As String
        Dim 調剤日付 As String
        Dim 受付番号 As String
        Dim 変更区分２ As String
        '-----------------
        Public 税区分 As Integer
        Public 税率 As Integer
        Public 内税額 As Integer
        Public 外税額 As Integer
    End Structure

    Public RS_D_KAKE As ADODB.Recordset
    Public D_KAKE As D_KAKE_REC
    Public Structure D_KAKE_REC
        Dim D0010 As String
        Dim D0020 As String
        Dim D0030 As Integer
        Dim D0040 As Integer
        Dim D0050 As Integer
        Dim D0060 As String
    End Structure

    Public RS_D_KAIG As ADODB.Recordset
    Public D_KAIG As D_KAIG_REC
    Public D_KAIG_TB() As D_KAIG_REC
    Public D_KAIG_CNT As Integer
    Public Structure D_KAIG_REC
        Dim D0010 As String
        Dim D0020 As Integer
        Dim D0030 As Integer
        Dim D0040 As Integer
        Dim D0050 As String
        Dim D0060 As String
        Dim D0070 As String
        Dim D0080 As Integer
        Dim D0090 As Integer
    End Structure

    Public RS_D_NIPO As ADODB.Recordset
    ''' <summary>
    ''' D_NIPO_TB and W_NIPO_TB each have 1001 slots, 0 to 1000, with Short counters. A Short
    ''' reaches 32767, so it covers every valid index.
    ''' </summary>
    Public D_NIPO_TB(1000) As D_NIPO_REC
    Public D_NIPO_COUNT As Short
    Public W_NIPO_TB(1000) As D_NIPO_REC
    Public W_NIPO_COUNT As Short
    Public D_NIPO As D_NIPO_REC
    ''' <summary>
    ''' D_NIPO and W_NIPO are separate single records of the same type. Assigning one to the other
    ''' copies every member, including ERRKBN.
    ''' </summary>
    Public W_NIPO As D_NIPO_REC
    Public Structure D_NIPO_REC
        Dim D0010 As String
        Dim D0015 As Integer
        Dim D0020 As Integer
        Dim D0025 As Integer
        Dim D0030 As Integer
        Dim D0035 As Integer        'V07
        Dim D0038 As Integer        'V07
        Dim D0040 As Integer
        Dim D0050 As Integer
        Dim D0060 As Integer
        Dim D0070 As String
        Dim D0080 As String
        Dim D0085 As String
        Dim D0090 As Integer
        Dim D0095 As Integer
        Dim D0100 As String
        Dim D0105 As String
        Dim D0110 As String
        Dim D0115 As String
        Dim D0120 As String
        Dim D0125 As String
        Dim D0130 As String
        Dim D0135 As String
        Dim D0140 As String
        Dim D0150 As String
        Dim D0160 As String
        Dim D0170 As String
        Dim D0180 As String
        Dim D0185 As Integer
        Dim D0190 As String
        Dim D0195 As Integer
        Dim D0220 As String
        '2018.04.04 訂正区分項目追加
        Dim ERRKBN As String
    End Structure

    ''' <summary>
    ''' NIPO_SEL_GYO and NIPO_SEL_NO are Shorts that start at 0. Because 0 is also a valid array
    ''' index, a value of 0 alone cannot distinguish "nothing chosen" from "first row".
    ''' </summary>
    Public NIPO_SEL_GYO As Short
    Public NIPO_SEL_NO As Short

    '2018.07.31 商品券Ｆ対応
    Public NIPO_SEL_KUBUN As String

    Public RS_D_KURI As ADODB.Recordset
    Public D_KURI As D_KURI_REC
    Public Structure D_KURI_REC
        Dim D0010 As String
        Dim D0020 As String
        Dim D0030 As Integer
        Dim D0040 As Integer
        Dim D0050 As Integer
        Dim D0060 As Integer
    End Structure

    Public RS_D_UKNJ As ADODB.Recordset
    ''' <summary>
    ''' D_UKNJ_TB(500) has 501 slots, 0 to 500. Its members do not follow the D-numbered naming, and
    ''' S_CD is the only numeric member, a Short.
    ''' </summary>
    Public D_UKNJ_TB(500) As D_UKNJ_REC
    Public D_UKNJ_CNT As Integer
    Public Structure D_UKNJ_REC
        Dim K_CD As String
        Dim S_CD As Short
        Dim S_DAY As String
        Dim S_HOU As String
        Dim C_DAY As String
        Dim C_TIM As String
        Dim U_DAY As String
        Dim U_TIM As String
        Dim K_KANA1 As String
        Dim K_KANA2 As String
    End Structure

    Public RS_D_SIRE As ADODB.Recordset
    Public D_SIRE_TB(500) As D_SIRE_REC
    ''' <summary>
    ''' This one statement declares two Integers, D_SIRE_CNT and D_SIRE_SELIDX, and both start at 0.
    ''' A selection index of 0 points at a valid slot of the 501-slot D_SIRE_TB.
    ''' </summary>
    Public D_SIRE_CNT As Integer , D_SIRE_SELIDX As Integer
    ''' <summary>
    ''' D_SIRE_DELREC is a value-type record, so assigning a D_SIRE_TB row to it takes a snapshot.
    ''' Later changes to that table row do not alter the snapshot.
    ''' </summary>
    Public D_SIRE_DELREC As D_SIRE_REC
    Public D_SIRE As D_SIRE_REC
    ''' <summary>
    ''' D_SIREYM is a dynamic String array declared on the same line as its Integer counter
    ''' D_SIREYM_CNT, and it stays Nothing until it is ReDimmed.
    ''' </summary>
    Public D_SIREYM() As String, D_SIREYM_CNT As Integer

    ''' <summary>
    ''' The str-prefixed members of D_SIRE_REC are Strings that sit beside Integer members such as
    ''' D0110 and FUGO. Turning their text into numbers needs an explicit conversion, which throws
    ''' InvalidCastException on non-numeric text.
    ''' </summary>
    Public Structure D_SIRE_REC                                             '仕入データ２０１９年１月仕入へ統一
        Dim D0010 As Integer
        Dim D0020 As String
        Dim D0025 As String
        Dim D0030 As Integer
        Dim D0040 As Integer
        Dim D0050 As String
        Dim D0060 As Integer
        Dim D0070 As Integer
        Dim D0080 As Integer
        Dim D0090 As Integer
        Dim D0100 As String
        Dim D0110 As Integer
        Dim D0120 As String
        Dim D0130 As String
        Dim D0140 As String
        Dim D0150 As String
        Dim D0160 As Integer
        Dim D0170 As String
        Dim D0180 As String
        Dim BMNNA As String     '2019.09
        Dim SIRNA As String     '2019.09
        '支払データ移行 20230130
        Dim strDENKBN As String     '伝票区分
        Dim strSIRNAM As String     '入力値_仕入先名
        Dim strBMNNAM As String     '入力値_部門名
        Dim FUGO As Integer
        Dim strSIRKIN As String     '入力値_仕入金額
        Dim strSIRTAX As String     '入力値_消費税
        Dim strSIRKEI As String     '入力値_計
    End Structure

    Public RS_D_SMEI As ADODB.Recordset
    Public D_SMEI As D_SMEI_REC
    Public D_SMEI_TB() As D_SMEI_REC
    Public D_SMEI_CNT As Integer
    Public Structure D_SMEI_REC
        Dim D0010 As Integer
        Dim D0020 As Integer
        Dim D0030 As String
        Dim D0040 As Integer
        Dim D0050 As Integer
        ''' <summary>
        ''' D0060 is a Double while the neighbouring numeric members are Integer. Storing it in an
        ''' Integer rounds half to even, so 2.5 becomes 2 and 3.5 becomes 4.
        ''' </summary>
        Dim D0060 As Double
        Dim D0070 As Integer
        Dim D0080 As Integer
        Dim HINNA As String     '2019.09
    End Structure

    Public RS_D_KKKE As ADODB.Recordset
    Public D_KKKE As D_KKKE_REC
    Public Structure D_KKKE_REC
        Dim D0010 As String
        Dim D0020 As Integer
        Dim D0030 As Integer
        Dim D0040 As Integer
        Dim D0050 As String
    End Structure

    ''' <summary>
    ''' Unlike most groups in this module, D_SIIRESAKI has no recordset field. D_SIIRESAKI_SEL
    ''' starts at 0, which is also the first valid index of D_SIIRESAKI_TB once that array has been
    ''' ReDimmed.
    ''' </summary>
    Public D_SIIRESAKI As D_SIIRESAKI_REC
    Public D_SIIRESAKI_TB() As D_SIIRESAKI_REC
    Public D_SIIRESAKI_CNT As Integer
    Public D_SIIRESAKI_SEL As Integer
    Public Structure D_SIIRESAKI_REC
        '2024.01.23 集計対応
        Public 年月 As String
        Public 仕入先コード As Integer
        Public 仕入先名 As String
        Public 買掛金額 As Integer
        Public 支払金額 As Integer
    End Structure

    Public RS_M_IKKN As ADODB.Recordset
    Public M_IKKN As M_IKKN_REC
    Public M_IKKN_TB() As M_IKKN_REC
    Public M_IKKN_CNT As Integer
    Public Structure M_IKKN_REC
        Dim D0010 As String
        Dim D0020 As String
        Dim D0030 As String
        Dim D0040 As String
        Dim D0050 As String
        Dim D0060 As String
    End Structure

    Public RS_M_YAKU As ADODB.Recordset
    ''' <summary>
    ''' M_YAKU_REC and M_SRKA_REC have identical layouts of two Strings but are distinct types. One
    ''' cannot be assigned to the other without copying member by member.
    ''' </summary>
    Public M_YAKU As M_YAKU_REC
    Public M_YAKU_TB() As M_YAKU_REC
    Public M_YAKU_CNT As Integer
    Public Structure M_YAKU_REC
        Dim D0010 As String
        Dim D0020 As String
    End Structure

    Public RS_M_SRKA As ADODB.Recordset
    Public M_SRKA As M_SRKA_REC
    Public M_SRKA_TB() As M_SRKA_REC
    Public M_SRKA_CNT As Integer
    Public Structure M_SRKA_REC
        Dim D0010 As String
        Dim D0020 As String
    End Structure

    Public RS_D_TEKI As ADODB.Recordset
    ''' <summary>
    ''' D_TEKI is declared As D_NIPO_REC, so it carries D_NIPO_REC's members, including ERRKBN, and
    ''' can take a D_NIPO_TB row by direct assignment. D_TEKI_REC below is a separate type with its
    ''' own members.
    ''' </summary>
    Public D_TEKI As D_NIPO_REC
    Public Structure D_TEKI_REC
        Dim D0010 As String
        Dim D0020 As Short
        Dim D0030 As Short
        Dim D0040 As Short
        Dim D0050 As Integer
        Dim D0060 As Integer
        Dim D0070 As String
        Dim D0080 As String
        Dim D0090 As Integer
        Dim D0100 As Integer
    End Structure

    Public RS_D_KARI As ADODB.Recordset
    Public D_KARI As D_KARI_REC
    Public D_KARI_TB() As D_KARI_REC
    Public D_KARI_CNT As Integer
    ''' <summary>
    ''' Amount-like members of D_KARI_REC are Integer and day-like members are Strings, so comparing
    ''' days here compares text.
    ''' </summary>
    Public Structure D_KARI_REC
        Dim 営業日 As String
        Dim レジ番号 As Integer
        Dim レシート番号 As Integer
        Dim 使用科目 As Integer
        Dim 摘要 As String
        Dim 仮払金額 As Integer
        Dim 仮払者 As Integer
        Dim 精算予定日 As String
        Dim 精算区分 As String
        Dim 精算日 As String
        Dim 精算金額 As Integer
        Dim 取消区分 As String
        Dim 摘要２ As String
    End Structure

    Public RS_D_TZAI As ADODB.Recordset
    Public D_TZAI As D_TZAI_REC
    Public D_TZAI_TB() As D_TZAI_REC
    Public D_TZAI_CNT As Integer
    ''' <summary>
    ''' D_TZAI_REC holds M0050 as a Long and M0060 as a Double next to Integer quantities. Each of
    ''' these has to be narrowed explicitly when copied into Integer members of other records.
    ''' </summary>
    Public Structure D_TZAI_REC                     'M07Wと合わせる
        Dim JANCD As String                         '1000 ※JANコード
        Dim ZAIKO As Integer                        '1100 在庫数
        Dim KABUS As Integer                        '1110 仮在庫数
        'V06 ----------
        Dim M0020 As String '商品名
        ''' <summary>
        ''' Copying M0050 into an Integer member such as BAIKA in D_IOSU_REC or D_TBAN_REC throws
        ''' OverflowException for values above 2147483647.
        ''' </summary>
        Dim M0050 As Long '単価
        Dim M0060 As Double '原価
        Dim M0070 As Integer '部門コード
        Dim M0090 As String '棚番
        Dim M0150 As String '発注区分
        Dim M0160 As String '値引無区分
        Dim M0170 As String '操作不能区分
        Dim M0180 As String '自動発注区分
        Dim M0190 As String '値引コード
        Dim M0230 As String '置数 - M07W:発注条件
        Dim M0240 As Integer '発注数（単位毎）- M07W：発注 単位
        '-------------
        '2024.02.09
        Dim HATEN As Integer                        '2020.05 発注中数 1 個売店為追加  2022.09.30 ConfirmMstTable用追加
        Dim HACHU As Integer                        '2020.05 発注中数 2 個売店為追加  2022.09.30 ConfirmMstTable用追加

        Dim ZEIRT As Integer                        '税率
    End Structure

    Public RS_D_TANA As ADODB.Recordset
    Public D_TANA As D_TANA_REC
    Public D_TANA_TB() As D_TANA_REC
    Public D_TANA_CNT As Integer
    ''' <summary>
    ''' GENKA is a Double here but an Integer in D_TBAN_REC, and BUMON is a String here but an
    ''' Integer there. Moving a GENKA of 98.5 into D_TBAN_REC gives 98, while 99.5 gives 100,
    ''' because the conversion rounds half to even.
    ''' </summary>
    Public Structure D_TANA_REC
        Dim D0010 As Integer    '商品コード
        Dim D0020 As String     '管理名称
        Dim D0030 As Integer    '棚卸数
        Dim D0040 As String     '更新日付
        Dim D0050 As String     '更新時間
        Dim D0060 As String     '変更区分
        Dim D0070 As String     '棚番
        Dim D0080 As Integer    '在庫数
        Dim HINME As String     '2019.09 商品名
        Dim GENKA As Double     '2019.09 原価
        Dim BUMON As String     '2019.09 部門コード
        Dim KUBUN As String     '2019.09 処理区分

    End Structure

    Public RS_D_TKEI As ADODB.Recordset
    Public D_TKEI As D_TKEI_REC

    Public D_TKEI_TB() As D_TKEI_REC
    Public D_TKEI_CNT As Integer
    ''' <summary>
    ''' In D_TKEI_REC every member is a String except D0050, which is an Integer.
    ''' </summary>
    Public Structure D_TKEI_REC
        Dim D0010 As String                         '日付
        Dim D0020 As String                         '時間
        Dim D0030 As String                         '区分
        Dim D0040 As String                         '対象
        Dim D0050 As Integer                        '数量
    End Structure

    Public RS_D_BZAI As ADODB.Recordset
    Public D_BZAI As D_BZAI_REC
    Public Structure D_BZAI_REC
        Dim D0010 As Integer
        Dim D0020 As String
        Dim D0030 As Integer
    End Structure

    Public RS_D_QRPY As ADODB.Recordset
    Public D_QRPY As D_QRPY_REC
    Public Structure D_QRPY_REC
        Dim D0010 As String
        Dim D0020 As Integer
        Dim D0030 As Integer
        Dim D0040 As String
        Dim D0050 As String
        Dim D0060 As String
        Dim D0070 As String
        Dim D0080 As String
        Dim D0090 As Integer
        Dim D0100 As String
        Dim D0110 As String
        Dim D0120 As Integer
        Dim D0130 As Integer
    End Structure

    Public RS_D_IOSU As ADODB.Recordset
    Public D_IOSU As D_IOSU_REC
    Public D_IOSU_TB() As D_IOSU_REC
    Public D_IOSU_CNT As Integer
    ''' <summary>
    ''' These six Integers live outside any record and start at 0. They keep whatever values were
    ''' last written into them until some routine assigns them again.
    ''' </summary>
    Public IOSU_SYOKEI As Integer                   '2021.04.21
    Public IOSU_ZEIRT1 As Integer                   '2021.04.21
    Public IOSU_ZEIRT2 As Integer                   '2021.04.21
    Public IOSU_ZEIKN1 As Integer                   '2021.04.21
    Public IOSU_ZEIKN2 As Integer                   '2021.04.21
    Public IOSU_GOUKEI As Integer                   '2021.04.21
    ''' <summary>
    ''' D_IOSU_REC mixes Integer quantities with String codes, and D0140 is a String. Its ZEIRT and
    ''' BAIKA members are Integer, so any rate or price with a fractional part must be rounded
    ''' before it is stored.
    ''' </summary>
    Public Structure D_IOSU_REC
        Dim D0010 As Integer                        '伝票番号
        Dim D0020 As String                         '営業日付
        Dim D0030 As String                         '更新日付
        Dim D0040 As String                         '更新時間
        Dim D0050 As Integer                        'レジ番号  2020.04 4→5桁
        Dim D0060 As String                         'レシート項目
        Dim D0070 As String                         '変更区分
        Dim D0080 As String                         '部門コード
        Dim D0090 As Integer                        '数量
        Dim D0100 As Integer                        '粗利＋給与計
        Dim D0110 As Integer                        '賞味期限
        Dim D0120 As Integer                        '廃棄（返品）数
        Dim D0130 As String                         '店員コード
        Dim D0140 As String                         'JANCD (商品コード）
        Dim SNAME As String                         '商品名
        Dim ZEIRT As Integer                        '税率
        Dim BAIKA As Integer
    End Structure

    ''' <summary>
    ''' The D_IDOU_ scalars are single module-level values, so only one set of these values exists
    ''' at any time.
    ''' </summary>
    Public D_IDOU_TENUSR As Integer
    Public D_IDOU_TENMEI As String
    Public D_IDOU_IDODAT As String
    Public D_IDOU_DENBAN As Integer
    Public D_IDOU_GOUKEI As Integer
    Public D_IDOU_DATTXT As String
    Public D_IDOU_BIKOTX As String
    Public Structure D_IDOU_REC
        Dim JANCD As String                         'JANCD (商品コード）
        Dim SNAME As String                         '商品名
        Dim SURYO As Integer                        '数量
        Dim GENKA As Integer                        '単価
    End Structure
    ''' <summary>
    ''' D_IDOU_TB and D_IDOU are typed D_IOSU_REC, so they carry D_IOSU_REC's members rather than
    ''' the four declared in D_IDOU_REC. They can also exchange rows with D_IOSU_TB by assignment.
    ''' </summary>
    Public D_IDOU_TB() As D_IOSU_REC
    Public D_IDOU_CNT As Integer
    Public D_IDOU As D_IOSU_REC

    Public RS_D_TBAN As ADODB.Recordset
    ''' <summary>
    ''' D_TBAN_TB and D_TBAN2_TB share D_TBAN_REC but have separate counters, so filling one leaves
    ''' the other unchanged.
    ''' </summary>
    Public D_TBAN As D_TBAN_REC
    Public D_TBAN_TB() As D_TBAN_REC
    Public D_TBAN_CNT As Integer
    Public D_TBAN2_TB() As D_TBAN_REC
    Public D_TBAN2_CNT As Integer
    '2020.1.7 増設
    Public Structure D_TBAN_REC
        Dim D0010 As Integer                        '商品コード
        Dim D0020 As String                         '棚卸名称
        Dim D0030 As Integer                        '配置数
        Dim D0040 As Integer                        '最大数
        Dim D0050 As Integer                        '発注数
        Dim D0060 As Integer                        '仕入数
        Dim D0070 As Integer                        '販売数
        Dim D0080 As Integer                        '縮小数
        Dim D0090 As Integer                        '不明数
        Dim D0100 As Integer                        '自動発注
        '2019.09
        Dim HINME As String                         '品名
        Dim BAIKA As Integer                        '売価
        Dim GENKA As Integer                        '原価
        Dim BUMON As Integer                        '部門コード
        Dim ZEIRT As Integer                        '税率
    End Structure

    Public RS_D_OSHI As ADODB.Recordset
    Public D_OSHI As D_OSHI_REC
    Public D_OSHI_TB() As D_OSHI_REC
    Public D_OSHI_CNT As Integer
    ''' <summary>
    ''' In D_OSHI_REC only D0010 and D0080 are Integer, and every other member is a String that
    ''' defaults to Nothing.
    ''' </summary>
    Public Structure D_OSHI_REC
        Dim D0010 As Integer                        '照会番号
        Dim D0020 As String                         'レジ番号
        Dim D0030 As String                         '商品コード
        Dim D0040 As String                         '商品コード
        Dim D0050 As String                         '発生時間
        Dim D0060 As String                         '処理番号
        Dim D0070 As String                         '操作コード
        Dim D0080 As Integer                        '祭上課セン価格
        Dim D0090 As String                         '打鍵コード
        Dim D0100 As String                         '入力バッファ
        Dim D0110 As String                         'ダミー項目
    End Structure

    Public RS_W_IOSU As ADODB.Recordset
    Public W_IOSU As W_IOSU_REC
    Public W_IOSU_TB() As W_IOSU_REC
    Public W_IOSU_CNT As Integer
    ''' <summary>
    ''' W_IOSU_REC has two Strings and one Integer, and it is stored in the dynamic W_IOSU_TB
    ''' counted by W_IOSU_CNT.
    ''' </summary>
    Public Structure W_IOSU_REC
        Dim D0010 As String                         '更新日付
        Dim D0020 As String                         '更新時間
        Dim D0030 As Integer                        '伝票番号
    End Structure

    Public RS_D_ZMEI As ADODB.Recordset
    ''' <summary>
    ''' D_ZMEI and W_ZMEI, together with their tables, share D_ZMEI_REC. VB accepts these
    ''' declarations even though the structure is defined further down the module.
    ''' </summary>
    Public D_ZMEI As D_ZMEI_REC
    Public D_ZMEI_TB() As D_ZMEI_REC
    Public D_ZMEI_CNT As Integer

    Public RS_W_ZMEI As ADODB.Recordset
    Public W_ZMEI As D_ZMEI_REC
    Public W_ZMEI_TB() As D_ZMEI_REC
    Public W_ZMEI_CNT As Integer

    'V09
    Public RIREKI_TB() As RIREKI_REC
    ''' <summary>
    ''' RIREKI_CNT starts at 0 and is the only record of how many RIREKI_TB elements are valid once
    ''' that array has been ReDimmed.
    ''' </summary>
    Public RIREKI_CNT As Integer

    ''' <summary>
    ''' RIREKI_REC consists of eleven String members, so a fresh record holds Nothing in every one
    ''' of them.
    ''' </summary>
    Public Structure RIREKI_REC
        Dim D0010 As String
        Dim D0020 As String
        Dim D0030 As String
        Dim D0040 As String
        Dim D0050 As String
        Dim D0060 As String
        Dim D0070 As String
        Dim D0080 As String
        Dim D0090 As String
        Dim D0100 As String
        Dim D0110 As String
    End Structure

    ''' <summary>
    ''' D0070 is the only Double in D_ZMEI_REC. Narrowing it into an Integer rounds half to even.
    ''' </summary>
    Public Structure D_ZMEI_REC
        Dim D0010 As String
        Dim D0020 As String
        Dim D0030 As String
        Dim D0040 As Integer
        Dim D0050 As Integer
        Dim D0060 As Integer
        Dim D0070 As Double
        Dim D0080 As String
        Dim D0090 As Integer
        Dim D0100 As String
        Dim D0110 As Integer
        Dim D0120 As String
    End Structure


    Public RS_D_KAIM As ADODB.Recordset
    Public D_KAIM As D_KAIM_REC

    Public D_KAIM_TB() As D_KAIM_REC
    Public D_KAIM_CNT As Integer
    Public Structure D_KAIM_REC
        Dim D0010 As String
        Dim D0020 As String
        Dim D0030 As Integer
        Dim D0040 As String
        Dim D0050 As String
        Dim D0060 As String
        Dim D0070 As Integer
        Dim D0080 As String
        Dim D0090 As String
        Dim D0100 As String
        Dim D0110 As String
    End Structure

    Public RS_D_KAIN As ADODB.Recordset
    Public D_KAIN As D_KAIN_REC

    Public D_KAIN_TB() As D_KAIN_REC
    Public D_KAIN_CNT As Integer

    ''' <summary>
    ''' The K-prefixed members are Strings added after the D-numbered series, and they remain
    ''' Nothing unless a loader sets them.
    ''' </summary>
    Public Structure D_KAIN_REC
        Dim D0010 As String '日付
        Dim D0020 As String '時間
        Dim D0030 As Integer    'レジ番号
        Dim D0040 As String '処理
        Dim D0050 As String 'ゼロカット
        Dim D0060 As Integer    'UP
        Dim D0070 As String
        Dim D0080 As Integer    'E件数
        Dim D0090 As Integer    'N件数
        Dim D0100 As Integer    'D件数
        Dim D0110 As String
        '------------------------
        Dim K0030 As String     '登録日
        Dim K0060 As String     '登録担当者NO
        Dim K0061 As String     '更新担当者NO

    End Structure

    Public RS_D_TIDO As ADODB.Recordset
    Public D_TIDO As D_TIDO_REC

    Public D_TIDO_TB() As D_TIDO_REC
    Public D_TIDO_CNT As Integer

    Public Structure D_TIDO_REC
        Dim D0010 As Integer                            'レジ番号
        Dim D0020 As String                             'レシート項目
        ''' <summary>
        ''' A record that was never loaded holds 0 in D0030, which matches neither of the two values
        ''' listed beside it.
        ''' </summary>
        Dim D0030 As Integer                            '完了有+ 1:未処理　9:完了
        Dim D0040 As Integer                            '伝票番号
        Dim D0050 As String                             '営業日付
        Dim D0060 As Integer                            '商品コード
        Dim D0070 As String                             '商品名
        Dim D0075 As String                             '部門番号
        Dim D0080 As Integer                            '数量
        Dim D0090 As Integer                            'センジュチカ
        Dim D0100 As String                             '操作コード　0102:入 0202:出
        Dim D0110 As Integer                            '売価
        Dim D0120 As Integer                            '原価
        Dim D0130 As Integer                            'VER
        Dim D0140 As String                             '時刻
    End Structure

    Public RS_D_OLKN As ADODB.Recordset
    Public D_OLKN As D_OLKN_REC
    Public Structure D_OLKN_REC
        Dim D0010 As Integer                            '管理番号
        Dim D0020 As String                             'レジ番号
        Dim D0030 As String                             '営業日付
        Dim D0032 As String                             '処理年月
        Dim D0034 As String                             '請求番号
        Dim D0036 As String                             '取込日付
        Dim D0040 As String                             '顧客コード
        Dim D0050 As String                             '顧客名カナ
        Dim D0060 As String                             '変更区分
        Dim D0070 As String                             '自動保留入力
        Dim D0080 As String                             '送信要求区分
        Dim D0090 As String                             '処理区分
        Dim D0100 As String                             '計上日付
        Dim D0110 As String                             '連絡先
        Dim D0120 As String                             '指導者
    End Structure

    Public RS_D_OLSK As ADODB.Recordset
    Public D_OLSK As D_OLSK_REC
    Public D_OLSK_TB() As D_OLSK_REC
    Public D_OLSK_CNT As Integer
    ''' <summary>
    ''' In D_OLSK_REC only D0020 through D0050 are Integer. Every other member, including userid and
    ''' seikyu, is a String that must be converted before any arithmetic.
    ''' </summary>
    Public Structure D_OLSK_REC
        Dim D0010 As String                             '管理番号
        Dim D0020 As Integer                            '行番号
        Dim D0030 As Integer                            '状況区分
        Dim D0040 As Integer                            '一部未区分
        Dim D0050 As Integer                            '発生日付（上２桁）
        Dim D0060 As String                             '発生日付　（６桁）
        Dim D0070 As String                             '保留区分
        Dim D0080 As String                             '送信要求区分
        Dim D0090 As String                             '処理区分
        Dim D0100 As String                             '計上日付
        Dim D0110 As String                             '商品コード
        Dim D0120 As String                             '明細名称
        Dim D0130 As String                             '数量
        Dim D0140 As String                             '形式区分
        Dim D0150 As String                             '単位区分
        Dim D0160 As String                             '金額
        Dim D0170 As String                             '変更区分
        Dim D0180 As String                             '作動区分
        '支払データ移行
        Dim userid As String                            'ユーザーID
        Dim seikyu As String                            '顧客請求日
    End Structure

    Public RS_D_JBAI As ADODB.Recordset
    Public D_JBAI As D_JBAI_REC

    Public D_JBAI_TB() As D_JBAI_REC
    Public D_JBAI_CNT As Integer
    ''' <summary>
    ''' D_JBAI_PRINT_TB shares D_JBAI_REC with D_JBAI_TB, so rows can be copied into it by
    ''' assignment. It keeps its own counter.
    ''' </summary>
    Public D_JBAI_PRINT_TB() As D_JBAI_REC          'V07
    Public D_JBAI_PRINT_CNT As Integer              'V07
    '書く払い対応に関しての修正
    Public Structure D_JBAI_REC
        Dim D0010 As String                             '処方番号
        Dim D0020 As Integer                            '変更日付（年）
        Dim D0025 As Integer                            '変更日付（月＋１）
        Dim D0030 As Integer                            '変更日付（日）
        Dim D0040 As Integer                            '有効期限（西暦４桁）
        Dim D0050 As Integer                            '有効期限（年月日　数字６桁）
        Dim D0060 As String                             '処理番号
        Dim KENSU As Integer                            '件数
        Dim KNAME As String                             '顧客名
        Dim SEIKY As String                             '請求月
        Dim YUBIN As String                             '郵便番号
        Dim ADDRS As String                             '住所
        Dim TANTO As String                             '経営種別
        Dim SELKB As String
        Dim PRTIX As Integer
    End Structure

    'V07 New
    Public D_JBAI_TSUKI_TB() As String
    ''' <summary>
    ''' D_JBAI_TSUKI_CNT counts entries in the String array declared above it, which is Nothing
    ''' until it is ReDimmed.
    ''' </summary>
    Public D_JBAI_TSUKI_CNT As Integer

    Public RS_D_JBSK As ADODB.Recordset
    Public D_JBSK As D_JBSK_REC
    ''' <summary>
    ''' D_JBSK_TB is dynamic and is paired with D_JBSK_CNT. D0010 is the only Integer member, and
    ''' the other three members are Strings.
    ''' </summary>
    Public D_JBSK_TB() As D_JBSK_REC
    Public D_JBSK_CNT As Integer
    Public Structure D_JBSK_REC

        Dim D0010 As Integer
        Dim D0020 As String
        Dim D0030 As String
        Dim D0040 As String

    End Structure

    Public RS_D_JBST As ADODB.Recordset
    Public D_JBST As D_JBST_REC
    ''' <summary>
    ''' D_JBST_TB follows the same pattern: a dynamic array with an Integer counter, where D0010 and
    ''' D0020 are Integer and D0030 is a String.
    ''' </summary>
    Public D_JBST_TB() As D_JBST_REC
    Public D_JBST_CNT As Integer
    Public Structure D_JBST_REC
        Dim D0010 As Integer
        Dim D0020 As Integer
        Dim D0030 As String

    End Structure

End Module
