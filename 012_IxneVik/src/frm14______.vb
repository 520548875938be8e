' TODO issue 6: the screen itself (receipt void); only its declaration is here.
Public Class frm14レシート取消
    Inherits System.Windows.Forms.Form
End Class
