Partial Public Class ZMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes every Customers row to export.csv under POSPath, header line first. Opening in Output
    ''' mode replaces any earlier export. WriteLine puts commas between fields and quotes around
    ''' strings.
    ''' </summary>
    Private Sub ExportCustomers()

        customerExportFailed = False
        ' Common
        Dim HoldPhone, cLastName, cAddress, cFirstName, cEmail, cCity As String
        Dim cCompany, cCustomerCode, HoldPState, ZipCode As String
        Dim InitConnectStringWithFolder As String
        Dim sqlStr As String
        Dim MyCommand As SQLite.SQLiteCommand
        Dim MyConnection As SQLite.SQLiteConnection
        Dim AppNum As Integer
        Dim MyReader As SQLite.SQLiteDataReader

        ' get the customers data
        sqlStr = "SELECT * FROM Customers"
        ' pubTrainMode is the file name prefix. With "T" the file is TInventory.db3, with "" it is
        ' Inventory.db3. busy_timeout=1000 waits up to one second on a locked database.
        InitConnectStringWithFolder = pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000"
        MyConnection = New SQLite.SQLiteConnection(InitConnectStringWithFolder)
        MyCommand = New SQLite.SQLiteCommand(sqlStr, MyConnection)
        ' Open and ExecuteReader run inside the Try, so a failure here goes to the message box,
        ' and the export file is not yet opened.
        Try   ' if error goes to Catch
        MyConnection.Open()
        MyReader = MyCommand.ExecuteReader


        ' Output file
        AppNum = FreeFile()
        FileOpen(AppNum, POSPath & "export.csv", OpenMode.Output)
        WriteLine(AppNum, "CustomerCode", "LastName", "FirstName", "Company", "Address", "City", "State", "PostalCode", "Phone", "Email")

        Cursor.Current = Cursors.WaitCursor

            ' Output file
            While MyReader.Read()

                ' Each column name must exist in Customers, or Item throws. The Catch then shows
                ' the message, and the file keeps the rows written so far.
                cCustomerCode = NulltoEmpty(MyReader.Item("CustomerCode"))
                cLastName = NulltoEmpty(MyReader.Item("LastName"))
                cFirstName = NulltoEmpty(MyReader.Item("FirstName"))
                cCompany = NulltoEmpty(MyReader.Item("Company"))
                cAddress = NulltoEmpty(MyReader.Item("Address"))
                cCity = NulltoEmpty(MyReader.Item("City"))
                HoldPState = NulltoEmpty(MyReader.Item("State"))
                ZipCode = NulltoEmpty(MyReader.Item("PostalCode"))
                HoldPhone = NulltoEmpty(MyReader.Item("Phone"))
                cEmail = NulltoEmpty(MyReader.Item("Email"))

                WriteLine(AppNum, cCustomerCode, cLastName, cFirstName, cCompany, cAddress, cCity, HoldPState, ZipCode, HoldPhone, cEmail)

            End While

        Catch ex As Exception
            customerExportFailed = True
            MessageBox.Show(ex.Message, "BriraRo Plus")
        Finally
            ' Finally runs on success and on error. It closes the reader before its connection,
            ' then the file, and restores the cursor.
            If MyReader IsNot Nothing Then MyReader.Close()
            MyConnection.Close()
            If AppNum <> 0 Then FileClose(AppNum)
            Cursor.Current = Cursors.Default
        End Try

    End Sub
 
    Private Sub ReceiptSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceiptSToolStripMenuItem.Click
        ' A pwtest result of 1 ends the handler before any screen opens. Every guarded handler
        ' here follows this pattern.
        If pwtest(90) = 1 Then Exit Sub

        zReceiptSetup.ShowDialog()
        ' Disposing after ShowDialog means the next use of the default form instance builds a
        ' fresh one, so no stale field values carry over.
        zReceiptSetup.Dispose()
        ' ReceiptWords runs after the dialog closes, so it sees the new receipt settings, and only
        ' when sys(111) is 0.
        If sys(111) = 0 Then ReceiptWords()

    End Sub

    Private Sub SalesTaxSetupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesTaxSetupToolStripMenuItem.Click
        If pwtest(83) = 1 Then Exit Sub
        ' Can't change this once transaction is started
        If LinesInTrans > 0 Then
            MsgCommon(3)
            Exit Sub
        End If
        SalesTax.ShowDialog()
        SalesTax.Dispose()
    End Sub

    Private Sub ExternalCustomerDisplayToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExternalCustomerDisplayToolStripMenuItem.Click
        If pwtest(90) = 1 Then Exit Sub

        zPoleDisplay.ShowDialog()
        zPoleDisplay.Dispose()

    End Sub

    Private Sub ChargeCardSetupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChargeCardSetupToolStripMenuItem.Click
        If pwtest(96) = 1 Then Exit Sub

        zCCardChoice.ShowDialog()
        zCCardChoice.Dispose()

    End Sub



    Private Sub SetupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetupToolStripMenuItem.Click

    End Sub

    Private Sub ReportsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportsToolStripMenuItem.Click
        If pwtest(91) = 1 Then Exit Sub


    End Sub

    Private Sub PastClosingReportsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PastClosingReportsToolStripMenuItem.Click
        Dim fn As String
        Dim FullPath As String

        If pwtest(91) = 1 Then Exit Sub

        fn = POSPath & "dmsr.txt"
        ' use quick print program
        If sys(136) = 3 Then
            System.Diagnostics.Process.Start("wordpad", fn)
        ElseIf sys(136) = 1 Then
            System.Diagnostics.Process.Start("notepad", fn)
        ElseIf sys(136) = 2 Then
            System.Diagnostics.Process.Start(fn)
        Else
            FullPath = LocalPath & "\regitpad.exe"
            ' The argument is built as slash, path, space, slash, quote, space, font, quote. With
            ' fn = C:\POS\dmsr.txt and pubFont = Arial it is /C:\POS\dmsr.txt /" Arial".
            System.Diagnostics.Process.Start(FullPath, "/" & fn.Replace("\"c, IO.Path.DirectorySeparatorChar) & " /"" " & pubFont & """")
        End If


    End Sub

    Private Sub SystemSetupToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SystemSetupToolStripMenuItem.Click
        If pwtest(90) = 1 Then Exit Sub

        zSystemSetup.ShowDialog()
        zSystemSetup.Dispose()
    End Sub

    Private Sub ZMain_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        ' Keeps the main window above other windows whenever it is activated.
        Me.BringToFront()
    End Sub

    Private Sub ZMain_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'necesary to force default values that have been changed by the first time the program runs
        GetSetDefaultEntryContants()
    End Sub


    Private Sub ZMain_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        Me.BringToFront()
    End Sub


    Private Sub ZMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    End Sub

    Private Sub ZMain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        Dim kpa As Integer

        ' Convert character pressed into ASCI numeric
        kpa = AscW(e.KeyChar)

        ' 27 is the Esc character, so Esc closes the main window.
        If kpa = 27 Then  'esc key
            ' Disable the KeyPress event by
            ' setting the Handled property to true.
            e.Handled = True
            Me.Close()
        End If

    End Sub

    Private Sub ZMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' can write to DB
        pubOKtoWritetoDB = 1

        'setting the controls to the values given by Sandbox or Development
        If sys(80) = 1 Or pubTrainMode = "T" Then
            Text = MainCR.Text
        End If

        'before each installation or new version requires of agreement to the Terms, Conditions and the EULA from the customer or the end users
        'first time agreement for the main copy of the software 
        'agreement for each unit running the software comes after the serial code is entered and no dealer code was given
        If sys(78) = 0 And pubTrainMode = "" Then
            'main form behind agreement
            PassBackFromFormByte = 1
            Agree.ShowDialog()
            Agree.Dispose()
            'if the Terms and EULA are not agreed with then close the program
            If sys(78) = 0 Then
                ' Close does not leave Load, so the menu settings below still run.
                Me.Close()
            End If
        End If

        'SHOW INCLUSIVE TAX CALCULATOR
        If sys(85) = 2 Then InclusiveTaxCalculatorToolStripMenuItem.Visible = True

        'Hides DATABASE PASSWORD TOOL
        DatabasePasswordToolStripMenuItem.Visible = False

    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click


    End Sub

    Private Sub ProductsTableToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProductsTableToolStripMenuItem.Click
        If pwtest(76) = 1 Then Exit Sub
        ' 1 = Products, 2 = Customers, 3 = Employees, 
        ' 4 = transaction,5 = Product History, 6 = Sales History, 7 = Tax Exempt Info
        PassBackFromFormByte = 1
        zMainDBForm.ShowDialog()
        zMainDBForm.Dispose()


    End Sub


    Private Sub CustomersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CustomersToolStripMenuItem.Click
        If pwtest(77) = 1 Then Exit Sub
        ' 1 = Products, 2 = Customers, 3 = Employees, 
        ' 4 = transaction,5 = Product History, 6 = Sales History, 7 = Tax Exempt Info
        PassBackFromFormByte = 2
        zMainDBForm.ShowDialog()
        zMainDBForm.Dispose()


    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        If pwtest(78) = 1 Then Exit Sub
        ' 1 = Products, 2 = Customers, 3 = Employees, 
        ' 4 = transaction,5 = Product History, 6 = Sales History, 7 = Tax Exempt Info
        PassBackFromFormByte = 3
        zMainDBForm.ShowDialog()
        zMainDBForm.Dispose()


    End Sub

    Private Sub TransactionLogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TransactionLogToolStripMenuItem.Click
        If pwtest(97) = 1 Then Exit Sub
        ' 1 = Products, 2 = Customers, 3 = Employees, 
        ' 4 = transaction,5 = Product History, 6 = Sales History, 7 = Tax Exempt Info
        PassBackFromFormByte = 4
        zMainDBForm.ShowDialog()
        zMainDBForm.Dispose()


    End Sub

    Private Sub ProductHistoryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProductHistoryToolStripMenuItem.Click
        If pwtest(80) = 1 Then Exit Sub
        ' 1 = Products, 2 = Customers, 3 = Employees, 
        ' 4 = transaction,5 = Product History, 6 = Sales History, 7 = Tax Exempt Info
        PassBackFromFormByte = 5
        zMainDBForm.ShowDialog()
        zMainDBForm.Dispose()


    End Sub

    Private Sub SalesTotalsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalesTotalsToolStripMenuItem.Click
        If pwtest(79) = 1 Then Exit Sub
        ' 1 = Products, 2 = Customers, 3 = Employees, 
        ' 4 = transaction,5 = Product History, 6 = Sales History, 7 = Tax Exempt Info
        PassBackFromFormByte = 6
        zMainDBForm.ShowDialog()
        zMainDBForm.Dispose()

    End Sub

    Private Sub TaxExemptToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TaxExemptToolStripMenuItem.Click
        If pwtest(81) = 1 Then Exit Sub
        ' 1 = Products, 2 = Customers, 3 = Employees, 
        ' 4 = transaction,5 = Product History, 6 = Sales History, 7 = Tax Exempt Info
        PassBackFromFormByte = 7
        zMainDBForm.ShowDialog()
        zMainDBForm.Dispose()

    End Sub

    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem8.Click
        If pwtest(85) = 1 Then Exit Sub

        ' Clears the transaction log.
        ClearPastALL(2)
    End Sub


    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        If pwtest(84) = 1 Then Exit Sub
        ' Clears past receipts; ClearPastALL then also clears codes 5 and 6.
        ClearPastALL(0)
    End Sub

    ''' <summary>
    ''' WhatClear2 picks the table to clear: 0 past receipts, 1 product history, 2 transaction log,
    ''' 3 tax exempt, 4 charge card info. Any other value leaves WhatFile empty, but the prompt
    ''' still shows and the code is still passed on.
    ''' </summary>
    Private Sub ClearPastALL(ByVal WhatClear2 As Byte)
        Dim MustContinue As Byte
        Dim holdDate1, WhatFile As String
        ' Make sure no transaction ongoing
        MustContinue = 0
        WhatFile = ""

        ' The sys(96) and sys(98) checks below read whatever this call loads, so it must run
        ' first.
        Call GetAllSYSVariables(2)

        ' If either flag is 1, the clear stops with common message 8 before any date is asked for.
        If (sys(96) = 1) Or (sys(98) = 1) Then
            MsgCommon(8)
            Exit Sub
        End If

        ' This is going to get the date 
        Select Case WhatClear2

            Case 0   ' Past Closing Receipts
                WhatFile = "Past Receipts"

            Case 1
                WhatFile = "Product History"

            Case 2
                WhatFile = "Transaction Log"

            Case 3
                WhatFile = "Tax Exempt"

            Case 4
                WhatFile = "Charge Card Info"

        End Select

        holdDate1 = InputBox("CLEAR " & UCase(WhatFile) & vbLf & vbLf & vbLf & vbLf & "Clear all entries dated on or before yyyy-mm-dd:", "Clear " & WhatFile, "")
        ' Cancel or an empty reply leaves here with nothing deleted.
        If holdDate1 = "" Then Exit Sub
        ' Trim runs after the empty check, so a reply of only spaces gets past it and then fails
        ' the length test.
        holdDate1 = Trim(holdDate1)  'remove leading and trailing spaces
        ' Only the shape is tested: ten characters with dashes at positions 5 and 8. So 2014-01-31
        ' passes and 2014-1-31 fails on length.
        If Len(holdDate1) <> 10 Then MustContinue = 1
        ' check the format of the added date
        If Mid(holdDate1, 5, 1) <> "-" Then MustContinue = 1
        If Mid(holdDate1, 8, 1) <> "-" Then MustContinue = 1
        If MustContinue = 1 Then
            MessageBox.Show("Please enter date as  yyyy-mm-dd  (Jan. 31, 2014 = 2014-01-31).", "Format Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Cancel here is the last way out; after OK the delete queries run.
        If MessageBox.Show("Records dated on or before " & (Format(holdDate1, "medium date")) & " will be deleted.", "BriraRo Plus", _
 MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.Cancel Then Exit Sub

        ' The same date text goes to every query. The linked clears for codes 5 and 6 run only
        ' after the main clear.
        Call PutClearPastQuery(WhatClear2, holdDate1)
        ' when clearing past receipts, past receipts items and past charges will also be cleared as they are linked
        If WhatClear2 = 0 Then
            Call PutClearPastQuery(5, holdDate1)
            Call PutClearPastQuery(6, holdDate1)
        End If
        MessageBox.Show("Completed.", "BriraRo Plus", MessageBoxButtons.OK)


    End Sub

    Private Sub ToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem7.Click
        If pwtest(86) = 1 Then Exit Sub

        ' Clears product history.
        ClearPastALL(1)

    End Sub

    Private Sub ToolStripMenuItem10_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem10.Click
        If pwtest(81) = 1 Then Exit Sub

        ' Clears tax exempt records.
        ClearPastALL(3)

    End Sub

    Private Sub ToolStripMenuItem9_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem9.Click

        If pwtest(92) = 1 Then Exit Sub

        zQuickProduct.ShowDialog()
        zQuickProduct.Dispose()

    End Sub

    Private Sub NewToolStripButton_Click(sender As Object, e As EventArgs) Handles NewToolStripButton.Click
        If pwtest(92) = 1 Then Exit Sub

        zQuickProduct.ShowDialog()
        zQuickProduct.Dispose()

    End Sub

    Private Sub OpenToolStripButton_Click(sender As Object, e As EventArgs) Handles OpenToolStripButton.Click
        'temporarily display the context menu at a fix location
        ContextMenuStrip1.Show(100, 100)
    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub

    Private Sub ProductsInventoryToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ProductsInventoryToolStripMenuItem.Click
        If pwtest(76) = 1 Then Exit Sub
        ' 1 = Products, 2 = Customers, 3 = Employees, 
        ' 4 = transaction,5 = Product History, 6 = Sales History, 7 = Tax Exempt Info
        PassBackFromFormByte = 1
        zMainDBForm.ShowDialog()
        zMainDBForm.Dispose()
    End Sub

    Private Sub CustomersToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles CustomersToolStripMenuItem1.Click
        If pwtest(77) = 1 Then Exit Sub
        ' 1 = Products, 2 = Customers, 3 = Employees, 
        ' 4 = transaction,5 = Product History, 6 = Sales History, 7 = Tax Exempt Info
        PassBackFromFormByte = 2
        zMainDBForm.ShowDialog()
        zMainDBForm.Dispose()
    End Sub

    Private Sub EmployeesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EmployeesToolStripMenuItem.Click
        If pwtest(78) = 1 Then Exit Sub
        ' 1 = Products, 2 = Customers, 3 = Employees, 
        ' 4 = transaction,5 = Product History, 6 = Sales History, 7 = Tax Exempt Info
        PassBackFromFormByte = 3
        zMainDBForm.ShowDialog()
        zMainDBForm.Dispose()
    End Sub

    Private Sub TransactionLogToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles TransactionLogToolStripMenuItem1.Click
        If pwtest(97) = 1 Then Exit Sub
        ' 1 = Products, 2 = Customers, 3 = Employees, 
        ' 4 = transaction,5 = Product History, 6 = Sales History, 7 = Tax Exempt Info
        PassBackFromFormByte = 4
        zMainDBForm.ShowDialog()
        zMainDBForm.Dispose()
    End Sub

    Private Sub ProductHistoryToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ProductHistoryToolStripMenuItem1.Click
        If pwtest(80) = 1 Then Exit Sub
        ' 1 = Products, 2 = Customers, 3 = Employees, 
        ' 4 = transaction,5 = Product History, 6 = Sales History, 7 = Tax Exempt Info
        PassBackFromFormByte = 5
        zMainDBForm.ShowDialog()
        zMainDBForm.Dispose()

    End Sub

    Private Sub SalesTotalsToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles SalesTotalsToolStripMenuItem1.Click
        If pwtest(79) = 1 Then Exit Sub
        ' 1 = Products, 2 = Customers, 3 = Employees, 
        ' 4 = transaction,5 = Product History, 6 = Sales History, 7 = Tax Exempt Info
        PassBackFromFormByte = 6
        zMainDBForm.ShowDialog()
        zMainDBForm.Dispose()

    End Sub

    Private Sub TaxExemptToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles TaxExemptToolStripMenuItem1.Click
        If pwtest(81) = 1 Then Exit Sub
        ' 1 = Products, 2 = Customers, 3 = Employees, 
        ' 4 = transaction,5 = Product History, 6 = Sales History, 7 = Tax Exempt Info
        PassBackFromFormByte = 7
        zMainDBForm.ShowDialog()
        zMainDBForm.Dispose()
    End Sub
End Class
