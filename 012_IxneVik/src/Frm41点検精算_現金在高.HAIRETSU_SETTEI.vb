Partial Public Class Frm41点検精算_現金在高
    Private Sub HAIRETSU_SETTEI()
        '----------------------------------------------------------------------------
        ' 機能：配列への各コントロールオブジェクトの登録（添字0=10,000円 … 9=1円、D_TURI_TB と同じ順）
        '----------------------------------------------------------------------------
        Try
            lblKINSYU1 = {lblKINSYU101, lblKINSYU102, lblKINSYU103, lblKINSYU104, lblKINSYU105, lblKINSYU106, lblKINSYU107, lblKINSYU108, lblKINSYU109, lblKINSYU110}
            lblKINSYU2 = {lblKINSYU201, lblKINSYU202, lblKINSYU203, lblKINSYU204, lblKINSYU205, lblKINSYU206, lblKINSYU207, lblKINSYU208, lblKINSYU209, lblKINSYU210}
            txtMAI2 = {txtMAI201, txtMAI202, txtMAI203, txtMAI204, txtMAI205, txtMAI206, txtMAI207, txtMAI208, txtMAI209, txtMAI210}
            txtMAI3 = {txtMAI301, txtMAI302, txtMAI303, txtMAI304, txtMAI305, txtMAI306, txtMAI307, txtMAI308, txtMAI309, txtMAI310}
            txtMAI5 = {txtMAI501, txtMAI502, txtMAI503, txtMAI504, txtMAI505, txtMAI506, txtMAI507, txtMAI508, txtMAI509, txtMAI510}
            lblMAI3 = {lblMAI301, lblMAI302, lblMAI303, lblMAI304, lblMAI305, lblMAI306, lblMAI307, lblMAI308, lblMAI309, lblMAI310}
            lblMAI4 = {lblMAI401, lblMAI402, lblMAI403, lblMAI404, lblMAI405, lblMAI406, lblMAI407, lblMAI408, lblMAI409, lblMAI410}
            lblMAI5 = {lblMAI501, lblMAI502, lblMAI503, lblMAI504, lblMAI505, lblMAI506, lblMAI507, lblMAI508, lblMAI509, lblMAI510}
            lblKIN1 = {lblKIN101, lblKIN102, lblKIN103, lblKIN104, lblKIN105, lblKIN106, lblKIN107, lblKIN108, lblKIN109, lblKIN110}
            lblKIN2 = {lblKIN201, lblKIN202, lblKIN203, lblKIN204, lblKIN205, lblKIN206, lblKIN207, lblKIN208, lblKIN209, lblKIN210}
            lblKIJUN = {lblKIJUN01, lblKIJUN02, lblKIJUN03, lblKIJUN04, lblKIJUN05, lblKIJUN06, lblKIJUN07, lblKIJUN08, lblKIJUN09, lblKIJUN10}
            For I As Integer = 0 To 9
                txtMAI2(I).ContextMenu = New ContextMenu
                txtMAI3(I).ContextMenu = New ContextMenu
                AddHandler txtMAI2(I).KeyPress, AddressOf txtMAI_KeyPress
                AddHandler txtMAI3(I).KeyPress, AddressOf txtMAI_KeyPress
                AddHandler txtMAI2(I).TextChanged, AddressOf txtMAI_TextChanged
                AddHandler txtMAI3(I).TextChanged, AddressOf txtMAI_TextChanged
            Next
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "HAIRETSU_SETTEI", ex.Message)
        End Try
    End Sub
End Class
