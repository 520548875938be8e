' Prepares the prescription-selection form on load and maps keys to its close and select buttons;
' loading ends by enabling timSTART.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class frm23処方せん選択
    Inherits System.Windows.Forms.Form

    Private Sub frm27SYOHOU_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' 子画面を常に手前に表示する
            If M_SYSF_TB(15).PARA1 = "1" Then TopMost = (True)
            ' Button images are scaled by SYS_BAI_RITSU using high-quality bicubic interpolation.
            btnCLOSE.Image = Magnify(btnCLOSE.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            btnSENTAKU.Image = Magnify(btnSENTAKU.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            picNYUKIN_ON.Visible = D_SYOHO_NYUKIN

            ' Setup, clearing and colour reset run in this order before the error line is blanked.
            Call HAIRETSU_SETTEI()
            Call HAIRETSU_CLEAR()
            Call HAIRETSU_COLOR_RESET()
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
            Call Gamen_Resize(Me)
            ' Any exception above skips this, so the timer starts only after full setup.
            timSTART.Enabled = True
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "frm03TSURISEN_Load", ex.Message)
        End Try
    End Sub
    Private Sub frm25処方せん照会_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' KeyData includes modifiers, so only unmodified keys match.
        Select Case e.KeyData
            Case System.Windows.Forms.Keys.Escape
                Call btnCLOSE_Click(sender, e)
            Case System.Windows.Forms.Keys.F12
                Call btnSENTAKU_Click(sender, e)
            Case System.Windows.Forms.Keys.Add
                Call btnSENTAKU_Click(sender, e)
        End Select
    End Sub

End Class
