Imports ADODB
Imports System.Security.Cryptography
Imports System.Text

Module mod78NSIPS
    Private pOpenF As Boolean

    Private pDBMSY_FILE As String
    Private pDBMSY_CONNECT As String
    Private m_DB As ADODB.Connection = Nothing
    Private pDbMutex As System.Threading.Mutex = Nothing
    Private pMutexF As Boolean = False '排他制御ステータスフラグ
    Dim DUBUG_FLG As Boolean = False

    ''' <summary>
    ''' NSIPS_WATCH_MAIN rebuilds this list after sorting, so its indexes line up with the local
    ''' FILE_LIST there; that is what lets COPY_BACKUP_FOLDER take only an index. FILE_PATH points
    ''' at the data-folder copy of the file.
    ''' </summary>
    Private NSIPS_FILE_LIST() As FILE_LIST_REC
    Private NSIPS_FILE_LIST_CNT As Integer
    ''' <summary>
    ''' READ_NSIPS_FILE sets this to the creation time of the data file it is reading, so after an
    ''' intake pass it reflects the last file read.
    ''' </summary>
    Private NSIPS_DATA_DATETIME As DateTime

    '施設コード
    Private SHISETSU_CODE As Integer

    ''' <summary>
    ''' Folder scanned for *.txt index files; a name found here is only processed when a file of the
    ''' same name also exists in NSIPS_DATA_PATH. If either path is blank, NSIPS_WATCH_MAIN returns
    ''' before either pass runs. MAKE_NSIPS_FOLDER creates both folders when they are set.
    ''' </summary>
    Public NSIPS_PATH As String
    Public NSIPS_INDEX_PATH As String
    Public NSIPS_DATA_PATH As String

    ''' <summary>
    ''' Shared recordset over D_SIPS. D_SIPS_GETDATA reads whichever row it is currently positioned
    ''' on, so a caller must open and position it first. READ_NSIPS_FILE and both passes of
    ''' NSIPS_WATCH_MAIN reassign it, so a routine cannot expect it to stay put across a call to
    ''' another of these routines.
    ''' </summary>
    Public RS_D_SIPS As Recordset
    '=====================================================================================
    'OCR情報レコード
    '
    '　NSIPSファイル
    '
    '=====================================================================================
    Public Structure D_SIPS_REC
        ''' <summary>
        ''' D0010 and D0020 together key a row: NSIPS_WATCH_MAIN sets D0010 to the data file's
        ''' write-time sort key and D0020 to the file name, and D_SIPS_UPD_UPDKBN uses the same pair
        ''' to find the row again. D0030 is the first letter of the file name, and A, B, U or D
        ''' select the action in the second pass. D0040 is the status: 0 pending, 1 written, 2
        ''' skipped as older than the start date, 3 failed.
        ''' </summary>
        Dim D0010 As String  '日時
        Dim D0020 As String  'ファイル名
        Dim D0030 As String  '区分
        Dim D0040 As Integer '区分

        ''' <summary>
        ''' READ_NSIPS_FILE takes this from field 12 of the file's first line, and may replace it
        ''' with "NODATA" when a U file has no A row in D_SIPS. In the second pass, characters 2 to
        ''' 16 give the prescription number that the U file replaces.
        ''' </summary>
        Dim D0120 As String  '変更元ファイル名
        ''' <summary>
        ''' When M_SYSF_TB(1).PARA2 = 126, a code read from more than five characters but valued
        ''' 10000 to 99999 gets a leading 9; see READ_NSIPS_FILE.
        ''' </summary>
        Dim D1020 As Integer '患者
        Dim D1030 As String  '患者名
        Dim D1040 As String  '略称
        Dim D1050 As Integer '生年月日
        Dim D1060 As Integer '性別
        Dim D1070 As String  '郵便番号
        Dim D1080 As String  '住所
        Dim D1090 As String  '電話番号
        Dim D1120 As String  '診療科名
        Dim D1130 As Integer '保険
        Dim D1140 As String  '負担割合
        Dim D1150 As String  '保険者番号
        Dim D1190 As String  '施設名
        Dim D1200 As String  '施設コード
        Dim D1210 As String  '病棟
        Dim D1490 As String  '様式名
        ''' <summary>
        ''' READ_NSIPS_FILE derives this from characters of the file name (D0020), not from a field
        ''' inside the file; it becomes DM_RZPT.D0020.
        ''' </summary>
        Dim D2020 As String  '処方箋
        Dim D2030 As Integer '処方回数
        Dim D2070 As String  '発行時間
        ''' <summary>
        ''' Prescription date as yyyyMMdd text. The second pass picks only rows whose D2080 sorts at
        ''' or before today, compares it numerically with the start date, and copies it to
        ''' DM_RZPT.D0060.
        ''' </summary>
        Dim D2080 As String  '処方箋作成日
        Dim D2130 As String  '医師コード
        Dim D2140 As String  '医師種別
        Dim D2150 As String  '医師名
        Dim D2160 As String  '部署コード
        Dim D2170 As String  '部署種別
        Dim D2180 As String  '部署名
        Dim D2190 As String  '施設コード
        Dim D2200 As String  '施設名
        Dim D2250 As String  '担当薬剤師コード
        Dim D2260 As String  '薬品種別
        Dim D2270 As String  '担当薬剤師名
        ''' <summary>
        ''' The D5xxx counts come from the type-5 line of a file, columns 2 to 9 and 13 to 16.
        ''' EDIT_NSIPS_DATA sums and multiplies them into the DM_RZPT amount fields.
        ''' </summary>
        Dim D5020 As Integer '内服
        Dim D5030 As Integer '内服
        Dim D5040 As Integer '内服
        Dim D5050 As Integer '内服
        Dim D5060 As Integer '内服
        Dim D5070 As Integer '指示あり変更調剤
        Dim D5080 As Integer '内服
        Dim D5090 As Integer '内服
        Dim D5100 As Integer '内服
        Dim D5110 As Integer '内服
        Dim D5120 As Integer '内服
        Dim D5130 As Integer '頓服
        Dim D5140 As Integer '頓服日数
        Dim D5150 As Integer '頓服
        Dim D5160 As Integer '頓服
        Dim D5180 As Integer '外用
        ''' <summary>
        ''' READ_NSIPS_FILE clears the D7xxx fields on each type-1 line, then fills them from type-7
        ''' lines. When several type-7 lines match the same field, the last one wins.
        ''' </summary>
        Dim D7010 As String  '施設コード
        Dim D7012 As Integer '変更調剤料
        Dim D7014 As Integer '変更薬剤料
        Dim D7016 As Integer '一般名処方加算(変更調剤料)
        Dim D7018 As Integer '一般名処方加算(変更後薬剤料)

        Dim SELKB As String  '選択区分
    End Structure

    '=====================================================================================
    'NSIPSデータレコード
    'インデックスファイル
    '   01行目：48列： 
    '=====================================================================================
    Public Structure FILE_LIST_REC

        Dim KUBUN As String        '区分
        Dim SYOHOU_NO As String    '処方箋番号
        ''' <summary>
        ''' Only FILE_NAME and FILE_PATH are filled in this module; FILE_PATH is the full path of
        ''' the data-folder file.
        ''' </summary>
        Dim FILE_NAME As String    'ファイル名
        Dim FILE_PATH As String    'ファイルパス
    End Structure
    '=====================================================================================
    '・データベース
    '
    '   データベース
    '
    '   サーバー          :
    '   データベース名    :
    '   テーブル名        : D_SIPS
    '
    '  D0010  [Char](14)        NOT NULL  '挿入日時             YYYYMMDDHHMMSS
    '  D0020  [Char](20)        NOT NULL  'ファイル名
    '  D0030  [Char] (1)        NOT NULL  '区分
    '  D0040  [int]             NOT NULL  '区分
    '  D0120  [Char](20)                  '更新時 変更元ファイル名
    '  D1020  [int]             NOT NULL  '患者コード
    '  D1030  [Char](60)                  '患者名
    '  D1040  [Char](30)                  '略称
    '  D1050  [int]                       '生年月日
    '  D1060  [int]                       '性別
    '  D1070  [Char](10)                  '郵便番号
    '  D1080  [Char](120)                 '住所
    '  D1090  [Char](20)                  '電話番号
    '  D1120  [Char](60)                  '診療科名
    '  D1130  [int]                       '保険
    '  D1140  [Char] (1)                  '負担割合
    '  D1150  [Char] (8)                  '保険者番号
    '  D1190  [Char](60)                  '施設名
    '  D1200  [Char](60)                  '施設コード
    '  D1210  [Char] (3)                  '病棟
    '  D1490  [Char](30)                  '様式名
    '  D2020  [Char](20)                  '処方箋番号
    '  D2030  [int]                       '処方回数
    '  D2070  [Char](14)                  '発行時間
    '  D2080  [Char] (8)                  '処方箋作成日
    '  D2130  [Char](20)                  '医師コード
    '  D2140  [Char] (1)                  '医師種別
    '  D2150  [Char](50)                  '医師名
    '  D2160  [Char](20)                  '部署コード
    '  D2170  [Char] (1)                  '部署種別
    '  D2180  [Char](50)                  '部署名
    '  D2190  [Char](20)                  '施設コード
    '  D2200  [Char](50)                  '施設名
    '  D2250  [Char](20)                  '担当薬剤師コード
    '  D2260  [Char] (1)                  '薬品種別
    '  D2270  [Char](50)                  '担当薬剤師名
    '  D5020  [int]                       '内服
    '  D5030  [int]                       '内服
    '  D5040  [int]                       '内服
    '  D5050  [int]                       '内服
    '  D5060  [int]                       '内服
    '  D5070  [int]                       '指示あり変更調剤
    '  D5080  [int]                       '内服
    '  D5090  [int]                       '内服
    '  D5100  [int]                       '内服
    '  D5110  [int]                       '内服
    '  D5120  [int]                       '内服
    '  D5130  [int]                       '頓服
    '  D5140  [int]                       '頓服日数
    '  D5150  [int]                       '頓服
    '  D5160  [int]                       '頓服
    '  D5180  [int]                       '外用
    '  D7010  [Char](40)                  '施設コード
    '  D7012  [int]                       '変更調剤料
    '  D7014  [int]                       '変更薬剤料
    '  D7016  [int]                       '一般名処方加算(変更調剤料)
    '  D7018  [int]                       '一般名処方加算(変更後薬剤料)
    '
    '=====================================================================================

    'NSIPS電算データ

    Public D_SIPS As D_SIPS_REC             'OCR情報データ
    Public D_SIPS_TB() As D_SIPS_REC        'OCR情報データテーブル
    Public D_SIPS_CNT As Integer            '
    Public W_SIPS_TB() As D_SIPS_REC        'OCR情報データテーブル
    Public W_SIPS_CNT As Integer            '

    '=====================================================================================
    'DM_KNJAレコード
    '=====================================================================================
    Public RS_DM_KNJA As Recordset
    ''' <summary>
    ''' Patient row being written. EDIT_NSIPS_DATA fills it from D_SIPS, and UPDATE_KANJA_TABLE then
    ''' rebuilds it and merges in the stored D0120 and D0250 to D0270. SYOHOU_TABLE_DELETE reads its
    ''' D0120, so the order of those calls matters.
    ''' </summary>
    Public DM_KNJA As KANJA_TBL_REC
    Public KAKE_KNJA As KANJA_TBL_REC
    Public DM_KNJA_TB() As KANJA_TBL_REC
    Public DM_KNJA_CNT As Integer
    Public DM_KNJA_SEL As Integer
    Public D2_KNJA_TB() As KANJA_TBL_REC
    Public D2_KNJA_CNT As Integer
    Public D2_KNJA_SEL As Integer
    Public D3_KNJA_TB() As KANJA_TBL_REC
    Public D3_KNJA_CNT As Integer
    Public D3_KNJA_SEL As Integer

    Public SEIKYU_KNJA_TB() As KANJA_TBL_REC
    Public SEIKYU_KNJA_CNT As Integer

    Public NYUKIN_KNJA_TB() As KANJA_TBL_REC
    Public NYUKIN_KNJA_CNT As Integer


    '売掛金台帳レコード
    Public Structure KANJA_TBL_REC
        ''' <summary>
        ''' D0010 is the patient code, and D0020/D0021 hold the name split at its first space. D0050
        ''' is read as eight-character yyyyMMdd text by CAL_WAREKI, which writes D0060 and D0061,
        ''' and by the age calculation in EDIT_NSIPS_DATA. D0090 = "0" is the value
        ''' CHECK_KAIKEI_LOCK accepts as not in accounting. D0120 is a key for M_SSET_GET and for a
        ''' second MISYU_URIAGE_KEIJYO call.
        ''' </summary>
        Dim D0010 As Integer  '
        Dim D0020 As String   '
        Dim D0021 As String   '
        Dim D0030 As String   '
        Dim D0040 As String   '
        Dim D0050 As String   '
        Dim D0060 As String   '
        Dim D0061 As String   '
        Dim D0070 As String
        Dim D0080 As String
        Dim D0085 As String
        Dim D0090 As String
        Dim D0100 As String
        Dim D0101 As String
        Dim D0110 As String
        Dim D0111 As String
        Dim D0120 As Integer
        Dim D0130 As Integer
        Dim D0140 As String
        Dim D0150 As String
        Dim D0160 As String
        Dim D0170 As String
        Dim D0180 As String
        Dim D0190 As String
        Dim D0200 As String
        Dim D0210 As String
        Dim D0220 As String
        Dim D0230 As String
        Dim D0240 As String
        Dim D0250 As String
        Dim D0260 As String
        Dim D0270 As String
        Dim D0280 As Integer
        Dim D0290 As String
        Dim D0300 As String
        Dim D0310 As String
        Dim D0320 As String
        Dim D0330 As String
        Dim D0340 As String
        Dim D0350 As String

        Dim 売掛件数 As Integer
        Dim 売掛数２ As Integer
        Dim 売掛金額 As Integer
        Dim 入金金額 As Integer

        Dim 前月入金 As Integer
        Dim 売掛残高 As Integer
        Dim 過去残高 As Integer

        Dim 病院名称 As String

        Dim 入金日 As String
        Dim 締日 As String
        Dim COMENT As String
        Dim SELKBN As String
        Dim ONLKBN As String

        Dim SELSEQ As Integer
    End Structure

    '==================================================================================================
    Public RS_DM_KNJS As Recordset
    Public DM_KNJS As DM_KNJS_REC
    Public DM_KNJS_TB() As DM_KNJS_REC
    Public DM_KNJS_CNT As Integer

    Public Structure DM_KNJS_REC
        Dim D0410 As Integer  '
        Dim D0420 As String   '
        Dim D0430 As String   '
        Dim D0440 As Integer   '
        Dim SNAME As String   '
    End Structure
    '==================================================================================================
    Public RS_DM_RZPT As Recordset
    Public W_RZPT As DM_RZPT_REC
    Public W_RZPT_TB() As DM_RZPT_REC
    Public W_RZPT_CNT As Integer
    Public DM_RZPT As DM_RZPT_REC
    Public DM_RZPT_VALID As DM_RZPT_REC
    Public DM_RZPT_TB() As DM_RZPT_REC
    Public DM_RZPT_CNT As Integer
    Public DM_RZPT_SEL As Integer
    Public DM_RZPT_PRT As DM_RZPT_REC
    Public DM_RZPT_BAK As DM_RZPT_REC
    Public BM_RZPT As DM_RZPT_REC

    ''' <summary>
    ''' TENSU_HENKOU_KEISAN sets each of these to the change for one slot: the entered value minus
    ''' the imported value, or 0 when nothing was entered.
    ''' </summary>
    Public W_RZPT_HENK1 As Integer
    Public W_RZPT_HENK2 As Integer
    Public W_RZPT_HENK3 As Integer
    Public W_RZPT_HENK4 As Integer

    ''' <summary>
    ''' Results of TENSU_HENKOU_KEISAN. EDIT_NSIPS_DATA copies W_RZPT_HENKN to DM_RZPT.D1230 and
    ''' W_RZPT_HENKO to D1240. Because these are module fields, a call that returns early leaves the
    ''' previous values in place.
    ''' </summary>
    Public W_RZPT_KANRI As Double
    Public W_RZPT_GOKEI As Double
    Public W_RZPT_FUTAN As Double
    Public W_RZPT_HENKN As Double
    Public W_RZPT_HENKO As Double

    '売掛残高レコード
    Public Structure DM_RZPT_REC
        ''' <summary>
        ''' The key is D0010 (patient) plus D0020 (prescription number). D0190 selects which rows
        ''' GET_SYOHOU_TABLE_VALID deletes ('1') and which it returns ('0'). SYOHOU_TABLE_DELETE
        ''' removes a row only when its D1090 is 0; SYOHO_GETALL reads D1090 as PAID and lists only
        ''' rows with D1080 not 0. D1210 to D1216 hold imported amounts, and D1220 to D1226 hold
        ''' values entered later, which a re-import keeps.
        ''' </summary>
        Dim TENPO As Integer  '
        Dim D0010 As Integer
        Dim D0020 As String
        Dim D0030 As String
        Dim D0031 As String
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
        Dim D0150 As Integer
        Dim D0160 As Integer
        Dim D0170 As Integer
        Dim D0180 As Integer
        Dim D0185 As Integer
        Dim D0190 As String
        Dim D0200 As String
        Dim D0205 As Integer
        Dim D0210 As String
        Dim D0220 As String
        Dim D0225 As String
        Dim D0230 As String
        Dim D0235 As String
        Dim D0240 As String
        Dim D1010 As Integer
        Dim D1020 As Integer
        Dim D1030 As Integer
        Dim D1040 As String
        Dim D1050 As String
        Dim D1060 As String
        Dim D1070 As String
        Dim D1080 As Integer
        Dim D1090 As Integer
        Dim D1100 As Integer
        Dim D1110 As Integer
        Dim D1120 As String
        Dim D1130 As String
        Dim D1210 As Integer
        Dim D1212 As Integer
        Dim D1214 As Integer
        Dim D1216 As Integer
        Dim D1220 As Integer
        Dim D1222 As Integer
        Dim D1224 As Integer
        Dim D1226 As Integer
        Dim D1230 As Integer
        Dim D1240 As Integer
        Dim D1250 As String
        Dim D1260 As String
        Dim D1270 As String
        Dim D1280 As String
        Dim D1290 As Integer

        Dim KNAME As String  '
        Dim DOCTR As String
        Dim SINKA As String
        Dim FUTAN As Integer
        Dim FUTA2 As Integer
    End Structure

    Public RS_M_KZAN As Recordset
    Public M_KZAN As M_KZAN_REC
    Public Structure M_KZAN_REC
        Dim D0010 As Integer
        Dim D0020 As String
        Dim D0030 As Integer
    End Structure

    Public RS_DM_RZSE As Recordset
    Public D_RZSE As DM_RZSE_REC
    Public Structure DM_RZSE_REC
        Dim D0010 As Integer
        Dim D0020 As String
        Dim D0030 As String
        Dim D0040 As String
        Dim D0050 As String
        Dim D0060 As String
        Dim D0070 As String
        Dim D0080 As Integer
        Dim D0090 As Integer
        Dim D0100 As Integer
        Dim D0110 As Integer
        Dim D0120 As Integer
        Dim D0130 As Integer
        Dim D0140 As Integer
        Dim D0150 As Integer
        Dim D0160 As Integer
        Dim D0170 As Integer
        Dim D0180 As Integer
        Dim D0185 As Integer
        Dim D0190 As String
        Dim D0200 As String
    End Structure

    Public SANTEI_TEN1_ARI As Integer
    Public SANTEI_TEN1_NSI As Integer

    '========================================================================================================
    '　機能：
    '　引数：
    ' 戻値：
    ' 備考：
    ' 　 　：
    '========================================================================================================
    Public Sub NSIPS_WATCH_MAIN()

        ' Both passes run under one Try. Any exception, including one from a single bad row, is
        ' logged and ends the whole call, leaving unprocessed files and pending rows for the next
        ' call.
        Try

            Dim index As Integer
            Dim child_cnt As Integer = 0

            Dim FILE_LIST() As String = Nothing
            Dim FILE_DATE() As String = Nothing

            Dim NSIPS_INDEX_FILE As String                     'NSIPSインデックスファイル
            Dim NSIPS_INDEX_PATH_FILE As String
            Dim NSIPS_DATA_FILE As String                     'NSIPSデータファイル
            Dim NSIPS_DATA_PATH_FILE As String

            Dim subJob As New clsSUBJOB

            ' SVR_POS_KBN1 enables the file intake pass and SVR_POS_KBN2 the table update pass;
            ' both run in the same call when both are nonzero.
            If SVR_POS_KBN1 <> 0 Then

                ' Exit Sub here also skips the update pass below, not just the intake.
                If NSIPS_INDEX_PATH.Trim = "" Or NSIPS_DATA_PATH.Trim = "" Then
                    Exit Sub
                End If

                'インデックスファイルとデータファイル将の枚数が一致していること 0000.indexfile 0000.datafile
                If System.IO.Directory.Exists(NSIPS_INDEX_PATH) Then
                    ' GetFiles returns full paths; the loop reduces them to bare names so the same
                    ' name can be looked up in the data folder.
                    Dim NSIPS_FILES As String() = System.IO.Directory.GetFiles(NSIPS_INDEX_PATH, "*.txt")
                    For index = 0 To NSIPS_FILES.Length - 1
                        NSIPS_FILES(index) = System.IO.Path.GetFileName(NSIPS_FILES(index))
                        If System.IO.File.Exists(NSIPS_DATA_PATH & IO.Path.DirectorySeparatorChar & NSIPS_FILES(index)) Then
                        Else
                            ' An index file with no data partner is passed to sFileDel and
                            ' skipped; nothing in the data folder is touched for it.
                            Call TraceOut("NSIPS_WATCH_MAIN:★INDEX有／DATA無( " & NSIPS_FILES(index) & " )", 8)
                            Call subJob.sFileDel(NSIPS_INDEX_PATH & IO.Path.DirectorySeparatorChar & NSIPS_FILES(index))
                            Continue For
                        End If
                        'NSIPSファイル


                        ReDim Preserve FILE_LIST(child_cnt)
                        ' FILE_LIST grows by one slot per complete pair, so child_cnt always
                        ' equals its length.
                        FILE_LIST(child_cnt) = NSIPS_FILES(index)

                        child_cnt = child_cnt + 1

                    Next
                    ' With no complete pair, FILE_LIST is still Nothing, so sorting and the
                    ' per-file loop are skipped.
                    If child_cnt > 0 Then
                        ReDim FILE_DATE(child_cnt - 1)
                        For index = 0 To child_cnt - 1
                            ' The sort key is the data file's last write time as
                            ' yyyyMMddHHmmssffff (18 digits) plus one digit for the kind letter: 0
                            ' for A, 1 for U, 2 for D. For files sharing a stamp T the keys are
                            ' T0, T1 and T2, so they order A, U, D. Names starting with any other
                            ' letter get no digit.
                            FILE_DATE(index) = System.IO.File.GetLastWriteTime(NSIPS_DATA_PATH & IO.Path.DirectorySeparatorChar & FILE_LIST(index)).ToString("yyyyMMddHHmmssffff")
                            If FILE_LIST(index).Substring(0, 1) = "A" Then
                                FILE_DATE(index) = FILE_DATE(index) & "0"
                            End If
                            If FILE_LIST(index).Substring(0, 1) = "U" Then
                                FILE_DATE(index) = FILE_DATE(index) & "1"
                            End If
                            If FILE_LIST(index).Substring(0, 1) = "D" Then
                                FILE_DATE(index) = FILE_DATE(index) & "2"
                            End If
                        Next
                        ' Array.Sort with two arrays reorders FILE_LIST together with its keys, so
                        ' both stay index-aligned and files are handled oldest first.
                        Array.Sort(FILE_DATE, FILE_LIST)
                        ' NSIPS_FILE_LIST is rebuilt in the sorted order so that
                        ' COPY_BACKUP_FOLDER(index) refers to the same file as FILE_LIST(index).
                        ReDim NSIPS_FILE_LIST(child_cnt - 1)
                        For index = 0 To child_cnt - 1
                            NSIPS_FILE_LIST(index).FILE_NAME = FILE_LIST(index)
                            NSIPS_FILE_LIST(index).FILE_PATH = NSIPS_DATA_PATH & IO.Path.DirectorySeparatorChar & FILE_LIST(index)
                        Next

                        For index = 0 To child_cnt - 1

                            ' Only the key fields and status are set here; READ_NSIPS_FILE fills
                            ' the rest. Other fields of the shared D_SIPS still hold the previous
                            ' file's values until they are overwritten.
                            D_SIPS.D0010 = FILE_DATE(index)
                            D_SIPS.D0020 = FILE_LIST(index)
                            D_SIPS.D0030 = FILE_LIST(index).Substring(0, 1)
                            D_SIPS.D0040 = 0

                            Dim SQL As String = ""
                            SQL = SQL & "SELECT * FROM D_SIPS"
                            ' A row with the same sort key and file name means this exact file was
                            ' already stored. It is then not read again, but is still passed to
                            ' sFileDel below.
                            SQL = SQL & " WHERE D0010 = '" & D_SIPS.D0010 & "'"
                            SQL = SQL & "   AND D0020 = '" & Replace(D_SIPS.D0020, "'", "''") & "'"
                            RS_D_SIPS = MSTDB.Execute(SQL)
                            Dim REC_CNT As Integer = 0
                            If Not RS_D_SIPS.EOF Then
                                REC_CNT = 1
                            End If
                            RS_D_SIPS.Close()

                            If REC_CNT = 0 Then
                                If READ_NSIPS_FILE(NSIPS_DATA_PATH & IO.Path.DirectorySeparatorChar & FILE_LIST(index)) = False Then
                                    Call TraceOut("NSIPS_WATCH_MAIN:★読み込みＮＧ( " & FILE_LIST(index) & " )", 8)
                                    ' A file that fails to parse gets an encrypted copy in the
                                    ' dated backup folder. It is not retried, because both files
                                    ' are passed to sFileDel next.
                                    Call COPY_BACKUP_FOLDER(index)
                                End If
                            End If

                            ' Both files go to sFileDel whatever the outcome above, so each pair
                            ' reaches READ_NSIPS_FILE at most once.
                            Call subJob.sFileDel(NSIPS_INDEX_PATH & IO.Path.DirectorySeparatorChar & FILE_LIST(index))
                            Call subJob.sFileDel(NSIPS_DATA_PATH & IO.Path.DirectorySeparatorChar & FILE_LIST(index))
                        Next
                    End If
                End If
            End If

            If SVR_POS_KBN2 <> 0 Then
                Dim RZPT_KIKAN_KAISI As String

                ' Either setting stops the update pass at once, and pending rows stay at status 0.
                If SYS_EDATE_JYOTAI = "900" Then
                    Exit Sub
                End If
                If SYS_NSIPS_CHECK = 1 Then
                    Exit Sub
                End If

                RZPT_KIKAN_KAISI = ""
                ' The start date comes from M_SYSF_TB(282).PARA3 and must be exactly eight
                ' characters that form a valid date when read as yyyy/MM/dd; otherwise it is
                ' cleared. PARA2 = "1" replaces it with a fixed early date, so every row passes
                ' the date check. With no usable start date the pass does not run.
                RZPT_KIKAN_KAISI = M_SYSF_TB(282).PARA3.Trim
                If RZPT_KIKAN_KAISI.Length <> 8 Then
                    RZPT_KIKAN_KAISI = ""
                Else
                    If IsDate(Mid(RZPT_KIKAN_KAISI, 1, 4) & "/" & Mid(RZPT_KIKAN_KAISI, 5, 2) & "/" & Mid(RZPT_KIKAN_KAISI, 7, 2)) = False Then
                        RZPT_KIKAN_KAISI = ""
                    End If
                End If
                If M_SYSF_TB(282).PARA2 = "1" Then 'A画面パラメーチェック0:利用なし 1:利用あり
                    RZPT_KIKAN_KAISI = "20000101"
                End If
                If RZPT_KIKAN_KAISI = "" Then
                    Exit Sub
                End If

                Dim SQL As String = ""
                SQL = SQL & "SELECT * FROM D_SIPS"
                SQL = SQL & " WHERE D0040 =  0"
                ' Only pending rows are selected, and only those whose D2080 text sorts at or
                ' before today's yyyyMMdd. A blank D2080 also passes and is set to today below.
                ' Ordering by D0010 handles rows in the write-time order set at intake.
                SQL = SQL & "   AND D2080 <= '" & Now.ToString("yyyyMMdd") & "'"
                SQL = SQL & " ORDER BY D0010"
                RS_D_SIPS = MSTDB.Execute(SQL)
                With RS_D_SIPS
                    Do Until .EOF
                        ' A row that cannot be read into D_SIPS is skipped with its status
                        ' unchanged, so it is offered again on the next call.
                        If D_SIPS_GETDATA() Then
                            ' For RESECON_NO, when DM_RZPT already holds this prescription number
                            ' under another patient code, that old code is changed to the new one
                            ' in DM_KNJA, DM_RZPT, D_URIF, D_UMEI and D_UMX2 before the row is
                            ' processed. Only the first matching DM_RZPT row is checked. Errors
                            ' are logged and processing of the row continues.
                            If M_SYSF_TB(286).PARA1 = RESECON_NO Then
                                Dim SQL1 As String = ""
                                Dim RS_DM_RZPT As ADODB.Recordset = Nothing
                                Try
                                    SQL1 = ""
                                    SQL1 = SQL1 & "SELECT * FROM DM_RZPT"
                                    SQL1 = SQL1 & " WHERE D0020 = '" & Replace(D_SIPS.D2020, "'", "''") & "'"
                                    RS_DM_RZPT = MSTDB.Execute(SQL1)
                                    If Not RS_DM_RZPT.EOF Then
                                        Dim WK_KANJA As Integer = RS_DM_RZPT.Fields("D0010").Value
                                        If D_SIPS.D1020 <> WK_KANJA Then
                                            Call TraceOut("ノア 患者コード変更 " & WK_KANJA & "→" & D_SIPS.D1020, 0)
                                            SQL1 = ""
                                            SQL1 = SQL1 & "UPDATE DM_KNJA SET D0010 = " & D_SIPS.D1020
                                            SQL1 = SQL1 & " WHERE D0010 = " & WK_KANJA
                                            MSTDB.Execute(SQL1)
                                            Call TraceOut(SQL1, 0)
                                            SQL1 = ""
                                            SQL1 = SQL1 & "UPDATE DM_RZPT SET D0010 = " & D_SIPS.D1020
                                            SQL1 = SQL1 & " WHERE D0010 = " & WK_KANJA
                                            MSTDB.Execute(SQL1)
                                            Call TraceOut(SQL1, 0)
                                            SQL1 = ""
                                            SQL1 = SQL1 & "UPDATE D_URIF SET D1020 = " & D_SIPS.D1020
                                            SQL1 = SQL1 & " WHERE D1020 = " & WK_KANJA
                                            MSTDB.Execute(SQL1)
                                            Call TraceOut(SQL1, 0)
                                            SQL1 = ""
                                            SQL1 = SQL1 & "UPDATE D_UMEI SET D1020 = " & D_SIPS.D1020
                                            SQL1 = SQL1 & " WHERE D1020 = " & WK_KANJA
                                            MSTDB.Execute(SQL1)
                                            Call TraceOut(SQL1, 0)
                                            SQL1 = ""
                                            SQL1 = SQL1 & "UPDATE D_UMX2 SET D0160 = " & D_SIPS.D1020
                                            SQL1 = SQL1 & " WHERE D0160 = " & WK_KANJA
                                            MSTDB.Execute(SQL1)
                                            Call TraceOut(SQL1, 0)
                                        End If
                                    End If
                                Catch ex As Exception
                                    Call TraceOut("ERROR " & ex.Message, 0)
                                Finally
                                    If Not RS_DM_RZPT Is Nothing Then
                                        RS_DM_RZPT.Close()
                                    End If
                                End Try
                            End If
                            ' A False from EDIT_NSIPS_DATA leaves the row at status 0, so it is
                            ' tried again on the next call.
                            If EDIT_NSIPS_DATA() Then
                                Dim WK_DATA_NAME As String = D_SIPS.D0020
                                If D_SIPS.D2080 = "" Then
                                    D_SIPS.D2080 = Now.ToString("yyyyMMdd")
                                End If
                                '2022/02 更新過去データは除外（顧客側対応）
                                If CInt(D_SIPS.D2080) >= CInt(RZPT_KIKAN_KAISI) Then
                                    ' While the patient is in accounting, the row is only logged;
                                    ' its status stays 0, so it is retried on a later call.
                                    If CHECK_KAIKEI_LOCK(D_SIPS.D1020) Then
                                        '患者情報の更新
                                        If UPDATE_KANJA_TABLE() Then
                                            '処方箋情報の更新
                                            Dim RTN As Boolean = False
                                            Dim WK_DATA_NAME_BEFORE As String = ""
                                            ' For a U row whose D0120 is neither "NODATA" nor
                                            ' empty, characters 2 to 16 of D0120 name the
                                            ' prescription being replaced. If they equal D2020,
                                            ' the update is handled as a plain overwrite.
                                            ' Substring(1, 15) throws when D0120 is shorter than
                                            ' 16 characters, ending the pass through the outer
                                            ' Catch.
                                            If D_SIPS.D0030 = "U" Then
                                                If D_SIPS.D0120 <> "NODATA" Then
                                                    If D_SIPS.D0120.Length > 0 Then
                                                        If D_SIPS.D0120.Substring(1, 15) <> D_SIPS.D2020 Then
                                                            WK_DATA_NAME_BEFORE = D_SIPS.D0120.Substring(1, 15)
                                                        End If
                                                    End If
                                                End If
                                            End If
                                            ' DM_RZPT_VALID gets the stored row for the number
                                            ' being replaced, or for D2020 when nothing is being
                                            ' replaced. GET_SYOHOU_TABLE_VALID also deletes that
                                            ' number's D0190 = '1' rows. Its D0010 is 0 when
                                            ' nothing is stored, and the update and delete
                                            ' routines test for that.
                                            If WK_DATA_NAME_BEFORE = "" Then
                                                DM_RZPT_VALID = GET_SYOHOU_TABLE_VALID(D_SIPS.D1020, D_SIPS.D2020)
                                            Else
                                                WK_DATA_NAME_BEFORE = D_SIPS.D0120.Substring(1, 15)
                                                DM_RZPT_VALID = GET_SYOHOU_TABLE_VALID(D_SIPS.D1020, WK_DATA_NAME_BEFORE)
                                                Call TraceOut("UPDATE_DATABASE_MAIN:旧ファイル名:" & D_SIPS.D0120 & "( " & WK_DATA_NAME & " )", 8)
                                            End If
                                            ' A and B insert or update the prescription. A U row
                                            ' with a changed number first removes the old number's
                                            ' row, which DM_RZPT_VALID still holds, then reloads
                                            ' DM_RZPT_VALID for the new number and inserts or
                                            ' updates. D removes only when a stored row exists;
                                            ' otherwise RTN stays False and the row ends at status
                                            ' 3, as does any other kind letter.
                                            Select Case D_SIPS.D0030
                                                Case "A"
                                                    RTN = SYOHOU_TABLE_UPDATE(WK_DATA_NAME, D_SIPS.D1020)
                                                Case "B"
                                                    RTN = SYOHOU_TABLE_UPDATE(WK_DATA_NAME, D_SIPS.D1020)
                                                Case "U"
                                                    If WK_DATA_NAME_BEFORE = "" Then
                                                        RTN = SYOHOU_TABLE_UPDATE(WK_DATA_NAME, D_SIPS.D1020)
                                                    Else
                                                        RTN = SYOHOU_TABLE_DELETE(WK_DATA_NAME, D_SIPS.D1020)
                                                        If RTN = True Then
                                                            DM_RZPT_VALID = GET_SYOHOU_TABLE_VALID(D_SIPS.D1020, D_SIPS.D2020)
                                                            RTN = SYOHOU_TABLE_UPDATE(WK_DATA_NAME, D_SIPS.D1020)
                                                        End If
                                                    End If
                                                Case "D"
                                                    If DM_RZPT_VALID.D0010 > 0 Then
                                                        RTN = SYOHOU_TABLE_DELETE(WK_DATA_NAME, D_SIPS.D1020)
                                                    Else
                                                        Call TraceOut("UPDATE_DATABASE_MAIN:区分Ｄで処方なしの為、更新しない( " & WK_DATA_NAME & " )", 8)
                                                    End If
                                                Case Else
                                                    RTN = False
                                            End Select
                                            ' Status 1 on success and 3 on failure both take the
                                            ' row out of the pending query, so failures are not
                                            ' retried automatically.
                                            If RTN = True Then
                                                Call D_SIPS_UPD_UPDKBN("1")
                                                Call TraceOut("UPDATE_DATABASE_MAIN:更新ＯＫ( " & WK_DATA_NAME & " )", 8)
                                            Else
                                                Call D_SIPS_UPD_UPDKBN("3")
                                                Call TraceOut("UPDATE_DATABASE_MAIN:★更新ＮＧ( " & WK_DATA_NAME & " )", 8)
                                            End If
                                        Else
                                            Call D_SIPS_UPD_UPDKBN("3")
                                            Call TraceOut("NSIPS_WATCH_MAIN:★患者情報の更新に失敗した（" & WK_DATA_NAME & ")", 8)
                                        End If
                                    Else
                                        Call TraceOut("NSIPS_WATCH_MAIN:★会計中データスキップ( " & WK_DATA_NAME & " )", 8)
                                    End If
                                Else
                                    Call D_SIPS_UPD_UPDKBN("2")
                                    Call TraceOut("NSIPS_WATCH_MAIN:★過去データスキップ( " & WK_DATA_NAME & " )", 8)
                                End If
                            End If
                        End If
                        ' The cursor advances for every row, including skipped and failed ones.
                        .MoveNext()
                    Loop
                    .Close()
                End With
            End If

        Catch ex As Exception
            Call TraceOut("NSIPS_WATCH_MAIN:★例外エラー " & ex.Message, 8)
        End Try

    End Sub
    '========================================================================================================
    '　機能：
    '　引数：
    '
    ' 戻値：
    ' 備考：
    ' 　 　：
    '========================================================================================================
    Private Sub D_SIPS_UPD_UPDKBN(ByVal strKUBUN As String)
        ' Sets the status of the D_SIPS row keyed by the current D_SIPS.D0010 and D0020, so it
        ' must run while D_SIPS still holds that row's key. strKUBUN is inserted without quotes,
        ' so it has to be numeric text. Errors go to ERROR_MESSAGE, and the caller is not told.
        Try
            Dim SQL As String
            SQL = ""
            SQL = SQL & "UPDATE D_SIPS"
            SQL = SQL & "   SET D0040 =  " & strKUBUN
            SQL = SQL & " WHERE D0010 = '" & D_SIPS.D0010 & "'"
            SQL = SQL & "   AND D0020 = '" & Replace(D_SIPS.D0020, "'", "''") & "'"
            MSTDB.Execute(SQL)
        Catch ex As Exception
            ERROR_MESSAGE("", "D_SIPS_UPD_UPDKBN", ex.Message)
        End Try
    End Sub
    '========================================================================================================
    '　機能：
    '
    ' 引数　：
    '
    ' 戻り値：
    ' 備考  ：
    ' 　　　：
    '========================================================================================================
    Public Function D_SIPS_GETDATA() As Boolean

        ' Copies every column of the current RS_D_SIPS row into the shared D_SIPS record, turning
        ' NULL into "" for text fields and 0 for numbers; it does not move the cursor. It returns
        ' False if any read or conversion throws, and fields before the failing one are then
        ' already overwritten. SELKB is not touched.
        D_SIPS_GETDATA = False

        Try

            With RS_D_SIPS
                'キー項目
                If IsDBNull(.Fields("D0010").Value) Then
                    D_SIPS.D0010 = ""
                Else
                    D_SIPS.D0010 = .Fields("D0010").Value
                End If
                If IsDBNull(.Fields("D0020").Value) Then
                    D_SIPS.D0020 = ""
                Else
                    D_SIPS.D0020 = .Fields("D0020").Value
                End If

                'Noah処方
                If IsDBNull(.Fields("D0030").Value) Then
                    D_SIPS.D0030 = ""
                Else
                    D_SIPS.D0030 = .Fields("D0030").Value
                End If
                If IsDBNull(.Fields("D0040").Value) Then
                    D_SIPS.D0040 = 0
                Else
                    D_SIPS.D0040 = .Fields("D0040").Value
                End If

                ' D0120 can carry the "NODATA" marker set by READ_NSIPS_FILE; NSIPS_WATCH_MAIN
                ' tests for it after this copy.
                If IsDBNull(.Fields("D0120").Value) Then
                    D_SIPS.D0120 = ""
                Else
                    D_SIPS.D0120 = .Fields("D0120").Value
                End If
                If IsDBNull(.Fields("D1020").Value) Then
                    D_SIPS.D1020 = 0
                Else
                    D_SIPS.D1020 = .Fields("D1020").Value
                End If
                If IsDBNull(.Fields("D1030").Value) Then
                    D_SIPS.D1030 = ""
                Else
                    D_SIPS.D1030 = .Fields("D1030").Value
                End If
                If IsDBNull(.Fields("D1040").Value) Then
                    D_SIPS.D1040 = ""
                Else
                    D_SIPS.D1040 = .Fields("D1040").Value
                End If
                If IsDBNull(.Fields("D1050").Value) Then
                    D_SIPS.D1050 = 0
                Else
                    D_SIPS.D1050 = .Fields("D1050").Value
                End If
                If IsDBNull(.Fields("D1060").Value) Then
                    D_SIPS.D1060 = 0
                Else
                    D_SIPS.D1060 = .Fields("D1060").Value
                End If
                If IsDBNull(.Fields("D1070").Value) Then
                    D_SIPS.D1070 = ""
                Else
                    D_SIPS.D1070 = .Fields("D1070").Value
                End If
                If IsDBNull(.Fields("D1080").Value) Then
                    D_SIPS.D1080 = ""
                Else
                    D_SIPS.D1080 = .Fields("D1080").Value
                End If
                If IsDBNull(.Fields("D1090").Value) Then
                    D_SIPS.D1090 = ""
                Else
                    D_SIPS.D1090 = .Fields("D1090").Value
                End If
                If IsDBNull(.Fields("D1120").Value) Then
                    D_SIPS.D1120 = ""
                Else
                    D_SIPS.D1120 = .Fields("D1120").Value
                End If
                If IsDBNull(.Fields("D1130").Value) Then
                    D_SIPS.D1130 = 0
                Else
                    D_SIPS.D1130 = .Fields("D1130").Value
                End If
                If IsDBNull(.Fields("D1140").Value) Then
                    D_SIPS.D1140 = ""
                Else
                    D_SIPS.D1140 = .Fields("D1140").Value
                End If
                If IsDBNull(.Fields("D1150").Value) Then
                    D_SIPS.D1150 = ""
                Else
                    D_SIPS.D1150 = .Fields("D1150").Value
                End If
                If IsDBNull(.Fields("D1190").Value) Then
                    D_SIPS.D1190 = ""
                Else
                    D_SIPS.D1190 = .Fields("D1190").Value
                End If
                If IsDBNull(.Fields("D1200").Value) Then
                    D_SIPS.D1200 = ""
                Else
                    D_SIPS.D1200 = .Fields("D1200").Value
                End If
                If IsDBNull(.Fields("D1210").Value) Then
                    D_SIPS.D1210 = ""
                Else
                    D_SIPS.D1210 = .Fields("D1210").Value
                End If
                If IsDBNull(.Fields("D1490").Value) Then
                    D_SIPS.D1490 = ""
                Else
                    D_SIPS.D1490 = .Fields("D1490").Value
                End If
                If IsDBNull(.Fields("D2020").Value) Then
                    D_SIPS.D2020 = ""
                Else
                    D_SIPS.D2020 = .Fields("D2020").Value
                End If
                If IsDBNull(.Fields("D2030").Value) Then
                    D_SIPS.D2030 = 0
                Else
                    D_SIPS.D2030 = .Fields("D2030").Value
                End If
                If IsDBNull(.Fields("D2070").Value) Then
                    D_SIPS.D2070 = ""
                Else
                    D_SIPS.D2070 = .Fields("D2070").Value
                End If
                If IsDBNull(.Fields("D2080").Value) Then
                    D_SIPS.D2080 = ""
                Else
                    D_SIPS.D2080 = .Fields("D2080").Value
                End If
                If IsDBNull(.Fields("D2130").Value) Then
                    D_SIPS.D2130 = ""
                Else
                    D_SIPS.D2130 = .Fields("D2130").Value
                End If
                If IsDBNull(.Fields("D2140").Value) Then
                    D_SIPS.D2140 = ""
                Else
                    D_SIPS.D2140 = .Fields("D2140").Value
                End If
                If IsDBNull(.Fields("D2150").Value) Then
                    D_SIPS.D2150 = ""
                Else
                    D_SIPS.D2150 = .Fields("D2150").Value
                End If
                If IsDBNull(.Fields("D2160").Value) Then
                    D_SIPS.D2160 = ""
                Else
                    D_SIPS.D2160 = .Fields("D2160").Value
                End If
                If IsDBNull(.Fields("D2170").Value) Then
                    D_SIPS.D2170 = ""
                Else
                    D_SIPS.D2170 = .Fields("D2170").Value
                End If
                If IsDBNull(.Fields("D2180").Value) Then
                    D_SIPS.D2180 = ""
                Else
                    D_SIPS.D2180 = .Fields("D2180").Value
                End If
                If IsDBNull(.Fields("D2190").Value) Then
                    D_SIPS.D2190 = ""
                Else
                    D_SIPS.D2190 = .Fields("D2190").Value
                End If
                If IsDBNull(.Fields("D2200").Value) Then
                    D_SIPS.D2200 = ""
                Else
                    D_SIPS.D2200 = .Fields("D2200").Value
                End If
                If IsDBNull(.Fields("D2250").Value) Then
                    D_SIPS.D2250 = ""
                Else
                    D_SIPS.D2250 = .Fields("D2250").Value
                End If
                If IsDBNull(.Fields("D2260").Value) Then
                    D_SIPS.D2260 = ""
                Else
                    D_SIPS.D2260 = .Fields("D2260").Value
                End If
                If IsDBNull(.Fields("D2270").Value) Then
                    D_SIPS.D2270 = ""
                Else
                    D_SIPS.D2270 = .Fields("D2270").Value
                End If
                If IsDBNull(.Fields("D5020").Value) Then
                    D_SIPS.D5020 = 0
                Else
                    D_SIPS.D5020 = .Fields("D5020").Value
                End If
                If IsDBNull(.Fields("D5030").Value) Then
                    D_SIPS.D5030 = 0
                Else
                    D_SIPS.D5030 = .Fields("D5030").Value
                End If
                If IsDBNull(.Fields("D5040").Value) Then
                    D_SIPS.D5040 = 0
                Else
                    D_SIPS.D5040 = .Fields("D5040").Value
                End If
                If IsDBNull(.Fields("D5050").Value) Then
                    D_SIPS.D5050 = 0
                Else
                    D_SIPS.D5050 = .Fields("D5050").Value
                End If
                If IsDBNull(.Fields("D5060").Value) Then
                    D_SIPS.D5060 = 0
                Else
                    D_SIPS.D5060 = .Fields("D5060").Value
                End If
                If IsDBNull(.Fields("D5070").Value) Then
                    D_SIPS.D5070 = 0
                Else
                    D_SIPS.D5070 = .Fields("D5070").Value
                End If
                If IsDBNull(.Fields("D5080").Value) Then
                    D_SIPS.D5080 = 0
                Else
                    D_SIPS.D5080 = .Fields("D5080").Value
                End If
                If IsDBNull(.Fields("D5090").Value) Then
                    D_SIPS.D5090 = 0
                Else
                    D_SIPS.D5090 = .Fields("D5090").Value
                End If
                If IsDBNull(.Fields("D5100").Value) Then
                    D_SIPS.D5100 = 0
                Else
                    D_SIPS.D5100 = .Fields("D5100").Value
                End If
                If IsDBNull(.Fields("D5110").Value) Then
                    D_SIPS.D5110 = 0
                Else
                    D_SIPS.D5110 = .Fields("D5110").Value
                End If
                If IsDBNull(.Fields("D5120").Value) Then
                    D_SIPS.D5120 = 0
                Else
                    D_SIPS.D5120 = .Fields("D5120").Value
                End If
                If IsDBNull(.Fields("D5130").Value) Then
                    D_SIPS.D5130 = 0
                Else
                    D_SIPS.D5130 = .Fields("D5130").Value
                End If
                If IsDBNull(.Fields("D5140").Value) Then
                    D_SIPS.D5140 = 0
                Else
                    D_SIPS.D5140 = .Fields("D5140").Value
                End If
                If IsDBNull(.Fields("D5150").Value) Then
                    D_SIPS.D5150 = 0
                Else
                    D_SIPS.D5150 = .Fields("D5150").Value
                End If
                If IsDBNull(.Fields("D5160").Value) Then
                    D_SIPS.D5160 = 0
                Else
                    D_SIPS.D5160 = .Fields("D5160").Value
                End If
                If IsDBNull(.Fields("D5180").Value) Then
                    D_SIPS.D5180 = 0
                Else
                    D_SIPS.D5180 = .Fields("D5180").Value
                End If
                If IsDBNull(.Fields("D7010").Value) Then
                    D_SIPS.D7010 = ""
                Else
                    D_SIPS.D7010 = .Fields("D7010").Value
                End If
                If IsDBNull(.Fields("D7012").Value) Then
                    D_SIPS.D7012 = 0
                Else
                    D_SIPS.D7012 = .Fields("D7012").Value
                End If
                If IsDBNull(.Fields("D7014").Value) Then
                    D_SIPS.D7014 = 0
                Else
                    D_SIPS.D7014 = .Fields("D7014").Value
                End If
                If IsDBNull(.Fields("D7016").Value) Then
                    D_SIPS.D7016 = 0
                Else
                    D_SIPS.D7016 = .Fields("D7016").Value
                End If
                If IsDBNull(.Fields("D7018").Value) Then
                    D_SIPS.D7018 = 0
                Else
                    D_SIPS.D7018 = .Fields("D7018").Value
                End If
            End With

            D_SIPS_GETDATA = True

        Catch ex As Exception
            ERROR_MESSAGE("", "D_SIPS_GETDATA", ex.Message)
        End Try

    End Function

    '========================================================================================================
    '　機能：
    '　引数：
    '
    ' 戻値：
    ' 備考：
    ' 　 　：
    '========================================================================================================
    Private Function READ_NSIPS_FILE(ByVal iFilePath As String) As Boolean
        ' Parses one data file into D_SIPS and calls D_SIPS_INS; the caller has already set D0010,
        ' D0020, D0030 and D0040. The first line is a header, and each later line is dispatched on
        ' its first comma-separated field as a record type. A line with fewer fields than the
        ' indexes used throws, making the result False. Depending on M_SYSF_TB(286).PARA1 and the
        ' kind letter, a second D row may be added. A file that is deliberately skipped also
        ' returns True.
        Dim RTN As Boolean = False
        Dim objSR As System.IO.StreamReader = Nothing

        Try
            Dim rowSP() As String
            Dim seikyu_flg As Boolean = False
            Dim WK_DATA_NAME_BEFORE As String = ""
            Dim WK_KUBUN5_ZAI As Integer = 0
            ' Creation time is kept here, while the sort key in NSIPS_WATCH_MAIN uses last write
            ' time.
            NSIPS_DATA_DATETIME = System.IO.File.GetCreationTime(iFilePath)

            objSR = New System.IO.StreamReader(iFilePath, System.Text.Encoding.GetEncoding("shift_jis"))

            Dim File_Name As String = System.IO.Path.GetFileName(iFilePath)
            ' The file is decoded as Shift_JIS. On an empty file ReadLine gives Nothing, which
            ' throws at Replace and returns False.
            Dim textLine As String = objSR.ReadLine()
            ' Single quotes become hyphens before splitting, so no field taken from the file
            ' contains a quote. Fields are split on every comma with no quoting rules.
            textLine = textLine.Replace("'", "-")
            rowSP = textLine.Split(",")
            Call TraceOut("NSIPS:" & File_Name & ";" & textLine, 8)
            ' Field 12 of the header names the file being replaced; it starts as the before-name
            ' and may be cleared or reset below.
            D_SIPS.D0120 = rowSP(11)
            WK_DATA_NAME_BEFORE = D_SIPS.D0120
            ' For RESECON_PH, a D file is not parsed at all. The before-name becomes the same name
            ' with A as its first letter, and control jumps to the exit block, which resubmits the
            ' newest row of that A file as a D row under this file's key. D_SIPS_INS is not called
            ' for the D file's own content.
            If M_SYSF_TB(286).PARA1 = RESECON_PH Then
                If Mid(File_Name, 1, 1) = "D" Then
                    WK_DATA_NAME_BEFORE = "A" & Mid(File_Name, 2)
                    GoTo READ_NSIPS_FILE_EXIT
                End If
            ElseIf M_SYSF_TB(286).PARA1 = RESECON_MD Then
            End If

            ' Peek returns -1 at end of stream, which ends the loop after the last line.
            Do Until objSR.Peek() < 0
                textLine = objSR.ReadLine
                textLine = textLine.Replace("'", "-")
                rowSP = textLine.Split(",")
                Call TraceOut("NSIPS:" & File_Name & ";" & textLine, 8)
                Select Case rowSP(0)
                    Case "1"
                        D_SIPS.D1020 = CInt(rowSP(1).ToString)
                        ' When PARA2 is 126, a code that reads as 10000 to 99999 but was written
                        ' with more than five characters gets 9 prefixed to the raw text. For
                        ' example, "012345" parses as 12345 and becomes CInt("9012345") = 9012345.
                        If M_SYSF_TB(1).PARA2 = 126 Then
                            If D_SIPS.D1020 >= 10000 And D_SIPS.D1020 <= 99999 Then
                                If rowSP(1).Length > 5 Then '桁数が５と６があるケースがある。
                                    D_SIPS.D1020 = CInt("9" & rowSP(1))
                                End If
                            End If
                        End If
                        D_SIPS.D1030 = rowSP(2).ToString
                        D_SIPS.D1040 = rowSP(3).ToString
                        D_SIPS.D1050 = CInt(rowSP(4).ToString)
                        D_SIPS.D1060 = CInt(rowSP(5).ToString)
                        D_SIPS.D1070 = rowSP(6).ToString
                        D_SIPS.D1080 = rowSP(7).ToString
                        D_SIPS.D1090 = rowSP(8).ToString
                        D_SIPS.D1120 = rowSP(11).ToString
                        D_SIPS.D1130 = CInt(rowSP(12).ToString)
                        D_SIPS.D1140 = rowSP(13).ToString
                        D_SIPS.D1150 = rowSP(14).ToString
                        D_SIPS.D1190 = rowSP(18).ToString
                        D_SIPS.D1200 = rowSP(19).ToString
                        ' An empty ward field is stored as "100".
                        If rowSP(20).Length > 0 Then
                            D_SIPS.D1210 = rowSP(20).ToString
                        Else
                            D_SIPS.D1210 = "100"
                        End If
                        ' The patient line needs at least 49 fields, because index 48 is read.
                        D_SIPS.D1490 = rowSP(48).ToString

                        ' D_SIPS is shared across files, so the type-7 fields are cleared here on
                        ' each patient line, before any type-7 line of this file sets them.
                        D_SIPS.D7010 = ""
                        D_SIPS.D7012 = 0
                        D_SIPS.D7014 = 0
                        D_SIPS.D7016 = 0
                        D_SIPS.D7018 = 0

                    Case "2"
                        ' Only the first type-2 line of a file is used; seikyu_flg makes later
                        ' ones be ignored.
                        If seikyu_flg = False Then
                            ' D2020 comes from the file name. For RESECON_MO, an A file named 'A'
                            ' + fifteen characters + '00000.txt' gives those fifteen characters
                            ' plus 00000 from Mid(2, 20). U and D files get the same value from
                            ' characters 2 to 16 plus '00000'. Other settings take characters 2 to
                            ' 16.
                            If M_SYSF_TB(286).PARA1 = RESECON_MO Then  'リンク元ファイル名（sips）
                                If Mid(D_SIPS.D0020, 1, 1) = "U" Or Mid(D_SIPS.D0020, 1, 1) = "D" Then
                                    D_SIPS.D2020 = Mid(D_SIPS.D0020, 2, 15) & "00000"
                                Else
                                    D_SIPS.D2020 = Mid(D_SIPS.D0020, 2, 20)
                                End If
                            Else
                                D_SIPS.D2020 = Mid(D_SIPS.D0020, 2, 15)
                            End If
                            D_SIPS.D2030 = rowSP(2)
                            D_SIPS.D2070 = rowSP(6)
                            If D_SIPS.D2070 = "" Then
                                D_SIPS.D2070 = Mid(D_SIPS.D0010, 1, 8)
                            End If
                            D_SIPS.D2080 = rowSP(7)
                            D_SIPS.D2130 = rowSP(12).ToString
                            D_SIPS.D2150 = rowSP(14).ToString
                            D_SIPS.D2190 = rowSP(18).ToString
                            D_SIPS.D2200 = rowSP(19).ToString
                            D_SIPS.D2250 = rowSP(24).ToString
                            D_SIPS.D2260 = rowSP(25).ToString
                            D_SIPS.D2270 = rowSP(26).ToString
                            seikyu_flg = True
                        End If
                    Case "3"
                    Case "4"
                    Case "5"
                        ' WK_KUBUN5_ZAI records that the file had a type-5 line, which the
                        ' RESECON_NG check after the loop uses. Empty fields become 0, and columns
                        ' 10 to 12 are not read.
                        WK_KUBUN5_ZAI = 1
                        If rowSP(1).Length > 0 Then
                            D_SIPS.D5020 = CInt(rowSP(1).ToString)
                        Else
                            D_SIPS.D5020 = 0
                        End If
                        If rowSP(2).Length > 0 Then
                            D_SIPS.D5030 = CInt(rowSP(2).ToString)
                        Else
                            D_SIPS.D5030 = 0
                        End If
                        If rowSP(3).Length > 0 Then
                            D_SIPS.D5040 = CInt(rowSP(3).ToString)
                        Else
                            D_SIPS.D5040 = 0
                        End If
                        If rowSP(4).Length > 0 Then
                            D_SIPS.D5050 = CInt(rowSP(4).ToString)
                        Else
                            D_SIPS.D5050 = 0
                        End If
                        If rowSP(5).Length > 0 Then
                            D_SIPS.D5060 = CInt(rowSP(5).ToString)
                        Else
                            D_SIPS.D5060 = 0
                        End If
                        If rowSP(6).Length > 0 Then
                            D_SIPS.D5070 = CInt(rowSP(6).ToString)
                        Else
                            D_SIPS.D5070 = 0
                        End If
                        If rowSP(7).Length > 0 Then
                            D_SIPS.D5080 = CInt(rowSP(7).ToString)
                        Else
                            D_SIPS.D5080 = 0
                        End If
                        If rowSP(8).Length > 0 Then
                            D_SIPS.D5090 = CInt(rowSP(8).ToString)
                        Else
                            D_SIPS.D5090 = 0
                        End If
                        If rowSP(12).Length > 0 Then
                            D_SIPS.D5130 = CInt(rowSP(12).ToString)
                        Else
                            D_SIPS.D5130 = 0
                        End If
                        If rowSP(13).Length > 0 Then
                            D_SIPS.D5140 = CInt(rowSP(13).ToString)
                        Else
                            D_SIPS.D5140 = 0
                        End If
                        If rowSP(14).Length > 0 Then
                            D_SIPS.D5150 = CInt(rowSP(14).ToString)
                        Else
                            D_SIPS.D5150 = 0
                        End If
                        If rowSP(15).Length > 0 Then
                            D_SIPS.D5160 = CInt(rowSP(15).ToString)
                        Else
                            D_SIPS.D5160 = 0
                        End If
                    Case "6"
                    Case "7"
                        Call TraceOut(D_SIPS.D1020 & " " & textLine, 8)
                        ' The code is in field 3 and the amount in field 6. Both code lists write
                        ' the same pair, D7010/D7012, so a file with two matching lines keeps the
                        ' later one. Codes not listed are ignored.
                        Select Case rowSP(2)
                            Case "440006710", "440006810", "440006910", "440007010", "440007110", "440007210", "440007310", "440007410", "440007510"    ' 内服
                                D_SIPS.D7010 = rowSP(2)
                                D_SIPS.D7012 = CInt(rowSP(5))
                            Case "440007810", "440007910", "440008010", "440008110", "440008210", "440008310", "440008410"    ' 内服
                                D_SIPS.D7010 = rowSP(2)
                                D_SIPS.D7012 = CInt(rowSP(5))
                            Case "440003170"    '変更後薬剤料
                                D_SIPS.D7014 = CInt(rowSP(5))
                            Case "440002970"    '一般名加算(変更調剤料)
                                D_SIPS.D7016 = CInt(rowSP(5))
                            Case "440008770"    '一般名加算(薬剤料)
                                D_SIPS.D7018 = CInt(rowSP(5))
                            Case Else

                        End Select
                End Select
            Loop


            ' For RESECON_NG, a file with no type-5 line is logged and counted as handled without
            ' calling D_SIPS_INS. The caller then passes it to sFileDel like any other file.
            If M_SYSF_TB(286).PARA1 = RESECON_NG Then
                If WK_KUBUN5_ZAI = 0 Then
                    File_Name = System.IO.Path.GetFileName(iFilePath)
                    Call TraceOut("UPDATE_DATABASE_MAIN:★不要データスキップ( " & File_Name & " ) Kubun 5 Nothing", 0)
                    RTN = True
                    Exit Try
                End If
            End If


            ' For RESECON_MD, a before-name that differs from this file's name only in its first
            ' letter is cleared. With before-name 'A' + X and file name 'U' + X, the WK_LEN
            ' characters after the first letter match, so no D row is made.
            If WK_DATA_NAME_BEFORE <> "" Then
                If M_SYSF_TB(286).PARA1 = RESECON_MD Then
                    Dim WK_LEN As Integer
                    WK_LEN = WK_DATA_NAME_BEFORE.Length - 1
                    If Mid(D_SIPS.D0020, 2, WK_LEN) = Mid(WK_DATA_NAME_BEFORE, 2) Then
                        Call TraceOut("変更元ファイル名リセット　" & WK_DATA_NAME_BEFORE, 0)
                        WK_DATA_NAME_BEFORE = ""
                    End If
                End If
            End If
            ' A U file with no before-name is checked for its A counterpart in D_SIPS. When none
            ' exists, D0120 becomes "NODATA", which EDIT_NSIPS_DATA turns into DM_RZPT.D1260 = "1"
            ' and which stops NSIPS_WATCH_MAIN from looking for a replaced number. For RESECON_MO
            ' and RESECON_NG the counterpart name is 'A' + characters 2 to 16 + '00000.txt';
            ' otherwise it is 'A' + the rest of this name.
            If WK_DATA_NAME_BEFORE = "" Then
                If Mid(File_Name, 1, 1) = "U" Then
                    Select Case M_SYSF_TB(286).PARA1
                        Case RESECON_MO, RESECON_NG 'リンク向け
                            Dim SQL1 As String
                            SQL1 = ""
                            SQL1 = SQL1 & "SELECT * FROM D_SIPS"
                            SQL1 = SQL1 & " WHERE D0020 =  '" & "A" & Replace(Mid(File_Name, 2, 15), "'", "''") & "00000.txt" & "'"
                            RS_D_SIPS = MSTDB.Execute(SQL1)
                            If RS_D_SIPS.EOF Then
                                D_SIPS.D0120 = "NODATA"
                            End If
                            RS_D_SIPS.Close()
                        Case Else
                            Dim SQL1 As String
                            SQL1 = ""
                            SQL1 = SQL1 & "SELECT * FROM D_SIPS"
                            SQL1 = SQL1 & " WHERE D0020 =  '" & "A" & Replace(Mid(File_Name, 2), "'", "''") & "'"
                            RS_D_SIPS = MSTDB.Execute(SQL1)
                            If RS_D_SIPS.EOF Then
                                D_SIPS.D0120 = "NODATA"
                            End If
                            RS_D_SIPS.Close()
                    End Select
                End If

            End If

            ' Called with D_SIPS as it stands after parsing, with its key and status as set by the
            ' caller.
            Call D_SIPS_INS()
            ' For RESECON_NO, when a U file's prescription already exists in DM_RZPT with a
            ' different D0060, a second record is passed to D_SIPS_INS. It keeps the same D0010
            ' key, changes the name and kind to D, and sets D2080 back to the stored D0060. The
            ' before-name is cleared so the exit block does not add another D row.
            If M_SYSF_TB(286).PARA1 = RESECON_NO Then
                Dim RESE_KIJUTU_NENGETSU As String = ""
                If Mid(D_SIPS.D0020, 1, 1) = "U" Then
                    Dim SQL1 As String = ""
                    SQL1 = ""
                    SQL1 = SQL1 & "SELECT * FROM DM_RZPT"
                    SQL1 = SQL1 & " WHERE D0020 = '" & Replace(Mid(D_SIPS.D0020, 2, 15), "'", "''") & "'"
                    Dim RS_DM_RZPT As Recordset = MSTDB.Execute(SQL1)
                    If Not RS_DM_RZPT.EOF Then
                        If IsDBNull(RS_DM_RZPT.Fields("D0060").Value) Then
                            RESE_KIJUTU_NENGETSU = ""
                        Else
                            RESE_KIJUTU_NENGETSU = RS_DM_RZPT.Fields("D0060").Value
                        End If
                        If D_SIPS.D2080 <> RESE_KIJUTU_NENGETSU Then
                            WK_DATA_NAME_BEFORE = ""
                            D_SIPS.D0020 = "D" & Mid(D_SIPS.D0020, 2)
                            D_SIPS.D0030 = "D"
                            D_SIPS.D0040 = 0
                            D_SIPS.D2080 = RESE_KIJUTU_NENGETSU
                            Call D_SIPS_INS()
                        End If
                    End If
                    RS_DM_RZPT.Close()
                End If
            End If

READ_NSIPS_FILE_EXIT:
            ' When a before-name remains, the newest D_SIPS row stored under that name is loaded
            ' into D_SIPS; '.txt' is appended to the name when missing. The row gets this file's
            ' D0010 key, a leading D in its name and status 0, and goes to D_SIPS_INS, so the
            ' second pass handles it as a delete. Afterwards D_SIPS holds this copied row, not the
            ' file just read.
            If WK_DATA_NAME_BEFORE <> "" Then
                Dim SIPS_KEY As String = D_SIPS.D0010

                Dim SQL As String = ""
                SQL = SQL & "SELECT * FROM D_SIPS"
                If Microsoft.VisualBasic.Right(WK_DATA_NAME_BEFORE, 4) = ".txt" Then
                    SQL = SQL & " WHERE D0020 =  '" & Replace(WK_DATA_NAME_BEFORE, "'", "''") & "'"
                Else
                    SQL = SQL & " WHERE D0020 =  '" & Replace(WK_DATA_NAME_BEFORE, "'", "''") & ".txt" & "'"
                End If
                SQL = SQL & " ORDER BY D0010 DESC"
                RS_D_SIPS = MSTDB.Execute(SQL)
                If Not RS_D_SIPS.EOF Then
                    If D_SIPS_GETDATA() Then
                        D_SIPS.D0010 = SIPS_KEY
                        D_SIPS.D0020 = "D" & Mid(D_SIPS.D0020, 2)
                        D_SIPS.D0030 = "D"
                        D_SIPS.D0040 = 0
                        Call D_SIPS_INS()
                    End If
                End If
                RS_D_SIPS.Close()
            End If
            ' Also reached through the jump from the RESECON_PH branch.
            RTN = True

        Catch ex As Exception
            Call TraceOut("READ_NSIPS_FILE:★例外エラー " & ex.Message, 8)

        Finally
            ' The reader is closed in every case, including after a parse exception.
            If Not (objSR Is Nothing) Then
                objSR.Close()
            End If

        End Try

        READ_NSIPS_FILE = RTN

    End Function

    '========================================================================================================
    '　機能：
    '　引数：
    '
    ' 戻値：
    ' 備考：
    ' 　 　：
    '========================================================================================================
    Private Function EDIT_NSIPS_DATA() As Boolean
        ' Builds DM_KNJA and DM_RZPT from D_SIPS, refreshes the M_IKKN, M_SRKA and M_YAKU master
        ' rows, carries over values stored with an existing DM_RZPT row, and computes change
        ' amounts. It returns True only when everything up to the end ran. A failed DM_RZPT lookup
        ' or any exception returns False, and D_SIPS status is not touched.
        EDIT_NSIPS_DATA = False
        Try
            Dim SQL As String = ""
            Dim KANJYA_NAME_WK As Integer
            Dim WK_IRYOKIKAN_CODE As String

            ' Resetting to Nothing clears every field, so nothing from the previous row leaks into
            ' the new records.
            DM_KNJA = Nothing
            DM_RZPT = Nothing
            DM_RZPT_VALID = Nothing


            Dim WK_D_SIPS_D0010_YMD As String = Mid(D_SIPS.D0010, 1, 8)
            Dim WK_D_SIPS_D0010_HMS As String = Mid(D_SIPS.D0010, 9, 6)
            '未来日付は補正する（処理日に変える） 当日と比較で"1"
            If D_SIPS.D2080 > WK_D_SIPS_D0010_YMD Then
                WK_D_SIPS_D0010_YMD = Now.ToString("yyyyMMdd")
                WK_D_SIPS_D0010_HMS = Now.ToString("HHmmss")
            End If

            DM_KNJA.D0010 = D_SIPS.D1020
            ' The name is split at its first half-width space: 'AB CD EF' gives D0020 'AB' and
            ' D0021 'CD EF'. With no space, D0021 is empty.
            KANJYA_NAME_WK = D_SIPS.D1030.IndexOf(" ")
            If KANJYA_NAME_WK = -1 Then
                DM_KNJA.D0020 = D_SIPS.D1030
                DM_KNJA.D0021 = ""
            Else
                DM_KNJA.D0020 = D_SIPS.D1030.Substring(0, KANJYA_NAME_WK)
                DM_KNJA.D0021 = D_SIPS.D1030.Substring(KANJYA_NAME_WK + 1)
            End If
            If D_SIPS.D0120 = "NODATA" Then
                DM_RZPT.D1260 = "1"
            Else
                DM_RZPT.D1260 = ""
            End If
            DM_KNJA.D0030 = D_SIPS.D1040
            DM_KNJA.D0040 = D_SIPS.D1050
            DM_KNJA.D0050 = D_SIPS.D1060
            ' DM_KNJA.D0050, taken from D_SIPS.D1060, is the value converted to era form here and
            ' used as the birth date in the age calculation below.
            Call CAL_WAREKI(DM_KNJA.D0050, DM_KNJA.D0060, DM_KNJA.D0061)
            DM_KNJA.D0070 = D_SIPS.D1070
            DM_KNJA.D0080 = D_SIPS.D1080
            DM_KNJA.D0085 = D_SIPS.D1090
            DM_KNJA.D0090 = "0"
            DM_KNJA.D0100 = WK_D_SIPS_D0010_YMD
            DM_KNJA.D0101 = WK_D_SIPS_D0010_HMS
            DM_KNJA.D0110 = WK_D_SIPS_D0010_YMD
            DM_KNJA.D0111 = WK_D_SIPS_D0010_HMS
            DM_KNJA.D0120 = 0
            DM_RZPT.TENPO = 0
            DM_RZPT.D0010 = D_SIPS.D1020
            DM_RZPT.D0020 = D_SIPS.D2020
            DM_RZPT.D0030 = D_SIPS.D1140
            ' D0030 defaults to D1140. It becomes "A" when an insurer number is present, D1130 is
            ' 1, D1140 is "2", and the number, trimmed and right-aligned in eight characters,
            ' starts with "39". A six-character "391234" becomes "  391234" and does not qualify;
            ' an eight-character number starting with 39 does.
            If D_SIPS.D1150 <> "" Then
                If D_SIPS.D1130 = "1" And D_SIPS.D1140 = "2" Then
                    WK_IRYOKIKAN_CODE = D_SIPS.D1150.Trim
                    WK_IRYOKIKAN_CODE = Microsoft.VisualBasic.Right("        " & WK_IRYOKIKAN_CODE, 8)
                    If WK_IRYOKIKAN_CODE.Substring(0, 2) = "39" Then
                        DM_RZPT.D0030 = "A"
                    End If
                End If
            End If
            DM_RZPT.D0031 = D_SIPS.D1490
            DM_RZPT.D0040 = D_SIPS.D1200
            DM_RZPT.D0050 = D_SIPS.D1190
            DM_RZPT.D0060 = D_SIPS.D2080
            DM_RZPT.D0065 = D_SIPS.D2030
            'NSIPSではD2071を使用するのを止めた
            If D_SIPS.D2070.Length > 0 Then
                DM_RZPT.D0070 = D_SIPS.D2070
            Else
                DM_RZPT.D0070 = Mid(D_SIPS.D0010, 1, 14)
            End If
            ' D0080 is the sum of four type-5 counts: with D5030 = 2, D5070 = 0, D5080 = 1 and
            ' D5090 = 0 it is 3. D0120 below likewise sums D5150 and D5160.
            DM_RZPT.D0080 = Integer.Parse(D_SIPS.D5030) + Integer.Parse(D_SIPS.D5070) + Integer.Parse(D_SIPS.D5080) + Integer.Parse(D_SIPS.D5090)
            DM_RZPT.D0090 = D_SIPS.D5040
            DM_RZPT.D0100 = D_SIPS.D5020
            DM_RZPT.D0110 = D_SIPS.D5050
            DM_RZPT.D0120 = Integer.Parse(D_SIPS.D5150) + Integer.Parse(D_SIPS.D5160)
            DM_RZPT.D0121 = D_SIPS.D5150
            DM_RZPT.D0122 = D_SIPS.D5160
            ' 日数取り込み
            Dim WK_TENSU_1 As Integer
            Dim WK_TENSU_NICHI As Integer
            ' The multipliers come from M_SYSF_TB(285). The first is PARA1 if it is numeric and
            ' nonzero, else 10; the second is PARA2 if numeric and nonzero, else the first. D0130
            ' uses the second when D1140 is "4" and the first otherwise, so with both blank D5130
            ' = 250 gives 2500.
            If IsNumeric(M_SYSF_TB(285).PARA1.Trim) = True Then
                WK_TENSU_1 = M_SYSF_TB(285).PARA1.Trim
                If WK_TENSU_1 = 0 Then
                    WK_TENSU_1 = 10
                End If
            Else
                WK_TENSU_1 = 10
            End If
            If IsNumeric(M_SYSF_TB(285).PARA2.Trim) = True Then
                WK_TENSU_NICHI = M_SYSF_TB(285).PARA2.Trim
                If WK_TENSU_NICHI = 0 Then
                    WK_TENSU_NICHI = WK_TENSU_1
                End If
            Else
                WK_TENSU_NICHI = WK_TENSU_1
            End If
            If D_SIPS.D1140 = "4" Then
                DM_RZPT.D0130 = Integer.Parse(D_SIPS.D5130) * WK_TENSU_NICHI
            Else
                DM_RZPT.D0130 = Integer.Parse(D_SIPS.D5130) * WK_TENSU_1
            End If
            DM_RZPT.D0140 = D_SIPS.D5140
            DM_RZPT.D0150 = D_SIPS.D5140
            DM_RZPT.D0160 = D_SIPS.D5150
            ' For RESECON_IC, D5160 is left out of both D0170 and the total. Otherwise D0180 =
            ' D5140 + D5150 + D5160, e.g. 300 + 0 + 20 = 320.
            If M_SYSF_TB(286).PARA1 = RESECON_IC Then
                DM_RZPT.D0170 = 0
                DM_RZPT.D0180 = Integer.Parse(D_SIPS.D5140) + Integer.Parse(D_SIPS.D5150)
            Else
                DM_RZPT.D0170 = D_SIPS.D5160
                DM_RZPT.D0180 = Integer.Parse(D_SIPS.D5140) + Integer.Parse(D_SIPS.D5150) + Integer.Parse(D_SIPS.D5160)
            End If
            DM_RZPT.D0185 = "0"
            DM_RZPT.D0200 = "0"
            DM_RZPT.D0205 = 0
            DM_RZPT.D0210 = "0"
            DM_RZPT.D0220 = WK_D_SIPS_D0010_YMD
            DM_RZPT.D0225 = WK_D_SIPS_D0010_HMS
            DM_RZPT.D0230 = WK_D_SIPS_D0010_YMD
            DM_RZPT.D0235 = WK_D_SIPS_D0010_HMS
            DM_RZPT.D0240 = "0"
            If D_SIPS.D0010 <> "" Then
                ' D1010 is the hour part of D0010, characters 9 and 10.
                DM_RZPT.D1010 = Mid(D_SIPS.D0010, 9, 2)
            End If
            DM_RZPT.D1020 = 1

            ' Age at the prescription date: DateDiff counts calendar-year boundaries, and one is
            ' taken off when the birthday has not yet come. Someone born on day 15 of month 6 is
            ' therefore 39, not 40, on day 1 of month 3 forty calendar years later. Without an
            ' eight-character D0050 or a D0060, D1030 is -1. Text that is not a date throws and
            ' makes the function return False.
            If DM_KNJA.D0050 <> "" And DM_KNJA.D0050.Length = 8 And DM_RZPT.D0060 <> "" Then
                Dim DATE_BIRTH As Date = Mid(DM_KNJA.D0050, 1, 4) & "/" & Mid(DM_KNJA.D0050, 5, 2) & "/" & Mid(DM_KNJA.D0050, 7, 2)
                Dim DATE_SYOHO As Date = Mid(DM_RZPT.D0060, 1, 4) & "/" & Mid(DM_RZPT.D0060, 5, 2) & "/" & Mid(DM_RZPT.D0060, 7, 2)
                DM_RZPT.D1030 = DateDiff(DateInterval.Year, DATE_BIRTH, DATE_SYOHO, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                If DATE_SYOHO < DATE_BIRTH.AddYears(DM_RZPT.D1030) Then DM_RZPT.D1030 -= 1
            Else
                DM_RZPT.D1030 = -1
            End If
            ' Without an insurer number, D1130 = 1, D1140 = "2" and an age above 74 also set D0030
            ' to "A". An unknown age (-1) never qualifies.
            If D_SIPS.D1150 = "" Then
                If D_SIPS.D1130 = "1" And D_SIPS.D1140 = "2" Then
                    If DM_RZPT.D1030 > 74 Then
                        DM_RZPT.D0030 = "A"
                    End If
                End If
            End If
            DM_RZPT.D1040 = D_SIPS.D1150
            DM_RZPT.D1050 = D_SIPS.D2130
            '一件マスタ
            If M_IKKN_GET(DM_RZPT.D1050) Then
                M_IKKN.D0010 = D_SIPS.D2130
                M_IKKN.D0020 = D_SIPS.D2150
                M_IKKN.D0030 = D_SIPS.D2140
                M_IKKN.D0040 = D_SIPS.D2160
                M_IKKN.D0050 = D_SIPS.D2170
                M_IKKN.D0060 = D_SIPS.D2180
                If M_IKKN_UPD() = False Then
                End If
            Else
                M_IKKN.D0010 = D_SIPS.D2130
                M_IKKN.D0020 = D_SIPS.D2150
                M_IKKN.D0030 = D_SIPS.D2140
                M_IKKN.D0040 = D_SIPS.D2160
                M_IKKN.D0050 = D_SIPS.D2170
                M_IKKN.D0060 = D_SIPS.D2180
                Call M_IKKN_INS()
            End If
            '施設マスタ
            DM_RZPT.D1060 = D_SIPS.D2190
            If M_SRKA_GET(DM_RZPT.D1060) Then
                M_SRKA.D0010 = D_SIPS.D2190
                M_SRKA.D0020 = D_SIPS.D2200
                If M_SRKA_UPD() = False Then
                End If
            Else
                M_SRKA.D0010 = D_SIPS.D2190
                M_SRKA.D0020 = D_SIPS.D2200
                Call M_SRKA_INS()
            End If

            DM_RZPT.D1070 = D_SIPS.D2260
            If M_YAKU_GET(DM_RZPT.D1070) Then
                M_YAKU.D0010 = D_SIPS.D2260
                M_YAKU.D0020 = D_SIPS.D2270
                If M_YAKU_UPD() = False Then
                End If
            Else
                M_YAKU.D0010 = D_SIPS.D2260
                M_YAKU.D0020 = D_SIPS.D2270
                Call M_YAKU_INS()
            End If

            ' D1080 starts as the total D0180, and D1280 takes a copy of D0030 on each import.
            DM_RZPT.D1080 = DM_RZPT.D0180
            DM_RZPT.D1280 = DM_RZPT.D0030
            DM_RZPT.D1250 = D_SIPS.D7010
            DM_RZPT.D1210 = D_SIPS.D7012
            DM_RZPT.D1212 = D_SIPS.D7014
            DM_RZPT.D1214 = D_SIPS.D7016
            DM_RZPT.D1216 = D_SIPS.D7018
            ' The entered change values start at 0. They are replaced below, along with D1090, by
            ' those stored with an existing row for the same patient and number, so a re-import
            ' keeps them.
            DM_RZPT.D1220 = 0
            DM_RZPT.D1222 = 0
            DM_RZPT.D1224 = 0
            DM_RZPT.D1226 = 0

            Dim RS_DM_RZPT As ADODB.Recordset = Nothing
            Try
                SQL = ""
                SQL = SQL & "SELECT * FROM DM_RZPT"
                SQL = SQL & " WHERE D0010 =  " & DM_RZPT.D0010
                SQL = SQL & "   AND D0020 = '" & Replace(DM_RZPT.D0020, "'", "''") & "'"
                RS_DM_RZPT = MSTDB.Execute(SQL)
                If Not RS_DM_RZPT.EOF Then
                    If IsDBNull(RS_DM_RZPT.Fields("D1220").Value) Then
                        DM_RZPT.D1220 = 0
                    Else
                        DM_RZPT.D1220 = RS_DM_RZPT.Fields("D1220").Value
                    End If
                    If IsDBNull(RS_DM_RZPT.Fields("D1222").Value) Then
                        DM_RZPT.D1222 = 0
                    Else
                        DM_RZPT.D1222 = RS_DM_RZPT.Fields("D1222").Value
                    End If
                    If IsDBNull(RS_DM_RZPT.Fields("D1224").Value) Then
                        DM_RZPT.D1224 = 0
                    Else
                        DM_RZPT.D1224 = RS_DM_RZPT.Fields("D1224").Value
                    End If
                    If IsDBNull(RS_DM_RZPT.Fields("D1226").Value) Then
                        DM_RZPT.D1226 = 0
                    Else
                        DM_RZPT.D1226 = RS_DM_RZPT.Fields("D1226").Value
                    End If
                    If IsDBNull(RS_DM_RZPT.Fields("D1090").Value) Then
                        DM_RZPT.D1090 = 0
                    Else
                        DM_RZPT.D1090 = RS_DM_RZPT.Fields("D1090").Value
                    End If
                End If
                RS_DM_RZPT.Close()
                RS_DM_RZPT = Nothing
            Catch ex As Exception
                ERROR_MESSAGE("", "EDIT_NSIPS_DATA", ex.Message)
                If Not RS_DM_RZPT Is Nothing Then
                    RS_DM_RZPT.Close()
                End If
                ' Exit Function here returns False; the recordset is closed first if it was
                ' opened.
                Exit Function
            End Try
            '減免金・自己負担金を計算
            Call TENSU_HENKOU_KEISAN(DM_RZPT)
            DM_RZPT.D1230 = W_RZPT_HENKN '変更減免金額
            DM_RZPT.D1240 = W_RZPT_HENKO '変更自己負担金額
            ' With no change amount, all entered values and D1240 are reset, so a stored change is
            ' dropped once it no longer yields an amount.
            If DM_RZPT.D1230 = 0 Then
                DM_RZPT.D1220 = 0
                DM_RZPT.D1222 = 0
                DM_RZPT.D1224 = 0
                DM_RZPT.D1226 = 0
                DM_RZPT.D1240 = 0
            End If
            ' D1270 is stamped with SYS_EDATE on every import.
            DM_RZPT.D1270 = SYS_EDATE
            EDIT_NSIPS_DATA = True
        Catch ex As Exception
            Call TraceOut("EDIT_NSIPS_DATA:★例外エラー " & ex.Message, 8)
        End Try


    End Function

    ''' <summary>
    ''' Each change is the entered value minus the imported value for the same slot, or 0 when
    ''' nothing was entered; D1220 = 50 and D1210 = 40 give 10. The total is added to D0090 and,
    ''' times 10, to D0130; W_RZPT_HENKN is total × 10. FUTAN is GOKEI × D0040 / 1000, rounded,
    ''' times 10: GOKEI 2345 with D0040 "30" gives 70.35, then 70, then 700. HENKO subtracts D0140
    ''' from it, and for RESECON_PH also D0170.
    ''' </summary>
    Public Sub TENSU_HENKOU_KEISAN(ByVal WK_RZPT As DM_RZPT_REC)

        ' A blank D0040 would fail when used as a number below, so the routine stops before
        ' touching any result field.
        If WK_RZPT.D0040 = "" Then
            Exit Sub
        End If


        If WK_RZPT.D1220 = 0 Then
            W_RZPT_HENK1 = 0
        Else
            W_RZPT_HENK1 = WK_RZPT.D1220 - WK_RZPT.D1210 ' 変更点数１
        End If
        If WK_RZPT.D1222 = 0 Then
            W_RZPT_HENK2 = 0
        Else
            W_RZPT_HENK2 = WK_RZPT.D1222 - WK_RZPT.D1212   ' 変更点数２
        End If
        If WK_RZPT.D1224 = 0 Then
            W_RZPT_HENK3 = 0
        Else
            W_RZPT_HENK3 = WK_RZPT.D1224 - WK_RZPT.D1214   ' 変更点数３
        End If
        If WK_RZPT.D1226 = 0 Then
            W_RZPT_HENK4 = 0
        Else
            W_RZPT_HENK4 = WK_RZPT.D1226 - WK_RZPT.D1216   ' 変更点数４
        End If

        Dim WK_HENKOU_TOTAL As Integer
        WK_HENKOU_TOTAL = W_RZPT_HENK1 + W_RZPT_HENK2 + W_RZPT_HENK3 + W_RZPT_HENK4

        W_RZPT_KANRI = WK_RZPT.D0090 + WK_HENKOU_TOTAL
        W_RZPT_GOKEI = WK_RZPT.D0130 + (WK_HENKOU_TOTAL * 10)
        W_RZPT_FUTAN = Rounding((W_RZPT_GOKEI * WK_RZPT.D0040) / 1000, 0) * 10
        W_RZPT_HENKN = WK_HENKOU_TOTAL * 10 '減免額再計算
        If M_SYSF_TB(286).PARA1 = RESECON_PH Then
            ' 変更差額を自己負担額から減免額を引いたものにする
            W_RZPT_HENKO = W_RZPT_FUTAN - (WK_RZPT.D0140 + WK_RZPT.D0170)
        Else
            ' 変更点意外は掛け金額
            W_RZPT_HENKO = W_RZPT_FUTAN - (WK_RZPT.D0140)
        End If

    End Sub


    ''' <summary>
    ''' Rounds half away from zero to aDigit decimals: 7.5 gives 8, -7.5 gives Fix(-8.0) = -8, and
    ''' -7.4 gives Fix(-7.9) = -7. Zero goes through the second branch and stays 0.
    ''' </summary>
    Public Function Rounding(ByVal aValue As Double, ByVal aDigit As Integer) As Double
        Dim result As Double

        If aValue > 0 Then
            result = Int(aValue * 10 ^ aDigit + 0.5) / 10 ^ aDigit
        Else
            result = Fix(aValue * 10 ^ aDigit - 0.5) / 10 ^ aDigit
        End If

        Return result
    End Function

    ''' <summary>
    ''' ZeiKubun 0 computes base × rate / 100, and 1 computes the tax contained in a tax-inclusive
    ''' base, base × rate / (100 + rate). M_SYSF_TB(22).PARA1 adjusts the integer part: "1" rounds
    ''' half away from zero, "2" rounds up when the first decimal digit is nonzero (a fraction under
    ''' 0.1 is dropped), and anything else truncates. Base 1000 at rate 10 with kind 1 gives 90.909:
    ''' 90 truncated, 91 with "1" or "2". Other ZeiKubun values and exceptions return 0.
    ''' </summary>
    Private Function ZEI_KEISAN(ByRef ZeiKubun As Short, ByRef W_ZEITAISYOU As Integer, ByRef Zeiritsu2 As Integer) As Integer

        Try
            Dim bufKINGAKU As Decimal
            Dim bufHARA As Decimal
            Dim mm As Decimal

            Select Case ZeiKubun
                Case 0
                    '非課税
                    bufHARA = Fix(CDec(W_ZEITAISYOU * (Zeiritsu2 / 100)))
                    Select Case M_SYSF_TB(22).PARA1
                        Case "1"
                            '四捨五入
                            bufKINGAKU = W_ZEITAISYOU * (Zeiritsu2 / 100)
                            bufKINGAKU = bufKINGAKU - bufHARA
                            If bufKINGAKU >= 0 Then
                                If (bufKINGAKU * 10) < 5 Then
                                Else
                                    bufHARA = bufHARA + 1
                                End If
                            Else
                                If (bufKINGAKU * 10) > -5 Then
                                Else
                                    bufHARA = bufHARA - 1
                                End If
                            End If
                        Case "2"
                            '切り上げ
                            bufKINGAKU = W_ZEITAISYOU * (Zeiritsu2 / 100)
                            bufKINGAKU = bufKINGAKU - bufHARA
                            mm = Fix(bufKINGAKU * 10)
                            If mm >= 0 Then
                                If mm <> 0 Then
                                    bufHARA = bufHARA + 1
                                End If
                            Else
                                If mm <> 0 Then
                                    bufHARA = bufHARA - 1
                                End If
                            End If
                        Case Else
                    End Select
                    ZEI_KEISAN = Convert.ToInt32(bufHARA)

                Case 1
                    '外税
                    bufHARA = Fix(CDec(W_ZEITAISYOU * (Zeiritsu2 / (100 + Zeiritsu2))))
                    Select Case M_SYSF_TB(22).PARA1
                        Case "1"
                            '四捨五入
                            bufKINGAKU = W_ZEITAISYOU * (Zeiritsu2 / (100 + Zeiritsu2))
                            bufKINGAKU = bufKINGAKU - bufHARA
                            If bufKINGAKU >= 0 Then
                                If (bufKINGAKU * 10) < 5 Then
                                Else
                                    bufHARA = bufHARA + 1
                                End If
                            Else
                                If (bufKINGAKU * 10) > -5 Then
                                Else
                                    bufHARA = bufHARA - 1
                                End If
                            End If
                        Case "2"
                            '切り上げ
                            bufKINGAKU = W_ZEITAISYOU * (Zeiritsu2 / (100 + Zeiritsu2))
                            bufKINGAKU = bufKINGAKU - bufHARA
                            mm = Fix(bufKINGAKU * 10)
                            If mm >= 0 Then
                                If mm <> 0 Then
                                    bufHARA = bufHARA + 1
                                End If
                            Else
                                If mm <> 0 Then
                                    bufHARA = bufHARA - 1
                                End If
                            End If
                        Case Else
                    End Select
                    ZEI_KEISAN = Convert.ToInt32(bufHARA)

            End Select


        Catch ex As Exception
            TraceOut("ZEI_KEISAN:★例外エラー " & ex.Message, 0)
        End Try


    End Function

    ''' <summary>
    ''' Converts yyyyMMdd text to an era number plus a two-digit era year followed by MMdd.
    ''' WAREKI_LIST(1 to WAREKI_LIST_CNT) holds era start dates compared as text. The loop stops at
    ''' the first start later than the input, and the entry before it is the era; oGengou is that
    ''' entry's index plus one. The year is the input year minus (start year - 1), so an input four
    ''' years after the start year gives "05". A date after every start uses the last entry, and one
    ''' before the first uses entry 0. Exceptions are logged and leave the outputs unchanged.
    ''' </summary>
    Sub CAL_WAREKI(ByVal iSeireki As String, ByRef oGengou As String, ByRef oWareki As String)

        Try

            Dim I As Integer, TOSI_W As Integer, TOSI_S As Integer, bufWAREKI As String


            For I = 1 To WAREKI_LIST_CNT
                If WAREKI_LIST(I).YYYYMMDD > iSeireki Then
                    Exit For
                End If
            Next I

            I = I - 1
            oGengou = I + 1
            TOSI_S = Integer.Parse(WAREKI_LIST(I).YYYYMMDD.Substring(0, 4)) - 1

            TOSI_W = Integer.Parse(iSeireki.Substring(0, 4))

            bufWAREKI = String.Format("{0:D2}", TOSI_W - TOSI_S)
            oWareki = bufWAREKI & iSeireki.Substring(4)


        Catch ex As Exception
            Call TraceOut("CAL_WAREKI:★例外エラー " & ex.Message, 0)

        End Try

    End Sub

    '=========================================================================================================
    '　機能：会計中ステータスチェック
    '　引数：
    '　戻値：True:会計中ではない  False:会計中
    '　備考：
    '=========================================================================================================
    Private Function CHECK_KAIKEI_LOCK(ByVal intKANJYA As Integer) As Boolean

        ' Returns True when no DM_KNJA row exists for the patient, when D0090 is NULL, or when it
        ' is "0". Any other value, or an exception, returns False, which makes NSIPS_WATCH_MAIN
        ' leave the row pending.
        CHECK_KAIKEI_LOCK = False
        Dim RS As ADODB.Recordset = Nothing
        Dim SQL As String = ""
        Dim subJob As New clsSUBJOB

        Try
            SQL = SQL & "SELECT D0090"
            SQL = SQL & "  FROM DM_KNJA"
            SQL = SQL & " WHERE D0010 = " & intKANJYA

            RS = MSTDB.Execute(SQL)

            If RS.EOF Then
                CHECK_KAIKEI_LOCK = True
            Else
                If IsDBNull(RS.Fields("D0090").Value) = False Then
                    If RS.Fields("D0090").Value = "0" Then
                        CHECK_KAIKEI_LOCK = True
                    Else
                        CHECK_KAIKEI_LOCK = False
                    End If
                Else
                    CHECK_KAIKEI_LOCK = True
                End If
            End If

        Catch ex As Exception
            Call TraceOut("CHECK_KAIKEI_LOCK:★例外エラー " & ex.Message, 0)
            Call TraceOut("CHECK_KAIKEI_LOCK:★ＳＱＬ (" & SQL & ")", 0)

        Finally
            If Not RS Is Nothing Then
                RS.Close()
            End If

        End Try

    End Function

    '=========================================================================================================
    '　機能：
    '　引数：
    '　　　：
    '　戻値：
    '　備考：
    '=========================================================================================================
    Private Function UPDATE_KANJA_TABLE() As Boolean

        ' Rebuilds DM_KNJA from D_SIPS with its created and updated stamps set to now and D0090
        ' set to "0", then reads the stored row. With none, it runs the SQL from
        ' GET_KANJA_TBL_INSERT_SQL. Otherwise it keeps the stored D0120 and D0250 to D0270 and
        ' runs the SQL from GET_KANJA_TBL_UPDATE_SQL. Both builders are called only after DM_KNJA
        ' is complete. Any exception returns False and logs the SQL.
        UPDATE_KANJA_TABLE = False
        Dim RS As ADODB.Recordset = Nothing
        Dim SQL As String = ""
        Dim WK_KANJYA_NAME As Integer

        Try
            SQL = SQL & "SELECT D0090"
            SQL = SQL & "     , D0120"
            SQL = SQL & "     , D0250"
            SQL = SQL & "     , D0260"
            SQL = SQL & "     , D0270"
            SQL = SQL & "  FROM DM_KNJA"
            SQL = SQL & " WHERE D0010 = " & D_SIPS.D1020

            RS = MSTDB.Execute(SQL)

            DM_KNJA.D0010 = D_SIPS.D1020
            WK_KANJYA_NAME = D_SIPS.D1030.IndexOf(" ")
            If WK_KANJYA_NAME = -1 Then
                DM_KNJA.D0020 = D_SIPS.D1030
                DM_KNJA.D0021 = ""
            Else
                DM_KNJA.D0020 = D_SIPS.D1030.Substring(0, WK_KANJYA_NAME)
                DM_KNJA.D0021 = D_SIPS.D1030.Substring(WK_KANJYA_NAME + 1)
            End If
            DM_KNJA.D0030 = D_SIPS.D1040
            DM_KNJA.D0040 = D_SIPS.D1050
            DM_KNJA.D0050 = D_SIPS.D1060
            Call CAL_WAREKI(DM_KNJA.D0050, DM_KNJA.D0060, DM_KNJA.D0061)
            DM_KNJA.D0070 = D_SIPS.D1070
            DM_KNJA.D0080 = D_SIPS.D1080
            DM_KNJA.D0085 = D_SIPS.D1090
            DM_KNJA.D0090 = "0"
            DM_KNJA.D0100 = Now.ToString("yyyyMMdd")
            DM_KNJA.D0101 = Now.ToString("HHmmss")
            DM_KNJA.D0110 = DM_KNJA.D0100
            DM_KNJA.D0111 = DM_KNJA.D0101
            DM_KNJA.D0120 = 0

            ' D0250 to D0270 stay blank for a new patient and are taken from the stored row
            ' otherwise.
            DM_KNJA.D0240 = D_SIPS.D1120
            DM_KNJA.D0250 = ""
            DM_KNJA.D0260 = ""
            DM_KNJA.D0270 = ""

            If RS.EOF Then
                SQL = GET_KANJA_TBL_INSERT_SQL()
            Else
                If IsDBNull(RS.Fields("D0120").Value) = True Then
                    DM_KNJA.D0120 = 0
                Else
                    DM_KNJA.D0120 = RS.Fields("D0120").Value
                End If
                If IsDBNull(RS.Fields("D0250").Value) = True Then
                    DM_KNJA.D0250 = ""
                Else
                    DM_KNJA.D0250 = RS.Fields("D0250").Value
                End If
                If IsDBNull(RS.Fields("D0260").Value) = True Then
                    DM_KNJA.D0260 = ""
                Else
                    DM_KNJA.D0260 = RS.Fields("D0260").Value
                End If
                If IsDBNull(RS.Fields("D0270").Value) = True Then
                    DM_KNJA.D0270 = ""
                Else
                    DM_KNJA.D0270 = RS.Fields("D0270").Value
                End If

                SQL = GET_KANJA_TBL_UPDATE_SQL()
            End If

            MSTDB.Execute(SQL)
            UPDATE_KANJA_TABLE = True

        Catch ex As Exception
            Call TraceOut("UPDATE_KANJA_TABLE:★例外エラー " & ex.Message, 0)
            Call TraceOut("UPDATE_KANJA_TABLE:★ＳＱＬ (" & SQL & ")", 0)

        Finally
            If Not RS Is Nothing Then
                RS.Close()
            End If

        End Try

    End Function

    '=========================================================================================================
    '　機能：
    '　引数：
    'イ　　：D_SIPS
    'ロ　　：患者コードキー
    '　戻値：
    '　備考：
    '=========================================================================================================
    Public Function GET_SYOHOU_TABLE_VALID(ByVal iKanjaCode As String, ByVal iSyohouNo As String) As DM_RZPT_REC
        ' First deletes this patient's rows for the number that have D0190 = '1', then copies the
        ' D0190 = '0' row into the result and its D0030 into ZEN_HOKEN. With no such row, the
        ' result has TENPO and D0010 at 0 and ZEN_HOKEN is empty; callers test D0010 for 0.
        ' iKanjaCode goes through CInt, so non-numeric text throws. Exceptions are logged, and
        ' whatever was filled so far is returned.
        GET_SYOHOU_TABLE_VALID = Nothing
        Dim SQL As String = ""
        Dim RS As ADODB.Recordset = Nothing

        Try

            SQL = ""
            SQL = SQL & "DELETE FROM DM_RZPT"
            SQL = SQL & " WHERE D0010 =  " & CInt(iKanjaCode)
            SQL = SQL & "   AND D0020 = '" & Replace(iSyohouNo, "'", "''") & "'"
            SQL = SQL & "   AND D0190 = '1'"
            RS = MSTDB.Execute(SQL)

            SQL = ""
            SQL = SQL & "SELECT * FROM DM_RZPT"
            SQL = SQL & " WHERE D0010 =  " & CInt(iKanjaCode)
            SQL = SQL & "   AND D0020 = '" & Replace(iSyohouNo, "'", "''") & "'"
            SQL = SQL & "   AND D0190 = '0'"
            RS = MSTDB.Execute(SQL)

            GET_SYOHOU_TABLE_VALID.TENPO = 0
            GET_SYOHOU_TABLE_VALID.D0010 = 0

            ZEN_HOKEN = ""

            If RS.EOF = False Then
                GET_SYOHOU_TABLE_VALID.TENPO = RS.Fields("TENPO").Value
                GET_SYOHOU_TABLE_VALID.D0010 = RS.Fields("D0010").Value
                GET_SYOHOU_TABLE_VALID.D0020 = RS.Fields("D0020").Value
                GET_SYOHOU_TABLE_VALID.D0030 = RS.Fields("D0030").Value
                ZEN_HOKEN = GET_SYOHOU_TABLE_VALID.D0030
                If IsDBNull(RS.Fields("D0031").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D0031 = ""
                Else
                    GET_SYOHOU_TABLE_VALID.D0031 = RS.Fields("D0031").Value
                End If
                If IsDBNull(RS.Fields("D0040").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D0040 = ""
                Else
                    GET_SYOHOU_TABLE_VALID.D0040 = RS.Fields("D0040").Value
                End If
                If IsDBNull(RS.Fields("D0050").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D0050 = ""
                Else
                    GET_SYOHOU_TABLE_VALID.D0050 = RS.Fields("D0050").Value
                End If
                If IsDBNull(RS.Fields("D0060").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D0060 = ""
                Else
                    GET_SYOHOU_TABLE_VALID.D0060 = RS.Fields("D0060").Value
                End If
                If IsDBNull(RS.Fields("D0065").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D0065 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D0065 = RS.Fields("D0065").Value
                End If
                If IsDBNull(RS.Fields("D0070").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D0070 = ""
                Else
                    GET_SYOHOU_TABLE_VALID.D0070 = RS.Fields("D0070").Value
                End If
                If IsDBNull(RS.Fields("D0080").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D0080 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D0080 = RS.Fields("D0080").Value
                End If
                If IsDBNull(RS.Fields("D0090").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D0090 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D0090 = RS.Fields("D0090").Value
                End If
                If IsDBNull(RS.Fields("D0100").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D0100 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D0100 = RS.Fields("D0100").Value
                End If
                If IsDBNull(RS.Fields("D0110").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D0110 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D0110 = RS.Fields("D0110").Value
                End If
                If IsDBNull(RS.Fields("D0120").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D0120 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D0120 = RS.Fields("D0120").Value
                End If
                If IsDBNull(RS.Fields("D0121").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D0121 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D0121 = RS.Fields("D0121").Value
                End If
                If IsDBNull(RS.Fields("D0122").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D0122 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D0122 = RS.Fields("D0122").Value
                End If
                If IsDBNull(RS.Fields("D0130").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D0130 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D0130 = RS.Fields("D0130").Value
                End If
                If IsDBNull(RS.Fields("D0140").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D0140 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D0140 = RS.Fields("D0140").Value
                End If
                If IsDBNull(RS.Fields("D0150").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D0150 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D0150 = RS.Fields("D0150").Value
                End If
                If IsDBNull(RS.Fields("D0160").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D0160 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D0160 = RS.Fields("D0160").Value
                End If
                If IsDBNull(RS.Fields("D0170").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D0170 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D0170 = RS.Fields("D0170").Value
                End If
                If IsDBNull(RS.Fields("D0180").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D0180 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D0180 = RS.Fields("D0180").Value
                End If
                If IsDBNull(RS.Fields("D0185").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D0185 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D0185 = RS.Fields("D0185").Value
                End If
                If IsDBNull(RS.Fields("D0200").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D0200 = ""
                Else
                    GET_SYOHOU_TABLE_VALID.D0200 = RS.Fields("D0200").Value
                End If
                If IsDBNull(RS.Fields("D0210").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D0210 = ""
                Else
                    GET_SYOHOU_TABLE_VALID.D0210 = RS.Fields("D0210").Value
                End If
                If IsDBNull(RS.Fields("D0220").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D0220 = ""
                Else
                    GET_SYOHOU_TABLE_VALID.D0220 = RS.Fields("D0220").Value
                End If
                If IsDBNull(RS.Fields("D0225").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D0225 = ""
                Else
                    GET_SYOHOU_TABLE_VALID.D0225 = RS.Fields("D0225").Value
                End If
                If IsDBNull(RS.Fields("D0230").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D0230 = ""
                Else
                    GET_SYOHOU_TABLE_VALID.D0230 = RS.Fields("D0230").Value
                End If
                If IsDBNull(RS.Fields("D0235").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D0235 = ""
                Else
                    GET_SYOHOU_TABLE_VALID.D0235 = RS.Fields("D0235").Value
                End If
                If IsDBNull(RS.Fields("D0240").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D0240 = ""
                Else
                    GET_SYOHOU_TABLE_VALID.D0240 = RS.Fields("D0240").Value
                End If
                If IsDBNull(RS.Fields("D1010").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D1010 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D1010 = RS.Fields("D1010").Value
                End If
                If IsDBNull(RS.Fields("D1020").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D1020 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D1020 = RS.Fields("D1020").Value
                End If
                If IsDBNull(RS.Fields("D1030").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D1030 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D1030 = RS.Fields("D1030").Value
                End If
                If IsDBNull(RS.Fields("D1040").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D1040 = ""
                Else
                    GET_SYOHOU_TABLE_VALID.D1040 = RS.Fields("D1040").Value
                End If
                If IsDBNull(RS.Fields("D1050").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D1050 = ""
                Else
                    GET_SYOHOU_TABLE_VALID.D1050 = RS.Fields("D1050").Value
                End If
                If IsDBNull(RS.Fields("D1060").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D1060 = ""
                Else
                    GET_SYOHOU_TABLE_VALID.D1060 = RS.Fields("D1060").Value
                End If
                If IsDBNull(RS.Fields("D1070").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D1070 = ""
                Else
                    GET_SYOHOU_TABLE_VALID.D1070 = RS.Fields("D1070").Value
                End If
                If IsDBNull(RS.Fields("D1080").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D1080 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D1080 = RS.Fields("D1080").Value
                End If
                If IsDBNull(RS.Fields("D1090").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D1090 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D1090 = RS.Fields("D1090").Value
                End If
                If IsDBNull(RS.Fields("D1100").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D1100 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D1100 = RS.Fields("D1100").Value
                End If
                If IsDBNull(RS.Fields("D1110").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D1110 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D1110 = RS.Fields("D1110").Value
                End If
                If IsDBNull(RS.Fields("D1120").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D1120 = ""
                Else
                    GET_SYOHOU_TABLE_VALID.D1120 = RS.Fields("D1120").Value
                End If
                If IsDBNull(RS.Fields("D1130").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D1130 = ""
                Else
                    GET_SYOHOU_TABLE_VALID.D1130 = RS.Fields("D1130").Value
                End If
                If IsDBNull(RS.Fields("D1210").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D1210 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D1210 = RS.Fields("D1210").Value
                End If
                If IsDBNull(RS.Fields("D1212").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D1212 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D1212 = RS.Fields("D1212").Value
                End If
                If IsDBNull(RS.Fields("D1214").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D1214 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D1214 = RS.Fields("D1214").Value
                End If
                If IsDBNull(RS.Fields("D1216").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D1216 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D1216 = RS.Fields("D1216").Value
                End If
                If IsDBNull(RS.Fields("D1220").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D1220 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D1220 = RS.Fields("D1220").Value
                End If
                If IsDBNull(RS.Fields("D1222").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D1222 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D1222 = RS.Fields("D1222").Value
                End If
                If IsDBNull(RS.Fields("D1224").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D1224 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D1224 = RS.Fields("D1224").Value
                End If
                If IsDBNull(RS.Fields("D1226").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D1226 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D1226 = RS.Fields("D1226").Value
                End If
                If IsDBNull(RS.Fields("D1230").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D1230 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D1230 = RS.Fields("D1230").Value
                End If
                If IsDBNull(RS.Fields("D1240").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D1240 = 0
                Else
                    GET_SYOHOU_TABLE_VALID.D1240 = RS.Fields("D1240").Value
                End If
                If IsDBNull(RS.Fields("D1250").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D1250 = ""
                Else
                    GET_SYOHOU_TABLE_VALID.D1250 = RS.Fields("D1250").Value
                End If
                If IsDBNull(RS.Fields("D1280").Value) = True Then
                    GET_SYOHOU_TABLE_VALID.D1280 = ""
                Else
                    GET_SYOHOU_TABLE_VALID.D1280 = RS.Fields("D1280").Value
                End If
            End If

        Catch ex As Exception
            Call TraceOut("GET_SYOHOU_TABLE_VALID:★例外エラー " & ex.Message, 0)
            Call TraceOut("GET_SYOHOU_TABLE_VALID:★ＳＱＬ (" & SQL & ")", 0)

        Finally
            ' If an exception follows the DELETE, RS still holds the closed recordset that
            ' statement returned, so only an open recordset is closed.
            If Not RS Is Nothing AndAlso RS.State <> ObjectStateEnum.adStateClosed Then
                RS.Close()
            End If

        End Try

    End Function

    '=========================================================================================================
    '　機能：
    '　引数：
    'イ　　：D_SIPS
    'ロ　　：患者コードキー
    '　戻値：
    '　備考：
    '=========================================================================================================
    Private Function SYOHOU_TABLE_UPDATE(ByVal iFileName As String, ByVal intKANJYA As Integer) As Boolean

        ' Runs the SQL from DM_RZPT_UPD when DM_RZPT_VALID found a stored row and from DM_RZPT_INS
        ' otherwise, then calls MISYU_URIAGE_KEIJYO with D0180 and SIPSUP_WRIGHT. When
        ' MISYU_URIAGE_MISYUKIN is nonzero, DM_KNJA_GET is called and its D0120 is positive, and
        ' M_SSET.D0120 is not "1", a second call is made with that D0120. Any exception returns
        ' False.
        SYOHOU_TABLE_UPDATE = False
        Dim SQL As String = ""

        Try
            If DM_RZPT_VALID.D0010 <> 0 Then
                'UPDATE再計算はしない
                SQL = DM_RZPT_UPD()
                MSTDB.Execute(SQL)
            Else
                SQL = DM_RZPT_INS()
                MSTDB.Execute(SQL)
            End If

            Call MISYU_URIAGE_KEIJYO(DM_RZPT.D0010, DM_RZPT.D0020, 0, DM_RZPT.D0180, SYS_EDATE, DM_RZPT.D0030, DM_RZPT.D0121, DM_RZPT.D0122, DM_RZPT.D0060, 0, 0)

            Call SIPSUP_WRIGHT()
            If MISYU_URIAGE_MISYUKIN <> 0 Then
                If DM_KNJA_GET(DM_RZPT.D0010, "") Then
                    If DM_KNJA.D0120 > 0 Then
                        If M_SSET_GET(DM_KNJA.D0120) Then
                            If M_SSET.D0120 <> "1" Then
                                Call MISYU_URIAGE_KEIJYO(DM_RZPT.D0010, DM_RZPT.D0020, DM_KNJA.D0120, DM_RZPT.D0180, SYS_EDATE, DM_RZPT.D0030, DM_RZPT.D0121, DM_RZPT.D0122, DM_RZPT.D0060, 0, 0)
                            End If
                        End If
                    End If
                End If
            End If

            SYOHOU_TABLE_UPDATE = True

        Catch ex As Exception
            Call TraceOut("SYOHOU_TABLE_UPDATE:★例外エラー " & ex.Message, 0)
            Call TraceOut("SYOHOU_TABLE_UPDATE:★ＳＱＬ (" & SQL & ")", 0)

        End Try

    End Function

    ''' <summary>
    ''' Creates sipsup1.txt in SVR_DBM_PATH containing "1", and with SVR_OYAKO_MODE also sipsup2.txt
    ''' and sipsup3.txt containing "2" and "3". Existing files are left alone, so only their
    ''' presence changes. Write errors are not caught here; they reach the caller's Catch and turn
    ''' its result False.
    ''' </summary>
    Private Sub SIPSUP_WRIGHT()

        If System.IO.File.Exists(SVR_DBM_PATH & "\sipsup1.txt") = False Then
            Call TraceOut(SVR_DBM_PATH & "\sipsup1.txt", 0)
            Dim fs As New System.IO.StreamWriter(SVR_DBM_PATH & "\sipsup1.txt", False, System.Text.Encoding.GetEncoding("shift_jis"))
            fs.Write("1")
            fs.Close()
        End If

        If SVR_OYAKO_MODE = True Then
            If System.IO.File.Exists(SVR_DBM_PATH & "\sipsup2.txt") = False Then
                Dim fs As New System.IO.StreamWriter(SVR_DBM_PATH & "\sipsup2.txt", False, System.Text.Encoding.GetEncoding("shift_jis"))
                fs.Write("2")
                fs.Close()
            End If

            If System.IO.File.Exists(SVR_DBM_PATH & "\sipsup3.txt") = False Then
                Dim fs As New System.IO.StreamWriter(SVR_DBM_PATH & "\sipsup3.txt", False, System.Text.Encoding.GetEncoding("shift_jis"))
                fs.Write("3")
                fs.Close()
            End If
        End If

    End Sub


    '=========================================================================================================
    '　機能：
    '　引数：
    'イ　　：D_SIPS
    'ロ　　：患者コードキー
    '　戻値：
    '　備考：
    '=========================================================================================================
    Private Function SYOHOU_TABLE_DELETE(ByVal iFileName As String, ByVal intKANJYA As Integer) As Boolean

        ' Calls MISYU_URIAGE_KEIJYO with zero amount for the DM_RZPT key, and again with
        ' DM_KNJA.D0120 when that is positive. The stored row in DM_RZPT_VALID is then deleted if
        ' its D1090 is 0. Otherwise it is kept with its amounts zeroed, stamps set to now and
        ' D1080 = -D1090, so 500 gives -500. During a U renumbering, DM_RZPT carries the new
        ' number while DM_RZPT_VALID carries the old one. Any exception returns False.
        SYOHOU_TABLE_DELETE = False
        Dim SQL As String = ""

        Try
            Call MISYU_URIAGE_KEIJYO(DM_RZPT.D0010, DM_RZPT.D0020, 0, 0, SYS_EDATE, DM_RZPT.D0030, DM_RZPT.D0121, DM_RZPT.D0122, DM_RZPT.D0060, 0, 0)
            If DM_KNJA.D0120 > 0 Then
                Call MISYU_URIAGE_KEIJYO(DM_RZPT.D0010, DM_RZPT.D0020, DM_KNJA.D0120, 0, SYS_EDATE, DM_RZPT.D0030, DM_RZPT.D0121, DM_RZPT.D0122, DM_RZPT.D0060, 0, 0)
            End If
            If DM_RZPT_VALID.D0010 <> 0 Then
                If DM_RZPT_VALID.D1090 = 0 Then
                    SQL = "DELETE FROM DM_RZPT"
                    SQL = SQL & " WHERE D0010 =  " & DM_RZPT_VALID.D0010
                    SQL = SQL & "   AND D0020 = '" & Replace(DM_RZPT_VALID.D0020, "'", "''") & "'"
                    MSTDB.Execute(SQL)
                    Call TraceOut("SYOHOU_TABLE_DELETE", 0)
                Else
                    Try
                        SQL = ""
                        SQL = SQL & "UPDATE DM_RZPT SET"
                        SQL = SQL & " D0150 =  0"      'D0150	5	請求額
                        SQL = SQL & ",D0160 =  0"      'D0160	5	自己負担額
                        SQL = SQL & ",D0170 =  0"      'D0170	5	一部負担金
                        SQL = SQL & ",D0180 =  0"      'D0180	5	合計金額 　　応答なしの場合は、最終応答の請求額(D0150)　＋　一部負担金(D0170)
                        SQL = SQL & ",D0230 = '" & Now.ToString("yyyyMMdd") & "'"      'D0230	20	D0230と同様
                        SQL = SQL & ",D0235 = '" & Now.ToString("HHmmss") & "'"        'D0235	20	D0235と同様
                        SQL = SQL & ",D1080 =  " & DM_RZPT_VALID.D1090 * -1            'D1080	5	未収金額
                        SQL = SQL & " WHERE D0010 =  " & DM_RZPT_VALID.D0010
                        SQL = SQL & "   AND D0020 = '" & Replace(DM_RZPT_VALID.D0020, "'", "''") & "'"
                        MSTDB.Execute(SQL)
                    Catch ex As Exception
                        ' Rethrowing sends the failure to the outer Catch, which logs the SQL and
                        ' returns False.
                        Throw
                    End Try
                End If
            End If

            Call SIPSUP_WRIGHT()
            SYOHOU_TABLE_DELETE = True

        Catch ex As Exception
            Call TraceOut("SYOHOU_TABLE_DELETE:★例外エラー " & ex.Message, 0)
            Call TraceOut("SYOHOU_TABLE_DELETE:★ＳＱＬ (" & SQL & ")", 0)

        End Try

    End Function

    '=========================================================================================================
    '　機能：
    '　引数：
    '　戻値：False-変換無し　　True-変換あり
    '　備考：
    '=========================================================================================================
    Private Function CHECK_DATA_SAME(ByVal iSyohouData As DM_RZPT_REC, ByVal iSyohouValid As DM_RZPT_REC) As Boolean

        ' Returns True when every compared field is equal and False if any differs. It compares
        ' D0030 to D0180 and D1010 to D1070, but not the stamps, the fields from D1080 on, or the
        ' change values. An exception keeps whatever result was reached.
        CHECK_DATA_SAME = True

        Try
            If iSyohouData.D0030 <> iSyohouValid.D0030 Then
                CHECK_DATA_SAME = False
            End If
            If iSyohouData.D0031 <> iSyohouValid.D0031 Then
                CHECK_DATA_SAME = False
            End If
            If iSyohouData.D0040 <> iSyohouValid.D0040 Then
                CHECK_DATA_SAME = False
            End If
            If iSyohouData.D0050 <> iSyohouValid.D0050 Then
                CHECK_DATA_SAME = False
            End If
            If iSyohouData.D0060 <> iSyohouValid.D0060 Then
                CHECK_DATA_SAME = False
            End If
            If iSyohouData.D0070 <> iSyohouValid.D0070 Then
                CHECK_DATA_SAME = False
            End If
            If iSyohouData.D0080 <> iSyohouValid.D0080 Then
                CHECK_DATA_SAME = False
            End If
            If iSyohouData.D0090 <> iSyohouValid.D0090 Then
                CHECK_DATA_SAME = False
            End If
            If iSyohouData.D0100 <> iSyohouValid.D0100 Then
                CHECK_DATA_SAME = False
            End If
            If iSyohouData.D0110 <> iSyohouValid.D0110 Then
                CHECK_DATA_SAME = False
            End If
            If iSyohouData.D0120 <> iSyohouValid.D0120 Then
                CHECK_DATA_SAME = False
            End If
            If iSyohouData.D0121 <> iSyohouValid.D0121 Then
                CHECK_DATA_SAME = False
            End If
            If iSyohouData.D0122 <> iSyohouValid.D0122 Then
                CHECK_DATA_SAME = False
            End If
            If iSyohouData.D0130 <> iSyohouValid.D0130 Then
                CHECK_DATA_SAME = False
            End If
            If iSyohouData.D0140 <> iSyohouValid.D0140 Then
                CHECK_DATA_SAME = False
            End If
            If iSyohouData.D0150 <> iSyohouValid.D0150 Then
                CHECK_DATA_SAME = False
            End If
            If iSyohouData.D0160 <> iSyohouValid.D0160 Then
                CHECK_DATA_SAME = False
            End If
            If iSyohouData.D0170 <> iSyohouValid.D0170 Then
                CHECK_DATA_SAME = False
            End If
            If iSyohouData.D0180 <> iSyohouValid.D0180 Then
                CHECK_DATA_SAME = False
            End If
            If iSyohouData.D1010 <> iSyohouValid.D1010 Then
                CHECK_DATA_SAME = False
            End If
            If iSyohouData.D1020 <> iSyohouValid.D1020 Then
                CHECK_DATA_SAME = False
            End If
            If iSyohouData.D1030 <> iSyohouValid.D1030 Then
                CHECK_DATA_SAME = False
            End If
            If iSyohouData.D1040 <> iSyohouValid.D1040 Then
                CHECK_DATA_SAME = False
            End If
            If iSyohouData.D1050 <> iSyohouValid.D1050 Then
                CHECK_DATA_SAME = False
            End If
            If iSyohouData.D1060 <> iSyohouValid.D1060 Then
                CHECK_DATA_SAME = False
            End If
            If iSyohouData.D1070 <> iSyohouValid.D1070 Then
                CHECK_DATA_SAME = False
            End If

        Catch ex As Exception
            Call TraceOut("CHECK_DATA_SAME:★例外エラー " & ex.Message, 0)

        End Try

    End Function

    '========================================================================================================
    '　機能：
    '
    '　引数：
    '
    '　戻値：
    '　備考：
    '　　　：
    '========================================================================================================
    Private Sub COPY_BACKUP_FOLDER(ByVal iIndex As Integer)

        ' Saves an encrypted copy of the data file at NSIPS_FILE_LIST(iIndex) under SYS_NER_PATH,
        ' in a folder named by today's yyyyMMdd, keeping the file name. iIndex must refer to the
        ' sorted list built in NSIPS_WATCH_MAIN.
        Dim subJob As New clsSUBJOB

        Try
            If System.IO.Directory.Exists(SYS_NER_PATH & "\" & Now.ToString("yyyyMMdd")) = False Then
                Call System.IO.Directory.CreateDirectory(SYS_NER_PATH & "\" & Now.ToString("yyyyMMdd"))
            End If
            Call ENCRTPT_FILE(NSIPS_FILE_LIST(iIndex).FILE_PATH, SYS_NER_PATH & "\" & Now.ToString("yyyyMMdd") & "\" & NSIPS_FILE_LIST(iIndex).FILE_NAME)

        Catch ex As Exception
            Call TraceOut("COPY_BACKUP_FOLDER:★例外エラー " & ex.Message, 0)

        End Try

    End Sub


    ''' <summary>
    ''' Reads the source text, encodes it as UTF-16 (Encoding.Unicode), encrypts it with TripleDES
    ''' using a key and IV cut from a fixed string literal, and writes the Base64 text to the
    ''' destination. The provider's default CBC mode and PKCS7 padding apply, so reading a backup
    ''' needs the same key and IV, Base64 decoding and UTF-16 decoding. Nothing is written unless
    ''' FileRead returns 0, and errors are only logged.
    ''' </summary>
    Private Sub ENCRTPT_FILE(ByVal iSourceFilePath As String, ByVal iDestFilePath As String)

        Dim Key As Byte() = System.Text.Encoding.UTF8.GetBytes("YOUR-16CHAR-KEY!".Substring(0, 16))
        ' TripleDES works on 8-byte blocks, so the IV takes 8 bytes, while the 16-byte key above
        ' is a two-key TripleDES key.
        Dim IV As Byte() = System.Text.Encoding.UTF8.GetBytes("YOUR-16CHAR-KEY!".Substring(0, 8))
        Dim ret As Integer
        Dim subJob As New clsSUBJOB
        Dim textValue As String = ""
        Dim result As String = ""

        Try
            'ファイル読み込み
            ret = subJob.FileRead(iSourceFilePath, textValue)
            If ret = 0 Then
                ' 暗号化したい文字列をバイト配列にする
                Dim src As Byte() = System.Text.Encoding.Unicode.GetBytes(textValue)

                ' Disposeのために、TripleDESCryptoServiceProviderオブジェクトを取得
                Dim des As TripleDESCryptoServiceProvider = _
                    New System.Security.Cryptography.TripleDESCryptoServiceProvider()
                ' 暗号化しlた文字列を受け取るMemoryStream
                Dim ms As System.IO.MemoryStream = New System.IO.MemoryStream()

                ' 暗号化の操作を行うCryptoStreamの作成
                Dim csEncrypt As CryptoStream = New CryptoStream( _
                    ms, _
                    des.CreateEncryptor(Key, IV), _
                    System.Security.Cryptography.CryptoStreamMode.Write)
                ' CryptoStreamに文字列を書き込む（実際に暗号化される）
                csEncrypt.Write(src, 0, src.Length)
                ' 閉じる
                csEncrypt.Close()

                ' 暗号化したデータをバイト配列として取得し、後始末
                Dim encrypted As Byte() = ms.ToArray()
                ' csEncrypt.Close already wrote the final padded block and closed ms. ToArray
                ' above still works on a closed MemoryStream, and it had to come after that Close
                ' so the final block is included.
                ms.Close()

                ' Base64エンコードした暗号文字列
                result = System.Convert.ToBase64String(encrypted)

                ret = subJob.sFileWrt(iDestFilePath, result)
            End If

        Catch ex As Exception
            Call TraceOut("ENCRTPT_FILE:★例外エラー " & ex.Message, 0)

        End Try

    End Sub

    ''' <summary>
    ''' Creates each configured folder that does not exist yet. Blank paths are skipped, and any
    ''' error is swallowed, so a failure shows only when NSIPS_WATCH_MAIN finds no folder and skips
    ''' the intake.
    ''' </summary>
    Public Sub MAKE_NSIPS_FOLDER()

        Try
            If NSIPS_INDEX_PATH <> "" Then
                If System.IO.Directory.Exists(NSIPS_INDEX_PATH & "\") = False Then
                    Call System.IO.Directory.CreateDirectory(NSIPS_INDEX_PATH & "\")
                End If
            End If
            If NSIPS_DATA_PATH <> "" Then
                If System.IO.Directory.Exists(NSIPS_DATA_PATH & "\") = False Then
                    Call System.IO.Directory.CreateDirectory(NSIPS_DATA_PATH & "\")
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub


    '============================================================================================================
    '
    '　機能：
    '　引数：
    '
    ' 戻値：
    ' 備考：
    ' 　 　：
    '
    '============================================================================================================
    Public Function SYOHO_GETALL(ByVal KANJYA As String) As Boolean


        ' Appends this patient's DM_RZPT rows with D1080 not 0, joined with DM_KNJA, to D_SYOHO_TB
        ' starting at D_SYOHO_CNT. The table is not cleared first, so calls for several patients
        ' accumulate. Because of the inner join, a prescription whose patient is missing from
        ' DM_KNJA is not listed. Rows come newest D0060 first, then by D0065. An exception, e.g.
        ' from a non-numeric KANJYA, returns False with D_SYOHO_CNT unchanged.
        SYOHO_GETALL = False

        Dim WK_KANKA As String
        Dim WK_POS As Integer

        Try
            Dim SQL As String
            '-----------------------------------------------------------
            '当日分をまず抽出する
            '-----------------------------------------------------------
            SQL = ""
            SQL = SQL & "SELECT"
            SQL = SQL & "  DM_RZPT.D0010 AS S0020"
            SQL = SQL & ", DM_RZPT.D0020 AS S0010"
            SQL = SQL & ", DM_RZPT.D0030 AS S0030"
            SQL = SQL & ", DM_RZPT.D0060 AS S0060"
            SQL = SQL & ", DM_RZPT.D0065 AS S0065"
            SQL = SQL & ", DM_RZPT.D0121 AS S0121"
            SQL = SQL & ", DM_RZPT.D0122 AS S0122"
            SQL = SQL & ", DM_RZPT.D0180 AS S0180"
            SQL = SQL & ", DM_RZPT.D0200 AS S0200"
            SQL = SQL & ", DM_RZPT.D0230 AS S0230"
            SQL = SQL & ", DM_RZPT.D1080 AS S1080"
            SQL = SQL & ", DM_RZPT.D1090 AS S1090"
            SQL = SQL & ", DM_RZPT.D1120 AS S1120"
            SQL = SQL & ", DM_RZPT.D1130 AS S1130"
            SQL = SQL & ", DM_RZPT.D1210 AS S1210"
            SQL = SQL & ", DM_RZPT.D1240 AS S1240"
            SQL = SQL & ", DM_RZPT.D1280 AS S1280"
            SQL = SQL & ", DM_KNJA.D0020 As K0020"
            SQL = SQL & ", DM_KNJA.D0021 As K0021"
            SQL = SQL & ", DM_KNJA.D0030 As K0030"
            SQL = SQL & ", DM_KNJA.D0040 As K0040"
            SQL = SQL & ", DM_KNJA.D0060 As K0060"
            SQL = SQL & ", DM_KNJA.D0061 As K0061"
            SQL = SQL & ", DM_KNJA.D0120 As K0120"


            SQL = SQL & "  FROM DM_RZPT INNER JOIN DM_KNJA ON DM_RZPT.D0010 = DM_KNJA.D0010"


            SQL = SQL & " WHERE DM_RZPT.D0010 =  " & CInt(KANJYA)
            ' I-20110624-03 新仕様
            SQL = SQL & "   AND DM_RZPT.D1080 <> 0"

            SQL = SQL & " ORDER BY DM_RZPT.D0010, DM_RZPT.D0060 DESC, DM_RZPT.D0065"
            Dim RS_DM_RZPT As Recordset = MSTDB.Execute(SQL)
            Call TraceOut("【患者抽出　　】" & KANJYA & " " & "D_SYOHO_CNT" & "=" & D_SYOHO_CNT, 0)
            Dim KENSU As Integer = D_SYOHO_CNT
            With RS_DM_RZPT
                Do Until .EOF()
                    ' When a row is dropped below, KENSU is not advanced, so the slot at KENSU is
                    ' reused. The last slot can therefore hold a dropped row that D_SYOHO_CNT does
                    ' not count.
                    ReDim Preserve D_SYOHO_TB(KENSU)
                    If IsDBNull(.Fields("S0010").Value) = True Then
                        D_SYOHO_TB(KENSU).SYNUM = ""
                    Else
                        D_SYOHO_TB(KENSU).SYNUM = .Fields("S0010").Value
                    End If
                    If IsDBNull(.Fields("S0020").Value) = True Then
                        D_SYOHO_TB(KENSU).KANJA = ""
                    Else
                        D_SYOHO_TB(KENSU).KANJA = .Fields("S0020").Value
                    End If

                    If IsDBNull(.Fields("S0030").Value) = True Then
                        D_SYOHO_TB(KENSU).HIYOU_KUBUN = ""
                    Else
                        D_SYOHO_TB(KENSU).HIYOU_KUBUN = .Fields("S0030").Value
                    End If
                    If IsDBNull(.Fields("S0060").Value) = True Then
                        D_SYOHO_TB(KENSU).CHDAT = ""
                    Else
                        D_SYOHO_TB(KENSU).CHDAT = .Fields("S0060").Value
                    End If
                    If IsDBNull(.Fields("S0065").Value) = True Then
                        D_SYOHO_TB(KENSU).UKENO = ""
                    Else
                        D_SYOHO_TB(KENSU).UKENO = .Fields("S0065").Value
                    End If
                    If IsDBNull(.Fields("S0121").Value) = True Then
                        D_SYOHO_TB(KENSU).YOUKI = 0
                    Else
                        D_SYOHO_TB(KENSU).YOUKI = .Fields("S0121").Value
                    End If
                    If IsDBNull(.Fields("S0122").Value) = True Then
                        D_SYOHO_TB(KENSU).SONOTA = 0
                    Else
                        D_SYOHO_TB(KENSU).SONOTA = .Fields("S0122").Value
                    End If
                    If IsDBNull(.Fields("S0180").Value) = True Then
                        D_SYOHO_TB(KENSU).FUKEI = 0
                    Else
                        D_SYOHO_TB(KENSU).FUKEI = .Fields("S0180").Value
                    End If
                    '-----------------------
                    Call TraceOut("【患者抽出ﾃﾞｰﾀ】" & D_SYOHO_TB(KENSU).SYNUM & "," & D_SYOHO_TB(KENSU).KANJA, 0)
                    If IsDBNull(.Fields("K0020").Value) = True Then
                        D_SYOHO_TB(KENSU).KANKA = ""
                    Else
                        D_SYOHO_TB(KENSU).KANKA = .Fields("K0020").Value
                    End If
                    If IsDBNull(.Fields("K0021").Value) = True Then
                        D_SYOHO_TB(KENSU).KANKA &= ""
                    Else
                        ' The two name parts are joined with three spaces.
                        D_SYOHO_TB(KENSU).KANKA &= "   " & .Fields("K0021").Value
                    End If
                    If IsDBNull(.Fields("K0030").Value) = True Then
                        D_SYOHO_TB(KENSU).KANNA = ""
                    Else
                        D_SYOHO_TB(KENSU).KANNA = .Fields("K0030").Value
                    End If
                    If IsDBNull(.Fields("K0040").Value) = True Then
                        D_SYOHO_TB(KENSU).SEXKB = ""
                    Else
                        D_SYOHO_TB(KENSU).SEXKB = .Fields("K0040").Value
                    End If
                    ' BADAY is the era name from GENGOU_NAME followed by K0061; when K0061 is
                    ' NULL, it is emptied again.
                    D_SYOHO_TB(KENSU).BADAY = GENGOU_NAME(If(IsDBNull(.Fields("K0060").Value), "", .Fields("K0060").Value), "")
                    If IsDBNull(.Fields("K0061").Value) = True Then
                        D_SYOHO_TB(KENSU).BADAY = ""
                    Else
                        D_SYOHO_TB(KENSU).BADAY &= .Fields("K0061").Value
                    End If
                    D_SYOHO_TB(KENSU).SSETU = 0
                    '------------------------
                    D_SYOHO_TB(KENSU).SSTKB = ""
                    D_SYOHO_TB(KENSU).SSTNA = ""


                    If IsDBNull(.Fields("S0200").Value) = True Then
                        D_SYOHO_TB(KENSU).LOCK = ""
                    Else
                        D_SYOHO_TB(KENSU).LOCK = .Fields("S0200").Value
                    End If
                    If IsDBNull(.Fields("S0230").Value) = True Then
                        D_SYOHO_TB(KENSU).UPDT = ""
                    Else
                        D_SYOHO_TB(KENSU).UPDT = .Fields("S0230").Value
                    End If
                    If IsDBNull(.Fields("S1080").Value) = True Then
                        D_SYOHO_TB(KENSU).FUTAN = 0
                    Else
                        D_SYOHO_TB(KENSU).FUTAN = .Fields("S1080").Value
                    End If
                    If IsDBNull(.Fields("S1090").Value) = True Then
                        D_SYOHO_TB(KENSU).PAID = 0
                    Else
                        D_SYOHO_TB(KENSU).PAID = .Fields("S1090").Value
                    End If
                    If IsDBNull(.Fields("S1120").Value) = True Then
                        D_SYOHO_TB(KENSU).MRIYU = ""
                    Else
                        D_SYOHO_TB(KENSU).MRIYU = .Fields("S1120").Value
                    End If
                    If IsDBNull(.Fields("S1130").Value) = True Then
                        D_SYOHO_TB(KENSU).YOTEI = ""
                    Else
                        D_SYOHO_TB(KENSU).YOTEI = .Fields("S1130").Value
                    End If
                    If IsDBNull(.Fields("S1210").Value) = True Then
                        D_SYOHO_TB(KENSU).TECYO = 0
                    Else
                        D_SYOHO_TB(KENSU).TECYO = CInt(CStr(.Fields("S1210").Value))
                    End If
                    If IsDBNull(.Fields("S1240").Value) = True Then
                        D_SYOHO_TB(KENSU).TEHEN = 0
                    Else
                        D_SYOHO_TB(KENSU).TEHEN = CInt(CStr(.Fields("S1240").Value))
                    End If
                    If IsDBNull(.Fields("S1280").Value) = True Then
                        D_SYOHO_TB(KENSU).HIYOU_NYUKN = ""
                    Else
                        D_SYOHO_TB(KENSU).HIYOU_NYUKN = .Fields("S1280").Value
                    End If
                    '---
                    If D_SYOHO_TB(KENSU).LOCK = "1" Then
                        ' SELKB is "0" for a row whose D0200 is "1" and "1" for any other value.
                        D_SYOHO_TB(KENSU).SELKB = "0"
                    Else
                        D_SYOHO_TB(KENSU).SELKB = "1"
                    End If
                    '処方にて自己負担金額が０の場合は処方を表示しない(一部負担金がある場合には表示する)
                    If D_SYOHO_TB(KENSU).FUTAN + D_SYOHO_TB(KENSU).TEHEN = 0 Then
                    Else
                        ' Reached only when FUTAN + TEHEN is not 0; a row where they sum to 0 is
                        ' dropped by not advancing KENSU.
                        If D_SYOHO_TB(KENSU).HIYOU_NYUKN <> "" Then     '('A'有効-'C'無効-程表示)
                            '負担区分が'A'有効のときのみデータを追加する

                            If D_SYOHO_TB(KENSU).HIYOU_NYUKN <> D_SYOHO_TB(KENSU).HIYOU_KUBUN Then

                                '----　当月で請求区分が異なるものが有った場合 ------------------------
                                '------- キーが重複しないように追加レコードを作成 ---------------------

                                WK_KANKA = D_SYOHO_TB(KENSU).HIYOU_KUBUN
                                ' When D1280 differs from D0030, the row is split into two
                                ' entries. The first goes under the D1280 class with FUTAN =
                                ' -PAID, and the copy under the original class with FUTAN = PAID +
                                ' FUTAN. With FUTAN 300, PAID 200, D0030 "B" and D1280 "A", this
                                ' gives A/-200 and B/500, which still total 300.
                                WK_POS = D_SYOHO_TB(KENSU).PAID + D_SYOHO_TB(KENSU).FUTAN
                                D_SYOHO_TB(KENSU).HIYOU_KUBUN = D_SYOHO_TB(KENSU).HIYOU_NYUKN
                                D_SYOHO_TB(KENSU).FUTAN = D_SYOHO_TB(KENSU).PAID * -1
                                KENSU += 1
                                ReDim Preserve D_SYOHO_TB(KENSU)
                                D_SYOHO_TB(KENSU) = D_SYOHO_TB(KENSU - 1)

                                D_SYOHO_TB(KENSU).HIYOU_KUBUN = WK_KANKA
                                D_SYOHO_TB(KENSU).FUTAN = WK_POS
                                KENSU += 1

                            Else
                                KENSU += 1
                            End If

                        Else

                            KENSU += 1

                        End If

                    End If

                    .MoveNext()
                Loop
                .Close()
            End With
            ' KENSU now counts every kept entry, including those present before the call and the
            ' extra entries from splits.
            D_SYOHO_CNT = KENSU
            RS_DM_RZPT = Nothing

            SYOHO_GETALL = True

        Catch ex As Exception
            Call ERROR_MESSAGE("", System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try

    End Function


    '============================================================================================================
    '
    '　機能：
    '　引数：
    '
    ' 戻値：
    ' 備考：
    ' 　 　：
    '
    '============================================================================================================
    Public Function SQL_UMEI_SYOHO(ByVal KANJYA As Integer, Optional ByVal TOUJITSU As String = "") As String

        ' Returns SELECT text for D_UMEI without running it. Rows with D1090 and D1100 both '0'
        ' are summed (D1070, D1080, D1060) per D1000 and D1020, newest D1000 first. A KANJYA of 0
        ' or less means all patients. TOUJITSU "当日" keeps rows dated SYS_EDATE and "過去" keeps rows
        ' before it; any other value applies no date filter.
        Dim SQL As String
        '-----------------------------------------------------------
        '売名データ
        '-----------------------------------------------------------
        SQL = ""
        SQL = SQL & "Select"
        SQL = SQL & "  D1000 As S0010"
        SQL = SQL & ", D1020 As S0020"
        SQL = SQL & ", SUM(D1070) As S0030"
        SQL = SQL & ", SUM(D1080) As S0040"
        SQL = SQL & ", SUM(D1060) As S0050"
        SQL = SQL & "  FROM D_UMEI"
        SQL = SQL & " WHERE D1090 = '0'"
        SQL = SQL & "   AND D1100 = '0'"
        '2021/02 当日の売名データがない場合はセットしない
        If KANJYA > 0 Then
            SQL = SQL & "   AND D1020 = " & KANJYA
        End If
        Select Case TOUJITSU
            Case "当日"
                SQL = SQL & " AND D0010 = '" & SYS_EDATE & "'"
            Case "過去"
                SQL = SQL & " AND D0010 < '" & SYS_EDATE & "'"
            Case Else
        End Select

        SQL = SQL & " GROUP BY D1000, D1020"
        SQL = SQL & " ORDER BY D1000 DESC"
        SQL_UMEI_SYOHO = SQL

    End Function
End Module
