' Gathers the form's forty function buttons into the btnKINOU array and routes all their Click
' events to the single btnKINOU_Click handler, so other code can reach a button by index. Test
' mode shows or hides a fixed set of diagnostic controls. The keyboard shortcuts reuse the cancel
' and update click handlers. Closing the form logs the exit and restores the global SYS_FORM_NAME
' from its saved copy. HAIRETSU_SETTEI has to run before any code indexes btnKINOU.
Imports IxneVik.mod00MAIN
Imports IxneVik.mod20COMMON

Partial Public Class frm70MNT_KIHON
    Inherits System.Windows.Forms.Form
    '****************************************************************************
    'クラス名      :frm70MNT_KIHON
    '
    '機能          :ボタンの表示制御を行う
    '
    '備考          :なし
    '
    '****************************************************************************

#Region "デザイナーで作成したコード"
    Private Sub HAIRETSU_SETTEI()
        '20150720 ADD START
        ReDim btnKINOU(40)
        btnKINOU(00) = btnKINOU01
        btnKINOU(01) = btnKINOU02
        btnKINOU(02) = btnKINOU03
        btnKINOU(03) = btnKINOU04
        btnKINOU(04) = btnKINOU05
        btnKINOU(05) = btnKINOU06
        btnKINOU(06) = btnKINOU07
        btnKINOU(07) = btnKINOU08
        btnKINOU(08) = btnKINOU09
        btnKINOU(09) = btnKINOU10
        btnKINOU(10) = btnKINOU11
        btnKINOU(11) = btnKINOU12
        btnKINOU(12) = btnKINOU13
        btnKINOU(13) = btnKINOU14
        btnKINOU(14) = btnKINOU15
        btnKINOU(15) = btnKINOU16
        btnKINOU(16) = btnKINOU17
        btnKINOU(17) = btnKINOU18
        btnKINOU(18) = btnKINOU19
        btnKINOU(19) = btnKINOU20
        btnKINOU(20) = btnKINOU21
        btnKINOU(21) = btnKINOU22
        btnKINOU(22) = btnKINOU23
        btnKINOU(23) = btnKINOU24
        btnKINOU(24) = btnKINOU25
        btnKINOU(25) = btnKINOU26
        btnKINOU(26) = btnKINOU27
        btnKINOU(27) = btnKINOU28
        btnKINOU(28) = btnKINOU29
        btnKINOU(29) = btnKINOU30
        btnKINOU(30) = btnKINOU31
        btnKINOU(31) = btnKINOU32
        btnKINOU(32) = btnKINOU33
        btnKINOU(33) = btnKINOU34
        btnKINOU(34) = btnKINOU35
        btnKINOU(35) = btnKINOU36
        btnKINOU(36) = btnKINOU37
        btnKINOU(37) = btnKINOU38
        btnKINOU(38) = btnKINOU39
        btnKINOU(39) = btnKINOU40

        For i As Integer = 0 To 39
            ' Click fires on a completed left-button click and on Enter or Space, so these
            ' buttons can also be triggered from the keyboard. Each call adds another handler,
            ' so this routine must run only once per form.
            AddHandler btnKINOU(i).Click, AddressOf btnKINOU_Click
        Next
        '20150720 ADD END
    End Sub
#End Region

    '2015/06/25
#Region "フォームがクローズ"
    Private Sub ME_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The exit trace is written before the global form name is switched back.
        Call TraceOut("【" & Me.Name & "】終了", 0)

        ''２０１７／０９／２６
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
        ''２０１７／０９／２６ END
    End Sub
#End Region

#Region ":テストモードの表示"
    Private Sub TEST_MODE(ByVal KUBUN As Boolean)
        chkMST_CLEAR.Visible = KUBUN
        chkNSIPS_KUBUN.Visible = KUBUN
        pnlNSIS_RESET.Visible = KUBUN
        btnDRANONOR_TEST2.Visible = KUBUN
        btnCreateStart.Visible = KUBUN
        radSTARPAY_ON2.Visible = KUBUN
        ' Outside server mode grpSVMODE keeps whatever visibility it already had; it is not
        ' hidden.
        If SYS_SERVER_MODE Then
            grpSVMODE.Visible = KUBUN
        End If
        pnlTEST.Visible = KUBUN
        pnlFENRADOR_MODE.Visible = KUBUN
        ' The label width and radCAT_ON3 are set the same way whatever KUBUN is.
        lblCREKBN.Width = 502
        radCAT_ON3.Visible = True
        ' btnSVFDEL appears only when KUBUN is True and at least one of the two marker files
        ' exists in SYS_DBM_PATH; otherwise it is hidden even in test mode.
        If (IO.File.Exists(SYS_DBM_PATH & "\server.txt") = True) Or (IO.File.Exists(SYS_DBM_PATH & "\ixnevik.txt") = True) Then
            btnSVFDEL.Visible = KUBUN
        Else
            btnSVFDEL.Visible = False
        End If

        btnFULL.Visible = KUBUN

    End Sub
#End Region
    Private Sub frm70MNT_KIHON_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyData includes modifier keys, so combinations such as Shift+F12 or Ctrl+Escape match
        ' none of these cases.
        Select Case e.KeyData
            Case Keys.Escape
                'X('Escape')ボタン押下時の処理
                Call btnCANCEL_Click(sender, e)
            ' F12 and the keypad plus key both run the same handler as clicking the update button.
            Case Keys.F12, Keys.Add    '2015/09/01 ﾃﾝｷｰ"+"ｷｰ追加
                Call btnUPDATE_Click(sender, e)
        End Select
    End Sub

    '2014/05/22 INSERT START
#Region ":戻る／キャンセルボタン押下時の処理"
    Private Sub btnCANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCANCEL.Click
        'フォームを閉じる
        Me.Close()
    End Sub
#End Region
    '2014/05/22 INSERT END
End Class
