' Partial form code for entering and editing purchase-type slips. The fields are slip type, a mode
' field (empty means a new slip, "1" means editing an existing one), supplier, slip date, slip
' number, department and cost totals, and pressing Enter in each field's KeyPress handler moves to
' the next. The slip-number handler validates the inputs and looks the slip up with D_SIRE_GET. It
' rejects a new slip that already exists and an edit of one that does not. SET_HENKOU_DATA fills
' the screen from the record in D_SIRE, showing line items through SET_HENKOU_MEISAI_DATA when
' D0170 is "1", and MEISAI_NYURYOKU lays out the totals panel. Combo positions are used directly
' as indexes into M_SIRE_TB, M_TENP_TB and M_BUMN_TB, so combo order must match table order.
Partial Public Class frm50仕入伝票登録
    Inherits System.Windows.Forms.Form

#Region "変更時の初期設定 （SET_HENKOU_DATA)"
    ''' <summary>
    ''' Fills every header field from the record already held in D_SIRE and switches the screen into
    ''' edit mode; strKUBUN is not read. Any exception is reported through ERROR_MESSAGE with the
    ''' form name and this method's name, leaving the screen partly filled.
    ''' </summary>
    Private Sub SET_HENKOU_DATA(ByVal strKUBUN As String)

        Try
            btnUPDATE.Image = btnHENKO.Image
            btnUPDATE.Visible = True
            btnDELETE.Visible = True

            cmbDENKBN.Visible = True
            cmbSHIIRE.Visible = True
            txtDENDT.Visible = True
            txtDENNO.Visible = True
            cmbBUMON.Visible = True
            cmbTAXKBN.Visible = True

            txtGENKAKEI.Visible = True
            txtTAXKEI.Visible = True

            ' D6 pads the key to six digits, so 42 is shown as "000042".
            lblRKEY.Text = D_SIRE.D0010.ToString("D6")

            ' The matching position in M_BUMN_TB becomes the combo index, and that row also
            ' supplies the tax class and the rate label. If no row matches, the department combo
            ' keeps its previous selection.
            For I = 0 To M_BUMN_CNT - 1
                If M_BUMN_TB(I).D0010 = D_SIRE.D0060 Then
                    cmbBUMON.SelectedIndex = I
                    cmbTAXKBN.SelectedIndex = M_BUMN_TB(I).D0050
                    lblTAXRIT.Text = M_BUMN_TB(I).D0090 & "%"
                    Exit For
                End If
            Next

            ' Maps the stored type code to a combo position: 10→0, 20→1, 30→2, 40→3, 50→4, 51→5.
            ' Any other code clears the selection. Setting the index raises
            ' cmbDENKBN_SelectedIndexChanged, which reloads the supplier list and clears txtRIYU,
            ' so the supplier list and the reason text must be filled after this step, as the code
            ' below does.
            Select Case D_SIRE.D0030
                Case Is = 10
                    cmbDENKBN.SelectedIndex = 0
                Case Is = 20
                    cmbDENKBN.SelectedIndex = 1
                Case Is = 30
                    cmbDENKBN.SelectedIndex = 2
                Case Is = 40
                    cmbDENKBN.SelectedIndex = 3
                Case Is = 50
                    cmbDENKBN.SelectedIndex = 4
                Case Is = 51
                    cmbDENKBN.SelectedIndex = 5
                Case Else
                    cmbDENKBN.SelectedIndex = -1
            End Select
            txtDENKBN.Text = cmbDENKBN.Text
            ' "1" marks edit mode, which txtDENNO_KeyPress later checks so that a missing slip is
            ' rejected rather than an existing one.
            txtKUBUN.Text = "1"
            lblKUBUN1.BackColor = Color.Transparent
            lblKUBUN2.BackColor = Color.LightPink

            cmbSHIIRE.Items.Clear()
            ' Codes 10, 20 and 30 list entries from M_SIRE_TB, and codes 50 and 51 list entries
            ' from M_TENP_TB. Code 40 loads no entries and selects nothing. The saved D0040 is
            ' matched against the chosen table to pick the combo position.
            Select Case D_SIRE.D0030
                Case Is = 10, Is = 20, Is = 30
                    For I = 0 To M_SIRE_CNT - 1
                        cmbSHIIRE.Items.Add(M_SIRE_TB(I).D0020)
                    Next
                    For I = 0 To M_SIRE_CNT - 1
                        If M_SIRE_TB(I).D0010 = D_SIRE.D0040 Then
                            cmbSHIIRE.SelectedIndex = I
                            Exit For
                        End If
                    Next
                Case Is = 50, Is = 51
                    For I = 0 To M_TENP_CNT - 1
                        cmbSHIIRE.Items.Add(M_TENP_TB(I).D0020)
                    Next
                    For I = 0 To M_TENP_CNT - 1
                        If M_TENP_TB(I).D0010 = D_SIRE.D0040 Then
                            cmbSHIIRE.SelectedIndex = I
                            Exit For
                        End If
                    Next

                Case Is = 40
            End Select
            txtSHIIRE.Text = cmbSHIIRE.Text
            txtDENDT.Text = D_SIRE.D0020
            txtDENNO.Text = D_SIRE.D0050 ' 登録されている伝票番号をセット
            txtRIYU.Text = D_SIRE.D0180

            ' KEISAN is a display sign: codes 20, 30, 40 and 50 show amounts negated, while 10, 51
            ' and unknown codes keep the stored sign. For example, with D0070 = 1000 and D0080 =
            ' 100, a code-20 slip shows -1000, -100 and a total of "-1,100".
            Dim KEISAN As Integer = 1
            Select Case D_SIRE.D0030
                Case Is = 20, Is = 30, Is = 40, Is = 50
                    KEISAN = -1
                Case Else

            End Select

            SET_HENKOU_MODE()

            ' A D0170 of "1" means the slip was entered with line items. In that case the detail
            ' grid is shown, the department panel is hidden and the lines are reloaded; otherwise
            ' only header totals are shown.
            If D_SIRE.D0170 = "1" Then
                picMEISAI_ON.Visible = True
                lblMEISAI.Text = "する"
                pnlMEISAI_ALL.Visible = True
                pnlBUMON.Visible = False
                MEISAI_NYURYOKU(1)
                SET_HENKOU_MEISAI_DATA()
            Else
                picMEISAI_ON.Visible = False
                lblMEISAI.Text = "しない"
                pnlMEISAI_ALL.Visible = False
                pnlBUMON.Visible = True
                MEISAI_NYURYOKU(0)
            End If

            ' The cost and tax boxes get the plain signed number. The total label is formatted
            ' with thousands separators and is computed here as cost plus tax.
            txtGENKAKEI.Text = D_SIRE.D0070 * KEISAN
            txtTAXKEI.Text = D_SIRE.D0080 * KEISAN
            lblGOUKEI.Text = ((D_SIRE.D0070 + D_SIRE.D0080) * KEISAN).ToString("#,0")
            lblINPDT.Text = D_SIRE.D0120
            lblKEIDT.Text = ""

            ' This panel is made visible only after MEISAI_NYURYOKU has run above, so that call
            ' did not toggle the detail panel; the panel was already set directly in the branch.
            pnlGOUKEI.Visible = True

            ' Focus moves last so that it overrides the focus changes made by the event handlers
            ' fired while fields were being set.
            txtGENKAKEI.Focus()

        Catch EX As Exception
            ERROR_MESSAGE(Name, "SET_HENKOU_DATA", EX.Message)
        End Try

    End Sub
#End Region
#Region "変更明細状況 （SET_HENKOU_MEISAI_DATA)"
    ''' <summary>
    ''' Clears and unlocks every one of the SYS_DENPYO_GYOSU grid rows, then fills rows from the
    ''' detail records of the slip whose key is D_SIRE.D0010. Rows past the loaded count stay blank
    ''' but editable.
    ''' </summary>
    Private Sub SET_HENKOU_MEISAI_DATA()

        For I = 0 To SYS_DENPYO_GYOSU - 1
            lblGYONO(I).Text = (I + 1)
            txtJANCD(I).Text = ""
            txtSURYO(I).Text = ""
            txtGENK2(I).Text = ""
            txtGEKIN(I).Text = ""
            txtBAIKA(I).Text = ""
            lblHINME(I).Text = ""
            lblBIKOU(I).Text = ""
            lblZEIKB(I).Text = ""
            lblZEIRT(I).Text = ""

            txtJANCD(I).ReadOnly = False
            txtSURYO(I).ReadOnly = False
            txtGENK2(I).ReadOnly = False
            txtGEKIN(I).ReadOnly = False
            txtBAIKA(I).ReadOnly = False

            txtJANCD(I).BackColor = Color.White
            txtSURYO(I).BackColor = Color.White
            txtGENK2(I).BackColor = Color.White
            txtGEKIN(I).BackColor = Color.White
            txtBAIKA(I).BackColor = Color.White

            lblKENSK(I).Visible = True
        Next

        '仕入データを明細にセット
        If D_SMEI_GETALL(D_SIRE.D0010) Then
            For I = 0 To D_SMEI_CNT - 1
                lblGYONO(I).Text = (I + 1)
                txtJANCD(I).Text = D_SMEI_TB(I).D0030
                ' The item name and default selling price come from the item master. If the code
                ' is not found there, the name shows "?????" and the price is left blank.
                If M_ITEM_GET(D_SMEI_TB(I).D0030) Then
                    lblHINME(I).Text = M_ITEM.D0020
                    txtBAIKA(I).Text = M_ITEM.D0050
                Else
                    lblHINME(I).Text = "?????"
                    txtBAIKA(I).Text = ""
                End If
                txtSURYO(I).Text = D_SMEI_TB(I).D0050
                txtGENK2(I).Text = D_SMEI_TB(I).D0060
                ' Line cost is unit cost times quantity. For example, 120 × 5 = 600.
                Dim GEKIN As Integer = D_SMEI_TB(I).D0060 * D_SMEI_TB(I).D0050
                txtGEKIN(I).Text = GEKIN
                Dim BAIKA As Integer = 0
                ' Value is the line cost times the rate in D0080 divided by 100. For example, 600
                ' × 10 / 100 = 60. Storing the result in an Integer rounds fractional results, so
                ' 605 × 8 / 100 = 48.4 becomes 48.
                BAIKA = GEKIN * D_SMEI_TB(I).D0080 / 100
                ' Only when system setting 81 has PARA2 = "1" does this computed value replace the
                ' master selling price in the price column.
                If M_SYSF_TB(81).PARA2 = "1" Then
                    txtBAIKA(I).Text = BAIKA
                End If
                ' Tax codes "0", "1" and "2" show 外, 内 and 非. Any other code leaves the label
                ' blank from the clearing loop.
                Select Case D_SMEI_TB(I).D0070
                    Case "0"
                        lblZEIKB(I).Text = "外"
                    Case "1"
                        lblZEIKB(I).Text = "内"
                    Case "2"
                        lblZEIKB(I).Text = "非"
                End Select
                lblZEIRT(I).Text = D_SMEI_TB(I).D0080
            Next
        End If
    End Sub
