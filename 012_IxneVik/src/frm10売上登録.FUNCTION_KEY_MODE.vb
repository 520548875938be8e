Partial Public Class frm10売上登録
    ''' <summary>The function-key sets of KUNOU_KEY_HYOUJI (its KUBUN).</summary>
    Private Enum FUNCTION_KEY_MODE
        M_SYOKI = 0         '初期
        M_SYOHIN = 1        '売上
        M_NEBIKI = 2        '値引
        M_KANRYO = 3        '支払
        M_Minumori = 6      '見積
    End Enum
    '現金額確認（0:未確認 1:確認済）
    Private GENKIN_KAKUNIN As Integer
End Class
