' Declares form-level fields for a designer-generated Windows Forms form, including a button array
' and a fixed-size string array.
Option Explicit On

Imports NonMailNet

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm70MNT_基本_子機
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    '-----------------------------------------------------------
    '----PrintImageボタンスタート----入力項目----
    Private intSTART As Integer

    ''' <summary>
    ''' Declared without bounds, so it stays Nothing until code assigns or ReDims it.
    ''' </summary>
    Dim btnKINOU() As Button
    ''' <summary>
    ''' Upper bound 39 gives 40 elements, indexed 0 through 39.
    ''' </summary>
    Dim strKINOU(39) As String

End Class
