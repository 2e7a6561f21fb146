Imports ConvertAccess2SQL

''' <summary>
''' Tests that drive the converter form through its two folder boxes, its three table check boxes
''' and Button1.
''' </summary>
Public Class Form1Tests

    <Fact>
    Public Sub StartsWithForm1AndItsLoadRuns()
        ' The form comes from the application object's own CreateMainForm, so the test sees the
        ' form the program really starts with.
        Dim form = CreateMainForm(New ConvertAccess2SQL.My.MyApplication())
        Assert.IsType(Of Form1)(form)
        form.Show()
        Application.DoEvents()
        Assert.StartsWith("For Copying Ralvatra POS", DirectCast(form, Form1).Label9.Text)
        form.Close()
    End Sub

    ''' <summary>
    ''' Shown before filling so the controls and Load exist; TextBox1 points at the shared testdata
    ''' folder beside the suite, TextBox2 at the target, and the three boxes pick products,
    ''' customers and employees.
    ''' </summary>
    Private Shared Function Converter(target As String, products As Boolean, customers As Boolean, employees As Boolean) As Form1
        Dim form As New Form1()
        form.Show()
        form.TextBox1.Text = Path.Combine(SuiteRoot(), "..", "shared", "testdata")
        form.TextBox2.Text = target
        form.CheckBox1.Checked = products
        form.CheckBox2.Checked = customers
        form.CheckBox3.Checked = employees
        Return form
    End Function

    <Fact>
    Public Sub BeginCopiesTheCheckedAccessTablesIntoInventory()
        Dim db = FreshFolder() & "POSData/Inventory.db3"
        ' The target is the POSData folder that will hold Inventory.db3.
        Dim form = Converter(Path.GetDirectoryName(db), True, True, True)
        Using boxes As New ModalAnswers()
            form.Button1.PerformClick()
            ' Run twice on purpose: each run shows Complete, and the counts below must still be 2,
            ' so a second run does not duplicate rows.
            form.Button1.PerformClick()
            Assert.Equal({"Complete", "Complete"}, boxes.Texts)
        End Using
        form.Close()

        ' Type Code 3 becomes 2, 4 is skipped; NULLs become "" and 0; a second run replaces rather than adds.
        Assert.Equal(2L, Sql(db, "SELECT COUNT(*) FROM Products"))
        Assert.Equal(2L, Sql(db, "SELECT TypeCode FROM Products WHERE ProductCode = 'MAS-60'"))
        Assert.Equal("", Sql(db, "SELECT DescriptionTwo FROM Products WHERE ProductCode = 'MAS-60'"))
        Assert.Equal(0D, Sql(db, "SELECT AverageCost FROM Products WHERE ProductCode = 'LOT-LAV-8'"))
        Assert.Equal(14.99D, Sql(db, "SELECT StandardPrice FROM Products WHERE ProductCode = 'LOT-LAV-8'"))
        Assert.Equal(12L, Sql(db, "SELECT DepartmentNumber FROM Products WHERE ProductCode = 'LOT-LAV-8'"))
        Assert.Equal("03/15/2009", Sql(db, "SELECT DateLastSale FROM Products WHERE ProductCode = 'LOT-LAV-8'"))
        Assert.Equal(2L, Sql(db, "SELECT COUNT(*) FROM Customers"))
        Assert.Equal("Rancho Cucamong", Sql(db, "SELECT City FROM Customers WHERE CustomerCode = 'C1001'"))
        Assert.Equal(2L, Sql(db, "SELECT COUNT(*) FROM Employee"))
        Assert.Equal(9L, Sql(db, "SELECT PasswordLevel FROM Employee WHERE CashierID = '101'"))
    End Sub

    <Fact>
    Public Sub BeginWithNoBoxCheckedOpensAndWritesNothing()
        ' A folder name that has never been made, so the final check shows Button1 did not create
        ' a database there.
        Dim folder = Path.Combine(Path.GetTempPath(), "enterprise-test-" & Guid.NewGuid().ToString("N"))
        Dim form = Converter(folder, False, False, False)
        Using boxes As New ModalAnswers()
            form.Button1.PerformClick()
            Assert.Equal({"Please select the data to copy by checking the appropriate box or boxes."}, boxes.Texts)
        End Using
        form.Close()
        Assert.False(File.Exists(Path.Combine(folder, "Inventory.db3")))
    End Sub
End Class
