''' <summary>
''' 012's form frm08MySQLServer (the central server's web query), which this part's code shows through its
''' default instance (frm08MySQLServer.ShowDialog(), frm00MAIN and mod92MYSQL2). VB gives default instances
''' (My.Forms) only to forms of the project itself, so this class names 012's form here; all its work is 012's.
''' </summary>
Public Class frm08MySQLServer
    Inherits IxneVik.frm08MySQLServer
End Class
