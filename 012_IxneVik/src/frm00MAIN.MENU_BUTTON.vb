Partial Public Class frm00MAIN
    ''' <summary>
    ''' Draws the menu strMENU: its title in lblMENU_TITLE (the text every key handler selects on),
    ''' the caption and picture of F1 to F20 and ESC, and the key grid. The captions are those of the
    ''' keys' own handlers for that menu; a key with no job in the menu is blank, and its handler then
    ''' does nothing.
    ''' </summary>
    Private Sub MENU_BUTTON(ByVal strMENU As String)
        Dim C(19) As String
        Dim I(19) As Image
        Dim intYOKO As Integer = 4
        Dim strESC As String = "戻　る"
        Dim imgESC As Image = picBACK.Image

        Select Case strMENU
            Case "業務選択"
                C(0) = "レジ登録" : C(1) = "レジ点検・精算" : C(2) = "仕入・月末在庫" : C(3) = "日報・仕訳"
                C(4) = "売掛管理" : C(5) = "小口現金" : C(6) = "企画管理" : C(7) = "月間実績帳票"
                C(9) = "基礎情報設定" : C(10) = "操作マニュアル"
                For n As Integer = 0 To 19
                    I(n) = imgFKEY0(n)
                Next
                If SYS_TANTOU.D0010 = 0 Then
                    C(8) = "操作開始" : I(8) = picLOGIN.Image
                Else
                    C(8) = "操作停止" : I(8) = picLOGOFF.Image
                End If
                strESC = "終　了" : imgESC = imgESC0
            Case "レジ点検・精算"
                intYOKO = 6
                C(0) = "レジ集計表" : I(0) = picREPORT2.Image
                C(1) = "未収理由" : I(1) = picNYUKIN.Image
                C(2) = "現金在高" : I(2) = picARIDAKA.Image
                C(3) = "レジ精算" : I(3) = picSEISAN.Image
                C(4) = "レジチェック" : I(4) = picSEISAN.Image
                C(5) = "釣銭機操作" : I(5) = picKIKI.Image
                C(6) = "未収金一覧"
                C(7) = If(SYS_GYOTAI = "医事", "診療費売上一覧", "調剤売上一覧")
                C(8) = "売掛金一覧"
                C(9) = If(M_SYSF_TB(75).PARA1 = "1", "クレジット一覧", "キャッシュレス一覧")
                C(10) = If(M_SYSF_TB(77).PARA1 = "1" Or M_SYSF_TB(77).PARA1 = "2", "ＱＲ決済一覧", "患者売上一覧")
                If M_SYSF_TB(75).PARA1 = "2" Then
                    C(11) = "決済端末日計" : I(11) = picTERMINAL.Image
                Else
                    C(11) = "オンライン決済一覧"
                End If
                C(12) = "ジャーナル検索" : I(12) = picJOURNAL.Image
                C(14) = If(SYS_GYOTAI = "医事", "請求順患者一覧", "受付順患者一覧")
                C(16) = "受信履歴確認"
            Case "レジ集計表"
                intYOKO = 5
                C(1) = "部門売上" : C(2) = "ＯＴＣ商品売上" : C(3) = "時間帯売上" : C(4) = "値引・割引"
                C(5) = "ポイント状況" : C(6) = "レジ会計" : C(7) = "担当者別売上" : C(8) = "分類別売上"
                C(9) = "中分類別売上" : C(12) = "レジ日計表" : C(13) = "店舗会計明細"
            Case "釣銭機操作"
                C(2) = "在高照会" : I(2) = If(M_SYSF_TB(67).PARA2 = "1", picARIDAKA.Image, picGLORY.Image)
            Case "仕入・在庫管理"
                intYOKO = 6
                C(0) = "仕入伝票登録" : I(0) = picSETTEI.Image
                C(1) = "買掛管理" : I(1) = picSETTEI.Image
                C(2) = "ＯＴＣ棚卸" : C(5) = "スマホで棚卸" : C(6) = "ＯＴＣ在庫基本設定" : C(7) = "ＯＴＣ入出庫"
                C(9) = "ＯＴＣ棚番登録" : C(10) = "棚卸表実棚修正" : C(11) = "棚卸データ登録" : C(12) = "ＯＴＣ在庫一覧"
                C(13) = "仕入変更履歴" : C(14) = "店間移動"
            Case "日報・仕訳"
                C(0) = "日報" : I(0) = picREPORT2.Image
                C(1) = "現金出納帳"
                C(2) = "仕訳データ作成" : I(2) = picCSV.Image
            Case "企画管理"
                C(0) = "企画登録" : I(0) = picSETTEI.Image
                C(1) = "企画商品" : I(1) = picSETTEI.Image
                C(2) = "バンドル" : I(2) = picSETTEI.Image
                C(3) = "バンドル商品" : I(3) = picSETTEI.Image
                C(4) = "企画実績集計表"
            Case "月間実績管理"
                intYOKO = 7
                C(1) = "売上仕入月報" : C(2) = "仕入月報" : C(3) = "売上入金管理表" : C(4) = "ポイント実績表"
                C(6) = "月末在庫" : I(6) = picSETTEI.Image
                C(7) = "ＯＴＣ月別売上" : C(8) = "ＯＴＣ管理表" : C(9) = "ＯＴＣ仕入先別集計表" : C(10) = "ＯＴＣ値引管理表"
                C(14) = "日別調剤報酬" : C(15) = "保険種別別実績" : C(16) = "薬剤師別実績" : C(17) = "医療機関別実績"
                C(18) = "時間帯別実績" : C(19) = "年齢・性別実績"
            Case "基礎情報設定"
                intYOKO = 7
                C(0) = "基本設定" : C(1) = "担当者" : C(2) = "部門" : C(3) = "分類" : C(4) = "商品"
                C(5) = "値引・割引" : C(6) = "理由" : C(7) = "取引" : C(8) = "施設" : C(9) = "売掛患者"
                C(10) = "仕入先" : C(11) = "関連店舗" : C(12) = "仕訳基本" : C(13) = "管理予算" : C(14) = "サブモニター画像"
                C(15) = "カレンダ" : C(16) = "患者情報"
                If M_SYSF_TB(221).PARA1 = "1" Then C(17) = "ポイント会員"
                If M_ONPOSUSR.RECOVER1 = "1" Then C(18) = "データ修復" : I(18) = picGOMIBAKO.Image
                C(19) = "ユーザーＩＤ取得"
                For n As Integer = 0 To 19
                    If I(n) Is Nothing Then I(n) = picSETTEI.Image
                Next
            Case "終　了"
                C(0) = "プログラム終了" : I(0) = picPGEND.Image
                C(1) = "再起動" : I(1) = picREBOOT.Image
                C(3) = "シャットダウン" : I(3) = picPOWER.Image
                C(4) = "遠隔サポート" : I(4) = picTeamViewer.Image
                C(8) = "コントロールパネル" : I(8) = picCONTROL.Image
                C(9) = "デバイスとプリンター" : I(9) = picDIVPRT.Image
            Case "その他管理"
                ' No key handler holds a job for this menu: it shows its title and ESC back.
        End Select

        lblMENU_TITLE.Text = strMENU
        For n As Integer = 0 To 19
            btnFKEY(n).Text = C(n)
            If C(n) = "" Then
                btnFKEY(n).Image = picNOJOB.Image
            ElseIf I(n) Is Nothing Then
                btnFKEY(n).Image = picREPORT.Image
            Else
                btnFKEY(n).Image = I(n)
            End If
            If strMENU <> "業務選択" Then btnFKEY(n).ForeColor = Color.Black
        Next
        btnESC.Text = strESC
        btnESC.Image = imgESC
        pnlFKEY21.Visible = (strMENU = "業務選択")

        If strMENU = "業務選択" Then
            ' F1 to F11 follow the operator state: all grey but F9 while stopped.
            If SYS_TANTOU.D0010 = 0 Then
                Call TOUCH_MENU_ENABLUD("REGCLS")
            ElseIf SYS_EDATE_JYOTAI = "100" Then
                Call TOUCH_MENU_ENABLUD("MISEISAN")
            Else
                Call TOUCH_MENU_ENABLUD("EIGYO")
            End If
        End If
        Call BUTTON_ICHI(intYOKO)
    End Sub
End Class
