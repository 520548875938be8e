' 一覧表（未収金一覧表_印刷／売掛金一覧表_印刷で印刷）の集計：キャッシュレス一覧表_集計・_集計２、売掛金一覧表_集計、
' 患者売上一覧表_集計、受付順患者一覧_集計、店舗会計明細表_集計。列（PRT_RETSU）を決め、売上データを読んで
' PRT_PRTDATA に行を作る（最後に合計行）。戻り値 0 = 正常（兄弟の 入金一覧表_集計 などと同じ）。
Partial Public Class frm58月間実績帳票

    ' 列を１つ加える
    Private Sub RETSU_ADD(ByRef n As Integer, ByVal strNAME As String, ByVal intHABA As Integer, ByVal strALGN As String)
        PRT_RETSU(n).RNAME = strNAME : PRT_RETSU(n).RHABA = intHABA : PRT_RETSU(n).RALGN = strALGN : PRT_RETSU(n).RTEST = ""
        n += 1
        PRT_RETSU_CNT = n
    End Sub

    ''' <summary>
    ''' strSQL（? に objVALUE）の各行を PRT_PRTDATA へ：列 c は項目 strKOUMOKU(c)（"#" は行番号、"" は空）。右寄せ列の
    ''' 数値は "#,0"。intGOUKEI 列（-1 なし）の合計行を最後に加え、strGOUKEI を intGOUKEI - 1 列に置く。
    ''' </summary>
    Private Function ICHIRAN_SYUKEI(ByVal strSQL As String, ByVal strKOUMOKU() As String, ByVal intGOUKEI As Integer, ByVal strGOUKEI As String, ByVal ParamArray objVALUE() As Object) As Integer
        ICHIRAN_SYUKEI = 0
        PRT_GYOU_FONT = F(8)
        OLDKEY = 0
        If chkTEST.Checked = True Then
            PRT_PRTDATA_CNT = 0
            Return 0
        End If
        Try
            ReDim PRT_PRTDATA(4000, 50)
            ReDim PRT_PRTLINE(4000)
            Dim lngGOUKEI As Long = 0
            Dim i As Integer = 0
            Dim RS As ADODB.Recordset = PARAM_EXECUTE(strSQL, objVALUE)
            Do Until RS.EOF
                PRT_PRTLINE(i) = ""
                For c As Integer = 0 To strKOUMOKU.Length - 1
                    Dim V As Object = ""
                    If strKOUMOKU(c) = "#" Then
                        V = i + 1
                    ElseIf strKOUMOKU(c) <> "" Then
                        V = RS.Fields(strKOUMOKU(c)).Value
                        If IsDBNull(V) Then V = ""
                    End If
                    If c = intGOUKEI AndAlso IsNumeric(V) Then lngGOUKEI += CLng(V)
                    If PRT_RETSU(c).RALGN = "R" AndAlso IsNumeric(V) AndAlso strKOUMOKU(c) <> "#" Then
                        PRT_PRTDATA(i, c) = CLng(V).ToString("#,0")
                    Else
                        PRT_PRTDATA(i, c) = CStr(V)
                    End If
                Next
                i += 1
                RS.MoveNext()
            Loop
            RS.Close()
            If intGOUKEI >= 0 Then
                PRT_PRTLINE(i) = "U"
                PRT_PRTDATA(i, intGOUKEI - 1) = strGOUKEI
                PRT_PRTDATA(i, intGOUKEI) = lngGOUKEI.ToString("#,0")
                i += 1
            End If
            PRT_PRTDATA_CNT = i
        Catch ex As Exception
            SYS_PRINT_ERROR = ex.Message
            ERROR_MESSAGE(Me.Name, "ICHIRAN_SYUKEI", ex.Message)
            ICHIRAN_SYUKEI = -1
        End Try
    End Function

    ' 決済端末（D_VCAT）の取引と、その売上の患者
    Private Const SQL_CASHLESS As String = "SELECT V.*, U.D1020 AS KCODE, K.D0030 AS KNAME FROM (D_VCAT V LEFT JOIN D_URIF U" &
        " ON V.D0010 = U.D0010 AND V.D0020 = U.D0020 AND V.D0030 = U.D0030) LEFT JOIN DM_KNJA K ON U.D1020 = K.D0010" &
        " WHERE V.D0010 >= ? AND V.D0010 <= ? ORDER BY V.D0010, V.D0020, V.D0030"

    ' 売上（取消・訓練以外）と患者
    Private Const SQL_KANJYA_URIAGE As String = "SELECT U.*, K.D0030 AS KNAME FROM D_URIF U LEFT JOIN DM_KNJA K ON U.D1020 = K.D0010" &
        " WHERE U.D0010 >= ? AND U.D0010 <= ? AND U.D0080 = '0' AND U.D0090 = 0 AND U.D1020 <> 0"

    Public Function キャッシュレス一覧表_集計(ByRef iSDay As String, ByRef iEDay As String) As Integer
        Dim n As Integer = 0
        RETSU_ADD(n, "No", 30, "R") : RETSU_ADD(n, "処理日時", 100, "L") : RETSU_ADD(n, "ﾚｼﾞ", 30, "R")
        RETSU_ADD(n, "ﾚｼｰﾄ", 40, "R") : RETSU_ADD(n, "決済種別", 80, "L") : RETSU_ADD(n, "ブランド", 80, "L")
        RETSU_ADD(n, "処理", 40, "L") : RETSU_ADD(n, "支払金額", 70, "R") : RETSU_ADD(n, "承認番号", 70, "L")
        RETSU_ADD(n, "伝票番号", 60, "L") : RETSU_ADD(n, "患者ID", 70, "L") : RETSU_ADD(n, "患者名", 120, "L")
        Return ICHIRAN_SYUKEI(SQL_CASHLESS, {"#", "D0160", "D0020", "D0030", "D0040", "D0050", "D0055", "D0090", "D0100", "D0130", "KCODE", "KNAME"},
                              7, "キャッシュレス合計", iSDay, iEDay)
    End Function

    Public Function キャッシュレス一覧表_集計２(ByRef iSDay As String, ByRef iEDay As String) As Integer
        Dim n As Integer = 0
        RETSU_ADD(n, "No", 30, "R") : RETSU_ADD(n, "処理日時", 100, "L") : RETSU_ADD(n, "ﾚｼｰﾄ", 40, "R")
        RETSU_ADD(n, "決済種別", 80, "L") : RETSU_ADD(n, "ブランド", 80, "L") : RETSU_ADD(n, "支払金額", 70, "R")
        RETSU_ADD(n, "承認番号", 70, "L")
        Return ICHIRAN_SYUKEI(SQL_CASHLESS, {"#", "D0160", "D0030", "D0040", "D0050", "D0090", "D0100"}, 5, "合計", iSDay, iEDay)
    End Function

    ' 掛売上（M_SSET_GETALL_URIKAKE と同じく施設 D1010 の売上明細。入金 999・削除 "9"・取消は除く）：cmbSHISETSU の施設（全て）・患者ごと。
    ' 列 0 は施設コード（印刷しない。EXPORT が施設名を引く）、列 3,4 が患者（売掛金一覧表_印刷で続きは空白）
    Public Function 売掛金一覧表_集計(ByRef iSDay As String, ByRef iEDay As String, ByVal iKUBUN As Integer) As Integer
        Dim n As Integer = 0
        RETSU_ADD(n, "", 0, "L") : RETSU_ADD(n, "日付", 70, "L") : RETSU_ADD(n, "受付番号", 70, "L")
        RETSU_ADD(n, "患者ID", 70, "L") : RETSU_ADD(n, "患者名", 130, "L") : RETSU_ADD(n, "売掛内容", 150, "L")
        RETSU_ADD(n, "売掛金額", 70, "R")
        Dim S As Integer = If(cmbSHISETSU.SelectedIndex > 0, M_SSET_TB(cmbSHISETSU.SelectedIndex - 1).D0010, 0)
        Return ICHIRAN_SYUKEI("SELECT M.*, K.D0030 AS KNAME FROM (D_UMEI M INNER JOIN D_URIF U ON M.D0010 = U.D0010 AND M.D0020 = U.D0020 AND M.D0030 = U.D0030)" &
                              " LEFT JOIN DM_KNJA K ON M.D1020 = K.D0010 WHERE M.D0010 >= ? AND M.D0010 <= ? AND M.D1010 <> 0 AND (? = 0 OR M.D1010 = ?)" &
                              " AND M.D0050 <> 999 AND M.D1050 <> '9' AND U.D0080 = '0' AND U.D0090 = 0 ORDER BY M.D1010, M.D1020, M.D0010, M.D1000",
                              {"D1010", "D0010", "D1000", "D1020", "KNAME", "D0070", "D0270"}, 6, "売掛金合計", iSDay, iEDay, S, S)
    End Function

    Public Function 患者売上一覧表_集計(ByRef iSDay As String, ByRef iEDay As String, ByVal iKUBUN As Integer) As Integer
        Dim n As Integer = 0
        RETSU_ADD(n, "", 0, "L") : RETSU_ADD(n, "日付", 70, "L") : RETSU_ADD(n, "ﾚｼｰﾄ", 40, "R")
        RETSU_ADD(n, "患者ID", 70, "L") : RETSU_ADD(n, "患者名", 130, "L") : RETSU_ADD(n, "売上金額", 70, "R")
        Return ICHIRAN_SYUKEI(SQL_KANJYA_URIAGE & " ORDER BY U.D1020, U.D0010, U.D0030",
                              {"D1020", "D0010", "D0030", "D1020", "KNAME", "D0440"}, 5, "売上合計", iSDay, iEDay)
    End Function

    Public Function 受付順患者一覧_集計(ByRef iSDay As String, ByRef iEDay As String) As Integer
        Dim n As Integer = 0
        RETSU_ADD(n, "No", 30, "R") : RETSU_ADD(n, "日付", 70, "L") : RETSU_ADD(n, "時刻", 50, "L")
        RETSU_ADD(n, "ﾚｼﾞ", 30, "R") : RETSU_ADD(n, "ﾚｼｰﾄ", 40, "R") : RETSU_ADD(n, "患者ID", 70, "L")
        RETSU_ADD(n, "患者名", 130, "L") : RETSU_ADD(n, "金額", 70, "R")
        Return ICHIRAN_SYUKEI(SQL_KANJYA_URIAGE & " ORDER BY U.D0040, U.D0050, U.D0020, U.D0030",
                              {"#", "D0040", "D0050", "D0020", "D0030", "D1020", "KNAME", "D0440"}, 7, "合計", iSDay, iEDay)
    End Function

    ' 営業日 iSDay の全売上（取消伝票は区分「取消」、金額はその符号のまま）
    Public Function 店舗会計明細表_集計(ByRef iSDay As String) As Integer
        Dim n As Integer = 0
        RETSU_ADD(n, "ﾚｼﾞ", 30, "R") : RETSU_ADD(n, "ﾚｼｰﾄ", 40, "R") : RETSU_ADD(n, "日付", 70, "L")
        RETSU_ADD(n, "時刻", 50, "L") : RETSU_ADD(n, "担当", 40, "L") : RETSU_ADD(n, "区分", 40, "L")
        RETSU_ADD(n, "患者ID", 70, "L") : RETSU_ADD(n, "患者名", 130, "L") : RETSU_ADD(n, "金額", 80, "R")
        Return ICHIRAN_SYUKEI("SELECT U.*, CASE WHEN U.D0090 <> 0 THEN '取消' ELSE '' END AS KUBUN, K.D0030 AS KNAME" &
                              " FROM D_URIF U LEFT JOIN DM_KNJA K ON U.D1020 = K.D0010 WHERE U.D0010 = ? AND U.D0080 = '0' ORDER BY U.D0020, U.D0030",
                              {"D0020", "D0030", "D0040", "D0050", "D0100", "KUBUN", "D1020", "KNAME", "D0440"}, 8, "合計", iSDay)
    End Function
End Class
