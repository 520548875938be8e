Partial Public Class frm10売上登録
    ''' <summary>
    ''' 全員計上：処方せんの負担金（未収金）を、BUMON_CHECK(999) が追加した明細（最終行）に設定する。
    ''' 設定内容は個別計上（frm10売上登録.RegisterFunctions.vb）と同じで、施設は処方せんの施設を使う。
    ''' </summary>
    Private Sub MISYUKIN_SELECT(ByVal D_SYOHO_REC As D_SYOHO_REC)
        With URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1)
            .D0080 = 1
            .D0090 = D_SYOHO_REC.FUTAN + D_SYOHO_REC.TEHEN
            .KINGK = D_SYOHO_REC.FUTAN + D_SYOHO_REC.TEHEN
            .D1000 = D_SYOHO_REC.SYNUM
            .D1010 = D_SYOHO_REC.SSETU
            .D1020 = CInt(D_SYOHO_REC.KANJA)
            .D1080 = D_SYOHO_REC.FUTAN + D_SYOHO_REC.TEHEN
            .D1085 = D_SYOHO_REC.FUTA2
            .D1150 = D_SYOHO_REC.HIYOU_KUBUN
            .D1200 = D_SYOHO_REC.CHDAT
            .UKENO = CInt(Val(D_SYOHO_REC.UKENO))
            If D_UMEI_SYOHOU_TOUJITSU(D_SYOHO_REC.SYNUM) = True Then
                .D1110 = URIAGE_TOUJITSU_MISYU
            Else
                .D1110 = 0
            End If
            If D_SYOHO_REC.SSETU <> 0 Then
                If M_SSET_GET(D_SYOHO_REC.SSETU) = True Then
                    .D1030 = SHIMEBI_SANTEI(SYS_EDATE, M_SSET.D0090)
                    .D1040 = .D1030
                    .D1130 = SHIMEBI_SANTEI(Mid$(D_SYOHO_REC.SYNUM, 3, 8), M_SSET.D0090)
                End If
            End If
            .RCNAM = D_SYOHO_REC.KANNA
            .D0110 = "2"
            .RCNFG = "1"
            .D1180 = D_SYOHO_REC.YOUKI
            .D1190 = D_SYOHO_REC.SONOTA
        End With
    End Sub
End Class
