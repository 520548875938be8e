' Drives the touch-key side of the sales registration form: it guards form closing while a sale is
' open, opens help by mode, turns key presses into typed input and repaints the keys from preset
' tables. A key press first passes KOUSIN_CHU_CHECK, which blocks input during an update. It then
' goes through PSET_BUTTON_SELECT, where a right click frames the key and a left click fires it.
' SHOHIN_KEY_CLICK then puts the key's preset value into txtINDATA and sends
' UriageKeyMain("Enter"), as if the value had been typed. Shared state includes M_PTAB_SEL (the
' 1-based current tab), M_PKEY_SEL (the last key index), INPUT_MODE and BACKGROUND_WAIT.
' URIAGE_BUFF_CLEAR resets this state and repaints the keys for a new sale.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
' シリアルポート通信
Imports NonMailNet.NnSerial

Partial Public Class frm10売上登録
	Inherits System.Windows.Forms.Form

	'==================================================================================
	'= TAB押下時のコントロールリスト
	'==================================================================================
	'商品キーリスト
	'単価リスト
	'単品値引キー リスト
	'小計値引キー リスト
	'取引キー リスト

	'==================================================================================
	'= 変数定義
	'==================================================================================
	' 画面モード：初期SYOHIN/直接入力部門選択DIRECT/取引SYOHIN/返品金額入力HENPIN/釣銭準備金 SENKI_JYUNBI
	' 選択された明細レコード（No.1～10）
	'商品グループ選択ボタン


	Private Sub frm10売上登録_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' Closing is refused whenever URIAGE_MEISAI_CNT is non-zero. In reboot state
		' (SYS_REBOOT_KBN = 1) the restart message appears only once, because SYS_REBOOT_KB2 is
		' then set to 1, and later attempts are cancelled without a message.
		Try
			'TOPでCLOSEした時 ====================================================
			Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

			If URIAGE_MEISAI_CNT <> 0 Then
				If SYS_REBOOT_KBN = 1 Then
					If SYS_REBOOT_KB2 <> 1 Then
						Call DISP_ERRMSG("予期しないエラーが発生しました。トップ画面に戻って再起動してください。", "Error2")
						SYS_REBOOT_KB2 = 1
						e.Cancel = True
					End If
				Else
					Call DISP_ERRMSG("売上中は終了できません。", "Error2")
				End If
				' Cancellation is set for every non-empty sale, whichever message branch ran
				' above.
				e.Cancel = True
			Else
				' With no sale lines the form gives up TopMost, returns the main form to the top
				' when system parameter 15 PARA1 is "1", and restores the saved form name.
				Me.TopMost = False
				'Show()Topmostのパラメータ・リストを開く時にシステムパラメータでトグル
				If M_SYSF_TB(15).PARA1 = "1" Then
					frm00MAIN.TopMost = True
				End If
				'モード変更
				SYS_FORM_NAME = SYS_FORM_NAME_SAV2
			End If
		Catch ex As System.Exception
			' The error is logged, not rethrown; if it occurs before e.Cancel is set, the close
			' goes ahead.
			Call ERROR_MESSAGE(Me.Name, "frm10URIAGE_FormClosing", ex.Message)
		End Try
	End Sub
	'処理中にクリックされたらリターン
	Private Function KOUSIN_CHU_CHECK() As Boolean
		' Returns True only when SYS_DATA_KOUSINCHU is 1, so the calling handler exits. Every call
		' also moves focus to txtINDATA and clears the error line, even when not busy; an
		' exception leaves the result False.
		Try
			txtINDATA.Focus()
			KOUSIN_CHU_CHECK = False
			Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

			If SYS_DATA_KOUSINCHU = 1 Then
				Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "更新中のため、この操作は無効です。", True)
				' DoEvents lets the status message paint before control returns to the handler.
				System.Windows.Forms.Application.DoEvents()
				KOUSIN_CHU_CHECK = True
				Exit Function
			End If
		Catch ex As System.Exception
		End Try
	End Function

	''' <summary>
	''' Help is chosen by the exact mode label text; any other mode shows no help.
	''' </summary>
	Private Sub picHELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picHELP.Click
		'処理中は無視 ====================================================
		If KOUSIN_CHU_CHECK Then
			Exit Sub
		End If
		'画面ごとに可変 ====================================================
		Select Case lblMODE.Text
			' The full-width space must match the text URIAGE_BUFF_CLEAR writes into lblMODE.
			Case "売　上"
				Call HELP_GAMEN("レジ登録／売上", "H01.pdf")
			Case "返品・返金"
				Call HELP_GAMEN("レジ登録／返品・返金", "H01_04.pdf")
			Case Else
				Exit Sub
		End Select

	End Sub

	Private Sub btnSHOKEY_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
		'処理中は無視 ====================================================
		If KOUSIN_CHU_CHECK Then
			Exit Sub
		End If
		Dim i As Integer
		' Finds the pressed key among the 30 product buttons by comparing it with sender.
		For i = 0 To 29
			If btnSHOKEY(i).Equals(sender) Then
				' M_PKEY_SEL is set before dispatch because PSET_BUTTON_SELECT("L") reads it. A
				' middle click only records the index.
				M_PKEY_SEL = i
				If e.Button = System.Windows.Forms.MouseButtons.Right Then
					'配置替えの選択画面へ
					BACKGROUND_WAIT = True ' 一旦、困るので
					Call PSET_BUTTON_SELECT("R", btnSHOKEY(i).Top, btnSHOKEY(i).Left, btnSHOKEY(i).Height, btnSHOKEY(i).Width)
					BACKGROUND_WAIT = False
				ElseIf e.Button = System.Windows.Forms.MouseButtons.Left Then
					Call PSET_BUTTON_SELECT("L")
				End If
				Exit For
			End If
		Next i
	End Sub

	''' <summary>
	''' "R" frames a key with four labels, "L" hides the frame and fires the selected key, and any
	''' other value (callers pass "") only hides the frame.
	''' </summary>
	Private Sub PSET_BUTTON_SELECT(ByVal wKUBUN As String, Optional ByVal wTOP As Integer = 0, Optional ByVal wLEFT As Integer = 0, Optional ByVal wHEIGHT As Integer = 0, Optional ByVal wWIDTH As Integer = 0)
		If wKUBUN = "R" Then
			lblWAKU1.Visible = True
			lblWAKU2.Visible = True
			lblWAKU3.Visible = True
			lblWAKU4.Visible = True

			lblWAKU1.Top = wTOP
			lblWAKU1.Left = wLEFT

			lblWAKU2.Top = wTOP
			lblWAKU2.Left = wLEFT

			' The bottom and right labels sit 3 pixels inside the key edge. For example, Top 100,
			' Left 50, Height 60 and Width 80 put lblWAKU3 at Top 157 and lblWAKU4 at Left 127.
			lblWAKU3.Top = wTOP + wHEIGHT - 3
			lblWAKU3.Left = wLEFT

			lblWAKU4.Top = wTOP
			lblWAKU4.Left = wLEFT + wWIDTH - 3
		ElseIf wKUBUN = "L" Then
			lblWAKU1.Visible = False
			lblWAKU2.Visible = False
			lblWAKU3.Visible = False
			lblWAKU4.Visible = False
			' M_PTAB_SEL is 1-based and is passed unchanged; SHOHIN_KEY_CLICK subtracts 1 for the
			' table row.
			Call SHOHIN_KEY_CLICK(M_PTAB_SEL, M_PKEY_SEL)
		Else
			lblWAKU1.Visible = False
			lblWAKU2.Visible = False
			lblWAKU3.Visible = False
			lblWAKU4.Visible = False
		End If
	End Sub

	Private Sub SHOHIN_KEY_CLICK(ByVal intTABNO As Integer, ByVal intKEYNO As Integer)
		Try
			'計算機の場合
			If D_UREG_GET_SUBPOS() = "0" Then
				Exit Sub
			End If

			' BACKGROUND_WAIT stays True after this method returns; URIAGE_BUFF_CLEAR sets it back
			' to False.
			BACKGROUND_WAIT = True
			TraceOut("BACKGROUND　停止", 0)
			TraceOut("SHOHIN_KEY_CLICK " & intTABNO & "-" & intKEYNO, 0)

			' D0040 "1" is a unit-price key and "2" is a department key, matching the SHOKEY_SET
			' display; any other type is ignored.
			Select Case M_PSET_TB(intTABNO - 1, intKEYNO).D0040
				Case "1", "2"
					'INPUT_MODEを押した後でも商品キーは押せてしまう
					If INPUT_MODE <> 0 Then
						Exit Sub
					End If
					' The key's code from D0050 is entered as if typed, so UriageKeyMain handles
					' it like manual input.
					txtINDATA.Text = M_PSET_TB(intTABNO - 1, intKEYNO).D0050
					'金額優先で保険切り替え
					If M_PSET_TB(intTABNO - 1, intKEYNO).D0040 = "2" Then
						If txtINDATA.Text = "1" Then
							SYS_BLACKBACK_FORM = "frm22保険種別"
							Dim FRM As New frm01BACKFORM
							FRM.ShowDialog()
							If SYS_HOKEN_RET = "CANCEL" Then
								Exit Sub
							End If
						End If
					End If
					' When parameter 87 is enabled and the code equals PARA2, the bag confirmation
					' dialog replaces normal entry, and then totals are recalculated and redrawn.
					If M_SYSF_TB(87).PARA1 = "1" Then
						If txtINDATA.Text = M_SYSF_TB(87).PARA2 Then
							SYS_BLACKBACK_FORM = "frm20レジ袋確認"
							Dim frmBAG As New frm01BACKFORM
							frmBAG.ShowDialog()
							Call KINGAKU_KEISAN()
							Call GAMEN_HYOUJI(0)
							txtINDATA.Text = ""
							Exit Sub
						End If
					End If

					' If the Enter processing fails, the code is cleared so it is not reused on
					' the next key.
					If UriageKeyMain("Enter") = False Then
						txtINDATA.Text = ""
					End If
				Case Else
			End Select

		Catch ex As System.Exception
			Call ERROR_MESSAGE(Me.Name, "SHOHIN_KEY_CLICK", ex.Message)
		End Try
	End Sub

	Private Sub lblTANKA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
		Dim i As Integer
		'処理中は無視 ====================================================
		If KOUSIN_CHU_CHECK Then
			Exit Sub
		End If
		' Only left clicks reach the loop, so tapping a price label acts like a left click on the
		' key above it.
		If e.Button <> System.Windows.Forms.MouseButtons.Left Then
			Exit Sub
		End If

		For i = 0 To 29
			If lblTANKA(i).Equals(sender) Then
				M_PKEY_SEL = i
				If e.Button = System.Windows.Forms.MouseButtons.Right Then
					PSET_BUTTON_SELECT("R", btnSHOKEY(i).Top, btnSHOKEY(i).Left, btnSHOKEY(i).Height, btnSHOKEY(i).Width)
					Exit Sub
				ElseIf e.Button = System.Windows.Forms.MouseButtons.Left Then
					PSET_BUTTON_SELECT("L")
					Exit Sub
				End If
				Exit For
			End If
		Next
	End Sub

	Private Sub btnTABNEB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
		'処理中は無視 ====================================================
		If KOUSIN_CHU_CHECK Then
			Exit Sub
		End If
		Dim i As Integer

		' The rearrangement frame is hidden before a discount key is handled.
		PSET_BUTTON_SELECT("") '配置替えボタン押して、誤って単品値引きを押した際の不具合修正

		For i = 0 To 3
			If btnTABNEB(i).Equals(sender) Then
				'計算機の場合
				If D_UREG_GET_SUBPOS() = "0" Then
					Exit Sub
				End If
				M_PKEY_SEL = i

				If e.Button = System.Windows.Forms.MouseButtons.Left Then
					If INPUT_MODE <> 0 Then
						Exit Sub
					End If
					' "-" starts discount entry; only if UriageKeyMain accepts it is the preset
					' amount from M_PSET90_TB entered and confirmed.
					If UriageKeyMain("-") Then
						txtINDATA.Text = M_PSET90_TB(i).D0050
						Dim res As Boolean
						res = UriageKeyMain("Enter")
						If res = False Then
							'変更などで戻るときにそれをクリアする
							INPUT_MODE = 0
							txtINDATA.Text = ""
							Call DISP_GUID()
						End If
					End If
				End If
				Exit For
			End If
		Next i
	End Sub

	Private Sub btnTNEB_CANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTNEB_CANCEL.Click    '取引取消
		' Any non-zero INPUT_MODE counts as True here and blocks the cancel.
		If INPUT_MODE Then
			Exit Sub
		End If
		PSET_BUTTON_SELECT("") '配置替えボタン押して、誤って単品値引きを押した際の不具合修正

		'計算機の場合 -押した後に0を入れてEnter
		If UriageKeyMain("-") Then
			txtINDATA.Text = "0"
			If UriageKeyMain("Enter") = False Then
				INPUT_MODE = 0
				txtINDATA.Text = ""
				Call DISP_GUID()
			End If
		End If
	End Sub

	'設定
	Private Sub btnTNEB_SETTEI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
	End Sub

	''' <summary>
	''' Resets the screen and key state for a new sale. A non-zero intCLEAR_MODE keeps
	''' URIAGE_MEISAI_CNT, so the close guard in FormClosing still sees the lines.
	''' </summary>
	Private Sub URIAGE_BUFF_CLEAR(Optional ByVal intCLEAR_MODE As Integer = 0)
		Try
			' Releases the background wait flag that SHOHIN_KEY_CLICK sets.
			BACKGROUND_WAIT = False
			TraceOut("BACKGROUND　停止解除", 0)
			SYS_FUGOU = 1				'符号
			SYS_TANTOU_INPUT = 0		'FLDDB300550,0 担当ONは1
			lblHEAD4.Text = ""
			strGAMEN_MODE = "SYOHIN"
			INPUT_MODE = 0
			Call DISP_GUID()
			If intCLEAR_MODE = 0 Then
				URIAGE_MEISAI_CNT = 0		'F4000160 売上明細カウント dsp代理1-2 
				SYS_TANTOU_INPUT = 0	'FLDDB300550,0 担当ONは1
				lblHEAD4.Text = ""
			End If
			'小計　設定２はそのまま

			SYS_TSURISENKI_OFFLINE = "" '釣銭機使用中
			SYS_CASHLESS_OFFLINE = "" 'SUIKA OFFLINEに
			lblHEAD4.Text = ""
			'ENKI(D_ENKIMOD関連)
			intSEL_BUMON = -1
			intSEL_TORICD = -1

			Dim wCNT As Short
			' The usage flag and amounts of each subtotal discount key and transaction key are
			' zeroed over their counts; a count of 0 skips the loop.
			For wCNT = 0 To SNEBKEY_CNT - 1
				SNEBKEY(wCNT).SIYO = 0
				SNEBKEY(wCNT).IDAT = 0
				SNEBKEY(wCNT).NKIN = 0
			Next wCNT
			For wCNT = 0 To TORIKEY_CNT - 1
				TORIKEY(wCNT).SIYO = 0
				TORIKEY(wCNT).SKIN = 0
				TORIKEY(wCNT).TURI = 0
			Next wCNT
			'売上モードで画面表示
			lblMODE.Text = "売　上"
			lblMODE.ForeColor = Color.White
			lblMODE.BackColor = Color.Navy

			Call MEISAI_HEADER_SET(Color.LightSteelBlue)

			lblGOUKEI_H.Text = "ご 購 入 金 額"
			lblZNGAKU_H.Text = "お 支 払 残 額"
			lblGOUKEI_H.BackColor = Color.Navy
			lblZNGAKU_H.BackColor = Color.Navy
			lblZNGAKU_H.ForeColor = Color.Black

			lblPointTaisyo_H.BackColor = Color.Navy
			lblPointRitsu_H.BackColor = Color.Navy
			lblPointFuyo_H.BackColor = Color.Navy
			lblPointRaiten_H.BackColor = Color.Navy
			lblPointTotal_H.BackColor = Color.Navy
			D_SYOHO_CNT = 0	'FLDDB300410,0 伝票内消費税額  終了後スタート時
			B_SYOHO_CNT = 0	'FLDDB300420,0 伝票内消費税額（軽減税率対象）
			Call RECEIPT_BUFF_CLEAR()

			'新規明細灰色用
			M_PTAB_SEL = 1	'新規追加 項目編集選択にセット
			Call PRETAB_KEY_SET()

			Call PRESET_KEY_SET()
			lblHEAD1.Text = ""
			lblHEAD2.Text = ""
			lblHEAD3.Text = ""
			lblHEAD4.Text = ""
			'カレントライン解除
			intSEL_MEISAI = 0
			'21/1/20
			frm20レジ袋確認_HYOUJI = ""


		Catch ex As System.Exception
			Call ERROR_MESSAGE(Me.Name, "URIAGE_BUFF_CLEAR", ex.Message)
		End Try
	End Sub
	'==================================================================================
	'= TAB ボタンの再セット
	'==================================================================================
	Private Sub PRETAB_KEY_SET()
		Dim I As Integer
		' The captions of tabs 0 to 4 come from system parameters 150 to 154.
		For I = 0 To 4
			Dim j As Integer = I + 150
			lblTABKEY(I).Text = M_SYSF_TB(j).PARA1
		Next I
	End Sub
	'==================================================================================
	'=商品キー ボタンの再セット
	'==================================================================================
	Private Sub PRESET_KEY_SET()
		Try
			Dim I As Integer
			For I = 0 To 4
				' M_PTAB_SEL is 1-based, so tab 2 highlights index 1. The selected tab turns
				' white, lblTABLINE moves to its Top, and the others turn gray.
				If I = M_PTAB_SEL - 1 Then
					lblTABKEY(I).BackColor = Color.White
					lblTABLINE.Top = lblTABKEY(I).Top
				Else
					lblTABKEY(I).BackColor = Color.LightGray
				End If
			Next I
			For I = 0 To 29
				Call SHOKEY_SET(I)
			Next I
		Catch ex As System.Exception
			Call ERROR_MESSAGE(Me.Name, "PRESET_KEY_SET", ex.Message)
		End Try
	End Sub
	'==================================================================================
	'=商品キー ボタンの再セット
	'==================================================================================
	Private Sub SHOKEY_SET(ByVal i As Integer)
		Try
			' Colors are stored as "R,G,B" text; "255,128,0" becomes RGB(255,128,0) through
			' FromOle. Fewer than three parts or a non-number throws, leaving the key
			' part-painted.
			btnSHOKEY(i).Text = M_PSET_TB(M_PTAB_SEL - 1, i).D0060		'ボタン定義
			If M_PSET_TB(M_PTAB_SEL - 1, i).D0070 = "" Then				'背景色：未設定の場合
				btnSHOKEY(i).BackColor = Color.White
			Else								'背景色：設定の場合
				Dim strHENSYU() As String
				strHENSYU = M_PSET_TB(M_PTAB_SEL - 1, i).D0070.Split(",")
				btnSHOKEY(i).BackColor = ColorTranslator.FromOle(RGB(CInt(strHENSYU(0)), CInt(strHENSYU(1)), CInt(strHENSYU(2))))
			End If
			If M_PSET_TB(M_PTAB_SEL - 1, i).D0080 = "" Then				    '文字色：未設定の場合
				btnSHOKEY(i).ForeColor = Color.Black
			Else								'文字色：設定の場合
				Dim strHENSYU() As String
				strHENSYU = M_PSET_TB(M_PTAB_SEL - 1, i).D0080.Split(",")
				btnSHOKEY(i).ForeColor = ColorTranslator.FromOle(RGB(CInt(strHENSYU(0)), CInt(strHENSYU(1)), CInt(strHENSYU(2))))
			End If
			' The price label copies the key colors so both read as one key.
			lblTANKA(i).BackColor = btnSHOKEY(i).BackColor
			lblTANKA(i).ForeColor = btnSHOKEY(i).ForeColor

			' The label is reset before the type switch, so a key whose type changed does not keep
			' its old text.
			btnSHOKEY(i).Enabled = True

			lblTANKA(i).BorderStyle = BorderStyle.None
			lblTANKA(i).Text = ""
			lblTANKA(i).TextAlign = ContentAlignment.MiddleCenter

			'表示（単価or部門名）
			Select Case M_PSET_TB(M_PTAB_SEL - 1, i).D0040
				Case "1" ' 単価
					' "C" formats the price in the current culture's currency.
					lblTANKA(i).Text = M_PSET_TB(M_PTAB_SEL - 1, i).TANKA.ToString("C")
					lblTANKA(i).BorderStyle = BorderStyle.FixedSingle
					lblTANKA(i).TextAlign = ContentAlignment.MiddleRight
				Case "2" ' 部門
					lblTANKA(i).Text = "◆部門◆"
				Case Else
			End Select

		Catch ex As System.Exception
			Call ERROR_MESSAGE(Me.Name, "PRESET_KEY_SET", ex.Message)
		End Try
	End Sub
	'==================================================================================
	'= 単品値引キー ボタンの再セット
	'==================================================================================
	Private Sub TANPIN_NEBIKI_KEY_SET()
		Try
			Dim I As Short
			' Paints the four single-item discount keys from M_PSET90_TB.
			For I = 0 To 3
				Call TNEBKEY_SET(I)
			Next I
		Catch ex As System.Exception
			Call ERROR_MESSAGE(Me.Name, "TANPIN_NEBIKI_KEY_SET", ex.Message)
		End Try
	End Sub
	'==================================================================================
	'=単品値引キー ボタンの再セット
	'==================================================================================
	Private Sub TNEBKEY_SET(ByVal i As Integer)
		Try
			' Uses the same "R,G,B" color text as the product keys, with white and black as
			' defaults.
			btnTABNEB(i).Text = M_PSET90_TB(i).D0060		'ボタン定義
			If M_PSET90_TB(i).D0070 = "" Then				'背景色：未設定の場合
				btnTABNEB(i).BackColor = Color.White
			Else								'背景色：設定の場合
				Dim strHENSYU() As String
				strHENSYU = M_PSET90_TB(i).D0070.Split(",")
				btnTABNEB(i).BackColor = ColorTranslator.FromOle(RGB(CInt(strHENSYU(0)), CInt(strHENSYU(1)), CInt(strHENSYU(2))))
			End If
			If M_PSET90_TB(i).D0080 = "" Then				'文字色：未設定の場合
				btnTABNEB(i).ForeColor = Color.Black
			Else								'文字色：設定の場合
				Dim strHENSYU() As String
				strHENSYU = M_PSET90_TB(i).D0080.Split(",")
				btnTABNEB(i).ForeColor = ColorTranslator.FromOle(RGB(CInt(strHENSYU(0)), CInt(strHENSYU(1)), CInt(strHENSYU(2))))
			End If
		Catch ex As System.Exception
			Call ERROR_MESSAGE(Me.Name, "TNEBKEY_SET", ex.Message)
		End Try
	End Sub
	'==================================================================================
	'= 小計値引キー ボタンの再セット
	'==================================================================================
	Private Sub SYOKEI_NEBIKI_KEY_SET()
		Try
			Dim I As Short
			' Paints the five subtotal discount keys from M_PSET91_TB.
			For I = 0 To 4
				Call SNEBKEY_SET(I)
			Next I
		Catch ex As System.Exception
			Call ERROR_MESSAGE(Me.Name, "SYOKEI_NEBIKI_KEY_SET", ex.Message)
		End Try
	End Sub
	'==================================================================================
	'=小計値引キー ボタンの再セット
	'==================================================================================
	Private Sub SNEBKEY_SET(ByVal i As Integer)
		Try
			' Uses the same "R,G,B" color text as the product keys, with white and black as
			' defaults.
			btnNEBKEY(i).Text = M_PSET91_TB(i).D0060		'ボタン定義
			If M_PSET91_TB(i).D0070 = "" Then				'背景色：未設定の場合
				btnNEBKEY(i).BackColor = Color.White
			Else								'背景色：設定の場合
				Dim strHENSYU() As String
				strHENSYU = M_PSET91_TB(i).D0070.Split(",")
				btnNEBKEY(i).BackColor = ColorTranslator.FromOle(RGB(CInt(strHENSYU(0)), CInt(strHENSYU(1)), CInt(strHENSYU(2))))
			End If
			If M_PSET91_TB(i).D0080 = "" Then				'文字色：未設定の場合
				btnNEBKEY(i).ForeColor = Color.Black
			Else								'文字色：設定の場合
				Dim strHENSYU() As String
				strHENSYU = M_PSET91_TB(i).D0080.Split(",")
				btnNEBKEY(i).ForeColor = ColorTranslator.FromOle(RGB(CInt(strHENSYU(0)), CInt(strHENSYU(1)), CInt(strHENSYU(2))))
			End If
		Catch ex As System.Exception
			Call ERROR_MESSAGE(Me.Name, "SNEBKEY_SET", ex.Message)
		End Try
	End Sub
	'==================================================================================
	'= 取引キー ボタンの再セット
	'==================================================================================
	Private Sub TORIHIKI_KEY_SET()
		Try
			Dim I As Integer
			For I = 0 To 19
				' Keys with D0050 "8" are shown only when parameter 221 PARA1 is "1"; otherwise
				' their text is blanked and the background set to white, and the fore color is
				' left as it was.
				If M_PSET92_TB(I).D0050 = "8" Then
					If M_SYSF_TB(221).PARA1 = "1" Then
						Call TRIKEY_SET(I)
					Else
						btnTRIKEY(I).Text = ""
						btnTRIKEY(I).BackColor = Color.White
					End If
				Else
					Call TRIKEY_SET(I)
				End If
			Next I
		Catch ex As System.Exception
			Call ERROR_MESSAGE(Me.Name, "TORIHIKI_LIST_SET", ex.Message)
		End Try
	End Sub
	'==================================================================================
	'=取引キー ボタンの再セット
	'==================================================================================
	Private Sub TRIKEY_SET(ByVal i As Integer)
		Try
			' Paints one transaction key from M_PSET92_TB, with the same color parsing and
			' defaults as the other keys.
			btnTRIKEY(i).Text = M_PSET92_TB(i).D0060		'ボタン定義
			If M_PSET92_TB(i).D0070 = "" Then				'背景色：未設定の場合
				btnTRIKEY(i).BackColor = Color.White
			Else								'背景色：設定の場合
				Dim strHENSYU() As String
				strHENSYU = M_PSET92_TB(i).D0070.Split(",")
				btnTRIKEY(i).BackColor = ColorTranslator.FromOle(RGB(CInt(strHENSYU(0)), CInt(strHENSYU(1)), CInt(strHENSYU(2))))
			End If
			If M_PSET92_TB(i).D0080 = "" Then				'文字色：未設定の場合
				btnTRIKEY(i).ForeColor = Color.Black
			Else								'文字色：設定の場合
				Dim strHENSYU() As String
				strHENSYU = M_PSET92_TB(i).D0080.Split(",")
				btnTRIKEY(i).ForeColor = ColorTranslator.FromOle(RGB(CInt(strHENSYU(0)), CInt(strHENSYU(1)), CInt(strHENSYU(2))))
			End If
		Catch ex As System.Exception
			Call ERROR_MESSAGE(Me.Name, "TRIKEY_SET", ex.Message)
		End Try
	End Sub
End Class
