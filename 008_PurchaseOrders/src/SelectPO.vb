' Lets the user pick a purchase order number from PO.db3 and passes it back through the shared
' pubPONumber. Loading fills the list with distinct non-empty PO numbers. A label is bound to the
' same table, so it follows the list's current row. The buttons then publish or clear that value
' before closing.
Imports System.Data.SQLite

Public Class SelectPO

    Private Sub SelectPO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim clsConnectString As String
        Dim clsDataset As New DataSet
        Dim clsSQLString As String = ""

        Me.Text = "Select Purchase Order"

        ' The path is built by joining pubConnection, pubTrainMode and the file name, so
        ' pubTrainMode's value decides which PO.db3 is opened.
        clsConnectString = pubConnection & pubTrainMode & "PO.db3"

        clsSQLString = "SELECT DISTINCT PONumber From PO WHERE PONumber <> '' ORDER BY PONumber"

        Try
            Cursor.Current = Cursors.WaitCursor

            Dim clsDataAdapter As New SQLiteDataAdapter(clsSQLString, clsConnectString)
            clsDataAdapter.Fill(clsDataset, "PO")

            Dim clsDataTable = clsDataset.Tables("PO")

            ListBox1.DataSource = clsDataTable
            ListBox1.DisplayMember = "PONumber"

            ' The label shares the list's DataTable and therefore its current position, so Label1
            ' always shows the selected number, which Button1 reads.
            Label1.DataBindings.Add("text", clsDataTable, "PONumber")

        Catch objError As Exception
            ' On failure the list stays unbound and the form stays open.
            MessageBox.Show(objError.Message, "PO Error")
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        pubPONumber = Label1.Text
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
        ' Cancelling leaves pubPONumber empty instead of keeping any earlier choice.
        pubPONumber = ""
    End Sub

End Class
