' Shows one SQLite table, picked by a number, in a grid that is either editable or read-only, and
' offers saved and built report queries, update queries, find, column sums, CSV export and font
' sizing on top of it. Load copies the table number from PassBackFromFormByte; ConnectToTable then
' picks the database file, the window title and the default SELECT, and GetUpdate3 fills the
' shared DataSet and sorts each column into a type code. Those codes drive the number formats, the
' cell validation and the filling of nulls before a save. Edits are tracked in clssChangeWasMade,
' length-checked against the VS/VN tables from AssignValidations, and written back by the Save
' handler through an SQLiteCommandBuilder. Other dialogs trade values with this form through the
' shared PassBackFromForm* variables and pubSQLMade, and several grid handlers work around how the
' Mono grid behaves.
Imports System.IO
Imports System.Drawing.Graphics
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Data
Imports System.Data.OleDb
Imports System.Management
Imports System.Data.SqlClient
Imports System.ServiceModel
Imports System.Data.SQLite


Public Class zMainDBForm
    Private conStringPath As String
    Private connectionString As String
    ''' <summary>
    ''' Opened and closed inside each GetUpdate3 call; it is not held open while the grid is shown.
    ''' </summary>
    Private con As SQLiteConnection
    ''' <summary>
    ''' Built on the current sql in GetUpdate3. The Save handler reuses it, so the command builder
    ''' derives its INSERT, UPDATE and DELETE from whatever SELECT was loaded last.
    ''' </summary>
    Private adapter As SQLiteDataAdapter
    Private cmdBuilder As SQLiteCommandBuilder
    ''' <summary>
    ''' The one DataSet behind the grid. Every reload calls ds.Reset first so that Fill starts again
    ''' at Tables(0) instead of merging into the old table.
    ''' </summary>
    Private ds As New DataSet
    Private changes As DataSet
    ''' <summary>
    ''' Current SELECT text. It is set by ConnectToTable, by the report-query handlers and by the
    ''' vendor list, and it is read only by GetUpdate3.
    ''' </summary>
    Private sql As String
    Dim i As Integer
    ''' <summary>
    ''' Selects the table, the database file and the read-only rules: 1 to 11 are ordinary tables
    ''' and 99 is the department-name view of Variables.
    ''' </summary>
    Public WhichDBTable As Byte
    ''' <summary>
    ''' Holds the table name followed by its ORDER BY clause, e.g. "Products ORDER BY ProductCode",
    ''' so "SELECT * FROM " &amp; WhichDBName is a complete query.
    ''' </summary>
    Public WhichDBName As String
    ''' <summary>
    ''' Filled from the first result set only, because clssFirstTimeOnly blocks any later refill, so
    ''' a report query with other columns leaves these names unchanged.
    ''' </summary>
    Public ColumnNames(65) As String
    ''' <summary>
    ''' One code per grid column index: 0 text or other, 1 money (two or three decimals), 2 quantity
    ''' (qFormat), 3 whole number. The code is recomputed on every GetUpdate3.
    ''' </summary>
    Public ColumnDataType(65) As Byte
    Private clssFirstTimeOnly As Byte
    Private clssmyinput As String
    ''' <summary>
    ''' Set to 1 by CellValueChanged and by row deletion, and back to 0 by GetUpdate3, by the end of
    ''' Load and by the Save handler's Finally; questionSave and the close prompt read it.
    ''' </summary>
    Private clssChangeWasMade As Byte = 0
    ''' <summary>
    ''' VS holds column names and VN the matching maximum text lengths at the same index;
    ''' AssignValidations fills both for tables 1, 2, 3, 9 and 11.
    ''' </summary>
    Private VS(15) As String
    Private VN(15) As Integer
    ''' <summary>
    ''' Highest index in use in VS/VN, not a count. For example, Products fills indexes 0 to 14 and
    ''' sets 14.
    ''' </summary>
    Private HowManyTextColumns As Integer
    Private dontSaveerrorstate As Byte = 0

    ''' <summary>
    ''' F12 turns the report-query menu item and toolbar button back on, including for tables 99 and
    ''' 11, where Load switches them off.
    ''' </summary>
    Private Sub zMainDBForm_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Keys.F12
                ' Keeps F12 from also reaching the focused control.
                e.SuppressKeyPress = True
                ReportQueriesToolStripMenuItem.Enabled = True
                ToolStripButton1.Enabled = True
        End Select

    End Sub

    ''' <summary>
    ''' The order matters: the table number is read before ConnectToTable, the SELECT is built
    ''' before GetUpdate3 binds the grid, and the column-specific settings below need that bound
    ''' grid.
    ''' </summary>
    Private Sub zMainDBForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        dgv.Width = Me.Width - 40
        dgv.Left = Me.Left + 20
        clssFirstTimeOnly = 0

        ' Clears entries 0 to 50. GetUpdate3 then rewrites from index 0 for every column the query
        ' returns.
        For i As Integer = 0 To 50
            ColumnNames(i) = ""
            ColumnDataType(i) = 0
        Next
        ' The caller leaves the table number in the shared byte before showing the form. It is
        ' cleared after ConnectToTable because later handlers here use the same variable for their
        ' own signals, such as 1 and 12.
        WhichDBTable = PassBackFromFormByte

        ConnectToTable()
        PassBackFromFormByte = 0

        ToolStrip1.Top = MenuStrip1.Bottom       'position toolstrip & menutrip right
        dgv.Top = ToolStrip1.Bottom
        dgv.Height = My.Computer.Screen.WorkingArea.Height
        dgv.Height = My.Computer.Screen.WorkingArea.Height - (ToolStrip1.Height + MenuStrip1.Height + 25)

        GetUpdate3()


        ' The widths assume the CardInfo result has at least 24 columns; indexes 0 to 23 are set
        ' directly.
        If WhichDBTable = 8 Then
            dgv.Columns.Item(0).Width = 105
            For i As Integer = 1 To 3
                dgv.Columns.Item(i).Width = 90
            Next
            For i As Integer = 4 To 23
                dgv.Columns.Item(i).Width = 160
            Next
        End If

        ' Tables 4, 5, 7 and 8 are read-only whatever the flags say. For the others, the flags are
        ' reread from GetAllSYSVariables(2) before the grid is unlocked.
        If WhichDBTable = 4 Or WhichDBTable = 5 Or WhichDBTable = 7 Or WhichDBTable = 8 Then
            dgv.ReadOnly = True
            dgv.AllowUserToDeleteRows = False
            dgv.AllowUserToAddRows = False
        Else
            ' Reloads the sys() values so that the test below sees their current state rather than
            ' what was loaded earlier.
            GetAllSYSVariables(2)
            If (sys(96) = 1 Or sys(98) = 1) And Not WhichDBTable = 11 Then       ' other computer on network is using DB table
                dgv.ReadOnly = True
                dgv.AllowUserToDeleteRows = False
                dgv.AllowUserToAddRows = False
                MessageBox.Show("The other Computer/Register on the Network is running -- Database Table will be READ ONLY.", _
                                "BriraRo Plus", MessageBoxButtons.OK, _
                         MessageBoxIcon.Information)
            Else
                PutStandby(7)       ' we don't want dgv open to two users at a time -- same ReadOnly check at other computer. See "Preview" File.
                PutStandby(11)
            End If
        End If

        ' Products rows cannot be added here; ToolStripMenuItem13 also sends new products to
        ' another form. Only on this table is the touch-transfer item shown.
        If WhichDBTable = 1 Then
            dgv.AllowUserToAddRows = False
            TransferToClickTouchDatabaseToolStripMenuItem.Visible = True
            ToolStripSeparator10.Visible = True
        End If

        If WhichDBTable = 99 Then   ' this DBTable is not sent from MainOffice form, so nothing written to ComboBox
            Me.Text = "Department Names"
            dgv.Columns(0).HeaderText = "Dept Number"
            dgv.Columns(1).HeaderText = "Dept Name"
            dgv.Columns(2).Visible = False
            dgv.Columns(0).ReadOnly = True
            dgv.AllowUserToDeleteRows = False
            dgv.AllowUserToAddRows = False
            ReportQueriesToolStripMenuItem.Enabled = False
            ToolStripButton1.Enabled = False
            RefreshToolStripMenuItem.Enabled = False
            ToolStripMenuItem3.Enabled = False
            DeleteCurrentRowToolStripMenuItem.Enabled = False
            RefreshResetDBTableToolStripMenuItem.Enabled = False

        End If

        ' For Touch, the first three columns are locked and rows cannot be deleted, but the other
        ' cells and new rows stay editable.
        If WhichDBTable = 11 Then
            dgv.Columns(0).ReadOnly = True
            dgv.Columns(1).ReadOnly = True
            dgv.Columns(2).ReadOnly = True
            ReportQueriesToolStripMenuItem.Enabled = False
            ToolStripMenuItem3.Enabled = False
            dgv.AllowUserToDeleteRows = False
        End If

        ' pubGridFont is shared, so a size chosen with the font buttons carries over to the next
        ' time this form opens.
        dgv.Font = New System.Drawing.Font("Arial", pubGridFont, FontStyle.Regular)
        dgv.DefaultCellStyle.Font = dgv.Font
        dgv.RowTemplate.Height = dgv.Font.Height + 9 : For Each row As DataGridViewRow In dgv.Rows : row.Height = dgv.RowTemplate.Height : Next ' Mono sizes rows short of the font and then draws no text

        ' Cleared again after the load-time setup so that nothing done while loading counts as an
        ' unsaved edit.
        clssChangeWasMade = 0
    End Sub
    ''' <summary>
    ''' Sets the name with its sort order, the title, the connection string and the default SQL for
    ''' WhichDBTable. A value outside 1 to 11 and 99 leaves these strings as they were.
    ''' </summary>
    Private Sub ConnectToTable()
        Dim sTableName As String = ""
        ' Run first so that the length limits match the table before any cell can be edited.
        AssignValidations()

        Select Case WhichDBTable
            Case 1
                ' The extra Products menu items (clear bar-code labels, clear promotional, vendor
                ' list) are made visible only here.
                WhichDBName = "Products" & " " & "ORDER BY ProductCode"
                sTableName = "Products"
                ClearBarCodeLabelsColumnToolStripMenuItem.Visible = True
                ClearPromortionalOnOffColumnToolStripMenuItem.Visible = True
                ToolStripMenuItem17.Visible = True
                ToolStripSeparator7.Visible = True
            Case 2
                WhichDBName = "Customers" & " " & "ORDER BY CustomerCode"
                sTableName = "Customers"
            Case 3
                WhichDBName = "Employee" & " " & "ORDER BY LastName, FirstName, CashierID"
                sTableName = "Employee"
            Case 4
                WhichDBName = "TransactionLog" & " " & "ORDER BY TransactionDate DESC, TransactionNumber DESC, TransactionTime DESC"
                sTableName = "TransactionLog"
            Case 5
                WhichDBName = "ProductHistory" & " " & "ORDER BY TransactionDate DESC, TransactionNumber DESC, TransactionTime DESC"
                sTableName = "ProductHistory"
                ToolStripMenuItem19.Visible = True
                ToolStripMenuItem20.Visible = True
                ToolStripSeparator9.Visible = True
            Case 6
                WhichDBName = "SalesTotals" & " " & "ORDER BY Record"
                sTableName = "SalesTotals"
            Case 7
                WhichDBName = "TaxExempt" & " " & "ORDER BY CustomerCode"
                sTableName = "TaxExempt"
            Case 8
                WhichDBName = "CardInfo" & " " & "ORDER BY TransactionDate DESC, TransactionNumber DESC, TransactionTime DESC"
                sTableName = "CardInfo"
            Case 9
                WhichDBName = "CustomerAccounts" & " " & "ORDER BY CustomerCode, TransactionNumber, TransactionDate"
                sTableName = "CustomerAccounts"
            Case 10
                WhichDBName = "PaidOut" & " " & "ORDER BY TransactionDate, TransactionTime"
                sTableName = "PaidOut"

            Case 11
                WhichDBName = "Touch" & " " & "ORDER BY Key"
                sTableName = "Touch"

            Case 99
                WhichDBName = "Variables"
                sTableName = "Variables"
        End Select

        ' sTableName, not WhichDBName, goes into the title, so the ORDER BY clause stays out of
        ' the window text.
        Me.Text = sTableName & " " & "Database Table"

        ' Each table lives in one of four files, and pubTrainMode is placed in front of the file
        ' name. busy_timeout=1000 makes SQLite retry a locked database for up to one second before
        ' failing.
        Select Case WhichDBTable
            Case 1, 2, 3, 6, 7, 9
                ' Only the Inventory file opens with foreign keys enforced. That is what lets a
                ' customer delete fail with result code 19 in the Save handler.
                conStringPath = pubConnectionWithFolder & pubTrainMode & "Inventory.db3" & ";foreign keys=True;busy_timeout=1000"

            Case 4, 5, 8, 10
                conStringPath = pubConnectionWithFolder & pubTrainMode & "History.db3" & ";busy_timeout=1000"

            Case 11
                conStringPath = pubConnectionWithFolder & pubTrainMode & "Touch.db3" & ";busy_timeout=1000"

            Case 99
                conStringPath = pubConnectionWithFolder & pubTrainMode & "RPOS.db3" & ";busy_timeout=1000"

        End Select

        ' Disables the add-record items on tables that cannot be added to.
        Select Case WhichDBTable
            Case 4, 5, 7
                ToolStripMenuItem13.Enabled = False
                ToolStripMenuItem14.Enabled = False
        End Select

        connectionString = conStringPath

        ' Department names are read from Variables rows with Vsys strictly between 12000 and
        ' 12100, i.e. 12001 to 12099. Only three columns are loaded, and Load relabels and hides
        ' them by index.
        If WhichDBTable = 99 Then
            sql = "SELECT  IntegerVar, StringVar,Identifier FROM Variables WHERE Vsys > 12000 and Vsys < 12100"
        Else
            sql = "SELECT * FROM " & WhichDBName
        End If
        ' pubSQLMade mirrors the active SQL so that the "See SQL" item and the query dialogs see
        ' what is loaded.
        pubSQLMade = sql

    End Sub
    ''' <summary>
    ''' Fills ds from sql, records the column names and type codes, binds the grid and applies a
    ''' format and alignment to each code. Callers must Reset ds first when sql changes. Any failure
    ''' shows the full exception and leaves the grid as it is.
    ''' </summary>
    Public Sub GetUpdate3()

        Dim mycounter As Integer = 0
        clssChangeWasMade = 0
        ' A new connection is made on every call, and Finally closes it even when Fill throws.
        con = New SQLiteConnection(connectionString)

        Try
            con.Open()
            adapter = New SQLiteDataAdapter(sql, con)
            ' Creating the builder ties it to the adapter, which is enough for it to supply update
            ' commands later; the local variable itself is not used again.
            Dim cmdBuilder As New SQLiteCommandBuilder(adapter)
            ' Fill needs no explicit open or close here since con is already open. On a freshly
            ' reset DataSet the result lands in Tables(0).
            adapter.Fill(ds)
            Dim fieldDataType As Object
            Dim fieldName As String


            mycounter = 0
            ' Names are captured on the first load only, and later calls skip this loop.
            If clssFirstTimeOnly = 0 Then
                For Each Column As DataColumn In ds.Tables(0).Columns
                    ColumnNames(mycounter) = Column.ColumnName
                    mycounter = mycounter + 1
                Next
                clssFirstTimeOnly = 1
            End If

            mycounter = 0
            ' Index n in ColumnDataType matches column n of Tables(0) and of the grid. A result
            ' wider than 66 columns would pass the array bound of 65 and end in the catch.
            For Each Column As DataColumn In ds.Tables(0).Columns
                fieldDataType = (Column.DataType)
                fieldName = (Column.ColumnName).ToString

                ' The two alias names come first so that the summed columns of the date-range
                ' report are formatted by name whatever type SQLite gives them.
                If fieldName = "TotalSalesValue" Then                         ' for Set Commission
                    ColumnDataType(mycounter) = 1
                ElseIf fieldName = "TotalQuantity" Then
                    ColumnDataType(mycounter) = 2
                ElseIf fieldDataType.ToString = "System.Decimal" Then
                    ' InStr returns a position, and any non-zero position counts as true. A
                    ' Decimal column named "ReorderQty" matches "Qty" and gets code 2, while a
                    ' Decimal named "CurrentCost" gets code 1.
                    If (InStr(fieldName, "Quantity")) Or (InStr(fieldName, "Qty")) Then
                        ColumnDataType(mycounter) = 2
                    Else
                        ColumnDataType(mycounter) = 1
                    End If
                ElseIf fieldDataType.ToString = "System.Byte" Then
                    ColumnDataType(mycounter) = 3
                ElseIf (Microsoft.VisualBasic.Left((fieldDataType.ToString), 10)) = "System.Int" Then
                    ColumnDataType(mycounter) = 3
                Else
                    ColumnDataType(mycounter) = 0
                End If

                mycounter = mycounter + 1
            Next

            ' The data is already in memory, so the connection is closed before the grid is bound.
            con.Close()

            ' Clearing the source first makes the grid drop the old columns and generate new ones
            ' from the new schema.
            dgv.DataSource = Nothing
            dgv.DataSource = ds.Tables(0)

            ' Walks the grid's columns and applies the codes: 2 uses the shared qFormat; 1 uses
            ' three decimals when sys(140) is 3 and two otherwise; 3 is only right-aligned; 0
            ' keeps the grid defaults.
            For mycounter = 0 To dgv.Columns.Count - 1
                If ColumnDataType(mycounter) = 2 Then
                    dgv.Columns(mycounter).DefaultCellStyle.Format = qFormat
                    dgv.Columns(mycounter).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ElseIf ColumnDataType(mycounter) = 1 Then
                    'for Set Commision and Other qty/salesvalue DB tables
                    If sys(140) = 3 Then
                        dgv.Columns(mycounter).DefaultCellStyle.Format = "#0.000"
                    Else
                        dgv.Columns(mycounter).DefaultCellStyle.Format = "#0.00"
                    End If

                    dgv.Columns(mycounter).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ElseIf ColumnDataType(mycounter) = 3 Then
                    dgv.Columns(mycounter).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End If
            Next


        Catch err As Exception
            ' The finally below closes the connection whether or not this message appears.
            MsgBox(err.ToString)
        Finally
            con.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Sends only the rows that GetChanges returns, then accepts all changes in ds so that the same
    ''' rows are not sent twice.
    ''' </summary>
    Private Sub SaveChanges()
        Try
            Dim cmdBuilder As New SQLiteCommandBuilder(adapter)
            ' GetChanges returns Nothing when no row is added, modified or deleted, and in that
            ' case nothing is sent.
            changes = ds.GetChanges()
            If Not changes Is Nothing Then
                adapter.Update(changes)
                ds.AcceptChanges()
            End If
            MsgBox("Changes Done")
        Catch err As Exception
            MsgBox(err.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Opens zSQLmaker in build mode (byte 0) with the current table name, then reloads the grid
    ''' with the SQL it leaves in pubSQLMade. An empty string keeps the current grid.
    ''' </summary>
    Private Sub NewReportQueryToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NewReportQueryToolStripMenuItem.Click

        ' questionSave returns True when the user picks Cancel to keep their edits, and this
        ' handler then stops before anything is reloaded.
        If clssChangeWasMade = 1 Then
            If questionSave() Then Exit Sub
        End If

        ' WhichDBName still carries the ORDER BY clause when it is handed to the dialog.
        PassBackFromFormString = WhichDBName
        PassBackFromFormByte = 0

        zSQLmaker.ShowDialog()      '  Creates pubSQLMade
        zSQLmaker.Dispose()

        Try

            ' Returning here leaves ds and the grid untouched, so the old data stays on screen.
            If pubSQLMade = "" Then Exit Sub

            ' The DataSet is cleared so that the new query's columns and rows replace the old ones
            ' rather than merging with them.
            ds.Reset()
            dgv.DataSource = Nothing

            sql = pubSQLMade

        Catch err As Exception
            MsgBox(err.ToString)
        End Try

        GetUpdate3()

    End Sub

    ''' <summary>
    ''' Runs the read-only and lock checks, fills nulls, then writes every pending row of Tables(0)
    ''' back through the command builder. A constraint error keeps the edits on screen; any other
    ''' error reloads the table and drops them.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        Dim msgnosave As String = "This Database Table is Read Only and cannot be Saved."

        ' The same four read-only tables as in Load are refused here even if the grid was somehow
        ' edited.
        If WhichDBTable = 4 Or WhichDBTable = 5 Or WhichDBTable = 7 Or WhichDBTable = 8 Then
            MessageBox.Show(msgnosave, _
                      "Read Only Database Table", MessageBoxButtons.OK, _
                         MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The flags are reread at save time, so a change since the form opened is seen; any one of
        ' the four values blocks the save.
        GetAllSYSVariables(2)
        If sys(97) = 0 Or sys(96) = 1 Or sys(99) = 0 Or sys(98) = 1 Then
            MessageBox.Show(msgnosave,
                     "Read Only Database Table", MessageBoxButtons.OK,
                        MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Must run before GetChanges: it commits the edit in progress, removes blank added rows
        ' and turns nulls into "" or "0", and all of this alters what gets saved.
        LookForNulls()

        Try
            Dim cmdBuilder As New SQLiteCommandBuilder(adapter)
            ' OverwriteChanges makes the builder's UPDATE and DELETE match on the primary key
            ' only, so the table needs a primary key for edits to be saved.
            cmdBuilder.ConflictOption = ConflictOption.OverwriteChanges
            changes = ds.GetChanges()
            If Not changes Is Nothing Then
                ' The whole table is passed, and the adapter sends only the rows whose state is
                ' Added, Modified or Deleted. AcceptChanges then marks them as saved.
                adapter.Update(ds.Tables(0))
                ds.AcceptChanges()
                changes = Nothing
            End If
            ' 12 is set by ToolStripMenuItem11 (save and exit), which skips this message.
            If PassBackFromFormByte <> 12 Then
                MessageBox.Show("Database Table Saved", _
                        "BriraRo Plus", MessageBoxButtons.OK, _
                         MessageBoxIcon.Information)
            End If

        Catch err As SQLite.SQLiteException

            ' Result code 19 is SQLite's constraint violation. On Customers, with foreign keys on
            ' in the Inventory file, it comes from deleting a customer that other rows still refer
            ' to.
            If err.ResultCode = 19 And WhichDBTable = 2 Then
                MessageBox.Show("Customer has an Open Account.  You must first delete customer from Customer Accounts before you can delete any customers with an account.  Changes will not be saved--Detailed info to follow.",
                            "Cannot Delete Customer", MessageBoxButtons.OK,
                        MessageBoxIcon.Error)
                MessageBox.Show(err.ToString)
            ElseIf err.ResultCode = 19 Then
                msgnosave = "POSSIBLE CAUSES:" & vbCr & vbCr & "1. Data Exceeding Field Length." & vbCr & "2. Duplicate Primary Key (example: duplicate product or customer code)."
                msgnosave = msgnosave & vbCr & "3. Deleting a customer with an OPEN Account" & vbCr & vbCr & "Changes will not be saved--Details to Follow."
                MessageBox.Show(msgnosave, _
                        "Data Constraint Violation", MessageBoxButtons.OK, _
                        MessageBoxIcon.Error)
                MessageBox.Show(err.ToString)
            Else
                MessageBox.Show(err.ToString)
                ' Reset reloads the default table view, throwing away the grid's unsaved edits.
                Reset()
            End If
        Catch err As Exception
            MessageBox.Show("Errror AT: REOne-101 " & "   " & err.ToString)
            Reset()
        Finally
            ' The flag is cleared even after a failed save, so closing afterwards does not warn
            ' about unsaved changes.
            clssChangeWasMade = 0
            If WhichDBTable = 11 Then
                PassBackFromOffice = 1
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Sums the column of the first selected cell with DataTable.Compute over every row in
    ''' Tables(0), whatever the grid's sort. On a text column, or on an empty table where Compute
    ''' returns DBNull, the conversion throws and the catch explains it.
    ''' </summary>
    Private Sub SumCurrentColumnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SumCurrentColumnToolStripMenuItem.Click
        Dim colName As String
        Try
            Dim vColIndex As Integer = dgv.SelectedCells(0).ColumnIndex
            colName = dgv.Columns(vColIndex).Name
            Dim total As Decimal = Convert.ToDecimal(ds.Tables(0).Compute("Sum(" & colName & ")", ""))
            MessageBox.Show(Format(total, "###,###,##0.00"), _
                   "Column Total", MessageBoxButtons.OK, _
                 MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbLf & " (SumColumn)", "Column Must Be Numeric")
        End Try
    End Sub

    Private Sub SortCurrentColumnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SortCurrentColumnToolStripMenuItem.Click
        MessageBox.Show("To sort the DB Table, click the title (located at " &
                           "the top of the column) for the column you want to sort the table by.  To sort descending, click twice.", "Sort Column", _
                          MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        Reset()
    End Sub

    ''' <summary>
    ''' Marks each selected row as deleted in the DataTable; the DELETE runs only when Save is used.
    ''' The change flag is set even when no row is selected.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click

        Dim row As DataGridViewRow

        For Each row In dgv.SelectedRows

            ' Deleted through its DataRowView: Mono's Rows.Remove leaves a data-bound row in place.
            CType(row.DataBoundItem, DataRowView).Delete()

        Next

        clssChangeWasMade = 1
    End Sub

    ''' <summary>
    ''' Opens zSQLLookup to pick a saved query. A result byte of 1 leaves the grid alone; otherwise
    ''' pubSQLMade is loaded.
    ''' </summary>
    Private Sub OpenSaveReportQueryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenSaveReportQueryToolStripMenuItem.Click

        If clssChangeWasMade = 1 Then
            If questionSave() Then Exit Sub
        End If

        PassBackFromFormByte = 0
        zSQLLookup.ShowDialog()
        zSQLLookup.Dispose()

        ' The byte is set to 0 before the dialog, so any value other than 1 counts as a choice.
        If PassBackFromFormByte = 1 Then Exit Sub

        ' The same reset, unbind and reload as for a new report query.
        ds.Reset()
        dgv.DataSource = Nothing

        sql = pubSQLMade
        GetUpdate3()
    End Sub

    Private Sub SeeSQLForCurrentReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeeSQLForCurrentReportToolStripMenuItem.Click
        MessageBox.Show(pubSQLMade, _
                   "SQL for Current Report Query", MessageBoxButtons.OK, _
                 MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Saves pubSQLMade under the name typed in. An empty name, or Cancel (which also gives ""),
    ''' saves nothing.
    ''' </summary>
    Private Sub SaveCurrentReportQueryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveCurrentReportQueryToolStripMenuItem.Click
        clssmyinput = InputBox("Enter Name for Report Query: ", "Saving Report Query")
        If clssmyinput = "" Then Exit Sub
        putQuery()

    End Sub
    ''' <summary>
    ''' Inserts when CheckIfQueryExists finds no row for this table and name. Otherwise the UPDATE
    ''' matches on the same table and name. Queries are always stored in Inventory.db3 with SelectorUpdate
    ''' 0.
    ''' </summary>
    Private Sub putQuery()

        Dim sql As String

        ' "Error" means the lookup found no row with this table number and name, so a new row is
        ' inserted; an existing match is updated in place.
        If CheckIfQueryExists() = "Error" Then
            sql = "INSERT INTO QueryDB " & _
                 "(DBTableNumber,SelectorUpdate,QueryName,Query) " & _
                  "VALUES (@DBTableNumber,@SelectorUpdate,@QueryName,@Query)"
        Else
            sql = "UPDATE QueryDB SET " & "DBTableNumber = @DBTableNumber, SelectorUpdate = @SelectorUpdate,QueryName=@QueryName,Query=@Query " & _
                  "WHERE " & "QueryName" & " = @QueryName AND DBTableNumber = @DBTableNumber"
        End If

        ' This local string hides the field of the same name and always points at the Inventory
        ' file, whatever table is open.
        Dim conStringPath As String = pubConnectionWithFolder & pubTrainMode & "Inventory.db3" & ";busy_timeout=1000"

        Dim conn As New SQLiteConnection(conStringPath)
        conn.Open()

        Dim comm As SQLiteCommand = New SQLiteCommand(sql, conn)
        ' Saved queries are keyed by WhichDBTable and the name, so the same name can exist once
        ' for each table.
        comm.Parameters.AddWithValue("@DBTableNumber", WhichDBTable)
        comm.Parameters.AddWithValue("@SelectorUpdate", 0)
        comm.Parameters.AddWithValue("@QueryName", clssmyinput)
        comm.Parameters.AddWithValue("@Query", pubSQLMade)

        Try
            comm.ExecuteNonQuery()
            comm.Dispose()
        Catch err As Exception
            MessageBox.Show(err.Message & vbCrLf & vbCrLf & "At:   REOne-25 ", "BriraRo Error Message")
            Return
        Finally
            conn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Returns "" when a QueryDB row matches the current table number and clssmyinput, and "Error"
    ''' otherwise. Any exception, including a failure to open or read, also gives "Error".
    ''' </summary>
    Private Function CheckIfQueryExists() As String
        Dim sql As String = ""
        Dim tq As String = ""


        sql = "SELECT * FROM QueryDB WHERE DBTableNumber = @DBTableNumber AND QueryName = @QueryName"

        Dim conStringPath As String = pubConnectionWithFolder & pubTrainMode & "Inventory.db3" & ";busy_timeout=1000"
        Dim con1 As New SQLiteConnection(conStringPath)

        Dim comm As SQLiteCommand = New SQLiteCommand(sql, con1)
        comm.Parameters.AddWithValue("@DBTableNumber", CStr(WhichDBTable))
        comm.Parameters.AddWithValue("@QueryName", clssmyinput)
        con1.Open()

        Dim datareader As SQLiteDataReader
        datareader = comm.ExecuteReader()
        Try
            ' When no row matches, Read returns False and reading QueryName throws, so the catch
            ' returns "Error". The Finally closes the reader and the connection on both paths.
            datareader.Read()
            tq = NulltoEmpty(datareader.Item("QueryName"))
            Return ""
        Catch ex As Exception
            Return "Error"
        Finally
            datareader.Close()
            con1.Close()
        End Try


    End Function

    ''' <summary>
    ''' Runs the pwtest(98, 0) check, offers an unsaved-change prompt and a backup, opens zSQLmaker
    ''' in update mode (byte 1), then executes the SQL it returns against the open table's database
    ''' and reloads.
    ''' </summary>
    Private Sub ExecuteUpdateQueryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExecuteUpdateQueryToolStripMenuItem.Click
        ' pwtest returning 1 stops the handler before any dialog opens.
        If pwtest(98, 0) = 1 Then Exit Sub

        If clssChangeWasMade = 1 Then
            If questionSave() Then Exit Sub
        End If

        ' Yes opens the Backup dialog first; No goes straight on to the query builder.
        If MessageBox.Show("Update Querys make changes to your data.  Select YES to first backup your data.", "Be Safe. Backup First!", _
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = _
                             Windows.Forms.DialogResult.Yes Then

            Backup.ShowDialog()
            Backup.Dispose()

        End If

        PassBackFromFormString = WhichDBName
        PassBackFromFormByte = 1 ' Send to SQLmaker Form Update Queries Optional

        zSQLmaker.ShowDialog()
        zSQLmaker.Dispose()

        ' 12 comes back when no update query is to be run, and nothing is executed.
        If PassBackFromFormByte = 12 Then Exit Sub

        ' 0 matches neither case in ExecuteQuery, so the SQL left in pubSQLMade by zSQLmaker is
        ' the one that runs.
        ExecuteQuery(0)         ' No Prebuilt Query 
    End Sub

    ''' <summary>
    ''' Executes pubSQLMade as a non-query on the open table's database. An error is reported, and
    ''' the Finally still closes the connection after the Return.
    ''' </summary>
    Private Sub RunUpdateQuery()
        Dim sql As String = pubSQLMade
        ' Uses the form's connection string, so the statement runs against the same file as the
        ' loaded table.
        Dim conn As New SQLiteConnection(connectionString)
        conn.Open()
        Dim comm As SQLiteCommand = New SQLiteCommand(sql, conn)
        Try
            comm.ExecuteNonQuery()
            comm.Dispose()
        Catch err As Exception
            MessageBox.Show(err.Message & vbCrLf & vbCrLf & "At:   REOne-26 ", "BriraRo Error Message")
            Return
        Finally
            conn.Close()
        End Try
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        zPrintDGV.Print_DataGridView(dgv)
    End Sub

    ''' <summary>
    ''' Jumps to the last grid row, which is the new-row line when adding is allowed. It does
    ''' nothing when there are fewer than two rows.
    ''' </summary>
    Private Sub GoToToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoToToolStripMenuItem.Click
        If dgv.RowCount < 2 Then Exit Sub
        dgv.FirstDisplayedScrollingRowIndex = dgv.RowCount - 1
        dgv.CurrentCell = dgv.Rows(dgv.RowCount - 1).Cells(0)

    End Sub

    Private Sub GoToFirstRecordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoToFirstRecordToolStripMenuItem.Click
        If dgv.RowCount < 2 Then Exit Sub
        dgv.FirstDisplayedScrollingRowIndex = 0
        dgv.CurrentCell = dgv.Rows(0).Cells(0)

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStrip1_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        ' The grid's ClipboardCopyMode is Disable outside export, so these items copy only while a
        ' cell is being edited.
        If TypeOf ActiveControl Is TextBoxBase AndAlso CType(ActiveControl, TextBoxBase).SelectionLength > 0 Then CType(ActiveControl, TextBoxBase).Copy()

    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click

        ' Pastes only while a cell editor's text box is active; elsewhere nothing happens.
        If TypeOf ActiveControl Is TextBoxBase Then CType(ActiveControl, TextBoxBase).Paste()

    End Sub

    Private Sub GoToFirstRecordToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoToFirstRecordToolStripMenuItem1.Click
        GoToFirstRecordToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click

        If TypeOf ActiveControl Is TextBoxBase AndAlso CType(ActiveControl, TextBoxBase).SelectionLength > 0 Then CType(ActiveControl, TextBoxBase).Cut()

    End Sub

    Private Sub CopyToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem1.Click

        If TypeOf ActiveControl Is TextBoxBase AndAlso CType(ActiveControl, TextBoxBase).SelectionLength > 0 Then CType(ActiveControl, TextBoxBase).Copy()


    End Sub

    Private Sub CutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem1.Click

        If TypeOf ActiveControl Is TextBoxBase AndAlso CType(ActiveControl, TextBoxBase).SelectionLength > 0 Then CType(ActiveControl, TextBoxBase).Cut()

    End Sub

    Private Sub PasteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem1.Click

        If TypeOf ActiveControl Is TextBoxBase Then CType(ActiveControl, TextBoxBase).Paste()

    End Sub

    Private Sub RefreshResetDBTableToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshResetDBTableToolStripMenuItem.Click

        RefreshToolStripMenuItem_Click(sender, e)

    End Sub

    Private Sub DeleteCurrentRowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteCurrentRowToolStripMenuItem.Click
        ToolStripMenuItem3_Click(sender, e)

    End Sub

    Private Sub GoToLastRecordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoToLastRecordToolStripMenuItem.Click

        GoToToolStripMenuItem_Click(sender, e)

    End Sub

    Private Sub SumAddCurrentColumnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SumAddCurrentColumnToolStripMenuItem.Click

        SumCurrentColumnToolStripMenuItem_Click(sender, e)

    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click

        SaveToolStripMenuItem_Click(sender, e)

    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click

        zPrintDGV.Print_DataGridView(dgv)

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

    Private Sub FindToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindToolStripMenuItem.Click


        Dim forbid As Byte
        Dim Myref As String = ""
        Dim s As String

        s = InputBox(vbLf & vbLf & vbLf & vbLf & "Enter Characters to Find: ", "Search for Match")
        If s = "" Then Exit Sub
        Myref = UCase(s)

        forbid = 0

        Dim cnt1 As Integer = 0
        Do While cnt1 < dgv.Rows.Count
            Dim cnt2 As Integer = 0
            Do While cnt2 < dgv.Rows(cnt1).Cells.Count

                Dim aCell As DataGridViewCell = dgv.Rows(cnt1).Cells(cnt2)

                If ((Not (aCell.Value Is DBNull.Value)) Or False) Then

                    If InStr(UCase(aCell.Value), Myref) Then
                        dgv.CurrentCell = dgv.Rows(cnt1).Cells(cnt2)
                        If MessageBox.Show("Find Next Occurrence?", _
                              "Found:  " & s, MessageBoxButtons.YesNo, _
                       MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                            forbid = 1
                            cnt1 = dgv.Rows.Count - 1
                            cnt2 = dgv.Rows(cnt1).Cells.Count

                        End If

                    End If
                End If

                cnt2 += 1
            Loop

            cnt1 += 1
        Loop

        If forbid = 0 Then
            MessageBox.Show("Search complete!", s & "")
        End If

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Tables 4, 5 and 7 skip the unsaved-change prompt. Every close that is not cancelled unbinds
    ''' the grid, clears ds, calls PutStandby(2) and disposes the adapter and DataSet.
    ''' </summary>
    Private Sub zMainDBForm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Not WhichDBTable = 4 And Not WhichDBTable = 5 And Not WhichDBTable = 7 Then
            Try
                ' Moving the current cell ends any edit in progress, so a value still being typed
                ' reaches CellValueChanged before the flag is tested. Errors such as having no
                ' rows are ignored.
                dgv.CurrentCell = dgv.Rows(dgv.FirstDisplayedScrollingRowIndex).Cells(0)
            Catch
            End Try
            If clssChangeWasMade = 1 Then
                If MessageBox.Show("Changes will be lost, do you want to Exit anyway?", _
                            "Changes Have Not Been Saved", MessageBoxButtons.YesNo, _
                       MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    ' Cancelling the close leaves the form, its data and the adapter as they were.
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If

        Try
            dgv.DataSource = Nothing
            ds.Reset()
            ' PutStandby(2) runs on every close that goes through, including for tables that never
            ' reached the PutStandby(7) and (11) calls in Load.
            PutStandby(2)
        Catch ex As Exception
        Finally
            adapter.Dispose()
            ds.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Saves without the "saved" message (byte 12), clears the byte and closes. Save's Finally has
    ''' already cleared the change flag, so the close does not prompt.
    ''' </summary>
    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click
        PassBackFromFormByte = 12
        SaveToolStripMenuItem_Click(sender, e)
        PassBackFromFormByte = 0
        Me.Close()
    End Sub

    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick

    End Sub

    ''' <summary>
    ''' Empty input becomes "" or "0" according to the column code. Non-numbers in numeric columns
    ''' are replaced with "0" and the edit is cancelled. Tables 1, 2, 3, 9 and 11 then check the
    ''' text length against GetLength.
    ''' </summary>
    Private Sub dgv_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgv.CellValidating

        Dim intCurrentRow As Integer = dgv.CurrentRow.Index
        ' Only the stored cell value is set; the edit itself goes on, and the empty text is what
        ' CellEndEdit sees next.
        If String.IsNullOrEmpty(e.FormattedValue.ToString) Then
            If ColumnDataType(e.ColumnIndex) = 0 Then
                dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
            Else
                dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "0"
            End If

        ElseIf Not IsNumeric(e.FormattedValue.ToString) Then
            ' Text columns (code 0) accept any text, and only numeric codes reach the error.
            If Not ColumnDataType(e.ColumnIndex) = 0 Then
                dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "0"
                dgv.Rows(e.RowIndex).ErrorText = "Must be a numeric data type."
                MessageBox.Show("Please Enter a numeric value.", _
                 "Not a Number", MessageBoxButtons.OK, _
              MessageBoxIcon.Error)
                ' Esc makes the grid drop the typed text once this handler returns, and e.Cancel
                ' keeps the focus in the cell in the meantime.
                System.Windows.Forms.SendKeys.Send("{Esc}")
                e.Cancel = True
                Exit Sub
            End If

        End If

        ' Only the tables that AssignValidations fills get a length check.
        If WhichDBTable = 1 Or WhichDBTable = 2 Or WhichDBTable = 3 Or WhichDBTable = 9 Or WhichDBTable = 11 Then
            Dim s As String = ""
            Dim lmax As Integer
            Dim lthis As Integer

            ' The length is measured on the value being validated: ending the edit here would validate it again.
            Dim columnIndex As Integer = dgv.CurrentCell.ColumnIndex
            lmax = GetLength(dgv.Columns(columnIndex).Name)
            ' 0 means the column has no entry in VS, so its length is not limited.
            If lmax = 0 Then Exit Sub
            s = e.FormattedValue.ToString
            lthis = Len(s)

            ' For example, 19 characters typed into ProductCode on Products, where the limit is
            ' 18, are refused and the cell goes back to its old value.
            If lthis > lmax Then
                dgv.CurrentRow.Cells(dgv.Columns(columnIndex).Name).ErrorText = "Length Exceeded"
                MessageBox.Show("Field Size Limit for " & dgv.Columns(columnIndex).Name & " = " & lmax.ToString,
                  "Length Exceeded", MessageBoxButtons.OK, _
               MessageBoxIcon.Error)
                e.Cancel = True
                System.Windows.Forms.SendKeys.Send("{Esc}")
                dgv.CurrentRow.Cells(dgv.Columns(columnIndex).Name).ErrorText = ""
            End If

        End If


    End Sub

    ''' <summary>
    ''' Clears any row error from validation and puts "0" into a numeric cell still holding a
    ''' non-number, DBNull included, after the edit ends.
    ''' </summary>
    Private Sub dvg_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellEndEdit

        dgv.Rows(e.RowIndex).ErrorText = String.Empty
        If Not (ColumnDataType(e.ColumnIndex) = 0) And Not IsNumeric(dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
            dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "0"
        End If

    End Sub

    Private Sub dgv_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles dgv.DataError
        ' Mono parses the edited text before CellValidating runs, so an emptied or non-number numeric
        ' cell comes here instead: it gets CellValidating's check.
        Dim typed As String = dgv(e.ColumnIndex, e.RowIndex).EditedFormattedValue.ToString
        ' Leaves the error to the grid's normal handling for text columns and for input that does
        ' parse. Only empty or non-numeric text in a numeric column is handled here.
        If ColumnDataType(e.ColumnIndex) = 0 Or (typed <> "" And IsNumeric(typed)) Then Exit Sub
        dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "0"
        ' An emptied cell just becomes 0 quietly; only real non-numbers bring up the message.
        If typed <> "" Then
            dgv.Rows(e.RowIndex).ErrorText = "Must be a numeric data type."
            MessageBox.Show("Please Enter a numeric value.", "Not a Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        dgv.CancelEdit()
    End Sub

    Private Sub dgv_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.CurrentCellChanged
        ' Mono's grid, adding a row itself on its new-row line, saves a blank row with it and keeps the next
        ' row typed unbound: the row is added to the table here instead, with the new-row line off meanwhile.
        If dgv.NewRowIndex < 0 Or dgv.CurrentCellAddress.Y <> dgv.NewRowIndex Or Type.GetType("Mono.Runtime") Is Nothing Then Exit Sub
        ' The column is remembered so that the cursor stays in the same column on the new row.
        Dim column As Integer = dgv.CurrentCellAddress.X
        ' Adding is switched off while the row is added so that the grid does not treat the insert
        ' as one of its own new-row entries; it is switched back on straight after.
        dgv.AllowUserToAddRows = False
        ds.Tables(0).Rows.Add(ds.Tables(0).NewRow())
        dgv.AllowUserToAddRows = True
        ' The added row sits just above the new-row line. Moving there raises this handler again,
        ' but Y then differs from NewRowIndex and it exits.
        dgv.CurrentCell = dgv.Rows(dgv.NewRowIndex - 1).Cells(column)
    End Sub

    Private Sub dgv_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgv.MouseDown
        ' A click on the new-row line moves the table's position to the last row before the row is entered, and Mono's
        ' grid then adds a row of its own that the handler above cancels without end: the last row is entered first, as
        ' the Down key leaves it.
        If dgv.NewRowIndex > 0 AndAlso dgv.HitTest(e.X, e.Y).RowIndex = dgv.NewRowIndex AndAlso Type.GetType("Mono.Runtime") IsNot Nothing Then
            dgv.CurrentCell = dgv.Rows(dgv.NewRowIndex - 1).Cells(Math.Max(dgv.CurrentCellAddress.X, 0))
        End If
    End Sub

    Private Sub dgv_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.ClientSizeChanged


    End Sub

    Private Sub dgv_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgv.RowValidating

    End Sub

    Private Sub dgv_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dgv.Validating

    End Sub

    ''' <summary>
    ''' Prepares the grid for saving: it commits the current edit, deletes added rows that are still
    ''' all DBNull, and turns every remaining DBNull cell into "" or "0" by column code. Errors are
    ''' swallowed, so the save goes on regardless.
    ''' </summary>
    Private Sub LookForNulls()
        Dim downorder As Byte = 0

        Try
            ' Moving the current cell away from row 0 and back forces the grid to end the edit on
            ' the top row. The last row with data is taken, not the new-row line.
            If dgv.CurrentCell.RowIndex = 0 And dgv.Rows.Count > 1 Then
                dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - If(dgv.AllowUserToAddRows, 2, 1)).Cells(0)
                Application.DoEvents()
                dgv.CurrentCell = dgv.Rows(0).Cells(0)
            End If
            ' SendKeys queues the key for the focused control, and DoEvents lets the grid act on
            ' it before the next step.
            System.Windows.Forms.SendKeys.Send("{UP}")
            Application.DoEvents()

            ' Moving to another column of the same row ends the edit there; column 1 is used when
            ' already in column 0, which assumes at least two columns.
            If dgv.CurrentCellAddress.X <> 0 Then
                dgv.CurrentCell = dgv.Rows(dgv.CurrentCellAddress.Y).Cells(0)
            Else
                dgv.CurrentCell = dgv.Rows(dgv.CurrentCellAddress.Y).Cells(1)
            End If

            ' Rows added on the new-row line (dgv_CurrentCellChanged) and left empty are not saved; with no
            ' current cell the grid does not step onto the new-row line as they go.
            dgv.CurrentCell = Nothing
            For Each row As DataRow In ds.Tables(0).Select("", "", DataViewRowState.Added)
                If row.ItemArray.All(Function(v) IsDBNull(v)) Then row.Delete()
            Next

            ' Only the grid's rows are walked. The deleted blank rows are no longer shown, so they
            ' are not filled.
            Dim momo1 As Integer = 0
            Do While momo1 < dgv.Rows.Count
                Dim momo2 As Integer = 0
                Do While momo2 < dgv.Rows(momo1).Cells.Count

                    Dim aCell As DataGridViewCell = dgv.Rows(momo1).Cells(momo2)

                    ' For example, a null Quantity (code 2) becomes "0" and a null Location (code
                    ' 0) becomes "". Either one sets downorder so that a Down key follows.
                    If ((aCell.Value Is DBNull.Value) Or False) Then
                        If ColumnDataType(momo2) = 0 Then
                            dgv.Rows(momo1).Cells(momo2).Value = ""
                            downorder = 1
                        Else
                            dgv.Rows(momo1).Cells(momo2).Value = "0"
                            downorder = 1
                        End If
                    End If
                    momo2 += 1
                Loop
                momo1 += 1
            Loop

        Catch
        Finally
            ' The queued Down key moves off the row and makes the grid push the filled values into
            ' the DataTable before Update runs.
            If downorder = 1 Then
                System.Windows.Forms.SendKeys.Send("{DOWN}")
                Application.DoEvents()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Sets BarCodeQuantity to 0 on every Products row and reloads; an unsaved-change prompt comes
    ''' first.
    ''' </summary>
    Private Sub ClearBarCodeLabelsColumnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearBarCodeLabelsColumnToolStripMenuItem.Click
        If clssChangeWasMade = 1 Then
            If questionSave() Then Exit Sub
        End If

        ExecuteQuery(1)    '   clear BarCodeLabels
    End Sub

    Private Sub ClearPromortionalOnOffColumnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearPromortionalOnOffColumnToolStripMenuItem.Click
        If clssChangeWasMade = 1 Then
            If questionSave() Then Exit Sub
        End If


        ExecuteQuery(2)    '   clear PromotionalOnOff
    End Sub
    ''' <summary>
    ''' fromwhere 1 and 2 load fixed Products updates into pubSQLMade; any other value runs whatever
    ''' pubSQLMade already holds. The default SELECT for the table is then restored and the grid
    ''' reloaded.
    ''' </summary>
    Private Sub ExecuteQuery(ByVal fromwhere As Byte)

        Select Case fromwhere
            Case 1
                pubSQLMade = "UPDATE Products SET BarCodeQuantity=0"
            Case 2
                pubSQLMade = "UPDATE Products SET PromotionalOnOff=0"
        End Select
        ' Runs against connectionString. The two fixed updates are only offered on Products, where
        ' that is the Inventory file.
        RunUpdateQuery()
        ds.Reset()
        dgv.DataSource = Nothing
        ' After an update query the grid goes back to the full table, and pubSQLMade now shows
        ' that SELECT rather than the update.
        sql = "SELECT * FROM " & WhichDBName
        pubSQLMade = sql
        GetUpdate3()
    End Sub

    ''' <summary>
    ''' Products is sent to another form for new records. For other tables the cursor jumps to the
    ''' last grid row, the new-row line when adding is allowed, so typing starts a new row.
    ''' </summary>
    Private Sub ToolStripMenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem13.Click
        If WhichDBTable = 1 Then
            MessageBox.Show("Use the Add New Records Form (FILE, then ADD NEW PRODUCTS) on " & _
                     "the Main Office Screen to add new products.", _
                             "BriraRo Plus", MessageBoxButtons.OK, _
                         MessageBoxIcon.Information)
            Exit Sub

        End If
        dgv.FirstDisplayedScrollingRowIndex = dgv.RowCount - 1
        dgv.CurrentCell = dgv.Rows(dgv.RowCount - 1).Cells(0)
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ToolStripMenuItem13_Click(sender, e)
    End Sub

    Private Sub SelectPrinterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectPrinterToolStripMenuItem.Click

    End Sub
    Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Any committed cell change, including values set in code by validation or LookForNulls, marks
    ''' the grid as unsaved.
    ''' </summary>
    Private Sub dgv_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellValueChanged
        clssChangeWasMade = 1

    End Sub

    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        ' The new-row line is not counted. For example, 10 grid rows with adding allowed reports
        ' 9.
        MessageBox.Show("There are " & If(dgv.NewRowIndex >= 0, dgv.Rows.Count - 1, dgv.Rows.Count) & " records (rows) in this database table (records returned if a Query).", _
                             "BriraRo Plus", MessageBoxButtons.OK, _
                         MessageBoxIcon.Information)
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        GoToToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub dgv_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellValidated

    End Sub

    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        OpenSaveReportQueryToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        SumCurrentColumnToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        GoToFirstRecordToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ReportQueriesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportQueriesToolStripMenuItem.Click

    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        FindToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub AboutBriraRoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutBriraRoToolStripMenuItem.Click
        AboutBox1.ShowDialog()
        AboutBox1.Dispose()
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click

    End Sub

    Private Sub BriraRoPDFManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BriraRoPDFManualToolStripMenuItem.Click

        HelpMe(0)
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        HelpMe(0)
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        RefreshToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        SortCurrentColumnToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Rebuilds the default SQL from WhichDBTable, which also throws away any report query, clears
    ''' ds and reloads. Unsaved edits are lost.
    ''' </summary>
    Private Sub Reset()
        ' ConnectToTable also resets pubSQLMade and the window title to match the default view.
        ConnectToTable()
        ds.Reset()
        dgv.DataSource = Nothing
        GetUpdate3()
    End Sub

    Private Sub ToolStripMenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem16.Click

    End Sub
    ''' <summary>
    ''' Exports through the clipboard. It selects everything (mode 0) or keeps the current selection
    ''' (mode 1), copies it as CSV text, writes the file and restores whatever was on the clipboard
    ''' before.
    ''' </summary>
    Private Sub SaveDataGridViewToCSV(ByVal filename As String, ByVal AllorHighOnly As Byte)

        ' Select all the cells
        ' Copy (set clipboard)
        ' Paste (get clipboard)
        Dim currentClipboardContent As IDataObject = Clipboard.GetDataObject()
        Try
            Cursor.Current = Cursors.WaitCursor
            ' With sys(90) at 0, header text is included and row headers are hidden; otherwise the
            ' copy has no header text.
            If sys(90) = 0 Then
                dgv.RowHeadersVisible = False
                dgv.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText

            Else
                dgv.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
            End If
            ' With mode 1, whatever cells the user already selected are exported.
            If AllorHighOnly = 0 Then
                dgv.SelectAll()
            End If

            ' Mono also copies the selected cells of hidden columns, and the hidden row headers as an empty first field.
            For Each cell As DataGridViewCell In dgv.SelectedCells.Cast(Of DataGridViewCell)().Where(Function(c) Not c.Visible).ToList() : cell.Selected = False : Next
            ' GetClipboardContent builds the data from the selected cells in the copy mode set
            ' above.
            Clipboard.SetDataObject(dgv.GetClipboardContent())

            'If your cursor isn't in the max column then the min column will header still show, even when you used SelectAll()
            'copy content to csv file.
            Dim csv As String = Clipboard.GetText(TextDataFormat.CommaSeparatedValue)
            ' Removes one leading comma from each line. For example, ",Code,Name" becomes
            ' "Code,Name". This runs only when the text starts with a comma and row headers are
            ' hidden.
            If Not dgv.RowHeadersVisible AndAlso csv.StartsWith(",") Then csv = System.Text.RegularExpressions.Regex.Replace(csv, "(?m)^,", "")
            File.WriteAllText(filename, csv)

            dgv.ClearSelection()
            dgv.RowHeadersVisible = True

            MessageBox.Show("Exported data saved to:  " & filename, _
                       "Export Completed", MessageBoxButtons.OK, _
                      MessageBoxIcon.Information)


        Catch ex As Exception
            dgv.ClearSelection()
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "At:   REOne-27 ", "BriraRo Error Message")

        Finally
            If dgv.RowHeadersVisible = False Then dgv.RowHeadersVisible = True
            ' The old clipboard is put back only when there was one; without prior content the
            ' export text stays on the clipboard.
            If Not currentClipboardContent Is Nothing Then
                Clipboard.SetDataObject(currentClipboardContent)
                Cursor.Current = Cursors.Default
            End If
        End Try
    End Sub

    Private Sub ExportAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportAllToolStripMenuItem.Click
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            SaveDataGridViewToCSV(SaveFileDialog1.FileName, 0)
        End If

    End Sub

    Private Sub ExportSelectedOnlyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportSelectedOnlyToolStripMenuItem.Click
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            SaveDataGridViewToCSV(SaveFileDialog1.FileName, 1)
        End If
    End Sub

    ''' <summary>
    ''' Fills VS/VN with the column names and maximum lengths for the open table and sets
    ''' HowManyTextColumns to the last index used. Other tables leave the arrays as they were.
    ''' </summary>
    Private Sub AssignValidations()

        'create length validations for text/string columns in order to restrict data entry
        If WhichDBTable = 1 Then   'Products
            VS(0) = "ProductCode" : VN(0) = 18
            VS(1) = "DescriptionOne" : VN(1) = 25
            VS(2) = "DescriptionTwo" : VN(2) = 25
            VS(3) = "DepartmentName" : VN(3) = 25
            VS(4) = "SalesUnit" : VN(4) = 2
            VS(5) = "SKU" : VN(5) = 18
            VS(6) = "VendorCode" : VN(6) = 30
            VS(7) = "Location" : VN(7) = 30
            VS(8) = "DateLastSale" : VN(8) = 10
            VS(9) = "CarryAlongItem" : VN(9) = 18
            VS(10) = "OpenText1" : VN(10) = 50
            VS(11) = "OpenText2" : VN(11) = 50
            VS(12) = "CashierID" : VN(12) = 20
            VS(13) = "QtyCode" : VN(13) = 18
            VS(14) = "ProductImage" : VN(14) = 20
            ' 14 means entries 0 to 14, the 15 columns above.
            HowManyTextColumns = 14
        End If
        If WhichDBTable = 2 Then   'Customers  
            VS(0) = "CustomerCode" : VN(0) = 25
            VS(1) = "LastName" : VN(1) = 25
            VS(2) = "FirstName" : VN(2) = 20
            VS(3) = "Company" : VN(3) = 30
            VS(4) = "Address" : VN(4) = 30
            VS(5) = "City" : VN(5) = 15
            VS(6) = "State" : VN(6) = 15
            VS(7) = "PostalCode" : VN(7) = 15
            VS(8) = "Phone" : VN(8) = 20
            VS(9) = "Email" : VN(9) = 50
            VS(10) = "DateLastTrans" : VN(10) = 10
            VS(11) = "TaxXID" : VN(11) = 30
            VS(12) = "PriceCode" : VN(12) = 1
            VS(13) = "HeadingCode" : VN(13) = 25
            VS(14) = "Message" : VN(14) = 40
            HowManyTextColumns = 14
        End If

        If WhichDBTable = 3 Then   'Employee
            VS(0) = "CashierID" : VN(0) = 20
            VS(1) = "LastName" : VN(1) = 25
            VS(2) = "FirstName" : VN(2) = 15
            VS(3) = "ReceiptName" : VN(3) = 15
            VS(4) = "Password" : VN(4) = 50
            HowManyTextColumns = 4
        End If

        If WhichDBTable = 9 Then   'Customer Accounts
            VS(0) = "CustomerCode" : VN(0) = 25
            VS(1) = "LastName" : VN(1) = 25
            VS(2) = "FirstName" : VN(2) = 20
            VS(3) = "TransactionDate" : VN(3) = 10
            VS(4) = "ProductCode" : VN(4) = 18
            VS(5) = "Reference" : VN(5) = 35
            HowManyTextColumns = 5
        End If

        If WhichDBTable = 11 Then   'Touch Addl Info
            VS(0) = "Level" : VN(0) = 1
            VS(1) = "ProductCode" : VN(1) = 18
            VS(2) = "Text" : VN(2) = 50
            VS(3) = "Image" : VN(3) = 25
            HowManyTextColumns = 3
        End If


    End Sub

    Private Sub ToolStripMenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem14.Click
        ToolStripMenuItem13_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Returns the limit for the first VS entry equal to FieldName within indexes 0 to
    ''' HowManyTextColumns, or 0 when none matches. For example, "SalesUnit" on Products gives 2.
    ''' </summary>
    Private Function GetLength(ByVal FieldName As String) As Integer
        Dim TheMax As Integer = 0
        For i As Integer = 0 To HowManyTextColumns
            If VS(i) = FieldName Then
                TheMax = VN(i)
                Exit For
            End If
        Next
        Return TheMax
    End Function

    ''' <summary>
    ''' Replaces the grid with a Products list ordered by vendor, only for rows with TypeCode 0.
    ''' pubSQLMade is left unchanged.
    ''' </summary>
    Private Sub ToolStripMenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem17.Click
        If clssChangeWasMade = 1 Then
            If questionSave() Then Exit Sub
        End If


        ds.Reset()
        dgv.DataSource = Nothing
        sql = "SELECT VendorCode,ProductCode,DescriptionOne,SalesUnit,CurrentCost,InventoryQuantity,ReorderQtyPoint,ReorderUpTo,OrderInQuantityOf,DueIn,SKU FROM Products WHERE TypeCode=0 ORDER BY VendorCode,ProductCode "
        GetUpdate3()
    End Sub
    ''' <summary>
    ''' Finds the first substring in pubSQLMade whose two dashes are three characters apart, treats
    ''' the 10 characters from four before the first dash as the date, and swaps in the text
    ''' returned by zCommission before reloading.
    ''' </summary>
    Private Sub dateChange()
        Dim newDate As String
        Dim oldDate As String
        Dim pos1 As Integer
        Dim pos2 As Integer

        newDate = pubSQLMade
        pos1 = 0
        pos2 = 0

        ' Both positions are zero-based. For example, if the year starts at index 20, pos1 is 24
        ' and pos2 is 27.
        pos1 = newDate.IndexOf("-")
        pos2 = newDate.IndexOf("-", pos1 + 1)

        ' A gap of exactly 3 fits the two-digit middle part of a YYYY-MM-DD value; anything else
        ' counts as no date.
        If pos1 = -1 Or pos2 = -1 Or Not ((pos2 - pos1) = 3) Then
            MessageBox.Show("No Date was found in the current SQL Statement.", _
                               "No Date", MessageBoxButtons.OK, _
                                                 MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Mid is one-based, so pos1 - 3 (21 in the example) is the same character as zero-based
        ' index 20, where the year starts.
        oldDate = Mid(newDate, pos1 - 3, 10)

        PassBackFromFormString = "The Date in the current Query is:  " & oldDate

        PassBackFromFormByte = 0

        zCommission.ShowDialog()


        ' An empty answer from the dialog leaves the query and the grid untouched.
        If PassBackFromFormString = "" Then
            Exit Sub
        End If

        ' Left keeps the pos1 - 4 characters before the year (20 in the example), and Right drops
        ' the first pos2 + 3 characters (30), i.e. everything up to the end of the old date. Only
        ' the first date in the SQL is replaced.
        newDate = Microsoft.VisualBasic.Left(newDate, pos1 - 4) & PassBackFromFormString & Microsoft.VisualBasic.Right(newDate, Len(newDate) - (pos2 + 3))

        pubSQLMade = newDate

        ds.Reset()
        dgv.DataSource = Nothing

        sql = pubSQLMade
        GetUpdate3()

    End Sub

    Private Sub ToolStripMenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem18.Click
        dateChange()
    End Sub

    Private Sub dgv_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv.KeyDown


    End Sub

    Private Sub EditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripMenuItem.Click

    End Sub

    Private Sub dgv_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgv.MouseWheel

        dgv.EndEdit()

    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        ' Each step is 2 points, and sizes stay between 6 and 24. A step past either end only
        ' beeps.
        If pubGridFont >= 24 Then
            Beep()
        Else
            Cursor.Current = Cursors.WaitCursor
            dgv.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells
            pubGridFont = pubGridFont + 2

            dgv.Font = New System.Drawing.Font("Arial", pubGridFont, FontStyle.Regular)
            dgv.DefaultCellStyle.Font = dgv.Font
            dgv.RowTemplate.Height = dgv.Font.Height + 9 : For Each row As DataGridViewRow In dgv.Rows : row.Height = dgv.RowTemplate.Height : Next ' Mono sizes rows short of the font and then draws no text
            dgv.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        If pubGridFont <= 6 Then
            Beep()
        Else
            Cursor.Current = Cursors.WaitCursor
            pubGridFont = pubGridFont - 2
            dgv.Font = New System.Drawing.Font("Arial", pubGridFont, FontStyle.Regular)
            dgv.DefaultCellStyle.Font = dgv.Font
            dgv.RowTemplate.Height = dgv.Font.Height + 9 : For Each row As DataGridViewRow In dgv.Rows : row.Height = dgv.RowTemplate.Height : Next ' Mono sizes rows short of the font and then draws no text

            dgv.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        Cursor.Current = Cursors.WaitCursor
        dgv.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells
        dgv.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
        Application.DoEvents()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns True when the user picks Cancel, the default button, meaning the caller must stop
    ''' and keep the edits. OK returns False and lets the caller discard them.
    ''' </summary>
    Public Function questionSave() As Boolean

        If MessageBox.Show("Changes will be lost, Select CANCEL to first Save your data, or OK to continue.",
        "Changes Have Not Been Saved", MessageBoxButtons.OKCancel,
        MessageBoxIcon.Error, MessageBoxDefaultButton.Button2) = DialogResult.Cancel Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' zCommission in date mode (byte 2) returns a start and an end in the two strings.
    ''' ProductHistory is then summed per product between them, both ends included.
    ''' </summary>
    Private Sub ToolStripMenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem19.Click
        PassBackFromFormByte = 2  ' dates
        PassBackFromFormString = ""
        PassBackFromFormString2 = ""

        zCommission.ShowDialog()
        zCommission.Dispose()

        If PassBackFromFormString = "" Then Exit Sub

        ' The aliases TotalQuantity and TotalSalesValue are the names GetUpdate3 checks, so they
        ' get quantity and money formats.
        pubSQLMade = "SELECT ProductCode,DescriptionOne,ROUND(SUM(Quantity),3) AS TotalQuantity,ROUND(SUM(SalesValue),2) as TotalSalesValue FROM ProductHistory "
        ' The dates are compared as text, so the returned strings need the same layout as the
        ' stored TransactionDate values.
        pubSQLMade = pubSQLMade & "WHERE TransactionDate >= '" & PassBackFromFormString & "' AND " & _
                   "TransactionDate <= '" & PassBackFromFormString2 & "' "

        pubSQLMade = pubSQLMade & "Group By ProductCode ORDER BY ProductCode"


        Try
            If pubSQLMade = "" Then Exit Sub

            ds.Reset()
            dgv.DataSource = Nothing

            sql = pubSQLMade

        Catch err As Exception
            MsgBox(err.ToString)
        End Try

        GetUpdate3()

    End Sub

    ''' <summary>
    ''' zFilter leaves its SQL in pubSQLMade; a non-empty value replaces the grid's data.
    ''' </summary>
    Private Sub ToolStripMenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem20.Click
        zFilter.ShowDialog()            ' builds pubSQL statement
        zFilter.Dispose()

        Try
            If pubSQLMade = "" Then Exit Sub

            ds.Reset()
            dgv.DataSource = Nothing

            sql = pubSQLMade

        Catch err As Exception
            MsgBox(err.ToString)
        End Try
        GetUpdate3()

    End Sub

    ''' <summary>
    ''' Reads the product code (column 0), the first description (column 1) and ProductImage from
    ''' the selected row, falling back to the current cell's row, and hands all three to
    ''' zTranstoTouch.
    ''' </summary>
    Private Sub TransferToClickTouchDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferToClickTouchDatabaseToolStripMenuItem.Click
        Dim forbid As Byte = 0
        Dim ProductCode As String
        Dim DescriptionOne As String
        Dim ProductImage As String
        Dim r As Integer

        Try
            ' This throws when no full row is selected or a value is null, and forbid then
            ' switches to the current-row fallback.
            ProductCode = dgv.SelectedRows(0).Cells(0).Value.ToString
            DescriptionOne = dgv.SelectedRows(0).Cells(1).Value.ToString
            ProductImage = dgv.SelectedRows(0).Cells("ProductImage").Value.ToString
        Catch
            forbid = 1
        End Try

        Try

            ' If the fallback also fails, the error is shown and the dialog does not open.
            If forbid = 1 Then
                r = dgv.CurrentCell.RowIndex
                ProductCode = dgv.Rows(r).Cells(0).Value.ToString
                DescriptionOne = dgv.Rows(r).Cells(1).Value.ToString
                ProductImage = dgv.Rows(r).Cells("ProductImage").Value.ToString
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "At:   TranstoTouch ", "BriraRo Error Message")
            Exit Sub
        End Try

        ' The three values travel to zTranstoTouch through the shared strings, which it reads
        ' after opening.
        PassBackFromFormString = ProductCode
        PassBackFromFormString2 = DescriptionOne
        PassBackFromFormString3 = ProductImage

        zTranstoTouch.ShowDialog()       '  Creates pubSQLMade
        zTranstoTouch.Dispose()

    End Sub
End Class
