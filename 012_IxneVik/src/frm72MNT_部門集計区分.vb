' 部門集計区分マスタ（M_BSKB）: list, add, change and delete through frm7xMNT_BASE.
Public Class frm72MNT_部門集計区分
    Protected Overrides Function MST_GETALL() As Boolean
        Return M_BSKB_GETALL()
    End Function
    Protected Overrides Function MST_CNT() As Integer
        Return M_BSKB_CNT
    End Function
    Protected Overrides Function MST_ICHIRAN(ByVal I As Integer) As String()
        Return New String() {"", CStr(M_BSKB_TB(I).D0010), M_BSKB_TB(I).D0020}
    End Function
    Protected Overrides Sub MST_SENTAKU(ByVal I As Integer)
        Me.txtCODE.Text = CStr(M_BSKB_TB(I).D0010)
    End Sub
    Protected Overrides Function MST_GET() As Boolean
        If M_BSKB_GET(CInt(Me.txtCODE.Text)) Then Return True
        M_BSKB = New M_BSKB_REC
        Return False
    End Function
    Protected Overrides Function MST_HYOJI() As String
        Me.txtNAME.Text = M_BSKB.D0020
        Return CStr(M_BSKB.D0010)
    End Function
    Protected Overrides Function MST_KOUSIN(ByVal SHINKI As Boolean) As Boolean
        M_BSKB.D0010 = CInt(Me.txtCODE.Text)
        M_BSKB.D0020 = Me.txtNAME.Text
        Return If(SHINKI, M_BSKB_INS(), M_BSKB_UPD())
    End Function
    Protected Overrides Function MST_DEL() As Boolean
        M_BSKB.D0010 = CInt(Me.txtCODE.Text)
        Return M_BSKB_DEL()
    End Function
End Class
