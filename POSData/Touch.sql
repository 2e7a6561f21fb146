-- 004's touch buttons: 26 per level, levels 'A'..'Z', read in Key order (OpenTouch, zMainDBForm); zTranstoTouch
-- fills the nth button of a level.
CREATE TABLE IF NOT EXISTS Touch (Key INTEGER PRIMARY KEY, Level TEXT, ProductCode TEXT DEFAULT '', Text TEXT DEFAULT '',
  Image TEXT DEFAULT '');
INSERT OR IGNORE INTO Touch (Key, Level)
  WITH RECURSIVE n(i) AS (SELECT 0 UNION ALL SELECT i + 1 FROM n WHERE i < 675) SELECT i + 1, char(65 + i / 26) FROM n;
