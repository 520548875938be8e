' TODO issue 9: the screen itself (stocktaking by phone); only its declaration is here.
Public Class frm57スマホで棚卸
    Inherits System.Windows.Forms.Form
End Class
