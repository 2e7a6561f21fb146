Imports System.Data.SQLite

''' <summary>
''' The sale's customer: shows it for editing and saves the changes, changes it or takes it off the
''' sale. Made with AddCode set, it adds a new customer instead (CustSelect's New Customer).
''' GetCustomer reloads the customer fields from Customers for CustCode.
''' </summary>
Public Class CstmrMngr

    ''' <summary>Set before showing to add a new customer, starting from this code.</summary>
    Friend AddCode As String = Nothing
    ''' <summary>The Customers columns with a box named "Text" and the column name.</summary>
    Private Shared ReadOnly clssColumns() As String = {"LastName", "FirstName", "Company", "Address", "City", "State", "PostalCode", "Phone", "Email", "TaxXID", "PriceCode", "TaxCode"}
    Private Shared clssTaxCode As Integer
    Private Shared clssAutoTax As Integer

    Private Shared Function ReadCustomer(ByVal code As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SQLiteDataAdapter("SELECT * FROM Customers WHERE CustomerCode=@p0", pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000")
        da.SelectCommand.Parameters.AddWithValue("@p0", code)
        da.Fill(dt)
        Return dt
    End Function

    ''' <summary>
    ''' Fills the sale's customer fields from the Customers row of CustCode; 1 when found, else 0.
    ''' </summary>
    Public Shared Function GetCustomer() As Integer
        Dim dt As DataTable
        Try
            dt = ReadCustomer(CustCode)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "BriraRo Error Message")
            Return 0
        End Try
        If dt.Rows.Count = 0 Then Return 0
        Dim row As DataRow = dt.Rows(0)
        cFirstName = NulltoEmpty(row("FirstName"))
        cLastName = NulltoEmpty(row("LastName"))
        Add1 = NulltoEmpty(row("Address"))
        Add2 = NulltoEmpty(row("Company"))
        City = NulltoEmpty(row("City"))
        custState = NulltoEmpty(row("State"))
        ZIP = NulltoEmpty(row("PostalCode"))
        Phone = NulltoEmpty(row("Phone"))
        pubEmailOutAddress = NulltoEmpty(row("Email"))
        pubCustPriceCode = NulltoEmpty(row("PriceCode"))
        pubTaxXNum = NulltoEmpty(row("TaxXID"))
        clssTaxCode = NulltoInteger(row("TaxCode"))
        clssAutoTax = NulltoInteger(row("AutoTaxCode"))
        Return 1
    End Function

    ''' <summary>
    ''' Makes the customer of this code the sale's customer; 1 when found. A customer marked tax
    ''' exempt whenever identified brings its exempt code (numbered as in TaxX, 1..7) to the sale.
    ''' </summary>
    Friend Shared Function Identify(ByVal code As String) As Integer
        Dim oldCode As String = CustCode
        CustCode = code
        If GetCustomer() = 0 Then
            CustCode = oldCode
            Return 0
        End If
        pubCustIDed = 1
        If clssAutoTax <> 0 And clssTaxCode >= 1 And clssTaxCode <= 7 Then pubTaxExemptFlag = clssTaxCode
        Return 1
    End Function

    Private Sub CstmrMngr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If AddCode Is Nothing Then
            ShowCustomer()
        Else
            Me.Text = "New Customer"
            TextCode.Text = AddCode
            Button3.Enabled = False
            Button4.Enabled = False
        End If
    End Sub

    Private Sub ShowCustomer()
        TextCode.ReadOnly = True
        TextCode.Text = CustCode
        Dim dt As DataTable = ReadCustomer(CustCode)
        If dt.Rows.Count = 0 Then Exit Sub
        For Each column As String In clssColumns
            Controls("Text" & column).Text = NulltoEmpty(dt.Rows(0)(column))
        Next
        CheckAuto.Checked = NulltoInteger(dt.Rows(0)("AutoTaxCode")) <> 0
    End Sub

    ''' <summary>Saves the boxes into Customers (a new row when adding) and makes it the sale's customer.</summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim code As String = Trim(TextCode.Text)
        TextPriceCode.Text = UCase(Trim(TextPriceCode.Text))
        If code = "" Or Array.IndexOf({"", "S", "A", "B", "C", "D"}, TextPriceCode.Text) < 0 Or Val(TextTaxCode.Text) < 0 Or Val(TextTaxCode.Text) > 7 Then
            MessageBox.Show("Enter a Customer Code, a Price Level of A, B, C, D, S or none, and a Tax Exempt Code from 0 to 7.", "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim strQuery As String
        Try
            If AddCode IsNot Nothing Then
                If ReadCustomer(code).Rows.Count > 0 Then
                    MessageBox.Show("Customer Code " & code & " is already in use.", "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                strQuery = "INSERT INTO Customers (CustomerCode, " & Join(clssColumns, ", ") & ", AutoTaxCode, MonthToDateSales, YearToDateSales, LifeSales, YearReturns, LifeReturns, AppreciationVisits, AppreciationSales) VALUES (@CustomerCode, @" & Join(clssColumns, ", @") & ", @AutoTaxCode, 0, 0, 0, 0, 0, 0, 0)"
            Else
                strQuery = "UPDATE Customers SET " & Join(Array.ConvertAll(clssColumns, Function(c) c & "=@" & c), ", ") & ", AutoTaxCode=@AutoTaxCode WHERE CustomerCode=@CustomerCode"
            End If
            Using con As New SQLiteConnection(pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000")
                con.Open()
                Using cmd As New SQLiteCommand(strQuery, con)
                    cmd.Parameters.AddWithValue("@CustomerCode", code)
                    For Each column As String In clssColumns
                        cmd.Parameters.AddWithValue("@" & column, Trim(Controls("Text" & column).Text))
                    Next
                    cmd.Parameters("@TaxCode").Value = CInt(Val(TextTaxCode.Text))
                    cmd.Parameters.AddWithValue("@AutoTaxCode", If(CheckAuto.Checked, 1, 0))
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "BriraRo Error Message")
            Exit Sub
        End Try
        Identify(code)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        CustSelect.ShowDialog()
        CustSelect.Dispose()
        ShowCustomer()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        pubCustIDed = 0
        CustCode = ""
        cFirstName = ""
        cLastName = ""
        Add1 = ""
        Add2 = ""
        City = ""
        custState = ""
        ZIP = ""
        Phone = ""
        pubEmailOutAddress = ""
        pubCustPriceCode = ""
        pubTaxXNum = ""
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
