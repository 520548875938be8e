' Reads and writes three tables through the shared MSTDB connection by building SQL text and
' executing it. D_SIRE gets only its D0150 column updated. D_SMEI lines are fetched, inserted,
' updated and deleted, and D_TEKI rows are inserted, fetched, updated and deleted. Row data
' travels through module-level variables rather than parameters: the single-row functions read
' from or fill the D_SMEI and D_TEKI structures, and D_SMEI_GETALL fills the D_SMEI_TB array plus
' the D_SMEI_CNT count. Callers must load the relevant structure before calling an insert, update
' or delete that takes no arguments, and every function reports exceptions through ERROR_MESSAGE
' instead of rethrowing.
Option Strict Off
Option Explicit On

Imports ADODB

Partial Module mod72MPOSDAT
    '==========================================================================================
    '
    ' D_SIRE データアクセス関数
    '
    '   機能：D_SIRE の区分(D0150)を更新する
    '
    '          2006/09/05
    '==========================================================================================
    Public Function D_SIRE_DELKBN_UPD(ByVal intRECNO As Integer, ByVal KUBUN As String) As Boolean

        ' False stays the result whenever the Try block does not reach its last line, so a caller
        ' can tell an executed statement from one that raised.
        D_SIRE_DELKBN_UPD = False

        Try
            Dim w_SQL As String

            w_SQL = ""
            w_SQL = w_SQL & "UPDATE D_SIRE"
            ' Single quotes in KUBUN are doubled so the value stays inside its SQL string literal;
            ' e.g. intRECNO 12 and KUBUN "1" build UPDATE D_SIRE SET D0150 = '1' WHERE D0010 = 12.
            w_SQL = w_SQL & "   SET D0150 = '" & Replace(KUBUN, "'", "''") & "'"
            w_SQL = w_SQL & " WHERE D0010 =  " & intRECNO

            MSTDB.Execute(w_SQL)

            ' True only means the statement ran; an update that matches no row still returns True.
            D_SIRE_DELKBN_UPD = True

        Catch ex As Exception
            ' The first argument is blank here, while D_SMEI_GETALL passes the module name; the
            ' function name identifies the source in either case.
            ERROR_MESSAGE("", "D_SIRE_DELKBN_UPD", ex.Message)
        End Try

    End Function

    '==========================================================================================
    '
    ' D_SMEI データアクセス関数
    '
    '   機能：特売描画情報を取得する
    '
    '          2006/09/01
    '==========================================================================================
    Public Function D_SMEI_GET(ByVal intDENNO As Integer, ByVal intGYONO As Integer) As Boolean

        D_SMEI_GET = False

        Try
            Dim w_SQL As String

            w_SQL = ""
            w_SQL = w_SQL & "SELECT * FROM D_SMEI"
            w_SQL = w_SQL & " WHERE D0010 =  " & intDENNO
            w_SQL = w_SQL & "   AND D0020 =  " & intGYONO

            ' Looks up one line by its two key columns, and only the first row returned is read.
            RS_D_SMEI = MSTDB.Execute(w_SQL)

            With RS_D_SMEI

                ' With no matching row the function returns False and leaves D_SMEI holding
                ' whatever an earlier call put there.
                If .EOF = False Then
                    ' Each NULL column is replaced by an empty string or zero, so the structure
                    ' never receives DBNull.
                    If IsDBNull(.Fields("D0030").Value) Then
                        D_SMEI.D0030 = ""
                    Else
                        D_SMEI.D0030 = .Fields("D0030").Value
                    End If

                    If IsDBNull(.Fields("D0040").Value) Then
                        D_SMEI.D0040 = 0
                    Else
                        D_SMEI.D0040 = .Fields("D0040").Value
                    End If

                    'JANコード
                    If IsDBNull(.Fields("D0050").Value) Then
                        D_SMEI.D0050 = 0
                    Else
                        D_SMEI.D0050 = .Fields("D0050").Value
                    End If

                    '数量
                    If IsDBNull(.Fields("D0060").Value) Then
                        D_SMEI.D0060 = 0#
                    Else
                        D_SMEI.D0060 = .Fields("D0060").Value
                    End If

                    '個数
                    If IsDBNull(.Fields("D0070").Value) Then
                        D_SMEI.D0070 = 0
                    Else
                        D_SMEI.D0070 = .Fields("D0070").Value
                    End If

                    '数量
                    If IsDBNull(.Fields("D0080").Value) Then
                        D_SMEI.D0080 = 0
                    Else
                        D_SMEI.D0080 = .Fields("D0080").Value
                    End If

                    D_SMEI_GET = True

                End If

                ' Closed whether or not a row was found, so RS_D_SMEI is not left open for the
                ' next query that reuses it.
                .Close()
            End With

        Catch ex As Exception
            ERROR_MESSAGE("", "D_SMEI_GET", ex.Message)
        End Try

    End Function

    '==========================================================================================
    '
    ' D_SMEI データアクセス関数
    '
    '   機能：D_SMEI より伝票番号のすべてのデータを取得する
    '
    '          2006/09/08
    '==========================================================================================
    Public Function D_SMEI_GETALL(ByVal intDENNO As Integer) As Boolean

        D_SMEI_GETALL = False

        Try
            Dim w_SQL As String

            w_SQL = ""
            w_SQL = w_SQL & "SELECT * FROM D_SMEI"
            w_SQL = w_SQL & " WHERE D0010 =  " & intDENNO

            ' Filters on D0010 only, so every line of the given number is returned. With no ORDER
            ' BY, rows arrive in whatever order the database supplies.
            RS_D_SMEI = MSTDB.Execute(w_SQL)

            ' intCNT is a Short, so a result past 32767 rows overflows into the Catch, and the
            ' function returns False with D_SMEI_CNT unchanged.
            Dim intCNT As Short

            With RS_D_SMEI
                intCNT = 0
                Do Until .EOF
                    ' The array grows by one slot per row and keeps earlier rows; e.g. three rows
                    ' end with D_SMEI_TB(0) to D_SMEI_TB(2) filled and D_SMEI_CNT = 3.
                    ReDim Preserve D_SMEI_TB(intCNT)

                    '--------------------------------------------------------------------------------
                    '伝票番号
                    If IsDBNull(.Fields("D0010").Value) Then
                        D_SMEI_TB(intCNT).D0010 = 0
                    Else
                        D_SMEI_TB(intCNT).D0010 = .Fields("D0010").Value
                    End If

                    '行番号
                    If IsDBNull(.Fields("D0020").Value) Then
                        D_SMEI_TB(intCNT).D0020 = 0
                    Else
                        D_SMEI_TB(intCNT).D0020 = .Fields("D0020").Value
                    End If

                    If IsDBNull(.Fields("D0030").Value) Then
                        D_SMEI_TB(intCNT).D0030 = ""
                    Else
                        D_SMEI_TB(intCNT).D0030 = .Fields("D0030").Value
                    End If

                    If IsDBNull(.Fields("D0040").Value) Then
                        D_SMEI_TB(intCNT).D0040 = 0
                    Else
                        D_SMEI_TB(intCNT).D0040 = .Fields("D0040").Value
                    End If

                    'JANコード
                    If IsDBNull(.Fields("D0050").Value) Then
                        D_SMEI_TB(intCNT).D0050 = 0
                    Else
                        D_SMEI_TB(intCNT).D0050 = .Fields("D0050").Value
                    End If

                    '数量
                    If IsDBNull(.Fields("D0060").Value) Then
                        D_SMEI_TB(intCNT).D0060 = 0#
                    Else
                        D_SMEI_TB(intCNT).D0060 = .Fields("D0060").Value
                    End If

                    '個数
                    If IsDBNull(.Fields("D0070").Value) Then
                        D_SMEI_TB(intCNT).D0070 = 0
                    Else
                        D_SMEI_TB(intCNT).D0070 = .Fields("D0070").Value
                    End If

                    '数量
                    If IsDBNull(.Fields("D0080").Value) Then
                        D_SMEI_TB(intCNT).D0080 = 0
                    Else
                        D_SMEI_TB(intCNT).D0080 = .Fields("D0080").Value
                    End If

                    intCNT = intCNT + 1
                    .MoveNext()
                Loop

                .Close()

                ' Callers should loop to D_SMEI_CNT - 1 rather than the array bound. With no rows
                ' the array is not resized and keeps entries from an earlier call, while the count
                ' becomes 0.
                D_SMEI_CNT = intCNT
            End With

            ' An empty result still returns True; False only signals an exception.
            D_SMEI_GETALL = True

        Catch ex As Exception
            ERROR_MESSAGE("mod72MPOSDAT", "D_SMEI_GETALL", ex.Message)
        End Try

    End Function

    '==========================================================================================
    '
    ' D_SMEI データアクセス関数
    '
    '   機能：D_SMEI への挿入処理を行う
    '
    '          2006/09/01
    '==========================================================================================
    Public Function D_SMEI_INS() As Boolean

        D_SMEI_INS = False

        Try
            Dim w_SQL As String

            w_SQL = ""
            w_SQL = w_SQL & "INSERT INTO D_SMEI"
            w_SQL = w_SQL & "(D0010"
            w_SQL = w_SQL & ",D0020"
            w_SQL = w_SQL & ",D0030"
            w_SQL = w_SQL & ",D0040"
            w_SQL = w_SQL & ",D0050"
            w_SQL = w_SQL & ",D0060"
            w_SQL = w_SQL & ",D0070"
            w_SQL = w_SQL & ",D0080"
            w_SQL = w_SQL & ")"
            w_SQL = w_SQL & " VALUES "
            ' Values come from the D_SMEI structure, which the caller fills beforehand. Numbers
            ' are appended unquoted, and only D0030 is a quoted string with its quotes doubled.
            w_SQL = w_SQL & "( " & D_SMEI.D0010
            w_SQL = w_SQL & ", " & D_SMEI.D0020
            w_SQL = w_SQL & ",'" & Replace(D_SMEI.D0030, "'", "''") & "'"
            w_SQL = w_SQL & ", " & D_SMEI.D0040
            w_SQL = w_SQL & ", " & D_SMEI.D0050
            w_SQL = w_SQL & ", " & D_SMEI.D0060
            w_SQL = w_SQL & ", " & D_SMEI.D0070
            w_SQL = w_SQL & ", " & D_SMEI.D0080
            w_SQL = w_SQL & ")"

            ' No existence check is made first; D_SMEI_UPD is the path for changing a line that is
            ' already stored.
            MSTDB.Execute(w_SQL)

            D_SMEI_INS = True

        Catch ex As Exception
            ERROR_MESSAGE("", "D_SMEI_INS", ex.Message)
        End Try

    End Function

    '==========================================================================================
    '
    ' D_SMEI データアクセス関数
    '
    '   機能：D_SMEI の更新処理を行う
    '
    '          2006/09/01
    '==========================================================================================
    Public Function D_SMEI_UPD() As Boolean

        D_SMEI_UPD = False

        Try
            Dim w_SQL As String

            w_SQL = ""
            w_SQL = w_SQL & "UPDATE D_SMEI"
            ' Rewrites columns D0030 through D0080 of the line identified by D_SMEI.D0010 and
            ' D_SMEI.D0020; the key columns themselves are not changed.
            w_SQL = w_SQL & "   SET D0030 = '" & Replace(D_SMEI.D0030, "'", "''") & "'"
            w_SQL = w_SQL & "     , D0040 =  " & D_SMEI.D0040
            w_SQL = w_SQL & "     , D0050 =  " & D_SMEI.D0050
            w_SQL = w_SQL & "     , D0060 =  " & D_SMEI.D0060
            w_SQL = w_SQL & "     , D0070 =  " & D_SMEI.D0070
            w_SQL = w_SQL & "     , D0080 =  " & D_SMEI.D0080
            w_SQL = w_SQL & " WHERE D0010 =  " & D_SMEI.D0010
            w_SQL = w_SQL & "   AND D0020 =  " & D_SMEI.D0020

            ' A key pair with no stored line still ends in True, since the statement simply
            ' affects nothing.
            MSTDB.Execute(w_SQL)

            D_SMEI_UPD = True

        Catch ex As Exception
            ERROR_MESSAGE("", "D_SMEI_UPD", ex.Message)
        End Try

    End Function

    '==========================================================================================
    '
    ' D_SMEI データアクセス関数
    '
    '   機能：D_SMEI の削除処理を行う
    '
    '          2006/09/01
    '==========================================================================================
    Public Function D_SMEI_DEL(ByVal intRECNO As Integer) As Boolean

        D_SMEI_DEL = False

        Try
            Dim w_SQL As String

            w_SQL = ""
            w_SQL = w_SQL & "DELETE FROM D_SMEI"
            ' Matches only D0010, so every line of that number is removed at once, not a single
            ' line.
            w_SQL = w_SQL & " WHERE D0010 = " & intRECNO

            MSTDB.Execute(w_SQL)

            D_SMEI_DEL = True

        Catch ex As Exception
            ERROR_MESSAGE("", "D_SMEI_DEL", ex.Message)
        End Try

    End Function

    '==========================================================================================
    '
    ' D_TEKI データアクセス関数
    '
    '   機能：D_TEKIへのデータ挿入
    '
    '          2006/05/10
    '==========================================================================================
    Public Function D_TEKI_INS() As Boolean

        D_TEKI_INS = False

        Try
            Dim w_SQL As String

            w_SQL = ""
            w_SQL = w_SQL & "INSERT INTO D_TEKI"
            w_SQL = w_SQL & "(D0010"
            w_SQL = w_SQL & ",D0020"
            w_SQL = w_SQL & ",D0030"
            w_SQL = w_SQL & ",D0040"
            w_SQL = w_SQL & ",D0050"
            w_SQL = w_SQL & ",D0060"
            w_SQL = w_SQL & ",D0070"
            w_SQL = w_SQL & ")"
            w_SQL = w_SQL & " VALUES "
            ' D0010 and D0070 are the text columns and are quoted with their quotes doubled; D0020
            ' to D0060 go in as unquoted numbers.
            w_SQL = w_SQL & "('" & Replace(D_TEKI.D0010, "'", "''") & "'"
            w_SQL = w_SQL & ", " & D_TEKI.D0020
            w_SQL = w_SQL & ", " & D_TEKI.D0030
            w_SQL = w_SQL & ", " & D_TEKI.D0040
            w_SQL = w_SQL & ", " & D_TEKI.D0050
            w_SQL = w_SQL & ", " & D_TEKI.D0060
            w_SQL = w_SQL & ",'" & Replace(D_TEKI.D0070, "'", "''") & "'"
            w_SQL = w_SQL & ")"

            MSTDB.Execute(w_SQL)

            D_TEKI_INS = True

        Catch ex As Exception
            ERROR_MESSAGE("", "D_TEKI_INS", ex.Message)
        End Try

    End Function

    '==========================================================================================
    '
    ' D_TEKI データアクセス関数
    '
    '   機能：D_TEKIのデータ取得
    '
    '          2006/05/10
    '==========================================================================================
    Public Function D_TEKI_GET() As Boolean

        D_TEKI_GET = False

        Try
            Dim w_SQL As String

            w_SQL = ""
            w_SQL = w_SQL & "SELECT * FROM D_TEKI"
            ' Matches on D0010, D0050 and D0060 only, a looser key than the six columns D_TEKI_UPD
            ' and D_TEKI_DEL use. When several rows match, only the first is read.
            w_SQL = w_SQL & " WHERE D0010 = '" & Replace(D_TEKI.D0010, "'", "''") & "'"
            w_SQL = w_SQL & "   AND D0050 =  " & D_TEKI.D0050
            w_SQL = w_SQL & "   AND D0060 =  " & D_TEKI.D0060

            RS_D_TEKI = MSTDB.Execute(w_SQL)

            With RS_D_TEKI

                ' Only D0070 is copied back into D_TEKI, and the other fields keep the caller's
                ' values. With no match, D0070 is left as it was and False is returned.
                If .EOF = False Then
                    If IsDBNull(.Fields("D0070").Value) Then
                        D_TEKI.D0070 = ""
                    Else
                        D_TEKI.D0070 = .Fields("D0070").Value
                    End If

                    D_TEKI_GET = True

                End If

                .Close()
            End With

        Catch ex As Exception
            ERROR_MESSAGE("", "D_TEKI_GET", ex.Message)
        End Try

    End Function

    '==========================================================================================
    '
    ' D_TEKI データアクセス関数
    '
    '   機能：D_TEKIを更新
    '
    '          2006/05/10
    '==========================================================================================
    Public Function D_TEKI_UPD() As Boolean

        D_TEKI_UPD = False

        Try
            Dim w_SQL As String

            w_SQL = ""
            w_SQL = w_SQL & "UPDATE D_TEKI"
            ' All six columns D0010 to D0060 form the match, so D_TEKI must already hold every key
            ' value before this call; only D0070 is written.
            w_SQL = w_SQL & "   SET D0070 = '" & Replace(D_TEKI.D0070, "'", "''") & "'"
            w_SQL = w_SQL & " WHERE D0010 = '" & Replace(D_TEKI.D0010, "'", "''") & "'"
            w_SQL = w_SQL & "   AND D0020 =  " & D_TEKI.D0020
            w_SQL = w_SQL & "   AND D0030 =  " & D_TEKI.D0030
            w_SQL = w_SQL & "   AND D0040 =  " & D_TEKI.D0040
            w_SQL = w_SQL & "   AND D0050 =  " & D_TEKI.D0050
            w_SQL = w_SQL & "   AND D0060 =  " & D_TEKI.D0060

            RS_D_TEKI = MSTDB.Execute(w_SQL)

            ' Returns True even if no row matched, so a caller needing insert-or-update behaviour
            ' has to decide between D_TEKI_INS and this function itself.
            D_TEKI_UPD = True

        Catch ex As Exception
            ERROR_MESSAGE("", "D_TEKI_UPD", ex.Message)
        End Try

    End Function

    '==========================================================================================
    '
    ' D_TEKI データアクセス関数
    '
    '   機能：D_TEKI削除
    '
    '          2006/05/10
    '==========================================================================================
    Public Function D_TEKI_DEL() As Boolean

        D_TEKI_DEL = False

        Try
            Dim w_SQL As String

            w_SQL = ""
            w_SQL = w_SQL & "DELETE FROM D_TEKI"
            ' Uses the same six-column key as D_TEKI_UPD, so it removes exactly the rows that an
            ' update with the same D_TEKI contents would touch.
            w_SQL = w_SQL & " WHERE D0010 = '" & Replace(D_TEKI.D0010, "'", "''") & "'"
            w_SQL = w_SQL & "   AND D0020 =  " & D_TEKI.D0020
            w_SQL = w_SQL & "   AND D0030 =  " & D_TEKI.D0030
            w_SQL = w_SQL & "   AND D0040 =  " & D_TEKI.D0040
            w_SQL = w_SQL & "   AND D0050 =  " & D_TEKI.D0050
            w_SQL = w_SQL & "   AND D0060 =  " & D_TEKI.D0060

            MSTDB.Execute(w_SQL)

            ' As with the update, a key that matches nothing still yields True.
            D_TEKI_DEL = True

        Catch ex As Exception
            ERROR_MESSAGE("", "D_TEKI_DEL", ex.Message)
        End Try

    End Function
End Module
