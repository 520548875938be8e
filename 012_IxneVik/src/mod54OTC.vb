' The item code typed at an OTC stock screen (frm54OTC入出庫, frm54OTC棚卸), on Enter: padded to 13
' digits and looked up in M_ITEM; found, its name is shown and the quantity box takes the focus.
Module mod54OTC
    Friend Sub OTC_JANCD_ENTER(ByVal e As KeyPressEventArgs, ByVal txtJANCD As TextBox, ByVal lblHINMEI As Label, ByVal txtSURYO As TextBox, ByVal lblERRMSG As Label)
        If e.KeyChar <> Chr(13) Then Exit Sub
        e.Handled = True
        lblERRMSG.Text = ""
        If txtJANCD.Text.Length < 13 Then txtJANCD.Text = Strings.Right("0000000000000" & txtJANCD.Text, 13)
        If M_ITEM_GET(txtJANCD.Text) = False Then
            lblERRMSG.Text = "商品コードが商品マスタに登録されていません"
            Exit Sub
        End If
        lblHINMEI.Text = M_ITEM.D0020
        txtSURYO.Focus()
    End Sub
End Module
