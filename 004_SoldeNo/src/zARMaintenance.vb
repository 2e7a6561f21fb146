' Shows every customer that has rows in CustomerAccounts with their summed balance, and lets the
' user change those rows: delete one customer's transactions, delete every zero-balance customer,
' collapse older transactions into one brought-forward row, add a charge or payment through
' another form, or open a new account. Each database step builds its own SQLite connection from
' the same shared folder and prefix values and stores it in the shared con field. After a change,
' most handlers call ds.Reset and then getupdate so the grid is rebuilt from the database. Data
' goes to and from the other dialogs through the global PassBackFromForm values.
Imports System.Data.SQLite

Public Class zARMaintenance
    Dim connectionString As String
    Dim con As SQLiteConnection
    Dim adapter As SQLiteDataAdapter
    Dim cmdBuilder As SQLiteCommandBuilder
    ''' <summary>
    ''' Holds the grid's data table; getupdate fills it, so callers must Reset it before calling
    ''' getupdate again or the new rows are added to the old ones.
    ''' </summary>
    Dim ds As New DataSet
    Dim changes As DataSet
    Dim sql As String
    Dim i As Integer
    ''' <summary>
    ''' Set to 1 by getupdate only when the query returns no rows; Load reads it to decide whether a
    ''' first row exists to select.
    ''' </summary>
    Dim subPassback As Byte = 0

    Private Sub zARMaintence_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cleared first so a value from an earlier load cannot stop the first row from being
        ' selected.
        subPassback = 0
        getupdate()
        If subPassback = 0 AndAlso dgv1.Rows.Count > 0 Then
            dgv1.Rows(0).Selected = True
        End If
    End Sub
    ''' <summary>
    ''' Loads the balance list into dgv1 and sets up its columns; the Button handlers depend on this
    ''' column order.
    ''' </summary>
    Private Sub getupdate()
        Dim cin As Integer = 0
        Dim aBalance As Decimal = 0.0
        ' pubTrainMode is joined between the folder and the file name, so its value becomes a
        ' prefix of the database file name.
        connectionString = pubConnectionWithFolder & pubTrainMode & "Inventory.db3" & ";busy_timeout=1000"
        ' Groups by customer code and sums Charge minus Payment, e.g. charges 100 and 20 with a
        ' payment of 50 give a Balance of 70; the inner join lists only customers with at least
        ' one CustomerAccounts row.
        sql = "Select CustomerAccounts.CustomerCode, Customers.LastName as LastName, Customers.FirstName as FirstName, " & _
         " SUM(CAST((CustomerAccounts.Charge - CustomerAccounts.Payment)AS Float)) AS Balance" & _
         " FROM CustomerAccounts Inner Join Customers on CustomerAccounts.CustomerCode=Customers.CustomerCode GROUP BY CustomerAccounts.CustomerCode " & _
         "ORDER BY CustomerAccounts.CustomerCode"
        con = New SQLiteConnection(connectionString)
        Try
            con.Open()
            adapter = New SQLiteDataAdapter(sql, con)

            ' Fill appends to ds.Tables(0) when that table already exists, which is why the
            ' callers reset ds first.
            adapter.Fill(ds)
            con.Close()

            ' Clearing the source first makes the grid rebuild its columns from the new table.
            dgv1.DataSource = Nothing
            dgv1.DataSource = ds.Tables(0)
            ' On an empty result the columns are still set up below, and subPassback tells Load
            ' not to select row 0.
            If dgv1.Rows.Count = 0 Then
                MessageBox.Show("No Accounts Found.")
                subPassback = 1

            End If

            dgv1.Columns(0).HeaderText = "Customer Code"
            dgv1.Columns(0).Width = 120
            dgv1.Columns(1).HeaderText = "Last Name"
            dgv1.Columns(1).Width = 80
            dgv1.Columns(2).HeaderText = "First Name"
            dgv1.Columns(2).Width = 80
            dgv1.Columns(3).HeaderText = "Account Balance"
            dgv1.Columns(3).Width = 80


            ' When sys(140) equals 3 the balance shows three decimals, e.g. 12.5 displays as
            ' 12.500; otherwise it displays as 12.50.
            If sys(140) = 3 Then
                dgv1.Columns(3).DefaultCellStyle.Format = "#0.000"
            Else
                dgv1.Columns(3).DefaultCellStyle.Format = "#0.00"
            End If
            dgv1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgv1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            dgv1.MultiSelect = False

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            con.Close()
        End Try

    End Sub

    Private Sub dgv1_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgv1.CellFormatting
    End Sub
    ''' <summary>
    ''' Removes every CustomerAccounts row for one customer code; the Customers row itself is left
    ''' in place.
    ''' </summary>
    Private Sub DeleteCustARs(ByVal cusCode As String)
        connectionString = pubConnectionWithFolder & pubTrainMode & "Inventory.db3" & ";busy_timeout=1000"
        sql = "Delete FROM CustomerAccounts Where CustomerCode = @CustomerCode"
        con = New SQLiteConnection(connectionString)

        Dim sqlc As SQLiteCommand
        Cursor.Current = Cursors.WaitCursor

        Try
            con.Open()

            sqlc = New SQLiteCommand(sql, con)
            sqlc.Parameters.AddWithValue("@CustomerCode", cusCode)
            sqlc.ExecuteNonQuery()

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "At:   REOne-35", "BriraRo Error Message")
        Finally
            ' sqlc is still Nothing if con.Open threw, so it is checked before Dispose.
            If sqlc IsNot Nothing Then sqlc.Dispose()
            con.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Replaces all of a customer's rows dated on or before bfDate with a single row that carries
    ''' their net balance.
    ''' </summary>
    Private Sub BalanceForward(ByVal CustCode As String, ByVal bfDate As String)
        Dim cmd As SQLiteCommand
        Dim sdrAC As SQLiteDataReader
        Dim AccountCode As Byte
        Dim aCharge, aPayment As Decimal ' written to customer's account
        aCharge = 0.0 : aPayment = 0.0

        Dim bfCharge, bfPayment, BalToForward As Decimal ' the actions taken on each transaction before bfDate
        bfCharge = 0.0 : bfPayment = 0.0 : BalToForward = 0.0

        connectionString = pubConnectionWithFolder & pubTrainMode & "Inventory.db3" & ";busy_timeout=1000"

        ' Rows are matched by comparing TransactionDate with the date string, so bfDate must use
        ' the same yyyy-mm-dd form as the stored values.
        sql = "Select SUM(Charge - Payment) AS Balance FROM CustomerAccounts" & _
            " WHERE CustomerCode=@CustomerCode AND TransactionDate <= @TransactionDate"

        con = New SQLiteConnection(connectionString)
        cmd = New SQLiteCommand(sql, con)
        cmd.Parameters.AddWithValue("@CustomerCode", CustCode)
        cmd.Parameters.AddWithValue("@TransactionDate", bfDate)
        Try
            con.Open()
            sdrAC = cmd.ExecuteReader
            ' SUM gives a single row; NullToDecimal handles the NULL that SUM returns when no rows
            ' match.
            While sdrAC.Read()
                BalToForward = BalToForward + NullToDecimal(sdrAC("Balance"))
            End While
            sdrAC.Close()
            cmd.Dispose()

            ' The delete must come after the sum is read, because it removes the rows the sum is
            ' taken from.
            sql = "DELETE FROM CustomerAccounts" & _
            " WHERE CustomerCode=@CustomerCode AND TransactionDate <= @TransactionDate"
            Dim cmdD As New SQLiteCommand(sql, con)
            cmdD.Parameters.AddWithValue("@CustomerCode", CustCode)
            cmdD.Parameters.AddWithValue("@TransactionDate", bfDate)
            cmdD.ExecuteNonQuery()
            cmdD.Dispose()

            ' A positive net is written as a charge with code 5, e.g. 150 charged less 40 paid
            ' gives Charge 110; a negative net such as -25 becomes Payment 25 with code 3; a net
            ' of zero still inserts a row with code 5 and zero amounts.
            AccountCode = 5
            If BalToForward > 0 Then
                aPayment = 0.0
                bfPayment = 0.0
                aCharge = BalToForward
                bfCharge = BalToForward
                AccountCode = 5
            ElseIf BalToForward < 0 Then
                aPayment = BalToForward * -1
                bfPayment = BalToForward * -1
                aCharge = 0.0
                bfCharge = 0.0
                AccountCode = 3
            End If

            sql = "INSERT INTO CustomerAccounts(CustomerCode,LastName,FirstName,TransactionNumber,TransactionDate" & _
            ",ProductCode,Reference,Quantity,ItemCharge,ItemPayment,Charge,Payment,AccountCode)" & _
            " VALUES(@CustomerCode,@LastName,@FirstName,@TransactionNumber,@TransactionDate" & _
            ",@ProductCode,@Reference,@Quantity,@ItemCharge,@ItemPayment,@Charge,@Payment,@AccountCode)"

            ' The new row is dated bfDate, so a later balance forward on the same or a later date
            ' will include it again.
            Dim cmd1 As New SQLiteCommand(sql, con)
            cmd1.Parameters.AddWithValue("@CustomerCode", CustCode)
            cmd1.Parameters.AddWithValue("@LastName", "")
            cmd1.Parameters.AddWithValue("@FirstName", "")
            cmd1.Parameters.AddWithValue("@TransactionNumber", 0)
            cmd1.Parameters.AddWithValue("@TransactionDate", bfDate)
            cmd1.Parameters.AddWithValue("@ProductCode", "N/A")
            cmd1.Parameters.AddWithValue("@Reference", "Balance Brought Forward")
            cmd1.Parameters.AddWithValue("@Quantity", 0)
            cmd1.Parameters.AddWithValue("@ItemCharge", bfCharge)
            cmd1.Parameters.AddWithValue("@ItemPayment", bfPayment)
            cmd1.Parameters.AddWithValue("@Charge", aCharge)
            cmd1.Parameters.AddWithValue("@Payment", aPayment)
            cmd1.Parameters.AddWithValue("@AccountCode", AccountCode)
            cmd1.ExecuteNonQuery()
            cmd1.Dispose()
            ' The amount shown keeps its sign, so a credit balance is reported as a negative
            ' figure.
            MessageBox.Show("Amount Brought Forward:  " & Format(BalToForward, pubDollarSign), "Balance Forward", _
                 MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "At:   REOne-36", "BriraRo Error Message")
        Finally
            con.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Inserts one dated-today row for a customer, and Tacode decides which columns get Amnt: 0
    ''' fills only ItemCharge, 4 fills only Charge, 3 fills ItemPayment and Payment, and any other
    ''' code writes all zeros. Because the balance uses Charge minus Payment, a code 0 row of 50
    ''' leaves the balance unchanged.
    ''' </summary>
    Public Sub PutChargeorPayment(ByVal CCode As String, ByVal RFernce As String, ByVal Amnt As Decimal, ByVal Tacode As Byte)

        Dim theCharge As Decimal = 0.0
        theCharge = 0.0
        Dim theDate As String

        Dim bCharge, bPayment, tCharge, tPayment As Decimal

        bPayment = 0.0 : bCharge = 0.0 : tCharge = 0.0 : tPayment = 0.0

        If Tacode = 0 Then
            bCharge = Amnt
        ElseIf Tacode = 4 Then
            theCharge = Amnt
        ElseIf Tacode = 3 Then
            bPayment = Amnt
            tPayment = Amnt
        End If

        theDate = getLongDateSQLFormat(Today)
        connectionString = pubConnectionWithFolder & pubTrainMode & "Inventory.db3" & ";busy_timeout=1000"

        sql = "INSERT INTO CustomerAccounts(CustomerCode,LastName,FirstName,TransactionNumber,TransactionDate" & _
                      ",ProductCode,Reference,Quantity,ItemCharge,ItemPayment,Charge,Payment,AccountCode)" & _
                      " VALUES(@CustomerCode,@LastName,@FirstName,@TransactionNumber,@TransactionDate" & _
                      ",@ProductCode,@Reference,@Quantity,@ItemCharge,@ItemPayment,@Charge,@Payment,@AccountCode)"

        con = New SQLiteConnection(connectionString)
        ' Open is outside the Try, so a failure here goes straight to the caller without the error
        ' message or the Finally.
        con.Open()
        Try

            Dim cmd As New SQLiteCommand(sql, con)

            cmd.Parameters.AddWithValue("@CustomerCode", CCode)
            cmd.Parameters.AddWithValue("@LastName", "")
            cmd.Parameters.AddWithValue("@FirstName", "")
            cmd.Parameters.AddWithValue("@TransactionNumber", 0)
            cmd.Parameters.AddWithValue("@TransactionDate", theDate)
            cmd.Parameters.AddWithValue("@ProductCode", "N/A")
            cmd.Parameters.AddWithValue("@Reference", RFernce)
            cmd.Parameters.AddWithValue("@Quantity", 0)
            cmd.Parameters.AddWithValue("@ItemCharge", bCharge)
            cmd.Parameters.AddWithValue("@ItemPayment", bPayment)
            cmd.Parameters.AddWithValue("@Charge", theCharge)
            cmd.Parameters.AddWithValue("@Payment", tPayment)
            cmd.Parameters.AddWithValue("@AccountCode", Tacode)
            cmd.ExecuteNonQuery()
            cmd.Dispose()

        Catch ex1 As Exception
            MessageBox.Show(ex1.Message & vbCrLf & vbCrLf & "At:   REOne-37", "BriraRo Error Message")
        Finally
            con.Close()
        End Try

    End Sub
    Private Sub MenuStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)

    End Sub


    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Deletes every transaction for the selected customer, after a confirmation when its balance
    ''' is not zero.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim bal As Decimal
        Dim curRow As DataGridViewRow
        Dim code As String
        Dim index As Integer

        Try
            ' CurrentRow is Nothing when nothing is selected, so reading Index throws and the
            ' handler stops with a message.
            index = dgv1.CurrentRow.Index
        Catch ex As Exception
            MessageBox.Show("No Account Selected", "Error")
            Exit Sub
        End Try

        'now get the code and balance for that customer.
        code = dgv1(0, index).Value
        ' The balance column holds the Float sum, and it is converted to Decimal on assignment.
        bal = dgv1(3, index).Value
        curRow = dgv1.CurrentRow

        If bal <> 0 Then
            If MessageBox.Show("Account for " & code & " has a balance.  Are you sure you want to delete the account" & _
                                " transactions for this customer?", "Deleting Customer", _
                                MessageBoxButtons.YesNo, MessageBoxIcon.Error) = vbNo Then
                Exit Sub
            End If
        End If

        ' Removing the bound row also removes it from ds.Tables(0), so the grid matches the delete
        ' without a reload.
        dgv1.Rows.Remove(curRow)
        DeleteCustARs(code)

    End Sub

    ''' <summary>
    ''' Deletes the transactions of every listed customer whose balance is exactly zero, then
    ''' rebuilds the list.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If MessageBox.Show(" Are you sure you want to delete ALL account transactions for customers with a" & _
                                " Zero balance?", "Deleting Accounts with Zero Balance", MessageBoxButtons.YesNo, _
                                MessageBoxIcon.Error) = vbNo Then
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        Dim row As Integer = 0
        Dim code As String
        Dim balance As Decimal

        ' Rows are only read inside the loop; the deletes change the database, not the grid, so
        ' the row count stays fixed while it runs.
        For row = 0 To dgv1.RowCount - 1
            code = dgv1(0, row).Value
            balance = dgv1(3, row).Value

            If balance = 0 Then
                DeleteCustARs(code)
            End If

        Next row

        ' The source is cleared and ds reset so getupdate starts from an empty table.
        dgv1.DataSource = Nothing
        ds.Reset()
        getupdate()
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Asks for a cut-off date, checks its shape, confirms, then calls BalanceForward for the
    ''' selected customer.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim code, strDate As String
        Dim index As Integer
        Dim curRow As DataGridViewRow
        Dim BFerr As Byte
        Try
            index = dgv1.CurrentRow.Index
        Catch ex As Exception
            MessageBox.Show("No Account Selected", "Error")
            Exit Sub
        End Try

        code = dgv1(0, index).Value
        curRow = dgv1.CurrentRow

        strDate = InputBox("ENTER BALANCE FORWARD DATE " & vbLf & vbLf & vbLf _
                                    & "Bring the Balance forward for Transactions " _
                                    & "dated on or before yyyy-mm-dd:", "Balance Forward for " & code, "")
        If strDate = "" Then Exit Sub
        BFerr = 0
        strDate = Trim(strDate) ' trim it just in case it contained a space at the beginning or end.
        ' Only the length and the dashes at positions 5 and 8 are checked, e.g. "2014-01-31"
        ' passes while "2014/01/31" or "2014-1-31" fail.
        If Len(strDate) <> 10 Then BFerr = 1
        If Mid(strDate, 5, 1) <> "-" Then BFerr = 1
        If Mid(strDate, 8, 1) <> "-" Then BFerr = 1

        If BFerr = 1 Then
            MessageBox.Show("Please enter date as  yyyy-mm-dd  (Jan. 31, 2014 = 2014-01-31).", "Format Error", _
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub

        End If

        If MessageBox.Show("Bringing the balance forward will delete all transactions for " & code & " prior" & _
                                " to " & strDate, "Balance Forwared for: " & code, _
                                MessageBoxButtons.OKCancel, MessageBoxIcon.Error) = vbCancel Then
            Exit Sub
        End If

        ' The grid is not reloaded here, so the balance shown stays as it was before the call.
        BalanceForward(code, strDate)


    End Sub

    ''' <summary>
    ''' Opens the charge input form for the selected customer with PassBackFromFormByte set to 0,
    ''' then reloads and reselects the same row.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim index As Integer
        Dim errMsg As String
        Try
            index = dgv1.CurrentRow.Index
            PassBackFromFormByte = 0
            ' The customer code is handed to zARInputCharge through this global.
            PassBackFromFormString = dgv1(0, index).Value

            zARInputCharge.ShowDialog()
            ' Disposing the default form instance makes the next ShowDialog create a new one.
            zARInputCharge.Dispose()
            ds.Reset()
            getupdate()
            ' The reload replaces every grid row, so the earlier position is restored by index,
            ' which assumes the row order is unchanged.
            dgv1.CurrentCell = dgv1.Rows(index).Cells(0)
            dgv1.Rows(index).Selected = True
            dgv1.FirstDisplayedScrollingRowIndex = index

        Catch ex As Exception
            errMsg = ""
            ' A missing current row raises a NullReferenceException, which Err reports as number
            ' 91, so that case gets a friendlier message.
            If Err.Number = 91 Then
                errMsg = "No Account Selected or No Accounts Exists."
            Else
                errMsg = ex.Message
            End If
            MessageBox.Show(errMsg, "BriraRo Error Message")
        End Try

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim index As Integer
        Dim errMsg As String
        Try
            index = dgv1.CurrentRow.Index
            ' Same steps as Button5_Click, except PassBackFromFormByte is 1.
            PassBackFromFormByte = 1
            PassBackFromFormString = dgv1(0, index).Value

            zARInputCharge.ShowDialog()
            zARInputCharge.Dispose()
            ds.Reset()
            getupdate()
            dgv1.CurrentCell = dgv1.Rows(index).Cells(0)
            dgv1.Rows(index).Selected = True
            dgv1.FirstDisplayedScrollingRowIndex = index

        Catch ex As Exception
            errMsg = ""
            If Err.Number = 91 Then
                errMsg = "No Account Selected or No Accounts Exists."
            Else
                errMsg = ex.Message
            End If
            MessageBox.Show(errMsg, "BriraRo Error Message")
        End Try

    End Sub

    ''' <summary>
    ''' Lets the user pick a customer through TPast and then LookUp, and starts an account for them
    ''' with a zero-amount "Account Opened" row.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        PassBackFromFormByte = 95
        TPast.ShowDialog()
        TPast.Dispose()
        ' An empty PassBackFromFormString after TPast closes ends the handler with no insert.
        If PassBackFromFormString <> "" Then
            Looking = 95
            LookupPass = PassBackFromFormString
            ' Cleared after being copied into LookupPass so a stale value is not seen on the next
            ' use.
            PassBackFromFormString = ""
            LookUp.ShowDialog()
            LookUp.Dispose()
        Else
            Exit Sub
        End If

        ' A code 0 row with amount 0 leaves the balance at zero, but it gives the customer a
        ' CustomerAccounts row, so the join in getupdate now lists them.
        PutChargeorPayment(pubPassLookups, "Account Opened", 0.0, 0)
        ds.Reset()
        getupdate()


    End Sub
End Class
