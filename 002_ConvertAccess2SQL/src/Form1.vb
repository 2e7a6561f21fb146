Public Class Form1
    Dim pubpathtoMDB As String
    Dim pubpathtoLite As String
    Dim pubTrainMode As String = ""
    Dim count As Integer

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label9.Text = "For Copying Ralvatra POS Version 4 and above to BriraRo " + _
                       "(or BriraRo Plus) Version 4 and above."
    End Sub

#Region " Functions for Replacing Null Columns in MDB data "
    'These functions can be used to replace NULL values in a column from a MDB database
    'with a zero, if the column is expected to be a number
    'with an empty string, if the column is expected to be a string

    'use this function for a text column that we must use the value from.  we keep any spaces.
    Function NulltoEmptyNoTrim(ByVal anyString As Object) As String
        
      ' NULL becomes an empty string, and any other value keeps its leading and trailing spaces.
      If IsDBNull(anyString) Then
            NulltoEmptyNoTrim = ""
        Else
            NulltoEmptyNoTrim = anyString.ToString
        End If
    End Function

    'use this function to replace Null values in a numeric decimal data column in a MDB
    Function NullToDecimal(ByVal anyValue) As Decimal

        If IsDBNull(anyValue) Then
            NullToDecimal = 0
        Else
            ' Convert.ToDecimal parses text using the current culture and throws on text that is
            ' not a number.
            NullToDecimal = Convert.ToDecimal(anyValue)
        End If

    End Function

    'use this function to replace Null values with an empty string in a text or memo data column
    'in a MDB database.
    Function NulltoEmpty(ByVal anyString) As String

        If IsDBNull(anyString) Then
            NulltoEmpty = ""
        Else
            ' Unlike NulltoEmptyNoTrim, this trims leading and trailing spaces, so "  ABC "
            ' becomes "ABC".
            NulltoEmpty = Trim(anyString.ToString)
        End If


    End Function

    'use this function for a number column that we must use the value from
    Function NulltoInteger(ByVal anyValue) As Integer

        If IsDBNull(anyValue) Then
            NulltoInteger = 0
        Else
            ' CInt rounds halves to even, so 2.5 becomes 2 and 3.5 becomes 4. Values outside the
            ' Int32 range throw.
            NulltoInteger = CInt(anyValue)
        End If

    End Function

    Function NulltoInt64(ByVal anyValue) As Int64

        If IsDBNull(anyValue) Then
            NulltoInt64 = 0
        Else
            NulltoInt64 = Convert.ToInt64(anyValue)
        End If


    End Function
    'use this function for a number column that we must use the value from
    Function NullTobyte(ByVal anyValue) As Byte

        If IsDBNull(anyValue) Then
            NullTobyte = 0
        Else
            ' Fractions round to even and values outside 0 to 255 throw, so 300 fails rather than
            ' wrapping.
            NullTobyte = Convert.ToByte(anyValue)
        End If

    End Function
