' Lets the user pick a vendor code from the Products table in Inventory.db3 and passes it back
' through the shared pubVendorCode. Loading fills the list with distinct non-empty codes, sorted.
' A text box is bound to the same table, so it tracks the list's current row. Button1 publishes
' that text and Button2 clears it, and both then close the form.
Imports System.Data.SQLite

Public Class SelectVendor
    ''' <summary>
    ''' Held at class level but assigned and used only during Load.
    ''' </summary>
    Private clssConnectString As String

    Private Sub SelectVendor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim clsDataset As New DataSet
        Dim clsSQLString As String = ""

        ' Like the PO form, pubTrainMode sits between the connection prefix and the file name, so
        ' it selects which Inventory.db3 is queried.
        clssConnectString = pubConnection & pubTrainMode & "Inventory.db3"

        clsSQLString = "SELECT DISTINCT VendorCode From Products WHERE VendorCode <> '' ORDER BY VendorCode"

        Try
            Cursor.Current = Cursors.WaitCursor

            Dim clsDataAdapter As New SQLiteDataAdapter(clsSQLString, clssConnectString)
            clsDataAdapter.Fill(clsDataset, "Vendor")

            Dim clsDataTable = clsDataset.Tables("Vendor")

            ListBox1.DataSource = clsDataTable
            ListBox1.DisplayMember = "VendorCode"
            ' Binding to the list's DataTable keeps TextBox1 on the selected row, and Button1
            ' returns whatever text the box holds.
            TextBox1.DataBindings.Add("text", clsDataTable, "VendorCode")

        Catch objError As Exception
            MessageBox.Show(objError.Message, "PO Error")
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' An empty string is what the caller sees after a cancel.
        pubVendorCode = ""
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        pubVendorCode = TextBox1.Text
        Me.Close()
    End Sub
End Class
