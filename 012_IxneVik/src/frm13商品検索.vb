''' <summary>
''' Lets the user find a product either by text typed into txtKAKANAME or by picking a department in
''' cmbBUMN2. It lists the matches with the unit price chosen by frm13KENSAKU_MODE and hands the
''' picked item code back through the shared SYS_KANAKEY_VAL and SYS_KANAKEY_RET values. Both search
''' paths store their kind and key in KENSAKU_KBN and KENSAKU_KEY, then call SYOHIN_HYOUJI, which
''' fills the list view in the same order as M_ITEM_TB, so a row index is also a table index.
''' Clicking a row highlights it and records its code; clicking it again or pressing the select
''' button sets SYS_KANAKEY_RET to "Enter" and closes, while the close button sets "Cancel". The
''' department table is loaded for "OTC" on load and reloaded with an empty argument on closing,
''' when the previous form name is also restored.
''' </summary>
Public Class frm13商品検索

    Dim KOUSIN_FLAG As Integer = 0              '画面を更新したかどうか(0:更新なし,1:更新あり)
    ''' <summary>
    ''' While this is 1, cmbBUMN2_SelectedIndexChanged returns at once, so code can change the combo
    ''' without starting a department search.
    ''' </summary>
    Dim START_FLG As Integer = 0      'プログラム移動中フラグ
    ''' <summary>
    ''' Search kind is "KANA" or "BUMON"; any other value makes SYOHIN_HYOUJI clear the list and
    ''' stop.
    ''' </summary>
    Dim KENSAKU_KBN As String = ""
    Dim KENSAKU_KEY As String = ""

    Private Sub frm20SYOHIN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            If SYS_BAI_RITSU <> 1 Then  ' 倍率が100%以外なら
                btnCLOSE.Image = Magnify(btnCLOSE.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic) ' 画像を拡大
                btnSENTAKU.Image = Magnify(btnSENTAKU.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic) ' 画像を拡大
                resizeForm(frm00MAIN, Me, Me.Height, Me.Width) ' リサイズ処理
            End If

            ' Keeps the caller's form name so that FormClosing can put it back.
            SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
            SYS_FORM_NAME = Me.Name

            If M_SYSF_TB(15).PARA1 = "1" Then
                Me.TopMost = True
            End If

            ' An empty ContextMenu replaces the text box's default right-click menu.
            txtKAKANAME.ContextMenu = New ContextMenu
            START_FLG = 1

            lblTANKA_TTL.Text = frm13KENSAKU_MODE
            Label2.Visible = False
            lvwMasterList.Width = 626

            lvwMasterList.Items.Clear()

            M_ITEM_CNT = 0
            M_BUMN_GETALL("OTC")

            cmbBUMN2.Items.Clear()
            Dim I As Int16 = 0
            ' Combo items are added in table order, so SelectedIndex later indexes M_BUMN_TB
            ' directly; each entry shows D0010 and D0030 separated by a space.
            For I = 0 To M_BUMN_CNT - 1
                cmbBUMN2.Items.Add(M_BUMN_TB(I).D0010 & " " & M_BUMN_TB(I).D0030)
            Next
            txtKAKANAME.Text = ""

            KOUSIN_FLAG = 0
            START_FLG = 0

            If M_SYSF_TB(17).PARA3 = "0" Then
                picKEYBORD.Visible = False
            Else
                picKEYBORD.Visible = True
            End If

            SYS_KANAKEY_VAL = ""

            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        Catch ex As Exception
        End Try

    End Sub
    Private Sub ME_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        SYS_FORM_NAME = SYS_FORM_NAME_SAV2


        ' Reloads the department table with an empty argument in place of the "OTC" set loaded on
        ' open.
        Call M_BUMN_GETALL("")

    End Sub


    Private Sub SYOHIN_HYOUJI()

        Try
            Dim TANKA As Integer

            lblERRMSG.Text = ""
            lvwMasterList.Items.Clear()
            ' A new search voids any earlier row choice, so the select button refuses until a row
            ' is clicked again.
            SYS_KANAKEY_VAL = ""

            If KENSAKU_KBN = "KANA" Then
                If M_ITEM_GET_KANA(KENSAKU_KEY, 0) = False Then
                    lblERRMSG.Text = "商品マスタの検索に失敗しました。"
                    Exit Sub
                End If

            ElseIf KENSAKU_KBN = "BUMON" Then
                If M_ITEM_GET_BUMON(KENSAKU_KEY) = False Then
                    lblERRMSG.Text = "商品マスタの検索に失敗しました。"
                    Exit Sub
                End If
            Else
                Exit Sub
            End If

            ' With 11 or more items Label2 is shown and the list widens from 626 to 646; with 10
            ' or fewer the load-time layout returns.
            If M_ITEM_CNT < 11 Then
                Label2.Visible = False
                lvwMasterList.Width = 626
            Else
                Label2.Visible = True
                lvwMasterList.Width = 646
            End If

            If M_ITEM_CNT = 0 Then
                lblERRMSG.Text = "該当する商品がみつかりません。"
            Else
                Dim I As Integer = 0
                For I = 0 To M_ITEM_CNT - 1

                    ' A non-empty D0200 is written over D0050 in M_ITEM_TB itself, so the table
                    ' keeps that price after the listing.
                    If M_ITEM_TB(I).D0200 <> "" Then
                        M_ITEM_TB(I).D0050 = CLng(M_ITEM_TB(I).D0200)
                    End If

                    ' TANKA is declared outside the loop, so if the mode matches neither label the
                    ' row shows the previous row's price, or 0 for the first row.
                    Select Case frm13KENSAKU_MODE
                        Case "売価単価"
                            TANKA = M_ITEM_TB(I).D0050
                        Case "原価単価"
                            TANKA = M_ITEM_TB(I).D0060
                    End Select

                    ' The first column is left blank and the price gets thousands separators, so
                    ' 12345 is shown as "12,345".
                    lvwMasterList.Items.Add(New ListViewItem(New String() {"", M_ITEM_TB(I).D0010, M_ITEM_TB(I).D0020, TANKA.ToString("#,0")}))

                Next I

            End If

        Catch ex As Exception

            Call SPKBEEP(4)
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "処理に失敗しました。", True)
            Call TraceOut(Me.FindForm.ToString & " " & ex.Message, 0)
            Exit Sub

        End Try

    End Sub

    Private Sub txtKAKANAME_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKAKANAME.KeyPress

        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) = True Then
            e.Handled = True
            ''商品略称検索

            START_FLG = 1
            ' Clearing the department choice with START_FLG raised avoids a department search and
            ' shows that the text search is the active one.
            cmbBUMN2.SelectedIndex = -1
            START_FLG = 0

            If txtKAKANAME.Text = "" Then
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "検索文字列を入力してください", True)
                Exit Sub
            End If

            KENSAKU_KBN = "KANA"
            KENSAKU_KEY = txtKAKANAME.Text

            Call SYOHIN_HYOUJI()

            txtKAKANAME.Focus()

        End If
    End Sub

    Private Sub cmbBUMN2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBUMN2.SelectedIndexChanged

        If START_FLG = 1 Then
            Exit Sub
        End If

        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        ' The index maps straight to M_BUMN_TB because the combo was filled in table order.
        Dim I As Int16 = cmbBUMN2.SelectedIndex

        KENSAKU_KBN = "BUMON"

        KENSAKU_KEY = M_BUMN_TB(I).D0010
        Call SYOHIN_HYOUJI()

    End Sub

    Private Sub btnKENSAKU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKENSAKU.Click
        Try
            ''商品略称検索
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

            START_FLG = 1
            cmbBUMN2.SelectedIndex = -1
            START_FLG = 0

            If txtKAKANAME.Text = "" Then
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "検索文字列を入力してください", True)
                Exit Sub
            End If

            KENSAKU_KBN = "KANA"
            KENSAKU_KEY = txtKAKANAME.Text

            Call SYOHIN_HYOUJI()

            txtKAKANAME.Focus()

        Catch ex As Exception
        End Try

    End Sub

    Private Sub lvwMasterList_ColumnWidthChanging(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangingEventArgs) Handles lvwMasterList.ColumnWidthChanging

        ' Putting back the current width and cancelling keeps every column at its designed width.
        e.NewWidth = lvwMasterList.Columns(e.ColumnIndex).Width
        e.Cancel = True

    End Sub

    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCLOSE.Click
        SYS_KANAKEY_RET = "Cancel"
        SYS_KANAKEY_VAL = ""
        Me.Close()
    End Sub

    Private Sub picKEYBORD_Click(sender As Object, e As EventArgs) Handles picKEYBORD.Click
        Try
            ' These shared values tell frm01BACKFORM which on-screen keyboard to show.
            SYS_BLACKBACK_FORM = "frm97カナキーボード"
            SYS_TENKEY_KBN = ""
            SYS_TENKEY_MSG = "数字キーボード"

            Dim F As New frm01BACKFORM
            F.ShowDialog()

            ' The keyboard answers through the same SYS_KANAKEY_RET and SYS_KANAKEY_VAL that this
            ' form uses for its own result. Its text is moved into the box and cleared so it is
            ' not taken for a product code, and then the text search runs.
            If SYS_KANAKEY_RET = "Enter" Then
                txtKAKANAME.Text = SYS_KANAKEY_VAL
                SYS_KANAKEY_VAL = ""

                Call btnKENSAKU_Click(sender, e)
            End If

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "btnKEYBORD_Click", ex.Message)
        End Try

    End Sub

    Private Sub lvwMasterList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwMasterList.Click
        lblERRMSG.Text = ""

        '行選択
        Try
            If lvwMasterList.SelectedItems.Count = 0 Then
                Return
            End If

            Dim I As Int16 = lvwMasterList.SelectedItems.Item(0).Index

            ' A second click on the already highlighted row confirms it as the choice.
            If lvwMasterList.Items(I).BackColor = Color.LightPink Then
                btnSENTAKU_Click(sender, e)
                Return
            Else
                Dim J As Integer = 0
                For J = 0 To M_ITEM_CNT - 1
                    If J = I Then
                        lvwMasterList.Items(J).BackColor = Color.LightPink
                    Else
                        lvwMasterList.Items(J).BackColor = Color.White
                    End If
                Next
            End If

            ' The highlighted item's code becomes the pending result that btnSENTAKU_Click checks.
            SYS_KANAKEY_VAL = M_ITEM_TB(I).D0010
            txtKAKANAME.Focus()

        Catch ex As Exception
            Call SPKBEEP(4)
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "処理に失敗しました。", True)
            Call TraceOut(Me.FindForm.ToString & " " & ex.Message, 0)
        End Try
    End Sub

    Private Sub btnSENTAKU_Click(sender As Object, e As EventArgs) Handles btnSENTAKU.Click
        lblERRMSG.Text = ""

        ' A code is present only after a row click since the last search.
        If SYS_KANAKEY_VAL = "" Then
            lblERRMSG.Text = "商品を選んでください。"
            Exit Sub
        End If

        SYS_KANAKEY_RET = "Enter"
        Me.Close()

    End Sub

    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        ' Help is looked up by the form's title text and name.
        Call HELP_GAMEN(lblTITLE.Text, Me.Name)
    End Sub


    Private Sub lvwMasterList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvwMasterList.SelectedIndexChanged

    End Sub

    Private Sub lblTANKA_TTL_Click(sender As Object, e As EventArgs) Handles lblTANKA_TTL.Click

    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub
End Class
