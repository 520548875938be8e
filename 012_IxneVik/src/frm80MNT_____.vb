' 仕訳基本設定（M_SWAK）: the journal mapping of 日報_仕訳. On opening, M_SWAK_TB_SAKUSEI rebuilds
' the rows from the partners, departments and reasons (keeping the rows set here, D0150 "1");
' a row is listed, added, changed (in M_SWAK_TB, written by M_SWAK_ALLUPD) and deleted in the way
' of frm84MNT_店舗. Key: 種類 D0010, コード D0020, 部門 D0030.
Public Class frm80MNT_仕訳基本
    Private SELIDX As Integer
#Region "コントロールのイベント"
    Private Sub frm80MNT_仕訳基本_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If SYS_BAI_RITSU <> 1.0 Then Call resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
            Call TraceOut("【" & Me.Name & "】開始", 0)
            SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
            SYS_FORM_NAME = Me.Name
            If M_SYSF_TB(15).PARA1 = "1" Then
                Me.TopMost = True
            End If
            SELIDX = -1
            Call GAMEN_CLEAR()
            Call M_SWAK_TB_SAKUSEI()
            If M_SWAK_GETALL() = True Then
                Call ICHIRAN_HYOUJI()
            End If
            Me.ActiveControl = Me.txtSUB
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "frm80MNT_仕訳基本_Load", ex.Message)
        End Try
    End Sub

    Private Sub ME_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Call TraceOut("【" & Me.Name & "】終了", 0)
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub

    Private Sub ME_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyData
            Case Keys.Escape
                If Me.Panel1.Visible = True Then
                    Call btnCANCEL_Click(sender, e)
                Else
                    Call btnCLOSE_Click(sender, e)
                End If
            Case Keys.F9
                If Me.btnDELETE.Visible = True Then
                    Call btnDELETE_Click(sender, e)
                End If
            Case Keys.Add, Keys.F12
                If Me.Panel1.Visible = True Then
                    Call btnUPDATE_Click(sender, e)
                End If
        End Select
    End Sub
#End Region

#Region "画面関数"
    Private Sub GAMEN_CLEAR()
        If SELIDX > -1 AndAlso SELIDX < lvwICHIRAN.Items.Count Then lvwICHIRAN.Items(SELIDX).BackColor = Color.White
        Me.txtSUB.ReadOnly = False
        Me.txtCODE.ReadOnly = False
        Me.txtBUMON.ReadOnly = False
        Me.btnHYOJI.Visible = True
        Me.txtSUB.Text = ""
        Me.txtCODE.Text = ""
        Me.txtBUMON.Text = "0"
        Me.txtSUB.Focus()
        Me.lblUPDKBN.Text = ""
        For Each t As TextBox In {txtNAME, txtBGNAME, txtKARI, txtKARIHO, txtKASHI, txtKASHIHO}
            t.Text = ""
        Next
        Me.btnDELETE.Visible = False
        Me.Panel1.Visible = False
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
    End Sub
    Private Sub ICHIRAN_HYOUJI()
        lvwICHIRAN.FullRowSelect = True
        lvwICHIRAN.Items.Clear()
        For I As Integer = 0 To M_SWAK_CNT - 1
            With M_SWAK_TB(I)
                lvwICHIRAN.Items.Add(New ListViewItem(New String() {"", CStr(.D0010), CStr(.D0020), CStr(.D0030), .D0070, .D0080, .D0095, .D0115}))
            End With
        Next I
    End Sub
