Partial Module mod72MPOSDAT
    ''' <summary>
    ''' 精算中の子レジ操作可否（D_UREG.D0160、D_UREG_GET_SUBPOS が読む）を書く。intKUBUN 0 = 精算中（子レジ操作不可）、
    ''' 1 = 操作可。親子構成でのみ、親レジは当営業日の全レジの行、子レジは自分の行。
    ''' </summary>
    Public Sub D_UREG_UPD_SUBPOS(ByVal intKUBUN As Integer)
        If SVR_OYAKO_MODE = False Then Exit Sub
        Try
            If SYS_POS_OYA = 1 Then
                PARAM_EXECUTE("UPDATE D_UREG SET D0160 = ? WHERE D0010 = ?", CStr(intKUBUN), SYS_EDATE)
            Else
                PARAM_EXECUTE("UPDATE D_UREG SET D0160 = ? WHERE D0010 = ? AND D0020 = ? AND D0025 = ?", CStr(intKUBUN), SYS_EDATE, CInt(SYS_POS_NO), SYS_KAISETSU)
            End If
        Catch ex As Exception
            ERROR_MESSAGE("", "D_UREG_UPD_SUBPOS", ex.Message)
        End Try
    End Sub
End Module
