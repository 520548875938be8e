-- Rows 012_IxneVik cannot start without, on the schema of schema.sql.
-- M_SYSF: one row per setting item 1..300 (the items of modA1 SET_システム設定). The program only
-- ever UPDATEs these rows, and M_SYSF_GETALL fills M_SYSF_TB from them; settings the code reads
-- as numbers hold 0, the store/user codes and the receipt paper width a working value.
INSERT INTO M_SYSF (D0010, D0020, D0030, D0040, D0050, D0060, D0070)
  SELECT seq, '', '', '', '', '', '' FROM seq_1_to_300;
UPDATE M_SYSF SET D0040 = '00001', D0050 = '1' WHERE D0010 = 1;
UPDATE M_SYSF SET D0060 = '80' WHERE D0010 = 70;
UPDATE M_SYSF SET D0040 = '0' WHERE D0010 IN (34, 35, 36, 98, 132, 133, 242, 292);
UPDATE M_SYSF SET D0040 = '2400' WHERE D0010 = 35;  -- 営業終了時間 hhmm (開始 0): the time band report spans the whole day
UPDATE M_SYSF SET D0050 = '0' WHERE D0010 IN (221, 242, 284, 285);
UPDATE M_SYSF SET D0060 = '0' WHERE D0010 IN (80, 231);
UPDATE M_SYSF SET D0070 = '0' WHERE D0010 IN (4, 80, 231);

-- One operator.
INSERT INTO M_TANT (D0010, D0020, D0025, D0030, D0040, D0050, D0060, D0070, D0080, D0090)
  VALUES (1, '担当１', 'ﾀﾝﾄｳ1', '1', '', '', '', '', '1', '');

-- D_TURI: one row per denomination (D0010, 10,000 down to 1 yen). D_TURI_GET reads them newest
-- D0010 first into D_TURI_TB(0..9); the base counts (D0020, register 2: D0040) are only UPDATEd.
INSERT INTO D_TURI (D0010, D0020, D0030, D0040, D0050)
  VALUES (10000, 0, 0, 0, 0), (5000, 0, 0, 0, 0), (2000, 0, 0, 0, 0), (1000, 0, 0, 0, 0), (500, 0, 0, 0, 0),
         (100, 0, 0, 0, 0), (50, 0, 0, 0, 0), (10, 0, 0, 0, 0), (5, 0, 0, 0, 0), (1, 0, 0, 0, 0);

-- D_CTRL: the number counters GET_RECEIPT_NO reads and only UPDATEs (D0020 key, D0040 the last number
-- given): receipts of registers 1 and 2-5 (keys 1, 3-6), 領収書 2, 見積書 10, 移動伝票 30, card terminals 40.
INSERT INTO D_CTRL (D0020, D0030, D0040, D0050)
  VALUES (1, '', 0, ''), (2, '', 0, ''), (3, '', 0, ''), (4, '', 0, ''), (5, '', 0, ''), (6, '', 0, ''),
         (10, '', 0, ''), (30, '', 0, ''), (40, '', 0, '');

-- Slot 77 PARA4: base URL of the StarPay QR payment API (here its stand-in, stubs/StarPayApi).
UPDATE M_SYSF SET D0070 = 'http://127.0.0.1:15392/' WHERE D0010 = 77;

-- Slot 7 PARA3/PARA4: the screen width and height the main menu is laid out for (Load reads PARA3 as a number).
UPDATE M_SYSF SET D0060 = '1366', D0070 = '768' WHERE D0010 = 7;

-- M_BUMN 999: the department the sales screen books a prescription's co-payment to (frm10
-- FUTANKIN_URIKAKE_KEIJYO, BUMON_CHECK(999)); 1: the dispensing sale a received prescription's co-payment
-- is booked to (mod10 MISYU_URIAGE_KEIJYO, frm10 BUMON_CHECK(1)). Both not taxed.
INSERT INTO M_BUMN (D0010, D0030, D0050, D0060, D0070) VALUES (999, '調剤入金', '2', '0000000000000000', 0), (1, '調剤負担金', '2', '0000000000000000', 0);

-- M_BUMN 5-8: the standard OTC departments of group (D0020) 2, the layout frm74 商品 recognises; the
-- item screen and the OTC reports list only group 2, 売上仕入月報 only departments of a group.
-- Tax added (D0050 '0') at 10%, food at the reduced 8%.
INSERT INTO M_BUMN (D0010, D0020, D0030, D0050, D0060, D0070)
  VALUES (5, 2, '医薬品', '0', '0000000000000000', 10), (6, 2, '医療機器', '0', '0000000000000000', 10),
         (7, 2, '雑貨・化粧品', '0', '0000000000000000', 10), (8, 2, '菓子・食料品', '0', '0000000000000000', 8);

