Imports System.Data.OleDb
Imports System.IO.Ports
''' <summary>
''' The 80 per sheet label form: the jobs of thirty for a sheet of 80 small labels, 4 across and 20
''' down. Labels live in parallel arrays indexed 1 to 80, shown as Button1 to Button80 in Panel2, in
''' thirty's colours. Page files are *.80, written as thirty writes its *.30 files.
''' </summary>
Partial Public Class eighty
    Inherits Form

    Const Labels As Integer = 80
    ''' <summary>
    ''' Each array is sized Labels, so indices run 0 to 80; only slots 1 to 80 are filled, cleared
    ''' or saved, and index 0 stays at its default.
    ''' </summary>
    Dim ProdCode(Labels) As String
    Dim Desc(Labels) As String
    Dim Price(Labels) As String
    ''' <summary>
    ''' A slot is 1 when it holds a label and 0 when it is free.
    ''' </summary>
    Dim labelUsed(Labels) As Integer
    Dim EditingLabel As Integer = 1
    ''' <summary>
    ''' Holds the last page file saved or opened, and is offered as the default name in the next
    ''' Save dialog.
    ''' </summary>
    Dim holdfileName As String = ""

    Private Sub eighty_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Any error closing the layout window is ignored.
        Try
            thirty.Close()
        Catch ex As Exception
        End Try


    End Sub
    Private Sub PerSheetLabelsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PerSheetLabelsToolStripMenuItem.Click

        ' Must come before WriteOptions so the saved options hold this mode.
        pubWhichForm = 0
        ' WriteOptions is called before thirty is shown, so the options saved to file already hold
        ' pubWhichForm = 0.
        thirty.WriteOptions()
        thirty.Show()
    End Sub
    Private Sub MenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked


    End Sub

    Private Sub eighty_Load(sender As Object, e As EventArgs) Handles Me.Load
        PricesOnLabelsToolStripMenuItem.Checked = (PriceonLabel = 1)
        DescAndPrice()
        ClearAll()
    End Sub

    Private Sub eighty_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' As on thirty: options are saved when changed, and labels in use are only dropped on Yes.
        If ChangeWasMade <> 0 Or Looking <> 4 Then thirty.WriteOptions()
        ' The flag is reset so a later close does not save the options again unless something
        ' changes.
        ChangeWasMade = 0
        ' Index 0 is never set to 1, so a result above 0 means at least one of slots 1 to 80 is
        ' filled, and -1 means none is. With YesNoCancel, both No and Cancel keep the form open.
        If Array.IndexOf(labelUsed, 1) > 0 AndAlso MessageBox.Show("Current labels will be lost.  Are you sure you want to exit?", "Abandoning Labels", MessageBoxButtons.YesNoCancel) <> DialogResult.Yes Then
            e.Cancel = True
        End If
    End Sub

    Private Sub ClearAll()
        For Looper = 1 To Labels
            ProdCode(Looper) = ""
            Desc(Looper) = ""
            Price(Looper) = ""
            labelUsed(Looper) = 0
        Next
        Label7.Text = ""
        Label8.Text = ""
        Label9.Text = ""
        Label10.Text = ""
        EditingLabel = 1
        commonbutton()
    End Sub

    ''' <summary>
    ''' Free labels grey, filled ones green and the one being edited yellow.
    ''' </summary>
    Private Sub BlueAllOpenLabels()
        For Looper = 1 To Labels
            ' thirty's GetControlByName finds Button1 to Button80 in Panel2 by name, so each slot
            ' number maps straight to its button.
            thirty.GetControlByName(Panel2, "Button" & Looper).BackColor = If(labelUsed(Looper) = 0, SystemColors.Control, Color.LightGreen)
        Next
        ' This is painted after the loop so yellow overrides the green of a filled slot that is
        ' being edited.
        thirty.GetControlByName(Panel2, "Button" & EditingLabel).BackColor = Color.LightYellow
    End Sub

    ''' <summary>
    ''' Shows the label being edited, with its data when it is filled, and a count of 1.
    ''' </summary>
    Private Sub commonbutton()
        Label6.Text = EditingLabel.ToString
        BlueAllOpenLabels()
        TextBox2.Text = ProdCode(EditingLabel)
        TextBox3.Text = Desc(EditingLabel)
        TextBox4.Text = Price(EditingLabel)
        TextBox1.Text = "1"
        TextBox2.Focus()
    End Sub

    Private Sub LabelButton_Click(sender As Object, e As EventArgs)
        ' The text from the 7th character of the sender's name is the slot number: "Button37"
        ' gives 37.
        EditingLabel = CInt(Mid(sender.Name, 7))
        commonbutton()
    End Sub

    ''' <summary>
    ''' The lowest free label becomes the one being edited; with none free, label 1.
    ''' </summary>
    Private Sub FindFirstOpenLabel()
        ' The search starts at index 1 to skip the unused index 0. It returns -1 when all 80 slots
        ' are filled, so the fallback picks label 1.
        EditingLabel = Array.IndexOf(labelUsed, 0, 1)
        If EditingLabel < 1 Then EditingLabel = 1
        commonbutton()
    End Sub

    Private Sub TextBox1_LostFocus(sender As Object, e As EventArgs) Handles TextBox1.LostFocus
        ' Non-numeric text becomes 1 and anything over 80 becomes 80.
        If Not IsNumeric(TextBox1.Text) Then TextBox1.Text = "1"
        ' A value of 0 or below passes this check; Button81_Click then adds no copies and shows no
        ' message.
        If CInt(TextBox1.Text) > Labels Then TextBox1.Text = Labels.ToString
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged, TextBox3.TextChanged, TextBox4.TextChanged

    End Sub

    ''' <summary>
    ''' Adds the typed label as many times as TextBox1 asks, into free labels from the one being
    ''' edited up to 80 and then from 1, as thirty's Button31 does.
    ''' </summary>
    Private Sub Button81_Click(sender As Object, e As EventArgs) Handles Button81.Click
        Dim Copies As Integer, Slot As Integer

        TextBox2.Text = Trim(TextBox2.Text)
        If TextBox2.Text = "" Then
            MessageBox.Show("Please Enter Bar Code Information.", "Bar Code Information is Blank", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TextBox2.Focus()
            Exit Sub
        End If
        If Len(TextBox2.Text) > 13 Then
            MessageBox.Show("Cannot Add Label(s).  The Maximum Product Code Length is 13 characters.", "Exceeded Label Size", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TextBox2.Focus()
            Exit Sub
        End If

        ' The slot being edited is marked free first, so adding again overwrites it instead of
        ' skipping it.
        labelUsed(EditingLabel) = 0
        Copies = CInt(TextBox1.Text)
        For Looper = 0 To Labels - 1
            ' The 80 passes visit every slot once, starting at EditingLabel and wrapping. For
            ' example, with EditingLabel 79 the order is 79, 80 (from (78+1) Mod 80 + 1), then 1
            ' (from 80 Mod 80 + 1), and on up to 78.
            Slot = (EditingLabel - 1 + Looper) Mod Labels + 1
            ' Filled slots are skipped; whatever count is left after the full pass did not fit and
            ' is reported below.
            If labelUsed(Slot) = 0 And Copies > 0 Then
                ProdCode(Slot) = TextBox2.Text
                Desc(Slot) = Trim(TextBox3.Text)
                Price(Slot) = Trim(TextBox4.Text)
                labelUsed(Slot) = 1
                Copies = Copies - 1
                ' The preview shows the last label added. The asterisks frame the code as the
                ' 3-of-9 barcode font expects, matching PrintPageHandler.
                Label7.Text = "*" & TextBox2.Text & "*"
                Label8.Text = TextBox2.Text
                Label9.Text = TextBox3.Text
                Label10.Text = TextBox4.Text
            End If
        Next
        If Copies > 0 Then
            MessageBox.Show(Copies.ToString & " labels were unable to fit on this page.", "Labels Exceeded", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' Editing moves to the lowest free slot, which may come before the slots just filled.
        FindFirstOpenLabel()
    End Sub

    ''' <summary>
    ''' Looks a product up as thirty's Button35 does and adds it at once.
    ''' </summary>
    Private Sub Button85_Click(sender As Object, e As EventArgs) Handles Button85.Click
        ' These globals are cleared before the dialog, so an empty pubPassLookups afterwards means
        ' nothing was chosen.
        pubPassLookups = ""
        pubPassLookupsDESC = ""
        pubPassLookupsPrice = ""

        ProdLookup.ShowDialog()
        ' Disposing the default form instance means the next ShowDialog gets a fresh one.
        ProdLookup.Dispose()

        If pubPassLookups = "" Then
            TextBox2.Focus()
            Exit Sub
        End If
        TextBox2.Text = pubPassLookups
        If DescOnLabel = 1 Then TextBox3.Text = pubPassLookupsDESC
        ' The price gets two decimals, with pubCurrency in front only when
        ' thirty.clssDollarSignYesorNo is 0; for example, 3.5 becomes pubCurrency followed by
        ' "3.50".
        If PriceonLabel = 1 Then TextBox4.Text = Format$(CDbl(pubPassLookupsPrice), If(thirty.clssDollarSignYesorNo = 0, pubCurrency, "") & "########0.00")
        pubPassLookups = ""
        pubPassLookupsDESC = ""
        pubPassLookupsPrice = ""
        ' Button81_Click does the checks, so a looked-up code over 13 characters is refused there,
        ' just as a typed one is.
        Button81_Click(sender, New System.EventArgs())
    End Sub

    Private Sub Button83_Click(sender As Object, e As EventArgs) Handles Button83.Click
        If MessageBox.Show("All Labels will be cleared--Are you sure?", "Clear Labels?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ClearAll()
        End If
    End Sub

    Private Sub Button84_Click(sender As Object, e As EventArgs) Handles Button84.Click, ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click, Label11.Click, FileToolStripMenuItem.Click, OptionsToolStripMenuItem.Click

    End Sub

    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click
        Dim myfile As Integer

        SaveFileDialog1.FileName = holdfileName
        SaveFileDialog1.Filter = "80 Per Sheet Labels (*.80)|*.80|All Files (*.*)|*.*"
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        holdfileName = SaveFileDialog1.FileName

        myfile = FreeFile()
        Try
            ' Output mode replaces any existing file. Each slot is written as four fields in the
            ' order code, description, price, used flag, and OpenToolStripMenuItem_Click reads
            ' them back in that same order.
            FileOpen(myfile, holdfileName, OpenMode.Output)
            For Looper = 1 To Labels
                Write(myfile, ProdCode(Looper), Desc(Looper), Price(Looper), labelUsed(Looper))
            Next
            MessageBox.Show(holdfileName, "Saved", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch excpt As Exception
            MessageBox.Show(excpt.Message, "Error Saving Label Page.", MessageBoxButtons.OK)
        Finally
            ' The file number is closed in Finally, so an error while writing still releases it.
            FileClose(myfile)
        End Try
    End Sub

    Private Sub OpenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenToolStripMenuItem.Click
        Dim myfile As Integer

        ' This uses the same "any slot filled" test as closing; only an explicit No stops the
        ' open.
        If Array.IndexOf(labelUsed, 1) > 0 AndAlso MessageBox.Show("Current labels will be lost, continue anyway?", "Existing Labels will be Overwritten.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Title = "Selecting File to Import"
        OpenFileDialog1.Filter = "80 Per Sheet Labels (*.80)|*.80|All Files (*.*)|*.*"
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK OrElse Trim(OpenFileDialog1.FileName) = "" Then Exit Sub

        myfile = FreeFile()
        Try
            FileOpen(myfile, OpenFileDialog1.FileName, OpenMode.Input)
            For Looper = 1 To Labels
                ' If reading fails partway, slots already read keep the file's values, later slots
                ' keep what they held, and holdfileName is not changed.
                Input(myfile, ProdCode(Looper))
                Input(myfile, Desc(Looper))
                Input(myfile, Price(Looper))
                Input(myfile, labelUsed(Looper))
            Next
            holdfileName = OpenFileDialog1.FileName
        Catch excpt As Exception
            MessageBox.Show(excpt.Message, "Error Opening Label Page.", MessageBoxButtons.OK)
        Finally
            FileClose(myfile)
            ' This runs in Finally, so colours and the edited slot are refreshed whether the read
            ' succeeded or not.
            FindFirstOpenLabel()
        End Try
    End Sub

    Private Sub Button82_Click(sender As Object, e As EventArgs) Handles Button82.Click, PrintLabelsToolStripMenuItem.Click
        Dim MyPrint As New Printing.PrintDocument

        Try
            AddHandler MyPrint.PrintPage, AddressOf PrintPageHandler
            ' HasMorePages is never set, so PrintPageHandler runs once and one sheet is printed.
            MyPrint.Print()
        Catch excpt As Exception
            MessageBox.Show(excpt.Message, "Print Error.", MessageBoxButtons.OK)
        End Try
        ' The clear prompt appears even after a print error.
        If MessageBox.Show("Do you want to clear all labels?", "Clear Labels?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ClearAll()
        End If
    End Sub

    ''' <summary>
    ''' 20 rows of 4 labels, filled across each row, in hundredths of an inch plus the offsets: each
    ''' label is 175 wide and 50 high, columns 206 apart. Description and price share the top line,
    ''' the barcode is at +12 and the readable code at +38.
    ''' </summary>
    Private Sub PrintPageHandler(sender As Object, args As Printing.PrintPageEventArgs)
        Dim Centred As New StringFormat With {.Alignment = StringAlignment.Center}
        Dim SmallText As New Font("Arial", 6, FontStyle.Regular)
        Dim x As Integer, y As Integer, TopLine As String

        PrinterUnits(args.Graphics, Centred)

        For Looper = 1 To Labels
            ' A slot with an empty code leaves a blank position on the sheet; the test uses
            ' ProdCode, not labelUsed.
            If ProdCode(Looper) <> "" Then
                ' Label 6 gives column (5 Mod 4) = 1, so x = 206 plus the offset, and row 5 \ 4 =
                ' 1, so y = 50 plus the offset. Label 80 lands at x = 618 and y = 950 before
                ' offsets.
                x = ((Looper - 1) Mod 4) * 206 + HorizonalPOSAdjust
                y = ((Looper - 1) \ 4) * 50 + VerticalPOSAdjust
                TopLine = ""
                If DescOnLabel = 1 Then TopLine = Desc(Looper)
                ' Trim removes the two-space gap when the description is off or empty; for
                ' example, Desc "" and Price "1.00" give "1.00".
                If PriceonLabel = 1 Then TopLine = Trim(TopLine & "  " & Price(Looper))
                args.Graphics.DrawString(TopLine, SmallText, Brushes.Black, New Rectangle(x, y + 2, 175, 10), Centred)
                ' The barcode font drops to size 14 for codes of 12 or 13 characters and is 16
                ' otherwise.
                args.Graphics.DrawString("*" & ProdCode(Looper) & "*", New Font("api3of9", If(Len(ProdCode(Looper)) > 11, 14, 16), FontStyle.Regular), Brushes.Black, New Rectangle(x, y + 12, 175, 26), Centred)
                args.Graphics.DrawString(ProdCode(Looper), SmallText, Brushes.Black, New Rectangle(x, y + 38, 175, 10), Centred)
            End If
        Next
    End Sub

    Private Sub PricesOnLabelsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PricesOnLabelsToolStripMenuItem.Click
        PricesOnLabelsToolStripMenuItem.Checked = Not PricesOnLabelsToolStripMenuItem.Checked
        ' PriceonLabel is shared with thirty. ChangeWasMade = 1 makes FormClosing save the
        ' options.
        PriceonLabel = If(PricesOnLabelsToolStripMenuItem.Checked, 1, 0)
        DescAndPrice()
        ChangeWasMade = 1
    End Sub

    Private Sub DescAndPrice()
        ' DescOnLabel is only read here; this form has no control that changes it.
        Label4.Enabled = (PriceonLabel = 1)
        TextBox4.Enabled = (PriceonLabel = 1)
        Label3.Enabled = (DescOnLabel = 1)
        TextBox3.Enabled = (DescOnLabel = 1)
    End Sub

    Private Sub PrinterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrinterToolStripMenuItem.Click
        OffSet.ShowDialog()
        ' Disposing the default instance means OffSet opens fresh the next time.
        OffSet.Dispose()
    End Sub
End Class
