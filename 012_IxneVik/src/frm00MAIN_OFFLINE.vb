' TODO issue 4: the screen itself (the notice shown when the program cannot go online); only its declaration is here.
Public Class frm00MAIN_OFFLINE
    Inherits System.Windows.Forms.Form
End Class
