' Declares the controls of a Windows Forms window as fields of a partial form class, so any part
' of the same class can read or change them by name. Each control field is marked WithEvents, so
' methods of the class can attach to that control's events with Handles clauses. Below the
' controls sit private arrays of Label and Button references and a few selection and mode fields.
' Until code in the class assigns them, these arrays and strings are Nothing and the Integer is
' zero. The DesignerGenerated attribute marks the class as maintained by the Windows Forms
' designer.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm26処方せん履歴
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets any code in the same assembly reach these controls. WithEvents means that
    ''' assigning a new control to a field moves its Handles-bound handlers from the old control to
    ''' the new one, and setting the field to Nothing detaches them.
    ''' </summary>
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lblTITLE As Label
    Friend WithEvents btnCLOSE As Button
    Friend WithEvents btnDOWN As Button
    Friend WithEvents btnUP As Button
    Friend WithEvents Panel2 As Panel
    ''' <summary>
    ''' The ten lblMISYU labels are suffixed 1 to 9 and then 0. Code that builds their names from a
    ''' counter must therefore turn the tenth position into suffix 0 rather than 10; for example, a
    ''' counter of 10 must give "lblMISYU0".
    ''' </summary>
    Friend WithEvents lblKAKE_NYUKIN As Label
    Friend WithEvents lblMISYU1 As Label
    Friend WithEvents lblMISYU2 As Label
    Friend WithEvents lblMISYU3 As Label
    Friend WithEvents lblMISYU4 As Label
    Friend WithEvents lblMISYU5 As Label
    Friend WithEvents lblMISYU6 As Label
    Friend WithEvents lblMISYU7 As Label
    Friend WithEvents lblMISYU8 As Label
    Friend WithEvents lblMISYU9 As Label
    Friend WithEvents lblMISYU0 As Label
    Friend WithEvents lblNYUKIN As Label
    ''' <summary>
    ''' Unlike the lblMISYU group, these ten labels are numbered 1 to 10. Because the names differ
    ''' in the middle (NYUKN, not NYUKIN), lblNYUKIN just above is not part of this series.
    ''' </summary>
    Friend WithEvents lblNYUKN1 As Label
    Friend WithEvents lblNYUKN2 As Label
    Friend WithEvents lblNYUKN3 As Label
    Friend WithEvents lblNYUKN4 As Label
    Friend WithEvents lblNYUKN5 As Label
    Friend WithEvents lblNYUKN6 As Label
    Friend WithEvents lblNYUKN7 As Label
    Friend WithEvents lblNYUKN8 As Label
    Friend WithEvents lblNYUKN9 As Label
    Friend WithEvents lblNYUKN10 As Label
    Friend WithEvents Label17 As Label
    ''' <summary>
    ''' Ten labels suffixed 1 to 10 without zero padding, so lblBIKOU1 sorts next to lblBIKOU10 by
    ''' name rather than by position.
    ''' </summary>
    Friend WithEvents lblBIKOU1 As Label
    Friend WithEvents lblBIKOU2 As Label
    Friend WithEvents lblBIKOU3 As Label
    Friend WithEvents lblBIKOU4 As Label
    Friend WithEvents lblBIKOU5 As Label
    Friend WithEvents lblBIKOU6 As Label
    Friend WithEvents lblBIKOU7 As Label
    Friend WithEvents lblBIKOU8 As Label
    Friend WithEvents lblBIKOU9 As Label
    Friend WithEvents lblBIKOU10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label24 As Label
    ''' <summary>
    ''' Declared as UKENO, CYODT and FUTAN triples per row number. A name-based lookup must use the
    ''' exact unpadded suffix, so "lblFUTAN3" rather than "lblFUTAN03".
    ''' </summary>
    Friend WithEvents lblUKENO1 As Label
    Friend WithEvents lblCYODT1 As Label
    Friend WithEvents lblFUTAN1 As Label
    Friend WithEvents lblUKENO2 As Label
    Friend WithEvents lblCYODT2 As Label
    Friend WithEvents lblFUTAN2 As Label
    Friend WithEvents lblUKENO3 As Label
    Friend WithEvents lblCYODT3 As Label
    Friend WithEvents lblFUTAN3 As Label
    Friend WithEvents lblUKENO4 As Label
    Friend WithEvents lblCYODT4 As Label
    Friend WithEvents lblFUTAN4 As Label
    Friend WithEvents lblUKENO5 As Label
    Friend WithEvents lblCYODT5 As Label
    Friend WithEvents lblFUTAN5 As Label
    Friend WithEvents lblUKENO6 As Label
    Friend WithEvents lblCYODT6 As Label
    Friend WithEvents lblFUTAN6 As Label
    Friend WithEvents lblUKENO7 As Label
    Friend WithEvents lblCYODT7 As Label
    Friend WithEvents lblFUTAN7 As Label
    Friend WithEvents lblUKENO8 As Label
    Friend WithEvents lblCYODT8 As Label
    Friend WithEvents lblFUTAN8 As Label
    Friend WithEvents lblUKENO9 As Label
    Friend WithEvents lblCYODT9 As Label
    Friend WithEvents lblFUTAN9 As Label
    Friend WithEvents lblUKENO10 As Label
    Friend WithEvents lblCYODT10 As Label
    ''' <summary>
    ''' The REK labels use two-digit suffixes and are declared in descending row order, which has no
    ''' effect on behaviour. Code that builds their names must pad the row, so row 7 becomes
    ''' "lblREKDAT07"; "lblREKDAT7" would not match any field.
    ''' </summary>
    Friend WithEvents lblREKKBN07 As Label
    Friend WithEvents lblREKKAK07 As Label
    Friend WithEvents lblREKNYU07 As Label
    Friend WithEvents lblREKTIM07 As Label
    Friend WithEvents lblREKFTN07 As Label
    Friend WithEvents lblREKDAT07 As Label
    Friend WithEvents lblREKKBN06 As Label
    Friend WithEvents lblREKKAK06 As Label
    Friend WithEvents lblREKNYU06 As Label
    Friend WithEvents lblREKTIM06 As Label
    Friend WithEvents lblREKFTN06 As Label
    Friend WithEvents lblREKDAT06 As Label
    Friend WithEvents lblREKKBN05 As Label
    Friend WithEvents lblREKKAK05 As Label
    Friend WithEvents lblREKNYU05 As Label
    Friend WithEvents lblREKTIM05 As Label
    Friend WithEvents lblREKFTN05 As Label
    Friend WithEvents lblREKDAT05 As Label
    Friend WithEvents lblREKKBN04 As Label
    Friend WithEvents lblREKKAK04 As Label
    Friend WithEvents lblREKNYU04 As Label
    Friend WithEvents lblREKTIM04 As Label
    Friend WithEvents lblREKFTN04 As Label
    Friend WithEvents lblREKDAT04 As Label
    Friend WithEvents lblREKKBN03 As Label
    Friend WithEvents lblREKKAK03 As Label
    Friend WithEvents lblREKNYU03 As Label
    Friend WithEvents lblREKTIM03 As Label
    Friend WithEvents lblREKFTN03 As Label
    Friend WithEvents lblREKDAT03 As Label
    Friend WithEvents lblREKKBN02 As Label
    Friend WithEvents lblREKKAK02 As Label
    Friend WithEvents lblREKNYU02 As Label
    Friend WithEvents lblREKTIM02 As Label
    Friend WithEvents lblREKFTN02 As Label
    Friend WithEvents lblREKDAT02 As Label
    Friend WithEvents lblREKKBN01 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents lblREKKBN15 As Label
    Friend WithEvents lblREKKAK15 As Label
    Friend WithEvents lblREKNYU15 As Label
    Friend WithEvents lblREKTIM15 As Label
    Friend WithEvents lblREKFTN15 As Label
    Friend WithEvents lblREKDAT15 As Label
    Friend WithEvents lblREKKBN14 As Label
    Friend WithEvents lblREKKAK14 As Label
    Friend WithEvents lblREKNYU14 As Label
    Friend WithEvents lblREKTIM14 As Label
    Friend WithEvents lblREKFTN14 As Label
    Friend WithEvents lblREKDAT14 As Label
    Friend WithEvents lblREKKBN13 As Label
    Friend WithEvents lblREKKAK13 As Label
    Friend WithEvents lblREKNYU13 As Label
    Friend WithEvents lblREKTIM13 As Label
    Friend WithEvents lblREKFTN13 As Label
    Friend WithEvents lblREKDAT13 As Label
    Friend WithEvents lblREKKBN12 As Label
    Friend WithEvents lblREKKAK12 As Label
    Friend WithEvents lblREKNYU12 As Label
    Friend WithEvents lblREKTIM12 As Label
    Friend WithEvents lblREKFTN12 As Label
    Friend WithEvents lblREKDAT12 As Label
    Friend WithEvents lblREKKBN11 As Label
    Friend WithEvents lblREKKAK11 As Label
    Friend WithEvents lblREKNYU11 As Label
    Friend WithEvents lblREKTIM11 As Label
    Friend WithEvents lblREKFTN11 As Label
    Friend WithEvents lblREKDAT11 As Label
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents lblPAGE2 As Label
    Friend WithEvents btnDOWN2 As Button
    Friend WithEvents btnUP2 As Button
    ''' <summary>
    ''' Fifteen lblREKRNO labels, 01 to 15, declared out of order. Field order in a class has no
    ''' effect on layout or lookup; position and z-order come from the properties and the order in
    ''' which controls are added to their container.
    ''' </summary>
    Friend WithEvents lblREKRNO13 As Label
    Friend WithEvents lblREKRNO15 As Label
    Friend WithEvents lblREKRNO10 As Label
    Friend WithEvents lblREKRNO14 As Label
    Friend WithEvents lblREKRNO09 As Label
    Friend WithEvents lblREKRNO08 As Label
    Friend WithEvents lblREKRNO12 As Label
    Friend WithEvents lblREKRNO07 As Label
    Friend WithEvents lblREKRNO11 As Label
    Friend WithEvents lblREKRNO06 As Label
    Friend WithEvents lblREKRNO05 As Label
    Friend WithEvents lblREKRNO04 As Label
    Friend WithEvents lblREKRNO03 As Label
    Friend WithEvents lblREKRNO02 As Label
    Friend WithEvents lblREKRNO01 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents lblRIYU10 As Label
    Friend WithEvents lblRIYU9 As Label
    Friend WithEvents lblRIYU8 As Label
    Friend WithEvents lblRIYU7 As Label
    Friend WithEvents lblRIYU6 As Label
    Friend WithEvents lblRIYU5 As Label
    Friend WithEvents lblRIYU4 As Label
    Friend WithEvents lblRIYU3 As Label
    Friend WithEvents lblRIYU2 As Label
    Friend WithEvents lblRIYU1 As Label
    Friend WithEvents btnKAKE_RESET As Button
    ''' <summary>
    ''' Here the row number follows "BIKO2" with no padding, so lblBIKO21 is row 1 and lblBIKO215 is
    ''' row 15. A prefix match on "lblBIKO21" also catches lblBIKO210 through lblBIKO215, so any
    ''' lookup must compare whole names.
    ''' </summary>
    Friend WithEvents lblBIKO215 As Label
    Friend WithEvents lblBIKO214 As Label
    Friend WithEvents lblBIKO213 As Label
    Friend WithEvents lblBIKO212 As Label
    Friend WithEvents lblBIKO211 As Label
    Friend WithEvents lblBIKO210 As Label
    Friend WithEvents lblBIKO29 As Label
    Friend WithEvents lblBIKO28 As Label
    Friend WithEvents lblBIKO27 As Label
    Friend WithEvents lblBIKO26 As Label
    Friend WithEvents lblBIKO25 As Label
    Friend WithEvents lblBIKO24 As Label
    Friend WithEvents lblBIKO23 As Label
    Friend WithEvents lblBIKO22 As Label
    Friend WithEvents lblBIKO21 As Label
    Friend WithEvents Label13 As Label
    ''' <summary>
    ''' These labels come in _MOTO and _SAKI pairs sharing a stem: UKEDT, UKETM, UKENO, CYODT,
    ''' FUTAN, NYUKN and MISYU. Code that handles one side of a pair by building its name must
    ''' change only the suffix.
    ''' </summary>
    Friend WithEvents lblUKEDT_SAKI As Label
    Friend WithEvents lblUKEDT_MOTO As Label
    Friend WithEvents lblFUTAN_SAKI As Label
    Friend WithEvents lblCYODT_SAKI As Label
    Friend WithEvents lblUKENO_SAKI As Label
    Friend WithEvents lblFUTAN_MOTO As Label
    Friend WithEvents lblCYODT_MOTO As Label
    Friend WithEvents lblUKENO_MOTO As Label
    Friend WithEvents Label79 As Label
    Friend WithEvents Label78 As Label
    Friend WithEvents Label77 As Label
    Friend WithEvents Label76 As Label
    Friend WithEvents lblUKETM_SAKI As Label
    Friend WithEvents lblUKETM_MOTO As Label
    Friend WithEvents Label57 As Label
    Friend WithEvents Label56 As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents lblNYUKN_SAKI As Label
    Friend WithEvents lblNYUKN_MOTO As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents lblMISYU_SAKI As Label
    Friend WithEvents lblMISYU_MOTO As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents lblHENKO_MSG As Label
    Friend WithEvents picHELP As PictureBox
    Friend WithEvents lblGUIDE2 As Label
    Friend WithEvents lblGUIDE1 As Label
    Friend WithEvents btnRZPT_TORIKESHI As Button
    Friend WithEvents btnKAKE_KEIJYOU As Button
    Friend WithEvents btnKAKEDEL As Button
    Friend WithEvents btnNYUKIN_TORIKESHI As Button
    Friend WithEvents btnKAKE_RESET2 As Button
    Friend WithEvents lblTAISYO As Label
    Friend WithEvents timMEMO As Timer
    Friend WithEvents btnMEMO As Button
    Friend WithEvents pnlHYOUJI As Panel
    Friend WithEvents picHYOUJI_ON As PictureBox
    Friend WithEvents picHYOUJI_OFF As PictureBox

    ''' <summary>
    ''' Each array holds Label references. If an element is set to one of the named labels, writing
    ''' Text through the element changes that same control, because Label is a reference type. Until
    ''' assigned, an array is Nothing, and indexing it throws NullReferenceException.
    ''' </summary>
    Private lblCYODT() As Label
    Private lblUKENO() As Label
    Private lblUKEDT() As Label
    Private lblUKETM() As Label
    Private lblFUTAN() As Label
    Private lblNYUKN() As Label
    Private lblMISYU() As Label
    Private lblBIKOU() As Label
    Private lblRIYU() As Label
    Private btnKANA() As Button

    ''' <summary>
    ''' VB arrays start at index 0. If the 01 to 15 REK labels are stored in order, label 07 lands
    ''' at index 6, unless index 0 is left unused and the array is declared with an upper bound of
    ''' 15.
    ''' </summary>
    Private lblREKKBN() As Label
    Private lblREKRNO() As Label
    Private lblREKDAT() As Label
    Private lblREKTIM() As Label
    Private lblREKFTN() As Label
    Private lblREKNYU() As Label
    Private lblREKKAK() As Label
    Private lblBIKO2() As Label


    ''' <summary>
    ''' SEL_IDX defaults to 0, which is also a valid array index, so the value 0 alone cannot mean
    ''' that nothing is selected.
    ''' </summary>
    Private SEL_IDX As Integer
    ''' <summary>
    ''' These strings start as Nothing. Calling an instance method such as Trim or Substring on them
    ''' before they are assigned throws NullReferenceException, although VB's = operator treats
    ''' Nothing as equal to an empty string.
    ''' </summary>
    Private SEL_RNO As String
    Private SEL_CHDAT As String
    ''' <summary>
    ''' Like the selection fields, these are Nothing until set. Being Private, they are shared only
    ''' among the partial declarations of this one form class and are per-instance, so two open
    ''' instances of the form keep separate values.
    ''' </summary>
    Private strMODE As String
    Private strKUBUN As String
End Class