#End Region
#Region "明細入力エリアON OFF (MEISAI_NYURYOKU)"
    ''' <summary>
    ''' Rearranges the totals area with fixed pixel positions. KUBUN 1 gives a short panel at the
    ''' bottom with the tax and total blocks side by side, leaving room for the detail grid. Any
    ''' other value gives a tall panel with the blocks stacked. The detail panel is shown or hidden
    ''' only while the totals panel is already visible.
    ''' </summary>
    Private Sub MEISAI_NYURYOKU(ByVal KUBUN As Integer)

        If KUBUN = 1 Then

            pnlGOUKEI.Top = 576
            pnlGOUKEI.Height = 137

            pnlZEIKIN.Top = 7
            pnlZEIKIN.Left = 215

            pnlTOTAL.Top = 7
            pnlTOTAL.Left = 420

            pnlBUTTON.Top = 58
            If pnlGOUKEI.Visible Then
                pnlMEISAI_ALL.Visible = True
            End If
        Else
            pnlGOUKEI.Top = 280
            pnlGOUKEI.Height = 434

            pnlZEIKIN.Top = 38
            pnlZEIKIN.Left = 10

            pnlTOTAL.Top = 68
            pnlTOTAL.Left = 10

            pnlBUTTON.Top = 355
            If pnlGOUKEI.Visible Then
                pnlMEISAI_ALL.Visible = False
            End If
        End If

    End Sub
