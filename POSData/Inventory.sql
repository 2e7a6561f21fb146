CREATE TABLE IF NOT EXISTS Products (
  ItemID INTEGER PRIMARY KEY AUTOINCREMENT, ProductCode TEXT UNIQUE, DescriptionOne TEXT, DescriptionTwo TEXT, StandardPrice NUMERIC, InventoryQuantity NUMERIC,
  TypeCode INTEGER, TaxCode INTEGER, DepartmentNumber INTEGER, DepartmentName TEXT, StandardSalesQty NUMERIC, SalesUnit TEXT,
  CurrentCost NUMERIC, AverageCost NUMERIC, SKU TEXT, ReorderQtyPoint NUMERIC, PromotionalPrice NUMERIC, PromotionalOnOff INTEGER,
  VendorCode TEXT, Location TEXT, DateLastSale TEXT, DayQty NUMERIC, MonthQty NUMERIC, YearQty NUMERIC, LifeQty NUMERIC,
  DaySales NUMERIC, MonthSales NUMERIC, YearSales NUMERIC, LifeSales NUMERIC, CarryAlongItem TEXT,
  QtyABreak NUMERIC, APrice NUMERIC, QtyBBreak NUMERIC, BPrice NUMERIC, QtyCBreak NUMERIC, CPrice NUMERIC, QtyDBreak NUMERIC, DPrice NUMERIC,
  OpenNumber1 NUMERIC, OpenNumber2 NUMERIC, OpenText1 TEXT, OpenText2 TEXT, BarCodeQuantity INTEGER,
  CustomerAPrice NUMERIC, CustomerBPrice NUMERIC, CustomerCPrice NUMERIC, CustomerDPrice NUMERIC,
  SerialNumberItem INTEGER, CommissionCode INTEGER, CashierID TEXT, ListPrice NUMERIC, ListDiscount NUMERIC, DueIn NUMERIC,
  ReorderUpTo NUMERIC, OrderQuantity NUMERIC, OrderInQuantityOf NUMERIC, ProductImage TEXT);
CREATE TABLE IF NOT EXISTS Customers (
  CustomerCode TEXT PRIMARY KEY, LastName TEXT, FirstName TEXT, Company TEXT, Address TEXT, City TEXT, State TEXT,
  PostalCode TEXT, Phone TEXT, Email TEXT, DateLastTrans TEXT, MonthToDateSales NUMERIC, YearToDateSales NUMERIC,
  LifeSales NUMERIC, YearReturns NUMERIC, LifeReturns NUMERIC, AppreciationVisits INTEGER, AppreciationSales NUMERIC,
  TaxXID TEXT, Notes TEXT, TaxCode INTEGER, AutoTaxCode INTEGER, PriceCode TEXT, HeadingCode TEXT);
CREATE TABLE IF NOT EXISTS Employee (
  CashierID TEXT PRIMARY KEY, LastName TEXT, FirstName TEXT, ReceiptName TEXT, PasswordLevel INTEGER, Password TEXT,
  PayPeriodCommissionProducts NUMERIC, DayCommissionProducts NUMERIC, MonthCommissionProducts NUMERIC, YearCommissionProducts NUMERIC,
  PayPeriodCommissionServices NUMERIC, DayCommissionServices NUMERIC, MonthCommissionServices NUMERIC, YearCommissionServices NUMERIC,
  ProductCommissionPercent NUMERIC, ServicesCommissionPercent NUMERIC);
