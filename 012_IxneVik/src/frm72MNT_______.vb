' TODO issue 11: the screen itself (department totalling groups); only its declaration is here.
Public Class frm72MNT_部門集計区分
    Inherits System.Windows.Forms.Form
End Class
