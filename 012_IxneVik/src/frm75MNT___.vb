' TODO issue 11: the screen itself (reason master); only its declaration is here.
Public Class frm75MNT_理由
    Inherits System.Windows.Forms.Form
End Class
