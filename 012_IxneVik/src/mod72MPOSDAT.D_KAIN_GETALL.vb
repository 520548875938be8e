' Loads every D_KAIN row for one accounting month into the shared array D_KAIN_TB and sets
' D_KAIN_CNT to the number of rows read. The month key comes either from SYS_EDATE or from the
' period string passed in. Each row is left-joined with DM_KNJA to pick up three extra columns,
' which are stored as K0030, K0060 and K0061. Database nulls become empty strings or zero, so
' callers never see DBNull in the array.
Option Strict Off
Option Explicit On

Partial Module mod72MPOSDAT
    '***************************************************************************************
    '    機能　：該当区間のレコードを読み込む
    '    引数　：STR : String                ：会計日付
    '    戻り値：True = 正常
    '            False= 異常
    '***************************************************************************************
    Public Function D_KAIN_GETALL(ByVal strKIKAN As String) As Boolean

        Dim SQLSTR As String
        Dim KDATE As String
        Dim IDX As Integer

        ' False is set first, but there is no error handling here, so a failing query or
        ' conversion raises an exception to the caller instead of returning False.
        D_KAIN_GETALL = False

        'SQL文の設定
        If strKIKAN = "現在" Then
            ' For "現在" the key is the first six characters of SYS_EDATE. Any other value takes
            ' characters 1–4 and 6–7 and skips the separator at position 5, so "yyyy/MM" becomes
            ' "yyyyMM".
            KDATE = Mid(SYS_EDATE, 1, 6)
        Else
            KDATE = Mid(strKIKAN, 1, 4) & Mid(strKIKAN, 6, 2)
        End If

        SQLSTR = ""
        SQLSTR = SQLSTR & "SELECT D_KAIN.*, DM_KNJA.D0030 AS K0030, DM_KNJA.D0060 AS K0060, DM_KNJA.D0061 AS K0061"
        ' The LEFT JOIN keeps D_KAIN rows that have no matching DM_KNJA row; their K columns come
        ' back null and are stored as empty strings below.
        SQLSTR = SQLSTR & "  FROM D_KAIN LEFT JOIN DM_KNJA ON D_KAIN.D0030 = DM_KNJA.D0010"
        SQLSTR = SQLSTR & " WHERE D_KAIN.D0010 = '" & Replace(KDATE, "'", "''") & "'"
        ' Rows come out with the highest D0050 first, then by ascending D0060 within equal D0050
        ' values.
        SQLSTR = SQLSTR & " ORDER BY " & _
                         " D_KAIN.D0050 DESC," & _
                         "  D_KAIN.D0060"

        RS_D_KAIN = MSTDB.Execute(SQLSTR)

        IDX = 0
        With RS_D_KAIN
            Do Until .EOF
                ' The array grows by one element per row. When the query returns no rows the array
                ' is left as it was, so D_KAIN_CNT, not the array length, tells how many entries
                ' are current.
                ReDim Preserve D_KAIN_TB(IDX)
                If IsDBNull(.Fields("D0010").Value) = True Then
                    D_KAIN_TB(IDX).D0010 = ""
                Else
                    D_KAIN_TB(IDX).D0010 = .Fields("D0010").Value   '会計年月
                End If
                If IsDBNull(.Fields("D0020").Value) = True Then
                    D_KAIN_TB(IDX).D0020 = ""
                Else
                    D_KAIN_TB(IDX).D0020 = .Fields("D0020").Value   '患者番号
                End If
                If IsDBNull(.Fields("D0030").Value) = True Then
                    D_KAIN_TB(IDX).D0030 = 0
                Else
                    D_KAIN_TB(IDX).D0030 = .Fields("D0030").Value
                End If
                If IsDBNull(.Fields("D0040").Value) = True Then
                    D_KAIN_TB(IDX).D0040 = ""
                Else
                    D_KAIN_TB(IDX).D0040 = .Fields("D0040").Value   '剤形区分値
                End If
                If IsDBNull(.Fields("D0050").Value) = True Then
                    D_KAIN_TB(IDX).D0050 = ""
                Else
                    D_KAIN_TB(IDX).D0050 = .Fields("D0050").Value   '処方日
                End If
                If IsDBNull(.Fields("D0060").Value) = True Then
                    D_KAIN_TB(IDX).D0060 = 0
                Else
                    D_KAIN_TB(IDX).D0060 = .Fields("D0060").Value   '通番
                End If
                If IsDBNull(.Fields("D0070").Value) = True Then
                    D_KAIN_TB(IDX).D0070 = ""
                Else
                    D_KAIN_TB(IDX).D0070 = .Fields("D0070").Value   '請求区分
                End If
                If IsDBNull(.Fields("D0080").Value) = True Then
                    D_KAIN_TB(IDX).D0080 = 0
                Else
                    ' Appending "" turns the value into text before CInt; text that is not numeric
                    ' raises an exception.
                    D_KAIN_TB(IDX).D0080 = CInt(.Fields("D0080").Value & "")   '再計算保険
                End If
                If IsDBNull(.Fields("D0090").Value) = True Then
                    D_KAIN_TB(IDX).D0090 = 0
                Else
                    D_KAIN_TB(IDX).D0090 = CInt(.Fields("D0090").Value & "")   '計算保険
                End If
                If IsDBNull(.Fields("D0100").Value) = True Then
                    D_KAIN_TB(IDX).D0100 = 0
                Else
                    D_KAIN_TB(IDX).D0100 = CInt(.Fields("D0100").Value & "")   '保険確定
                End If
                If IsDBNull(.Fields("D0110").Value) = True Then
                    D_KAIN_TB(IDX).D0110 = ""
                Else
                    D_KAIN_TB(IDX).D0110 = .Fields("D0110").Value   '保険番号
                End If
                If IsDBNull(.Fields("K0030").Value) = True Then
                    D_KAIN_TB(IDX).K0030 = ""
                Else
                    D_KAIN_TB(IDX).K0030 = .Fields("K0030").Value   '患者名
                End If
                If IsDBNull(.Fields("K0060").Value) = True Then
                    D_KAIN_TB(IDX).K0060 = ""
                Else
                    D_KAIN_TB(IDX).K0060 = .Fields("K0060").Value
                End If
                If IsDBNull(.Fields("K0061").Value) = True Then
                    D_KAIN_TB(IDX).K0061 = ""
                Else
                    D_KAIN_TB(IDX).K0061 = .Fields("K0061").Value
                End If
                .MoveNext()
                IDX = IDX + 1
            Loop

            ' IDX already equals the number of rows read, because it is incremented after each
            ' one.
            D_KAIN_CNT = IDX
            .Close()

        End With

        D_KAIN_GETALL = True

    End Function

End Module
