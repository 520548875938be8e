' Builds daily-report rows of sales totals per payer and per department for one date or a date
' range. TORI_URI_SYUKEI loads the payer and department masters, then reads each matching sales
' header. For each header it reads that sale's payer shares from D_UTRI and its detail totals per
' department from D_UMEI, splits the detail amounts across the payers, and adds them into the
' shared TRIURI_TB table. It then turns each non-zero cell into a report row. SET_NIPPO_SIWAKE
' fills D_NIPO from the M_SWAK journal mapping before NIPPOU_TBL_SET stores each row, so the
' caller must set the M_SWAK key fields first.
Imports System.Data.SqlClient

Imports System.Runtime.InteropServices
Imports ADODB

Partial Module mod72MPOSDAT

    Public Function TORI_URI_SYUKEI(W_NDATE1 As String,
                                W_NDATE2 As String,
                                Optional KBN As String = "",
                                Optional iPosNo As String = "",
                                Optional iKKai As String = "",
                                Optional iMISYU As String = "") As Boolean

        TORI_URI_SYUKEI = False
        Try

            ' The payer and department masters must be loaded first, because their counts
            ' M_TORI_CNT and M_BUMN_CNT size every table below and their tables are searched by
            ' code.
            Call M_BUMN_GETALL("")
            Call M_TORI_GETALL()
            Dim WK_SQL As String

            '自費№を求める
            Dim jihi_index As Integer = -1
            ' Finds the first payer whose code is 9 and keeps its position. It stays -1 when no
            ' such payer exists, and then the zero-share branch makes no offsetting entry.
            For i As Integer = 0 To M_TORI_CNT - 1
                If M_TORI_TB(i).D0010 = 9 Then
                    jihi_index = i
                    Exit For
                End If
            Next

            ' The ReDim bounds are upper bounds, so each dimension gets one spare slot. The
            ' zeroing loop clears payer by department by plane 0 and 1. Every total is kept as an
            ' amount (URIKIN) and a tax (URIZEI).
            ReDim TRIURI_TB(M_TORI_CNT, M_BUMN_CNT, 2)
            ReDim TRIZEI_TB(M_TORI_CNT)
            For ix1 As Short = 0 To M_TORI_CNT - 1
                TRIZEI_TB(ix1) = 0
                For ix2 As Short = 0 To M_BUMN_CNT - 1
                    For ix3 As Short = 0 To 1
                        TRIURI_TB(ix1, ix2, ix3).URIKIN = 0
                        TRIURI_TB(ix1, ix2, ix3).URIZEI = 0
                    Next ix3
                Next ix2
            Next ix1
            ' D_UTRI_TB is a scratch buffer that is reused for every header. Entries past
            ' D_UTRI_CNT keep data from an earlier sale but are never read.
            ReDim Preserve D_UTRI_TB(M_TORI_CNT)

            '売上ヘッダーをオープンする
            WK_SQL = ""
            WK_SQL = WK_SQL & "Select * FROM D_URIF"
            ' Dates are compared as strings, and single quotes are doubled before they go into the
            ' SQL. Equal bounds give one equality test instead of a range.
            If W_NDATE1 = W_NDATE2 Then
                WK_SQL = WK_SQL & " WHERE D0010 = '" & Replace(W_NDATE1, "'", "''") & "'"
            Else
                WK_SQL = WK_SQL & " WHERE D0010 >= '" & Replace(W_NDATE1, "'", "''") & "'"
                WK_SQL = WK_SQL & "   AND D0010 <= '" & Replace(W_NDATE2, "'", "''") & "'"
            End If
            ' CLng throws on a non-numeric POS number or D0025 value. The Catch below then reports
            ' the error, and the function returns False.
            If iPosNo <> "" Then
                WK_SQL = WK_SQL & " AND D0020 = " & CLng(iPosNo)
            End If
            If iKKai <> "" Then
                WK_SQL = WK_SQL & " AND D0025 = " & CLng(iKKai)
            End If
            WK_SQL = WK_SQL & "   AND (D0060 = '0')"
            WK_SQL = WK_SQL & "   AND (D0080 = '0')"
            WK_SQL = WK_SQL & "   AND (D0090 =  0 )"
            ' With an empty KBN only headers with D1010 = 0 are totalled. Any non-empty KBN value
            ' includes every D1010 value.
            If KBN = "" Then
                WK_SQL = WK_SQL & "   AND (D1010 =  0 )"
            End If

            Dim p_After As Object = System.Reflection.Missing.Value
            ' Missing.Value fills the optional RecordsAffected argument of the ADO Execute call.
            RS_D_URIF = MSTDB.Execute(WK_SQL, p_After, CommandTypeEnum.adCmdUnspecified)

            ' Null fields become "" or 0. D0010, D0020 and D0030 together form the sale key used
            ' by the next two queries.
            Do Until RS_D_URIF.EOF
                If IsDBNull(RS_D_URIF.Fields("D0010").Value) Then
                    D_URIF.D0010 = ""
                Else
                    D_URIF.D0010 = RS_D_URIF.Fields("D0010").Value
                End If
                If IsDBNull(RS_D_URIF.Fields("D0020").Value) Then
                    D_URIF.D0020 = ""
                Else
                    D_URIF.D0020 = CStr(RS_D_URIF.Fields("D0020").Value)
                End If
                If IsDBNull(RS_D_URIF.Fields("D0030").Value) Then
                    D_URIF.D0030 = ""
                Else
                    D_URIF.D0030 = CStr(RS_D_URIF.Fields("D0030").Value)
                End If
                If IsDBNull(RS_D_URIF.Fields("D0070").Value) Then
                    D_URIF.D0070 = ""
                Else
                    D_URIF.D0070 = RS_D_URIF.Fields("D0070").Value
                End If
                If IsDBNull(RS_D_URIF.Fields("D0420").Value) Then
                    D_URIF.D0420 = 0
                Else
                    D_URIF.D0420 = RS_D_URIF.Fields("D0420").Value
                End If
                If IsDBNull(RS_D_URIF.Fields("D1010").Value) Then
                    D_URIF.D1010 = 0
                Else
                    D_URIF.D1010 = RS_D_URIF.Fields("D1010").Value
                End If

                '処方箋売上取引データからレコードを取得する
                WK_SQL = ""
                WK_SQL = WK_SQL & "SELECT * FROM D_UTRI"
                WK_SQL = WK_SQL & " WHERE (D0010 = '" & Replace(D_URIF.D0010, "'", "''") & "')"
                WK_SQL = WK_SQL & "   AND (D0020 =  " & D_URIF.D0020 & " )"
                WK_SQL = WK_SQL & "   AND (D0030 =  " & D_URIF.D0030 & " )"
                ' When system setting 140 has PARA2 = "1", code-9 share rows are left out
                ' entirely. Otherwise a code-9 row is read only when its D0045 is 1.
                If M_SYSF_TB(140).PARA2 = "1" Then
                    WK_SQL = WK_SQL & "   AND (D0040 <> 9)"
                Else
                    WK_SQL = WK_SQL & "   AND (D0040 <> 9 OR (D0040 = 9 AND D0045 = 1 ))" '自費は抽出する
                End If

                p_After = System.Reflection.Missing.Value
                RS_D_UTRI = MSTDB.Execute(WK_SQL, p_After, CommandTypeEnum.adCmdUnspecified)

                ' Both values restart at zero for each header. D_UTRI_FUTAN becomes the sum of the
                ' stored shares and is the divisor for the proportional split below.
                Dim D_UTRI_IX As Short = 0
                Dim D_UTRI_FUTAN As Integer = 0
                With RS_D_UTRI
                    Do Until RS_D_UTRI.EOF
                        If IsDBNull(RS_D_UTRI.Fields("D0040").Value) Then
                            D_UTRI.D0040 = 0
                        Else
                            D_UTRI.D0040 = CStr(RS_D_UTRI.Fields("D0040").Value)
                        End If
                        If IsDBNull(RS_D_UTRI.Fields("D0060").Value) Then
                            D_UTRI.D0060 = 0
                        Else
                            D_UTRI.D0060 = CStr(RS_D_UTRI.Fields("D0060").Value)
                        End If

                        ' A code-9 row that follows a stored entry is not a payer of its own. Its amount
                        ' is added to the entry stored just before it, and D_UTRI_FUTAN is left as it was.
                        If D_UTRI.D0040 = 9 AndAlso D_UTRI_IX > 0 Then
                            D_UTRI_TB(D_UTRI_IX - 1).D0060 += D_UTRI.D0060
                        Else
                            ' A row whose code matches no payer master entry is dropped and does
                            ' not count toward D_UTRI_FUTAN. A code-9 row that comes first is
                            ' stored as its own entry when the master has code 9.
                            For ix As Integer = 0 To M_TORI_CNT - 1
                                If M_TORI_TB(ix).D0010 = D_UTRI.D0040 Then
                                    D_UTRI_TB(D_UTRI_IX).D0040 = D_UTRI.D0040
                                    D_UTRI_TB(D_UTRI_IX).D0060 = D_UTRI.D0060
                                    D_UTRI_TB(D_UTRI_IX).TBIDX = ix
                                    D_UTRI_FUTAN += D_UTRI_TB(D_UTRI_IX).D0060
                                    D_UTRI_IX += 1
                                    Exit For
                                End If
                            Next ix
                        End If

                        .MoveNext()
                    Loop
                    RS_D_UTRI.Close()
                End With
                ' D_UTRI_CNT is the number of payer entries this sale splits its amounts over.
                D_UTRI_CNT = D_UTRI_IX

                '売上明細からレコードを取得する
                WK_SQL = ""
                ' Detail lines are summed per department (B.D0050). The join repeats the header's
                ' D0080 and D0090 conditions. Only S0240 (amount) and S0270 (amount including tax)
                ' are used in the split.
                WK_SQL = WK_SQL & "SELECT B.D0050"
                WK_SQL = WK_SQL & "     , Sum(B.D0080) AS S0080"
                WK_SQL = WK_SQL & "     , Sum(B.D0150) AS S0150"
                WK_SQL = WK_SQL & "     , Sum(B.D0160) AS S0160"
                WK_SQL = WK_SQL & "     , Sum(B.D0220) AS S0220"
                WK_SQL = WK_SQL & "     , Sum(B.D0230) AS S0230"
                WK_SQL = WK_SQL & "     , Sum(B.D0240) AS S0240"  '2017/09/22
                WK_SQL = WK_SQL & "     , Sum(B.D0270) AS S0270"
                WK_SQL = WK_SQL & "  FROM D_UMEI B INNER JOIN D_URIF A ON (B.D0030 = A.D0030) And (B.D0020 = A.D0020) And (B.D0010 = A.D0010) "
                WK_SQL = WK_SQL & " WHERE (B.D0010 = '" & Replace(D_URIF.D0010, "'", "''") & "')"
                WK_SQL = WK_SQL & "   AND (B.D0020 =  " & D_URIF.D0020 & " )"
                WK_SQL = WK_SQL & "   AND (B.D0030 =  " & D_URIF.D0030 & " )"
                WK_SQL = WK_SQL & "   AND (A.D0080 = '0')"
                WK_SQL = WK_SQL & "   AND (A.D0090 =  0)"
                WK_SQL = WK_SQL & " GROUP BY B.D0050"

                p_After = System.Reflection.Missing.Value
                RS_D_UMEI = MSTDB.Execute(WK_SQL, p_After, CommandTypeEnum.adCmdUnspecified)

                Do Until RS_D_UMEI.EOF
                    If IsDBNull(RS_D_UMEI.Fields("D0050").Value) Then
                        D_UMEI.D0050 = 0
                    Else
                        D_UMEI.D0050 = RS_D_UMEI.Fields("D0050").Value
                    End If
                    If IsDBNull(RS_D_UMEI.Fields("S0080").Value) Then
                        D_UMEI.D0080 = 0
                    Else
                        D_UMEI.D0080 = RS_D_UMEI.Fields("S0080").Value
                    End If
                    If IsDBNull(RS_D_UMEI.Fields("S0150").Value) Then
                        D_UMEI.D0150 = 0
                    Else
                        D_UMEI.D0150 = RS_D_UMEI.Fields("S0150").Value
                    End If
                    If IsDBNull(RS_D_UMEI.Fields("S0160").Value) Then
                        D_UMEI.D0160 = 0
                    Else
                        D_UMEI.D0160 = RS_D_UMEI.Fields("S0160").Value
                    End If
                    If IsDBNull(RS_D_UMEI.Fields("S0220").Value) Then
                        D_UMEI.D0220 = 0
                    Else
                        D_UMEI.D0220 = RS_D_UMEI.Fields("S0220").Value
                    End If
                    If IsDBNull(RS_D_UMEI.Fields("S0230").Value) Then
                        D_UMEI.D0230 = 0
                    Else
                        D_UMEI.D0230 = RS_D_UMEI.Fields("S0230").Value
                    End If
                    If IsDBNull(RS_D_UMEI.Fields("S0240").Value) Then
                        D_UMEI.D0240 = 0
                    Else
                        D_UMEI.D0240 = RS_D_UMEI.Fields("S0240").Value
                    End If
                    If IsDBNull(RS_D_UMEI.Fields("S0270").Value) Then
                        D_UMEI.D0270 = 0
                    Else
                        D_UMEI.D0270 = RS_D_UMEI.Fields("S0270").Value
                    End If

                    ' A department code that is not in the master is skipped. Department 999 is
                    ' booked into the first department slot (index 0), so it is printed under that
                    ' department's code and name.
                    For ix1 As Integer = 0 To M_BUMN_CNT - 1
                        If D_UMEI.D0050 = M_BUMN_TB(ix1).D0010 Then
                            Dim W_BNO As Integer = ix1
                            If D_UMEI.D0050 = 999 Then
                                W_BNO = 0
                            End If

                            ' Each stored payer entry gets a portion. When the sale has no payer
                            ' entries, its detail amounts are added nowhere.
                            For D_UTRI_IX = 0 To D_UTRI_CNT - 1
                                ' When the shares sum to zero, every payer entry gets the full
                                ' amount and tax is D0270 - D0240. The code-9 payer then gets the
                                ' same values negated. For example, D0240 = 500 and D0270 = 550
                                ' give the payer +500/+50 and code 9 -500/-50.
                                If D_UTRI_FUTAN = 0 Then
                                    '按分出来ない時の処理
                                    '全額を負担1にセットする
                                    Dim W_URIKIN As Integer = D_UMEI.D0240
                                    Dim W_URIZEI2 As Integer = D_UMEI.D0270
                                    Dim w As Integer = CInt(D_UTRI_TB(D_UTRI_IX).TBIDX)
                                    TRIURI_TB(w, W_BNO, 0).URIKIN += W_URIKIN
                                    TRIURI_TB(w, W_BNO, 0).URIZEI += (W_URIZEI2 - W_URIKIN)

                                    If jihi_index <> -1 Then
                                        w = jihi_index
                                        TRIURI_TB(w, W_BNO, 0).URIKIN += W_URIKIN * -1
                                        TRIURI_TB(w, W_BNO, 0).URIZEI += (W_URIKIN - W_URIZEI2)
                                    End If
                                Else
                                    ' The "/" operator divides in floating point, and storing the
                                    ' result in a Long rounds it. For example, with D0240 = 1000
                                    ' and shares 1 and 2 (total 3), the payers get 333.33→333 and
                                    ' 666.67→667, which together make 1000.
                                    Dim W_URIKIN As Long = CLng(D_UMEI.D0240) * CLng(D_UTRI_TB(D_UTRI_IX).D0060) / D_UTRI_FUTAN
                                    Dim W_URIZEI2 As Long = CLng(D_UMEI.D0270) * CLng(D_UTRI_TB(D_UTRI_IX).D0060) / D_UTRI_FUTAN
                                    Dim w As Integer = CInt(D_UTRI_TB(D_UTRI_IX).TBIDX)

                                    TRIURI_TB(w, W_BNO, 0).URIKIN += W_URIKIN
                                    TRIURI_TB(w, W_BNO, 0).URIZEI += (W_URIZEI2 - W_URIKIN)
                                End If
                            Next D_UTRI_IX
                            Exit For
                        End If
                    Next ix1
                    RS_D_UMEI.MoveNext()
                Loop
                RS_D_UMEI.Close()

                RS_D_URIF.MoveNext()
            Loop

            '日報印字用のデータを作る
            For ix1 As Short = 0 To M_TORI_CNT - 1
                For ix2 As Short = 0 To M_BUMN_CNT - 1
                    For ix3 As Short = 0 To 1
                        If TRIURI_TB(ix1, ix2, ix3).URIKIN <> 0 Then
                            With M_SWAK
                                .D0010 = "1"
                                .D0020 = M_TORI_TB(ix1).D0010
                                .D0030 = M_BUMN_TB(ix2).D0010
                                .TNAME = M_TORI_TB(ix1).D0020
                                ' Rows for payer code 3 are labelled with a fixed name instead of
                                ' the department name.
                                If .D0020 = 3 Then
                                    .BNAME = "調剤負担金"
                                Else
                                    .BNAME = M_BUMN_TB(ix2).D0030
                                End If

                                ' When no mapping matches the key, the cell produces no report
                                ' row.
                                If SET_NIPPO_SIWAKE(W_NDATE1) Then
                                    ' Plane 0 is printed as it stands. For plane 1, payer code 1
                                    ' is printed as a cash refund and other payers are printed
                                    ' unchanged.
                                    If ix3 = 0 Then
                                        D_NIPO.D0090 = CInt(TRIURI_TB(ix1, ix2, ix3).URIKIN)
                                        D_NIPO.D0095 = TRIURI_TB(ix1, ix2, ix3).URIZEI
                                        Call NIPPOU_TBL_SET()
                                    Else
                                        ' The refund row overrides the mapped D0020 and D0070,
                                        ' appends to the mapped D0080, and flips the sign of the
                                        ' amount and the tax.
                                        If M_TORI_TB(ix1).D0010 = 1 Then
                                            D_NIPO.D0020 = "2"
                                            D_NIPO.D0070 = "現金返金"
                                            D_NIPO.D0080 += "返金"
                                            D_NIPO.D0090 = CInt(TRIURI_TB(ix1, ix2, ix3).URIKIN * -1L)
                                            D_NIPO.D0095 = TRIURI_TB(ix1, ix2, ix3).URIZEI * -1
                                            Call NIPPOU_TBL_SET()
                                        Else
                                            D_NIPO.D0090 = CInt(TRIURI_TB(ix1, ix2, ix3).URIKIN)
                                            D_NIPO.D0095 = TRIURI_TB(ix1, ix2, ix3).URIZEI
                                            Call NIPPOU_TBL_SET()
                                        End If
                                    End If
                                End If
                            End With

                        End If
                    Next ix3
                Next ix2
            Next ix1


            ' True is returned only when every header and every report row has been processed
            ' without an exception.
            TORI_URI_SYUKEI = True

        Catch ex As Exception
            ' Any failure, including a bad CLng conversion or a database error, is reported here,
            ' and the function returns False.
            Call ERROR_MESSAGE("", "TORI_URI_SYUKEI", ex.Message)
        Finally
            ' On the normal path the D_UTRI and D_UMEI recordsets are already closed. The State
            ' check stops a second Close, and it also closes whatever was left open by an
            ' exception.
            If RS_D_UMEI IsNot Nothing AndAlso RS_D_UMEI.State = ObjectStateEnum.adStateOpen Then RS_D_UMEI.Close()
            If RS_D_UTRI IsNot Nothing AndAlso RS_D_UTRI.State = ObjectStateEnum.adStateOpen Then RS_D_UTRI.Close()
            If RS_D_URIF IsNot Nothing AndAlso RS_D_URIF.State = ObjectStateEnum.adStateOpen Then RS_D_URIF.Close()
        End Try

    End Function
    ''' <summary>
    ''' Sets up one D_NIPO report row from the journal mapping. Amounts and some text fields start
    ''' at zero or empty, and the caller fills in the amounts.
    ''' </summary>
    Public Function SET_NIPPO_SIWAKE(W_NDATE1 As String) As Boolean

        SET_NIPPO_SIWAKE = False
        ' M_SWAK_GET reads the key fields the caller placed in M_SWAK. When it fails, D_NIPO is
        ' left untouched and False is returned, so the caller must not store a row.
        If M_SWAK_GET("", 0) Then
            D_NIPO.D0010 = W_NDATE1
            D_NIPO.D0020 = M_SWAK.D0040
            D_NIPO.D0030 = M_SWAK.D0050
            D_NIPO.D0035 = 0
            D_NIPO.D0038 = 0
            D_NIPO.D0040 = M_SWAK.D0060
            D_NIPO.D0050 = 0
            D_NIPO.D0060 = 0
            D_NIPO.D0070 = M_SWAK.D0070
            D_NIPO.D0080 = M_SWAK.D0080
            D_NIPO.D0085 = ""
            D_NIPO.D0090 = 0
            D_NIPO.D0095 = 0
            D_NIPO.D0100 = M_SWAK.D0090
            D_NIPO.D0110 = M_SWAK.D0100
            D_NIPO.D0120 = M_SWAK.D0110
            D_NIPO.D0130 = M_SWAK.D0120
            D_NIPO.D0140 = M_SWAK.D0130
            D_NIPO.D0150 = ""
            D_NIPO.D0160 = "0"
            D_NIPO.D0170 = ""
            SET_NIPPO_SIWAKE = True
        End If

    End Function

End Module
