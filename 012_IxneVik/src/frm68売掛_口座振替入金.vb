' 売掛入金／口座振替結果: reads the bank's result of the transfer data that frm59 writes for the
' facility in KAKE_SSET and the closing day SYS_KAKE_SIME_SELECT (全銀 120-byte records: data
' record "2", amount at bytes 81-90, customer code at 92-111, result code at 112, "0" = debited)
' and books each debited patient's amount as a receivable payment by 口座引落, as frm68売掛_入金
' books one: reason 8 against the patient's balance, through NYUSYUKKIN_DATA_TOUROKU.
Imports System.Text

Public Class frm68売掛_口座振替入金

    Private KOUFURI_KNJA() As KANJA_TBL_REC     '振替結果の患者（売掛一覧の行）
    Private KOUFURI_KIN() As Integer            '引落額
    Private KOUFURI_KEKKA() As String           '振替結果コード
    Private KOUFURI_CNT As Integer

    Private Sub frm68売掛_口座振替入金_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If M_SYSF_TB(15).PARA1 = "1" Then Me.TopMost = True
        Me.lblSISETSU.Text = KAKE_SSET.D0010 & "　" & KAKE_SSET.D0020
        Me.lblSIMEYM.Text = SYS_KAKE_SIME_SELECT
        Me.txtFILE.Text = M_SYSF_TB(230).PARA1                 'データ読込パス
        KOUFURI_CNT = 0
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", False)
    End Sub

    Private Sub ME_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then Call btnCLOSE_Click(sender, e)
    End Sub

    Private Sub btnSANSYO_Click(sender As Object, e As EventArgs) Handles btnSANSYO.Click
        Dim dlg As New OpenFileDialog
        dlg.Filter = "テキストファイル(*.txt)|*.txt|すべてのファイル(*.*)|*.*"
        dlg.Title = "口座振替結果のファイルを選択してください"
        If dlg.ShowDialog() = DialogResult.OK Then Me.txtFILE.Text = dlg.FileName
    End Sub

    '振替結果の読込み：データレコードを施設の売掛一覧の患者と突き合わせる
    Private Sub btnYOMIKOMI_Click(sender As Object, e As EventArgs) Handles btnYOMIKOMI.Click
        Try
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", False)
            Me.lvwICHIRAN.Items.Clear()
            KOUFURI_CNT = 0
            If Not System.IO.File.Exists(Me.txtFILE.Text) Then
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "振替結果のファイルがありません。", True)
                Exit Sub
            End If
            M_SYSF_TB(230).PARA1 = Me.txtFILE.Text
            W_SYSF_TB(0) = M_SYSF_TB(230)
            W_SYSF_CNT = 1
            Call M_SYSF_UPD(0)

            If DM_KNJA_GETALL_URIKAKE(SYS_KAKE_SIMEBI, KAKE_SSET.D0010, False, SYS_KAKE_SIME_SELECT, "") = False Then Exit Sub
            Dim SJIS As Encoding = Encoding.GetEncoding("shift_jis")
            For Each strREC As String In System.IO.File.ReadAllLines(Me.txtFILE.Text, SJIS)
                Dim B() As Byte = SJIS.GetBytes(strREC)
                If B.Length < 112 OrElse strREC.Substring(0, 1) <> "2" Then Continue For
                Dim intKANJYA As Integer = Val(SJIS.GetString(B, 91, 20))      '顧客コード
                Dim J As Integer
                For J = 0 To DM_KNJA_CNT - 1
                    If DM_KNJA_TB(J).D0010 = intKANJYA Then Exit For
                Next J
                If J >= DM_KNJA_CNT Then Continue For
                ReDim Preserve KOUFURI_KNJA(KOUFURI_CNT), KOUFURI_KIN(KOUFURI_CNT), KOUFURI_KEKKA(KOUFURI_CNT)
                KOUFURI_KNJA(KOUFURI_CNT) = DM_KNJA_TB(J)
                KOUFURI_KIN(KOUFURI_CNT) = Val(SJIS.GetString(B, 80, 10))        '引落金額
                KOUFURI_KEKKA(KOUFURI_CNT) = SJIS.GetString(B, 111, 1)           '振替結果コード
                Dim strKEKKA As String
                Select Case KOUFURI_KEKKA(KOUFURI_CNT)
                    Case "0" : strKEKKA = "0:振替済"
                    Case "1" : strKEKKA = "1:資金不足"
                    Case "2" : strKEKKA = "2:預金取引なし"
                    Case "3" : strKEKKA = "3:預金者の都合"
                    Case "4" : strKEKKA = "4:依頼書なし"
                    Case "8" : strKEKKA = "8:委託者の都合"
                    Case Else : strKEKKA = KOUFURI_KEKKA(KOUFURI_CNT) & ":その他"
                End Select
                Me.lvwICHIRAN.Items.Add(New ListViewItem(New String() {CStr(DM_KNJA_TB(J).D0010), DM_KNJA_TB(J).D0030,
                                        DM_KNJA_TB(J).売掛残高.ToString("#,0"), KOUFURI_KIN(KOUFURI_CNT).ToString("#,0"), strKEKKA, ""}))
                KOUFURI_CNT += 1
            Next
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, KOUFURI_CNT & " 件を読み込みました。", False)
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "btnYOMIKOMI_Click", ex.Message)
        End Try
    End Sub

    '入金登録：振替済で売掛残高のある患者ごとに引落額を口座引落で入金する
    Private Sub btnNYUKIN_Click(sender As Object, e As EventArgs) Handles btnNYUKIN.Click
        '理由の取得
        If M_RIYU_GET("3", 8) = False Then
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "売掛入金が理由マスタに登録されていません。", True)
            Exit Sub
        End If
        Dim intKENSU As Integer = 0
        For I As Integer = 0 To KOUFURI_CNT - 1
            If KOUFURI_KEKKA(I) <> "0" Or KOUFURI_KNJA(I).売掛残高 <= 0 Or Me.lvwICHIRAN.Items(I).SubItems(5).Text <> "" Then Continue For

            Call RECEIPT_BUFF_CLEAR()
            SYS_MODE = 3
            URIAGE_MAIN.TANTO = CStr(SYS_TANTOU.D0010)
            URIAGE_MAIN.NINZU = 1
            URIAGE_MAIN.KYAKU = 8
            URIAGE_MAIN.FLAG1 = "3"         '売掛入金
            URIAGE_MAIN.SSETU = KAKE_SSET.D0010
            URIAGE_MAIN.KANJA = KOUFURI_KNJA(I).D0010
            URIAGE_MAIN.KEIYM = Mid(SYS_KAKE_SIME_SELECT, 1, 4) & Mid(SYS_KAKE_SIME_SELECT, 6, 2) & Mid(SYS_KAKE_SIME_SELECT, 9, 2)
            URIAGE_MAIN.SEIYM = URIAGE_MAIN.KEIYM
            URIAGE_MAIN.HENKB = ""
            URIAGE_MAIN.HARAI = KOUFURI_KIN(I)
            URIAGE_MAIN_TRI_CNT = 1
            URIAGE_MAIN_TRI(0).CODE = 20    '口座引落
            URIAGE_MAIN_TRI(0).KUBN = "0"
            URIAGE_MAIN_TRI(0).KING = KOUFURI_KIN(I)
            PRT_NYUSYUKIN_RIYU = 8
            PRT_NYUSYUKIN_RIYU2 = 0
            PRT_NYUSYUKIN_RMSG = M_RIYU.D0030
            PRT_NYUSYUKIN_RMSG2 = ""
            PRT_NYUSYUKIN_KEI = KOUFURI_KIN(I)
            PRT_NYUSYUKIN_HOUHO = "口座引落"
            PRT_NYUSYUKIN_FDATE = ""
            ReDim NYUKIN_KNJA_TB(0)
            NYUKIN_KNJA_TB(0) = KOUFURI_KNJA(I)
            NYUKIN_KNJA_CNT = 1
            URIAGE_MAIN.RESNO = GET_RECEIPT_NO(1, False)

            If NYUSYUKKIN_DATA_TOUROKU() = False Then
                SPKBEEP(4)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "入金登録データの更新に失敗しました。", True)
                SYS_MSTDB_KOUSIN_ERR = True
                SYS_MSTDB_ERR_MSG1 = "入出金データ更新エラー"
                SYS_MSTDB_ERR_MSG2 = MSTDB_EX_MSG
                Exit Sub
            End If
            Me.lvwICHIRAN.Items(I).SubItems(5).Text = "済"
            intKENSU += 1
        Next I
        SYS_NYUKIN_RET = If(intKENSU > 0, "OK", "CANCEL")
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, intKENSU & " 件の入金を登録しました。", False)
    End Sub

    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCLOSE.Click
        Me.Close()
    End Sub
End Class
