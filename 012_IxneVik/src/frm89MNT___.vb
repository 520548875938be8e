' TODO issue 11: the screen itself (patient master); only its declaration is here.
Public Class frm89MNT_患者
    Inherits System.Windows.Forms.Form
End Class
