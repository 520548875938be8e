' The part the master screens share (frm71MNT_担当, frm72MNT_部門/分類/部門集計区分, frm75MNT_理由 to
' frm79MNT_仕入, frm80MNT_仕訳基本, frm89MNT_患者): list, show, add, change and delete, in the way of frm84MNT_店舗.
' Each screen names its texts in its designer and gives its table's routines below.
Public MustInherit Class frm7xMNT_BASE
    ' The listed row shown (the table's row I where the list is built from MST_ICHIRAN(I)).
    Protected SELIDX As Integer
#Region "表ごとの処理"
    Protected MustOverride Function MST_GETALL() As Boolean
    Protected MustOverride Function MST_CNT() As Integer
    ' The list's row I of the table read by MST_GETALL; MST_SENTAKU puts its key into txtSUB/txtCODE.
    Protected MustOverride Function MST_ICHIRAN(ByVal I As Integer) As String()
    Protected MustOverride Sub MST_SENTAKU(ByVal I As Integer)
    ' The record of txtSUB/txtCODE; not found, an empty record.
    Protected MustOverride Function MST_GET() As Boolean
    ' The record found into the boxes; returns its code as the list shows it.
    Protected MustOverride Function MST_HYOJI() As String
    ' The boxes into the record, then added (SHINKI) or changed.
    Protected MustOverride Function MST_KOUSIN(ByVal SHINKI As Boolean) As Boolean
    Protected MustOverride Function MST_DEL() As Boolean
    ' The 区分 (txtSUB) where the table's key has one.
    Protected Overridable Function KUBUN_CHECK() As Boolean
        Return True
    End Function
    ' The key's boxes filled in; else the message shown, the box focused and False.
    Protected Overridable Function KEY_CHECK() As Boolean
        If Not KUBUN_CHECK() Then
            Call SPKBEEP(4)
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "区分が未入力です。", True)
            Me.txtSUB.Focus()
            Return False
        End If
        If Me.txtCODE.Text = "" OrElse Not IsNumeric(Me.txtCODE.Text) Then
            Call SPKBEEP(4)
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, Me.Label1.Text & "が未入力です。", True)
            Me.txtCODE.Focus()
            Return False
        End If
        If CLng(Me.txtCODE.Text) = 0 Then
            Call SPKBEEP(4)
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, Me.Label1.Text & "が不正です。", True)
            Me.txtCODE.Focus()
            Return False
        End If
        Return True
    End Function
    ' A listed row's key as MST_HYOJI returns it.
    Protected Overridable Function ICHIRAN_KEY(ByVal it As ListViewItem) As String
        Return it.SubItems(1).Text
    End Function
    ' On opening, before the table is read, where the screen builds the table's rows itself.
    Protected Overridable Sub MST_SAKUSEI()
    End Sub
    ' At the end, after a change, the table to the server where the screen uploads it.
    Protected Overridable Sub MST_UPLORD()
    End Sub
    Protected Overridable ReadOnly Property SAKUJO_MEI As String
        Get
            Return Replace(Me.lblTITLE.Text, "マスタ", "")
        End Get
    End Property
    ' The table's name in the messages of a failed add, change or delete.
    Protected Overridable ReadOnly Property MST_MEI As String
        Get
            Return Me.lblTITLE.Text
        End Get
    End Property
#End Region
#Region "コントロールのイベント"
    Private Sub frm7xMNT_BASE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
            Call MST_SAKUSEI()
            If MST_GETALL() = True Then
                Call ICHIRAN_HYOUJI()
            End If
            Me.ActiveControl = Me.txtCODE
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, Me.Name & "_Load", ex.Message)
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
    Protected Overridable Sub GAMEN_CLEAR()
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
        For I As Integer = 0 To MST_CNT() - 1
            lvwICHIRAN.Items.Add(New ListViewItem(MST_ICHIRAN(I)))
        Next I
    End Sub
