' Shows customer account data from the SQLite Inventory.db3 in one grid, in one of two modes
' chosen by the byte handed over through PassBackFromFormByte. Mode 0 lists one customer's
' transactions and their balance, and any other value lists summed balances per customer. The Load
' handler picks the query and layout, then getupdate fills the grid and sets number formats.
' CellFormatting blanks zeros or colours negative balances. Button2 passes a title and a flag
' through the shared PassBack fields around the print call.
Imports System.Drawing
Imports System.Windows
Imports System.Drawing.Drawing2D
Imports System.Data
Imports System.Data.SQLite
Imports System.Management


Imports System.Drawing.Printing


Public Class zAR


    Private connectionString As String
    Private con As SQLiteConnection
    Private adapter As SQLiteDataAdapter
    Private cmdBuilder As SQLiteCommandBuilder
    Private ds As New Data.DataSet
    Private changes As DataSet
    Private sql As String
    Private i As Integer
    ''' <summary>
    ''' Read from PassBackFromFormByte at load. 0 selects the single-customer transaction view, and
    ''' any other value selects the all-customer summary.
    ''' </summary>
    Dim WhichForm As Byte = 0
    Dim clssDecimals As String


    Private Sub zAR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' When sys(140) is 3, amounts show three decimals (12.5 becomes 12.500). Otherwise they
        ' show two (12.50).
        If sys(140) = 3 Then
            clssDecimals = "#0.000"
        Else
            clssDecimals = "#0.00"
        End If


        WhichForm = PassBackFromFormByte
        ' Cleared after reading so the next form that reads the shared byte starts from 0.
        PassBackFromFormByte = 0
        connectionString = pubConnectionWithFolder & pubTrainMode & "Inventory.db3;foreign keys=True;busy_timeout=1000"
        dgv1.Width = 700
        dgv1.Left = 20
        dgv1.Width = 560
        Me.Width = 650
        If WhichForm = 0 Then
            Me.Text = "Customer: " & pubInvoiceOrder
            Me.Height = MainCR.Height - 300
            Me.Top = MainCR.Top + 100
            dgv1.Height = Me.Height - 150
            ' Leaves out rows with AccountCode 4. Lists newest first, with ties ordered by
            ' transaction number and then AccountCode.
            sql = "SELECT TransactionDate, TransactionNumber,Reference, ItemCharge, ItemPayment FROM CustomerAccounts WHERE AccountCode<>4 AND CustomerCode=@CustomerCode ORDER BY TransactionDate DESC, TransactionNumber DESC, AccountCode"
            Label1.Top = Me.Height - 110
            Label2.Top = Label1.Top
            Label3.Top = Me.Height - (Label3.Height + 50)
            Button1.Top = Label1.Top
            Button2.Top = Label1.Top
            Label3.Visible = False
            Label3.Text = "A Negative account balance indicates that the customer has a credit balance."
            getupdate()
            ' If getupdate hit an exception, the grid has no columns, so the header and width
            ' setup is skipped.
            If dgv1.Columns.Count = 0 Then Exit Sub
            dgv1.Columns(0).HeaderText = "Date"
            dgv1.Columns(0).Width = 100
            dgv1.Columns(1).HeaderText = "Transaction No."
            dgv1.Columns(1).Width = 100
            dgv1.Columns(2).HeaderText = "Reference"
            ' The Reference column gives up the scrollbar width so the five columns
            ' (100+100+198+100+100) fit the 560-wide grid.
            dgv1.Columns(2).Width = 198 - SystemInformation.VerticalScrollBarWidth
            dgv1.Columns(3).HeaderText = "Charge"
            dgv1.Columns(3).Width = 100
            dgv1.Columns(4).HeaderText = "Payment"
            dgv1.Columns(4).Width = 100

        Else
            Me.Text = "Customers Account Balances"
            ' Summary mode rebuilds the connection string without the foreign keys setting.
            connectionString = pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000"
            Me.Height = MainCR.Height - 300
            Me.Top = MainCR.Top + 100
            dgv1.Height = Me.Height - 150

            ' Each customer's balance is the sum of Charge minus Payment, cast to float. The inner
            ' join drops account rows whose code has no Customers row.
            sql = "Select CustomerAccounts.CustomerCode, Customers.LastName as LastName, Customers.FirstName as FirstName,  SUM(CAST((CustomerAccounts.Charge - CustomerAccounts.Payment)as Float)) AS Balance FROM CustomerAccounts Inner join customers on CustomerAccounts.CustomerCode=Customers.CustomerCode GROUP BY customeraccounts.CustomerCode ORDER BY customeraccounts.CustomerCode"
            Label1.Visible = False
            Label2.Visible = False
            Label3.Top = Me.Height - (Label3.Height + 50)
            Button1.Top = Me.Height - 110
            Button2.Top = Me.Height - 110
            Label3.Visible = True
            Label3.Text = "A Negative account balance indicates that the customer has a credit balance."
            getupdate()
            If dgv1.Columns.Count = 0 Then Exit Sub
            dgv1.Columns(0).HeaderText = "Customer Code"
            dgv1.Columns(0).Width = 120
            dgv1.Columns(1).HeaderText = "Last Name"
            dgv1.Columns(1).Width = 120
            dgv1.Columns(2).HeaderText = "First Name"
            dgv1.Columns(2).Width = 120
            dgv1.Columns(3).HeaderText = "Account Balance"
            dgv1.Columns(3).Width = 120


        End If


    End Sub
    Private Sub getupdate()
        Dim recordcounter As Integer = 0
        Dim clssBalance As Decimal = 0

        con = New SQLiteConnection(connectionString)
        Try
            con.Open()
            adapter = New SQLiteDataAdapter(sql, con)
            If WhichForm = 0 Then
                ' Only the single-customer query has a parameter to bind.
                adapter.SelectCommand.Parameters.AddWithValue("@CustomerCode", pubInvoiceOrder)
            End If
            ' Fills the ds field, and the grid binds to its first table.
            adapter.Fill(ds)
            con.Close()

            dgv1.DataSource = Nothing
            dgv1.DataSource = ds.Tables(0)
            If WhichForm = 0 Then

                dgv1.Columns(3).DefaultCellStyle.Format = clssDecimals
                dgv1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgv1.Columns(4).DefaultCellStyle.Format = clssDecimals
                dgv1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' The balance label comes from zAR2.GetAccountBalance, not from the rows shown.
                ' The credit-balance note appears only when this is negative.
                clssBalance = zAR2.GetAccountBalance(pubInvoiceOrder)
                Label1.Text = Format(clssBalance, pubDollarSign)
                If clssBalance < 0 Then
                    Label3.Visible = True
                End If
            Else
                dgv1.Columns(3).DefaultCellStyle.Format = clssDecimals
                dgv1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            con.Close()
        End Try
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click


        Me.Close()

    End Sub

    Private Sub dgv1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv1.CellContentClick

    End Sub

    Private Sub dgv1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgv1.CellFormatting
        ' In single-customer mode, a zero in the transaction number, charge or payment column
        ' shows as an empty cell.
        If (e.ColumnIndex = 4 Or e.ColumnIndex = 3 Or e.ColumnIndex = 1) And WhichForm = 0 Then
            If e.Value.ToString = "0" Then
                e.Value = ""
                e.FormattingApplied = True
            End If
        End If
        ' Applies only when WhichForm is 1. A negative balance, meaning a credit, is drawn in red.
        If WhichForm = 1 And e.ColumnIndex = 3 Then
            If e.Value < 0 Then
                e.CellStyle.ForeColor = Color.Red
            End If
        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If WhichForm = 0 Then
            PassBackFromFormString = "Customer: " & pubInvoiceOrder & "      Account Balance: " & Label1.Text
        Else
            PassBackFromFormString = "Customer Account Balances"
        End If
        ' The title string and the byte 90 are set for the duration of Print_DataGridView, then
        ' both shared fields are cleared.
        PassBackFromFormByte = 90
        zPrintDGV.Print_DataGridView(dgv1)
        PassBackFromFormByte = 0
        PassBackFromFormString = ""
    End Sub

End Class
