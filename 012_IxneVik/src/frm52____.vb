' TODO issue 9: the screen itself (payables payment); only its declaration is here.
Public Class frm52買掛支払
    Inherits System.Windows.Forms.Form
End Class
