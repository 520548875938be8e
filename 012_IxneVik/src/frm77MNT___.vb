' TODO issue 11: the screen itself (discount master); only its declaration is here.
Public Class frm77MNT_値引
    Inherits System.Windows.Forms.Form
End Class
