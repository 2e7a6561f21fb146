Imports System.Data.SQLite

''' <summary>
''' The sale's customer: shows it, changes it or takes it off the sale. GetCustomer reloads the
''' customer fields from Customers for CustCode.
''' </summary>
Public Class CstmrMngr

    ''' <summary>
    ''' Fills the sale's customer fields from the Customers row of CustCode; 1 when found, else 0.
    ''' </summary>
    Public Shared Function GetCustomer() As Integer
        Dim dt As New DataTable
        Try
            Dim da As New SQLiteDataAdapter("SELECT * FROM Customers WHERE CustomerCode=@p0", pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000")
            da.SelectCommand.Parameters.AddWithValue("@p0", CustCode)
            da.Fill(dt)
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
        pubCustPriceCode = NulltoEmpty(row("PriceCode"))
        Return 1
    End Function

    Private Sub CstmrMngr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowCustomer()
    End Sub

    Private Sub ShowCustomer()
        Label1.Text = "Customer:  " & CustCode & vbLf & vbLf & Trim(cFirstName & " " & cLastName) & vbLf & Add2 & vbLf & Add1 & vbLf & _
                      City & " " & custState & "  " & ZIP & vbLf & Phone
        If pubCustPriceCode <> "" Then Label1.Text &= vbLf & "Price Code:  " & pubCustPriceCode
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
        pubCustPriceCode = ""
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
