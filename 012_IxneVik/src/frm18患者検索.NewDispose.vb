' Frees the form's designer components on disposal and holds per-form arrays of labels, picture
' boxes and buttons plus page counters, while the constructor builds the designer layout.
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm18患者検索
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Only a managed dispose with an existing container frees components, and base
            ' disposal still runs in Finally if that throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

#Region "グローバル変数定義エリア"
    ''' <summary>配列コントロール対策</summary>
    Dim lblKANJYA() As Label
    Dim lblKANA() As Label
    Dim lblKANID() As Label
    Dim lblBDAY() As Label
    Dim picBARCD() As PictureBox
    Dim btnKANA() As Button
    Dim intPAGE As Integer
    Dim intPAGE_MAX As Integer
#End Region

    Private KANAKEY_SKIP As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
