' Edits four on/off settings held in entries 85 and 81 of M_SYSF_TB, using a pair of pictures per
' setting. Load reads each flag into the Visible property of its ON picture. The click handlers
' only flip that visibility, so nothing is written while the user toggles. The update button
' converts the four visibilities back into flags, stages both entries in W_SYSF_TB and calls
' M_SYSF_UPD.
Option Strict Off
Option Explicit On

Public Class frm53OTC在庫基本設定２
    Private Sub frm53OTC在庫基本設定２_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Only the exact string "1" counts as on; any other stored value, including an empty one,
        ' loads as off.
        If M_SYSF_TB(85).PARA1 = "1" Then
            picFUKUSU_ON.Visible = True
        Else
            picFUKUSU_ON.Visible = False
        End If

        If M_SYSF_TB(85).PARA2 = "1" Then
            picKUBUN2_ON.Visible = True
        Else
            picKUBUN2_ON.Visible = False
        End If

        If M_SYSF_TB(81).PARA2 = "1" Then
            picKUBUN3_ON.Visible = True
        Else
            picKUBUN3_ON.Visible = False
        End If

        If M_SYSF_TB(81).PARA3 = "1" Then
            picKUBUN4_ON.Visible = True
        Else
            picKUBUN4_ON.Visible = False
        End If


        ' btnFOCUS is set to Top 500, and every toggle handler below moves focus to it after
        ' changing a picture.
        btnFOCUS.Top = 500

    End Sub
    ''' <summary>
    ''' Clicking the OFF picture makes the ON picture visible; the ON handler hides it again, so
    ''' this visibility is the only record of the setting until update.
    ''' </summary>
    Private Sub picFUKUSU_OFF_Click(sender As Object, e As EventArgs) Handles picFUKUSU_OFF.Click
        'フォーカス
        picFUKUSU_ON.Visible = True
        btnFOCUS.Focus()

    End Sub
    Private Sub picFUKUSU_ON_Click(sender As Object, e As EventArgs) Handles picFUKUSU_ON.Click
        'フォーカス
        picFUKUSU_ON.Visible = False
        btnFOCUS.Focus()

    End Sub

    Private Sub btnKOSIN_Click(sender As Object, e As EventArgs) Handles btnKOSIN.Click
        '更新ボタンクリック
        btnFOCUS.Focus()
        'マスタセット

        If picFUKUSU_ON.Visible = True Then
            M_SYSF_TB(85).PARA1 = "1"
        Else
            M_SYSF_TB(85).PARA1 = ""
        End If

        If picKUBUN2_ON.Visible = True Then
            M_SYSF_TB(85).PARA2 = "1"
        Else
            M_SYSF_TB(85).PARA2 = ""
        End If

        If picKUBUN3_ON.Visible = True Then
            M_SYSF_TB(81).PARA2 = "1"
        Else
            M_SYSF_TB(81).PARA2 = ""
        End If

        If picKUBUN4_ON.Visible = True Then
            M_SYSF_TB(81).PARA3 = "1"
        Else
            M_SYSF_TB(81).PARA3 = ""
        End If

        ' Both entries are copied into work slots 0 and 1, and the count of 2 tells M_SYSF_UPD how
        ' many slots to process.
        W_SYSF_TB(0) = M_SYSF_TB(85)
        W_SYSF_TB(1) = M_SYSF_TB(81)
        W_SYSF_CNT = 2

        'SYSFへUPDATE
        M_SYSF_UPD(0)

        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing here discards any toggles, because M_SYSF_TB is changed only in btnKOSIN_Click.
    ''' </summary>
    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        '画面終了
        Me.Close()
    End Sub

    ''' <summary>
    ''' KUBUN2 through KUBUN4 follow the same pattern as FUKUSU, each bound to its own PARA field.
    ''' </summary>
    Private Sub picKUBUN2_OFF_Click(sender As Object, e As EventArgs) Handles picKUBUN2_OFF.Click
        'フォーカス
        picKUBUN2_ON.Visible = True
        btnFOCUS.Focus()
    End Sub
    Private Sub picKUBUN2_ON_Click(sender As Object, e As EventArgs) Handles picKUBUN2_ON.Click
        'フォーカス
        picKUBUN2_ON.Visible = False
        btnFOCUS.Focus()
    End Sub
    Private Sub picKUBUN3_OFF_Click(sender As Object, e As EventArgs) Handles picKUBUN3_OFF.Click
        'フォーカス
        picKUBUN3_ON.Visible = True
        btnFOCUS.Focus()
    End Sub
    Private Sub picKUBUN3_ON_Click(sender As Object, e As EventArgs) Handles picKUBUN3_ON.Click
        'フォーカス
        picKUBUN3_ON.Visible = False
        btnFOCUS.Focus()
    End Sub
    Private Sub picKUBUN4_OFF_Click(sender As Object, e As EventArgs) Handles picKUBUN4_OFF.Click
        'フォーカス
        picKUBUN4_ON.Visible = True
        btnFOCUS.Focus()
    End Sub
    Private Sub picKUBUN4_ON_Click(sender As Object, e As EventArgs) Handles picKUBUN4_ON.Click
        'フォーカス
        picKUBUN4_ON.Visible = False
        btnFOCUS.Focus()
    End Sub
End Class
