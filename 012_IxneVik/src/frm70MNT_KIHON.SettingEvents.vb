' Event handlers for a settings-maintenance form. Most of them switch control captions or panel
' visibility when checkboxes, radios and textboxes change, and they read defaults from the shared
' M_SYSF_TB settings array. A few buttons do real work: one fills SYS_IMP_* globals and opens an
' import dialog modally; one writes sample settings and can rewrite patient names and delete
' transaction rows; one stores a connection kind in the current user's registry; one rebuilds
' M_PMST from patient rows. Settings are saved by copying M_SYSF_TB rows into W_SYSF_TB and
' setting W_SYSF_CNT before calling M_SYSF_UPD(0). Setting a radio's Checked or a textbox's Text
' here raises that control's own handler, so changes cascade.
Imports Microsoft.Win32

Partial Public Class frm70MNT_KIHON
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the SYS_IMP_* globals that describe the import layout, then opens the dialog modally.
    ''' Nothing is read back afterwards, so every value must be set before ShowDialog. Exceptions
    ''' are swallowed without a message.
    ''' </summary>
    Private Sub btnIMP_SYOHIN_Click(sender As Object, e As EventArgs) Handles btnIMP_SYOHIN.Click

        Dim BACKFORM As frm01BACKFORM

        Try

            SYS_IMP_TITLE = "ＯＴＣ商品マスタインポート"
            SYS_IMP_SYSFKEY = 208

            ' KOMOKU_CNT is the highest index, not the column count: ReDim with 16 gives indexes 0
            ' to 16, so each array holds 17 entries, one per column assigned below.
            SYS_IMP_KOMOKU_CNT = 16
            ReDim SYS_IMP_HABA(SYS_IMP_KOMOKU_CNT)
            ReDim SYS_IMP_KOMOKU(SYS_IMP_KOMOKU_CNT)

            ' Only the two name columns, indexes 1 and 2, get a nonzero width (40 and 20); every
            ' other column keeps 0.
            SYS_IMP_HABA(00) = 00
            SYS_IMP_KOMOKU(00) = "ＪＡＮコード"
            SYS_IMP_HABA(01) = 40
            SYS_IMP_KOMOKU(01) = "商品名"
            SYS_IMP_HABA(02) = 20
            SYS_IMP_KOMOKU(02) = "カナ名"
            SYS_IMP_HABA(03) = 00
            SYS_IMP_KOMOKU(03) = "売価"
            SYS_IMP_HABA(04) = 00
            SYS_IMP_KOMOKU(04) = "定価"
            SYS_IMP_HABA(05) = 00
            SYS_IMP_KOMOKU(05) = "原価"
            SYS_IMP_HABA(06) = 00
            SYS_IMP_KOMOKU(06) = "部門"
            SYS_IMP_HABA(07) = 00
            SYS_IMP_KOMOKU(07) = "分類１"
            SYS_IMP_HABA(08) = 00
            SYS_IMP_KOMOKU(08) = "分類２"
            SYS_IMP_HABA(09) = 00
            SYS_IMP_KOMOKU(09) = "分類３"
            SYS_IMP_HABA(10) = 00
            SYS_IMP_KOMOKU(10) = "仕入先"
            SYS_IMP_HABA(11) = 00
            SYS_IMP_KOMOKU(11) = "発注点"
            SYS_IMP_HABA(12) = 00
            SYS_IMP_KOMOKU(12) = "発注数"
            SYS_IMP_HABA(13) = 00
            SYS_IMP_KOMOKU(13) = "入数"
            SYS_IMP_HABA(14) = 00
            SYS_IMP_KOMOKU(14) = "ＪＡＮ箱"
            SYS_IMP_HABA(15) = 00
            SYS_IMP_KOMOKU(15) = "ＪＡＮバラ"
            SYS_IMP_HABA(16) = 00
            SYS_IMP_KOMOKU(16) = "備考"

            ' The back form learns which form to host through this global, not through an
            ' argument, so it is set before the back form is created.
            SYS_BLACKBACK_FORM = "frm94IMPORT"
            BACKFORM = New frm01BACKFORM
            BACKFORM.ShowDialog()
            BACKFORM.Dispose()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The "don't connect" item hides the panel. Any other item shows it and picks a sales radio
    ''' from setting 251 PARA1, where "1" selects the second radio. Checking a radio raises its
    ''' CheckedChanged handler below.
    ''' </summary>
    Private Sub cmbRESECON_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbRESECON.SelectedIndexChanged

        If cmbRESECON.Text = "接続しない" Then
            pnlNSIPS.Visible = False
        Else
            pnlNSIPS.Visible = True
            If M_SYSF_TB(251).PARA1 = "1" Then
                radNSIPS_URIKBN2.Checked = True
            Else
                radNSIPS_URIKBN1.Checked = True
            End If
        End If

    End Sub
    Private Sub radNSIPS_URIKBN1_CheckedChanged(sender As Object, e As EventArgs) Handles radNSIPS_URIKBN1.CheckedChanged

        pnlNSIPS_URIBMN.Visible = False

    End Sub

    ''' <summary>
    ''' Checked is not tested, so this runs both when the radio is checked and when it is unchecked,
    ''' and each time it shows the panel and refills both boxes.
    ''' </summary>
    Private Sub radNSIPS_URIKBN2_CheckedChanged(sender As Object, e As EventArgs) Handles radNSIPS_URIKBN2.CheckedChanged

        pnlNSIPS_URIBMN.Visible = True
        ' Stored values are used when either PARA2 or PARA3 is non-empty. When both are empty, the
        ' defaults are 2 and 3 if setting 286 PARA1 equals RESECON_NO, and 1 and 1 otherwise; the
        ' integers become text implicitly.
        If M_SYSF_TB(251).PARA2 = "" And
            M_SYSF_TB(251).PARA3 = "" Then
            If M_SYSF_TB(286).PARA1 = RESECON_NO Then
                txtNSIPS_URIBMN2.Text = 2
                txtNSIPS_URIBMN3.Text = 3
            Else
                txtNSIPS_URIBMN2.Text = 1
                txtNSIPS_URIBMN3.Text = 1
            End If
        Else
            txtNSIPS_URIBMN2.Text = M_SYSF_TB(251).PARA2
            txtNSIPS_URIBMN3.Text = M_SYSF_TB(251).PARA3
        End If

    End Sub
    ''' <summary>
    ''' Each toggle keeps its caption in step with its state: "分ける" when checked, "分けない" when not.
    ''' The Handles clause, not the method name, decides which checkbox is served.
    ''' </summary>
    Private Sub chkEPO1TKBN1_CheckedChanged(sender As Object, e As EventArgs) Handles chkREPO1TKBN1.CheckedChanged

        If chkREPO1TKBN1.Checked Then
            chkREPO1TKBN1.Text = "分ける"
        Else
            chkREPO1TKBN1.Text = "分けない"
        End If

    End Sub
    Private Sub chkEPO1TKBN2_CheckedChanged(sender As Object, e As EventArgs) Handles chkREPO1TKBN2.CheckedChanged

        If chkREPO1TKBN2.Checked Then
            chkREPO1TKBN2.Text = "分ける"
        Else
            chkREPO1TKBN2.Text = "分けない"
        End If

    End Sub
    Private Sub chkEPO1TKBN3_CheckedChanged(sender As Object, e As EventArgs) Handles chkREPO1TKBN3.CheckedChanged

        If chkREPO1TKBN3.Checked Then
            chkREPO1TKBN3.Text = "分ける"
        Else
            chkREPO1TKBN3.Text = "分けない"
        End If

    End Sub
    Private Sub chkEPO1TKBN4_CheckedChanged(sender As Object, e As EventArgs) Handles chkREPO1TKBN4.CheckedChanged

        If chkREPO1TKBN4.Checked Then
            chkREPO1TKBN4.Text = "分ける"
        Else
            chkREPO1TKBN4.Text = "分けない"
        End If

    End Sub

    ''' <summary>
    ''' Same caption pattern with "する"/"しない", repeated for the REPO8, KIKI4_1 and HENKAN checkboxes.
    ''' </summary>
    Private Sub chkREPO8TANPIN_CheckedChanged(sender As Object, e As EventArgs) Handles chkREPO8TANPIN.CheckedChanged

        If chkREPO8TANPIN.Checked Then
            chkREPO8TANPIN.Text = "する"
        Else
            chkREPO8TANPIN.Text = "しない"
        End If

    End Sub
    Private Sub chkREPO8ZAIDAKA_CheckedChanged(sender As Object, e As EventArgs) Handles chkREPO8ARIDAKA.CheckedChanged

        If chkREPO8ARIDAKA.Checked Then
            chkREPO8ARIDAKA.Text = "する"
        Else
            chkREPO8ARIDAKA.Text = "しない"
        End If

    End Sub
    Private Sub chkREPO8ZAIDAKA2_CheckedChanged(sender As Object, e As EventArgs) Handles chkREPO8ARIDAKA2.CheckedChanged

        If chkREPO8ARIDAKA2.Checked Then
            chkREPO8ARIDAKA2.Text = "する"
        Else
            chkREPO8ARIDAKA2.Text = "しない"
        End If

    End Sub
    Private Sub chkREPO8NYUSYUTSU_CheckedChanged(sender As Object, e As EventArgs) Handles chkREPO8NYUSYUTSU.CheckedChanged

        If chkREPO8NYUSYUTSU.Checked Then
            chkREPO8NYUSYUTSU.Text = "する"
        Else
            chkREPO8NYUSYUTSU.Text = "しない"
        End If

    End Sub
    Private Sub chkREPO8URIKAKE_CheckedChanged(sender As Object, e As EventArgs) Handles chkREPO8URIKAKE.CheckedChanged

        If chkREPO8URIKAKE.Checked Then
            chkREPO8URIKAKE.Text = "する"
        Else
            chkREPO8URIKAKE.Text = "しない"
        End If

    End Sub

    Private Sub chkKIKI4_1_CheckedChanged(sender As Object, e As EventArgs) Handles chkKIKI4_1.CheckedChanged

        If chkKIKI4_1.Checked Then
            chkKIKI4_1.Text = "する"
        Else
            chkKIKI4_1.Text = "しない"
        End If

    End Sub

    ''' <summary>
    ''' Acts only when this radio becomes checked; the other printer radio's handler makes the
    ''' opposite swap of the two panels.
    ''' </summary>
    Private Sub radPRTKBN1_CheckedChanged(sender As Object, e As EventArgs) Handles radPRTKBN1.CheckedChanged

        If radPRTKBN1.Checked Then
            pnlCYOZAI_PRINTER.Visible = True
            pnlKEISEN.Visible = False
        End If

    End Sub

    Private Sub radPRTKBN2_CheckedChanged(sender As Object, e As EventArgs) Handles radPRTKBN2.CheckedChanged

        If radPRTKBN2.Checked Then
            pnlCYOZAI_PRINTER.Visible = False
            pnlKEISEN.Visible = True
            ' Setting 254 PARA2 picks the line option each time this printer kind is chosen: "1"
            ' selects ruled lines, any other value selects none.
            If M_SYSF_TB(254).PARA2 = "1" Then
                radKEISEN_ARI.Checked = True
            Else
                radKEISEN_NASHI.Checked = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' With the conversion box checked, walks the patient rows in D0010 order and overwrites each
    ''' row's name fields with values from the one or two rows before it. It then writes sample
    ''' settings, renames two M_SSET rows and can delete transaction rows from an entered key
    ''' onward.
    ''' </summary>
    Private Sub btnDEMO_Click(sender As Object, e As EventArgs) Handles btnDEMO.Click

        Dim i As Integer
        Dim Sql As String
        Dim DM_KNJA_D0010 As Integer
        Dim DM_KNJA_D0030 As String
        Dim DM_KNJA_D0030_SEI As String
        Dim DM_KNJA_D0030_MEI As String
        Dim DM_KNJA_D0020_SEI As String
        Dim DM_KNJA_D0021_SEI As String
        Dim DM_KNJA_D0040 As String

        Dim WK_DM_KNJA_D0030_SEI As String
        Dim WK_DM_KNJA_D0030_MEI As String
        Dim WK_DM_KNJA_D0020_SEI As String
        Dim WK_DM_KNJA_D0021_SEI As String
        Dim WK_DM_KNJA_D0040 As String

        Dim WK2_DM_KNJA_D0030_SEI As String
        Dim WK2_DM_KNJA_D0030_MEI As String
        Dim WK2_DM_KNJA_D0021_SEI As String
        Dim WK2_DM_KNJA_D0040 As String

        Try

            If chkHENKAN.Checked = True Then

                Sql = ""
                Sql &= "SELECT * FROM DM_KNJA ORDER BY DM_KNJA.D0010"

                RS_DM_KNJA = MSTDB.Execute(Sql)

                DM_KNJA_CNT = 0

                With RS_DM_KNJA
                    DM_KNJA_D0010 = 0
                    DM_KNJA_D0030 = ""
                    DM_KNJA_D0030_SEI = ""
                    DM_KNJA_D0030_MEI = ""
                    DM_KNJA_D0020_SEI = ""
                    DM_KNJA_D0021_SEI = ""
                    DM_KNJA_D0040 = ""

                    WK_DM_KNJA_D0030_SEI = ""
                    WK_DM_KNJA_D0030_MEI = ""
                    WK_DM_KNJA_D0020_SEI = ""
                    WK_DM_KNJA_D0021_SEI = ""
                    WK_DM_KNJA_D0040 = ""

                    WK2_DM_KNJA_D0030_SEI = ""
                    WK2_DM_KNJA_D0030_MEI = ""
                    WK2_DM_KNJA_D0021_SEI = ""
                    WK2_DM_KNJA_D0040 = ""

                    ' Each pass shifts a two-deep history: WK2 takes the old WK, WK takes the
                    ' previous row, and DM reads the current row. On the third row, WK holds row 2
                    ' and WK2 holds row 1.
                    Do Until .EOF

                        WK2_DM_KNJA_D0030_SEI = WK_DM_KNJA_D0030_SEI
                        WK2_DM_KNJA_D0030_MEI = WK_DM_KNJA_D0030_MEI
                        WK2_DM_KNJA_D0021_SEI = WK_DM_KNJA_D0021_SEI
                        WK2_DM_KNJA_D0040 = WK_DM_KNJA_D0040

                        WK_DM_KNJA_D0030_SEI = DM_KNJA_D0030_SEI
                        WK_DM_KNJA_D0030_MEI = DM_KNJA_D0030_MEI
                        WK_DM_KNJA_D0020_SEI = DM_KNJA_D0020_SEI
                        WK_DM_KNJA_D0021_SEI = DM_KNJA_D0021_SEI
                        WK_DM_KNJA_D0040 = DM_KNJA_D0040

                        '患者ＩＤ
                        If IsDBNull(.Fields("D0010").Value) = True Then
                            DM_KNJA_D0010 = 0
                        Else
                            DM_KNJA_D0010 = .Fields("D0010").Value
                        End If
                        '姓
                        If IsDBNull(.Fields("D0020").Value) = True Then
                            DM_KNJA_D0020_SEI = ""
                        Else
                            DM_KNJA_D0020_SEI = .Fields("D0020").Value
                        End If
                        '名１
                        If IsDBNull(.Fields("D0021").Value) = True Then
                            DM_KNJA_D0021_SEI = ""
                        Else
                            DM_KNJA_D0021_SEI = .Fields("D0021").Value
                        End If

                        '氏名
                        If IsDBNull(.Fields("D0030").Value) = True Then
                            DM_KNJA_D0030 = ""
                        Else
                            DM_KNJA_D0030 = .Fields("D0030").Value
                        End If

                        Dim KNJA() As String
                        ' The full-width space is tried first, then the half-width space. Exactly
                        ' one separator gives a surname and a given name; any other result keeps
                        ' the whole text as the surname with an empty given name.
                        KNJA = DM_KNJA_D0030.Split("　")
                        If KNJA.Length = 2 Then
                            '姓１
                            DM_KNJA_D0030_SEI = KNJA(0)
                            '名１
                            DM_KNJA_D0030_MEI = KNJA(1)
                        Else
                            KNJA = DM_KNJA_D0030.Split(" ")
                            If KNJA.Length = 2 Then
                                '姓１
                                DM_KNJA_D0030_SEI = KNJA(0)
                                '名１
                                DM_KNJA_D0030_MEI = KNJA(1)
                            Else
                                '姓１
                                DM_KNJA_D0030_SEI = DM_KNJA_D0030
                                '名１
                                DM_KNJA_D0030_MEI = ""
                            End If
                        End If

                        'カナ氏名
                        If IsDBNull(.Fields("D0040").Value) = True Then
                            DM_KNJA_D0040 = ""
                        Else
                            DM_KNJA_D0040 = .Fields("D0040").Value
                        End If

                        ' The test is on the surname from two rows back. So the first two rows are
                        ' never updated, and any row whose second predecessor had an empty surname
                        ' is skipped.
                        If WK2_DM_KNJA_D0030_SEI <> "" Then

                            Sql = ""
                            Sql &= "UPDATE DM_KNJA"
                            ' The current row (DM_KNJA_D0010) is updated with its predecessors'
                            ' values. D0020 and the surname come from one row back; D0021, the
                            ' given name and the kana come from two rows back. Quotes are doubled,
                            ' and the two name parts are joined by a full-width space.
                            Sql &= "   SET D0020 = '" & Replace(WK_DM_KNJA_D0020_SEI, "'", "''") & "'"
                            Sql &= "     , D0021 = '" & Replace(WK2_DM_KNJA_D0021_SEI, "'", "''") & "'"
                            Sql &= "     , D0030 = '" & Replace(WK_DM_KNJA_D0030_SEI, "'", "''") & "　" & Replace(WK2_DM_KNJA_D0030_MEI, "'", "''") & "'"
                            Sql &= "     , D0040 = '" & Replace(WK2_DM_KNJA_D0040, "'", "''") & "'"
                            Sql &= " WHERE D0010 =  " & DM_KNJA_D0010
                            MSTDB.Execute(Sql)

                        End If

                        .MoveNext()

                    Loop
                    .Close()
                End With
            End If

            M_SYSF_TB(2).PARA1 = "サンプル薬局"
            M_SYSF_TB(2).PARA2 = "東京都千代田区見本町１丁目２－３"
            M_SYSF_TB(2).PARA3 = "サンプルビル１Ｆ"
            M_SYSF_TB(2).PARA4 = "TEL 000-0000-0000"
            M_SYSF_TB(3).PARA4 = "FAX 000-0000-0000"

            M_SYSF_TB(70).PARA1 = "Canon TR8600 series"
            M_SYSF_TB(71).PARA1 = "Canon TR8600 series"
            M_SYSF_TB(252).PARA2 = "Canon TR8600 series"
            M_SYSF_TB(282).PARA1 = "Z:\NSIPS\SIPS1"

            M_SYSF_TB(290).PARA1 = "合同会社サンプル商会"
            M_SYSF_TB(290).PARA2 = "東京都千代田区見本町１丁目２－３"
            M_SYSF_TB(290).PARA3 = "サンプルビル１Ｆ"
            M_SYSF_TB(290).PARA4 = "000-0000-0000"

            M_SYSF_TB(291).PARA3 = "000-0000"

            M_SYSF_TB(291).PARA1 = "三菱ＵＦＪ銀行 広島支店"
            M_SYSF_TB(291).PARA2 = "1234567"
            M_SYSF_TB(291).PARA4 = "合同会社サンプル商会"

            ' Starting at -1 and incrementing before each copy fills indexes 0 to 7, so W_SYSF_CNT
            ' ends as 8. A new row needs one more increment-and-copy pair here.
            i = -1

            i += 1
            W_SYSF_TB(i) = M_SYSF_TB(2)
            i += 1
            W_SYSF_TB(i) = M_SYSF_TB(3)

            i += 1
            W_SYSF_TB(i) = M_SYSF_TB(70)
            i += 1
            W_SYSF_TB(i) = M_SYSF_TB(71)
            i += 1
            W_SYSF_TB(i) = M_SYSF_TB(252)

            i += 1
            W_SYSF_TB(i) = M_SYSF_TB(282)

            i += 1
            W_SYSF_TB(i) = M_SYSF_TB(290)

            i += 1
            W_SYSF_TB(i) = M_SYSF_TB(291)

            W_SYSF_CNT = i + 1
            M_SYSF_UPD(0)

            MSTDB.Execute("UPDATE M_SSET SET D0020 = '高齢者住宅Ａ', D0030 = '高齢者住宅Ａ' WHERE D0010=1")
            MSTDB.Execute("UPDATE M_SSET SET D0020 = '見本　太郎', D0030 = '見本　太郎' WHERE D0010=2")

            ' Keys are compared to the entered text as strings, so the text must match the key
            ' layout. D_SIPS is compared on the first 8 characters of D0010, and DM_RZPT on D0230.
            If chkSAKUJYO.Checked Then
                Dim DEMODT As String = Replace(txtDEMODT.Text, "'", "''")
                MSTDB.Execute("DELETE FROM D_UREG  WHERE D0010 >= '" & DEMODT & "'")
                MSTDB.Execute("DELETE FROM D_URIF  WHERE D0010 >= '" & DEMODT & "'")
                MSTDB.Execute("DELETE FROM D_UMEI  WHERE D0010 >= '" & DEMODT & "'")
                MSTDB.Execute("DELETE FROM D_UTRI  WHERE D0010 >= '" & DEMODT & "'")
                MSTDB.Execute("DELETE FROM D_UNEB  WHERE D0010 >= '" & DEMODT & "'")
                MSTDB.Execute("DELETE FROM DM_RZPT WHERE D0230 >= '" & DEMODT & "'")

                MSTDB.Execute("DELETE FROM D_SIPS WHERE Mid(D0010,1,8) >= '" & DEMODT & "'")

            End If

            MsgBox("コンバート完了")

        Catch ex As Exception
            ' Statements that already ran before a failure are not undone here.
            ERROR_MESSAGE("", "DM_KNJA_GETALL", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Wired to the OFF radio, whose event fires whenever it flips, but the ON radio's state
    ''' decides whether the panel is visible.
    ''' </summary>
    Private Sub radFUKURO_OFF_CheckedChanged(sender As Object, e As EventArgs) Handles radFUKURO_OFF.CheckedChanged

        If radFUKURO_ON.Checked Then
            pnlFUKURO.Visible = True
        Else
            pnlFUKURO.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' The label is cleared first so a stale name never remains. Empty or non-numeric input stops
    ''' before the lookup, and the name is shown only when M_BUMN_GET returns True.
    ''' </summary>
    Private Sub txtFUKURO_BUMON_TextChanged(sender As Object, e As EventArgs) Handles txtFUKURO_BUMON.TextChanged

        lblFUKURO_BUMON.Text = ""
        If txtFUKURO_BUMON.Text = "" Then Exit Sub
        If Not (IsNumeric(txtFUKURO_BUMON.Text)) Then Exit Sub
        If M_BUMN_GET(txtFUKURO_BUMON.Text) Then
            lblFUKURO_BUMON.Text = M_BUMN.D0030
        End If

    End Sub

    Private Sub chkHENKAN_CheckedChanged(sender As Object, e As EventArgs) Handles chkHENKAN.CheckedChanged

        If chkHENKAN.Checked Then
            chkHENKAN.Text = "する"
        Else
            chkHENKAN.Text = "しない"
        End If

    End Sub

    ''' <summary>
    ''' Any value other than "1" hides the panel and resets the self value to "0". That change
    ''' raises txtGLORY_SELF_TextChanged, which hides and resets its sub-panels.
    ''' </summary>
    Private Sub txtGLORY_TextChanged(sender As Object, e As EventArgs) Handles txtGLORY.TextChanged

        If txtGLORY.Text = "1" Then
            pnlGLORY_SELF.Visible = True
        Else
            pnlGLORY_SELF.Visible = False
            txtGLORY_SELF.Text = "0"
        End If

    End Sub
    ''' <summary>
    ''' "1" and "2" each show one of the two panels. Any other value hides both and resets their
    ''' inputs.
    ''' </summary>
    Private Sub txtGLORY_SELF_TextChanged(sender As Object, e As EventArgs) Handles txtGLORY_SELF.TextChanged

        If txtGLORY_SELF.Text = "1" Then
            pnlGLORY_SUBBTN.Visible = True
            pnlBCDHYO.Visible = False

        ElseIf txtGLORY_SELF.Text = "2" Then
            pnlGLORY_SUBBTN.Visible = False
            pnlBCDHYO.Visible = True
        Else
            pnlGLORY_SUBBTN.Visible = False
            pnlBCDHYO.Visible = False
            txtGLORY_SUBBTN.Text = "0"
            txtBCDHYO.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' Sizes the address box for the connection kind. With "0", 5 characters fit a port name such
    ''' as COM10. With "1", 15 characters fit a dotted IPv4 address such as 255.255.255.255. Other
    ''' values keep the previous layout.
    ''' </summary>
    Private Sub txtFENRADOR_MODE_TextChanged(sender As Object, e As EventArgs) Handles txtFENRADOR_MODE.TextChanged

        If txtFENRADOR_MODE.Text = "0" Then
            lblCOMPORT.Text = "COMポート"
            lblFENRADOR_MODE.Text = "シリアル（ RS232c/USB mini-B ）"
            txtCOMPORT.Width = 75
            txtCOMPORT.MaxLength = 5

        ElseIf txtFENRADOR_MODE.Text = "1" Then
            lblCOMPORT.Text = "ＩＰアドレス"
            lblFENRADOR_MODE.Text = "TCP/IP（ LAN/WLAN ）"
            txtCOMPORT.Width = 150
            txtCOMPORT.MaxLength = 15

        End If

    End Sub

    ''' <summary>
    ''' Stores the connection kind as DevType under the current user's registry and mirrors it in
    ''' FENRADOR_CONECT_MODE. Only "0" and "1" are accepted; any other value shows an error text and
    ''' writes nothing.
    ''' </summary>
    Private Sub btnREGUPD_Click(sender As Object, e As EventArgs) Handles btnREGUPD.Click

        Dim REG As RegistryKey = Nothing

        Try
            lblERRMSG.Text = ""
            If txtFENRADOR_MODE.Text = "0" Or txtFENRADOR_MODE.Text = "1" Then

                ' The key is opened writable because SetValue may follow; Nothing means the key
                ' does not exist yet.
                REG = Registry.CurrentUser.OpenSubKey("Software\Fenrador\Config\Device", True)
                If REG Is Nothing Then
                    ' A new key gets DevType with SetValue's default kind for a string, while the
                    ' branch below writes a DWord converted from the text.
                    Using NEWREG As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\Fenrador\Config\Device")
                        NEWREG.SetValue("DevType", txtFENRADOR_MODE.Text)
                    End Using
                    FENRADOR_CONECT_MODE = txtFENRADOR_MODE.Text
                Else
                    ' The stored value is read first, so the registry is written only when it
                    ' differs from the box.
                    FENRADOR_CONECT_MODE = REG.GetValue("DevType")
                    If FENRADOR_CONECT_MODE <> txtFENRADOR_MODE.Text Then
                        REG.SetValue("DevType", txtFENRADOR_MODE.Text, RegistryValueKind.DWord)
                        FENRADOR_CONECT_MODE = txtFENRADOR_MODE.Text
                    End If

                End If

            Else
                lblERRMSG.Text = "通信ｲﾝﾀｰﾌｪｲｽ区分エラー"
            End If
        Catch ex As Exception

        Finally
            ' Finally releases the key even when a registry call throws, since the Catch drops
            ' every exception.
            If REG IsNot Nothing Then REG.Close()
        End Try

    End Sub

    Private Sub radKOUFURI2_CheckedChanged(sender As Object, e As EventArgs) Handles radKOUFURI2.CheckedChanged

        If radKOUFURI2.Checked Then
            pnlKOUFURI.Visible = True
        Else
            pnlKOUFURI.Visible = False
        End If

    End Sub

    Private Sub txtSEI2_NAME_TextChanged(sender As Object, e As EventArgs) Handles txtSEI2_NAME1.TextChanged

    End Sub

    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click

        HELP_GAMEN(lblTITLE.Text, "H10_01")

    End Sub

    ''' <summary>
    ''' The captions are reversed compared with the other toggles: checked shows "しない".
    ''' </summary>
    Private Sub chkKINGAKU_CheckedChanged(sender As Object, e As EventArgs) Handles chkKINGAKU.CheckedChanged
        If chkKINGAKU.Checked Then
            chkKINGAKU.Text = "しない"
        Else
            chkKINGAKU.Text = "する"
        End If
    End Sub


    ''' <summary>
    ''' 顧客ＩＤ付与処理
    ''' </summary>
    Private Sub btnKAIIN_Click(sender As Object, e As EventArgs) Handles btnKAIIN.Click

        Dim i As Integer

        ' M_PMST is emptied before the patient load, so if DM_KNJA_GETALL returns False the method
        ' exits with the table empty.
        MSTDB.Execute("DELETE FROM M_PMST")

        If DM_KNJA_GETALL("", "", "", "") = False Then Exit Sub

        For i = 0 To DM_KNJA_CNT - 1

            ' The ID is SYS_USERID, then "1", then the patient number padded to 10 digits. For
            ' example, patient 123 gives SYS_USERID followed by "10000000123".
            M_PMST.D0010 = SYS_USERID & "1" & DM_KNJA_TB(i).D0010.ToString("D10")
            M_PMST.D0020 = DM_KNJA_TB(i).D0030
            ' The row's D0020 receives the full name, while its D0030 joins D0020 and D0021 with a
            ' half-width space. D0060 is filled from D0085.
            M_PMST.D0030 = DM_KNJA_TB(i).D0020 & " " & DM_KNJA_TB(i).D0021
            M_PMST.D0040 = DM_KNJA_TB(i).D0040
            M_PMST.D0050 = DM_KNJA_TB(i).D0050
            M_PMST.D0060 = DM_KNJA_TB(i).D0085
            M_PMST.D0070 = DM_KNJA_TB(i).D0070
            M_PMST.D0080 = DM_KNJA_TB(i).D0080
            M_PMST.D0090 = ""
            M_PMST.D0100 = ""
            M_PMST.D0110 = ""
            M_PMST_INS()

        Next

        ' After every insert, only setting 221 is staged (count 1) and saved with PARA3 set to
        ' "1".
        M_SYSF_TB(221).PARA3 = "1"
        W_SYSF_TB(0) = M_SYSF_TB(221)
        W_SYSF_CNT = 1
        M_SYSF_UPD(0)

        frm91KAKUNIN_MSG1 = "患者のポイント会員ＩＤを作成しました。"
        frm91KAKUNIN_MSG2 = ""
        frm91KAKUNIN_MSG3 = ""
        ' The message texts and the target form name travel through globals, so they are set
        ' before the back form is created and shown modally.
        SYS_BLACK1100_FORM = "frm91KAKUNIN"
        Dim BACKFORM As New frm03BACKFRM2
        BACKFORM.ShowDialog()
        BACKFORM.Dispose()

    End Sub

End Class
