''' <summary>
''' Shows a paged list of eight rows at a time, each row a code label and a name label, and lets the
''' user pick one row and then leave through one of two actions. Load wires the label arrays, fills
''' the shared M_SSET_TB table through M_SSET_GETALL, and draws page one; the search button refills
''' the table and redraws the same way. A row click goes through SISETSU_SELECT, which marks that
''' row's SELKBN as "1" and copies it into KAKE_SSET. The F9 path fills KAKE_KNJA from KAKE_SSET and
''' closes. The F12 path opens frm18患者検索 and closes only if KAKE_KNJA.D0010 is non-zero afterwards.
''' </summary>
Public Class frm11売掛_施設
    ''' <summary>
    ''' Code labels for the eight visible rows; slot i shows table entry (intNOW_PAGE - 1) * 8 + i.
    ''' </summary>
    Dim lblCODE() As Label
    Dim lblSISETSU() As Label
    Dim intNOW_PAGE As Integer         '現在の選択ページ
    Dim intMAX_PAGE As Integer         '画面表示の最大ページ数
    Dim intSELNO As Integer            '選択行
    ''' <summary>
    ''' The arrays must be built by HAIRETSU_SETTEI before any label is indexed, so that call comes
    ''' ahead of the clearing loop. Any exception here is passed to ERROR_MESSAGE and the form stays
    ''' open.
    ''' </summary>
    Private Sub frm11売掛_施設_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Images and form size are scaled only when the shared factor differs from 1, so a
            ' factor of 1 leaves the designer layout untouched.
            If SYS_BAI_RITSU <> 1 Then
                btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                btnSISETSU.Image = Magnify(btnSISETSU.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                btnKANJYA.Image = Magnify(btnKANJYA.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                btnF9SISETSU.Image = Magnify(btnF9SISETSU.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                btnF9KOJIN.Image = Magnify(btnF9KOJIN.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
            End If

            If M_SYSF_TB(15).PARA1 = "1" Then
                Me.TopMost = True
            End If

            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

            Call HAIRETSU_SETTEI()

            Dim i As Integer
            For i = 0 To 7   '施設・個人・科コード、施設名の表示をクリア
                lblCODE(i).Text = ""
                lblSISETSU(i).Text = ""
            Next
            intSELNO = -1

            If M_SSET_GETALL("", "") Then
                intNOW_PAGE = 1                     '開始ページ数
                ' Eight rows per page, rounded up: 17 entries gives Ceiling(2.125) = 3 pages.
                intMAX_PAGE = Math.Ceiling(M_SSET_CNT / 8)   '最大ページ数　※M_SSET_CNT（施設数）
                Call SISETSU_HYOUJI()
            End If

            ' Cleared after drawing, so btnSISETSU_Click and btnKANJYA_Click refuse to proceed
            ' until a row is clicked.
            KAKE_SSET.D0010 = 0                  '施設・個人・科のコード、名称等をクリア

            btnSISETSU.Enabled = False           '施設ボタンの使用不可
            btnKANJYA.Enabled = False            '入力ボタンの使用不可

            btnFOCUS.Top = 1000
            txtKENSAKU.Focus()
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "frm11売掛_施設_Load", ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Maps the designer labels 1..8 onto array slots 0..7 and hooks their Click events once. The
    ''' handlers are added with AddHandler, so calling this a second time would attach each handler
    ''' twice.
    ''' </summary>
    Private Sub HAIRETSU_SETTEI()
        Try
            '配列に、表示するための初期値セット
            lblSISETSU = New Label(7) {}
            lblSISETSU(0) = lblSISETSU1
            lblSISETSU(1) = lblSISETSU2
            lblSISETSU(2) = lblSISETSU3
            lblSISETSU(3) = lblSISETSU4
            lblSISETSU(4) = lblSISETSU5
            lblSISETSU(5) = lblSISETSU6
            lblSISETSU(6) = lblSISETSU7
            lblSISETSU(7) = lblSISETSU8

            lblCODE = New Label(7) {}
            lblCODE(0) = lblCODE1
            lblCODE(1) = lblCODE2
            lblCODE(2) = lblCODE3
            lblCODE(3) = lblCODE4
            lblCODE(4) = lblCODE5
            lblCODE(5) = lblCODE6
            lblCODE(6) = lblCODE7
            lblCODE(7) = lblCODE8
            For i = 0 To 7
                AddHandler lblSISETSU(i).Click, AddressOf lblSISETSU_Click
                AddHandler lblCODE(i).Click, AddressOf lblCODE_Click
            Next

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "HAIRETSU_SETTEI", ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the Back/Next state from the page position, then fills each slot from the table or
    ''' hides it when it lies past M_SSET_CNT. Enabled arrows are YellowGreen and disabled ones
    ''' LightGray.
    ''' </summary>
    Private Sub SISETSU_HYOUJI()
        btnBACK.BackColor = Color.LightGray
        btnNEXT.BackColor = Color.LightGray
        If intMAX_PAGE = 1 Then
            btnBACK.Enabled = False
            btnNEXT.Enabled = False
        ElseIf intNOW_PAGE = 1 Then    '表示が１ページ目の場合
            btnBACK.Enabled = False
            btnNEXT.Enabled = True
            btnNEXT.BackColor = Color.YellowGreen
        ElseIf intNOW_PAGE = intMAX_PAGE Then  '１ページでない　且つ　表示が最終ページの場合
            btnBACK.Enabled = True
            btnNEXT.Enabled = False
            btnBACK.BackColor = Color.YellowGreen
        Else                           '表示が１ページ目でない　且つ　最終ページでない場合
            btnBACK.Enabled = True
            btnNEXT.Enabled = True
            btnBACK.BackColor = Color.YellowGreen
            btnNEXT.BackColor = Color.YellowGreen
        End If

        Dim i As Int32
        For i = 0 To 7
            lblCODE(i).BackColor = Color.White
            lblSISETSU(i).BackColor = Color.White

            Dim intCNT As Integer
            ' Page 2, slot 3 gives (2 - 1) * 8 + 3 = 11. On the last page of 17 entries only index
            ' 16 is filled, and slots 1..7 are hidden.
            intCNT = (intNOW_PAGE - 1) * 8 + i
            '施設・個人・科数がMAPGの繰返し回数に満たない場合
            If intCNT < M_SSET_CNT Then
                lblCODE(i).Text = M_SSET_TB(intCNT).D0010  'コードの表示
                ' Entries whose D0120 is "1" get the 【個別】 prefix before the name is appended.
                If M_SSET_TB(intCNT).D0120 = "1" Then
                    lblSISETSU(i).Text = "【個別】"  '施設名の表示
                Else
                    lblSISETSU(i).Text = ""  '施設名の表示
                End If
                lblSISETSU(i).Text += M_SSET_TB(intCNT).D0020  '施設名の表示

                lblCODE(i).Visible = True
                lblSISETSU(i).Visible = True

                ' Brings back the highlight and button state of the row chosen earlier when its
                ' page is shown again. SISETSU_SELECT also copies the row into KAKE_SSET again.
                If M_SSET_TB(intCNT).SELKBN = "1" Then
                    Call SISETSU_SELECT(i)                       '選択行の表示をする
                    lblCODE(i).BackColor = Color.LightPink        '選択行の色を変える
                    lblSISETSU(i).BackColor = Color.LightPink        '選択行の色を変える
                End If

            Else
                lblCODE(i).Text = ""   'コードをクリア
                lblSISETSU(i).Text = ""   '施設名をクリア
                lblCODE(i).Visible = False
                lblSISETSU(i).Visible = False
            End If

        Next


    End Sub

    ''' <summary>
    ''' Escape cancels. F9 and F12 (or the keypad Add key) act only while the matching button is
    ''' visible, so they follow the visibility that SISETSU_SELECT sets.
    ''' </summary>
    Private Sub frm11売掛_施設_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown


        Select Case e.KeyData
            Case Keys.Escape
                Call btnCANCEL_Click(sender, e)
            Case Keys.F9
                If btnSISETSU.Visible Then
                    Call btnSISETSU_Click(sender, e)
                End If
            Case Keys.F12, Keys.Add
                If btnKANJYA.Visible Then
                    Call btnKANJYA_Click(sender, e)
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Finds which slot was clicked by comparing the sender with each label. That slot is selected
    ''' and highlighted, and every other slot is reset to white.
    ''' </summary>
    Private Sub lblCODE_Click(sender As Object, e As EventArgs)
        Try
            Dim i As Int16
            For i = 0 To 7
                If lblCODE(i).Equals(sender) Then
                    Call SISETSU_SELECT(i)                        '選択行の表示をする
                    lblCODE(i).BackColor = Color.LightPink        '選択行の色を変える
                    lblSISETSU(i).BackColor = Color.LightPink        '選択行の色を変える
                Else
                    lblCODE(i).BackColor = Color.White
                    lblSISETSU(i).BackColor = Color.White
                End If
            Next

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "lblCODE_Click", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Turns a slot number on the current page into a table index and makes that entry the only one
    ''' with SELKBN "1". The index must be worked out before the loop reuses i as its counter.
    ''' </summary>
    Private Sub SISETSU_SELECT(i As Integer)
        Try
            Dim intCNT As Integer
            '選択行を求める
            intCNT = (intNOW_PAGE - 1) * 8 + i
            For i = 0 To M_SSET_CNT - 1
                M_SSET_TB(i).SELKBN = "0"        '選択区分をクリア
            Next

            '選択行にチェックを付ける
            M_SSET_TB(intCNT).SELKBN = "1"
            ' KAKE_SSET is what the F9 and F12 paths read later.
            KAKE_SSET = M_SSET_TB(intCNT)        '選択された施設・個人の情報をセットする
            ' When D0120 is "1", only the F9 button is offered, showing the btnF9KOJIN image, and
            ' the F12 button is hidden.
            If M_SSET_TB(intCNT).D0120 = "1" Then
                btnSISETSU.Visible = True
                btnSISETSU.Image = btnF9KOJIN.Image
                btnSISETSU.Enabled = True
                btnKANJYA.Visible = False
            Else
                ' Code 999 hides the F9 button while still offering F12. Other codes offer both,
                ' with the F9 button showing the btnF9SISETSU image.
                If M_SSET_TB(intCNT).D0010 = 999 Then
                    btnSISETSU.Visible = False
                Else
                    btnSISETSU.Visible = True
                    btnSISETSU.Image = btnF9SISETSU.Image
                    btnSISETSU.Enabled = True
                End If
                btnKANJYA.Visible = True
                btnKANJYA.Enabled = True
            End If
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "SISETSU_SELECT", ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same selection logic as lblCODE_Click, so clicking either label of a row has the same
    ''' effect.
    ''' </summary>
    Private Sub lblSISETSU_Click(sender As Object, e As EventArgs)
        Try
            Dim i As Int16
            For i = 0 To 7
                If lblSISETSU(i).Equals(sender) Then
                    Call SISETSU_SELECT(i)
                    lblCODE(i).BackColor = Color.LightPink   '選択行の色を変える
                    lblSISETSU(i).BackColor = Color.LightPink        '選択行の色を変える
                Else
                    lblCODE(i).BackColor = Color.White
                    lblSISETSU(i).BackColor = Color.White
                End If
            Next

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "lblSISETSU_Click", ex.Message)
        End Try

    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        ' Leaves KAKE_SSET.D0010 at zero so the result reads as no selection.
        KAKE_SSET.D0010 = 0   '選択された施設コードのセッテイング
        Me.Close()
    End Sub
    Private Sub btnNEXT_Click(sender As Object, e As EventArgs) Handles btnNEXT.Click
        ' Focus moves to btnFOCUS before the page changes. The bounds check keeps intNOW_PAGE
        ' within 1..intMAX_PAGE.
        btnFOCUS.Focus()
        If intNOW_PAGE < intMAX_PAGE Then
            intNOW_PAGE = intNOW_PAGE + 1          '開始ページ数
            Call SISETSU_HYOUJI()
        End If
    End Sub
    Private Sub btnBACK_Click(sender As Object, e As EventArgs) Handles btnBACK.Click
        btnFOCUS.Focus()
        If intNOW_PAGE > 1 Then
            intNOW_PAGE = intNOW_PAGE - 1        '開始ページ数取消
            Call SISETSU_HYOUJI()
        End If
    End Sub
    Private Sub btnSISETSU_Click(sender As Object, e As EventArgs) Handles btnSISETSU.Click
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        ' Zero means no row has been chosen since the last load or search, so the F9 path stops
        ' here with the message.
        If KAKE_SSET.D0010 = 0 Then
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "施設を選択してください。", True)
            Exit Sub
        End If


        '施設数の確認：エラーチェックは表示の時に行っている
        Call SISETSU_HEADER_SET()
        Me.Close()
    End Sub
    Private Sub SISETSU_HEADER_SET()
        ' Builds the number by putting "999" in front of the code padded to three digits: code 12
        ' gives "999012", which is 999012. ToString("D3") only pads and never truncates, so code
        ' 1234 gives 9991234.
        KAKE_KNJA.D0010 = CInt("999" + KAKE_SSET.D0010.ToString("D3"))
        KAKE_KNJA.D0020 = "ｼｾﾂ ｺｳﾆｭｳ"
        KAKE_KNJA.D0021 = ""
        KAKE_KNJA.D0030 = "施設購入"
        ' Stores the selected row's code in KAKE_KNJA.D0120.
        KAKE_KNJA.D0120 = KAKE_SSET.D0010
        KAKE_KNJA.D0130 = 0
        KAKE_KNJA.D0160 = ""

    End Sub
    Private Sub btnKANJYA_Click(sender As Object, e As EventArgs) Handles btnKANJYA.Click
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        If KAKE_SSET.D0010 = 0 Then
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "施設を選択してください。", True)
            Exit Sub
        End If
        ' Sets the shared text frm18患者検索_KUBUN, built from the selected row's D0020, before the
        ' dialog opens.
        frm18患者検索_KUBUN = "施設：" + KAKE_SSET.D0020
        Dim kanjya18 As New frm18患者検索

        kanjya18.ShowDialog()
        kanjya18.Dispose()
        ' The form closes only when KAKE_KNJA.D0010 is non-zero once the modal dialog returns.
        ' Otherwise it stays open so another row can be chosen.
        If KAKE_KNJA.D0010 <> 0 Then
            Me.Close()
        End If
    End Sub
    Private Sub btnKENSAKU_Click(sender As Object, e As EventArgs) Handles btnKENSAKU.Click

        Dim I As Integer
        For I = 0 To 7   '施設・個人・科、施設名の表示をクリア
            lblCODE(I).Text = ""
            lblSISETSU(I).Text = ""
        Next

        ' Reloads the table using the search text and restarts at page one. If M_SSET_GETALL
        ' returns False, the labels stay blank and the page counters keep their old values.
        If M_SSET_GETALL(txtKENSAKU.Text, "") Then
            intNOW_PAGE = 1                     '開始ページ数
            intMAX_PAGE = Math.Ceiling(M_SSET_CNT / 8)   '最大ページ数　※M_SSET_CNT（施設数）
            Call SISETSU_HYOUJI()
        End If
        KAKE_SSET.D0010 = 0                  '施設・個人・科のコード、名称等をクリア

    End Sub

    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        ' Opens the help document H01_09.pdf, passing the form title along with it.
        Call HELP_GAMEN(lblTITLE.Text, "H01_09.pdf")
    End Sub
End Class
