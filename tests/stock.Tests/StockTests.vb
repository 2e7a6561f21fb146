Imports System.Drawing
Imports System.Reflection
Imports stock

Public Class StockTests
    ''' <summary>
    ''' Path of the Inventory.db3 file inside the POSData folder most recently built by Folder;
    ''' Codes and the assertions query it.
    ''' </summary>
    Private Shared Inv As String

    ''' <summary>A fresh POSData with four products (one a service item) and the program's paths set to it.</summary>
    Private Shared Function Folder() As String
        Dim f = FreshFolder()
        ' Every path global points into the fresh folder, so the program's own code reads and
        ' writes the seeded databases.
        LocalPath = f : POSPath = f & "POSData/" : pubConnection = "Data Source=" & POSPath
        Inv = POSPath & "Inventory.db3"
        ' S9 has TypeCode 1, so it stays out of the TypeCode=0 counts: three line items in all,
        ' and two in department 1 (A1 and C3).
        Sql(Inv, "INSERT INTO Products(ProductCode,DescriptionOne,InventoryQuantity,Location,SKU,TypeCode,DepartmentNumber) VALUES " &
            "('A1','Apple',10,'L1','s1',0,1),('B2','Bread',-2,'L2','s2',0,2),('C3','Cheese',0,'L1','s3',0,1),('S9','Service',0,'','',1,1)")
        ' Vsys 12001 holds the name of department 1, which shows up as "1-Fruit" in the status
        ' report and as "Fruit" in the department count's title.
        Sql(POSPath & "RPOS.db3", "UPDATE Variables SET StringVar='Fruit' WHERE Vsys=12001")
        createStockTable()
        ' Setting the default DBMain instance to Nothing makes the next access to My.Forms.DBMain
        ' build a new grid form, so no grid carries over between tests.
        stock.My.MyProject.Forms.DBMain = Nothing
        ' Clears the shared globals that earlier tests or forms may have set, so each test starts
        ' with no open count and no pending form results.
        pubSessionInProgress = 0 : PassBackFromFormByte = 0 : PassBackFromFormString = "" : pubShowView = ""
        Return f
    End Function

    ''' <summary>An open count (books 10, -2, 5; counted 12, 0, 0) shown in the count grid.</summary>
    Private Shared Function Grid() As DBMain
        Folder()
        Sql(Inv, "INSERT INTO Stock(ProductCode,Description,StockPerBooks,StockPerInventory,Location,SKU) VALUES " &
            "('A1','Apple',10,12,'L1','s1'),('B2','Bread',-2,0,'L2','s2'),('C3','Cheese',5,0,'L1','s3')")
        ' The same 50 and 101 that AnOpenCountIsResumedAtStart stores in Vsys 141 to mark a count
        ' open.
        pubSessionInProgress = 50 : pubSessionDeptNum = 101
        Dim form = stock.My.MyProject.Forms.DBMain
        form.Show()
        ' Lets the form finish its Load and Shown work, including filling dgv from the Stock
        ' table, before the test reads the grid.
        Application.DoEvents()
        Return form
    End Function

    Private Shared Sub Fire(form As Form, handler As String)
        ' Calls a private event handler by reflection, with the form as sender. If the name
        ' doesn't match, GetMethod returns Nothing and the Invoke call throws.
        form.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {form, EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Returns the Stock table's product codes, sorted and comma-joined, for example "A1,B2,C3". An
    ''' empty table gives "".
    ''' </summary>
    Private Shared Function Codes() As String
        Dim list As New List(Of String)
        Using db As New System.Data.SQLite.SQLiteConnection("Data Source=" & Inv)
            db.Open()
            Using r = New System.Data.SQLite.SQLiteCommand("SELECT ProductCode FROM Stock ORDER BY ProductCode", db).ExecuteReader()
                While r.Read() : list.Add(r.GetString(0)) : End While
            End Using
        End Using
        Return String.Join(",", list)
    End Function

    ''' <summary>Answers the count grid that a start opens: notes its title and row count, then closes it.</summary>
    Private Shared Function CloseGrid(seen As List(Of String)) As Action(Of Form)
        ' BeginInvoke queues the work, so it runs once the grid's own message loop is pumping
        ' rather than before the form is up. Each entry in seen is "title|row count".
        Return Sub(f) f.BeginInvoke(Sub()
                                        seen.Add(f.Text & "|" & DirectCast(f, DBMain).dgv.RowCount)
                                        f.Close()
                                    End Sub)
    End Function

    ''' <summary>Answers a Save As box with the name already set in it.</summary>
    Private Shared ReadOnly SaveAs As Action(Of Form) =
        Sub(f) f.BeginInvoke(Sub() ModalAnswers.AllControls(f).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Save").PerformClick())

    <Fact>
    Public Sub StartsWithStartup()
        ' The application's main form must be the Startup form.
        Assert.IsType(Of Startup)(CreateMainForm(New stock.My.MyApplication()))
    End Sub

    <Fact>
    Public Sub NewCountForAllProductsCopiesTheInventoryItemsAndMarksTheCountOpen()
        Folder()
        Dim seen As New List(Of String)
        Using boxes As New ModalAnswers(CloseGrid(seen))
            Fire(New Startup(), "Button1_Click")
        End Using
        ' Only the TypeCode 0 products are copied. S9, the service item, is left out.
        Assert.Equal("A1,B2,C3", Codes())
        Assert.Equal({"Entire Database Inventory Session|3"}, seen)
        ' ByteVar 50 under Vsys 141 is the open-count marker that AnOpenCountIsResumedAtStart
        ' relies on.
        Assert.Equal(50L, Sql(POSPath & "RPOS.db3", "SELECT ByteVar FROM Variables WHERE Vsys=141"))
        ' A1 had InventoryQuantity 10 and nothing counted yet, and the expected difference is that
        ' 10 negated.
        Assert.Equal(-10D, Sql(Inv, "SELECT InvMinusBooks FROM Stock WHERE ProductCode='A1'"))
    End Sub

    <Fact>
    Public Sub DepartmentCountTakesOnlyThatDepartmentAndCancelOrBadInputStartsNothing()
        Folder()
        Dim seen As New List(Of String)
        ' Builds an answer for the department prompt that types the entry and presses its OK
        ' button.
        Dim dept = Function(entry As String) CType(Sub(f As Form) f.BeginInvoke(Sub()
                                                                                   DirectCast(f, DeptSession).TextBox1.Text = entry
                                                                                   DirectCast(f, DeptSession).Button1.PerformClick()
                                                                               End Sub), Action(Of Form))
        ' Three starts are answered in order: "x" is not a department number, the second is
        ' cancelled, and "1" is valid. The first two must leave Stock empty.
        Using boxes As New ModalAnswers(dept("x"), DialogResult.Cancel, dept("1"), CloseGrid(seen))
            Fire(New Startup(), "Button2_Click")
            Fire(New Startup(), "Button2_Click")
            Assert.Equal("", Codes())
            Fire(New Startup(), "Button2_Click")
        End Using
        ' Department 1 holds A1, C3 and S9. S9 is dropped because it is a service item.
        Assert.Equal("A1,C3", Codes())
        Assert.Equal({"Department: #1  Fruit Session|2"}, seen)
    End Sub

    <Fact>
    Public Sub LocationCountTakesOnlyThatLocation()
        Folder()
        Dim seen As New List(Of String)
        Using boxes As New ModalAnswers(CType(Sub(f As Form) f.BeginInvoke(Sub()
                                                                 DirectCast(f, LocateSession).TextBox1.Text = "L2"
                                                                 DirectCast(f, LocateSession).Button1.PerformClick()
                                                             End Sub), Action(Of Form)), CloseGrid(seen))
            Fire(New Startup(), "Button6_Click")
        End Using
        ' Only B2 is at location L2.
        Assert.Equal("B2", Codes())
        Assert.Equal({"Location Session  --  Location:  L2|1"}, seen)
    End Sub

    <Fact>
    Public Sub AnOpenCountIsResumedAtStart()
        Folder()
        ' Marks a count as open before startup. readRpos then loads those values into the
        ' program's globals.
        Sql(POSPath & "RPOS.db3", "UPDATE Variables SET ByteVar=50, IntegerVar=101 WHERE Vsys=141")
        readRpos()
        Dim seen As New List(Of String)
        Using boxes As New ModalAnswers(DialogResult.OK, CloseGrid(seen))
            Fire(New Startup(), "Startup_Shown")
            ' The first box must warn that a count is already in progress. Answering it OK resumes
            ' the grid, which shows 0 rows because Stock is still empty.
            Assert.StartsWith("Inventory Session in Process", boxes.Texts(0))
        End Using
        Assert.Equal({"Entire Database Inventory Session|0"}, seen)
    End Sub

    <Fact>
    Public Sub StatusReportCountsEachDepartmentIntoTempData()
        Folder()
        Using boxes As New ModalAnswers()
            Fire(New Startup(), "Button4_Click")
        End Using
        Dim report = File.ReadAllText(LocalPath & "TempData/deptrpt.txt")
        Assert.Contains("Total Number of Line Items (where TypeCode=0) in Database: 3", report)
        ' Department 1 counts two items, because the service item S9 is left out.
        Assert.Contains("1-Fruit" & Environment.NewLine & "Total Number of Line Items in Department: 2", report)
        ' B2, with InventoryQuantity -2, is the only negative item.
        Assert.Contains("Number of Line Items Showing a Negative Inventory Quantity: 1", report)
    End Sub

    <Fact>
    Public Sub SaveWritesTheEditedCountAndSaveAndExitCloses()
        Dim form = Grid()
        ' Column 3 is the counted quantity, the value shown as 12 for A1.
        form.dgv.CurrentCell = form.dgv(3, 0)
        form.dgv.BeginEdit(True)
        ' An emptied cell is taken as 0 with no message box and no row error.
        form.dgv.EditingControl.Text = ""
        Using boxes As New ModalAnswers()
            form.dgv.EndEdit()
            Assert.Empty(boxes.Texts)
        End Using
        Assert.Equal({0D, ""}, {form.dgv(3, 0).Value, form.dgv.Rows(0).ErrorText})
        form.dgv.CurrentCell = form.dgv(3, 1)
        form.dgv.BeginEdit(True)
        ' A non-numeric entry raises one message box, leaves the cell at 0 and sets the row's
        ' ErrorText.
        form.dgv.EditingControl.Text = "x"
        Using boxes As New ModalAnswers()
            form.dgv.EndEdit()
            Assert.Equal({"Please Enter a numeric value."}, boxes.Texts)
        End Using
        Assert.Equal({0D, "Must be a numeric data type."}, {form.dgv(3, 1).Value, form.dgv.Rows(1).ErrorText})
        form.dgv(3, 1).Value = 5D
        Using boxes As New ModalAnswers()
            Fire(form, "SaveToolStripMenuItem_Click")
            Assert.Equal({"Saved"}, boxes.Texts)
            ' This C3 edit comes after the plain Save, so only Save and Exit can have written it.
            form.dgv(3, 2).Value = 4D
            Fire(form, "SaveAndExitToolStripMenuItem_Click")
        End Using
        Assert.Equal(5D, Sql(Inv, "SELECT StockPerInventory FROM Stock WHERE ProductCode='B2'"))
        ' 5 counted minus -2 on the books gives 7.
        Assert.Equal(7D, Sql(Inv, "SELECT InvMinusBooks FROM Stock WHERE ProductCode='B2'"))
        Assert.Equal(4D, Sql(Inv, "SELECT StockPerInventory FROM Stock WHERE ProductCode='C3'"))
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub ExitWithUnsavedChangesAsksAndCancelKeepsTheGrid()
        Dim form = Grid()
        form.dgv(3, 0).Value = 1D
        ' The first Exit is answered Cancel and the form stays open. The second is answered OK and
        ' the form closes without saving, so A1 keeps its stored 12.
        Using boxes As New ModalAnswers(DialogResult.Cancel, DialogResult.OK)
            Fire(form, "ExitToolStripMenuItem_Click")
            Assert.False(form.IsDisposed)
            Fire(form, "ExitToolStripMenuItem_Click")
        End Using
        Assert.True(form.IsDisposed)
        Assert.Equal(12D, Sql(Inv, "SELECT StockPerInventory FROM Stock WHERE ProductCode='A1'"))
    End Sub

    <Fact>
    Public Sub ImportAddsTheFileCountsToTheGrid()
        Dim form = Grid()
        Dim counts = LocalPath & "counts.txt"
        ' The file holds one record per line as "code,count". ZZ is not in Stock, and the asserts
        ' only cover the two known codes.
        File.WriteAllText(counts, "A1,3" & vbCrLf & "C3,2.5" & vbCrLf & "ZZ,1" & vbCrLf)
        Using boxes As New ModalAnswers(CType(Sub(f As Form) f.BeginInvoke(Sub()
                                                                                Dim z = DirectCast(f, zInventorySync)
                                                                                ' Sets both the private file-name field and the text
                                                                                ' box. ImportReadsTheFileWhosePathIsTypedInTheBox
                                                                                ' shows the box alone is enough.
                                                                                z.GetType().GetField("myFileName", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(z, counts)
                                                                                z.TextBox1.Text = counts
                                                                                z.Button1.PerformClick()
                                                                            End Sub), Action(Of Form)))
            Fire(form, "ToolStripMenuItem1_Click")
            Assert.StartsWith("All record lengths tested correct.", boxes.Texts(1))
        End Using
        ' Imported counts are added to the existing ones: A1 goes from 12 + 3 to 15, and C3 from 0
        ' + 2.5 to 2.5.
        Assert.Equal(15D, Sql(Inv, "SELECT StockPerInventory FROM Stock WHERE ProductCode='A1'"))
        Assert.Equal(2.5D, Sql(Inv, "SELECT StockPerInventory FROM Stock WHERE ProductCode='C3'"))
        Assert.Equal(15D, form.dgv(3, 0).Value)
        form.Close()
    End Sub

    <Fact>
    Public Sub ImportRejectsRecordsWithTooManyOrTooFewFields()
        Folder()
        Sql(Inv, "INSERT INTO Stock(ProductCode,Description,StockPerBooks,StockPerInventory,Location,SKU) VALUES ('A1','Apple',10,0,'L1','s1')")
        ' Each file pairs a well-formed record with a bad one: three fields in one, a single field
        ' in the other. The final assert shows the good A1 record is not applied in either case.
        For Each bad In {"A1,1" & vbCrLf & "A1,2,3", "A1" & vbCrLf & "A1,1"}
            Dim counts = LocalPath & "counts.txt"
            File.WriteAllText(counts, bad & vbCrLf)
            Dim z As New zInventorySync()
            z.Show()
            z.GetType().GetField("myFileName", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(z, counts)
            z.TextBox1.Text = counts
            Using boxes As New ModalAnswers()
                z.Button1.PerformClick()
                Assert.Matches("(To many|Not enough) fields in record", boxes.Texts.Single())
            End Using
            z.Close()
        Next
        Assert.Equal(0D, Sql(Inv, "SELECT StockPerInventory FROM Stock WHERE ProductCode='A1'"))
    End Sub

    <Fact>
    Public Sub PrintSendsTheGridToTheReportPrinter()
        ' A one-second margin before the start time, so the printout lookup can't miss output
        ' written in the same second.
        Dim started = Date.UtcNow.AddSeconds(-1)
        Dim form = Grid()
        pubReportPrinter = "PDF" : pubReceiptPrinter = ""
        Using boxes As New ModalAnswers()
            Fire(form, "PrintToolStripMenuItem_Click")
            Assert.Empty(boxes.Texts)
        End Using
        form.Close()
        Dim text = Printed("Cheese", started).DefaultIfEmpty("").First()
        ' B2's line shows books -2, counted 0 and the difference 2.
        Assert.Matches("B2 +Bread +-2 +0 +2", text)
    End Sub

    <Fact>
    Public Sub ExportWritesTheChosenColumnsToCsv()
        Dim form = Grid()
        Dim csv = LocalPath & "out.csv"
        form.SaveFileDialog1.FileName = csv
        Using boxes As New ModalAnswers(CType(Sub(f As Form) f.BeginInvoke(Sub()
                                                                                Dim x = DirectCast(f, ExportFields)
                                                                                For i = 0 To x.CheckedListBox1.Items.Count - 1
                                                                                    ' Ticks only the first and fourth fields, which
                                                                                    ' become ProductCode and StockPerInventory in the
                                                                                    ' export query.
                                                                                    x.CheckedListBox1.SetItemChecked(i, i = 0 Or i = 3)
                                                                                Next
                                                                                x.Button1.PerformClick()
                                                                            End Sub), Action(Of Form)), SaveAs)
            Fire(form, "ToolStripMenuItem6_Click")
            Assert.Equal("SELECT ProductCode,StockPerInventory FROM Stock", pubpassXportSQL)
        End Using
        Assert.StartsWith("ProductCode,StockPerInventory" & vbLf & "A1,12", File.ReadAllText(csv))
        ' Exporting must not change the grid's seven columns.
        Assert.Equal(7, form.dgv.ColumnCount)
        Using boxes As New ModalAnswers(DialogResult.Cancel)
            Fire(form, "ToolStripMenuItem6_Click")
            ' A cancelled field choice leaves the export query empty.
            Assert.Equal("", pubpassXportSQL)
        End Using
        form.Close()
    End Sub

    ''' <summary>
    ''' Typed variant of the answers above. It queues an action that receives the dialog already
    ''' cast to T.
    ''' </summary>
    Private Shared Function Choose(Of T As Form)(act As Action(Of T)) As Action(Of Form)
        Return Sub(f) f.BeginInvoke(Sub() act(DirectCast(f, T)))
    End Function

    <Fact>
    Public Sub ViewShowsOnlyTheChosenRows()
        Dim form = Grid()
        Using boxes As New ModalAnswers(Choose(Of DBChoice)(Sub(c)
                                                                c.RadioButton7.Checked = True
                                                                c.Button1.PerformClick()
                                                            End Sub))
            Fire(form, "ReportsToolStripMenuItem_Click")
            Assert.Equal("Row Count: 1", boxes.Texts(1))
        End Using
        Assert.Equal("C3", form.dgv(0, 0).Value)
        ' C3, with 5 on the books and 0 counted, is the only row whose books exceed its count.
        ' RadioButton7 keeps just that row and the title records the choice.
        Assert.EndsWith("Viewing: (>)", form.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub UpdateDbTableWritesCountsToProductsByTheChosenMode()
        ' Each pass calls Grid, which re-runs Folder's seeding. Mode 1 uses the first radio
        ' choice, mode 2 the second, and mode 0 presses Button2, which closes the dialog after one
        ' box and changes nothing.
        For Each mode In {1, 2, 0}
            Dim form = Grid()
            Using boxes As New ModalAnswers(Choose(Of UpdateChoice)(Sub(u)
                                                                        u.RadioButton2.Checked = (mode = 2)
                                                                        If mode = 0 Then u.Button2.PerformClick() Else u.Button1.PerformClick()
                                                                    End Sub))
                Fire(form, "ToolStripMenuItem3_Click")
                Assert.Equal({1, 2, 2}(mode), boxes.Texts.Count)
                If mode > 0 Then Assert.Equal("Inventory Quantities Replaced/Updated:  " & {0, 3, 1}(mode), boxes.Texts(1))
            End Using
            form.Close()
            Dim quantities = {"A1", "B2", "C3"}.Select(Function(c) Sql(Inv, "SELECT InventoryQuantity FROM Products WHERE ProductCode=@p0", c).ToString())
            ' Mode 1 writes all three counts (12, 0, 0). Mode 2 changes only A1, the one row whose
            ' count is not zero.
            Assert.Equal({"10,-2,0", "12,0,0", "12,-2,0"}(mode), String.Join(",", quantities))
        Next
    End Sub

    <Fact>
    Public Sub EndSessionEmptiesStockAfterTwoConfirmations()
        Dim form = Grid()
        ' The first End Session gets OK and then Cancel at the second confirmation, so Stock must
        ' survive. The second gets two OKs.
        Using boxes As New ModalAnswers(DialogResult.OK, DialogResult.Cancel, DialogResult.OK, DialogResult.OK)
            Fire(form, "EndSessionToolStripMenuItem_Click")
            Assert.Equal("A1,B2,C3", Codes())
            Fire(form, "EndSessionToolStripMenuItem_Click")
        End Using
        Assert.Equal("", Codes())
        ' ByteVar is back to 0, so the next start won't offer to resume.
        Assert.Equal(0L, Sql(POSPath & "RPOS.db3", "SELECT ByteVar FROM Variables WHERE Vsys=141"))
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub NegativeBooksBecomeZeroAndShortagesTurnRed()
        Dim form = Grid()
        Fire(form, "ToolStripMenuItem4_Click")
        ' B2's books of -2 become 0, and so does its value in column 4.
        Assert.Equal({0D, 0D}, {form.dgv(2, 1).Value, form.dgv(4, 1).Value})
        form.ToolStripMenuItem5.Checked = True
        Fire(form, "ToolStripMenuItem5_Click")
        ' Only C3, counted 0 against 5 on the books, is red. After the previous step B2 shows 0
        ' against 0.
        Assert.Equal({False, False, True}, form.dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.DefaultCellStyle.ForeColor = Color.Red))
        form.Close()
    End Sub

    <Fact>
    Public Sub RowCountDeleteRowsAndResetRestore()
        Dim form = Grid()
        form.dgv.ClearSelection()
        form.dgv.Rows(0).Selected = True
        Using boxes As New ModalAnswers(DialogResult.OK, DialogResult.OK)
            Fire(form, "ToolStripMenuItem7_Click")
            Fire(form, "DeleteSelectedRowsToolStripMenuItem_Click")
            ' The reset asks first with "Changes will be lost." and, once answered OK, reloads all
            ' three rows, undoing the unsaved deletion.
            Fire(form, "ResetRestoreDBTableToolStripMenuItem_Click")
            Assert.Equal("Row Count: 3", boxes.Texts(0))
            Assert.StartsWith("Changes will be lost.", boxes.Texts(1))
            Assert.Equal(3, form.dgv.RowCount)
            form.dgv.Rows(0).Selected = True
            Fire(form, "DeleteSelectedRowsToolStripMenuItem_Click")
            Fire(form, "SaveToolStripMenuItem_Click")
            Fire(form, "SaveToolStripMenuItem_Click")
        End Using
        ' Only the deletion made after the reset reaches the database.
        Assert.Equal("B2,C3", Codes())
        form.Close()
    End Sub

    <Fact>
    Public Sub FindTopBottomAndFontSize()
        Dim form = Grid()
        ' "chee" answers the search prompt and matches Cheese regardless of case. No declines the
        ' follow-up question.
        Using boxes As New ModalAnswers("chee", DialogResult.No)
            Fire(form, "FindToolStripMenuItem1_Click")
            Assert.Equal("Find Next Occurrence?", boxes.Texts(1))
        End Using
        Assert.Equal(2, form.dgv.CurrentCell.RowIndex)
        ' Button5 moves to the first row and Button3 to the last.
        Fire(form, "ToolStripButton5_Click")
        Assert.Equal(0, form.dgv.CurrentCell.RowIndex)
        Fire(form, "ToolStripButton3_Click")
        Assert.Equal(2, form.dgv.CurrentCell.RowIndex)
        pubGridFont = 8
        ' Starting from 8, these two presses leave the grid's font at 10 points.
        Fire(form, "ToolStripButton7_Click")
        Fire(form, "ToolStripButton8_Click")
        Assert.Equal(10.0F, form.dgv.Rows(0).Cells(0).InheritedStyle.Font.Size)
        Fire(form, "ToolStripButton7_Click")
        Assert.True(form.dgv.Rows(0).Height >= form.dgv.Font.Height + 2) ' Mono draws no text taller than the row inside its border
        Fire(form, "ToolStripButton1_Click")
        ' Button1 stores the current font size in pubGridFont.
        Assert.Equal(10, pubGridFont)
        form.Close()
    End Sub

    <Fact>
    Public Sub AboutShowsVersionAndManualReportsItsAbsence()
        Dim form = Grid()
        Dim seen As String = ""
        Using boxes As New ModalAnswers(CType(Sub(f As Form)
                                                  seen = DirectCast(f, About).Label2.Text & " " & DirectCast(f, About).Label3.Text
                                                  f.Close()
                                              End Sub, Action(Of Form)))
            Fire(form, "AboutToolStripMenuItem_Click")
            Fire(form, "PDFManualToolStripMenuItem_Click")
            Assert.StartsWith("Your Windows needs an Association with .pdf files", boxes.Texts(1))
        End Using
        Assert.Equal("Version 2.3.2 Copyright 2017-2019", seen)
        form.Close()
    End Sub

    <Fact>
    Public Sub ImportReadsTheFileWhosePathIsTypedInTheBox()
        Dim form = Grid()
        Dim counts = LocalPath & "typed.txt"
        File.WriteAllText(counts, "A1,3" & vbCrLf)
        ' Sets only the text box and never the private file-name field. It closes the form itself
        ' if pressing Button1 didn't.
        Using boxes As New ModalAnswers(CType(Sub(f As Form) f.BeginInvoke(Sub()
                                                                                Dim z = DirectCast(f, zInventorySync)
                                                                                z.TextBox1.Text = counts
                                                                                z.Button1.PerformClick()
                                                                                If Not z.IsDisposed Then z.Close()
                                                                            End Sub), Action(Of Form)))
            Fire(form, "ToolStripMenuItem1_Click")
        End Using
        ' 12 already counted plus 3 from the typed file gives 15.
        Assert.Equal(15D, Sql(Inv, "SELECT StockPerInventory FROM Stock WHERE ProductCode='A1'"))
        form.Close()
    End Sub
End Class
