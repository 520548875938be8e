' Holds the program-wide state as public module variables. frm00MAIN fills in the paths, server
' settings and link-file values while it loads, and its upload timer reads them, so each value
' means something only after the load step that sets it.
Imports System.IO.File

Module mod00MAIN

#Region "システム変数"

    'セキュリティ処理
    Public SYS_GYOTAI As String     'iemini : For sales outlets, anything.

    Public SYS_CompanyName As String
    Public SYS_ProductName As String

    Public PROGRAM_NAME As String
    Public SYS_SND_PATH As String

    Public SYS_SVR_IPAD As String
    Public SYS_SVR_USER As String
    Public SYS_SVR_PSWD As String
    Public SYS_SVR_PATH As String
    Public SYS_SEND_ERR As String
    Public SYS_SVR_HTTP As String
    Public SYS_SYS_PATH As String
    Public SYS_BIN_PATH As String

    Public SYS_DBM_PATH As String       '個別店舗DBフルパス
    Public SYS_DBM_NAME As String       '個別店舗DBファイル名（拡張子なし）
    Public SYS_LOG_PATH As String
    Public SYS_UPD_PATH As String       'メインメニュー起動確認

    Public SYS_UPL_PATH As String       'アップロードフォルダー
    Public SVR_SYS_PATH As String       '本部システム管理フォルダ（運動会）
    Public SVR_DBM_PATH As String       '本部データベースパス（運動会）
    Public SVR_SQLSVNAM As String       'SYTANORServerインスタンス名    :20170109

    Public SYS_SERVER_MODE As Boolean

    Public SYS_KAIHATSU_MODE As Boolean

    Public SYS_PC_NAME As String        'PC名
    Public SYS_AP_VERSION As String     'アプリケーションVersion
    Public SYS_ERR_MSG As String        'エラー表示時に状態を格納

    Public SYS_FORM_NAME As String      'フォーム名

    Public SYS_DBM_TYPE As String       'DB種類
    ''' <summary>
    ''' When SYS_DBM_TYPE equals this value, the upload tick looks for a .mdb file instead.
    ''' </summary>
    Public SYS_DBM_SQLServer As String = "sqlserver"

    Public SYS_TENPOCODE As String      '店舗コード
    Public SYS_USERID As String         'ユーザーID

    Public SYS_UPLOAD_KBN As Boolean    '通信区分

    Public SYS_UPLOAD_CHAIN As String   'アップロードチェーン

    Public SYS_POS_NO As Short          'ＰＯＳレジ№
    Public SYS_POS_OYA As Short         'ＰＯＳ親機区分

    ''' <summary>
    ''' Store number from the first field of the link file. It is an Integer, so that field must be
    ''' numeric.
    ''' </summary>
    Public SYS_RSVR_USRID As Integer
    Public SYS_RSVR_KEIJO As String
    Public SYS_RSVR_EDATE As String
    Public SYS_RSVR_KAINO As Integer
    Public SYS_RSVR_POSNO As Integer
    ''' <summary>
    ''' Starts empty so that the first non-empty link line read is always parsed.
    ''' </summary>
    Public SYS_RSVR_SDATA As String = ""

    ''' <summary>
    ''' Set first from the link file, then replaced in the upload tick by the newest LOG file's date
    ''' as yyyyMMdd. SYS_YDATE holds the second-newest date.
    ''' </summary>
    Public SYS_EDATE As String
    Public SYS_YDATE As String

#End Region

#Region "本部レジ接続"

    ''' <summary>
    ''' Starts at zero and is increased by one for each failed upload attempt across timer ticks.
    ''' </summary>
    Public SVR_FTP_ERR As Integer = 0

#End Region

    ''' <summary>
    ''' These two constants are compared with the assembly company name at load to choose the
    ''' product settings.
    ''' </summary>
    Public SYS_CompanyName_RENNORIO As String = "合同会社サンプル商事"
    Public SYS_CompanyName_JALRAVIA As String = "株式会社テスト商会"

End Module
