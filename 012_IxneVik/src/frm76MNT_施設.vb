' 施設マスタ（M_SSET）: list, add, change and delete through frm7xMNT_BASE.
Public Class frm76MNT_施設
    Protected Overrides Function MST_GETALL() As Boolean
        Return M_SSET_GETALL("", "")
    End Function
    Protected Overrides Function MST_CNT() As Integer
        Return M_SSET_CNT
    End Function
    Protected Overrides Function MST_ICHIRAN(ByVal I As Integer) As String()
        Return New String() {"", CStr(M_SSET_TB(I).D0010), M_SSET_TB(I).D0020, M_SSET_TB(I).D0090}
    End Function
    Protected Overrides Sub MST_SENTAKU(ByVal I As Integer)
        Me.txtCODE.Text = CStr(M_SSET_TB(I).D0010)
    End Sub
    Protected Overrides Function MST_GET() As Boolean
        If M_SSET_GET(CInt(Me.txtCODE.Text)) Then Return True
        M_SSET = New M_SSET_REC
        M_SSET.D0070 = "0"      ' the facility type, as a facility without one reads (the sales screen takes it as a number)
        Return False
    End Function
    Protected Overrides Function MST_HYOJI() As String
        Me.txtNAME.Text = M_SSET.D0020
        Me.cmbSIME.SelectedIndex = Me.cmbSIME.Items.IndexOf(M_SSET.D0090)
        Me.txtSUB3.Text = M_SSET.D0120
        Return CStr(M_SSET.D0010)
    End Function
    Protected Overrides Function MST_KOUSIN(ByVal SHINKI As Boolean) As Boolean
        M_SSET.D0010 = CInt(Me.txtCODE.Text)
        M_SSET.D0020 = Me.txtNAME.Text
        M_SSET.D0090 = Me.cmbSIME.Text      ' the closing day, as SHIMEBI_SANTEI knows it
        M_SSET.D0120 = If(Me.txtSUB3.Text = "1", "1", "0")      ' "1" billed to each patient (【個別】)
        Return If(SHINKI, M_SSET_INS(), M_SSET_UPD())
    End Function
    Protected Overrides Sub GAMEN_CLEAR()
        MyBase.GAMEN_CLEAR()
        Me.cmbSIME.SelectedIndex = -1
    End Sub
    Protected Overrides Function MST_DEL() As Boolean
        M_SSET.D0010 = CInt(Me.txtCODE.Text)
        Return M_SSET_DEL()
    End Function
End Class
