' 患者マスタ（DM_KNJA）: list, add, change and delete, in the way of frm84MNT_店舗.
Public Class frm89MNT_患者
    Private SELIDX As Integer
#Region "コントロールのイベント"
    Private Sub frm89MNT_患者_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If SYS_BAI_RITSU <> 1.0 Then Call resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
            Call TraceOut("【" & Me.Name & "】開始", 0)
            SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
            SYS_FORM_NAME = Me.Name
            If M_SYSF_TB(15).PARA1 = "1" Then
                Me.TopMost = True
            End If
            SYS_MSTUPD_FLG = False
            SELIDX = -1
            Call GAMEN_CLEAR()
            If DM_KNJA_GETALL("", "") = True Then
                Call ICHIRAN_HYOUJI()
            End If
            Me.ActiveControl = Me.txtCODE
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "frm89MNT_患者_Load", ex.Message)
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
        Me.txtCODE.ReadOnly = False
        Me.txtSUB.ReadOnly = False
        Me.btnHYOJI.Visible = True
        Me.txtCODE.Text = ""
        Me.txtCODE.Focus()
        Me.lblUPDKBN.Text = ""
        Me.txtNAME.Text = ""
        Me.txtSUB2.Text = ""
        Me.txtSUB3.Text = ""
        Me.btnDELETE.Visible = False
        Me.Panel1.Visible = False
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
    End Sub
    Private Sub ICHIRAN_HYOUJI()
        lvwICHIRAN.FullRowSelect = True
        lvwICHIRAN.Items.Clear()
        For I As Integer = 0 To DM_KNJA_CNT - 1
            lvwICHIRAN.Items.Add(New ListViewItem(New String() {"", CStr(DM_KNJA_TB(I).D0010), CStr(DM_KNJA_TB(I).D0030)}))
        Next I
    End Sub
#End Region
#Region "ボタン・リストボックスのイベント"
    Private Sub btnHYOJI_Click(sender As Object, e As EventArgs) Handles btnHYOJI.Click
        Try
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
            If Me.txtCODE.Text = "" OrElse Not IsNumeric(Me.txtCODE.Text) Then
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "患者コードが未入力です。", True)
                Me.txtCODE.Focus()
                Exit Sub
            End If
            If CLng(Me.txtCODE.Text) = 0 Then
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "患者コードが不正です。", True)
                Me.txtCODE.Focus()
                Exit Sub
            End If
            Me.txtCODE.ReadOnly = True
            Me.txtSUB.ReadOnly = True
            Me.btnHYOJI.Visible = False
            Me.Panel1.Visible = True
            If Not DM_KNJA_GET(Me.txtCODE.Text, "別") Then
                Me.lblUPDKBN.Text = "新規登録"
                DM_KNJA = New KANJA_TBL_REC
                DM_KNJA.D0270 = "2999/12/31"
                Me.txtNAME.Text = ""
                Me.txtSUB2.Text = ""
                Me.txtSUB3.Text = ""
                Me.btnDELETE.Visible = False
            Else
                SELIDX = -1
                For I As Integer = 0 To lvwICHIRAN.Items.Count - 1
                    If lvwICHIRAN.Items(I).SubItems(1).Text = CStr(DM_KNJA.D0010) Then
                        lvwICHIRAN.Items(I).BackColor = Color.LightPink
                        SELIDX = I
                    Else
                        lvwICHIRAN.Items(I).BackColor = Color.White
                    End If
                Next I
                Me.lblUPDKBN.Text = "変更"
                Me.txtNAME.Text = DM_KNJA.D0030
                Me.txtSUB2.Text = DM_KNJA.D0020
                Me.btnDELETE.Visible = True
            End If
            Me.txtNAME.Focus()
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "btnHYOJI_Click", ex.Message)
        End Try
    End Sub

    Private Sub lvwICHIRAN_Click(sender As Object, e As EventArgs) Handles lvwICHIRAN.Click
        Try
            If lvwICHIRAN.SelectedItems.Count > 0 Then
                Call GAMEN_CLEAR()
                SELIDX = lvwICHIRAN.SelectedItems.Item(0).Index
                Me.txtCODE.Text = CStr(DM_KNJA_TB(SELIDX).D0010)
                Call btnHYOJI_Click(sender, e)
            End If
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "lvwICHIRAN_Click", ex.Message)
        End Try
    End Sub

    Private Sub txtCODE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCODE.KeyPress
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

    Private Sub txtNAME_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNAME.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            Call Me.btnUPDATE.Focus()
            Exit Sub
        End If
        If e.KeyChar = "," Or e.KeyChar = """" Then
            e.Handled = True
        End If
    End Sub

    Private Sub btnUPDATE_Click(sender As Object, e As EventArgs) Handles btnUPDATE.Click
        If Trim(Me.txtNAME.Text) = "" Then
            Call SPKBEEP(4)
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "患者名が未入力です。", True)
            Exit Sub
        End If
        DM_KNJA.D0010 = CLng(Me.txtCODE.Text)
        DM_KNJA.D0030 = Me.txtNAME.Text
        DM_KNJA.D0020 = Me.txtSUB2.Text
        If Me.lblUPDKBN.Text = "新規登録" Then
            If Not DM_KNJA_INS() Then
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "患者マスタの登録に失敗しました。", True)
                Exit Sub
            End If
        Else
            If Not DM_KNJA_UPD(False, "") Then
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "患者マスタの更新に失敗しました。", True)
                Exit Sub
            End If
        End If
        SYS_MSTUPD_FLG = True
        If DM_KNJA_GETALL("", "") Then
            Call ICHIRAN_HYOUJI()
            Call GAMEN_CLEAR()
        End If
    End Sub
    Private Sub btnDELETE_Click(sender As Object, e As EventArgs) Handles btnDELETE.Click
        frm92KAKUNIN_DEFAULT = "NO"
        frm92KAKUNIN_TITLE = "確認"
        frm92KAKUNIN_MSG1 = "この患者を削除しますか？"
        frm92KAKUNIN_MSG2 = ""
        SYS_BLACKBACK_FORM = "frm92KAKUNIN"
        Dim W_BLACKFORM As New frm01BACKFORM
        W_BLACKFORM.ShowDialog()
        If frm92KAKUNIN_STS = "YES" Then
        DM_KNJA.D0010 = CLng(Me.txtCODE.Text)
            If DM_KNJA_DEL() Then
                SYS_MSTUPD_FLG = True
                If DM_KNJA_GETALL("", "") Then
                    Call ICHIRAN_HYOUJI()
                    Call GAMEN_CLEAR()
                End If
            Else
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "患者マスタの削除に失敗しました。", True)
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
