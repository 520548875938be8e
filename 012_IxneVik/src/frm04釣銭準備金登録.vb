' A Windows Forms form that declares its controls as WithEvents fields, along with several unsized
' arrays of labels and text boxes and four Integer state fields. Dispose frees the designer's
' component container before the base form is disposed, and the constructor does nothing but call
' InitializeComponent.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm04釣銭準備金登録
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is still disposed if disposing the container
        ' throws.
        Try
            ' When disposing is False, as on the finalizer path, the managed container is left
            ' alone and only the base cleanup runs.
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
    ''' WithEvents lets methods attach to these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents lblCash9 As Label
    Friend WithEvents lblMSG As Label
    Friend WithEvents btnDRAWER As Button
    Friend WithEvents btnHOZON As Button
    Friend WithEvents timSTART As System.Windows.Forms.Timer
    Friend WithEvents picTENKEY As PictureBox
    Friend WithEvents picHELP As PictureBox
    Friend WithEvents picGOUKEI As PictureBox
    Friend WithEvents Label2 As Label
    Friend WithEvents picSEL1_ON As PictureBox
    Friend WithEvents picSEL1_OFF As PictureBox
    Friend WithEvents Label21 As Label
    Friend WithEvents picSEL2_ON As PictureBox
    Friend WithEvents picSEL2_OFF As PictureBox
    Friend WithEvents Label3 As Label
    Friend WithEvents picSEL3_ON As PictureBox
    Friend WithEvents picSEL3_OFF As PictureBox
    Friend WithEvents Label5 As Label
    Friend WithEvents lblPRINT As Label
    Friend WithEvents picPRINT_ON As PictureBox
    Friend WithEvents picPRINT_OFF As PictureBox
    Friend WithEvents Label7 As Label
    Friend WithEvents btnSELF_ZAI As Button
    Friend WithEvents lblMAITTL2 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents picGOUKEI_ON As PictureBox
    Friend WithEvents picGOUKEI_OFF As PictureBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents pnlGOUKEI As Panel

#Region "定数、変数定義"

    ''' <summary>
    ''' These arrays have no size, so they stay Nothing until an array is assigned, and indexing
    ''' them before then throws a NullReferenceException.
    ''' </summary>
    Private lblKINSYU() As Label
    Private lblCASH() As Label
    Private txtMAISU2() As TextBox
    Private lblMAISU2() As Label
    Private lblKINGAKU2() As Label

    ''' <summary>
    ''' Integer fields start at zero until something sets them.
    ''' </summary>
    Private intNYUKIN_SUMI As Integer
    Private CASH_FORM_END As Integer
    Private START_KUBUN As Integer
    Private TOTAL_KUBUN As Integer

#End Region
#Region "フォームカスタマイズ及び各種イベント処理"
    Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub
#End Region
End Class
