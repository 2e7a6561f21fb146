' Handles the purchase-order grid form: it writes single PO lines to PO.db3, keeps numeric grid
' columns numeric while the user edits, and runs menu actions that push received quantities, costs
' and due-in amounts from grid rows into the Products table of Inventory.db3. Each database file
' path is built from pubConnection, pubTrainMode and a file name, and each update opens and closes
' its own connection. The row loops pass values to the update helpers through the class fields
' clssReceived, clssCost, clssDueIn and clssProductCode, so these fields must be set before each
' helper call. Reset clears the bound data and calls GetUpdate3, re-adding the current-inventory
' column when pubCIon is 1.
Option Strict Off
Option Explicit On
Imports System.Data.SQLite
Partial Public Class DBMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts one PO line from the pub fields, with QuantityOrdered always set to 1. A failure in
    ''' conn.Open happens before the Try and is not caught here; errors inside the Try show a
    ''' message and are not rethrown.
    ''' </summary>
    Private Sub putPO()
        Dim cmd As SQLiteCommand = Nothing
        Dim conn As SQLiteConnection
        Dim strConnection As String = pubConnection & pubTrainMode & "PO.db3"
        conn = New SQLiteConnection(strConnection)
        Dim sqlQuery As String = "INSERT INTO PO (PONumber,ProductCode,Description,VendorCode,SalesUnit,SKU, QuantityOrdered,CostPerItem) Values (@PONumber,@ProductCode,@Description,@VendorCode,@SalesUnit,@SKU,@QuantityOrdered,@CostPerItem)"
        conn.Open()
        Try
            cmd = New SQLiteCommand(sqlQuery, conn)


            cmd.Parameters.AddWithValue("@PONumber", pubPONumber)
            cmd.Parameters.AddWithValue("@ProductCode", pubPC)
            cmd.Parameters.AddWithValue("@Description", pubDes)
            cmd.Parameters.AddWithValue("@VendorCode", pubVC)
            cmd.Parameters.AddWithValue("@SalesUnit", pubSU)
            cmd.Parameters.AddWithValue("@SKU", pubSKU)
            cmd.Parameters.AddWithValue("@QuantityOrdered", 1)
            cmd.Parameters.AddWithValue("@CostPerItem", pubCost)



            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbLf & " (Save PO Line)", "Error")
        Finally
            cmd.Dispose()
            conn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Runs after an edit ends and repeats the numeric check, so a numeric column cannot be left
    ''' holding non-numeric text once editing finishes.
    ''' </summary>
    Private Sub dgv_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellEndEdit
        'End check of cell when finished.
        'clear any error messages if data entered was good.

        dgv.Rows(e.RowIndex).ErrorText = String.Empty

        'If enter is hit when a blank cell is the current cell, then place a 0 (zero) in cell with error.
        'This is so a numeric value must be in every cell that is a numeric data type
        If Not ColumnDataType(e.ColumnIndex) = 0 And Not IsNumeric(dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
            dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "0"
        End If
    End Sub
    ''' <summary>
    ''' ColumnDataType gives the column's type code, where 0 is text. An empty cell becomes "" in a
    ''' text column and "0" in a numeric one. Text such as "abc" in a numeric column is replaced by
    ''' "0", marked with row error text, reported in a message box, and the edit is cancelled.
    ''' </summary>
    Private Sub dgv_CellValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgv.CellValidating
        'validates cells upon leaving as they are filled
        'is cell empty
        If String.IsNullOrEmpty(e.FormattedValue.ToString) Then 'is empty
            If ColumnDataType(e.ColumnIndex) = 0 Then ' 0 means it is a string
                dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
            Else
                dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "0"
            End If
            Exit Sub
        Else 'cell has a value
            If Not IsNumeric(e.FormattedValue.ToString) Then 'this is NOT a number
                If Not ColumnDataType(e.ColumnIndex) = 0 Then 'if column is numeric datatype produce message
                    dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "0"
                    'if zero is not here we were getting errors likely due to an end sub error. next line
                    'gives a visual clue as to the error. if no error then nothing is displayed in row header .
                    dgv.Rows(e.RowIndex).ErrorText = "Must be a numeric data type."
                    MessageBox.Show("Please Enter a numeric value.", "Not a Number", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    ' Escape is sent and e.Cancel is set so the rejected edit is dropped and focus
                    ' stays on the cell.
                    SendKeys.Send("{Esc}")
                    e.Cancel = True
                    Exit Sub
                Else ' must be an empty String column if datatype is 0 and not empty
                End If
            Else 'this is a number
            End If
            Exit Sub
        End If

    End Sub
    Private Sub dgv_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellValueChanged
        ' Any cell change marks the form as having unsaved changes.
        clssChangeWasMade = 1
    End Sub
    ''' <summary>
    ''' The CurrentInv column is removed first because LookatInventory adds it again after the
    ''' reload whenever pubCIon is 1. The empty Catch covers the case where the column is not
    ''' present.
    ''' </summary>
    Private Sub Reset()
        Try
            dgv.Columns.Remove("CurrentInv")
        Catch ex As Exception

        End Try

        ds.Reset()
        dgv.DataSource = Nothing
        GetUpdate3()
        If pubCIon = 1 Then
            LookatInventory()
        End If
    End Sub

    ''' <summary>
    ''' Adds each row's received quantity (cell 6) to InventoryQuantity for its product code (cell
    ''' 0). Cell 9 records whether a row was already added: for example, received 5 with flag 0 adds
    ''' 5 and sets the flag to 1, so a second run skips that row. The form is then saved and reset.
    ''' </summary>
    Private Sub UpdateInvenotryWithReceivedQuantityToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateInvenotryWithReceivedQuantityToolStripMenuItem.Click

        Dim counter As Integer = 0
        Dim IsAdded As Integer = 0
        Dim Checkit As Decimal = 1
        For Each row As DataGridViewRow In dgv.Rows
            clssReceived = row.Cells(6).Value

            clssProductCode = row.Cells(0).Value
            ' Cell 9 holds the already-added flag; only rows where it is 0 are processed.
            IsAdded = row.Cells(9).Value

            If clssReceived > 0 And IsAdded = 0 Then
                ' UpdateInv reads clssReceived and clssProductCode, so both are set just above. An
                ' exception there is not caught and ends the loop, leaving earlier rows already
                ' updated.
                UpdateInv()

                counter += 1
                row.Cells(6).Style.BackColor = Color.Green
                ' Setting the flag to 1 is what stops a repeated run from adding the same quantity
                ' to inventory twice.
                row.Cells(9).Value = Checkit
            End If


        Next
        MessageBox.Show("Inventories Updated:  " & counter, "Update Count", MessageBoxButtons.OK, MessageBoxIcon.Information)
        'save also
        SaveToolStripMenuItem_Click(sender, e)


        Reset()

    End Sub

    ''' <summary>
    ''' Copies quantity ordered (cell 5) into quantity received (cell 6) on every row.
    ''' </summary>
    Private Sub CopyQuanityOrderedToQuanityReceivedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyQuanityOrderedToQuanityReceivedToolStripMenuItem.Click
        For Each row As DataGridViewRow In dgv.Rows

            row.Cells(6).Value = row.Cells(5).Value

        Next
    End Sub
    ''' <summary>
    ''' Sets quantity received (cell 6) to 0 on every row.
    ''' </summary>
    Private Sub ZeroQuanityReceivedColumnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZeroQuanityReceivedColumnToolStripMenuItem.Click
        For Each row As DataGridViewRow In dgv.Rows

            row.Cells(6).Value = 0

        Next
    End Sub

    ''' <summary>
    ''' Adds clssReceived to the stored InventoryQuantity instead of replacing it, so each call
    ''' raises stock by that amount. There is no Catch, so failures go to the caller.
    ''' </summary>
    Private Sub UpdateInv()
        Dim dircomand As SQLiteCommand
        Dim strUpdateInventory As String
        Dim strConnection As String = pubConnection & pubTrainMode & "Inventory.db3"
        strUpdateInventory = "UPDATE Products SET InventoryQuantity = InventoryQuantity + @InventoryQuantity WHERE ProductCode = @ProductCode"

        Dim CIconnect As New SQLiteConnection(strConnection)
        CIconnect.Open()
        dircomand = New SQLiteCommand(strUpdateInventory, CIconnect)
        Try
            dircomand.Parameters.AddWithValue("@InventoryQuantity", clssReceived)

            dircomand.Parameters.AddWithValue("@ProductCode", clssProductCode)

            dircomand.ExecuteNonQuery()
        Finally
            dircomand.Dispose()
            CIconnect.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites CurrentCost with clssCost for the product in clssProductCode.
    ''' </summary>
    Private Sub Updatecost()
        Dim dircomand As SQLiteCommand
        Dim strUpdateInventory As String
        Dim strConnection As String = pubConnection & pubTrainMode & "Inventory.db3"
        strUpdateInventory = "UPDATE Products SET CurrentCost = @CurrentCost WHERE ProductCode = @ProductCode"

        Dim CIconnect As New SQLiteConnection(strConnection)
        CIconnect.Open()
        dircomand = New SQLiteCommand(strUpdateInventory, CIconnect)
        Try
            dircomand.Parameters.AddWithValue("@CurrentCost", clssCost)

            dircomand.Parameters.AddWithValue("@ProductCode", clssProductCode)

            dircomand.ExecuteNonQuery()
        Finally
            dircomand.Dispose()
            CIconnect.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes each row's cost (cell 4) to the product's CurrentCost. Rows whose cost is 0 or
    ''' negative are left unchanged and are not counted.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click

        Dim counter As Integer = 0
        For Each row As DataGridViewRow In dgv.Rows
            clssCost = row.Cells(4).Value

            clssProductCode = row.Cells(0).Value


            If clssCost > 0 Then
                Updatecost()

                counter += 1

            End If

        Next
        MessageBox.Show("Current Costs Updated:  " & counter, "Update Count", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub
    ''' <summary>
    ''' WhatOne 0 adds clssDueIn to the stored DueIn. Any other value replaces DueIn with clssDueIn.
    ''' </summary>
    Private Sub UpdateDueIn(ByVal WhatOne As Byte)
        Dim dircomand As SQLiteCommand
        Dim strUpdateInventory As String = ""
        Dim strConnection As String = pubConnection & pubTrainMode & "Inventory.db3"
        If WhatOne = 0 Then 'DUE IN PLUS
            strUpdateInventory = "UPDATE Products SET DueIn = DueIn + @DueIn WHERE ProductCode = @ProductCode"
        Else ' WhatOne must be 1 So DueIn = Due In
            strUpdateInventory = "UPDATE Products SET DueIn = @DueIn WHERE ProductCode = @ProductCode"
        End If

        Dim dDueConnect As New SQLiteConnection(strConnection)
        dDueConnect.Open()
        dircomand = New SQLiteCommand(strUpdateInventory, dDueConnect)
        Try
            dircomand.Parameters.AddWithValue("@DueIn", clssDueIn)

            dircomand.Parameters.AddWithValue("@ProductCode", clssProductCode)

            dircomand.ExecuteNonQuery()
        Finally
            dircomand.Dispose()
            dDueConnect.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Adds the outstanding amount, ordered (cell 5) minus received (cell 6), to each product's
    ''' DueIn. For example, 10 ordered and 4 received adds 6. Rows with nothing outstanding, or with
    ''' more received than ordered, are skipped.
    ''' </summary>
    Private Sub ToolStripMenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem19.Click
        Dim counter As Integer = 0
        Dim Quantity As Decimal
        Quantity = 0

        For Each row As DataGridViewRow In dgv.Rows

            clssReceived = row.Cells(6).Value
            Quantity = row.Cells(5).Value
            clssDueIn = Quantity - clssReceived
            clssProductCode = row.Cells(0).Value

            If clssDueIn > 0 Then
                UpdateDueIn(0)
                counter += 1
            End If

        Next
        MessageBox.Show("Due-In's Updated:  " & counter, "Update Count", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Works like the additive due-in update, but DueIn is replaced rather than increased. With 10
    ''' ordered and 4 received, DueIn becomes exactly 6.
    ''' </summary>
    Private Sub ToolStripMenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem20.Click
        Dim counter As Integer = 0
        Dim Quantity As Decimal
        Quantity = 0

        For Each row As DataGridViewRow In dgv.Rows

            clssReceived = row.Cells(6).Value
            Quantity = row.Cells(5).Value
            clssDueIn = Quantity - clssReceived
            clssProductCode = row.Cells(0).Value


            If clssDueIn > 0 Then
                UpdateDueIn(1)
                counter += 1
            End If

        Next
        MessageBox.Show("Due-In's Updated:  " & counter, "Update Count", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub


    ''' <summary>
    ''' Only Yes continues; No and Cancel both leave without deleting.
    ''' </summary>
    Private Sub ToolStripMenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem22.Click
        If MessageBox.Show("Are you sure you want to all items with a zero QuantityOrdered?  " & pubPONumber, "Deleting", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
        Else
            Exit Sub
        End If

        Dim cmd As SQLiteCommand
        Dim conn As SQLiteConnection
        Dim Counter As Integer = 0 ' use all here as its a template. 
        Dim strConnection As String = pubConnection & pubTrainMode & "PO.db3"
        conn = New SQLiteConnection(strConnection)

        ' Deletes only lines of the current PO whose QuantityOrdered is 0; other POs are
        ' untouched.
        Dim sqlQuery As String = "Delete FROM PO WHERE PONumber=@PONumber AND QuantityOrdered=0"
        conn.Open()
        cmd = New SQLiteCommand(sqlQuery, conn)
        cmd.Parameters.AddWithValue("@PONumber", pubPONumber)

        cmd.ExecuteNonQuery()
        cmd.Dispose()
        conn.Close()
        'reload usual things
        'load counter
        Reset()
    End Sub
    ''' <summary>
    ''' Runs the same delete-zero-quantity action as ToolStripMenuItem22, including its
    ''' confirmation.
    ''' </summary>
    Private Sub ToolStripMenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem21.Click
        ToolStripMenuItem22_Click(sender, e)


    End Sub
    ''' <summary>
    ''' Exporting is refused when getExpirationDate returns 1. Otherwise the ExportFields dialog
    ''' runs, and an empty pubpassXportSQL afterward ends the export with the grid unchanged.
    ''' </summary>
    Private Sub ToolStripMenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem16.Click
        Try
            dgv.Columns.Remove("CurrentInv")
        Catch ex As Exception

        End Try
        If getExpirationDate() = 1 Then
            MessageBox.Show("Requires BriraRo Plus Version", "Expired", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else

            ExportFields.ShowDialog()
            ExportFields.Dispose()
            If pubpassXportSQL = "" Then
                Exit Sub
            End If

            'Clear
            ds.Reset()
            dgv.DataSource = Nothing
            ' pubOrderorReceive is set to 2 before GetUpdate3 runs, and the grid is then written
            ' to the chosen CSV file.
            pubOrderorReceive = 2
            GetUpdate3()


            'Show FileDialog

            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                SaveDataGridViewToCSV(SaveFileDialog1.FileName, 0) 'data
            End If


        End If
    End Sub


    ''' <summary>
    ''' Printing needs a report printer. That printer is made the system default for the print, and
    ''' the receipt printer is made default again afterward when one is set.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click, PrintToolStripButton.Click
        Try
            dgv.Columns.Remove("CurrentInv")
        Catch ex As Exception

        End Try
        If pubReportPrinter = "" Then
            MessageBox.Show("Please select a 'Report Printer'in BriraRo at FILE, SELECT REPORT PRINTER", "Report Printer Not Selected", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else

            SetDefaultSystemPrinter(pubReportPrinter)
            Print_DataGridView(dgv)
            If pubReceiptPrinter = "" Then

            Else : SetDefaultSystemPrinter(pubReceiptPrinter)
            End If
        End If
    End Sub


    ''' <summary>
    ''' The change flag is cleared once the form is shown, so only changes after that point leave it
    ''' at 1.
    ''' </summary>
    Private Sub DBMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        clssChangeWasMade = 0
    End Sub


    Private Sub RecordsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecordsToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Sums cost (cell 4) times quantity (cell 5) over all rows. For example, 2.50 × 4 plus 1.25 ×
    ''' 2 gives 12.50. The format adds thousands separators, so 1234.5 shows as 1,234.50. Any error
    ''' during the sum is shown as a message instead of a total.
    ''' </summary>
    Private Sub ToolStripMenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem12.Click
        Dim dTotal As Decimal
        Dim r As Integer
        Try
            Dim lastRow As Integer = dgv.RowCount - 1
            For r = 0 To lastRow
                dTotal = dTotal + (dgv.Rows(r).Cells(4).Value * dgv.Rows(r).Cells(5).Value)
            Next r
            MessageBox.Show(Format(dTotal, "###,###,##0.00"), "PO Total", MessageBoxButtons.OK, MessageBoxIcon.Information)


        Catch ex As Exception
            MessageBox.Show(ex.Message & vbLf & " (PO Total)", "Error")
        End Try

    End Sub


    Private Sub AboutBriraRoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutBriraRoToolStripMenuItem.Click
        About.ShowDialog()
        About.Dispose()
    End Sub

    Sub JiggleHandleOnGrid(ByRef dgv1 As DataGridView)
        'To jiggle the grid's current row.
        ' occasionally needed to avoid an invisible grid
        Dim boolUserToAddRowState As Boolean
        ' The row index is taken before AllowUserToAddRows changes, because changing it can add a
        ' row to the grid.
        Dim intCurrentRowIndex As Integer

        ' The add-rows setting is saved because it is forced on just below.
        boolUserToAddRowState = dgv1.AllowUserToAddRows
        ' Mono cancels a pending row edit when AllowUserToAddRows changes, so it is ended first.
        dgv1.BindingContext(dgv1.DataSource).EndCurrentEdit()
        intCurrentRowIndex = dgv1.CurrentRow.Index

        dgv1.AllowUserToAddRows = True
        dgv1.SuspendLayout()

        ' The current cell moves to the original row's first cell, not by way of the new row: Mono's
        ' grid writes a blank row into the table on leaving it. CurrentRow must not be Nothing here.
        dgv1.CurrentCell = dgv1.Rows(intCurrentRowIndex).Cells(0)

        ' The user's original add-rows setting is restored before layout resumes.
        dgv1.AllowUserToAddRows = boolUserToAddRowState
        dgv1.ResumeLayout()
    End Sub
    Private Sub ToolStripMenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem23.Click
        LookatInventory()

    End Sub
    ''' <summary>
    ''' pubCIon is set to 1 so that Reset adds this column again after a reload. The column is
    ''' read-only and right-aligned.
    ''' </summary>
    Public Sub LookatInventory()

        pubCIon = 1
        ' Initialize the DataGridView column.
        Dim column As DataGridViewColumn = _
            New DataGridViewTextBoxColumn()

        ' Add the new column to the DataGridView.
        With column
            .Name = "CurrentInv"
            .HeaderText = "Current Inventory"
            .ReadOnly = True

        End With
        dgv.Columns.Add(column)
        dgv.Columns("CurrentInv").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        For Each row As DataGridViewRow In dgv.Rows

            Dim GP_Value As String = row.Cells(0).Value

            ' The flag is set to 1 before each lookup and checked afterward. When
            ' CheckifExistsProduct leaves it nonzero, pubCI is shown; when it becomes 0, the cell
            ' is left empty.
            PassBackFromFormByte = 1
            CheckifExistsProduct(GP_Value)
            If Not PassBackFromFormByte = 0 Then
                row.Cells("CurrentInv").Value = pubCI
            End If
        Next


    End Sub
    ''' <summary>
    ''' Runs the same action as ToolStripMenuItem17.
    ''' </summary>
    Private Sub ToolStripMenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem18.Click
        ToolStripMenuItem17_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Both ToolStripMenuItem24 and ToolStripMenuItem25 call Partner.
    ''' </summary>
    Private Sub ToolStripMenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem24.Click
        Partner()
    End Sub

    Private Sub ToolStripMenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem25.Click
        Partner()
    End Sub
End Class
