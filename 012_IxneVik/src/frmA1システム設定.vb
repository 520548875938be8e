Public Class frmA1システム設定
    '■で定義
    Private lblGYONO(), lblNAIYO(), lblKOMK1(), lblKOMK2(), lblKOMK3(), lblKOMK4(), lblPARA1(), lblPARA2(), lblPARA3(), lblPARA4() As Label
    Private pnlPARAM() As Panel
    '画面上カンプリーで使用している行数
    Private GYOSU As Integer = 300


    ''' <summary>
    ''' The order matters: labels are created first, then the settings are read, then the loop
    ''' writes into the labels.
    ''' </summary>
    Private Sub frmA1システム設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If SYS_BAI_RITSU <> 1 Then
            '画面倍率設定
            resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
        End If

        'フォームの配列を作成
        HAIRETSU_SAKUSEI()

        Panel2.BackColor = Panel1.BackColor

        '設定値を読込
        SET_システム設定()

        Dim I As Integer
        For I = 0 To 299
            If KOMOKU_INFO(I + 1) = "" Then
                '説明が無い場合
                lblNAIYO(I).Text = M_SYSF_TB(I + 1).KNAME
            Else
                ' Only an entry with exactly seven comma-separated fields is used; fields 2 to 6
                ' fill the description and the four item labels, and fields 0 and 1 are not shown.
                ' For example, "a,b,Name,x1,x2,x3,x4" gives description "Name" and items x1 to x4.
                Dim MOJI_RET() As String = KOMOKU_INFO(I + 1).Split(",")  '区切文字
                If MOJI_RET.Length = 7 Then
                    lblNAIYO(I).Text = MOJI_RET(2)
                    lblKOMK1(I).Text = MOJI_RET(3)
                    lblKOMK2(I).Text = MOJI_RET(4)
                    lblKOMK3(I).Text = MOJI_RET(5)
                    lblKOMK4(I).Text = MOJI_RET(6)
                    ' Green marks the rows whose description came from KOMOKU_INFO.
                    lblNAIYO(I).BackColor = Color.LightGreen
                Else
                    '説明が無い場合
                    lblNAIYO(I).Text = M_SYSF_TB(I + 1).KNAME
                End If
            End If
            ' The four setting values are shown whichever branch set the description.
            lblPARA1(I).Text = M_SYSF_TB(I + 1).PARA1
            lblPARA2(I).Text = M_SYSF_TB(I + 1).PARA2
            lblPARA3(I).Text = M_SYSF_TB(I + 1).PARA3
            lblPARA4(I).Text = M_SYSF_TB(I + 1).PARA4
        Next I

    End Sub
    Private Sub HAIRETSU_SAKUSEI()
        Dim YOKO As Integer   'keisan
        Dim TATE As Integer   'keisan

        ReDim lblGYONO(GYOSU) : ReDim lblNAIYO(GYOSU)
        ReDim lblKOMK1(GYOSU) : ReDim lblKOMK2(GYOSU) : ReDim lblKOMK3(GYOSU) : ReDim lblKOMK4(GYOSU)
        ReDim lblPARA1(GYOSU) : ReDim lblPARA2(GYOSU) : ReDim lblPARA3(GYOSU) : ReDim lblPARA4(GYOSU)

        ' Layout is suspended while about three thousand labels are created and added, so the
        ' panel is not laid out again for each one.
        Me.SuspendLayout()
        For I As Integer = 0 To GYOSU - 1
            ' YOKO is the running x position and TATE is the current column width, despite the
            ' names. Columns: row number at x 0 (width 40), description at 40 (300), items at 340
            ' (200), settings at 540 (435).
            YOKO = 0 : TATE = 40

            lblGYONO(I) = New Label
            With lblGYONO(I)
                .Name = "lblGYONO" & I.ToString("D3")
                .Text = I + 1
                .TextAlign = ContentAlignment.MiddleRight
                ' Each row is 80 pixels tall and starts at y = 80 * I. For example, row index 2
                ' starts at y 160.
                .Size = New Size(TATE, (80))
                .Location = New Point(YOKO, 80 * I)
                .Font = lblMeiryo9.Font
                .BackColor = Color.White
                .BorderStyle = BorderStyle.FixedSingle
                YOKO += TATE
            End With

            TATE = 300
            lblNAIYO(I) = New Label
            With lblNAIYO(I)
                .Name = "lblNAIYO" & I.ToString("D3")
                .Text = "あああああああああ"
                .TextAlign = ContentAlignment.MiddleLeft
                .Size = New Size(TATE, (80))
                .Location = New Point(YOKO, 80 * I)
                .Font = lblMeiryo9.Font
                .BackColor = Color.White
                .BorderStyle = BorderStyle.FixedSingle
                YOKO += TATE
            End With

            TATE = 200
            lblKOMK1(I) = New Label
            With lblKOMK1(I)
                .Name = "lblKOMK1" & I.ToString("D3")
                .Text = "説明１"
                .TextAlign = ContentAlignment.MiddleLeft
                ' The four item labels each take 20 pixels, stacked at offsets 0, 20, 40 and 60
                ' inside the 80-pixel row, so they fill it exactly.
                .Size = New Size(TATE, (20))
                .Location = New Point(YOKO, 80 * I)
                .Font = lblMeiryo9.Font
                .BackColor = Color.White
                .BorderStyle = BorderStyle.FixedSingle
            End With

            lblKOMK2(I) = New Label
            With lblKOMK2(I)
                .Name = "lblKOMK2" & I.ToString("D3")
                .Text = "説明２"
                .TextAlign = ContentAlignment.MiddleLeft
                .Size = New Size(TATE, (20))
                .Location = New Point(YOKO, 80 * I + 20)
                .Font = lblMeiryo9.Font
                .BackColor = Color.White
                .BorderStyle = BorderStyle.FixedSingle
            End With

            lblKOMK3(I) = New Label
            With lblKOMK3(I)
                .Name = "lblKOMK3" & I.ToString("D3")
                .Text = "説明３"
                .TextAlign = ContentAlignment.MiddleLeft
                .Size = New Size(TATE, (20))
                .Location = New Point(YOKO, 80 * I + 40)
                .Font = lblMeiryo9.Font
                .BackColor = Color.White
                .BorderStyle = BorderStyle.FixedSingle
            End With

            lblKOMK4(I) = New Label
            With lblKOMK4(I)
                .Name = "lblKOMK4" & I.ToString("D3")
                .Text = "説明４"
                .TextAlign = ContentAlignment.MiddleLeft
                .Size = New Size(TATE, (20))
                .Location = New Point(YOKO, 80 * I + 60)
                .Font = lblMeiryo9.Font
                .BackColor = Color.White
                .BorderStyle = BorderStyle.FixedSingle
                ' Only the last item label advances YOKO, because all four share one column.
                YOKO += TATE
            End With

            TATE = 435
            lblPARA1(I) = New Label
            With lblPARA1(I)
                .Name = "lblPARA1" & I.ToString("D3")
                .Text = "設定１"
                .TextAlign = ContentAlignment.MiddleLeft
                .Size = New Size(TATE, (20))
                .Location = New Point(YOKO, 80 * I)
                .Font = lblMeiryo9.Font
                .BackColor = Color.White
                .BorderStyle = BorderStyle.FixedSingle
            End With

            lblPARA2(I) = New Label
            With lblPARA2(I)
                .Name = "lblPARA2" & I.ToString("D3")
                .Text = "設定２"
                .TextAlign = ContentAlignment.MiddleLeft
                .Size = New Size(TATE, (20))
                .Location = New Point(YOKO, 80 * I + 20)
                .Font = lblMeiryo9.Font
                .BackColor = Color.White
                .BorderStyle = BorderStyle.FixedSingle
            End With

            lblPARA3(I) = New Label
            With lblPARA3(I)
                .Name = "lblPARA3" & I.ToString("D3")
                .Text = "設定３"
                .TextAlign = ContentAlignment.MiddleLeft
                .Size = New Size(TATE, (20))
                .Location = New Point(YOKO, 80 * I + 40)
                .Font = lblMeiryo9.Font
                .BackColor = Color.White
                .BorderStyle = BorderStyle.FixedSingle
            End With

            lblPARA4(I) = New Label
            With lblPARA4(I)
                .Name = "lblPARA4" & I.ToString("D3")
                .Text = "設定４"
                .TextAlign = ContentAlignment.MiddleLeft
                .Size = New Size(TATE, (20))
                .Location = New Point(YOKO, 80 * I + 60)
                .Font = lblMeiryo9.Font
                .BackColor = Color.White
                .BorderStyle = BorderStyle.FixedSingle
            End With

        Next

        Panel1.Controls.AddRange(lblGYONO)
        Panel1.Controls.AddRange(lblNAIYO)

        Panel1.Controls.AddRange(lblKOMK1)
        Panel1.Controls.AddRange(lblKOMK2)
        Panel1.Controls.AddRange(lblKOMK3)
        Panel1.Controls.AddRange(lblKOMK4)

        Panel1.Controls.AddRange(lblPARA1)
        Panel1.Controls.AddRange(lblPARA2)
        Panel1.Controls.AddRange(lblPARA3)
        Panel1.Controls.AddRange(lblPARA4)


        ' The panel holds all rows, 80 * 300 = 24000 pixels high. It scrolls by moving its Top,
        ' not with AutoScroll.
        Panel1.Height = 80 * GYOSU
        Panel1.Width = 1041
        VScrollBar1.Minimum = 0
        ' One scroll step per row, from row index 0 to 299.
        VScrollBar1.Maximum = 299

        '設定項目クリック時
        For I As Integer = 0 To GYOSU - 1
            ' Only description labels open the edit dialog; the row number, item and setting
            ' labels have no click handler.
            AddHandler lblNAIYO(I).Click, AddressOf lblNAIYO_Click
        Next

        Me.ResumeLayout(False)

    End Sub

    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCLOSE.Click
        Me.Close()
    End Sub

    Private Sub VScrollBar1_Scroll(sender As Object, e As ScrollEventArgs) Handles VScrollBar1.Scroll
        ' Value N puts row index N at the top of the view. For example, value 5 gives Top -400,
        ' which shows row 6.
        Panel1.Top = -80 * VScrollBar1.Value
    End Sub

    Private Sub lblNAIYO_Click(sender As Object, e As EventArgs)
        Dim I As Integer
        For I = 0 To GYOSU - 1
            ' The clicked row is found by a linear search comparing sender with each description
            ' label.
            If lblNAIYO(I).Equals(sender) Then
                'システム設定 1レコードをセット
                M_SYSF = M_SYSF_TB(I + 1)
                ' The comment text from KOMOKU_INFO travels with the record into the dialog
                ' through KCMNT.
                M_SYSF.KCMNT = KOMOKU_INFO(I + 1)

                'フォームを呼び出し
                Dim frmA2システム設定変更 As New frmA2システム設定変更
                ' The dialog is modal, so the save below runs only after it closes. It runs after
                ' every close, whatever the user did.
                frmA2システム設定変更.ShowDialog()
                frmA2システム設定変更.Dispose()

                'データベース更新
                W_SYSF_TB(0) = M_SYSF
                ' The update routine is given a one-record batch in slot 0 of W_SYSF_TB.
                W_SYSF_CNT = 1
                ' On a failed save, M_SYSF_TB and the labels are left as they were, so the screen
                ' still shows the stored values.
                If M_SYSF_UPD(0) = False Then Exit Sub

                M_SYSF_TB(I + 1) = M_SYSF
                lblPARA1(I).Text = M_SYSF.PARA1
                lblPARA2(I).Text = M_SYSF.PARA2
                lblPARA3(I).Text = M_SYSF.PARA3
                lblPARA4(I).Text = M_SYSF.PARA4

                ' Stops searching once the clicked row has been handled.
                Exit Sub
            End If
        Next
    End Sub

End Class
