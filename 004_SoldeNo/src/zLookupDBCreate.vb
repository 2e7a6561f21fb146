' Rebuilds a lookup SQLite file, lookup.db3, from the products in an inventory SQLite file.
' Button1 deletes any old lookup file, createRemote makes a fresh Items table, and
' convertInventory copies each selected product into it as text. While copying, convertInventory
' applies the form's check boxes: in-stock only, promotional price, and masked quantity and cost.
' It then adds a version row. The order is fixed: createRemote's plain CREATE TABLE fails if the
' old file survives, and convertInventory's inserts fail if the table is missing.
Imports System.Data.SQLite
Imports System.IO

Public Class zLookupDBCreate
    ''' <summary>
    ''' Timestamp of the last successful build, set after all items are copied and shown in the done
    ''' label and message box title.
    ''' </summary>
    Dim clssversiondate As String
    ''' <summary>
    ''' Rows copied since the last progress step; reset to zero at the start of each run and after
    ''' every step.
    ''' </summary>
    Dim count As Integer

    Private Sub convertInventory()
        'open regular inventory database

        Dim pubConnectionInvSortedInventory, pubConnectionInv As String
        ' pubTrainMode is put in front of the file name, so its value decides which inventory file
        ' is read.
        pubConnectionInvSortedInventory = pubConnectionWithFolder + pubTrainMode + "Inventory.db3;busy_timeout=1000"

        '----query data from inventory database---
        Dim pubSelectQuery As String = "SELECT count(*) FROM Products WHERE TypeCode < 2"

        'opens connection to inventory.db3
        Dim LookupConnection = New SQLiteConnection(pubConnectionInvSortedInventory)
        Dim LookupCommand = New SQLiteCommand(pubSelectQuery, LookupConnection)

        'get readers ready
        Dim pubConnectionLookup as String = "Data Source=" + LocalPath + "\TrnsFiles\lookup.db3;busy_timeout=1000"

        'create/connect to lookup.db3 SQLite database file
        Dim reglookupConnection = New SQLiteConnection(pubConnectionLookup)

        'connect to lookup.db3
        Dim regLookupCommand As New SQLiteCommand
        Dim lookupReader As SQLiteDataReader
        ' INSERT OR REPLACE keys on arg1, the primary key, so a product code seen twice keeps only
        ' the later row. Columns map as arg1 code, arg2/arg4 descriptions, arg3 price, arg5
        ' quantity, arg6 department number, arg7 department name, arg8 SKU, arg9 cost, arg10
        ' vendor, arg11 location.
        Dim pubInsertQuery As String = "INSERT OR REPLACE INTO Items (arg1, arg2, arg3, arg4, arg5, arg6, arg7, arg8, arg9, arg10, arg11) VALUES(@s1, @s2, @s3, @s4, @s5, @s6, @s7, @s8, @s9, @s10, @s11)"
        Dim stat1, stat3, stat4, stat4a, stat5, stat6, stat7 As String
        Dim stat8, stat9, stat10, stat11 As String
        Dim stat8c, stat9c As String
        Dim stat2, CurrentCost, PromoPrice As Decimal
        Dim InventoryQTY As Decimal
        Dim PromoOnOff As Byte
        Dim DivideNum As Integer
        Dim DeptNumtmp As Integer
        Dim StandardPrice1, stat4b, statSKU, InventoryQTY1, DeptNum, CurrentCost1 As String
        Dim tmpSelectCommandText As String

       ' The copy runs on the UI thread, so DoEvents calls are what let these labels and the bar
       ' repaint before and during the loop.
       Label3.Visible = True
       Label4.Visible = True
       Label5.Visible = True
       Label7.Visible = True
       ProgressBar1.Visible = True
       ProgressBar1.Value = ProgressBar1.Minimum
       ProgressBar1.PerformStep()
       Application.DoEvents()
       Cursor.Current = Cursors.WaitCursor

        ' The count query carries the same filter as the data query, so the record total and the
        ' progress pacing match the rows actually read.
        If CheckBox2.Checked = True Then
            pubSelectQuery = "SELECT ProductCode, DescriptionOne, DescriptionTwo, DepartmentNumber, DepartmentName, SKU, CurrentCost, InventoryQuantity, StandardPrice,  PromotionalPrice, PromotionalOnOff, VendorCode, Location FROM Products WHERE TypeCode < 2 AND InventoryQuantity > 0"
            tmpSelectCommandText = "SELECT count(*) FROM Products WHERE TypeCode < 2 AND InventoryQuantity > 0"
        Else
            pubSelectQuery = "SELECT ProductCode, DescriptionOne, DescriptionTwo, DepartmentNumber, DepartmentName, SKU, CurrentCost, InventoryQuantity, StandardPrice,  PromotionalPrice, PromotionalOnOff, VendorCode, Location FROM Products WHERE TypeCode < 2"
            tmpSelectCommandText = "SELECT count(*) FROM Products WHERE TypeCode < 2"
        End If

        'initialize progress bar
        count = 0

        Try
        LookupConnection.Open()
        LookupCommand = New SQLiteCommand(tmpSelectCommandText, LookupConnection)
        DivideNum = Convert.ToInt32(LookupCommand.ExecuteScalar())
        'display size of records when checking box is checked
        Dim tmpint1 As Integer = DivideNum
        Label7.Text = "Size: " & tmpint1 & " Records"
        ' The division that follows turns the total into rows per progress step, giving about 50
        ' steps. Integer / yields a Double that is rounded back: 1234 rows gives 24.68, stored as
        ' 25. Because the test is count > DivideNum, a step fires every 26 rows. Under 50 rows
        ' DivideNum becomes 0 and every row steps.
        Application.DoEvents()
        'count is used to update progress bar. Do the division only once.
        DivideNum = (DivideNum / 50)
        '======================================================
        '=== read data from products table in inventory.db3 ===
        LookupCommand = New SQLiteCommand(pubSelectQuery, LookupConnection)

        '------connect to lookup.db3 and begin writing
        reglookupConnection.Open()
        ' The reader stays open on the inventory connection while each insert runs on the separate
        ' lookup connection. No transaction is begun, so every insert commits on its own.
        lookupReader = LookupCommand.ExecuteReader()

        '=== OPEN TABLE to READ= ====
            While lookupReader.Read()
                stat1 = NulltoEmpty(lookupReader("ProductCode"))
                stat4 = NulltoEmpty(lookupReader("DescriptionOne"))
                stat4a = NulltoEmpty(lookupReader("DescriptionTwo"))
                stat5 = NulltoEmpty(lookupReader("DepartmentName"))
                statSKU = NulltoEmpty(lookupReader("SKU"))
                stat6 = NulltoEmpty(lookupReader("VendorCode"))
                stat7 = NulltoEmpty(lookupReader("Location"))
                stat2 = NullToDecimal(lookupReader("StandardPrice"))
                PromoPrice = NullToDecimal(lookupReader("PromotionalPrice"))
                CurrentCost = NullToDecimal(lookupReader("CurrentCost"))
                InventoryQTY = NullToDecimal(lookupReader("InventoryQuantity"))
                PromoOnOff = NullTobyte(lookupReader("PromotionalOnOff"))
                DeptNumtmp = NulltoInteger(lookupReader("DepartmentNumber"))
                
                '--------replace StandardPrice with PromoPrice if on the check box------
                If CheckBox1.Checked = True AndAlso (PromoOnOff <> 0 And PromoPrice > 0) Then
                    stat2 = PromoPrice
                End If

                InventoryQTY1 = InventoryQTY.ToString()
                DeptNum = DeptNumtmp.ToString()
                ' pubDollarSign is used as the format string, so the stored price and cost are
                ' display text rather than numbers.
                StandardPrice1 = Format(stat2, pubDollarSign)
                CurrentCost1 = Format(CurrentCost, pubDollarSign)

                'check the box and hide Quantities, costs, and Items
                If CheckBox3.Checked Then
                    InventoryQTY1 = "*****"
                End If
                If CheckBox4.Checked Then
                    CurrentCost1 = "*****"
                End If
                
                ' SQLite does not enforce varchar lengths, so these checks are what keep text
                ' within the 12-character columns. An over-long value is replaced outright, not
                ' trimmed.
                If Len(StandardPrice1) > 12 Then
                    StandardPrice1 = "0.0"
                End If
                If Len(InventoryQTY1) > 12 Then
                    InventoryQTY1 = "0.0"
                End If
                If Len(CurrentCost1) > 12 Then
                    CurrentCost1 = "0.0"
                End If
                ' Only one- or two-character department numbers survive: 123 becomes "0", while 7
                ' stays "7".
                If Len(DeptNum) > 2 Then
                    DeptNum = "0"
                End If

                '------read the data from inventory.db3 and write it to items(=inventory3) in lookup.db3-----
                pubInsertQuery = "INSERT OR REPLACE INTO Items (arg1, arg2, arg3, arg4, arg5, arg6, arg7, arg8, arg9, arg10, arg11) VALUES(@s1, @s2, @s3, @s4, @s5, @s6, @s7, @s8, @s9, @s10, @s11)"
                ' A fresh command is built and disposed for each row, so parameters never carry
                ' over between products.
                regLookupCommand = New SQLiteCommand(pubInsertQuery, reglookupConnection)
                regLookupCommand.Parameters.AddWithValue("@s1", stat1)
                regLookupCommand.Parameters.AddWithValue("@s2", stat4)
                regLookupCommand.Parameters.AddWithValue("@s3", StandardPrice1)
                regLookupCommand.Parameters.AddWithValue("@s4", stat4a)
                regLookupCommand.Parameters.AddWithValue("@s5", InventoryQTY1)
                regLookupCommand.Parameters.AddWithValue("@s6", DeptNum)
                regLookupCommand.Parameters.AddWithValue("@s7", stat5)
                regLookupCommand.Parameters.AddWithValue("@s8", statSKU)
                regLookupCommand.Parameters.AddWithValue("@s9", CurrentCost1)
                regLookupCommand.Parameters.AddWithValue("@s10", stat6)
                regLookupCommand.Parameters.AddWithValue("@s11", stat7)
                regLookupCommand.ExecuteNonQuery()
                regLookupCommand.Dispose()

                'progessbar
                count = count + 1
                If count > DivideNum Then
                    count = 0
                    ProgressBar1.PerformStep()
                End If
            End While
            'close connections
            lookupReader.Close()
            LookupConnection.Close()

            clssversiondate = Format(Now, "dd-MMM-yy HH:mm")
            'add lookup databaseinfo to Items table
            stat1 = "Ralvatra"
            ' The version row is keyed "Ralvatra" and goes in after all items. A product whose code
            ' is "Ralvatra" is replaced by it. arg3 carries the version stamp in place of a price.
            stat4 = "Ralvatra Version:"
            StandardPrice1 = clssversiondate
            stat4a = ""
            InventoryQTY1 = ""
            DeptNum = ""
            stat5 = ""
            statSKU = ""
            CurrentCost1 = ""
            stat6 = ""
            stat7 = ""

            ' The version row reuses the same insert text and parameter order as the item rows.
            regLookupCommand = New SQLiteCommand(pubInsertQuery, reglookupConnection)
            regLookupCommand.Parameters.AddWithValue("@s1", stat1)
            regLookupCommand.Parameters.AddWithValue("@s2", stat4)
            regLookupCommand.Parameters.AddWithValue("@s3", StandardPrice1)
            regLookupCommand.Parameters.AddWithValue("@s4", stat4a)
            regLookupCommand.Parameters.AddWithValue("@s5", InventoryQTY1)
            regLookupCommand.Parameters.AddWithValue("@s6", DeptNum)
            regLookupCommand.Parameters.AddWithValue("@s7", stat5)
            regLookupCommand.Parameters.AddWithValue("@s8", statSKU)
            regLookupCommand.Parameters.AddWithValue("@s9", CurrentCost1)
            regLookupCommand.Parameters.AddWithValue("@s10", stat6)
            regLookupCommand.Parameters.AddWithValue("@s11", stat7)
            regLookupCommand.ExecuteNonQuery()
            regLookupCommand.Dispose()

            reglookupConnection.Close()
            ' Setting Value to Maximum fills the bar in one call, wherever the loop left it.
            ProgressBar1.Value = ProgressBar1.Maximum
            Application.DoEvents()
            ProgressBar1.PerformStep()
            Application.DoEvents()
            Label3.Text = "Done!  Version: " + clssversiondate
            Cursor.Current = Cursors.Default
            Dim Msg1 As String = "COMPLETED" + vbCr + vbCr + " The 'lookup.db3' database is located at " + LocalPath + "\TrnsFiles\lookup.db3'"
            MessageBox.Show(Msg1, "Version: " + clssversiondate, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Catch ex As Exception
            ' Rows inserted before the failure are already committed, so an error leaves a partly
            ' filled lookup.db3. lookupReader is still Nothing if the failure came before
            ' ExecuteReader, which the check covers.
            MessageBox.Show(ex.Message, "Error")
            If lookupReader IsNot Nothing Then lookupReader.Close()
            LookupConnection.Close()
            reglookupConnection.Close()
            Cursor.Current = Cursors.Default
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Called only after the old file is deleted; opening the connection creates an empty
    ''' lookup.db3 when none exists.
    ''' </summary>
    Private Sub createRemote()
        ' This method creates new SQLite table, named Items
        Dim tmpQuery As String = ""
        Dim tmpConnection As String = ""

        ' Every column is NOT NULL with an empty-string default. arg1 is the primary key that
        ' makes INSERT OR REPLACE overwrite duplicate product codes.
        tmpQuery = "CREATE TABLE Items(arg1 varchar(18) Not Null Default '' Primary Key, " +
                        "arg2 varchar(25) Not Null Default '', " +
                        "arg3 varchar(12) Not Null Default '',arg4 varchar(25) Not Null Default '', "
        tmpQuery += "arg5 varchar(12) Not Null Default '', arg6 varchar(3) Not Null Default '', " +
                        "arg7 varchar(25) Not Null Default '',arg8 varchar(30) Not Null Default '',arg9 varchar(12) Not Null Default '', "
        tmpQuery += "arg10 varchar(30) Not Null Default '', arg11 varchar(30) Not Null Default '')"

        'create/connect to lookup.db3 SQLite database file
        tmpConnection = "Data Source=" + LocalPath + "\TrnsFiles\lookup.db3;busy_timeout=1000"
        Dim conn As New SQLiteConnection(tmpConnection)

        'connect to lookup.db3
        conn.Open()

        Dim cmd As New SQLiteCommand(tmpQuery, conn)

        ' Try execute query
        Try
            ' A failure here is passed on to the caller, which stops the export.
            cmd.ExecuteNonQuery()
        Finally

            cmd.Dispose()
            conn.Close()

        End Try

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Kill throws when the file is missing. The empty FileNotFoundException Catch lets the first
        ' run go on; any other failure to delete, or to create the table, stops the export.
        Dim strFileName As String = LocalPath + "\TrnsFiles\lookup.db3"
        Try
            'if file exists, kill it.
            Kill(strFileName)
        Catch ex As FileNotFoundException
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error")
            Exit Sub
        End Try
        Try
            ' CREATE TABLE has no IF NOT EXISTS, so this succeeds only because the file was
            ' deleted just before. A failure shows the message and skips the copy.
            createRemote()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error")
            Exit Sub
        End Try
        ' convertInventory reports its own errors, so nothing is caught here.
        convertInventory()
    End Sub

    Private Sub RemoteCreate_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub RemoteCreate_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
    End Sub

    ''' <summary>
    ''' Closing the form raises FormClosing, whose handler below does nothing extra.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Label7_Click(sender As System.Object, e As System.EventArgs) Handles Label7.Click

    End Sub

    ''' <summary>
    ''' No Handles clause is attached, so no control event reaches this method in the code shown.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs)

    End Sub
End Class
