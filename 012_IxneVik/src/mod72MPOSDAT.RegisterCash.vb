' Moves data between the tables D_UREG, D_URE2, D_TURI and D_KSYU and module-level buffers
' (D_URE2, D_TURI_TB, D_KSYU_TB, D_KSYU), running every statement through MSTDB.Execute. The
' getters copy recordset fields into those buffers and turn database nulls into 0 or an empty
' string. The update functions build their SQL text from the same buffers, so the buffers must
' hold the intended values before an update runs. D_URE2_SIIRE_UPD calls D_URE2_GET first to
' choose between UPDATE and INSERT, and D_TURI_UPD writes back entries 0 to 9 of D_TURI_TB using
' the same column mapping D_TURI_GET used to fill them. D_UREG_GET_SUBPOS checks D_UREG for a
' register that has a sub-position number and shows a modal warning when the result is "0". Each
' function catches its own exceptions, reports them through ERROR_MESSAGE and does not rethrow.
Option Strict Off
Option Explicit On

Partial Module mod72MPOSDAT

    ''' <summary>
    ''' Returns "1" without touching the database when SVR_OYAKO_MODE is off or no sub-position
    ''' number is set. Otherwise it returns the D0160 text of the matching D_UREG row, and when that
    ''' result is "0" it shows a warning form before returning. The result is a String, so callers
    ''' compare it with text such as "1".
    ''' </summary>
    Function D_UREG_GET_SUBPOS() As String

        If SVR_OYAKO_MODE = False Then

            D_UREG_GET_SUBPOS = "1"

        Else

            ' An empty string and "0" both mean no sub-position number, so such a register gets
            ' the same "1" result as one outside SVR_OYAKO_MODE.
            If SYS_SUBPOS_NO = "" Or SYS_SUBPOS_NO = "0" Then

                D_UREG_GET_SUBPOS = "1"

            Else

                ' The default "0" covers a missing row, a null D0160 and an exception raised
                ' before the field is read. Only the first two cases reach the warning, because an
                ' exception jumps past the dialog straight to the Catch.
                D_UREG_GET_SUBPOS = "0"

                '///////////////////////////////////
                '親レジの状態チェック
                '///////////////////////////////////
                Try

                    Dim sSQL As String

                    sSQL = ""
                    sSQL = sSQL & "SELECT D0160 FROM D_UREG"
                    ' Single quotes in SYS_EDATE are doubled so the text stays one SQL literal; a
                    ' value a'b is sent as 'a''b'.
                    sSQL = sSQL & " WHERE D0010 = '" & Replace(SYS_EDATE, "'", "''") & "'"
                    ' The row is keyed by the date, SYS_POS_NO and SYS_KAISETSU; SYS_SUBPOS_NO
                    ' only decides whether this lookup happens. The two numbers are joined
                    ' unquoted, so they must be numeric text.
                    sSQL = sSQL & "   AND D0020 =  " & SYS_POS_NO
                    sSQL = sSQL & "   AND D0025 =  " & SYS_KAISETSU

                    'UPGRADE_WARNING: オブジェクト RS_D_UREG の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    RS_D_UREG = MSTDB.Execute(sSQL)

                    'UPGRADE_WARNING: オブジェクト RS_D_UREG の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    With RS_D_UREG
                        'UPGRADE_WARNING: オブジェクト .EOF の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        If .EOF = False Then

                            'UPGRADE_WARNING: オブジェクト  の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                            If IsDBNull(.Fields("D0160").Value) Then
                                ' A null D0160 counts like a missing row. A non-null value is
                                ' returned as stored and converted to String under Option Strict
                                ' Off, so a numeric 1 becomes "1".
                                D_UREG_GET_SUBPOS = "0"
                            Else
                                'UPGRADE_WARNING: オブジェクト .D0160 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                D_UREG_GET_SUBPOS = .Fields("D0160").Value
                            End If

                        End If

                        ' The recordset closes on both the found and the not-found paths.
                        ' RS_D_UREG is module-level and is reused by D_URE2_GET.
                        .Close()

                    End With

                    '-----------------------------------
                    '登録した日計がある場合
                    '-----------------------------------
                    If D_UREG_GET_SUBPOS = "0" Then
                        'UPGRADE_WARNING: オブジェクト frm91KAKUNIN_TITLE の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        frm91KAKUNIN_TITLE = "警告"
                        'UPGRADE_WARNING: オブジェクト frm91KAKUNIN_MSG1 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        frm91KAKUNIN_MSG1 = "親レジが未開設又は精算済(精算中)のため操作を行う"
                        'UPGRADE_WARNING: オブジェクト frm91KAKUNIN_MSG2 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        frm91KAKUNIN_MSG2 = "ことができません。"
                        'UPGRADE_WARNING: オブジェクト frm91KAKUNIN_MSG3 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        frm91KAKUNIN_MSG3 = ""
                        'UPGRADE_WARNING: オブジェクト SYS_BLACKBACK_FORM の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                        ' The title, the message lines and SYS_BLACKBACK_FORM go through
                        ' module-level variables rather than arguments, and all of them are
                        ' assigned before the form is shown. The message says the operation cannot
                        ' be done because the parent register is not opened, or is settled or
                        ' being settled.
                        Dim objFrm01BACKFORM As New frm01BACKFORM
                        ' ShowDialog is modal, so the function returns "0" only after the user
                        ' closes the form. The caller still receives "0" and decides what to
                        ' refuse.
                        objFrm01BACKFORM.ShowDialog()
                    End If

                Catch ex As Exception
                    ' After an exception the function returns whatever value it held at that
                    ' point, usually "0", and no warning form is shown.
                    ERROR_MESSAGE("", "D_UREG_GET_SUBPOS", ex.Message)
                End Try


            End If

        End If

    End Function

    ''' <summary>
    ''' Loads the D_URE2 row for the given date with D0020 = 1 into the module-level D_URE2
    ''' structure. It returns True only when such a row exists, reads only the first row, and copies
    ''' only D0010, D0020, D0130 and D0140.
    ''' </summary>
    Function D_URE2_GET(ByVal strEDATE As String) As Boolean

        ' False stands for both "no row" and "query failed", so the result alone cannot tell those
        ' two apart.
        D_URE2_GET = False

        Try

            Dim sSQL As String

            sSQL = ""
            sSQL = ""
            sSQL = sSQL & "SELECT * FROM D_URE2"
            sSQL = sSQL & " WHERE D0010 = '" & Replace(strEDATE, "'", "''") & "'"
            ' The position number is fixed at 1 rather than taken from SYS_POS_NO, so every
            ' register reads and writes the same D_URE2 row for a date.
            sSQL = sSQL & "   AND D0020 =  1"

            ' The SQL text is passed to TraceOut with the "*3:" prefix before it runs.
            Call TraceOut("*3:" & sSQL, 0)

            'UPGRADE_WARNING: オブジェクト RS_D_UREG の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            RS_D_UREG = MSTDB.Execute(sSQL)

            'UPGRADE_WARNING: オブジェクト RS_D_UREG の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            With RS_D_UREG

                'UPGRADE_WARNING: オブジェクト RS_D_UREG.EOF の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                If RS_D_UREG.EOF = False Then

                    'UPGRADE_WARNING: オブジェクト  の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    If IsDBNull(.Fields("D0010").Value) Then
                        ' A null key becomes "" and null numeric columns become 0, so each copied
                        ' field gets a defined value even when the column is empty.
                        D_URE2.D0010 = ""
                    Else
                        'UPGRADE_WARNING: オブジェクト .D0010 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        D_URE2.D0010 = .Fields("D0010").Value
                    End If
                    'UPGRADE_WARNING: オブジェクト  の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    If IsDBNull(.Fields("D0020").Value) Then
                        D_URE2.D0020 = 0
                    Else
                        'UPGRADE_WARNING: オブジェクト .D0020 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        D_URE2.D0020 = .Fields("D0020").Value
                    End If

                    'UPGRADE_WARNING: オブジェクト  の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    If IsDBNull(.Fields("D0130").Value) Then
                        D_URE2.D0130 = 0
                    Else
                        'UPGRADE_WARNING: オブジェクト .D0130 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        D_URE2.D0130 = .Fields("D0130").Value
                    End If

                    'UPGRADE_WARNING: オブジェクト  の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    If IsDBNull(.Fields("D0140").Value) Then
                        D_URE2.D0140 = 0
                    Else
                        'UPGRADE_WARNING: オブジェクト .D0140 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        D_URE2.D0140 = .Fields("D0140").Value
                    End If

                    ' This line runs only after all four fields are copied. A conversion error on
                    ' any field goes to the Catch with the result still False, possibly after some
                    ' fields of D_URE2 were already overwritten.
                    D_URE2_GET = True

                End If

                ' Close runs whether or not a row was found, but it is skipped when an exception
                ' occurs earlier in the block.
                .Close()

            End With

        Catch ex As Exception
            ' The result stays False here, which D_URE2_SIIRE_UPD reads the same way as a missing
            ' row.
            ERROR_MESSAGE("", "D_URE2_GET", ex.Message)
        End Try


    End Function

    ''' <summary>
    ''' Sets D0130 of today's D_URE2 row, updating it if it exists and inserting it otherwise. Any
    ''' failure lands in the Catch, including a non-numeric strKUBUN rejected by CInt. The
    ''' function then reports the error and returns False.
    ''' </summary>
    Function D_URE2_SIIRE_UPD(ByVal strKUBUN As String) As Boolean

        D_URE2_SIIRE_UPD = False

        Try

            Dim sSQL As String

            ' D_URE2_GET both picks the branch and overwrites the D_URE2 structure with the stored
            ' row. Because it also returns False when the read fails, a read error sends control
            ' to the INSERT branch.
            If D_URE2_GET(SYS_EDATE) = True Then
                sSQL = ""
                sSQL = sSQL & "UPDATE D_URE2"
                ' CInt rounds halves to the even integer, so "2" gives 2, "2.5" gives 2 and "3.5"
                ' gives 4.
                sSQL = sSQL & "   SET D0130 =  " & CInt(strKUBUN)
                sSQL = sSQL & " WHERE D0010 = '" & Replace(SYS_EDATE, "'", "''") & "'"
                ' Only D0130 changes; D0140 and any other columns of the existing row keep their
                ' values.
                sSQL = sSQL & "   AND D0020 =  1"

                'UPGRADE_WARNING: オブジェクト RS_D_SIRE の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                RS_D_SIRE = MSTDB.Execute(sSQL)
            Else
                ' The structure is filled first and the INSERT is built from it, so after success
                ' D_URE2 matches the new row's key and D0130. For example, strKUBUN "1" inserts
                ' SYS_EDATE, 1, 1.
                D_URE2.D0010 = SYS_EDATE
                D_URE2.D0020 = 1
                D_URE2.D0130 = CInt(strKUBUN)
                sSQL = ""
                ' The INSERT names only D0010, D0020 and D0130. Whatever D_URE2.D0140 holds is not
                ' written, and the other columns take the table's defaults.
                sSQL = sSQL & "INSERT INTO D_URE2"
                sSQL = sSQL & "(D0010"
                sSQL = sSQL & ",D0020"
                sSQL = sSQL & ",D0130"
                sSQL = sSQL & ")"
                sSQL = sSQL & " VALUES "
                sSQL = sSQL & "('" & Replace(D_URE2.D0010, "'", "''") & "'"
                sSQL = sSQL & ", " & D_URE2.D0020
                sSQL = sSQL & ", " & D_URE2.D0130
                sSQL = sSQL & ")"

                MSTDB.Execute(sSQL)
            End If

            ' True means the statement ran without an exception; the number of rows changed is not
            ' checked.
            D_URE2_SIIRE_UPD = True

        Catch ex As Exception
            ERROR_MESSAGE("", "D_URE2_SIIRE_UPD", ex.Message)
        End Try

    End Function


    '/////////////////////////////////////////////////////////////////////////////////
    '関数名 : D_TURI_GET
    '機能   : 釣銭準備金（D_TURI）情報取得処理
    '引数   : 
    '       : 
    '戻り値 : True  - 正常
    '       : False - 異常
    '備考   : 
    '/////////////////////////////////////////////////////////////////////////////////
    Function D_TURI_GET() As Boolean

        ' Reads every D_TURI row, largest D0010 first, into D_TURI_TB starting at index 0. No row
        ' count is kept, and an empty table still returns True with D_TURI_TB left as it was.
        D_TURI_GET = False

        Try

            ' intI is a Short, so its range is bounded by Short.MaxValue.
            Dim intI As Short

            'UPGRADE_WARNING: オブジェクト RS_D_TURI の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            RS_D_TURI = MSTDB.Execute("SELECT * FROM D_TURI ORDER BY D0010 DESC")

            'UPGRADE_WARNING: オブジェクト RS_D_TURI の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            With RS_D_TURI

                ' intI is the next free slot, so rows fill D_TURI_TB in query order; keys 30, 20
                ' and 10 land at indexes 0, 1 and 2. If the table has more rows than D_TURI_TB
                ' holds, the index error goes to the Catch, and the function returns False with
                ' the earlier slots already filled.
                intI = 0
                'UPGRADE_WARNING: オブジェクト RS_D_TURI.EOF の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                Do Until .EOF

                    'UPGRADE_WARNING: オブジェクト  の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    If IsDBNull(.Fields("D0010").Value) Then
                        ' A null key becomes 0, and D_TURI_UPD later uses that 0 as its WHERE
                        ' value.
                        D_TURI_TB(intI).D0010 = 0
                    Else
                        'UPGRADE_WARNING: オブジェクト .D0010 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        D_TURI_TB(intI).D0010 = .Fields("D0010").Value
                    End If

                    ' Position 2 reads columns D0040 and D0050, other positions read D0020 and
                    ' D0030. Both are stored in the D0020 and D0030 slots of D_TURI_TB, so the
                    ' buffer has one layout for every position, and D_TURI_UPD reverses the same
                    ' mapping when writing.
                    If SYS_POS_NO = 2 Then
                        'UPGRADE_WARNING: オブジェクト  の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        If IsDBNull(.Fields("D0040").Value) Then
                            D_TURI_TB(intI).D0020 = 0
                        Else
                            'UPGRADE_WARNING: オブジェクト .D0040 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                            D_TURI_TB(intI).D0020 = .Fields("D0040").Value
                        End If
                        'UPGRADE_WARNING: オブジェクト  の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        If IsDBNull(.Fields("D0050").Value) Then
                            D_TURI_TB(intI).D0030 = 0
                        Else
                            'UPGRADE_WARNING: オブジェクト .D0050 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                            D_TURI_TB(intI).D0030 = .Fields("D0050").Value
                        End If
                    Else
                        'UPGRADE_WARNING: オブジェクト  の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        If IsDBNull(.Fields("D0020").Value) Then
                            D_TURI_TB(intI).D0020 = 0
                        Else
                            'UPGRADE_WARNING: オブジェクト .D0020 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                            D_TURI_TB(intI).D0020 = .Fields("D0020").Value
                        End If
                        'UPGRADE_WARNING: オブジェクト  の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        If IsDBNull(.Fields("D0030").Value) Then
                            D_TURI_TB(intI).D0030 = 0
                        Else
                            'UPGRADE_WARNING: オブジェクト .D0030 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                            D_TURI_TB(intI).D0030 = .Fields("D0030").Value
                        End If
                    End If

                    ' The slot advances only after both value fields are copied. MoveNext past the
                    ' last row sets EOF, which ends the loop.
                    intI = intI + 1

                    .MoveNext()

                Loop

                ' The recordset closes only on the normal path; an exception inside the loop skips
                ' this line.
                .Close()

            End With

            D_TURI_GET = True

        Catch ex As Exception
            ' The result stays False, while D_TURI_TB may already hold the rows read before the
            ' failure.
            ERROR_MESSAGE("", "D_TURI_GET", ex.Message)
        End Try

    End Function

    '/////////////////////////////////////////////////////////////////////////////////
    '関数名 : D_TURI_UPD
    '機能   : 釣銭準備金(D_TURI) 更新処理
    '引数   : 
    '       : 
    '戻り値 : True  - 正常
    '       : False - 異常
    '備考   : 
    '/////////////////////////////////////////////////////////////////////////////////
    Function D_TURI_UPD() As Boolean

        ' Writes D_TURI_TB(0) through D_TURI_TB(9) back with one UPDATE per entry keyed by its
        ' D0010, so those entries should be filled by D_TURI_GET first. An entry whose D0010
        ' matches no row changes nothing and raises no error.
        D_TURI_UPD = False

        Try

            Dim strSQL As String
            Dim intI As Short

            ' The count of ten is fixed and does not depend on how many rows D_TURI_GET read. With
            ' fewer rows, the later entries are sent with whatever values they already held.
            For intI = 0 To 9
                strSQL = ""
                strSQL = strSQL & "UPDATE D_TURI"
                ' This mirrors D_TURI_GET. For position 2 the buffer's D0020 and D0030 go to
                ' columns D0040 and D0050, and for every other position they go to D0020 and
                ' D0030, so the two cases keep separate values in the same row.
                If SYS_POS_NO = 2 Then
                    strSQL = strSQL & "   SET D0040 = " & D_TURI_TB(intI).D0020
                    strSQL = strSQL & "     , D0050 = " & D_TURI_TB(intI).D0030
                Else
                    strSQL = strSQL & "   SET D0020 = " & D_TURI_TB(intI).D0020
                    strSQL = strSQL & "     , D0030 = " & D_TURI_TB(intI).D0030
                End If
                ' Values are joined as unquoted numbers. An entry with D0010 = 100, D0020 = 5 and
                ' D0030 = 3 on a position other than 2 produces UPDATE D_TURI SET D0020 = 5, D0030
                ' = 3 WHERE D0010 = 100.
                strSQL = strSQL & " WHERE D0010 = " & D_TURI_TB(intI).D0010

                'UPGRADE_WARNING: オブジェクト strSQL の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                MSTDB.Execute(strSQL)

                D_TURI_UPD = True
            Next intI

        Catch ex As Exception
            ERROR_MESSAGE("", "D_TURI_UPD", ex.Message)
            ' The message is also kept in MSTDB_EX_MSG, behind a bracketed label naming the D_TURI
            ' update.
            MSTDB_EX_MSG = "[釣銭準備金(D_TURI)更新]" & ex.Message
        End Try

    End Function

    '/////////////////////////////////////////////////////////////////////////////////
    '関数名 : D_KSYU_GETALL
    '機能   : 必要金種(D_KSYU) 全取得処理
    '引数   : 
    '       : 
    '戻り値 : True  - 正常
    '       : False - 異常
    '備考   : 
    '/////////////////////////////////////////////////////////////////////////////////
    Function D_KSYU_GETALL(ByVal intKUBUN As Integer) As Boolean

        ' Loads the D_KSYU rows whose D0010 equals intKUBUN into D_KSYU_TB from index 0 and stores
        ' the number loaded in D_KSYU_CNT. If no row matches, it returns True with a count of 0.
        D_KSYU_GETALL = False

        Try

            Dim intI As Short

            'UPGRADE_WARNING: オブジェクト RS_D_KSYU の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            RS_D_KSYU = MSTDB.Execute("SELECT * FROM D_KSYU WHERE D0010 = " & CStr(intKUBUN) & " ORDER BY D0020")

            'UPGRADE_WARNING: オブジェクト RS_D_KSYU の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            With RS_D_KSYU

                ' Rows are stored in ascending D0020 order; rows with D0020 of 3, 1 and 2 land at
                ' indexes 0, 1 and 2 as 1, 2 and 3.
                intI = 0
                'UPGRADE_WARNING: オブジェクト RS_D_KSYU.EOF の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                Do Until .EOF

                    'UPGRADE_WARNING: オブジェクト  の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    If IsDBNull(.Fields("D0010").Value) Then
                        D_KSYU_TB(intI).D0010 = 0
                    Else
                        'UPGRADE_WARNING: オブジェクト .D0010 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        D_KSYU_TB(intI).D0010 = .Fields("D0010").Value
                    End If

                    'UPGRADE_WARNING: オブジェクト  の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    If IsDBNull(.Fields("D0020").Value) Then
                        D_KSYU_TB(intI).D0020 = 0
                    Else
                        'UPGRADE_WARNING: オブジェクト .D0020 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        D_KSYU_TB(intI).D0020 = .Fields("D0020").Value
                    End If

                    'UPGRADE_WARNING: オブジェクト  の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    If IsDBNull(.Fields("D0030").Value) Then
                        ' D0030 is the only text column and becomes "" when null. D0100 to D0190
                        ' become 0 when null and otherwise go through CShort, so each must fit in
                        ' -32768 to 32767. A larger value throws and ends the load in the Catch.
                        D_KSYU_TB(intI).D0030 = ""
                    Else
                        'UPGRADE_WARNING: オブジェクト .D0030 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        D_KSYU_TB(intI).D0030 = .Fields("D0030").Value
                    End If

                    'UPGRADE_WARNING: オブジェクト  の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    If IsDBNull(.Fields("D0100").Value) Then
                        'UPGRADE_WARNING: オブジェクト D_KSYU_TB().D0100 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        D_KSYU_TB(intI).D0100 = 0
                    Else
                        'UPGRADE_WARNING: オブジェクト .D0100 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        'UPGRADE_WARNING: オブジェクト D_KSYU_TB().D0100 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        D_KSYU_TB(intI).D0100 = CShort(.Fields("D0100").Value)
                    End If
                    'UPGRADE_WARNING: オブジェクト  の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    If IsDBNull(.Fields("D0110").Value) Then
                        'UPGRADE_WARNING: オブジェクト D_KSYU_TB().D0110 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        D_KSYU_TB(intI).D0110 = 0
                    Else
                        'UPGRADE_WARNING: オブジェクト .D0110 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        'UPGRADE_WARNING: オブジェクト D_KSYU_TB().D0110 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        D_KSYU_TB(intI).D0110 = CShort(.Fields("D0110").Value)
                    End If
                    'UPGRADE_WARNING: オブジェクト  の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    If IsDBNull(.Fields("D0120").Value) Then
                        'UPGRADE_WARNING: オブジェクト D_KSYU_TB().D0120 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        D_KSYU_TB(intI).D0120 = 0
                    Else
                        'UPGRADE_WARNING: オブジェクト .D0120 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        'UPGRADE_WARNING: オブジェクト D_KSYU_TB().D0120 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        D_KSYU_TB(intI).D0120 = CShort(.Fields("D0120").Value)
                    End If
                    'UPGRADE_WARNING: オブジェクト  の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    If IsDBNull(.Fields("D0130").Value) Then
                        'UPGRADE_WARNING: オブジェクト D_KSYU_TB().D0130 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        D_KSYU_TB(intI).D0130 = 0
                    Else
                        'UPGRADE_WARNING: オブジェクト .D0130 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        'UPGRADE_WARNING: オブジェクト D_KSYU_TB().D0130 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        D_KSYU_TB(intI).D0130 = CShort(.Fields("D0130").Value)
                    End If
                    'UPGRADE_WARNING: オブジェクト  の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    If IsDBNull(.Fields("D0140").Value) Then
                        'UPGRADE_WARNING: オブジェクト D_KSYU_TB().D0140 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        D_KSYU_TB(intI).D0140 = 0
                    Else
                        'UPGRADE_WARNING: オブジェクト .D0140 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        'UPGRADE_WARNING: オブジェクト D_KSYU_TB().D0140 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        D_KSYU_TB(intI).D0140 = CShort(.Fields("D0140").Value)
                    End If
                    'UPGRADE_WARNING: オブジェクト  の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    If IsDBNull(.Fields("D0150").Value) Then
                        'UPGRADE_WARNING: オブジェクト D_KSYU_TB().D0150 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        D_KSYU_TB(intI).D0150 = 0
                    Else
                        'UPGRADE_WARNING: オブジェクト .D0150 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        'UPGRADE_WARNING: オブジェクト D_KSYU_TB().D0150 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        D_KSYU_TB(intI).D0150 = CShort(.Fields("D0150").Value)
                    End If
                    'UPGRADE_WARNING: オブジェクト  の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    If IsDBNull(.Fields("D0160").Value) Then
                        'UPGRADE_WARNING: オブジェクト D_KSYU_TB().D0160 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        D_KSYU_TB(intI).D0160 = 0
                    Else
                        'UPGRADE_WARNING: オブジェクト .D0160 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        'UPGRADE_WARNING: オブジェクト D_KSYU_TB().D0160 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        D_KSYU_TB(intI).D0160 = CShort(.Fields("D0160").Value)
                    End If
                    'UPGRADE_WARNING: オブジェクト  の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    If IsDBNull(.Fields("D0170").Value) Then
                        'UPGRADE_WARNING: オブジェクト D_KSYU_TB().D0170 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        D_KSYU_TB(intI).D0170 = 0
                    Else
                        'UPGRADE_WARNING: オブジェクト .D0170 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        'UPGRADE_WARNING: オブジェクト D_KSYU_TB().D0170 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        D_KSYU_TB(intI).D0170 = CShort(.Fields("D0170").Value)
                    End If
                    'UPGRADE_WARNING: オブジェクト  の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    If IsDBNull(.Fields("D0180").Value) Then
                        'UPGRADE_WARNING: オブジェクト D_KSYU_TB().D0180 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        D_KSYU_TB(intI).D0180 = 0
                    Else
                        'UPGRADE_WARNING: オブジェクト .D0180 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        'UPGRADE_WARNING: オブジェクト D_KSYU_TB().D0180 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        D_KSYU_TB(intI).D0180 = CShort(.Fields("D0180").Value)
                    End If
                    'UPGRADE_WARNING: オブジェクト  の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    If IsDBNull(.Fields("D0190").Value) Then
                        'UPGRADE_WARNING: オブジェクト D_KSYU_TB().D0190 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        D_KSYU_TB(intI).D0190 = 0
                    Else
                        'UPGRADE_WARNING: オブジェクト .D0190 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        'UPGRADE_WARNING: オブジェクト D_KSYU_TB().D0190 の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        D_KSYU_TB(intI).D0190 = CShort(.Fields("D0190").Value)
                    End If

                    ' The slot advances once per row, so when the loop ends intI equals the number
                    ' of rows read.
                    intI = intI + 1

                    .MoveNext()

                Loop

                ' The recordset closes only when the loop finishes; an exception skips this line.
                .Close()

                ' D_KSYU_CNT is set only after the whole loop succeeds. An exception leaves it at
                ' its earlier value, while D_KSYU_TB may already be partly overwritten, and
                ' entries past the new count keep data from earlier loads.
                D_KSYU_CNT = intI

            End With

            D_KSYU_GETALL = True

        Catch ex As Exception
            ' Unlike the other functions here, this one passes the module name to ERROR_MESSAGE.
            ERROR_MESSAGE("mod72MPOSDAT", "D_KSYU_GETALL", ex.Message)
        End Try

    End Function

    '/////////////////////////////////////////////////////////////////////////////////
    '関数名 : D_KSYU_UPD
    '機能   : 必要金種(D_KSYU) 更新処理
    '引数   : 
    '       : 
    '戻り値 : True  - 正常
    '       : False - 異常
    '備考   : 
    '/////////////////////////////////////////////////////////////////////////////////
    Function D_KSYU_UPD() As Boolean

        ' Writes the single module-level record D_KSYU, not an entry of D_KSYU_TB, to the row
        ' chosen by its D0010 and D0020, so the caller must copy the wanted values into D_KSYU
        ' first. True means the statement ran, not that a row matched.
        D_KSYU_UPD = False

        Try

            Dim strSQL As String

            strSQL = ""
            strSQL = strSQL & "UPDATE D_KSYU"
            ' D0030 is the only quoted value, and single quotes inside it are doubled; a value A'B
            ' is sent as 'A''B'.
            strSQL = strSQL & "   SET D0030 = '" & Replace(D_KSYU.D0030, "'", "''") & "'"
            ' D0100 through D0190 are joined as plain numbers, so all ten columns are overwritten
            ' together from D_KSYU in one statement.
            strSQL = strSQL & "     , D0100 = " & D_KSYU.D0100
            strSQL = strSQL & "     , D0110 = " & D_KSYU.D0110
            strSQL = strSQL & "     , D0120 = " & D_KSYU.D0120
            strSQL = strSQL & "     , D0130 = " & D_KSYU.D0130
            strSQL = strSQL & "     , D0140 = " & D_KSYU.D0140
            strSQL = strSQL & "     , D0150 = " & D_KSYU.D0150
            strSQL = strSQL & "     , D0160 = " & D_KSYU.D0160
            strSQL = strSQL & "     , D0170 = " & D_KSYU.D0170
            strSQL = strSQL & "     , D0180 = " & D_KSYU.D0180
            strSQL = strSQL & "     , D0190 = " & D_KSYU.D0190
            ' D0010 and D0020 together pick one row, matching the filter and sort keys that
            ' D_KSYU_GETALL uses.
            strSQL = strSQL & " WHERE D0010 = " & D_KSYU.D0010
            strSQL = strSQL & "   AND D0020 = " & D_KSYU.D0020

            'UPGRADE_WARNING: オブジェクト strSQL の既定プロパティを解決できませんでした。詳細については、次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            MSTDB.Execute(strSQL)

            D_KSYU_UPD = True

        Catch ex As Exception
            ERROR_MESSAGE("", "D_KSYU_UPD", ex.Message)
            ' As in D_TURI_UPD, the message is also kept in MSTDB_EX_MSG, behind a bracketed label
            ' naming the D_KSYU update.
            MSTDB_EX_MSG = "[釣銭パターン(D_KSYU)更新]" & ex.Message
        End Try

    End Function
End Module
