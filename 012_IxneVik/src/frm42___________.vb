' TODO issue 8: the screen itself (register check); only its declaration is here.
Public Class frm42点検精算_レジチェック
    Inherits System.Windows.Forms.Form
End Class
