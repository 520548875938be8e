' Posts one receipt's patient charge as a sales line. It looks up the D_UMEI line for the patient
' and receipt that still has D1090 '0'. If the amount and both insurance codes match that line, it
' only calls MISYU_URIAGE_KOUSIN. Otherwise it closes that line, writes a negated copy into the
' header prepared by AUTO_URIF_SAKUSEI, and writes a new positive line for intKINGAKU. The shared
' records D_UMEI, D_URIF, DM_RZPT and M_SSET carry state between helper calls, so order matters:
' AUTO_URIF_SAKUSEI must run before a line number is taken from D_URIF.D0150, and D_UMEI_CLEAR
' before the new line is filled.
Option Strict Off
Option Explicit On
Partial Module mod10売上計上
    ''' <summary>
    ''' Returns True only in three cases: a new line was posted, nothing changed and
    ''' MISYU_URIAGE_KOUSIN succeeded, or no line existed and intKINGAKU is 0. Each Exit Function
    ''' below returns False, because the function's own return value is never assigned. strCHOZAI is
    ''' passed ByVal, so overwriting it with the old line's D1200 only affects later steps of this
    ''' call.
    ''' </summary>
    Public Function MISYU_URIAGE_KEIJYO(intKANJYA As Integer, strRECEPT As String, intSISETSU As Integer, intKINGAKU As Integer, strUPDT As String, strHOKEN As String, intYOUKI As Integer, intSONOTA As Integer, strCHOZAI As String, Optional intKAKEDEL As Integer = 0, Optional intSISETSU2 As Integer = 0) As Boolean
        ' RTN stays False until the last step or one of the early successful returns sets it, so
        ' every other exit yields False.
        Dim RTN As Boolean
        Dim SQLSTR As String
        Dim HOKEN As Integer
        Dim KOUHI1 As String
        Dim KOUHI1KEI As Integer
        Dim K1GENDO As String
        Dim ZENKBN As String
        Dim ZEN_KINGAKU As Integer
        Dim RS_DM_SSET As ADODB.Recordset
        Dim KOUHI1GENGO As String
        Dim KOUHI1NENG As Integer
        Dim KOUHI1GUESTDAY As String
        Dim KOUHI1DAY As String
        Dim KOUHI1MONTH As Integer
        Dim KOUHI1YEAR As Integer
        Dim intY As Integer
        Dim intM As Integer
        Dim intD As Integer
        Dim RESECOM As String
        Dim SSET_SHIME As String
        Dim SHOEI_FLG As String
        Dim KEI_SIPS As Integer
        Dim BAN_SIPS As Integer


        Dim SIPS_SY As String
        Dim SIPS_SL As Integer
        Dim SY_SBN1_SAI As String
        Dim HOKEN_B As Integer
        Dim HOKEN_N As String

        RTN = False

        Try
            ' Maps the caller's insurance code to HOKEN, which is stored in D0050. strHOKEN is
            ' compared with numbers under Option Strict Off. In mode "3", 6 gives 10, 7 gives 11
            ' and anything else 1. In other modes, 6 gives 2, 7 gives 3 and anything else 1.
            If M_SYSF_TB(1).PARA2 = "3" Then
                Select Case strHOKEN
                    Case 6
                        HOKEN = 10
                    Case 7
                        HOKEN = 11
                    Case Else
                        HOKEN = 1
                End Select
            Else
                ' When flag 251 is "1" and setting 286 equals RESECON_NO, every code maps to 1.
                ' Otherwise the same 6→2, 7→3, else 1 mapping applies.
                If M_SYSF_TB(251).PARA1 = "1" Then
                    If M_SYSF_TB(286).PARA1 = RESECON_NO Then
                        HOKEN = 1
                    Else
                        Select Case strHOKEN
                            Case 6
                                HOKEN = 2
                            Case 7
                                HOKEN = 3
                            Case Else
                                HOKEN = 1
                        End Select
                    End If
                Else
                    Select Case strHOKEN
                        Case 6
                            HOKEN = 2
                        Case 7
                            HOKEN = 3
                        Case Else
                            HOKEN = 1
                    End Select
                End If
            End If


            D_UMEI.D1180 = 0
            D_UMEI.D1190 = 0
            SY_SBN1_SAI = ""

            SQLSTR = ""
            SQLSTR = SQLSTR & "SELECT"
            SQLSTR = SQLSTR & " D_UMEI.D0010 As S0010"
            SQLSTR = SQLSTR & ",D_UMEI.D0020 As S0020"
            SQLSTR = SQLSTR & ",D_UMEI.D0030 As S0030"
            SQLSTR = SQLSTR & ",D_UMEI.D0040 As S0040"
            SQLSTR = SQLSTR & ",D_UMEI.D0050 As S0050"
            SQLSTR = SQLSTR & ",D_UMEI.D0060 As S0060"
            SQLSTR = SQLSTR & ",D_UMEI.D0070 As S0070"
            SQLSTR = SQLSTR & ",D_UMEI.D0080 As S0080"
            SQLSTR = SQLSTR & ",D_UMEI.D0090 As S0090"
            SQLSTR = SQLSTR & ",D_UMEI.D0100 As S0100"
            SQLSTR = SQLSTR & ",D_UMEI.D0110 As S0110"
            SQLSTR = SQLSTR & ",D_UMEI.D0120 As S0120"
            SQLSTR = SQLSTR & ",D_UMEI.D0130 As S0130"
            SQLSTR = SQLSTR & ",D_UMEI.D0140 As S0140"
            SQLSTR = SQLSTR & ",D_UMEI.D0150 As S0150"
            SQLSTR = SQLSTR & ",D_UMEI.D0160 As S0160"
            SQLSTR = SQLSTR & ",D_UMEI.D0170 As S0170"
            SQLSTR = SQLSTR & ",D_UMEI.D0180 As S0180"
            SQLSTR = SQLSTR & ",D_UMEI.D0190 As S0190"
            SQLSTR = SQLSTR & ",D_UMEI.D0200 As S0200"
            SQLSTR = SQLSTR & ",D_UMEI.D0210 As S0210"
            SQLSTR = SQLSTR & ",D_UMEI.D0220 As S0220"
            SQLSTR = SQLSTR & ",D_UMEI.D0230 As S0230"
            SQLSTR = SQLSTR & ",D_UMEI.D0240 As S0240"
            SQLSTR = SQLSTR & ",D_UMEI.D0250 As S0250"
            SQLSTR = SQLSTR & ",D_UMEI.D0260 As S0260"
            SQLSTR = SQLSTR & ",D_UMEI.D0270 As S0270"
            SQLSTR = SQLSTR & ",D_UMEI.D1000 As S1000"
            SQLSTR = SQLSTR & ",D_UMEI.D1010 As S1010"
            SQLSTR = SQLSTR & ",D_UMEI.D1020 As S1020"
            SQLSTR = SQLSTR & ",D_UMEI.D1030 As S1030"
            SQLSTR = SQLSTR & ",D_UMEI.D1040 As S1040"
            SQLSTR = SQLSTR & ",D_UMEI.D1050 As S1050"
            SQLSTR = SQLSTR & ",D_UMEI.D1060 As S1060"
            SQLSTR = SQLSTR & ",D_UMEI.D1070 As S1070"
            SQLSTR = SQLSTR & ",D_UMEI.D1080 As S1080"
            SQLSTR = SQLSTR & ",D_UMEI.D1090 As S1090"
            SQLSTR = SQLSTR & ",D_UMEI.D1100 As S1100"
            SQLSTR = SQLSTR & ",D_UMEI.D1110 As S1110"
            SQLSTR = SQLSTR & ",D_UMEI.D1120 As S1120"
            SQLSTR = SQLSTR & ",D_UMEI.D1130 As S1130"
            SQLSTR = SQLSTR & ",D_UMEI.D1140 As S1140"
            SQLSTR = SQLSTR & ",D_UMEI.D1150 As S1150"
            SQLSTR = SQLSTR & ",D_UMEI.D1160 As S1160"
            SQLSTR = SQLSTR & ",D_UMEI.D1170 As S1170"
            SQLSTR = SQLSTR & ",D_UMEI.D1180 As S1180"
            SQLSTR = SQLSTR & ",D_UMEI.D1190 As S1190"
            SQLSTR = SQLSTR & ",D_UMEI.D1200 As S1200"
            SQLSTR = SQLSTR & ",D_UMEI.D1210 As S1210"
            SQLSTR = SQLSTR & ",D_UMEI.D1220 As S1220"
            SQLSTR = SQLSTR & ",D_UMEI.D1230 As S1230"
            SQLSTR = SQLSTR & ",D_UMEI.D1240 As S1240"
            SQLSTR = SQLSTR & ",D_UMEI.D1250 As S1250"
            SQLSTR = SQLSTR & ",D_UMEI.D1260 As S1260"
            SQLSTR = SQLSTR & ",D_UMEI.D1270 As S1270"
            SQLSTR = SQLSTR & ",D_UMEI.D1280 As S1280"
            SQLSTR = SQLSTR & ",D_UMEI.D1290 As S1290"
            ' The WHERE clause tests D_URIF columns. Rows with no matching D_URIF header are
            ' therefore dropped even though the join is LEFT, so only lines under a header with
            ' D0080 '0', D0085 '0' and D0090 0 are found.
            SQLSTR = SQLSTR & " From D_UMEI LEFT Join D_URIF On (D_UMEI.D0030 = D_URIF.D0030) And (D_UMEI.D0020 = D_URIF.D0020) And (D_UMEI.D0010 = D_URIF.D0010)"
            ' Apostrophes in the receipt number are doubled before it is embedded in the SQL text.
            ' The patient number is embedded as a bare number.
            SQLSTR = SQLSTR & " WHERE D_UMEI.D1000 = '" & Replace(strRECEPT, "'", "''") & "'"
            SQLSTR = SQLSTR & "   AND D_UMEI.D1020 =  " & intKANJYA & ""
            SQLSTR = SQLSTR & "   AND D_UMEI.D1090 = '0'"
            ' intSISETSU 0 looks only at lines whose D0030 is 88888. Any other facility value
            ' looks only at lines whose D0030 is not 88888.
            If intSISETSU = 0 Then
                SQLSTR = SQLSTR & "   AND D_UMEI.D0030 =  88888"
            Else
                SQLSTR = SQLSTR & "   AND D_UMEI.D0030 <> 88888"
            End If
            SQLSTR = SQLSTR & "   AND D_URIF.D0080 = '0'"
            SQLSTR = SQLSTR & "   AND D_URIF.D0085 = '0'"
            SQLSTR = SQLSTR & "   AND D_URIF.D0090 =  0"

            ' Only the first returned row is read. ZENKBN and ZEN_KINGAKU default to "0" and 0, so
            ' when nothing is found the new line carries no previous class or amount.
            RS_D_UMEI = MSTDB.Execute(SQLSTR)
            ZENKBN = "0"
            ZEN_KINGAKU = 0
            If Not RS_D_UMEI.EOF Then
                With RS_D_UMEI
                    ' Each column is copied into the shared D_UMEI record, with NULL mapped to 0
                    ' or an empty string. The reversal line built later starts from exactly these
                    ' values.
                    If IsDBNull(.Fields("S0010").Value) Then
                        D_UMEI.D0010 = 0
                    Else
                        D_UMEI.D0010 = CInt(.Fields("S0010").Value)
                    End If
                    If IsDBNull(.Fields("S0020").Value) Then
                        D_UMEI.D0020 = 0
                    Else
                        D_UMEI.D0020 = CInt(.Fields("S0020").Value)
                    End If
                    If IsDBNull(.Fields("S0030").Value) Then
                        D_UMEI.D0030 = 0
                    Else
                        D_UMEI.D0030 = CInt(.Fields("S0030").Value)
                    End If
                    If IsDBNull(.Fields("S0040").Value) Then
                        D_UMEI.D0040 = 0
                    Else
                        D_UMEI.D0040 = CInt(.Fields("S0040").Value)
                    End If
                    If IsDBNull(.Fields("S0050").Value) Then
                        D_UMEI.D0050 = 0
                    Else
                        D_UMEI.D0050 = CInt(.Fields("S0050").Value)
                    End If
                    If IsDBNull(.Fields("S0060").Value) Then
                        D_UMEI.D0060 = 0
                    Else
                        D_UMEI.D0060 = .Fields("S0060").Value
                    End If
                    If IsDBNull(.Fields("S0070").Value) Then
                        D_UMEI.D0070 = 0
                    Else
                        D_UMEI.D0070 = .Fields("S0070").Value
                    End If
                    If IsDBNull(.Fields("S0080").Value) Then
                        D_UMEI.D0080 = 0
                    Else
                        D_UMEI.D0080 = CInt(.Fields("S0080").Value)
                    End If
                    If IsDBNull(.Fields("S0090").Value) Then
                        D_UMEI.D0090 = 0
                    Else
                        D_UMEI.D0090 = CInt(.Fields("S0090").Value)
                    End If
                    If IsDBNull(.Fields("S0100").Value) Then
                        D_UMEI.D0100 = 0
                    Else
                        D_UMEI.D0100 = CInt(.Fields("S0100").Value)
                    End If
                    If IsDBNull(.Fields("S0110").Value) Then
                        D_UMEI.D0110 = 0
                    Else
                        D_UMEI.D0110 = .Fields("S0110").Value
                    End If
                    If IsDBNull(.Fields("S0120").Value) Then
                        D_UMEI.D0120 = 0
                    Else
                        D_UMEI.D0120 = .Fields("S0120").Value
                    End If
                    If IsDBNull(.Fields("S0130").Value) Then
                        D_UMEI.D0130 = 0
                    Else
                        D_UMEI.D0130 = .Fields("S0130").Value
                    End If
                    If IsDBNull(.Fields("S0140").Value) Then
                        D_UMEI.D0140 = ""
                    Else
                        D_UMEI.D0140 = .Fields("S0140").Value
                    End If
                    If IsDBNull(.Fields("S0150").Value) Then
                        D_UMEI.D0150 = 0
                    Else
                        D_UMEI.D0150 = CInt(.Fields("S0150").Value)
                    End If
                    If IsDBNull(.Fields("S0160").Value) Then
                        D_UMEI.D0160 = 0
                    Else
                        D_UMEI.D0160 = CInt(.Fields("S0160").Value)
                    End If
                    If IsDBNull(.Fields("S0170").Value) Then
                        D_UMEI.D0170 = 0
                    Else
                        D_UMEI.D0170 = CInt(.Fields("S0170").Value)
                    End If
                    If IsDBNull(.Fields("S0180").Value) Then
                        D_UMEI.D0180 = 0
                    Else
                        D_UMEI.D0180 = CInt(.Fields("S0180").Value)
                    End If
                    If IsDBNull(.Fields("S0190").Value) Then
                        D_UMEI.D0190 = ""
                    Else
                        D_UMEI.D0190 = .Fields("S0190").Value
                    End If
                    If IsDBNull(.Fields("S0200").Value) Then
                        D_UMEI.D0200 = 0
                    Else
                        D_UMEI.D0200 = CInt(.Fields("S0200").Value)
                    End If
                    If IsDBNull(.Fields("S0210").Value) Then
                        D_UMEI.D0210 = 0
                    Else
                        D_UMEI.D0210 = CInt(.Fields("S0210").Value)
                    End If
                    If IsDBNull(.Fields("S0220").Value) Then
                        D_UMEI.D0220 = 0
                    Else
                        D_UMEI.D0220 = CInt(.Fields("S0220").Value)
                    End If
                    If IsDBNull(.Fields("S0230").Value) Then
                        D_UMEI.D0230 = 0
                    Else
                        D_UMEI.D0230 = CInt(.Fields("S0230").Value)
                    End If
                    If IsDBNull(.Fields("S0240").Value) Then
                        D_UMEI.D0240 = 0
                    Else
                        D_UMEI.D0240 = CInt(.Fields("S0240").Value)
                    End If
                    If IsDBNull(.Fields("S0250").Value) Then
                        D_UMEI.D0250 = 0
                    Else
                        D_UMEI.D0250 = CInt(.Fields("S0250").Value)
                    End If
                    If IsDBNull(.Fields("S0260").Value) Then
                        D_UMEI.D0260 = 0
                    Else
                        D_UMEI.D0260 = CInt(.Fields("S0260").Value)
                    End If
                    If IsDBNull(.Fields("S0270").Value) Then
                        D_UMEI.D0270 = 0
                    Else
                        D_UMEI.D0270 = CInt(.Fields("S0270").Value)
                    End If
                    If IsDBNull(.Fields("S1000").Value) Then
                        D_UMEI.D1000 = 0
                    Else
                        D_UMEI.D1000 = .Fields("S1000").Value
                    End If
                    If IsDBNull(.Fields("S1010").Value) Then
                        D_UMEI.D1010 = 0
                    Else
                        D_UMEI.D1010 = CInt(.Fields("S1010").Value)
                    End If
                    If IsDBNull(.Fields("S1020").Value) Then
                        D_UMEI.D1020 = 0
                    Else
                        D_UMEI.D1020 = CInt(.Fields("S1020").Value)
                    End If
                    If IsDBNull(.Fields("S1030").Value) Then
                        D_UMEI.D1030 = 0
                    Else
                        D_UMEI.D1030 = .Fields("S1030").Value
                    End If
                    If IsDBNull(.Fields("S1040").Value) Then
                        D_UMEI.D1040 = 0
                    Else
                        D_UMEI.D1040 = .Fields("S1040").Value
                    End If
                    If IsDBNull(.Fields("S1050").Value) Then
                        D_UMEI.D1050 = 0
                    Else
                        D_UMEI.D1050 = .Fields("S1050").Value
                    End If
                    If IsDBNull(.Fields("S1060").Value) Then
                        D_UMEI.D1060 = 0
                    Else
                        D_UMEI.D1060 = CInt(.Fields("S1060").Value)
                    End If
                    If IsDBNull(.Fields("S1070").Value) Then
                        D_UMEI.D1070 = 0
                    Else
                        D_UMEI.D1070 = CInt(.Fields("S1070").Value)
                    End If
                    If IsDBNull(.Fields("S1080").Value) Then
                        D_UMEI.D1080 = 0
                    Else
                        D_UMEI.D1080 = CInt(.Fields("S1080").Value)
                    End If
                    If IsDBNull(.Fields("S1090").Value) Then
                        D_UMEI.D1090 = ""
                    Else
                        D_UMEI.D1090 = .Fields("S1090").Value
                    End If
                    If IsDBNull(.Fields("S1100").Value) Then
                        D_UMEI.D1100 = ""
                    Else
                        D_UMEI.D1100 = .Fields("S1100").Value
                    End If
                    If IsDBNull(.Fields("S1110").Value) Then
                        D_UMEI.D1110 = 0
                    Else
                        D_UMEI.D1110 = CInt(.Fields("S1110").Value)
                    End If
                    If IsDBNull(.Fields("S1120").Value) Then
                        D_UMEI.D1120 = 0
                    Else
                        D_UMEI.D1120 = CInt(.Fields("S1120").Value)
                    End If
                    If IsDBNull(.Fields("S1130").Value) Then
                        D_UMEI.D1130 = ""
                    Else
                        D_UMEI.D1130 = .Fields("S1130").Value
                    End If
                    If IsDBNull(.Fields("S1140").Value) Then
                        D_UMEI.D1140 = 0
                    Else
                        D_UMEI.D1140 = CInt(.Fields("S1140").Value)
                    End If
                    If IsDBNull(.Fields("S1150").Value) Then
                        D_UMEI.D1150 = ""
                    Else
                        D_UMEI.D1150 = .Fields("S1150").Value
                    End If
                    If IsDBNull(.Fields("S1160").Value) Then
                        D_UMEI.D1160 = ""
                    Else
                        D_UMEI.D1160 = .Fields("S1160").Value
                    End If
                    If IsDBNull(.Fields("S1170").Value) Then
                        D_UMEI.D1170 = 0
                    Else
                        D_UMEI.D1170 = CInt(.Fields("S1170").Value)
                    End If

                    ' The previous class and amount are saved here because D_UMEI is cleared
                    ' before the new line is built. They are copied onto the new line at the end.
                    ZENKBN = D_UMEI.D1160
                    ZEN_KINGAKU = D_UMEI.D1170


                    If IsDBNull(.Fields("S1180").Value) Then
                        D_UMEI.D1180 = 0
                    Else
                        D_UMEI.D1180 = CInt(.Fields("S1180").Value)
                    End If
                    If IsDBNull(.Fields("S1190").Value) Then
                        D_UMEI.D1190 = 0
                    Else
                        D_UMEI.D1190 = CInt(.Fields("S1190").Value)
                    End If
                    If IsDBNull(.Fields("S1200").Value) Then
                        D_UMEI.D1200 = ""
                    Else
                        D_UMEI.D1200 = .Fields("S1200").Value
                    End If
                    If IsDBNull(.Fields("S1210").Value) Then
                        D_UMEI.D1210 = ""
                    Else
                        D_UMEI.D1210 = .Fields("S1210").Value
                    End If
                    If IsDBNull(.Fields("S1220").Value) Then
                        D_UMEI.D1220 = 0
                    Else
                        D_UMEI.D1220 = CInt(.Fields("S1220").Value)
                    End If
                    If IsDBNull(.Fields("S1230").Value) Then
                        D_UMEI.D1230 = 0
                    Else
                        D_UMEI.D1230 = CInt(.Fields("S1230").Value)
                    End If
                    If IsDBNull(.Fields("S1240").Value) Then
                        D_UMEI.D1240 = 0
                    Else
                        D_UMEI.D1240 = CInt(.Fields("S1240").Value)
                    End If
                    If IsDBNull(.Fields("S1250").Value) Then
                        D_UMEI.D1250 = 0
                    Else
                        D_UMEI.D1250 = CInt(.Fields("S1250").Value)
                    End If
                    If IsDBNull(.Fields("S1260").Value) Then
                        D_UMEI.D1260 = 0
                    Else
                        D_UMEI.D1260 = CInt(.Fields("S1260").Value)
                    End If
                    If IsDBNull(.Fields("S1270").Value) Then
                        D_UMEI.D1270 = ""
                    Else
                        D_UMEI.D1270 = .Fields("S1270").Value
                    End If
                    If IsDBNull(.Fields("S1280").Value) Then
                        D_UMEI.D1280 = 0
                    Else
                        D_UMEI.D1280 = CInt(.Fields("S1280").Value)
                    End If
                    If IsDBNull(.Fields("S1290").Value) Then
                        D_UMEI.D1290 = 0
                    Else
                        D_UMEI.D1290 = CInt(.Fields("S1290").Value)
                    End If

                    '請求先コードのセット
                    strCHOZAI = D_UMEI.D1200

                End With
                RS_D_UMEI.Close()

                '請求先がセットされていない場合
                If D_UMEI.D1150 = "" Then
                    ' An empty billing code is replaced by the global ZEN_HOKEN before the
                    ' comparison below. A line stored without a code therefore compares as if it
                    ' carried that code.
                    D_UMEI.D1150 = ZEN_HOKEN
                    TraceOut("***** 前保険セット", 0)
                End If

                '申請金額、種別1が前と同じかのチェック
                If intKINGAKU = D_UMEI.D0270 And HOKEN = D_UMEI.D0050 And strHOKEN = D_UMEI.D1150 Then
                    '一致している場合は、フラグを更新して抜ける
                    TraceOut("D_UMEI 変更なし（" & strRECEPT & "）", 0)
                    ' In the unchanged case the result depends solely on MISYU_URIAGE_KOUSIN.
                    If MISYU_URIAGE_KOUSIN(intKANJYA, strRECEPT) = True Then
                        RTN = True
                    End If
                    Return RTN
                End If




                ' Writes the D0230/D0235 values currently held in the shared DM_RZPT record back
                ' to its row. Any error here is caught and ignored, so posting continues either
                ' way.
                Try

                    SQLSTR = "UPDATE DM_RZPT SET"
                    SQLSTR = SQLSTR & " D0230 = '" & Replace(DM_RZPT.D0230, "'", "''") & "'"
                    SQLSTR = SQLSTR & ",D0235 = '" & Replace(DM_RZPT.D0235, "'", "''") & "'"
                    SQLSTR = SQLSTR & " WHERE D0010 =  " & CStr(DM_RZPT.D0010)
                    SQLSTR = SQLSTR & "   AND D0020 = '" & Replace(DM_RZPT.D0020, "'", "''") & "'"

                    MSTDB.Execute(SQLSTR)

                Catch ex As Exception

                End Try

                ' Marks the old line with D1090 '1', so the lookup at the top no longer finds it
                ' on the next call, and resets its previous-class and previous-amount fields. A
                ' failure is rethrown to the outer handler, which reports it and returns False.
                Try

                    SQLSTR = ""
                    SQLSTR = SQLSTR & "UPDATE D_UMEI"
                    SQLSTR = SQLSTR & "   SET D1090 = '1'"
                    SQLSTR = SQLSTR & "     , D1160 = '0'" '前回区分
                    SQLSTR = SQLSTR & "     , D1170 =  0" '前回金額
                    SQLSTR = SQLSTR & " WHERE D0010 = '" & Replace(D_UMEI.D0010, "'", "''") & "'"
                    SQLSTR = SQLSTR & "   AND D0020 =  " & D_UMEI.D0020 & ""
                    SQLSTR = SQLSTR & "   AND D0030 =  " & D_UMEI.D0030 & ""
                    SQLSTR = SQLSTR & "   AND D0040 =  " & D_UMEI.D0040 & ""

                    MSTDB.Execute(SQLSTR)

                Catch ex As Exception
                    Throw
                End Try

                'URIF,URIF追加
                If AUTO_URIF_SAKUSEI(intSISETSU) = False Then Exit Function

                ' D0150 on the header holds the last line number used. Incrementing it gives the
                ' reversal line its own D0040 under the header from AUTO_URIF_SAKUSEI.
                D_URIF.D0150 = D_URIF.D0150 + 1

                ' The reversal keeps every field copied from the old line but moves under the
                ' current header and negates quantities and amounts. Example: an old line with
                ' D0080 1 and D0270 500 becomes D0080 -1 and D0270 -500, so the two lines sum to
                ' zero.
                D_UMEI.D0010 = D_URIF.D0010
                D_UMEI.D0020 = D_URIF.D0020
                D_UMEI.D0030 = D_URIF.D0030
                D_UMEI.D0040 = D_URIF.D0150
                D_UMEI.D0080 = D_UMEI.D0080 * -1
                D_UMEI.D0090 = D_UMEI.D0090
                D_UMEI.D0150 = D_UMEI.D0150 * -1
                D_UMEI.D0240 = D_UMEI.D0240 * -1
                D_UMEI.D0250 = D_UMEI.D0250 * -1
                D_UMEI.D0260 = D_UMEI.D0260 * -1
                D_UMEI.D0270 = D_UMEI.D0270 * -1
                D_UMEI.D1030 = D_URIF.D1030
                D_UMEI.D1040 = D_URIF.D1040
                ' Marked '1' like the closed line, so the lookup, which requires D1090 '0', never
                ' treats the reversal as the current line.
                D_UMEI.D1090 = "1"
                D_UMEI.D1110 = D_UMEI.D1110 * -1
                D_UMEI.D1160 = "0"
                D_UMEI.D1170 = 0
                D_UMEI.D1180 = D_UMEI.D1180 * -1
                D_UMEI.D1190 = D_UMEI.D1190 * -1

                '先月レセが無ければ今月のレセ電をセット
                If D_UMEI.D1270 = "" Then
                    ' D1210 becomes "1" when D0010 is greater than the line's own D1270. When
                    ' D1270 is empty, D0010 is compared with strCHOZAI instead, which now holds
                    ' the old line's D1200. Otherwise D1210 is "0".
                    If D_UMEI.D0010 > strCHOZAI Then
                        D_UMEI.D1210 = "1"
                    Else
                        D_UMEI.D1210 = "0"
                    End If
                Else
                    If D_UMEI.D0010 > D_UMEI.D1270 Then
                        D_UMEI.D1210 = "1"
                    Else
                        D_UMEI.D1210 = "0"
                    End If
                End If

                D_UMEI.D1230 = D_UMEI.D1230 * -1
                D_UMEI.D1240 = D_UMEI.D1240 * -1
                D_UMEI.D1260 = D_UMEI.D1260 * -1
                D_UMEI.D1280 = D_UMEI.D1280 * -1

                '請求データ明細登録
                If D_UMEI_INS() = False Then Exit Function
                ' URIKAKE_UMEX_SAKUSEI is called only for lines whose facility number D1010 is
                ' above zero.
                If D_UMEI.D1010 > 0 Then
                    URIKAKE_UMEX_SAKUSEI()
                End If

                '請求データ更新
                D_URIF.D0420 = D_URIF.D0420 + D_UMEI.D0270

                ' Headers whose D0030 is 88888 do not accumulate into D0414.
                If D_URIF.D0030 <> 88888 Then
                    D_URIF.D0414 = D_URIF.D0414 + D_UMEI.D0270
                End If

            Else
                ' No current line exists for this receipt. The recordset is closed first; then
                ' either True is returned with nothing written when intKINGAKU is 0, or the header
                ' for the new line is created.
                RS_D_UMEI.Close()

                '・請求額がゼロの場合は終了
                If intKINGAKU = 0 Then
                    TraceOut("D_SIPS 負担なし（" & strRECEPT & "）", 0)
                    RTN = True
                    Return RTN
                End If

                'URIF、URIF追加
                If AUTO_URIF_SAKUSEI(intSISETSU) = False Then Exit Function
            End If

            ' Both default to empty, so a missing DM_RZPT row and a NULL column behave the same in
            ' the D1130 and D1210 steps below.
            Dim T_D1270 As String = ""
            Dim T_D0060 As String = ""

            Dim RS_WK As ADODB.Recordset
            SQLSTR = ""
            ' Reads D0060 and D1270 from the receipt's DM_RZPT row for this patient. Only the
            ' first row is used.
            SQLSTR = "SELECT * FROM DM_RZPT WHERE D0010 = " & intKANJYA & " AND D0020 = '" & Replace(strRECEPT, "'", "''") & "'"
            RS_WK = MSTDB.Execute(SQLSTR)
            If Not RS_WK.EOF Then
                With RS_WK
                    If IsDBNull(.Fields("D0060").Value) Then
                        T_D0060 = ""
                    Else
                        T_D0060 = .Fields("D0060").Value
                    End If
                    If IsDBNull(.Fields("D1270").Value) Then
                        T_D1270 = ""
                    Else
                        T_D1270 = .Fields("D1270").Value
                    End If
                End With
            End If
            RS_WK.Close()

            '調剤D_UMEI作成
            If intSISETSU = 0 Then
                ' D_UMEI_CLEAR resets the shared line record before the new line is filled:
                ' facility 0 passes 1, and every other facility passes 999. Only a facility other
                ' than 0 and 99999 gets the label and, when M_SSET_GET finds its settings, the
                ' closing dates below.
                If D_UMEI_CLEAR(1) = False Then Exit Function
            ElseIf intSISETSU = 99999 Then
                If D_UMEI_CLEAR(999) = False Then Exit Function
            Else
                If D_UMEI_CLEAR(999) = False Then Exit Function
                D_UMEI.D0070 = "調剤負担金"
                If M_SSET_GET(intSISETSU) = True Then
                    ' D1030 and D1040 come from SHIMEBI_SANTEI applied to the header's D0010 and
                    ' the facility's D0090. D1130 starts with the same value and is then chosen by
                    ' the receipt source in setting 286.
                    D_UMEI.D1030 = SHIMEBI_SANTEI(D_URIF.D0010, M_SSET.D0090)
                    D_UMEI.D1040 = D_UMEI.D1030
                    D_UMEI.D1130 = D_UMEI.D1030      '再取込対応
                    Select Case M_SYSF_TB(286).PARA1
                        Case RESECON_PH
                            ' For RESECON_PH the date text passed on is "20" followed by the first
                            ' six characters of the receipt number.
                            D_UMEI.D1130 = SHIMEBI_SANTEI("20" & Mid(strRECEPT, 1, 6), M_SSET.D0090)
                        Case RESECON_NO, RESECON_SS, RESECON_NG, RESECON_EP, RESECON_HT

                            D_UMEI.D1130 = D_UMEI.D1030      '再取込対応
                            ' T_D0060 from DM_RZPT is used only when it is non-empty; otherwise
                            ' D1130 stays equal to D1030.
                            If T_D0060 <> "" Then
                                D_UMEI.D1130 = SHIMEBI_SANTEI(T_D0060, M_SSET.D0090)
                            End If
                        Case Else
                            '念のため入れておく
                            If IsDate(Mid(strRECEPT, 3, 4) & "/" & Mid(strRECEPT, 7, 2) & "/" & Mid(strRECEPT, 9, 2)) Then
                                D_UMEI.D1130 = SHIMEBI_SANTEI(Mid(strRECEPT, 3, 8), M_SSET.D0090)
                            End If
                    End Select
                End If

            End If

            '2017/12/20 DBが古い場合の対応
            If intSISETSU2 <> 0 Then
                ' A second facility makes AUTO_URIF_SAKUSEI run again, so the new line goes under
                ' that facility's header. If that call fails, control jumps to CONTINUE1 with RTN
                ' still False, and the Finally block runs on the way out.
                If AUTO_URIF_SAKUSEI(intSISETSU2) = False Then
                    intSISETSU = intSISETSU2
                    GoTo CONTINUE1
                End If
            End If

            ' Takes the next line number from the header just prepared for intSISETSU or
            ' intSISETSU2. The new line's keys come from that same header.
            D_URIF.D0150 = D_URIF.D0150 + 1
            D_UMEI.D0010 = D_URIF.D0010
            D_UMEI.D0020 = D_URIF.D0020
            D_UMEI.D0030 = D_URIF.D0030
            D_UMEI.D0040 = D_URIF.D0150
            D_UMEI.D0050 = HOKEN
            ' The care-insurance label and the D1140 amount are set for HOKEN 11 in mode "3" and
            ' for HOKEN 3 otherwise. Both values are what strHOKEN 7 maps to at the top.
            If M_SYSF_TB(1).PARA2 = "3" Then
                If HOKEN = 11 Then
                    D_UMEI.D0070 = "介護保険負担金"
                    D_UMEI.D1140 = intKINGAKU
                End If
            Else
                If HOKEN = 3 Then
                    D_UMEI.D0070 = "介護保険負担金"
                    D_UMEI.D1140 = intKINGAKU
                End If
            End If

            ' The new line is one unit, and its price, subtotal and total fields all equal
            ' intKINGAKU.
            D_UMEI.D0080 = 1
            D_UMEI.D0090 = intKINGAKU
            D_UMEI.D0150 = intKINGAKU
            D_UMEI.D0240 = intKINGAKU
            D_UMEI.D0270 = intKINGAKU
            D_UMEI.D1000 = strRECEPT
            D_UMEI.D1010 = intSISETSU
            D_UMEI.D1020 = intKANJYA
            D_UMEI.D1110 = 0
            D_UMEI.D1150 = strHOKEN
            ' These hold the closed line's previous class and amount, or "0" and 0 when no line
            ' was found.
            D_UMEI.D1160 = ZENKBN
            D_UMEI.D1170 = ZEN_KINGAKU

            ' The previous class survives only when the new amount equals the previous amount.
            ' Example: ZEN_KINGAKU 500 with intKINGAKU 500 keeps ZENKBN, but intKINGAKU 700 resets
            ' D1160 to "0".
            If D_UMEI.D0270 <> D_UMEI.D1170 Then
                D_UMEI.D1160 = "0"
            End If
            D_UMEI.D1180 = intYOUKI
            D_UMEI.D1190 = intSONOTA
            ' strCHOZAI is the caller's value, or the closed line's D1200 when one was found.
            D_UMEI.D1200 = strCHOZAI

            '先月レセが無ければ今月のレセ電をセット
            If T_D1270 = "" Then
                ' Same D1210 rule as the reversal line, but the comparison uses T_D1270 from
                ' DM_RZPT, with strCHOZAI as the fallback when it is empty.
                If D_UMEI.D0010 > strCHOZAI Then
                    D_UMEI.D1210 = "1"
                Else
                    D_UMEI.D1210 = "0"
                End If
            Else
                If D_UMEI.D0010 > T_D1270 Then
                    D_UMEI.D1210 = "1"
                Else
                    D_UMEI.D1210 = "0"
                End If
            End If
            ' D1220 repeats the mapped insurance code stored in D0050.
            D_UMEI.D1220 = D_UMEI.D0050     '2011/07/04 追加
            D_UMEI.D1230 = intYOUKI - D_UMEI.D1180
            D_UMEI.D1240 = intSONOTA - D_UMEI.D1190
            D_UMEI.D1250 = 0
            D_UMEI.D1260 = 0
            ' D1270 is stored on the line itself, so a later reversal of this line can repeat the
            ' D1210 comparison without reading DM_RZPT.
            D_UMEI.D1270 = T_D1270
            D_UMEI.D1280 = 0
            ' D1290 and D1300 repeat the patient number and facility number of this line.
            D_UMEI.D1290 = D_UMEI.D1020
            D_UMEI.D1300 = D_UMEI.D1010
            '請求データ明細登録
            If D_UMEI_INS() = False Then Exit Function

            ' As for the reversal, URIKAKE_UMEX_SAKUSEI runs only when the facility number is
            ' above zero.
            If D_UMEI.D1010 > 0 Then
                URIKAKE_UMEX_SAKUSEI()
            End If

            '請求データからSUM作成 1件にまとめる

            Dim SY_SUU As Integer = 0   '数量 
            Dim SY_KIN As Integer = 0   '金額

            SQLSTR = ""
            SQLSTR = SQLSTR & "SELECT SUM(D0080) As S0080, SUM(D0270) As S0270 FROM D_UMEI"
            SQLSTR = SQLSTR & " WHERE D0010 = '" & Replace(D_URIF.D0010, "'", "''") & "'"
            SQLSTR = SQLSTR & "   AND D0020 =  " & D_URIF.D0020 & ""
            SQLSTR = SQLSTR & "   AND D0030 =  " & D_URIF.D0030 & ""
            SQLSTR = SQLSTR & " GROUP BY D0010, D0020, D0030"

            RS_D_UMEI = MSTDB.Execute(SQLSTR)
            ' When no rows come back, both totals stay 0.
            If Not RS_D_UMEI.EOF Then
                With RS_D_UMEI
                    If IsDBNull(.Fields("S0080").Value) Then
                        SY_SUU = 0
                    Else

                        SY_SUU = .Fields("S0080").Value
                    End If
                    If IsDBNull(.Fields("S0270").Value) Then
                        SY_KIN = 0
                    Else
                        SY_KIN = .Fields("S0270").Value
                    End If
                End With
            End If

            ' The summed quantity goes to D0110, and the summed amount to both D0420 and D0440.
            D_URIF.D0110 = SY_SUU
            D_URIF.D0420 = SY_KIN
            D_URIF.D0440 = SY_KIN

            ' For a header whose D0030 is 88888 the total goes to D0300, D0350 and D0400. For any
            ' other header it goes to D0414, and the remaining amount fields are zeroed.
            If D_URIF.D0030 = 88888 Then
                D_URIF.D0300 = D_URIF.D0420
                D_URIF.D0350 = D_URIF.D0420
                D_URIF.D0400 = D_URIF.D0420
                D_URIF.D0410 = 0
                D_URIF.D0412 = 0
                D_URIF.D0414 = 0
                D_URIF.D0416 = 0
            Else
                D_URIF.D0300 = 0
                D_URIF.D0350 = 0
                D_URIF.D0400 = 0
                D_URIF.D0410 = 0
                D_URIF.D0412 = 0
                D_URIF.D0414 = D_URIF.D0420
                D_URIF.D0416 = 0
            End If
            '******************************************************

            '請求データ更新
            If AUTO_URIF_KOUSIN(0) = False Then Exit Function

            ' The header is saved first, then MISYU_URIAGE_KOUSIN runs for the patient and
            ' receipt. Either helper returning False ends the call with False.
            If MISYU_URIAGE_KOUSIN(intKANJYA, strRECEPT) = False Then Exit Function

            ' Clears the shared selection state: the main facility and patient, plus D1010, D1020
            ' and D1150 of URIAGE_MEISAI entries 0 through 499.
            URIAGE_MAIN.SSETU = 0
            URIAGE_MAIN.KANJA = 0
            For DX As Integer = 0 To 499
                URIAGE_MEISAI(DX).D1010 = 0
                URIAGE_MEISAI(DX).D1020 = 0
                URIAGE_MEISAI(DX).D1150 = ""
            Next

            RTN = True

        Catch ex As Exception
            ' Any exception, including the rethrown D_UMEI update failure and a failed
            ' string-to-number conversion, is reported through ERROR_MESSAGE and leaves RTN False.
            ERROR_MESSAGE("", "MISYU_URIAGE_KEIJYO", ex.Message)
        Finally
            ' Closes the shared recordset only when it exists and is still open, for example after
            ' an exception between Execute and Close.
            If RS_D_UMEI IsNot Nothing AndAlso RS_D_UMEI.State <> ADODB.ObjectStateEnum.adStateClosed Then RS_D_UMEI.Close()
        End Try
    ' Reached both by normal fall-through and by the GoTo taken when the second facility's header
    ' cannot be created.
    CONTINUE1:
        Return RTN

    End Function
End Module
