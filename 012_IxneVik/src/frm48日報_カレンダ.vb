' Holds the calendar form's per-day control arrays, date state and function code, and releases
' designer components when the form is disposed.
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm48日報_カレンダ
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Dim pnlDATE As Panel()           '日付パネル（配列)
    Dim lblDATE As Label()           '日付ラベル（配列)
    Dim picKAKU As PictureBox()      '確定済状態表示(PictureBox) 配列
    Dim datDATE As Date              '日付
    ''' <summary>
    ''' The upper bound of 42 gives 43 elements, indexes 0 to 42.
    ''' </summary>
    Dim strDATE(42) As String        '日付文字列
    Dim KINOU_KUBUN As String        '機能区分（リンク先を指示）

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
            ' This sits in Finally, so the base form still disposes even if components.Dispose
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
