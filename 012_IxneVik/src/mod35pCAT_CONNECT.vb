''' <summary>
''' Settings handed to the pCAT "dranoNor" web connector (frm33pCAT) and the results it returns.
''' </summary>
Module mod35pCAT_CONNECT
    Public Structure DRANONOR_ONSUCCESS_REC
        Dim OrderID As String
        Dim ReceiptNum As String
        Dim RefApproved As String
        Dim RefForwarded As String
        Dim RefForwardedName As String
        Dim Card As String
        Dim Expire As String
        Dim CardBrand As String
        Dim RegistDate As String
        Dim AID As String
        Dim AC_MemberID As String
        Dim PayID As String
        Dim TermCode As String
        Dim Merchant As String
        Dim MerchantTel As String
        Dim ApplicationLabel As String
        Dim Signature As String
    End Structure
    Public Structure DRANONOR_ONMESSAGE_REC
        Dim statuscd As String
        Dim message As String
    End Structure
    Public Structure DRANONOR_ONERROR_REC
        Dim errorcd As String
        Dim message As String
        Dim method As String
    End Structure

    Public DRANONOR_ONSUCCESS_RET As DRANONOR_ONSUCCESS_REC
    Public DRANONOR_ONMESSAGE_RET As DRANONOR_ONMESSAGE_REC
    Public DRANONOR_ONERROR_RET As DRANONOR_ONERROR_REC

    Public DRANONOR_JOB As String                   '有効性判定／売上／取消／返品
    Public DRANONOR_AMOUNT As Integer
    Public DRANONOR_METHOD As Integer
    Public DRANONOR_PTIMES As Integer
    Public DRANONOR_PRERECEIPT_NUM As String = ""
    Public DRANONOR_ENDPOINTADDRESS As String
    Public DRANONOR_CERTFICATIONCD As String
    Public DRANONOR_ORDERID As Integer
    Public DRANONOR_RECEIPT As Boolean
    Public DRANONOR_USEPAYID As Boolean
    Public DRANONOR_OPT1 As String
    Public DRANONOR_OPT2 As String
    Public DRANONOR_OPT3 As String
    Public DRANONOR_OPT4 As String
    Public DRANONOR_OPT5 As String
    Public DRANONOR_SUCCESS As String               '"OK" once the payment succeeded
    Public DRANONOR_METHOD_RET As String            '"" / "KANRYO" / "ERROR"
    Public DRANONOR_ONMESSAGE_17 As Integer
    Public DRANONOR_ONMESSAGE_18 As Integer
End Module
