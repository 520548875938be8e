' Builds the form's controls on construction and, when disposing, releases the designer's
' components before the base form cleans up.
Partial Public Class frm23処方せん照会
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private KANAKEY_SKIP As Integer = 0
    Dim ICHIBU_KBN As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on explicit disposal, and only when the designer created
        ' the container.
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
