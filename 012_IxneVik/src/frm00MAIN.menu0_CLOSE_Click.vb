Partial Public Class frm00MAIN
    ''' <summary>
    ''' F9 操作停止: the operator logs out; every key but F9 stops until the next 操作開始.
    ''' </summary>
    Private Sub menu0_CLOSE_Click()
        Call TraceOut("操作停止　担当者：" & SYS_TANTOU.D0010 & " " & SYS_TANTOU.D0020, 0)
        SYS_TANTOU = New M_TANT_REC
        SYS_TANTOU_BACK = SYS_TANTOU
        lblHEAD_OPENAME.Text = ""
        Call MENU_BUTTON("業務選択")
    End Sub
End Class
