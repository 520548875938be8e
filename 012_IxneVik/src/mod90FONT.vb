''' <summary>
''' Keeps shared pens and a default font code for printing, and builds a new Font on each call to F
''' from a point size, an optional font code and an optional bold flag. With no code passed, F maps
''' the module-level F_FONT; otherwise it maps the argument through its own slightly different
''' table. Bold applies when "B" is passed or when system setting M_SYSF_TB(72).PARA3 is "1".
''' </summary>
Module mod90FONT

    Public P1B As New System.Drawing.Pen(System.Drawing.Color.Black, 1)    '黒ペン(１ポイント）
    Public P1G As New System.Drawing.Pen(System.Drawing.Color.LightGray, 1)    '灰色ペン(１ポイント）
    Public P1D As New System.Drawing.Pen(System.Drawing.Color.Black, 1)  '灰色↓ペン(１ポイント）
    Public P2 As New System.Drawing.Pen(System.Drawing.Color.Black, 2)      '黒ペン(２ポイント）
    ''' <summary>
    ''' Holds either a short code that F maps to a family, or a family name used as is. Empty
    ''' selects MS Gothic.
    ''' </summary>
    Public F_FONT As String = ""      'フォント名称

    '########################################################################
    '９１１／共通印刷処理　　処理名：F
    '機能　　：引数にしたがってフォントオブジェクトを返す
    '返り値　：フォントオブジェクト
    '　パラメータ　１：ポイントサイズ
    '　パラメータ　２：フォント名称（省略可）
    '　パラメータ　３：太文字（'B'のとき、太文字）
    '########################################################################
    Public Function F(ByVal intPOINT As Integer, _
                      Optional ByVal strFONT As String = "", _
                      Optional ByVal stBOLD As String = "") As System.Drawing.Font
        Dim stFONT As String        'フォントファミリー名
        Dim fntPrint8 As System.Drawing.Font

        'フォントの決定
        If strFONT = "" Then
            Select Case F_FONT
                Case "PM"   'ＭＳ Ｐ明朝
                    stFONT = "ＭＳ Ｐ明朝"
                Case "M"   'ＭＳ 明朝
                    stFONT = "ＭＳ 明朝"
                Case "PG"   'ＭＳ Ｐゴシック
                    stFONT = "ＭＳ Ｐゴシック"
                Case "G", "" 'ＭＳ ゴシック
                    stFONT = "ＭＳ ゴシック"
                Case "C"   'デフォルト
                    ' "Control" is passed to the Font constructor literally as the family name.
                    stFONT = "Control"
                Case Else
                    ' Any unrecognised F_FONT value is taken directly as the family name.
                    stFONT = F_FONT
            End Select
        Else
            ' This table accepts "P" rather than "PG", and any unknown code falls back to MS
            ' Gothic instead of being passed through.
            Select Case strFONT
                Case "PM"    'ＭＳ Ｐ明朝
                    stFONT = "ＭＳ Ｐ明朝"
                Case "M"    'ＭＳ 明朝
                    stFONT = "ＭＳ 明朝"
                Case "P"    'ＭＳ Ｐゴシック
                    stFONT = "ＭＳ Ｐゴシック"
                Case "C"   'デフォルト
                    stFONT = "Control"
                Case Else    'ＭＳ ゴシック
                    stFONT = "ＭＳ ゴシック"
            End Select
        End If

        Select Case stBOLD
            Case "B"    '太文字
                fntPrint8 = New System.Drawing.Font(stFONT, intPOINT, _
                              System.Drawing.FontStyle.Bold)
            Case Else
                '太字指定（PARA3='1'）の場合は太文字で
                If M_SYSF_TB(72).PARA3 = "1" Then
                    fntPrint8 = New System.Drawing.Font(stFONT, intPOINT, _
                              System.Drawing.FontStyle.Bold)
                Else
                    fntPrint8 = New System.Drawing.Font(stFONT, intPOINT, _
                              System.Drawing.FontStyle.Regular)
                End If
        End Select
        Return fntPrint8
    End Function
End Module
