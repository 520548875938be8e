Partial Public Class frm10売上登録
    '---------------------------------------------------------------------------------------
    ' 機能      : 売上明細から伝票の金額（値引・ミックス・小計値引・消費税・支払）を再計算する
    ' 戻り値    : True - 正常  False - 値引後の金額がマイナスになる明細がある／エラー
    '---------------------------------------------------------------------------------------
    Private Function KINGAKU_KEISAN() As Boolean
        KINGAKU_KEISAN = False
        Try
            Dim i As Integer
            Dim wKN(4) As Integer       '小計値引対象額　0:外税8% 1:外税10% 2:内税8% 3:内税10% 4:非課税
            Dim wCNT(4) As Int16        '小計値引対象明細数

            'ミックス・マッチ
            Call MIX_MATCH_KEISAN()

            '明細金額（税抜／税込は明細の消費税区分のまま）と小計値引対象額
            URIAGE_MAIN.TANNB = 0
            URIAGE_MAIN.SHOTA = 0
            For i = 0 To URIAGE_MEISAI_CNT - 1
                With URIAGE_MEISAI(i)
                    .KINGK = .D0090 * .D0080
                    If .DELFG = "0" Then
                        URIAGE_MAIN.TANNB += .NEBKN * .D0080
                        Dim wNET As Integer = (.D0090 - .NEBKN) * .D0080 - .MIXNE
                        If Mid(.D0120, 1, 1) <> "1" And wNET <> 0 Then
                            Dim k As Integer = KINGAKU_BUCKET(.D0110, .D0115)
                            If k >= 0 Then
                                wKN(k) += wNET
                                wCNT(k) += 1S
                                URIAGE_MAIN.SHOTA += wNET
                            End If
                        End If
                    End If
                End With
            Next

            '小計値引（使用中の小計値引キーの合計）を明細へ按分
            URIAGE_MAIN.SHONB = 0
            For i = 0 To SNEBKEY_CNT - 1
                If SNEBKEY(i).SIYO = 1 Then URIAGE_MAIN.SHONB += SNEBKEY(i).NKIN
            Next
            Call SYOKEI_NEBIKI_ANBUN(wKN(0), wKN(1), wKN(2), wKN(3), wKN(4), wCNT(0), wCNT(1), wCNT(2), wCNT(3), wCNT(4))

            '明細ごとの値引合計と値引後金額
            URIAGE_MAIN.URIA1 = 0
            URIAGE_MAIN.URIA0 = 0
            URIAGE_MAIN.TTAI0A = 0 : URIAGE_MAIN.TTAI0B = 0 : URIAGE_MAIN.TTAI1A = 0 : URIAGE_MAIN.TTAI1B = 0
            URIAGE_MAIN.MISYU = 0 : URIAGE_MAIN.MISY2 = 0
            For i = 0 To URIAGE_MEISAI_CNT - 1
                With URIAGE_MEISAI(i)
                    If .DELFG = "0" Then
                        .KINNB = .NEBKN * .D0080 + .MIXNE + .SYONE
                        .D0240 = .KINGK - .KINNB
                        If .KINGK >= 0 And .D0240 < 0 Then
                            DISP_ERRMSG("値引額が商品の金額を超えています。", "Error")
                            Exit Function
                        End If
                        URIAGE_MAIN.URIA1 += .KINGK
                        URIAGE_MAIN.URIA0 += .D0240
                        Select Case KINGAKU_BUCKET(.D0110, .D0115)
                            Case 0 : URIAGE_MAIN.TTAI0A += .D0240
                            Case 1 : URIAGE_MAIN.TTAI0B += .D0240
                            Case 2 : URIAGE_MAIN.TTAI1A += .D0240
                            Case 3 : URIAGE_MAIN.TTAI1B += .D0240
                        End Select
                    Else
                        .SYONE = 0 : .KINNB = 0 : .D0240 = 0
                    End If
                    .INTAX = 0 : .INTNB = 0
                    .D0250 = 0 : .D0260 = 0 : .D0270 = .D0240
                End With
            Next
            URIAGE_MAIN.URIA2 = URIAGE_MAIN.URIA0

            '消費税（外税は合計に加算、内税は内訳）
            URIAGE_MAIN.TAXG0A = ZEI_KEISAN(0, URIAGE_MAIN.TTAI0A, 8)
            URIAGE_MAIN.TAXG0B = ZEI_KEISAN(0, URIAGE_MAIN.TTAI0B, 10)
            URIAGE_MAIN.TAXG1A = ZEI_KEISAN(1, URIAGE_MAIN.TTAI1A, 8)
            URIAGE_MAIN.TAXG1B = ZEI_KEISAN(1, URIAGE_MAIN.TTAI1B, 10)
            Call SOTOZEI_ANBUN(URIAGE_MAIN.TAXG0A, 8)
            Call SOTOZEI_ANBUN(URIAGE_MAIN.TAXG0B, 10)
            For Each wRATE As Integer In New Integer() {8, 10}
                Call NEBIKIGO_UCHIZEI_KEISAN(wRATE)
                Call NEBIKIMAE_UCHIZEI_KEISAN(wRATE)
            Next
            For i = 0 To URIAGE_MEISAI_CNT - 1
                With URIAGE_MEISAI(i)
                    If .DELFG = "0" Then
                        Select Case .D0110
                            Case "0"
                                .D0270 = .D0240 + .D0260
                            Case "1"
                                .D0250 = .INTAX - .INTNB
                        End Select
                        '処方せん（未収）明細
                        If .D1000 <> "" Then
                            If .D1210 = "1" Then
                                URIAGE_MAIN.MISY2 += .D0270
                            Else
                                URIAGE_MAIN.MISYU += .D0270
                            End If
                        End If
                    End If
                End With
            Next
            URIAGE_MAIN.URIA3 = URIAGE_MAIN.URIA0 + URIAGE_MAIN.TAXG0A + URIAGE_MAIN.TAXG0B

            '支払（使用中の取引キー）
            URIAGE_MAIN_TRI_CNT = 0
            URIAGE_MAIN.AZUKN = 0
            URIAGE_MAIN.TSURI = 0
            URIAGE_MAIN.HARAI = 0
            For i = 0 To TORIKEY_CNT - 1
                If TORIKEY(i).SIYO = 1 Then
                    With URIAGE_MAIN_TRI(URIAGE_MAIN_TRI_CNT)
                        .CODE = TORIKEY(i).CODE
                        .NAME = TORIKEY(i).NAME
                        .KING = TORIKEY(i).SKIN
                        .TURI = TORIKEY(i).TURI
                        .KUBN = TORIKEY(i).FLG3
                        .KAKE = TORIKEY(i).FLG5
                        .KAKO = TORIKEY(i).KAKO
                    End With
                    URIAGE_MAIN_TRI_CNT += 1
                    URIAGE_MAIN.AZUKN += TORIKEY(i).SKIN + TORIKEY(i).TURI
                    URIAGE_MAIN.TSURI += TORIKEY(i).TURI
                    URIAGE_MAIN.HARAI += TORIKEY(i).SKIN
                End If
            Next
            ' The sale is complete once the payments in use cover the total.
            TORIHIKI_END = If(URIAGE_MAIN_TRI_CNT > 0 And URIAGE_MAIN.HARAI >= URIAGE_MAIN.URIA3, 1, 0)

            KINGAKU_KEISAN = True
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "KINGAKU_KEISAN", ex.Message)
        End Try
    End Function

    ''' <summary>消費税区分と税率から集計先（0:外税8% 1:外税10% 2:内税8% 3:内税10% 4:非課税 -1:対象外）</summary>
    Private Function KINGAKU_BUCKET(ByVal strZEIKB As String, ByVal intRATE As Integer) As Integer
        Select Case strZEIKB
            Case "0", "1"
                Select Case intRATE
                    Case 8 : Return If(strZEIKB = "0", 0, 2)
                    Case 10 : Return If(strZEIKB = "0", 1, 3)
                End Select
            Case "2"
                Return 4
        End Select
        Return -1
    End Function
End Class
