' TODO issue 11: the screen itself (customer-display images); only its declaration is here.
Public Class frm87MNT_サブモニター画像
    Inherits System.Windows.Forms.Form
End Class
