' Shows one patient's prescription history screen. On load it scales and arranges the buttons,
' builds the label arrays, fills the patient header from the patient record and lists the
' patient's facility discharges. It then runs RISEKI_HYOUJI, which sets the panel layout and loads
' the patient's unpaid data through MISYU_HYOUJI. The screen depends on shared state set outside
' this form: SEL_KANJA picks the patient, M_SYSF_TB and SYS_BAI_RITSU control display, and MSTDB
' is the database connection. SEL_IDX and D_KANJYA_RIREKI_SEL are both reset to -1 on each load,
' so no row starts out selected.
Option Strict Off
Option Explicit On

Imports ADODB

Partial Public Class frm26処方せん履歴
    Inherits System.Windows.Forms.Form

    Public WithEvents Label21 As System.Windows.Forms.Label

    ''' <summary>
    ''' Runs the whole load in a fixed order: button scaling and positions, label arrays, patient
    ''' header, discharge list, history display, and finally Gamen_Resize. Any exception is caught
    ''' and passed to ERROR_MESSAGE with the form name, so a failure part-way leaves the later steps
    ''' undone without closing the form.
    ''' </summary>
    Private Sub frm25MISYU_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            '***************************************************************
            '　機能　：起動時動作
            '　入力　：
            '　出力　：
            '***************************************************************

            If M_SYSF_TB(15).PARA1 = "1" Then
                ' Only when system setting 15 has PARA1 equal to "1" is the form kept above other
                ' windows; any other value leaves the default.
                Me.TopMost = True
            End If

            'ボタンのサイズ変更 
            btnCLOSE.Image = Magnify(btnCLOSE.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            ' Both button images are rescaled by the shared SYS_BAI_RITSU factor with bicubic
            ' interpolation, so the icons stay in proportion with the screen scaling.
            btnMEMO.Image = Magnify(btnMEMO.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)

            '子画面
            btnMEMO.Top = 300
            ' These tops are fixed pixel values; later lines copy btnRZPT_TORIKESHI.Top to other
            ' buttons, so changing this value moves them too.
            btnRZPT_TORIKESHI.Top = 380

            ' The arrays must be built before anything reaches a row by index, because every array
            ' slot stays Nothing until HAIRETSU_SETTEI fills it.
            HAIRETSU_SETTEI()
            HAIRETSU_CLEAR()
            HAIRETSU_COLOR_RESET()

            'メッセージ初期化
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

            'データ選択インデックス
            SEL_IDX = -1

            ' These buttons start hidden; nothing in this form makes them visible again.
            btnRIREKI.Visible = False

            btnMEMO.Visible = False
            btnRZPT_TORIKESHI.Visible = False
            ' The reset button takes the hidden cancel button's place, and the posting button sits
            ' 80 pixels below it. With the cancel button at 380, they land at 380 and 460.
            btnKAKE_RESET.Top = btnRZPT_TORIKESHI.Top
            btnKAKE_KEIJYOU.Top = btnKAKE_RESET.Top + 80

            ' The second reset button sits exactly on the cancel button's spot and starts hidden,
            ' so only one of the two is ever seen there.
            btnKAKE_RESET2.Top = btnRZPT_TORIKESHI.Top
            btnKAKE_RESET2.Left = btnRZPT_TORIKESHI.Left
            btnKAKE_RESET2.Visible = False

            ' The header is filled only if the lookup for SEL_KANJA succeeds. If it fails, the
            ' patient labels keep their designer text and the facility panel keeps its default
            ' visibility.
            If DM_KNJA_GET(SEL_KANJA, "") = True Then
                lblKANJA.Text = SEL_KANJA
                lblKKANA.Text = DM_KNJA.D0020
                lblKNAME.Text = DM_KNJA.D0030
                Select Case DM_KNJA.D0040
                    ' D0040 holds the sex code: "1" and "2" are mapped here, and any other value,
                    ' including blank, shows "？".
                    Case "1"
                        lblSEIBETSU.Text = "男"
                    Case "2"
                        lblSEIBETSU.Text = "女"
                    Case Else
                        lblSEIBETSU.Text = "？"
                End Select
                ' The birthday is the era name plus D0061 split into two-character year, month and
                ' day. D0061 "450312" gives the era name followed by 45年03月12日.
                lblBDAY.Text = GENGOU_NAME(DM_KNJA.D0060, "")
                lblBDAY.Text = lblBDAY.Text & Mid$(DM_KNJA.D0061, 1, 2) & "年" & Mid$(DM_KNJA.D0061, 3, 2) & "月" & Mid$(DM_KNJA.D0061, 5, 2) & "日"

                lblSISETSU.Text = ""

                ' A D0120 above zero means the patient is tied to a facility, so the facility
                ' panel is shown. Zero or negative hides it in the Else branch below.
                If DM_KNJA.D0120 > 0 Then
                    pnlSISETSU.Visible = True

                    If M_SSET_GET(DM_KNJA.D0120) = True Then
                        lblSISETSU.Text = M_SSET.D0020

                    Else
                        ' If the facility code is not found in M_SSET, the raw code is shown with
                        ' a "？" so the code is still visible.
                        lblSISETSU.Text = DM_KNJA.D0120 & "　？"
                    End If

                    'ここで退所情報取得

                    Dim strSQL As String
                    ' The query lists the patient's facility records, joined to M_SSET for the
                    ' facility name. It leaves out rows whose D0430 equals the fixed value in the
                    ' filter and puts the highest D0420 first.
                    strSQL = ""
                    strSQL = strSQL & "SELECT"
                    strSQL = strSQL & "  DM_KNJS.D0430"
                    strSQL = strSQL & ", DM_KNJS.D0440"
                    strSQL = strSQL & ", M_SSET.D0020"
                    ' A LEFT JOIN keeps a record even when its D0440 has no M_SSET match; the name
                    ' then comes back as DBNull and is shown blank.
                    strSQL = strSQL & "  FROM DM_KNJS LEFT JOIN M_SSET ON DM_KNJS.D0440 = M_SSET.D0010"
                    strSQL = strSQL & " WHERE DM_KNJS.D0410 =  " & DM_KNJA.D0010
                    strSQL = strSQL & "   AND DM_KNJS.D0430 <> '2999/12/31'"
                    strSQL = strSQL & " ORDER BY DM_KNJS.D0420 DESC"

                    ' The shared RS_D_TANA recordset is reused here and closed after the loop, so
                    ' it cannot still be open from this query afterward.
                    RS_D_TANA = MSTDB.Execute(strSQL)

                    ' The text is cleared before the loop because each row is appended to it; with
                    ' no matching rows it stays empty.
                    lblTAISYO.Text = ""

                    Dim CNT As Short

                    With RS_D_TANA
                        Do While Not .EOF
                            Dim strTAINYU_DATE As String
                            ' Each field is checked for DBNull before it is read, since reading
                            ' DBNull into a String or Integer would throw. Missing values become
                            ' "" or 0.
                            If IsDBNull(.Fields("D0430").Value) = True Then
                                strTAINYU_DATE = ""
                            Else
                                strTAINYU_DATE = .Fields("D0430").Value
                            End If

                            Dim intTAISYO_SSET As Integer
                            If IsDBNull(.Fields("D0440").Value) = True Then
                                intTAISYO_SSET = 0
                            Else
                                intTAISYO_SSET = .Fields("D0440").Value
                            End If

                            Dim strTAISYO_SSET As String
                            If IsDBNull(.Fields("D0020").Value) = True Then
                                strTAISYO_SSET = ""
                            Else
                                strTAISYO_SSET = .Fields("D0020").Value
                            End If

                            ' Each row adds "[ code ]name", a line break, then the date and " 退所".
                            ' Code 12, name "A" and date d give "[ 12 ]A", then "d 退所". Rows are
                            ' joined with no separator between them.
                            lblTAISYO.Text = lblTAISYO.Text & "[ " & intTAISYO_SSET & " ]" & strTAISYO_SSET & vbCrLf & strTAINYU_DATE & " 退所"

                            .MoveNext()
                        Loop
                        .Close()
                    End With

                    D_TANA_CNT = CNT

                Else
                    ' With no facility code the panel is hidden and no discharge query runs.
                    pnlSISETSU.Visible = False
                End If
            End If

            btnKAKE_RESET.Visible = False
            btnKAKE_KEIJYOU.Visible = False
            btnFOCUS.Top = 1000

            ' The panel layout and the unpaid data are set up only after the header, because
            ' RISEKI_HYOUJI reads SEL_KANJA through MISYU_HYOUJI.
            RISEKI_HYOUJI()

            ' Gamen_Resize runs last, after every Top and Left value above has been set, so it
            ' sees the final layout.
            Call Gamen_Resize(Me)

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "frm03TSURISEN_Load", ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the history view: strKUBUN becomes "1", panels get fixed positions and most are hidden,
    ''' and the unpaid data is loaded. The row selection and message are reset after loading, so no
    ''' row is selected when the list appears.
    ''' </summary>
    Private Sub RISEKI_HYOUJI()

        strKUBUN = "1"

        ' Panel sizes and tops are fixed pixel values, set here rather than taken from the
        ' designer.
        Panel2.Top = 70
        Panel2.Height = 466

        ' Panel3 is hidden before it is moved, so the layout change is not seen.
        Panel3.Visible = False

        Panel3.Top = 160
        Panel3.Height = 521

        pnlHYOUJI.Visible = False
        lblHENKO_MSG.Visible = False


        'パネル4
        Panel4.Visible = False 'ストレッチ印刷
        Panel4.Top = 586

        'パネル6
        Panel6.Visible = False 'ストレッチ印刷
        ' Panel6 is placed exactly over Panel5 while hidden, so showing it later covers Panel5 in
        ' place.
        Panel6.Top = Panel5.Top
        Panel6.Left = Panel5.Left


        ' This must run before the selection reset below, so that loading data cannot leave an
        ' earlier selection in place.
        MISYU_HYOUJI()
        'データインデックス初期化
        D_KANJYA_RIREKI_SEL = -1

        'メッセージ初期化
        lblERRMSG.Text = ""

        btnKAKEDEL.Visible = False

        ' The payment-cancel button takes the delete button's spot; both start hidden.
        btnNYUKIN_TORIKESHI.Visible = False
        btnNYUKIN_TORIKESHI.Top = btnKAKEDEL.Top
        btnNYUKIN_TORIKESHI.Left = btnKAKEDEL.Left

    End Sub

    ''' <summary>
    ''' Only the Escape key is handled: it goes through the same path as clicking the close button.
    ''' Every other key falls through unhandled.
    ''' </summary>
    Private Sub frm25処方せん照会_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown


        Select Case e.KeyData

            Case Keys.Escape    '終了ボタン

                '終了
                btnCLOSE_Click(sender, e)

        End Select

    End Sub

    ''' <summary>
    ''' Gathers the numbered designer labels into arrays so rows can be reached by index, and gives
    ''' each column one shared Click handler. The history grid has 10 rows and the receipt list has
    ''' 15. Each call adds the handlers again, so calling it twice would run a handler twice for
    ''' each click.
    ''' </summary>
    Private Sub HAIRETSU_SETTEI()

        '配列
        Try

            ' New Label(10) makes 11 slots, 0 to 10. Only 0 to 9 are filled, so slot 10 stays
            ' Nothing and the loops stop at 9.
            lblCYODT = New Label(10) {}
            lblCYODT(0) = lblCYODT1
            lblCYODT(1) = lblCYODT2
            lblCYODT(2) = lblCYODT3
            lblCYODT(3) = lblCYODT4
            lblCYODT(4) = lblCYODT5
            lblCYODT(5) = lblCYODT6
            lblCYODT(6) = lblCYODT7
            lblCYODT(7) = lblCYODT8
            lblCYODT(8) = lblCYODT9
            lblCYODT(9) = lblCYODT10

            lblUKENO = New Label(10) {}
            lblUKENO(0) = lblUKENO1
            lblUKENO(1) = lblUKENO2
            lblUKENO(2) = lblUKENO3
            lblUKENO(3) = lblUKENO4
            lblUKENO(4) = lblUKENO5
            lblUKENO(5) = lblUKENO6
            lblUKENO(6) = lblUKENO7
            lblUKENO(7) = lblUKENO8
            lblUKENO(8) = lblUKENO9
            lblUKENO(9) = lblUKENO10

            lblUKEDT = New Label(10) {}
            lblUKEDT(0) = lblUKEDT1
            lblUKEDT(1) = lblUKEDT2
            lblUKEDT(2) = lblUKEDT3
            lblUKEDT(3) = lblUKEDT4
            lblUKEDT(4) = lblUKEDT5
            lblUKEDT(5) = lblUKEDT6
            lblUKEDT(6) = lblUKEDT7
            lblUKEDT(7) = lblUKEDT8
            lblUKEDT(8) = lblUKEDT9
            lblUKEDT(9) = lblUKEDT10

            lblUKETM = New Label(10) {}
            lblUKETM(0) = lblUKETM1
            lblUKETM(1) = lblUKETM2
            lblUKETM(2) = lblUKETM3
            lblUKETM(3) = lblUKETM4
            lblUKETM(4) = lblUKETM5
            lblUKETM(5) = lblUKETM6
            lblUKETM(6) = lblUKETM7
            lblUKETM(7) = lblUKETM8
            lblUKETM(8) = lblUKETM9
            lblUKETM(9) = lblUKETM10

            lblFUTAN = New Label(10) {}
            lblFUTAN(0) = lblFUTAN1
            lblFUTAN(1) = lblFUTAN2
            lblFUTAN(2) = lblFUTAN3
            lblFUTAN(3) = lblFUTAN4
            lblFUTAN(4) = lblFUTAN5
            lblFUTAN(5) = lblFUTAN6
            lblFUTAN(6) = lblFUTAN7
            lblFUTAN(7) = lblFUTAN8
            lblFUTAN(8) = lblFUTAN9
            lblFUTAN(9) = lblFUTAN10

            lblNYUKN = New Label(10) {}
            lblNYUKN(0) = lblNYUKN1
            lblNYUKN(1) = lblNYUKN2
            lblNYUKN(2) = lblNYUKN3
            lblNYUKN(3) = lblNYUKN4
            lblNYUKN(4) = lblNYUKN5
            lblNYUKN(5) = lblNYUKN6
            lblNYUKN(6) = lblNYUKN7
            lblNYUKN(7) = lblNYUKN8
            lblNYUKN(8) = lblNYUKN9
            lblNYUKN(9) = lblNYUKN10

            lblMISYU = New Label(10) {}
            lblMISYU(0) = lblMISYU1
            lblMISYU(1) = lblMISYU2
            lblMISYU(2) = lblMISYU3
            lblMISYU(3) = lblMISYU4
            lblMISYU(4) = lblMISYU5
            lblMISYU(5) = lblMISYU6
            lblMISYU(6) = lblMISYU7
            lblMISYU(7) = lblMISYU8
            lblMISYU(8) = lblMISYU9
            ' The tenth slot takes lblMISYU0, not a label numbered 10, unlike the other columns.
            lblMISYU(9) = lblMISYU0

            lblBIKOU = New Label(10) {}
            lblBIKOU(0) = lblBIKOU1
            lblBIKOU(1) = lblBIKOU2
            lblBIKOU(2) = lblBIKOU3
            lblBIKOU(3) = lblBIKOU4
            lblBIKOU(4) = lblBIKOU5
            lblBIKOU(5) = lblBIKOU6
            lblBIKOU(6) = lblBIKOU7
            lblBIKOU(7) = lblBIKOU8
            lblBIKOU(8) = lblBIKOU9
            lblBIKOU(9) = lblBIKOU10

            lblRIYU = New Label(10) {}
            lblRIYU(0) = lblRIYU1
            lblRIYU(1) = lblRIYU2
            lblRIYU(2) = lblRIYU3
            lblRIYU(3) = lblRIYU4
            lblRIYU(4) = lblRIYU5
            lblRIYU(5) = lblRIYU6
            lblRIYU(6) = lblRIYU7
            lblRIYU(7) = lblRIYU8
            lblRIYU(8) = lblRIYU9
            lblRIYU(9) = lblRIYU10

            Dim i As Integer

            ' All ten labels in a column share one handler, so the handler gets the clicked label
            ' as sender and must find its row from that.
            For i = 0 To 9
                AddHandler lblCYODT(i).Click, AddressOf lblCYODT_Click
                AddHandler lblUKENO(i).Click, AddressOf lblUKENO_Click
                AddHandler lblUKEDT(i).Click, AddressOf lblUKEDT_Click
                AddHandler lblUKETM(i).Click, AddressOf lblUKETM_Click
                AddHandler lblFUTAN(i).Click, AddressOf lblFUTAN_Click
                AddHandler lblNYUKN(i).Click, AddressOf lblNYUKN_Click
                AddHandler lblMISYU(i).Click, AddressOf lblMISYU_Click
                AddHandler lblBIKOU(i).Click, AddressOf lblBIKOU_Click
                AddHandler lblRIYU(i).Click, AddressOf lblRIYU_Click
            Next


            '帳票領収書
            lblREKKBN = New Label(15) {}
            ' New Label(15) makes 16 slots, 0 to 15. Labels numbered 01 to 15 fill slots 0 to 14,
            ' and slot 15 stays Nothing.
            lblREKKBN(0) = lblREKKBN01
            lblREKKBN(1) = lblREKKBN02
            lblREKKBN(2) = lblREKKBN03
            lblREKKBN(3) = lblREKKBN04
            lblREKKBN(4) = lblREKKBN05
            lblREKKBN(5) = lblREKKBN06
            lblREKKBN(6) = lblREKKBN07
            lblREKKBN(7) = lblREKKBN08
            lblREKKBN(8) = lblREKKBN09
            lblREKKBN(9) = lblREKKBN10
            lblREKKBN(10) = lblREKKBN11
            lblREKKBN(11) = lblREKKBN12
            lblREKKBN(12) = lblREKKBN13
            lblREKKBN(13) = lblREKKBN14
            lblREKKBN(14) = lblREKKBN15


            lblREKRNO = New Label(15) {}
            lblREKRNO(0) = lblREKRNO01
            lblREKRNO(1) = lblREKRNO02
            lblREKRNO(2) = lblREKRNO03
            lblREKRNO(3) = lblREKRNO04
            lblREKRNO(4) = lblREKRNO05
            lblREKRNO(5) = lblREKRNO06
            lblREKRNO(6) = lblREKRNO07
            lblREKRNO(7) = lblREKRNO08
            lblREKRNO(8) = lblREKRNO09
            lblREKRNO(9) = lblREKRNO10
            lblREKRNO(10) = lblREKRNO11
            lblREKRNO(11) = lblREKRNO12
            lblREKRNO(12) = lblREKRNO13
            lblREKRNO(13) = lblREKRNO14
            lblREKRNO(14) = lblREKRNO15


            lblREKDAT = New Label(15) {}
            lblREKDAT(0) = lblREKDAT01
            lblREKDAT(1) = lblREKDAT02
            lblREKDAT(2) = lblREKDAT03
            lblREKDAT(3) = lblREKDAT04
            lblREKDAT(4) = lblREKDAT05
            lblREKDAT(5) = lblREKDAT06
            lblREKDAT(6) = lblREKDAT07
            lblREKDAT(7) = lblREKDAT08
            lblREKDAT(8) = lblREKDAT09
            lblREKDAT(9) = lblREKDAT10
            lblREKDAT(10) = lblREKDAT11
            lblREKDAT(11) = lblREKDAT12
            lblREKDAT(12) = lblREKDAT13
            lblREKDAT(13) = lblREKDAT14
            lblREKDAT(14) = lblREKDAT15

            lblREKTIM = New Label(15) {}
            lblREKTIM(0) = lblREKTIM01
            lblREKTIM(1) = lblREKTIM02
            lblREKTIM(2) = lblREKTIM03
            lblREKTIM(3) = lblREKTIM04
            lblREKTIM(4) = lblREKTIM05
            lblREKTIM(5) = lblREKTIM06
            lblREKTIM(6) = lblREKTIM07
            lblREKTIM(7) = lblREKTIM08
            lblREKTIM(8) = lblREKTIM09
            lblREKTIM(9) = lblREKTIM10
            lblREKTIM(10) = lblREKTIM11
            lblREKTIM(11) = lblREKTIM12
            lblREKTIM(12) = lblREKTIM13
            lblREKTIM(13) = lblREKTIM14
            lblREKTIM(14) = lblREKTIM15


            lblREKFTN = New Label(15) {}
            lblREKFTN(0) = lblREKFTN01
            lblREKFTN(1) = lblREKFTN02
            lblREKFTN(2) = lblREKFTN03
            lblREKFTN(3) = lblREKFTN04
            lblREKFTN(4) = lblREKFTN05
            lblREKFTN(5) = lblREKFTN06
            lblREKFTN(6) = lblREKFTN07
            lblREKFTN(7) = lblREKFTN08
            lblREKFTN(8) = lblREKFTN09
            lblREKFTN(9) = lblREKFTN10
            lblREKFTN(10) = lblREKFTN11
            lblREKFTN(11) = lblREKFTN12
            lblREKFTN(12) = lblREKFTN13
            lblREKFTN(13) = lblREKFTN14
            lblREKFTN(14) = lblREKFTN15

            lblREKNYU = New Label(15) {}
            lblREKNYU(0) = lblREKNYU01
            lblREKNYU(1) = lblREKNYU02
            lblREKNYU(2) = lblREKNYU03
            lblREKNYU(3) = lblREKNYU04
            lblREKNYU(4) = lblREKNYU05
            lblREKNYU(5) = lblREKNYU06
            lblREKNYU(6) = lblREKNYU07
            lblREKNYU(7) = lblREKNYU08
            lblREKNYU(8) = lblREKNYU09
            lblREKNYU(9) = lblREKNYU10
            lblREKNYU(10) = lblREKNYU11
            lblREKNYU(11) = lblREKNYU12
            lblREKNYU(12) = lblREKNYU13
            lblREKNYU(13) = lblREKNYU14
            lblREKNYU(14) = lblREKNYU15

            lblREKKAK = New Label(15) {}
            lblREKKAK(0) = lblREKKAK01
            lblREKKAK(1) = lblREKKAK02
            lblREKKAK(2) = lblREKKAK03
            lblREKKAK(3) = lblREKKAK04
            lblREKKAK(4) = lblREKKAK05
            lblREKKAK(5) = lblREKKAK06
            lblREKKAK(6) = lblREKKAK07
            lblREKKAK(7) = lblREKKAK08
            lblREKKAK(8) = lblREKKAK09
            lblREKKAK(9) = lblREKKAK10
            lblREKKAK(10) = lblREKKAK11
            lblREKKAK(11) = lblREKKAK12
            lblREKKAK(12) = lblREKKAK13
            lblREKKAK(13) = lblREKKAK14
            lblREKKAK(14) = lblREKKAK15


            lblBIKO2 = New Label(15) {}
            lblBIKO2(0) = lblBIKO21
            lblBIKO2(1) = lblBIKO22
            lblBIKO2(2) = lblBIKO23
            lblBIKO2(3) = lblBIKO24
            lblBIKO2(4) = lblBIKO25
            lblBIKO2(5) = lblBIKO26
            lblBIKO2(6) = lblBIKO27
            lblBIKO2(7) = lblBIKO28
            lblBIKO2(8) = lblBIKO29
            lblBIKO2(9) = lblBIKO210
            lblBIKO2(10) = lblBIKO211
            lblBIKO2(11) = lblBIKO212
            lblBIKO2(12) = lblBIKO213
            lblBIKO2(13) = lblBIKO214
            lblBIKO2(14) = lblBIKO215

            ' The loop stops at 14 to match the filled slots; going to 15 would reach the Nothing
            ' slot and AddHandler would throw.
            For i = 0 To 14
                AddHandler lblREKKBN(i).Click, AddressOf lblREKKBN_Click
                AddHandler lblREKRNO(i).Click, AddressOf lblREKRNO_Click
                AddHandler lblREKDAT(i).Click, AddressOf lblREKDAT_Click
                AddHandler lblREKTIM(i).Click, AddressOf lblREKTIM_Click
                AddHandler lblREKFTN(i).Click, AddressOf lblREKFTN_Click
                AddHandler lblREKNYU(i).Click, AddressOf lblREKNYU_Click
                AddHandler lblREKKAK(i).Click, AddressOf lblREKKAK_Click
                AddHandler lblBIKO2(i).Click, AddressOf lblBIKO2_Click
            Next

        Catch ex As Exception
            ' A failure here leaves some arrays or handlers unset, but Load still goes on with the
            ' next steps.
            Call ERROR_MESSAGE(Me.Name, "HAIRETSU_SETTEI", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The unpaid rows for SEL_KANJA must be fetched before MISYU_GAMEN_EDIT formats them for the
    ''' screen, so these two calls must keep this order.
    ''' </summary>
    Private Sub MISYU_HYOUJI()

        '未収データ取得
        MISYU_KANJYA_RIREKI(SEL_KANJA)

        'ＤＢから取得した患者単位の未収データを編集
        MISYU_GAMEN_EDIT()

    End Sub

End Class
