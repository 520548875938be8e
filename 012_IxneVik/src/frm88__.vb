' TODO issue 9: the screen itself (ordering); only its declaration is here.
Public Class frm88発注
    Inherits System.Windows.Forms.Form
End Class
