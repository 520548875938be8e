' Builds per-category sales summaries for a report. It runs grouped SQL over the sales header and
' receipt detail tables through MSTDB, copies each result row into the shared PRTBumonData array
' and adds it into the shared PRTTermData totals. The first function groups by top-level category;
' the second groups by top-level and mid-level category and can be limited to one top-level code.
' Both reset the shared buffers first, so each call replaces what an earlier one produced, and
' readers must use PRTBumonData only up to PRTBumonMeisaiCount. Plain structures used elsewhere
' follow.
Partial Module mod21点検精算_レポート集計
    ''' <summary>
    ''' Returns True once every grouped row is copied. Any exception is passed to ERROR_MESSAGE and
    ''' the function returns False, with the buffers holding whatever rows were copied before the
    ''' failure. iSDay alone selects a single day; with a non-empty iEDay, both date bounds are
    ''' inclusive.
    ''' </summary>
    Public Function TENKEN_REPORT_SYUKEI_BUNRUI(ByRef oStrErr As String, ByRef iSDay As String, ByRef iEDay As String, ByRef iMODE As String) As Boolean
        Dim wRs As ADODB.Recordset = Nothing
        Try
            Dim wSQL As String
            Dim wInt As Integer

            '共有のレポート作成データテーブルをクリア
            PRTTermData = New PRTSTermBuf
            ' Starts as a one-element array. If the query returns no rows it stays that way while
            ' PRTBumonMeisaiCount becomes 0, so the count, not the array length, marks the valid
            ' rows.
            PRTBumonData = New PRTBumonBuf(0) {}
            TENKEN_REPORT_SYUKEI_BUNRUI = False

            'SQL生成
            wSQL = ""
            wSQL = wSQL & "SELECT"
            wSQL = wSQL & "   M_ITEM.D0075 As A0010"                              '大分類コード
            wSQL = wSQL & ",  M_BRUI.D0020 As A0020"                              '大分類名称
            ' Tax per category is the sum of two detail columns added row by row. It is stored as
            ' UtiZei and later subtracted from sales when iMODE asks for tax-exclusive amounts.
            wSQL = wSQL & ",  SUM(D_UMEI.D0250 + D_UMEI.D0260) As A0030"          '消費税
            wSQL = wSQL & ",  SUM(D_UMEI.D0270) As A0040"                         '売上額
            wSQL = wSQL & ",  SUM(D_UMEI.D0080) As A0050"                         '点数
            ' Detail rows are matched to their header on three key columns, then to the item
            ' master by item code and to the category master by the item's top-level category.
            ' Inner joins drop detail rows whose item or category is missing from the masters.
            wSQL = wSQL & " FROM((D_URIF INNER JOIN D_UMEI ON (D_URIF.D0030 = D_UMEI.D0030) And (D_URIF.D0020 = D_UMEI.D0020) And (D_URIF.D0010 = D_UMEI.D0010)) INNER JOIN M_ITEM On D_UMEI.D0060 = M_ITEM.D0010) INNER JOIN M_BRUI On M_ITEM.D0075 = M_BRUI.D0010"
            ' An empty end date gives a single-day report that uses equality on the visit date
            ' instead of a range.
            If (iEDay.Length = 0) Then
                wSQL = wSQL & " WHERE D_UMEI.D0010 = " & GetDat_MkSql(iSDay, 1) '来店日時
            Else
                wSQL = wSQL & " WHERE D_UMEI.D0010 >= " & GetDat_MkSql(iSDay, 1) '来店日時
                wSQL = wSQL & "   And D_UMEI.D0010 <= " & GetDat_MkSql(iEDay, 1) '来店日時
            End If
            wSQL = wSQL & "   AND D_UMEI.D0060 <> ''"                         'レシートの商品コードが空欄でないもの
            wSQL = wSQL & "   AND D_URIF.D0080 =  '0'"                        '赤黒区分
            wSQL = wSQL & "   AND D_URIF.D0090 =   0"                         '取引区分
            wSQL = wSQL & " GROUP BY M_ITEM.D0075, M_BRUI.D0020"
            wSQL = wSQL & " ORDER BY M_ITEM.D0075"

            'SQL実行
            wRs = MSTDB.Execute(wSQL)

            'データ編集
            wInt = 0
            While wRs.EOF = False
                ' Grows the array by one per row, and Preserve keeps the rows already copied, so
                ' wInt always equals the number of rows copied so far.
                ReDim Preserve PRTBumonData(wInt)
                If (IsDBNull(wRs.Fields("A0010").Value)) Then
                    PRTBumonData(wInt).BumonCode = CInt("")
                Else
                    PRTBumonData(wInt).BumonCode = wRs.Fields("A0010").Value
                End If
                If (IsDBNull(wRs.Fields("A0020").Value)) Then
                    PRTBumonData(wInt).BumonMeisyou = ""
                Else
                    PRTBumonData(wInt).BumonMeisyou = wRs.Fields("A0020").Value
                End If
                ' A NULL sum becomes 0, so the category still appears with zero amounts rather
                ' than stopping the copy.
                If (IsDBNull(wRs.Fields("A0040").Value)) Then
                    PRTBumonData(wInt).Uriage = 0
                Else
                    PRTBumonData(wInt).Uriage = wRs.Fields("A0040").Value
                End If
                If (IsDBNull(wRs.Fields("A0030").Value)) Then
                    PRTBumonData(wInt).UtiZei = 0
                Else
                    PRTBumonData(wInt).UtiZei = wRs.Fields("A0030").Value
                End If
                If (IsDBNull(wRs.Fields("A0050").Value)) Then
                    PRTBumonData(wInt).Tensuu = 0
                Else
                    PRTBumonData(wInt).Tensuu = wRs.Fields("A0050").Value
                End If
                '内消費税を含まない場合
                If iMODE = "含まない" Then
                    PRTBumonData(wInt).Uriage = PRTBumonData(wInt).Uriage - PRTBumonData(wInt).UtiZei
                End If
                PRTTermData.Tensuu += PRTBumonData(wInt).Tensuu
                PRTTermData.Uriage += PRTBumonData(wInt).Uriage
                ' Total tax goes into Uzei08 whatever the mode, so it holds the summed tax of all
                ' copied rows in both cases.
                PRTTermData.Uzei08 += PRTBumonData(wInt).UtiZei
                wInt += 1
                wRs.MoveNext()
            End While
            PRTBumonMeisaiCount = wInt

            'レコードセット破棄
            wRs.Close()
            ' Clearing wRs here lets the Finally block skip the close, which it performs only
            ' after an exception.
            wRs = Nothing

            TENKEN_REPORT_SYUKEI_BUNRUI = True
        Catch ex As Exception
            ERROR_MESSAGE("mod21SOKET_SEISAN", "TENKEN_REPORT_SYUKEI_BUNRUI", ex.Message)
        Finally
            If wRs IsNot Nothing Then
                ' Checks the open bit of State before closing, so a recordset left open by an
                ' exception is released without calling Close on one that is not open.
                If (wRs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then wRs.Close()
                wRs = Nothing
            End If
        End Try
    End Function
    ''' <summary>
    ''' Follows the same flow as the top-level function, but each row carries both the top-level
    ''' code (BumonGCode) and the mid-level code (BumonCode), with the name taken from M_BRU2. When
    ''' iBUMON is omitted it keeps the Integer default of 0, and 0 means no category filter.
    ''' </summary>
    Public Function TENKEN_REPORT_SYUKEI_CHUBUN(ByRef oStrErr As String, ByRef iSDay As String, ByRef iEDay As String, ByRef iMODE As String, Optional iBUMON As Integer = Nothing, Optional iNEBKBN As Integer = Nothing) As Boolean
        Dim wRs As ADODB.Recordset = Nothing
        Try
            Dim wSQL As String
            Dim wInt As Integer

            '共有のレポート作成データテーブルをクリア
            PRTTermData = New PRTSTermBuf
            PRTBumonData = New PRTBumonBuf(0) {}
            TENKEN_REPORT_SYUKEI_CHUBUN = False

            'SQL生成
            wSQL = ""
            wSQL = wSQL & "SELECT"
            wSQL = wSQL & "   M_ITEM.D0075 As A0010"                              '大分類コード
            wSQL = wSQL & ",  M_ITEM.D0076 As A0015"                              '中分類コード
            wSQL = wSQL & ",  M_BRU2.D0030 As A0020"                              '中分類名称
            wSQL = wSQL & ",  SUM(D_UMEI.D0250 + D_UMEI.D0260) As A0030"          '消費税
            wSQL = wSQL & ",  SUM(D_UMEI.D0270) As A0040"                         '売上額
            wSQL = wSQL & ",  SUM(D_UMEI.D0080) As A0050"                         '点数
            ' M_BRU2 is matched on both the top-level and mid-level codes, so a mid-level code is
            ' only looked up within its own top-level category.
            wSQL = wSQL & " FROM((D_URIF INNER JOIN D_UMEI ON (D_URIF.D0030 = D_UMEI.D0030) And (D_URIF.D0020 = D_UMEI.D0020) And (D_URIF.D0010 = D_UMEI.D0010)) INNER JOIN M_ITEM On D_UMEI.D0060 = M_ITEM.D0010) INNER JOIN M_BRU2 On M_ITEM.D0075 = M_BRU2.D0010 AND M_ITEM.D0076 = M_BRU2.D0020"
            If (iEDay.Length = 0) Then
                wSQL = wSQL & " WHERE D_UMEI.D0010 = " & GetDat_MkSql(iSDay, 1) '来店日時
            Else
                wSQL = wSQL & " WHERE D_UMEI.D0010 >= " & GetDat_MkSql(iSDay, 1) '来店日時
                wSQL = wSQL & "   And D_UMEI.D0010 <= " & GetDat_MkSql(iEDay, 1) '来店日時
            End If
            wSQL = wSQL & "   AND D_UMEI.D0060 <> ''"                         'レシートの商品コードが空欄でないもの
            wSQL = wSQL & "   AND D_URIF.D0080 =  '0'"                        '赤黒区分
            wSQL = wSQL & "   AND D_URIF.D0090 =   0"                         '取引区分
            'オプション（部門指定）がある場合
            If iBUMON <> Nothing Then
                wSQL = wSQL & "   AND M_ITEM.D0075 = " & iBUMON                   '大分類コード
            End If
            wSQL = wSQL & " GROUP BY M_ITEM.D0075, M_ITEM.D0076, M_BRU2.D0030"
            ' Rows arrive ordered by top-level code and then mid-level code, so PRTBumonData keeps
            ' mid-level categories together under their parent.
            wSQL = wSQL & " ORDER BY M_ITEM.D0075, M_ITEM.D0076"

            'SQL実行
            wRs = MSTDB.Execute(wSQL)

            'データ編集
            wInt = 0
            While wRs.EOF = False
                ReDim Preserve PRTBumonData(wInt)
                If (IsDBNull(wRs.Fields("A0010").Value)) Then
                    PRTBumonData(wInt).BumonGCode = CInt("")
                Else
                    PRTBumonData(wInt).BumonGCode = wRs.Fields("A0010").Value
                End If
                If (IsDBNull(wRs.Fields("A0015").Value)) Then
                    PRTBumonData(wInt).BumonCode = CInt("")
                Else
                    PRTBumonData(wInt).BumonCode = wRs.Fields("A0015").Value
                End If
                If (IsDBNull(wRs.Fields("A0020").Value)) Then
                    PRTBumonData(wInt).BumonMeisyou = ""
                Else
                    PRTBumonData(wInt).BumonMeisyou = wRs.Fields("A0020").Value
                End If
                If (IsDBNull(wRs.Fields("A0040").Value)) Then
                    PRTBumonData(wInt).Uriage = 0
                Else
                    PRTBumonData(wInt).Uriage = wRs.Fields("A0040").Value
                End If
                If (IsDBNull(wRs.Fields("A0030").Value)) Then
                    PRTBumonData(wInt).UtiZei = 0
                Else
                    PRTBumonData(wInt).UtiZei = wRs.Fields("A0030").Value
                End If
                If (IsDBNull(wRs.Fields("A0050").Value)) Then
                    PRTBumonData(wInt).Tensuu = 0
                Else
                    PRTBumonData(wInt).Tensuu = wRs.Fields("A0050").Value
                End If
                '内消費税を含まない場合
                If iMODE = "含まない" Then
                    PRTBumonData(wInt).Uriage = PRTBumonData(wInt).Uriage - PRTBumonData(wInt).UtiZei
                End If
                PRTTermData.Tensuu += PRTBumonData(wInt).Tensuu
                PRTTermData.Uriage += PRTBumonData(wInt).Uriage
                PRTTermData.Uzei08 += PRTBumonData(wInt).UtiZei
                wInt += 1
                wRs.MoveNext()
            End While
            PRTBumonMeisaiCount = wInt

            'レコードセット破棄
            wRs.Close()
            wRs = Nothing

            TENKEN_REPORT_SYUKEI_CHUBUN = True
        Catch ex As Exception
            ERROR_MESSAGE("mod21SOKET_SEISAN", "TENKEN_REPORT_SYUKEI_CHUBUN", ex.Message)
        Finally
            If wRs IsNot Nothing Then
                If (wRs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then wRs.Close()
                wRs = Nothing
            End If
        End Try
    End Function
    ''' <summary>
    ''' Groups register processing state; every field except the Short register count is a String.
    ''' </summary>
    Structure tREGSTS
        'グローバル
        Public wDay As String                                   '処理日
        Public wReg As Short                                    'レジ台数
        Public wsts As String                                   '現在の状況
        Public ipad As String                                   'IPアドレス
        Public kiki As String                                   'レジ機種 B:古/A:古J/N:新
    End Structure
    ''' <summary>
    ''' Pairs an Integer amount with a String code.
    ''' </summary>
    Structure SCKToriZaiBuf
        Public KINGAKU As Integer
        Public Code As String
    End Structure
    ''' <summary>
    ''' Holds three Integer values, one of which is named as an amount.
    ''' </summary>
    Structure tBUKE
        Public BMN As Integer
        Public TRI As Integer
        Public KIN As Integer
    End Structure
    ''' <summary>
    ''' Holds a slip key made of day, register and slip number, plus an unlabelled code and an
    ''' amount, all as Integer.
    ''' </summary>
    Structure tWORK
        Public wDay As Integer  '日付
        Public wReg As Integer  'レジ
        Public wNo As Integer   '伝票
        Public wCd As Integer
        Public wKin As Integer  '金額
    End Structure
End Module
