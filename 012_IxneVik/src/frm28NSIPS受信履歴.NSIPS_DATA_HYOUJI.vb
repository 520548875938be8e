Partial Public Class frm28NSIPS受信履歴

    '==========================================================================================
    '   NSIPSデータ表示処理（intPAGE のページの20件を一覧に表示する）
    '   配列（HAIRETSU_SETTEI）は 0～19 が一覧の1～20行目
    '==========================================================================================
    Private Sub NSIPS_DATA_HYOUJI()

        Dim i As Integer
        Dim idx As Integer

        For i = 0 To 19
            idx = (intPAGE - 1) * 20 + i
            If idx < D_SIPS_CNT Then
                With D_SIPS_TB(idx)
                    lblCYODT(i).Text = Mid(.D0010, 9, 2) & ":" & Mid(.D0010, 11, 2) & ":" & Mid(.D0010, 13, 2)
                    lblUKENO(i).Text = .D0020
                    lblKANID(i).Text = .D1020
                    lblKANNA(i).Text = .D1030
                    lblRSPNO(i).Text = Mid(.D2080, 1, 4) & "/" & Mid(.D2080, 5, 2) & "/" & Mid(.D2080, 7, 2) & " " & Microsoft.VisualBasic.Right(.D2020, 5)
                    Select Case .D0030
                        Case "A"
                            lblUPKBN(i).Text = "新規"
                        Case "U"
                            lblUPKBN(i).Text = "変更"
                        Case "D"
                            lblUPKBN(i).Text = "削除"
                        Case Else
                            lblUPKBN(i).Text = .D0030
                    End Select
                    '保険種別（cmbSYUBETSU の「n: 名称」の名称）
                    If .D1130 >= 1 And .D1130 <= cmbSYUBETSU.Items.Count Then
                        lblHOKEN(i).Text = Mid(cmbSYUBETSU.Items(.D1130 - 1).ToString, 4)
                    Else
                        lblHOKEN(i).Text = ""
                    End If
                    lblFUTAN(i).Text = .D5140.ToString("#,0")
                    lblYOUKI(i).Text = (.D5150 + .D5160).ToString("#,0")
                End With
            Else
                lblCYODT(i).Text = ""
                lblUKENO(i).Text = ""
                lblKANID(i).Text = ""
                lblKANNA(i).Text = ""
                lblRSPNO(i).Text = ""
                lblUPKBN(i).Text = ""
                lblHOKEN(i).Text = ""
                lblFUTAN(i).Text = ""
                lblYOUKI(i).Text = ""
            End If
        Next

        lblPAGE.Text = intPAGE & "/" & intPAGE_MAX

    End Sub

End Class
