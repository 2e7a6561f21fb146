' Runs a stock-count session form. It loads rows of the Stock table from the SQLite file
' Inventory.db3 into the grid dgv through one shared DataSet and adapter, lets the user edit
' counts, and writes the edits back through a command builder on Save. Load sets the session
' globals and title, then calls GetUpdate3, which also classifies each column into ColumnDataType;
' the validation, null-filling and export code read that array by column index. The flag
' clssChangeWasMade is raised by edits and deletes and cleared by Load and Save, and reload and
' exit actions check it first. A separate action copies counted quantities into
' Products.InventoryQuantity one row at a time.
Imports System.Data.SQLite
Imports System.IO
Public Class DBMain

    '-----------------------------LOCAL VARIABLES-----------------------------------

    Private conStringPath As String
    Private connectionString As String
    ''' <summary>
    ''' Used only by GetUpdate3, which opens it for the fill and closes it again; Save relies on the
    ''' adapter opening the connection for itself.
    ''' </summary>
    Private con As SQLiteConnection
    ''' <summary>
    ''' Adapter from the most recent GetUpdate3. Save builds its INSERT, UPDATE and DELETE commands
    ''' from this adapter's SELECT, so what can be saved depends on which query last loaded the
    ''' grid.
    ''' </summary>
    Private adapter As SQLiteDataAdapter
    Private cmdBuilder As SQLiteCommandBuilder
    ''' <summary>
    ''' Single DataSet behind the grid. Callers Reset it before each reload, because Fill into a
    ''' populated table adds to what is already there.
    ''' </summary>
    Private ds As New DataSet
    Private changes As DataSet
    Private sql As String
    Private i As Integer

    'Used on other forms:
    Public WhichDBTable As Byte
    Public WhichDBName As String
    ''' <summary>
    ''' Column names of the first result loaded, filled once under clssFirstTimeOnly; the 66 slots
    ''' cover indexes 0 to 65.
    ''' </summary>
    Public ColumnNames(65) As String
    ''' <summary>
    ''' Per-column type code set by GetUpdate3 on every load: 0 for text or other, 1 for decimal, 2
    ''' for a decimal whose name contains Stock or Books, and 3 for byte or integer. Validation and
    ''' null-filling treat any nonzero code as numeric.
    ''' </summary>
    Public ColumnDataType(65) As Byte
    '----------LOCAL VARIABLES POSSIBLY USED----------------------

    Dim clssFirstTimeOnly As Byte
    Dim clssmyinput As String
    ''' <summary>
    ''' Set to 1 by a cell value change, a row delete or the negative clamp. Set to 0 after Load and
    ''' after every Save attempt.
    ''' </summary>
    Dim clssChangeWasMade As Byte = 0

    Dim VS(15) As String
    Dim VN(15) As Integer

    Dim HowManyTextColumns As Integer
    Dim dontSaveerrorstate As Byte = 0

    Dim clssProductCode As String
    Dim clssReceived As Decimal = New Decimal()
    Dim clssCost As Decimal = New Decimal()
    Dim clssDueIn As Decimal = New Decimal()
    ''' <summary>
    ''' Set to 1 by a filtered Reports view so that an empty result does not close the form.
    ''' GetUpdate3 sets it back to 0 after a load that succeeds.
    ''' </summary>
    Dim clssdontExitEmpty = 0
    Dim clssFirstTimein = 0
    Dim clssInventoryUpdated = 0
    ''' <summary>
    ''' Session kind: 101 is the whole database, 0 is the unspecified department, 200 is a location,
    ''' and any other value is a department number. GetUpdate3 uses it to word the empty-table
    ''' message.
    ''' </summary>
    Dim clssDeptNumber As Integer

    '========================================================

    '----------------------------DBMAIN LOAD--------------------------------

    Private Sub DBMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' The grid fills the form width less 20 pixels on each side and sits under the tool strip.
        ' Its height is the screen working area less both strips and a 25-pixel margin; the first
        ' Height assignment is overwritten by the second.
        dgv.Width = Me.Width - 40
        dgv.Left = Me.Left + 20
        ToolStrip1.Top = MenuStrip1.Bottom
        dgv.Top = ToolStrip1.Bottom
        dgv.Height = My.Computer.Screen.WorkingArea.Height
        dgv.Height = My.Computer.Screen.WorkingArea.Height - (ToolStrip1.Height + MenuStrip1.Height + 25)

        ' A value of 50 means a session already exists, so only the title is rebuilt from the
        ' stored department number and name. Otherwise PassBackFromFormInteger chooses the session
        ' kind. Every place in this form that changes pubSessionInProgress follows the change with
        ' writeToRpos.
        If pubSessionInProgress <> 50 Then

            ' A value of 200 starts a location session named by PassBackFromFormString. Any other
            ' value is a department number, with 101 and 0 given their own titles.
            If PassBackFromFormInteger <> 200 Then


                Startup.GetDeptNames2(1, PassBackFromFormInteger)
                If PassBackFromFormInteger = 101 Then
                    Me.Text = "Entire Database Inventory Session"
                    clssDeptNumber = 101
                    pubSessionDeptNum = 101
                ElseIf PassBackFromFormInteger = 0 Then
                    Me.Text = "Department #0  Unspecified Department Items Session "
                    clssDeptNumber = 0
                    pubSessionDeptNum = 0
                Else
                    Me.Text = "Department: #" & PassBackFromFormInteger.ToString & "  " & PassBackFromFormString & " Session"
                    clssDeptNumber = PassBackFromFormInteger
                    pubSessionDeptNum = PassBackFromFormInteger
                End If

                pubSessionInProgress = 50
                Startup.GetDeptNames2(1, pubSessionDeptNum)
                writeToRpos()
            Else
                pubSessionInProgress = 50
                ' An empty location name becomes the literal "Blank Location", so the title and
                ' the empty-table message still show a name.
                If PassBackFromFormString = "" Then
                    pubSessionDeptName = "Blank Location"
                Else
                    pubSessionDeptName = PassBackFromFormString
                End If
                pubSessionDeptNum = 200
                clssDeptNumber = 200
                writeToRpos()
                Me.Text = "Location Session  --  Location:  " + pubSessionDeptName
            End If

        Else
            If pubSessionDeptNum = 101 Then
                Me.Text = "Entire Database Inventory Session"
            ElseIf pubSessionDeptNum = 0 Then
                Me.Text = "Department #0  Unspecified Department Items Session "
            ElseIf pubSessionDeptNum = 200 Then

                Me.Text = "Location Session  --  Location:  " + pubSessionDeptName
            Else
                Me.Text = "Department: #" & pubSessionDeptNum.ToString & "  " & pubSessionDeptName & " Session  " & pubShowView
            End If

        End If

        ' The font size comes from the shared pubGridFont, which the zoom buttons also change.
        dgv.Font = New System.Drawing.Font("Arial", pubGridFont, System.Drawing.FontStyle.Regular)
        dgv.DefaultCellStyle.Font = dgv.Font
        dgv.RowTemplate.Height = dgv.Font.Height + 9 : For Each row As DataGridViewRow In dgv.Rows : row.Height = dgv.RowTemplate.Height : Next ' Mono sizes rows short of the font and then draws no text

        ' Loads every Stock row with the default seven-column query.
        GetUpdate3(0, "")

        writeToRpos()
        ' Loading writes InvMinusBooks into every row, which raises CellValueChanged and sets the
        ' flag, so the flag is cleared here to start the session unchanged.
        clssChangeWasMade = 0


    End Sub
    '-------------------------------------------------END DBMAIN LOAD------------


    '-----------------------------   GET SQL STOCK TABLE DATA  -----------------------------

    Public Sub GetUpdate3(ByVal income As Byte, ByVal mySQL As String)



        'income tags
        'income=0 Gets ALL Records
        'income=1 Gets Selected records
        'income=3 exported recordset

        Dim i As Integer = 0
        ' Fills ds from SQL chosen by income: 0 uses the default query, and any other value uses
        ' mySQL. It then records column types, binds the grid and formats the numeric columns.
        ' With income 3 it stops after formatting, with no widths, no empty check and no
        ' InvMinusBooks recompute, which the export path relies on. Errors are shown in a message
        ' box, and Finally always restores the cursor.
        Dim sql As String = ""
        Dim WhichDecimalPointFormat As String

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' When sys(140) is 3, plain decimal columns show three places; any other value gives two,
        ' so 12.5 shows as 12.50.
        If sys(140) = 3 Then
            WhichDecimalPointFormat = "#0.000"
        Else
            WhichDecimalPointFormat = "#0.00"
        End If

        ' The connection string is pubConnection with Inventory.db3 appended directly, with no
        ' separator added. A new connection object is made on each call.
        connectionString = pubConnection & "Inventory.db3"
        con = New SQLiteConnection(connectionString)

        If income = 0 Then
            sql = "Select ProductCode,Description, StockPerBooks, StockPerInventory, InvMinusBooks, Location, SKU FROM Stock"
        Else
            sql = mySQL
        End If

        Try
            con.Open()

            adapter = New System.Data.SQLite.SQLiteDataAdapter(sql, con)
            adapter.Fill(ds)

            i = 0

            If clssFirstTimeOnly = 0 Then
                For Each col As DataColumn In ds.Tables(0).Columns
                    ColumnNames(i) = col.ColumnName
                    i = i + 1
                Next

                clssFirstTimeOnly = 1

            End If

            Dim ty As Object, colName As String
            i = 0
            ' Example: a System.Decimal column named StockPerBooks contains "Stock" and gets 2, so
            ' it is formatted with qFormat. A decimal named Price would get 1. Int16, Int32, Int64
            ' and Byte get 3, and strings get 0. A result wider than 66 columns would index past
            ' the arrays and end in the Catch.
            For Each col As Object In ds.Tables(0).Columns
                ty = col.DataType
                If ty.ToString = "System.Decimal" Then
                    colName = col.ColumnName.ToString
                    If InStr(colName, "Stock") <> 0 Or InStr(colName, "Books") <> 0 Then
                        ColumnDataType(i) = 2
                    Else
                        ColumnDataType(i) = 1
                    End If
                ElseIf ty.ToString = "System.Byte" Then
                    ColumnDataType(i) = 3
                ElseIf Strings.Left(ty.ToString, 10) = "System.Int" Then
                    ColumnDataType(i) = 3
                Else
                    ColumnDataType(i) = 0
                End If

                i = i + 1
            Next

            ' Once filled, the DataSet holds the rows and the adapter keeps the SELECT for Save,
            ' so the connection is no longer needed.
            con.Close()

            ' Setting DataSource to Nothing first drops the previous view's columns before the new
            ' table's columns are generated.
            dgv.DataSource = Nothing
            dgv.DataSource = ds.Tables(0)

            ' Grid columns are generated in table order, so grid column i matches
            ' ColumnDataType(i). Code 3 columns are only right-aligned and get no format string.
            For i = 0 To dgv.Columns.Count - 1

                If ColumnDataType(i) = 2 Then
                    dgv.Columns(i).DefaultCellStyle.Format = qFormat
                    dgv.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                ElseIf ColumnDataType(i) = 1 Then
                    dgv.Columns(i).DefaultCellStyle.Format = WhichDecimalPointFormat
                    dgv.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ElseIf ColumnDataType(i) = 3 Then
                    dgv.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End If
            Next


            If income = 3 Then
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
            ' The default query returns exactly seven columns. A query returning fewer would throw
            ' on these lines and be reported by the Catch.
            dgv.Columns(0).Width = 100
            dgv.Columns(1).Width = 180
            dgv.Columns(2).Width = 100
            dgv.Columns(3).Width = 100
            dgv.Columns(4).Width = 100
            dgv.Columns(5).Width = 100
            dgv.Columns(6).Width = 100


            ' An empty grid during a session ends the session: the user is told, the session flag
            ' is cleared and stored with writeToRpos, and the form closes. clssdontExitEmpty lets
            ' a filtered view come back empty without closing.
            If dgv.RowCount = 0 And pubSessionInProgress = 50 And clssdontExitEmpty = 0 Then
                mySQL = "SELECT * FROM Stock WHERE StockPerBooks = StockPerInventory"
                If clssDeptNumber = 200 Then
                    MessageBox.Show("Location Search is empty for '" & pubSessionDeptName & "'.  Click OK to Exit.", "Empty Table", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    MessageBox.Show("Department:  " & clssDeptNumber & "  is empty.  Click OK to Exit.", "Empty Table", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                pubSessionInProgress = 0
                writeToRpos()

                Me.Close()

            End If


            ' InvMinusBooks is computed by position as column 3 minus column 2. In the default
            ' query that is StockPerInventory minus StockPerBooks, so 7 counted against 10 on the
            ' books gives -3.
            For Each drItem As DataGridViewRow In dgv.Rows
                drItem.Cells("InvMinusBooks").Value = drItem.Cells(3).Value - drItem.Cells(2).Value
            Next

            clssdontExitEmpty = 0


        Catch ex As Exception

            MsgBox(ex.ToString)

        Finally

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        End Try


    End Sub
    '-------------------------------------------------end get SQL stock------------

    Private Sub EndSessionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndSessionToolStripMenuItem.Click


        ' Two confirmations, each defaulting to Cancel, guard the delete. On the second OK every
        ' Stock row is deleted, the session is ended and stored, and the form closes.
        ' SQLStockTable reports its own errors and returns, so the session ends even when the
        ' delete fails.
        Dim mymessage As String = "This will end your session and delete the session's database table." & vbCr & vbCr & "ARE YOU SURE?"

        If MessageBox.Show(mymessage, "ARE YOU SURE?", MessageBoxButtons.OKCancel, MessageBoxIcon.Error, MessageBoxDefaultButton.Button2) = DialogResult.OK Then
            Beep()

            mymessage = "LAST CHANCE!   You are deleting this session and this session's Database Table!"
            If MessageBox.Show(mymessage, "LAST CHANCE!", MessageBoxButtons.OKCancel, MessageBoxIcon.Error, MessageBoxDefaultButton.Button2) = DialogResult.OK Then

                SQLStockTable("DELETE FROM STOCK")

                pubSessionInProgress = 0
                writeToRpos()

                Me.Close()
            Else
                Exit Sub
            End If

        Else
            Exit Sub

        End If


    End Sub

    Public Sub SQLStockTable(ByVal Insql As String)


        ' Runs one non-query statement on its own connection. Open comes before the Try, so a
        ' failure to open reaches the caller. A failure while executing is shown and not rethrown,
        ' and the command and connection are released either way.
        Dim connectionString As String = "" & pubConnection & "Inventory.db3"
        Dim conn = New SQLiteConnection(connectionString)
        Dim sql As String = Insql
        conn.Open()
        Dim cmWhich As SQLiteCommand = New SQLiteCommand(sql, conn)

        Try
            cmWhich.ExecuteNonQuery()
        Catch ex As Exception

            MessageBox.Show(ex.Message.ToString, "Error")

        Finally
            cmWhich.Dispose()
            conn.Close()

        End Try

    End Sub

    Private Sub ReportsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportsToolStripMenuItem.Click

        ' Yes keeps the unsaved edits by leaving. No goes on, and the reload below discards them.
        If clssChangeWasMade = 1 Then
            If MessageBox.Show("You must save changes before changing VIEWs.  Do you want to cancel and Save your changes?", "Changes Have Not Been Saved", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Exit Sub
            End If
        End If


        Dim mySQL As String = ""
        ' DBChoice returns its pick in PassBackFromFormByte. Choice 1 reloads the default view, 2
        ' to 10 pick a comparison filter on StockPerBooks and StockPerInventory, and any other
        ' value leaves the grid as it is.
        DBChoice.ShowDialog()


        mySQL = ""

        If PassBackFromFormByte = 1 Then
            ' Choice 1 goes through the normal load, so an empty Stock table closes the form, and
            ' topOff is not called to rebuild the title.
            ds.Reset()
            dgv.DataSource = Nothing

            GetUpdate3(0, mySQL)

            MakeRed()
            RowCount()
            Exit Sub

        ElseIf PassBackFromFormByte = 2 Then  '>0
            mySQL = "SELECT * FROM Stock WHERE StockPerBooks > 0"

        ElseIf PassBackFromFormByte = 3 Then   '<=0
            mySQL = "SELECT * FROM Stock WHERE StockPerBooks <= 0"

        ElseIf PassBackFromFormByte = 4 Then  '=0
            mySQL = "SELECT * FROM Stock WHERE StockPerBooks = 0"

        ElseIf PassBackFromFormByte = 5 Then  '<0
            mySQL = "SELECT * FROM Stock WHERE StockPerBooks < 0"

        ElseIf PassBackFromFormByte = 6 Then
            mySQL = "SELECT * FROM Stock WHERE StockPerBooks <> StockPerInventory"

        ElseIf PassBackFromFormByte = 7 Then
            mySQL = "SELECT * FROM Stock WHERE StockPerBooks > StockPerInventory"

        ElseIf PassBackFromFormByte = 8 Then
            mySQL = "SELECT * FROM Stock WHERE StockPerBooks < StockPerInventory"

        ElseIf PassBackFromFormByte = 9 Then

            mySQL = "SELECT * FROM Stock WHERE StockPerBooks = StockPerInventory"
        ElseIf PassBackFromFormByte = 10 Then

            mySQL = "SELECT * FROM Stock WHERE StockPerBooks = StockPerInventory AND StockPerBooks<>0"

        Else


            Exit Sub
        End If


        ' Filtered views use SELECT *, so the column set and order come from the Stock table
        ' itself. Setting clssdontExitEmpty to 1 keeps the form open on an empty result. The
        ' reload replaces the adapter, so a later Save writes through this filter's query.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ds.Reset()
        dgv.DataSource = Nothing
        clssdontExitEmpty = 1

        GetUpdate3(1, mySQL)

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        MakeRed()
        topOff()
        RowCount()

    End Sub

    Private Sub RowCount()

        ' Rows.Count includes the grid's new-row placeholder whenever adding rows is allowed.
        MessageBox.Show("Row Count: " & dgv.Rows.Count, "Row Count", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ' An empty pubReportPrinter means no report printer was chosen. Otherwise the system
        ' default printer is switched for the print and then set back to pubReceiptPrinter when
        ' one is set. With no receipt printer, the report printer stays the default.
        If pubReportPrinter = "" Then
            MessageBox.Show("Please select a 'Report Printer'in Ralvatra Express at FILE, SELECT REPORT PRINTER", "Report Printer Not Selected", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button2)
        Else
            SetDefaultSystemPrinter(pubReportPrinter)


            zPrintDGV.Print_DataGridView(dgv)

            If pubReceiptPrinter <> "" Then
                SetDefaultSystemPrinter(pubReceiptPrinter)
            End If


        End If
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click

        If clssChangeWasMade = 1 Then
            If MessageBox.Show("You must save changes you have made prior to adding new items or they will be lost. Do you want to cancel and Save your changes?", "Changes Have Not Been Saved", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Exit Sub
            End If
        End If


        ' The string is cleared first so that text left by an earlier dialog is not shown;
        ' zInventorySync leaves its result message here. The grid is reloaded afterwards whether
        ' or not anything changed.
        PassBackFromFormString = ""
        zInventorySync.ShowDialog()
        zInventorySync.Dispose()
        Reset()
        If PassBackFromFormString <> "" Then
            MessageBox.Show(PassBackFromFormString, "Updated Complete", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub Reset()
        ' Reloads the default view from scratch, reapplies the red highlighting, clears
        ' pubShowView and rebuilds the title. topOff uses the department-style title whatever
        ' pubSessionDeptNum holds. The change flag is left as it was.
        ds.Reset()
        dgv.DataSource = Nothing
        GetUpdate3(0, "")
        MakeRed()
        pubShowView = ""
        topOff()
    End Sub


    Private Sub FindToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindToolStripMenuItem1.Click


        Dim blnFirstTime As Byte
        Dim mySearch As String
        Dim SearchFor As String = ""

        ' The leading line feeds push the prompt down inside the InputBox. Cancel or an empty
        ' answer returns an empty string and ends the search.
        mySearch = InputBox(vbLf & vbLf & vbLf & vbLf & "Enter Characters to Find: ", "Search for Match")

        If mySearch = "" Then
            Exit Sub
        End If

        ' The search text and each cell are both upper-cased, so matching is a case-insensitive
        ' substring test. Searching "ab" finds "Cable" because InStr("CABLE", "AB") is 2, and any
        ' nonzero position counts as a match.
        SearchFor = UCase(mySearch)
        blnFirstTime = 0

        Dim MyRow As Integer
        Dim MyColumn As Integer
        Dim MyCell As DataGridViewCell

        ' Rows are scanned top to bottom and cells left to right. Null cells are skipped, and
        ' numeric cells are matched on their text form.
        For MyRow = 0 To dgv.Rows.Count - 1
            For MyColumn = 0 To dgv.Rows(MyRow).Cells.Count - 1
                MyCell = dgv.Rows(MyRow).Cells(MyColumn)
                If MyCell.Value IsNot DBNull.Value Or False Then
                    If InStr(UCase(MyCell.Value), SearchFor) Then


                        dgv.CurrentCell = dgv.Rows(MyRow).Cells(MyColumn)

                        If MessageBox.Show("Find Next Occurrence?", "Found:  " & mySearch, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                            ' Answering No stops the scan by pushing both loop counters past their
                            ' last values and suppresses the completion message. Answering Yes at
                            ' every hit runs to the end and shows it.
                            blnFirstTime = 1
                            MyRow = dgv.Rows.Count - 1
                            MyColumn = dgv.Rows(MyRow).Cells.Count

                        End If


                    End If
                End If
            Next
        Next


        If blnFirstTime = 0 Then
            MessageBox.Show("Search complete!", mySearch)
        End If
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        ' Cut and Copy act only when the form's active control is a text box with a selection, and
        ' Paste only needs the text box. The toolbar buttons below repeat the same checks.
        If TypeOf ActiveControl Is TextBoxBase AndAlso CType(ActiveControl, TextBoxBase).SelectionLength > 0 Then CType(ActiveControl, TextBoxBase).Cut()
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        If TypeOf ActiveControl Is TextBoxBase AndAlso CType(ActiveControl, TextBoxBase).SelectionLength > 0 Then CType(ActiveControl, TextBoxBase).Copy()
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        If TypeOf ActiveControl Is TextBoxBase Then CType(ActiveControl, TextBoxBase).Paste()
    End Sub

    Private Sub DeleteSelectedRowsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteSelectedRowsToolStripMenuItem.Click


        Dim ARow As DataGridViewRow
        ' SelectedRows is built as a new collection on each call, so removing rows does not
        ' disturb the loop. Removed rows become deletes that only reach the Stock table on the
        ' next save. The bound row is deleted from the table (Mono's Rows.Remove leaves it there).
        For Each row As DataGridViewRow In dgv.SelectedRows()
            ARow = CType(row, DataGridViewRow)
            CType(ARow.DataBoundItem, DataRowView).Delete()

        Next
        ' Deleted rows mark the session as changed, so exit and reset warn before discarding them.
        clssChangeWasMade = 1

    End Sub

    Private Sub ResetRestoreDBTableToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetRestoreDBTableToolStripMenuItem.Click

        If clssChangeWasMade <> 0 Then
            ' Cancel, the default button, keeps the edits. OK reloads the grid and loses them.
            If MessageBox.Show("Changes will be lost.  To save select CANCEL, the File, Save.", "Resetting", MessageBoxButtons.OKCancel, MessageBoxIcon.Error, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
        End If
        Reset()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' With fewer than two rows there is nowhere to jump. Otherwise the grid scrolls to the
        ' first row and selects its first cell.
        If dgv.RowCount < 2 Then
            Exit Sub
        End If
        dgv.FirstDisplayedScrollingRowIndex = 0
        dgv.CurrentCell = dgv.Rows(0).Cells(0)
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If dgv.RowCount < 2 Then
            Exit Sub
        End If
        ' Same as the jump to the top, but for the last row, index RowCount minus 1.
        dgv.FirstDisplayedScrollingRowIndex = dgv.RowCount - 1
        dgv.CurrentCell = dgv.Rows(dgv.RowCount - 1).Cells(0)
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        MessageBox.Show("To sort the DB Table, click the title (located at the top of the column) for the column you want to sort the table by.  To sort descending, click twice.", "Sort Column", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ToolStripMenuItem2_Click(sender, e)
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ResetRestoreDBTableToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        PrintToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub CutToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripButton.Click
        If TypeOf ActiveControl Is TextBoxBase AndAlso CType(ActiveControl, TextBoxBase).SelectionLength > 0 Then CType(ActiveControl, TextBoxBase).Cut()
    End Sub

    Private Sub CopyToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripButton.Click
        If TypeOf ActiveControl Is TextBoxBase AndAlso CType(ActiveControl, TextBoxBase).SelectionLength > 0 Then CType(ActiveControl, TextBoxBase).Copy()
    End Sub

    Private Sub PasteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripButton.Click
        If TypeOf ActiveControl Is TextBoxBase Then CType(ActiveControl, TextBoxBase).Paste()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        FindToolStripMenuItem1_Click(sender, e)
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        SaveToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click

        Dim mymessage As String = ""

        ' Nothing is saved from an empty grid, including one emptied by deleting every row.
        If dgv.RowCount = 0 Then
            MessageBox.Show("Data Set Empty", "Empty", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' LookForNulls first moves the current cell, which commits any pending edit, and then
        ' fills null cells, so the rows sent to the database carry no nulls.
        LookForNulls()
        Try

            ' The builder attaches to the adapter from the last GetUpdate3 and generates INSERT,
            ' UPDATE and DELETE from its SELECT. OverwriteChanges makes UPDATE and DELETE match
            ' rows by primary key only, so that SELECT must include the key column.
            cmdBuilder = New SQLiteCommandBuilder(adapter)
            cmdBuilder.ConflictOption = ConflictOption.OverwriteChanges

            ' GetChanges returns Nothing when nothing changed. Otherwise only added, modified and
            ' deleted rows are sent, and AcceptChanges then marks them unchanged so the next save
            ' does not resend them.
            changes = ds.GetChanges()
            If Not changes Is Nothing Then
                adapter.Update(changes)
                ds.AcceptChanges()
                changes = Nothing

            End If


            ' Save And Exit sets 12 to skip this confirmation before the form closes.
            If PassBackFromFormByte <> 12 Then
                MessageBox.Show("Saved", "Saved", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If


        Catch ex As SQLiteException
            ' A constraint failure, such as a duplicate key, gets an explanation before the full
            ' exception. The DataSet keeps its pending changes because AcceptChanges was not
            ' reached.
            If ex.ResultCode = SQLiteErrorCode.Constraint Then
                mymessage = "POSSIBLE CAUSES:" & vbCr & vbCr & "1. Data Exceeding Field Length." & vbCr & "2. Duplicate Primary Key (example: duplicate product or customer code)."
                mymessage = mymessage & vbCr & vbCr & "Changes will not be saved--Details to Follow."
                MessageBox.Show(mymessage, "Data Constraint Violation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                MessageBox.Show(ex.ToString)
            Else
                MessageBox.Show(ex.ToString)
            End If
        Finally
            ' The flag is cleared even when the save failed, so exiting afterwards does not warn.
            clssChangeWasMade = 0
        End Try

    End Sub

    Private Sub LookForNulls()

        ' Commits the grid's pending edit by moving the current cell, then writes "" into null
        ' text cells and "0" into null numeric cells, choosing by ColumnDataType at the same
        ' column index. Any exception, including a grid with no current cell, ends the work
        ' silently. Finally still sends DOWN when a cell was filled.
        Dim DoSendKey As Byte = 0

        Try

            ' On row 0 there is no row above for the UP key to reach. The current cell therefore
            ' goes to the last row and back, which leaves row 0 and commits its edit.
            If dgv.CurrentCell.RowIndex = 0 And dgv.Rows.Count > 1 Then
                dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0)
                Application.DoEvents()
                dgv.CurrentCell = dgv.Rows(0).Cells(0)
            End If


            ' UP moves one row up and commits the edit, and DoEvents lets the queued keystroke be
            ' processed before the position is read. Moving to another column in that row commits
            ' again.
            SendKeys.Send("{UP}")
            Application.DoEvents()
            If dgv.CurrentCellAddress.X <> 0 Then
                dgv.CurrentCell = dgv.Rows(dgv.CurrentCellAddress.Y).Cells(0)
            Else
                dgv.CurrentCell = dgv.Rows(dgv.CurrentCellAddress.Y).Cells(1)
            End If


            For myRow As Integer = 0 To dgv.Rows.Count - 1
                For myCol As Integer = 0 To dgv.Rows(myRow).Cells.Count - 1
                    Dim MyCell As DataGridViewCell = dgv.Rows(myRow).Cells(myCol)

                    If MyCell.Value Is DBNull.Value Or False Then

                        If ColumnDataType(myCol) = 0 Then
                            ' String 
                            dgv.Rows(myRow).Cells(myCol).Value = ""
                            DoSendKey = 1
                        Else
                            ' Numeric
                            dgv.Rows(myRow).Cells(myCol).Value = "0"
                            DoSendKey = 1

                        End If
                    End If

                Next myCol
            Next myRow
        Catch

        Finally
            If DoSendKey = 1 Then
                SendKeys.Send("{DOWN}")
                Application.DoEvents()
            End If

        End Try
    End Sub

    Public Sub JiggleHandleOnGrid(ByRef dgv1 As System.Windows.Forms.DataGridView)
        ' Commits the current row's edit by moving the current cell to the new-row placeholder and
        ' back. Adding rows is enabled only for the move and then restored. A grid with no current
        ' row throws on the line above.
        Dim origAllowToAdd As Boolean = dgv1.AllowUserToAddRows
        Dim currentRowIndex As Integer = dgv1.CurrentRow.Index
        dgv1.AllowUserToAddRows = True
        dgv1.SuspendLayout()
        dgv1.CurrentCell = dgv1.Rows(dgv1.NewRowIndex).Cells(0) ' Dummy Row
        dgv1.CurrentCell = dgv1.Rows(currentRowIndex).Cells(0) ' Row of interest
        dgv1.AllowUserToAddRows = origAllowToAdd
        dgv1.ResumeLayout()
    End Sub

    Private Sub SaveAndExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAndExitToolStripMenuItem.Click
        ' The form closes even if the save reported an error. The byte is set back to 0 so later
        ' saves show their confirmation.
        PassBackFromFormByte = 12
        SaveToolStripMenuItem_Click(sender, e)
        PassBackFromFormByte = 0
        Me.Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        About.ShowDialog()
        About.Dispose()
    End Sub

    Private Sub DBMain_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

    End Sub

    Private Sub PDFManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDFManualToolStripMenuItem.Click
        helpMe()
    End Sub

    Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    Private Sub dgv_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellEndEdit
        ' Runs after the edit is committed. Error text from validation is cleared, and a column
        ' with a nonzero type code left holding a non-number, such as "12a", becomes 0.
        dgv.Rows(e.RowIndex).ErrorText = String.Empty

        If ColumnDataType(e.ColumnIndex) <> 0 And Not IsNumeric(dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
            ' Numeric
            dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "0"
        End If
    End Sub

    Private Sub dgv_CellValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgv.CellValidating
        Dim newRow As Integer
        newRow = dgv.CurrentRow.Index


        ' An empty entry becomes "" in text columns and "0" in numeric ones, and is accepted.
        If String.IsNullOrEmpty(e.FormattedValue.ToString()) Then
            If ColumnDataType(e.ColumnIndex) = 0 Then
                dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
            Else

                dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "0"
            End If
        ElseIf Not IsNumeric(e.FormattedValue.ToString()) Then

            ' A non-number in a numeric column is reset to 0, flagged and reported. Esc then
            ' cancels the edit, and e.Cancel keeps the cell current. Text columns accept anything.
            If ColumnDataType(e.ColumnIndex) <> 0 Then


                dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "0"
                dgv.Rows(e.RowIndex).ErrorText = "Must be a numeric data type."

                MessageBox.Show("Please Enter a numeric value.", "Not a Number", MessageBoxButtons.OK, MessageBoxIcon.Error)

                SendKeys.Send("{Esc}")
                e.Cancel = True


            Else

            End If
        Else

        End If


    End Sub

    Private Sub dgv_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellValueChanged
        ' Any value change sets the flag, including the InvMinusBooks writes made while loading.
        clssChangeWasMade = 1
        Dim myColumn As Integer
        Dim myRow As Integer

        Try
            myColumn = e.ColumnIndex
            ' Changes to InvMinusBooks itself are skipped, so writing it here does not recurse. A
            ' change in any other column refreshes the row's difference, column 3 minus column 2:
            ' 9 against 12 gives -3, which turns red when ToolStripMenuItem5 is checked.
            If dgv.Columns(myColumn).Name <> "InvMinusBooks" Then

                myRow = e.RowIndex
                dgv("InvMinusBooks", myRow).Value = dgv(3, myRow).Value - dgv(2, myRow).Value


                If dgv("InvMinusBooks", myRow).Value < 0 And ToolStripMenuItem5.Checked = True Then
                    dgv.Rows(myRow).DefaultCellStyle.ForeColor = Color.Red
                Else
                    dgv.Rows(myRow).DefaultCellStyle.ForeColor = Color.Black
                End If


            End If

        Catch
        End Try

    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ' Sets every negative column-2 value to 0. Each write raises CellValueChanged, which
        ' refreshes InvMinusBooks, so -4 with a count of 5 gives a difference of 5. Values at or
        ' above 0 are left alone.
        For Each drItem As DataGridViewRow In dgv.Rows

            If drItem.Cells(2).Value < 0 Then
                drItem.Cells(2).Value = 0
            End If
        Next
        clssChangeWasMade = 1
    End Sub

    Private Sub MakeRed()

        Dim myRow As Integer

        ' When checked, rows whose column 4 is below 0 turn red, and other rows keep their current
        ' colour. When unchecked, every row turns black. Column 4 is InvMinusBooks in the default
        ' query.
        If ToolStripMenuItem5.Checked Then

            For myRow = 0 To dgv.Rows.Count - 1
                If dgv.Rows(myRow).Cells(4).Value < 0 Then
                    dgv.Rows(myRow).DefaultCellStyle.ForeColor = Color.Red
                End If

            Next
        Else
            For myRow = 0 To dgv.Rows.Count - 1
                dgv.Rows(myRow).DefaultCellStyle.ForeColor = Color.Black
            Next
        End If

    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        MakeRed()

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' OK discards unsaved edits; Cancel is the default and returns to the grid.
        If clssChangeWasMade <> 0 Then
            If MessageBox.Show("Changes will be lost.  To save select CANCEL, then File, Save And Exit.", "Exiting", MessageBoxButtons.OKCancel, MessageBoxIcon.Error, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
        End If
        Me.Close()
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click


        Dim i As Integer

        ' Quantities are read from the reloaded database view, so unsaved edits must be saved
        ' first. Reset then loads the default query, making columns 0, 2 and 3 ProductCode,
        ' StockPerBooks and StockPerInventory.
        If clssChangeWasMade <> 0 Then
            MessageBox.Show("Save Changes Prior to Updating Inventory Quantities.", "Save Changes", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Reset()

        'Choose add, only update, add or update

        PassBackFromFormByte = 0
        ' UpdateChoice returns 0 to cancel, 1 to replace every differing quantity, and 2 to
        ' replace only where the count is above 0.
        UpdateChoice.ShowDialog()
        UpdateChoice.Dispose()

        If PassBackFromFormByte = 0 Then  'Cancel
            Exit Sub
        ElseIf PassBackFromFormByte = 1 Then 'update
        ElseIf PassBackFromFormByte = 2 Then 'add or update
        End If

        i = 0
        Cursor.Current = Cursors.WaitCursor

        ' Example: books 10 with a count of 7 updates the product to 7 under both choices. Books 5
        ' with a count of 0 updates to 0 under choice 1 but is skipped under choice 2. Rows with
        ' equal values are never sent.
        For Each drItem As DataGridViewRow In dgv.Rows
            If PassBackFromFormByte = 1 Then  'Update Only
                If drItem.Cells(2).Value <> drItem.Cells(3).Value Then
                    'Send value To UpdateInv()
                    clssReceived = drItem.Cells(3).Value
                    clssProductCode = drItem.Cells(0).Value
                    UpdateInv()
                    i = i + 1
                End If

            ElseIf PassBackFromFormByte = 2 Then  'add or update
                If drItem.Cells(3).Value > 0 And drItem.Cells(2).Value <> drItem.Cells(3).Value Then
                    'add/update  'Send value To UpdateInv()
                    clssReceived = drItem.Cells(3).Value
                    clssProductCode = drItem.Cells(0).Value
                    UpdateInv()
                    i = i + 1
                End If
            End If
        Next

        Cursor.Current = Cursors.Default

        ' i counts the UPDATE statements sent. A product code with no row in Products changes
        ' nothing but is still counted.
        MessageBox.Show("Inventory Quantities Replaced/Updated:  " & i, "Update Count", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Reset()
    End Sub

    Private Sub UpdateInv()
        ' Writes clssReceived into Products.InventoryQuantity for clssProductCode; the caller sets
        ' both just before the call. It uses one connection per call, no transaction and no Try,
        ' so a failure ends the caller's loop with earlier products already updated.
        Dim mSQL As String = "UPDATE Products SET InventoryQuantity = @InventoryQuantity WHERE ProductCode = @ProductCode"
        Dim connectionString As String = "" & pubConnection & "Inventory.db3"
        Dim conn = New SQLiteConnection(connectionString)
        conn.Open()
        Dim cmd As SQLiteCommand = New SQLiteCommand(mSQL, conn)
        cmd.Parameters.AddWithValue("@InventoryQuantity", clssReceived)
        cmd.Parameters.AddWithValue("@ProductCode", clssProductCode)

        cmd.ExecuteNonQuery()

        cmd.Dispose()
        conn.Close()

    End Sub  'Update Products.InventoryQuantity

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click


        ' A return value of 1 from getExpirationDate blocks the export.
        If getExpirationDate() = 1 Then
            MessageBox.Show("Requires Ralvatra Express Plus Version", "Expired", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        ' ExportFields leaves its SELECT in pubpassXportSQL, and an empty string means nothing was
        ' chosen. The query loads with income 3, which skips the widths, the empty-table close and
        ' the InvMinusBooks recompute.
        ExportFields.ShowDialog()
        ExportFields.Dispose()

        If pubpassXportSQL = "" Then
            Exit Sub
        End If

        ds.Reset()
        dgv.DataSource = Nothing
        pubOrderorReceive = 2
        GetUpdate3(3, pubpassXportSQL)


        ' Only OK exports. After Cancel the export query stays in the grid and pubOrderorReceive
        ' stays 2, since only SaveDataGridViewToCSV resets both.
        Dim result As Integer = SaveFileDialog1.ShowDialog()

        If result = DialogResult.OK Then

            SaveDataGridViewToCSV(SaveFileDialog1.FileName, 0)

        End If

    End Sub

    Private Sub FileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileToolStripMenuItem.Click

    End Sub


    Private Sub SaveDataGridViewToCSV(ByVal filename As String, ByVal AllorHighOnly As Byte)

        ' save datagridview content into csv file.        
        Dim Restorer As IDataObject = Clipboard.GetDataObject()


        ' Writes the selected grid cells, or all of them when AllorHighOnly is 0, to filename as
        ' CSV text taken from the clipboard. When sys(90) is 0 a header row is added; any other
        ' value writes data only and leaves row headers as they are. Row headers are shown again
        ' and the default view is reloaded whether the export succeeds or fails.
        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            If sys(90) = 0 Then
                dgv.RowHeadersVisible = False
                dgv.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText

            Else
                dgv.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
            End If


            If AllorHighOnly = 0 Then
                'export all
                dgv.SelectAll()
            End If


            ' The CSV comes from the grid's clipboard text, so the caller's clipboard is saved
            ' above and restored in Finally. Hiding row headers keeps them out of the header-text
            ' export.
            ' Mono also copies the selected cells of hidden columns, and the hidden row headers as an empty first field.
            For Each cell As DataGridViewCell In dgv.SelectedCells.Cast(Of DataGridViewCell)().Where(Function(c) Not c.Visible).ToList() : cell.Selected = False : Next
            Clipboard.SetDataObject(dgv.GetClipboardContent())
            Dim csv As String = Clipboard.GetText(TextDataFormat.CommaSeparatedValue)
            ' With row headers hidden, a comma left at the start of a line is removed, so
            ' ",ABC,Widget" becomes "ABC,Widget". The (?m) flag makes ^ match at every line start.
            If Not dgv.RowHeadersVisible AndAlso csv.StartsWith(",") Then csv = System.Text.RegularExpressions.Regex.Replace(csv, "(?m)^,", "")
            File.WriteAllText(filename, csv)
            dgv.ClearSelection()
            dgv.RowHeadersVisible = True

            MessageBox.Show("Exported data saved to:  " & filename, "Export Completed", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception

            dgv.ClearSelection()
            MessageBox.Show(ex.Message, "Error")
        Finally

            If dgv.RowHeadersVisible = False Then
                dgv.RowHeadersVisible = True
            End If
            ' Replace the original content in the clipboard.
            If Not (Restorer Is Nothing) Then
                Clipboard.SetDataObject(Restorer)
                ' The cursor is reset only when there was clipboard content to restore.
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            End If

        End Try
        pubOrderorReceive = 0
        Reset()
    End Sub


    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        RowCount()


    End Sub


    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgv.DataError
        ' Mono parses the edited text before CellValidating runs, so a non-number typed in a numeric
        ' column comes here instead: it gets CellValidating's numeric check (an emptied cell becomes 0 silently).
        If ColumnDataType(e.ColumnIndex) <> 0 AndAlso Not IsNumeric(dgv(e.ColumnIndex, e.RowIndex).EditedFormattedValue) Then
            If CStr(dgv(e.ColumnIndex, e.RowIndex).EditedFormattedValue) = "" Then dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "0" : dgv.CancelEdit() : Exit Sub
            dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "0"
            dgv.Rows(e.RowIndex).ErrorText = "Must be a numeric data type."
            MessageBox.Show("Please Enter a numeric value.", "Not a Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
            dgv.CancelEdit()
            Exit Sub
        End If

        ' Errors other than a bad number are reported by their context. A ConstraintException,
        ' such as a duplicate key typed into a key column, marks the row and cell with error text
        ' and is not rethrown.
        MessageBox.Show("Error happened " & e.Context.ToString(), "Data Type Entry Error")


        If (e.Context = DataGridViewDataErrorContexts.Commit) Then
            MessageBox.Show("Commit error")
        End If
        If (e.Context = DataGridViewDataErrorContexts.CurrentCellChange) Then
            MessageBox.Show("Cell change")
        End If
        If (e.Context = DataGridViewDataErrorContexts.Parsing) Then
            MessageBox.Show("parsing error")
        End If
        If (e.Context = DataGridViewDataErrorContexts.LeaveControl) Then
            MessageBox.Show("leave control error")
        End If

        If (TypeOf (e.Exception) Is ConstraintException) Then
            Dim view As DataGridView = CType(sender, DataGridView)
            view.Rows(e.RowIndex).ErrorText = "an error"
            view.Rows(e.RowIndex).Cells(e.ColumnIndex).ErrorText = "an error"

            e.ThrowException = False
        End If
    End Sub


    Private Sub dgv_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgv.MouseWheel
        ' Commits any cell being edited before the grid scrolls.
        dgv.EndEdit()

    End Sub

    Private Sub dgv_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.Sorted
        ' Colours are reapplied after the user sorts by a column header.
        MakeRed()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        helpMe()
    End Sub


    Public Sub topOff()
        ' pubShowView is appended to the title; Reset clears it before calling here.
        Me.Text = "Department: #" & pubSessionDeptNum.ToString & "  " & pubSessionDeptName & " Session  " & pubShowView

    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' The font grows in steps of 2 up to 24: at 22 a click gives 24, and the next click beeps.
        ' Rows are also switched to auto-size on the displayed cells.
        If pubGridFont >= 24 Then
            Beep()
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        dgv.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells
        pubGridFont = pubGridFont + 2
        dgv.Font = New System.Drawing.Font("Arial", pubGridFont, System.Drawing.FontStyle.Regular)
        dgv.DefaultCellStyle.Font = dgv.Font
        dgv.RowTemplate.Height = dgv.Font.Height + 9 : For Each row As DataGridViewRow In dgv.Rows : row.Height = dgv.RowTemplate.Height : Next ' Mono sizes rows short of the font and then draws no text
        dgv.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The font shrinks in steps of 2 down to 6, and at 6 or below a click beeps. The row
        ' auto-size mode set by the enlarge button stays as it was.
        If pubGridFont <= 6 Then
            Beep()
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        pubGridFont = pubGridFont - 2
        dgv.Font = New System.Drawing.Font("Arial", pubGridFont, System.Drawing.FontStyle.Regular)
        dgv.DefaultCellStyle.Font = dgv.Font
        dgv.RowTemplate.Height = dgv.Font.Height + 9 : For Each row As DataGridViewRow In dgv.Rows : row.Height = dgv.RowTemplate.Height : Next ' Mono sizes rows short of the font and then draws no text
        dgv.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        ' Sizes rows and columns to the cells on screen; DoEvents lets the grid repaint before the
        ' cursor is restored.
        Cursor.Current = Cursors.WaitCursor
        dgv.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells
        dgv.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
        Application.DoEvents()
        Cursor.Current = Cursors.Default
    End Sub

End Class
