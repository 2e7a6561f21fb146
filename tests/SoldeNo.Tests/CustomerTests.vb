Imports System.Reflection
Imports SoldeNo

''' <summary>A register on a fresh store with one product and two customers, and the answers that drive its dialogs.</summary>
Friend Module CustomerFixture

    ''' <summary>
    ''' Shows the register (default instance) on a fresh store: tax 1 is 10%; P1 sells at 10.00 (8.00 at customer
    ''' level B); Smith (C1) buys at level B with exempt ID EX-77; Jones (C2) is tax exempt whenever identified.
    ''' </summary>
    Public Function OpenRegister() As MainCR
        Store = FreshFolder() & "POSData/"
        POSPath = Store
        ' Taking nine characters off the end drops "/POSData/", so LocalPath is the fresh folder
        ' without its final slash, the same value OpenTill gets with TrimEnd.
        LocalPath = Store.Substring(0, Store.Length - 9)
        pubConnectionWithFolder = "Data Source=" & POSPath
        pubTrainMode = "" : pubPCName = "TESTPC"
        GetAllSYSVariables(0)
        GetAllAlphaVariables(0)
        ' P1 sells at 10.00 with a customer level B price of 8.00, tax code 1 and 50 in stock. The
        ' asserts rest on these numbers: 8.00 once Smith is identified, and 51 in stock after a
        ' one-unit return.
        Sql(Store & "Inventory.db3", "INSERT INTO Products (ProductCode, DescriptionOne, StandardPrice, TaxCode, TypeCode, StandardSalesQty, CustomerBPrice, InventoryQuantity) VALUES ('P1', 'Widget', 10, 1, 0, 1, 8, 50)")
        ' C1 has price level 'B' and AutoTaxCode 0. C2 has no price level and AutoTaxCode 1, so
        ' switching the sale from Smith to Jones takes off both the level price and the tax.
        Sql(Store & "Inventory.db3", "INSERT INTO Customers (CustomerCode, LastName, FirstName, PriceCode, TaxXID, TaxCode, AutoTaxCode) VALUES ('C1', 'Smith', 'Ann', 'B', 'EX-77', 1, 0), ('C2', 'Jones', 'Bo', '', 'EX-88', 1, 1)")
        ' Zeroes every customer's running totals, so later reads such as LifeSales = 8 count only
        ' the sale made by this test.
        Sql(Store & "Inventory.db3", "UPDATE Customers SET MonthToDateSales = 0, YearToDateSales = 0, LifeSales = 0, YearReturns = 0, LifeReturns = 0, AppreciationVisits = 0, AppreciationSales = 0")
        ' This is the default instance from My.Forms. CloseCustomerRegister sets it to Nothing, so
        ' the next OpenRegister gets a new form.
        Dim form = SoldeNo.My.MyProject.Forms.MainCR
        ' The answer scope covers only the startup. Disposing it here stops the answering before
        ' each test sets up its own answers.
        Using boxes As New ModalAnswers()         ' whatever the start asks (the trial) is answered OK
            form.Show()
            ' One pump of the message loop lets the work started by Show run before the tax
            ' settings below are written.
            Application.DoEvents()
        End Using
        ' The rates are written after the startup has run. A 10% rate on the 10.00 price gives the
        ' 1.00 tax that the non-taxable test checks first.
        pubTax1Rate = 10D : pubTax1OnOff = 1
        ' The Byte argument matches the method's parameter type, which reflection's Invoke
        ' requires. Clearing here gives each test an empty transaction.
        Run(form, "ClearTransActionInfo", CByte(1))
        Return form
    End Function

    Public Sub CloseCustomerRegister()
        ' The transaction is cleared while the form still exists, before the default instance is
        ' dropped.
        Run(SoldeNo.My.MyProject.Forms.MainCR, "ClearTransActionInfo", CByte(1))
        ' Assigning Nothing to a My.Forms default instance disposes it, so the next OpenRegister
        ' builds a new MainCR.
        SoldeNo.My.MyProject.Forms.MainCR = Nothing
        ' These shared globals outlive the form. Resetting them keeps one test's tax, exempt ID or
        ' price level out of the next test.
        pubTax1Rate = 0 : pubTax1OnOff = 0 : pubTaxXNum = "" : pubCustPriceCode = ""
    End Sub

    Public Sub Run(target As Object, method As String, ParamArray args() As Object)
        ' Public and non-public instance methods are both found, so private handlers can be
        ' called. A misspelled name makes GetMethod return Nothing and the call throw. An
        ' exception inside the handler arrives wrapped in TargetInvocationException.
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public).Invoke(target, args)
    End Sub

    ''' <summary>Runs a handler of the form as its event would.</summary>
    Public Sub Raise(form As Form, handler As String)
        ' The form is passed as the sender, the way its own events call these handlers.
        Run(form, handler, form, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' An answer that fills the dialog (setup), then clicks its button once the answer returns (a dialog the click
    ''' opens gets the next answer); closeAfter closes the dialog after the click.
    ''' </summary>
    Public Function PressButton(button As String, Optional setup As Action(Of Form) = Nothing, Optional closeAfter As Boolean = False) As Action(Of Form)
        Return Sub(f As Form)
                   If setup IsNot Nothing Then setup(f)
                   ' BeginInvoke queues the click until the answer has returned and the dialog's
                   ' message loop is running. Any modal dialog the click opens is then answered by
                   ' the next answer in the list instead of blocking this one.
                   f.BeginInvoke(Sub()
                                     ' First throws if no control in the dialog has that name.
                                     ' DirectCast throws if the control is not a Button.
                                     DirectCast(ModalAnswers.AllControls(f).First(Function(c) c.Name = button), Button).PerformClick()
                                     ' Used for dialogs that stay open after their button has done
                                     ' its work, such as CstmrMngr and TransO.
                                     If closeAfter Then f.Close()
                                 End Sub)
               End Sub
    End Function

    ''' <summary>Picks the customer found by the text in CustSelect.</summary>
    Public Function PickCustomer(text As String) As Action(Of Form)
        ' Button1 of CustSelect searches for the text. Both a lowercase name ("smith") and a code
        ' ("C2") find their customer.
        Return PressButton("Button1", Sub(f) DirectCast(f, CustSelect).TextBox1.Text = text)
    End Function

    ''' <summary>Types a value into a box of the dialog and presses Enter there.</summary>
    Public Function TypeAndEnter(box As String, value As String, keyPress As String) As Action(Of Form)
        Return Sub(f As Form)
                   Dim b = ModalAnswers.AllControls(f).First(Function(c) c.Name = box)
                   b.Focus()
                   b.Text = value
                   ' ChrW(13) is Enter. It goes straight to the dialog's named KeyPress handler,
                   ' queued so it runs after the box holds the value.
                   f.BeginInvoke(Sub() Run(f, keyPress, f, New KeyPressEventArgs(ChrW(13))))
               End Sub
    End Function

    ''' <summary>Tenders the whole amount due in cash.</summary>
    Public Function PayCash() As Action(Of Form)
        ' The amount is read when PayCash is called, which is when the answer list is built, not
        ' when the tender screen opens. In the tax-exempt test that is before C1 lowers the price,
        ' so 10 is tendered against 8.00 due. Invariant culture writes "10.55", never "10,55".
        Return TypeAndEnter("txttend0", (pubSubTotal + pubTotalAllTax).ToString(Globalization.CultureInfo.InvariantCulture), "TenderScrn_KeyPress")
    End Function
End Module

''' <summary>Customers (F3) and the transaction options (F4) on the running register.</summary>
Public Class CustomerTests

    <Fact>
    Public Sub IdentifyingACustomerRepricesTheSaleAndBringsItsTaxCode()
        Dim form = OpenRegister()
        Try
            Enter(form, "P1")
            ' The answers are used in the order the dialogs open. Here the only dialog is
            ' CustSelect, given "smith".
            Using boxes As New ModalAnswers(PickCustomer("smith"))
                form.ToolStripButton13.PerformClick()
            End Using
            Assert.Equal(8D, wpPrice(1))
            Assert.Equal("8.00", form.DataGridView1.Rows(0).Cells(4).Value)
            Assert.Equal("Customer: C1", form.Button2.Text)
            Assert.Equal("EX-77", pubTaxXNum)
            ' 0.80 is 10% of the level B price 8.00, not of the 10.00 standard price.
            Assert.Equal(0.8D, pubTotalAllTax)
            ' Identified, F3 opens CstmrMngr: changing to Jones (exempt whenever identified) takes level B off and the tax
            Using boxes As New ModalAnswers(PressButton("Button3", closeAfter:=True), PickCustomer("C2"))
                form.ToolStripButton13.PerformClick()
            End Using
            ' Jones has no price level, so P1 goes back to its 10.00 standard price.
            Assert.Equal(10D, wpPrice(1))
            Assert.Equal(1, pubTaxExemptFlag)
            Assert.Equal(0D, pubTotalAllTax)
            ' The expected text includes its two trailing spaces exactly.
            Assert.Equal("Sales Tax: TEA  ", form.Button3.Text)
        Finally
            CloseCustomerRegister()
        End Try
    End Sub

    <Fact>
    Public Sub CustomerManagerEditsAndAddsCustomers()
        Dim form = OpenRegister()
        Try
            Enter(form, "P1")
            ' Identifying C1 first makes the next F3 open CstmrMngr on Smith instead of
            ' CustSelect.
            Using boxes As New ModalAnswers(PickCustomer("C1"))
                form.ToolStripButton13.PerformClick()
            End Using
            ' Clearing the price level and changing the phone are saved together by Button1.
            Dim edit = Sub(f As Form)
                           DirectCast(f, CstmrMngr).TextPriceCode.Text = ""
                           DirectCast(f, CstmrMngr).TextPhone.Text = "555-0101"
                       End Sub
            Using boxes As New ModalAnswers(PressButton("Button1", edit))
                form.ToolStripButton13.PerformClick()
            End Using
            Assert.Equal("555-0101", Sql(Store & "Inventory.db3", "SELECT Phone FROM Customers WHERE CustomerCode = 'C1'"))
            ' Once the level is cleared, 10.00 replaces the 8.00 that Smith had been getting.
            Assert.Equal(10D, wpPrice(1))             ' the level taken off the customer leaves the standard price

            Using boxes As New ModalAnswers(PressButton("Button4"))    ' take the customer off the sale
                form.ToolStripButton13.PerformClick()
            End Using
            Assert.Equal(0, pubCustIDed)
            ' Both saves are queued in one call. The first keeps the code C1 that was typed in
            ' CustSelect and is refused as a duplicate. The second is made after the code is
            ' changed to C3.
            Dim addTwice As Action(Of Form) = Sub(f As Form)
                               Dim m = DirectCast(f, CstmrMngr)
                               f.BeginInvoke(Sub()
                                                 m.Button1.PerformClick()     ' the code typed in CustSelect, C1, is taken
                                                 m.TextCode.Text = "C3"
                                                 m.Button1.PerformClick()
                                             End Sub)
                           End Sub
            ' CustSelect gets C1 typed and Button4 pressed, which opens the manager that addTwice
            ' then drives.
            Using boxes As New ModalAnswers(PressButton("Button4", Sub(f) DirectCast(f, CustSelect).TextBox1.Text = "C1"), addTwice)
                form.ToolStripButton13.PerformClick()
                ' Texts is read inside the Using, while the answer scope still holds the recorded
                ' messages.
                Assert.Contains("Customer Code C1 is already in use.", boxes.Texts)
            End Using
            Assert.Equal(1, pubCustIDed)
            ' After the successful add, the sale is identified with the new customer C3.
            Assert.Equal("C3", CustCode)
            Assert.Equal(0D, Sql(Store & "Inventory.db3", "SELECT LifeSales FROM Customers WHERE CustomerCode = 'C3'"))
        Finally
            CloseCustomerRegister()
        End Try
    End Sub

    <Fact>
    Public Sub AnUnknownCustomerIsNotIdentified()
        Dim form = OpenRegister()
        Try
            ' Both clicks run in one queued call. Button1's failed search raises the message box,
            ' which is answered by default, and Button2 then leaves CustSelect with no customer
            ' chosen.
            Dim tryUnknown As Action(Of Form) = Sub(f As Form)
                                 Dim c = DirectCast(f, CustSelect)
                                 c.TextBox1.Text = "NOSUCH"
                                 f.BeginInvoke(Sub()
                                                   c.Button1.PerformClick()
                                                   c.Button2.PerformClick()
                                               End Sub)
                             End Sub
            Using boxes As New ModalAnswers(tryUnknown)
                form.ToolStripButton13.PerformClick()
                Assert.Contains("No customer matches:  NOSUCH", boxes.Texts)
            End Using
            Assert.Equal(0, pubCustIDed)
            ' Button2 on the register shows the identified customer, so it stays hidden.
            Assert.False(form.Button2.Visible)
        Finally
            CloseCustomerRegister()
        End Try
    End Sub

    <Fact>
    Public Sub TenderIsRefusedWhileTheOptionsRequireACustomer()
        Dim form = OpenRegister()
        ' sys is shared across tests, so this value is put back to 0 in Finally.
        sys(22) = 2
        Try
            Enter(form, "P1")
            ' OK answers the refusal message. The dialog that opens next, titled "Select
            ' Customer", is left with its Button2.
            Using boxes As New ModalAnswers(DialogResult.OK, PressButton("Button2"))
                form.ToolStripButton12.PerformClick()
                ' The exact two-item list shows that the refusal and the customer dialog are the
                ' only boxes opened, with no tender screen.
                Assert.Equal({"System Options require customer identification.", "Select Customer"}, boxes.Texts)
            End Using
            Assert.Equal(1, LinesInTrans)             ' the sale waits; no tender screen was opened
        Finally
            sys(22) = 0
            CloseCustomerRegister()
        End Try
    End Sub

    <Fact>
    Public Sub TaxExemptNeedsACustomerAndRecordsATaxExemptRow()
        Dim form = OpenRegister()
        Try
            Enter(form, "P1")
            ' F4 opens the options, where Button5 opens TaxX. There Check1 is ticked and Button1
            ' confirms.
            Using boxes As New ModalAnswers(PressButton("Button5"), PressButton("Button1", Sub(f) DirectCast(f, TaxX).Check1.Checked = True))
                form.ToolStripButton3.PerformClick()
            End Using
            Assert.Equal(0D, pubTotalAllTax)
            ' OK answers the identification message. C1 is then picked, and the cash answer
            ' tenders on the screen that follows.
            Using boxes As New ModalAnswers(DialogResult.OK, PickCustomer("C1"), PayCash())
                form.ToolStripButton12.PerformClick()
                Assert.Equal("A Tax Exempt customer requires identification.", boxes.Texts(0))
            End Using
            ' The TaxExempt row records C1's level price of 8, not 10. The exempt ID is copied
            ' from the customer record.
            Assert.Equal("EX-77", Sql(Store & "Inventory.db3", "SELECT TaxXID FROM TaxExempt WHERE CustomerCode = 'C1' AND ProductCode = 'P1' AND Amount = 8"))
            ' LifeSales is 8: the level price counted with no tax.
            Assert.Equal(8D, Sql(Store & "Inventory.db3", "SELECT LifeSales FROM Customers WHERE CustomerCode = 'C1'"))
        Finally
            CloseCustomerRegister()
        End Try
    End Sub

    <Fact>
    Public Sub NonTaxableThenManualTaxGiveTheComputedTotals()
        Dim form = OpenRegister()
        Try
            Enter(form, "P1")
            ' 10% of the 10.00 price.
            Assert.Equal(1D, pubTotalAllTax)
            ' Button4 of the options opens TaxNon, confirmed with Check1 ticked.
            Using boxes As New ModalAnswers(PressButton("Button4"), PressButton("Button1", Sub(f) DirectCast(f, TaxNon).Check1.Checked = True))
                form.ToolStripButton3.PerformClick()
            End Using
            Assert.Equal(1, pubNoTaxFlag)
            Assert.Equal(0D, pubTotalAllTax)
            Assert.Equal("Sales Tax: NTA  ", form.Button3.Text)
            ' Button6 opens the manual tax dialog, where 0.55 is typed into Text1 and Enter is
            ' pressed.
            Using boxes As New ModalAnswers(PressButton("Button6"), TypeAndEnter("Text1", "0.55", "Taxmanl_KeyPress"))
                form.ToolStripButton3.PerformClick()
            End Using
            Assert.Equal(0.55D, pubManualTax1)
            Assert.Equal(7, pubNoTaxFlag)             ' tax 1 is taken out of the non-taxable ones
            Assert.Equal(0.55D, pubTotalAllTax)
            ' 10.00 plus the manual 0.55 tax.
            Assert.Equal("Total:  10.55", form.Label7.Text)
        Finally
            CloseCustomerRegister()
        End Try
    End Sub

    <Fact>
    Public Sub TransactionDiscountAppliesToTheTotalAndRefusesOver100Percent()
        Dim form = OpenRegister()
        Try
            Enter(form, "P1")
            Dim stayedOpen As Boolean
            ' This setup runs synchronously. The click with 150 happens at once and is refused,
            ' leaving the dialog visible with no discount. The box is then set to 10 for the
            ' Button1 click that PressButton queues afterwards.
            Dim typeOver = Sub(f As Form)
                               Dim d = DirectCast(f, TransDiscount)
                               d.TextBox1.Text = "150"
                               d.Button1.PerformClick()
                               stayedOpen = d.Visible AndAlso pubTransDiscount = 0
                               d.TextBox1.Text = "10"
                           End Sub
            Using boxes As New ModalAnswers(PressButton("Button7"), PressButton("Button1", typeOver))
                form.ToolStripButton3.PerformClick()
            End Using
            Assert.True(stayedOpen)
            ' A percentage of 10 is stored as the fraction 0.1.
            Assert.Equal(0.1D, pubTransDiscount)
            ' 10.00 less 10% is 9.00, and 10% tax on that gives the 9.90 total.
            Assert.Equal(9D, wpPrice(1))
            Assert.Equal("Total:  9.90", form.Label7.Text)
            Assert.Equal("Discount: 10%", form.Button1.Text)
        Finally
            CloseCustomerRegister()
        End Try
    End Sub

    <Fact>
    Public Sub OptionsOutsideTheCashiersLevelAreRefused()
        Dim form = OpenRegister()
        ' All three globals are changed for this test only and reset in Finally. The cashier level
        ' 1 is below the 5 set in pubPassLevels(20).
        sys(12) = 1 : EmployeeLevel = 1 : pubPassLevels(20) = 5
        Try
            Dim disabled As Boolean
            Dim pressF9 As Action(Of Form) = Sub(f As Form)
                                                 ' Button7's state is read as soon as the dialog
                                                 ' opens, before the queued F9 goes through the
                                                 ' form's KeyDown handler.
                                                 disabled = Not DirectCast(f, TransO).Button7.Enabled
                                                 f.BeginInvoke(Sub()
                                                                   Run(f, "TransO_KeyDown", f, New KeyEventArgs(Keys.F9))
                                                                   f.Close()
                                                               End Sub)
                                             End Sub
            Using boxes As New ModalAnswers(pressF9)
                form.ToolStripButton3.PerformClick()
                ' Texts(0) is the options dialog itself, titled "Transaction Options" as in the
                ' menu test, so the refusal is Texts(1).
                Assert.StartsWith("Your Password Level does not allow this.", boxes.Texts(1))
            End Using
            Assert.True(disabled)
            Assert.Equal(0D, pubTransDiscount)
        Finally
            sys(12) = 0 : EmployeeLevel = 0 : pubPassLevels(20) = 0
            CloseCustomerRegister()
        End Try
    End Sub

    <Fact>
    Public Sub SalesReturnIsRecordedNegative()
        Dim form = OpenRegister()
        Try
            ' Button3 of the options switches the next sale to a return, and the dialog is closed
            ' after the click.
            Using boxes As New ModalAnswers(PressButton("Button3", closeAfter:=True))
                form.ToolStripButton3.PerformClick()
            End Using
            Assert.Equal(1, pubReturnFlag)
            Assert.True(form.SalesReturnTransactionToolStripMenuItem.Checked)
            Assert.Equal(1, pubMMTempOff)
            Enter(form, "P1")
            Using boxes As New ModalAnswers(PayCash())
                form.ToolStripButton12.PerformClick()
            End Using
            ' The returned 10.00 price is booked as -10 in SalesTotals record 0.
            Assert.Equal(-10D, Sql(Store & "Inventory.db3", "SELECT CurrentTotals FROM SalesTotals WHERE Record = 0"))
            ' The unit comes back into stock: 50 becomes 51.
            Assert.Equal(51D, Sql(Store & "Inventory.db3", "SELECT InventoryQuantity FROM Products"))
            ' Return mode does not outlast the tendered sale.
            Assert.Equal(0, pubReturnFlag)
        Finally
            CloseCustomerRegister()
        End Try
    End Sub
End Class
