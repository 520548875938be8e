' Holds the form's fields, a constructor running InitializeComponent, and a Dispose override that
' releases the component container before the base form disposes.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm61売掛_患者
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Dim KNJAIDX As Integer
    Dim KURIKOSHI As Integer
    Dim KURIKOSHI_GAKU As Integer
    Dim CHOSEI As Integer
    Dim CHOSEI_GAKU As Integer

    ''' <summary>
    ''' Declared unsized, so it stays Nothing until an array is assigned.
    ''' </summary>
    Dim btnKANA() As Button

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form still disposes even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
