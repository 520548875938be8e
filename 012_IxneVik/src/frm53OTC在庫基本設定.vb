''' <summary>
''' The OTC stock basic settings that frm01BACKFORM opens under this name are the screen
''' frm53OTC在庫基本設定２.
''' </summary>
Public Class frm53OTC在庫基本設定
    Inherits frm53OTC在庫基本設定２
End Class
