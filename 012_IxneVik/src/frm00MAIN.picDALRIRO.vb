Partial Public Class frm00MAIN
    ' TODO issue 4: picDALRIRO, the picture the ＫＰＯＳ start shows; only its declaration is here.
    Friend picDALRIRO As New System.Windows.Forms.PictureBox
End Class