#End Region
#Region "ボタン・リストボックスのイベント"
    Protected Sub btnHYOJI_Click(sender As Object, e As EventArgs) Handles btnHYOJI.Click
        Try
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
            If Not KEY_CHECK() Then Exit Sub
            Me.txtCODE.ReadOnly = True
            Me.txtSUB.ReadOnly = True
            Me.btnHYOJI.Visible = False
            Me.Panel1.Visible = True
            If Not MST_GET() Then
                Me.lblUPDKBN.Text = "新規登録"
                Me.txtNAME.Text = ""
                Me.txtSUB2.Text = ""
                Me.txtSUB3.Text = ""
                Me.btnDELETE.Visible = False
            Else
                Dim W_CODE As String = MST_HYOJI()
                SELIDX = -1
                For I As Integer = 0 To lvwICHIRAN.Items.Count - 1
                    If ICHIRAN_KEY(lvwICHIRAN.Items(I)) = W_CODE Then
                        lvwICHIRAN.Items(I).BackColor = Color.LightPink
                        SELIDX = I
                    Else
                        lvwICHIRAN.Items(I).BackColor = Color.White
                    End If
                Next I
                Me.lblUPDKBN.Text = "変更"
                Me.btnDELETE.Visible = True
            End If
            Me.txtNAME.Focus()
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "btnHYOJI_Click", ex.Message)
        End Try
    End Sub

    Protected Sub lvwICHIRAN_Click(sender As Object, e As EventArgs) Handles lvwICHIRAN.Click
        Try
            If lvwICHIRAN.SelectedItems.Count > 0 Then
                Call GAMEN_CLEAR()
                SELIDX = lvwICHIRAN.SelectedItems.Item(0).Index
                Call MST_SENTAKU(SELIDX)
                Call btnHYOJI_Click(sender, e)
            End If
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "lvwICHIRAN_Click", ex.Message)
        End Try
    End Sub

    Protected Sub txtCODE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCODE.KeyPress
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

    Protected Sub btnUPDATE_Click(sender As Object, e As EventArgs) Handles btnUPDATE.Click
        If Trim(Me.txtNAME.Text) = "" Then
            Call SPKBEEP(4)
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, Me.Label2.Text & "が未入力です。", True)
            Exit Sub
        End If
        If Not MST_KOUSIN(Me.lblUPDKBN.Text = "新規登録") Then
            Call SPKBEEP(4)
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, MST_MEI & If(Me.lblUPDKBN.Text = "新規登録", "の登録に失敗しました。", "の更新に失敗しました。"), True)
            Exit Sub
        End If
        SYS_MSTUPD_FLG = True
        If MST_GETALL() Then
            Call ICHIRAN_HYOUJI()
            Call GAMEN_CLEAR()
        End If
    End Sub
    Protected Sub btnDELETE_Click(sender As Object, e As EventArgs) Handles btnDELETE.Click
        frm92KAKUNIN_DEFAULT = "NO"
        frm92KAKUNIN_TITLE = "確認"
        frm92KAKUNIN_MSG1 = "この" & SAKUJO_MEI & "を削除しますか？"
        frm92KAKUNIN_MSG2 = ""
        SYS_BLACKBACK_FORM = "frm92KAKUNIN"
        Dim W_BLACKFORM As New frm01BACKFORM
        W_BLACKFORM.ShowDialog()
        If frm92KAKUNIN_STS = "YES" Then
            If MST_DEL() Then
                SYS_MSTUPD_FLG = True
                If MST_GETALL() Then
                    Call ICHIRAN_HYOUJI()
                    Call GAMEN_CLEAR()
                End If
            Else
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, MST_MEI & "の削除に失敗しました。", True)
            End If
        End If
    End Sub
    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Call GAMEN_CLEAR()
    End Sub
    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCLOSE.Click
        If SYS_MSTUPD_FLG AndAlso SYS_MST_UPLOAD Then Call MST_UPLORD()
        Me.Close()
    End Sub
#End Region
End Class
