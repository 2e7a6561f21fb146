Imports System.Data.SQLite

''' <summary>
''' Finds a customer by code, name, company or phone and makes it the sale's customer
''' (CstmrMngr.Identify: CustCode, the customer fields, pubCustIDed = 1), or adds a new one.
''' </summary>
Public Class CustSelect

    ''' <summary>The search text the grid shows the customers of.</summary>
    Private clssShown As String = ""

    Private Sub CustSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowCustomers("")
    End Sub

    ''' <summary>Fills the grid with the customers matching the text; returns how many.</summary>
    Private Function ShowCustomers(ByVal findIt As String) As Integer
        Dim dt As New DataTable
        clssShown = Trim(findIt)
        Try
            Dim da As New SQLiteDataAdapter("SELECT CustomerCode, LastName, FirstName, Company, Phone FROM Customers WHERE CustomerCode LIKE @p0 OR LastName LIKE @p0 OR FirstName LIKE @p0 OR Company LIKE @p0 OR Phone LIKE @p0 ORDER BY LastName, FirstName", pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000")
            da.SelectCommand.Parameters.AddWithValue("@p0", "%" & clssShown & "%")
            da.Fill(dt)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "BriraRo Error Message")
        End Try
        DataGridView1.DataSource = dt
        If dt.Rows.Count = 0 And clssShown <> "" Then
            MessageBox.Show("No customer matches:  " & clssShown, "Customer Not Found", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        Return dt.Rows.Count
    End Function

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ShowCustomers(TextBox1.Text)
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ShowCustomers(TextBox1.Text)
        End If
    End Sub

    ''' <summary>Takes the selected customer; text typed since the last search is searched first.</summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Trim(TextBox1.Text) <> clssShown Then
            If ShowCustomers(TextBox1.Text) = 0 Then Exit Sub
        End If
        If DataGridView1.CurrentRow Is Nothing Then
            Beep()
            Exit Sub
        End If
        If CstmrMngr.Identify(NulltoEmpty(DataGridView1.CurrentRow.Cells(0).Value)) = 1 Then Me.Close()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex >= 0 Then Button1_Click(sender, New System.EventArgs())
    End Sub

    ''' <summary>Adds a new customer, starting from the typed text as its code, and takes it.</summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Using addForm As New CstmrMngr
            addForm.AddCode = Trim(TextBox1.Text)
            If addForm.ShowDialog() = Windows.Forms.DialogResult.OK Then Me.Close()
        End Using
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