#End Region
#Region "ボタン・リストボックスのイベント"
    Private Sub btnHYOJI_Click(sender As Object, e As EventArgs) Handles btnHYOJI.Click
        Try
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
            For Each t As TextBox In {txtSUB, txtCODE, txtBUMON}
                If t.Text = "" OrElse Not IsNumeric(t.Text) Then
                    Call SPKBEEP(4)
                    Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "種類・コード・部門が未入力です。", True)
                    t.Focus()
                    Exit Sub
                End If
            Next
            Me.txtSUB.ReadOnly = True
            Me.txtCODE.ReadOnly = True
            Me.txtBUMON.ReadOnly = True
            Me.btnHYOJI.Visible = False
            Me.Panel1.Visible = True
            M_SWAK = New M_SWAK_REC
            M_SWAK.D0010 = CShort(Me.txtSUB.Text)
            M_SWAK.D0020 = CShort(Me.txtCODE.Text)
            M_SWAK.D0030 = CShort(Me.txtBUMON.Text)
            SELIDX = -1
            If Not M_SWAK_TB_GET() Then
                Me.lblUPDKBN.Text = "新規登録"
                M_SWAK.D0040 = M_SWAK.D0010
                M_SWAK.D0130 = "0"
                Me.btnDELETE.Visible = False
            Else
                For I As Integer = 0 To M_SWAK_CNT - 1
                    If M_SWAK_TB(I).D0010 = M_SWAK.D0010 And M_SWAK_TB(I).D0020 = M_SWAK.D0020 And M_SWAK_TB(I).D0030 = M_SWAK.D0030 Then
                        lvwICHIRAN.Items(I).BackColor = Color.LightPink
                        SELIDX = I
                    Else
                        lvwICHIRAN.Items(I).BackColor = Color.White
                    End If
                Next I
                Me.lblUPDKBN.Text = "変更"
                Me.btnDELETE.Visible = True
            End If
            Me.txtNAME.Text = M_SWAK.D0070
            Me.txtBGNAME.Text = M_SWAK.D0080
            Me.txtKARI.Text = M_SWAK.D0095
            Me.txtKARIHO.Text = M_SWAK.D0105
            Me.txtKASHI.Text = M_SWAK.D0115
            Me.txtKASHIHO.Text = M_SWAK.D0125
            Me.txtNAME.Focus()
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "btnHYOJI_Click", ex.Message)
        End Try
    End Sub

    Private Sub lvwICHIRAN_Click(sender As Object, e As EventArgs) Handles lvwICHIRAN.Click
        Try
            If lvwICHIRAN.SelectedItems.Count > 0 Then
                Dim it As ListViewItem = lvwICHIRAN.SelectedItems.Item(0)
                Call GAMEN_CLEAR()
                Me.txtSUB.Text = it.SubItems(1).Text
                Me.txtCODE.Text = it.SubItems(2).Text
                Me.txtBUMON.Text = it.SubItems(3).Text
                Call btnHYOJI_Click(sender, e)
            End If
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "lvwICHIRAN_Click", ex.Message)
        End Try
    End Sub

    Private Sub txtKEY_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSUB.KeyPress, txtCODE.KeyPress, txtBUMON.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            Call btnHYOJI_Click(sender, e)
            Exit Sub
        End If
        If e.KeyChar < "0"c Or "9"c < e.KeyChar Then
            If e.KeyChar <> vbBack Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtNAME_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNAME.KeyPress, txtBGNAME.KeyPress, txtKARI.KeyPress, txtKARIHO.KeyPress, txtKASHI.KeyPress, txtKASHIHO.KeyPress
        If e.KeyChar = "," Or e.KeyChar = """" Then
            e.Handled = True
        End If
    End Sub

    ' The row is set here (D0150 "1"), so M_SWAK_TB_SAKUSEI keeps it and the journal (M_SWAK_GET
    ' with a KUBUN) uses it.
    Private Sub btnUPDATE_Click(sender As Object, e As EventArgs) Handles btnUPDATE.Click
        If Trim(Me.txtNAME.Text) = "" Then
            Call SPKBEEP(4)
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "摘要が未入力です。", True)
            Exit Sub
        End If
        M_SWAK.D0070 = Me.txtNAME.Text
        M_SWAK.D0080 = Me.txtBGNAME.Text
        M_SWAK.D0095 = Me.txtKARI.Text
        M_SWAK.D0105 = Me.txtKARIHO.Text
        M_SWAK.D0115 = Me.txtKASHI.Text
        M_SWAK.D0125 = Me.txtKASHIHO.Text
        M_SWAK.D0150 = "1"
        If Me.lblUPDKBN.Text = "新規登録" Then
            ReDim Preserve M_SWAK_TB(M_SWAK_CNT)
            M_SWAK_TB(M_SWAK_CNT) = M_SWAK
            M_SWAK_CNT += 1S
        Else
            M_SWAK_TB(SELIDX) = M_SWAK
        End If
        Call M_SWAK_ALLUPD()
        If M_SWAK_GETALL() Then
            Call ICHIRAN_HYOUJI()
            Call GAMEN_CLEAR()
        End If
    End Sub
    Private Sub btnDELETE_Click(sender As Object, e As EventArgs) Handles btnDELETE.Click
        frm92KAKUNIN_DEFAULT = "NO"
        frm92KAKUNIN_TITLE = "確認"
        frm92KAKUNIN_MSG1 = "この仕訳を削除しますか？"
        frm92KAKUNIN_MSG2 = ""
        SYS_BLACKBACK_FORM = "frm92KAKUNIN"
        Dim W_BLACKFORM As New frm01BACKFORM
        W_BLACKFORM.ShowDialog()
        If frm92KAKUNIN_STS = "YES" Then
            If M_SWAK_DEL() Then
                If M_SWAK_GETALL() Then
                    Call ICHIRAN_HYOUJI()
                    Call GAMEN_CLEAR()
                End If
            Else
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "仕訳基本の削除に失敗しました。", True)
            End If
        End If
    End Sub
    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Call GAMEN_CLEAR()
    End Sub
    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCLOSE.Click
        Me.Close()
    End Sub
#End Region
End Class
