' TODO issue 10: the screen itself (motor-insurance claims); only its declaration is here.
Public Class frm69自賠責管理
    Inherits System.Windows.Forms.Form
End Class