#End Region
#Region "伝票区分 キー押下 (cmbDENKBN_KeyPress)"
    Private Sub cmbDENKBN_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbDENKBN.KeyPress

        ' Enter only moves on to the mode field; the type itself is applied by the
        ' selection-change handler.
        If e.KeyChar = vbCr Then
            e.Handled = True
            txtKUBUN.Focus()
        End If

    End Sub
#End Region
#Region "伝票区分 選択時 (cmbDENKBN_SelectedIndexChanged)"
    ''' <summary>
    ''' Reconfigures the screen for the chosen slip type and clears the reason text on every change.
    ''' Purchase, return and discount reload suppliers from M_SIRE_TB and show the supplier and tax
    ''' panels, with a reason field only for return and discount. Disposal hides the supplier and
    ''' tax panels and asks for a disposal reason. Any other text changes nothing except focus.
    ''' </summary>
    Private Sub cmbDENKBN_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDENKBN.SelectedIndexChanged

        Select Case cmbDENKBN.Text
            Case Is = "仕入", "返品", "値引"
                pnlSIIRE.Visible = True
                pnlZEIKIN.Visible = True
                lblSIRTTL.Text = "仕入先"

                cmbSHIIRE.Items.Clear()
                For I = 0 To M_SIRE_CNT - 1
                    cmbSHIIRE.Items.Add(M_SIRE_TB(I).D0020)
                Next

                If cmbDENKBN.Text = "仕入" Then
                    pnlRIYU.Visible = False
                ElseIf cmbDENKBN.Text = "返品" Then
                    pnlRIYU.Visible = True
                    lblRIYUU_T.Text = "返品理由"
                ElseIf cmbDENKBN.Text = "値引" Then
                    pnlRIYU.Visible = True
                    lblRIYUU_T.Text = "値引理由"
                End If
                txtRIYU.Text = ""
            Case Is = "廃棄"
                lblRIYUU_T.Text = "廃棄理由"
                txtRIYU.Text = ""
                pnlSIIRE.Visible = False
                pnlZEIKIN.Visible = False
                pnlRIYU.Visible = True
        End Select

        txtKUBUN.Focus()

    End Sub
