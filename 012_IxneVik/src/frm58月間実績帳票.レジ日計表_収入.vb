' Writes the income part of a register daily report for the print date in SYS_PRINT_SDATE, in two
' sections: collections of earlier unpaid amounts, then today's deposits. Each section prints a
' heading and a column header, then one line per row with a total, or a "none" line when no row
' qualifies. Both totals are added to the shared SYS_REPO_SYOKEI, which this method adds to but
' never resets. The first section is loaded into the shared W_UMEI_TB and W_UMEI_COUNT before
' printing, and both sections reuse the shared RS_D_UMEI recordset and MSTDB connection.
Partial Public Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form

    '-----------------------------------------------------------------------------------------------------------
    '　機能：レジ日計表３　帳票出力(収入)
    '　引数：
    '　戻値：
    '-----------------------------------------------------------------------------------------------------------
    Public Sub レジ日計表_収入(ByVal KUBUN As Integer)

        Dim ZS As String
        Dim ZI As Short
        Dim ZRECODE_CHK As Integer
        Dim ZKINGAKU As Integer
        Dim ZSQL As String
        Dim ZCMD As ADODB.Command

        Dim ZYUMEI As String
        Dim ZNYUIMEI As String
        Dim S_LINE As String
        Dim For_i As Integer

        ' KUBUN 0 selects the longer rule line and any other value the shorter one, so the rule
        ' width matches the layout chosen by the caller.
        If KUBUN = 0 Then
            S_LINE = "──────────────────────────"
        Else
            S_LINE = "────────────────────"
        End If
        '過去の未収金回収
        Call REPORT_WRITE("過去の未収金回収", 0, "", 0)

        Call REPORT_WRITE("", 0, "", 0)

        'D_URIFよりDM_KNJA.D0030に対する一致データをヘッダ情報から読み込み
        ZSQL = ""
        ' Selects row data for the print date with D0030 below 88888, a positive D0270, D1010 = 0,
        ' D1090 '0' and D1210 '1', whose matching D_URIF row has D0080 '0' and D0090 0. The LEFT
        ' JOIN on DM_KNJA means KNAME can be null, which becomes an empty name below.
        ZSQL = ZSQL & "Select"
        ZSQL = ZSQL & "  DM_KNJA.D0030 As KNAME"
        ZSQL = ZSQL & ", D_UMEI.D0270  As S0270"
        ZSQL = ZSQL & ", D_UMEI.D1110  As S1110"
        ZSQL = ZSQL & ", D_UMEI.D1000  As S1000"
        ZSQL = ZSQL & ", D_UMEI.D1020  As S1020"
        ZSQL = ZSQL & ", D_UMEI.D1150  As S1150"
        ZSQL = ZSQL & ", D_UMEI.D1200  As S1200"
        ZSQL = ZSQL & "  FROM(D_UMEI INNER JOIN D_URIF On (D_URIF.D0030 = D_UMEI.D0030) And (D_UMEI.D0020 = D_URIF.D0020) And (D_UMEI.D0010 = D_URIF.D0010)) LEFT JOIN DM_KNJA On D_UMEI.D1020 = DM_KNJA.D0010"
        ZSQL = ZSQL & " WHERE D_UMEI.D0010 = ?"
        ZSQL = ZSQL & "   AND D_UMEI.D0030 <  88888"
        ZSQL = ZSQL & "   AND D_UMEI.D0270 >  0"
        ZSQL = ZSQL & "   AND D_UMEI.D1010 =  0"
        ZSQL = ZSQL & "   AND D_UMEI.D1090 = '0'"
        ZSQL = ZSQL & "   AND D_UMEI.D1210 = '1'"
        ZSQL = ZSQL & "   AND D_URIF.D0080 = '0'"
        ZSQL = ZSQL & "   AND D_URIF.D0090 =  0"

        ZCMD = New ADODB.Command
        ZCMD.ActiveConnection = MSTDB
        ZCMD.CommandText = ZSQL
        ' The single placeholder is bound to SYS_PRINT_SDATE as a string, so D_UMEI.D0010 is
        ' compared against the print date text.
        ZCMD.Parameters.Append(ZCMD.CreateParameter("P1", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, SYS_PRINT_SDATE))
        RS_D_UMEI = ZCMD.Execute()


        ' ZI counts the rows kept so far; a rejected row leaves ZI unchanged, so the next row
        ' overwrites its slot.
        ZI = 0
        With RS_D_UMEI
            Do While (.EOF = False)
                ' The array grows to ZI + 1 on each row, so after a rejected last row it can hold
                ' one stale entry beyond W_UMEI_COUNT; readers must stop at W_UMEI_COUNT.
                ReDim Preserve W_UMEI_TB(ZI)
                If IsDBNull(.Fields("KNAME").Value) Then
                    W_UMEI_TB(ZI).KNAME = ""
                Else
                    W_UMEI_TB(ZI).KNAME = .Fields("KNAME").Value
                End If
                If IsDBNull(.Fields("S0270").Value) Then
                    W_UMEI_TB(ZI).D0270 = 0
                Else
                    W_UMEI_TB(ZI).D0270 = .Fields("S0270").Value
                End If
                If IsDBNull(.Fields("S1000").Value) Then
                    W_UMEI_TB(ZI).D1000 = ""
                Else
                    W_UMEI_TB(ZI).D1000 = .Fields("S1000").Value
                End If
                If IsDBNull(.Fields("S1020").Value) Then
                    W_UMEI_TB(ZI).D1020 = 0
                Else
                    W_UMEI_TB(ZI).D1020 = .Fields("S1020").Value
                End If
                ' This D1110 value is replaced below by the summed value for the same D1000 and
                ' D1020.
                If IsDBNull(.Fields("S1110").Value) Then
                    W_UMEI_TB(ZI).D1110 = 0
                Else
                    W_UMEI_TB(ZI).D1110 = .Fields("S1110").Value
                End If
                If IsDBNull(.Fields("S1150").Value) Then
                    W_UMEI_TB(ZI).D1150 = ""
                Else
                    W_UMEI_TB(ZI).D1150 = .Fields("S1150").Value
                End If
                If IsDBNull(.Fields("S1200").Value) Then
                    W_UMEI_TB(ZI).D1200 = ""
                Else
                    W_UMEI_TB(ZI).D1200 = .Fields("S1200").Value
                End If

                'D_UMEIより、過去分の未収金データに対する入金合計額を取得
                ZSQL = ""
                ' Sums D0270 over the D0030 = 88888 rows for the same date, D1000 and D1020.
                ' Because both grouping columns are fixed by the WHERE clause, at most one row
                ' comes back.
                ZSQL = ZSQL & "SELECT SUM(D0270) As T0270 FROM D_UMEI"
                ZSQL = ZSQL & " WHERE D0010 = ?"
                ZSQL = ZSQL & "   AND D0030 =  88888"
                ZSQL = ZSQL & "   AND D1000 = ?"
                ZSQL = ZSQL & "   AND D1020 =  " & W_UMEI_TB(ZI).D1020
                ZSQL = ZSQL & " GROUP BY D1000, D1020"

                Dim RS_D_UMEI_SEI As ADODB.Recordset
                ZCMD = New ADODB.Command
                ZCMD.ActiveConnection = MSTDB
                ZCMD.CommandText = ZSQL
                ZCMD.Parameters.Append(ZCMD.CreateParameter("P1", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, SYS_PRINT_SDATE))
                ZCMD.Parameters.Append(ZCMD.CreateParameter("P2", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, W_UMEI_TB(ZI).D1000))
                RS_D_UMEI_SEI = ZCMD.Execute()
                ' Both "no row" and a null sum count as nothing already paid.
                If RS_D_UMEI_SEI.EOF = False Then
                    If IsDBNull(RS_D_UMEI_SEI.Fields("T0270").Value) Then
                        W_UMEI_TB(ZI).D1110 = 0
                    Else
                        W_UMEI_TB(ZI).D1110 = RS_D_UMEI_SEI.Fields("T0270").Value
                    End If
                Else
                    W_UMEI_TB(ZI).D1110 = 0
                End If
                RS_D_UMEI_SEI.Close()
                RS_D_UMEI_SEI = Nothing
                ' Only a positive sum reduces the amount: for example, D0270 5,000 with a sum of
                ' 2,000 leaves 3,000 to print and total.
                If W_UMEI_TB(ZI).D1110 > 0 Then
                    W_UMEI_TB(ZI).D0270 = W_UMEI_TB(ZI).D0270 - W_UMEI_TB(ZI).D1110
                End If


                ' When D_UMEI_ZERO_CHECK returns True for this date, D1000 and D1020, the row is
                ' not counted and its slot is reused.
                If D_UMEI_ZERO_CHECK(SYS_PRINT_SDATE, W_UMEI_TB(ZI).D1000, W_UMEI_TB(ZI).D1020) = True Then
                Else
                    ZI = ZI + 1
                End If
                .MoveNext()
            Loop
            .Close()
        End With
        ' Kept in the shared count so that the print loop below covers only the accepted entries.
        W_UMEI_COUNT = ZI


        ' With no accepted rows, the section prints the "none" line and two blank lines instead of
        ' a header and a total.
        If W_UMEI_COUNT = 0 Then
            Call REPORT_WRITE("　　※該当なし", 0, "", 0)
            Call REPORT_WRITE("", 0, "", 0)
            Call REPORT_WRITE("", 0, "", 0)
        Else
            ZYUMEI = "患者名　　　　 保険種別 　　金額 調剤日"
            Call REPORT_WRT_CHG(ZYUMEI, "")
            Call REPORT_WRITE(S_LINE, 1, "U", 0)
            ZKINGAKU = 0
            For For_i = 0 To W_UMEI_COUNT - 1
                ' Rows whose net amount is zero are left out of both the lines and the total; a
                ' nonzero amount, including a negative one, is printed and summed.
                If W_UMEI_TB(For_i).D0270 <> 0 Then
                    ZKINGAKU = ZKINGAKU + W_UMEI_TB(For_i).D0270

                    ZS = ""
                    ' D1200 is read as yyyymmdd text: if its year matches the print date's year it
                    ' prints as mm/dd, otherwise as yyyy/mm/dd.
                    If Microsoft.VisualBasic.Left(SYS_PRINT_SDATE, 4) = Microsoft.VisualBasic.Left(W_UMEI_TB(For_i).D1200, 4) Then
                        '同年
                        ZS = Mid(W_UMEI_TB(For_i).D1200, 5, 2) & "/" & Mid(W_UMEI_TB(For_i).D1200, 7, 2)
                    Else
                        '以前
                        ZS = Mid(W_UMEI_TB(For_i).D1200, 1, 4) & "/" & Mid(W_UMEI_TB(For_i).D1200, 5, 2) & "/" & Mid(W_UMEI_TB(For_i).D1200, 7, 2)
                    End If

                    ZNYUIMEI = ""
                    ZSQL = ""
                    ' Looks up D1120 in DM_RZPT by D1020 and D1000; when the lookup returns a
                    ' non-empty value, it is printed as a second line under the entry.
                    ZSQL = ZSQL & "SELECT D1120 FROM DM_RZPT"
                    ZSQL = ZSQL & " WHERE D0010 =  " & W_UMEI_TB(For_i).D1020
                    ZSQL = ZSQL & "   AND D0020 = ?"
                    Dim RS_DM_RZPT As ADODB.Recordset
                    ZCMD = New ADODB.Command
                    ZCMD.ActiveConnection = MSTDB
                    ZCMD.CommandText = ZSQL
                    ZCMD.Parameters.Append(ZCMD.CreateParameter("P1", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, W_UMEI_TB(For_i).D1000))
                    RS_DM_RZPT = ZCMD.Execute()
                    If RS_DM_RZPT.EOF = False Then
                        If IsDBNull(RS_DM_RZPT.Fields("D1120").Value) = False Then
                            ZNYUIMEI = RS_DM_RZPT.Fields("D1120").Value
                        End If
                    End If
                    RS_DM_RZPT.Close()
                    RS_DM_RZPT = Nothing

                    ZYUMEI = ""

                    ' The name is padded and cut to 18 bytes by LeftB, so double-byte names line
                    ' up, and then the insurance label and a 7-character right-aligned amount
                    ' follow it.
                    ZYUMEI = ZYUMEI & LeftB(W_UMEI_TB(For_i).KNAME & Space(20), 18) & Space(1)
                    ZYUMEI = ZYUMEI & 保険種別(W_UMEI_TB(For_i).D1150)
                    ZYUMEI = ZYUMEI & Microsoft.VisualBasic.Right(Space(8) & W_UMEI_TB(For_i).D0270.ToString("#,0"), 7)

                    ZYUMEI = ZYUMEI & " " & ZS

                    Call REPORT_WRT_CHG(ZYUMEI, "")

                    If ZNYUIMEI <> "" Then
                        Call REPORT_WRT_CHG(ZNYUIMEI, "")
                    End If

                End If

            Next
            Call REPORT_WRITE(S_LINE, 1, "U", 0)
            ZYUMEI = ""
            ZYUMEI = ZYUMEI & "合計" & Space(20)
            ' The total is right-aligned in 8 characters after "合計" and 20 spaces, one character
            ' wider than the row amounts.
            ZYUMEI = ZYUMEI & Microsoft.VisualBasic.Right(Space(8) & ZKINGAKU.ToString("#,0"), 8)
            Call REPORT_WRT_CHG(ZYUMEI, "")
            Call REPORT_WRITE("", 0, "", 0)
            ' Adds to the running total that is shared with the rest of the report.
            SYS_REPO_SYOKEI = SYS_REPO_SYOKEI + ZKINGAKU
        End If

        '   入金(本日)を出力

        Call REPORT_WRITE("本日の入金", 0, "", 0)

        Call REPORT_WRITE("", 0, "", 0)

        ZSQL = ""
        ' Today's deposits are the D_URIF rows for the print date with D0060 '3', D0080 '0' and
        ' D0090 0, each joined to its D_TEKI row. D0440 gives the amount, D_TEKI.D0030 the reason
        ' code and D0070 the note.
        ZSQL = ZSQL & "SELECT"
        ZSQL = ZSQL & "  D_URIF.D0440"
        ZSQL = ZSQL & ", D_TEKI.D0030"
        ZSQL = ZSQL & ", D_TEKI.D0070"
        ZSQL = ZSQL & "  FROM D_URIF INNER JOIN D_TEKI ON"
        ZSQL = ZSQL & "      (D_URIF.D0010 = D_TEKI.D0010)"
        ZSQL = ZSQL & "  AND (D_URIF.D0030 = D_TEKI.D0060)"
        ZSQL = ZSQL & "  AND (D_URIF.D0020 = D_TEKI.D0050)"
        ZSQL = ZSQL & " WHERE (((D_URIF.D0080)='0') AND ((D_URIF.D0090)=0) AND ((D_URIF.D0010)=?) AND ((D_URIF.D0060)='3'))"

        ZCMD = New ADODB.Command
        ZCMD.ActiveConnection = MSTDB
        ZCMD.CommandText = ZSQL
        ZCMD.Parameters.Append(ZCMD.CreateParameter("P1", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, SYS_PRINT_SDATE))
        ' Reuses the shared RS_D_UMEI variable, which was closed after the first section.
        RS_D_UMEI = ZCMD.Execute()

        ZRECODE_CHK = 0
        ZKINGAKU = 0

        With RS_D_UMEI
            Do While (.EOF = False)
                Dim ZKOUMOKU As Integer
                Dim ZZANDAKA As Integer
                Dim ZTEKIYO As String
                ' The column header is printed just before the first row, so an empty result
                ' prints only the "none" lines.
                If ZRECODE_CHK = 0 Then
                    ZYUMEI = "入金理由／摘要　　　　　　　金額"
                    Call REPORT_WRT_CHG(ZYUMEI, "")
                    Call REPORT_WRITE(S_LINE, 1, "U", 0)

                End If
                If IsDBNull(.Fields("D0030").Value) Then
                    ZKOUMOKU = 0
                Else
                    ZKOUMOKU = .Fields("D0030").Value
                End If
                If IsDBNull(.Fields("D0440").Value) Then
                    ZZANDAKA = 0
                Else
                    ZZANDAKA = .Fields("D0440").Value
                End If
                If IsDBNull(.Fields("D0070").Value) Then
                    ZTEKIYO = ""
                Else
                    ZTEKIYO = .Fields("D0070").Value
                End If

                ZYUMEI = ""
                ' When M_RIYU_GET finds reason code ZKOUMOKU under type "3", it fills M_RIYU and
                ' that name is padded to 22 bytes; otherwise the column is left blank.
                If M_RIYU_GET("3", ZKOUMOKU) = True Then
                    ZYUMEI = ZYUMEI & LeftB(M_RIYU.D0030 & Space(22), 22)
                Else
                    ZYUMEI = ZYUMEI & Space(22)
                End If
                ' The amount is right-aligned in 10 bytes by RightB.
                ZYUMEI = ZYUMEI & RightB(Space(10) & ZZANDAKA.ToString("#,0"), 10)
                ' A note shorter than 11 bytes goes on the same line after two spaces; a longer
                ' note is printed on its own line after the amount line.
                If LenB(ZTEKIYO) < 11 Then
                    ZYUMEI = ZYUMEI & Space(2) & ZTEKIYO
                    Call REPORT_WRT_CHG(ZYUMEI, "")
                Else
                    Call REPORT_WRT_CHG(ZYUMEI, "")
                    ZYUMEI = ZTEKIYO
                    Call REPORT_WRT_CHG(ZYUMEI, "")
                End If


                ZKINGAKU = ZKINGAKU + ZZANDAKA
                ZRECODE_CHK = ZRECODE_CHK + 1

                .MoveNext()

            Loop
            .Close()
        End With

        ' ZRECODE_CHK counts the printed rows; zero rows gives the same "none" output as the first
        ' section.
        If ZRECODE_CHK = 0 Then
            Call REPORT_WRITE("　　※該当なし", 0, "", 0)
            Call REPORT_WRITE("", 0, "", 0)
            Call REPORT_WRITE("", 0, "", 0)
        Else

            Call REPORT_WRITE(S_LINE, 1, "U", 0)
            ZYUMEI = ""
            ZYUMEI = ZYUMEI & "合計" & Space(20)
            ZYUMEI = ZYUMEI & Microsoft.VisualBasic.Right(Space(8) & ZKINGAKU.ToString("#,0"), 8)
            Call REPORT_WRT_CHG(ZYUMEI, "")
            Call REPORT_WRITE("", 0, "", 0)


            ' The deposit total is added to the shared total in the same way as the collection
            ' total.
            SYS_REPO_SYOKEI = SYS_REPO_SYOKEI + ZKINGAKU
        End If

    End Sub


End Class
