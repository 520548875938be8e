' Loads rows of the D_UMEI table for one pair of D1010 and D1020 values into the module-level
' array D_UMEI_KAKE, and records how many were loaded in D_UMEI_KAKE_CNT. D_UMEI_GET_IDOU builds a
' SELECT whose filter depends on whether a D1000 value is supplied. It runs the query through
' MSTDB.Execute and copies each record field by field, giving null columns default values. Callers
' read D_UMEI_KAKE from index 0 to D_UMEI_KAKE_CNT - 1, and only after a True return, because
' every successful call overwrites both the array and the count.
Partial Module mod72MPOSDAT
    ''' <summary>
    ''' Returns True once the query has run and every row has been copied, and False when any
    ''' exception is raised. intKANJYA is matched against D1020 and intSISETSU against D1010.
    ''' strTAISYOBI selects rows only when strRZPTNO is empty; otherwise strRZPTNO takes its place.
    ''' </summary>
    Public Function D_UMEI_GET_IDOU(ByVal intKANJYA As Integer,
                                      ByVal intSISETSU As Integer,
                                      ByVal strTAISYOBI As String,
                                      ByVal intIDOSAKI As Integer,
                                      ByVal strNYUSYOBI As String,
                                      Optional ByVal strRZPTNO As String = "") As Boolean
        Dim strSQL As String
        Dim intRecCnt As Integer

        ' Sets the failure result first, so the Catch path, which assigns no return value, leaves
        ' False.
        D_UMEI_GET_IDOU = False
        Try

            strSQL = ""
            strSQL = strSQL & "SELECT * FROM D_UMEI"
            ' An empty strRZPTNO selects the date-based filter. Any non-empty value switches to an
            ' exact match on D1000 and drops the D0010 comparison, while both branches share the
            ' other four conditions.
            If strRZPTNO = "" Then
                ' Single quotes are doubled so the value stays inside one SQL string literal; for
                ' example ab'c becomes 'ab''c'. The comparison is strict and textual, so a row
                ' whose D0010 equals strTAISYOBI is left out. Ordering follows character order,
                ' which matches chronological order only when both sides use the same fixed-width
                ' form.
                strSQL = strSQL & " WHERE D0010 > '" & Replace(strTAISYOBI, "'", "''") & "'"
                ' Rows whose D0050 is 999 are excluded. Under SQL's three-valued logic, rows whose
                ' D0050 is NULL also fail this test and are never returned.
                strSQL = strSQL & "   AND D0050 <> 999"
                ' The integer arguments are appended unquoted, so they can only produce numeric
                ' literals and need no escaping.
                strSQL = strSQL & "   AND D1010 =  " & intSISETSU
                strSQL = strSQL & "   AND D1020 =  " & intKANJYA
                ' Only rows whose D1090 is the text '0' are kept.
                strSQL = strSQL & "   AND D1090 = '0'"
            Else
                ' Uses the same quote doubling as the date branch; here the row is chosen by its
                ' D1000 value instead of by D0010.
                strSQL = strSQL & " WHERE D1000 = '" & Replace(strRZPTNO, "'", "''") & "'"
                strSQL = strSQL & "   AND D0050 <> 999"
                strSQL = strSQL & "   AND D1010 =  " & intSISETSU
                strSQL = strSQL & "   AND D1020 =  " & intKANJYA
                strSQL = strSQL & "   AND D1090 = '0'"
            End If

            ' The recordset is held in the module-level RS_D_UMEI, not in a local variable.
            RS_D_UMEI = MSTDB.Execute(strSQL)

            With RS_D_UMEI
                ' intRecCnt is both the index of the row being filled and, after the loop, the
                ' number of rows copied.
                intRecCnt = 0
                ' With no matching rows the body never runs and D_UMEI_KAKE is not resized, so it
                ' keeps whatever an earlier call left in it, while D_UMEI_KAKE_CNT becomes 0.
                ' Callers must bound their reads by the count, not by UBound.
                Do Until .EOF
                    ' Growing the array by one slot per record keeps earlier rows intact. On the
                    ' third record intRecCnt is 2, ReDim Preserve gives bounds 0 to 2, and slot 2
                    ' is then filled.
                    ReDim Preserve D_UMEI_KAKE(intRecCnt)
                    'PRIMARY KEY = D0010 + D1010 + D1020
                    If IsDBNull(.Fields("D0010").Value) Then D_UMEI_KAKE(intRecCnt).D0010 = "" Else D_UMEI_KAKE(intRecCnt).D0010 = .Fields("D0010").Value              '日付
                    If IsDBNull(.Fields("D0020").Value) Then D_UMEI_KAKE(intRecCnt).D0020 = 0 Else D_UMEI_KAKE(intRecCnt).D0020 = .Fields("D0020").Value              '来院日
                    If IsDBNull(.Fields("D0030").Value) Then D_UMEI_KAKE(intRecCnt).D0030 = 0 Else D_UMEI_KAKE(intRecCnt).D0030 = .Fields("D0030").Value              '開始
                    If IsDBNull(.Fields("D0040").Value) Then D_UMEI_KAKE(intRecCnt).D0040 = 0 Else D_UMEI_KAKE(intRecCnt).D0040 = .Fields("D0040").Value              '終了
                    ' D0050 is converted with CStr; because the query excludes 999, that value
                    ' never reaches this field.
                    If IsDBNull(.Fields("D0050").Value) Then D_UMEI_KAKE(intRecCnt).D0050 = "" Else D_UMEI_KAKE(intRecCnt).D0050 = CStr(.Fields("D0050").Value)              '当日移動
                    If IsDBNull(.Fields("D0060").Value) Then D_UMEI_KAKE(intRecCnt).D0060 = "" Else D_UMEI_KAKE(intRecCnt).D0060 = .Fields("D0060").Value              '当日移動区分
                    If IsDBNull(.Fields("D0070").Value) Then D_UMEI_KAKE(intRecCnt).D0070 = "" Else D_UMEI_KAKE(intRecCnt).D0070 = .Fields("D0070").Value              '当日移動先
                    If IsDBNull(.Fields("D0080").Value) Then D_UMEI_KAKE(intRecCnt).D0080 = 0 Else D_UMEI_KAKE(intRecCnt).D0080 = .Fields("D0080").Value              '当日依頼者
                    If IsDBNull(.Fields("D0090").Value) Then D_UMEI_KAKE(intRecCnt).D0090 = 0 Else D_UMEI_KAKE(intRecCnt).D0090 = .Fields("D0090").Value              '当日移動時間
                    ' For D0100 and D0115 a NULL yields 0, but a present value is first turned
                    ' into text by CStr. The stored result then depends on how the structure field
                    ' converts that text.
                    If IsDBNull(.Fields("D0100").Value) Then D_UMEI_KAKE(intRecCnt).D0100 = 0 Else D_UMEI_KAKE(intRecCnt).D0100 = CStr(.Fields("D0100").Value)              '翌日
                    If IsDBNull(.Fields("D0110").Value) Then D_UMEI_KAKE(intRecCnt).D0110 = "" Else D_UMEI_KAKE(intRecCnt).D0110 = .Fields("D0110").Value              '翌日区分
                    If IsDBNull(.Fields("D0115").Value) Then D_UMEI_KAKE(intRecCnt).D0115 = 0 Else D_UMEI_KAKE(intRecCnt).D0115 = CStr(.Fields("D0115").Value)              '翌日理由
                    If IsDBNull(.Fields("D0120").Value) Then D_UMEI_KAKE(intRecCnt).D0120 = "" Else D_UMEI_KAKE(intRecCnt).D0120 = .Fields("D0120").Value              '翌日先
                    If IsDBNull(.Fields("D0130").Value) Then D_UMEI_KAKE(intRecCnt).D0130 = "" Else D_UMEI_KAKE(intRecCnt).D0130 = .Fields("D0130").Value              '翌日入所日
                    If IsDBNull(.Fields("D0140").Value) Then D_UMEI_KAKE(intRecCnt).D0140 = "" Else D_UMEI_KAKE(intRecCnt).D0140 = .Fields("D0140").Value              '翌日退所日
                    If IsDBNull(.Fields("D0150").Value) Then D_UMEI_KAKE(intRecCnt).D0150 = 0 Else D_UMEI_KAKE(intRecCnt).D0150 = .Fields("D0150").Value              '神戸発区分
                    If IsDBNull(.Fields("D0160").Value) Then D_UMEI_KAKE(intRecCnt).D0160 = 0 Else D_UMEI_KAKE(intRecCnt).D0160 = .Fields("D0160").Value              '神戸着区分
                    If IsDBNull(.Fields("D0170").Value) Then D_UMEI_KAKE(intRecCnt).D0170 = 0 Else D_UMEI_KAKE(intRecCnt).D0170 = .Fields("D0170").Value              '岩屋発区分
                    If IsDBNull(.Fields("D0180").Value) Then D_UMEI_KAKE(intRecCnt).D0180 = 0 Else D_UMEI_KAKE(intRecCnt).D0180 = .Fields("D0180").Value              '岩屋着区分
                    If IsDBNull(.Fields("D0190").Value) Then D_UMEI_KAKE(intRecCnt).D0190 = "" Else D_UMEI_KAKE(intRecCnt).D0190 = .Fields("D0190").Value              '岩屋到着
                    If IsDBNull(.Fields("D0200").Value) Then D_UMEI_KAKE(intRecCnt).D0200 = 0 Else D_UMEI_KAKE(intRecCnt).D0200 = .Fields("D0200").Value              '有責
                    If IsDBNull(.Fields("D0210").Value) Then D_UMEI_KAKE(intRecCnt).D0210 = 0 Else D_UMEI_KAKE(intRecCnt).D0210 = .Fields("D0210").Value              '違約
                    If IsDBNull(.Fields("D0220").Value) Then D_UMEI_KAKE(intRecCnt).D0220 = 0 Else D_UMEI_KAKE(intRecCnt).D0220 = .Fields("D0220").Value              '警戒
                    If IsDBNull(.Fields("D0230").Value) Then D_UMEI_KAKE(intRecCnt).D0230 = 0 Else D_UMEI_KAKE(intRecCnt).D0230 = .Fields("D0230").Value              '搬送
                    If IsDBNull(.Fields("D0240").Value) Then D_UMEI_KAKE(intRecCnt).D0240 = 0 Else D_UMEI_KAKE(intRecCnt).D0240 = .Fields("D0240").Value              '交通
                    If IsDBNull(.Fields("D0250").Value) Then D_UMEI_KAKE(intRecCnt).D0250 = 0 Else D_UMEI_KAKE(intRecCnt).D0250 = .Fields("D0250").Value              '棟間
                    If IsDBNull(.Fields("D0260").Value) Then D_UMEI_KAKE(intRecCnt).D0260 = 0 Else D_UMEI_KAKE(intRecCnt).D0260 = .Fields("D0260").Value              'アリバイ
                    If IsDBNull(.Fields("D0270").Value) Then D_UMEI_KAKE(intRecCnt).D0270 = 0 Else D_UMEI_KAKE(intRecCnt).D0270 = .Fields("D0270").Value              '制限
                    ' D1000 is the column matched by strRZPTNO, so in that branch every loaded row
                    ' carries the same D1000 value.
                    If IsDBNull(.Fields("D1000").Value) Then D_UMEI_KAKE(intRecCnt).D1000 = "" Else D_UMEI_KAKE(intRecCnt).D1000 = .Fields("D1000").Value              '連絡帳NO
                    ' Because the query filters on D1010 and D1020, every loaded row has D1010
                    ' equal to intSISETSU and D1020 equal to intKANJYA.
                    If IsDBNull(.Fields("D1010").Value) Then D_UMEI_KAKE(intRecCnt).D1010 = 0 Else D_UMEI_KAKE(intRecCnt).D1010 = .Fields("D1010").Value              '施設区分
                    If IsDBNull(.Fields("D1020").Value) Then D_UMEI_KAKE(intRecCnt).D1020 = 0 Else D_UMEI_KAKE(intRecCnt).D1020 = .Fields("D1020").Value              '棟
                    If IsDBNull(.Fields("D1030").Value) Then D_UMEI_KAKE(intRecCnt).D1030 = "" Else D_UMEI_KAKE(intRecCnt).D1030 = .Fields("D1030").Value              'フロア
                    If IsDBNull(.Fields("D1040").Value) Then D_UMEI_KAKE(intRecCnt).D1040 = "" Else D_UMEI_KAKE(intRecCnt).D1040 = .Fields("D1040").Value              '病室
                    If IsDBNull(.Fields("D1050").Value) Then D_UMEI_KAKE(intRecCnt).D1050 = "" Else D_UMEI_KAKE(intRecCnt).D1050 = .Fields("D1050").Value              '部屋区分
                    If IsDBNull(.Fields("D1060").Value) Then D_UMEI_KAKE(intRecCnt).D1060 = 0 Else D_UMEI_KAKE(intRecCnt).D1060 = .Fields("D1060").Value              '掛区分
                    If IsDBNull(.Fields("D1070").Value) Then D_UMEI_KAKE(intRecCnt).D1070 = 0 Else D_UMEI_KAKE(intRecCnt).D1070 = .Fields("D1070").Value              '掛開始時刻
                    If IsDBNull(.Fields("D1080").Value) Then D_UMEI_KAKE(intRecCnt).D1080 = 0 Else D_UMEI_KAKE(intRecCnt).D1080 = .Fields("D1080").Value              '掛終了時刻
                    ' The query keeps only D1090 = '0', so every loaded row holds '0' here.
                    If IsDBNull(.Fields("D1090").Value) Then D_UMEI_KAKE(intRecCnt).D1090 = "" Else D_UMEI_KAKE(intRecCnt).D1090 = .Fields("D1090").Value              '掛項目削除区分
                    If IsDBNull(.Fields("D1100").Value) Then D_UMEI_KAKE(intRecCnt).D1100 = "" Else D_UMEI_KAKE(intRecCnt).D1100 = .Fields("D1100").Value              '入所日
                    If IsDBNull(.Fields("D1110").Value) Then D_UMEI_KAKE(intRecCnt).D1110 = 0 Else D_UMEI_KAKE(intRecCnt).D1110 = .Fields("D1110").Value              '有責
                    If IsDBNull(.Fields("D1120").Value) Then D_UMEI_KAKE(intRecCnt).D1120 = 0 Else D_UMEI_KAKE(intRecCnt).D1120 = .Fields("D1120").Value              '違約
                    If IsDBNull(.Fields("D1130").Value) Then D_UMEI_KAKE(intRecCnt).D1130 = "" Else D_UMEI_KAKE(intRecCnt).D1130 = .Fields("D1130").Value              '看取り指定
                    If IsDBNull(.Fields("D1140").Value) Then D_UMEI_KAKE(intRecCnt).D1140 = 0 Else D_UMEI_KAKE(intRecCnt).D1140 = .Fields("D1140").Value              '曜日指定
                    If IsDBNull(.Fields("D1150").Value) Then D_UMEI_KAKE(intRecCnt).D1150 = "" Else D_UMEI_KAKE(intRecCnt).D1150 = .Fields("D1150").Value              '退所日
                    If IsDBNull(.Fields("D1160").Value) Then D_UMEI_KAKE(intRecCnt).D1160 = "" Else D_UMEI_KAKE(intRecCnt).D1160 = .Fields("D1160").Value              '退所先
                    If IsDBNull(.Fields("D1170").Value) Then D_UMEI_KAKE(intRecCnt).D1170 = 0 Else D_UMEI_KAKE(intRecCnt).D1170 = .Fields("D1170").Value              '備考区分
                    If IsDBNull(.Fields("D1180").Value) Then D_UMEI_KAKE(intRecCnt).D1180 = 0 Else D_UMEI_KAKE(intRecCnt).D1180 = .Fields("D1180").Value              '備考項目数
                    If IsDBNull(.Fields("D1190").Value) Then D_UMEI_KAKE(intRecCnt).D1190 = 0 Else D_UMEI_KAKE(intRecCnt).D1190 = .Fields("D1190").Value              '入れ数指定
                    If IsDBNull(.Fields("D1200").Value) Then D_UMEI_KAKE(intRecCnt).D1200 = "" Else D_UMEI_KAKE(intRecCnt).D1200 = .Fields("D1200").Value              '引越元
                    If IsDBNull(.Fields("D1210").Value) Then D_UMEI_KAKE(intRecCnt).D1210 = "" Else D_UMEI_KAKE(intRecCnt).D1210 = .Fields("D1210").Value              '引越先
                    If IsDBNull(.Fields("D1220").Value) Then D_UMEI_KAKE(intRecCnt).D1220 = 0 Else D_UMEI_KAKE(intRecCnt).D1220 = .Fields("D1220").Value              '支給量
                    If IsDBNull(.Fields("D1230").Value) Then D_UMEI_KAKE(intRecCnt).D1230 = 0 Else D_UMEI_KAKE(intRecCnt).D1230 = .Fields("D1230").Value              '支給残量
                    If IsDBNull(.Fields("D1240").Value) Then D_UMEI_KAKE(intRecCnt).D1240 = 0 Else D_UMEI_KAKE(intRecCnt).D1240 = .Fields("D1240").Value              '申請区分
                    If IsDBNull(.Fields("D1250").Value) Then D_UMEI_KAKE(intRecCnt).D1250 = 0 Else D_UMEI_KAKE(intRecCnt).D1250 = .Fields("D1250").Value              '給付区分
                    If IsDBNull(.Fields("D1260").Value) Then D_UMEI_KAKE(intRecCnt).D1260 = 0 Else D_UMEI_KAKE(intRecCnt).D1260 = .Fields("D1260").Value              '支給量単位区分
                    If IsDBNull(.Fields("D1270").Value) Then D_UMEI_KAKE(intRecCnt).D1270 = "" Else D_UMEI_KAKE(intRecCnt).D1270 = .Fields("D1270").Value              '入所日(累月月末日)
                    If IsDBNull(.Fields("D1280").Value) Then D_UMEI_KAKE(intRecCnt).D1280 = 0 Else D_UMEI_KAKE(intRecCnt).D1280 = .Fields("D1280").Value              '入所時刻
                    If IsDBNull(.Fields("D1290").Value) Then D_UMEI_KAKE(intRecCnt).D1290 = 0 Else D_UMEI_KAKE(intRecCnt).D1290 = .Fields("D1290").Value              '退所時刻
                    If IsDBNull(.Fields("D1300").Value) Then D_UMEI_KAKE(intRecCnt).D1300 = 0 Else D_UMEI_KAKE(intRecCnt).D1300 = .Fields("D1300").Value              'サービス区分
                    ' The counter is advanced before MoveNext, so it already equals the number of
                    ' copied rows when EOF ends the loop.
                    intRecCnt = intRecCnt + 1
                    .MoveNext()
                Loop
                ' Set only after the loop completes, so an exception during copying leaves the
                ' previous count in place.
                D_UMEI_KAKE_CNT = intRecCnt

                ' True is returned even when no rows matched; the empty case shows up only as
                ' D_UMEI_KAKE_CNT = 0.
                D_UMEI_GET_IDOU = True

                ' The rows now live in D_UMEI_KAKE, so the recordset can be closed once the loop
                ' has read it to EOF.
                .Close()
            End With

        Catch ex As Exception
            ' Any failure in building, executing or reading the query is reported through
            ' ERROR_MESSAGE with the exception text. The function then ends with its initial
            ' False.
            Call ERROR_MESSAGE("", "D_UMEI_GET_D0010", ex.Message)
        End Try
    End Function

End Module
