Module mod35MISYU_RIYU

    ''' <summary>
    ''' The reasons for unpaid amounts used so far (DM_RZPT.D1120), as the choices of cmbRIYU
    ''' (frm35未収理由, frm44点検精算_未収理由).
    ''' </summary>
    Public Sub MISYU_RIYU_LIST(ByVal cmbRIYU As ComboBox)
        cmbRIYU.Items.Clear()
        Try
            Dim RS As ADODB.Recordset = MSTDB.Execute("SELECT DISTINCT D1120 FROM DM_RZPT WHERE D1120 <> '' ORDER BY D1120")
            Do While RS.EOF = False
                cmbRIYU.Items.Add(CStr(RS.Fields("D1120").Value))
                RS.MoveNext()
            Loop
            RS.Close()
        Catch ex As Exception
            ERROR_MESSAGE(SYS_FORM_NAME, "MISYU_RIYU_LIST", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The payment date entered (yyyyMMdd or a date) as yyyy/MM/dd; "" when empty, Nothing when it is
    ''' no date.
    ''' </summary>
    Public Function MISYU_YOTEI_HENSYU(ByVal strYOTEI As String) As String
        strYOTEI = strYOTEI.Trim
        If strYOTEI = "" Then Return ""
        If strYOTEI.Length = 8 And IsNumeric(strYOTEI) Then strYOTEI = HIDUKE_HENSYU(strYOTEI)
        If Not IsDate(strYOTEI) Then Return Nothing
        Return CDate(strYOTEI).ToString("yyyy/MM/dd")
    End Function

End Module
