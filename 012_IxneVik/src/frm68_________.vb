' TODO issue 10: the screen itself (bank-transfer payments); only its declaration is here.
Public Class frm68売掛_口座振替入金
    Inherits System.Windows.Forms.Form
End Class
