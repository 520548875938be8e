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
