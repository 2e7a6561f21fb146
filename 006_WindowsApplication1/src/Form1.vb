Imports System.Data.sqlserverce
Imports System.Data.SQLite

''' <summary>
''' A form that moves a point-of-sale data set from SQL Server Compact files (.sdf) into SQLite
''' files (.db3) and then closes itself. Showing the form runs startit. startit first applies three
''' schema changes to the compact files, then copies loose files, then runs each enabled table copy
''' in a fixed order. Every copy builds its own pair of connections from the shared path fields and
''' reads one compact table. It converts each column through one of the NullTo helpers and writes to
''' the SQLite file with the same base name. Label4, Label7 and Label8 report progress.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Load does no work. The whole run starts from the Shown handler at the end of the class.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Copies SalesTotals by Record, 0 through 360, from Inventory.sdf to Inventory.db3. It uses
    ''' UPDATE, so the SQLite table must already hold a row for each Record. An UPDATE that matches
    ''' no row changes nothing and raises no error.
    ''' </summary>
    Private Sub GetAndPutSalesTotals()
        ' pubTrainMode sits between the folder and the file name. pubConnectwithPassword is
        ' appended only to compact connection strings.
        Dim conStringce As String = "Data Source=" & pubpathtoCE & pubTrainMode & "Inventory.sdf" & pubConnectwithPassword
        ' This compact connection is opened once and reused for every select in the loop. It is
        ' not reopened per Record.
        Dim ceconnection As New SqlCeConnection(conStringce)
        ' This first command has no text. The loop replaces it with a new SqlCeCommand before it
        ' is ever executed.
        Dim cecommand As New SqlceCommand

        ' No password part is added to the SQLite string. If the .db3 file does not exist,
        ' System.Data.SQLite creates an empty one by default, and the statements that follow then
        ' fail for lack of tables.
        Dim conStringlite As String = "Data Source=" & pubpathtoLite & pubTrainMode & "Inventory.db3"
        ' lcommand is only declared here. A new SQLiteCommand is assigned to it on each pass of
        ' the loop.
        Dim lconnection As New SQLiteConnection(conStringlite)
        Dim lcommand As SQLiteCommand

        ' Both files must be open before the loop starts, because every pass reads from one and
        ' writes to the other.
        ceconnection.Open()
        lconnection.Open()

        ' The range is fixed at 361 records, from 0 to 360 inclusive. It does not depend on how
        ' many rows the source holds.
        For a As Integer = 0 To 360

            ' Record is compared as quoted text here. The SQLite update binds a.ToString, so both
            ' sides use the same text form, for example "42".
            Dim strsql As String = "Select * From SalesTotals WHERE Record = " & "'" & a & "'"
            ' The Try covers a single Record. Any failure shows a message and ends the loop, so
            ' the Records after the failing one are not copied.
            Try
                ' A new command is built for each Record because the one from the previous pass
                ' was disposed after its reader was read.
                cecommand = New SqlCeCommand(strsql, ceconnection)
                Dim cereader As SqlCeDataReader = cecommand.ExecuteReader()
                ' The result of Read is not checked here, unlike in ConvertVariables. When no row
                ' has this Record, the Item lookups below throw and the Catch ends the copy at
                ' that Record. For example, a source holding only Records 0 to 199 stops at 200.
                cereader.Read()

                ' Visual Basic names are not case-sensitive, so NulltoDecimal calls NullToDecimal.
                Dim CurrentTotals As Decimal = NulltoDecimal(cereader.Item("CurrentTotals"))
                Dim January As Decimal = NulltoDecimal(cereader.Item("January"))
                Dim February As Decimal = NulltoDecimal(cereader.Item("February"))
                Dim March As Decimal = NulltoDecimal(cereader.Item("March"))
                Dim April As Decimal = NulltoDecimal(cereader.Item("April"))
                Dim May As Decimal = NulltoDecimal(cereader.Item("May"))
                Dim June As Decimal = NulltoDecimal(cereader.Item("June"))
                Dim July As Decimal = NulltoDecimal(cereader.Item("July"))
                Dim August As Decimal = NulltoDecimal(cereader.Item("August"))
                Dim September As Decimal = NulltoDecimal(cereader.Item("September"))
                Dim October As Decimal = NulltoDecimal(cereader.Item("October"))
                Dim November As Decimal = NulltoDecimal(cereader.Item("November"))
                Dim December As Decimal = NulltoDecimal(cereader.Item("December"))

                ' The reader and command are released before the SQLite write. The compact
                ' connection stays open for the next Record.
                cereader.Dispose()
                cecommand.Dispose()

                ' The statement sets all thirteen value columns, which are CurrentTotals plus one
                ' column per month. Record appears only in the WHERE clause, so a row's key is
                ' never changed.
                Dim update As String = "UPDATE SalesTotals SET CurrentTotals = @CurrentTotals, January = @January, " & _
                       "February = @February, March = @March, April = @April, May = @May, " & _
                      "June = @June, July = @July, August = @August, September = @September, " & _
                      "October = @October, November = @November, December = @December WHERE Record = @Record"

                ' A new command starts with an empty parameter list. Each pass therefore adds
                ' exactly fourteen parameters, thirteen values plus @Record, without clearing
                ' anything first.
                lcommand = New SQLiteCommand(update, lconnection)
                ' AddWithValue takes each parameter's type from the .NET value passed in, so every
                ' month is bound as a Decimal. NullToDecimal has already turned any DBNull into 0.
                lcommand.Parameters.AddWithValue("@CurrentTotals", CurrentTotals)
                lcommand.Parameters.AddWithValue("@January", January)
                lcommand.Parameters.AddWithValue("@February", February)
                lcommand.Parameters.AddWithValue("@March", March)
                lcommand.Parameters.AddWithValue("@April", April)
                lcommand.Parameters.AddWithValue("@May", May)
                lcommand.Parameters.AddWithValue("@June", June)
                lcommand.Parameters.AddWithValue("@July", July)
                lcommand.Parameters.AddWithValue("@August", August)
                lcommand.Parameters.AddWithValue("@September", September)
                lcommand.Parameters.AddWithValue("@October", October)
                lcommand.Parameters.AddWithValue("@November", November)
                lcommand.Parameters.AddWithValue("@December", December)
                lcommand.Parameters.AddWithValue("@Record", a.ToString)
                ' The affected-row count that ExecuteNonQuery returns is discarded. Nothing in
                ' this method distinguishes a Record that matched a row from one that did not.
                lcommand.ExecuteNonQuery()
                lcommand.Dispose()
                ' Label4 shows the last Record written. DoEvents lets the form repaint, because
                ' all of this work runs on the UI thread.
                Label4.Text = a.ToString
                ' The label is set and painted once per Record, so a run shows numbers from 0 up
                ' to 360 unless it stops early.
                Application.DoEvents()

            Catch ex As Exception
                ' The text after the exception message names this method, because Label8 may not
                ' make clear which step failed. Label4 still shows the last Record that was
                ' written.
                MessageBox.Show(ex.Message & " -- In GetAndPutSalesTotals", "Error")
                ' The connections are closed here, and Exit For then jumps to the Close calls
                ' after the loop, which run again. Calling Close on a connection that is already
                ' closed has no effect.
                ceconnection.Close()
                lconnection.Close()
                Exit For
            End Try
        Next
        ' This point is reached both after all 361 Records are done and after an Exit For from the
        ' Catch.
        ceconnection.Close()
        lconnection.Close()

    End Sub

    ''' <summary>
    ''' DBNull becomes "". Any other value is converted with ToString and keeps its leading and
    ''' trailing spaces.
    ''' </summary>
    Public Function NulltoEmptyNoTrim(ByVal anyString As Object) As String
        ' IsDBNull is true only for DBNull.Value. A Nothing argument falls through to ToString and
        ' raises NullReferenceException. Data reader columns deliver DBNull, not Nothing, for
        ' empty values.
        If (IsDBNull(anyString)) Then
            Return ""
        Else
            ' ToString returns a string argument unchanged. Numbers and dates are formatted with
            ' the current culture.
            Return (anyString.ToString)
        End If
    End Function

    ''' <summary>
    ''' DBNull becomes 0. Other values go through Convert.ToDecimal, so text is parsed with the
    ''' current culture and text that is not a number throws FormatException.
    ''' </summary>
    Public Function NullToDecimal(ByVal anyValue As Object) As Decimal
        ' A DBNull column reads as 0. After the copy, a missing amount and a stored zero cannot be
        ' told apart.
        If (IsDBNull(anyValue)) Then
            Return (0)
        Else
            ' Numeric types convert directly. Values beyond Decimal's range, such as a very large
            ' Double, throw OverflowException.
            Return (Convert.ToDecimal(anyValue))
        End If
    End Function

    ''' <summary>
    ''' DBNull becomes "". Any other value is converted with ToString and trimmed at both ends, so "
    ''' ABC  " becomes "ABC". Every text column copied by this form passes through here.
    ''' </summary>
    Public Function NulltoEmpty(ByVal anyString As Object) As String
        ' DBNull and an all-space field both end up as "", because the other branch trims.
        If (IsDBNull(anyString)) Then
            Return ""
        Else
            ' Because every value is trimmed, padded fixed-width text loses its trailing spaces.
            ' For example, a nchar(10) value "AB" followed by eight spaces is written as "AB".
            Return Trim(anyString.ToString)
        End If
    End Function
    ''' <summary>
    ''' DBNull becomes 0. CType rounds fractional values to the nearest even number, so 2.5 gives 2
    ''' and 3.5 gives 4, and values outside the Integer range throw OverflowException.
    ''' </summary>
    Public Function NulltoInteger(ByVal anyValue As Object) As Integer
        ' A DBNull column gives 0, so a missing count and a real zero look the same in the target.
        If (IsDBNull(anyValue)) Then
            Return (0)
        Else
            ' CType on an Object follows Visual Basic conversion rules. Numeric text such as "12"
            ' is parsed to 12, a Boolean True gives -1, and text that is not a number throws
            ' InvalidCastException.
            Return CType(anyValue, Integer)
        End If
    End Function

    ''' <summary>
    ''' DBNull becomes 0. Convert.ToInt64 also rounds halves to even, so 2.5 gives 2.
    ''' </summary>
    Public Function NulltoInt64(ByVal anyValue As Object) As Int64
        If (IsDBNull(anyValue)) Then
            Return (0)
        Else
            ' Both numbers and numeric text are accepted. A value above 9,223,372,036,854,775,807
            ' throws OverflowException.
            Return (Convert.ToInt64(anyValue))
        End If
    End Function

    ''' <summary>
    ''' DBNull becomes 0. A value outside 0 to 255, such as 256, throws OverflowException, and that
    ''' ends the current table's copy.
    ''' </summary>
    Public Function NullTobyte(ByVal anyValue As Object) As Byte
        ' A DBNull column gives 0, which is also a valid stored code. A null code and code 0
        ' therefore look the same after the copy.
        If (IsDBNull(anyValue)) Then
            Return (0)
        Else
            ' A Decimal such as 12.5 is rounded half to even, giving 12. Negative values throw
            ' OverflowException, just as values above 255 do.
            Return (Convert.ToByte(anyValue))
        End If
    End Function

    ''' <summary>
    ''' Runs the whole migration in a fixed order on the UI thread. A table step runs only when its
    ''' pubOptions entry is 0, and any other value skips it. pubOptions(0) is not a skip flag. It is
    ''' read by fileCopy.
    ''' </summary>
    Public Sub startit()

        ' The schema changes run before any copy so that the compact files already have
        ' CustomerAccounts, PaidOut and SavedTransInfo.CustomerCode when those tables are read.
        ' Each change is applied to both the "POSData\" and the "Store2\B" file sets.
        CreateARTable("POSData\", 0)
        CreateARTable("Store2\B", 0)
        CreateARTable("POSData\", 1) 'Paid Out Table In History
        CreateARTable("Store2\B", 1)
        CreateARTable("POSData\", 2) 'Adds Customer Code Column to Receipts.sdf SavedTransInfo Table
        CreateARTable("Store2\B", 2)

        ' The file copy does not depend on the table steps. A failure in it is reported and the
        ' table steps still run.
        fileCopy() 'Copies TranFile<*>.* and .txt files into lite Folder

        ' Each step sets Label7 to the database and Label8 to the table before its copy starts.
        ' While a long copy runs, the user can see which table Label4's running count belongs to.
        If pubOptions(1) = 0 Then
            Label7.Text = "Inventory"
            Label8.Text = "Products"
            convertInventory()
            ' DoEvents after each step lets pending paint messages run before the next step's
            ' label changes and its copy begins.
            Application.DoEvents()
        End If

        ' Customers are copied before CustomerAccounts. The compact CustomerAccounts table created
        ' by CreateARTable case 0 refers to Customers(CustomerCode).
        If pubOptions(2) = 0 Then
            Label7.Text = "Inventory"
            Label8.Text = "Customers"
            convertCust()
            Application.DoEvents()
            ' Label8 changes between the two copies while Label7 stays on Inventory.
            ' convertCustAcct sets count back to 0 itself, so Label4 starts again from 1.
            Label8.Text = "Customer Accounts"

            convertCustAcct()
            Application.DoEvents()
        End If

        If pubOptions(3) = 0 Then
            Label7.Text = "Inventory"
            Label8.Text = "Employees"
            ' Employee rows come from Inventory.sdf like the other steps labelled Inventory, and
            ' they are written to Inventory.db3.
            convertEmploy()
            Application.DoEvents()
        End If

        ' SalesTotals is updated in place rather than inserted; see GetAndPutSalesTotals.
        If pubOptions(4) = 0 Then
            Label7.Text = "Inventory"
            Label8.Text = "SalesTotals"
            GetAndPutSalesTotals()
            Application.DoEvents()
        End If

        If pubOptions(5) = 0 Then
            Label7.Text = "Inventory"
            Label8.Text = "Queries"
            ' ConvertQuery copies the QueryDB table, whose rows hold query text as plain data.
            ' Nothing in that step executes the stored text.
            ConvertQuery()
            Application.DoEvents()
        End If

        If pubOptions(6) = 0 Then
            Label7.Text = "Inventory"
            Label8.Text = "TaxExempt"
            convertTaxID() 'Tax Exempts that are smattered throughout the customer file.
            Application.DoEvents()
        End If

        ' Only this step touches the RPOS files. It updates existing rows instead of inserting new
        ' ones.
        If pubOptions(7) = 0 Then
            Label7.Text = "RPOS"
            Label8.Text = "Variables"
            ConvertVariables()
            Application.DoEvents()
        End If

        ' Both Receipts steps read Receipts.sdf and write Receipts.db3. ReceiptCopys runs first,
        ' then SavedTransactions.
        If pubOptions(8) = 0 Then
            Label7.Text = "Receipts"
            Label8.Text = "ReceiptCopys"
            convertreceipts()
            Application.DoEvents()
        End If

        ' SavedTransInfo is read only after both CreateARTable case 2 calls have run near the top
        ' of this method.
        If pubOptions(9) = 0 Then
            Label7.Text = "Receipts"
            Label8.Text = "SavedTransactions"
            convertSavedTrans()
            Application.DoEvents()
        End If

        ' The four History steps all read History.sdf and write History.db3. PaidOut, the third of
        ' them, reads the table that CreateARTable case 1 creates.
        If pubOptions(10) = 0 Then
            Label7.Text = "History"
            Label8.Text = "ProductHistory"
            convertPHistory()
            Application.DoEvents()
        End If

        If pubOptions(11) = 0 Then
            Label7.Text = "History"
            Label8.Text = "TransactionLog"
            convertTLog()
            Application.DoEvents()
        End If

        If pubOptions(12) = 0 Then
            Label7.Text = "History"
            Label8.Text = "PaidOut"
            convertPaidOut()
            Application.DoEvents()
        End If

        If pubOptions(13) = 0 Then
            Label7.Text = "History"
            Label8.Text = "CreditCardInfo"
            convertCards()
            Application.DoEvents()
        End If

        ' Each step reports its own error and returns, so "Complete" is shown even when a step
        ' stopped partway through.
        Label7.Text = "Completed"
        Label8.Text = "Completed"
        Label4.Text = ""
        ' The message box is modal, so Close runs only after the user presses OK.
        MessageBox.Show("Complete", "Conversion", MessageBoxButtons.OK)
        ' Closing the form happens inside the Shown handler's call, so the window goes away as
        ' soon as the completion message is dismissed.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Copies Variables rows with Identifier 1 through 1000 from RPOS.sdf into existing rows of
    ''' RPOS.db3 by UPDATE. An Identifier with no source row is skipped.
    ''' </summary>
    Private Sub ConvertVariables()
        ' ReaderReturn holds the result of Read so that an Identifier with no source row can be
        ' detected and skipped.
        Dim ReaderReturn As Boolean
        ' These four locals live outside the loop and are overwritten for each Identifier. When an
        ' Identifier is skipped they still hold the previous row's values, but nothing is written
        ' in that case.
        Dim ByteVar As Byte
        Dim IntegerVar As Integer
        Dim DecimalVar As Decimal
        Dim StringVar As String

        ' RPOS.sdf and RPOS.db3 are opened only by this method.
        Dim conStringce As String = "Data Source=" & pubpathtoCE & pubTrainMode & "RPOS.sdf" & pubConnectwithPassword
        Dim ceconnection As New SqlCeConnection(conStringce)
        Dim cecommand As New SqlceCommand

        Dim conStringlite As String = "Data Source=" & pubpathtoLite & pubTrainMode & "RPOS.db3"
        Dim lconnection As New SQLiteConnection(conStringlite)
        Dim lcommand As SQLiteCommand
        Dim strsql As String
        Dim update As String

        ceconnection.Open()
        lconnection.Open()

        ' Identifiers are tried one at a time, each with its own select. Variables rows with
        ' Identifier 0 or above 1000 are never read.
        For a As Integer = 1 To 1000

            ' For a = 7 the statement text is Select * From Variables WHERE Identifier = '7'.
            strsql = "Select * From Variables WHERE Identifier = " & "'" & a & "'"
            Try
                cecommand = New SqlCeCommand(strsql, ceconnection)
                Dim cereader As SqlCeDataReader = cecommand.ExecuteReader()
                ReaderReturn = cereader.Read
                ' When there is no source row for this Identifier, nothing is written and the loop
                ' moves to the next one.
                If ReaderReturn = False Then GoTo skipit
                ' ByteVar must be 0 to 255. A larger stored value throws and ends the whole
                ' Variables copy through the Catch.
                ByteVar = NullTobyte(cereader.Item("ByteVar"))
                ' IntegerVar and DecimalVar are converted with the shared helpers, so a DBNull in
                ' either is written to RPOS.db3 as 0.
                IntegerVar = NulltoInteger(cereader.Item("IntegerVar"))
                DecimalVar = NullToDecimal(cereader.Item("DecimalVar"))
                ' StringVar is trimmed, so a stored value with leading or trailing spaces is
                ' written without them.
                StringVar = NulltoEmpty(cereader.Item("StringVar"))
                cereader.Dispose()
                cecommand.Dispose()

                ' Four value columns are set and Identifier is left unchanged. As with
                ' SalesTotals, the target row must already exist in RPOS.db3.
                update = "UPDATE Variables SET ByteVar = @ByteVar, IntegerVar = @IntegerVar, DecimalVar = @DecimalVar, " & _
                "StringVar = @StringVar WHERE Identifier = @Identifier"
                lcommand = New SQLiteCommand(update, lconnection)
                lcommand.Parameters.AddWithValue("@ByteVar", ByteVar)
                lcommand.Parameters.AddWithValue("@IntegerVar", IntegerVar)
                lcommand.Parameters.AddWithValue("@DecimalVar", DecimalVar)
                lcommand.Parameters.AddWithValue("@StringVar", StringVar)
                ' Identifier is bound as text to match the quoted literal used in the select.
                lcommand.Parameters.AddWithValue("@Identifier", a.ToString)
                lcommand.ExecuteNonQuery()
                lcommand.Dispose()

                ' Label4 shows the last Identifier written, not a count. Skipped Identifiers never
                ' appear in it.
                Label4.Text = a.ToString
                Application.DoEvents()

            Catch ex As Exception
                ' The message names this method. The connections are closed here, and Exit For
                ' leaves the loop so that no further Identifiers are tried.
                MessageBox.Show(ex.Message & " -- In ConvertVariables", "Error")
                ceconnection.Close()
                lconnection.Close()
                Exit For
            End Try
' The label sits inside the loop just before Next, so the GoTo continues with the next Identifier.
skipit:
        Next
        ' These Close calls also run after an Exit For, on connections already closed, which has
        ' no effect.
        ceconnection.Close()
        lconnection.Close()
    End Sub

    ''' <summary>
    ''' Reads all of Products in one pass and writes each row with INSERT OR REPLACE. If the SQLite
    ''' table has a primary key or unique index, a row with a matching key is replaced instead of
    ''' added a second time.
    ''' </summary>
    Private Sub convertInventory()

        Dim conStringce As String = "Data Source=" & pubpathtoCE & pubTrainMode & "Inventory.sdf" & pubConnectwithPassword
        ' SELECT * returns every column, and the Item lookups below pick columns by name. The
        ' compact column order does not matter, but a misspelled or missing column name throws
        ' IndexOutOfRangeException.
        Dim query As String = "SELECT * FROM Products"
        Dim ceconnection As New SqlCeConnection(conStringce)
        Dim cecommand As New SqlceCommand(query, ceconnection)
        Dim conStringlite As String = "Data Source=" & pubpathtoLite & pubTrainMode & "Inventory.db3"
        Dim lconnection As New SQLiteConnection(conStringlite)
        Dim lcommand As SQLiteCommand

        ' count is shared by all table copies. Each copy resets it here and shows it in Label4.
        count = 0

        ' Each local has the type produced by the helper that fills it. Codes are Byte, amounts
        ' and quantities are Decimal, LastTransNumber is Int64, PromotionalOnOff and
        ' BarCodeQuantity are Integer, and text is String.
        Dim ProductCode As String
        Dim Description1 As String
        Dim Description2 As String
        Dim StandardPrice As Decimal
        Dim DayQty As Decimal
        Dim MonthQty As Decimal
        Dim YearQty As Decimal
        Dim LifeQty As Decimal
        Dim DaySales As Decimal
        Dim MonthSales As Decimal
        Dim YearSales As Decimal
        Dim LifeSales As Decimal
        Dim InventoryQuantity As Decimal
        Dim TypeCode As Byte
        Dim TaxCode As Byte
        Dim DeptNumber As Byte
        Dim CarryOverItem As String
        Dim QtyABreak As Decimal
        Dim APrice As Decimal
        Dim QtyBBreak As Decimal
        Dim BPrice As Decimal
        Dim QtyCBreak As Decimal
        Dim CPrice As Decimal
        Dim QtyDBreak As Decimal
        Dim DPrice As Decimal
        Dim OpenText1 As String
        Dim OpenText2 As String
        Dim OpenNumber1 As Decimal
        Dim OpenNumber2 As Decimal
        Dim LastTransNumber As Int64

        Dim DepartmentName As String
        Dim StandardSalesQty As Decimal
        Dim SalesUnit As String
        Dim CurrentCost As Decimal
        Dim AverageCost As Decimal
        Dim SKU As String
        Dim ReorderQtyPoint As Decimal
        Dim PromotionalPrice As Decimal
        Dim PromotionalOnOff As Integer
        Dim VendorCode As String
        Dim Location As String
        Dim DateLastSale As String
        Dim BarCodeQuantity As Integer

        ' Both files stay open for the whole table. The reader below streams rows from the compact
        ' file while each write goes to the SQLite file.
        ceconnection.Open()
        lconnection.Open()

        ' The reader stays open for the whole loop. Writes go through the separate SQLite
        ' connection, and each ExecuteNonQuery commits on its own.
        Dim cereader1 As SqlCeDataReader = cecommand.ExecuteReader()
        ' One Try covers the whole row loop, so the first row that fails ends the table. Rows
        ' written before it stay in the target, and the rows after it are not attempted.
        Try
            ' Read returns False after the last row, which ends the loop. An empty Products table
            ' writes nothing and leaves count at 0.
            While cereader1.Read

                ProductCode = NulltoEmpty(cereader1.Item("ProductCode"))
                Description1 = NulltoEmpty(cereader1.Item("DescriptionOne"))
                Description2 = NulltoEmpty(cereader1.Item("DescriptionTwo"))

                StandardPrice = NullToDecimal(cereader1.Item("StandardPrice"))
                InventoryQuantity = NullToDecimal(cereader1.Item("InventoryQuantity"))

                ' TypeCode, TaxCode and DepartmentNumber must each fit in 0 to 255. A stored value
                ' of 300 in any of them throws and stops the copy at that product.
                TypeCode = NullTobyte(cereader1.Item("TypeCode"))
                TaxCode = NullTobyte(cereader1.Item("TaxCode"))
                DeptNumber = NullTobyte(cereader1.Item("DepartmentNumber"))

                DepartmentName = NulltoEmpty(cereader1.Item("DepartmentName"))

                StandardSalesQty = NullToDecimal(cereader1.Item("StandardSalesQty"))
                SalesUnit = NulltoEmpty(cereader1.Item("SalesUnit"))
                CurrentCost = NullToDecimal(cereader1.Item("CurrentCost"))
                AverageCost = NullToDecimal(cereader1.Item("AverageCost"))

                SKU = NulltoEmpty(cereader1.Item("SKU"))
                ReorderQtyPoint = NullToDecimal(cereader1.Item("ReorderQtyPoint"))
                PromotionalPrice = NullToDecimal(cereader1.Item("PromotionalPrice"))
                PromotionalOnOff = NulltoInteger(cereader1.Item("PromotionalOnOff"))
                VendorCode = NulltoEmpty(cereader1.Item("VendorCode"))
                Location = NulltoEmpty(cereader1.Item("Location"))
                ' DateLastSale is kept as trimmed text and is never parsed. If the source column
                ' holds a date value, ToString formats it with the current culture.
                DateLastSale = NulltoEmpty(cereader1.Item("DateLastSale"))
                ' LastTransNumber is the only 64-bit integer in this row. The same-named column in
                ' the Customers copy is read as text instead.
                LastTransNumber = NulltoInt64(cereader1.Item("LastTransNumber"))

                DayQty = NullToDecimal(cereader1.Item("DayQty"))
                MonthQty = NullToDecimal(cereader1.Item("MonthQty"))
                YearQty = NullToDecimal(cereader1.Item("YearQty"))
                LifeQty = NullToDecimal(cereader1.Item("LifeQty"))

                DaySales = NullToDecimal(cereader1.Item("DaySales"))
                MonthSales = NullToDecimal(cereader1.Item("MonthSales"))
                YearSales = NullToDecimal(cereader1.Item("YearSales"))
                LifeSales = NullToDecimal(cereader1.Item("LifeSales"))

                ' The source column CarryAlongItem is kept in CarryOverItem and written back to
                ' CarryAlongItem.
                CarryOverItem = NulltoEmpty(cereader1.Item("CarryAlongItem"))

                QtyABreak = NullToDecimal(cereader1.Item("QtyABreak"))
                APrice = NullToDecimal(cereader1.Item("APrice"))
                QtyBBreak = NullToDecimal(cereader1.Item("QtyBBreak"))
                BPrice = NullToDecimal(cereader1.Item("BPrice"))
                QtyCBreak = NullToDecimal(cereader1.Item("QtyCBreak"))
                CPrice = NullToDecimal(cereader1.Item("CPrice"))
                QtyDBreak = NullToDecimal(cereader1.Item("QtyDBreak"))
                DPrice = NullToDecimal(cereader1.Item("DPrice"))

                OpenNumber1 = NullToDecimal(cereader1.Item("OpenNumber1"))
                OpenNumber2 = NullToDecimal(cereader1.Item("OpenNumber2"))

                OpenText1 = NulltoEmpty(cereader1.Item("OpenText1"))
                OpenText2 = NulltoEmpty(cereader1.Item("OpenText2"))

                BarCodeQuantity = NulltoInteger(cereader1.Item("BarCodeQuantity"))

                ' The placeholders are matched to the column list by position, and their names are
                ' only labels. [Location] is the 19th column and binds @s12, [DateLastSale] binds
                ' @s8, and @d8, @d9 and @d18 do not appear. Adding or moving a column means
                ' editing the column list, the VALUES list and the Parameters calls together. The
                ' total is 43 columns and 43 values.
                Dim update As String = "INSERT OR REPLACE INTO [Products] ([ProductCode],[DescriptionOne],[DescriptionTwo],[StandardPrice],[InventoryQuantity],[TypeCode],[TaxCode],[DepartmentNumber],[DepartmentName],"
                ' The continuation lines join into one string. Each piece ends with a comma or
                ' parenthesis, so no space is needed where two pieces meet.
                update = update & "[StandardSalesQty],[SalesUnit],[CurrentCost],[AverageCost],[SKU],[ReorderQtyPoint],[PromotionalPrice],[PromotionalOnOff],[VendorCode],[Location],[DateLastSale]," _
                & "[LastTransNumber],[DayQty],[MonthQty],[YearQty],[LifeQty],[DaySales],[MonthSales],[YearSales],[LifeSales],[CarryAlongItem],[QtyABreak],[APrice],[QtyBBreak],[BPrice]," _
                & "[QtyCBreak],[CPrice],[QtyDBreak],[DPrice],[OpenNumber1],[OpenNumber2],[OpenText1],[OpenText2],[BarCodeQuantity]) VALUES(@s1, @s2, @s3, @d1,@d2, @b1, @b2, @b3, @s4, @d3, @s5, @d4, @d5," _
                & "@s6, @d6, @d7, @i1, @s7, @s12, @s8, @i3, @d10,@d11, @d12, @d13,@d14, @d15, @d16, @d17, @s11, @d19, @d20, @d21, @d22, @d23, @d24, @d25, @d26, @d27, @d28, @s9, @s10, @i2)"

                ' A new command is built for every product, so each one starts with an empty
                ' parameter list before the 43 values are added.
                lcommand = New SQLiteCommand(update, lconnection)

                ' System.Data.SQLite binds these by name. The order of the AddWithValue calls does
                ' not affect which column receives which value; only the placeholder positions in
                ' VALUES do.
                lcommand.Parameters.AddWithValue("@s1", ProductCode)
                lcommand.Parameters.AddWithValue("@s2", Description1)
                lcommand.Parameters.AddWithValue("@s3", Description2)
                lcommand.Parameters.AddWithValue("@d1", StandardPrice)
                lcommand.Parameters.AddWithValue("@d2", InventoryQuantity)
                lcommand.Parameters.AddWithValue("@b1", TypeCode)
                lcommand.Parameters.AddWithValue("@b2", TaxCode)
                lcommand.Parameters.AddWithValue("@b3", DeptNumber)

                lcommand.Parameters.AddWithValue("@s4", DepartmentName)
                lcommand.Parameters.AddWithValue("@d3", StandardSalesQty)
                lcommand.Parameters.AddWithValue("@s5", SalesUnit)
                lcommand.Parameters.AddWithValue("@d4", CurrentCost)
                lcommand.Parameters.AddWithValue("@d5", AverageCost)
                lcommand.Parameters.AddWithValue("@s6", SKU)
                lcommand.Parameters.AddWithValue("@d6", ReorderQtyPoint)
                lcommand.Parameters.AddWithValue("@d7", PromotionalPrice)
                lcommand.Parameters.AddWithValue("@i1", PromotionalOnOff)
                lcommand.Parameters.AddWithValue("@s7", VendorCode)
                lcommand.Parameters.AddWithValue("@s12", Location)
                lcommand.Parameters.AddWithValue("@s8", DateLastSale)
                lcommand.Parameters.AddWithValue("@i3", LastTransNumber)

                lcommand.Parameters.AddWithValue("@d10", DayQty)
                lcommand.Parameters.AddWithValue("@d11", MonthQty)
                lcommand.Parameters.AddWithValue("@d12", YearQty)
                lcommand.Parameters.AddWithValue("@d13", LifeQty)
                lcommand.Parameters.AddWithValue("@d14", DaySales)
                lcommand.Parameters.AddWithValue("@d15", MonthSales)
                lcommand.Parameters.AddWithValue("@d16", YearSales)
                lcommand.Parameters.AddWithValue("@d17", LifeSales)

                lcommand.Parameters.AddWithValue("@s11", CarryOverItem)

                lcommand.Parameters.AddWithValue("@d19", QtyABreak)
                lcommand.Parameters.AddWithValue("@d20", APrice)
                lcommand.Parameters.AddWithValue("@d21", QtyBBreak)
                lcommand.Parameters.AddWithValue("@d22", BPrice)
                lcommand.Parameters.AddWithValue("@d23", QtyCBreak)
                lcommand.Parameters.AddWithValue("@d24", CPrice)
                lcommand.Parameters.AddWithValue("@d25", QtyDBreak)
                lcommand.Parameters.AddWithValue("@d26", DPrice)
                lcommand.Parameters.AddWithValue("@d27", OpenNumber1)
                lcommand.Parameters.AddWithValue("@d28", OpenNumber2)

                lcommand.Parameters.AddWithValue("@s9", OpenText1)
                lcommand.Parameters.AddWithValue("@s10", OpenText2)
                lcommand.Parameters.AddWithValue("@i2", BarCodeQuantity)

                lcommand.ExecuteNonQuery()
                ' The command is disposed after each row. Only the reader and the two connections
                ' live for the whole loop.
                lcommand.Dispose()
                ' count advances only after a successful write, so Label4 shows the number of rows
                ' written.
                count += 1
                Label4.Text = count.ToString
                Application.DoEvents()
            End While

        Catch ex As Exception
            ' Unlike the SalesTotals and Variables copies, the message carries only the exception
            ' text. Label8 still names the table that failed.
            MessageBox.Show(ex.Message, "Error")
        Finally
            ' The Finally closes the reader before its connection and then closes the SQLite file,
            ' whether the loop finished or threw.
            cereader1.Close()
            ceconnection.Close()
            lconnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' IdentityKey is copied from the source instead of being generated, so account rows keep their
    ''' compact keys. TransactionNumber is read as text, so 1042 is written as "1042".
    ''' </summary>
    Private Sub convertCustAcct()

        ' CustomerAccounts in Inventory.sdf is the table that CreateARTable case 0 creates at the
        ' start of startit.
        Dim conStringce As String = "Data Source=" & pubpathtoCE & pubTrainMode & "Inventory.sdf" & pubConnectwithPassword
        Dim query As String = "SELECT * FROM CustomerAccounts"
        Dim ceconnection As New SqlCeConnection(conStringce)
        Dim cecommand As New SqlceCommand(query, ceconnection)
        Dim conStringlite As String = "Data Source=" & pubpathtoLite & pubTrainMode & "Inventory.db3"
        Dim lconnection As New SQLiteConnection(conStringlite)
        Dim lcommand As SQLiteCommand
        Dim CustomerCode As String
        Dim LastName As String
        Dim FirstName As String
        ' TransactionNumber is a bigint in that compact table but is read as text here, so it
        ' reaches SQLite as a string.
        Dim TransactionNumber As String
        Dim TransactionDate As String
        Dim ProductCode As String
        Dim Quantity As Decimal
        Dim ItemCharge As Decimal
        Dim ItemPayment As Decimal
        Dim Charge As Decimal
        Dim Payment As Decimal
        Dim AccountCode As Byte
        Dim Reference As String
        Dim IdentityKey As Int64

        ' count is shared with the other copies and is restarted here, so Label4 counts only
        ' account rows.
        count = 0

        ceconnection.Open()
        lconnection.Open()

        Dim cereader1 As SqlCeDataReader = cecommand.ExecuteReader()
        Try
            While cereader1.Read

                CustomerCode = NulltoEmpty(cereader1.Item("CustomerCode"))
                LastName = NulltoEmpty(cereader1.Item("LastName"))
                FirstName = NulltoEmpty(cereader1.Item("FirstName"))

                TransactionNumber = NulltoEmpty(cereader1.Item("TransactionNumber"))
                TransactionDate = NulltoEmpty(cereader1.Item("TransactionDate"))
                ProductCode = NulltoEmpty(cereader1.Item("ProductCode"))
                Reference = NulltoEmpty(cereader1.Item("Reference"))

                Quantity = NullToDecimal(cereader1.Item("Quantity"))
                ItemCharge = NullToDecimal(cereader1.Item("ItemCharge"))
                ItemPayment = NullToDecimal(cereader1.Item("ItemPayment"))

                Charge = NullToDecimal(cereader1.Item("Charge"))
                Payment = NullToDecimal(cereader1.Item("Payment"))

                ' AccountCode is tinyint in the compact schema, which matches NullTobyte's range
                ' of 0 to 255.
                AccountCode = NullTobyte(cereader1.Item("AccountCode"))

                IdentityKey = NulltoInt64(cereader1.Item("IdentityKey"))

                ' With INSERT OR REPLACE, a second run of this copy replaces rows that clash on a
                ' unique key in the SQLite table instead of failing. Whether IdentityKey is such a
                ' key depends on the target schema.
                Dim update As String = "INSERT OR REPLACE INTO [CustomerAccounts] ([CustomerCode], [LastName], [FirstName], [TransactionNumber], [TransactionDate], [ProductCode], [Reference], [Quantity], [ItemCharge], [ItemPayment], [Charge], [Payment], [AccountCode], [IdentityKey])"
                ' The fourteen placeholders follow the column order: seven texts, five decimals,
                ' one byte and one 64-bit integer.
                update = update & " VALUES(@s1, @s2, @s3, @s4,@s5, @s6, @s7, @d1, @d2, @d3, @d4, @d5, @b1,@i1)"
                lcommand = New SQLiteCommand(update, lconnection)

                lcommand.Parameters.AddWithValue("@s1", CustomerCode)
                lcommand.Parameters.AddWithValue("@s2", LastName)
                lcommand.Parameters.AddWithValue("@s3", FirstName)
                lcommand.Parameters.AddWithValue("@s4", TransactionNumber)
                lcommand.Parameters.AddWithValue("@s5", TransactionDate)
                lcommand.Parameters.AddWithValue("@s6", ProductCode)
                lcommand.Parameters.AddWithValue("@s7", Reference)
                lcommand.Parameters.AddWithValue("@d1", Quantity)
                lcommand.Parameters.AddWithValue("@d2", ItemCharge)
                lcommand.Parameters.AddWithValue("@d3", ItemPayment)
                lcommand.Parameters.AddWithValue("@d4", Charge)
                lcommand.Parameters.AddWithValue("@d5", Payment)
                lcommand.Parameters.AddWithValue("@b1", AccountCode)
                lcommand.Parameters.AddWithValue("@i1", IdentityKey)
                lcommand.ExecuteNonQuery()
                lcommand.Dispose()
                count += 1

                Label4.Text = count.ToString
                Application.DoEvents()
            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error")
        Finally
            cereader1.Close()
            ceconnection.Close()
            lconnection.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Reads all 21 Customers columns and writes them in the same order, so the n-th column in the
    ''' list receives the n-th placeholder. Twelve texts come first, then five decimals, one
    ''' integer, one decimal and two texts.
    ''' </summary>
    Private Sub convertCust()
        Dim conStringce As String = "Data Source=" & pubpathtoCE & pubTrainMode & "Inventory.sdf" & pubConnectwithPassword
        Dim query As String = "SELECT * FROM Customers"
        Dim ceconnection As New SqlCeConnection(conStringce)
        Dim cecommand As New SqlceCommand(query, ceconnection)
        Dim conStringlite As String = "Data Source=" & pubpathtoLite & pubTrainMode & "Inventory.db3"
        Dim lconnection As New SQLiteConnection(conStringlite)
        Dim lcommand As SQLiteCommand

        Dim CustomerCode As String
        Dim LastName As String
        Dim FirstName As String
        Dim Company As String
        Dim Address As String
        Dim City As String
        Dim State As String
        Dim PostalCode As String
        Dim Phone As String
        Dim Email As String
        Dim DateLastTrans As String
        ' LastTransNumber is text in this copy, while the Products copy reads its own
        ' LastTransNumber as Int64.
        Dim LastTransNumber As String
        Dim MonthToDateSales As Decimal
        Dim YearToDateSales As Decimal
        Dim LifeSales As Decimal
        Dim YearReturns As Decimal
        Dim LifeReturns As Decimal
        Dim AppreciationVisits As Integer
        Dim AppreciationSales As Decimal
        Dim TaxXID As String
        Dim Notes As String

        count = 0

        ceconnection.Open()
        lconnection.Open()

        Dim cereader1 As SqlCeDataReader = cecommand.ExecuteReader()
        Try
            While cereader1.Read

                CustomerCode = NulltoEmpty(cereader1.Item("CustomerCode"))
                LastName = NulltoEmpty(cereader1.Item("LastName"))
                FirstName = NulltoEmpty(cereader1.Item("FirstName"))
                Company = NulltoEmpty(cereader1.Item("Company"))
                Address = NulltoEmpty(cereader1.Item("Address"))
                City = NulltoEmpty(cereader1.Item("City"))
                State = NulltoEmpty(cereader1.Item("State"))
                PostalCode = NulltoEmpty(cereader1.Item("PostalCode"))
                Phone = NulltoEmpty(cereader1.Item("Phone"))

                Email = NulltoEmpty(cereader1.Item("Email"))
                DateLastTrans = NulltoEmpty(cereader1.Item("DateLastTrans"))
                LastTransNumber = NulltoEmpty(cereader1.Item("LastTransNumber"))
                MonthToDateSales = NullToDecimal(cereader1.Item("MonthToDateSales"))
                YearToDateSales = NullToDecimal(cereader1.Item("YearToDateSales"))
                LifeSales = NullToDecimal(cereader1.Item("LifeSales"))
                YearReturns = NullToDecimal(cereader1.Item("YearReturns"))
                LifeReturns = NullToDecimal(cereader1.Item("LifeReturns"))
                ' Fractional visit counts are rounded to the nearest even whole number by
                ' NulltoInteger.
                AppreciationVisits = NulltoInteger(cereader1.Item("AppreciationVisits"))
                AppreciationSales = NullToDecimal(cereader1.Item("AppreciationSales"))
                ' TaxXID is copied as trimmed text here. convertTaxID copies the TaxExempt table's
                ' own TaxXID column separately.
                TaxXID = NulltoEmpty(cereader1.Item("TaxXID"))
                Notes = NulltoEmpty(cereader1.Item("Notes"))

                Dim update As String = "INSERT OR REPLACE INTO [Customers] ([CustomerCode], [LastName], [FirstName], [Company], [Address], [City], [State],"
                ' The first piece ends with a comma and this one starts with a space, so
                ' "[State]," and "[PostalCode]" are joined correctly.
                update = update & " [PostalCode], [Phone], [Email], [DateLastTrans], [LastTransNumber], [MonthToDateSales], [YearToDateSales], [LifeSales], [YearReturns], [LifeReturns], [AppreciationVisits], [AppreciationSales], [TaxXID], [Notes]) " _
                & "VALUES(@s1, @s2, @s3, @s4, @s5, @s6, @s7, @s8, @s9,@s10, @s11, @s12, @d1, @d2, @d3, @d4, @d5, @i1, @d6, @s13, @s14)"
                lcommand = New SQLiteCommand(update, lconnection)

                lcommand.Parameters.AddWithValue("@s1", CustomerCode)
                lcommand.Parameters.AddWithValue("@s2", LastName)
                lcommand.Parameters.AddWithValue("@s3", FirstName)
                lcommand.Parameters.AddWithValue("@s4", Company)
                lcommand.Parameters.AddWithValue("@s5", Address)
                lcommand.Parameters.AddWithValue("@s6", City)
                lcommand.Parameters.AddWithValue("@s7", State)
                lcommand.Parameters.AddWithValue("@s8", PostalCode)
                lcommand.Parameters.AddWithValue("@s9", Phone)
                lcommand.Parameters.AddWithValue("@s10", Email)
                lcommand.Parameters.AddWithValue("@s11", DateLastTrans)
                lcommand.Parameters.AddWithValue("@s12", LastTransNumber)
                lcommand.Parameters.AddWithValue("@d1", MonthToDateSales)
                lcommand.Parameters.AddWithValue("@d2", YearToDateSales)
                lcommand.Parameters.AddWithValue("@d3", LifeSales)
                lcommand.Parameters.AddWithValue("@d4", YearReturns)
                lcommand.Parameters.AddWithValue("@d5", LifeReturns)
                lcommand.Parameters.AddWithValue("@i1", AppreciationVisits)
                lcommand.Parameters.AddWithValue("@d6", AppreciationSales)
                lcommand.Parameters.AddWithValue("@s13", TaxXID)
                lcommand.Parameters.AddWithValue("@s14", Notes)
                lcommand.ExecuteNonQuery()

                lcommand.Dispose()
                count += 1

                Label4.Text = count.ToString
                Application.DoEvents()
            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error")
        Finally
            cereader1.Close()
            ceconnection.Close()
            lconnection.Close()
        End Try
    End Sub

    Private Sub convertdrawnet()

    End Sub

    ''' <summary>
    ''' Copies every Employee row from Inventory.sdf into Inventory.db3, one INSERT OR REPLACE per
    ''' row.
    ''' </summary>
    Private Sub convertEmploy()
        Dim conStringce As String = "Data Source=" & pubpathtoCE & pubTrainMode & "Inventory.sdf" & pubConnectwithPassword
        Dim query As String = "SELECT * FROM Employee"
        Dim ceconnection As New SqlCeConnection(conStringce)
        Dim cecommand As New SqlceCommand(query, ceconnection)
        Dim conStringlite As String = "Data Source=" & pubpathtoLite & pubTrainMode & "Inventory.db3"
        Dim lconnection As New SQLiteConnection(conStringlite)
        Dim lcommand As SQLiteCommand

        Dim CashierID As String
        Dim LastName As String
        Dim FirstName As String
        Dim ReceiptName As String
        Dim PasswordLevel As Byte
        Dim Password As String
        Dim DaySales As Decimal
        Dim MonthSales As Decimal
        Dim YearSales As Decimal
        Dim LifeSales As Decimal

        count = 0

        ceconnection.Open()
        lconnection.Open()

        Dim cereader1 As SqlCeDataReader = cecommand.ExecuteReader()
        Try
            While cereader1.Read

                ' CashierID is trimmed like every other text column, so " 12" and "12" in the
                ' source become the same key in the target.
                CashierID = NulltoEmpty(cereader1.Item("CashierID"))
                LastName = NulltoEmpty(cereader1.Item("LastName"))
                FirstName = NulltoEmpty(cereader1.Item("FirstName"))
                ReceiptName = NulltoEmpty(cereader1.Item("ReceiptName"))
                ' The Integer result is narrowed into a Byte. A PasswordLevel above 255 throws and
                ' stops the Employee copy.
                PasswordLevel = NulltoInteger(cereader1.Item("PasswordLevel"))
                Password = NulltoEmpty(cereader1.Item("Password"))
                DaySales = NullToDecimal(cereader1.Item("DaySales"))
                MonthSales = NullToDecimal(cereader1.Item("MonthSales"))
                YearSales = NullToDecimal(cereader1.Item("YearSales"))
                LifeSales = NullToDecimal(cereader1.Item("LifeSales"))

                ' count adds one for every write. If two source rows share a unique key in the
                ' target, the second replaces the first, and count ends higher than the number of
                ' target rows.
                Dim update As String = "INSERT OR REPLACE INTO [Employee] ([CashierID], [LastName], [FirstName], [ReceiptName], [PasswordLevel], [Password],[DaySales],[MonthSales], [YearSales], [LifeSales]) "
                ' @b1 receives PasswordLevel, which has already been narrowed to a Byte above.
                update = update & "VALUES(@s1, @s2, @s3, @s4, @b1, @s5, @d1, @d2, @d3, @d4)"
                lcommand = New SQLiteCommand(update, lconnection)
                lcommand.Parameters.AddWithValue("@s1", CashierID)
                lcommand.Parameters.AddWithValue("@s2", LastName)
                lcommand.Parameters.AddWithValue("@s3", FirstName)
                lcommand.Parameters.AddWithValue("@s4", ReceiptName)
                lcommand.Parameters.AddWithValue("@b1", PasswordLevel)
                lcommand.Parameters.AddWithValue("@s5", Password)
                lcommand.Parameters.AddWithValue("@d1", DaySales)
                lcommand.Parameters.AddWithValue("@d2", MonthSales)
                lcommand.Parameters.AddWithValue("@d3", YearSales)
                lcommand.Parameters.AddWithValue("@d4", LifeSales)

                lcommand.ExecuteNonQuery()
                lcommand.Dispose()
                count += 1

                Label4.Text = count.ToString
                Application.DoEvents()
            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error")
        Finally
            cereader1.Close()
            ceconnection.Close()
            lconnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' TaxCode is read as text here, while the Products copy reads it as a byte.
    ''' </summary>
    Private Sub convertTaxID()
        ' TaxExempt is read from and written to the Inventory files, like Customers.
        Dim conStringce As String = "Data Source=" & pubpathtoCE & pubTrainMode & "Inventory.sdf" & pubConnectwithPassword
        Dim query As String = "SELECT * FROM TaxExempt"
        Dim ceconnection As New SqlCeConnection(conStringce)
        Dim cecommand As New SqlceCommand(query, ceconnection)
        Dim conStringlite As String = "Data Source=" & pubpathtoLite & pubTrainMode & "Inventory.db3"
        Dim lconnection As New SQLiteConnection(conStringlite)
        Dim lcommand As SQLiteCommand

        Dim CustomerCode As String
        Dim LastName As String
        Dim FirstName As String
        Dim TaxXID As String
        Dim ProductCode As String
        Dim Description As String
        Dim Quantity As Decimal
        Dim Amount As Decimal
        Dim TransDate As String
        Dim TransNum As String
        ' TaxCode is declared as String here, so any text survives the copy. The Products copy
        ' would throw on a TaxCode above 255.
        Dim TaxCode As String

        count = 0

        ceconnection.Open()
        lconnection.Open()
        Dim cereader1 As SqlCeDataReader = cecommand.ExecuteReader()
        Try
            While cereader1.Read

                CustomerCode = NulltoEmpty(cereader1.Item("CustomerCode"))
                LastName = NulltoEmpty(cereader1.Item("LastName"))
                FirstName = NulltoEmpty(cereader1.Item("FirstName"))
                TaxXID = NulltoEmpty(cereader1.Item("TaxXID"))
                ProductCode = NulltoEmpty(cereader1.Item("ProductCode"))
                Description = NulltoEmpty(cereader1.Item("Description"))
                Quantity = NullToDecimal(cereader1.Item("Quantity"))
                Amount = NullToDecimal(cereader1.Item("Amount"))
                ' TransactionDate and TransactionNumber are read into TransDate and TransNum and
                ' written back under their full column names.
                TransDate = NulltoEmpty(cereader1.Item("TransactionDate"))
                TransNum = NulltoEmpty(cereader1.Item("TransactionNumber"))
                TaxCode = NulltoEmpty(cereader1.Item("TaxCode"))

                ' There are eleven columns and eleven placeholders: six texts, two decimals, then
                ' three more texts.
                Dim update As String = "INSERT OR REPLACE INTO [TaxExempt] ([CustomerCode], [LastName], [FirstName], [TaxXID], [ProductCode], [Description], [Quantity], [Amount], [TransactionDate], [TransactionNumber], [TaxCode])"
                update = update & " VALUES(@s1, @s2, @s3, @s4, @s5, @s6, @d1, @d2, @s7, @s8, @s9)"
                lcommand = New SQLiteCommand(update, lconnection)
                lcommand.Parameters.AddWithValue("@s1", CustomerCode)
                lcommand.Parameters.AddWithValue("@s2", LastName)
                lcommand.Parameters.AddWithValue("@s3", FirstName)
                lcommand.Parameters.AddWithValue("@s4", TaxXID)
                lcommand.Parameters.AddWithValue("@s5", ProductCode)
                lcommand.Parameters.AddWithValue("@s6", Description)
                lcommand.Parameters.AddWithValue("@d1", Quantity)
                lcommand.Parameters.AddWithValue("@d2", Amount)
                lcommand.Parameters.AddWithValue("@s7", TransDate)
                lcommand.Parameters.AddWithValue("@s8", TransNum)
                lcommand.Parameters.AddWithValue("@s9", TaxCode)
                lcommand.ExecuteNonQuery()
                lcommand.Dispose()
                count += 1

                Label4.Text = count.ToString
                Application.DoEvents()
            End While

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error")
        Finally
            cereader1.Close()
            ceconnection.Close()
            lconnection.Close()

        End Try
    End Sub

    Private Sub ConvertQuery()
        Dim conStringce As String = "Data Source=" & pubpathtoCE & pubTrainMode & "Inventory.sdf" & pubConnectwithPassword
        ' QueryDB has four columns, and all of them are read by name below.
        Dim query As String = "SELECT * FROM QueryDB"
        Dim ceconnection As New SqlCeConnection(conStringce)
        Dim cecommand As New SqlceCommand(query, ceconnection)
        Dim conStringlite As String = "Data Source=" & pubpathtoLite & pubTrainMode & "Inventory.db3"
        Dim lconnection As New SQLiteConnection(conStringlite)
        Dim lcommand As SQLiteCommand

        Dim DBTableNumber As Byte
        Dim SelectOrUpdate As Byte
        Dim QueryName As String
        Dim QueryText As String

        count = 0

        ceconnection.Open()
        lconnection.Open()


        Dim cereader1 As SqlCeDataReader = cecommand.ExecuteReader()
        Try
            While cereader1.Read
                ' The trimmed text is converted to Byte, so " 3 " gives 3. Text outside 0 to 255,
                ' or text that is not a number, throws and ends the QueryDB copy.
                DBTableNumber = NulltoEmpty(cereader1.Item("DBTableNumber"))
                ' SelectOrUpdate follows the same text-to-Byte rule as DBNumber. A DBNull column
                ' becomes "", which cannot convert to a Byte and throws, unlike the DBNull-to-zero
                ' behaviour elsewhere.
                SelectOrUpdate = NulltoEmpty(cereader1.Item("SelectOrUpdate"))
                QueryName = NulltoEmpty(cereader1.Item("QueryName"))
                ' The source column is named Query and is held in QueryText. Its SQL is copied as
                ' trimmed text and is never executed.
                QueryText = NulltoEmpty(cereader1.Item("Query"))
                ' There are two byte placeholders and two text placeholders, in the same order as
                ' the four columns.
                Dim update As String = "INSERT OR REPLACE INTO [QueryDB] ([DBTableNumber], [SelectOrUpdate], [QueryName], [Query])"
                update = update & " VALUES(@b1, @b2, @s1, @s2)"
                lcommand = New SQLiteCommand(update, lconnection)
                lcommand.Parameters.AddWithValue("@b1", DBTableNumber)
                lcommand.Parameters.AddWithValue("@b2", SelectOrUpdate)
                lcommand.Parameters.AddWithValue("@s1", QueryName)
                lcommand.Parameters.AddWithValue("@s2", QueryText)
                lcommand.ExecuteNonQuery()
                lcommand.Dispose()
                count += 1

                Label4.Text = count.ToString
                Application.DoEvents()
            End While

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error")
        Finally
            cereader1.Close()
            ceconnection.Close()
            lconnection.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Amount is declared as Object but holds the Decimal from NullToDecimal, so the parameter is
    ''' still bound as a Decimal.
    ''' </summary>
    Private Sub convertCards()
        ' CardInfo is read from History.sdf and written to History.db3.
        Dim conStringce As String = "Data Source=" & pubpathtoCE & pubTrainMode & "History.sdf" & pubConnectwithPassword
        Dim query As String = "SELECT * FROM CardInfo"
        Dim ceconnection As New SqlCeConnection(conStringce)
        Dim cecommand As New SqlceCommand(query, ceconnection)
        Dim conStringlite As String = "Data Source=" & pubpathtoLite & pubTrainMode & "History.db3"
        Dim lconnection As New SQLiteConnection(conStringlite)
        Dim lcommand As SQLiteCommand

        ' TransNum, TransDate and TransTime stay as text and are not parsed, so their stored form
        ' is kept apart from trimming.
        Dim TransNum As String
        Dim CardData_7 As String
        Dim CardData_8 As String
        Dim CardData_9 As String
        Dim CardData_10 As String
        Dim CardData_11 As String
        Dim CardData_12 As String
        Dim CardData_13 As String
        Dim CardData_14 As String
        Dim CardData_15 As String
        Dim CardData_16 As String
        Dim CardData_17 As String
        Dim CardData_18 As String
        Dim CardData_19 As String
        Dim CardData_20 As String

        Dim TransDate As String
        Dim TransTime As String
        Dim Amount As Object
        Dim CardData_1 As String
        Dim CardData_2 As String
        Dim CardData_3 As String
        Dim CardData_4 As String
        Dim CardData_5 As String
        Dim CardData_6 As String

        count = 0

        ceconnection.Open()
        lconnection.Open()

        Dim cereader1 As SqlCeDataReader = cecommand.ExecuteReader()
        Try
            While cereader1.Read
                ' All twenty CardData columns are read as trimmed text, in numeric order.
                TransNum = NulltoEmpty(cereader1.Item("TransactionNumber"))
                TransDate = NulltoEmpty(cereader1.Item("TransactionDate"))
                TransTime = NulltoEmpty(cereader1.Item("TransactionTime"))

                Amount = NullToDecimal(cereader1.Item("Amount"))
                CardData_1 = NulltoEmpty(cereader1.Item("CardData_1"))
                CardData_2 = NulltoEmpty(cereader1.Item("CardData_2"))
                CardData_3 = NulltoEmpty(cereader1.Item("CardData_3"))
                CardData_4 = NulltoEmpty(cereader1.Item("CardData_4"))

                CardData_5 = NulltoEmpty(cereader1.Item("CardData_5"))
                CardData_6 = NulltoEmpty(cereader1.Item("CardData_6"))
                CardData_7 = NulltoEmpty(cereader1.Item("CardData_7"))

                CardData_8 = NulltoEmpty(cereader1.Item("CardData_8"))
                CardData_9 = NulltoEmpty(cereader1.Item("CardData_9"))
                CardData_10 = NulltoEmpty(cereader1.Item("CardData_10"))

                CardData_11 = NulltoEmpty(cereader1.Item("CardData_11"))
                CardData_12 = NulltoEmpty(cereader1.Item("CardData_12"))
                CardData_13 = NulltoEmpty(cereader1.Item("CardData_13"))
                CardData_14 = NulltoEmpty(cereader1.Item("CardData_14"))
                CardData_15 = NulltoEmpty(cereader1.Item("CardData_15"))

                CardData_16 = NulltoEmpty(cereader1.Item("CardData_16"))
                CardData_17 = NulltoEmpty(cereader1.Item("CardData_17"))
                CardData_18 = NulltoEmpty(cereader1.Item("CardData_18"))
                CardData_19 = NulltoEmpty(cereader1.Item("CardData_19"))
                CardData_20 = NulltoEmpty(cereader1.Item("CardData_20"))

                ' CardData_n binds placeholder @s(n+3) because @s1 to @s3 hold the transaction
                ' fields. For example, CardData_7 binds @s10 and CardData_20 binds @s23.
                Dim update As String = "INSERT OR REPLACE INTO [CardInfo] ([TransactionNumber],[TransactionDate],[TransactionTime],[Amount],[CardData_1],[CardData_2],[CardData_3],[CardData_4],[CardData_5],[CardData_6],"
                update = update & "[CardData_7],[CardData_8],[CardData_9],[CardData_10],[CardData_11],[CardData_12],[CardData_13],[CardData_14],[CardData_15],[CardData_16],[CardData_17],[CardData_18],[CardData_19],[CardData_20]) " _
                & "VALUES(@s1, @s2, @s3, @d1, @s4, @s5, @s6,@s7, @s8, @s9,@s10, @s11, @s12,@s13, @s14, @s15,@s16, @s17, @s18,@s19, @s20, @s21,@s22, @s23)"
                ' Each card row uses 24 placeholders in total: three transaction texts, @d1 for
                ' Amount, and @s4 to @s23 for the card fields.
                lcommand = New SQLiteCommand(update, lconnection)
                lcommand.Parameters.AddWithValue("@s1", TransNum)
                lcommand.Parameters.AddWithValue("@s2", TransDate)
                lcommand.Parameters.AddWithValue("@s3", TransTime)
                lcommand.Parameters.AddWithValue("@d1", Amount)
                lcommand.Parameters.AddWithValue("@s4", CardData_1)
                lcommand.Parameters.AddWithValue("@s5", CardData_2)
                lcommand.Parameters.AddWithValue("@s6", CardData_3)
                lcommand.Parameters.AddWithValue("@s7", CardData_4)
                lcommand.Parameters.AddWithValue("@s8", CardData_5)
                lcommand.Parameters.AddWithValue("@s9", CardData_6)
                lcommand.Parameters.AddWithValue("@s10", CardData_7)
                lcommand.Parameters.AddWithValue("@s11", CardData_8)
                lcommand.Parameters.AddWithValue("@s12", CardData_9)
                lcommand.Parameters.AddWithValue("@s13", CardData_10)
                lcommand.Parameters.AddWithValue("@s14", CardData_11)
                lcommand.Parameters.AddWithValue("@s15", CardData_12)
                lcommand.Parameters.AddWithValue("@s16", CardData_13)
                lcommand.Parameters.AddWithValue("@s17", CardData_14)
                lcommand.Parameters.AddWithValue("@s18", CardData_15)
                lcommand.Parameters.AddWithValue("@s19", CardData_16)
                lcommand.Parameters.AddWithValue("@s20", CardData_17)
                lcommand.Parameters.AddWithValue("@s21", CardData_18)
                lcommand.Parameters.AddWithValue("@s22", CardData_19)
                lcommand.Parameters.AddWithValue("@s23", CardData_20)
                lcommand.ExecuteNonQuery()
                lcommand.Dispose()
                count += 1

                Label4.Text = count.ToString
                Application.DoEvents()
            End While
        Catch ex As Exception
            ' A failure ends this table only. startit then goes on to its completion message,
            ' because CardInfo is the last step.
            MessageBox.Show(ex.Message, "Error")
        Finally
            cereader1.Close()
            ceconnection.Close()
            lconnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' PaidOut is created in History.sdf by CreateARTable case 1 earlier in startit. IdentityKey is
    ''' carried over from the source.
    ''' </summary>
    Private Sub convertPaidOut()

        ' PaidOut in History.sdf is the table that CreateARTable case 1 creates at the start of
        ' startit.
        Dim conStringce As String = "Data Source=" & pubpathtoCE & pubTrainMode & "History.sdf" & pubConnectwithPassword
        Dim query As String = "SELECT * FROM PaidOut"
        Dim ceconnection As New SqlCeConnection(conStringce)
        Dim cecommand As New SqlceCommand(query, ceconnection)
        Dim conStringlite As String = "Data Source=" & pubpathtoLite & pubTrainMode & "History.db3"
        Dim lconnection As New SQLiteConnection(conStringlite)
        Dim lcommand As SQLiteCommand

        Dim TransDate As String
        Dim TransTime As String
        Dim Amount As Object
        Dim Explanation As String
        Dim CashierID As String
        Dim IdentityKey As Int64

        count = 0

        ceconnection.Open()
        lconnection.Open()

        Dim cereader1 As SqlCeDataReader = cecommand.ExecuteReader()
        Try
            While cereader1.Read

                TransDate = NulltoEmpty(cereader1.Item("TransactionDate"))
                TransTime = NulltoEmpty(cereader1.Item("TransactionTime"))
                Amount = NullToDecimal(cereader1.Item("Amount"))
                Explanation = NulltoEmpty(cereader1.Item("Explanation"))
                ' CashierID is trimmed text, matching the nvarchar(20) column defined in
                ' CreateARTable case 1.
                CashierID = NulltoEmpty(cereader1.Item("CashierID"))
                IdentityKey = NulltoInt64(cereader1.Item("IdentityKey"))


                ' There are six columns and six placeholders. IdentityKey binds @i1 and comes last
                ' in both lists.
                Dim update As String = "INSERT OR REPLACE INTO [PaidOut] ([TransactionDate],[TransactionTime],[Amount],[Explanation],[CashierID],[IdentityKey])"
                ' No space is needed before VALUES, because the closing parenthesis already
                ' separates the tokens.
                update = update & "VALUES(@s1, @s2, @d1, @s3, @s4, @i1)"
                lcommand = New SQLiteCommand(update, lconnection)
                lcommand.Parameters.AddWithValue("@s1", TransDate)
                lcommand.Parameters.AddWithValue("@s2", TransTime)
                ' Amount is an Object that holds the Decimal from NullToDecimal, so @d1 is bound
                ' with a Decimal value.
                lcommand.Parameters.AddWithValue("@d1", Amount)
                lcommand.Parameters.AddWithValue("@s3", Explanation)
                lcommand.Parameters.AddWithValue("@s4", CashierID)
                lcommand.Parameters.AddWithValue("@i1", IdentityKey)
                lcommand.ExecuteNonQuery()
                lcommand.Dispose()
                count += 1

                Label4.Text = count.ToString
                Application.DoEvents()
            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error")
        Finally
            cereader1.Close()
            ceconnection.Close()
            lconnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Copies every ProductHistory row from History.sdf into History.db3, one INSERT OR REPLACE per
    ''' row.
    ''' </summary>
    Private Sub convertPHistory()
        Dim conStringce As String = "Data Source=" & pubpathtoCE & pubTrainMode & "History.sdf" & pubConnectwithPassword
        Dim query As String = "SELECT * FROM ProductHistory"
        Dim ceconnection As New SqlCeConnection(conStringce)
        Dim cecommand As New SqlceCommand(query, ceconnection)
        Dim conStringlite As String = "Data Source=" & pubpathtoLite & pubTrainMode & "History.db3"
        Dim lconnection As New SQLiteConnection(conStringlite)
        Dim lcommand As SQLiteCommand

        Dim Quantity As Decimal
        Dim SalesValue As Decimal
        Dim ProductCode As String
        Dim Description As String
        Dim TransNum As String
        Dim TransDate As String
        Dim TransTime As String
        Dim DeptNumber As String
        ' TypeCode is an Integer here but a Byte in the Products copy, so a value above 255 is
        ' copied here without error.
        Dim TypeCode As Integer
        Dim CashierID As String
        Dim CustomerCode As String
        Dim SequenceNumber As Integer
        Dim ComputerName As String

        count = 0

        ceconnection.Open()
        lconnection.Open()

        Dim cereader1 As SqlCeDataReader = cecommand.ExecuteReader()
        Try
            While cereader1.Read

                ProductCode = NulltoEmpty(cereader1.Item("ProductCode"))
                ' The source column DescriptionOne fills Description and is written back to
                ' DescriptionOne in the target.
                Description = NulltoEmpty(cereader1.Item("DescriptionOne"))
                TransNum = NulltoEmpty(cereader1.Item("TransactionNumber"))
                Quantity = NullToDecimal(cereader1.Item("Quantity"))
                SalesValue = NullToDecimal(cereader1.Item("SalesValue"))

                TransDate = NulltoEmpty(cereader1.Item("TransactionDate"))
                TransTime = NulltoEmpty(cereader1.Item("TransactionTime"))

                ' DepartmentNumber is read as text here, while the Products copy reads it as a
                ' byte.
                DeptNumber = NulltoEmpty(cereader1.Item("DepartmentNumber"))
                TypeCode = NulltoInteger(cereader1.Item("TypeCode"))
                CashierID = NulltoEmpty(cereader1.Item("CashierID"))
                CustomerCode = NulltoEmpty(cereader1.Item("CustomerCode"))
                SequenceNumber = NulltoInteger(cereader1.Item("SequenceNumber"))
                ComputerName = NulltoEmpty(cereader1.Item("ComputerName"))

                ' There are thirteen columns and thirteen placeholders: three texts, two decimals,
                ' three texts, one integer, two texts, one integer and one text.
                Dim update As String = "INSERT OR REPLACE INTO [ProductHistory] ([ProductCode], [DescriptionOne], [TransactionNumber], [Quantity], [SalesValue], [TransactionDate], [TransactionTime], [DepartmentNumber], [TypeCode], [CashierID], [CustomerCode], [SequenceNumber], [ComputerName])"
                update = update & " VALUES(@s1, @s2, @s3, @d1, @d2, @s4, @s5, @s6, @i1, @s7, @s8, @i2, @s9)"
                lcommand = New SQLiteCommand(update, lconnection)
                lcommand.Parameters.AddWithValue("@s1", ProductCode)
                lcommand.Parameters.AddWithValue("@s2", Description)
                lcommand.Parameters.AddWithValue("@s3", TransNum)
                lcommand.Parameters.AddWithValue("@d1", Quantity)
                lcommand.Parameters.AddWithValue("@d2", SalesValue)
                lcommand.Parameters.AddWithValue("@s4", TransDate)
                lcommand.Parameters.AddWithValue("@s5", TransTime)
                lcommand.Parameters.AddWithValue("@s6", DeptNumber)
                lcommand.Parameters.AddWithValue("@i1", TypeCode)
                lcommand.Parameters.AddWithValue("@s7", CashierID)
                lcommand.Parameters.AddWithValue("@s8", CustomerCode)
                lcommand.Parameters.AddWithValue("@i2", SequenceNumber)
                lcommand.Parameters.AddWithValue("@s9", ComputerName)
                lcommand.ExecuteNonQuery()
                lcommand.Dispose()
                count += 1

                Label4.Text = count.ToString
                Application.DoEvents()
            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error")
        Finally
            cereader1.Close()
            ceconnection.Close()
            lconnection.Close()
        End Try
    End Sub

    Private Sub convertTLog()
        Dim conStringce As String = "Data Source=" & pubpathtoCE & pubTrainMode & "History.sdf" & pubConnectwithPassword
        Dim query As String = "SELECT * FROM TransactionLog"
        Dim ceconnection As New SqlCeConnection(conStringce)
        Dim cecommand As New SqlceCommand(query, ceconnection)
        Dim conStringlite As String = "Data Source=" & pubpathtoLite & pubTrainMode & "History.db3"
        Dim lconnection As New SQLiteConnection(conStringlite)
        Dim lcommand As SQLiteCommand

        ' The eight money totals pass through NullToDecimal, so a DBNull tax column is written as
        ' 0.
        Dim TransTotal As Decimal
        Dim SalesTotal As Decimal
        Dim ProductSales As Decimal
        Dim ServiceSales As Decimal
        Dim TotTaxCollected As Decimal
        Dim Tax1Collected As Decimal
        Dim Tax2Collected As Decimal
        Dim Tax3Collected As Decimal


        Dim TransNum As String
        Dim TransDate As String
        Dim TransTime As String

        Dim TenderType As String
        Dim CustomerCode As String
        Dim CashierID As String
        Dim SequenceNumber As Integer
        Dim ComputerName As String


        count = 0

        ceconnection.Open()
        lconnection.Open()

        Dim cereader1 As SqlCeDataReader = cecommand.ExecuteReader()
        Try
            While cereader1.Read
                TransNum = NulltoEmpty(cereader1.Item("TransactionNumber"))
                TransDate = NulltoEmpty(cereader1.Item("TransactionDate"))
                TransTime = NulltoEmpty(cereader1.Item("TransactionTime"))

                TransTotal = NullToDecimal(cereader1.Item("TransactionTotal"))
                SalesTotal = NullToDecimal(cereader1.Item("SalesTotal"))
                ProductSales = NullToDecimal(cereader1.Item("ProductSales"))
                ServiceSales = NullToDecimal(cereader1.Item("ServiceSales"))
                ' The source column TotalTaxCollected is read into TotTaxCollected and written
                ' back under its full name.
                TotTaxCollected = NullToDecimal(cereader1.Item("TotalTaxCollected"))
                Tax1Collected = NullToDecimal(cereader1.Item("Tax1Collected"))
                Tax2Collected = NullToDecimal(cereader1.Item("Tax2Collected"))
                Tax3Collected = NullToDecimal(cereader1.Item("Tax3Collected"))

                TenderType = NulltoEmpty(cereader1.Item("TenderType"))
                CustomerCode = NulltoEmpty(cereader1.Item("CustomerCode"))
                CashierID = NulltoEmpty(cereader1.Item("CashierID"))
                SequenceNumber = NulltoInteger(cereader1.Item("SequenceNumber"))
                ComputerName = NulltoEmpty(cereader1.Item("ComputerName"))

                ' There are sixteen columns: three transaction texts, eight decimals, three texts,
                ' SequenceNumber as an integer, and ComputerName.
                Dim update As String = "INSERT OR REPLACE INTO [TransactionLog] ([TransactionNumber],[TransactionDate],[TransactionTime],[TransactionTotal],[SalesTotal],[ProductSales],[ServiceSales],"
                update = update & "[TotalTaxCollected],[Tax1Collected],[Tax2Collected],[Tax3Collected],[TenderType],[CustomerCode],[CashierID],[SequenceNumber],[ComputerName])" _
                & " VALUES(@s1, @s2, @s3, @d1, @d2, @d3, @d4, @d5, @d6, @d7, @d8, @s4, @s5, @s6, @i1, @s7)"
                lcommand = New SQLiteCommand(update, lconnection)
                lcommand.Parameters.AddWithValue("@s1", TransNum)
                lcommand.Parameters.AddWithValue("@s2", TransDate)
                lcommand.Parameters.AddWithValue("@s3", TransTime)
                lcommand.Parameters.AddWithValue("@d1", TransTotal)
                lcommand.Parameters.AddWithValue("@d2", SalesTotal)
                lcommand.Parameters.AddWithValue("@d3", ProductSales)
                lcommand.Parameters.AddWithValue("@d4", ServiceSales)
                lcommand.Parameters.AddWithValue("@d5", TotTaxCollected)
                lcommand.Parameters.AddWithValue("@d6", Tax1Collected)
                lcommand.Parameters.AddWithValue("@d7", Tax2Collected)
                lcommand.Parameters.AddWithValue("@d8", Tax3Collected)
                lcommand.Parameters.AddWithValue("@s4", TenderType)
                lcommand.Parameters.AddWithValue("@s5", CustomerCode)
                lcommand.Parameters.AddWithValue("@s6", CashierID)
                lcommand.Parameters.AddWithValue("@i1", SequenceNumber)
                lcommand.Parameters.AddWithValue("@s7", ComputerName)
                lcommand.ExecuteNonQuery()
                lcommand.Dispose()
                count += 1

                Label4.Text = count.ToString
                Application.DoEvents()
            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error")
        Finally
            cereader1.Close()
            ceconnection.Close()
            lconnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' TransNumber is kept as a 64-bit integer. ReceiptInfo passes through NulltoEmpty and is
    ''' therefore trimmed at both ends.
    ''' </summary>
    Private Sub convertreceipts()
        ' ReceiptCopys is read from Receipts.sdf and written to Receipts.db3.
        Dim conStringce As String = "Data Source=" & pubpathtoCE & pubTrainMode & "Receipts.sdf" & pubConnectwithPassword
        Dim query As String = "SELECT * FROM ReceiptCopys"
        Dim ceconnection As New SqlCeConnection(conStringce)
        Dim cecommand As New SqlceCommand(query, ceconnection)
        Dim conStringlite As String = "Data Source=" & pubpathtoLite & pubTrainMode & "Receipts.db3"
        Dim lconnection As New SQLiteConnection(conStringlite)
        Dim lcommand As SQLiteCommand

        Dim TransNumber As Int64
        Dim ReceiptInfo As String
        Dim TransDate As String
        Dim Sequence As Integer

        count = 0

        ceconnection.Open()
        lconnection.Open()

        Dim cereader1 As SqlCeDataReader = cecommand.ExecuteReader()
        Try
            While cereader1.Read

                ' TransNumber is read as Int64 here, while most other copies keep their
                ' transaction numbers as text. Text or a fraction in this column is converted, or
                ' it throws, by NulltoInt64.
                TransNumber = NulltoInt64(cereader1.Item("TransNumber"))
                ReceiptInfo = NulltoEmpty(cereader1.Item("ReceiptInfo"))
                TransDate = NulltoEmpty(cereader1.Item("TransDate"))
                Sequence = NulltoInteger(cereader1.Item("Sequence"))

                ' There are four columns and four placeholders. Both integer fields are bound from
                ' 64-bit and 32-bit locals.
                Dim update As String = "INSERT OR REPLACE INTO [ReceiptCopys] ([TransNumber],[ReceiptInfo],[TransDate],[Sequence])"
                update = update & " VALUES(@i1, @s1, @s2, @i2)"
                lcommand = New SQLiteCommand(update, lconnection)
                lcommand.Parameters.AddWithValue("@i1", TransNumber)
                lcommand.Parameters.AddWithValue("@s1", ReceiptInfo)
                lcommand.Parameters.AddWithValue("@s2", TransDate)
                lcommand.Parameters.AddWithValue("@i2", Sequence)
                lcommand.ExecuteNonQuery()
                lcommand.Dispose()
                count += 1

                Label4.Text = count.ToString
                Application.DoEvents()
            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error")
        Finally
            cereader1.Close()
            ceconnection.Close()
            lconnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads CustomerCode from SavedTransInfo, a column that CreateARTable case 2 adds at the start
    ''' of startit. This copy depends on that step having run first on the file.
    ''' </summary>
    Private Sub convertSavedTrans()
        ' SavedTransInfo is read from Receipts.sdf and written to Receipts.db3.
        Dim conStringce As String = "Data Source=" & pubpathtoCE & pubTrainMode & "Receipts.sdf" & pubConnectwithPassword
        Dim query As String = "SELECT * FROM SavedTransInfo"
        Dim ceconnection As New SqlCeConnection(conStringce)
        Dim cecommand As New SqlceCommand(query, ceconnection)
        Dim conStringlite As String = "Data Source=" & pubpathtoLite & pubTrainMode & "Receipts.db3"
        Dim lconnection As New SQLiteConnection(conStringlite)
        Dim lcommand As SQLiteCommand

        Dim TransNumber As Int64
        Dim TransDate As String
        Dim FtypeExtension As Integer
        Dim LocationOfTransactionInFile As Int64
        Dim PCName As String
        Dim CustomerCode As String

        count = 0

        ceconnection.Open()
        lconnection.Open()

        Dim cereader1 As SqlCeDataReader = cecommand.ExecuteReader()
        Try
            While cereader1.Read

                TransNumber = NulltoInt64(cereader1.Item("TransNumber"))
                TransDate = NulltoEmpty(cereader1.Item("TransDate"))
                ' The source columns PastTfileExtension, PastTransLocation and PastPCName are read
                ' into differently named locals and written back under their original names.
                FtypeExtension = NulltoInteger(cereader1.Item("PastTfileExtension"))
                LocationOfTransactionInFile = NulltoInt64(cereader1.Item("PastTransLocation"))
                PCName = NulltoEmpty(cereader1.Item("PastPCName"))
                CustomerCode = NulltoEmpty(cereader1.Item("CustomerCode"))

                ' There are six columns and six placeholders. CustomerCode binds @s3 and comes
                ' last.
                Dim update As String = "INSERT OR REPLACE INTO [SavedTransInfo] ([TransNumber],[TransDate],[PastTfileExtension],[PastTransLocation],[PastPCName],[CustomerCode])"
                update = update & " VALUES(@i1, @s1, @i2, @i3, @s2, @s3)"
                lcommand = New SQLiteCommand(update, lconnection)
                lcommand.Parameters.AddWithValue("@i1", TransNumber)
                lcommand.Parameters.AddWithValue("@s1", TransDate)
                lcommand.Parameters.AddWithValue("@i2", FtypeExtension)
                lcommand.Parameters.AddWithValue("@i3", LocationOfTransactionInFile)
                lcommand.Parameters.AddWithValue("@s2", PCName)
                lcommand.Parameters.AddWithValue("@s3", CustomerCode)
                lcommand.ExecuteNonQuery()
                lcommand.Dispose()
                count += 1

                Label4.Text = count.ToString
                Application.DoEvents()
            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error")
        Finally
            cereader1.Close()
            ceconnection.Close()
            lconnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Copies TranFile*.* and *.txt files from the top level of the compact folder into the SQLite
    ''' folder. Subfolders are not searched.
    ''' </summary>
    Public Sub fileCopy()
        ' These locals start with pub but belong to this method alone. Only pubpathtoCE,
        ' pubpathtoLite and pubOptions come from outside it.
        Dim pubfoldertoSearch As String
        Dim pubtocopyto As String
        Dim len1 As Integer
        Dim len2 As Integer
        Dim maybe As String

        ' The compact folder is the source of the copy and the SQLite folder is the target.
        pubfoldertoSearch = pubpathtoCE
        pubtocopyto = pubpathtoLite
        ' len1 and len2 are each path's length minus one. They are used only when pubOptions(0) is
        ' 1, to drop the last character of both paths. For example, "POS\" becomes "POS".
        len1 = Len(pubfoldertoSearch) - 1
        len2 = Len(pubtocopyto) - 1

        If pubOptions(0) = 1 Then
            pubfoldertoSearch = Strings.Left(pubfoldertoSearch, len1)
            pubtocopyto = Strings.Left(pubtocopyto, len2)
        End If

        Try
            Dim backupfiles As String()
            backupfiles = System.IO.Directory.GetFiles(pubfoldertoSearch, "TranFile*.*")
            Dim notebooks As String()
            ' A name such as TranFile1.txt matches both patterns and is copied twice. The second
            ' copy overwrites the first with the same content.
            notebooks = System.IO.Directory.GetFiles(pubfoldertoSearch, "*.txt")

            For Each inputfile2 As String In backupfiles
                ' Only the file name is kept, e.g. "TranFile1.dat", which Path.Combine then joins
                ' to the target folder.
                maybe = System.IO.Path.GetFileName(inputfile2)
                ' True overwrites any file of the same name already in the target folder.
                System.IO.File.Copy(System.IO.Path.Combine(pubfoldertoSearch, maybe), System.IO.Path.Combine(pubtocopyto, maybe), True)
            Next
            For Each inputfile3 As String In notebooks
                maybe = System.IO.Path.GetFileName(inputfile3)
                ' This loop copies .txt files in the same way as the loop above, with overwrite
                ' turned on.
                System.IO.File.Copy(System.IO.Path.Combine(pubfoldertoSearch, maybe), System.IO.Path.Combine(pubtocopyto, maybe), True)
            Next

        Catch ex As Exception
            ' The first failure, such as a missing folder or a locked file, stops all the
            ' remaining copies. Files copied before it stay in the target.
            MessageBox.Show(ex.Message + "(in filecopy)", "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Runs one schema change on a compact file. whichone 0 creates CustomerAccounts in
    ''' Inventory.sdf, 1 creates PaidOut in History.sdf, and 2 adds CustomerCode to SavedTransInfo
    ''' in Receipts.sdf. temppath is placed straight before the file name, so "Store2\B" yields
    ''' "Store2\BInventory.sdf" under pubUpdateCEPath.
    ''' </summary>
    Public Sub CreateARTable(ByVal temppath As String, ByVal whichone As Byte)
        Dim cmdStr As String
        Dim conStringCE As String = ""
        ' pubUpdateCEPath is placed in front of the folder part passed in, and the file name is
        ' appended after both.
        temppath = pubUpdateCEPath & temppath

        Select Case whichone

            Case 0
                ' Every text column is Not Null with an empty-string default, and every numeric
                ' column defaults to 0, so an insert that leaves out a column still succeeds.
                cmdStr = "CREATE TABLE CustomerAccounts(CustomerCode nvarchar(25) Not Null Default ''," & _
                "LastName nvarchar(25) Not Null Default '',FirstName nvarchar(25) Not Null Default ''," & _
                "TransactionNumber bigint Not Null Default 0,TransactionDate nvarchar(10) Not Null Default ''," & _
                "ProductCode nvarchar(18) Not Null Default ''," & _
                "Reference nvarchar(35) Not Null Default ''"
                ' Quantity is numeric(18,3) and keeps three decimal places. Charges and payments
                ' use the money type, and AccountCode is a tinyint.
                cmdStr = cmdStr & ", Quantity numeric(18,3) Not Null Default 0, ItemCharge Money Not Null Default 0, ItemPayment Money Not Null Default 0, Charge Money Not Null Default 0, Payment Money Not Null Default 0, AccountCode tinyint Not Null Default 0"
                ' IdentityKey starts at 1 and steps by 1, and it is the table's primary key.
                cmdStr = cmdStr & ",Sync tinyint Not Null Default 0,IdentityKey bigint Not Null IDENTITY (1,1) PRIMARY KEY, "
                ' Each account row must name an existing customer code. ON UPDATE CASCADE carries
                ' a changed customer code into its account rows. ON DELETE NO ACTION refuses to
                ' delete a customer who still has account rows.
                cmdStr = cmdStr & "CONSTRAINT AR FOREIGN KEY (CustomerCode) REFERENCES Customers(CustomerCode) ON DELETE NO ACTION ON UPDATE CASCADE)"
                ' The spaces around the equals sign in "Data Source = " are accepted, because
                ' connection string keys and values are trimmed when parsed.
                conStringCE = "Data Source = " & temppath & "Inventory.sdf" & pubConnectwithPassword

            Case 1
                cmdStr = "CREATE TABLE PaidOut(TransactionDate nvarchar(10) Not Null Default ''," & _
                "TransactionTime nvarchar(10) Not Null Default ''," & _
                "Amount Money Not Null Default 0, Explanation nvarchar(50) Not Null Default '', "
                ' PaidOut also has a Sync column and an identity key that starts at 1.
                ' convertPaidOut does not read Sync.
                cmdStr = cmdStr & "Sync tinyint Not Null Default 0, CashierID nvarchar(20) Not Null Default '', IdentityKey bigint Not Null IDENTITY (1,1) PRIMARY KEY)"
                conStringCE = "Data Source = " & temppath & "History.sdf" & pubConnectwithPassword

            Case 2
                ' The new column has no Not Null clause, so it can be null. convertSavedTrans
                ' reads it through NulltoEmpty, which turns DBNull into "".
                cmdStr = "ALTER TABLE SavedTransInfo ADD COLUMN CustomerCode nvarchar(25) Default '';"
                ' Receipts.sdf is located under pubUpdateCEPath followed by the temppath folder
                ' part, in the same way as the other two cases.
                conStringCE = "Data Source = " & temppath & "Receipts.sdf" & pubConnectwithPassword

        End Select

        ' Each call opens its own connection for a single statement and closes it before
        ' returning.
        Dim cn As New SqlCeConnection(conStringCE)
        cn.Open()
        Dim cmd As New SqlCeCommand(cmdStr, cn)
        ' Any exception from the statement is swallowed with no message. An example is CREATE
        ' TABLE on a table that already exists, so running startit again on an already changed
        ' file goes on quietly.
        Try
            cmd.ExecuteNonQuery()
            cmd.Dispose()
            cn.Close()
        Catch ex As Exception
            ' The command is disposed and the connection closed on the failure path too, so the
            ' next CreateARTable call opens a fresh connection.
            cmd.Dispose()
            cn.Close()
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Shown fires after the form is first displayed, so the labels are visible before the long run
    ''' starts.
    ''' </summary>
    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' startit runs here on the UI thread and ends by closing the form. While it runs, only
        ' DoEvents keeps the window painting.
        startit()
    End Sub

End Class
