''' <summary>
''' Shows the selected daily-report row (D_NIPO_TB at NIPO_SEL_NO) for editing its description text.
''' On load it scales the form when SYS_BAI_RITSU is not 1 and sets TopMost when M_SYSF_TB(15).PARA1
''' is "1". Saving writes the text back to the array row, then to the D_TEKI record through
''' D_TEKI_UPD, then to D_NIPO through D_NIPO_GET and D_NIPO_UPD, and closes the form.
''' </summary>
Public Class frm46日報_摘要

    Private Sub frm12TEKIYO_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '</===拡大・縮小対応(引数追加)===>
        '画像の拡大
        If SYS_BAI_RITSU <> 1 Then

            'ボタン画像の拡大(先にForm全体ではなくボタン画像のサイズを拡大する)
            Me.btnCLOSE.Image = Magnify(Me.btnCLOSE.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            Me.btnSAKUSEI.Image = Magnify(Me.btnSAKUSEI.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)

            'フォーム,フォントサイズ,コントロールサイズの拡大
            resizeForm(My.Forms.frm00MAIN, Me, Me.Height, Me.Width)

        End If
        '</===拡大・縮小対応(引数追加)ココマデ===>

        '「1」の場合は最前面表示
        If M_SYSF_TB(15).PARA1 = "1" Then Me.TopMost = True


        lblERRMSG.Text = ""
        lblKUBUN.Text = D_NIPO_TB(NIPO_SEL_NO).D0070
        lblKOMOKU.Text = D_NIPO_TB(NIPO_SEL_NO).D0080
        ' The "#,0" format adds group separators and drops decimals, so 1234567 shows as
        ' "1,234,567".
        lblKINGAKU.Text = D_NIPO_TB(NIPO_SEL_NO).D0090.ToString("#,0")
        txtTEKIYO.Text = D_NIPO_TB(NIPO_SEL_NO).D0150

        '----------------------------------------------------------------------------
        '最前面表示の処理フォームLoad処理中だとエラーになるのでFormLoad処理完了後に実施
        If M_SYSF_TB(15).PARA1 = "1" Then Me.TopMost = True

    End Sub

    Private Sub btnSAKUSEI_Click(sender As Object, e As EventArgs) Handles btnSAKUSEI.Click
        '入力されたデータを取得用変数にセットする。

        '日報画面:明細配列セット
        D_NIPO_TB(NIPO_SEL_NO).D0150 = Me.txtTEKIYO.Text

        'トラン：変数設定
        D_TEKI.D0010 = D_NIPO_TB(NIPO_SEL_NO).D0010
        ' D0020 is taken from the row's D0025, not from its D0020.
        D_TEKI.D0020 = D_NIPO_TB(NIPO_SEL_NO).D0025
        D_TEKI.D0030 = D_NIPO_TB(NIPO_SEL_NO).D0030
        ' D0040 is set to 0 on every save.
        D_TEKI.D0040 = 0
        D_TEKI.D0050 = D_NIPO_TB(NIPO_SEL_NO).D0050
        D_TEKI.D0060 = D_NIPO_TB(NIPO_SEL_NO).D0060
        D_TEKI.D0070 = Me.txtTEKIYO.Text

        'トラン: 更新
        Call D_TEKI_UPD()

        '手入力データの更新
        D_NIPO = D_NIPO_TB(NIPO_SEL_NO)
        ' D_NIPO is first copied from the array row, and D_NIPO_UPD runs only when D_NIPO_GET
        ' returns True.
        If D_NIPO_GET() = True Then
            ' The text is assigned after D_NIPO_GET returns, so it goes into whatever record that
            ' call leaves in D_NIPO.
            D_NIPO.D0150 = Me.txtTEKIYO.Text
            Call D_NIPO_UPD()
        End If

        '摘要確定処理のため、摘要化の修正はここで終了
        Call Me.Close()

    End Sub

    ''' <summary>
    ''' Closing here writes nothing back, so any edits in txtTEKIYO are discarded.
    ''' </summary>
    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCLOSE.Click
        Call Me.Close() '呼び出したフォーム自身を閉じる
    End Sub
End Class
