Imports SoldeNo

''' <summary>A fresh store and the back office's menu, for the setup, password and account jobs.</summary>
Friend Module SetupFixture

    ''' <summary>A fresh data folder made the register's current store, with every check allowed.</summary>
    Public Function SetupStore() As String
        ' The trailing slash matters because callers append file names straight onto POSPath, as
        ' in POSPath & "Inventory.db3", so each test gets its own folder and files.
        POSPath = FreshFolder() & "POSData/"
        ' The connection string points at the same fresh folder, so the data helpers read this
        ' store and not one left by an earlier test.
        pubConnectionWithFolder = "Data Source=" & POSPath
        ' These are shared globals that other tests change. Each is reset here before the store's
        ' variables are loaded. LinesInTrans = 0 matters because the sales tax setup is refused
        ' while a sale has lines.
        pubTrainMode = ""
        pubPCName = "TESTPC"
        LinesInTrans = 0
        ' sys(12) is the switch the password test sets to 1 before it expects pwtest to refuse.
        ' Clearing it, together with 13 and 14, leaves the checks open.
        sys(12) = 0 : sys(13) = 0 : sys(14) = 0
        ' The load runs after the reset, so the globals hold the fresh store's saved values and
        ' not whatever the previous test left in memory.
        GetAllSYSVariables(0)
        GetAllAlphaVariables(0)
        ' The folder is returned so a test can build file paths from it, as the balance forward
        ' test does for Inventory.db3.
        Return POSPath
    End Function

    ''' <summary>Clicks a ZMain menu item, as the back office's menu does.</summary>
    Public Sub OfficeMenu(ByVal item As Func(Of ZMain, ToolStripItem))
        ' PerformClick runs the item's handler on this thread and returns only when the handler
        ' ends. Any modal dialog it shows must therefore be answered by a ModalAnswers scope the
        ' caller has open. The Using block disposes the menu form afterwards.
        Using office As New ZMain()
            item(office).PerformClick()
        End Using
    End Sub

    ''' <summary>An answer that drives the dialog of type T.</summary>
    Public Function SetupDrive(Of T As Form)(ByVal steps As Action(Of T)) As Action(Of Form)
        ' DirectCast throws if the dialog handed over is not a T. A dialog that opens out of the
        ' expected order then fails the test instead of being driven as the wrong form.
        Return Sub(f) steps(DirectCast(f, T))
    End Function

    ''' <summary>
    ''' As SetupDrive, but the steps run after the answer returns, so the dialogs they open are answered in
    ''' turn by the same answers.
    ''' </summary>
    Public Function SetupDriveLater(Of T As Form)(ByVal steps As Action(Of T)) As Action(Of Form)
        ' BeginInvoke queues the steps on the form's message loop. They run once the dialog's own
        ' modal loop is pumping, after this answer has returned, so a ShowDialog inside the steps
        ' is met by the next answer.
        Return Sub(f) f.BeginInvoke(New MethodInvoker(Sub() steps(DirectCast(f, T))))
    End Function

    ''' <summary>Types a value into the value column of the settings grid row numbered n, as a user edits it.</summary>
    Public Sub SetSettingRow(ByVal grid As DataGridView, ByVal n As Integer, ByVal value As String)
        ' Rows are matched on the number in the first cell, and the value goes to the third cell.
        ' Every matching row is edited, and a number with no row does nothing. A non-numeric first
        ' cell makes CInt throw.
        For Each row As DataGridViewRow In grid.Rows
            If CInt(row.Cells(0).Value) <> n Then Continue For
            ' Setting CurrentCell and then calling BeginEdit(True) opens the grid's editing
            ' control. The text is typed into that control, not written to the cell's Value, so
            ' the form's save sees it as a user's edit. The edit is left open for the save button.
            grid.CurrentCell = row.Cells(2)
            grid.BeginEdit(True)
            grid.EditingControl.Text = value
        Next
    End Sub

    Public Sub AddARCustomer(ByVal code As String, ByVal lastName As String)
        Sql(POSPath & "Inventory.db3", "INSERT INTO Customers (CustomerCode, LastName, FirstName, Company) VALUES (@p0, @p1, 'Ann', '')", code, lastName)
    End Sub

    Public Sub AddARRow(ByVal code As String, ByVal theDate As String, ByVal charge As Decimal, ByVal payment As Decimal)
        Sql(POSPath & "Inventory.db3", "INSERT INTO CustomerAccounts (CustomerCode, TransactionNumber, TransactionDate, Reference, Quantity, ItemCharge, ItemPayment, Charge, Payment, AccountCode) " &
            "VALUES (@p0, 0, @p1, 'Seed', 0, @p2, @p3, @p2, @p3, @p4)", code, theDate, charge, payment, If(charge > 0, 4, 3))
    End Sub

    ''' <summary>The balance column of the maintenance or balances grid for one customer code.</summary>
    Public Function ARGridBalance(ByVal grid As DataGridView, ByVal code As String) As Object
        ' The first row whose first cell equals the code gives its fourth cell as a Decimal.
        ' Nothing comes back when no row matches, so a missing customer makes the callers' array
        ' comparisons fail.
        For Each row As DataGridViewRow In grid.Rows
            If CStr(row.Cells(0).Value) = code Then Return CDec(row.Cells(3).Value)
        Next
        Return Nothing
    End Function

    Public Sub SelectARCode(ByVal grid As DataGridView, ByVal code As String)
        ' The loop does not stop at a match, so with duplicate codes the last matching row ends up
        ' current. The form's buttons act on the current row.
        For Each row As DataGridViewRow In grid.Rows
            If CStr(row.Cells(0).Value) = code Then grid.CurrentCell = row.Cells(0)
        Next
    End Sub
