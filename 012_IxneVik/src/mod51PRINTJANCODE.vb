''' <summary>
''' Draws JAN barcodes line by line onto a print page. JAN_BARCODE_SETUP fills the shared PREFIX and
''' DATACR tables, which every drawing routine reads, so it must run first. JAN_BARCODE_SAKUSEI
''' picks a drawing routine from the code's length and leading characters. Each drawing routine
''' draws a start guard, the left digits, a center guard, the right digits and a stop guard, moving
''' a single X cursor on by W after every vertical line. It then prints the digits as text under the
''' bars.
''' </summary>
Module mod51PRINTJANCODE

    ''' <summary>
    ''' Indexed by the first digit of a code. Each six-letter string gives, letter by letter,
    ''' whether a left-half digit is drawn from the O row (DATACR row 0) or the E row (DATACR row
    ''' 1).
    ''' </summary>
    Public PREFIX(9) As String               '１位　PREFIX（０～９）１～６パリティ
    '0:OOOOOO 1:OOEOEE 2:OOEEOE 3:OOEEEO
    '4:OEOOEE 5:OEEOOE 6:OEEEOO 7:OEOEOE
    '8:OEOEEO 9:OEEOEO
    Public DATACR(2, 9) As String            '１～12位生成デ-タ

    ''' <summary>
    ''' Must run before any barcode is drawn, because every drawing routine reads PREFIX and DATACR.
    ''' It only assigns fixed strings, so calling it again just rewrites the same values.
    ''' </summary>
    Public Sub JAN_BARCODE_SETUP()

        PREFIX(0) = "OOOOOO"
        PREFIX(1) = "OOEOEE"
        PREFIX(2) = "OOEEOE"
        PREFIX(3) = "OOEEEO"
        PREFIX(4) = "OEOOEE"
        PREFIX(5) = "OEEOOE"
        PREFIX(6) = "OEEEOO"
        PREFIX(7) = "OEOEOE"
        PREFIX(8) = "OEOEEO"
        PREFIX(9) = "OEEOEO"

        '"O"を"0"に置き換えた
        DATACR(0, 0) = "0001101" '０／０of[O]
        DATACR(0, 1) = "0011001" '１／１of[O]
        DATACR(0, 2) = "0010011" '２／２of[O]
        DATACR(0, 3) = "0111101" '３／３of[O]
        DATACR(0, 4) = "0100011" '４／４of[O]
        DATACR(0, 5) = "0110001" '５／５of[O]
        DATACR(0, 6) = "0101111" '６／６of[O]
        DATACR(0, 7) = "0111011" '７／７of[O]
        DATACR(0, 8) = "0110111" '８／８of[O]
        DATACR(0, 9) = "0001011" '９／９of[O]

        DATACR(1, 0) = "0100111" '０／０of[E]
        DATACR(1, 1) = "0110011" '１／１of[E]
        DATACR(1, 2) = "0011011" '２／２of[E]
        DATACR(1, 3) = "0100001" '３／３of[E]
        DATACR(1, 4) = "0011101" '４／４of[E]
        DATACR(1, 5) = "0111001" '５／５of[E]
        DATACR(1, 6) = "0000101" '６／６of[E]
        DATACR(1, 7) = "0010001" '７／７of[E]
        DATACR(1, 8) = "0001001" '８／８of[E]
        DATACR(1, 9) = "0010111" '９／９of[E]

        DATACR(2, 0) = "1110010" '０／０of[R]
        DATACR(2, 1) = "1100110" '１／１of[R]
        DATACR(2, 2) = "1101100" '２／２of[R]
        DATACR(2, 3) = "1000010" '３／３of[R]
        DATACR(2, 4) = "1011100" '４／４of[R]
        DATACR(2, 5) = "1001110" '５／５of[R]
        DATACR(2, 6) = "1010000" '６／６of[R]
        DATACR(2, 7) = "1000100" '７／７of[R]
        DATACR(2, 8) = "1001000" '８／８of[R]
        DATACR(2, 9) = "1110100" '９／９of[R]

    End Sub

    ''' <summary>
    ''' A 13-character code whose first five characters are "00000" is drawn as an 8-digit code from
    ''' its last eight characters; any other 13-character code is drawn as a 13-digit code. For
    ''' example, "0000049123456" sends "49123456" to JAN8_BARCODE_SAKUSEI. Only 13-character codes
    ''' lead to any drawing here.
    ''' </summary>
    Public Sub JAN_BARCODE_SAKUSEI(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal strJANCODE As String, ByVal X As Integer, ByVal Y As Integer, ByVal H As Integer, Optional ByVal W As Integer = 1)
        Dim flg, flg2 As Boolean
        If strJANCODE.Length = 13 Then
            flg = Mid$(strJANCODE, 1, 5) = "00000"
            If flg = True Then
                'ＪＡＮ，８桁減コ－ド
                JAN8_BARCODE_SAKUSEI(e, Mid$(strJANCODE, 6), X, Y, H, W)
            Else
                'ＪＡＮ１３コ－ド（N&N)または，出版ISBNコ－ド
                JAN13_BARCODE_SAKUSEI(e, strJANCODE, X, Y, H, W)
            End If
        ElseIf strJANCODE.Length = 16 Then
            flg = Mid$(strJANCODE, 1, 3) = "010"
            flg2 = Mid$(strJANCODE, 1, 3) = "011"
            'FNCコ－ド， YTYYYYYZZZZZZZ
            If flg = True Or flg2 = True Then
                'ＧＳ１，１４桁コ－ド
            End If
        End If
    End Sub


    ''' <summary>
    ''' The first digit is not drawn as bars of its own; it only selects the O/E pattern for
    ''' positions 2 to 7, and positions 8 to 13 use the right-half row. With W = 1 the symbol spans
    ''' 3 + 6×7 + 5 + 6×7 + 3 = 95 units to the right of X.
    ''' </summary>
    Public Sub JAN13_BARCODE_SAKUSEI(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal strJANCODE As String, ByVal X As Integer, ByVal Y As Integer, ByVal H As Integer, Optional ByVal W As Integer = 1)
        ' Any exception, such as a non-digit character, ends drawing and is passed to the caller.
        ' Lines already drawn stay on the page.
        Try
            Dim Spen As System.Drawing.Pen            'スペース＝白色
            Dim Bpen As System.Drawing.Pen            'バ－　  ＝黒色
            Dim V1(), V2() As String                  '桁位置，桁コ－ド
            Dim P1, P2, P3, P4 As String              'パリティ１、２／ＪＡＮｺｰﾄﾞ全体、各桁＞＞編集中コード
            Dim Xp, Wd, Hd, Ht As Short               'Ｘの座標、バーの幅、バーの高さ、バーテキスト、背高
            Dim i, Keta, Parity, SS As Short          '桁数、ｺｰﾄﾞ長、パリティ、各桁の値
            Dim k As Integer                          'ｶｳﾝﾀ
            Dim DataPar, P5 As String                 'パリティ格納、
            '黒位置算出
            Bpen = New System.Drawing.Pen(System.Drawing.Color.Black, 1.1)       'ペンに色名を指定
            Spen = New System.Drawing.Pen(System.Drawing.Color.White, 1)         'ペンに色名を指定

            ' The first character is converted to a number and used as the PREFIX index. A
            ' non-digit makes this conversion throw before any line is drawn.
            Parity = Mid(strJANCODE, 1, 1)          '１桁目／７パリティ
            Xp = X                           '印刷パルス位置    
            P2 = PREFIX(Parity)           '２桁目／６パリティ 
            P3 = ""
            P1 = ""
            ' Guard lines (start, center and stop) run from Y to Y+H+6, so they are 6 units taller
            ' than digit lines, which run from Y to Y+H. The text is printed in that band starting
            ' at Y+H.
            Ht = H + 6
            Dim fo As System.Drawing.Font = New System.Drawing.Font("ＭＳゴシック", 6, System.Drawing.FontStyle.Bold)

            ' All coordinates and widths below are taken in Display units of the page's Graphics.
            e.Graphics.PageUnit = Drawing.GraphicsUnit.Display
            'スタートコードライン
            e.Graphics.DrawLine(Bpen, Xp, Y, Xp, Y + Ht)                 '1本目／黒バー
            Xp = Xp + W
            e.Graphics.DrawLine(Spen, Xp, Y, Xp, Y + Ht)                 '2本目／白バー
            Xp = Xp + W
            e.Graphics.DrawLine(Bpen, Xp, Y, Xp, Y + Ht)                 '3本目／黒バー
            Xp = Xp + W

            'ＪＡＮコード数
            Keta = Len(strJANCODE)        '２～１３位（ＪＡＮコード数）
            ' Position 1 is skipped because its value is carried only by the O/E choice made for
            ' positions 2 to 7.
            For i = 2 To Keta

                SS = Mid$(strJANCODE, i, 1)     'SS= i Keta value
                If i < 8 Then
                    ' Position i takes letter i-1 of the prefix pattern. For example, a first
                    ' digit of 4 gives "OEOOEE", so position 3 reads "E" and is drawn from row 1.
                    P3 = Mid$(P2, i - 1, 1)     '２～７位（ＪＡＮコード数）
                    If P3 = "O" Then
                        P1 = DATACR(0, SS)  '左右　００００００／≪０Ｏ・・５Ｏ
                    Else
                        P1 = DATACR(1, SS)
                    End If
                End If
                ' Positions 8 and above all use the right-half row, with no parity choice.
                If i >= 8 Then    '設定コード
                    P1 = DATACR(2, SS)                  '８～１３位（ＪＡＮコード数）
                End If
                'コード桁数
                For k = 1 To 7
                    P5 = Mid(P1, k, 1)         'バーコード７桁展開

                    If P5 = "0" Then
                        e.Graphics.DrawLine(Spen, Xp, Y, Xp, Y + H)           'spen=白色バー
                        Xp = Xp + W                                           'パルス進行
                    Else
                        e.Graphics.DrawLine(Bpen, Xp, Y, Xp, Y + H)           'Bpen=黒色バー
                        Xp = Xp + W                                           'パルス進行
                    End If
                Next

                ' After position 7 the five-line center guard (white, black, white, black, white)
                ' is drawn at guard height, separating the left half from the right half.
                If i = 7 Then
                    'センターコードライン
                    e.Graphics.DrawLine(Spen, Xp, Y, Xp, Y + Ht)     ' 1本目／0001010/メタシフト
                    Xp = Xp + W                                     'パルス進行
                    e.Graphics.DrawLine(Bpen, Xp, Y, Xp, Y + Ht)     ' 2本目／0100000/メタシフト
                    Xp = Xp + W
                    e.Graphics.DrawLine(Spen, Xp, Y, Xp, Y + Ht)     ' 3本目／0010000/メタシフト
                    Xp = Xp + W
                    e.Graphics.DrawLine(Bpen, Xp, Y, Xp, Y + Ht)     ' 4本目／0010100/メタシフト
                    Xp = Xp + W
                    e.Graphics.DrawLine(Spen, Xp, Y, Xp, Y + Ht)     ' 5本目／0000100/メタシフト
                    Xp = Xp + W
                End If
            Next i

            'ストップコードライン
            e.Graphics.DrawLine(Bpen, Xp, Y, Xp, Y + Ht)                 ' 1本目／黒色
            Xp = Xp + W
            e.Graphics.DrawLine(Spen, Xp, Y, Xp, Y + Ht)                 '2本目／白色
            Xp = Xp + W
            e.Graphics.DrawLine(Bpen, Xp, Y, Xp, Y + Ht)                 '3本目／黒色
            Xp = Xp + W
            'ついか/ 2021/06/04
            e.Graphics.DrawString(Mid(strJANCODE, 1, 1), F(6), Brushes.Black, X + 3, Y + H)
            e.Graphics.DrawString(Mid(strJANCODE, 2, 6), F(6), Brushes.Black, X + 12, Y + H)
            e.Graphics.DrawString(Mid(strJANCODE, 8), F(6), Brushes.Black, X + 53, Y + H)
            Bpen.Dispose()
            Spen.Dispose()
            fo.Dispose()
        Catch ex As Exception
            Throw
        End Try
    End Sub




    ''' <summary>
    ''' Positions 1 to 4 form the left half and positions 5 to 8 the right half, so with W = 1 the
    ''' symbol spans 3 + 4×7 + 5 + 4×7 + 3 = 67 units.
    ''' </summary>
    Public Sub JAN8_BARCODE_SAKUSEI(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal strJANCODE As String, ByVal X As Integer, ByVal Y As Integer, ByVal H As Integer, Optional ByVal W As Integer = 1)
        Try
            Dim Bpen, Spen As System.Drawing.Pen      'バ－　  ＝黒色　　スペース＝白色
            Dim i As Short                            'ｶｳﾝﾀ 
            Dim P1, P3, P4 As String                  '１桁目／パリティ
            Dim Xp, Ht, Parity, Keta As Short         'Ｘの座標、背高、パリティ、ｺｰﾄﾞ長
            Dim SS As Short                           '各桁の値
            Dim P5 As String
            Bpen = New System.Drawing.Pen(System.Drawing.Color.Black, 1.1)      'バーペン生成
            Spen = New System.Drawing.Pen(System.Drawing.Color.White, 1)        'スペースペン生成

            Parity = Mid(strJANCODE, 1, 1)          '１桁目／パリティ
            Xp = X
            ' The pattern is always PREFIX(0), all "O", so every left digit is drawn from row 0.
            P3 = PREFIX(0)           '２桁目／パリティ
            P1 = ""
            Ht = H + 6
            Dim fo As System.Drawing.Font = New System.Drawing.Font("ＭＳゴシック", 6, System.Drawing.FontStyle.Bold)
            e.Graphics.PageUnit = Drawing.GraphicsUnit.Display
            'スタートコードライン
            e.Graphics.DrawLine(Bpen, Xp, Y, Xp, Y + Ht)                 '1本目／黒バー
            Xp = Xp + W
            e.Graphics.DrawLine(Spen, Xp, Y, Xp, Y + Ht)                 '2本目／白バー
            Xp = Xp + W
            e.Graphics.DrawLine(Bpen, Xp, Y, Xp, Y + Ht)                 '3本目／黒バー
            Xp = Xp + W

            'ＪＡＮコード数
            Keta = Len(strJANCODE)        '数／８（ＪＡＮコード数）
            ' Unlike the 13-digit routine, this loop starts at position 1, because every digit
            ' here is drawn as bars.
            For i = 1 To Keta
                SS = Mid$(strJANCODE, i, 1)
                If i < 5 Then   '設定コード
                    P4 = Mid$(P3, i, 1)    '１～４桁（ＪＡＮコード数）
                    If P4 = "O" Then
                        P1 = DATACR(0, SS)           '左４桁
                    Else
                        P1 = DATACR(1, SS)
                    End If
                End If
                If i >= 5 Then    '設定コード
                    P1 = DATACR(2, SS)                           '右４桁
                End If
                For j As Integer = 1 To 7
                    P5 = Mid(P1, j, 1)
                    If P5 = "0" Then
                        e.Graphics.DrawLine(Spen, Xp, Y, Xp, Y + H)           '白色
                        Xp = Xp + W
                    Else
                        e.Graphics.DrawLine(Bpen, Xp, Y, Xp, Y + H)           '黒色
                        Xp = Xp + W
                    End If
                Next

                ' The center guard follows the fourth digit.
                If i = 4 Then
                    'センターコードライン
                    e.Graphics.DrawLine(Spen, Xp, Y, Xp, Y + Ht)     '白色・0001010/メタシフト
                    Xp = Xp + W
                    e.Graphics.DrawLine(Bpen, Xp, Y, Xp, Y + Ht)     '黒色・0100000/メタシフト
                    Xp = Xp + W
                    e.Graphics.DrawLine(Spen, Xp, Y, Xp, Y + Ht)     '白色・0010000/メタシフト
                    Xp = Xp + W
                    e.Graphics.DrawLine(Bpen, Xp, Y, Xp, Y + Ht)     '黒色・0010100/メタシフト
                    Xp = Xp + W
                    e.Graphics.DrawLine(Spen, Xp, Y, Xp, Y + Ht)     '白色・0000100/メタシフト
                    Xp = Xp + W
                End If
            Next i

            'ストップコードライン
            e.Graphics.DrawLine(Bpen, Xp, Y, Xp, Y + Ht)  '黒色
            Xp = Xp + W
            e.Graphics.DrawLine(Spen, Xp, Y, Xp, Y + Ht)  '白色
            Xp = Xp + W
            e.Graphics.DrawLine(Bpen, Xp, Y, Xp, Y + Ht)  '黒色
            Xp = Xp + W

            'ついか 2021/06/04
            e.Graphics.DrawString(strJANCODE, F(6), Brushes.Black, X + 14, Y + H)
            Bpen.Dispose()
            Spen.Dispose()
            fo.Dispose()
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Draws the code's positions from 2 onward. Positions 2 to 10 form the left half and positions
    ''' 11 onward the right half, with the center guard after position 10. For a 16-character code
    ''' that gives 9 left and 6 right digits, 3 + 63 + 5 + 42 + 3 = 116 units wide at W = 1.
    ''' </summary>
    Public Sub GS1_BARCODE_SAKUSEI(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal strJANCODE As String, ByVal X As Integer, ByVal Y As Integer, ByVal H As Integer, Optional ByVal W As Integer = 1)
        Try
            Dim Bpen, Spen As System.Drawing.Pen
            Dim i As Short
            Dim P1, P3, P4 As String
            Dim Xp, Ht, Parity, Keta As Short
            Dim SS As Short
            Dim P5 As String
            Bpen = New System.Drawing.Pen(System.Drawing.Color.Black, 1.1)    'bpen=黒色
            Spen = New System.Drawing.Pen(System.Drawing.Color.White, 1)      'spen=白色

            Parity = Mid(strJANCODE, 1, 1)          '１桁目／７パリティ
            Xp = X                                      '印刷パルス位置 
            P3 = PREFIX(Parity)                          '１６桁目／６パリティ
            P1 = ""
            Ht = H + 6
            Dim fo As System.Drawing.Font = New System.Drawing.Font("ＭＳゴシック", 6, System.Drawing.FontStyle.Bold)
            e.Graphics.PageUnit = Drawing.GraphicsUnit.Display
            'スタートコードライン
            e.Graphics.DrawLine(Bpen, Xp, Y, Xp, Y + Ht)                 '1本目／黒バー
            Xp = Xp + W
            e.Graphics.DrawLine(Spen, Xp, Y, Xp, Y + Ht)                 '2本目／白バー
            Xp = Xp + W
            e.Graphics.DrawLine(Bpen, Xp, Y, Xp, Y + Ht)                 '3本目／黒バー
            Xp = Xp + W

            'ＪＡＮコード数
            Keta = Len(strJANCODE)        '数／１４（ＪＡＮコード数）
            For i = 2 To Keta

                SS = Mid$(strJANCODE, i, 1)
                If i < 11 Then   '設定コード
                    ' Every left digit reads the fourth letter of PREFIX(first digit), so all
                    ' left-half positions share one row.
                    P4 = Mid$(P3, 4, 1)    '４桁（ＪＡＮコード数）
                    If P4 = "O" Then
                        P1 = DATACR(0, SS)           '左
                    Else
                        P1 = DATACR(1, SS)
                    End If
                End If
                If i >= 11 Then    '設定コード
                    P1 = DATACR(2, SS)                           '右
                End If
                For j As Integer = 1 To 7
                    P5 = Mid(P1, j, 1)
                    If P5 = "0" Then
                        e.Graphics.DrawLine(Spen, Xp, Y, Xp, Y + H)        '白色
                        Xp = Xp + W
                    Else
                        e.Graphics.DrawLine(Bpen, Xp, Y, Xp, Y + H)        '黒色
                        Xp = Xp + W
                    End If
                Next

                If i = 10 Then
                    'センターコードライン
                    e.Graphics.DrawLine(Spen, Xp, Y, Xp, Y + Ht)     '白色0001010/メタシフト
                    Xp = Xp + W
                    e.Graphics.DrawLine(Bpen, Xp, Y, Xp, Y + Ht)     '黒色0100000/メタシフト
                    Xp = Xp + W
                    e.Graphics.DrawLine(Spen, Xp, Y, Xp, Y + Ht)     '白色0010000/メタシフト
                    Xp = Xp + W
                    e.Graphics.DrawLine(Bpen, Xp, Y, Xp, Y + Ht)     '黒色0010100/メタシフト
                    Xp = Xp + W
                    e.Graphics.DrawLine(Spen, Xp, Y, Xp, Y + Ht)     '白色0000100/メタシフト
                    Xp = Xp + W
                End If
            Next i

            'ストップコードライン
            e.Graphics.DrawLine(Bpen, Xp, Y, Xp, Y + Ht)  '黒色
            Xp = Xp + W
            e.Graphics.DrawLine(Spen, Xp, Y, Xp, Y + Ht)    '白色
            Xp = Xp + W
            e.Graphics.DrawLine(Bpen, Xp, Y, Xp, Y + Ht)     '黒色
            Xp = Xp + W

            ' The caption is "(01)" followed by the code from position 3 on, so the first two
            ' characters do not appear in the text.
            e.Graphics.DrawString("(01)" & Mid(strJANCODE, 3), F(6), Brushes.Black, X + 3, Y + H)
            Bpen.Dispose()
            Spen.Dispose()
            fo.Dispose()

        Catch ex As Exception
            Throw
        End Try
    End Sub

End Module
