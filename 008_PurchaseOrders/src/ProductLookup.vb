Imports System.Data.SQLite
''' <summary>
''' Product browse: lists the Products table, narrowed by the text typed in the search box. OK
''' hands the chosen ProductCode back in pubPassLookups; closing without a pick sets
''' PassBackFromFormByte to 12.
''' </summary>
Public Class ProductLookup

    Private Sub ProductLookup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pubPassLookups = ""
        FillGrid()
    End Sub

    ''' <summary>
    ''' Matches the search text anywhere in the code, description or SKU.
    ''' </summary>
    Private Sub FillGrid()
        Dim DBConn As String = "Data Source=" & POSPath & pubTrainMode & "Inventory.db3"
        Dim DBQuery As String = "SELECT ProductCode,DescriptionOne,SKU,InventoryQuantity FROM Products WHERE ProductCode LIKE @Criteria OR DescriptionOne LIKE @Criteria OR SKU LIKE @Criteria ORDER BY ProductCode"
        Dim ProductTable As New DataTable
        Try
            Dim ProductAdapter As New SQLiteDataAdapter(DBQuery, DBConn)
            ProductAdapter.SelectCommand.Parameters.AddWithValue("@Criteria", "%" & Trim(TextBox1.Text) & "%")
            ProductAdapter.Fill(ProductTable)
            DataGridView1.DataSource = ProductTable
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Product Lookup")
        End Try
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        FillGrid()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        pubPassLookups = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Button1_Click(sender, e)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub ProductLookup_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If pubPassLookups = "" Then PassBackFromFormByte = 12
    End Sub
End Class
