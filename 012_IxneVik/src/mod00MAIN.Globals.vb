Partial Module mod00MAIN
    '売上データ更新エラー（frm10売上登録 → 確認画面）
    Public SYS_MSTDB_KOUSIN_ERR As Boolean
    Public SYS_MSTDB_ERR_MSG1 As String
    Public SYS_MSTDB_ERR_MSG2 As String
    '前回の保険（NSIPS）
    Public ZEN_HOKEN As String
    '会計ソフト連携（M_SYSF_TB(113).PARA1）
    Public Const KAIKEI_YAYOI As String = "弥生会計"
    Public Const KAIKEI_MF As String = "マネーフォワード"
    Public Const KAIKEI_JDL As String = "ＪＤＬ"
    Public Const KAIKEI_TKC As String = "ＴＫＣ"
    Public Const KAIKEI_FREE As String = "freee"
End Module
