Partial Module mod10売上計上
    ''' <summary>
    ''' 部門コードを部門マスタ（M_BUMN_TB）で確認し、部門の明細を１行追加する（数量１・単価０）。
    ''' 単価・金額は呼出元が追加した行（URIAGE_MEISAI_CNT - 1）に書き込む。
    ''' </summary>
    Public Function BUMON_CHECK(ByVal intBUMON As Integer) As Boolean
        BUMON_CHECK = False
        Try
            For i As Integer = 0 To M_BUMN_CNT - 1
                If M_BUMN_TB(i).D0010 = intBUMON Then
                    Dim W As URIAGE_MEISAI_REC = Nothing
                    W.D0050 = CShort(intBUMON)
                    W.D0060 = ""
                    W.D0070 = M_BUMN_TB(i).D0030
                    W.D0080 = 1
                    W.D0110 = M_BUMN_TB(i).D0050
                    W.D0115 = M_BUMN_TB(i).D0070
                    W.D0120 = M_BUMN_TB(i).D0060
                    W.TANKB = "0"
                    W.KIKCD = ""
                    W.MIXCD = ""
                    W.MIXKT = ""
                    W.D1000 = ""
                    W.D1030 = "" : W.D1040 = "" : W.D1050 = "" : W.D1130 = "" : W.D1150 = "" : W.D1200 = ""
                    W.D1090 = "0" : W.D1100 = "0" : W.D1210 = "0"
                    W.D1220 = intBUMON
                    W.RCNFG = "0"
                    W.DELFG = "0"
                    W.RCNAM = ""
                    W.INDEX = URIAGE_MEISAI_CNT
                    URIAGE_MEISAI(URIAGE_MEISAI_CNT) = W
                    URIAGE_MEISAI_CNT += 1S
                    Return True
                End If
            Next
        Catch ex As Exception
            ERROR_MESSAGE("mod10売上計上", "BUMON_CHECK", ex.Message)
        End Try
    End Function
End Module
