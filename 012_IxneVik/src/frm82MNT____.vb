' TODO issue 11: the screen itself (colour assignment); only its declaration is here.
Public Class frm82MNT_色割付
    Inherits System.Windows.Forms.Form
End Class
