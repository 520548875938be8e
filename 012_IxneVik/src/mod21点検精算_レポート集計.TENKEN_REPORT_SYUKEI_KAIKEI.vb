' Builds the register report totals for a single day or a date range and refreshes the
' per-transaction receivable columns in D_URIF first when only one day is asked for. For a single
' day it may clear D_UMEI.D1010, then zeroes D0414 and D0416 and rewrites them from grouped D_UMEI
' sums. It then calls URIKAKE_NOHINSYO_UPDATE and TENKEN_JISSEKI_SYUKEI, clears the shared
' PRTTermData, and fills it from a series of D_URIF, D_UMEI, D_KAIM and D_FSEI queries, most of
' which share the same date, D0020 and D0025 filters. Along the way it deletes zero-amount D_KAIM
' rows and copies the start day's D_KAIM rows into D_KAIM_TB and D_KAIM_CNT. The three REPO
' helpers run at fixed points after parts of PRTTermData are filled, and the function returns True
' only if every step completes.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Partial Module mod21点検精算_レポート集計
    ''' <summary>
    ''' Returns True only when every step below runs without an exception; any failure, including
    ''' CLng on a non-numeric iPosNo or iKKai, is reported through ERROR_MESSAGE and leaves False,
    ''' while database changes already executed stay in place. iSDay is the first date, iEDay the
    ''' last date or empty for iSDay alone, and iPosNo and iKKai filter D0020 and D0025 only when
    ''' they are not empty.
    ''' </summary>
    Public Function TENKEN_REPORT_SYUKEI_KAIKEI(ByRef oStrErr As String, ByRef iSDay As String, ByRef iEDay As String, ByRef iPosNo As String, ByRef iKKai As String) As Boolean
        TENKEN_REPORT_SYUKEI_KAIKEI = False
        Try

            Dim I As Integer
            Dim RecCount As Integer
            Dim tmpBuff As String
            Dim tmpSql As String
            Dim tmpTelNo As String
            Dim oRS As ADODB.Recordset
            Dim oRS2 As ADODB.Recordset
            Dim oRS3 As ADODB.Recordset
            Dim MsgRes As Integer
            Dim WORK_DEN As Integer
            Dim WORK_KIN As Integer
            Dim WORK_BUFF As String

            Dim WORK_ROW As Integer
            Dim WORK_COL As Integer

            ' The receivable reset runs when both dates are equal or when iEDay is empty, which
            ' the queries below also treat as a single-day report.
            If iSDay = iEDay OrElse iEDay.Length = 0 Then       'その日のみ？

                ' Runs only when SVR_SQLSVNAM is empty. It clears D1010 on the day's D_UMEI rows
                ' whose D1020 matches a DM_KNJA row with D0120 = 0, and leaves alone rows with
                ' D0030 = 88888, an empty D1000 or a D1010 that is already 0.
                If SVR_SQLSVNAM = "" Then   '←給与データ更新権(23/12/16)
                    '売上ファイルの給与担当者ID=0更新 
                    tmpSql = ""
                    tmpSql = tmpSql & "UPDATE D_UMEI INNER JOIN DM_KNJA ON D_UMEI.D1020 = DM_KNJA.D0010"
                    tmpSql = tmpSql & "   SET D_UMEI.D1010 =  0"
                    tmpSql = tmpSql & " WHERE D_UMEI.D0010 = '" & Replace(iSDay, "'", "''") & "'"
                    tmpSql = tmpSql & "   AND D_UMEI.D0030 <> 88888"
                    tmpSql = tmpSql & "   AND D_UMEI.D1000 <> ''"
                    tmpSql = tmpSql & "   AND D_UMEI.D1010 <> 0"
                    tmpSql = tmpSql & "   AND DM_KNJA.D0120 = 0"
                    MSTDB.Execute(tmpSql)

                End If

                '売掛売上ファイルの未収残高を０クリア（この日の分のみ）
                tmpSql = ""
                ' Both receivable columns are zeroed first so that a D0030 with no matching D_UMEI
                ' group below ends with 0 instead of a value from an earlier run. Only rows with
                ' D0020 = 1 and D0025 = 0 are touched, whatever iPosNo and iKKai hold.
                tmpSql = tmpSql & "UPDATE D_URIF"
                tmpSql = tmpSql & "   SET D0414 =  0"
                tmpSql = tmpSql & "     , D0416 =  0"
                tmpSql = tmpSql & " WHERE D0010 = '" & Replace(iSDay, "'", "''") & "'"
                tmpSql = tmpSql & "   AND D0020 =  1"
                tmpSql = tmpSql & "   AND D0025 =  0"
                MSTDB.Execute(tmpSql)

                '売掛売上ファイルの未収残高を求める
                tmpSql = ""
                ' Sums D0270 per D0030 for D0030 from 10000 to 88887, counting only lines whose
                ' D1270 differs from the slip date; the next query takes the lines where they are
                ' equal, so each line lands in exactly one of D0416 or D0414. Example: D0030 10005
                ' with a 300 line whose D1270 equals the date and a 200 line whose D1270 differs
                ' gives D0414 = 300 and D0416 = 200.
                tmpSql = tmpSql & "SELECT D0010, D0030, SUM(D0270) AS GOUKEI FROM D_UMEI"
                tmpSql = tmpSql & " WHERE D0010 = '" & Replace(iSDay, "'", "''") & "'"
                tmpSql = tmpSql & "   AND D1270 <> D0010"
                tmpSql = tmpSql & "   AND D0030 >  9999"
                tmpSql = tmpSql & "   AND D0030 < 88888"
                tmpSql = tmpSql & " GROUP BY D0010, D0030"
                RS_D_UMEI = MSTDB.Execute(tmpSql)
                Do Until RS_D_UMEI.EOF
                    WORK_DEN = RS_D_UMEI.Fields("D0030").Value
                    ' WORK_KIN is Integer, so a group sum outside the Integer range raises an
                    ' exception and the function returns False after the zeroing above has already
                    ' been executed.
                    WORK_KIN = RS_D_UMEI.Fields("GOUKEI").Value
                    tmpSql = ""
                    tmpSql = tmpSql & "UPDATE D_URIF"
                    ' Each group gets its own UPDATE; a D0030 with no D_URIF row where D0020 = 1
                    ' and D0025 = 0 updates nothing, and its sum is dropped.
                    tmpSql = tmpSql & "   SET D0416 =  " & WORK_KIN
                    tmpSql = tmpSql & " WHERE D0010 = '" & Replace(iSDay, "'", "''") & "'"
                    tmpSql = tmpSql & "   AND D0020 =  1"
                    tmpSql = tmpSql & "   AND D0025 =  0"
                    tmpSql = tmpSql & "   AND D0030 =  " & WORK_DEN
                    MSTDB.Execute(tmpSql)
                    RS_D_UMEI.MoveNext()
                Loop
                RS_D_UMEI.Close()

                tmpSql = ""
                tmpSql = tmpSql & "SELECT D0010, D0030, SUM(D0270) AS GOUKEI FROM D_UMEI"
                tmpSql = tmpSql & " WHERE D0010 = '" & Replace(iSDay, "'", "''") & "'"
                tmpSql = tmpSql & "   AND D1270 =  D0010"
                tmpSql = tmpSql & "   AND D0030 >  9999"
                tmpSql = tmpSql & "   AND D0030 < 88888"
                tmpSql = tmpSql & " GROUP BY D0010, D0030"
                RS_D_UMEI = MSTDB.Execute(tmpSql)
                Do Until RS_D_UMEI.EOF
                    WORK_DEN = RS_D_UMEI.Fields("D0030").Value
                    WORK_KIN = RS_D_UMEI.Fields("GOUKEI").Value
                    tmpSql = ""
                    tmpSql = tmpSql & "UPDATE D_URIF"
                    tmpSql = tmpSql & "   SET D0414 =  " & WORK_KIN
                    tmpSql = tmpSql & " WHERE D0010 = '" & Replace(iSDay, "'", "''") & "'"
                    tmpSql = tmpSql & "   AND D0020 =  1"
                    tmpSql = tmpSql & "   AND D0025 =  0"
                    tmpSql = tmpSql & "   AND D0030 =  " & WORK_DEN
                    MSTDB.Execute(tmpSql)
                    RS_D_UMEI.MoveNext()
                Loop
                RS_D_UMEI.Close()

            End If
            ' Called for every request, single day or range, after the receivable refresh and
            ' before any totals are read.
            Call URIKAKE_NOHINSYO_UPDATE()

            ' Zeroed here so D_KAIM_CNT reads 0 if an exception stops the run before the D_KAIM
            ' rows are loaded.
            D_KAIM_CNT = 0                      '2013/03/08
            tmpTelNo = ""
            Call TENKEN_JISSEKI_SYUKEI(iSDay, iEDay)
            ' Cleared after TENKEN_JISSEKI_SYUKEI returns, so the totals below start from reset
            ' values rather than from anything left by an earlier run.
            PRTTermData = Nothing           'Init
            PRTBukeMeisaiCount = 0
            ' Leaves PRTBukeData with a single element and PRTBukeMeisaiCount at 0.
            ReDim PRTBukeData(0)
            'レジ集計（レジ科目）

            tmpSql = ""
            ' Returns one row per D0060 value; the Select Case below reads only the '0', '3' and
            ' '4' rows and skips any other value. The two ABS sums count D0510 and D0520 by
            ' magnitude, whatever their sign.
            tmpSql = tmpSql & "SELECT"
            tmpSql = tmpSql & "     D0060 "
            tmpSql = tmpSql & ",SUM(D0110) AS T0110"
            tmpSql = tmpSql & ",SUM(D0130) AS T0130"
            tmpSql = tmpSql & ",SUM(D0300) AS T0300"
            tmpSql = tmpSql & ",SUM(D0310) AS T0310"
            tmpSql = tmpSql & ",SUM(D0320) AS T0320"
            tmpSql = tmpSql & ",SUM(D0330) AS T0330"
            tmpSql = tmpSql & ",SUM(D0340) AS T0340"
            tmpSql = tmpSql & ",SUM(D0350) AS T0350"
            tmpSql = tmpSql & ",SUM(D0360) AS T0360"
            tmpSql = tmpSql & ",SUM(D0365) AS T0365"
            tmpSql = tmpSql & ",SUM(D0370) AS T0370"
            tmpSql = tmpSql & ",SUM(D0375) AS T0375"
            tmpSql = tmpSql & ",SUM(D0380) AS T0380"
            tmpSql = tmpSql & ",SUM(D0385) AS T0385"
            tmpSql = tmpSql & ",SUM(D0390) AS T0390"
            tmpSql = tmpSql & ",SUM(D0395) AS T0395"
            tmpSql = tmpSql & ",SUM(D0400) AS T0400"
            tmpSql = tmpSql & ",SUM(D0410) AS T0410"
            tmpSql = tmpSql & ",SUM(D0412) AS T0412"
            tmpSql = tmpSql & ",SUM(D0414) AS T0414"
            tmpSql = tmpSql & ",SUM(D0416) AS T0416"
            tmpSql = tmpSql & ",SUM(D0418) AS T0418"
            tmpSql = tmpSql & ",SUM(D0420) AS T0420"
            tmpSql = tmpSql & ",SUM(D0430) AS T0430"
            tmpSql = tmpSql & ",SUM(D0440) AS T0440"
            tmpSql = tmpSql & ",SUM(ABS(D0510)) AS T0510"
            tmpSql = tmpSql & ",SUM(ABS(D0520)) AS T0520"
            tmpSql = tmpSql & " FROM D_URIF"
            ' An empty iEDay gives an equality match on iSDay; otherwise both ends of the range
            ' are inclusive. Each later query makes the same choice.
            If iEDay.Length = 0 Then                        '２009/10/22
                tmpSql = tmpSql & " WHERE D0010 =  " & GetDat_MkSql(iSDay, 1)
            Else
                tmpSql = tmpSql & " WHERE D0010 >= " & GetDat_MkSql(iSDay, 1)
                tmpSql = tmpSql & " AND   D0010 <= " & GetDat_MkSql(iEDay, 1)
            End If
            ' CLng throws on a non-numeric value, which ends the run through the Catch.
            If iPosNo <> "" Then tmpSql = tmpSql & " AND   D0020 = " & CLng(iPosNo)
            If iKKai <> "" Then tmpSql = tmpSql & " AND   D0025 = " & CLng(iKKai)
            tmpSql = tmpSql & " AND   D0030 <> 88888"               '2013/09/15
            tmpSql = tmpSql & " AND   D0080 = '0'"                  '未チェックのみ
            tmpSql = tmpSql & " AND   D0090 =  0"                   '紐付ファイルのみ以外
            tmpSql = tmpSql & " GROUP BY D0060"
            tmpSql = tmpSql & " ORDER BY D0060"
            oRS = MSTDB.Execute(tmpSql)
            '科目毎にループﾟ
            Do Until oRS.EOF
                ' With Option Strict Off the D0060 value is converted to a string here, so a
                ' numeric 0 still matches Case "0".
                WORK_BUFF = oRS.Fields("D0060").Value
                Select Case WORK_BUFF
                    Case "0"    'レジ科目
                        ' A SUM is NULL when all its inputs are NULL, so every field is guarded
                        ' and falls back to 0.
                        If IsDBNull(oRS.Fields("T0110").Value) Then            '現在客数
                            PRTTermData.Ninzuu = 0
                        Else
                            PRTTermData.Ninzuu = oRS.Fields("T0110").Value
                        End If
                        If IsDBNull(oRS.Fields("T0130").Value) Then            '現在点数
                            PRTTermData.Tensuu = 0
                        Else
                            PRTTermData.Tensuu = oRS.Fields("T0130").Value
                        End If
                        If IsDBNull(oRS.Fields("T0300").Value) Then            '売上計
                            PRTTermData.Uriage = 0
                        Else
                            PRTTermData.Uriage = oRS.Fields("T0300").Value
                        End If
                        If IsDBNull(oRS.Fields("T0310").Value) Then            '単品値引
                            PRTTermData.TanpinBiki = 0
                        Else
                            PRTTermData.TanpinBiki = oRS.Fields("T0310").Value
                        End If
                        If IsDBNull(oRS.Fields("T0320").Value) Then            '面積値引
                            PRTTermData.MmtBiki = 0
                        Else
                            PRTTermData.MmtBiki = oRS.Fields("T0320").Value
                        End If
                        If IsDBNull(oRS.Fields("T0330").Value) Then            '小計値引
                            PRTTermData.SyoukeiBiki = 0
                        Else
                            PRTTermData.SyoukeiBiki = oRS.Fields("T0330").Value
                        End If
                        If IsDBNull(oRS.Fields("T0340").Value) Then            '内値引
                            PRTTermData.NebikiUtizei = 0
                        Else
                            PRTTermData.NebikiUtizei = oRS.Fields("T0340").Value
                        End If
                        If IsDBNull(oRS.Fields("T0360").Value) Then            '課税対象額 8
                            PRTTermData.SzeiTai08 = 0
                        Else
                            PRTTermData.SzeiTai08 = oRS.Fields("T0360").Value
                        End If
                        If IsDBNull(oRS.Fields("T0365").Value) Then            '課税対象額 10   
                            PRTTermData.SzeiTai10 = 0
                        Else
                            PRTTermData.SzeiTai10 = oRS.Fields("T0365").Value
                        End If
                        If IsDBNull(oRS.Fields("T0370").Value) Then            '内課税 8
                            PRTTermData.UzeiTai08 = 0
                        Else
                            PRTTermData.UzeiTai08 = oRS.Fields("T0370").Value
                        End If
                        If IsDBNull(oRS.Fields("T0375").Value) Then            '内課税 10
                            PRTTermData.UzeiTai10 = 0
                        Else
                            PRTTermData.UzeiTai10 = oRS.Fields("T0375").Value
                        End If
                        If IsDBNull(oRS.Fields("T0380").Value) Then            '課税額 8
                            PRTTermData.Szei08 = 0
                        Else
                            PRTTermData.Szei08 = oRS.Fields("T0380").Value
                        End If
                        If IsDBNull(oRS.Fields("T0385").Value) Then            '課税額 10
                            PRTTermData.Szei10 = 0
                        Else
                            PRTTermData.Szei10 = oRS.Fields("T0385").Value
                        End If
                        If IsDBNull(oRS.Fields("T0390").Value) Then            '内課税額 8     
                            PRTTermData.Uzei08 = 0
                        Else
                            PRTTermData.Uzei08 = oRS.Fields("T0390").Value
                        End If
                        If IsDBNull(oRS.Fields("T0395").Value) Then            '内課税額 10
                            PRTTermData.Uzei10 = 0
                        Else
                            PRTTermData.Uzei10 = oRS.Fields("T0395").Value
                        End If
                        ' Folds the inclusive tax into the inclusive taxable base, so UzeiTai08
                        ' 1000 and Uzei08 80 give 1080; this must come after both fields are read.
                        PRTTermData.UzeiTai08 = PRTTermData.UzeiTai08 + PRTTermData.Uzei08             '課税対象額合計 = 課税対象額 8+内課税 8
                        PRTTermData.UzeiTai10 = PRTTermData.UzeiTai10 + PRTTermData.Uzei10             '課税対象額合計 = 課税対象額 10+内課税 10
                        PRTTermData.Zeikei = PRTTermData.Szei08 + PRTTermData.Szei10 + PRTTermData.Uzei08 + PRTTermData.Uzei10      '内税消費税合計 = 課税額8%+内課税額8%+課税額10%+内課税額10%
                        If IsDBNull(oRS.Fields("T0400").Value) Then            '総売上額
                            PRTTermData.Souuri = 0
                        Else
                            PRTTermData.Souuri = oRS.Fields("T0400").Value
                        End If


                        ' Junuri is Souuri less all four tax amounts, so Souuri 11000 with Szei10
                        ' 1000 and the other three at 0 gives 10000; it must come after Souuri and
                        ' the four tax fields are read.
                        PRTTermData.Junuri = PRTTermData.Souuri - PRTTermData.Szei08 - PRTTermData.Uzei08 - PRTTermData.Szei10 - PRTTermData.Uzei10        '２０２３インボイス


                        If IsDBNull(oRS.Fields("T0410").Value) Then            '未収金 入金(伝票単位)
                            PRTTermData.MisyuNyukinToday = 0
                        Else
                            PRTTermData.MisyuNyukinToday = oRS.Fields("T0410").Value
                        End If

                        If IsDBNull(oRS.Fields("T0412").Value) Then            '未収金 過去入金
                            PRTTermData.MisyuNyukinKako = 0
                        Else
                            PRTTermData.MisyuNyukinKako = oRS.Fields("T0412").Value
                        End If

                        If IsDBNull(oRS.Fields("T0414").Value) Then            '未収金 発生　当日
                            PRTTermData.MisyuKakeToday = 0
                        Else
                            PRTTermData.MisyuKakeToday = oRS.Fields("T0414").Value
                        End If

                        If IsDBNull(oRS.Fields("T0416").Value) Then            '未収金 発生　過去
                            PRTTermData.MisyuKakeKako = 0
                        Else
                            PRTTermData.MisyuKakeKako = oRS.Fields("T0416").Value
                        End If


                        If IsDBNull(oRS.Fields("T0418").Value) Then            '未収金 消込
                            PRTTermData.Kirisute = 0
                        Else
                            PRTTermData.Kirisute = oRS.Fields("T0418").Value
                        End If

                        If IsDBNull(oRS.Fields("T0420").Value) Then            '取引計
                            PRTTermData.ToriKei = 0
                        Else
                            PRTTermData.ToriKei = oRS.Fields("T0420").Value
                        End If
                        If IsDBNull(oRS.Fields("T0430").Value) Then            '金釣
                            PRTTermData.Kintsuri = 0
                        Else
                            PRTTermData.Kintsuri = oRS.Fields("T0430").Value
                        End If
                        If IsDBNull(oRS.Fields("T0440").Value) Then            '支払
                            PRTTermData.Shiharai = 0
                        Else
                            PRTTermData.Shiharai = oRS.Fields("T0440").Value
                        End If
                        ' GROUP BY D0060 returns at most one '0' row, so these additions run once
                        ' and add Kintsuri to whatever RonriAridaka and RonriKajyo hold after the
                        ' reset above.
                        PRTTermData.RonriAridaka = PRTTermData.RonriAridaka + PRTTermData.Kintsuri
                        PRTTermData.RonriKajyo = PRTTermData.RonriKajyo + PRTTermData.Kintsuri
                        If IsDBNull(oRS.Fields("T0510").Value) Then
                            PRTTermData.Torikesi_Kai = 0            '取消(回数)
                        Else
                            PRTTermData.Torikesi_Kai = oRS.Fields("T0510").Value
                        End If
                        If IsDBNull(oRS.Fields("T0520").Value) Then
                            PRTTermData.Torikesi_Kin = 0            '取消(金額)
                        Else
                            PRTTermData.Torikesi_Kin = oRS.Fields("T0520").Value
                        End If
                    ' Cases '3' and '4' take the count from T0110 and the amount from T0400; when
                    ' no such row exists, these totals keep their reset values.
                    Case "3"    '入金科目
                        If IsDBNull(oRS.Fields("T0110").Value) Then            '入金(回数)
                            PRTTermData.NYUKINKei.Kaisuu = 0
                        Else
                            PRTTermData.NYUKINKei.Kaisuu = oRS.Fields("T0110").Value
                        End If
                        If IsDBNull(oRS.Fields("T0400").Value) Then            '入金(金額)
                            PRTTermData.NYUKINKei.KINGAKU = 0
                        Else
                            PRTTermData.NYUKINKei.KINGAKU = oRS.Fields("T0400").Value
                        End If
                    Case "4"    '出金科目
                        If IsDBNull(oRS.Fields("T0110").Value) Then            '出金(回数)
                            PRTTermData.SYUKINKei.Kaisuu = 0
                        Else
                            PRTTermData.SYUKINKei.Kaisuu = oRS.Fields("T0110").Value
                        End If
                        If IsDBNull(oRS.Fields("T0400").Value) Then            '出金(金額)
                            PRTTermData.SYUKINKei.KINGAKU = 0
                        Else
                            PRTTermData.SYUKINKei.KINGAKU = oRS.Fields("T0400").Value
                        End If
                End Select
                oRS.MoveNext()
            Loop
            oRS.Close()
            oRS = Nothing


            '前回請求金額（入金伝票）を取得
            PRTTermData.MisyuNyukinKako = 0
            ' Replaces the T0412 value read in the loop. The figure now comes from D_UMEI lines
            ' with D0030 below 10000 and D1090 = '0', joined to their D_URIF row on date, D0020
            ' and D0030. This query applies no iPosNo or iKKai filter, and a NULL sum (no matching
            ' lines) leaves 0.
            tmpSql = ""
            tmpSql = tmpSql & "SELECT"
            tmpSql = tmpSql & "  SUM(D_UMEI.D0270) AS T0270"
            tmpSql = tmpSql & "  FROM D_UMEI INNER JOIN D_URIF ON (D_URIF.D0030 = D_UMEI.D0030) AND (D_UMEI.D0020 = D_URIF.D0020) AND (D_UMEI.D0010 = D_URIF.D0010)"
            If iEDay.Length = 0 Then                        '２009/10/22
                tmpSql = tmpSql & " WHERE D_UMEI.D0010 =  " & GetDat_MkSql(iSDay, 1)
            Else
                tmpSql = tmpSql & " WHERE D_UMEI.D0010 >= " & GetDat_MkSql(iSDay, 1)
                tmpSql = tmpSql & " AND   D_UMEI.D0010 <= " & GetDat_MkSql(iEDay, 1)
            End If
            tmpSql = tmpSql & " AND   D_UMEI.D0030 <  10000"    '入金取引番号のみ
            tmpSql = tmpSql & " AND   D_UMEI.D1090 =  '0'"
            tmpSql = tmpSql & " AND   D_UMEI.D1210 =  '1'"      '過去入金
            tmpSql = tmpSql & " AND   D_URIF.D0080 =  '0'"      '未チェックのみ
            tmpSql = tmpSql & " AND   D_URIF.D0090 =   0"       '紐付ファイルのみ以外
            oRS = MSTDB.Execute(tmpSql)
            If Not oRS.EOF Then
                If Not IsDBNull(oRS.Fields("T0270").Value) Then PRTTermData.MisyuNyukinKako = oRS.Fields("T0270").Value
            End If
            oRS.Close()
            oRS = Nothing

            '---返品伝票情報
            tmpSql = ""
            ' Reads every matching D_URIF row with a negative D0420 and D0030 below 10000. Each
            ' row adds one to Henpin_Kai and adds its negated D0420 to Henpin_Kin, so -500 adds
            ' 500.
            tmpSql = tmpSql & "SELECT D0420 FROM D_URIF"
            If iEDay.Length = 0 Then
                tmpSql = tmpSql & " WHERE D0010 =  " & GetDat_MkSql(iSDay, 1)
            Else
                tmpSql = tmpSql & " WHERE D0010 >= " & GetDat_MkSql(iSDay, 1)
                tmpSql = tmpSql & " AND   D0010 <= " & GetDat_MkSql(iEDay, 1)
            End If
            tmpSql = tmpSql & " AND D0030 <  10000"
            tmpSql = tmpSql & " AND D0420 <  0"
            tmpSql = tmpSql & " AND D0080 = '0'"        '未チェックのみ
            tmpSql = tmpSql & " AND D0090 =  0"         '紐付ファイルのみ以外
            If iPosNo <> "" Then tmpSql = tmpSql & " AND D0020 = " & CLng(iPosNo)
            If iKKai <> "" Then tmpSql = tmpSql & " AND D0025 = " & CLng(iKKai)

            oRS = MSTDB.Execute(tmpSql)
            ' Reset before the loop so an empty result gives 0 and 0.
            PRTTermData.Henpin_Kai = 0
            PRTTermData.Henpin_Kin = 0
            Do Until oRS.EOF
                PRTTermData.Henpin_Kai += 1
                If Not IsDBNull(oRS.Fields("D0420").Value) Then


                    ' CInt rounds a fractional value and throws if the value is outside the
                    ' Integer range.
                    PRTTermData.Henpin_Kin += CInt(oRS.Fields("D0420").Value) * -1
                End If
                oRS.MoveNext()
            Loop
            oRS.Close()
            oRS = Nothing

            '予約売上ファイル情報
            tmpSql = ""
            ' Unlike the main totals, this takes D0080 = '1' rows of D0060 '0' and sums absolute
            ' D0110 and D0420. Grouping by D0060 yields at most one row, and with no row both
            ' values stay 0.
            tmpSql = tmpSql & "SELECT"
            tmpSql = tmpSql & " SUM(ABS(H.D0110)) AS T0110"
            tmpSql = tmpSql & ",SUM(ABS(H.D0420)) AS T0420"
            tmpSql = tmpSql & " FROM D_URIF H"
            If iEDay.Length = 0 Then
                tmpSql = tmpSql & " WHERE H.D0010 = " & GetDat_MkSql(iSDay, 1)
            Else
                tmpSql = tmpSql & " WHERE H.D0010 >= " & GetDat_MkSql(iSDay, 1)
                tmpSql = tmpSql & " AND H.D0010 <= " & GetDat_MkSql(iEDay, 1)
            End If
            tmpSql = tmpSql & " AND H.D0060 = '0'"          'レジ科目のみ
            tmpSql = tmpSql & " AND H.D0080 = '1'"
            If iPosNo <> "" Then tmpSql = tmpSql & " AND H.D0020 = " & CLng(iPosNo)
            If iKKai <> "" Then tmpSql = tmpSql & " AND H.D0025 = " & CLng(iKKai)
            tmpSql = tmpSql & " GROUP BY H.D0060"
            oRS = MSTDB.Execute(tmpSql)
            PRTTermData.ResTei_Kai = 0
            PRTTermData.ResTei_Kin = 0
            If Not oRS.EOF Then
                If IsDBNull(oRS.Fields("T0110").Value) Then        '客数
                    PRTTermData.ResTei_Kai = 0
                Else
                    PRTTermData.ResTei_Kai = oRS.Fields("T0110").Value
                End If

                If IsDBNull(oRS.Fields("T0420").Value) Then        '金額
                    PRTTermData.ResTei_Kin = 0
                Else
                    PRTTermData.ResTei_Kin = oRS.Fields("T0420").Value
                End If
            End If
            oRS.Close()
            oRS = Nothing

            'D_KAIMの金額０の情報を削除する
            tmpBuff = ""
            ' Not limited by date: every D_KAIM row with D0070 = 0 is deleted on each run, before
            ' the load and the count below, so zero rows never reach D_KAIM_TB or the member
            ' totals.
            tmpBuff = tmpBuff & "DELETE FROM D_KAIM"
            tmpBuff = tmpBuff & " WHERE D0070 = 0"
            MSTDB.Execute(tmpBuff)

            tmpBuff = ""
            ' Loads only iSDay, even when a range is requested, and drops D_KAIM rows with no
            ' DM_KNJA row whose D0010 matches D_KAIM.D0030.
            tmpBuff = tmpBuff & "SELECT D_KAIM.*"
            tmpBuff = tmpBuff & "  FROM D_KAIM INNER Join DM_KNJA On D_KAIM.D0030 = DM_KNJA.D0010"
            tmpBuff = tmpBuff & " WHERE D_KAIM.D0010 = '" & Replace(iSDay, "'", "''") & "'"
            oRS2 = MSTDB.Execute(tmpBuff)
            RecCount = 0
            Do Until oRS2.EOF

                ' Grows the array by one element per row and keeps earlier entries. With no rows
                ' the array is not resized, so D_KAIM_CNT, not the array length, gives the number
                ' of valid entries.
                ReDim Preserve D_KAIM_TB(RecCount)
                With oRS2
                    If IsDBNull(.Fields("D0010").Value) Then                                '伝票日付
                        D_KAIM_TB(RecCount).D0010 = ""
                    Else
                        D_KAIM_TB(RecCount).D0010 = .Fields("D0010").Value
                    End If
                    If IsDBNull(.Fields("D0020").Value) Then                                '伝票ポスNo.
                        D_KAIM_TB(RecCount).D0020 = ""
                    Else
                        D_KAIM_TB(RecCount).D0020 = .Fields("D0020").Value
                    End If
                    If IsDBNull(.Fields("D0030").Value) Then            '伝票取引番号
                        D_KAIM_TB(RecCount).D0030 = 0
                    Else
                        D_KAIM_TB(RecCount).D0030 = .Fields("D0030").Value
                    End If
                    If IsDBNull(.Fields("D0040").Value) Then
                        D_KAIM_TB(RecCount).D0040 = ""
                    Else
                        D_KAIM_TB(RecCount).D0040 = .Fields("D0040").Value
                    End If
                    If IsDBNull(.Fields("D0050").Value) Then
                        D_KAIM_TB(RecCount).D0050 = ""
                    Else
                        D_KAIM_TB(RecCount).D0050 = .Fields("D0050").Value
                    End If
                    If IsDBNull(.Fields("D0060").Value) Then
                        D_KAIM_TB(RecCount).D0060 = ""
                    Else
                        D_KAIM_TB(RecCount).D0060 = .Fields("D0060").Value
                    End If
                    If IsDBNull(.Fields("D0070").Value) Then
                        D_KAIM_TB(RecCount).D0070 = 0
                    Else
                        D_KAIM_TB(RecCount).D0070 = .Fields("D0070").Value
                    End If
                    If IsDBNull(.Fields("D0080").Value) Then
                        D_KAIM_TB(RecCount).D0080 = ""
                    Else
                        D_KAIM_TB(RecCount).D0080 = .Fields("D0080").Value
                    End If
                    If IsDBNull(.Fields("D0090").Value) Then
                        D_KAIM_TB(RecCount).D0090 = ""
                    Else
                        D_KAIM_TB(RecCount).D0090 = .Fields("D0090").Value
                    End If
                    If IsDBNull(.Fields("D0100").Value) Then
                        D_KAIM_TB(RecCount).D0100 = ""
                    Else
                        D_KAIM_TB(RecCount).D0100 = .Fields("D0100").Value
                    End If
                    If IsDBNull(.Fields("D0110").Value) Then
                        D_KAIM_TB(RecCount).D0110 = ""
                    Else
                        D_KAIM_TB(RecCount).D0110 = .Fields("D0110").Value
                    End If
                End With

                RecCount = RecCount + 1
                oRS2.MoveNext()
            Loop
            oRS2.Close()
            oRS2 = Nothing

            D_KAIM_CNT = RecCount


            '会員未収金額
            PRTTermData.MisyuTodayKingaku = 0
            PRTTermData.MisyuTodayKensu = 0
            tmpSql = ""
            ' COUNT(*) always yields one row, while SUM is NULL when nothing matches, so an empty
            ' range gives 0 and 0. Unlike the load above, this covers the whole range and applies
            ' the DM_KNJA condition, so KENSU can differ from D_KAIM_CNT.
            tmpSql = tmpSql & "SELECT"
            tmpSql = tmpSql & "  COUNT(*)          AS KENSU"
            tmpSql = tmpSql & ", SUM(D_KAIM.D0070) AS GOKEI"
            tmpSql = tmpSql & "  FROM D_KAIM INNER Join DM_KNJA On D_KAIM.D0030 = DM_KNJA.D0010"
            If iEDay.Length = 0 Then
                tmpSql = tmpSql & " WHERE D_KAIM.D0010 = " & GetDat_MkSql(iSDay, 1)
            Else
                tmpSql = tmpSql & " WHERE D_KAIM.D0010 >= " & GetDat_MkSql(iSDay, 1)
                tmpSql = tmpSql & " AND   D_KAIM.D0010 <= " & GetDat_MkSql(iEDay, 1)
            End If
            ' Keeps rows whose DM_KNJA.D0120 is 0, and rows with a positive D0120 only when D0270
            ' differs from the date literal in this condition.
            tmpSql = tmpSql & "   AND ( DM_KNJA.D0120 = 0 OR ( DM_KNJA.D0120 > 0 AND DM_KNJA.D0270 <> '2999/12/31' ))"

            oRS = MSTDB.Execute(tmpSql)
            If Not oRS.EOF Then
                If Not IsDBNull(oRS.Fields("KENSU").Value) Then
                    PRTTermData.MisyuTodayKensu = oRS.Fields("KENSU").Value
                End If
                If Not IsDBNull(oRS.Fields("GOKEI").Value) Then
                    PRTTermData.MisyuTodayKingaku = oRS.Fields("GOKEI").Value
                End If
            End If
            oRS.Close()
            oRS = Nothing

            ' Runs once PRTTermData holds the D_URIF, D_UMEI and D_KAIM totals above, and before
            ' the D_FSEI counts are read.
            Call TENKEN_REPORT_SYUKEI_KAIKEI_REPO1(iSDay, iEDay, iPosNo, iKKai)


            '中止客数の取得	流用客数（下取り客数）の取得
            'レジ中止
            '取消件数	取消額	中止件数	中止額
            '再販件数	再販額	流用件数	流用額
            tmpSql = ""
            ' Counts D_FSEI rows per D0050 over the same date, D0020 and D0025 filters. Only the
            ' values '1' and '2' are kept, and a value with no rows leaves its count at the 0 set
            ' just below.
            tmpSql = tmpSql & " Select"
            tmpSql = tmpSql & " D0050     As D01"
            tmpSql = tmpSql & ",COUNT(*)  As D02"
            tmpSql = tmpSql & " FROM D_FSEI"   '中止・流用票ファイル
            If iEDay.Length = 0 Then                        '２009/10/22
                tmpSql = tmpSql & " WHERE D0010 = " & GetDat_MkSql(iSDay, 1)
            Else
                tmpSql = tmpSql & " WHERE D0010 >= " & GetDat_MkSql(iSDay, 1)
                tmpSql = tmpSql & " And D0010 <= " & GetDat_MkSql(iEDay, 1)
            End If
            If iPosNo <> "" Then tmpSql = tmpSql & " AND D0020 = " & CLng(iPosNo)
            If iKKai <> "" Then tmpSql = tmpSql & " AND D0025 = " & CLng(iKKai)
            tmpSql = tmpSql & " GROUP BY D0050"
            tmpSql = tmpSql & " ORDER BY D0050"
            oRS = MSTDB.Execute(tmpSql)
            PRTTermData.Chusi_Kai = 0
            PRTTermData.Ryogae_Kai = 0
            Do Until oRS.EOF
                ' Converted to a string as in the first loop, so a numeric D0050 of 1 or 2 still
                ' matches its Case.
                WORK_BUFF = oRS.Fields("D01").Value
                Select Case WORK_BUFF
                    Case "1"    '中止客数
                        If IsDBNull(oRS.Fields("D02").Value) Then
                            PRTTermData.Chusi_Kai = 0
                        Else
                            PRTTermData.Chusi_Kai = oRS.Fields("D02").Value
                        End If
                    Case "2"    '流用客数（下取り客数）
                        If IsDBNull(oRS.Fields("D02").Value) Then
                            PRTTermData.Ryogae_Kai = 0
                        Else
                            PRTTermData.Ryogae_Kai = oRS.Fields("D02").Value
                        End If
                End Select
                oRS.MoveNext()
            Loop
            oRS.Close()
            oRS = Nothing

            ' REPO2 runs after the D_FSEI counts. REPO3 receives only the dates, so the D0020 and
            ' D0025 filters are not passed to it.
            Call TENKEN_REPORT_SYUKEI_KAIKEI_REPO2(iSDay, iEDay, iPosNo, iKKai)

            Call TENKEN_REPORT_SYUKEI_KAIKEI_REPO3(iSDay, iEDay)

            ' Reached only when every query and helper call above has finished without an
            ' exception.
            TENKEN_REPORT_SYUKEI_KAIKEI = True

        Catch ex As Exception
            ERROR_MESSAGE("mod21SOKET_SEISAN", "TENKEN_REPORT_SYUKEI_KAIKEI", ex.Message)
        End Try
    End Function
End Module
