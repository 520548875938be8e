Partial Module mod72MPOSDAT
    ''' <summary>
    ''' strEDATE より前の営業日で、このレジ（SYS_POS_NO）の最も新しい売上レジ（D_UREG）を D_UREG に読む。
    ''' 該当なしは False（D_UREG はそのまま）。
    ''' </summary>
    Public Function D_UREG_GET_YDATE(ByVal strEDATE As String) As Boolean
        D_UREG_GET_YDATE = False
        Try
            Dim RS As ADODB.Recordset = PARAM_EXECUTE("SELECT MAX(D0010) AS YDATE FROM D_UREG WHERE D0010 < ? AND D0020 = ?", strEDATE, CInt(SYS_POS_NO))
            If RS.EOF = False Then
                If IsDBNull(RS.Fields("YDATE").Value) = False Then
                    D_UREG_GET_YDATE = D_UREG_GET(RS.Fields("YDATE").Value, SYS_POS_NO, "")
                End If
            End If
            RS.Close()
        Catch ex As Exception
            ERROR_MESSAGE("", "D_UREG_GET_YDATE", ex.Message)
        End Try
    End Function
End Module
