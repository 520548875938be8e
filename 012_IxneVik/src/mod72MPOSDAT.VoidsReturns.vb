' Loads matching sales detail rows from D_URIF into the shared array D_URIF_TB and sets D_URIF_CNT
' to the number of filled entries. Each function builds a SQL string, runs it through
' MSTDB.Execute into the shared recordset RS_D_URIF, and copies columns into the array, turning
' NULLs into 0, "0" or empty defaults. The D_UTRI join can return several rows for one record
' number, so consecutive rows with the same D0030 are folded into one entry whose TRKBN lists the
' payment labels, separated by line breaks. Payment codes 1 to 9 map to fixed labels, and any
' other code is looked up through M_TORI_GET via the shared M_TORI. Both functions return True on
' success; on any exception they report through ERROR_MESSAGE and return False, leaving D_URIF_CNT
' as it was.
Option Strict Off
Option Explicit On

Partial Module mod72MPOSDAT
    '    '----------------------------------------------------------------------
    '    '
    '    '   新形式データファイル：更新関数群
    '    '
    '    '   作成日：2013/05/21
    '    '
    '    '----------------------------------------------------------------------

    '----------------------------------------------------------------------
    '
    '   項目：新形式データファイルの該当データ数を取得する
    '
    '   戻値：True or False
    '   機能：レコードセットをグローバル項目のD_URIF_CNTに設定する
    '
    '   備考：グローバル項目   RS_D_URIF：レコードセット
    '                         D_URIF_TB：新形式データファイルデータ項目
    '                         D_URIF_CNT：該当データ数
    '
    '         D_URIF_TBの添え字は「0」から
    '
    '----------------------------------------------------------------------
    Public Function D_URIF_GETALL_TORIKESHI(ByVal intPOSNO As Integer, Optional ByVal strMODE As String = "") As Boolean
        ' The function starts out False and only becomes True after the whole recordset has been
        ' copied, so any exception in the Try block leaves it False.
        D_URIF_GETALL_TORIKESHI = False
        Try
            Dim strSQL As String
            Dim strSQLMain As String
            strSQLMain = ""
            ' The mode string must match this literal exactly. In that mode the business-date
            ' filter is dropped and D1070 = 1 is required, so records from any date can match. In
            ' every other mode, including the default empty string, only SYS_EDATE is read.
            If strMODE = "【未収計上】入金処理" Then
                '売上区分別売上情報（DB)から該当データを取得（SELECT文生成）
                strSQLMain = strSQLMain & "SELECT * From D_URIF" '新形式売上データファイル
                ' intPOSNO is an Integer, so it is concatenated as a bare number without quotes.
                strSQLMain = strSQLMain & " WHERE D0020 =  " & intPOSNO       'POSNO
                strSQLMain = strSQLMain & "   And D0030 <  10000"          'レコード区分
                strSQLMain = strSQLMain & "   And D0090 =  0"              '取消区分
                strSQLMain = strSQLMain & "   And D0095 = ''"              '返品伝票番号
                strSQLMain = strSQLMain & "   And D1070 =  1"
            Else
                '売上区分別売上情報（DB)から該当データを取得（SELECT文生成）
                strSQLMain = strSQLMain & "SELECT * From D_URIF" '新形式売上データファイル
                ' Single quotes in SYS_EDATE are doubled, so the value stays inside its SQL string
                ' literal.
                strSQLMain = strSQLMain & " WHERE D0010 = '" & Replace(SYS_EDATE, "'", "''") & "'"  '営業年月日
                strSQLMain = strSQLMain & "   AND D0020 =  " & intPOSNO       'POSNO
                strSQLMain = strSQLMain & "   And D0030 <  10000"          'レコード区分
                strSQLMain = strSQLMain & "   And D0090 =  0"              '取消区分
                strSQLMain = strSQLMain & "   And D0095 = ''"              '返品伝票番号
            End If

            '取引区分テーブルを左結合する
            strSQL = ""
            ' The filtered D_URIF query becomes derived table A. The left joins keep every A row
            ' even without a D_UTRI or DM_KNJA match, and in that case TRKBN and KNAME come back
            ' NULL.
            strSQL = strSQL & "SELECT"
            strSQL = strSQL & "  A.*"
            strSQL = strSQL & ", D_UTRI.D0040  AS TRKBN"
            strSQL = strSQL & ", DM_KNJA.D0030 AS KNAME"
            strSQL = strSQL & "  From((" & strSQLMain & ") A LEFT Join D_UTRI On (A.D0030 = D_UTRI.D0030) And (A.D0020 = D_UTRI.D0020) And (A.D0010 = D_UTRI.D0010)) LEFT JOIN DM_KNJA On A.D1020 = DM_KNJA.D0010"
            ' Sorting by A.D0030 inside the A.D0040/A.D0050 order keeps the joined payment rows of
            ' one record next to each other. The folding loop below relies on that, because it
            ' only compares each row with the previous one.
            strSQL = strSQL & " ORDER BY A.D0040, A.D0050, A.D0030, D_UTRI.D0040"

            ' The recordset is kept in the shared RS_D_URIF and is closed after the loop, before
            ' D_URIF_CNT is set.
            RS_D_URIF = MSTDB.Execute(strSQL)
            With RS_D_URIF
                ' i is the next free slot in D_URIF_TB. Each row is first written into slot i, and
                ' i only advances when that row starts a new record number.
                Dim i As Short
                Dim strTRKBN As String
                i = 0
                While Not .EOF
                    If IsDBNull(.Fields("D0010").Value) Then
                        D_URIF_TB(i).D0010 = ""                  '営業年月日
                    Else
                        ' The date goes through CInt before CStr, so a numeric string such as
                        ' "020" is stored as "20". A value CInt cannot convert raises an
                        ' exception, which lands in the Catch.
                        D_URIF_TB(i).D0010 = CStr(CInt(.Fields("D0010").Value))                 '営業年月日
                    End If
                    If IsDBNull(.Fields("D0020").Value) Then
                        D_URIF_TB(i).D0020 = 0                   'レジ№
                    Else
                        D_URIF_TB(i).D0020 = CInt(.Fields("D0020").Value)                   'レジ№
                    End If
                    If IsDBNull(.Fields("D0025").Value) Then
                        D_URIF_TB(i).D0025 = 0                   '会計№
                    Else
                        D_URIF_TB(i).D0025 = CInt(.Fields("D0025").Value)                   '会計№
                    End If
                    If IsDBNull(.Fields("D0030").Value) Then
                        D_URIF_TB(i).D0030 = 0                   'レコード区分
                    Else
                        D_URIF_TB(i).D0030 = CInt(.Fields("D0030").Value)                   'レコード区分
                    End If
                    If IsDBNull(.Fields("D0060").Value) Then
                        D_URIF_TB(i).D0060 = ""                  '時分秒
                    Else
                        D_URIF_TB(i).D0060 = CStr(.Fields("D0060").Value)                   '時分秒
                    End If
                    If IsDBNull(.Fields("D0070").Value) Then
                        D_URIF_TB(i).D0070 = ""                  '従業員№
                    Else
                        D_URIF_TB(i).D0070 = CStr(.Fields("D0070").Value)                   '従業員№
                    End If
                    If IsDBNull(.Fields("D0080").Value) Then
                        D_URIF_TB(i).D0080 = ""                   '取引NO
                    Else
                        ' The transaction number is normalised through CInt in the same way as the
                        ' date.
                        D_URIF_TB(i).D0080 = CStr(CInt(.Fields("D0080").Value))                   '取引NO
                    End If
                    If IsDBNull(.Fields("D0085").Value) Then
                        D_URIF_TB(i).D0085 = ""                  '取引種類
                    Else
                        D_URIF_TB(i).D0085 = CStr(.Fields("D0085").Value)                   '取引種類
                    End If
                    If IsDBNull(.Fields("D0090").Value) Then
                        D_URIF_TB(i).D0090 = 0                   '取消区分
                    Else
                        D_URIF_TB(i).D0090 = CInt(.Fields("D0090").Value)                   '取消区分
                    End If
                    If IsDBNull(.Fields("D0095").Value) Then
                        D_URIF_TB(i).D0095 = ""                  '返品伝票番号
                    Else
                        D_URIF_TB(i).D0095 = CStr(.Fields("D0095").Value)                   '返品伝票番号
                    End If
                    If IsDBNull(.Fields("D0420").Value) Then
                        D_URIF_TB(i).D0420 = 0                   '売上数量(点数)
                    Else
                        D_URIF_TB(i).D0420 = CInt(.Fields("D0420").Value)                   '売上数量(点数)
                    End If
                    If IsDBNull(.Fields("D0440").Value) Then
                        D_URIF_TB(i).D0440 = 0                   '売上金額(点合計金額)
                    Else
                        D_URIF_TB(i).D0440 = CInt(.Fields("D0440").Value)                   '売上金額(点合計金額)
                    End If

                    ' A NULL D1060 becomes the string "0", not an empty string. Only this function
                    ' fills D1060.
                    If IsDBNull(.Fields("D1060").Value) Then
                        D_URIF_TB(i).D1060 = "0"               '金券区分
                    Else
                        D_URIF_TB(i).D1060 = CStr(.Fields("D1060").Value)              '金券区分
                    End If

                    If IsDBNull(.Fields("KNAME").Value) Then
                        D_URIF_TB(i).KNAME = ""               '取引名
                    Else
                        D_URIF_TB(i).KNAME = CStr(.Fields("KNAME").Value)              '取引名
                    End If

                    ' The label stays empty when there is no matching D_UTRI row, and also when
                    ' M_TORI_GET does not return True.
                    strTRKBN = ""
                    If IsDBNull(.Fields("TRKBN").Value) = False Then
                        M_TORI.D0010 = CInt(.Fields("TRKBN").Value)       '取引区分
                        ' The joined payment code is stored in the shared M_TORI.D0010 before the
                        ' Select. This gives M_TORI_GET its key for codes outside 1 to 9.
                        Select Case M_TORI.D0010
                            Case 1 : strTRKBN = "現金"
                            Case 2 : strTRKBN = "クレジット"
                            Case 3 : strTRKBN = "売掛"
                            Case 4 : strTRKBN = "銀行振込"
                            Case 5 : strTRKBN = "商品券"
                            Case 6 : strTRKBN = "電子マネー"
                            Case 7 : strTRKBN = "QRｺｰﾄﾞ決済"
                            Case 8 : strTRKBN = "ポイント"
                            Case 9 : strTRKBN = "未収金"    '2019.06.05 ADD
                            Case Else
                                ' On success the label is taken from M_TORI.D0020, which
                                ' M_TORI_GET is expected to have filled.
                                If M_TORI_GET() = True Then
                                    strTRKBN = M_TORI.D0020
                                End If
                        End Select
                    End If

                    ' The first row always opens slot 0. The "未収金" label is replaced by "【未収計上】"
                    ' here.
                    If i = 0 Then   '初めての場合はワークに入れる
                        If strTRKBN = "未収金" Then
                            D_URIF_TB(i).TRKBN = "【未収計上】"
                        Else
                            D_URIF_TB(i).TRKBN = strTRKBN
                        End If
                        i = i + 1
                    Else
                        ' Slot i has just been overwritten with the current row, so its D0030 is
                        ' compared with the previous kept entry. On a match i is not advanced,
                        ' slot i is overwritten again by the next row, and only the label is
                        ' carried over to slot i - 1. Only D0030 is compared, not the date or
                        ' POSNO.
                        If D_URIF_TB(i).D0030 = D_URIF_TB(i - 1).D0030 Then
                            If strTRKBN <> "未収金" Then
                                If D_URIF_TB(i - 1).TRKBN = "" Then
                                    D_URIF_TB(i - 1).TRKBN = strTRKBN
                                Else
                                    ' Worked example: rows D0030 = 5, 5, 7 with codes 1, 2, 9. The
                                    ' first gives slot 0 "現金" and i = 1. The second matches, so
                                    ' slot 0 becomes "現金" & vbCrLf & "クレジット" and i stays 1. The
                                    ' third differs, so slot 1 gets "【未収計上】" and i = 2, giving
                                    ' D_URIF_CNT = 2.
                                    D_URIF_TB(i - 1).TRKBN += vbCrLf & strTRKBN
                                End If
                            End If
                        Else
                            ' A "未収金" payment is only marked on the row that opens a new entry.
                            ' When it follows on the same record number it is skipped instead of
                            ' appended.
                            If strTRKBN = "未収金" Then
                                D_URIF_TB(i).TRKBN = "【未収計上】"
                            Else
                                D_URIF_TB(i).TRKBN = strTRKBN
                            End If
                            i = i + 1
                        End If
                    End If
                    .MoveNext()
                End While
                .Close()
                ' Only entries 0 to D_URIF_CNT - 1 are meaningful. Slot D_URIF_CNT can still hold
                ' the field values of the last row if that row was folded.
                D_URIF_CNT = i
            End With
            D_URIF_GETALL_TORIKESHI = True
        Catch ex As Exception
            ' The error is reported with this function's name, and False is returned to the
            ' caller.
            Call ERROR_MESSAGE("", "D_URIF_GETALL_TORIKESHI", ex.Message)
        End Try
    End Function

    '----------------------------------------------------------------------
    '
    '   項目：新形式データファイルの該当データ数を取得する（返品用）
    '
    '   戻値：True or False
    '   機能：レコードセットをグローバル項目のD_URIF_CNTに設定する
    '
    '   備考：グローバル項目   RS_D_URIF：レコードセット
    '                         D_URIF_TB：新形式データファイルデータ項目
    '                         D_URIF_CNT：該当データ数
    '
    '         D_URIF_TBの添え字は「0」から
    '
    '----------------------------------------------------------------------
    Public Function D_URIF_GETALL_HENPIN(Optional ByVal strEDATE As String = "", Optional ByVal strPOSNO As String = "", Optional ByVal strKAISETSU As String = "") As Boolean
        ' The function starts out False and only becomes True after the copy loop completes, so
        ' callers can rely on it to tell whether D_URIF_TB was refreshed.
        D_URIF_GETALL_HENPIN = False
        Try
            Dim strSQL As String
            strSQL = ""
            '取引区分テーブルを左結合する
            strSQL = ""
            strSQL = strSQL & "SELECT"
            strSQL = strSQL & "  D_URIF.*"
            strSQL = strSQL & ", D_UTRI.D0040  AS TRKBN"
            strSQL = strSQL & ", DM_KNJA.D0030 AS KNAME"
            ' The same left joins are used as in the function above, but here they are applied
            ' directly to D_URIF, and the filters are added in the WHERE clause after the joins.
            strSQL = strSQL & "  From(D_URIF LEFT Join D_UTRI On (D_URIF.D0030 = D_UTRI.D0030) And (D_URIF.D0020 = D_UTRI.D0020) And (D_URIF.D0010 = D_UTRI.D0010)) LEFT JOIN DM_KNJA On D_URIF.D1020 = DM_KNJA.D0010"
            strSQL = strSQL & " WHERE D_URIF.D0030 <  10000"          'レコード区分
            strSQL = strSQL & "   AND D_URIF.D0090 =  0"              '取消区分
            strSQL = strSQL & "   AND D_URIF.D0095 = ''"              '返品伝票番号
            ' When both strEDATE and strPOSNO are empty, only the business date SYS_EDATE is used,
            ' so rows from every register match. If either one is given, the else branch uses
            ' both. CLng on an empty or non-numeric strPOSNO raises an exception and the function
            ' returns False.
            If strEDATE = "" And strPOSNO = "" Then
                '売上区分別売上情報（DB)から該当データを取得（SELECT文生成）
                strSQL = strSQL & "   AND D_URIF.D0010 = '" & Replace(SYS_EDATE, "'", "''") & "'"  '営業年月日
            Else
                '売上区分別売上情報（DB)から該当データを取得（SELECT文生成）
                If strKAISETSU = "" Then    '会計NOが無ければレジNOだけで判定
                    ' Without an account number, every account of that register on that date is
                    ' returned.
                    strSQL = strSQL & "   And D_URIF.D0010 = '" & Replace(strEDATE, "'", "''") & "' AND D_URIF.D0020 = " & CLng(strPOSNO)   '営業年月日
                Else
                    ' With strKAISETSU, the result is narrowed to one account through D0025. CLng
                    ' applies the same rule to strKAISETSU as to strPOSNO.
                    strSQL = strSQL & "   And D_URIF.D0010 = '" & Replace(strEDATE, "'", "''") & "' AND D_URIF.D0020 = " & CLng(strPOSNO) & " AND D_URIF.D0025 = " & CLng(strKAISETSU)   '営業年月日
                End If
            End If

            ' Ordering by date, register and then record number keeps one record's joined payment
            ' rows together, which the folding loop depends on.
            strSQL = strSQL & " ORDER BY D_URIF.D0010, D_URIF.D0020, D_URIF.D0030, D_UTRI.D0040"

            RS_D_URIF = MSTDB.Execute(strSQL)
            With RS_D_URIF
                Dim i As Short
                Dim strTRKBN As String
                i = 0
                While Not .EOF
                    If IsDBNull(.Fields("D0010").Value) Then
                        D_URIF_TB(i).D0010 = ""                  '営業年月日
                    Else
                        ' Unlike the function above, the date is copied as text without CInt, so
                        ' leading zeros and non-numeric text are kept.
                        D_URIF_TB(i).D0010 = CStr(.Fields("D0010").Value)             '営業年月日
                    End If
                    If IsDBNull(.Fields("D0020").Value) Then
                        D_URIF_TB(i).D0020 = 0                   'レジ№
                    Else
                        D_URIF_TB(i).D0020 = CInt(.Fields("D0020").Value)                   'レジ№
                    End If
                    If IsDBNull(.Fields("D0025").Value) Then
                        D_URIF_TB(i).D0025 = 0                   '会計№
                    Else
                        D_URIF_TB(i).D0025 = CInt(.Fields("D0025").Value)                   '会計№
                    End If
                    If IsDBNull(.Fields("D0030").Value) Then
                        D_URIF_TB(i).D0030 = 0                   'レコード区分
                    Else
                        D_URIF_TB(i).D0030 = CInt(.Fields("D0030").Value)                   'レコード区分
                    End If
                    If IsDBNull(.Fields("D0060").Value) Then
                        D_URIF_TB(i).D0060 = ""                  '時分秒
                    Else
                        D_URIF_TB(i).D0060 = CStr(.Fields("D0060").Value)                   '時分秒
                    End If
                    If IsDBNull(.Fields("D0070").Value) Then
                        D_URIF_TB(i).D0070 = ""                  '従業員№
                    Else
                        D_URIF_TB(i).D0070 = CStr(.Fields("D0070").Value)                   '従業員№
                    End If
                    If IsDBNull(.Fields("D0080").Value) Then
                        D_URIF_TB(i).D0080 = ""                   '取引NO
                    Else
                        D_URIF_TB(i).D0080 = CStr(CInt(.Fields("D0080").Value))                   '取引NO
                    End If
                    If IsDBNull(.Fields("D0085").Value) Then
                        D_URIF_TB(i).D0085 = ""                  '取引種類
                    Else
                        D_URIF_TB(i).D0085 = CStr(.Fields("D0085").Value)                   '取引種類
                    End If
                    If IsDBNull(.Fields("D0090").Value) Then
                        D_URIF_TB(i).D0090 = 0                   '取消区分
                    Else
                        D_URIF_TB(i).D0090 = CInt(.Fields("D0090").Value)                   '取消区分
                    End If
                    If IsDBNull(.Fields("D0095").Value) Then
                        D_URIF_TB(i).D0095 = ""                  '返品伝票番号
                    Else
                        D_URIF_TB(i).D0095 = CStr(.Fields("D0095").Value)                   '返品伝票番号
                    End If
                    If IsDBNull(.Fields("D0420").Value) Then
                        D_URIF_TB(i).D0420 = 0                   '売上数量(点数)
                    Else
                        D_URIF_TB(i).D0420 = CInt(.Fields("D0420").Value)                   '売上数量(点数)
                    End If
                    If IsDBNull(.Fields("D0440").Value) Then
                        D_URIF_TB(i).D0440 = 0                   '売上金額(点合計金額)
                    Else
                        D_URIF_TB(i).D0440 = CInt(.Fields("D0440").Value)                   '売上金額(点合計金額)
                    End If
                    If IsDBNull(.Fields("KNAME").Value) Then
                        D_URIF_TB(i).KNAME = ""               '取引名
                    Else
                        D_URIF_TB(i).KNAME = CStr(.Fields("KNAME").Value)              '取引名
                    End If

                    ' The label stays empty when there is no D_UTRI match or when the M_TORI_GET
                    ' lookup fails.
                    strTRKBN = ""
                    If IsDBNull(.Fields("TRKBN").Value) = False Then
                        M_TORI.D0010 = CInt(.Fields("TRKBN").Value)       '取引区分
                        Select Case M_TORI.D0010
                            Case 1 : strTRKBN = "現金"
                            Case 2 : strTRKBN = "クレジット"
                            Case 3 : strTRKBN = "売掛"
                            Case 4 : strTRKBN = "銀行振込"
                            Case 5 : strTRKBN = "商品券"
                            Case 6 : strTRKBN = "電子マネー"
                            Case 7 : strTRKBN = "QRｺｰﾄﾞ決済"
                            Case 8 : strTRKBN = "ポイント"
                            Case 9 : strTRKBN = "未収金"    '2019.06.05 ADD
                            Case Else
                                If M_TORI_GET() = True Then
                                    strTRKBN = M_TORI.D0020
                                End If
                        End Select
                    End If

                    ' In this variant a "未収金" label is never shown. A new entry gets an empty
                    ' TRKBN instead, so a later payment row for the same record can fill it in
                    ' through the branch below.
                    If i = 0 Then   '初めての場合はワークに入れる
                        If strTRKBN <> "未収金" Then
                            D_URIF_TB(i).TRKBN = strTRKBN
                        Else
                            D_URIF_TB(i).TRKBN = ""
                        End If

                        i = i + 1
                    Else
                        ' The folding rule is the same as above: a row whose D0030 equals the
                        ' previous kept entry adds only its label to slot i - 1, and slot i is
                        ' reused for the next row.
                        If D_URIF_TB(i).D0030 = D_URIF_TB(i - 1).D0030 Then
                            If strTRKBN <> "未収金" Then
                                If D_URIF_TB(i - 1).TRKBN = "" Then
                                    D_URIF_TB(i - 1).TRKBN = strTRKBN
                                Else
                                    D_URIF_TB(i - 1).TRKBN += vbCrLf & strTRKBN
                                End If
                            End If
                        Else
                            ' A row that starts a new record number resets TRKBN here. This clears
                            ' any label left in the slot from an earlier call or an earlier folded
                            ' row.
                            If strTRKBN <> "未収金" Then
                                D_URIF_TB(i).TRKBN = strTRKBN
                            Else
                                D_URIF_TB(i).TRKBN = ""
                            End If
                            i = i + 1
                        End If
                    End If
                    .MoveNext()
                End While
                .Close()
                ' The count is set only after the loop finishes without error, so an exception
                ' leaves the previous D_URIF_CNT in place.
                D_URIF_CNT = i
            End With
            D_URIF_GETALL_HENPIN = True
        Catch ex As Exception
            ' Any failure, including a bad CLng argument or a database error, is reported here,
            ' and the function returns False.
            Call ERROR_MESSAGE("", "D_URIF_GETALL_HENPIN", ex.Message)
        End Try
    End Function

End Module
