' TODO issue 8: the screen itself (child registers' check before closing); only its declaration is here.
Public Class frm43点検精算_子レジ確認
    Inherits System.Windows.Forms.Form
End Class
