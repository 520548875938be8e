' TODO issue 4: the screen itself (the yes/no prompt); only its declaration is here.
Public Class frm92選択
    Inherits System.Windows.Forms.Form
End Class
