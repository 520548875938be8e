' 仕入先マスタ（M_SIRE）: list, add, change and delete through frm7xMNT_BASE.
Public Class frm79MNT_仕入
    Protected Overrides Function MST_GETALL() As Boolean
        Return M_SIRE_GETALL()
    End Function
    Protected Overrides Function MST_CNT() As Integer
        Return M_SIRE_CNT
    End Function
    Protected Overrides Function MST_ICHIRAN(ByVal I As Integer) As String()
        Return New String() {"", CStr(M_SIRE_TB(I).D0010), M_SIRE_TB(I).D0020}
    End Function
    Protected Overrides Sub MST_SENTAKU(ByVal I As Integer)
        Me.txtCODE.Text = CStr(M_SIRE_TB(I).D0010)
    End Sub
    Protected Overrides Function MST_GET() As Boolean
        If M_SIRE_GET(CInt(Me.txtCODE.Text)) Then Return True
        M_SIRE = New M_SIRE_REC
        Return False
    End Function
    Protected Overrides Function MST_HYOJI() As String
        Me.txtNAME.Text = M_SIRE.D0020
        Return CStr(M_SIRE.D0010)
    End Function
    Protected Overrides Function MST_KOUSIN(ByVal SHINKI As Boolean) As Boolean
        M_SIRE.D0010 = CInt(Me.txtCODE.Text)
        M_SIRE.D0020 = Me.txtNAME.Text
        Return If(SHINKI, M_SIRE_INS(), M_SIRE_UPD())
    End Function
    Protected Overrides Function MST_DEL() As Boolean
        M_SIRE.D0010 = CInt(Me.txtCODE.Text)
        Return M_SIRE_DEL()
    End Function
    Protected Overrides Sub MST_UPLORD()
        If MST_GETALL() AndAlso M_SIIRE_UPLORD() = False Then Call TraceOut("仕入先マスタのアップロードに失敗しました", 0)
    End Sub
End Class
