' TODO issue 6: the screen itself (assigning a sale to a facility's account); only its declaration is here.
Public Class frm29売掛施設割付
    Inherits System.Windows.Forms.Form
End Class
