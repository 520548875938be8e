' Computes mix-and-match discounts for the sales detail lines, then spreads a subtotal discount
' and outer tax across those lines, all through form-level arrays. MIX_MATCH_KEISAN groups live
' lines by MIXCD against M_MIX1_TB, builds the per-line discount MIXNE in the work array
' URIAGE_MEISA2, totals each code into D0120 and URIAGE_MAIN.MIXNB, then writes MIXNE and a
' looked-up KIKCD back to URIAGE_MEISAI by INDEX. SYOKEI_NEBIKI_ANBUN reads that MIXNE while
' splitting URIAGE_MAIN.SHONB, so its line amounts include mix-match only when MIX_MATCH_KEISAN
' has run first. SOTOZEI_ANBUN recomputes one rate's tax per line and pushes any shortfall onto
' one line.
Imports ADODB
Imports System.Runtime.InteropServices
Partial Public Class frm10売上登録
    Inherits System.Windows.Forms.Form

#Region "ミックス&マッチ計算"
    ''' <summary>
    ''' Reports errors through ERROR_MESSAGE instead of rethrowing, so callers carry on with the
    ''' arrays in whatever state they had reached.
    ''' </summary>
    Private Function MIX_MATCH_KEISAN() As Boolean
        Try
            Dim II As Int16
            Dim JJ As Int16
            Dim KK As Int16
            Dim HH As Int16
            Dim ZZ As Int16
            Dim UU As Int16
            Dim MIXCD_CNT As Int32

            Dim STR_MAX As Int16

            Dim SORT As MySORT()

            Dim a_rounds_To As Int32
            Dim w_sum_qty As Int32
            Dim w_PRICE As Int32
            Dim w_amt As Int16
            Dim w_amo_diff As Int32

            Dim hanbai_ne As Int16
            Dim mix_dis As Int32
            Dim hanbai_qty As Int16
            Dim wari_qty As Int16
            Dim wari_amo As Int32
            Dim wari_am As Int32
            Dim Ptw_mixnb As Int32

            'ミックス・マッチ対象以外を、作業用領域(URIAGE_MEISA2)へコピー
            UU = 0
            ' MIXKT and MIXNE are cleared on every line so values from an earlier run do not
            ' survive. Lines without a code, or deleted ones, go straight into URIAGE_MEISA2. UU
            ' is the write position that the group loop below keeps advancing.
            For II = 0 To (URIAGE_MEISAI_CNT - 1)
                URIAGE_MEISAI(II).MIXKT = ""
                URIAGE_MEISAI(II).MIXNE = 0
                If URIAGE_MEISAI(II).MIXCD = "" Or URIAGE_MEISAI(II).DELFG = "1" Then
                    URIAGE_MEISA2(UU) = URIAGE_MEISAI(II)
                    UU += 1
                End If
            Next II

            ' Per-code work fields are reset before each run: D0100 marks a code found on a live
            ' line, D0110 marks a discount applied, D0120 holds that code's discount total and
            ' D0130 its label letter.
            For II = 0 To (M_MIX1_CNT - 1)
                M_MIX1_TB(II).D0100 = 0
                M_MIX1_TB(II).D0110 = 0
                M_MIX1_TB(II).D0120 = 0
                M_MIX1_TB(II).D0130 = ""
            Next

            ' Only live lines (DELFG "0") mark a code, and only the first master row with that
            ' code is marked, because of Exit For.
            For II = 0 To (URIAGE_MEISAI_CNT - 1)
                If URIAGE_MEISAI(II).DELFG = "0" Then
                    If URIAGE_MEISAI(II).MIXCD <> "" Then
                        For JJ = 0 To (M_MIX1_CNT - 1)
                            If URIAGE_MEISAI(II).MIXCD = M_MIX1_TB(JJ).D0010 Then
                                M_MIX1_TB(JJ).D0100 = 1               'ミックス・マッチマスタに該当
                                Exit For
                            End If
                        Next JJ
                    End If
                End If
            Next II

            ' Each marked code is handled on its own: its live lines are gathered into
            ' SORT_MEISAI, and their quantities D0080 are summed into hanbai_qty.
            For JJ = 0 To (M_MIX1_CNT - 1)
                If M_MIX1_TB(JJ).D0100 = 1 Then
                    hanbai_qty = 0
                    KK = 0
                    For II = 0 To (URIAGE_MEISAI_CNT - 1)
                        If URIAGE_MEISAI(II).DELFG = "0" Then
                            If URIAGE_MEISAI(II).MIXCD = M_MIX1_TB(JJ).D0010 Then
                                SORT_MEISAI(KK) = URIAGE_MEISAI(II)
                                SORT_MEISAI(II).MIXNE = 0
                                hanbai_qty += SORT_MEISAI(KK).D0080
                                KK += 1
                            End If
                        End If
                    Next II
                    SORT_MEISAI_CNT = KK

                    If SORT_MEISAI_CNT = 1 Then
                        SORT_MEISA2(0) = SORT_MEISAI(0)
                    Else
                        '降順にする
                        ReDim SORT(SORT_MEISAI_CNT)
                        ' MySORT pairs each line's D0090 with its position KK. After Sort and
                        ' Reverse, Indx maps each sorted slot back into SORT_MEISAI, and this
                        ' order is the order in which the set loop hands out discount.
                        For KK = 0 To SORT_MEISAI_CNT - 1
                            SORT(KK) = New MySORT(SORT_MEISAI(KK).D0090, KK)
                        Next

                        System.Array.Sort(SORT)
                        System.Array.Reverse(SORT)

                        'Sort後のインデックス順にカウントされた情報コピー
                        For KK = 0 To SORT_MEISAI_CNT - 1
                            HH = SORT(KK).Indx
                            SORT_MEISA2(KK) = SORT_MEISAI(HH)
                        Next

                        '2013/10/20
                        For KK = 0 To SORT_MEISAI_CNT - 1
                            ' Writes each sorted line's D0060 and D0090 to the trace through
                            ' TraceOut.
                            TraceOut(SORT_MEISA2(KK).D0060 + "," + CStr(SORT_MEISA2(KK).D0090), 1)
                        Next
                    End If

                    wari_amo = 0
                    Select Case M_MIX1_TB(JJ).D0030
                        Case "1"        'ミックス・マッチ
                            STR_MAX = 0                                     'セットフラグをクリア
                            w_amt = 0                                       '作業用セット数をクリア
                            Do While (True)
                                ' Counts whole sets. Example: D0040 = 3 and hanbai_qty = 7 loops
                                ' twice, giving STR_MAX = 2 and w_amt = 6, and leaves 1 unit
                                ' outside any set.
                                If hanbai_qty >= M_MIX1_TB(JJ).D0040 Then
                                    STR_MAX += 1                            'セットフラグをカウントアップ
                                    w_amt += M_MIX1_TB(JJ).D0040                   '作業用セット数をカウントアップ
                                    hanbai_qty -= M_MIX1_TB(JJ).D0040             '売上数量より作業用数量を控除
                                Else
                                    Exit Do
                                End If
                            Loop

                            If STR_MAX > 0 Then
                                M_MIX1_TB(JJ).D0110 = 1
                                w_sum_qty = 0                                   '作業用数量をクリア
                                wari_qty = 0
                                ' a_rounds_To is the per-unit share of the set price D0050, found
                                ' by integer division. Example: D0050 = 1000 and D0040 = 3 give
                                ' 333, with remainder w_PRICE = 1.
                                a_rounds_To = M_MIX1_TB(JJ).D0050 \ M_MIX1_TB(JJ).D0040
                                w_PRICE = M_MIX1_TB(JJ).D0050 - (a_rounds_To * M_MIX1_TB(JJ).D0040)
                                hanbai_ne = 0
                                mix_dis = 0
                                wari_am = 0
                                If M_MIX1_TB(JJ).D0030 = "3" Then
                                    wari_am = M_MIX1_TB(JJ).D0070 \ M_MIX1_TB(JJ).D0060         '金額/数量
                                    w_amo_diff = M_MIX1_TB(JJ).D0070 - (wari_am * M_MIX1_TB(JJ).D0060)
                                End If
                                ' Walks units one at a time in sorted order, and only the first
                                ' w_amt units get a discount. Each unit adds its price minus
                                ' a_rounds_To. When a set is complete, the line holding its last
                                ' unit is corrected so the set's total discount equals the sum of
                                ' its prices minus D0050. Example: three units at 400 with D0050 =
                                ' 1000 each add 67, giving 201. The third unit then adds 1200 -
                                ' 1000 - 201 = -1, so the set's discount is 200, and wari_amo
                                ' grows by 200.
                                For KK = 0 To SORT_MEISAI_CNT - 1
                                    SORT_MEISA2(KK).MIXNE = 0

                                    For ZZ = 1 To SORT_MEISA2(KK).D0080     '数量繰返し
                                        If wari_qty < w_amt Then            'セット内数量
                                            w_sum_qty += SORT_MEISA2(KK).D0090                           '作業用数量をカウントアップ
                                            SORT_MEISA2(KK).MIXNE += SORT_MEISA2(KK).D0090 - a_rounds_To '作業用まるめ割引額の計算値をカウントアップ
                                            mix_dis += (SORT_MEISA2(KK).D0090 - a_rounds_To) '割引額をカウントアップ
                                            hanbai_ne += 1                                           'まるめ単価用数量をカウントアップ
                                            If hanbai_ne = M_MIX1_TB(JJ).D0040 Then             'まるめ単価用数量が単品の時
                                                SORT_MEISA2(KK).MIXNE += w_sum_qty - M_MIX1_TB(JJ).D0050 - mix_dis '計算値がマイナスになるため
                                                wari_amo += w_sum_qty - M_MIX1_TB(JJ).D0050         '割引額
                                                w_sum_qty = 0                                   '作業用数量をクリア
                                                mix_dis = 0                                         '割引額のカウントをクリア
                                                hanbai_ne = 0                                   '作業用数量をクリア
                                            End If

                                            wari_qty += 1                                       '割り当て数量をカウントアップ
                                        End If
                                    Next ZZ
                                Next KK

                                ' D0120 keeps the code's total discount, which the label loop
                                ' below adds into URIAGE_MAIN.MIXNB.
                                M_MIX1_TB(JJ).D0120 = wari_amo
                            End If

                        Case "2"        'ミックス・アンド・マッチ

                            ptw_mixnb = 0
                            If M_MIX1_TB(JJ).D0030 = "2" Then
                                ' For this type every line in the group is repriced to D0050 once
                                ' the total quantity reaches D0040, so MIXNE becomes (D0090 -
                                ' D0050) × D0080. Example: 2 units at 150 with D0050 = 100 give
                                ' 100. A zero D0050 leaves ptw_mixnb at 0, so no discount is
                                ' applied.
                                If hanbai_qty >= M_MIX1_TB(JJ).D0040 Then
                                    ptw_mixnb = M_MIX1_TB(JJ).D0050
                                End If
                            Else
                                If hanbai_qty >= M_MIX1_TB(JJ).D0060 Then
                                    ptw_mixnb = M_MIX1_TB(JJ).D0070
                                ElseIf hanbai_qty >= M_MIX1_TB(JJ).D0040 Then
                                    ptw_mixnb = M_MIX1_TB(JJ).D0050
                                End If
                            End If

                            If ptw_mixnb > 0 Then
                                M_MIX1_TB(JJ).D0110 = 1
                                wari_amo = 0
                                For KK = 0 To SORT_MEISAI_CNT - 1
                                    SORT_MEISA2(KK).MIXNE = (SORT_MEISA2(KK).D0090 - ptw_mixnb) * SORT_MEISA2(KK).D0080
                                    wari_amo += SORT_MEISA2(KK).MIXNE
                                Next
                                M_MIX1_TB(JJ).D0120 = wari_amo
                            End If

                    End Select

                    'ソート終わったルートを返す
                    For KK = 0 To SORT_MEISAI_CNT - 1
                        ' The group's lines, with their MIXNE, are appended after the non-target
                        ' lines, so URIAGE_MEISA2 is in a different order from URIAGE_MEISAI. The
                        ' write-back loop below uses INDEX to undo this.
                        URIAGE_MEISA2(UU) = SORT_MEISA2(KK)
                        UU += 1
                    Next
                End If
            Next

            ' Labels codes in the order they first appear on the lines. Each new code takes the
            ' next character of MIXMATCH_LABEL. The counter stops at 26, so any code after the
            ' 26th reuses the 26th character. Because D0130 is filled on first sight, a code's
            ' D0120 is added to MIXNB only once, and only if its discount was applied.
            URIAGE_MAIN.MIXNB = 0
            MIXCD_CNT = 0
            For II = 0 To URIAGE_MEISAI_CNT - 1
                If URIAGE_MEISAI(II).MIXCD <> "" Then
                    For JJ = 0 To M_MIX1_CNT - 1
                        If M_MIX1_TB(JJ).D0010 = URIAGE_MEISAI(II).MIXCD Then
                            If M_MIX1_TB(JJ).D0130 = "" Then
                                If MIXCD_CNT < 26 Then
                                    MIXCD_CNT += 1
                                End If
                                M_MIX1_TB(JJ).D0130 = Mid(MIXMATCH_LABEL, MIXCD_CNT, 1)
                                If M_MIX1_TB(JJ).D0110 = 1 Then
                                    URIAGE_MAIN.MIXNB += M_MIX1_TB(JJ).D0120
                                End If
                            End If
                            ' Every line carrying the code gets the same label in MIXKT, including
                            ' repeat lines of a code already labelled.
                            URIAGE_MEISAI(II).MIXKT = M_MIX1_TB(JJ).D0130
                        End If

                    Next JJ
                End If
            Next II

            'ミックスマッチ値引額を正規表化する処理
            For II = 0 To (URIAGE_MEISAI_CNT - 1)
                ' INDEX is used as the line's position in URIAGE_MEISAI, so only lines with a
                ' nonzero discount are written back. All other lines keep the MIXNE cleared at the
                ' start.
                JJ = URIAGE_MEISA2(II).INDEX
                If URIAGE_MEISA2(II).MIXNE <> 0 Then
                    URIAGE_MEISAI(JJ).MIXCD = URIAGE_MEISA2(II).MIXCD '2013/10/30
                    URIAGE_MEISAI(JJ).MIXNE = URIAGE_MEISA2(II).MIXNE
                    ' KIKCD is cleared first, so it stays empty when M_KIK2 has no row for this
                    ' code, or the row's D0010 is null.
                    URIAGE_MEISAI(JJ).KIKCD = ""        '2013/11/28
                    Dim SQL As String = "" '2013/11/28
                    SQL = SQL & "SELECT * FROM M_KIK2"
                    SQL = SQL & " WHERE D0015 =  '2'"
                    SQL = SQL & "   AND D0020 =  ?"
                    ' Matches type '2' rows for the line's MIXCD whose D0030..D0040 range contains
                    ' SYS_EDATE. When several rows match, the first row returned supplies D0010.
                    SQL = SQL & "   AND D0030 <= ? AND D0040 >= ?"
                    'ミックスマッチ機械割引マスタ読込
                    Dim CMD As New ADODB.Command
                    CMD.ActiveConnection = MSTDB
                    CMD.CommandText = SQL
                    ' Math.Max keeps each declared parameter size at least 1, even for an empty
                    ' value.
                    CMD.Parameters.Append(CMD.CreateParameter("D0020", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(URIAGE_MEISA2(II).MIXCD)), URIAGE_MEISA2(II).MIXCD))
                    CMD.Parameters.Append(CMD.CreateParameter("D0030", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(SYS_EDATE)), SYS_EDATE))
                    CMD.Parameters.Append(CMD.CreateParameter("D0040", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(SYS_EDATE)), SYS_EDATE))
                    RS_M_KIK2 = CMD.Execute()
                    If RS_M_KIK2.EOF = False Then
                        If IsDBNull(RS_M_KIK2.Fields("D0010").Value) Then
                            URIAGE_MEISAI(JJ).KIKCD = ""
                        Else
                            URIAGE_MEISAI(JJ).KIKCD = RS_M_KIK2.Fields("D0010").Value
                        End If
                    End If
                    ' A new Command and recordset are created for each discounted line, and the
                    ' recordset is closed and released here before the next one.
                    RS_M_KIK2.Close()
                    RS_M_KIK2 = Nothing
                End If
            Next

        Catch ex As Exception
            ERROR_MESSAGE(Name, "MIX_MATCH_KEISAN", ex.Message)
        End Try
    End Function

