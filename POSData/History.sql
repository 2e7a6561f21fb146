CREATE TABLE IF NOT EXISTS TransactionLog (
  TransactionNumber INTEGER, TransactionDate TEXT, TransactionTime TEXT, TransactionTotal NUMERIC, SalesTotal NUMERIC,
  ProductSales NUMERIC, ServiceSales NUMERIC, TotalTaxCollected NUMERIC, Tax1Collected NUMERIC, Tax2Collected NUMERIC,
  Tax3Collected NUMERIC, TenderType TEXT, CustomerCode TEXT, CashierID TEXT, SequenceNumber INTEGER, ComputerName TEXT,
  PaidToAccount NUMERIC);
CREATE TABLE IF NOT EXISTS ProductHistory (
  ProductCode TEXT, DescriptionOne TEXT, TransactionNumber INTEGER, Quantity NUMERIC, SalesValue NUMERIC, TransactionDate TEXT,
  TransactionTime TEXT, DepartmentNumber INTEGER, TypeCode INTEGER, CashierID TEXT, CustomerCode TEXT, SequenceNumber INTEGER,
  ComputerName TEXT, SyncFlag INTEGER, SerialNumber TEXT);
CREATE TABLE IF NOT EXISTS CardInfo (
  TransactionNumber INTEGER, TransactionDate TEXT, TransactionTime TEXT, Amount NUMERIC,
  CardData_1 TEXT, CardData_2 TEXT, CardData_3 TEXT, CardData_4 TEXT, CardData_5 TEXT, CardData_6 TEXT, CardData_7 TEXT,
  CardData_8 TEXT, CardData_9 TEXT, CardData_10 TEXT, CardData_11 TEXT, CardData_12 TEXT, CardData_13 TEXT, CardData_14 TEXT,
  CardData_15 TEXT, CardData_16 TEXT, CardData_17 TEXT, CardData_18 TEXT, CardData_19 TEXT, CardData_20 TEXT);
CREATE TABLE IF NOT EXISTS PaidOut (
  TransactionDate TEXT, TransactionTime TEXT, Amount NUMERIC, Explanation TEXT, Sync INTEGER DEFAULT 0, CashierID TEXT,
  IdentityKey INTEGER PRIMARY KEY AUTOINCREMENT);
