Imports System.Data.SQLite
Imports System.IO

''' <summary>
''' Creates the remote (scan list) database LocalPath\TrnsFiles\remote.db3 for the hand-held
''' scanner: table Items as zLookupDBCreate writes it (code, description, price, second
''' description, quantity, department, its name, SKU, cost, vendor, location) for every product
''' with TypeCode below 2, and the version row "Ralvatra".
''' </summary>
Public Class zRemoteCreate

    Private Sub zRemoteCreate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = "Creates 'remote.db3' in " & LocalPath & "\TrnsFiles for the remote scanner."
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim remoteFile As String = LocalPath & "\TrnsFiles\remote.db3"
        Dim count As Integer = 0
        Cursor.Current = Cursors.WaitCursor
        Try
            ' Deleting the old file means every run starts empty, so CREATE TABLE never meets an
            ' existing Items table.
            If File.Exists(remoteFile) Then File.Delete(remoteFile)
            ' remote is only written to and the inventory database is only read. Both are disposed
            ' when the block ends, even on an error.
            Using remote As New SQLiteConnection("Data Source=" & remoteFile & ";busy_timeout=1000"), inv As New SQLiteConnection(pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000")
                remote.Open()
                inv.Open()
                ' Eleven text columns, arg1 to arg11, in the same order as the SELECT below. arg1
                ' holds the product code and is the primary key.
                Dim cmd As New SQLiteCommand("CREATE TABLE Items(arg1 varchar(18) Not Null Default '' Primary Key, arg2 varchar(25) Not Null Default '', " & _
                    "arg3 varchar(12) Not Null Default '', arg4 varchar(25) Not Null Default '', arg5 varchar(12) Not Null Default '', arg6 varchar(3) Not Null Default '', " & _
                    "arg7 varchar(25) Not Null Default '', arg8 varchar(30) Not Null Default '', arg9 varchar(12) Not Null Default '', arg10 varchar(30) Not Null Default '', arg11 varchar(30) Not Null Default '')", remote)
                cmd.ExecuteNonQuery()
                ' One command object is reused for every row; only its parameters change. INSERT
                ' OR REPLACE makes a repeated code keep the last row read instead of failing.
                cmd.CommandText = "INSERT OR REPLACE INTO Items VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10)"
                ' All inserts run inside one transaction while the reader walks the products with
                ' TypeCode below 2.
                Using trans As SQLiteTransaction = remote.BeginTransaction(), rd As SQLiteDataReader = New SQLiteCommand("SELECT ProductCode, DescriptionOne, StandardPrice, DescriptionTwo, InventoryQuantity, DepartmentNumber, DepartmentName, SKU, CurrentCost, VendorCode, Location FROM Products WHERE TypeCode < 2", inv).ExecuteReader()
                    While rd.Read()
                        ' Every value becomes text. Price and cost are formatted with
                        ' pubDollarSign, quantity is a plain decimal string and department an
                        ' integer string. Null text becomes "" and null numbers become 0.
                        Dim values() As String = {NulltoEmpty(rd(0)), NulltoEmpty(rd(1)), Format(NullToDecimal(rd(2)), pubDollarSign), NulltoEmpty(rd(3)), NullToDecimal(rd(4)).ToString, _
                            NulltoInteger(rd(5)).ToString, NulltoEmpty(rd(6)), NulltoEmpty(rd(7)), Format(NullToDecimal(rd(8)), pubDollarSign), NulltoEmpty(rd(9)), NulltoEmpty(rd(10))}
                        AddItem(cmd, values)
                        ' Counts products only; the version row added after the loop is not
                        ' included.
                        count += 1
                    End While
                    ' The version row uses the same columns: its code goes in arg1, its label in
                    ' arg2 and the creation time (dd-MMM-yy HH:mm) in arg3. A product with that
                    ' same code would be replaced by it.
                    AddItem(cmd, New String() {"Ralvatra", "Ralvatra Version:", Format(Now, "dd-MMM-yy HH:mm"), "", "", "", "", "", "", "", ""})
                    ' Commits only after every product row and the version row. An exception
                    ' before this skips the commit and goes to the message.
                    trans.Commit()
                End Using
            End Using
            Cursor.Current = Cursors.Default
            MessageBox.Show("COMPLETED" & vbCr & vbCr & count.ToString & " products are in " & remoteFile, "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Catch ex As Exception
            ' The cursor is reset on both the success and the error path.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "BriraRo Error Message")
        End Try
    End Sub

    Private Sub AddItem(ByVal cmd As SQLiteCommand, ByVal values() As String)
        ' Parameters are cleared before each row, then @p0 to @p10 are added again from values.
        ' The values array must have at least 11 entries.
        cmd.Parameters.Clear()
        For i As Integer = 0 To 10
            cmd.Parameters.AddWithValue("@p" & i.ToString, values(i))
        Next
        cmd.ExecuteNonQuery()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
