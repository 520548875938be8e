' TODO issue 11: the screen itself (journal basics); only its declaration is here.
Public Class frm80MNT_仕訳基本
    Inherits System.Windows.Forms.Form
End Class
