Imports PurchaseOrders

''' <summary>The PO grid's jobs (DBMain), each through its own menu items and buttons.</summary>
Public Class GridTests

    <Fact>
    Public Sub ReceiveAddsTheReceivedQuantityToStockOnce()
        Fresh()
        ' Worked numbers: stock starts at 2 and P1 orders 10 of A.
        Product("A", 2) : Line("P1", "A", 10)
        Dim grid = PO.Grid("P1", 1)
        ' Received is copied from ordered (10) before the inventory update.
        Press(grid.CopyQuanityOrderedToQuanityReceivedToolStripMenuItem)
        Using New ModalAnswers()
            Press(grid.UpdateInvenotryWithReceivedQuantityToolStripMenuItem)
            ' Pressed twice, yet stock ends at 12 (2 + 10) rather than 22, and the line is left
            ' with UpdateStatus 1.
            Press(grid.UpdateInvenotryWithReceivedQuantityToolStripMenuItem)
        End Using
        Assert.Equal(12D, Sql(Db("Inventory"), "SELECT InventoryQuantity FROM Products"))
        Assert.Equal(10D, Sql(Db("PO"), "SELECT QuantityReceived FROM PO"))
        Assert.Equal(1D, Sql(Db("PO"), "SELECT UpdateStatus FROM PO"))
    End Sub

    <Fact>
    Public Sub ReceiveSetsDueInsAndReplacesCost()
        Fresh()
        ' DueIn starts at 1 and the line orders 10 at a cost of 2.5.
        Product("A", 2, dueIn:=1) : Line("P1", "A", 10, cost:=2.5D)
        Dim grid = PO.Grid("P1", 1)
        Using New ModalAnswers()
            Press(grid.ZeroQuanityReceivedColumnToolStripMenuItem)
            ' ToolStripMenuItem19 adds the 10 ordered to DueIn (1 to 11); ToolStripMenuItem20 then
            ' brings it to 10.
            Press(grid.ToolStripMenuItem19)
            Assert.Equal(11D, Sql(Db("Inventory"), "SELECT DueIn FROM Products"))
            Press(grid.ToolStripMenuItem20)
            Assert.Equal(10D, Sql(Db("Inventory"), "SELECT DueIn FROM Products"))
            ' ToolStripMenuItem4 copies the line's 2.5 cost over the product's CurrentCost.
            Press(grid.ToolStripMenuItem4)
        End Using
        Assert.Equal(2.5D, Sql(Db("Inventory"), "SELECT CurrentCost FROM Products"))
    End Sub

    <Fact>
    Public Sub EditsAreSavedAndSaveAndExitCloses()
        Fresh()
        Line("P1", "A", 10) : Line("P1", "B", 2)
        Dim grid = PO.Grid("P1")
        grid.dgv.CurrentCell = grid.dgv.Rows(1).Cells(5)
        grid.dgv.BeginEdit(True)
        ' Clearing the quantity cell (column 5) is accepted with no message and shows 0 with no
        ' row error.
        grid.dgv.EditingControl.Text = ""
        Using boxes As New ModalAnswers()
            grid.dgv.EndEdit()
            Assert.Empty(boxes.Texts)
        End Using
        Assert.Equal({"0", ""}, {grid.dgv.Rows(1).Cells(5).FormattedValue, grid.dgv.Rows(1).ErrorText})
        grid.dgv.CurrentCell = grid.dgv.Rows(0).Cells(5)
        grid.dgv.BeginEdit(True)
        ' Non-numeric text raises one message box, sets the row's ErrorText and leaves the cell at
        ' 0.
        grid.dgv.EditingControl.Text = "x"
        Using boxes As New ModalAnswers()
            grid.dgv.EndEdit()
            Assert.Equal({"Please Enter a numeric value."}, boxes.Texts)
        End Using
        Assert.Equal({"0", "Must be a numeric data type."}, {grid.dgv.Rows(0).Cells(5).FormattedValue, grid.dgv.Rows(0).ErrorText})
        ' Setting Value directly skips the editor's checks.
        grid.dgv.Rows(0).Cells(5).Value = 7
        Using New ModalAnswers()
            Press(grid.SaveToolStripButton)
            grid.dgv.Rows(1).Cells(5).Value = 3
            ' Two saves with a change between them must update the same two rows, so the count
            ' stays 2; ToolStripMenuItem11 then saves and hides the grid.
            Press(grid.SaveToolStripButton)
            Press(grid.ToolStripMenuItem11)
        End Using
        Assert.Equal(7D, Ordered("P1", "A"))
        Assert.Equal(3D, Ordered("P1", "B"))
        Assert.Equal(2L, Sql(Db("PO"), "SELECT COUNT(*) FROM PO"))
        Assert.False(grid.Visible)
    End Sub

    <Fact>
    Public Sub LookupAddsTheChosenProduct()
        Fresh()
        Product("A", 1) : Product("B", 1, cost:=4) : Line("P1", "A", 10)
        Dim listed = 0
        ' The first lookup window filters on B, records how many rows it lists and confirms; the
        ' second is closed with Button2. B's cost of 4 must carry to the new line, added with
        ' quantity 1.
        Using New ModalAnswers(New Action(Of Form)(Sub(f)
                                                       DirectCast(f, ProductLookup).TextBox1.Text = "B"
                                                       listed = DirectCast(f, ProductLookup).DataGridView1.Rows.Count
                                                       Press(DirectCast(f, ProductLookup).Button1)
                                                   End Sub),
                               New Action(Of Form)(Sub(f) Press(DirectCast(f, ProductLookup).Button2)))
            Press(PO.Grid("P1").ToolStripMenuItem17)
        End Using
        Assert.Equal(1, listed)
        Assert.Equal(1D, Ordered("P1", "B"))
        Assert.Equal(4D, Sql(Db("PO"), "SELECT CostPerItem FROM PO WHERE ProductCode='B'"))
    End Sub

    <Fact>
    Public Sub ZeroQuantityLinesOfThisPOAreDeleted()
        Fresh()
        ' P2's zero line must survive, so deletion covers only the open PO; Yes answers the
        ' confirmation.
        Line("P1", "A", 0) : Line("P1", "B", 2) : Line("P2", "A", 0)
        Using New ModalAnswers(DialogResult.Yes)
            Press(PO.Grid("P1").ToolStripMenuItem22)
        End Using
        Assert.Null(Ordered("P1", "A"))
        Assert.Equal(2D, Ordered("P1", "B"))
        Assert.Equal(0D, Ordered("P2", "A"))
    End Sub

    <Fact>
    Public Sub TotalCountSumFindAndNavigation()
        Fresh()
        ' Worked numbers: the total is 10 × 2.5 + 2 × 1.25 = 27.50, the row count is 2, and
        ' summing column 5 gives 10 + 2 = 12.00.
        Line("P1", "A", 10, cost:=2.5D) : Line("P1", "B", 2, cost:=1.25D)
        Dim grid = PO.Grid("P1")
        ' Answers in order: three OK boxes for total, count and sum, then B typed for the find,
        ' and No for the last prompt.
        Using answers As New ModalAnswers(DialogResult.OK, DialogResult.OK, DialogResult.OK, "B", DialogResult.No)
            Press(grid.ToolStripMenuItem12)
            Press(grid.ToolStripMenuItem10)
            grid.dgv.CurrentCell = grid.dgv.Rows(0).Cells(5)
            Press(grid.SumCurrentColumnToolStripMenuItem)
            Press(grid.ToolStripButton5)
            Assert.Equal(1, grid.dgv.CurrentCell.RowIndex)
            Press(grid.GoToFirstRecordToolStripMenuItem)
            Assert.Equal(0, grid.dgv.CurrentCell.RowIndex)
            Press(grid.GoToToolStripMenuItem)
            Assert.Equal(1, grid.dgv.CurrentCell.RowIndex)
            Assert.Equal({"27.50", "There are 2 line items (rows) in this Purchase Order.", "12.00"}, answers.Texts.Take(3))
        End Using
    End Sub

    <Fact>
    Public Sub DeletedRowsComeBackOnResetAndGoOnSave()
        Fresh()
        Line("P1", "A", 10) : Line("P1", "B", 2)
        Dim grid = PO.Grid("P1")
        grid.dgv.Rows(0).Selected = True
        ' Deleting removes the selected row from the grid only; ToolStripButton6 reloads both rows
        ' from the database.
        Press(grid.DeleteCurrentRowToolStripMenuItem)
        Assert.Equal(1, grid.dgv.Rows.Count)
        Press(grid.ToolStripButton6)
        Assert.Equal(2, grid.dgv.Rows.Count)
        grid.dgv.Rows(0).Selected = True
        Press(grid.ToolStripMenuItem3)
        Using New ModalAnswers()
            Press(grid.SaveToolStripMenuItem)
            ' Saving twice after the second delete removes A's line for good and leaves B's
            ' untouched.
            Press(grid.SaveToolStripMenuItem)
        End Using
        Assert.Null(Ordered("P1", "A"))
        Assert.Equal(2D, Ordered("P1", "B"))
    End Sub

    <Fact>
    Public Sub ShowsCurrentInventoryAndChangesTheFont()
        Fresh()
        Product("A", 6) : Line("P1", "A", 10)
        Dim grid = PO.Grid("P1")
        ' ToolStripMenuItem23 fills the CurrentInv column from the product's stock of 6.
        Press(grid.ToolStripMenuItem23)
        Assert.Equal(6D, grid.dgv.Rows(0).Cells("CurrentInv").Value)
        ' The first press gives 10 point; a second press must keep rows at least as tall as the
        ' font, and ToolStripButton8 returns to 10 point.
        Press(grid.ToolStripButton1)
        Assert.Equal(10.0!, grid.dgv.Rows(0).Cells(0).InheritedStyle.Font.Size)
        Press(grid.ToolStripButton1)
        Assert.True(grid.dgv.Rows(0).Height >= grid.dgv.Font.Height + 2) ' Mono draws no text taller than the row inside its border
        Press(grid.ToolStripButton8)
        Assert.Equal(10.0!, grid.dgv.Rows(0).Cells(0).InheritedStyle.Font.Size)
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersion()
        Fresh()
        Dim version = ""
        Using New ModalAnswers(New Action(Of Form)(Sub(f)
                                                       ' The About text is gathered from every control's
                                                       ' Text, so the check does not depend on which label
                                                       ' holds the version.
                                                       version = String.Join(" ", ModalAnswers.AllControls(f).Select(Function(c) c.Text))
                                                       f.Close()
                                                   End Sub))
            Press(PO.Grid("P1").AboutBriraRoToolStripMenuItem)
        End Using
        Assert.Contains("Version 2.8.2", version)
    End Sub

    <Fact>
    Public Sub ExportWritesTheChosenColumnsToCsv()
        Fresh()
        Line("P1", "A", 10) : Line("P2", "B", 1)
        Dim csv = Folder & "PO.csv"
        ' The field chooser is accepted as it opens, and the save dialog is answered with the CSV
        ' path.
        Using New ModalAnswers(New Action(Of Form)(Sub(f) Press(DirectCast(f, ExportFields).Button1)), PickFile(csv))
            Press(PO.Grid("P1").ToolStripMenuItem16)
        End Using
        Dim text = File.ReadAllText(csv)
        ' The header order is fixed, and the first data row begins with P1's line, its cost
        ' written with two decimals.
        Assert.StartsWith("ProductCode,Description,SalesUnit,SKU,CostPerItem,QuantityOrdered,PONumber,VendorCode" & vbLf & "A,Item A,EA,SKU-A,2.50,", text)
        Assert.Equal(8, text.Split({vbLf}, StringSplitOptions.None)(1).Split(","c).Length)
        ' Only the open PO's lines are exported, so P2's item is absent.
        Assert.DoesNotContain("Item B", text)
    End Sub

    <Fact>
    Public Sub PrintButtonPrintsTheGrid()
        Fresh()
        ' A unique PO number lets Printed find just this run's PDF, and Single fails on none or on
        ' several.
        Dim number = "PO-" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Line(number, "A", 10)
        pubReportPrinter = "PDF"
        Dim since = Date.UtcNow.AddSeconds(-1)
        Press(PO.Grid(number).PrintToolStripButton)
        Assert.Contains("Item A", Printed(number, since).Single())
    End Sub
End Class
