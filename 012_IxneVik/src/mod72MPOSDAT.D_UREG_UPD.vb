Partial Module mod72MPOSDAT
    ''' <summary>
    ''' 売上レジ更新：D_UREG（レコード）を営業日・レジ・開設（D0010/D0020/D0025）の行へ書く。行が無ければ作る。
    ''' </summary>
    Public Function D_UREG_UPD() As Boolean
        D_UREG_UPD = False
        Try
            With D_UREG
                D_UREG_ROW_ADD(.D0010, .D0020, .D0025)
                PARAM_EXECUTE("UPDATE D_UREG SET D0030 = ?, D0040 = ?, D0050 = ?, D0060 = ?, D0065 = ?, D0070 = ?, D0080 = ?, D0090 = ?," &
                              " D0100 = ?, D0105 = ?, D0110 = ?, D0115 = ?, D0120 = ?, D0125 = ?, D0130 = ?, D0140 = ?, D0150 = ?, D0160 = ?," &
                              " D0170 = ?, D0175 = ?, D0180 = ?, D0185 = ?, D0190 = ?, D0195 = ? WHERE D0010 = ? AND D0020 = ? AND D0025 = ?",
                              .D0030 & "", .D0040 & "", .D0050 & "", .D0060, .D0065 & "", .D0070 & "", .D0080 & "", .D0090 & "",
                              .D0100, .D0105 & "", .D0110, .D0115 & "", .D0120, .D0125 & "", .D0130, .D0140, .D0150 & "", .D0160 & "",
                              .D0170, .D0175 & "", .D0180, .D0185 & "", .D0190, .D0195 & "", .D0010, CInt(.D0020), CInt(.D0025))
            End With
            D_UREG_UPD = True
        Catch ex As Exception
            ERROR_MESSAGE("", "D_UREG_UPD", ex.Message)
        End Try
    End Function

    ''' <summary>営業日・レジ・開設（D0010/D0020/D0025）の売上レジ（D_UREG）の行が無ければ作る。</summary>
    Private Sub D_UREG_ROW_ADD(ByVal strEDATE As String, ByVal intPOSNO As Integer, ByVal intKAISETSU As Integer)
        Dim RS As ADODB.Recordset = PARAM_EXECUTE("SELECT COUNT(*) AS CNT FROM D_UREG WHERE D0010 = ? AND D0020 = ? AND D0025 = ?", strEDATE, intPOSNO, intKAISETSU)
        Dim intCNT As Integer = RS.Fields("CNT").Value
        RS.Close()
        If intCNT = 0 Then
            PARAM_EXECUTE("INSERT INTO D_UREG (D0010, D0020, D0025) VALUES (?, ?, ?)", strEDATE, intPOSNO, intKAISETSU)
        End If
    End Sub
End Module
