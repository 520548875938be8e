''' <summary>
''' A maintenance form that runs a query typed into txtSQL through MSTDB and lists the result in a
''' ListView, recording each column's name and ADO type by position. Context-menu actions then turn
''' the selected row, or the query's table and WHERE clause, into INSERT, UPDATE or DELETE text.
''' That text goes into the first empty of four edit boxes, and each box has its own execute and
''' clear buttons. The query must be run first, because the generated statements read the column
''' arrays and list items it fills. Another button reformats txtEDATE and passes it to
''' ZAIKO_MEISAI_SAKUSEI2.
''' </summary>
Public Class frm95RECOVERY


    Private Sub frm95RECOVERY_Load(sender As Object, e As EventArgs) Handles MyBase.Load


    End Sub

    ''' <summary>
    ''' The Using block disposes the modal form once its dialog closes.
    ''' </summary>
    Private Sub btnFKEY01_Click(sender As Object, e As EventArgs) Handles btnFKEY01.Click

        Using fm10 As New frm10売上登録
            fm10.ShowDialog()
        End Using


    End Sub

    ''' <summary>
    ''' Runs the query text unchanged; an exception here is caught and no message is shown.
    ''' </summary>
    Private Sub btnJIKKO_Click(sender As Object, e As EventArgs)
        Try

            'SQLの実行
            Call MSTDB.Execute(txtSQL.Text)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' RETSU is the column count of the last query run, and FLDNAME and FLDTYPE hold its column
    ''' names and ADO type codes by position; the context-menu handlers read all three.
    ''' </summary>
    Dim RETSU As Integer = 0
    Dim FLDNAME() As String
    Dim FLDTYPE() As String
    Private Sub btnSQL1_Click(sender As Object, e As EventArgs) Handles btnSQL1.Click

        Dim RS As ADODB.Recordset
        Dim FLD As ADODB.Field
        Dim J As Integer
        Dim strDATA As String
        'SQLの実行
        Try
        RS = MSTDB.Execute(txtSQL.Text)

        ' Clear removes the columns as well as the rows, so the headers are rebuilt for every
        ' query.
        Me.lvwImportDataList.Clear()
        RETSU = 0


        '項目名の設定
        For Each FLD In RS.Fields
            ' Resizing to RETSU on each pass leaves both arrays with exactly one slot per column
            ' of this result.
            ReDim Preserve FLDNAME(RETSU)
            ReDim Preserve FLDTYPE(RETSU)
            FLDNAME(RETSU) = FLD.Name

            ' FLDTYPE is a String array, so the enum is stored as its numeric text; adInteger
            ' becomes "3", which the handlers compare with 3.
            FLDTYPE(RETSU) = FLD.Type

            ' Integer columns are right-aligned and all other types left-aligned, each 100 pixels
            ' wide.
            Select Case FLD.Type
                Case ADODB.DataTypeEnum.adInteger
                    lvwImportDataList.Columns.Add(FLD.Name, 100, HorizontalAlignment.Right)
                Case Else
                    lvwImportDataList.Columns.Add(FLD.Name, 100, HorizontalAlignment.Left)
            End Select
            RETSU = RETSU + 1
        Next


        '表示データの設定
        With RS
            Do Until .EOF
                '１行目データの設定
                strDATA = ""
                ' A database null is shown as empty text.
                If IsDBNull(.Fields(0).Value) Then
                    strDATA = ""
                Else
                    strDATA = .Fields(0).Value
                End If
                Dim itmX As New ListViewItem(strDATA)
                itmX.UseItemStyleForSubItems = False

                For J = 1 To RETSU - 1
                    If IsDBNull(.Fields(J).Value) Then
                        strDATA = ""
                    Else
                        strDATA = .Fields(J).Value
                    End If
                    itmX.SubItems.Add(strDATA)
                Next

                Me.lvwImportDataList.Items.Add(itmX)

                .MoveNext()
            Loop
        End With

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' State is a set of flags, so a bitwise test checks for the open flag before closing.
            If RS IsNot Nothing AndAlso (RS.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then RS.Close()
        End Try
        RS = Nothing
    End Sub

    Private Sub ContextMenu_INSERT_Click(sender As Object, e As EventArgs) Handles ContextMenu_INSERT.Click

        ' A row must be selected, since its cells supply the values.
        If Me.lvwImportDataList.SelectedItems.Count = 0 Then Exit Sub

        Dim rowVAL As Integer = Me.lvwImportDataList.SelectedItems(0).Index
        Dim strFIELD As String = ""
        Dim strVALUE As String = ""
        Dim SQL() As String

        '項目の設定

        For I = 0 To RETSU - 1
            ' The first column opens both lists. Example: columns CODE (type 3) and NAME, a row
            ' holding 10 and A'B, gives (CODE,NAME) and (10,'A''B').
            If I = 0 Then
                strFIELD = "(" & FLDNAME(I)
                ' Type 3 is written unquoted; every other type is quoted, with single quotes
                ' doubled.
                If FLDTYPE(I) = 3 Then
                    strVALUE = "(" & lvwImportDataList.Items(rowVAL).SubItems(I).Text
                Else
                    strVALUE = "(" & "'" & lvwImportDataList.Items(rowVAL).SubItems(I).Text.Replace("'", "''") & "'"
                End If

            Else
                strFIELD = strFIELD & "," & FLDNAME(I)
                If FLDTYPE(I) = 3 Then
                    strVALUE = strVALUE & "," & lvwImportDataList.Items(rowVAL).SubItems(I).Text
                Else
                    strVALUE = strVALUE & "," & "'" & lvwImportDataList.Items(rowVAL).SubItems(I).Text.Replace("'", "''") & "'"
                End If
            End If
        Next

        strFIELD = strFIELD & ")"
        strVALUE = strVALUE & ")"

        ' The query is split on single spaces, and the token right after an exact, case-sensitive
        ' "FROM" is taken as the table name; each such token produces one statement.
        SQL = txtSQL.Text.Split(" ")

        For I = 0 To SQL.Length - 1
            If SQL(I) = "FROM" Then
                Dim strSQL As String = "INSERT INTO " & SQL(I + 1) & " " & strFIELD & " VALUES " & strVALUE
                Call SET_SQL(strSQL)
            End If
        Next



    End Sub

    Private Sub ContextMenu_UPDATE_Click(sender As Object, e As EventArgs) Handles ContextMenu_UPDATE.Click

        If Me.lvwImportDataList.SelectedItems.Count = 0 Then Exit Sub

        Dim rowVAL As Integer = Me.lvwImportDataList.SelectedItems(0).Index
        Dim strITEM As String = ""
        Dim SQL() As String

        '項目の設定
        For I = 0 To RETSU - 1
            If I = 0 Then
                ' Every listed column goes into the SET list, the first one included.
                strITEM = "SET " & FLDNAME(I) & " = "
                If FLDTYPE(I) = 3 Then
                    strITEM = strITEM & lvwImportDataList.Items(rowVAL).SubItems(I).Text
                Else
                    strITEM = strITEM & "'" & lvwImportDataList.Items(rowVAL).SubItems(I).Text.Replace("'", "''") & "'"
                End If
            Else
                strITEM = strITEM & "," & FLDNAME(I) & " = "
                If FLDTYPE(I) = 3 Then
                    strITEM = strITEM & lvwImportDataList.Items(rowVAL).SubItems(I).Text
                Else
                    strITEM = strITEM & "'" & lvwImportDataList.Items(rowVAL).SubItems(I).Text.Replace("'", "''") & "'"
                End If
            End If
        Next

        SQL = txtSQL.Text.Split(" ")

        For I = 0 To SQL.Length - 1
            If SQL(I) = "FROM" Then
                Dim strSQL As String = "UPDATE " & SQL(I + 1) & " " & strITEM
                ' Mid is 1-based; from the first "WHERE" to the end is copied. Example: "SELECT *
                ' FROM T_A WHERE CODE = 5" gives "UPDATE T_A SET ... WHERE CODE = 5".
                For J = 1 To txtSQL.Text.Length
                    If Mid(txtSQL.Text, J, 5) = "WHERE" Then
                        strSQL = strSQL & " " & Mid(txtSQL.Text, J)
                    End If
                Next
                Call SET_SQL(strSQL)
            End If
        Next


    End Sub

    Private Sub ContextMenu_DELETE_Click(sender As Object, e As EventArgs) Handles ContextMenu_DELETE.Click

        Dim SQL() As String
        SQL = txtSQL.Text.Split(" ")
        For I = 0 To SQL.Length - 1
            If SQL(I) = "FROM" Then
                ' No row selection is used, so the statement covers every row matched by the
                ' query's WHERE clause, or the whole table when there is none.
                Dim strSQL As String = "DELETE FROM " & SQL(I + 1)
                For J = 1 To txtSQL.Text.Length
                    If Mid(txtSQL.Text, J, 5) = "WHERE" Then
                        strSQL = strSQL & " " & Mid(txtSQL.Text, J)
                    End If
                Next
                Call SET_SQL(strSQL)
            End If
        Next


    End Sub
    ''' <summary>
    ''' Boxes are filled in order 1 to 4; when all four hold text, the user is told there is no free
    ''' slot and the statement is dropped.
    ''' </summary>
    Private Sub SET_SQL(strSQL As String)
        If txtEDITSQL1.Text = "" Then
            txtEDITSQL1.Text = strSQL
        ElseIf txtEDITSQL2.Text = "" Then
            txtEDITSQL2.Text = strSQL
        ElseIf txtEDITSQL3.Text = "" Then
            txtEDITSQL3.Text = strSQL
        ElseIf txtEDITSQL4.Text = "" Then
            txtEDITSQL4.Text = strSQL
        Else
            MsgBox("セット先に空きがありません")
        End If
    End Sub
    ''' <summary>
    ''' Runs whatever text is in box 1, including hand edits; errors are shown in a message box.
    ''' </summary>
    Private Sub btnEXESQL1_Click(sender As Object, e As EventArgs) Handles btnEXESQL1.Click

        Try

            'SQLの実行
            Call MSTDB.Execute(txtEDITSQL1.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnEXESQL2_Click(sender As Object, e As EventArgs) Handles btnEXESQL2.Click

        Try
            'SQLの実行
            Call MSTDB.Execute(txtEDITSQL2.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub btnEXESQL3_Click(sender As Object, e As EventArgs) Handles btnEXESQL3.Click

        Try
            'SQLの実行
            Call MSTDB.Execute(txtEDITSQL3.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub btnEXESQL4_Click(sender As Object, e As EventArgs) Handles btnEXESQL4.Click

        Try
            'SQLの実行
            Call MSTDB.Execute(txtEDITSQL4.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Emptying a box makes it available to SET_SQL again.
    ''' </summary>
    Private Sub btnCLEAR1_Click(sender As Object, e As EventArgs) Handles btnCLEAR1.Click
        txtEDITSQL1.Text = ""
    End Sub

    Private Sub btnCLEAR2_Click(sender As Object, e As EventArgs) Handles btnCLEAR2.Click
        txtEDITSQL2.Text = ""
    End Sub

    Private Sub btnCLEAR3_Click(sender As Object, e As EventArgs) Handles btnCLEAR3.Click
        txtEDITSQL3.Text = ""
    End Sub

    Private Sub btnCLEAR4_Click(sender As Object, e As EventArgs) Handles btnCLEAR4.Click
        txtEDITSQL4.Text = ""
    End Sub

    Private Sub btnURIZAI_Click(sender As Object, e As EventArgs) Handles btnURIZAI.Click

        Try
            ' txtEDATE is read as eight digits in year, month, day order; "12345678" becomes
            ' "1234/56/78".
            Dim strDATE As String = Mid(txtEDATE.Text, 1, 4) & "/" _
            & Mid(txtEDATE.Text, 5, 2) & "/" _
            & Mid(txtEDATE.Text, 7, 2)

            ' The first argument is PARA1 of the M_SYSF_TB entry at index 83.
            Call ZAIKO_MEISAI_SAKUSEI2(M_SYSF_TB(83).PARA1, strDATE)

        Catch ex As Exception
            ' Errors are reported through ERROR_MESSAGE with this handler's name.
            Call ERROR_MESSAGE("", "btnURIZAI_Click", ex.Message)
        End Try

    End Sub

End Class
