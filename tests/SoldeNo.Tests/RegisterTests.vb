Imports System.Reflection
Imports SoldeNo

''' <summary>
''' The register started the way the program starts it: a fresh store as the program folder, the
''' application framework's main form, its Shown start (StartUp with the trial asked for and
''' started, LogIn), then typing into TextBox1 and the function keys.
''' </summary>
Friend Module RegisterFixture

    ''' <summary>The store folder of the running register (LocalPath & "\POSData\").</summary>
    Public Store As String
    ''' <summary>What the dialogs of the start said, in order.</summary>
    Public StartTexts As List(Of String)
    ''' <summary>The answer to the trial prompt of a new store (OK starts the trial).</summary>
    Public TrialAnswer As DialogResult = DialogResult.OK

    ''' <summary>
    ''' Makes a fresh store the program folder, lets prepare write into its POSData folder (RPOS
    ''' settings, products, cashiers, System.db3), then starts the register through the
    ''' application framework and its Shown start. The trial prompt and the desktop-icon note are
    ''' answered OK; answers are for what comes after them (e.g. LogOnAs for sys(12) = 1).
    ''' Returns the shown MainCR; always end with CloseRegister.
    ''' </summary>
    Public Function StartRegister(prepare As Action(Of String), ParamArray answers() As Object) As MainCR
        LocalPath = FreshFolder().TrimEnd("/"c)
        POSPath = LocalPath & "\POSData\"
        Store = LocalPath & "/POSData/"
        pubConnectionUpToRE = "Data Source="
        pubConnectionWithFolder = "Data Source=" & POSPath
        pubStandardNetPath = LocalPath
        pubTrainMode = ""
        If prepare IsNot Nothing Then prepare(Store)
        Dim register = DirectCast(CreateMainForm(New SoldeNo.My.MyApplication()), MainCR)
        Using boxes As New ModalAnswers({TrialAnswer, DialogResult.OK}.Cast(Of Object)().Concat(answers).ToArray())
            register.Show()
            For i = 1 To 20
                Application.DoEvents()
            Next
            StartTexts = boxes.Texts
        End Using
        Return register
    End Function

    ''' <summary>Closes the register and clears the globals a sale or start-up left.</summary>
    Public Sub CloseRegister(register As MainCR)
        Using boxes As New ModalAnswers(DialogResult.Yes)
            If Not register.IsDisposed Then register.Close()
            Application.DoEvents()
        End Using
        Array.Clear(sys, 0, sys.Length)
        pubExpired = 0 : pubRegistrationNo = "" : EmployID = "" : EmployeeName = "" : EmployeeLevel = 0 : pubManagerOverRide = 0
        LinesInTrans = 0 : OnLine = 0 : PassBackFromFormByte = 0 : PassBackFromFormInteger = 0
    End Sub

    ''' <summary>Sets sys(n) = value rows in RPOS Variables, as the back office saves them.</summary>
    Public Sub SetSys(store As String, ParamArray pairs() As Integer)
        For i = 0 To pairs.Length - 1 Step 2
            Sql(store & "RPOS.db3", "UPDATE Variables SET ByteVar = @p1 WHERE Vsys = @p0", pairs(i), pairs(i + 1))
        Next
    End Sub

    ''' <summary>A stock item of department 1, untaxed, 10 on hand; sales quantity 0 asks the quantity.</summary>
    Public Sub AddProduct(store As String, code As String, description As String, price As Decimal, Optional salesQuantity As Decimal = 1D)
        Sql(store & "Inventory.db3", "INSERT INTO Products (ProductCode, DescriptionOne, StandardPrice, StandardSalesQty, TypeCode, TaxCode, DepartmentNumber, InventoryQuantity) VALUES (@p0, @p1, @p2, @p3, 0, 0, 1, 10)", code, description, price, salesQuantity)
    End Sub

    Public Sub AddCashier(store As String, id As String, password As String, level As Integer)
        Sql(store & "Inventory.db3", "INSERT INTO Employee (CashierID, ReceiptName, PasswordLevel, Password) VALUES (@p0, @p0, @p1, @p2)", id, level, password)
    End Sub

    ''' <summary>
    ''' Answers the Logon dialog with a cashier ID, then tries each password in turn with OK (a refused
    ''' one's message box takes the next answer; a dialog that has closed takes no more tries).
    ''' </summary>
    Public Function LogOnAs(id As String, ParamArray passwords() As String) As Action(Of Form)
        Return Sub(dialog)
                   Dim boxes = ModalAnswers.AllControls(dialog).OfType(Of TextBox)().OrderBy(Function(b) b.TabIndex).ToList()
                   boxes(0).Text = id
                   Dim ok = ModalAnswers.AllControls(dialog).OfType(Of Button)().First(Function(b) b.Name = "Button1")
                   dialog.BeginInvoke(New MethodInvoker(Sub()   ' after the answering tick, which a box it opens needs
                                                            For Each password In passwords
                                                                boxes(1).Text = password
                                                                ok.PerformClick()
                                                            Next
                                                        End Sub))
               End Sub
    End Function

    ''' <summary>Types text into TextBox1 and presses Enter, as a cashier or a scanner does.</summary>
    Public Sub Enter(register As MainCR, text As String)
        register.TextBox1.Text = text
        Handler(register, "MainCR_KeyPress").Invoke(register, {register, New KeyPressEventArgs(ChrW(13))})
    End Sub

    ''' <summary>Presses a function key in TextBox1.</summary>
    Public Sub Press(register As MainCR, key As Keys)
        Handler(register, "TextBox1_KeyDown").Invoke(register, {register.TextBox1, New KeyEventArgs(key)})
    End Sub

    ''' <summary>Leaves the tender box being typed in, which takes its amount.</summary>
    Public Sub Tendered(screen As TenderScrn)
        GetType(TenderScrn).GetMethod("txttend_LostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(screen, {screen.txttend0, EventArgs.Empty})
    End Sub

    Private Function Handler(register As MainCR, name As String) As MethodInfo
        Return GetType(MainCR).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance)
    End Function
End Module

Public Class RegisterTests

    <Fact>
    Public Sub StartUpAsksForTheTrialStartsItAndLogsTheCashierOn()
        Dim register = StartRegister(Sub(store)
                                         SetSys(store, 12, 1)
                                         AddCashier(store, "ANN", "secret", 5)
                                     End Sub, LogOnAs("ANN", "secret"))
        Try
            Assert.StartsWith("You are about to start the 30-day", StartTexts(0))
            Assert.False(register.IsDisposed)
            Assert.Equal("ANN", EmployID)
            Assert.Equal(5, EmployeeLevel)
            Assert.Contains("ANN", register.Text)
            Assert.Equal(0, pubExpired)
            Assert.Equal(0, BreakCode(getExpirationDate(2), getExpirationDate(0)))
            Assert.Equal(Today.AddDays(30), Date.Parse(getExpirationDate(0), Globalization.CultureInfo.InvariantCulture).Date)
            Assert.Equal(Environment.MachineName, pubPCName)
            Assert.Equal("CASH", wpwptend(0))
        Finally
            CloseRegister(register)
        End Try
    End Sub

    <Fact>
    Public Sub DecliningTheTrialClosesTheRegisterAndStoresNoTrial()
        TrialAnswer = DialogResult.Cancel
        Dim register = StartRegister(Nothing)
        TrialAnswer = DialogResult.OK
        Try
            Assert.True(register.IsDisposed)
            Assert.Equal("", getExpirationDate(0))
        Finally
            CloseRegister(register)
        End Try
    End Sub

    <Fact>
    Public Sub CashSaleOfTwoTypedItemsIsRecordedAndPrinted()
        Dim since = Date.UtcNow
        Dim register = StartRegister(Sub(store)
                                         AddProduct(store, "MUG1", "R2 MUG MARKER", 4.5D)
                                         AddProduct(store, "TEA2", "R2 TEA", 2.25D)
                                     End Sub)
        Try
            Enter(register, "MUG1")
            Enter(register, "=2")
            Enter(register, "tea2")
            Enter(register, "$3")
            Assert.Equal(2, LinesInTrans)
            Assert.Contains("12.00", register.Label7.Text)
            Dim change As String = ""
            Dim payCash As Action(Of Form) = Sub(tender)
                              Dim screen = DirectCast(tender, TenderScrn)
                              screen.txttend0.Text = "20"
                              Tendered(screen)
                              screen.BeginInvoke(New MethodInvoker(AddressOf screen.Button1.PerformClick))
                          End Sub
            Dim seeChange As Action(Of Form) = Sub(recorded)
                                If TypeOf recorded Is Trecorded Then change = DirectCast(recorded, Trecorded).Button2.Text
                                recorded.Close()
                            End Sub
            Using boxes As New ModalAnswers(payCash, seeChange)
                Press(register, Keys.F8)
            End Using
            Assert.Equal("8.00", change)
            Assert.Equal(0, LinesInTrans)
            Dim db = Store & "Inventory.db3"
            Assert.Equal(8D, Sql(db, "SELECT InventoryQuantity FROM Products WHERE ProductCode = 'MUG1'"))
            Assert.Equal(12D, Sql(Store & "History.db3", "SELECT TransactionTotal FROM TransactionLog"))
            Assert.Equal(2L, Sql(Store & "History.db3", "SELECT COUNT(*) FROM ProductHistory"))
            Assert.Equal(12D, Sql(db, "SELECT CurrentTotals FROM SalesTotals WHERE Record = 1"))
            Assert.Equal(1L, Sql(Store & "Receipts.db3", "SELECT COUNT(*) FROM ReceiptCopys"))
            Assert.Equal(1L, Sql(Store & "Receipts.db3", "SELECT COUNT(*) FROM SavedTransInfo"))
            Assert.Equal(12D, Sql(Store & "RPOS.db3", "SELECT Tender0 FROM DrawersNet WHERE PCName = @p0", pubPCName))
            Dim receipt = Printed("R2 MUG MARKER", since).Single()
            Assert.Contains("R2 TEA", receipt)
            Assert.Contains("12.00", receipt)
            Assert.Matches("Change +\S*8\.00", receipt)
        Finally
            CloseRegister(register)
        End Try
    End Sub

    <Fact>
    Public Sub AnItemWithNoQuantityOrPriceAsksForThemAndACancelledPriceDropsIt()
        Dim register = StartRegister(Sub(store) AddProduct(store, "BULK", "BULK NUTS", 0D, 0D))
        Try
            Using boxes As New ModalAnswers("3", "1.50", "1", DialogResult.Cancel)
                Enter(register, "BULK")
                Enter(register, "BULK")
            End Using
            Assert.Equal(1, LinesInTrans)
            Assert.Equal(3D, wpQuantity(1))
            Assert.Equal(1.5D, wpPrice(1))
            Assert.Contains("4.50", register.Label7.Text)
        Finally
            CloseRegister(register)
        End Try
    End Sub

    <Fact>
    Public Sub LogOnRefusesAWrongPasswordAndLetsTheCashierTryAgain()
        Dim register = StartRegister(Sub(store)
                                         SetSys(store, 12, 1)
                                         AddCashier(store, "ANN", "secret", 5)
                                     End Sub, LogOnAs("ANN", "wrong", "secret"), DialogResult.OK)
        Try
            Assert.Contains("Cashier ID or Password is not correct.", StartTexts)
            Assert.False(register.IsDisposed)
            Assert.Equal("ANN", EmployID)
        Finally
            CloseRegister(register)
        End Try
    End Sub

    <Fact>
    Public Sub AnExpiredTrialRefusesItemEntry()
        Dim register = StartRegister(Sub(store)
                                         pubConnectionWithFolder = "Data Source=" & store
                                         Dim ended = Today.AddDays(-1).ToString("r", Globalization.CultureInfo.InvariantCulture)
                                         PutExpirationDate(ended, Today.AddDays(-40).ToString("r", Globalization.CultureInfo.InvariantCulture), 0, MakeCode(ended))
                                         pubConnectionWithFolder = "Data Source=" & POSPath
                                         AddProduct(store, "MUG1", "MUG", 4.5D)
                                     End Sub)
        Try
            Assert.Equal(1, pubExpired)
            Using boxes As New ModalAnswers()
                Enter(register, "MUG1")
                Assert.Contains("expired", boxes.Texts.Single())
            End Using
            Assert.Equal(0, LinesInTrans)
        Finally
            CloseRegister(register)
        End Try
    End Sub

    <Fact>
    Public Sub AStoredRegistrationCodeIsRefusedSoNoDateCanBeExtended()
        Dim register = StartRegister(Sub(store) Sql(store & "RPOS.db3", "INSERT INTO Variables (Vsys, StringVar) VALUES (10099, 'AB1234567CD')"))
        Try
            Assert.Equal("AB1234567CD", pubRegistrationNo)
            Dim ends = getExpirationDate(0)
            Using boxes As New ModalAnswers()
                register.ToolStripMenuItem24.PerformClick()
                Assert.Contains(boxes.Texts, Function(text) text.StartsWith("You must have a Registration Code"))
            End Using
            Assert.Equal(ends, getExpirationDate(0))
        Finally
            CloseRegister(register)
        End Try
    End Sub
End Class
