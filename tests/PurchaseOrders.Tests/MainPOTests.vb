Imports PurchaseOrders

''' <summary>The main menu's jobs, each through MainPO's own buttons.</summary>
Public Class MainPOTests

    <Fact>
    Public Sub StartsOnMainPO()
        ' The startup form is checked in-process, then the real executable is run under mono from
        ' the test output folder.
        Assert.IsType(Of MainPO)(CreateMainForm(New PurchaseOrders.My.MyApplication()))
        ' The program itself from its folder: MainPO's Load reads POSData and the menu stays up.
        Dim start As New ProcessStartInfo("mono", "PurchaseOrders.exe") With {.WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory,
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Using program = Process.Start(start)
            ' Both streams are read asynchronously, so a full pipe cannot stall the child while
            ' the test waits.
            Dim output = program.StandardOutput.ReadToEndAsync(), errors = program.StandardError.ReadToEndAsync()
            ' False here means the program was still running after 8 seconds, with its menu still
            ' up; it is then killed and waited on before its output is read.
            Assert.False(program.WaitForExit(8000))
            program.Kill()
            program.WaitForExit()
            ' Exception text on either stream fails the test.
            Assert.DoesNotContain("Exception", output.Result & errors.Result)
        End Using
    End Sub

    <Fact>
    Public Sub NewPOByHandOpensItsGridAndAddsScannedItems()
        Fresh()
        Product("B", 1, cost:=1.75D)
        Dim title = ""
        ' Answers in order: PO number P1, the new-PO form set to RadioButton4 and run, the grid
        ' opened for P1 where ToolStripMenuItem14 adds a scanned item, B as the scanned code, and
        ' Cancel for the prompt after it.
        Using New ModalAnswers("P1", New Action(Of Form)(Sub(f)
                                                             DirectCast(f, NewPO).RadioButton4.Checked = True
                                                             Press(DirectCast(f, NewPO).Button1)
                                                         End Sub),
                               Later(Sub(f)
                                         title = f.Text
                                         Press(DirectCast(f, DBMain).ToolStripMenuItem14)
                                         f.Close()
                                     End Sub), "B", DialogResult.Cancel)
            Press(New MainPO().Button1)
        End Using
        Assert.Equal("Editing Purchase Order:  P1", title)
        ' The scanned line gets quantity 1 and product B's cost of 1.75.
        Assert.Equal(1D, Ordered("P1", "B"))
        Assert.Equal(1.75D, Sql(Db("PO"), "SELECT CostPerItem FROM PO WHERE ProductCode='B'"))
    End Sub

    <Fact>
    Public Sub NewPOWorkedOutFromReorderFieldsPicksLinesAtOrBelowTheirPoint()
        Fresh()
        Product("A", 2, reorder:=5, upTo:=20, inQtyOf:=6)           ' 18 short: three packs of 6
        Product("B", 8, reorder:=5, upTo:=20)                       ' above its reorder point
        Product("C", 1, reorder:=5, upTo:=20, dueIn:=10)            ' covered by its due-in
        Product("D", 0, reorder:=5, upTo:=20, typeCode:=1)          ' not a stocked item
        Product("E", 3, reorder:=5)                                 ' no order-up-to: quantity 0
        Product("F", 4, reorder:=5, upTo:=10, inQtyOf:=4, dueIn:=1) ' 5 short: two packs of 4
        pubOrderorReceive = 1 ' as a Receive PO leaves it
        Dim title = ""
        ' Answers in order: PO number P2, the new-PO form set to RadioButton3 and RadioButton1 and
        ' run, an OK box, the opened grid whose title is kept, and a final Cancel.
        Using New ModalAnswers("P2", Later(Sub(f)
                                               Dim form = DirectCast(f, NewPO)
                                               form.RadioButton3.Checked = True
                                               form.RadioButton1.Checked = True
                                               Press(form.Button1)
                                           End Sub), DialogResult.OK, New Action(Of Form)(Sub(f)
                                                                                              title = f.Text
                                                                                              f.Close()
                                                                                          End Sub), DialogResult.Cancel)
            Press(New MainPO().Button1)
        End Using
        Assert.Equal("Editing Purchase Order:  P2", title)
        ' Only A, E and F get lines, three rows in all; E's line is still written, with quantity
        ' 0.
        Assert.Equal(18D, Ordered("P2", "A"))
        Assert.Equal(0D, Ordered("P2", "E"))
        Assert.Equal(8D, Ordered("P2", "F"))
        Assert.Equal(3L, Sql(Db("PO"), "SELECT COUNT(*) FROM PO"))
    End Sub

    <Fact>
    Public Sub EditAndReceiveOpenTheChosenPO()
        Fresh()
        Line("P1", "A", 10) : Line("P3", "B", 1) : Line("P3", "C", 1)
        Dim titles As New List(Of String)
        Dim choose As Action(Of Form) = Sub(f)
                         ' Index 1 is the second PO listed, P3, which has two lines; the same
                         ' choice serves both Edit and Receive.
                         DirectCast(f, SelectPO).ListBox1.SelectedIndex = 1
                         Press(DirectCast(f, SelectPO).Button1)
                     End Sub
        Dim look As Action(Of Form) = Sub(f)
                       ' Each opened grid is recorded by title and row count, then closed so the
                       ' next button can run.
                       titles.Add(f.Text & " " & DirectCast(f, DBMain).dgv.Rows.Count)
                       f.Close()
                   End Sub
        Using New ModalAnswers(choose, look, choose, look)
            Dim main As New MainPO
            Press(main.Button2)
            Press(main.Button3)
        End Using
        ' The title prefix shows which of the two buttons opened the grid.
        Assert.Equal({"Editing Purchase Order:  P3 2", "Receiving Purchase Order:  P3 2"}, titles)
    End Sub

    <Fact>
    Public Sub DeletePORemovesOnlyThatPO()
        Fresh()
        Line("P1", "A", 10) : Line("P1", "B", 1) : Line("P3", "B", 1)
        ' SelectPO is accepted with its default choice, which here deletes P1; Yes confirms and OK
        ' closes the last box.
        Using New ModalAnswers(New Action(Of Form)(Sub(f) Press(DirectCast(f, SelectPO).Button1)), DialogResult.Yes, DialogResult.OK)
            Press(New MainPO().Button5)
        End Using
        Assert.Equal(0L, Sql(Db("PO"), "SELECT COUNT(*) FROM PO WHERE PONumber='P1'"))
        Assert.Equal(1L, Sql(Db("PO"), "SELECT COUNT(*) FROM PO WHERE PONumber='P3'"))
    End Sub

    <Fact>
    Public Sub ManageDueInsZeroesOneVendor()
        Fresh()
        Product("A", 1, dueIn:=5, vendor:="V1") : Product("B", 1, dueIn:=7, vendor:="V2")
        Using New ModalAnswers(Later(Sub(f)
                                         Dim form = DirectCast(f, DueIn)
                                         ' RadioButton1 with the second vendor listed, V2, zeroes
                                         ' DueIn only for that vendor's products: B drops from 7
                                         ' to 0 while A keeps 5.
                                         form.RadioButton1.Checked = True
                                         form.ListBox1.SelectedIndex = 1
                                         Press(form.Button1)
                                         f.Close()
                                     End Sub), DialogResult.OK)
            Press(New MainPO().Button6)
        End Using
        Assert.Equal(5D, Sql(Db("Inventory"), "SELECT DueIn FROM Products WHERE ProductCode='A'"))
        Assert.Equal(0D, Sql(Db("Inventory"), "SELECT DueIn FROM Products WHERE ProductCode='B'"))
    End Sub

    <Fact>
    Public Sub VendorAddressIsSavedAndShownAgain()
        Fresh()
        Product("A", 1, vendor:="V1")
        Dim pick = New Action(Of Form)(Sub(f) Press(DirectCast(f, SelectVendor).Button1))
        Dim shown = ""
        ' First visit: pick V1, type a first address line in VendorInfo, save, then OK. Second
        ' visit: pick V1 again and read what the form loads.
        Using New ModalAnswers(pick, Later(Sub(f)
                                               DirectCast(f, VendorInfo).TextBox1.Text = "Acme Supply"
                                               Press(DirectCast(f, VendorInfo).Button1)
                                               f.Close()
                                           End Sub), DialogResult.OK,
                               pick, New Action(Of Form)(Sub(f)
                                                             shown = DirectCast(f, VendorInfo).TextBox1.Text
                                                             f.Close()
                                                         End Sub))
            Dim main As New MainPO
            Press(main.Button4)
            Press(main.Button4)
        End Using
        Assert.Equal("Acme Supply", Sql(Db("PO"), "SELECT Line1 FROM Vendors WHERE VendorCode='V1'"))
        Assert.Equal("Acme Supply", shown)
    End Sub

    <Fact>
    Public Sub CompanyInfoKeepsTheHeaderLines()
        Fresh()
        Using New ModalAnswers(Later(Sub(f)
                                         DirectCast(f, CompanyInfo).TextBox1.Text = "My Shop"
                                         Press(DirectCast(f, CompanyInfo).Button1)
                                         f.Close()
                                     End Sub), DialogResult.OK)
            Press(New MainPO().Button8)
        End Using
        ' The stored default is blanked first, so the reload below must read the saved header line
        ' back from storage.
        pubStatementDefaults(0) = ""
        Call New CompanyInfo().GetCompanyDefaults()
        Assert.Equal("My Shop", pubStatementDefaults(0))
    End Sub

    <Fact>
    Public Sub PrintPOShowsHeaderVendorAndTheChosenLayout()
        Fresh()
        Dim po = "PO-" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Line(po, "A", 10) : Product("A", 1, vendor:="V1")
        ' The vendor and company rows supply the header and vendor text the printout is checked
        ' for.
        Sql(Db("PO"), "INSERT INTO Vendors (VendorCode, Line1) VALUES ('V1', 'Acme Supply')")
        Sql(Db("PO"), "INSERT INTO Company (CompanyID, Line1) VALUES (1, 'My Shop')")
        ' The stored printer variable is pointed at the PDF printer, then the variables and
        ' company defaults are reloaded, so the print job ends up as a file Printed can find.
        Sql(Db("RPOS"), "UPDATE Variables SET StringVar='PDF' WHERE Vsys=10098")
        GetAllAlphaVariables(0)
        Call New CompanyInfo().GetCompanyDefaults()
        Dim since = Date.UtcNow.AddSeconds(-1)
        ' SelectPO is accepted as it opens, then zAR2 previews, picks a vendor, prints, picks a
        ' layout and prints again; the remaining answers (Cancel, the vendor pick and the
        ' RadioButton6 layout) are used in turn by those presses.
        Using answers As New ModalAnswers(New Action(Of Form)(Sub(f) Press(DirectCast(f, SelectPO).Button1)),
                                          Later(Sub(f)
                                                    Dim form = DirectCast(f, zAR2)
                                                    Press(form.btnPreview)
                                                    Press(form.Button1)
                                                    Press(form.btnPrint)
                                                    Press(form.Button2)
                                                    Press(form.btnPrint)
                                                    f.Close()
                                                End Sub), DialogResult.Cancel,
                                          New Action(Of Form)(Sub(f) Press(DirectCast(f, SelectVendor).Button1)),
                                          New Action(Of Form)(Sub(f)
                                                                  DirectCast(f, Templates).RadioButton6.Checked = True
                                                                  Press(DirectCast(f, Templates).Button1)
                                                              End Sub))
            Press(New MainPO().Button9)
            ' Five answers used means each dialog in the chain opened once.
            Assert.Equal(5, answers.Texts.Count)
        End Using
        ' Two PDFs are expected: one laid out by product code, with header, vendor, extended
        ' prices and total but no SKU, and one showing the SKU without the product-code heading.
        Dim pages = Printed(po, since, 2)
        Dim byCode = pages.Single(Function(t) t.Contains("Product Code"))
        Assert.Single(pages, Function(t) t.Contains("SKU-A") AndAlso Not t.Contains("Product Code"))
        Assert.Contains("My Shop", byCode) : Assert.Contains("Acme Supply", byCode) : Assert.DoesNotContain("SKU-A", byCode)
        Assert.Contains("Extended", byCode) : Assert.Contains("Purchase Order Total", byCode)
    End Sub

    <Fact>
    Public Sub PrintPOVendorWithNoSavedAddressDoesNotKeepTheLastVendorsAddress()
        Fresh()
        Product("A", 1, vendor:="V1") : Product("B", 1, vendor:="V2")
        Sql(Db("PO"), "INSERT INTO Vendors (VendorCode, Line1) VALUES ('V1', 'Acme Supply')")
        ' pick(0) chooses V1, which has a saved address, and pick(1) chooses V2, which has none.
        Dim pick = Function(index As Integer) New Action(Of Form)(Sub(f)
                                                                      DirectCast(f, SelectVendor).ListBox1.SelectedIndex = index
                                                                      Press(DirectCast(f, SelectVendor).Button1)
                                                                  End Sub)
        Dim shown As New List(Of String)
        Using answers As New ModalAnswers(pick(0), pick(1))
            Using form As New zAR2
                Press(form.Button1)
                shown.Add(form.TextBox12.Text)
                Press(form.Button1)
                shown.Add(form.TextBox12.Text)
            End Using
            Assert.Equal(2, answers.Texts.Count)
        End Using
        ' After V2 the address box is empty, not left holding V1's line.
        Assert.Equal({"Acme Supply", ""}, shown)
    End Sub
End Class
