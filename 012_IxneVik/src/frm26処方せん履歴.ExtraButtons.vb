' Button handlers for the prescription history form. One clears D_UMEI rows for the selected
' SEL_CHDAT and SEL_RNO, along with their matching D_UMX2 rows. Another runs the frm01BACKFORM
' dialog against the selected history record and writes the result back. Two picture handlers flip
' picHYOUJI_ON's visibility and redraw the history from page one.
Option Strict Off
Option Explicit On

Imports System.Drawing.Color
Imports System.Net.WebRequestMethods
Imports System.Security.Cryptography


Partial Public Class frm26処方せん履歴
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnKAKE_RESET2.Click
        Try

            Dim SQL As String
            Dim reader As ADODB.Recordset
            Dim D_KANJYA1 As D_MISYU_REC

            D_KANJYA1 = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL)


            SQL = ""
            SQL = SQL & "SELECT * FROM D_UMEI"
            ' Single quotes are doubled so the value stays inside the SQL string literal. The same
            ' filter is repeated in the final DELETE, so both statements must be kept in step.
            SQL = SQL & " WHERE D0010 = '" & Replace(SEL_CHDAT, "'", "''") & "'"
            ' Both bounds are exclusive: for whole numbers this keeps D0030 from 10001 through
            ' 88887.
            SQL = SQL & "   AND D0030 >  10000"
            SQL = SQL & "   AND D0030 <  88888"
            SQL = SQL & "   AND D1000 = '" & Replace(SEL_RNO, "'", "''") & "'"

            RS_D_UMEI = MSTDB.Execute(SQL)
            reader = RS_D_UMEI
            Do While reader.EOF = False
                Dim wsd0010 As String
                Dim wsd0020 As String
                Dim wsd0030 As String
                Dim wsd0040 As String

                wsd0010 = reader.Fields("D0010").Value
                ' CInt followed by storing into a String gives an integer rendering, so 12.0
                ' becomes "12" in the unquoted SQL below.
                wsd0020 = CInt(reader.Fields("D0020").Value)
                wsd0030 = CInt(reader.Fields("D0030").Value)
                wsd0040 = reader.Fields("D0040").Value

                SQL = ""
                ' D_UMX2 rows are removed first because their keys are read from the D_UMEI rows,
                ' which are deleted only after this loop.
                SQL = SQL & "DELETE FROM D_UMX2"
                SQL = SQL & " WHERE D0010 = '" & Replace(wsd0010, "'", "''") & "'"
                SQL = SQL & "   AND D0020 =  " & wsd0020
                SQL = SQL & "   AND D0030 =  " & wsd0030
                SQL = SQL & "   AND D0040 =  " & wsd0040
                MSTDB.Execute(SQL)

                reader.MoveNext()
            Loop
            reader.Close()
            reader = Nothing

            SQL = ""
            SQL = SQL & "DELETE FROM D_UMEI"
            SQL = SQL & " WHERE D0010 = '" & Replace(SEL_CHDAT, "'", "''") & "'"
            SQL = SQL & "   AND D0030 >  10000"
            SQL = SQL & "   AND D0030 <  88888"
            SQL = SQL & "   AND D1000 = '" & Replace(SEL_RNO, "'", "''") & "'"
            MSTDB.Execute(SQL)

            MsgBox("削除完了")

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
    End Sub

    Private Sub btnMEMO_Click(sender As Object, e As EventArgs) Handles btnMEMO.Click
        Try
            ' The shared D_MISYU is loaded with the selected history entry before the dialog
            ' opens.
            D_MISYU = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL)        ' 過去履歴

            SYS_BLACKBACK_FORM = "frm35未収理由"

            Dim frm01 As New IxneVik.frm01BACKFORM
            frm01.ShowDialog()

            ' The entry is copied back and the screen re-edited only when SYS_MISYU_RIYU is True
            ' after the dialog closes. Otherwise the table keeps its old value.
            If SYS_MISYU_RIYU = True Then
                D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL) = D_MISYU   ' 過去履歴
                MISYU_GAMEN_EDIT()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
    End Sub

    REM /*******************************************************************************/
    REM //処理概要　：　表示変更ボタンＯＰＥＮ
    REM //関数名　　：　picHYOUJI_OFF_Click
    REM //戻り値　　：　なし
    REM /*******************************************************************************/
    Private Sub picHYOUJI_OFF_Click(sender As Object, e As EventArgs) Handles picHYOUJI_OFF.Click

        picHYOUJI_ON.Visible = True

        ' Clearing the selection and returning to page 1 makes RIREKI_GAMEN_EDIT redraw from the
        ' start.
        SEL_IDX = -1
        intRIREKI_PAGE = 1

        RIREKI_GAMEN_EDIT()
    End Sub

    REM /*******************************************************************************/
    REM //処理概要　：　表示変更ボタンＯＦＦ
    REM //関数名　　：　picHYOUJI_ON_Click
    REM //戻り値　　：　なし
    REM /*******************************************************************************/
    Private Sub picHYOUJI_ON_Click(sender As Object, e As EventArgs) Handles picHYOUJI_ON.Click

        picHYOUJI_ON.Visible = False

        SEL_IDX = -1
        intRIREKI_PAGE = 1

        RIREKI_GAMEN_EDIT()
    End Sub

End Class
