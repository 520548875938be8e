' Partial main form that holds unsized arrays of buttons, panels and labels, and imports a Windows
' API call for checking internet connectivity.
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.IO.Ports
Imports System.Threading
Imports System.Threading.Thread
Imports Microsoft.VisualBasic.FileIO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm00MAIN
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared without bounds, so each array stays Nothing until assigned, and indexing it before
    ''' then throws.
    ''' </summary>
    Dim btnFKEY() As Button
    Dim pnlFKEY() As Panel
    Dim lblCALEN() As Label
    Dim lblURI() As Label
    Dim lblSIIRE() As Label
    ''' <summary>
    ''' Returns True when the system reports a connection, writes connection flags into lpdwFlags,
    ''' and expects dwReserved to be 0.
    ''' </summary>
    Public Declare Function InternetGetConnectedState _
                             Lib "wininet.dll" _
                             (ByRef lpdwFlags As Integer, _
                             ByVal dwReserved As Integer) As Boolean

End Class