#End Region

    ''' <summary>
    ''' Paths are read from the text boxes on every click, so edits made between runs take effect.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        'make sure paths are correct and end in a backslash
        setPaths()

        ' If nothing is checked, the click stops here, before any database is opened.
        If Not CheckBox1.Checked And Not CheckBox2.Checked And Not CheckBox3.Checked Then
            MessageBox.Show("Please select the data to copy by checking the appropriate box or boxes.", _
                                        "No Boxes Checked", MessageBoxButtons.OK)
            Exit Sub
        End If

        ' The tables are copied in a fixed order: products, then customers, then employees. Each
        ' conversion opens and closes its own connections.
        If CheckBox1.Checked = True Then
            ' All three conversions write to Inventory.db3, which is why the database label reads
            ' "Inventory" each time.
            Label7.Text = "Inventory"
            Label8.Text = "Products"
            convertInventory()
            ' DoEvents lets the labels repaint between tables, because the conversions run on the
            ' UI thread.
            Application.DoEvents()
        End If

       
        If CheckBox2.Checked = True Then
            Label7.Text = "Inventory"
            Label8.Text = "Customers"
            convertCust()
            Application.DoEvents()

        End If

        If CheckBox3.Checked = True Then
            Label7.Text = "Inventory"
            Label8.Text = "Employees"
            convertEmploy()
            Application.DoEvents()
        End If


        ' "Complete" is shown even when a conversion stopped early on an error, because each error
        ' is handled inside its own conversion.
        MessageBox.Show("Complete", "Conversion")

    End Sub

    Private Sub convertInventory()
        'convert the Product1 Access MDB table to the SQLite Products table

        Dim mystring As String


        'define Access command connections
        Dim strSQL As String = "SELECT * FROM Product1"
        Dim myAccessConn As New OleDb.OleDbConnection()
        ' The Jet 4.0 OLE DB provider exists only for 32-bit processes, so this tool has to run as
        ' 32-bit for the Open below to succeed.
        Dim mystring3 As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim mystring4 As String = "Data Source=" & pubpathtoMDB & "Products.mdb;JET OLEDB:Database Password=YOUR_DB_PASSWORD;Persist Security Info=False"
        myAccessConn.ConnectionString = mystring3 & mystring4
        Dim mycommand As New OleDb.OleDbCommand(strSQL, myAccessConn)

        'define sqlite command connections
        Dim connStringSQLite As String = "Data Source=" & pubpathtoLite & "Inventory.db3"
        ' System.Data.SQLite creates an empty file when the target is missing, so a wrong path
        ' shows up as an error on the first INSERT, not here.
        Dim dbConn As SQLite.SQLiteConnection = New SQLite.SQLiteConnection(connStringSQLite)

        ' count is a form-level field shared by all three conversions, so Label4 shows the total
        ' for the current table only.
        count = 0

        ' Local data buffer 
        ' Get Product data from MDB
        ' Read data 


        Dim myReader As OleDb.OleDbDataReader = Nothing
        Dim part As String
        Dim D1, D2, D3, D4, D5, D6, D7, D8, D9 As Decimal
        Dim D10, D11, D12, D13, D14, D15, D16, D17, D18 As Decimal
        Dim D19, D20, D21, D22, D23, D24, D25, D26 As Decimal
        Dim D27, D28, D29, D30, D31, D32, D33, D34, D35, D36, D37, D38 As Decimal
        Dim I1, I2 As Integer
        Dim B1, B2, B3, B4, B5 As Byte
        Dim S1, S2, S3, S4, S5, S6, S7, S8, S9, S10, S11, S12, S13, S14 As String
        Dim mynumber As Integer
        Try
            'Open the connections
            myAccessConn.Open()
            dbConn.Open()
            myReader = mycommand.ExecuteReader


            'Read a row of product data from the MDB table call Product1
            While myReader.Read

                ' The product code is read first so the Catch message can name the row that
                ' failed.
                part = NulltoEmpty(myReader("Product Code"))

                S2 = NulltoEmpty(myReader("Description One"))
                S3 = NulltoEmpty(myReader("Description Two"))
                ' Every NULL numeric column becomes 0 and every NULL text column becomes an empty,
                ' trimmed string, so the SQLite row never receives DBNull from these values.
                D1 = NullToDecimal(myReader("Standard Price"))
                D2 = NullToDecimal(myReader("Inventory Qty"))

                ' Convert.ToByte throws for values outside 0 to 255, and the Catch then stops the
                ' whole product loop.
                B1 = NullTobyte(myReader("Type Code"))
                B2 = NullTobyte(myReader("Tax Code"))

                S4 = NulltoEmpty(myReader("Department"))
                D3 = NullToDecimal(myReader("Standard Sales Qty"))
                S5 = NulltoEmpty(myReader("Sales Unit"))
                D4 = NullToDecimal(myReader("Current Cost"))

                D5 = NullToDecimal(myReader("Average Cost"))
                S6 = NulltoEmpty(myReader("SKU"))
                D6 = NullToDecimal(myReader("Reorder Point"))
                D7 = NullToDecimal(myReader("Promotional Price"))

                I1 = NulltoInteger(myReader("Promotional O/R"))
                S7 = NulltoEmpty(myReader("Vendor Code"))
                S12 = NulltoEmpty(myReader("Location"))
                S8 = NulltoEmpty(myReader("Date Of Last Sale"))

                ' Day, month and year totals start at zero in the new system; only the lifetime
                ' quantity and sales are carried over.
                D10 = 0
                D11 = 0
                D12 = 0
                D13 = NullToDecimal(myReader("Life Qty"))
                D14 = 0
                D15 = 0
                D16 = 0
                D17 = NullToDecimal(myReader("Life Sales"))
                S11 = NulltoEmpty(myReader("Kitted/Carry Along"))
                D19 = NullToDecimal(myReader("Qty A"))
                D20 = NullToDecimal(myReader("Qty A Price"))
                D21 = NullToDecimal(myReader("Qty B"))
                D22 = NullToDecimal(myReader("Qty B Price"))
                D23 = NullToDecimal(myReader("Qty C"))
                D24 = NullToDecimal(myReader("Qty C Price"))
                D25 = NullToDecimal(myReader("Qty D"))
                D26 = NullToDecimal(myReader("Qty D Price"))
                D27 = NullToDecimal(myReader("Open Number 1"))
                D28 = NullToDecimal(myReader("Open Number 2"))
                S9 = NulltoEmpty(myReader("Open Text 1"))
                S10 = NulltoEmpty(myReader("Open Text 2"))
                I2 = NulltoInteger(myReader("Bar Code Labels"))
                D29 = NullToDecimal(myReader("Customer A Price"))
                D30 = NullToDecimal(myReader("Customer B Price"))
                D31 = NullToDecimal(myReader("Customer C Price"))
                D32 = NullToDecimal(myReader("Customer D Price"))
                B4 = NullTobyte(myReader("Serial Number"))
                B5 = NullTobyte(myReader("Commission Code"))
                S13 = NulltoEmpty(myReader("Employee ID"))
                D33 = NullToDecimal(myReader("List Price"))
                D34 = NullToDecimal(myReader("List Discount"))
                D35 = NullToDecimal(myReader("Due In"))
                D36 = NullToDecimal(myReader("Reorder Up To"))
                D37 = NullToDecimal(myReader("Order Qty"))
                D38 = NullToDecimal(myReader("Order In Qty Of"))

                S14 = NulltoEmpty(myReader("Product Image"))


                'FILTER DATA TO TRANSFER

                'We do not transfer labor or services into the Sqlite Inventory.db3
                'File.  All items with B3=3 in the LaborService.db are labor items
                'i.e. Massage.  Service items (i.e. delivery) are stored in Service.db
                'with B3=4 but have nothing to do with inventory.  
                'The B3 should equal 2 for Everhelp Service and also stored in the Service.db
                'file with all other services.

                'if B1=5, it is either a rental serial number and the source was Rental.mdb 
                'or a repair serial number and was placed in the POS.mdb file.
                'B1=0 is generic - that is it is not serialized.  If you did receive data
                'with B1=0, then B1 should equal = Me.ComboBox1.FindStringExact("Generic")
                'though the B4 will be zero if it was generic.
                'Should not receive data with B1=9 for drop down items.
                'The B1 value does not have to match in SQLite.

                'Remember, the Rental.db or POS.db files in SQLite will have rental and repair
                'serial numbers imported into the RalvatraData-tenant#.db Rental or Repair tables.

                Select Case B1
                    ' Only type 3 keeps a distinct type (2). Type 4 rows are not copied at all,
                    ' and every other type, including 5, is written as 0.
                    Case 3
                        B1 = 2 'is currently everhelp (labor)
                    Case 4  'is a service
                        'ignore these
                        GoTo skiprecord
                    Case 5  'ignore these
                        B1 = 0
                    Case Else
                        B1 = 0
                End Select

                '''''''''FILTER DATA TO TRANSFER ABOVE'''''''''''

                'must remove the time from the date in MDB
                Dim myLen As Integer = Len(S8)
                ' Dates shorter than 8 characters are cleared, and dates of 8 to 10 characters are
                ' kept unchanged. Longer values are cut at the first space, so "3/15/2009 10:30:00
                ' AM" becomes "3/15/2009".
                If myLen < 8 Then
                    S8 = ""
                ElseIf myLen >= 11 Then ' remove the time after first space
                    myLen = InStr(1, S8, " ")
                    If myLen > 0 Then S8 = Strings.Left(S8, myLen - 1)
                    ' If the part before the space is still longer than 10 characters, it is not a
                    ' plain date and is dropped.
                    If Len(S8) > 10 Then S8 = ""
                End If


                'do this if the Access field is text and may contain numeric rather than integer value
                mystring = ""
                ' This sets the department number from the leading digits of the department text.
                ' "12 Hardware" gives 12, "1A" gives 1, "Toys" gives 0, and an empty department
                ' gives 0.
                mynumber = 0
                myLen = Len(S4)
                If myLen = 0 Then
                    ' no catagory 
                ElseIf myLen >= 2 Then
                    mystring = Strings.Left(S4, 2)
                ElseIf myLen = 1 Then
                    mystring = S4
                End If

                If IsNumeric(mystring) Then
                    ' Val returns a Double, and assigning it to the Integer rounds it. This only
                    ' matters for inputs like "1." that IsNumeric accepts.
                    mynumber = Val(mystring)
                Else
                    ' This is reached when the first two characters are not numeric, including the
                    ' empty case, because IsNumeric("") is False.
                    mystring = Strings.Left(S4, 1)
                    If IsNumeric(mystring) Then
                        mynumber = Val(mystring)
                    Else
                        mynumber = 0
                    End If
                End If


                'Write to the Sqlite [Products] table in Inventory file.  
                'If exists, then replace it.
                'Field [ItemID] is the primary key, Autonumber
                Dim sql As String = "INSERT OR REPLACE INTO [Products] ([ProductCode],[DescriptionOne],[DescriptionTwo],[StandardPrice],[InventoryQuantity],[TypeCode],[TaxCode],[DepartmentNumber],[DepartmentName],"
                sql = sql & "[StandardSalesQty],[SalesUnit],[CurrentCost],[AverageCost],[SKU],[ReorderQtyPoint],[PromotionalPrice],[PromotionalOnOff],[VendorCode],[Location],[DateLastSale],"
                sql = sql & "[DayQty],[MonthQty],[YearQty],[LifeQty],[DaySales],[MonthSales],[YearSales],[LifeSales],[CarryAlongItem],[QtyABreak],[APrice],[QtyBBreak],[BPrice],"
                sql = sql & "[QtyCBreak],[CPrice],[QtyDBreak],[DPrice],[OpenNumber1],[OpenNumber2],[OpenText1],[OpenText2],[BarCodeQuantity],"
                sql = sql & "[CustomerAPrice],[CustomerBPrice],[CustomerCPrice],[CustomerDPrice],[SerialNumberItem],[CommissionCode],[CashierID],[ListPrice],[ListDiscount],[DueIn],[ReorderUpTo],[OrderQuantity],[OrderInQuantityOf],[ProductImage])"
                sql = sql & " VALUES(@s1, @s2, @s3, @d1, @d2, @b1, @b2, @i6, @s4, @d3, @s5, @d4, @d5,"
                sql = sql & "@s6, @d6, @d7, @i1, @s7, @s12, @s8, @d10,@d11, @d12, @d13, @d14, @d15, @d16, @d17, @s11, @d19, @d20, @d21, @d22, @d23, @d24, @d25, @d26, @d27, @d28, @s9, @s10, @i2,"
                sql = sql & "@d29, @d30, @d31, @d32, @b4, @b5, @s13, @d33, @d34, @d35, @d36, @d37, @d38, @s14)"
                ' SQLite binds these parameters by name. The order of the VALUES list is what ties
                ' each parameter to its column: @i6 feeds DepartmentNumber and @s13 (employee ID)
                ' feeds CashierID.
                Dim cmd As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(sql, dbConn)

                cmd.Parameters.AddWithValue("@s1", part)
                cmd.Parameters.AddWithValue("@s2", S2)
                cmd.Parameters.AddWithValue("@s3", S3)
                cmd.Parameters.AddWithValue("@d1", D1)
                cmd.Parameters.AddWithValue("@d2", D2)
                cmd.Parameters.AddWithValue("@b1", B1)
                cmd.Parameters.AddWithValue("@b2", B2)
                cmd.Parameters.AddWithValue("@i6", mynumber)
                cmd.Parameters.AddWithValue("@s4", S4)
                cmd.Parameters.AddWithValue("@d3", D3)
                cmd.Parameters.AddWithValue("@s5", S5)
                cmd.Parameters.AddWithValue("@d4", D4)
                cmd.Parameters.AddWithValue("@d5", D5)
                cmd.Parameters.AddWithValue("@s6", S6)
                cmd.Parameters.AddWithValue("@d6", D6)
                cmd.Parameters.AddWithValue("@d7", D7)
                cmd.Parameters.AddWithValue("@i1", I1)
                cmd.Parameters.AddWithValue("@s7", S7)
                cmd.Parameters.AddWithValue("@s12", S12)
                cmd.Parameters.AddWithValue("@s8", S8)
                cmd.Parameters.AddWithValue("@d10", D10)
                cmd.Parameters.AddWithValue("@d11", D11)
                cmd.Parameters.AddWithValue("@d12", D12)
                cmd.Parameters.AddWithValue("@d13", D13)
                cmd.Parameters.AddWithValue("@d14", D14)
                cmd.Parameters.AddWithValue("@d15", D15)
                cmd.Parameters.AddWithValue("@d16", D16)
                cmd.Parameters.AddWithValue("@d17", D17)
                cmd.Parameters.AddWithValue("@s11", S11)
                cmd.Parameters.AddWithValue("@d19", D19)
                cmd.Parameters.AddWithValue("@d20", D20)
                cmd.Parameters.AddWithValue("@d21", D21)
                cmd.Parameters.AddWithValue("@d22", D22)
                cmd.Parameters.AddWithValue("@d23", D23)
                cmd.Parameters.AddWithValue("@d24", D24)
                cmd.Parameters.AddWithValue("@d25", D25)
                cmd.Parameters.AddWithValue("@d26", D26)
                cmd.Parameters.AddWithValue("@d27", D27)
                cmd.Parameters.AddWithValue("@d28", D28)
                cmd.Parameters.AddWithValue("@s9", S9)
                cmd.Parameters.AddWithValue("@s10", S10)
                cmd.Parameters.AddWithValue("@i2", I2)
                cmd.Parameters.AddWithValue("@d29", D29)
                cmd.Parameters.AddWithValue("@d30", D30)
                cmd.Parameters.AddWithValue("@d31", D31)
                cmd.Parameters.AddWithValue("@d32", D32)
                cmd.Parameters.AddWithValue("@b4", B4)
                cmd.Parameters.AddWithValue("@b5", B5)
                cmd.Parameters.AddWithValue("@s13", S13)
                cmd.Parameters.AddWithValue("@d33", D33)
                cmd.Parameters.AddWithValue("@d34", D34)
                cmd.Parameters.AddWithValue("@d35", D35)
                cmd.Parameters.AddWithValue("@d36", D36)
                cmd.Parameters.AddWithValue("@d37", D37)
                cmd.Parameters.AddWithValue("@d38", D38)
                cmd.Parameters.AddWithValue("@s14", S14)
                ' No transaction wraps the loop, so each row is committed on its own. Rows written
                ' before an error stay in the SQLite file.
                cmd.ExecuteNonQuery()
                cmd.Dispose()
                ' Skipped service rows jump past this line and are not counted.
                count = count + 1
                Label4.Text = count.ToString
