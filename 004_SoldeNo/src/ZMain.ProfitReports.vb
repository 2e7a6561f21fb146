' Builds two plain-text reports from the Products table of the inventory database. The profit
' report sets summed sales against cost of goods for each department over shift/day, month and
' year. The inventory value report sums on-hand quantity, cost value and retail value for each
' department. GetProductInfo reads the rows into 100-slot arrays indexed by department number,
' writes totals and then per-department rows to objWriter through Prnt, which formats the shared
' temp0 to temp3 fields. The menu handlers check pwtest, load department names, call
' GetProductInfo and then open the finished file in a viewer chosen by sys(136).
Imports System.Data.SQLite
Imports System.Windows.Forms
Imports System.Convert
Imports Microsoft.VisualBasic.Compatibility
Imports System.Drawing.Printing
Imports System.Management
Imports System.IO

Partial Public Class ZMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WhichReport 0 runs the profit report and 2 runs it with department shares afterwards. Any
    ''' other value runs the inventory value report. WhichDept is read only for report 2 and indexes
    ''' 100-slot arrays, so it must be between 0 and 99.
    ''' </summary>
    Public Sub GetProductInfo(ByVal WhichReport As Byte, ByVal WhichDept As Integer)
        ' All per-department arrays have 100 slots, numbered 0 to 99. The clsTotalCost arrays
        ' collect summed sales amounts from DaySales, MonthSales and YearSales.
        Dim clsTotalCostShift(99) As Decimal
        Dim clsTotalCostMonth(99) As Decimal
        Dim clsTotalCostYear(99) As Decimal
        Dim clsItemCost As Decimal
        Dim clsTotalRSales As Decimal
        Dim clsTotalRCost As Decimal
        Dim clsTotalRProfit As Decimal
        Dim clsTotalSSales As Decimal
        Dim clsTotalSCost As Decimal
        Dim clsTotalSProfit As Decimal
        Dim clsTotalMSales As Decimal
        Dim clsTotalMCost As Decimal
        Dim clsTotalMProfit As Decimal

        Dim clsDailyReportDept(99) As Decimal
        Dim clsMonthlyReportDept(99) As Decimal
        Dim clsYearlyReportDept(99) As Decimal
        Dim clsRetailCost(99) As Decimal
        Dim clsInventoryCount(99) As Decimal
        Dim clsRetailPrice As Decimal
        Dim clsInventoryRetail(99) As Decimal
        Dim clsInventoryQty As Decimal

        Dim clsTotalInventoryCost As Decimal
        Dim clsTotalInventoryRetail As Decimal
        Dim clsTotalInventoryQty As Decimal

        ' These arrays collect cost of goods sold, which is CurrentCost times the sold quantity
        ' for the period. Subtracting them from the clsTotalCost arrays gives profit.
        Dim clsDaySales(99) As Decimal
        Dim clsMonthSales(99) As Decimal
        Dim clsYearSales(99) As Decimal

        Dim clsSelection As String = ""
        Dim clsTax As Byte = 0
        Dim Product As SQLiteCommand
        Dim dbConnection As SQLiteConnection
        Dim sConnectionString As String

        ' The default pattern prints two decimals. When sys(140) is 3, the pattern switches to
        ' three decimals for every money column in both reports.
        Dim clsSalesFormat As String = "########0.00"
        If sys(140) = 3 Then clsSalesFormat = "#######0.000"
        ' Report 2 is turned into report 0 so the profit path runs unchanged, and clsTax flags the
        ' share calculation at the end. The department name is passed back here, before the profit
        ' section rewrites the clssDeptName entries.
        If WhichReport = 2 Then
            WhichReport = 0
            clsTax = 1
            PassBackFromFormString = clssDeptName(WhichDept)
            PassBackFromFormInteger = WhichDept
        End If

        ' The profit query takes rows with TypeCode 0 or 1. The inventory query takes only
        ' TypeCode 0 and reads stock quantity and standard price instead of period sales.
        If WhichReport = 0 Then
            clsSelection = "SELECT TaxCode,DepartmentNumber,DaySales,MonthSales,YearSales,DayQty,MonthQty,YearQty,CurrentCost FROM Products Where TypeCode=0 OR TypeCode=1"
        Else
            clsSelection = "SELECT DepartmentNumber,InventoryQuantity,StandardPrice,CurrentCost FROM Products WHERE TypeCode=0"
        End If

        sConnectionString = pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000"
        dbConnection = New SQLiteConnection(sConnectionString)
        Product = New SQLiteCommand(clsSelection, dbConnection)
        dbConnection.Open()
        Dim dbTable As SQLiteDataReader
        ' If the query fails, the connection is closed and the exception is rethrown. The menu
        ' handlers catch it and show a message, so no report file is written.
        Try
            dbTable = Product.ExecuteReader()
        Catch
            dbConnection.Close()
            Throw
        End Try
        Dim clsTmpI, clsPosition As Integer
        Dim clsTaxCode As Integer

        Try
            If WhichReport = 0 Then

                ' This branch runs only when sys(85) is 2 and tax 1 is switched on with a positive
                ' rate. Sales of TaxCode 1 items are collected apart so the tax can be taken out
                ' before they join the sales totals.
                If sys(85) = 2 And pubTax1OnOff <> 0 And pubTax1Rate > 0 Then
                    Dim clsTotalSTax(99) As Decimal
                    Dim clsTotalMTax(99) As Decimal
                    Dim clsTotalYTax(99) As Decimal
                    While (dbTable.Read() = True)
                        clsTaxCode = NulltoInteger(dbTable("TaxCode"))
                        clsPosition = NulltoInteger(dbTable("DepartmentNumber"))
                        ' A department number outside 0 to 99 is folded into slot 0, which prints
                        ' as the unspecified department.
                        If clsPosition < 0 Or clsPosition > 99 Then clsPosition = 0
                        clsItemCost = NullToDecimal(dbTable("CurrentCost"))
                        If clsTaxCode = 1 Then
                            clsTotalSTax(clsPosition) = clsTotalSTax(clsPosition) + NullToDecimal(dbTable("DaySales"))
                            clsTotalMTax(clsPosition) = clsTotalMTax(clsPosition) + NullToDecimal(dbTable("MonthSales"))
                            clsTotalYTax(clsPosition) = clsTotalYTax(clsPosition) + NullToDecimal(dbTable("YearSales"))
                        Else
                            clsTotalCostShift(clsPosition) = clsTotalCostShift(clsPosition) + NullToDecimal(dbTable("DaySales"))
                            clsTotalCostMonth(clsPosition) = clsTotalCostMonth(clsPosition) + NullToDecimal(dbTable("MonthSales"))
                            clsTotalCostYear(clsPosition) = clsTotalCostYear(clsPosition) + NullToDecimal(dbTable("YearSales"))
                        End If
                        ' Cost is added for every row whatever its tax code, because only the
                        ' sales side contains tax.
                        clsDaySales(clsPosition) = clsDaySales(clsPosition) + (clsItemCost * NullToDecimal(dbTable("DayQty")))
                        clsMonthSales(clsPosition) = clsMonthSales(clsPosition) + (clsItemCost * NullToDecimal(dbTable("MonthQty")))
                        clsYearSales(clsPosition) = clsYearSales(clsPosition) + (clsItemCost * NullToDecimal(dbTable("YearQty")))
                    End While
                    Dim clsI As Integer
                    ' Tax is removed once per department and period, after every row has been
                    ' read. Rounding therefore happens on department sums and not on each item.
                    For clsI = 0 To 99
                        If clsTotalSTax(clsI) <> 0 Then
                            ' This subtraction equals amount times 100 / (100 + rate). For
                            ' example, 110.00 at a 10 rate gives 110 - (110 / 110 * 10) = 100.00.
                            ' That value is rounded to pubdecimals with midpoints away from zero
                            ' and then added to the untaxed sales.
                            clsTotalSTax(clsI) = clsTotalSTax(clsI) - ((clsTotalSTax(clsI) / (100 + pubTax1Rate)) * pubTax1Rate)
                            clsTotalSTax(clsI) = Math.Round(clsTotalSTax(clsI), pubdecimals, MidpointRounding.AwayFromZero)
                            clsTotalCostShift(clsI) = clsTotalCostShift(clsI) + clsTotalSTax(clsI)
                        End If
                        If clsTotalMTax(clsI) <> 0 Then
                            clsTotalMTax(clsI) = clsTotalMTax(clsI) - ((clsTotalMTax(clsI) / (100 + pubTax1Rate)) * pubTax1Rate)
                            clsTotalMTax(clsI) = Math.Round(clsTotalMTax(clsI), pubdecimals, MidpointRounding.AwayFromZero)
                            clsTotalCostMonth(clsI) = clsTotalCostMonth(clsI) + clsTotalMTax(clsI)
                        End If
                        If clsTotalYTax(clsI) <> 0 Then
                            clsTotalYTax(clsI) = clsTotalYTax(clsI) - ((clsTotalYTax(clsI) / (100 + pubTax1Rate)) * pubTax1Rate)
                            clsTotalYTax(clsI) = Math.Round(clsTotalYTax(clsI), pubdecimals, MidpointRounding.AwayFromZero)
                            clsTotalCostYear(clsI) = clsTotalCostYear(clsI) + clsTotalYTax(clsI)
                        End If
                    Next clsI
                Else
                    While (dbTable.Read() = True)
                        clsPosition = NulltoInteger(dbTable("DepartmentNumber"))
                        If clsPosition < 0 Or clsPosition > 99 Then clsPosition = 0
                        clsItemCost = NullToDecimal(dbTable("CurrentCost"))
                        clsTotalCostShift(clsPosition) = clsTotalCostShift(clsPosition) + NullToDecimal(dbTable("DaySales"))
                        clsTotalCostMonth(clsPosition) = clsTotalCostMonth(clsPosition) + NullToDecimal(dbTable("MonthSales"))
                        clsTotalCostYear(clsPosition) = clsTotalCostYear(clsPosition) + NullToDecimal(dbTable("YearSales"))
                        clsDaySales(clsPosition) = clsDaySales(clsPosition) + (clsItemCost * NullToDecimal(dbTable("DayQty")))
                        clsMonthSales(clsPosition) = clsMonthSales(clsPosition) + (clsItemCost * NullToDecimal(dbTable("MonthQty")))
                        clsYearSales(clsPosition) = clsYearSales(clsPosition) + (clsItemCost * NullToDecimal(dbTable("YearQty")))
                    End While
                End If

            Else
                ' Only rows with a positive InventoryQuantity are counted, so negative or zero
                ' stock neither lowers nor raises the value. The department range check sits
                ' inside that test.
                While (dbTable.Read() = True)
                    clsPosition = NulltoInteger(dbTable("DepartmentNumber"))
                    clsItemCost = NullToDecimal(dbTable("CurrentCost"))
                    clsRetailPrice = NullToDecimal(dbTable("StandardPrice"))
                    clsInventoryQty = NullToDecimal(dbTable("InventoryQuantity"))
                    If clsInventoryQty > 0 Then
                        If clsPosition < 0 Or clsPosition > 99 Then clsPosition = 0
                        clsRetailCost(clsPosition) = clsRetailCost(clsPosition) + (clsInventoryQty * clsItemCost)
                        clsInventoryRetail(clsPosition) = clsInventoryRetail(clsPosition) + (clsInventoryQty * clsRetailPrice)
                        clsInventoryCount(clsPosition) = clsInventoryCount(clsPosition) + clsInventoryQty
                    End If
                End While
            End If
        Catch ex As Exception
            ' A failure while reading rows is shown here and the method carries on. The report is
            ' still written, using whatever was summed before the failure. The Finally block
            ' closes the reader and the connection in both cases.
            MessageBox.Show(ex.Message + vbNewLine + vbNewLine + "At:   REOne-41", "BriraRo Error Message")
        Finally
            dbTable.Close()
            dbConnection.Close()
        End Try

        Dim clsCount As Integer
        ' Grand totals add all 100 slots, and profit per period is total sales minus total cost.
        If WhichReport = 0 Then
            For clsCount = 0 To 99
                clsTotalRSales = clsTotalRSales + clsTotalCostShift(clsCount)
                clsTotalSSales = clsTotalSSales + clsTotalCostMonth(clsCount)
                clsTotalMSales = clsTotalMSales + clsTotalCostYear(clsCount)

                clsTotalRCost = clsTotalRCost + clsDaySales(clsCount)
                clsTotalSCost = clsTotalSCost + clsMonthSales(clsCount)
                clsTotalMCost = clsTotalMCost + clsYearSales(clsCount)
            Next

            clsTotalRProfit = clsTotalRSales - clsTotalRCost
            clsTotalSProfit = clsTotalSSales - clsTotalSCost
            clsTotalMProfit = clsTotalMSales - clsTotalMCost

            ' objWriter is a shared field that Prnt writes to, so it must be opened before the
            ' first Prnt call. Passing False overwrites any earlier profitrpt.txt.
            objWriter = New System.IO.StreamWriter(LocalPath & "\TempData\profitrpt.txt", False)
            objWriter.WriteLine(("PROFIT REPORT - " & VB6.Format(Today, "long date")))
            objWriter.WriteLine(("Time: " & VB6.Format(TimeOfDay, "long time")))
            objWriter.WriteLine("")
            ' The header uses the same four-column layout as the data rows: an empty label, then
            ' three right-aligned titles.
            temp1.Value = RSet("SALES", 12)
            temp2.Value = RSet("COST", 12)
            temp3.Value = RSet("PROFIT", 12)
            temp0 = ""
            Prnt()
            objWriter.WriteLine("")
            ' Each total row shows the sales, cost and profit for one period, formatted with
            ' clsSalesFormat and right-aligned to 12 characters.
            temp1.Value = RSet(VB6.Format(clsTotalRSales, clsSalesFormat), 12)
            temp2.Value = RSet(VB6.Format(clsTotalRCost, clsSalesFormat), 12)
            temp3.Value = RSet(VB6.Format(clsTotalRProfit, clsSalesFormat), 12)
            temp0 = "Shift/Day Total"
            Prnt()
            temp1.Value = RSet(VB6.Format(clsTotalSSales, clsSalesFormat), 12)
            temp2.Value = RSet(VB6.Format(clsTotalSCost, clsSalesFormat), 12)
            temp3.Value = RSet(VB6.Format(clsTotalSProfit, clsSalesFormat), 12)
            temp0 = "Month Total"
            Prnt()
            temp1.Value = RSet(VB6.Format(clsTotalMSales, clsSalesFormat), 12)
            temp2.Value = RSet(VB6.Format(clsTotalMCost, clsSalesFormat), 12)
            temp3.Value = RSet(VB6.Format(clsTotalMProfit, clsSalesFormat), 12)
            temp0 = "Year Total"
            Prnt()
            objWriter.WriteLine("")

            ' A department section is printed only when its year sales are nonzero. A department
            ' with no year sales is left out even if its shift or month figures are nonzero.
            For clsTmpI = 0 To 99
                If clsTotalCostYear(clsTmpI) <> 0 Then
                    If clsTmpI = 0 Then
                        objWriter.WriteLine(("Unspecified Dept:"))
                    Else
                        ' The clssDeptName entries are changed in place. The name is cut to 20
                        ' characters, a blank name becomes "Department n", and then it is wrapped
                        ' as "Dept n - name:". Later readers of the array see this decorated text.
                        ' These header lines go straight to objWriter, so they are not held to
                        ' Prnt's 24-character label width.
                        If Len(clssDeptName(clsTmpI)) > 20 Then
                            clssDeptName(clsTmpI) = Strings.Left(clssDeptName(clsTmpI), 20)
                        End If
                        If Trim(clssDeptName(clsTmpI)) = "" Then
                            clssDeptName(clsTmpI) = ("Department " & clsTmpI.ToString)
                        End If
                        clssDeptName(clsTmpI) = ("Dept " & clsTmpI.ToString & " - " & clssDeptName(clsTmpI) & ":")
                        objWriter.WriteLine((clssDeptName(clsTmpI)))
                    End If
                    temp1.Value = RSet(VB6.Format(clsTotalCostShift(clsTmpI), clsSalesFormat), 12)
                    temp2.Value = RSet(VB6.Format(clsDaySales(clsTmpI), clsSalesFormat), 12)
                    ' Profit for each period is that department's sales minus its cost. For
                    ' example, 500.00 sales and 320.00 cost give 180.00.
                    temp3.Value = RSet(VB6.Format(clsTotalCostShift(clsTmpI) - clsDaySales(clsTmpI), clsSalesFormat), 12)
                    temp0 = "Shift/Day"
                    Prnt()
                    temp1.Value = RSet(VB6.Format(clsTotalCostMonth(clsTmpI), clsSalesFormat), 12)
                    temp2.Value = RSet(VB6.Format(clsMonthSales(clsTmpI), clsSalesFormat), 12)
                    temp3.Value = RSet(VB6.Format(clsTotalCostMonth(clsTmpI) - clsMonthSales(clsTmpI), clsSalesFormat), 12)
                    temp0 = "Month"
                    Prnt()
                    temp1.Value = RSet(VB6.Format(clsTotalCostYear(clsTmpI), clsSalesFormat), 12)
                    temp2.Value = RSet(VB6.Format(clsYearSales(clsTmpI), clsSalesFormat), 12)
                    temp3.Value = RSet(VB6.Format(clsTotalCostYear(clsTmpI) - clsYearSales(clsTmpI), clsSalesFormat), 12)
                    temp0 = "Year"
                    Prnt()
                    objWriter.WriteLine("")
                End If
            Next
        Else

            ' Totals are summed from unrounded slots and rounded once afterwards. Money is rounded
            ' to pubdecimals and quantity to sys(11) places, and quantity is printed with qFormat
            ' rather than the money pattern.
            For clsCount = 0 To 99
                clsTotalInventoryQty = clsTotalInventoryQty + clsInventoryCount(clsCount)
                clsTotalInventoryCost = clsTotalInventoryCost + clsRetailCost(clsCount)
                clsTotalInventoryRetail = clsTotalInventoryRetail + clsInventoryRetail(clsCount)
            Next

            clsTotalInventoryCost = Math.Round(clsTotalInventoryCost, pubdecimals, MidpointRounding.AwayFromZero)
            clsTotalInventoryRetail = Math.Round(clsTotalInventoryRetail, pubdecimals, MidpointRounding.AwayFromZero)
            clsTotalInventoryQty = Math.Round(clsTotalInventoryQty, sys(11), MidpointRounding.AwayFromZero)

            objWriter = New System.IO.StreamWriter(LocalPath & "\TempData\valuerpt.txt", False)
            objWriter.WriteLine(("INVENTORY VALUE REPORT - " & VB6.Format(Today, "long date")))
            objWriter.WriteLine(("Time: " & VB6.Format(TimeOfDay, "long time")))
            objWriter.WriteLine("")
            temp1.Value = RSet("QUANTITY", 12)
            temp2.Value = RSet("COST", 12)
            temp3.Value = RSet("RETAIL", 12)
            temp0 = ""
            Prnt()
            objWriter.WriteLine("")
            temp1.Value = RSet(VB6.Format(clsTotalInventoryQty, qFormat), 12)
            temp2.Value = RSet(VB6.Format(clsTotalInventoryCost, clsSalesFormat), 12)
            temp3.Value = RSet(VB6.Format(clsTotalInventoryRetail, clsSalesFormat), 12)
            temp0 = "Inventory Total"
            Prnt()
            objWriter.WriteLine("")
            For clsTmpI = 0 To 99
                ' Only departments with a positive summed quantity get a row. Each slot is rounded
                ' the same way as the totals before printing, so the printed rows may not add up
                ' exactly to the printed total.
                If clsInventoryCount(clsTmpI) > 0 Then
                    clsRetailCost(clsTmpI) = Math.Round(clsRetailCost(clsTmpI), pubdecimals, MidpointRounding.AwayFromZero)
                    clsInventoryRetail(clsTmpI) = Math.Round(clsInventoryRetail(clsTmpI), pubdecimals, MidpointRounding.AwayFromZero)
                    clsInventoryCount(clsTmpI) = Math.Round(clsInventoryCount(clsTmpI), sys(11), MidpointRounding.AwayFromZero)
                    temp1.Value = RSet(VB6.Format(clsInventoryCount(clsTmpI), qFormat), 12)
                    temp2.Value = RSet(VB6.Format(clsRetailCost(clsTmpI), clsSalesFormat), 12)
                    temp3.Value = RSet(VB6.Format(clsInventoryRetail(clsTmpI), clsSalesFormat), 12)
                    If clsTmpI = 0 Then
                        ' The label for slot 0 comes out as "Unspecified Dept 0". For other slots,
                        ' "n-" plus a name of at most 20 characters is at most 23 characters for n
                        ' up to 99, so it fits Prnt's 24-character label column.
                        temp0 = "Unspecified Dept " & clsTmpI.ToString
                    Else
                        If Len(clssDeptName(clsTmpI)) > 20 Then
                            clssDeptName(clsTmpI) = Strings.Left(clssDeptName(clsTmpI), 20)
                        End If
                        If Trim(clssDeptName(clsTmpI)) = "" Then
                            clssDeptName(clsTmpI) = ("Department " & clsTmpI.ToString)
                        End If
                        temp0 = clsTmpI.ToString & "-" & clssDeptName(clsTmpI)
                    End If
                    Prnt()
                End If
            Next
        End If

        ' The writer is closed for either report, so the file is complete before the caller opens
        ' it in a viewer.
        objWriter.Close()
        If clsTax = 1 Then
            Dim clsI As Integer
            ' The six pass-back slots are cleared first, so any share that is not computed below
            ' reads as zero instead of a value left from an earlier run.
            For clsI = 0 To 5
                pubPassToFormInt(clsI) = 0
            Next clsI
            ' Slots 0 to 2 hold the department's sales as a percentage of total sales for shift,
            ' month and year. For example, 250 out of 1000 gives 25. Each is computed only when
            ' the department's sales are positive.
            If clsTotalCostShift(WhichDept) > 0 Then
                pubPassToFormInt(0) = ((clsTotalCostShift(WhichDept) / clsTotalRSales) * 100)
            End If
            If clsTotalCostMonth(WhichDept) > 0 Then
                pubPassToFormInt(1) = ((clsTotalCostMonth(WhichDept) / clsTotalSSales) * 100)
            End If
            If clsTotalCostYear(WhichDept) > 0 Then
                pubPassToFormInt(2) = ((clsTotalCostYear(WhichDept) / clsTotalMSales) * 100)
            End If
            ' Slots 3 to 5 hold the department's profit as a percentage of total profit. Both the
            ' department profit and the total profit must be positive, which also avoids dividing
            ' by zero.
            If (clsTotalCostShift(WhichDept) - clsDaySales(WhichDept)) > 0 AndAlso clsTotalRProfit > 0 Then
                pubPassToFormInt(3) = ((clsTotalCostShift(WhichDept) - clsDaySales(WhichDept)) / clsTotalRProfit) * 100
            End If
            If (clsTotalCostMonth(WhichDept) - clsMonthSales(WhichDept)) > 0 AndAlso clsTotalSProfit > 0 Then
                pubPassToFormInt(4) = ((clsTotalCostMonth(WhichDept) - clsMonthSales(WhichDept)) / clsTotalSProfit) * 100
            End If
            If (clsTotalCostYear(WhichDept) - clsYearSales(WhichDept)) > 0 AndAlso clsTotalMProfit > 0 Then
                pubPassToFormInt(5) = ((clsTotalCostYear(WhichDept) - clsYearSales(WhichDept)) / clsTotalMProfit) * 100
            End If
            ' zPieC is shown modally, so it can read pubPassToFormInt and PassBackFromFormString,
            ' and it is disposed when it closes.
            zPieC.ShowDialog()
            zPieC.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Prnt writes one line: temp0 padded to 24 characters, then temp1, temp2 and temp3, each
    ''' followed by a single space except the last. With 12-character columns that is 24 + 12 + 1 +
    ''' 12 + 1 + 12 = 62 characters. A label longer than 24 characters is not cut and pushes the
    ''' columns right.
    ''' </summary>
    Private Sub Prnt()
        objWriter.WriteLine(temp0.PadRight(24) & temp1.Value & Space(1) & temp2.Value & Space(1) & temp3.Value)
    End Sub

    ''' <summary>
    ''' pwtest(91, 0) returning 1 stops the handler before anything runs. Department names are
    ''' loaded before GetProductInfo because the report reads clssDeptName.
    ''' </summary>
    Private Sub ProfitReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfitReportToolStripMenuItem.Click
        If pwtest(91, 0) = 1 Then Exit Sub
        Try
            Cursor.Current = Cursors.WaitCursor
            GetDeptNames2()
            GetProductInfo(0, 0)
            Windows.Forms.Cursor.Current = Cursors.Default
            ' sys(136) picks the viewer. 3 opens WordPad and 1 opens Notepad. 2 hands the file to
            ' the shell, so the program associated with .txt files opens it. Any other value
            ' starts regitpad.exe from LocalPath, passing the file path after a slash and then
            ' pubFont in quotes.
            If sys(136) = 3 Then
                Diagnostics.Process.Start("wordpad", LocalPath & "\TempData\profitrpt.txt")
            ElseIf sys(136) = 1 Then
                Diagnostics.Process.Start("notepad", LocalPath & "\TempData\profitrpt.txt")
            ElseIf sys(136) = 2 Then
                Diagnostics.Process.Start(LocalPath & "\TempData\profitrpt.txt")
            Else
                Diagnostics.Process.Start(LocalPath & "\regitpad.exe", "/" & (LocalPath & "\TempData\profitrpt.txt").Replace("\"c, IO.Path.DirectorySeparatorChar) & " /"" " & pubFont & """")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + vbNewLine + vbNewLine + "At:   REOne-42", "BriraRo Error Message")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' This follows the same steps as the profit handler but passes report code 1 and opens
    ''' valuerpt.txt. It uses the same pwtest(91, 0) check.
    ''' </summary>
    Private Sub InventoryValueReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InventoryValueReportToolStripMenuItem.Click
        If pwtest(91, 0) = 1 Then Exit Sub
        Try
            Cursor.Current = Cursors.WaitCursor
            GetDeptNames2()
            GetProductInfo(1, 0)
            Windows.Forms.Cursor.Current = Cursors.Default
            If sys(136) = 3 Then
                Diagnostics.Process.Start("wordpad", LocalPath & "\TempData\valuerpt.txt")
            ElseIf sys(136) = 1 Then
                Diagnostics.Process.Start("notepad", LocalPath & "\TempData\valuerpt.txt")
            ElseIf sys(136) = 2 Then
                Diagnostics.Process.Start(LocalPath & "\TempData\valuerpt.txt")
            Else
                Diagnostics.Process.Start(LocalPath & "\regitpad.exe", "/" & (LocalPath & "\TempData\valuerpt.txt").Replace("\"c, IO.Path.DirectorySeparatorChar) & " /"" " & pubFont & """")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + vbNewLine + vbNewLine + "At:   REOne-43", "BriraRo Error Message")
        Finally
            Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub ExitToCashRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToCashRegisterToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' pwtest(93, 0) returning 1 blocks this item. Otherwise zQuickInventory is shown modally and
    ''' disposed after it closes.
    ''' </summary>
    Private Sub ToolStripMenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem13.Click
        If pwtest(93, 0) = 1 Then Exit Sub
        zQuickInventory.ShowDialog()
        zQuickInventory.Dispose()
    End Sub

    ''' <summary>
    ''' pwtest(88, 0) returning 1 blocks this item. GetAllSYSVariables(2) runs before sys(96) and
    ''' sys(98) are read. If either of them is 1, MsgCommon(8) is shown and the handler exits.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        If pwtest(88, 0) = 1 Then Exit Sub
        Call GetAllSYSVariables(2)
        If sys(96) = 1 Or sys(98) = 1 Then
            Call MsgCommon(8)
            Exit Sub
        End If
    End Sub

End Class
