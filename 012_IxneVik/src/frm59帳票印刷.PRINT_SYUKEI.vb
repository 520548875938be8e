Partial Public Class frm59帳票印刷
    ''' <summary>
    ''' 一覧表作成：印刷・プレビュー・CSV の前に行を作る。商品マスタ一覧表は M_ITEM_TB から作り直す
    ''' （バーコード印字の選択を反映）。ほかの帳票は呼出し元が SYS_PRINT_* に作った行をそのまま使う。
    ''' </summary>
    Private Sub PRINT_SYUKEI()
        Select Case SYS_PRINT_TITLE
            Case "商品マスタ一覧表"
                Call SYOHIN_ICHIRAN_SAKUSEI()
        End Select
    End Sub
End Class
