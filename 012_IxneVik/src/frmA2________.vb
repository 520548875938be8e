' TODO issue 11: the screen itself (editing one system setting); only its declaration is here.
Public Class frmA2システム設定変更
    Inherits System.Windows.Forms.Form
End Class
