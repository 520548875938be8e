' Holds the control fields for a Windows Forms form, declared as one partial piece of the class
' and marked designer-generated. Individually named panels, picture boxes, labels, buttons and a
' timer are declared WithEvents so that Handles clauses can attach to them. Alongside them sit
' unsized arrays of the same control types, so that numbered controls can be reached by index. Two
' page counters and an integer flag are the form's own shared state.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm23処方せん選択
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Standard designer container. Components placed in it can be disposed together with the form,
    ''' and it stays Nothing until something assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents means any Handles clause follows this field. Assigning a new control to it moves
    ''' those handlers to the new control and detaches them from the old one.
    ''' </summary>
    Friend WithEvents picTECYO6 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlTECYO5 As System.Windows.Forms.Panel
    Friend WithEvents picTECYO5 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlTECYO4 As System.Windows.Forms.Panel
    Friend WithEvents picTECYO4 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlTECYO3 As System.Windows.Forms.Panel
    Friend WithEvents picTECYO3 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlTECYO2 As System.Windows.Forms.Panel
    Friend WithEvents picTECYO2 As System.Windows.Forms.PictureBox
    Friend WithEvents picTECYO1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlTECYO1 As System.Windows.Forms.Panel
    Friend WithEvents pnlMEMO10 As System.Windows.Forms.Panel
    Friend WithEvents picMEMO10 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlMEMO9 As System.Windows.Forms.Panel
    Friend WithEvents picMEMO9 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlMEMO8 As System.Windows.Forms.Panel
    Friend WithEvents picMEMO8 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlMEMO7 As System.Windows.Forms.Panel
    Friend WithEvents picMEMO7 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlMEMO6 As System.Windows.Forms.Panel
    Friend WithEvents picMEMO6 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlMEMO5 As System.Windows.Forms.Panel
    Friend WithEvents picMEMO5 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlMEMO4 As System.Windows.Forms.Panel
    Friend WithEvents picMEMO4 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlMEMO3 As System.Windows.Forms.Panel
    Friend WithEvents picMEMO3 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlMEMO2 As System.Windows.Forms.Panel
    Friend WithEvents picMEMO2 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlMEMO1 As System.Windows.Forms.Panel
    Friend WithEvents picMEMO1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblMEMO As System.Windows.Forms.Label
    Friend WithEvents pnlMEMOMSG As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Timer raises Tick only while Enabled is True, and the Tick handler runs on the UI thread,
    ''' so it may touch these controls directly.
    ''' </summary>
    Friend WithEvents timMEMO As System.Windows.Forms.Timer
    Friend WithEvents lblEND As System.Windows.Forms.Label
    ''' <summary>
    ''' The two picture boxes suffixed _OFF and _ON appear to hold alternate images for one state.
    ''' </summary>
    Friend WithEvents picSANT_OFF As System.Windows.Forms.PictureBox
    Friend WithEvents picSANT_ON As System.Windows.Forms.PictureBox
    Friend WithEvents lblSANT1 As System.Windows.Forms.Label
    Friend WithEvents lblSANT2 As System.Windows.Forms.Label
    Friend WithEvents lblSANT3 As System.Windows.Forms.Label
    Friend WithEvents lblSANT4 As System.Windows.Forms.Label
    Friend WithEvents lblSANT5 As System.Windows.Forms.Label
    Friend WithEvents lblSANT6 As System.Windows.Forms.Label
    Friend WithEvents lblSANT7 As System.Windows.Forms.Label
    Friend WithEvents lblSANT8 As System.Windows.Forms.Label
    Friend WithEvents lblSANT9 As System.Windows.Forms.Label
    Friend WithEvents lblSANT10 As System.Windows.Forms.Label
    ''' <summary>
    ''' Numbered labels one to ten repeat for the HOKEN and SANT groups. Changing the count means
    ''' touching both the named fields and any array built from them.
    ''' </summary>
    Friend WithEvents lblHOKEN1 As System.Windows.Forms.Label
    Friend WithEvents lblHOKEN2 As System.Windows.Forms.Label
    Friend WithEvents lblHOKEN3 As System.Windows.Forms.Label
    Friend WithEvents lblHOKEN4 As System.Windows.Forms.Label
    Friend WithEvents lblHOKEN5 As System.Windows.Forms.Label
    Friend WithEvents lblHOKEN6 As System.Windows.Forms.Label
    Friend WithEvents lblHOKEN7 As System.Windows.Forms.Label
    Friend WithEvents lblHOKEN8 As System.Windows.Forms.Label
    Friend WithEvents lblHOKEN9 As System.Windows.Forms.Label
    Friend WithEvents lblHOKEN10 As System.Windows.Forms.Label
    Friend WithEvents btnICHIBU As System.Windows.Forms.Button
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
    Friend WithEvents btnGOUKEI As System.Windows.Forms.Button
    Friend WithEvents lblKAKE As System.Windows.Forms.Label

    ''' <summary>
    ''' Declared with Dim at class level, so these arrays are Private and start as Nothing. Indexing
    ''' one before it is assigned throws NullReferenceException, and once set its bounds fix how
    ''' many rows can be addressed.
    ''' </summary>
    Dim lblCYODT() As Label
    Dim lblUKENO() As Label
    Dim lblKANID() As Label
    Dim lblNAMBK() As Label
    Dim lblNAMKA() As Label
    Dim lblKANNA() As Label
    Dim lblHOKEN() As Label
    Dim lblSEXKB() As Label
    Dim lblBADAY() As Label
    Dim lblMISYU() As Label
    Dim lblKEIJO() As Label
    Dim lblBIKOU() As Label
    Dim pnlTECYO() As Panel
    Dim picSANT() As PictureBox
    Dim pnlMEMO() As Panel
    Dim picMEMO() As PictureBox
    Dim lblSANT() As Label

    ''' <summary>
    ''' Integer fields start at 0, so intPAGE begins at 0 until set. Keeping it between its lower
    ''' bound and intPAGE_MAX is left to the code that assigns them.
    ''' </summary>
    Dim intPAGE As Integer
    Dim intPAGE_MAX As Integer

    ''' <summary>
    ''' Starts at 0 like any Integer field.
    ''' </summary>
    Dim ICHIBU_KBN As Integer 'ひょっとして一部支払なんだぜ                   '21.02.03(水) 一部支払合算  ☆ ひょっとして一部支払い有りなのかェン
End Class
