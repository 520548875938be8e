' Loading shows the test-only panel and buttons only when the system settings flag reads "TEST",
' fills the insurance-type list with seven fixed entries, and runs NSIPS_DATE_HENKOU once with
' intSTART set to 1. Later date changes clear the error message and rerun that routine.
Partial Public Class frm28NSIPS受信履歴
    Inherits System.Windows.Forms.Form

    Private Sub frm28NSIPS受信履歴_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'テストモードならPanel3を表示する
        If M_SYSF_TB(9).PARA1 = "TEST" Then
            Panel3.Visible = True
            btnSAKUSEI.Visible = True
            btnRESET.Visible = True
            btnUPLOAD.Visible = True
        Else
            Panel3.Visible = False
            btnSAKUSEI.Visible = False
            btnRESET.Visible = False
            btnUPLOAD.Visible = False
        End If

        '「来院年月」の上限を当日の日付に
        txtDATE.MaxDate = Now

        '配列に値を設定
        HAIRETSU_SETTEI()

        cmbSYUBETSU.Items.Clear()
        cmbSYUBETSU.Items.Add("1: 医保or公費")
        cmbSYUBETSU.Items.Add("2: 国保or後期高齢者")
        cmbSYUBETSU.Items.Add("3: 労災")
        cmbSYUBETSU.Items.Add("4: 自賠")
        cmbSYUBETSU.Items.Add("5: 公害")
        cmbSYUBETSU.Items.Add("6: 自費")
        cmbSYUBETSU.Items.Add("7: 介護")

        'ロード中を示す"1"をセット
        intSTART = 1

        NSIPS_DATE_HENKOU()

        'Resize
        Gamen_Resize(Me)

        'ロード終了を示す"0"をセット
        intSTART = 0
    End Sub

    Private Sub txtDATE_ValueChanged(sender As Object, e As EventArgs) Handles txtDATE.ValueChanged
        '年月が変更されたら画面のメッセージをクリア
        lblERRMSG.Text = ""

        ' While intSTART is 1 the form is still loading, and Load calls NSIPS_DATE_HENKOU itself.
        If intSTART <> 1 Then Call NSIPS_DATE_HENKOU()
    End Sub
End Class
