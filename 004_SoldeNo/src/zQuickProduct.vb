Imports System.Data.SQLite

''' <summary>
''' Adds products to Inventory one after the other. AddProduct is also used by OnTheFly.
''' </summary>
Public Class zQuickProduct

    ''' <summary>
    ''' Inserts one product; False (after a message) when it was not added.
    ''' </summary>
    Friend Shared Function AddProduct(ByVal code As String, ByVal description As String, ByVal price As Decimal, ByVal dept As Integer, ByVal taxCode As Integer, ByVal qty As Decimal) As Boolean
        ' Both values are checked after trimming, so a code or description of only spaces also
        ' fails. The database is not opened.
        If Trim(code) = "" Or Trim(description) = "" Then
            MessageBox.Show("Product Code and Description are needed.", "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        Try
            Using con As New SQLiteConnection(pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000")
                con.Open()
                ' TypeCode is always 0 and StandardSalesQty is 1; columns not listed get the
                ' table's defaults. TypeCode 0 means zRemoteCreate, which takes TypeCode below 2,
                ' includes the product.
                Dim cmd As New SQLiteCommand("INSERT INTO Products (ProductCode, DescriptionOne, StandardPrice, DepartmentNumber, TaxCode, TypeCode, InventoryQuantity, StandardSalesQty) " & _
                                             "VALUES (@p0, @p1, @p2, @p3, @p4, 0, @p5, 1)", con)
                cmd.Parameters.AddWithValue("@p0", Trim(code))
                cmd.Parameters.AddWithValue("@p1", Trim(description))
                cmd.Parameters.AddWithValue("@p2", price)
                cmd.Parameters.AddWithValue("@p3", dept)
                cmd.Parameters.AddWithValue("@p4", taxCode)
                cmd.Parameters.AddWithValue("@p5", qty)
                ' Any error from the insert reaches the Catch, which shows the message and returns
                ' False. The caller then keeps its entries.
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "BriraRo Error Message")
            Return False
        End Try
        ' True only when the insert ran without an exception.
        Return True
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Department and tax code go through Val and then CInt, so "3abc" gives 3 and a blank box
        ' gives 0. Price and quantity go through NumberCheck.
        If AddProduct(TextBox1.Text, TextBox2.Text, NumberCheck(0, TextBox3.Text), CInt(Val(TextBox4.Text)), CInt(Val(TextBox5.Text)), NumberCheck(0, TextBox6.Text)) Then
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            ' Quantity resets to "0", and the department and tax boxes keep their values, so a run
            ' of products in one department needs them typed only once.
            TextBox6.Text = "0"
            TextBox1.Focus()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
