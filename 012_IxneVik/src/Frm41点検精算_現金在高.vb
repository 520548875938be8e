' Registers the cash on hand at the register during settlement. Load saves the previous global
' form name and sets its own, then reads flags in M_SYSF_TB to pick a layout. In change-machine
' mode the columns show the machine and the drawer, and the total and bank-deposit fields are
' locked. Otherwise the count is entered by hand, one button is hidden and the others move up.
' Load finishes by enabling timSTART, and FormClosing restores the saved form name.
Partial Public Class Frm41点検精算_現金在高
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load sets this title, and lblMAITTL4, to the change-machine caption only when
    ''' M_SYSF_TB(68).PARA1 is "1"; otherwise they keep their designer text.
    ''' </summary>
    Public WithEvents lblMAITTL2 As System.Windows.Forms.Label
    Public WithEvents lblMAITTL4 As System.Windows.Forms.Label
    Public WithEvents btnKIJYUN As System.Windows.Forms.Button
    Public WithEvents btnTSURISEN As System.Windows.Forms.Button
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents lblMAI301 As System.Windows.Forms.Label
    Public WithEvents lblMAI302 As System.Windows.Forms.Label
    Public WithEvents lblMAI303 As System.Windows.Forms.Label
    Public WithEvents lblMAI304 As System.Windows.Forms.Label
    Public WithEvents lblMAI305 As System.Windows.Forms.Label
    Public WithEvents lblMAI306 As System.Windows.Forms.Label
    Public WithEvents lblMAI307 As System.Windows.Forms.Label
    Public WithEvents lblMAI308 As System.Windows.Forms.Label
    Public WithEvents lblMAI309 As System.Windows.Forms.Label
    Public WithEvents lblMAI310 As System.Windows.Forms.Label
    Public WithEvents lblMAI501 As System.Windows.Forms.Label
    Public WithEvents lblMAI502 As System.Windows.Forms.Label
    Public WithEvents lblMAI503 As System.Windows.Forms.Label
    Public WithEvents lblMAI504 As System.Windows.Forms.Label
    Public WithEvents lblMAI505 As System.Windows.Forms.Label
    Public WithEvents lblMAI506 As System.Windows.Forms.Label
    Public WithEvents lblMAI507 As System.Windows.Forms.Label
    Public WithEvents lblMAI508 As System.Windows.Forms.Label
    Public WithEvents lblMAI509 As System.Windows.Forms.Label
    Public WithEvents lblMAI510 As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label26 As System.Windows.Forms.Label

    Private Sub frm41点検精算_現金在高_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' SYS_FORM_NAME must be copied before it is overwritten on the next line, because
            ' ME_FormClosing puts this saved value back.
            SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
            SYS_FORM_NAME = Me.Name

            ' When flag 15 is "1", the form stays above other windows.
            If M_SYSF_TB(15).PARA1 = "1" Then
                Me.TopMost = True
            End If

            '------------------------------------------
            '   トレースファイル出力
            '------------------------------------------
            Call TraceOut("■■現金在高登録処理<開始>■■", 0)

            ' SYS_EDATE is read as eight digits: characters 1–4 are the year, 5–6 the month and
            ' 7–8 the day, each followed by its Japanese unit.
            lblEIGYOU.Text = Mid(SYS_EDATE, 1, 4) & "年" & Mid(SYS_EDATE, 5, 2) & "月" & Mid(SYS_EDATE, 7, 2) & "日"

            ' In this mode the count panel is shown with the value one above SYS_KAISETSU, and the
            ' deposit caption notes an interim collection.
            If M_SYSF_TB(3).PARA2 = "1" Then
                pnlKAISETSU.Visible = True
                lblKAISETSU.Text = SYS_KAISETSU + 1
                lblKAISYU.Text = "銀行口座入金額（中間回収額）"
            Else
                pnlKAISETSU.Visible = False
                lblKAISYU.Text = "銀行口座入金額"
            End If

            '---------------------------------------------------------------------------
            '   タイトル設定()
            '---------------------------------------------------------------------------
            lblTITLE.Text = "レジ　現金在高登録"
            Panel1.Visible = True

            '---------------------------------------------------------------------------
            '   ステータスバー初期化()
            '---------------------------------------------------------------------------
            Call DSP_ERROR_MSG(Me.StatusStrip1, lblERRMSG, "", True)

            '----------------------------------------------------------
            '   各種配列定義
            '----------------------------------------------------------
            Call HAIRETSU_SETTEI()

            '----------------------------------------------------------
            '   金種ラベルの設定(In釣銭機)
            '----------------------------------------------------------
            If M_SYSF_TB(68).PARA1 = "1" Then
                lblMAITTL2.Text = "釣銭機"        '釣銭機制御ありの場合はタイトルは釣銭機
                lblMAITTL4.Text = "釣銭機"        '釣銭機制御ありの場合はタイトルは釣銭機
                btnSELF_ZAI.Text = "自動釣銭機" & vbNewLine & "在高取得"
                ' This caption replaces the one set in the flag-3 block above, so in
                ' change-machine mode the interim-collection wording never shows.
                lblKAISYU.Text = "銀行口座入金額（確定すると釣銭機から出金します）"

                lblMAITTL1.Text = "ドロワ"        '現金在高は個数ではなくドロアの金種枚数
                lblMAITTL3.Text = "ドロワ"        '現金在高は個数ではなくドロアの金種枚数

                btnSELF_ZAI.Visible = True

                lblKINTTL1.Width = 85               '釣銭機の場合は、額が大きいのでサイズを変更
                lblKINTTL2.Width = 85               '釣銭機の場合は、額が大きいのでサイズを変更

                ' This uses indexes 0 through 9 of lblKINSYU1 and lblKINSYU2, so both arrays must
                ' already hold ten labels; HAIRETSU_SETTEI runs earlier in Load for that.
                For I As Integer = 0 To 9
                    lblKINSYU1(I).Width = 85         '釣銭機の場合は、額が大きいのでサイズを変更
                    lblKINSYU2(I).Width = 85         '釣銭機の場合は、額が大きいのでサイズを変更
                Next

                txtGOUKEI1.ReadOnly = True      '合計値が入力エリアの場合ロックする
                ' In machine mode the bank deposit also can't be typed in.
                txtGINKOU.ReadOnly = True

            Else
                lblMAITTL1.Text = "枚数"        '現金在高は個数

                btnSELF_ZAI.Visible = False

                lblKINTTL1.Width = 148
                lblKINTTL2.Width = 148
                For I As Integer = 0 To 9
                    lblKINSYU1(I).Width = 148
                    lblKINSYU2(I).Width = 148
                Next

                ' btnSELF_ZAI is hidden, so each button moves up one slot. The order matters: each
                ' line reads a Top that has not been overwritten yet. Reversing the lines would
                ' give every button the same position.
                btnGINKOU.Top = btnDRAWER.Top
                btnDRAWER.Top = btnAllCLEAR.Top
                btnAllCLEAR.Top = btnSELF_ZAI.Top

                ' In manual mode the total and deposit can be typed in, undoing any lock from an
                ' earlier state.
                txtGOUKEI1.ReadOnly = False
                txtGINKOU.ReadOnly = False
            End If

            '============================================================
            '   倍率リサイズ（全体）
            '============================================================
            If SYS_BAI_RITSU <> 1 Then
                ' Button images are scaled only when the ratio is not 1; resizeForm then scales
                ' the form against frm00MAIN.
                Me.btnKAKUTEI.Image = Magnify(btnKAKUTEI.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Call resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
            End If

            ' The display and entry fields are cleared after resizing and layout, before the
            ' tenkey and summary options are applied.
            Call DISP_ALL_CLEAR()
            Call KOMOKU_ALL_CLEAR()
            ' When flag 17 is "1", the three on-screen tenkey pictures are shown.
            If M_SYSF_TB(17).PARA1 = "1" Then
                picTENKEY1.Visible = True
                picTENKEY2.Visible = True
                picTENKEY3.Visible = True
            Else
                picTENKEY1.Visible = False
                picTENKEY2.Visible = False
                picTENKEY3.Visible = False
            End If
            If M_SYSF_TB(27).PARA1 = "1" Then
                ' This calls the click handler directly with Load's own sender and e, so the
                ' collapsed summary state matches a user click.
                Call picGOUKEI_OFF_Click(sender, e)
            End If

            If M_SYSF_TB(27).PARA2 = "1" Then
                Call picKIJYUN_OFF_Click(sender, e)
            End If

            ' The timer starts last, once layout and clearing are done.
            timSTART.Enabled = True

        Catch Ex As Exception
            ' Errors are reported under the label "frm41ARIDAKA_Load", not under this method's
            ' name.
            Call ERROR_MESSAGE(Me.Name, "frm41ARIDAKA_Load", Ex.Message)
        End Try
    End Sub

    Private Sub ME_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' This undoes the swap made at the start of Load, handing the global form name back to the
        ' caller.
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub
End Class
