' 担当者マスタ（M_TANT）: list, add, change and delete through frm7xMNT_BASE.
Public Class frm71MNT_担当
    Protected Overrides Function MST_GETALL() As Boolean
        Return M_TANT_GETALL()
    End Function
    Protected Overrides Function MST_CNT() As Integer
        Return M_TANT_CNT
    End Function
    Protected Overrides Function MST_ICHIRAN(ByVal I As Integer) As String()
        Return New String() {"", CStr(M_TANT_TB(I).D0010), M_TANT_TB(I).D0020}
    End Function
    Protected Overrides Sub MST_SENTAKU(ByVal I As Integer)
        Me.txtCODE.Text = CStr(M_TANT_TB(I).D0010)
    End Sub
    Protected Overrides Function MST_GET() As Boolean
        If M_TANT_GET(Me.txtCODE.Text) Then Return True
        M_TANT = New M_TANT_REC
        Return False
    End Function
    Protected Overrides Function MST_HYOJI() As String
        Me.txtNAME.Text = M_TANT.D0020
        Me.txtSUB2.Text = M_TANT.D0070
        Return CStr(M_TANT.D0010)
    End Function
    Protected Overrides Function MST_KOUSIN(ByVal SHINKI As Boolean) As Boolean
        M_TANT.D0010 = CInt(Me.txtCODE.Text)
        M_TANT.D0020 = Me.txtNAME.Text
        M_TANT.D0070 = Me.txtSUB2.Text
        Return If(SHINKI, M_TANT_INS(), M_TANT_UPD())
    End Function
    Protected Overrides Function MST_DEL() As Boolean
        Return M_TANT_DEL(Me.txtCODE.Text)
    End Function
End Class
