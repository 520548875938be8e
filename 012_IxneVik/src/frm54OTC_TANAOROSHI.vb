' TODO issue 9: the screen itself (stocktaking); only its declaration is here.
Public Class frm54OTC棚卸
    Inherits System.Windows.Forms.Form
End Class
