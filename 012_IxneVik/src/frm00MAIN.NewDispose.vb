' Declares the main form's public integer and string fields, builds its designer controls in the
' constructor, and frees its component container when disposed.
Imports System.Media   ' 再生用に必要
Imports System.Net    ' WebClient
Imports System.IO.Ports
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Drawing.Text
Imports System.Math
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Partial Public Class frm00MAIN
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。

    Public JIKKOU As Integer = 0
    Public timSERVER_START As Integer = 0
    Public timSERVER_NIGHT_START As Integer = 0
    Public strTIME1 As String = ""
    Public strTIME2 As String = ""
    Public strTIME3 As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit dispose, when disposing is True, not
            ' during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form still disposes even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
