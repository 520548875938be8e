Partial Public Class frm00MAIN
    ''' <summary>
    ''' The 業務選択 keys' pictures as the designer gives them, kept so MENU_BUTTON can draw them again.
    ''' </summary>
    Dim imgFKEY0() As Image
    Dim imgESC0 As Image

    ''' <summary>
    ''' Builds the control arrays of the main menu: btnFKEY(0..19) and pnlFKEY(0..19) are F1 to F20.
    ''' </summary>
    Private Sub HAIRETSU_SETTEI()
        btnFKEY = {btnFKEY01, btnFKEY02, btnFKEY03, btnFKEY04, btnFKEY05, btnFKEY06, btnFKEY07, btnFKEY08, btnFKEY09, btnFKEY10,
                   btnFKEY11, btnFKEY12, btnFKEY13, btnFKEY14, btnFKEY15, btnFKEY16, btnFKEY17, btnFKEY18, btnFKEY19, btnFKEY20}
        pnlFKEY = {pnlFKEY01, pnlFKEY02, pnlFKEY03, pnlFKEY04, pnlFKEY05, pnlFKEY06, pnlFKEY07, pnlFKEY08, pnlFKEY09, pnlFKEY10,
                   pnlFKEY11, pnlFKEY12, pnlFKEY13, pnlFKEY14, pnlFKEY15, pnlFKEY16, pnlFKEY17, pnlFKEY18, pnlFKEY19, pnlFKEY20}
        ReDim imgFKEY0(19)
        For i As Integer = 0 To 19
            imgFKEY0(i) = btnFKEY(i).Image
        Next
        imgESC0 = btnESC.Image
    End Sub
End Class
