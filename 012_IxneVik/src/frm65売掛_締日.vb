' 売掛締日一覧: the closing days of the facility in KAKE_SSET with their sales, payments and balance
' (M_SSET_GETALL_SHIMEBI), or, with a patient in KAKE_KNJA (frm61), the patient's closing days
' (DM_KNJA_GETALL_SIME, which also writes each day's balance into D_KAKE as its carry). For the
' patient, SYS_KAKE_ZANGAKU is then the balance of the days before SYS_KAKE_SIMEBI, as the past
' balance of frm61 reads it. From the register's payment (SYS_KAKE_MODE "入金", frm30) a closing
' day is picked and paid as frm60 pays it: through frm61 (patients) or frm62 (individual).
Public Class frm65売掛_締日
    Private Sub frm65売掛_締日_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If M_SYSF_TB(15).PARA1 = "1" Then Me.TopMost = True
            Me.lblSNAME.Text = KAKE_SSET.D0010 & "　" & KAKE_SSET.D0020
            Me.lvwICHIRAN.Items.Clear()
            If SYS_KAKE_MODE <> "入金" And KAKE_KNJA.D0010 <> 0 Then
                '患者の締日
                Me.lblSNAME.Text &= "　／　" & KAKE_KNJA.D0030
                SYS_KAKE_ZANGAKU = 0
                If DM_KNJA_GETALL_SIME(KAKE_KNJA.D0010, KAKE_SSET.D0010, False) = False Then Exit Sub
                For I As Integer = 0 To D3_KNJA_CNT - 1
                    If Replace(D3_KNJA_TB(I).締日, "/", "") < SYS_KAKE_SIMEBI Then
                        SYS_KAKE_ZANGAKU += D3_KNJA_TB(I).売掛残高
                    End If
                    Me.lvwICHIRAN.Items.Add(New ListViewItem(New String() {D3_KNJA_TB(I).締日,
                                            D3_KNJA_TB(I).売掛金額.ToString("#,0"), D3_KNJA_TB(I).入金金額.ToString("#,0"),
                                            D3_KNJA_TB(I).売掛残高.ToString("#,0"), "", ""}))
                Next I
                Me.lblZANDAKA.Text = "過去残高 " & SYS_KAKE_ZANGAKU.ToString("#,0") & "円"
            Else
                '施設の締日
                If M_SSET_GETALL_SHIMEBI(KAKE_SSET.D0010) = False Then Exit Sub
                For I As Integer = 0 To M_SSET_CNT2 - 1
                    With M_SSET_TB2(I)
                        Dim SIME As String = .S1000
                        ' yyyyMMdd shows as yyyy/MM/dd and yyyyMM (no closing day) as yyyy/MM.
                        SIME = Mid(SIME, 1, 4) & "/" & Mid(SIME, 5, 2) & If(SIME.Length = 8, "/" & Mid(SIME, 7, 2), "")
                        Me.lvwICHIRAN.Items.Add(New ListViewItem(New String() {SIME,
                                                .S1010.ToString("#,0"), .S1020.ToString("#,0"),
                                                (.S1010 - .S1020).ToString("#,0"), .S1050, .S1060}))
                    End With
                Next I
                Me.btnNYUKIN.Visible = (SYS_KAKE_MODE = "入金")
            End If
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", False)
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "frm65売掛_締日_Load", ex.Message)
        End Try
    End Sub

    Private Sub ME_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then Call btnCLOSE_Click(sender, e)
    End Sub

    '締日を選んで入金：選んだ締日の売掛を施設の売掛一覧と同じ画面で入金する
    Private Sub btnNYUKIN_Click(sender As Object, e As EventArgs) Handles btnNYUKIN.Click
        If Me.lvwICHIRAN.SelectedItems.Count = 0 Then
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "締日を選択してください。", True)
            Exit Sub
        End If
        Dim IDX As Integer = Me.lvwICHIRAN.SelectedItems(0).Index
        SYS_KAKE_SIMEBI = M_SSET_TB2(IDX).S1000
        SYS_KAKE_SIME_SELECT = Me.lvwICHIRAN.Items(IDX).Text
        KAKE_SSET.S1010 = M_SSET_TB2(IDX).S1010
        KAKE_SSET.S1020 = M_SSET_TB2(IDX).S1020
        KAKE_SSET.S1030 = M_SSET_TB2(IDX).S1010 - M_SSET_TB2(IDX).S1020
        If KAKE_SSET.D0120 = "1" Then
            Dim FRM62売掛_明細 As New frm62売掛_明細
            FRM62売掛_明細.ShowDialog()
        Else
            Dim FRM61売掛_患者 As New frm61売掛_患者
            FRM61売掛_患者.ShowDialog()
        End If
        Me.Close()
    End Sub

    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCLOSE.Click
        Me.Close()
    End Sub
End Class
