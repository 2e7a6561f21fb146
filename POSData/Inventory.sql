CREATE TABLE IF NOT EXISTS Products (
  ProductCode TEXT UNIQUE, DescriptionOne TEXT, DescriptionTwo TEXT, StandardPrice NUMERIC, InventoryQuantity NUMERIC,
  TypeCode INTEGER, TaxCode INTEGER, DepartmentNumber INTEGER, DepartmentName TEXT, StandardSalesQty NUMERIC, SalesUnit TEXT,
  CurrentCost NUMERIC, AverageCost NUMERIC, SKU TEXT, ReorderQtyPoint NUMERIC, PromotionalPrice NUMERIC, PromotionalOnOff INTEGER,
  VendorCode TEXT, Location TEXT, DateLastSale TEXT, LastTransNumber INTEGER, DayQty NUMERIC DEFAULT 0, MonthQty NUMERIC DEFAULT 0, YearQty NUMERIC DEFAULT 0, LifeQty NUMERIC DEFAULT 0,
  DaySales NUMERIC DEFAULT 0, MonthSales NUMERIC DEFAULT 0, YearSales NUMERIC DEFAULT 0, LifeSales NUMERIC DEFAULT 0, CarryAlongItem TEXT,
  QtyABreak NUMERIC, APrice NUMERIC, QtyBBreak NUMERIC, BPrice NUMERIC, QtyCBreak NUMERIC, CPrice NUMERIC, QtyDBreak NUMERIC, DPrice NUMERIC,
  OpenNumber1 NUMERIC, OpenNumber2 NUMERIC, OpenText1 TEXT, OpenText2 TEXT, BarCodeQuantity INTEGER,
  CustomerAPrice NUMERIC, CustomerBPrice NUMERIC, CustomerCPrice NUMERIC, CustomerDPrice NUMERIC,
  SerialNumberItem INTEGER, CommissionCode INTEGER, CashierID TEXT, ListPrice NUMERIC, ListDiscount NUMERIC, DueIn NUMERIC DEFAULT 0,
  ReorderUpTo NUMERIC, OrderQuantity NUMERIC, OrderInQuantityOf NUMERIC, ProductImage TEXT,
  ItemID INTEGER PRIMARY KEY AUTOINCREMENT);
CREATE TABLE IF NOT EXISTS Customers (
  CustomerCode TEXT PRIMARY KEY, LastName TEXT, FirstName TEXT, Company TEXT, Address TEXT, City TEXT, State TEXT,
  PostalCode TEXT, Phone TEXT, Email TEXT, DateLastTrans TEXT, LastTransNumber INTEGER, MonthToDateSales NUMERIC, YearToDateSales NUMERIC,
  LifeSales NUMERIC, YearReturns NUMERIC, LifeReturns NUMERIC, AppreciationVisits INTEGER, AppreciationSales NUMERIC,
  TaxXID TEXT, Notes TEXT, TaxCode INTEGER, AutoTaxCode INTEGER, PriceCode TEXT, HeadingCode TEXT);
CREATE TABLE IF NOT EXISTS Employee (
  CashierID TEXT PRIMARY KEY, LastName TEXT, FirstName TEXT, ReceiptName TEXT, PasswordLevel INTEGER, Password TEXT,
  DaySales NUMERIC, MonthSales NUMERIC, YearSales NUMERIC, LifeSales NUMERIC,
  PayPeriodCommissionProducts NUMERIC, DayCommissionProducts NUMERIC, MonthCommissionProducts NUMERIC, YearCommissionProducts NUMERIC,
  PayPeriodCommissionServices NUMERIC, DayCommissionServices NUMERIC, MonthCommissionServices NUMERIC, YearCommissionServices NUMERIC,
  ProductCommissionPercent NUMERIC, ServicesCommissionPercent NUMERIC);
CREATE TABLE IF NOT EXISTS CustomerAccounts (
  CustomerCode TEXT NOT NULL REFERENCES Customers(CustomerCode) ON DELETE NO ACTION ON UPDATE CASCADE, LastName TEXT,
  FirstName TEXT, TransactionNumber INTEGER, TransactionDate TEXT, ProductCode TEXT, Reference TEXT, Quantity NUMERIC,
  ItemCharge NUMERIC, ItemPayment NUMERIC, Charge NUMERIC, Payment NUMERIC, AccountCode INTEGER, Sync INTEGER DEFAULT 0,
  IdentityKey INTEGER PRIMARY KEY AUTOINCREMENT);
CREATE TABLE IF NOT EXISTS TaxExempt (
  CustomerCode TEXT, LastName TEXT, FirstName TEXT, TaxXID TEXT, ProductCode TEXT, Description TEXT, Quantity NUMERIC,
  Amount NUMERIC, TransactionDate TEXT, TransactionNumber INTEGER, TaxCode INTEGER);
CREATE TABLE IF NOT EXISTS QueryDB (DBTableNumber INTEGER, SelectOrUpdate INTEGER, QueryName TEXT, Query TEXT);
CREATE TABLE IF NOT EXISTS SalesTotals (
  Record INTEGER PRIMARY KEY, CurrentTotals NUMERIC DEFAULT 0, January NUMERIC DEFAULT 0, February NUMERIC DEFAULT 0,
  March NUMERIC DEFAULT 0, April NUMERIC DEFAULT 0, May NUMERIC DEFAULT 0, June NUMERIC DEFAULT 0, July NUMERIC DEFAULT 0,
  August NUMERIC DEFAULT 0, September NUMERIC DEFAULT 0, October NUMERIC DEFAULT 0, November NUMERIC DEFAULT 0,
  December NUMERIC DEFAULT 0);
-- Records 0..360, which the register and 006's conversion update.
INSERT OR IGNORE INTO SalesTotals (Record)
  WITH RECURSIVE n(i) AS (SELECT 0 UNION ALL SELECT i + 1 FROM n WHERE i < 360) SELECT i FROM n;
