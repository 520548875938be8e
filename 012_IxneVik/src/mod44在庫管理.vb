' Builds the text of a query, without running it, that totals D_ZMEI.D0060 per D0020 for one D0010
' value. It counts rows whose D0030 is at or before a cutoff, optionally limited to one D0020.
Option Strict Off
Option Explicit On
Module mod44在庫管理
	'**************************************************************************************************************
	'* 指定された起点日における 現在庫数を取得する
	'*
	'*      strKISYU : 起点日
	'*      strZAIKO : 現在庫起算日
	'*      strJANCD : 指定がある場合 -- JANコードのみ
	'*      strKUBUN : 指定がある場合
	'*                      --      データ抽出の移送区分の期間の日付の範囲から
	'*                              移送区分が５のデータを除く
	'**************************************************************************************************************
	Public Function GENZAI_ZAIKO_SQL(ByVal strKISYU As String, ByVal strZAIKO As String, Optional ByVal strJANCD As String = "", Optional ByVal strKUBUN As String = "") As String
        Dim wSQL As String = ""

        wSQL = ""
		wSQL = wSQL & "SELECT"
		wSQL = wSQL & "  D0020      AS JANCD"
		wSQL = wSQL & ", SUM(D0060) AS SURYO"
		wSQL = wSQL & "  FROM D_ZMEI"
		wSQL = wSQL & " WHERE D0010 =  '" & Replace(strKISYU, "'", "''") & "'"
		' Only whether strKUBUN is empty matters, since its value never enters the SQL. When it is
		' set, rows dated exactly on the cutoff count only if D0040 is not 5.
		If strKUBUN = "" Then
			wSQL = wSQL & "   AND D0030 <= '" & Replace(strZAIKO, "'", "''") & "'"
		Else
			wSQL = wSQL & "   AND (D0030 < '" & Replace(strZAIKO, "'", "''") & "' OR (D0030 = '" & Replace(strZAIKO, "'", "''") & "' AND D0040 <> 5))"
		End If
		If strJANCD <> "" Then
			wSQL = wSQL & "   AND D0020 = '" & Replace(strJANCD, "'", "''") & "'"
		End If
		wSQL = wSQL & " GROUP BY D0020"
		
		' The executed query yields one JANCD/SURYO row per code and no row for a code without
		' matching data.
		Return wSQL
	End Function

End Module
