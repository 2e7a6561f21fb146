Imports System.Data.SQLite

''' <summary>
''' Finds a customer by code, name, company or phone and makes it the sale's customer
''' (CustCode and the customer fields through CstmrMngr.GetCustomer, pubCustIDed = 1).
''' </summary>
Public Class CustSelect

    Private Sub CustSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowCustomers("")
    End Sub

    Private Sub ShowCustomers(ByVal findIt As String)
        Dim dt As New DataTable
        Try
            Dim da As New SQLiteDataAdapter("SELECT CustomerCode, LastName, FirstName, Company, Phone FROM Customers WHERE CustomerCode LIKE @p0 OR LastName LIKE @p0 OR FirstName LIKE @p0 OR Company LIKE @p0 OR Phone LIKE @p0 ORDER BY LastName, FirstName", pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000")
            da.SelectCommand.Parameters.AddWithValue("@p0", "%" & Trim(findIt) & "%")
            da.Fill(dt)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "BriraRo Error Message")
        End Try
        DataGridView1.DataSource = dt
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ShowCustomers(TextBox1.Text)
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ShowCustomers(TextBox1.Text)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If DataGridView1.CurrentRow Is Nothing Then
            Beep()
            Exit Sub
        End If
        CustCode = NulltoEmpty(DataGridView1.CurrentRow.Cells(0).Value)
        If CstmrMngr.GetCustomer() = 1 Then pubCustIDed = 1
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex >= 0 Then Button1_Click(sender, New System.EventArgs())
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
