' TODO issue 11: the screen itself (staff master); only its declaration is here.
Public Class frm71MNT_担当
    Inherits System.Windows.Forms.Form
End Class
