Partial Public Class frm60売掛_施設
    '/*****************************************************************************
    '// 処理：施設の過去売掛残高を再計算する
    '//   施設の繰越（D_KAKE 処理区分 2）を締日 strSIMEBI まで消し、その施設の締日ごとに
    '//   患者別の残高（売掛金額 − 入金金額）を積み直す。後の締日の過去残高はこの行の合計。
    '/*****************************************************************************
    Private Sub SAIKEISAN_SYORI(ByVal strSIMEBI As String, ByVal intSISETSU As Integer)
        Try
            If D_KAKE_DELALL(strSIMEBI, intSISETSU) = False Then Exit Sub
            '// 施設の締日一覧
            If M_SSET_GETALL_SHIMEBI(intSISETSU) = False Then Exit Sub
            For I As Integer = 0 To M_SSET_CNT2 - 1
                Dim SIME As String = M_SSET_TB2(I).S1000
                If SIME > strSIMEBI Then Continue For
                '// 患者一覧取得 （売掛金額を取得）
                If DM_KNJA_GETALL_URIKAKE(SIME, intSISETSU, False, "", "") = False Then Continue For
                For J As Integer = 0 To DM_KNJA_CNT - 1
                    If DM_KNJA_TB(J).売掛残高 <> 0 Then
                        D_KAKE.D0010 = SIME                                 '// 締日
                        D_KAKE.D0020 = "2"                                  '// 2:繰越
                        D_KAKE.D0030 = intSISETSU                           '// 施設ID
                        D_KAKE.D0040 = DM_KNJA_TB(J).D0010                  '// 患者ID
                        D_KAKE.D0050 = DM_KNJA_TB(J).売掛残高               '// 売掛残高
                        D_KAKE.D0060 = ""
                        D_KAKE_INS()
                    End If
                Next J
            Next I
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "SAIKEISAN_SYORI", ex.Message)
        End Try
    End Sub
End Class
