' Runs the customer-facing second display for a checkout, sizing and placing itself from M_SYSF_TB
' settings and then showing either a rotating folder slideshow or a web page. After load,
' timFILEGET polls the shared state code SYS_SUBDSP_KUBUN, which other code sets, and moves the
' screen through idle, amount, thanks and reset stages. timAISATSU and timKANRYO each wait 8
' seconds and hand the screen to the next stage. timBACKCHG cycles the slideshow only while no
' payment is shown, and timTOPMOST keeps the window on top only while SUBDSP.txt exists.
Option Strict Off
Option Explicit On
Imports System.IO
Public Class frm98SUBDSP
    Dim TESTMODE As Boolean
    Dim intKidouTimeout As Integer
    Private MSG1COL1 As Color
    Private MSG1COL2 As Color
    Private MSG2COL1 As Color
    Private MSG2COL2 As Color

    Private Sub frm98SUBDSP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            TraceOut("frm98SUBDSP OPEN", 0)


            '▼20150226 高さや幅を０にしたデータがある？？
            If M_SYSF_TB(65).PARA2 = "" Then M_SYSF_TB(65).PARA2 = "0,0,600,800"
            lblGAMENSET.Visible = False

            Dim ary() As String = M_SYSF_TB(65).PARA2.Split(","c)
            DSP_TOP = 0
            DSP_LEFT = 0
            ' Only the first character of PARA2 picks the layout: "0" gives 600x800 and "1" gives
            ' 1280x800. Any other value leaves DSP_HEIGHT and DSP_WIDTH as they were.
            Select Case Mid(M_SYSF_TB(65).PARA2, 1, 1)
                Case "0"
                    DSP_HEIGHT = 600
                    DSP_WIDTH = 800
                    pnlKINGAKU.Visible = False
                    ' Centres the amount panel with a 10-pixel downward nudge. For example, a
                    ' 200-high panel on a 600-high screen gets Top = (600-200)/2+10 = 210.
                    pnlKINGAKU.Top = CInt((DSP_HEIGHT - pnlKINGAKU.Height) / 2 + 10)
                    pnlKINGAKU.Left = CInt((DSP_WIDTH - pnlKINGAKU.Width) / 2)
                Case "1"
                    DSP_HEIGHT = 800
                    DSP_WIDTH = 1280
                    pnlKINGAKU.Visible = False
                    pnlKINGAKU.Top = CInt((DSP_HEIGHT - pnlKINGAKU.Height) / 2 + 10)
                    pnlKINGAKU.Left = CInt((DSP_WIDTH - pnlKINGAKU.Width) / 2)
            End Select


            Me.Top = DSP_TOP
            ' PARA1 "1" keeps the window at the left edge of the main screen. Otherwise it moves
            ' past the primary screen's width, scaled by the display-scaling pair in
            ' M_SYSF_TB(64).PARA1.
            If M_SYSF_TB(65).PARA1 = "1" Then
                Me.Left = DSP_LEFT
            Else
                Select Case M_SYSF_TB(64).PARA1
                    Case "100%-100%"
                        Me.Left = Screen.PrimaryScreen.Bounds.Width + DSP_LEFT
                    Case "150%-100%"
                        ' The Double product is converted to Integer because Option Strict is Off.
                        ' For example, a 1920-wide primary screen gives Left = 2880 at 150% and
                        ' 2400 at 125%. An unlisted scaling string leaves Left unchanged.
                        Me.Left = Screen.PrimaryScreen.Bounds.Width * 1.5 + DSP_LEFT
                    Case "125%-100%"
                        Me.Left = Screen.PrimaryScreen.Bounds.Width * 1.25 + DSP_LEFT
                End Select
            End If
            Me.Height = DSP_HEIGHT
            Me.Width = DSP_WIDTH

            ''▼20150326 終了メッセージ保存 START
            If M_SYSF_TB(64).PARA2 = "" Then
                lblKANRYO1.Text = "ご利用ありがとうございます。"
                lblKANRYO2.Text = "お体をおだいじになさいませ。"
            Else
                lblKANRYO1.Text = M_SYSF_TB(64).PARA2
                lblKANRYO2.Text = M_SYSF_TB(64).PARA3
            End If
            ''▲20150326 終了メッセージ保存 E N D

            pnlKANRYO.Top = pnlKINGAKU.Top
            pnlKANRYO.Left = pnlKINGAKU.Left
            pnlKANRYO.Visible = False

            ''▼20160320 Webブラウザコントロール表示・非表示 START
            If M_SYSF_TB(63).PARA2 = "0" Then
                WebBrowser1.Visible = False

                '画面イメージ高さ幅調整
                PictureBox1.Height = DSP_HEIGHT
                PictureBox1.Width = DSP_WIDTH

                ''サブディスプレイ 画像ファイル取得処理を行う
                GET_IMGFILE_NAME()

                ''▼20140805 INSERT GET FILE NAME
                timFILEGET.Enabled = True
                TraceOut("timFILEGET Enabled = True", 0)
            ElseIf M_SYSF_TB(63).PARA2 = "1" Then
                WebBrowser1.Visible = True

                '画面イメージ高さ幅調整
                WebBrowser1.Height = DSP_HEIGHT
                WebBrowser1.Width = DSP_WIDTH

                WebBrowser1.Navigate(M_SYSF_TB(65).PARA3)

                ''▼20140805 INSERT GET FILE NAME
                timFILEGET.Enabled = True
                TraceOut("timFILEGET Enabled = True", 0)
            End If
            ''▲20160320 Webブラウザコントロール表示・非表示 E N D

            timTOPMOST.Enabled = True

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' サブディスプレイ 画像ファイル取得処理を行う
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GET_IMGFILE_NAME()
        Try

            '②サブディスプレイの画像はフォルダに入った画像を表示する
            GET_SUBDISP_GAZOU()
            ' Rotation stays off until a first image exists, so timBACKCHG never indexes an empty
            ' list.
            timBACKCHG.Enabled = False
            '画像が存在する場合
            If IMGFILE_NAME_CNT > 0 Then
                ' Relies on GET_SUBDISP_GAZOU having filled IMGFILE_NAME and IMGFILE_NAME_CNT.
                IMGFILE_NAME_NO = 0
                Try
                    PictureBox1.Image = Image.FromFile(IMGFILE_NAME(IMGFILE_NAME_NO))
                Catch ex As Exception
                    TraceOut("timSTARTUP_Tick 背景画像表示処理 " & ex.Message, 0)
                End Try
                timBACKCHG.Enabled = True
            End If

        Catch ex As Exception
            TraceOut("timSTARTUP_Tick " & ex.Message, 0)
        End Try


    End Sub


    ''' <summary>
    ''' 背景表示を切り替えると画面のチラつきが発生するので、背景を変更するタイミングを20秒にした
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub timBACKCHG_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timBACKCHG.Tick
        Try
            Select Case SYS_SUBDSP_KUBUN
                ' States 1 and 2 show an amount, so the background is frozen while a payment is on
                ' screen.
                Case 1, 2
                Case Else
                    IMGFILE_NAME_NO += 1
                    ' Wraps the index. With 3 images, IMGFILE_NAME_NO runs 0, 1, 2, 0.
                    If IMGFILE_NAME_NO = IMGFILE_NAME_CNT Then
                        IMGFILE_NAME_NO = 0
                    End If
                    PICTURE_SET(IMGFILE_NAME(IMGFILE_NAME_NO))
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' サブディスプレイのBOT(SUBDSP.txt)の要求IF
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub timFILEGET_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timFILEGET.Tick
        Try


            Select Case SYS_SUBDSP_KUBUN
                Case 0
                    '■初期表示(フォルダに入った画像を表示する）
                    pnlKINGAKU.Visible = False
                    ' Rotation resumes only in slideshow mode with at least one image.
                    timBACKCHG.Enabled = (M_SYSF_TB(63).PARA2 = "0" AndAlso IMGFILE_NAME_CNT > 0)
                Case 1
                    '②一部データ取得
                    If M_SYSF_TB(65).PARA4 <> "1" Then
                        timBACKCHG.Enabled = False
                        ' Captured before the panel is shown, so the payment picture loads only on
                        ' the first tick of state 1, not on every poll.
                        Dim blnKAIKEI As Boolean = Not pnlKINGAKU.Visible
                        pnlKINGAKU.Visible = True
                        lblKOUNYU.Text = "\" & SYS_SUBDSP_URIA3.ToString("#,0")
                        lblAZUKARI.Text = "\" & SYS_SUBDSP_AZUKN.ToString("#,0")
                        If SYS_SUBDSP_URIA3 > SYS_SUBDSP_AZUKN Then
                            lblOTSURI_LABEL.Text = "残　額"
                            SYS_SUBDSP_TSURI = SYS_SUBDSP_URIA3 - SYS_SUBDSP_AZUKN
                        Else
                            lblOTSURI_LABEL.Text = "おつり"
                            SYS_SUBDSP_TSURI = SYS_SUBDSP_AZUKN - SYS_SUBDSP_URIA3
                        End If
                        lblOTSURI.Text = "\" & SYS_SUBDSP_TSURI.ToString("#,0")
                        If blnKAIKEI Then
                            PICTURE_SET(KAIKEI_FILE_NAME)
                        End If
                    End If
                ' Reuses SYS_SUBDSP_TSURI from state 1 and re-arms timAISATSU on every tick while
                ' the state stays 2.
                Case 2
                    '③ A3 + A9
                    timBACKCHG.Enabled = False
                    lblAZUKARI.Text = "\" & SYS_SUBDSP_AZUKN.ToString("#,0")
                    lblOTSURI.Text = "\" & SYS_SUBDSP_TSURI.ToString("#,0")
                    ' Lets the updated labels paint before the thank-you sequence starts.
                    Windows.Forms.Application.DoEvents()
                    timAISATSU.Interval = 8000
                    timAISATSU.Enabled = True
                ' Skips the thank-you panel and goes straight to the 8-second reset in timKANRYO.
                Case 4
                    timKANRYO.Interval = 8000
                    timKANRYO.Enabled = True
                Case 3
                    If M_SYSF_TB(65).PARA4 <> "1" Then
                        pnlKINGAKU.Visible = False
                        pnlKANRYO.Visible = False
                        ' Returns to idle, so the next tick takes case 0 and may restart the
                        ' slideshow.
                        SYS_SUBDSP_KUBUN = 0
                        Try
                            PICTURE_SET(IMGFILE_NAME(IMGFILE_NAME_NO))
                        Catch ex As Exception
                            TraceOut("timFILEGET_Tick " & ex.Message, 0)
                        End Try
                    End If
                ' State 9 shuts the display down. The flag is cleared first, so a reopened form
                ' starts idle.
                Case 9
                    SYS_SUBDSP_KUBUN = 0
                    timFILEGET.Enabled = False
                    TraceOut("timFILEGET Enabled = False", 0)
                    TraceOut("frm98SUBDSP CLOSE", 0)
                    Me.Close()
            End Select
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "timFILEGET_Tick", ex.Message)
            TraceOut("SYS_SUBDSP_KUBUN = " & SYS_SUBDSP_KUBUN, 0)
            TraceOut("IMGFILE_NAME_NO  = " & IMGFILE_NAME_NO, 0)
            TraceOut("IMGFILE_NAME     = " & IMGFILE_NAME(IMGFILE_NAME_NO), 0)
        End Try
    End Sub

    ''' <summary>
    ''' 請求画面表示から暫定画面表示
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub timAISATSU_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timAISATSU.Tick
        ' Stops the one-shot timer first so it fires only once per payment.
        timAISATSU.Enabled = False
        pnlKINGAKU.Visible = False
        Try
            PICTURE_SET(KANRYO_FILE_NAME)
        Catch ex As Exception
            TraceOut("timAISATSU_Tick " & ex.Message, 0)
        End Try
        pnlKANRYO.Visible = True
        timKANRYO.Interval = 8000
        timKANRYO.Enabled = True

    End Sub

    ''' <summary>
    ''' 暫定画面表示から初期画面表示
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub timKANRYO_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timKANRYO.Tick
        timKANRYO.Enabled = False
        pnlKANRYO.Visible = False
        ' Sets state 3 rather than 0, so timFILEGET's case 3 hides the panels and then returns to
        ' idle.
        SYS_SUBDSP_KUBUN = 3
        Try
            PICTURE_SET(IMGFILE_NAME(IMGFILE_NAME_NO))
        Catch ex As Exception
            TraceOut("timKANRYO_Tick " & ex.Message, 0)
        End Try
        ' This is enabled even when no folder images exist. timBACKCHG's Try absorbs the resulting
        ' failure, and the next timFILEGET tick in case 0 resets the flag.
        timBACKCHG.Enabled = True
    End Sub

    ''' <summary>
    ''' Shows an image file in PictureBox1. Image.FromFile keeps the file open until the image is
    ''' disposed, so the old image is released first; a failed load leaves no image.
    ''' </summary>
    Private Sub PICTURE_SET(ByVal strFILE As String)
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = Nothing
        PictureBox1.Image = Image.FromFile(strFILE)
    End Sub

    ''' <summary>
    ''' Restores the window's size and position, always using the unscaled offset past the primary
    ''' screen. lblGAMENSET is hidden at load.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGAMENSET.Click


        Me.Top = DSP_TOP
        Me.Left = Screen.PrimaryScreen.Bounds.Width + DSP_LEFT
        Me.Height = DSP_HEIGHT
        Me.Width = DSP_WIDTH


    End Sub


    Private Sub timTOPMOST_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timTOPMOST.Tick
        ' Presence of SUBDSP.txt in SYS_FIL_PATH decides whether the window stays above others.
        ' TopMost is changed and traced only when it differs.
        If File.Exists(SYS_FIL_PATH & "\SUBDSP.txt") Then
            If Me.TopMost = False Then
                Me.TopMost = True
                TraceOut("Me.TopMost = True", 0)
            End If
        Else
            If Me.TopMost = True Then
                Me.TopMost = False
                TraceOut("Me.TopMost = False", 0)
            End If
        End If

    End Sub
End Class
