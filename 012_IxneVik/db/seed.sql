-- Rows 012_IxneVik cannot start without, on the schema of schema.sql.
-- M_SYSF: one row per setting item 1..300 (the items of modA1 SET_システム設定). The program only
-- ever UPDATEs these rows, and M_SYSF_GETALL fills M_SYSF_TB from them; settings the code reads
-- as numbers hold 0, the store/user codes and the receipt paper width a working value.
INSERT INTO M_SYSF (D0010, D0020, D0030, D0040, D0050, D0060, D0070)
  SELECT seq, '', '', '', '', '', '' FROM seq_1_to_300;
UPDATE M_SYSF SET D0040 = '00001', D0050 = '1' WHERE D0010 = 1;
UPDATE M_SYSF SET D0060 = '80' WHERE D0010 = 70;
UPDATE M_SYSF SET D0040 = '0' WHERE D0010 IN (34, 35, 36, 98, 132, 133, 242, 292);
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

-- Slot 77 PARA4: base URL of the StarPay QR payment API (here its stand-in, stubs/StarPayApi).
UPDATE M_SYSF SET D0070 = 'http://127.0.0.1:15392/' WHERE D0010 = 77;

-- Slot 7 PARA3/PARA4: the screen width and height the main menu is laid out for (Load reads PARA3 as a number).
UPDATE M_SYSF SET D0060 = '1366', D0070 = '768' WHERE D0010 = 7;

-- M_BUMN 999: the department the sales screen books a prescription's co-payment to (frm10
-- FUTANKIN_URIKAKE_KEIJYO, BUMON_CHECK(999)); not taxed.
INSERT INTO M_BUMN (D0010, D0030, D0050, D0060, D0070) VALUES (999, '調剤入金', '2', '0000000000000000', 0);

-- Slot 70/71 PARA1: the receipt and report printers, here the CUPS queues of stubs/cups-pdf/setup.sh.
UPDATE M_SYSF SET D0040 = 'RECEIPT' WHERE D0010 = 70;
UPDATE M_SYSF SET D0040 = 'REPORT' WHERE D0010 = 71;
