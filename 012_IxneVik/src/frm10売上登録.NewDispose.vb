' Partial form class holding the form's colour tables, fonts and flags, a constructor that builds
' the designer controls, and a Dispose override that frees the designer's component container
' before the base form cleans up.
Imports System.Runtime.InteropServices
Partial Public Class frm10売上登録
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。

    Dim KINOU_BACK_COLOR(39) As Color
    ''' <summary>
    ''' Declared with upper bound 39, so it holds 40 colours (indices 0 to 39), like the back-colour
    ''' array above.
    ''' </summary>
    Dim KINOU_FORE_COLOR(39) As Color

    Dim fs As System.Drawing.FontStyle = Drawing.FontStyle.Bold
    Dim fs2 As System.Drawing.FontStyle = Drawing.FontStyle.Regular
    Dim f8 As New Font("ＭＳ Ｐゴシック", 8, fs)
    Dim f9 As New Font("ＭＳ Ｐゴシック", 9, fs)
    Dim f10 As New Font("ＭＳ Ｐゴシック", 10, fs)
    Dim f11 As New Font("ＭＳ Ｐゴシック", 11, fs)
    Dim f12 As New Font("ＭＳ Ｐゴシック", 12, fs)
    Dim f14 As New Font("ＭＳ Ｐゴシック", 14, fs)
    Dim f16 As New Font("ＭＳ Ｐゴシック", 16, fs)
    Dim f18 As New Font("ＭＳ Ｐゴシック", 18, fs2)
    ''' <summary>
    ''' These reuse the same Font objects as f9 to f16 rather than creating new ones.
    ''' </summary>
    Dim fw9 As Font = f9
    Dim fw10 As Font = f10
    Dim fw12 As Font = f12
    Dim fw14 As Font = f14
    Dim fw16 As Font = f16

    Dim JIKKOU As Integer = 0
    Dim GS1_128_KBN As Integer = 0

    Dim fMouseOnBtn As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container can be Nothing when the designer added no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
