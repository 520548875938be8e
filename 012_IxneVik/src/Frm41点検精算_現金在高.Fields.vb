' Declares the form's designer controls (ten text boxes, a timer, panels and paired picture boxes)
' plus label and text-box arrays and counters used by the form's other partial code.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm41点検精算_現金在高
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these boxes, and assigning a new control to the
    ''' field moves those handlers to it.
    ''' </summary>
    Friend WithEvents txtMAI507 As System.Windows.Forms.TextBox
    Friend WithEvents txtMAI508 As System.Windows.Forms.TextBox
    Friend WithEvents txtMAI509 As System.Windows.Forms.TextBox
    Friend WithEvents txtMAI510 As System.Windows.Forms.TextBox
    Friend WithEvents txtMAI506 As System.Windows.Forms.TextBox
    Friend WithEvents txtMAI505 As System.Windows.Forms.TextBox
    Friend WithEvents txtMAI504 As System.Windows.Forms.TextBox
    Friend WithEvents txtMAI503 As System.Windows.Forms.TextBox
    Friend WithEvents txtMAI502 As System.Windows.Forms.TextBox
    Friend WithEvents txtMAI501 As System.Windows.Forms.TextBox
    Friend WithEvents timMODORI As System.Windows.Forms.Timer
    Friend WithEvents pnlGOUKEI As System.Windows.Forms.Panel
    Friend WithEvents picGOUKEI_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picGOUKEI_OFF As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents picKIJYUN_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picKIJYUN_OFF As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' These arrays have no initializer, so they stay Nothing until assigned, and indexing one
    ''' earlier throws NullReferenceException.
    ''' </summary>
    Private lblKINSYU1 As Label()
    Private lblKINSYU2 As Label()
    Private lblCASH As Label()
    Private txtMAI2 As TextBox()
    Private txtMAI3 As TextBox()
    Private txtMAI5 As TextBox()
    Private lblMAI3 As Label()
    Private lblMAI4 As Label()
    Private lblMAI5 As Label()
    Private lblKIN1 As Label()
    Private lblKIN2 As Label()
    Private lblKIJUN As Label()

    ''' <summary>
    ''' Both are Public, so other code can read or set them, and as Short they hold only -32768 to
    ''' 32767.
    ''' </summary>
    Public DSP_TORI_CNT As Short
    Public KEISAN_ERROR As Short

    ''' <summary>
    ''' These Integer fields start at 0 until the form's code sets them.
    ''' </summary>
    Private LOAD_SYORI As Integer
    Private KEISAN_SYORI As Integer

End Class
