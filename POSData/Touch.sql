-- 004's touch buttons: 26 rows per level 'A'..'Z', read in rowid order; a new store's buttons are blank.
CREATE TABLE IF NOT EXISTS Touch (Level TEXT, ProductCode TEXT DEFAULT '', Text TEXT DEFAULT '', Image TEXT DEFAULT '');
INSERT INTO Touch (Level)
  WITH RECURSIVE n(i) AS (SELECT 0 UNION ALL SELECT i + 1 FROM n WHERE i < 675) SELECT char(65 + i / 26) FROM n
  WHERE NOT EXISTS (SELECT 1 FROM Touch);
