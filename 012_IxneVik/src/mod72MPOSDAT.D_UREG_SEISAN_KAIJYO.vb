Partial Module mod72MPOSDAT
    ''' <summary>
    ''' 精算解除：精算済（精算日付 D0070 あり）の当日・当レジ・当開設の売上レジに取引が入ったとき、
    ''' 精算日付・時刻・担当（D0070〜D0090）を消して未精算に戻す（frm43 SEISAN_DATE_UPDATE(0) と同じ値）。
    ''' </summary>
    Public Function D_UREG_SEISAN_KAIJYO() As Boolean
        D_UREG_SEISAN_KAIJYO = False
        Try
            PARAM_EXECUTE("UPDATE D_UREG SET D0070 = '', D0080 = '', D0090 = '0' WHERE D0010 = ? AND D0020 = ? AND D0025 = ? AND D0070 <> ''", SYS_EDATE, CInt(SYS_POS_NO), SYS_KAISETSU)
            D_UREG_SEISAN_KAIJYO = True
        Catch ex As Exception
            ERROR_MESSAGE("", "D_UREG_SEISAN_KAIJYO", ex.Message)
        End Try
    End Function
End Module
