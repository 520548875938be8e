Partial Module mod30OTCレシート印刷
    ''' <summary>
    ''' ＯＴＣ明細の印字。strKUBUN "1" はセルフメディケーション対象（D0120 の３文字目 "1"）、
    ''' "0" はそれ以外のＯＴＣ明細で、"0" の最後にＯＴＣの小計・小計値引・税率別の消費税・合計を印字する。
    ''' 調剤負担金（部門 1, 999）は URIAGE_RECEIPT_NYUKIN_PRINT が印字する。
    ''' </summary>
    Public Sub URIAGE_RECEIPT_MEISAI1_PRINT(ByVal strKUBUN As String)
        Try
            Dim strWORK As String
            Dim intSYOKEI As Integer = 0
            Dim intGOUKEI As Integer = 0
            Dim intCNT As Integer = 0
            For i As Integer = 0 To URIAGE_MEISAI_CNT - 1
                With URIAGE_MEISAI(i)
                    If .DELFG = "0" And .D0050 <> 1 And .D0050 <> 999 Then
                        '区分（URIAGE_RECEIPT_PRINT の振分けと同じ）
                        Dim strGRP As String
                        If M_SYSF_TB(87).PARA1 = "1" And CStr(.D0050) = M_SYSF_TB(87).PARA2 Then
                            strGRP = If(M_SYSF_TB(87).PARA3 = "1", "0", "")
                        ElseIf Mid(.D0120, 3, 1) = "1" Then
                            strGRP = "1"
                        Else
                            strGRP = "0"
                        End If
                        If strGRP = strKUBUN Then
                            If intCNT = 0 And strKUBUN = "1" Then
                                REPORT_WRITE("★セルフメディケーション税制対象", 1, "", 0)
                            End If
                            intCNT += 1
                            strWORK = If(strKUBUN = "1", "★", "") & .D0070 & If(.D0115 = 8 And .D0110 <> "2", "※", "")
                            If .D0080 <> 1 Then
                                REPORT_WRITE(strWORK, 1, "", 0)
                                strWORK = Space(4) & "@" & NUM_FORMAT(.D0090, "#,##0", "") & " x" & .D0080
                            End If
                            REPORT_WRITE(RECEIPT_GYO(strWORK, .KINGK), 1, "", 0)
                            If .NEBKN <> 0 Then REPORT_WRITE(RECEIPT_GYO(Space(4) & "値引", -.NEBKN * .D0080), 1, "", 0)
                            If .MIXNE <> 0 Then REPORT_WRITE(RECEIPT_GYO(Space(4) & "MIX値引 " & .MIXKT, -.MIXNE), 1, "", 0)
                        End If
                    End If
                End With
            Next
            If strKUBUN <> "0" Then Exit Sub

            'ＯＴＣの合計（全区分）
            For i As Integer = 0 To URIAGE_MEISAI_CNT - 1
                With URIAGE_MEISAI(i)
                    If .DELFG = "0" And .D0050 <> 1 And .D0050 <> 999 Then
                        intSYOKEI += .KINGK - .NEBKN * .D0080 - .MIXNE
                        intGOUKEI += .D0270
                    End If
                End With
            Next
            REPORT_WRITE(KUGIRI_HARF, 1, "U", 0)
            REPORT_WRITE(RECEIPT_GYO("小　計", intSYOKEI), 1, "", 0)
            If URIAGE_MAIN.SHONB <> 0 Then REPORT_WRITE(RECEIPT_GYO("小計値引", -URIAGE_MAIN.SHONB), 1, "", 0)
            If URIAGE_MAIN.TTAI0B <> 0 Then
                REPORT_WRITE(RECEIPT_GYO("(10%対象 外税", URIAGE_MAIN.TTAI0B), 1, "", 0)
                REPORT_WRITE(RECEIPT_GYO(" 10%消費税", URIAGE_MAIN.TAXG0B), 1, "", 0)
            End If
            If URIAGE_MAIN.TTAI0A <> 0 Then
                REPORT_WRITE(RECEIPT_GYO("(8%対象 外税※", URIAGE_MAIN.TTAI0A), 1, "", 0)
                REPORT_WRITE(RECEIPT_GYO(" 8%消費税", URIAGE_MAIN.TAXG0A), 1, "", 0)
            End If
            If URIAGE_MAIN.TTAI1B <> 0 Then
                REPORT_WRITE(RECEIPT_GYO("(10%対象 内税", URIAGE_MAIN.TTAI1B), 1, "", 0)
                REPORT_WRITE(RECEIPT_GYO(" (内消費税", URIAGE_MAIN.TAXG1B), 1, "", 0)
            End If
            If URIAGE_MAIN.TTAI1A <> 0 Then
                REPORT_WRITE(RECEIPT_GYO("(8%対象 内税※", URIAGE_MAIN.TTAI1A), 1, "", 0)
                REPORT_WRITE(RECEIPT_GYO(" (内消費税", URIAGE_MAIN.TAXG1A), 1, "", 0)
            End If
            If URIAGE_MAIN.TTAI0A <> 0 Or URIAGE_MAIN.TTAI1A <> 0 Then
                REPORT_WRITE("※は軽減税率(8%)対象商品です", 1, "", 0)
            End If
            REPORT_WRITE(RECEIPT_GYO("合　計", intGOUKEI), 1, "", 0)
        Catch ex As Exception
            ERROR_MESSAGE("", "URIAGE_RECEIPT_MEISAI1_PRINT", ex.Message)
        End Try
    End Sub

    ''' <summary>項目（左）と金額（右寄せ）の１行（半角４０桁）。</summary>
    Private Function RECEIPT_GYO(ByVal strKOUMOKU As String, ByVal intKINGAKU As Integer) As String
        Dim strKIN As String = NUM_FORMAT(intKINGAKU, "#,###,##0", "\")
        Dim intPAD As Integer = 40 - LenB(strKOUMOKU) - LenB(strKIN)
        If intPAD < 1 Then intPAD = 1
        Return strKOUMOKU & Space(intPAD) & strKIN
    End Function
End Module
