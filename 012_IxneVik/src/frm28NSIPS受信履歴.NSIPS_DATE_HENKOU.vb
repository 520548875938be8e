' Reloads the in-memory D_SIPS table for the day picked in txtDATE and redraws the list from its
' first page. NSIPS_DATE_HENKOU hides the selection and detail panels, then builds a SQL query
' whose date filter fits the database engine in SYS_DBM_TYPE. It runs the query on MSTDB and
' copies each row into D_SIPS_TB, replacing nulls with "" or 0. It then sets the shared
' D_SIPS_CNT, intPAGE and intPAGE_MAX. NSIPS_DATA_HYOUJI is called last, so it sees the newly
' filled table and counters.
Partial Public Class frm28NSIPS受信履歴
    Inherits System.Windows.Forms.Form


    '==========================================================================================
    '   NSIPSデータ日付変更処理
    '==========================================================================================
    Private Sub NSIPS_DATE_HENKOU()

        ' Both panels are hidden before reloading, so neither stays open over a record list that
        ' is about to be replaced.
        pnlSELECT.Visible = False
        pnlSYOSAI.Visible = False

        Dim KENSAKU As String


        ' The query is built by string concatenation. The date text comes from formatting the
        ' picker value, not from free user text.
        KENSAKU = ""
        KENSAKU = KENSAKU & "SELECT * FROM D_SIPS"
        ' The first eight characters of D0010 are compared with the picked date written as
        ' yyyyMMdd digits. SQL Server needs SUBSTRING, and any other engine gets the Mid form.
        ' Both are 1-based, so each takes characters 1 to 8.
        If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
            KENSAKU = KENSAKU & " WHERE SUBSTRING(D0010, 1, 8) = '" & txtDATE.Value.ToString("yyyyMMdd") & "'"
        Else
            KENSAKU = KENSAKU & " WHERE Mid(D0010, 1, 8) = '" & txtDATE.Value.ToString("yyyyMMdd") & "'"
        End If
        ' Sorting by D0010 gives rows in that column's text order within the day, which is the
        ' order they land in D_SIPS_TB.
        KENSAKU = KENSAKU & " ORDER BY D0010"

        ' The recordset is kept in the shared RS_D_SIPS field, and it is closed once the loop
        ' ends.
        RS_D_SIPS = MSTDB.Execute(KENSAKU)
        With RS_D_SIPS

            ' D_SIPS_CNT counts the rows loaded and is also the index of the next slot. The array
            ' is only resized inside the loop, so when no rows match, D_SIPS_TB keeps its old
            ' length and D_SIPS_CNT (0) is the only reliable row count.
            D_SIPS_CNT = 0

            Do Until .EOF
                ' ReDim Preserve grows the array by one slot for each row and keeps the rows
                ' already copied. With n rows, the upper bound ends at n - 1.
                ReDim Preserve D_SIPS_TB(D_SIPS_CNT)

                ' Every column goes through the same null check. Text columns get "" on null, and
                ' numeric columns get 0, so later code never meets DBNull.
                If IsDBNull(.Fields("D0010").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D0010 = ""
                Else
                    D_SIPS_TB(D_SIPS_CNT).D0010 = .Fields("D0010").Value
                End If

                If IsDBNull(.Fields("D0020").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D0020 = ""
                Else
                    D_SIPS_TB(D_SIPS_CNT).D0020 = .Fields("D0020").Value
                End If

                If IsDBNull(.Fields("D0030").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D0030 = ""
                Else
                    D_SIPS_TB(D_SIPS_CNT).D0030 = .Fields("D0030").Value
                End If

                If IsDBNull(.Fields("D0040").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D0040 = 0
                Else
                    D_SIPS_TB(D_SIPS_CNT).D0040 = .Fields("D0040").Value
                End If

                ' On null this column gets 0. Otherwise the value is first turned into a string
                ' with CStr and then stored, so the member is filled from text rather than from
                ' the raw field value.
                If IsDBNull(.Fields("D1020").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D1020 = 0
                Else
                    D_SIPS_TB(D_SIPS_CNT).D1020 = CStr(.Fields("D1020").Value)
                End If

                If IsDBNull(.Fields("D1030").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D1030 = ""
                Else
                    D_SIPS_TB(D_SIPS_CNT).D1030 = .Fields("D1030").Value
                End If

                If IsDBNull(.Fields("D1040").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D1040 = ""
                Else
                    D_SIPS_TB(D_SIPS_CNT).D1040 = .Fields("D1040").Value
                End If

                If IsDBNull(.Fields("D1050").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D1050 = 0
                Else
                    D_SIPS_TB(D_SIPS_CNT).D1050 = CStr(.Fields("D1050").Value)
                End If

                If IsDBNull(.Fields("D1060").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D1060 = 0
                Else
                    D_SIPS_TB(D_SIPS_CNT).D1060 = CStr(.Fields("D1060").Value)
                End If

                If IsDBNull(.Fields("D1070").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D1070 = ""
                Else
                    D_SIPS_TB(D_SIPS_CNT).D1070 = .Fields("D1070").Value
                End If

                If IsDBNull(.Fields("D1080").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D1080 = ""
                Else
                    D_SIPS_TB(D_SIPS_CNT).D1080 = .Fields("D1080").Value
                End If

                If IsDBNull(.Fields("D1090").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D1090 = ""
                Else
                    D_SIPS_TB(D_SIPS_CNT).D1090 = .Fields("D1090").Value
                End If

                If IsDBNull(.Fields("D1130").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D1130 = 0
                Else
                    D_SIPS_TB(D_SIPS_CNT).D1130 = CStr(.Fields("D1130").Value)
                End If

                If IsDBNull(.Fields("D1140").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D1140 = ""
                Else
                    D_SIPS_TB(D_SIPS_CNT).D1140 = .Fields("D1140").Value
                End If

                If IsDBNull(.Fields("D1150").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D1150 = ""
                Else
                    D_SIPS_TB(D_SIPS_CNT).D1150 = .Fields("D1150").Value
                End If

                If IsDBNull(.Fields("D1190").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D1190 = ""
                Else
                    D_SIPS_TB(D_SIPS_CNT).D1190 = .Fields("D1190").Value
                End If

                If IsDBNull(.Fields("D1200").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D1200 = ""
                Else
                    D_SIPS_TB(D_SIPS_CNT).D1200 = .Fields("D1200").Value
                End If

                If IsDBNull(.Fields("D1210").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D1210 = ""
                Else
                    D_SIPS_TB(D_SIPS_CNT).D1210 = .Fields("D1210").Value
                End If

                If IsDBNull(.Fields("D1490").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D1490 = ""
                Else
                    D_SIPS_TB(D_SIPS_CNT).D1490 = .Fields("D1490").Value
                End If

                If IsDBNull(.Fields("D2020").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D2020 = ""
                Else
                    D_SIPS_TB(D_SIPS_CNT).D2020 = .Fields("D2020").Value
                End If

                ' D2030 is a numeric column among mostly text ones, so it falls back to 0 rather
                ' than "".
                If IsDBNull(.Fields("D2030").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D2030 = 0
                Else
                    D_SIPS_TB(D_SIPS_CNT).D2030 = .Fields("D2030").Value
                End If

                If IsDBNull(.Fields("D2070").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D2070 = ""
                Else
                    D_SIPS_TB(D_SIPS_CNT).D2070 = .Fields("D2070").Value
                End If

                If IsDBNull(.Fields("D2080").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D2080 = ""
                Else
                    D_SIPS_TB(D_SIPS_CNT).D2080 = .Fields("D2080").Value
                End If

                If IsDBNull(.Fields("D2130").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D2130 = ""
                Else
                    D_SIPS_TB(D_SIPS_CNT).D2130 = .Fields("D2130").Value
                End If

                If IsDBNull(.Fields("D2140").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D2140 = ""
                Else
                    D_SIPS_TB(D_SIPS_CNT).D2140 = .Fields("D2140").Value
                End If

                If IsDBNull(.Fields("D2150").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D2150 = ""
                Else
                    D_SIPS_TB(D_SIPS_CNT).D2150 = .Fields("D2150").Value
                End If

                If IsDBNull(.Fields("D2160").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D2160 = ""
                Else
                    D_SIPS_TB(D_SIPS_CNT).D2160 = .Fields("D2160").Value
                End If

                If IsDBNull(.Fields("D2170").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D2170 = ""
                Else
                    D_SIPS_TB(D_SIPS_CNT).D2170 = .Fields("D2170").Value
                End If

                If IsDBNull(.Fields("D2180").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D2180 = ""
                Else
                    D_SIPS_TB(D_SIPS_CNT).D2180 = .Fields("D2180").Value
                End If

                If IsDBNull(.Fields("D2190").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D2190 = ""
                Else
                    D_SIPS_TB(D_SIPS_CNT).D2190 = .Fields("D2190").Value
                End If

                If IsDBNull(.Fields("D2200").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D2200 = ""
                Else
                    D_SIPS_TB(D_SIPS_CNT).D2200 = .Fields("D2200").Value
                End If

                If IsDBNull(.Fields("D2260").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D2260 = ""
                Else
                    D_SIPS_TB(D_SIPS_CNT).D2260 = .Fields("D2260").Value
                End If

                If IsDBNull(.Fields("D2270").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D2270 = ""
                Else
                    D_SIPS_TB(D_SIPS_CNT).D2270 = .Fields("D2270").Value
                End If

                ' The D5020 to D5180 block is all numeric, and each column falls back to 0 on
                ' null. D5170 is not read, so its slot keeps the default value of its type.
                If IsDBNull(.Fields("D5020").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D5020 = 0
                Else
                    D_SIPS_TB(D_SIPS_CNT).D5020 = .Fields("D5020").Value
                End If

                If IsDBNull(.Fields("D5030").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D5030 = 0
                Else
                    D_SIPS_TB(D_SIPS_CNT).D5030 = .Fields("D5030").Value
                End If

                If IsDBNull(.Fields("D5040").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D5040 = 0
                Else
                    D_SIPS_TB(D_SIPS_CNT).D5040 = .Fields("D5040").Value
                End If

                If IsDBNull(.Fields("D5050").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D5050 = 0
                Else
                    D_SIPS_TB(D_SIPS_CNT).D5050 = .Fields("D5050").Value
                End If

                If IsDBNull(.Fields("D5060").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D5060 = 0
                Else
                    D_SIPS_TB(D_SIPS_CNT).D5060 = .Fields("D5060").Value
                End If

                If IsDBNull(.Fields("D5070").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D5070 = 0
                Else
                    D_SIPS_TB(D_SIPS_CNT).D5070 = .Fields("D5070").Value
                End If

                If IsDBNull(.Fields("D5080").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D5080 = 0
                Else
                    D_SIPS_TB(D_SIPS_CNT).D5080 = .Fields("D5080").Value
                End If

                If IsDBNull(.Fields("D5090").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D5090 = 0
                Else
                    D_SIPS_TB(D_SIPS_CNT).D5090 = .Fields("D5090").Value
                End If

                If IsDBNull(.Fields("D5100").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D5100 = 0
                Else
                    D_SIPS_TB(D_SIPS_CNT).D5100 = .Fields("D5100").Value
                End If

                If IsDBNull(.Fields("D5110").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D5110 = 0
                Else
                    D_SIPS_TB(D_SIPS_CNT).D5110 = .Fields("D5110").Value
                End If

                If IsDBNull(.Fields("D5120").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D5120 = 0
                Else
                    D_SIPS_TB(D_SIPS_CNT).D5120 = .Fields("D5120").Value
                End If

                If IsDBNull(.Fields("D5130").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D5130 = 0
                Else
                    D_SIPS_TB(D_SIPS_CNT).D5130 = .Fields("D5130").Value
                End If

                If IsDBNull(.Fields("D5140").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D5140 = 0
                Else
                    D_SIPS_TB(D_SIPS_CNT).D5140 = .Fields("D5140").Value
                End If

                If IsDBNull(.Fields("D5150").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D5150 = 0
                Else
                    D_SIPS_TB(D_SIPS_CNT).D5150 = .Fields("D5150").Value
                End If

                If IsDBNull(.Fields("D5160").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D5160 = 0
                Else
                    D_SIPS_TB(D_SIPS_CNT).D5160 = .Fields("D5160").Value
                End If

                If IsDBNull(.Fields("D5180").Value) Then
                    D_SIPS_TB(D_SIPS_CNT).D5180 = 0
                Else
                    D_SIPS_TB(D_SIPS_CNT).D5180 = .Fields("D5180").Value
                End If

                ' SELKB is reset to "0" for each freshly loaded row, so no row starts in a
                ' selected state.
                D_SIPS_TB(D_SIPS_CNT).SELKB = "0"

                ' The move comes before the counter increment, and the next pass checks EOF on the
                ' new position. The last row is stored, and the loop then stops without reading
                ' past the end.
                .MoveNext()
                D_SIPS_CNT = D_SIPS_CNT + 1
            Loop
            ' Closing releases the recordset once every row has been copied into D_SIPS_TB.
            .Close()
        End With

        ' The label shows the number of rows loaded, followed by the counter suffix.
        lblKENSU.Text = D_SIPS_CNT & " 件"

        intPAGE = 1
        ' Pages hold 20 rows. VB's / gives a floating result, so Ceiling rounds any partial page
        ' up. For example, 41 rows gives 41 / 20 = 2.05, so 3 pages. 20 rows gives exactly 1 page,
        ' and 0 rows gives 0 pages.
        intPAGE_MAX = Math.Ceiling(D_SIPS_CNT / 20)
        ' The display routine runs only after the table, count and page counters are all set.
        ' intPAGE was reset to 1, so each reload starts from the first page whatever page was
        ' shown before.
        Call NSIPS_DATA_HYOUJI()
    End Sub


End Class
