' Looks up one row of the M_ITEM table whose D0010 column equals the given code and copies its
' columns into the shared W_ITEM record, turning each database NULL into an empty string or zero.
' The query runs through the shared MSTDB connection, and its result is held in the shared
' RS_M_ITEM recordset, which is closed before returning. Callers should read W_ITEM only after a
' True result. When no row matches or an error occurs, the function returns False and W_ITEM keeps
' whatever the earlier or partial copy left in it. Errors are reported through ERROR_MESSAGE
' rather than raised to the caller.
Partial Module mod70MPOSMST
    '' <summary>
    '' データベース関連変数
    '' </summary>
    '' <remarks></remarks>

#Region "商品マスタアクセス関数(JANコード）"
    '' <summary>
    '' M_ITEM_GET2 : 商品マスタ読込（JANコード）（引数あり）
    '' </summary>
    '' <returns>成功    ：True
    '' 失敗    ：False</returns>
    Public Function M_ITEM_GET2(ByVal strJANCODE As String) As Boolean

        ' The result starts as False, so the no-row exit and the Catch path both report failure;
        ' only the assignment after a full copy reports success.
        M_ITEM_GET2 = False
        Dim strSQL As String 'SQL文編集
        Try
            ' Each single quote in the code is doubled so the value stays inside the quoted SQL
            ' literal; for example, O'K becomes O''K. SELECT * returns every column, and the copy
            ' below picks them by name.
            strSQL = "SELECT * FROM M_ITEM WHERE D0010 = '" & Replace(strJANCODE, "'", "''") & "'"
            ' The result replaces whatever the shared RS_M_ITEM held before, so any recordset
            ' another routine left there is no longer referenced from it.
            RS_M_ITEM = MSTDB.Execute(strSQL)
            With RS_M_ITEM
                ' When no row matches, the recordset is closed and the function leaves with False
                ' before any W_ITEM member is written, so the previous item's values remain.
                If .EOF Then
                    .Close()
                    Exit Function
                End If
                'JANコード
                If (IsDBNull(.Fields("D0010").Value)) Then
                    W_ITEM.D0010 = ""
                Else
                    W_ITEM.D0010 = .Fields("D0010").Value
                End If
                '商品名称
                If (IsDBNull(.Fields("D0020").Value)) Then
                    W_ITEM.D0020 = ""
                Else
                    W_ITEM.D0020 = .Fields("D0020").Value
                End If
                '商品名（カナ）
                If (IsDBNull(.Fields("D0030").Value)) Then
                    W_ITEM.D0030 = ""
                Else
                    W_ITEM.D0030 = .Fields("D0030").Value
                End If
                '商品名（略称）
                If (IsDBNull(.Fields("D0040").Value)) Then
                    W_ITEM.D0040 = ""
                Else
                    W_ITEM.D0040 = .Fields("D0040").Value
                End If
                '販売単価
                If (IsDBNull(.Fields("D0050").Value)) Then
                    W_ITEM.D0050 = 0
                Else
                    ' CInt rounds to the nearest whole number, sending halves to the even
                    ' neighbour, so 120.5 becomes 120 and 121.5 becomes 122. A value outside
                    ' Integer range throws, and the Catch is reached with W_ITEM only partly
                    ' filled.
                    W_ITEM.D0050 = CInt(.Fields("D0050").Value)
                End If
                '標準原価単価
                If (IsDBNull(.Fields("D0060").Value)) Then
                    W_ITEM.D0060 = 0
                Else
                    W_ITEM.D0060 = .Fields("D0060").Value
                End If
                '仮設定商品
                If (IsDBNull(.Fields("D0070").Value)) Then
                    W_ITEM.D0070 = 0
                Else
                    W_ITEM.D0070 = .Fields("D0070").Value
                End If
                '欠品フラグ
                If (IsDBNull(.Fields("D0075").Value)) Then
                    W_ITEM.D0075 = 0
                Else
                    W_ITEM.D0075 = .Fields("D0075").Value
                End If
                '請求、売上フラグ
                If (IsDBNull(.Fields("D0076").Value)) Then
                    W_ITEM.D0076 = 0
                Else
                    W_ITEM.D0076 = .Fields("D0076").Value
                End If
                ' ※ 2003/06/03 Start
                '店舗入力フラグ
                If (IsDBNull(.Fields("D0078").Value)) Then
                    W_ITEM.D0078 = 0
                Else
                    W_ITEM.D0078 = .Fields("D0078").Value
                End If
                ' ※ 2003/06/03 End
                '大分類
                If (IsDBNull(.Fields("D0080").Value)) Then
                    W_ITEM.D0080 = ""
                Else
                    W_ITEM.D0080 = .Fields("D0080").Value
                End If
                '中分類
                If (IsDBNull(.Fields("D0090").Value)) Then
                    W_ITEM.D0090 = ""
                Else
                    W_ITEM.D0090 = .Fields("D0090").Value
                End If
                '小分類
                If (IsDBNull(.Fields("D0100").Value)) Then
                    W_ITEM.D0100 = ""
                Else
                    W_ITEM.D0100 = .Fields("D0100").Value
                End If
                'オプション分類
                If (IsDBNull(.Fields("D0110").Value)) Then
                    W_ITEM.D0110 = ""
                Else
                    W_ITEM.D0110 = .Fields("D0110").Value
                End If
                'オプション分類
                If (IsDBNull(.Fields("D0120").Value)) Then
                    W_ITEM.D0120 = ""
                Else
                    W_ITEM.D0120 = .Fields("D0120").Value
                End If
                'オプション分類
                If (IsDBNull(.Fields("D0130").Value)) Then
                    W_ITEM.D0130 = ""
                Else
                    W_ITEM.D0130 = .Fields("D0130").Value
                End If
                'オプション分類
                If (IsDBNull(.Fields("D0140").Value)) Then
                    W_ITEM.D0140 = ""
                Else
                    W_ITEM.D0140 = .Fields("D0140").Value
                End If
                'オプション分類
                If (IsDBNull(.Fields("D0150").Value)) Then
                    W_ITEM.D0150 = ""
                Else
                    W_ITEM.D0150 = .Fields("D0150").Value
                End If
                'オプション分類
                If (IsDBNull(.Fields("D0160").Value)) Then
                    W_ITEM.D0160 = ""
                Else
                    W_ITEM.D0160 = .Fields("D0160").Value
                End If
                'オプション分類
                If (IsDBNull(.Fields("D0170").Value)) Then
                    W_ITEM.D0170 = ""
                Else
                    W_ITEM.D0170 = .Fields("D0170").Value
                End If
                'オプション分類
                If (IsDBNull(.Fields("D0180").Value)) Then
                    W_ITEM.D0180 = ""
                Else
                    W_ITEM.D0180 = .Fields("D0180").Value
                End If
                'オプション分類
                If (IsDBNull(.Fields("D0190").Value)) Then
                    W_ITEM.D0190 = ""
                Else
                    W_ITEM.D0190 = .Fields("D0190").Value
                End If
                'オプション分類
                If (IsDBNull(.Fields("D0200").Value)) Then
                    W_ITEM.D0200 = ""
                Else
                    W_ITEM.D0200 = .Fields("D0200").Value
                End If
                ' 13/04/25 START 'オプション分類
                If (IsDBNull(.Fields("D0210").Value)) Then
                    W_ITEM.D0210 = ""
                Else
                    W_ITEM.D0210 = .Fields("D0210").Value
                End If
                ' 13/04/25 END 'オプション分類
                ' 15/11/11 START 'オプション分類
                If (IsDBNull(.Fields("D0220").Value)) Then
                    W_ITEM.D0220 = ""
                Else
                    W_ITEM.D0220 = .Fields("D0220").Value
                End If
                ' 15/11/11 END 'オプション分類
                'ダイレクトフラグ
                If (IsDBNull(.Fields("D0240").Value)) Then
                    W_ITEM.D0240 = 0
                Else
                    ' This uses the same explicit CInt conversion as D0050, with the same
                    ' half-to-even rounding and the same overflow behaviour.
                    W_ITEM.D0240 = CInt(.Fields("D0240").Value)
                End If

                'TAKE/EAT 税込価格
                If (IsDBNull(.Fields("D0250").Value)) Then
                    W_ITEM.D0250 = 0
                Else
                    W_ITEM.D0250 = .Fields("D0250").Value
                End If

                'TAKE/EATキー
                If (IsDBNull(.Fields("D0260").Value)) Then
                    W_ITEM.D0260 = ""
                Else
                    W_ITEM.D0260 = .Fields("D0260").Value
                End If

                ' The recordset is closed only after every column has been copied, because the
                ' field values are read from the open recordset.
                .Close()
            End With

            ' Clearing the shared reference on success means later code finds RS_M_ITEM as Nothing
            ' rather than as a closed object.
            RS_M_ITEM = Nothing
            M_ITEM_GET2 = True '帰り値

            Exit Function
        Catch ex As Exception
            ' The first argument is passed as an empty string, while the function name and the
            ' exception message identify where the failure happened.
            Call ERROR_MESSAGE("", "M_ITEM_GET2", ex.Message)
            If Not RS_M_ITEM Is Nothing Then
                ' State 0 is the closed state, so Close is called only when the recordset is still
                ' open, as when a field read or conversion failed partway through the copy.
                If RS_M_ITEM.State <> 0 Then RS_M_ITEM.Close()
                RS_M_ITEM = Nothing
            End If
        End Try
    End Function

#End Region

End Module
