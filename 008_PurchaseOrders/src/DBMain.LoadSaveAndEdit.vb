' Shows one purchase order's line items from the PO.db3 SQLite file in a grid and lets the user
' edit them, add to them, search them, total columns in them and export them. The shared
' pubOrderorReceive picks one of three modes: 0 edits the order, 1 receives it with extra quantity
' and status columns, and 2 runs the export query held in pubpassXportSQL. The Load handler lays
' out the form and hides menu entries by mode, then calls GetUpdate3, which fills the shared ds
' through the shared adapter and records each column's kind in ColumnDataType. Saving relies on
' that same adapter and on ColumnDataType: LookForNulls fills empty cells by column kind, then a
' command builder on the adapter writes the changes in ds back. The flags clssChangeWasMade and
' PassBackFromFormByte carry state between these handlers and the helper routines they call.
Imports System.Data.SQLite
Imports System.IO
Partial Public Class DBMain
    Inherits System.Windows.Forms.Form

    Private Sub DBMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dgv.Width = Me.Width - 40
        dgv.Left = Me.Left + 20
        ToolStrip1.Top = MenuStrip1.Bottom
        dgv.Top = ToolStrip1.Bottom
        dgv.Height = My.Computer.Screen.WorkingArea.Height
        ' Overrides the height set on the line before: the working-area height minus the tool
        ' strip, the menu strip and a 25-pixel margin. For example, 1040 - (25 + 24 + 25) gives
        ' 966.
        dgv.Height = My.Computer.Screen.WorkingArea.Height - (ToolStrip1.Height + MenuStrip1.Height + 25)
        Me.Text = "Purchase Order:  " & pubPONumber

        ' In mode 0 only the Receive entry is hidden. Modes 1 and 2 both take the else branch,
        ' which hides the separators and item entries used for editing the order.
        If pubOrderorReceive = 0 Then
            ReceiveToolStripMenuItem.Visible = False
            Me.Text = "Editing Purchase Order:  " & pubPONumber
        Else
            Me.Text = "Receiving Purchase Order:  " & pubPONumber
            ToolStripSeparator3.Visible = False
            ToolStripSeparator7.Visible = False
            ToolStripSeparator6.Visible = False
            ToolStripSeparator12.Visible = False
            ToolStripMenuItem13.Visible = False
            ToolStripMenuItem14.Visible = False
            ToolStripMenuItem17.Visible = False
            ToolStripMenuItem16.Visible = False
            ToolStripMenuItem18.Visible = False
            ToolStripMenuItem21.Visible = False
            ToolStripMenuItem22.Visible = False
            ToolStripMenuItem12.Visible = False
            ToolStripMenuItem23.Visible = False
            ToolStripMenuItem24.Visible = False
            ToolStripMenuItem25.Visible = False
            ' Entries 14 and 17 lead to the two add-item handlers below. They are disabled as well
            ' as hidden, so they cannot start an add while the form is receiving or exporting.
            ToolStripMenuItem14.Enabled = False
            ToolStripMenuItem17.Enabled = False
            ToolStripMenuItem24.Enabled = False
        End If

        ' The grid font size comes from the shared pubGridFont, and the cell style copies the same
        ' font so edited and displayed text match.
        dgv.Font = New System.Drawing.Font("Arial", pubGridFont, FontStyle.Regular)
        dgv.DefaultCellStyle.Font = dgv.Font
        dgv.RowTemplate.Height = dgv.Font.Height + 9 : For Each row As DataGridViewRow In dgv.Rows : row.Height = dgv.RowTemplate.Height : Next ' Mono sizes rows short of the font and then draws no text
        GetUpdate3()
        ' The load itself must not count as an edit, so the unsaved-change flag is cleared after
        ' the grid is filled.
        clssChangeWasMade = 0
    End Sub
    ''' <summary>
    ''' Loads the rows for the current mode into ds and binds ds.Tables(0) to the grid. It then
    ''' formats each column from its data type and hides the key column. It leaves the adapter
    ''' holding the SELECT that the save handler later builds its commands from.
    ''' </summary>
    Sub GetUpdate3()
        Dim RowCtr As Integer = 0
        Dim MySQL As String = ""
        Dim MyPrice As String
        Dim MyData As Object
        Dim MyColumn As DataColumn
        Dim MyStringData As String
        Dim myrow As DataGridViewRow
        Cursor.Current = Cursors.WaitCursor
        ' A setting of 3 in sys(140) shows prices with three decimals. For example, 12.5 displays
        ' as 12.500 instead of 12.50.
        If sys(140) = 3 Then
            MyPrice = "#0.000"
        Else
            MyPrice = "#0.00"
        End If

        ' The database file name is built by joining pubConnection, pubTrainMode and "PO.db3".
        connectionString = pubConnection & pubTrainMode & "PO.db3"

        con = New SQLiteConnection(connectionString)
        ' The column order of each query matters. Later code uses fixed indexes: in mode 0 RowID
        ' is column 8. In mode 1 the added QuantityReceived and UpdateStatus columns shift RowID
        ' to 10, and make 6 and 9 the received quantity and the status.
        If pubOrderorReceive = 0 Then
            MySQL = "Select ProductCode,Description,SalesUnit,SKU,CostPerItem,QuantityOrdered,PONumber,VendorCode,RowID FROM PO " & _
               "WHERE PONumber=@PONumber ORDER BY ProductCode"
        ElseIf pubOrderorReceive = 1 Then
            MySQL = "Select ProductCode,Description,SalesUnit,SKU,CostPerItem,QuantityOrdered,QuantityReceived,PONumber,VendorCode,UpdateStatus,RowID FROM PO " & _
           "WHERE PONumber=@PONumber ORDER BY ProductCode"
        ElseIf pubOrderorReceive = 2 Then
            ' In export mode the whole SQL comes from pubpassXportSQL, so the column layout is
            ' whatever that query returns.
            MySQL = pubpassXportSQL
        End If
        Try
            con.Open()
            adapter = New SQLiteDataAdapter(MySQL, con)
            If pubOrderorReceive <> 2 Then
                ' Only the two built-in queries contain @PONumber, so the export query gets no
                ' parameter.
                adapter.SelectCommand.Parameters.AddWithValue("@PONumber", pubPONumber)
            End If
            adapter.Fill(ds)

            RowCtr = 0
            ' ColumnNames is filled only on the first load of this form instance. Later loads keep
            ' the names from that first query even if the mode has changed.
            If clssFirstTimeOnly = 0 Then

                For Each myColumn In ds.Tables(0).Columns

                    ColumnNames(RowCtr) = myColumn.ColumnName
                    RowCtr += 1
                Next
                clssFirstTimeOnly = 1
            End If

            RowCtr = 0
            ' Each column gets a code. Decimal columns whose names contain "Quantity", "Qty" or
            ' "Update" get 2 (quantity format). Other Decimal columns get 1 (price format). Byte
            ' columns, and any type whose name starts with "System.Int", get 3. Everything else
            ' gets 0, which LookForNulls treats as text. For example, QuantityOrdered becomes 2,
            ' CostPerItem becomes 1 and ProductCode becomes 0.
            For Each myColumn In ds.Tables(0).Columns
                MyData = myColumn.DataType
                If MyData.ToString = "System.Decimal" Then
                    MyStringData = myColumn.ColumnName.ToString
                    If InStr(MyStringData, "Quantity") <> 0 Or InStr(MyStringData, "Qty") <> 0 Or InStr(MyStringData, "Update") <> 0 Then
                        ColumnDataType(RowCtr) = 2 'Qtty type not to be updated wuth negative number
                    Else
                        ColumnDataType(RowCtr) = 1 'Net Price
                    End If
                ElseIf MyData.ToString = "System.Byte" Then
                    ColumnDataType(RowCtr) = 3   'Ability to accept data from int
                ElseIf Microsoft.VisualBasic.Left(MyData.ToString, 10) = "System.Int" Then
                    ColumnDataType(RowCtr) = 3  ' Ability to accept data from int
                Else
                    ColumnDataType(RowCtr) = 0 'Strings only
                End If

                RowCtr += 1
            Next

            con.Close()
            ' Clearing the binding first makes the grid bind afresh to the table just filled.
            dgv.DataSource = Nothing
            dgv.DataSource = ds.Tables(0)

            For RowCtr = 0 To dgv.Columns.Count - 1
                If ColumnDataType(RowCtr) = 2 Then 'numeric no neg
                    dgv.Columns(RowCtr).DefaultCellStyle.Format = qFormat
                    dgv.Columns(RowCtr).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ElseIf ColumnDataType(RowCtr) = 1 Then
                    dgv.Columns(RowCtr).DefaultCellStyle.Format = MyPrice
                    dgv.Columns(RowCtr).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ElseIf ColumnDataType(RowCtr) = 3 Then
                    dgv.Columns(RowCtr).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End If
            Next


            ' Hides the RowID column for each mode. The export query names its own key column by
            ' index through pubXportRowid.
            If pubOrderorReceive = 0 Then
                dgv.Columns(8).Visible = False

            ElseIf pubOrderorReceive = 1 Then
                dgv.Columns(10).Visible = False
                ' When receiving, the received-quantity cell of a row turns green if its
                ' UpdateStatus is nonzero. For example, a row with UpdateStatus 1 shows a green
                ' QuantityReceived cell.
                For Each myrow In Me.dgv.Rows
                    If myrow.Cells(9).Value <> 0 Then
                        myrow.Cells(6).Style.BackColor = Color.Green
                    End If
                Next

            ElseIf pubOrderorReceive = 2 Then 'Export
                dgv.Columns(pubXportRowid).Visible = False

            End If


            ' In modes 0 and 1 these are Description and SalesUnit. In export mode they are
            ' whatever columns 1 and 2 of the export query hold.
            dgv.Columns(1).Width = 180
            dgv.Columns(2).Width = 60


        Catch ex As Exception

            ' Any failure in opening, filling or formatting shows the full exception and leaves
            ' the grid in whatever state it had reached.
            MsgBox(ex.ToString)

            Cursor.Current = Cursors.Default
            Exit Sub
        End Try
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Passes 0 so the whole grid is exported rather than just the current selection.
    ''' </summary>
    Private Sub ExportAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            SaveDataGridViewToCSV(SaveFileDialog1.FileName, 0)
        End If
    End Sub

    ''' <summary>
    ''' Passes 1 so only the cells the user has selected are exported.
    ''' </summary>
    Private Sub ExportSelectedOnlyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            SaveDataGridViewToCSV(SaveFileDialog1.FileName, 1)
        End If
    End Sub
    ''' <summary>
    ''' Builds the CSV by copying the grid to the clipboard and reading the clipboard back as
    ''' comma-separated text. Whatever the clipboard held beforehand is saved first and put back at
    ''' the end. AllorHighOnly 0 exports every cell and any other value exports the current
    ''' selection.
    ''' </summary>
    Private Sub SaveDataGridViewToCSV(ByVal filename As String, ByVal AllorHighOnly As Byte)
        Dim ClipBoardData As IDataObject = Clipboard.GetDataObject()
        Try
            Cursor.Current = Cursors.WaitCursor
            ' When sys(90) is 0 the export has a header line and no row-header column. Otherwise
            ' it has no header text, and the row headers keep whatever visibility they had.
            If sys(90) = 0 Then
                dgv.RowHeadersVisible = False
                dgv.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
            Else
                dgv.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
            End If
            If AllorHighOnly = 0 Then

                dgv.SelectAll()
            End If

            ' copy to the clipboard and save the content of the clipboard to file
            ' Mono also copies the selected cells of hidden columns, and the hidden row headers as an empty first field.
            For Each cell As DataGridViewCell In dgv.SelectedCells.Cast(Of DataGridViewCell)().Where(Function(c) Not c.Visible).ToList() : cell.Selected = False : Next
            Clipboard.SetDataObject(dgv.GetClipboardContent())
            Dim csv As String = Clipboard.GetText(TextDataFormat.CommaSeparatedValue)
            ' When row headers are hidden, an empty leading field may still appear. (?m) makes ^
            ' match at the start of every line, so each line loses one leading comma. For example,
            ' ",A100,Bolt" becomes "A100,Bolt". The check only looks at the start of the whole
            ' text.
            If Not dgv.RowHeadersVisible AndAlso csv.StartsWith(",") Then csv = System.Text.RegularExpressions.Regex.Replace(csv, "(?m)^,", "")
            ' WriteAllText replaces any existing file of the chosen name.
            File.WriteAllText(filename, csv)
            dgv.ClearSelection()
            dgv.RowHeadersVisible = True
            MessageBox.Show("Exported data saved to:  " + filename, "Export Completed", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Catch ex As Exception
            dgv.ClearSelection()
            MessageBox.Show(ex.Message, "PO Error")
        Finally
            ' The row headers are always shown again, even if the copy or the write failed.
            If dgv.RowHeadersVisible = False Then
                dgv.RowHeadersVisible = True
            End If
            ' restore the clipboard
            If Not (ClipBoardData Is Nothing) Then
                Clipboard.SetDataObject(ClipBoardData)
                Cursor.Current = Cursors.Default

            End If
        End Try
        ' After any export attempt the form goes back to purchasing mode before Reset is called.
        pubOrderorReceive = 0  'Return to purchasing
        Reset()
    End Sub
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click

        Dim MyData As String = ""
        Dim myrow As DataGridViewRow
        ' Prepares the grid before LookForNulls commits the current edit and fills empty cells, so
        ' the rows sent to the database carry "" or 0 instead of nulls.
        Call JiggleHandleOnGrid(dgv)

        LookForNulls()
        Try

            ' The builder takes its INSERT, UPDATE and DELETE commands from the adapter's last
            ' SELECT. That SELECT is the mode's query from GetUpdate3, or the export SQL in mode
            ' 2.
            cmdBuilder = New SQLiteCommandBuilder(adapter)
            'auto-update table with no events
            cmdBuilder.ConflictOption = ConflictOption.OverwriteChanges
            ' GetChanges returns Nothing when no row was added, edited or deleted, and then
            ' nothing is sent.
            changes = ds.GetChanges()
            If Not changes Is Nothing Then
                adapter.Update(changes)
                ' Marks every row unchanged, so the next save does not send the same changes
                ' again.
                ds.AcceptChanges()
                changes = Nothing
            End If
            Application.DoEvents()
            ' Reapplies the green marking from GetUpdate3 after the save, using the same column
            ' indexes.
            If pubOrderorReceive = 1 Then
                For Each myrow In Me.dgv.Rows
                    If myrow.Cells(9).Value <> 0 Then
                        myrow.Cells(6).Style.BackColor = Color.Green
                    End If
                Next
            End If
            ' The value 12 is set only by the save-and-close handler, which does not want the
            ' confirmation box.
            If PassBackFromFormByte <> 12 Then
                MessageBox.Show("Saved", "Saved", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If

        Catch se As SQLiteException


            ' On a constraint error the pending changes stay in ds because AcceptChanges was
            ' skipped. The user sees the likely causes first and then the full exception.
            If se.ResultCode = SQLiteErrorCode.Constraint Then

                MyData = "POSSIBLE CAUSES:" & vbCr & vbCr & "1. Data Exceeding Field Length." & vbCr & "2. Duplicate Primary Key (example: duplicate product or customer code)."
                MyData = MyData & vbCr & vbCr & "Changes will not be saved--Details to Follow."
                MessageBox.Show(MyData, "Data Constraint Violation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                MessageBox.Show(se.ToString)
            Else
                MessageBox.Show(se.ToString)

            End If

        Finally
            ' The unsaved-change flag is cleared even when the save threw, so a failed save does
            ' not prompt again before adding items.
            clssChangeWasMade = 0
        End Try

    End Sub

    ''' <summary>
    ''' Commits any cell edit still in progress and then replaces every DBNull cell in the grid with
    ''' "" for text columns or "0" for all others. For example, an empty CostPerItem cell (kind 1)
    ''' becomes 0. Save and the add-item handlers call it before they continue.
    ''' </summary>
    Private Sub LookForNulls()
        Dim ctr As Integer
        Dim ctrB As Integer
        Dim bumpdownmove As Byte = 0

        Try
            ' Moves up one row and then sets CurrentCell on that row. Changing the current cell
            ' ends the edit in progress, so a value still being typed reaches the bound table
            ' before the scan.
            SendKeys.Send("{UP}")
            Application.DoEvents()

            Dim CellAddress As Point = dgv.CurrentCellAddress

            ' Jumps to column 0 unless the cursor is already there, in which case it uses column
            ' 1, so the current cell always actually changes.
            If CellAddress.X <> 0 Then
                dgv.CurrentCell = dgv.Rows(dgv.CurrentCellAddress.Y).Cells(0)
            Else
                dgv.CurrentCell = dgv.Rows(dgv.CurrentCellAddress.Y).Cells(1)
            End If

            ctr = 0
            While ctr < dgv.Rows.Count
                ctrB = 0
                While ctrB < dgv.Rows(ctr).Cells.Count
                    Dim MyCell As DataGridViewCell = dgv.Rows(ctr).Cells(ctrB)
                    If MyCell.Value Is DBNull.Value Then
                        ' ColumnDataType is indexed by cell position, so this relies on the grid
                        ' columns matching the order classified in GetUpdate3.
                        If ColumnDataType(ctrB) = 0 Then
                            dgv.Rows(ctr).Cells(ctrB).Value = ""
                            bumpdownmove = 1

                        Else
                            dgv.Rows(ctr).Cells(ctrB).Value = "0"
                            bumpdownmove = 1

                        End If
                    End If
                    ' Adds one to ctrB. The Math.Min result is discarded.
                    Math.Min(Threading.Interlocked.Increment(ctrB), ctrB - 1)
                End While
                Math.Min(Threading.Interlocked.Increment(ctr), ctr - 1)
            End While
        Catch
        Finally
            ' Only when a null was filled does it send {DOWN}, to step back to the row left by the
            ' earlier {UP}. Any exception in the scan is swallowed, but this step still runs.
            If bumpdownmove = 1 Then
                SendKeys.Send("{DOWN}")
                Application.DoEvents()
            End If
        End Try
    End Sub

    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click
        ' The value 12 keeps the save handler from showing "Saved". It is set back to 0 right
        ' after the call, before the form closes.
        PassBackFromFormByte = 12  'Stops the Saved message box in this case
        SaveToolStripMenuItem_Click(sender, e)
        PassBackFromFormByte = 0
        Me.Close()
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        ' Acts only when the focused control is a text box with some text selected. Otherwise the
        ' command does nothing.
        If TypeOf ActiveControl Is TextBoxBase AndAlso CType(ActiveControl, TextBoxBase).SelectionLength > 0 Then CType(ActiveControl, TextBoxBase).Cut()
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        If TypeOf ActiveControl Is TextBoxBase AndAlso CType(ActiveControl, TextBoxBase).SelectionLength > 0 Then CType(ActiveControl, TextBoxBase).Copy()
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        ' Pasting needs no selection, only a focused text box.
        If TypeOf ActiveControl Is TextBoxBase Then CType(ActiveControl, TextBoxBase).Paste()
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        For Each row As DataGridViewRow In dgv.SelectedRows
            ' Mono's grid removes only its own row, so the bound row is deleted.
            CType(row.DataBoundItem, DataRowView).Delete()
        Next
        ' Delete only marks the bound rows as deleted in ds. They leave the database when the next
        ' save sends them through GetChanges.
        clssChangeWasMade = 1
    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        Reset()
    End Sub

    ''' <summary>
    ''' Searches the grid row by row for the typed text, ignoring case, and moves the current cell
    ''' to each match. After each match the user can continue or stop. The last column of each row
    ''' is skipped, which in modes 0 and 1 is the hidden RowID.
    ''' </summary>
    Private Sub FindToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindToolStripMenuItem.Click
        Dim ctr As Integer
        Dim ctrB As Integer
        Dim MyString As String = ""
        Dim MyFlag As Byte
        Dim PassBACK As String

        PassBACK = InputBox(vbLf & vbLf & vbLf & vbLf & "Enter Characters to Find: ", "Search for Match")
        ' An empty entry or a cancelled input box ends the search without a message.
        If PassBACK = "" Then Exit Sub
        MyString = UCase(PassBACK)
        MyFlag = 0


        ctr = 0
        While ctr < dgv.Rows.Count
            ctrB = 0
            While ctrB < dgv.Rows(ctr).Cells.Count - 1
                Dim MyCell As DataGridViewCell = dgv.Rows(ctr).Cells(ctrB)
                If Not MyCell.Value Is DBNull.Value Then
                    If InStr(UCase(CStr(MyCell.Value)), MyString) <> 0 Then
                        dgv.CurrentCell = dgv.Rows(ctr).Cells(ctrB)
                        If MessageBox.Show("Find Next Occurrence?", "Found:  " + PassBACK, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                            MyFlag = 1
                            ' Stops both loops. ctr moves to the last row and ctrB past that row's
                            ' cell count, so the inner loop ends and the outer increment carries
                            ' ctr to Rows.Count. For example, with 5 rows ctr becomes 4 and then
                            ' 5.
                            ctr = dgv.Rows.Count - 1
                            ctrB = dgv.Rows(ctr - 1).Cells.Count
                        End If
                    End If
                End If
                Math.Min(Threading.Interlocked.Increment(ctrB), ctrB - 1)
            End While
            Math.Min(Threading.Interlocked.Increment(ctr), ctr - 1)
        End While
        ' A search the user stopped early shows no completion message.
        If MyFlag = 0 Then
            MessageBox.Show("Search complete!", PassBACK)

        End If
    End Sub

    Private Sub GoToFirstRecordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoToFirstRecordToolStripMenuItem.Click
        ' With fewer than two grid rows the handler does nothing.
        If dgv.RowCount < 2 Then Exit Sub
        dgv.FirstDisplayedScrollingRowIndex = 0
        dgv.CurrentCell = dgv.Rows(0).Cells(0)
    End Sub

    ''' <summary>
    ''' Scrolls to the last grid row and makes its first cell current.
    ''' </summary>
    Private Sub GoToToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoToToolStripMenuItem.Click
        If dgv.RowCount < 2 Then Exit Sub
        dgv.FirstDisplayedScrollingRowIndex = dgv.RowCount - 1
        dgv.CurrentCell = dgv.Rows(dgv.RowCount - 1).Cells(0)
    End Sub
    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        MessageBox.Show("There are " & dgv.Rows.Count & " line items (rows) in this Purchase Order.", "Row Count", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    ''' <summary>
    ''' Totals the column of the first selected cell. DataTable.Compute sums the table column with
    ''' the grid column's name, which matches because the grid columns were generated from
    ''' ds.Tables(0).
    ''' </summary>
    Private Sub SumCurrentColumnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SumCurrentColumnToolStripMenuItem.Click
        Try
            Dim strColumnName As String
            Dim intColumnIndex As Integer

            intColumnIndex = dgv.SelectedCells(0).ColumnIndex
            ' The name is read through the cell in row 1, so the grid needs at least two rows for
            ' this to work. The failure is reported by the Catch below.
            strColumnName = dgv.Columns.Item(dgv(intColumnIndex, 1).ColumnIndex).Name
            ' A text column, or a column that is entirely null (Compute then returns DBNull),
            ' throws here and shows the "Column Must Be Numeric" box. For example, costs of 2.50
            ' and 3.25 show as 5.75.
            Dim TotaledNumber As Decimal = Convert.ToDecimal(ds.Tables(0).Compute("Sum(" & strColumnName & ")", ""))
            ' The total always shows two decimals, even when prices display three.
            MessageBox.Show(Format(TotaledNumber, "###,###,##0.00"), "Column Total", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Catch ex As Exception
            MessageBox.Show(ex.Message + vbLf & " (SumColumn)", "Column Must Be Numeric")
        End Try

    End Sub
    Private Sub SortCurrentColumnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SortCurrentColumnToolStripMenuItem.Click
        MessageBox.Show("To sort the DB Table, click the title (located at the top of the column) for the column you want to sort the table by.  To sort descending, click twice.", "Sort Column", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        SortCurrentColumnToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        SaveToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ToolStripMenuItem13_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem14.Click
        ToolStripMenuItem13_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Adds items by product code, one after another, until the user enters an empty code. Each
    ''' accepted code is written by putPO and the grid is reloaded through Reset before the next
    ''' prompt. A duplicate or unknown code ends the loop.
    ''' </summary>
    Private Sub ToolStripMenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem13.Click
        Dim Response As Boolean
        If clssChangeWasMade = 1 Then
            ' Answering Yes leaves without adding anything, so the user can save first. No carries
            ' on with the unsaved edits still pending.
            Response = MessageBox.Show("You must save changes you have made prior to adding new items or they will be lost. Do you want to cancel and Save your changes?", "Changes Have Not Been Saved", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes
            If Response Then

                Exit Sub
            End If
        End If
        LookForNulls()

        Do
            clssmyinput = InputBox("Scan or Type Product Code: ", "Add Item to PO")
            If clssmyinput = "" Then Exit Sub

            ' PassBackFromFormByte serves as the result of the check routines. After the PO check,
            ' 1 is treated as a duplicate. It is then set to 1 before the product check, so a 0
            ' afterwards means the code was not found.
            PassBackFromFormByte = 0
            CheckifExistsPOItem(clssmyinput, pubPONumber)
            If PassBackFromFormByte = 1 Then
                MessageBox.Show("That item is already included in this Purchase Order", "Duplicate Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                PassBackFromFormByte = 0
                Exit Sub
            Else
                PassBackFromFormByte = 1
                CheckifExistsProduct(clssmyinput)

                If PassBackFromFormByte = 0 Then
                    MessageBox.Show("That Product Code is not a member of your Products database table (inventory)", "Item not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If

            putPO()
            Reset()
        Loop
    End Sub

    ''' <summary>
    ''' Forwards to the refresh handler, which calls Reset.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        RefreshToolStripMenuItem_Click(sender, e)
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
        SumCurrentColumnToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Same move as the Go To First Record menu handler.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If dgv.RowCount < 2 Then Exit Sub
        dgv.FirstDisplayedScrollingRowIndex = 0
        dgv.CurrentCell = dgv.Rows(0).Cells(0)
    End Sub

    ''' <summary>
    ''' Same move as the Go To Last Record menu handler.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If dgv.RowCount < 2 Then Exit Sub
        dgv.FirstDisplayedScrollingRowIndex = dgv.RowCount - 1
        dgv.CurrentCell = dgv.Rows(dgv.RowCount - 1).Cells(0)
    End Sub

    ''' <summary>
    ''' Forwards to the Find handler.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        FindToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Both help entries call Helpme.
    ''' </summary>
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Helpme()
    End Sub

    Private Sub BriraRoPDFManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BriraRoPDFManualToolStripMenuItem.Click
        Helpme()
    End Sub

    Private Sub GoToLastRecordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoToLastRecordToolStripMenuItem.Click
        GoToToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub GoToFirstRecordToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoToFirstRecordToolStripMenuItem1.Click
        GoToFirstRecordToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub SumAddCurrentColumnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SumAddCurrentColumnToolStripMenuItem.Click
        SumCurrentColumnToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub DeleteCurrentRowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteCurrentRowToolStripMenuItem.Click
        ToolStripMenuItem3_Click(sender, e)
    End Sub

    Private Sub CutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem1.Click
        If TypeOf ActiveControl Is TextBoxBase AndAlso CType(ActiveControl, TextBoxBase).SelectionLength > 0 Then CType(ActiveControl, TextBoxBase).Cut()
    End Sub

    Private Sub CopyToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem1.Click
        If TypeOf ActiveControl Is TextBoxBase AndAlso CType(ActiveControl, TextBoxBase).SelectionLength > 0 Then CType(ActiveControl, TextBoxBase).Copy()
    End Sub

    Private Sub PasteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem1.Click
        If TypeOf ActiveControl Is TextBoxBase Then CType(ActiveControl, TextBoxBase).Paste()
    End Sub

    Private Sub RefreshResetDBTableToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshResetDBTableToolStripMenuItem.Click
        RefreshToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Adds items picked in the ProductLookup dialog until the dialog returns 12 in
    ''' PassBackFromFormByte. It makes the same unsaved-change and duplicate checks as the
    ''' add-by-code handler. The chosen code comes back in pubPassLookups.
    ''' </summary>
    Private Sub ToolStripMenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem17.Click
        Dim Response As Boolean
        If clssChangeWasMade = 1 Then
            Response = MessageBox.Show("You must save changes you have made prior to adding new items or they will be lost. Do you want to cancel and Save your changes?", "Changes Have Not Been Saved", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes
            If Response Then
                Exit Sub
            End If
        End If
        LookForNulls()

        Do
            ProductLookup.ShowDialog()
            ' Disposing the form's default instance means the next loop pass gets a fresh
            ' ProductLookup, as VB does for disposed default forms.
            ProductLookup.Dispose()
            If PassBackFromFormByte = 12 Then
                PassBackFromFormByte = 0
                Exit Sub
            End If
            PassBackFromFormByte = 0
            ' The flag is cleared first so a 1 afterwards can only come from this duplicate check.
            CheckifExistsPOItem(pubPassLookups, pubPONumber)
            If PassBackFromFormByte = 1 Then
                MessageBox.Show("That item is already included in this Purchase Order", "Duplicate Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                PassBackFromFormByte = 0
                Exit Sub
            End If
            CheckifExistsProduct(pubPassLookups)
            putPO()
            Reset()
        Loop
    End Sub
End Class
