Imports System.Data.SQLite
Imports WindowsApplication1

''' <summary>
''' Tests Form3's conversion of a version 3 folder into version 4 SQLite databases, covering both
''' the POSData and the Store2 prefixed layouts.
''' </summary>
Public Class ConversionTests

    ''' <summary>A version 3 install: the .sdf files as SQLite files, one row a table, in both layouts.</summary>
    Private Shared Function MakeV3() As String
        ' Each call gets its own temp root, ending in a separator so that layout paths can be
        ' appended.
        Dim root = Path.Combine(Path.GetTempPath(), "v3-" & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        ' The column list "CardData_1,...,CardData_20" for CardInfo.
        Dim cards = String.Join(",", Enumerable.Range(1, 20).Select(Function(i) "CardData_" & i))
        ' "Store2/B" means folder Store2 with file names prefixed by B, as in
        ' Store2/BInventory.sdf.
        For Each folder In {"POSData/", "Store2/B"}
            ' Appending "x" and taking the directory name creates only the folder part, Store2 for
            ' the second layout, never a "B" directory.
            Directory.CreateDirectory(Path.GetDirectoryName(root & folder & "x"))
            ' Trimming the B puts TranFile1.dat unprefixed in the layout's folder.
            File.WriteAllText(root & folder.TrimEnd("B"c) & "TranFile1.dat", "T")
            ' SalesTotals gets 361 rows from the recursive query, Record 0 to 360 with January
            ' equal to Record. ' Smith ' carries spaces, which the check below expects to be
            ' trimmed.
            Exec(root & folder & "Inventory.sdf",
                "CREATE TABLE Products (ProductCode, DescriptionOne, DescriptionTwo, StandardPrice, InventoryQuantity, TypeCode, TaxCode, DepartmentNumber, DepartmentName, StandardSalesQty, SalesUnit, CurrentCost, AverageCost, SKU, ReorderQtyPoint, PromotionalPrice, PromotionalOnOff, VendorCode, Location, DateLastSale, LastTransNumber, DayQty, MonthQty, YearQty, LifeQty, DaySales, MonthSales, YearSales, LifeSales, CarryAlongItem, QtyABreak, APrice, QtyBBreak, BPrice, QtyCBreak, CPrice, QtyDBreak, DPrice, OpenNumber1, OpenNumber2, OpenText1, OpenText2, BarCodeQuantity);" &
                "INSERT INTO Products (ProductCode, StandardPrice, DepartmentNumber) VALUES ('P1', 2.5, 4);" &
                "CREATE TABLE Customers (CustomerCode, LastName, FirstName, Company, Address, City, State, PostalCode, Phone, Email, DateLastTrans, LastTransNumber, MonthToDateSales, YearToDateSales, LifeSales, YearReturns, LifeReturns, AppreciationVisits, AppreciationSales, TaxXID, Notes);" &
                "INSERT INTO Customers (CustomerCode, LastName) VALUES ('C1', ' Smith ');" &
                "CREATE TABLE CustomerAccounts (CustomerCode, LastName, FirstName, TransactionNumber, TransactionDate, ProductCode, Reference, Quantity, ItemCharge, ItemPayment, Charge, Payment, AccountCode, Sync, IdentityKey INTEGER PRIMARY KEY);" &
                "INSERT INTO CustomerAccounts (CustomerCode, Charge, IdentityKey) VALUES ('C1', 10, 5);" &
                "CREATE TABLE Employee (CashierID, LastName, FirstName, ReceiptName, PasswordLevel, Password, DaySales, MonthSales, YearSales, LifeSales);" &
                "INSERT INTO Employee (CashierID, PasswordLevel) VALUES ('7', 3);" &
                "CREATE TABLE TaxExempt (CustomerCode, LastName, FirstName, TaxXID, ProductCode, Description, Quantity, Amount, TransactionDate, TransactionNumber, TaxCode);" &
                "INSERT INTO TaxExempt (CustomerCode, Amount) VALUES ('C1', 1.25);" &
                "CREATE TABLE QueryDB (DBTableNumber, SelectOrUpdate, QueryName, Query);" &
                "INSERT INTO QueryDB VALUES (1, 0, 'Q', 'SELECT 1');" &
                "CREATE TABLE SalesTotals (Record INTEGER, CurrentTotals, January, February, March, April, May, June, July, August, September, October, November, December);" &
                "INSERT INTO SalesTotals (Record, January) WITH RECURSIVE n(i) AS (SELECT 0 UNION ALL SELECT i + 1 FROM n WHERE i < 360) SELECT i, i FROM n;")
            ' One Variables row with identifier 3, which is read back after conversion.
            Exec(root & folder & "RPOS.sdf", "CREATE TABLE Variables (Identifier INTEGER, ByteVar, IntegerVar, DecimalVar, StringVar); INSERT INTO Variables VALUES (3, 1, 2, 0.5, 'Shop');")
            ' Transaction 41 appears in CardInfo and in TransactionLog, with a ProductHistory row
            ' alongside.
            Exec(root & folder & "History.sdf",
                "CREATE TABLE CardInfo (TransactionNumber, TransactionDate, TransactionTime, Amount, " & cards & "); INSERT INTO CardInfo (TransactionNumber, CardData_20) VALUES (41, 'V');" &
                "CREATE TABLE ProductHistory (ProductCode, DescriptionOne, TransactionNumber, Quantity, SalesValue, TransactionDate, TransactionTime, DepartmentNumber, TypeCode, CashierID, CustomerCode, SequenceNumber, ComputerName); INSERT INTO ProductHistory (ProductCode, Quantity) VALUES ('P1', 2);" &
                "CREATE TABLE TransactionLog (TransactionNumber, TransactionDate, TransactionTime, TransactionTotal, SalesTotal, ProductSales, ServiceSales, TotalTaxCollected, Tax1Collected, Tax2Collected, Tax3Collected, TenderType, CustomerCode, CashierID, SequenceNumber, ComputerName); INSERT INTO TransactionLog (TransactionNumber, TransactionTotal) VALUES (41, 5);")
            ' The receipt copy and saved-transaction rows also use transaction 41.
            Exec(root & folder & "Receipts.sdf",
                "CREATE TABLE ReceiptCopys (TransNumber, ReceiptInfo, TransDate, Sequence); INSERT INTO ReceiptCopys VALUES (41, 'Thanks', '2019-01-02', 1);" &
                "CREATE TABLE SavedTransInfo (TransNumber, TransDate, PastTfileExtension, PastTransLocation, PastPCName); INSERT INTO SavedTransInfo (TransNumber) VALUES (41);")
        Next
        Return root
    End Function

    ''' <summary>
    ''' The whole multi-statement text runs in one command. Opening the connection creates the file,
    ''' so the .sdf names here are SQLite files.
    ''' </summary>
    Private Shared Sub Exec(file As String, text As String)
        Using db As New SQLiteConnection("Data Source=" & file)
            db.Open()
            Using command As New SQLiteCommand(text, db)
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>Shows Form3 on the two folders; Form1, opened by Begin, is left to run; other dialogs get OK.</summary>
    Private Shared Function StartForm3(v3 As String, v4 As String, answers As List(Of Object)) As Form3
        ' The cast needs the application's main form to be Form3.
        Dim form = DirectCast(CreateMainForm(New WindowsApplication1.My.MyApplication()), Form3)
        form.TextBox1.Text = v3
        form.TextBox2.Text = v4
        form.Show()
        ' Five OK answers are added after any the caller has already listed, so the caller's own
        ' handlers are used first.
        answers.AddRange(Enumerable.Repeat(Of Object)(New Action(Of Form)(Sub(f) If TypeOf f IsNot Form1 Then f.DialogResult = DialogResult.OK), 5))
        Return form
    End Function

    <Fact>
    Public Sub BeginCopiesEveryTableIntoTheV4Databases()
        Dim v3 = MakeV3(), v4 = FreshFolder(), answerList As New List(Of Object)
        Dim form = StartForm3(v3, v4, answerList)
        Using answers As New ModalAnswers(answerList.ToArray())
            form.Button1.PerformClick()
            ' The SQL CE runtime files are not in the v3 folder; the code reports that and goes on.
            Assert.EndsWith("(in filecopy2)", answers.Texts(0))
            Assert.Equal({"Ralvatra Express Conversion Utility", "Complete"}, answers.Texts.Skip(1))
        End Using
        ' Each table's row is joined into one string. "Smith" shows the trim, and "360 360" shows
        ' the last SalesTotals row arrived.
        Assert.Equal("P1 2.5 4|Smith|C1 10 5|7 3|C1 1.25|1 0 Q SELECT 1|360 360", Sql(v4 & "POSData/Inventory.db3",
            "SELECT (SELECT ProductCode || ' ' || StandardPrice || ' ' || DepartmentNumber FROM Products) || '|' || (SELECT LastName FROM Customers) || '|' ||" &
            " (SELECT CustomerCode || ' ' || Charge || ' ' || IdentityKey FROM CustomerAccounts) || '|' || (SELECT CashierID || ' ' || PasswordLevel FROM Employee) || '|' ||" &
            " (SELECT CustomerCode || ' ' || Amount FROM TaxExempt) || '|' || (SELECT DBTableNumber || ' ' || SelectOrUpdate || ' ' || QueryName || ' ' || Query FROM QueryDB) || '|' ||" &
            " (SELECT Record || ' ' || January FROM SalesTotals WHERE Record = 360)"))
        Assert.Equal("1 2 0.5 Shop", Sql(v4 & "POSData/RPOS.db3", "SELECT ByteVar || ' ' || IntegerVar || ' ' || DecimalVar || ' ' || StringVar FROM Variables WHERE Identifier = 3"))
        ' The final part counts PaidOut, which the v3 files lack. It must exist in the v4 History
        ' database with no rows.
        Assert.Equal("41 V|P1 2|41 5|0", Sql(v4 & "POSData/History.db3",
            "SELECT (SELECT TransactionNumber || ' ' || CardData_20 FROM CardInfo) || '|' || (SELECT ProductCode || ' ' || Quantity FROM ProductHistory) || '|' ||" &
            " (SELECT TransactionNumber || ' ' || TransactionTotal FROM TransactionLog) || '|' || (SELECT COUNT(*) FROM PaidOut)"))
        ' "41 " means SavedTransInfo's CustomerCode came through as an empty string. A NULL would
        ' make the whole joined result NULL.
        Assert.Equal("41 Thanks 1|41 ", Sql(v4 & "POSData/Receipts.db3",
            "SELECT (SELECT TransNumber || ' ' || ReceiptInfo || ' ' || Sequence FROM ReceiptCopys) || '|' || (SELECT TransNumber || ' ' || CustomerCode FROM SavedTransInfo)"))
        Assert.True(File.Exists(v4 & "POSData/TranFile1.dat"))
    End Sub

    <Fact>
    Public Sub AdvancedChoosesTheStore2LayoutAndSkipsTheTickedSteps()
        Dim v3 = MakeV3(), v4 = FreshFolder(), answerList As New List(Of Object)
        ' The Store2 target is made from the fresh folder's own Inventory.db3, which the copy
        ' requires to exist already.
        Directory.CreateDirectory(v4 & "Store2")
        File.Copy(v4 & "POSData/Inventory.db3", v4 & "Store2/BInventory.db3")
        answerList.Add(New Action(Of Form)(
            Sub(advanced)
                Dim form2 = DirectCast(advanced, Form2)
                ' RadioButton2 selects the Store2 layout, and CheckBox2 to CheckBox13, twelve
                ' boxes, are all ticked.
                form2.RadioButton2.Checked = True
                For i = 2 To 13
                    DirectCast(form2.Controls.Find("CheckBox" & i, True)(0), CheckBox).Checked = True
                Next
                form2.Button1.PerformClick()
            End Sub))
        Dim form = StartForm3(v3, v4, answerList)
        Using answers As New ModalAnswers(answerList.ToArray())
            ' Button3 opens the Form2 dialog handled above, and Button1 then runs the conversion.
            form.Button3.PerformClick()
            form.Button1.PerformClick()
            Assert.Equal("Complete", answers.Texts.Last())
        End Using
        ' Only the product row reaches BInventory. Customers stay empty, and no SalesTotals row
        ' has January set.
        Assert.Equal("1 0 0", Sql(v4 & "Store2/BInventory.db3", "SELECT (SELECT COUNT(*) FROM Products) || ' ' || (SELECT COUNT(*) FROM Customers) || ' ' || (SELECT COUNT(*) FROM SalesTotals WHERE January <> 0)"))
        ' The POSData Inventory is left untouched.
        Assert.Equal(0L, Sql(v4 & "POSData/Inventory.db3", "SELECT COUNT(*) FROM Products"))
        Assert.True(File.Exists(v4 & "Store2/TranFile1.dat"))
    End Sub

    <Fact>
    Public Sub ExitRemovesTheCopiedRuntimeFromAV4FolderTypedWithoutItsBackslash()
        ' The trailing separator is removed, as when a folder is typed without its backslash.
        Dim v4 = FreshFolder().TrimEnd(Path.DirectorySeparatorChar)
        Dim runtime = {"System.Data.SqlServerCe.dll", "Sqlceca40.dll", "Sqlcecompact40.dll", "Sqlceme40.dll", "Sqlcese40.dll", "Sqlceqp40.dll", "Sqlceer40EN.dll"}
        For Each name In runtime
            File.WriteAllText(Path.Combine(v4, name), "")
        Next
        Dim form = StartForm3(v4, v4, New List(Of Object))
        ' Button2 must find the runtime files even though no separator follows the folder name.
        form.Button2.PerformClick()
        Assert.Empty(runtime.Where(Function(name) File.Exists(Path.Combine(v4, name))))
    End Sub
End Class
