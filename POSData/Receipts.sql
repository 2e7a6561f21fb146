CREATE TABLE IF NOT EXISTS ReceiptCopys (TransNumber INTEGER, ReceiptInfo TEXT, TransDate TEXT, Sequence INTEGER, PRIMARY KEY (TransNumber, Sequence));
CREATE TABLE IF NOT EXISTS SavedTransInfo (
  TransNumber INTEGER PRIMARY KEY, TransDate TEXT, PastTfileExtension INTEGER, PastTransLocation INTEGER, PastPCName TEXT,
  SyncFlag1 INTEGER DEFAULT 0, SyncFlag2 INTEGER DEFAULT 0, CustomerCode TEXT);
