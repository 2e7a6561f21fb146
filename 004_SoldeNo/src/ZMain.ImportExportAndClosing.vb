' Handles main-form menu commands: importing inventory and customers, editing password levels,
' producing and opening the DMSR text file, closing a month, a year or life totals, and exporting
' products or customers to CSV. Most handlers first call pwtest with a command code and return at
' once when it gives 1. The imports share the ZImport dialog and tell it apart only through
' PassBackFromFormByte, which is set before the dialog opens. The month, year and life closes
' follow one order: GetAllSYSVariables(2), the sys(96)/sys(98) check, the GetIfCleared check where
' present, a confirmation, then PutClear calls. ExportProducts reports failure through
' productExportFailed, which its menu handler reads afterwards.
Imports System.Data.SQLite
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.Net.Mail

Partial Public Class ZMain

    Private Sub ImportInventoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportInventoryToolStripMenuItem.Click

        ' A pwtest result of 1 ends the handler before PassBackFromFormByte is touched, so a
        ' refused import changes no shared state.
        Dim result As Integer = pwtest(94, 0)
        If result = 1 Then
            Return
        End If

        PassBackFromFormByte = 0


        ' ShowDialog blocks until ZImport closes, so Dispose runs only after the import dialog is
        ' finished.
        ZImport.ShowDialog()
        ZImport.Dispose()

    End Sub
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click

        ZAsciiTest.ShowDialog()
        ZAsciiTest.Dispose()

    End Sub

    Private Sub UtilitiesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UtilitiesToolStripMenuItem.Click

    End Sub

    Private Sub ImportCustomersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportCustomersToolStripMenuItem.Click

        Dim result As Integer = pwtest(94, 0)
        If result = 1 Then
            Return
        End If

        ' Value 1 marks a customer import for the shared ZImport dialog. It is set back to 0 after
        ' the dialog, so a later inventory import or other reader sees 0 again.
        PassBackFromFormByte = 1

        ZImport.ShowDialog()
        ZImport.Dispose()

        PassBackFromFormByte = 0

    End Sub

    Private Sub CashRegisterPasswordsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CashRegisterPasswordsToolStripMenuItem.Click

        ' The cash-register and office password forms share code 82.
        Dim result As Integer = pwtest(82, 0)

        If result = 1 Then
            Return
        End If

        zPassWordLevels.ShowDialog()
        zPassWordLevels.Dispose()

    End Sub


    Private Sub PasscrToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasscrToolStripMenuItem.Click

        HelpMe(0)

    End Sub

    Private Sub PassoffToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PassoffToolStripMenuItem.Click


    End Sub

    Private Sub OfficePasswordsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OfficePasswordsToolStripMenuItem.Click

        Dim result As Integer = pwtest(82, 0)

        If result = 1 Then
            Return
        End If

        zPassWordLevelsOffice.ShowDialog()
        zPassWordLevelsOffice.Dispose()
    End Sub

    Private Sub DMSRToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DMSRToolStripMenuItem.Click

        Dim result As Integer = pwtest(91, 0)

        If result = 1 Then
            Return
        End If

        Try

            Cursor.Current = Cursors.WaitCursor
            ' This runs before any editor starts, so the editor opens eDMSR.txt only after this
            ' call returns.
            CloseReg.CurrentDMSR()
            Cursor.Current = Cursors.Default
            ' sys(136) picks the viewer: 3 opens WordPad, 1 opens Notepad, 2 passes only the path
            ' so Windows uses the file's associated program, and any other value starts
            ' regitpad.exe from LocalPath.
            If sys(136) = 3 Then
                Process.Start("wordpad", POSPath & "eDMSR.txt")
            ElseIf sys(136) = 1 Then
                Process.Start("notepad", POSPath & "eDMSR.txt")
            ElseIf sys(136) = 2 Then
                Process.Start(POSPath & "eDMSR.txt")
            Else
                Dim test3 As String = LocalPath & "\regitpad.exe"
                ' The argument is built as "/" + path + " /\" " + pubFont + "\"". For example,
                ' with POSPath "C:\POS\" and pubFont "Arial" it becomes /C:\POS\eDMSR.txt /"
                ' Arial". On Windows the directory separator is a backslash, so the Replace leaves
                ' the path as it is.
                Process.Start(test3, "/" & (POSPath & "eDMSR.txt").Replace("\"c, IO.Path.DirectorySeparatorChar) & " /"" " & pubFont & """")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "BriraRo Plus")
        Finally


            ' This runs even when CurrentDMSR or Process.Start throws. Those errors are shown by
            ' the Catch above, so a missing editor reports its error.
            Cursor.Current = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' Each month handler uses gate code 88 and passes CloseMonth the English month name. The name
    ''' reaches only the first PutClearSales call.
    ''' </summary>
    Private Sub JanuaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JanuaryToolStripMenuItem.Click

        Dim result As Integer = pwtest(88, 0)

        If result = 1 Then
            Return
        End If

        CloseMonth("January")
    End Sub

    ''' <summary>
    ''' Stops with MsgCommon(8) when sys(96) or sys(98) equals 1. It stops with MsgCommon(4) when
    ''' GetIfCleared(0) is nonzero, and stops when the user cancels. Only after all three pass does
    ''' it run the clears.
    ''' </summary>
    Private Sub CloseMonth(WhatMonth As String)

        GetAllSYSVariables(2)


        ' VB's Or evaluates both sides, which is harmless here because both are plain array reads.
        ' Either flag being 1 is enough to refuse.
        If sys(96) = 1 Or sys(98) = 1 Then
            MsgCommon(8)
            Return
        End If


        If GetIfCleared(0) <> 0 Then

            MsgCommon(4)

            Return

        End If

        ' The DialogResult is kept as an Integer. For OKCancel, Esc or the close box also returns
        ' Cancel, so only an explicit OK continues.
        Dim result As Integer = MessageBox.Show("Closing Month will return month totals to zero.", _
                                                "Closing Month", MessageBoxButtons.OKCancel, _
                                                MessageBoxIcon.Information)
        If result = DialogResult.Cancel Then
            Return
        End If


        ' The close codes follow a pattern: month uses 1 for employees, products and sales and 0
        ' for customers, year uses 2, 2, 2 and 1, and life uses 3, 3 and 2. PutClearSales(3,
        ' month) runs only for a month close. No Try surrounds these calls, so an exception in one
        ' leaves the earlier calls done and skips "Month Closed."
        PutClearSales(3, WhatMonth)
        PutClearEmployee(1)
        PutClearProducts(1)
        PutClearSales(1, "")
        PutClearCustomers(0)

        MessageBox.Show("Month Closed.", "BriraRo Plus", _
                        MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub



    Private Sub FebruaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FebruaryToolStripMenuItem.Click

        Dim result As Integer = pwtest(88, 0)

        If result = 1 Then
            Return
        End If

        CloseMonth("February")
    End Sub

    Private Sub MarchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarchToolStripMenuItem.Click
        Dim result As Integer = pwtest(88, 0)

        If result = 1 Then
            Return
        End If

        CloseMonth("March")
    End Sub

    Private Sub AprilToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AprilToolStripMenuItem.Click
        Dim result As Integer = pwtest(88, 0)

        If result = 1 Then
            Return
        End If

        CloseMonth("April")
    End Sub

    Private Sub MayToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MayToolStripMenuItem.Click
        Dim result As Integer = pwtest(88, 0)

        If result = 1 Then
            Return
        End If

        CloseMonth("May")
    End Sub

    Private Sub JuneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JuneToolStripMenuItem.Click
        Dim result As Integer = pwtest(88, 0)

        If result = 1 Then
            Return
        End If

        CloseMonth("June")
    End Sub

    Private Sub JulyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JulyToolStripMenuItem.Click
        Dim result As Integer = pwtest(88, 0)

        If result = 1 Then
            Return
        End If

        CloseMonth("July")
    End Sub

    Private Sub AugustToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AugustToolStripMenuItem.Click
        Dim result As Integer = pwtest(88, 0)

        If result = 1 Then
            Return
        End If

        CloseMonth("August")
    End Sub

    Private Sub SeptemberToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeptemberToolStripMenuItem.Click
        Dim result As Integer = pwtest(88, 0)

        If result = 1 Then
            Return
        End If

        CloseMonth("September")
    End Sub

    Private Sub OctoberToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OctoberToolStripMenuItem.Click
        Dim result As Integer = pwtest(88, 0)

        If result = 1 Then
            Return
        End If

        CloseMonth("October")
    End Sub

    Private Sub NoveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoveToolStripMenuItem.Click
        Dim result As Integer = pwtest(88, 0)

        If result = 1 Then
            Return
        End If

        CloseMonth("November")
    End Sub

    Private Sub DecemberToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DecemberToolStripMenuItem.Click
        Dim result As Integer = pwtest(88, 0)

        If result = 1 Then
            Return
        End If

        CloseMonth("December")
    End Sub
    ''' <summary>
    ''' Closes the year under gate code 89 with GetIfCleared(1). It runs no month-named sales clear
    ''' and passes code 2 to employees, products and sales and 1 to customers.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click

        Dim result As Integer = pwtest(89, 0)

        If result = 1 Then
            Return
        End If

        GetAllSYSVariables(2)

        If sys(96) = 1 Or sys(98) = 1 Then
            MsgCommon(8)
            Return
        End If

        If GetIfCleared(1) <> 0 Then

            MsgCommon(4)

            Return
        End If

        result = MessageBox.Show("Closing Year will return annual totals to zero.", _
                                                "Closing Year", MessageBoxButtons.OKCancel, _
                                                MessageBoxIcon.Information)
        If result = DialogResult.Cancel Then
            Return
        End If


        PutClearEmployee(2)
        PutClearProducts(2)
        PutClearSales(2, "")
        PutClearCustomers(1)

        MessageBox.Show("Year Closed.", "BriraRo Plus", _
                        MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Zeroes life totals under gate code 87. Unlike the month and year closes, it has no
    ''' GetIfCleared check, no sales clear and no completion message.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click

        Dim result As Integer = pwtest(87, 0)

        If result = 1 Then
            Return
        End If


        GetAllSYSVariables(2)

        If sys(96) = 1 Or sys(98) = 1 Then
            MsgCommon(8)
            Return
        End If

        result = MessageBox.Show("Life Sales totals will be returned to zero.", _
                                               "Zero Life Sales", MessageBoxButtons.OKCancel, _
                                               MessageBoxIcon.Information)
        If result = DialogResult.Cancel Then
            Return
        End If


        PutClearEmployee(3)
        PutClearProducts(3)
        PutClearCustomers(2)


    End Sub

    Private Sub ExportProductsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportProductsToolStripMenuItem.Click

        ' Both export handlers use gate code 95.
        Dim result As Integer = pwtest(95, 0)

        If result = 1 Then
            Return
        End If


        ' ExportProducts resets and sets productExportFailed, so the flag has to be read after
        ' this call returns.
        ExportProducts()

        ' This message is skipped when ExportProducts has shown an error.
        If productExportFailed Then
            Return
        End If
        MessageBox.Show("Records were exported to " & POSPath & "export.csv", "BriraRo Plus", _
                  MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Per-export failure flags that the menu handlers read right after calling the export.
    ''' </summary>
    Private productExportFailed As Boolean
    Private customerExportFailed As Boolean

    ''' <summary>
    ''' Reads every Products row and writes it as one CSV line to POSPath &amp; "export.csv".
    ''' OpenMode.Output truncates the file, so an earlier export there is replaced.
    ''' </summary>
    Private Sub ExportProducts()

        ' Cleared on each run, so an earlier failure does not suppress the success message this
        ' time.
        productExportFailed = False
        Dim strSQL As String = "SELECT * FROM Products"
        ' The database file name is pubTrainMode followed by "Inventory.db3". busy_timeout=1000
        ' makes SQLite wait up to 1000 ms on a locked database before failing.
        Dim dbsequel As String = pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000"

        Dim thesqlConnection As New SQLiteConnection(dbsequel)
        Dim thesqlCommand As New SQLiteCommand(strSQL, thesqlConnection)

        thesqlConnection.Open()
        ' The connection and reader are opened before the Try, so only errors while opening or
        ' writing the file and reading rows reach the Catch below.
        Dim thesqlReader1 As SQLiteDataReader = thesqlCommand.ExecuteReader()

        Dim OutFile As Integer

        ' FreeFile returns the next unused file number, which FileOpen, WriteLine and FileClose
        ' share.
        OutFile = FreeFile()
        Try
        FileOpen(OutFile, POSPath & "export.csv", OpenMode.Output)

        ' VB WriteLine puts quotes around strings and separates fields with commas. The header has
        ' 11 columns to match the 11 values written for each row.
        WriteLine(OutFile, "ProductCode", "Description", "Vendor", "SKU", "OpenText1", "OpenText2", "Inventory Qty", "Price", "Cost", "Departnment No.", "OpenNumber1")

        Cursor.Current = Cursors.WaitCursor


            While thesqlReader1.Read()

                Dim ProductCode As String = NulltoEmpty(thesqlReader1.Item("ProductCode"))

                Dim DescriptionOne As String = NulltoEmpty(thesqlReader1.Item("DescriptionOne"))
                Dim DescriptionTwo As String = NulltoEmpty(thesqlReader1.Item("DescriptionTwo"))

                Dim StandardPrice As Decimal = NullToDecimal(thesqlReader1.Item("StandardPrice"))

                Dim AverageCost As Decimal = NullToDecimal(thesqlReader1.Item("AverageCost"))
                Dim CurrentCost As Decimal = NullToDecimal(thesqlReader1.Item("CurrentCost"))

                Dim InventoryQuantity As Decimal = NullToDecimal(thesqlReader1.Item("InventoryQuantity"))

                ' DepartmentNumber is read through NullTobyte and then widened to Decimal for
                ' output.
                Dim DepartmentNumber As Decimal = (NullTobyte(thesqlReader1.Item("DepartmentNumber")))

                Dim VendorCode As String = NulltoEmpty(thesqlReader1.Item("VendorCode"))
                Dim SKU As String = NulltoEmpty(thesqlReader1.Item("SKU"))
                Dim OpenText1 As String = NulltoEmpty(thesqlReader1.Item("OpenText1"))
                Dim OpenText2 As String = NulltoEmpty(thesqlReader1.Item("OpenText2"))

                Dim OpenNumber1 As Decimal = NullToDecimal(thesqlReader1.Item("OpenNumber1"))

                ' The two descriptions are joined with no separator. "Blue " and "Pen" give "Blue
                ' Pen", but "Blue" and "Pen" give "BluePen".
                DescriptionOne = DescriptionOne & DescriptionTwo

                ' The Cost column uses AverageCost when it is above zero and otherwise keeps
                ' CurrentCost. For example, average 1.75 and current 2.50 export 1.75, while
                ' average 0 or a negative value exports 2.50.
                If AverageCost > 0 Then
                    CurrentCost = AverageCost
                End If


                ' Values are written in header order: Description carries the joined text and Cost
                ' carries the cost chosen above.
                WriteLine(OutFile, ProductCode, DescriptionOne, VendorCode, SKU, OpenText1, _
                          OpenText2, InventoryQuantity, StandardPrice, CurrentCost, _
                          DepartmentNumber, OpenNumber1)


            End While


        Catch ex As Exception
            ' If a row fails, the rows already written stay in the file after Finally closes it.
            ' The caller then skips its export message.
            productExportFailed = True
            MessageBox.Show(ex.Message, "BriraRo Plus")
        Finally
            ' Finally closes the reader, then the connection, then the file, whether or not a row
            ' failed.
            thesqlReader1.Close()


            thesqlConnection.Close()
            FileClose(OutFile)

            ' Resets the wait cursor set before the read loop, on both the success and the error
            ' path.
            Cursor.Current = Cursors.Default

        End Try


    End Sub

    Private Sub ExportCustomersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportCustomersToolStripMenuItem.Click

        ' Uses the same gate code 95 as product export.
        Dim result As Integer = pwtest(95, 0)

        If result = 1 Then
            Return
        End If


        ExportCustomers()

        ' This message is skipped when ExportCustomers has shown an error.
        If customerExportFailed Then
            Return
        End If
        ' The success text names the same export.csv path as the product export.
        MessageBox.Show("Records were exported to " & POSPath & "export.csv", "BriraRo Plus", _
                  MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub


End Class
