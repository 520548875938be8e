' Builds a landscape A4 patient receivable-detail report from the loaded detail table and opens
' the print back form when the print button is clicked. All print settings pass through shared
' globals (title, paper, column table, row-control flags and cell grid), so each must be assigned
' before frm01BACKFORM is shown. The help picture opens a help screen keyed by the window title.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class frm62売掛_明細
    Inherits System.Windows.Forms.Form

    Private Sub btnPRINT_Click(sender As Object, e As EventArgs) Handles btnPRINT.Click
        Try
            '(2)印刷に必要な情報を編集 ----------------------------------------------------
            'タイトル
            SYS_PRINT_TITLE = "患者売掛明細"
            '用紙サイズ
            SYS_PRINT_PAPER_SIZE = "A4"
            '用紙横（Ａ４－横）
            SYS_PRINT_PAPER_MUKI = "横"
            'タイトル位置
            SYS_PRINT_TITLE_ICHI = 0
            'ヘッダー（0:無 1:有)
            SYS_PRINT_HEADER = 1

            '行の高さ
            SYS_PRINT_KOUSU = 10
            SYS_PRINT_GYOHABA = 5
            SYS_PRINT_GYOMAX = 30

            '帳票物性（条件）の設定
            '（条件は改行する場合は Chr(13) ＆ Chr(10) ）
            SYS_PRINT_JOKEN = ""
            ' The condition text is one line, with each part set off by five spaces rather than a
            ' line break.
            SYS_PRINT_JOKEN = SYS_PRINT_JOKEN & Space(5) & "請求先：[ " & lblSCODE.Text & " ] " & lblSNAME.Text
            SYS_PRINT_JOKEN = SYS_PRINT_JOKEN & Space(5) & "[ " & lblKCODE.Text & " ] " & lblKNAME.Text
            ' The closing date is split as 4-2-2 characters, so an eight-character year-month-day
            ' string becomes the 年/月/日 form.
            SYS_PRINT_JOKEN = SYS_PRINT_JOKEN & Space(5) & "請求日：" & VB.Mid(SYS_KAKE_SIMEBI, 1, 4) & "年" & VB.Mid(SYS_KAKE_SIMEBI, 5, 2) & "月" & VB.Mid(SYS_KAKE_SIMEBI, 7, 2) & "日"

            '変数を初期化
            ReDim SYS_PRINT_KOUTB(SYS_PRINT_KOUSU)
            '印刷ファイルの内容数を再定義（規定値／０クリア）
            ReDim SYS_PRINT_SEIGYO(1000)
            '印刷ファイルの内容を再定義（０クリア）
            ReDim SYS_PRINT_GYOTB(1000, SYS_PRINT_KOUSU)

            '項目名設定
            SYS_PRINT_KOUTB(0).KNAME = "調剤日／計上日" : SYS_PRINT_KOUTB(0).KSIZE = 80 : SYS_PRINT_KOUTB(0).KTYPE = 1
            SYS_PRINT_KOUTB(1).KNAME = "レシートNo" : SYS_PRINT_KOUTB(1).KSIZE = 50 : SYS_PRINT_KOUTB(1).KTYPE = 1
            SYS_PRINT_KOUTB(2).KNAME = "行No" : SYS_PRINT_KOUTB(2).KSIZE = 25 : SYS_PRINT_KOUTB(2).KTYPE = 1
            SYS_PRINT_KOUTB(3).KNAME = "請 求 明 細 内 容" : SYS_PRINT_KOUTB(3).KSIZE = 200 : SYS_PRINT_KOUTB(3).KTYPE = 0
            SYS_PRINT_KOUTB(4).KNAME = "処方箋番号／JANｺｰﾄﾞ" : SYS_PRINT_KOUTB(4).KSIZE = 90 : SYS_PRINT_KOUTB(4).KTYPE = 0
            SYS_PRINT_KOUTB(5).KNAME = "売上数量" : SYS_PRINT_KOUTB(5).KSIZE = 50 : SYS_PRINT_KOUTB(5).KTYPE = 1
            SYS_PRINT_KOUTB(6).KNAME = "売掛金額" : SYS_PRINT_KOUTB(6).KSIZE = 65 : SYS_PRINT_KOUTB(6).KTYPE = 1
            SYS_PRINT_KOUTB(7).KNAME = "（介護保険）" : SYS_PRINT_KOUTB(7).KSIZE = 65 : SYS_PRINT_KOUTB(7).KTYPE = 1
            SYS_PRINT_KOUTB(8).KNAME = "入金金額" : SYS_PRINT_KOUTB(8).KSIZE = 65 : SYS_PRINT_KOUTB(8).KTYPE = 1
            SYS_PRINT_KOUTB(9).KNAME = "変更・削除" : SYS_PRINT_KOUTB(9).KSIZE = 150 : SYS_PRINT_KOUTB(9).KTYPE = 0
            Dim I2 As Integer = 0
            For I As Integer = 0 To D_KMEI_CNT - 1
                Dim SREGI As String = ""
                Dim SSIHARAI As String = ""
                ' Register and receipt both zero marks an imported entry, so no receipt or line
                ' number is shown.
                If D_KMEI_TB(I).レジ番号 = 0 And D_KMEI_TB(I).レシート番号 = 0 Then
                    SREGI = "ｲﾝﾎﾟｰﾄ"
                    SSIHARAI = ""
                ElseIf D_KMEI_TB(I).レシート番号 > 9999 Then
                    SREGI = "自動計上"
                    SSIHARAI = ""
                Else
                    ' Register 3 with receipt 42 prints as "3-0042", since D4 pads the receipt to
                    ' four digits.
                    SREGI = D_KMEI_TB(I).レジ番号 & "-" & D_KMEI_TB(I).レシート番号.ToString("D4")
                    SSIHARAI = D_KMEI_TB(I).明細番号
                End If
                SYS_PRINT_SEIGYO(I2) = "H"
                SYS_PRINT_GYOTB(I2, 0) = Mid(D_KMEI_TB(I).計上日付, 1, 4) & "/" & Mid(D_KMEI_TB(I).計上日付, 5, 2) & "/" & Mid(D_KMEI_TB(I).計上日付, 7, 2)
                SYS_PRINT_GYOTB(I2, 1) = SREGI
                SYS_PRINT_GYOTB(I2, 2) = SSIHARAI
                SYS_PRINT_GYOTB(I2, 3) = D_KMEI_TB(I).明細名称
                SYS_PRINT_GYOTB(I2, 4) = VB.Left(D_KMEI_TB(I).商品番号, 15)
                ' The "#,#" format gives 1234 as "1,234" and zero as an empty cell.
                SYS_PRINT_GYOTB(I2, 5) = D_KMEI_TB(I).商品数量.ToString("#,#")
                SYS_PRINT_GYOTB(I2, 6) = D_KMEI_TB(I).売掛金額.ToString("#,#")
                SYS_PRINT_GYOTB(I2, 7) = D_KMEI_TB(I).介護金額.ToString("#,#")
                SYS_PRINT_GYOTB(I2, 8) = D_KMEI_TB(I).入金金額.ToString("#,#")
                SYS_PRINT_GYOTB(I2, 9) = D_KMEI_TB(I).変更区分２
                I2 = I2 + 1
            Next I
            ' One more "H" row with empty cells is appended after the details and counted in
            ' SYS_PRINT_GYOSU.
            SYS_PRINT_SEIGYO(I2) = "H"
            I2 = I2 + 1
            SYS_PRINT_GYOSU = I2

            '(5)ブラックバックフォームから起動されたフォーム名
            SYS_BLACKBACK_FORM = "frm59帳票印刷"
            ' The back form is shown modally, so this handler waits until printing is closed.
            Using frmBACK As New frm01BACKFORM
                frmBACK.ShowDialog()
            End Using

        Catch ex As Exception
            ' Any failure while filling the globals or showing the form is reported with this
            ' form's name and the handler name.
            ERROR_MESSAGE(Me.Name, "btnPRINT_Click", ex.Message)
        End Try
    End Sub

    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        Call HELP_GAMEN(lblTITLE.Text, "H05_03")
    End Sub

End Class
