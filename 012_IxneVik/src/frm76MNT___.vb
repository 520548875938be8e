' TODO issue 11: the screen itself (facility master); only its declaration is here.
Public Class frm76MNT_施設
    Inherits System.Windows.Forms.Form
End Class
