Partial Public Class frm50仕入伝票登録
    ''' <summary>
    ''' Looks up the item of line intGYO (its code already padded by the caller) and fills the line's
    ''' name, unit cost, price, tax class and rate, as JAN_CODE_CHECK does in frm54OTC棚番登録 and
    ''' frm54OTC店間移動. An unknown code is refused with a message and False.
    ''' </summary>
    Private Function JANCODE_CHECK(ByVal intGYO As Short, ByVal strKUBUN As String) As Boolean
        If M_ITEM_GET(txtJANCD(intGYO).Text) = False Then
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "商品コードが商品マスタに登録されていません", True)
            txtJANCD(intGYO).SelectAll()
            Return False
        End If
        lblHINME(intGYO).Text = M_ITEM.D0020
        txtBAIKA(intGYO).Text = M_ITEM.D0050
        If txtGENK2(intGYO).Text = "" Then txtGENK2(intGYO).Text = M_ITEM.D0060
        If txtSURYO(intGYO).Text = "" Then txtSURYO(intGYO).Text = "1"
        lblZEIKB(intGYO).Text = ""
        lblZEIRT(intGYO).Text = "0"
        If M_BUMN_GET(M_ITEM.D0070) Then
            lblZEIKB(intGYO).Text = Mid("外内非", Val(M_BUMN.D0050) + 1, 1)
            lblZEIRT(intGYO).Text = M_BUMN.D0090
        End If
        txtGEKIN(intGYO).Text = Val(txtSURYO(intGYO).Text) * Val(txtGENK2(intGYO).Text)
        Return True
    End Function
End Class
