Partial Public Class frm00MAIN
    ''' <summary>
    ''' F9 操作開始: an operator logs in through frm05REGIOPEN; the menu then opens to them (F9 becomes
    ''' 操作停止) and the header and the business-day panel show the state.
    ''' </summary>
    Private Sub menu0_OPEN_Click()
        SYS_TANTOU_MODE = "OPEN"
        SYS_TANTOU_KENGEN = 0
        SYS_TENKEY_MAX = 0
        SYS_TANTOU_KEKKA = ""
        SYS_BLACKBACK_FORM = "frm05REGIOPEN"
        Dim frmBACK As New frm01BACKFORM
        frmBACK.ShowDialog()
        SYS_FORM_NAME = Me.Name
        ' The keys go to the 業務No box again once the operator entry has closed.
        txtGYOMU.Focus()
        If SYS_TANTOU_KEKKA <> "OK" Then Exit Sub

        SYS_TANTOU = SYS_TANTOU_NEW
        SYS_TANTOU_BACK = SYS_TANTOU
        Call TraceOut("操作開始　担当者：" & SYS_TANTOU.D0010 & " " & SYS_TANTOU.D0020, 0)
        Call EIGYOU_DATE_HYOUJI()
        Call HEADER_HYOUJI()
        pnlKAISETSU.Visible = True
        Call MENU_BUTTON("業務選択")
    End Sub
End Class
