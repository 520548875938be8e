Partial Class frm26処方せん履歴
    Inherits System.Windows.Forms.Form

End Class
