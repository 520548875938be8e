' Fills seven report print flag entries with display names and settings read from system table
' rows 140 and 142 to 147, then copies each setting into a module-level string. Any exception is
' passed to ERROR_MESSAGE rather than raised.
Option Strict Off
Option Explicit On

Module mod12SEISAN
    '==========================================================
    '       MODULE NAME     : mod12SEISAN
    '       MODULE CAPTION  : 精算モジュール(01.08)
    '----------------------------------------------------------

    Public S_TermNo As String     'ターミナルＩＤ
    Public S_TermName As String
    Public R_TENPO As String
    Public R_BUMON As String
    Public R_PLU As String

    Public R_JIKAN As String
    Public R_WARI As String
    Public R_POINT As String

    Public R_JRNL As String

	Public Sub REPORT_INJIFLAG_SYUTOKU()
		'----------------------------
		' 処理概要 : 点検精算印字フラグ取得
		' 関数定義 : Sub REPORT_INJIFLAG_SYUTOKU()
		' 引    数 :
		' 戻 り 値 :
		' 処理説明 :
		'----------------------------

		Try
			'印字フラグ．名称表示セット
			REPORT_PRINT_FLAG(0).Name = "店舗"
			REPORT_PRINT_FLAG(1).Name = "部門"
			REPORT_PRINT_FLAG(2).Name = "単品"
			REPORT_PRINT_FLAG(3).Name = "時間帯"    '10.03.22 追加
			REPORT_PRINT_FLAG(4).Name = "割引／値引" '10.03.22 追加
			REPORT_PRINT_FLAG(5).Name = "ポイント状況" '10.07.20 追加
			REPORT_PRINT_FLAG(6).Name = "ジャーナル" '11.04.27 追加

			' The count matches the seven entries named above, indexes 0 to 6.
			REPORT_PRINT_KENSU = 7
			REPORT_PRINT_FLAG(0).FLG2 = M_SYSF_TB(140).PARA1
			REPORT_PRINT_FLAG(1).FLG2 = M_SYSF_TB(142).PARA1
			REPORT_PRINT_FLAG(2).FLG2 = M_SYSF_TB(143).PARA1
			REPORT_PRINT_FLAG(3).FLG2 = M_SYSF_TB(144).PARA1 '時間帯
			REPORT_PRINT_FLAG(4).FLG2 = M_SYSF_TB(145).PARA1 '割引／値引
			REPORT_PRINT_FLAG(5).FLG2 = M_SYSF_TB(146).PARA1 'ポイント状況
			REPORT_PRINT_FLAG(6).FLG2 = M_SYSF_TB(147).PARA1 'ジャーナル


			' Each R_ field takes the FLG2 of the entry at the same position, from store (0) to
			' journal (6), so the entries must be filled first.
			R_TENPO = REPORT_PRINT_FLAG(0).FLG2
			R_BUMON = REPORT_PRINT_FLAG(1).FLG2
			R_PLU = REPORT_PRINT_FLAG(2).FLG2
			R_JIKAN = REPORT_PRINT_FLAG(3).FLG2
			R_WARI = REPORT_PRINT_FLAG(4).FLG2
			R_POINT = REPORT_PRINT_FLAG(5).FLG2
			R_JRNL = REPORT_PRINT_FLAG(6).FLG2

		Catch ex As Exception
			' An error partway through leaves earlier entries and fields set and later ones
			' unchanged.
			Call ERROR_MESSAGE("", "REPORT_INJIFLAG_SYUTOKU", ex.Message)
		End Try

	End Sub

End Module
