' 値引・割引マスタ（M_NEBI）: list, add, change and delete through frm7xMNT_BASE.
Public Class frm77MNT_値引
    Protected Overrides Function MST_GETALL() As Boolean
        Return M_NEBI_GETALL(0)
    End Function
    Protected Overrides Function MST_CNT() As Integer
        Return M_NEBI_CNT
    End Function
    Protected Overrides Function MST_ICHIRAN(ByVal I As Integer) As String()
        Return New String() {"", M_NEBI_TB(I).D0020, M_NEBI_TB(I).D0030, CStr(M_NEBI_TB(I).D0010)}
    End Function
    Protected Overrides Sub MST_SENTAKU(ByVal I As Integer)
        Me.txtSUB.Text = CStr(M_NEBI_TB(I).D0010)
        Me.txtCODE.Text = M_NEBI_TB(I).D0020
    End Sub
    Protected Overrides Function MST_GET() As Boolean
        If M_NEBI_GET(CInt(Me.txtSUB.Text), CInt(Me.txtCODE.Text)) Then Return True
        M_NEBI = New M_NEBI_REC
        Return False
    End Function
    Protected Overrides Function MST_HYOJI() As String
        Me.txtNAME.Text = M_NEBI.D0030
        Me.txtSUB2.Text = CStr(M_NEBI.D0060)
        Return M_NEBI.D0020
    End Function
    Protected Overrides Function MST_KOUSIN(ByVal SHINKI As Boolean) As Boolean
        M_NEBI.D0010 = CShort(Me.txtSUB.Text)
        M_NEBI.D0020 = CStr(CInt(Me.txtCODE.Text))
        M_NEBI.D0030 = Me.txtNAME.Text
        M_NEBI.D0060 = CInt(Val(Me.txtSUB2.Text))
        Return If(SHINKI, M_NEBI_INS(), M_NEBI_UPD())
    End Function
    Protected Overrides Function MST_DEL() As Boolean
        M_NEBI.D0010 = CShort(Me.txtSUB.Text)
        M_NEBI.D0020 = CStr(CInt(Me.txtCODE.Text))
        Return M_NEBI_DEL()
    End Function
    Protected Overrides Function KUBUN_CHECK() As Boolean
        Return Trim(Me.txtSUB.Text) <> "" AndAlso IsNumeric(Me.txtSUB.Text)
    End Function
    Protected Overrides ReadOnly Property SAKUJO_MEI As String
        Get
            Return "値引"
        End Get
    End Property
    Protected Overrides Sub MST_UPLORD()
        If MST_GETALL() AndAlso M_NEBIKI_UPLORD() = False Then Call TraceOut("値引マスタのアップロードに失敗しました", 0)
    End Sub
End Class
