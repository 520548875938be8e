''' <summary>
''' Lets the user pick a CSV file and set two on/off options, then hands the choice back through
''' shared SYS_IMP_* variables instead of return values. On load it reads SYS_IMP_NAME and
''' SYS_IMP_FILE. Each option's state is held only in whether its ON picture is visible, and the
''' OFF/ON picture click handlers flip it. The import button writes the path, the option flags
''' ("1"/"0") and SYS_IMP_RET = "OK" before closing, while cancel writes "CANCEL" and empty flags.
''' Closing the window any other way leaves SYS_IMP_RET unchanged.
''' </summary>
Public Class frm86IMPORT
    ''' <summary>
    ''' フォームロード
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frm86IMPORT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'フォームのサイズ変更
        If SYS_BAI_RITSU <> 1.0 Then
            ' Images are rescaled only when the scale differs from 1.0, so at 1.0 the designer
            ' images and size are kept.
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            btnTSUIKA.Image = Magnify(btnTSUIKA.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)

            resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
        End If

        lblTITLE.Text = SYS_IMP_NAME
        txtDBLOAD_PATH.Text = SYS_IMP_FILE
        ' Both options start off on every load, whatever SYS_IMP_KBN1/KBN2 held before.
        picJOKEN1_ON.Visible = False
        picJOKEN2_ON.Visible = False

        lblERRMSG.Text = ""

    End Sub

    ''' <summary>
    ''' 検索ボタン クリックイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnIMPPATH_PATH_Click(sender As Object, e As EventArgs) Handles btnIMPPATH_PATH.Click

        Dim viewFilePass As New OpenFileDialog
        If txtDBLOAD_PATH.Text = "" Then
            viewFilePass.FileName = ""
            ' With no path entered, the dialog opens at the drive root with no file preselected.
            viewFilePass.InitialDirectory = "C:\"
        Else
            ' The existing path is split so the dialog reopens in that folder with the file name
            ' filled in.
            viewFilePass.FileName = System.IO.Path.GetFileName(txtDBLOAD_PATH.Text)
            viewFilePass.InitialDirectory = System.IO.Path.GetDirectoryName(txtDBLOAD_PATH.Text)
        End If
        viewFilePass.Filter = "CSVファイル(*.csv)|*.csv"
        viewFilePass.Title = "インポートするファイルを選択してください"

        If viewFilePass.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtDBLOAD_PATH.Text = viewFilePass.FileName
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' インポートボタン クリックイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnTSUIKA_Click(sender As Object, e As EventArgs) Handles btnTSUIKA.Click

        lblERRMSG.Text = ""

        ' The path is checked for emptiness first, then for existence. Either failure shows a
        ' message and keeps the form open without touching the shared variables.
        If txtDBLOAD_PATH.Text = "" Then
            lblERRMSG.Text = "インポートするファイルを選択してください。"
            Exit Sub
        Else
            If System.IO.File.Exists(txtDBLOAD_PATH.Text) = False Then
                lblERRMSG.Text = "指定したファイルが存在しません。"
                Exit Sub
            End If
        End If

        ' The shared variables are written only after validation passes, and the caller reads them
        ' once the form has closed.
        SYS_IMP_FILE = txtDBLOAD_PATH.Text
        If picJOKEN1_ON.Visible = True Then
            SYS_IMP_KBN1 = "1"
        Else
            SYS_IMP_KBN1 = "0"
        End If
        If picJOKEN2_ON.Visible = True Then
            SYS_IMP_KBN2 = "1"
        Else
            SYS_IMP_KBN2 = "0"
        End If
        SYS_IMP_RET = "OK"

        Me.Close()

    End Sub


    ''' <summary>
    ''' キャンセルボタン クリックイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        ' Cancel sets the flags to "" rather than "0" and leaves SYS_IMP_FILE as it was.
        SYS_IMP_RET = "CANCEL"
        SYS_IMP_KBN1 = ""
        SYS_IMP_KBN2 = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Showing the ON picture sets option 1 to "1" for the import button, and picJOKEN1_ON_Click
    ''' undoes it.
    ''' </summary>
    Private Sub picJOKEN1_OFF_Click(sender As Object, e As EventArgs) Handles picJOKEN1_OFF.Click
        picJOKEN1_ON.Visible = True
        lblKBN1.Text = "全て削除する"
    End Sub

    Private Sub picJOKEN1_ON_Click(sender As Object, e As EventArgs) Handles picJOKEN1_ON.Click
        picJOKEN1_ON.Visible = False
        lblKBN1.Text = "そのまま"
    End Sub

    ''' <summary>
    ''' Same toggle as option 1, but for option 2 and SYS_IMP_KBN2.
    ''' </summary>
    Private Sub picJOKEN2_OFF_Click(sender As Object, e As EventArgs) Handles picJOKEN2_OFF.Click
        picJOKEN2_ON.Visible = True
        lblKBN2.Text = "上書きする"
    End Sub

    Private Sub picJOKEN2_ON_Click(sender As Object, e As EventArgs) Handles picJOKEN2_ON.Click
        picJOKEN2_ON.Visible = False
        lblKBN2.Text = "処理しない"
    End Sub

End Class
