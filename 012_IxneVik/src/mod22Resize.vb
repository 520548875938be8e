' Scales a Windows Forms screen and the controls inside it, either from a design size to the
' primary screen's working area or to a configured size. setResizeMode must run first. It stores
' the position mode, the resize mode and the X, Y and font ratios in module fields, which
' resizeForm and doResize then read. resizeForm walks the form's control tree through the
' recursive doResize, sizes the form itself, clamps it to the working area and places it, then
' marks it in Tag so a second call does nothing. Gamen_Resize chains both steps from the
' M_SYSF_TB(7) settings, and resizePanel reuses doResize with ratios computed locally from a
' panel's current and target size.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Module mod22Resize
    '**********************************************************************************
    'モジュール名       : 画面リサイズモジュール
    '
    '機能               : 画面のリサイズを行うモジュール
    '                   :
    '                   :
    '条件               :
    '                   :
    '                   :
    '備考               :
    '**********************************************************************************

    Private pFormTop As Integer     'フォームのTop(テスト用)
    ''' <summary>
    ''' pFormTop and this value are copied from setResizeMode's iSetTop and iSetLeft, and they are
    ''' applied only when the location mode is SET and no parent form is given.
    ''' </summary>
    Private pFormLeft As Integer    'フォームのLeft(テスト用)
    ''' <summary>
    ''' Only the SET resize mode writes pFormWidth and pFormHeight; resizeForm then centres a
    ''' parentless form within this size instead of within the screen working area.
    ''' </summary>
    Private pFormWidth As Integer     'フォームのWidth
    Private pFormHeight As Integer    'フォームのheight
    ''' <summary>
    ''' The three ratios start at 1 and keep their last values between calls, so an unrecognised
    ''' resize mode leaves whatever the previous setResizeMode call produced.
    ''' </summary>
    Private pRatioX As Single = 1   '現在の解像度、元の解像度の比率
    Private pRatioY As Single = 1   '　　　　〃　　〃
    Private pRatioFont As Single = 1 '　　　　〃　　〃
    Private pLocationMode As String = "LEFT"    '位置設定Mode
    ''' <summary>
    ''' setResizeMode and resizeForm match on the exact trimmed text, so only the upper-case words
    ''' NONE, AUTO1, AUTO2 and SET select a case.
    ''' </summary>
    Public pResizeMode As String = "NONE" 'リサイズMODE(none:設定しない,auto1:元の比率の最小側でリサイズ auto2:元の比率を保つ事)


    '-------------------------------------------------------
    '画面リサイズ　初期処理
    '
    '-------------------------------------------------------
    Public Sub Gamen_Resize(ByVal iFrm As Form)

        ' Nothing is resized when SYS_BAI_RITSU equals 1; otherwise ratios are set against a 1366
        ' by 768 design size, with PARA3 as the target width and PARA4 as the target height for
        ' the SET mode.
        If SYS_BAI_RITSU <> 1 Then
            '解像度 1366X768

            '' ''M_SYSF_TBを追加、DBサーバー、APサーバーを作る（M_SYSFテーブルにそれぞれのOSごとの解像度の大きさ設定する）
            Call setResizeMode(M_SYSF_TB(7).PARA1, M_SYSF_TB(7).PARA2, 768, 1366, 0, 0, M_SYSF_TB(7).PARA4, M_SYSF_TB(7).PARA3)

            '高さ、幅の調整
            If M_SYSF_TB(7).PARA3 = "1024" Then
                ' For PARA3 "1024" the form is first set to the design size times SYS_BAI_RITSU,
                ' and resizeForm then computes the final size from 768 and 1366 times the stored
                ' ratios, because these base values are passed in.
                Dim orgHeight As Integer = 768
                Dim orgWidth As Integer = 1366
                iFrm.Height = orgHeight * SYS_BAI_RITSU
                iFrm.Width = orgWidth * SYS_BAI_RITSU
                resizeForm(Nothing, iFrm, orgHeight, orgWidth)
            ElseIf M_SYSF_TB(7).PARA3 = "1280" Then
                ' For PARA3 "1280" the form starts at 1280 by 720, and resizeForm again computes
                ' its final size from the 768 by 1366 base.
                iFrm.Height = 720
                iFrm.Width = 1280
                resizeForm(Nothing, iFrm, 768, 1366)
            Else
                ' Any other PARA3 keeps the form's current size as the base, so the final size is
                ' that pre-scaling size times the stored ratios.
                Dim curHeight As Integer = iFrm.Height
                Dim curWidth As Integer = iFrm.Width
                iFrm.Height = curHeight * SYS_BAI_RITSU
                iFrm.Width = curWidth * SYS_BAI_RITSU
                resizeForm(Nothing, iFrm, curHeight, curWidth) 'HEIGHT/WIDTH

            End If

        End If

    End Sub

    '以前のリサイズ処理
    '-------------------------------------------------------
    ' リサイズ条件設定
    '
    '   画面のフォームロード時に以下の値を設定
    '       iLocationMode   Form位置制御モード(LEFT=上詰め,CENTER=中央)
    '       iResizeMode     リサイズモード(NONE=ﾘｻｲｽﾞ無し,AUTO1=高さと幅の小さい方で,AUTO2=高さ優先）
    '       iOrgHeight      元画面の高さ
    '       iOrgWidth       元画面の幅
    '       iSetTop         TOPとして設定したい値　　　<--LEFT設定時のみ適用
    '       iSetLeft        LEFTとして設定したい値　　 <-|
    '-------------------------------------------------------
    Public Sub setResizeMode(ByVal iLocationMode As String, ByVal iResizeMode As String,
                                ByVal iOrgHeight As Integer, ByVal iOrgWidth As Integer,
                                ByVal iSetTop As Integer, ByVal iSetLeft As Integer, ByVal iSetHeight As Integer, ByVal iSetWidth As Integer)

        Try
            Dim scnRect As System.Drawing.Rectangle

            'スクリーン(表示領域)の取得
            scnRect = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea 'タスクバーを除いた表示領域

            '画面表示設定値
            Select Case Trim(iLocationMode)
                ' Unknown location modes fall back to LEFT, so pLocationMode always holds one of
                ' the three values that resizeForm handles.
                Case "CENTER", "LEFT", "SET" '指定値であれば通常
                    pLocationMode = Trim(iLocationMode)
                Case Else
                    pLocationMode = "LEFT"  'それ以外の時上詰め
            End Select
            pFormTop = iSetTop
            pFormLeft = iSetLeft

            'リサイズ
            pResizeMode = Trim(iResizeMode)
            Select Case Trim(iResizeMode)
                ' With NONE every ratio is 1, so doResize leaves sizes, positions and fonts
                ' unchanged.
                Case "NONE"  'リサイズ無し
                    pRatioX = 1 ' この値を全てのコントロールに掛け算してサイズ設定する
                    pRatioY = 1
                    pRatioFont = 1 'フォントサイズはコントロール毎に1とする
                Case "AUTO1"    'リサイズ有り、高さと幅の小さい方で
                    ' Example: a 1920 by 1040 working area over the 1366 by 768 design gives
                    ' ratioX about 1.4056 and ratioY about 1.3542; width and height are stretched
                    ' separately and the font follows the smaller ratio, 1.3542.
                    pRatioX = scnRect.Width / iOrgWidth
                    pRatioY = scnRect.Height / iOrgHeight
                    If pRatioX > pRatioY Then
                        pRatioFont = pRatioY
                    Else
                        pRatioFont = pRatioX
                    End If
                Case "AUTO2"    'リサイズ有り、比率保持
                    pRatioX = scnRect.Width / iOrgWidth
                    pRatioY = scnRect.Height / iOrgHeight
                    ' AUTO2 uses the smaller ratio on both axes, so with the same numbers ratioX,
                    ' ratioY and the font all become about 1.3542 and the layout keeps its
                    ' proportions.
                    If pRatioX > pRatioY Then
                        pRatioX = pRatioY
                        pRatioFont = pRatioY
                    Else
                        pRatioY = pRatioX
                        pRatioFont = pRatioX
                    End If
                Case "SET" 'リサイズ有り、比率保持
                    ' SET first clips the requested size to the working area, so a request larger
                    ' than the screen is treated as the screen size.
                    If scnRect.Height < iSetHeight Then
                        iSetHeight = scnRect.Height
                    End If
                    If scnRect.Width < iSetWidth Then
                        iSetWidth = scnRect.Width
                    End If
                    ' Example: a 1024 by 600 request over 1366 by 768 gives ratioX about 0.7496,
                    ' ratioY 0.78125 and a font ratio of 0.7496.
                    pRatioX = iSetWidth / iOrgWidth
                    pRatioY = iSetHeight / iOrgHeight
                    If pRatioX > pRatioY Then
                        pRatioFont = pRatioY

                    Else
                        pRatioFont = pRatioX
                    End If
                    ' The clipped size is kept for resizeForm, which centres the form inside it
                    ' instead of inside the working area.
                    pFormWidth = iSetWidth
                    pFormHeight = iSetHeight


            End Select
        Catch ex As Exception
            ' After an error the ratios keep whatever had been assigned before the failure.
            Call ERROR_MESSAGE("", "setResizeMode", ex.Message)
        End Try
    End Sub
    '-------------------------------------------------------
    ' Formのリサイズ
    '
    '   画面のフォームロード時に実行
    '       Me  ロードフォーム
    '      (iFormHeight)     iFormWidth : フォーム処理時、FORMクラス定義HEIGHTを設定する必要なし
    '                                     フォーム処理以外（MDIフォーム等）は 設定が必要
    '-------------------------------------------------------
    Public Sub resizeForm(ByVal iParentForm As Form, ByVal iFrm As Form, Optional ByVal iFormHeight As Integer = 0, Optional ByVal iFormWidth As Integer = 0)

        Try
            ' The Tag marker set at the end stops a second call from scaling an already scaled
            ' form again; it is set only when the whole routine completes.
            If iFrm.Tag = "済" Then Exit Sub 'すでにリサイズ済み

            ' Turning off automatic scaling keeps Windows Forms from applying its own font or DPI
            ' scaling on top of these ratios.
            iFrm.AutoScaleMode = AutoScaleMode.None


            ' Passing True leaves the form's own position and size to this routine, while doResize
            ' recursively moves, sizes and refonts the child controls.
            Call doResize(True, iFrm, pRatioX, pRatioY, pRatioFont)  'コントロールのリサイズ

            '全体のリサイズ
            Try
            ' With a base size given, the result does not depend on the form's current size: 768
            ' times 1.3542 truncates to 1040. With 0, the current height is scaled instead.
            If iFormHeight <> 0 Then
                iFrm.Height = Fix(iFormHeight * pRatioY)
            Else
                iFrm.Height = Fix(iFrm.Height * pRatioY)
            End If
            If iFormWidth <> 0 Then
                iFrm.Width = Fix(iFormWidth * pRatioX)
            Else
                iFrm.Width = Fix(iFrm.Width * pRatioX)
            End If
            Catch ex As Exception
                Call ERROR_MESSAGE("", "resizeForm フォームのHeight/Width設定", ex.Message)
            End Try

            'スクリーン(表示領域)の取得　リサイズ後
            Dim scnRect As System.Drawing.Rectangle
            ' The working area is read again so that the scaled form never exceeds it in width or
            ' height.
            scnRect = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea 'タスクバーを除いた表示領域

            '   フォームの幅と高さが 表示領域を超えている場合、表示領域の大きさに変更する
            If iFrm.Width > scnRect.Width Then
                iFrm.Width = scnRect.Width
            End If
            If iFrm.Height > scnRect.Height Then
                iFrm.Height = scnRect.Height
            End If

            '画面表示設定値
            iFrm.StartPosition = FormStartPosition.Manual  'FormのStartPosition=Manualを設定しておく必要あり
            ' StartPosition must be Manual, as set just above, or the Left and Top values below
            ' would be replaced when the form is shown.
            If iParentForm Is Nothing Then
                ' In SET mode the centring area becomes the configured size rather than the
                ' screen, so LEFT and CENTER centre within pFormWidth by pFormHeight.
                If pResizeMode = "SET" Then
                    scnRect.Width = pFormWidth
                    scnRect.Height = pFormHeight
                End If
                '単独起動は真ん中に配置
                Select Case pLocationMode
                    Case "LEFT"
                        iFrm.Left = 0
                        ' LEFT pins the form to the left edge and centres it vertically: a
                        ' 900-high form in a 1040-high area gets Top 70.
                        iFrm.Top = (scnRect.Height - iFrm.Height) / 2
                    Case "CENTER"
                        iFrm.Left = (scnRect.Width - iFrm.Width) / 2
                        iFrm.Top = (scnRect.Height - iFrm.Height) / 2
                    Case "SET"
                        iFrm.Left = pFormLeft
                        iFrm.Top = pFormTop
                End Select
            Else
                '多重起動は親画面の真ん中に配置
                iFrm.Left = iParentForm.Left + (iParentForm.Width - iFrm.Width) / 2
                ' The form is centred over its parent and then held at zero or more on each axis;
                ' the right and bottom edges are not clamped.
                If iFrm.Left < 0 Then iFrm.Left = 0

                iFrm.Top = iParentForm.Top + (iParentForm.Height - iFrm.Height) / 2
                If iFrm.Top < 0 Then iFrm.Top = 0

            End If

            iFrm.Tag = "済"

        Catch ex As Exception
            Call ERROR_MESSAGE("", "resizeForm", ex.Message)

        End Try
    End Sub
    '-------------------------------------------------------
    ' パネルのリサイズ
    '
    '   表示リスト機能処理時、画面に配置するパネルのサイズ変更
    '   新しい高さと幅を設定するのではなく、すでにある高さと幅を
    '   設定する高さと幅に合わせる
    '   パネル内の各コントロールも変更する
    '
    '-------------------------------------------------------
    Public Sub resizePanel(ByVal iPanel As Panel, ByVal iNewHeight As Integer, ByVal iNewWidth As Integer)
        Try
            Dim ratioX As Single    '比率
            Dim ratioY As Single
            Dim ratioFont As Single

            ' Ratios compare the requested size with the panel's current size: a 400 by 300 panel
            ' asked to be 200 by 180 gives ratioX 0.5, ratioY 0.6 and a font ratio of 0.5, the
            ' smaller one.
            ratioX = iNewWidth / iPanel.Width
            ratioY = iNewHeight / iPanel.Height

            If ratioX > ratioY Then
                ratioFont = ratioY
            Else
                ratioFont = ratioX
            End If

            ' Passing True keeps the panel's Top and Left, while its Height and Width are still
            ' scaled, here to exactly 180 and 200.
            Call doResize(True, iPanel, ratioX, ratioY, ratioFont)
        Catch ex As Exception
            Call ERROR_MESSAGE("", "resizePanel", ex.Message)
        End Try

    End Sub
    '-------------------------------------------------------
    ' Form配下のリサイズ処理
    '
    '   画面のフォームロード時に実行
    '-------------------------------------------------------
    Private Sub doResize(ByVal iTopLevel As Boolean, ByVal iControl As Control, ByVal iRatioX As Single, ByVal iRatioY As Single, ByVal iRatioFont As Single)

        Try
            ' Only child controls are moved. Top is truncated, so 101 times 0.75 becomes 75.
            If iTopLevel = False Then   '最上位フォーム以外
                Try

                    iControl.Top = Fix(iControl.Top * iRatioY)  'Top座標変更
                    ' Labels two pixels wide or less round Left up instead, so 101 times 0.75
                    ' gives 76 rather than 75.
                    If TypeOf iControl Is Label And iControl.Width <= 2 Then
                        iControl.Left = CInt(Math.Ceiling(iControl.Left * iRatioX)) 'Left座標変更(PANEL 区切り用LABEL　特殊処理）
                    Else
                        iControl.Left = Fix(iControl.Left * iRatioX) 'Left座標変更
                    End If
                Catch ex As Exception
                    Call ERROR_MESSAGE("", "doResize Top/Left設定", ex.Message)
                End Try
            Else


            End If
            ' StretchImage makes the picture follow the control's new size.
            If TypeOf iControl Is PictureBox Then 'PictureBox.sizemodeがAuto以外の場合ここでエラー
                Try
                    CType(iControl, PictureBox).SizeMode = PictureBoxSizeMode.StretchImage
                Catch ex As Exception
                    Call ERROR_MESSAGE("", "doResize PictureBox.SizeMode設定", ex.Message)
                End Try

            End If

            ' A Form is never sized here; resizeForm sizes the top-level form itself.
            If Not TypeOf iControl Is Form Then
                Dim sootai As Integer

                ' The minimum is cleared first so the strip can shrink below its old minimum;
                ' after its items are scaled, the minimum is set again to the new size.
                If TypeOf iControl Is StatusStrip Then 'StatusStrip処理場合は、最小サイズ設定を無効にする
                    Try
                        iControl.MinimumSize = New Size(0, 0)
                    Catch ex As Exception
                        Call ERROR_MESSAGE("", "doResize StatusStrip.MinimumSize設定解除", ex.Message)
                    End Try
                End If

                Try
                    ' Sizes round up, so 25 times 0.75 gives 19, and a label two pixels or less in
                    ' a dimension keeps that dimension unchanged.
                    If TypeOf iControl Is Label And iControl.Height <= 2 Then
                        ' 'PANEL 区切り用LABEL　特殊処理  ceiling(引数以上の最小の整数値を返す
                    Else
                        iControl.Height = CInt(Math.Ceiling(iControl.Height * iRatioY))   'Height変更
                    End If
                    If TypeOf iControl Is Label And iControl.Width <= 2 Then
                        ' 'PANEL 区切り用LABEL　特殊処理
                    Else
                        iControl.Width = CInt(Math.Ceiling(iControl.Width * iRatioX))    'Width変更
                    End If
                Catch ex As Exception
                    Call ERROR_MESSAGE("", "doResize Height/Width設定", ex.Message)
                End Try
                ' Every column width is scaled by ratioX, with the same rounding up.
                If TypeOf iControl Is ListView Then  'リストビューの場合はリストの幅も変更する(リストの個数の1つ少ない分ループ)
                    Try
                        For sootai = 0 To CType(iControl, ListView).Columns.Count - 1
                            CType(iControl, ListView).Columns(sootai).Width =
                                CInt(Math.Ceiling(CType(iControl, ListView).Columns(sootai).Width * iRatioX))
                        Next
                    Catch ex As Exception
                        Call ERROR_MESSAGE("", "doResize ListView.Columns.Width設定", ex.Message)
                    End Try
                End If

                ' Panels keep their font, since the Form case is already excluded above; each
                ' child gets its own font scaled when the recursion reaches it.
                If Not (TypeOf iControl Is Form Or TypeOf iControl Is Panel) Then
                    '   FORM、PANEL以外のFONTサイズ変更（FORM,PANELは、0にすると下位コントロールが変更する）
                    'ﾌｫﾝﾄｻｲｽﾞ　小数点i桁目を切り捨て（少しの差だけど）
                    If iRatioFont < 1 Then

                        Try
                            ' Shrinking keeps one decimal by truncation: a 9 point font at 0.7496
                            ' gives 67.464, which truncates to 67 and so to 6.7 points.
                            Dim fs As Single = Math.Truncate(iControl.Font.Size * 10 * iRatioFont) / 10
                            Dim myFont As New Font _
                           (iControl.Font.FontFamily, fs, iControl.Font.Style)
                            iControl.Font = myFont
                        Catch ex As Exception
                            ' A result of 0 points makes the Font constructor throw; the error is
                            ' reported here and the old font stays.
                            Call ERROR_MESSAGE("", "doResize Fontサイズ設定", ex.Message)
                        End Try


                    ElseIf iRatioFont <> 1 Then
                        Try
                            ' Growing truncates to a whole point: 9 times 1.3542 gives 12.19 and
                            ' so 12 points. A ratio of exactly 1 leaves the font untouched.
                            Dim fs As Single = Math.Truncate(iControl.Font.Size * iRatioFont)
                            Dim myFont As New Font _
                           (iControl.Font.FontFamily, fs, iControl.Font.Style)
                            iControl.Font = myFont
                        Catch ex As Exception
                            Call ERROR_MESSAGE("", "doResize Fontサイズ設定", ex.Message)
                        End Try


                    End If
                End If
            End If

            '配下のコントロールのリサイズ
            If TypeOf iControl Is StatusStrip Then
                ' StatusStrip items are ToolStripItems, not Controls, so only their Width and font
                ' are scaled, with the same rounding, and the strip's Controls collection is not
                ' walked.
                For Each s_ As ToolStripItem In CType(iControl, StatusStrip).Items
                    Try
                        s_.Width = CInt(Math.Ceiling(s_.Width * iRatioX)) 'サイズ変更
                    Catch ex As Exception
                        Call ERROR_MESSAGE("", "doResize ToolStripItem Height/Width設定", ex.Message)
                    End Try

                    If iRatioFont < 1 Then
                        Try
                            Dim fs As Single = Math.Truncate(s_.Font.Size * 10 * iRatioFont) / 10
                            Dim myFont As New Font _
                           (s_.Font.FontFamily, fs, s_.Font.Style)
                            s_.Font = myFont

                        Catch ex As Exception
                            Call ERROR_MESSAGE("", "doResize ToolStripItem Fontサイズ設定", ex.Message)
                        End Try


                    ElseIf iRatioFont <> 1 Then
                        Try
                            Dim fs As Single = Math.Truncate(s_.Font.Size * iRatioFont)
                            Dim myFont As New Font _
                           (s_.Font.FontFamily, fs, s_.Font.Style)
                            s_.Font = myFont
                        Catch ex As Exception
                            Call ERROR_MESSAGE("", "doResize ToolStripItem Fontサイズ設定", ex.Message)
                        End Try
                    End If
                Next

                'StatusStrip変更後の大きさをコントロールの最小幅として設定する
                Try
                    iControl.MinimumSize = New Size(iControl.Width, iControl.Height)
                Catch ex As Exception
                    Call ERROR_MESSAGE("", "doResize StatusStrip.MinimumSize設定", ex.Message)
                End Try


            Else
                '配下のコントリールに対し処理
                For Each c_ As Control In iControl.Controls
                    ' Every other control recurses into its children with iTopLevel False, so
                    ' nested containers are moved and scaled at each level with the same ratios.
                    Call doResize(False, c_, iRatioX, iRatioY, iRatioFont)
                Next
            End If

        Catch ex As Exception
            ' An error caught here ends the walk of this control's remaining children only; the
            ' caller never sees it, so its loop goes on to the siblings.
            Call ERROR_MESSAGE("", "doResize", ex.Message)
        End Try
    End Sub

End Module
