' Declares a form with checkbox, label, panel and textbox fields, plus arrays of labels and
' textboxes, a count and a string array; the constructor builds the controls, and Dispose releases
' the container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm94IMPORT
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents chkDATADEL As System.Windows.Forms.CheckBox
    Friend WithEvents lblDELMSG As System.Windows.Forms.Label
    Friend WithEvents chkTITLE As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlDELKBN As System.Windows.Forms.Panel
    Friend WithEvents txtKOU02 As System.Windows.Forms.TextBox

    Dim lblKOUMOKU() As Label

    Dim txtKOUMOKU() As TextBox

    Dim txtVALUE() As TextBox

    Dim intKOUMOKUSU As Integer

    Dim FILE_INFO() As String

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on an explicit dispose and when it exists, never on a
            ' finalizer-driven call.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even if releasing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
