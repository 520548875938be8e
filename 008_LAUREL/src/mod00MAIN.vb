''' <summary>
''' Holds program-wide state as public module fields, so all code shares one copy without creating
''' an instance. Only the two company-name strings start with values; the rest keep language
''' defaults (Nothing, False or 0) until assigned.
''' </summary>
Module mod00MAIN
#Region "1.システム定数"
    '--------------------------------------------------------------------------------------------------------------------
    '   概要: システム定数エリア
    '--------------------------------------------------------------------------------------------------------------------

    Public SYS_CompanyName_RENNORIO As String = "サンプル企画"
    ''' <summary>
    ''' Declared as variables rather than Const, so these values can be reassigned at run time
    ''' despite sitting in the constants region.
    ''' </summary>
    Public SYS_CompanyName_JALRAVIA As String = "ミドリ調剤"
#End Region

#Region "2.システム変数"
    '--------------------------------------------------------------------------------------------------------------------
    '   概要: システム変数エリア
    '--------------------------------------------------------------------------------------------------------------------
    Public SYS_GYOTAI As String
    ''' <summary>
    ''' Starts as Nothing, not an empty string, until assigned.
    ''' </summary>
    Public SYS_CompanyName As String
    Public SYS_ProductName As String
    Public SYS_SYS_NAME As String
    Public SYS_DBM_NAME As String
    Public SYS_DB_SERVER As String
    Public SYS_SYS_PATH As String
    Public SYS_LOG_PATH As String
    Public SVR_SYS_PATH As String
    ''' <summary>
    ''' レシカル釣銭機の状態(True: 開 , Flase:閉)
    ''' </summary>
    Public SYS_LBM_OPEN As Boolean
    ''' <summary>
    ''' レシカル釣銭機の回収モード(1: 有り , 0:なし)
    ''' </summary>
    Public SYS_LBM_KAISYU As Integer
    ''' <summary>
    ''' Defaults to False until set.
    ''' </summary>
    Public SYS_KAIHATSU_MODE As Boolean

    ''' <summary>
    ''' 詳細情報表示用フォーム名称
    ''' </summary>
    Public SYS_FORM_NAME As String
#End Region

End Module
