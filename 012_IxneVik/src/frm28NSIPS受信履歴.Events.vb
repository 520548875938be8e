Partial Public Class frm28NSIPS受信履歴

    '-------------------------------------------------------------
    '絞込み：選択した行（SEL_KANJYA／SEL_CHOZAI／SEL_UKEBAN）の患者、または処方せん
    '（患者・処方箋作成日 D2080・処方回数 D2030）の受信だけを一覧に残す
    '-------------------------------------------------------------
    Private Sub SIPS_SHIBORIKOMI(ByVal blnSYOHOU As Boolean)
        Dim W As New List(Of D_SIPS_REC)
        For i As Integer = 0 To D_SIPS_CNT - 1
            If D_SIPS_TB(i).D1020 <> SEL_KANJYA Then Continue For
            If blnSYOHOU AndAlso (D_SIPS_TB(i).D2080 <> SEL_CHOZAI Or D_SIPS_TB(i).D2030 <> SEL_UKEBAN) Then Continue For
            W.Add(D_SIPS_TB(i))
        Next
        D_SIPS_TB = W.ToArray
        D_SIPS_CNT = W.Count
        pnlSELECT.Visible = False
        lblKENSU.Text = D_SIPS_CNT & " 件"
        intPAGE = 1
        intPAGE_MAX = Math.Ceiling(D_SIPS_CNT / 20)
        Call NSIPS_DATA_HYOUJI()
    End Sub

    '一覧の行を選ぶ：その受信を絞込み（pnlSELECT）の対象にし、詳細（pnlSYOSAI、項目名のラベル）を表示する
    Private Sub ROW_Click(sender As Object, e As EventArgs)
        Dim idx As Integer = (intPAGE - 1) * 20 + CInt(CType(sender, Label).Tag)
        If idx >= D_SIPS_CNT Then Exit Sub
        SEL_KANJYA = D_SIPS_TB(idx).D1020
        SEL_CHOZAI = D_SIPS_TB(idx).D2080
        SEL_UKEBAN = D_SIPS_TB(idx).D2030
        For Each C As Control In pnlSYOSAI.Controls
            Dim F As Reflection.FieldInfo = GetType(D_SIPS_REC).GetField(C.Name)
            If TypeOf C Is Label AndAlso F IsNot Nothing Then C.Text = CStr(F.GetValue(D_SIPS_TB(idx)))
        Next
        pnlSELECT.Visible = True
        pnlSYOSAI.Visible = True
    End Sub

    Private Sub btnSELECT1_Click(sender As Object, e As EventArgs) Handles btnSELECT1.Click
        Call SIPS_SHIBORIKOMI(False)
    End Sub

    Private Sub btnSELECT2_Click(sender As Object, e As EventArgs) Handles btnSELECT2.Click
        Call SIPS_SHIBORIKOMI(True)
    End Sub

    '全て表示：選んだ日の受信を読み直す
    Private Sub btnSEL_RESET_Click(sender As Object, e As EventArgs) Handles btnSEL_RESET.Click
        Call NSIPS_DATE_HENKOU()
    End Sub

    '（テストモード）更新リセット：選んだ日の受信を未処理（D0040 = 0）に戻す
    Private Sub btnRESET_Click(sender As Object, e As EventArgs) Handles btnRESET.Click
        lblERRMSG.Text = ""
        Try
            PARAM_EXECUTE("UPDATE D_SIPS SET D0040 = 0 WHERE D0010 LIKE ?", txtDATE.Value.ToString("yyyyMMdd") & "%")
            Call NSIPS_DATE_HENKOU()
            lblERRMSG.Text = "更新をリセットしました。"
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "btnRESET_Click", ex.Message)
        End Try
    End Sub

    '（テストモード）データ作成：選択した受信を、選んだ区分（新規／変更／削除）の未処理にして取り込む
    Private Sub btnSAKUSEI_Click(sender As Object, e As EventArgs) Handles btnSAKUSEI.Click
        lblERRMSG.Text = ""
        Dim strKBN As String = If(chkADDNEW.Checked, "A", If(chkUPDATE.Checked, "U", If(chkDELETE.Checked, "D", "")))
        If strKBN = "" Then
            lblERRMSG.Text = "区分を選択してください。"
            Exit Sub
        End If
        Try
            PARAM_EXECUTE("UPDATE D_SIPS SET D0030 = ?, D0040 = 0 WHERE D1020 = ? AND D2080 = ? AND D2030 = ?", strKBN, SEL_KANJYA, SEL_CHOZAI, SEL_UKEBAN)
            Call NSIPS_WATCH_MAIN()
            Call NSIPS_DATE_HENKOU()
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "btnSAKUSEI_Click", ex.Message)
        End Try
    End Sub

    '（テストモード）アップロード：ＤＢをサーバーへアップロードする
    Private Sub btnUPLOAD_Click(sender As Object, e As EventArgs) Handles btnUPLOAD.Click
        lblERRMSG.Text = ""
        Call DB_UPLOAD()
    End Sub

    '区分（新規／変更／削除）はどれか一つ
    Private Sub chkKUBUN_Click(sender As Object, e As EventArgs) Handles chkADDNEW.Click, chkUPDATE.Click, chkDELETE.Click
        For Each C As CheckBox In {chkADDNEW, chkUPDATE, chkDELETE}
            If C IsNot sender Then C.Checked = False
        Next
    End Sub

End Class
