''' <summary>
''' A full-screen backdrop that opens one modal dialog, chosen by the shared string
''' SYS_BLACKBACK_FORM, and then closes itself. Load sizes the form through
''' mod22Resize.Gamen_Resize, pins it to the top edge in line with frm00MAIN, and only starts
''' Timer1. The dialog therefore opens from the tick, after Load has returned and the backdrop is on
''' screen. The tick handler stops the timer, creates a new instance of the form whose label matches
''' the key, and blocks in ShowDialog until that dialog closes. Callers must set SYS_BLACKBACK_FORM
''' before showing this form. A key that matches no label closes the backdrop at once without
''' opening anything.
''' </summary>
Public Class frm01BACKFORM

    ''' <summary>
    ''' The Load handler only prepares and positions the backdrop. It does not open the dialog here,
    ''' so the backdrop can finish loading and paint before a modal window is placed over it.
    ''' </summary>
    Private Sub frm01BACKFORM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Top and Left are set after Gamen_Resize. Whatever that call does to size or position,
        ' these assignments decide where the form ends up.
        Call mod22Resize.Gamen_Resize(Me)

        ' The form sits flush with the top of the screen. Its Left is copied from frm00MAIN once,
        ' at load time, so it does not follow the main form if that form moves later.
        Me.Top = 0
        Me.Left = frm00MAIN.Left
        ' Enabling the timer defers opening the dialog to the first Tick. That tick is handled by
        ' the message loop only after Load has returned.
        Timer1.Enabled = True

    End Sub
    ''' <summary>
    ''' Runs once per showing of the backdrop. It opens the dialog named by SYS_BLACKBACK_FORM,
    ''' waits for it to close, and then closes the backdrop.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The timer must be stopped before ShowDialog. ShowDialog runs its own message loop, and a
        ' timer left running would keep ticking during the dialog. Each tick would re-enter this
        ' handler and stack another dialog on top.
        Timer1.Enabled = False
        ' SYS_BLACKBACK_FORM is compared with the literal case labels, and the first equal label
        ' wins. Most labels are spelled like the class they create, but not all of them, so a
        ' caller must pass the label shown here rather than the class name.
        Select Case (SYS_BLACKBACK_FORM)
            Case "frm00MAIN_OFFLINE"
                ' Each case declares and creates its own new instance. Values typed into a dialog
                ' are therefore not kept from one opening to the next.
                Dim frm00MAIN_OFFLINE As New frm00MAIN_OFFLINE
                ' ShowDialog blocks this handler until the user closes the dialog. Only then does
                ' execution fall through to the Close at the end.
                frm00MAIN_OFFLINE.ShowDialog()
            Case "frm03EIGYOBI"
                Dim frm03EIGYOBI As New frm03EIGYOBI
                frm03EIGYOBI.ShowDialog()
            Case "frm04釣銭準備金登録"
                Dim frm04釣銭準備金登録 As New frm04釣銭準備金登録
                frm04釣銭準備金登録.ShowDialog()
            Case "frm04釣銭準備金基準登録"
                Dim frm04釣銭準備金基準登録 As New frm04釣銭準備金基準登録
                frm04釣銭準備金基準登録.ShowDialog()
            Case "frm05REGIOPEN"
                Dim frm05REGIOPEN As New frm05REGIOPEN
                frm05REGIOPEN.ShowDialog()
            Case "frm06VERSIONUP"
                Dim frm06VERSIONUP As New frm06VERSIONUP
                frm06VERSIONUP.ShowDialog()
            Case "frm07OperationManual"
                Dim frm07OperationManual As New frm07OperationManual
                frm07OperationManual.ShowDialog()
            ' The key "frm11売掛_施設" opens the class frm11売掛_施設. This is a different class from
            ' frm60売掛_施設, which is reached through the key "frm60URIKAKE".
            Case "frm11売掛_施設"
                Dim frm11売掛_施設 As New frm11売掛_施設
                frm11売掛_施設.ShowDialog()
            Case "frm12購買履歴"
                Dim frm12購買履歴 As New frm12購買履歴
                frm12購買履歴.ShowDialog()
            Case "frm13商品検索"
                Dim frm13商品検索 As New frm13商品検索
                frm13商品検索.ShowDialog()
            Case "frm14レシート取消"
                Dim frm14レシート取消 As New frm14レシート取消
                frm14レシート取消.ShowDialog()
            Case "frm15返品"
                Dim frm15返品 As New frm15返品
                frm15返品.ShowDialog()
            Case "frm16要指導薬"
                Dim frm16要指導薬 As New frm16要指導薬
                frm16要指導薬.ShowDialog()
            Case "frm17領収書"
                Dim frm17領収書 As New frm17領収書
                frm17領収書.ShowDialog()
            Case "frm18患者検索"
                Dim frm18患者検索 As New frm18患者検索
                frm18患者検索.ShowDialog()
            Case "frm18ポイント会員検索"
                Dim frm18ポイント会員検索 As New frm18ポイント会員検索
                frm18ポイント会員検索.ShowDialog()
            Case "frm19バーコード設定"
                Dim frm19バーコード設定 As New frm19バーコード設定
                frm19バーコード設定.ShowDialog()
            Case "frm20レジ袋確認"
                Dim frm20レジ袋確認 As New frm20レジ袋確認
                frm20レジ袋確認.ShowDialog()
            Case "frm21レシート再印刷"
                Dim frm21レシート再印刷 As New frm21レシート再印刷
                frm21レシート再印刷.ShowDialog()
            Case "frm22税区分変更"
                Dim frm22税区分変更 As New frm22税区分変更
                frm22税区分変更.ShowDialog()
            Case "frm22保険種別"
                Dim frm22保険種別 As New frm22保険種別
                frm22保険種別.ShowDialog()
            Case "frm24お薬手帳有無変更"
                Dim frm24お薬手帳有無変更 As New frm24お薬手帳有無変更
                frm24お薬手帳有無変更.ShowDialog()
            Case "frm27負担金取消"
                Dim frm27負担金取消 As New frm27負担金取消
                frm27負担金取消.ShowDialog()
            Case "frm29売掛施設割付"
                Dim frm29売掛施設割付 As New frm29売掛施設割付
                frm29売掛施設割付.ShowDialog()
            Case "frm30入出金登録"
                Dim frm30入出金登録 As New frm30入出金登録
                frm30入出金登録.ShowDialog()
            Case "frm31仮払金精算"
                Dim frm31仮払金精算 As New frm31仮払金精算
                frm31仮払金精算.ShowDialog()
            Case "frm32PRINT"
                Dim frm32PRINT As New frm32PRINT
                frm32PRINT.ShowDialog()
            Case "frm33pCAT"
                Dim frm33pCAT As New frm33pCAT
                frm33pCAT.ShowDialog()
            Case "frm34一部入金"
                Dim frm34一部入金 As New frm34一部入金
                frm34一部入金.ShowDialog()
            Case "frm35未収理由"
                Dim frm35未収理由 As New frm35未収理由
                frm35未収理由.ShowDialog()
            Case "frm36StarPay"
                Dim frm36StarPay As New frm36StarPay
                frm36StarPay.ShowDialog()
            Case "frm37Fenrador"
                Dim frm37Fenrador As New frm37Fenrador
                frm37Fenrador.ShowDialog()
            Case "frm37Vescaセルフ決済"
                Dim frm37Vescaセルフ決済 As New frm37Vescaセルフ決済
                frm37Vescaセルフ決済.ShowDialog()
            Case "frm38Stera"
                Dim frm38Stera As New frm38Stera
                frm38Stera.ShowDialog()
            Case "frm39ポイント支払"
                Dim frm39ポイント支払 As New frm39ポイント支払
                frm39ポイント支払.ShowDialog()
            Case "frm40点検精算_レジ集計表"
                Dim frm40点検精算_レジ集計表 As New frm40点検精算_レジ集計表
                frm40点検精算_レジ集計表.ShowDialog()
            Case "frm41点検精算_現金在高"
                ' The label starts with a lowercase "frm41", but the class created is
                ' Frm41点検精算_現金在高 with a capital F. A caller must pass the lowercase label.
                Dim frm41現金在高画面 As New Frm41点検精算_現金在高
                frm41現金在高画面.ShowDialog()
            Case "frm42点検精算_レジチェック"
                Dim frm42点検精算_レジチェック As New frm42点検精算_レジチェック
                frm42点検精算_レジチェック.ShowDialog()
            Case "frm43点検精算_精算"
                Dim frm43点検精算_精算 As New frm43点検精算_精算
                frm43点検精算_精算.ShowDialog()
            Case "frm43点検精算_子レジ確認"
                Dim frm43点検精算_子レジ確認 As New frm43点検精算_子レジ確認
                frm43点検精算_子レジ確認.ShowDialog()
            Case "frm43点検精算_精算完了"
                Dim frm43点検精算_精算完了 As New frm43点検精算_精算完了
                frm43点検精算_精算完了.ShowDialog()
            Case "frm44点検精算_未収理由"
                Dim frm44点検精算_未収理由 As New frm44点検精算_未収理由
                frm44点検精算_未収理由.ShowDialog()
            Case "frm46日報_摘要"
                Dim frm46日報_摘要 As New frm46日報_摘要
                frm46日報_摘要.ShowDialog()
            Case "frm47日報_仕訳"
                Dim frm47日報_仕訳 As New frm47日報_仕訳
                frm47日報_仕訳.ShowDialog()
            Case "frm48日報_カレンダ"
                Dim frm48日報_カレンダ As New frm48日報_カレンダ
                frm48日報_カレンダ.ShowDialog()
            Case "frm49ジャーナル検索"
                Dim frm49ジャーナル検索 As New frm49ジャーナル検索
                frm49ジャーナル検索.ShowDialog()
            Case "frm50仕入伝票登録"
                Dim frm50仕入伝票登録 As New frm50仕入伝票登録
                frm50仕入伝票登録.ShowDialog()
            Case "frm51買掛管理"
                Dim frm51買掛管理 As New frm51買掛管理
                frm51買掛管理.ShowDialog()
            Case "frm52買掛支払"
                Dim frm52買掛支払 As New frm52買掛支払
                frm52買掛支払.ShowDialog()
            Case "frm53OTC基本設定"
                ' The key "frm53OTC基本設定" creates frm53OTC在庫基本設定. The label and the class name
                ' differ, so the class name itself would not match this case.
                Dim frm53OTC在庫基本設定 As New frm53OTC在庫基本設定
                frm53OTC在庫基本設定.ShowDialog()
            Case "frm54OTC入出庫"
                Dim frm54OTC入出庫 As New frm54OTC入出庫
                frm54OTC入出庫.ShowDialog()
            Case "frm54OTC在庫一覧"
                Dim frm54OTC在庫一覧 As New frm54OTC在庫一覧
                frm54OTC在庫一覧.ShowDialog()
            Case "frm54OTC店間移動"
                Dim frm54OTC店間移動 As New frm54OTC店間移動
                frm54OTC店間移動.ShowDialog()
            Case "frm54OTC棚卸"
                Dim frm54OTC棚卸 As New frm54OTC棚卸
                frm54OTC棚卸.ShowDialog()
            Case "frm55月末在庫"
                ' The key "frm55月末在庫" creates the class frm55月間実績登録. The local variable takes the
                ' label's spelling, not the class's.
                Dim frm55月末在庫 As New frm55月間実績登録
                frm55月末在庫.ShowDialog()
            Case "frm56管理予算"
                Dim frm56管理予算 As New frm56管理予算
                frm56管理予算.ShowDialog()
            Case "frm57スマホで棚卸"
                Dim frm57スマホで棚卸 As New frm57スマホで棚卸
                frm57スマホで棚卸.ShowDialog()
            Case "frm58月間実績帳票"
                Dim frm58月間実績帳票 As New frm58月間実績帳票
                frm58月間実績帳票.ShowDialog()
            Case "frm59帳票印刷"
                Dim frm59帳票印刷 As New frm59帳票印刷
                frm59帳票印刷.ShowDialog()
            ' The key "frm60URIKAKE" opens frm60売掛_施設, not frm11売掛_施設. Both class names end in
            ' 売掛_施設, but they are different classes with different keys.
            Case "frm60URIKAKE"
                Dim frm60URIKAKE As New frm60売掛_施設
                frm60URIKAKE.ShowDialog()
            Case "frm64納品書印刷"
                ' The key "frm64納品書印刷" creates frm64売掛_納品書. Callers must use the label spelling.
                Dim frm64売掛_納品書 As New frm64売掛_納品書
                frm64売掛_納品書.ShowDialog()
            Case "frm68売掛_口座振替入金"
                Dim frm68売掛_口座振替入金 As New frm68売掛_口座振替入金
                frm68売掛_口座振替入金.ShowDialog()
            Case "frm69オンライン決済一覧"
                Dim frm69オンライン決済一覧 As New frm69オンライン決済一覧
                frm69オンライン決済一覧.ShowDialog()
            Case "frm69自賠責管理"
                Dim frm69自賠責管理 As New frm69自賠責管理
                frm69自賠責管理.ShowDialog()
            Case "frm69自賠責請求書印刷"
                Dim frm69自賠責請求書印刷 As New frm69自賠責請求書印刷
                frm69自賠責請求書印刷.ShowDialog()
            Case "frm69自賠責請求先設定"
                Dim frm69自賠責請求先設定 As New frm69自賠責請求先設定
                frm69自賠責請求先設定.ShowDialog()
            Case "frm70MNT_KIHON"
                Dim frm70MNT_KIHON As New frm70MNT_KIHON
                frm70MNT_KIHON.ShowDialog()
            Case "frm70MNT_基本_子機"
                Dim frm70MNT_基本_子機 As New frm70MNT_基本_子機
                frm70MNT_基本_子機.ShowDialog()
            Case "frm71MNT_TANTOU"
                ' The key "frm71MNT_TANTOU" creates frm71MNT_担当. In the same way, "frm72MNT_BUMON"
                ' below creates frm72MNT_部門, so the romanised label and the class name do not
                ' match.
                Dim frm71MNT_担当 As New frm71MNT_担当
                frm71MNT_担当.ShowDialog()
            Case "frm72MNT_BUMON"
                Dim frm72MNT_部門 As New frm72MNT_部門
                frm72MNT_部門.ShowDialog()
            Case "frm72MNT_部門集計区分"
                Dim frm72MNT_部門集計区分 As New frm72MNT_部門集計区分
                frm72MNT_部門集計区分.ShowDialog()
            Case "frm72MNT_分類"
                Dim frm72MNT_分類 As New frm72MNT_分類
                frm72MNT_分類.ShowDialog()
            Case "frm73MNT_バンドル"
                Dim frm73MNT_バンドル As New frm73MNT_バンドル
                frm73MNT_バンドル.ShowDialog()
            Case "frm73MNT_バンドル商品"
                Dim frm73MNT_バンドル商品 As New frm73MNT_バンドル商品
                frm73MNT_バンドル商品.ShowDialog()
            Case "frm73MNT_企画"
                Dim frm73MNT_企画 As New frm73MNT_企画
                frm73MNT_企画.ShowDialog()
            Case "frm73MNT_企画商品"
                Dim frm73MNT_企画商品 As New frm73MNT_企画商品
                frm73MNT_企画商品.ShowDialog()
            Case "frm74MNT_商品"
                Dim frm74MNT_商品 As New frm74MNT_商品
                frm74MNT_商品.ShowDialog()
            Case "frm74MNT_商品_売価変更"
                Dim frm74MNT_商品_売価変更 As New frm74MNT_商品_売価変更
                frm74MNT_商品_売価変更.ShowDialog()
            ' This case sits among the frm74 cases, but its position does not affect matching. The
            ' key must equal "frm94IMPORT" exactly to open frm94IMPORT.
            Case "frm94IMPORT"
                Dim frm94IMPORT As New frm94IMPORT
                frm94IMPORT.ShowDialog()

            Case "frm74MNT_商品_履歴"
                Dim frm74MNT_商品_履歴 As New frm74MNT_商品_履歴
                frm74MNT_商品_履歴.ShowDialog()
            Case "frm75MNT_RIYU"
                ' The key "frm75MNT_RIYU" creates frm75MNT_理由. The frm77 and frm78 cases below
                ' follow the same pattern, pairing a romanised label with a Japanese class name.
                Dim frm75MNT_理由 As New frm75MNT_理由
                frm75MNT_理由.ShowDialog()
            Case "frm76MNT_施設"
                Dim frm76MNT_施設 As New frm76MNT_施設
                frm76MNT_施設.ShowDialog()
            Case "frm77MNT_NEBIKI"
                Dim frm77MNT_値引 As New frm77MNT_値引
                frm77MNT_値引.ShowDialog()
            Case "frm78MNT_TORIHIKI"
                Dim frm78MNT_取引 As New frm78MNT_取引
                frm78MNT_取引.ShowDialog()
            Case "frm79MNT_仕入"
                Dim frm79MNT_仕入 As New frm79MNT_仕入
                frm79MNT_仕入.ShowDialog()
            Case "frm80MNT_仕訳"
                ' The key "frm80MNT_仕訳" creates frm80MNT_仕訳基本. The class name has an extra suffix
                ' that is not in the label.
                Dim frm80MNT_仕訳基本 As New frm80MNT_仕訳基本
                frm80MNT_仕訳基本.ShowDialog()
            Case "frm81MNT_キー割付"
                Dim frm81MNT_キー割付 As New frm81MNT_キー割付
                frm81MNT_キー割付.ShowDialog()
            Case "frm82MNT_色割付"
                Dim frm82MNT_色割付 As New frm82MNT_色割付
                frm82MNT_色割付.ShowDialog()
            Case "frm83バーコードシール"
                Dim frm83バーコードシール As New frm83バーコードシール
                frm83バーコードシール.ShowDialog()
            Case "frm84MNT_関連店舗"
                ' The key "frm84MNT_関連店舗" creates frm84MNT_店舗. The label is not the class name.
                Dim frm84MNT_店舗 As New frm84MNT_店舗
                frm84MNT_店舗.ShowDialog()
            Case "frm85MNT_売掛患者"
                Dim frm85MNT_売掛患者 As New frm85MNT_売掛患者
                frm85MNT_売掛患者.ShowDialog()
            Case "frm85MNT_患者_移動"
                Dim frm85MNT_患者_移動 As New frm85MNT_患者_移動
                frm85MNT_患者_移動.ShowDialog()
            Case "frm86IMPORT"
                Dim frm86IMPORT As New frm86IMPORT
                frm86IMPORT.ShowDialog()
            Case "frm87サブモニター画像"
                ' The key "frm87サブモニター画像" creates frm87MNT_サブモニター画像. The class name adds "MNT_",
                ' which the label lacks.
                Dim frm87MNT_サブモニター画像 As New frm87MNT_サブモニター画像
                frm87MNT_サブモニター画像.ShowDialog()

            Case "frm88発注"
                Dim frm88発注 As New frm88発注
                frm88発注.ShowDialog()
            Case "frm89MNT_患者"
                Dim frm89MNT_患者 As New frm89MNT_患者
                frm89MNT_患者.ShowDialog()
            Case "frm91KAKUNIN"
                ' The key "frm91KAKUNIN" creates frm91確認. Likewise, "frm92KAKUNIN" below creates
                ' frm92選択, so two similar labels lead to two different classes.
                Dim frm91確認 As New frm91確認
                frm91確認.ShowDialog()
            Case "frm92KAKUNIN"
                Dim frm92選択 As New frm92選択
                frm92選択.ShowDialog()
            Case "frm93ユーザーＩＤ取得"
                Dim frm93ユーザーＩＤ取得 As New frm93ユーザーＩＤ取得
                frm93ユーザーＩＤ取得.ShowDialog()
            Case "frm96テンキーボード"
                Dim frm96テンキーボード As New frm96テンキーボード
                frm96テンキーボード.ShowDialog()
            Case "frm97カナキーボード"
                Dim frm97カナキーボード As New frm97カナキーボード
                frm97カナキーボード.ShowDialog()
            Case "frmA1システム設定"
                Dim frmA1システム設定 As New frmA1システム設定
                frmA1システム設定.ShowDialog()
            Case "frmA5マスタアップロード"
                Dim frmA5マスタアップロード As New frmA5マスタアップロード
                frmA5マスタアップロード.ShowDialog()
            Case "frmC1CTL在高照会"
                Dim frmC1CTL在高照会 As New frmC1CTL在高照会
                frmC1CTL在高照会.ShowDialog()
            Case "frmC2CTL入金"
                Dim frmC2CTL入金 As New frmC2CTL入金
                frmC2CTL入金.ShowDialog()
            Case "frmC3CTL出金"
                Dim frmC3CTL出金 As New frmC3CTL出金
                frmC3CTL出金.ShowDialog()
            Case "frmC4CTL入金セルフ"
                Dim frmC4CTL入金セルフ As New frmC4CTL入金セルフ
                frmC4CTL入金セルフ.ShowDialog()
            Case "frmC5CTL金種数設定"     ' the changer's full / near-full / near-empty / remaining counts are system setting 96
                ' This key has no dialog of its own. It opens the same frmA1システム設定 form as the
                ' "frmA1システム設定" key, in a new instance.
                Dim frmA1システム設定 As New frmA1システム設定
                frmA1システム設定.ShowDialog()
            Case "frmD1LBM在高照会"
                Dim frmD1LBM在高照会 As New frmD1LBM在高照会
                frmD1LBM在高照会.ShowDialog()
            Case "frmD2LBM入金"
                Dim frmD2LBM入金 As New frmD2LBM入金
                frmD2LBM入金.ShowDialog()
            Case "frmD3LBM出金"
                Dim frmD3LBM出金 As New frmD3LBM出金
                frmD3LBM出金.ShowDialog()
            Case "frmD4LBM入金セルフ"
                Dim frmD4LBM入金セルフ As New frmD4LBM入金セルフ
                frmD4LBM入金セルフ.ShowDialog()
            Case "frmD5LBMセルフ精算入金"
                ' This is the last label. Any other value of SYS_BLACKBACK_FORM, including an
                ' empty string, skips every case and opens nothing.
                Dim frmD5LBMセルフ精算入金 As New frmD5LBMセルフ精算入金
                frmD5LBMセルフ精算入金.ShowDialog()
        End Select
        ' The backdrop closes in every path: after the chosen dialog returns, or at once when no
        ' label matched. Closing here hands control back to the code that showed the backdrop.
        ' Because of this, every dialog above must be modal; a non-modal Show would let the
        ' backdrop close while the dialog was still open.
        Me.Close()
    End Sub
End Class