#End Region
#Region "未登録区分 キー押下 (txtKUBUN_KeyPress)"
    Private Sub txtKUBUN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKUBUN.KeyPress

        ' On Enter the highlight follows the mode: an empty field marks a new slip and hides the
        ' date panel, while "1" marks an edit and shows the date panel with its dates cleared.
        ' Disposal has no supplier, so focus skips straight to the slip date.
        If e.KeyChar = vbCr Then
            e.Handled = True
            If txtKUBUN.Text = "" Then
                lblKUBUN1.BackColor = Color.LightPink
                lblKUBUN2.BackColor = Color.AliceBlue
                pnlDATE.Visible = False
            ElseIf txtKUBUN.Text = "1" Then
                lblKUBUN1.BackColor = Color.AliceBlue
                lblKUBUN2.BackColor = Color.LightPink
                pnlDATE.Visible = True
                lblINPDT.Text = ""
                lblKEIDT.Text = ""
            End If

            If cmbDENKBN.Text = "廃棄" Then
                txtDENDT.Focus()
            Else
                cmbSHIIRE.Focus()
                cmbSHIIRE.DroppedDown = True
            End If
            btnCANCEL.Visible = True
        Else
            ' All other keys except "1" and backspace are dropped, so the field can only be empty
            ' or "1".
            If e.KeyChar <> "1"c And e.KeyChar <> vbBack Then
                e.Handled = True
            End If
        End If

    End Sub
