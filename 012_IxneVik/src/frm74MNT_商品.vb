' Sets up and drives a product maintenance form. Load scales images and layout, records the form
' name in shared globals, fills the department, category, supplier and results lists from shared
' tables, and can start a direct lookup from a passed-in code. FormClosing undoes the form-name
' change and reloads the department table. KeyDown maps Escape, F4, F9 and Add/F12 to the button
' handlers.
Partial Class frm74MNT_商品
    Inherits System.Windows.Forms.Form

    Private Sub frm74MNT_商品_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' Only when SYS_BAI_RITSU differs from 1 are the button images passed through Magnify
            ' and the form resized against frm00MAIN.
            If SYS_BAI_RITSU <> 1 Then
                btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                btnUPDATE.Image = Magnify(btnUPDATE.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                btnTSUIKA.Image = Magnify(btnTSUIKA.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                btnHENKO.Image = Magnify(btnHENKO.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                btnDELETE.Image = Magnify(btnDELETE.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
                ' At 0.75 or less the form is pinned to the left edge and given frm00MAIN's full
                ' width.
                If SYS_BAI_RITSU <= 0.75 Then
                    Me.Left = 0
                    Me.Width = frm00MAIN.Width
                End If
                ' Row labels follow the scaled combo height plus 2, and the two buttons add 2
                ' more; for example, a combo 21 high gives labels of 23 and buttons of 25.
                Dim hh As Integer = cmbBUMON2.Height + 2
                Label13.Height = hh
                Label26.Height = hh
                Label56.Height = hh
                Label55.Height = hh
                Label58.Height = hh
                Label57.Height = hh
                Label12.Height = hh

                btnKENSAKU.Height = hh + 2
                btnINSTORE.Height = hh + 2
                Label54.Height = hh
                Label41.Height = hh
                Label59.Height = hh
                Label60.Height = hh

            End If
            TraceOut("【" & Me.Name & "】開始", 0)
            ' The previous form name is saved here so FormClosing can put it back.
            SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
            SYS_FORM_NAME = Me.Name

            If M_SYSF_TB(15).PARA1 = "1" Then Me.TopMost = True
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

            ' KENSAKU stays 1 while the lists are filled and is set back to 0 near the end; an
            ' exception before then leaves it at 1, because the Catch does not reset it.
            KENSAKU = 1
            ' System setting 86 decides which of the two sort labels is shown in white.
            If M_SYSF_TB(86).PARA1 = "1" Then
                Me.lblSORT1.ForeColor = Color.White
                Me.lblSORT2.ForeColor = Color.Black
            Else

                Me.lblSORT1.ForeColor = Color.Black
                Me.lblSORT2.ForeColor = Color.White
            End If

            GAMEN_CLEAR()

            btnJAN_HENKO.Left = btnHYOJI.Left
            btnJAN_HENKO.Top = btnHYOJI.Top

            Me.lblKENSU.Text = ""
            cmbBUMON.IntegralHeight = False
            cmbBUMON.MaxDropDownItems = 10
            cmbBUMON.Items.Clear()
            cmbBUMON2.IntegralHeight = False
            cmbBUMON2.MaxDropDownItems = 10
            cmbBUMON2.Items.Clear()
            ' Because "全て" comes first, department row ix sits at item ix+1 in cmbBUMON2 but at
            ' item ix in cmbBUMON.
            cmbBUMON2.Items.Add("全て")
            If M_BUMN_GETALL("OTC") Then
                For ix As Integer = 0 To M_BUMN_CNT - 1
                    cmbBUMON.Items.Add(M_BUMN_TB(ix).D0010 & " " & M_BUMN_TB(ix).D0030)
                    cmbBUMON2.Items.Add(M_BUMN_TB(ix).D0010 & " " & M_BUMN_TB(ix).D0030)
                Next
            End If
            btnONRSVR_TOUROKU.Visible = False
            HOUJUN_BUMON = 0
            If M_BUMN_CNT >= 4 Then


                ' HOUJUN_BUMON becomes 1 only when the first four department rows match these
                ' exact codes 5 to 8 with these names, in this order.
                If M_BUMN_TB(0).D0010 = 5 And M_BUMN_TB(0).D0030 = "医薬品" And
                    M_BUMN_TB(1).D0010 = 6 And M_BUMN_TB(1).D0030 = "医療機器" And
                    M_BUMN_TB(2).D0010 = 7 And M_BUMN_TB(2).D0030 = "雑貨・化粧品" And
                    M_BUMN_TB(3).D0010 = 8 And M_BUMN_TB(3).D0030 = "菓子・食料品" Then
                    HOUJUN_BUMON = 1
                    ' The hidden button is shown only when system setting 9 is "TEST".
                    If M_SYSF_TB(9).PARA1 = "TEST" Then btnONRSVR_TOUROKU.Visible = True
                End If
            End If

            cmbBUNRUI.IntegralHeight = False
            cmbBUNRUI.MaxDropDownItems = 10
            cmbBUNRUI.Items.Clear()
            ' Each category combo gets one leading entry, so category row ix appears at item ix+1
            ' in both.
            cmbBUNRUI.Items.Add("設定しない")
            cmbBUNRUI20.Items.Clear()
            cmbBUNRUI20.Items.Add("全て")
            If M_BRUI_GETALL(0) Then
                For ix As Integer = 0 To M_BRUI_CNT - 1
                    cmbBUNRUI.Items.Add(M_BRUI_TB(ix).D0010 & " " & M_BRUI_TB(ix).D0020)
                    cmbBUNRUI20.Items.Add(M_BRUI_TB(ix).D0010 & " " & M_BRUI_TB(ix).D0020)
                Next
            End If

            cmbSHIIRE.Items.Clear()
            cmbSHIIRE.Items.Add("設定しない")
            If M_SIRE_GETALL() Then
                For ix As Integer = 0 To M_SIRE_CNT - 1
                    ' Supplier code 888 ends the list, and M_SIRE_CNT is cut to its index. For
                    ' example, if it is at index 3, the count becomes 3 and only rows 0 to 2 are
                    ' listed.
                    If M_SIRE_TB(ix).D0010 = 888 Then
                        M_SIRE_CNT = ix
                        Exit For
                    End If
                    cmbSHIIRE.Items.Add(M_SIRE_TB(ix).D0010 & " " & M_SIRE_TB(ix).D0020)
                Next
            End If

            cmbJISSEKI.Items.Clear()
            cmbJISSEKI.Items.Add("売上")
            cmbJISSEKI.Items.Add("在庫")
            cmbJISSEKI.SelectedIndex = 0

            Me.ActiveControl = txtCODE
            txtCODE.ContextMenu = New ContextMenu

            ToolTip1.SetToolTip(txtNAME, "")

            KENSAKU = 0

            ' With a passed-in code, the form is narrowed to the left edge of lvwICHIRAN so the
            ' list falls outside it, and timDIRECT is started with the code already filled in.
            If frm74MNT_JAN <> "" Then
                Me.Width = lvwICHIRAN.Left
                lblERRMSG.Width = lvwICHIRAN.Left - 50
                txtCODE.Text = frm74MNT_JAN
                timDIRECT.Enabled = True
            End If

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "frm72MNT_BUMON_Load", ex.Message)
        End Try

    End Sub
    Private Sub ME_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        TraceOut("【" & Me.Name & "】終了", 0)
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
        ' Reloads departments with an empty argument, replacing the table that Load filled with
        ' "OTC".
        M_BUMN_GETALL("")
    End Sub

    Private Sub frm74MNT_商品_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyData

            Case Keys.Escape
                ' Escape cancels the open edit panel if it is visible; otherwise it closes the
                ' form.
                If Panel1.Visible = True Then
                    btnCANCEL_Click(sender, e)
                Else
                    btnCLOSE_Click(sender, e)
                End If

            Case Keys.F4
                ' F4 and F9 do nothing while their buttons are hidden, but Add and F12 always call
                ' update.
                If btnPRINT.Visible = False Then Exit Select
                btnPRINT_Click(sender, e)

            Case Keys.F9
                If btnDELETE.Visible = False Then Exit Select
                btnDELETE_Click(sender, e)

            Case Keys.Add, Keys.F12
                btnUPDATE_Click(sender, e)

        End Select

    End Sub


End Class
