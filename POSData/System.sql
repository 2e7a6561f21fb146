CREATE TABLE IF NOT EXISTS Variables (Vsys INTEGER PRIMARY KEY, ByteVar INTEGER NOT NULL DEFAULT 0, IntegerVar INTEGER DEFAULT 0,
  StringVar TEXT DEFAULT '');
-- 004's expiry: Vsys 1 date, 2 date of issue, 3 code, 21 PLUS21 used (empty until the trial starts).
-- Vsys 9, read by 008's getExpirationDate.
INSERT OR IGNORE INTO Variables (Vsys, ByteVar) VALUES (9, 0);
