' 部門マスタ（M_BUMN）: list, add, change and delete through frm7xMNT_BASE.
Public Class frm72MNT_部門
    Protected Overrides Function MST_GETALL() As Boolean
        Return M_BUMN_GETALL("")
    End Function
    Protected Overrides Function MST_CNT() As Integer
        Return M_BUMN_CNT
    End Function
    Protected Overrides Function MST_ICHIRAN(ByVal I As Integer) As String()
        Return New String() {"", CStr(M_BUMN_TB(I).D0010), M_BUMN_TB(I).D0030, CStr(M_BUMN_TB(I).D0070)}
    End Function
    Protected Overrides Sub MST_SENTAKU(ByVal I As Integer)
        Me.txtCODE.Text = CStr(M_BUMN_TB(I).D0010)
    End Sub
    Protected Overrides Function MST_GET() As Boolean
        If M_BUMN_GET(CInt(Me.txtCODE.Text)) Then Return True
        M_BUMN = New M_BUMN_REC
        M_BUMN.D0020 = 2    ' a new department joins the OTC group (the OTC lists take D0020 = 2)
        Return False
    End Function
    Protected Overrides Function MST_HYOJI() As String
        Me.txtNAME.Text = M_BUMN.D0030
        Me.txtSUB2.Text = M_BUMN.D0050
        Me.txtSUB3.Text = CStr(M_BUMN.D0070)
        Return CStr(M_BUMN.D0010)
    End Function
    Protected Overrides Function MST_KOUSIN(ByVal SHINKI As Boolean) As Boolean
        M_BUMN.D0010 = CInt(Me.txtCODE.Text)
        M_BUMN.D0030 = Me.txtNAME.Text
        M_BUMN.D0050 = Me.txtSUB2.Text
        M_BUMN.D0070 = CInt(Val(Me.txtSUB3.Text))
        Return If(SHINKI, M_BUMN_INS(), M_BUMN_UPD())
    End Function
    Protected Overrides Function MST_DEL() As Boolean
        M_BUMN.D0010 = CInt(Me.txtCODE.Text)
        Return M_BUMN_DEL()
    End Function
End Class
