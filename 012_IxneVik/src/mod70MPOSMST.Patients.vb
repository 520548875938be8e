' Reads one DM_KNJA row into the shared DM_KNJA record and writes chosen columns of that record
' back. DM_KNJA_GET looks the row up by the numeric D0010 key and DM_KNJA_GET_POINT looks it up by
' the D0160 text. Both replace NULLs with defaults and return True only when a row was found. The
' three update functions build UPDATE statements from whatever DM_KNJA currently holds and target
' the row whose D0010 equals DM_KNJA.D0010, so the record must be loaded or set first. All of them
' share the module-level RS_DM_KNJA recordset and MSTDB connection, report exceptions through
' ERROR_MESSAGE and return False.
Option Strict Off
Option Explicit On

Imports ADODB

Partial Module mod70MPOSMST

#Region "動的更新マスタ情報 key項目 D0010"
    ''' <summary>
    ''' Loads the row whose D0010 equals strKANJA into DM_KNJA and returns True if a row was found.
    ''' KANAMODE only changes how D0021 is handled. When KANAMODE is empty, D0021 is appended to
    ''' D0020 after a space and DM_KNJA.D0021 is left untouched. For example, D0020 "A" and D0021
    ''' "B" give D0020 "A B". When KANAMODE is anything else, the two are kept in separate fields.
    ''' </summary>
    Public Function DM_KNJA_GET(ByVal strKANJA As String, Optional ByVal KANAMODE As String = "") As Boolean

        Dim SQL As String

        ' Stays False unless every field below is copied. A failure partway through the copy still
        ' returns False, but the fields already assigned keep their new values.
        DM_KNJA_GET = False
        Try
            SQL = ""
            ' CLng turns the key into a bare number literal, so "0042" queries D0010 = 42. Text
            ' that is not numeric throws here and is reported by the Catch block with a False
            ' result.
            SQL = SQL & "SELECT * FROM DM_KNJA WHERE D0010 = " & CLng(strKANJA)
            RS_DM_KNJA = MSTDB.Execute(SQL)
            With RS_DM_KNJA
                ' Only the first returned row is read. When nothing matches, DM_KNJA is not
                ' cleared and keeps whatever an earlier call left in it, so callers must check the
                ' return value before using the record.
                If Not .EOF Then
                    If IsDBNull(.Fields("D0010").Value) Then
                        DM_KNJA.D0010 = 0
                    Else
                        DM_KNJA.D0010 = .Fields("D0010").Value
                    End If
                    If IsDBNull(.Fields("D0020").Value) Then
                        DM_KNJA.D0020 = ""
                    Else
                        DM_KNJA.D0020 = .Fields("D0020").Value
                    End If
                    ' The default mode folds D0021 into the D0020 display text, while a non-empty
                    ' KANAMODE fills D0021 on its own.
                    If KANAMODE = "" Then
                        If IsDBNull(.Fields("D0021").Value) Then
                            ' Appending an empty string leaves D0020 unchanged, so a NULL D0021
                            ' adds no trailing space.
                            DM_KNJA.D0020 &= ""
                        Else
                            DM_KNJA.D0020 &= " " & .Fields("D0021").Value
                        End If
                    Else
                        If IsDBNull(.Fields("D0021").Value) Then
                            DM_KNJA.D0021 = ""
                        Else
                            DM_KNJA.D0021 = .Fields("D0021").Value
                        End If
                    End If
                    If IsDBNull(.Fields("D0030").Value) Then
                        DM_KNJA.D0030 = ""
                    Else
                        DM_KNJA.D0030 = .Fields("D0030").Value
                    End If
                    If IsDBNull(.Fields("D0040").Value) Then
                        DM_KNJA.D0040 = ""
                    Else
                        DM_KNJA.D0040 = .Fields("D0040").Value
                    End If
                    If IsDBNull(.Fields("D0050").Value) Then
                        DM_KNJA.D0050 = ""
                    Else
                        DM_KNJA.D0050 = .Fields("D0050").Value
                    End If

                    If IsDBNull(.Fields("D0060").Value) Then
                        DM_KNJA.D0060 = ""
                    Else
                        DM_KNJA.D0060 = .Fields("D0060").Value
                    End If
                    If IsDBNull(.Fields("D0061").Value) Then
                        DM_KNJA.D0061 = ""
                    Else
                        DM_KNJA.D0061 = .Fields("D0061").Value
                    End If

                    If IsDBNull(.Fields("D0070").Value) Then
                        DM_KNJA.D0070 = ""
                    Else
                        DM_KNJA.D0070 = .Fields("D0070").Value
                    End If
                    If IsDBNull(.Fields("D0080").Value) Then
                        DM_KNJA.D0080 = ""
                    Else
                        DM_KNJA.D0080 = .Fields("D0080").Value
                    End If
                    If IsDBNull(.Fields("D0085").Value) Then
                        DM_KNJA.D0085 = ""
                    Else
                        DM_KNJA.D0085 = .Fields("D0085").Value
                    End If
                    If IsDBNull(.Fields("D0100").Value) Then
                        DM_KNJA.D0100 = ""
                    Else
                        ' D0100 is passed through CInt before becoming text, so a stored numeric
                        ' value becomes whole-number text such as "3". A value outside the Int32
                        ' range throws and ends the copy at this point.
                        DM_KNJA.D0100 = CStr(CInt(.Fields("D0100").Value))
                    End If
                    If IsDBNull(.Fields("D0120").Value) Then
                        DM_KNJA.D0120 = 0
                    Else
                        DM_KNJA.D0120 = .Fields("D0120").Value
                    End If
                    If IsDBNull(.Fields("D0130").Value) Then
                        DM_KNJA.D0130 = 0
                    Else
                        DM_KNJA.D0130 = .Fields("D0130").Value
                    End If
                    If IsDBNull(.Fields("D0140").Value) Then
                        DM_KNJA.D0140 = ""
                    Else
                        DM_KNJA.D0140 = .Fields("D0140").Value
                    End If
                    If IsDBNull(.Fields("D0150").Value) Then
                        DM_KNJA.D0150 = ""
                    Else
                        DM_KNJA.D0150 = .Fields("D0150").Value
                    End If
                    If IsDBNull(.Fields("D0160").Value) Then
                        DM_KNJA.D0160 = ""
                    Else
                        DM_KNJA.D0160 = .Fields("D0160").Value
                    End If
                    If IsDBNull(.Fields("D0170").Value) Then
                        ' Unlike the other text columns, a NULL D0170 becomes the text "0" rather
                        ' than an empty string.
                        DM_KNJA.D0170 = "0"
                    Else
                        DM_KNJA.D0170 = .Fields("D0170").Value
                    End If
                    If IsDBNull(.Fields("D0180").Value) Then
                        DM_KNJA.D0180 = ""
                    Else
                        DM_KNJA.D0180 = .Fields("D0180").Value
                    End If
                    If IsDBNull(.Fields("D0190").Value) Then
                        DM_KNJA.D0190 = ""
                    Else
                        DM_KNJA.D0190 = .Fields("D0190").Value
                    End If

                    If IsDBNull(.Fields("D0200").Value) Then
                        DM_KNJA.D0200 = ""
                    Else
                        DM_KNJA.D0200 = .Fields("D0200").Value
                    End If
                    If IsDBNull(.Fields("D0210").Value) Then
                        DM_KNJA.D0210 = ""
                    Else
                        DM_KNJA.D0210 = .Fields("D0210").Value
                    End If
                    If IsDBNull(.Fields("D0220").Value) Then
                        DM_KNJA.D0220 = ""
                    Else
                        DM_KNJA.D0220 = .Fields("D0220").Value
                    End If
                    If IsDBNull(.Fields("D0230").Value) Then
                        DM_KNJA.D0230 = ""
                    Else
                        DM_KNJA.D0230 = .Fields("D0230").Value
                    End If
                    If IsDBNull(.Fields("D0240").Value) Then
                        DM_KNJA.D0240 = ""
                    Else
                        DM_KNJA.D0240 = .Fields("D0240").Value
                    End If
                    If IsDBNull(.Fields("D0250").Value) Then
                        DM_KNJA.D0250 = ""
                    Else
                        DM_KNJA.D0250 = .Fields("D0250").Value
                    End If
                    If IsDBNull(.Fields("D0260").Value) Then
                        DM_KNJA.D0260 = ""
                    Else
                        DM_KNJA.D0260 = .Fields("D0260").Value
                    End If
                    If IsDBNull(.Fields("D0270").Value) Then
                        ' A NULL D0270 is replaced with a fixed far-future date string instead of
                        ' an empty string.
                        DM_KNJA.D0270 = "2999/12/31"
                    Else
                        DM_KNJA.D0270 = .Fields("D0270").Value
                    End If
                    If IsDBNull(.Fields("D0280").Value) Then
                        DM_KNJA.D0280 = 0
                    Else
                        DM_KNJA.D0280 = .Fields("D0280").Value
                    End If
                    If IsDBNull(.Fields("D0290").Value) Then
                        DM_KNJA.D0290 = ""
                    Else
                        DM_KNJA.D0290 = .Fields("D0290").Value
                    End If
                    If IsDBNull(.Fields("D0300").Value) Then
                        DM_KNJA.D0300 = ""
                    Else
                        DM_KNJA.D0300 = .Fields("D0300").Value
                    End If
                    If IsDBNull(.Fields("D0310").Value) Then
                        DM_KNJA.D0310 = ""
                    Else
                        DM_KNJA.D0310 = .Fields("D0310").Value
                    End If
                    If IsDBNull(.Fields("D0320").Value) Then
                        DM_KNJA.D0320 = ""
                    Else
                        DM_KNJA.D0320 = .Fields("D0320").Value
                    End If
                    If IsDBNull(.Fields("D0330").Value) Then
                        DM_KNJA.D0330 = ""
                    Else
                        DM_KNJA.D0330 = .Fields("D0330").Value
                    End If
                    If IsDBNull(.Fields("D0340").Value) Then
                        DM_KNJA.D0340 = ""
                    Else
                        DM_KNJA.D0340 = .Fields("D0340").Value
                    End If
                    If IsDBNull(.Fields("D0350").Value) Then
                        DM_KNJA.D0350 = ""
                    Else
                        DM_KNJA.D0350 = .Fields("D0350").Value
                    End If

                    ' Success is flagged only after the last column has been copied without an
                    ' exception.
                    DM_KNJA_GET = True
                End If
                ' The recordset is closed in the success path whether or not a row was found.
                .Close()
            End With
            RS_DM_KNJA = Nothing
        Catch ex As Exception
            ERROR_MESSAGE("", "DM_KNJA_GET", ex.Message)
            ' In the error path, the recordset is closed only if it was actually opened, because
            ' the failure may have happened before or after Execute.
            If RS_DM_KNJA IsNot Nothing AndAlso RS_DM_KNJA.State = ObjectStateEnum.adStateOpen Then
                RS_DM_KNJA.Close()
            End If
            RS_DM_KNJA = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Loads the row whose D0160 equals strCARDID, copying a smaller set of columns than
    ''' DM_KNJA_GET. D0020 and D0021 are always kept separate here. Columns such as D0050, D0070 and
    ''' D0170 onward are not touched and keep values from any earlier load.
    ''' </summary>
    Public Function DM_KNJA_GET_POINT(ByVal strCARDID As String) As Boolean

        Dim SQL As String

        DM_KNJA_GET_POINT = False
        Try
            SQL = ""
            ' Single quotes in the lookup text are doubled so it stays one SQL literal; for
            ' example, O'B becomes 'O''B'. If several rows share the value, only the first is
            ' used.
            SQL = SQL & "SELECT * FROM DM_KNJA WHERE D0160 = '" & Replace(strCARDID, "'", "''") & "'"
            RS_DM_KNJA = MSTDB.Execute(SQL)
            With RS_DM_KNJA
                If Not .EOF Then
                    If IsDBNull(.Fields("D0010").Value) Then
                        DM_KNJA.D0010 = 0
                    Else
                        DM_KNJA.D0010 = .Fields("D0010").Value
                    End If
                    If IsDBNull(.Fields("D0020").Value) Then
                        DM_KNJA.D0020 = ""
                    Else
                        DM_KNJA.D0020 = .Fields("D0020").Value
                    End If
                    If IsDBNull(.Fields("D0021").Value) Then
                        DM_KNJA.D0021 = ""
                    Else
                        DM_KNJA.D0021 = .Fields("D0021").Value
                    End If
                    If IsDBNull(.Fields("D0030").Value) Then
                        DM_KNJA.D0030 = ""
                    Else
                        DM_KNJA.D0030 = .Fields("D0030").Value
                    End If
                    If IsDBNull(.Fields("D0040").Value) Then
                        DM_KNJA.D0040 = ""
                    Else
                        DM_KNJA.D0040 = .Fields("D0040").Value
                    End If
                    If IsDBNull(.Fields("D0060").Value) Then
                        DM_KNJA.D0060 = ""
                    Else
                        DM_KNJA.D0060 = .Fields("D0060").Value
                    End If
                    If IsDBNull(.Fields("D0061").Value) Then
                        DM_KNJA.D0061 = ""
                    Else
                        DM_KNJA.D0061 = .Fields("D0061").Value
                    End If
                    If IsDBNull(.Fields("D0120").Value) Then
                        DM_KNJA.D0120 = 0
                    Else
                        DM_KNJA.D0120 = .Fields("D0120").Value
                    End If
                    If IsDBNull(.Fields("D0130").Value) Then
                        DM_KNJA.D0130 = 0
                    Else
                        DM_KNJA.D0130 = .Fields("D0130").Value
                    End If
                    If IsDBNull(.Fields("D0140").Value) Then
                        DM_KNJA.D0140 = ""
                    Else
                        DM_KNJA.D0140 = .Fields("D0140").Value
                    End If
                    If IsDBNull(.Fields("D0150").Value) Then
                        DM_KNJA.D0150 = ""
                    Else
                        DM_KNJA.D0150 = .Fields("D0150").Value
                    End If
                    If IsDBNull(.Fields("D0160").Value) Then
                        DM_KNJA.D0160 = ""
                    Else
                        DM_KNJA.D0160 = .Fields("D0160").Value
                    End If
                    ' True is set only after the whole subset has been copied.
                    DM_KNJA_GET_POINT = True
                End If
                .Close()
            End With
            RS_DM_KNJA = Nothing
        Catch ex As Exception
            ERROR_MESSAGE("", "DM_KNJA_GET_POINT", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Writes the record's D0130, D0140 and D0150 to the row keyed by DM_KNJA.D0010. A True result
    ''' means the statement ran without an exception, not that a row was changed. If the key matches
    ''' nothing, the UPDATE simply affects no rows.
    ''' </summary>
    Public Function DM_KNJA_POINT_UPD() As Boolean
        Dim SQL As String

        DM_KNJA_POINT_UPD = False
        Try
            SQL = ""
            SQL = SQL & "UPDATE DM_KNJA"
            ' Numeric members are concatenated without quotes, while the text members that follow
            ' are quoted with their single quotes doubled.
            SQL = SQL & "   SET D0130 =  " & DM_KNJA.D0130
            SQL = SQL & "     , D0140 = '" & Replace(DM_KNJA.D0140, "'", "''") & "'"
            SQL = SQL & "     , D0150 = '" & Replace(DM_KNJA.D0150, "'", "''") & "'"
            ' The target row comes from the record's own D0010, so a load through DM_KNJA_GET or
            ' DM_KNJA_GET_POINT, or an explicit assignment, must come before this call.
            SQL = SQL & " WHERE D0010 =  " & DM_KNJA.D0010
            MSTDB.Execute(SQL)

            ' Reached only if Execute raised no exception.
            DM_KNJA_POINT_UPD = True
        Catch ex As Exception
            ERROR_MESSAGE("", "DM_KNJA_POINT_UPD", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Writes the record's D0120 and D0270 back to the row keyed by DM_KNJA.D0010, returning True
    ''' when the statement runs without an exception.
    ''' </summary>
    Public Function DM_KNJA_SISETSU_UPD() As Boolean
        Dim SQL As String

        DM_KNJA_SISETSU_UPD = False
        Try
            SQL = ""
            SQL = SQL & "UPDATE DM_KNJA"
            SQL = SQL & "   SET D0120 =  " & DM_KNJA.D0120
            ' D0270 is sent as quoted text. After a load it holds either the stored value or the
            ' far-future default.
            SQL = SQL & "     , D0270 = '" & Replace(DM_KNJA.D0270, "'", "''") & "'"
            SQL = SQL & " WHERE D0010 =  " & DM_KNJA.D0010
            MSTDB.Execute(SQL)

            DM_KNJA_SISETSU_UPD = True
        Catch ex As Exception
            ERROR_MESSAGE("", "DM_KNJA_SISETSU_UPD", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Writes D0120, the text columns D0170 through D0210, and the numeric D0280 back to the row
    ''' keyed by DM_KNJA.D0010. Every listed column is overwritten with the record's current value,
    ''' including defaults substituted for NULLs during the load.
    ''' </summary>
    Public Function DM_KNJA_UPD2() As Boolean
        Dim SQL As String

        DM_KNJA_UPD2 = False
        Try
            SQL = ""
            SQL = SQL & "UPDATE DM_KNJA"
            SQL = SQL & "   SET D0120 =  " & DM_KNJA.D0120
            ' D0170 holds "0" instead of NULL if it was NULL when loaded through DM_KNJA_GET, so
            ' that value is what gets written back.
            SQL = SQL & "     , D0170 = '" & Replace(DM_KNJA.D0170, "'", "''") & "'"
            SQL = SQL & "     , D0180 = '" & Replace(DM_KNJA.D0180, "'", "''") & "'"
            SQL = SQL & "     , D0190 = '" & Replace(DM_KNJA.D0190, "'", "''") & "'"
            SQL = SQL & "     , D0200 = '" & Replace(DM_KNJA.D0200, "'", "''") & "'"
            SQL = SQL & "     , D0210 = '" & Replace(DM_KNJA.D0210, "'", "''") & "'"
            ' D0280 is numeric and inserted without quotes. After a load where it was NULL, it is
            ' written as 0.
            SQL = SQL & "     , D0280 =  " & DM_KNJA.D0280
            SQL = SQL & " WHERE D0010 =  " & DM_KNJA.D0010
            MSTDB.Execute(SQL)

            ' True only confirms that the statement executed; it does not confirm that any row
            ' matched the key.
            DM_KNJA_UPD2 = True
        Catch ex As Exception
            ERROR_MESSAGE("", "DM_KNJA_UPD2", ex.Message)
        End Try
    End Function
#End Region

End Module
