' Loads the detail rows of D_UMEI for one number into the shared URIAGE_MEISAI array and sets
' URIAGE_MEISAI_CNT to how many were loaded, returning True on success. When strEDATE is empty the
' rows are filtered by SYS_EDATE and strRESNO only. Otherwise they are filtered by strEDATE,
' strPOSNO and strRESNO. Each row, taken in D0040 order, is copied field by field and then given a
' name through DM_KNJA_GET and a UKENO value from DM_RZPT. The connection MSTDB must be open
' beforehand, and the recordsets RS_D_UMEI and RS_DM_RZPT are module-level state that this
' function reuses.
Partial Module mod72MPOSDAT
    Public Function D_UMEI_GET(ByVal strRESNO As String, ByVal strEDATE As String, ByVal strPOSNO As String) As Boolean
        Dim strSQL As String
        Dim cmdSQL As ADODB.Command
        Dim Index As Int16

        ' The result stays False unless every row is copied, so any exception caught below makes
        ' the function return False.
        D_UMEI_GET = False

        Try

            ' With an empty strEDATE, strPOSNO is ignored and D0020 is not filtered. For example,
            ' strRESNO "5" gives D0010 = SYS_EDATE AND D0030 = 5 across all values of D0020.
            If strEDATE = "" Then
                strSQL = ""
                strSQL = strSQL & "SELECT * FROM D_UMEI"
                strSQL = strSQL & " WHERE D0010 = ?"
                strSQL = strSQL & " AND D0030 = ?"
                strSQL = strSQL & " ORDER BY D0040"
                cmdSQL = New ADODB.Command
                cmdSQL.ActiveConnection = MSTDB
                cmdSQL.CommandText = strSQL
                ' ADO binds "?" markers by position, so parameters must be appended in the order
                ' the markers appear in the SQL: date first, then the number. strRESNO is a String
                ' sent as adInteger, so a non-numeric value fails when executed and ends in the
                ' Catch.
                cmdSQL.Parameters.Append(cmdSQL.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, SYS_EDATE))
                cmdSQL.Parameters.Append(cmdSQL.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, strRESNO))
                RS_D_UMEI = cmdSQL.Execute()
            Else
                strSQL = ""
                strSQL = strSQL & "SELECT * FROM D_UMEI"
                strSQL = strSQL & " WHERE D0010 = ?"
                strSQL = strSQL & " AND D0020 = ?"
                strSQL = strSQL & " AND D0030 = ?"
                strSQL = strSQL & " ORDER BY D0040"
                cmdSQL = New ADODB.Command
                cmdSQL.ActiveConnection = MSTDB
                cmdSQL.CommandText = strSQL
                ' Three markers, so three parameters in the order D0010, D0020, D0030.
                cmdSQL.Parameters.Append(cmdSQL.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, strEDATE))
                cmdSQL.Parameters.Append(cmdSQL.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, strPOSNO))
                cmdSQL.Parameters.Append(cmdSQL.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, strRESNO))
                RS_D_UMEI = cmdSQL.Execute()
            End If

            ' Index is both the array slot and the running row count. URIAGE_MEISAI must already
            ' be sized for every returned row. A write past its upper bound throws and ends in the
            ' Catch.
            Index = 0
            With RS_D_UMEI
                Do Until .EOF
                    ' Columns read without an IsDBNull test must be non-null, because CInt or CStr
                    ' on DBNull throws.
                    URIAGE_MEISAI(Index).D0050 = CInt(.Fields("D0050").Value)
                    URIAGE_MEISAI(Index).D0060 = CStr(.Fields("D0060").Value)
                    URIAGE_MEISAI(Index).D0070 = CStr(.Fields("D0070").Value)
                    URIAGE_MEISAI(Index).D0080 = CInt(.Fields("D0080").Value)
                    URIAGE_MEISAI(Index).D0090 = CInt(.Fields("D0090").Value)
                    URIAGE_MEISAI(Index).D0100 = CInt(.Fields("D0100").Value)
                    URIAGE_MEISAI(Index).D0110 = CStr(.Fields("D0110").Value)
                    URIAGE_MEISAI(Index).D0115 = CInt(.Fields("D0115").Value)
                    URIAGE_MEISAI(Index).D0120 = CStr(.Fields("D0120").Value)
                    URIAGE_MEISAI(Index).TANKB = CStr(.Fields("D0130").Value)
                    ' Nullable text columns such as D0140 become "" so the string fields are never
                    ' Nothing.
                    If IsDBNull(.Fields("D0140").Value) Then
                        URIAGE_MEISAI(Index).KIKCD = ""
                    Else
                        URIAGE_MEISAI(Index).KIKCD = CStr(.Fields("D0140").Value)
                    End If
                    URIAGE_MEISAI(Index).KINGK = CInt(.Fields("D0150").Value)
                    URIAGE_MEISAI(Index).INTAX = CInt(.Fields("D0160").Value)
                    URIAGE_MEISAI(Index).NEBCD = CInt(.Fields("D0170").Value)
                    URIAGE_MEISAI(Index).NEBKN = CInt(.Fields("D0180").Value)
                    If IsDBNull(.Fields("D0190").Value) Then
                        URIAGE_MEISAI(Index).MIXCD = ""
                    Else
                        URIAGE_MEISAI(Index).MIXCD = CStr(.Fields("D0190").Value)
                    End If
                    URIAGE_MEISAI(Index).MIXNE = CInt(.Fields("D0200").Value)
                    URIAGE_MEISAI(Index).SYONE = CInt(.Fields("D0210").Value)
                    URIAGE_MEISAI(Index).KINNB = CInt(.Fields("D0220").Value)
                    URIAGE_MEISAI(Index).INTNB = CInt(.Fields("D0230").Value)
                    URIAGE_MEISAI(Index).D0240 = CInt(.Fields("D0240").Value)
                    URIAGE_MEISAI(Index).D0250 = CInt(.Fields("D0250").Value)
                    URIAGE_MEISAI(Index).D0260 = CInt(.Fields("D0260").Value)
                    URIAGE_MEISAI(Index).D0270 = CInt(.Fields("D0270").Value)
                    URIAGE_MEISAI(Index).D1000 = CStr(.Fields("D1000").Value)
                    URIAGE_MEISAI(Index).D1010 = CInt(.Fields("D1010").Value)
                    URIAGE_MEISAI(Index).D1020 = CInt(.Fields("D1020").Value)
                    URIAGE_MEISAI(Index).D1030 = CStr(.Fields("D1030").Value)
                    URIAGE_MEISAI(Index).D1040 = CStr(.Fields("D1040").Value)
                    URIAGE_MEISAI(Index).D1050 = CStr(.Fields("D1050").Value)
                    URIAGE_MEISAI(Index).D1060 = CInt(.Fields("D1060").Value)
                    ' Nullable numeric columns (D1110, D1120, D1180, D1190, D1290) become 0 when
                    ' null.
                    If IsDBNull(.Fields("D1110").Value) Then
                        URIAGE_MEISAI(Index).D1110 = 0
                    Else
                        URIAGE_MEISAI(Index).D1110 = CInt(.Fields("D1110").Value)
                    End If
                    If IsDBNull(.Fields("D1120").Value) Then
                        URIAGE_MEISAI(Index).D1120 = 0
                    Else
                        URIAGE_MEISAI(Index).D1120 = CInt(.Fields("D1120").Value)
                    End If
                    If IsDBNull(.Fields("D1130").Value) Then
                        URIAGE_MEISAI(Index).D1130 = ""
                    Else
                        URIAGE_MEISAI(Index).D1130 = CStr(.Fields("D1130").Value)
                    End If
                    If IsDBNull(.Fields("D1150").Value) Then
                        URIAGE_MEISAI(Index).D1150 = ""
                    Else
                        URIAGE_MEISAI(Index).D1150 = CStr(.Fields("D1150").Value)
                    End If
                    If IsDBNull(.Fields("D1180").Value) Then
                        URIAGE_MEISAI(Index).D1180 = 0
                    Else
                        URIAGE_MEISAI(Index).D1180 = CInt(.Fields("D1180").Value)
                    End If
                    If IsDBNull(.Fields("D1190").Value) Then
                        URIAGE_MEISAI(Index).D1190 = 0
                    Else
                        URIAGE_MEISAI(Index).D1190 = CInt(.Fields("D1190").Value)
                    End If
                    URIAGE_MEISAI(Index).D1200 = CStr(.Fields("D1200").Value)
                    URIAGE_MEISAI(Index).D1210 = CStr(.Fields("D1210").Value)
                    URIAGE_MEISAI(Index).D1220 = CInt(.Fields("D1220").Value)
                    If IsDBNull(.Fields("D1290").Value) Then
                        URIAGE_MEISAI(Index).D1290 = 0
                    Else
                        URIAGE_MEISAI(Index).D1290 = CInt(.Fields("D1290").Value)
                    End If
                    ' Every freshly loaded row starts with DELFG "0". INDEX stores the slot the
                    ' row was loaded into.
                    URIAGE_MEISAI(Index).DELFG = "0"
                    URIAGE_MEISAI(Index).INDEX = Index
                    ' DM_KNJA_GET is keyed on D1020. Its result is read from the shared DM_KNJA
                    ' record only when it returns True.
                    If DM_KNJA_GET(URIAGE_MEISAI(Index).D1020, "") = True Then
                        URIAGE_MEISAI(Index).RCNAM = DM_KNJA.D0030
                    Else
                        URIAGE_MEISAI(Index).RCNAM = ""
                    End If
                    ' UKENO ends as 0 in three cases: D1000 is empty, DM_RZPT has no matching row,
                    ' or D0065 is null.
                    URIAGE_MEISAI(Index).UKENO = 0
                    ' This runs one extra query for each detail row with a non-empty D1000. Only
                    ' the first matching DM_RZPT row is read.
                    If URIAGE_MEISAI(Index).D1000 <> "" Then
                        strSQL = ""
                        strSQL = strSQL & "SELECT * FROM DM_RZPT"
                        strSQL = strSQL & " WHERE D0020 = ?"
                        cmdSQL = New ADODB.Command
                        cmdSQL.ActiveConnection = MSTDB
                        cmdSQL.CommandText = strSQL
                        cmdSQL.Parameters.Append(cmdSQL.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, URIAGE_MEISAI(Index).D1000))
                        RS_DM_RZPT = cmdSQL.Execute()
                        With RS_DM_RZPT
                            If .EOF = False Then
                                If IsDBNull(.Fields("D0065").Value) Then
                                    URIAGE_MEISAI(Index).UKENO = 0
                                Else
                                    URIAGE_MEISAI(Index).UKENO = CInt(.Fields("D0065").Value)
                                End If
                            End If
                            ' The lookup recordset is closed on every iteration because the same
                            ' variable is reused for the next row.
                            .Close()
                        End With
                        RS_DM_RZPT = Nothing
                    End If
                    ' MoveNext must come before the loop test, otherwise EOF is never reached.
                    .MoveNext()
                    Index = Index + 1
                Loop
                ' The count is written only after the whole loop finishes. If an exception occurs,
                ' URIAGE_MEISAI_CNT keeps its earlier value even though some array slots may
                ' already hold new rows.
                URIAGE_MEISAI_CNT = Index
                .Close()
            End With

            ' Reached only after both recordsets have been closed.
            D_UMEI_GET = True

        Catch ex As Exception
            ' The error text goes to ERROR_MESSAGE with this function's name. The False set at the
            ' start is then returned.
            ERROR_MESSAGE("", "D_UMEI_GET", ex.Message)
            ' The adStateOpen test avoids calling Close on a recordset that is not open, which
            ' would raise a new error inside the handler.
            If Not RS_DM_RZPT Is Nothing AndAlso (RS_DM_RZPT.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then RS_DM_RZPT.Close()
            RS_DM_RZPT = Nothing
            If Not RS_D_UMEI Is Nothing AndAlso (RS_D_UMEI.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then RS_D_UMEI.Close()
        End Try

    End Function

End Module
