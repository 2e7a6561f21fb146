Imports System.Data.SQLite

''' <summary>
''' Shows every field of one product of Inventory, first the product of the current line.
''' </summary>
Public Class InfoProduct

    Private Sub InfoProduct_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When LinesInTrans is above zero, the current line's product code is put in the box and
        ' searched at once by calling the button handler directly.
        If LinesInTrans > 0 Then
            TextBox1.Text = wpProductNum(OnLine)
            Button1_Click(sender, e)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim dt As New DataTable
        ListBox1.Items.Clear()
        Try
            ' The connection string joins pubConnectionWithFolder, pubTrainMode and the file name,
            ' so pubTrainMode changes which Inventory file is read.
            Dim da As New SQLiteDataAdapter("SELECT * FROM Products WHERE ProductCode=@p0", pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000")
            ' The typed code is trimmed of surrounding spaces and passed as a parameter.
            da.SelectCommand.Parameters.AddWithValue("@p0", Trim(TextBox1.Text))
            da.Fill(dt)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "BriraRo Error Message")
            ' The list was already cleared, so on an error it stays empty.
            Exit Sub
        End Try
        If dt.Rows.Count = 0 Then
            ListBox1.Items.Add("Product not found.")
            Exit Sub
        End If
        ' Only the first matching row is shown, one list entry per column as name and value.
        For Each col As DataColumn In dt.Columns
            ListBox1.Items.Add(col.ColumnName & ":  " & NulltoEmpty(dt.Rows(0)(col)))
        Next
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