#End Region
#Region "仕入先 SELECTED (cmbSHIIRE_SelectedIndexChanged)"
    Private Sub cmbSHIIRE_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSHIIRE.SelectedIndexChanged

        ' A cleared selection blanks the tax class. Otherwise the supplier is re-read with
        ' M_SIRE_GET, and its tax class is taken from D0031 when M_BUMN.D0020 is 1 and from D0041
        ' in all other cases.
        If cmbSHIIRE.SelectedIndex < 0 Then
            cmbTAXKBN.Text = ""
        Else
            If M_SIRE_GET(M_SIRE_TB(cmbSHIIRE.SelectedIndex).D0010) Then
                If M_BUMN.D0020 = 1 Then
                    cmbTAXKBN.SelectedIndex = M_SIRE.D0031
                Else
                    cmbTAXKBN.SelectedIndex = M_SIRE.D0041
                End If
            End If
        End If

    End Sub
#End Region
#Region "仕入先 KEY (cmbSHIIRE_KeyPress)"
    Private Sub cmbSHIIRE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbSHIIRE.KeyPress

        If e.KeyChar = vbCr Then
            e.Handled = True
            ' Enter does not move on until a supplier is chosen; it shows a message and reopens
            ' the list instead.
            If cmbSHIIRE.SelectedIndex = -1 Then
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "仕入先を選んでください", True)
                cmbSHIIRE.DroppedDown = True
            Else
                txtDENDT.Focus()
            End If
        End If

    End Sub
#End Region
#Region "伝票日付 KEY (txtDENDT_KeyPress)"
    Private Sub txtDENDT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDENDT.KeyPress

        If e.KeyChar = vbCr Then
            e.Handled = True
            Dim W_DATE As String = ""

            ' Text that already parses as a date is normalised to yyyy/MM/dd. Otherwise the length
            ' decides the format: empty means today; 10 characters are kept as typed; 8 digits are
            ' read as yyyymmdd; 5 characters as mm/dd in the current year; 4 digits as mmdd in the
            ' current year; and 3 digits as mdd, with a zero added before the month. Any other
            ' length leaves W_DATE empty, so Enter does nothing.
            If IsDate(txtDENDT.Text) Then

                W_DATE = CDate(txtDENDT.Text).ToString("yyyy/MM/dd")

            Else
                If txtDENDT.Text = "" Then
                    W_DATE = Now.ToString("yyyy/MM/dd")
                ElseIf txtDENDT.Text.Length = 10 Then   'yyyy/mm/dd
                    W_DATE = txtDENDT.Text
                ElseIf txtDENDT.Text.Length = 8 Then 'yyyymmdd
                    W_DATE = Mid(txtDENDT.Text, 1, 4) & "/" & Mid(txtDENDT.Text, 5, 2) & "/" & Mid(txtDENDT.Text, 7, 2)
                ElseIf txtDENDT.Text.Length = 5 Then 'mm/dd
                    W_DATE = Now.ToString("yyyy") & "/" & txtDENDT.Text
                ElseIf txtDENDT.Text.Length = 4 Then 'mmdd
                    W_DATE = Now.ToString("yyyy") & "/" & Mid(txtDENDT.Text, 1, 2) & "/" & Mid(txtDENDT.Text, 3, 2)
                ElseIf txtDENDT.Text.Length = 3 Then 'mdd
                    W_DATE = Now.ToString("yyyy") & "/0" & Mid(txtDENDT.Text, 1, 1) & "/" & Mid(txtDENDT.Text, 2, 2)
                End If
            End If

            ' The rebuilt text is checked again because a complete pattern can still be an
            ' impossible date. An accepted date goes through DENPYO_DATE_CHECK, which returning
            ' True blocks moving on and shows ERROR_MESSAGE_DATA.
            If W_DATE <> "" Then
                If IsDate(W_DATE) = False Then
                    DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "伝票日付が不正です", True)
                Else
                    txtDENDT.Text = W_DATE
                    If DENPYO_DATE_CHECK(txtDENDT.Text) Then
                        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, ERROR_MESSAGE_DATA, True)
                    Else
                        txtDENNO.Focus()
                    End If
                End If
            End If
        Else
            ' Only digits, "/" and backspace may be typed.
            If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> "/" And e.KeyChar <> vbBack Then
                e.Handled = True
            End If

        End If

    End Sub
