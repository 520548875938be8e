''' <summary>
''' Splits pasted SQL text into non-empty lines and lists them, then runs the stored lines one by
''' one through MSTDB.Execute. Select must be clicked before execute.
''' </summary>
Public Class frm99SQL実行
    Dim SQLTBL() As String
    Dim SQLCNT As Integer

    Private Sub btnSQL_SELECT_Click(sender As Object, e As EventArgs) Handles btnSQL_SELECT.Click
        SQLTBL = txtSQL_INPORT.Text.Split(New String() {vbCrLf}, StringSplitOptions.None)
        SQLCNT = 0
        lvwISQLTBL.Items.Clear()
        For cnt = 0 To SQLTBL.Length - 1
            If SQLTBL(cnt) <> "" Then
                lvwISQLTBL.Items.Add(SQLTBL(cnt))
                ' Packs non-empty lines to the front, e.g. "A","","B" gives SQLTBL(0)="A",
                ' SQLTBL(1)="B", SQLCNT=2.
                SQLTBL(SQLCNT) = SQLTBL(cnt)
                SQLCNT += 1
            End If
        Next
    End Sub

    Private Sub btnSQL_JIKKO_Click(sender As Object, e As EventArgs) Handles btnSQL_JIKKO.Click
        'ＳＱＬの実行（レコード一括）
        For cnt = 0 To SQLCNT - 1
            ' A failing statement shows its message and the loop continues with the next.
            Try
                MSTDB.Execute(SQLTBL(cnt))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Next
        ' Shown even when some statements failed.
        MsgBox("ＳＱＬ実行完了")

    End Sub

    Private Sub frm99SQL実行_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
