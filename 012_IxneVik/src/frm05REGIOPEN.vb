' TODO issue 4: the screen itself (operator login against M_TANT); only its declaration is here.
Public Class frm05REGIOPEN
    Inherits System.Windows.Forms.Form
End Class
