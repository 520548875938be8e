' TODO issue 4: the screen itself (dispatcher that opens the form named by SYS_BLACK1100_FORM, like frm01BACKFORM); only its declaration is here.
Public Class frm03BACKFRM2
    Inherits System.Windows.Forms.Form
End Class
