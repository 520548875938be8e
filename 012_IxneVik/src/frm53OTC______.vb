' TODO issue 9: the screen itself (OTC stock basic settings); only its declaration is here.
Public Class frm53OTC在庫基本設定
    Inherits System.Windows.Forms.Form
End Class
