Module mod63SUBDSP


    '/////////////////////////////////////////////////////
    '// 関数名   :   SUBDSP_HYOUJI 
    '// 戻り値   :   なし
    '// 引数     :   IN
    '//                KUBUN  '1;1行目　2;1行・２行目　３；３行
    '//                MSG1
    '//          :   OUT
    '//                なし
    '// 作成DAY  :   20200626
    '//////////////////////////////////////////////////////
    Private Sub SUBDSP_HYOUJI(ByVal KUBUN As Integer, ByVal MSG1 As String, ByVal MSG2 As String, ByVal MSG3 As String)

        Try

            Select Case KUBUN
                Case "1"

                Case "2"

            End Select

        Catch ex As Exception
        End Try
    End Sub

End Module
