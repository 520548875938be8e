' TODO issue 9: the screen itself (stock list); only its declaration is here.
Public Class frm54OTC在庫一覧
    Inherits System.Windows.Forms.Form
End Class
