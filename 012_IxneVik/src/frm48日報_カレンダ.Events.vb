Partial Public Class frm48日報_カレンダ

    Private Sub frm48日報_カレンダ_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            If M_SYSF_TB(15).PARA1 = "1" Then
                Me.TopMost = True
            End If
            If SYS_BAI_RITSU <> 1 Then
                Call resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
            End If
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
            lblMSG.Text = SYS_CALENDAR_MSG

            '日付パネル配列（0=第1週日曜日 … 41=第6週土曜日）
            ReDim pnlDATE(41), lblDATE(41), picKAKU(41)
            For I As Integer = 0 To 41
                pnlDATE(I) = Me.Controls.Find("pnlDATE" & I.ToString("00"), True)(0)
                lblDATE(I) = Me.Controls.Find("lblDATE" & I.ToString("00"), True)(0)
                picKAKU(I) = Me.Controls.Find("picKAKU" & I.ToString("00"), True)(0)
                pnlDATE(I).Tag = I
                lblDATE(I).Tag = I
                picKAKU(I).Tag = I
                AddHandler pnlDATE(I).Click, AddressOf DATE_Click
                AddHandler lblDATE(I).Click, AddressOf DATE_Click
                AddHandler picKAKU(I).Click, AddressOf DATE_Click
            Next

            '選択中の日付（無ければ範囲の開始日、それも無ければ本日）の月を表示
            Dim strSTART As String = SYS_CALEN_DATE
            If SYS_CALENDAR_MSG = SYS_CALENDAR_MSG1 Or strSTART = "" Then strSTART = SYS_CALENDAR_FROM
            If strSTART = "" Then strSTART = Now.ToString("yyyyMMdd")
            datDATE = New Date(CInt(Mid(strSTART, 1, 4)), CInt(Mid(strSTART, 5, 2)), 1)
            SYS_CALEN_DATE = ""
            Call CALENDAR_HYOUJI()
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "frm48日報_カレンダ_Load", ex.Message)
        End Try
    End Sub

    '営業日か（CALENDAR_HYOUJI が読んだ表示月の営業カレンダー M_CLEN_TB、無ければ M_SYSF(5).PARA3 の曜日別営業）
    Private Function EIGYOUBI(ByVal datDAY As Date) As Boolean
        For I As Integer = 0 To M_CLEN_CNT - 1
            If M_CLEN_TB(I).D0010 = datDAY.ToString("yyyy/MM/dd") Then Return M_CLEN_TB(I).D0020 = "1"
        Next
        Return Mid(M_SYSF_TB(5).PARA3, Weekday(datDAY, FirstDayOfWeek.Sunday), 1) = "1"
    End Function

    '==========================================================================================
    '   カレンダー表示（datDATE の月）
    '==========================================================================================
    Private Sub CALENDAR_HYOUJI()
        lblNENGETSU.Text = datDATE.ToString("yyyy") & "年" & datDATE.ToString("MM") & "月"
        Call M_CLEN_GETALL(datDATE.ToString("yyyy/MM"))
        Dim datTOP As Date = datDATE.AddDays(-(Weekday(datDATE, FirstDayOfWeek.Sunday) - 1))
        For I As Integer = 0 To 41
            Dim datDAY As Date = datTOP.AddDays(I)
            If datDAY.Month <> datDATE.Month Then
                strDATE(I) = ""
                lblDATE(I).Text = ""
                pnlDATE(I).BackColor = Color.WhiteSmoke
                picKAKU(I).Visible = False
            Else
                strDATE(I) = datDAY.ToString("yyyyMMdd")
                lblDATE(I).Text = datDAY.Day
                Select Case datDAY.DayOfWeek
                    Case DayOfWeek.Sunday : lblDATE(I).ForeColor = Color.Red
                    Case DayOfWeek.Saturday : lblDATE(I).ForeColor = Color.Blue
                    Case Else : lblDATE(I).ForeColor = Color.Black
                End Select
                Dim blnEIGYOU As Boolean = EIGYOUBI(datDAY)
                '範囲外の日は選べない（灰色）
                If (SYS_CALENDAR_FROM <> "" And strDATE(I) < SYS_CALENDAR_FROM) Or (SYS_CALENDAR_TO <> "" And strDATE(I) > SYS_CALENDAR_TO) Then
                    pnlDATE(I).BackColor = Color.Silver
                ElseIf blnEIGYOU Then
                    pnlDATE(I).BackColor = Color.White
                Else
                    pnlDATE(I).BackColor = Color.LightPink
                End If
                '営業日設定のときは営業日に印
                picKAKU(I).Visible = (SYS_CALENDAR_MSG = SYS_CALENDAR_MSG1 And blnEIGYOU)
            End If
        Next
    End Sub

    Private Sub DATE_Click(sender As Object, e As EventArgs)
        Dim I As Integer = CInt(CType(sender, Control).Tag)
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        If strDATE(I) = "" Then Exit Sub
        If (SYS_CALENDAR_FROM <> "" And strDATE(I) < SYS_CALENDAR_FROM) Or (SYS_CALENDAR_TO <> "" And strDATE(I) > SYS_CALENDAR_TO) Then
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "選択できない日付です。", True)
            Exit Sub
        End If
        Dim datDAY As Date = datDATE.AddDays(CInt(lblDATE(I).Text) - 1)
        If SYS_CALENDAR_MSG = SYS_CALENDAR_MSG1 Then
            '営業日／店休日の切替
            Dim strKBN As String = IIf(EIGYOUBI(datDAY), "0", "1")
            Dim blnARI As Boolean = M_CLEN_GET(datDAY.ToString("yyyy/MM/dd"))
            M_CLEN.D0010 = datDAY.ToString("yyyy/MM/dd")
            M_CLEN.D0020 = strKBN
            If blnARI Then Call M_CLEN_UPD() Else Call M_CLEN_INS()
            Call CALENDAR_HYOUJI()
        Else
            SYS_CALEN_DATE = strDATE(I)
            Me.Close()
        End If
    End Sub

    Private Sub btnBACK_Click(sender As Object, e As EventArgs) Handles btnBACK.Click
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        If SYS_CALENDAR_FROM <> "" AndAlso datDATE.AddDays(-1).ToString("yyyyMMdd") < SYS_CALENDAR_FROM Then
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "これより前の月は表示できません。", True)
            Exit Sub
        End If
        datDATE = datDATE.AddMonths(-1)
        Call CALENDAR_HYOUJI()
    End Sub

    Private Sub btnNEXT_Click(sender As Object, e As EventArgs) Handles btnNEXT.Click
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        If SYS_CALENDAR_TO <> "" AndAlso datDATE.AddMonths(1).ToString("yyyyMMdd") > SYS_CALENDAR_TO Then
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "これより後の月は表示できません。", True)
            Exit Sub
        End If
        datDATE = datDATE.AddMonths(1)
        Call CALENDAR_HYOUJI()
    End Sub

    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCLOSE.Click
        SYS_CALEN_DATE = ""
        Me.Close()
    End Sub

    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        Call HELP_GAMEN(lblTITLE.Text, "H04_04.pdf")
    End Sub

End Class
