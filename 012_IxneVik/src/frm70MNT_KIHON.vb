' Declares the controls and private fields of one part of a Windows Forms form class split across
' partial files, and the DesignerGenerated attribute marks it for the Visual Studio designer.
' Every control field is Friend WithEvents, so any method in the class that names one in a Handles
' clause is wired to that control's events. All fields start as Nothing, or zero for the integer,
' until code assigns them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm70MNT_KIHON
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds components added to it so they can be disposed together; it stays Nothing until
    ''' assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are WithEvents, assigning a different control to a field detaches
    ''' Handles-bound handlers from the old instance and attaches them to the new one. Friend lets
    ''' other code in the same assembly reach them.
    ''' </summary>
    Friend WithEvents chkREPO6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkREPO5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkREPO4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkREPO3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkREPO2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label239 As System.Windows.Forms.Label
    Friend WithEvents Label237 As System.Windows.Forms.Label
    Friend WithEvents Label238 As System.Windows.Forms.Label
    Friend WithEvents chkREPO1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label232 As System.Windows.Forms.Label
    Friend WithEvents Label233 As System.Windows.Forms.Label
    Friend WithEvents Label234 As System.Windows.Forms.Label
    Friend WithEvents Label235 As System.Windows.Forms.Label
    Friend WithEvents Label236 As System.Windows.Forms.Label
    Friend WithEvents TabPage03 As System.Windows.Forms.TabPage
    Friend WithEvents chkBOLD As System.Windows.Forms.CheckBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents chkLOGO As System.Windows.Forms.CheckBox
    Friend WithEvents Label240 As System.Windows.Forms.Label
    ''' <summary>
    ''' WinForms radio buttons in the same parent container uncheck each other automatically, so
    ''' only one of them can be checked at a time.
    ''' </summary>
    Friend WithEvents radHABA48 As System.Windows.Forms.RadioButton
    Friend WithEvents Label227 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents txtLOGO As System.Windows.Forms.TextBox
    Friend WithEvents txtCMBTM4 As System.Windows.Forms.TextBox
    Friend WithEvents txtCMBTM3 As System.Windows.Forms.TextBox
    Friend WithEvents txtCMBTM2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCMBTM1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCMTOP4 As System.Windows.Forms.TextBox
    Friend WithEvents txtCMTOP3 As System.Windows.Forms.TextBox
    Friend WithEvents txtCMTOP2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCMTOP1 As System.Windows.Forms.TextBox
    Friend WithEvents radHABA80 As System.Windows.Forms.RadioButton
    Friend WithEvents radHABA58 As System.Windows.Forms.RadioButton
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents chkPREVIEW1 As System.Windows.Forms.CheckBox
    Friend WithEvents cmbPRINTER1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblBASYO As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TabPage02 As System.Windows.Forms.TabPage
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents txtSOUSA As System.Windows.Forms.TextBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents TabPage01 As System.Windows.Forms.TabPage
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents txtTOUROKU As System.Windows.Forms.TextBox
    Friend WithEvents txtTIME2 As System.Windows.Forms.TextBox
    Friend WithEvents txtTIME1 As System.Windows.Forms.TextBox
    Friend WithEvents txtTELNO As System.Windows.Forms.TextBox
    Friend WithEvents txtADDR2 As System.Windows.Forms.TextBox
    Friend WithEvents txtADDR1 As System.Windows.Forms.TextBox
    Friend WithEvents txtTENMEI As System.Windows.Forms.TextBox
    Friend WithEvents lblTEKIKAKU As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents cmbKAIZOUDO As System.Windows.Forms.ComboBox
    Friend WithEvents Label226 As System.Windows.Forms.Label

    ''' <summary>
    ''' An Integer field starts at 0 until something assigns it.
    ''' </summary>
    Private intSTART As Integer

    ''' <summary>
    ''' Declared without bounds, so it is Nothing until an array is assigned or ReDim is used, and
    ''' indexing it before then throws NullReferenceException.
    ''' </summary>
    Private btnKINOU() As Button
    ''' <summary>
    ''' A VB array bound is the upper index, so this holds 40 strings at indices 0 through 39, each
    ''' Nothing at first. Index 40 throws IndexOutOfRangeException.
    ''' </summary>
    Private strKINOU(39) As String
End Class
