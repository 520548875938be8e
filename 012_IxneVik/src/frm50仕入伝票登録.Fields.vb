' Declares the fields, constructor and disposal for one part of a Windows Forms form class. The
' constructor builds the controls before any other code can touch these fields. The fields hold
' the controls placed on the form, parallel arrays of per-row detail controls, and public settings
' for colors, mode and row count that code outside the class can read or change.
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm50仕入伝票登録
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first so that every WithEvents control field below refers to a
    ''' real control before any handler or caller uses it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if releasing the components
        ' throws.
        Try
            ' Components are released only on an explicit Dispose, where disposing is True, and
            ' only when the container was actually created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses on other members of the partial class attach to these
    ''' controls' events.
    ''' </summary>
    Friend WithEvents txtDENNO As System.Windows.Forms.TextBox
    Friend WithEvents lblDENNO_T As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cmbBUMON As System.Windows.Forms.ComboBox
    Friend WithEvents lblKUBUN1 As System.Windows.Forms.Label
    Friend WithEvents txtKUBUN As System.Windows.Forms.TextBox
    Friend WithEvents lblBUMON As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtDENDT As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cmbDENKBN As System.Windows.Forms.ComboBox
    Friend WithEvents txtDENKBN As System.Windows.Forms.TextBox
    Friend WithEvents lblDENDT As System.Windows.Forms.TextBox
    Friend WithEvents lblDENNO As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lvwSIRDAT As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblDENPYO As System.Windows.Forms.Label
    Friend WithEvents lblRKEY As System.Windows.Forms.Label
    Friend WithEvents btnPRINT As System.Windows.Forms.Button
    Friend WithEvents pnlMEISAI_ALL As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents pnlBUTTON As System.Windows.Forms.Panel
    Friend WithEvents pnlTOTAL As System.Windows.Forms.Panel
    Friend WithEvents lblBIKOU_R As System.Windows.Forms.Label
    Friend WithEvents txtBAIKA_R As System.Windows.Forms.TextBox
    Friend WithEvents lblBAIKA As System.Windows.Forms.Label
    Friend WithEvents pnlBUMON As System.Windows.Forms.Panel
    Friend WithEvents lblTAXKBN As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTAXRIT As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

    ''' <summary>
    ''' The array stays Nothing until it is sized or assigned, and DATELIST_CNT starts at zero
    ''' alongside it.
    ''' </summary>
    Dim DATELIST() As String

    Dim DATELIST_CNT As Integer = 0

    '起動開始フラグ
    Dim START_FLG As Integer = 0

    '明細項目用
    Private lblGYONO() As Label
    ''' <summary>
    ''' These per-row arrays are parallel, so one index selects the same detail row in each. They
    ''' are Nothing until allocated, and indexing them before that throws a NullReferenceException.
    ''' </summary>
    Private txtJANCD() As TextBox
    Private lblKENSK() As Label
    Private txtSURYO() As TextBox
    Private txtGENK2() As TextBox
    Private txtGEKIN() As TextBox
    Private txtBAIKA() As TextBox
    Private lblHINME() As Label
    Private lblBIKOU() As Label
    Private lblZEIKB() As Label
    Private lblZEIRT() As Label

    '画面終了終了フラグ
    Public START_KBN As Integer = 0     '0:←戻る　1:閉じる

    'メイン処理
    Public SYS_ON_COLOR As Color = Color.LightPink
    ''' <summary>
    ''' SYS_ON_COLOR and the two off colors are public fields rather than constants, so callers may
    ''' replace them before or after the form is shown.
    ''' </summary>
    Public SYS_OFF_COLOR As Color = Color.White
    Public SYS_OFF_COLOR2 As Color = Color.AliceBlue
    ''' <summary>
    ''' The mode starts as the string "UPD", and callers can overwrite it.
    ''' </summary>
    Public SYS_DENPYO_MODE As String = "UPD"
    ''' <summary>
    ''' The default detail row count is 15, held in a public field that callers can change.
    ''' </summary>
    Public SYS_DENPYO_GYOSU As Integer = 15
End Class
