CREATE TABLE IF NOT EXISTS Variables (Vsys INTEGER PRIMARY KEY, ByteVar INTEGER NOT NULL DEFAULT 0);
-- Vsys 9, read by 008's getExpirationDate.
INSERT OR IGNORE INTO Variables (Vsys, ByteVar) VALUES (9, 0);
