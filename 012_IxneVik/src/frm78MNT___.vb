' TODO issue 11: the screen itself (business partner master); only its declaration is here.
Public Class frm78MNT_取引
    Inherits System.Windows.Forms.Form
End Class
