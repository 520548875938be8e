' Sets up a shelf-number entry form and lets the user browse shelf numbers. On load it scales
' button images when SYS_BAI_RITSU is not 1 and deletes D_TBAN rows with no matching M_ITEM. It
' then uses M_SYSF_TB(83).PARA4 either to build the detail at once or to hand off to timSTART. For
' the immediate path, SYS_TANA_TITLE decides which controls show. Pressing Enter in txtTANABAN
' reloads lvwTanaDataList, and the up/down buttons reuse that path by sending Enter. SELIDX is
' reset to -1 on load and on each reload.
Imports System.Drawing.Drawing2D

Partial Public Class frm54OTC棚番登録
    Inherits System.Windows.Forms.Form

    'コンボボックスに表示している選択された項目

    Private Sub frm54OTC棚番登録_Load(ByVal sender As Object,
                                  ByVal e As System.EventArgs) Handles MyBase.Load
        Dim SEL_STR As String

        ' Scaling happens only when the factor differs from 1.0. At 0.75 or below the form is also
        ' moved to the left edge and given frm00MAIN's width. For example, 0.75 pins it, while 0.8
        ' keeps whatever resizeForm set.
        If SYS_BAI_RITSU <> 1.0 Then
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            btnDELETE.Image = Magnify(btnDELETE.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            btnZAIUPD.Image = Magnify(btnZAIUPD.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            btnUP.Image = Magnify(btnUP.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            btnDOWN.Image = Magnify(btnDOWN.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            btnIMPORT.Image = Magnify(btnIMPORT.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            btnCLEAR.Image = Magnify(btnCLEAR.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            btnPRINT_MEISAI.Image = Magnify(btnPRINT_MEISAI.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            btnKAKUTEI.Image = Magnify(btnKAKUTEI.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            Label31.Image = Magnify(Label31.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)

            Call resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
            If SYS_BAI_RITSU <= 0.75 Then
                Me.Left = 0
                Me.Width = frm00MAIN.Width
            End If
        End If

        SYS_FORM_NAME = Me.Name

        lblTITLE.Text = SYS_TANA_TITLE

        SELIDX = -1

        lblERRMSG.Text = ""
        lblERRMSG2.Text = ""

        txtTANABAN.Text = ""
        txtTANADAN.Text = ""

        btnADD.Visible = False
        pnlNAIYOU.Visible = False

        Me.ActiveControl = txtTANABAN

        ' The left join picks D_TBAN rows whose D0020 matches no M_ITEM.D0010, and each one is
        ' deleted by key inside the loop. The DELETE runs on MSTDB while this recordset is still
        ' open.
        SEL_STR = "SELECT D_TBAN.D0020 FROM D_TBAN LEFT JOIN M_ITEM ON D_TBAN.D0020 = M_ITEM.D0010 WHERE M_ITEM.D0020 Is Null"
        RS_D_TBAN = MSTDB.Execute(SEL_STR)

        With RS_D_TBAN
            Do Until .EOF

                ' A null key becomes an empty string before the DELETE statement is built.
                If IsDBNull(.Fields("D0020").Value) = True Then
                    D_TBAN.D0020 = ""
                Else
                    D_TBAN.D0020 = .Fields("D0020").Value
                End If

                ' Single quotes are doubled, so a key of O'A becomes 'O''A' inside the SQL
                ' literal.
                SEL_STR = "DELETE FROM D_TBAN WHERE D0020 = '" & Replace(D_TBAN.D0020, "'", "''") & "'"
                MSTDB.Execute(SEL_STR)

                .MoveNext()

            Loop

            .Close()
        End With

        RS_M_KIK2 = Nothing

        If SYS_TANA_TITLE = "棚卸表実棚修正" Then
            lblZAIKO_NAME.Text = "実棚数"
        End If

        '棚卸区分によって処理を変更
        Select Case M_SYSF_TB(83).PARA4
            ' A PARA4 of "1" or "2" builds the detail now and shows PARA3 as a date, and CDate
            ' throws if PARA3 is not a date. Any other value blanks the date, enables timSTART and
            ' exits before the title-specific layout below.
            Case "1", "2" '棚卸日1日だけ・その都度
                Call ZAIKO_MEISAI_SAKUSEI("")
                lblTANADATE.Text = CDate(M_SYSF_TB(83).PARA3).ToString("yyyy年MM月dd日")
            Case Else '締め日方式
                lblTANADATE.Text = ""
                timSTART.Enabled = True
                Exit Sub
        End Select

        '================================================================================
        '　(378)レジ重点棚卸表印字オプション
        '================================================================================
        Select Case SYS_TANA_TITLE
            ' Each visible button shifts one slot: btnIMPORT into btnCLEAR's place, btnCLEAR into
            ' btnPRINT_MEISAI's, and btnPRINT_MEISAI into btnKAKUTEI's, which is hidden. btnZAIUPD
            ' is hidden but still takes btnDANIDO's image.
            Case "OTC棚番登録"
                pnlREPDATE.Visible = False
                pnlTANAICHI.Visible = False
                pnlSURYO.Visible = False
                btnZAIUPD.Visible = False
                btnZAIUPD.Image = btnDANIDO.Image
                btnIMPORT.Visible = True
                btnIMPORT.Top = btnCLEAR.Top
                btnIMPORT.Left = btnCLEAR.Left
                btnCLEAR.Visible = True
                btnCLEAR.Left = btnPRINT_MEISAI.Left
                btnPRINT_MEISAI.Visible = True
                btnPRINT_MEISAI.Left = btnKAKUTEI.Left
                btnKAKUTEI.Visible = False

            ' For this title cmbPAGE gets the distinct non-null D0060 values in ascending order.
            ' The shelf and tier entry controls are hidden in favour of pnlTANAICHI at Left 200.
            Case "棚卸表実棚修正"
                '   　棚卸表実棚修正で追加　'
                lblPRDATE.Text = M_SYSF_TB(92).PARA2
                cmbPAGE.Items.Clear()
                SEL_STR = "SELECT D0060 FROM D_TBAN GROUP BY D0060 ORDER BY D0060"

                With MSTDB.Execute(SEL_STR)
                    Do While Not .EOF
                        If IsDBNull(.Fields("D0060").Value) = False Then
                            cmbPAGE.Items.Add(CStr(.Fields("D0060").Value))
                        End If
                        .MoveNext()
                    Loop
                    .Close()
                End With
                txtTANABAN.Visible = False
                txtTANADAN.Visible = False
                btnTBAN_DWN.Visible = False
                btnTBAN_UP.Visible = False
                btnTDAN_DWN.Visible = False
                btnTDAN_UP.Visible = False
                pnlTANAICHI.Visible = True
                pnlTANAICHI.Left = 200
                lblMODE2.Visible = False
                txtJANCD.Visible = False
                btnKENSAKU.Visible = False
                pnlREPDATE.Visible = True
                btnIMPORT.Visible = False
                btnCLEAR.Visible = False

        End Select

    End Sub

    '================================================================================
    '　(378)レジ重点棚卸表印字オプション
    '　(389)棚卸表実棚修正に追加
    '================================================================================
    Private Sub txtTANABAN_KeyPress(sender As Object,
                                    e As System.Windows.Forms.KeyPressEventArgs) Handles txtTANABAN.KeyPress

        Try

            lblERRMSG.Text = ""
            lblERRMSG2.Text = ""

            ' Enter is marked handled and starts the reload, while every other key goes to the
            ' digit filter in the Else branch.
            If e.KeyChar = Chr(13) Then
                e.Handled = True

                If txtTANABAN.Text = "" Then
                    lblERRMSG.Text = "棚番を入力してください。"
                    Exit Sub
                End If

                ' More than four characters clears the box. For example, "1234" is accepted and
                ' "12345" is rejected.
                If txtTANABAN.Text.Length > 4 Then
                    txtTANABAN.Text = ""
                    lblERRMSG.Text = "棚番は４桁以内で入力してください。"
                    Exit Sub
                End If

                lvwTanaDataList.Items.Clear()

                SELIDX = -1

                ' When D_TBAN_GETALL returns True, entries 0 to D_TBAN_CNT - 1 of D_TBAN_TB are
                ' added with a white background; otherwise the list stays empty.
                If D_TBAN_GETALL(txtTANABAN.Text, 0, 0) = True Then

                    For Counter As Integer = 0 To D_TBAN_CNT - 1
                        lvwTanaDataList_ADD(D_TBAN_TB(Counter), Color.White)
                    Next Counter
                End If
                ' The tier box is cleared and focused so input moves on to the tier.
                txtTANADAN.Text = ""
                txtTANADAN.Focus()
            Else
                ' Only the digits 0 to 9 and Backspace reach the text box.
                If ((e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack) Then
                    e.Handled = True
                End If
            End If

        Catch ex As Exception
            ' Any exception is shown in lblERRMSG instead of propagating.
            lblERRMSG.Text = ex.Message
        End Try

    End Sub

    Private Sub btnTBAN_DWN_Click(sender As Object,
                                  e As System.EventArgs) Handles btnTBAN_DWN.Click

        ' A blank or non-numeric value becomes "1", and "1" returns without a reload. Anything
        ' else is decremented, so "5" becomes "4".
        If txtTANABAN.Text = "" Then
            txtTANABAN.Text = "1"
        ElseIf txtTANABAN.Text = "1" Then
            Exit Sub
        ElseIf IsNumeric(txtTANABAN.Text) Then
            txtTANABAN.Text = CInt(txtTANABAN.Text) - 1
        Else
            txtTANABAN.Text = "1"
        End If

        txtTANADAN.Text = ""
        txtTANABAN.Focus()
        ' Focus must come first so the queued Enter reaches txtTANABAN's KeyPress. The list then
        ' reloads through the same validation as typed input.
        SendKeys.Send("{ENTER}")

    End Sub

    Private Sub btnTBAN_UP_Click(sender As Object,
                                 e As System.EventArgs) Handles btnTBAN_UP.Click

        Dim WK_TANABAN As Integer

        If txtTANABAN.Text = "" Then
            txtTANABAN.Text = "1"
        ElseIf IsNumeric(txtTANABAN.Text) Then
            ' There is no upper bound here. "9999" becomes "10000", which the four-character check
            ' then clears with an error.
            WK_TANABAN = CInt(txtTANABAN.Text) + 1

            txtTANABAN.Text = WK_TANABAN
        Else
            txtTANABAN.Text = "1"
        End If
        txtTANADAN.Text = ""
        txtTANABAN.Focus()
        SendKeys.Send("{ENTER}")

    End Sub

    Private Sub TABABAN_HYOUJI()

    End Sub
End Class
