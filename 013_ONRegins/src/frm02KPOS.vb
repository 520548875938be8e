''' <summary>
''' The ＫＰＯＳ form whose icon frm00MAIN_Load takes (Me.Icon = My.Forms.frm02KPOS.Icon).
''' The product's icon is not in the repository, so it carries the default form icon.
''' </summary>
Public Class frm02KPOS
    Inherits Form
End Class
