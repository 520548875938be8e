' TODO issue 6: the screen itself (reason for an unpaid amount); only its declaration is here.
Public Class frm35未収理由
    Inherits System.Windows.Forms.Form
End Class
