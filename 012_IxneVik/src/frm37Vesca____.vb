' TODO issue 12: the screen itself (the "transaction not finished" notice); only its declaration is here.
Public Class frm37Vesca処理未了
    Inherits System.Windows.Forms.Form
End Class
