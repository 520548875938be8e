' Declares part of this form's controls as Friend WithEvents fields, so event handlers can bind to
' them through Handles clauses. The Inherits line must name the same base class as any other part
' of this class that names one.
Partial Class frm70MNT_基本_子機
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because the fields are WithEvents, assigning a different control to one moves its
    ''' Handles-bound handlers from the old instance to the new one. Replacing a control at runtime
    ''' therefore carries its event wiring with it.
    ''' </summary>
    Friend WithEvents pnlFENRADOR_ON As System.Windows.Forms.Panel
    Friend WithEvents pnlFENRADOR_MODE As System.Windows.Forms.Panel
    Friend WithEvents btnREGUPD As System.Windows.Forms.Button
    Friend WithEvents txtFENRADOR_MODE As System.Windows.Forms.TextBox
    Friend WithEvents Label283 As System.Windows.Forms.Label
    Friend WithEvents lblCOMPORT As System.Windows.Forms.Label
    Friend WithEvents txtCOMPORT As System.Windows.Forms.TextBox
    Friend WithEvents lblFENRADOR_MODE As System.Windows.Forms.Label
    Friend WithEvents radCAT_ON3 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' A ComboBox reports SelectedIndex -1 until an item is selected, so code reading these values
    ''' must handle that case.
    ''' </summary>
    Friend WithEvents cmbPRINTER3 As System.Windows.Forms.ComboBox
    Friend WithEvents pnlTSUSIN As System.Windows.Forms.Panel
    Friend WithEvents Panel24 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Radio buttons exclude each other only among siblings in the same parent container. Giving
    ''' these two different parents would let both be checked together.
    ''' </summary>
    Friend WithEvents radTSUSIN9600 As System.Windows.Forms.RadioButton
    Friend WithEvents radTSUSIN4800 As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnREGIADD As System.Windows.Forms.Button
    ''' <summary>
    ''' A CheckBox starts with Checked as False unless it is set elsewhere.
    ''' </summary>
    Friend WithEvents chkTENPRT As System.Windows.Forms.CheckBox
    Friend WithEvents Label168 As System.Windows.Forms.Label
    Friend WithEvents chkLOGOICHI As System.Windows.Forms.CheckBox
    Friend WithEvents Label159 As System.Windows.Forms.Label
    Friend WithEvents lblGROLY As System.Windows.Forms.Label
    Friend WithEvents txtSmartDetax As System.Windows.Forms.TextBox
    Friend WithEvents Label327 As System.Windows.Forms.Label
    Friend WithEvents Label328 As System.Windows.Forms.Label
    Friend WithEvents pnlGLORY_SUBBTN As System.Windows.Forms.Panel
    Friend WithEvents txtGLORY_SUBBTN As System.Windows.Forms.TextBox
    Friend WithEvents Label190 As System.Windows.Forms.Label
    Friend WithEvents Label191 As System.Windows.Forms.Label
    Friend WithEvents Label326 As System.Windows.Forms.Label
    Friend WithEvents pnlGLORY_SELF As System.Windows.Forms.Panel
    Friend WithEvents txtGLORY_SELF As System.Windows.Forms.TextBox
    Friend WithEvents Label261 As System.Windows.Forms.Label
    Friend WithEvents Label262 As System.Windows.Forms.Label
    Friend WithEvents Label254 As System.Windows.Forms.Label
    Friend WithEvents txtGLORY As System.Windows.Forms.TextBox
    Friend WithEvents Label255 As System.Windows.Forms.Label
    Friend WithEvents Label260 As System.Windows.Forms.Label
    Friend WithEvents lblSUB_KAKUDAI As System.Windows.Forms.Label
    Friend WithEvents cmbSUB_KAKUDAI As System.Windows.Forms.ComboBox
    Friend WithEvents Label338 As System.Windows.Forms.Label
    Friend WithEvents cmbSUB_KAIZOUDO As System.Windows.Forms.ComboBox
    Friend WithEvents chkKINGAKU As System.Windows.Forms.CheckBox
    Friend WithEvents Label293 As System.Windows.Forms.Label
    Friend WithEvents Label334 As System.Windows.Forms.Label
    Friend WithEvents txtSUB_HARAIGO2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSUB_HARAIGO1 As System.Windows.Forms.TextBox
    Friend WithEvents Label341 As System.Windows.Forms.Label
    Friend WithEvents Label340 As System.Windows.Forms.Label
    ''' <summary>
    ''' Friend access lets any code in the assembly, not only this form, read or change this text
    ''' box.
    ''' </summary>
    Friend WithEvents txtPC_KYOYU As System.Windows.Forms.TextBox

End Class
