' TODO issue 11: the screen itself (department master); only its declaration is here.
Public Class frm72MNT_部門
    Inherits System.Windows.Forms.Form
End Class
