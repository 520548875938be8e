' Load handler for a purchase slip entry form. It scales the button images and the form when
' SYS_BAI_RITSU is not 1, and records the current and previous form names in shared globals. It
' sets the calendar range from system settings, then runs SET_DATE_TABLE, SIIRE_DATA_HYOUJI,
' HAIRETSU_SETTEI and INPUT_CLEAR in that order before filling the combo boxes from master tables.
' START_KBN stays 1 for the whole setup and is cleared only at the end.
Option Strict Off
Option Explicit On

Imports NonMailNet
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports System.Web
Imports System.Net.Http
Imports System.Data.SqlClient
Imports System.IO.Compression

Partial Public Class frm50仕入伝票登録
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "

#End Region

    '------------------------------------
    '   フォームロード
    '------------------------------------
    Private Sub frm40SHIIRE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim CNT As Integer

        If SYS_BAI_RITSU <> 1 Then
            '購入ボタン
            btnDELETE.Image = Magnify(btnDELETE.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            ' Each image is replaced by its scaled copy, so the factor is applied once per load to
            ' the image the control holds at that point.
            btnUPDATE.Image = Magnify(btnUPDATE.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            btnPRINT.Image = Magnify(btnPRINT.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            btnTSUIKA.Image = Magnify(btnTSUIKA.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            btnHENKO.Image = Magnify(btnHENKO.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)

            ' The form itself is resized only after all five button images have been scaled.
            Call resizeForm(frm00MAIN, Me, Me.Height, Me.Width)

        End If

        '前画面までの遷移をバックアップ
        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
        '現在のフォーム名セット
        SYS_FORM_NAME = Me.Name


        ' Defaults to one year before now as yyyyMMdd. PARA4 "1" uses PARA1's date instead, and
        ' PARA4 "2" uses the day after PARA3. Any other PARA4 keeps the default.
        SYS_CALENDAR_FROM = DateAdd(DateInterval.Year, -1, Now).ToString("yyyyMMdd")
        If M_SYSF_TB(83).PARA4 = "1" Then
            SYS_CALENDAR_FROM = CDate(M_SYSF_TB(83).PARA1).ToString("yyyyMMdd")

        ElseIf M_SYSF_TB(83).PARA4 = "2" Then
            SYS_CALENDAR_FROM = DateAdd(DateInterval.Day, 1, CDate(M_SYSF_TB(83).PARA3)).ToString("yyyyMMdd")

        End If

        SYS_CALENDAR_TO = SYS_EDATE

        '*-----------------------------------------------------------
        '画面初期表示時に始動フラグを立てる
        '初期設定中に画面遷移系動作があった場合、画面遷移を抑止する
        '*-----------------------------------------------------------
        START_KBN = 1

        '*-----------------------------------------------------------
        '仮想キーボードを常に手前に表示するか決定
        '*-----------------------------------------------------------
        If M_SYSF_TB(15).PARA1 = "1" Then
            Me.TopMost = True
        End If
        'ログ出力
        TraceOut("■■仕入伝票登録<開始>■■", 0)
        'エラー番号クリア
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        '２−２．画面初期設定
        '初期設定中に画面遷移系動作があった場合、画面遷移を抑止する
        pnlDENMEI.Height = SYS_DENPYO_GYOSU * 47
        ' START_FLG is 1 only while cmbDATEKBN is refilled and its index set, and it returns to 0
        ' before the data loading steps.
        pnlMEISAI_ALL.Visible = False
        START_FLG = 1

        '*-----------------------------------------------------------
        '日付区分
        '*-----------------------------------------------------------
        cmbDATEKBN.Items.Clear()
        cmbDATEKBN.Items.Add("計上日付")
        cmbDATEKBN.Items.Add("伝票日付")
        cmbDATEKBN.SelectedIndex = 0

        START_FLG = 0
        '２−４．時間テーブルセット
        SET_DATE_TABLE()

        '４．仕入伝票リストビューに表示
        Call SIIRE_DATA_HYOUJI()

        '７．リストビューデータセット
        Call HAIRETSU_SETTEI()

        '８．入力項目クリア
        Call INPUT_CLEAR("0")

        '２－８．部門の読込み
        cmbBUMON.Items.Clear()
        ' Departments are added only when M_BUMN_GETALL returns True, taking entries 0 through
        ' M_BUMN_CNT - 1; otherwise the combo stays empty.
        If M_BUMN_GETALL("仕入") = True Then
            For CNT = 0 To M_BUMN_CNT - 1
                cmbBUMON.Items.Add(M_BUMN_TB(CNT).D0035)
            Next
        End If

        '伝票区分の読込み
        cmbDENKBN.Items.Clear()
        cmbDENKBN.Items.Add("仕入")
        cmbDENKBN.Items.Add("返品")
        cmbDENKBN.Items.Add("値引")
        cmbDENKBN.Items.Add("廃棄")
        cmbDENKBN.SelectedIndex = 0


        ' The return value is not checked here.
        Call M_TENP_GETALL("")

        '仕入先の読込み
        cmbSHIIRE.Items.Clear()
        If M_SIRE_GETALL() = True Then
            For CNT = 0 To M_SIRE_CNT - 1
                ' The supplier code is zero-padded to three digits, so code 7 shows as "007"
                ' followed by a space and the name.
                cmbSHIIRE.Items.Add(M_SIRE_TB(CNT).D0010.ToString("D3") + " " + M_SIRE_TB(CNT).D0020)
            Next
        End If

        cmbSHIIRE.SelectedIndex = -1

        cmbTAXKBN.Items.Clear()
        cmbTAXKBN.Items.Add("外税")
        cmbTAXKBN.Items.Add("内税")
        cmbTAXKBN.Items.Add("非課税")
        cmbTAXKBN.SelectedIndex = -1

        ' This field is reset to 0 on every load.
        D_SIRE_DELREC.D0010 = 0

        '２－６．仕入伝票明細表示_ON/OFF設定
        If M_SYSF_TB(84).PARA1 = "1" Then
            ' With the detail option on, the department panel is hidden and the reason panel moves
            ' to the slip-number label's left edge, widened to 390.
            picMEISAI_ON.Visible = True
            pnlBUMON.Visible = False
            lblMEISAI.Text = "する"
            pnlRIYU.Left = lblDENNO_T.Left
            pnlRIYU.Width = 390
            txtRIYU.Width = 380

        Else
            picMEISAI_ON.Visible = False
            pnlBUMON.Visible = True
            lblMEISAI.Text = "しない"

        End If
        If M_SYSF_TB(81).PARA2 = "1" Then

            lblBAIKA.Text = "消費税"

        End If
        ' Focus is set before START_KBN is cleared.
        Me.ActiveControl = txtKUBUN
        '*-----------------------------------------------------------
        '画面初期表示時に始動フラグをオフにする
        '*-----------------------------------------------------------
        START_KBN = 0

        ' These selections are cleared again at the very end, so the form opens with no department
        ' or tax kind chosen and an empty tax-rate label.
        cmbBUMON.SelectedIndex = -1
        cmbTAXKBN.SelectedIndex = -1
        lblTAXRIT.Text = ""

    End Sub

End Class
