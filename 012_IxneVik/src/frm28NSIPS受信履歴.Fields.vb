' Declares the controls and the per-form state for a Windows Forms form whose other parts hold the
' layout and logic. The numbered labels form three groups of twenty: lblUPKBN, lblHOKEN and
' lblFUTAN, each with one extra numbered Label among them. Unsized Label arrays sit beside them,
' along with page counters and the fields that keep the current selection.
Imports System.Data.SqlClient
Imports System.IO                       'FileStream Read Write
Imports System.Text                     'Encoding

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm28NSIPS受信履歴
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The 11–20 labels of each group come before its 01–10 labels. Declaring them WithEvents lets
    ''' Handles clauses in other parts of this partial class attach event handlers to them.
    ''' </summary>
    Friend WithEvents lblFUTAN15 As Label
    Friend WithEvents lblFUTAN16 As Label
    Friend WithEvents lblFUTAN17 As Label
    Friend WithEvents lblFUTAN18 As Label
    Friend WithEvents lblFUTAN19 As Label
    Friend WithEvents lblFUTAN20 As Label
    Friend WithEvents Label89 As Label
    Friend WithEvents lblFUTAN01 As Label
    Friend WithEvents lblFUTAN02 As Label
    Friend WithEvents lblFUTAN03 As Label
    Friend WithEvents lblFUTAN04 As Label
    Friend WithEvents lblFUTAN05 As Label
    Friend WithEvents lblFUTAN06 As Label
    Friend WithEvents lblFUTAN07 As Label
    Friend WithEvents lblFUTAN08 As Label
    Friend WithEvents lblFUTAN09 As Label
    Friend WithEvents lblFUTAN10 As Label
    Friend WithEvents lblHOKEN11 As Label
    Friend WithEvents lblHOKEN12 As Label
    Friend WithEvents lblHOKEN13 As Label
    Friend WithEvents lblHOKEN14 As Label
    Friend WithEvents lblHOKEN15 As Label
    Friend WithEvents lblHOKEN16 As Label
    Friend WithEvents lblHOKEN17 As Label
    Friend WithEvents lblHOKEN18 As Label
    Friend WithEvents lblHOKEN19 As Label
    Friend WithEvents lblHOKEN20 As Label
    Friend WithEvents Label60 As Label
    Friend WithEvents lblHOKEN01 As Label
    Friend WithEvents lblHOKEN02 As Label
    Friend WithEvents lblHOKEN03 As Label
    Friend WithEvents lblHOKEN04 As Label
    Friend WithEvents lblHOKEN05 As Label
    Friend WithEvents lblHOKEN06 As Label
    Friend WithEvents lblHOKEN07 As Label
    Friend WithEvents lblHOKEN08 As Label
    Friend WithEvents lblHOKEN09 As Label
    Friend WithEvents lblHOKEN10 As Label
    Friend WithEvents lblUPKBN11 As Label
    Friend WithEvents lblUPKBN12 As Label
    Friend WithEvents lblUPKBN13 As Label
    Friend WithEvents lblUPKBN14 As Label
    Friend WithEvents lblUPKBN15 As Label
    Friend WithEvents lblUPKBN16 As Label
    Friend WithEvents lblUPKBN17 As Label
    Friend WithEvents lblUPKBN18 As Label
    Friend WithEvents lblUPKBN19 As Label
    Friend WithEvents lblUPKBN20 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents lblUPKBN01 As Label
    Friend WithEvents lblUPKBN02 As Label
    Friend WithEvents lblUPKBN03 As Label
    Friend WithEvents lblUPKBN04 As Label
    Friend WithEvents lblUPKBN05 As Label
    Friend WithEvents lblUPKBN06 As Label
    Friend WithEvents lblUPKBN07 As Label
    Friend WithEvents lblUPKBN08 As Label
    Friend WithEvents lblUPKBN09 As Label
    Friend WithEvents lblUPKBN10 As Label
    ''' <summary>
    ''' Both select buttons, the reset button and the panel are WithEvents as well, so their click
    ''' and other events can be wired with Handles clauses.
    ''' </summary>
    Friend WithEvents btnSELECT1 As Button
    Friend WithEvents btnSELECT2 As Button
    Friend WithEvents btnSEL_RESET As Button
    Friend WithEvents pnlSELECT As Panel

    'コントロール配列 定義

    Dim lblCYODT() As Label
    ''' <summary>
    ''' A class-level Dim is Private. These arrays have no bounds, so each stays Nothing until it is
    ''' assigned, and any indexing before that throws.
    ''' </summary>
    Dim lblUKENO() As Label
    Dim lblKANID() As Label
    Dim lblKANNA() As Label
    Dim lblRSPNO() As Label
    Dim lblUPKBN() As Label
    Dim lblHOKEN() As Label
    Dim lblFUTAN() As Label
    Dim lblYOUKI() As Label

    ''' <summary>
    ''' intPAGE, intPAGE_MAX and intSTART all start at 0 because they have no initializer.
    ''' </summary>
    Private intPAGE As Integer
    Private intPAGE_MAX As Integer

    Private intSTART As Integer

    Private SEL_KANJYA As Integer       '選択した患者ID
    ''' <summary>
    ''' SEL_KANJYA and SEL_UKEBAN start at 0 and SEL_CHOZAI starts as Nothing, so code that reads
    ''' them must allow for no selection yet.
    ''' </summary>
    Private SEL_CHOZAI As String
    Private SEL_UKEBAN As Integer

End Class
