' 患者マスタ（DM_KNJA）: list, add, change and delete through frm7xMNT_BASE.
Public Class frm89MNT_患者
    Protected Overrides Function MST_GETALL() As Boolean
        Return DM_KNJA_GETALL("", "")
    End Function
    Protected Overrides Function MST_CNT() As Integer
        Return DM_KNJA_CNT
    End Function
    Protected Overrides Function MST_ICHIRAN(ByVal I As Integer) As String()
        Return New String() {"", CStr(DM_KNJA_TB(I).D0010), DM_KNJA_TB(I).D0030}
    End Function
    Protected Overrides Sub MST_SENTAKU(ByVal I As Integer)
        Me.txtCODE.Text = CStr(DM_KNJA_TB(I).D0010)
    End Sub
    Protected Overrides Function MST_GET() As Boolean
        If DM_KNJA_GET(Me.txtCODE.Text, "別") Then Return True
        DM_KNJA = New KANJA_TBL_REC
        DM_KNJA.D0270 = "2999/12/31"
        Return False
    End Function
    Protected Overrides Function MST_HYOJI() As String
        Me.txtNAME.Text = DM_KNJA.D0030
        Me.txtSUB2.Text = DM_KNJA.D0020
        Return CStr(DM_KNJA.D0010)
    End Function
    Protected Overrides Function MST_KOUSIN(ByVal SHINKI As Boolean) As Boolean
        DM_KNJA.D0010 = CLng(Me.txtCODE.Text)
        DM_KNJA.D0030 = Me.txtNAME.Text
        DM_KNJA.D0020 = Me.txtSUB2.Text
        Return If(SHINKI, DM_KNJA_INS(), DM_KNJA_UPD(False, ""))
    End Function
    Protected Overrides Function MST_DEL() As Boolean
        DM_KNJA.D0010 = CLng(Me.txtCODE.Text)
        Return DM_KNJA_DEL()
    End Function
End Class
