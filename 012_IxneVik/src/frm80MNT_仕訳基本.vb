' 仕訳基本設定（M_SWAK）: the journal mapping of 日報_仕訳. On opening, M_SWAK_TB_SAKUSEI rebuilds
' the rows from the partners, departments and reasons (keeping the rows set here, D0150 "1");
' a row is listed, added, changed (in M_SWAK_TB, written by M_SWAK_ALLUPD) and deleted through
' frm7xMNT_BASE. Key: 種類 D0010 (txtSUB), コード D0020 (txtCODE), 部門 D0030 (txtBUMON).
Public Class frm80MNT_仕訳基本
    Protected Overrides Sub MST_SAKUSEI()
        Call M_SWAK_TB_SAKUSEI()
    End Sub
    Protected Overrides Function MST_GETALL() As Boolean
        Return M_SWAK_GETALL()
    End Function
    Protected Overrides Function MST_CNT() As Integer
        Return M_SWAK_CNT
    End Function
    Protected Overrides Function MST_ICHIRAN(ByVal I As Integer) As String()
        With M_SWAK_TB(I)
            Return New String() {"", CStr(.D0010), CStr(.D0020), CStr(.D0030), .D0070, .D0080, .D0095, .D0115}
        End With
    End Function
    Protected Overrides Function ICHIRAN_KEY(ByVal it As ListViewItem) As String
        Return it.SubItems(1).Text & "|" & it.SubItems(2).Text & "|" & it.SubItems(3).Text
    End Function
    Protected Overrides Sub MST_SENTAKU(ByVal I As Integer)
        Me.txtSUB.Text = CStr(M_SWAK_TB(I).D0010)
        Me.txtCODE.Text = CStr(M_SWAK_TB(I).D0020)
        Me.txtBUMON.Text = CStr(M_SWAK_TB(I).D0030)
    End Sub
    Protected Overrides Function KEY_CHECK() As Boolean
        For Each t As TextBox In {txtSUB, txtCODE, txtBUMON}
            If t.Text = "" OrElse Not IsNumeric(t.Text) Then
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "種類・コード・部門が未入力です。", True)
                t.Focus()
                Return False
            End If
        Next
        Return True
    End Function
    Protected Overrides Function MST_GET() As Boolean
        M_SWAK = New M_SWAK_REC
        M_SWAK.D0010 = CShort(Me.txtSUB.Text)
        M_SWAK.D0020 = CShort(Me.txtCODE.Text)
        M_SWAK.D0030 = CShort(Me.txtBUMON.Text)
        If M_SWAK_TB_GET() Then Return True
        M_SWAK.D0040 = M_SWAK.D0010
        M_SWAK.D0130 = "0"
        Return False
    End Function
    Protected Overrides Function MST_HYOJI() As String
        Me.txtNAME.Text = M_SWAK.D0070
        Me.txtBGNAME.Text = M_SWAK.D0080
        Me.txtKARI.Text = M_SWAK.D0095
        Me.txtKARIHO.Text = M_SWAK.D0105
        Me.txtKASHI.Text = M_SWAK.D0115
        Me.txtKASHIHO.Text = M_SWAK.D0125
        Return M_SWAK.D0010 & "|" & M_SWAK.D0020 & "|" & M_SWAK.D0030
    End Function
    ' The row is set here (D0150 "1"), so M_SWAK_TB_SAKUSEI keeps it and the journal (M_SWAK_GET
    ' with a KUBUN) uses it. The table is read back whatever M_SWAK_ALLUPD answers.
    Protected Overrides Function MST_KOUSIN(ByVal SHINKI As Boolean) As Boolean
        M_SWAK.D0070 = Me.txtNAME.Text
        M_SWAK.D0080 = Me.txtBGNAME.Text
        M_SWAK.D0095 = Me.txtKARI.Text
        M_SWAK.D0105 = Me.txtKARIHO.Text
        M_SWAK.D0115 = Me.txtKASHI.Text
        M_SWAK.D0125 = Me.txtKASHIHO.Text
        M_SWAK.D0150 = "1"
        If SHINKI Then
            ReDim Preserve M_SWAK_TB(M_SWAK_CNT)
            M_SWAK_TB(M_SWAK_CNT) = M_SWAK
            M_SWAK_CNT += 1S
        Else
            M_SWAK_TB(SELIDX) = M_SWAK
        End If
        Call M_SWAK_ALLUPD()
        Return True
    End Function
    Protected Overrides Function MST_DEL() As Boolean
        Return M_SWAK_DEL()
    End Function
    Protected Overrides ReadOnly Property SAKUJO_MEI As String
        Get
            Return "仕訳"
        End Get
    End Property
    Protected Overrides ReadOnly Property MST_MEI As String
        Get
            Return "仕訳基本"
        End Get
    End Property

    Private Sub frm80MNT_仕訳基本_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.ActiveControl = Me.txtSUB
    End Sub
    Protected Overrides Sub GAMEN_CLEAR()
        MyBase.GAMEN_CLEAR()
        Me.txtSUB.Text = ""
        Me.txtBUMON.Text = "0"
        For Each t As TextBox In {txtBGNAME, txtKARI, txtKARIHO, txtKASHI, txtKASHIHO}
            t.Text = ""
        Next
        Me.txtSUB.Focus()
    End Sub
    ' 部門 is a key box as the code is: read-only while a row is shown, digits only, Enter shows.
    Private Sub txtCODE_ReadOnlyChanged(sender As Object, e As EventArgs) Handles txtCODE.ReadOnlyChanged
        Me.txtBUMON.ReadOnly = Me.txtCODE.ReadOnly
    End Sub
    Private Sub txtKEY_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSUB.KeyPress, txtBUMON.KeyPress
        Call txtCODE_KeyPress(sender, e)
    End Sub
    Private Sub txtSONOTA_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBGNAME.KeyPress, txtKARI.KeyPress, txtKARIHO.KeyPress, txtKASHI.KeyPress, txtKASHIHO.KeyPress
        If e.KeyChar = "," Or e.KeyChar = """" Then
            e.Handled = True
        End If
    End Sub
End Class
