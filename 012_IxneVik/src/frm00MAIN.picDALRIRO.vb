Partial Public Class frm00MAIN
    ''' <summary>The ＫＰＯＳ header banner: hidden; the ＫＰＯＳ start shows it at Top -1 over the ＯＮレジ banner PictureBox1.</summary>
    Friend picDALRIRO As New System.Windows.Forms.PictureBox With {.Name = "picDALRIRO", .SizeMode = PictureBoxSizeMode.AutoSize, .TabStop = False, .Visible = False}

    Private Sub picDALRIRO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        picDALRIRO.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(frm00MAIN)).GetObject("picDALRIRO.Image"), Image)
        Me.Controls.Add(picDALRIRO)
        Me.Controls.SetChildIndex(picDALRIRO, Me.Controls.GetChildIndex(PictureBox1))
    End Sub
End Class
