Partial Class MainCR
    Inherits System.Windows.Forms.Form

    Friend WithEvents LockRegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IdentifyCashierToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SwitchCashiersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManagerOverRideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ShowCurrentCashierToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents OpenCashDrawerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DrawerTotalsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProductInformationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdatevarsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DeleteCurrentRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteAbortCurrentTransactionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TransactionNumberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutBriraRoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalesReturnTransactionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreditCardsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FreeCardProcessingSoftwareToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VirtualTerminalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TrainingModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AlternateCompanyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecurityToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreferencesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecurityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreferencesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectPrinterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem26 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintLastReceiptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem27 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPastReceiptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem32 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem33 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.BackupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteCurrentRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteAbortCurrentTransactionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalesReturnTransactionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem28 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem29 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem30 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem35 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem31 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem36 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.OpenCashDrawerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DrawerTotalsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProductInformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.TrainingModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.AlternateCompanyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransactionNumberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LockRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IdentifyCashierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SwitchCashiersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManagerOverRideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowCurrentCashierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomerDisplayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem34 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.InputBoxAndHighlightBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransactionTextColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CombinedQToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ResetDefaultColorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdatevarsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.CreditCardsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutBriraRoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FreeCardProcessingSoftwareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.VirtualTerminalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1: the menus in use, then the older set, kept hidden
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem1, Me.EditToolStripMenuItem1, Me.ActionToolStripMenuItem, Me.ViewToolStripMenuItem, Me.SecurityToolStripMenuItem1, Me.PreferencesToolStripMenuItem1, Me.HelpToolStripMenuItem1, Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.ActionsToolStripMenuItem, Me.SecurityToolStripMenuItem, Me.PreferencesToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.FileToolStripMenuItem1.Text = "&File"
        Me.EditToolStripMenuItem1.Text = "&Edit"
        Me.ActionToolStripMenuItem.Text = "&Action"
        Me.ViewToolStripMenuItem.Text = "&View"
        Me.SecurityToolStripMenuItem1.Text = "&Security"
        Me.PreferencesToolStripMenuItem1.Text = "&Preferences"
        Me.HelpToolStripMenuItem1.Text = "&Help"
        Me.FileToolStripMenuItem.Text = "File"
        Me.FileToolStripMenuItem.Visible = False
        Me.EditToolStripMenuItem.Text = "Edit"
        Me.EditToolStripMenuItem.Visible = False
        Me.ToolsToolStripMenuItem.Text = "Tools"
        Me.ToolsToolStripMenuItem.Visible = False
        Me.OptionsToolStripMenuItem.Text = "Options"
        Me.OptionsToolStripMenuItem.Visible = False
        Me.ActionsToolStripMenuItem.Text = "Actions"
        Me.ActionsToolStripMenuItem.Visible = False
        Me.SecurityToolStripMenuItem.Text = "Security"
        Me.SecurityToolStripMenuItem.Visible = False
        Me.PreferencesToolStripMenuItem.Text = "Preferences"
        Me.PreferencesToolStripMenuItem.Visible = False
        Me.HelpToolStripMenuItem.Text = "Help"
        Me.HelpToolStripMenuItem.Visible = False
        Me.FileToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectPrinterToolStripMenuItem, Me.ToolStripMenuItem26, Me.ToolStripSeparator1, Me.PrintLastReceiptToolStripMenuItem, Me.ToolStripMenuItem27, Me.PrintPastReceiptToolStripMenuItem, Me.ToolStripMenuItem2, Me.ToolStripMenuItem1, Me.ToolStripSeparator2, Me.ToolStripMenuItem32, Me.ToolStripMenuItem33, Me.ToolStripSeparator9, Me.BackupToolStripMenuItem, Me.CloseRegisterToolStripMenuItem, Me.ToolStripSeparator10, Me.ExitToolStripMenuItem1})
        Me.SelectPrinterToolStripMenuItem.Text = "Select Receipt Printer"
        Me.ToolStripMenuItem26.Text = "Select Report Printer"
        Me.PrintLastReceiptToolStripMenuItem.Text = "Print Last Receipt"
        Me.ToolStripMenuItem27.Text = "Reprint Last Receipt (Original)"
        Me.PrintPastReceiptToolStripMenuItem.Text = "Print Past Receipt"
        Me.ToolStripMenuItem2.Text = "Print Past Gift Receipt"
        Me.ToolStripMenuItem1.Text = "Card Processing"
        Me.ToolStripMenuItem32.Text = "Print Quote"
        Me.ToolStripMenuItem33.Text = "Print Pick List"
        Me.BackupToolStripMenuItem.Text = "Backup"
        Me.CloseRegisterToolStripMenuItem.Text = "Close Register"
        Me.ExitToolStripMenuItem1.Text = "E&xit"
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintToolStripMenuItem})
        Me.PrintToolStripMenuItem.Text = "Print Signature Files"
        Me.EditToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteCurrentRowToolStripMenuItem, Me.DeleteAbortCurrentTransactionToolStripMenuItem, Me.ToolStripMenuItem14, Me.SalesReturnTransactionToolStripMenuItem})
        Me.DeleteCurrentRowToolStripMenuItem.Text = "Delete Current Row"
        Me.DeleteAbortCurrentTransactionToolStripMenuItem.Text = "Delete/Abort Current Transaction"
        Me.SalesReturnTransactionToolStripMenuItem.Text = "Sales Return Transaction"
        Me.ActionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem21, Me.ToolStripMenuItem28, Me.ToolStripMenuItem29, Me.ToolStripSeparator11, Me.ToolStripMenuItem30, Me.ToolStripMenuItem35, Me.ToolStripSeparator12, Me.ToolStripMenuItem31, Me.ToolStripMenuItem36, Me.ToolStripSeparator13, Me.OpenCashDrawerToolStripMenuItem, Me.ToolStripMenuItem19, Me.DrawerTotalsToolStripMenuItem, Me.ProductInformationToolStripMenuItem, Me.ToolStripSeparator14, Me.ToolStripMenuItem22, Me.ToolStripSeparator7, Me.TrainingModeToolStripMenuItem, Me.ToolStripSeparator8, Me.AlternateCompanyToolStripMenuItem})
        Me.ToolStripMenuItem21.Text = "Save (Hold) Transaction"
        Me.ToolStripMenuItem28.Text = "Save Common Transaction..."
        Me.ToolStripMenuItem29.Text = "Open Common Transaction..."
        Me.ToolStripMenuItem30.Text = "Import Remote Scan (.rmt)"
        Me.ToolStripMenuItem35.Text = "Import Remote Scan with Prices (.rpr)"
        Me.ToolStripMenuItem31.Text = "Start BlueTooth"
        Me.ToolStripMenuItem36.Text = "BlueTooth Printing"
        Me.OpenCashDrawerToolStripMenuItem.Text = "Open Cash Drawer"
        Me.ToolStripMenuItem19.Text = "Paid Out"
        Me.DrawerTotalsToolStripMenuItem.Text = "Drawer Totals"
        Me.ProductInformationToolStripMenuItem.Text = "Product Information"
        Me.ToolStripMenuItem22.Text = "Standby Mode"
        Me.TrainingModeToolStripMenuItem.Text = "Training Mode"
        Me.AlternateCompanyToolStripMenuItem.Text = "Go To Store #2"
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TransactionNumberToolStripMenuItem})
        Me.TransactionNumberToolStripMenuItem.Text = "Transaction Number"
        Me.SecurityToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LockRegisterToolStripMenuItem, Me.IdentifyCashierToolStripMenuItem, Me.SwitchCashiersToolStripMenuItem, Me.ManagerOverRideToolStripMenuItem, Me.ToolStripMenuItem8, Me.ShowCurrentCashierToolStripMenuItem})
        Me.LockRegisterToolStripMenuItem.Text = "Lock Register"
        Me.IdentifyCashierToolStripMenuItem.Text = "Identify Cashier"
        Me.SwitchCashiersToolStripMenuItem.Text = "Switch Cashiers"
        Me.ManagerOverRideToolStripMenuItem.Text = "Manager Over-Ride"
        Me.ShowCurrentCashierToolStripMenuItem.Text = "Show Current Cashier"
        Me.PreferencesToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CustomerDisplayToolStripMenuItem, Me.ToolStripMenuItem34, Me.ToolStripMenuItem4, Me.InputBoxAndHighlightBarToolStripMenuItem, Me.TransactionTextColorToolStripMenuItem, Me.CombinedQToolStripMenuItem, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7, Me.ToolStripMenuItem5, Me.ResetDefaultColorsToolStripMenuItem})
        Me.CustomerDisplayToolStripMenuItem.Text = "Customer Display..."
        Me.ToolStripMenuItem34.Text = "Touch Screen..."
        Me.InputBoxAndHighlightBarToolStripMenuItem.Text = "Input Box and Highlight Bar Color"
        Me.TransactionTextColorToolStripMenuItem.Text = "Transaction Text Color"
        Me.CombinedQToolStripMenuItem.Text = "Combined Quantity Color"
        Me.ToolStripMenuItem6.Text = "Column Header Text Color"
        Me.ToolStripMenuItem7.Text = "Column Header Back Color"
        Me.ResetDefaultColorsToolStripMenuItem.Text = "Reset Default Colors"
        Me.HelpToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UpdatevarsToolStripMenuItem, Me.ToolStripMenuItem9, Me.ToolStripMenuItem20, Me.ToolStripMenuItem13, Me.ToolStripMenuItem23, Me.ToolStripMenuItem24, Me.ToolStripMenuItem25, Me.ToolStripSeparator3, Me.CreditCardsToolStripMenuItem, Me.ToolStripSeparator4, Me.AboutBriraRoToolStripMenuItem})
        Me.UpdatevarsToolStripMenuItem.Text = "Help / Manual"
        Me.ToolStripMenuItem20.Text = "Check for Upgrades"
        Me.ToolStripMenuItem23.Text = "Extend Expiration Date Web Site"
        Me.ToolStripMenuItem24.Text = "Enter Expiration Code"
        Me.ToolStripMenuItem25.Text = "Expiration Date"
        Me.CreditCardsToolStripMenuItem.Text = "Credit Cards"
        Me.AboutBriraRoToolStripMenuItem.Text = "About BriraRo"
        Me.CreditCardsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FreeCardProcessingSoftwareToolStripMenuItem, Me.ToolStripSeparator6, Me.VirtualTerminalToolStripMenuItem})
        Me.FreeCardProcessingSoftwareToolStripMenuItem.Text = "Free Card Processing Software"
        Me.VirtualTerminalToolStripMenuItem.Text = "Virtual Terminal"
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.ExitToolStripMenuItem.Text = "Exit"
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.ToolStripMenuItem10, Me.ToolStripMenuItem11, Me.ToolStripMenuItem12, Me.ToolStripMenuItem15, Me.ToolStripMenuItem16, Me.ToolStripSeparator5, Me.ToolStripMenuItem17, Me.ToolStripMenuItem18})
        Me.ToolStripMenuItem3.Visible = False
        Me.ToolStripMenuItem10.Visible = False
        Me.ToolStripMenuItem11.Visible = False
        Me.ToolStripMenuItem12.Visible = False
        Me.ToolStripMenuItem15.Visible = False
        Me.ToolStripMenuItem16.Visible = False
        Me.ToolStripMenuItem17.Visible = False
        Me.ToolStripMenuItem18.Visible = False
        Me.DeleteCurrentRowToolStripMenuItem.ShortcutKeyDisplayString = "Ctrl+F5"
        Me.DeleteAbortCurrentTransactionToolStripMenuItem.ShortcutKeyDisplayString = "Shift+F5"
        Me.ToolStripMenuItem36.CheckOnClick = True
        '
        'ToolStrip1: the function keys TextBox1_KeyDown also takes
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton13, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripButton12, Me.ToolStripButton14, Me.ToolStripButton2, Me.ToolStripLabel1, Me.ToolStripButton1, Me.ToolStripLabel2, Me.ToolStripLabel3})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton13.Text = "F3 Customer"
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton3.Text = "F4 Options"
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton4.Text = "F5 Delete"
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton5.Text = "F6 Recall"
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton6.Text = "F7 Item"
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton12.Text = "F8 Tender"
        Me.ToolStripButton14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton14.Text = "F9 Lookup"
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton2.Text = "F11 Scale"
        Me.ToolStripLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel1.Text = "F12"
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.Visible = False
        '
        'TextBox1: the entry box, between the toolbar and the grid
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold)
        Me.TextBox1.Location = New System.Drawing.Point(12, 56)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(500, 29)
        Me.TextBox1.TabIndex = 0
        '
        'Panel1 and DataGridView1: one row per line of the sale
        '
        Me.Panel1.Controls.Add(Me.DataGridView1)
        Me.Panel1.Location = New System.Drawing.Point(12, 92)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1000, 400)
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6})
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.TabStop = False
        Me.DataGridViewTextBoxColumn1.HeaderText = "#"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Product Code"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Quantity"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Price"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Extended"
        Me.DataGridViewTextBoxColumn1.Width = 50
        Me.DataGridViewTextBoxColumn2.Width = 180
        Me.DataGridViewTextBoxColumn3.Width = 380
        Me.DataGridViewTextBoxColumn4.Width = 120
        Me.DataGridViewTextBoxColumn5.Width = 120
        Me.DataGridViewTextBoxColumn6.Width = 130
        For Each col As System.Windows.Forms.DataGridViewColumn In Me.DataGridView1.Columns
            col.ReadOnly = True
            col.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
            If col.Index >= 3 Then col.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Next
        '
        'Label5-8: totals and item count under the grid (placed by AdjustToScreenSize)
        '
        Me.Label5.Text = "SubTotal:"
        Me.Label6.Text = "Tax:"
        Me.Label7.Text = "Total:"
        Me.Label8.Text = "Item Count:"
        Me.Label8.Visible = False
        For Each lbl As System.Windows.Forms.Label In New System.Windows.Forms.Label() {Me.Label5, Me.Label6, Me.Label7, Me.Label8}
            lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold)
            lbl.Size = New System.Drawing.Size(300, 27)
            lbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Next
        Me.Label5.Location = New System.Drawing.Point(712, 495)
        Me.Label6.Location = New System.Drawing.Point(712, 522)
        Me.Label7.Location = New System.Drawing.Point(712, 549)
        Me.Label8.Location = New System.Drawing.Point(400, 495)
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1-4, Label11: small labels beside the entry box
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(530, 62)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(700, 62)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(760, 62)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(820, 62)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(880, 62)
        '
        'Label9, Label10, Label12: banner, big total/change and message over Panel4 (placed by AdjustToScreenSize)
        '
        Me.Label9.Font = New System.Drawing.Font("Courier New", 36.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.Font = New System.Drawing.Font("Courier New", 36.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.Font = New System.Drawing.Font("Courier New", 26.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button1-6: status chips under the grid, shown by the code when they apply
        '
        Me.Button6.Text = "Sales Return"
        Me.Button6.BackColor = System.Drawing.Color.Red
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button5.BackColor = System.Drawing.Color.LightGreen
        For Each btn As System.Windows.Forms.Button In New System.Windows.Forms.Button() {Me.Button1, Me.Button2, Me.Button3, Me.Button4, Me.Button5, Me.Button6}
            btn.Size = New System.Drawing.Size(190, 30)
            btn.Location = New System.Drawing.Point(17, 497)
            btn.TabStop = False
            btn.Visible = False
        Next
        '
        'Button7-10: +1, -1 and the touch levels (medium touch layout)
        '
        Me.Button7.Text = "+1"
        Me.Button8.Text = "-1"
        Me.Button9.Text = "A"
        Me.Button10.Text = "A"
        For Each btn As System.Windows.Forms.Button In New System.Windows.Forms.Button() {Me.Button7, Me.Button8, Me.Button9, Me.Button10}
            btn.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold)
            btn.Size = New System.Drawing.Size(65, 40)
            btn.TabStop = False
            btn.Visible = False
        Next
        '
        'Panel3-5: message area, its frame and the host of the touch buttons
        '
        Me.Panel3.Location = New System.Drawing.Point(32, 580)
        Me.Panel3.Size = New System.Drawing.Size(960, 180)
        Me.Panel3.Visible = False
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Location = New System.Drawing.Point(28, 576)
        Me.Panel4.Size = New System.Drawing.Size(952, 172)
        Me.Panel4.Visible = False
        Me.Panel5.Location = New System.Drawing.Point(24, 572)
        Me.Panel5.Size = New System.Drawing.Size(952, 172)
        Me.Panel5.Visible = False
        '
        'Timers: banner scroll, manager over-ride countdown (one a second), BlueTooth print poll
        '
        Me.Timer1.Interval = 200
        Me.Timer2.Interval = 1000
        Me.Timer3.Interval = 1000
        Me.OpenFileDialog1.FileName = ""
        '
        'MainCR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainCR"
        Me.Text = "BriraRo Plus (Register 1)"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
