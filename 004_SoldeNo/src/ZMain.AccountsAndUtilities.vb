' Handles the main form's toolbar and menu clicks. Most handlers call pwtest and stop when it
' returns 1; otherwise they show a modal form and then dispose it. Several handlers set the shared
' PassBackFromFormByte before opening zMainDBForm, so that value must be assigned before
' ShowDialog. Department names pass from the Variables table in RPOS.db3 into the clssDeptName
' array through GetDeptNames2. From there they either go out to the Products table in
' Inventory.db3 through WriteDeptNames2, or into a text inventory report that GetProductInfo2
' writes and showDepts opens. Both database paths are built from pubConnectionWithFolder and
' pubTrainMode.
Imports System.IO
Imports System.Data.SQLite
Partial Public Class ZMain
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' A pwtest result of 1 aborts before any shared state changes or a form opens; each
        ' handler passes its own first argument and 0 as the second.
        If pwtest(76, 0) = 1 Then Exit Sub
        ' PassBackFromFormByte is shared state, not a parameter; if it were not set here,
        ' zMainDBForm would open with whatever value an earlier handler left, such as 99 or 8.
        PassBackFromFormByte = 1
        My.Forms.zMainDBForm.ShowDialog()
        ' Disposing the default My.Forms instance after the modal dialog closes means the next
        ' access to My.Forms.zMainDBForm creates a fresh form instead of reusing this one.
        My.Forms.zMainDBForm.Dispose()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Delegates to the menu handler so the toolbar button and the menu entry behave the same.
        DMSRToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If pwtest(90, 0) = 1 Then Exit Sub
        My.Forms.zSystemSetup.ShowDialog()
        My.Forms.zSystemSetup.Dispose()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If pwtest(90, 0) = 1 Then Exit Sub
        My.Forms.zReceiptSetup.ShowDialog()
        My.Forms.zReceiptSetup.Dispose()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If pwtest(90, 0) = 1 Then Exit Sub
        My.Forms.zPoleDisplay.ShowDialog()
        My.Forms.zPoleDisplay.Dispose()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If pwtest(82, 0) = 1 Then Exit Sub
        My.Forms.zPassWordLevels.ShowDialog()
        My.Forms.zPassWordLevels.Dispose()
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        If pwtest(96, 0) = 1 Then Exit Sub
        My.Forms.zCCardChoice.ShowDialog()
        My.Forms.zCCardChoice.Dispose()
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Me.Close()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        HelpMe(0)
    End Sub

    Private Sub DepartmentNamesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DepartmentNamesToolStripMenuItem.Click
        ' Unlike the other zMainDBForm openers, this one has no pwtest gate; the next handler is
        ' an identical second menu entry.
        PassBackFromFormByte = 99
        My.Forms.zMainDBForm.ShowDialog()
        My.Forms.zMainDBForm.Dispose()
    End Sub

    Private Sub DepartmentNamesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DepartmentNamesToolStripMenuItem1.Click
        PassBackFromFormByte = 99
        My.Forms.zMainDBForm.ShowDialog()
        My.Forms.zMainDBForm.Dispose()
    End Sub

    Private Sub WriteDepartmentNamesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WriteDepartmentNamesToolStripMenuItem.Click
        ' Choosing Cancel returns before either database is read or written.
        If MessageBox.Show("This utility will overwrite existing Department Names with those names currently listed in the Department Names table.", "BriraRo Plus", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Cursor.Current = Cursors.WaitCursor
        ' Reloads the array from RPOS.db3 first, so WriteDeptNames2 writes the table's current
        ' names and not whatever the array held from earlier.
        GetDeptNames2()
        WriteDeptNames2() 'enter updated names into the database
        MessageBox.Show("Department Names Completed", "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reads the department-name rows and places each one in clssDeptName by its Vsys number. Only
    ''' indexes that have a row are assigned; the array is not cleared first, so entries for
    ''' departments with no row keep their earlier values.
    ''' </summary>
    Public Sub GetDeptNames2()
        'Fill clssDeptName Class array. Always a minimum Dept Name of "Department #" is stored in the class array.
        Dim DB3FileName As String = pubConnectionWithFolder & pubTrainMode & "RPOS.db3;busy_timeout=1000"
        ' The strict bounds admit Vsys 12001 to 12099 only, so the computed index in the loop
        ' stays within 1 to 99.
        Dim cmdstring As String = "SELECT * FROM Variables WHERE Vsys > 12000 and Vsys < 12100"
        Dim rs As SQLiteDataReader
        Dim DC As SQLiteConnection = New SQLiteConnection(DB3FileName)
        Dim cmd As SQLiteCommand = New SQLiteCommand(cmdstring, DC)
        Try
            DC.Open()
            rs = cmd.ExecuteReader()
            Dim I As Integer = 0
            Do While rs.Read
                ' For example, Vsys 12007 gives I = 7 and fills clssDeptName(7).
                I = NulltoInteger(rs.Item("Vsys")) - 12000
                clssDeptName(I) = NulltoEmpty(rs.Item("StringVar")) 'save in class name array
                ' For example, a 25-character name keeps only its first 20 characters.
                If clssDeptName(I).Length > 20 Then clssDeptName(I) = Microsoft.VisualBasic.Left(clssDeptName(I), 20) 'length of 20 is max
            Loop
        Catch ex As Exception
            ' After a failure, the entries read before the error stay in the array; later rows are
            ' simply not loaded.
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "At:   REOne-40", "BriraRo Error Message")
        Finally
            cmd.Dispose()
            ' rs is only assigned once ExecuteReader succeeds, so the check keeps a failed Open
            ' from causing a second error here.
            If rs IsNot Nothing Then rs.Close()
            DC.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Runs one UPDATE per department 1 to 99 on a single open connection, taking each name from
    ''' clssDeptName. There is no transaction, so each UPDATE commits on its own. If one fails, the
    ''' loop stops: earlier departments keep their new names and later ones keep their old ones.
    ''' </summary>
    Private Sub WriteDeptNames2()
        Dim cmd01 As SQLiteCommand
        Dim DB3FileName As String = pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000"
        Dim DC01 As SQLiteConnection = New SQLiteConnection(DB3FileName)
        Dim cmdstring As String = ""
        ' Open sits outside the Try, so a connection failure reaches the caller and no updates
        ' run.
        DC01.Open()
        For I As Integer = 1 To 99 'posted zero is ignored
            ' The department number is written into the SQL as quoted text, while the name goes in
            ' as a parameter.
            cmdstring = "UPDATE Products SET DepartmentName=@DeptName WHERE DepartmentNumber ='" & I & "'"
            Try
                cmd01 = New SQLiteCommand(cmdstring, DC01)
                ' A Nothing entry is written as an empty string, so departments never loaded get
                ' their DepartmentName blanked rather than left alone.
                cmd01.Parameters.AddWithValue("@DeptName", If(clssDeptName(I), ""))
                cmd01.ExecuteNonQuery()
                cmd01.Dispose()
            Catch ex As Exception
                MessageBox.Show(ex.Message & vbLf & " (WriteDeptNames2)", "BriraRo Plus")
                ' Ends the loop on the first failure after showing the message; the connection is
                ' still closed below.
                Exit For
            Finally


            End Try
        Next
        DC01.Close()


    End Sub


    Private Sub AbourtBriraRoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbourtBriraRoToolStripMenuItem.Click
        My.Forms.AboutBox1.ShowDialog()
        My.Forms.AboutBox1.Dispose()
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click

    End Sub

    Private Sub ToolStripMenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.Click
        ' QuantityInputBox returns -1 for a blank, cancelled, non-numeric or overflowing entry.
        ' The range check rejects that along with anything above 99, while 0 passes through.
        Dim Temp1 = QuantityInputBox()
        If Temp1 < 0 Or Temp1 > 99 Then Beep() : Exit Sub
        ' The names are refreshed so the report uses the current table values.
        GetDeptNames2() 'update from db right before using
        GetProductInfo(2, Temp1)
    End Sub


    ''' <summary>
    ''' Prompts for a department number and returns it as an Integer, or -1 with a beep when the
    ''' entry can't be used.
    ''' </summary>
    Private Function QuantityInputBox() As Integer
        Dim tempA As String = InputBox("Enter a Department Number from 1 to 99.  (Zero returns unspecified departments.)" & vbLf & vbLf & vbLf & "Enter Department Number: ", "Select Department")
        ' InputBox returns an empty string both when Cancel is pressed and when nothing is typed,
        ' so both give -1.
        If tempA = "" Then Beep() : Return -1
        ' Returning the string converts it to Integer with rounding, so "7.6" becomes 8. A numeric
        ' entry outside the Integer range is rejected as -1.
        If IsNumeric(tempA) = False Then Beep() : Return -1
        Try
            Return tempA
        Catch ex As OverflowException
            Beep() : Return -1
        End Try
    End Function

    Private Sub CardSalesLogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CardSalesLogToolStripMenuItem.Click
        ' Both card-sales-log menu entries use the same pwtest gate and the same
        ' PassBackFromFormByte value of 8.
        If pwtest(99, 0) = 1 Then Exit Sub
        PassBackFromFormByte = 8
        My.Forms.zMainDBForm.ShowDialog()
        My.Forms.zMainDBForm.Dispose()
    End Sub

    Private Sub CardSalesLogToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CardSalesLogToolStripMenuItem1.Click
        If pwtest(99, 0) = 1 Then Exit Sub
        PassBackFromFormByte = 8
        My.Forms.zMainDBForm.ShowDialog()
        My.Forms.zMainDBForm.Dispose()

    End Sub

    Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    Private Sub ToolStripMenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem16.Click
        ' The cleanup below runs only when pwtest does not return 1.
        If pwtest(100, 0) = 1 Then Exit Sub
        'system operator is updating database and clearing out previous days receipts
        ClearPastALL(4)
    End Sub

    Private Sub SyncEZInventoryFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SyncEZInventoryFileToolStripMenuItem.Click
        ' Refreshes the sys array before the test, so the check sees current values. If either
        ' sys(96) or sys(98) equals 1, MsgCommon(8) is shown and the sync form is not opened.
        GetAllSYSVariables(2)
        If sys(96) = 1 Or sys(98) = 1 Then
            MsgCommon(8)
            Exit Sub
        End If
        My.Forms.zInventorySync.ShowDialog()
        My.Forms.zInventorySync.Dispose()
    End Sub

    Private Sub ToolStripMenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem18.Click
        If pwtest(90, 0) = 1 Then Exit Sub
        My.Forms.zScales.ShowDialog()
        My.Forms.zScales.Dispose()
    End Sub

    Private Sub ToolStripMenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem19.Click
        If pwtest(90, 0) = 1 Then Exit Sub
        My.Forms.zRandomWeight.ShowDialog()
        My.Forms.zRandomWeight.Dispose()
    End Sub

    Private Sub ToolStripMenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem17.Click
        If pwtest(101, 0) = 1 Then Exit Sub
        PassBackFromFormByte = 9
        My.Forms.zMainDBForm.ShowDialog()
        My.Forms.zMainDBForm.Dispose()
    End Sub

    Private Sub AccountsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccountsToolStripMenuItem.Click

    End Sub

    Private Sub AccountsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccountsToolStripMenuItem1.Click
        ' The value is reset to 0 after the dialog closes, so later readers of
        ' PassBackFromFormByte do not see the 1 this handler set.
        PassBackFromFormByte = 1  'not test running
        My.Forms.zAR.ShowDialog()
        My.Forms.zAR.Dispose()
        PassBackFromFormByte = 0

    End Sub

    Private Sub Accounts2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Accounts2ToolStripMenuItem.Click
        My.Forms.zAR3.ShowDialog()
        My.Forms.zAR3.Dispose()

    End Sub

    Private Sub AccountMaintenanceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccountMaintenanceToolStripMenuItem.Click
        If pwtest(102, 0) = 1 Then Exit Sub
        My.Forms.zARMaintenance.ShowDialog()
        My.Forms.zARMaintenance.Dispose()
    End Sub

    Private Sub DefaultStatementHeadingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultStatementHeadingsToolStripMenuItem.Click
        My.Forms.zARStateDefault.ShowDialog()
        My.Forms.zARStateDefault.Dispose()

    End Sub

    Private Sub PaidOutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaidOutToolStripMenuItem.Click
        If pwtest(103, 0) = 1 Then Exit Sub
        PassBackFromFormByte = 10
        My.Forms.zMainDBForm.ShowDialog()
        My.Forms.zMainDBForm.Dispose()
    End Sub

    Private Sub DatabasePasswordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatabasePasswordToolStripMenuItem.Click
    End Sub

    Private Sub InclusiveTaxCalculatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InclusiveTaxCalculatorToolStripMenuItem.Click
        My.Forms.zTaxCalc.ShowDialog()
        My.Forms.zTaxCalc.Dispose()
    End Sub

    Private Sub DefragDatabasesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefragDatabasesToolStripMenuItem.Click
        ' pwtest is checked before the sys refresh, so a rejected user never causes the variables
        ' to be reloaded.
        If pwtest(104, 0) = 1 Then Exit Sub
        GetAllSYSVariables(2)
        ' Same sys(96)/sys(98) gate as the inventory sync handler.
        If sys(96) = 1 Or sys(98) = 1 Then
            MsgCommon(8)
            Exit Sub
        End If
        My.Forms.zDefrag.ShowDialog()
        My.Forms.zDefrag.Dispose()
    End Sub

    Private Sub ImportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportToolStripMenuItem.Click

    End Sub

    Private Sub ToolStripMenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem20.Click
        If pwtest(90, 0) = 1 Then Exit Sub
        My.Forms.zMultiMonitor.ShowDialog()
        My.Forms.zMultiMonitor.Dispose()
    End Sub


    Private Sub ToolStripMenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem21.Click
        EmailSetup()
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        EmailSetup()
    End Sub

    Private Sub EmailSetup()
        If pwtest(90, 0) = 1 Then Exit Sub
        My.Forms.zEmail.ShowDialog()
        My.Forms.zEmail.Dispose()
    End Sub


    Private Sub ToolStripMenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem22.Click
        If pwtest(105, 0) = 1 Then Exit Sub
        My.Forms.zQuickPrice.ShowDialog()
        My.Forms.zQuickPrice.Dispose()
    End Sub

    Private Sub EmployeeCommissionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmployeeCommissionsToolStripMenuItem.Click
        My.Forms.zCommission2.ShowDialog()
        My.Forms.zCommission2.Dispose()
    End Sub


    Private Sub ToolStripMenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem23.Click
        Try
            ' Deletes every .rmt file in a fixed transfer folder. Any exception, such as a missing
            ' folder or a locked file, is swallowed silently and also stops deletion of the
            ' remaining files.
            For Each foundFile As String In Directory.GetFiles("c:\BriraRoV4\TrnsFiles\", "*.rmt")
                File.Delete(foundFile)
            Next
        Catch ex As Exception
        End Try

    End Sub


    Private Sub TouchClickToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TouchClickToolStripMenuItem.Click
        PassBackFromFormByte = 11
        My.Forms.zMainDBForm.ShowDialog()
        My.Forms.zMainDBForm.Dispose()

    End Sub

    Private Sub CreateRemoteDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateRemoteDatabaseToolStripMenuItem.Click
        ' When pubExpired is 1, MsgCommon(6) is shown and the create form never opens; the
        ' lookup-database handler below uses the same gate.
        If pubExpired = 1 Then MsgCommon(6) : Exit Sub
        My.Forms.zRemoteCreate.ShowDialog()
        My.Forms.zRemoteCreate.Dispose()

    End Sub

    Private Sub CreateItemLookupDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateItemLookupDatabaseToolStripMenuItem.Click
        If pubExpired = 1 Then MsgCommon(6) : Exit Sub
        My.Forms.zLookupDBCreate.ShowDialog()
        My.Forms.zLookupDBCreate.Dispose()

    End Sub


    Private Sub ToolStripMenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem24.Click
        showDepts()
    End Sub

    ''' <summary>
    ''' Rebuilds the department inventory report, then opens deptrpt.txt with the viewer selected by
    ''' sys(136).
    ''' </summary>
    Sub showDepts()
        Try

            Cursor.Current = Cursors.WaitCursor
            ' Names are loaded before the report is built, because GetProductInfo2 reads
            ' clssDeptName for the department headings.
            GetDeptNames2()
            GetProductInfo2(0, 0)
            Cursor.Current = Cursors.Default
            Dim file As Object = (LocalPath & "\TempData\deptrpt.txt")
            ' A sys(136) value of 3 selects WordPad, 1 selects Notepad, and 2 uses the file's
            ' shell association; any other value launches regitpad.exe from LocalPath.
            If sys(136) = 3 Then
                Process.Start("wordpad", file)
            ElseIf sys(136) = 1 Then
                Process.Start("notepad", file)
            ElseIf sys(136) = 2 Then
                ' Passing only a file path makes Process.Start open it with whatever program
                ' Windows associates with .txt.
                Process.Start(file)
            Else
                ' The argument string is the report path prefixed with a slash, then a slash and
                ' the pubFont value wrapped in double quotes.
                Process.Start(LocalPath & "\regitpad.exe", "/" & file.Replace("\"c, IO.Path.DirectorySeparatorChar) & " /"" " & pubFont & """")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "At:   REOne-42", "BriraRo Error Message")

        Finally
            ' The Finally block restores the cursor even when the report build or the process
            ' launch throws.
            Cursor.Current = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Reads every product with TypeCode=0 from Inventory.db3 and tallies it by department 0 to 99
    ''' into positive, zero and negative counts, plus a sum of positive quantities. It then writes
    ''' the totals and one block per non-empty department to deptrpt.txt through the shared
    ''' objWriter.
    ''' </summary>
    Private Sub GetProductInfo2(ByVal WhichReport As Byte, ByVal WhichDept As Integer)

        'WhichReport is in another subroutine

        Dim DB3FileName As String
        Dim DC01 As SQLiteConnection
        Dim cmd01 As SQLiteCommand
        Dim cmdstring As String
        Dim NowString As String
        Dim I As Integer
        Dim TempDept As Integer
        ' A VB array declared with (99) has 100 slots, 0 to 99, so each department number indexes
        ' its own slot directly.
        Dim DeptNumber(99), ZeroCounter(99), NegativeCouter(99), PositiveCounter(99) As Integer
        Dim DeptQuantity(99) As Decimal
        Dim rs As SQLiteDataReader

        Dim temp03, temp04 As String
        Dim TotalItemCount As Integer
        Dim TotalZeroCount, TotalNegativeCount, TotalPositiveCounter As Integer
        Dim TotalPositiveItems As Decimal

        TotalPositiveItems = 0
        TotalNegativeCount = 0
        TotalZeroCount = 0
        TotalPositiveCounter = 0
        TotalItemCount = 0

        cmdstring = ""
        Dim CurrencyFormat As String = "########0.00"
        If sys(140) = 3 Then CurrencyFormat = "#######0.000"
        cmdstring = "SELECT DepartmentNumber,InventoryQuantity FROM Products WHERE TypeCode=0"
        DB3FileName = pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000"

        DC01 = New SQLiteConnection(DB3FileName)
        cmd01 = New SQLiteCommand(cmdstring, DC01)
        Try
            DC01.Open()
            rs = cmd01.ExecuteReader()
            Dim InventoryQuantity As Decimal

            Do While rs.Read
                TempDept = NulltoInteger(rs.Item("DepartmentNumber"))
                InventoryQuantity = NullToDecimal(rs.Item("InventoryQuantity"))
                ' Out-of-range departments are counted as unspecified; for example, department 150
                ' or -3 lands in slot 0.
                If TempDept < 0 Or TempDept > 99 Then TempDept = 0


                ' Only positive quantities add to the quantity sums. For example, department 3
                ' with quantities 5, -2 and 0 ends with one item in each counter and
                ' DeptQuantity(3) = 5.
                If InventoryQuantity > 0 Then
                    DeptQuantity(TempDept) += InventoryQuantity
                    PositiveCounter(TempDept) += 1 'count positive items
                    TotalPositiveItems = TotalPositiveItems + InventoryQuantity
                ElseIf InventoryQuantity = 0 Then
                    ZeroCounter(TempDept) += 1 'count zero items
                ElseIf InventoryQuantity < 0 Then
                    NegativeCouter(TempDept) += 1 'count negative items

                End If
            Loop
        Catch ex As Exception
            ' After a read error, the report is still written from whatever rows were counted
            ' before the failure.
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "At:   REOne-41", "BriraRo Error Message")
        Finally
            If rs IsNot Nothing Then rs.Close()
            DC01.Close()

        End Try
        'Count and total up where applicable
        For I = 0 To 99
            ' Grand totals are summed from the per-department counters after reading, so they
            ' match the per-department figures exactly.
            TotalItemCount = TotalItemCount + PositiveCounter(I) + NegativeCouter(I) + ZeroCounter(I)
            TotalPositiveCounter = TotalPositiveCounter + PositiveCounter(I)
            TotalNegativeCount = TotalNegativeCount + NegativeCouter(I)
            TotalZeroCount = TotalZeroCount + ZeroCounter(I)
        Next
        ' Rounds to sys(11) decimal places with halves away from zero; with sys(11) = 2, 12.345
        ' becomes 12.35. Math.Round on a Decimal throws if the digits value is outside 0 to 28.
        TotalPositiveItems = Math.Round(TotalPositiveItems, sys(11), MidpointRounding.AwayFromZero)
        '********************************************************************************************
        '************************
        '   Create Report Here
        '************************
        '********************************************************************************************

        objWriter = New StreamWriter(LocalPath & "\TempData\deptrpt.txt", False)
        ' Day, abbreviated month name, four-digit year, two spaces, then 24-hour time.
        NowString = Date.Now.ToString("dd/MMM/yyyy  HH:mm")

        objWriter.WriteLine("INVENTORY STATUS REPORT - " & NowString)
        objWriter.WriteLine("Note: For Inventory Items Where TypeCode=0--Not for Service Items Where TypeCode=1")
        objWriter.WriteLine("")
        objWriter.WriteLine("")
        objWriter.WriteLine("************************************************************")
        objWriter.WriteLine("PRODUCT DATABASE TOTALS")

        temp03 = "Total Number of Line Items (where TypeCode=0) in Database: "
        temp04 = TotalItemCount.ToString
        prnt2(temp03, temp04)

        temp03 = "Number of Line Items Showing a Positive Inventory Quantity: "
        ' All counts and quantities in the report are formatted with qFormat; only the total line
        ' count uses plain ToString.
        temp04 = Format(TotalPositiveCounter, qFormat)
        prnt2(temp03, temp04)

        temp03 = "Number of Line Items Showing a Negative Inventory Quantity: "
        temp04 = Format(TotalNegativeCount, qFormat)
        prnt2(temp03, temp04)

        temp03 = "Number of Line Items Showing a Zero Inventory Quantity: "
        temp04 = Format(TotalZeroCount, qFormat)
        prnt2(temp03, temp04)

        temp03 = "Total Quantity of Positive Inventory Items in in Database: "
        temp04 = Format(TotalPositiveItems, qFormat)
        prnt2(temp03, temp04)

        objWriter.WriteLine("************************************************************")
        objWriter.WriteLine("")
        objWriter.WriteLine("")
        objWriter.WriteLine("")

        For I = 0 To 99
            ' Departments with no items at all are left out of the report, so an empty department
            ' produces no block.
            If PositiveCounter(I) = 0 And NegativeCouter(I) = 0 And ZeroCounter(I) = 0 Then Continue For
            ' Each department is rounded on its own, so the rounded department figures need not
            ' add up exactly to the rounded grand total.
            DeptQuantity(I) = Math.Round(DeptQuantity(I), sys(11), MidpointRounding.AwayFromZero) 'rounded to rego setting

            ' The heading line is written with an empty value, so it prints as just the department
            ' label.
            temp04 = ""
            ' Slot 0 also holds the out-of-range departments folded in while reading.
            If I = 0 Then
                temp03 = "Unspecified Department " & I.ToString
            Else
                ' The default name is stored back into the shared clssDeptName array, so it stays
                ' there for other callers until GetDeptNames2 reloads that index.
                If Trim(clssDeptName(I)) = "" Then clssDeptName(I) = "Department " & I.ToString
                temp03 = I.ToString & "-" & clssDeptName(I)
            End If
            prnt2(temp03, temp04)

            temp03 = "Total Number of Line Items in Department: "
            temp04 = (PositiveCounter(I) + NegativeCouter(I) + ZeroCounter(I)).ToString
            prnt2(temp03, temp04)

            temp03 = "Number of Line Items Showing a Positive Inventory Quantity: "
            temp04 = Format(PositiveCounter(I), qFormat)
            prnt2(temp03, temp04)


            temp03 = "Number of Line Items Showing a Negative Inventory Quantity: "
            temp04 = Format(NegativeCouter(I), qFormat)
            prnt2(temp03, temp04)

            temp03 = "Number of Line Items Showing a Zero Inventory Quantity: "
            temp04 = Format(ZeroCounter(I), qFormat)
            prnt2(temp03, temp04)

            temp03 = "Total Quantity of Positive Inventory Items in Department: "
            temp04 = Format(DeptQuantity(I), qFormat)
            prnt2(temp03, temp04)


            objWriter.WriteLine("")
            objWriter.WriteLine("")

        Next

        ' Closing the writer flushes the report before showDepts opens the file.
        objWriter.Close()

    End Sub
    ''' <summary>
    ''' Writes the label and value as one line with no padding; objWriter must already be open, as
    ''' GetProductInfo2 arranges before calling it.
    ''' </summary>
    Private Sub prnt2(ByVal temp00 As String, ByVal temp10 As String)
        objWriter.WriteLine(temp00 & temp10)

    End Sub

End Class
