' Declares control-array fields (labels, panels, picture boxes, buttons) on the form class, where
' every method of the class can reach them; with no size given, each array stays Nothing until it
' is assigned.
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports OpenPOS98

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm23処方せん照会
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    '---オブジェクト変数

    Dim lblBADAY() As System.Windows.Forms.Label
    ''' <summary>
    ''' Dim at class level makes these fields Private to the form.
    ''' </summary>
    Dim lblMISYU() As System.Windows.Forms.Label
    Dim lblKENSU() As System.Windows.Forms.Label
    Dim lblKEIJO() As System.Windows.Forms.Label
    Dim lblSEXKB() As System.Windows.Forms.Label
    Dim pnlTECYO() As System.Windows.Forms.Panel
    Dim picSANT() As System.Windows.Forms.PictureBox

    Dim pnlMEMO() As System.Windows.Forms.Panel
    Dim picMEMO() As System.Windows.Forms.PictureBox
    Dim lblSANT() As System.Windows.Forms.Label
    Dim btnKANA() As System.Windows.Forms.Button

End Class
