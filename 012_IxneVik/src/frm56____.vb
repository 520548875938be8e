' TODO issue 9: the screen itself (budget); only its declaration is here.
Public Class frm56管理予算
    Inherits System.Windows.Forms.Form
End Class
