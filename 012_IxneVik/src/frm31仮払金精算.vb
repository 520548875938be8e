''' <summary>
''' Lists the advance payments in D_KARI_TB and settles one of them. Clicking an unsettled row puts
''' it into D_KARI and opens Panel5 for the 摘要 and the settled amount. btnOK checks the input,
''' prints a slip by one of two routes and builds the FLAG1 "3" record in URIAGE_MAIN, which it
''' registers with NYUSYUKKIN_DATA_TOUROKU. For a nonzero amount it then builds and registers a
''' FLAG1 "4" record, and it finishes with D_KARI_UPD. Both records are built in the same shared
''' globals, so each must be registered before the next one is built.
''' </summary>
Public Class frm31仮払金精算

    '*****************************************************************************************
    '   モジュール名    frm31仮払金精算（精算処理画面）
    '
    Dim SELIDX As Integer

    Private Sub frm31前借金精算_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            ' Button images and the form are rescaled only when the factor in SYS_BAI_RITSU
            ' differs from 1.0.
            If SYS_BAI_RITSU <> 1.0 Then

                btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                btnOK.Image = Magnify(btnOK.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)

                resizeForm(frm00MAIN, Me, Me.Height, Me.Width)

            End If

            'フォーム起動時の動作定義
            SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
            ' The caller's form name is kept in SYS_FORM_NAME_SAV2 and written back in
            ' ME_FormClosing, so the two must stay paired.
            SYS_FORM_NAME = Me.Name
            If M_SYSF_TB(15).PARA1 = "1" Then
                Me.TopMost = True
            End If

            '初期設定
            picCHECKBOX_ON.Visible = False
            Panel5.Visible = False

            ' An empty filter argument is the default listing; picCHECKBOX_OFF_Click passes "1"
            ' instead.
            Call 前借金一覧表示("")

            ' Restores the print route saved by picPRINT1_OFF_Click or picPRINT2_OFF_Click.
            ' btnOK_Click chooses its print path from picPRINT2_ON.Visible.
            If M_SYSF_TB(118).PARA2 = "1" Then
                picPRINT1_ON.Visible = False
                picPRINT2_ON.Visible = True
            Else
                picPRINT1_ON.Visible = True
                picPRINT2_ON.Visible = False
            End If
            ' -1 marks that no row has been chosen yet; lvwMAEGARI_Click sets it to a list index.
            SELIDX = -1

        Catch ex As Exception

        End Try

    End Sub
    Private Sub ME_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub

    ''' <summary>
    ''' Rebuilds the list from D_KARI_TB in table order, so row x of lvwMAEGARI always matches entry
    ''' x of the table, and SELIDX relies on that. If D_KARI_GETALL returns False, the list is left
    ''' empty.
    ''' </summary>
    Private Sub 前借金一覧表示(strKUBUN As String)

        Try

            Dim x As Integer
            Dim STR1 As String
            Dim STR2 As String
            Dim STR3 As String
            Dim STR4 As String
            Dim STR5 As String
            Dim STR6 As String
            Dim STR7 As String
            Dim STR8 As String


            lvwMAEGARI.Items.Clear()

            If D_KARI_GETALL(strKUBUN) = True Then
                ' With more than six records the list and panel get the wider width and Label15 is
                ' shown.
                If D_KARI_CNT > 6 Then
                    lvwMAEGARI.Width = 943
                    Label15.Visible = True
                    Panel5.Width = 943
                Else
                    Panel1.Width = 926
                    lvwMAEGARI.Width = 926
                    Panel5.Width = 926
                End If

                For x = 0 To D_KARI_CNT - 1

                    '仮払日
                    STR1 = Mid(D_KARI_TB(x).営業日, 1, 4) & "年" & vbCrLf & Mid(D_KARI_TB(x).営業日, 5, 2) & "月" & Mid(D_KARI_TB(x).営業日, 7, 2) & "日"

                    'レシート番号
                    STR2 = D_KARI_TB(x).レジ番号 & "-" & D_KARI_TB(x).レシート番号.ToString("D4")

                    '使用目的
                    STR3 = D_KARI_TB(x).使用科目
                    ' The name from M_RIYU is appended after the code only when the lookup with
                    ' kind "4" succeeds; otherwise the code is shown alone.
                    If M_RIYU_GET("4", D_KARI_TB(x).使用科目) = True Then
                        STR3 = STR3 & " " & M_RIYU.D0030
                    End If
                    STR3 = STR3 & vbCrLf & D_KARI_TB(x).摘要

                    '仮払金額
                    STR4 = D_KARI_TB(x).仮払金額.ToString("#,0")

                    '仮払者
                    STR5 = D_KARI_TB(x).仮払者
                    If M_TANT_GET(D_KARI_TB(x).仮払者) = True Then
                        ' When the person lookup succeeds, the ID is replaced by D0020 with
                        ' full-width spaces removed.
                        STR5 = M_TANT.D0020.Replace("　", "")
                    End If

                    '精算予定日 
                    STR6 = Mid(D_KARI_TB(x).精算予定日, 1, 4) & "年" & vbCrLf & Mid(D_KARI_TB(x).精算予定日, 6, 2) & "月" & Mid(D_KARI_TB(x).精算予定日, 9, 2) & "日"

                    '精算金額
                    STR7 = D_KARI_TB(x).精算金額.ToString("#,#")


                    '精算日
                    STR8 = ""
                    If D_KARI_TB(x).精算日 <> "" Then
                        STR8 = Mid(D_KARI_TB(x).精算日, 1, 4) & "年" & vbCrLf & Mid(D_KARI_TB(x).精算日, 6, 2) & "月" & Mid(D_KARI_TB(x).精算日, 9, 2) & "日"
                    End If


                    ' Column 0 is left empty. STR6 goes before STR5, so subitem 4 is the amount, 5
                    ' is 精算予定日 and 6 is 仮払者.
                    lvwMAEGARI.Items.Add(New ListViewItem(New String() {New String("".ToCharArray), New String(STR1.ToCharArray), New String(STR2.ToCharArray), New String(STR3.ToCharArray), New String(STR4.ToCharArray), New String(STR6.ToCharArray), New String(STR5.ToCharArray), New String(STR7.ToCharArray), New String(STR8.ToCharArray)}))
                    ' Without this, WinForms ignores the per-subitem colours set below.
                    lvwMAEGARI.Items(x).UseItemStyleForSubItems = False

                    If D_KARI_TB(x).精算日 <> "" Then
                        For i = 1 To 7
                            lvwMAEGARI.Items(x).SubItems(i).BackColor = Color.LightGray
                        Next i
                    Else
                        lvwMAEGARI.Items(x).BackColor = Color.White
                        ' This is a string comparison against today in yyyy/MM/dd form. It orders
                        ' correctly only while 精算予定日 uses the same zero-padded form. A past due
                        ' date turns the amount cell red.
                        If D_KARI_TB(x).精算予定日 < Now.ToString("yyyy/MM/dd") And D_KARI_TB(x).精算日 = "" Then
                            lvwMAEGARI.Items(x).SubItems(4).ForeColor = Color.Red
                        End If
                    End If

                Next x
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Refuses settled rows and loads the chosen row into D_KARI. It then repaints every row: the
    ''' selection yellow, other unsettled rows alternating by index, settled rows gray. Finally it
    ''' fills the input panel and hides btnCLOSE until OK or Cancel.
    ''' </summary>
    Private Sub lvwMAEGARI_Click(sender As Object, e As EventArgs) Handles lvwMAEGARI.Click

        Dim OBJ As ListViewItem


        '入力項目初期化
        txtRIYU.Focus()
        DSP_ERROR_MSG(Me.StatusStrip1, Me.lblERRMSG, "", True)

        For Each OBJ In Me.lvwMAEGARI.SelectedItems

            ' The row index is used as the D_KARI_TB index; this holds because 前借金一覧表示 adds rows
            ' in table order.
            SELIDX = Me.lvwMAEGARI.SelectedItems.Item(0).Index
            If D_KARI_TB(SELIDX).精算日 <> "" Then
                DSP_ERROR_MSG(Me.StatusStrip1, Me.lblERRMSG, "この仮払金は精算済です。", True)
                Exit Sub
            End If
            D_KARI = D_KARI_TB(SELIDX)

            If SELIDX < D_KARI_CNT Then

                Dim i, i2 As Integer

                For i = 0 To D_KARI_CNT - 1
                    For i2 = 1 To 8

                        If D_KARI_TB(i).精算日 = "" Then
                            If i = SELIDX Then
                                lvwMAEGARI.Items(i).SubItems(i2).BackColor = Color.Yellow
                            Else
                                ' Even indexes get Lavender and odd ones White, which gives the
                                ' striped look btnCANCEL_Click also restores.
                                If (i Mod 2) = 0 Then
                                    lvwMAEGARI.Items(i).SubItems(i2).BackColor = Color.Lavender
                                Else
                                    lvwMAEGARI.Items(i).SubItems(i2).BackColor = Color.White
                                End If
                            End If
                        Else
                            lvwMAEGARI.Items(i).SubItems(i2).BackColor = Color.LightGray
                        End If

                    Next i2
                Next i

                lblCODE.Text = D_KARI.使用科目
                If M_RIYU_GET("4", D_KARI.使用科目) = True Then
                    lblRIYU.Text = M_RIYU.D0030
                Else
                    lblRIYU.Text = ""
                End If
                txtRIYU.Text = D_KARI.摘要

                ' The full advance amount is shown as the starting figure, and the settled amount
                ' is always cleared for new input.
                lblMAEGARI.Text = D_KARI.仮払金額
                txtSEISAN.Text = ""

                Panel5.Visible = True

                btnCLOSE.Visible = False

                txtRIYU.Focus()

            End If

        Next

    End Sub

    ''' <summary>
    ''' Enter moves on to the amount field; setting Handled stops the key from reaching the text
    ''' box.
    ''' </summary>
    Private Sub txtRIYU_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtRIYU.KeyPress
        Select Case e.KeyChar

            Case Chr(Keys.Return)

                e.Handled = True

                txtSEISAN.Focus()

        End Select

    End Sub

    Private Sub txtSEISAN_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtSEISAN.KeyPress

        ' Only digits and Backspace are typed into the box. "/" jumps back to the 摘要 field and
        ' Enter moves to btnOK. Pasted text is not filtered here, which is why btnOK_Click still
        ' checks IsNumeric.
        Select Case e.KeyChar
            Case "0"c To "9"c 'ok

            Case "/"c

                e.Handled = True

                txtRIYU.Focus()

            Case Chr(Keys.Back) 'ok

            Case Chr(Keys.Return)

                e.Handled = True

                btnOK.Focus()

            Case Else
                e.Handled = True

        End Select

    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click

        Try

            ' The label is reset from D_KARI because the CInt calls and printout below read it.
            lblMAEGARI.Text = D_KARI.仮払金額
            If txtSEISAN.Text = "" Then
                DSP_ERROR_MSG(Me.StatusStrip1, Me.lblERRMSG, "精算金額が未入力です。", True)
                Exit Sub
            Else
                If IsNumeric(txtSEISAN.Text) = False Then
                    DSP_ERROR_MSG(Me.StatusStrip1, Me.lblERRMSG, "精算金額が不正です。", True)
                    Exit Sub
                End If
            End If

            D_KARI.摘要２ = txtRIYU.Text

            ' 精算日 is written as today in yyyy/MM/dd, the separated form that 前借金一覧表示 reads at
            ' positions 6-7 and 9-10.
            D_KARI.精算日 = Now.ToString("yyyy/MM/dd")
            D_KARI.精算金額 = CInt(txtSEISAN.Text)

            ' A zero amount means cancelling the advance. The answer comes back in
            ' frm92KAKUNIN_STS, and "NO" leaves the form open. A nonzero amount requires a 摘要
            ' instead.
            If D_KARI.精算金額 = 0 Then
                frm92KAKUNIN_DEFAULT = "YES"
                frm92KAKUNIN_TITLE = "確認"
                frm92KAKUNIN_MSG1 = "仮払金を取り消しますか？"
                frm92KAKUNIN_MSG2 = ""
                frm92KAKUNIN_MSG3 = ""

                SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                Dim w01backform = New frm01BACKFORM
                w01backform.ShowDialog()

                If frm92KAKUNIN_STS = "NO" Then
                    Exit Sub
                End If

                D_KARI.摘要 = "■■ 取 消 ■■"
                D_KARI.精算金額 = 0

            Else

                If txtRIYU.Text = "" Then
                    DSP_ERROR_MSG(Me.StatusStrip1, Me.lblERRMSG, "摘要が未入力です。", True)
                    Exit Sub
                End If

            End If

            DM_KNJA_CNT = 0


            PRT_NYUSYUKIN_RIYU = 1
            PRT_NYUSYUKIN_RMSG = lblRIYU.Text

            PRT_NYUSYUKIN_RIYU2 = CInt(lblCODE.Text)
            PRT_NYUSYUKIN_RMSG2 = txtRIYU.Text

            PRT_NYUSYUKIN_KEI = CInt(lblMAEGARI.Text)
            PRT_NYUSYUKIN_SEISAN = txtSEISAN.Text

            ' Builds the FLAG1 "3" record for the full advance amount in URIAGE_MAIN. The printing
            ' and registration below use it.
            If KARIBARAI_MODOSHI_KEISAN() = False Then
                SPKBEEP(4)
                Exit Sub
            End If

            ' The second print route names the printed values one by one. The difference is
            ' advance minus settled: 10,000 and 7,500 give "2,500円", and 5,000 and 7,500 give
            ' "-2,500円". Equal amounts give "円" alone, because "#,#" formats zero as empty.
            If picPRINT2_ON.Visible = True Then

                SYS_DEN_NAME = "仮払経費精算書"
                SYS_DEN_VAL1 = ""
                If M_TANT_GET(D_KARI.仮払者) = True Then
                    SYS_DEN_VAL1 = M_TANT.D0020   '仮払者
                End If
                SYS_DEN_VAL2 = Mid(D_KARI.営業日, 1, 4) & "年" & Mid(D_KARI.営業日, 5, 2) & "月" & Mid(D_KARI.営業日, 7, 2) & "日"   '交付日
                SYS_DEN_VAL3 = Mid(SYS_EDATE, 1, 4) & "年" & Mid(SYS_EDATE, 5, 2) & "月" & Mid(SYS_EDATE, 7, 2) & "日"   '精算日
                SYS_DEN_VAL4 = lblRIYU.Text  '使用科目
                SYS_DEN_VAL5 = D_KARI.摘要   '摘要
                SYS_DEN_VAL6 = D_KARI.摘要２   ' 備考
                SYS_DEN_VAL7 = SYS_DEN_VAL3
                SYS_DEN_VAL8 = CInt(lblMAEGARI.Text).ToString("#,#") & "円"   '仮払金額
                SYS_DEN_VAL9 = CInt(txtSEISAN.Text).ToString("#,#") & "円"   '精算額
                SYS_DEN_VALA = (CInt(lblMAEGARI.Text) - CInt(txtSEISAN.Text)).ToString("#,#") & "円"   ' 過不足額

                ' KARIBARAI_MODOSHI_KEISAN does not set RESNO, so a receipt number is fetched here
                ' only if URIAGE_MAIN has none.
                If URIAGE_MAIN.RESNO = 0 Then
                    URIAGE_MAIN.RESNO = GET_RECEIPT_NO(1, False)
                End If
                SYS_BLACKBACK_FORM = "frm64納品書印刷"
                SYS_CANCEL_KUBUN = 0
                Dim w01backform As New frm01BACKFORM
                w01backform.ShowDialog()

            Else
                MAEGARI_SEISAN_REPORT_PRINT()
            End If

            ' Registers the FLAG1 "3" record. This must happen before SYUKIN_KEISAN, which
            ' overwrites URIAGE_MAIN and URIAGE_MAIN_TRI.
            If NYUSYUKKIN_DATA_TOUROKU() = False Then
                SPKBEEP(4)
                DSP_ERROR_MSG(Me.StatusStrip1, Me.lblERRMSG, "入金登録データの更新に失敗しました。", True)
            End If

            ' Only a positive settled amount makes a second record. With 10,000 advanced and 7,500
            ' settled, this registers 7,500 after the 10,000 above; a cancel registers only the
            ' first record.
            If D_KARI.精算金額 > 0 Then
                If SYUKIN_KEISAN() = False Then
                    SPKBEEP(4)
                    Exit Sub
                Else
                    If NYUSYUKKIN_DATA_TOUROKU() = False Then
                        SPKBEEP(4)
                        DSP_ERROR_MSG(Me.StatusStrip1, Me.lblERRMSG, "出金登録データの更新に失敗しました。", True)
                    End If
                End If
            End If

            ' The table entry is updated only after both registrations. SYS_NYUSYUKIN_STS is then
            ' raised for whoever reads it after the form closes.
            D_KARI_UPD()

            SYS_NYUSYUKIN_STS = True

            Me.Close()

        Catch ex As Exception

            ERROR_MESSAGE(Me.Name, "btnOK_Click", ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Restores the striped and gray colouring without the yellow highlight, then closes the input
    ''' panel and brings back btnCLOSE.
    ''' </summary>
    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click

        Dim i, i2 As Integer


        For i = 0 To D_KARI_CNT - 1
            For i2 = 1 To 8

                If D_KARI_TB(i).精算日 = "" Then
                    If (i Mod 2) = 0 Then
                        lvwMAEGARI.Items(i).SubItems(i2).BackColor = Color.Lavender
                    Else
                        lvwMAEGARI.Items(i).SubItems(i2).BackColor = Color.White
                    End If
                Else
                    lvwMAEGARI.Items(i).SubItems(i2).BackColor = Color.LightGray
                End If
            Next i2
        Next i

        Panel5.Visible = False

        btnCLOSE.Visible = True

    End Sub

    ''' <summary>
    ''' The ON picture acts as a tick drawn over the OFF picture. Showing it switches the listing to
    ''' filter "1", and clicking it again hides it and returns to the default listing.
    ''' </summary>
    Private Sub picCHECKBOX_OFF_Click(sender As Object, e As EventArgs) Handles picCHECKBOX_OFF.Click

        picCHECKBOX_ON.Visible = True

        Call 前借金一覧表示("1")


    End Sub

    Private Sub picCHECKBOX_ON_Click(sender As Object, e As EventArgs) Handles picCHECKBOX_ON.Click

        picCHECKBOX_ON.Visible = False

        Call 前借金一覧表示("")


    End Sub

    ''' <summary>
    ''' Fills URIAGE_MAIN and one URIAGE_MAIN_TRI entry with the full 仮払金額 and FLAG1 "3". RESNO and
    ''' KAINO are not set, so they keep their earlier values. It returns False only if an exception
    ''' is raised.
    ''' </summary>
    Private Function KARIBARAI_MODOSHI_KEISAN() As Boolean

        KARIBARAI_MODOSHI_KEISAN = False

        Call DSP_ERROR_MSG(Me.StatusStrip1, Me.lblERRMSG, "", True)

        Try

            URIAGE_MAIN.EDATE = SYS_EDATE
            URIAGE_MAIN.TRMNO = SYS_POS_NO
            URIAGE_MAIN.SDATE = Now.ToString("yyyyMMdd")
            URIAGE_MAIN.STIME = Now.ToString("HHmmss")
            URIAGE_MAIN.FLAG1 = "3"   '+仮払経費返戻
            URIAGE_MAIN.FLAG2 = "0"
            URIAGE_MAIN.FLAG3 = "0"
            URIAGE_MAIN.DELNO = 0
            URIAGE_MAIN.TANTO = SYS_TANTOU.D0010
            URIAGE_MAIN.NINZU = 1
            URIAGE_MAIN.KYAKU = 1
            URIAGE_MAIN.HARAI = D_KARI.仮払金額
            URIAGE_MAIN_TRI(0).CODE = 1
            URIAGE_MAIN_TRI(0).KING = D_KARI.仮払金額
            URIAGE_MAIN_TRI(0).KUBN = "1"
            URIAGE_MAIN_TRI_CNT = 1

            KARIBARAI_MODOSHI_KEISAN = True

        Catch ex As Exception

            ERROR_MESSAGE(Me.Name, "KARIBARAI_MODOSHI_KEISAN", ex.Message)

        End Try


    End Function
    ''' <summary>
    ''' Builds the FLAG1 "4" record for 精算金額, with a newly fetched receipt number, and puts 使用科目
    ''' into KYAKU. It overwrites what KARIBARAI_MODOSHI_KEISAN left in the same globals.
    ''' </summary>
    Private Function SYUKIN_KEISAN() As Boolean

        SYUKIN_KEISAN = False

        Call DSP_ERROR_MSG(Me.StatusStrip1, Me.lblERRMSG, "", True)

        Try

            URIAGE_MAIN.EDATE = SYS_EDATE
            URIAGE_MAIN.TRMNO = SYS_POS_NO
            URIAGE_MAIN.KAINO = SYS_KAISETSU
            URIAGE_MAIN.RESNO = GET_RECEIPT_NO(1, False)
            URIAGE_MAIN.SDATE = Now.ToString("yyyyMMdd")
            URIAGE_MAIN.STIME = Now.ToString("HHmmss")
            URIAGE_MAIN.FLAG1 = "4"   '+仮払経費精算
            URIAGE_MAIN.FLAG2 = "0"
            URIAGE_MAIN.FLAG3 = "0"
            URIAGE_MAIN.DELNO = 0
            URIAGE_MAIN.TANTO = SYS_TANTOU.D0010
            URIAGE_MAIN.NINZU = 1
            URIAGE_MAIN.KYAKU = D_KARI.使用科目
            URIAGE_MAIN.HARAI = D_KARI.精算金額
            URIAGE_MAIN_TRI(0).CODE = 1
            URIAGE_MAIN_TRI(0).KING = D_KARI.精算金額
            URIAGE_MAIN_TRI(0).KUBN = "1"
            URIAGE_MAIN_TRI_CNT = 1

            SYUKIN_KEISAN = True

        Catch ex As Exception

            ERROR_MESSAGE(Me.Name, "SYUKIN_KEISAN", ex.Message)

        End Try


    End Function

    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click

        Call HELP_GAMEN(lblTITLE.Text, "H01_08.pdf")

    End Sub

    ''' <summary>
    ''' Saves the chosen print route at once by copying entry 118 into W_SYSF_TB(0) and writing it
    ''' through M_SYSF_UPD. The Load handler reads the same entry back.
    ''' </summary>
    Private Sub picPRINT1_OFF_Click(sender As Object, e As EventArgs) Handles picPRINT1_OFF.Click
        picPRINT1_ON.Visible = True
        picPRINT2_ON.Visible = False
        M_SYSF_TB(118).PARA2 = "0"
        W_SYSF_TB(0) = M_SYSF_TB(118)
        W_SYSF_CNT = 1
        Call M_SYSF_UPD(0)
    End Sub

    ''' <summary>
    ''' Same as picPRINT1_OFF_Click, but it stores "1", which selects the frm64納品書印刷 route in
    ''' btnOK_Click.
    ''' </summary>
    Private Sub picPRINT2_OFF_Click(sender As Object, e As EventArgs) Handles picPRINT2_OFF.Click
        picPRINT1_ON.Visible = False
        picPRINT2_ON.Visible = True
        M_SYSF_TB(118).PARA2 = "1"
        W_SYSF_TB(0) = M_SYSF_TB(118)
        W_SYSF_CNT = 1
        Call M_SYSF_UPD(0)
    End Sub

    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCLOSE.Click
        Me.Close()
    End Sub

    Private Sub Label16_Click(sender As Object, e As EventArgs) Handles Label16.Click

    End Sub

    Private Sub Label17_Click(sender As Object, e As EventArgs) Handles Label17.Click

    End Sub

    Private Sub Label13_Click(sender As Object, e As EventArgs) Handles Label13.Click

    End Sub

    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click

    End Sub

    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click

    End Sub

    Private Sub Label8_Click(sender As Object, e As EventArgs) Handles Label8.Click

    End Sub

    Private Sub lvwMAEGARI_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvwMAEGARI.SelectedIndexChanged

    End Sub

    Private Sub Label27_Click(sender As Object, e As EventArgs) Handles Label27.Click

    End Sub
End Class
