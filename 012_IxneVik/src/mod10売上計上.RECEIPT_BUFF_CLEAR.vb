' Resets the shared sales-receipt buffers to an empty state before a new transaction is built.
' RECEIPT_BUFF_CLEAR writes default values into the URIAGE_MAIN header record, 50 URIAGE_MEISAI
' detail entries, 100 URIAGE_MAIN_TRI entries, and a few fields of DM_KNJA and M_SSET. None of
' these are declared in this file, so they are state shared with the code that fills in and posts
' the receipt. The header takes its business date and terminal number from SYS_EDATE and
' SYS_POS_NO, so those must be set before this runs. Any exception is passed to ERROR_MESSAGE and
' is not rethrown.
Partial Module mod10売上計上

    ''' <summary>
    ''' Call this before building a new receipt, so that values from the previous sale do not carry
    ''' into the next one. The order of the steps matters only on failure: an exception stops the
    ''' clearing at that point, and every buffer after it keeps its old contents.
    ''' </summary>
    Public Sub RECEIPT_BUFF_CLEAR()
        Try
            ' TENPO is simply set to 0 here. The composed cumulative number described in the
            ' trailing comment is not built in this method.
            URIAGE_MAIN.TENPO = 0                 '累積No  日付＋店コード＋前０＋連番
            URIAGE_MAIN.EDATE = SYS_EDATE                                   '営業日
            ' Both the terminal field and the member-number field take SYS_POS_NO, so a freshly
            ' cleared header carries the terminal number in KAINO until other code overwrites it.
            URIAGE_MAIN.TRMNO = SYS_POS_NO                                  '処理機
            URIAGE_MAIN.KAINO = SYS_POS_NO                                  '会員NO
            URIAGE_MAIN.RESNO = 0                                           '連番
            ' The date and time fields are string-typed and are reset to empty strings, not to a
            ' date value.
            URIAGE_MAIN.SDATE = ""                                          '日付（月日時分秒）
            URIAGE_MAIN.STIME = ""                                          '入店時間
            ' The flags are stored as characters, so code that compares them must use strings such
            ' as "0". After a clear, the header is marked as a production, normal-mode sale.
            URIAGE_MAIN.FLAG1 = "0"                                         '訓練モードフラグ '0'本番、'1'訓練
            URIAGE_MAIN.FLAG2 = "0"                                         '実行モード      '0'通常、'1'デモ
            URIAGE_MAIN.FLAG3 = "0"                                         '予備フラグ
            URIAGE_MAIN.FLAG4 = "0"                                         '売上フラグ      '0'売上、'1'処理、'4'取消、'9'返品
            URIAGE_MAIN.DELNO = 0                                           '削除フラグ
            URIAGE_MAIN.HENNO = ""                                          '返品No
            URIAGE_MAIN.TANTO = 0                                           '担当者
            URIAGE_MAIN.NINZU = 0                                           '人数
            URIAGE_MAIN.KYAKU = 0                                           '客数
            URIAGE_MAIN.SURYO = 0                                           '数量
            URIAGE_MAIN.KCODE = ""                                          '顧客コード
            URIAGE_MAIN.CPNT1 = 0                                           '累積加算ポイント
            URIAGE_MAIN.CPNT2 = 0                                           '累積サービスポイント
            URIAGE_MAIN.CPNT3 = 0                                           '累積値引きポイント
            URIAGE_MAIN.CRITU = 0                                           '顧客掛け率
            URIAGE_MAIN.CRTEN = 0                                           '顧客掛点数
            URIAGE_MAIN.CCNAM = ""                                          '顧客名
            URIAGE_MAIN.CPTAI = 0                                           '顧客郵便番号
            URIAGE_MAIN.KANID = ""   'グロスレシートため、資料No追加'受注番号  'GROSS用３桁も可能。
            ' The tax amounts and taxable bases from here down are set to 0 so that later
            ' additions start from zero. A leftover non-zero value would shift every total on the
            ' next receipt.
            URIAGE_MAIN.RCSKN = 0                                           '売上消費税
            URIAGE_MAIN.RCUTI = 0                                           '売上内消費税
            URIAGE_MAIN.RCTAX = 0                                           '売上非課税
            URIAGE_MAIN.MISYU = 0                                           '売上未収チケット
            URIAGE_MAIN.MISY2 = 0                                           '売上未収チケット
            URIAGE_MAIN.CTAI1 = 0                                           '消費税対象額１
            URIAGE_MAIN.CTAI2 = 0                                           '消費税対象額２
            URIAGE_MAIN.URIA0 = 0                                           '売上額　　　　　　　　（メニュー計上）
            URIAGE_MAIN.URIA1 = 0                                           '売上額（内消費税）
            URIAGE_MAIN.TANNB = 0                                           '単品件数
            URIAGE_MAIN.MIXNB = 0                                           'ミックス件数
            URIAGE_MAIN.SHOTA = 0                                           'ポイントセット件数
            URIAGE_MAIN.SHONB = 0                                           '商品券件数（使用件数）
            URIAGE_MAIN.NEBTX = 0                                           '値引対象消費税額
            URIAGE_MAIN.URIA2 = 0                                           '値引額　　　　　　　　（銘柄計上）
            URIAGE_MAIN.TTAI0A = 0                                          '外税対象額(課税）
            URIAGE_MAIN.TTAI0B = 0                                          '外税対象額(非課税)
            '-----------------------------------------------------------------------------------------
            '外税対象額１(非課税)追加 内税対象額(課税) 外税対象額(非課税)
            URIAGE_MAIN.TTAI0A1 = 0                                         '外税対象額１
            URIAGE_MAIN.TTAI0B1 = 0                                         '内税対象額（課税）
            URIAGE_MAIN.TTAI0A0 = 0                                         '外税対象額（非課税）
            URIAGE_MAIN.TTAI0B0 = 0                                         ''外税対象額（非課税）（全体）-対象額2（非課税）
            '-----------------------------------------------------------------------------------------
            URIAGE_MAIN.TTAI1A = 0                                          '対象額1(課)   '置き換え(売上対象額(課)=対象額1(課)-対象額2(課)でここには置けない)
            URIAGE_MAIN.TTAI1B = 0                                          '対象額2(非課)   '対象額1と2置き換え(売上対象額(非課)=対象額2(非課)-対象額1(非課)でここに置けない)
            URIAGE_MAIN.TAXG0A = 0                                          '外税額(課税）
            URIAGE_MAIN.TAXG0B = 0                                          '外税額(非課税)
            '-----------------------------------------------------------------------------------------
            '外税許久額(課税) 外税額(非課税)
            URIAGE_MAIN.TAXG0A1 = 0                                         '外税額1(非課税)
            URIAGE_MAIN.TAXG0B1 = 0                                         '内税額(課税)
            URIAGE_MAIN.TAXG0A0 = 0                                         '外税額（非課税）
            URIAGE_MAIN.TAXG0B0 = 0                                         '外税累計非課税
            '-----------------------------------------------------------------------------------------
            URIAGE_MAIN.TAXG1A = 0                                          '対象税1(課)   '置き換え(売上対象額(課)=対象額1(課)-対象額2(課)でここには置けない)
            URIAGE_MAIN.TAXG1B = 0                                          '対象税2(非課)   '対象額1と2置き換え(売上対象額(非課)=対象額2(非課)-対象額1(非課)でここに置けない)
            URIAGE_MAIN.URIA3 = 0                                           '売上額　　　　　計上済（オーダ計上）
            ' The total, payment, tendered and change amounts are all zeroed, so tender entry for
            ' the next sale starts blank.
            URIAGE_MAIN.GOUKN = 0                                           '合計金額 '>>２７年１月から使用になった（一旦年末まで正式残）<<
            URIAGE_MAIN.KINTR = 0                                           '金種対象額　（割引）
            URIAGE_MAIN.HASUU = 0                                           '端数
            URIAGE_MAIN.MAEUK = 0                                           '前受金　　　　　（金種計上）
            URIAGE_MAIN.HARAI = 0                                           '支払    '>>２７年１月から使用になった（一旦年末まで正式残）<<
            URIAGE_MAIN.AZUKN = 0                                           '預かり額
            URIAGE_MAIN.TSURI = 0                                           'つ,　　　り
            URIAGE_MAIN.DLSUU = 0                                           '返品数量
            URIAGE_MAIN.DLKIN = 0                                           '返品金額
            URIAGE_MAIN.MANSU = 0                                           '満席数
            URIAGE_MAIN.SSETU = 0                                           '設定数
            URIAGE_MAIN.KANJA = 0                                           '宛名ID
            ' These year-month and classification text fields are reset to empty strings, not to
            ' "0" like the flag fields.
            URIAGE_MAIN.KEIYM = ""                                          '経営年月
            URIAGE_MAIN.SEIYM = ""                                          '正式業務処理原残年月
            URIAGE_MAIN.HENKB = ""                                          '返品区分
            URIAGE_MAIN.TEKYO = ""                                          '摘要


            ' Indices 0 through 49 cover 50 detail slots, and only D1010, D1020 and D1150 are
            ' reset in each one. If URIAGE_MEISAI has an upper bound below 49, the indexer throws
            ' and the Catch ends the clear at that point.
            For ii As Integer = 0 To 49                                     '共通
                URIAGE_MEISAI(ii).D1010 = 0
                URIAGE_MEISAI(ii).D1020 = 0
                URIAGE_MEISAI(ii).D1150 = ""
            Next

            ' The same pattern runs over indices 0 to 99, 100 entries in all. Numeric fields go to
            ' 0 and text fields go to empty strings.
            For ii As Integer = 0 To 99
                URIAGE_MAIN_TRI(ii).CODE = 0
                URIAGE_MAIN_TRI(ii).NAME = ""
                URIAGE_MAIN_TRI(ii).KAKO = 0
                URIAGE_MAIN_TRI(ii).KING = 0
                URIAGE_MAIN_TRI(ii).KUBN = ""
                URIAGE_MAIN_TRI(ii).KAKE = ""
            Next

            ' Only these single fields of DM_KNJA and M_SSET are reset. M_SSET.D0070 is
            ' string-typed and is set to "0".
            DM_KNJA.D0010 = 0
            M_SSET.D0010 = 0
            M_SSET.D0070 = "0"
        Catch ex As Exception
            ' ERROR_MESSAGE receives an empty first argument, the procedure name and the exception
            ' message. The Sub then returns normally, so the caller gets no exception.
            ERROR_MESSAGE("", "RECEIPT_BUFF_CLEAR", ex.Message)
        End Try
    End Sub

End Module
