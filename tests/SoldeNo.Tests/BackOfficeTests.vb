Imports System.Reflection
Imports SoldeNo

''' <summary>The back office (ZMain) jobs, run through its own menu handlers and the forms they open.</summary>
Public Class BackOfficeTests

    <Fact>
    Public Sub F12OpensTheOfficeOnlyOnceTheAgreementIsAcceptedAndReloadsTouchButtons()
        ' The store is new for this test, and its Touch table holds keys 1 to 26.
        Dim store = NewOffice()
        ' sys(78) is cleared here. The assertions show that the RPOS value for Vsys 78 stays 0
        ' when Agree is declined and becomes 1 once it is accepted. The first tender name is
        ' blanked so the test can see it refilled.
        sys(78) = 0 : wpwptend(0) = ""
        Dim main As New MainCR
        ' TextBox1_KeyDown is private, so F12 is simulated by invoking it through reflection, with
        ' the register's TextBox1 as sender and an F12 KeyEventArgs.
        Dim f12 = Sub() GetType(MainCR).GetMethod("TextBox1_KeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, {main.TextBox1, New KeyEventArgs(Keys.F12)})
        ' While the office is open, this answer writes Apples to touch key 1 directly in the
        ' database, sets PassBackFromOffice to 1 and presses the exit button. The btnText check at
        ' the end can only pass if the register reloads its buttons afterwards.
        Dim office = WhenUp(Sub(f)
                                Sql(store & "Touch.db3", "UPDATE Touch SET Text = 'Apples' WHERE Key = 1")
                                PassBackFromOffice = 1
                                DirectCast(f, ZMain).ToolStripButton8.PerformClick()          ' exit to the register
                            End Sub)
        Try
            ' Each F12 run gets a fresh ModalAnswers with two answers: office and an action on
            ' Agree. Pressing Button2 leaves Vsys 78 at 0.
            Using boxes As New ModalAnswers(office, CType(Sub(f) DirectCast(f, Agree).Button2.PerformClick(), Action(Of Form)))
                f12()
                Assert.Equal(0L, Sql(store & "RPOS.db3", "SELECT ByteVar FROM Variables WHERE Vsys = 78"))
            End Using
            ' The same run with Agree's Button1 pressed is the one after which Vsys 78 reads 1.
            Using boxes As New ModalAnswers(office, CType(Sub(f) DirectCast(f, Agree).Button1.PerformClick(), Action(Of Form)))
                f12()
            End Using
            Assert.Equal(1L, Sql(store & "RPOS.db3", "SELECT ByteVar FROM Variables WHERE Vsys = 78"))
            Assert.Equal("CASH", wpwptend(0))                                                        ' leaving names blank tenders
            ' btnText is private, so it is read by reflection; its first entry should now be the
            ' Apples written while the office was open.
            Assert.Equal("Apples", DirectCast(GetType(MainCR).GetField("btnText", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(main), String())(0))
        Finally
            main.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub TheEditorSavesAnEditedCellAndRefusesWhileAnotherRegisterHoldsTheLock()
        Dim store = NewOffice()
        Sql(store & "Inventory.db3", "INSERT INTO Products (ProductCode, DescriptionOne) VALUES ('P1', 'Mug'), ('P2', 'Cup')")
        ' Makes the first row's DescriptionOne cell current, edits it and saves. Closing the
        ' editor afterwards lets the menu click return, which ends the Using block.
        Dim edit = WhenUp(Sub(f)
                                                    Dim grid = DirectCast(f, zMainDBForm).dgv
                                                    grid.CurrentCell = grid.Rows(0).Cells("DescriptionOne")
                                                    grid.CurrentCell.Value = "Big Mug"
                                                    DirectCast(f, zMainDBForm).SaveToolStripButton.PerformClick()
                                                    f.Close()
                                                End Sub)
        ' Disposing the answers at the end of the block stops their timer. The second phase then
        ' starts with a new queue and an empty set of seen dialogs.
        Using office As New ZMain, boxes As New ModalAnswers(edit)
            office.ProductsTableToolStripMenuItem.PerformClick()
            Assert.Contains("Database Table Saved", boxes.Texts)
        End Using
        Assert.Equal("Big Mug", Sql(store & "Inventory.db3", "SELECT DescriptionOne FROM Products WHERE ProductCode = 'P1'"))
        Assert.Equal(0L, Sql(store & "RPOS.db3", "SELECT ByteVar FROM Variables WHERE Vsys = 99"))   ' editing ended

        Sql(store & "RPOS.db3", "UPDATE Variables SET ByteVar = 1 WHERE Vsys = 96")                  ' the other register runs
        ' This time the cell is edited without making it current. With Vsys 96 set to 1, the save
        ' is refused with the read-only message. The stored description stays as the first phase
        ' saved it.
        edit = WhenUp(Sub(f)
                                                DirectCast(f, zMainDBForm).dgv.Rows(0).Cells("DescriptionOne").Value = "Huge Mug"
                                                DirectCast(f, zMainDBForm).SaveToolStripButton.PerformClick()
                                                f.Close()
                                            End Sub)
        Using office As New ZMain, boxes As New ModalAnswers(edit)
            office.ProductsTableToolStripMenuItem.PerformClick()
            Assert.Contains("This Database Table is Read Only and cannot be Saved.", boxes.Texts)
        End Using
        Assert.Equal("Big Mug", Sql(store & "Inventory.db3", "SELECT DescriptionOne FROM Products WHERE ProductCode = 'P1'"))
    End Sub

    <Fact>
    Public Sub TwoRowsAddedInOneOpeningAreBothSavedAndNoBlankRow()
        Dim store = NewOffice()
        Sql(store & "Inventory.db3", "INSERT INTO Employee (CashierID) VALUES ('D1'), ('D2')")
        Dim rows As Integer
        Using office As New ZMain, boxes As New ModalAnswers(WhenUp(Sub(f)
                                                                        Dim grid = DirectCast(f, zMainDBForm)
                                                                        Try
                                                                            ' GetCellDisplayRectangle gives the on-screen bounds
                                                                            ' of column 0 on the new-row line below the two
                                                                            ' loaded rows. The synthetic click lands 5 pixels
                                                                            ' inside its top-left corner.
                                                                            Dim at = grid.dgv.GetCellDisplayRectangle(0, grid.dgv.NewRowIndex, False)
                                                                            Dim click As New MouseEventArgs(MouseButtons.Left, 1, at.X + 5, at.Y + 5, 0)
                                                                            For Each name In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}  ' a click on the new-row line below the loaded rows
                                                                                ' The grid's mouse handlers are protected, so they
                                                                                ' are invoked through reflection in the order a real
                                                                                ' click raises them.
                                                                                GetType(DataGridView).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid.dgv, {click})
                                                                            Next
                                                                            grid.dgv.CurrentRow.Cells("CashierID").Value = "E1"
                                                                            ' Counted once E1 is typed and before any Add New
                                                                            ' Record. The assertion below expects 4 rows at this
                                                                            ' point.
                                                                            rows = grid.dgv.Rows.Count
                                                                            ' Two more records are added: E2, and one left
                                                                            ' blank. The final query must list only four IDs, so
                                                                            ' E2 is saved and the blank one is not.
                                                                            For Each id In {"E2", ""}
                                                                                grid.ToolStripMenuItem13.PerformClick()             ' Records > Add New Record
                                                                                If id <> "" Then grid.dgv.CurrentRow.Cells("CashierID").Value = id
                                                                            Next
                                                                            grid.SaveToolStripButton.PerformClick()
                                                                        Finally
                                                                            ' The editor is closed even if a step throws. The
                                                                            ' menu click then returns and a failed assertion
                                                                            ' shows up, rather than the test hanging on an open
                                                                            ' modal form.
                                                                            f.Close()
                                                                        End Try
                                                                    End Sub))
            office.ToolStripMenuItem5.PerformClick()
            Assert.Contains("Database Table Saved", boxes.Texts)
        End Using
        Assert.Equal(4, rows)                                                                         ' D1, D2, E1 and the new-row line
        Assert.Equal("D1,D2,E1,E2", Sql(store & "Inventory.db3", "SELECT group_concat(CashierID) FROM Employee"))
    End Sub

    <Fact>
    Public Sub AnEmptiedTextCellIsKeptEmptyAndATooLongCodeIsRefused()
        Dim store = NewOffice()
        Sql(store & "Inventory.db3", "INSERT INTO Products (ProductCode, DescriptionOne) VALUES ('P1', 'Mug')")
        Dim emptied As Object = Nothing
        ' Mimics typing into a cell: make it current, begin editing, set the editing control's
        ' text, then call the grid's protected Enter-key handler to commit the entry.
        Dim enter = Sub(grid As DataGridView, column As String, text As String)
                        grid.CurrentCell = grid.Rows(0).Cells(column)
                        grid.BeginEdit(True)
                        grid.EditingControl.Text = text
                        GetType(DataGridView).GetMethod("ProcessEnterKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {Keys.Enter})
                    End Sub
        Using office As New ZMain, boxes As New ModalAnswers(WhenUp(Sub(f)
                                                                        Dim grid = DirectCast(f, zMainDBForm)
                                                                        Try
                                                                            enter(grid.dgv, "DescriptionOne", "")
                                                                            ' Read before the next entry. It shows that the
                                                                            ' emptied cell holds an empty string, not a null
                                                                            ' value.
                                                                            emptied = grid.dgv.Rows(0).Cells("DescriptionOne").Value
                                                                            ' Nineteen characters, one more than the limit of 18
                                                                            ' that the refusal message names for ProductCode.
                                                                            enter(grid.dgv, "ProductCode", New String("C"c, 19))
                                                                            ' The refused code is abandoned, so the save carries
                                                                            ' the emptied description and P1 keeps its code.
                                                                            grid.dgv.CancelEdit()
                                                                            grid.SaveToolStripButton.PerformClick()
                                                                        Finally
                                                                            f.Close()
                                                                        End Try
                                                                    End Sub))
            office.ProductsTableToolStripMenuItem.PerformClick()
            Assert.Contains("Field Size Limit for ProductCode = 18", boxes.Texts)
        End Using
        Assert.Equal("", emptied)
        ' IFNULL makes the filter match a description that is either empty or null. Getting P1
        ' back shows the row kept its code and lost its text.
        Assert.Equal("P1", Sql(store & "Inventory.db3", "SELECT ProductCode FROM Products WHERE IFNULL(DescriptionOne, '') = ''"))
    End Sub

    <Fact>
    Public Sub MonthCloseMovesTheMonthAndZeroesItYearCloseAndLifeClearZeroTheirs()
        Dim db = NewOffice() & "Inventory.db3"
        ' Records 5, 105 and 205 each start at 40. The assertions read 105 for the month close and
        ' 205 for the year close, and record 5 is checked at the end as untouched.
        Sql(db, "UPDATE SalesTotals SET CurrentTotals = 40 WHERE Record IN (5, 105, 205)")
        Sql(db, "INSERT INTO Products (ProductCode, MonthSales, YearSales, LifeSales) VALUES ('P1', 10, 20, 30)")
        Sql(db, "INSERT INTO Employee (CashierID, MonthSales, YearSales, LifeSales) VALUES ('E1', 10, 20, 30)")
        Using office As New ZMain, boxes As New ModalAnswers()
            ' Closing January copies record 105's 40 into its January column and zeroes
            ' CurrentTotals. Product MonthSales drops from 10 to 0, while YearSales stays 20.
            office.JanuaryToolStripMenuItem.PerformClick()
            Assert.Equal(40D, Sql(db, "SELECT January FROM SalesTotals WHERE Record = 105"))
            Assert.Equal(0D, Sql(db, "SELECT CurrentTotals FROM SalesTotals WHERE Record = 105"))
            Assert.Equal(0D, Sql(db, "SELECT MonthSales FROM Products"))
            Assert.Equal(20D, Sql(db, "SELECT YearSales FROM Products"))
            office.FebruaryToolStripMenuItem.PerformClick()                                        ' nothing left to close
            Assert.Equal(0D, Sql(db, "SELECT February FROM SalesTotals WHERE Record = 105"))
            office.ToolStripMenuItem3.PerformClick()                                                ' close year
            Assert.Equal(0D, Sql(db, "SELECT CurrentTotals FROM SalesTotals WHERE Record = 205"))
            ' The sum of the employee's year and month sales, so 0 means both were zeroed.
            ' LifeSales is checked separately and stays 30 until the clear.
            Assert.Equal(0D, Sql(db, "SELECT YearSales + MonthSales FROM Employee"))
            Assert.Equal(30D, Sql(db, "SELECT LifeSales FROM Products"))
            office.ToolStripMenuItem4.PerformClick()                                                ' clear life sales
            Assert.Equal(0D, Sql(db, "SELECT LifeSales FROM Products"))
            Assert.Equal(0D, Sql(db, "SELECT LifeSales FROM Employee"))
            Assert.Equal(40D, Sql(db, "SELECT CurrentTotals FROM SalesTotals WHERE Record = 5"))    ' the shift stays
            ' With no answers queued, each of the six dialogs from the four menu items was closed
            ' with OK. Any extra or missing box changes this count.
            Assert.Equal(6, boxes.Texts.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ClearingByDateRemovesOnlyRowsOnOrBeforeTheDate()
        Dim db = NewOffice() & "History.db3"
        Sql(db, "INSERT INTO ProductHistory (ProductCode, TransactionDate) VALUES ('OLD', '2024-01-31'), ('NEW', '2024-02-01')")
        ' Answers are taken in turn. The first run gets a date without zero padding, and the box
        ' it raises gets OK. The second run gets a zero-padded date; any later box falls back to
        ' OK.
        Using office As New ZMain, boxes As New ModalAnswers("2024-1-31", DialogResult.OK, "2024-01-31")
            office.ToolStripMenuItem7.PerformClick()                                                ' malformed date: refused
            Assert.Equal(2L, Sql(db, "SELECT COUNT(*) FROM ProductHistory"))
            office.ToolStripMenuItem7.PerformClick()
        End Using
        ' Only NEW is left. The row dated on the given day is removed along with the earlier one,
        ' while the row dated one day after it survives.
        Assert.Equal("NEW", Sql(db, "SELECT ProductCode FROM ProductHistory"))
        Sql(POSPath & "Inventory.db3", "INSERT INTO TaxExempt (CustomerCode, TransactionDate) VALUES ('C1', '2024-01-01')")
        ' These are shared globals, so the finally block sets them back to 0 for later tests. With
        ' the employee at level 1 and pubPassLevels(81) at 5, the clear must be refused.
        sys(12) = 1 : EmployeeLevel = 1 : pubPassLevels(81) = 5
        Try
            Using office As New ZMain, boxes As New ModalAnswers("2024-01-31", DialogResult.OK)
                office.ToolStripMenuItem10.PerformClick()                                           ' clear tax exempt, below the level
                ' Single requires the refusal to be the only box, so no date input was shown
                ' before it. The count that follows shows the TaxExempt row is still there.
                Assert.StartsWith("Your Password Level does not allow this.", boxes.Texts.Single())
            End Using
            Assert.Equal(1L, Sql(POSPath & "Inventory.db3", "SELECT COUNT(*) FROM TaxExempt"))
        Finally
            sys(12) = 0 : EmployeeLevel = 0 : pubPassLevels(81) = 0
        End Try
    End Sub

    <Fact>
    Public Sub ProfitValueAndStatusReportsAreWrittenEvenForUnnamedDepartments()
        Dim store = NewOffice()
        ' Department 2 gets a stored name in Vsys 12002, and the name row for department 3 is
        ' deleted. One department in the reports therefore has a name, and the other must fall
        ' back to the generated label the assertions expect.
        Sql(store & "RPOS.db3", "DELETE FROM Variables WHERE Vsys = 12003")
        Sql(store & "RPOS.db3", "UPDATE Variables SET StringVar = 'Hardware' WHERE Vsys = 12002")
        ' P1 is in department 2 with year sales 10, quantity 2, cost 3, stock 4 and price 5. P2 is
        ' in department 3 with year sales 30, quantity 1, cost 10, stock -1 and price 20.
        Sql(store & "Inventory.db3", "INSERT INTO Products (ProductCode, TypeCode, DepartmentNumber, DaySales, MonthSales, YearSales, DayQty, MonthQty, YearQty, CurrentCost, InventoryQuantity, StandardPrice) " &
            "VALUES ('P1', 0, 2, 10, 10, 10, 2, 2, 2, 3, 4, 5), ('P2', 0, 3, 30, 30, 30, 1, 1, 1, 10, -1, 20)")
        Using office As New ZMain, boxes As New ModalAnswers()
            office.ProfitReportToolStripMenuItem.PerformClick()
            office.InventoryValueReportToolStripMenuItem.PerformClick()
            office.ToolStripMenuItem24.PerformClick()
            ' None of the three reports may show a dialog with a null-reference message.
            Assert.All(boxes.Texts, Sub(t) Assert.DoesNotContain("Object reference", t))
        End Using
        Dim profit = File.ReadAllText(LocalPath & "/TempData/profitrpt.txt")
        Assert.Contains("Dept 2 - Hardware:", profit)
        Assert.Contains("Dept 3 - Department 3:", profit)
        ' Year sales are 10 + 30 = 40. Cost is 2 × 3 + 1 × 10 = 16. Profit is 40 − 16 = 24.
        Assert.Matches("Year Total\s+40\.00\s+16\.00\s+24\.00", profit)
        ' Department 2 holds only P1, with 4 in stock: 4 × 3 = 12.00 at cost and 4 × 5 = 20.00 at
        ' price. The optional dot accepts the quantity with or without a trailing point.
        Assert.Matches("2-Hardware\s+4\.?\s+12\.00\s+20\.00", File.ReadAllText(LocalPath & "/TempData/valuerpt.txt"))
        ' P2's stock of -1 is the only negative quantity.
        Assert.Contains("Number of Line Items Showing a Negative Inventory Quantity: 1", File.ReadAllText(LocalPath & "/TempData/deptrpt.txt"))
    End Sub

    <Fact>
    Public Sub DepartmentPieGetsTheDepartmentsShares()
        Dim store = NewOffice()
        Sql(store & "Inventory.db3", "INSERT INTO Products (ProductCode, TypeCode, DepartmentNumber, DaySales, MonthSales, YearSales) VALUES ('P1', 0, 2, 25, 25, 25), ('P2', 0, 3, 75, 75, 75)")
        ' The string is typed into the first input box. The last dialog must be the chart titled
        ' Department Share.
        Using office As New ZMain, boxes As New ModalAnswers("2")
            office.ToolStripMenuItem15.PerformClick()
            Assert.Equal("Department Share", boxes.Texts.Last())
        End Using
        ' Department 2's sales of 25 out of 25 + 75 = 100 must show up in pubPassToFormInt at
        ' indexes 0 and 5.
        Assert.Equal(25D, pubPassToFormInt(0))
        Assert.Equal(25D, pubPassToFormInt(5))
    End Sub

    <Fact>
    Public Sub ExportWritesTheProductsAndImportReadsThemBackButRefusesAMalformedFile()
        Dim store = NewOffice()
        Sql(store & "Inventory.db3", "INSERT INTO Products (ProductCode, DescriptionOne, StandardPrice, InventoryQuantity, DepartmentNumber, LifeSales) VALUES ('P1', 'Mug', 2.5, 4, 7, 99)")
        Using office As New ZMain, boxes As New ModalAnswers()
            office.ExportProductsToolStripMenuItem.PerformClick()
        End Using
        Dim exported = File.ReadAllLines(store & "export.csv")
        Assert.Equal("""P1"",""Mug"","""","""","""","""",4,2.5,0,7,0", exported(1))
        ' The import file keeps the header, changes P1's stock and price to 9 and 3, and adds P9
        ' with its own values.
        File.WriteAllLines(store & "in.csv", {exported(0), exported(1).Replace(",4,2.5,", ",9,3,"), """P9"",""Tray"","""","""","""","""",1,6,2,1,0"})
        ' A row with only four fields, which must be refused before any row is written.
        File.WriteAllText(store & "bad.csv", """P5"",""Bowl"",1,2" & vbCrLf)
        ' PassBackFromFormByte is 0 for this product import. The customer test sets it to 1 for
        ' its import and resets it afterwards.
        PassBackFromFormByte = 0
        Using import As New ZImport, boxes As New ModalAnswers()
            import.Show()
            ' ImportFile returns the number of rows imported. That is 0 for the refused file, and
            ' 2 for in.csv: P1 and P9, with the header not counted.
            Assert.Equal(0, import.ImportFile(store & "bad.csv"))
            Assert.StartsWith("Not enough fields in record: 1", boxes.Texts.Single())
            Assert.Equal(2, import.ImportFile(store & "in.csv"))
        End Using
        Assert.Equal(2L, Sql(store & "Inventory.db3", "SELECT COUNT(*) FROM Products"))
        Assert.Equal(9D, Sql(store & "Inventory.db3", "SELECT InventoryQuantity FROM Products WHERE ProductCode = 'P1'"))
        ' The file carries no LifeSales, so after the update P1 still has the 99 it had before the
        ' export.
        Assert.Equal(99D, Sql(store & "Inventory.db3", "SELECT LifeSales FROM Products WHERE ProductCode = 'P1'"))
        Assert.Equal(0L, Sql(store & "Inventory.db3", "SELECT TypeCode FROM Products WHERE ProductCode = 'P9'"))
    End Sub

    <Fact>
    Public Sub CustomersAreExportedAndImported()
        Dim store = NewOffice()
        Sql(store & "Inventory.db3", "INSERT INTO Customers (CustomerCode, LastName, City) VALUES ('C1', 'Smith', 'Paris')")
        Using office As New ZMain, boxes As New ModalAnswers()
            office.ExportCustomersToolStripMenuItem.PerformClick()
        End Using
        Dim exported = File.ReadAllLines(store & "export.csv")
        Assert.Equal("""C1"",""Smith"","""","""","""",""Paris"","""","""","""",""""", exported(1))
        ' Only the data line is written, with no header, and C1 renamed C2, so ImportFile is
        ' expected to add one customer.
        File.WriteAllLines(store & "in.csv", {exported(1).Replace("C1", "C2")})
        ' Set to 1 for this import; the shared flag goes back to 0 right after, as the product
        ' tests expect.
        PassBackFromFormByte = 1
        Using import As New ZImport, boxes As New ModalAnswers()
            import.Show()
            Assert.Equal(1, import.ImportFile(store & "in.csv"))
        End Using
        PassBackFromFormByte = 0
        Assert.Equal("Paris", Sql(store & "Inventory.db3", "SELECT City FROM Customers WHERE CustomerCode = 'C2'"))
    End Sub

    <Fact>
    Public Sub AsciiTestNamesTheRecordWithTheWrongFieldCount()
        Dim store = NewOffice()
        ' The first record has two fields and the second has three. With 2 given as the expected
        ' count, the report must name record 2.
        File.WriteAllLines(store & "t.csv", {"A,1", "B,2,3"})
        Dim test = Sub(f As Form)
                       Dim ascii = DirectCast(f, ZAsciiTest)
                       ascii.TextBox1.Text = store & "t.csv"
                       ascii.TextBox2.Text = "2"
                       ascii.Button1.PerformClick()
                       ascii.Close()
                   End Sub
        Using office As New ZMain, boxes As New ModalAnswers(WhenUp(test))
            office.ToolStripMenuItem1.PerformClick()
            ' Texts(0) is the ASCII test form itself, and Texts(1) is the box its button raises.
            Assert.StartsWith("Too many fields in record: 2", boxes.Texts(1))
        End Using
    End Sub

    <Fact>
    Public Sub DepartmentNamesAreWrittenToTheProducts()
        Dim store = NewOffice()
        ' The tests store a department's name in Vsys 12000 plus its number, so 12004 names
        ' department 4, the department P1 is in.
        Sql(store & "RPOS.db3", "UPDATE Variables SET StringVar = 'Garden' WHERE Vsys = 12004")
        Sql(store & "Inventory.db3", "INSERT INTO Products (ProductCode, DepartmentNumber) VALUES ('P1', 4)")
        Using office As New ZMain, boxes As New ModalAnswers()
            office.WriteDepartmentNamesToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal("Garden", Sql(store & "Inventory.db3", "SELECT DepartmentName FROM Products"))
    End Sub

    <Fact>
    Public Sub EzInventoryFileAddsSubtractsAndReplaces()
        Dim store = NewOffice()
        Sql(store & "Inventory.db3", "INSERT INTO Products (ProductCode, InventoryQuantity) VALUES ('P1', 10)")
        File.WriteAllLines(store & "ez.txt", {"""P1"",3", """NONE"",1"})
        ' Radio buttons 2, 3 and 1 are used in that order. Each run opens its own ZMain and
        ' answers, so the sync form is Texts(0) and its result box is Texts(1).
        For Each way In {2, 3, 1}
            Dim run = Sub(f As Form)
                          Dim sync = DirectCast(f, zInventorySync)
                          ' The private FileName field and TextBox1 both get the path.
                          GetType(zInventorySync).GetField("FileName", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(sync, store & "ez.txt")
                          sync.TextBox1.Text = store & "ez.txt"
                          DirectCast(sync.Controls.Find("RadioButton" & way, True)(0), RadioButton).Checked = True
                          sync.Button1.PerformClick()
                          sync.Close()
                      End Sub
            Using office As New ZMain, boxes As New ModalAnswers(WhenUp(run))
                office.SyncEZInventoryFileToolStripMenuItem.PerformClick()
                Assert.StartsWith("All record lengths tested correct.", boxes.Texts(1))
            End Using
        Next
        Assert.Equal(3D, Sql(store & "Inventory.db3", "SELECT InventoryQuantity FROM Products"))        ' 10 + 3 - 3, then 3
        ' The code with no product is written to EZInvLog.txt and not applied.
        Assert.Contains("NONE - is not a record", File.ReadAllText(store & "EZInvLog.txt"))
    End Sub

    <Fact>
    Public Sub LookupAndRemoteDatabasesListTheProducts()
        Dim store = NewOffice()
        Sql(store & "Inventory.db3", "INSERT INTO Products (ProductCode, DescriptionOne, StandardPrice, TypeCode) VALUES ('P1', 'Mug', 2.5, 0), ('X', 'Kit', 1, 2)")
        ' One answer serves both create forms: press Button1, then close the form.
        Dim create = WhenUp(Sub(f)
                                                      DirectCast(f.Controls.Find("Button1", True)(0), Button).PerformClick()
                                                      f.Close()
                                                  End Sub)
        ' In between, the single box after the first create form is answered OK.
        Using office As New ZMain, boxes As New ModalAnswers(create, DialogResult.OK, create)
            office.CreateItemLookupDatabaseToolStripMenuItem.PerformClick()
            office.CreateRemoteDatabaseToolStripMenuItem.PerformClick()
        End Using
        For Each name In {"lookup", "remote"}
            Dim db = LocalPath & "/TrnsFiles/" & name & ".db3"
            ' Items holds P1 with its description and its price with two decimals. Product X, with
            ' TypeCode 2, is not listed, as the count below confirms.
            Assert.Equal("Mug|2.50", Sql(db, "SELECT arg2 || '|' || arg3 FROM Items WHERE arg1 = 'P1'"))
            Assert.Equal(2L, Sql(db, "SELECT COUNT(*) FROM Items"))                                  ' and the version row
        Next
    End Sub

    <Fact>
    Public Sub RemoteTransactionFilesAreDeleted()
        ' NewOffice returns the POSData folder, so removing that part leaves the store root.
        Dim folder = NewOffice().Replace("POSData/", "")
        ' In the store root, a relative symbolic link is created whose name is the program's fixed
        ' Windows-style folder path and which points to TrnsFiles. The program's path then
        ' resolves inside the test folder.
        Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("ln", "-s TrnsFiles ""c:\BriraRoV4\TrnsFiles\\""") With {.WorkingDirectory = folder, .UseShellExecute = False}).WaitForExit()
        File.WriteAllText(folder & "TrnsFiles/1.rmt", "P1")                                            ' as the build links it
        File.WriteAllText(folder & "TrnsFiles/1.txt", "keep")
        Dim before = Directory.GetCurrentDirectory()
        ' The link only resolves from the store root, so the current directory is switched there
        ' for the click and restored in the finally block.
        Directory.SetCurrentDirectory(folder)
        Try
            Using office As New ZMain
                office.ToolStripMenuItem23.PerformClick()
            End Using
        Finally
            Directory.SetCurrentDirectory(before)
        End Try
        ' The .rmt file is deleted, and the .txt file in the same folder is kept.
        Assert.Equal({"1.txt"}, Directory.GetFiles(folder & "TrnsFiles").Select(Function(f) Path.GetFileName(f)))
    End Sub

    <Fact>
    Public Sub ReportQueriesAreMadeSavedRedatedAndReopened()
        Dim store = NewOffice()
        ' Two of the three products are on or after the query's cutoff, and a single product is on
        ' or after the later date the redate step uses.
        Sql(store & "Inventory.db3", "INSERT INTO Products (ProductCode, DateLastSale) VALUES ('P1', '2023-12-31'), ('P2', '2024-03-01'), ('P3', '2024-07-01')")
        Dim rows As New List(Of Integer)
        ' Makes a query, saves it, redates it and reopens the saved one. The grid's row count
        ' after each step goes into rows.
        Dim work = WhenUp(Sub(f)
                              Dim grid = DirectCast(f, zMainDBForm)
                              grid.NewReportQueryToolStripMenuItem.PerformClick()
                              rows.Add(grid.dgv.Rows.Count)
                              grid.SaveCurrentReportQueryToolStripMenuItem.PerformClick()
                              grid.ToolStripMenuItem18.PerformClick()
                              rows.Add(grid.dgv.Rows.Count)
                              grid.OpenSaveReportQueryToolStripMenuItem.PerformClick()
                              rows.Add(grid.dgv.Rows.Count)
                              f.Close()
                          End Sub)
        ' Answers in turn: the editor gets work; zSQLmaker gets the SELECT; the name Recent is
        ' typed into the next box; zCommission gets a later date; zSQLLookup opens the first saved
        ' query.
        Using office As New ZMain, boxes As New ModalAnswers(work,
                CType(Sub(f)
                          DirectCast(f, zSQLmaker).TextBox1.Text = "SELECT ProductCode FROM Products WHERE DateLastSale >= '2024-01-01'"
                          DirectCast(f, zSQLmaker).Button1.PerformClick()
                      End Sub, Action(Of Form)), "Recent",
                CType(Sub(f)
                          DirectCast(f, zCommission).DateTimePicker1.Value = New Date(2024, 6, 1)
                          DirectCast(f, zCommission).Button1.PerformClick()
                      End Sub, Action(Of Form)),
                CType(Sub(f)
                          DirectCast(f, zSQLLookup).ListBox1.SelectedIndex = 0
                          DirectCast(f, zSQLLookup).Button1.PerformClick()
                      End Sub, Action(Of Form)))
            office.ProductsTableToolStripMenuItem.PerformClick()
        End Using
        ' Two rows for the new query, one after redating to the later date, and two again once the
        ' saved query is reopened unchanged.
        Assert.Equal({2, 1, 2}, rows)
        ' The saved row keeps DBTableNumber 1 and the original query text.
        Assert.Equal("1|SELECT ProductCode FROM Products WHERE DateLastSale >= '2024-01-01'", Sql(store & "Inventory.db3", "SELECT DBTableNumber || '|' || Query FROM QueryDB WHERE QueryName = 'Recent'"))
    End Sub

    <Fact>
    Public Sub AnUpdateQueryRunsAfterTheBackup()
        Dim store = NewOffice()
        Sql(store & "Inventory.db3", "INSERT INTO Products (ProductCode, StandardPrice) VALUES ('P1', 2)")
        ' Answers in turn: the editor runs its update-query item and closes; the second dialog
        ' gets Yes; the third is left as it is by an action that does nothing; the fourth,
        ' zSQLmaker, gets the UPDATE.
        Using office As New ZMain, boxes As New ModalAnswers(WhenUp(Sub(f)
                                                                        DirectCast(f, zMainDBForm).ExecuteUpdateQueryToolStripMenuItem.PerformClick()
                                                                        f.Close()
                                                                    End Sub), DialogResult.Yes, CType(Sub(f) Return, Action(Of Form)),
                                                             CType(Sub(f)
                                                                       DirectCast(f, zSQLmaker).TextBox1.Text = "UPDATE Products SET StandardPrice = 7"
                                                                       DirectCast(f, zSQLmaker).Button1.PerformClick()
                                                                   End Sub, Action(Of Form)))
            office.ProductsTableToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal(7D, Sql(store & "Inventory.db3", "SELECT StandardPrice FROM Products"))
        ' The backup file is named after today's day of the month, for example Inventory.15 on the
        ' 15th. It still holds the old price 2 while the live table has 7.
        Assert.Equal(2D, Sql(store & "Backup/Inventory." & Today.Day, "SELECT StandardPrice FROM Products"))
    End Sub

    <Fact>
    Public Sub TheEditorSumsCountsFindsAndDeletesRows()
        Dim store = NewOffice()
        Sql(store & "Inventory.db3", "INSERT INTO Products (ProductCode, DescriptionOne, StandardPrice) VALUES ('P1', 'Mug', 2), ('P2', 'Cup', 3.5)")
        Dim found As Integer = -1
        ' Answers in turn: the editor runs the work; the sum box and the count box get OK; cup is
        ' typed for the search; the fifth dialog gets No.
        Using office As New ZMain, boxes As New ModalAnswers(WhenUp(Sub(f)
                                                                        Dim grid = DirectCast(f, zMainDBForm)
                                                                        grid.dgv.CurrentCell = grid.dgv.Rows(0).Cells("StandardPrice")
                                                                        grid.SumCurrentColumnToolStripMenuItem.PerformClick()
                                                                        ' The sum of StandardPrice over both rows is 2 + 3.5
                                                                        ' = 5.50, and the next box reports a count of 2
                                                                        ' rows.
                                                                        grid.ToolStripMenuItem10.PerformClick()
                                                                        grid.FindToolStripMenuItem.PerformClick()
                                                                        ' Find, given cup, must leave row 1 (Cup) as the
                                                                        ' current cell.
                                                                        found = grid.dgv.CurrentCell.RowIndex
                                                                        grid.dgv.ClearSelection()
                                                                        grid.dgv.Rows(0).Selected = True
                                                                        ' Only row 0 is selected before the delete item is
                                                                        ' pressed, so the save leaves P2 alone.
                                                                        grid.ToolStripMenuItem3.PerformClick()
                                                                        grid.SaveToolStripButton.PerformClick()
                                                                        f.Close()
                                                                    End Sub), DialogResult.OK, DialogResult.OK, "cup", DialogResult.No)
            office.ProductsTableToolStripMenuItem.PerformClick()
            Assert.Equal({"5.50", "There are 2 records (rows) in this database table (records returned if a Query)."}, boxes.Texts.Skip(1).Take(2))
        End Using
        Assert.Equal(1, found)
        Assert.Equal("P2", Sql(store & "Inventory.db3", "SELECT group_concat(ProductCode) FROM Products"))
    End Sub

    <Fact>
    Public Sub ProductHistoryIsFilteredAndCombinedByCode()
        Dim store = NewOffice()
        Sql(store & "History.db3", "INSERT INTO ProductHistory (ProductCode, Quantity, SalesValue, TransactionDate) VALUES ('P1', 1, 2, '2024-01-05'), ('P1', 2, 4, '2024-01-06'), ('P2', 1, 9, '2024-02-01')")
        Dim results As New List(Of String)
        Using office As New ZMain, boxes As New ModalAnswers(WhenUp(Sub(f)
                                                                        Dim grid = DirectCast(f, zMainDBForm)
                                                                        ' The first item opens zFilter with P1, which leaves
                                                                        ' P1's two rows.
                                                                        grid.ToolStripMenuItem20.PerformClick()
                                                                        results.Add(grid.dgv.Rows.Count.ToString)
                                                                        ' The second item opens zCommission with a range
                                                                        ' that holds both P1 rows and not P2's. The rows
                                                                        ' combine into one with TotalQuantity 1 + 2 = 3.
                                                                        grid.ToolStripMenuItem19.PerformClick()
                                                                        results.Add(grid.dgv.Rows.Count & " " & grid.dgv.Rows(0).Cells("TotalQuantity").Value.ToString)
                                                                        f.Close()
                                                                    End Sub),
                                                             CType(Sub(f)
                                                                       DirectCast(f, zFilter).TextBox1.Text = "P1"
                                                                       DirectCast(f, zFilter).Button1.PerformClick()
                                                                   End Sub, Action(Of Form)),
                                                             CType(Sub(f)
                                                                       DirectCast(f, zCommission).DateTimePicker1.Value = New Date(2024, 1, 1)
                                                                       DirectCast(f, zCommission).DateTimePicker2.Value = New Date(2024, 1, 31)
                                                                       DirectCast(f, zCommission).Button1.PerformClick()
                                                                   End Sub, Action(Of Form)))
            office.ProductHistoryToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal({"2", "1 3"}, results)
    End Sub

    <Fact>
    Public Sub ProductToolsClearColumnsShowOrderColumnsAndPutAProductOnATouchButton()
        Dim store = NewOffice()
        Sql(store & "Inventory.db3", "INSERT INTO Products (ProductCode, DescriptionOne, TypeCode, BarCodeQuantity, PromotionalOnOff, ProductImage) VALUES ('P1', 'Mug', 0, 4, 1, 'mug.png')")
        Dim columns As Integer
        Using office As New ZMain, boxes As New ModalAnswers(WhenUp(Sub(f)
                                                                        Dim grid = DirectCast(f, zMainDBForm)
                                                                        grid.ClearBarCodeLabelsColumnToolStripMenuItem.PerformClick()
                                                                        grid.ClearPromortionalOnOffColumnToolStripMenuItem.PerformClick()
                                                                        ' Makes column 1 of the only row current before the
                                                                        ' transfer item is pressed.
                                                                        grid.dgv.CurrentCell = grid.dgv.Rows(0).Cells(1)
                                                                        grid.TransferToClickTouchDatabaseToolStripMenuItem.PerformClick()
                                                                        grid.ToolStripMenuItem17.PerformClick()
                                                                        columns = grid.dgv.Columns.Count
                                                                        f.Close()
                                                                    End Sub),
                                                             CType(Sub(f)
                                                                       ' Index 2 of the second combo box puts the product
                                                                       ' on touch key 3, the key the assertion reads.
                                                                       DirectCast(f, zTranstoTouch).ComboBox2.SelectedIndex = 2
                                                                       DirectCast(f, zTranstoTouch).Button1.PerformClick()
                                                                   End Sub, Action(Of Form)))
            office.ProductsTableToolStripMenuItem.PerformClick()
        End Using
        ' BarCodeQuantity 4 and PromotionalOnOff 1 must both be 0, so their sum is 0.
        Assert.Equal(0L, Sql(store & "Inventory.db3", "SELECT BarCodeQuantity + PromotionalOnOff FROM Products"))
        Assert.Equal("P1|Mug|mug.png", Sql(store & "Touch.db3", "SELECT ProductCode || '|' || Text || '|' || Image FROM Touch WHERE Key = 3"))
        Assert.Equal(11, columns)
    End Sub

    <Fact>
    Public Sub CurrentSalesReportIsWrittenThroughCloseReg()
        Dim store = NewOffice()
        wpwptend(0) = "CASH"
        Using office As New ZMain, boxes As New ModalAnswers()
            office.DMSRToolStripMenuItem.PerformClick()
        End Using
        ' TESTPC is the pubPCName that NewOffice sets, and CASH is the tender name set above.
        Assert.Contains("Daily Sales Report   TESTPC", File.ReadAllText(store & "eDMSR.txt"))
    End Sub

    <Fact>
    Public Sub QuickFormsAddAProductAdjustItsStockAndPrice()
        Dim store = NewOffice()
        Using office As New ZMain, boxes As New ModalAnswers(
                CType(Sub(f)
                          Dim q = DirectCast(f, zQuickProduct)
                          q.TextBox1.Text = "P1" : q.TextBox2.Text = "Mug" : q.TextBox3.Text = "2.50" : q.TextBox4.Text = "3" : q.TextBox5.Text = "1" : q.TextBox6.Text = "5"
                          q.Button1.PerformClick() : q.Close()
                      End Sub, Action(Of Form)),
                CType(Sub(f)
                          Dim q = DirectCast(f, zQuickInventory)
                          q.TextBox1.Text = "P1" : q.TextBox2.Text = "-2"
                          q.Button1.PerformClick() : q.Close()
                      End Sub, Action(Of Form)),
                CType(Sub(f)
                          Dim q = DirectCast(f, zQuickPrice)
                          q.TextBox1.Text = "P1" : q.Button3.PerformClick()
                          q.TextBox2.Text = "abc" : q.Button1.PerformClick()                     ' not a price: nothing written, form kept
                          q.TextBox2.Text = "4" : q.TextBox3.Text = "1.25"
                          q.Button1.PerformClick() : q.Close()
                      End Sub, Action(Of Form)))
            ' The three menu items open zQuickProduct, zQuickInventory and zQuickPrice in turn,
            ' and each is answered by the action in the same position in the queue.
            office.ToolStripMenuItem9.PerformClick()
            office.ToolStripMenuItem13.PerformClick()
            office.ToolStripMenuItem22.PerformClick()
        End Using
        Assert.Equal("Mug|3|0|3|4|1.25", Sql(store & "Inventory.db3", "SELECT DescriptionOne || '|' || DepartmentNumber || '|' || TypeCode || '|' || InventoryQuantity || '|' || StandardPrice || '|' || CurrentCost FROM Products"))
    End Sub

    <Fact>
    Public Sub TaxCalculatorDefragAndCommissionsWork()
        Dim store = NewOffice()
        Sql(store & "Inventory.db3", "INSERT INTO Employee (CashierID, MonthCommissionProducts) VALUES ('E1', 12)")
        Dim seen As New List(Of String)
        Using office As New ZMain, boxes As New ModalAnswers(
                CType(Sub(f)
                          Dim t = DirectCast(f, zTaxCalc)
                          ' A tax-inclusive 110 at 10 percent splits into 110 / 1.10 = 100.00
                          ' before tax and 10.00 of tax.
                          t.TextBox1.Text = "110" : t.TextBox2.Text = "10" : t.Button1.PerformClick()
                          seen.Add(t.Label3.Text) : t.Close()
                      End Sub, Action(Of Form)),
                CType(Sub(f)
                          Dim d = DirectCast(f, zDefrag)
                          d.Button1.PerformClick()
                          ' Once the defrag button has run, item 1 of the list must be the line
                          ' for Inventory.db3.
                          seen.Add(d.ListBox1.Items(1).ToString) : d.Close()
                      End Sub, Action(Of Form)),
                CType(Sub(f)
                          ' The grid's first row must show E1's MonthCommissionProducts of 12.
                          seen.Add(DirectCast(f, zCommission2).DataGridView1.Rows(0).Cells("MonthCommissionProducts").Value.ToString) : f.Close()
                      End Sub, Action(Of Form)))
            office.InclusiveTaxCalculatorToolStripMenuItem.PerformClick()
            office.DefragDatabasesToolStripMenuItem.PerformClick()
            office.EmployeeCommissionsToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal({"Price before Tax:  100.00" & vbLf & "Tax:  10.00", "Inventory.db3  done", "12"}, seen)
    End Sub

    <Fact>
    Public Sub DepartmentNamesGridIsPrinted()
        Dim store = NewOffice()
        ' The name is unique to this run and is stored as department 5's name in Vsys 12005.
        ' Printed uses it to tell this run's PDF apart from others in the folder.
        Dim marker = "Dept" & Guid.NewGuid().ToString("N").Substring(0, 10)
        Sql(store & "RPOS.db3", "UPDATE Variables SET StringVar = @p0 WHERE Vsys = 12005", marker)
        Dim since = Date.UtcNow
        Dim numbers As New List(Of Object)
        Using office As New ZMain, boxes As New ModalAnswers(WhenUp(Sub(f)
                                                                        numbers.AddRange(DirectCast(f, zMainDBForm).dgv.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(0).FormattedValue))
                                                                        DirectCast(f, zMainDBForm).PrintToolStripButton.PerformClick()
                                                                        f.Close()
                                                                    End Sub))
            office.DepartmentNamesToolStripMenuItem.PerformClick()
            Assert.Equal({"Department Names"}, boxes.Texts)
        End Using
        ' The grid lists departments 1 to 99, compared as formatted text.
        Assert.Equal(Enumerable.Range(1, 99).Select(Function(n) CObj(n.ToString)), numbers)
        ' Printed polls for up to 30 seconds for exactly one PDF, written since the click, that
        ' contains the marker.
        Assert.Single(Printed(marker, since))
    End Sub

    <Fact>
    Public Sub AboutShowsTheDottedVersion()
        NewOffice()
        Dim version As String = ""
        Using office As New ZMain, boxes As New ModalAnswers(CType(Sub(f)
                                                                       ' Label2 of the about box holds the version text
                                                                       ' that the assertion compares.
                                                                       version = DirectCast(f, AboutBox1).Label2.Text
                                                                       f.Close()
                                                                   End Sub, Action(Of Form)))
            office.AbourtBriraRoToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal("Version 4.0.6.1", version)
    End Sub
    <Fact>
    Public Sub EveryTableTheOfficeOffersOpensAndASavedTouchTableReloadsTheButtons()
        Dim store = NewOffice()
        Dim office As New ZMain
        Dim titles As New List(Of String)
        Try
            ' One ZMain serves every item, and each click is answered by closing the editor at
            ' once, so only each editor's title is collected.
            For Each item In {office.ProductsTableToolStripMenuItem, office.CustomersToolStripMenuItem, office.ToolStripMenuItem17, office.ToolStripMenuItem5,
                              office.TransactionLogToolStripMenuItem, office.ProductHistoryToolStripMenuItem, office.SalesTotalsToolStripMenuItem, office.TaxExemptToolStripMenuItem,
                              office.CardSalesLogToolStripMenuItem, office.PaidOutToolStripMenuItem, office.DepartmentNamesToolStripMenuItem}
                ' A new ModalAnswers for each item starts with an empty set of seen dialogs and a
                ' new queue.
                Using boxes As New ModalAnswers(WhenUp(Sub(f) f.Close()))
                    item.PerformClick()
                    titles.AddRange(boxes.Texts)
                End Using
            Next
            ' Saving a changed Text for touch key 1 must write Pears and set PassBackFromOffice to
            ' 1, as the final assertions check.
            Using boxes As New ModalAnswers(WhenUp(Sub(f)
                                                       Dim grid = DirectCast(f, zMainDBForm)
                                                       grid.dgv.CurrentCell = grid.dgv.Rows(0).Cells("Text")
                                                       grid.dgv.CurrentCell.Value = "Pears"
                                                       grid.SaveToolStripButton.PerformClick()
                                                       f.Close()
                                                   End Sub))
                office.TouchClickToolStripMenuItem.PerformClick()
                Assert.Equal({"Touch Database Table", "Database Table Saved"}, boxes.Texts)
            End Using
        Finally
            office.Dispose()
        End Try
        Assert.Equal({"Products", "Customers", "CustomerAccounts", "Employee", "TransactionLog", "ProductHistory", "SalesTotals", "TaxExempt", "CardInfo", "PaidOut"}.Select(Function(t) t & " Database Table").Concat({"Department Names"}), titles)
        Assert.Equal("Pears", Sql(store & "Touch.db3", "SELECT Text FROM Touch WHERE Key = 1"))
        Assert.Equal(1, PassBackFromOffice)
    End Sub

    <Fact>
    Public Sub EzInventoryFileAddsAFractionalQuantityUnderACommaCulture()
        Dim store = NewOffice()
        Sql(store & "Inventory.db3", "INSERT INTO Products (ProductCode, InventoryQuantity) VALUES ('P1', 10)")
        ' The quantity is quoted, so its comma stays inside one field. Under de-DE it must read as
        ' 2.5, giving 10 + 2.5 = 12.5.
        File.WriteAllLines(store & "ez.txt", {"""P1"",""2,5"""})
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' The culture is per thread and shared with later tests, so the finally block restores it.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Dim run = Sub(f As Form)
                          Dim sync = DirectCast(f, zInventorySync)
                          sync.TextBox1.Text = store & "ez.txt"
                          sync.RadioButton2.Checked = True
                          sync.Button1.PerformClick()
                          sync.Close()
                      End Sub
            Using office As New ZMain, boxes As New ModalAnswers(WhenUp(run))
                office.SyncEZInventoryFileToolStripMenuItem.PerformClick()
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        Assert.Equal(12.5D, Sql(store & "Inventory.db3", "SELECT InventoryQuantity FROM Products"))
    End Sub

    <Fact>
    Public Sub AProductExportThatCannotOpenItsFileShowsTheErrorAndClaimsNoExport()
        Dim store = NewOffice()
        Directory.CreateDirectory(store & "export.csv")                                               ' export.csv cannot be opened for writing
        Using office As New ZMain, boxes As New ModalAnswers()
            office.ExportProductsToolStripMenuItem.PerformClick()
            ' Exactly one box, the error, and it must not claim any records were exported.
            Assert.Single(boxes.Texts)
            Assert.DoesNotContain("Records were exported", boxes.Texts(0))
        End Using
    End Sub

    <Fact>
    Public Sub ADepartmentNumberTooLargeForTheChartIsRefused()
        NewOffice()
        ' 99999999999 is larger than the Integer maximum of 2147483647. Only the Select Department
        ' input may appear, with no chart after it.
        Using office As New ZMain, boxes As New ModalAnswers("99999999999")
            office.ToolStripMenuItem15.PerformClick()
            Assert.Equal({"Select Department"}, boxes.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub RowsSavedBeforeARefusedRowAreNotInsertedAgainOnTheNextSave()
        Dim store = NewOffice()
        Sql(store & "Inventory.db3", "INSERT INTO Employee (CashierID) VALUES ('D1')")
        Using office As New ZMain, boxes As New ModalAnswers(WhenUp(Sub(f)
                                                                        Dim grid = DirectCast(f, zMainDBForm)
                                                                        Try
                                                                            Dim table = DirectCast(grid.dgv.DataSource, DataTable)
                                                                            For Each id In {"E1", "D1"}                    ' D1 is taken
                                                                                Dim row = table.NewRow()
                                                                                row("CashierID") = id
                                                                                table.Rows.Add(row)
                                                                            Next
                                                                            ' The first save stores E1 and refuses the duplicate
                                                                            ' D1.
                                                                            grid.SaveToolStripButton.PerformClick()
                                                                            ' The refused last row is renamed E2 and saved
                                                                            ' again. The table must end as D1, E1, E2, with E1
                                                                            ' not inserted a second time.
                                                                            table.Rows(table.Rows.Count - 1)("CashierID") = "E2"
                                                                            grid.SaveToolStripButton.PerformClick()
                                                                        Finally
                                                                            f.Close()
                                                                        End Try
                                                                    End Sub))
            office.ToolStripMenuItem5.PerformClick()
            Assert.Equal("Database Table Saved", boxes.Texts.Last())
        End Using
        Assert.Equal("D1,E1,E2", Sql(store & "Inventory.db3", "SELECT group_concat(CashierID) FROM (SELECT CashierID FROM Employee ORDER BY CashierID)"))
    End Sub
End Class

''' <summary>A fresh store for the back office: data, TempData and TrnsFiles as the build makes them.</summary>
Friend Module BackOfficeFixture

    ''' <summary>
    ''' An answer that runs work on the dialog once it is up with no other dialog over it (a box its
    ''' Load shows comes first), so that the boxes the work opens are answered in turn.
    ''' </summary>
    Function WhenUp(work As Action(Of Form)) As Action(Of Form)
        ' The returned answer starts a 100 ms timer for the dialog it is given.
        Return Sub(f)
                   Dim wait As New Timer With {.Interval = 100}
                   AddHandler wait.Tick, Sub()
                                             ' While another visible modal form is over f, such as
                                             ' a box from f's Load, the tick does nothing and
                                             ' waits for the next one.
                                             If Application.OpenForms.Cast(Of Form)().Any(Function(o) o IsNot f AndAlso o.Modal AndAlso o.Visible) Then Exit Sub
                                             wait.Dispose()
                                             ' The timer is disposed on the first clear tick, so
                                             ' work runs at most once. It is skipped if f was
                                             ' already disposed.
                                             If Not f.IsDisposed Then work(f)
                                         End Sub
                   wait.Start()
               End Sub
    End Function

    Function NewOffice() As String
        Dim root As String = FreshFolder()
        ' LocalPath has no trailing slash, so the tests append /TempData or /TrnsFiles to it.
        LocalPath = root.TrimEnd("/"c)
        POSPath = root & "POSData/"
        pubConnectionWithFolder = "Data Source=" & POSPath
        pubTrainMode = "" : pubPCName = "TESTPC"
        Directory.CreateDirectory(root & "TempData")
        Directory.CreateDirectory(root & "TrnsFiles")
        Directory.CreateDirectory(POSPath & "Backup")
        ' Touch is created if the schema lacks it, then filled by a recursive CTE with keys 1 to
        ' 26 at level A. INSERT OR REPLACE makes keys that already exist take those values.
        Sql(POSPath & "Touch.db3", "CREATE TABLE IF NOT EXISTS Touch (Key INTEGER PRIMARY KEY, Level TEXT, ProductCode TEXT, Text TEXT, Image TEXT)")
        Sql(POSPath & "Touch.db3", "INSERT OR REPLACE INTO Touch (Key, Level) WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i + 1 FROM n WHERE i < 26) SELECT i, 'A' FROM n")
        ' sys is cleared, then sys(78) is set to 1. The F12 test sets it back to 0 to reach the
        ' agreement.
        Array.Clear(sys, 0, sys.Length)
        sys(78) = 1 : sys(11) = 0 : pubExpired = 0 : EmployeeLevel = 0
        ' Sets the quantity and money formats to fixed values, with two decimals for money.
        qFormat = QuantityFix() : pubDollarSign = "########0.00" : pubdecimals = 2
        PassBackFromFormByte = 0 : PassBackFromOffice = 0
        Return POSPath
    End Function
End Module