#End Region
#Region "伝票番号 KEY (txtDENNO_KeyPress)"
    Private Sub txtDENNO_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDENNO.KeyPress

        ' Any status message is cleared on every key, so an error stays visible only until the
        ' next key press.
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        If e.KeyChar = vbCr Then
            e.Handled = True
            Dim W_DENKBN As Integer
            ' Purchase, return and discount need a supplier, a valid date and a number, and the
            ' lookup uses the selected supplier's code. Disposal uses 0 in place of a supplier
            ' code. Types with any other text skip these checks and the existence test entirely.
            Select Case cmbDENKBN.Text
                Case Is = "仕入", "返品", "値引"

                    If cmbSHIIRE.SelectedIndex < 0 Then
                        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "仕入先を選択してください", True)
                        Exit Sub
                    End If
                    If txtDENDT.Text = "" Then
                        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "伝票日付を入力してください", True)
                        Exit Sub
                    Else
                        If IsDate(txtDENDT.Text) = False Then
                            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "伝票日付が不正です", True)
                            Exit Sub
                        End If
                    End If
                    If txtDENNO.Text = "" Then
                        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "伝票番号を入力してください", True)
                        Exit Sub
                    End If
                    ' An existing slip combined with new mode, or a missing slip combined with
                    ' edit mode, stops here with a message. Only the two consistent combinations
                    ' continue.
                    If D_SIRE_GET(M_SIRE_TB(cmbSHIIRE.SelectedIndex).D0010, txtDENDT.Text, txtDENNO.Text) Then
                        If txtKUBUN.Text = "" Then
                            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "この伝票は登録済です", True)
                            Exit Sub
                        End If
                    Else
                        If txtKUBUN.Text = "1" Then
                            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "この伝票は未登録です", True)
                            Exit Sub
                        End If
                    End If
                Case Is = "廃棄"
                    If txtDENDT.Text = "" Then
                        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "伝票日付を入力してください", True)
                        Exit Sub
                    Else
                        If IsDate(txtDENDT.Text) = False Then
                            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "伝票日付が不正です", True)
                            Exit Sub
                        End If
                    End If
                    If txtDENNO.Text = "" Then
                        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "伝票番号を入力してください", True)
                        Exit Sub
                    End If
                    If D_SIRE_GET(0, txtDENDT.Text, txtDENNO.Text) Then
                        If txtKUBUN.Text = "" Then
                            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "この伝票は登録済です", True)
                            Exit Sub
                        End If
                    Else
                        If txtKUBUN.Text = "1" Then
                            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "この伝票は未登録です", True)
                            Exit Sub
                        End If
                    End If
            End Select

            ' The edit branch reads D_SIRE, so it relies on the preceding D_SIRE_GET having left
            ' the found slip there. Combo positions 1 to 4 get negated amounts. The total here
            ' comes from D0090 rather than from cost plus tax.
            If txtKUBUN.Text = "1" Then
                Dim KEISAN As Integer = 1
                W_DENKBN = cmbDENKBN.SelectedIndex
                Select Case W_DENKBN
                    Case Is = 1, Is = 2, Is = 3, Is = 4  '返品、値引、廃棄、棚ロス
                        KEISAN = -1
                    Case Else

                End Select

                If D_SIRE.D0170 = "1" Then
                    picMEISAI_ON.Visible = True
                    lblMEISAI.Text = "する"
                    pnlMEISAI_ALL.Visible = True
                    pnlBUMON.Visible = False
                    MEISAI_NYURYOKU(1)
                    SET_HENKOU_MEISAI_DATA()
                Else
                    picMEISAI_ON.Visible = False
                    lblMEISAI.Text = "しない"
                    pnlMEISAI_ALL.Visible = False
                    pnlBUMON.Visible = True
                    MEISAI_NYURYOKU(0)
                End If

                txtGENKAKEI.Text = (D_SIRE.D0070 * KEISAN).ToString("#,0")
                txtTAXKEI.Text = (D_SIRE.D0080 * KEISAN).ToString("#,0")
                lblGOUKEI.Text = (D_SIRE.D0090 * KEISAN).ToString("#,0")
                lblINPDT.Text = D_SIRE.D0120
                lblKEIDT.Text = D_SIRE.D0130

            Else
                ' A new slip starts with empty totals and dates.
                txtGENKAKEI.Text = ""
                txtTAXKEI.Text = ""
                lblGOUKEI.Text = ""
                lblINPDT.Text = ""
                lblKEIDT.Text = ""

            End If
            SET_HENKOU_MODE()

            ' The totals panel becomes visible before MEISAI_NYURYOKU is called again. Only while
            ' it is visible does that method show or hide the detail grid, so this second call is
            ' what applies the grid setting for a new slip.
            pnlGOUKEI.Visible = True
            If picMEISAI_ON.Visible Then
                MEISAI_NYURYOKU(1)
            Else
                MEISAI_NYURYOKU(0)
            End If

            ' If the department combo is visible, focus goes there and its list opens; otherwise
            ' focus goes to the first item-code cell of the detail grid.
            If cmbBUMON.Visible Then
                cmbBUMON.Focus()
                cmbBUMON.DroppedDown = True
            Else
                txtJANCD(0).Focus()
            End If

        Else

            ' Slip numbers accept only digits and backspace.
            If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
                e.Handled = True
            End If

        End If

    End Sub
