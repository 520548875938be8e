''' <summary>
''' The payment handed to the OPOS CAT terminal screens (frm37Fenrador, frm37Vesca, frm38Stera) and their result.
''' </summary>
Module mod37Fenrador
    ''' <summary>PaymentMedia: no payment medium given (OPOS CAT).</summary>
    Public Const CAT_MEDIA_NONDEFINE As Integer = 0

    Public FENRADOR_CONECT_MODE As Integer          'DevType of HKCU\Software\Fenrador\Config\Device
    Public FENRADOR_OPEN_CLAIM As Integer           '1 while the device is open and claimed
    Public FENRADOR_KESSAI_MODE As String           'クレジット／電子マネー／ＱＲコード …
    Public FENRADOR_KESSAI_KINOU As String          '売上／取消 …
    Public FENRADOR_KESSAI_BRAND As String
    Public FENRADOR_KESSAI_AMOUNT As Integer
    Public FENRADOR_KESSAI_OTHERS As Integer
    Public FENRADOR_KESSAI_TIMOUT As Integer        'ms
    Public FENRADOR_KESSAI_RET As Integer
    Public FENRADOR_KESSAI_DATE As String
    Public FENRADOR_KESSAI_SLIPNO As String
End Module
