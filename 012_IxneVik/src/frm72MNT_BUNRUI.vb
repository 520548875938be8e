' TODO issue 11: the screen itself (category master); only its declaration is here.
Public Class frm72MNT_分類
    Inherits System.Windows.Forms.Form
End Class