' The label sits inside the loop body, so a skipped record still yields to the UI and then moves
' on to the next row.
skiprecord:
                Application.DoEvents()

            End While

        Catch ex As Exception
            ' Any exception ends the loop for the rest of the table. The product code shown is the
            ' last one read, which is the row that failed.
            MessageBox.Show(ex.Message + "   Product Code: " + part, "Error")
        Finally
            'Be sure to close the connections to the database 

            If myReader IsNot Nothing Then myReader.Close()
            myAccessConn.Close()
            dbConn.Close()

        End Try

    End Sub
    Private Sub convertCust()
        'convert Customer.MDB in the Access Customer table to SQLite Customers file


        Dim mycommand As OleDb.OleDbCommand
        Dim myAccessConn As OleDb.OleDbConnection
        Dim D1, D2, D3, D4, D5, D6 As Decimal
        Dim mystring2 As String
        Dim mystring3 As String
        Dim I1, I2, I3 As Integer
        Dim dbConn As SQLite.SQLiteConnection
        Dim connStringSQLite As String
        Dim command2 As SQLite.SQLiteCommand
        Dim mynumber As Integer = 0
        Dim S1, S2, S3, S4, S5, S6, S7, S8, S9, S10, S11, S12, S13, S14, S15 As String
        Dim S16, S17, S18 As String
        Dim strSQL As String = "SELECT * FROM Customer"

        ' 'define Access command connections
        Dim part As String

        myAccessConn = New OleDb.OleDbConnection()
        mystring2 = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        mystring3 = "Data Source=" & pubpathtoMDB & "Customer.mdb;JET OLEDB:Database Password=YOUR_DB_PASSWORD;Persist Security Info=False"
        myAccessConn.ConnectionString = mystring2 & mystring3
        mycommand = New OleDb.OleDbCommand(strSQL, myAccessConn)

        'define sqlite command connections and open database
        connStringSQLite = "Data Source=" & pubpathtoLite & "Inventory.db3"
        dbConn = New SQLite.SQLiteConnection(connStringSQLite)


        ' count is reset here so that Label4 restarts for the customer table.
        count = 0

        Dim mystring As String
        Dim myLen As Integer

        mystring = "SELECT * FROM Customers"

        count = 0

        'Get Customer info


        'Using this open connection and command, read a customer from the MDB
        ' Local data buffer 
        Dim myReader As OleDb.OleDbDataReader = Nothing

        Try
            myAccessConn.Open()
            dbConn.Open()
            myReader = mycommand.ExecuteReader
            While myReader.Read

                part = NulltoEmpty(myReader("Customer Code"))

                S5 = NulltoEmpty(myReader("Last Name"))
                S6 = NulltoEmpty(myReader("First Name"))
                S7 = NulltoEmpty(myReader("Company"))
                S8 = NulltoEmpty(myReader("Address"))

                S9 = NulltoEmpty(myReader("City"))
                S10 = NulltoEmpty(myReader("State"))
                S11 = NulltoEmpty(myReader("Postal Code"))

                S12 = NulltoEmpty(myReader("Phone"))
                S13 = NulltoEmpty(myReader("Email"))
                S14 = NulltoEmpty(myReader("Last Date"))

                ' Month and year sales and returns start at zero; only lifetime sales is copied
                ' from the MDB.
                D1 = 0
                D2 = 0
                D3 = NullToDecimal(myReader("Life Sales"))
                D4 = 0
                D5 = 0

                I1 = NulltoInteger(myReader("Promo Visits"))
                D6 = NullToDecimal(myReader("Promo Value"))

                S16 = NulltoEmpty(myReader("Tax Number"))
                I2 = NulltoInteger(myReader("Tax Code"))
                S15 = NulltoEmpty(myReader("Notes"))
                S1 = NulltoEmpty(myReader("Price Code"))
                S2 = NulltoEmpty(myReader("Heading code"))
                I3 = NulltoInteger(myReader("Auto Tax Code"))


                'Keep city from exceeding 15 characters
                If Len(S9) > 15 Then S9 = Strings.Left(S9, 15)

                'must remove the time from the date in MDB
                myLen = Len(S14)
                ' The date rule is the same as for products: under 8 characters is cleared, 8 to
                ' 10 is kept, and longer values are cut at the first space.
                If myLen < 8 Then
                    S14 = ""
                ElseIf myLen >= 11 Then ' remove the time after first space
                    myLen = InStr(1, S14, " ")
                    If myLen > 0 Then S14 = Strings.Left(S14, myLen - 1)
                    If Len(S14) > 10 Then S14 = ""
                End If


                'Write to the Customers table in Sqlite.  Primary key
                'is [CustomerCode]. If already exists, then just replace it
                mystring = "INSERT OR REPLACE INTO [Customers] ([CustomerCode], [LastName], [FirstName], [Company], [Address], [City], [State],"
                mystring = mystring & " [PostalCode], [Phone], [Email], [DateLastTrans],  [MonthToDateSales], [YearToDateSales], [LifeSales], [YearReturns], [LifeReturns], [AppreciationVisits], [AppreciationSales], [TaxXID], [Notes],"
                mystring = mystring & "[TaxCode],[AutoTaxCode],[PriceCode],[HeadingCode])"
                mystring = mystring & "VALUES(@s1, @s2, @s3, @s4, @s5, @s6, @s7, @s8, @s9,@s10, @s11, @d1, @d2, @d3, @d4, @d4, @i1, @d6, @s13, @s14,"
                mystring = mystring & "@i4, @i5, @s16, @s15)"
                command2 = New SQLite.SQLiteCommand(mystring, dbConn)
                ' Parameter names here follow VALUES slots, not variable numbers. @s13 carries the
                ' tax number (S16) and @s14 the notes (S15). @s16 carries the price code (S1) into
                ' PriceCode, and @s15 carries the heading code (S2) into HeadingCode.
                command2.Parameters.AddWithValue("@s1", part)
                command2.Parameters.AddWithValue("@s2", S5)
                command2.Parameters.AddWithValue("@s3", S6)
                command2.Parameters.AddWithValue("@s4", S7)
                command2.Parameters.AddWithValue("@s5", S8)
                command2.Parameters.AddWithValue("@s6", S9)
                command2.Parameters.AddWithValue("@s7", S10)
                command2.Parameters.AddWithValue("@s8", S11)
                command2.Parameters.AddWithValue("@s9", S12)
                command2.Parameters.AddWithValue("@s10", S13)
                command2.Parameters.AddWithValue("@s11", S14)
                command2.Parameters.AddWithValue("@d1", D1)
                command2.Parameters.AddWithValue("@d2", D2)
                command2.Parameters.AddWithValue("@d3", D3)
                command2.Parameters.AddWithValue("@d4", D4)
                command2.Parameters.AddWithValue("@d5", D5)
                command2.Parameters.AddWithValue("@i1", I1)
                command2.Parameters.AddWithValue("@d6", D6)
                command2.Parameters.AddWithValue("@s13", S16)
                command2.Parameters.AddWithValue("@s14", S15)
                command2.Parameters.AddWithValue("@i4", I2)
                command2.Parameters.AddWithValue("@i5", I3)
                command2.Parameters.AddWithValue("@s16", S1)
                command2.Parameters.AddWithValue("@s15", S2)
                command2.ExecuteNonQuery()
                command2.Dispose()
                count = count + 1
                Label4.Text = count.ToString
                Application.DoEvents()

            End While

        Catch ex As Exception
            ' This message names the customer code of the row that failed. Later customers are not
            ' copied.
            MessageBox.Show(ex.Message & "  Customer Code: " & part, "Error")
        Finally
            'Be sure to close the connections to the databases
            If myReader IsNot Nothing Then myReader.Close()
            myAccessConn.Close()
            dbConn.Close()

        End Try

    End Sub
    Private Sub convertEmploy()
        'Convert Access MDB Employee table to the SQLite Employee table.
        'There is no fancy data to convert. All character data with a few numerical.

        Dim mycommand As OleDb.OleDbCommand
        Dim myAccessConn As OleDb.OleDbConnection
        Dim D1, D2, D3, D4, D5, D6, D7, D8, D9, D10, D11, D12, D13, D14 As Decimal
        Dim mystring2 As String
        Dim mystring3 As String
        Dim mystring As String
        Dim dbConn As SQLite.SQLiteConnection
        Dim connStringSQLite As String
        Dim command2 As SQLite.SQLiteCommand
        Dim S1, S2, S3, S4, S5, S6, S7, S8, S9, S10, S11, S12, S13, S14, S15 As String
        Dim B1 As Byte

        Dim strSQL As String = "SELECT * FROM Employee"

        ' 'define Access command connections

        myAccessConn = New OleDb.OleDbConnection()
        mystring2 = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        mystring3 = "Data Source=" & pubpathtoMDB & "POS.mdb;JET OLEDB:Database Password=YOUR_DB_PASSWORD;Persist Security Info=False"
        myAccessConn.ConnectionString = mystring2 & mystring3
        mycommand = New OleDb.OleDbCommand(strSQL, myAccessConn)


        'define sqlite command connections and open database
        connStringSQLite = "Data Source=" & pubpathtoLite & pubTrainMode & "Inventory.db3"
        dbConn = New SQLite.SQLiteConnection(connStringSQLite)
        count = 0


        'Get Employee info

        Dim myReader As OleDb.OleDbDataReader = Nothing

        Try
            'Open the databases
            myAccessConn.Open()
            dbConn.Open()
            myReader = mycommand.ExecuteReader

            While myReader.Read

                'Get data from the MDB employee table
                S1 = NulltoEmpty(myReader("Employee ID"))
                S2 = NulltoEmpty(myReader("Last Name"))
                S3 = NulltoEmpty(myReader("First Name"))
                S4 = NulltoEmpty(myReader("Receipt Name"))
                ' The Integer result is narrowed to Byte, so a Level outside 0 to 255 raises an
                ' overflow. That ends the employee loop through the Catch.
                B1 = NulltoInteger(myReader("Level"))
                S5 = NulltoEmpty(myReader("Password"))
                ' Commission totals and percentages start at zero, and only identity, level and
                ' password are carried over.
                D5 = 0
                D6 = 0
                D7 = 0
                D8 = 0
                D9 = 0
                D10 = 0
                D11 = 0
                D12 = 0
                D13 = 0
                D14 = 0

                'Write to the Employee table in the Sqlite Inventory.db3 file. 
                'CashierID is a text string.  If the record detected already
                'exists, then we replace it.
                mystring = "INSERT OR REPLACE INTO [Employee] ([CashierID], [LastName], [FirstName], [ReceiptName], [PasswordLevel], [Password],"
                mystring = mystring & "[PayPeriodCommissionProducts], [DayCommissionProducts], [MonthCommissionProducts], [YearCommissionProducts], [PayPeriodCommissionServices],[DayCommissionServices],"
                mystring = mystring & " [MonthCommissionServices], [YearCommissionServices], [ProductCommissionPercent], [ServicesCommissionPercent])"
                mystring = mystring & " VALUES(@s1, @s2, @s3, @s4, @b1, @s5,"
                mystring = mystring & "@d5, @d6, @d7, @d8, @d9, @d10, @d11, @d12, @d13, @d14)"
                command2 = New SQLite.SQLiteCommand(mystring, dbConn)

                'Write to the Sqlite Employee table
                command2.Parameters.AddWithValue("@s1", S1)
                command2.Parameters.AddWithValue("@s2", S2)
                command2.Parameters.AddWithValue("@s3", S3)
                command2.Parameters.AddWithValue("@s4", S4)
                command2.Parameters.AddWithValue("@b1", B1)
                command2.Parameters.AddWithValue("@s5", S5)
                command2.Parameters.AddWithValue("@d1", D1)
                command2.Parameters.AddWithValue("@d2", D2)
                command2.Parameters.AddWithValue("@d3", D3)
                command2.Parameters.AddWithValue("@d4", D4)
                command2.Parameters.AddWithValue("@d5", D5)
                command2.Parameters.AddWithValue("@d6", D6)
                command2.Parameters.AddWithValue("@d7", D7)
                command2.Parameters.AddWithValue("@d8", D8)
                command2.Parameters.AddWithValue("@d9", D9)
                command2.Parameters.AddWithValue("@d10", D10)
                command2.Parameters.AddWithValue("@d11", D11)
                command2.Parameters.AddWithValue("@d12", D12)
                command2.Parameters.AddWithValue("@d13", D13)
                command2.Parameters.AddWithValue("@d14", D14)
                command2.ExecuteNonQuery()
                command2.Dispose()
                count = count + 1
                Label4.Text = count.ToString

                Application.DoEvents()

            End While

        Catch ex As Exception
            ' Unlike the other two conversions, this message does not name the employee that
            ' failed.
            MessageBox.Show(ex.Message, "Error")
        Finally
            'Close the database connections
            If myReader IsNot Nothing Then myReader.Close()
            myAccessConn.Close()
            dbConn.Close()

        End Try


    End Sub
    ''' <summary>
    ''' Every conversion builds its file names by appending to these paths, so they must end in a
    ''' backslash. "C:\Data" becomes "C:\Data\", and then "C:\Data\Products.mdb". An empty box
    ''' becomes "\", which is the root of the current drive.
    ''' </summary>
    Private Sub setPaths()

        'Set public path names with trailing backslash
        pubpathtoMDB = TextBox1.Text
        pubpathtoMDB = Trim(pubpathtoMDB)
        If Strings.Right(pubpathtoMDB, 1) <> "\" Then
            pubpathtoMDB = pubpathtoMDB & "\"
        End If
        pubpathtoLite = TextBox2.Text
        pubpathtoLite = Trim(pubpathtoLite)
        If Strings.Right(pubpathtoLite, 1) <> "\" Then
            pubpathtoLite = pubpathtoLite & "\"
        End If

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub



End Class
