' TODO issue 10: the screen itself (import errors); only its declaration is here.
Public Class frm94IMPORT_ERROR
    Inherits System.Windows.Forms.Form
End Class
