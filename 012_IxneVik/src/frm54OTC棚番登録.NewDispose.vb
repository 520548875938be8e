' Defines a Windows Forms form class: it declares the form's controls as WithEvents fields, keeps
' a few private state values, and handles construction and teardown. The constructor calls
' InitializeComponent. Dispose releases the components container and then always hands off to the
' base Form. Because the control fields are WithEvents, any handler bound to one with Handles
' follows whichever control object is currently assigned to that field.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm54OTC棚番登録
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlSURYO As System.Windows.Forms.Panel
    Friend WithEvents btnDOWN As System.Windows.Forms.Button
    Friend WithEvents pnlBUTTON As System.Windows.Forms.Panel
    Friend WithEvents btnUP As System.Windows.Forms.Button
    Friend WithEvents btnTDAN_UP As System.Windows.Forms.Button
    Friend WithEvents btnTDAN_DWN As System.Windows.Forms.Button
    Friend WithEvents btnTBAN_UP As System.Windows.Forms.Button
    Friend WithEvents btnTBAN_DWN As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents timSTART As System.Windows.Forms.Timer
    Friend WithEvents pnlREPDATE As System.Windows.Forms.Panel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents lblPRDATE As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmbPAGE As System.Windows.Forms.ComboBox
    Friend WithEvents lblTANADAN As System.Windows.Forms.Label
    Friend WithEvents lblTANABAN As System.Windows.Forms.Label
    Friend WithEvents lblSURYO As System.Windows.Forms.Label
    Friend WithEvents lblAIKO1 As System.Windows.Forms.Label
    Friend WithEvents lblJANCD As System.Windows.Forms.Label
    Friend WithEvents btnZAIUPD As System.Windows.Forms.Button
    Friend WithEvents lblERRMSG2 As System.Windows.Forms.Label
    Friend WithEvents btnADD As System.Windows.Forms.Button
    Friend WithEvents btnDANIDO As System.Windows.Forms.Button
    Friend WithEvents pnlIDO As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtIDO_DAN As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtIDO_BAN As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents btnIMPORT As System.Windows.Forms.Button

    ''' <summary>
    ''' Private per-form state with no initializers: the Integers start at 0 and the Strings at
    ''' Nothing, so any read before assignment sees those defaults.
    ''' </summary>
    Dim SELIDX As Integer
    Dim SEQMAX As Integer
    Dim SEL_DATE As String
    Dim SEL_LINE As Integer
    Dim KAKUTEI_KUBUN As Integer
    Dim INPUT_JAN As String
    Dim INPUT_SURYO As Integer
    Dim RENBAN As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライド
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is disposed only on an explicit Dispose, where disposing is True, and
            ' only if it exists; on the finalizer path managed objects are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base Form cleanup still runs if disposing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
