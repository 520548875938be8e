' Colour picker of the key screens (frm81MNT_キー割付, frm70MNT_KIHON, frm70MNT_基本_子機).
' In: frm81MNT_キー割付_COLOR, the present colour "R,G,B". Out: frm81MNT_キー割付_COLOR, the chosen
' "R,G,B" ("" when cancelled), and frm81MNT_キー割付_MOJI, the text colour ("0" white, "1" black).
Public Class frm82MNT_色割付
    Private ReadOnly IRO() As String = {"255,255,255", "192,192,192", "128,128,128", "0,0,0", "255,0,0", "255,128,0", "255,255,0", "128,255,0", "0,255,0", "0,255,255", "0,128,255", "0,0,255", "128,0,255", "255,0,255", "255,128,192", "128,64,0", "128,0,0", "0,128,0", "0,0,128", "0,128,128", "255,192,192", "255,255,192", "192,255,192", "192,224,255"}

    Private Sub frm82MNT_色割付_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each strIRO As String In IRO
            Dim ary() As String = strIRO.Split(","c)
            Dim btn As New Button With {.Size = New Size(60, 60), .Tag = strIRO, .FlatStyle = FlatStyle.Flat}
            btn.BackColor = ColorTranslator.FromOle(RGB(ary(0), ary(1), ary(2)))
            AddHandler btn.Click, AddressOf btnIRO_Click
            pnlIRO.Controls.Add(btn)
        Next
        If frm81MNT_キー割付_COLOR <> "" AndAlso frm81MNT_キー割付_COLOR.Split(","c).Length >= 3 Then
            Dim ary() As String = frm81MNT_キー割付_COLOR.Split(","c)
            lblSAMPLE.BackColor = ColorTranslator.FromOle(RGB(ary(0), ary(1), ary(2)))
        End If
        radKURO.Checked = (frm81MNT_キー割付_MOJI <> "0")
        radSHIRO.Checked = (frm81MNT_キー割付_MOJI = "0")
    End Sub

    Private Sub btnIRO_Click(sender As Object, e As EventArgs)
        frm81MNT_キー割付_COLOR = CStr(DirectCast(sender, Button).Tag)
        frm81MNT_キー割付_MOJI = If(radSHIRO.Checked, "0", "1")
        Me.Close()
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        frm81MNT_キー割付_COLOR = ""
        Me.Close()
    End Sub
End Class
