CREATE TABLE IF NOT EXISTS Variables (
  Identifier INTEGER PRIMARY KEY, Vsys INTEGER, ByteVar INTEGER DEFAULT 0, IntegerVar INTEGER DEFAULT 0, DecimalVar NUMERIC DEFAULT 0,
  StringVar TEXT DEFAULT '');
-- 004's receipt printing on in a new store: sys(17) a printer, sys(126) customer copy, sys(127) receipts.
INSERT OR IGNORE INTO Variables (Identifier, Vsys, ByteVar) VALUES (17, 17, 1), (126, 126, 1), (127, 127, 1);
-- Rows 1..1000 (Vsys = Identifier), which 006's conversion updates.
INSERT OR IGNORE INTO Variables (Identifier, Vsys)
  WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i + 1 FROM n WHERE i < 1000) SELECT i, i FROM n;
-- Printer names in StringVar: 10097 receipt printer, 10098 report printer (read by 008).
INSERT OR IGNORE INTO Variables (Identifier, Vsys) VALUES (10097, 10097), (10098, 10098);
-- Department names in StringVar: Vsys 12001..12099 for departments 1..99 (read by 007), each with its number in
-- IntegerVar (shown by 004's Department Names grid); 141 holds 007's open count.
INSERT OR IGNORE INTO Variables (Identifier, Vsys, IntegerVar)
  WITH RECURSIVE n(i) AS (SELECT 12001 UNION ALL SELECT i + 1 FROM n WHERE i < 12099) SELECT i, i, i - 12000 FROM n;
-- 004's drawer totals per computer, by tender 0..12.
CREATE TABLE IF NOT EXISTS DrawersNet (PCName TEXT PRIMARY KEY, Tender0 NUMERIC DEFAULT 0, Tender1 NUMERIC DEFAULT 0,
  Tender2 NUMERIC DEFAULT 0, Tender3 NUMERIC DEFAULT 0, Tender4 NUMERIC DEFAULT 0, Tender5 NUMERIC DEFAULT 0, Tender6 NUMERIC DEFAULT 0,
  Tender7 NUMERIC DEFAULT 0, Tender8 NUMERIC DEFAULT 0, Tender9 NUMERIC DEFAULT 0, Tender10 NUMERIC DEFAULT 0, Tender11 NUMERIC DEFAULT 0,
  Tender12 NUMERIC DEFAULT 0);
