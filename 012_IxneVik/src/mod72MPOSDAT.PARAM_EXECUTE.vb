Partial Module mod72MPOSDAT

    '/////////////////////////////////////////////////////////////////////////////////
    '関数名 : PARAM_EXECUTE
    '機能   : "?" の位置に値を渡してSQLを実行する（画面の新しい更新処理用）
    '/////////////////////////////////////////////////////////////////////////////////
    Function PARAM_EXECUTE(ByVal strSQL As String, ByVal ParamArray objVALUE() As Object) As ADODB.Recordset
        Dim CMD As New ADODB.Command
        CMD.ActiveConnection = MSTDB
        CMD.CommandText = strSQL
        For Each V As Object In objVALUE
            If TypeOf V Is String Then
                CMD.Parameters.Append(CMD.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, V))
            Else
                CMD.Parameters.Append(CMD.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, V))
            End If
        Next
        Return CMD.Execute()
    End Function

    '/////////////////////////////////////////////////////////////////////////////////
    '関数名 : D_UREG_KINSYU_UPD
    '機能   : 当日・当レジ・当開設の売上レジ(D_UREG)へ金額と金種枚数を書く（行が無ければ作る）
    '引数   : strKINGAKU - 金額の列 / strMAISU - 枚数の列 / intKINGAKU, strLIST - 値
    '/////////////////////////////////////////////////////////////////////////////////
    Function D_UREG_KINSYU_UPD(ByVal strKINGAKU As String, ByVal intKINGAKU As Integer, ByVal strMAISU As String, ByVal strLIST As String) As Boolean
        D_UREG_KINSYU_UPD = False
        Try
            D_UREG_ROW_ADD(SYS_EDATE, SYS_POS_NO, SYS_KAISETSU)
            PARAM_EXECUTE("UPDATE D_UREG SET " & strKINGAKU & " = ?, " & strMAISU & " = ? WHERE D0010 = ? AND D0020 = ? AND D0025 = ?", intKINGAKU, strLIST, SYS_EDATE, CInt(SYS_POS_NO), SYS_KAISETSU)
            D_UREG_KINSYU_UPD = True
        Catch ex As Exception
            ERROR_MESSAGE("", "D_UREG_KINSYU_UPD", ex.Message)
        End Try
    End Function

End Module