#End Region
#Region "総括税額按分"

    ''' <summary>
    ''' Parameters are five amount totals and five line counts, one pair per bucket: tax type D0110
    ''' "0" or "1" at rate 8 or 10, plus type "2". A count must equal the number of lines the loop
    ''' below counts in that bucket: live lines not flagged by D0120 and with a nonzero net amount.
    ''' The line whose running count reaches it takes the remainder, so a different count means no
    ''' line does.
    ''' </summary>
    Private Sub SYOKEI_NEBIKI_ANBUN(ByVal wGOUKEI2_KN0A As Integer, _
                                    ByVal wGOUKEI2_KN0B As Integer, _
                                    ByVal wGOUKEI2_KN1A As Integer, _
                                    ByVal wGOUKEI2_KN1B As Integer, _
                                    ByVal wGOUKEI2_KIN2 As Integer, _
                                    ByVal wTX0A_CNT As Int16, _
                                    ByVal wTX0B_CNT As Int16, _
                                    ByVal wTX1A_CNT As Int16, _
                                    ByVal wTX1B_CNT As Int16, _
                                    ByVal wTAX2_CNT As Int16)
        Try
            Dim wGOUKEI12_KN0A As Long
            Dim wGOUKEI12_KN0B As Long
            Dim wGOUKEI12_KN1A As Long
            Dim wGOUKEI12_KN1B As Long
            Dim wGOUKEI12_KIN2 As Long
            Dim tax0A_Sum As Int16
            Dim tax0B_Sum As Int16
            Dim tax1A_Sum As Int16
            Dim tax1B_Sum As Int16
            Dim tax2_Sum As Int16
            Dim w_total As Integer
            Dim wAN0A_NE As Integer
            Dim wAN0B_NE As Integer
            Dim wAN1A_NE As Integer
            Dim wAN1B_NE As Integer
            Dim wAN2_NE As Integer


            ' With no subtotal discount, every line's SYONE is cleared and nothing else is
            ' computed.
            If URIAGE_MAIN.SHONB = 0 Then
                For II = 0 To (URIAGE_MEISAI_CNT - 1)
                    URIAGE_MEISAI(II).SYONE = 0
                Next
                Exit Sub
            End If

            tax0A_Sum = 0
            tax0B_Sum = 0
            tax1A_Sum = 0
            tax1B_Sum = 0
            tax2_Sum = 0
            wGOUKEI12_KN0A = 0
            wGOUKEI12_KN0B = 0
            wGOUKEI12_KN1A = 0
            wGOUKEI12_KN1B = 0
            wGOUKEI12_KIN2 = 0

            w_total = wGOUKEI2_KN0A + _
                      wGOUKEI2_KN0B + _
                      wGOUKEI2_KN1A + _
                      wGOUKEI2_KN1B + _
                      wGOUKEI2_KIN2

            ' When the bucket totals sum to zero or less, every bucket share stays 0 and the lines
            ' receive 0.
            If w_total > 0 Then
                ' Each bucket's share is SHONB × bucket total / grand total, cut toward zero.
                ' Example: SHONB = 100 with three buckets of 1000 gives 33 each.
                wGOUKEI12_KN0A = Fix(CDec(URIAGE_MAIN.SHONB) * wGOUKEI2_KN0A / w_total)
                wGOUKEI12_KN0B = Fix(CDec(URIAGE_MAIN.SHONB) * wGOUKEI2_KN0B / w_total)
                wGOUKEI12_KN1A = Fix(CDec(URIAGE_MAIN.SHONB) * wGOUKEI2_KN1A / w_total)
                wGOUKEI12_KN1B = Fix(CDec(URIAGE_MAIN.SHONB) * wGOUKEI2_KN1B / w_total)
                wGOUKEI12_KIN2 = Fix(CDec(URIAGE_MAIN.SHONB) * wGOUKEI2_KIN2 / w_total)

                ' The first nonzero bucket in the order wGOUKEI12_KN0A to wGOUKEI12_KIN2 takes the
                ' remainder so the buckets sum to SHONB. In the example above, wGOUKEI12_KN0A becomes
                ' 100 - 33 - 33 = 34.
                If wGOUKEI12_KN0A <> 0 Then
                    wGOUKEI12_KN0A = URIAGE_MAIN.SHONB - wGOUKEI12_KN0B - wGOUKEI12_KN1A - wGOUKEI12_KN1B - wGOUKEI12_KIN2
                ElseIf wGOUKEI12_KN0B <> 0 Then
                    wGOUKEI12_KN0B = URIAGE_MAIN.SHONB - wGOUKEI12_KN1A - wGOUKEI12_KN1B - wGOUKEI12_KIN2
                ElseIf wGOUKEI12_KN1A <> 0 Then
                    wGOUKEI12_KN1A = URIAGE_MAIN.SHONB - wGOUKEI12_KN1B - wGOUKEI12_KIN2
                ElseIf wGOUKEI12_KN1B <> 0 Then
                    wGOUKEI12_KN1B = URIAGE_MAIN.SHONB - wGOUKEI12_KIN2
                Else
                    wGOUKEI12_KIN2 = URIAGE_MAIN.SHONB
                End If
            End If

            wAN0A_NE = 0
            wAN0B_NE = 0
            wAN1A_NE = 0
            wAN1B_NE = 0
            wAN2_NE = 0

            For II = 0 To (URIAGE_MEISAI_CNT - 1)
                If URIAGE_MEISAI(II).DELFG = "0" Then
                    ' A line's net amount is (unit price D0090 - line discount NEBKN) × quantity
                    ' D0080 - mix-match discount MIXNE, so MIXNE must already be set.
                    w_total = (URIAGE_MEISAI(II).D0090 - URIAGE_MEISAI(II).NEBKN) * URIAGE_MEISAI(II).D0080 - _
                              URIAGE_MEISAI(II).MIXNE
                    '2013/11/13 受領割引額を引く必要性
                    If Mid(URIAGE_MEISAI(II).D0120, 1, 1) = "1" Or w_total = 0 Then '2013/11/08 -> Mid
                        ' Lines flagged by a leading "1" in D0120, or with a zero net amount, get
                        ' nothing. They also do not advance the bucket counters.
                        URIAGE_MEISAI(II).SYONE = 0
                    Else
                        Select Case URIAGE_MEISAI(II).D0110
                            Case "0"
                                Select Case URIAGE_MEISAI(II).D0115
                                    Case 8
                                        tax0A_Sum += 1
                                        ' Lines before the last take share × line net / bucket
                                        ' total, and the last line takes what is left. Example: a
                                        ' share of 100 over three lines of 1000 in a bucket of
                                        ' 3000 gives 33, 33, then 100 - 66 = 34.
                                        If wTX0A_CNT = tax0A_Sum Then
                                            URIAGE_MEISAI(II).SYONE = wGOUKEI12_KN0A - wAN0A_NE
                                        Else
                                            If wGOUKEI2_KN0A = 0 Then
                                                URIAGE_MEISAI(II).SYONE = 0
                                            Else
                                                URIAGE_MEISAI(II).SYONE = Fix(CDec(wGOUKEI12_KN0A) * w_total / wGOUKEI2_KN0A)
                                                wAN0A_NE = wAN0A_NE + URIAGE_MEISAI(II).SYONE
                                            End If
                                        End If
                                    ' Lines of type "0" or "1" whose D0115 is neither 8 nor 10
                                    ' match no case and keep their previous SYONE.
                                    Case 10
                                        tax0B_Sum += 1
                                        If wTX0B_CNT = tax0B_Sum Then
                                            URIAGE_MEISAI(II).SYONE = wGOUKEI12_KN0B - wAN0B_NE
                                        Else
                                            If wGOUKEI2_KN0B = 0 Then
                                                URIAGE_MEISAI(II).SYONE = 0
                                            Else
                                                URIAGE_MEISAI(II).SYONE = Fix(CDec(wGOUKEI12_KN0B) * w_total / wGOUKEI2_KN0B)
                                                wAN0B_NE = wAN0B_NE + URIAGE_MEISAI(II).SYONE
                                            End If
                                        End If
                                End Select
                            Case "1"
                                Select Case URIAGE_MEISAI(II).D0115
                                    Case 8
                                        tax1A_Sum = tax1A_Sum + 1
                                        If wTX1A_CNT = tax1A_Sum Then
                                            URIAGE_MEISAI(II).SYONE = wGOUKEI12_KN1A - wAN1A_NE
                                        Else
                                            If wGOUKEI2_KN1A = 0 Then
                                                URIAGE_MEISAI(II).SYONE = 0
                                            Else
                                                URIAGE_MEISAI(II).SYONE = Fix(CDec(wGOUKEI12_KN1A) * w_total / wGOUKEI2_KN1A)
                                                wAN1A_NE = wAN1A_NE + URIAGE_MEISAI(II).SYONE
                                            End If
                                        End If
                                    Case 10
                                        tax1B_Sum = tax1B_Sum + 1
                                        If wTX1B_CNT = tax1B_Sum Then
                                            URIAGE_MEISAI(II).SYONE = wGOUKEI12_KN1B - wAN1B_NE
                                        Else
                                            If wGOUKEI2_KN1B = 0 Then
                                                URIAGE_MEISAI(II).SYONE = 0
                                            Else
                                                URIAGE_MEISAI(II).SYONE = Fix(CDec(wGOUKEI12_KN1B) * w_total / wGOUKEI2_KN1B)
                                                wAN1B_NE = wAN1B_NE + URIAGE_MEISAI(II).SYONE
                                            End If
                                        End If
                                End Select
                            ' Type "2" lines form a single bucket with no rate split.
                            Case "2"
                                tax2_Sum = tax2_Sum + 1
                                If wTAX2_CNT = tax2_Sum Then
                                    URIAGE_MEISAI(II).SYONE = wGOUKEI12_KIN2 - wAN2_NE
                                Else
                                    If wGOUKEI2_KIN2 = 0 Then
                                        URIAGE_MEISAI(II).SYONE = 0
                                    Else
                                        URIAGE_MEISAI(II).SYONE = Fix(CDec(wGOUKEI12_KIN2) * w_total / wGOUKEI2_KIN2)
                                        wAN2_NE = wAN2_NE + URIAGE_MEISAI(II).SYONE
                                    End If
                                End If
                        End Select
                    End If
                End If
            Next
        Catch ex As Exception
            ERROR_MESSAGE(Name, "SYOKEI_NEBIKI_ANBUN", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes outer tax for one rate: wKINGAKU is the expected total and wTAXRITSU the rate to
    ''' match against D0115. A zero wKINGAKU returns before any line is touched.
    ''' </summary>
    Private Sub SOTOZEI_ANBUN(ByVal wKINGAKU As Integer, _
                              ByVal wTAXRITSU As Integer)
        Try
            If wKINGAKU = 0 Then
                Exit Sub
            End If

            Dim GAKUKEI As Integer
            Dim NAMPTARGET As Integer

            GAKUKEI = 0
            NAMPTARGET = 0
            For II = 0 To URIAGE_MEISAI_CNT - 1
                If URIAGE_MEISAI(II).DELFG = "0" Then
                    If URIAGE_MEISAI(II).D0110 = "0" Then
                        If URIAGE_MEISAI(II).D0115 = wTAXRITSU Then
                            Select Case URIAGE_MEISAI(II).D0115
                                Case 8
                                    ' Tax is cut down to whole units. Example: D0240 = 999 at 8
                                    ' gives 79.92, which becomes 79.
                                    URIAGE_MEISAI(II).D0260 = Math.Floor(URIAGE_MEISAI(II).D0240 * 8 / 100)
                                Case 10
                                    URIAGE_MEISAI(II).D0260 = Math.Floor(URIAGE_MEISAI(II).D0240 * 10 / 100)
                            End Select

                            ' GAKUKEI sums D0250 + D0260 over the matching lines. NAMPTARGET ends
                            ' on the last matching line in array order.
                            GAKUKEI += URIAGE_MEISAI(II).D0250 + URIAGE_MEISAI(II).D0260
                            NAMPTARGET = II
                        End If
                    End If
                End If
            Next II

            ' Only a shortfall is corrected, and all of it goes onto that last line's D0260.
            ' Example: lines totalling 1648 against wKINGAKU = 1650 raise that line by 2. An
            ' excess is left unchanged.
            If wKINGAKU > GAKUKEI Then
                URIAGE_MEISAI(NAMPTARGET).D0260 += wKINGAKU - GAKUKEI
            End If

        Catch ex As Exception
            ERROR_MESSAGE(Name, "SOTOZEI_ANBUN", ex.Message)
        End Try
    End Sub

#End Region
End Class
