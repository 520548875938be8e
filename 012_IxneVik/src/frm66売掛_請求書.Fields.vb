' Declares the controls and the paging state of a Windows Forms screen that prints through a
' PrintDocument, with both a preview dialog and a print dialog. It is the field half of a partial
' form class. The constructor calls InitializeComponent before any control field is used. Dispose
' releases the components container before the base form disposes itself.
Option Explicit On

Imports System.Data.SqlClient
Imports System.Runtime.CompilerServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm66売掛_請求書
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control is declared WithEvents, so Handles clauses elsewhere in the partial class can
    ''' bind their events directly.
    ''' </summary>
    Friend WithEvents btnPRINT As System.Windows.Forms.Button
    Friend WithEvents btnPREVIEW As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' The preview dialog, the print dialog and the PrintDocument are kept as fields so that
    ''' preview and printing can share one document object.
    ''' </summary>
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblSSTNAM As System.Windows.Forms.Label
    Friend WithEvents lblSIMEYM As System.Windows.Forms.Label
    Friend WithEvents lblSCODE As System.Windows.Forms.Label
    Friend WithEvents lblSNAME As System.Windows.Forms.Label
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents lblJYOKEN2 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' The picture boxes come in _ON and _OFF pairs with matching numbers.
    ''' </summary>
    Friend WithEvents picJYOKEN2_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picJYOKEN2_OFF As System.Windows.Forms.PictureBox
    Friend WithEvents btnFOCUS As System.Windows.Forms.Button
    Friend WithEvents pnlKANJYA_SENTAKU As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblKCODE As System.Windows.Forms.Label
    Friend WithEvents lblKANJYA As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
    Friend WithEvents btnSETTEI As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents picJYOKEN14_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picJYOKEN14_OFF As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents picJYOKEN13_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picJYOKEN13_OFF As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents picJYOKEN12_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picJYOKEN12_OFF As System.Windows.Forms.PictureBox
    Friend WithEvents lblNASHI As System.Windows.Forms.Label
    Friend WithEvents picJYOKEN11_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picJYOKEN11_OFF As System.Windows.Forms.PictureBox
    Friend WithEvents btnCSVFILE As System.Windows.Forms.Button

#Region "メンバー変数宣言"
    ''' <summary>
    ''' All of these fields are per-instance, so each open form keeps its own paging counters.
    ''' </summary>
    Private m_kubun As Integer = 0    ' 処理区分
    ''' <summary>
    ''' Both counters start at 0, which is below the commented range, until a print run sets them.
    ''' </summary>
    Private m_Page As Integer = 0 ' ページ番号 [ 1 .. ]
    Private m_MaxPage As Integer = 0  ' 総ページ数 [ 1 .. ]
    Private m_Ryosyu As Integer = 0 ' 1889 領収書（おなまえ用）と請求書（口座用）は分ける
    Private P1_GYO As Integer = 30
    Private P2_GYO As Integer = 39
    Private OLD_KEY As Integer = -1
    ''' <summary>
    ''' This is a second page counter and total, separate from m_Page and m_MaxPage, with the same 0
    ''' starting value.
    ''' </summary>
    Private mk_Page As Integer = 0 ' ページ番号 [ 1 .. ]
    Private mk_MaxPage As Integer = 0  ' 総ページ数 [ 1 .. ]
    ''' <summary>
    ''' No initializer is given here, so the language defaults these to 0.
    ''' </summary>
    Private Pk1_GYO As Integer
    Private Pk2_GYO As Integer

    Private PRTKBN As String = ""

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures the base form is disposed even if disposing the container
        ' throws.
        Try
            ' Managed components are released only on an explicit Dispose call. The Nothing check
            ' covers a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
