Imports System.IO
Imports System.Reflection
Imports SoldeNo

''' <summary>
''' Each test builds a register on a fresh store with NewRegister and drives it through its menu
''' items, answering each modal dialog in turn with the answers given to ModalAnswers. Close runs in
''' Finally so that a failed assert still disposes the forms and resets the shared sale state.
''' </summary>
Public Class RecallTests

    <Fact>
    Public Sub HeldSaleComesBackLineForLine()
        Dim form = NewRegister()
        Try
            ' A line "=n" sets the quantity of the item entered just before it, so A1 gets
            ' quantity 3 and B2 keeps 1.
            Sale(form, "A1", "=3", "B2")
            ' The text typed at the hold prompt is stored as the CustomerCode of a SavedTransInfo
            ' row with a negative TransNumber, and the screen is emptied.
            Using boxes As New ModalAnswers("SHELF-7")
                form.ToolStripMenuItem21.PerformClick()
            End Using
            Assert.Equal(0, LinesInTrans)
            Assert.Equal("SHELF-7", Sql(Store & "Receipts.db3", "SELECT CustomerCode FROM SavedTransInfo WHERE TransNumber < 0"))
            ' The two Button1 answers pick the held sale back. Recalling it restores the lines and
            ' deletes the held row, which the count of 0 shows.
            Using boxes As New ModalAnswers(Click("Button1"), Click("Button1"))
                form.ToolStripButton5.PerformClick()
            End Using
            Assert.Equal(2, LinesInTrans)
            Assert.Equal({"A1", "3", "B2", "1"}, {wpProductNum(1), Format(wpQuantity(1), "0"), wpProductNum(2), Format(wpQuantity(2), "0")})
            Assert.Equal("B2", form.DataGridView1.Rows(1).Cells(1).Value)
            Assert.Equal(0L, Sql(Store & "Receipts.db3", "SELECT COUNT(*) FROM SavedTransInfo"))
        Finally
            Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub VoidingTheLastSaleNegatesItsTotalsOnce()
        Dim form = NewRegister()
        Try
            Sale(form, "A1", "B2")
            ' A1 at 2.50 plus B2 at 4.00 is 6.50. Paying 10 in cash with 3.50 change leaves 6.50
            ' in tender 0.
            Record(form, 10D)
            Assert.Equal(6.5D, Sql(Store & "RPOS.db3", "SELECT Tender0 FROM DrawersNet"))
            ' Button6 voids the last sale and Yes confirms it.
            Using boxes As New ModalAnswers(Click("Button6"), DialogResult.Yes)
                form.ToolStripButton5.PerformClick()
                Assert.Contains("Transaction #" & pubTNumInteger & " Voided.", boxes.Texts)
            End Using
            ' ABS is used so that a positive and a negative record cannot cancel each other out:
            ' each of records 1, 2 and 300 must be back at exactly 0.
            Assert.Equal(0D, Sql(Store & "Inventory.db3", "SELECT SUM(ABS(CurrentTotals)) FROM SalesTotals WHERE Record IN (1, 2, 300)"))
            Assert.Equal(0D, Sql(Store & "RPOS.db3", "SELECT Tender0 FROM DrawersNet"))
            Assert.Equal(0, LinesInTrans)
            ' A second void of the same sale is refused with a message and is not applied again.
            Using boxes As New ModalAnswers(Click("Button6"), DialogResult.Yes)
                form.ToolStripButton5.PerformClick()
                Assert.Contains("Transaction has been previously voided.", boxes.Texts)
            End Using
        Finally
            Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub VoidThenRestorePutsTheLinesBack()
        Dim form = NewRegister()
        Try
            Sale(form, "A1", "B2")
            Record(form, 6.5D)
            ' Button5 voids the sale and puts its lines back on screen. The saved row's
            ' PastTransLocation becomes -2, the value ModuleTests shows GetReceiptFromDB copying
            ' into PubBinaryLocation.
            Using boxes As New ModalAnswers(Click("Button5"), DialogResult.Yes)
                form.ToolStripButton5.PerformClick()
            End Using
            Assert.Equal(2, form.DataGridView1.Rows.Count)
            Assert.Equal(-2L, Sql(Store & "Receipts.db3", "SELECT PastTransLocation FROM SavedTransInfo WHERE TransNumber = 1"))
        Finally
            Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub APastSaleIsVoidedOrReturnedByItsNumber()
        Dim form = NewRegister()
        Try
            Sale(form, "B2")
            Record(form, 4D)
            ' An unknown number, 99, is refused with the message below.
            Using boxes As New ModalAnswers(Click("Button7"), Typed("99"))
                form.ToolStripButton5.PerformClick()
                Assert.Contains("Past transaction information is not available. Reverse the sale by entering the items into a Sales Return Transaction.", boxes.Texts)
            End Using
            ' Button8 with number 1 starts a return of that sale, so pubReturnFlag becomes 1 and
            ' B2 appears on screen. pubReturnFlag is reset in Finally because it is shared.
            Using boxes As New ModalAnswers(Click("Button8"), Typed("1"))
                form.ToolStripButton5.PerformClick()
            End Using
            Assert.Equal(1, pubReturnFlag)
            Assert.Equal("B2", form.DataGridView1.Rows(0).Cells(1).Value)
            ' Voiding past sale 1 by number takes B2's 4.00 back out of record 2.
            Using boxes As New ModalAnswers(Click("Button7"), DialogResult.Yes, Typed("1"))
                form.ToolStripButton5.PerformClick()
            End Using
            Assert.Equal(0D, Sql(Store & "Inventory.db3", "SELECT CurrentTotals FROM SalesTotals WHERE Record = 2"))
        Finally
            pubReturnFlag = 0
            Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub PaidOutLowersTheDrawerAndIsLogged()
        Dim form = NewRegister()
        Try
            Sale(form, "B2")
            Record(form, 4D)
            ' The LostFocus handlers are called directly because setting Text in a test never
            ' moves focus. The OK click is posted so it runs from the dialog's own message loop
            ' after this answer returns.
            Using boxes As New ModalAnswers(New Action(Of Form)(Sub(f)
                                                                    Dim p = DirectCast(f, PaidOut)
                                                                    p.TextBox1.Text = "1.25"
                                                                    Handler(p, "TextBox1_LostFocus", EventArgs.Empty)
                                                                    p.TextBox2.Text = "Window cleaner"
                                                                    Handler(p, "TextBox2_LostFocus", EventArgs.Empty)
                                                                    p.BeginInvoke(New Action(AddressOf p.Button1.PerformClick))
                                                                End Sub))
                form.ToolStripMenuItem19.PerformClick()
            End Using
            ' The drawer holds 4.00 - 1.25 = 2.75, record 320 gets the 1.25, and the explanation
            ' is written to History.
            Assert.Equal(2.75D, Sql(Store & "RPOS.db3", "SELECT Tender0 FROM DrawersNet"))
            Assert.Equal(1.25D, Sql(Store & "Inventory.db3", "SELECT CurrentTotals FROM SalesTotals WHERE Record = 320"))
            Assert.Equal("Window cleaner", Sql(Store & "History.db3", "SELECT Explanation FROM PaidOut"))
        Finally
            Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub ClosingTheRegisterReportsTheDayAndClearsIt()
        Dim form = NewRegister()
        Dim since = Date.UtcNow
        Try
            ' The random tender name lets the report and the printout be matched to this test
            ' only.
            wpwptend(0) = "CASH-Z" & Guid.NewGuid().ToString("N").Substring(0, 6)
            Sale(form, "A1", "B2")
            Record(form, 6.5D)
            Assert.Equal(6.5D, CDec(Sql(Store & "Inventory.db3", "SELECT SUM(DaySales) FROM Products")))
            ' Button1 and then Button2 are clicked in turn on the close dialog.
            Using boxes As New ModalAnswers(Click("Button1", "Button2"))
                form.CloseRegisterToolStripMenuItem.PerformClick()
            End Using
            Dim report = File.ReadAllText(Store & "dmsr.txt")
            Assert.Contains(wpwptend(0), report)
            Assert.Contains("6.50", report)
            Assert.Equal(0D, Sql(Store & "RPOS.db3", "SELECT Tender0 FROM DrawersNet"))
            ' Records below 100 and those from 300 to 320 return to 0, record 341 keeps the 6.50,
            ' and DaySales is reset.
            Assert.Equal(0D, Sql(Store & "Inventory.db3", "SELECT SUM(ABS(CurrentTotals)) FROM SalesTotals WHERE Record < 100 OR Record BETWEEN 300 AND 320"))
            Assert.Equal(6.5D, Sql(Store & "Inventory.db3", "SELECT CurrentTotals FROM SalesTotals WHERE Record = 341"))
            Assert.Equal(0D, CDec(Sql(Store & "Inventory.db3", "SELECT SUM(DaySales) FROM Products")))
            Assert.Contains("6.50", Printed(wpwptend(0), since).Single())
        Finally
            wpwptend(0) = ""
            Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub TrainingModeWritesOnlyToTheTrainingDatabases()
        Dim form = NewRegister()
        Try
            Using boxes As New ModalAnswers()
                ' The first click turns training mode on (pubTrainMode "T"), and sales then go to
                ' TrainMode/TInventory.db3. The second click turns it off with a message.
                form.TrainingModeToolStripMenuItem.PerformClick()
            End Using
            Assert.Equal("T", pubTrainMode)
            Sale(form, "B2")
            Record(form, 4D)
            Assert.Equal(4D, Sql(LocalPath & "/TrainMode/TInventory.db3", "SELECT CurrentTotals FROM SalesTotals WHERE Record = 2"))
            Assert.Equal(0D, Sql(Store & "Inventory.db3", "SELECT CurrentTotals FROM SalesTotals WHERE Record = 2"))
            Using boxes As New ModalAnswers()
                form.TrainingModeToolStripMenuItem.PerformClick()
                Assert.Contains("TRAINING MODE = OFF", boxes.Texts)
            End Using
            Assert.Equal("", pubTrainMode)
        Finally
            Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub StoreTwoWritesOnlyToItsOwnDatabases()
        Dim form = NewRegister()
        Try
            MakeStore("Store2", "B")
            ' Setting the stored flag and then running StartUp again loads it into memory, and
            ' with it the second store can be switched on. sys(80) is reset in Finally because
            ' StartUp copied it into the shared array.
            Sql(Store & "RPOS.db3", "UPDATE Variables SET ByteVar = 1 WHERE Vsys = 80")
            Using boxes As New ModalAnswers()
                form.StartUp()
                form.AlternateCompanyToolStripMenuItem.PerformClick()
                Assert.Contains("Store #2 (Secondary Store) Now Active.", boxes.Texts)
            End Using
            ' The file prefix "B" is held in pubTrainMode, so the store-2 databases are chosen
            ' through the same variable as training mode.
            Assert.Equal("B", pubTrainMode)
            ' The store-2 files are built from the empty schema, so the product is added there
            ' before it can be sold.
            Sql(LocalPath & "/Store2/BInventory.db3", "INSERT INTO Products (ProductCode, DescriptionOne, StandardPrice, StandardSalesQty, DepartmentNumber) VALUES ('B2', 'Bread', 4, 1, 2)")
            Sale(form, "B2")
            Record(form, 4D)
            Assert.Equal(4D, Sql(LocalPath & "/Store2/BInventory.db3", "SELECT CurrentTotals FROM SalesTotals WHERE Record = 2"))
            Assert.Equal(0D, Sql(Store & "Inventory.db3", "SELECT CurrentTotals FROM SalesTotals WHERE Record = 2"))
            Using boxes As New ModalAnswers()
                form.AlternateCompanyToolStripMenuItem.PerformClick()
            End Using
            Assert.Equal("", pubTrainMode)
        Finally
            sys(80) = 0
            Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub PastReceiptsArePagedPrintedAndAMissingOneIsSaid()
        Dim form = NewRegister()
        Dim marker = "RCPT" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim since = Date.UtcNow
        Dim seen As New List(Of String)
        Try
            Sql(Store & "Receipts.db3", "INSERT INTO ReceiptCopys (TransNumber, ReceiptInfo, Sequence) VALUES (1, 'first' || char(13) || @p0, 1), (2, 'second ' || @p0, 1)", marker)
            ' The viewer records page 1, moves to page 2, prints it with Button1, and then moves
            ' past the last stored receipt, where it shows a "No Receipt" line. Joining
            ' TextBox1.Lines with "|" shows how the lone CR split the first receipt.
            Dim viewer As Action(Of Form) = Sub(f As Form)
                             Dim r = DirectCast(f, Receipt)
                             seen.Add(String.Join("|", r.TextBox1.Lines))
                             r.buttonNext.PerformClick()
                             seen.Add(r.TextBox1.Text)
                             r.Button1.PerformClick()
                             r.buttonNext.PerformClick()
                             seen.Add(r.TextBox1.Text)
                             r.Close()
                         End Sub
            ' Button4 picks past receipts and "1" is the number to start from.
            Using boxes As New ModalAnswers(Click("Button4"), Typed("1"), viewer)
                form.ToolStripButton5.PerformClick()
            End Using
            Assert.Equal("first|" & marker, seen(0))                       ' stored with a CR alone between the lines
            Assert.Equal("second " & marker, seen(1))
            Assert.Contains("No Receipt for Transaction #3", seen(2))
            Assert.Contains("second " & marker, Printed("second " & marker, since).Single())
        Finally
            Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub TheLastReceiptIsShownAndReprintedAsStored()
        Dim form = NewRegister()
        Dim marker = "LAST" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim since = Date.UtcNow
        Try
            Sql(Store & "Inventory.db3", "INSERT INTO Products (ProductCode, DescriptionOne, StandardPrice, StandardSalesQty, DepartmentNumber) VALUES ('L5', @p0, 3, 1, 3)", marker)
            Sale(form, "L5")
            Record(form, 3D)
            ' since is reset after the sale, so that only the reprint counts as printed.
            since = Date.UtcNow
            pubTNumInteger = 0 : PubHoldLastTNumber = -1                  ' just started: no sale rung up yet
            Dim shown As String = ""
            Using boxes As New ModalAnswers(New Action(Of Form)(Sub(f)
                                                                    shown = DirectCast(f, Receipt).TextBox1.Text
                                                                    f.Close()
                                                                End Sub))
                form.PrintLastReceiptToolStripMenuItem.PerformClick()
            End Using
            Assert.Contains(marker, shown)
            ' Reprinting the last receipt must print exactly once.
            form.ToolStripMenuItem27.PerformClick()
            Assert.Single(Printed(marker, since))
            Dim stillOpen As Boolean
            ' The F7 key is posted so that it runs inside the Recall dialog's modal loop.
            ' Recall_KeyDown is private and is reached by reflection. Checking Visible shows that
            ' F7 did not act or close the dialog.
            Dim f7 As Action(Of Form) = Sub(f) f.BeginInvoke(New Action(Sub()
                                                                           GetType(Recall).GetMethod("Recall_KeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, New KeyEventArgs(Keys.F7)})
                                                                           stillOpen = f.Visible
                                                                           f.Close()
                                                                       End Sub))
            Using boxes As New ModalAnswers(f7)          ' F7 leaves the greyed "Void the Last Transaction" alone
                form.ToolStripButton5.PerformClick()
                Assert.Single(boxes.Texts)
            End Using
            Assert.True(stillOpen)
            ' The one TransactionLog row is the sale itself, so no void was logged.
            Assert.Equal(1L, Sql(Store & "History.db3", "SELECT COUNT(*) FROM TransactionLog"))
        Finally
            Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub AGiftReceiptNamesThePurchaseAndAnUnknownNumberIsRefused()
        Dim form = NewRegister()
        Dim since = Date.UtcNow
        Try
            ' The random invoice header lets this test find its own gift receipt.
            wpinvoice(0) = "GIFTSHOP" & Guid.NewGuid().ToString("N").Substring(0, 6)
            Sale(form, "B2")
            Record(form, 4D)
            Using boxes As New ModalAnswers(Typed("1"))
                ' Typing 1 prints a gift receipt for transaction 1. Typing 42, a number never
                ' used, gives the message checked below.
                form.ToolStripMenuItem2.PerformClick()
            End Using
            Dim gift = Printed(wpinvoice(0), since).Single()
            Assert.Contains("GIFT RECEIPT", gift)
            Assert.Contains("Purchase ID: 1", gift)
            Using boxes As New ModalAnswers(Typed("42"))
                form.ToolStripMenuItem2.PerformClick()
                Assert.Equal("Cannot find that transaction number.", boxes.Texts.Last())
            End Using
        Finally
            wpinvoice(0) = ""
            Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub AQuoteAndAPickListArePrintedFromTheSaleOnScreen()
        Dim form = NewRegister()
        Dim marker = "PICK" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim since = Date.UtcNow
        Try
            Sql(Store & "Inventory.db3", "INSERT INTO Products (ProductCode, DescriptionOne, StandardPrice, StandardSalesQty, DepartmentNumber) VALUES ('Q9', @p0, 3, 1, 3)", marker)
            sys(127) = 1
            Sale(form, "Q9")
            ' No answers the question the quote item asks, and the quote is still printed.
            Using boxes As New ModalAnswers(DialogResult.No)
                form.ToolStripMenuItem32.PerformClick()
            End Using
            form.ToolStripMenuItem33.PerformClick()
            ' Two printouts must carry the marker: the quote and the pick list naming Q9. The sale
            ' stays on screen with its one line.
            Dim prints = Printed(marker, since, 2)
            Assert.Contains(prints, Function(t) t.Contains("QUOTE / ESTIMATE"))
            Assert.Contains(prints, Function(t) t.Contains("PICK LIST") And t.Contains("Q9"))
            Assert.Equal(1, LinesInTrans)
        Finally
            sys(127) = 0
            Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub DrawerTotalsAreEditedClearedAndTheSlipPrinted()
        Dim form = NewRegister()
        Dim since = Date.UtcNow
        Try
            wpwptend(1) = "CHK" & Guid.NewGuid().ToString("N").Substring(0, 6)
            Sale(form, "B2")
            Record(form, 4D)
            Using boxes As New ModalAnswers(New Action(Of Form)(Sub(f)
                                                                    Dim d = DirectCast(f, Drawers)
                                                                    ' The drawer dialog shows tender 0 in the
                                                                    ' pubDollarSign format. Setting TextBox2 and firing
                                                                    ' its LostFocus is what stores 7.25 in Tender1.
                                                                    Assert.Equal(Format(4D, pubDollarSign), d.TextBox1.Text)
                                                                    d.TextBox2.Text = "7.25"
                                                                    Handler(d, "TextBox2_LostFocus", EventArgs.Empty)
                                                                    d.Button1.PerformClick()
                                                                End Sub))
                form.DrawerTotalsToolStripMenuItem.PerformClick()
            End Using
            Assert.Equal(7.25D, Sql(Store & "RPOS.db3", "SELECT Tender1 FROM DrawersNet"))
            ' Button4 and then Button3 clear both tenders to 0 and print the drawer slip once.
            Using boxes As New ModalAnswers(Click("Button4", "Button3"))
                form.DrawerTotalsToolStripMenuItem.PerformClick()
            End Using
            Assert.Equal(0D, Sql(Store & "RPOS.db3", "SELECT Tender0 + Tender1 FROM DrawersNet"))
            Assert.Single(Printed(wpwptend(1), since))
        Finally
            wpwptend(1) = ""
            Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub CashiersAreIdentifiedSwitchedAndOverriddenForAWhile()
        Dim form = NewRegister()
        Try
            ' C1 is a level-1 cashier and M1 a level-9 manager, each with a password.
            Sql(Store & "Inventory.db3", "INSERT INTO Employee (CashierID, LastName, FirstName, ReceiptName, Password, PasswordLevel) VALUES ('C1', 'Clerk', 'Carl', 'Carl', 'pc', 1), ('M1', 'Boss', 'Mary', 'Mary', 'pm', 9)")
            Using boxes As New ModalAnswers(LogOn("C1", "pc"))
                form.IdentifyCashierToolStripMenuItem.PerformClick()
            End Using
            Assert.Equal({"C1", "1"}, {EmployID, CStr(EmployeeLevel)})
            Dim asking As Form = Nothing
            ' The first answer keeps a reference to the log-on dialog and gives M1 a wrong
            ' password. The second answers the refusal with OK, then cancels the log-on dialog
            ' that is still open. The last OK answers "Cashier was NOT Switched."
            Dim wrong As New Action(Of Form)(Sub(f)
                                                 asking = f
                                                 LogOn("M1", "wrong")(f)
                                             End Sub)
            Dim refusedThenCancel As New Action(Of Form)(Sub(f)     ' a wrong password may be tried again
                                                             f.DialogResult = DialogResult.OK
                                                             Click("Button2")(asking)
                                                         End Sub)
            Using boxes As New ModalAnswers(wrong, refusedThenCancel, DialogResult.OK)
                form.SwitchCashiersToolStripMenuItem.PerformClick()
                Assert.Contains("Cashier was NOT Switched.", boxes.Texts)
            End Using
            Assert.Equal("C1", EmployID)
            ' With sys(30) at 2 the override lasts two Timer2 ticks: after one tick the button
            ' reads "Manager O/R: 1", and after the second the override is 0 and the timer stops.
            sys(30) = 2
            Using boxes As New ModalAnswers(LogOn("M1", "pm"))
                form.ManagerOverRideToolStripMenuItem.PerformClick()
            End Using
            ' The override takes the manager's level 9 while EmployID stays C1.
            Assert.Equal(9, pubManagerOverRide)
            Assert.Equal("C1", EmployID)
            Handler(form, "Timer2_Tick", EventArgs.Empty)
            Assert.Equal("Manager O/R: 1", form.Button5.Text)
            Handler(form, "Timer2_Tick", EventArgs.Empty)
            Assert.Equal(0, pubManagerOverRide)
            Assert.False(form.Timer2.Enabled)
            ' Cancelling the override log-on leaves pubManagerOverRide at 0.
            Using boxes As New ModalAnswers(DialogResult.Cancel)
                form.ManagerOverRideToolStripMenuItem.PerformClick()
            End Using
            Assert.Equal(0, pubManagerOverRide)
            Using boxes As New ModalAnswers()
                form.ShowCurrentCashierToolStripMenuItem.PerformClick()
                Assert.Contains("Cashier's ID:  C1", boxes.Texts.Single())
            End Using
        Finally
            EmployID = "" : EmployeeLevel = 0 : EmployeeName = "" : pubManagerOverRide = 0 : sys(30) = 0
            form.Timer2.Stop()
            Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub LockAndStandbyHandTheNetworkFlagOverUntilTheCashierComesBack()
        Dim form = NewRegister()
        ' The flag is read from the store rather than from sys(), to check what other registers
        ' would see.
        Dim flag = Function() Sql(Store & "RPOS.db3", "SELECT ByteVar FROM Variables WHERE Vsys = 97")
        Dim during As New List(Of Object)
        Try
            Sql(Store & "Inventory.db3", "INSERT INTO Employee (CashierID, Password, PasswordLevel) VALUES ('C1', 'pc', 1)")
            Using boxes As New ModalAnswers(New Action(Of Form)(Sub(f)
                                                                    during.Add(flag())
                                                                    LogOn("C1", "pc")(f)
                                                                End Sub))
                ' Locking requires a log-on, and while the log-on dialog is open the stored flag
                ' is 0.
                form.LockRegisterToolStripMenuItem.PerformClick()
            End Using
            Assert.Equal("C1", EmployID)
            Using boxes As New ModalAnswers(New Action(Of Form)(Sub(f)
                                                                    during.Add(flag())
                                                                    Click("Button1")(f)
                                                                End Sub))
                ' The standby dialog also reads 0 while open. Once Button1 brings the cashier
                ' back, the stored flag is 1.
                form.ToolStripMenuItem22.PerformClick()
            End Using
            Assert.Equal(New Object() {0L, 0L}, during.ToArray())
            Assert.Equal(1L, flag())
        Finally
            EmployID = "" : EmployeeLevel = 0 : EmployeeName = ""
            Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub ACommonTransactionIsSavedToAFileAndOpenedAgain()
        Dim form = NewRegister()
        Try
            Directory.CreateDirectory(LocalPath & "/TrnsFiles")
            Dim file = LocalPath & "/TrnsFiles/weekly.trn"
            Sale(form, "B2", "=2", "A1")
            ' Saving to the .trn file empties the screen. Opening the file restores B2 with
            ' quantity 2 and then A1.
            Using boxes As New ModalAnswers(FileChosen(file))
                form.ToolStripMenuItem28.PerformClick()
            End Using
            Assert.Equal(0, LinesInTrans)
            Using boxes As New ModalAnswers(FileChosen(file))
                form.ToolStripMenuItem29.PerformClick()
            End Using
            Assert.Equal({"B2", "2", "A1"}, {wpProductNum(1), Format(wpQuantity(1), "0"), wpProductNum(2)})
            Assert.Equal(2, form.DataGridView1.Rows.Count)
        Finally
            Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub RemoteScansAreImportedFromTheScannerFolderWithOrWithoutTheirPrices()
        Dim form = NewRegister()
        Dim folder = Environment.CurrentDirectory
        Try
            ' Off Windows, "c:/..." is not a rooted path, so it resolves under the current
            ' directory. That is why the directory is moved to LocalPath and the file dialog is
            ' given LocalPath & "/c:/...".
            Environment.CurrentDirectory = LocalPath
            Directory.CreateDirectory("c:/BriraRoV4/TrnsFiles")
            File.WriteAllText("c:/BriraRoV4/TrnsFiles/aisle.rmt", "A1" & vbCrLf & "=4" & vbCrLf & "B2" & vbCrLf)
            Using boxes As New ModalAnswers(FileChosen(LocalPath & "/c:/BriraRoV4/TrnsFiles/aisle.rmt"))
                form.ToolStripMenuItem30.PerformClick()
            End Using
            Assert.Equal({"A1", "4", "B2"}, {wpProductNum(1), Format(wpQuantity(1), "0"), wpProductNum(2)})
            ' Each .rpr line is a code, a quantity and a price. After importing it only that one
            ' line is on screen, so the earlier scan's lines are gone.
            File.WriteAllText("c:/BriraRoV4/TrnsFiles/van.rpr", "B2,3,1.75" & vbCrLf)
            ' Button1 and Yes answer the prompts that come before the file dialog.
            Using boxes As New ModalAnswers(Click("Button1"), DialogResult.Yes, FileChosen(LocalPath & "/c:/BriraRoV4/TrnsFiles/van.rpr"))
                form.ToolStripMenuItem35.PerformClick()
            End Using
            Assert.Equal(1, LinesInTrans)
            Assert.Equal({"B2", "3", "1.75"}, {wpProductNum(1), Format(wpQuantity(1), "0"), Format(wpPrice(1), "0.00")})
        Finally
            Environment.CurrentDirectory = folder
            Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub BluetoothPrintingStartsTheReceiverAndPrintsWhatAHandheldSends()
        Dim form = NewRegister()
        Dim folder = Environment.CurrentDirectory
        Dim marker = "BT" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
        Dim since = Date.UtcNow
        Try
            Environment.CurrentDirectory = LocalPath                       ' the register's folder, with the receiver beside it
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BlueToothR1.exe"), LocalPath & "/BlueToothR1.exe")
            Directory.CreateDirectory("c:/BriraRoV4/TrnsFiles")              ' TrnsFiles, as the build links it
            Using boxes As New ModalAnswers()
                ' The menu item starts the receiver and enables Timer3, which prints what arrives.
                form.ToolStripMenuItem36.PerformClick()
                Assert.True(form.Timer3.Enabled)
                File.WriteAllText("c:/BriraRoV4/TrnsFiles/printa.txt", """P1"",""" & marker & """,2,4.50,""""" & vbCrLf & """T"",""T"",9,0,""77""" & vbCrLf)
                ' Messages are pumped for up to 300 × 50 ms, about 15 seconds, until the file has
                ' been taken away.
                For i = 1 To 300                                           ' the receiver hands it on, Timer3 prints it, both take it away
                    Application.DoEvents()
                    Threading.Thread.Sleep(50)
                    If Not File.Exists("c:/BriraRoV4/TrnsFiles/printa.txt") Then Exit For
                Next
                Assert.Empty(boxes.Texts)
            End Using
            Dim receipt = Printed(marker, since).Single()
            ' The receipt must carry 77, the last field of the T line, and the amount 9.00.
            Assert.Contains("#77", receipt)
            Assert.Contains("9.00", receipt)
        Finally
            form.Timer3.Stop()
            For Each p In Diagnostics.Process.GetProcesses()                ' the receiver the register started (Mono names it mono)
                Try
                    ' The receiver is matched by the backslash path the register launched it with,
                    ' found in each process's command line. Processes that exit while being read
                    ' raise IOException, which is ignored.
                    If File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains(LocalPath & "\BlueToothR1.exe") Then p.Kill()
                Catch ex As IOException
                End Try
            Next
            Environment.CurrentDirectory = folder
            Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub TheReceiptAndReportPrintersAreChosenFromTheInstalledOnes()
        Dim form = NewRegister()
        Dim choose As Action(Of Form) = Sub(f)
                                            ' The printer dialog has a single ListBox. PDF is
                                            ' chosen in it and Button1 confirms the choice.
                                            Dim list = ModalAnswers.AllControls(f).OfType(Of ListBox)().Single()
                                            list.SelectedItem = "PDF"
                                            Click("Button1")(f)
                                        End Sub
        Try
            pubReceiptPrinter = "" : pubReportPrinter = ""
            Using boxes As New ModalAnswers(choose)
                form.SelectPrinterToolStripMenuItem.PerformClick()
            End Using
            Using boxes As New ModalAnswers(choose)
                form.ToolStripMenuItem26.PerformClick()
            End Using
            ' One menu item sets the receipt printer and the other sets the report printer.
            Assert.Equal({"PDF", "PDF"}, {pubReceiptPrinter, pubReportPrinter})
        Finally
            Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub BackupCopiesTheDataButNotInTrainingMode()
        Dim form = NewRegister()
        Try
            Directory.CreateDirectory(Store & "Backup")
            File.WriteAllText(Store & "dmsr.txt", "closing")
            Using boxes As New ModalAnswers()
                form.BackupToolStripMenuItem.PerformClick()
            End Using
            ' Each backup copy is named with today's day of the month as its extension.
            Dim day = Today.Day.ToString
            For Each name In {"Inventory", "History", "Receipts", "Rpos", "dmsr"}
                Assert.True(File.Exists(Store & "Backup/" & name & "." & day), name)
            Next
            ' In training mode the backup is refused with a single message.
            pubTrainMode = "T"
            Using boxes As New ModalAnswers()
                form.BackupToolStripMenuItem.PerformClick()
                Assert.Equal({"There is no Backup in Training Mode."}, boxes.Texts)
            End Using
        Finally
            Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub ExitSavesTheSettingsAndLeavesTheRegisterOnStandby()
        Dim form = NewRegister()
        Try
            ' The form is shown so that Exit can close it, which disposes it.
            form.Show()
            pubReceiptPrinter = "EXIT-PRN"
            Using boxes As New ModalAnswers()
                form.ExitToolStripMenuItem1.PerformClick()
            End Using
            Assert.True(form.IsDisposed)
            ' The receipt printer is saved as a string setting, and the stored flag is set to 0,
            ' which the test name calls standby.
            Assert.Equal("EXIT-PRN", Sql(Store & "RPOS.db3", "SELECT StringVar FROM Variables WHERE Vsys = 10097"))
            Assert.Equal(0L, Sql(Store & "RPOS.db3", "SELECT ByteVar FROM Variables WHERE Vsys = 97"))
        Finally
            pubReceiptPrinter = ""
            Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub TheLicenceScreensShowTheTrialEndAndRefuseEveryCodeAndHelpNamesTheManual()
        Dim form = NewRegister()
        Try
            Dim ends = getExpirationDate(0)
            Using boxes As New ModalAnswers()
                form.ToolStripMenuItem25.PerformClick()
                ' The trial end shown is 30 days from today in dd-MMM-yyyy form, taken from the
                ' expiry StartUp stored.
                Assert.Contains(Today.AddDays(30).ToString("dd\-MMM\-yyyy"), boxes.Texts.Single())
            End Using
            ' The answers are OK, OK, the typed code, and a final OK. The texts after the first
            ' are the need-a-code message, the "Registration" prompt, and the refusal.
            Using boxes As New ModalAnswers(DialogResult.OK, DialogResult.OK, Typed("A1B2C3D4E5F"), DialogResult.OK)
                form.ToolStripMenuItem24.PerformClick()
                Assert.Equal({"You must have a Registration Code to use BriraRo Plus.  Go to www.vendor.example for free Registration Code.", "Registration", "Invalid Registration Code"}, boxes.Texts.Skip(1))
            End Using
            Assert.Equal("Not Registered", pubRegistrationNo)
            Using boxes As New ModalAnswers()
                form.UpdatevarsToolStripMenuItem.PerformClick()
                Assert.Contains("BriraRoPlus.pdf", boxes.Texts.Single())
            End Using
            ' None of the licence screens changes the stored expiry.
            Assert.Equal(ends, getExpirationDate(0))
        Finally
            pubRegistrationNo = ""
            Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub ARemoteScanOfMoreThan75EntriesIsImportedWhole()
        Dim form = NewRegister()
        Dim folder = Environment.CurrentDirectory
        Try
            Environment.CurrentDirectory = LocalPath
            Directory.CreateDirectory("c:/BriraRoV4/TrnsFiles")
            ' 40 A1 lines followed by 40 B2 lines give 80 entries, and every one must land on its
            ' own sale line.
            File.WriteAllText("c:/BriraRoV4/TrnsFiles/stock.rmt", String.Join(vbCrLf, Enumerable.Repeat("A1", 40).Concat(Enumerable.Repeat("B2", 40))) & vbCrLf)
            Using boxes As New ModalAnswers(FileChosen(LocalPath & "/c:/BriraRoV4/TrnsFiles/stock.rmt"))
                form.ToolStripMenuItem30.PerformClick()
            End Using
            Assert.Equal(80, LinesInTrans)
            Assert.Equal({"A1", "B2"}, {wpProductNum(1), wpProductNum(80)})
        Finally
            Environment.CurrentDirectory = folder
            Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub APaidOutRecordedWithF2FromTheAmountBoxIsKept()
        Dim form = NewRegister()
        Try
            Using boxes As New ModalAnswers(New Action(Of Form)(Sub(f)
                                                                    Dim p = DirectCast(f, PaidOut)
                                                                    ' F2 is pressed while the amount box still has
                                                                    ' focus, so its LostFocus never runs. The 1.25 must
                                                                    ' still be saved. The dialog is closed if F2 left it
                                                                    ' open.
                                                                    p.TextBox1.Focus()
                                                                    p.TextBox1.Text = "1.25"
                                                                    p.BeginInvoke(New Action(Sub()
                                                                                                 Handler(p, "PaidOut_KeyDown", New KeyEventArgs(Keys.F2))
                                                                                                 If p.Visible Then p.Close()
                                                                                             End Sub))
                                                                End Sub))
                form.ToolStripMenuItem19.PerformClick()
            End Using
            Assert.Equal(1.25D, Sql(Store & "History.db3", "SELECT Amount FROM PaidOut"))
        Finally
            Close(form)
        End Try
    End Sub
End Class

''' <summary>A register on a fresh store, with a product A1 (2.50) and the data the start-up reads.</summary>
Friend Module RecallFixture

    Public Function NewRegister() As MainCR
        ' Store is the folder as the tests' Sql calls address it. POSPath and the connection
        ' string are how the register addresses the same POSData folder.
        Dim folder = FreshFolder()
        Store = folder & "POSData/"
        LocalPath = folder.TrimEnd("/"c)
        POSPath = LocalPath & "\POSData\"
        pubConnectionUpToRE = "Data Source="
        pubConnectionWithFolder = pubConnectionUpToRE & POSPath
        pubTrainMode = ""
        ' Adds A1 at 2.50 in department 1 and B2 at 4.00 in department 2, each with zero day
        ' figures.
        Sql(Store & "Inventory.db3", "INSERT INTO Products (ProductCode, DescriptionOne, StandardPrice, StandardSalesQty, TypeCode, TaxCode, DepartmentNumber, DayQty, DaySales) VALUES ('A1', 'Apple', 2.5, 1, 0, 0, 1, 0, 0), ('B2', 'Bread', 4, 1, 0, 0, 2, 0, 0)")
        Sql(Store & "Touch.db3", "CREATE TABLE IF NOT EXISTS Touch (Key INTEGER PRIMARY KEY, Level TEXT, ProductCode TEXT, Text TEXT, Image TEXT)")
        ' The Touch table is filled only when it is empty. The recursive query counts i from 1 to
        ' 26, giving 26 blank level-A rows.
        If CLng(Sql(Store & "Touch.db3", "SELECT COUNT(*) FROM Touch")) = 0 Then
            Sql(Store & "Touch.db3", "INSERT INTO Touch (Level, Text) WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i + 1 FROM n WHERE i < 26) SELECT 'A', '' FROM n")
        End If
        ' Disposing the default TenderScrn makes the next use create a new one, so no state
        ' carries over from an earlier test.
        Global.SoldeNo.My.MyProject.Forms.TenderScrn.Dispose()
        Dim form As New MainCR
        Using boxes As New ModalAnswers()
            ' Whatever boxes StartUp shows are absorbed by an empty ModalAnswers.
            form.StartUp()
        End Using
        Return form
    End Function

    ''' <summary>Types each code into TextBox1 and presses Enter.</summary>
    Public Sub Sale(form As MainCR, ParamArray codes() As String)
        For Each code In codes
            form.TextBox1.Text = code
            ' Pressing Enter is simulated by calling the form's private KeyPress handler with
            ' character 13.
            Handler(form, "MainCR_KeyPress", New KeyPressEventArgs(ChrW(13)))
        Next
    End Sub

    ''' <summary>Records the sale on screen as the tender screen does, paid in cash (the rest given as change), and clears it as F8 does after.</summary>
    Public Sub Record(form As MainCR, cash As Decimal)
        ' Change is cash less subtotal and tax. For A1 and B2 paid with 10, that is 10 - 6.50 - 0
        ' = 3.50.
        PubHoldLastTNumber = GetNextTransNumberNet(0)
        Array.Clear(wptend, 0, 13)
        wptend(0) = cash : pubChange = cash - pubSubTotal - pubTotalAllTax : pubHoldDate = Today : pubHoldTime = Now
        Using boxes As New ModalAnswers()
            ' ControlRecording is run on the default TenderScrn, which is then disposed.
            ' DeleteTrans and ClearTransActionInfo(1) then clear the screen.
            Invoke(Global.SoldeNo.My.MyProject.Forms.TenderScrn, "ControlRecording")
        End Using
        Global.SoldeNo.My.MyProject.Forms.TenderScrn.Dispose()
        Invoke(form, "DeleteTrans")
        Invoke(form, "ClearTransActionInfo", CByte(1))
    End Sub

    ''' <summary>An answer for ModalAnswers that clicks the dialog's named button (posted, so boxes it opens are answered in turn).</summary>
    Public Function Click(ParamArray buttons() As String) As Action(Of Form)
        Return Sub(f)
                   For Each name In buttons
                       ' The button is searched for by name anywhere in the dialog's control tree.
                       ' A disabled button ends the dialog with Abort instead of leaving it
                       ' waiting forever.
                       Dim b = ModalAnswers.AllControls(f).First(Function(c) c.Name = name)
                       If Not b.Enabled Then f.DialogResult = DialogResult.Abort : Exit Sub
                       ' The click is posted so that this answer returns first, and the dialogs
                       ' the click opens are then answered by the next queued answers.
                       f.BeginInvoke(New Action(AddressOf DirectCast(b, Button).PerformClick))
                   Next
               End Sub
    End Function

    ''' <summary>An answer that types text into the dialog's first text box and clicks its OK button.</summary>
    Public Function Typed(text As String, Optional button As String = "Button1") As Action(Of Form)
        Return Sub(f)
                   ' The first TextBox in control-tree order gets the text.
                   ModalAnswers.AllControls(f).OfType(Of TextBox)().First().Text = text
                   Click(button)(f)
               End Sub
    End Function

    ''' <summary>An answer for the Logon dialog: cashier ID and password, then OK.</summary>
    Public Function LogOn(id As String, password As String) As Action(Of Form)
        Return Sub(f)
                   ' The boxes are sorted by Name, so the first in that order takes the ID and the
                   ' second the password.
                   Dim boxes = ModalAnswers.AllControls(f).OfType(Of TextBox)().OrderBy(Function(b) b.Name).ToList()
                   boxes(0).Text = id
                   boxes(1).Text = password
                   Click("Button1")(f)
               End Sub
    End Function

    ''' <summary>An answer for a file dialog: the file's full name, then Open or Save.</summary>
    Public Function FileChosen(file As String) As Action(Of Form)
        Return Sub(f)
                   Dim all = ModalAnswers.AllControls(f).ToList()
                   ' The type is compared exactly, so controls derived from ComboBox are skipped.
                   ' The last plain ComboBox takes the file name, and the Open or Save button is
                   ' then clicked through a posted call.
                   all.Last(Function(c) c.GetType() Is GetType(ComboBox)).Text = file
                   Dim ok = DirectCast(all.First(Function(c) TypeOf c Is Button AndAlso (c.Text = "Open" Or c.Text = "Save")), Button)
                   f.BeginInvoke(New Action(AddressOf ok.PerformClick))
               End Sub
    End Function

    ''' <summary>Databases made from the suite's schema in a folder of LocalPath, with a file-name prefix (store 2: "Store2", "B").</summary>
    Public Sub MakeStore(folder As String, prefix As String)
        Directory.CreateDirectory(Path.Combine(LocalPath, folder))
        For Each schema In Directory.GetFiles(Path.Combine(SuiteRoot(), "POSData"), "*.sql")
            ' Each .sql schema builds prefix + name .db3 in the folder. The main store's Touch.db3
            ' is copied over any file already there.
            Sql(Path.Combine(LocalPath, folder, prefix & Path.GetFileNameWithoutExtension(schema) & ".db3"), File.ReadAllText(schema))
        Next
        File.Copy(Store & "Touch.db3", Path.Combine(LocalPath, folder, prefix & "Touch.db3"), True)
    End Sub

    Public Sub Handler(target As Object, name As String, e As EventArgs)
        ' The target is passed as the sender, as a form's own event would pass it.
        Invoke(target, name, target, e)
    End Sub

    Public Sub Invoke(target As Object, name As String, ParamArray args() As Object)
        ' Public and non-public instance methods are searched. The name must be unique among them,
        ' because GetMethod throws when it is ambiguous.
        target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public).Invoke(target, args)
    End Sub

    Public Sub Close(form As MainCR)
        ' The shared training mode and line count are reset, so the next test does not start in
        ' training mode or with lines left over.
        Global.SoldeNo.My.MyProject.Forms.TenderScrn.Dispose()
        form.Dispose()
        pubTrainMode = ""
        LinesInTrans = 0
    End Sub
End Module
