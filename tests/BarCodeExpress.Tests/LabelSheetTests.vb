Imports System.Drawing
Imports BarCodeExpress

''' <summary>The label jobs of thirty (30 per sheet) and eighty (80 per sheet), through their own handlers.</summary>
Public Class LabelSheetTests

    ''' <summary>Starts the program's main form on a fresh POSData folder.</summary>
    Private Function StartThirty() As thirty
        ' CreateMainForm's result is cast straight to thirty, and DirectCast throws if another
        ' form comes back, so the shared form switch is put back to 0 first in case an earlier
        ' test left it changed.
        pubWhichForm = 0
        Dim form = DirectCast(CreateMainForm(New BarCodeExpress.My.MyApplication()), thirty)
        form.Show()
        Application.DoEvents()
        ' Assigned only after Show and DoEvents have let Load run, so whatever folder Load picks
        ' is replaced, and every file this test reads or writes through POSPath lands in a new
        ' folder of its own.
        POSPath = FreshFolder() & "POSData" & Path.DirectorySeparatorChar
        Return form
    End Function

    ''' <summary>
    ''' Slots are found by control name, Button1 upward, inside the given panel; a number with no
    ''' such button makes Controls return Nothing and the BackColor read throws. The tests judge a
    ''' slot's state by its color alone.
    ''' </summary>
    Private Shared Function Slot(panel As Panel, number As Integer) As Color
        Return panel.Controls("Button" & number).BackColor
    End Function

    ''' <summary>Closes a form, answering Yes when labels would be lost.</summary>
    Private Shared Sub Finish(form As Form)
        ' Closing a sheet that still holds labels raises a confirmation, so Yes is set up first;
        ' DoEvents lets the close finish before the Using block ends.
        Using New ModalAnswers(DialogResult.Yes)
            form.Close()
            Application.DoEvents()
        End Using
    End Sub

    ''' <summary>Answers a file dialog with a file name and its Open/Save button.</summary>
    Private Shared Function FileAnswer(file As String) As Action(Of Form)
        Return Sub(dialog)
                   Dim controls = ModalAnswers.AllControls(dialog).ToList()
                   ' Requiring exactly type ComboBox in DropDown style picks out the editable file
                   ' name box and skips derived combo types and fixed drop-down lists in the
                   ' dialog; First throws if the dialog has none, which fails the test at once.
                   controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                   ' The same helper serves both Save and Open dialogs because it clicks whichever
                   ' of the two buttons the dialog shows.
                   controls.OfType(Of Button)().First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
               End Sub
    End Function

    ''' <summary>Runs a print job and returns the text of the PDF, made by the PDF printer, that shows the code.</summary>
    Private Shared Function PrintedText(code As String, print As Action) As String
        ' The time filter starts a second before the job, so a PDF made while print runs is not
        ' left out.
        Dim since = Date.UtcNow.AddSeconds(-1)
        print()
        ' When no PDF is found the result is an empty string, so the callers' Contains checks fail
        ' naming the missing code instead of First throwing.
        Return Printed(code, since).DefaultIfEmpty("").First()
    End Function

    <Fact>
    Public Sub CountIsCheckedThenAddFillsFreeLabelsFromTheEditedOne()
        Dim form = StartThirty()
        form.TextBox1.Text = "abc"
        ' Moving focus away and back, with DoEvents each time, is what makes the count box check
        ' its text; non-numeric text falls back to 1.
        form.TextBox1.Focus() : Application.DoEvents()
        form.TextBox2.Focus() : Application.DoEvents()
        Assert.Equal("1", form.TextBox1.Text)

        form.Button3.PerformClick()
        form.TextBox2.Text = "BC3001"
        form.TextBox1.Text = "45"
        form.TextBox1.Focus() : Application.DoEvents()
        form.TextBox2.Focus() : Application.DoEvents()
        ' 45 is more than a sheet of 30 holds, so the count is cut to 30.
        Assert.Equal("30", form.TextBox1.Text)
        form.TextBox1.Text = "29"
        ' With a count of 29, one add leaves slot 2 LightYellow while slots 1 and 30 both turn
        ' LightGreen, and Label6 reads 2.
        form.Button31.PerformClick()
        Assert.Equal(Color.LightYellow, Slot(form.Panel2, 2))
        Assert.Equal(Color.LightGreen, Slot(form.Panel2, 1))
        Assert.Equal(Color.LightGreen, Slot(form.Panel2, 30))
        Assert.Equal("2", form.Label6.Text)

        Using answers As New ModalAnswers(DialogResult.Yes)
            ' Button33 clears the whole sheet only after a Yes to its warning; Texts lets the test
            ' check that this single message was the only one shown.
            form.Button33.PerformClick()
            Assert.Equal({"All Labels will be cleared--Are you sure?"}, answers.Texts)
        End Using
        Assert.Equal(SystemColors.Control, Slot(form.Panel2, 30))
        form.Close()
    End Sub

    <Fact>
    Public Sub PageIsSavedAndOpenedAgain()
        Dim form = StartThirty()
        Dim page = POSPath & "shelf.30"
        form.TextBox2.Text = "BC3002"
        form.TextBox3.Text = "Blue widget"
        form.TextBox1.Text = "2"
        form.Button31.PerformClick()
        ' Save raises the file dialog and then one more box, answered OK; the page file sits in
        ' this test's own POSData folder.
        Using New ModalAnswers(FileAnswer(page), DialogResult.OK)
            form.SaveToolStripMenuItem.PerformClick()
        End Using
        ' Clearing before Open means the restored slot and description can only have come from the
        ' file.
        form.ClearAllLabelsToolStripMenuItem.PerformClick()
        Using New ModalAnswers(FileAnswer(page))
            form.OpenToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal(Color.LightGreen, Slot(form.Panel2, 2))
        Assert.Equal("3", form.Label6.Text)
        ' Button2 has to bring the stored description back into TextBox3 for the last check to
        ' pass.
        form.Button2.PerformClick()
        Assert.Equal("Blue widget", form.TextBox3.Text)
        Finish(form)
    End Sub

    <Fact>
    Public Sub LookupFillsALabelFromInventory()
        Dim form = StartThirty()
        ' The product goes into the fresh folder's Inventory.db3; @p0, @p1 and @p2 take the
        ' trailing values in order.
        Sql(POSPath & "Inventory.db3", "INSERT INTO Products (ProductCode, DescriptionOne, StandardPrice) VALUES (@p0, @p1, @p2)", "BC3003", "Red widget", 12.5)
        Dim pick As Action(Of Form) = Sub(dialog)
                                          Dim lookup = DirectCast(dialog, ProdLookup)
                                          ' The lowercase search text must still find the product
                                          ' whose description starts with a capital letter.
                                          lookup.TextBox1.Text = "red"
                                          lookup.Button1.PerformClick()
                                      End Sub
        Using New ModalAnswers(pick)
            form.Button35.PerformClick()
        End Using
        Assert.Equal("BC3003", form.Label8.Text)
        Assert.Equal("Red widget", form.Label9.Text)
        ' Only the end of the price label is checked, so any prefix before 12.50 passes.
        Assert.EndsWith("12.50", form.Label10.Text)
        ' Choosing a product also places it in the first slot.
        Assert.Equal(Color.LightGreen, Slot(form.Panel2, 1))
        Finish(form)
    End Sub

    <Fact>
    Public Sub PrintMakesAPdfWithTheCodes()
        Dim form = StartThirty()
        form.TextBox2.Text = "BC3004"
        form.Button31.PerformClick()
        form.TextBox2.Text = "BC3005"
        form.Button31.PerformClick()
        ' Two labels with different codes go on the sheet; the PDF is looked up by the first code
        ' but must hold both.
        Dim text = PrintedText("BC3004", Sub()
                                   Using New ModalAnswers(DialogResult.Yes)
                                       form.Button32.PerformClick()
                                   End Using
                               End Sub)
        Assert.Contains("BC3004", text)
        Assert.Contains("BC3005", text)
        ' Printing empties the sheet afterwards, so slot 2 is back to the plain control color.
        Assert.Equal(SystemColors.Control, Slot(form.Panel2, 2))
        form.Close()
    End Sub

    <Fact>
    Public Sub OptionsSurviveARestart()
        ' The folder thirty's Load computes from the running exe (here the test host).
        Dim exe = Application.ExecutablePath
        ' Drops the last 14 characters of the executable path, the same step Load takes, so the
        ' copied options file lands where the second form reads it.
        Dim exeFolder = Microsoft.VisualBasic.Left(exe, Len(exe) - 14)
        Dim startFolder = exeFolder & "/POSData/"
        ' Records whether that folder already existed, so Finally deletes the whole folder only
        ' when the test created it and otherwise removes just the copied file.
        Dim made = Not Directory.Exists(exeFolder)
        Dim form = StartThirty()
        Try
            ' Prices on labels start on and are turned off here; the second form must come up
            ' unchecked with TextBox4 disabled.
            form.PricesOnLabelsToolStripMenuItem.PerformClick()
            Dim offsets As Action(Of Form) = Sub(dialog)
                                                 Dim alignment = DirectCast(dialog, OffSet)
                                                 alignment.NumericUpDown1.Value = 12
                                                 alignment.NumericUpDown2.Value = -8
                                                 alignment.Button1.PerformClick()
                                             End Sub
            Using New ModalAnswers(offsets)
                form.PrinterToolStripMenuItem.PerformClick()
            End Using
            ' Closing the first form is expected to store the options in POSPath's BCDefs.api,
            ' which is then copied to the folder the next Load reads.
            form.Close()
            Directory.CreateDirectory(startFolder)
            File.Copy(POSPath & "BCDefs.api", startFolder & "BCDefs.api")
            ' The globals are set away from the saved values (prices on, offsets 0 and 40), so
            ' only a real reload from the file can give the checked 12 and -8.
            PriceonLabel = 1 : HorizonalPOSAdjust = 0 : VerticalPOSAdjust = 40

            form = DirectCast(CreateMainForm(New BarCodeExpress.My.MyApplication()), thirty)
            form.Show()
            Application.DoEvents()
            Assert.False(form.PricesOnLabelsToolStripMenuItem.Checked)
            Assert.False(form.TextBox4.Enabled)
            Assert.Equal({12, -8}, {HorizonalPOSAdjust, VerticalPOSAdjust})
            form.Close()
        Finally
            If made Then Directory.Delete(exeFolder, True) Else File.Delete(startFolder & "BCDefs.api")
        End Try
    End Sub

    <Fact>
    Public Sub SwitchesTo80PerSheetAndBack()
        Dim form = StartThirty()
        ' The menu item swaps sheets: thirty ends disposed, exactly one eighty is open, and the
        ' definitions file is rewritten; its leading fields are compared as a fixed string.
        form.PerSheetLabelsToolStripMenuItem.PerformClick()
        Application.DoEvents()
        Dim eighty = Application.OpenForms.OfType(Of eighty)().Single()
        Assert.True(form.IsDisposed)
        Assert.StartsWith("4,1,1,0,40,0,1,", File.ReadAllText(POSPath & "BCDefs.api"))

        eighty.PerSheetLabelsToolStripMenuItem.PerformClick()
        Application.DoEvents()
        Assert.True(eighty.IsDisposed)
        ' Switching back leaves the shared form switch at 0, the value StartThirty also relies on.
        Assert.Equal(0, pubWhichForm)
        ' Single proves the switch back opened exactly one new thirty, which is then closed.
        Application.OpenForms.OfType(Of thirty)().Single().Close()
    End Sub

    <Fact>
    Public Sub EightyAddsUpTo80LabelsAndPrintsThem()
        Dim form = StartThirty()
        form.PerSheetLabelsToolStripMenuItem.PerformClick()
        Application.DoEvents()
        Dim eighty = Application.OpenForms.OfType(Of eighty)().Single()
        eighty.TextBox2.Text = "BC8001"
        eighty.TextBox1.Text = "100"
        eighty.TextBox1.Focus() : Application.DoEvents()
        eighty.TextBox2.Focus() : Application.DoEvents()
        ' 100 is cut to the 80 labels an eighty sheet holds, and one add then fills through slot
        ' 80.
        Assert.Equal("80", eighty.TextBox1.Text)
        eighty.Button81.PerformClick()
        Assert.Equal(Color.LightGreen, Slot(eighty.Panel2, 80))

        ' Saved before printing because printing empties the sheet; the reopen below must bring
        ' all 80 back.
        Dim page = POSPath & "small.80"
        Using New ModalAnswers(FileAnswer(page), DialogResult.OK)
            eighty.SaveToolStripMenuItem.PerformClick()
        End Using
        Dim text = PrintedText("BC8001", Sub()
                                   Using New ModalAnswers(DialogResult.Yes)
                                       eighty.Button82.PerformClick()
                                   End Using
                               End Sub)
        ' Counts how often the code appears: each removal shortens the text by 6, the code's
        ' length, and each label shows the code twice. For 80 labels, 80 × 2 × 6 = 960 characters
        ' go, and 960 \ 6 \ 2 = 80.
        Assert.Equal(80, (text.Length - text.Replace("BC8001", "").Length) \ 6 \ 2)
        Assert.Equal(SystemColors.Control, Slot(eighty.Panel2, 80))
        Using New ModalAnswers(FileAnswer(page))
            eighty.OpenToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal(Color.LightGreen, Slot(eighty.Panel2, 80))
        Finish(eighty)
    End Sub

    <Fact>
    Public Sub SelectPrinterSetsTheDefaultPrinter()
        Dim form = StartThirty()
        Dim pick As Action(Of Form) = Sub(dialog)
                                          Dim picker = DirectCast(dialog, SelectPrinter)
                                          ' Picking PDF must set both the program's receipt
                                          ' printer and the machine's default printer, which a new
                                          ' PrinterSettings reports.
                                          picker.ListBox1.SelectedItem = "PDF"
                                          picker.Button1.PerformClick()
                                      End Sub
        Using answers As New ModalAnswers(pick)
            form.ToolStripMenuItem6.PerformClick()
            Assert.Equal({"Default Printer"}, answers.Texts)
        End Using
        Assert.Equal("PDF", pubReceiptPrinter)
        Assert.Equal("PDF", New Drawing.Printing.PrinterSettings().PrinterName)
        form.Close()
    End Sub

    <Fact>
    Public Sub AboutOpens()
        Dim form = StartThirty()
        Using answers As New ModalAnswers()
            ' Only the title of the one window that opens is checked.
            form.AboutBarCodeExpressToolStripMenuItem.PerformClick()
            Assert.Equal({"About"}, answers.Texts)
        End Using
        form.Close()
    End Sub
End Class
