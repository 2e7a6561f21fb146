Imports System.Data.SQLite

''' <summary>
''' Adds to (or with a minus, subtracts from) a product's quantity on hand.
''' </summary>
Public Class zQuickInventory

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim dt As New DataTable
        ' Set before the lookup, so it stays when no product has that code or when the query
        ' fails.
        Label2.Text = "Product not found."
        Try
            Dim da As New SQLiteDataAdapter("SELECT DescriptionOne, InventoryQuantity FROM Products WHERE ProductCode=@p0", pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000")
            ' The code is trimmed, so spaces typed around it still match.
            da.SelectCommand.Parameters.AddWithValue("@p0", Trim(TextBox1.Text))
            da.Fill(dt)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "BriraRo Error Message")
        End Try
        ' Shows only the first matching row. A null quantity shows as 0, formatted with qFormat.
        If dt.Rows.Count > 0 Then Label2.Text = NulltoEmpty(dt.Rows(0)(0)) & vbLf & "On Hand:  " & Format(NullToDecimal(dt.Rows(0)(1)), qFormat)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim qty As Decimal = NumberCheck(0, TextBox2.Text)
        ' A zero amount beeps and writes nothing.
        If qty = 0 Then Beep() : Exit Sub
        Try
            Using con As New SQLiteConnection(pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000")
                con.Open()
                ' IFNULL lets a product with no quantity start from 0, so adding 5 gives 5 instead
                ' of null. A negative amount subtracts: -3 on 10 leaves 7.
                Dim cmd As New SQLiteCommand("UPDATE Products SET InventoryQuantity = IFNULL(InventoryQuantity, 0) + @p1 WHERE ProductCode=@p0", con)
                cmd.Parameters.AddWithValue("@p0", Trim(TextBox1.Text))
                cmd.Parameters.AddWithValue("@p1", qty)
                ' No row changed means no product has that code. The form beeps and keeps the
                ' entries.
                If cmd.ExecuteNonQuery() = 0 Then Beep() : Exit Sub
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "BriraRo Error Message")
            Exit Sub
        End Try
        TextBox2.Text = ""
        ' Runs the lookup again, so the label shows the new quantity on hand.
        Button3_Click(sender, e)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
