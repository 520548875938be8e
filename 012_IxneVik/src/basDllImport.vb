''' <summary>
''' Windows API of the main menu's hot keys (frm00MAIN).
''' </summary>
Module basDllImport
    Public Declare Function RegisterHotKey Lib "user32" (ByVal hWnd As IntPtr, ByVal id As Integer, ByVal fsModifiers As Integer, ByVal vk As Integer) As Integer
    Public Declare Function UnregisterHotKey Lib "user32" (ByVal hWnd As IntPtr, ByVal id As Integer) As Integer
    Public Declare Auto Function GlobalAddAtom Lib "kernel32" (ByVal lpString As String) As UShort
    Public Declare Function GlobalDeleteAtom Lib "kernel32" (ByVal nAtom As UShort) As UShort

    Public hotkeyID_H As Integer                    'HOME
    Public hotkeyID_E As Integer                    'END
    Public hotkeyID_X As Integer                    'ALT+X
    Public hotkeyID_Z As Integer                    'ALT+Z
End Module
