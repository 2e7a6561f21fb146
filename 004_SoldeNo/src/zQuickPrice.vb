Imports System.Data.SQLite

''' <summary>
''' Changes a product's standard price and current cost.
''' </summary>
Public Class zQuickPrice

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim dt As New DataTable
        ' The texts are cleared before the lookup, so a failed or empty lookup leaves no price or
        ' cost from an earlier product.
        Label2.Text = "Product not found."
        TextBox2.Text = ""
        TextBox3.Text = ""
        Try
            Dim da As New SQLiteDataAdapter("SELECT DescriptionOne, StandardPrice, CurrentCost FROM Products WHERE ProductCode=@p0", pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000")
            da.SelectCommand.Parameters.AddWithValue("@p0", Trim(TextBox1.Text))
            da.Fill(dt)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "BriraRo Error Message")
        End Try
        ' With no row the label keeps "Product not found." and both boxes stay empty.
        If dt.Rows.Count = 0 Then Exit Sub
        Label2.Text = NulltoEmpty(dt.Rows(0)(0))
        ' Price and cost are shown in pubDollarSign format. Button1 reads these same texts back
        ' through NumberCheck.
        TextBox2.Text = Format(NullToDecimal(dt.Rows(0)(1)), pubDollarSign)
        TextBox3.Text = Format(NullToDecimal(dt.Rows(0)(2)), pubDollarSign)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' A price or cost that is not a number writes nothing.
        If (NumberCheck(0, TextBox2.Text) = 0 And Not IsNumeric(Trim(TextBox2.Text))) Or (NumberCheck(0, TextBox3.Text) = 0 And Not IsNumeric(Trim(TextBox3.Text))) Then Beep() : Exit Sub
        Try
            Using con As New SQLiteConnection(pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000")
                con.Open()
                Dim cmd As New SQLiteCommand("UPDATE Products SET StandardPrice=@p1, CurrentCost=@p2 WHERE ProductCode=@p0", con)
                cmd.Parameters.AddWithValue("@p0", Trim(TextBox1.Text))
                ' The check above has passed, so a 0 here comes from text that really is numeric
                ' zero.
                cmd.Parameters.AddWithValue("@p1", NumberCheck(0, TextBox2.Text))
                cmd.Parameters.AddWithValue("@p2", NumberCheck(0, TextBox3.Text))
                ' No row changed means the code matches no product. The form beeps and keeps every
                ' entry.
                If cmd.ExecuteNonQuery() = 0 Then Beep() : Exit Sub
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "BriraRo Error Message")
            Exit Sub
        End Try
        ' After a successful write all fields are cleared and focus returns to the code box, ready
        ' for the next product.
        TextBox1.Text = ""
        Label2.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox1.Focus()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