End Module

''' <summary>The back office's setup, password and account jobs, through the forms' own handlers.</summary>
Public Class SetupTests

    <Fact>
    Public Sub SalesTaxRateSavedInSetupTaxesTheSale()
        SetupStore()
        ' The answer first types a non-number to check that the save is refused and the dialog
        ' stays open. It then saves an 8% rate with the minimum switched on at 1.00.
        Using boxes As New ModalAnswers(SetupDrive(Of SalesTax)(Sub(f)
                                                              f.TextBox4.Text = "abc"          ' not a rate: refused, form stays
                                                              f.Button1.PerformClick()
                                                              Assert.True(f.Visible)
                                                              f.TextBox4.Text = "8"
                                                              f.CheckBox1.Checked = True
                                                              f.TextBox7.Text = "1.00"        ' no tax on 1.00 or less
                                                              f.Button1.PerformClick()
                                                          End Sub))
            OfficeMenu(Function(z) z.SalesTaxSetupToolStripMenuItem)
        End Using
        ' The rate and minimum are zeroed before the reload, so the values the tax below uses can
        ' only come from what the dialog saved.
        pubTax1Rate = 0 : pubMinimumTax1 = 0
        GetAllSYSVariables(0)
        ' The sale has one taxable line of quantity 1 at 10.00. At 8% the tax is 10.00 × 0.08 =
        ' 0.80.
        LinesInTrans = 1 : wpQuantity(1) = 1D : wpPrice(1) = 10D : wpSTax(1) = 1 : wpType(1) = 0
        pubNoTaxFlag = 0 : pubTaxExemptFlag = 0
        Try
            SoldeNo.My.MyProject.Forms.MainCR.upDateTotal(0)
            Assert.Equal(0.8D, pubTotalTax1)
            ' At a price of 1.00 the line is at the saved minimum, so no tax is charged.
            wpPrice(1) = 1D
            SoldeNo.My.MyProject.Forms.MainCR.upDateTotal(0)
            Assert.Equal(0D, pubTotalTax1)

            ' While a sale is open the setup is refused and nothing opens.
            Using boxes As New ModalAnswers()
                OfficeMenu(Function(z) z.SalesTaxSetupToolStripMenuItem)
                Assert.Single(boxes.Texts)
                Assert.Contains("Transaction", boxes.Texts(0))
            End Using
        Finally
            ' Finally puts the shared tax globals back even when an assert fails, so later tests
            ' do not sale with an 8% rate.
            LinesInTrans = 0 : pubTax1Rate = 0 : pubTax1OnOff = 0 : pubMinimumTax1 = 0
        End Try
    End Sub

    <Fact>
    Public Sub PasswordLevelsSavedMakePwtestRefuse()
        SetupStore()
        Using boxes As New ModalAnswers(SetupDrive(Of zPassWordLevels)(Sub(f)
                                                                      ' 300 is saved for setting 36 and must be refused. 5
                                                                      ' is then saved for the register form, and 4 for
                                                                      ' setting 83 on the office form, which is answered
                                                                      ' second because its menu is clicked second.
                                                                      SetSettingRow(f.DataGridView1, 36, "300")   ' out of range: refused
                                                                      f.Button1.PerformClick()
                                                                      Assert.True(f.Visible)
                                                                      SetSettingRow(f.DataGridView1, 36, "5")
                                                                      f.Button1.PerformClick()
                                                                  End Sub),
                                        SetupDrive(Of zPassWordLevelsOffice)(Sub(f)
                                                                            SetSettingRow(f.DataGridView1, 83, "4")
                                                                            f.Button1.PerformClick()
                                                                        End Sub))
            OfficeMenu(Function(z) z.CashRegisterPasswordsToolStripMenuItem)
            OfficeMenu(Function(z) z.OfficePasswordsToolStripMenuItem)
        End Using
        ' pubPassLevels is emptied first, so the levels pwtest checks can only come from what the
        ' two dialogs saved.
        Array.Clear(pubPassLevels, 0, pubPassLevels.Length)
        GetAllSYSVariables(1)
        ' With sys(12) on, level 3 is below the 5 saved for setting 36, so pwtest(36, 1) returns
        ' 1. At the same level, the sales tax menu shows only a denial message.
        sys(12) = 1 : EmployeeLevel = 3
        Try
            Assert.Equal(1, pwtest(36, 1))
            Using boxes As New ModalAnswers()
                OfficeMenu(Function(z) z.SalesTaxSetupToolStripMenuItem)      ' refused: only the denial shows
                Assert.Single(boxes.Texts)
                Assert.Contains("Password Level", boxes.Texts(0))
            End Using
            ' Level 5 equals the saved level, which is enough for pwtest to return 0.
            EmployeeLevel = 5
            Assert.Equal(0, pwtest(36, 1))
        Finally
            sys(12) = 0 : EmployeeLevel = 0
            Array.Clear(pubPassLevels, 0, pubPassLevels.Length)
        End Try
    End Sub

    <Fact>
    Public Sub CardProcessorChosenInSetupPicksTheTenderPath()
        SetupStore()
        ' choose(i) checks the radio button numbered i + 1: choose(4) checks RadioButton5 and
        ' choose(0) checks RadioButton1. Each time it first checks that setting 57 refuses a
        ' non-number, then saves 2 and the site ID.
        Dim choose As Func(Of Integer, Action(Of Form)) = Function(i) SetupDrive(Of zCCardChoice)(Sub(f)
                                                                                                 SetSettingRow(f.DataGridView1, 57, "x")   ' not a number: refused
                                                                                                 f.Button1.PerformClick()
                                                                                                 Assert.True(f.Visible)
                                                                                                 SetSettingRow(f.DataGridView1, 57, "2")
                                                                                                 f.Controls.OfType(Of RadioButton)().First(Function(r) r.Name = "RadioButton" & (i + 1)).Checked = True
                                                                                                 f.TextBox2.Text = "SITE7"
                                                                                                 f.Button1.PerformClick()
                                                                                             End Sub)
        Dim tender As New List(Of String)
        ' Each time the tender screen opens, the answer records its fourth tender label and closes
        ' it. The list holds one entry per run, in run order.
        Dim look As Action(Of Form) = SetupDrive(Of TenderScrn)(Sub(f)
                                                               tender.Add(f.lbltend4.Text)
                                                               f.Close()
                                                           End Sub)
        Try
            Using boxes As New ModalAnswers(choose(4), look)
                OfficeMenu(Function(z) z.ChargeCardSetupToolStripMenuItem)
                ' The values are cleared before the reload, so the asserts prove they were read
                ' back from the store. sys(16) is cleared here and again in Finally, as a shared
                ' global the tender screen may read.
                sys(16) = 0 : sys(57) = 0 : pubMWSiteID = ""
                GetAllSYSVariables(0)
                GetAllAlphaVariables(3)                         ' as the tender reads them
                Assert.Equal(2, sys(57))
                Assert.Equal("SITE7", pubMWSiteID)
                ' Disposing the default instance makes My.Forms build a new TenderScrn on next
                ' access. The second run then loads a fresh form under the newly saved choice.
                SoldeNo.My.MyProject.Forms.TenderScrn.ShowDialog()
                SoldeNo.My.MyProject.Forms.TenderScrn.Dispose()
            End Using
            Using boxes As New ModalAnswers(choose(0), look)
                OfficeMenu(Function(z) z.ChargeCardSetupToolStripMenuItem)
                GetAllSYSVariables(0)
                SoldeNo.My.MyProject.Forms.TenderScrn.ShowDialog()
                SoldeNo.My.MyProject.Forms.TenderScrn.Dispose()
            End Using
            Assert.Equal({"Credit Card:", "&MasterCard:"}, tender)    ' PayGuardian's card screens, then none
        Finally
            sys(16) = 0 : sys(57) = 0
        End Try
    End Sub

    <Fact>
    Public Sub ManualChargesAndPaymentsMakeTheBalanceAndANewAccountOpensAtZero()
        SetupStore()
        AddARCustomer("C1", "Baker") : AddARCustomer("C3", "Cole")
        AddARRow("C1", "2020-01-05", 40D, 0D)
        ' The amount dialog must first reject a zero amount and stay open, then take the given
        ' amount. amount("5") and amount("30") answer the charge and the payment in turn.
        Dim amount As Func(Of String, Action(Of Form)) = Function(a) SetupDrive(Of zARInputCharge)(Sub(f)
                                                                                                  f.TextBox2.Text = "0"      ' no amount: beeps, stays
                                                                                                  f.Button1.PerformClick()
                                                                                                  Assert.True(f.Visible)
                                                                                                  f.TextBox2.Text = a
                                                                                                  f.Button1.PerformClick()
                                                                                              End Sub)
        Dim customer As Action(Of Form) = SetupDrive(Of TPast)(Sub(f)
                                                              f.TextBox1.Text = "C3"
                                                              f.Button1.PerformClick()
                                                          End Sub)
        Dim pick As Action(Of Form) = SetupDrive(Of LookUp)(Sub(f) f.Button1.PerformClick())
        Dim seen As New List(Of Object)
        ' The maintenance form is driven later, so the charge, payment and new account dialogs its
        ' buttons open get the answers after it in the list. Seeded at 40.00, C1 becomes 40 + 5 -
        ' 30 = 15.00, and the new account C3 must show 0.
        Dim maintain As Action(Of Form) = SetupDriveLater(Of zARMaintenance)(Sub(f)
                                                                            SelectARCode(f.dgv1, "C1")
                                                                            f.Button5.PerformClick()    ' charge
                                                                            SelectARCode(f.dgv1, "C1")
                                                                            f.Button6.PerformClick()    ' payment
                                                                            seen.Add(ARGridBalance(f.dgv1, "C1"))
                                                                            f.Button7.PerformClick()    ' new account
                                                                            seen.Add(ARGridBalance(f.dgv1, "C3"))
                                                                            f.Button4.PerformClick()
                                                                        End Sub)
        Dim balances As New List(Of Object)
        Dim look As Action(Of Form) = SetupDrive(Of zAR)(Sub(f)
                                                        balances.Add(ARGridBalance(f.dgv1, "C1"))
                                                        balances.Add(ARGridBalance(f.dgv1, "C3"))
                                                        f.Button1.PerformClick()
                                                    End Sub)
        ' The answers are listed in the order their dialogs open: the maintenance form, two
        ' amounts, the customer code and lookup for the new account, then the balances form from
        ' the second menu.
        Using boxes As New ModalAnswers(maintain, amount("5"), amount("30"), customer, pick, look)
            OfficeMenu(Function(z) z.AccountMaintenanceToolStripMenuItem)
            OfficeMenu(Function(z) z.AccountsToolStripMenuItem1)
        End Using
        Assert.Equal(New Object() {15D, 0D}, seen.ToArray())
        Assert.Equal(New Object() {15D, 0D}, balances.ToArray())
        ' Besides both grids, the balance is computed again through zAR2 from the stored rows, and
        ' must also be 15.00.
        Assert.Equal(15D, SoldeNo.My.MyProject.Forms.zAR2.GetAccountBalance("C1"))
    End Sub

    <Fact>
    Public Sub BalanceForwardKeepsTheBalanceAndZeroBalanceDeleteLeavesTheOthers()
        Dim store = SetupStore()
        AddARCustomer("C1", "Baker") : AddARCustomer("C2", "Cole") : AddARCustomer("C4", "Dunn")
        ' C1 has 100 charged and 30 paid before the cut-off, plus 5 charged after it. C2 nets to
        ' zero, and C4 owes 7.
        AddARRow("C1", "2020-01-05", 100D, 0D) : AddARRow("C1", "2020-02-05", 0D, 30D) : AddARRow("C1", "2099-01-05", 5D, 0D)
        AddARRow("C2", "2020-01-05", 10D, 0D) : AddARRow("C2", "2020-03-05", 0D, 10D)
        AddARRow("C4", "2020-01-05", 7D, 0D)
        Dim maintain As Action(Of Form) = SetupDriveLater(Of zARMaintenance)(Sub(f)
                                                                            SelectARCode(f.dgv1, "C1")
                                                                            f.Button3.PerformClick()    ' balance forward, a date not yyyy-mm-dd
                                                                            f.Button3.PerformClick()    ' balance forward to 2020-12-31
                                                                            f.Button2.PerformClick()    ' delete all zero balances
                                                                            SelectARCode(f.dgv1, "C4")
                                                                            f.Button1.PerformClick()    ' delete C4: has a balance, answered No
                                                                            f.Button4.PerformClick()
                                                                        End Sub)
        ' The statement dialogs run before maintenance changes any rows.
        Using boxes As New ModalAnswers(SetupDriveLater(Of zAR3)(Sub(f)
                                                                 f.btnFind.PerformClick()       ' a detailed statement printed first
                                                                 f.btnExit.PerformClick()
                                                             End Sub), SetupDrive(Of zAR2)(Sub(f)
                                                                                            f.btnPrint.PerformClick()
                                                                                            f.btnClose.PerformClick()
                                                                                        End Sub))
            OfficeMenu(Function(z) z.Accounts2ToolStripMenuItem)
        End Using
        ' The first date, 2020/12/31, is not in yyyy-mm-dd form, so its message is expected among
        ' the collected texts. The later Yes and No answer the zero-balance delete and the delete
        ' of C4.
        Using boxes As New ModalAnswers(maintain, "2020/12/31", DialogResult.OK, "2020-12-31", DialogResult.OK, DialogResult.OK, DialogResult.Yes, DialogResult.No)
            OfficeMenu(Function(z) z.AccountMaintenanceToolStripMenuItem)
            Assert.Contains("yyyy-mm-dd", boxes.Texts(2))
            ' The amount brought forward is 100 - 30 = 70.00. The row dated 2099 is past the
            ' cut-off, so it stays outside the forward amount.
            Assert.Contains("Amount Brought Forward:  70.00", boxes.Texts(5))
        End Using
        Dim accounts = store & "Inventory.db3"
        ' The balance is the 70.00 forward plus the later 5.00, which makes 75.00. C1 keeps two
        ' rows: the forward row and the 2099 row.
        Assert.Equal(75D, SoldeNo.My.MyProject.Forms.zAR2.GetAccountBalance("C1"))
        Assert.Equal(2L, Sql(accounts, "SELECT COUNT(*) FROM CustomerAccounts WHERE CustomerCode = 'C1'"))
        Assert.Equal(70D, CDec(Sql(accounts, "SELECT Charge FROM CustomerAccounts WHERE CustomerCode = 'C1' AND TransactionDate = '2020-12-31'")))
        ' C2's zero balance is deleted with all its rows. C4 still owes 7, and the delete was
        ' answered No, so its one row stays.
        Assert.Equal(0L, Sql(accounts, "SELECT COUNT(*) FROM CustomerAccounts WHERE CustomerCode = 'C2'"))
        Assert.Equal(1L, Sql(accounts, "SELECT COUNT(*) FROM CustomerAccounts WHERE CustomerCode = 'C4'"))
    End Sub

    <Fact>
    Public Sub StatementsPrintTheHeadingsTheLinesAndTheAmountDue()
        SetupStore()
        ' A unique last name in the heading lets Printed pick out this test's pages from any other
        ' printed output.
        Dim marker = "Stmt" & Guid.NewGuid().ToString("N").Substring(0, 8)
        AddARCustomer("C1", marker)
        ' 60.00 charged less 25.50 paid leaves 34.50 due. This is the figure every view and page
        ' must show.
        AddARRow("C1", "2020-01-05", 60D, 0D) : AddARRow("C1", "2020-02-05", 0D, 25.5D)
        Dim headings As Action(Of Form) = SetupDrive(Of zARStateDefault)(Sub(f)
                                                                        f.TextBox1.Text = "Corner Store " & marker
                                                                        f.Button1.PerformClick()
                                                                    End Sub)
        Dim due As New List(Of String)
        Dim statement As Action(Of Form) = SetupDrive(Of zAR2)(Sub(f)
                                                              due.Add(f.lblInvoiceTotal.Text)
                                                              f.btnPrint.PerformClick()
                                                              f.btnClose.PerformClick()
                                                          End Sub)
        ' Each zAR3 button opens one view in turn. The running account view goes to the zAR
        ' answer, and the consolidated and detailed statements each go to one of the two zAR2
        ' answers.
        Dim choose As Action(Of Form) = SetupDriveLater(Of zAR3)(Sub(f)
                                                               f.btnLoad.PerformClick()    ' running account
                                                               f.Button1.PerformClick()    ' consolidated
                                                               f.btnFind.PerformClick()    ' detailed
                                                               f.btnExit.PerformClick()
                                                           End Sub)
        ' The time is taken before anything prints and is handed to Printed along with the marker.
        Dim since = Date.UtcNow
        Dim running As Action(Of Form) = SetupDrive(Of zAR)(Sub(f)
                                                           due.Add(f.Label1.Text)
                                                           f.Button1.PerformClick()
                                                       End Sub)
        Using boxes As New ModalAnswers(headings, choose, running, statement, statement)
            OfficeMenu(Function(z) z.DefaultStatementHeadingsToolStripMenuItem)
            ' The heading global is cleared and reloaded, so the statements can only print the
            ' heading the dialog saved.
            pubStatementDefaults(0) = ""
            GetAllAlphaVariables(0)
            PassBackFromFormByte = 0                                       ' what an earlier test left would pick zAR's all-customers view
            OfficeMenu(Function(z) z.Accounts2ToolStripMenuItem)
        End Using
        ' All three views record the same 34.50: first the running account label, then each
        ' statement's total.
        Assert.Equal({"34.50", "34.50", "34.50"}, due)
        ' Only the two statements print, so exactly two pages are expected. Each carries the saved
        ' heading, the Amount Due wording and 34.50.
        Dim pages = Printed(marker, since, 2)
        Assert.Equal(2, pages.Count)
        For Each page In pages
            Assert.Contains("Corner Store " & marker, page)
            Assert.Contains("Amount Due", page)
            Assert.Contains("34.50", page)
        Next
        ' At least one page must list both seeded line amounts.
        Assert.Contains(pages, Function(p) p.Contains("60.00") AndAlso p.Contains("25.50"))
    End Sub

    <Fact>
    Public Sub SystemOptionsSavedChangeTheRegistersFormats()
        SetupStore()
        Using boxes As New ModalAnswers(SetupDrive(Of zSystemSetup)(Sub(f)
                                                                   ' Setting 140 must refuse 300 and keep the dialog
                                                                   ' open. It then takes 3, and setting 11 and the
                                                                   ' second backup folder are saved with it.
                                                                   SetSettingRow(f.DataGridView1, 140, "300")   ' out of range: refused
                                                                   f.Button1.PerformClick()
                                                                   Assert.True(f.Visible)
                                                                   SetSettingRow(f.DataGridView1, 140, "3")
                                                                   SetSettingRow(f.DataGridView1, 11, "2")
                                                                   f.TextBox1.Text = "/backup2/"
                                                                   f.Button1.PerformClick()
                                                               End Sub))
            OfficeMenu(Function(z) z.SystemSetupToolStripMenuItem)
        End Using
        ' The two settings are zeroed, so the formats checked below are worked out again from the
        ' saved values during the reload.
        sys(140) = 0 : sys(11) = 0
        Try
            GetAllSYSVariables(0)
            ' With setting 140 at 3, three decimals are in use and the money format ends in .000.
            Assert.Equal(3, pubdecimals)
            Assert.Equal("########0.000", pubDollarSign)
            Assert.Equal("####0.00#", qFormat)
            pubBackup2 = ""
            GetAllAlphaVariables(0)
            Assert.Equal("/backup2/", pubBackup2)
        Finally
            pubBackup2 = ""
            ' Finally restores the two-decimal formats, because other tests read these globals.
            sys(140) = 0 : sys(11) = 0 : pubdecimals = 2 : pubDollarSign = "########0.00" : qFormat = "########0.###"
        End Try
    End Sub

    <Fact>
    Public Sub ReceiptSetupKeepsHeadingsAndOwnWordsAndStockWordsComeBack()
        SetupStore()
        ' The stock receipt words are loaded before the dialog opens.
        ReceiptWords()
        ' Own words are switched on, row 3's word becomes TOTAL DUE, the heading is set, and
        ' setting 105 is saved as 4.
        Dim own As Action(Of Form) = SetupDrive(Of zReceiptSetup)(Sub(f)
                                                                 f.TextBox1.Text = "Corner Store"
                                                                 f.CheckBox1.Checked = True
                                                                 f.DataGridView2.Rows(3).Cells(0).Value = "TOTAL DUE"
                                                                 SetSettingRow(f.DataGridView1, 105, "4")
                                                                 f.Button1.PerformClick()
                                                             End Sub)
        Dim stock As Action(Of Form) = SetupDrive(Of zReceiptSetup)(Sub(f)
                                                                   f.CheckBox1.Checked = False
                                                                   f.Button1.PerformClick()
                                                               End Sub)
        Dim words As New List(Of String)
        Using boxes As New ModalAnswers(own, stock)
            OfficeMenu(Function(z) z.ReceiptSToolStripMenuItem)
            ' The heading, word 3, sys(111) and sys(105) are cleared, so the reload that follows
            ' must restore them from the store.
            wpinvoice(0) = "" : pubRcptWords(3) = "" : sys(111) = 0 : sys(105) = 0
            GetAllSYSVariables(0) : GetAllAlphaVariables(0) : ReceiptWords()
            words.Add(pubRcptWords(3))
            ' The second save turns own words off. Word 3 is read again with no reload in between,
            ' so saving the form alone has to bring back the stock word Total.
            OfficeMenu(Function(z) z.ReceiptSToolStripMenuItem)
            words.Add(pubRcptWords(3))
        End Using
        Assert.Equal({"TOTAL DUE", "Total"}, words)
        Assert.Equal("Corner Store", wpinvoice(0))
        Assert.Equal(4, sys(105))
        ' Shared settings are cleared here without a Finally, so a failed assert above leaves them
        ' set.
        sys(105) = 0 : sys(111) = 0
    End Sub

    <Fact>
    Public Sub ASaleWithTheOwnReceiptWordsOnPrintsThemAndKeepsTheCopy()
        Dim since = Date.UtcNow
        ' The setup runs on the register's own store before the register starts. It turns on the
        ' same own-words setting, stores the word PAID IN CASH and adds a 4.50 product.
        Dim register = StartRegister(Sub(store)
                                         SetSys(store, 111, 1)
                                         Sql(store & "RPOS.db3", "INSERT INTO Variables (Vsys, StringVar) VALUES (10081, 'PAID IN CASH')")
                                         AddProduct(store, "MUG1", "OWN WORDS MUG", 4.5D)
                                     End Sub)
        Try
            Enter(register, "MUG1")
            ' The tender answer enters 5.00 against the 4.50 sale. It queues Button1 on the tender
            ' screen's message loop. The second answer closes the next form that opens. CType
            ' gives that lambda the same Action(Of Form) type as the other answer.
            Using boxes As New ModalAnswers(SetupDrive(Of TenderScrn)(Sub(f)
                                                                     f.txttend0.Text = "5"
                                                                     Tendered(f)
                                                                     f.BeginInvoke(New MethodInvoker(AddressOf f.Button1.PerformClick))
                                                                 End Sub), CType(Sub(f) f.Close(), Action(Of Form)))
                Press(register, Keys.F8)
            End Using
            ' The printed receipt that names the product must carry the own word, and one copy of
            ' the receipt must be stored.
            Assert.Contains(Printed("OWN WORDS MUG", since), Function(p) p.Contains("PAID IN CASH"))
            Assert.Equal(1L, Sql(Store & "Receipts.db3", "SELECT COUNT(*) FROM ReceiptCopys"))
        Finally
            ' The register is closed even if an assert fails, so it does not stay open into the
            ' next test.
            CloseRegister(register)
        End Try
    End Sub

    <Fact>
    Public Sub SecondMonitorOwnWordsAreWhatTheMonitorShows()
        SetupStore()
        ' The monitor form is driven after its answer returns. Choice 12 is selected and Pay: is
        ' saved as its own word.
        Using boxes As New ModalAnswers(SetupDriveLater(Of zMultiMonitor)(Sub(f)
                                                                         f.RadioButton12.Checked = True
                                                                         f.TextBox19.Text = "Pay:"
                                                                         f.Button1.PerformClick()
                                                                     End Sub))
            OfficeMenu(Function(z) z.ToolStripMenuItem20)
        End Using
        ' sys(33) and word 5 are cleared, so the reload and MultMonitorWords must produce Pay:
        ' from the saved settings.
        sys(33) = 0 : pubMonitorWords(5) = ""
        Try
            GetAllSYSVariables(0)
            MultMonitorWords()
            Assert.Equal("Pay:", pubMonitorWords(5))
        Finally
            sys(33) = 0
        End Try
    End Sub

    <Fact>
    Public Sub DeviceAndMailSetupsKeepWhatTheRegisterReads()
        SetupStore()
        ' Four dialogs are answered in the order of the four menu clicks below: pole display,
        ' scales, random weight and mail.
        Using boxes As New ModalAnswers(SetupDrive(Of zPoleDisplay)(Sub(f)
                                                                   f.CheckBox1.Checked = True : f.ComboBox1.SelectedIndex = 2
                                                                   f.Button1.PerformClick()
                                                               End Sub),
                                        SetupDrive(Of zScales)(Sub(f)
                                                              f.CheckBox1.Checked = True : f.ComboBox1.SelectedIndex = 1 : f.NumericUpDown1.Value = 5
                                                              f.Button1.PerformClick()
                                                          End Sub),
                                        SetupDrive(Of zRandomWeight)(Sub(f)
                                                                    f.RadioButton3.Checked = True
                                                                    f.Button1.PerformClick()
                                                                End Sub),
                                        SetupDrive(Of zEmail)(Sub(f)
                                                             f.ComboBox1.SelectedIndex = 6 : f.TextBox1.Text = "127.0.0.1"
                                                             f.CheckBox2.Checked = True : f.TextBox7.Text = "Thanks for shopping"
                                                             f.Button1.PerformClick()
                                                         End Sub))
            OfficeMenu(Function(z) z.ExternalCustomerDisplayToolStripMenuItem)
            OfficeMenu(Function(z) z.ToolStripMenuItem18)
            OfficeMenu(Function(z) z.ToolStripMenuItem19)
            OfficeMenu(Function(z) z.ToolStripMenuItem21)
        End Using
        ' The expected values match these setting numbers by position, so the list and the array
        ' have to change together.
        Dim kept() As Integer = {47, 46, 132, 133, 134, 135, 39, 35}
        Try
            For Each n In kept : sys(n) = 0 : Next
            pubSMTP = "" : pubMessageOut = ""
            ' Argument 3 loads the alpha values that include the SMTP server and the outgoing
            ' message, which this test checks.
            GetAllSYSVariables(0) : GetAllAlphaVariables(3)
            Assert.Equal(New Byte() {1, 3, 1, 2, 5, 2, 6, 1}, kept.Select(Function(n) sys(n)).ToArray())
            Assert.Equal("127.0.0.1", pubSMTP)
            Assert.Equal("Thanks for shopping", pubMessageOut)
        Finally
            ' Every kept setting is cleared again, pass or fail, because sys is shared by all the
            ' tests.
            For Each n In kept : sys(n) = 0 : Next
        End Try
    End Sub
End Class
