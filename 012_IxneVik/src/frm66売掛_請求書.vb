' Prepares the invoice and check-list print form when it loads. It scales button images to the
' screen factor and changes the title and visible panels to match the mode in SYS_SEIKYU_KBN. It
' also sets the printer, the closing month and the facility labels from shared settings. It then
' hides either the patient area or the selection panels, depending on the facility and patient
' records. Last, it reloads the facility master and formats the facility name that the reports
' read.
Imports System.Drawing.Printing
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Security

Partial Public Class frm66売掛_請求書
    Inherits System.Windows.Forms.Form

    Private Sub frm66KAK_SEIKYU_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Images and form size stay at their design size when the factor is 1 or 0.95; any other
        ' factor magnifies all four button images and resizes the form.
        If SYS_BAI_RITSU <> 1 And SYS_BAI_RITSU <> 0.95 Then

            '各ボタン
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            btnSETTEI.Image = Magnify(btnSETTEI.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            btnPREVIEW.Image = Magnify(btnPREVIEW.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            btnPRINT.Image = Magnify(btnPRINT.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)

            resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
        End If

        '20241213 メニュー表示文言変更（売掛残高チェック表）
        If SYS_SEIKYU_KBN = "請求入金チェック" Then

            lblTITLE.Text = "請求／入金チェックリスト"
            pnlKANJYA_SENTAKU.Visible = False '患者選択エリア
            btnSETTEI.Visible = False         '部門設定ボタン

        ElseIf SYS_SEIKYU_KBN = "売掛残高チェック" Then

            lblTITLE.Text = "売掛残高チェックリスト"
            pnlKANJYA_SENTAKU.Visible = False '患者選択エリア
            btnSETTEI.Visible = False         '部門設定ボタン
            ' The CSV button takes the screen position of the settings button that was just
            ' hidden.
            btnCSVFILE.Top = btnSETTEI.Top  'CSVファイル作成
            btnCSVFILE.Visible = True

        End If


        btnFOCUS.Top = 1000 'フォーカスセット用ボタン

        'プリンタ
        PrintDocument1.PrinterSettings.PrinterName = M_SYSF_TB(71).PARA1

        'システム項目設定マスタの設定
        '売掛締日
        lblSIMEYM.Text = SYS_KAKE_SIME_SELECT
        '施設コード
        lblSCODE.Text = KAKE_SSET.D0010
        '施設名称
        lblSNAME.Text = KAKE_SSET.D0020

        'パネル(サブ画面１)の表示場所
        Panel4.Top = 241
        Panel4.Left = 133
        '作成順序
        picJYOKEN11_ON.Visible = True
        picJYOKEN12_ON.Visible = False
        picJYOKEN13_ON.Visible = False
        picJYOKEN14_ON.Visible = False


        '使用フォント（M_SYSF_TB(300)）
        If M_SYSF_TB(300).PARA2 = "" Then
            M_SYSF_TB(300).PARA2 = "メイリオ"
            F_FONT = "メイリオ"
        Else
            F_FONT = M_SYSF_TB(300).PARA2
        End If

        '施設選択の場合、ラベルを表示する
        If KAKE_SSET.D0120 = 1 Then
            lblSNAME.Text = lblSNAME.Text & "　【個別】"
            pnlKANJYA_SENTAKU.Visible = False '患者選択エリア
            Panel2.Visible = False          '部門区分、機能区分、患者区分
            Panel4.Visible = False          '作成順序

        Else

            '階層（個別化である）
            '19:患者チェック(院内外判定)
            '-1:個別  0:包括
            '0 なら該当なし   1なら該当あり
            '(A) 0:外来が該当なし
            '(B) 1:外来が該当あり

            If KAKE_KNJA.D0010 = 0 Then

                'A ) 患者選択エリアなし
                pnlKANJYA_SENTAKU.Top = 175
                '個別であり、部門区分、機能区分、患者区分、作成指定は非表示
                Panel2.Visible = False
                Panel4.Visible = False

                '請求診療科別指定（M_SYSF_TB(293)）
                If M_SYSF_TB(293).PARA2 = "" Then
                    ' An empty setting is stored as "0", so the check below picks the "しない"
                    ' branch.
                    M_SYSF_TB(293).PARA2 = "0"
                End If

                If M_SYSF_TB(293).PARA2 = "1" Then

                    picJYOKEN2_ON.Visible = True
                    lblJYOKEN2.Text = "する"
                Else
                    '0の場合
                    picJYOKEN2_ON.Visible = False
                    lblJYOKEN2.Text = "しない"
                End If

            Else

                '外来の場合
                pnlKANJYA_SENTAKU.Visible = False

                ' The code is compared with "999" plus its own last three digits. For example,
                ' 999123 equals 999123 and is shown masked, while 1234123 does not equal 999123
                ' and is shown as it is.
                If KAKE_KNJA.D0010 = CDbl("999" & Strings.Right(KAKE_KNJA.D0010.ToString(), 3)) Then
                    lblKCODE.Text = "********"
                Else
                    lblKCODE.Text = KAKE_KNJA.D0010
                End If
                lblKANJYA.Text = KAKE_KNJA.D0030

            End If

        End If

        'sset(施設)マスタの取得 (各帳票が参照している施設名称をセット)
        M_SSET = KAKE_SSET
        ' M_SSET is seeded with the current facility before the lookup. Only a True result copies
        ' the looked-up record back into KAKE_SSET.
        If M_SSET_GET(KAKE_SSET.D0010) = True Then
            '施設名称が設定の場合
            KAKE_SSET = M_SSET
            If LenB(KAKE_SSET.D0030) > 36 Then
                '全角18文字数を超えている場合
                Dim w1() As String

                w1 = Split(KAKE_SSET.D0030, "　")
                If w1.Length > 1 Then

                    KAKE_SSET.D0030 = w1(0) & vbCrLf & Mid(KAKE_SSET.D0030, w1(0).Length + 2)
                End If
            End If
        End If
        ' With no print name set, the facility name from D0020 is used.
        If KAKE_SSET.D0030 = "" Then
            KAKE_SSET.D0030 = KAKE_SSET.D0020
        End If

        '再請求
        Dim w_date As String
        ' Characters 1–4 and 6–7 are taken, so a "yyyy/mm" value gives the six digits "yyyymm".
        w_date = Mid(SYS_KAKE_SIME_SELECT, 1, 4) & Mid(SYS_KAKE_SIME_SELECT, 6, 2)


        lblERRMSG.Text = ""

    End Sub

End Class
