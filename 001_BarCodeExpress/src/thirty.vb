''' <summary>
''' Manages one sheet of 30 labels. Three parallel arrays hold each slot's code, description and
''' price, and labelUsed marks which slots are filled, using indexes 1 to 30. The slot buttons
''' Button1 to Button30 on Panel2 set EditingLabel. The add handler fills free slots from that slot
''' upward, wraps to slot 1, and recolors the buttons: green for filled, yellow for the slot being
''' edited, and the default color for empty. Pages are saved and loaded as 30 four-field sequential
''' records, and printing draws them as 10 rows by 3 columns. Display options go through BCDefs.api
''' under POSPath and must be read on load before the menu checks and DescAndPrice, which depend on
''' them.
''' </summary>
Public Class thirty
    ''' <summary>
    ''' Index 0 is never used, so a slot number matches the number in its button's name.
    ''' </summary>
    Dim ProdCode(30) As String
    Dim Desc(30) As String
    Dim Price(30) As String
    ''' <summary>
    ''' 1 means the slot holds a label and 0 means it is free. It is saved and loaded with the page,
    ''' and every loop touches only indexes 1 to 30.
    ''' </summary>
    Dim labelUsed(31) As Integer

    ''' <summary>
    ''' The slot currently selected. Button31_Click can push it past 30, but FindFirstOpenLabel
    ''' resets it to an open slot or to 1 straight away.
    ''' </summary>
    Dim EditingLabel As Integer

    ''' <summary>
    ''' Scratch reference reused by every method that recolors a slot button. It is not tied to any
    ''' one button.
    ''' </summary>
    Dim Button As Button
    ''' <summary>
    ''' The last file saved or opened. It is prefilled in the save dialog.
    ''' </summary>
    Dim holdfileName As String

    ''' <summary>
    ''' Format pattern applied only to prices fetched by the lookup. For example, Format(4.5,
    ''' "$########0.00") gives "$4.50", and the "0.00" part keeps at least one whole digit and two
    ''' decimals, so 0.5 becomes "0.50".
    ''' </summary>
    Dim ClassDollarSign As String = "$########0.00"
    ''' <summary>
    ''' 0 means the currency symbol is prefixed to looked-up prices and 1 means it is not. It is
    ''' Shared so that the Shared WriteOptions can save it.
    ''' </summary>
    Friend Shared clssDollarSignYesorNo As Integer


    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged

    End Sub

    ''' <summary>
    ''' Options are written on close unless nothing changed and Looking is 4, the value ReadOptions
    ''' sets when BCDefs.api cannot be read. The write and the ChangeWasMade reset happen before the
    ''' confirmation, so they stand even if the user then cancels the close.
    ''' </summary>
    Private Sub thirty_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim looper As Integer
        If ChangeWasMade = 0 And Looking = 4 Then GoTo skipwrite
        WriteOptions()   'writes data incase user made a change
skipwrite:
        ChangeWasMade = 0

        ' If no slot is filled, the form closes without asking.
        For looper = 1 To 30
            If labelUsed(looper) = 1 Then GoTo stoper
        Next

        Exit Sub

stoper:
        ' Only Yes lets the form close. No and Cancel both set e.Cancel.
        If MessageBox.Show("Current labels will be lost.  Are you sure you want to exit?", "Abandoning Labels", MessageBoxButtons.YesNoCancel) <> DialogResult.Yes Then
            e.Cancel = True
        End If

    End Sub

    Private Sub thirty_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        LocalPath = Application.ExecutablePath
        ' Drops the last 14 characters of the executable path. LocalPath is also the folder helpme
        ' opens the PDF manual from.
        LocalPath = Microsoft.VisualBasic.Left(LocalPath, Len(LocalPath) - 14) 'remove filename
        POSPath = LocalPath & "\POSData\"


        ' ReadOptions fills DescOnLabel, PriceonLabel, clssDollarSignYesorNo and the print
        ' offsets, and everything below this line reads them.
        ReadOptions()
        getCountryInfo()

        ' Starts with an empty sheet and slot 1 selected.
        ClearAll()

        If clssDollarSignYesorNo = 0 Then
            ToolStripMenuItem8.Checked = True

            ClassDollarSign = pubCurrency & "########0.00"   'this must go here for currency to work
        Else
            ToolStripMenuItem8.Checked = False
            ClassDollarSign = "########0.00"

        End If


        ' Each check is only set when its flag is 1; a 0 leaves the menu item as it already is.
        If PriceonLabel = 1 Then PricesOnLabelsToolStripMenuItem.Checked = True

        If DescOnLabel = 1 Then ToolStripMenuItem2.Checked = True

        ' Enables or disables the description and price boxes to match the flags just read.
        DescAndPrice()

    End Sub
    ''' <summary>
    ''' Empties all 30 slots, resets every button color and the entry and preview boxes, and selects
    ''' slot 1. The final commonbutton call paints slot 1 yellow and focuses the code box.
    ''' </summary>
    Private Sub ClearAll()
        Dim Looper As Byte

        ' set all variables to needed values
        For Looper = 1 To 30
            ProdCode(Looper) = ""
            Desc(Looper) = ""
            Price(Looper) = ""
            labelUsed(Looper) = 0
            ' Each of Button1 to Button30 must be a direct child of Panel2, because the lookup
            ' searches only Panel2's own Controls collection.
            Button = GetControlByName(Panel2, "Button" & Looper) 'to set color back to original
            Button.BackColor = SystemColors.Control   'default background color for a button control
        Next

        BlueAllOpenLabels()

        ' Label6 shows the number of the slot being edited.
        Label6.Text = "1" 'set Editing label to 1
        EditingLabel = 1


        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        TextBox1.Text = "1"  'set number of labels to 1
        ' Label7 to Label10 preview the most recently added label: the framed code, the plain
        ' code, the description and the price.
        Label7.Text = ""
        Label8.Text = ""
        Label9.Text = ""
        Label10.Text = ""
        ' The slot is now unused, so commonbutton leaves the text boxes blank.
        Call commonbutton()

    End Sub

    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Coerces the quantity box. Non-numeric text becomes 1 and anything over 30 becomes 30. Zero
    ''' and negative values are kept, and CInt rounds decimals, so "2.6" is read as 3.
    ''' </summary>
    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        Dim val As Integer
        If Not IsNumeric(TextBox1.Text) Then TextBox1.Text = "1"
        val = CInt(TextBox1.Text)
        If val > 30 Then TextBox1.Text = "30"

    End Sub

    ''' <summary>
    ''' Adds a label to as many free slots as the quantity asks. It validates the code, frees the
    ''' slot being edited, fills free slots from EditingLabel up to 30, and then wraps to slot 1.
    ''' Any count that does not fit is reported, and the selection then moves to the first open
    ''' slot.
    ''' </summary>
    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        Dim looper As Integer 'loops a copy of the number of labels to be printed

        Dim holdtxtbox1 As Integer 'hold textbox 1 value incase it changes

        Dim looper2 As Integer  'loop to find open labels


        Dim OverAllChange As Integer = 0

        'trim textbox entry incase there are extra spaces on carriage return
        TextBox2.Text = Trim(TextBox2.Text)
        If TextBox2.Text = "" Then
            MessageBox.Show("Please Enter Bar Code Information.", "Bar Code Information is Blank", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TextBox2.Focus()
            Exit Sub
        End If


        ' Codes longer than 13 characters are refused. The print routine also switches to a
        ' smaller barcode font for codes longer than 11 characters.
        If Len(TextBox2.Text) > 13 Then
            MessageBox.Show("Cannot Add Label(s).  The Maximum Product Code Length is 13 characters.", "Exceeded Label Size", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TextBox2.Focus()
            Exit Sub
        End If

        ' Freeing the edited slot lets this add overwrite it instead of skipping it as used. With
        ' a quantity of 0 or less nothing is written, and the slot is left marked free.
        labelUsed(EditingLabel) = 0  ' this clears the line that is being edited

        ' Non-numeric text becomes 1 here as well, since the box may not have lost focus.
        ' TextBox1_LostFocus limits it to 30 and turns non-numeric text into 1.
        If Not IsNumeric(TextBox1.Text) Then TextBox1.Text = "1"
        ' This path does not cap the value at 30. A larger count fills every free slot, and the
        ' remainder is reported below.
        holdtxtbox1 = CInt(TextBox1.Text)

        looper = holdtxtbox1

        ' First pass, from the selected slot upward. For example, with EditingLabel 28, a quantity
        ' of 5 and an empty sheet, this pass fills 28, 29 and 30, and the second pass fills 1 and
        ' 2.
        For looper2 = EditingLabel To 30
            If labelUsed(looper2) = 0 And looper > 0 Then
                ProdCode(looper2) = Trim(TextBox2.Text)
                Desc(looper2) = Trim(TextBox3.Text)
                Price(looper2) = Trim(TextBox4.Text)
                Button = GetControlByName(Panel2, "Button" & looper2)
                Button.BackColor = Color.LightGreen
                labelUsed(looper2) = 1
                looper = looper - 1
                ' The asterisks frame the code in the same way the print routine does before
                ' drawing it in the barcode font.
                Label7.Text = "*" & TextBox2.Text & "*"
                Label8.Text = TextBox2.Text
                Label9.Text = TextBox3.Text
                Label10.Text = TextBox4.Text
            End If
        Next

        ' Second pass, from slot 1. Slots filled in the first pass are now marked used, so they
        ' are skipped.
        If looper > 0 Then
            For looper2 = 1 To 30
                If labelUsed(looper2) = 0 And looper > 0 Then
                    ProdCode(looper2) = Trim(TextBox2.Text)
                    Desc(looper2) = Trim(TextBox3.Text)
                    Price(looper2) = Trim(TextBox4.Text)
                    Button = GetControlByName(Panel2, "Button" & looper2)
                    Button.BackColor = Color.LightGreen
                    labelUsed(looper2) = 1
                    looper = looper - 1
                    Label7.Text = "*" & TextBox2.Text & "*"
                    Label8.Text = TextBox2.Text
                    Label9.Text = TextBox3.Text
                    Label10.Text = TextBox4.Text
                End If
            Next
        End If

        ' Anything still left in looper is the number of copies that found no free slot.
        If looper > 0 Then
            MessageBox.Show(looper.ToString & " labels were unable to fit on this page.", "Labels Exceeded", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' This can exceed 30, which is harmless only because FindFirstOpenLabel overwrites it on
        ' the next line.
        EditingLabel = EditingLabel + holdtxtbox1

        Call FindFirstOpenLabel()

        TextBox2.Focus()

    End Sub

    ''' <summary>
    ''' Linear search of the parent's immediate children by Name. It returns the first match, or
    ''' Nothing when no child has that name, and it does not descend into nested containers.
    ''' </summary>
    Public Shared Function GetControlByName(ByVal pobjParent As Control, ByVal pstrCtlName As String) As Control
        Dim objCtl As Control

        For Each objCtl In pobjParent.Controls
            If objCtl.Name = pstrCtlName Then
                Return objCtl
            End If
        Next objCtl
        Return Nothing
    End Function

    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click

        ' Clears the sheet only after the user confirms.
        If MessageBox.Show("All Labels will be cleared--Are you sure?", "Clear Labels?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            ClearAll()
        End If
    End Sub
    ''' <summary>
    ''' Selects EditingLabel for editing. It repaints every button from labelUsed first, so the
    ''' previous yellow highlight is removed, and then paints the chosen button yellow. The stored
    ''' code, description and price are loaded if the slot is used, otherwise the boxes are blank,
    ''' and the quantity resets to 1.
    ''' </summary>
    Private Sub commonbutton()
        'common code used by the label buttons

        Label6.Text = EditingLabel.ToString ' the label that is being worked on
        Call BlueAllOpenLabels()
        Button = GetControlByName(Panel2, "Button" & EditingLabel)
        Button.BackColor = Color.LightYellow
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""

        ' A used slot's values are reloaded so that pressing add overwrites them, since Button31
        ' frees this slot first.
        If labelUsed(EditingLabel) = 1 Then
            TextBox2.Text = ProdCode(EditingLabel)
            TextBox3.Text = Desc(EditingLabel)
            TextBox4.Text = Price(EditingLabel)
        End If

        TextBox1.Text = "1"
        TextBox2.Focus()

    End Sub
    ''' <summary>
    ''' Each of the 30 slot handlers sets EditingLabel to the number in its own button's name.
    ''' commonbutton looks up "Button" &amp; EditingLabel, so the two must match.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        EditingLabel = 1
        Call commonbutton()
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        EditingLabel = 2
        Call commonbutton()
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        EditingLabel = 3
        Call commonbutton()
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        EditingLabel = 4
        Call commonbutton()
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        EditingLabel = 5
        Call commonbutton()
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        EditingLabel = 6
        Call commonbutton()
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        EditingLabel = 7
        Call commonbutton()
    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        EditingLabel = 8
        Call commonbutton()
    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        EditingLabel = 9
        Call commonbutton()
    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        EditingLabel = 10
        Call commonbutton()
    End Sub
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        EditingLabel = 11
        Call commonbutton()
    End Sub
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        EditingLabel = 12
        Call commonbutton()
    End Sub
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        EditingLabel = 13
        Call commonbutton()
    End Sub
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        EditingLabel = 14
        Call commonbutton()
    End Sub
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        EditingLabel = 15
        Call commonbutton()
    End Sub
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        EditingLabel = 16
        Call commonbutton()
    End Sub
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        EditingLabel = 17
        Call commonbutton()
    End Sub
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        EditingLabel = 18
        Call commonbutton()
    End Sub
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        EditingLabel = 19
        Call commonbutton()
    End Sub
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        EditingLabel = 20
        Call commonbutton()
    End Sub
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        EditingLabel = 21
        Call commonbutton()
    End Sub
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        EditingLabel = 22
        Call commonbutton()
    End Sub
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        EditingLabel = 23
        Call commonbutton()
    End Sub
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        EditingLabel = 24
        Call commonbutton()
    End Sub
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        EditingLabel = 25
        Call commonbutton()
    End Sub
    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        EditingLabel = 26
        Call commonbutton()
    End Sub
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        EditingLabel = 27
        Call commonbutton()
    End Sub
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        EditingLabel = 28
        Call commonbutton()
    End Sub
    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        EditingLabel = 29
        Call commonbutton()
    End Sub
    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        EditingLabel = 30
        Call commonbutton()
    End Sub
    ''' <summary>
    ''' Paints each of the 30 slot buttons from labelUsed: 0 gets the default control color and any
    ''' other value gets light green. This also removes any yellow selection highlight.
    ''' </summary>
    Private Sub BlueAllOpenLabels()
        Dim looper As Integer
        For looper = 1 To 30
            If labelUsed(looper) = 0 Then
                Button = GetControlByName(Panel2, "Button" & looper)
                Button.BackColor = SystemColors.Control

            Else
                Button = GetControlByName(Panel2, "Button" & looper)
                Button.BackColor = Color.LightGreen

            End If

        Next
    End Sub

    ''' <summary>
    ''' Selects the lowest-numbered free slot, paints it yellow and blanks the entry boxes. For
    ''' example, with slots 1 to 3 used it selects 4. When all 30 are used, it selects slot 1
    ''' through commonbutton, which loads slot 1's stored values.
    ''' </summary>
    Private Sub FindFirstOpenLabel()
        Dim foundone As Integer = 0
        Dim l As Integer

        For l = 1 To 30
            If labelUsed(l) = 0 Then
                Button = GetControlByName(Panel2, "Button" & l)
                Button.BackColor = Color.LightYellow
                EditingLabel = l
                foundone = 1
                Label6.Text = l.ToString
                TextBox2.Text = ""
                TextBox3.Text = ""
                TextBox4.Text = ""
                Exit For
            End If
        Next

        If foundone = 0 Then
            EditingLabel = 1
            commonbutton()
        End If
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        SavePage()
    End Sub

    ''' <summary>
    ''' Asks for a file name, then writes one record per slot, 30 in all, as code, description,
    ''' price and used flag. OpenPage reads the same four fields in the same order, so both must
    ''' change together. Cancelling the dialog exits before any file is opened.
    ''' </summary>
    Private Sub SavePage()
        Dim myfile As Integer, looper As Integer, result As DialogResult

        SaveFileDialog1.FileName = holdfileName  'this displays the previous file name if one was saved.
        SaveFileDialog1.Filter = "30 Per Sheet Labels (*.30)|*.30|All Files (*.*)|*.*"
        result = SaveFileDialog1.ShowDialog()
        If result <> Windows.Forms.DialogResult.OK Then Exit Sub
        holdfileName = SaveFileDialog1.FileName

        myfile = FreeFile()  'get files ready
        FileOpen(myfile, SaveFileDialog1.FileName, OpenMode.Output)

        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Try
            For looper = 1 To 30
                ' Write puts strings in quotes and separates fields with commas, which is the form
                ' Input reads back.
                Write(myfile, ProdCode(looper), Desc(looper), Price(looper), labelUsed(looper))
            Next

            MessageBox.Show(SaveFileDialog1.FileName, "Saved", MessageBoxButtons.OK, MessageBoxIcon.Information)


        Catch excpt As Exception

            MessageBox.Show(excpt.Message, "Error Saving Label Page.", MessageBoxButtons.OK)

        Finally

            ' Closes the file and restores the cursor whether or not the writes succeeded.
            FileClose(myfile)
            Windows.Forms.Cursor.Current = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Loads a page saved by SavePage. If any slot is filled it asks first, and No keeps the
    ''' current sheet. If a read fails partway, the slots read so far are already replaced and the
    ''' rest are unchanged. In every case the selection then moves to the first open slot.
    ''' </summary>
    Private Sub OpenPage()
        Dim myfile As Integer, looping As Integer

        Dim LoadFileName As String = ""
        Dim AdaptFile As String = ""
        Dim PrintFileFlag As Integer = 0

        Dim result As DialogResult

        ' Any slot with a nonzero flag counts as existing work.
        For looping = 1 To 30
            If labelUsed(looping) <> 0 Then
                PrintFileFlag = 1
                GoTo bumpout
            End If
        Next
bumpout:
        If PrintFileFlag Then
            result = MessageBox.Show("Current labels will be lost, continue anyway?", "Existing Labels will be Overwritten.", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If
        ' FileClose with no argument closes every file opened through FileOpen.
        FileClose()
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Title = "Selecting File to Import"
        OpenFileDialog1.Filter = "30 Per Sheet Labels (*.30)|*.30|All Files (*.*)|*.*"
        result = OpenFileDialog1.ShowDialog()
        If result = System.Windows.Forms.DialogResult.OK Then

            LoadFileName = OpenFileDialog1.FileName 'declare filename = to a file name
            AdaptFile = Trim(LoadFileName)  'incase
            If AdaptFile = "" Then
                Windows.Forms.Cursor.Current = Cursors.Default
                Exit Sub
            End If
            'open from file name

            Try
                Windows.Forms.Cursor.Current = Cursors.WaitCursor
                myfile = FreeFile()
                FileOpen(myfile, LoadFileName, OpenMode.Input)
                For looping = 1 To 30
                    Input(myfile, ProdCode(looping))
                    Input(myfile, Desc(looping))
                    Input(myfile, Price(looping))
                    ' The used flag is read back as an Integer, so slot colors and printing follow
                    ' the saved state.
                    Input(myfile, labelUsed(looping))
                Next

                ' Repaints the buttons from the loaded flags. It is skipped if a read fails.
                BlueAllOpenLabels()

                holdfileName = LoadFileName  'reset the file name

            Catch excpt As Exception

                MessageBox.Show(excpt.Message, "Error Opening Label Page.", MessageBoxButtons.OK)

            Finally

                FileClose(myfile)
                Windows.Forms.Cursor.Current = Cursors.Default
                ' In Finally, so the selection moves to the first open slot after both success and
                ' failure.
                FindFirstOpenLabel()

            End Try

        End If

    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        OpenPage()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Runs the product lookup dialog, copies the chosen fields into the entry boxes, then adds the
    ''' label as if Button31 had been clicked, so the current quantity applies. The shared pass
    ''' values are cleared before and after, and an empty code after the dialog means nothing was
    ''' chosen.
    ''' </summary>
    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click

        pubPassLookups = ""
        pubPassLookupsDESC = ""
        pubPassLookupsPrice = ""

        ProdLookup.ShowDialog()
        ' Disposing the default instance means the next use of ProdLookup gets a fresh form.
        ProdLookup.Dispose()

        If pubPassLookups = "" Then
            TextBox2.Focus()
            Exit Sub 'PPLU = "" then exit
        End If

        TextBox2.Text = pubPassLookups 'UPC
        pubPassLookups = "" 'reset
        ' The description is copied only when descriptions are printed. Otherwise TextBox3 keeps
        ' whatever it held.
        If DescOnLabel = 1 Then TextBox3.Text = pubPassLookupsDESC 'Desc 
        pubPassLookupsDESC = "" 'reset
        If PriceonLabel = 1 Then
            Dim wasconverted As Double
            wasconverted = CDbl(pubPassLookupsPrice)
            ' The looked-up price is reformatted with ClassDollarSign. For example, 4.5 becomes
            ' "4.50" plus the currency prefix when that option is on.
            pubPassLookupsPrice = Format$(wasconverted, ClassDollarSign)
            TextBox4.Text = pubPassLookupsPrice

        End If
        pubPassLookupsPrice = "" 'reset

        Button31_Click(sender, New System.EventArgs())

    End Sub


    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub

    ''' <summary>
    ''' Draws one page of 10 rows by 3 columns. Slot n sits in row ((n - 1) \ 3) + 1 and column ((n
    ''' - 1) Mod 3) + 1, and rows are 100 units apart. Columns start at 0, 275 and 550 plus
    ''' HorizonalPOSAdjust, and each label is centered in a rectangle 250 units wide. HasMorePages
    ''' is never set, so the job is this one page.
    ''' </summary>
    Private Sub PrintPageHandler(ByVal sender As Object, ByVal args As System.Drawing.Printing.PrintPageEventArgs)
        Dim lngPrintAddress As Integer
        Dim vert As Integer
        Dim rectPrintingRect As New Rectangle(0, 45, 250, 100)
        Dim sngUPCAdjust As Double
        Dim drTextFormat As New StringFormat

        Dim horizonalOffset As Integer = 0
        Dim verticalOffset As Integer = 0

        Dim hv As Integer = 0    'loops

        Dim gtlooper As Integer = 0

        Dim fntDesc As New System.Drawing.Font("Arial", 10, FontStyle.Regular)
        Dim fntPrice As New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        Dim fntBar26 As New System.Drawing.Font("api3of9", 26, FontStyle.Regular)
        Dim fntBar28 As New System.Drawing.Font("api3of9", 28, FontStyle.Regular)
        Dim fntCode As New System.Drawing.Font("Arial", 7, FontStyle.Regular)



        drTextFormat.Alignment = StringAlignment.Center
        PrinterUnits(args.Graphics, drTextFormat)




        ' lngPrintAddress rises by one for each column. For example, slot 14 is drawn in row 5,
        ' column 2, at vertical offset 400 + VerticalPOSAdjust and horizontal offset 275 +
        ' HorizonalPOSAdjust.
        For vert = 1 To 10
            lngPrintAddress += 1
            horizonalOffset = (0 + HorizonalPOSAdjust)
            verticalOffset = (vert * 100) - 100 + VerticalPOSAdjust

            ' Empty slots print nothing. A slot holding a code prints whatever its used flag says.
            If ProdCode(lngPrintAddress) <> "" Then  ' if nothing in code then dont print
                If Len(ProdCode(lngPrintAddress)) > 11 Then sngUPCAdjust = 26 Else sngUPCAdjust = 28

                ' Within a label: description at +5, price at +20, barcode at +42 and the readable
                ' code at +77, each offset from the row's top.
                If DescOnLabel = 1 Then
                    rectPrintingRect = New Rectangle(horizonalOffset, 5 + verticalOffset, 250, 100)
                    args.Graphics.DrawString(Desc(lngPrintAddress), fntDesc, Brushes.Black, rectPrintingRect, drTextFormat)
                End If
                If PriceonLabel = 1 Then
                    rectPrintingRect = New Rectangle(horizonalOffset, 20 + verticalOffset, 250, 100)

                    args.Graphics.DrawString(Price(lngPrintAddress), fntPrice, Brushes.Black, rectPrintingRect, drTextFormat)
                End If
                rectPrintingRect = New Rectangle(horizonalOffset, 42 + verticalOffset, 250, 100)
                ' Codes longer than 11 characters use the 26-point barcode font and shorter ones
                ' use 28-point, so long codes take less width.
                If Len(ProdCode(lngPrintAddress)) > 11 Then
                    args.Graphics.DrawString("*" & ProdCode(lngPrintAddress) & "*", fntBar26, Brushes.Black, rectPrintingRect, drTextFormat)
                Else
                    args.Graphics.DrawString("*" & ProdCode(lngPrintAddress) & "*", fntBar28, Brushes.Black, rectPrintingRect, drTextFormat)
                End If

                rectPrintingRect = New Rectangle(horizonalOffset, 77 + verticalOffset, 250, 100)
                args.Graphics.DrawString(ProdCode(lngPrintAddress), fntCode, Brushes.Black, rectPrintingRect, drTextFormat)

            End If

            'end of column 1
            lngPrintAddress += 1
            ' Second column of the same row, same layout, starting at 275.
            horizonalOffset = (275 + HorizonalPOSAdjust)

            If ProdCode(lngPrintAddress) <> "" Then    'print col 2

                If DescOnLabel = 1 Then
                    rectPrintingRect = New Rectangle(horizonalOffset, 5 + verticalOffset, 250, 100)
                    args.Graphics.DrawString(Desc(lngPrintAddress), fntDesc, Brushes.Black, rectPrintingRect, drTextFormat)
                End If
                If PriceonLabel = 1 Then
                    rectPrintingRect = New Rectangle(horizonalOffset, 20 + verticalOffset, 250, 100)

                    args.Graphics.DrawString(Price(lngPrintAddress), fntPrice, Brushes.Black, rectPrintingRect, drTextFormat)
                End If
                rectPrintingRect = New Rectangle(horizonalOffset, 42 + verticalOffset, 250, 100)
                If Len(ProdCode(lngPrintAddress)) > 11 Then
                    args.Graphics.DrawString("*" & ProdCode(lngPrintAddress) & "*", fntBar26, Brushes.Black, rectPrintingRect, drTextFormat)
                Else
                    args.Graphics.DrawString("*" & ProdCode(lngPrintAddress) & "*", fntBar28, Brushes.Black, rectPrintingRect, drTextFormat)
                End If

                rectPrintingRect = New Rectangle(horizonalOffset, 77 + verticalOffset, 250, 100)
                args.Graphics.DrawString(ProdCode(lngPrintAddress), fntCode, Brushes.Black, rectPrintingRect, drTextFormat)
            End If

            'end of column 2
            lngPrintAddress += 1
            ' Third column, starting at 550.
            horizonalOffset = (550 + HorizonalPOSAdjust)

            If ProdCode(lngPrintAddress) <> "" Then    'print col 3

                If DescOnLabel = 1 Then
                    rectPrintingRect = New Rectangle(horizonalOffset, 5 + verticalOffset, 250, 100)
                    args.Graphics.DrawString(Desc(lngPrintAddress), fntDesc, Brushes.Black, rectPrintingRect, drTextFormat)
                End If
                If PriceonLabel = 1 Then
                    rectPrintingRect = New Rectangle(horizonalOffset, 20 + verticalOffset, 250, 100)

                    args.Graphics.DrawString(Price(lngPrintAddress), fntPrice, Brushes.Black, rectPrintingRect, drTextFormat)
                End If
                rectPrintingRect = New Rectangle(horizonalOffset, 42 + verticalOffset, 250, 100)
                If Len(ProdCode(lngPrintAddress)) > 11 Then
                    args.Graphics.DrawString("*" & ProdCode(lngPrintAddress) & "*", fntBar26, Brushes.Black, rectPrintingRect, drTextFormat)
                Else
                    args.Graphics.DrawString("*" & ProdCode(lngPrintAddress) & "*", fntBar28, Brushes.Black, rectPrintingRect, drTextFormat)
                End If

                rectPrintingRect = New Rectangle(horizonalOffset, 77 + verticalOffset, 250, 100)
                args.Graphics.DrawString(ProdCode(lngPrintAddress), fntCode, Brushes.Black, rectPrintingRect, drTextFormat)
            End If

        Next

        ' The fonts are created on every page call, so they are disposed here.
        fntDesc.Dispose()
        fntPrice.Dispose()
        fntBar26.Dispose()
        fntBar28.Dispose()
        fntCode.Dispose()

    End Sub

    ''' <summary>
    ''' Prints the sheet through PrintDocument.Print, which calls PrintPageHandler. The Finally
    ''' block then offers to clear the sheet, so the prompt appears after a print error as well.
    ''' </summary>
    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        Dim MyPrint As New Printing.PrintDocument


        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Try

            AddHandler MyPrint.PrintPage, AddressOf PrintPageHandler
            MyPrint.Print()
            RemoveHandler MyPrint.PrintPage, AddressOf PrintPageHandler

        Catch excpt As Exception

            MessageBox.Show(excpt.Message, "Print Error.", MessageBoxButtons.OK)

        Finally

            Windows.Forms.Cursor.Current = Cursors.Default

            ' Clearing here empties all 30 slots through ClearAll.
            If MessageBox.Show("Do you want to clear all labels?", "Clear Labels?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ClearAll()
            End If
        End Try

    End Sub

    Private Sub PrinterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrinterToolStripMenuItem.Click
        ' The dialog is disposed so the next open gets a fresh instance.
        OffSet.ShowDialog()
        OffSet.Dispose()
    End Sub

    ''' <summary>
    ''' Toggles whether descriptions are printed. ChangeWasMade makes FormClosing write the new
    ''' setting to BCDefs.api.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        If ToolStripMenuItem2.Checked Then
            ToolStripMenuItem2.Checked = False
            DescOnLabel = 0
        Else
            ToolStripMenuItem2.Checked = True
            DescOnLabel = 1

        End If
        Call DescAndPrice()
        ChangeWasMade = 1


    End Sub

    ''' <summary>
    ''' Reads the options file in the same order WriteOptions writes it: seven values, then 18
    ''' placeholders. If any read fails, Looking becomes 4, the offsets become 0 horizontal and 40
    ''' vertical, and description and price printing are turned on. Values read before the failure,
    ''' and clssDollarSignYesorNo and pubWhichForm, are not reset.
    ''' </summary>
    Private Sub ReadOptions()
        Dim myfile As Integer
        Dim HoldJunk As Integer = 0

        Try
            myfile = FreeFile()

            FileOpen(myfile, POSPath & "BCDefs.api", OpenMode.Input)
            Input(myfile, Looking)
            Input(myfile, DescOnLabel)
            Input(myfile, PriceonLabel)
            Input(myfile, HorizonalPOSAdjust)
            Input(myfile, VerticalPOSAdjust)
            Input(myfile, clssDollarSignYesorNo)
            Input(myfile, pubWhichForm)

            ' These 18 reads consume the placeholder integers so the layout matches WriteOptions.
            Input(myfile, HoldJunk)
            Input(myfile, HoldJunk)
            Input(myfile, HoldJunk)
            Input(myfile, HoldJunk)
            Input(myfile, HoldJunk)
            Input(myfile, HoldJunk)
            Input(myfile, HoldJunk)
            Input(myfile, HoldJunk)
            Input(myfile, HoldJunk)
            Input(myfile, HoldJunk)
            Input(myfile, HoldJunk)
            Input(myfile, HoldJunk)
            Input(myfile, HoldJunk)
            Input(myfile, HoldJunk)
            Input(myfile, HoldJunk)
            Input(myfile, HoldJunk)
            Input(myfile, HoldJunk)
            Input(myfile, HoldJunk)

        Catch excpt As Exception
            Looking = 4

            VerticalPOSAdjust = 40
            HorizonalPOSAdjust = 0
            PricesOnLabelsToolStripMenuItem.Checked = True
            ToolStripMenuItem2.Checked = True
            PriceonLabel = 1
            DescOnLabel = 1

        Finally
            ' Closes the file handle on success and on failure.
            FileClose(myfile)
        End Try

    End Sub

    ''' <summary>
    ''' Overwrites BCDefs.api with the seven option values and 18 zero placeholders, in the order
    ''' ReadOptions expects. It is Shared and uses only shared values, so other forms can call it,
    ''' and any write error is discarded without a message.
    ''' </summary>
    Friend Shared Sub WriteOptions()
        Dim myfile As Integer
        Dim HoldJunk As Integer
        HoldJunk = 0

        Try
            myfile = FreeFile()

            FileOpen(myfile, POSPath & "BCDefs.api", OpenMode.Output)
            Write(myfile, Looking)
            Write(myfile, DescOnLabel)
            Write(myfile, PriceonLabel)
            Write(myfile, HorizonalPOSAdjust)
            Write(myfile, VerticalPOSAdjust)
            Write(myfile, clssDollarSignYesorNo)
            Write(myfile, pubWhichForm)

            Write(myfile, HoldJunk)
            Write(myfile, HoldJunk)
            Write(myfile, HoldJunk)
            Write(myfile, HoldJunk)
            Write(myfile, HoldJunk)
            Write(myfile, HoldJunk)
            Write(myfile, HoldJunk)
            Write(myfile, HoldJunk)
            Write(myfile, HoldJunk)
            Write(myfile, HoldJunk)
            Write(myfile, HoldJunk)
            Write(myfile, HoldJunk)
            Write(myfile, HoldJunk)
            Write(myfile, HoldJunk)
            Write(myfile, HoldJunk)
            Write(myfile, HoldJunk)
            Write(myfile, HoldJunk)
            Write(myfile, HoldJunk)

        Catch excpt As Exception

        Finally
            FileClose(myfile)
        End Try

    End Sub

    ''' <summary>
    ''' Toggles whether prices are printed and marks the options for saving on close.
    ''' </summary>
    Private Sub PricesOnLabelsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PricesOnLabelsToolStripMenuItem.Click

        If PricesOnLabelsToolStripMenuItem.Checked Then
            PricesOnLabelsToolStripMenuItem.Checked = False
            PriceonLabel = 0
        Else
            PricesOnLabelsToolStripMenuItem.Checked = True
            PriceonLabel = 1
        End If
        DescAndPrice()
        ChangeWasMade = 1
    End Sub
    ''' <summary>
    ''' Only enables or disables the entry boxes. Text already stored in the slots is kept, and
    ''' printing checks the same flags separately.
    ''' </summary>
    Private Sub DescAndPrice()
        If PriceonLabel = 0 Then
            Label4.Enabled = False
            TextBox4.Enabled = False
        Else
            Label4.Enabled = True
            TextBox4.Enabled = True
        End If
        If DescOnLabel = 0 Then
            Label3.Enabled = False
            TextBox3.Enabled = False
        Else
            Label3.Enabled = True
            TextBox3.Enabled = True
        End If

    End Sub

    Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    ''' <summary>
    ''' Clears without asking, unlike Button33 and the Clear Labels menu item.
    ''' </summary>
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click, ToolStripMenuItem3.Click
        ClearAll()

    End Sub

    Private Sub OpenToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripButton.Click
        OpenPage()

    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        SavePage()

    End Sub


    Private Sub PrintLabelsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintLabelsToolStripMenuItem.Click
        ' The print menu items and the toolbar button all route through Button32_Click, so each of
        ' them ends with the clear-labels prompt.
        Button32_Click(sender, New System.EventArgs())
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        Button32_Click(sender, New System.EventArgs())
    End Sub


    Private Sub ContextMenuStrip1_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening


    End Sub

    Private Sub PrintLabelsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintLabelsToolStripMenuItem1.Click
        Button32_Click(sender, New System.EventArgs())
    End Sub

    Private Sub ClearAllLabelsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearAllLabelsToolStripMenuItem.Click
        ClearAll()

    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ' Adds the current entry exactly as the add button does.
        Button31_Click(sender, New System.EventArgs())

    End Sub

    Private Sub DatabaseLookupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatabaseLookupToolStripMenuItem.Click
        Button35_Click(sender, New System.EventArgs())

    End Sub


    Private Sub FileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileToolStripMenuItem.Click

    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' The printer dialog is disposed after use so the next open gets a fresh instance.
        SelectPrinter.ShowDialog()
        SelectPrinter.Dispose()

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Acts only when text is selected. Paste below needs no selection, since it inserts at the
    ''' caret.
    ''' </summary>
    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        ' Acts on the text box that has focus.
        If TypeOf ActiveControl Is TextBoxBase AndAlso CType(ActiveControl, TextBoxBase).SelectionLength > 0 Then CType(ActiveControl, TextBoxBase).Cut() 'cut contents of contol

    End Sub

    Private Sub CutToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripButton.Click
        If TypeOf ActiveControl Is TextBoxBase AndAlso CType(ActiveControl, TextBoxBase).SelectionLength > 0 Then CType(ActiveControl, TextBoxBase).Cut() 'cut contents of contol

    End Sub

    Private Sub CopyToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripButton.Click
        If TypeOf ActiveControl Is TextBoxBase AndAlso CType(ActiveControl, TextBoxBase).SelectionLength > 0 Then CType(ActiveControl, TextBoxBase).Copy() 'copy contents of control

    End Sub

    Private Sub PasteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripButton.Click
        If TypeOf ActiveControl Is TextBoxBase Then CType(ActiveControl, TextBoxBase).Paste() 'paste contents of control

    End Sub
    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        If TypeOf ActiveControl Is TextBoxBase AndAlso CType(ActiveControl, TextBoxBase).SelectionLength > 0 Then CType(ActiveControl, TextBoxBase).Copy() 'copy contents of control

    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        If TypeOf ActiveControl Is TextBoxBase Then CType(ActiveControl, TextBoxBase).Paste() 'paste contents of control

    End Sub

    Private Sub BarCodePDFManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarCodePDFManualToolStripMenuItem.Click
        helpme()
    End Sub

    Private Sub AboutBarCodeExpressToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutBarCodeExpressToolStripMenuItem.Click
        about.ShowDialog()
        about.Dispose()

    End Sub

    ''' <summary>
    ''' Opens the PDF manual through its file association. Any failure, such as a missing file or no
    ''' program for PDFs, shows the full exception text.
    ''' </summary>
    Private Sub helpme()

        'help
        Try
            System.Diagnostics.Process.Start(LocalPath & "\bcexpress.pdf")
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.ToString, "PDF Association Error", MessageBoxButtons.OK)
        End Try

    End Sub
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        helpme()

    End Sub

    Private Sub ClearLabelsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearLabelsToolStripMenuItem.Click
        If MessageBox.Show("All Labels will be cleared--Are you sure?", "Clear Labels?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ClearAll()

        End If
    End Sub


    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click

    End Sub

    Private Sub ToolStripTextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' Toggles the currency prefix. The new pattern applies only to prices fetched by later
    ''' lookups, not to prices already in slots or typed by hand.
    ''' </summary>
    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click

        If ToolStripMenuItem8.Checked Then
            ToolStripMenuItem8.Checked = False
            clssDollarSignYesorNo = 1
            ClassDollarSign = "########0.00"
        Else
            ToolStripMenuItem8.Checked = True
            clssDollarSignYesorNo = 0
            ClassDollarSign = pubCurrency & "########0.00"

        End If

        ChangeWasMade = 1

    End Sub

    ''' <summary>
    ''' Switches to the other label form. pubWhichForm is saved first so that thirty_Shown opens
    ''' that form again on the next start.
    ''' </summary>
    Private Sub PerSheetLabelsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PerSheetLabelsToolStripMenuItem.Click
        pubWhichForm = 1
        WriteOptions()
        eighty.Show()

    End Sub

    ''' <summary>
    ''' On each showing, opens eighty if pubWhichForm is 1, otherwise tries to close it and ignores
    ''' any exception the close raises.
    ''' </summary>
    Private Sub thirty_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If pubWhichForm = 1 Then
            eighty.Show()
        Else
            Try
                eighty.Close()

            Catch ex As Exception
            End Try


        End If
    End Sub
End Class
