' Builds signed JSON-style request bodies and parses flat JSON-style responses for a payment
' service's sign-in, pay, pay query, revoke, refund and service-detect calls, holding every
' request and result in module-level structures. Each *_REQUEST_PARA_SET function reads its
' request structure and joins chosen fields as Name=value pairs with "&" plus a closing key pair.
' It stores the uppercase MD5 hex of that text in the structure's Sign and returns the body text
' to its caller. Each *_RESULT_PARA_SET sub takes response text and copies the keys it recognises
' into the matching result structure. The sign-in request is signed with a fixed literal key,
' while the other requests that carry a Sign use SecretKey from the parsed sign-in result, so the
' sign-in response must be parsed before those bodies are built. Trade-type codes in responses
' become display text through GET_TRADETYPE_NAME, which also records a number in TRADETYPE_NO.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Module mod36StarPay

    Public STARPAY_ACCESS_MODE As String
    ''' <summary>
    ''' Set as a side effect by GET_TRADETYPE_NAME each time a trade-type code is mapped, so it
    ''' holds the number (0 to 13, or 99 for an unknown code) of the most recently parsed TradeType,
    ''' whichever result structure that came from.
    ''' </summary>
    Public TRADETYPE_NO As Integer

    '請求・制御関連
    Structure STARPAY_SIGNIN_REQUEST_PARA '【サインイン要求】
        Dim Nonce As String             '摩擦抑止文字
        Dim Sign As String              '署名
        Dim AppVersion As String        'APPのバージョン
        Dim DeviceId As String          'デバイスID
        Dim DeviceModel As String       '機種
        Dim DeviceNo As String          'デバイス S/N
        Dim LicenseNo As String         'ライセンス番号
    End Structure
    ''' <summary>
    ''' The caller fills these fields before STARPAY_SIGNIN_REQUEST_PARA_SET runs; that function
    ''' signs only the non-empty ones but writes all of them into the body.
    ''' </summary>
    Public STARPAY_SIGNIN_REQUEST As STARPAY_SIGNIN_REQUEST_PARA '【サインイン要求】

    ''' <summary>
    ''' Filled key by key by STARPAY_SIGNIN_RESULT_PARA_SET; every member stays a string, with no
    ''' numeric conversion.
    ''' </summary>
    Structure STARPAY_SIGNIN_RESULT_PARA    '【サインイン要求】
        Dim Nonce As String             '摩擦抑止文字
        Dim Sign As String              '署名
        Dim Result As String            '処理結果
        Dim ResultDesc As String        '処理結果の説明
        ''' <summary>
        ''' Becomes the key= part of the signing text for the pay, pay query, revoke, refund and
        ''' service-detect requests, so it has to be parsed before any of those bodies is built.
        ''' </summary>
        Dim SecretKey As String         '秘密鍵
        Dim LicenseInfo As String       'ライセンス情報
        Dim DeviceNo As String          'デバイス SN
        Dim ReceiptInfo As String       '小票に印刷する内容
        Dim Category As String          '端末分野マスターを表す番号（参考付録「端末分野マスターＩＤ表」）
        Dim EntCode As String           '法人コード（共通部分）
        Dim ShopCode As String          '店舗番号（５桁）（法人コード＋店舗番号＝店舗ID）
    End Structure
    ''' <summary>
    ''' Module-level and never cleared here, so a key missing from a later sign-in response leaves
    ''' the earlier value in place.
    ''' </summary>
    Public STARPAY_SIGNIN_RESULT As STARPAY_SIGNIN_RESULT_PARA        '【サインイン要求】

    Structure STARPAY_PAY_REQUEST_PARA      '【支払要求】
        Dim Nonce As String             '摩擦抑止文字
        Dim Sign As String              '署名
        Dim DeviceId As String          'デバイス ID
        Dim TradeNo As String           '注文番号
        Dim Detail As String            '取引内容
        ''' <summary>
        ''' An Integer here, turned into decimal text by the &amp; operator both when signed and
        ''' when written, e.g. 1500 becomes OrderAmount=1500 in the signing text and
        ''' "OrderAmount":"1500" in the body.
        ''' </summary>
        Dim OrderAmount As Integer      '金額
        Dim AuthCode As String          'バーコード情報
    End Structure
    Public STARPAY_PAY_REQUEST As STARPAY_PAY_REQUEST_PARA      '【支払要求】

    Structure STARPAY_PAY_RESULT_PARA       '【支払要求】
        Dim Nonce As String             '摩擦抑止文字
        Dim Sign As String              '署名
        Dim Result As String            '処理結果
        Dim ResultDesc As String        '処理結果の説明
        Dim TradeType As String         '決済手段
        Dim OutTradeNo As String        'モールの取引番号（未記録時には空）
        Dim TradeNo As String           '注文番号
        Dim TradeTime As String         '決済日時
        Dim BankType As String          '決済機関
        ''' <summary>
        ''' Filled with CInt of the response text, so an empty or non-numeric amount raises a
        ''' conversion error during the parse.
        ''' </summary>
        Dim OrderAmount As Integer      '金額
        Dim Currency As String          '通貨
    End Structure
    Public STARPAY_PAY_RESULT As STARPAY_PAY_RESULT_PARA    '【支払要求】

    Structure STARPAY_PAYQUERY_REQUEST_PARA 'As structure
        Dim Nonce As String             '摩擦抑止文字
        Dim Sign As String              '署名
        Dim DeviceId As String          'デバイス ID
        Dim TradeNo As String           '注文番号
    End Structure
    Public STARPAY_PAYQUERY_REQUEST As STARPAY_PAYQUERY_REQUEST_PARA 'As structure

    Structure STARPAY_PAYQUERY_RESULT_PARA  'As structure
        Dim Nonce As String             '摩擦抑止文字
        Dim Sign As String              '署名
        Dim Result As String            '処理結果
        Dim ResultDesc As String        '処理結果の説明
        Dim TradeType As String         '決済手段
        Dim OutTradeNo As String        'モールの取引番号（未記録時には空）
        Dim TradeNo As String           '注文番号
        Dim TradeTime As String         '決済日時
        ''' <summary>
        ''' Kept as the raw response text; unlike TradeType it is not passed through
        ''' GET_TRADETYPE_NAME.
        ''' </summary>
        Dim TradeState As String        'WAITPAY：支払い待ち
        'PAYED：支払い済の処理結果
        'PAYING：支払い中
        'NOTPAY：未払いの処理結果
        'CLOSED：閉じられた／支払い中にキャンセルされる、取引が取り消される、返金する、返金する
        '処理結果
        'CLOSEDREFUNDED：払い戻された
        'CLOSEDREFUNDFAIL：払い戻し失敗
        Dim BankType As String          '決済機関
        Dim OrderAmount As Integer      '金額
        Dim Currency As String          '通貨
    End Structure
    Public STARPAY_PAYQUERY_RESULT As STARPAY_PAYQUERY_RESULT_PARA  'As structure

    Structure STARPAY_REVOKE_REQUEST_PARA   '【取消要求】
        Dim Nonce As String             '摩擦抑止文字
        Dim Sign As String              '署名
        Dim DeviceId As String          'デバイス ID
        Dim TradeNo As String           '注文番号
        ''' <summary>
        ''' A String in this request, unlike the Integer amount of the pay request, so it is signed
        ''' and sent exactly as written, e.g. 0100 stays 0100 rather than becoming 100.
        ''' </summary>
        Dim OrderAmount As String       '金額
    End Structure
    Public STARPAY_REVOKE_REQUEST As STARPAY_REVOKE_REQUEST_PARA    '【取消要求】

    Structure STARPAY_REVOKE_RESULT_PARA     '【取消要求】
        Dim Nonce As String             '摩擦抑止文字
        Dim Sign As String              '署名
        Dim Result As String            '処理結果
        Dim ResultDesc As String        '処理結果の説明
    End Structure
    Public STARPAY_REVOKE_RESULT As STARPAY_REVOKE_RESULT_PARA    '【取消要求】

    Structure STARPAY_REFUND_REQUEST_PARA   '【返金要求】
        Dim Nonce As String             '摩擦抑止文字
        Dim Sign As String              '署名
        Dim DeviceId As String          'デバイス ID
        Dim PayDeviceId As String       '元取引のデバイス ID
        Dim TradeNo As String           '注文番号
        Dim OutTradeNo As String        'モールの取引番号
        Dim RefundNo As String          '払い戻し番号
        Dim RefundFee As String         '返金金額
    End Structure
    Public STARPAY_REFUND_REQUEST As STARPAY_REFUND_REQUEST_PARA '【返金要求】

    Structure STARPAY_REFUND_RESULT_PARA    '【返金要求】
        Dim Nonce As String             '摩擦抑止文字
        Dim Sign As String              '署名
        Dim Result As String            '処理結果
        Dim ResultDesc As String        '処理結果の説明
        Dim TradeType As String         '決済手段
        Dim OutTradeNo As String        'モールの取引番号（未記録時には空）
        Dim TradeNo As String           '注文番号
        Dim RefundNo As String          '払い戻し番号
        Dim OrderAmount As Integer      '金額
        Dim RefundAmount As Integer     '払い戻し金額
        Dim RefundTime As String        '払い戻し日時
    End Structure
    Public STARPAY_REFUND_RESULT As STARPAY_REFUND_RESULT_PARA    '【返金要求】

    ''' <summary>
    ''' Signed over DeviceId and Nonce only; see STARPAY_SERVICEDETECT_REQUEST_PARA_SET.
    ''' </summary>
    Structure STARPAY_SERVICEDETECT_REQUEST_PARA
        Dim Nonce As String
        Dim Sign As String
        Dim DeviceId As String
    End Structure
    Public STARPAY_SERVICEDETECT_REQUEST As STARPAY_SERVICEDETECT_REQUEST_PARA

    ''' <summary>
    ''' TradeTypes grows one slot for each TradeType pair in a response, and TradeTypesCnt records
    ''' how many the latest parse read.
    ''' </summary>
    Structure STARPAY_SERVICEDETECT_RESULT_PARA
        Dim Nonce As String
        Dim Sign As String
        Dim TradeTypes As String()
        Dim TradeTypesCnt As Integer
        Dim Result As String
        Dim ResultDesc As String
        Dim MICROPAY As Integer
        Dim ALIPAY As Integer
        Dim LINEPAY As Integer
        Dim DPAY As Integer
        Dim PAYPAY As Integer
        Dim RAKUTENPAY As Integer
    End Structure
    Public STARPAY_SERVICEDETECT_RESULT As STARPAY_SERVICEDETECT_RESULT_PARA

    Structure STARPAY_SERVICEDETECT_PAYTYPES_PARA
        Dim TradeType As String
        Dim Pattern As String
    End Structure
    Public STARPAY_SERVICEDETECT_TRADETYPE() As String
    Public STARPAY_SERVICEDETECT_TRADETYPE_CNT As Integer
    Public STARPAY_SERVICEDETECT_PAYTYPES() As STARPAY_SERVICEDETECT_PAYTYPES_PARA

    ''' <summary>
    ''' Compared with Result after the service-detect parse; the string comparison is
    ''' case-sensitive, so only the exact text SUCCESS enables the trace loop.
    ''' </summary>
    Public STARPAY_RESULT_SUCCESS As String = "SUCCESS"    '処理結果_SUCCESS

    ''' <summary>
    ''' Thirty-six characters, ten digits then twenty-six lowercase letters; GeneratePassword
    ''' indexes it with a value from 0 to 35.
    ''' </summary>
    Dim passwordChars As String = "0123456789abcdefghijklmnopqrstuvwxyz"

    ''' <summary>
    ''' Returns exactly length characters, each picked on its own from passwordChars using four
    ''' bytes from the cryptographic random generator. A length of 0 gives an empty string; a
    ''' negative length makes the StringBuilder constructor throw.
    ''' </summary>
    Public Function GeneratePassword(ByVal length As Integer) As String

        Dim password As New System.Text.StringBuilder(length)
        Dim rnd As New System.Security.Cryptography.RNGCryptoServiceProvider()
        ' Four bytes per character, the size BitConverter.ToUInt32 reads from offset 0.
        Dim buf(3) As Byte

        For i As Integer = 0 To length - 1
            rnd.GetBytes(buf)
            ' Reads the four bytes as an unsigned 32-bit number and keeps the remainder by 36,
            ' e.g. a value of 100 gives 100 Mod 36 = 28, which selects 's'; CInt cannot overflow
            ' because the remainder is always below 36.
            Dim idx As Integer = CInt(BitConverter.ToUInt32(buf, 0) Mod CUInt(passwordChars.Length))
            '選ばれた文字をパスワードに追加する
            Dim c As Char = passwordChars(idx)
            password.Append(c)
        Next i
        rnd.Dispose()

        Return password.ToString()
    End Function

    '============================================================================
    '       Name :  MD5_HASH_SYORI
    '============================================================================
    'ハッシュ計算をする関数
    Function MD5_HASH_SYORI(ByVal s As String) As String
        '文字列をUTF-8のByte型配列に変換
        Dim barray As Byte() = System.Text.Encoding.UTF8.GetBytes(s)

        'MD5のハッシュ値を計算する
        Dim md5 As New System.Security.Cryptography.MD5CryptoServiceProvider()
        ' ComputeHash returns 16 bytes whatever the input length, so the finished string is always
        ' 32 hex characters.
        Dim bresult As Byte() = md5.ComputeHash(barray)
        md5.Clear()

        '結果をstring型に変換
        Dim sresult As New System.Text.StringBuilder()
        For Each b As Byte In bresult
            ' The x2 format writes each byte as exactly two lowercase hex digits, padding with a
            ' leading zero, e.g. 10 gives 0a, so every byte takes the same width.
            sresult.Append(b.ToString("x2"))
        Next b

        ' Upper-casing turns 0a into 0A; every Sign value the request builders produce comes from
        ' here, so they are all 32 uppercase hex characters.
        Return sresult.ToString.ToUpper
    End Function
    ''' <summary>
    ''' Signs and serialises STARPAY_SIGNIN_REQUEST, writing the signature into its Sign field
    ''' before the body is built, so the Sign in the returned text matches the current field values.
    ''' Whatever Sign held before the call is never part of the signing text.
    ''' </summary>
    Public Function STARPAY_SIGNIN_REQUEST_PARA_SET() As String
        ' Slots 0 to 5 hold the six signable fields in alphabetical order of their names, which is
        ' the order in which they are joined.
        Dim strPARA(6) As String
        Dim strTOROKU_PARA_SET As String = ""
        Dim strKEY As String = ""
        Dim strSIGN_STRING As String = ""
        Dim iCNT As Integer = 0

        For iCNT = 0 To 5
            strPARA(iCNT) = ""
        Next

        ' Each pair is added only when its value is non-empty, so an empty field drops out of the
        ' signing text entirely rather than appearing as a bare Name= pair.
        If STARPAY_SIGNIN_REQUEST.AppVersion <> "" Then
            strPARA(0) = "AppVersion=" & STARPAY_SIGNIN_REQUEST.AppVersion
        End If
        If STARPAY_SIGNIN_REQUEST.DeviceId <> "" Then
            strPARA(1) = "DeviceId=" & STARPAY_SIGNIN_REQUEST.DeviceId
        End If
        If STARPAY_SIGNIN_REQUEST.DeviceModel <> "" Then
            strPARA(2) = "DeviceModel=" & STARPAY_SIGNIN_REQUEST.DeviceModel
        End If
        If STARPAY_SIGNIN_REQUEST.DeviceNo <> "" Then
            strPARA(3) = "DeviceNo=" & STARPAY_SIGNIN_REQUEST.DeviceNo
        End If
        If STARPAY_SIGNIN_REQUEST.LicenseNo <> "" Then
            strPARA(4) = "LicenseNo=" & STARPAY_SIGNIN_REQUEST.LicenseNo
        End If
        If STARPAY_SIGNIN_REQUEST.Nonce <> "" Then
            strPARA(5) = "Nonce=" & STARPAY_SIGNIN_REQUEST.Nonce
        End If

        ' The sign-in key is this fixed literal, so sign-in needs no earlier state; every other
        ' signed request uses the SecretKey returned by sign-in instead.
        strKEY = "key=" & "YOUR_SIGNIN_KEY"

        strSIGN_STRING = ""
        ' Joins the non-empty pairs with & placed only between pairs, e.g. AppVersion 1.0 and
        ' DeviceId D1 with the rest empty give AppVersion=1.0&DeviceId=D1; the key pair then
        ' follows after one more &.
        For iCNT = 0 To 5
            If strPARA(iCNT) <> "" Then
                If strSIGN_STRING = "" Then
                    strSIGN_STRING = strPARA(iCNT)
                Else
                    strSIGN_STRING = strSIGN_STRING & "&" & strPARA(iCNT)
                End If
            End If
        Next

        ' The key pair is appended unconditionally, so when every field is empty the signing text
        ' begins with & followed by key=.
        strSIGN_STRING = strSIGN_STRING & "&" & strKEY
        STARPAY_SIGNIN_REQUEST.Sign = MD5_HASH_SYORI(strSIGN_STRING)

        strTOROKU_PARA_SET = ""
        ' The body lists all seven fields, empty or not, in an order different from the signing
        ' text; values go in verbatim between quotes, so they must be text that needs no JSON
        ' escaping.
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & "{"
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "Nonce" & """" & ":" & """" & STARPAY_SIGNIN_REQUEST.Nonce & """" & ","
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "Sign" & """" & ":" & """" & STARPAY_SIGNIN_REQUEST.Sign & """" & ","
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "DeviceId" & """" & ":" & """" & STARPAY_SIGNIN_REQUEST.DeviceId & """" & ","
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "LicenseNo" & """" & ":" & """" & STARPAY_SIGNIN_REQUEST.LicenseNo & """" & ","
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "AppVersion" & """" & ":" & """" & STARPAY_SIGNIN_REQUEST.AppVersion & """" & ","
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "DeviceModel" & """" & ":" & """" & STARPAY_SIGNIN_REQUEST.DeviceModel & """" & ","
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "DeviceNo" & """" & ":" & """" & STARPAY_SIGNIN_REQUEST.DeviceNo & """"
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & "}"

        STARPAY_SIGNIN_REQUEST_PARA_SET = strTOROKU_PARA_SET

    End Function
    ''' <summary>
    ''' Parses a flat response object by splitting text, not with a JSON parser: all double quotes
    ''' are removed, the first and last characters (expected to be the braces) are cut off, the rest
    ''' is split on commas into pairs and each pair on colons. A value is the text between the first
    ''' and second colon of its pair, so a value containing a comma or colon is cut short. Unknown
    ''' keys are ignored, and fields absent from the response keep what earlier calls stored.
    ''' </summary>
    Public Sub STARPAY_SIGNIN_RESULT_PARA_SET(ByVal strRESULT_TEXT As String)
        Dim strWORK As String = strRESULT_TEXT.Replace("""", "")

        Dim iCNT As Integer = 0

        Dim strTOROKU_PARA_SET As String = ""
        Dim strKEY As String = ""
        Dim strSIGN_STRING As String = ""

        ' Split(",") passes a String where Split expects characters, which compiles because Option
        ' Strict is Off; input shorter than two characters makes Mid throw because the requested
        ' length goes negative.
        Dim strRESULT_TEXT_SETS() As String = Mid(strWORK, 2, strWORK.Length - 2).Split(",")
        For i As Integer = 0 To strRESULT_TEXT_SETS.Length - 1
            Dim strRESULT_WORK_TEXTS() As String = strRESULT_TEXT_SETS(i).Split(":")

            ' Element 1 is read only when a key matches, so a matching pair with no colon throws
            ' an index error, while unmatched fragments are simply skipped.
            Select Case strRESULT_WORK_TEXTS(0)
                Case "Nonce"                            '摩擦抑止文字
                    STARPAY_SIGNIN_RESULT.Nonce = strRESULT_WORK_TEXTS(1)
                Case "Sign"                             '署名
                    STARPAY_SIGNIN_RESULT.Sign = strRESULT_WORK_TEXTS(1)
                Case "Result"                           '処理結果
                    STARPAY_SIGNIN_RESULT.Result = strRESULT_WORK_TEXTS(1)
                Case "ResultDesc"                       '処理結果の説明
                    STARPAY_SIGNIN_RESULT.ResultDesc = strRESULT_WORK_TEXTS(1)
                Case "SecretKey"                        '秘密鍵
                    STARPAY_SIGNIN_RESULT.SecretKey = strRESULT_WORK_TEXTS(1)
                Case "LicenseInfo"                      'ライセンス情報
                    STARPAY_SIGNIN_RESULT.LicenseInfo = strRESULT_WORK_TEXTS(1)
                Case "DeviceNo"                         'デバイス SN
                    STARPAY_SIGNIN_RESULT.DeviceNo = strRESULT_WORK_TEXTS(1)
                Case "ReceiptInfo"                      '小票に印刷する内容
                    STARPAY_SIGNIN_RESULT.ReceiptInfo = strRESULT_WORK_TEXTS(1)
                Case "Category"                         '端末分野マスターを表す番号（参考付録「端末分野マスターＩＤ表」）
                    STARPAY_SIGNIN_RESULT.Category = strRESULT_WORK_TEXTS(1)
                Case "EntCode"                          '法人コード（共通部分）
                    STARPAY_SIGNIN_RESULT.EntCode = strRESULT_WORK_TEXTS(1)
                Case "ShopCode"                         '店舗番号（５桁）（法人コード＋店舗番号＝店舗ID）
                    STARPAY_SIGNIN_RESULT.ShopCode = strRESULT_WORK_TEXTS(1)
            End Select

        Next

    End Sub
    ''' <summary>
    ''' Unlike sign-in, every field is signed even when empty, e.g. an empty Detail still
    ''' contributes Detail= to the text. The pairs are fixed in alphabetical order of their names
    ''' and closed with key= and the sign-in SecretKey, so STARPAY_SIGNIN_RESULT must already hold
    ''' that key when this runs.
    ''' </summary>
    Public Function STARPAY_PAY_REQUEST_PARA_SET() As String
        Dim strTRADETYPE_NAME As String
        Dim strTOROKU_PARA_SET As String = ""
        Dim strKEY As String = ""
        Dim strSIGN_STRING As String = ""
        Dim iCNT As Integer = 0

        Dim strAuthCodeWk As String
        Dim strDetailWk As String
        Dim strDeviceIdWk As String
        Dim strNonceWk As String
        Dim strOrderAmountWk As String
        Dim strTradeNoWk As String
        Dim strKEYWk As String

        strAuthCodeWk = "AuthCode=" & STARPAY_PAY_REQUEST.AuthCode
        strDetailWk = "Detail=" & STARPAY_PAY_REQUEST.Detail
        strDeviceIdWk = "DeviceId=" & STARPAY_PAY_REQUEST.DeviceId
        strNonceWk = "Nonce=" & STARPAY_PAY_REQUEST.Nonce
        strOrderAmountWk = "OrderAmount=" & STARPAY_PAY_REQUEST.OrderAmount
        strTradeNoWk = "TradeNo=" & STARPAY_PAY_REQUEST.TradeNo
        strKEYWk = "key=" & STARPAY_SIGNIN_RESULT.SecretKey

        ' Worked example: AuthCode A, Detail D, DeviceId X, Nonce N, OrderAmount 100, TradeNo T
        ' and key K give AuthCode=A&Detail=D&DeviceId=X&Nonce=N&OrderAmount=100&TradeNo=T&key=K,
        ' whose MD5 becomes Sign.
        strSIGN_STRING = strAuthCodeWk & "&" & strDetailWk & "&" & strDeviceIdWk & "&" & strNonceWk & "&" & strOrderAmountWk & "&" & strTradeNoWk & "&" & strKEYWk
        STARPAY_PAY_REQUEST.Sign = MD5_HASH_SYORI(strSIGN_STRING)

        strTOROKU_PARA_SET = ""
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & "{"
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "Nonce" & """" & ":" & """" & STARPAY_PAY_REQUEST.Nonce & """" & ","
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "Sign" & """" & ":" & """" & STARPAY_PAY_REQUEST.Sign & """" & ","
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "AuthCode" & """" & ":" & """" & STARPAY_PAY_REQUEST.AuthCode & """" & ","
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "DeviceId" & """" & ":" & """" & STARPAY_PAY_REQUEST.DeviceId & """" & ","
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "TradeNo" & """" & ":" & """" & STARPAY_PAY_REQUEST.TradeNo & """" & ","
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "Detail" & """" & ":" & """" & STARPAY_PAY_REQUEST.Detail & """" & ","
        ' The amount is written as a quoted string even though the field is an Integer.
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "OrderAmount" & """" & ":" & """" & STARPAY_PAY_REQUEST.OrderAmount & """"
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & "}"

        STARPAY_PAY_REQUEST_PARA_SET = strTOROKU_PARA_SET

    End Function
    ''' <summary>
    ''' Uses the same split-based parsing as the sign-in result, writing into STARPAY_PAY_RESULT;
    ''' fields missing from a response keep values from the previous payment.
    ''' </summary>
    Public Sub STARPAY_PAY_RESULT_PARA_SET(ByVal strRESULT_TEXT As String)
        Dim strWORK As String = strRESULT_TEXT.Replace("""", "")

        Dim iCNT As Integer = 0

        Dim strTOROKU_PARA_SET As String = ""
        Dim strKEY As String = ""
        Dim strSIGN_STRING As String = ""

        Dim strRESULT_TEXT_SETS() As String = Mid(strWORK, 2, strWORK.Length - 2).Split(",")
        For i As Integer = 0 To strRESULT_TEXT_SETS.Length - 1
            Dim strRESULT_WORK_TEXTS() As String = strRESULT_TEXT_SETS(i).Split(":")

            Select Case strRESULT_WORK_TEXTS(0)
                Case "Nonce"                            '摩擦抑止文字
                    STARPAY_PAY_RESULT.Nonce = strRESULT_WORK_TEXTS(1)
                Case "Sign"                             '署名
                    STARPAY_PAY_RESULT.Sign = strRESULT_WORK_TEXTS(1)
                Case "Result"                           '処理結果
                    STARPAY_PAY_RESULT.Result = strRESULT_WORK_TEXTS(1)
                Case "ResultDesc"                       '処理結果の説明
                    STARPAY_PAY_RESULT.ResultDesc = strRESULT_WORK_TEXTS(1)
                Case "TradeType"                        '決済手段
                    ' Stores the display text, not the raw code, and the mapping also overwrites
                    ' the module-level TRADETYPE_NO.
                    STARPAY_PAY_RESULT.TradeType = GET_TRADETYPE_NAME(strRESULT_WORK_TEXTS(1))
                Case "OutTradeNo"                       'モールの取引番号（未記録時には空）
                    STARPAY_PAY_RESULT.OutTradeNo = strRESULT_WORK_TEXTS(1)
                Case "TradeNo"                          '注文番号
                    STARPAY_PAY_RESULT.TradeNo = strRESULT_WORK_TEXTS(1)
                Case "TradeTime"                        '決済日時
                    STARPAY_PAY_RESULT.TradeTime = strRESULT_WORK_TEXTS(1)
                Case "BankType"                         '決済機関
                    STARPAY_PAY_RESULT.BankType = strRESULT_WORK_TEXTS(1)
                Case "OrderAmount"                      '金額
                    ' CInt rounds a fractional value to the nearest whole number, halves going to
                    ' the even neighbour, and throws on empty or non-numeric text, which ends the
                    ' parse with later pairs unread.
                    STARPAY_PAY_RESULT.OrderAmount = CInt(strRESULT_WORK_TEXTS(1))
                Case "Currency"                         '通貨
                    STARPAY_PAY_RESULT.Currency = strRESULT_WORK_TEXTS(1)
            End Select

        Next

    End Sub
    ''' <summary>
    ''' Signs DeviceId, Nonce and TradeNo in alphabetical order plus the sign-in SecretKey, e.g.
    ''' DeviceId=X&amp;Nonce=N&amp;TradeNo=T&amp;key=K; empty values still appear as Name= pairs.
    ''' </summary>
    Public Function STARPAY_PAYQUERY_REQUEST_PARA_SET() As String
        Dim strTOROKU_PARA_SET As String = ""
        Dim strKEY As String = ""
        Dim strSIGN_STRING As String = ""
        Dim iCNT As Integer = 0

        Dim strDeviceIdWk As String
        Dim strNonceWk As String
        Dim strTradeNoWk As String
        Dim strKEYWk As String

        strDeviceIdWk = "DeviceId=" & STARPAY_PAYQUERY_REQUEST.DeviceId
        strNonceWk = "Nonce=" & STARPAY_PAYQUERY_REQUEST.Nonce
        strTradeNoWk = "TradeNo=" & STARPAY_PAYQUERY_REQUEST.TradeNo
        strKEYWk = "key=" & STARPAY_SIGNIN_RESULT.SecretKey

        strSIGN_STRING = strDeviceIdWk & "&" & strNonceWk & "&" & strTradeNoWk & "&" & strKEYWk

        STARPAY_PAYQUERY_REQUEST.Sign = MD5_HASH_SYORI(strSIGN_STRING)

        strTOROKU_PARA_SET = ""
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & "{"
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "Nonce" & """" & ":" & """" & STARPAY_PAYQUERY_REQUEST.Nonce & """" & ","
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "Sign" & """" & ":" & """" & STARPAY_PAYQUERY_REQUEST.Sign & """" & ","
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "DeviceId" & """" & ":" & """" & STARPAY_PAYQUERY_REQUEST.DeviceId & """" & ","
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "TradeNo" & """" & ":" & """" & STARPAY_PAYQUERY_REQUEST.TradeNo & """"
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & "}"

        STARPAY_PAYQUERY_REQUEST_PARA_SET = strTOROKU_PARA_SET

    End Function
    ''' <summary>
    ''' Same parsing scheme, filling STARPAY_PAYQUERY_RESULT; like the pay parse it maps TradeType
    ''' and so also changes TRADETYPE_NO.
    ''' </summary>
    Public Sub STARPAY_PAYQUERY_RESULT_PARA_SET(ByVal strRESULT_TEXT As String)
        Dim strWORK As String = strRESULT_TEXT.Replace("""", "")

        Dim iCNT As Integer = 0

        Dim strTOROKU_PARA_SET As String = ""
        Dim strKEY As String = ""
        Dim strSIGN_STRING As String = ""

        Dim strRESULT_TEXT_SETS() As String = Mid(strWORK, 2, strWORK.Length - 2).Split(",")
        For i As Integer = 0 To strRESULT_TEXT_SETS.Length - 1
            Dim strRESULT_WORK_TEXTS() As String = strRESULT_TEXT_SETS(i).Split(":")

            Select Case strRESULT_WORK_TEXTS(0)
                Case "Nonce"                            '摩擦抑止文字
                    STARPAY_PAYQUERY_RESULT.Nonce = strRESULT_WORK_TEXTS(1)
                Case "Sign"                             '署名
                    STARPAY_PAYQUERY_RESULT.Sign = strRESULT_WORK_TEXTS(1)
                Case "Result"                           '処理結果
                    STARPAY_PAYQUERY_RESULT.Result = strRESULT_WORK_TEXTS(1)
                Case "ResultDesc"                       '処理結果の説明
                    STARPAY_PAYQUERY_RESULT.ResultDesc = strRESULT_WORK_TEXTS(1)
                Case "TradeType"                        '決済手段
                    STARPAY_PAYQUERY_RESULT.TradeType = GET_TRADETYPE_NAME(strRESULT_WORK_TEXTS(1))
                Case "OutTradeNo"                       'モールの取引番号（未記録時には空）
                    STARPAY_PAYQUERY_RESULT.OutTradeNo = strRESULT_WORK_TEXTS(1)
                Case "TradeNo"                          '注文番号
                    STARPAY_PAYQUERY_RESULT.TradeNo = strRESULT_WORK_TEXTS(1)
                Case "TradeTime"                        '決済日時
                    STARPAY_PAYQUERY_RESULT.TradeTime = strRESULT_WORK_TEXTS(1)
                Case "TradeState"                       'WAITPAY：支払い待ち
                    'PAYED：支払い済の処理結果
                    'PAYING：支払い中
                    'NOTPAY：未払いの処理結果
                    'CLOSED：閉じられた／支払い中にキャンセルされる、取引が取り消される、返金する、返金する
                    '処理結果
                    'CLOSEDREFUNDED：払い戻された
                    'CLOSEDREFUNDFAIL：払い戻し失敗
                    STARPAY_PAYQUERY_RESULT.TradeState = strRESULT_WORK_TEXTS(1)
                Case "BankType"                         '決済機関
                    STARPAY_PAYQUERY_RESULT.BankType = strRESULT_WORK_TEXTS(1)
                Case "OrderAmount"                      '金額
                    STARPAY_PAYQUERY_RESULT.OrderAmount = CInt(strRESULT_WORK_TEXTS(1))
                Case "Currency"                         '通貨
                    STARPAY_PAYQUERY_RESULT.Currency = strRESULT_WORK_TEXTS(1)
            End Select

        Next

    End Sub
    ''' <summary>
    ''' Signs DeviceId, Nonce, OrderAmount and TradeNo in that alphabetical order, then the sign-in
    ''' SecretKey, e.g. DeviceId=X&amp;Nonce=N&amp;OrderAmount=500&amp;TradeNo=T&amp;key=K.
    ''' </summary>
    Public Function STARPAY_REVOKE_REQUEST_PARA_SET() As String
        Dim strTOROKU_PARA_SET As String = ""
        Dim strKEY As String = ""
        Dim strSIGN_STRING As String = ""
        Dim iCNT As Integer = 0

        Dim strDeviceIdWk As String
        Dim strNonceWk As String
        Dim strOrderAmountWk As String
        Dim strTradeNoWk As String
        Dim strKEYWk As String

        strDeviceIdWk = "DeviceId=" & STARPAY_REVOKE_REQUEST.DeviceId
        strNonceWk = "Nonce=" & STARPAY_REVOKE_REQUEST.Nonce
        strOrderAmountWk = "OrderAmount=" & STARPAY_REVOKE_REQUEST.OrderAmount
        strTradeNoWk = "TradeNo=" & STARPAY_REVOKE_REQUEST.TradeNo
        strKEYWk = "key=" & STARPAY_SIGNIN_RESULT.SecretKey

        strSIGN_STRING = strDeviceIdWk & "&" & strNonceWk & "&" & strOrderAmountWk & "&" & strTradeNoWk & "&" & strKEYWk

        STARPAY_REVOKE_REQUEST.Sign = MD5_HASH_SYORI(strSIGN_STRING)

        strTOROKU_PARA_SET = ""
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & "{"
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "Nonce" & """" & ":" & """" & STARPAY_REVOKE_REQUEST.Nonce & """" & ","
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "Sign" & """" & ":" & """" & STARPAY_REVOKE_REQUEST.Sign & """" & ","
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "DeviceId" & """" & ":" & """" & STARPAY_REVOKE_REQUEST.DeviceId & """" & ","
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "TradeNo" & """" & ":" & """" & STARPAY_REVOKE_REQUEST.TradeNo & """" & ","
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "OrderAmount" & """" & ":" & """" & STARPAY_REVOKE_REQUEST.OrderAmount & """"
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & "}"

        STARPAY_REVOKE_REQUEST_PARA_SET = strTOROKU_PARA_SET
    End Function
    ''' <summary>
    ''' Reads only the four common keys into STARPAY_REVOKE_RESULT; any other key in the response is
    ''' ignored.
    ''' </summary>
    Public Sub STARPAY_REVOKE_RESULT_PARA_SET(ByVal strRESULT_TEXT As String)
        Dim strWORK As String = strRESULT_TEXT.Replace("""", "")

        Dim iCNT As Integer = 0

        Dim strTOROKU_PARA_SET As String = ""
        Dim strKEY As String = ""
        Dim strSIGN_STRING As String = ""

        Dim strRESULT_TEXT_SETS() As String = Mid(strWORK, 2, strWORK.Length - 2).Split(",")
        For i As Integer = 0 To strRESULT_TEXT_SETS.Length - 1
            Dim strRESULT_WORK_TEXTS() As String = strRESULT_TEXT_SETS(i).Split(":")

            Select Case strRESULT_WORK_TEXTS(0)
                Case "Nonce"                            '摩擦抑止文字
                    STARPAY_REVOKE_RESULT.Nonce = strRESULT_WORK_TEXTS(1)
                Case "Sign"                             '署名
                    STARPAY_REVOKE_RESULT.Sign = strRESULT_WORK_TEXTS(1)
                Case "Result"                           '処理結果
                    STARPAY_REVOKE_RESULT.Result = strRESULT_WORK_TEXTS(1)
                Case "ResultDesc"                       '処理結果の説明
                    STARPAY_REVOKE_RESULT.ResultDesc = strRESULT_WORK_TEXTS(1)
            End Select

        Next

    End Sub
    ''' <summary>
    ''' Signs seven pairs in alphabetical order of their names (DeviceId, Nonce, OutTradeNo,
    ''' PayDeviceId, RefundFee, RefundNo, TradeNo) and then the sign-in SecretKey; the body lists
    ''' the same fields in another order.
    ''' </summary>
    Public Function STARPAY_REFUND_REQUEST_PARA_SET() As String
        Dim strTOROKU_PARA_SET As String = ""
        Dim strKEY As String = ""
        Dim strSIGN_STRING As String = ""
        Dim iCNT As Integer = 0

        Dim strDeviceIdWk As String
        Dim strNonceWk As String
        Dim strOutTradeNoWk As String
        Dim strPayDeviceIdWk As String
        Dim strRefundFeeWk As String
        Dim strRefundNoWk As String
        Dim strTradeNoWk As String
        Dim strKEYWk As String

        strDeviceIdWk = "DeviceId=" & STARPAY_REFUND_REQUEST.DeviceId
        strNonceWk = "Nonce=" & STARPAY_REFUND_REQUEST.Nonce
        strOutTradeNoWk = "OutTradeNo=" & STARPAY_REFUND_REQUEST.OutTradeNo
        strPayDeviceIdWk = "PayDeviceId=" & STARPAY_REFUND_REQUEST.PayDeviceId
        strRefundFeeWk = "RefundFee=" & STARPAY_REFUND_REQUEST.RefundFee
        strRefundNoWk = "RefundNo=" & STARPAY_REFUND_REQUEST.RefundNo
        strTradeNoWk = "TradeNo=" & STARPAY_REFUND_REQUEST.TradeNo
        strKEYWk = "key=" & STARPAY_SIGNIN_RESULT.SecretKey

        strSIGN_STRING = strDeviceIdWk & "&" & strNonceWk & "&" & strOutTradeNoWk & "&" & strPayDeviceIdWk & "&" & strRefundFeeWk & "&" & strRefundNoWk & "&" & strTradeNoWk & "&" & strKEYWk
        STARPAY_REFUND_REQUEST.Sign = MD5_HASH_SYORI(strSIGN_STRING)

        strTOROKU_PARA_SET = ""
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & "{"
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "Nonce" & """" & ":" & """" & STARPAY_REFUND_REQUEST.Nonce & """" & ","
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "Sign" & """" & ":" & """" & STARPAY_REFUND_REQUEST.Sign & """" & ","
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "DeviceId" & """" & ":" & """" & STARPAY_REFUND_REQUEST.DeviceId & """" & ","
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "PayDeviceId" & """" & ":" & """" & STARPAY_REFUND_REQUEST.PayDeviceId & """" & ","
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "TradeNo" & """" & ":" & """" & STARPAY_REFUND_REQUEST.TradeNo & """" & ","
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "OutTradeNo" & """" & ":" & """" & STARPAY_REFUND_REQUEST.OutTradeNo & """" & ","
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "RefundNo" & """" & ":" & """" & STARPAY_REFUND_REQUEST.RefundNo & """" & ","
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "RefundFee" & """" & ":" & """" & STARPAY_REFUND_REQUEST.RefundFee & """"
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & "}"

        STARPAY_REFUND_REQUEST_PARA_SET = strTOROKU_PARA_SET
    End Function
    ''' <summary>
    ''' Fills STARPAY_REFUND_RESULT; both amounts go through CInt and TradeType through
    ''' GET_TRADETYPE_NAME, so a refund parse also changes TRADETYPE_NO.
    ''' </summary>
    Public Sub STARPAY_REFUND_RESULT_PARA_SET(ByVal strRESULT_TEXT As String)
        Dim strWORK As String = strRESULT_TEXT.Replace("""", "")

        Dim iCNT As Integer = 0

        Dim strTOROKU_PARA_SET As String = ""
        Dim strKEY As String = ""
        Dim strSIGN_STRING As String = ""

        Dim strRESULT_TEXT_SETS() As String = Mid(strWORK, 2, strWORK.Length - 2).Split(",")
        For i As Integer = 0 To strRESULT_TEXT_SETS.Length - 1
            Dim strRESULT_WORK_TEXTS() As String = strRESULT_TEXT_SETS(i).Split(":")

            Select Case strRESULT_WORK_TEXTS(0)
                Case "Nonce"                            '摩擦抑止文字
                    STARPAY_REFUND_RESULT.Nonce = strRESULT_WORK_TEXTS(1)
                Case "Sign"                             '署名
                    STARPAY_REFUND_RESULT.Sign = strRESULT_WORK_TEXTS(1)
                Case "Result"                           '処理結果
                    STARPAY_REFUND_RESULT.Result = strRESULT_WORK_TEXTS(1)
                Case "ResultDesc"                       '処理結果の説明
                    STARPAY_REFUND_RESULT.ResultDesc = strRESULT_WORK_TEXTS(1)
                Case "TradeType"                        '決済手段
                    STARPAY_REFUND_RESULT.TradeType = GET_TRADETYPE_NAME(strRESULT_WORK_TEXTS(1))
                Case "OutTradeNo"                       'モールの取引番号（未記録時には空）
                    STARPAY_REFUND_RESULT.OutTradeNo = strRESULT_WORK_TEXTS(1)
                Case "TradeNo"                          '注文番号
                    STARPAY_REFUND_RESULT.TradeNo = strRESULT_WORK_TEXTS(1)
                Case "RefundNo"                         '払い戻し番号
                    STARPAY_REFUND_RESULT.RefundNo = strRESULT_WORK_TEXTS(1)
                Case "OrderAmount"                      '金額
                    STARPAY_REFUND_RESULT.OrderAmount = CInt(strRESULT_WORK_TEXTS(1))
                Case "RefundAmount"                     '払い戻し金額
                    STARPAY_REFUND_RESULT.RefundAmount = CInt(strRESULT_WORK_TEXTS(1))
                Case "RefundTime"                       '払い戻し日時
                    STARPAY_REFUND_RESULT.RefundTime = strRESULT_WORK_TEXTS(1)
            End Select

        Next

    End Sub

    '取引照会用
    Public Function STARPAY_RECORDQUERY2_REQUEST_PARA_SET() As String
        ' Returns an empty string; it reads no request structure and computes no signature.
        Dim strTOROKU_PARA_SET = ""
        Return strTOROKU_PARA_SET
    End Function

    '対応決済抽出
    Public Function STARPAY_SERVICEDETECT_REQUEST_PARA_SET() As String
        Dim strTOROKU_PARA_SET As String = ""
        Dim strSIGN_STRING As String = ""
        Dim iCNT As Integer = 0

        Dim strNonceWk As String
        Dim strDeviceIdWk As String
        Dim strKEYWk As String

        ' Signs only DeviceId and Nonce, in that order, plus the sign-in SecretKey, e.g.
        ' DeviceId=X&Nonce=N&key=K.
        strDeviceIdWk = "DeviceId=" & STARPAY_SERVICEDETECT_REQUEST.DeviceId
        strNonceWk = "Nonce=" & STARPAY_SERVICEDETECT_REQUEST.Nonce
        strKEYWk = "key=" & STARPAY_SIGNIN_RESULT.SecretKey

        strSIGN_STRING = strDeviceIdWk & "&" & strNonceWk & "&" & strKEYWk

        STARPAY_SERVICEDETECT_REQUEST.Sign = MD5_HASH_SYORI(strSIGN_STRING)

        strTOROKU_PARA_SET = ""
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & "{"
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "Nonce" & """" & ":" & """" & STARPAY_SERVICEDETECT_REQUEST.Nonce & """" & ","
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "Sign" & """" & ":" & """" & STARPAY_SERVICEDETECT_REQUEST.Sign & """" & ","
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & """" & "DeviceId" & """" & ":" & """" & STARPAY_SERVICEDETECT_REQUEST.DeviceId & """"
        strTOROKU_PARA_SET = strTOROKU_PARA_SET & "}"

        STARPAY_SERVICEDETECT_REQUEST_PARA_SET = strTOROKU_PARA_SET
    End Function
    ''' <summary>
    ''' Parses with the same quote-stripping split, but collects every TradeType pair into
    ''' TradeTypes instead of a single field. Because nested objects and lists are also split on
    ''' commas, a TradeType pair taken from the end of an inner object or list can carry a trailing
    ''' } or }], which is removed below.
    ''' </summary>
    Public Sub STARPAY_SERVICEDETECT_RESULT_PARA_SET(ByVal strRESULT_TEXT As String)
        Dim strWORK As String = strRESULT_TEXT.Replace("""", "")

        Dim iCNT As Integer = 0

        Dim strTOROKU_PARA_SET As String = ""
        Dim strKEY As String = ""
        Dim strSIGN_STRING As String = ""

        Dim strRESULT_TEXT_SETS() As String = Mid(strWORK, 2, strWORK.Length - 2).Split(",")
        ' Counts TradeType pairs in this response; starting at 0 means the first ReDim Preserve
        ' cuts any array left by an earlier parse down to one slot.
        Dim iTRADETYPES_CNT As Integer = 0
        For i As Integer = 0 To strRESULT_TEXT_SETS.Length - 1
            Dim strRESULT_WORK_TEXTS() As String = strRESULT_TEXT_SETS(i).Split(":")

            Select Case strRESULT_WORK_TEXTS(0)
                Case "Nonce"           '摩擦抑止文字
                    STARPAY_SERVICEDETECT_RESULT.Nonce = strRESULT_WORK_TEXTS(1)
                Case "Sign"             '署名
                    STARPAY_SERVICEDETECT_RESULT.Sign = strRESULT_WORK_TEXTS(1)
                Case "TradeType"      '決済手段
                    '-----------------------
                    ReDim Preserve STARPAY_SERVICEDETECT_RESULT.TradeTypes(iTRADETYPES_CNT)
                    ' The one-character suffix is checked first: X} becomes X, while Y}] ends in ]
                    ' and so reaches the two-character test and becomes Y; a value ending in
                    ' neither is stored unchanged.
                    If VB.Right(strRESULT_WORK_TEXTS(1), 1) = "}" Then
                        STARPAY_SERVICEDETECT_RESULT.TradeTypes(iTRADETYPES_CNT) = VB.Left(strRESULT_WORK_TEXTS(1), strRESULT_WORK_TEXTS(1).Length - 1)
                    ElseIf VB.Right(strRESULT_WORK_TEXTS(1), 2) = "}]" Then
                        STARPAY_SERVICEDETECT_RESULT.TradeTypes(iTRADETYPES_CNT) = VB.Left(strRESULT_WORK_TEXTS(1), strRESULT_WORK_TEXTS(1).Length - 2)
                    Else
                        STARPAY_SERVICEDETECT_RESULT.TradeTypes(iTRADETYPES_CNT) = strRESULT_WORK_TEXTS(1)
                    End If
                    iTRADETYPES_CNT = iTRADETYPES_CNT + 1
                    '-----------------------
                Case "Result"         '処理結果
                    STARPAY_SERVICEDETECT_RESULT.Result = strRESULT_WORK_TEXTS(1)
                Case "ResultDesc"        '処理結果の説明
                    STARPAY_SERVICEDETECT_RESULT.ResultDesc = strRESULT_WORK_TEXTS(1)
            End Select
        Next

        ' With no TradeType pair in the response the count is 0 while TradeTypes keeps whatever an
        ' earlier parse left, so only the first TradeTypesCnt entries belong to this response.
        STARPAY_SERVICEDETECT_RESULT.TradeTypesCnt = iTRADETYPES_CNT

        ' Each collected code is passed to TraceOut with 0 only when Result is exactly SUCCESS;
        ' the stored raw codes are not mapped through GET_TRADETYPE_NAME, so TRADETYPE_NO is left
        ' alone here.
        If STARPAY_SERVICEDETECT_RESULT.Result = STARPAY_RESULT_SUCCESS Then
            For i As Integer = 0 To STARPAY_SERVICEDETECT_RESULT.TradeTypesCnt - 1
                TraceOut(STARPAY_SERVICEDETECT_RESULT.TradeTypes(i), 0)
            Next
        End If

    End Sub
    ''' <summary>
    ''' Maps a trade-type code from a response to its display text and sets TRADETYPE_NO to a fixed
    ''' number, 0 to 13 in the order of the cases. Matching is exact and case-sensitive; any other
    ''' code, including an empty one, is returned as it came with TRADETYPE_NO set to 99, e.g. XYZ
    ''' returns XYZ.
    ''' </summary>
    Public Function GET_TRADETYPE_NAME(ByVal strTRADETYPE As String) As String
        Dim strRETURN_VALUE As String

        Select Case strTRADETYPE
            Case "ALIPAY"                               '"Alipay"
                strRETURN_VALUE = "Alipay"
                TRADETYPE_NO = 0
            Case "DPAY"                                 '"Ｄ払い"
                strRETURN_VALUE = "Ｄ払い"
                TRADETYPE_NO = 1
            Case "LINEPAY"                              '"LINE Pay"
                strRETURN_VALUE = "LINE Pay"
                TRADETYPE_NO = 2
            Case "PAYPAY"                               '"PayPay"
                strRETURN_VALUE = "PayPay"
                TRADETYPE_NO = 3
            Case "RAKUTENPAY"                           '"楽天ペイ"
                strRETURN_VALUE = "楽天ペイ"
                TRADETYPE_NO = 4
            Case "MICROPAY"                             '"WeChat Pay"
                strRETURN_VALUE = "WeChat Pay"
                TRADETYPE_NO = 5
            Case "UNIONPAY"                             '"銀聯QRコード"
                strRETURN_VALUE = "銀聯QRコード"
                TRADETYPE_NO = 6
            Case "AUPAY"                                '"au PAY"
                strRETURN_VALUE = "au PAY"
                TRADETYPE_NO = 7
            Case "MERPAY"                               '"メルペイ"
                strRETURN_VALUE = "メルペイ"
                TRADETYPE_NO = 8
            Case "ORIGAMIPAY"                           '"Origami"
                strRETURN_VALUE = "Origami"
                TRADETYPE_NO = 9
            Case "FKBK"                                 '"YOKA!Pay"
                strRETURN_VALUE = "YOKA!Pay"
                TRADETYPE_NO = 10
            Case "JPPS"                                 '"ゆうちょPay"
                strRETURN_VALUE = "ゆうちょPay"
                TRADETYPE_NO = 11
            Case "HAMA"                                 '"はまPay"
                strRETURN_VALUE = "はまPay"
                TRADETYPE_NO = 12
            Case "BOKI"                                 '"OKIPay"
                strRETURN_VALUE = "OKIPay"
                TRADETYPE_NO = 13
            Case Else
                strRETURN_VALUE = strTRADETYPE
                TRADETYPE_NO = 99
        End Select

        Return strRETURN_VALUE

    End Function

End Module
