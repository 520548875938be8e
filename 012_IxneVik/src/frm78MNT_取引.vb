' 取引先マスタ（M_TORI）: list, add, change and delete through frm7xMNT_BASE.
Public Class frm78MNT_取引
    Protected Overrides Function MST_GETALL() As Boolean
        Return M_TORI_GETALL()
    End Function
    Protected Overrides Function MST_CNT() As Integer
        Return M_TORI_CNT
    End Function
    Protected Overrides Function MST_ICHIRAN(ByVal I As Integer) As String()
        Return New String() {"", CStr(M_TORI_TB(I).D0010), M_TORI_TB(I).D0020}
    End Function
    Protected Overrides Sub MST_SENTAKU(ByVal I As Integer)
        Me.txtCODE.Text = CStr(M_TORI_TB(I).D0010)
    End Sub
    Protected Overrides Function MST_GET() As Boolean
        M_TORI.D0010 = CInt(Me.txtCODE.Text)
        If M_TORI_GET() Then Return True
        M_TORI = New M_TORI_REC
        Return False
    End Function
    Protected Overrides Function MST_HYOJI() As String
        Me.txtNAME.Text = M_TORI.D0020
        Me.txtSUB2.Text = M_TORI.D0030
        Return CStr(M_TORI.D0010)
    End Function
    Protected Overrides Function MST_KOUSIN(ByVal SHINKI As Boolean) As Boolean
        M_TORI.D0010 = CInt(Me.txtCODE.Text)
        M_TORI.D0020 = Me.txtNAME.Text
        M_TORI.D0030 = Me.txtSUB2.Text
        Return If(SHINKI, M_TORI_INS(), M_TORI_UPD())
    End Function
    Protected Overrides Function MST_DEL() As Boolean
        M_TORI.D0010 = CInt(Me.txtCODE.Text)
        Return M_TORI_DEL()
    End Function
    Protected Overrides Sub MST_UPLORD()
        If MST_GETALL() AndAlso M_TORIHIKI_UPLORD() = False Then Call TraceOut("取引先マスタのアップロードに失敗しました", 0)
    End Sub
End Class
