' Declares the controls of a Windows Forms form as Friend WithEvents fields, so any method in the
' class can react to a control's events through a Handles clause, along with two private integer
' fields shared by every method of the form. Option Strict On applies to this file. It forbids
' implicit narrowing conversions and late binding, so text read from the controls must be
' converted explicitly. The DesignerGenerated attribute marks the class as one the Windows Forms
' designer maintains.
Option Strict On
Option Explicit On

Imports System.Drawing.Printing
Imports AxtorbeLix
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm74MNT_商品
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend gives access from anywhere in the same assembly. WithEvents means that assigning a
    ''' new control to one of these fields detaches any Handles-clause handlers from the old
    ''' instance and attaches them to the new one.
    ''' </summary>
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnCLOSE As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblUPDKBN As System.Windows.Forms.Label
    Friend WithEvents btnHYOJI As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnDELETE As System.Windows.Forms.Button
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents btnUPDATE As System.Windows.Forms.Button
    Friend WithEvents txtNAME As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnTSUIKA As System.Windows.Forms.Button
    Friend WithEvents btnHENKO As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ToolTip shows text for a control only after SetToolTip has been called for that control,
    ''' so declaring the field alone displays nothing.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtKANA As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' The Text of this and the other text boxes is always a String. Under Option Strict, a numeric
    ''' entry must be parsed or converted explicitly before any arithmetic or comparison.
    ''' </summary>
    Friend WithEvents txtBAIKA As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ComboBox reports SelectedIndex as -1 while no item is selected. Code reading either combo
    ''' box must allow for that value before using it as an index into the items.
    ''' </summary>
    Friend WithEvents cmbBUNRUI As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBUMON As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblZEIRITSU As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtKINOU01 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnKENSAKU As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' A DateTimePicker's Value is a DateTime structure and is never Nothing, so each end of this
    ''' pair always yields a date when read.
    ''' </summary>
    Friend WithEvents dtpEDATE As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSDATE As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtKINOU02 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtGENKA As System.Windows.Forms.TextBox
    Friend WithEvents pnlBUNRUI2 As System.Windows.Forms.Panel
    Friend WithEvents btnRIREKI As System.Windows.Forms.Button
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents cmbBUNRUI22 As System.Windows.Forms.ComboBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents chkSYURYO As System.Windows.Forms.CheckBox
    Friend WithEvents pnlBUNRUI22 As System.Windows.Forms.Panel
    Friend WithEvents btnEXPORT As System.Windows.Forms.Button
    Friend WithEvents btnIMPORT As System.Windows.Forms.Button
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents btnBCLIST As System.Windows.Forms.Button
    Friend WithEvents btnSELFMEDI As System.Windows.Forms.Button
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents pnlJYOGAI As System.Windows.Forms.Panel
    Friend WithEvents chkJYOGAI As System.Windows.Forms.CheckBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents btnONRSVR_TOUROKU As System.Windows.Forms.Button
    Friend WithEvents btnBAIHEN As System.Windows.Forms.Button
    ''' <summary>
    ''' These headers describe ListView columns. Their position in that ListView's Columns
    ''' collection decides which column each one labels, not the numbers in their names.
    ''' </summary>
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader

    ''' <summary>
    ''' Class-level Dim makes this field Private to the form. It starts at -1, no row selected, until
    ''' code assigns it.
    ''' </summary>
    Dim SELIDX As Integer = -1                     'リスト選択インデックス
    ''' <summary>
    ''' This Integer has no initializer, so it starts at 0 rather than -1, and 0 is what any code
    ''' reads before the first assignment.
    ''' </summary>
    Dim HOUJUN_BUMON As Integer                    '包順部門    '130229

End Class
