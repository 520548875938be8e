' 理由マスタ（M_RIYU）: list, add, change and delete through frm7xMNT_BASE.
Public Class frm75MNT_理由
    Protected Overrides Function MST_GETALL() As Boolean
        Return M_RIYU_GETALL("", "1")
    End Function
    Protected Overrides Function MST_CNT() As Integer
        Return M_RIYU_CNT
    End Function
    Protected Overrides Function MST_ICHIRAN(ByVal I As Integer) As String()
        Return New String() {"", CStr(M_RIYU_TB(I).D0020), M_RIYU_TB(I).D0030, M_RIYU_TB(I).D0010}
    End Function
    Protected Overrides Sub MST_SENTAKU(ByVal I As Integer)
        Me.txtSUB.Text = M_RIYU_TB(I).D0010
        Me.txtCODE.Text = CStr(M_RIYU_TB(I).D0020)
    End Sub
    Protected Overrides Function MST_GET() As Boolean
        If M_RIYU_GET(Trim(Me.txtSUB.Text), CInt(Me.txtCODE.Text)) Then Return True
        M_RIYU = New M_RIYU_REC
        M_RIYU.D0040 = "0"
        Return False
    End Function
    Protected Overrides Function MST_HYOJI() As String
        Me.txtNAME.Text = M_RIYU.D0030
        Return CStr(M_RIYU.D0020)
    End Function
    Protected Overrides Function MST_KOUSIN(ByVal SHINKI As Boolean) As Boolean
        M_RIYU.D0010 = Trim(Me.txtSUB.Text)
        M_RIYU.D0020 = CInt(Me.txtCODE.Text)
        M_RIYU.D0030 = Me.txtNAME.Text
        Return If(SHINKI, M_RIYU_INS(), M_RIYU_UPD())
    End Function
    Protected Overrides Function MST_DEL() As Boolean
        M_RIYU.D0010 = Trim(Me.txtSUB.Text)
        M_RIYU.D0020 = CInt(Me.txtCODE.Text)
        Return M_RIYU_DEL()
    End Function
    Protected Overrides Function KUBUN_CHECK() As Boolean
        Return Trim(Me.txtSUB.Text) <> ""
    End Function
    Protected Overrides Sub MST_UPLORD()
        If MST_GETALL() AndAlso M_RIYU_UPLORD() = False Then Call TraceOut("理由マスタのアップロードに失敗しました", 0)
    End Sub
End Class
