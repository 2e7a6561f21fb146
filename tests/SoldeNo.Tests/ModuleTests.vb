Imports SoldeNo

''' <summary>The rules of the register's modules (MainModule, DBCommands) that its jobs rest on.</summary>
Public Class ModuleTests

    ''' <summary>A fresh data folder made the register's current store.</summary>
    Private Shared Function NewStore() As String
        ' Points both the register's folder (POSPath) and the connection string it opens at the
        ' same fresh POSData folder, so the two must be changed together. Clearing pubTrainMode
        ' keeps the register on the normal databases rather than the training ones, and pubPCName
        ' is set to TESTPC, the name GetDrawersNet is later asked for.
        POSPath = FreshFolder() & "POSData/"
        pubConnectionWithFolder = "Data Source=" & POSPath
        pubTrainMode = ""
        pubPCName = "TESTPC"
        Return POSPath
    End Function

    <Fact>
    Public Sub PwtestAllowsByLevelOrOverrideAndTellsOnlyInMode0()
        ' The shared globals are set first because every test in the run reads and writes the same
        ' module state. The later asserts show what pubPassLevels(25) = 5 means: a cashier at
        ' level 3 is refused and one at level 5 passes.
        sys(12) = 0 : EmployeeLevel = 0 : pubManagerOverRide = 0
        pubPassLevels(25) = 5
        Assert.Equal(0, pwtest(25, 0))            ' no cashier log-on: nothing is checked
        sys(12) = 1
        Try
            EmployeeLevel = 3
            ' ModalAnswers records the text of each message box shown while it is open. With a
            ' second argument of 1, pwtest refuses without a box; with 0 it refuses and shows
            ' exactly one.
            Using boxes As New ModalAnswers()
                Assert.Equal(1, pwtest(25, 1))
                Assert.Empty(boxes.Texts)
                Assert.Equal(1, pwtest(25, 0))
                Assert.Single(boxes.Texts)
            End Using
            ' Function 24 has no level stored, so level 3 clears it.
            Assert.Equal(0, pwtest(24, 1))        ' level 0 needed
            ' A manager override of 5 lifts the same refusal that raising the cashier's own level
            ' to 5 does.
            pubManagerOverRide = 5
            Assert.Equal(0, pwtest(25, 1))
            pubManagerOverRide = 0 : EmployeeLevel = 5
            Assert.Equal(0, pwtest(25, 1))
        Finally
            ' The globals are restored in Finally so that a failed assert cannot leave a logged-on
            ' cashier level behind for the next test.
            sys(12) = 0 : EmployeeLevel = 0 : pubPassLevels(25) = 0
        End Try
    End Sub

    <Fact>
    Public Sub NumberCheckReadsTypedMoneyAndSizeCheckKeepsItInRange()
        ' NumberCheck drops the currency sign and thousands separators and keeps the sign. In mode
        ' 0 it keeps every typed decimal; in mode 1 it rounds to pubdecimals, so "2.345" becomes
        ' 2.345 in mode 0 and 2.35 in mode 1.
        pubCurrency = "$" : pubdecimals = 2
        Assert.Equal(1234.5D, NumberCheck(0, "1,234.50"))
        Assert.Equal(12D, NumberCheck(0, "$12"))
        Assert.Equal(-5D, NumberCheck(0, "-5"))
        Assert.Equal(2.345D, NumberCheck(0, "2.345"))
        Assert.Equal(2.35D, NumberCheck(1, "2.345"))
        ' Text that is not a number, and a 15-digit number, both give 0 instead of raising an
        ' error.
        Assert.Equal(0D, NumberCheck(0, "abc"))
        Assert.Equal(0D, NumberCheck(0, "123456789012345"))
        ' sizeCheck passes in-range values through unchanged and clamps anything else to
        ' ±99999999, so 1000000000 becomes 99999999.
        Assert.Equal(7.5D, sizeCheck(7.5D))
        Assert.Equal(99999999D, sizeCheck(1000000000D))
        Assert.Equal(-99999999D, sizeCheck(-1000000000D))
    End Sub

    <Fact>
    Public Sub PriceAndQuantityBoxesRoundAndGiveMinusOneOnCancel()
        pubdecimals = 2
        ' One answer is used per dialog, in order. The price "12.345" is rounded to 12.35 at two
        ' decimals, and Cancel gives -1. The quantity "2.5" keeps its fraction, and "abc" also
        ' gives -1.
        Using boxes As New ModalAnswers("12.345", DialogResult.Cancel, "2.5", "abc")
            Assert.Equal(12.35D, PriceInputBox(0))
            Assert.Equal(-1D, PriceInputBox(8))
            Assert.Equal(2.5D, QuantityInputBox())
            Assert.Equal(-1D, QuantityInputBox())
        End Using
    End Sub

    <Fact>
    Public Sub SettingsGoThroughRposVariablesAndBack()
        ' This is a round trip: values are set in memory, saved by PutCRVariables groups 2, 0 and
        ' 12, wiped from memory, then reloaded. A value that comes back therefore came from the
        ' store and not from memory.
        NewStore()
        sys(11) = 2 : sys(140) = 3 : sys(33) = 1
        pubTax1Rate = 7.25D : pubTax1OnOff = 1 : pubTax1Long = "GST" : pubDenominations(2) = 20D
        wpwptend(0) = "CASH" : wpinvoice(0) = "Corner Store" : pubReceiptPrinter = "PDF" : pubMonitorWords(6) = "Paid:"
        PutCRVariables(2) : PutCRVariables(0) : PutCRVariables(12)
        PutStandby(11)                            ' this register edits a grid
        sys(99) = 0
        PutCRVariables(2)                         ' sys() saves leave the network flags alone
        sys(11) = 0 : sys(140) = 0 : pubTax1Rate = 0 : pubTax1Long = "" : pubDenominations(2) = 0
        wpwptend(0) = "" : wpinvoice(0) = "" : pubReceiptPrinter = "" : pubMonitorWords(6) = ""

        ' The reload also rebuilds the format strings from the saved settings. With the values set
        ' above, pubdecimals becomes 3, pubDollarSign gets three decimals, and qFormat becomes
        ' "####0.00#".
        GetAllSYSVariables(0)
        GetAllAlphaVariables(0)
        Assert.Equal(1, sys(99))
        Assert.Equal("####0.00#", qFormat)
        Assert.Equal(3, pubdecimals)
        Assert.Equal("########0.000", pubDollarSign)
        Assert.Equal(7.25D, pubTax1Rate)
        Assert.Equal(1, pubTax1OnOff)
        Assert.Equal("GST", pubTax1Long)
        Assert.Equal(20D, pubDenominations(2))
        Assert.Equal("CASH", wpwptend(0))
        Assert.Equal("Corner Store", wpinvoice(0))
        Assert.Equal("PDF", pubReceiptPrinter)
        ' pubMonitorWords is asserted only after MultMonitorWords has run on the reloaded values.
        MultMonitorWords()
        Assert.Equal("Paid:", pubMonitorWords(6))
        sys(11) = 0 : sys(140) = 0 : sys(33) = 0 : sys(99) = 0
        ' Reading group 2 alone still brings back the flag PutStandby(11) stored. After
        ' PutStandby(2) the same read gives 0, so those two calls set and clear the stored flag.
        GetAllSYSVariables(2)
        Assert.Equal(1, sys(99))
        PutStandby(2)
        GetAllSYSVariables(2)
        Assert.Equal(0, sys(99))
    End Sub

    <Fact>
    Public Sub NextTransactionNumberCountsUpAndSetsItsText()
        NewStore()
        ' Consecutive calls return consecutive numbers, and the call with 1 also sets TNumString
        ' to the number's text.
        Dim first As Integer = GetNextTransNumberNet(0)
        Assert.Equal(first + 1, GetNextTransNumberNet(1))
        Assert.Equal((first + 1).ToString, TNumString)
        ' When the connection points at a folder that does not exist, the call shows one message
        ' and returns -1 instead of raising an error.
        pubConnectionWithFolder = "Data Source=" & POSPath & "missing/"
        Using boxes As New ModalAnswers()
            Assert.Equal(-1, GetNextTransNumberNet(0))
            Assert.Single(boxes.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub SavedSaleLinesComeBackFromTheTFileAndVoidedOnesAreRefused()
        Dim store = NewStore()
        LinesInTrans = 2
        wpProductNum(1) = "A1" : wpQuantity(1) = 2D : wpPrice(1) = 1.5D
        wpProductNum(2) = "B2" : wpQuantity(2) = 1D : wpPrice(2) = 9.99D : wpDept(2) = 7
        CustCode = "C1" : wptend(0) = 12.99D : pubHoldRefNums(3) = "REF9"
        PassBackFromFormByte = 0
        ' TfileBinary(1) writes the sale held in the wp arrays, the customer, the tenders and the
        ' hold references to the binary file and sets PubBinaryLocation. PassBackFromFormByte
        ' stays 0 when the write succeeds.
        TfileBinary(1)
        Assert.Equal(0, PassBackFromFormByte)
        ' Row 41 stores the location the write just produced. Row 42 stores -2 as its location,
        ' which the later read of 42 copies into PubBinaryLocation.
        Sql(store & "Receipts.db3", "INSERT INTO SavedTransInfo (TransNumber, TransDate, PastTfileExtension, PastTransLocation) VALUES (41, '2024-05-01', 0, @p0)", PubBinaryLocation)
        Sql(store & "Receipts.db3", "INSERT INTO SavedTransInfo (TransNumber, TransDate, PastTransLocation) VALUES (42, '2024-05-01', -2)")
        LinesInTrans = 0 : wpProductNum(2) = "" : wpPrice(2) = 0 : CustCode = "" : wptend(0) = 0 : pubHoldRefNums(3) = ""

        ' With mode 1, GetReceiptFromDB returns "" and loads row 41's location, and TfileBinary(0)
        ' then rebuilds the whole sale from the file. With mode 2 it returns the stored TransDate
        ' text, and for an unknown number it returns "Error".
        Assert.Equal("", GetReceiptFromDB(41, 1))
        TfileBinary(0)
        Assert.Equal(2, LinesInTrans)
        Assert.Equal("B2", wpProductNum(2))
        Assert.Equal(9.99D, wpPrice(2))
        Assert.Equal(7, wpDept(2))
        Assert.Equal("C1", CustCode)
        Assert.Equal(12.99D, wptend(0))
        Assert.Equal("REF9", pubHoldRefNums(3))
        Assert.Equal("2024-05-01", GetReceiptFromDB(41, 2))
        GetReceiptFromDB(42, 1)
        Assert.Equal(-2, PubBinaryLocation)
        Assert.Equal("Error", GetReceiptFromDB(43, 1))
        ' A location beyond the file makes the read set PubBinaryLocation to -1.
        PubBinaryLocation = 999999
        TfileBinary(0)
        Assert.Equal(-1, PubBinaryLocation)
        Assert.Equal(2, LinesInTrans)             ' a failed read leaves the sale as it was
    End Sub

    <Fact>
    Public Sub DrawerGetsCashLessChangeAndAVoidTakesItOut()
        NewStore()
        ' Only the first 13 tenders are cleared, which is the range the drawer calls in this test
        ' use.
        Array.Clear(wptend, 0, 13)
        wptend(0) = 20D : wptend(3) = 5D : pubChange = 4D : pubVoidFlag = 0 : pubReturnFlag = 0
        ' Each tender adds cash less change: 20 - 4 = 16 in tender 0 and 5 in tender 3. Two sales
        ' and one void give 16 + 16 - 16 = 16 and 5 + 5 - 5 = 5.
        PutDrawersNetTender()
        Assert.Equal(20D, wptend(0))              ' the sale's own tenders stay
        PutDrawersNetTender()
        pubVoidFlag = 1
        PutDrawersNetTender()
        pubVoidFlag = 0
        GetDrawersNet("TESTPC")
        Assert.Equal(16D, wptend(0))
        Assert.Equal(5D, wptend(3))
        wptend(8) = 3D
        ' PutDrawersNet(1) stores the in-memory wptend array as this PC's drawer row. Reading a PC
        ' name that has no row gives 0.
        PutDrawersNet(1)
        GetDrawersNet("TESTPC")
        Assert.Equal(3D, wptend(8))
        GetDrawersNet("OTHERPC")
        Assert.Equal(0D, wptend(0))
    End Sub

    <Fact>
    Public Sub MonthCloseKeepsTheMonthTotalsAndZeroesThem()
        Dim db = NewStore() & "Inventory.db3"
        Assert.Equal(1, GetIfCleared(0))          ' nothing to close yet
        ' A nonzero current total in these records is what makes GetIfCleared(0) report 0, meaning
        ' there is something to close.
        Sql(db, "UPDATE SalesTotals SET CurrentTotals = 50 WHERE Record IN (5, 105, 205, 321)")
        Assert.Equal(0, GetIfCleared(0))
        ' The asserts show which records each clear touches. Record 105's 50 is kept in the March
        ' column, while records 5 and 205 keep 50 as their current total and record 5 gets nothing
        ' in March.
        PutClearSales(3, "March")
        PutClearSales(1, "")
        Assert.Equal(1, GetIfCleared(0))
        Assert.Equal(0, GetIfCleared(1))          ' the year goes on
        Assert.Equal(50D, Sql(db, "SELECT March FROM SalesTotals WHERE Record = 105"))
        Assert.Equal(0D, Sql(db, "SELECT March FROM SalesTotals WHERE Record = 5"))
        Assert.Equal(50D, Sql(db, "SELECT CurrentTotals FROM SalesTotals WHERE Record = 5"))
        Assert.Equal(50D, Sql(db, "SELECT CurrentTotals FROM SalesTotals WHERE Record = 205"))

        Sql(db, "INSERT INTO Products (ProductCode, MonthQty, MonthSales, YearQty) VALUES ('P1', 3, 30, 3)")
        Sql(db, "INSERT INTO Employee (CashierID, MonthSales, YearSales) VALUES ('E1', 30, 30)")
        Sql(db, "INSERT INTO Customers (CustomerCode, MonthToDateSales, YearToDateSales) VALUES ('C1', 30, 30)")
        Using boxes As New ModalAnswers()
            ' None of these clears shows a box. Month figures go to 0, and year figures (quantity
            ' 3, customer sales 30) are kept.
            PutClearProducts(1) : PutClearEmployee(1) : PutClearCustomers(0)
            Assert.Empty(boxes.Texts)
        End Using
        Assert.Equal(0D, Sql(db, "SELECT MonthQty + MonthSales FROM Products"))
        Assert.Equal(3D, Sql(db, "SELECT YearQty FROM Products"))
        Assert.Equal(0D, Sql(db, "SELECT MonthSales FROM Employee"))
        Assert.Equal(30D, Sql(db, "SELECT YearToDateSales FROM Customers"))
    End Sub

    <Fact>
    Public Sub PastRecordsOnOrBeforeTheDateAreDeletedButHeldSalesStay()
        Dim db = NewStore() & "Receipts.db3"
        Sql(db, "INSERT INTO ReceiptCopys (TransNumber, TransDate, Sequence) VALUES (1, '2024-01-31', 1), (2, '2024-02-01', 1)")
        Sql(db, "INSERT INTO SavedTransInfo (TransNumber, TransDate) VALUES (1, '2024-01-31'), (-1001, '2024-01-02')")
        ' Rows dated on or before the cutoff are deleted from ReceiptCopys and SavedTransInfo,
        ' except for the row with a negative transaction number.
        PutClearPastQuery(0, "2024-01-31")
        PutClearPastQuery(5, "2024-01-31")
        Assert.Equal(2L, Sql(db, "SELECT TransNumber FROM ReceiptCopys"))
        Assert.Equal(-1001L, Sql(db, "SELECT TransNumber FROM SavedTransInfo"))
    End Sub

    <Fact>
    Public Sub ExpiryIsStoredWithItsCodeAndNoRegistrationCodePasses()
        NewStore()
        Assert.Equal("", getExpirationDate(0))    ' no trial started yet
        ' Dates are written in the "r" pattern with the invariant culture, so the stored text
        ' matches exactly when read back in any locale.
        Dim ends As String = Today.AddDays(30).ToString("r", Globalization.CultureInfo.InvariantCulture)
        PutExpirationDate(ends, Today.ToString("r", Globalization.CultureInfo.InvariantCulture), 0, MakeCode(ends))
        Assert.Equal(ends, getExpirationDate(0))
        ' BreakCode returns 0 when the stored code was made from the given date and 1 for a
        ' different date.
        Assert.Equal(0, BreakCode(getExpirationDate(2), getExpirationDate(0)))
        Assert.Equal(1, BreakCode(getExpirationDate(2), Today.AddYears(5).ToString("r", Globalization.CultureInfo.InvariantCulture)))
        Assert.Equal("0", getExpirationDate(21))
        ' Both an 11-character code and an empty one give 0.
        Assert.Equal(0, CheckRegNumber("ABCDEFGHIJK"))
        Assert.Equal(0, CheckRegNumber(""))
    End Sub

    <Fact>
    Public Sub AViewOnlyCashierCannotZeroTheDrawerTotalsWithF5()
        NewStore()
        ' The cashier's level 3 is below the 5 set for function 15, and the drawer is first stored
        ' as 16.
        sys(12) = 1 : EmployeeLevel = 3 : pubPassLevels(15) = 5
        Array.Clear(wptend, 0, 13) : wptend(0) = 16D
        PutDrawersNet(1)
        Try
            Using drawer As New Drawers(), boxes As New ModalAnswers()
                drawer.Show()
                ' OnKeyDown is protected on Control, so it is reached by reflection to press F5.
                ' The drawer row still holding 16 afterwards shows the clear was refused.
                GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(drawer, {New KeyEventArgs(Keys.F5)})
                drawer.Button1.PerformClick()
            End Using
            GetDrawersNet("TESTPC")
            Assert.Equal(16D, wptend(0))
        Finally
            sys(12) = 0 : EmployeeLevel = 0 : pubPassLevels(15) = 0
        End Try
    End Sub
End Class
