''' <summary>
''' Recalculates the totals of the shared D_URIF record and writes them back to D_URIF and D_UTRI,
''' through the shared MSTDB connection and shared recordsets. AUTO_URIF_KOUSIN can first rebuild
''' the count, maximum and amount from matching D_UMEI rows. It then updates the D_URIF row and
''' keeps one D_UTRI row of type 3 or 9 for the same keys. When D0030 is not 88888, it also keeps a
''' type 9 row that holds the same totals negated. Callers must load D_URIF before the call; the
''' function overwrites D_UTRI's key and value fields as it goes.
''' </summary>
Module mod48売上移動取消

    '============================================================================
    '　関数名　：D_UMEI_IDOU_TORIKESI
    '============================================================================
    Public Function D_UMEI_IDOU_TORIKESI(ByVal intKANJYA As Integer, _
                                         ByVal intSISETSU As Integer, _
                                         ByVal strTAISYOBI As String, _
                                         ByVal intIDOSAKI As Integer, _
                                         ByVal strNYUSYOBI As String) As Boolean

    End Function

    '============================================================================
    '　関数名　：AUTO_URIF_KOUSIN
    '============================================================================
    Public Function AUTO_URIF_KOUSIN(Optional ByVal KUBUN As Integer = 0) As Boolean

        ' On any exception ERROR_MESSAGE is called and the function ends without a Return, so it
        ' yields Boolean's default False.
        Try
            Dim sql As String = ""

            Dim T0030 As Integer
            Dim T0040 As Integer
            Dim T0270 As Integer

            ' With the default KUBUN of 0 the totals already in D_URIF are written as they are;
            ' any other value recomputes them first.
            If KUBUN <> 0 Then
                T0030 = 0
                T0040 = 0
                T0270 = 0

                sql = ""
                ' Example: three D_UMEI rows with D0040 of 1, 2 and 4 and D0270 of 100, 200 and
                ' 300 give T0030 = 3, T0040 = 4 and T0270 = 600.
                sql = sql + "SELECT COUNT(D0030) AS T0030, MAX(D0040) AS T0040, SUM(D0270) AS T0270"
                sql = sql + "  FROM D_UMEI"
                sql = sql + " WHERE D0010 = '" & Replace(D_URIF.D0010, "'", "''") & "'"
                sql = sql + "   AND D0020 =  " & D_URIF.D0020
                sql = sql + "   AND D0030 =  " & D_URIF.D0030
                sql = sql + " GROUP BY D0010, D0020, D0030"

                RS_D_UMEI = MSTDB.Execute(sql)

                With RS_D_UMEI

                    ' With GROUP BY, no matching rows means no result row, so EOF is true and all
                    ' three totals stay 0.
                    If Not .EOF Then
                        If IsDBNull(.Fields("T0030").Value) Then
                            T0030 = 0
                        Else
                            T0030 = .Fields("T0030").Value
                        End If

                        If IsDBNull(.Fields("T0040").Value) Then
                            T0040 = 0
                        Else
                            T0040 = .Fields("T0040").Value
                        End If

                        If IsDBNull(.Fields("T0270").Value) Then
                            T0270 = 0
                        Else
                            T0270 = .Fields("T0270").Value
                        End If

                    End If

                    ' The recordset is closed here even when it returned no row.
                    .Close()

                End With

                ' These assignments run even after an empty result, so stale totals are replaced
                ' by zeros.
                D_URIF.D0110 = T0030
                D_URIF.D0150 = T0040
                D_URIF.D0420 = T0270

            End If

            ''***************
            ''売上ファイル更新
            sql = ""
            sql = sql + "UPDATE D_URIF"
            sql = sql + "   SET D0110 =  " & D_URIF.D0110
            sql = sql + "     , D0130 =  " & D_URIF.D0130
            sql = sql + "     , D0150 =  " & D_URIF.D0150
            sql = sql + "     , D0300 =  " & D_URIF.D0300
            sql = sql + "     , D0350 =  " & D_URIF.D0350
            sql = sql + "     , D0400 =  " & D_URIF.D0400
            sql = sql + "     , D0410 =  " & D_URIF.D0410
            sql = sql + "     , D0412 =  " & D_URIF.D0412
            sql = sql + "     , D0414 =  " & D_URIF.D0414
            sql = sql + "     , D0416 =  " & D_URIF.D0416
            sql = sql + "     , D0420 =  " & D_URIF.D0420
            sql = sql + "     , D0440 =  " & D_URIF.D0440
            ' Single quotes in D0010 are doubled so the value stays inside the SQL string literal.
            ' This filter also uses D0025, which the D_UMEI query does not.
            sql = sql + " WHERE D0010 = '" & Replace(D_URIF.D0010, "'", "''") & "'"
            sql = sql + "   AND D0020 =  " & D_URIF.D0020
            sql = sql + "   AND D0025 =  " & D_URIF.D0025
            sql = sql + "   AND D0030 =  " & D_URIF.D0030

            MSTDB.Execute(sql)

            ''***************
            ''売上取引ファイル更新
            D_UTRI.D0010 = D_URIF.D0010
            D_UTRI.D0020 = D_URIF.D0020
            D_UTRI.D0030 = D_URIF.D0030
            ' D0030 = 88888 selects transaction type 9 directly; every other code gets type 3 here
            ' and a separate type 9 row below.
            If D_URIF.D0030 = 88888 Then
                D_UTRI.D0040 = 9
            Else
                D_UTRI.D0040 = 3
            End If

            sql = ""
            sql = sql + "SELECT * FROM D_UTRI"
            sql = sql + " WHERE D0010 = '" & Replace(D_UTRI.D0010, "'", "''") & "'"
            sql = sql + "   AND D0020 =  " & D_UTRI.D0020
            sql = sql + "   AND D0030 =  " & D_UTRI.D0030
            sql = sql + "   AND D0040 =  " & D_UTRI.D0040
            RS_D_UTRI = MSTDB.Execute(sql)

            ' No matching row means an insert is needed, so every remaining D_UTRI field is filled
            ' before D_UTRI_INS, which takes no arguments.
            If RS_D_UTRI.EOF Then

                D_UTRI.D0045 = 0
                D_UTRI.D0050 = "01"
                D_UTRI.D0055 = D_URIF.D0110
                D_UTRI.D0060 = D_URIF.D0420
                D_UTRI.D0070 = "0"
                D_UTRI.D0080 = "0"
                D_UTRI.D0090 = ""
                If mod72MPOSDAT.D_UTRI_INS Then
                Else
                    ' The recordset is closed before this early return, as on the other exit
                    ' paths.
                    RS_D_UTRI.Close()
                    Return False
                End If

            Else
                ' An existing row only has its count and amount replaced; D0045 through D0090 are
                ' left unchanged.
                sql = ""
                sql = sql + "UPDATE D_UTRI"
                sql = sql + "   SET D0055 =  " & D_URIF.D0110
                sql = sql + "     , D0060 =  " & D_URIF.D0420
                sql = sql + " WHERE D0010 = '" & Replace(D_UTRI.D0010, "'", "''") & "'"
                sql = sql + "   AND D0020 =  " & D_UTRI.D0020
                sql = sql + "   AND D0030 =  " & D_UTRI.D0030
                sql = sql + "   AND D0040 =  " & D_UTRI.D0040

                MSTDB.Execute(sql)
            End If
            ' Closing here is needed before RS_D_UTRI is reassigned for the type 9 lookup.
            RS_D_UTRI.Close()


            ' The type 9 row is keyed with a literal 9 because D_UTRI.D0040 still holds 3 at this
            ' point.
            If D_URIF.D0030 <> 88888 Then
                sql = ""
                sql = sql + "SELECT * FROM D_UTRI"
                sql = sql + " WHERE D0010 = '" & Replace(D_UTRI.D0010, "'", "''") & "'"
                sql = sql + "   AND D0020 =  " & D_UTRI.D0020
                sql = sql + "   AND D0030 =  " & D_UTRI.D0030
                sql = sql + "   AND D0040 =  9"
                RS_D_UTRI = MSTDB.Execute(sql)

                If RS_D_UTRI.EOF Then

                    D_UTRI.D0040 = 9
                    D_UTRI.D0045 = 0
                    D_UTRI.D0050 = "01"
                    ' Example: D0110 = 5 and D0420 = 12000 give D0055 = -5 and D0060 = -12000,
                    ' matching the +5 and +12000 on the type 3 row.
                    D_UTRI.D0055 = D_URIF.D0110 * -1
                    D_UTRI.D0060 = D_URIF.D0420 * -1
                    D_UTRI.D0070 = "0"
                    D_UTRI.D0080 = "0"
                    D_UTRI.D0090 = ""
                    If mod72MPOSDAT.D_UTRI_INS Then
                    Else
                        RS_D_UTRI.Close()
                        Return False
                    End If

                Else
                    sql = ""
                    sql = sql + "UPDATE D_UTRI"
                    sql = sql + "   SET D0055 =  " & D_URIF.D0110 * -1
                    sql = sql + "     , D0060 =  " & D_URIF.D0420 * -1
                    sql = sql + " WHERE D0010 = '" & Replace(D_UTRI.D0010, "'", "''") & "'"
                    sql = sql + "   AND D0020 =  " & D_UTRI.D0020
                    sql = sql + "   AND D0030 =  " & D_UTRI.D0030
                    sql = sql + "   AND D0040 =  9"

                    MSTDB.Execute(sql)
                End If
                RS_D_UTRI.Close()
            End If

            ' True is returned only after every statement above has run without an exception.
            Return True

        Catch ex As Exception
            Call ERROR_MESSAGE("", "AUTO_URIF_KOUSIN", ex.Message)
        End Try
    End Function


End Module
