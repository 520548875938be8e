' Prepares the sales registration screen when it loads. It first chooses between self mode and
' normal mode and, in self mode, lays out the self-mode panels at the size given by the resolution
' setting. HAIRETSU_SETTEI then gathers the designer controls into arrays and attaches shared
' mouse handlers and context menus to them. Only after that do the color snapshot and Gamen_Resize
' work, because both use those arrays. The Load handler next reads the master tables, builds the
' keys, clears the sales buffer and draws the first screen. Any exception is caught and passed to
' ERROR_MESSAGE with the routine's name.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms.Form
Imports VB = Microsoft.VisualBasic
Imports IxneVik.mod20COMMON
Imports IxneVik.mod70MPOSMST
Imports IxneVik.basDllImport
Imports Microsoft.VisualBasic.FileIO
Partial Public Class frm10売上登録
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The order of steps matters here. The self-mode layout is set first, then the arrays are
    ''' built, then the sizes are saved after Gamen_Resize. A master table that fails to load ends
    ''' the handler early, so key setup, the buffer clear, fonts and focus are all skipped.
    ''' </summary>
    Private Sub frm10売上登録_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            ' The form's name is stored in the shared SYS_FORM_NAME before any other step runs.
            SYS_FORM_NAME = Me.Name

            ' When setting slot 15 PARA1 is "1", the window stays above other windows.
            If M_SYSF_TB(15).PARA1 = "1" Then
                'PB-B031
                Me.TopMost = True
            End If

            '■セルフモード処理-------------------------------------------------------------------------------------
            ' セルフ運用 (slot 68 PARA2) 2 full-self opens the sales screen in self mode.
            SYS_POS_MODE = If(M_SYSF_TB(68).PARA2 = "2", "S", "")
            ' SYS_SELF_MODE is the Boolean form of the same choice, so the two always agree after
            ' this point.
            SYS_SELF_MODE = (SYS_POS_MODE = "S")
            ' Only the texts "1024", "1280" and "1366" in slot 7 PARA3 resize the self-mode panel.
            ' Any other value keeps its designer size, yet the lines after the Select still size
            ' other controls from its width.
            Dim KAIZOUDO As String '解像度
            If SYS_POS_MODE = "S" Then
                Me.pnlSELF_MODE.Top = 0
                Me.pnlSELF_MODE.Left = 0
                '解像度取得
                KAIZOUDO = M_SYSF_TB(7).PARA3
                ' For example, "1280" falls into the 1366 branch, so the panel becomes 1366x768
                ' even though the setting names 1280.
                Select Case KAIZOUDO
                    Case "1024"
                        'WSVGA = 1024x600
                        'XGA = 1024x768
                        Me.pnlSELF_MODE.Width = 1024
                        Me.pnlSELF_MODE.Height = 768
                        '配置調整
                        Me.Width = Me.pnlSELF_MODE.Width
                        Me.pnlSETSUMEI.Left = 460
                        Me.pnlKESSAI.Left = 60
                    Case "1280", "1366"
                        'WXGA1 = 1280×720
                        'WXGA2 = 1366×768
                        Me.pnlSELF_MODE.Width = 1366
                        Me.pnlSELF_MODE.Height = 768
                        '配置調整
                        Me.pnlSETSUMEI.Left = 660
                        Me.pnlKESSAI.Left = 220

                End Select
                ' The bars, close label and guide all follow the panel width. At 1366 the close
                ' label sits at 1316, the guide is 1326 wide and its label is 1272 wide.
                Me.lblTOP_BAR.Width = Me.pnlSELF_MODE.Width
                Me.lblBOTTOM_BAR.Width = Me.pnlSELF_MODE.Width

                Me.lblCLOSE.Left = Me.pnlSELF_MODE.Width - 50
                Me.pnlGUIDE.Width = Me.pnlSELF_MODE.Width - 40
                Me.lblGUIDE.Width = Me.pnlGUIDE.Width - 54

                Me.pnlSETSUMEI.Width = 486
                Me.pnlSETSUMEI.Height = 540
                Me.pnlSETSUMEI.Top = 140
                Me.pnlKESSAI.Width = 330
                Me.pnlKESSAI.Height = 540
                Me.pnlKESSAI.Top = 140

                Me.pnlTRIBASE.Width = 925
                Me.pnlTRIBASE.Height = 240
                Me.pnlTRIBASE.Top = 340
                ' This centres the 925-wide panel. At 1366 the result is (1366-925)/2 = 220.5;
                ' Option Strict Off lets this Double go into Left, where VB rounds to even, giving
                ' 220. At 1024 the result is 99.5, which rounds to 100.
                Me.pnlTRIBASE.Left = (Me.pnlSELF_MODE.Width - Me.pnlTRIBASE.Width) / 2

                Me.pnlHEADER.Width = 925
                Me.pnlHEADER.Height = 168
                Me.pnlHEADER.Top = 145
                ' The header, base and cancel panels share one Left, so they stack in one column.
                ' The header covers 145 to 313, the base 340 to 580 and the cancel panel 591 to
                ' 671.
                Me.pnlHEADER.Left = Me.pnlTRIBASE.Left

                Me.pnlCANCEL.Width = 925
                Me.pnlCANCEL.Height = 80
                Me.pnlCANCEL.Top = 591
                Me.pnlCANCEL.Left = Me.pnlTRIBASE.Left

                Me.pnlSELF_MODE.Visible = True
                ' GAMEN_STEP is set to 0 before NEXT_STEP is called, so the self-mode step
                ' sequence starts from its beginning.
                GAMEN_STEP = 0
                '売上登録の販売ボタン"
                NEXT_STEP()
            Else

                ' In normal mode the self-mode panel stays hidden and its layout code above is
                ' skipped.
                Me.pnlSELF_MODE.Visible = False
            End If
            '■----------------------------------------------------------------------------------------------------
            BACKGROUND_WAIT = False 'ﾊﾞｯｸｸﾞﾗｳﾝﾄﾞ処理
            TraceOut("BACKGROUND　開始", 0)
            picHELP.Visible = True
            '---------------------------------------------------------------------------
            SYS_MSTUPD_FLG = False  'マスター更新が発生したとき
            '***商品一覧表の設定***
            pnlSYOHIN.Top = 349
            pnlSYOHIN.Left = 0
            pnlSYOHIN.Width = 995
            pnlSYOHIN.Height = 387
            pnlSYOHIN.Visible = True
            ' picSYOHIN is given exactly the same rectangle as pnlSYOHIN, so the two overlay each
            ' other.
            picSYOHIN.Top = pnlSYOHIN.Top
            picSYOHIN.Left = pnlSYOHIN.Left
            picSYOHIN.Width = pnlSYOHIN.Width
            picSYOHIN.Height = pnlSYOHIN.Height
            '***取引キーの設定***
            pnlTORIHIKI.Top = 349
            ' Left 995 equals the product panel's Left 0 plus its width of 995, so the transaction
            ' key panel sits directly to its right and starts hidden.
            pnlTORIHIKI.Left = 995
            pnlTORIHIKI.Width = 369
            pnlTORIHIKI.Height = 387
            pnlTORIHIKI.Visible = False
            '***配列の設定***
            Call HAIRETSU_SETTEI()
            '***画面再描画用の配列を設定***
            For i As Int32 = 0 To 38
                KINOU_BACK_COLOR(i) = btnKINOU(i).BackColor
                KINOU_FORE_COLOR(i) = btnKINOU(i).ForeColor
            Next i
            '■配列の設定が終了した後に記載する
            Call Gamen_Resize(Me)
            Me.Left = frm00MAIN.Left
            ' The width and height are saved after Gamen_Resize, so they hold the resized
            ' dimensions.
            SAVE_FORM_WIDTH = Me.Width
            SAVE_FORM_HEIGHT = Me.Height

            SYS_TSURISEN_MODE = 0
            Me.pnlSIDE.Visible = False

            ' This is an exact Double comparison: only a scale factor of exactly 0.95 gives
            ' ImageList1 the image size of ImageList2.
            If SYS_BAI_RITSU = 0.95 Then
                ImageList1.ImageSize = ImageList2.ImageSize
            End If
            txtINDATA.Text = ""
            If M_SYSF_TB(17).PARA1 <> "1" Then
                btnKINOU03.Text = ""    '客層はデフォルトは表示させない
            End If
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

            ' Each master read returns False on failure. The message is then shown in the status
            ' strip and Load returns, leaving the input box without focus and the fonts unset.
            If Not M_TORI_GETALL() Then
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "取引マスタの取得に失敗しました。", True)
                Exit Sub
            End If
            If Not M_NEBI_GETALL(0) Then
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "値引・割引マスタの取得に失敗しました。", True)
                Exit Sub
            End If

            ' The preset tab page and the selection both start at 1 before the preset tab keys are
            ' built.
            M_PTAB_PAGE = 1    '**
            M_PTAB_SEL = 1     '**
            Call PRETAB_KEY_SET()
            M_NEBI_GETALL(0)
            ' The preset keys (product, discount and payment keys) of preset 1.
            Call M_PSET_GETALL(1)
            ' The departments that a department code keyed on the slip is looked up in (BUMON_CHECK).
            Call M_BUMN_GETALL("")
            Call M_MIX1_GETALL()
            Call TANPIN_NEBIKI_KEY_SET()
            Call SYOKEI_NEBIKI_KEY_SET()
            Call TORIHIKI_KEY_SET()
            ' The buffer is cleared before the totals are computed and the screen is drawn, so the
            ' first display shows an empty slip.
            Call URIAGE_BUFF_CLEAR(0)
            Call KINGAKU_KEISAN()
            Call GAMEN_HYOUJI(0) '**
            ' Assigning an empty ContextMenu replaces the text box's default edit menu, so a
            ' right-click on the input field shows nothing.
            txtINDATA.ContextMenu = New ContextMenu
            '***画面項目の設定
            M_SSET.D0010 = 0
            ' pnlTORIHIKI3 is given the same width and position as pnlTORIHIKI2 and starts hidden,
            ' so the two panels occupy one spot and visibility decides which one shows.
            Me.pnlTORIHIKI2.Width = Me.pnlKINOU2_1.Width
            Me.pnlTORIHIKI3.Width = Me.pnlKINOU2_1.Width
            Me.pnlTORIHIKI3.Top = Me.pnlTORIHIKI2.Top
            Me.pnlTORIHIKI3.Left = Me.pnlTORIHIKI2.Left
            Me.pnlTORIHIKI3.Visible = False
            '画像処理
            If SYS_BAI_RITSU <> 1 Then
                Me.PictureBox2.Image = Magnify(Me.PictureBox2.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.PictureBox3.Image = Magnify(Me.PictureBox3.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnTRIKEY17.Image = Magnify(btnTRIKEY17.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnTRIKEY18.Image = Magnify(btnTRIKEY18.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnTRIKEY19.Image = Magnify(btnTRIKEY19.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnTRIKEY20.Image = Magnify(btnTRIKEY20.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picSETSUMEI.Image = Magnify(Me.picSETSUMEI.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            End If
            ' The shared font variables f8 to f18 take their fonts from the hidden font-holder
            ' controls on the form.
            f8 = Me.Font08.Font
            f9 = Me.Font09.Font
            f10 = Me.Font10.Font
            f11 = Me.Font11.Font
            f12 = Me.Font12.Font
            f14 = Me.Font14.Font
            f16 = Me.Font16.Font
            f18 = Me.Font18.Font

            Me.ActiveControl = txtINDATA
            TraceOut("frm10売上登録 OK", 0)
        Catch ex As Exception
            ' Errors are reported under the routine name "frm10URIAGE_Load", which differs from
            ' the handler's actual name.
            Call ERROR_MESSAGE(Me.Name, "frm10URIAGE_Load", ex.Message)
        End Try
    End Sub

    '***************************************************************************
    ' 名前    売上画面の初期設定
    ' 機能    コントロールの持つデータを変数に格納する
    ' 説明    変数を複数使用
    '
    ' 修正履歴  4/23 画面項目の追加(初期値として)
    '***************************************************************************
    Private Sub HAIRETSU_SETTEI()

        ' ReDim x(n) creates n+1 slots. Each array here fills only up to its last designer
        ' control, and each loop stops at that index, so the spare last slot is never touched.
        Try

            '***タブキーの設定
            ReDim lblTABKEY(5)
            lblTABKEY(0) = lblTABKEY1
            lblTABKEY(1) = lblTABKEY2
            lblTABKEY(2) = lblTABKEY3
            lblTABKEY(3) = lblTABKEY4
            lblTABKEY(4) = lblTABKEY5

            For i As Integer = 0 To 4
                ' All five tab labels react on MouseDown, not Click, and share a single handler.
                AddHandler lblTABKEY(i).MouseDown, AddressOf lblTABKEY_Click
            Next
            '***商品・単品値引キーの設定***
            ReDim btnSHOKEY(30)
            btnSHOKEY(0) = btnSHO01
            btnSHOKEY(1) = btnSHO02
            btnSHOKEY(2) = btnSHO03
            btnSHOKEY(3) = btnSHO04
            btnSHOKEY(4) = btnSHO05
            btnSHOKEY(5) = btnSHO06
            btnSHOKEY(6) = btnSHO07
            btnSHOKEY(7) = btnSHO08
            btnSHOKEY(8) = btnSHO09
            btnSHOKEY(9) = btnSHO10
            btnSHOKEY(10) = btnSHO11
            btnSHOKEY(11) = btnSHO12
            btnSHOKEY(12) = btnSHO13
            btnSHOKEY(13) = btnSHO14
            btnSHOKEY(14) = btnSHO15
            btnSHOKEY(15) = btnSHO16
            btnSHOKEY(16) = btnSHO17
            btnSHOKEY(17) = btnSHO18
            btnSHOKEY(18) = btnSHO19
            btnSHOKEY(19) = btnSHO20
            btnSHOKEY(20) = btnSHO21
            btnSHOKEY(21) = btnSHO22
            btnSHOKEY(22) = btnSHO23
            btnSHOKEY(23) = btnSHO24
            btnSHOKEY(24) = btnSHO25
            btnSHOKEY(25) = btnSHO26
            btnSHOKEY(26) = btnSHO27
            btnSHOKEY(27) = btnSHO28
            btnSHOKEY(28) = btnSHO29
            btnSHOKEY(29) = btnSHO30

            ReDim lblTANKA(30)
            lblTANKA(0) = lblTANKA01
            lblTANKA(1) = lblTANKA02
            lblTANKA(2) = lblTANKA03
            lblTANKA(3) = lblTANKA04
            lblTANKA(4) = lblTANKA05
            lblTANKA(5) = lblTANKA06
            lblTANKA(6) = lblTANKA07
            lblTANKA(7) = lblTANKA08
            lblTANKA(8) = lblTANKA09
            lblTANKA(9) = lblTANKA10
            lblTANKA(10) = lblTANKA11
            lblTANKA(11) = lblTANKA12
            lblTANKA(12) = lblTANKA13
            lblTANKA(13) = lblTANKA14
            lblTANKA(14) = lblTANKA15
            lblTANKA(15) = lblTANKA16
            lblTANKA(16) = lblTANKA17
            lblTANKA(17) = lblTANKA18
            lblTANKA(18) = lblTANKA19
            lblTANKA(19) = lblTANKA20
            lblTANKA(20) = lblTANKA21
            lblTANKA(21) = lblTANKA22
            lblTANKA(22) = lblTANKA23
            lblTANKA(23) = lblTANKA24
            lblTANKA(24) = lblTANKA25
            lblTANKA(25) = lblTANKA26
            lblTANKA(26) = lblTANKA27
            lblTANKA(27) = lblTANKA28
            lblTANKA(28) = lblTANKA29
            lblTANKA(29) = lblTANKA30

            For i As Integer = 0 To 29
                ' Each product key and its price label share ContextMenuStrip1, while each gets
                ' its own kind of MouseDown handler.
                btnSHOKEY(i).ContextMenuStrip = ContextMenuStrip1
                lblTANKA(i).ContextMenuStrip = ContextMenuStrip1
                AddHandler btnSHOKEY(i).MouseDown, AddressOf btnSHOKEY_MouseDown
                AddHandler lblTANKA(i).MouseDown, AddressOf lblTANKA_MouseDown
            Next
            '***商品・単品値引キーの設定***
            ReDim btnTABNEB(4)
            btnTABNEB(0) = btnTABNEB01
            btnTABNEB(1) = btnTABNEB02
            btnTABNEB(2) = btnTABNEB03
            btnTABNEB(3) = btnTABNEB04

            For i As Integer = 0 To 3
                ' The tab discount keys use a separate menu, ContextMenuStrip2, from the product
                ' keys.
                btnTABNEB(i).ContextMenuStrip = ContextMenuStrip2
                AddHandler btnTABNEB(i).MouseDown, AddressOf btnTABNEB_MouseDown
            Next

            '***商品・単品値引キーの設定***
            ReDim btnNEBKEY(5)
            btnNEBKEY(0) = btnSNBKEY01
            btnNEBKEY(1) = btnSNBKEY02
            btnNEBKEY(2) = btnSNBKEY03
            btnNEBKEY(3) = btnSNBKEY04
            btnNEBKEY(4) = btnSNBKEY05

            For i As Integer = 0 To 4
                ' The discount keys get ContextMenuStrip3.
                btnNEBKEY(i).ContextMenuStrip = ContextMenuStrip3
                AddHandler btnNEBKEY(i).MouseDown, AddressOf btnNEBKEY_MouseDown
            Next

            '***取引キーの設定***
            ReDim btnTRIKEY(19)
            btnTRIKEY(0) = btnTRIKEY01
            btnTRIKEY(1) = btnTRIKEY02
            btnTRIKEY(2) = btnTRIKEY03
            btnTRIKEY(3) = btnTRIKEY04
            btnTRIKEY(4) = btnTRIKEY05
            btnTRIKEY(5) = btnTRIKEY06
            btnTRIKEY(6) = btnTRIKEY07
            btnTRIKEY(7) = btnTRIKEY08
            btnTRIKEY(8) = btnTRIKEY09
            btnTRIKEY(9) = btnTRIKEY10
            btnTRIKEY(10) = btnTRIKEY11
            btnTRIKEY(11) = btnTRIKEY12
            btnTRIKEY(12) = btnTRIKEY13
            btnTRIKEY(13) = btnTRIKEY14
            btnTRIKEY(14) = btnTRIKEY15
            btnTRIKEY(15) = btnTRIKEY16
            btnTRIKEY(16) = btnTRIKEY17
            btnTRIKEY(17) = btnTRIKEY18
            btnTRIKEY(18) = btnTRIKEY19
            btnTRIKEY(19) = btnTRIKEY20

            For i As Integer = 0 To 19
                ' The transaction keys get ContextMenuStrip4.
                btnTRIKEY(i).ContextMenuStrip = ContextMenuStrip4
                AddHandler btnTRIKEY(i).MouseDown, AddressOf btnTRIKEY_MouseDown

            Next

            ' This array has 40 slots, 39 of them filled. That matches the 0-to-38 loops here and
            ' in Load.
            ReDim btnKINOU(39)
            btnKINOU(0) = btnKINOU01
            btnKINOU(1) = btnKINOU02
            btnKINOU(2) = btnKINOU03
            btnKINOU(3) = btnKINOU04
            btnKINOU(4) = btnKINOU05
            btnKINOU(5) = btnKINOU06
            btnKINOU(6) = btnKINOU07
            btnKINOU(7) = btnKINOU08
            btnKINOU(8) = btnKINOU09
            btnKINOU(9) = btnKINOU10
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

            For i As Integer = 0 To 38
                AddHandler btnKINOU(i).MouseDown, AddressOf btnKINOU_Click
            Next

            '必要な背景色文字色を定義する
            '表示色、文字色は変更できる。
            '色を変更すると再起動後も維持される。
            'NNN,NNN,NNN,n

            '機能キー一括取得
            'M_SYSF取得
            Dim BUFF(40) As String
            ' Setting slots 101 to 110 are flattened into four entries each. Function key k reads
            ' slot 101 + k\4, parameter (k Mod 4)+1. For example, key index 6 (btnKINOU07) reads
            ' slot 102 PARA3. Only entries 0 to 38 are applied below.
            For i As Integer = 0 To 9
                BUFF(4 * i) = M_SYSF_TB(i + 101).PARA1
                BUFF(4 * i + 1) = M_SYSF_TB(i + 101).PARA2
                BUFF(4 * i + 2) = M_SYSF_TB(i + 101).PARA3
                BUFF(4 * i + 3) = M_SYSF_TB(i + 101).PARA4
            Next
            '機能キー設定
            For i As Integer = 0 To 38
                ' The values "0", "1" and empty all keep the designer colors; "0" and "1" are also
                ' blanked in BUFF.
                If BUFF(i) = "0" Then
                    BUFF(i) = ""
                ElseIf BUFF(i) = "1" Then
                    BUFF(i) = ""
                ElseIf BUFF(i) = "" Then
                    'SKIP
                Else
                    ' Any other value is split as "R,G,B,flag". For example, "255,128,0,0" gives a
                    ' back color of RGB(255,128,0) and white text; a flag other than "0" gives
                    ' black. A value with fewer than four parts or a non-number throws. The Catch
                    ' below then ends the routine, so lblTRINAM and lblTRIKIN are never filled.
                    Dim KINOU_SET() As String = BUFF(i).Split(","c)
                    ' RGB builds an OLE color value, which ColorTranslator.FromOle turns into a
                    ' Color.
                    btnKINOU(i).BackColor = ColorTranslator.FromOle(RGB(CInt(KINOU_SET(0)), CInt(KINOU_SET(1)), CInt(KINOU_SET(2))))
                    If KINOU_SET(3) = "0" Then
                        btnKINOU(i).ForeColor = Color.White
                    Else
                        btnKINOU(i).ForeColor = Color.Black
                    End If
                End If
            Next
            '商品区分名称
            ReDim lblTRINAM(3)
            lblTRINAM(0) = lblTRINAM1
            lblTRINAM(1) = lblTRINAM2
            lblTRINAM(2) = lblTRINAM3
            '商品区分金額
            ReDim lblTRIKIN(3)
            lblTRIKIN(0) = lblTRIKIN1
            lblTRIKIN(1) = lblTRIKIN2
            lblTRIKIN(2) = lblTRIKIN3

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "HAIRETSU_SETTEI", ex.Message)
        End Try
    End Sub

End Class
