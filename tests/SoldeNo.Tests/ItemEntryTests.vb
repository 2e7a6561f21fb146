Imports System.Reflection
Imports System.Drawing
Imports SoldeNo

''' <summary>The register started on a fresh store, and its keys typed the way the cashier types them.</summary>
Friend Module ItemEntryFixture
    ''' <summary>
    ''' A copy of sys is taken when the till opens and copied back by CloseTill, so values that
    ''' tests set, such as sys(138) or sys(144), need no cleanup of their own.
    ''' </summary>
    Private savedSys() As Byte
    Private savedDirectory As String

    ''' <summary>MainCR (the program's own instance) started on a fresh store inside the 30-day trial.</summary>
    Function OpenTill(Optional prepare As Action = Nothing) As MainCR
        ' Clone gives a separate array. The copy back in CloseTill then writes into the original
        ' array object, which the register keeps reading.
        savedSys = CType(sys.Clone(), Byte())
        savedDirectory = Environment.CurrentDirectory
        Dim folder = FreshFolder()
        ' The fresh folder ends in a slash. LocalPath drops it, and Path.Combine is used with it
        ' later.
        LocalPath = folder.TrimEnd("/"c)
        POSPath = folder & "POSData/"
        pubConnectionWithFolder = "Data Source=" & POSPath
        pubTrainMode = ""
        ' The screen list is reset to the real screens. The second-monitor test replaces it with
        ' two entries.
        pubmyScreens = Screen.AllScreens
        ' Relative file paths used during startup resolve against the store folder.
        Environment.CurrentDirectory = LocalPath
        ' prepare runs after the paths are set and before Show, so the database changes it makes
        ' are already in place when the startup reads them.
        If prepare IsNot Nothing Then prepare()
        PassBackFromFormByte = 0
        Dim register = Global.SoldeNo.My.MyProject.Forms.MainCR
        Using boxes As New ModalAnswers()         ' OK: start the 30-day trial
            register.Show()                       ' Shown runs StartUp, the second screen and LogIn
            ' Twenty passes of the message loop let the Shown work, and any boxes it raises,
            ' finish before the test goes on.
            For i = 1 To 20 : Application.DoEvents() : Next
            ' If the startup closed the form, the failure message lists every box text that was
            ' recorded.
            Assert.False(register.IsDisposed, String.Join(" | ", boxes.Texts))
        End Using
        ' Three different rates (10, 4, 2) let the asserts show which taxes a line was charged.
        pubTax1Rate = 10D : pubTax2Rate = 4D : pubTax3Rate = 2D
        Return register
    End Function

    Sub CloseTill()
        ' Both default instances are dropped so the next OpenTill builds new forms.
        Global.SoldeNo.My.MyProject.Forms.MainCR = Nothing
        Global.SoldeNo.My.MyProject.Forms.MM = Nothing
        LinesInTrans = 0 : OnLine = 0 : pubScrollingText = ""
        pubTax1Rate = 0 : pubTax2Rate = 0 : pubTax3Rate = 0 : pubNoTaxFlag = 0 : pubCustIDed = 0 : pubCustPriceCode = ""
        pubmyScreens = Screen.AllScreens
        ' Array.Copy writes into the existing sys array instead of replacing the reference.
        Array.Copy(savedSys, sys, savedSys.Length)
        Environment.CurrentDirectory = savedDirectory
    End Sub

    ''' <summary>A product (quantity 1, 10 in stock, tax 1); more columns as "Column = value, ...".</summary>
    Sub StockProduct(code As String, price As Decimal, Optional more As String = "")
        ' Only the code is interpolated, and as a parameter. Each product starts at quantity 1, 10
        ' in stock, type 0 and tax code 1.
        Sql(POSPath & "Inventory.db3", "INSERT INTO Products (ProductCode, DescriptionOne, StandardPrice, StandardSalesQty, InventoryQuantity, TypeCode, TaxCode) VALUES (@p0, @p1, @p2, 1, 10, 0, 1)", code, "Item " & code, price)
        ' The more text is joined into the SET clause unchanged, so it must be valid SQL. An empty
        ' string skips the update.
        If more <> "" Then Sql(POSPath & "Inventory.db3", "UPDATE Products SET " & more & " WHERE ProductCode = @p0", code)
    End Sub

    ''' <summary>Types text into the entry box and presses Enter (the form's KeyPress, KeyPreview).</summary>
    Sub KeyIn(register As MainCR, text As String)
        register.TextBox1.Text = text
        ' OnKeyPress is protected, so it is reached through reflection. Raising it on the form,
        ' not the box, matches how the form sees keys with KeyPreview.
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(register, {New KeyPressEventArgs(ChrW(13))})
    End Sub

    ''' <summary>Presses a key in the entry box, with Shift or Ctrl held if asked.</summary>
    Sub PressKey(register As MainCR, key As Keys, Optional held As Keys = Keys.None)
        ' The modifier state is set before the key and cleared in Finally, even if the handler
        ' throws.
        HoldKeys(held)
        Try
            ' The key and the held modifiers are combined so that KeyEventArgs.Shift and Control
            ' agree with ModifierKeys.
            GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(register.TextBox1, {New KeyEventArgs(key Or held)})
        Finally
            HoldKeys(Keys.None)
        End Try
    End Sub

    ''' <summary>Holds Shift/Ctrl down in Mono's keyboard state, which Control.ModifierKeys reads.</summary>
    Private Sub HoldKeys(held As Keys)
        Dim xplat = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUI")
        Dim driver = xplat.GetField("driver", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim keyboard = driver.GetType().GetField("Keyboard", BindingFlags.NonPublic Or BindingFlags.Static Or BindingFlags.Instance).GetValue(driver)
        ' The table is indexed by Windows virtual-key code.
        Dim state = CType(keyboard.GetType().GetField("key_state_table", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(keyboard), Byte())
        ' &H10 is the Shift virtual key and &H11 is Control. A high bit of &H80 marks the key as
        ' down, and 0 releases it.
        state(&H10) = If((held And Keys.Shift) = Keys.Shift, CByte(&H80), CByte(0))
        state(&H11) = If((held And Keys.Control) = Keys.Control, CByte(&H80), CByte(0))
    End Sub

    Function GridCell(register As MainCR, row As Integer, column As Integer) As String
        Return CStr(register.DataGridView1.Rows(row).Cells(column).Value)
    End Function

    ' Clicks a control or menu item the way the mouse does (raises its Click).
    Sub ClickOn(target As Object)
        ' Control and ToolStripItem each have OnClick(EventArgs). Asking for that exact signature
        ' finds the method on buttons and on menu items alike.
        target.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {GetType(EventArgs)}, Nothing).Invoke(target, {EventArgs.Empty})
    End Sub

    ''' <summary>A dialog answer that types into the named boxes (name, text, ...) and clicks the named button.</summary>
    Function FillAndClick(button As String, ParamArray boxes() As String) As Action(Of Form)
        Return Sub(dialog)
                   Dim all = ModalAnswers.AllControls(dialog).ToList()
                   ' boxes holds name and text pairs. An odd count fails on boxes(i + 1).
                   For i = 0 To boxes.Length - 1 Step 2
                       all.First(Function(c) c.Name = boxes(i)).Text = boxes(i + 1)
                   Next
                   ' Unlike PressButton, this clicks synchronously while the answer is still
                   ' running. IButtonControl lets any button type be clicked.
                   DirectCast(all.First(Function(c) c.Name = button), IButtonControl).PerformClick()
               End Sub
    End Function

    Function AsAnswer(handler As Action(Of Form)) As Action(Of Form)
        ' Returns the lambda unchanged, giving it the type Action(Of Form) inside the ModalAnswers
        ' argument list.
        Return handler
    End Function

    ''' <summary>Starts the serial stand-in (pole display on COM3, scale on COM4) in the store's folder.</summary>
    Function StartSerialStandIn() As Diagnostics.Process
        ' Standard input is redirected so that closing it in StopSerialStandIn is what ends the
        ' process. LocalPath and the port numbers 3 and 4 are passed as arguments.
        Dim devices = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SerialDevices.exe") & """ """ & LocalPath & """ 3 4") With {.UseShellExecute = False, .RedirectStandardInput = True})
        ' Polls for up to 100 × 100 ms, about 10 seconds, until both COM3 and COM4 exist. After
        ' that the test goes on regardless.
        For tries = 1 To 100
            If File.Exists(Path.Combine(LocalPath, "COM3")) AndAlso File.Exists(Path.Combine(LocalPath, "COM4")) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return devices
    End Function

    Sub StopSerialStandIn(devices As Diagnostics.Process)
        devices.StandardInput.Close()
        ' Waits up to 5 seconds for the process to exit after its input closes.
        devices.WaitForExit(5000)
    End Sub
End Module

''' <summary>Item entry, the line jobs, touch buttons, displays and preferences of the register (MainCR).</summary>
Public Class ItemEntryTests

    <Fact>
    Public Sub TypedCodeAddsATaxedLine()
        Dim register = OpenTill()
        Try
            StockProduct("A1", 2.5D)
            ' The lowercase "a1" still finds A1. 2.50 plus 10% tax is the 2.75 total, and the
            ' entry box is emptied afterwards.
            KeyIn(register, "a1")
            Assert.Equal(1, LinesInTrans)
            Assert.Equal("A1", GridCell(register, 0, 1))
            Assert.Equal("Item A1", GridCell(register, 0, 2))
            Assert.Equal(2.5D, pubSubTotal)
            Assert.Equal(0.25D, pubTotalAllTax)
            Assert.Contains("2.75", register.Label7.Text)
            Assert.Equal("", register.TextBox1.Text)
        Finally
            CloseTill()
        End Try
    End Sub

    <Fact>
    Public Sub UnknownCodeIsAddedOnTheFlyOrFoundBySku()
        Dim register = OpenTill()
        Try
            ' Yes accepts adding the unknown code. The add dialog then gets the description, the
            ' 3.10 price and two further boxes before Button1.
            Using boxes As New ModalAnswers(DialogResult.Yes, FillAndClick("Button1", "TextBox1", "New Widget", "TextBox2", "3.10", "TextBox3", "4", "TextBox4", "1"))
                KeyIn(register, "NEW9")
            End Using
            Assert.Equal("NEW9", wpProductNum(1))
            Assert.Equal(3.1D, wpPrice(1))
            Assert.Equal("New Widget", Sql(POSPath & "Inventory.db3", "SELECT DescriptionOne FROM Products WHERE ProductCode = 'NEW9'"))
            StockProduct("B2", 1D, "SKU = '0123456789'")
            ' With sys(138) set to 1, the ten-digit SKU finds B2 instead of being treated as a new
            ' code.
            sys(138) = 1
            KeyIn(register, "0123456789")
            Assert.Equal("B2", wpProductNum(2))
            ' No declines the add, so exactly one box appears and the line count stays at 2.
            Using boxes As New ModalAnswers(DialogResult.No)
                KeyIn(register, "NONE")
                Assert.Single(boxes.Texts)
            End Using
            Assert.Equal(2, LinesInTrans)
            ' The cash amount is fixed here: 3.10 + 1.00 is 4.10, plus 0.41 tax, giving 4.51. OK
            ' answers the box that follows.
            Using boxes As New ModalAnswers(PayCash(), DialogResult.OK)
                PressKey(register, Keys.F8)
            End Using
            ' DaySales holds the price without tax.
            Assert.Equal(3.1D, Sql(POSPath & "Inventory.db3", "SELECT DaySales FROM Products WHERE ProductCode = 'NEW9'"))
        Finally
            CloseTill()
        End Try
    End Sub

    <Fact>
    Public Sub ZeroStockAsksAndSerialNumberIsRecorded()
        Dim register = OpenTill()
        Try
            StockProduct("Z1", 1D, "InventoryQuantity = 0")
            StockProduct("S1", 99D, "SerialNumberItem = 1, InventoryQuantity = 0")
            sys(89) = 1
            ' The zero-stock question is answered No, so no line is added.
            Using boxes As New ModalAnswers(DialogResult.No)
                KeyIn(register, "Z1")
                Assert.Contains("no quantity available", boxes.Texts(0))
            End Using
            Assert.Equal(0, LinesInTrans)
            sys(89) = 0
            ' A string answer fills an input box, here with the serial number, and Yes answers the
            ' box after it.
            Using boxes As New ModalAnswers("SN-42", DialogResult.Yes)
                KeyIn(register, "S1")
            End Using
            Assert.Equal("SN-42", wpSerialNum(1))
            Assert.Equal(1, LinesInTrans)
        Finally
            CloseTill()
        End Try
    End Sub

    <Fact>
    Public Sub ScaleWeighsTheItemAndF11SetsTheQuantity()
        Dim register = OpenTill()
        Dim devices = StartSerialStandIn()
        Try
            StockProduct("W1", 4D, "StandardSalesQty = -1")
            ' The weight written to scale.txt is what the test expects back as the quantity: 1.25
            ' × 4.00 = 5.00.
            File.WriteAllText(Path.Combine(LocalPath, "scale.txt"), "1.25")
            ' These sys values are restored by CloseTill from the saved copy.
            sys(132) = 1 : sys(133) = 4 : sys(134) = 20
            register.OpenSerialPort(1)
            Using boxes As New ModalAnswers(DialogResult.OK)
                KeyIn(register, "W1")
                Assert.Single(boxes.Texts)
            End Using
            Assert.Equal(1.25D, wpQuantity(1))
            Assert.Equal(5D, pubSubTotal)
            File.WriteAllText(Path.Combine(LocalPath, "scale.txt"), "2.5")
            ' F11 weighs again: 2.5 × 4.00 = 10.00.
            PressKey(register, Keys.F11)
            Assert.Equal(2.5D, wpQuantity(1))
            Assert.Equal(10D, pubSubTotal)
        Finally
            ' The till is closed before the device process is stopped.
            CloseTill()
            StopSerialStandIn(devices)
        End Try
    End Sub

    <Fact>
    Public Sub RandomWeightBarcodeGivesTheQuantityFromItsPrice()
        Dim register = OpenTill()
        Try
            StockProduct("212345", 2.99D)
            sys(135) = 1
            ' The first six digits are the product code and the last five carry the price, 5.99.
            ' The quantity is 5.99 / 2.99 = 2.0033… kept to three places as 2.003. The subtotal is
            ' the barcode's 5.99, not 2.003 × 2.99.
            KeyIn(register, "21234500599")
            Assert.Equal("212345", wpProductNum(1))
            Assert.Equal(2.003D, wpQuantity(1))
            Assert.Equal(5.99D, pubSubTotal)
        Finally
            CloseTill()
        End Try
    End Sub

    <Fact>
    Public Sub OpenPriceItemAsksItsPrice()
        Dim register = OpenTill()
        Try
            StockProduct("OP", 0D)
            ' A zero price makes the register ask for one, answered with 4.25.
            Using boxes As New ModalAnswers("4.25")
                KeyIn(register, "OP")
            End Using
            Assert.Equal(4.25D, wpPrice(1))
            ' The same code 12 that the F7 edit gives a hand-typed price.
            Assert.Equal(12, wpPriceCode(1))
            Assert.Equal(4.25D, pubSubTotal)
        Finally
            CloseTill()
        End Try
    End Sub

    <Fact>
    Public Sub CarryAlongItemFollowsAndSameItemsCombine()
        Dim register = OpenTill()
        Try
            StockProduct("C1", 5D, "CarryAlongItem = 'DEP'")
            StockProduct("DEP", 0.1D)
            ' C1 brings its carry-along DEP in as a second line.
            KeyIn(register, "C1")
            Assert.Equal(2, LinesInTrans)
            Assert.Equal("DEP", GridCell(register, 1, 1))
            sys(2) = 1
            KeyIn(register, "DEP")
            Assert.Equal(2, LinesInTrans)
            Assert.Equal(2D, wpQuantity(2))
            Assert.Equal(5.2D, pubSubTotal)
        Finally
            CloseTill()
        End Try
    End Sub

    <Fact>
    Public Sub InclusiveTaxPriceLosesItsTaxAndABadTaxCodeIsWarned()
        Dim register = OpenTill()
        Try
            StockProduct("IN", 110D)
            StockProduct("BAD", 20D, "TaxCode = 3")
            sys(85) = 2 : pubNoTaxFlag = 1
            ' With sys(85) = 2 the 110 price has its 10% tax taken out: 110 / 1.1 = 100. The line
            ' is left untaxed.
            KeyIn(register, "IN")
            Assert.Equal(100D, wpPrice(1))
            Assert.Equal(0, wpSTax(1))
            Using boxes As New ModalAnswers()
                KeyIn(register, "BAD")
                ' Tax code 3 is warned about, and the line goes in with no tax.
                Assert.Contains("out of range", boxes.Texts(0))
            End Using
            Assert.Equal(0, wpSTax(2))
            Assert.Equal(0D, pubTotalAllTax)
        Finally
            CloseTill()
        End Try
    End Sub

    <Fact>
    Public Sub QuantityAndPriceAreSetOnTheCurrentLine()
        Dim register = OpenTill()
        Try
            StockProduct("A1", 2D)
            KeyIn(register, "A1")
            ' "=" sets the quantity of the current line: 3 × 2.00 = 6.00 in column 5.
            KeyIn(register, "=3")
            Assert.Equal(3D, wpQuantity(1))
            Assert.Equal("6.00", GridCell(register, 0, 5))
            ' "$" replaces its price: 3 × 1.50 = 4.50.
            KeyIn(register, "$1.50")
            Assert.Equal(1.5D, wpPrice(1))
            Assert.Equal(4.5D, pubSubTotal)
        Finally
            CloseTill()
        End Try
    End Sub

    <Fact>
    Public Sub ANegativeQuantityIsRefused()
        Dim register = OpenTill()
        Try
            StockProduct("A1", 2D)
            KeyIn(register, "A1")
            Using boxes As New ModalAnswers()
                KeyIn(register, "=-2")
                Assert.Equal("Quantity cannot be negative.", boxes.Texts.Single())
            End Using
            ' The refused quantity leaves the line at 1, and the entry box is still emptied.
            Assert.Equal(1D, wpQuantity(1))
            Assert.Equal("", register.TextBox1.Text)
        Finally
            CloseTill()
        End Try
    End Sub

    <Fact>
    Public Sub PlusAndMinusOneButtonsChangeTheQuantityButNotToZero()
        Dim register = OpenTill()
        Try
            StockProduct("A1", 2D)
            KeyIn(register, "A1")
            ' Button7 adds one, giving 2 × 2.00 = 4.00. Button8 takes one away.
            ClickOn(register.Button7)
            Assert.Equal(2D, wpQuantity(1))
            Assert.Equal(4D, pubSubTotal)
            ClickOn(register.Button8)
            Using boxes As New ModalAnswers()
                ' At quantity 1, Button8 offers to delete the line instead of going to zero. The
                ' default answer keeps it, so the quantity stays 1.
                ClickOn(register.Button8)
                Assert.Contains("DELETE this line", boxes.Texts.Single())
            End Using
            Assert.Equal(1D, wpQuantity(1))
        Finally
            CloseTill()
        End Try
    End Sub

    <Fact>
    Public Sub ArrowsMoveAndShiftArrowsSwapLines()
        Dim register = OpenTill()
        Try
            StockProduct("A1", 1D) : StockProduct("B2", 2D)
            KeyIn(register, "A1") : KeyIn(register, "B2")
            PressKey(register, Keys.Up)
            Assert.Equal(1, OnLine)
            Assert.True(register.DataGridView1.Rows(0).Selected)
            PressKey(register, Keys.Down, Keys.Shift)
            Assert.Equal("B2", wpProductNum(1))
            Assert.Equal("A1", GridCell(register, 1, 1))
            Assert.Equal(2, OnLine)
        Finally
            CloseTill()
        End Try
    End Sub

    <Fact>
    Public Sub F7EditsTheCurrentLine()
        Dim register = OpenTill()
        Try
            StockProduct("A1", 2D)
            KeyIn(register, "A1")
            ' The edit sets the description, quantity 2 and price 1.75, giving 2 × 1.75 = 3.50.
            Using boxes As New ModalAnswers(FillAndClick("Button1", "TextBox1", "Gift Wrap", "TextBox2", "2", "TextBox3", "1.75"))
                PressKey(register, Keys.F7)
            End Using
            Assert.Equal("Gift Wrap", GridCell(register, 0, 2))
            Assert.Equal(1.75D, wpPrice(1))
            Assert.Equal(12, wpPriceCode(1))
            Assert.Equal(3.5D, pubSubTotal)
        Finally
            CloseTill()
        End Try
    End Sub

    <Fact>
    Public Sub F5AndTheEditMenuVoidALineOrTheSale()
        Dim register = OpenTill()
        Try
            StockProduct("A1", 1D) : StockProduct("B2", 2D)
            KeyIn(register, "A1") : KeyIn(register, "B2") : KeyIn(register, "A1")
            Using boxes As New ModalAnswers(FillAndClick("Button1"))
                ' Of A1, B2 and A1 (4.00 in all), the F5 dialog's Button1 voids one A1, leaving
                ' 3.00.
                PressKey(register, Keys.F5)
            End Using
            Assert.Equal(2, LinesInTrans)
            Assert.Equal(3D, pubSubTotal)
            ' Ctrl+F5 removes a line without any dialog, and the grid shrinks with it.
            PressKey(register, Keys.F5, Keys.Control)
            Assert.Equal(1, LinesInTrans)
            Assert.Equal(1, register.DataGridView1.Rows.Count)
            ClickOn(register.DeleteCurrentRowToolStripMenuItem)
            Assert.Equal(0, LinesInTrans)
            KeyIn(register, "B2") : KeyIn(register, "B2")
            ' Shift+F5 voids every line, here the two B2 lines.
            PressKey(register, Keys.F5, Keys.Shift)
            Assert.Equal(0, LinesInTrans)
            Assert.Equal(0, register.DataGridView1.Rows.Count)
            KeyIn(register, "B2")
            ClickOn(register.DeleteAbortCurrentTransactionToolStripMenuItem)
            Assert.Equal(0, LinesInTrans)
            Assert.Equal(0D, pubSubTotal)
        Finally
            CloseTill()
        End Try
    End Sub

    <Fact>
    Public Sub ProductInformationListsTheCurrentProduct()
        Dim register = OpenTill()
        Try
            StockProduct("A1", 2D, "SKU = 'S-77'")
            KeyIn(register, "A1")
            Dim listed As New List(Of String)
            Using boxes As New ModalAnswers(AsAnswer(Sub(dialog)
                                                ' The dialog's only ListBox is read and then closed.
                                                ' Its entries are "Field:  value" with two spaces.
                                                listed.AddRange(ModalAnswers.AllControls(dialog).OfType(Of ListBox)().Single().Items.Cast(Of String)())
                                                dialog.Close()
                                            End Sub))
                ClickOn(register.ProductInformationToolStripMenuItem)
            End Using
            Assert.Contains("SKU:  S-77", listed)
            Assert.Contains("ProductCode:  A1", listed)
        Finally
            CloseTill()
        End Try
    End Sub

    <Fact>
    Public Sub F9LooksUpTheTypedTextAndEnterOnNothingBrowses()
        Dim register = OpenTill()
        Try
            StockProduct("A1", 2D) : StockProduct("W7", 3D, "DescriptionOne = 'Blue Widget'")
            Using boxes As New ModalAnswers(FillAndClick("Button1"))
                register.TextBox1.Text = "widget"
                PressKey(register, Keys.F9)
                ' F9 looks up the text already in the box, shown in the lookup's title. Its
                ' Button1 takes the match, Blue Widget.
                Assert.Equal("Lookup Description:  widget", boxes.Texts.Single())
            End Using
            Assert.Equal("W7", wpProductNum(1))
            Using boxes As New ModalAnswers(FillAndClick("Button1", "TextBox1", "A1"))
                ' Enter on an empty box opens the browse dialog, where A1 is typed and taken: 3.00
                ' + 2.00 = 5.00.
                KeyIn(register, "")
            End Using
            Assert.Equal("A1", wpProductNum(2))
            Assert.Equal(5D, pubSubTotal)
        Finally
            CloseTill()
        End Try
    End Sub

    <Fact>
    Public Sub TouchButtonsEnterTheirProductAndChangeLevel()
        ' These rows are written before Show so the startup builds the touch buttons from them.
        ' Touch key 2 becomes Apple for A1 with an image, key 27 is labelled Level B, and two
        ' colours are stored in Color's text form.
        Dim register = OpenTill(Sub()
                                        Directory.CreateDirectory(Path.Combine(LocalPath, "images"))
                                        File.Copy(Path.Combine(SuiteRoot(), "build", "placeholders", "blank.png"), Path.Combine(LocalPath, "images", "a1.png"))
                                        Sql(POSPath & "Touch.db3", "UPDATE Touch SET ProductCode = 'A1', Text = 'Apple', Image = 'a1.png' WHERE Key = 2")
                                        Sql(POSPath & "Touch.db3", "UPDATE Touch SET Text = 'Level B' WHERE Key = 27")
                                        Sql(POSPath & "RPOS.db3", "UPDATE Variables SET ByteVar = 2 WHERE Vsys = 40")
                                        Sql(POSPath & "RPOS.db3", "INSERT OR REPLACE INTO Variables (Identifier, Vsys, StringVar) VALUES (10006, 10006, 'Color [A=255, R=200, G=0, B=0]'), (10007, 10007, 'Color [A=255, R=255, G=255, B=0]')")
                                    End Sub)
        Try
            StockProduct("A1", 0.5D)
            sys(144) = 1
            ' Controls(1) is the button that carries key 2's text, image and the first stored
            ' colour.
            Dim apple = register.Panel5.Controls(1)
            Assert.Equal(Color.FromArgb(255, 200, 0, 0).ToArgb(), apple.ForeColor.ToArgb())
            Assert.Equal(Color.FromArgb(255, 255, 255, 0).ToArgb(), register.Panel5.BackColor.ToArgb())
            Assert.Equal("Apple", apple.Text)
            Assert.NotNull(apple.BackgroundImage)
            ClickOn(apple)
            Assert.Equal("A1", wpProductNum(1))
            Assert.Equal(0.5D, pubSubTotal)
            ' Button9 switches the touch buttons to level B, which puts key 27's text on the first
            ' button.
            ClickOn(register.Button9)
            Assert.Equal("B", register.Button9.Text)
            Assert.Equal("Level B", register.Panel5.Controls(0).Text)
            ClickOn(register.Button10)
            Assert.Equal("A", register.Button10.Text)
        Finally
            CloseTill()
        End Try
    End Sub

    <Fact>
    Public Sub PoleDisplayShowsEachItemTotalsAndRegisterOpen()
        Dim register = OpenTill()
        Dim devices = StartSerialStandIn()
        Dim log = Path.Combine(LocalPath, "pole.log")
        Try
            StockProduct("A1", 2.5D)
            ' These values are restored by CloseTill. OpenSerialPort(0) then opens the port the
            ' pole display writes through.
            sys(46) = 3 : sys(47) = 1
            register.OpenSerialPort(0)
            KeyIn(register, "A1")
            register.PoleDisplayExternal(2, 2.75D)
            register.PoleDisplayExternal(3, 7.25D)
            ClickOn(register.DeleteAbortCurrentTransactionToolStripMenuItem)
            ' seen starts as Nothing, so the first read can never count as settled.
            Dim shown As String() = {}, seen As String = Nothing
            For tries = 1 To 50
                Dim text = If(File.Exists(log), File.ReadAllText(log), "")
                shown = text.Split(ChrW(10)).Select(Function(line) line.TrimEnd()).ToArray()
                ' The loop stops once there are at least six lines and two reads 100 ms apart
                ' match, for at most 50 tries.
                If shown.Length >= 6 And text = seen Then Exit For                 ' six lines, and the last one written out
                seen = text
                Threading.Thread.Sleep(100)
            Next
            ' Each priced line is its label padded to a fixed width with the amount at the right.
            ' The blank lines come from the display being cleared.
            Assert.Equal({"", "Item A1                             2.50", "TOTAL                               2.75", "CHANGE                              7.25", "", "REGISTER OPEN"}, shown)
        Finally
            CloseTill()
            StopSerialStandIn(devices)
        End Try
    End Sub

    <Fact>
    Public Sub SecondMonitorShowsLinesWordsAndPicture()
        Dim register = OpenTill(Sub()
                                        ' The picture is named through variable 10068 before
                                        ' startup, in an Images folder under the store.
                                        Directory.CreateDirectory(Path.Combine(LocalPath, "Images"))
                                        File.Copy(Path.Combine(SuiteRoot(), "build", "placeholders", "blank.png"), Path.Combine(LocalPath, "Images", "ad.png"))
                                        Sql(POSPath & "RPOS.db3", "INSERT OR REPLACE INTO Variables (Identifier, Vsys, StringVar) VALUES (10068, 10068, 'ad.png')")
                                    End Sub)
        Try
            Dim screen2 = Global.SoldeNo.My.MyProject.Forms.MM
            ' Two screen entries make the register lay out the second screen, which is then shown
            ' the way the startup would show it.
            pubmyScreens = {Screen.PrimaryScreen, Screen.PrimaryScreen} : register.AdjustToScreenSizeMM()
            screen2.Show()                          ' as StartUp and Shown do with two screens
            Assert.NotNull(screen2.PictureBox1.Image)
            Assert.Equal(18.0F, screen2.dgv1.Font.Size)
            StockProduct("A1", 2.5D)
            KeyIn(register, "A1")
            Assert.Equal("Item A1", CStr(screen2.dgv1.Rows(0).Cells(0).Value))
            Assert.Equal("Description", screen2.dgv1.Columns(0).HeaderText)
            ' 2.50 plus 10% tax, shown on the second screen too.
            Assert.Equal("Total:  2.75", screen2.Label7.Text)
        Finally
            CloseTill()
        End Try
    End Sub

    <Fact>
    Public Sub ColoursAreChosenSavedAndReset()
        Dim register = OpenTill()
        Try
            StockProduct("A1", 1D)
            KeyIn(register, "A1")
            ' Before any colour is chosen, the selected text is black.
            Assert.Equal(Color.Black.ToArgb(), register.DataGridView1.Rows(0).Cells(2).InheritedStyle.SelectionForeColor.ToArgb())   ' readable on the light yellow bar
            Using boxes As New ModalAnswers(AsAnswer(Sub(dialog)
                                                ' The dialog is answered by setting the
                                                ' ColorDialog's colour and returning OK.
                                                register.ColorDialog1.Color = Color.FromArgb(255, 0, 0, 200)
                                                dialog.DialogResult = DialogResult.OK
                                            End Sub))
                ClickOn(register.TransactionTextColorToolStripMenuItem)
            End Using
            Assert.Equal(Color.FromArgb(255, 0, 0, 200).ToArgb(), register.DataGridView1.Rows(0).Cells(2).InheritedStyle.ForeColor.ToArgb())
            Using boxes As New ModalAnswers(AsAnswer(Sub(dialog)
                                                register.ColorDialog1.Color = Color.FromArgb(255, 10, 20, 30)
                                                dialog.DialogResult = DialogResult.OK
                                            End Sub))
                ClickOn(register.InputBoxAndHighlightBarToolStripMenuItem)
            End Using
            Assert.Equal(Color.FromArgb(255, 10, 20, 30).ToArgb(), register.TextBox1.BackColor.ToArgb())
            ' The chosen colour is saved under 10001 in Color's text form.
            Assert.Equal("Color [A=255, R=10, G=20, B=30]", Sql(POSPath & "RPOS.db3", "SELECT StringVar FROM Variables WHERE Vsys = 10001"))
            ClickOn(register.ResetDefaultColorsToolStripMenuItem)
            ' Reset writes the light yellow back and applies it to the box.
            Assert.Equal("Color [A=255, R=255, G=255, B=192]", Sql(POSPath & "RPOS.db3", "SELECT StringVar FROM Variables WHERE Vsys = 10001"))
            Assert.Equal(Color.FromArgb(255, 255, 255, 192).ToArgb(), register.TextBox1.BackColor.ToArgb())
        Finally
            CloseTill()
        End Try
    End Sub

    <Fact>
    Public Sub DisplayPrefsSwitchTheMessageAreaAndScrollTheBanner()
        Dim register = OpenTill()
        Try
            ' Button1 saves the banner text typed in TextBox1. With this choice sys(40) is 0 and
            ' Timer1 scrolls the banner.
            Using boxes As New ModalAnswers(FillAndClick("Button1", "TextBox1", "Fresh bread daily"))
                ClickOn(register.CustomerDisplayToolStripMenuItem)
            End Using
            Assert.Equal(0, sys(40))
            Assert.True(register.Timer1.Enabled)
            Assert.Equal("Fresh bread daily", pubScrollingText)
            Using boxes As New ModalAnswers(AsAnswer(Sub(dialog)
                                                ' RadioButton2 changes the message area, which sets
                                                ' sys(40) to 1 and stops the timer.
                                                DirectCast(ModalAnswers.AllControls(dialog).First(Function(c) c.Name = "RadioButton2"), RadioButton).Checked = True
                                                FillAndClick("Button1")(dialog)
                                            End Sub))
                ClickOn(register.CustomerDisplayToolStripMenuItem)
            End Using
            Assert.Equal(1, sys(40))
            Assert.False(register.Timer1.Enabled)
            Assert.False(register.Label9.Visible)   ' the banner goes with its panel
            ' SQLite returns the integer as a Long, hence 1L.
            Assert.Equal(1L, Sql(POSPath & "RPOS.db3", "SELECT ByteVar FROM Variables WHERE Vsys = 40"))
        Finally
            CloseTill()
        End Try
    End Sub

    <Fact>
    Public Sub TouchPrefsTurnTheButtonsOnAndOff()
        Dim register = OpenTill()
        Try
            Using boxes As New ModalAnswers(AsAnswer(Sub(dialog)
                                                ' Ticking CheckBox1 sets sys(40) to 2 and builds the
                                                ' 26 touch buttons in Panel5.
                                                DirectCast(ModalAnswers.AllControls(dialog).First(Function(c) c.Name = "CheckBox1"), CheckBox).Checked = True
                                                FillAndClick("Button1")(dialog)
                                            End Sub))
                ClickOn(register.ToolStripMenuItem34)
            End Using
            Assert.Equal(2, sys(40))
            Assert.Equal(26, register.Panel5.Controls.Count)
            Using boxes As New ModalAnswers(AsAnswer(Sub(dialog)
                                                ' Unticking returns sys(40) to 1 and saves that
                                                ' value.
                                                DirectCast(ModalAnswers.AllControls(dialog).First(Function(c) c.Name = "CheckBox1"), CheckBox).Checked = False
                                                FillAndClick("Button1")(dialog)
                                            End Sub))
                ClickOn(register.ToolStripMenuItem34)
            End Using
            Assert.Equal(1, sys(40))
            Assert.Equal(1L, Sql(POSPath & "RPOS.db3", "SELECT ByteVar FROM Variables WHERE Vsys = 40"))
        Finally
            CloseTill()
        End Try
    End Sub

    <Fact>
    Public Sub MenuEventsOpenTheirScreens()
        Dim register = OpenTill()
        Try
            ' Taking a number first makes "Last Transaction Number:  1" the first box.
            GetNextTransNumberNet(0)
            ' One answer list serves all four clicks in order: OK, Button1 on each processor
            ' screen, then Button2 on the options.
            Using boxes As New ModalAnswers(DialogResult.OK, FillAndClick("Button1"), FillAndClick("Button1"), FillAndClick("Button2"))
                ClickOn(register.TransactionNumberToolStripMenuItem)
                ClickOn(register.FreeCardProcessingSoftwareToolStripMenuItem)
                ClickOn(register.VirtualTerminalToolStripMenuItem)
                ClickOn(register.SalesReturnTransactionToolStripMenuItem)
                Assert.Equal({"Last Transaction Number:  1", "Credit Card Processors", "Credit Card Processors", "Transaction Options"}, boxes.Texts)
            End Using
        Finally
            CloseTill()
        End Try
    End Sub

    <Fact>
    Public Sub NormalTaxRoundsHalfACentUpOnSalesAndReturns()
        Dim register = OpenTill()
        Try
            StockProduct("T8", 14.99D, "TaxCode = 7")
            StockProduct("R8", -14.99D, "TaxCode = 7")
            ' Tax code 7 charges all three taxes. At 8%, 14.99 gives 1.1992, which rounds to 1.20.
            pubTax1Rate = 8D : pubTax2Rate = 8D : pubTax3Rate = 8D
            KeyIn(register, "T8")
            Assert.Equal({1.2D, 1.2D, 1.2D}, {pubTotalTax1, pubTotalTax2, pubTotalTax3})
            ClickOn(register.DeleteAbortCurrentTransactionToolStripMenuItem)
            ' The negative price gives -1.20 for each tax.
            KeyIn(register, "R8")
            Assert.Equal({-1.2D, -1.2D, -1.2D}, {pubTotalTax1, pubTotalTax2, pubTotalTax3})
        Finally
            CloseTill()
        End Try
    End Sub

    <Fact>
    Public Sub PricesFollowPromotionQuantityBreaksCustomerLevelsAndTaxCodes()
        Dim register = OpenTill()
        Try
            StockProduct("PR", 10D, "PromotionalOnOff = 1, PromotionalPrice = 8")
            StockProduct("QB", 10D, "QtyABreak = 2, APrice = 9, QtyBBreak = 5, BPrice = 8, QtyCBreak = 10, CPrice = 7, QtyDBreak = 20, DPrice = 6")
            StockProduct("CU", 10D, "CustomerAPrice = -0.2, CustomerBPrice = 7.5, TaxCode = 7")
            KeyIn(register, "PR")
            Assert.Equal(8D, wpPrice(1))
            ' The promotion discount is 10.00 − 8.00.
            Assert.Equal(2D, wpPromoDiscount(1))
            KeyIn(register, "QB")
            ' Each pair is a quantity entry and the price expected from it. The breaks at 2, 5, 10
            ' and 20 give 9, 8, 7 and 6.
            For Each step1 In {({"=2", 9D}), ({"=5", 8D}), ({"=10", 7D}), ({"=20", 6D})}
                KeyIn(register, CStr(step1(0)))
                Assert.Equal(CDec(step1(1)), wpPrice(2))
            Next
            ' At 20 × 6.00 = 120, the discount is 20 × 10.00 − 120 = 80.
            Assert.Equal(80D, wpQTYDiscount(2))
            ' The customer is marked identified directly, with no dialog.
            pubCustIDed = 1 : pubCustPriceCode = "A"
            KeyIn(register, "CU")
            ' A CustomerAPrice of -0.2 gives 8.00 on the 10.00 price.
            Assert.Equal(8D, wpPrice(3))
            pubCustPriceCode = "B"
            KeyIn(register, "CU")
            Assert.Equal(7.5D, wpPrice(4))
            Assert.Equal(8D + 120D + 8D + 7.5D, pubSubTotal)
            ' Tax 1 at 10% covers all 143.50, giving 14.35. Only the two CU lines (15.50) have tax
            ' code 7, so tax 2 at 4% is 0.62 and tax 3 at 2% is 0.31.
            Assert.Equal({14.35D, 0.62D, 0.31D}, {pubTotalTax1, pubTotalTax2, pubTotalTax3})
        Finally
            CloseTill()
        End Try
    End Sub

    <Fact>
    Public Sub AProductGoneFromTheStoreIsNotSoldAtTheLastItemsPromotion()
        Dim register = OpenTill()
        Try
            StockProduct("B1", 5D)
            StockProduct("PR", 10D, "PromotionalOnOff = 1, PromotionalPrice = 8")
            KeyIn(register, "B1") : KeyIn(register, "PR")
            ' B1 disappears from the database while its line is still in the sale.
            Sql(POSPath & "Inventory.db3", "DELETE FROM Products WHERE ProductCode = 'B1'")
            PressKey(register, Keys.Up)
            Using boxes As New ModalAnswers()     ' the failed product read is reported
                KeyIn(register, "=2")
            End Using
            Assert.Equal(5D, wpPrice(1))
            Assert.Equal(10D + 8D, pubSubTotal)
        Finally
            CloseTill()
        End Try
    End Sub
End Class
