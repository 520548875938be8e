''' <summary>
''' The ＯＮレジ form whose icon frm00MAIN_Load takes (Me.Icon = My.Forms.frm01IxneVik.Icon).
''' The product's icon is not in the repository, so it carries the default form icon.
''' </summary>
Public Class frm01IxneVik
    Inherits Form
End Class
