' TODO issue 9: the screen itself (stock in/out); only its declaration is here.
Public Class frm54OTC入出庫
    Inherits System.Windows.Forms.Form
End Class
