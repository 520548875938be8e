' Windows Forms form that declares its buttons and panel, calls InitializeComponent in the
' constructor, and frees its component container before disposing the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm60売掛_施設
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnCHOUSEI As System.Windows.Forms.Button
    Friend WithEvents pnlRECOVER As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button

    Private START_KUBUN As Integer

    Private SSTIDX As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Only disposes components on an explicit Dispose call; a finalizer call passes False
            ' and must not touch other managed objects.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally, so base disposal still runs if disposing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
