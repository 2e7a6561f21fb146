Partial Class ZMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UtilitiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasswordsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ImportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportInventoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportCustomersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CashRegisterPasswordsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OfficePasswordsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasscrToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DMSRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents JanuaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FebruaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AprilToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JuneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JulyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AugustToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeptemberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OctoberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DecemberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportProductsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportCustomersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SystemSetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesTaxSetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReceiptSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExternalCustomerDisplayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChargeCardSetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PastClosingReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProductsTableToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransactionLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProductHistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesTotalsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
