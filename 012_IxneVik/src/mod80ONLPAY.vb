''' <summary>
''' Two routines for an ONLpay mail step: ONLPAY_SEND is a stub that always returns False, and
''' ONLPAY_SEND2 asks the MySQL server dialog to run the sndm2.cgi request for the current
''' D_OLSK.seikyu.
''' </summary>
Module mod80ONLPAY
    '########################################################################
    '２ｘｘ／ＯＮＬインメール１－２　処理名：ONLPAY_SEND
    '機能　　：ONLpay送信（送信は行わず、常にFalseを返す）
    '返り値　：False
    '########################################################################
    Public Function ONLPAY_SEND() As Boolean
        Return False
    End Function
    '########################################################################
    '２ｘｘ／ＯＮＬインメール１－１　処理名：ONLPAY_SEND2
    '機能　　：ＭｙＳＱＬサーバ処理でメール送信を依頼
    '　 ※ 実行後、MySQL_RETをチェックする事 
    '########################################################################
    Private Sub ONLPAY_SEND2()

        ' Both shared values are set before ShowDialog, which is modal and returns only once the
        ' dialog closes, so the caller can read MySQL_RET right after this Sub.
        MySQL_MODE = "SENDMAIL"     'ＭｙＳＱＬサーバ処理
        MySQL_SQL = "sndm2.cgi?seikyu=" & D_OLSK.seikyu & "&mode=S"
        frm08MySQLServer.ShowDialog()

    End Sub
End Module
