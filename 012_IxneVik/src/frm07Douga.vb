''' <summary>
''' Shows the configured help title and e-learning URL on load, plays that URL in the embedded media
''' player, and stops playback before closing.
''' </summary>
Public Class frm07Douga
    Private Sub frm07Douga_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Gamen_Resize(Me)

            lblKUBUN.Text = SYS_HELP_NAME
            lblURL.Text = SYS_ELEARNING_URL
            AxWindowsMediaPlayer1.URL = SYS_ELEARNING_URL

        Catch ex As Exception

        End Try
    End Sub

    Private Sub picEND_Click(sender As Object, e As EventArgs) Handles picEND.Click
        ' Playback is stopped before the form closes.
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
        Me.Close()
    End Sub
End Class
