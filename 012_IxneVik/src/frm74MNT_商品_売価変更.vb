''' <summary>
''' A dialog for editing one pending price change on the shared M_ITEM record. Load fills the fields
''' from the saved BAIHEN_* values, or from the item's current D0050, D0240 and D0060 when
''' BAIHEN_HDATE is empty. Update checks that all three fields are numeric, writes them and the date
''' back to M_ITEM, then closes. Delete empties only the date, and Cancel closes without writing.
''' The key handlers allow only digits and pass focus on Enter from date to BAIKA, TEIKA, GENKA and
''' the update button.
''' </summary>
Public Class frm74MNT_商品_売価変更

    Private Sub frm74MNT_売価変更_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Formatting and re-parsing drops the time, so the range runs from tomorrow at midnight to
        ' one month from today. At 15:00 on any day, MinDate is the next day at 00:00.
        dtpHDATE.MinDate = DateAdd(DateInterval.Day, 1, CDate(Now.ToString("yyyy/MM/dd")))
        dtpHDATE.MaxDate = DateAdd(DateInterval.Month, 1, CDate(Now.ToString("yyyy/MM/dd")))

        ' An empty BAIHEN_HDATE means no change is pending, so there is nothing to delete.
        If M_ITEM.BAIHEN_HDATE = "" Then
            dtpHDATE.Value = dtpHDATE.MinDate
            txtBAIKA.Text = M_ITEM.D0050
            txtTEIKA.Text = M_ITEM.D0240
            ' The "F" format gives two decimals by default, so 120.5 shows as 120.50.
            txtGENKA.Text = M_ITEM.D0060.ToString("F")
            btnDELETE.Visible = False
        Else
            ' The stored date must fall between MinDate and MaxDate, or setting Value throws, so an
            ' earlier date is shown as MinDate.
            Dim hdate As Date = CDate(M_ITEM.BAIHEN_HDATE)
            If hdate < dtpHDATE.MinDate Then hdate = dtpHDATE.MinDate
            dtpHDATE.Value = hdate
            txtBAIKA.Text = M_ITEM.BAIHEN_BAIKA
            txtTEIKA.Text = M_ITEM.BAIHEN_TEIKA
            txtGENKA.Text = M_ITEM.BAIHEN_GENKA
            btnDELETE.Visible = True
        End If
    End Sub

    Private Sub btnUPDATE_Click(sender As Object, e As EventArgs) Handles btnUPDATE.Click
        ' Or does not short-circuit, so all three fields are checked. An empty field also fails
        ' IsNumeric, and so does text pasted past the key filters.
        If Not IsNumeric(txtBAIKA.Text) Or Not IsNumeric(txtTEIKA.Text) Or Not IsNumeric(txtGENKA.Text) Then
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "数値を入力してください。", True)
            Exit Sub
        End If
        '変更データを反映
        M_ITEM.BAIHEN_HDATE = dtpHDATE.Value.ToString("yyyy/MM/dd")
        M_ITEM.BAIHEN_BAIKA = txtBAIKA.Text
        M_ITEM.BAIHEN_TEIKA = txtTEIKA.Text
        M_ITEM.BAIHEN_GENKA = txtGENKA.Text
        Me.Close()
    End Sub

    Private Sub btnDELETE_Click(sender As Object, e As EventArgs) Handles btnDELETE.Click
        '変更データを削除
        M_ITEM.BAIHEN_HDATE = ""
        Me.Close()
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        '無処理
        Me.Close()
    End Sub

    Private Sub dtpHDATE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dtpHDATE.KeyPress
        If (e.KeyChar = ControlChars.Cr) Then
            e.Handled = True
            txtBAIKA.Focus()
        Else
            '数字以外は入力させない
            If ((e.KeyChar < "0"c Or "9"c < e.KeyChar) And e.KeyChar <> vbBack) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtBAIKA_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBAIKA.KeyPress
        If (e.KeyChar = ControlChars.Cr) Then
            e.Handled = True
            txtTEIKA.Focus()
        Else
            '数字以外は入力させない
            If ((e.KeyChar < "0"c Or "9"c < e.KeyChar) And e.KeyChar <> vbBack) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtTEIKA_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTEIKA.KeyPress
        If (e.KeyChar = ControlChars.Cr) Then
            e.Handled = True
            txtGENKA.Focus()
        Else
            '数字以外は入力させない
            If ((e.KeyChar < "0"c Or "9"c < e.KeyChar) And e.KeyChar <> vbBack) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtGENKA_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtGENKA.KeyPress
        If (e.KeyChar = ControlChars.Cr) Then
            e.Handled = True
            btnUPDATE.Focus()
        Else
            '数字以外は入力させない
            If ((e.KeyChar < "0"c Or "9"c < e.KeyChar) And e.KeyChar <> vbBack And e.KeyChar <> "."c) Then
                e.Handled = True
            End If
        End If
    End Sub
End Class
