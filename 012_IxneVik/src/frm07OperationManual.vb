' Shows a help, notice or manual page in an embedded browser, choosing the address from the shared
' help name, help file, company, user ID and system table. Load picks the address and panels, and
' DocumentCompleted reacts to each loaded page by opening a video dialog for e-learning pages or
' updating the address label and back button. The caller's form name is saved on load and restored
' on closing; SYS_FORM_NAME is set back to this form after every child dialog. Refresh reloads the
' address shown in lblURL.
Imports System.IO.File

Public Class frm07OperationManual
    ''' <summary>
    ''' Start address from Load; DocumentCompleted compares each loaded page with it to decide
    ''' whether the back button is needed.
    ''' </summary>
    Dim txtURL As String

    Private Sub frm08OperationManual_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Width is set before Gamen_Resize(Me) runs, and the notice panels later copy the
            ' browser's bounds.
            WebBrowser1.Width = 1100
            Select Case SYS_CompanyName
                Case SYS_CompanyName_RENNORIO
                    lblSUPORT.Text = "ＯＮレジのお問合せ窓口"
                    lblNAME1.Text = "合同会社ミナトシステム"
                    lblNAME2.Text = "担当：山田"
                    lblNAME3.Text = "サポート時間　平日 9:00～18:00"
                    lblTELNO.Text = "070-0000-1234"
                    lblNAME4.Text = "※緊急時はサポート時間外でも対" & vbCrLf & "応いたします。"

                Case SYS_CompanyName_JALRAVIA
                    lblSUPORT.Text = "KPOSのお問合せ窓口"
                    lblNAME1.Text = "株式会社ヒカリメディカル"
                    lblNAME2.Text = "ＣＲＮサポート窓口"
                    lblNAME3.Text = "サポート時間　平日 9:00～18:00"
                    lblTELNO.Text = "℡ 03-0000-5678"
                    lblNAME4.Text = "音声案内に従い「２」を選択して" & vbCrLf & "ください。"
            End Select

            Gamen_Resize(Me)


            ' The URL label is hidden outside development mode unless the system name is KPOS; the
            ' base-address branches below may show it again.
            If SYS_KAIHATSU_MODE = False Then
                lblURL.Visible = False
            End If
            If SYS_SYS_NAME = "KPOS" Then
                lblURL.Visible = True
            End If

            ' 戻り先のフォーム名取得
            SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
            ' 自フォーム名セット
            SYS_FORM_NAME = Me.Name

            lblKUBUN.Text = SYS_HELP_NAME

            Dim URL_BASE = ""
            ' The first character of SYS_USERID picks the server root, and for "1" the
            ' system-table row 9 PARA4 flag "K" switches roots. Any other first character leaves
            ' URL_BASE as "".
            Select Case Mid(SYS_USERID, 1, 1)
                Case "1"
                    Select Case M_SYSF_TB(9).PARA4
                        Case "K"
                            URL_BASE = "http://pos-docs.example/"
                            lblURL.Visible = True
                        Case Else
                            URL_BASE = "http://manual-host.example/"
                    End Select
                Case "3"
                    URL_BASE = "http://pos-docs.example/"
                    lblURL.Visible = True
            End Select
            Select Case SYS_HELP_NAME
                Case "操作マニュアル"
                    picBACK.Visible = True
                    picTOIAWASE.Visible = True
                    txtURL = URL_BASE & "document_x.htm"
                    WebBrowser1.Navigate(txtURL)
                Case "医薬品の説明"
                    pnlKOSIN.Visible = False
                    pnlNYUKIN.Visible = False
                    picBACK.Visible = False
                    picTOIAWASE.Visible = False
                    txtURL = SYS_HELP_HTML
                    WebBrowser1.Navigate(txtURL)
                ' For the notice board, two known file names show local panels stretched over the
                ' browser instead of navigating, so txtURL is not assigned in those cases.
                Case "お知らせ掲示板"
                    Select Case SYS_HELP_HTML
                        Case "kousin.htm"
                            pnlKOSIN.Visible = True
                            pnlNYUKIN.Visible = False

                            pnlKOSIN.Top = WebBrowser1.Top
                            pnlKOSIN.Left = WebBrowser1.Left
                            pnlKOSIN.Width = WebBrowser1.Width
                            pnlKOSIN.Height = WebBrowser1.Height
                        Case "nyukin.htm"
                            lblKIGEN.Text = D_OSHI.D0090
                            pnlKOSIN.Visible = False
                            pnlNYUKIN.Visible = True

                            pnlNYUKIN.Top = WebBrowser1.Top
                            pnlNYUKIN.Left = WebBrowser1.Left
                            pnlNYUKIN.Width = WebBrowser1.Width
                            pnlNYUKIN.Height = WebBrowser1.Height
                        Case Else
                            pnlKOSIN.Visible = False
                            pnlNYUKIN.Visible = False
                            picBACK.Visible = False
                            picTOIAWASE.Visible = False
                            txtURL = SYS_HELP_HTML
                            WebBrowser1.Navigate(txtURL)
                    End Select
                Case Else
                    picBACK.Visible = True
                    picTOIAWASE.Visible = False
                    ' A help name ending in "G" gets a suffix by company and business type; "ABCG"
                    ' becomes help/ABCG2.pdf for one company, or help/ABCG0.pdf or ABCG1.pdf for
                    ' the other by SYS_GYOTAI. Any other business type leaves no extension.
                    If Strings.Right(SYS_HELP_HTML, 1) = "G" Then
                        txtURL = URL_BASE & "help/" & SYS_HELP_HTML
                        Select Case SYS_CompanyName
                            Case SYS_CompanyName_JALRAVIA
                                txtURL &= "2.pdf"
                            Case SYS_CompanyName_RENNORIO
                                Select Case SYS_GYOTAI
                                    Case "薬局"
                                        txtURL &= "0.pdf"
                                    Case "医事"
                                        txtURL &= "1.pdf"
                                End Select
                        End Select
                    ElseIf SYS_HELP_HTML = "H00.pdf" Then
                        Select Case SYS_CompanyName
                            Case SYS_CompanyName_JALRAVIA
                                txtURL = URL_BASE & "help/H00K.pdf"
                            Case SYS_CompanyName_RENNORIO
                                Select Case M_SYSF_TB(9).PARA4
                                    Case "K"
                                        txtURL = URL_BASE & "help/H00K.pdf"
                                    Case Else
                                        txtURL = URL_BASE & "help/" & SYS_HELP_HTML
                                End Select
                        End Select
                    ElseIf Strings.Right(SYS_HELP_HTML, 4) = ".pdf" Or Strings.Right(SYS_HELP_HTML, 4) = ".htm" Or Strings.Right(SYS_HELP_HTML, 4) = "html" Then
                        txtURL = URL_BASE & "help/" & SYS_HELP_HTML
                    Else
                        ' A bare name gets ".pdf" appended, so "H12" becomes help/H12.pdf.
                        txtURL = URL_BASE & "help/" & SYS_HELP_HTML & ".pdf"
                    End If
                    WebBrowser1.Navigate(txtURL)
            End Select
            lblURL.Text = txtURL

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Restores the caller's form name saved during Load.
    ''' </summary>
    Private Sub ME_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub

    Private Sub frm07OperationManual_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyData
            Case Keys.Escape
                Call picEND_Click(sender, e)
        End Select
    End Sub

    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        ' Runs after every page load, including pages reached by links, GoBack and refresh.
        Dim hp_url As String = WebBrowser1.Url.ToString
        ' Cleared first so a video address from an earlier page cannot reopen the video dialog.
        SYS_ELEARNING_URL = ""
        ' "elearning1.htm" is exactly 14 characters, so cutting 14 from the end keeps the page's
        ' folder; an address ending in elearning3.htm becomes that folder plus the matching mp4
        ' file name.
        Select Case Strings.Right(hp_url, 14)
            Case "elearning1.htm"
                SYS_ELEARNING_URL = Strings.Left(hp_url, hp_url.Length - 14)
                Select Case SYS_CompanyName
                    Case SYS_CompanyName_RENNORIO
                        SYS_ELEARNING_URL &= "レジ操作１_基本的な操作１.mp4"
                    Case SYS_CompanyName_JALRAVIA
                        SYS_ELEARNING_URL &= "レジ操作１_基本的な操作１K.mp4"
                End Select
            Case "elearning2.htm"
                SYS_ELEARNING_URL = Strings.Left(hp_url, hp_url.Length - 14) & "レジ操作２_基本的な操作２.mp4"
            Case "elearning3.htm"
                SYS_ELEARNING_URL = Strings.Left(hp_url, hp_url.Length - 14) & "レジ操作３_基本情報設定.mp4"
            Case "elearning4.htm"
                SYS_ELEARNING_URL = Strings.Left(hp_url, hp_url.Length - 14) & "レジ操作４_その他のレジ操作.mp4"
            Case "elearning5.htm"
                SYS_ELEARNING_URL = Strings.Left(hp_url, hp_url.Length - 14) & "レジ操作５_売掛・入金管理.mp4"
            Case "elearning6.htm"
                SYS_ELEARNING_URL = Strings.Left(hp_url, hp_url.Length - 14) & "レジ操作６_ＯＴＣ在庫管理.mp4"
        End Select

        ' The video address is stored in the shared field before the dialog opens. Going back
        ' afterwards leaves the e-learning stub page so the previous page is shown again.
        If SYS_ELEARNING_URL <> "" Then
            Dim frm = New frm07Douga
            frm.ShowDialog()
            WebBrowser1.GoBack()
        Else
            lblURL.Text = hp_url
            ' When a PDF loads, a Ctrl+H keystroke is sent to the focused window.
            If Strings.Right(hp_url, 3) = "pdf" Then
                SendKeys.Send("^H")
            End If
            ' The back button is hidden only on the start page itself.
            If txtURL = hp_url Then
                picBACK.Visible = False
            Else
                picBACK.Visible = True
            End If

            ' In TEST mode the page source is scanned line by line; Mid is 1-based, so "
            ' <title>404 Not Found" matches "<title>" at position 5 and "404" at 12.
            If M_SYSF_TB(9).PARA1 = "TEST" Then
                Dim strWords() As String = Split(WebBrowser1.DocumentText, vbLf)
                For i As Integer = 0 To strWords.Length - 1
                    If Mid(strWords(i), 5, 7) = "<title>" Then
                        If Mid(strWords(i), 12, 3) = "404" Then
                            MsgBox("NOT FOUND : " & hp_url)
                            Exit Sub
                        End If

                    End If
                Next

            End If
        End If
    End Sub

    Private Sub picEND_Click(sender As Object, e As EventArgs) Handles picEND.Click
        Me.Close()
    End Sub

    Private Sub picBACK_Click(sender As Object, e As EventArgs) Handles picBACK.Click
        WebBrowser1.GoBack()
    End Sub

    ''' <summary>
    ''' Reloads from lblURL, which DocumentCompleted keeps at the current page.
    ''' </summary>
    Private Sub picREFRESH_Click(sender As Object, e As EventArgs) Handles picREFRESH.Click
        Dim url As String = lblURL.Text
        ' Any earlier dummy parameter is cut off first so repeated refreshes do not pile up;
        ' "page.htm?x=1" becomes "page.htm?x=1&dummy=" plus a 14-digit timestamp, making the
        ' address differ on each refresh.
        Dim pos As Integer = url.IndexOf("?dummy=")
        If pos < 0 Then pos = url.IndexOf("&dummy=")
        If pos >= 0 Then url = url.Substring(0, pos)
        WebBrowser1.Navigate(url & If(url.Contains("?"), "&", "?") & "dummy=" & Now.ToString("yyyyMMddHHmmss"))
    End Sub

    Private Sub picTOIAWASE_Click(sender As Object, e As EventArgs) Handles picTOIAWASE.Click
        ' The confirmation dialog reads these shared strings; SYS_BLACKBACK_FORM tells
        ' frm01BACKFORM which dialog to open, and the default answer is NO.
        frm92KAKUNIN_TITLE = "確認"
        frm92KAKUNIN_MSG1 = "お問合せの調査のため現在のデータベースを"
        frm92KAKUNIN_MSG2 = SYS_ProductName & "サーバーにアップロードします。"
        frm92KAKUNIN_MSG3 = "よろしいですか？"
        frm92KAKUNIN_DEFAULT = "NO"
        SYS_BLACKBACK_FORM = "frm92KAKUNIN"
        Call New frm01BACKFORM().ShowDialog()
        SYS_FORM_NAME = Me.Name


        ' frm92KAKUNIN_STS holds the user's answer after the dialog closes; DB_UPLOAD runs only on
        ' "YES", followed by a result message opened through frm03BACKFRM2.
        If frm92KAKUNIN_STS = "YES" Then
            Call DB_UPLOAD()

            frm91KAKUNIN_TITLE = "結果"
            frm91KAKUNIN_MSG1 = "データベース　アップロード完了"
            frm91KAKUNIN_MSG2 = ""
            frm91KAKUNIN_MSG3 = ""
            SYS_BLACK1100_FORM = "frm91KAKUNIN"
            Call New frm03BACKFRM2().ShowDialog()

            SYS_FORM_NAME = Me.Name

        End If
    End Sub

    ''' <summary>
    ''' The three invoice handlers differ only in SYS_KEIYAKU_KIKAN (1, 2 or 3), passed with the
    ''' chkDAIGAE state to the print form opened through frm01BACKFORM.
    ''' </summary>
    Private Sub lblSEIKYU1_Click(sender As Object, e As EventArgs) Handles lblSEIKYU1.Click
        SYS_BLACKBACK_FORM = "frm64納品書印刷"
        SYS_CANCEL_KUBUN = 0
        SYS_FORM_NAME_KUBUN = "ＯＮレジサポート契約更新請求書 印刷"
        SYS_DEN_NAME = "請求書"
        SYS_KEIYAKU_KIKAN = 1
        SYS_DAIGAEKI = chkDAIGAE.Checked
        Call New frm01BACKFORM().ShowDialog()
        SYS_FORM_NAME = Me.Name
    End Sub
    Private Sub lblSEIKYU2_Click(sender As Object, e As EventArgs) Handles lblSEIKYU2.Click
        SYS_BLACKBACK_FORM = "frm64納品書印刷"
        SYS_CANCEL_KUBUN = 0
        SYS_FORM_NAME_KUBUN = "ＯＮレジサポート契約更新請求書 印刷"
        SYS_DEN_NAME = "請求書"
        SYS_KEIYAKU_KIKAN = 2
        SYS_DAIGAEKI = chkDAIGAE.Checked
        Call New frm01BACKFORM().ShowDialog()
        SYS_FORM_NAME = Me.Name
    End Sub
    Private Sub lblSEIKYU3_Click(sender As Object, e As EventArgs) Handles lblSEIKYU3.Click
        SYS_BLACKBACK_FORM = "frm64納品書印刷"
        SYS_CANCEL_KUBUN = 0
        SYS_FORM_NAME_KUBUN = "ＯＮレジサポート契約更新請求書 印刷"
        SYS_DEN_NAME = "請求書"
        SYS_KEIYAKU_KIKAN = 3
        SYS_DAIGAEKI = chkDAIGAE.Checked
        Call New frm01BACKFORM().ShowDialog()
        SYS_FORM_NAME = Me.Name
    End Sub

    ''' <summary>
    ''' The receipt print does not set SYS_KEIYAKU_KIKAN or SYS_DAIGAEKI, so they keep whatever
    ''' values were last set.
    ''' </summary>
    Private Sub lblRYOSYU_Click(sender As Object, e As EventArgs) Handles lblRYOSYU.Click
        SYS_BLACKBACK_FORM = "frm64納品書印刷"
        SYS_CANCEL_KUBUN = 0
        SYS_FORM_NAME_KUBUN = "ＯＮレジサポート契約更新領収書 印刷"
        SYS_DEN_NAME = "領収書"
        Call New frm01BACKFORM().ShowDialog()
        SYS_FORM_NAME = Me.Name
    End Sub

    Private Sub Label22_Click(sender As Object, e As EventArgs) Handles lblSUPORT.Click

    End Sub

End Class
