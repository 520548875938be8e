' Holds the controls and state of a member-search form: single controls, parallel arrays for
' member rows and kana keys, and paging counters.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm18ポイント会員検索
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblKANJYA11 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblPOINT As System.Windows.Forms.Label
    Friend WithEvents lblTOUGOU_MSG As System.Windows.Forms.Label
    Friend WithEvents btnCANCEL1 As System.Windows.Forms.Button
    Friend WithEvents btnCANCEL2 As System.Windows.Forms.Button
    Friend WithEvents picHYOJI_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picHYOJI_OFF As System.Windows.Forms.PictureBox
    Friend WithEvents btnEND As System.Windows.Forms.Button

    '会員情報
    Dim lblKANJYA() As Label
    ''' <summary>
    ''' At class level, Dim makes these Private fields, and the arrays have no size here, so they
    ''' stay Nothing until assigned.
    ''' </summary>
    Dim lblKANA() As Label
    Dim lblKANID() As Label
    Dim lblTELNO() As Label
    Dim picBARCD() As PictureBox
    'かな50音
    Dim btnKANA() As Button

    ''' <summary>
    ''' Integer fields start at zero until code sets them.
    ''' </summary>
    Dim intPAGE As Integer      '表示している会員の何ページ目か
    Dim intPAGE_MAX As Integer  '表示している会員の最大ページ数
    Dim KANAKEY_SKIP As Integer 'スキップするかな入力された数
End Class
