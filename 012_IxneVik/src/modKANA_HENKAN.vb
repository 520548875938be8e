'============================================================================
'
'                   ひらがな変換
'
'============================================================================
Option Strict Off
Option Explicit On
Module modKANA_HENKAN

    ''' <summary>
    ''' conv2 positions map to kanatbl rows 21 to 41, conv1 positions to rows 2 to 20, and conv0
    ''' positions to the five columns, so the order of each array must match the row order of
    ''' kanatbl.
    ''' </summary>
    Dim conv2() As String = {"by", "ch", "dy", "gy", "hy", "jy", "ky", "ly", "my", "nn", "ny", "py", "ry", "sh", "sy", "ts", "ty", "xy", "zy", "lt", "xt"}
    Dim conv1() As String = {"b", "d", "f", "g", "h", "j", "k", "l", "m", "n", "p", "r", "s", "t", "v", "w", "x", "y", "z"}
    Dim conv0() As String = {"a", "i", "u", "e", "o"}

    ''' <summary>
    ''' Row 0 is unused and row 1 holds the bare vowels; every other row gives the katakana for one
    ''' consonant or consonant pair followed by a, i, u, e or o, and the lt and xt rows give ッ only
    ''' for u.
    ''' </summary>
    Dim kanatbl(,) As String =
    {
                    {"", "", "", "", ""},
                        {"ア", "イ", "ウ", "エ", "オ"},
                         {"バ", "ビ", "ブ", "ベ", "ボ"},
                         {"ダ", "ヂ", "ヅ", "デ", "ド"},
                         {"ファ", "フィ", "フ", "フェ", "フォ"},
                         {"ガ", "ギ", "グ", "ゲ", "ゴ"},
                         {"ハ", "ヒ", "フ", "ヘ", "ホ"},
                         {"ジャ", "ジ", "ジュ", "ジェ", "ジョ"},
                         {"カ", "キ", "ク", "ケ", "コ"},
                         {"ァ", "ィ", "ゥ", "ェ", "ォ"},
                         {"マ", "ミ", "ム", "メ", "モ"},
                         {"ナ", "ニ", "ヌ", "ネ", "ノ"},
                         {"パ", "ピ", "プ", "ペ", "ポ"},
                         {"ラ", "リ", "ル", "レ", "ロ"},
                         {"サ", "シ", "ス", "セ", "ソ"},
                         {"タ", "チ", "ツ", "テ", "ト"},
                        {"ウ゛ァ", "ウ゛ィ", "ウ゛", "ウ゛ェ", "ウ゛ォ"},
                         {"ワ", "ヰ", "ウ", "ヱ", "ヲ"},
                         {"ァ", "ィ", "ゥ", "ェ", "ォ"},
                         {"ヤ", "イ", "ユ", "イェ", "ヨ"},
                         {"ザ", "ジ", "ズ", "ゼ", "ゾ"},
                         {"ビャ", "ビィ", "ビュ", "ビェ", "ビョ"},
                         {"チャ", "チ", "チュ", "チェ", "チョ"},
                         {"ヂャ", "ヂィ", "ヂュ", "ヂェ", "ヂョ"},
                         {"ギャ", "ギィ", "ギュ", "ギェ", "ギョ"},
                         {"ヒャ", "ヒィ", "ヒュ", "ヒェ", "ヒョ"},
                         {"ジャ", "ジ", "ジュ", "ジェ", "ジョ"},
                          {"キャ", "キィ", "キュ", "キェ", "キョ"},
                          {"ャ", "ィ", "ュ", "ェ", "ョ"},
                          {"ミャ", "ミィ", "ミュ", "ミェ", "ミョ"},
                         {"ンア", "ンイ", "ンウ", "ンエ", "ンオ"},
                          {"ニャ", "ニィ", "ニュ", "ニェ", "ニョ"},
                          {"ピャ", "ピィ", "ピュ", "ピェ", "ピョ"},
                           {"リャ", "リィ", "リュ", "リェ", "リョ"},
                           {"シャ", "シ", "シュ", "シェ", "ショ"},
                            {"シャ", "シィ", "シュ", "シェ", "ショ"},
                             {"ツァ", "ツィ", "ツ", "ツェ", "ツォ"},
                              {"チャ", "チィ", "チュ", "チェ", "チョ"},
                           {"ャ", "ィ", "ュ", "ェ", "ョ"},
                            {"ジャ", "ジィ", "ジュ", "ジェ", "ジョ"},
                  {"lta", "lti", "ッ", "lte", "lto"},
                  {"xta", "xti", "ッ", "xte", "xto"}
    }

    ''' <summary>
    ''' Converts romaji text by scanning left to right and, at each position, trying a vowel, then a
    ''' two-letter consonant, then a single consonant.
    ''' </summary>
    Public Function roma2kana(ByVal roma As String, Optional ByVal katakana As Boolean = True) As String
        Dim kana As String = ""
        Dim c0, c1, c2 As Integer
        Dim i As Integer    '原稿ポインタ
        Dim d As Integer    '穴ポインタ
        Dim r As Integer    '穴パターン


        ' Full-width and upper-case letters are narrowed and lowered first, so ＫＡ and KA convert
        ' the same way as ka.
        roma = StrConv(roma, VbStrConv.Narrow + VbStrConv.Lowercase)
        i = 1

        r = 1

        Do While i <= roma.Length()
            c0 = 0
            c1 = 0
            c2 = 0
            ' Characters other than a to z and the hyphen are copied unchanged.
            If Mid(roma, i, 1) Like "[a-z-]" Then
                '母音
                On Error Resume Next
                c0 = Array.IndexOf(conv0, Trim(Mid(roma, i, 1)))
                On Error GoTo 0
                If c0 >= 0 Then
                    r = 1
                    kana = kana & kanatbl(r, c0)
                    i = i + 1
                Else
                    ' 　子音２文字
                    On Error Resume Next
                    ' Two-letter consonants are tried before single ones, so shi becomes シ through
                    ' row 34 and kya becomes キャ through row 27.
                    c2 = Array.IndexOf(conv2, Mid(roma, i, 2))
                    On Error GoTo 0
                    If c2 >= 0 Then
                        r = 21 + c2
                        ' nn becomes ン on its own, with no vowel needed after it.
                        If Mid(roma, i, 2) = "nn" Then
                            kana = kana & "ン"
                            i = i + 2
                        Else
                            ' When no vowel follows the pair, only its first letter is copied, and
                            ' the second letter is tried again on the next pass.
                            c0 = Array.IndexOf(conv0, Trim(Mid(roma, i + 2, 1)))
                            If c0 >= 0 Then
                                kana = kana & kanatbl(r, c0)
                                i = i + 3
                            Else
                                kana = kana & Mid(roma, i, 1)
                                i = i + 1
                            End If
                        End If
                    Else
                        ' 　子音１文字
                        On Error Resume Next
                        c1 = Array.IndexOf(conv1, Trim(Mid(roma, i, 1)))
                        On Error GoTo 0
                        If c1 >= 0 Then
                            r = 2 + c1
                            ' Mid past the end returns an empty string, which matches no vowel, so
                            ' a trailing consonant is copied as a letter.
                            c0 = Array.IndexOf(conv0, Trim(Mid(roma, i + 1, 1)))
                            If c0 >= 0 Then
                                kana = kana & kanatbl(r, c0)
                                i = i + 2
                            Else
                                If i < roma.Length Then
                                    ' A doubled consonant becomes ッ and its second letter starts
                                    ' the next syllable, so kka gives ッカ; a lone n before a
                                    ' different consonant stays the letter n.
                                    If Mid(roma, i + 1, 1) = Mid(roma, i, 1) Then
                                        kana = kana & "ッ"
                                    Else
                                        kana = kana & Mid(roma, i, 1)
                                    End If
                                Else
                                    kana = kana & Mid(roma, i, 1)
                                End If
                                i = i + 1
                            End If
                        Else
                            kana = kana & Mid(roma, i, 1)
                            i = i + 1
                        End If
                    End If
                End If
            Else
                kana = kana & Mid(roma, i, 1)
                i = i + 1
            End If
        Loop
        ' The final narrowing turns the katakana into half-width forms, so the returned text is
        ' half-width.
        kana = StrConv(kana, VbStrConv.Narrow)

        Return kana
    End Function

End Module
