' TODO issue 11: the screen itself (supplier master); only its declaration is here.
Public Class frm79MNT_仕入
    Inherits System.Windows.Forms.Form
End Class
