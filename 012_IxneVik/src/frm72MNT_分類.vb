' 分類マスタ（M_BRUI）: list, add, change and delete through frm7xMNT_BASE.
Public Class frm72MNT_分類
    Protected Overrides Function MST_GETALL() As Boolean
        Return M_BRUI_GETALL()
    End Function
    Protected Overrides Function MST_CNT() As Integer
        Return M_BRUI_CNT
    End Function
    Protected Overrides Function MST_ICHIRAN(ByVal I As Integer) As String()
        Return New String() {"", CStr(M_BRUI_TB(I).D0010), M_BRUI_TB(I).D0020}
    End Function
    Protected Overrides Sub MST_SENTAKU(ByVal I As Integer)
        Me.txtCODE.Text = CStr(M_BRUI_TB(I).D0010)
    End Sub
    Protected Overrides Function MST_GET() As Boolean
        If M_BRUI_GET(CInt(Me.txtCODE.Text)) Then Return True
        M_BRUI = New M_BRUI_REC
        Return False
    End Function
    Protected Overrides Function MST_HYOJI() As String
        Me.txtNAME.Text = M_BRUI.D0020
        Return CStr(M_BRUI.D0010)
    End Function
    Protected Overrides Function MST_KOUSIN(ByVal SHINKI As Boolean) As Boolean
        M_BRUI.D0010 = CInt(Me.txtCODE.Text)
        M_BRUI.D0020 = Me.txtNAME.Text
        Return If(SHINKI, M_BRUI_INS(), M_BRUI_UPD())
    End Function
    Protected Overrides Function MST_DEL() As Boolean
        M_BRUI.D0010 = CInt(Me.txtCODE.Text)
        Return M_BRUI_DEL()
    End Function
    Protected Overrides Sub MST_UPLORD()
        If MST_GETALL() AndAlso M_BUNRUI_UPLORD() = False Then Call TraceOut("分類マスタのアップロードに失敗しました", 0)
    End Sub
End Class
