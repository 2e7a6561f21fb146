Imports System.Data.SQLite

''' <summary>
''' Cashier log-on against Inventory Employee. PassBackFromFormInteger tells why it opens (0
''' identify, 1 switch cashiers, 2 manager override, 4 register locked). On success the
''' cashier's ID, receipt name, level and password are set and PassBackFromFormByte is 0; any
''' other way out leaves it 1.
''' </summary>
Public Class Logon
    Dim failures As Integer

    Private Sub Logon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PassBackFromFormByte = 1
        Select Case PassBackFromFormInteger
            Case 1
                Label1.Text = "Switch Cashiers"
            Case 2
                Label1.Text = "Manager Override"
            Case 4
                Label1.Text = "Register Locked"
        End Select
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim dt As New DataTable
        Try
            Dim da As New SQLiteDataAdapter("SELECT * FROM Employee WHERE CashierID=@p0", pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000")
            da.SelectCommand.Parameters.AddWithValue("@p0", Trim(TextBox1.Text))
            da.Fill(dt)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "BriraRo Error Message")
        End Try
        If dt.Rows.Count = 0 OrElse NulltoEmpty(dt.Rows(0)("Password")) <> Trim(TextBox2.Text) Then
            MessageBox.Show("Cashier ID or Password is not correct.", "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The cashier may try again; the third wrong try closes the form with 1.
            failures += 1
            If failures < 3 Then TextBox2.SelectAll() : TextBox2.Focus() : Exit Sub
        Else
            Dim row As DataRow = dt.Rows(0)
            EmployID = NulltoEmpty(row("CashierID"))
            EmployeeName = NulltoEmpty(row("ReceiptName"))
            If EmployeeName = "" Then EmployeeName = NulltoEmpty(row("FirstName"))
            EmployeeLevel = NulltoInteger(row("PasswordLevel"))
            EmployeePassWord = NulltoEmpty(row("Password"))
            PassBackFromFormByte = 0
        End If
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
