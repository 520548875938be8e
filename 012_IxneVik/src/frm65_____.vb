' TODO issue 10: the screen itself (closing day of receivables); only its declaration is here.
Public Class frm65売掛_締日
    Inherits System.Windows.Forms.Form
End Class
