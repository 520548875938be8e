' Declares the controls and per-form state of a sales-entry form, as one part of a
' designer-generated partial class. The arrays group labels and buttons so that keys can be
' addressed by index. The scalar fields hold the screen sub-mode, selected department, entered
' amount, saved form size, screen step and payment type. Key state is read through the imported
' Win32 GetAsyncKeyState.
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm10売上登録
    Inherits System.Windows.Forms.Form

    'コンポーネントのライフタイムを表します
    Private components As System.ComponentModel.IContainer
    Friend WithEvents btnTRIKEY17 As System.Windows.Forms.Button
    Friend WithEvents btnTRIKEY19 As System.Windows.Forms.Button
    Friend WithEvents lblCLOSE As System.Windows.Forms.Label
    Friend WithEvents pnlTRIBASE As System.Windows.Forms.Panel
    Friend WithEvents pnlCANCEL As System.Windows.Forms.Panel
    Friend WithEvents pnlHEADER As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblKANJYA As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Font08 As System.Windows.Forms.Label
    Friend WithEvents Font18n As System.Windows.Forms.Label
    Friend WithEvents Font18 As System.Windows.Forms.Label
    Friend WithEvents Font16 As System.Windows.Forms.Label
    Friend WithEvents Font14 As System.Windows.Forms.Label
    Friend WithEvents Font12 As System.Windows.Forms.Label
    Friend WithEvents Font11 As System.Windows.Forms.Label
    Friend WithEvents Font10 As System.Windows.Forms.Label
    Friend WithEvents Font09 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnlKESSAI As System.Windows.Forms.Panel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox

#Region "変数の定義"
    ''' <summary>
    ''' These arrays stay Nothing until they are assigned, so indexing one earlier throws
    ''' NullReferenceException.
    ''' </summary>
    Private lblTABKEY() As Label '.Text 示す単名 .Tag 合計連番 .BackColor"表示"
    ''' <summary>
    ''' VB arrays start at index 0, so numbering keys 1 to 30 needs an upper bound of at least 30 or
    ''' an offset of one.
    ''' </summary>
    Private btnSHOKEY() As Button '商品のキー 1～30
    Private lblTANKA() As Label '.Text 単価 
    Private btnTABNEB() As Button 'btnTABNEB01～04
    Private btnNEBKEY() As Button '値引きタッチキー
    Private btnTRIKEY() As Button '金種選択の20個
    Private btnKINOU() As Button '機能キー
    Private lblTRINAM() As Label '取引キー名称（1～3）
    Private lblTRIKIN() As Label '取引金額名称（1～3）

    Private strGAMEN_SUB_MODE As String
    Private intSEL_BUMON As Short

    ''' <summary>
    ''' A Short holds only up to 32767; with VB's default overflow checking, assigning a larger
    ''' amount throws OverflowException.
    ''' </summary>
    Private INPUT_KINGAKU As Short '金額入力の値

    Private PKEY_MENU_NO As Integer 'PKEY選択時のメニュー番号

    ''' <summary>
    ''' The saved form width and height start at zero until they are assigned.
    ''' </summary>
    Private SAVE_FORM_WIDTH As Integer
    Private SAVE_FORM_HEIGHT As Integer
    Private GAMEN_STEP As Integer
    Private SHIHARAI_KBN As Integer 'キー、現金、掛売、VT、外部決済

#End Region

    ''' <summary>
    ''' The Keys value is passed as the virtual-key code; a negative result (high bit set) means the
    ''' key is down at the moment of the call.
    ''' </summary>
    <DllImport("user32", EntryPoint:="GetAsyncKeyState", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True)>
    Private Shared Function GetAsyncKeyState(ByVal vKey As System.Windows.Forms.Keys) As Short
    End Function
End Class
