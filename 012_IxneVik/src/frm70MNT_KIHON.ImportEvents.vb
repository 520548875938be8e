' Event handlers for a settings form: a bank and branch master import from a CSV or text file,
' bank and branch name lookups when Enter is pressed in the transfer fields, digit-only key
' filters, writing a registry file for the card terminal's port and speed, and opening other
' dialogs. Several handlers talk to other forms only through shared globals: they set message,
' title or import globals, put a form name in SYS_BLACKBACK_FORM, and then show frm01BACKFORM
' modally. The confirmation answer comes back in frm92KAKUNIN_STS. The branch lookup also reads
' the bank code box, so the bank code has to be entered first.
Partial Public Class frm70MNT_KIHON
    Inherits System.Windows.Forms.Form

    '銀行・支店マスタ
    Private Sub btnBANKIMP_Click(sender As Object, e As EventArgs) Handles btnBANKIMP.Click
        Try
            Dim DIALOG_CSV = New OpenFileDialog()
            DIALOG_CSV.FileName = ""
            DIALOG_CSV.InitialDirectory = "C:\"
            DIALOG_CSV.Filter =
            "ＣＳＶファイル(*.csv)|*.csv|テキストファイル(*.txt)|*.txt"
            DIALOG_CSV.Title = "インポートする銀行・支店マスタを選択してください"

            ' Cancelling the file dialog returns without touching either table.
            If DIALOG_CSV.ShowDialog() = DialogResult.OK Then
                ' The confirmation defaults to NO, and only a YES read back from frm92KAKUNIN_STS
                ' after the dialog closes lets the import go ahead.
                frm92KAKUNIN_DEFAULT = "NO"
                frm92KAKUNIN_TITLE = "確認"
                frm92KAKUNIN_MSG1 = "銀行・支店マスタをインポートしますか。"
                frm92KAKUNIN_MSG2 = ""
                frm92KAKUNIN_MSG3 = ""
                SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                Dim frmFORMDIALOG = New frm01BACKFORM()
                frmFORMDIALOG.ShowDialog()
                If frm92KAKUNIN_STS = "YES" Then

                    lblERRMSG.Text = ""

                    ' Both tables are emptied before the first line is read, so an import replaces
                    ' their contents rather than merging into them.
                    MSTDB.Execute("DELETE FROM M_BANK")
                    MSTDB.Execute("DELETE FROM M_BSTN")

                    ' The chosen path is stored in the M_SYSF_TB entry picked by whatever
                    ' SYS_IMP_SYSFKEY currently holds; this handler does not set that key itself.
                    M_SYSF_TB(SYS_IMP_SYSFKEY).PARA1 = DIALOG_CSV.FileName

                    Dim arrCSV_DATA() As String

                    Using sr As New System.IO.StreamReader(DIALOG_CSV.FileName, System.Text.Encoding.Default)
                        Do While sr.Peek() >= 0
                            ' Each line goes to csvSplit, and its fields are then read from
                            ' CSV_DATA.
                            csvSplit(sr.ReadLine())

                            arrCSV_DATA = New String(CSV_DATA.Length) {}
                            ' arrCSV_DATA now refers to the same array as CSV_DATA, so the Select
                            ' below reads the fields of the line just split.
                            arrCSV_DATA = CSV_DATA

                            ' Column 4 picks the row type: "1" fills M_BANK from columns 0, 2 and 3,
                            ' "2" fills M_BSTN from columns 0 to 3, and any other value skips the
                            ' line. A line with fewer than five fields throws, and the Catch
                            ' ends the import with an error message.
                            Select Case arrCSV_DATA(4)
                                Case Is = "1"
                                    M_BANK.D0010 = arrCSV_DATA(0)
                                    M_BANK.D0020 = arrCSV_DATA(2)
                                    M_BANK.D0030 = arrCSV_DATA(3)
                                    ' A failed insert stops the import at that line and skips the
                                    ' completion message; rows inserted before it remain.
                                    If M_BANK_INS() = False Then
                                        lblERRMSG.Text = "銀行マスタの登録に失敗しました。"
                                        Exit Sub
                                    End If
                                Case Is = "2"
                                    M_BSTN.D0010 = arrCSV_DATA(0)
                                    M_BSTN.D0020 = arrCSV_DATA(1)
                                    M_BSTN.D0030 = arrCSV_DATA(2)
                                    M_BSTN.D0040 = arrCSV_DATA(3)
                                    If M_BSTN_INS() = False Then
                                        lblERRMSG.Text = "支店マスタの登録に失敗しました。"
                                        Exit Sub
                                    End If

                            End Select

                        Loop
                    End Using
                    ' This completion message is reached only after every line has been read
                    ' without an insert failure or an exception.
                    frm91KAKUNIN_MSG1 = "銀行・支店マスタをインポートしました。"
                    frm91KAKUNIN_MSG2 = ""
                    frm91KAKUNIN_MSG3 = ""
                    SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                    Dim frm91FORMDIALOG = New frm01BACKFORM()
                    frm91FORMDIALOG.ShowDialog()

                End If
            End If
        Catch ex As Exception
            ' The exception text is appended to the message, so a short line shows which error
            ' stopped the import.
            lblERRMSG.Text = "銀行・支店マスタのインポートに失敗しました。" & ex.Message
        End Try
    End Sub

    Private Sub btnSVFDEL_Click(sender As Object, e As EventArgs) Handles btnSVFDEL.Click
        ' Each of the two files in SYS_DBM_PATH is deleted only if it exists, so a missing file is
        ' skipped rather than raising an error.
        If System.IO.File.Exists(SYS_DBM_PATH & "\server.txt") Then
            System.IO.File.Delete(SYS_DBM_PATH & "\server.txt")
        End If
        If System.IO.File.Exists(SYS_DBM_PATH & "\ixnevik.txt") Then
            System.IO.File.Delete(SYS_DBM_PATH & "\ixnevik.txt")
        End If
    End Sub

    ''' <summary>
    ''' On Enter, the typed code is looked up as a bank. On a hit, the bank name (D0030) is shown
    ''' and focus moves to the branch box; on a miss the label stays empty and focus stays put.
    ''' Other keys are limited to digits and backspace.
    ''' </summary>
    Private Sub txtFURIKAE3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFURIKAE3.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            'エンターキー
            e.Handled = True
            lblFURIKAE4.Text = ""

            M_BANK.D0010 = txtFURIKAE3.Text
            If M_BANK_GET() = True Then
                lblFURIKAE4.Text = M_BANK.D0030
                txtFURIKAE5.Focus()
            End If
        ElseIf (e.KeyChar < "0"c Or "9"c < e.KeyChar) _
                And e.KeyChar <> vbBack Then
            ' Any character outside '0' to '9' except backspace is dropped here, for example 'A',
            ' or the control character Ctrl+V sends, since it is below '0'.
            e.Handled = True
            Exit Sub
        End If
    End Sub

    Private Sub txtFURIKAE5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFURIKAE5.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            'エンターキー
            e.Handled = True
            lblFURIKAE6.Text = ""

            ' The branch lookup is keyed by the bank code from txtFURIKAE3 plus the branch code,
            ' so an empty or wrong bank code finds nothing even for a valid branch.
            M_BSTN.D0010 = txtFURIKAE3.Text
            M_BSTN.D0020 = txtFURIKAE5.Text
            If M_BSTN_GET() = True Then
                lblFURIKAE6.Text = M_BSTN.D0040
                txtFURIKAE7.Focus()
            End If
        ElseIf (e.KeyChar < "0"c Or "9"c < e.KeyChar) _
                And e.KeyChar <> vbBack Then
            e.Handled = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Only '1', '2' and backspace are typed into this box; Enter moves on to txtFURIKAE8.
    ''' </summary>
    Private Sub txtFURIKAE7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFURIKAE7.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            'エンターキー
            e.Handled = True
            txtFURIKAE8.Focus()
            Exit Sub
        ElseIf (e.KeyChar < "1"c Or "2"c < e.KeyChar) _
                And e.KeyChar <> vbBack Then
            e.Handled = True
            Exit Sub
        End If
    End Sub

    Private Sub txtFURIKAE8_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFURIKAE8.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            'エンターキー
            e.Handled = True
            txtFURINYU1.Focus()
            Exit Sub
        ElseIf (e.KeyChar < "0"c Or "9"c < e.KeyChar) _
                And e.KeyChar <> vbBack Then
            e.Handled = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The same '1' or '2' rule applies as in txtFURIKAE7; Enter moves focus on to the pnlKOUFURI
    ''' panel.
    ''' </summary>
    Private Sub txtFURINYU1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFURINYU1.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            'エンターキー
            e.Handled = True
            pnlKOUFURI.Focus()
            Exit Sub
        ElseIf (e.KeyChar < "1"c Or "2"c < e.KeyChar) _
                And e.KeyChar <> vbBack Then
            e.Handled = True
            Exit Sub
        End If
    End Sub

    Private Sub pnlKOUFURI_KeyPress(sender As Object, e As KeyPressEventArgs) Handles pnlKOUFURI.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            'エンターキー
            e.Handled = True
            ' Enter keeps focus on the panel itself instead of moving on.
            pnlKOUFURI.Focus()
            Exit Sub
        ElseIf (e.KeyChar < "1"c Or "2"c < e.KeyChar) _
                And e.KeyChar <> vbBack Then
            e.Handled = True
            Exit Sub
        End If
    End Sub

    Private Sub btnSQL_JIKKOU_Click(sender As Object, e As EventArgs) Handles btnSQL_JIKKOU.Click
        Dim frmFORMDIALOG99 = New frm99SQL実行()
        frmFORMDIALOG99.ShowDialog()
    End Sub

    ''' <summary>
    ''' The COM port must be non-empty and one speed button must be checked before anything is
    ''' written; the values are stored in M_SYSF_TB(78), PARA1 for the port and PARA4 for the speed.
    ''' </summary>
    Private Sub btnREGIADD_Click(sender As Object, e As EventArgs) Handles btnREGIADD.Click
        lblERRMSG.Text = ""
        If txtCOMPORT.Text = "" Then
            lblERRMSG.Text = "ＣＯＭポートを設定してください"
            Exit Sub
        End If
        If radTSUSIN4800.Checked = True Then
            M_SYSF_TB(78).PARA4 = "4800"
        ElseIf radTSUSIN9600.Checked = True Then
            M_SYSF_TB(78).PARA4 = "9600"
        Else
            lblERRMSG.Text = "通信速度を選択してください"
            Exit Sub
        End If

        M_SYSF_TB(78).PARA1 = txtCOMPORT.Text

        ' False means an existing file at this fixed path is overwritten. The folder
        ' C:\IxneVik\FIL must already exist for the writer to open the file.
        Dim regfs = New System.IO.StreamWriter _
            ("C:\IxneVik\FIL\STERA_OCX.reg", False, System.Text.Encoding.GetEncoding("shift_jis"))

        regfs.WriteLine("Windows Registry Editor Version 5.00")
        regfs.WriteLine("[HKEY_LOCAL_MACHINE\SOFTWARE\WOW6432Node\OLEforRetail\ServiceOPOS\CAT\STERA_OCX]")
        regfs.WriteLine("@=""OPOS.CAT.STERA_OCX.SO.1""")
        ' The port text is written as typed between quotes, so a value such as COM3 gives
        ' "Port"="COM3".
        regfs.WriteLine("""Port""=""" & M_SYSF_TB(78).PARA1 & """")
        regfs.WriteLine("""Protocol""=""" & M_SYSF_TB(78).PARA4 & """")
        ' Backslashes are doubled because a .reg string value treats a single backslash as an
        ' escape.
        regfs.WriteLine("""LogFileName""=""C:\\OPOS\\CAT\\stera_LOG.txt""")
        regfs.WriteLine("""LogLevel""=""-1""")
        regfs.WriteLine("""PacketSizeFlag""=""0""")
        regfs.WriteLine("""ParityFlag""=""0""")
        ' The terminal value is "100" followed by SYS_POS_NO; a POS number of 2 gives
        ' "Terminal"="1002".
        regfs.WriteLine("""Terminal""=""100" & SYS_POS_NO & """")
        regfs.Close()

        frm91KAKUNIN_MSG1 = "レジストリ登録用のバッチ STERA_OCX.reg を C:\IxneVik\FIL に"
        frm91KAKUNIN_MSG2 = "作成したので実行してください。"
        frm91KAKUNIN_MSG3 = ""
        SYS_BLACKBACK_FORM = "frm91KAKUNIN"
        Dim frmFORMDIALOG = New frm01BACKFORM()
        frmFORMDIALOG.ShowDialog()


    End Sub
    Private Sub btnPMAT_IMPORT_Click(sender As Object, e As EventArgs) Handles btnPMAT_IMPORT.Click
        Try
            ' The import is set up entirely through shared globals, which the dialog shown below
            ' is given: a title, the M_SYSF_TB key 210 for the import path, and the column names
            ' with their widths.
            SYS_IMP_TITLE = "ポイント会員マスタインポート"
            SYS_IMP_SYSFKEY = 210    'ポイント会員マスタインポートパス
            SYS_IMP_KOMOKU_CNT = 14
            ' ReDim to 14 gives indices 0 to 14, so there are 15 slots; only 0 to 13 are filled,
            ' and slot 14 stays Nothing.
            ReDim SYS_IMP_HABA(SYS_IMP_KOMOKU_CNT)
            ReDim SYS_IMP_KOMOKU(SYS_IMP_KOMOKU_CNT)
            SYS_IMP_HABA(0) = 0
            SYS_IMP_KOMOKU(0) = "会員ＩＤ"
            SYS_IMP_HABA(1) = 0
            SYS_IMP_KOMOKU(1) = "会員漢字名"
            SYS_IMP_HABA(2) = 0
            SYS_IMP_KOMOKU(2) = "会員カナ名"
            SYS_IMP_HABA(3) = 0
            SYS_IMP_KOMOKU(3) = "性別"
            SYS_IMP_HABA(4) = 0
            SYS_IMP_KOMOKU(4) = "生年月日"
            SYS_IMP_HABA(5) = 0
            SYS_IMP_KOMOKU(5) = "電話番号"
            SYS_IMP_HABA(6) = 0
            SYS_IMP_KOMOKU(6) = "郵便番号"
            SYS_IMP_HABA(7) = 0
            SYS_IMP_KOMOKU(7) = "住所１"
            SYS_IMP_HABA(8) = 0
            SYS_IMP_KOMOKU(8) = "住所２"
            SYS_IMP_HABA(9) = 0
            SYS_IMP_KOMOKU(9) = "バーコード"
            SYS_IMP_HABA(10) = 0
            SYS_IMP_KOMOKU(10) = "現在ポイント"
            SYS_IMP_HABA(11) = 0
            SYS_IMP_KOMOKU(11) = "最終来店日"
            SYS_IMP_HABA(12) = 0
            SYS_IMP_KOMOKU(12) = "入会日"
            SYS_IMP_HABA(13) = 0
            SYS_IMP_KOMOKU(13) = "有効期限"

            SYS_BLACKBACK_FORM = "frm94IMPORT"
            Dim frmFORMDIALOG = New frm01BACKFORM()
            frmFORMDIALOG.ShowDialog()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub txtHOTKEY_TextChanged(sender As Object, e As EventArgs) Handles txtHOTKEY.TextChanged
        ' The combo appears only when the text is exactly "1"; values such as "01" or " 1" hide
        ' it.
        If txtHOTKEY.Text = "1" Then
            cmbHOTKEY.Visible = True
        Else
            cmbHOTKEY.Visible = False
        End If

    End Sub


    Private Sub txtMANKEN_KeyPress(sender As Object, e As KeyPressEventArgs)
        ' Only the digits '0' to '3' and backspace get through; every other character is marked
        ' handled and dropped.
        If (e.KeyChar < "0"c Or "3"c < e.KeyChar) _
               And e.KeyChar <> vbBack Then
            e.Handled = True
            Exit Sub
        End If
    End Sub

    Private Sub lblTEST_Click(sender As Object, e As EventArgs) Handles lblTEST.Click

    End Sub


    Private Sub btnFULL_Click(sender As Object, e As EventArgs) Handles btnFULL.Click
        ' The form name is stored in SYS_BLACKBACK_FORM before frm01BACKFORM is shown, just as in
        ' the other dialog launches.
        SYS_BLACKBACK_FORM = "frmC5CTL金種数設定"
        Dim frmFORMDIALOG = New frm01BACKFORM()
        frmFORMDIALOG.ShowDialog()
    End Sub

#Region " Windows フォーム デザイナで生成されたコード "

#End Region

End Class
