Imports System.Reflection
Imports SoldeNo
Imports eXpressLink

''' <summary>
''' A store with one line rung up (its description the marker) and the tender screen open on it;
''' the card and mail stand-ins reset; the globals put back after.
''' </summary>
Friend NotInheritable Class TenderFixture
    Implements IDisposable

    ''' <summary>
    ''' Holds the POSData folder path with its trailing slash, so callers such as Db and the tests
    ''' append a file name directly, as in Store &amp; "Inventory.db3".
    ''' </summary>
    Public ReadOnly Store As String
    ''' <summary>
    ''' "T" followed by the first ten hex digits of a new GUID in upper case, 11 characters in all.
    ''' It becomes the sale line's description so that Printed and the mail checks can pick out this
    ''' sale's output.
    ''' </summary>
    Public ReadOnly Marker As String = "T" & Guid.NewGuid().ToString("N").Substring(0, 10).ToUpper()
    ''' <summary>
    ''' Taken in UTC as the fixture is built and passed with Marker to Printed, so receipts from
    ''' earlier fixtures are left out.
    ''' </summary>
    Public ReadOnly Since As Date = Date.UtcNow
    Public ReadOnly Screen As TenderScrn
    ''' <summary>
    ''' The field initializer runs before the constructor body, so this copy is taken before the
    ''' constructor and any setup action change sys. Dispose copies it back so one test's sys values
    ''' never reach the next.
    ''' </summary>
    Private ReadOnly savedSys() As Byte = DirectCast(sys.Clone(), Byte())
    ''' <summary>
    ''' Shared, so the two listeners on ports 18080 and 2525 are started by the first fixture in the
    ''' process and reused by every later one.
    ''' </summary>
    Private Shared servers As Boolean

    ''' <summary>setup runs on the store before the screen opens (sys(), customer, return flag ...).</summary>
    Public Sub New(price As Decimal, Optional setup As Action(Of TenderFixture) = Nothing)
        ' Starting the listeners again would try to bind the same ports a second time, so the
        ' shared flag guards the start.
        If Not servers Then
            MerchantWARE.TXRetail31.Start("http://127.0.0.1:18080/")
            SmtpServer.SmtpStandIn.Start(2525, Nothing)
            servers = True
        End If
        ' With ApproveUpTo at 0, card charges sent through XCeXpressLink come back declined, as
        ' the XCharge test expects. A test that wants an approval raises the limit after the
        ' fixture is built.
        XCeXpressLink.ApproveUpTo = 0 : XCeXpressLink.Charges.Clear() : XCeXpressLink.Calls.Clear()
        ' PayGuardian is reset the same way. Its charge list must be empty because the tests
        ' assert Empty or Single on it.
        PayGuardian.Transaction.ApproveUpTo = 0 : PayGuardian.Transaction.Charges.Clear()
        MerchantWARE.TXRetail31.Approve = False
        ' FreshFolder is appended to directly ("TempData", "POSData/"), so its value must end with
        ' a slash.
        Dim folder = FreshFolder()
        Directory.CreateDirectory(folder & "TempData")
        ' LocalPath drops the trailing slash, which is why the mail test appends "/TempData" to
        ' it. POSPath keeps the slash.
        LocalPath = folder.TrimEnd("/"c)
        POSPath = folder & "POSData/"
        Store = POSPath
        ' The connection string is pointed at the same fresh POSData folder, so the screen's
        ' queries and the test's Db calls see the same files.
        pubConnectionWithFolder = "Data Source=" & POSPath
        pubTrainMode = "" : pubPCName = "TESTPC"
        ' The settings load runs before the overrides below, so the fixed test values win over
        ' whatever the load sets.
        GetAllSYSVariables(0) : GetAllAlphaVariables(0)
        ' The receipt printer is set to "PDF", and receipts are later read back through Printed.
        sys(107) = 1 : pubReceiptPrinter = "PDF"
        ' Cash and Check are the names for tender rows 0 and 1. The TransactionLog assertions
        ' expect exactly these strings as TenderType.
        wpwptend(0) = "Cash" : wpwptend(1) = "Check"               ' the tender names of the store's settings
        pubReturnFlag = 0 : pubVoidFlag = 0 : pubCustIDed = 0 : CustCode = "" : pubEmailOutAddress = "" : pubPaymentInTrans = 0
        ' Lines are 1-based, so index 1 with LinesInTrans = 1 forms the whole sale. Type 0 is the
        ' normal sale line. The payment-on-account test changes it to 2 in its setup action.
        LinesInTrans = 1 : wpProductNum(1) = "P1" : wpDes(1) = Marker : wpQuantity(1) = 1 : wpPrice(1) = price : wpType(1) = 0
        wpDes2(1) = "" : wpunit(1) = "" : wpSerialNum(1) = ""
        ' The subtotal equals the single line's price with no tax, so the amount due is exactly
        ' price. For example, 12.50 tendered with 20 leaves 7.50 change.
        pubSubTotal = price : pubTotalAllTax = 0
        ' A matching Products row is added with 10 on hand. Sql binds the extra values in order as
        ' @p0, @p1, so price fills StandardPrice and Marker fills DescriptionOne.
        Sql(Store & "Inventory.db3", "INSERT INTO Products (ProductCode, DescriptionOne, StandardPrice, InventoryQuantity) VALUES ('P1', @p1, @p0, 10)", price, Marker)
        ' The setup action runs after the globals and the product row exist but before TenderScrn
        ' is constructed. Flags it sets, such as pubReturnFlag giving a "Return " title, are
        ' therefore in place when the screen loads.
        If setup IsNot Nothing Then setup(Me)
        Screen = New TenderScrn()
        Screen.Show()
        ' Pumps the message queue so the screen's load and show handlers finish before the test
        ' starts clicking.
        Application.DoEvents()
    End Sub

    ''' <summary>A customer C1, with an e-mail address when one is given, identified for the sale as the register does.</summary>
    Public Sub Customer(Optional email As String = "")
        ' The single value binds to @p0. With the default empty e-mail, the customer row has an
        ' empty Email.
        Sql(Store & "Inventory.db3", "INSERT INTO Customers (CustomerCode, Company, Email) VALUES ('C1', 'Acme', @p0)", email)
        ' The customer is identified after the row is inserted, so the lookup finds C1.
        CstmrMngr.Identify("C1")
    End Sub

    ''' <summary>Types an amount into a tender row as the cashier does: into the box, then out of it.</summary>
    Public Sub Type(row As Integer, amount As String)
        ' The boxes are found by name in GroupBox1, for example row 3 gives "txttend3". A row with
        ' no such box yields Nothing, and the Text assignment below then fails.
        Dim box = Screen.GroupBox1.Controls("txttend" & row)
        ' The screen's private focus handlers are called by reflection around the text change.
        ' Setting Text alone does not run the LostFocus handler, which is where the typed amount
        ' is picked up.
        Handler("txttend_GotFocus", box)
        box.Text = amount
        Handler("txttend_LostFocus", box)
    End Sub

    Public Sub Handler(name As String, sender As Object)
        ' Finds a non-public instance method by name and calls it on Screen with (sender,
        ' EventArgs.Empty). A wrong name leaves GetMethod returning Nothing, and an exception
        ' inside the handler arrives wrapped in a TargetInvocationException.
        GetType(TenderScrn).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen, {sender, EventArgs.Empty})
    End Sub

    Public Function Db(file As String, text As String, ParamArray values() As Object) As Object
        ' The file name is relative to Store. The values array is passed on whole to Sql's
        ' parameters.
        Return Sql(Store & file, text, values)
    End Function

    Public Function Drawer(row As Integer) As Object
        ' Reads column Tender<row> of this PC's drawer row, for example row 3 gives Tender3.
        ' 'TESTPC' matches the pubPCName set by the constructor.
        Return Db("RPOS.db3", "SELECT Tender" & row & " FROM DrawersNet WHERE PCName = 'TESTPC'")
    End Function

    Public ReadOnly Property Recorded As Boolean
        Get
            ' Each fixture gets a fresh folder, so the log starts empty. The sale counts as
            ' recorded only when the screen has closed itself and exactly one TransactionLog row
            ' exists.
            Return Screen.IsDisposed AndAlso CLng(Db("History.db3", "SELECT COUNT(*) FROM TransactionLog")) = 1
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        ' A screen left open by a refused or pending sale is closed here. A ModalAnswers is kept
        ' in scope so any prompt raised on closing is answered instead of blocking the test.
        If Not Screen.IsDisposed Then
            Using boxes As New ModalAnswers()
                Screen.Close() : Screen.Dispose()
            End Using
        End If
        ' Copies the saved values back into the existing sys array rather than replacing it, so
        ' the array object stays the same.
        Array.Copy(savedSys, sys, sys.Length)
        ' Clears the first 13 tender amounts, 4 added receipt lines and 3 preset denominations.
        ' The screen and the tests leave these set.
        Array.Clear(wptend, 0, 13) : Array.Clear(pubRcptLines, 0, 4) : Array.Clear(pubDenominations, 0, 3)
        LinesInTrans = 0 : pubSubTotal = 0 : pubReturnFlag = 0 : pubCustIDed = 0 : CustCode = "" : pubEmailOutAddress = ""
        ' Undoes the tender names and the mail settings that the constructor and the mail test
        ' assign.
        wpwptend(0) = "" : wpwptend(1) = "" : pubSMTP = "" : pubFromEmailAddress = "" : pubPaymentInTrans = 0 : PassBackFromFormByte = 0
    End Sub
End Class

''' <summary>The tender screen's jobs (TenderScrn), through its own buttons and boxes, and the card stand-ins.</summary>
Public Class TenderTests

    ''' <summary>
    ''' 20 typed into the cash row against 12.50 gives 7.50 change. The drawer's cash column takes
    ''' the 12.50 sale, not the 20 handed over.
    ''' </summary>
    <Fact>
    Public Sub CashTypedGivesChangeAndTheDrawerKeepsTheSalePrintedOnTheReceipt()
        Using boxes As New ModalAnswers(), sale As New TenderFixture(12.5D)
            sale.Type(0, "20")
            Assert.Equal(7.5D, pubChange)
            Assert.Equal("Change:  7.50", sale.Screen.Label11.Text)
            sale.Screen.Button1.PerformClick()
            Assert.True(sale.Recorded)
            Assert.Equal("Cash", sale.Db("History.db3", "SELECT TenderType FROM TransactionLog"))
            Assert.Equal(12.5D, sale.Drawer(0))
            Dim receipt = Printed(sale.Marker, sale.Since).Single()
            Assert.Contains("12.50", receipt)
        End Using
    End Sub

    ''' <summary>
    ''' Two sales run in one test: F4 with sys(9) = 1, then the preset-bill and exact-cash toolbar
    ''' buttons.
    ''' </summary>
    <Fact>
    Public Sub ExactCheckCompletesTheSaleWithSys9AndAPresetBillOrExactCashFillsTheCashRow()
        ' With sys(9) = 1, F4 alone finishes the sale as a Check. Nothing is typed and Button1 is
        ' not clicked, and the amount lands in drawer column 1.
        Using boxes As New ModalAnswers(), sale As New TenderFixture(12.5D, Sub(s) sys(9) = 1)
            sale.Screen.ToolStripButtonF4.PerformClick()
            Assert.True(sale.Recorded)
            Assert.Equal("Check", sale.Db("History.db3", "SELECT TenderType FROM TransactionLog"))
            Assert.Equal(12.5D, sale.Drawer(1))
        End Using
        ' pubDenominations(0) is set before the screen is built, so ToolStripButton4's caption
        ' ends in "20". Clicking it puts 20 in the cash row (7.50 change), and F3 then replaces
        ' that with the exact 12.50.
        Using boxes As New ModalAnswers(), sale As New TenderFixture(12.5D, Sub(s) pubDenominations(0) = 20D)
            Assert.EndsWith("20", sale.Screen.ToolStripButton4.Text)
            sale.Screen.ToolStripButton4.PerformClick()
            Assert.Equal(20D, wptend(0))
            Assert.Equal(7.5D, pubChange)
            sale.Screen.ToolStripButtonF3.PerformClick()
            Assert.Equal(12.5D, wptend(0))
            sale.Screen.Button1.PerformClick()
            Assert.True(sale.Recorded)
        End Using
    End Sub

    ''' <summary>
    ''' After 5 in cash, the remaining 12.50 - 5 = 7.50 is keyed into another row. The log records
    ''' "Split", and each drawer column gets its own part.
    ''' </summary>
    <Fact>
    Public Sub TheBalanceKeyedIntoAnotherRowMakesASplitTenderRecordedPerRow()
        Using boxes As New ModalAnswers(), sale As New TenderFixture(12.5D)
            sale.Type(0, "5")
            For Each key In {Keys.V, Keys.F2}                          ' V moves to the Visa row, F2 puts the balance there
                ' Keys are sent straight to the form's private KeyDown handler, with the form as
                ' sender, in the order V then F2.
                GetType(TenderScrn).GetMethod("TenderScrn_KeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(sale.Screen, {sale.Screen, New KeyEventArgs(key)})
            Next
            Assert.Equal(7.5D, wptend(3))
            Assert.Equal("Due:  0.00", sale.Screen.Label11.Text)
            sale.Screen.Button1.PerformClick()
            Assert.True(sale.Recorded)
            Assert.Equal("Split", sale.Db("History.db3", "SELECT TenderType FROM TransactionLog"))
            Assert.Equal(5D, sale.Drawer(0))
            Assert.Equal(7.5D, sale.Drawer(3))
        End Using
    End Sub

    ''' <summary>
    ''' 10 against 12.50 is refused. The single message box proves no other prompt appeared, and the
    ''' log stays empty.
    ''' </summary>
    <Fact>
    Public Sub TooLittleTenderedIsRefusedAndTheScreenStaysOpen()
        Using boxes As New ModalAnswers(), sale As New TenderFixture(12.5D)
            sale.Type(0, "10")
            sale.Screen.Button1.PerformClick()
            Assert.Equal("Amount Tendered is Less than Purchase Price!", boxes.Texts.Single())
            Assert.False(sale.Screen.IsDisposed)
            Assert.Equal(0L, sale.Db("History.db3", "SELECT COUNT(*) FROM TransactionLog"))
        End Using
    End Sub

    <Fact>
    Public Sub AddedReceiptLinesFromTheToolbarArePrinted()
        ' A unique 9-character receipt line, "L" plus 8 hex digits, so it can be found on the
        ' printed receipt.
        Dim line = "L" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
        Dim typeLine As Action(Of Form) = Sub(dialog)
                                             DirectCast(dialog, RcptLines).TextBox1.Text = line
                                             ' The click is queued with BeginInvoke, so it runs
                                             ' from the dialog's own message loop once the dialog
                                             ' is showing, not inside this callback.
                                             dialog.BeginInvoke(New MethodInvoker(AddressOf DirectCast(dialog, RcptLines).Button1.PerformClick))
                                         End Sub
        Using boxes As New ModalAnswers(typeLine), sale As New TenderFixture(3D)
            sale.Screen.ToolStripButton3.PerformClick()
            Assert.Equal(line, pubRcptLines(0))
            ' F3 fills the exact total of 3, so Button1 can complete the sale.
            sale.Screen.ToolStripButtonF3.PerformClick()
            sale.Screen.Button1.PerformClick()
            Assert.True(sale.Recorded)
            Assert.Contains(line, Printed(sale.Marker, sale.Since).Single())
        End Using
    End Sub

    ''' <summary>
    ''' Row 8 charges the customer's account. It is refused with no customer, refused again at 20
    ''' against a 12.50 total, and only the exact total goes through.
    ''' </summary>
    <Fact>
    Public Sub ChargeToAccountNeedsACustomerAndStaysWithinTheTotal()
        Using boxes As New ModalAnswers(), sale As New TenderFixture(12.5D)
            sale.Type(8, "12.50")
            sale.Screen.Button1.PerformClick()
            Assert.Equal("Customer must be identified to charge to account.", boxes.Texts.Last())
            sale.Customer()
            sale.Type(8, "20")
            sale.Screen.Button1.PerformClick()
            Assert.StartsWith("System Options do not allow", boxes.Texts.Last())
            sale.Type(8, "12.50")
            sale.Screen.Button1.PerformClick()
            Assert.True(sale.Recorded)
            ' The charge is written to CustomerAccounts for C1, and the drawer's column 8 carries
            ' the same 12.50.
            Assert.Equal(12.5D, sale.Db("Inventory.db3", "SELECT SUM(Charge) FROM CustomerAccounts WHERE CustomerCode = 'C1'"))
            Assert.Equal(12.5D, sale.Drawer(8))
        End Using
    End Sub

    <Fact>
    Public Sub PaymentOnAccountIsWrittenAsAPaymentRow()
        ' Line type 2 together with an identified customer turns the 40 sale into a payment on
        ' account, which is written in the Payment column.
        Using boxes As New ModalAnswers(), sale As New TenderFixture(40D, Sub(s)
                                                             s.Customer() : wpType(1) = 2
                                                         End Sub)
            sale.Screen.ToolStripButtonF3.PerformClick()
            sale.Screen.Button1.PerformClick()
            Assert.True(sale.Recorded)
            Assert.Equal(40D, sale.Db("Inventory.db3", "SELECT Payment FROM CustomerAccounts WHERE AccountCode = 3 AND CustomerCode = 'C1'"))
        End Using
    End Sub

    <Fact>
    Public Sub ASalesReturnMustReturnTheWholeTotal()
        ' With pubReturnFlag set before the screen opens, the title starts with "Return ". The
        ' full 12.50 goes out of the drawer, so column 0 shows -12.50.
        Using boxes As New ModalAnswers(), sale As New TenderFixture(12.5D, Sub(s) pubReturnFlag = 1)
            Assert.StartsWith("Return ", sale.Screen.Text)
            sale.Type(0, "10")
            sale.Screen.Button1.PerformClick()
            Assert.Equal("The amount returned must equal the Return Total.", boxes.Texts.Last())
            sale.Type(0, "12.50")
            sale.Screen.Button1.PerformClick()
            Assert.True(sale.Recorded)
            Assert.Equal(-12.5D, sale.Drawer(0))
        End Using
    End Sub

    <Fact>
    Public Sub XChargeDeclinesUnlessApprovedAndTurningItOffRecordsTheCardAsKeyed()
        ' sys(16) = 1 sends card rows through XCeXpressLink, which declines at the reset limit.
        ' Turning card processing off then lets Button1 record the sale with no second call, so
        ' Calls holds only the declined attempt.
        Using boxes As New ModalAnswers(), sale As New TenderFixture(12.5D, Sub(s) sys(16) = 1)
            sale.Type(3, "12.50")
            sale.Screen.Button1.PerformClick()
            Assert.Equal("Processing Failed:  DECLINED", boxes.Texts.Last())
            Assert.False(sale.Screen.IsDisposed)
            sale.Screen.TurnOffCardProcessingToolStripMenuItem.PerformClick()
            sale.Screen.Button1.PerformClick()
            Assert.True(sale.Recorded)
            Assert.Single(XCeXpressLink.Calls)
            Assert.Equal("VISA", sale.Db("History.db3", "SELECT TenderType FROM TransactionLog"))
            Assert.Equal(12.5D, sale.Drawer(3))
        End Using
        ' ApproveUpTo is raised after the fixture is built, because the constructor resets it to
        ' 0. 12.50 is within 100, so the charge is approved, and its key is kept as row 3's
        ' reference.
        Using boxes As New ModalAnswers(), sale As New TenderFixture(12.5D, Sub(s) sys(16) = 1)
            XCeXpressLink.ApproveUpTo = 100D
            sale.Type(3, "12.50")
            sale.Screen.Button1.PerformClick()
            Assert.True(sale.Recorded)
            Assert.Equal(12.5D, XCeXpressLink.Charges.Values.Single())
            Assert.Equal(XCeXpressLink.Charges.Keys.Single(), pubHoldRefNums(3))
            Assert.Equal(12.5D, sale.Drawer(3))
        End Using
    End Sub

    <Fact>
    Public Sub PartialApprovalKeepsTheApprovedPartAndCancelReversesIt()
        ' A 5 limit against 12.50 approves only 5. Row 3 is cut to 5 and locked, the other 7.50 is
        ' paid in cash, and a single charge remains.
        Using boxes As New ModalAnswers(), sale As New TenderFixture(12.5D, Sub(s) sys(16) = 1)
            XCeXpressLink.ApproveUpTo = 5D
            sale.Type(3, "12.50")
            sale.Screen.Button1.PerformClick()
            Assert.Contains("PARTIAL APPROVAL", boxes.Texts.Last())
            Assert.Equal(5D, wptend(3))
            Assert.True(sale.Screen.txttend3.ReadOnly)
            sale.Type(0, "7.50")
            sale.Screen.Button1.PerformClick()
            Assert.True(sale.Recorded)
            Assert.Equal(5D, sale.Drawer(3))
            Assert.Equal(7.5D, sale.Drawer(0))
            Assert.Single(XCeXpressLink.Charges)
        End Using
        ' Button2 after a partial approval reverses the 5 charge, closes the screen and writes no
        ' log row.
        Using boxes As New ModalAnswers(), sale As New TenderFixture(12.5D, Sub(s) sys(16) = 1)
            XCeXpressLink.ApproveUpTo = 5D
            sale.Type(3, "12.50")
            sale.Screen.Button1.PerformClick()
            sale.Screen.Button2.PerformClick()
            Assert.Equal("The Card's Charge was Voided/Reversed.", boxes.Texts.Last())
            Assert.Empty(XCeXpressLink.Charges)
            Assert.True(sale.Screen.IsDisposed)
            Assert.Equal(0L, sale.Db("History.db3", "SELECT COUNT(*) FROM TransactionLog"))
        End Using
    End Sub

    ''' <summary>
    ''' The same flow runs with sys(16) = 4, through PayGuardian.Transaction.
    ''' </summary>
    <Fact>
    Public Sub PayGuardianDeclinesUnlessApprovedAndAPartialApprovalAsksForASplitTender()
        Using boxes As New ModalAnswers(), sale As New TenderFixture(12.5D, Sub(s) sys(16) = 4)
            sale.Type(4, "12.50")
            sale.Screen.Button1.PerformClick()
            Assert.Equal("Processing Failed:  DECLINED", boxes.Texts.Last())
            Assert.False(sale.Screen.IsDisposed)
            Assert.Equal(0L, sale.Db("History.db3", "SELECT COUNT(*) FROM TransactionLog"))
        End Using
        ' Row 4 is locked after approval and keeps the reference. The amount is still booked to
        ' drawer column 3 and logged as VISA.
        Using boxes As New ModalAnswers(), sale As New TenderFixture(12.5D, Sub(s) sys(16) = 4)
            PayGuardian.Transaction.ApproveUpTo = 100D
            sale.Type(4, "12.50")                                   ' a credit card row; PayGuardian reads a Visa
            sale.Screen.Button1.PerformClick()
            Assert.True(sale.Recorded)
            Assert.True(sale.Screen.txttend4.ReadOnly)
            Assert.Equal(PayGuardian.Transaction.Charges.Keys.Single(), pubHoldRefNums(4))
            Assert.Equal(12.5D, sale.Drawer(3))
            Assert.Equal("VISA", sale.Db("History.db3", "SELECT TenderType FROM TransactionLog"))
        End Using
        ' Answering Cancel to the partial-approval prompt leaves no charge in place and keeps the
        ' screen open for another tender.
        Using boxes As New ModalAnswers(DialogResult.Cancel), sale As New TenderFixture(12.5D, Sub(s) sys(16) = 4)
            PayGuardian.Transaction.ApproveUpTo = 5D
            sale.Type(4, "12.50")
            sale.Screen.Button1.PerformClick()
            Assert.Contains("PARTIAL APPROVAL", boxes.Texts.Last())
            Assert.Empty(PayGuardian.Transaction.Charges)
            Assert.False(sale.Screen.IsDisposed)
        End Using
        Using boxes As New ModalAnswers(DialogResult.Cancel), sale As New TenderFixture(12.5D, Sub(s) sys(16) = 4)
            PayGuardian.Transaction.ApproveUpTo = 5D
            sale.Type(2, "12.50")                                   ' the debit row: its partial charge is reversed for what was approved
            sale.Screen.Button1.PerformClick()
            Assert.Empty(PayGuardian.Transaction.Charges)
        End Using
    End Sub

    ''' <summary>
    ''' With sys(16) = 2, voids and refunds go through the MerchantWARE.TXRetail31 service. Each
    ''' request's fields are kept in Requests.
    ''' </summary>
    <Fact>
    Public Sub MerchantWareVoidsOnCancelAndRefundsAReturnThroughItsSoapService()
        Using boxes As New ModalAnswers(), sale As New TenderFixture(12.5D, Sub(s) sys(16) = 2)
            ' The references are set after the screen has opened, so it sees a card sale already
            ' held in row 3.
            pubHoldRefNums(3) = "MW1" : pubHoldRefPosition(3) = 3      ' as an approved hosted-page sale leaves them
            sale.Screen.ExitToolStripMenuItem.PerformClick()
            Assert.StartsWith("Charge Card was NOT Voided", boxes.Texts.Last())
        End Using
        ' With Approve = True, Button2 sends a void carrying the held reference MW1 and logs a
        ' CardInfo row marked VOID and APPROVED.
        Using boxes As New ModalAnswers(), sale As New TenderFixture(12.5D, Sub(s) sys(16) = 2)
            MerchantWARE.TXRetail31.Approve = True
            pubHoldRefNums(3) = "MW1" : pubHoldRefPosition(3) = 3
            sale.Screen.Button2.PerformClick()
            Assert.Equal("Charge Card was Voided/Reversed.", boxes.Texts.Last())
            Assert.Equal("MW1", MerchantWARE.TXRetail31.Requests.Last()("strOriginalReferenceID"))
            Assert.Equal("APPROVED", sale.Db("History.db3", "SELECT CardData_2 FROM CardInfo WHERE CardData_1 = 'VOID'"))
        End Using
        ' The "mw7" answer is typed into the reference prompt. The refund request carries it
        ' upper-cased as "MW7", with the amount as the text "12.50".
        Using boxes As New ModalAnswers("mw7"), sale As New TenderFixture(12.5D, Sub(s)
                                                             sys(16) = 2 : pubReturnFlag = 1
                                                         End Sub)
            MerchantWARE.TXRetail31.Approve = True
            sale.Type(3, "12.50")
            sale.Screen.Button1.PerformClick()
            Assert.True(sale.Recorded)
            Dim refund = MerchantWARE.TXRetail31.Requests.Last()
            Assert.Equal("IssueRefundByReference", refund("Operation"))
            Assert.Equal("MW7", refund("strOriginalReferenceID"))
            Assert.Equal("12.50", refund("strOverrideAmount"))
            Assert.Equal("APPROVED", sale.Db("History.db3", "SELECT CardData_2 FROM CardInfo WHERE CardData_1 = 'RETURN/CREDIT'"))
        End Using
    End Sub

    <Fact>
    Public Sub ACapturedSignatureFileShowsItsSlipAndPrintsIt()
        Using boxes As New ModalAnswers(), sale As New TenderFixture(1D)
            ' The slip file is laid out as the bitmap bytes, then the ASCII slip text, then the
            ' bitmap's byte length as a 4-byte integer at the end. A reader takes the last 4 bytes
            ' as N and splits off the first N bytes as the picture.
            Dim picture As New MemoryStream()
            Using signature As New Drawing.Bitmap(40, 12)
                signature.Save(picture, Drawing.Imaging.ImageFormat.Bmp)
            End Using
            Dim slip = Text.Encoding.ASCII.GetBytes("Card Issuer: VISA " & sale.Marker & vbCrLf)
            Directory.CreateDirectory(sale.Store & "Sigfiles")
            File.WriteAllBytes(sale.Store & "Sigfiles/T7.001", picture.ToArray().Concat(slip).Concat(BitConverter.GetBytes(CInt(picture.Length))).ToArray())
            Using files As New SigFiles()
                files.Show()
                ' Selecting the first file loads it, so the text box and the 40-pixel-wide picture
                ' can be checked before printing.
                files.File1.SelectedIndex = 0
                Assert.Equal("Card Issuer: VISA " & sale.Marker & vbCrLf, files.TextBox1.Text)
                Assert.Equal(40, files.Picture1.Image.Width)
                files.Button1.PerformClick()
            End Using
            Assert.Contains("BUYER AGREES TO PAY TOTAL AMOUNT ABOVE", Printed(sale.Marker, sale.Since).Single())
        End Using
    End Sub

    <Fact>
    Public Sub PaylinkCardsAreNotApprovedSoTheSaleWaits()
        ' With sys(16) = 3, the card is not approved, no reference is held and no sale is logged.
        Using boxes As New ModalAnswers(), sale As New TenderFixture(12.5D, Sub(s) sys(16) = 3)
            sale.Type(3, "12.50")
            sale.Screen.Button1.PerformClick()
            Assert.False(sale.Screen.IsDisposed)
            Assert.Equal("", pubHoldRefNums(3))
            Assert.Equal(0L, sale.Db("History.db3", "SELECT COUNT(*) FROM TransactionLog"))
        End Using
    End Sub

    <Fact>
    Public Sub TheReceiptIsMailedToTheIdentifiedCustomersOwnAddress()
        Using boxes As New ModalAnswers(), sale As New TenderFixture(12.5D, Sub(s)
                                                             ' A recipient left over from an earlier mailing must
                                                             ' not be used. The mail has to go to the address of
                                                             ' the customer identified for this sale.
                                                             pubEmailOutAddress = "past@example.test"   ' as mailing a past receipt from Recall leaves it
                                                             s.Customer("ann@example.test")
                                                         End Sub)
            PassBackFromFormInteger = 0
            pubSMTP = "127.0.0.1" : sys(39) = 3 : pubFromEmailAddress = "shop@example.test" : pubEmailSubject = sale.Marker
            Dim before = SmtpServer.SmtpStandIn.Mails.Count
            sale.Screen.ToolStripButtonF3.PerformClick()
            sale.Screen.Button1.PerformClick()
            Assert.True(sale.Recorded)
            ' When the register finds no network, the test only checks the notice it shows and
            ' ends there.
            If Not IsConnectionAvailable() Then                        ' the register's own check of the network
                Assert.Equal("Internet Connection is Not available.  Click OK to continue.", boxes.Texts.First())
                Exit Sub
            End If
            ' Only mails arriving after the count taken above belong to this sale. mail(1) holds
            ' the bracketed recipient, and mail(2) holds text containing the subject and the
            ' attachment name.
            Dim mail = SmtpServer.SmtpStandIn.Mails.Skip(before).Single()
            Assert.Equal("<ann@example.test>", mail(1))
            Assert.Contains(sale.Marker, mail(2))
            Assert.Contains("Receipt" & TNumString & ".jpg", mail(2))
            ' Exactly one receipt image must exist. Opening it with FileShare.None succeeds only
            ' if every handle on it has been released.
            File.Open(Directory.GetFiles(LocalPath & "/TempData", "rcpt*.jpg").Single(), FileMode.Open, FileAccess.ReadWrite, FileShare.None).Dispose()   ' let go of once sent
        End Using
        ' With no sender address and TempData deleted, the sale still closes. Both the image error
        ' and the mail error show "In Sub" boxes, and no mail is sent.
        Using boxes As New ModalAnswers(), sale As New TenderFixture(12.5D, Sub(s) s.Customer("ann@example.test"))
            pubSMTP = "127.0.0.1" : sys(39) = 3 : pubFromEmailAddress = ""                 ' no sender set up
            Directory.Delete(LocalPath & "/TempData", True)                            ' and the receipt image cannot be saved
            Dim before = SmtpServer.SmtpStandIn.Mails.Count
            sale.Screen.ToolStripButtonF3.PerformClick()
            sale.Screen.Button1.PerformClick()
            Assert.True(sale.Screen.IsDisposed)
            Assert.Equal(2, boxes.Texts.Where(Function(t) t.Contains("In Sub")).Count())      ' the image's error, then the mail's
            Assert.Equal(before, SmtpServer.SmtpStandIn.Mails.Count)                         ' and nothing sent
        End Using
    End Sub

    <Fact>
    Public Sub AReturnForACustomerWithoutARowStoresTheReturnsAsTheUpdateDoes()
        ' C9 is identified but has no Customers row. After the return, a row exists with
        ' LifeReturns 12.50 and LifeSales -12.50.
        Using boxes As New ModalAnswers(), sale As New TenderFixture(12.5D, Sub(s)
                                                             pubReturnFlag = 1 : pubCustIDed = 1 : CustCode = "C9"   ' identified, but no Customers row
                                                         End Sub)
            sale.Type(0, "12.50")
            sale.Screen.Button1.PerformClick()
            Assert.True(sale.Recorded)
            Assert.Equal(12.5D, CDec(sale.Db("Inventory.db3", "SELECT LifeReturns FROM Customers WHERE CustomerCode = 'C9'")))
            Assert.Equal(-12.5D, CDec(sale.Db("Inventory.db3", "SELECT LifeSales FROM Customers WHERE CustomerCode = 'C9'")))
        End Using
    End Sub

    <Fact>
    Public Sub AReceiptLongerThanNineRowsIsStoredWhole()
        Using boxes As New ModalAnswers(), sale As New TenderFixture(3D, Sub(s) sys(115) = 1)
            Dim policy = Enumerable.Range(1, 1000).Select(Function(n) ("Policy line " & n).PadRight(40, "."c)).ToList()
            ' The marker is on the last line, so finding it proves the tail of the receipt was
            ' stored too.
            policy(999) = sale.Marker
            File.WriteAllLines(sale.Store & "policy.txt", policy)
            sale.Screen.ToolStripButtonF3.PerformClick()
            sale.Screen.Button1.PerformClick()
            Assert.True(sale.Recorded)
            Dim stored = GetReceiptFromDB(CInt(sale.Db("History.db3", "SELECT TransactionNumber FROM TransactionLog")), 0)
            Assert.True(stored.Length > 9 * 3999)
            Assert.Contains(sale.Marker, stored)
        End Using
    End Sub
End Class
