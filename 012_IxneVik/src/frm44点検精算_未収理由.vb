' Declares the designer half of a Windows Forms form: the constructor runs InitializeComponent,
' Dispose frees the component container and then the base form, and the WithEvents fields give the
' rest of the class its labels, buttons, panels, combo box, text box and picture box. The Label
' arrays and two integers are per-form state shared with the class's other parts.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm44点検精算_未収理由
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent runs first because the control fields hold Nothing until they are
    ''' assigned, so any code that reads them must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Only managed disposal (disposing True) touches the container, and the Nothing check
            ' covers a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblKANJYA04 As Label
    Friend WithEvents lblKANJYA05 As Label
    Friend WithEvents lblKANJYA06 As Label
    Friend WithEvents lblKANJYA07 As Label
    Friend WithEvents lblKANJYA08 As Label
    Friend WithEvents lblKANJYA09 As Label
    Friend WithEvents lblKANJYA10 As Label
    Friend WithEvents lblYOTEBI10 As Label
    Friend WithEvents lblYOTEBI09 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents lblYOTEBI08 As Label
    Friend WithEvents lblYOTEBI01 As Label
    Friend WithEvents lblYOTEBI07 As Label
    Friend WithEvents lblYOTEBI06 As Label
    Friend WithEvents lblYOTEBI02 As Label
    Friend WithEvents lblYOTEBI05 As Label
    Friend WithEvents lblYOTEBI03 As Label
    Friend WithEvents lblYOTEBI04 As Label
    Friend WithEvents btnDOWN As Button
    Friend WithEvents btnUP As Button
    Friend WithEvents pnlUPDATE As Panel
    Friend WithEvents txtUPD_YOTEBI As TextBox
    Friend WithEvents Label32 As Label
    Friend WithEvents cmbUPD_MIRIYU As ComboBox
    Friend WithEvents Label63 As Label
    Friend WithEvents lblUPD_KANBAN As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents lblUPD_CHOZAI As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents lblUPD_MISKIN As Label
    Friend WithEvents Label57 As Label
    Friend WithEvents lblUPD_UKEBAN As Label
    Friend WithEvents lblUPD_KANJYA As Label
    Friend WithEvents Label60 As Label
    Friend WithEvents Label61 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents btnFOCUS As Button
    Friend WithEvents lblPAGE As Label
    Friend WithEvents btnEND As Button
    Friend WithEvents btnCAN As Button
    Friend WithEvents picHELP As PictureBox
    Friend WithEvents Label1 As Label

    ''' <summary>
    ''' These arrays are Nothing until assigned, so indexing them before then throws.
    ''' </summary>
    Dim lblCHOZAI As Label()
    Dim lblUKEBAN As Label()
    Dim lblKANBAN As Label()
    Dim lblKANJYA As Label()
    Dim lblMISKIN As Label()
    Dim lblMIRIYU As Label()
    Dim lblYOTEBI As Label()

    Dim intSTART As Integer = 0
    Dim intSELIDX As Integer = 0
End Class
