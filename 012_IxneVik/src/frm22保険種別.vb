' Lets the user pick one code by clicking OFF pictures, each of which shows its own ON check mark
' after hiding the others. The chosen code goes to SYS_HOKEN_SYUBETSU and the OK or Cancel result
' to SYS_HOKEN_RET; neither is declared in this class, so both stay readable after the form
' closes.
Option Explicit On
Public Class frm22保険種別

    Private Sub frm22保険種別_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '' チェックマークのクリア
        CHECK_CLEAR()
        ' The code starts as "0" with no mark shown, so OK without any click yields "0".
        SYS_HOKEN_SYUBETSU = "0"

    End Sub
    ''' <summary>
    ''' Each click handler calls this first, so at most one check mark is ever visible.
    ''' </summary>
    Private Sub CHECK_CLEAR()
        '' チェックマークのクリア
        picHOKEN1_ON.Visible = False
        picHOKEN2_ON.Visible = False
        picHOKENA_ON.Visible = False
        picHOKEN3_ON.Visible = False
        picHOKEN4_ON.Visible = False
        picHOKEN5_ON.Visible = False
        picHOKEN0_ON.Visible = False

    End Sub

    Private Sub picHOKEN1_OFF_Click(sender As Object, e As EventArgs) Handles picHOKEN1_OFF.Click
        '' チェックマークのクリア
        CHECK_CLEAR()
        picHOKEN1_ON.Visible = True
        SYS_HOKEN_SYUBETSU = "1"
    End Sub

    Private Sub picHOKEN2_OFF_Click(sender As Object, e As EventArgs) Handles picHOKEN2_OFF.Click
        '' チェックマークのクリア
        CHECK_CLEAR()
        picHOKEN2_ON.Visible = True
        SYS_HOKEN_SYUBETSU = "2"

    End Sub

    Private Sub picHOKENA_OFF_Click(sender As Object, e As EventArgs) Handles picHOKENA_OFF.Click
        '' チェックマークのクリア
        CHECK_CLEAR()
        picHOKENA_ON.Visible = True
        ' This option's code is a letter, so SYS_HOKEN_SYUBETSU must be handled as text, not a
        ' number.
        SYS_HOKEN_SYUBETSU = "A"

    End Sub

    Private Sub picHOKEN3_OFF_Click(sender As Object, e As EventArgs) Handles picHOKEN3_OFF.Click
        '' チェックマークのクリア
        CHECK_CLEAR()
        picHOKEN3_ON.Visible = True
        SYS_HOKEN_SYUBETSU = "3"

    End Sub

    Private Sub picHOKEN4_OFF_Click(sender As Object, e As EventArgs) Handles picHOKEN4_OFF.Click
        '' チェックマークのクリア
        CHECK_CLEAR()
        picHOKEN4_ON.Visible = True
        SYS_HOKEN_SYUBETSU = "4"

    End Sub

    Private Sub picHOKEN5_OFF_Click(sender As Object, e As EventArgs) Handles picHOKEN5_OFF.Click
        '' チェックマークのクリア
        CHECK_CLEAR()
        picHOKEN5_ON.Visible = True
        SYS_HOKEN_SYUBETSU = "5"

    End Sub

    Private Sub picHOKEN0_OFF_Click(sender As Object, e As EventArgs) Handles picHOKEN0_OFF.Click
        '' チェックマークのクリア
        CHECK_CLEAR()
        picHOKEN0_ON.Visible = True
        SYS_HOKEN_SYUBETSU = "0"

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        '' OK
        SYS_HOKEN_RET = "OK"
        Me.Close()

    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        '' 保険区分の選択をキャンセルする
        SYS_HOKEN_RET = "CANCEL"
        ' SYS_HOKEN_SYUBETSU keeps the last clicked code even on Cancel; only SYS_HOKEN_RET tells
        ' OK from Cancel.
        Me.Close()

    End Sub
End Class
