Imports System.Data.SQLite

''' <summary>
''' Finds a product in POSData\Inventory.db3 and hands back its code, description and price in
''' pubPassLookups, pubPassLookupsDESC and pubPassLookupsPrice (the code stays "" when nothing is
''' picked). Looking chooses the field searched: 4 Description, 5 Product Code, 6 SKU.
''' </summary>
Public Class ProdLookup

    ' Checking the radio button of the field searched fills the list.
    Private Sub ProdLookup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Looking = 5 Then
            RadioButton2.Checked = True
        ElseIf Looking = 6 Then
            RadioButton3.Checked = True
        Else
            RadioButton1.Checked = True
        End If
    End Sub

    Private Sub FindProducts()
        Dim Field As String = "DescriptionOne"
        Dim Found As New DataTable

        If RadioButton2.Checked Then Field = "ProductCode"
        If RadioButton3.Checked Then Field = "SKU"
        Try
            Using Adapter As New SQLiteDataAdapter("SELECT ProductCode, DescriptionOne, SKU, StandardPrice FROM Products WHERE " & Field & " LIKE @Criteria ORDER BY " & Field, "Data Source=" & POSPath & "Inventory.db3")
                Adapter.SelectCommand.Parameters.AddWithValue("@Criteria", "%" & Trim(TextBox1.Text) & "%")
                Adapter.Fill(Found)
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Database Lookup Error", MessageBoxButtons.OK)
        End Try
        ListBox1.DisplayMember = Field
        ListBox1.DataSource = Found
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        FindProducts()
    End Sub

    Private Sub RadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged, RadioButton3.CheckedChanged
        If Not sender.Checked Then Exit Sub
        Looking = 4
        If RadioButton2.Checked Then Looking = 5
        If RadioButton3.Checked Then Looking = 6
        FindProducts()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, ListBox1.DoubleClick
        Dim Picked As DataRowView = TryCast(ListBox1.SelectedItem, DataRowView)

        If Picked IsNot Nothing Then
            pubPassLookups = Picked("ProductCode").ToString
            pubPassLookupsDESC = Picked("DescriptionOne").ToString
            ' An empty price is handed back as 0, because the caller converts it with CDbl.
            pubPassLookupsPrice = If(IsDBNull(Picked("StandardPrice")), "0", Picked("StandardPrice").ToString)
        End If
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