#End Region
#Region "部門 SELECTED (cmbBUMON_SelectedIndexChanged)"
    Private Sub cmbBUMON_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBUMON.SelectedIndexChanged

        ' Skipped while START_KBN is 1. Otherwise the department's table row sets the tax class
        ' and the rate label, using the combo position directly as the table index.
        If START_KBN <> 1 Then
            cmbTAXKBN.SelectedIndex = M_BUMN_TB(cmbBUMON.SelectedIndex).D0050
            lblTAXRIT.Text = M_BUMN_TB(cmbBUMON.SelectedIndex).D0090 & "%"
        End If

    End Sub
#End Region
#Region "部門 KEY (cmbBUMON_KeyPress)"
    Private Sub cmbBUMON_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbBUMON.KeyPress

        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        If e.KeyChar = vbCr Then
            e.Handled = True
            ' With line items on, the next stop is the first item-code cell; without them it is
            ' the header cost total.
            If picMEISAI_ON.Visible Then
                txtJANCD(0).Focus()
            Else
                txtGENKAKEI.Focus()
            End If
        End If

    End Sub
#End Region
#Region "原価金額 KEY (txtGENKA_KeyPress)"
    Private Sub txtGENKA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGENKAKEI.KeyPress

        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        If e.KeyChar = vbCr Then
            e.Handled = True
            ' Enter needs a cost amount. The total is the cost alone when tax is blank, otherwise
            ' cost plus tax; for example, 1000 and 80 show "1,080".
            If txtGENKAKEI.Text = "" Then
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "原価金額を入力してください", True)
                Exit Sub
            End If
            If txtTAXKEI.Text = "" Then
                lblGOUKEI.Text = CInt(txtGENKAKEI.Text).ToString("#,0")
            Else
                lblGOUKEI.Text = (CInt(txtGENKAKEI.Text) + CInt(txtTAXKEI.Text)).ToString("#,0")
            End If
            ' Combo positions above 2 have no tax entry, so focus jumps straight to the update
            ' button. That button shows the add image in new mode and the change image in edit
            ' mode, and delete is offered only in edit mode. Positions 0 to 2 go on to the tax
            ' field.
            If cmbDENKBN.SelectedIndex > 2 Then
                If txtKUBUN.Text = "" Then
                    btnUPDATE.Image = btnTSUIKA.Image
                    btnCANCEL.Visible = True
                    btnUPDATE.Visible = True
                    btnDELETE.Visible = False
                ElseIf txtKUBUN.Text = "1" Then
                    btnUPDATE.Image = btnHENKO.Image
                    btnUPDATE.Visible = True
                    btnCANCEL.Visible = True
                    btnDELETE.Visible = True
                End If
                btnUPDATE.Focus()
            Else
                txtTAXKEI.Focus()
            End If
        Else
            ' Only digits and backspace may be typed, which keeps the CInt conversions above
            ' working on plain numbers.
            If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
                e.Handled = True
            End If
        End If

    End Sub
#End Region
End Class