-- Slot 70/71 PARA1 (71 PARA3 the slip printer): the receipt and report printers, here the CUPS queues of stubs/cups-pdf/setup.sh.
UPDATE M_SYSF SET D0040 = 'RECEIPT' WHERE D0010 = 70;
UPDATE M_SYSF SET D0040 = 'REPORT', D0060 = 'REPORT' WHERE D0010 = 71;
-- Slot 74 PARA1: the receipt printer's type, thermal (0) as the basic settings store it for its 80 mm paper; its drawer
-- kick (mod30 CASH_DRAWER_OPEN) goes to the printer of slot 70.
UPDATE M_SYSF SET D0040 = '0' WHERE D0010 = 74;

-- M_TORI: the payment methods the sales and receivables screens post to D_UTRI.D0040, named as the
-- code names them (mod72MPOSDAT D_URIF_GETALL, frm68); 99 is frm27's write-off of a co-payment.
-- 20 口座引落 and 50 ｵﾝﾗｲﾝ決済 are added by DATABASE_UPDATE. D0030 short name (MidB 6 of D0020, as
-- DATABASE_UPDATE fills it); D0040 "0" amount entry; D0050 "1" no more than the balance (cash gives
-- change); D0060 "1" cash into the drawer; D0080 "1" 売掛管理連動, "2" cashless (as DATABASE_UPDATE sets).
INSERT INTO M_TORI (D0010, D0020, D0030, D0035, D0040, D0050, D0060, D0070, D0080, D0090, D0100)
  VALUES (1, '現金', '現金', 0, '0', '0', '1', '0', '0', 0, '000'),
         (2, 'クレジット', 'クレジ', 0, '0', '1', '0', '1', '2', 0, '000'),
         (3, '売掛', '売掛', 0, '0', '1', '0', '1', '1', 0, '000'),
         (4, '銀行振込', '銀行振', 0, '0', '1', '0', '1', '0', 0, '000'),
         (5, '商品券', '商品券', 0, '0', '1', '0', '1', '0', 0, '000'),
         (6, '電子マネー', '電子マ', 0, '0', '1', '0', '1', '2', 0, '000'),
         (7, 'ＱＲコード', 'ＱＲコ', 0, '0', '1', '0', '1', '2', 0, '000'),
         (8, 'ポイント', 'ポイン', 0, '0', '1', '0', '1', '0', 0, '000'),
         (9, '未収金', '未収金', 0, '0', '1', '0', '1', '0', 0, '000'),
         (99, '負担金取消', '負担金', 0, '0', '1', '0', '1', '0', 0, '000');

-- Settings read at start, by the sales screen, the closing and 基本設定 (frm70MNT_KIHON), with the
-- values of a new shop: slot 6 PARA1 業態 薬局 (report names, 基本設定's receipt-computer list), slot 33
-- PARA1 売上日付変更時刻 0000 (hhmm), slot 286 PARA1 receipt computer 接続しない, slot 223 PARA2/3 the
-- dates of the second bonus-point period (no multiplier), slot 1 PARA3 the day of registration, slot 22
-- PARA1 消費税端数 0 (truncate), slot 282 PARA3 運用開始日 (yyyyMMdd), slot 73 PARA1 調剤入金伝票 0, slot 2
-- PARA2 住所１ (the journal reader masks the lines that begin with it, so it cannot be empty), slot 68
-- 自動釣銭機 / セルフ運用 / サブモニタ 0 (none).
UPDATE M_SYSF SET D0040 = '薬局' WHERE D0010 = 6;
UPDATE M_SYSF SET D0040 = '0000' WHERE D0010 = 33;
UPDATE M_SYSF SET D0040 = '接続しない' WHERE D0010 = 286;
UPDATE M_SYSF SET D0050 = '2000/01/01', D0060 = '2000/01/01' WHERE D0010 = 223;
UPDATE M_SYSF SET D0060 = DATE_FORMAT(CURDATE(), '%Y/%m/%d') WHERE D0010 = 1;
UPDATE M_SYSF SET D0040 = '0' WHERE D0010 = 22;
UPDATE M_SYSF SET D0060 = DATE_FORMAT(CURDATE(), '%Y%m%d') WHERE D0010 = 282;
UPDATE M_SYSF SET D0040 = '0' WHERE D0010 = 73;
UPDATE M_SYSF SET D0050 = '住所未設定' WHERE D0010 = 2;
UPDATE M_SYSF SET D0040 = '0', D0050 = '0', D0060 = '0' WHERE D0010 = 68;
-- The closing's report flags (PARA1 "1" prints): 140 店舗 and 142 部門 on the receipt printer; 143 単品,
-- 144 時間帯, 145 割引／値引, 146 ポイント, 147 ジャーナル, 148 A4 日計表 and 149 会計明細 off.
UPDATE M_SYSF SET D0040 = '1' WHERE D0010 IN (140, 142);
UPDATE M_SYSF SET D0040 = '0' WHERE D0010 IN (143, 144, 145, 146, 147, 148, 149);
