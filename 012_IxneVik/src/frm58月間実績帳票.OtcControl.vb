' 月間実績管理の 仕入月報_集計 と ＯＴＣ管理表_集計 / _集計_SQL / _印刷。
' 集計区分（cmbSHISETSU の M_BSKB コード、0 = 全て）は部門マスタ M_BUMN.D0150 で絞る。
Partial Public Class frm58月間実績帳票

    ''' <summary>
    ''' 仕入月報：仕入先（M_SIRE_TB、行）× 部門（M_BUMN、列。最後の列は合計）の仕入金額（D_SIRE.D0070、計上日 D0130 が
    ''' 期間内）を D_SIRE_SUM に集計する。D_SIRE_SUM(M_SIRE_CNT, *) は合計行。仕入月報_印刷 が印刷する。
    ''' </summary>
    Public Function 仕入月報_集計(ByRef iSDay As String, ByRef iEDay As String, ByVal iKUBUN As Integer) As Integer
        仕入月報_集計 = 0
        m_Psub = 0
        Try
            M_SIRE_CNT = 0
            M_BUMN_CNT = 0
            Call M_SIRE_GETALL()
            Call M_BUMN_GETALL()
            Dim n As Integer = 0
            RETSU_ADD(n, "仕入先", 50, "L") : RETSU_ADD(n, "仕入先名", 150, "L")
            Dim BUMN As New List(Of Integer)
            For b As Integer = 0 To M_BUMN_CNT - 1
                If M_BUMN_TB(b).D0020 <> 0 AndAlso (iKUBUN = 0 OrElse M_BUMN_TB(b).D0150 = iKUBUN) AndAlso n < 49 Then
                    BUMN.Add(M_BUMN_TB(b).D0010)
                    RETSU_ADD(n, M_BUMN_TB(b).D0030, 70, "R")
                End If
            Next
            RETSU_ADD(n, "合計", 80, "R")
            Dim intGOUKEI As Integer = BUMN.Count
            ReDim D_SIRE_SUM(M_SIRE_CNT, intGOUKEI)
            Dim RS As ADODB.Recordset = PARAM_EXECUTE("SELECT D0040, D0060, SUM(D0070) AS KIN FROM D_SIRE WHERE D0130 >= ? AND D0130 <= ? GROUP BY D0040, D0060", iSDay, iEDay)
            Do Until RS.EOF
                Dim b As Integer = BUMN.IndexOf(CInt(RS.Fields("D0060").Value))
                Dim s As Integer = -1
                For i As Integer = 0 To M_SIRE_CNT - 1
                    If M_SIRE_TB(i).D0010 = CInt(RS.Fields("D0040").Value) Then s = i : Exit For
                Next
                If b >= 0 AndAlso s >= 0 AndAlso Not IsDBNull(RS.Fields("KIN").Value) Then
                    Dim KIN As Integer = CInt(RS.Fields("KIN").Value)
                    D_SIRE_SUM(s, b) += KIN : D_SIRE_SUM(s, intGOUKEI) += KIN
                    D_SIRE_SUM(M_SIRE_CNT, b) += KIN : D_SIRE_SUM(M_SIRE_CNT, intGOUKEI) += KIN
                End If
                RS.MoveNext()
            Loop
            RS.Close()
            PRT_PRTDATA_CNT = M_SIRE_CNT
        Catch ex As Exception
            SYS_PRINT_ERROR = ex.Message
            ERROR_MESSAGE(Me.Name, "仕入月報_集計", ex.Message)
            仕入月報_集計 = -1
        End Try
    End Function

    ''' <summary>
    ''' ＯＴＣ管理表：在庫管理する商品（M_ITEM.D0090 の４桁目が "1" 以外）ごとの売上数・売上額（期間の D_UMEI）と
    ''' 仕入数・仕入額（期間の D_SIRE/D_SMEI、仕入 10 − 返品 20）。仕入先順、列 0 は仕入先の先頭行だけ
    ''' 「コード 名称」（未設定は ※仕入先設定無し）。動きのない商品は出さない。
    ''' </summary>
    Public Function ＯＴＣ管理表_集計(ByRef iSDay As String, ByRef iEDay As String, ByVal iKUBUN As Integer) As Integer
        Dim n As Integer = 0
        RETSU_ADD(n, "仕入先", 110, "L") : RETSU_ADD(n, "ＪＡＮコード", 90, "L") : RETSU_ADD(n, "商品名", 220, "L")
        RETSU_ADD(n, "売価", 50, "R") : RETSU_ADD(n, "売上数", 50, "R") : RETSU_ADD(n, "売上額", 70, "R")
        RETSU_ADD(n, "仕入数", 50, "R") : RETSU_ADD(n, "仕入額", 70, "R")
        PRT_GYOU_FONT = F(8)
        ＯＴＣ管理表_集計 = 0
        Try
            ReDim PRT_PRTDATA(8000, 50)
            ReDim PRT_PRTLINE(8000)
            Dim strSDATE As String = HIDUKE_HENSYU(iSDay)
            Dim strEDATE As String = HIDUKE_HENSYU(iEDay)
            Dim RS As ADODB.Recordset = PARAM_EXECUTE(ＯＴＣ管理表_集計_SQL(iSDay, iEDay, iKUBUN), iSDay, iEDay, strSDATE, strEDATE)
            Dim i As Integer = 0
            Dim strSIRE As String = Nothing
            Do Until RS.EOF
                If Mid(RS.Fields("M0100").Value & "", 4, 1) <> "1" Then
                    Dim strCD As String = RS.Fields("M0040").Value & ""
                    PRT_PRTLINE(i) = ""
                    If i = 0 OrElse strCD <> strSIRE Then
                        PRT_PRTLINE(i) = "U"
                        If strCD = "" OrElse Not IsNumeric(strCD) OrElse Not M_SIRE_GET(CInt(strCD)) Then
                            PRT_PRTDATA(i, 0) = "※仕入先設定無し"
                        Else
                            PRT_PRTDATA(i, 0) = strCD & " " & M_SIRE.D0020
                        End If
                        strSIRE = strCD
                    Else
                        PRT_PRTDATA(i, 0) = ""
                    End If
                    PRT_PRTDATA(i, 1) = RS.Fields("M0010").Value & ""
                    PRT_PRTDATA(i, 2) = MidB(RS.Fields("M0020").Value & "", 1, 40)
                    PRT_PRTDATA(i, 3) = Val(RS.Fields("M0030").Value & "").ToString("#,0")
                    PRT_PRTDATA(i, 4) = Val(RS.Fields("M0080").Value & "").ToString("#,0")
                    PRT_PRTDATA(i, 5) = Val(RS.Fields("M0090").Value & "").ToString("#,0")
                    PRT_PRTDATA(i, 6) = (Val(RS.Fields("M0110").Value & "") - Val(RS.Fields("M0130").Value & "")).ToString("#,0")
                    PRT_PRTDATA(i, 7) = (Val(RS.Fields("M0120").Value & "") - Val(RS.Fields("M0140").Value & "")).ToString("#,0")
                    i += 1
                End If
                RS.MoveNext()
            Loop
            RS.Close()
            PRT_PRTDATA_CNT = i
        Catch ex As Exception
            SYS_PRINT_ERROR = ex.Message
            ERROR_MESSAGE(Me.Name, "ＯＴＣ管理表_集計", ex.Message)
            ＯＴＣ管理表_集計 = -1
        End Try
        m_Page = 1
        m_Pmax = Math.Ceiling(PRT_PRTDATA_CNT / PRT_PRTDATA_GYOSU)
    End Function

    ''' <summary>
    ''' ＯＴＣ管理表の SQL。パラメータは順に 売上の開始・終了日（yyyyMMdd）、仕入の開始・終了日（yyyy/MM/dd）。
    ''' </summary>
    Public Function ＯＴＣ管理表_集計_SQL(ByRef iSDay As String, ByRef iEDay As String, Optional ByVal iKUBUN As Integer = 0) As String
        Dim sUMEI As String = "SELECT D_UMEI.D0060 AS T0060, SUM(D_UMEI.D0080) AS T0080, SUM(D_UMEI.D0240) AS T0240" &
            " FROM D_UMEI INNER JOIN D_URIF ON D_UMEI.D0030 = D_URIF.D0030 AND D_UMEI.D0020 = D_URIF.D0020 AND D_UMEI.D0010 = D_URIF.D0010" &
            " WHERE D_UMEI.D0010 >= ? AND D_UMEI.D0010 <= ? AND D_URIF.D0080 = '0' AND D_URIF.D0090 = 0 GROUP BY D_UMEI.D0060"
        Dim sSMEI As String = "SELECT D_SMEI.D0030 AS T0030" &
            ", SUM(CASE WHEN D_SIRE.D0030 = 10 THEN D_SMEI.D0050 ELSE 0 END) AS S10, SUM(CASE WHEN D_SIRE.D0030 = 10 THEN D_SMEI.D0050 * D_SMEI.D0060 ELSE 0 END) AS K10" &
            ", SUM(CASE WHEN D_SIRE.D0030 = 20 THEN D_SMEI.D0050 ELSE 0 END) AS S20, SUM(CASE WHEN D_SIRE.D0030 = 20 THEN D_SMEI.D0050 * D_SMEI.D0060 ELSE 0 END) AS K20" &
            " FROM D_SIRE INNER JOIN D_SMEI ON D_SIRE.D0010 = D_SMEI.D0010 WHERE D_SIRE.D0020 >= ? AND D_SIRE.D0020 <= ? GROUP BY D_SMEI.D0030"
        Dim sSQL As String = "SELECT M_ITEM.D0010 AS M0010, M_ITEM.D0020 AS M0020, M_ITEM.D0050 AS M0030, M_ITEM.D0150 AS M0040, M_ITEM.D0090 AS M0100" &
            ", C_UMEI.T0080 AS M0080, C_UMEI.T0240 AS M0090, C_SMEI.S10 AS M0110, C_SMEI.K10 AS M0120, C_SMEI.S20 AS M0130, C_SMEI.K20 AS M0140" &
            " FROM (M_ITEM LEFT JOIN (" & sUMEI & ") C_UMEI ON M_ITEM.D0010 = C_UMEI.T0060) LEFT JOIN (" & sSMEI & ") C_SMEI ON M_ITEM.D0010 = C_SMEI.T0030" &
            " WHERE (C_UMEI.T0060 IS NOT NULL OR C_SMEI.T0030 IS NOT NULL)"
        If iKUBUN <> 0 Then
            sSQL &= " AND M_ITEM.D0070 IN (SELECT D0010 FROM M_BUMN WHERE D0150 = " & iKUBUN & ")"
        End If
        Return sSQL & " ORDER BY M_ITEM.D0150, M_ITEM.D0040, M_ITEM.D0010"
    End Function

    ' ＯＴＣ管理表・ＯＴＣ値引管理表の１ページ：列表（PRT_RETSU）のとおり横向きで印刷する
    Public Sub ＯＴＣ管理表_印刷(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Call 未収金一覧表_印刷(e, "横")
    End Sub
End Class
