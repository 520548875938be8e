' Defines the form's disposal of its component container, its constructor, and private fields for
' counts, totals and selections, including three 21-slot integer tallies.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only when disposing is true, so a finalizer call touches no
            ' managed objects.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally makes the base Form dispose even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Private intSTART As Integer
    Private intRESNO As Integer
    Private intOTCZAI As Integer
    Private dblBAIRITSU As Double
    Private OTCZAI_KAISHI As String = ""
    Private PRT_MODE As String

    ''' <summary>
    ''' VB arrays are sized by upper bound, so each tally holds indices 0 to 20.
    ''' </summary>
    Private PRT_BUMN(20) As Integer      '部門別数量
    Private PRT_BUMN_GOUKEI As Integer   '部門別総合計
    Private PRT_TORI(20) As Integer      '取区別数量
    Private PRT_TORI_GOUKEI As Integer   '取区別総合計
    Private PRT_GTTL(20) As Integer      '総合計
    Private PRT_SSET_GOUKEI As Integer   '施設総合計
    Private PRT_SSET_ICHI As Integer     '位置

    Private SEL_SHISETSU As Integer     '選択施設
    Private OLD_SHISETSU As String
    Private SEL_KIKAKU As String
    Private OLD_KIKAKU As String
    Private SIRCD As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
