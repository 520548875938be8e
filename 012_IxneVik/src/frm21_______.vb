' TODO issue 6: the screen itself (receipt reprint); only its declaration is here.
Public Class frm21レシート再印刷
    Inherits System.Windows.Forms.Form
End Class
