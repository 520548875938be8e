' TODO issue 6: the screen itself (receipt of payment); only its declaration is here.
Public Class frm17領収書
    Inherits System.Windows.Forms.Form
End Class
