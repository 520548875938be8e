' Builds daily-report rows from sales records. D_NIPO_CLEAR resets the shared D_NIPO record.
' URIAGE_DATA_SET walks a recordset and fills D_NIPO for each row from its fields and from lookups
' through M_TORI_GET, M_BUMN_GET, M_BUMP_GET and M_SSET_GET. It then calls NIPPOU_TBL_SET, which
' appends D_NIPO to D_NIPO_TB and advances D_NIPO_COUNT. D_NIPO is not cleared inside the loop, so
' any field a row does not assign keeps its earlier value; calling D_NIPO_CLEAR beforehand gives
' those fields known starting values.
Option Strict Off
Option Explicit On

Partial Module mod72MPOSDAT

    ''' <summary>
    ''' Uses "0" rather than "" for the two memo-fixed flags D0140 and D0160. Does not touch D0105,
    ''' D0115, D0125, D0135 or D0220, which URIAGE_DATA_SET always writes before appending.
    ''' </summary>
    Public Sub D_NIPO_CLEAR()
        D_NIPO.D0010 = ""   '更新日付
        D_NIPO.D0015 = 0    '処理区分
        D_NIPO.D0020 = 0    '処理モード１
        D_NIPO.D0025 = 0    '処理モード２
        D_NIPO.D0030 = 0    '事業NO
        D_NIPO.D0035 = 0    '保険種別
        D_NIPO.D0038 = 0    '保険種別詳細
        D_NIPO.D0040 = 0    'セットID
        D_NIPO.D0050 = 0    'レシートNo
        D_NIPO.D0060 = 0    '商品No
        D_NIPO.D0070 = ""   '勘定科目
        D_NIPO.D0080 = ""   '補助科目
        D_NIPO.D0085 = ""   '摘要
        D_NIPO.D0090 = 0    '本体価格
        D_NIPO.D0095 = 0    '個数
        D_NIPO.D0100 = 0    '消費税
        D_NIPO.D0110 = ""   '伝票番号
        D_NIPO.D0120 = 0    '枝番号
        D_NIPO.D0130 = ""   'メモ
        D_NIPO.D0140 = "0"  '伝メモ固定区分
        D_NIPO.D0150 = ""   '伝票メモ
        D_NIPO.D0160 = "0"  '明細メモ固定区分
        D_NIPO.D0170 = ""   '明細メモ
        D_NIPO.D0180 = ""   '伝票NO年月修正区分
        D_NIPO.D0185 = 0    '伝票年月２
        D_NIPO.D0190 = ""   '消費税入力区分
        D_NIPO.D0195 = 0    '消費税率
    End Sub

    ''' <summary>
    ''' Reads from the recordset's current position until EOF and leaves it at EOF. W_NDATE1 becomes
    ''' D0010 for every row appended by this call.
    ''' </summary>
    Public Sub URIAGE_DATA_SET(RS_REPO1 As ADODB.Recordset, W_NDATE1 As String)

        D_NIPO.D0010 = W_NDATE1 '更新日付

        With RS_REPO1
            Do Until .EOF()
                If IsDBNull(.Fields("S0050").Value) Then
                    D_NIPO.D0020 = 0 '区分
                Else
                    D_NIPO.D0020 = .Fields("S0050").Value
                End If

                ' Only S0050 = 1 gives D0015 = 1; every other value, including a null read as 0,
                ' gives 10.
                If D_NIPO.D0020 = 1 Then
                    D_NIPO.D0015 = 1
                Else
                    D_NIPO.D0015 = 10
                End If

                If IsDBNull(.Fields("S0060").Value) Then
                    D_NIPO.D0030 = 0 '事業NO
                Else
                    D_NIPO.D0030 = .Fields("S0060").Value
                End If

                Dim WK_HKCD As String = ""
                '保険種別 
                If M_SYSF_TB(113).PARA2 = "1" Then
                    If IsDBNull(.Fields("S0070").Value) Then
                        WK_HKCD = ""
                    Else
                        WK_HKCD = .Fields("S0070").Value '保険種別
                    End If
                End If

                D_NIPO.D0038 = 0
                ' "", "6" and "X" leave D0038 at 0, and "A" maps to 99. Any other code is stored
                ' as is, so "3" gives D0038 = 3.
                Select Case WK_HKCD
                    Case ""
                    Case "6" ' 自費
                    Case "A"
                        D_NIPO.D0038 = 99
                    Case "X"
                        D_NIPO.D0038 = 0
                    Case Else
                        D_NIPO.D0038 = WK_HKCD
                End Select

                Dim WK_ZEI As String
                If IsDBNull(.Fields("S0090").Value) Then
                    WK_ZEI = "0"  '消費税
                Else
                    WK_ZEI = .Fields("S0090").Value  '消費税
                End If

                If IsDBNull(.Fields("S0100").Value) Then
                    D_NIPO.D0090 = 0  '金額
                Else
                    D_NIPO.D0090 = .Fields("S0100").Value '金額
                End If

                ' A zero or null amount skips the row, and nothing is appended for it.
                If D_NIPO.D0090 = 0 Then GoTo NEXT_NIPU

                If IsDBNull(.Fields("S0120").Value) Then
                    D_NIPO.D0095 = 0 '個数
                Else
                    D_NIPO.D0095 = .Fields("S0120").Value '個数
                End If

                '価格 = 価格 - 個数
                D_NIPO.D0090 = D_NIPO.D0090 - D_NIPO.D0095

                Dim WK_D0025 As String = "0"
                '処理モード２
                If D_NIPO.D0020 = 3 Then '返品
                Else
                    '処理モード２
                    If IsDBNull(.Fields("S0130").Value) Then
                        WK_D0025 = "0"
                    Else
                        ' The CInt round trip normalises the value, so 1.0 becomes "1". A value
                        ' that CInt rounds to 0, such as 0.4, counts as 0.
                        WK_D0025 = CStr(CInt(.Fields("S0130").Value))
                    End If
                End If

                '処理モード２
                If WK_D0025 = "0" Then
                    D_NIPO.D0025 = 0
                Else
                    D_NIPO.D0025 = 1
                End If


                D_NIPO.D0050 = 0 'レシートNo
                D_NIPO.D0060 = 0 '商品No

                M_TORI.D0010 = D_NIPO.D0020 '取引区分
                ' The key is the M_TORI.D0010 assigned just above. If the lookup fails, control
                ' falls to NEXT_NIPU with no append.
                If M_TORI_GET() Then '取扱取引先マスタ取得

                    D_NIPO.D0070 = M_TORI.D0020 '取引名

                    '売上、返金、一部返金
                    If D_NIPO.D0025 = 0 Then
                        ' "現金" becomes "現金売上", and "現金売上" stays unchanged. A refund always gets
                        ' "返金" appended.
                        If Right(D_NIPO.D0070, 2) <> "売上" Then
                            D_NIPO.D0070 = D_NIPO.D0070 & "売上"
                        End If
                    Else
                        D_NIPO.D0070 = D_NIPO.D0070 & "返金"
                    End If

                    D_NIPO.D0080 = ""

                    If WK_ZEI = "1" And D_NIPO.D0070 <> "未収金売上" Then   '非課税の場合
                        If D_NIPO.D0070 = "現金売上" Then
                            D_NIPO.D0025 = "3"
                            D_NIPO.D0070 = "現金入金"
                        End If

                        D_NIPO.D0030 = 999  '（空き番号）

                        D_NIPO.D0040 = 0
                        D_NIPO.D0080 = "未収金"
                        D_NIPO.D0085 = ""
                        M_BUMN.D0110 = ""
                        M_BUMN.D0120 = "未収金"
                        M_BUMN.D0130 = ""
                        M_BUMN.D0140 = ""

                    Else
                        ' If the department is not found, the row is skipped.
                        If M_BUMN_GET(D_NIPO.D0030) Then    '部門マスタ取得
                            D_NIPO.D0080 = M_BUMN.D0030 '事業名
                            D_NIPO.D0085 = M_BUMN.D0030

                            If WK_HKCD <> "" And WK_HKCD <> "6" Then
                                D_NIPO.D0080 = D_NIPO.D0080 & "（" & Trim(保険種別(WK_HKCD)) & "）"   '保険名
                                If M_BUMP_GET(M_BUMN.D0010, WK_HKCD) Then
                                    If M_BUMP.D0030 = "" Then
                                        D_NIPO.D0085 = D_NIPO.D0085 & "（" & Trim(保険種別(WK_HKCD)) & "）"
                                    Else
                                        D_NIPO.D0085 = M_BUMP.D0030
                                    End If

                                    M_BUMN.D0110 = M_BUMP.D0110
                                    M_BUMN.D0120 = M_BUMP.D0120
                                    M_BUMN.D0130 = M_BUMP.D0130
                                    M_BUMN.D0140 = M_BUMP.D0140
                                Else
                                    D_NIPO.D0085 = D_NIPO.D0085 & "（" & Trim(保険種別(WK_HKCD)) & "）"
                                End If

                            End If
                        Else
                            GoTo NEXT_NIPU
                        End If
                    End If

                    D_NIPO.D0100 = M_TORI.D0110 '消費税区分
                    ' D0105 is taken from M_TORI.D0120 when it is set. Otherwise "売掛" is widened
                    ' to "売掛金", and any other transaction name is used as is.
                    If M_TORI.D0120 = "" Then
                        '取引科目未設定の時
                        If M_TORI.D0020 = "売掛" Then
                            D_NIPO.D0105 = "売掛金"
                        Else
                            D_NIPO.D0105 = M_TORI.D0020 '科目名
                        End If
                    Else
                        D_NIPO.D0105 = M_TORI.D0120 '科目名
                    End If

                    D_NIPO.D0110 = M_TORI.D0130 '科目計
                    D_NIPO.D0115 = M_TORI.D0140 '科目計名称

                    D_NIPO.D0180 = "0"
                    D_NIPO.D0185 = 0

                    D_NIPO.D0120 = M_BUMN.D0110

                    If M_BUMN.D0120 = "" Then
                        D_NIPO.D0125 = "売上高"
                    Else
                        D_NIPO.D0125 = M_BUMN.D0120
                    End If
                    D_NIPO.D0130 = M_BUMN.D0130
                    If M_BUMN.D0120 = "" Then
                        If M_BUMN.D0140 = "" Then
                            D_NIPO.D0135 = D_NIPO.D0085 '摘要
                        Else
                            D_NIPO.D0135 = M_BUMN.D0140 '摘要
                        End If
                    Else
                        D_NIPO.D0135 = M_BUMN.D0140 '摘要
                    End If

                    ' The tax fields are "0" with rate 0 for department 999 or when M_BUMN.D0050
                    ' is "2". Otherwise they are "1" with the department's rate from D0070.
                    If D_NIPO.D0030 = 999 Then
                        D_NIPO.D0190 = "0"
                        D_NIPO.D0195 = 0
                    Else
                        If M_BUMN.D0050 = "2" Then
                            D_NIPO.D0190 = "0"
                            D_NIPO.D0195 = 0
                        Else
                            D_NIPO.D0190 = "1"
                            D_NIPO.D0195 = M_BUMN.D0070
                        End If

                    End If

                    D_NIPO.D0085 = ""
                    D_NIPO.D0140 = "0"
                    D_NIPO.D0150 = ""
                    D_NIPO.D0160 = "1"
                    D_NIPO.D0170 = ""

                    If IsDBNull(.Fields("S0150").Value) Then
                        D_NIPO.D0040 = 0 'セットID
                    Else
                        D_NIPO.D0040 = .Fields("S0150").Value
                    End If

                    ' When the set ID is positive and found, its name goes to D0085. For "売掛金"
                    ' rows, D0110 becomes the ID padded to three digits (7 gives "007", 1234 stays
                    ' "1234"), and D0115 takes the set name.
                    If D_NIPO.D0040 > 0 Then
                        If M_SSET_GET(D_NIPO.D0040) Then
                            D_NIPO.D0085 = M_SSET.D0020
                            If D_NIPO.D0105 = "売掛金" Then
                                D_NIPO.D0110 = D_NIPO.D0040.ToString("D3")  '伝票番号
                                D_NIPO.D0115 = D_NIPO.D0085
                            End If
                        End If
                    End If

                    D_NIPO.D0160 = "0"
                    D_NIPO.D0170 = ""

                    D_NIPO.D0220 = M_SYSF_TB(115).PARA1

                    NIPPOU_TBL_SET()
                End If

' Reached by every skip, so MoveNext runs once for each record and the loop always advances.
NEXT_NIPU:
                .MoveNext()
            Loop
        End With
    End Sub

    ''' <summary>
    ''' Appends the current D_NIPO to D_NIPO_TB after setting D0220 from M_SYSF_TB(115).PARA1.
    ''' </summary>
    Public Sub NIPPOU_TBL_SET()

        D_NIPO.D0220 = M_SYSF_TB(115).PARA1

        ' D_NIPO_COUNT serves both as the new upper bound and as the slot index, and Preserve
        ' keeps the earlier entries. For example, count 2 grows the array to indices 0..2, writes
        ' slot 2, then becomes 3.
        ReDim Preserve D_NIPO_TB(D_NIPO_COUNT)
        D_NIPO_TB(D_NIPO_COUNT) = D_NIPO
        D_NIPO_COUNT += 1

    End Sub

End Module
