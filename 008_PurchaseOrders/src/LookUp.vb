' Looks up customers or products in an SQLite database using search text passed in through shared
' variables, lists the matches, and hands the chosen entry back through a shared string when the
' form closes. During Load, the shared Looking code picks the table, the searched column and the
' displayed column. Code 95 is a customer-code search that also makes the form return the code
' instead of the name. Moving the list selection moves the bound text boxes to the same row, and
' the selection handler builds a customer name from them. Enter, double-click and Button1 all end
' in Button1_Click, while Escape and Button2 set a flag and close.
Imports System.Data.SqlClient
Imports System.Data
Imports System.Math
Imports System
Imports System.Data.SQLite
Imports System.IO.Path


Public Class LookUp
    ''' <summary>
    ''' Set to 1 only in Load when Looking is 95, so that Button1_Click returns TextBox1, which is
    ''' bound to CustomerCode, rather than TextBox5.
    ''' </summary>
    Dim clssLookingAtCustAcct As Byte = 0

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Cancel route: the lookup string keeps the empty value set in Load, and this byte marks
        ' how the form was closed.
        PassBackFromFormByte = 12
        Me.Close()
    End Sub

    Private Sub LookUp_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub LookUp_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' For customers, TextBox5 holds the name built in ListBox1_SelectedIndexChanged; for
        ' products, it is bound to ProductCode, so the product code is returned.
        pubPassLookups = Trim(TextBox5.Text)
        ' A customer account lookup (95) hands back the customer code, not the name.
        If clssLookingAtCustAcct = 1 Then pubPassLookups = Trim(TextBox1.Text)
        Me.Close()
    End Sub

    Private Sub LookUp_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Enter (13) and Escape (27) reuse the button handlers, and setting Handled keeps the key
        ' from being processed further.
        Select Case AscW(e.KeyChar)
            Case Is = 13 ' enter key
                e.Handled = True
                Button1_Click(sender, New System.EventArgs())

            Case Is = 27 ' esc key
                e.Handled = True
                Button2_Click(sender, New System.EventArgs())

        End Select

    End Sub

    Private Sub LookUp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim DBQuery As String
        Dim DBConn As String
        Dim DBDataSet As DataSet
        Dim LookingLabel As String = ""
        Dim EnteredCriteria As String = ""
        Dim EnteredCriteriaNumeric As Integer
        Dim CustomerTable As DataTable
        Dim CustomerDataAdapter As SQLiteDataAdapter

        LookingLabel = ""
        EnteredCriteria = ""
        DBDataSet = New DataSet
        DBQuery = ""
        pubPassLookups = ""
        ' 95 is turned into 1 here so every later branch treats it as a plain customer-code
        ' search; only the class flag remembers the difference.
        If Looking = 95 Then
            clssLookingAtCustAcct = 1
            Looking = 1
        End If

        ' The department search compares a number, and a text that fails to parse leaves 0. Other
        ' searches wrap the text for LIKE, so "smi" becomes "%smi%" and matches both "Smith" and
        ' "Goldsmith".
        If Looking = 7 Then
            Integer.TryParse(LookupPass, EnteredCriteriaNumeric)
        Else
            EnteredCriteria = "%" & LookupPass & "%"
        End If

        DBConn = pubConnection & pubTrainMode & "Inventory.db3"   'database connection for SQL stuff

        DBQuery = "SELECT ProductCode,DescriptionOne,SKU,DepartmentNumber,InventoryQuantity From Products WHERE "
        ' Codes 1 to 3 switch the query to Customers; all higher codes keep the Products query.
        If Looking < 4 Then DBQuery = "SELECT CustomerCode,LastName,FirstName,Company From Customers WHERE "

        If Looking = 1 Then
            DBQuery = DBQuery & "CustomerCode LIKE @Criteria ORDER BY CustomerCode"
            LookingLabel = "Customer Code"

        ElseIf Looking = 2 Then
            DBQuery = DBQuery & "LastName LIKE @Criteria ORDER BY LastName"
            LookingLabel = "Last Name"

        ElseIf Looking = 3 Then
            DBQuery = DBQuery & "Company LIKE @Criteria ORDER BY Company"
            LookingLabel = "Company"

        ElseIf Looking = 4 Then
            DBQuery = DBQuery & "DescriptionOne LIKE @Criteria ORDER BY DescriptionOne"
            LookingLabel = "Description"

        ElseIf Looking = 5 Then
            DBQuery = DBQuery & "ProductCode LIKE @Criteria ORDER BY ProductCode"
            LookingLabel = "Product Code"

        ElseIf Looking = 6 Then
            DBQuery = DBQuery & "SKU LIKE @Criteria ORDER BY SKU"
            LookingLabel = "SKU"

        ElseIf Looking = 7 Then
            ' The parsed integer goes straight into the SQL text, which is why no @Criteria
            ' parameter is added for code 7.
            DBQuery = DBQuery & "DepartmentNumber=" & EnteredCriteriaNumeric & " ORDER BY DescriptionOne"
            LookingLabel = "Department Number"

        End If

        Try
            CustomerDataAdapter = New SQLiteDataAdapter(DBQuery, DBConn)  'used to query the base
            ' The wrapped search text is supplied as a parameter value rather than placed in the
            ' SQL text.
            If Looking <> 7 Then CustomerDataAdapter.SelectCommand.Parameters.AddWithValue("@Criteria", EnteredCriteria)

            CustomerDataAdapter.Fill(DBDataSet, "Customer")
            CustomerTable = DBDataSet.Tables("Customer")

            ' The list and the text-box bindings below share the same DataTable, so one position
            ' drives all of them.
            ListBox1.DataSource = CustomerTable
            If Looking = 1 Then ListBox1.DisplayMember = "CustomerCode"
            If Looking = 2 Then ListBox1.DisplayMember = "LastName"
            If Looking = 3 Then ListBox1.DisplayMember = "Company"
            If Looking = 4 Then ListBox1.DisplayMember = "DescriptionOne"
            If Looking = 5 Then ListBox1.DisplayMember = "ProductCode"
            If Looking = 6 Then ListBox1.DisplayMember = "SKU"
            If Looking = 7 Then ListBox1.DisplayMember = "DescriptionOne"


            ' In customer mode TextBox5 is left unbound, to be filled by the selection handler. In
            ' product mode the name boxes are hidden, and TextBox1 and TextBox4 show description
            ' and SKU.
            If Looking < 4 Then
                TextBox2.Visible = True
                TextBox3.Visible = True
                TextBox1.DataBindings.Add("text", CustomerTable, "CustomerCode")
                TextBox2.DataBindings.Add("text", CustomerTable, "LastName")
                TextBox3.DataBindings.Add("text", CustomerTable, "FirstName")
                TextBox4.DataBindings.Add("text", CustomerTable, "Company")
                Label1.Text = "Customer Code:"
                Label2.Text = "Customer Name:"
                Label3.Text = "Company:"
            Else
                TextBox2.Visible = False
                TextBox3.Visible = False
                TextBox5.DataBindings.Add("text", CustomerTable, "ProductCode")
                TextBox1.DataBindings.Add("text", CustomerTable, "DescriptionOne")
                TextBox4.DataBindings.Add("text", CustomerTable, "SKU")
                TextBox6.DataBindings.Add("text", CustomerTable, "InventoryQuantity")
                Label1.Text = "Description:"
                Label2.Text = "Product Code:"
                Label3.Text = "SKU:"
                Label4.Text = "Current Inventory"
            End If
            ListBox1.Height = Me.Height - 15

            ' For example: "Lookup SKU:  123".
            Me.Text = "Lookup " & LookingLabel & ":  " & LookupPass

        Catch ex As Exception
            ' Any failure in the query or the binding is reported, and the form stays open.
            MessageBox.Show(ex.Message, "PO Error")
        End Try
    End Sub

    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick
        Button1_Click(sender, New System.EventArgs())

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim CustomerName As String

        ' The comma is added only when both parts are filled: "Smith" and "Ann" give "Smith, Ann",
        ' while "Smith" with a blank first name gives "Smith".
        If Looking < 4 Then
            CustomerName = ", "
            If Trim(TextBox2.Text) = "" Or Trim(TextBox3.Text) = "" Then CustomerName = ""
            TextBox5.Text = Trim(TextBox2.Text) & CustomerName & Trim(TextBox3.Text)
        End If

    End Sub

    ''' <summary>
    ''' Focus is sent back to the list so the keyboard keeps driving the selection instead of the
    ''' bound boxes.
    ''' </summary>
    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        ListBox1.Focus()
    End Sub

    Private Sub TextBox5_GotFocus(sender As Object, e As EventArgs) Handles TextBox5.GotFocus
        ListBox1.Focus()
    End Sub

    Private Sub TextBox4_GotFocus(sender As Object, e As EventArgs) Handles TextBox4.GotFocus
        ListBox1.Focus()
    End Sub
End Class
