''' <summary>
''' Operator entry against M_TANT: a staff number (or a staff barcode with the prefix of slot 132
''' PARA2). In: SYS_TANTOU_MODE ("OPEN" operator start from the main menu, "KAKUNIN" confirm the
''' operator, "KENGEN" an operator who holds right SYS_TANTOU_KENGEN), SYS_TENKEY_MAX (digits, 0 =
''' any). Out: SYS_TANTOU_KEKKA "OK" with the operator in SYS_TANTOU_NEW, else "CANCEL".
''' </summary>
Public Class frm05REGIOPEN
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtTANTOU As New System.Windows.Forms.TextBox
    Friend WithEvents btnKAKUTEI As New System.Windows.Forms.Button
    Friend WithEvents btnCANCEL As New System.Windows.Forms.Button
    Friend lblTITLE As New System.Windows.Forms.Label
    Friend lblTANTOU As New System.Windows.Forms.Label
    Friend StatusStrip1 As New System.Windows.Forms.StatusStrip
    Friend lblERRMSG As New System.Windows.Forms.ToolStripStatusLabel

    Public Sub New()
        Dim fntMSG As New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        lblTITLE.Font = fntMSG
        lblTITLE.BackColor = System.Drawing.Color.SeaGreen
        lblTITLE.ForeColor = System.Drawing.Color.White
        lblTITLE.SetBounds(0, 5, 480, 38)
        lblTANTOU.Font = fntMSG
        lblTANTOU.Text = "担当者コード"
        lblTANTOU.SetBounds(24, 66, 150, 30)
        txtTANTOU.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        txtTANTOU.SetBounds(180, 60, 270, 40)
        txtTANTOU.TextAlign = HorizontalAlignment.Right
        btnKAKUTEI.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        btnKAKUTEI.Text = "確定"
        btnKAKUTEI.SetBounds(110, 120, 120, 60)
        btnCANCEL.Font = btnKAKUTEI.Font
        btnCANCEL.Text = "中止（ESC）"
        btnCANCEL.SetBounds(250, 120, 120, 60)
        lblERRMSG.Spring = True
        StatusStrip1.Items.Add(lblERRMSG)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(478, 225)
        Me.ControlBox = False
        Me.Controls.AddRange({lblTITLE, lblTANTOU, txtTANTOU, btnKAKUTEI, btnCANCEL, StatusStrip1})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.AcceptButton = btnKAKUTEI
        Me.CancelButton = btnCANCEL
        Me.Name = "frm05REGIOPEN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
    End Sub

    Private Sub frm05REGIOPEN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SYS_FORM_NAME_SAVE = SYS_FORM_NAME
        SYS_FORM_NAME = Me.Name
        SYS_TANTOU_KEKKA = ""
        Select Case SYS_TANTOU_MODE
            Case "OPEN"
                lblTITLE.Text = "　操作開始　担当者入力"
            Case "KENGEN"
                lblTITLE.Text = "　操作権限のある担当者入力"
            Case Else
                lblTITLE.Text = "　担当者入力"
        End Select
        txtTANTOU.MaxLength = If(SYS_TENKEY_MAX > 0, SYS_TENKEY_MAX, 13)
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", False)
        Me.ActiveControl = txtTANTOU
    End Sub

    Private Sub txtTANTOU_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTANTOU.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack And e.KeyChar <> vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub btnKAKUTEI_Click(sender As Object, e As EventArgs) Handles btnKAKUTEI.Click
        If TANTOU_KAKUTEI(txtTANTOU.Text) = True Then
            SYS_FORM_NAME = SYS_FORM_NAME_SAVE
            Me.Close()
        Else
            txtTANTOU.SelectAll()
            txtTANTOU.Focus()
        End If
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Call TraceOut("【中止】をクリック", 0)
        SYS_TANTOU_KEKKA = "CANCEL"
        SYS_FORM_NAME = SYS_FORM_NAME_SAVE
        Me.Close()
    End Sub

    ''' <summary>
    ''' Looks the entry up in M_TANT and checks the asked right; on success the operator is in
    ''' SYS_TANTOU_NEW and SYS_TANTOU_KEKKA is "OK". Otherwise the status bar says why.
    ''' </summary>
    Friend Function TANTOU_KAKUTEI(ByVal strCODE As String) As Boolean
        TANTOU_KAKUTEI = False
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", False)
        If strCODE = "" Then
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "担当者コードを入力してください。", True)
            Exit Function
        End If
        ' A staff barcode (13 digits with the prefix of slot 132 PARA2) stands for its staff number.
        If strCODE.Length = 13 AndAlso M_TANT_GETBAR(strCODE) = True Then
            strCODE = CStr(B_TANT.D0010)
        End If
        If IsNumeric(strCODE) = False OrElse M_TANT_GET(strCODE) = False Then
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "担当者コードが未登録です。", True)
            Exit Function
        End If
        If SYS_TANTOU_MODE = "KENGEN" AndAlso Mid(M_TANT.D0040, SYS_TANTOU_KENGEN, 1) = "0" Then
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "この担当者には操作権限がありません。", True)
            Exit Function
        End If
        Call TraceOut("担当者：" & M_TANT.D0010 & " " & M_TANT.D0020, 0)
        SYS_TANTOU_NEW = M_TANT
        SYS_TANTOU_KEKKA = "OK"
        TANTOU_KAKUTEI = True
    End Function
End Class
