Partial Class ZMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZMain))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProductsTableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransactionLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProductHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesTotalsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TaxExemptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DepartmentNamesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CardSalesLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PaidOutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TouchClickToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToCashRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UtilitiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.JanuaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FebruaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MarchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AprilToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JuneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JulyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AugustToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeptemberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OctoberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DecemberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportInventoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportCustomersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportProductsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportCustomersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripSeparator()
        Me.WriteDepartmentNamesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SyncEZInventoryFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InclusiveTaxCalculatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefragDatabasesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DMSRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PastClosingReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ProfitReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InventoryValueReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.EmployeeCommissionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccountsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Accounts2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccountMaintenanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefaultStatementHeadingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SystemSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesTaxSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReceiptSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExternalCustomerDisplayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChargeCardSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateRemoteDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateItemLookupDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasswordsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CashRegisterPasswordsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OfficePasswordsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatabasePasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasscrToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PassoffToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.AbourtBriraRoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ProductsInventoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomersToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmployeesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransactionLogToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProductHistoryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesTotalsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TaxExemptToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DepartmentNamesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CardSalesLogToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.UtilitiesToolStripMenuItem, Me.ReportsToolStripMenuItem, Me.AccountsToolStripMenuItem, Me.SetupToolStripMenuItem, Me.PasswordsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(890, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem9, Me.OpenToolStripMenuItem, Me.ToolStripMenuItem12, Me.ExitToCashRegisterToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Image = My.Resources.Resources.Items
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(219, 22)
        Me.ToolStripMenuItem9.Text = "Add New Product(s)"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProductsTableToolStripMenuItem, Me.CustomersToolStripMenuItem, Me.ToolStripMenuItem17, Me.ToolStripMenuItem5, Me.TransactionLogToolStripMenuItem, Me.ProductHistoryToolStripMenuItem, Me.SalesTotalsToolStripMenuItem, Me.TaxExemptToolStripMenuItem, Me.DepartmentNamesToolStripMenuItem, Me.CardSalesLogToolStripMenuItem, Me.PaidOutToolStripMenuItem, Me.TouchClickToolStripMenuItem})
        Me.OpenToolStripMenuItem.Image = My.Resources.Resources.a52
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.OpenToolStripMenuItem.Text = "Open Database Table (Grid)"
        '
        'ProductsTableToolStripMenuItem
        '
        Me.ProductsTableToolStripMenuItem.Name = "ProductsTableToolStripMenuItem"
        Me.ProductsTableToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.ProductsTableToolStripMenuItem.Text = "Products (Inventory)"
        '
        'CustomersToolStripMenuItem
        '
        Me.CustomersToolStripMenuItem.Name = "CustomersToolStripMenuItem"
        Me.CustomersToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.CustomersToolStripMenuItem.Text = "Customers"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(182, 22)
        Me.ToolStripMenuItem17.Text = "Customer Accounts"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(182, 22)
        Me.ToolStripMenuItem5.Text = "Employees"
        '
        'TransactionLogToolStripMenuItem
        '
        Me.TransactionLogToolStripMenuItem.Name = "TransactionLogToolStripMenuItem"
        Me.TransactionLogToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.TransactionLogToolStripMenuItem.Text = "Transaction Log"
        '
        'ProductHistoryToolStripMenuItem
        '
        Me.ProductHistoryToolStripMenuItem.Name = "ProductHistoryToolStripMenuItem"
        Me.ProductHistoryToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.ProductHistoryToolStripMenuItem.Text = "Product History"
        '
        'SalesTotalsToolStripMenuItem
        '
        Me.SalesTotalsToolStripMenuItem.Name = "SalesTotalsToolStripMenuItem"
        Me.SalesTotalsToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.SalesTotalsToolStripMenuItem.Text = "Sales Totals"
        '
        'TaxExemptToolStripMenuItem
        '
        Me.TaxExemptToolStripMenuItem.Name = "TaxExemptToolStripMenuItem"
        Me.TaxExemptToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.TaxExemptToolStripMenuItem.Text = "Tax Exempt"
        '
        'DepartmentNamesToolStripMenuItem
        '
        Me.DepartmentNamesToolStripMenuItem.Name = "DepartmentNamesToolStripMenuItem"
        Me.DepartmentNamesToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.DepartmentNamesToolStripMenuItem.Text = "Department Names"
        '
        'CardSalesLogToolStripMenuItem
        '
        Me.CardSalesLogToolStripMenuItem.Name = "CardSalesLogToolStripMenuItem"
        Me.CardSalesLogToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.CardSalesLogToolStripMenuItem.Text = "Charge Card Data"
        '
        'PaidOutToolStripMenuItem
        '
        Me.PaidOutToolStripMenuItem.Name = "PaidOutToolStripMenuItem"
        Me.PaidOutToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.PaidOutToolStripMenuItem.Text = "Paid Out"
        '
        'TouchClickToolStripMenuItem
        '
        Me.TouchClickToolStripMenuItem.Name = "TouchClickToolStripMenuItem"
        Me.TouchClickToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.TouchClickToolStripMenuItem.Text = "Touch OR Click"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(216, 6)
        '
        'ExitToCashRegisterToolStripMenuItem
        '
        Me.ExitToCashRegisterToolStripMenuItem.Image = My.Resources.Resources.rndPBb16
        Me.ExitToCashRegisterToolStripMenuItem.Name = "ExitToCashRegisterToolStripMenuItem"
        Me.ExitToCashRegisterToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.ExitToCashRegisterToolStripMenuItem.Text = "Exit (To Cash Register)"
        '
        'UtilitiesToolStripMenuItem
        '
        Me.UtilitiesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem13, Me.ToolStripMenuItem22, Me.ToolStripSeparator4, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripSeparator1, Me.ToolStripMenuItem4, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7, Me.ToolStripMenuItem8, Me.ToolStripMenuItem10, Me.ToolStripMenuItem16, Me.ToolStripMenuItem23, Me.ToolStripSeparator3, Me.ImportToolStripMenuItem, Me.ExportDataToolStripMenuItem, Me.ToolStripMenuItem14, Me.WriteDepartmentNamesToolStripMenuItem, Me.SyncEZInventoryFileToolStripMenuItem, Me.InclusiveTaxCalculatorToolStripMenuItem, Me.DefragDatabasesToolStripMenuItem})
        Me.UtilitiesToolStripMenuItem.Name = "UtilitiesToolStripMenuItem"
        Me.UtilitiesToolStripMenuItem.Size = New System.Drawing.Size(58, 20)
        Me.UtilitiesToolStripMenuItem.Text = "&Utilities"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(242, 22)
        Me.ToolStripMenuItem13.Text = "&Quick Inventory Adjustments"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Image = My.Resources.Resources.Dollarb16
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(242, 22)
        Me.ToolStripMenuItem22.Text = "Quick Price/Cost Adjustments"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(239, 6)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JanuaryToolStripMenuItem, Me.FebruaryToolStripMenuItem, Me.MarchToolStripMenuItem, Me.AprilToolStripMenuItem, Me.MayToolStripMenuItem, Me.JuneToolStripMenuItem, Me.JulyToolStripMenuItem, Me.AugustToolStripMenuItem, Me.SeptemberToolStripMenuItem, Me.OctoberToolStripMenuItem, Me.NoveToolStripMenuItem, Me.DecemberToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(242, 22)
        Me.ToolStripMenuItem2.Text = "Close Month"
        '
        'JanuaryToolStripMenuItem
        '
        Me.JanuaryToolStripMenuItem.Name = "JanuaryToolStripMenuItem"
        Me.JanuaryToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.JanuaryToolStripMenuItem.Text = "January"
        '
        'FebruaryToolStripMenuItem
        '
        Me.FebruaryToolStripMenuItem.Name = "FebruaryToolStripMenuItem"
        Me.FebruaryToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.FebruaryToolStripMenuItem.Text = "February"
        '
        'MarchToolStripMenuItem
        '
        Me.MarchToolStripMenuItem.Name = "MarchToolStripMenuItem"
        Me.MarchToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.MarchToolStripMenuItem.Text = "March"
        '
        'AprilToolStripMenuItem
        '
        Me.AprilToolStripMenuItem.Name = "AprilToolStripMenuItem"
        Me.AprilToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.AprilToolStripMenuItem.Text = "April"
        '
        'MayToolStripMenuItem
        '
        Me.MayToolStripMenuItem.Name = "MayToolStripMenuItem"
        Me.MayToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.MayToolStripMenuItem.Text = "May"
        '
        'JuneToolStripMenuItem
        '
        Me.JuneToolStripMenuItem.Name = "JuneToolStripMenuItem"
        Me.JuneToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.JuneToolStripMenuItem.Text = "June"
        '
        'JulyToolStripMenuItem
        '
        Me.JulyToolStripMenuItem.Name = "JulyToolStripMenuItem"
        Me.JulyToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.JulyToolStripMenuItem.Text = "July"
        '
        'AugustToolStripMenuItem
        '
        Me.AugustToolStripMenuItem.Name = "AugustToolStripMenuItem"
        Me.AugustToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.AugustToolStripMenuItem.Text = "August"
        '
        'SeptemberToolStripMenuItem
        '
        Me.SeptemberToolStripMenuItem.Name = "SeptemberToolStripMenuItem"
        Me.SeptemberToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.SeptemberToolStripMenuItem.Text = "September"
        '
        'OctoberToolStripMenuItem
        '
        Me.OctoberToolStripMenuItem.Name = "OctoberToolStripMenuItem"
        Me.OctoberToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.OctoberToolStripMenuItem.Text = "October"
        '
        'NoveToolStripMenuItem
        '
        Me.NoveToolStripMenuItem.Name = "NoveToolStripMenuItem"
        Me.NoveToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.NoveToolStripMenuItem.Text = "November"
        '
        'DecemberToolStripMenuItem
        '
        Me.DecemberToolStripMenuItem.Name = "DecemberToolStripMenuItem"
        Me.DecemberToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.DecemberToolStripMenuItem.Text = "December"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Image = My.Resources.Resources.Calendar
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(242, 22)
        Me.ToolStripMenuItem3.Text = "Close Year"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(239, 6)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(242, 22)
        Me.ToolStripMenuItem4.Text = "Clear Life Sales"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(242, 22)
        Me.ToolStripMenuItem6.Text = "Clear Past Receipts"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(242, 22)
        Me.ToolStripMenuItem7.Text = "Clear Product History"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(242, 22)
        Me.ToolStripMenuItem8.Text = "Clear Transaction Log"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(242, 22)
        Me.ToolStripMenuItem10.Text = "Clear Tax Exempt"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(242, 22)
        Me.ToolStripMenuItem16.Text = "Clear Charge Card Info"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(242, 22)
        Me.ToolStripMenuItem23.Text = "Delete Remote Transaction Files"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(239, 6)
        '
        'ImportToolStripMenuItem
        '
        Me.ImportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ImportInventoryToolStripMenuItem, Me.ImportCustomersToolStripMenuItem})
        Me.ImportToolStripMenuItem.Image = My.Resources.Resources.Importtext
        Me.ImportToolStripMenuItem.Name = "ImportToolStripMenuItem"
        Me.ImportToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.ImportToolStripMenuItem.Text = "Import Data"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(170, 22)
        Me.ToolStripMenuItem1.Text = "Test ASCII File"
        '
        'ImportInventoryToolStripMenuItem
        '
        Me.ImportInventoryToolStripMenuItem.Name = "ImportInventoryToolStripMenuItem"
        Me.ImportInventoryToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.ImportInventoryToolStripMenuItem.Text = "Import Inventory"
        '
        'ImportCustomersToolStripMenuItem
        '
        Me.ImportCustomersToolStripMenuItem.Name = "ImportCustomersToolStripMenuItem"
        Me.ImportCustomersToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.ImportCustomersToolStripMenuItem.Text = "Import Customers"
        '
        'ExportDataToolStripMenuItem
        '
        Me.ExportDataToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportProductsToolStripMenuItem, Me.ExportCustomersToolStripMenuItem})
        Me.ExportDataToolStripMenuItem.Image = My.Resources.Resources.Exporttext
        Me.ExportDataToolStripMenuItem.Name = "ExportDataToolStripMenuItem"
        Me.ExportDataToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.ExportDataToolStripMenuItem.Text = "Export Data"
        '
        'ExportProductsToolStripMenuItem
        '
        Me.ExportProductsToolStripMenuItem.Name = "ExportProductsToolStripMenuItem"
        Me.ExportProductsToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.ExportProductsToolStripMenuItem.Text = "Export Products"
        '
        'ExportCustomersToolStripMenuItem
        '
        Me.ExportCustomersToolStripMenuItem.Name = "ExportCustomersToolStripMenuItem"
        Me.ExportCustomersToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.ExportCustomersToolStripMenuItem.Text = "Export Customers"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(239, 6)
        '
        'WriteDepartmentNamesToolStripMenuItem
        '
        Me.WriteDepartmentNamesToolStripMenuItem.Name = "WriteDepartmentNamesToolStripMenuItem"
        Me.WriteDepartmentNamesToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.WriteDepartmentNamesToolStripMenuItem.Text = "Write Department Names"
        '
        'SyncEZInventoryFileToolStripMenuItem
        '
        Me.SyncEZInventoryFileToolStripMenuItem.Name = "SyncEZInventoryFileToolStripMenuItem"
        Me.SyncEZInventoryFileToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.SyncEZInventoryFileToolStripMenuItem.Text = "Sync EZ Inventory File"
        '
        'InclusiveTaxCalculatorToolStripMenuItem
        '
        Me.InclusiveTaxCalculatorToolStripMenuItem.Name = "InclusiveTaxCalculatorToolStripMenuItem"
        Me.InclusiveTaxCalculatorToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.InclusiveTaxCalculatorToolStripMenuItem.Text = "Inclusive Tax Calculator"
        Me.InclusiveTaxCalculatorToolStripMenuItem.Visible = False
        '
        'DefragDatabasesToolStripMenuItem
        '
        Me.DefragDatabasesToolStripMenuItem.Name = "DefragDatabasesToolStripMenuItem"
        Me.DefragDatabasesToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.DefragDatabasesToolStripMenuItem.Text = "Defrag/Vacuum Databases"
        '
        'ReportsToolStripMenuItem
        '
        Me.ReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DMSRToolStripMenuItem, Me.PastClosingReportsToolStripMenuItem, Me.ToolStripMenuItem11, Me.ProfitReportToolStripMenuItem, Me.ToolStripMenuItem15, Me.InventoryValueReportToolStripMenuItem, Me.ToolStripMenuItem24, Me.ToolStripSeparator7, Me.EmployeeCommissionsToolStripMenuItem})
        Me.ReportsToolStripMenuItem.Name = "ReportsToolStripMenuItem"
        Me.ReportsToolStripMenuItem.Size = New System.Drawing.Size(88, 20)
        Me.ReportsToolStripMenuItem.Text = "Sales &Reports"
        '
        'DMSRToolStripMenuItem
        '
        Me.DMSRToolStripMenuItem.Image = My.Resources.Resources.Onepage
        Me.DMSRToolStripMenuItem.Name = "DMSRToolStripMenuItem"
        Me.DMSRToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.DMSRToolStripMenuItem.Text = "Current Sales Report"
        '
        'PastClosingReportsToolStripMenuItem
        '
        Me.PastClosingReportsToolStripMenuItem.Image = My.Resources.Resources.Twopages
        Me.PastClosingReportsToolStripMenuItem.Name = "PastClosingReportsToolStripMenuItem"
        Me.PastClosingReportsToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.PastClosingReportsToolStripMenuItem.Text = "Past Closing Sales Reports"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(243, 6)
        '
        'ProfitReportToolStripMenuItem
        '
        Me.ProfitReportToolStripMenuItem.Name = "ProfitReportToolStripMenuItem"
        Me.ProfitReportToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.ProfitReportToolStripMenuItem.Text = "Profit Report"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Image = My.Resources.Resources.a74
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(246, 22)
        Me.ToolStripMenuItem15.Text = "   --Individual Department Profit "
        '
        'InventoryValueReportToolStripMenuItem
        '
        Me.InventoryValueReportToolStripMenuItem.Name = "InventoryValueReportToolStripMenuItem"
        Me.InventoryValueReportToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.InventoryValueReportToolStripMenuItem.Text = "Inventory Value Report"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(243, 6)
        '
        'EmployeeCommissionsToolStripMenuItem
        '
        Me.EmployeeCommissionsToolStripMenuItem.Name = "EmployeeCommissionsToolStripMenuItem"
        Me.EmployeeCommissionsToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.EmployeeCommissionsToolStripMenuItem.Text = "Employee Commissions"
        '
        'AccountsToolStripMenuItem
        '
        Me.AccountsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AccountsToolStripMenuItem1, Me.Accounts2ToolStripMenuItem, Me.AccountMaintenanceToolStripMenuItem, Me.DefaultStatementHeadingsToolStripMenuItem})
        Me.AccountsToolStripMenuItem.Name = "AccountsToolStripMenuItem"
        Me.AccountsToolStripMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.AccountsToolStripMenuItem.Text = "Accounts"
        '
        'AccountsToolStripMenuItem1
        '
        Me.AccountsToolStripMenuItem1.Name = "AccountsToolStripMenuItem1"
        Me.AccountsToolStripMenuItem1.Size = New System.Drawing.Size(222, 22)
        Me.AccountsToolStripMenuItem1.Text = "Account Balances"
        '
        'Accounts2ToolStripMenuItem
        '
        Me.Accounts2ToolStripMenuItem.Name = "Accounts2ToolStripMenuItem"
        Me.Accounts2ToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.Accounts2ToolStripMenuItem.Text = "Account Statements"
        '
        'AccountMaintenanceToolStripMenuItem
        '
        Me.AccountMaintenanceToolStripMenuItem.Name = "AccountMaintenanceToolStripMenuItem"
        Me.AccountMaintenanceToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.AccountMaintenanceToolStripMenuItem.Text = "Account Maintenance"
        '
        'DefaultStatementHeadingsToolStripMenuItem
        '
        Me.DefaultStatementHeadingsToolStripMenuItem.Name = "DefaultStatementHeadingsToolStripMenuItem"
        Me.DefaultStatementHeadingsToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.DefaultStatementHeadingsToolStripMenuItem.Text = "Default Statement Headings"
        '
        'SetupToolStripMenuItem
        '
        Me.SetupToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SystemSetupToolStripMenuItem, Me.SalesTaxSetupToolStripMenuItem, Me.ReceiptSToolStripMenuItem, Me.ToolStripMenuItem20, Me.ToolStripMenuItem21, Me.ExternalCustomerDisplayToolStripMenuItem, Me.ToolStripMenuItem18, Me.ToolStripMenuItem19, Me.ChargeCardSetupToolStripMenuItem, Me.CreateRemoteDatabaseToolStripMenuItem, Me.CreateItemLookupDatabaseToolStripMenuItem})
        Me.SetupToolStripMenuItem.Name = "SetupToolStripMenuItem"
        Me.SetupToolStripMenuItem.Size = New System.Drawing.Size(49, 20)
        Me.SetupToolStripMenuItem.Text = "&Setup"
        '
        'SystemSetupToolStripMenuItem
        '
        Me.SystemSetupToolStripMenuItem.Image = My.Resources.Resources.Settings
        Me.SystemSetupToolStripMenuItem.Name = "SystemSetupToolStripMenuItem"
        Me.SystemSetupToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.SystemSetupToolStripMenuItem.Text = "System Options"
        '
        'SalesTaxSetupToolStripMenuItem
        '
        Me.SalesTaxSetupToolStripMenuItem.Name = "SalesTaxSetupToolStripMenuItem"
        Me.SalesTaxSetupToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.SalesTaxSetupToolStripMenuItem.Text = "Sales Tax Setup"
        '
        'ReceiptSToolStripMenuItem
        '
        Me.ReceiptSToolStripMenuItem.Image = My.Resources.Resources.Printer
        Me.ReceiptSToolStripMenuItem.Name = "ReceiptSToolStripMenuItem"
        Me.ReceiptSToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.ReceiptSToolStripMenuItem.Text = "Receipt && Printer Setup"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(260, 22)
        Me.ToolStripMenuItem20.Text = "Second Monitor Customer Display"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Image = My.Resources.Resources.Envelope
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(260, 22)
        Me.ToolStripMenuItem21.Text = "Email Setup"
        '
        'ExternalCustomerDisplayToolStripMenuItem
        '
        Me.ExternalCustomerDisplayToolStripMenuItem.Image = CType(resources.GetObject("ExternalCustomerDisplayToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExternalCustomerDisplayToolStripMenuItem.Name = "ExternalCustomerDisplayToolStripMenuItem"
        Me.ExternalCustomerDisplayToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.ExternalCustomerDisplayToolStripMenuItem.Text = "External Customer Display"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Image = My.Resources.Resources.scale
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(260, 22)
        Me.ToolStripMenuItem18.Text = "Scale Interface"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(260, 22)
        Me.ToolStripMenuItem19.Text = "Random Weight"
        '
        'ChargeCardSetupToolStripMenuItem
        '
        Me.ChargeCardSetupToolStripMenuItem.Image = My.Resources.Resources.VISA
        Me.ChargeCardSetupToolStripMenuItem.Name = "ChargeCardSetupToolStripMenuItem"
        Me.ChargeCardSetupToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.ChargeCardSetupToolStripMenuItem.Text = "Credit Card Processing"
        '
        'CreateRemoteDatabaseToolStripMenuItem
        '
        Me.CreateRemoteDatabaseToolStripMenuItem.Image = My.Resources.Resources.Android_1
        Me.CreateRemoteDatabaseToolStripMenuItem.Name = "CreateRemoteDatabaseToolStripMenuItem"
        Me.CreateRemoteDatabaseToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.CreateRemoteDatabaseToolStripMenuItem.Text = "Create Remote (Scan List) Database"
        '
        'CreateItemLookupDatabaseToolStripMenuItem
        '
        Me.CreateItemLookupDatabaseToolStripMenuItem.Image = My.Resources.Resources.Android_1
        Me.CreateItemLookupDatabaseToolStripMenuItem.Name = "CreateItemLookupDatabaseToolStripMenuItem"
        Me.CreateItemLookupDatabaseToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.CreateItemLookupDatabaseToolStripMenuItem.Text = "Create Item Lookup Database"
        '
        'PasswordsToolStripMenuItem
        '
        Me.PasswordsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CashRegisterPasswordsToolStripMenuItem, Me.OfficePasswordsToolStripMenuItem, Me.DatabasePasswordToolStripMenuItem})
        Me.PasswordsToolStripMenuItem.Name = "PasswordsToolStripMenuItem"
        Me.PasswordsToolStripMenuItem.Size = New System.Drawing.Size(74, 20)
        Me.PasswordsToolStripMenuItem.Text = "&Passwords"
        '
        'CashRegisterPasswordsToolStripMenuItem
        '
        Me.CashRegisterPasswordsToolStripMenuItem.Image = My.Resources.Resources.Locker
        Me.CashRegisterPasswordsToolStripMenuItem.Name = "CashRegisterPasswordsToolStripMenuItem"
        Me.CashRegisterPasswordsToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.CashRegisterPasswordsToolStripMenuItem.Text = "Cash Register Passwords"
        '
        'OfficePasswordsToolStripMenuItem
        '
        Me.OfficePasswordsToolStripMenuItem.Name = "OfficePasswordsToolStripMenuItem"
        Me.OfficePasswordsToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.OfficePasswordsToolStripMenuItem.Text = "Office Passwords"
        '
        'DatabasePasswordToolStripMenuItem
        '
        Me.DatabasePasswordToolStripMenuItem.Name = "DatabasePasswordToolStripMenuItem"
        Me.DatabasePasswordToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.DatabasePasswordToolStripMenuItem.Text = "Database Password"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PasscrToolStripMenuItem, Me.PassoffToolStripMenuItem, Me.AbourtBriraRoToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'PasscrToolStripMenuItem
        '
        Me.PasscrToolStripMenuItem.Image = My.Resources.Resources.Helpbook
        Me.PasscrToolStripMenuItem.Name = "PasscrToolStripMenuItem"
        Me.PasscrToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.PasscrToolStripMenuItem.Text = "BriraRo PDF Manual"
        '
        'PassoffToolStripMenuItem
        '
        Me.PassoffToolStripMenuItem.Name = "PassoffToolStripMenuItem"
        Me.PassoffToolStripMenuItem.Size = New System.Drawing.Size(206, 6)
        '
        'AbourtBriraRoToolStripMenuItem
        '
        Me.AbourtBriraRoToolStripMenuItem.Name = "AbourtBriraRoToolStripMenuItem"
        Me.AbourtBriraRoToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.AbourtBriraRoToolStripMenuItem.Text = "Abourt BriraRo"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton8, Me.ToolStripLabel1, Me.OpenToolStripButton, Me.NewToolStripButton, Me.ToolStripButton2, Me.toolStripSeparator2, Me.ToolStripButton3, Me.ToolStripButton1, Me.ToolStripButton4, Me.ToolStripButton9, Me.ToolStripButton6, Me.ToolStripButton7, Me.ToolStripSeparator5, Me.ToolStripButton5, Me.ToolStripSeparator6, Me.HelpToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(890, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = My.Resources.Resources.rndPBb16
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton8.Text = "ToolStripButton8"
        Me.ToolStripButton8.ToolTipText = "Back To Cash Register"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.AutoSize = False
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(22, 22)
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton.Image = CType(resources.GetObject("OpenToolStripButton.Image"), System.Drawing.Image)
        Me.OpenToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.OpenToolStripButton.Text = "&Open"
        Me.OpenToolStripButton.ToolTipText = "Open Database Table"
        '
        'NewToolStripButton
        '
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton.Image = My.Resources.Resources.Items
        Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewToolStripButton.Text = "&New"
        Me.NewToolStripButton.ToolTipText = "Add New Product"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = My.Resources.Resources.Grid
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "ToolStripButton2"
        Me.ToolStripButton2.ToolTipText = "Products Database Table Grid"
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = My.Resources.Resources.Onepage
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "ToolStripButton3"
        Me.ToolStripButton3.ToolTipText = "Current Sales Report"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.Settings
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.ToolTipText = "System Setup"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = My.Resources.Resources.Printer
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "ToolStripButton4"
        Me.ToolStripButton4.ToolTipText = "Receipt and Printer Setup"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = My.Resources.Resources.Envelope
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton9.Text = "ToolStripButton9"
        Me.ToolStripButton9.ToolTipText = "Email Receipt and Reports Setup"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = My.Resources.Resources.VISA
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton6.Text = "ToolStripButton6"
        Me.ToolStripButton6.ToolTipText = "Charge Card Setup"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = My.Resources.Resources.displayblank2
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton7.Text = "ToolStripButton7"
        Me.ToolStripButton7.ToolTipText = "External Display Setup"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = My.Resources.Resources.Locker
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton5.Text = "ToolStripButton5"
        Me.ToolStripButton5.ToolTipText = "Cash Register Passwords"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolStripButton.Text = "He&lp"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.AllowDrop = True
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProductsInventoryToolStripMenuItem, Me.CustomersToolStripMenuItem1, Me.EmployeesToolStripMenuItem, Me.TransactionLogToolStripMenuItem1, Me.ProductHistoryToolStripMenuItem1, Me.SalesTotalsToolStripMenuItem1, Me.TaxExemptToolStripMenuItem1, Me.DepartmentNamesToolStripMenuItem1, Me.CardSalesLogToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(183, 202)
        '
        'ProductsInventoryToolStripMenuItem
        '
        Me.ProductsInventoryToolStripMenuItem.Name = "ProductsInventoryToolStripMenuItem"
        Me.ProductsInventoryToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.ProductsInventoryToolStripMenuItem.Text = "Products (Inventory)"
        '
        'CustomersToolStripMenuItem1
        '
        Me.CustomersToolStripMenuItem1.Name = "CustomersToolStripMenuItem1"
        Me.CustomersToolStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.CustomersToolStripMenuItem1.Text = "Customers"
        '
        'EmployeesToolStripMenuItem
        '
        Me.EmployeesToolStripMenuItem.Name = "EmployeesToolStripMenuItem"
        Me.EmployeesToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.EmployeesToolStripMenuItem.Text = "Employees"
        '
        'TransactionLogToolStripMenuItem1
        '
        Me.TransactionLogToolStripMenuItem1.Name = "TransactionLogToolStripMenuItem1"
        Me.TransactionLogToolStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.TransactionLogToolStripMenuItem1.Text = "Transaction Log"
        '
        'ProductHistoryToolStripMenuItem1
        '
        Me.ProductHistoryToolStripMenuItem1.Name = "ProductHistoryToolStripMenuItem1"
        Me.ProductHistoryToolStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.ProductHistoryToolStripMenuItem1.Text = "Product History"
        '
        'SalesTotalsToolStripMenuItem1
        '
        Me.SalesTotalsToolStripMenuItem1.Name = "SalesTotalsToolStripMenuItem1"
        Me.SalesTotalsToolStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.SalesTotalsToolStripMenuItem1.Text = "Sales Totals"
        '
        'TaxExemptToolStripMenuItem1
        '
        Me.TaxExemptToolStripMenuItem1.Name = "TaxExemptToolStripMenuItem1"
        Me.TaxExemptToolStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.TaxExemptToolStripMenuItem1.Text = "Tax Exempt"
        '
        'DepartmentNamesToolStripMenuItem1
        '
        Me.DepartmentNamesToolStripMenuItem1.Name = "DepartmentNamesToolStripMenuItem1"
        Me.DepartmentNamesToolStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.DepartmentNamesToolStripMenuItem1.Text = "Department Names"
        '
        'CardSalesLogToolStripMenuItem1
        '
        Me.CardSalesLogToolStripMenuItem1.Name = "CardSalesLogToolStripMenuItem1"
        Me.CardSalesLogToolStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.CardSalesLogToolStripMenuItem1.Text = "Charge Card Data"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(246, 22)
        Me.ToolStripMenuItem24.Text = "Inventory Status Report"
        '
        'ZMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(890, 300)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ZMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BriraRo Plus Office"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
