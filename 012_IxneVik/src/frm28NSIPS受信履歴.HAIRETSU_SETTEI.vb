Partial Public Class frm28NSIPS受信履歴
    Private Sub HAIRETSU_SETTEI()
        '１ページ20行の各列ラベルを配列へ（添字0＝1行目）
        lblCYODT = {lblCYODT1, lblCYODT2, lblCYODT3, lblCYODT4, lblCYODT5, lblCYODT6, lblCYODT7, lblCYODT8, lblCYODT9, lblCYODT10, lblCYODT11, lblCYODT12, lblCYODT13, lblCYODT14, lblCYODT15, lblCYODT16, lblCYODT17, lblCYODT18, lblCYODT19, lblCYODT20}
        lblUKENO = {lblUKENO1, lblUKENO2, lblUKENO3, lblUKENO4, lblUKENO5, lblUKENO6, lblUKENO7, lblUKENO8, lblUKENO9, lblUKENO10, lblUKENO11, lblUKENO12, lblUKENO13, lblUKENO14, lblUKENO15, lblUKENO16, lblUKENO17, lblUKENO18, lblUKENO19, lblUKENO20}
        lblKANID = {lblKANID1, lblKANID2, lblKANID3, lblKANID4, lblKANID5, lblKANID6, lblKANID7, lblKANID8, lblKANID9, lblKANID10, lblKANID11, lblKANID12, lblKANID13, lblKANID14, lblKANID15, lblKANID16, lblKANID17, lblKANID18, lblKANID19, lblKANID20}
        lblKANNA = {lblKANNA1, lblKANNA2, lblKANNA3, lblKANNA4, lblKANNA5, lblKANNA6, lblKANNA7, lblKANNA8, lblKANNA9, lblKANNA10, lblKANNA11, lblKANNA12, lblKANNA13, lblKANNA14, lblKANNA15, lblKANNA16, lblKANNA17, lblKANNA18, lblKANNA19, lblKANNA20}
        lblRSPNO = {lblRSPNO1, lblRSPNO2, lblRSPNO3, lblRSPNO4, lblRSPNO5, lblRSPNO6, lblRSPNO7, lblRSPNO8, lblRSPNO9, lblRSPNO10, lblRSPNO11, lblRSPNO12, lblRSPNO13, lblRSPNO14, lblRSPNO15, lblRSPNO16, lblRSPNO17, lblRSPNO18, lblRSPNO19, lblRSPNO20}
        lblUPKBN = {lblUPKBN01, lblUPKBN02, lblUPKBN03, lblUPKBN04, lblUPKBN05, lblUPKBN06, lblUPKBN07, lblUPKBN08, lblUPKBN09, lblUPKBN10, lblUPKBN11, lblUPKBN12, lblUPKBN13, lblUPKBN14, lblUPKBN15, lblUPKBN16, lblUPKBN17, lblUPKBN18, lblUPKBN19, lblUPKBN20}
        lblHOKEN = {lblHOKEN01, lblHOKEN02, lblHOKEN03, lblHOKEN04, lblHOKEN05, lblHOKEN06, lblHOKEN07, lblHOKEN08, lblHOKEN09, lblHOKEN10, lblHOKEN11, lblHOKEN12, lblHOKEN13, lblHOKEN14, lblHOKEN15, lblHOKEN16, lblHOKEN17, lblHOKEN18, lblHOKEN19, lblHOKEN20}
        lblFUTAN = {lblFUTAN01, lblFUTAN02, lblFUTAN03, lblFUTAN04, lblFUTAN05, lblFUTAN06, lblFUTAN07, lblFUTAN08, lblFUTAN09, lblFUTAN10, lblFUTAN11, lblFUTAN12, lblFUTAN13, lblFUTAN14, lblFUTAN15, lblFUTAN16, lblFUTAN17, lblFUTAN18, lblFUTAN19, lblFUTAN20}
        lblYOUKI = {lblYOUKI01, lblYOUKI02, lblYOUKI03, lblYOUKI04, lblYOUKI05, lblYOUKI06, lblYOUKI07, lblYOUKI08, lblYOUKI09, lblYOUKI10, lblYOUKI11, lblYOUKI12, lblYOUKI13, lblYOUKI14, lblYOUKI15, lblYOUKI16, lblYOUKI17, lblYOUKI18, lblYOUKI19, lblYOUKI20}
        '行のどのラベルをクリックしても、その行を選ぶ（Tag＝行の添字）
        For i As Integer = 0 To 19
            For Each L As Label In {lblCYODT(i), lblUKENO(i), lblKANID(i), lblKANNA(i), lblRSPNO(i), lblUPKBN(i), lblHOKEN(i), lblFUTAN(i), lblYOUKI(i)}
                L.Tag = i
                AddHandler L.Click, AddressOf ROW_Click
            Next
        Next
    End Sub

    Private Sub btnUP_Click(sender As Object, e As EventArgs) Handles btnUP.Click
        '前ページ
        If intPAGE > 1 Then
            intPAGE = intPAGE - 1
            Call NSIPS_DATA_HYOUJI()
        End If
    End Sub

    Private Sub btnDOWN_Click(sender As Object, e As EventArgs) Handles btnDOWN.Click
        '次ページ
        If intPAGE < intPAGE_MAX Then
            intPAGE = intPAGE + 1
            Call NSIPS_DATA_HYOUJI()
        End If
    End Sub

    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCLOSE.Click
        Me.Close()
    End Sub
End Class
